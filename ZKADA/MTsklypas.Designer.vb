<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MTsklypas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MST1 = New System.Windows.Forms.TextBox()
        Me.MST2 = New System.Windows.Forms.TextBox()
        Me.MST3 = New System.Windows.Forms.TextBox()
        Me.MST4 = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sklypas ir jo charakteristikos:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Plotas, ha:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "1 ha miško žemės vertė:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "1 ha medynų tūrio vertė:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MST1
        '
        Me.MST1.Location = New System.Drawing.Point(218, 12)
        Me.MST1.Name = "MST1"
        Me.MST1.Size = New System.Drawing.Size(200, 20)
        Me.MST1.TabIndex = 1
        '
        'MST2
        '
        Me.MST2.Location = New System.Drawing.Point(218, 38)
        Me.MST2.Name = "MST2"
        Me.MST2.Size = New System.Drawing.Size(200, 20)
        Me.MST2.TabIndex = 2
        '
        'MST3
        '
        Me.MST3.Location = New System.Drawing.Point(218, 64)
        Me.MST3.Name = "MST3"
        Me.MST3.Size = New System.Drawing.Size(200, 20)
        Me.MST3.TabIndex = 3
        '
        'MST4
        '
        Me.MST4.Location = New System.Drawing.Point(218, 90)
        Me.MST4.Name = "MST4"
        Me.MST4.Size = New System.Drawing.Size(200, 20)
        Me.MST4.TabIndex = 4
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(343, 124)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "Gerai"
        '
        'MTsklypas
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 159)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.MST4)
        Me.Controls.Add(Me.MST3)
        Me.Controls.Add(Me.MST2)
        Me.Controls.Add(Me.MST1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MTsklypas"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Miško sklypo vertė"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MST1 As System.Windows.Forms.TextBox
    Friend WithEvents MST2 As System.Windows.Forms.TextBox
    Friend WithEvents MST3 As System.Windows.Forms.TextBox
    Friend WithEvents MST4 As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
End Class

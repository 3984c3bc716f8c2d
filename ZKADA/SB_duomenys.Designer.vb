<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SB_duomenys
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
        Me.SBduom1 = New System.Windows.Forms.TextBox()
        Me.SBduom2 = New System.Windows.Forms.TextBox()
        Me.SBduom3 = New System.Windows.Forms.ComboBox()
        Me.SBduom4 = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sodininkų bendrija:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Juridinio dokumento data:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(170, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Juridinio dokumento tipas:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Juridinio dokumento numeris:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SBduom1
        '
        Me.SBduom1.Location = New System.Drawing.Point(188, 12)
        Me.SBduom1.Name = "SBduom1"
        Me.SBduom1.Size = New System.Drawing.Size(240, 20)
        Me.SBduom1.TabIndex = 1
        '
        'SBduom2
        '
        Me.SBduom2.Location = New System.Drawing.Point(188, 38)
        Me.SBduom2.Name = "SBduom2"
        Me.SBduom2.Size = New System.Drawing.Size(240, 20)
        Me.SBduom2.TabIndex = 2
        '
        'SBduom3
        '
        Me.SBduom3.FormattingEnabled = True
        Me.SBduom3.Location = New System.Drawing.Point(188, 64)
        Me.SBduom3.Name = "SBduom3"
        Me.SBduom3.Size = New System.Drawing.Size(240, 21)
        Me.SBduom3.TabIndex = 3
        '
        'SBduom4
        '
        Me.SBduom4.Location = New System.Drawing.Point(188, 90)
        Me.SBduom4.Name = "SBduom4"
        Me.SBduom4.Size = New System.Drawing.Size(240, 20)
        Me.SBduom4.TabIndex = 4
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(272, 124)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "Gerai"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(353, 124)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Text = "Atšaukti"
        '
        'SB_duomenys
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(440, 159)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.SBduom4)
        Me.Controls.Add(Me.SBduom3)
        Me.Controls.Add(Me.SBduom2)
        Me.Controls.Add(Me.SBduom1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SB_duomenys"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sodininkų bendrijos duomenys"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SBduom1 As System.Windows.Forms.TextBox
    Friend WithEvents SBduom2 As System.Windows.Forms.TextBox
    Friend WithEvents SBduom3 As System.Windows.Forms.ComboBox
    Friend WithEvents SBduom4 As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class

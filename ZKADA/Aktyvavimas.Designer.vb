<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktyvavimas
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
        Me.components = New System.ComponentModel.Container()
        Me.Akodas = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Ukodas = New System.Windows.Forms.TextBox()
        Me.Atsaukti = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UKout = New System.Windows.Forms.Button()
        Me.AKin = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pratest = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Akodas
        '
        Me.Akodas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Akodas.Location = New System.Drawing.Point(9, 106)
        Me.Akodas.Margin = New System.Windows.Forms.Padding(2)
        Me.Akodas.Multiline = True
        Me.Akodas.Name = "Akodas"
        Me.Akodas.Size = New System.Drawing.Size(462, 45)
        Me.Akodas.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Akodas, "Įkelkite gautą prenumeratos kodą, nuspaudę mygtuką" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dešinėje (-<). Po to spaus" & _
                "kite mygtuką ""Pratęsti prenumeratą""")
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 86)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Prenumeratos kodas:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Ukodas
        '
        Me.Ukodas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ukodas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Ukodas.Location = New System.Drawing.Point(9, 32)
        Me.Ukodas.Margin = New System.Windows.Forms.Padding(2)
        Me.Ukodas.Multiline = True
        Me.Ukodas.Name = "Ukodas"
        Me.Ukodas.ReadOnly = True
        Me.Ukodas.Size = New System.Drawing.Size(462, 45)
        Me.Ukodas.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Ukodas, "Spauskite mygtuką (->) dešinėje ir išsaugokite užklausos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kodą savo kompiuterio kietajame di" & _
                "ske. Po to atsiųskite" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "jį kartu su įmonės rekvizitais el. paštu licencijos@company.example. ")
        '
        'Atsaukti
        '
        Me.Atsaukti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Atsaukti.AutoSize = True
        Me.Atsaukti.Location = New System.Drawing.Point(455, 160)
        Me.Atsaukti.Margin = New System.Windows.Forms.Padding(2)
        Me.Atsaukti.Name = "Atsaukti"
        Me.Atsaukti.Size = New System.Drawing.Size(56, 23)
        Me.Atsaukti.TabIndex = 0
        Me.Atsaukti.Text = "Atšaukti"
        Me.Atsaukti.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Užklausos kodas:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'UKout
        '
        Me.UKout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UKout.AutoSize = True
        Me.UKout.Location = New System.Drawing.Point(482, 44)
        Me.UKout.Margin = New System.Windows.Forms.Padding(2)
        Me.UKout.Name = "UKout"
        Me.UKout.Size = New System.Drawing.Size(29, 24)
        Me.UKout.TabIndex = 0
        Me.UKout.Text = "->"
        Me.ToolTip1.SetToolTip(Me.UKout, "Išsaugoti užklausos kodą")
        Me.UKout.UseVisualStyleBackColor = True
        '
        'AKin
        '
        Me.AKin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AKin.AutoSize = True
        Me.AKin.Location = New System.Drawing.Point(482, 117)
        Me.AKin.Margin = New System.Windows.Forms.Padding(2)
        Me.AKin.Name = "AKin"
        Me.AKin.Size = New System.Drawing.Size(29, 24)
        Me.AKin.TabIndex = 0
        Me.AKin.Text = "<-"
        Me.ToolTip1.SetToolTip(Me.AKin, "Įkelti prenumeratos kodą")
        Me.AKin.UseVisualStyleBackColor = True
        '
        'Pratest
        '
        Me.Pratest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pratest.AutoSize = True
        Me.Pratest.Location = New System.Drawing.Point(297, 160)
        Me.Pratest.Margin = New System.Windows.Forms.Padding(2)
        Me.Pratest.Name = "Pratest"
        Me.Pratest.Size = New System.Drawing.Size(150, 23)
        Me.Pratest.TabIndex = 3
        Me.Pratest.Text = "Pratęsti prenumeratą"
        Me.Pratest.UseVisualStyleBackColor = True
        '
        'Aktyvavimas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 193)
        Me.Controls.Add(Me.Pratest)
        Me.Controls.Add(Me.Ukodas)
        Me.Controls.Add(Me.Akodas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Atsaukti)
        Me.Controls.Add(Me.AKin)
        Me.Controls.Add(Me.UKout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Aktyvavimas"
        Me.ShowIcon = False
        Me.Text = "'ZKada' prenumerata"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Akodas As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Ukodas As System.Windows.Forms.TextBox
    Friend WithEvents Atsaukti As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UKout As System.Windows.Forms.Button
    Friend WithEvents AKin As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Pratest As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaklaidosSkaiciuokle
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
        Me.PlotasBox = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PaklaidaBox = New System.Windows.Forms.TextBox()
        Me.MinPlotasBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.KartografineMedziagaComboBox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MaxPlotasBox = New System.Windows.Forms.TextBox()
        Me.IšPOLYLINEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PlotasBox
        '
        Me.PlotasBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PlotasBox.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PlotasBox.Location = New System.Drawing.Point(277, 39)
        Me.PlotasBox.Name = "PlotasBox"
        Me.PlotasBox.Size = New System.Drawing.Size(120, 20)
        Me.PlotasBox.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.PlotasBox, "spausk dešinį pelės klavišą, kad paimti plotą" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "iš brėžinyje esančios uždaros polilinijos")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IšPOLYLINEToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(144, 26)
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(71, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Žemės sklypo plotas, m²:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaklaidaBox
        '
        Me.PaklaidaBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PaklaidaBox.BackColor = System.Drawing.SystemColors.Info
        Me.PaklaidaBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.PaklaidaBox.Location = New System.Drawing.Point(277, 65)
        Me.PaklaidaBox.Name = "PaklaidaBox"
        Me.PaklaidaBox.ReadOnly = True
        Me.PaklaidaBox.Size = New System.Drawing.Size(120, 20)
        Me.PaklaidaBox.TabIndex = 1
        '
        'MinPlotasBox
        '
        Me.MinPlotasBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MinPlotasBox.BackColor = System.Drawing.SystemColors.Info
        Me.MinPlotasBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.MinPlotasBox.ForeColor = System.Drawing.Color.Blue
        Me.MinPlotasBox.Location = New System.Drawing.Point(277, 91)
        Me.MinPlotasBox.Name = "MinPlotasBox"
        Me.MinPlotasBox.ReadOnly = True
        Me.MinPlotasBox.Size = New System.Drawing.Size(120, 20)
        Me.MinPlotasBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(-3, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Kartografinė medžiaga:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(71, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Maksimali leistinoji ploto paklaida, m²:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KartografineMedziagaComboBox
        '
        Me.KartografineMedziagaComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KartografineMedziagaComboBox.CausesValidation = False
        Me.KartografineMedziagaComboBox.FormattingEnabled = True
        Me.KartografineMedziagaComboBox.Location = New System.Drawing.Point(133, 12)
        Me.KartografineMedziagaComboBox.Name = "KartografineMedziagaComboBox"
        Me.KartografineMedziagaComboBox.Size = New System.Drawing.Size(264, 21)
        Me.KartografineMedziagaComboBox.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(71, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Minimalus sklypo plotas, m²:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(71, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 15)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Maksimalus sklypo plotas, m²:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MaxPlotasBox
        '
        Me.MaxPlotasBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaxPlotasBox.BackColor = System.Drawing.SystemColors.Info
        Me.MaxPlotasBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.MaxPlotasBox.ForeColor = System.Drawing.Color.Red
        Me.MaxPlotasBox.Location = New System.Drawing.Point(277, 117)
        Me.MaxPlotasBox.Name = "MaxPlotasBox"
        Me.MaxPlotasBox.ReadOnly = True
        Me.MaxPlotasBox.Size = New System.Drawing.Size(120, 20)
        Me.MaxPlotasBox.TabIndex = 1
        '
        'IšPOLYLINEToolStripMenuItem
        '
        Me.IšPOLYLINEToolStripMenuItem.Name = "IšPOLYLINEToolStripMenuItem"
        Me.IšPOLYLINEToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.IšPOLYLINEToolStripMenuItem.Text = "iš 'POLYLINE'"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(241, 148)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "Gerai"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(322, 148)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 5
        Me.Cancel_Button.Text = "Atšaukti"
        '
        'PaklaidosSkaiciuokle
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(409, 183)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.KartografineMedziagaComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MaxPlotasBox)
        Me.Controls.Add(Me.MinPlotasBox)
        Me.Controls.Add(Me.PaklaidaBox)
        Me.Controls.Add(Me.PlotasBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PaklaidosSkaiciuokle"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Maksimalios leistinosios žemės sklypo ploto paklaidos skaičiuoklė"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PlotasBox As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents PaklaidaBox As TextBox
    Friend WithEvents MinPlotasBox As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents KartografineMedziagaComboBox As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents MaxPlotasBox As TextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents IšPOLYLINEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
End Class

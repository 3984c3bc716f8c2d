Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    Friend WithEvents SK4 As ComboBox
    Friend WithEvents Label57 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents R61 As ComboBox
    Friend WithEvents ChkBox_ProjIPlape As CheckBox
    Friend WithEvents Label27 As Label
    Friend WithEvents R62 As ComboBox
    Friend WithEvents NumUpDown_RA As NumericUpDown
    Friend WithEvents R30 As ComboBox
    Friend WithEvents R31 As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents R67 As ComboBox
    Friend WithEvents R66 As ComboBox
    Friend WithEvents Label504 As Label
    Friend WithEvents R72 As ComboBox
    Friend WithEvents Label512 As Label
    Friend WithEvents Label232 As Label
    Friend WithEvents R65 As ComboBox
    Friend WithEvents Label231 As Label
    Friend WithEvents DGM_1 As RadioButton
    Friend WithEvents DGM_2 As RadioButton
    Friend WithEvents DGM_3 As RadioButton
    Friend WithEvents R20 As TextBox
    Friend WithEvents R18 As TextBox
    Friend WithEvents R19 As ComboBox
    Friend WithEvents R17 As ComboBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
End Class

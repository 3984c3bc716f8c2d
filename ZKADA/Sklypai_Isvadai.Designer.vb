Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sklypai_Isvadai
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.SHP_button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.R4 = New System.Windows.Forms.DateTimePicker()
        Me.Slabel = New System.Windows.Forms.Label()
        Me.Flabel = New System.Windows.Forms.Label()
        Me.R6 = New System.Windows.Forms.TextBox()
        Me.F6 = New System.Windows.Forms.TextBox()
        Me.R3 = New System.Windows.Forms.TextBox()
        Me.R2 = New System.Windows.Forms.TextBox()
        Me.R1 = New System.Windows.Forms.TextBox()
        Me.R5 = New System.Windows.Forms.TextBox()
        Me.F1 = New System.Windows.Forms.TextBox()
        Me.F3 = New System.Windows.Forms.TextBox()
        Me.F4 = New System.Windows.Forms.DateTimePicker()
        Me.F7 = New System.Windows.Forms.TextBox()
        Me.F2 = New System.Windows.Forms.TextBox()
        Me.R7 = New System.Windows.Forms.ComboBox()
        Me.F5 = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SHP_button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(752, 223)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(556, 45)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(374, 5)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(178, 35)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Atšaukti"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(189, 5)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(177, 35)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Uždaryti ir išsaugoti"
        '
        'SHP_button
        '
        Me.SHP_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SHP_button.Location = New System.Drawing.Point(4, 5)
        Me.SHP_button.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SHP_button.Name = "SHP_button"
        Me.SHP_button.Size = New System.Drawing.Size(177, 35)
        Me.SHP_button.TabIndex = 2
        Me.SHP_button.Text = "Eksportuoti į SHP"
        Me.ToolTip1.SetToolTip(Me.SHP_button, "ZIP failas išsaugomas tame pačiame" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aplanke, kaip ir šis DWG failas")
        Me.SHP_button.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 7
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.R4, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Slabel, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Flabel, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.R6, 5, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.F6, 5, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.R3, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.R2, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.R1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.R5, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.F1, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.F3, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.F4, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.F7, 6, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.F2, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.R7, 6, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.F5, 4, 4)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(18, 18)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1290, 188)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 1)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 38)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "UNI_NR"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label1, "Žemės sklypo unikalus numeris arba," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "jeigu nėra, žemės sklypo numeris iš" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "teritorijų planavimo dokumento")
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(156, 1)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 38)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "KAD_NR"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label2, "Žemės sklypo kadastro numeris arba," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "jeigu nėra, žemės sklypo numeris iš" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "teritorijų planavimo dokumento")
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(307, 1)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 38)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "PLOTAS"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label3, "Faktinis žemės sklypo plotas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kvadratiniais metrais po atliktų" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kadastrinių matavimų arba" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "patvirtintame teritorijų planavimo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dokumente suprojektuotas ir" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "įregistruotas sklypo plotas")
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(413, 1)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 38)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "MAT_DATA"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label4, "Žemės sklypo paženklinimo vietovėje data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "arba teritorijų planavimo dokumento," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kuriame suprojektuotas sklypas," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "patvirtinimo data")
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(564, 1)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(292, 38)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "ADRESAS"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label5, "Gatvės pavadinimas, namo numeris" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "arba žemės sklypo numeris iš teritorijų" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "planavimo dokumento")
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(865, 1)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 38)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "TIPAS"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label6, "Galimos reikšmės:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "R – suprojektuotas žemės sklypas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "M – faktiškai naudojamas žemės" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sklypas")
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(941, 1)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(344, 38)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "PASTABA"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label7, "Jei teritorijų planavimo dokumente suprojektuotas ir" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "įregistruotas sklypo plotas skiriasi nuo ploto, gauto žemėlapio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "matavimo priemonėmis, apie tai galima įrašyti čia")
        '
        'R4
        '
        Me.R4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R4.CustomFormat = ""
        Me.R4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.R4.Location = New System.Drawing.Point(413, 77)
        Me.R4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R4.Name = "R4"
        Me.R4.Size = New System.Drawing.Size(142, 26)
        Me.R4.TabIndex = 1
        Me.R4.Value = New Date(2017, 12, 24, 0, 0, 0, 0)
        '
        'Slabel
        '
        Me.Slabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Slabel.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Slabel, 7)
        Me.Slabel.Location = New System.Drawing.Point(5, 40)
        Me.Slabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Slabel.Name = "Slabel"
        Me.Slabel.Size = New System.Drawing.Size(1280, 31)
        Me.Slabel.TabIndex = 3
        Me.Slabel.Text = "Suprojektuoto sklypo duomenys"
        Me.Slabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Flabel
        '
        Me.Flabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flabel.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Flabel, 7)
        Me.Flabel.Location = New System.Drawing.Point(5, 111)
        Me.Flabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Flabel.Name = "Flabel"
        Me.Flabel.Size = New System.Drawing.Size(1280, 31)
        Me.Flabel.TabIndex = 3
        Me.Flabel.Text = "Faktiškai naudojamo sklypo duomenys"
        Me.Flabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R6
        '
        Me.R6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R6.Location = New System.Drawing.Point(865, 77)
        Me.R6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R6.Name = "R6"
        Me.R6.ReadOnly = True
        Me.R6.Size = New System.Drawing.Size(67, 26)
        Me.R6.TabIndex = 4
        Me.R6.Text = "R"
        Me.R6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F6
        '
        Me.F6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.F6.Location = New System.Drawing.Point(865, 148)
        Me.F6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.F6.Name = "F6"
        Me.F6.ReadOnly = True
        Me.F6.Size = New System.Drawing.Size(67, 26)
        Me.F6.TabIndex = 4
        Me.F6.Text = "M"
        Me.F6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'R3
        '
        Me.R3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R3.Location = New System.Drawing.Point(307, 77)
        Me.R3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R3.Name = "R3"
        Me.R3.Size = New System.Drawing.Size(97, 26)
        Me.R3.TabIndex = 4
        Me.R3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'R2
        '
        Me.R2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R2.Location = New System.Drawing.Point(156, 77)
        Me.R2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R2.MaxLength = 14
        Me.R2.Name = "R2"
        Me.R2.Size = New System.Drawing.Size(142, 26)
        Me.R2.TabIndex = 4
        Me.R2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'R1
        '
        Me.R1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R1.Location = New System.Drawing.Point(5, 77)
        Me.R1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R1.MaxLength = 14
        Me.R1.Name = "R1"
        Me.R1.Size = New System.Drawing.Size(142, 26)
        Me.R1.TabIndex = 4
        Me.R1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'R5
        '
        Me.R5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R5.Location = New System.Drawing.Point(564, 77)
        Me.R5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R5.MaxLength = 50
        Me.R5.Name = "R5"
        Me.R5.Size = New System.Drawing.Size(292, 26)
        Me.R5.TabIndex = 4
        '
        'F1
        '
        Me.F1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.F1.Location = New System.Drawing.Point(5, 148)
        Me.F1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.F1.MaxLength = 14
        Me.F1.Name = "F1"
        Me.F1.Size = New System.Drawing.Size(142, 26)
        Me.F1.TabIndex = 4
        Me.F1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F3
        '
        Me.F3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.F3.Location = New System.Drawing.Point(307, 148)
        Me.F3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.F3.Name = "F3"
        Me.F3.Size = New System.Drawing.Size(97, 26)
        Me.F3.TabIndex = 4
        Me.F3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F4
        '
        Me.F4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.F4.CustomFormat = ""
        Me.F4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.F4.Location = New System.Drawing.Point(413, 148)
        Me.F4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.F4.Name = "F4"
        Me.F4.Size = New System.Drawing.Size(142, 26)
        Me.F4.TabIndex = 1
        Me.F4.Value = New Date(2017, 12, 24, 0, 0, 0, 0)
        '
        'F7
        '
        Me.F7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.F7.Location = New System.Drawing.Point(941, 148)
        Me.F7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.F7.MaxLength = 254
        Me.F7.Name = "F7"
        Me.F7.Size = New System.Drawing.Size(344, 26)
        Me.F7.TabIndex = 4
        '
        'F2
        '
        Me.F2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.F2.Location = New System.Drawing.Point(156, 148)
        Me.F2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.F2.MaxLength = 14
        Me.F2.Name = "F2"
        Me.F2.Size = New System.Drawing.Size(142, 26)
        Me.F2.TabIndex = 4
        Me.F2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'R7
        '
        Me.R7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R7.DropDownWidth = 600
        Me.R7.FormattingEnabled = True
        Me.R7.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.R7.Items.AddRange(New Object() {"Teritorijų planavimo dokumente suprojektuotas ir įregistruotas sklypo plotas skiriasi nuo ploto, gauto žemėlapio matavimo priemonėmis", "Teritorijų planavimo dokumente suprojektuotas sklypo plotas skiriasi nuo ploto, gauto žemėlapio matavimo priemonėmis"})
        Me.R7.Location = New System.Drawing.Point(941, 77)
        Me.R7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R7.MaxLength = 254
        Me.R7.Name = "R7"
        Me.R7.Size = New System.Drawing.Size(344, 28)
        Me.R7.TabIndex = 5
        '
        'F5
        '
        Me.F5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.F5.DropDownWidth = 500
        Me.F5.FormattingEnabled = True
        Me.F5.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.F5.Location = New System.Drawing.Point(564, 148)
        Me.F5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.F5.MaxLength = 254
        Me.F5.Name = "F5"
        Me.F5.Size = New System.Drawing.Size(292, 28)
        Me.F5.TabIndex = 5
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 8000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 100
        '
        'Sklypai_Isvadai
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(1326, 286)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sklypai_Isvadai"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Išvadai pagal nuostatų 21 punktą gauti erdviniai duomenys (išsaugomi brėžinyje)"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents R4 As DateTimePicker
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Slabel As Label
    Friend WithEvents Flabel As Label
    Friend WithEvents R6 As TextBox
    Friend WithEvents F6 As TextBox
    Friend WithEvents R3 As TextBox
    Friend WithEvents R2 As TextBox
    Friend WithEvents R1 As TextBox
    Friend WithEvents R5 As TextBox
    Friend WithEvents F1 As TextBox
    Friend WithEvents F3 As TextBox
    Friend WithEvents F4 As DateTimePicker
    Friend WithEvents F7 As TextBox
    Friend WithEvents F2 As TextBox
    Friend WithEvents R7 As ComboBox
    Friend WithEvents F5 As ComboBox
    Friend WithEvents SHP_button As Button
End Class

Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Me.Label106.Size = New System.Drawing.Size(53, 13)
        Me.Label106.TabIndex = 8
        Me.Label106.Text = "Plotas, m²"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(251, 16)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(383, 13)
        Me.Label109.TabIndex = 8
        Me.Label109.Text = "Teritorijos, kurioje taikomos specialiosios žemės naudojimo sąlygos, pavadinimas"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(62, 15)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(37, 13)
        Me.Label111.TabIndex = 8
        Me.Label111.Text = "Kodas"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(14, 16)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(21, 13)
        Me.Label110.TabIndex = 8
        Me.Label110.Text = "Nr."
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(209, 336)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(28, 13)
        Me.Label237.TabIndex = 12
        Me.Label237.Text = "152:"
        '
        'Label234
        '
        Me.Label234.AutoSize = True
        Me.Label234.Location = New System.Drawing.Point(106, 336)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(28, 13)
        Me.Label234.TabIndex = 13
        Me.Label234.Text = "126:"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.GroupBox28)
        Me.TabPage6.Controls.Add(Me.GroupBox29)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(880, 454)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Gretimybės"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.G0)
        Me.GroupBox28.Controls.Add(Me.GRCB2)
        Me.GroupBox28.Controls.Add(Me.G2)
        Me.GroupBox28.Controls.Add(Me.G6)
        Me.GroupBox28.Controls.Add(Me.G5)
        Me.GroupBox28.Controls.Add(Me.G4)
        Me.GroupBox28.Controls.Add(Me.G3)
        Me.GroupBox28.Controls.Add(Me.Label141)
        Me.GroupBox28.Controls.Add(Me.GRCB5)
        Me.GroupBox28.Controls.Add(Me.GRCB4)
        Me.GroupBox28.Controls.Add(Me.GRCB3)
        Me.GroupBox28.Controls.Add(Me.Label94)
        Me.GroupBox28.Controls.Add(Me.Label523)
        Me.GroupBox28.Controls.Add(Me.Label96)
        Me.GroupBox28.Controls.Add(Me.Label142)
        Me.GroupBox28.Controls.Add(Me.Label97)
        Me.GroupBox28.Location = New System.Drawing.Point(3, 360)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(874, 91)
        Me.GroupBox28.TabIndex = 14
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Gretimybė"
        '
        'G0
        '
        Me.G0.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.G0.Enabled = False
        Me.G0.Location = New System.Drawing.Point(6, 34)
        Me.G0.Name = "G0"
        Me.G0.ReadOnly = True
        Me.G0.Size = New System.Drawing.Size(39, 20)
        Me.G0.TabIndex = 1
        '
        'G2
        '
        Me.G2.Enabled = False
        Me.G2.FormattingEnabled = True
        Me.G2.Location = New System.Drawing.Point(56, 34)
        Me.G2.Name = "G2"
        Me.G2.Size = New System.Drawing.Size(110, 21)
        Me.G2.TabIndex = 3
        '
        'G5
        '
        Me.G5.Enabled = False
        Me.G5.FormattingEnabled = True
        Me.G5.Location = New System.Drawing.Point(56, 64)
        Me.G5.Name = "G5"
        Me.G5.Size = New System.Drawing.Size(556, 21)
        Me.G5.TabIndex = 7
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(15, 16)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(21, 13)
        Me.Label141.TabIndex = 20
        Me.Label141.Text = "Nr."
        '
        'GRCB5
        '
        Me.GRCB5.AutoSize = True
        Me.GRCB5.Enabled = False
        Me.GRCB5.Location = New System.Drawing.Point(745, 60)
        Me.GRCB5.Name = "GRCB5"
        Me.GRCB5.Size = New System.Drawing.Size(66, 30)
        Me.GRCB5.TabIndex = 8
        Me.GRCB5.Text = "Išvalyti"
        Me.GRCB5.UseVisualStyleBackColor = True
        '
        'GRCB4
        '
        Me.GRCB4.AutoSize = True
        Me.GRCB4.Enabled = False
        Me.GRCB4.Location = New System.Drawing.Point(745, 27)
        Me.GRCB4.Name = "GRCB4"
        Me.GRCB4.Size = New System.Drawing.Size(62, 30)
        Me.GRCB4.TabIndex = 8
        Me.GRCB4.Text = "Paimti"
        Me.GRCB4.UseVisualStyleBackColor = True
        '
        'GRCB3
        '
        Me.GRCB3.AutoSize = True
        Me.GRCB3.Enabled = False
        Me.GRCB3.Location = New System.Drawing.Point(798, 60)
        Me.GRCB3.Name = "GRCB3"
        Me.GRCB3.Size = New System.Drawing.Size(72, 30)
        Me.GRCB3.TabIndex = 8
        Me.GRCB3.Text = "Gerai"
        Me.GRCB3.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(75, 14)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(66, 13)
        Me.Label94.TabIndex = 8
        Me.Label94.Text = "Kadastro Nr."
        '
        'Label523
        '
        Me.Label523.AutoSize = True
        Me.Label523.Location = New System.Drawing.Point(628, 67)
        Me.Label523.Name = "Label523"
        Me.Label523.Size = New System.Drawing.Size(48, 13)
        Me.Label523.TabIndex = 8
        Me.Label523.Text = "Proj. Nr.:"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(4, 67)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(48, 13)
        Me.Label96.TabIndex = 8
        Me.Label96.Text = "Adresas:"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(462, 15)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(263, 13)
        Me.Label142.TabIndex = 8
        Me.Label142.Text = "Savininkai, patikėtiniai (jei keletas, atskirti kabliataškiu)"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(280, 14)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(46, 13)
        Me.Label97.TabIndex = 8
        Me.Label97.Text = "Pastaba"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.GRDATA)
        Me.GroupBox29.Controls.Add(Me.GRCB1)
        Me.GroupBox29.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(874, 351)
        Me.GroupBox29.TabIndex = 13
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Duomenys"
        '
        'GRDATA
        '
        Me.GRDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GRDATA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader48, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader39, Me.ColumnHeader97})
        Me.GRDATA.FullRowSelect = True
        Me.GRDATA.GridLines = True
        Me.GRDATA.HideSelection = False
        Me.GRDATA.Location = New System.Drawing.Point(9, 17)
        Me.GRDATA.MultiSelect = False
        Me.GRDATA.Name = "GRDATA"
        Me.GRDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GRDATA.Size = New System.Drawing.Size(810, 328)
        Me.GRDATA.TabIndex = 0
        Me.GRDATA.TileSize = New System.Drawing.Size(1, 1)
        Me.GRDATA.UseCompatibleStateImageBehavior = False
        Me.GRDATA.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "Nr."
        Me.ColumnHeader48.Width = 30
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Gretimybė"
        Me.ColumnHeader30.Width = 80
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Kadastro Nr."
        Me.ColumnHeader31.Width = 90
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Pastaba"
        Me.ColumnHeader32.Width = 150
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Savininkai"
        Me.ColumnHeader33.Width = 200
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "Gretimybės adresas"
        Me.ColumnHeader39.Width = 200
        '
        'ColumnHeader97
        '
        Me.ColumnHeader97.Text = "Proj. Nr."
        Me.ColumnHeader97.Width = 50
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.STDATA)
        Me.TabPage4.Controls.Add(Me.GroupBox22)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(880, 454)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Statiniai"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label238)
        Me.GroupBox22.Controls.Add(Me.ST7)
        Me.GroupBox22.Controls.Add(Me.ST2)
        Me.GroupBox22.Controls.Add(Me.ST1)
        Me.GroupBox22.Controls.Add(Me.ST3)
        Me.GroupBox22.Controls.Add(Me.ST4)
        Me.GroupBox22.Controls.Add(Me.ST0)
        Me.GroupBox22.Controls.Add(Me.STCB3)
        Me.GroupBox22.Controls.Add(Me.Label86)
        Me.GroupBox22.Controls.Add(Me.Label85)
        Me.GroupBox22.Controls.Add(Me.Label99)
        Me.GroupBox22.Controls.Add(Me.Label100)
        Me.GroupBox22.Controls.Add(Me.Label103)
        Me.GroupBox22.Location = New System.Drawing.Point(3, 342)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(874, 107)
        Me.GroupBox22.TabIndex = 12
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Duomenų tvarkyklė"
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(118, 62)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(438, 13)
        Me.Label238.TabIndex = 8
        Me.Label238.Text = "Savininko vardas ir pavardė (pavadinimas), kai statinys nepriklauso žemės sklypo s" &
    "avininkui"
        '
        'ST3
        '
        Me.ST3.Location = New System.Drawing.Point(645, 35)
        Me.ST3.MaxLength = 20
        Me.ST3.Name = "ST3"
        Me.ST3.Size = New System.Drawing.Size(113, 20)
        Me.ST3.TabIndex = 4
        '
        'ST0
        '
        Me.ST0.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ST0.Location = New System.Drawing.Point(8, 34)
        Me.ST0.Name = "ST0"
        Me.ST0.ReadOnly = True
        Me.ST0.Size = New System.Drawing.Size(39, 20)
        Me.ST0.TabIndex = 1
        '
        'STCB3
        '
        Me.STCB3.AutoSize = True
        Me.STCB3.Location = New System.Drawing.Point(808, 71)
        Me.STCB3.Name = "STCB3"
        Me.STCB3.Size = New System.Drawing.Size(58, 30)
        Me.STCB3.TabIndex = 9
        Me.STCB3.Text = "Gerai"
        Me.STCB3.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(765, 15)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(101, 13)
        Me.Label86.TabIndex = 8
        Me.Label86.Text = "Statinio unikalus Nr."
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(662, 15)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(81, 13)
        Me.Label85.TabIndex = 8
        Me.Label85.Text = "Paž. plane (RC)"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(534, 15)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(96, 13)
        Me.Label99.TabIndex = 8
        Me.Label99.Text = "Paž. plane (GKTR)"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(245, 15)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(104, 13)
        Me.Label100.TabIndex = 8
        Me.Label100.Text = "Statinio pavadinimas"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(17, 16)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(21, 13)
        Me.Label103.TabIndex = 8
        Me.Label103.Text = "Nr."
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GroupBox20)
        Me.TabPage3.Controls.Add(Me.GroupBox19)
        Me.TabPage3.Controls.Add(Me.GroupBox18)
        Me.TabPage3.Controls.Add(Me.GroupBox17)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(880, 454)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Pagr. duom. 2"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label207)
        Me.GroupBox20.Controls.Add(Me.R57)
        Me.GroupBox20.Controls.Add(Me.R59)
        Me.GroupBox20.Controls.Add(Me.R56)
        Me.GroupBox20.Controls.Add(Me.R55)
        Me.GroupBox20.Controls.Add(Me.R54)
        Me.GroupBox20.Controls.Add(Me.Label84)
        Me.GroupBox20.Controls.Add(Me.Label80)
        Me.GroupBox20.Controls.Add(Me.Label79)
        Me.GroupBox20.Controls.Add(Me.Label78)
        Me.GroupBox20.Controls.Add(Me.Label77)
        Me.GroupBox20.Location = New System.Drawing.Point(4, 356)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(592, 93)
        Me.GroupBox20.TabIndex = 3
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Žemės sklypo našumo balas ir vertė, € "
        '
        'Label207
        '
        Me.Label207.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label207.ForeColor = System.Drawing.Color.Red
        Me.Label207.Location = New System.Drawing.Point(441, 18)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(100, 68)
        Me.Label207.TabIndex = 14
        Me.Label207.Text = "Vertes gali įkelti 6,9,12 prieduose esančių mygtukų pagalba!"
        '
        'R57
        '
        Me.R57.FormattingEnabled = True
        Me.R57.Location = New System.Drawing.Point(140, 42)
        Me.R57.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.R57.Name = "R57"
        Me.R57.Size = New System.Drawing.Size(89, 21)
        Me.R57.TabIndex = 13
        '
        'R59
        '
        Me.R59.Location = New System.Drawing.Point(140, 18)
        Me.R59.Name = "R59"
        Me.R59.Size = New System.Drawing.Size(89, 20)
        Me.R59.TabIndex = 0
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(46, 20)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(77, 13)
        Me.Label84.TabIndex = 12
        Me.Label84.Text = "Našumo balas:"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(289, 68)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(48, 13)
        Me.Label80.TabIndex = 12
        Me.Label80.Text = "Medynų:"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(254, 45)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(81, 13)
        Me.Label79.TabIndex = 12
        Me.Label79.Text = "M. žem. ir med.:"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(238, 20)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(96, 13)
        Me.Label78.TabIndex = 12
        Me.Label78.Text = "Be m. žem. ir med.:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(7, 45)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(115, 13)
        Me.Label77.TabIndex = 12
        Me.Label77.Text = "Vertės nustatymo data:"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.R61)
        Me.GroupBox19.Controls.Add(Me.ChkBox_ProjIPlape)
        Me.GroupBox19.Controls.Add(Me.R39)
        Me.GroupBox19.Controls.Add(Me.R41)
        Me.GroupBox19.Controls.Add(Me.R68)
        Me.GroupBox19.Controls.Add(Me.R40)
        Me.GroupBox19.Controls.Add(Me.Label75)
        Me.GroupBox19.Controls.Add(Me.Label520)
        Me.GroupBox19.Controls.Add(Me.Label76)
        Me.GroupBox19.Controls.Add(Me.Label27)
        Me.GroupBox19.Controls.Add(Me.Label74)
        Me.GroupBox19.Controls.Add(Me.R62)
        Me.GroupBox19.Location = New System.Drawing.Point(3, 166)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(593, 184)
        Me.GroupBox19.TabIndex = 2
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Ribų paženklinimo akte, vadovaudamasis"
        '
        'R61
        '
        Me.R61.DropDownWidth = 550
        Me.R61.FormattingEnabled = True
        Me.R61.Items.AddRange(New Object() {"žemės sklypo planu M 1:10000, patvirtintu apskrities viršininko 2000-01-01 įsakymu" &
                        " Nr. 00", "žemės sklypo planu M 1:10000, patvirtintu NŽT prie ŽŪM teritorinio skyriaus vedėjo 2" &
                        "000-01-01 įsakymu Nr. 00", "2000-01-01 žemės sklypo ribų nustatymo brėžiniu M 1:10000", "2000-01-01 žemės sklypo abrisu M 1:10000"})
        Me.R61.Location = New System.Drawing.Point(123, 153)
        Me.R61.Name = "R61"
        Me.R61.Size = New System.Drawing.Size(464, 21)
        Me.R61.TabIndex = 18
        '
        'ChkBox_ProjIPlape
        '
        Me.ChkBox_ProjIPlape.AutoSize = True
        Me.ChkBox_ProjIPlape.Location = New System.Drawing.Point(445, 25)
        Me.ChkBox_ProjIPlape.Name = "ChkBox_ProjIPlape"
        Me.ChkBox_ProjIPlape.Size = New System.Drawing.Size(136, 17)
        Me.ChkBox_ProjIPlape.TabIndex = 13
        Me.ChkBox_ProjIPlape.Text = "reikšmę naudoti IP lape"
        Me.ChkBox_ProjIPlape.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(226, 55)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(70, 13)
        Me.Label75.TabIndex = 12
        Me.Label75.Text = "dok. numeris:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(15, 79)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(56, 13)
        Me.Label76.TabIndex = 12
        Me.Label76.Text = "dok. tipas:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(16, 157)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(97, 13)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "kitais dokumentais:"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(16, 52)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(55, 13)
        Me.Label74.TabIndex = 12
        Me.Label74.Text = "dok. data:"
        '
        'GroupBox18
        '
        Me.GroupBox18.AutoSize = True
        Me.GroupBox18.Controls.Add(Me.EKSP_IN)
        Me.GroupBox18.Controls.Add(Me.nenaudojama)
        Me.GroupBox18.Controls.Add(Me.R52)
        Me.GroupBox18.Controls.Add(Me.eksplotskirt)
        Me.GroupBox18.Controls.Add(Me.nusausinta)
        Me.GroupBox18.Controls.Add(Me.R53)
        Me.GroupBox18.Controls.Add(Me.pazeista)
        Me.GroupBox18.Controls.Add(Me.R51)
        Me.GroupBox18.Controls.Add(Me.pelkes)
        Me.GroupBox18.Controls.Add(Me.R50)
        Me.GroupBox18.Controls.Add(Me.zeldiniai)
        Me.GroupBox18.Controls.Add(Me.R49)
        Me.GroupBox18.Controls.Add(Me.vandenys)
        Me.GroupBox18.Controls.Add(Me.R48)
        Me.GroupBox18.Controls.Add(Me.uzstatyta)
        Me.GroupBox18.Controls.Add(Me.R47)
        Me.GroupBox18.Controls.Add(Me.keliai)
        Me.GroupBox18.Controls.Add(Me.R46)
        Me.GroupBox18.Controls.Add(Me.miskas)
        Me.GroupBox18.Controls.Add(Me.R45)
        Me.GroupBox18.Controls.Add(Me.pievos)
        Me.GroupBox18.Controls.Add(Me.R44)
        Me.GroupBox18.Controls.Add(Me.sodai)
        Me.GroupBox18.Controls.Add(Me.R43)
        Me.GroupBox18.Controls.Add(Me.ariama)
        Me.GroupBox18.Controls.Add(Me.R42)
        Me.GroupBox18.Controls.Add(Me.Label61)
        Me.GroupBox18.Controls.Add(Me.Label228)
        Me.GroupBox18.Controls.Add(Me.Label71)
        Me.GroupBox18.Controls.Add(Me.Label70)
        Me.GroupBox18.Controls.Add(Me.Label69)
        Me.GroupBox18.Controls.Add(Me.Label68)
        Me.GroupBox18.Controls.Add(Me.Label67)
        Me.GroupBox18.Controls.Add(Me.Label66)
        Me.GroupBox18.Controls.Add(Me.Label65)
        Me.GroupBox18.Controls.Add(Me.Label64)
        Me.GroupBox18.Controls.Add(Me.Label63)
        Me.GroupBox18.Controls.Add(Me.Label62)
        Me.GroupBox18.Controls.Add(Me.Label150)
        Me.GroupBox18.Controls.Add(Me.Label149)
        Me.GroupBox18.Controls.Add(Me.Label60)
        Me.GroupBox18.Location = New System.Drawing.Point(602, 3)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(273, 446)
        Me.GroupBox18.TabIndex = 1
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Žemės naudmenų eklsplikacija"
        '
        'nenaudojama
        '
        Me.nenaudojama.Location = New System.Drawing.Point(95, 299)
        Me.nenaudojama.Name = "nenaudojama"
        Me.nenaudojama.Size = New System.Drawing.Size(76, 20)
        Me.nenaudojama.TabIndex = 0
        '
        'R52
        '
        Me.R52.BackColor = System.Drawing.SystemColors.Info
        Me.R52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R52.Location = New System.Drawing.Point(189, 297)
        Me.R52.Name = "R52"
        Me.R52.ReadOnly = True
        Me.R52.Size = New System.Drawing.Size(76, 20)
        Me.R52.TabIndex = 0
        '
        'eksplotskirt
        '
        Me.eksplotskirt.BackColor = System.Drawing.SystemColors.Info
        Me.eksplotskirt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eksplotskirt.ForeColor = System.Drawing.Color.Red
        Me.eksplotskirt.Location = New System.Drawing.Point(189, 365)
        Me.eksplotskirt.Name = "eksplotskirt"
        Me.eksplotskirt.ReadOnly = True
        Me.eksplotskirt.Size = New System.Drawing.Size(76, 20)
        Me.eksplotskirt.TabIndex = 0
        '
        'nusausinta
        '
        Me.nusausinta.Location = New System.Drawing.Point(95, 325)
        Me.nusausinta.Name = "nusausinta"
        Me.nusausinta.Size = New System.Drawing.Size(76, 20)
        Me.nusausinta.TabIndex = 0
        '
        'R53
        '
        Me.R53.BackColor = System.Drawing.SystemColors.Info
        Me.R53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R53.Location = New System.Drawing.Point(189, 323)
        Me.R53.Name = "R53"
        Me.R53.ReadOnly = True
        Me.R53.Size = New System.Drawing.Size(76, 20)
        Me.R53.TabIndex = 0
        '
        'pazeista
        '
        Me.pazeista.Location = New System.Drawing.Point(95, 273)
        Me.pazeista.Name = "pazeista"
        Me.pazeista.Size = New System.Drawing.Size(76, 20)
        Me.pazeista.TabIndex = 0
        '
        'R51
        '
        Me.R51.BackColor = System.Drawing.SystemColors.Info
        Me.R51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R51.Location = New System.Drawing.Point(189, 271)
        Me.R51.Name = "R51"
        Me.R51.ReadOnly = True
        Me.R51.Size = New System.Drawing.Size(76, 20)
        Me.R51.TabIndex = 0
        '
        'pelkes
        '
        Me.pelkes.Location = New System.Drawing.Point(95, 247)
        Me.pelkes.Name = "pelkes"
        Me.pelkes.Size = New System.Drawing.Size(76, 20)
        Me.pelkes.TabIndex = 0
        '
        'R50
        '
        Me.R50.BackColor = System.Drawing.SystemColors.Info
        Me.R50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R50.Location = New System.Drawing.Point(189, 245)
        Me.R50.Name = "R50"
        Me.R50.ReadOnly = True
        Me.R50.Size = New System.Drawing.Size(76, 20)
        Me.R50.TabIndex = 0
        '
        'zeldiniai
        '
        Me.zeldiniai.Location = New System.Drawing.Point(95, 221)
        Me.zeldiniai.Name = "zeldiniai"
        Me.zeldiniai.Size = New System.Drawing.Size(76, 20)
        Me.zeldiniai.TabIndex = 0
        '
        'R49
        '
        Me.R49.BackColor = System.Drawing.SystemColors.Info
        Me.R49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R49.Location = New System.Drawing.Point(189, 219)
        Me.R49.Name = "R49"
        Me.R49.ReadOnly = True
        Me.R49.Size = New System.Drawing.Size(76, 20)
        Me.R49.TabIndex = 0
        '
        'vandenys
        '
        Me.vandenys.Location = New System.Drawing.Point(95, 195)
        Me.vandenys.Name = "vandenys"
        Me.vandenys.Size = New System.Drawing.Size(76, 20)
        Me.vandenys.TabIndex = 0
        '
        'R48
        '
        Me.R48.BackColor = System.Drawing.SystemColors.Info
        Me.R48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R48.Location = New System.Drawing.Point(189, 193)
        Me.R48.Name = "R48"
        Me.R48.ReadOnly = True
        Me.R48.Size = New System.Drawing.Size(76, 20)
        Me.R48.TabIndex = 0
        '
        'uzstatyta
        '
        Me.uzstatyta.Location = New System.Drawing.Point(95, 169)
        Me.uzstatyta.Name = "uzstatyta"
        Me.uzstatyta.Size = New System.Drawing.Size(76, 20)
        Me.uzstatyta.TabIndex = 0
        '
        'R47
        '
        Me.R47.BackColor = System.Drawing.SystemColors.Info
        Me.R47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R47.Location = New System.Drawing.Point(189, 167)
        Me.R47.Name = "R47"
        Me.R47.ReadOnly = True
        Me.R47.Size = New System.Drawing.Size(76, 20)
        Me.R47.TabIndex = 0
        '
        'keliai
        '
        Me.keliai.Location = New System.Drawing.Point(95, 143)
        Me.keliai.Name = "keliai"
        Me.keliai.Size = New System.Drawing.Size(76, 20)
        Me.keliai.TabIndex = 0
        '
        'R46
        '
        Me.R46.BackColor = System.Drawing.SystemColors.Info
        Me.R46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R46.Location = New System.Drawing.Point(189, 141)
        Me.R46.Name = "R46"
        Me.R46.ReadOnly = True
        Me.R46.Size = New System.Drawing.Size(76, 20)
        Me.R46.TabIndex = 0
        '
        'miskas
        '
        Me.miskas.Location = New System.Drawing.Point(95, 117)
        Me.miskas.Name = "miskas"
        Me.miskas.Size = New System.Drawing.Size(76, 20)
        Me.miskas.TabIndex = 0
        '
        'R45
        '
        Me.R45.BackColor = System.Drawing.SystemColors.Info
        Me.R45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R45.Location = New System.Drawing.Point(189, 115)
        Me.R45.Name = "R45"
        Me.R45.ReadOnly = True
        Me.R45.Size = New System.Drawing.Size(76, 20)
        Me.R45.TabIndex = 0
        '
        'pievos
        '
        Me.pievos.Location = New System.Drawing.Point(95, 91)
        Me.pievos.Name = "pievos"
        Me.pievos.Size = New System.Drawing.Size(76, 20)
        Me.pievos.TabIndex = 0
        '
        'R44
        '
        Me.R44.BackColor = System.Drawing.SystemColors.Info
        Me.R44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R44.Location = New System.Drawing.Point(189, 89)
        Me.R44.Name = "R44"
        Me.R44.ReadOnly = True
        Me.R44.Size = New System.Drawing.Size(76, 20)
        Me.R44.TabIndex = 0
        '
        'sodai
        '
        Me.sodai.Location = New System.Drawing.Point(95, 65)
        Me.sodai.Name = "sodai"
        Me.sodai.Size = New System.Drawing.Size(76, 20)
        Me.sodai.TabIndex = 0
        '
        'R43
        '
        Me.R43.BackColor = System.Drawing.SystemColors.Info
        Me.R43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R43.Location = New System.Drawing.Point(189, 63)
        Me.R43.Name = "R43"
        Me.R43.ReadOnly = True
        Me.R43.Size = New System.Drawing.Size(76, 20)
        Me.R43.TabIndex = 0
        '
        'ariama
        '
        Me.ariama.Location = New System.Drawing.Point(95, 39)
        Me.ariama.Name = "ariama"
        Me.ariama.Size = New System.Drawing.Size(76, 20)
        Me.ariama.TabIndex = 0
        '
        'R42
        '
        Me.R42.BackColor = System.Drawing.SystemColors.Info
        Me.R42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R42.Location = New System.Drawing.Point(189, 37)
        Me.R42.Name = "R42"
        Me.R42.ReadOnly = True
        Me.R42.Size = New System.Drawing.Size(76, 20)
        Me.R42.TabIndex = 0
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(7, 301)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(82, 16)
        Me.Label61.TabIndex = 12
        Me.Label61.Text = "nenaudojama:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label228
        '
        Me.Label228.Location = New System.Drawing.Point(29, 353)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(154, 36)
        Me.Label228.TabIndex = 12
        Me.Label228.Text = "Sklypo ploto ir eksplikacijos plotų sumos skirtumas, m²:"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(7, 327)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(82, 16)
        Me.Label71.TabIndex = 12
        Me.Label71.Text = "nusausinta:"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(7, 273)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(82, 16)
        Me.Label70.TabIndex = 12
        Me.Label70.Text = "pažeista:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(7, 247)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(82, 16)
        Me.Label69.TabIndex = 12
        Me.Label69.Text = "pelkės:"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(7, 223)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(82, 16)
        Me.Label68.TabIndex = 12
        Me.Label68.Text = "želdiniai:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(7, 197)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(82, 16)
        Me.Label67.TabIndex = 12
        Me.Label67.Text = "vandenys:"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(7, 171)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(82, 16)
        Me.Label66.TabIndex = 12
        Me.Label66.Text = "užstatyta:"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(7, 143)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(82, 16)
        Me.Label65.TabIndex = 12
        Me.Label65.Text = "keliai:"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(7, 119)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(82, 16)
        Me.Label64.TabIndex = 12
        Me.Label64.Text = "miškas:"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(7, 91)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(82, 16)
        Me.Label63.TabIndex = 12
        Me.Label63.Text = "pievos:"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(7, 65)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(82, 16)
        Me.Label62.TabIndex = 12
        Me.Label62.Text = "sodai:"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(212, 19)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(19, 13)
        Me.Label150.TabIndex = 12
        Me.Label150.Text = "ha"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(123, 20)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(18, 13)
        Me.Label149.TabIndex = 12
        Me.Label149.Text = "m²"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(7, 39)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(82, 16)
        Me.Label60.TabIndex = 12
        Me.Label60.Text = "ariama:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.R20)
        Me.GroupBox17.Controls.Add(Me.R18)
        Me.GroupBox17.Controls.Add(Me.R19)
        Me.GroupBox17.Controls.Add(Me.R17)
        Me.GroupBox17.Controls.Add(Me.R38)
        Me.GroupBox17.Controls.Add(Me.BudasNepildomas)
        Me.GroupBox17.Controls.Add(Me.R37)
        Me.GroupBox17.Controls.Add(Me.R36)
        Me.GroupBox17.Controls.Add(Me.Label29)
        Me.GroupBox17.Controls.Add(Me.Label28)
        Me.GroupBox17.Controls.Add(Me.Label72)
        Me.GroupBox17.Controls.Add(Me.Label59)
        Me.GroupBox17.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(593, 159)
        Me.GroupBox17.TabIndex = 0
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Žemės sklypo naudojimo"
        '
        'R19
        '
        Me.R19.FormattingEnabled = True
        Me.R19.Location = New System.Drawing.Point(66, 99)
        Me.R19.Name = "R19"
        Me.R19.Size = New System.Drawing.Size(415, 21)
        Me.R19.TabIndex = 19
        '
        'R17
        '
        Me.R17.FormattingEnabled = True
        Me.R17.Location = New System.Drawing.Point(66, 72)
        Me.R17.Name = "R17"
        Me.R17.Size = New System.Drawing.Size(415, 21)
        Me.R17.TabIndex = 18
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 102)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(48, 13)
        Me.Label29.TabIndex = 12
        Me.Label29.Text = "3 būdas:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 75)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "2 būdas:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(16, 48)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(40, 13)
        Me.Label72.TabIndex = 12
        Me.Label72.Text = "Būdas:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(7, 22)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(49, 13)
        Me.Label59.TabIndex = 12
        Me.Label59.Text = "Paskirtis:"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox13)
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage2.Size = New System.Drawing.Size(880, 454)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pagr. duom. 1"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.NumUpDown_RA)
        Me.GroupBox13.Controls.Add(Me.R30)
        Me.GroupBox13.Controls.Add(Me.R31)
        Me.GroupBox13.Controls.Add(Me.Label39)
        Me.GroupBox13.Controls.Add(Me.Label55)
        Me.GroupBox13.Controls.Add(Me.Label54)
        Me.GroupBox13.Controls.Add(Me.R67)
        Me.GroupBox13.Controls.Add(Me.R66)
        Me.GroupBox13.Controls.Add(Me.Label504)
        Me.GroupBox13.Controls.Add(Me.R72)
        Me.GroupBox13.Controls.Add(Me.Label512)
        Me.GroupBox13.Controls.Add(Me.Label232)
        Me.GroupBox13.Controls.Add(Me.R26)
        Me.GroupBox13.Controls.Add(Me.NumUpDown_SklypaSkiria)
        Me.GroupBox13.Controls.Add(Me.R8)
        Me.GroupBox13.Controls.Add(Me.Label51)
        Me.GroupBox13.Controls.Add(Me.R65)
        Me.GroupBox13.Controls.Add(Me.R32)
        Me.GroupBox13.Controls.Add(Me.R7)
        Me.GroupBox13.Controls.Add(Me.Label231)
        Me.GroupBox13.Controls.Add(Me.R9)
        Me.GroupBox13.Controls.Add(Me.Label121)
        Me.GroupBox13.Controls.Add(Me.Label56)
        Me.GroupBox13.Controls.Add(Me.Label50)
        Me.GroupBox13.Controls.Add(Me.R27)
        Me.GroupBox13.Controls.Add(Me.Label125)
        Me.GroupBox13.Controls.Add(Me.R29)
        Me.GroupBox13.Controls.Add(Me.Label42)
        Me.GroupBox13.Controls.Add(Me.R70)
        Me.GroupBox13.Controls.Add(Me.R74)
        Me.GroupBox13.Controls.Add(Me.R2)
        Me.GroupBox13.Controls.Add(Me.R64)
        Me.GroupBox13.Controls.Add(Me.R58)
        Me.GroupBox13.Controls.Add(Me.R71)
        Me.GroupBox13.Controls.Add(Me.Label53)
        Me.GroupBox13.Controls.Add(Me.Label503)
        Me.GroupBox13.Controls.Add(Me.Label26)
        Me.GroupBox13.Controls.Add(Me.R4)
        Me.GroupBox13.Controls.Add(Me.R6)
        Me.GroupBox13.Controls.Add(Me.R34)
        Me.GroupBox13.Controls.Add(Me.Label128)
        Me.GroupBox13.Controls.Add(Me.Label1)
        Me.GroupBox13.Controls.Add(Me.Label31)
        Me.GroupBox13.Controls.Add(Me.Label224)
        Me.GroupBox13.Controls.Add(Me.Label521)
        Me.GroupBox13.Controls.Add(Me.Label37)
        Me.GroupBox13.Controls.Add(Me.Label38)
        Me.GroupBox13.Controls.Add(Me.Label23)
        Me.GroupBox13.Location = New System.Drawing.Point(236, 5)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(638, 443)
        Me.GroupBox13.TabIndex = 14
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Lapų datos, numeriai, kiti duomenys"
        '
        'R30
        '
        Me.R30.FormattingEnabled = True
        Me.R30.Location = New System.Drawing.Point(100, 71)
        Me.R30.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R30.Name = "R30"
        Me.R30.Size = New System.Drawing.Size(90, 21)
        Me.R30.TabIndex = 33
        '
        'R31
        '
        Me.R31.BackColor = System.Drawing.Color.Bisque
        Me.R31.Location = New System.Drawing.Point(228, 71)
        Me.R31.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R31.Name = "R31"
        Me.R31.Size = New System.Drawing.Size(90, 20)
        Me.R31.TabIndex = 29
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(32, 99)
        Me.Label39.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(58, 13)
        Me.Label39.TabIndex = 30
        Me.Label39.Text = "RA eil. Nr.:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(199, 74)
        Me.Label55.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(24, 13)
        Me.Label55.TabIndex = 31
        Me.Label55.Text = "Nr.:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(41, 74)
        Me.Label54.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(49, 13)
        Me.Label54.TabIndex = 32
        Me.Label54.Text = "RA data:"
        '
        'R67
        '
        Me.R67.FormattingEnabled = True
        Me.R67.Location = New System.Drawing.Point(130, 262)
        Me.R67.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.R67.Name = "R67"
        Me.R67.Size = New System.Drawing.Size(502, 21)
        Me.R67.TabIndex = 13
        '
        'R66
        '
        Me.R66.FormattingEnabled = True
        Me.R66.Items.AddRange(New Object() {"padalijimo", "atidalijimo", "sujungimo", "perdalijimo"})
        Me.R66.Location = New System.Drawing.Point(130, 315)
        Me.R66.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.R66.Name = "R66"
        Me.R66.Size = New System.Drawing.Size(191, 21)
        Me.R66.TabIndex = 13
        '
        'Label504
        '
        Me.Label504.AutoSize = True
        Me.Label504.Location = New System.Drawing.Point(17, 265)
        Me.Label504.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label504.Name = "Label504"
        Me.Label504.Size = New System.Drawing.Size(102, 13)
        Me.Label504.TabIndex = 12
        Me.Label504.Text = "Užsakovo rekvizitai:"
        '
        'Label512
        '
        Me.Label512.AutoSize = True
        Me.Label512.Location = New System.Drawing.Point(56, 238)
        Me.Label512.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label512.Name = "Label512"
        Me.Label512.Size = New System.Drawing.Size(63, 13)
        Me.Label512.TabIndex = 12
        Me.Label512.Text = "Užsakovas:"
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Location = New System.Drawing.Point(34, 318)
        Me.Label232.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(85, 13)
        Me.Label232.TabIndex = 12
        Me.Label232.Text = "Pertvark. būdas:"
        '
        'NumUpDown_SklypaSkiria
        '
        Me.NumUpDown_SklypaSkiria.Location = New System.Drawing.Point(573, 140)
        Me.NumUpDown_SklypaSkiria.Name = "NumUpDown_SklypaSkiria"
        Me.NumUpDown_SklypaSkiria.Size = New System.Drawing.Size(59, 20)
        Me.NumUpDown_SklypaSkiria.TabIndex = 26
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(375, 70)
        Me.Label51.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(69, 13)
        Me.Label51.TabIndex = 10
        Me.Label51.Text = "Kadastro Nr.:"
        '
        'R65
        '
        Me.R65.FormattingEnabled = True
        Me.R65.Items.AddRange(New Object() {"Žemės sklypas suformuotas padalijus žemės sklypą, kad. Nr. ...", "Žemės sklypas suformuotas sujungus žemės sklypus, kad Nr. ..."})
        Me.R65.Location = New System.Drawing.Point(130, 289)
        Me.R65.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.R65.Name = "R65"
        Me.R65.Size = New System.Drawing.Size(502, 21)
        Me.R65.TabIndex = 13
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Location = New System.Drawing.Point(30, 292)
        Me.Label231.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(89, 13)
        Me.Label231.TabIndex = 12
        Me.Label231.Text = "Pastaba PP lape:"
        '
        'Label121
        '
        Me.Label121.Location = New System.Drawing.Point(324, 141)
        Me.Label121.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(245, 31)
        Me.Label121.TabIndex = 10
        Me.Label121.Text = "Kai sklypą kerta neprivatizuojami objektai (keliai, upės...), jo dalies Nr. (0 - n" &
    "ekerta):"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(331, 119)
        Me.Label56.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(110, 13)
        Me.Label56.TabIndex = 10
        Me.Label56.Text = "Įreg. / proj. plotas, m²:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(354, 46)
        Me.Label50.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(90, 13)
        Me.Label50.TabIndex = 10
        Me.Label50.Text = "Kadastro vietovė:"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(14, 204)
        Me.Label125.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(76, 13)
        Me.Label125.TabIndex = 15
        Me.Label125.Text = "TK, SCH data:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(35, 175)
        Me.Label42.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(55, 13)
        Me.Label42.TabIndex = 15
        Me.Label42.Text = "ZSP data:"
        '
        'R70
        '
        Me.R70.FormattingEnabled = True
        Me.R70.Location = New System.Drawing.Point(100, 146)
        Me.R70.Name = "R70"
        Me.R70.Size = New System.Drawing.Size(90, 21)
        Me.R70.TabIndex = 22
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(198, 21)
        Me.Label53.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(73, 13)
        Me.Label53.TabIndex = 10
        Me.Label53.Text = "sklypo eil. Nr.:"
        '
        'Label503
        '
        Me.Label503.AutoSize = True
        Me.Label503.Location = New System.Drawing.Point(18, 47)
        Me.Label503.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label503.Name = "Label503"
        Me.Label503.Size = New System.Drawing.Size(75, 13)
        Me.Label503.TabIndex = 19
        Me.Label503.Text = "Sutarties data:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(25, 21)
        Me.Label26.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 13)
        Me.Label26.TabIndex = 19
        Me.Label26.Text = "Sutarties Nr.:"
        '
        'R4
        '
        Me.R4.BackColor = System.Drawing.Color.Bisque
        Me.R4.Location = New System.Drawing.Point(228, 145)
        Me.R4.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R4.Name = "R4"
        Me.R4.Size = New System.Drawing.Size(90, 20)
        Me.R4.TabIndex = 17
        Me.R4.WordWrap = False
        '
        'R34
        '
        Me.R34.BackColor = System.Drawing.Color.Bisque
        Me.R34.Location = New System.Drawing.Point(228, 119)
        Me.R34.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R34.Name = "R34"
        Me.R34.Size = New System.Drawing.Size(90, 20)
        Me.R34.TabIndex = 9
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(235, 343)
        Me.Label128.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(141, 13)
        Me.Label128.TabIndex = 20
        Me.Label128.Text = "Pastaba žemės sklypo plane"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(376, 94)
        Me.Label1.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Unikalus Nr.:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(329, 21)
        Me.Label31.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(115, 13)
        Me.Label31.TabIndex = 20
        Me.Label31.Text = "Žemės sklypo proj. Nr.:"
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(41, 122)
        Me.Label224.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(49, 13)
        Me.Label224.TabIndex = 19
        Me.Label224.Text = "KD data:"
        '
        'Label521
        '
        Me.Label521.AutoSize = True
        Me.Label521.Location = New System.Drawing.Point(199, 122)
        Me.Label521.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label521.Name = "Label521"
        Me.Label521.Size = New System.Drawing.Size(24, 13)
        Me.Label521.TabIndex = 19
        Me.Label521.Text = "Nr.:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(27, 149)
        Me.Label37.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(63, 13)
        Me.Label37.TabIndex = 18
        Me.Label37.Text = "SZNS data:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(199, 175)
        Me.Label38.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(24, 13)
        Me.Label38.TabIndex = 18
        Me.Label38.Text = "Nr.:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(199, 149)
        Me.Label23.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 13)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "Nr.:"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.R60)
        Me.GroupBox12.Controls.Add(Me.Label34)
        Me.GroupBox12.Controls.Add(Me.ChkBox_YraViensedis)
        Me.GroupBox12.Controls.Add(Me.R14)
        Me.GroupBox12.Controls.Add(Me.R63)
        Me.GroupBox12.Controls.Add(Me.R11)
        Me.GroupBox12.Controls.Add(Me.R12)
        Me.GroupBox12.Controls.Add(Me.R13)
        Me.GroupBox12.Controls.Add(Me.R10)
        Me.GroupBox12.Controls.Add(Me.R15)
        Me.GroupBox12.Controls.Add(Me.R16)
        Me.GroupBox12.Controls.Add(Me.Label49)
        Me.GroupBox12.Controls.Add(Me.Label46)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Controls.Add(Me.Label44)
        Me.GroupBox12.Controls.Add(Me.Label47)
        Me.GroupBox12.Controls.Add(Me.Label43)
        Me.GroupBox12.Controls.Add(Me.Label41)
        Me.GroupBox12.Controls.Add(Me.Label45)
        Me.GroupBox12.Location = New System.Drawing.Point(5, 105)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(225, 343)
        Me.GroupBox12.TabIndex = 14
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Adresas"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(88, 274)
        Me.Label34.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 13)
        Me.Label34.TabIndex = 10
        Me.Label34.Text = "NŽT skyrius"
        '
        'ChkBox_YraViensedis
        '
        Me.ChkBox_YraViensedis.AutoSize = True
        Me.ChkBox_YraViensedis.Location = New System.Drawing.Point(71, 178)
        Me.ChkBox_YraViensedis.Name = "ChkBox_YraViensedis"
        Me.ChkBox_YraViensedis.Size = New System.Drawing.Size(89, 17)
        Me.ChkBox_YraViensedis.TabIndex = 12
        Me.ChkBox_YraViensedis.Text = "Yra viensėdis"
        Me.ChkBox_YraViensedis.UseVisualStyleBackColor = True
        '
        'R10
        '
        Me.R10.Location = New System.Drawing.Point(7, 248)
        Me.R10.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R10.Name = "R10"
        Me.R10.Size = New System.Drawing.Size(211, 20)
        Me.R10.TabIndex = 9
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(2, 203)
        Me.Label49.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(64, 14)
        Me.Label49.TabIndex = 10
        Me.Label49.Text = "Sod. ben.:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(2, 73)
        Me.Label46.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(64, 14)
        Me.Label46.TabIndex = 10
        Me.Label46.Text = "Seniūnija:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(2, 154)
        Me.Label48.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(64, 14)
        Me.Label48.TabIndex = 10
        Me.Label48.Text = "Kaimas:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(2, 46)
        Me.Label44.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 14)
        Me.Label44.TabIndex = 10
        Me.Label44.Text = "Savivald.:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(2, 127)
        Me.Label47.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(64, 14)
        Me.Label47.TabIndex = 10
        Me.Label47.Text = "Miestelis:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(2, 100)
        Me.Label43.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 14)
        Me.Label43.TabIndex = 10
        Me.Label43.Text = "Miestas:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(29, 230)
        Me.Label41.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(170, 13)
        Me.Label41.TabIndex = 10
        Me.Label41.Text = "Gatvė, namo Nr. (pvz.,  Alyvų g. 8)"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(2, 20)
        Me.Label45.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(64, 14)
        Me.Label45.TabIndex = 10
        Me.Label45.Text = "Apskritis:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.R3)
        Me.GroupBox7.Controls.Add(Me.R1)
        Me.GroupBox7.Controls.Add(Me.R0)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(225, 96)
        Me.GroupBox7.TabIndex = 11
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Plano duomenys"
        '
        'R3
        '
        Me.R3.BackColor = System.Drawing.SystemColors.Info
        Me.R3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R3.Location = New System.Drawing.Point(113, 68)
        Me.R3.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R3.Name = "R3"
        Me.R3.Size = New System.Drawing.Size(105, 20)
        Me.R3.TabIndex = 9
        '
        'R1
        '
        Me.R1.BackColor = System.Drawing.SystemColors.Info
        Me.R1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R1.Location = New System.Drawing.Point(113, 43)
        Me.R1.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R1.Name = "R1"
        Me.R1.ReadOnly = True
        Me.R1.Size = New System.Drawing.Size(105, 20)
        Me.R1.TabIndex = 9
        '
        'R0
        '
        Me.R0.BackColor = System.Drawing.SystemColors.Info
        Me.R0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R0.Location = New System.Drawing.Point(113, 18)
        Me.R0.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R0.Name = "R0"
        Me.R0.ReadOnly = True
        Me.R0.Size = New System.Drawing.Size(105, 20)
        Me.R0.TabIndex = 9
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(35, 46)
        Me.Label22.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(69, 13)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Mastelis M 1:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 71)
        Me.Label24.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(103, 13)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Centras LKS94 X/Y:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(47, 21)
        Me.Label21.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Plotas, m²:"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.SDATA)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage1.Size = New System.Drawing.Size(880, 454)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Savininkai"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.S17)
        Me.GroupBox2.Controls.Add(Me.S19)
        Me.GroupBox2.Controls.Add(Me.S18)
        Me.GroupBox2.Controls.Add(Me.S7)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label505)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.S16)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.S5)
        Me.GroupBox2.Controls.Add(Me.S3)
        Me.GroupBox2.Controls.Add(Me.S22)
        Me.GroupBox2.Controls.Add(Me.S6)
        Me.GroupBox2.Controls.Add(Me.S21)
    End Sub


End Class

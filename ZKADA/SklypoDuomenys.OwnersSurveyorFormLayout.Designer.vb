Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
    '
    'GroupBox2
    '
    GroupBox2.Controls.Add(Label127)
    GroupBox2.Controls.Add(S4)
    GroupBox2.Controls.Add(Label8)
    GroupBox2.Controls.Add(S20)
    GroupBox2.Controls.Add(S2)
    GroupBox2.Controls.Add(S1)
    GroupBox2.Controls.Add(S0)
    GroupBox2.Controls.Add(SCB1)
    GroupBox2.Controls.Add(GroupBox6)
    GroupBox2.Controls.Add(Label126)
    GroupBox2.Controls.Add(GroupBox5)
    GroupBox2.Controls.Add(Label6)
    GroupBox2.Controls.Add(Label124)
    GroupBox2.Controls.Add(Label5)
    GroupBox2.Controls.Add(Label4)
    GroupBox2.Controls.Add(Label3)
    GroupBox2.Controls.Add(Label2)
    GroupBox2.Location = New System.Drawing.Point(3, 245)
    GroupBox2.Name = "GroupBox2"
    GroupBox2.Size = New System.Drawing.Size(873, 206)
    GroupBox2.TabIndex = 0
    GroupBox2.TabStop = False
    GroupBox2.Text = "Duomenų tvarkyklė"
    '
    'S17
    '
    S17.FormattingEnabled = True
    S17.Location = New System.Drawing.Point(465, 137)
    S17.Name = "S17"
    S17.Size = New System.Drawing.Size(342, 21)
    S17.TabIndex = 24
    '
    'Label20
    '
    Label20.AutoSize = True
    Label20.Location = New System.Drawing.Point(479, 88)
    Label20.Name = "Label20"
    Label20.Size = New System.Drawing.Size(91, 13)
    Label20.TabIndex = 8
    Label20.Text = "Ženklinimo laikas:"
    '
    'Label9
    '
    Label9.AutoSize = True
    Label9.Location = New System.Drawing.Point(84, 183)
    Label9.Name = "Label9"
    Label9.Size = New System.Drawing.Size(97, 13)
    Label9.TabIndex = 8
    Label9.Text = "Įgaliojimo data, Nr.:"
    '
    'Label505
    '
    Label505.AutoSize = True
    Label505.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Label505.Location = New System.Drawing.Point(546, 162)
    Label505.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
    Label505.Name = "Label505"
    Label505.Size = New System.Drawing.Size(177, 13)
    Label505.TabIndex = 23
    Label505.Text = "Įgaliotojo asmens adresas, el. p., tel."
    Label505.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label19
    '
    Label19.AutoSize = True
    Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Label19.Location = New System.Drawing.Point(530, 119)
    Label19.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
    Label19.Name = "Label19"
    Label19.Size = New System.Drawing.Size(143, 13)
    Label19.TabIndex = 23
    Label19.Text = "Savininko adresas, el. p., tel."
    '
    'Label10
    '
    Label10.AutoSize = True
    Label10.Location = New System.Drawing.Point(11, 159)
    Label10.Name = "Label10"
    Label10.Size = New System.Drawing.Size(171, 13)
    Label10.TabIndex = 8
    Label10.Text = "Įgaliotojo asmens vardas, pavardė:"
    '
    'S5
    '
    S5.Location = New System.Drawing.Point(579, 60)
    S5.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    S5.Name = "S5"
    S5.ReadOnly = True
    S5.Size = New System.Drawing.Size(107, 20)
    S5.TabIndex = 7
    S5.Visible = False
    '
    'Label127
    '
    Label127.AutoSize = True
    Label127.Location = New System.Drawing.Point(8, 135)
    Label127.Name = "Label127"
    Label127.Size = New System.Drawing.Size(175, 13)
    Label127.TabIndex = 8
    Label127.Text = "Sutuoktinio vardo, pavardės kilmin.:"
    '
    'Label8
    '
    Label8.AutoSize = True
    Label8.Location = New System.Drawing.Point(40, 111)
    Label8.Name = "Label8"
    Label8.Size = New System.Drawing.Size(143, 13)
    Label8.TabIndex = 8
    Label8.Text = "Sutuoktinio vardas, pavardė:"
    '
    'S1
    '
    S1.Location = New System.Drawing.Point(579, 36)
    S1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    S1.Name = "S1"
    S1.Size = New System.Drawing.Size(107, 20)
    S1.TabIndex = 2
    '
    'S0
    '
    S0.BackColor = System.Drawing.SystemColors.InactiveCaption
    S0.Location = New System.Drawing.Point(6, 36)
    S0.Name = "S0"
    S0.ReadOnly = True
    S0.Size = New System.Drawing.Size(39, 20)
    S0.TabIndex = 1
    '
    'SCB1
    '
    SCB1.AutoSize = True
    SCB1.Location = New System.Drawing.Point(813, 173)
    SCB1.Name = "SCB1"
    SCB1.Size = New System.Drawing.Size(58, 30)
    SCB1.TabIndex = 22
    SCB1.Text = "Gerai"
    SCB1.UseVisualStyleBackColor = True
    '
    'GroupBox6
    '
    GroupBox6.Controls.Add(S14)
    GroupBox6.Controls.Add(S12)
    GroupBox6.Controls.Add(S15)
    GroupBox6.Controls.Add(S13)
    GroupBox6.Controls.Add(Label15)
    GroupBox6.Controls.Add(Label16)
    GroupBox6.Controls.Add(Label17)
    GroupBox6.Controls.Add(Label18)
    GroupBox6.Location = New System.Drawing.Point(691, 73)
    GroupBox6.Name = "GroupBox6"
    GroupBox6.Size = New System.Drawing.Size(177, 60)
    GroupBox6.TabIndex = 14
    GroupBox6.TabStop = False
    GroupBox6.Text = "Naudojamas plotas valstybinė:"
    '
    'S14
    '
    S14.Location = New System.Drawing.Point(92, 34)
    S14.Name = "S14"
    S14.Size = New System.Drawing.Size(24, 20)
    S14.TabIndex = 17
    '
    'S12
    '
    S12.Location = New System.Drawing.Point(6, 34)
    S12.Name = "S12"
    S12.Size = New System.Drawing.Size(24, 20)
    S12.TabIndex = 15
    '
    'S15
    '
    S15.Location = New System.Drawing.Point(122, 34)
    S15.Name = "S15"
    S15.Size = New System.Drawing.Size(50, 20)
    S15.TabIndex = 18
    '
    'S13
    '
    S13.Location = New System.Drawing.Point(36, 34)
    S13.Name = "S13"
    S13.Size = New System.Drawing.Size(50, 20)
    S13.TabIndex = 16
    '
    'Label15
    '
    Label15.AutoSize = True
    Label15.Location = New System.Drawing.Point(92, 16)
    Label15.Name = "Label15"
    Label15.Size = New System.Drawing.Size(24, 13)
    Label15.TabIndex = 8
    Label15.Text = "ind."
    '
    'Label16
    '
    Label16.AutoSize = True
    Label16.Location = New System.Drawing.Point(6, 16)
    Label16.Name = "Label16"
    Label16.Size = New System.Drawing.Size(24, 13)
    Label16.TabIndex = 8
    Label16.Text = "ind."
    '
    'Label17
    '
    Label17.AutoSize = True
    Label17.Location = New System.Drawing.Point(124, 16)
    Label17.Name = "Label17"
    Label17.Size = New System.Drawing.Size(42, 13)
    Label17.TabIndex = 8
    Label17.Text = "bendrai"
    '
    'Label18
    '
    Label18.AutoSize = True
    Label18.Location = New System.Drawing.Point(38, 16)
    Label18.Name = "Label18"
    Label18.Size = New System.Drawing.Size(40, 13)
    Label18.TabIndex = 8
    Label18.Text = "atskirai"
    '
    'Label126
    '
    Label126.AutoSize = True
    Label126.Location = New System.Drawing.Point(40, 87)
    Label126.Name = "Label126"
    Label126.Size = New System.Drawing.Size(142, 13)
    Label126.TabIndex = 8
    Label126.Text = "Vardo, pavardės kilmininkas:"
    '
    'GroupBox5
    '
    GroupBox5.Controls.Add(S10)
    GroupBox5.Controls.Add(S8)
    GroupBox5.Controls.Add(S11)
    GroupBox5.Controls.Add(S9)
    GroupBox5.Controls.Add(Label14)
    GroupBox5.Controls.Add(Label11)
    GroupBox5.Controls.Add(Label13)
    GroupBox5.Controls.Add(Label12)
    GroupBox5.Location = New System.Drawing.Point(691, 11)
    GroupBox5.Name = "GroupBox5"
    GroupBox5.Size = New System.Drawing.Size(177, 60)
    GroupBox5.TabIndex = 9
    GroupBox5.TabStop = False
    GroupBox5.Text = "Naudojamas plotas privati:"
    '
    'S10
    '
    S10.Location = New System.Drawing.Point(92, 34)
    S10.Name = "S10"
    S10.Size = New System.Drawing.Size(24, 20)
    S10.TabIndex = 12
    '
    'S8
    '
    S8.Location = New System.Drawing.Point(6, 34)
    S8.Name = "S8"
    S8.Size = New System.Drawing.Size(24, 20)
    S8.TabIndex = 10
    '
    'S11
    '
    S11.Location = New System.Drawing.Point(122, 34)
    S11.Name = "S11"
    S11.Size = New System.Drawing.Size(50, 20)
    S11.TabIndex = 13
    '
    'S9
    '
    S9.Location = New System.Drawing.Point(36, 34)
    S9.Name = "S9"
    S9.Size = New System.Drawing.Size(50, 20)
    S9.TabIndex = 11
    '
    'Label14
    '
    Label14.AutoSize = True
    Label14.Location = New System.Drawing.Point(92, 15)
    Label14.Name = "Label14"
    Label14.Size = New System.Drawing.Size(24, 13)
    Label14.TabIndex = 8
    Label14.Text = "ind."
    '
    'Label11
    '
    Label11.AutoSize = True
    Label11.Location = New System.Drawing.Point(6, 16)
    Label11.Name = "Label11"
    Label11.Size = New System.Drawing.Size(24, 13)
    Label11.TabIndex = 8
    Label11.Text = "ind."
    '
    'Label13
    '
    Label13.AutoSize = True
    Label13.Location = New System.Drawing.Point(124, 16)
    Label13.Name = "Label13"
    Label13.Size = New System.Drawing.Size(42, 13)
    Label13.TabIndex = 8
    Label13.Text = "bendrai"
    '
    'Label12
    '
    Label12.AutoSize = True
    Label12.Location = New System.Drawing.Point(39, 16)
    Label12.Name = "Label12"
    Label12.Size = New System.Drawing.Size(40, 13)
    Label12.TabIndex = 8
    Label12.Text = "atskirai"
    '
    'Label6
    '
    Label6.AutoSize = True
    Label6.Location = New System.Drawing.Point(95, 63)
    Label6.Name = "Label6"
    Label6.Size = New System.Drawing.Size(88, 13)
    Label6.TabIndex = 8
    Label6.Text = "Vardas, pavardė:"
    '
    'Label124
    '
    Label124.AutoSize = True
    Label124.Location = New System.Drawing.Point(55, 39)
    Label124.Name = "Label124"
    Label124.Size = New System.Drawing.Size(128, 13)
    Label124.TabIndex = 8
    Label124.Text = "Jurid. asm. pavad. kilmin.:"
    '
    'Label5
    '
    Label5.AutoSize = True
    Label5.Location = New System.Drawing.Point(480, 14)
    Label5.Name = "Label5"
    Label5.Size = New System.Drawing.Size(90, 13)
    Label5.TabIndex = 8
    Label5.Text = "Vadovo pareigos:"
    '
    'Label4
    '
    Label4.AutoSize = True
    Label4.Location = New System.Drawing.Point(87, 15)
    Label4.Name = "Label4"
    Label4.Size = New System.Drawing.Size(96, 13)
    Label4.TabIndex = 8
    Label4.Text = "Jurid. asm. pavad.:"
    '
    'Label3
    '
    Label3.AutoSize = True
    Label3.Location = New System.Drawing.Point(514, 39)
    Label3.Name = "Label3"
    Label3.Size = New System.Drawing.Size(56, 13)
    Label3.TabIndex = 8
    Label3.Text = "Įm. kodas:"
    '
    'Label2
    '
    Label2.AutoSize = True
    Label2.Location = New System.Drawing.Point(6, 19)
    Label2.Name = "Label2"
    Label2.Size = New System.Drawing.Size(38, 13)
    Label2.TabIndex = 8
    Label2.Text = "Eil. Nr."
    '
    'TabControl1
    '
    TabControl1.Controls.Add(TP_Matininkas)
    TabControl1.Controls.Add(TabPage1)
    TabControl1.Controls.Add(TabPage2)
    TabControl1.Controls.Add(TabPage3)
    TabControl1.Controls.Add(TabPage4)
    TabControl1.Controls.Add(TabPage6)
    TabControl1.Controls.Add(TabPage10)
    TabControl1.Controls.Add(TabPage7)
    TabControl1.Controls.Add(TabPage8)
    TabControl1.Controls.Add(TabPage15)
    TabControl1.Controls.Add(TabPage11)
    TabControl1.Location = New System.Drawing.Point(5, 0)
    TabControl1.Name = "TabControl1"
    TabControl1.SelectedIndex = 0
    TabControl1.Size = New System.Drawing.Size(888, 480)
    TabControl1.TabIndex = 0
    '
    'TP_Matininkas
    '
    TP_Matininkas.BackColor = System.Drawing.SystemColors.Control
    TP_Matininkas.Controls.Add(I0)
    TP_Matininkas.Controls.Add(GB_Mat3)
    TP_Matininkas.Controls.Add(GB_Mat2)
    TP_Matininkas.Controls.Add(GB_Mat1)
    TP_Matininkas.Controls.Add(Label40)
    TP_Matininkas.Location = New System.Drawing.Point(4, 22)
    TP_Matininkas.Name = "TP_Matininkas"
    TP_Matininkas.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
    TP_Matininkas.Size = New System.Drawing.Size(880, 454)
    TP_Matininkas.TabIndex = 12
    TP_Matininkas.Text = "Matininkas"
    '
    'GB_Mat3
    '
    GB_Mat3.Controls.Add(I1)
    GB_Mat3.Controls.Add(I18)
    GB_Mat3.Controls.Add(Label73)
    GB_Mat3.Controls.Add(Label87)
    GB_Mat3.Controls.Add(I17)
    GB_Mat3.Location = New System.Drawing.Point(510, 36)
    GB_Mat3.Name = "GB_Mat3"
    GB_Mat3.Size = New System.Drawing.Size(361, 96)
    GB_Mat3.TabIndex = 36
    GB_Mat3.TabStop = False
    GB_Mat3.Text = "Bendri duomenys"
    '
    'I1
    '
    I1.AutoSize = True
    I1.Location = New System.Drawing.Point(150, 66)
    I1.Name = "I1"
    I1.Size = New System.Drawing.Size(142, 17)
    I1.TabIndex = 37
    I1.Text = "Matininkas dirba įmonėje"
    I1.UseVisualStyleBackColor = True
    '
    'I18
    '
    I18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I18.BackColor = System.Drawing.SystemColors.Info
    I18.Location = New System.Drawing.Point(150, 40)
    I18.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I18.Name = "I18"
    I18.Size = New System.Drawing.Size(207, 20)
    I18.TabIndex = 10
    I18.WordWrap = False
    '
    'Label73
    '
    Label73.Location = New System.Drawing.Point(5, 44)
    Label73.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label73.Name = "Label73"
    Label73.Size = New System.Drawing.Size(140, 16)
    Label73.TabIndex = 25
    Label73.Text = "atsiskaitomoji sąskaita:"
    Label73.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label87
    '
    Label87.Location = New System.Drawing.Point(5, 18)
    Label87.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label87.Name = "Label87"
    Label87.Size = New System.Drawing.Size(140, 16)
    Label87.TabIndex = 27
    Label87.Text = "sudarymo vieta (byl. dok.):"
    Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'I17
    '
    I17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I17.BackColor = System.Drawing.SystemColors.Info
    I17.Location = New System.Drawing.Point(150, 17)
    I17.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
    I17.Name = "I17"
    I17.Size = New System.Drawing.Size(207, 20)
    I17.TabIndex = 10
    I17.WordWrap = False
    '
    'GB_Mat2
    '
    GB_Mat2.Controls.Add(Label88)
    GB_Mat2.Controls.Add(Label89)
    GB_Mat2.Controls.Add(I12)
    GB_Mat2.Controls.Add(Label90)
    GB_Mat2.Controls.Add(Label91)
    GB_Mat2.Controls.Add(Label92)
    GB_Mat2.Controls.Add(I13)
    GB_Mat2.Controls.Add(I16)
    GB_Mat2.Controls.Add(I15)
    GB_Mat2.Controls.Add(I14)
    GB_Mat2.Controls.Add(Label93)
    GB_Mat2.Controls.Add(Label95)
    GB_Mat2.Controls.Add(I10)
    GB_Mat2.Controls.Add(I11)
    GB_Mat2.Location = New System.Drawing.Point(5, 253)
    GB_Mat2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    GB_Mat2.Name = "GB_Mat2"
    GB_Mat2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
    GB_Mat2.Size = New System.Drawing.Size(500, 186)
    GB_Mat2.TabIndex = 35
    GB_Mat2.TabStop = False
    GB_Mat2.Text = "Matininko"
    '
    'Label88
    '
    Label88.Location = New System.Drawing.Point(4, 68)
    Label88.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label88.Name = "Label88"
    Label88.Size = New System.Drawing.Size(151, 16)
    Label88.TabIndex = 19
    Label88.Text = "kavalifikacijos pažym. Nr.:"
    Label88.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label89
    '
    Label89.Location = New System.Drawing.Point(4, 92)
    Label89.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label89.Name = "Label89"
    Label89.Size = New System.Drawing.Size(151, 16)
    Label89.TabIndex = 19
    Label89.Text = "Ind. veiklos vykd. paž. Nr.:"
    Label89.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'I12
    '
    I12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I12.AutoCompleteCustomSource.AddRange(New String() {"2M-M-"})
    I12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
    I12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
    I12.BackColor = System.Drawing.SystemColors.Info
    I12.Location = New System.Drawing.Point(160, 65)
    I12.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I12.Name = "I12"
    I12.Size = New System.Drawing.Size(336, 20)
    I12.TabIndex = 2
    I12.WordWrap = False
    '
    'Label90
    '
    Label90.Location = New System.Drawing.Point(4, 165)
    Label90.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label90.Name = "Label90"
    Label90.Size = New System.Drawing.Size(151, 16)
    Label90.TabIndex = 19
    Label90.Text = "telefonas:"
    Label90.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label91
    '
    Label91.Location = New System.Drawing.Point(4, 141)
    Label91.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label91.Name = "Label91"
    Label91.Size = New System.Drawing.Size(151, 16)
    Label91.TabIndex = 19
    Label91.Text = "el. paštas:"
    Label91.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label92
    '
    Label92.Location = New System.Drawing.Point(4, 117)
    Label92.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label92.Name = "Label92"
    Label92.Size = New System.Drawing.Size(151, 16)
    Label92.TabIndex = 19
    Label92.Text = "adresas:"
    Label92.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'I13
    '
    I13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I13.BackColor = System.Drawing.SystemColors.Info
    I13.Location = New System.Drawing.Point(160, 89)
    I13.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I13.Name = "I13"
    I13.Size = New System.Drawing.Size(336, 20)
    I13.TabIndex = 2
    I13.WordWrap = False
    '
    'I16
    '
    I16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I16.BackColor = System.Drawing.SystemColors.Info
    I16.Location = New System.Drawing.Point(160, 161)
    I16.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I16.Name = "I16"
    I16.Size = New System.Drawing.Size(336, 20)
    I16.TabIndex = 2
    I16.WordWrap = False
    '
    'I15
    '
    I15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I15.BackColor = System.Drawing.SystemColors.Info
    I15.Location = New System.Drawing.Point(160, 137)
    I15.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I15.Name = "I15"
    I15.Size = New System.Drawing.Size(336, 20)
    I15.TabIndex = 2
    I15.WordWrap = False
    '
    'I14
    '
    I14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I14.BackColor = System.Drawing.SystemColors.Info
    I14.Location = New System.Drawing.Point(160, 113)
    I14.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I14.Name = "I14"
    I14.Size = New System.Drawing.Size(336, 20)
    I14.TabIndex = 2
    I14.WordWrap = False
    '
    'Label93
    '
    Label93.Location = New System.Drawing.Point(4, 21)
    Label93.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label93.Name = "Label93"
    Label93.Size = New System.Drawing.Size(151, 16)
    Label93.TabIndex = 22
    Label93.Text = "vardas, pavardė:"
    Label93.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label95
    '
    Label95.Location = New System.Drawing.Point(4, 45)
    Label95.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label95.Name = "Label95"
    Label95.Size = New System.Drawing.Size(151, 16)
    Label95.TabIndex = 22
    Label95.Text = "vardo, pavardės kilmininkas:"
    Label95.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'I10
    '
    I10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I10.BackColor = System.Drawing.SystemColors.Info
    I10.Location = New System.Drawing.Point(160, 17)
    I10.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I10.Name = "I10"
    I10.Size = New System.Drawing.Size(336, 20)
    I10.TabIndex = 4
    I10.WordWrap = False
    '
    'I11
    '
    I11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I11.BackColor = System.Drawing.SystemColors.Info
    I11.Location = New System.Drawing.Point(160, 41)
    I11.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I11.Name = "I11"
    I11.Size = New System.Drawing.Size(336, 20)
    I11.TabIndex = 4
    I11.WordWrap = False
    '
    'GB_Mat1
    '
    GB_Mat1.Controls.Add(I2)
    GB_Mat1.Controls.Add(I3)
    GB_Mat1.Controls.Add(I4)
    GB_Mat1.Controls.Add(I9)
    GB_Mat1.Controls.Add(I8)
    GB_Mat1.Controls.Add(I7)
    GB_Mat1.Controls.Add(I5)
    GB_Mat1.Controls.Add(I6)
    GB_Mat1.Controls.Add(Label101)
    GB_Mat1.Controls.Add(Label102)
    GB_Mat1.Controls.Add(Label105)
    GB_Mat1.Controls.Add(Label116)
    GB_Mat1.Controls.Add(Label117)
    GB_Mat1.Controls.Add(Label118)
    GB_Mat1.Controls.Add(Label119)
    GB_Mat1.Controls.Add(Label120)
    GB_Mat1.Location = New System.Drawing.Point(5, 36)
    GB_Mat1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    GB_Mat1.Name = "GB_Mat1"
    GB_Mat1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
    GB_Mat1.Size = New System.Drawing.Size(500, 213)
    GB_Mat1.TabIndex = 34
    GB_Mat1.TabStop = False
    GB_Mat1.Text = "Įmonės"
    '
    'I2
    '
    I2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I2.BackColor = System.Drawing.SystemColors.Info
    I2.Location = New System.Drawing.Point(160, 19)
    I2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I2.Name = "I2"
    I2.Size = New System.Drawing.Size(336, 20)
    I2.TabIndex = 1
    I2.WordWrap = False
    '
    'I3
    '
    I3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I3.BackColor = System.Drawing.SystemColors.Info
    I3.Location = New System.Drawing.Point(160, 43)
    I3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I3.Name = "I3"
    I3.Size = New System.Drawing.Size(336, 20)
    I3.TabIndex = 1
    I3.WordWrap = False
    '
    'I4
    '
    I4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I4.BackColor = System.Drawing.SystemColors.Info
    I4.Location = New System.Drawing.Point(160, 67)
    I4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I4.Name = "I4"
    I4.Size = New System.Drawing.Size(336, 20)
    I4.TabIndex = 1
    I4.WordWrap = False
    '
    'I9
    '
    I9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I9.BackColor = System.Drawing.SystemColors.Info
    I9.Location = New System.Drawing.Point(160, 187)
    I9.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I9.Name = "I9"
    I9.Size = New System.Drawing.Size(336, 20)
    I9.TabIndex = 10
    I9.WordWrap = False
    '
    'I8
    '
    I8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I8.BackColor = System.Drawing.SystemColors.Info
    I8.Location = New System.Drawing.Point(160, 163)
    I8.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I8.Name = "I8"
    I8.Size = New System.Drawing.Size(336, 20)
    I8.TabIndex = 10
    I8.WordWrap = False
    '
    'I7
    '
    I7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I7.BackColor = System.Drawing.SystemColors.Info
    I7.Location = New System.Drawing.Point(160, 139)
    I7.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I7.Name = "I7"
    I7.Size = New System.Drawing.Size(336, 20)
    I7.TabIndex = 10
    I7.WordWrap = False
    '
    'I5
    '
    I5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I5.BackColor = System.Drawing.SystemColors.Info
    I5.Location = New System.Drawing.Point(160, 91)
    I5.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I5.Name = "I5"
    I5.Size = New System.Drawing.Size(336, 20)
    I5.TabIndex = 1
    I5.WordWrap = False
    '
    'I6
    '
    I6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    I6.BackColor = System.Drawing.SystemColors.Info
    I6.Location = New System.Drawing.Point(160, 115)
    I6.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    I6.Name = "I6"
    I6.Size = New System.Drawing.Size(336, 20)
    I6.TabIndex = 1
    I6.WordWrap = False
    '
    'Label101
    '
    Label101.Location = New System.Drawing.Point(6, 21)
    Label101.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label101.Name = "Label101"
    Label101.Size = New System.Drawing.Size(149, 16)
    Label101.TabIndex = 25
    Label101.Text = "pavadinimas:"
    Label101.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label102
    '
    Label102.Location = New System.Drawing.Point(6, 190)
    Label102.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label102.Name = "Label102"
    Label102.Size = New System.Drawing.Size(149, 16)
    Label102.TabIndex = 25
    Label102.Text = "vadovo vardas, pavardė:"
    Label102.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label105
    '
    Label105.Location = New System.Drawing.Point(6, 46)
    Label105.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label105.Name = "Label105"
    Label105.Size = New System.Drawing.Size(149, 16)
    Label105.TabIndex = 25
    Label105.Text = "pavadinimo kilmininkas:"
    Label105.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label116
    '
    Label116.Location = New System.Drawing.Point(6, 166)
    Label116.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label116.Name = "Label116"
    Label116.Size = New System.Drawing.Size(149, 16)
    Label116.TabIndex = 25
    Label116.Text = "vadovo pareigos:"
    Label116.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label117
    '
    Label117.Location = New System.Drawing.Point(6, 70)
    Label117.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label117.Name = "Label117"
    Label117.Size = New System.Drawing.Size(149, 16)
    Label117.TabIndex = 25
    Label117.Text = "kodas:"
    Label117.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label118
    '
    Label118.Location = New System.Drawing.Point(6, 142)
    Label118.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label118.Name = "Label118"
    Label118.Size = New System.Drawing.Size(149, 16)
    Label118.TabIndex = 25
    Label118.Text = "telefonas:"
    Label118.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label119
    '
    Label119.Location = New System.Drawing.Point(6, 93)
    Label119.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label119.Name = "Label119"
    Label119.Size = New System.Drawing.Size(149, 16)
    Label119.TabIndex = 25
    Label119.Text = "adresas:"
    Label119.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label120
    '
    Label120.Location = New System.Drawing.Point(6, 117)
    Label120.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
    Label120.Name = "Label120"
    Label120.Size = New System.Drawing.Size(149, 16)
    Label120.TabIndex = 25
    Label120.Text = "el. paštas:"
    Label120.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label40
    '
    Label40.Location = New System.Drawing.Point(13, 13)
    Label40.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
    Label40.Name = "Label40"
    Label40.Size = New System.Drawing.Size(147, 16)
    Label40.TabIndex = 10
    Label40.Text = "Įkelk duomenis iš DB:"
    Label40.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'PlotopaklaidoskoeficientaiBindingSource
    '
    PlotopaklaidoskoeficientaiBindingSource.DataMember = "ploto_paklaidos_koeficientai"
    PlotopaklaidoskoeficientaiBindingSource.DataSource = Zkada_dbDataSet
    '
    'TABCTRLINDEXBindingSource
    '
    TABCTRLINDEXBindingSource.DataMember = "TABCTRLINDEX"
    TABCTRLINDEXBindingSource.DataSource = Zkada_dbDataSet
    '
    'IssaugotiKaip
    '
    IssaugotiKaip.AutoSize = True
    IssaugotiKaip.Location = New System.Drawing.Point(776, 519)
    IssaugotiKaip.Name = "IssaugotiKaip"
    IssaugotiKaip.Size = New System.Drawing.Size(91, 17)
    IssaugotiKaip.TabIndex = 10
    IssaugotiKaip.Text = "Išsaugoti kaip"
    IssaugotiKaip.UseVisualStyleBackColor = True
    '
    'ChkBoxNaudojimoPlanas
    '
    ChkBoxNaudojimoPlanas.AutoSize = True
    ChkBoxNaudojimoPlanas.Location = New System.Drawing.Point(310, 489)
    ChkBoxNaudojimoPlanas.Name = "ChkBoxNaudojimoPlanas"
    ChkBoxNaudojimoPlanas.Size = New System.Drawing.Size(141, 17)
    ChkBoxNaudojimoPlanas.TabIndex = 11
    ChkBoxNaudojimoPlanas.Text = "Yra tik naudojimo planas"
    ChkBoxNaudojimoPlanas.UseVisualStyleBackColor = True
    '
    'DGM_1
    '
    DGM_1.AutoSize = True
    DGM_1.Checked = True
    DGM_1.Location = New System.Drawing.Point(600, 481)
    DGM_1.Name = "DGM_1"
    DGM_1.Size = New System.Drawing.Size(72, 17)
    DGM_1.TabIndex = 13
    DGM_1.TabStop = True
    DGM_1.Text = "Nematomi"
    DGM_1.UseVisualStyleBackColor = True
    '
    'DGM_2
    '
    DGM_2.AutoSize = True
    DGM_2.Location = New System.Drawing.Point(600, 501)
    DGM_2.Name = "DGM_2"
    DGM_2.Size = New System.Drawing.Size(59, 17)
    DGM_2.TabIndex = 14
    DGM_2.Text = "Matomi"
    DGM_2.UseVisualStyleBackColor = True
    '
    'DGM_3
    '
    DGM_3.AutoSize = True
    DGM_3.Location = New System.Drawing.Point(600, 520)
    DGM_3.Name = "DGM_3"
    DGM_3.Size = New System.Drawing.Size(53, 17)
    DGM_3.TabIndex = 14
    DGM_3.Text = "Šalinti"
    DGM_3.UseVisualStyleBackColor = True
    '
    'SklypoDuomenys
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(892, 539)
    Me.Controls.Add(Me.F12)
    Me.Controls.Add(Me.DGM_3)
    Me.Controls.Add(Me.DGM_2)
    Me.Controls.Add(Me.DGM_1)
    Me.Controls.Add(Me.ChkBoxNaudojimoPlanas)
    Me.Controls.Add(Me.IssaugotiKaip)
    Me.Controls.Add(Me.F14)
    Me.Controls.Add(Me.F5)
    Me.Controls.Add(Me.F1)
    Me.Controls.Add(Me.F9)
    Me.Controls.Add(Me.F11)
    Me.Controls.Add(Me.F3)
    Me.Controls.Add(Me.TabControl1)
    Me.Controls.Add(Me.F6)
    Me.Controls.Add(Me.F7)
    Me.Controls.Add(Me.F2)
    Me.Controls.Add(Me.F8)
    Me.Controls.Add(Me.F10)
    Me.MaximizeBox = False
    Me.Name = "SklypoDuomenys"
    Me.ShowIcon = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.ContextMenuStrip1.ResumeLayout(False)
    CType(Me.Zkada_dbDataSet, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SavivaldybekadastrovietoveBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SavivaldybeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SavivaldybeseniunijaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SeniunijasodininkubendrijaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SeniunijakaimasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SeniunijamiestelisBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SeniunijamiestasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.KartografinemedziagaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ReferencinistinklasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GretimybeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.StatiniaiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.StatiniuzymBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.JDtipaiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PatvasmpareigosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PareigosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SutartisBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.JuridinisdokumentasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ContextMenuStrip3.ResumeLayout(False)
    CType(Me.ImonesveiklosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SavininkaiContextMenu.ResumeLayout(False)
    Me.KvietimaiContextMenu.ResumeLayout(False)
    Me.StatiniaiContextMenu.ResumeLayout(False)
    Me.ApribojimaiContextMenu.ResumeLayout(False)
    Me.ServitutaiContextMenu.ResumeLayout(False)
    Me.NasumoContextMenu.ResumeLayout(False)
    CType(Me.VadovaudamasisBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumUpDown_RA, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GPSimtuvaiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TacheometraiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BudasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ServitutasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ApribojimasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    Me.mmdataContextMenu.ResumeLayout(False)
    Me.TabPage15.ResumeLayout(False)
    Me.TabPage15.PerformLayout()
    Me.TabPage11.ResumeLayout(False)
    Me.TabPage11.PerformLayout()
    Me.TabControl2.ResumeLayout(False)
    Me.TabPage12.ResumeLayout(False)
    Me.TabPage12.PerformLayout()
    Me.TabPage13.ResumeLayout(False)
    Me.TabPage13.PerformLayout()
    Me.TabPage14.ResumeLayout(False)
    Me.TabPage14.PerformLayout()
    Me.TabPage16.ResumeLayout(False)
    Me.TabPage16.PerformLayout()
    Me.GroupBox40.ResumeLayout(False)
    Me.GroupBox40.PerformLayout()
    Me.TabPage10.ResumeLayout(False)
    Me.GroupBox33.ResumeLayout(False)
    Me.GroupBox33.PerformLayout()
    Me.TabPage8.ResumeLayout(False)
    Me.GroupBox35.ResumeLayout(False)
    Me.GroupBox35.PerformLayout()
    Me.TabPage7.ResumeLayout(False)
    Me.TabPage7.PerformLayout()
    Me.GroupBox31.ResumeLayout(False)
    Me.GroupBox31.PerformLayout()
    Me.TabPage6.ResumeLayout(False)
    Me.GroupBox28.ResumeLayout(False)
    Me.GroupBox28.PerformLayout()
    Me.GroupBox29.ResumeLayout(False)
    Me.TabPage4.ResumeLayout(False)
    Me.GroupBox22.ResumeLayout(False)
    Me.GroupBox22.PerformLayout()
    Me.TabPage3.ResumeLayout(False)
    Me.TabPage3.PerformLayout()
    Me.GroupBox20.ResumeLayout(False)
    Me.GroupBox20.PerformLayout()
    Me.GroupBox19.ResumeLayout(False)
    Me.GroupBox19.PerformLayout()
    Me.GroupBox18.ResumeLayout(False)
    Me.GroupBox18.PerformLayout()
    Me.GroupBox17.ResumeLayout(False)
    Me.GroupBox17.PerformLayout()
    Me.TabPage2.ResumeLayout(False)
    Me.GroupBox13.ResumeLayout(False)
    Me.GroupBox13.PerformLayout()
    CType(Me.NumUpDown_SklypaSkiria, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox12.ResumeLayout(False)
    Me.GroupBox12.PerformLayout()
    Me.GroupBox7.ResumeLayout(False)
    Me.GroupBox7.PerformLayout()
    Me.TabPage1.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox6.ResumeLayout(False)
    Me.GroupBox6.PerformLayout()
    Me.GroupBox5.ResumeLayout(False)
    Me.GroupBox5.PerformLayout()
    Me.TabControl1.ResumeLayout(False)
    Me.TP_Matininkas.ResumeLayout(False)
    Me.GB_Mat3.ResumeLayout(False)
    Me.GB_Mat3.PerformLayout()
    Me.GB_Mat2.ResumeLayout(False)
    Me.GB_Mat2.PerformLayout()
    Me.GB_Mat1.ResumeLayout(False)
    Me.GB_Mat1.PerformLayout()
    CType(Me.PlotopaklaidoskoeficientaiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TABCTRLINDEXBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

    End Sub
End Class

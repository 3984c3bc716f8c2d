Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Me.NVK40.BackColor = System.Drawing.SystemColors.Info
        Me.NVK40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK40.Location = New System.Drawing.Point(572, 654)
        Me.NVK40.Name = "NVK40"
        Me.NVK40.ReadOnly = True
        Me.NVK40.Size = New System.Drawing.Size(57, 20)
        Me.NVK40.TabIndex = 40
        Me.NVK40.WordWrap = False
        '
        'NVK39
        '
        Me.NVK39.BackColor = System.Drawing.SystemColors.Info
        Me.NVK39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK39.Location = New System.Drawing.Point(192, 653)
        Me.NVK39.Name = "NVK39"
        Me.NVK39.ReadOnly = True
        Me.NVK39.Size = New System.Drawing.Size(57, 20)
        Me.NVK39.TabIndex = 40
        Me.NVK39.WordWrap = False
        '
        'NVK29
        '
        Me.NVK29.BackColor = System.Drawing.SystemColors.Window
        Me.NVK29.Location = New System.Drawing.Point(308, 529)
        Me.NVK29.Name = "NVK29"
        Me.NVK29.Size = New System.Drawing.Size(60, 20)
        Me.NVK29.TabIndex = 40
        Me.NVK29.WordWrap = False
        '
        'NVK38
        '
        Me.NVK38.BackColor = System.Drawing.SystemColors.Window
        Me.NVK38.Location = New System.Drawing.Point(405, 626)
        Me.NVK38.Name = "NVK38"
        Me.NVK38.Size = New System.Drawing.Size(42, 20)
        Me.NVK38.TabIndex = 39
        Me.NVK38.WordWrap = False
        '
        'NVK36
        '
        Me.NVK36.BackColor = System.Drawing.SystemColors.Window
        Me.NVK36.Location = New System.Drawing.Point(405, 602)
        Me.NVK36.Name = "NVK36"
        Me.NVK36.Size = New System.Drawing.Size(42, 20)
        Me.NVK36.TabIndex = 39
        Me.NVK36.WordWrap = False
        '
        'NVK34
        '
        Me.NVK34.BackColor = System.Drawing.SystemColors.Window
        Me.NVK34.Location = New System.Drawing.Point(405, 578)
        Me.NVK34.Name = "NVK34"
        Me.NVK34.Size = New System.Drawing.Size(42, 20)
        Me.NVK34.TabIndex = 39
        Me.NVK34.WordWrap = False
        '
        'NVK32
        '
        Me.NVK32.BackColor = System.Drawing.SystemColors.Window
        Me.NVK32.Location = New System.Drawing.Point(405, 553)
        Me.NVK32.Name = "NVK32"
        Me.NVK32.Size = New System.Drawing.Size(42, 20)
        Me.NVK32.TabIndex = 39
        Me.NVK32.WordWrap = False
        '
        'NVK30
        '
        Me.NVK30.BackColor = System.Drawing.SystemColors.Window
        Me.NVK30.Location = New System.Drawing.Point(405, 529)
        Me.NVK30.Name = "NVK30"
        Me.NVK30.Size = New System.Drawing.Size(42, 20)
        Me.NVK30.TabIndex = 39
        Me.NVK30.WordWrap = False
        '
        'NVK23
        '
        Me.NVK23.BackColor = System.Drawing.SystemColors.Window
        Me.NVK23.Location = New System.Drawing.Point(99, 413)
        Me.NVK23.Name = "NVK23"
        Me.NVK23.Size = New System.Drawing.Size(60, 20)
        Me.NVK23.TabIndex = 35
        Me.NVK23.WordWrap = False
        '
        'NVK21
        '
        Me.NVK21.BackColor = System.Drawing.SystemColors.Window
        Me.NVK21.Location = New System.Drawing.Point(99, 388)
        Me.NVK21.Name = "NVK21"
        Me.NVK21.Size = New System.Drawing.Size(60, 20)
        Me.NVK21.TabIndex = 35
        Me.NVK21.WordWrap = False
        '
        'NVK19
        '
        Me.NVK19.BackColor = System.Drawing.SystemColors.Window
        Me.NVK19.Location = New System.Drawing.Point(99, 364)
        Me.NVK19.Name = "NVK19"
        Me.NVK19.Size = New System.Drawing.Size(60, 20)
        Me.NVK19.TabIndex = 35
        Me.NVK19.WordWrap = False
        '
        'NVK17
        '
        Me.NVK17.BackColor = System.Drawing.SystemColors.Info
        Me.NVK17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK17.Location = New System.Drawing.Point(99, 317)
        Me.NVK17.Name = "NVK17"
        Me.NVK17.ReadOnly = True
        Me.NVK17.Size = New System.Drawing.Size(60, 20)
        Me.NVK17.TabIndex = 35
        Me.NVK17.WordWrap = False
        '
        'NVK15
        '
        Me.NVK15.BackColor = System.Drawing.SystemColors.Info
        Me.NVK15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK15.Location = New System.Drawing.Point(99, 292)
        Me.NVK15.Name = "NVK15"
        Me.NVK15.ReadOnly = True
        Me.NVK15.Size = New System.Drawing.Size(60, 20)
        Me.NVK15.TabIndex = 35
        Me.NVK15.WordWrap = False
        '
        'NVK13
        '
        Me.NVK13.BackColor = System.Drawing.SystemColors.Info
        Me.NVK13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK13.Location = New System.Drawing.Point(99, 268)
        Me.NVK13.Name = "NVK13"
        Me.NVK13.ReadOnly = True
        Me.NVK13.Size = New System.Drawing.Size(60, 20)
        Me.NVK13.TabIndex = 35
        Me.NVK13.WordWrap = False
        '
        'NVK12
        '
        Me.NVK12.BackColor = System.Drawing.SystemColors.Info
        Me.NVK12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK12.Location = New System.Drawing.Point(158, 206)
        Me.NVK12.Name = "NVK12"
        Me.NVK12.ReadOnly = True
        Me.NVK12.Size = New System.Drawing.Size(57, 20)
        Me.NVK12.TabIndex = 33
        Me.NVK12.WordWrap = False
        '
        'NVK11
        '
        Me.NVK11.BackColor = System.Drawing.SystemColors.Info
        Me.NVK11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK11.Location = New System.Drawing.Point(256, 181)
        Me.NVK11.Name = "NVK11"
        Me.NVK11.ReadOnly = True
        Me.NVK11.Size = New System.Drawing.Size(39, 20)
        Me.NVK11.TabIndex = 30
        Me.NVK11.WordWrap = False
        '
        'NVK10
        '
        Me.NVK10.BackColor = System.Drawing.SystemColors.Info
        Me.NVK10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK10.Location = New System.Drawing.Point(212, 157)
        Me.NVK10.Name = "NVK10"
        Me.NVK10.ReadOnly = True
        Me.NVK10.Size = New System.Drawing.Size(40, 20)
        Me.NVK10.TabIndex = 27
        Me.NVK10.WordWrap = False
        '
        'NVK27
        '
        Me.NVK27.BackColor = System.Drawing.SystemColors.Info
        Me.NVK27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK27.Location = New System.Drawing.Point(526, 459)
        Me.NVK27.Name = "NVK27"
        Me.NVK27.ReadOnly = True
        Me.NVK27.Size = New System.Drawing.Size(60, 20)
        Me.NVK27.TabIndex = 25
        Me.NVK27.WordWrap = False
        '
        'NVK26
        '
        Me.NVK26.BackColor = System.Drawing.SystemColors.Info
        Me.NVK26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK26.Location = New System.Drawing.Point(140, 459)
        Me.NVK26.Name = "NVK26"
        Me.NVK26.ReadOnly = True
        Me.NVK26.Size = New System.Drawing.Size(60, 20)
        Me.NVK26.TabIndex = 25
        Me.NVK26.WordWrap = False
        '
        'NVK3
        '
        Me.NVK3.BackColor = System.Drawing.SystemColors.Info
        Me.NVK3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK3.Location = New System.Drawing.Point(339, 58)
        Me.NVK3.Name = "NVK3"
        Me.NVK3.ReadOnly = True
        Me.NVK3.Size = New System.Drawing.Size(60, 20)
        Me.NVK3.TabIndex = 25
        Me.NVK3.WordWrap = False
        '
        'NVK24
        '
        Me.NVK24.BackColor = System.Drawing.SystemColors.Info
        Me.NVK24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK24.Location = New System.Drawing.Point(255, 411)
        Me.NVK24.Name = "NVK24"
        Me.NVK24.ReadOnly = True
        Me.NVK24.Size = New System.Drawing.Size(42, 20)
        Me.NVK24.TabIndex = 24
        Me.NVK24.WordWrap = False
        '
        'NVK22
        '
        Me.NVK22.BackColor = System.Drawing.SystemColors.Info
        Me.NVK22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK22.Location = New System.Drawing.Point(255, 387)
        Me.NVK22.Name = "NVK22"
        Me.NVK22.ReadOnly = True
        Me.NVK22.Size = New System.Drawing.Size(42, 20)
        Me.NVK22.TabIndex = 24
        Me.NVK22.WordWrap = False
        '
        'NVK20
        '
        Me.NVK20.BackColor = System.Drawing.SystemColors.Info
        Me.NVK20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK20.Location = New System.Drawing.Point(255, 362)
        Me.NVK20.Name = "NVK20"
        Me.NVK20.ReadOnly = True
        Me.NVK20.Size = New System.Drawing.Size(42, 20)
        Me.NVK20.TabIndex = 24
        Me.NVK20.WordWrap = False
        '
        'NVK25
        '
        Me.NVK25.BackColor = System.Drawing.SystemColors.Window
        Me.NVK25.Location = New System.Drawing.Point(325, 435)
        Me.NVK25.Name = "NVK25"
        Me.NVK25.Size = New System.Drawing.Size(42, 20)
        Me.NVK25.TabIndex = 24
        Me.NVK25.WordWrap = False
        '
        'NVK18
        '
        Me.NVK18.BackColor = System.Drawing.SystemColors.Window
        Me.NVK18.Location = New System.Drawing.Point(255, 317)
        Me.NVK18.Name = "NVK18"
        Me.NVK18.Size = New System.Drawing.Size(42, 20)
        Me.NVK18.TabIndex = 24
        Me.NVK18.WordWrap = False
        '
        'NVK28
        '
        Me.NVK28.BackColor = System.Drawing.SystemColors.Window
        Me.NVK28.Location = New System.Drawing.Point(501, 483)
        Me.NVK28.Name = "NVK28"
        Me.NVK28.Size = New System.Drawing.Size(42, 20)
        Me.NVK28.TabIndex = 24
        Me.NVK28.WordWrap = False
        '
        'NVK16
        '
        Me.NVK16.BackColor = System.Drawing.SystemColors.Window
        Me.NVK16.Location = New System.Drawing.Point(255, 292)
        Me.NVK16.Name = "NVK16"
        Me.NVK16.Size = New System.Drawing.Size(42, 20)
        Me.NVK16.TabIndex = 24
        Me.NVK16.WordWrap = False
        '
        'NVK14
        '
        Me.NVK14.BackColor = System.Drawing.SystemColors.Window
        Me.NVK14.Location = New System.Drawing.Point(255, 268)
        Me.NVK14.Name = "NVK14"
        Me.NVK14.Size = New System.Drawing.Size(42, 20)
        Me.NVK14.TabIndex = 24
        Me.NVK14.WordWrap = False
        '
        'NVK6
        '
        Me.NVK6.BackColor = System.Drawing.SystemColors.Window
        Me.NVK6.Location = New System.Drawing.Point(23, 107)
        Me.NVK6.Name = "NVK6"
        Me.NVK6.Size = New System.Drawing.Size(60, 20)
        Me.NVK6.TabIndex = 24
        Me.NVK6.WordWrap = False
        '
        'NVK9
        '
        Me.NVK9.BackColor = System.Drawing.SystemColors.Window
        Me.NVK9.Location = New System.Drawing.Point(467, 132)
        Me.NVK9.Name = "NVK9"
        Me.NVK9.Size = New System.Drawing.Size(60, 20)
        Me.NVK9.TabIndex = 24
        Me.NVK9.WordWrap = False
        '
        'NVK8
        '
        Me.NVK8.BackColor = System.Drawing.SystemColors.Window
        Me.NVK8.Location = New System.Drawing.Point(295, 132)
        Me.NVK8.Name = "NVK8"
        Me.NVK8.Size = New System.Drawing.Size(155, 20)
        Me.NVK8.TabIndex = 24
        Me.NVK8.WordWrap = False
        '
        'NVK5
        '
        Me.NVK5.BackColor = System.Drawing.SystemColors.Window
        Me.NVK5.Location = New System.Drawing.Point(332, 82)
        Me.NVK5.Name = "NVK5"
        Me.NVK5.Size = New System.Drawing.Size(60, 20)
        Me.NVK5.TabIndex = 24
        Me.NVK5.WordWrap = False
        '
        'NVK4
        '
        Me.NVK4.BackColor = System.Drawing.SystemColors.Window
        Me.NVK4.Location = New System.Drawing.Point(95, 82)
        Me.NVK4.Name = "NVK4"
        Me.NVK4.Size = New System.Drawing.Size(60, 20)
        Me.NVK4.TabIndex = 24
        Me.NVK4.WordWrap = False
        '
        'NVK2
        '
        Me.NVK2.BackColor = System.Drawing.SystemColors.Window
        Me.NVK2.Location = New System.Drawing.Point(145, 32)
        Me.NVK2.Name = "NVK2"
        Me.NVK2.Size = New System.Drawing.Size(548, 20)
        Me.NVK2.TabIndex = 20
        Me.NVK2.WordWrap = False
        '
        'NVK1
        '
        Me.NVK1.BackColor = System.Drawing.SystemColors.Window
        Me.NVK1.Location = New System.Drawing.Point(170, 8)
        Me.NVK1.Name = "NVK1"
        Me.NVK1.Size = New System.Drawing.Size(524, 20)
        Me.NVK1.TabIndex = 18
        Me.NVK1.WordWrap = False
        '
        'Label487
        '
        Me.Label487.AutoSize = True
        Me.Label487.Location = New System.Drawing.Point(4, 779)
        Me.Label487.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label487.Name = "Label487"
        Me.Label487.Size = New System.Drawing.Size(390, 13)
        Me.Label487.TabIndex = 60
        Me.Label487.Text = "15. Pataisos koeficientas teritorijos rekreaciniam-ekologiniam vertingumui nusta" & _
    "tyti"
        '
        'Label484
        '
        Me.Label484.AutoSize = True
        Me.Label484.Location = New System.Drawing.Point(4, 757)
        Me.Label484.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label484.Name = "Label484"
        Me.Label484.Size = New System.Drawing.Size(96, 13)
        Me.Label484.TabIndex = 56
        Me.Label484.Text = "14. Žemės sklypo ("
        '
        'Label485
        '
        Me.Label485.AutoSize = True
        Me.Label485.Location = New System.Drawing.Point(173, 758)
        Me.Label485.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label485.Name = "Label485"
        Me.Label485.Size = New System.Drawing.Size(49, 13)
        Me.Label485.TabIndex = 57
        Me.Label485.Text = "ha) vertė"
        '
        'Label486
        '
        Me.Label486.AutoSize = True
        Me.Label486.Location = New System.Drawing.Point(292, 758)
        Me.Label486.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label486.Name = "Label486"
        Me.Label486.Size = New System.Drawing.Size(16, 13)
        Me.Label486.TabIndex = 55
        Me.Label486.Text = "€."
        '
        'Label481
        '
        Me.Label481.AutoSize = True
        Me.Label481.Location = New System.Drawing.Point(4, 733)
        Me.Label481.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label481.Name = "Label481"
        Me.Label481.Size = New System.Drawing.Size(228, 13)
        Me.Label481.TabIndex = 51
        Me.Label481.Text = "13. Žemės sklype įsiterpusių ežerų ir tvenkinių ("
        '
        'Label482
        '
        Me.Label482.AutoSize = True
        Me.Label482.Location = New System.Drawing.Point(310, 733)
        Me.Label482.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label482.Name = "Label482"
        Me.Label482.Size = New System.Drawing.Size(49, 13)
        Me.Label482.TabIndex = 52
        Me.Label482.Text = "ha) vertė"
        '
        'Label483
        '
        Me.Label483.AutoSize = True
        Me.Label483.Location = New System.Drawing.Point(428, 733)
        Me.Label483.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label483.Name = "Label483"
        Me.Label483.Size = New System.Drawing.Size(16, 13)
        Me.Label483.TabIndex = 50
        Me.Label483.Text = "€."
        '
        'Label476
        '
        Me.Label476.AutoSize = True
        Me.Label476.Location = New System.Drawing.Point(4, 683)
        Me.Label476.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label476.Name = "Label476"
        Me.Label476.Size = New System.Drawing.Size(175, 13)
        Me.Label476.TabIndex = 45
        Me.Label476.Text = "12. Žemės sklype įsiterpusio miško ("
        '
        'Label477
        '
        Me.Label477.AutoSize = True
        Me.Label477.Location = New System.Drawing.Point(255, 683)
        Me.Label477.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label477.Name = "Label477"
        Me.Label477.Size = New System.Drawing.Size(49, 13)
        Me.Label477.TabIndex = 43
        Me.Label477.Text = "ha) vertė"
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.Location = New System.Drawing.Point(577, 682)
        Me.Label226.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(16, 13)
        Me.Label226.TabIndex = 41
        Me.Label226.Text = "€,"
        '
        'Label478
        '
        Me.Label478.AutoSize = True
        Me.Label478.Location = New System.Drawing.Point(199, 708)
        Me.Label478.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label478.Name = "Label478"
        Me.Label478.Size = New System.Drawing.Size(16, 13)
        Me.Label478.TabIndex = 41
        Me.Label478.Text = "€."
        '
        'Label479
        '
        Me.Label479.AutoSize = True
        Me.Label479.Location = New System.Drawing.Point(33, 708)
        Me.Label479.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label479.Name = "Label479"
        Me.Label479.Size = New System.Drawing.Size(94, 13)
        Me.Label479.TabIndex = 44
        Me.Label479.Text = "medynų tūrio vertė"
        '
        'Label480
        '
        Me.Label480.AutoSize = True
        Me.Label480.Location = New System.Drawing.Point(375, 683)
        Me.Label480.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label480.Name = "Label480"
        Me.Label480.Size = New System.Drawing.Size(127, 13)
        Me.Label480.TabIndex = 42
        Me.Label480.Text = "€, iš jo miško žemės vertė"
        '
        'Label473
        '
        Me.Label473.AutoSize = True
        Me.Label473.Location = New System.Drawing.Point(371, 629)
        Me.Label473.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label473.Name = "Label473"
        Me.Label473.Size = New System.Drawing.Size(19, 13)
        Me.Label473.TabIndex = 37
        Me.Label473.Text = "ha"
        '
        'Label471
        '
        Me.Label471.AutoSize = True
        Me.Label471.Location = New System.Drawing.Point(371, 604)
        Me.Label471.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label471.Name = "Label471"
        Me.Label471.Size = New System.Drawing.Size(19, 13)
        Me.Label471.TabIndex = 37
        Me.Label471.Text = "ha"
        '
        'Label467
        '
        Me.Label467.AutoSize = True
        Me.Label467.Location = New System.Drawing.Point(371, 580)
        Me.Label467.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label467.Name = "Label467"
        Me.Label467.Size = New System.Drawing.Size(19, 13)
        Me.Label467.TabIndex = 37
        Me.Label467.Text = "ha"
        '
        'Label472
        '
        Me.Label472.AutoSize = True
        Me.Label472.Location = New System.Drawing.Point(25, 629)
        Me.Label472.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label472.Name = "Label472"
        Me.Label472.Size = New System.Drawing.Size(151, 13)
        Me.Label472.TabIndex = 38
        Me.Label472.Text = "30° ir didesnis nuolydžio šlaitas"
        '
        'Label470
        '
        Me.Label470.AutoSize = True
        Me.Label470.Location = New System.Drawing.Point(25, 604)
        Me.Label470.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label470.Name = "Label470"
        Me.Label470.Size = New System.Drawing.Size(121, 13)
        Me.Label470.TabIndex = 38
        Me.Label470.Text = "20°-30° nuolydžio šlaitas"
        '
        'Label469
        '
        Me.Label469.AutoSize = True
        Me.Label469.Location = New System.Drawing.Point(371, 556)
        Me.Label469.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label469.Name = "Label469"
        Me.Label469.Size = New System.Drawing.Size(19, 13)
        Me.Label469.TabIndex = 37
        Me.Label469.Text = "ha"
        '
        'Label465
        '
        Me.Label465.AutoSize = True
        Me.Label465.Location = New System.Drawing.Point(25, 580)
        Me.Label465.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label465.Name = "Label465"
        Me.Label465.Size = New System.Drawing.Size(202, 13)
        Me.Label465.TabIndex = 38
        Me.Label465.Text = "Gamybinių objektų taršos poveikio zonoje"
        '
        'Label468
        '
        Me.Label468.AutoSize = True
        Me.Label468.Location = New System.Drawing.Point(25, 556)
        Me.Label468.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label468.Name = "Label468"
        Me.Label468.Size = New System.Drawing.Size(270, 13)
        Me.Label468.TabIndex = 38
        Me.Label468.Text = "Paviršinio vandens telkinių pakrančių apsaugos juostoje"
        '
        'Label463
        '
        Me.Label463.AutoSize = True
        Me.Label463.Location = New System.Drawing.Point(371, 531)
        Me.Label463.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label463.Name = "Label463"
        Me.Label463.Size = New System.Drawing.Size(19, 13)
        Me.Label463.TabIndex = 37
        Me.Label463.Text = "ha"
        '
        'Label464
        '
        Me.Label464.AutoSize = True
        Me.Label464.Location = New System.Drawing.Point(25, 531)
        Me.Label464.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label464.Name = "Label464"
        Me.Label464.Size = New System.Drawing.Size(211, 13)
        Me.Label464.TabIndex = 38
        Me.Label464.Text = "Vandenviečių sanitarinės apsaugos zonose"
        '
        'Label475
        '
        Me.Label475.AutoSize = True
        Me.Label475.Location = New System.Drawing.Point(632, 655)
        Me.Label475.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label475.Name = "Label475"
        Me.Label475.Size = New System.Drawing.Size(16, 13)
        Me.Label475.TabIndex = 34
        Me.Label475.Text = "€."
        '
        'Label461
        '
        Me.Label461.AutoSize = True
        Me.Label461.Location = New System.Drawing.Point(590, 461)
        Me.Label461.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label461.Name = "Label461"
        Me.Label461.Size = New System.Drawing.Size(22, 13)
        Me.Label461.TabIndex = 34
        Me.Label461.Text = "ha."
        '
        'Label456
        '
        Me.Label456.AutoSize = True
        Me.Label456.Location = New System.Drawing.Point(162, 415)
        Me.Label456.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label456.Name = "Label456"
        Me.Label456.Size = New System.Drawing.Size(85, 13)
        Me.Label456.TabIndex = 34
        Me.Label456.Text = "ha - koeficientas"
        '
        'Label453
        '
        Me.Label453.AutoSize = True
        Me.Label453.Location = New System.Drawing.Point(162, 391)
        Me.Label453.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label453.Name = "Label453"
        Me.Label453.Size = New System.Drawing.Size(85, 13)
        Me.Label453.TabIndex = 34
        Me.Label453.Text = "ha - koeficientas"
        '
        'Label450
        '
        Me.Label450.AutoSize = True
        Me.Label450.Location = New System.Drawing.Point(162, 366)
        Me.Label450.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label450.Name = "Label450"
        Me.Label450.Size = New System.Drawing.Size(85, 13)
        Me.Label450.TabIndex = 34
        Me.Label450.Text = "ha - koeficientas"
        '
        'Label444
        '
        Me.Label444.AutoSize = True
        Me.Label444.Location = New System.Drawing.Point(162, 319)
        Me.Label444.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label444.Name = "Label444"
        Me.Label444.Size = New System.Drawing.Size(85, 13)
        Me.Label444.TabIndex = 34
        Me.Label444.Text = "ha - koeficientas"
        '
        'Label455
        '
        Me.Label455.AutoSize = True
        Me.Label455.Location = New System.Drawing.Point(300, 413)
        Me.Label455.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label455.Name = "Label455"
        Me.Label455.Size = New System.Drawing.Size(10, 13)
        Me.Label455.TabIndex = 34
        Me.Label455.Text = ";"
        '
        'Label452
        '
        Me.Label452.AutoSize = True
        Me.Label452.Location = New System.Drawing.Point(300, 388)
        Me.Label452.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label452.Name = "Label452"
        Me.Label452.Size = New System.Drawing.Size(10, 13)
        Me.Label452.TabIndex = 34
        Me.Label452.Text = ";"
        '
        'Label449
        '
        Me.Label449.AutoSize = True
        Me.Label449.Location = New System.Drawing.Point(300, 364)
        Me.Label449.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label449.Name = "Label449"
        Me.Label449.Size = New System.Drawing.Size(10, 13)
        Me.Label449.TabIndex = 34
        Me.Label449.Text = ";"
        '
        'Label442
        '
        Me.Label442.AutoSize = True
        Me.Label442.Location = New System.Drawing.Point(162, 295)
        Me.Label442.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label442.Name = "Label442"
        Me.Label442.Size = New System.Drawing.Size(85, 13)
        Me.Label442.TabIndex = 34
        Me.Label442.Text = "ha - koeficientas"
        '
        'Label458
        '
        Me.Label458.AutoSize = True
        Me.Label458.Location = New System.Drawing.Point(370, 437)
        Me.Label458.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label458.Name = "Label458"
        Me.Label458.Size = New System.Drawing.Size(10, 13)
        Me.Label458.TabIndex = 34
        Me.Label458.Text = ";"
        '
        'Label446
        '
        Me.Label446.AutoSize = True
        Me.Label446.Location = New System.Drawing.Point(300, 318)
        Me.Label446.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label446.Name = "Label446"
        Me.Label446.Size = New System.Drawing.Size(10, 13)
        Me.Label446.TabIndex = 34
        Me.Label446.Text = ";"
        '
        'Label445
        '
        Me.Label445.AutoSize = True
        Me.Label445.Location = New System.Drawing.Point(300, 295)
        Me.Label445.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label445.Name = "Label445"
        Me.Label445.Size = New System.Drawing.Size(10, 13)
        Me.Label445.TabIndex = 34
        Me.Label445.Text = ";"
        '
        'Label440
        '
        Me.Label440.AutoSize = True
        Me.Label440.Location = New System.Drawing.Point(300, 271)
        Me.Label440.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label440.Name = "Label440"
        Me.Label440.Size = New System.Drawing.Size(10, 13)
        Me.Label440.TabIndex = 34
        Me.Label440.Text = ";"
        '
        'Label438
        '
        Me.Label438.AutoSize = True
        Me.Label438.Location = New System.Drawing.Point(162, 271)
        Me.Label438.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label438.Name = "Label438"
        Me.Label438.Size = New System.Drawing.Size(85, 13)
        Me.Label438.TabIndex = 34
        Me.Label438.Text = "ha - koeficientas"
        '
        'Label434
        '
        Me.Label434.AutoSize = True
        Me.Label434.Location = New System.Drawing.Point(218, 208)
        Me.Label434.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label434.Name = "Label434"
        Me.Label434.Size = New System.Drawing.Size(16, 13)
        Me.Label434.TabIndex = 32
        Me.Label434.Text = "€."
        '
        'Label454
        '
        Me.Label454.AutoSize = True
        Me.Label454.Location = New System.Drawing.Point(57, 413)
        Me.Label454.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label454.Name = "Label454"
        Me.Label454.Size = New System.Drawing.Size(35, 13)
        Me.Label454.TabIndex = 28
        Me.Label454.Text = "plotas"
        '
        'Label451
        '
        Me.Label451.AutoSize = True
        Me.Label451.Location = New System.Drawing.Point(57, 388)
        Me.Label451.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label451.Name = "Label451"
        Me.Label451.Size = New System.Drawing.Size(35, 13)
        Me.Label451.TabIndex = 28
        Me.Label451.Text = "plotas"
        '
        'Label448
        '
        Me.Label448.AutoSize = True
        Me.Label448.Location = New System.Drawing.Point(57, 364)
        Me.Label448.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label448.Name = "Label448"
        Me.Label448.Size = New System.Drawing.Size(35, 13)
        Me.Label448.TabIndex = 28
        Me.Label448.Text = "plotas"
        '
        'Label435
        '
        Me.Label435.AutoSize = True
        Me.Label435.Location = New System.Drawing.Point(5, 208)
        Me.Label435.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label435.Name = "Label435"
        Me.Label435.Size = New System.Drawing.Size(144, 13)
        Me.Label435.TabIndex = 31
        Me.Label435.Text = "7. Bazinė žemės sklypo vertė"
        '
        'Label443
        '
        Me.Label443.AutoSize = True
        Me.Label443.Location = New System.Drawing.Point(57, 319)
        Me.Label443.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label443.Name = "Label443"
        Me.Label443.Size = New System.Drawing.Size(35, 13)
        Me.Label443.TabIndex = 28
        Me.Label443.Text = "plotas"
        '
        'Label441
        '
        Me.Label441.AutoSize = True
        Me.Label441.Location = New System.Drawing.Point(57, 295)
        Me.Label441.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label441.Name = "Label441"
        Me.Label441.Size = New System.Drawing.Size(35, 13)
        Me.Label441.TabIndex = 28
        Me.Label441.Text = "plotas"
        '
        'Label432
        '
        Me.Label432.AutoSize = True
        Me.Label432.Location = New System.Drawing.Point(298, 184)
        Me.Label432.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label432.Name = "Label432"
        Me.Label432.Size = New System.Drawing.Size(16, 13)
        Me.Label432.TabIndex = 29
        Me.Label432.Text = "€."
        '
        'Label439
        '
        Me.Label439.AutoSize = True
        Me.Label439.Location = New System.Drawing.Point(57, 271)
        Me.Label439.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label439.Name = "Label439"
        Me.Label439.Size = New System.Drawing.Size(35, 13)
        Me.Label439.TabIndex = 28
        Me.Label439.Text = "plotas"
        '
        'Label457
        '
        Me.Label457.AutoSize = True
        Me.Label457.Location = New System.Drawing.Point(19, 437)
        Me.Label457.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label457.Name = "Label457"
        Me.Label457.Size = New System.Drawing.Size(293, 13)
        Me.Label457.TabIndex = 28
        Me.Label457.Text = "8.3. papildomas koeficientas priemiestiniams žemės sklypams"
        '
        'Label447
        '
        Me.Label447.AutoSize = True
        Me.Label447.Location = New System.Drawing.Point(19, 340)
        Me.Label447.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label447.Name = "Label447"
        Me.Label447.Size = New System.Drawing.Size(312, 13)
        Me.Label447.TabIndex = 28
        Me.Label447.Text = "8.2. iš jo rekreacijai naudojamų statinių ir įrenginių užimtos žemės:"
        '
        'Label437
        '
        Me.Label437.AutoSize = True
        Me.Label437.Location = New System.Drawing.Point(19, 249)
        Me.Label437.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label437.Name = "Label437"
        Me.Label437.Size = New System.Drawing.Size(116, 13)
        Me.Label437.TabIndex = 28
        Me.Label437.Text = "8.1. viso žemės sklypo:"
        '
        'Label474
        '
        Me.Label474.AutoSize = True
        Me.Label474.Location = New System.Drawing.Point(252, 656)
        Me.Label474.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label474.Name = "Label474"
        Me.Label474.Size = New System.Drawing.Size(300, 13)
        Me.Label474.TabIndex = 28
        Me.Label474.Text = "€, iš jo rekreacijai naudojamų statinių ir įrenginių užimtos žemės"
        '
        'Label466
        '
        Me.Label466.AutoSize = True
        Me.Label466.Location = New System.Drawing.Point(4, 656)
        Me.Label466.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label466.Name = "Label466"
        Me.Label466.Size = New System.Drawing.Size(179, 13)
        Me.Label466.TabIndex = 28
        Me.Label466.Text = "11. Apskaičiuota žemės sklypo vertė"
        '
        'Label227
        '
        Me.Label227.AutoSize = True
        Me.Label227.Location = New System.Drawing.Point(5, 508)
        Me.Label227.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(473, 13)
        Me.Label227.TabIndex = 28
        Me.Label227.Text = "10. Pataisos koeficientas žemės naudojimo ir ūkinės veiklos apribojimams bei apli" & _
    "nkos taršai įvertinti"
        '
        'Label462
        '
        Me.Label462.AutoSize = True
        Me.Label462.Location = New System.Drawing.Point(6, 486)
        Me.Label462.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label462.Name = "Label462"
        Me.Label462.Size = New System.Drawing.Size(474, 13)
        Me.Label462.TabIndex = 28
        Me.Label462.Text = "9. Pataisos koeficientas žemės sklypo padėčiai įvertinti kompleksiniu urbanistini" & _
    "u-ekologiniu požiūriu"
        '
        'Label436
        '
        Me.Label436.AutoSize = True
        Me.Label436.Location = New System.Drawing.Point(5, 230)
        Me.Label436.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label436.Name = "Label436"
        Me.Label436.Size = New System.Drawing.Size(365, 13)
        Me.Label436.TabIndex = 28
        Me.Label436.Text = "8. Pataisos koeficientai teritorijos socialiniam-gamybiniam potencialui įvertinti:"
        '
        'Label433
        '
        Me.Label433.AutoSize = True
        Me.Label433.Location = New System.Drawing.Point(5, 184)
        Me.Label433.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label433.Name = "Label433"
        Me.Label433.Size = New System.Drawing.Size(238, 13)
        Me.Label433.TabIndex = 28
        Me.Label433.Text = "6. Normatyvinė 1 ha žemės ūkio naudmenų vertė"
        '
        'Label431
        '
        Me.Label431.AutoSize = True
        Me.Label431.Location = New System.Drawing.Point(4, 159)
        Me.Label431.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label431.Name = "Label431"
        Me.Label431.Size = New System.Drawing.Size(195, 13)
        Me.Label431.TabIndex = 26
        Me.Label431.Text = "5. Žemės ūkio naudmenų našumo balas"
        '
        'Label430
        '
        Me.Label430.AutoSize = True
        Me.Label430.Location = New System.Drawing.Point(452, 135)
        Me.Label430.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label430.Name = "Label430"
        Me.Label430.Size = New System.Drawing.Size(10, 13)
        Me.Label430.TabIndex = 22
        Me.Label430.Text = "-"
        '
        'Label429
        '
        Me.Label429.AutoSize = True
        Me.Label429.Location = New System.Drawing.Point(533, 136)
        Me.Label429.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label429.Name = "Label429"
        Me.Label429.Size = New System.Drawing.Size(24, 13)
        Me.Label429.TabIndex = 22
        Me.Label429.Text = "km."
        '
        'Label428
        '
        Me.Label428.AutoSize = True
        Me.Label428.Location = New System.Drawing.Point(470, 110)
        Me.Label428.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label428.Name = "Label428"
        Me.Label428.Size = New System.Drawing.Size(22, 13)
        Me.Label428.TabIndex = 22
        Me.Label428.Text = "ha."
        '
        'Label427
        '
        Me.Label427.AutoSize = True
        Me.Label427.Location = New System.Drawing.Point(86, 110)
        Me.Label427.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label427.Name = "Label427"
        Me.Label427.Size = New System.Drawing.Size(304, 13)
        Me.Label427.TabIndex = 22
        Me.Label427.Text = "ha, iš jų rekreacijai naudojamų statinių ir įrenginių užimtas plotas"
        '
        'Label425
        '
        Me.Label425.AutoSize = True
        Me.Label425.Location = New System.Drawing.Point(394, 84)
        Me.Label425.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label425.Name = "Label425"
        Me.Label425.Size = New System.Drawing.Size(309, 13)
        Me.Label425.TabIndex = 22
        Me.Label425.Text = "ha; vandens telkiniai (išskyrus ežerus ir žuvininkystės tvenkinius)"
        '
        'Label421
        '
        Me.Label421.AutoSize = True
        Me.Label421.Location = New System.Drawing.Point(158, 84)
        Me.Label421.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label421.Name = "Label421"
        Me.Label421.Size = New System.Drawing.Size(160, 13)
        Me.Label421.TabIndex = 22
        Me.Label421.Text = "ha; krūmynai, pelkės ir kita žemė"
        '
        'Label424
        '
        Me.Label424.AutoSize = True
        Me.Label424.Location = New System.Drawing.Point(21, 84)
        Me.Label424.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label424.Name = "Label424"
        Me.Label424.Size = New System.Drawing.Size(65, 13)
        Me.Label424.TabIndex = 23
        Me.Label424.Text = "užimta žemė"
        '
        'Label460
        '
        Me.Label460.AutoSize = True
        Me.Label460.Location = New System.Drawing.Point(203, 462)
        Me.Label460.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label460.Name = "Label460"
        Me.Label460.Size = New System.Drawing.Size(306, 13)
        Me.Label460.TabIndex = 23
        Me.Label460.Text = "ha, iš jo rekreacijai naudojamų statinių ir įrenginių užimtos žemės"
        '
        'Label422
        '
        Me.Label422.AutoSize = True
        Me.Label422.Location = New System.Drawing.Point(402, 60)
        Me.Label422.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label422.Name = "Label422"
        Me.Label422.Size = New System.Drawing.Size(324, 13)
        Me.Label422.TabIndex = 23
        Me.Label422.Text = "ha, iš jo žemės ūkio naudmenos, kelių, pastatų, kitų statinių ir kiemų"
        '
        'Label426
        '
        Me.Label426.AutoSize = True
        Me.Label426.Location = New System.Drawing.Point(4, 135)
        Me.Label426.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label426.Name = "Label426"
        Me.Label426.Size = New System.Drawing.Size(275, 13)
        Me.Label426.TabIndex = 21
        Me.Label426.Text = "4. Žemės sklypo nuotolis nuo artimiausio miesto, miestelio"
        '
        'Label459
        '
        Me.Label459.AutoSize = True
        Me.Label459.Location = New System.Drawing.Point(19, 461)
        Me.Label459.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label459.Name = "Label459"
        Me.Label459.Size = New System.Drawing.Size(113, 13)
        Me.Label459.TabIndex = 21
        Me.Label459.Text = "8.4. viso žemės sklypo"
        '
        'Label423
        '
        Me.Label423.AutoSize = True
        Me.Label423.Location = New System.Drawing.Point(4, 59)
        Me.Label423.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label423.Name = "Label423"
        Me.Label423.Size = New System.Drawing.Size(321, 13)
        Me.Label423.TabIndex = 21
        Me.Label423.Text = "3. Žemės sklypo plotas (be miškų, ežerų ir žuvininkystės tvenkinių) "
        '
        'Label420
        '
        Me.Label420.AutoSize = True
        Me.Label420.Location = New System.Drawing.Point(4, 35)
        Me.Label420.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label420.Name = "Label420"
        Me.Label420.Size = New System.Drawing.Size(124, 13)
        Me.Label420.TabIndex = 19
        Me.Label420.Text = "2. Žemės sklypo adresas"
        '
        'Label419
        '
        Me.Label419.AutoSize = True
        Me.Label419.Location = New System.Drawing.Point(3, 11)
        Me.Label419.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label419.Name = "Label419"
        Me.Label419.Size = New System.Drawing.Size(150, 13)
        Me.Label419.TabIndex = 17
        Me.Label419.Text = "1. Savininkas arba naudotojas"
        '
        'TabPage16
        '
        Me.TabPage16.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage16.Controls.Add(Me.NBekspSkirt)
        Me.TabPage16.Controls.Add(Me.NBdata)
        Me.TabPage16.Controls.Add(Me.GroupBox40)
        Me.TabPage16.Controls.Add(Me.NB)
        Me.TabPage16.Controls.Add(Me.Label507)
        Me.TabPage16.Controls.Add(Me.Label229)
        Me.TabPage16.Controls.Add(Me.R69)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage16.Size = New System.Drawing.Size(865, 396)
        Me.TabPage16.TabIndex = 3
        Me.TabPage16.Text = "Našumo balas"
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.D0)
        Me.GroupBox40.Controls.Add(Me.D3)
        Me.GroupBox40.Controls.Add(Me.D2)
        Me.GroupBox40.Controls.Add(Me.D1)
        Me.GroupBox40.Controls.Add(Me.Label510)
        Me.GroupBox40.Controls.Add(Me.Label508)
        Me.GroupBox40.Controls.Add(Me.Label509)
        Me.GroupBox40.Controls.Add(Me.NBCB3)
        Me.GroupBox40.Controls.Add(Me.Label511)
        Me.GroupBox40.Location = New System.Drawing.Point(5, 332)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(856, 61)
        Me.GroupBox40.TabIndex = 15
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Duomenų tvarkyklė"
        '
        'D0
        '
        Me.D0.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.D0.Location = New System.Drawing.Point(10, 38)
        Me.D0.Name = "D0"
        Me.D0.ReadOnly = True
        Me.D0.Size = New System.Drawing.Size(39, 20)
        Me.D0.TabIndex = 1
        '
        'D3
        '
        Me.D3.BackColor = System.Drawing.SystemColors.Window
        Me.D3.Location = New System.Drawing.Point(256, 37)
        Me.D3.Name = "D3"
        Me.D3.Size = New System.Drawing.Size(96, 20)
        Me.D3.TabIndex = 2
        '
        'D2
        '
        Me.D2.BackColor = System.Drawing.SystemColors.Window
        Me.D2.Location = New System.Drawing.Point(154, 37)
        Me.D2.Name = "D2"
        Me.D2.Size = New System.Drawing.Size(96, 20)
        Me.D2.TabIndex = 2
        '
        'D1
        '
        Me.D1.BackColor = System.Drawing.SystemColors.Window
        Me.D1.Location = New System.Drawing.Point(53, 37)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(96, 20)
        Me.D1.TabIndex = 2
        '
        'Label510
        '
        Me.Label510.AutoSize = True
        Me.Label510.Location = New System.Drawing.Point(274, 18)
        Me.Label510.Name = "Label510"
        Me.Label510.Size = New System.Drawing.Size(53, 13)
        Me.Label510.TabIndex = 8
        Me.Label510.Text = "Plotas, m²"
        '
        'Label508
        '
        Me.Label508.AutoSize = True
        Me.Label508.Location = New System.Drawing.Point(10, 18)
        Me.Label508.Name = "Label508"
        Me.Label508.Size = New System.Drawing.Size(38, 13)
        Me.Label508.TabIndex = 20
        Me.Label508.Text = "Eil. Nr."
        '
        'Label509
        '
        Me.Label509.AutoSize = True
        Me.Label509.Location = New System.Drawing.Point(167, 18)
        Me.Label509.Name = "Label509"
        Me.Label509.Size = New System.Drawing.Size(74, 13)
        Me.Label509.TabIndex = 8
        Me.Label509.Text = "Našumo balas"
        '
        'NBCB3
        '
        Me.NBCB3.AutoSize = True
        Me.NBCB3.Location = New System.Drawing.Point(795, 28)
        Me.NBCB3.Name = "NBCB3"
        Me.NBCB3.Size = New System.Drawing.Size(58, 30)
        Me.NBCB3.TabIndex = 8
        Me.NBCB3.Text = "Gerai"
        Me.NBCB3.UseVisualStyleBackColor = True
        '
        'Label511
        '
        Me.Label511.AutoSize = True
        Me.Label511.Location = New System.Drawing.Point(72, 18)
        Me.Label511.Name = "Label511"
        Me.Label511.Size = New System.Drawing.Size(61, 13)
        Me.Label511.TabIndex = 8
        Me.Label511.Text = "Kontūro Nr."
        '
        'NB
        '
        Me.NB.BackColor = System.Drawing.SystemColors.Info
        Me.NB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NB.Location = New System.Drawing.Point(779, 306)
        Me.NB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.NB.Name = "NB"
        Me.NB.ReadOnly = True
        Me.NB.Size = New System.Drawing.Size(76, 20)
        Me.NB.TabIndex = 7
        '
        'Label507
        '
        Me.Label507.AutoSize = True
        Me.Label507.Location = New System.Drawing.Point(649, 310)
        Me.Label507.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label507.Name = "Label507"
        Me.Label507.Size = New System.Drawing.Size(117, 13)
        Me.Label507.TabIndex = 6
        Me.Label507.Text = "Vidutinis našumo balas:"
        '
        'Label229
        '
        Me.Label229.Location = New System.Drawing.Point(77, 309)
        Me.Label229.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(60, 18)
        Me.Label229.TabIndex = 9
        Me.Label229.Text = "Pastaba:"
        Me.Label229.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'R69
        '
        Me.R69.FormattingEnabled = True
        Me.R69.ItemHeight = 13
        Me.R69.Items.AddRange(New Object() {"žemės sklypo vidutinis žemės ūkio naudmenų našumo balas prilygintas artimiausio" & _
                    " žemės sklypo (kadastro Nr. ) apskaičiuotam vidutiniam našumo balui "})
        Me.R69.Location = New System.Drawing.Point(142, 306)
        Me.R69.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.R69.Name = "R69"
        Me.R69.Size = New System.Drawing.Size(500, 21)
        Me.R69.TabIndex = 8
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage10.Controls.Add(Me.KVDATA)
        Me.TabPage10.Controls.Add(Me.GroupBox33)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage10.Size = New System.Drawing.Size(880, 454)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Kvietimai"
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.Label131)
        Me.GroupBox33.Controls.Add(Me.K14)
        Me.GroupBox33.Controls.Add(Me.K13)
        Me.GroupBox33.Controls.Add(Me.K12)
        Me.GroupBox33.Controls.Add(Me.GST_index)
        Me.GroupBox33.Controls.Add(Me.K11)
        Me.GroupBox33.Controls.Add(Me.K10)
        Me.GroupBox33.Controls.Add(Me.K9)
        Me.GroupBox33.Controls.Add(Me.Label144)
        Me.GroupBox33.Controls.Add(Me.Label123)
        Me.GroupBox33.Controls.Add(Me.Label122)
        Me.GroupBox33.Controls.Add(Me.Label83)
        Me.GroupBox33.Controls.Add(Me.Label146)
        Me.GroupBox33.Controls.Add(Me.K6)
        Me.GroupBox33.Controls.Add(Me.K8)
        Me.GroupBox33.Controls.Add(Me.K7)
        Me.GroupBox33.Controls.Add(Me.K1)
        Me.GroupBox33.Controls.Add(Me.K5)
        Me.GroupBox33.Controls.Add(Me.K4)
        Me.GroupBox33.Controls.Add(Me.K3)
        Me.GroupBox33.Controls.Add(Me.K2)
        Me.GroupBox33.Controls.Add(Me.KCB1)
        Me.GroupBox33.Controls.Add(Me.K0)
        Me.GroupBox33.Controls.Add(Me.Label145)
        Me.GroupBox33.Controls.Add(Me.Label82)
        Me.GroupBox33.Controls.Add(Me.Label81)
        Me.GroupBox33.Controls.Add(Me.Label104)
        Me.GroupBox33.Controls.Add(Me.Label36)
        Me.GroupBox33.Controls.Add(Me.Label35)
        Me.GroupBox33.Controls.Add(Me.Label33)
        Me.GroupBox33.Controls.Add(Me.Label158)
        Me.GroupBox33.Controls.Add(Me.Label162)
        Me.GroupBox33.Location = New System.Drawing.Point(3, 265)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(874, 189)
        Me.GroupBox33.TabIndex = 1
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Duomenų tvarkyklė"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(549, 135)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(56, 13)
        Me.Label131.TabIndex = 34
        Me.Label131.Text = "Ribų akte:"
        '
        'K14
        '
        Me.K14.FormattingEnabled = True
        Me.K14.Items.AddRange(New Object() {"1. Atskiromis eilutėmis", "2. Viena eilute (be sklypų info)"})
        Me.K14.Location = New System.Drawing.Point(611, 132)
        Me.K14.Name = "K14"
        Me.K14.Size = New System.Drawing.Size(256, 21)
        Me.K14.TabIndex = 33
        '
        'GST_index
        '
        Me.GST_index.FormattingEnabled = True
        Me.GST_index.Location = New System.Drawing.Point(15, 81)
        Me.GST_index.Name = "GST_index"
        Me.GST_index.Size = New System.Drawing.Size(71, 21)
        Me.GST_index.TabIndex = 29
        Me.GST_index.Text = "GST_indeksai"
        Me.GST_index.Visible = False
        '
        'K11
        '
        Me.K11.DropDownWidth = 150
        Me.K11.FormattingEnabled = True
        Me.K11.Location = New System.Drawing.Point(238, 78)
        Me.K11.Name = "K11"
        Me.K11.Size = New System.Drawing.Size(142, 21)
        Me.K11.TabIndex = 27
        '
        'K10
        '
        Me.K10.DropDownWidth = 250
        Me.K10.FormattingEnabled = True
        Me.K10.Items.AddRange(New Object() {"įregistruotas", "projektinis", "nesuformuotas"})
        Me.K10.Location = New System.Drawing.Point(6, 78)
        Me.K10.Name = "K10"
        Me.K10.Size = New System.Drawing.Size(226, 21)
        Me.K10.TabIndex = 25
        '
        'K9
        '
        Me.K9.DropDownWidth = 250
        Me.K9.FormattingEnabled = True
        Me.K9.Items.AddRange(New Object() {"savininką", "savininko įgaliotąjį asmenį", "pirmininką", "patikėtinį", "valstybinės žemės patikėjimo teisės subjektą"})
        Me.K9.Location = New System.Drawing.Point(389, 34)
        Me.K9.Name = "K9"
        Me.K9.Size = New System.Drawing.Size(120, 21)
        Me.K9.TabIndex = 24
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(13, 162)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(100, 13)
        Me.Label144.TabIndex = 8
        Me.Label144.Text = "Sukurti laiško voką:"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(541, 163)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(24, 13)
        Me.Label123.TabIndex = 8
        Me.Label123.Text = "Nr.:"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(340, 163)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(74, 13)
        Me.Label122.TabIndex = 8
        Me.Label122.Text = "Kvietimo data:"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(292, 135)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(122, 13)
        Me.Label83.TabIndex = 8
        Me.Label83.Text = "Sukurti plano fragmentą:"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(245, 108)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(169, 13)
        Me.Label146.TabIndex = 8
        Me.Label146.Text = "Laiško išsiuntimo data, siuntos Nr.:"
        '
        'K6
        '
        Me.K6.FormattingEnabled = True
        Me.K6.Items.AddRange(New Object() {"Taip", "Ne"})
        Me.K6.Location = New System.Drawing.Point(125, 159)
        Me.K6.Name = "K6"
        Me.K6.Size = New System.Drawing.Size(107, 21)
        Me.K6.TabIndex = 23
        '
        'K8
        '
        Me.K8.FormattingEnabled = True
        Me.K8.Items.AddRange(New Object() {"Taip", "Ne"})
        Me.K8.Location = New System.Drawing.Point(428, 132)
        Me.K8.Name = "K8"
        Me.K8.Size = New System.Drawing.Size(107, 21)
        Me.K8.TabIndex = 23
        '
        'K7
        '
        Me.K7.FormattingEnabled = True
        Me.K7.Location = New System.Drawing.Point(428, 105)
        Me.K7.Name = "K7"
        Me.K7.Size = New System.Drawing.Size(439, 21)
        Me.K7.TabIndex = 23
        '
        'K5
        '
        Me.K5.FormattingEnabled = True
        Me.K5.Items.AddRange(New Object() {"8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00"})
        Me.K5.Location = New System.Drawing.Point(125, 132)
        Me.K5.Name = "K5"
        Me.K5.Size = New System.Drawing.Size(107, 21)
        Me.K5.TabIndex = 23
        '
        'K4
        '
        Me.K4.FormattingEnabled = True
        Me.K4.Location = New System.Drawing.Point(125, 105)
        Me.K4.Name = "K4"
        Me.K4.Size = New System.Drawing.Size(107, 21)
        Me.K4.TabIndex = 23
        '
        'K2
        '
        Me.K2.FormattingEnabled = True
        Me.K2.Location = New System.Drawing.Point(519, 34)
        Me.K2.Name = "K2"
        Me.K2.Size = New System.Drawing.Size(349, 21)
        Me.K2.TabIndex = 23
        '
        'KCB1
        '
        Me.KCB1.AutoSize = True
        Me.KCB1.Location = New System.Drawing.Point(809, 156)
        Me.KCB1.Name = "KCB1"
        Me.KCB1.Size = New System.Drawing.Size(58, 30)
        Me.KCB1.TabIndex = 22
        Me.KCB1.Text = "Gerai"
        Me.KCB1.UseVisualStyleBackColor = True
        '
        'K0
        '
        Me.K0.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.K0.Location = New System.Drawing.Point(6, 34)
        Me.K0.Name = "K0"
        Me.K0.ReadOnly = True
        Me.K0.Size = New System.Drawing.Size(39, 20)
        Me.K0.TabIndex = 1
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(576, 16)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(210, 13)
        Me.Label145.TabIndex = 8
        Me.Label145.Text = "Kviestinio asmens adresas (laiško siuntimui)"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(22, 135)
        Me.Label82.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(91, 13)
        Me.Label82.TabIndex = 8
        Me.Label82.Text = "Ženklinimo laikas:"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(28, 108)
        Me.Label81.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(85, 13)
        Me.Label81.TabIndex = 8
        Me.Label81.Text = "Ženklinimo data:"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(514, 60)
        Me.Label104.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(234, 13)
        Me.Label104.TabIndex = 8
        Me.Label104.Text = "Gretimos teritorijos pavadinimas ir / arba adresas"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(262, 60)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(93, 13)
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "Gretimo sklypo Nr."
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(93, 60)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(114, 13)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Gretimo sklypo būsena"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(421, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(57, 13)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "Atstovauja"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(100, 16)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(246, 13)
        Me.Label158.TabIndex = 8
        Me.Label158.Text = "Kviestinis asmuo (pavadinimas / vardas ir pavardė)"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(15, 16)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(21, 13)
        Me.Label162.TabIndex = 8
        Me.Label162.Text = "Nr."
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage8.Controls.Add(Me.SRDATA)
        Me.TabPage8.Controls.Add(Me.GroupBox35)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(880, 454)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Servitutai"
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.T4)
        Me.GroupBox35.Controls.Add(Me.T2)
        Me.GroupBox35.Controls.Add(Me.T6)
        Me.GroupBox35.Controls.Add(Me.T3)
        Me.GroupBox35.Controls.Add(Me.T5)
        Me.GroupBox35.Controls.Add(Me.T1)
        Me.GroupBox35.Controls.Add(Me.T0)
        Me.GroupBox35.Controls.Add(Me.Label518)
        Me.GroupBox35.Controls.Add(Me.SRCB4)
        Me.GroupBox35.Controls.Add(Me.SRCB3)
        Me.GroupBox35.Controls.Add(Me.Label114)
        Me.GroupBox35.Controls.Add(Me.Label115)
        Me.GroupBox35.Controls.Add(Me.Label107)
        Me.GroupBox35.Controls.Add(Me.Label108)
        Me.GroupBox35.Controls.Add(Me.Label112)
        Me.GroupBox35.Controls.Add(Me.Label113)
        Me.GroupBox35.Location = New System.Drawing.Point(3, 360)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(874, 91)
        Me.GroupBox35.TabIndex = 17
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Duomenų tvarkyklė"
        '
        'T4
        '
        Me.T4.Location = New System.Drawing.Point(257, 63)
        Me.T4.Name = "T4"
        Me.T4.Size = New System.Drawing.Size(336, 20)
        Me.T4.TabIndex = 21
        '
        'T6
        '
        Me.T6.FormattingEnabled = True
        Me.T6.Items.AddRange(New Object() {"Taip", "Ne"})
        Me.T6.Location = New System.Drawing.Point(671, 62)
        Me.T6.Name = "T6"
        Me.T6.Size = New System.Drawing.Size(69, 21)
        Me.T6.TabIndex = 4
        '
        'T3
        '
        Me.T3.Location = New System.Drawing.Point(116, 63)
        Me.T3.Name = "T3"
        Me.T3.Size = New System.Drawing.Size(70, 20)
        Me.T3.TabIndex = 5
        '
        'T5
        '
        Me.T5.Location = New System.Drawing.Point(796, 33)
        Me.T5.Name = "T5"
        Me.T5.Size = New System.Drawing.Size(72, 20)
        Me.T5.TabIndex = 6
        '
        'T0
        '
        Me.T0.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.T0.Location = New System.Drawing.Point(6, 33)
        Me.T0.Name = "T0"
        Me.T0.ReadOnly = True
        Me.T0.Size = New System.Drawing.Size(39, 20)
        Me.T0.TabIndex = 1
        '
        'Label518
        '
        Me.Label518.AutoSize = True
        Me.Label518.Location = New System.Drawing.Point(599, 58)
        Me.Label518.Name = "Label518"
        Me.Label518.Size = New System.Drawing.Size(64, 26)
        Me.Label518.TabIndex = 20
        Me.Label518.Text = "Yra " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "numatomas:"
        '
        'SRCB3
        '
        Me.SRCB3.AutoSize = True
        Me.SRCB3.Location = New System.Drawing.Point(821, 58)
        Me.SRCB3.Name = "SRCB3"
        Me.SRCB3.Size = New System.Drawing.Size(58, 30)
        Me.SRCB3.TabIndex = 7
        Me.SRCB3.Text = "Gerai"
        Me.SRCB3.UseVisualStyleBackColor = True
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(197, 66)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(54, 13)
        Me.Label114.TabIndex = 8
        Me.Label114.Text = "Pastabos:"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(19, 66)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(88, 13)
        Me.Label115.TabIndex = 8
        Me.Label115.Text = "Žymėjimas plane:"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(804, 15)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(53, 13)
        Me.Label107.TabIndex = 8
        Me.Label107.Text = "Plotas, m²"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(376, 14)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(111, 13)
        Me.Label108.TabIndex = 8
        Me.Label108.Text = "Servituto pavadinimas"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(62, 15)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(37, 13)
        Me.Label112.TabIndex = 8
        Me.Label112.Text = "Kodas"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(15, 16)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(21, 13)
        Me.Label113.TabIndex = 8
        Me.Label113.Text = "Nr."
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.Label236)
        Me.TabPage7.Controls.Add(Me.ADATA)
        Me.TabPage7.Controls.Add(Me.GroupBox31)
        Me.TabPage7.Controls.Add(Me.Label237)
        Me.TabPage7.Controls.Add(Me.DirvNB_A)
        Me.TabPage7.Controls.Add(Me.Label234)
        Me.TabPage7.Controls.Add(Me.MskE_A)
        Me.TabPage7.Controls.Add(Me.MelE_A)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(880, 454)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Spec. sąlygos"
        '
        'Label236
        '
        Me.Label236.AutoSize = True
        Me.Label236.Location = New System.Drawing.Point(6, 336)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(28, 13)
        Me.Label236.TabIndex = 11
        Me.Label236.Text = "121:"
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.A4)
        Me.GroupBox31.Controls.Add(Me.A3)
        Me.GroupBox31.Controls.Add(Me.A1)
        Me.GroupBox31.Controls.Add(Me.A0)
        Me.GroupBox31.Controls.Add(Me.ACB3)
        Me.GroupBox31.Controls.Add(Me.Label129)
        Me.GroupBox31.Controls.Add(Me.Label106)
        Me.GroupBox31.Controls.Add(Me.Label109)
        Me.GroupBox31.Controls.Add(Me.Label111)
        Me.GroupBox31.Controls.Add(Me.Label110)
        Me.GroupBox31.Controls.Add(Me.A2)
        Me.GroupBox31.Location = New System.Drawing.Point(3, 360)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(874, 91)
        Me.GroupBox31.TabIndex = 14
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Duomenų tvarkyklė"
        '
        'A3
        '
        Me.A3.FormattingEnabled = True
        Me.A3.Location = New System.Drawing.Point(772, 35)
        Me.A3.Name = "A3"
        Me.A3.Size = New System.Drawing.Size(95, 21)
        Me.A3.TabIndex = 9
        '
        'A0
        '
        Me.A0.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.A0.Location = New System.Drawing.Point(5, 35)
        Me.A0.Name = "A0"
        Me.A0.ReadOnly = True
        Me.A0.Size = New System.Drawing.Size(39, 20)
        Me.A0.TabIndex = 1
        '
        'ACB3
        '
        Me.ACB3.AutoSize = True
        Me.ACB3.Location = New System.Drawing.Point(814, 60)
        Me.ACB3.Name = "ACB3"
        Me.ACB3.Size = New System.Drawing.Size(58, 30)
        Me.ACB3.TabIndex = 5
        Me.ACB3.Text = "Gerai"
        Me.ACB3.UseVisualStyleBackColor = True
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(572, 66)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(117, 13)
        Me.Label129.TabIndex = 8
        Me.Label129.Text = "Naudoti 7 priedo plane:"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(797, 16)
        Me.Label106.Name = "Label106"
    End Sub

End Class

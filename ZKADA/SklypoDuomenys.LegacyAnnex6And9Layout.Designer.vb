Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Label348.Location = New System.Drawing.Point(30, 584)
        Label348.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label348.Name = "Label348"
        Label348.Size = New System.Drawing.Size(142, 17)
        Label348.TabIndex = 15
        Label348.Text = " vertingumui nustatyti"
        '
        'Label349
        '
        Label349.AutoSize = True
        Label349.Location = New System.Drawing.Point(489, 560)
        Label349.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label349.Name = "Label349"
        Label349.Size = New System.Drawing.Size(498, 17)
        Label349.TabIndex = 15
        Label349.Text = "ha) vertės priedas dėl taikomo koeficiento teritorijos rekreaciniam-ekologiniam"
        '
        'Label350
        '
        Label350.AutoSize = True
        Label350.Location = New System.Drawing.Point(402, 476)
        Label350.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label350.Name = "Label350"
        Label350.Size = New System.Drawing.Size(65, 17)
        Label350.TabIndex = 15
        Label350.Text = "ha) vertė"
        '
        'Label351
        '
        Label351.AutoSize = True
        Label351.Location = New System.Drawing.Point(329, 446)
        Label351.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label351.Name = "Label351"
        Label351.Size = New System.Drawing.Size(65, 17)
        Label351.TabIndex = 15
        Label351.Text = "ha) vertė"
        '
        'Label352
        '
        Label352.AutoSize = True
        Label352.Location = New System.Drawing.Point(555, 380)
        Label352.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label352.Name = "Label352"
        Label352.Size = New System.Drawing.Size(24, 17)
        Label352.TabIndex = 15
        Label352.Text = "ha"
        '
        'Label353
        '
        Label353.AutoSize = True
        Label353.Location = New System.Drawing.Point(555, 350)
        Label353.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label353.Name = "Label353"
        Label353.Size = New System.Drawing.Size(24, 17)
        Label353.TabIndex = 15
        Label353.Text = "ha"
        '
        'Label354
        '
        Label354.AutoSize = True
        Label354.Location = New System.Drawing.Point(555, 320)
        Label354.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label354.Name = "Label354"
        Label354.Size = New System.Drawing.Size(24, 17)
        Label354.TabIndex = 15
        Label354.Text = "ha"
        '
        'Label355
        '
        Label355.AutoSize = True
        Label355.Location = New System.Drawing.Point(555, 260)
        Label355.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label355.Name = "Label355"
        Label355.Size = New System.Drawing.Size(24, 17)
        Label355.TabIndex = 15
        Label355.Text = "ha"
        '
        'Label356
        '
        Label356.AutoSize = True
        Label356.Location = New System.Drawing.Point(555, 230)
        Label356.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label356.Name = "Label356"
        Label356.Size = New System.Drawing.Size(24, 17)
        Label356.TabIndex = 15
        Label356.Text = "ha"
        '
        'Label357
        '
        Label357.AutoSize = True
        Label357.Location = New System.Drawing.Point(30, 230)
        Label357.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label357.Name = "Label357"
        Label357.Size = New System.Drawing.Size(351, 17)
        Label357.TabIndex = 15
        Label357.Text = "Vandenviečių sanitarinės apsaugos zonose (koef. 0.5)"
        '
        'Label358
        '
        Label358.AutoSize = True
        Label358.Location = New System.Drawing.Point(7, 413)
        Label358.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label358.Name = "Label358"
        Label358.Size = New System.Drawing.Size(324, 17)
        Label358.TabIndex = 15
        Label358.Text = "9. Apskaičiuota žemės ūkio paskirties žemės vertė"
        '
        'Label359
        '
        Label359.AutoSize = True
        Label359.Location = New System.Drawing.Point(5, 206)
        Label359.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label359.Name = "Label359"
        Label359.Size = New System.Drawing.Size(623, 17)
        Label359.TabIndex = 15
        Label359.Text = "8. Bazinės vertės mažinimas dėl žemės naudojimo ir ūkinės veiklos apribojimų bei " &
    "aplinkos taršos:"
        '
        'Label360
        '
        Label360.AutoSize = True
        Label360.Location = New System.Drawing.Point(436, 97)
        Label360.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label360.Name = "Label360"
        Label360.Size = New System.Drawing.Size(157, 17)
        Label360.TabIndex = 15
        Label360.Text = "7. Pataisos koeficientai:"
        '
        'Label361
        '
        Label361.AutoSize = True
        Label361.Location = New System.Drawing.Point(6, 532)
        Label361.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label361.Name = "Label361"
        Label361.Size = New System.Drawing.Size(526, 17)
        Label361.TabIndex = 15
        Label361.Text = "13. Pataisos koeficientas teritorijos rekreaciniam-ekologiniam vertingumui nustat" &
    "yti"
        '
        'Label362
        '
        Label362.AutoSize = True
        Label362.Location = New System.Drawing.Point(468, 121)
        Label362.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label362.Name = "Label362"
        Label362.Size = New System.Drawing.Size(354, 17)
        Label362.TabIndex = 15
        Label362.Text = "7.1 nuotoliui nuo m. mstl. sav. bei apskr. centro įvertinti"
        '
        'Label363
        '
        Label363.AutoSize = True
        Label363.Location = New System.Drawing.Point(914, 70)
        Label363.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label363.Name = "Label363"
        Label363.Size = New System.Drawing.Size(28, 17)
        Label363.TabIndex = 15
        Label363.Text = "ha,"
        '
        'Label364
        '
        Label364.AutoSize = True
        Label364.Location = New System.Drawing.Point(436, 70)
        Label364.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label364.Name = "Label364"
        Label364.Size = New System.Drawing.Size(385, 17)
        Label364.TabIndex = 15
        Label364.Text = "ha, iš jo žemės ūkio naudmenos, kelių, pastatų užimta žemė"
        '
        'Label365
        '
        Label365.AutoSize = True
        Label365.Location = New System.Drawing.Point(256, 183)
        Label365.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label365.Name = "Label365"
        Label365.Size = New System.Drawing.Size(24, 17)
        Label365.TabIndex = 15
        Label365.Text = "Lt."
        '
        'Label366
        '
        Label366.AutoSize = True
        Label366.Location = New System.Drawing.Point(518, 647)
        Label366.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label366.Name = "Label366"
        Label366.Size = New System.Drawing.Size(67, 17)
        Label366.TabIndex = 15
        Label366.Text = "K1,K2,K3"
        '
        'Label367
        '
        Label367.AutoSize = True
        Label367.Location = New System.Drawing.Point(691, 729)
        Label367.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label367.Name = "Label367"
        Label367.Size = New System.Drawing.Size(38, 17)
        Label367.TabIndex = 15
        Label367.Text = "Data"
        '
        'Label368
        '
        Label368.AutoSize = True
        Label368.Location = New System.Drawing.Point(608, 699)
        Label368.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label368.Name = "Label368"
        Label368.Size = New System.Drawing.Size(121, 17)
        Label368.TabIndex = 15
        Label368.Text = "Vardas ir pavardė"
        '
        'Label369
        '
        Label369.AutoSize = True
        Label369.Location = New System.Drawing.Point(430, 647)
        Label369.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label369.Name = "Label369"
        Label369.Size = New System.Drawing.Size(83, 17)
        Label369.TabIndex = 15
        Label369.Text = "nuotolis, km"
        '
        'Label370
        '
        Label370.AutoSize = True
        Label370.Location = New System.Drawing.Point(666, 669)
        Label370.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label370.Name = "Label370"
        Label370.Size = New System.Drawing.Size(64, 17)
        Label370.TabIndex = 15
        Label370.Text = "Pareigos"
        '
        'Label371
        '
        Label371.AutoSize = True
        Label371.Location = New System.Drawing.Point(245, 761)
        Label371.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label371.Name = "Label371"
        Label371.Size = New System.Drawing.Size(75, 17)
        Label371.TabIndex = 15
        Label371.Text = "be dangos"
        '
        'Label372
        '
        Label372.AutoSize = True
        Label372.Location = New System.Drawing.Point(86, 731)
        Label372.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label372.Name = "Label372"
        Label372.Size = New System.Drawing.Size(234, 17)
        Label372.TabIndex = 15
        Label372.Text = "su danga nuo apskrities centro (K3)"
        '
        'Label373
        '
        Label373.AutoSize = True
        Label373.Location = New System.Drawing.Point(65, 701)
        Label373.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label373.Name = "Label373"
        Label373.Size = New System.Drawing.Size(255, 17)
        Label373.TabIndex = 15
        Label373.Text = "su danga nuo savivaldybes centro (K2)"
        '
        'Label374
        '
        Label374.AutoSize = True
        Label374.Location = New System.Drawing.Point(74, 671)
        Label374.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label374.Name = "Label374"
        Label374.Size = New System.Drawing.Size(247, 17)
        Label374.TabIndex = 15
        Label374.Text = "su danga nuo miestelio ar miesto (K1)"
        '
        'Label375
        '
        Label375.AutoSize = True
        Label375.Location = New System.Drawing.Point(361, 647)
        Label375.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label375.Name = "Label375"
        Label375.Size = New System.Drawing.Size(26, 17)
        Label375.TabIndex = 15
        Label375.Text = "km"
        '
        'Label376
        '
        Label376.AutoSize = True
        Label376.Location = New System.Drawing.Point(4, 183)
        Label376.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label376.Name = "Label376"
        Label376.Size = New System.Drawing.Size(192, 17)
        Label376.TabIndex = 15
        Label376.Text = "6. Bazinė žemės sklypo vertė"
        '
        'Label377
        '
        Label377.AutoSize = True
        Label377.Location = New System.Drawing.Point(377, 506)
        Label377.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label377.Name = "Label377"
        Label377.Size = New System.Drawing.Size(24, 17)
        Label377.TabIndex = 15
        Label377.Text = "Lt."
        '
        'Label378
        '
        Label378.AutoSize = True
        Label378.Location = New System.Drawing.Point(897, 446)
        Label378.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label378.Name = "Label378"
        Label378.Size = New System.Drawing.Size(24, 17)
        Label378.TabIndex = 15
        Label378.Text = "Lt."
        '
        'Label379
        '
        Label379.AutoSize = True
        Label379.Location = New System.Drawing.Point(233, 584)
        Label379.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label379.Name = "Label379"
        Label379.Size = New System.Drawing.Size(24, 17)
        Label379.TabIndex = 15
        Label379.Text = "Lt."
        '
        'Label380
        '
        Label380.AutoSize = True
        Label380.Location = New System.Drawing.Point(316, 614)
        Label380.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label380.Name = "Label380"
        Label380.Size = New System.Drawing.Size(24, 17)
        Label380.TabIndex = 15
        Label380.Text = "Lt."
        '
        'Label381
        '
        Label381.AutoSize = True
        Label381.Location = New System.Drawing.Point(528, 476)
        Label381.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label381.Name = "Label381"
        Label381.Size = New System.Drawing.Size(24, 17)
        Label381.TabIndex = 15
        Label381.Text = "Lt."
        '
        'Label382
        '
        Label382.AutoSize = True
        Label382.Location = New System.Drawing.Point(690, 446)
        Label382.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label382.Name = "Label382"
        Label382.Size = New System.Drawing.Size(146, 17)
        Label382.TabIndex = 15
        Label382.Text = "Lt, medynų tūrio vertė"
        '
        'Label383
        '
        Label383.AutoSize = True
        Label383.Location = New System.Drawing.Point(455, 446)
        Label383.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label383.Name = "Label383"
        Label383.Size = New System.Drawing.Size(174, 17)
        Label383.TabIndex = 15
        Label383.Text = "Lt, iš jo miško žemės vertė"
        '
        'Label384
        '
        Label384.AutoSize = True
        Label384.Location = New System.Drawing.Point(392, 413)
        Label384.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label384.Name = "Label384"
        Label384.Size = New System.Drawing.Size(24, 17)
        Label384.TabIndex = 15
        Label384.Text = "Lt."
        '
        'Label385
        '
        Label385.AutoSize = True
        Label385.Location = New System.Drawing.Point(656, 380)
        Label385.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label385.Name = "Label385"
        Label385.Size = New System.Drawing.Size(24, 17)
        Label385.TabIndex = 15
        Label385.Text = "Lt."
        '
        'Label386
        '
        Label386.AutoSize = True
        Label386.Location = New System.Drawing.Point(656, 350)
        Label386.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label386.Name = "Label386"
        Label386.Size = New System.Drawing.Size(24, 17)
        Label386.TabIndex = 15
        Label386.Text = "Lt."
        '
        'Label387
        '
        Label387.AutoSize = True
        Label387.Location = New System.Drawing.Point(656, 320)
        Label387.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label387.Name = "Label387"
        Label387.Size = New System.Drawing.Size(24, 17)
        Label387.TabIndex = 15
        Label387.Text = "Lt."
        '
        'Label388
        '
        Label388.AutoSize = True
        Label388.Location = New System.Drawing.Point(656, 290)
        Label388.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label388.Name = "Label388"
        Label388.Size = New System.Drawing.Size(24, 17)
        Label388.TabIndex = 15
        Label388.Text = "Lt."
        '
        'Label389
        '
        Label389.AutoSize = True
        Label389.Location = New System.Drawing.Point(656, 260)
        Label389.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label389.Name = "Label389"
        Label389.Size = New System.Drawing.Size(24, 17)
        Label389.TabIndex = 15
        Label389.Text = "Lt."
        '
        'Label390
        '
        Label390.AutoSize = True
        Label390.Location = New System.Drawing.Point(656, 230)
        Label390.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label390.Name = "Label390"
        Label390.Size = New System.Drawing.Size(24, 17)
        Label390.TabIndex = 15
        Label390.Text = "Lt."
        '
        'Label391
        '
        Label391.AutoSize = True
        Label391.Location = New System.Drawing.Point(386, 153)
        Label391.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label391.Name = "Label391"
        Label391.Size = New System.Drawing.Size(24, 17)
        Label391.TabIndex = 15
        Label391.Text = "Lt."
        '
        'Label392
        '
        Label392.AutoSize = True
        Label392.Location = New System.Drawing.Point(4, 153)
        Label392.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label392.Name = "Label392"
        Label392.Size = New System.Drawing.Size(317, 17)
        Label392.TabIndex = 15
        Label392.Text = "5. Normatyvinė 1 ha žemės ūkio naudmenų vertė"
        '
        'Label393
        '
        Label393.AutoSize = True
        Label393.Location = New System.Drawing.Point(4, 123)
        Label393.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label393.Name = "Label393"
        Label393.Size = New System.Drawing.Size(260, 17)
        Label393.TabIndex = 15
        Label393.Text = "4. Žemės ūkio naudmenų našumo balas"
        '
        'Label394
        '
        Label394.AutoSize = True
        Label394.Location = New System.Drawing.Point(4, 70)
        Label394.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label394.Name = "Label394"
        Label394.Size = New System.Drawing.Size(339, 17)
        Label394.TabIndex = 15
        Label394.Text = "3. Žemės sklypo plotas (be miško, ežerų ir tvenkinių)"
        '
        'Label395
        '
        Label395.AutoSize = True
        Label395.Location = New System.Drawing.Point(6, 40)
        Label395.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label395.Name = "Label395"
        Label395.Size = New System.Drawing.Size(166, 17)
        Label395.TabIndex = 15
        Label395.Text = "2. Žemės sklypo adresas"
        '
        'Label396
        '
        Label396.AutoSize = True
        Label396.Location = New System.Drawing.Point(4, 10)
        Label396.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label396.Name = "Label396"
        Label396.Size = New System.Drawing.Size(199, 17)
        Label396.TabIndex = 15
        Label396.Text = "1. Savininkas arba naudotojas"
        '
        'Button9
        '
        Button9.AutoSize = True
        Button9.Location = New System.Drawing.Point(726, 1109)
        Button9.Name = "Button9"
        Button9.Size = New System.Drawing.Size(127, 29)
        Button9.TabIndex = 53
        Button9.Text = "Perskaičiuoti"
        Button9.UseVisualStyleBackColor = True
        '
        'TextBox358
        '
        TextBox358.BackColor = System.Drawing.SystemColors.Window
        TextBox358.Location = New System.Drawing.Point(738, 1080)
        TextBox358.Margin = New System.Windows.Forms.Padding(4)
        TextBox358.Name = "TextBox358"
        TextBox358.Size = New System.Drawing.Size(248, 20)
        TextBox358.TabIndex = 51
        TextBox358.WordWrap = False
        '
        'TextBox359
        '
        TextBox359.BackColor = System.Drawing.SystemColors.Window
        TextBox359.Location = New System.Drawing.Point(738, 1020)
        TextBox359.Margin = New System.Windows.Forms.Padding(4)
        TextBox359.Name = "TextBox359"
        TextBox359.Size = New System.Drawing.Size(248, 20)
        TextBox359.TabIndex = 50
        TextBox359.WordWrap = False
        '
        'Label563
        '
        Label563.AutoSize = True
        Label563.Location = New System.Drawing.Point(691, 1083)
        Label563.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label563.Name = "Label563"
        Label563.Size = New System.Drawing.Size(38, 17)
        Label563.TabIndex = 47
        Label563.Text = "Data"
        '
        'Button10
        '
        Button10.AutoSize = True
        Button10.Location = New System.Drawing.Point(859, 1109)
        Button10.Name = "Button10"
        Button10.Size = New System.Drawing.Size(127, 29)
        Button10.TabIndex = 54
        Button10.Text = "Užpildyti 9 priedą"
        Button10.UseVisualStyleBackColor = True
        '
        'TextBox360
        '
        TextBox360.BackColor = System.Drawing.SystemColors.Window
        TextBox360.Location = New System.Drawing.Point(738, 1050)
        TextBox360.Margin = New System.Windows.Forms.Padding(4)
        TextBox360.Name = "TextBox360"
        TextBox360.Size = New System.Drawing.Size(248, 20)
        TextBox360.TabIndex = 52
        TextBox360.WordWrap = False
        '
        'Label564
        '
        Label564.AutoSize = True
        Label564.Location = New System.Drawing.Point(608, 1053)
        Label564.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label564.Name = "Label564"
        Label564.Size = New System.Drawing.Size(121, 17)
        Label564.TabIndex = 48
        Label564.Text = "Vardas ir pavardė"
        '
        'Label565
        '
        Label565.AutoSize = True
        Label565.Location = New System.Drawing.Point(666, 1023)
        Label565.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label565.Name = "Label565"
        Label565.Size = New System.Drawing.Size(64, 17)
        Label565.TabIndex = 49
        Label565.Text = "Pareigos"
        '
        'Label566
        '
        Label566.AutoSize = True
        Label566.Location = New System.Drawing.Point(7, 1104)
        Label566.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label566.Name = "Label566"
        Label566.Size = New System.Drawing.Size(242, 17)
        Label566.TabIndex = 45
        Label566.Text = "9. Patikslinta viso žemės sklypo vertė"
        '
        'Label567
        '
        Label567.AutoSize = True
        Label567.Location = New System.Drawing.Point(342, 1104)
        Label567.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label567.Name = "Label567"
        Label567.Size = New System.Drawing.Size(134, 17)
        Label567.TabIndex = 44
        Label567.Text = "Lt, iš jo žemės vertė"
        '
        'TextBox361
        '
        TextBox361.BackColor = System.Drawing.SystemColors.Info
        TextBox361.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox361.Location = New System.Drawing.Point(481, 1101)
        TextBox361.Margin = New System.Windows.Forms.Padding(4)
        TextBox361.Name = "TextBox361"
        TextBox361.ReadOnly = True
        TextBox361.Size = New System.Drawing.Size(75, 20)
        TextBox361.TabIndex = 46
        TextBox361.WordWrap = False
        '
        'TextBox362
        '
        TextBox362.BackColor = System.Drawing.SystemColors.Info
        TextBox362.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox362.Location = New System.Drawing.Point(262, 1101)
        TextBox362.Margin = New System.Windows.Forms.Padding(4)
        TextBox362.Name = "TextBox362"
        TextBox362.ReadOnly = True
        TextBox362.Size = New System.Drawing.Size(75, 20)
        TextBox362.TabIndex = 46
        TextBox362.WordWrap = False
        '
        'TextBox363
        '
        TextBox363.BackColor = System.Drawing.SystemColors.Window
        TextBox363.Location = New System.Drawing.Point(537, 1071)
        TextBox363.Margin = New System.Windows.Forms.Padding(4)
        TextBox363.Name = "TextBox363"
        TextBox363.Size = New System.Drawing.Size(55, 20)
        TextBox363.TabIndex = 43
        TextBox363.Text = "1.0"
        TextBox363.WordWrap = False
        '
        'Label568
        '
        Label568.AutoSize = True
        Label568.Location = New System.Drawing.Point(6, 1074)
        Label568.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label568.Name = "Label568"
        Label568.Size = New System.Drawing.Size(518, 17)
        Label568.TabIndex = 42
        Label568.Text = "8. Pataisos koeficientas teritorijos rekreaciniam-ekologiniam vertingumui nustat" &
    "yti"
        '
        'TextBox364
        '
        TextBox364.BackColor = System.Drawing.SystemColors.Info
        TextBox364.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox364.Location = New System.Drawing.Point(161, 1047)
        TextBox364.Margin = New System.Windows.Forms.Padding(4)
        TextBox364.Name = "TextBox364"
        TextBox364.ReadOnly = True
        TextBox364.Size = New System.Drawing.Size(79, 20)
        TextBox364.TabIndex = 41
        TextBox364.WordWrap = False
        '
        'TextBox365
        '
        TextBox365.BackColor = System.Drawing.SystemColors.Window
        TextBox365.Location = New System.Drawing.Point(320, 1017)
        TextBox365.Margin = New System.Windows.Forms.Padding(4)
        TextBox365.Name = "TextBox365"
        TextBox365.Size = New System.Drawing.Size(79, 20)
        TextBox365.TabIndex = 41
        TextBox365.Text = "0.0000"
        TextBox365.WordWrap = False
        '
        'Label569
        '
        Label569.AutoSize = True
        Label569.Location = New System.Drawing.Point(7, 1050)
        Label569.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label569.Name = "Label569"
        Label569.Size = New System.Drawing.Size(149, 17)
        Label569.TabIndex = 38
        Label569.Text = "7. Viso žemės sklypo ("
        '
        'Label570
        '
        Label570.AutoSize = True
        Label570.Location = New System.Drawing.Point(7, 1020)
        Label570.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label570.Name = "Label570"
        Label570.Size = New System.Drawing.Size(300, 17)
        Label570.TabIndex = 38
        Label570.Text = "6. Žemės sklype įsiterpusių ežerų ir tvenkinių ("
        '
        'Label571
        '
        Label571.AutoSize = True
        Label571.Location = New System.Drawing.Point(245, 1050)
        Label571.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label571.Name = "Label571"
        Label571.Size = New System.Drawing.Size(65, 17)
        Label571.TabIndex = 39
        Label571.Text = "ha) vertė"
        '
        'TextBox366
        '
        TextBox366.BackColor = System.Drawing.SystemColors.Window
        TextBox366.Location = New System.Drawing.Point(598, 987)
        TextBox366.Margin = New System.Windows.Forms.Padding(4)
        TextBox366.Name = "TextBox366"
        TextBox366.Size = New System.Drawing.Size(79, 20)
        TextBox366.TabIndex = 41
        TextBox366.Text = "0.0000"
        TextBox366.WordWrap = False
        '
        'Label572
        '
        Label572.AutoSize = True
        Label572.Location = New System.Drawing.Point(404, 1020)
        Label572.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label572.Name = "Label572"
        Label572.Size = New System.Drawing.Size(65, 17)
        Label572.TabIndex = 39
        Label572.Text = "ha) vertė"
        '
        'Label573
        '
        Label573.AutoSize = True
        Label573.Location = New System.Drawing.Point(561, 1104)
        Label573.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label573.Name = "Label573"
        Label573.Size = New System.Drawing.Size(24, 17)
        Label573.TabIndex = 37
        Label573.Text = "Lt."
        '
        'Label574
        '
        Label574.AutoSize = True
        Label574.Location = New System.Drawing.Point(395, 1050)
        Label574.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label574.Name = "Label574"
        Label574.Size = New System.Drawing.Size(24, 17)
        Label574.TabIndex = 37
        Label574.Text = "Lt."
        '
        'Label575
        '
        Label575.AutoSize = True
        Label575.Location = New System.Drawing.Point(7, 990)
        Label575.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label575.Name = "Label575"
        Label575.Size = New System.Drawing.Size(586, 17)
        Label575.TabIndex = 38
        Label575.Text = "5. Sklype  įsiterpusių  žemės  ūkio  naudmenų,  kurios  naudojamos  žemės ūkio  p" &
    "askirčiai ("
        '
        'Label576
        '
        Label576.AutoSize = True
        Label576.Location = New System.Drawing.Point(554, 1020)
        Label576.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label576.Name = "Label576"
        Label576.Size = New System.Drawing.Size(24, 17)
        Label576.TabIndex = 37
        Label576.Text = "Lt."
        '
        'TextBox367
        '
        TextBox367.BackColor = System.Drawing.SystemColors.Info
        TextBox367.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox367.Location = New System.Drawing.Point(315, 1047)
        TextBox367.Margin = New System.Windows.Forms.Padding(4)
        TextBox367.Name = "TextBox367"
        TextBox367.ReadOnly = True
        TextBox367.Size = New System.Drawing.Size(75, 20)
        TextBox367.TabIndex = 40
        TextBox367.Text = "0"
        TextBox367.WordWrap = False
        '
        'Label577
        '
        Label577.AutoSize = True
        Label577.Location = New System.Drawing.Point(682, 990)
        Label577.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label577.Name = "Label577"
        Label577.Size = New System.Drawing.Size(65, 17)
        Label577.TabIndex = 39
        Label577.Text = "ha) vertė"
        '
        'TextBox368
        '
        TextBox368.BackColor = System.Drawing.SystemColors.Window
        TextBox368.Location = New System.Drawing.Point(474, 1017)
        TextBox368.Margin = New System.Windows.Forms.Padding(4)
        TextBox368.Name = "TextBox368"
        TextBox368.Size = New System.Drawing.Size(75, 20)
        TextBox368.TabIndex = 40
        TextBox368.Text = "0"
        TextBox368.WordWrap = False
        '
        'Label578
        '
        Label578.AutoSize = True
        Label578.Location = New System.Drawing.Point(832, 990)
        Label578.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label578.Name = "Label578"
        Label578.Size = New System.Drawing.Size(24, 17)
        Label578.TabIndex = 37
        Label578.Text = "Lt."
        '
        'TextBox369
        '
        TextBox369.BackColor = System.Drawing.SystemColors.Window
        TextBox369.Location = New System.Drawing.Point(752, 987)
        TextBox369.Margin = New System.Windows.Forms.Padding(4)
        TextBox369.Name = "TextBox369"
        TextBox369.Size = New System.Drawing.Size(75, 20)
        TextBox369.TabIndex = 40
        TextBox369.Text = "0"
        TextBox369.WordWrap = False
        '
        'TextBox370
        '
        TextBox370.BackColor = System.Drawing.SystemColors.Window
        TextBox370.Location = New System.Drawing.Point(476, 957)
        TextBox370.Margin = New System.Windows.Forms.Padding(4)
        TextBox370.Name = "TextBox370"
        TextBox370.Size = New System.Drawing.Size(79, 20)
        TextBox370.TabIndex = 36
        TextBox370.Text = "0.0000"
        TextBox370.WordWrap = False
        '
        'Label579
        '
        Label579.AutoSize = True
        Label579.Location = New System.Drawing.Point(35, 960)
        Label579.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label579.Name = "Label579"
        Label579.Size = New System.Drawing.Size(339, 17)
        Label579.TabIndex = 33
        Label579.Text = "Gamybinių objektų taršos poveikio zonoje (koef. 0.7)"
        '
        'Label580
        '
        Label580.AutoSize = True
        Label580.Location = New System.Drawing.Point(560, 960)
        Label580.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label580.Name = "Label580"
        Label580.Size = New System.Drawing.Size(24, 17)
        Label580.TabIndex = 34
        Label580.Text = "ha"
        '
        'Label581
        '
        Label581.AutoSize = True
        Label581.Location = New System.Drawing.Point(685, 960)
        Label581.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label581.Name = "Label581"
        Label581.Size = New System.Drawing.Size(24, 17)
        Label581.TabIndex = 32
        Label581.Text = "Lt."
        '
        'TextBox371
        '
        TextBox371.BackColor = System.Drawing.SystemColors.Info
        TextBox371.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox371.Location = New System.Drawing.Point(605, 957)
        TextBox371.Margin = New System.Windows.Forms.Padding(4)
        TextBox371.Name = "TextBox371"
        TextBox371.ReadOnly = True
        TextBox371.Size = New System.Drawing.Size(75, 20)
        TextBox371.TabIndex = 35
        TextBox371.WordWrap = False
        '
        'TextBox372
        '
        TextBox372.BackColor = System.Drawing.SystemColors.Window
        TextBox372.Location = New System.Drawing.Point(476, 927)
        TextBox372.Margin = New System.Windows.Forms.Padding(4)
        TextBox372.Name = "TextBox372"
        TextBox372.Size = New System.Drawing.Size(79, 20)
        TextBox372.TabIndex = 31
        TextBox372.Text = "0.0000"
        TextBox372.WordWrap = False
        '
        'Label582
        '
        Label582.AutoSize = True
        Label582.Location = New System.Drawing.Point(35, 930)
        Label582.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label582.Name = "Label582"
        Label582.Size = New System.Drawing.Size(429, 17)
        Label582.TabIndex = 28
        Label582.Text = "Paviršinio vandens telkinių pakrančių apsaugos juostoje (koef. 0.5)"
        '
        'Label583
        '
        Label583.AutoSize = True
        Label583.Location = New System.Drawing.Point(560, 930)
        Label583.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label583.Name = "Label583"
        Label583.Size = New System.Drawing.Size(24, 17)
        Label583.TabIndex = 29
        Label583.Text = "ha"
        '
        'Label584
        '
        Label584.AutoSize = True
        Label584.Location = New System.Drawing.Point(685, 930)
        Label584.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label584.Name = "Label584"
        Label584.Size = New System.Drawing.Size(24, 17)
        Label584.TabIndex = 27
        Label584.Text = "Lt."
        '
        'TextBox373
        '
        TextBox373.BackColor = System.Drawing.SystemColors.Info
        TextBox373.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox373.Location = New System.Drawing.Point(605, 927)
        TextBox373.Margin = New System.Windows.Forms.Padding(4)
        TextBox373.Name = "TextBox373"
        TextBox373.ReadOnly = True
        TextBox373.Size = New System.Drawing.Size(75, 20)
        TextBox373.TabIndex = 30
        TextBox373.WordWrap = False
        '
        'TextBox374
        '
        TextBox374.BackColor = System.Drawing.SystemColors.Window
        TextBox374.Location = New System.Drawing.Point(476, 897)
        TextBox374.Margin = New System.Windows.Forms.Padding(4)
        TextBox374.Name = "TextBox374"
        TextBox374.Size = New System.Drawing.Size(79, 20)
        TextBox374.TabIndex = 26
        TextBox374.Text = "0.0000"
        TextBox374.WordWrap = False
        '
        'Label585
        '
        Label585.AutoSize = True
        Label585.Location = New System.Drawing.Point(560, 900)
        Label585.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label585.Name = "Label585"
        Label585.Size = New System.Drawing.Size(24, 17)
        Label585.TabIndex = 23
        Label585.Text = "ha"
        '
        'Label586
        '
        Label586.AutoSize = True
        Label586.Location = New System.Drawing.Point(35, 900)
        Label586.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label586.Name = "Label586"
        Label586.Size = New System.Drawing.Size(351, 17)
        Label586.TabIndex = 24
        Label586.Text = "Vandenviečių sanitarinės apsaugos zonose (koef. 0.5)"
        '
        'Label587
        '
        Label587.AutoSize = True
        Label587.Location = New System.Drawing.Point(685, 900)
        Label587.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label587.Name = "Label587"
        Label587.Size = New System.Drawing.Size(24, 17)
        Label587.TabIndex = 22
        Label587.Text = "Lt."
        '
        'TextBox375
        '
        TextBox375.BackColor = System.Drawing.SystemColors.Info
        TextBox375.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox375.Location = New System.Drawing.Point(605, 897)
        TextBox375.Margin = New System.Windows.Forms.Padding(4)
        TextBox375.Name = "TextBox375"
        TextBox375.ReadOnly = True
        TextBox375.Size = New System.Drawing.Size(75, 20)
        TextBox375.TabIndex = 25
        TextBox375.WordWrap = False
        '
        'Label588
        '
        Label588.AutoSize = True
        Label588.Location = New System.Drawing.Point(7, 876)
        Label588.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label588.Name = "Label588"
        Label588.Size = New System.Drawing.Size(623, 17)
        Label588.TabIndex = 21
        Label588.Text = "4. Bazinės vertės mažinimas dėl žemės naudojimo ir ūkinės veiklos apribojimų bei " &
    "aplinkos taršos:"
        '
        'Label589
        '
        Label589.AutoSize = True
        Label589.Location = New System.Drawing.Point(173, 841)
        Label589.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label589.Name = "Label589"
        Label589.Size = New System.Drawing.Size(103, 17)
        Label589.TabIndex = 19
        Label589.Text = "Bendras plotas"
        '
        'Label590
        '
        Label590.AutoSize = True
        Label590.Location = New System.Drawing.Point(3, 812)
        Label590.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label590.Name = "Label590"
        Label590.Size = New System.Drawing.Size(273, 17)
        Label590.TabIndex = 19
        Label590.Text = "Kelių, pastatų, kiemų užimta žemė, koef=1"
        '
        'TextBox376
        '
        TextBox376.BackColor = System.Drawing.SystemColors.Info
        TextBox376.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox376.Location = New System.Drawing.Point(281, 839)
        TextBox376.Margin = New System.Windows.Forms.Padding(4)
        TextBox376.Name = "TextBox376"
        TextBox376.Size = New System.Drawing.Size(75, 20)
        TextBox376.TabIndex = 20
        TextBox376.WordWrap = False
        '
        'TextBox377
        '
        TextBox377.BackColor = System.Drawing.SystemColors.Info
        TextBox377.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox377.Location = New System.Drawing.Point(473, 839)
        TextBox377.Margin = New System.Windows.Forms.Padding(4)
        TextBox377.Name = "TextBox377"
        TextBox377.ReadOnly = True
        TextBox377.Size = New System.Drawing.Size(75, 20)
        TextBox377.TabIndex = 20
        TextBox377.WordWrap = False
        '
        'TextBox378
        '
        TextBox378.BackColor = System.Drawing.SystemColors.Info
        TextBox378.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox378.Location = New System.Drawing.Point(784, 839)
        TextBox378.Margin = New System.Windows.Forms.Padding(4)
        TextBox378.Name = "TextBox378"
        TextBox378.ReadOnly = True
        TextBox378.Size = New System.Drawing.Size(91, 20)
        TextBox378.TabIndex = 20
        TextBox378.WordWrap = False
        '
        'TextBox379
        '
        TextBox379.BackColor = System.Drawing.SystemColors.Info
        TextBox379.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox379.Location = New System.Drawing.Point(902, 839)
        TextBox379.Margin = New System.Windows.Forms.Padding(4)
        TextBox379.Name = "TextBox379"
        TextBox379.ReadOnly = True
        TextBox379.Size = New System.Drawing.Size(75, 20)
        TextBox379.TabIndex = 20
        TextBox379.WordWrap = False
        '
        'TextBox380
        '
        TextBox380.BackColor = System.Drawing.SystemColors.Info
        TextBox380.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox380.Location = New System.Drawing.Point(576, 839)
        TextBox380.Margin = New System.Windows.Forms.Padding(4)
        TextBox380.Name = "TextBox380"
        TextBox380.Size = New System.Drawing.Size(75, 20)
        TextBox380.TabIndex = 20
        TextBox380.WordWrap = False
        '
        'TextBox381
        '
        TextBox381.BackColor = System.Drawing.SystemColors.Info
        TextBox381.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox381.Location = New System.Drawing.Point(374, 839)
        TextBox381.Margin = New System.Windows.Forms.Padding(4)
        TextBox381.Name = "TextBox381"
        TextBox381.Size = New System.Drawing.Size(75, 20)
        TextBox381.TabIndex = 20
        TextBox381.WordWrap = False
        '
        'TextBox382
        '
        TextBox382.BackColor = System.Drawing.SystemColors.Info
        TextBox382.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox382.Location = New System.Drawing.Point(681, 839)
        TextBox382.Margin = New System.Windows.Forms.Padding(4)
        TextBox382.Name = "TextBox382"
        TextBox382.ReadOnly = True
        TextBox382.Size = New System.Drawing.Size(75, 20)
        TextBox382.TabIndex = 20
        TextBox382.WordWrap = False
        '
        'TextBox383
        '
        TextBox383.BackColor = System.Drawing.SystemColors.Window
        TextBox383.Location = New System.Drawing.Point(281, 809)
        TextBox383.Margin = New System.Windows.Forms.Padding(4)
        TextBox383.Name = "TextBox383"
        TextBox383.Size = New System.Drawing.Size(75, 20)
        TextBox383.TabIndex = 20
        TextBox383.WordWrap = False
        '
        'TextBox384
        '
        TextBox384.BackColor = System.Drawing.SystemColors.Info
        TextBox384.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox384.Location = New System.Drawing.Point(473, 809)
        TextBox384.Margin = New System.Windows.Forms.Padding(4)
        TextBox384.Name = "TextBox384"
        TextBox384.ReadOnly = True
        TextBox384.Size = New System.Drawing.Size(75, 20)
        TextBox384.TabIndex = 20
        TextBox384.WordWrap = False
        '
        'TextBox385
        '
        TextBox385.BackColor = System.Drawing.SystemColors.Info
        TextBox385.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox385.Location = New System.Drawing.Point(902, 809)
        TextBox385.Margin = New System.Windows.Forms.Padding(4)
        TextBox385.Name = "TextBox385"
        TextBox385.ReadOnly = True
        TextBox385.Size = New System.Drawing.Size(75, 20)
        TextBox385.TabIndex = 20
        TextBox385.Text = "x"
        TextBox385.WordWrap = False
        '
        'TextBox386
        '
        TextBox386.BackColor = System.Drawing.SystemColors.Info
        TextBox386.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox386.Location = New System.Drawing.Point(374, 809)
        TextBox386.Margin = New System.Windows.Forms.Padding(4)
        TextBox386.Name = "TextBox386"
        TextBox386.Size = New System.Drawing.Size(75, 20)
        TextBox386.TabIndex = 20
        TextBox386.WordWrap = False
        '
        'TextBox387
        '
        TextBox387.BackColor = System.Drawing.SystemColors.Info
        TextBox387.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox387.Location = New System.Drawing.Point(681, 809)
        TextBox387.Margin = New System.Windows.Forms.Padding(4)
        TextBox387.Name = "TextBox387"
        TextBox387.ReadOnly = True
        TextBox387.Size = New System.Drawing.Size(75, 20)
        TextBox387.TabIndex = 20
        TextBox387.Text = "x"
        TextBox387.WordWrap = False
        '
        'TextBox388
        '
        TextBox388.BackColor = System.Drawing.SystemColors.Info
        TextBox388.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox388.Location = New System.Drawing.Point(576, 809)
        TextBox388.Margin = New System.Windows.Forms.Padding(4)
        TextBox388.Name = "TextBox388"
        TextBox388.Size = New System.Drawing.Size(75, 20)
        TextBox388.TabIndex = 20
        TextBox388.Text = "x"
        TextBox388.WordWrap = False
        '
        'TextBox389
        '
        TextBox389.BackColor = System.Drawing.SystemColors.Info
        TextBox389.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox389.Location = New System.Drawing.Point(784, 809)
        TextBox389.Margin = New System.Windows.Forms.Padding(4)
        TextBox389.Name = "TextBox389"
        TextBox389.ReadOnly = True
        TextBox389.Size = New System.Drawing.Size(91, 20)
        TextBox389.TabIndex = 20
        TextBox389.WordWrap = False
        '
        'TextBox390
        '
        TextBox390.BackColor = System.Drawing.SystemColors.Window
        TextBox390.Location = New System.Drawing.Point(281, 779)
        TextBox390.Margin = New System.Windows.Forms.Padding(4)
        TextBox390.Name = "TextBox390"
        TextBox390.Size = New System.Drawing.Size(75, 20)
        TextBox390.TabIndex = 20
        TextBox390.WordWrap = False
        '
        'TextBox391
        '
        TextBox391.BackColor = System.Drawing.SystemColors.Info
        TextBox391.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox391.Location = New System.Drawing.Point(473, 779)
        TextBox391.Margin = New System.Windows.Forms.Padding(4)
        TextBox391.Name = "TextBox391"
        TextBox391.ReadOnly = True
        TextBox391.Size = New System.Drawing.Size(75, 20)
        TextBox391.TabIndex = 20
        TextBox391.WordWrap = False
        '
        'TextBox392
        '
        TextBox392.BackColor = System.Drawing.SystemColors.Info
        TextBox392.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox392.Location = New System.Drawing.Point(374, 779)
        TextBox392.Margin = New System.Windows.Forms.Padding(4)
        TextBox392.Name = "TextBox392"
        TextBox392.Size = New System.Drawing.Size(75, 20)
        TextBox392.TabIndex = 20
        TextBox392.WordWrap = False
        '
        'TextBox393
        '
        TextBox393.BackColor = System.Drawing.SystemColors.Info
        TextBox393.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox393.Location = New System.Drawing.Point(576, 779)
        TextBox393.Margin = New System.Windows.Forms.Padding(4)
        TextBox393.Name = "TextBox393"
        TextBox393.Size = New System.Drawing.Size(75, 20)
        TextBox393.TabIndex = 20
        TextBox393.Text = "x"
        TextBox393.WordWrap = False
        '
        'TextBox394
        '
        TextBox394.BackColor = System.Drawing.SystemColors.Info
        TextBox394.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox394.Location = New System.Drawing.Point(784, 779)
        TextBox394.Margin = New System.Windows.Forms.Padding(4)
        TextBox394.Name = "TextBox394"
        TextBox394.ReadOnly = True
        TextBox394.Size = New System.Drawing.Size(91, 20)
        TextBox394.TabIndex = 20
        TextBox394.WordWrap = False
        '
        'TextBox395
        '
        TextBox395.BackColor = System.Drawing.SystemColors.Info
        TextBox395.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox395.Location = New System.Drawing.Point(681, 779)
        TextBox395.Margin = New System.Windows.Forms.Padding(4)
        TextBox395.Name = "TextBox395"
        TextBox395.ReadOnly = True
        TextBox395.Size = New System.Drawing.Size(75, 20)
        TextBox395.TabIndex = 20
        TextBox395.Text = "x"
        TextBox395.WordWrap = False
        '
        'TextBox396
        '
        TextBox396.BackColor = System.Drawing.SystemColors.Info
        TextBox396.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox396.Location = New System.Drawing.Point(902, 779)
        TextBox396.Margin = New System.Windows.Forms.Padding(4)
        TextBox396.Name = "TextBox396"
        TextBox396.ReadOnly = True
        TextBox396.Size = New System.Drawing.Size(75, 20)
        TextBox396.TabIndex = 20
        TextBox396.Text = "x"
        TextBox396.WordWrap = False
        '
        'Label591
        '
        Label591.AutoSize = True
        Label591.Location = New System.Drawing.Point(14, 782)
        Label591.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label591.Name = "Label591"
        Label591.Size = New System.Drawing.Size(262, 17)
        Label591.TabIndex = 19
        Label591.Text = "Pelkės, vandenys ir kita žemė, koef.=0.1"
        '
        'TextBox397
        '
        TextBox397.BackColor = System.Drawing.SystemColors.Window
        TextBox397.Location = New System.Drawing.Point(56, 710)
        TextBox397.Margin = New System.Windows.Forms.Padding(4)
        TextBox397.Name = "TextBox397"
        TextBox397.Size = New System.Drawing.Size(204, 20)
        TextBox397.TabIndex = 20
        TextBox397.WordWrap = False
        '
        'TextBox398
        '
        TextBox398.BackColor = System.Drawing.SystemColors.Info
        TextBox398.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox398.Location = New System.Drawing.Point(374, 749)
        TextBox398.Margin = New System.Windows.Forms.Padding(4)
        TextBox398.Name = "TextBox398"
        TextBox398.Size = New System.Drawing.Size(75, 20)
        TextBox398.TabIndex = 20
        TextBox398.WordWrap = False
        '
        'TextBox399
        '
        TextBox399.BackColor = System.Drawing.SystemColors.Window
        TextBox399.Location = New System.Drawing.Point(374, 710)
        TextBox399.Margin = New System.Windows.Forms.Padding(4)
        TextBox399.Name = "TextBox399"
        TextBox399.Size = New System.Drawing.Size(75, 20)
        TextBox399.TabIndex = 20
        TextBox399.WordWrap = False
        '
        'TextBox400
        '
        TextBox400.BackColor = System.Drawing.SystemColors.Window
        TextBox400.Location = New System.Drawing.Point(56, 680)
        TextBox400.Margin = New System.Windows.Forms.Padding(4)
        TextBox400.Name = "TextBox400"
        TextBox400.Size = New System.Drawing.Size(204, 20)
        TextBox400.TabIndex = 20
        TextBox400.WordWrap = False
        '
        'TextBox401
        '
        TextBox401.BackColor = System.Drawing.SystemColors.Window
        TextBox401.Location = New System.Drawing.Point(374, 680)
        TextBox401.Margin = New System.Windows.Forms.Padding(4)
        TextBox401.Name = "TextBox401"
        TextBox401.Size = New System.Drawing.Size(75, 20)
        TextBox401.TabIndex = 20
        TextBox401.WordWrap = False
        '
        'TextBox402
        '
        TextBox402.BackColor = System.Drawing.SystemColors.Window
        TextBox402.Location = New System.Drawing.Point(56, 650)
        TextBox402.Margin = New System.Windows.Forms.Padding(4)
        TextBox402.Name = "TextBox402"
        TextBox402.Size = New System.Drawing.Size(204, 20)
        TextBox402.TabIndex = 20
        TextBox402.WordWrap = False
        '
        'TextBox403
        '
        TextBox403.BackColor = System.Drawing.SystemColors.Window
        TextBox403.Location = New System.Drawing.Point(374, 650)
        TextBox403.Margin = New System.Windows.Forms.Padding(4)
        TextBox403.Name = "TextBox403"
        TextBox403.Size = New System.Drawing.Size(75, 20)
        TextBox403.TabIndex = 20
        TextBox403.WordWrap = False
        '
        'TextBox404
        '
        TextBox404.BackColor = System.Drawing.SystemColors.Window
        TextBox404.Location = New System.Drawing.Point(56, 620)
        TextBox404.Margin = New System.Windows.Forms.Padding(4)
        TextBox404.Name = "TextBox404"
        TextBox404.Size = New System.Drawing.Size(204, 20)
        TextBox404.TabIndex = 20
        TextBox404.WordWrap = False
        '
        'TextBox405
        '
        TextBox405.BackColor = System.Drawing.SystemColors.Window
        TextBox405.Location = New System.Drawing.Point(374, 620)
        TextBox405.Margin = New System.Windows.Forms.Padding(4)
        TextBox405.Name = "TextBox405"
        TextBox405.Size = New System.Drawing.Size(75, 20)
        TextBox405.TabIndex = 20
        TextBox405.WordWrap = False
        '
        'TextBox406
        '
        TextBox406.BackColor = System.Drawing.SystemColors.Window
        TextBox406.Location = New System.Drawing.Point(56, 590)
        TextBox406.Margin = New System.Windows.Forms.Padding(4)
        TextBox406.Name = "TextBox406"
        TextBox406.Size = New System.Drawing.Size(204, 20)
        TextBox406.TabIndex = 20
        TextBox406.WordWrap = False
        '
        'Label592
        '
        Label592.AutoSize = True
        Label592.Location = New System.Drawing.Point(147, 751)
        Label592.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label592.Name = "Label592"
        Label592.Size = New System.Drawing.Size(129, 17)
        Label592.TabIndex = 19
        Label592.Text = "Miško plotas iš viso"
        '
        'Label593
        '
        Label593.AutoSize = True
        Label593.Location = New System.Drawing.Point(23, 713)
        Label593.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label593.Name = "Label593"
        Label593.Size = New System.Drawing.Size(28, 17)
        Label593.TabIndex = 19
        Label593.Text = "20."
        '
        'TextBox407
        '
        TextBox407.BackColor = System.Drawing.SystemColors.Window
        TextBox407.Location = New System.Drawing.Point(374, 590)
        TextBox407.Margin = New System.Windows.Forms.Padding(4)
        TextBox407.Name = "TextBox407"
        TextBox407.Size = New System.Drawing.Size(75, 20)
        TextBox407.TabIndex = 20
        TextBox407.WordWrap = False
        '
        'Label594
        '
        Label594.AutoSize = True
        Label594.Location = New System.Drawing.Point(23, 683)
        Label594.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label594.Name = "Label594"
        Label594.Size = New System.Drawing.Size(28, 17)
        Label594.TabIndex = 19
        Label594.Text = "19."
        '
        'TextBox408
        '
        TextBox408.BackColor = System.Drawing.SystemColors.Window
        TextBox408.Location = New System.Drawing.Point(56, 560)
        TextBox408.Margin = New System.Windows.Forms.Padding(4)
        TextBox408.Name = "TextBox408"
        TextBox408.Size = New System.Drawing.Size(204, 20)
        TextBox408.TabIndex = 20
        TextBox408.WordWrap = False
        '
        'Label595
        '
        Label595.AutoSize = True
        Label595.Location = New System.Drawing.Point(23, 653)
        Label595.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label595.Name = "Label595"
        Label595.Size = New System.Drawing.Size(28, 17)
        Label595.TabIndex = 19
        Label595.Text = "18."
        '
        'TextBox409
        '
        TextBox409.BackColor = System.Drawing.SystemColors.Window
        TextBox409.Location = New System.Drawing.Point(374, 560)
        TextBox409.Margin = New System.Windows.Forms.Padding(4)
        TextBox409.Name = "TextBox409"
        TextBox409.Size = New System.Drawing.Size(75, 20)
        TextBox409.TabIndex = 20
        TextBox409.WordWrap = False
        '
        'Label596
        '
        Label596.AutoSize = True
        Label596.Location = New System.Drawing.Point(23, 623)
        Label596.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label596.Name = "Label596"
        Label596.Size = New System.Drawing.Size(28, 17)
        Label596.TabIndex = 19
        Label596.Text = "17."
        '
        'TextBox410
        '
        TextBox410.BackColor = System.Drawing.SystemColors.Window
        TextBox410.Location = New System.Drawing.Point(56, 530)
        TextBox410.Margin = New System.Windows.Forms.Padding(4)
        TextBox410.Name = "TextBox410"
        TextBox410.Size = New System.Drawing.Size(204, 20)
        TextBox410.TabIndex = 20
        TextBox410.WordWrap = False
        '
        'TextBox411
        '
        TextBox411.BackColor = System.Drawing.SystemColors.Info
        TextBox411.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox411.Location = New System.Drawing.Point(902, 749)
        TextBox411.Margin = New System.Windows.Forms.Padding(4)
        TextBox411.Name = "TextBox411"
        TextBox411.ReadOnly = True
        TextBox411.Size = New System.Drawing.Size(75, 20)
        TextBox411.TabIndex = 20
        TextBox411.WordWrap = False
        '
        'TextBox412
        '
        TextBox412.BackColor = System.Drawing.SystemColors.Info
        TextBox412.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox412.Location = New System.Drawing.Point(902, 710)
        TextBox412.Margin = New System.Windows.Forms.Padding(4)
        TextBox412.Name = "TextBox412"
        TextBox412.ReadOnly = True
        TextBox412.Size = New System.Drawing.Size(75, 20)
        TextBox412.TabIndex = 20
        TextBox412.WordWrap = False
        '
        'Label597
        '
        Label597.AutoSize = True
        Label597.Location = New System.Drawing.Point(23, 593)
        Label597.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label597.Name = "Label597"
        Label597.Size = New System.Drawing.Size(28, 17)
        Label597.TabIndex = 19
        Label597.Text = "16."
        '
        'TextBox413
        '
        TextBox413.BackColor = System.Drawing.SystemColors.Info
        TextBox413.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox413.Location = New System.Drawing.Point(902, 680)
        TextBox413.Margin = New System.Windows.Forms.Padding(4)
        TextBox413.Name = "TextBox413"
        TextBox413.ReadOnly = True
        TextBox413.Size = New System.Drawing.Size(75, 20)
        TextBox413.TabIndex = 20
        TextBox413.WordWrap = False
        '
        'TextBox414
        '
        TextBox414.BackColor = System.Drawing.SystemColors.Window
        TextBox414.Location = New System.Drawing.Point(374, 530)
        TextBox414.Margin = New System.Windows.Forms.Padding(4)
        TextBox414.Name = "TextBox414"
        TextBox414.Size = New System.Drawing.Size(75, 20)
        TextBox414.TabIndex = 20
        TextBox414.WordWrap = False
        '
        'TextBox415
        '
        TextBox415.BackColor = System.Drawing.SystemColors.Info
        TextBox415.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox415.Location = New System.Drawing.Point(902, 650)
        TextBox415.Margin = New System.Windows.Forms.Padding(4)
        TextBox415.Name = "TextBox415"
        TextBox415.ReadOnly = True
        TextBox415.Size = New System.Drawing.Size(75, 20)
        TextBox415.TabIndex = 20
        TextBox415.WordWrap = False
        '
        'Label598
        '
        Label598.AutoSize = True
        Label598.Location = New System.Drawing.Point(23, 563)
        Label598.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label598.Name = "Label598"
        Label598.Size = New System.Drawing.Size(28, 17)
        Label598.TabIndex = 19
        Label598.Text = "15."
        '
        'TextBox416
        '
        TextBox416.BackColor = System.Drawing.SystemColors.Info
        TextBox416.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox416.Location = New System.Drawing.Point(902, 620)
        TextBox416.Margin = New System.Windows.Forms.Padding(4)
        TextBox416.Name = "TextBox416"
        TextBox416.ReadOnly = True
        TextBox416.Size = New System.Drawing.Size(75, 20)
        TextBox416.TabIndex = 20
        TextBox416.WordWrap = False
        '
        'TextBox417
        '
        TextBox417.BackColor = System.Drawing.SystemColors.Window
        TextBox417.Location = New System.Drawing.Point(56, 500)
        TextBox417.Margin = New System.Windows.Forms.Padding(4)
        TextBox417.Name = "TextBox417"
        TextBox417.Size = New System.Drawing.Size(204, 20)
        TextBox417.TabIndex = 20
        TextBox417.WordWrap = False
        '
        'TextBox418
        '
        TextBox418.BackColor = System.Drawing.SystemColors.Info
        TextBox418.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox418.Location = New System.Drawing.Point(681, 749)
        TextBox418.Margin = New System.Windows.Forms.Padding(4)
        TextBox418.Name = "TextBox418"
        TextBox418.ReadOnly = True
        TextBox418.Size = New System.Drawing.Size(75, 20)
        TextBox418.TabIndex = 20
        TextBox418.WordWrap = False
        '
        'TextBox419
        '
        TextBox419.BackColor = System.Drawing.SystemColors.Info
        TextBox419.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox419.Location = New System.Drawing.Point(681, 710)
        TextBox419.Margin = New System.Windows.Forms.Padding(4)
        TextBox419.Name = "TextBox419"
        TextBox419.ReadOnly = True
        TextBox419.Size = New System.Drawing.Size(75, 20)
        TextBox419.TabIndex = 20
        TextBox419.WordWrap = False
        '
        'TextBox420
        '
        TextBox420.BackColor = System.Drawing.SystemColors.Info
        TextBox420.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox420.Location = New System.Drawing.Point(902, 590)
        TextBox420.Margin = New System.Windows.Forms.Padding(4)
        TextBox420.Name = "TextBox420"
        TextBox420.ReadOnly = True
        TextBox420.Size = New System.Drawing.Size(75, 20)
        TextBox420.TabIndex = 20
        TextBox420.WordWrap = False
        '
        'TextBox421
        '
        TextBox421.BackColor = System.Drawing.SystemColors.Info
        TextBox421.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox421.Location = New System.Drawing.Point(681, 680)
        TextBox421.Margin = New System.Windows.Forms.Padding(4)
        TextBox421.Name = "TextBox421"
        TextBox421.ReadOnly = True
        TextBox421.Size = New System.Drawing.Size(75, 20)
        TextBox421.TabIndex = 20
        TextBox421.WordWrap = False
        '
        'Label599
        '
        Label599.AutoSize = True
        Label599.Location = New System.Drawing.Point(23, 533)
        Label599.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label599.Name = "Label599"
        Label599.Size = New System.Drawing.Size(28, 17)
        Label599.TabIndex = 19
        Label599.Text = "14."
        '
        'TextBox422
        '
        TextBox422.BackColor = System.Drawing.SystemColors.Info
        TextBox422.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox422.Location = New System.Drawing.Point(681, 650)
        TextBox422.Margin = New System.Windows.Forms.Padding(4)
        TextBox422.Name = "TextBox422"
        TextBox422.ReadOnly = True
        TextBox422.Size = New System.Drawing.Size(75, 20)
        TextBox422.TabIndex = 20
        TextBox422.WordWrap = False
        '
        'TextBox423
        '
        TextBox423.BackColor = System.Drawing.SystemColors.Info
        TextBox423.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox423.Location = New System.Drawing.Point(902, 560)
        TextBox423.Margin = New System.Windows.Forms.Padding(4)
        TextBox423.Name = "TextBox423"
        TextBox423.ReadOnly = True
        TextBox423.Size = New System.Drawing.Size(75, 20)
        TextBox423.TabIndex = 20
        TextBox423.WordWrap = False
        '
        'TextBox424
        '
        TextBox424.BackColor = System.Drawing.SystemColors.Info
        TextBox424.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox424.Location = New System.Drawing.Point(681, 620)
        TextBox424.Margin = New System.Windows.Forms.Padding(4)
        TextBox424.Name = "TextBox424"
        TextBox424.ReadOnly = True
        TextBox424.Size = New System.Drawing.Size(75, 20)
        TextBox424.TabIndex = 20
        TextBox424.WordWrap = False
        '
        'TextBox425
        '
        TextBox425.BackColor = System.Drawing.SystemColors.Window
        TextBox425.Location = New System.Drawing.Point(374, 500)
        TextBox425.Margin = New System.Windows.Forms.Padding(4)
        TextBox425.Name = "TextBox425"
        TextBox425.Size = New System.Drawing.Size(75, 20)
        TextBox425.TabIndex = 20
        TextBox425.WordWrap = False
        '
        'TextBox426
        '
        TextBox426.BackColor = System.Drawing.SystemColors.Info
        TextBox426.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox426.Location = New System.Drawing.Point(784, 749)
        TextBox426.Margin = New System.Windows.Forms.Padding(4)
        TextBox426.Name = "TextBox426"
        TextBox426.ReadOnly = True
        TextBox426.Size = New System.Drawing.Size(91, 20)
        TextBox426.TabIndex = 20
        TextBox426.WordWrap = False
        '
        'TextBox427
        '
        TextBox427.BackColor = System.Drawing.SystemColors.Info
        TextBox427.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox427.Location = New System.Drawing.Point(784, 710)
        TextBox427.Margin = New System.Windows.Forms.Padding(4)
        TextBox427.Name = "TextBox427"
        TextBox427.ReadOnly = True

    End Sub

End Class

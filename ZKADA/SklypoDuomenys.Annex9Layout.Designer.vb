Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'Label213
        '
        Label213.AutoSize = True
        Label213.Location = New System.Drawing.Point(16, 582)
        Label213.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label213.Name = "Label213"
        Label213.Size = New System.Drawing.Size(227, 13)
        Label213.TabIndex = 15
        Label213.Text = "su danga nuo miestelio arba miesto centro (K1)"
        '
        'Label210
        '
        Label210.AutoSize = True
        Label210.Location = New System.Drawing.Point(276, 560)
        Label210.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label210.Name = "Label210"
        Label210.Size = New System.Drawing.Size(21, 13)
        Label210.TabIndex = 15
        Label210.Text = "km"
        '
        'Label163
        '
        Label163.AutoSize = True
        Label163.Location = New System.Drawing.Point(3, 156)
        Label163.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label163.Name = "Label163"
        Label163.Size = New System.Drawing.Size(144, 13)
        Label163.TabIndex = 15
        Label163.Text = "6. Bazinė žemės sklypo vertė"
        '
        'Label198
        '
        Label198.AutoSize = True
        Label198.Location = New System.Drawing.Point(313, 448)
        Label198.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label198.Name = "Label198"
        Label198.Size = New System.Drawing.Size(16, 13)
        Label198.TabIndex = 15
        Label198.Text = "€."
        '
        'Label409
        '
        Label409.AutoSize = True
        Label409.Location = New System.Drawing.Point(576, 377)
        Label409.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label409.Name = "Label409"
        Label409.Size = New System.Drawing.Size(16, 13)
        Label409.TabIndex = 15
        Label409.Text = "€,"
        '
        'Label194
        '
        Label194.AutoSize = True
        Label194.Location = New System.Drawing.Point(200, 401)
        Label194.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label194.Name = "Label194"
        Label194.Size = New System.Drawing.Size(16, 13)
        Label194.TabIndex = 15
        Label194.Text = "€."
        '
        'Label205
        '
        Label205.AutoSize = True
        Label205.Location = New System.Drawing.Point(260, 511)
        Label205.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label205.Name = "Label205"
        Label205.Size = New System.Drawing.Size(16, 13)
        Label205.TabIndex = 15
        Label205.Text = "€."
        '
        'Label209
        '
        Label209.AutoSize = True
        Label209.Location = New System.Drawing.Point(264, 535)
        Label209.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label209.Name = "Label209"
        Label209.Size = New System.Drawing.Size(16, 13)
        Label209.TabIndex = 15
        Label209.Text = "€."
        '
        'Label195
        '
        Label195.AutoSize = True
        Label195.Location = New System.Drawing.Point(428, 423)
        Label195.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label195.Name = "Label195"
        Label195.Size = New System.Drawing.Size(16, 13)
        Label195.TabIndex = 15
        Label195.Text = "€."
        '
        'Label193
        '
        Label193.AutoSize = True
        Label193.Location = New System.Drawing.Point(29, 401)
        Label193.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label193.Name = "Label193"
        Label193.Size = New System.Drawing.Size(94, 13)
        Label193.TabIndex = 15
        Label193.Text = "medynų tūrio vertė"
        '
        'Label190
        '
        Label190.AutoSize = True
        Label190.Location = New System.Drawing.Point(374, 377)
        Label190.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label190.Name = "Label190"
        Label190.Size = New System.Drawing.Size(127, 13)
        Label190.TabIndex = 15
        Label190.Text = "€, iš jo miško žemės vertė"
        '
        'Label189
        '
        Label189.AutoSize = True
        Label189.Location = New System.Drawing.Point(322, 349)
        Label189.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label189.Name = "Label189"
        Label189.Size = New System.Drawing.Size(16, 13)
        Label189.TabIndex = 15
        Label189.Text = "€."
        '
        'Label187
        '
        Label187.AutoSize = True
        Label187.Location = New System.Drawing.Point(518, 323)
        Label187.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label187.Name = "Label187"
        Label187.Size = New System.Drawing.Size(16, 13)
        Label187.TabIndex = 15
        Label187.Text = "€."
        '
        'Label186
        '
        Label186.AutoSize = True
        Label186.Location = New System.Drawing.Point(518, 298)
        Label186.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label186.Name = "Label186"
        Label186.Size = New System.Drawing.Size(16, 13)
        Label186.TabIndex = 15
        Label186.Text = "€."
        '
        'Label185
        '
        Label185.AutoSize = True
        Label185.Location = New System.Drawing.Point(518, 274)
        Label185.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label185.Name = "Label185"
        Label185.Size = New System.Drawing.Size(16, 13)
        Label185.TabIndex = 15
        Label185.Text = "€."
        '
        'Label184
        '
        Label184.AutoSize = True
        Label184.Location = New System.Drawing.Point(518, 249)
        Label184.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label184.Name = "Label184"
        Label184.Size = New System.Drawing.Size(16, 13)
        Label184.TabIndex = 15
        Label184.Text = "€."
        '
        'Label183
        '
        Label183.AutoSize = True
        Label183.Location = New System.Drawing.Point(518, 225)
        Label183.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label183.Name = "Label183"
        Label183.Size = New System.Drawing.Size(16, 13)
        Label183.TabIndex = 15
        Label183.Text = "€."
        '
        'Label182
        '
        Label182.AutoSize = True
        Label182.Location = New System.Drawing.Point(518, 201)
        Label182.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label182.Name = "Label182"
        Label182.Size = New System.Drawing.Size(16, 13)
        Label182.TabIndex = 15
        Label182.Text = "€."
        '
        'Label161
        '
        Label161.AutoSize = True
        Label161.Location = New System.Drawing.Point(316, 132)
        Label161.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label161.Name = "Label161"
        Label161.Size = New System.Drawing.Size(16, 13)
        Label161.TabIndex = 15
        Label161.Text = "€."
        '
        'Label160
        '
        Label160.AutoSize = True
        Label160.Location = New System.Drawing.Point(3, 132)
        Label160.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label160.Name = "Label160"
        Label160.Size = New System.Drawing.Size(238, 13)
        Label160.TabIndex = 15
        Label160.Text = "5. Normatyvinė 1 ha žemės ūkio naudmenų vertė"
        '
        'Label159
        '
        Label159.AutoSize = True
        Label159.Location = New System.Drawing.Point(3, 107)
        Label159.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label159.Name = "Label159"
        Label159.Size = New System.Drawing.Size(195, 13)
        Label159.TabIndex = 15
        Label159.Text = "4. Žemės ūkio naudmenų našumo balas"
        '
        'Label153
        '
        Label153.AutoSize = True
        Label153.Location = New System.Drawing.Point(3, 57)
        Label153.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label153.Name = "Label153"
        Label153.Size = New System.Drawing.Size(252, 13)
        Label153.TabIndex = 15
        Label153.Text = "3. Žemės sklypo plotas (be miško, ežerų ir tvenkinių)"
        '
        'Label152
        '
        Label152.AutoSize = True
        Label152.Location = New System.Drawing.Point(4, 32)
        Label152.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label152.Name = "Label152"
        Label152.Size = New System.Drawing.Size(124, 13)
        Label152.TabIndex = 15
        Label152.Text = "2. Žemės sklypo adresas"
        '
        'Label151
        '
        Label151.AutoSize = True
        Label151.Location = New System.Drawing.Point(3, 8)
        Label151.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Label151.Name = "Label151"
        Label151.Size = New System.Drawing.Size(150, 13)
        Label151.TabIndex = 15
        Label151.Text = "1. Savininkas arba naudotojas"
        '
        'TabPage13
        '
        TabPage13.AutoScroll = True
        TabPage13.AutoScrollMargin = New System.Drawing.Size(0, 10)
        TabPage13.BackColor = System.Drawing.SystemColors.Control
        TabPage13.Controls.Add(Me.NV9_KD)
        TabPage13.Controls.Add(Me.NV9in6)
        TabPage13.Controls.Add(Me.NV9TikMiskas)
        TabPage13.Controls.Add(Me.MMDATA)
        TabPage13.Controls.Add(Me.NVM208)
        TabPage13.Controls.Add(Me.NVM207)
        TabPage13.Controls.Add(Me.NVM206)
        TabPage13.Controls.Add(Me.NVM209)
        TabPage13.Controls.Add(Me.NVM205)
        TabPage13.Controls.Add(Me.NVM204)
        TabPage13.Controls.Add(Me.NVM203)
        TabPage13.Controls.Add(Me.NVM201)
        TabPage13.Controls.Add(Me.NVM199)
        TabPage13.Controls.Add(Me.NVM197)
        TabPage13.Controls.Add(Me.NVM202)
        TabPage13.Controls.Add(Me.NVM200)
        TabPage13.Controls.Add(Me.NVM198)
        TabPage13.Controls.Add(Me.NVM195)
        TabPage13.Controls.Add(Me.NVM196)
        TabPage13.Controls.Add(Me.NVM193)
        TabPage13.Controls.Add(Me.NVM194)
        TabPage13.Controls.Add(Me.NVM191)
        TabPage13.Controls.Add(Me.NVM192)
        TabPage13.Controls.Add(Me.NVM184)
        TabPage13.Controls.Add(Me.NVM186)
        TabPage13.Controls.Add(Me.NVM189)
        TabPage13.Controls.Add(Me.NVM190)
        TabPage13.Controls.Add(Me.NVM187)
        TabPage13.Controls.Add(Me.NVM185)
        TabPage13.Controls.Add(Me.NVM188)
        TabPage13.Controls.Add(Me.NVM177)
        TabPage13.Controls.Add(Me.NVM179)
        TabPage13.Controls.Add(Me.NVM183)
        TabPage13.Controls.Add(Me.NVM178)
        TabPage13.Controls.Add(Me.NVM181)
        TabPage13.Controls.Add(Me.NVM180)
        TabPage13.Controls.Add(Me.NVM182)
        TabPage13.Controls.Add(Me.NVM170)
        TabPage13.Controls.Add(Me.NVM172)
        TabPage13.Controls.Add(Me.NVM171)
        TabPage13.Controls.Add(Me.NVM173)
        TabPage13.Controls.Add(Me.NVM175)
        TabPage13.Controls.Add(Me.NVM174)
        TabPage13.Controls.Add(Me.NVM176)
        TabPage13.Controls.Add(Me.NVM164)
        TabPage13.Controls.Add(Me.NVM169)
        TabPage13.Controls.Add(Me.NVM167)
        TabPage13.Controls.Add(Me.NVM168)
        TabPage13.Controls.Add(Me.NVM166)
        TabPage13.Controls.Add(Me.NVM165)
        TabPage13.Controls.Add(Me.MskEkspSkirt)
        TabPage13.Controls.Add(Me.NVM163)
        TabPage13.Controls.Add(Me.NVM2)
        TabPage13.Controls.Add(Me.NVM1)
        TabPage13.Controls.Add(Me.Label416)
        TabPage13.Controls.Add(Me.Label417)
        TabPage13.Controls.Add(Me.Label418)
        TabPage13.Controls.Add(Me.Label413)
        TabPage13.Controls.Add(Me.Label496)
        TabPage13.Controls.Add(Me.Label414)
        TabPage13.Controls.Add(Me.Label412)
        TabPage13.Controls.Add(Me.Label411)
        TabPage13.Controls.Add(Me.Label408)
        TabPage13.Controls.Add(Me.Label410)
        TabPage13.Controls.Add(Me.Label495)
        TabPage13.Controls.Add(Me.Label407)
        TabPage13.Controls.Add(Me.Label415)
        TabPage13.Controls.Add(Me.Label403)
        TabPage13.Controls.Add(Me.Label406)
        TabPage13.Controls.Add(Me.Label404)
        TabPage13.Controls.Add(Me.Label405)
        TabPage13.Controls.Add(Me.Label400)
        TabPage13.Controls.Add(Me.Label401)
        TabPage13.Controls.Add(Me.Label402)
        TabPage13.Controls.Add(Me.Label328)
        TabPage13.Controls.Add(Me.Label262)
        TabPage13.Controls.Add(Me.Label261)
        TabPage13.Controls.Add(Me.Label260)
        TabPage13.Controls.Add(Me.Label259)
        TabPage13.Controls.Add(Me.Label223)
        TabPage13.Controls.Add(Me.Label206)
        TabPage13.Controls.Add(Me.Label221)
        TabPage13.Controls.Add(Me.Label220)
        TabPage13.Location = New System.Drawing.Point(4, 22)
        TabPage13.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        TabPage13.Name = "TabPage13"
        TabPage13.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        TabPage13.Size = New System.Drawing.Size(865, 396)
        TabPage13.TabIndex = 1
        TabPage13.Text = "9 priedas"
        '
        'NV9_KD
        '
        Me.NV9_KD.AutoSize = True
        Me.NV9_KD.Location = New System.Drawing.Point(664, 697)
        Me.NV9_KD.Name = "NV9_KD"
        Me.NV9_KD.Size = New System.Drawing.Size(230, 30)
        Me.NV9_KD.TabIndex = 54
        Me.NV9_KD.Text = "Užpildyt vertes 'Pagr. duom. 2'"
        Me.NV9_KD.UseVisualStyleBackColor = True
        '
        'NV9in6
        '
        Me.NV9in6.AutoSize = True
        Me.NV9in6.Location = New System.Drawing.Point(685, 532)
        Me.NV9in6.Name = "NV9in6"
        Me.NV9in6.Size = New System.Drawing.Size(212, 30)
        Me.NV9in6.TabIndex = 54
        Me.NV9in6.Text = "<-- plotas ir vertė iš 6 priedo"
        Me.NV9in6.UseVisualStyleBackColor = True
        '
        'NVM208
        '
        Me.NVM208.BackColor = System.Drawing.SystemColors.Window
        Me.NVM208.Location = New System.Drawing.Point(132, 707)
        Me.NVM208.Name = "NVM208"
        Me.NVM208.Size = New System.Drawing.Size(186, 20)
        Me.NVM208.TabIndex = 51
        Me.NVM208.WordWrap = False
        '
        'NVM207
        '
        Me.NVM207.BackColor = System.Drawing.SystemColors.Window
        Me.NVM207.Location = New System.Drawing.Point(132, 683)
        Me.NVM207.Name = "NVM207"
        Me.NVM207.Size = New System.Drawing.Size(187, 20)
        Me.NVM207.TabIndex = 52
        Me.NVM207.WordWrap = False
        '
        'NVM206
        '
        Me.NVM206.BackColor = System.Drawing.SystemColors.Window
        Me.NVM206.Location = New System.Drawing.Point(132, 659)
        Me.NVM206.Name = "NVM206"
        Me.NVM206.Size = New System.Drawing.Size(187, 20)
        Me.NVM206.TabIndex = 50
        Me.NVM206.WordWrap = False
        '
        'NVM209
        '
        Me.NVM209.BackColor = System.Drawing.SystemColors.Info
        Me.NVM209.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM209.Location = New System.Drawing.Point(430, 585)
        Me.NVM209.Name = "NVM209"
        Me.NVM209.ReadOnly = True
        Me.NVM209.Size = New System.Drawing.Size(57, 20)
        Me.NVM209.TabIndex = 46
        Me.NVM209.WordWrap = False
        '
        'NVM205
        '
        Me.NVM205.BackColor = System.Drawing.SystemColors.Info
        Me.NVM205.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM205.Location = New System.Drawing.Point(383, 634)
        Me.NVM205.Name = "NVM205"
        Me.NVM205.ReadOnly = True
        Me.NVM205.Size = New System.Drawing.Size(57, 20)
        Me.NVM205.TabIndex = 46
        Me.NVM205.WordWrap = False
        '
        'NVM204
        '
        Me.NVM204.BackColor = System.Drawing.SystemColors.Info
        Me.NVM204.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM204.Location = New System.Drawing.Point(206, 634)
        Me.NVM204.Name = "NVM204"
        Me.NVM204.ReadOnly = True
        Me.NVM204.Size = New System.Drawing.Size(57, 20)
        Me.NVM204.TabIndex = 46
        Me.NVM204.WordWrap = False
        '
        'NVM203
        '
        Me.NVM203.BackColor = System.Drawing.SystemColors.Window
        Me.NVM203.Location = New System.Drawing.Point(419, 610)
        Me.NVM203.Name = "NVM203"
        Me.NVM203.Size = New System.Drawing.Size(42, 20)
        Me.NVM203.TabIndex = 43
        Me.NVM203.WordWrap = False
        '
        'NVM201
        '
        Me.NVM201.BackColor = System.Drawing.SystemColors.Info
        Me.NVM201.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM201.Location = New System.Drawing.Point(132, 586)
        Me.NVM201.Name = "NVM201"
        Me.NVM201.ReadOnly = True
        Me.NVM201.Size = New System.Drawing.Size(60, 20)
        Me.NVM201.TabIndex = 41
        Me.NVM201.WordWrap = False
        '
        'NVM199
        '
        Me.NVM199.BackColor = System.Drawing.SystemColors.Window
        Me.NVM199.Location = New System.Drawing.Point(251, 559)
        Me.NVM199.Name = "NVM199"
        Me.NVM199.Size = New System.Drawing.Size(60, 20)
        Me.NVM199.TabIndex = 41
        Me.NVM199.WordWrap = False
        '
        'NVM197
        '
        Me.NVM197.BackColor = System.Drawing.SystemColors.Window
        Me.NVM197.Location = New System.Drawing.Point(468, 535)
        Me.NVM197.Name = "NVM197"
        Me.NVM197.Size = New System.Drawing.Size(60, 20)
        Me.NVM197.TabIndex = 41
        Me.NVM197.WordWrap = False
        '
        'NVM202
        '
        Me.NVM202.BackColor = System.Drawing.SystemColors.Info
        Me.NVM202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM202.Location = New System.Drawing.Point(254, 586)
        Me.NVM202.Name = "NVM202"
        Me.NVM202.ReadOnly = True
        Me.NVM202.Size = New System.Drawing.Size(57, 20)
        Me.NVM202.TabIndex = 40
        Me.NVM202.WordWrap = False
        '
        'NVM200
        '
        Me.NVM200.BackColor = System.Drawing.SystemColors.Window
        Me.NVM200.Location = New System.Drawing.Point(372, 559)
        Me.NVM200.Name = "NVM200"
        Me.NVM200.Size = New System.Drawing.Size(57, 20)
        Me.NVM200.TabIndex = 40
        Me.NVM200.WordWrap = False
        '
        'NVM198
        '
        Me.NVM198.BackColor = System.Drawing.SystemColors.Window
        Me.NVM198.Location = New System.Drawing.Point(589, 535)
        Me.NVM198.Name = "NVM198"
        Me.NVM198.Size = New System.Drawing.Size(57, 20)
        Me.NVM198.TabIndex = 40
        Me.NVM198.WordWrap = False
        '
        'NVM195
        '
        Me.NVM195.BackColor = System.Drawing.SystemColors.Window
        Me.NVM195.Location = New System.Drawing.Point(367, 505)
        Me.NVM195.Name = "NVM195"
        Me.NVM195.Size = New System.Drawing.Size(60, 20)
        Me.NVM195.TabIndex = 36
        Me.NVM195.WordWrap = False
        '
        'NVM196
        '
        Me.NVM196.BackColor = System.Drawing.SystemColors.Info
        Me.NVM196.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM196.Location = New System.Drawing.Point(464, 505)
        Me.NVM196.Name = "NVM196"
        Me.NVM196.ReadOnly = True
        Me.NVM196.Size = New System.Drawing.Size(57, 20)
        Me.NVM196.TabIndex = 35
        Me.NVM196.WordWrap = False
        '
        'NVM193
        '
        Me.NVM193.BackColor = System.Drawing.SystemColors.Window
        Me.NVM193.Enabled = False
        Me.NVM193.Location = New System.Drawing.Point(626, 506)
        Me.NVM193.Name = "NVM193"
        Me.NVM193.Size = New System.Drawing.Size(60, 20)
        Me.NVM193.TabIndex = 31
        Me.NVM193.Visible = False
        Me.NVM193.WordWrap = False
        '
        'NVM194
        '
        Me.NVM194.BackColor = System.Drawing.SystemColors.Info
        Me.NVM194.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM194.Enabled = False
        Me.NVM194.Location = New System.Drawing.Point(723, 506)
        Me.NVM194.Name = "NVM194"
        Me.NVM194.ReadOnly = True
        Me.NVM194.Size = New System.Drawing.Size(57, 20)
        Me.NVM194.TabIndex = 30
        Me.NVM194.Visible = False
        Me.NVM194.WordWrap = False
        '
        'NVM191
        '
        Me.NVM191.BackColor = System.Drawing.SystemColors.Window
        Me.NVM191.Enabled = False
        Me.NVM191.Location = New System.Drawing.Point(626, 481)
        Me.NVM191.Name = "NVM191"
        Me.NVM191.Size = New System.Drawing.Size(60, 20)
        Me.NVM191.TabIndex = 26
        Me.NVM191.Visible = False
        Me.NVM191.WordWrap = False
        '
        'NVM192
        '
        Me.NVM192.BackColor = System.Drawing.SystemColors.Info
        Me.NVM192.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM192.Enabled = False
        Me.NVM192.Location = New System.Drawing.Point(723, 481)
        Me.NVM192.Name = "NVM192"
        Me.NVM192.ReadOnly = True
        Me.NVM192.Size = New System.Drawing.Size(57, 20)
        Me.NVM192.TabIndex = 25
        Me.NVM192.Visible = False
        Me.NVM192.WordWrap = False
        '
        'NVM184
        '
        Me.NVM184.BackColor = System.Drawing.SystemColors.Info
        Me.NVM184.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM184.Location = New System.Drawing.Point(215, 453)
        Me.NVM184.Name = "NVM184"
        Me.NVM184.Size = New System.Drawing.Size(57, 20)
        Me.NVM184.TabIndex = 20
        Me.NVM184.WordWrap = False
        '
        'NVM186
        '
        Me.NVM186.BackColor = System.Drawing.SystemColors.Info
        Me.NVM186.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM186.Location = New System.Drawing.Point(379, 453)
        Me.NVM186.Name = "NVM186"
        Me.NVM186.ReadOnly = True
        Me.NVM186.Size = New System.Drawing.Size(70, 20)
        Me.NVM186.TabIndex = 20
        Me.NVM186.WordWrap = False
        '
        'NVM189
        '
        Me.NVM189.BackColor = System.Drawing.SystemColors.Info
        Me.NVM189.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM189.Location = New System.Drawing.Point(659, 453)
        Me.NVM189.Name = "NVM189"
        Me.NVM189.ReadOnly = True
        Me.NVM189.Size = New System.Drawing.Size(70, 20)
        Me.NVM189.TabIndex = 20
        Me.NVM189.WordWrap = False
        '
        'NVM190
        '
        Me.NVM190.BackColor = System.Drawing.SystemColors.Info
        Me.NVM190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM190.Location = New System.Drawing.Point(748, 453)
        Me.NVM190.Name = "NVM190"
        Me.NVM190.ReadOnly = True
        Me.NVM190.Size = New System.Drawing.Size(70, 20)
        Me.NVM190.TabIndex = 20
        Me.NVM190.WordWrap = False
        '
        'NVM187
        '
        Me.NVM187.BackColor = System.Drawing.SystemColors.Info
        Me.NVM187.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM187.Location = New System.Drawing.Point(473, 453)
        Me.NVM187.Name = "NVM187"
        Me.NVM187.Size = New System.Drawing.Size(70, 20)
        Me.NVM187.TabIndex = 20
        Me.NVM187.WordWrap = False
        '
        'NVM185
        '
        Me.NVM185.BackColor = System.Drawing.SystemColors.Info
        Me.NVM185.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM185.Location = New System.Drawing.Point(288, 453)
        Me.NVM185.Name = "NVM185"
        Me.NVM185.Size = New System.Drawing.Size(70, 20)
        Me.NVM185.TabIndex = 20
        Me.NVM185.WordWrap = False
        '
        'NVM188
        '
        Me.NVM188.BackColor = System.Drawing.SystemColors.Info
        Me.NVM188.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM188.Location = New System.Drawing.Point(569, 453)
        Me.NVM188.Name = "NVM188"
        Me.NVM188.ReadOnly = True
        Me.NVM188.Size = New System.Drawing.Size(70, 20)
        Me.NVM188.TabIndex = 20
        Me.NVM188.WordWrap = False
        '
        'NVM177
        '
        Me.NVM177.BackColor = System.Drawing.SystemColors.Window
        Me.NVM177.Location = New System.Drawing.Point(215, 429)
        Me.NVM177.Name = "NVM177"
        Me.NVM177.Size = New System.Drawing.Size(57, 20)
        Me.NVM177.TabIndex = 20
        Me.NVM177.WordWrap = False
        '
        'NVM179
        '
        Me.NVM179.BackColor = System.Drawing.SystemColors.Info
        Me.NVM179.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM179.Location = New System.Drawing.Point(379, 429)
        Me.NVM179.Name = "NVM179"
        Me.NVM179.ReadOnly = True
        Me.NVM179.Size = New System.Drawing.Size(70, 20)
        Me.NVM179.TabIndex = 20
        Me.NVM179.WordWrap = False
        '
        'NVM183
        '
        Me.NVM183.BackColor = System.Drawing.SystemColors.Info
        Me.NVM183.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM183.Location = New System.Drawing.Point(748, 429)
        Me.NVM183.Name = "NVM183"
        Me.NVM183.ReadOnly = True
        Me.NVM183.Size = New System.Drawing.Size(70, 20)
        Me.NVM183.TabIndex = 20
        Me.NVM183.WordWrap = False
        '
        'NVM178
        '
        Me.NVM178.BackColor = System.Drawing.SystemColors.Info
        Me.NVM178.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM178.Location = New System.Drawing.Point(288, 429)
        Me.NVM178.Name = "NVM178"
        Me.NVM178.Size = New System.Drawing.Size(70, 20)
        Me.NVM178.TabIndex = 20
        Me.NVM178.WordWrap = False
        '
        'NVM181
        '
        Me.NVM181.BackColor = System.Drawing.SystemColors.Info
        Me.NVM181.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM181.Location = New System.Drawing.Point(569, 429)
        Me.NVM181.Name = "NVM181"
        Me.NVM181.ReadOnly = True
        Me.NVM181.Size = New System.Drawing.Size(70, 20)
        Me.NVM181.TabIndex = 20
        Me.NVM181.WordWrap = False
        '
        'NVM180
        '
        Me.NVM180.BackColor = System.Drawing.SystemColors.Info
        Me.NVM180.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM180.Location = New System.Drawing.Point(473, 429)
        Me.NVM180.Name = "NVM180"
        Me.NVM180.Size = New System.Drawing.Size(70, 20)
        Me.NVM180.TabIndex = 20
        Me.NVM180.WordWrap = False
        '
        'NVM182
        '
        Me.NVM182.BackColor = System.Drawing.SystemColors.Info
        Me.NVM182.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM182.Location = New System.Drawing.Point(659, 429)
        Me.NVM182.Name = "NVM182"
        Me.NVM182.ReadOnly = True
        Me.NVM182.Size = New System.Drawing.Size(70, 20)
        Me.NVM182.TabIndex = 20
        Me.NVM182.WordWrap = False
        '
        'NVM170
        '
        Me.NVM170.BackColor = System.Drawing.SystemColors.Window
        Me.NVM170.Location = New System.Drawing.Point(215, 405)
        Me.NVM170.Name = "NVM170"
        Me.NVM170.Size = New System.Drawing.Size(57, 20)
        Me.NVM170.TabIndex = 20
        Me.NVM170.WordWrap = False
        '
        'NVM172
        '
        Me.NVM172.BackColor = System.Drawing.SystemColors.Info
        Me.NVM172.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM172.Location = New System.Drawing.Point(379, 405)
        Me.NVM172.Name = "NVM172"
        Me.NVM172.ReadOnly = True
        Me.NVM172.Size = New System.Drawing.Size(70, 20)
        Me.NVM172.TabIndex = 20
        Me.NVM172.WordWrap = False
        '
        'NVM171
        '
        Me.NVM171.BackColor = System.Drawing.SystemColors.Info
        Me.NVM171.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM171.Location = New System.Drawing.Point(288, 405)
        Me.NVM171.Name = "NVM171"
        Me.NVM171.Size = New System.Drawing.Size(70, 20)
        Me.NVM171.TabIndex = 20
        Me.NVM171.WordWrap = False
        '
        'NVM173
        '
        Me.NVM173.BackColor = System.Drawing.SystemColors.Info
        Me.NVM173.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM173.Location = New System.Drawing.Point(473, 405)
        Me.NVM173.Name = "NVM173"
        Me.NVM173.Size = New System.Drawing.Size(70, 20)
        Me.NVM173.TabIndex = 20
        Me.NVM173.WordWrap = False
        '
        'NVM175
        '
        Me.NVM175.BackColor = System.Drawing.SystemColors.Info
        Me.NVM175.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM175.Location = New System.Drawing.Point(659, 405)
        Me.NVM175.Name = "NVM175"
        Me.NVM175.ReadOnly = True
        Me.NVM175.Size = New System.Drawing.Size(70, 20)
        Me.NVM175.TabIndex = 20
        Me.NVM175.WordWrap = False
        '
        'NVM174
        '
        Me.NVM174.BackColor = System.Drawing.SystemColors.Info
        Me.NVM174.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM174.Location = New System.Drawing.Point(569, 405)
        Me.NVM174.Name = "NVM174"
        Me.NVM174.ReadOnly = True
        Me.NVM174.Size = New System.Drawing.Size(70, 20)
        Me.NVM174.TabIndex = 20
        Me.NVM174.WordWrap = False
        '
        'NVM176
        '
        Me.NVM176.BackColor = System.Drawing.SystemColors.Info
        Me.NVM176.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM176.Location = New System.Drawing.Point(748, 405)
        Me.NVM176.Name = "NVM176"
        Me.NVM176.ReadOnly = True
        Me.NVM176.Size = New System.Drawing.Size(70, 20)
        Me.NVM176.TabIndex = 20
        Me.NVM176.WordWrap = False
        '
        'NVM164
        '
        Me.NVM164.BackColor = System.Drawing.SystemColors.Info
        Me.NVM164.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM164.Location = New System.Drawing.Point(288, 380)
        Me.NVM164.Name = "NVM164"
        Me.NVM164.Size = New System.Drawing.Size(70, 20)
        Me.NVM164.TabIndex = 20
        Me.NVM164.WordWrap = False
        '
        'NVM169
        '
        Me.NVM169.BackColor = System.Drawing.SystemColors.Info
        Me.NVM169.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM169.Location = New System.Drawing.Point(748, 380)
        Me.NVM169.Name = "NVM169"
        Me.NVM169.ReadOnly = True
        Me.NVM169.Size = New System.Drawing.Size(70, 20)
        Me.NVM169.TabIndex = 20
        Me.NVM169.WordWrap = False
        '
        'NVM167
        '
        Me.NVM167.BackColor = System.Drawing.SystemColors.Info
        Me.NVM167.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM167.Location = New System.Drawing.Point(569, 380)
        Me.NVM167.Name = "NVM167"
        Me.NVM167.ReadOnly = True
        Me.NVM167.Size = New System.Drawing.Size(70, 20)
        Me.NVM167.TabIndex = 20
        Me.NVM167.WordWrap = False
        '
        'NVM168
        '
        Me.NVM168.BackColor = System.Drawing.SystemColors.Info
        Me.NVM168.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM168.Location = New System.Drawing.Point(659, 380)
        Me.NVM168.Name = "NVM168"
        Me.NVM168.ReadOnly = True
        Me.NVM168.Size = New System.Drawing.Size(70, 20)
        Me.NVM168.TabIndex = 20
        Me.NVM168.WordWrap = False
        '
        'NVM166
        '
        Me.NVM166.BackColor = System.Drawing.SystemColors.Info
        Me.NVM166.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM166.Location = New System.Drawing.Point(473, 380)
        Me.NVM166.Name = "NVM166"
        Me.NVM166.Size = New System.Drawing.Size(70, 20)
        Me.NVM166.TabIndex = 20
        Me.NVM166.WordWrap = False
        '
        'NVM165
        '
        Me.NVM165.BackColor = System.Drawing.SystemColors.Info
        Me.NVM165.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM165.Location = New System.Drawing.Point(379, 380)
        Me.NVM165.Name = "NVM165"
        Me.NVM165.ReadOnly = True
        Me.NVM165.Size = New System.Drawing.Size(70, 20)
        Me.NVM165.TabIndex = 20
        Me.NVM165.WordWrap = False
        '
        'NVM163
        '
        Me.NVM163.BackColor = System.Drawing.SystemColors.Info
        Me.NVM163.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVM163.Location = New System.Drawing.Point(215, 380)
        Me.NVM163.Name = "NVM163"
        Me.NVM163.Size = New System.Drawing.Size(57, 20)
        Me.NVM163.TabIndex = 20
        Me.NVM163.WordWrap = False
        '
        'NVM2
        '
        Me.NVM2.BackColor = System.Drawing.SystemColors.Window
        Me.NVM2.Location = New System.Drawing.Point(242, 32)
        Me.NVM2.Name = "NVM2"
        Me.NVM2.Size = New System.Drawing.Size(510, 20)
        Me.NVM2.TabIndex = 20
        Me.NVM2.WordWrap = False
        '
        'NVM1
        '
        Me.NVM1.BackColor = System.Drawing.SystemColors.Window
        Me.NVM1.Location = New System.Drawing.Point(170, 8)
        Me.NVM1.Name = "NVM1"
        Me.NVM1.Size = New System.Drawing.Size(581, 20)
        Me.NVM1.TabIndex = 18
        Me.NVM1.WordWrap = False
        '
        'Label416
        '
        Me.Label416.AutoSize = True
        Me.Label416.Location = New System.Drawing.Point(70, 710)
        Me.Label416.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label416.Name = "Label416"
        Me.Label416.Size = New System.Drawing.Size(45, 13)
        Me.Label416.TabIndex = 47
        Me.Label416.Text = "Numeris"
        '
        'Label417
        '
        Me.Label417.AutoSize = True
        Me.Label417.Location = New System.Drawing.Point(26, 685)
        Me.Label417.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label417.Name = "Label417"
        Me.Label417.Size = New System.Drawing.Size(90, 13)
        Me.Label417.TabIndex = 48
        Me.Label417.Text = "Vardas ir pavardė"
        '
        'Label418
        '
        Me.Label418.AutoSize = True
        Me.Label418.Location = New System.Drawing.Point(70, 661)
        Me.Label418.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label418.Name = "Label418"
        Me.Label418.Size = New System.Drawing.Size(48, 13)
        Me.Label418.TabIndex = 49
        Me.Label418.Text = "Pareigos"
        '
        'Label413
        '
        Me.Label413.AutoSize = True
        Me.Label413.Location = New System.Drawing.Point(9, 637)
        Me.Label413.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label413.Name = "Label413"
        Me.Label413.Size = New System.Drawing.Size(182, 13)
        Me.Label413.TabIndex = 45
        Me.Label413.Text = "9. Patikslinta viso žemės sklypo vertė"
        '
        'Label496
        '
        Me.Label496.AutoSize = True
        Me.Label496.Location = New System.Drawing.Point(314, 588)
        Me.Label496.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label496.Name = "Label496"
        Me.Label496.Size = New System.Drawing.Size(102, 13)
        Me.Label496.TabIndex = 44
        Me.Label496.Text = "€, iš jos žemės vertė"
        '
        'Label414
        '
        Me.Label414.AutoSize = True
        Me.Label414.Location = New System.Drawing.Point(266, 637)
        Me.Label414.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label414.Name = "Label414"
        Me.Label414.Size = New System.Drawing.Size(102, 13)
        Me.Label414.TabIndex = 44
        Me.Label414.Text = "€, iš jos žemės vertė"
        '
        'Label412
        '
        Me.Label412.AutoSize = True
        Me.Label412.Location = New System.Drawing.Point(8, 612)
        Me.Label412.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label412.Name = "Label412"
        Me.Label412.Size = New System.Drawing.Size(384, 13)
        Me.Label412.TabIndex = 42
        Me.Label412.Text = "8. Pataisos koeficientas teritorijos rekreaciniam-ekologiniam vertingumui nustaty" & _
    "ti"
        '
        'Label411
        '
        Me.Label411.AutoSize = True
        Me.Label411.Location = New System.Drawing.Point(9, 589)
        Me.Label411.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label411.Name = "Label411"
        Me.Label411.Size = New System.Drawing.Size(111, 13)
        Me.Label411.TabIndex = 38
        Me.Label411.Text = "7. Viso žemės sklypo ("
        '
        'Label408
        '
        Me.Label408.AutoSize = True
        Me.Label408.Location = New System.Drawing.Point(9, 562)
        Me.Label408.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label408.Name = "Label408"
        Me.Label408.Size = New System.Drawing.Size(222, 13)
        Me.Label408.TabIndex = 38
        Me.Label408.Text = "6. Žemės sklype įsiterpusių ežerų ir tvenkinių ("
        '
        'Label410
        '
        Me.Label410.AutoSize = True
        Me.Label410.Location = New System.Drawing.Point(195, 589)
        Me.Label410.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label410.Name = "Label410"
        Me.Label410.Size = New System.Drawing.Size(49, 13)
        Me.Label410.TabIndex = 39
        Me.Label410.Text = "ha) vertė"
        '
        'Label495
        '
        Me.Label495.AutoSize = True
        Me.Label495.Location = New System.Drawing.Point(490, 588)
        Me.Label495.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label495.Name = "Label495"
        Me.Label495.Size = New System.Drawing.Size(16, 13)
        Me.Label495.TabIndex = 37
        Me.Label495.Text = "€."
        '
        'Label407
        '
        Me.Label407.AutoSize = True
        Me.Label407.Location = New System.Drawing.Point(314, 562)
        Me.Label407.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label407.Name = "Label407"
        Me.Label407.Size = New System.Drawing.Size(49, 13)
        Me.Label407.TabIndex = 39
        Me.Label407.Text = "ha) vertė"
        '
        'Label415
        '
        Me.Label415.AutoSize = True
        Me.Label415.Location = New System.Drawing.Point(443, 637)
        Me.Label415.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label415.Name = "Label415"
        Me.Label415.Size = New System.Drawing.Size(16, 13)
        Me.Label415.TabIndex = 37
        Me.Label415.Text = "€."
        '
        'Label403
        '
        Me.Label403.AutoSize = True
        Me.Label403.Location = New System.Drawing.Point(9, 538)
        Me.Label403.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label403.Name = "Label403"
        Me.Label403.Size = New System.Drawing.Size(436, 13)
        Me.Label403.TabIndex = 38
        Me.Label403.Text = "5. Sklype  įsiterpusių  žemės  ūkio  naudmenų,  kurios  naudojamos  žemės ūkio  pa" & _
    "skirčiai ("
        '
        'Label406
        '
        Me.Label406.AutoSize = True
        Me.Label406.Location = New System.Drawing.Point(432, 562)
        Me.Label406.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label406.Name = "Label406"
        Me.Label406.Size = New System.Drawing.Size(16, 13)
        Me.Label406.TabIndex = 37
        Me.Label406.Text = "€."
        '
        'Label404
        '
        Me.Label404.AutoSize = True
        Me.Label404.Location = New System.Drawing.Point(531, 538)
        Me.Label404.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label404.Name = "Label404"
        Me.Label404.Size = New System.Drawing.Size(49, 13)
        Me.Label404.TabIndex = 39
        Me.Label404.Text = "ha) vertė"
        '
        'Label405
        '
        Me.Label405.AutoSize = True
        Me.Label405.Location = New System.Drawing.Point(649, 538)
        Me.Label405.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label405.Name = "Label405"
        Me.Label405.Size = New System.Drawing.Size(16, 13)
        Me.Label405.TabIndex = 37
        Me.Label405.Text = "€."
        '
        'Label400
        '
        Me.Label400.AutoSize = True
        Me.Label400.Location = New System.Drawing.Point(30, 508)
        Me.Label400.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label400.Name = "Label400"
        Me.Label400.Size = New System.Drawing.Size(253, 13)
        Me.Label400.TabIndex = 33
        Me.Label400.Text = "Gamybinių objektų taršos poveikio zonoje (koef. 0.7)"
        '
        'Label401
        '
        Me.Label401.AutoSize = True
        Me.Label401.Location = New System.Drawing.Point(430, 508)
        Me.Label401.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label401.Name = "Label401"
        Me.Label401.Size = New System.Drawing.Size(19, 13)
        Me.Label401.TabIndex = 34
        Me.Label401.Text = "ha"
        '
        'Label402
        '
        Me.Label402.AutoSize = True
        Me.Label402.Location = New System.Drawing.Point(524, 508)
        Me.Label402.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label402.Name = "Label402"
        Me.Label402.Size = New System.Drawing.Size(16, 13)
        Me.Label402.TabIndex = 32
        Me.Label402.Text = "€."
        '
        'Label328
        '
        Me.Label328.AutoSize = True
        Me.Label328.Location = New System.Drawing.Point(9, 481)
        Me.Label328.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(485, 13)
        Me.Label328.TabIndex = 21
        Me.Label328.Text = "4. Miško žemės vertės mažinimas dėl žemės naudojimo ir ūkinės veiklos apribojimų " & _
    "bei aplinkos taršos:"
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(122, 455)
        Me.Label262.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(77, 13)
        Me.Label262.TabIndex = 19
        Me.Label262.Text = "Bendras plotas"
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(9, 431)
        Me.Label261.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(193, 13)
        Me.Label261.TabIndex = 19
        Me.Label261.Text = "Kelių, past., kiemų užimta žemė, koef=1"
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(8, 407)
        Me.Label260.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(198, 13)
        Me.Label260.TabIndex = 19
        Me.Label260.Text = "Pelkės, vandenys ir kita žemė, koef.=0.1"
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(104, 382)
        Me.Label259.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(98, 13)
        Me.Label259.TabIndex = 19
        Me.Label259.Text = "Miško plotas iš viso"
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label223.Location = New System.Drawing.Point(10, 78)
        Me.Label223.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(374, 12)
        Me.Label223.TabIndex = 19
        Me.Label223.Text = "(Spausk dešinį pelės klavišą, kad pridėti arba ištrinti eilutę. Du kart bakstelk, " & _
    "kad redaguoti)"
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(3, 58)
        Me.Label206.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(178, 13)
        Me.Label206.TabIndex = 19
        Me.Label206.Text = "3. Miško žemės ir medynų tūrio vertė"
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(3, 35)
        Me.Label221.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(222, 13)
        Me.Label221.TabIndex = 19
        Me.Label221.Text = "2. Žemės sklypo adresas, girininkija, kvartalas"
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(3, 11)
        Me.Label220.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(150, 13)
        Me.Label220.TabIndex = 17
        Me.Label220.Text = "1. Savininkas arba naudotojas"
        '
        'TabPage14
        '
        TabPage14.AutoScroll = True
        TabPage14.AutoScrollMargin = New System.Drawing.Size(0, 10)
        TabPage14.BackColor = System.Drawing.SystemColors.Control
        TabPage14.Controls.Add(Me.NV12_KD)
        TabPage14.Controls.Add(Me.NV12in9)
        TabPage14.Controls.Add(Me.NVK51)
        TabPage14.Controls.Add(Me.NVK54)
        TabPage14.Controls.Add(Me.NVK53)
        TabPage14.Controls.Add(Me.NVK52)
        TabPage14.Controls.Add(Me.Label492)
        TabPage14.Controls.Add(Me.Label493)
        TabPage14.Controls.Add(Me.Label494)
        TabPage14.Controls.Add(Me.Label230)
        TabPage14.Controls.Add(Me.Label488)
        TabPage14.Controls.Add(Me.Label490)
        TabPage14.Controls.Add(Me.Label489)
        TabPage14.Controls.Add(Me.NVK50)
        TabPage14.Controls.Add(Me.NVK49)
        TabPage14.Controls.Add(Me.NVK47)
        TabPage14.Controls.Add(Me.NVK48)
        TabPage14.Controls.Add(Me.NVK45)
        TabPage14.Controls.Add(Me.NVK46)
        TabPage14.Controls.Add(Me.NVK41)
        TabPage14.Controls.Add(Me.NVK44)
        TabPage14.Controls.Add(Me.NVK43)
        TabPage14.Controls.Add(Me.NVK42)
        TabPage14.Controls.Add(Me.NVK37)
        TabPage14.Controls.Add(Me.NVK35)
        TabPage14.Controls.Add(Me.NVK33)
        TabPage14.Controls.Add(Me.NVK31)
        TabPage14.Controls.Add(Me.NVK40)
        TabPage14.Controls.Add(Me.NVK39)
        TabPage14.Controls.Add(Me.NVK29)
        TabPage14.Controls.Add(Me.NVK38)
        TabPage14.Controls.Add(Me.NVK36)
        TabPage14.Controls.Add(Me.NVK34)
        TabPage14.Controls.Add(Me.NVK32)
        TabPage14.Controls.Add(Me.NVK30)
        TabPage14.Controls.Add(Me.NVK23)
        TabPage14.Controls.Add(Me.NVK21)
        TabPage14.Controls.Add(Me.NVK19)
        TabPage14.Controls.Add(Me.NVK17)
        TabPage14.Controls.Add(Me.NVK15)
        TabPage14.Controls.Add(Me.NVK13)
        TabPage14.Controls.Add(Me.NVK12)
        TabPage14.Controls.Add(Me.NVK11)
        TabPage14.Controls.Add(Me.NVK10)
        TabPage14.Controls.Add(Me.NVK27)
        TabPage14.Controls.Add(Me.NVK26)
        TabPage14.Controls.Add(Me.NVK3)
        TabPage14.Controls.Add(Me.NVK24)
        TabPage14.Controls.Add(Me.NVK22)
        TabPage14.Controls.Add(Me.NVK20)
        TabPage14.Controls.Add(Me.NVK7)
        TabPage14.Controls.Add(Me.NVK25)
        TabPage14.Controls.Add(Me.NVK18)
        TabPage14.Controls.Add(Me.NVK28)
        TabPage14.Controls.Add(Me.NVK16)
        TabPage14.Controls.Add(Me.NVK14)
        TabPage14.Controls.Add(Me.NVK6)
        TabPage14.Controls.Add(Me.NVK9)
        TabPage14.Controls.Add(Me.NVK8)
        TabPage14.Controls.Add(Me.NVK5)
        TabPage14.Controls.Add(Me.NVK4)
        TabPage14.Controls.Add(Me.NVK2)
        TabPage14.Controls.Add(Me.NVK1)
        TabPage14.Controls.Add(Me.Label487)
        TabPage14.Controls.Add(Me.Label484)
        TabPage14.Controls.Add(Me.Label485)
        TabPage14.Controls.Add(Me.Label486)
        TabPage14.Controls.Add(Me.Label481)
        TabPage14.Controls.Add(Me.Label482)
        TabPage14.Controls.Add(Me.Label483)
        TabPage14.Controls.Add(Me.Label476)
        TabPage14.Controls.Add(Me.Label477)
        TabPage14.Controls.Add(Me.Label226)
        TabPage14.Controls.Add(Me.Label478)
        TabPage14.Controls.Add(Me.Label479)
        TabPage14.Controls.Add(Me.Label480)
        TabPage14.Controls.Add(Me.Label473)
        TabPage14.Controls.Add(Me.Label471)
        TabPage14.Controls.Add(Me.Label467)
        TabPage14.Controls.Add(Me.Label472)
        TabPage14.Controls.Add(Me.Label470)
        TabPage14.Controls.Add(Me.Label469)
        TabPage14.Controls.Add(Me.Label465)
        TabPage14.Controls.Add(Me.Label468)
        TabPage14.Controls.Add(Me.Label463)
        TabPage14.Controls.Add(Me.Label464)
        TabPage14.Controls.Add(Me.Label475)
        TabPage14.Controls.Add(Me.Label461)
        TabPage14.Controls.Add(Me.Label456)
        TabPage14.Controls.Add(Me.Label453)
        TabPage14.Controls.Add(Me.Label450)
        TabPage14.Controls.Add(Me.Label444)
        TabPage14.Controls.Add(Me.Label455)
        TabPage14.Controls.Add(Me.Label452)
        TabPage14.Controls.Add(Me.Label449)
        TabPage14.Controls.Add(Me.Label442)
        TabPage14.Controls.Add(Me.Label458)
        TabPage14.Controls.Add(Me.Label446)
        TabPage14.Controls.Add(Me.Label445)
        TabPage14.Controls.Add(Me.Label440)
        TabPage14.Controls.Add(Me.Label438)
        TabPage14.Controls.Add(Me.Label434)
        TabPage14.Controls.Add(Me.Label454)
        TabPage14.Controls.Add(Me.Label451)
        TabPage14.Controls.Add(Me.Label448)
        TabPage14.Controls.Add(Me.Label435)
        TabPage14.Controls.Add(Me.Label443)
        TabPage14.Controls.Add(Me.Label441)
        TabPage14.Controls.Add(Me.Label432)
        TabPage14.Controls.Add(Me.Label439)
        TabPage14.Controls.Add(Me.Label457)
        TabPage14.Controls.Add(Me.Label447)
        TabPage14.Controls.Add(Me.Label437)
        TabPage14.Controls.Add(Me.Label474)
        TabPage14.Controls.Add(Me.Label466)
        TabPage14.Controls.Add(Me.Label227)
        TabPage14.Controls.Add(Me.Label462)
        TabPage14.Controls.Add(Me.Label436)
        TabPage14.Controls.Add(Me.Label433)
        TabPage14.Controls.Add(Me.Label431)
        TabPage14.Controls.Add(Me.Label430)
        TabPage14.Controls.Add(Me.Label429)
        TabPage14.Controls.Add(Me.Label428)
        TabPage14.Controls.Add(Me.Label427)
        TabPage14.Controls.Add(Me.Label425)
        TabPage14.Controls.Add(Me.Label421)
        TabPage14.Controls.Add(Me.Label424)
        TabPage14.Controls.Add(Me.Label460)
        TabPage14.Controls.Add(Me.Label422)
        TabPage14.Controls.Add(Me.Label426)
        TabPage14.Controls.Add(Me.Label459)
        TabPage14.Controls.Add(Me.Label423)
        TabPage14.Controls.Add(Me.Label420)
        TabPage14.Controls.Add(Me.Label419)
        TabPage14.Location = New System.Drawing.Point(4, 22)
        TabPage14.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        TabPage14.Name = "TabPage14"
        TabPage14.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        TabPage14.Size = New System.Drawing.Size(865, 396)
        TabPage14.TabIndex = 2
        TabPage14.Text = "12 priedas"
        '
        'NV12_KD
        '
        Me.NV12_KD.AutoSize = True
        Me.NV12_KD.Location = New System.Drawing.Point(628, 890)
        Me.NV12_KD.Name = "NV12_KD"
        Me.NV12_KD.Size = New System.Drawing.Size(230, 30)
        Me.NV12_KD.TabIndex = 72
        Me.NV12_KD.Text = "Užpildyt vertes 'Pagr. duom. 2'"
        Me.NV12_KD.UseVisualStyleBackColor = True
        '
        'NV12in9
        '
        Me.NV12in9.AutoSize = True
        Me.NV12in9.Location = New System.Drawing.Point(664, 678)
        Me.NV12in9.Name = "NV12in9"
        Me.NV12in9.Size = New System.Drawing.Size(161, 30)
        Me.NV12in9.TabIndex = 71
        Me.NV12in9.Text = "<-- vertės iš 9 priedo"
        Me.NV12in9.UseVisualStyleBackColor = True
        '
        'NVK51
        '
        Me.NVK51.BackColor = System.Drawing.SystemColors.Info
        Me.NVK51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK51.Location = New System.Drawing.Point(334, 826)
        Me.NVK51.Name = "NVK51"
        Me.NVK51.ReadOnly = True
        Me.NVK51.Size = New System.Drawing.Size(57, 20)
        Me.NVK51.TabIndex = 64
        Me.NVK51.WordWrap = False
        '
        'NVK54
        '
        Me.NVK54.BackColor = System.Drawing.SystemColors.Window
        Me.NVK54.Location = New System.Drawing.Point(166, 900)
        Me.NVK54.Name = "NVK54"
        Me.NVK54.Size = New System.Drawing.Size(186, 20)
        Me.NVK54.TabIndex = 69
        Me.NVK54.WordWrap = False
        '
        'NVK53
        '
        Me.NVK53.BackColor = System.Drawing.SystemColors.Window
        Me.NVK53.Location = New System.Drawing.Point(166, 876)
        Me.NVK53.Name = "NVK53"
        Me.NVK53.Size = New System.Drawing.Size(187, 20)
        Me.NVK53.TabIndex = 70
        Me.NVK53.WordWrap = False
        '
        'NVK52
        '
        Me.NVK52.BackColor = System.Drawing.SystemColors.Window
        Me.NVK52.Location = New System.Drawing.Point(166, 852)
        Me.NVK52.Name = "NVK52"
        Me.NVK52.Size = New System.Drawing.Size(187, 20)
        Me.NVK52.TabIndex = 68
        Me.NVK52.WordWrap = False
        '
        'Label492
        '
        Me.Label492.AutoSize = True
        Me.Label492.Location = New System.Drawing.Point(97, 903)
        Me.Label492.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label492.Name = "Label492"
        Me.Label492.Size = New System.Drawing.Size(45, 13)
        Me.Label492.TabIndex = 65
        Me.Label492.Text = "Numeris"
        '
        'Label493
        '
        Me.Label493.AutoSize = True
        Me.Label493.Location = New System.Drawing.Point(56, 878)
        Me.Label493.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label493.Name = "Label493"
        Me.Label493.Size = New System.Drawing.Size(90, 13)
        Me.Label493.TabIndex = 66
        Me.Label493.Text = "Vardas ir pavardė"
        '
        'Label494
        '
        Me.Label494.AutoSize = True
        Me.Label494.Location = New System.Drawing.Point(100, 854)
        Me.Label494.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label494.Name = "Label494"
        Me.Label494.Size = New System.Drawing.Size(48, 13)
        Me.Label494.TabIndex = 67
        Me.Label494.Text = "Pareigos"
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Location = New System.Drawing.Point(5, 827)
        Me.Label230.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(315, 13)
        Me.Label230.TabIndex = 63
        Me.Label230.Text = "17. Patikslinta žemės sklypo vertė be priedo dėl inžinerinių statinių"
        '
        'Label488
        '
        Me.Label488.AutoSize = True
        Me.Label488.Location = New System.Drawing.Point(4, 804)
        Me.Label488.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label488.Name = "Label488"
        Me.Label488.Size = New System.Drawing.Size(228, 13)
        Me.Label488.TabIndex = 63
        Me.Label488.Text = "16. Žemės vertės priedas dėl inžinerinių statinių"
        '
        'Label490
        '
        Me.Label490.AutoSize = True
        Me.Label490.Location = New System.Drawing.Point(394, 828)
        Me.Label490.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label490.Name = "Label490"
        Me.Label490.Size = New System.Drawing.Size(16, 13)
        Me.Label490.TabIndex = 62
        Me.Label490.Text = "€."
        '
        'Label489
        '
        Me.Label489.AutoSize = True
        Me.Label489.Location = New System.Drawing.Point(308, 804)
        Me.Label489.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label489.Name = "Label489"
        Me.Label489.Size = New System.Drawing.Size(16, 13)
        Me.Label489.TabIndex = 62
        Me.Label489.Text = "€."
        '
        'NVK50
        '
        Me.NVK50.BackColor = System.Drawing.SystemColors.Window
        Me.NVK50.Location = New System.Drawing.Point(248, 801)
        Me.NVK50.Name = "NVK50"
        Me.NVK50.Size = New System.Drawing.Size(57, 20)
        Me.NVK50.TabIndex = 64
        Me.NVK50.WordWrap = False
        '
        'NVK49
        '
        Me.NVK49.BackColor = System.Drawing.SystemColors.Window
        Me.NVK49.Location = New System.Drawing.Point(415, 776)
        Me.NVK49.Name = "NVK49"
        Me.NVK49.Size = New System.Drawing.Size(42, 20)
        Me.NVK49.TabIndex = 61
        Me.NVK49.WordWrap = False
        '
        'NVK47
        '
        Me.NVK47.BackColor = System.Drawing.SystemColors.Info
        Me.NVK47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK47.Location = New System.Drawing.Point(110, 756)
        Me.NVK47.Name = "NVK47"
        Me.NVK47.ReadOnly = True
        Me.NVK47.Size = New System.Drawing.Size(60, 20)
        Me.NVK47.TabIndex = 59
        Me.NVK47.WordWrap = False
        '
        'NVK48
        '
        Me.NVK48.BackColor = System.Drawing.SystemColors.Info
        Me.NVK48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK48.Location = New System.Drawing.Point(232, 756)
        Me.NVK48.Name = "NVK48"
        Me.NVK48.ReadOnly = True
        Me.NVK48.Size = New System.Drawing.Size(57, 20)
        Me.NVK48.TabIndex = 58
        Me.NVK48.WordWrap = False
        '
        'NVK45
        '
        Me.NVK45.BackColor = System.Drawing.SystemColors.Window
        Me.NVK45.Location = New System.Drawing.Point(247, 730)
        Me.NVK45.Name = "NVK45"
        Me.NVK45.Size = New System.Drawing.Size(60, 20)
        Me.NVK45.TabIndex = 54
        Me.NVK45.WordWrap = False
        '
        'NVK46
        '
        Me.NVK46.BackColor = System.Drawing.SystemColors.Window
        Me.NVK46.Location = New System.Drawing.Point(368, 730)
        Me.NVK46.Name = "NVK46"
        Me.NVK46.Size = New System.Drawing.Size(57, 20)
        Me.NVK46.TabIndex = 53
        Me.NVK46.WordWrap = False
        '
        'NVK41
        '
        Me.NVK41.BackColor = System.Drawing.SystemColors.Window
        Me.NVK41.Location = New System.Drawing.Point(192, 681)
        Me.NVK41.Name = "NVK41"
        Me.NVK41.Size = New System.Drawing.Size(60, 20)
        Me.NVK41.TabIndex = 48
        Me.NVK41.WordWrap = False
        '
        'NVK44
        '
        Me.NVK44.BackColor = System.Drawing.SystemColors.Window
        Me.NVK44.Location = New System.Drawing.Point(142, 705)
        Me.NVK44.Name = "NVK44"
        Me.NVK44.Size = New System.Drawing.Size(54, 20)
        Me.NVK44.TabIndex = 49
        Me.NVK44.WordWrap = False
        '
        'NVK43
        '
        Me.NVK43.BackColor = System.Drawing.SystemColors.Window
        Me.NVK43.Location = New System.Drawing.Point(517, 681)
        Me.NVK43.Name = "NVK43"
        Me.NVK43.Size = New System.Drawing.Size(57, 20)
        Me.NVK43.TabIndex = 46
        Me.NVK43.WordWrap = False
        '
        'NVK42
        '
        Me.NVK42.BackColor = System.Drawing.SystemColors.Info
        Me.NVK42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVK42.Location = New System.Drawing.Point(315, 681)
        Me.NVK42.Name = "NVK42"
        Me.NVK42.ReadOnly = True
        Me.NVK42.Size = New System.Drawing.Size(57, 20)
        Me.NVK42.TabIndex = 47
        Me.NVK42.WordWrap = False
        '
        'NVK37
        '
        Me.NVK37.BackColor = System.Drawing.SystemColors.Window
        Me.NVK37.Location = New System.Drawing.Point(308, 626)
        Me.NVK37.Name = "NVK37"
        Me.NVK37.Size = New System.Drawing.Size(60, 20)
        Me.NVK37.TabIndex = 40
        Me.NVK37.WordWrap = False
        '
        'NVK35
        '
        Me.NVK35.BackColor = System.Drawing.SystemColors.Window
        Me.NVK35.Location = New System.Drawing.Point(308, 602)
        Me.NVK35.Name = "NVK35"
        Me.NVK35.Size = New System.Drawing.Size(60, 20)
        Me.NVK35.TabIndex = 40
        Me.NVK35.WordWrap = False
        '
        'NVK33
        '
        Me.NVK33.BackColor = System.Drawing.SystemColors.Window
        Me.NVK33.Location = New System.Drawing.Point(308, 578)
        Me.NVK33.Name = "NVK33"
        Me.NVK33.Size = New System.Drawing.Size(60, 20)
        Me.NVK33.TabIndex = 40
        Me.NVK33.WordWrap = False
        '
        'NVK31
        '
        Me.NVK31.BackColor = System.Drawing.SystemColors.Window
        Me.NVK31.Location = New System.Drawing.Point(308, 553)
        Me.NVK31.Name = "NVK31"
        Me.NVK31.Size = New System.Drawing.Size(60, 20)
        Me.NVK31.TabIndex = 40
        Me.NVK31.WordWrap = False
        '
    End Sub

End Class

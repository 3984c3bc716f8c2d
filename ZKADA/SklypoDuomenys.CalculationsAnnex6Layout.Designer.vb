Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.Label616.TabIndex = 19
        Me.Label616.Text = "Bendra 1 ha"
        '
        'Label617
        '
        Me.Label617.AutoSize = True
        Me.Label617.Location = New System.Drawing.Point(906, 119)
        Me.Label617.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label617.Name = "Label617"
        Me.Label617.Size = New System.Drawing.Size(60, 17)
        Me.Label617.TabIndex = 19
        Me.Label617.Text = "vertė, Lt"
        '
        'TextBox557
        '
        Me.TextBox557.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox557.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox557.Location = New System.Drawing.Point(784, 140)
        Me.TextBox557.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox557.Name = "TextBox557"
        Me.TextBox557.ReadOnly = True
        Me.TextBox557.Size = New System.Drawing.Size(91, 20)
        Me.TextBox557.TabIndex = 20
        Me.TextBox557.WordWrap = False
        '
        'Label618
        '
        Me.Label618.AutoSize = True
        Me.Label618.Location = New System.Drawing.Point(780, 85)
        Me.Label618.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label618.Name = "Label618"
        Me.Label618.Size = New System.Drawing.Size(89, 17)
        Me.Label618.TabIndex = 19
        Me.Label618.Text = "miško žemės"
        '
        'Label619
        '
        Me.Label619.AutoSize = True
        Me.Label619.Location = New System.Drawing.Point(773, 102)
        Me.Label619.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label619.Name = "Label619"
        Me.Label619.Size = New System.Drawing.Size(102, 17)
        Me.Label619.TabIndex = 19
        Me.Label619.Text = "ir medynų tūrio"
        '
        'TextBox558
        '
        Me.TextBox558.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox558.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox558.Location = New System.Drawing.Point(681, 140)
        Me.TextBox558.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox558.Name = "TextBox558"
        Me.TextBox558.ReadOnly = True
        Me.TextBox558.Size = New System.Drawing.Size(75, 20)
        Me.TextBox558.TabIndex = 20
        Me.TextBox558.WordWrap = False
        '
        'Label620
        '
        Me.Label620.AutoSize = True
        Me.Label620.Location = New System.Drawing.Point(689, 119)
        Me.Label620.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label620.Name = "Label620"
        Me.Label620.Size = New System.Drawing.Size(64, 17)
        Me.Label620.TabIndex = 19
        Me.Label620.Text = "ploto), Lt"
        '
        'TextBox559
        '
        Me.TextBox559.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox559.Location = New System.Drawing.Point(576, 140)
        Me.TextBox559.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox559.Name = "TextBox559"
        Me.TextBox559.Size = New System.Drawing.Size(75, 20)
        Me.TextBox559.TabIndex = 20
        Me.TextBox559.WordWrap = False
        '
        'Label621
        '
        Me.Label621.AutoSize = True
        Me.Label621.Location = New System.Drawing.Point(573, 119)
        Me.Label621.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label621.Name = "Label621"
        Me.Label621.Size = New System.Drawing.Size(72, 17)
        Me.Label621.TabIndex = 19
        Me.Label621.Text = "tūrio vertė"
        '
        'TextBox560
        '
        Me.TextBox560.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox560.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox560.Location = New System.Drawing.Point(473, 140)
        Me.TextBox560.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox560.Name = "TextBox560"
        Me.TextBox560.ReadOnly = True
        Me.TextBox560.Size = New System.Drawing.Size(75, 20)
        Me.TextBox560.TabIndex = 20
        Me.TextBox560.WordWrap = False
        '
        'Label622
        '
        Me.Label622.AutoSize = True
        Me.Label622.Location = New System.Drawing.Point(492, 119)
        Me.Label622.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label622.Name = "Label622"
        Me.Label622.Size = New System.Drawing.Size(40, 17)
        Me.Label622.TabIndex = 19
        Me.Label622.Text = "vertė"
        '
        'TextBox561
        '
        Me.TextBox561.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox561.Location = New System.Drawing.Point(281, 140)
        Me.TextBox561.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox561.Name = "TextBox561"
        Me.TextBox561.Size = New System.Drawing.Size(75, 20)
        Me.TextBox561.TabIndex = 20
        Me.TextBox561.WordWrap = False
        '
        'TextBox562
        '
        Me.TextBox562.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox562.Location = New System.Drawing.Point(374, 140)
        Me.TextBox562.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox562.Name = "TextBox562"
        Me.TextBox562.Size = New System.Drawing.Size(75, 20)
        Me.TextBox562.TabIndex = 20
        Me.TextBox562.WordWrap = False
        '
        'TextBox563
        '
        Me.TextBox563.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox563.Location = New System.Drawing.Point(56, 140)
        Me.TextBox563.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox563.Name = "TextBox563"
        Me.TextBox563.Size = New System.Drawing.Size(204, 20)
        Me.TextBox563.TabIndex = 20
        Me.TextBox563.WordWrap = False
        '
        'Label623
        '
        Me.Label623.AutoSize = True
        Me.Label623.Location = New System.Drawing.Point(360, 119)
        Me.Label623.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label623.Name = "Label623"
        Me.Label623.Size = New System.Drawing.Size(89, 17)
        Me.Label623.TabIndex = 19
        Me.Label623.Text = " žemės vertė"
        '
        'Label624
        '
        Me.Label624.AutoSize = True
        Me.Label624.Location = New System.Drawing.Point(111, 119)
        Me.Label624.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label624.Name = "Label624"
        Me.Label624.Size = New System.Drawing.Size(107, 17)
        Me.Label624.TabIndex = 19
        Me.Label624.Text = "charakteristikos"
        '
        'TextBox564
        '
        Me.TextBox564.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox564.Location = New System.Drawing.Point(175, 40)
        Me.TextBox564.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox564.Name = "TextBox564"
        Me.TextBox564.Size = New System.Drawing.Size(730, 20)
        Me.TextBox564.TabIndex = 20
        Me.TextBox564.WordWrap = False
        '
        'Label625
        '
        Me.Label625.AutoSize = True
        Me.Label625.Location = New System.Drawing.Point(369, 100)
        Me.Label625.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label625.Name = "Label625"
        Me.Label625.Size = New System.Drawing.Size(76, 17)
        Me.Label625.TabIndex = 19
        Me.Label625.Text = "1 ha miško"
        '
        'Label626
        '
        Me.Label626.AutoSize = True
        Me.Label626.Location = New System.Drawing.Point(461, 100)
        Me.Label626.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label626.Name = "Label626"
        Me.Label626.Size = New System.Drawing.Size(89, 17)
        Me.Label626.TabIndex = 19
        Me.Label626.Text = "Miško žemės"
        '
        'Label627
        '
        Me.Label627.AutoSize = True
        Me.Label627.Location = New System.Drawing.Point(561, 100)
        Me.Label627.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label627.Name = "Label627"
        Me.Label627.Size = New System.Drawing.Size(90, 17)
        Me.Label627.TabIndex = 19
        Me.Label627.Text = "1 ha medynų"
        '
        'Label628
        '
        Me.Label628.AutoSize = True
        Me.Label628.Location = New System.Drawing.Point(678, 100)
        Me.Label628.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label628.Name = "Label628"
        Me.Label628.Size = New System.Drawing.Size(74, 17)
        Me.Label628.TabIndex = 19
        Me.Label628.Text = "vertė (viso"
        '
        'Label629
        '
        Me.Label629.AutoSize = True
        Me.Label629.Location = New System.Drawing.Point(280, 119)
        Me.Label629.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label629.Name = "Label629"
        Me.Label629.Size = New System.Drawing.Size(71, 17)
        Me.Label629.TabIndex = 19
        Me.Label629.Text = "Plotas, ha"
        '
        'Label630
        '
        Me.Label630.AutoSize = True
        Me.Label630.Location = New System.Drawing.Point(124, 101)
        Me.Label630.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label630.Name = "Label630"
        Me.Label630.Size = New System.Drawing.Size(84, 17)
        Me.Label630.TabIndex = 19
        Me.Label630.Text = "Sklypai ir jų "
        '
        'Label631
        '
        Me.Label631.AutoSize = True
        Me.Label631.Location = New System.Drawing.Point(4, 66)
        Me.Label631.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label631.Name = "Label631"
        Me.Label631.Size = New System.Drawing.Size(239, 17)
        Me.Label631.TabIndex = 19
        Me.Label631.Text = "3. Miško žemės ir medynų tūrio vertė"
        '
        'Label632
        '
        Me.Label632.AutoSize = True
        Me.Label632.Location = New System.Drawing.Point(4, 43)
        Me.Label632.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label632.Name = "Label632"
        Me.Label632.Size = New System.Drawing.Size(166, 17)
        Me.Label632.TabIndex = 19
        Me.Label632.Text = "2. Žemės sklypo adresas"
        '
        'TextBox565
        '
        Me.TextBox565.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox565.Location = New System.Drawing.Point(208, 10)
        Me.TextBox565.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox565.Name = "TextBox565"
        Me.TextBox565.Size = New System.Drawing.Size(697, 20)
        Me.TextBox565.TabIndex = 18
        Me.TextBox565.WordWrap = False
        '
        'Label633
        '
        Me.Label633.AutoSize = True
        Me.Label633.Location = New System.Drawing.Point(4, 13)
        Me.Label633.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label633.Name = "Label633"
        Me.Label633.Size = New System.Drawing.Size(199, 17)
        Me.Label633.TabIndex = 17
        Me.Label633.Text = "1. Savininkas arba naudotojas"
        '
        'TabPage15
        '
        Me.TabPage15.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage15.Controls.Add(Me.SK1)
        Me.TabPage15.Controls.Add(Me.SK5)
        Me.TabPage15.Controls.Add(Me.SK4)
        Me.TabPage15.Controls.Add(Me.SK3)
        Me.TabPage15.Controls.Add(Me.RichTextBox1)
        Me.TabPage15.Controls.Add(Me.SK11)
        Me.TabPage15.Controls.Add(Me.SK10)
        Me.TabPage15.Controls.Add(Me.SK8)
        Me.TabPage15.Controls.Add(Me.SK7)
        Me.TabPage15.Controls.Add(Me.SK2)
        Me.TabPage15.Controls.Add(Me.SK9)
        Me.TabPage15.Controls.Add(Me.SK6)
        Me.TabPage15.Controls.Add(Me.Label52)
        Me.TabPage15.Controls.Add(Me.Label506)
        Me.TabPage15.Controls.Add(Me.Label501)
        Me.TabPage15.Controls.Add(Me.Label57)
        Me.TabPage15.Controls.Add(Me.Label500)
        Me.TabPage15.Controls.Add(Me.Label513)
        Me.TabPage15.Controls.Add(Me.Label25)
        Me.TabPage15.Controls.Add(Me.Label499)
        Me.TabPage15.Controls.Add(Me.Label7)
        Me.TabPage15.Controls.Add(Me.Label498)
        Me.TabPage15.Controls.Add(Me.Label239)
        Me.TabPage15.Controls.Add(Me.Label235)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage15.Size = New System.Drawing.Size(880, 454)
        Me.TabPage15.TabIndex = 11
        Me.TabPage15.Text = "Skaičiavimai"
        '
        'SK5
        '
        Me.SK5.FormattingEnabled = True
        Me.SK5.Location = New System.Drawing.Point(144, 89)
        Me.SK5.Name = "SK5"
        Me.SK5.Size = New System.Drawing.Size(153, 21)
        Me.SK5.TabIndex = 7
        '
        'SK4
        '
        Me.SK4.FormattingEnabled = True
        Me.SK4.Location = New System.Drawing.Point(144, 62)
        Me.SK4.Name = "SK4"
        Me.SK4.Size = New System.Drawing.Size(153, 21)
        Me.SK4.TabIndex = 7
        '
        'SK3
        '
        Me.SK3.FormattingEnabled = True
        Me.SK3.Location = New System.Drawing.Point(144, 35)
        Me.SK3.Name = "SK3"
        Me.SK3.Size = New System.Drawing.Size(153, 21)
        Me.SK3.TabIndex = 7
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(7, 197)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(863, 250)
        Me.RichTextBox1.TabIndex = 5
        Me.RichTextBox1.Text = ""
        '
        'SK10
        '
        Me.SK10.Location = New System.Drawing.Point(144, 156)
        Me.SK10.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SK10.Name = "SK10"
        Me.SK10.Size = New System.Drawing.Size(726, 20)
        Me.SK10.TabIndex = 3
        '
        'SK8
        '
        Me.SK8.BackColor = System.Drawing.SystemColors.Info
        Me.SK8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SK8.Location = New System.Drawing.Point(600, 108)
        Me.SK8.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SK8.Name = "SK8"
        Me.SK8.ReadOnly = True
        Me.SK8.Size = New System.Drawing.Size(121, 20)
        Me.SK8.TabIndex = 2
        '
        'SK7
        '
        Me.SK7.BackColor = System.Drawing.SystemColors.Info
        Me.SK7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SK7.Location = New System.Drawing.Point(600, 84)
        Me.SK7.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SK7.Name = "SK7"
        Me.SK7.ReadOnly = True
        Me.SK7.Size = New System.Drawing.Size(121, 20)
        Me.SK7.TabIndex = 2
        '
        'SK9
        '
        Me.SK9.FormattingEnabled = True
        Me.SK9.Items.AddRange(New Object() {"Ploto paklaida neviršija maksimalios leistinos paklaidos", "Ploto paklaida viršija maksimalią leistiną paklaidą"})
        Me.SK9.Location = New System.Drawing.Point(144, 131)
        Me.SK9.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SK9.Name = "SK9"
        Me.SK9.Size = New System.Drawing.Size(726, 21)
        Me.SK9.TabIndex = 1
        '
        'SK6
        '
        Me.SK6.DataSource = Me.KartografinemedziagaBindingSource
        Me.SK6.DisplayMember = "Pavadinimas"
        Me.SK6.FormattingEnabled = True
        Me.SK6.Location = New System.Drawing.Point(600, 9)
        Me.SK6.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SK6.Name = "SK6"
        Me.SK6.Size = New System.Drawing.Size(270, 21)
        Me.SK6.TabIndex = 1
        Me.SK6.ValueMember = "ID"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(410, 181)
        Me.Label52.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(50, 13)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Atmintinė"
        '
        'Label506
        '
        Me.Label506.Location = New System.Drawing.Point(4, 159)
        Me.Label506.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label506.Name = "Label506"
        Me.Label506.Size = New System.Drawing.Size(135, 16)
        Me.Label506.TabIndex = 0
        Me.Label506.Text = "Pastabos:"
        Me.Label506.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label501
        '
        Me.Label501.Location = New System.Drawing.Point(86, 134)
        Me.Label501.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label501.Name = "Label501"
        Me.Label501.Size = New System.Drawing.Size(53, 16)
        Me.Label501.TabIndex = 0
        Me.Label501.Text = "Išvada:"
        Me.Label501.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(305, 39)
        Me.Label57.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(291, 16)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Suprojektuotas žemės sklypo plotas, m²:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label500
        '
        Me.Label500.Location = New System.Drawing.Point(305, 110)
        Me.Label500.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label500.Name = "Label500"
        Me.Label500.Size = New System.Drawing.Size(291, 16)
        Me.Label500.TabIndex = 0
        Me.Label500.Text = "Maksimali leistinoji ploto paklaida, m²:"
        Me.Label500.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label513
        '
        Me.Label513.Location = New System.Drawing.Point(302, 63)
        Me.Label513.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label513.Name = "Label513"
        Me.Label513.Size = New System.Drawing.Size(294, 16)
        Me.Label513.TabIndex = 0
        Me.Label513.Text = "Jei suform. padalinus, kitų dalių pamatuotas plotas, m²:"
        Me.Label513.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(4, 91)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(135, 16)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "3 darbo laikas ref. tinkle:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label499
        '
        Me.Label499.Location = New System.Drawing.Point(311, 85)
        Me.Label499.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label499.Name = "Label499"
        Me.Label499.Size = New System.Drawing.Size(285, 16)
        Me.Label499.TabIndex = 0
        Me.Label499.Text = "Projektinio ir pamatuoto plotų skirtumas, m²:"
        Me.Label499.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 64)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "2 darbo laikas ref. tinkle:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label498
        '
        Me.Label498.Location = New System.Drawing.Point(308, 12)
        Me.Label498.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label498.Name = "Label498"
        Me.Label498.Size = New System.Drawing.Size(288, 16)
        Me.Label498.TabIndex = 0
        Me.Label498.Text = "Kartografinė medžiaga:"
        Me.Label498.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label239
        '
        Me.Label239.Location = New System.Drawing.Point(4, 37)
        Me.Label239.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(135, 16)
        Me.Label239.TabIndex = 0
        Me.Label239.Text = "1 darbo laikas ref. tinkle:"
        Me.Label239.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label235
        '
        Me.Label235.Location = New System.Drawing.Point(4, 11)
        Me.Label235.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(135, 16)
        Me.Label235.TabIndex = 0
        Me.Label235.Text = "Referencinis tinklas:"
        Me.Label235.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage11.Controls.Add(Me.Label98)
        Me.TabPage11.Controls.Add(Me.NVCB1)
        Me.TabPage11.Controls.Add(Me.TabControl2)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage11.Size = New System.Drawing.Size(880, 454)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Nominali vertė"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label98.Location = New System.Drawing.Point(6, 434)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(560, 12)
        Me.Label98.TabIndex = 2
        Me.Label98.Text = "6,9,12 priedai vertę skaičiuoja nepriklausomai. Kai yra keli priedai, naudok juose" & _
    " esančius mygtukus ir, jei reikia, tikslink apribojimų plotus"
        '
        'NVCB1
        '
        Me.NVCB1.AutoSize = True
        Me.NVCB1.Location = New System.Drawing.Point(680, 429)
        Me.NVCB1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.NVCB1.Name = "NVCB1"
        Me.NVCB1.Size = New System.Drawing.Size(236, 30)
        Me.NVCB1.TabIndex = 1
        Me.NVCB1.Text = "Įkelti duomenis į 6,9,12 priedus"
        Me.NVCB1.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Controls.Add(Me.TabPage13)
        Me.TabControl2.Controls.Add(Me.TabPage14)
        Me.TabControl2.Controls.Add(Me.TabPage16)
        Me.TabControl2.Location = New System.Drawing.Point(4, 6)
        Me.TabControl2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(873, 422)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage12
        '
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.TabPage12.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage12.Controls.Add(Me.NV6_KD)
        Me.TabPage12.Controls.Add(Me.NV6TikZem)
        Me.TabPage12.Controls.Add(Me.NV6in9)
        Me.TabPage12.Controls.Add(Me.NVZ11)
        Me.TabPage12.Controls.Add(Me.NVZ3)
        Me.TabPage12.Controls.Add(Me.NVZ10)
        Me.TabPage12.Controls.Add(Me.NVZ22)
        Me.TabPage12.Controls.Add(Me.NVZ31)
        Me.TabPage12.Controls.Add(Me.NVZ34)
        Me.TabPage12.Controls.Add(Me.NVZ29)
        Me.TabPage12.Controls.Add(Me.NVZ25)
        Me.TabPage12.Controls.Add(Me.NVZ20)
        Me.TabPage12.Controls.Add(Me.NVZ18)
        Me.TabPage12.Controls.Add(Me.NVZ16)
        Me.TabPage12.Controls.Add(Me.NVZ14)
        Me.TabPage12.Controls.Add(Me.NVZ44)
        Me.TabPage12.Controls.Add(Me.NVZ41)
        Me.TabPage12.Controls.Add(Me.NVZ38)
        Me.TabPage12.Controls.Add(Me.NVZ46)
        Me.TabPage12.Controls.Add(Me.NVZ43)
        Me.TabPage12.Controls.Add(Me.NVZ40)
        Me.TabPage12.Controls.Add(Me.NVZ49)
        Me.TabPage12.Controls.Add(Me.NVZ48)
        Me.TabPage12.Controls.Add(Me.NVZ47)
        Me.TabPage12.Controls.Add(Me.NVZ37)
        Me.TabPage12.Controls.Add(Me.NVZ12)
        Me.TabPage12.Controls.Add(Me.NVZ33)
        Me.TabPage12.Controls.Add(Me.NVZ9)
        Me.TabPage12.Controls.Add(Me.NVZ8)
        Me.TabPage12.Controls.Add(Me.NVZ36)
        Me.TabPage12.Controls.Add(Me.NVZ32)
        Me.TabPage12.Controls.Add(Me.NVZ28)
        Me.TabPage12.Controls.Add(Me.NVZ35)
        Me.TabPage12.Controls.Add(Me.NVZ30)
        Me.TabPage12.Controls.Add(Me.NVZ27)
        Me.TabPage12.Controls.Add(Me.NVZ26)
        Me.TabPage12.Controls.Add(Me.NVZ24)
        Me.TabPage12.Controls.Add(Me.NVZ23)
        Me.TabPage12.Controls.Add(Me.NVZ21)
        Me.TabPage12.Controls.Add(Me.NVZ19)
        Me.TabPage12.Controls.Add(Me.NVZ17)
        Me.TabPage12.Controls.Add(Me.NVZ15)
        Me.TabPage12.Controls.Add(Me.NVZ45)
        Me.TabPage12.Controls.Add(Me.NVZ42)
        Me.TabPage12.Controls.Add(Me.NVZ39)
        Me.TabPage12.Controls.Add(Me.NVZ13)
        Me.TabPage12.Controls.Add(Me.NVZ7)
        Me.TabPage12.Controls.Add(Me.NVZ6)
        Me.TabPage12.Controls.Add(Me.NVZ5)
        Me.TabPage12.Controls.Add(Me.NVZ4)
        Me.TabPage12.Controls.Add(Me.NVZ2)
        Me.TabPage12.Controls.Add(Me.NVZ1)
        Me.TabPage12.Controls.Add(Me.Label167)
        Me.TabPage12.Controls.Add(Me.Label157)
        Me.TabPage12.Controls.Add(Me.Label166)
        Me.TabPage12.Controls.Add(Me.Label156)
        Me.TabPage12.Controls.Add(Me.Label208)
        Me.TabPage12.Controls.Add(Me.Label200)
        Me.TabPage12.Controls.Add(Me.Label203)
        Me.TabPage12.Controls.Add(Me.Label197)
        Me.TabPage12.Controls.Add(Me.Label175)
        Me.TabPage12.Controls.Add(Me.Label192)
        Me.TabPage12.Controls.Add(Me.Label174)
        Me.TabPage12.Controls.Add(Me.Label173)
        Me.TabPage12.Controls.Add(Me.Label199)
        Me.TabPage12.Controls.Add(Me.Label204)
        Me.TabPage12.Controls.Add(Me.Label202)
        Me.TabPage12.Controls.Add(Me.Label172)
        Me.TabPage12.Controls.Add(Me.Label196)
        Me.TabPage12.Controls.Add(Me.Label171)
        Me.TabPage12.Controls.Add(Me.Label181)
        Me.TabPage12.Controls.Add(Me.Label191)
        Me.TabPage12.Controls.Add(Me.Label180)
        Me.TabPage12.Controls.Add(Me.Label179)
        Me.TabPage12.Controls.Add(Me.Label178)
        Me.TabPage12.Controls.Add(Me.Label177)
        Me.TabPage12.Controls.Add(Me.Label176)
        Me.TabPage12.Controls.Add(Me.Label170)
        Me.TabPage12.Controls.Add(Me.Label188)
        Me.TabPage12.Controls.Add(Me.Label169)
        Me.TabPage12.Controls.Add(Me.Label168)
        Me.TabPage12.Controls.Add(Me.Label201)
        Me.TabPage12.Controls.Add(Me.Label165)
        Me.TabPage12.Controls.Add(Me.Label155)
        Me.TabPage12.Controls.Add(Me.Label154)
        Me.TabPage12.Controls.Add(Me.Label164)
        Me.TabPage12.Controls.Add(Me.Label211)
        Me.TabPage12.Controls.Add(Me.Label219)
        Me.TabPage12.Controls.Add(Me.Label218)
        Me.TabPage12.Controls.Add(Me.Label212)
        Me.TabPage12.Controls.Add(Me.Label217)
        Me.TabPage12.Controls.Add(Me.Label216)
        Me.TabPage12.Controls.Add(Me.Label215)
        Me.TabPage12.Controls.Add(Me.Label214)
        Me.TabPage12.Controls.Add(Me.Label213)
        Me.TabPage12.Controls.Add(Me.Label210)
        Me.TabPage12.Controls.Add(Me.Label163)
        Me.TabPage12.Controls.Add(Me.Label198)
        Me.TabPage12.Controls.Add(Me.Label409)
        Me.TabPage12.Controls.Add(Me.Label194)
        Me.TabPage12.Controls.Add(Me.Label205)
        Me.TabPage12.Controls.Add(Me.Label209)
        Me.TabPage12.Controls.Add(Me.Label195)
        Me.TabPage12.Controls.Add(Me.Label193)
        Me.TabPage12.Controls.Add(Me.Label190)
        Me.TabPage12.Controls.Add(Me.Label189)
        Me.TabPage12.Controls.Add(Me.Label187)
        Me.TabPage12.Controls.Add(Me.Label186)
        Me.TabPage12.Controls.Add(Me.Label185)
        Me.TabPage12.Controls.Add(Me.Label184)
        Me.TabPage12.Controls.Add(Me.Label183)
        Me.TabPage12.Controls.Add(Me.Label182)
        Me.TabPage12.Controls.Add(Me.Label161)
        Me.TabPage12.Controls.Add(Me.Label160)
        Me.TabPage12.Controls.Add(Me.Label159)
        Me.TabPage12.Controls.Add(Me.Label153)
        Me.TabPage12.Controls.Add(Me.Label152)
        Me.TabPage12.Controls.Add(Me.Label151)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage12.Size = New System.Drawing.Size(865, 396)
        Me.TabPage12.TabIndex = 0
        Me.TabPage12.Text = "6 priedas"
        '
        'NV6_KD
        '
        Me.NV6_KD.AutoSize = True
        Me.NV6_KD.Location = New System.Drawing.Point(602, 716)
        Me.NV6_KD.Name = "NV6_KD"
        Me.NV6_KD.Size = New System.Drawing.Size(233, 30)
        Me.NV6_KD.TabIndex = 18
        Me.NV6_KD.Text = "Užpildyti vertes 'Pagr. duom. 2'"
        Me.NV6_KD.UseVisualStyleBackColor = True
        '
        'NV6in9
        '
        Me.NV6in9.AutoSize = True
        Me.NV6in9.Location = New System.Drawing.Point(626, 372)
        Me.NV6in9.Name = "NV6in9"
        Me.NV6in9.Size = New System.Drawing.Size(161, 30)
        Me.NV6in9.TabIndex = 17
        Me.NV6in9.Text = "<-- vertės iš 9 priedo"
        Me.NV6in9.UseVisualStyleBackColor = True
        '
        'NVZ3
        '
        Me.NVZ3.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ3.Location = New System.Drawing.Point(273, 54)
        Me.NVZ3.Name = "NVZ3"
        Me.NVZ3.ReadOnly = True
        Me.NVZ3.Size = New System.Drawing.Size(60, 20)
        Me.NVZ3.TabIndex = 16
        Me.NVZ3.WordWrap = False
        '
        'NVZ10
        '
        Me.NVZ10.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ10.Location = New System.Drawing.Point(638, 120)
        Me.NVZ10.Name = "NVZ10"
        Me.NVZ10.Size = New System.Drawing.Size(42, 20)
        Me.NVZ10.TabIndex = 16
        Me.NVZ10.WordWrap = False
        '
        'NVZ22
        '
        Me.NVZ22.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ22.Location = New System.Drawing.Point(361, 321)
        Me.NVZ22.Name = "NVZ22"
        Me.NVZ22.Size = New System.Drawing.Size(60, 20)
        Me.NVZ22.TabIndex = 16
        Me.NVZ22.WordWrap = False
        '
        'NVZ31
        '
        Me.NVZ31.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ31.Location = New System.Drawing.Point(131, 445)
        Me.NVZ31.Name = "NVZ31"
        Me.NVZ31.ReadOnly = True
        Me.NVZ31.Size = New System.Drawing.Size(60, 20)
        Me.NVZ31.TabIndex = 16
        Me.NVZ31.WordWrap = False
        '
        'NVZ34
        '
        Me.NVZ34.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ34.Location = New System.Drawing.Point(315, 489)
        Me.NVZ34.Name = "NVZ34"
        Me.NVZ34.Size = New System.Drawing.Size(60, 20)
        Me.NVZ34.TabIndex = 16
        Me.NVZ34.WordWrap = False
        '
        'NVZ29
        '
        Me.NVZ29.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ29.Location = New System.Drawing.Point(245, 421)
        Me.NVZ29.Name = "NVZ29"
        Me.NVZ29.Size = New System.Drawing.Size(60, 20)
        Me.NVZ29.TabIndex = 16
        Me.NVZ29.WordWrap = False
        '
        'NVZ25
        '
        Me.NVZ25.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ25.Location = New System.Drawing.Point(191, 375)
        Me.NVZ25.Name = "NVZ25"
        Me.NVZ25.Size = New System.Drawing.Size(60, 20)
        Me.NVZ25.TabIndex = 16
        Me.NVZ25.WordWrap = False
        '
        'NVZ20
        '
        Me.NVZ20.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ20.Location = New System.Drawing.Point(361, 297)
        Me.NVZ20.Name = "NVZ20"
        Me.NVZ20.Size = New System.Drawing.Size(60, 20)
        Me.NVZ20.TabIndex = 16
        Me.NVZ20.WordWrap = False
        '
        'NVZ18
        '
        Me.NVZ18.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ18.Location = New System.Drawing.Point(361, 272)
        Me.NVZ18.Name = "NVZ18"
        Me.NVZ18.Size = New System.Drawing.Size(60, 20)
        Me.NVZ18.TabIndex = 16
        Me.NVZ18.WordWrap = False
        '
        'NVZ16
        '
        Me.NVZ16.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ16.Location = New System.Drawing.Point(361, 248)
        Me.NVZ16.Name = "NVZ16"
        Me.NVZ16.Size = New System.Drawing.Size(60, 20)
        Me.NVZ16.TabIndex = 16
        Me.NVZ16.WordWrap = False
        '
        'NVZ14
        '
        Me.NVZ14.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ14.Location = New System.Drawing.Point(361, 223)
        Me.NVZ14.Name = "NVZ14"
        Me.NVZ14.Size = New System.Drawing.Size(60, 20)
        Me.NVZ14.TabIndex = 16
        Me.NVZ14.WordWrap = False
        '
        'NVZ44
        '
        Me.NVZ44.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ44.Location = New System.Drawing.Point(320, 628)
        Me.NVZ44.Name = "NVZ44"
        Me.NVZ44.ReadOnly = True
        Me.NVZ44.Size = New System.Drawing.Size(72, 20)
        Me.NVZ44.TabIndex = 16
        Me.NVZ44.WordWrap = False
        '
        'NVZ41
        '
        Me.NVZ41.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ41.Location = New System.Drawing.Point(320, 604)
        Me.NVZ41.Name = "NVZ41"
        Me.NVZ41.ReadOnly = True
        Me.NVZ41.Size = New System.Drawing.Size(72, 20)
        Me.NVZ41.TabIndex = 16
        Me.NVZ41.WordWrap = False
        '
        'NVZ38
        '
        Me.NVZ38.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ38.Location = New System.Drawing.Point(320, 579)
        Me.NVZ38.Name = "NVZ38"
        Me.NVZ38.ReadOnly = True
        Me.NVZ38.Size = New System.Drawing.Size(72, 20)
        Me.NVZ38.TabIndex = 16
        Me.NVZ38.WordWrap = False
        '
        'NVZ46
        '
        Me.NVZ46.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ46.Location = New System.Drawing.Point(255, 652)
        Me.NVZ46.Name = "NVZ46"
        Me.NVZ46.Size = New System.Drawing.Size(60, 20)
        Me.NVZ46.TabIndex = 16
        Me.NVZ46.WordWrap = False
        '
        'NVZ43
        '
        Me.NVZ43.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ43.Location = New System.Drawing.Point(255, 628)
        Me.NVZ43.Name = "NVZ43"
        Me.NVZ43.Size = New System.Drawing.Size(60, 20)
        Me.NVZ43.TabIndex = 16
        Me.NVZ43.WordWrap = False
        '
        'NVZ40
        '
        Me.NVZ40.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ40.Location = New System.Drawing.Point(255, 604)
        Me.NVZ40.Name = "NVZ40"
        Me.NVZ40.Size = New System.Drawing.Size(60, 20)
        Me.NVZ40.TabIndex = 16
        Me.NVZ40.WordWrap = False
        '
        'NVZ49
        '
        Me.NVZ49.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ49.Location = New System.Drawing.Point(130, 726)
        Me.NVZ49.Name = "NVZ49"
        Me.NVZ49.Size = New System.Drawing.Size(186, 20)
        Me.NVZ49.TabIndex = 16
        Me.NVZ49.WordWrap = False
        '
        'NVZ48
        '
        Me.NVZ48.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ48.Location = New System.Drawing.Point(130, 701)
        Me.NVZ48.Name = "NVZ48"
        Me.NVZ48.Size = New System.Drawing.Size(187, 20)
        Me.NVZ48.TabIndex = 16
        Me.NVZ48.WordWrap = False
        '
        'NVZ47
        '
        Me.NVZ47.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ47.Location = New System.Drawing.Point(130, 677)
        Me.NVZ47.Name = "NVZ47"
        Me.NVZ47.Size = New System.Drawing.Size(187, 20)
        Me.NVZ47.TabIndex = 16
        Me.NVZ47.WordWrap = False
        '
        'NVZ37
        '
        Me.NVZ37.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ37.Location = New System.Drawing.Point(255, 579)
        Me.NVZ37.Name = "NVZ37"
        Me.NVZ37.Size = New System.Drawing.Size(60, 20)
        Me.NVZ37.TabIndex = 16
        Me.NVZ37.WordWrap = False
        '
        'NVZ12
        '
        Me.NVZ12.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ12.Location = New System.Drawing.Point(361, 199)
        Me.NVZ12.Name = "NVZ12"
        Me.NVZ12.Size = New System.Drawing.Size(60, 20)
        Me.NVZ12.TabIndex = 16
        Me.NVZ12.WordWrap = False
        '
        'NVZ33
        '
        Me.NVZ33.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ33.Location = New System.Drawing.Point(421, 466)
        Me.NVZ33.Name = "NVZ33"
        Me.NVZ33.Size = New System.Drawing.Size(42, 20)
        Me.NVZ33.TabIndex = 16
        Me.NVZ33.WordWrap = False
        '
        'NVZ9
        '
        Me.NVZ9.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ9.Location = New System.Drawing.Point(638, 96)
        Me.NVZ9.Name = "NVZ9"
        Me.NVZ9.ReadOnly = True
        Me.NVZ9.Size = New System.Drawing.Size(42, 20)
        Me.NVZ9.TabIndex = 16
        Me.NVZ9.WordWrap = False
        '
        'NVZ8
        '
        Me.NVZ8.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ8.Location = New System.Drawing.Point(157, 154)
        Me.NVZ8.Name = "NVZ8"
        Me.NVZ8.ReadOnly = True
        Me.NVZ8.Size = New System.Drawing.Size(57, 20)
        Me.NVZ8.TabIndex = 16
        Me.NVZ8.WordWrap = False
        '
        'NVZ36
        '
        Me.NVZ36.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ36.Location = New System.Drawing.Point(204, 533)
        Me.NVZ36.Name = "NVZ36"
        Me.NVZ36.ReadOnly = True
        Me.NVZ36.Size = New System.Drawing.Size(57, 20)
        Me.NVZ36.TabIndex = 16
        Me.NVZ36.WordWrap = False
        '
        'NVZ32
        '
        Me.NVZ32.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ32.Location = New System.Drawing.Point(253, 445)
        Me.NVZ32.Name = "NVZ32"
        Me.NVZ32.ReadOnly = True
        Me.NVZ32.Size = New System.Drawing.Size(57, 20)
        Me.NVZ32.TabIndex = 16
        Me.NVZ32.WordWrap = False
        '
        'NVZ28
        '
        Me.NVZ28.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ28.Location = New System.Drawing.Point(142, 399)
        Me.NVZ28.Name = "NVZ28"
        Me.NVZ28.Size = New System.Drawing.Size(54, 20)
        Me.NVZ28.TabIndex = 16
        Me.NVZ28.WordWrap = False
        '
        'NVZ35
        '
        Me.NVZ35.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ35.Location = New System.Drawing.Point(200, 509)
        Me.NVZ35.Name = "NVZ35"
        Me.NVZ35.ReadOnly = True
        Me.NVZ35.Size = New System.Drawing.Size(57, 20)
        Me.NVZ35.TabIndex = 16
        Me.NVZ35.WordWrap = False
        '
        'NVZ30
        '
        Me.NVZ30.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ30.Location = New System.Drawing.Point(368, 421)
        Me.NVZ30.Name = "NVZ30"
        Me.NVZ30.Size = New System.Drawing.Size(57, 20)
        Me.NVZ30.TabIndex = 16
        Me.NVZ30.WordWrap = False
        '
        'NVZ27
        '
        Me.NVZ27.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ27.Location = New System.Drawing.Point(516, 375)
        Me.NVZ27.Name = "NVZ27"
        Me.NVZ27.Size = New System.Drawing.Size(57, 20)
        Me.NVZ27.TabIndex = 16
        Me.NVZ27.WordWrap = False
        '
        'NVZ26
        '
        Me.NVZ26.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ26.Location = New System.Drawing.Point(314, 375)
        Me.NVZ26.Name = "NVZ26"
        Me.NVZ26.ReadOnly = True
        Me.NVZ26.Size = New System.Drawing.Size(57, 20)
        Me.NVZ26.TabIndex = 16
        Me.NVZ26.WordWrap = False
        '
        'NVZ24
        '
        Me.NVZ24.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ24.Location = New System.Drawing.Point(262, 348)
        Me.NVZ24.Name = "NVZ24"
        Me.NVZ24.ReadOnly = True
        Me.NVZ24.Size = New System.Drawing.Size(57, 20)
        Me.NVZ24.TabIndex = 16
        Me.NVZ24.WordWrap = False
        '
        'NVZ23
        '
        Me.NVZ23.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ23.Location = New System.Drawing.Point(458, 321)
        Me.NVZ23.Name = "NVZ23"
        Me.NVZ23.ReadOnly = True
        Me.NVZ23.Size = New System.Drawing.Size(57, 20)
        Me.NVZ23.TabIndex = 16
        Me.NVZ23.WordWrap = False
        '
        'NVZ21
        '
        Me.NVZ21.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ21.Location = New System.Drawing.Point(458, 297)
        Me.NVZ21.Name = "NVZ21"
        Me.NVZ21.ReadOnly = True
        Me.NVZ21.Size = New System.Drawing.Size(57, 20)
        Me.NVZ21.TabIndex = 16
        Me.NVZ21.WordWrap = False
        '
        'NVZ19
        '
        Me.NVZ19.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ19.Location = New System.Drawing.Point(458, 272)
        Me.NVZ19.Name = "NVZ19"
        Me.NVZ19.ReadOnly = True
        Me.NVZ19.Size = New System.Drawing.Size(57, 20)
        Me.NVZ19.TabIndex = 16
        Me.NVZ19.WordWrap = False
        '
        'NVZ17
        '
        Me.NVZ17.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ17.Location = New System.Drawing.Point(458, 248)
        Me.NVZ17.Name = "NVZ17"
        Me.NVZ17.ReadOnly = True
        Me.NVZ17.Size = New System.Drawing.Size(57, 20)
        Me.NVZ17.TabIndex = 16
        Me.NVZ17.WordWrap = False
        '
        'NVZ15
        '
        Me.NVZ15.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ15.Location = New System.Drawing.Point(458, 223)
        Me.NVZ15.Name = "NVZ15"
        Me.NVZ15.ReadOnly = True
        Me.NVZ15.Size = New System.Drawing.Size(57, 20)
        Me.NVZ15.TabIndex = 16
        Me.NVZ15.WordWrap = False
        '
        'NVZ45
        '
        Me.NVZ45.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ45.Location = New System.Drawing.Point(398, 628)
        Me.NVZ45.Name = "NVZ45"
        Me.NVZ45.ReadOnly = True
        Me.NVZ45.Size = New System.Drawing.Size(52, 20)
        Me.NVZ45.TabIndex = 16
        Me.NVZ45.WordWrap = False
        '
        'NVZ42
        '
        Me.NVZ42.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ42.Location = New System.Drawing.Point(398, 604)
        Me.NVZ42.Name = "NVZ42"
        Me.NVZ42.ReadOnly = True
        Me.NVZ42.Size = New System.Drawing.Size(52, 20)
        Me.NVZ42.TabIndex = 16
        Me.NVZ42.WordWrap = False
        '
        'NVZ39
        '
        Me.NVZ39.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ39.Location = New System.Drawing.Point(398, 579)
        Me.NVZ39.Name = "NVZ39"
        Me.NVZ39.ReadOnly = True
        Me.NVZ39.Size = New System.Drawing.Size(52, 20)
        Me.NVZ39.TabIndex = 16
        Me.NVZ39.WordWrap = False
        '
        'NVZ13
        '
        Me.NVZ13.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ13.Location = New System.Drawing.Point(458, 199)
        Me.NVZ13.Name = "NVZ13"
        Me.NVZ13.ReadOnly = True
        Me.NVZ13.Size = New System.Drawing.Size(57, 20)
        Me.NVZ13.TabIndex = 16
        Me.NVZ13.WordWrap = False
        '
        'NVZ7
        '
        Me.NVZ7.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ7.Location = New System.Drawing.Point(254, 129)
        Me.NVZ7.Name = "NVZ7"
        Me.NVZ7.ReadOnly = True
        Me.NVZ7.Size = New System.Drawing.Size(50, 20)
        Me.NVZ7.TabIndex = 16
        Me.NVZ7.WordWrap = False
        '
        'NVZ6
        '
        Me.NVZ6.BackColor = System.Drawing.SystemColors.Info
        Me.NVZ6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NVZ6.Location = New System.Drawing.Point(212, 105)
        Me.NVZ6.Name = "NVZ6"
        Me.NVZ6.ReadOnly = True
        Me.NVZ6.Size = New System.Drawing.Size(40, 20)
        Me.NVZ6.TabIndex = 16
        Me.NVZ6.WordWrap = False
        '
        'NVZ5
        '
        Me.NVZ5.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ5.Location = New System.Drawing.Point(130, 79)
        Me.NVZ5.Name = "NVZ5"
        Me.NVZ5.Size = New System.Drawing.Size(60, 20)
        Me.NVZ5.TabIndex = 16
        Me.NVZ5.WordWrap = False
        '
        'NVZ4
        '
        Me.NVZ4.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ4.Location = New System.Drawing.Point(643, 54)
        Me.NVZ4.Name = "NVZ4"
        Me.NVZ4.Size = New System.Drawing.Size(60, 20)
        Me.NVZ4.TabIndex = 16
        Me.NVZ4.WordWrap = False
        '
        'NVZ2
        '
        Me.NVZ2.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ2.Location = New System.Drawing.Point(150, 30)
        Me.NVZ2.Name = "NVZ2"
        Me.NVZ2.Size = New System.Drawing.Size(533, 20)
        Me.NVZ2.TabIndex = 16
        Me.NVZ2.WordWrap = False
        '
        'NVZ1
        '
        Me.NVZ1.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ1.Location = New System.Drawing.Point(174, 6)
        Me.NVZ1.Name = "NVZ1"
        Me.NVZ1.Size = New System.Drawing.Size(509, 20)
        Me.NVZ1.TabIndex = 16
        Me.NVZ1.WordWrap = False
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(351, 147)
        Me.Label167.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(263, 13)
        Me.Label167.TabIndex = 15
        Me.Label167.Text = "7.3 social. gamyb. potenc. įvertinti (tik mėgėjiško sodo)"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(195, 81)
        Me.Label157.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(22, 13)
        Me.Label157.TabIndex = 15
        Me.Label157.Text = "ha."
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(351, 123)
        Me.Label166.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(245, 13)
        Me.Label166.TabIndex = 15
        Me.Label166.Text = "7.2 padėčiai įvertinti kompl. urban.-ekolog. požiūriu"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(3, 81)
        Me.Label156.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(109, 13)
        Me.Label156.TabIndex = 15
        Me.Label156.Text = "kita žemė ir vandenys"
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Location = New System.Drawing.Point(4, 535)
        Me.Label208.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(188, 13)
        Me.Label208.TabIndex = 15
        Me.Label208.Text = "15. Patikslinta viso žemės sklypo vertė"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(4, 448)
        Me.Label200.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(117, 13)
        Me.Label200.TabIndex = 15
        Me.Label200.Text = "12. Viso žemės sklypo ("
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(5, 492)
        Me.Label203.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(291, 13)
        Me.Label203.TabIndex = 15
        Me.Label203.Text = "14. Rekreacijai naudojamų statinių ir įrenginių užimto sklypo ("
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(4, 423)
        Me.Label197.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(228, 13)
        Me.Label197.TabIndex = 15
        Me.Label197.Text = "11. Žemės sklype įsiterpusių ežerų ir tvenkinių ("
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(3, 377)
        Me.Label175.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(175, 13)
        Me.Label175.TabIndex = 15
        Me.Label175.Text = "10. Žemės sklype įsiterpusio miško ("
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(22, 323)
        Me.Label192.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(307, 13)
        Me.Label192.TabIndex = 15
        Me.Label192.Text = "Intensyviausio sukarstėjimo zonose IV grupės žemėje (koef. 0.6)"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(22, 299)
        Me.Label174.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(306, 13)
        Me.Label174.TabIndex = 15
        Me.Label174.Text = "Intensyviausio sukarstėjimo zonose III grupės žemėje (koef. 0.7)"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(22, 275)
        Me.Label173.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(303, 13)
        Me.Label173.TabIndex = 15
        Me.Label173.Text = "Intensyviausio sukarstėjimo zonose II grupės žemėje (koef. 0.9)"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(194, 448)
        Me.Label199.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(49, 13)
        Me.Label199.TabIndex = 15
        Me.Label199.Text = "ha) vertė"
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(22, 511)
        Me.Label204.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(165, 13)
        Me.Label204.TabIndex = 15
        Me.Label204.Text = " ekologiniam vertingumui nustatyti"
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(378, 492)
        Me.Label202.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(313, 13)
        Me.Label202.TabIndex = 15
        Me.Label202.Text = "ha) vertės priedas dėl taikomo koeficiento teritorijos rekreaciniam-"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(22, 250)
        Me.Label172.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(253, 13)
        Me.Label172.TabIndex = 15
        Me.Label172.Text = "Gamybinių objektų taršos poveikio zonoje (koef. 0.7)"
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(308, 423)
        Me.Label196.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(49, 13)
        Me.Label196.TabIndex = 15
        Me.Label196.Text = "ha) vertė"
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(22, 226)
        Me.Label171.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(321, 13)
        Me.Label171.TabIndex = 15
        Me.Label171.Text = "Paviršinio vandens telkinių pakrančių apsaugos juostoje (koef. 0.5)"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(254, 377)
        Me.Label181.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(49, 13)
        Me.Label181.TabIndex = 15
        Me.Label181.Text = "ha) vertė"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(424, 323)
        Me.Label191.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(19, 13)
        Me.Label191.TabIndex = 15
        Me.Label191.Text = "ha"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(424, 299)
        Me.Label180.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(19, 13)
        Me.Label180.TabIndex = 15
        Me.Label180.Text = "ha"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(424, 275)
        Me.Label179.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(19, 13)
        Me.Label179.TabIndex = 15
        Me.Label179.Text = "ha"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(424, 250)
        Me.Label178.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(19, 13)
        Me.Label178.TabIndex = 15
        Me.Label178.Text = "ha"
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(424, 226)
        Me.Label177.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(19, 13)
        Me.Label177.TabIndex = 15
        Me.Label177.Text = "ha"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(424, 202)
        Me.Label176.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(19, 13)
        Me.Label176.TabIndex = 15
        Me.Label176.Text = "ha"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(22, 202)
        Me.Label170.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(262, 13)
        Me.Label170.TabIndex = 15
        Me.Label170.Text = "Vandenviečių sanitarinės apsaugos zonose (koef. 0.5)"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(5, 350)
        Me.Label188.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(243, 13)
        Me.Label188.TabIndex = 15
        Me.Label188.Text = "9. Apskaičiuota žemės ūkio paskirties žemės vertė"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(4, 179)
        Me.Label169.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(461, 13)
        Me.Label169.TabIndex = 15
        Me.Label169.Text = "8. Bazinės vertės mažinimas dėl žemės naudojimo ir ūkinės veiklos apribojimų bei a" & _
    "plinkos taršos:"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(336, 79)
        Me.Label168.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(119, 13)
        Me.Label168.TabIndex = 15
        Me.Label168.Text = "7. Pataisos koeficientai:"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(4, 469)
        Me.Label201.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(390, 13)
        Me.Label201.TabIndex = 15
        Me.Label201.Text = "13. Pataisos koeficientas teritorijos rekreaciniam-ekologiniam vertingumui nustat" & _
    "yti"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(351, 98)
        Me.Label165.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(264, 13)
        Me.Label165.TabIndex = 15
        Me.Label165.Text = "7.1 nuotoliui nuo m. mstl. sav. bei apskr. centro įvertinti"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(706, 57)
        Me.Label155.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(22, 13)
        Me.Label155.TabIndex = 15
        Me.Label155.Text = "ha,"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(336, 57)
        Me.Label154.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(287, 13)
        Me.Label154.TabIndex = 15
        Me.Label154.Text = "ha, iš jo žemės ūkio naudmenos, kelių, pastatų užimta žemė"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(217, 156)
        Me.Label164.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(16, 13)
        Me.Label164.TabIndex = 15
        Me.Label164.Text = "€."
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Location = New System.Drawing.Point(397, 560)
        Me.Label211.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(52, 13)
        Me.Label211.TabIndex = 15
        Me.Label211.Text = "K1,K2,K3"
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(68, 728)
        Me.Label219.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(45, 13)
        Me.Label219.TabIndex = 15
        Me.Label219.Text = "Numeris"
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Location = New System.Drawing.Point(24, 704)
        Me.Label218.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(90, 13)
        Me.Label218.TabIndex = 15
        Me.Label218.Text = "Vardas ir pavardė"
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(322, 560)
        Me.Label212.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(63, 13)
        Me.Label212.TabIndex = 15
        Me.Label212.Text = "nuotolis, km"
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Location = New System.Drawing.Point(68, 679)
        Me.Label217.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(48, 13)
        Me.Label217.TabIndex = 15
        Me.Label217.Text = "Pareigos"
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Location = New System.Drawing.Point(186, 655)
        Me.Label216.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(57, 13)
        Me.Label216.TabIndex = 15
        Me.Label216.Text = "be dangos"
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Location = New System.Drawing.Point(69, 631)
        Me.Label215.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(174, 13)
        Me.Label215.TabIndex = 15
        Me.Label215.Text = "su danga nuo apskrities centro (K3)"
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Location = New System.Drawing.Point(52, 606)
        Me.Label214.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(191, 13)
        Me.Label214.TabIndex = 15
        Me.Label214.Text = "su danga nuo savivaldybes centro (K2)"
    End Sub
End Class

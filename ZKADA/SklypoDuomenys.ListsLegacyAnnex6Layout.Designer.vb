Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SklypoDuomenys))
        Me.SDATA.FullRowSelect = True
        Me.SDATA.GridLines = True
        Me.SDATA.HideSelection = False
        Me.SDATA.Location = New System.Drawing.Point(3, 6)
        Me.SDATA.MultiSelect = False
        Me.SDATA.Name = "SDATA"
        Me.SDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SDATA.Size = New System.Drawing.Size(871, 233)
        Me.SDATA.TabIndex = 0
        Me.SDATA.TileSize = New System.Drawing.Size(1, 1)
        Me.ToolTip1.SetToolTip(Me.SDATA, "Spragtelk dešinį pelės klavišą, kad pridėti arba ištrinti duomenis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Du kartus spragtelk duom" & _
        "enų eilutę ir įvesk arba redaguok tvarkyklėje")
        Me.SDATA.UseCompatibleStateImageBehavior = False
        Me.SDATA.View = System.Windows.Forms.View.Details
        Me.ColumnHeader1.Text = "Nr."
        Me.ColumnHeader1.Width = 30
        Me.ColumnHeader2.Text = "Įm. kodas"
        Me.ColumnHeader3.Text = "J. a. pavad."
        Me.ColumnHeader3.Width = 90
        Me.ColumnHeader4.Text = "Vadovo par."
        Me.ColumnHeader4.Width = 70
        Me.ColumnHeader5.Text = "Vardas, pavardė"
        Me.ColumnHeader5.Width = 100
        Me.ColumnHeader6.Text = ""
        Me.ColumnHeader6.Width = 0
        Me.ColumnHeader7.Text = "S. vardas ir pavardė"
        Me.ColumnHeader7.Width = 100
        Me.ColumnHeader8.Text = "Įgaliojimas"
        Me.ColumnHeader8.Width = 80
        Me.ColumnHeader9.Text = "I_PRA"
        Me.ColumnHeader9.Width = 40
        Me.ColumnHeader10.Text = "Plotas"
        Me.ColumnHeader10.Width = 40
        Me.ColumnHeader11.Text = "I_PRB"
        Me.ColumnHeader11.Width = 40
        Me.ColumnHeader12.Text = "Plotas"
        Me.ColumnHeader12.Width = 40
        Me.ColumnHeader13.Text = "I_VA"
        Me.ColumnHeader13.Width = 40
        Me.ColumnHeader14.Text = "Plotas"
        Me.ColumnHeader14.Width = 40
        Me.ColumnHeader15.Text = "I_VB"
        Me.ColumnHeader15.Width = 40
        Me.ColumnHeader16.Text = "Plotas"
        Me.ColumnHeader16.Width = 40
        Me.ColumnHeader17.Text = "Įgaliotinis"
        Me.ColumnHeader17.Width = 70
        Me.ColumnHeader95.Text = "Adresas"
        Me.ColumnHeader96.Text = "Įgal. adresas"
        Me.ColumnHeader23.Text = "Kvietimas"
        Me.ColumnHeader27.Text = "J. a. pav. kilm."
        Me.ColumnHeader28.Text = "Vard, pavard. kilm."
        Me.ColumnHeader29.Text = "S. vard., pavard. kilm."
        '
        'SavininkaiContextMenu
        '
        Me.SavininkaiContextMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.SavininkaiContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IštrintiToolStripMenuItem, Me.PridėtiToolStripMenuItem1})
        Me.SavininkaiContextMenu.Name = "SavininkaiContextMenu"
        Me.SavininkaiContextMenu.Size = New System.Drawing.Size(109, 48)
        '
        'IštrintiToolStripMenuItem
        '
        Me.IštrintiToolStripMenuItem.Name = "IštrintiToolStripMenuItem"
        Me.IštrintiToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.IštrintiToolStripMenuItem.Text = "Ištrinti"
        '
        'PridėtiToolStripMenuItem1
        '
        Me.PridėtiToolStripMenuItem1.Name = "PridėtiToolStripMenuItem1"
        Me.PridėtiToolStripMenuItem1.Size = New System.Drawing.Size(108, 22)
        Me.PridėtiToolStripMenuItem1.Text = "Pridėti"
        '
        'S18
        '
        Me.S18.FormattingEnabled = True
        Me.S18.Location = New System.Drawing.Point(465, 179)
        Me.S18.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S18.Name = "S18"
        Me.S18.Size = New System.Drawing.Size(342, 21)
        Me.S18.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.S18, "Pildyti jei atstovauja savininko įgaliotasis asmuo")
        '
        'S16
        '
        Me.S16.Location = New System.Drawing.Point(190, 156)
        Me.S16.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S16.Name = "S16"
        Me.S16.Size = New System.Drawing.Size(266, 20)
        Me.S16.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.S16, "Pildyti jei atstovauja savininko įgaliotasis asmuo")
        '
        'S2
        '
        Me.S2.Location = New System.Drawing.Point(191, 12)
        Me.S2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S2.Name = "S2"
        Me.S2.Size = New System.Drawing.Size(265, 20)
        Me.S2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.S2, "Pildyti jei savininkas juridinis asmuo")
        '
        'S19
        '
        Me.S19.FormattingEnabled = True
        Me.S19.Items.AddRange(New Object() {"", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00"})
        Me.S19.Location = New System.Drawing.Point(579, 84)
        Me.S19.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S19.Name = "S19"
        Me.S19.Size = New System.Drawing.Size(107, 21)
        Me.S19.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.S19, "Jei laikas nurodytas, bus generuojamas kvietimas savininkui")
        '
        'KVDATA
        '
        Me.KVDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KVDATA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader81, Me.ColumnHeader82, Me.ColumnHeader83, Me.ColumnHeader84, Me.ColumnHeader85, Me.ColumnHeader86, Me.ColumnHeader87, Me.ColumnHeader88, Me.ColumnHeader89, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader110, Me.ColumnHeader111, Me.ColumnHeader112})
        Me.KVDATA.ContextMenuStrip = Me.KvietimaiContextMenu
        Me.KVDATA.FullRowSelect = True
        Me.KVDATA.GridLines = True
        Me.KVDATA.HideSelection = False
        Me.KVDATA.Location = New System.Drawing.Point(6, 6)
        Me.KVDATA.MultiSelect = False
        Me.KVDATA.Name = "KVDATA"
        Me.KVDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KVDATA.Size = New System.Drawing.Size(871, 253)
        Me.KVDATA.TabIndex = 1
        Me.KVDATA.TileSize = New System.Drawing.Size(1, 1)
        Me.ToolTip1.SetToolTip(Me.KVDATA, "Spragtelk dešinį pelės klavišą, kad pridėti arba ištrinti duomenis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Du kartus spragtelk duom" & _
        "enų eilutę ir įvesk arba redaguok tvarkyklėje" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kviestinio asmens gretimybės aprašomos atska" & _
        "romis eilutėmis!")
        Me.KVDATA.UseCompatibleStateImageBehavior = False
        Me.KVDATA.View = System.Windows.Forms.View.Details
        Me.ColumnHeader81.Text = "Nr."
        Me.ColumnHeader81.Width = 30
        Me.ColumnHeader82.Text = "Kviestinis asmuo"
        Me.ColumnHeader82.Width = 100
        Me.ColumnHeader83.Text = "Kviestinio asmens adresas"
        Me.ColumnHeader83.Width = 180
        Me.ColumnHeader84.Text = "Gretimybės pavadinimas / adresas"
        Me.ColumnHeader84.Width = 200
        Me.ColumnHeader85.Text = "Ž. data"
        Me.ColumnHeader86.Text = "Ž. laikas"
        Me.ColumnHeader87.Text = "Vokas"
        Me.ColumnHeader87.Width = 50
        Me.ColumnHeader88.Text = "Išsiųstas"
        Me.ColumnHeader89.Text = "Fragmentas"
        Me.ColumnHeader89.Width = 50
        Me.ColumnHeader24.Text = "Atstovauja"
        Me.ColumnHeader25.Text = "Gret. skl. tipas"
        Me.ColumnHeader26.Text = "Gret. skl. Nr."
        Me.ColumnHeader110.Text = "KV data"
        Me.ColumnHeader111.Text = "KV Nr."
        Me.ColumnHeader112.Text = "Ribų akte"
        '
        'KvietimaiContextMenu
        '
        Me.KvietimaiContextMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.KvietimaiContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IštrintiToolStripMenuItem1, Me.PridėtiToolStripMenuItem2})
        Me.KvietimaiContextMenu.Name = "KvietimaiContextMenu"
        Me.KvietimaiContextMenu.Size = New System.Drawing.Size(109, 48)
        '
        'IštrintiToolStripMenuItem1
        '
        Me.IštrintiToolStripMenuItem1.Name = "IštrintiToolStripMenuItem1"
        Me.IštrintiToolStripMenuItem1.Size = New System.Drawing.Size(108, 22)
        Me.IštrintiToolStripMenuItem1.Text = "Ištrinti"
        '
        'PridėtiToolStripMenuItem2
        '
        Me.PridėtiToolStripMenuItem2.Name = "PridėtiToolStripMenuItem2"
        Me.PridėtiToolStripMenuItem2.Size = New System.Drawing.Size(108, 22)
        Me.PridėtiToolStripMenuItem2.Text = "Pridėti"
        '
        'K1
        '
        Me.K1.FormattingEnabled = True
        Me.K1.Location = New System.Drawing.Point(54, 34)
        Me.K1.Name = "K1"
        Me.K1.Size = New System.Drawing.Size(326, 21)
        Me.K1.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.K1, resources.GetString("K1.ToolTip"))
        '
        'S6
        '
        Me.S6.Location = New System.Drawing.Point(191, 108)
        Me.S6.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S6.Name = "S6"
        Me.S6.Size = New System.Drawing.Size(265, 20)
        Me.S6.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.S6, "Jeigu yra įg. asm. rašyk vardininko ir kilmininko" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "linksniais atskyręs simboliu ""/"".")
        '
        'S20
        '
        Me.S20.Location = New System.Drawing.Point(191, 36)
        Me.S20.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S20.Name = "S20"
        Me.S20.Size = New System.Drawing.Size(265, 20)
        Me.S20.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.S20, "Pildyti jei atstovauja savininko įgaliotasis asmuo")
        '
        'S21
        '
        Me.S21.Location = New System.Drawing.Point(191, 84)
        Me.S21.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S21.Name = "S21"
        Me.S21.Size = New System.Drawing.Size(265, 20)
        Me.S21.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.S21, "Pildyti jei atstovauja savininko įgaliotasis asmuo")
        '
        'S22
        '
        Me.S22.Location = New System.Drawing.Point(191, 132)
        Me.S22.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S22.Name = "S22"
        Me.S22.Size = New System.Drawing.Size(265, 20)
        Me.S22.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.S22, "Pildyti jei atstovauja savininko įgaliotasis asmuo")
        '
        'STDATA
        '
        Me.STDATA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.STDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.STDATA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader94, Me.ColumnHeader107, Me.ColumnHeader108})
        Me.STDATA.ContextMenuStrip = Me.StatiniaiContextMenu
        Me.STDATA.FullRowSelect = True
        Me.STDATA.GridLines = True
        Me.STDATA.HideSelection = False
        Me.STDATA.Location = New System.Drawing.Point(3, 3)
        Me.STDATA.MultiSelect = False
        Me.STDATA.Name = "STDATA"
        Me.STDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.STDATA.Size = New System.Drawing.Size(874, 333)
        Me.STDATA.TabIndex = 0
        Me.STDATA.TileSize = New System.Drawing.Size(1, 1)
        Me.ToolTip1.SetToolTip(Me.STDATA, "Spragtelk dešinį pelės klavišą, kad pridėti arba ištrinti duomenis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Du kartus spragtelk duom" & _
        "enų eilutę ir įvesk arba redaguok tvarkyklėje")
        Me.STDATA.UseCompatibleStateImageBehavior = False
        Me.STDATA.View = System.Windows.Forms.View.Details
        Me.ColumnHeader18.Text = "Nr."
        Me.ColumnHeader18.Width = 30
        Me.ColumnHeader19.Text = "Statinio pavadinimas"
        Me.ColumnHeader19.Width = 280
        Me.ColumnHeader20.Text = "Paž. plane"
        Me.ColumnHeader20.Width = 90
        Me.ColumnHeader21.Text = "Paž. k. m. b."
        Me.ColumnHeader21.Width = 90
        Me.ColumnHeader22.Text = "Unikalus Nr."
        Me.ColumnHeader22.Width = 80
        Me.ColumnHeader94.Text = ""
        Me.ColumnHeader94.Width = 0
        Me.ColumnHeader107.Text = ""
        Me.ColumnHeader107.Width = 0
        Me.ColumnHeader108.Text = "Savininko vard., pavard., (pavad.), kai stat. nepr. žem. sav."
        Me.ColumnHeader108.Width = 300
        '
        'StatiniaiContextMenu
        '
        Me.StatiniaiContextMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatiniaiContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IštrintiToolStripMenuItem2, Me.PridėtiToolStripMenuItem3})
        Me.StatiniaiContextMenu.Name = "StatiniaiContextMenu"
        Me.StatiniaiContextMenu.Size = New System.Drawing.Size(109, 48)
        '
        'IštrintiToolStripMenuItem2
        '
        Me.IštrintiToolStripMenuItem2.Name = "IštrintiToolStripMenuItem2"
        Me.IštrintiToolStripMenuItem2.Size = New System.Drawing.Size(108, 22)
        Me.IštrintiToolStripMenuItem2.Text = "Ištrinti"
        '
        'PridėtiToolStripMenuItem3
        '
        Me.PridėtiToolStripMenuItem3.Name = "PridėtiToolStripMenuItem3"
        Me.PridėtiToolStripMenuItem3.Size = New System.Drawing.Size(108, 22)
        Me.PridėtiToolStripMenuItem3.Text = "Pridėti"
        '
        'ADATA
        '
        Me.ADATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ADATA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader109})
        Me.ADATA.ContextMenuStrip = Me.ApribojimaiContextMenu
        Me.ADATA.FullRowSelect = True
        Me.ADATA.GridLines = True
        Me.ADATA.HideSelection = False
        Me.ADATA.Location = New System.Drawing.Point(3, 3)
        Me.ADATA.MultiSelect = False
        Me.ADATA.Name = "ADATA"
        Me.ADATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ADATA.Size = New System.Drawing.Size(874, 325)
        Me.ADATA.TabIndex = 0
        Me.ADATA.TileSize = New System.Drawing.Size(1, 1)
        Me.ToolTip1.SetToolTip(Me.ADATA, "Spragtelk dešinį pelės klavišą, kad pridėti arba ištrinti duomenis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Du kartus spragtelk duom" & _
        "enų eilutę ir įvesk arba redaguok tvarkyklėje")
        Me.ADATA.UseCompatibleStateImageBehavior = False
        Me.ADATA.View = System.Windows.Forms.View.Details
        Me.ColumnHeader34.Text = "Nr."
        Me.ColumnHeader34.Width = 30
        Me.ColumnHeader35.Text = "Kodas"
        Me.ColumnHeader36.Text = "Teritorijos pavadinimas"
        Me.ColumnHeader36.Width = 640
        Me.ColumnHeader37.Text = "Plotas, m²"
        Me.ColumnHeader37.Width = 70
        Me.ColumnHeader109.Text = "7 priede"
        '
        'ApribojimaiContextMenu
        '
        Me.ApribojimaiContextMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ApribojimaiContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IštrintiToolStripMenuItem3, Me.PridetiToolStripMenuItem1, Me.ĮkeltiToolStripMenuItem2})
        Me.ApribojimaiContextMenu.Name = "ApribojimaiContextMenu"
        Me.ApribojimaiContextMenu.Size = New System.Drawing.Size(109, 70)
        '
        'IštrintiToolStripMenuItem3
        '
        Me.IštrintiToolStripMenuItem3.Name = "IštrintiToolStripMenuItem3"
        Me.IštrintiToolStripMenuItem3.Size = New System.Drawing.Size(108, 22)
        Me.IštrintiToolStripMenuItem3.Text = "Ištrinti"
        '
        'PridetiToolStripMenuItem1
        '
        Me.PridetiToolStripMenuItem1.Name = "PridetiToolStripMenuItem1"
        Me.PridetiToolStripMenuItem1.Size = New System.Drawing.Size(108, 22)
        Me.PridetiToolStripMenuItem1.Text = "Pridėti"
        '
        'ĮkeltiToolStripMenuItem2
        '
        Me.ĮkeltiToolStripMenuItem2.Name = "ĮkeltiToolStripMenuItem2"
        Me.ĮkeltiToolStripMenuItem2.Size = New System.Drawing.Size(108, 22)
        Me.ĮkeltiToolStripMenuItem2.Text = "Įkelti"
        '
        'SRDATA
        '
        Me.SRDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SRDATA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader93})
        Me.SRDATA.ContextMenuStrip = Me.ServitutaiContextMenu
        Me.SRDATA.FullRowSelect = True
        Me.SRDATA.GridLines = True
        Me.SRDATA.HideSelection = False
        Me.SRDATA.Location = New System.Drawing.Point(3, 3)
        Me.SRDATA.MultiSelect = False
        Me.SRDATA.Name = "SRDATA"
        Me.SRDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SRDATA.Size = New System.Drawing.Size(874, 351)
        Me.SRDATA.TabIndex = 0
        Me.SRDATA.TileSize = New System.Drawing.Size(1, 1)
        Me.ToolTip1.SetToolTip(Me.SRDATA, "Spragtelk dešinį pelės klavišą, kad pridėti arba ištrinti duomenis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Du kartus spragtelk duom" & _
        "enų eilutę ir įvesk arba redaguok tvarkyklėje")
        Me.SRDATA.UseCompatibleStateImageBehavior = False
        Me.SRDATA.View = System.Windows.Forms.View.Details
        Me.ColumnHeader42.Text = "Nr."
        Me.ColumnHeader42.Width = 30
        Me.ColumnHeader43.Text = "Kodas"
        Me.ColumnHeader44.Text = "Servituto pavadinimas"
        Me.ColumnHeader44.Width = 360
        Me.ColumnHeader45.Text = "Žymėjimas"
        Me.ColumnHeader45.Width = 80
        Me.ColumnHeader46.Text = "Pastabos"
        Me.ColumnHeader46.Width = 180
        Me.ColumnHeader47.Text = "Plotas, m²"
        Me.ColumnHeader47.Width = 80
        Me.ColumnHeader93.Text = "Numatomas"
        Me.ColumnHeader93.Width = 70
        '
        'ServitutaiContextMenu
        '
        Me.ServitutaiContextMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ServitutaiContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IštrintiToolStripMenuItem4, Me.PridėtiToolStripMenuItem4})
        Me.ServitutaiContextMenu.Name = "ServitutaiContextMenu"
        Me.ServitutaiContextMenu.Size = New System.Drawing.Size(109, 48)
        '
        'IštrintiToolStripMenuItem4
        '
        Me.IštrintiToolStripMenuItem4.Name = "IštrintiToolStripMenuItem4"
        Me.IštrintiToolStripMenuItem4.Size = New System.Drawing.Size(108, 22)
        Me.IštrintiToolStripMenuItem4.Text = "Ištrinti"
        '
        'PridėtiToolStripMenuItem4
        '
        Me.PridėtiToolStripMenuItem4.Name = "PridėtiToolStripMenuItem4"
        Me.PridėtiToolStripMenuItem4.Size = New System.Drawing.Size(108, 22)
        Me.PridėtiToolStripMenuItem4.Text = "Pridėti"
        '
        'NBdata
        '
        Me.NBdata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NBdata.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader38, Me.ColumnHeader90, Me.ColumnHeader91, Me.ColumnHeader92})
        Me.NBdata.ContextMenuStrip = Me.NasumoContextMenu
        Me.NBdata.FullRowSelect = True
        Me.NBdata.GridLines = True
        Me.NBdata.HideSelection = False
        Me.NBdata.Location = New System.Drawing.Point(3, 5)
        Me.NBdata.MultiSelect = False
        Me.NBdata.Name = "NBdata"
        Me.NBdata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NBdata.Size = New System.Drawing.Size(858, 292)
        Me.NBdata.TabIndex = 0
        Me.NBdata.TileSize = New System.Drawing.Size(1, 1)
        Me.ToolTip1.SetToolTip(Me.NBdata, "Spragtelk dešinį pelės klavišą, kad pridėti arba ištrinti duomenis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Du kartus spragtelk duom" & _
        "enų eilutę ir įvesk arba redaguok tvarkyklėje")
        Me.NBdata.UseCompatibleStateImageBehavior = False
        Me.NBdata.View = System.Windows.Forms.View.Details
        Me.ColumnHeader38.Text = "Nr."
        Me.ColumnHeader38.Width = 30
        Me.ColumnHeader90.Text = "Kontūro Nr."
        Me.ColumnHeader90.Width = 150
        Me.ColumnHeader91.Text = "Našumo balas"
        Me.ColumnHeader91.Width = 150
        Me.ColumnHeader92.Text = "Plotas, m²"
        Me.ColumnHeader92.Width = 150
        '
        'NasumoContextMenu
        '
        Me.NasumoContextMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.NasumoContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IštrintiToolStripMenuItem5, Me.PridėtiToolStripMenuItem5, Me.ĮkeltiToolStripMenuItem1})
        Me.NasumoContextMenu.Name = "NasumoContextMenu"
        Me.NasumoContextMenu.Size = New System.Drawing.Size(109, 70)
        '
        'IštrintiToolStripMenuItem5
        '
        Me.IštrintiToolStripMenuItem5.Name = "IštrintiToolStripMenuItem5"
        Me.IštrintiToolStripMenuItem5.Size = New System.Drawing.Size(108, 22)
        Me.IštrintiToolStripMenuItem5.Text = "Ištrinti"
        '
        'PridėtiToolStripMenuItem5
        '
        Me.PridėtiToolStripMenuItem5.Name = "PridėtiToolStripMenuItem5"
        Me.PridėtiToolStripMenuItem5.Size = New System.Drawing.Size(108, 22)
        Me.PridėtiToolStripMenuItem5.Text = "Pridėti"
        '
        'ĮkeltiToolStripMenuItem1
        '
        Me.ĮkeltiToolStripMenuItem1.Name = "ĮkeltiToolStripMenuItem1"
        Me.ĮkeltiToolStripMenuItem1.Size = New System.Drawing.Size(108, 22)
        Me.ĮkeltiToolStripMenuItem1.Text = "Įkelti"
        '
        'A4
        '
        Me.A4.FormattingEnabled = True
        Me.A4.Items.AddRange(New Object() {"Taip", "Ne"})
        Me.A4.Location = New System.Drawing.Point(696, 63)
        Me.A4.Name = "A4"
        Me.A4.Size = New System.Drawing.Size(70, 21)
        Me.A4.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.A4, "Jeigu taip, pildoma žemės sklypo, patenkančio į" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nustatytas teritorijas, kuriose taikomos specia" & _
        "liosios" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " žemės naudojimo sąlygos, plane")
        '
        'ST4
        '
        Me.ST4.Location = New System.Drawing.Point(764, 35)
        Me.ST4.Name = "ST4"
        Me.ST4.Size = New System.Drawing.Size(101, 20)
        Me.ST4.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ST4, "Jeigu langelis neužpildytas, statinio būsena bus ""neregistruotas""")
        '
        'R8
        '
        Me.R8.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R8.Location = New System.Drawing.Point(452, 67)
        Me.R8.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R8.MaxLength = 12
        Me.R8.Name = "R8"
        Me.R8.Size = New System.Drawing.Size(180, 20)
        Me.R8.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.R8, "Jei yra - 12-ženklis skaičius, pvz. 111122223333" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jei nėra - 8-ženklis skaičius, pvz. 11112222")
        '
        'R9
        '
        Me.R9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.R9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.R9.FormattingEnabled = True
        Me.R9.Location = New System.Drawing.Point(452, 91)
        Me.R9.MaxLength = 12
        Me.R9.Name = "R9"
        Me.R9.Size = New System.Drawing.Size(180, 21)
        Me.R9.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.R9, "Jei yra - 12-ženklis skaičius, pvz. 111122223333" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jei nėra - tuščia")
        '
        'K12
        '
        Me.K12.FormattingEnabled = True
        Me.K12.Location = New System.Drawing.Point(428, 159)
        Me.K12.Name = "K12"
        Me.K12.Size = New System.Drawing.Size(107, 21)
        Me.K12.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.K12, resources.GetString("K12.ToolTip"))
        '
        'K13
        '
        Me.K13.BackColor = System.Drawing.Color.Bisque
        Me.K13.FormattingEnabled = True
        Me.K13.Location = New System.Drawing.Point(571, 159)
        Me.K13.Name = "K13"
        Me.K13.Size = New System.Drawing.Size(121, 21)
        Me.K13.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.K13, resources.GetString("K13.ToolTip"))
        '
        'SK1
        '
        Me.SK1.FormattingEnabled = True
        Me.SK1.Location = New System.Drawing.Point(600, 35)
        Me.SK1.Name = "SK1"
        Me.SK1.Size = New System.Drawing.Size(121, 21)
        Me.SK1.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.SK1, "Įveskite plotą, nuo kurio bus skaičiuojama" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "maksimali leistinoji ploto paklaida" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "(jei žemės sklypas suformuotas padalinus - plotas prieš padalinimą)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'R72
        '
        Me.R72.FormattingEnabled = True
        Me.R72.Location = New System.Drawing.Point(130, 235)
        Me.R72.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.R72.Name = "R72"
        Me.R72.Size = New System.Drawing.Size(502, 21)
        Me.R72.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.R72, "Įkeliamas į titulinį lapą ""01_T1""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ir sutartį ""03_SUT""")
        '
        'R62
        '
        Me.R62.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.R62.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.R62.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R62.DataSource = Me.VadovaudamasisBindingSource
        Me.R62.DisplayMember = "Vadovaudamasis"
        Me.R62.DropDownWidth = 298
        Me.R62.FormattingEnabled = True
        Me.R62.Location = New System.Drawing.Point(11, 21)
        Me.R62.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R62.Name = "R62"
        Me.R62.Size = New System.Drawing.Size(422, 21)
        Me.R62.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.R62, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "Deš. pelės kl. - redaguoti DB")
        Me.R62.ValueMember = "ID"
        '
        'VadovaudamasisBindingSource
        '
        Me.VadovaudamasisBindingSource.DataMember = "vadovaudamasis"
        Me.VadovaudamasisBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'NumUpDown_RA
        '
        Me.NumUpDown_RA.Location = New System.Drawing.Point(100, 96)
        Me.NumUpDown_RA.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumUpDown_RA.Name = "NumUpDown_RA"
        Me.NumUpDown_RA.Size = New System.Drawing.Size(90, 20)
        Me.NumUpDown_RA.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.NumUpDown_RA, "Pirmam aktui nurodomas ""1""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jei ženklinimas užtrunka daugiau dienų" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nurodomas akto eilės nume" & _
        "ris.")
        Me.NumUpDown_RA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'R20
        '
        Me.R20.Location = New System.Drawing.Point(487, 99)
        Me.R20.Name = "R20"
        Me.R20.Size = New System.Drawing.Size(100, 20)
        Me.R20.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.R20, "įrašomas būdui priskirtos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "žemės sklypo dalies plotas, m²")
        '
        'R18
        '
        Me.R18.Location = New System.Drawing.Point(487, 72)
        Me.R18.Name = "R18"
        Me.R18.Size = New System.Drawing.Size(100, 20)
        Me.R18.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.R18, "įrašomas būdui priskirtos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "žemės sklypo dalies plotas, m²")
        '
        'SK11
        '
        Me.SK11.Location = New System.Drawing.Point(600, 60)
        Me.SK11.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SK11.Name = "SK11"
        Me.SK11.Size = New System.Drawing.Size(121, 20)
        Me.SK11.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.SK11, "Įveskite bendrą visų dalių plotą")
        '
        'R26
        '
        Me.R26.DropDownWidth = 650
        Me.R26.FormattingEnabled = True
        Me.R26.Items.AddRange(New Object() {""})
        Me.R26.Location = New System.Drawing.Point(9, 362)
        Me.R26.Name = "R26"
        Me.R26.Size = New System.Drawing.Size(626, 21)
        Me.R26.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.R26, "Pastaba dėl inžinerinių tinklų neprivaloma")
        '
        'GPSimtuvaiBindingSource
        '
        Me.GPSimtuvaiBindingSource.DataMember = "GPS_imtuvai"
        Me.GPSimtuvaiBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'TacheometraiBindingSource
        '
        Me.TacheometraiBindingSource.DataMember = "tacheometrai"
        Me.TacheometraiBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'R29
        '
        Me.R29.FormattingEnabled = True
        Me.R29.Location = New System.Drawing.Point(100, 173)
        Me.R29.Name = "R29"
        Me.R29.Size = New System.Drawing.Size(90, 21)
        Me.R29.TabIndex = 16
        '
        'R27
        '
        Me.R27.FormattingEnabled = True
        Me.R27.Location = New System.Drawing.Point(100, 201)
        Me.R27.Name = "R27"
        Me.R27.Size = New System.Drawing.Size(90, 21)
        Me.R27.TabIndex = 16
        '
        'K3
        '
        Me.K3.FormattingEnabled = True
        Me.K3.Location = New System.Drawing.Point(389, 78)
        Me.K3.Name = "K3"
        Me.K3.Size = New System.Drawing.Size(478, 21)
        Me.K3.TabIndex = 23
        '
        'Label520
        '
        Me.Label520.AutoSize = True
        Me.Label520.Location = New System.Drawing.Point(63, 107)
        Me.Label520.Name = "Label520"
        Me.Label520.Size = New System.Drawing.Size(488, 13)
        Me.Label520.TabIndex = 12
        Me.Label520.Text = "Šį dokumentą patvirtinęs viešojo administravimo subjektas ir patvirtinusio asmens " & _
    "pareigos (kilmininkas)"
        '
        'R36
        '
        Me.R36.BackColor = System.Drawing.SystemColors.Info
        Me.R36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.R36.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BudasBindingSource, "Paskirtis", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.R36.Location = New System.Drawing.Point(66, 19)
        Me.R36.Name = "R36"
        Me.R36.ReadOnly = True
        Me.R36.Size = New System.Drawing.Size(521, 20)
        Me.R36.TabIndex = 0
        '
        'BudasBindingSource
        '
        Me.BudasBindingSource.DataMember = "budas"
        Me.BudasBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'R37
        '
        Me.R37.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.R37.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.R37.DataSource = Me.BudasBindingSource
        Me.R37.DisplayMember = "Budas"
        Me.R37.FormattingEnabled = True
        Me.R37.Location = New System.Drawing.Point(66, 45)
        Me.R37.Name = "R37"
        Me.R37.Size = New System.Drawing.Size(521, 21)
        Me.R37.TabIndex = 13
        Me.R37.ValueMember = "ID"
        '
        'R16
        '
        Me.R16.BackColor = System.Drawing.SystemColors.Window
        Me.R16.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SavivaldybeBindingSource, "Apskritis", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.R16.Location = New System.Drawing.Point(71, 17)
        Me.R16.Name = "R16"
        Me.R16.Size = New System.Drawing.Size(147, 20)
        Me.R16.TabIndex = 9
        '
        'R15
        '
        Me.R15.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.R15.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.R15.DataSource = Me.SavivaldybeBindingSource
        Me.R15.DisplayMember = "Savivaldybe"
        Me.R15.FormattingEnabled = True
        Me.R15.Location = New System.Drawing.Point(71, 43)
        Me.R15.Name = "R15"
        Me.R15.Size = New System.Drawing.Size(147, 21)
        Me.R15.TabIndex = 11
        Me.R15.ValueMember = "ID"
        '
        'T2
        '
        Me.T2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.T2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.T2.DataSource = Me.ServitutasBindingSource
        Me.T2.DisplayMember = "Servituto_pavadinimas"
        Me.T2.FormattingEnabled = True
        Me.T2.Location = New System.Drawing.Point(116, 32)
        Me.T2.Name = "T2"
        Me.T2.Size = New System.Drawing.Size(669, 21)
        Me.T2.TabIndex = 2
        Me.T2.ValueMember = "ID"
        '
        'ServitutasBindingSource
        '
        Me.ServitutasBindingSource.DataMember = "servitutas"
        Me.ServitutasBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'A2
        '
        Me.A2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.A2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.A2.DataSource = Me.ApribojimasBindingSource
        Me.A2.DisplayMember = "Apribojimo_pavadinimas"
        Me.A2.Location = New System.Drawing.Point(116, 35)
        Me.A2.Name = "A2"
        Me.A2.Size = New System.Drawing.Size(650, 21)
        Me.A2.TabIndex = 3
        Me.A2.ValueMember = "ID"
        '
        'ApribojimasBindingSource
        '
        Me.ApribojimasBindingSource.DataMember = "apribojimas"
        Me.ApribojimasBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'GRCB2
        '
        Me.GRCB2.Location = New System.Drawing.Point(798, 17)
        Me.GRCB2.Name = "GRCB2"
        Me.GRCB2.Size = New System.Drawing.Size(72, 40)
        Me.GRCB2.TabIndex = 5
        Me.GRCB2.Text = "Nauja Redaguoti"
        Me.GRCB2.UseVisualStyleBackColor = True
        '
        'MMDATA
        '
        Me.MMDATA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader98, Me.ColumnHeader99, Me.ColumnHeader100, Me.ColumnHeader101, Me.ColumnHeader102, Me.ColumnHeader103, Me.ColumnHeader104, Me.ColumnHeader105, Me.ColumnHeader106})
        Me.MMDATA.ContextMenuStrip = Me.mmdataContextMenu
        Me.MMDATA.FullRowSelect = True
        Me.MMDATA.GridLines = True
        Me.MMDATA.HideSelection = False
        Me.MMDATA.LabelWrap = False
        Me.MMDATA.Location = New System.Drawing.Point(6, 97)
        Me.MMDATA.MultiSelect = False
        Me.MMDATA.Name = "MMDATA"
        Me.MMDATA.Size = New System.Drawing.Size(837, 272)
        Me.MMDATA.TabIndex = 53
        Me.MMDATA.UseCompatibleStateImageBehavior = False
        Me.MMDATA.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader98
        '
        Me.ColumnHeader98.Text = "Nr."
        Me.ColumnHeader98.Width = 30
        '
        'ColumnHeader99
        '
        Me.ColumnHeader99.Text = "Sklypai ir jų charakteristikos"
        Me.ColumnHeader99.Width = 175
        '
        'ColumnHeader100
        '
        Me.ColumnHeader100.Text = "Plotas, ha"
        '
        'ColumnHeader101
        '
        Me.ColumnHeader101.Text = "1ha mšk. ž. vertė"
        Me.ColumnHeader101.Width = 95
        '
        'ColumnHeader102
        '
        Me.ColumnHeader102.Text = "Miško žem. vert."
        Me.ColumnHeader102.Width = 90
        '
        'ColumnHeader103
        '
        Me.ColumnHeader103.Text = "1ha med. tūr. vert."
        Me.ColumnHeader103.Width = 100
        '
        'ColumnHeader104
        '
        Me.ColumnHeader104.Text = "Med. tūr. vert."
        Me.ColumnHeader104.Width = 90
        '
        'ColumnHeader105
        '
        Me.ColumnHeader105.Text = "Bendra vertė"
        Me.ColumnHeader105.Width = 90
        '
        'ColumnHeader106
        '
        Me.ColumnHeader106.Text = "1ha bendr. vert."
        Me.ColumnHeader106.Width = 90
        '
        'mmdataContextMenu
        '
        Me.mmdataContextMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.mmdataContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PridėtiToolStripMenuItem, Me.PašalintiToolStripMenuItem, Me.ĮkeltiToolStripMenuItem})
        Me.mmdataContextMenu.Name = "mmdataContextMenu"
        Me.mmdataContextMenu.Size = New System.Drawing.Size(175, 70)
        '
        'PridėtiToolStripMenuItem
        '
        Me.PridėtiToolStripMenuItem.Name = "PridėtiToolStripMenuItem"
        Me.PridėtiToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.PridėtiToolStripMenuItem.Text = "pridėti tuščią eilutę"
        '
        'PašalintiToolStripMenuItem
        '
        Me.PašalintiToolStripMenuItem.Name = "PašalintiToolStripMenuItem"
        Me.PašalintiToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.PašalintiToolStripMenuItem.Text = "pašalinti eilutę"
        '
        'ĮkeltiToolStripMenuItem
        '
        Me.ĮkeltiToolStripMenuItem.Name = "ĮkeltiToolStripMenuItem"
        Me.ĮkeltiToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ĮkeltiToolStripMenuItem.Text = "įkelti"
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(30, 290)
        Me.Label263.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(339, 17)
        Me.Label263.TabIndex = 15
        Me.Label263.Text = "Gamybinių objektų taršos poveikio zonoje (koef. 0.7)"
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.Location = New System.Drawing.Point(30, 260)
        Me.Label264.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(429, 17)
        Me.Label264.TabIndex = 15
        Me.Label264.Text = "Paviršinio vandens telkinių pakrančių apsaugos juostoje (koef. 0.5)"
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.Location = New System.Drawing.Point(555, 290)
        Me.Label265.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(24, 17)
        Me.Label265.TabIndex = 15
        Me.Label265.Text = "ha"
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Location = New System.Drawing.Point(555, 260)
        Me.Label266.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(24, 17)
        Me.Label266.TabIndex = 15
        Me.Label266.Text = "ha"
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Location = New System.Drawing.Point(555, 230)
        Me.Label267.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(24, 17)
        Me.Label267.TabIndex = 15
        Me.Label267.Text = "ha"
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Location = New System.Drawing.Point(30, 230)
        Me.Label268.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(351, 17)
        Me.Label268.TabIndex = 15
        Me.Label268.Text = "Vandenviečių sanitarinės apsaugos zonose (koef. 0.5)"
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(468, 181)
        Me.Label269.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(352, 17)
        Me.Label269.TabIndex = 15
        Me.Label269.Text = "7.3 social. gamyb. potenc. įvertinti (tik mėgėjiško sodo)"
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(240, 100)
        Me.Label270.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(28, 17)
        Me.Label270.TabIndex = 15
        Me.Label270.Text = "ha."
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(468, 151)
        Me.Label271.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(329, 17)
        Me.Label271.TabIndex = 15
        Me.Label271.Text = "7.2 padėčiai įvertinti kompl. urban.-ekolog. požiūriu"
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(4, 100)
        Me.Label272.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(145, 17)
        Me.Label272.TabIndex = 15
        Me.Label272.Text = "kita žemė ir vandenys"
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(5, 614)
        Me.Label273.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(250, 17)
        Me.Label273.TabIndex = 15
        Me.Label273.Text = "15. Patikslinta viso žemės sklypo vertė"
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Location = New System.Drawing.Point(5, 506)
        Me.Label274.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(157, 17)
        Me.Label274.TabIndex = 15
        Me.Label274.Text = "12. Viso žemės sklypo ("
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Location = New System.Drawing.Point(7, 560)
        Me.Label275.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(393, 17)
        Me.Label275.TabIndex = 15
        Me.Label275.Text = "14. Rekreacijai naudojamų statinių ir įrenginių užimto sklypo ("
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.Location = New System.Drawing.Point(5, 476)
        Me.Label276.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(308, 17)
        Me.Label276.TabIndex = 15
        Me.Label276.Text = "11. Žemės sklype įsiterpusių ežerų ir tvenkinių ("
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Location = New System.Drawing.Point(4, 446)
        Me.Label277.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(236, 17)
        Me.Label277.TabIndex = 15
        Me.Label277.Text = "10. Žemės sklype įsiterpusio miško ("
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Location = New System.Drawing.Point(30, 380)
        Me.Label278.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(413, 17)
        Me.Label278.TabIndex = 15
        Me.Label278.Text = "Intensyviausio sukarstėjimo zonose-IV grupės žemėje (koef. 0,6)"
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Location = New System.Drawing.Point(30, 350)
        Me.Label279.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(410, 17)
        Me.Label279.TabIndex = 15
        Me.Label279.Text = "Intensyviausio sukarstėjimo zonose-III grupės žemėje (koef. 0,7)"
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Location = New System.Drawing.Point(30, 320)
        Me.Label280.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(407, 17)
        Me.Label280.TabIndex = 15
        Me.Label280.Text = "Intensyviausio sukarstėjimo zonose-II grupės žemėje (koef. 0,9)"
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.Location = New System.Drawing.Point(251, 506)
        Me.Label281.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(65, 17)
        Me.Label281.TabIndex = 15
        Me.Label281.Text = "ha) vertė"
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.Location = New System.Drawing.Point(30, 584)
        Me.Label282.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(142, 17)
        Me.Label282.TabIndex = 15
        Me.Label282.Text = " vertingumui nustatyti"
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(489, 560)
        Me.Label283.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(498, 17)
        Me.Label283.TabIndex = 15
        Me.Label283.Text = "ha) vertės priedas dėl taikomo koeficiento teritorijos rekreaciniam-ekologiniam"
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.Location = New System.Drawing.Point(402, 476)
        Me.Label284.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(65, 17)
        Me.Label284.TabIndex = 15
        Me.Label284.Text = "ha) vertė"
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(329, 446)
        Me.Label285.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(65, 17)
        Me.Label285.TabIndex = 15
        Me.Label285.Text = "ha) vertė"
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.Location = New System.Drawing.Point(555, 380)
        Me.Label286.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(24, 17)
        Me.Label286.TabIndex = 15
        Me.Label286.Text = "ha"
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(555, 350)
        Me.Label287.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(24, 17)
        Me.Label287.TabIndex = 15
        Me.Label287.Text = "ha"
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(555, 320)
        Me.Label288.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(24, 17)
        Me.Label288.TabIndex = 15
        Me.Label288.Text = "ha"
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Location = New System.Drawing.Point(7, 413)
        Me.Label289.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(324, 17)
        Me.Label289.TabIndex = 15
        Me.Label289.Text = "9. Apskaičiuota žemės ūkio paskirties žemės vertė"
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Location = New System.Drawing.Point(5, 206)
        Me.Label290.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(623, 17)
        Me.Label290.TabIndex = 15
        Me.Label290.Text = "8. Bazinės vertės mažinimas dėl žemės naudojimo ir ūkinės veiklos apribojimų bei a" & _
    "plinkos taršos:"
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Location = New System.Drawing.Point(436, 97)
        Me.Label291.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(157, 17)
        Me.Label291.TabIndex = 15
        Me.Label291.Text = "7. Pataisos koeficientai:"
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Location = New System.Drawing.Point(6, 532)
        Me.Label292.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(526, 17)
        Me.Label292.TabIndex = 15
        Me.Label292.Text = "13. Pataisos koeficientas teritorijos rekreaciniam-ekologiniam vertingumui nustat" & _
    "yti"
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.Location = New System.Drawing.Point(468, 121)
        Me.Label293.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(354, 17)
        Me.Label293.TabIndex = 15
        Me.Label293.Text = "7.1 nuotoliui nuo m. mstl. sav. bei apskr. centro įvertinti"
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.Location = New System.Drawing.Point(914, 70)
        Me.Label294.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(28, 17)
        Me.Label294.TabIndex = 15
        Me.Label294.Text = "ha,"
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.Location = New System.Drawing.Point(436, 70)
        Me.Label295.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(385, 17)
        Me.Label295.TabIndex = 15
        Me.Label295.Text = "ha, iš jo žemės ūkio naudmenos, kelių, pastatų užimta žemė"
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.Location = New System.Drawing.Point(256, 183)
        Me.Label296.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(24, 17)
        Me.Label296.TabIndex = 15
        Me.Label296.Text = "Lt."
        '
        'Label297
        '
        Me.Label297.AutoSize = True
        Me.Label297.Location = New System.Drawing.Point(518, 647)
        Me.Label297.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(67, 17)
        Me.Label297.TabIndex = 15
        Me.Label297.Text = "K1,K2,K3"
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.Location = New System.Drawing.Point(691, 729)
        Me.Label298.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(38, 17)
        Me.Label298.TabIndex = 15
        Me.Label298.Text = "Data"
        '
        'Label299
        '
        Me.Label299.AutoSize = True
        Me.Label299.Location = New System.Drawing.Point(608, 699)
        Me.Label299.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(121, 17)
        Me.Label299.TabIndex = 15
        Me.Label299.Text = "Vardas ir pavardė"
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.Location = New System.Drawing.Point(430, 647)
        Me.Label300.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(83, 17)
        Me.Label300.TabIndex = 15
        Me.Label300.Text = "nuotolis, km"
        '
        'Label301
        '
        Me.Label301.AutoSize = True
        Me.Label301.Location = New System.Drawing.Point(666, 669)
        Me.Label301.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(64, 17)
        Me.Label301.TabIndex = 15
        Me.Label301.Text = "Pareigos"
        '
        'Label302
        '
        Me.Label302.AutoSize = True
        Me.Label302.Location = New System.Drawing.Point(245, 761)
        Me.Label302.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(75, 17)
        Me.Label302.TabIndex = 15
        Me.Label302.Text = "be dangos"
        '
        'Label303
        '
        Me.Label303.AutoSize = True
        Me.Label303.Location = New System.Drawing.Point(86, 731)
        Me.Label303.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(234, 17)
        Me.Label303.TabIndex = 15
        Me.Label303.Text = "su danga nuo apskrities centro (K3)"
        '
        'Label304
        '
        Me.Label304.AutoSize = True
        Me.Label304.Location = New System.Drawing.Point(65, 701)
        Me.Label304.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(255, 17)
        Me.Label304.TabIndex = 15
        Me.Label304.Text = "su danga nuo savivaldybes centro (K2)"
        '
        'Label305
        '
        Me.Label305.AutoSize = True
        Me.Label305.Location = New System.Drawing.Point(74, 671)
        Me.Label305.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(247, 17)
        Me.Label305.TabIndex = 15
        Me.Label305.Text = "su danga nuo miestelio ar miesto (K1)"
        '
        'Label306
        '
        Me.Label306.AutoSize = True
        Me.Label306.Location = New System.Drawing.Point(361, 647)
        Me.Label306.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(26, 17)
        Me.Label306.TabIndex = 15
        Me.Label306.Text = "km"
        '
        'Label307
        '
        Me.Label307.AutoSize = True
        Me.Label307.Location = New System.Drawing.Point(4, 183)
        Me.Label307.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(192, 17)
        Me.Label307.TabIndex = 15
        Me.Label307.Text = "6. Bazinė žemės sklypo vertė"
        '
        'Label308
        '
        Me.Label308.AutoSize = True
        Me.Label308.Location = New System.Drawing.Point(377, 506)
        Me.Label308.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New System.Drawing.Size(24, 17)
        Me.Label308.TabIndex = 15
        Me.Label308.Text = "Lt."
        '
        'Label309
        '
        Me.Label309.AutoSize = True
        Me.Label309.Location = New System.Drawing.Point(897, 446)
        Me.Label309.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(24, 17)
        Me.Label309.TabIndex = 15
        Me.Label309.Text = "Lt."
        '
        'Label310
        '
        Me.Label310.AutoSize = True
        Me.Label310.Location = New System.Drawing.Point(233, 584)
        Me.Label310.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(24, 17)
        Me.Label310.TabIndex = 15
        Me.Label310.Text = "Lt."
        '
        'Label311
        '
        Me.Label311.AutoSize = True
        Me.Label311.Location = New System.Drawing.Point(316, 614)
        Me.Label311.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label311.Name = "Label311"
        Me.Label311.Size = New System.Drawing.Size(24, 17)
        Me.Label311.TabIndex = 15
        Me.Label311.Text = "Lt."
        '
        'Label312
        '
        Me.Label312.AutoSize = True
        Me.Label312.Location = New System.Drawing.Point(528, 476)
        Me.Label312.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label312.Name = "Label312"
        Me.Label312.Size = New System.Drawing.Size(24, 17)
        Me.Label312.TabIndex = 15
        Me.Label312.Text = "Lt."
        '
        'Label313
        '
        Me.Label313.AutoSize = True
        Me.Label313.Location = New System.Drawing.Point(690, 446)
        Me.Label313.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label313.Name = "Label313"
        Me.Label313.Size = New System.Drawing.Size(146, 17)
        Me.Label313.TabIndex = 15
        Me.Label313.Text = "Lt, medynų tūrio vertė"
        '
        'Label314
        '
        Me.Label314.AutoSize = True
        Me.Label314.Location = New System.Drawing.Point(455, 446)
        Me.Label314.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(174, 17)
        Me.Label314.TabIndex = 15
        Me.Label314.Text = "Lt, iš jo miško žemės vertė"
        '
        'Label315
        '
        Me.Label315.AutoSize = True
        Me.Label315.Location = New System.Drawing.Point(392, 413)
        Me.Label315.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(24, 17)
        Me.Label315.TabIndex = 15
        Me.Label315.Text = "Lt."
        '
        'Label316
        '
        Me.Label316.AutoSize = True
        Me.Label316.Location = New System.Drawing.Point(656, 380)
        Me.Label316.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(24, 17)
        Me.Label316.TabIndex = 15
        Me.Label316.Text = "Lt."
        '
        'Label317
        '
        Me.Label317.AutoSize = True
        Me.Label317.Location = New System.Drawing.Point(656, 350)
        Me.Label317.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(24, 17)
        Me.Label317.TabIndex = 15
        Me.Label317.Text = "Lt."
        '
        'Label318
        '
        Me.Label318.AutoSize = True
        Me.Label318.Location = New System.Drawing.Point(656, 320)
        Me.Label318.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label318.Name = "Label318"
        Me.Label318.Size = New System.Drawing.Size(24, 17)
        Me.Label318.TabIndex = 15
        Me.Label318.Text = "Lt."
        '
        'Label319
        '
        Me.Label319.AutoSize = True
        Me.Label319.Location = New System.Drawing.Point(656, 290)
        Me.Label319.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label319.Name = "Label319"
        Me.Label319.Size = New System.Drawing.Size(24, 17)
        Me.Label319.TabIndex = 15
        Me.Label319.Text = "Lt."
        '
        'Label320
        '
        Me.Label320.AutoSize = True
        Me.Label320.Location = New System.Drawing.Point(656, 260)
        Me.Label320.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New System.Drawing.Size(24, 17)
        Me.Label320.TabIndex = 15
        Me.Label320.Text = "Lt."
        '
        'Label321
        '
        Me.Label321.AutoSize = True
        Me.Label321.Location = New System.Drawing.Point(656, 230)
        Me.Label321.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New System.Drawing.Size(24, 17)
        Me.Label321.TabIndex = 15
        Me.Label321.Text = "Lt."
        '
        'Label322
        '
        Me.Label322.AutoSize = True
        Me.Label322.Location = New System.Drawing.Point(386, 153)
        Me.Label322.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(24, 17)
        Me.Label322.TabIndex = 15
        Me.Label322.Text = "Lt."
        '
        'Label323
        '
        Me.Label323.AutoSize = True
        Me.Label323.Location = New System.Drawing.Point(4, 153)
        Me.Label323.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New System.Drawing.Size(317, 17)
        Me.Label323.TabIndex = 15
        Me.Label323.Text = "5. Normatyvinė 1 ha žemės ūkio naudmenų vertė"
        '
        'Label324
        '
        Me.Label324.AutoSize = True
        Me.Label324.Location = New System.Drawing.Point(4, 123)
        Me.Label324.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New System.Drawing.Size(260, 17)
        Me.Label324.TabIndex = 15
        Me.Label324.Text = "4. Žemės ūkio naudmenų našumo balas"
        '
        'Label325
        '
        Me.Label325.AutoSize = True
        Me.Label325.Location = New System.Drawing.Point(4, 70)
        Me.Label325.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(339, 17)
        Me.Label325.TabIndex = 15
        Me.Label325.Text = "3. Žemės sklypo plotas (be miško, ežerų ir tvenkinių)"
        '
        'Label326
        '
        Me.Label326.AutoSize = True
        Me.Label326.Location = New System.Drawing.Point(6, 40)
        Me.Label326.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(166, 17)
        Me.Label326.TabIndex = 15
        Me.Label326.Text = "2. Žemės sklypo adresas"
        '
        'Label327
        '
        Me.Label327.AutoSize = True
        Me.Label327.Location = New System.Drawing.Point(4, 10)
        Me.Label327.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(199, 17)
        Me.Label327.TabIndex = 15
        Me.Label327.Text = "1. Savininkas arba naudotojas"
        '
        'Label332
        '
        Me.Label332.AutoSize = True
        Me.Label332.Location = New System.Drawing.Point(30, 290)
        Me.Label332.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(339, 17)
        Me.Label332.TabIndex = 15
        Me.Label332.Text = "Gamybinių objektų taršos poveikio zonoje (koef. 0.7)"
        '
        'Label333
        '
        Me.Label333.AutoSize = True
        Me.Label333.Location = New System.Drawing.Point(30, 260)
        Me.Label333.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label333.Name = "Label333"
        Me.Label333.Size = New System.Drawing.Size(429, 17)
        Me.Label333.TabIndex = 15
        Me.Label333.Text = "Paviršinio vandens telkinių pakrančių apsaugos juostoje (koef. 0.5)"
        '
        'Label334
        '
        Me.Label334.AutoSize = True
        Me.Label334.Location = New System.Drawing.Point(555, 290)
        Me.Label334.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(24, 17)
        Me.Label334.TabIndex = 15
        Me.Label334.Text = "ha"
        '
        'Label335
        '
        Me.Label335.AutoSize = True
        Me.Label335.Location = New System.Drawing.Point(468, 181)
        Me.Label335.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New System.Drawing.Size(352, 17)
        Me.Label335.TabIndex = 15
        Me.Label335.Text = "7.3 social. gamyb. potenc. įvertinti (tik mėgėjiško sodo)"
        '
        'Label336
        '
        Me.Label336.AutoSize = True
        Me.Label336.Location = New System.Drawing.Point(240, 100)
        Me.Label336.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label336.Name = "Label336"
        Me.Label336.Size = New System.Drawing.Size(28, 17)
        Me.Label336.TabIndex = 15
        Me.Label336.Text = "ha."
        '
        'Label337
        '
        Me.Label337.AutoSize = True
        Me.Label337.Location = New System.Drawing.Point(468, 151)
        Me.Label337.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New System.Drawing.Size(329, 17)
        Me.Label337.TabIndex = 15
        Me.Label337.Text = "7.2 padėčiai įvertinti kompl. urban.-ekolog. požiūriu"
        '
        'Label338
        '
        Me.Label338.AutoSize = True
        Me.Label338.Location = New System.Drawing.Point(4, 100)
        Me.Label338.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label338.Name = "Label338"
        Me.Label338.Size = New System.Drawing.Size(145, 17)
        Me.Label338.TabIndex = 15
        Me.Label338.Text = "kita žemė ir vandenys"
        '
        'Label339
        '
        Me.Label339.AutoSize = True
        Me.Label339.Location = New System.Drawing.Point(5, 614)
        Me.Label339.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label339.Name = "Label339"
        Me.Label339.Size = New System.Drawing.Size(250, 17)
        Me.Label339.TabIndex = 15
        Me.Label339.Text = "15. Patikslinta viso žemės sklypo vertė"
        '
        'Label340
        '
        Me.Label340.AutoSize = True
        Me.Label340.Location = New System.Drawing.Point(5, 506)
        Me.Label340.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label340.Name = "Label340"
        Me.Label340.Size = New System.Drawing.Size(157, 17)
        Me.Label340.TabIndex = 15
        Me.Label340.Text = "12. Viso žemės sklypo ("
        '
        'Label341
        '
        Me.Label341.AutoSize = True
        Me.Label341.Location = New System.Drawing.Point(7, 560)
        Me.Label341.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label341.Name = "Label341"
        Me.Label341.Size = New System.Drawing.Size(393, 17)
        Me.Label341.TabIndex = 15
        Me.Label341.Text = "14. Rekreacijai naudojamų statinių ir įrenginių užimto sklypo ("
        '
        'Label342
        '
        Me.Label342.AutoSize = True
        Me.Label342.Location = New System.Drawing.Point(5, 476)
        Me.Label342.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label342.Name = "Label342"
        Me.Label342.Size = New System.Drawing.Size(308, 17)
        Me.Label342.TabIndex = 15
        Me.Label342.Text = "11. Žemės sklype įsiterpusių ežerų ir tvenkinių ("
        '
        'Label343
        '
        Me.Label343.AutoSize = True
        Me.Label343.Location = New System.Drawing.Point(4, 446)
        Me.Label343.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label343.Name = "Label343"
        Me.Label343.Size = New System.Drawing.Size(236, 17)
        Me.Label343.TabIndex = 15
        Me.Label343.Text = "10. Žemės sklype įsiterpusio miško ("
        '
        'Label344
        '
        Me.Label344.AutoSize = True
        Me.Label344.Location = New System.Drawing.Point(30, 380)
        Me.Label344.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label344.Name = "Label344"
        Me.Label344.Size = New System.Drawing.Size(413, 17)
        Me.Label344.TabIndex = 15
        Me.Label344.Text = "Intensyviausio sukarstėjimo zonose-IV grupės žemėje (koef. 0,6)"
        '
        'Label345
        '
        Me.Label345.AutoSize = True
        Me.Label345.Location = New System.Drawing.Point(30, 350)
        Me.Label345.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label345.Name = "Label345"
        Me.Label345.Size = New System.Drawing.Size(410, 17)
        Me.Label345.TabIndex = 15
        Me.Label345.Text = "Intensyviausio sukarstėjimo zonose-III grupės žemėje (koef. 0,7)"
        '
        'Label346
        '
        Me.Label346.AutoSize = True
        Me.Label346.Location = New System.Drawing.Point(30, 320)
        Me.Label346.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label346.Name = "Label346"
        Me.Label346.Size = New System.Drawing.Size(407, 17)
        Me.Label346.TabIndex = 15
        Me.Label346.Text = "Intensyviausio sukarstėjimo zonose-II grupės žemėje (koef. 0,9)"
        '
        'Label347
        '
        Me.Label347.AutoSize = True
        Me.Label347.Location = New System.Drawing.Point(251, 506)
        Me.Label347.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(65, 17)
        Me.Label347.TabIndex = 15
        Me.Label347.Text = "ha) vertė"
        '
        'Label348
        '
        Me.Label348.AutoSize = True

    End Sub


End Class

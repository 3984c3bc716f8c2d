Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.Label459 = New System.Windows.Forms.Label()
        Me.Label423 = New System.Windows.Forms.Label()
        Me.Label420 = New System.Windows.Forms.Label()
        Me.Label419 = New System.Windows.Forms.Label()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.D0 = New System.Windows.Forms.TextBox()
        Me.D3 = New System.Windows.Forms.TextBox()
        Me.D2 = New System.Windows.Forms.TextBox()
        Me.D1 = New System.Windows.Forms.TextBox()
        Me.Label510 = New System.Windows.Forms.Label()
        Me.Label508 = New System.Windows.Forms.Label()
        Me.Label509 = New System.Windows.Forms.Label()
        Me.NBCB3 = New System.Windows.Forms.Button()
        Me.Label511 = New System.Windows.Forms.Label()
        Me.NB = New System.Windows.Forms.TextBox()
        Me.Label507 = New System.Windows.Forms.Label()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.R69 = New System.Windows.Forms.ComboBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.K14 = New System.Windows.Forms.ComboBox()
        Me.GST_index = New System.Windows.Forms.ComboBox()
        Me.K11 = New System.Windows.Forms.ComboBox()
        Me.K10 = New System.Windows.Forms.ComboBox()
        Me.K9 = New System.Windows.Forms.ComboBox()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.K6 = New System.Windows.Forms.ComboBox()
        Me.K8 = New System.Windows.Forms.ComboBox()
        Me.K7 = New System.Windows.Forms.ComboBox()
        Me.K5 = New System.Windows.Forms.ComboBox()
        Me.K4 = New System.Windows.Forms.ComboBox()
        Me.K2 = New System.Windows.Forms.ComboBox()
        Me.KCB1 = New System.Windows.Forms.Button()
        Me.K0 = New System.Windows.Forms.TextBox()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.T4 = New System.Windows.Forms.TextBox()
        Me.T6 = New System.Windows.Forms.ComboBox()
        Me.T3 = New System.Windows.Forms.TextBox()
        Me.T5 = New System.Windows.Forms.TextBox()
        Me.T0 = New System.Windows.Forms.TextBox()
        Me.Label518 = New System.Windows.Forms.Label()
        Me.SRCB3 = New System.Windows.Forms.Button()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label236 = New System.Windows.Forms.Label()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.A3 = New System.Windows.Forms.ComboBox()
        Me.A0 = New System.Windows.Forms.TextBox()
        Me.ACB3 = New System.Windows.Forms.Button()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label237 = New System.Windows.Forms.Label()
        Me.Label234 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.G0 = New System.Windows.Forms.TextBox()
        Me.G2 = New System.Windows.Forms.ComboBox()
        Me.G5 = New System.Windows.Forms.ComboBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.GRCB5 = New System.Windows.Forms.Button()
        Me.GRCB4 = New System.Windows.Forms.Button()
        Me.GRCB3 = New System.Windows.Forms.Button()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label523 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.GRDATA = New System.Windows.Forms.ListView()
        Me.ColumnHeader48 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader33 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader39 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader97 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.ST3 = New System.Windows.Forms.TextBox()
        Me.ST0 = New System.Windows.Forms.TextBox()
        Me.STCB3 = New System.Windows.Forms.Button()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.R57 = New System.Windows.Forms.ComboBox()
        Me.R59 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.R61 = New System.Windows.Forms.ComboBox()
        Me.ChkBox_ProjIPlape = New System.Windows.Forms.CheckBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.nenaudojama = New System.Windows.Forms.TextBox()
        Me.R52 = New System.Windows.Forms.TextBox()
        Me.eksplotskirt = New System.Windows.Forms.TextBox()
        Me.nusausinta = New System.Windows.Forms.TextBox()
        Me.R53 = New System.Windows.Forms.TextBox()
        Me.pazeista = New System.Windows.Forms.TextBox()
        Me.R51 = New System.Windows.Forms.TextBox()
        Me.pelkes = New System.Windows.Forms.TextBox()
        Me.R50 = New System.Windows.Forms.TextBox()
        Me.zeldiniai = New System.Windows.Forms.TextBox()
        Me.R49 = New System.Windows.Forms.TextBox()
        Me.vandenys = New System.Windows.Forms.TextBox()
        Me.R48 = New System.Windows.Forms.TextBox()
        Me.uzstatyta = New System.Windows.Forms.TextBox()
        Me.R47 = New System.Windows.Forms.TextBox()
        Me.keliai = New System.Windows.Forms.TextBox()
        Me.R46 = New System.Windows.Forms.TextBox()
        Me.miskas = New System.Windows.Forms.TextBox()
        Me.R45 = New System.Windows.Forms.TextBox()
        Me.pievos = New System.Windows.Forms.TextBox()
        Me.R44 = New System.Windows.Forms.TextBox()
        Me.sodai = New System.Windows.Forms.TextBox()
        Me.R43 = New System.Windows.Forms.TextBox()
        Me.ariama = New System.Windows.Forms.TextBox()
        Me.R42 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.R19 = New System.Windows.Forms.ComboBox()
        Me.R17 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.R30 = New System.Windows.Forms.ComboBox()
        Me.R31 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.R67 = New System.Windows.Forms.ComboBox()
        Me.R66 = New System.Windows.Forms.ComboBox()
        Me.Label504 = New System.Windows.Forms.Label()
        Me.Label512 = New System.Windows.Forms.Label()
        Me.Label232 = New System.Windows.Forms.Label()
        Me.NumUpDown_SklypaSkiria = New System.Windows.Forms.NumericUpDown()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.R65 = New System.Windows.Forms.ComboBox()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.R70 = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label503 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.R4 = New System.Windows.Forms.TextBox()
        Me.R34 = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.Label521 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ChkBox_YraViensedis = New System.Windows.Forms.CheckBox()
        Me.R10 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.R3 = New System.Windows.Forms.TextBox()
        Me.R1 = New System.Windows.Forms.TextBox()
        Me.R0 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.S17 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label505 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.S5 = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.S1 = New System.Windows.Forms.TextBox()
        Me.S0 = New System.Windows.Forms.TextBox()
        Me.SCB1 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.S14 = New System.Windows.Forms.TextBox()
        Me.S12 = New System.Windows.Forms.TextBox()
        Me.S15 = New System.Windows.Forms.TextBox()
        Me.S13 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.S10 = New System.Windows.Forms.TextBox()
        Me.S8 = New System.Windows.Forms.TextBox()
        Me.S11 = New System.Windows.Forms.TextBox()
        Me.S9 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_Matininkas = New System.Windows.Forms.TabPage()
        Me.GB_Mat3 = New System.Windows.Forms.GroupBox()
        Me.I1 = New System.Windows.Forms.CheckBox()
        Me.I18 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.I17 = New System.Windows.Forms.TextBox()
        Me.GB_Mat2 = New System.Windows.Forms.GroupBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.I12 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.I13 = New System.Windows.Forms.TextBox()
        Me.I16 = New System.Windows.Forms.TextBox()
        Me.I15 = New System.Windows.Forms.TextBox()
        Me.I14 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.I10 = New System.Windows.Forms.TextBox()
        Me.I11 = New System.Windows.Forms.TextBox()
        Me.GB_Mat1 = New System.Windows.Forms.GroupBox()
        Me.I2 = New System.Windows.Forms.TextBox()
        Me.I3 = New System.Windows.Forms.TextBox()
        Me.I4 = New System.Windows.Forms.TextBox()
        Me.I9 = New System.Windows.Forms.TextBox()
        Me.I8 = New System.Windows.Forms.TextBox()
        Me.I7 = New System.Windows.Forms.TextBox()
        Me.I5 = New System.Windows.Forms.TextBox()
        Me.I6 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.PlotopaklaidoskoeficientaiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TABCTRLINDEXBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IssaugotiKaip = New System.Windows.Forms.CheckBox()
        Me.ChkBoxNaudojimoPlanas = New System.Windows.Forms.CheckBox()
        Me.DGM_1 = New System.Windows.Forms.RadioButton()
        Me.DGM_2 = New System.Windows.Forms.RadioButton()
        Me.DGM_3 = New System.Windows.Forms.RadioButton()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.Zkada_dbDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SavivaldybekadastrovietoveBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SavivaldybeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SavivaldybeseniunijaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeniunijasodininkubendrijaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeniunijakaimasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeniunijamiestelisBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeniunijamiestasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KartografinemedziagaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReferencinistinklasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GretimybeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatiniaiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatiniuzymBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JDtipaiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PatvasmpareigosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PareigosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SutartisBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JuridinisdokumentasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip3.SuspendLayout()
        CType(Me.ImonesveiklosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SavininkaiContextMenu.SuspendLayout()
        Me.KvietimaiContextMenu.SuspendLayout()
        Me.StatiniaiContextMenu.SuspendLayout()
        Me.ApribojimaiContextMenu.SuspendLayout()
        Me.ServitutaiContextMenu.SuspendLayout()
        Me.NasumoContextMenu.SuspendLayout()
        CType(Me.VadovaudamasisBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDown_RA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GPSimtuvaiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TacheometraiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BudasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServitutasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApribojimasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mmdataContextMenu.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.NumUpDown_SklypaSkiria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP_Matininkas.SuspendLayout()
        Me.GB_Mat3.SuspendLayout()
        Me.GB_Mat2.SuspendLayout()
        Me.GB_Mat1.SuspendLayout()
        CType(Me.PlotopaklaidoskoeficientaiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TABCTRLINDEXBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RedaguotiToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(119, 26)
        '
        'RedaguotiToolStripMenuItem
        '
        Me.RedaguotiToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.RedaguotiToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RedaguotiToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RedaguotiToolStripMenuItem.Name = "RedaguotiToolStripMenuItem"
        Me.RedaguotiToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.RedaguotiToolStripMenuItem.Text = "redaguoti DB"
        Me.RedaguotiToolStripMenuItem.ToolTipText = "Naudojamas esamo pavadinimo redagavimui duomenų bazėje"
        '
        'Zkada_dbDataSet
        '
        Me.Zkada_dbDataSet.DataSetName = "ZKada_DbDataSet"
        Me.Zkada_dbDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PareigosTableAdapter
        '
        Me.PareigosTableAdapter.ClearBeforeFill = True
        '
        'Imones_veiklosTableAdapter
        '
        Me.Imones_veiklosTableAdapter.ClearBeforeFill = True
        '
        'TABCTRLINDEXTableAdapter
        '
        Me.TABCTRLINDEXTableAdapter.ClearBeforeFill = True
        '
        'VadovaudamasisTableAdapter
        '
        Me.VadovaudamasisTableAdapter.ClearBeforeFill = True
        '
        'JDtipaiTableAdapter
        '
        Me.JDtipaiTableAdapter.ClearBeforeFill = True
        '
        'StatiniaiTableAdapter
        '
        Me.StatiniaiTableAdapter.ClearBeforeFill = True
        '
        'Statiniu_zymTableAdapter
        '
        Me.Statiniu_zymTableAdapter.ClearBeforeFill = True
        '
        'GretimybeTableAdapter
        '
        Me.GretimybeTableAdapter.ClearBeforeFill = True
        '
        'ApribojimasTableAdapter
        '
        Me.ApribojimasTableAdapter.ClearBeforeFill = True
        '
        'ServitutasTableAdapter
        '
        Me.ServitutasTableAdapter.ClearBeforeFill = True
        '
        'SavivaldybeTableAdapter
        '
        Me.SavivaldybeTableAdapter.ClearBeforeFill = True
        '
        'SeniunijaTableAdapter
        '
        Me.SeniunijaTableAdapter.ClearBeforeFill = True
        '
        'MiestasTableAdapter
        '
        Me.MiestasTableAdapter.ClearBeforeFill = True
        '
        'MiestelisTableAdapter
        '
        Me.MiestelisTableAdapter.ClearBeforeFill = True
        '
        'KaimasTableAdapter
        '
        Me.KaimasTableAdapter.ClearBeforeFill = True
        '
        'Sodininku_bendrijaTableAdapter
        '
        Me.Sodininku_bendrijaTableAdapter.ClearBeforeFill = True
        '
        'Kadastro_vietoveTableAdapter
        '
        Me.Kadastro_vietoveTableAdapter.ClearBeforeFill = True
        '
        'BudasTableAdapter
        '
        Me.BudasTableAdapter.ClearBeforeFill = True
        '
        'NB_kainaTableAdapter
        '
        Me.NB_kainaTableAdapter.ClearBeforeFill = True
        '
        'K1_miestTableAdapter
        '
        Me.K1_miestTableAdapter.ClearBeforeFill = True
        '
        'K2_savivTableAdapter
        '
        Me.K2_savivTableAdapter.ClearBeforeFill = True
        '
        'K3_apskrTableAdapter
        '
        Me.K3_apskrTableAdapter.ClearBeforeFill = True
        '
        'GPS_imtuvaiTableAdapter
        '
        Me.GPS_imtuvaiTableAdapter.ClearBeforeFill = True
        '
        'Referencinis_tinklasTableAdapter
        '
        Me.Referencinis_tinklasTableAdapter.ClearBeforeFill = True
        '
        'TacheometraiTableAdapter
        '
        Me.TacheometraiTableAdapter.ClearBeforeFill = True
        '
        'Ploto_paklaidos_koeficientaiTableAdapter
        '
        Me.Ploto_paklaidos_koeficientaiTableAdapter.ClearBeforeFill = True
        '
        'Kartografine_medziagaTableAdapter
        '
        Me.Kartografine_medziagaTableAdapter.ClearBeforeFill = True
        '
        'SutartisTableAdapter
        '
        Me.SutartisTableAdapter.ClearBeforeFill = True
        '
        'Patv_asm_pareigosTableAdapter
        '
        Me.Patv_asm_pareigosTableAdapter.ClearBeforeFill = True
        '
        'Juridinis_dokumentasTableAdapter
        '
        Me.Juridinis_dokumentasTableAdapter.ClearBeforeFill = True
        '
        'SavivaldybekadastrovietoveBindingSource
        '
        Me.SavivaldybekadastrovietoveBindingSource.DataMember = "savivaldybekadastro_vietove"
        Me.SavivaldybekadastrovietoveBindingSource.DataSource = Me.SavivaldybeBindingSource
        '
        'SavivaldybeBindingSource
        '
        Me.SavivaldybeBindingSource.DataMember = "savivaldybe"
        Me.SavivaldybeBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'SavivaldybeseniunijaBindingSource
        '
        Me.SavivaldybeseniunijaBindingSource.DataMember = "savivaldybeseniunija"
        Me.SavivaldybeseniunijaBindingSource.DataSource = Me.SavivaldybeBindingSource
        '
        'SeniunijasodininkubendrijaBindingSource
        '
        Me.SeniunijasodininkubendrijaBindingSource.DataMember = "seniunijasodininku_bendrija"
        Me.SeniunijasodininkubendrijaBindingSource.DataSource = Me.SavivaldybeseniunijaBindingSource
        '
        'SeniunijakaimasBindingSource
        '
        Me.SeniunijakaimasBindingSource.DataMember = "seniunijakaimas"
        Me.SeniunijakaimasBindingSource.DataSource = Me.SavivaldybeseniunijaBindingSource
        '
        'SeniunijamiestelisBindingSource
        '
        Me.SeniunijamiestelisBindingSource.DataMember = "seniunijamiestelis"
        Me.SeniunijamiestelisBindingSource.DataSource = Me.SavivaldybeseniunijaBindingSource
        '
        'SeniunijamiestasBindingSource
        '
        Me.SeniunijamiestasBindingSource.DataMember = "seniunijamiestas"
        Me.SeniunijamiestasBindingSource.DataSource = Me.SavivaldybeseniunijaBindingSource
        '
        'F5
        '
        Me.F5.AutoSize = True
        Me.F5.Location = New System.Drawing.Point(51, 485)
        Me.F5.Name = "F5"
        Me.F5.Size = New System.Drawing.Size(31, 23)
        Me.F5.TabIndex = 1
        Me.F5.Text = "KV"
        Me.ToolTip1.SetToolTip(Me.F5, "Užpildo maketus KV (kvietimai)")
        Me.F5.UseVisualStyleBackColor = True
        '
        'F2
        '
        Me.F2.AutoSize = True
        Me.F2.Location = New System.Drawing.Point(5, 513)
        Me.F2.Name = "F2"
        Me.F2.Size = New System.Drawing.Size(39, 23)
        Me.F2.TabIndex = 2
        Me.F2.Text = "RA"
        Me.ToolTip1.SetToolTip(Me.F2, "Užpildo maketus RA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ribų paženklinimo-parodymo aktas)")
        Me.F2.UseVisualStyleBackColor = True
        '
        'F6
        '
        Me.F6.AutoSize = True
        Me.F6.Location = New System.Drawing.Point(131, 485)
        Me.F6.Name = "F6"
        Me.F6.Size = New System.Drawing.Size(92, 23)
        Me.F6.TabIndex = 3
        Me.F6.Text = "Savininko raštai"
        Me.ToolTip1.SetToolTip(Me.F6, "Užpildo maketus SP1, SP2, SP3, SS")
        Me.F6.UseVisualStyleBackColor = True
        '
        'F3
        '
        Me.F3.AutoSize = True
        Me.F3.Location = New System.Drawing.Point(231, 485)
        Me.F3.Name = "F3"
        Me.F3.Size = New System.Drawing.Size(71, 23)
        Me.F3.TabIndex = 4
        Me.F3.Text = "ZSP, KZ"
        Me.ToolTip1.SetToolTip(Me.F3, "Užpildo maketus ZSP ir KZ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(žemės sklypo planas, koordinačių žiniaraštis)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.F3.UseVisualStyleBackColor = True
        '
        'F1
        '
        Me.F1.AutoSize = True
        Me.F1.Location = New System.Drawing.Point(776, 482)
        Me.F1.Name = "F1"
        Me.F1.Size = New System.Drawing.Size(107, 31)
        Me.F1.TabIndex = 7
        Me.F1.Text = "Uždaryti ir išsaugoti"
        Me.F1.UseVisualStyleBackColor = True
        '
        'R58
        '
        Me.R58.Location = New System.Drawing.Point(228, 172)
        Me.R58.Name = "R58"
        Me.R58.Size = New System.Drawing.Size(90, 20)
        Me.R58.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.R58, "Nebūtinas. Rašomas kartu su rekvizitais" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "žemės sklypo plano apatinėje lentelėje")
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader49, Me.ColumnHeader50, Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader53, Me.ColumnHeader54, Me.ColumnHeader55, Me.ColumnHeader56, Me.ColumnHeader57, Me.ColumnHeader58, Me.ColumnHeader59, Me.ColumnHeader60, Me.ColumnHeader61, Me.ColumnHeader62, Me.ColumnHeader63})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(6, 17)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListView1.Size = New System.Drawing.Size(709, 200)
        Me.ListView1.TabIndex = 0
        Me.ListView1.TileSize = New System.Drawing.Size(1, 1)
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "Nr."
        Me.ColumnHeader40.Width = 30
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "Kodas"
        Me.ColumnHeader41.Width = 55
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "J. a. pavadinimas"
        Me.ColumnHeader49.Width = 90
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "Vadovo par."
        Me.ColumnHeader50.Width = 80
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Text = "Vardas ir pavardė"
        Me.ColumnHeader51.Width = 136
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.Text = "S. kodas"
        Me.ColumnHeader52.Width = 55
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "S. vardas ir pavardė"
        Me.ColumnHeader53.Width = 109
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "Įgaliojimas"
        Me.ColumnHeader54.Width = 70
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = "I_PRA"
        Me.ColumnHeader55.Width = 40
        '
        'ColumnHeader56
        '
        Me.ColumnHeader56.Text = "Plotas"
        Me.ColumnHeader56.Width = 40
        '
        'ColumnHeader57
        '
        Me.ColumnHeader57.Text = "I_PRB"
        Me.ColumnHeader57.Width = 40
        '
        'ColumnHeader58
        '
        Me.ColumnHeader58.Text = "Plotas"
        Me.ColumnHeader58.Width = 40
        '
        'ColumnHeader59
        '
        Me.ColumnHeader59.Text = "I_VA"
        Me.ColumnHeader59.Width = 40
        '
        'ColumnHeader60
        '
        Me.ColumnHeader60.Text = "Plotas"
        Me.ColumnHeader60.Width = 40
        '
        'ColumnHeader61
        '
        Me.ColumnHeader61.Text = "I_VB"
        Me.ColumnHeader61.Width = 40
        '
        'ColumnHeader62
        '
        Me.ColumnHeader62.Text = "Plotas"
        Me.ColumnHeader62.Width = 40
        '
        'ColumnHeader63
        '
        Me.ColumnHeader63.Text = "Įgaliotinis"
        '
        'ColumnHeader64
        '
        Me.ColumnHeader64.Text = "Nr."
        Me.ColumnHeader64.Width = 30
        '
        'ColumnHeader65
        '
        Me.ColumnHeader65.Text = "Kodas"
        Me.ColumnHeader65.Width = 55
        '
        'ColumnHeader66
        '
        Me.ColumnHeader66.Text = "J. a. pavadinimas"
        Me.ColumnHeader66.Width = 90
        '
        'ColumnHeader67
        '
        Me.ColumnHeader67.Text = "Vadovo par."
        Me.ColumnHeader67.Width = 80
        '
        'ColumnHeader68
        '
        Me.ColumnHeader68.Text = "Vardas ir pavardė"
        Me.ColumnHeader68.Width = 136
        '
        'ColumnHeader69
        '
        Me.ColumnHeader69.Text = "S. kodas"
        Me.ColumnHeader69.Width = 55
        '
        'ColumnHeader70
        '
        Me.ColumnHeader70.Text = "S. vardas ir pavardė"
        Me.ColumnHeader70.Width = 109
        '
        'ColumnHeader71
        '
        Me.ColumnHeader71.Text = "Įgaliojimas"
        Me.ColumnHeader71.Width = 70
        '
        'ColumnHeader72
        '
        Me.ColumnHeader72.Text = "I_PRA"
        Me.ColumnHeader72.Width = 40
        '
        'ColumnHeader73
        '
        Me.ColumnHeader73.Text = "Plotas"
        Me.ColumnHeader73.Width = 40
        '
        'ColumnHeader74
        '
        Me.ColumnHeader74.Text = "I_PRB"
        Me.ColumnHeader74.Width = 40
        '
        'ColumnHeader75
        '
        Me.ColumnHeader75.Text = "Plotas"
        Me.ColumnHeader75.Width = 40
        '
        'ColumnHeader76
        '
        Me.ColumnHeader76.Text = "I_VA"
        Me.ColumnHeader76.Width = 40
        '
        'ColumnHeader77
        '
        Me.ColumnHeader77.Text = "Plotas"
        Me.ColumnHeader77.Width = 40
        '
        'ColumnHeader78
        '
        Me.ColumnHeader78.Text = "I_VB"
        Me.ColumnHeader78.Width = 40
        '
        'ColumnHeader79
        '
        Me.ColumnHeader79.Text = "Plotas"
        Me.ColumnHeader79.Width = 40
        '
        'ColumnHeader80
        '
        Me.ColumnHeader80.Text = "Įgaliotinis"
        '
        'F7
        '
        Me.F7.AutoSize = True
        Me.F7.Location = New System.Drawing.Point(89, 485)
        Me.F7.Name = "F7"
        Me.F7.Size = New System.Drawing.Size(24, 23)
        Me.F7.TabIndex = 1
        Me.F7.Text = "V"
        Me.ToolTip1.SetToolTip(Me.F7, "Užpildo maketus V (vokai)")
        Me.F7.UseVisualStyleBackColor = True
        '
        'F8
        '
        Me.F8.AutoSize = True
        Me.F8.Location = New System.Drawing.Point(51, 513)
        Me.F8.Name = "F8"
        Me.F8.Size = New System.Drawing.Size(31, 23)
        Me.F8.TabIndex = 1
        Me.F8.Text = "FR"
        Me.ToolTip1.SetToolTip(Me.F8, "Užpildo maketus FR (fragmentai)")
        Me.F8.UseVisualStyleBackColor = True
        '
        'KartografinemedziagaBindingSource
        '
        Me.KartografinemedziagaBindingSource.DataMember = "kartografine_medziaga"
        Me.KartografinemedziagaBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'F9
        '
        Me.F9.AutoSize = True
        Me.F9.Location = New System.Drawing.Point(309, 513)
        Me.F9.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.F9.Name = "F9"
        Me.F9.Size = New System.Drawing.Size(71, 23)
        Me.F9.TabIndex = 1
        Me.F9.Text = "NV6,9,12"
        Me.ToolTip1.SetToolTip(Me.F9, "Užpildo maketus NV6, NV9 ir NV12" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Nominali vertė)")
        Me.F9.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 8000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.UseAnimation = False
        Me.ToolTip1.UseFading = False
        '
        'F10
        '
        Me.F10.Location = New System.Drawing.Point(131, 513)
        Me.F10.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.F10.Name = "F10"
        Me.F10.Size = New System.Drawing.Size(92, 23)
        Me.F10.TabIndex = 1
        Me.F10.Text = "Matininko raštai"
        Me.ToolTip1.SetToolTip(Me.F10, "Užpildo maketus PP, T, RR, CD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "KS, NB, AR, SCH,TK, IP")
        Me.F10.UseVisualStyleBackColor = True
        '
        'F11
        '
        Me.F11.AutoSize = True
        Me.F11.Location = New System.Drawing.Point(231, 513)
        Me.F11.Name = "F11"
        Me.F11.Size = New System.Drawing.Size(71, 23)
        Me.F11.TabIndex = 4
        Me.F11.Text = "KD"
        Me.ToolTip1.SetToolTip(Me.F11, "Užpildo maketą KD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Kadastro duomenys)")
        Me.F11.UseVisualStyleBackColor = True
        '
        'F12
        '
        Me.F12.Location = New System.Drawing.Point(526, 485)
        Me.F12.Name = "F12"
        Me.F12.Size = New System.Drawing.Size(64, 51)
        Me.F12.TabIndex = 4
        Me.F12.Text = "GEOMAT"
        Me.ToolTip1.SetToolTip(Me.F12, "Generuojami arba šalinami" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "duomenys ""GeoMatininkui""")
        Me.F12.UseVisualStyleBackColor = True
        '
        'F14
        '
        Me.F14.AutoSize = True
        Me.F14.Location = New System.Drawing.Point(5, 485)
        Me.F14.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.F14.Name = "F14"
        Me.F14.Size = New System.Drawing.Size(39, 23)
        Me.F14.TabIndex = 9
        Me.F14.Text = "SUT"
        Me.ToolTip1.SetToolTip(Me.F14, "Užpildo maketą SUT (sutartis)")
        Me.F14.UseVisualStyleBackColor = True
        '
        'SK2
        '
        Me.SK2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.SK2.DataSource = Me.ReferencinistinklasBindingSource
        Me.SK2.DisplayMember = "Pavadinimas"
        Me.SK2.FormattingEnabled = True
        Me.SK2.Location = New System.Drawing.Point(144, 9)
        Me.SK2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SK2.Name = "SK2"
        Me.SK2.Size = New System.Drawing.Size(153, 21)
        Me.SK2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.SK2, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.SK2.ValueMember = "ID"
        '
        'ReferencinistinklasBindingSource
        '
        Me.ReferencinistinklasBindingSource.DataMember = "referencinis_tinklas"
        Me.ReferencinistinklasBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'NVK7
        '
        Me.NVK7.BackColor = System.Drawing.SystemColors.Window
        Me.NVK7.Location = New System.Drawing.Point(406, 108)
        Me.NVK7.Name = "NVK7"
        Me.NVK7.Size = New System.Drawing.Size(60, 20)
        Me.NVK7.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.NVK7, "turbūt ant vandens ęsančių" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "rekreacijos statinių")
        Me.NVK7.WordWrap = False
        '
        'NVZ11
        '
        Me.NVZ11.BackColor = System.Drawing.SystemColors.Window
        Me.NVZ11.Location = New System.Drawing.Point(638, 145)
        Me.NVZ11.Name = "NVZ11"
        Me.NVZ11.Size = New System.Drawing.Size(42, 20)
        Me.NVZ11.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.NVZ11, "iki 5km nuo miesto ribų - 4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nuo 5 iki 10 km - 3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kiti sklypai - 2")
        Me.NVZ11.WordWrap = False
        '
        'SRCB4
        '
        Me.SRCB4.AutoSize = True
        Me.SRCB4.Location = New System.Drawing.Point(752, 58)
        Me.SRCB4.Name = "SRCB4"
        Me.SRCB4.Size = New System.Drawing.Size(84, 30)
        Me.SRCB4.TabIndex = 3
        Me.SRCB4.Text = "Pl. duom."
        Me.ToolTip1.SetToolTip(Me.SRCB4, "Iš uždaros ir su suapvalintom koord." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "linijos gaunamas plotas, nubraiž servit." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "indikatorius")
        Me.SRCB4.UseVisualStyleBackColor = True
        '
        'T1
        '
        Me.T1.BackColor = System.Drawing.SystemColors.Window
        Me.T1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.T1.Location = New System.Drawing.Point(51, 33)
        Me.T1.Name = "T1"
        Me.T1.Size = New System.Drawing.Size(59, 20)
        Me.T1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.T1, "Įvekite jei žinote kodą ir" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nuspauskite Enter")
        '
        'A1
        '
        Me.A1.Location = New System.Drawing.Point(51, 35)
        Me.A1.Name = "A1"
        Me.A1.Size = New System.Drawing.Size(57, 20)
        Me.A1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.A1, "Įvekite jei žinote kodą ir" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nuspauskite Enter")
        '
        'GRCB1
        '
        Me.GRCB1.Location = New System.Drawing.Point(824, 17)
        Me.GRCB1.Name = "GRCB1"
        Me.GRCB1.Size = New System.Drawing.Size(44, 27)
        Me.GRCB1.TabIndex = 5
        Me.GRCB1.Text = "Į Rbz"
        Me.ToolTip1.SetToolTip(Me.GRCB1, "Perkelia visas gretimybes į atitinkamus riboženklių arba posūkių blokus" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Naudojamas su senes" &
        "ne programos versija paruoštiems duomenis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "perkelti arba kai buvo ištrinti riboženkliai bei posūkiai")
        Me.GRCB1.UseVisualStyleBackColor = True
        '
        'G3
        '
        Me.G3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.G3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.G3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.G3.DataSource = Me.GretimybeBindingSource
        Me.G3.DisplayMember = "Gretimybe"
        Me.G3.Enabled = False
        Me.G3.FormattingEnabled = True
        Me.G3.Location = New System.Drawing.Point(172, 34)
        Me.G3.Name = "G3"
        Me.G3.Size = New System.Drawing.Size(268, 21)
        Me.G3.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.G3, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.G3.ValueMember = "ID"
        '
        'GretimybeBindingSource
        '
        Me.GretimybeBindingSource.DataMember = "gretimybe"
        Me.GretimybeBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'ST1
        '
        Me.ST1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ST1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ST1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ST1.DataSource = Me.StatiniaiBindingSource
        Me.ST1.DisplayMember = "Statinio_pavadinimas"
        Me.ST1.FormattingEnabled = True
        Me.ST1.Location = New System.Drawing.Point(55, 34)
        Me.ST1.Name = "ST1"
        Me.ST1.Size = New System.Drawing.Size(463, 21)
        Me.ST1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ST1, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.ST1.ValueMember = "ID"
        '
        'StatiniaiBindingSource
        '
        Me.StatiniaiBindingSource.DataMember = "statiniai"
        Me.StatiniaiBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'ST2
        '
        Me.ST2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ST2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ST2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ST2.DataSource = Me.StatiniuzymBindingSource
        Me.ST2.DisplayMember = "Paz_ plane"
        Me.ST2.FormattingEnabled = True
        Me.ST2.Location = New System.Drawing.Point(524, 34)
        Me.ST2.MaxLength = 20
        Me.ST2.Name = "ST2"
        Me.ST2.Size = New System.Drawing.Size(115, 21)
        Me.ST2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ST2, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.ST2.ValueMember = "ID"
        '
        'StatiniuzymBindingSource
        '
        Me.StatiniuzymBindingSource.DataMember = "statiniu_zym"
        Me.StatiniuzymBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'R40
        '
        Me.R40.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R40.DataSource = Me.JDtipaiBindingSource
        Me.R40.DisplayMember = "Juridiniu_dokumentu_tipai"
        Me.R40.DropDownWidth = 350
        Me.R40.FormattingEnabled = True
        Me.R40.Location = New System.Drawing.Point(81, 78)
        Me.R40.Name = "R40"
        Me.R40.Size = New System.Drawing.Size(506, 21)
        Me.R40.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.R40, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.R40.ValueMember = "ID"
        '
        'JDtipaiBindingSource
        '
        Me.JDtipaiBindingSource.DataMember = "JDtipai"
        Me.JDtipaiBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'R68
        '
        Me.R68.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R68.DataSource = Me.PatvasmpareigosBindingSource
        Me.R68.DisplayMember = "Pareigos"
        Me.R68.DropDownWidth = 350
        Me.R68.FormattingEnabled = True
        Me.R68.Location = New System.Drawing.Point(11, 126)
        Me.R68.Name = "R68"
        Me.R68.Size = New System.Drawing.Size(576, 21)
        Me.R68.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.R68, "Pildykite, jeigu norite detalizuoti subjektą" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Naudojama užpildant lapus IP, T1 ir RA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter - iš" &
        "saugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.R68.ValueMember = "ID"
        '
        'PatvasmpareigosBindingSource
        '
        Me.PatvasmpareigosBindingSource.DataMember = "patv_asm_pareigos"
        Me.PatvasmpareigosBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'R54
        '
        Me.R54.Location = New System.Drawing.Point(346, 18)
        Me.R54.Name = "R54"
        Me.R54.Size = New System.Drawing.Size(74, 20)
        Me.R54.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.R54, "Įveskite iš paskaičiuotų")
        '
        'R55
        '
        Me.R55.Location = New System.Drawing.Point(346, 42)
        Me.R55.Name = "R55"
        Me.R55.Size = New System.Drawing.Size(74, 20)
        Me.R55.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.R55, "Įveskite iš paskaičiuotų")
        '
        'R56
        '
        Me.R56.Location = New System.Drawing.Point(346, 66)
        Me.R56.Name = "R56"
        Me.R56.Size = New System.Drawing.Size(74, 20)
        Me.R56.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.R56, "Įveskite iš paskaičiuotų")
        '
        'R60
        '
        Me.R60.BackColor = System.Drawing.SystemColors.Window
        Me.R60.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SavivaldybeBindingSource, "Zemetvarkos_skyrius", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.R60.Location = New System.Drawing.Point(7, 291)
        Me.R60.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.R60.Name = "R60"
        Me.R60.Size = New System.Drawing.Size(211, 20)
        Me.R60.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.R60, "Pakeitus ar įvedus naują" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DB pakeit. išsisaug. po ""Uždaryti ir išsaugoti""")
        '
        'R13
        '
        Me.R13.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.R13.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.R13.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R13.DataSource = Me.SeniunijamiestasBindingSource
        Me.R13.DisplayMember = "Miestas"
        Me.R13.FormattingEnabled = True
        Me.R13.Location = New System.Drawing.Point(71, 97)
        Me.R13.Name = "R13"
        Me.R13.Size = New System.Drawing.Size(147, 21)
        Me.R13.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.R13, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.R13.ValueMember = "ID"
        '
        'R12
        '
        Me.R12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.R12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.R12.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R12.DataSource = Me.SeniunijamiestelisBindingSource
        Me.R12.DisplayMember = "Miestelis"
        Me.R12.FormattingEnabled = True
        Me.R12.Location = New System.Drawing.Point(71, 124)
        Me.R12.Name = "R12"
        Me.R12.Size = New System.Drawing.Size(147, 21)
        Me.R12.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.R12, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.R12.ValueMember = "ID"
        '
        'R11
        '
        Me.R11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.R11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.R11.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R11.DataSource = Me.SeniunijakaimasBindingSource
        Me.R11.DisplayMember = "Kaimas"
        Me.R11.FormattingEnabled = True
        Me.R11.Location = New System.Drawing.Point(71, 151)
        Me.R11.Name = "R11"
        Me.R11.Size = New System.Drawing.Size(147, 21)
        Me.R11.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.R11, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.R11.ValueMember = "ID"
        '
        'R63
        '
        Me.R63.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.R63.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.R63.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R63.DataSource = Me.SeniunijasodininkubendrijaBindingSource
        Me.R63.DisplayMember = "Sodininku_bendrija"
        Me.R63.FormattingEnabled = True
        Me.R63.Location = New System.Drawing.Point(70, 200)
        Me.R63.Name = "R63"
        Me.R63.Size = New System.Drawing.Size(148, 21)
        Me.R63.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.R63, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.R63.ValueMember = "ID"
        '
        'R14
        '
        Me.R14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.R14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.R14.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R14.DataSource = Me.SavivaldybeseniunijaBindingSource
        Me.R14.DisplayMember = "Seniunija"
        Me.R14.FormattingEnabled = True
        Me.R14.Location = New System.Drawing.Point(71, 70)
        Me.R14.Name = "R14"
        Me.R14.Size = New System.Drawing.Size(147, 21)
        Me.R14.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.R14, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.R14.ValueMember = "ID"
        '
        'R32
        '
        Me.R32.Location = New System.Drawing.Point(452, 116)
        Me.R32.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R32.Name = "R32"
        Me.R32.Size = New System.Drawing.Size(180, 20)
        Me.R32.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.R32, "suprojektuotas plotas, m²")
        '
        'R7
        '
        Me.R7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.R7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.R7.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R7.DataSource = Me.SavivaldybekadastrovietoveBindingSource
        Me.R7.DisplayMember = "Kadastro_vietove"
        Me.R7.FormattingEnabled = True
        Me.R7.Location = New System.Drawing.Point(452, 42)
        Me.R7.Name = "R7"
        Me.R7.Size = New System.Drawing.Size(180, 21)
        Me.R7.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.R7, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.R7.ValueMember = "ID"
        '
        'S3
        '
        Me.S3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.S3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.S3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.S3.DataSource = Me.PareigosBindingSource
        Me.S3.DisplayMember = "Vadovo_pareigos"
        Me.S3.FormattingEnabled = True
        Me.S3.Location = New System.Drawing.Point(579, 11)
        Me.S3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S3.Name = "S3"
        Me.S3.Size = New System.Drawing.Size(107, 21)
        Me.S3.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.S3, "Pildyti jei savininkas juridinis asmuo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.S3.ValueMember = "ID"
        '
        'PareigosBindingSource
        '
        Me.PareigosBindingSource.DataMember = "pareigos"
        Me.PareigosBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'MskEkspSkirt
        '
        Me.MskEkspSkirt.BackColor = System.Drawing.SystemColors.Info
        Me.MskEkspSkirt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MskEkspSkirt.ForeColor = System.Drawing.Color.Red
        Me.MskEkspSkirt.Location = New System.Drawing.Point(6, 375)
        Me.MskEkspSkirt.Name = "MskEkspSkirt"
        Me.MskEkspSkirt.ReadOnly = True
        Me.MskEkspSkirt.Size = New System.Drawing.Size(57, 20)
        Me.MskEkspSkirt.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.MskEkspSkirt, "Miško ploto skirtumas tarp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eksplikacijos ir 9 priedo, ha")
        Me.MskEkspSkirt.WordWrap = False
        '
        'NBekspSkirt
        '
        Me.NBekspSkirt.BackColor = System.Drawing.SystemColors.Info
        Me.NBekspSkirt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NBekspSkirt.ForeColor = System.Drawing.Color.Red
        Me.NBekspSkirt.Location = New System.Drawing.Point(15, 304)
        Me.NBekspSkirt.Name = "NBekspSkirt"
        Me.NBekspSkirt.ReadOnly = True
        Me.NBekspSkirt.Size = New System.Drawing.Size(57, 20)
        Me.NBekspSkirt.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.NBekspSkirt, "Ž.ū. naudmenų ploto skirtumas tarp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eksplikacijos ir šio priedo, m²")
        Me.NBekspSkirt.WordWrap = False
        '
        'R2
        '
        Me.R2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R2.DataSource = Me.SutartisBindingSource
        Me.R2.DisplayMember = "Numeris"
        Me.R2.FormattingEnabled = True
        Me.R2.Location = New System.Drawing.Point(100, 17)
        Me.R2.Name = "R2"
        Me.R2.Size = New System.Drawing.Size(90, 21)
        Me.R2.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.R2, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.R2.ValueMember = "ID"
        '
        'SutartisBindingSource
        '
        Me.SutartisBindingSource.DataMember = "sutartis"
        Me.SutartisBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'R71
        '
        Me.R71.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R71.FormattingEnabled = True
        Me.R71.Location = New System.Drawing.Point(100, 44)
        Me.R71.MaxLength = 10
        Me.R71.Name = "R71"
        Me.R71.Size = New System.Drawing.Size(90, 21)
        Me.R71.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.R71, "Deš. pelės kl. - redaguoti DB")
        '
        'R41
        '
        Me.R41.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R41.DataSource = Me.JuridinisdokumentasBindingSource
        Me.R41.DisplayMember = "Numeris"
        Me.R41.FormattingEnabled = True
        Me.R41.Location = New System.Drawing.Point(305, 51)
        Me.R41.Name = "R41"
        Me.R41.Size = New System.Drawing.Size(282, 21)
        Me.R41.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.R41, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.R41.ValueMember = "ID"
        '
        'JuridinisdokumentasBindingSource
        '
        Me.JuridinisdokumentasBindingSource.DataMember = "juridinis_dokumentas"
        Me.JuridinisdokumentasBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'R39
        '
        Me.R39.ContextMenuStrip = Me.ContextMenuStrip1
        Me.R39.Location = New System.Drawing.Point(81, 51)
        Me.R39.Name = "R39"
        Me.R39.Size = New System.Drawing.Size(119, 20)
        Me.R39.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.R39, "Deš. pelės kl. - redaguoti DB")
        '
        'G6
        '
        Me.G6.BackColor = System.Drawing.SystemColors.Window
        Me.G6.ContextMenuStrip = Me.ContextMenuStrip3
        Me.G6.Enabled = False
        Me.G6.Location = New System.Drawing.Point(685, 64)
        Me.G6.Name = "G6"
        Me.G6.Size = New System.Drawing.Size(54, 20)
        Me.G6.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.G6, "Spausk dešinį pelės klavišą, kad paimti reikšmę" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "iš brėžinyje esančio teksto arba bloko atributo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Yra naudojamas pastaboje")
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IšTEXTToolStripMenuItem, Me.IšATTRIBToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(128, 48)
        '
        'IšTEXTToolStripMenuItem
        '
        Me.IšTEXTToolStripMenuItem.Name = "IšTEXTToolStripMenuItem"
        Me.IšTEXTToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.IšTEXTToolStripMenuItem.Text = "iš 'TEXT'"
        '
        'IšATTRIBToolStripMenuItem
        '
        Me.IšATTRIBToolStripMenuItem.Name = "IšATTRIBToolStripMenuItem"
        Me.IšATTRIBToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.IšATTRIBToolStripMenuItem.Text = "iš 'ATTRIB'"
        '
        'G4
        '
        Me.G4.BackColor = System.Drawing.SystemColors.Window
        Me.G4.ContextMenuStrip = Me.ContextMenuStrip3
        Me.G4.Enabled = False
        Me.G4.FormattingEnabled = True
        Me.G4.Location = New System.Drawing.Point(448, 34)
        Me.G4.Name = "G4"
        Me.G4.Size = New System.Drawing.Size(291, 21)
        Me.G4.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.G4, "spausk dešinį pelės klavišą, kad paimti reikšmę" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "iš brėžinyje esančio teksto arba bloko atributo")
        '
        'R6
        '
        Me.R6.ContextMenuStrip = Me.ContextMenuStrip3
        Me.R6.Location = New System.Drawing.Point(452, 18)
        Me.R6.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R6.Name = "R6"
        Me.R6.Size = New System.Drawing.Size(180, 20)
        Me.R6.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.R6, "Pildyti jei sklypas yra projektinis!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Spausk dešinį pelės klavišą, kad paimti reikšmę" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "iš brėžinyje esančio teksto arba bl" &
        "oko atributo")
        Me.R6.WordWrap = False
        '
        'S4
        '
        Me.S4.ContextMenuStrip = Me.ContextMenuStrip3
        Me.S4.Location = New System.Drawing.Point(191, 60)
        Me.S4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S4.Name = "S4"
        Me.S4.Size = New System.Drawing.Size(265, 20)
        Me.S4.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.S4, "Jeigu yra įg. asm. įrašyk vardininko ir kilmininko" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " linksniais atskyręs simboliu ""/""." &
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Spausk dešinį pelės klavišą, kad paimti reikšmę" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "iš brėžinyje esančio teksto arba bloko atributo")
        '
        'NV6TikZem
        '
        Me.NV6TikZem.AutoSize = True
        Me.NV6TikZem.Location = New System.Drawing.Point(602, 680)
        Me.NV6TikZem.Name = "NV6TikZem"
        Me.NV6TikZem.Size = New System.Drawing.Size(302, 30)
        Me.NV6TikZem.TabIndex = 18
        Me.NV6TikZem.Text = "Išvalyti langelius tik žemės naudm. vertei"
        Me.ToolTip1.SetToolTip(Me.NV6TikZem, "8 punkto reikšmės nekeičiamos, todėl " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " jei reikia koreguokite jas patys")
        Me.NV6TikZem.UseVisualStyleBackColor = True
        '
        'NV9TikMiskas
        '
        Me.NV9TikMiskas.AutoSize = True
        Me.NV9TikMiskas.Location = New System.Drawing.Point(664, 662)
        Me.NV9TikMiskas.Name = "NV9TikMiskas"
        Me.NV9TikMiskas.Size = New System.Drawing.Size(236, 30)
        Me.NV9TikMiskas.TabIndex = 54
        Me.NV9TikMiskas.Text = "Išvalyt langelius tik miško vertei"
        Me.ToolTip1.SetToolTip(Me.NV9TikMiskas, "4 punkto reikšmės nekeičiamos, todėl " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " jei reikia koreguokite jas patys")
        Me.NV9TikMiskas.UseVisualStyleBackColor = True
        '
        'R64
        '
        Me.R64.BackColor = System.Drawing.SystemColors.Window
        Me.R64.Location = New System.Drawing.Point(273, 18)
        Me.R64.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.R64.Name = "R64"
        Me.R64.Size = New System.Drawing.Size(45, 20)
        Me.R64.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.R64, "Sklypo eilės numeris, kai pagal tą pačią sutartį" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "yra matuojama daugiau sklypų. Naudojamas" &
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " lapų numeriams sukurti")
        '
        'R74
        '
        Me.R74.FormattingEnabled = True
        Me.R74.Location = New System.Drawing.Point(100, 120)
        Me.R74.Name = "R74"
        Me.R74.Size = New System.Drawing.Size(90, 21)
        Me.R74.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.R74, "Lapų KD, AR, T, RR, PP, SP, SS, CD datos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """GeoMatininke"" - žemės sklypo kadastro duomen" &
        "ų nustatymo data")
        '
        'EKSP_IN
        '
        Me.EKSP_IN.Location = New System.Drawing.Point(215, 395)
        Me.EKSP_IN.Name = "EKSP_IN"
        Me.EKSP_IN.Size = New System.Drawing.Size(50, 23)
        Me.EKSP_IN.TabIndex = 13
        Me.EKSP_IN.Text = "Įkelti"
        Me.ToolTip1.SetToolTip(Me.EKSP_IN, "Brėžinyje turi būti nubraižyti naudmenų plotai" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.EKSP_IN.UseVisualStyleBackColor = True
        '
        'MelE_A
        '
        Me.MelE_A.BackColor = System.Drawing.SystemColors.Info
        Me.MelE_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MelE_A.ForeColor = System.Drawing.Color.Red
        Me.MelE_A.Location = New System.Drawing.Point(38, 334)
        Me.MelE_A.Name = "MelE_A"
        Me.MelE_A.ReadOnly = True
        Me.MelE_A.Size = New System.Drawing.Size(57, 20)
        Me.MelE_A.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.MelE_A, "Melioracijos eksplikacijos ir apribojimo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "plotų skirtumas, m²")
        '
        'DirvNB_A
        '
        Me.DirvNB_A.BackColor = System.Drawing.SystemColors.Info
        Me.DirvNB_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DirvNB_A.ForeColor = System.Drawing.Color.Red
        Me.DirvNB_A.Location = New System.Drawing.Point(241, 334)
        Me.DirvNB_A.Name = "DirvNB_A"
        Me.DirvNB_A.ReadOnly = True
        Me.DirvNB_A.Size = New System.Drawing.Size(57, 20)
        Me.DirvNB_A.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.DirvNB_A, "Žemės ūkio naudmenų ir" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "apribojimo plotų skirtumas, m²")
        '
        'MskE_A
        '
        Me.MskE_A.BackColor = System.Drawing.SystemColors.Info
        Me.MskE_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MskE_A.ForeColor = System.Drawing.Color.Red
        Me.MskE_A.Location = New System.Drawing.Point(138, 334)
        Me.MskE_A.Name = "MskE_A"
        Me.MskE_A.ReadOnly = True
        Me.MskE_A.Size = New System.Drawing.Size(57, 20)
        Me.MskE_A.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.MskE_A, "Miško eksplikacijos ir apribojimo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "plotų skirtumas, m²")
        '
        'ST7
        '
        Me.ST7.Location = New System.Drawing.Point(55, 81)
        Me.ST7.Name = "ST7"
        Me.ST7.Size = New System.Drawing.Size(584, 20)
        Me.ST7.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.ST7, "Pildoma savininkui, kuriam nepriklauso žemė")
        '
        'BudasNepildomas
        '
        Me.BudasNepildomas.AutoSize = True
        Me.BudasNepildomas.Location = New System.Drawing.Point(66, 128)
        Me.BudasNepildomas.Name = "BudasNepildomas"
        Me.BudasNepildomas.Size = New System.Drawing.Size(157, 17)
        Me.BudasNepildomas.TabIndex = 14
        Me.BudasNepildomas.Text = "Būdas lentelėse nepildomas"
        Me.ToolTip1.SetToolTip(Me.BudasNepildomas, "Pažymėti jeigu sklypas neturi būdo ir" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NŽT nesutinka jo nustatyti sprendimu")
        Me.BudasNepildomas.UseVisualStyleBackColor = True
        '
        'R38
        '
        Me.R38.AcceptsReturn = True
        Me.R38.Location = New System.Drawing.Point(229, 128)
        Me.R38.Name = "R38"
        Me.R38.ReadOnly = True
        Me.R38.Size = New System.Drawing.Size(49, 20)
        Me.R38.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.R38, "Deš. pelės kl. - redaguoti DB")
        Me.R38.Visible = False
        Me.R38.WordWrap = False
        '
        'I0
        '
        Me.I0.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.I0.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.I0.ContextMenuStrip = Me.ContextMenuStrip1
        Me.I0.DataSource = Me.ImonesveiklosBindingSource
        Me.I0.DisplayMember = "Pasirinkimo_pavadinimas"
        Me.I0.DropDownWidth = 200
        Me.I0.FormattingEnabled = True
        Me.I0.Location = New System.Drawing.Point(165, 10)
        Me.I0.Name = "I0"
        Me.I0.Size = New System.Drawing.Size(340, 21)
        Me.I0.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.I0, "Enter - išsaugoti DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delete - ištrinti iš DB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deš. pelės kl. - redaguoti DB")
        Me.I0.ValueMember = "ID"
        '
        'ImonesveiklosBindingSource
        '
        Me.ImonesveiklosBindingSource.DataMember = "imones_veiklos"
        Me.ImonesveiklosBindingSource.DataSource = Me.Zkada_dbDataSet
        '
        'S7
        '
        Me.S7.Location = New System.Drawing.Point(190, 180)
        Me.S7.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.S7.Multiline = True
        Me.S7.Name = "S7"
        Me.S7.Size = New System.Drawing.Size(266, 20)
        Me.S7.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.S7, "Pildyti jei atstovauja savininko įgaliotasis asmuo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Registravimo datą ir numerį" &
        " atskirti kableliu ir tarpu!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Pvz. 2000-01-01, Nr. 01")
        '
        'SDATA
        '
        Me.SDATA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SDATA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader95, Me.ColumnHeader96, Me.ColumnHeader23, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29})
        Me.SDATA.ContextMenuStrip = Me.SavininkaiContextMenu
    End Sub
End Class

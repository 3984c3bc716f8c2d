' Moves a land parcel's data between records stored on the drawing's boundary object, the lookup
' tables of a typed dataset and the form's controls. On Load every table adapter gets the shared
' connection string and fills its table, then each stored row is read for the boundary object
' `MyCommands.ribosID` and copied, tab by tab, into controls named by a prefix plus the row index.
' On Shown the parcel area and centre are recomputed from the polyline, and the drawing scale is
' checked against the stored one. On FormClosed the lookup tables, the last open tab and the memo
' file are written back. Key handlers on two combo boxes add or delete lookup rows in the
' database.
Imports Microsoft.Win32
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Colors
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports Autodesk.AutoCAD.Windows
Imports System.Management
Imports System.Drawing.Printing


Partial Public Class SklypoDuomenys
    Inherits Form


    ''' <summary>
    ''' Fills every table before touching the controls, so bound combo boxes already have their
    ''' lists when the stored rows are copied in. The tabs are then selected in order, each just
    ''' before its own controls are filled. At the end the tab saved on the last close is reopened.
    ''' </summary>
    Private Sub Sklypas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' `MyCommands.constr` is the one connection string for every adapter. It is set before
        ' each Fill because Fill opens that adapter's own connection.
        Imones_veiklosTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.Imones_veiklosTableAdapter.Fill(Me.Zkada_dbDataSet.imones_veiklos)
        ' The coefficients are in before the map materials: SK6 takes the first material as they
        ' are filled, and its SelectedIndexChanged looks the coefficient up at once.
        Ploto_paklaidos_koeficientaiTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.Ploto_paklaidos_koeficientaiTableAdapter.Fill(Me.Zkada_dbDataSet.ploto_paklaidos_koeficientai)
        Kartografine_medziagaTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.Kartografine_medziagaTableAdapter.Fill(Me.Zkada_dbDataSet.kartografine_medziaga)
        TacheometraiTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.TacheometraiTableAdapter.Fill(Me.Zkada_dbDataSet.tacheometrai)
        Referencinis_tinklasTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.Referencinis_tinklasTableAdapter.Fill(Me.Zkada_dbDataSet.referencinis_tinklas)
        GPS_imtuvaiTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.GPS_imtuvaiTableAdapter.Fill(Me.Zkada_dbDataSet.GPS_imtuvai)

        K3_apskrTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.K3_apskrTableAdapter.Fill(Me.Zkada_dbDataSet.K3_apskr)
        K2_savivTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.K2_savivTableAdapter.Fill(Me.Zkada_dbDataSet.K2_saviv)
        K1_miestTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.K1_miestTableAdapter.Fill(Me.Zkada_dbDataSet.K1_miest)
        NB_kainaTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.NB_kainaTableAdapter.Fill(Me.Zkada_dbDataSet.NB_kaina)

        ' The municipality id and its change flag are reset before the municipality and ward
        ' tables are filled below, so a new form starts with no municipality chosen.
        savivaldybesID = 0
        pasikeitesavivaldybe = False
        BudasTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.BudasTableAdapter.Fill(Me.Zkada_dbDataSet.budas)
        Kadastro_vietoveTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.Kadastro_vietoveTableAdapter.Fill(Me.Zkada_dbDataSet.kadastro_vietove)
        Sodininku_bendrijaTableAdapter.Connection.ConnectionString = MyCommands.constr
        KaimasTableAdapter.Connection.ConnectionString = MyCommands.constr
        MiestelisTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.Sodininku_bendrijaTableAdapter.Fill(Me.Zkada_dbDataSet.sodininku_bendrija)
        Me.KaimasTableAdapter.Fill(Me.Zkada_dbDataSet.kaimas)
        Me.MiestelisTableAdapter.Fill(Me.Zkada_dbDataSet.miestelis)

        MiestasTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.MiestasTableAdapter.Fill(Me.Zkada_dbDataSet.miestas)
        SeniunijaTableAdapter.Connection.ConnectionString = MyCommands.constr
        SavivaldybeTableAdapter.Connection.ConnectionString = MyCommands.constr
        ' Mono's BindingSource checks a relation DataMember against the list its parent
        ' BindingSource holds at that moment and drops it while the parent is still unbound, as in
        ' InitializeComponent: the child lists showed the parent's rows. The names are set again
        ' here. A chained BindingSource also gets a new list on each parent row and announces it
        ' before its position follows, so the lists chained below it asked for a row not there:
        ' the wards are bound to their table and filtered by the chosen municipality instead (as
        ' .NET's related view does; SavivaldybeBindingSource_PositionChanged), the lists under the
        ' wards keep their relations.
        SavivaldybekadastrovietoveBindingSource.DataMember = "savivaldybekadastro_vietove"
        SavivaldybeseniunijaBindingSource.DataSource = Zkada_dbDataSet.seniunija
        SeniunijasodininkubendrijaBindingSource.DataMember = "seniunijasodininku_bendrija"
        SeniunijakaimasBindingSource.DataMember = "seniunijakaimas"
        SeniunijamiestelisBindingSource.DataMember = "seniunijamiestelis"
        SeniunijamiestasBindingSource.DataMember = "seniunijamiestas"
        ' The parent table is filled before its child table, in the same order the relations above
        ' run, from municipality to ward.
        Me.SavivaldybeTableAdapter.Fill(Me.Zkada_dbDataSet.savivaldybe)
        Me.SeniunijaTableAdapter.Fill(Me.Zkada_dbDataSet.seniunija)

        ServitutasTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.ServitutasTableAdapter.Fill(Me.Zkada_dbDataSet.servitutas)
        ApribojimasTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.ApribojimasTableAdapter.Fill(Me.Zkada_dbDataSet.apribojimas)
        GretimybeTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.GretimybeTableAdapter.Fill(Me.Zkada_dbDataSet.gretimybe)
        Statiniu_zymTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.Statiniu_zymTableAdapter.Fill(Me.Zkada_dbDataSet.statiniu_zym)
        StatiniaiTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.StatiniaiTableAdapter.Fill(Me.Zkada_dbDataSet.statiniai)
        JDtipaiTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.JDtipaiTableAdapter.Fill(Me.Zkada_dbDataSet.JDtipai)
        VadovaudamasisTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.VadovaudamasisTableAdapter.Fill(Me.Zkada_dbDataSet.vadovaudamasis)
        TABCTRLINDEXTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.TABCTRLINDEXTableAdapter.Fill(Me.Zkada_dbDataSet.TABCTRLINDEX)
        PareigosTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.PareigosTableAdapter.Fill(Me.Zkada_dbDataSet.pareigos)
        SutartisTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.SutartisTableAdapter.Fill(Me.Zkada_dbDataSet.sutartis)
        Patv_asm_pareigosTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.Patv_asm_pareigosTableAdapter.Fill(Me.Zkada_dbDataSet.patv_asm_pareigos)
        Juridinis_dokumentasTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.Juridinis_dokumentasTableAdapter.Fill(Me.Zkada_dbDataSet.juridinis_dokumentas)


        ' After binding, the combo selects its first row by itself. Setting -1 clears that, so no
        ' value shows until the stored data or the user sets one.
        TabControl1.SelectTab(0)    'nustatomas aktyvus tabcontrol
        I0.SelectedIndex = -1

        Dim dataRow As String() 'čia duomenys kaip String masyve
        Dim collectionG As Control.ControlCollection   'kuriami šie kontroliu rinkiniai
        Dim collectionGB6 As Control.ControlCollection
        Dim collectionGB8 As Control.ControlCollection
        Dim collection20 As Control.ControlCollection

        ' Reads row 1 of the record named "dravirio_matininkas" on the boundary object. A new
        ' parcel has no such row, so an empty array is resized to indices 0..18 of Nothing, and
        ' every control on the tab ends up blank.
        dataRow = CType(XrecordValdymas.ReadDataRow(MyCommands.ribosID, "dravirio_matininkas", 1), String())    'parenkama eilutė įrašomi duomenys
        If dataRow.Length = 0 Then
            ReDim dataRow(18)
        End If
        collectionG = GB_Mat1.Controls
        collectionGB6 = GB_Mat2.Controls
        collectionGB8 = GB_Mat3.Controls

        Dim ribaRow, skaiciavimuRow As String()
        Dim atmintinesFailas As String
        Dim priedas6Row, priedas9Row, priedas12Row As String()

        ' Index 0 is skipped; index 1 is a flag for I1, where only "T" checks it. Every other
        ' index goes to the control named "I" plus the index in any of the three group boxes. The
        ' string indexer of a ControlCollection returns Nothing for a name it lacks, so absent
        ' names are skipped. For example, dataRow(5) lands in I5 in whichever box holds it.
        For i = 1 To UBound(dataRow)
            If i = 1 Then
                If dataRow(i) = "T" Then
                    I1.Checked = True
                Else
                    I1.Checked = False
                End If
            Else
                If Not IsNothing(collectionG("I" & i.ToString)) Then
                    collectionG("I" & i.ToString).Text = dataRow(i)
                End If
                If Not IsNothing(collectionGB6("I" & i.ToString)) Then
                    collectionGB6("I" & i.ToString).Text = dataRow(i)
                End If
                If Not IsNothing(collectionGB8("I" & i.ToString)) Then
                    collectionGB8("I" & i.ToString).Text = dataRow(i)
                End If
            End If
        Next


        '####################################################################################################
        TabControl1.SelectTab(1)
        S3.Text = ""    'gali būti, kad kai kurie duomenys bus tušti. Tai neleis suvesti duomenų pavadinimo

        S3.SelectedIndex = -1
        ' The owners list view is filled from the record named "savininkas", then the customer and
        ' address lists are built from it.
        funkcijos.data_to_listview_control(SDATA, "savininkas")
        '###
        GalimiUzsakovai()
        '###
        SavininkuGyvVietAdresai()

        '####################################################################################################
        ribaRow = CType(XrecordValdymas.ReadDataRow(MyCommands.ribosID, "riba", 1), String())    'parenkama eilutė įrašomi duomenys
        ' Indices 0..76 cover the highest index read below (76), so a new parcel's empty row still
        ' passes every lookup.
        If ribaRow.Length = 0 Then
            ReDim ribaRow(76)
        End If
        '####################################################################################################
        TabControl1.SelectTab(2)
        ' Today's date is offered as a list item in each date combo. A stored value copied into
        ' the combo's text afterwards still takes precedence.
        R27.Items.Add(FormatDateTime(Today, DateFormat.ShortDate))
        R29.Items.Add(FormatDateTime(Today, DateFormat.ShortDate))
        R30.Items.Add(FormatDateTime(Today, DateFormat.ShortDate))
        R71.Items.Add(FormatDateTime(Today, DateFormat.ShortDate))
        R74.Items.Add(FormatDateTime(Today, DateFormat.ShortDate))
        R70.Items.Add(FormatDateTime(Today, DateFormat.ShortDate))
        collectionG = GroupBox7.Controls
        collectionGB6 = GroupBox12.Controls
        collectionGB8 = GroupBox13.Controls

        ' This loop starts at 0, unlike the others. Index 1 is the stored scale denominator:
        ' "1000" gives DuomMast = 1000. Text that is not numeric, including the empty text of a
        ' new parcel, becomes 500 and is written back into the row, so R1 shows "500" and Shown
        ' compares 500 with the drawing scale.
        For i = 0 To UBound(ribaRow)
            If i = 1 Then
                If IsNumeric(ribaRow(i)) Then
                    DuomMast = CInt(ribaRow(i))
                Else
                    DuomMast = 500
                    ribaRow(i) = "500"
                End If

            End If
            If i = 25 Then
                ' Only "T" checks the box; any other text, including empty, leaves it unchecked.
                If ribaRow(25) = "T" Then
                    ChkBoxNaudojimoPlanas.Checked = True
                Else
                    ChkBoxNaudojimoPlanas.Checked = False
                End If

            End If
            If i = 28 Then
                If ribaRow(28) = "T" Then
                    ChkBox_YraViensedis.Checked = True
                Else
                    ChkBox_YraViensedis.Checked = False
                End If
            End If
            If i = 73 Then
                ' The stored number must lie within the control's Minimum and Maximum, since
                ' setting Value outside that range throws. Text that is not numeric leaves the
                ' control at its designer value.
                If IsNumeric(ribaRow(i)) Then NumUpDown_RA.Value = CInt(ribaRow(i))
            End If
            If i = 75 Then
                If ribaRow(i) = "T" Then
                    ChkBox_ProjIPlape.Checked = True
                Else
                    ChkBox_ProjIPlape.Checked = False
                End If
            End If
            If i = 76 Then
                If IsNumeric(ribaRow(i)) Then NumUpDown_SklypaSkiria.Value = CInt(ribaRow(i))
            End If

            ' Every index, including the flags handled above, is also copied to a control named
            ' "R" plus the index if one exists in any of the three group boxes.
            If Not IsNothing(collectionG("R" & i.ToString)) Then
                collectionG("R" & i.ToString).Text = ribaRow(i)
            End If
            If Not IsNothing(collectionGB6("R" & i.ToString)) Then
                collectionGB6("R" & i.ToString).Text = ribaRow(i)
            End If
            If Not IsNothing(collectionGB8("R" & i.ToString)) Then
                collectionGB8("R" & i.ToString).Text = ribaRow(i)
            End If
        Next

        ' These controls are set directly by field, whatever container holds them, so they are
        ' filled even where the group-box lookups above cannot reach them.
        R14.Text = ribaRow(14)  'nustatomas nekilnojamo turto žemėlapio kodas
        R13.Text = ribaRow(13)    'nustatomas unikalus nekilnojamo turto numeris ŽŪGIS
        R12.Text = ribaRow(12)  'nustatomas žemės sklypo kadastro numeris
        R11.Text = ribaRow(11)  'nustatomas unikalus žemės sklypo numeris
        R63.Text = ribaRow(63)

        R7.Text = ribaRow(7)
        R8.Text = ribaRow(8)
        '####################################################################################################
        TabControl1.SelectTab(3)
        ' R29 was filled from ribaRow(29) in the loop above. Only a value that parses as a date is
        ' offered as a choice in R57.
        If IsDate(R29.Text) Then
            R57.Items.Add(R29.Text)
        End If
        collectionG = GroupBox17.Controls
        collectionGB6 = GroupBox18.Controls
        collectionGB8 = GroupBox19.Controls
        collection20 = GroupBox20.Controls

        ' The same row is copied again into the next tab's four group boxes. A name present on
        ' both tabs gets the same text twice.
        For i = 0 To UBound(ribaRow)
            If Not IsNothing(collectionG("R" & i.ToString)) Then
                collectionG("R" & i.ToString).Text = ribaRow(i)
            End If
            If Not IsNothing(collectionGB6("R" & i.ToString)) Then
                collectionGB6("R" & i.ToString).Text = ribaRow(i)
            End If
            If Not IsNothing(collectionGB8("R" & i.ToString)) Then
                collectionGB8("R" & i.ToString).Text = ribaRow(i)
            End If
            If Not IsNothing(collection20("R" & i.ToString)) Then
                collection20("R" & i.ToString).Text = ribaRow(i)
            End If
        Next

        R37.Text = ribaRow(37)

        ' R38 is kept only as "T" or "N"; anything else, an empty new row included, becomes "N".
        ' BudasNepildomas then mirrors it.
        If ribaRow(38) = "T" Or ribaRow(38) = "N" Then
            R38.Text = ribaRow(38)
        Else
            R38.Text = "N"
        End If
        If R38.Text = "T" Then
            BudasNepildomas.Checked = True
        Else
            BudasNepildomas.Checked = False
        End If

        R36.Text = ribaRow(36)
        '####################################################################################################
        TabControl1.SelectTab(4)

        ST1.Text = ""   'gali būti, kad kai kurie duomenys bus tušti. Tai neleis suvesti duomenų pavadinimo
        ST2.Text = ""   'gali būti, kad kai kurie duomenys bus tušti. Tai neleis suvesti duomenų pavadinimo

        '####################################################################
        ST1.SelectedIndex = -1
        ST2.SelectedIndex = -1
        ' The two combos are cleared like S3 before the structures list view is filled from the
        ' "statinys" record.
        funkcijos.data_to_listview_control(STDATA, "statinys")
        '####################################################################################################
        TabControl1.SelectTab(5)
        G3.Text = ""
        G3.SelectedIndex = -1
        ' The neighbour list view is filled from the "gretimybe" record before the neighbour owner
        ' addresses and cadastral numbers are built.
        funkcijos.data_to_listview_control(GRDATA, "gretimybe")
        '###
        GretimybiuSavininkaiAdresai()
        kadastro_numeriai()
        '#####################################################################################################
        TabControl1.SelectTab(6)
        ' Both combos get today's date as a choice, as on the boundary tab.
        K7.Items.Add(FormatDateTime(Today, DateFormat.ShortDate))
        K12.Items.Add(FormatDateTime(Today, DateFormat.ShortDate))
        '###
        funkcijos.data_to_listview_control(KVDATA, "kvietimas")
        '###
        KvietimuSavininkaiAdresai()
        '#####################################################################################################
        TabControl1.SelectTab(7)
        A2.Text = ""
        A2.SelectedIndex = -1
        ' Restrictions and servitudes follow the same pattern: the combo is cleared, then the list
        ' view is filled from the record of that name.
        funkcijos.data_to_listview_control(ADATA, "apribojimas")
        '#####################################################################################################
        TabControl1.SelectTab(8)
        T2.Text = ""
        T2.SelectedIndex = -1
        funkcijos.data_to_listview_control(SRDATA, "servitutas")
        '#########################################################################################################
        TabControl1.SelectTab(9)
        ' Today holds no time, so it is midnight and both times show the same value. In
        ' a 24-hour culture the entry reads as today's date followed by "00:00-00:00", a template
        ' for the user to edit.
        SK3.Items.Add(FormatDateTime(Today, DateFormat.ShortDate) & ", " &
             FormatDateTime(Today, DateFormat.ShortTime) & "-" &
             FormatDateTime(Today, DateFormat.ShortTime)
        )
        SK4.Items.Add(FormatDateTime(Today, DateFormat.ShortDate) & ", " &
             FormatDateTime(Today, DateFormat.ShortTime) & "-" &
             FormatDateTime(Today, DateFormat.ShortTime)
         )
        SK5.Items.Add(FormatDateTime(Today, DateFormat.ShortDate) & ", " &
             FormatDateTime(Today, DateFormat.ShortTime) & "-" &
             FormatDateTime(Today, DateFormat.ShortTime))
        ' Indices 0..10 of Nothing for a parcel without a "skaiciavimai" row. Index 0 is skipped
        ' by the loop, as in the first tab.
        skaiciavimuRow = CType(XrecordValdymas.ReadDataRow(MyCommands.ribosID, "skaiciavimai", 1), String())    'parenkama eilutė įrašomi duomenys
        If skaiciavimuRow.Length = 0 Then
            ReDim skaiciavimuRow(10)
        End If
        '####################################################################################################
        collectionG = TabPage15.Controls        'žodynas objektams
        '#######################################################################################################
        For i = 1 To UBound(skaiciavimuRow)                                 'priskiriamas formos objektams tekstas iš duomenų elementų
            If Not IsNothing(collectionG("SK" & i.ToString)) Then  'teksto langeliai  neturi skirtis nuo žodyno ir duomenų eilutės  elementų !!!!!pavadinimo
                collectionG("SK" & i.ToString).Text = skaiciavimuRow(i)
            End If
        Next
        ' The memo file sits next to the assembly and is loaded only if it exists. FormClosed
        ' saves it on every close, so the first close creates it.
        atmintinesFailas = funkcijos.GetAssemblyPath() & "zkadamemo.rtf"
        If My.Computer.FileSystem.FileExists(atmintinesFailas) Then
            RichTextBox1.LoadFile(atmintinesFailas)
        End If
        '#########################################################################################################
        TabControl2.SelectTab(0)                                        'nustatomas aktyvus tabcontrol
        ' Each appendix row is read the same way. An empty row is resized to the highest index its
        ' tab uses, so every "NVZ" control gets Nothing and shows blank.
        priedas6Row = CType(XrecordValdymas.ReadDataRow(MyCommands.ribosID, "6priedas", 1), String())    'parenkama eilutė įrašomi duomenys
        If priedas6Row.Length = 0 Then
            ReDim priedas6Row(49)
        End If
        '####################################################################################################
        collectionG = TabPage12.Controls        'žodynas objektams

        For i = 1 To UBound(priedas6Row)                                 'priskiriamas formos objektams tekstas iš duomenų elementų
            If Not IsNothing(collectionG("NVZ" & i.ToString)) Then  'teksto langeliai  neturi skirtis nuo žodyno ir duomenų eilutės  elementų !!!!!pavadinimo
                collectionG("NVZ" & i.ToString).Text = priedas6Row(i)
            End If
        Next
        '#########################################################################################################
        TabControl2.SelectTab(1)                                        'nustatomas aktyvus tabcontrol
        ' Indices 0..209 for the "9priedas" row; the loop below copies them into "NVM" controls on
        ' TabPage13.
        priedas9Row = CType(XrecordValdymas.ReadDataRow(MyCommands.ribosID, "9priedas", 1), String())    'parenkama eilutė įrašomi duomenys
        If priedas9Row.Length = 0 Then
            ReDim priedas9Row(209)
        End If
        '#####################################################################################################
        collectionG = TabPage13.Controls        'žodynas objektams
        '#######################################################################################################
        For i = 1 To UBound(priedas9Row)                                    'priskiriamas formos objektams tekstas iš duomenų elementų
            If Not IsNothing(collectionG("NVM" & i.ToString)) Then  'teksto langeliai  neturi skirtis nuo žodyno ir duomenų eilutės  elementų !!!!!pavadinimo
                collectionG("NVM" & i.ToString).Text = priedas9Row(i)
            End If
        Next
        ' The taxation list view is filled before MiskTaksPlotKontr runs, since that check works
        ' from the listed taxation rows.
        funkcijos.data_to_listview_control(MMDATA, "taksacija")
        MiskTaksPlotKontr()
        '#########################################################################################################
        TabControl2.SelectTab(2)                                        'nustatomas aktyvus tabcontrol
        ' Indices 0..54 for the "12priedas" row, copied into "NVK" controls on TabPage14.
        priedas12Row = CType(XrecordValdymas.ReadDataRow(MyCommands.ribosID, "12priedas", 1), String())    'parenkama eilutė įrašomi duomenys
        If priedas12Row.Length = 0 Then
            ReDim priedas12Row(54)
        End If
        '####################################################################################################
        collectionG = TabPage14.Controls        'žodynas objektams

        For i = 1 To UBound(priedas12Row)                                 'priskiriamas formos objektams tekstas iš duomenų elementų
            If Not IsNothing(collectionG("NVK" & i.ToString)) Then  'teksto langeliai  neturi skirtis nuo žodyno ir duomenų eilutės  elementų !!!!!pavadinimo
                collectionG("NVK" & i.ToString).Text = priedas12Row(i)
            End If
        Next
        '#########################################################################################################

        TabControl2.SelectTab(3)

        ' The score list view is filled first. The average score and both area checks then run on
        ' the loaded values.
        funkcijos.data_to_listview_control(NBdata, "balas")
        vid_nasumo_balas()
        NasumBalPlotKontr()

        aprib_plotu_skirt()

        ' A stored boundary row shorter than 70 elements leaves R69 as the earlier loops set it.
        If ribaRow.Length > 69 Then R69.Text = ribaRow(69)
        ' Row 0, column 1 of TABCTRLINDEX holds the tab index written on the last close. The table
        ' must have at least one row for this and for FormClosed.
        TabControl1.SelectTab(Zkada_dbDataSet.TABCTRLINDEX.Rows(0).Item(1))
    End Sub


    ''' <summary>
    ''' Runs after Load, once the form is visible. It overwrites R0 with the freshly computed area
    ''' and decides whether the stored centre is still valid. The stored XY vertices are compared
    ''' with the polyline's current vertices. A different count, for example 4 stored vertices
    ''' against 5 now (upper bounds 3 and 4), or any differing X or Y triggers one recomputation of
    ''' the centre.
    ''' </summary>
    Private Sub Sklypas_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        R0.Text = SklypoPlotas()    'suskaičiuojamas sklypo plotas ir priskiriamas plotas
        Dim XYdata As Array = XrecordValdymas.ReadDataRows(MyCommands.ribosID, "XY")
        Dim ArrayPol As Array = XrecordValdymas.PolylineVertexToArray(MyCommands.ribosID)
        Dim sklyp_mast As Integer
        If XYdata.GetUpperBound(0) = ArrayPol.GetUpperBound(0) Then
            For i As Integer = 0 To ArrayPol.GetUpperBound(0)
                If XYdata(i, 1) <> ArrayPol(i, 1) Or XYdata(i, 2) <> ArrayPol(i, 2) Then
                    AtnaujintiSklypoCentra()
                    ' One mismatch is enough, since the centre is recomputed from the whole
                    ' polyline, so the scan stops there.
                    Exit For
                End If
            Next
        Else
            AtnaujintiSklypoCentra()
        End If

        ' The drawing scale factor times 1000 gives the denominator shown as "M 1:", for example
        ' 0.5 gives 500. CInt rounds any fraction.
        sklyp_mast = CInt(MyCommands.mast * 1000)

        ' When the scales differ, only a Yes answer puts the drawing scale into R1; No keeps the
        ' stored one. When they match, R1 is filled only if it is still empty.
        If DuomMast <> sklyp_mast Then
            If MsgBox("Duomenyse nurodytas mastelis M 1:" & DuomMast & " skiriasi nuo brėžinio mastelio M 1:" & sklyp_mast & "! Ar pakeisti mastelį duomenyse?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                R1.Text = sklyp_mast
            End If
        Else
            If R1.Text.Length = 0 Then R1.Text = sklyp_mast
        End If

        ekspl_ploto_skirt()
        ' The window title carries the running assembly's version.
        Text = "Duomenys apie sklypą (programos versija " & My.Application.Info.Version.ToString() & ")"

    End Sub
    ''' <summary>
    ''' Writes the centre computed from the boundary into R3. Shown calls it from both the count
    ''' check and the vertex check.
    ''' </summary>
    Private Sub AtnaujintiSklypoCentra()
        R3.Text = sklypo_centras()
    End Sub

    ''' <summary>
    ''' Update sends each table's added, changed and deleted rows to the database, including rows
    ''' added or removed by the key handlers below. The memo is saved to the same path Load reads.
    ''' </summary>
    Private Sub Sklypas_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed    'galiausiai surašomi duomenys į lenteles
        PareigosTableAdapter.Update(Me.Zkada_dbDataSet.pareigos)
        VadovaudamasisTableAdapter.Update(Me.Zkada_dbDataSet.vadovaudamasis)
        JDtipaiTableAdapter.Update(Me.Zkada_dbDataSet.JDtipai)

        ' The open tab is stored in row 0 before that table's Update, so the next Load reopens
        ' this tab.
        Zkada_dbDataSet.TABCTRLINDEX.Rows(0).Item(1) = TabControl1.SelectedIndex
        TABCTRLINDEXTableAdapter.Update(Me.Zkada_dbDataSet.TABCTRLINDEX)

        StatiniaiTableAdapter.Update(Me.Zkada_dbDataSet.statiniai)
        Statiniu_zymTableAdapter.Update(Me.Zkada_dbDataSet.statiniu_zym)
        ApribojimasTableAdapter.Update(Me.Zkada_dbDataSet.apribojimas)
        ServitutasTableAdapter.Update(Me.Zkada_dbDataSet.servitutas)
        GretimybeTableAdapter.Update(Me.Zkada_dbDataSet.gretimybe)
        SavivaldybeTableAdapter.Update(Me.Zkada_dbDataSet.savivaldybe)
        MiestasTableAdapter.Update(Me.Zkada_dbDataSet.miestas)
        MiestelisTableAdapter.Update(Me.Zkada_dbDataSet.miestelis)
        KaimasTableAdapter.Update(Me.Zkada_dbDataSet.kaimas)
        Sodininku_bendrijaTableAdapter.Update(Me.Zkada_dbDataSet.sodininku_bendrija)
        Kadastro_vietoveTableAdapter.Update(Me.Zkada_dbDataSet.kadastro_vietove)
        TacheometraiTableAdapter.Update(Me.Zkada_dbDataSet.tacheometrai)
        Referencinis_tinklasTableAdapter.Update(Me.Zkada_dbDataSet.referencinis_tinklas)

        GPS_imtuvaiTableAdapter.Update(Me.Zkada_dbDataSet.GPS_imtuvai)
        Ploto_paklaidos_koeficientaiTableAdapter.Update(Me.Zkada_dbDataSet.ploto_paklaidos_koeficientai)

        SutartisTableAdapter.Update(Me.Zkada_dbDataSet.sutartis)
        Patv_asm_pareigosTableAdapter.Update(Me.Zkada_dbDataSet.patv_asm_pareigos)
        Juridinis_dokumentasTableAdapter.Update(Me.Zkada_dbDataSet.juridinis_dokumentas)

        RichTextBox1.SaveFile(funkcijos.GetAssemblyPath() & "zkadamemo.rtf")
        Imones_veiklosTableAdapter.Update(Me.Zkada_dbDataSet.imones_veiklos)
    End Sub

#Region "formos"

    ''' <summary>
    ''' On Enter with non-empty text that matches no list item, the user may store it as a new
    ''' position. The row is written at once, and the table is reloaded so the list comes from the
    ''' database with its new ID. The new item is then found by its text and selected.
    ''' </summary>
    Private Sub S3_KeyUp(sender As Object, e As KeyEventArgs) Handles S3.KeyUp
        If e.KeyCode = Keys.Enter And S3.FindStringExact(S3.Text) = -1 And S3.Text <> "" Then

            If MsgBox("Ar įsiminti naują duomens variantą " & S3.Text & "?", MsgBoxStyle.YesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim selecteditemname As String = S3.Text
                Dim myrow As ZKada_DbDataSet.pareigosRow = Zkada_dbDataSet.pareigos.NewpareigosRow
                myrow.Vadovo_pareigos = S3.Text
                Zkada_dbDataSet.pareigos.AddpareigosRow(myrow)
                PareigosTableAdapter.Update(Me.Zkada_dbDataSet.pareigos)
                PareigosTableAdapter.Fill(Me.Zkada_dbDataSet.pareigos)
                Dim selecteditemid As Integer = S3.FindStringExact(selecteditemname)
                S3.SelectedIndex = selecteditemid
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delete removes the selected position from the database. With nothing selected, CInt(Nothing)
    ''' is 0 and the guard skips it. FindByID looks the row up by primary key.
    ''' </summary>
    Private Sub S3_KeyDown(sender As Object, e As KeyEventArgs) Handles S3.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim selecteditemID As Integer = CInt(S3.SelectedValue)
            If selecteditemID > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.pareigos.FindByID(selecteditemID).Vadovo_pareigos & "?", MsgBoxStyle.YesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.pareigos.FindByID(selecteditemID).Delete()
                    PareigosTableAdapter.Update(Me.Zkada_dbDataSet.pareigos)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Works like S3_KeyUp for contract numbers, but also needs a date in R71. The number and date
    ''' are stored together in one contract row.
    ''' </summary>
    Private Sub R2_KeyUp(sender As Object, e As KeyEventArgs) Handles R2.KeyUp
        If e.KeyCode = Keys.Enter And R2.FindStringExact(R2.Text) = -1 And R2.Text <> "" And R71.Text <> "" Then
            If MsgBox("Ar įsiminti naują sutarties numerį " & R2.Text & ", " & vbLf & "kurios data " & R71.Text & "?", MsgBoxStyle.YesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim selecteditemname As String = R2.Text
                Dim myrow As ZKada_DbDataSet.sutartisRow = Zkada_dbDataSet.sutartis.NewsutartisRow
                myrow.Numeris = R2.Text
                myrow.Data = R71.Text
                Zkada_dbDataSet.sutartis.AddsutartisRow(myrow)
                SutartisTableAdapter.Update(Me.Zkada_dbDataSet.sutartis)
                SutartisTableAdapter.Fill(Me.Zkada_dbDataSet.sutartis)
                Dim selecteditemid As Integer = R2.FindStringExact(selecteditemname)
                R2.SelectedIndex = selecteditemid
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected contract as S3_KeyDown does for positions. An empty selection gives 0
    ''' and is skipped.
    ''' </summary>
    Private Sub R2_KeyDown(sender As Object, e As KeyEventArgs) Handles R2.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim selecteditemID As Integer = CInt(R2.SelectedValue)
            If selecteditemID > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.sutartis.FindByID(selecteditemID).Numeris & "?", MsgBoxStyle.YesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.sutartis.FindByID(selecteditemID).Delete()
                    SutartisTableAdapter.Update(Me.Zkada_dbDataSet.sutartis)
                End If
            End If
        End If
    End Sub


#End Region


End Class

Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Bricscad.EditorInput
Imports Bricscad.Windows
Imports System.Drawing.Text
Imports Bricscad.Runtime
Imports Bricscad.ApplicationServices
Imports System.Data.SqlClient

Imports CustomControls
Imports System.Convert
Imports System.Math
Imports ClipperLib

Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents D0 As System.Windows.Forms.TextBox
    Friend WithEvents D1 As System.Windows.Forms.TextBox
    Friend WithEvents NB As System.Windows.Forms.TextBox
    Friend WithEvents NBdata As System.Windows.Forms.ListView
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents T3 As System.Windows.Forms.TextBox
    Friend WithEvents T5 As System.Windows.Forms.TextBox
    Friend WithEvents T1 As System.Windows.Forms.TextBox
    Friend WithEvents T0 As System.Windows.Forms.TextBox
    Friend WithEvents MelE_A As System.Windows.Forms.TextBox
    Friend WithEvents DirvNB_A As System.Windows.Forms.TextBox
    Friend WithEvents MskE_A As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Reads every hatch on the restriction layer, merges hatches of the same code, clips them to
    ''' the parcel boundary and rewrites all "apribojimas" rows from the resulting areas.
    ''' </summary>
    Private Sub ĮkeltiToolStripMenuItem2_Click(sender As Object, e As EventArgs)
        Dim doc As Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database
        Dim ed As Editor = doc.Editor

        ' Restriction codes index these arrays directly, so every code taken from a linetype or a
        ' stored row must lie in 0..170.
        Dim apribojimoplotas(170) As Double
        Dim apribojimopaastba(170) As String
        Dim apribojimosalyginamastba(170) As String

        ' Only codes 101..170 are initialised, and only that range is written back below.
        For i = 101 To 170
            apribojimopaastba(i) = ""
            apribojimosalyginamastba(i) = ""
        Next

        Dim sklypo_plotas As Integer = CInt(R0.Text) 'Nuskaitomas sklypo plotas

        ' The condition text in column 4 of the old rows is read before they are deleted, so it
        ' can be carried over to the rewritten rows. Rows with fewer than five columns give
        ' nothing.
        Dim aprib_duom As Array = XrecordValdymas.ReadDataRows(MyCommands.ribosID, "apribojimas")
        If aprib_duom.Length > 0 And aprib_duom.GetUpperBound(1) >= 4 Then
            For i_aprib = 0 To aprib_duom.GetUpperBound(0)
                Dim apri_kodas As Integer = CInt(aprib_duom(i_aprib, 1))
                apribojimosalyginamastba(apri_kodas) = CType(aprib_duom(i_aprib, 4), String)
            Next
        End If

        ' All rows are removed here and rebuilt after the area pass, so this must stay after the
        ' read above.
        XrecordValdymas.deleteAllDataRows(MyCommands.ribosID, "apribojimas") 'Ištrinami visi duomenys iš tipo XRECORD

        Dim vanduo As Boolean = False
        Dim vandensaugos As Boolean = False

        Using tr As Transaction = db.TransactionManager.StartTransaction()
            Dim apribojimoLayer As String = MyCommands.ZKadaDB.nustatymai.FindByID(21).Layer
            ' Selects only hatches on the layer set in settings record 21.
            Dim TVtipuose As TypedValue() = New TypedValue(1) {}
            TVtipuose.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)
            TVtipuose.SetValue(New TypedValue(DxfCode.LayerName, apribojimoLayer), 1)
            Dim Filtras As New SelectionFilter(TVtipuose)

            'apeinam per visus apribojimus
            Dim Rinkinys As PromptSelectionResult = ed.SelectAll(Filtras)
            If Rinkinys.Status = PromptStatus.OK Then
                Dim Sutaupyta As New Dictionary(Of Integer, List(Of List(Of IntPoint))) 'zodynas, kuriame bus saugojami visi unikalūs apribojimai. Kiekvieno apribojimo savas kodas, kuris sutampa su atitinkamos polilinijos duomenų bazėje. Kiekvieno rakto turinys - List(Of List(Of ClipperLib.IntPoint)), kur pirmoje kolekcijoje saugomi pačiame apribojime esantys kontūrai. Antroje kolekcijoje saugomi konkretaus apribokimo kontūro viršūnių koordinatės. Jei viename apribojime yra keli kontūrai, tai šiuos apribojimus reikia apjungti. Panaudojama Clipper biblioteka.
                Dim TargetDB As Integer 'apribojimo kodas, nuskaitytas iš linijos tipo pavadinimo.

                For Each SelObj As SelectedObject In Rinkinys.Value
                    Dim apribojimoHatch As Teigha.DatabaseServices.Hatch = tr.GetObject(SelObj.ObjectId, OpenMode.ForRead)
                    Dim apribojimoLinetype As String = apribojimoHatch.Linetype

                    'jei linijos tipas yra iš karnyno, t.y prasideda iš ZKadaAprKod_, tai ištraukiamas priklausantis number.
                    If apribojimoLinetype.StartsWith("ZKadaAprKod_") Then 'jei priklauso ZK apribojimams
                        ' Drops the 12-character "ZKadaAprKod_" prefix, e.g. "ZKadaAprKod_126"
                        ' gives 126. CInt throws if the remainder is not numeric.
                        TargetDB = CInt(Strings.Right(apribojimoLinetype, apribojimoLinetype.Length - 12))
                        apribojimopaastba(TargetDB) = AcadObjektuValdymas.NuskaitykXdata(apribojimoHatch, "ZKADA_APRIB_PASTABA") 'Nuskaitomi ir išsaugomi duomenys apie apribojimą iš ZKADA_APRIB_PASTABA XDATA

                        ' These flags record whether codes 126 and 152 were drawn; when they were
                        ' not, the areas are taken from the form fields below.
                        If TargetDB = 126 Then vanduo = True
                        If TargetDB = 152 Then vandensaugos = True


                        Dim Esamas_apribojimas As New List(Of List(Of IntPoint)) 'kodas veikia tik su poligonais, negali buti su kreivem

                        'perskaitom visas hatcho kontūrų viršūnes
                        For i_apribojimokontura = 0 To apribojimoHatch.NumberOfLoops - 1
                            Dim Kontūro_taškai As New List(Of IntPoint) 'saldo cikle kiekvieno kontūro viršūnes perskaito vienaam tašky, kuris įdedamas į kontūrų List
                            Dim KonturoViršūnės() As Point2d = AcadObjektuValdymas.hloop_points2d(apribojimoHatch.GetLoopAt(i_apribojimokontura), 0.01, False) 'nuskaitomos hatcho kontūro viršūnių koordinatės

                            For Each pt As Point2d In KonturoViršūnės 'kiekvieną koordinatę pridedam į esamo kontūro listą
                                ' Clipper works on integers, so coordinates are scaled by 10000
                                ' and truncated toward zero, e.g. 12.34567 becomes 123456. This
                                ' keeps 0.0001 drawing-unit precision, and the same scale is
                                ' undone when areas are measured.
                                Kontūro_taškai.Add(New IntPoint(Fix(pt.X * 10000), Fix(pt.Y * 10000))) 'sudedam apvalintas koordinates į Clipper tašką, turintį X/Y savybes
                            Next
                            Esamas_apribojimas.Add(Kontūro_taškai) 'po kiekvieno kontūro perskaitymo visas sukauptus taškus susideda į Listą ir grįžtama prie kito kontūro nagrinėjimo ciklo
                        Next


                        ' The first hatch of a code is stored as is; any later hatch with that
                        ' code is unioned with it, so overlapping parts are counted once.
                        If Not Sutaupyta.ContainsKey(TargetDB) Then 'Jei tokio apribokimo sutaupytu duomenu sarase nera,
                            Sutaupyta.Add(TargetDB, New List(Of List(Of IntPoint))) 'tuomet prideda tuscia apribojima.
                            Sutaupyta.Item(TargetDB) = Esamas_apribojimas 'i ta tuscia apribojima idedami sio apribojimo vienas ar keli konturai
                        Else
                            'jei jau yra toks apribojimas, konturai apjungiami
                            Dim ClipperObj As New Clipper()
                            ClipperObj.AddPaths(Sutaupyta(TargetDB), PolyType.ptSubject, True)
                            ClipperObj.AddPaths(Esamas_apribojimas, PolyType.ptClip, True)
                            Dim solution As New List(Of List(Of IntPoint))()

                            ClipperObj.Execute(ClipType.ctUnion, solution)
                            Sutaupyta.Item(TargetDB) = solution
                        End If
                    End If
                Next

                ' Only polyline vertices are read, so any arc segment of the boundary is measured
                ' as a straight chord.
                Dim pl As Polyline = tr.GetObject(MyCommands.ribosID, OpenMode.ForRead)
                Dim Ribos_kontūro_taškai As New List(Of List(Of IntPoint))
                Dim Konturas As New List(Of IntPoint)
                'perskaitom visu poligonu viršūnes
                For i_virs = 0 To pl.NumberOfVertices - 1
                    Dim vir_taskas As Point2d = pl.GetPoint2dAt(i_virs)
                    Konturas.Add(New IntPoint(Fix(vir_taskas.X * 10000), Fix(vir_taskas.Y * 10000)))
                Next
                Ribos_kontūro_taškai.Add(Konturas)
                ' The inserted contours are added as extra subject paths. With Clipper's default
                ' even-odd fill, a contour lying inside the boundary acts as a hole, so
                ' restriction area inside it is left out.
                For Each apriboID As ObjectId In MyCommands.RibuIsiterpusiuID

                    Dim Konturas2 As New List(Of IntPoint)
                    Dim pl2 As Polyline = tr.GetObject(apriboID, OpenMode.ForRead)

                    ' Polylines with positive PlotasXY are reversed in the drawing itself. This
                    ' edit is saved by the Commit below, so every inserted contour is stored with
                    ' one winding direction.
                    If (funkcijos.PlotasXY(XrecordValdymas.PolylineVertexToArray(pl2.ObjectId)) > 0) Then 'jei polilinija rodoma pagal laikrodzio rode, tuomet pasuksim ir aprasim pagal laikodzio rodykle
                        pl2.UpgradeOpen()
                        pl2.ReverseCurve()
                    End If

                    For i_virs = 0 To pl2.NumberOfVertices - 1
                        Dim vir_taskas As Point2d = pl2.GetPoint2dAt(i_virs)
                        Konturas2.Add(New IntPoint(Fix(vir_taskas.X * 10000), Fix(vir_taskas.Y * 10000)))
                    Next
                    Ribos_kontūro_taškai.Add(Konturas2)
                Next

                'Uždedame iškarpas apribojimams
                For Each Elementas In Sutaupyta.Keys
                    'ciklas per visus zodyno elementus
                    Dim ClipperObj As New Clipper()

                    ClipperObj.AddPaths(Ribos_kontūro_taškai, PolyType.ptSubject, True)
                    ClipperObj.AddPaths(Sutaupyta(Elementas), PolyType.ptClip, True)

                    Dim ManoList As New PolyTree
                    ' Every restriction is intersected with the same boundary set, so each code's
                    ' area is limited to the parcel.
                    ClipperObj.Execute(ClipType.ctIntersection, ManoList)

                    Dim IskarposPlotas As Double = 0
                    Dim mazgas As PolyNode = ManoList.GetFirst()
                    ' GetNext walks all nodes of the tree, holes included. Polyline.Area is
                    ' unsigned, so holes are subtracted explicitly.
                    While Not IsNothing(mazgas) 'buvo issuktas ciklas per visas iškarpas ir tuomet suskaičiuojamas likusio apribojimo plotas
                        Dim contour As List(Of IntPoint) = mazgas.Contour
                        Using pl2 As Polyline = New Polyline()
                        For j As Integer = 0 To contour.Count - 1
                            pl2.AddVertexAt(j, New Point2d(CDbl(contour(j).X) / 10000, CDbl(contour(j).Y) / 10000), 0, 0, 0)
                        Next
                        If Not mazgas.IsOpen Then
                            pl2.Closed = True
                        End If

                        If mazgas.IsHole Then
                            IskarposPlotas -= pl2.Area()
                        Else
                            IskarposPlotas += pl2.Area()
                        End If
                        End Using
                        mazgas = mazgas.GetNext()

                    End While
                    apribojimoplotas(Elementas) = apribojimoplotas(Elementas) + IskarposPlotas
                Next

            End If
            ' Commit runs even when no hatch was found, which keeps any polyline reversals made
            ' above.
            tr.Commit()
        End Using
        'Nuskaitom apribojimų plotus

        If (Not (vandensaugos) And (R36.Text.StartsWith("610"))) Then             'Jei sklypo būdo kodas prasideda nuo 610, tuomet galima manyti kad buvo formuojamas vandens parubežio sklypas ir vandens telkinių ploto panaudojimui duomenys nuskaitomi iš sklypo laukelių.
            Dim vdparplotas As Integer = 0
            If IsNumeric(R42.Text) Then vdparplotas = vdparplotas + CInt(CDbl(R42.Text) * 10000)
            If IsNumeric(R43.Text) Then vdparplotas = vdparplotas + CInt(CDbl(R43.Text) * 10000)
            If IsNumeric(R44.Text) Then vdparplotas = vdparplotas + CInt(CDbl(R44.Text) * 10000)
            If vdparplotas > 0 Then apribojimoplotas(152) = vdparplotas
        End If
        If Not (vanduo) Then
            ' With no 126 hatch, its area is always taken from R45, whatever the use code.
            If IsNumeric(R45.Text) Then apribojimoplotas(126) = CDbl(R45.Text) * 10000
        End If


        Dim dbeil_nr As Integer = 0
        For i = 101 To 170  'Ciklas per konkrečius apribojimų kodai, nuo 101 iki 170
            If apribojimoplotas(i) > 0 Then
                ' Math.Round defaults to banker's rounding, so 12.5 m² becomes 12 and 13.5 becomes
                ' 14.
                Dim apribojimo_plotas As Integer = CInt(Round(apribojimoplotas(i), 0))   'Apribojimo plotas suapvalinamas
                ' The warning gives the excess in m², e.g. 1520 against a 1500 parcel reports 20.
                If apribojimo_plotas > sklypo_plotas Then
                    apribojimoplotas(i) = sklypo_plotas
                    MsgBox("Apribojimo, kurio kodas yra " & i.ToString & ", plotas yra didesnis už sklypo plotą " & (apribojimo_plotas - sklypo_plotas).ToString & " m²" & vbLf & "Jis bus prilygintas sklypo plotui", vbOKOnly, "Perspėjimas")
                    apribojimo_plotas = sklypo_plotas
                End If
                ' Rows are numbered from 1 in code order, and only codes with a positive area get
                ' a row.
                dbeil_nr = dbeil_nr + 1  'Įrašo ed. numeris padidinamas vienu

                Dim iliustruojamoji_dalis As String() = New String(4) {}
                iliustruojamoji_dalis(0) = dbeil_nr.ToString 'Įrašo Nr.
                iliustruojamoji_dalis(1) = i.ToString        'Apribojimo kodas
                'Apribojimo pavadinimas iš menu apribojimų skyriaus
                Dim apri_pavadinimas As String = ""
                ' The first dataset entry with a matching code gives the name. A code missing from
                ' the table leaves the name empty.
                For Each ap In Me.Zkada_dbDataSet.apribojimas
                    If CInt(ap.Kodas) = i Then
                        apri_pavadinimas = ap.Apribojimo_pavadinimas
                        Exit For
                    End If
                Next

                If apribojimopaastba(i).Length > 0 Then
                    iliustruojamoji_dalis(2) = apri_pavadinimas & "; " & apribojimopaastba(i)
                Else
                    iliustruojamoji_dalis(2) = apri_pavadinimas
                End If

                iliustruojamoji_dalis(3) = apribojimo_plotas      'apribojimo plotas suapvalintas, nes kartais gali būti, kad dėl apvalinimo susidarys ne sveikas skaičius.
                ' This is the condition text kept from the old rows; it is empty for a code that
                ' had no row before.
                iliustruojamoji_dalis(4) = apribojimosalyginamastba(i) ' Atkeliauja is saraso, kuri nuskaite is esamo DWG
                XrecordValdymas.addDataRow(MyCommands.ribosID, "apribojimas", iliustruojamoji_dalis)   'įrašoma į xrec duomenų bazę
                If i = 121 Then nusausinta.Text = iliustruojamoji_dalis(3)
            End If
        Next

        ' The list must be refreshed from the new rows before aprib_plotu_skirt, which reads its
        ' areas from ADATA.
        funkcijos.data_to_listview_control(ADATA, "apribojimas")

        aprib_plotu_skirt()


    End Sub

    ''' <summary>
    ''' Compares form-field areas, in hectares converted to m², with restriction areas from ADATA.
    ''' MelE_A = R53 − code 121, MskE_A = R45 − code 126, DirvNB_A = R42..R44 (only for use codes
    ''' starting with "610") − code 152.
    ''' </summary>
    Private Sub aprib_plotu_skirt() ' Iš galimo užstatymo ploto atimame visus apribojimus
        Dim vd_apsaug_zem As Integer = 0    'nudrinamas kintamasis
        Dim vd_tel_PL_ar As Integer = 0
        Dim kelio_apsaug_zem As Integer = 0
        Dim keliu_plot_ar As Integer = 0
        Dim vand_telk_plot As Integer = 0
        Dim vand_parub_plot_ar As Integer = 0
        ' CSng keeps about 7 significant digits before scaling, e.g. "0.25" gives 2500.
        If IsNumeric(R45.Text) Then vand_telk_plot = CInt(Round(CSng(R45.Text) * 10000, 0))
        If IsNumeric(R53.Text) Then keliu_plot_ar = CInt(Round(CSng(R53.Text) * 10000, 0))
        If R36.Text.StartsWith("610") Then
            If IsNumeric(R42.Text) Then vand_parub_plot_ar = vand_parub_plot_ar + CInt(CDbl(R42.Text) * 10000)
            If IsNumeric(R43.Text) Then vand_parub_plot_ar = vand_parub_plot_ar + CInt(CDbl(R43.Text) * 10000)
            If IsNumeric(R44.Text) Then vand_parub_plot_ar = vand_parub_plot_ar + CInt(CDbl(R44.Text) * 10000)
        End If

        For Each membmm As ListViewItem In ADATA.Items            'Ciklas per listview eilutes
            If (IsNumeric(membmm.SubItems(1).Text) And IsNumeric(membmm.SubItems(3).Text)) Then      'Testuojame ar apribojimo kodas ir apribojimo plotas yra skaičiai
                Select Case CInt(membmm.SubItems(1).Text)
                    Case 121
                        vd_apsaug_zem += CInt(membmm.SubItems(3).Text)
                        Continue For
                    Case 126
                        vd_tel_PL_ar += CInt(membmm.SubItems(3).Text)
                        Continue For
                    ' VB has no fall-through. The empty 152 branch leaves the Select and reaches
                    ' the addition below; every other code skips it.
                    Case 152
                    Case Else
                        Continue For
                End Select
                kelio_apsaug_zem += CInt(membmm.SubItems(3).Text)
            End If
        Next

        MelE_A.Text = (keliu_plot_ar - vd_apsaug_zem).ToString  'Tekstiniame laukelyje spausdinamas plotas, iš kurio atimtas konkretaus apribojimo kodo plotas
        MskE_A.Text = (vand_telk_plot - vd_tel_PL_ar).ToString
        DirvNB_A.Text = (vand_parub_plot_ar - kelio_apsaug_zem).ToString
    End Sub

    ''' <summary>
    ''' Column i of the stored row goes to the control named "T" &amp; i; indexes with no such
    ''' control are skipped. T0 receives the row id.
    ''' </summary>
    Private Sub SRDATA_MouseDoubleClick(sender As Object, e As MouseEventArgs)
        If SRDATA.Items.Count > 0 And SRDATA.SelectedItems.Count > 0 Then
            Dim item As Integer = CInt(SRDATA.SelectedItems(0).Text)

            Dim value As Array = XrecordValdymas.ReadDataRow(MyCommands.ribosID, "servitutas", item)
            Dim ctrls As Control.ControlCollection
            ctrls = GroupBox35.Controls
            Dim i As Integer
            For i = 0 To UBound(value, 1)
                If Not IsNothing(ctrls.Item("T" & i)) Then
                    ctrls.Item("T" & i).Text = value(i)
                End If

            Next
            T1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A non-empty T0 means a loaded row is being edited. The fields are cleared after reading, so
    ''' afterwards T0 is empty again, which unblocks deletion.
    ''' </summary>
    Private Sub SRCB3_Click(sender As Object, e As EventArgs)
        If T0.Text <> "" Then
            Dim value(6) As String
            Dim ctrls As Control.ControlCollection
            ctrls = GroupBox35.Controls
            Dim i As Integer
            For i = 0 To UBound(value, 1) 'padavimas DB failo ir list wievo elementams
                If Not IsNothing(ctrls.Item("T" & i)) Then
                    value(i) = ctrls.Item("T" & i).Text
                    ctrls.Item("T" & i).Text = ""
                End If
            Next
            ' value(0) is the row id and must be numeric for CInt.
            XrecordValdymas.modifyDataRow(MyCommands.ribosID, "servitutas", CInt(value(0)), value)
            funkcijos.data_to_listview_control(SRDATA, "servitutas")
        End If
    End Sub

    Private Sub SRCB4_Click(sender As Object, e As EventArgs)
        If T0.Text <> "" Then
            Dim ed As Editor = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
            Using userInteraction As EditorUserInteraction = ed.StartUserInteraction(Me)
                Try
                    Dim plotas As Double = AcadObjektuValdymas.get_polyline_area("Rodyk uždarą poliliniją (servitutą):")  'Prašoma suformuoti uždarą poliliniją ir nustatomas jos plotas ir perimetras

                    ' A zero area ends the command. Exit Sub inside Try still runs Finally, so the
                    ' user interaction is always ended.
                    If plotas = 0 Then Exit Sub

                    T5.Text = CStr(plotas)

                    Dim plotas_blk_name As String = MyCommands.ZKadaDB.nustatymai.FindByID(8).Block_name
                    Dim tasku_sk_blk_name As String = MyCommands.ZKadaDB.nustatymai.FindByID(9).Block_name

                    ' "-" in T1 skips placing the identifier label.
                    If T1.Text <> "-" Then 'Jeigu servitutas nėra atnaujinamas, tuomet paklausia ar spausdinamas identifikatorius
                        AcadObjektuValdymas.Bloku_Nust_pagalDB() 'gauna bloko reikalingą informaciją ir ją išsaugo ats kintamuosius
                        Dim blkname As String = MyCommands.ZKadaDB.nustatymai.FindByID(10).Block_name

                        'Perskaitomas servituto id bloko įterpimo taškas
                        Dim pp As PromptPointOptions = New PromptPointOptions(vbLf & "Rodyk servituto identifikatoriaus vietą:")
                        pp.AllowNone = False
                        Dim ppr As PromptPointResult = ed.GetPoint(pp)
                        If ppr.Status <> PromptStatus.OK Then Exit Sub

                        ' The label text is "S" followed by the row id, e.g. id 3 gives "S3". An
                        ' existing label with that text is moved rather than inserted again.
                        Dim BlkID As ObjectId = AcadObjektuValdymas.get_blkref(blkname, "IND", "S" & T0.Text, MyCommands.ZKadaDB.nustatymai.FindByID(3).Layer)    'Nustatomas ar jau egzistuoja toks blokas servituto identifikatorius
                        If BlkID.IsValid Then
                            'jeigu servituto husinukas bus jau nubraižytas, tuomet bus pajudinamas jau nubraistas blokas
                            AcadObjektuValdymas.set_blkref_insertion_point(BlkID, ppr.Value)
                        Else
                            'jei servituto bloko identifikatoriaus nėra, tuomet servituto vieta pasirenkama ir nubrėžiamas adresas
                            AcadObjektuValdymas.Braizymo_Nust_pagalDB(3)
                            AcadObjektuValdymas.insert_blkref(blkname, "IND", "S" & T0.Text, ppr.Value, MyCommands.mast, Nothing, True)
                        End If

                        T3.Text = "S" & T0.Text 'iraso servituto pavadinima

                    End If
                Catch ex As Exception
                    MsgBox("Klaida:" & vbLf & ex.Message, MsgBoxStyle.Critical, "Klaida!")
                Finally
                    userInteraction.[End]()
                End Try
            End Using
        End If
    End Sub

    Private Sub IštrintiToolStripMenuItem4_Click(sender As Object, e As EventArgs)
        If T0.Text <> "" Then
            ' Deletion is blocked while a row is loaded, because saving writes the form back by
            ' that row's id.
            MsgBox("Servituto duomenys redaguojami, ištrinti negalima!", 0, "Klaida!")
        Else
            If SRDATA.Items.Count > 0 And SRDATA.SelectedItems.Count > 0 Then
                Dim pasalinamo_iraso_id As Integer = CInt(SRDATA.SelectedItems(0).Text)
                XrecordValdymas.deleteDataRow(MyCommands.ribosID, "servitutas", pasalinamo_iraso_id)
                funkcijos.data_to_listview_control(SRDATA, "servitutas")
                Dim blkname As String = MyCommands.ZKadaDB.nustatymai.FindByID(10).Block_name
                AcadObjektuValdymas.TIdelsort(pasalinamo_iraso_id, blkname, "IND", "Ribos servitutas")
            End If
        End If
    End Sub

    Private Sub PridėtiToolStripMenuItem4_Click(sender As Object, e As EventArgs)
        Dim pridedamos_eilutes As String() = New String(6) {}
        ' A new row has 7 empty columns, matching the T0..T6 fields read when saving.
        XrecordValdymas.addDataRow(MyCommands.ribosID, "servitutas", pridedamos_eilutes)
        funkcijos.data_to_listview_control(SRDATA, "servitutas")
    End Sub

    Private Sub NBdata_MouseDoubleClick(sender As Object, e As MouseEventArgs)
        If NBdata.Items.Count > 0 And NBdata.SelectedItems.Count > 0 Then
            Dim item As Integer = CInt(NBdata.SelectedItems(0).Text)
            Dim value As Array = XrecordValdymas.ReadDataRow(MyCommands.ribosID, "balas", item)
            Dim ctrls As Control.ControlCollection
            ctrls = GroupBox40.Controls
            Dim i As Integer
            For i = 0 To UBound(value, 1)
                If Not IsNothing(ctrls.Item("D" & i)) Then
                    ctrls.Item("D" & i).Text = value(i)
                End If
            Next
            D1.Focus()
        End If
    End Sub

    Private Sub NBCB3_Click(sender As Object, e As EventArgs)
        If D0.Text <> "" Then
            Dim value(3) As String
            Dim ctrls As Control.ControlCollection
            ctrls = GroupBox40.Controls
            Dim i As Integer
            For i = 0 To UBound(value, 1)
                If Not IsNothing(ctrls.Item("D" & i)) Then
                    value(i) = ctrls.Item("D" & i).Text
                    ctrls.Item("D" & i).Text = ""
                End If
            Next
            XrecordValdymas.modifyDataRow(MyCommands.ribosID, "balas", CInt(value(0)), value)
            funkcijos.data_to_listview_control(NBdata, "balas")
            ' Order matters: the mean score is recomputed before the area checks, which read the
            ' refreshed list.
            vid_nasumo_balas()
            NasumBalPlotKontr()
            aprib_plotu_skirt()
        End If
    End Sub

    ''' <summary>
    ''' Area-weighted mean of the score in column 2 over the area in column 3, e.g. 40 on 2 and 50
    ''' on 3 gives (80 + 150) / 5 = 46.0. NB keeps its old value when the total area is 0.
    ''' </summary>
    Private Sub vid_nasumo_balas()
        Dim sum_plot, sum_bal_plot_dvig As Single
        For Each membmm As ListViewItem In NBdata.Items            'Ciklas per listview eilutes

            If (IsNumeric(membmm.SubItems(2).Text) And IsNumeric(membmm.SubItems(3).Text)) Then      'Testuojame ar balas ir plotas yra skaičiai
                sum_plot = sum_plot + CSng(membmm.SubItems(3).Text)
                sum_bal_plot_dvig = sum_bal_plot_dvig + CSng(membmm.SubItems(2).Text) * CSng(membmm.SubItems(3).Text)

            End If
        Next
        If sum_plot > 0 Then NB.Text = CStr(Math.Round(sum_bal_plot_dvig / sum_plot, 1))


    End Sub

    Private Sub IštrintiToolStripMenuItem5_Click(sender As Object, e As EventArgs)
        If D0.Text <> "" Then
            MsgBox("Našumo balo duomenys redaguojami, ištrinti negalima!", 0, "Klaida!")
        Else
            If NBdata.Items.Count > 0 And NBdata.SelectedItems.Count > 0 Then
                Dim pasalinamo_iraso_id As Integer = CInt(NBdata.SelectedItems(0).Text)
                XrecordValdymas.deleteDataRow(MyCommands.ribosID, "balas", pasalinamo_iraso_id)
                funkcijos.data_to_listview_control(NBdata, "balas")
                vid_nasumo_balas()
                NasumBalPlotKontr()
            End If
        End If
    End Sub

    Private Sub PridėtiToolStripMenuItem5_Click(sender As Object, e As EventArgs)
        ' A new row has 4 empty columns, matching D0..D3.
        Dim pridedamos_eilutes As String() = New String(3) {}
        XrecordValdymas.addDataRow(MyCommands.ribosID, "balas", pridedamos_eilutes)
        funkcijos.data_to_listview_control(NBdata, "balas")
    End Sub



End Class

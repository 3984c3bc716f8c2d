' Places or refreshes numbered boundary-mark or turning-point blocks on every vertex of a chosen
' closed land-parcel boundary polyline and of any boundary polylines lying inside it. All the work
' runs in one transaction. It selects the outer polyline and collects the nested ones, then asks
' which block goes on empty vertices. It loads every existing marker block in the drawing into an
' in-memory RibDataTable, normalising each block's scale, layer and position, and erases
' duplicates that share a point. It then walks the vertices to insert or renumber markers, erases
' stale 'R' markers and numbers the NK, S, RIB and PR markers after the vertex numbers. Table rows
' and visi_riboz_ID_array are filled in step, so a row's ID also serves as the index of its
' block's ObjectId.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput

Partial Public Class MyCommands
    Implements Autodesk.AutoCAD.Runtime.IExtensionApplication
    <CommandMethod("ZKADA", "zkada_ribozenkliai_posukiai_zemes_sklypo_ribos_lauzteje",
                      CommandFlags.Modal)>
    Public Sub Ribozenkliai_posukiai_zemes_sklypo_ribos_lauzteje()
        'riboženkliai, posūkio taškai žemės sklypo ribos laužteje
        If zkada_galioja = False Then Exit Sub
        Call Bloku_Nust_pagalDB()
        Call Braizymo_Nust_pagalDB(6) 'nustato numatytieji braižymo nustatymai

        ' Settings record 8 holds the boundary-mark block name, record 9 the turning-point block
        ' name and record 1 the layer of the parcel boundary polylines.
        Dim rib_zenklo_bl = ZKadaDB.nustatymai.FindByID(8).Block_name
        Dim posukio_taskas_bl = ZKadaDB.nustatymai.FindByID(9).Block_name
        Dim rib_loguztes_sluoksnis = ZKadaDB.nustatymai.FindByID(1).Layer
        Dim doc = Core.Application.DocumentManager.MdiActiveDocument
        Dim db = doc.Database
        Dim ed = doc.Editor
        Dim bltbl As BlockTable, res As PromptSelectionResult

        ' The filter matches LWPOLYLINE entities on the boundary layer whose DXF group 70 flags
        ' are exactly 1 (closed) or 129 (closed plus linetype generation), so open polylines
        ' cannot be picked.
        Dim ats0 = New TypedValue(DxfCode.Operator, "<AND")
        Dim ats1 = New TypedValue(DxfCode.LayerName, rib_loguztes_sluoksnis)
        Dim ats2 = New TypedValue(DxfCode.Start, "LWpolyline")
        Dim ats3 = New TypedValue(DxfCode.Operator, "<OR")
        Dim ats4 = New TypedValue(DxfCode.Int16, 1)
        Dim ats5 = New TypedValue(DxfCode.Int16, 129)
        Dim ats6 = New TypedValue(DxfCode.Operator, "OR>")
        Dim ats7 = New TypedValue(DxfCode.Operator, "AND>")
        Dim filtras = New SelectionFilter(New TypedValue() {ats0, ats1, ats2, ats3, ats4, ats5, ats6, ats7})
        Dim selopts As PromptSelectionOptions = New PromptSelectionOptions()
        ' SingleOnly lets the user pick one entity, and that entity becomes the outer parcel
        ' boundary.
        selopts.SingleOnly = True
        selopts.MessageForAdding = vbLf & "Pasirink žemės sklypo ribos laužtę (išorinę, jeigu yra įsiterpusių sklypų):"
        res = ed.GetSelection(selopts, filtras)
        ' Cancelling the selection leaves before any transaction is started.
        If res.Status <> PromptStatus.OK Then Exit Sub
        Using tr = db.TransactionManager.StartTransaction 'dirba su tranzakcija
            Dim pol As Polyline = Nothing
            Dim id_greta As SelectedObject
            ' Order matters: the outer polyline is added first and nested ones after it, and
            ' vertex numbering later follows this order.
            Dim zkad_rib_pol_osID = New ObjectIdCollection 'čia talpinami žkead ribų polinijų ObjektųId (pirmoji-išorinė, kita-įsiterpę sklypai)
            For Each id_greta In res.Value
                'ima objektą išorinei ribos laužtei
                If Not IsDBNull(id_greta) Then
                    pol = tr.GetObject(id_greta.ObjectId, OpenMode.ForRead)
                    ' If the outer boundary fails the rounding check, the code jumps to baig_trint
                    ' and commits. Nothing has been modified at this point.
                    Dim v2 = yra_polyline_suapvalinta(pol, "Žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!")
                    If v2 = False Then GoTo baig_trint
                    zkad_rib_pol_osID.Add(id_greta.ObjectId) 'prideda išorinę poliniją kolekcijoje
                    'ieško įsiterpusių sklypų ribų polinijų (iš visu laužtėj. asoc. objektų)
                    Dim rib_pol = ed.SelectAll(filtras)
                    If rib_pol.Status = PromptStatus.OK Then
                        Dim bendras_ref As SelectionSet = rib_pol.Value
                        For Each id_vidinis As SelectedObject In bendras_ref
                            ' The picked polyline also matches the filter, so it is skipped here
                            ' to avoid adding it twice.
                            If Not id_vidinis.ObjectId = pol.ObjectId Then
                                'tikrina ar jisai įsiterpęs į išorinį sklypą
                                Dim len_rib_pol As Polyline = tr.GetObject(id_vidinis.ObjectId, OpenMode.ForRead)
                                ' A candidate counts as nested only if every one of its vertices
                                ' passes IsPointInClosedPolyline against the outer polyline. A
                                ' single failing vertex excludes it.
                                Dim ar_rib_pol_ent = True
                                For i = 0 To len_rib_pol.NumberOfVertices - 1
                                    Dim taskas = len_rib_pol.GetPoint3dAt(i)
                                    If IsPointInClosedPolyline(pol, taskas) = False Then ar_rib_pol_ent = False
                                Next i
                                If ar_rib_pol_ent = True Then
                                    'įsiterpęs sklypas pridedamas kolekcijoje
                                    Dim v3 = yra_polyline_suapvalinta(len_rib_pol, "Įsiterpusio žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!")
                                    If v3 = False Then GoTo baig_trint
                                    zkad_rib_pol_osID.Add(id_vidinis.ObjectId)
                                End If
                            End If
                        Next
                    End If
                End If
            Next
            bltbl = tr.GetObject(db.BlockTableId, OpenMode.ForRead) 'kviečiama saugojimo erdvė(BlockTable)
            'pasirenkama, kas bus įterpiama tuščiose viršūnėse
            Dim kor_pav_bl_pagal_kodas = New PromptKeywordOptions("")
            kor_pav_bl_pagal_kodas.Message = vbLf & "Tuščiose viršūnėse bus įterpiamas:"
            kor_pav_bl_pagal_kodas.Keywords.Add("Riboženklis")
            kor_pav_bl_pagal_kodas.Keywords.Add("PosūkioTaškas")
            kor_pav_bl_pagal_kodas.AllowNone = False
            ' Leaving here disposes the transaction without committing. Nothing has been changed
            ' yet, so the drawing stays as it was.
            Dim rez_kor_pav_bl = doc.Editor.GetKeywords(kor_pav_bl_pagal_kodas)
            If rez_kor_pav_bl.Status <> PromptStatus.OK Then Exit Sub
            'įterpiamo bloko pavadinimas
            Dim nauj_pav As String = rib_zenklo_bl 'naujas parinktas pavadinimas
            Select Case rez_kor_pav_bl.StringResult
                Case "Riboženklis"
                    nauj_pav = rib_zenklo_bl
                Case "PosūkioTaškas"
                    nauj_pav = posukio_taskas_bl
            End Select
            ' Holds one row per existing marker block with its X, Y, kodas, nr, priority
            ' (kriterijus) and the patikrintas and istrintas flags used by the dedupe and renumber
            ' passes.
            Dim RIBtable As New ZKada_DbDataSet.RibDataTable

            ' Grows in parallel with RIBtable, so position n holds the ObjectId of the block
            ' described by the n-th added row. Later lookups index it with the row's ID value.
            Dim visi_riboz_ID_array() As ObjectId = {}
            Dim ats0_b = New TypedValue(DxfCode.Operator, "<OR")
            Dim ats1_b = New TypedValue(DxfCode.BlockName, rib_zenklo_bl)
            Dim ats2_b = New TypedValue(DxfCode.BlockName, posukio_taskas_bl)
            Dim ats3_b = New TypedValue(DxfCode.Operator, "OR>")
            ' Matches block references of either marker block name anywhere in the drawing, not
            ' only around the chosen parcel.
            Dim filtras_b = New SelectionFilter(New TypedValue() {ats0_b, ats1_b, ats2_b, ats3_b})
            'randami visi jau įterpti riboženkliai ir posūkio taškai
            Dim pasirink As SelectionSet
            Dim riboz_ID As SelectedObject
            Dim riboz_blref As BlockReference
            Dim riboz_tekst_kodas = ""
            Dim riboz_tekst_nr = ""
            Dim riboz_NRAtt, riboz_KODASAtt As AttributeReference

            Dim taskas_x, taskas_y As String 'kintamieji formuojamam DataView filteriui
            Dim Rindiniu_array As DataRow()
            Dim rib_sort_txt As String 'kintamasis kuriamam filtrui
            Dim rib_tvarka As String 'kintamasis rūšiavimui
            Dim Kods As Integer

            Dim sel_riboz_visi_sklypai = ed.SelectAll(filtras_b)
            If sel_riboz_visi_sklypai.Status = PromptStatus.OK Then
                pasirink = sel_riboz_visi_sklypai.Value
                For Each riboz_ID In pasirink
                    If Not IsDBNull(riboz_ID) Then
                        riboz_blref = tr.GetObject(riboz_ID.ObjectId, OpenMode.ForRead)
                        If Not IsDBNull(riboz_blref) Then
                            Dim riboz_blref_name As String = riboz_blref.Name
                            ' The KODAS attribute decides the block's fate. An empty code erases
                            ' the block, and any other code keeps it and records it in the table.
                            riboz_KODASAtt = tr.GetObject(blkrefattr(riboz_blref.ObjectId, "KODAS"), OpenMode.ForRead)
                            If Not IsNothing(riboz_KODASAtt) Then
                                riboz_tekst_kodas = riboz_KODASAtt.TextString
                                If Not riboz_tekst_kodas = "" Then 'pagal KODAS ieško riboženklių asoc.objektų (laužteje jų būna tik vienas)
                                    riboz_blref.UpgradeOpen()
                                    'keičia bloko mastelį pagal mast
                                    Dim abmast = 1 / riboz_blref.ScaleFactors.X
                                    riboz_blref.TransformBy(Matrix3d.Scaling(mast * abmast, riboz_blref.Position))
                                    'perkelia į sluoksnį
                                    riboz_blref.Layer = ZKadaDB.nustatymai.FindByID(6).Layer
                                    ' Rounding to two decimals and flattening Z lets the later
                                    ' DataTable filters and the Point2d comparison match block
                                    ' positions to rounded polyline vertices by exact equality.
                                    riboz_blref.Position = New Point3d(Math.Round(riboz_blref.Position.X, 2), Math.Round(riboz_blref.Position.Y, 2), 0)
                                    'eilutės užpildymas - koord reikšmes pagal esamą bloko įterpimo tašką
                                    Dim rib_trynimui As ZKada_DbDataSet.RibRow = RIBtable.NewRibRow
                                    rib_trynimui.X = riboz_blref.Position.X
                                    rib_trynimui.Y = riboz_blref.Position.Y
                                    rib_trynimui.kodas = riboz_tekst_kodas

                                    ' kriterijus is a priority where a lower value wins when
                                    ' several markers share a point. Here it starts at 3 for
                                    ' boundary marks and 6 for turning points, the values for
                                    ' markers without an NR value.
                                    Select Case riboz_blref_name 'pagal bl.nr gauna prioriteto eileškumo kriterijų ir nustato prioritetą
                                        Case rib_zenklo_bl
                                            rib_trynimui.kriterijus = 3
                                        Case posukio_taskas_bl
                                            rib_trynimui.kriterijus = 6
                                    End Select
                                    'prideda elementų Id masyvui
                                    ReDim Preserve visi_riboz_ID_array(0 To UBound(visi_riboz_ID_array) + 1)
                                    visi_riboz_ID_array(UBound(visi_riboz_ID_array)) = riboz_blref.ObjectId
                                    'ieškoma NR atributo (kuris būtų jau įterptas)
                                    riboz_NRAtt = tr.GetObject(blkrefattr(riboz_blref.ObjectId, "NR"), OpenMode.ForRead)
                                    If Not IsNothing(riboz_NRAtt) Then
                                        riboz_tekst_nr = riboz_NRAtt.TextString 'gauna esamo atributo reikšmę
                                        If Not riboz_tekst_nr = "" Then
                                            If IsNumeric(riboz_tekst_nr) Then
                                                ' A numeric NR is stored in the row and raises
                                                ' priority to 1 for boundary marks or 4 for turning
                                                ' points.
                                                rib_trynimui.nr = CShort(riboz_tekst_nr)
                                                Select Case riboz_blref_name 'pagal bl.nr gauna prioriteto eileškumo kriterijų ir nustato prioritetą
                                                    Case rib_zenklo_bl 'tada jau sunumeruoti
                                                        rib_trynimui.kriterijus = 1
                                                    Case posukio_taskas_bl
                                                        rib_trynimui.kriterijus = 4
                                                End Select
                                            Else
                                                ' A non-empty but non-numeric NR gives the middle
                                                ' priority: 2 for boundary marks and 5 for turning
                                                ' points.
                                                Select Case riboz_blref_name 'pagal bl.nr gauna prioriteto eileškumo kriterijų ir nustato prioritetą
                                                    Case rib_zenklo_bl
                                                        rib_trynimui.kriterijus = 2
                                                    Case posukio_taskas_bl
                                                        rib_trynimui.kriterijus = 5
                                                End Select
                                            End If
                                        End If
                                    End If
                                    'eilutės įdėjimas į lentelę
                                    RIBtable.AddRibRow(rib_trynimui)
                                Else 'jeigu yra tuščias - trina!!
                                    ' Blocks with an empty KODAS are erased and never enter the
                                    ' table or the ID array.
                                    riboz_blref.UpgradeOpen()
                                    riboz_blref.Erase(True)
                                End If
                            End If
                        End If
                    End If
                Next

                'trinami visi blokai, kurių vietoje jau yra kitas blokas
                For Each rib_eilute In RIBtable 'tikrina pagal X,Y elementus ar turi pasikartojimų
                    ' InvariantCulture keeps '.' as the decimal separator, which the DataTable
                    ' expression parser expects in numeric literals.
                    taskas_x = rib_eilute.X.ToString(System.Globalization.CultureInfo.InvariantCulture)
                    taskas_y = rib_eilute.Y.ToString(System.Globalization.CultureInfo.InvariantCulture)
                    ' Selects the still unchecked rows at this row's exact X and Y.
                    rib_sort_txt = "X = " & taskas_x & " AND " & "Y = " & taskas_y & "AND patikrintas = False"
                    rib_tvarka = "kriterijus"
                    'surūšiuoja pagal kriterijų, kad pirmas būtų prioritetinis
                    Rindiniu_array = RIBtable.Select(rib_sort_txt, rib_tvarka, DataViewRowState.CurrentRows)
                    If Rindiniu_array.Length > 0 Then
                        ' The current row is marked checked so that it is not picked again when a
                        ' later row at the same point runs the selection.
                        rib_eilute.patikrintas = True
                    End If
                    'naudojamas trinimui
                    For i5 = 1 To Rindiniu_array.Length - 1 'grąžinant pasirinktas elementų eilutes trinami elementai
                        ' The ID in column 0 is used both to find the row and to index
                        ' visi_riboz_ID_array. This relies on IDs matching the order in which rows
                        ' were added.
                        Kods = Rindiniu_array(i5)(0) 'kintamajam suteikiama pirmojo stulpelio ("ID") reikšmė
                        ' Example: a numbered boundary mark (kriterijus 1) and a turning point
                        ' without a number (6) at the same point. The boundary mark stays, and the
                        ' turning point is flagged and erased.
                        RIBtable.FindByID(Kods).patikrintas = True 'pažymima kad patikrintas
                        RIBtable.FindByID(Kods).istrintas = True 'pažymima kad ištrintas
                        DirectCast(tr.GetObject(visi_riboz_ID_array(Kods), OpenMode.ForWrite), BlockReference).Erase()
                    Next
                Next
            End If

            'naikinimas baigtas

            Dim blrec As BlockReference = Nothing
            ' A running vertex counter across all collected polylines, outer first. An outer
            ' polygon with 4 vertices gets 1–4 and a nested one with 3 vertices gets 5–7.
            Dim skaitiklis = 0

            'kuria naujus arba koreguoja esamus blokus
            For Each oid In zkad_rib_pol_osID
                pol = tr.GetObject(oid, OpenMode.ForRead)
                For i = 0 To pol.NumberOfVertices - 1
                    skaitiklis += 1
                    Dim taskas = pol.GetPoint3dAt(i)
                    taskas_x = taskas.X.ToString(System.Globalization.CultureInfo.InvariantCulture)
                    taskas_y = taskas.Y.ToString(System.Globalization.CultureInfo.InvariantCulture)
                    ' Surviving markers sitting exactly on this vertex are looked up. Rows flagged
                    ' istrintas in the dedupe pass are excluded.
                    rib_sort_txt = "X = " & taskas_x & " AND " & "Y = " & taskas_y & " AND istrintas = False"
                    Rindiniu_array = RIBtable.Select(rib_sort_txt, Nothing, DataViewRowState.CurrentRows)
                    ' No marker on this vertex: a new block of the chosen type is inserted into
                    ' the current space with scale mast.
                    If Rindiniu_array.Length = 0 Then 'kai naujai įterpia bloką
                        Dim el_btr As BlockTableRecord = tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite)
                        ' The block definition is opened so that its attribute definitions can be
                        ' copied onto the new reference.
                        Dim bltblrec2trinimui = DirectCast(tr.GetObject(bltbl(nauj_pav), OpenMode.ForRead), BlockTableRecord)
                        blrec = New BlockReference(taskas, bltbl(nauj_pav)) 'įterpia bloką
                        'su mastu!!!
                        blrec.ScaleFactors = New Scale3d(mast)

                        blrec.SetDatabaseDefaults()
                        el_btr.AppendEntity(blrec)
                        tr.AddNewlyCreatedDBObject(blrec, True)

                        ' Each attribute definition becomes an attribute reference placed by the
                        ' block transform. NR gets the vertex counter and KODAS gets "R", and any
                        ' other tag keeps the definition's default text.
                        For Each objId As ObjectId In bltblrec2trinimui
                            Dim dbObj As Entity = tr.GetObject(objId, OpenMode.ForRead, False)

                            If (TypeOf dbObj Is AttributeDefinition) Then 'jei yra atributų apibrėžimas
                                'sukuria naują atributą ir jį užpildo
                                Dim bl_attdef As AttributeDefinition = DirectCast(dbObj, AttributeDefinition)
                                Dim at_ref As New AttributeReference
                                at_ref.SetAttributeFromBlock(bl_attdef, blrec.BlockTransform)
                                Select Case at_ref.Tag
                                    Case "NR"
                                        at_ref.TextString = skaitiklis
                                    Case "KODAS"
                                        at_ref.TextString = "R"
                                End Select
                                'tada prideda į bl ref
                                blrec.AttributeCollection.AppendAttribute(at_ref)
                                tr.AddNewlyCreatedDBObject(at_ref, True)
                            End If
                        Next
                        'ir sukuria naują atributą GRET_PABAIGA, jo reikšmė:
                        '-0 kai ne paskutinioji laužtės atkarpa
                        '-1 kai paskutinioji laužtės atkarpa
                        Dim TStyletbl = DirectCast(tr.GetObject(db.TextStyleTableId, OpenMode.ForRead), TextStyleTable)
                        Dim naujas_attr As New AttributeReference
                        naujas_attr.SetDatabaseDefaults()
                        ' Only the polyline's last vertex index gets "1". With 5 vertices, i = 4
                        ' gets "1" and i = 0–3 get "0".
                        If i = pol.NumberOfVertices - 1 Then
                            naujas_attr.TextString = "1" 'paskutinioji atkarpa
                        Else
                            naujas_attr.TextString = "0" 'ne paskutinioji atkarpa
                        End If
                        naujas_attr.Invisible = True
                        ' The hidden attribute sits half a scale unit up and to the right of the
                        ' insertion point, with height also tied to mast.
                        naujas_attr.Position = blrec.Position.Add(New Vector3d(mast * 0.5, mast * 0.5, 0))
                        naujas_attr.Height = mast * 0.5
                        naujas_attr.WidthFactor = 0.8
                        naujas_attr.Tag = "GRET_PABAIGA"
                        naujas_attr.TextStyleId = TStyletbl("Standard")
                        blrec.AttributeCollection.AppendAttribute(naujas_attr)
                        tr.AddNewlyCreatedDBObject(naujas_attr, True)

                    Else 'kai keičiami jau įterptų blokų atributai
                        'randamas atitinkamo elemento bloko objekto Id (pirma eilutė, stulpelis "ID")
                        Dim al_riboz_ent = DirectCast(tr.GetObject(visi_riboz_ID_array(Rindiniu_array(0)(0)), OpenMode.ForWrite), BlockReference)
                        'atidaromi NR ir KODAS atributai ir pakeičiamos reikšmės
                        Dim at_ref = DirectCast(tr.GetObject(blkrefattr(al_riboz_ent.ObjectId, "NR"), OpenMode.ForRead), AttributeReference)
                        If Not IsNothing(at_ref) Then
                            at_ref.UpgradeOpen()
                            ' NR receives the same vertex counter a new block would get, so
                            ' existing and new markers share one numbering sequence.
                            at_ref.TextString = skaitiklis
                        End If
                        at_ref = DirectCast(tr.GetObject(blkrefattr(al_riboz_ent.ObjectId, "KODAS"), OpenMode.ForRead), AttributeReference)
                        If Not IsNothing(at_ref) Then
                            at_ref.UpgradeOpen()
                            ' Setting KODAS to "R" changes only the drawing. The kodas values in
                            ' RIBtable stay as they were read in the collection pass, and the
                            ' code-based numbering below selects by those values.
                            at_ref.TextString = "R"
                        End If
                        'GRET_PABAIGA pakeičia kai reikia
                        Dim attid = blkrefattr(al_riboz_ent.ObjectId, "GRET_PABAIGA")
                        ' An existing GRET_PABAIGA is updated in place. Blocks without one get a
                        ' new attribute built the same way as for freshly inserted blocks.
                        If attid.IsValid Then
                            at_ref = DirectCast(tr.GetObject(attid, OpenMode.ForWrite), AttributeReference)
                            If i = pol.NumberOfVertices - 1 Then
                                at_ref.TextString = "1" 'paskutinioji atkarpa
                            Else
                                at_ref.TextString = "0" 'ne paskutinioji atkarpa
                            End If
                        Else
                            Dim TStyletbl = DirectCast(tr.GetObject(db.TextStyleTableId, OpenMode.ForRead), TextStyleTable)
                            Dim naujas_attr As New AttributeReference
                            naujas_attr.SetDatabaseDefaults()
                            If i = pol.NumberOfVertices - 1 Then
                                naujas_attr.TextString = "1"   'paskutinioji atkarpa
                            Else
                                naujas_attr.TextString = "0" 'ne paskutinioji atkarpa
                            End If
                            naujas_attr.Invisible = True
                            naujas_attr.Position = al_riboz_ent.Position.Add(New Vector3d(mast * 0.5, mast * 0.5, 0))
                            naujas_attr.Height = mast * 0.5
                            naujas_attr.WidthFactor = 0.8
                            naujas_attr.Tag = "GRET_PABAIGA"
                            naujas_attr.TextStyleId = TStyletbl("Standard")
                            al_riboz_ent.AttributeCollection.AppendAttribute(naujas_attr)
                            tr.AddNewlyCreatedDBObject(naujas_attr, True)
                        End If
                    End If
                Next
            Next
            'trina visus kodo "R" elementus, kurie neatitinka po taisymo
            Dim eil_nebereik As Boolean = False
            ' Because the table holds markers from the whole drawing, an 'R' marker that belongs
            ' to another parcel also falls into this check.
            rib_sort_txt = "istrintas = False AND kodas = 'R'"
            Rindiniu_array = RIBtable.Select(rib_sort_txt, Nothing, DataViewRowState.CurrentRows)
            If Rindiniu_array.Length > 0 Then
                For i5 = 0 To Rindiniu_array.Length - 1 'grąžinant pasirinktas elementų eilutes trinami elementai
                    eil_nebereik = False
                    For Each oid In zkad_rib_pol_osID
                        pol = tr.GetObject(oid, OpenMode.ForRead)
                        For i = 0 To pol.NumberOfVertices - 1
                            Dim taskas As Point2d = pol.GetPoint2dAt(i)
                            ' Columns 1 and 2 are compared with the vertex X and Y by exact
                            ' equality. This depends on the rounding applied to block positions
                            ' and vertices.
                            If Rindiniu_array(i5)(1) = taskas.X And Rindiniu_array(i5)(2) = taskas.Y Then
                                eil_nebereik = True
                                Exit For
                            End If
                        Next
                        ' One matching vertex on any collected polyline is enough to keep the
                        ' marker, so the search stops at the first hit.
                        If eil_nebereik Then Exit For
                    Next
                    If eil_nebereik = False Then 'kai nebereikalingas, nes pasislinko arba persitvarkė
                        'trinama pagal id
                        DirectCast(tr.GetObject(visi_riboz_ID_array(Rindiniu_array(i5)(0)), OpenMode.ForWrite), BlockReference).Erase()
                        eil_nebereik = False
                    End If
                Next
            End If
            'yra "NK" kodas, jis netrinamas, bet sunumeruojamas
            rib_sort_txt = "kodas = 'NK' AND istrintas = False"
            rib_tvarka = "nr"
            ' Column 0 of each selected row again serves as the index into visi_riboz_ID_array.
            Rindiniu_array = RIBtable.Select(rib_sort_txt, rib_tvarka, DataViewRowState.CurrentRows)
            If Rindiniu_array.Length > 0 Then
                For i = 0 To Rindiniu_array.Length - 1
                    Dim riboz_blref2 As BlockReference = tr.GetObject(visi_riboz_ID_array(Rindiniu_array(i)(0)), OpenMode.ForRead)
                    Dim riboz_tvarkos_ats As AttributeReference = tr.GetObject(blkrefattr(riboz_blref2.ObjectId, "NR"), OpenMode.ForRead)

                    If Not IsNothing(riboz_tvarkos_ats) Then
                        riboz_tvarkos_ats.UpgradeOpen()
                        riboz_tvarkos_ats.TextString = i + skaitiklis + 1
                    End If
                Next
                ' Advancing the counter by the group size makes the next code group continue
                ' numbering where this one ended.
                skaitiklis += Rindiniu_array.Length 'prideda prie esamos vietos
            End If
            'yra kodas "S" - sunumeruojami
            rib_sort_txt = "kodas = 'S' AND istrintas = False"
            Rindiniu_array = RIBtable.Select(rib_sort_txt, rib_tvarka, DataViewRowState.CurrentRows)
            If Rindiniu_array.Length > 0 Then
                For i = 0 To Rindiniu_array.Length - 1
                    Dim riboz_blref2 As BlockReference = tr.GetObject(visi_riboz_ID_array(Rindiniu_array(i)(0)), OpenMode.ForRead)
                    Dim riboz_tvarkos_ats As AttributeReference = tr.GetObject(blkrefattr(riboz_blref2.ObjectId, "NR"), OpenMode.ForRead)
                    If Not IsNothing(riboz_tvarkos_ats) Then
                        riboz_tvarkos_ats.UpgradeOpen()
                        riboz_tvarkos_ats.TextString = i + skaitiklis + 1
                    End If
                Next
                skaitiklis += Rindiniu_array.Length 'prideda prie esamos vietos
            End If
            'RIB-riboženkliai, jeigu kodas "RIB" tada sunumeruojami
            rib_sort_txt = "kodas = 'RIB' AND istrintas = False"
            Rindiniu_array = RIBtable.Select(rib_sort_txt, rib_tvarka, DataViewRowState.CurrentRows)
            If Rindiniu_array.Length > 0 Then
                For i = 0 To Rindiniu_array.Length - 1
                    Dim riboz_blref2 As BlockReference = tr.GetObject(visi_riboz_ID_array(Rindiniu_array(i)(0)), OpenMode.ForRead)
                    Dim riboz_tvarkos_ats As AttributeReference = tr.GetObject(blkrefattr(riboz_blref2.ObjectId, "NR"), OpenMode.ForRead)
                    If Not IsNothing(riboz_tvarkos_ats) Then
                        riboz_tvarkos_ats.UpgradeOpen()
                        riboz_tvarkos_ats.TextString = i + skaitiklis + 1
                    End If
                Next
                skaitiklis += Rindiniu_array.Length 'prideda prie esamos vietos
            End If
            ' PR markers come last. The counter is not advanced afterwards because nothing is
            ' numbered after them.
            rib_sort_txt = "kodas = 'PR' AND istrintas = False"
            rib_tvarka = "nr"
            Rindiniu_array = RIBtable.Select(rib_sort_txt, rib_tvarka, DataViewRowState.CurrentRows)
            If Rindiniu_array.Length > 0 Then
                For i = 0 To Rindiniu_array.Length - 1
                    Dim riboz_blref2 As BlockReference = tr.GetObject(visi_riboz_ID_array(Rindiniu_array(i)(0)), OpenMode.ForRead)
                    Dim riboz_tvarkos_ats As AttributeReference = tr.GetObject(blkrefattr(riboz_blref2.ObjectId, "NR"), OpenMode.ForRead)
                    If Not IsNothing(riboz_tvarkos_ats) Then
                        riboz_tvarkos_ats.UpgradeOpen()
                        riboz_tvarkos_ats.TextString = i + skaitiklis + 1
                    End If
                Next
            End If

' Both the normal end of the command and the early jumps after a failed rounding check reach this
' commit.
baig_trint:
            tr.Commit()
        End Using

    End Sub

End Class

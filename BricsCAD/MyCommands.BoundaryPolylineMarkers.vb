' Adds or updates point-marker blocks at the vertices of a chosen closed land-parcel boundary
' polyline and of any closed polylines lying wholly inside it, then renumbers every marker. First
' the boundary and the polylines nested in it are gathered, and each must pass a vertex-rounding
' check. Next, every existing marker block of the two configured names is rescaled, moved to its
' layer, snapped to two decimals and recorded in a typed data table, and markers that share a
' position are reduced to one. Vertices without a marker get a new block, and markers on vertices
' are numbered in vertex order. Markers of other codes are then numbered after them, group by
' group.
Imports Teigha.Runtime
Imports Bricscad.Runtime
Imports Bricscad.ApplicationServices
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Bricscad.EditorInput
Imports System.Collections.ObjectModel
Imports Bricscad.Windows



Partial Public Class MyCommands
    Implements IExtensionApplication

#Region "Ribų ženklinimas ir posūkio taškai be sudarymo"

    'Įterpia posūkio blokus ribų viršūnėse, kur jų nėra palietus
    <CommandMethod("ZKADA", "zkada_ribozenkliai_posukiai_zemes_sklypo_ribos_lauzteje", CommandFlags.Modal)> _
    Public Sub Ribozenkliai_posukiai_zemes_sklypo_ribos_lauzteje()

        'Tikrinam ar programa užregistruota
        If zkada_galioja <> True Then
            Exit Sub
        End If

        'Siekiant patikrinti ar kintamieji užkrauti iš DB
        AcadObjektuValdymas.Bloku_Nust_pagalDB()

        'Siekiant patikrinti ar kintamieji užkrauti iš DB
        AcadObjektuValdymas.Braizymo_Nust_pagalDB(6)

        ' R is the default block for empty vertices, and S1 is the alternative offered in the
        ' keyword prompt. Only blocks with these two names are read, deduplicated and renumbered
        ' below.
        Dim R As String = ZKadaDB.nustatymai.FindByID(8).Block_name
        Dim S1 As String = ZKadaDB.nustatymai.FindByID(9).Block_name

        'Redaguojamo brėžinio nustatymai:
        Dim db As Database
        Dim ed As Editor
        Dim doc As Document
        doc = Application.DocumentManager.MdiActiveDocument
        db = doc.Database
        ed = doc.Editor

        'Objektų pasirinkimo visam brėžiniui aktyvios erdvės filtravimo kriterijai ir pasirinkimas
        '-------------------------------------------------------------------------

        Dim sluoksnis As String = ZKadaDB.nustatymai.FindByID(1).Layer

        ' Matches lightweight polylines on the layer from setting 1 whose group 70 flags equal 1
        ' or 129, meaning closed, with or without linetype generation. Open polylines are never
        ' offered or collected.
        Dim typedVal5(7) As TypedValue
        typedVal5.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
        typedVal5.SetValue(New TypedValue(DxfCode.LayerName, sluoksnis), 1)
        typedVal5.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 2)
        typedVal5.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 3)
        typedVal5.SetValue(New TypedValue(DxfCode.Int16, 1), 4)
        typedVal5.SetValue(New TypedValue(DxfCode.Int16, 129), 5)
        typedVal5.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 6)
        typedVal5.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 7)
        Dim selectionFilter5 As New SelectionFilter(typedVal5)

        ' SingleOnly ends the prompt after one pick, so the loop below handles a single outer
        ' boundary.
        Dim selectionOpts5 As New PromptSelectionOptions()
        selectionOpts5.SingleOnly = True
        selectionOpts5.MessageForAdding = vbLf & "Pasirink žemės sklypo ribos laužtę (išorinę, jeigu yra įsiterpusių sklypų):"

        Dim selectionres As PromptSelectionResult = _
                ed.GetSelection(selectionOpts5, selectionFilter5)

        If selectionres.Status <> PromptStatus.OK Then
            Exit Sub
        End If


        ' Every read and write below runs in this transaction, and it is committed only at the
        ' NUTRAUKTI_TRANSAKCIJA label. An Exit Sub inside the Using disposes the transaction
        ' without committing it.
        Using tr As Transaction = db.TransactionManager.StartTransaction()
            '-------------------------------------------------------------------------

            'Tikriname ar pasirinkta sklypo riba lauztė
            'ir ar ji suapvalinta
            Dim poly_risa As Polyline = Nothing

            Dim risu_sarasas As New ObjectIdCollection


            'Tikrinam ar pasirinktų region laužtės atitinka reikalavimus
            '-------------------------------------------------------------------------

            For Each item As SelectedObject In selectionres.Value

                If Not IsDBNull(item) Then
                    ' The filter allows only LWPOLYLINE entities, so the object can be assigned to
                    ' a Polyline.
                    poly_risa = tr.GetObject(item.ObjectId, OpenMode.ForRead)

                    ' The X and Y equality filters used later compare coordinates exactly, so the
                    ' vertices must already be rounded. On failure the jump comes before any
                    ' object has been opened for write, so the commit at the label changes
                    ' nothing.
                    If Not AcadObjektuValdymas.yra_polyline_suapvalinta(poly_risa, "Žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!") Then
                        GoTo NUTRAUKTI_TRANSAKCIJA
                    End If

                    ' risu_sarasas lists the outer boundary first and then the nested polylines.
                    ' Vertex numbering later follows this order.
                    risu_sarasas.Add(item.ObjectId)

                    ' Searches the whole drawing again with the same filter to find other closed
                    ' boundary polylines that may lie inside the chosen one.
                    Dim selectionres3 As PromptSelectionResult = ed.SelectAll(selectionFilter5)

                    If selectionres3.Status = PromptStatus.OK Then
                        'Tikrinama ar kiekvienas pasirinktas polygonas nėra vienas iš
                        'sudarančių kintamojo risa vienas iš
                        'laužčių viršūnių.

                        For Each item2 As SelectedObject In selectionres3.Value
                            If item2.ObjectId <> poly_risa.ObjectId Then

                                Dim poly_risa_iterpta As Polyline = tr.GetObject(item2.ObjectId, OpenMode.ForRead)
                                Dim iterpta As Boolean = True
                                ' A polyline counts as nested only if every one of its vertices
                                ' tests inside the chosen boundary. A single outside vertex clears
                                ' the flag, and the loop still runs to the end.
                                For taskas As Integer = 0 To poly_risa_iterpta.NumberOfVertices - 1

                                    Dim taskas_iterptas As Point3d = poly_risa_iterpta.GetPoint3dAt(taskas)
                                    If AcadObjektuValdymas.IsPointInClosedPolyline(poly_risa, taskas_iterptas) = False Then
                                        iterpta = False
                                    End If

                                Next taskas
                                If iterpta = True Then
                                    ' Nested polylines need rounded vertices for the same reason
                                    ' as the outer one. A failure here also ends the command with
                                    ' nothing changed.
                                    If Not AcadObjektuValdymas.yra_polyline_suapvalinta(poly_risa_iterpta, "Įsiterpusio žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!") Then
                                        GoTo NUTRAUKTI_TRANSAKCIJA
                                    End If
                                    risu_sarasas.Add(item2.ObjectId)
                                End If

                            End If
                        Next item2
                    End If
                End If
            Next item



            'Randamos visos riboženklių viršūnės, kurios jau atitinka
            'RIBOŽENKLIS reikšmę, arba POSŪKIO TAŠKAS reikšmę
            '-----------------------------------------------
            Dim bt As BlockTable = tr.GetObject(db.BlockTableId, OpenMode.ForRead)

            Dim kurio_priima_riboženklius As String

            ' The choice only sets which block definition is inserted at empty vertices. Existing
            ' markers keep their own block name.
            Dim options_formoskodinimas As New PromptKeywordOptions("")
            options_formoskodinimas.Message = vbLf + "Tuščiose viršūnėse bus įterpiamas:"

            options_formoskodinimas.Keywords.Add("Riboženklis")
            options_formoskodinimas.Keywords.Add("PosūkioTaškas")

            options_formoskodinimas.AllowNone = False
            Dim result_formoskodinimas As PromptResult = _
                doc.Editor.GetKeywords( _
                    options_formoskodinimas)
            ' Cancelling here leaves the transaction uncommitted. Nothing has been written by this
            ' point.
            If result_formoskodinimas.Status <> PromptStatus.OK Then Exit Sub


            ' R is set before the Select Case so that the variable is never left empty. With
            ' AllowNone set to False, an OK result always carries one of the two keywords.
            kurio_priima_riboženklius = R
            Select Case result_formoskodinimas.StringResult
                Case Is = "Riboženklis"
                    kurio_priima_riboženklius = R

                Case Is = "PosūkioTaškas"
                    kurio_priima_riboženklius = S1
            End Select

            '----------------------------------------------------------------------

            Dim wfs As New ZKada_DbDataSet.RibDataTable
            ' Starts as an empty array and grows by one for each recorded marker. The row ID read
            ' from column 0 of the Rib table is then used as an index into this array, so rows and
            ' array entries must be added in step.
            Dim risoblock(-1) As ObjectId

            Dim rib_row() As DataRow
            Dim filtras As String
            Dim rusiavimas As String

            ' Selects references to either marker block anywhere in the drawing. No layer or space
            ' filter is applied.
            Dim typedVal8(3) As TypedValue
            typedVal8.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
            typedVal8.SetValue(New TypedValue(DxfCode.BlockName, R), 1)
            typedVal8.SetValue(New TypedValue(DxfCode.BlockName, S1), 2)
            typedVal8.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 3)
            Dim selectionFilter8 As New SelectionFilter(typedVal8)

            Dim selectionres8 As PromptSelectionResult = ed.SelectAll(selectionFilter8)

            If selectionres8.Status = PromptStatus.OK Then
                For Each item As SelectedObject In selectionres8.Value
                    If Not IsDBNull(item) Then

                        Dim blkRef As BlockReference = _
                            tr.GetObject(item.ObjectId, OpenMode.ForRead)

                        If Not IsDBNull(blkRef) Then

                            Dim blkrefname As String = blkRef.Name

                            ' Markers are classified by their KODAS attribute text. The row's
                            ' kodas column drives the later filters for R, NK, S, RIB and PR.
                            Dim Attref As AttributeReference = tr.GetObject(AcadObjektuValdymas.blkrefattr(blkRef.ObjectId, "KODAS"), OpenMode.ForRead)
                            If Not IsNothing(Attref) Then
                                Dim attkodstr As String = Attref.TextString
                                ' A marker with an empty KODAS is not recorded. It is erased in
                                ' the Else branch further down.
                                If attkodstr <> "" Then
                                    'Tikrinam ir pagrindiniame ir posūkio bloke, 
                                    'atributai yra minimalus (KODAS = R ir NR = ) ir maksimalus (KODAS = RIB ir NR = int),
                                    'tai galim koreguoti tiek esamą tiek įterpti naują bloką į brėžinį.

                                    blkRef.UpgradeOpen()

                                    Dim scale As Double
                                    ' Resets the X scale factor to mast. For example, with X = 2
                                    ' and mast = 500 the transform factor is 500 × 0.5 = 250,
                                    ' which gives a final scale of 500.
                                    scale = (1 / blkRef.ScaleFactors.X)
                                    blkRef.TransformBy(Matrix3d.Scaling(mast * scale, blkRef.Position))

                                    'Tikrinam, ar blokas yra ant reikiamo sluoksnio
                                    blkRef.Layer = ZKadaDB.nustatymai.FindByID(6).Layer

                                    ' Snaps the insertion point to two decimals and Z = 0. This
                                    ' lets the exact X = and Y = filters match the rounded
                                    ' polyline vertices.
                                    blkRef.Position = New Point3d(Math.Round(blkRef.Position.X, 2), Math.Round(blkRef.Position.Y, 2), 0)


                                    Dim wfrow As ZKada_DbDataSet.RibRow = wfs.NewRibRow

                                    wfrow.X = blkRef.Position.X
                                    wfrow.Y = blkRef.Position.Y
                                    wfrow.kodas = attkodstr

                                    ' Default priority when no usable NR is found: 3 for R blocks
                                    ' and 6 for S1 blocks. A lower kriterijus wins in the
                                    ' duplicate removal below.
                                    Select Case blkrefname
                                        Case Is = R
                                            wfrow.kriterijus = 3
                                        Case Is = S1
                                            wfrow.kriterijus = 6
                                    End Select

                                    'Į despace indexų masyvą įrašomas ir blokas R
                                    ReDim Preserve risoblock(UBound(risoblock) + 1)
                                    ' The array gets the entry before the row is added at 250,
                                    ' which keeps the risoblock index equal to the row's ID.
                                    risoblock(UBound(risoblock)) = blkRef.ObjectId

                                    Attref = tr.GetObject(AcadObjektuValdymas.blkrefattr(blkRef.ObjectId, "NR"), OpenMode.ForRead)
                                    If Not IsNothing(Attref) Then
                                        Dim attnrstr As String = Attref.TextString
                                        If attnrstr <> "" Then
                                            If IsNumeric(attnrstr) Then
                                                ' A numeric NR gives the best priority (1 for R, 4
                                                ' for S1). A non-numeric, non-empty NR gives 2 or 5,
                                                ' and an empty NR keeps 3 or 6. CShort throws for
                                                ' numeric text outside the Short range.
                                                wfrow.nr = CShort(attnrstr)

                                                Select Case blkrefname
                                                    Case Is = R
                                                        wfrow.kriterijus = 1
                                                    Case Is = S1
                                                        wfrow.kriterijus = 4
                                                End Select

                                            Else
                                                Select Case blkrefname
                                                    Case Is = R
                                                        wfrow.kriterijus = 2
                                                    Case Is = S1
                                                        wfrow.kriterijus = 5
                                                End Select
                                            End If
                                        End If
                                    End If
                                    wfs.AddRibRow(wfrow)
                                Else
                                    blkRef.UpgradeOpen()
                                    blkRef.Erase(True)
                                End If
                            End If
                        End If
                    End If
                Next item

                ' For each position, every unchecked row at the same X and Y is fetched, sorted by
                ' kriterijus. Example: a numbered R block (1) and an S1 block with no NR (6) at
                ' the same point keep the R block and erase the S1 block.
                For Each wfrow As ZKada_DbDataSet.RibRow In wfs
                    filtras = "X = " & wfrow.X.ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND Y = " & wfrow.Y.ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND patikrintas = False"
                    rusiavimas = "kriterijus"

                    rib_row = wfs.Select(filtras, rusiavimas, DataViewRowState.CurrentRows)

                    If rib_row.Length > 0 Then
                        ' Marks the loop row as checked so that a later row at the same point
                        ' returns nothing and does no further erasing.
                        wfrow.patikrintas = True
                    End If

                    ' Starting at 1 keeps rib_row(0), the lowest kriterijus, and marks the others
                    ' as erased.
                    For duomenu_eil As Integer = 1 To rib_row.Length - 1
                        Dim wfrow_index As Integer  'collection index of item to be erased
                        ' Column 0 holds the row ID, which is also the position of the block in
                        ' risoblock.
                        wfrow_index = rib_row(duomenu_eil)(0)
                        wfs.FindByID(wfrow_index).patikrintas = True
                        wfs.FindByID(wfrow_index).istrintas = True
                        'ištrinamas blokas
                        CType(tr.GetObject(risoblock(wfrow_index), OpenMode.ForWrite), BlockReference).Erase()
                    Next duomenu_eil
                Next wfrow
            End If

            '-----------------------------------------
            Dim risos_tsk_bl_ref As BlockReference = Nothing
            ' Running vertex number across all collected polylines. An outer boundary with 5
            ' vertices gets NR 1–5, and a nested polyline with 4 vertices continues with 6–9.
            Dim risos_visas_taskai As Integer = 0

            Dim risos_poly_id As ObjectId

            For Each risos_poly_id In risu_sarasas
                poly_risa = tr.GetObject(risos_poly_id, OpenMode.ForRead)
                For trinimo_taskas As Integer = 0 To poly_risa.NumberOfVertices - 1
                    risos_visas_taskai = risos_visas_taskai + 1
                    ' Kiekvienai nauja punktui, esančiam vienoje iš visų laužčių viršūne,
                    ' suformuojamas blokas
                    Dim poly_risa_vertex As Point3d
                    poly_risa_vertex = poly_risa.GetPoint3dAt(trinimo_taskas)
                    'Kiekvienai naujai viršūnei reikia patikrinti ir vėlgi pagal X,Y reikšme ar bloko RIBOŽENKLIS reikšmė jau įrašyta
                    filtras = "X = " & poly_risa_vertex.X.ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND Y = " & poly_risa_vertex.Y.ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND istrintas = False"
                    ' The filter compares the vertex coordinates as invariant-culture text. A
                    ' vertex at (100.25, 200.5) gives "X = 100.25 AND Y = 200.5 AND istrintas =
                    ' False".
                    rib_row = wfs.Select(filtras, Nothing, DataViewRowState.CurrentRows)

                    ' No surviving marker is at this vertex, so a new block of the chosen type is
                    ' placed in the current space. New blocks are not added to wfs.
                    If rib_row.Length = 0 Then
                        ' Esant tuščiai laužties viršūnei, į erdvę įterpiamas blokas

                        'atverčiama bloko erdvė
                        'jei trūksta atributų - papildoma.

                        Dim btr As BlockTableRecord = tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite)
                        ' The block definition is read so that its attribute definitions can be
                        ' copied onto the new reference.
                        Dim Kriterijus_3_blk As BlockTableRecord = tr.GetObject(bt.Item(kurio_priima_riboženklius), OpenMode.ForRead)

                        risos_tsk_bl_ref = New BlockReference(poly_risa_vertex, bt.Item(kurio_priima_riboženklius))
                        ' New markers get the same mast scale that existing markers were given
                        ' above.
                        risos_tsk_bl_ref.ScaleFactors = New Scale3d(mast)
                        risos_tsk_bl_ref.SetDatabaseDefaults()
                        btr.AppendEntity(risos_tsk_bl_ref)
                        tr.AddNewlyCreatedDBObject(risos_tsk_bl_ref, True)



                        ' Each attribute definition becomes an attribute reference placed by the
                        ' block transform. NR receives the running vertex number, and KODAS is set
                        ' to "R".
                        For Each id_is_trinamo_bloko As ObjectId In Kriterijus_3_blk
                            Dim obj As Entity = tr.GetObject(id_is_trinamo_bloko, OpenMode.ForRead, False)

                            If TypeOf (obj) Is AttributeDefinition Then
                                Dim attdef As AttributeDefinition = CType(obj, AttributeDefinition)
                                Dim attref_kriterijus_3 As New AttributeReference()
                                attref_kriterijus_3.SetAttributeFromBlock(attdef, risos_tsk_bl_ref.BlockTransform)

                                Select Case attref_kriterijus_3.Tag
                                    Case Is = "NR"
                                        attref_kriterijus_3.TextString = risos_visas_taskai
                                    Case Is = "KODAS"
                                        attref_kriterijus_3.TextString = "R"
                                End Select
                                risos_tsk_bl_ref.AttributeCollection.AppendAttribute(attref_kriterijus_3)
                                tr.AddNewlyCreatedDBObject(attref_kriterijus_3, True)
                            End If
                        Next

                        'Nesuprantu ką padeda šitie du sakiniai?
                        Dim txt_crit_otherblk As TextStyleTable = tr.GetObject(db.TextStyleTableId, OpenMode.ForRead)
                        ' GRET_PABAIGA is added as an extra invisible attribute that is not in the
                        ' block definition. The text style table supplies the "Standard" style id
                        ' used at 352.
                        Dim attref_grandine2 As New AttributeReference

                        attref_grandine2.SetDatabaseDefaults()

                        ' "1" marks the last vertex of its polyline, and every other vertex gets
                        ' "0". Because a new polyline starts after this vertex, the flag separates
                        ' one polyline's numbering run from the next.
                        If trinimo_taskas = (poly_risa.NumberOfVertices() - 1) Then
                            attref_grandine2.TextString = "1"
                        Else
                            attref_grandine2.TextString = "0"
                        End If

                        attref_grandine2.Invisible = True
                        ' Placed half a mast unit up and to the right of the insertion point, with
                        ' a height of half mast.
                        attref_grandine2.Position = risos_tsk_bl_ref.Position.Add(New Vector3d(mast * 0.5, mast * 0.5, 0))
                        attref_grandine2.Height = mast * 0.5
                        attref_grandine2.WidthFactor = 0.8
                        attref_grandine2.Tag = "GRET_PABAIGA"
                        attref_grandine2.TextStyleId = txt_crit_otherblk("Standard")
                        risos_tsk_bl_ref.AttributeCollection.AppendAttribute(attref_grandine2)
                        tr.AddNewlyCreatedDBObject(attref_grandine2, True)


                    Else
                        ' A marker already exists here. The first matching row's ID selects its
                        ' block, which is renumbered and recoded to R like a new marker.
                        Dim blkRef As BlockReference = _
                           tr.GetObject(risoblock(rib_row(0)(0)), OpenMode.ForWrite)
                        Dim Attref As AttributeReference = tr.GetObject(AcadObjektuValdymas.blkrefattr(blkRef.ObjectId, "NR"), OpenMode.ForRead)
                        If Not IsNothing(Attref) Then
                            Attref.UpgradeOpen()
                            Attref.TextString = risos_visas_taskai
                        End If
                        Attref = tr.GetObject(AcadObjektuValdymas.blkrefattr(blkRef.ObjectId, "KODAS"), OpenMode.ForRead)
                        If Not IsNothing(Attref) Then
                            Attref.UpgradeOpen()
                            Attref.TextString = "R"
                        End If
                        Dim attgretpabaiga_id As ObjectId = AcadObjektuValdymas.blkrefattr(blkRef.ObjectId, "GRET_PABAIGA")
                        ' The GRET_PABAIGA value is overwritten if the attribute already exists.
                        ' Otherwise it is created exactly as for a new block.
                        If attgretpabaiga_id.IsValid Then
                            Attref = tr.GetObject(attgretpabaiga_id, OpenMode.ForWrite)
                            If trinimo_taskas = (poly_risa.NumberOfVertices() - 1) Then
                                Attref.TextString = "1"
                            Else
                                Attref.TextString = "0"
                            End If
                        Else
                            Dim txt_crit_otherblk As TextStyleTable = tr.GetObject(db.TextStyleTableId, OpenMode.ForRead)
                            Dim attref_grandine2 As New AttributeReference

                            attref_grandine2.SetDatabaseDefaults()

                            If trinimo_taskas = (poly_risa.NumberOfVertices() - 1) Then
                                attref_grandine2.TextString = "1"
                            Else
                                attref_grandine2.TextString = "0"
                            End If

                            attref_grandine2.Invisible = True
                            attref_grandine2.Position = blkRef.Position.Add(New Vector3d(mast * 0.5, mast * 0.5, 0))
                            attref_grandine2.Height = mast * 0.5
                            attref_grandine2.WidthFactor = 0.8
                            attref_grandine2.Tag = "GRET_PABAIGA"
                            attref_grandine2.TextStyleId = txt_crit_otherblk("Standard")
                            blkRef.AttributeCollection.AppendAttribute(attref_grandine2)
                            tr.AddNewlyCreatedDBObject(attref_grandine2, True)
                        End If

                    End If

                Next trinimo_taskas
            Next


            'Nauja -------------------------------------------------------------------
            'Trinami tie posūkio taškai, kurie neatitinka riboženklio lauztėje.
            'Jie tikrinami pagal koordinates.
            '-------------------------------------------------------------------------

            Dim polys_lauztes_taskas As Boolean = False

            'Tikrinami visi vienu metu (Kriterijus= 1,2,3,4.5,6)- 
            'jei nera kriterijuje su koord- ištrinam pagal koord. 

            filtras = "istrintas = False AND kodas = 'R'"

            ' Rows whose original KODAS was R and that survived deduplication are checked against
            ' every vertex of the collected polylines. R markers that match no vertex are erased.
            rib_row = wfs.Select(filtras, Nothing, DataViewRowState.CurrentRows)

            If rib_row.Length > 0 Then
                For duomenu_eil As Integer = 0 To rib_row.Length - 1
                    For Each id_is_trinamo_sklypo_polygono As ObjectId In risu_sarasas
                        poly_risa = tr.GetObject(id_is_trinamo_sklypo_polygono, OpenMode.ForRead)
                        For taskas As Integer = 0 To poly_risa.NumberOfVertices - 1
                            Dim taskas2 As Point2d = poly_risa.GetPoint2dAt(taskas)
                            ' Columns 1 and 2 are read as the row's X and Y and compared exactly
                            ' with the 2D vertex coordinates.
                            If (rib_row(duomenu_eil)(1) = taskas2.X) And (rib_row(duomenu_eil)(2) = taskas2.Y) Then
                                polys_lauztes_taskas = True
                                Exit For
                            End If
                        Next taskas

                        ' Stops searching further polylines once any vertex matches.
                        If polys_lauztes_taskas = True Then Exit For

                    Next
                    If polys_lauztes_taskas = False Then
                        Dim wfrow_index As Integer  'collection index of item to be erased
                        wfrow_index = rib_row(duomenu_eil)(0)
                        CType(tr.GetObject(risoblock(wfrow_index), OpenMode.ForWrite), BlockReference).Erase()
                    End If
                    ' The flag is reset so that each row starts unmatched.
                    polys_lauztes_taskas = False
                Next duomenu_eil
            End If

            '-------------------------------------------------------------------------
            filtras = "kodas = 'NK' AND istrintas = False"
            ' Markers coded NK are numbered in order of their stored nr and continue after the
            ' vertex markers.
            rusiavimas = "nr"

            rib_row = wfs.Select(filtras, rusiavimas, DataViewRowState.CurrentRows)

            If rib_row.Length > 0 Then

                For duomenu_eil As Integer = 0 To rib_row.Length - 1
                    Dim blkRef As BlockReference = _
                        tr.GetObject(risoblock(rib_row(duomenu_eil)(0)), OpenMode.ForRead)
                    Dim Attref As AttributeReference = tr.GetObject(AcadObjektuValdymas.blkrefattr(blkRef.ObjectId, "NR"), OpenMode.ForRead)
                    If Not IsNothing(Attref) Then
                        Attref.UpgradeOpen()
                        ' With 9 vertex markers, the first two NK rows get NR 10 and 11. The
                        ' integer sum is converted implicitly to the attribute text.
                        Attref.TextString = duomenu_eil + risos_visas_taskai + 1
                    End If
                Next duomenu_eil
                ' Advances the counter by the number of NK rows so that the next group continues
                ' from there, for example S starting at 12.
                risos_visas_taskai = risos_visas_taskai + rib_row.Length
            End If


            'ieškomi bloko KODAS = S numeriai ir keičiami tekstai

            filtras = "kodas = 'S' AND istrintas = False"

            ' rusiavimas still holds "nr", so S markers are also numbered in their stored nr
            ' order.
            rib_row = wfs.Select(filtras, rusiavimas, DataViewRowState.CurrentRows)

            If rib_row.Length > 0 Then

                For duomenu_eil As Integer = 0 To rib_row.Length - 1
                    Dim blkRef As BlockReference = _
                        tr.GetObject(risoblock(rib_row(duomenu_eil)(0)), OpenMode.ForRead)
                    Dim Attref As AttributeReference = tr.GetObject(AcadObjektuValdymas.blkrefattr(blkRef.ObjectId, "NR"), OpenMode.ForRead)
                    If Not IsNothing(Attref) Then
                        Attref.UpgradeOpen()
                        Attref.TextString = duomenu_eil + risos_visas_taskai + 1
                    End If
                Next duomenu_eil
                risos_visas_taskai = risos_visas_taskai + rib_row.Length
            End If

            'ieškomi bloko KODAS = RIB numeriai

            filtras = "kodas = 'RIB' AND istrintas = False"

            ' RIB markers follow the S group, with the same nr ordering and counter continuation.
            rib_row = wfs.Select(filtras, rusiavimas, DataViewRowState.CurrentRows)

            If rib_row.Length > 0 Then

                For duomenu_eil As Integer = 0 To rib_row.Length - 1
                    Dim blkRef As BlockReference = _
                        tr.GetObject(risoblock(rib_row(duomenu_eil)(0)), OpenMode.ForRead)
                    Dim Attref As AttributeReference = tr.GetObject(AcadObjektuValdymas.blkrefattr(blkRef.ObjectId, "NR"), OpenMode.ForRead)
                    If Not IsNothing(Attref) Then
                        Attref.UpgradeOpen()
                        Attref.TextString = duomenu_eil + risos_visas_taskai + 1
                    End If
                Next duomenu_eil
                risos_visas_taskai = risos_visas_taskai + rib_row.Length
            End If

            'ieškomi bloko KODAS = PR numeriai
            filtras = "kodas = 'PR' AND istrintas = False"
            rusiavimas = "nr"

            ' PR markers are numbered last. The counter is not advanced afterwards because no
            ' further group uses it.
            rib_row = wfs.Select(filtras, rusiavimas, DataViewRowState.CurrentRows)

            If rib_row.Length > 0 Then
                For duomenu_eil As Integer = 0 To rib_row.Length - 1
                    Dim blkRef As BlockReference = _
                        tr.GetObject(risoblock(rib_row(duomenu_eil)(0)), OpenMode.ForRead)
                    Dim Attref As AttributeReference = tr.GetObject(AcadObjektuValdymas.blkrefattr(blkRef.ObjectId, "NR"), OpenMode.ForRead)
                    If Not IsNothing(Attref) Then
                        Attref.UpgradeOpen()
                        Attref.TextString = duomenu_eil + risos_visas_taskai + 1
                    End If
                Next duomenu_eil
            End If

' Both the normal end and the rounding-check jumps commit here.
NUTRAUKTI_TRANSAKCIJA:
            tr.Commit()

        End Using


    End Sub

#End Region

End Class

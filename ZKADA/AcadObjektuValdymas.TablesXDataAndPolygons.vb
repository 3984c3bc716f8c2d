' Turns ListView rows into stacked table rows, stores single text values as XData on entities, and
' groups closed polylines into outer boundaries with holes. Each table method resets the current
' layer, linetype, colour and lineweight, then places one block reference per data row, moving 2
' units down for each later row. When there is no data it places a single block with no tags or
' values. The polygon methods test containment with Clipper on coordinates scaled to integers, and
' GetPolylinesPolygonsInfo sums the net area of the groups that GetPolylinesPolygons returns.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports System.Windows.Forms
Imports Application = Autodesk.AutoCAD.ApplicationServices.Core.Application

Partial Module AcadObjektuValdymas

    ''' <summary>
    ''' Fills the restriction table: each ListView row becomes one block reference whose values are
    ''' all of that row's subitems, in column order.
    ''' </summary>
    Public Sub UzpildytiApribojimuLentele(ByVal LentelesTaskas As Point3d, ByVal ApribojimoDuomenys As ListView,
                                          ByVal CurrentSpaceID As ObjectId, ByVal matomas As Boolean)
        If IsNothing(LentelesTaskas) Then Exit Sub

        ' Every table method repeats this reset, so blocks are created on layer "0" with linetype,
        ' lineweight and colour all ByLayer, whatever was current before.
        SetLayerCurrent("0", 7, "Continuous", LineWeight.ByLineWeightDefault, True, True, True, "")
        SetLinetypeCurrent("ByLayer")

        Dim db = HostApplicationServices.WorkingDatabase
        db.Celweight = LineWeight.ByLayer
        db.Cecolor = Color.FromColorIndex(ColorMethod.ByLayer, 256)

        If ApribojimoDuomenys.Items.Count > 0 Then
            Dim row As String = ""
            ' The tag names use the same backslash separator as the row values built below.
            Dim lentaKoncas = "EIL_NR\APR_KODAS\APRIBOJIMAS\PLOTAS"
            Dim eiles_nr As Integer = 0
            ' The field count follows each item's own SubItems.Count, so a row with more or fewer
            ' columns gives more or fewer values than the four tag names.
            For Each itm As ListViewItem In ApribojimoDuomenys.Items
                For i = 0 To itm.SubItems.Count - 1
                    If i = 0 Then
                        row = itm.SubItems(i).Text
                    Else
                        row = row & "\" & itm.SubItems(i).Text
                    End If
                Next
                eiles_nr = eiles_nr + 1

                ' The first row goes at the given point and each later row 2 units lower, e.g. the
                ' third row at Y − 4. The point is a ByVal structure, so the caller's point does
                ' not move.
                If eiles_nr > 1 Then LentelesTaskas = LentelesTaskas.Add(New Vector3d(0, -2, 0))

                Lenta_insert_blkref("ZemesSklypoKadastroDuomenys6_P1", lentaKoncas, row, LentelesTaskas, 1, CurrentSpaceID, matomas)
            Next
        Else
            ' With an empty list a single block is still placed at the point, with empty tag and
            ' value strings.
            insert_blkref("ZemesSklypoKadastroDuomenys6_P1", "", "", LentelesTaskas, 1, CurrentSpaceID, matomas)
        End If
    End Sub

    ''' <summary>
    ''' Fills the servitude table from subitems 0 and 1, a name built by
    ''' funkcijos.ServitutoPavadinimas and subitem 5, so each item needs at least six subitems or
    ''' the indexer throws.
    ''' </summary>
    Public Sub UzpildytiServitutuLentele(LentelesTaskas As Point3d, ByVal Duomenys As ListView,
                                            ByVal CurrentSpaceID As ObjectId, ByVal matomas As Boolean)
        If IsNothing(LentelesTaskas) Then Exit Sub

        SetLayerCurrent("0", 7, "Continuous", LineWeight.ByLineWeightDefault, True, True, True, "")
        SetLinetypeCurrent("ByLayer")

        Dim db = HostApplicationServices.WorkingDatabase
        db.Celweight = LineWeight.ByLayer
        db.Cecolor = Color.FromColorIndex(ColorMethod.ByLayer, 256)

        If Duomenys.Items.Count > 0 Then
            Dim row As String = ""
            Dim lentaKoncas = "EIL_NR\SERV_KODAS\PAVADINIMAS\PLOTAS"
            Dim eiles_nr As Integer = 0
            For Each itm As ListViewItem In Duomenys.Items
                ' The Select over 0..3 only fixes the order of the four fields; Case 0 also
                ' restarts the row string for each item.
                For i = 0 To 3
                    Select Case i
                        Case 0
                            row = itm.SubItems(0).Text
                        Case 1
                            row = row & "\" & itm.SubItems(1).Text
                        Case 2
                            row = row & "\" & funkcijos.ServitutoPavadinimas(itm)
                        Case 3
                            row = row & "\" & itm.SubItems(5).Text
                    End Select
                Next
                eiles_nr = eiles_nr + 1
                If eiles_nr > 1 Then LentelesTaskas = LentelesTaskas.Add(New Vector3d(0, -2, 0))

                Lenta_insert_blkref("SERVITUTAI_P1", lentaKoncas, row, LentelesTaskas, 1, CurrentSpaceID, matomas)
            Next
        Else
            insert_blkref("SERVITUTAI_P1", "", "", LentelesTaskas, 1, CurrentSpaceID, matomas)
        End If
    End Sub

    ''' <summary>
    ''' Fills the neighbouring-parcel table with three fields: subitem 1, subitem 2, and a remarks
    ''' field built from subitems 3 and 6. Subitem 0 is not used, and each item needs at least seven
    ''' subitems.
    ''' </summary>
    Public Sub UzpildytiGretimybiuLentele(LentelesTaskas As Point3d, ByVal Duomenys As ListView,
                                            ByVal CurrentSpaceID As ObjectId, ByVal matomas As Boolean)
        If IsNothing(LentelesTaskas) Then Exit Sub

        SetLayerCurrent("0", 7, "Continuous", LineWeight.ByLineWeightDefault, True, True, True, "")
        SetLinetypeCurrent("ByLayer")

        Dim db = HostApplicationServices.WorkingDatabase
        db.Celweight = LineWeight.ByLayer
        db.Cecolor = Color.FromColorIndex(ColorMethod.ByLayer, 256)

        If Duomenys.Items.Count > 0 Then
            Dim row As String = ""
            Dim lentaKoncas = "GRETIMYBE\KADASTRO_NR\PASTABOS"
            Dim eiles_nr As Integer = 0
            For Each itm As ListViewItem In Duomenys.Items
                row = itm.SubItems(1).Text
                row = row & "\" & itm.SubItems(2).Text
                ' With remarks "pastaba" and project "12" the third field is "pastaba (proj. Nr.
                ' 12)". With empty remarks it is "Proj. Nr. 12", and with both empty it is left
                ' blank.
                If itm.SubItems(3).Text.Length > 0 Then
                    row = row & "\" & itm.SubItems(3).Text
                    If itm.SubItems(6).Text.Length > 0 Then row = row & " (proj. Nr. " & itm.SubItems(6).Text & ")"
                Else
                    row = row & "\"
                    If itm.SubItems(6).Text.Length > 0 Then row = row & "Proj. Nr. " & itm.SubItems(6).Text
                End If
                eiles_nr = eiles_nr + 1
                If eiles_nr > 1 Then LentelesTaskas = LentelesTaskas.Add(New Vector3d(0, -2, 0))

                Lenta_insert_blkref("GRETIMYBE_1", lentaKoncas, row, LentelesTaskas, 1, CurrentSpaceID, matomas)
            Next
        Else
            insert_blkref("GRETIMYBE_1", "", "", LentelesTaskas, 1, CurrentSpaceID, matomas)
        End If
    End Sub

    ''' <summary>
    ''' Fills the structures table from funkcijos.GautStatiniuDuomenis called with False. The row
    ''' number comes from the loop counter, not from the list.
    ''' </summary>
    Public Sub UzpildytiStatiniuLentele(LentelesTaskas As Point3d, ByVal Duomenys As ListView,
                                        ByVal CurrentSpaceID As ObjectId, ByVal matomas As Boolean)
        If IsNothing(LentelesTaskas) Then Exit Sub

        SetLayerCurrent("0", 7, "Continuous", LineWeight.ByLineWeightDefault, True, True, True, "")
        SetLinetypeCurrent("ByLayer")

        Dim db = HostApplicationServices.WorkingDatabase
        db.Celweight = LineWeight.ByLayer
        db.Cecolor = Color.FromColorIndex(ColorMethod.ByLayer, 256)

        Dim Statiniai = funkcijos.GautStatiniuDuomenis(Duomenys, False)

        If Statiniai.Length > 0 Then
            Dim data As String = ""
            Dim lentaVirsus = "EIL_NR\PAVADINIMAS\NR_UNIKALUS\NR_PLANE"
            Dim i As Integer = 0
            ' An empty unique number or plan mark is written as "-". An empty name is written as
            ' is here, unlike the method below, which also replaces it with "-".
            For Each st In Statiniai
                i = i + 1
                data = i.ToString
                data = data & "\" & st.Stat_pavad_ir_nepr_savinink
                If st.UnikalusNr.Length > 0 Then
                    data = data & "\" & st.UnikalusNr
                Else
                    data = data & "\-"
                End If
                If st.PazymZSP.Length > 0 Then
                    data = data & "\" & st.PazymZSP
                    ' A plan mark longer than 20 characters only triggers a warning box; the full
                    ' mark is still written to the row.
                    If st.PazymZSP.Length > 20 Then MsgBox("Statinio pažymėjimas plane '" & st.PazymZSP & "' viršija 20 simbolių limitą!", MsgBoxStyle.OkOnly, "Perspėjimas")
                Else
                    data = data & "\-"
                End If

                If i > 1 Then
                    LentelesTaskas = LentelesTaskas.Add(New Vector3d(0, -2, 0))
                End If

                Lenta_insert_blkref("ZemesSklypoKadastroDuomenys7_P1", lentaVirsus, data, LentelesTaskas, 1, CurrentSpaceID, matomas)
            Next
        Else
            insert_blkref("ZemesSklypoKadastroDuomenys7_P1", "", "", LentelesTaskas, 1, CurrentSpaceID, matomas)
        End If

    End Sub

    ''' <summary>
    ''' Same layout as the structures table, but it uses the data returned with the True flag and a
    ''' different block.
    ''' </summary>
    Public Sub UzpildytiNeprStatiniuLentele(LentelesTaskas As Point3d, ByVal Duomenys As ListView,
                                    ByVal CurrentSpaceID As ObjectId, ByVal matomas As Boolean)
        If IsNothing(LentelesTaskas) Then Exit Sub

        SetLayerCurrent("0", 7, "Continuous", LineWeight.ByLineWeightDefault, True, True, True, "")
        SetLinetypeCurrent("ByLayer")

        Dim db = HostApplicationServices.WorkingDatabase
        db.Celweight = LineWeight.ByLayer
        db.Cecolor = Color.FromColorIndex(ColorMethod.ByLayer, 256)

        Dim Statiniai = funkcijos.GautStatiniuDuomenis(Duomenys, True)

        If Statiniai.Length > 0 Then
            Dim data As String = ""
            Dim lentaVirsus = "EIL_NR\PAVADINIMAS\NR_UNIKALUS\NR_PLANE"
            Dim i As Integer = 0
            For Each st In Statiniai
                i = i + 1
                data = i.ToString
                ' An empty name becomes "-", so every one of the four fields is non-empty.
                If st.Stat_pavad_ir_nepr_savinink.Length > 0 Then
                    data = data & "\" & st.Stat_pavad_ir_nepr_savinink
                Else
                    data = data & "\-"
                End If
                If st.UnikalusNr.Length > 0 Then
                    data = data & "\" & st.UnikalusNr
                Else
                    data = data & "\-"
                End If
                If st.PazymZSP.Length > 0 Then
                    data = data & "\" & st.PazymZSP
                    If st.PazymZSP.Length > 20 Then MsgBox("Statinio pažymėjimas plane '" & st.PazymZSP & "' viršija 20 simbolių limitą!", MsgBoxStyle.OkOnly, "Perspėjimas")
                Else
                    data = data & "\-"
                End If

                If i > 1 Then
                    LentelesTaskas = LentelesTaskas.Add(New Vector3d(0, -2, 0))
                End If

                Lenta_insert_blkref("ZemesSklypoKadastroDuomenys8_P1", lentaVirsus, data, LentelesTaskas, 1, CurrentSpaceID, matomas)
            Next
        Else
            insert_blkref("ZemesSklypoKadastroDuomenys8_P1", "", "", LentelesTaskas, 1, CurrentSpaceID, matomas)
        End If

    End Sub

    ''' <summary>
    ''' Stores one string under the application name laukas. The entity must already be open for
    ''' write by the caller, since only the RegAppTable is opened in this transaction.
    ''' </summary>
    Public Sub IrasykXData(ByRef ent As Entity, ByVal laukas As String, ByVal reiksme As String)
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database
        Dim ed As Editor = doc.Editor

        ' The transaction is committed so that a newly added RegAppTableRecord stays in the
        ' database; XData can only name registered applications.
        Using trx As Transaction = db.TransactionManager.StartTransaction

            Dim regAppTbl As RegAppTable =
                 trx.GetObject(db.RegAppTableId, OpenMode.ForRead)

            'check if a name exists, if not then create a new name(with layer name ) to set xdata. 
            If Not regAppTbl.Has(laukas) Then

                ' The table is opened for read and upgraded only when a new name must be added.
                Dim regAppTblRec As New RegAppTableRecord
                regAppTblRec.Name = laukas
                regAppTbl.UpgradeOpen()
                regAppTbl.Add(regAppTblRec)
                trx.AddNewlyCreatedDBObject(regAppTblRec, True)

            End If

            'Set New XData to this entity
            ent.XData = New ResultBuffer(
                    New TypedValue(CInt(DxfCode.ExtendedDataRegAppName), laukas))

            'creating new result buffer to append new 'xdata or value to Xdata group codes
            Dim rb As New ResultBuffer
            ' A null value is treated as empty. The earlier assignment of only the application
            ' name leaves the entity with no value under this name, so an empty value clears the
            ' entry.
            If IsNothing(reiksme) Then reiksme = ""
            ' A non-empty value is written as the application name (code 1001) followed by one
            ' ASCII string (code 1000), the layout NuskaitykXdata reads back.
            If reiksme.Length > 0 Then
                rb.Add(New TypedValue(DxfCode.ExtendedDataRegAppName, laukas))
                rb.Add(New TypedValue(DxfCode.ExtendedDataAsciiString, reiksme))
                ent.XData = rb
            End If

            trx.Commit()

        End Using
    End Sub

    ''' <summary>
    ''' Returns the first code-1000 string stored under laukas, or "" when the entity has no XData
    ''' for that application or no such string.
    ''' </summary>
    Public Function NuskaitykXdata(ByVal ent As Entity, ByVal laukas As String) As String
        NuskaitykXdata = ""
        ' GetXDataForApplication returns Nothing when nothing is stored under this name, which the
        ' check below handles.
        Dim rBuf As ResultBuffer = ent.GetXDataForApplication(laukas)

        If Not IsNothing(rBuf) Then
            Dim rBufEnum As ResultBufferEnumerator = rBuf.GetEnumerator()

            While rBufEnum.MoveNext()
                Dim value As TypedValue = rBufEnum.Current()
                ' 1000 is DxfCode.ExtendedDataAsciiString, the code IrasykXData writes.
                If value.TypeCode = 1000 Then
                    NuskaitykXdata = value.Value
                    Exit While
                End If
            End While
        End If

    End Function

    ''' <summary>
    ''' Only the vertex positions are used, so arc segments are treated as straight chords and Z is
    ''' ignored. Coordinates are multiplied by 10000 and truncated toward zero, e.g. X = 12.34567
    ''' becomes 123456, which gives a resolution of 0.0001 units.
    ''' </summary>
    Public Function IsPointInClosedPolyline(ByVal pln As Polyline, ByVal pt As Point3d) As Boolean
        Dim ret As Boolean = False

        Dim ClpPts As New List(Of ClipperLib.IntPoint)
        Dim FirstPt As Point2d
        For i As Integer = 0 To pln.NumberOfVertices - 1
            Dim pt2d As Point2d = pln.GetPoint2dAt(i)
            If i = 0 Then FirstPt = pt2d
            If i < pln.NumberOfVertices - 1 Then
                ' Both branches add the current vertex; the last one also closes the ring with the
                ' first vertex when the polyline's end does not already repeat it.
                ClpPts.Add(New ClipperLib.IntPoint(Fix(pt2d.X * 10000), Fix(pt2d.Y * 10000)))
            Else
                ClpPts.Add(New ClipperLib.IntPoint(Fix(pt2d.X * 10000), Fix(pt2d.Y * 10000)))
                If FirstPt <> pt2d Then ClpPts.Add(New ClipperLib.IntPoint(Fix(FirstPt.X * 10000), Fix(FirstPt.Y * 10000)))
            End If
        Next

        Dim inPolygon As Integer = ClipperLib.Clipper.PointInPolygon(New ClipperLib.IntPoint(Fix(pt.X * 10000), Fix(pt.Y * 10000)), ClpPts)
        ' Clipper returns 0 outside, 1 inside and −1 on the boundary, so a point on an edge counts
        ' as inside.
        If inPolygon <> 0 Then
            ret = True
        End If

        Return ret
    End Function

    ''' <summary>
    ''' True when every vertex of InnerPolyline is inside or on OuterPolyline. Edges that cross
    ''' between vertices are not checked, and a polyline with no vertices gives True.
    ''' </summary>
    Public Function IsPolylineInClosedPolyline(ByVal OuterPolyline As Polyline, ByVal InnerPolyline As Polyline) As Boolean
        Dim ret As Boolean = True

        For i = 0 To InnerPolyline.NumberOfVertices - 1
            Dim pt As Point3d = InnerPolyline.GetPoint3dAt(i)
            ' The loop does not stop at the first outside vertex; the result stays False once set.
            If Not IsPointInClosedPolyline(OuterPolyline, pt) Then ret = False
        Next

        Return ret
    End Function

    ''' <summary>
    ''' Groups the given closed polylines into outer boundaries, each with the holes assigned to it.
    ''' Every id must refer to a Polyline, otherwise DirectCast throws.
    ''' </summary>
    Public Function GetPolylinesPolygons(ByVal ClosedPolylines As ObjectIdCollection) As List(Of PolylinesPolygon)
        Dim PolygonsLst As New List(Of PolylinesPolygon)
        Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database

        If ClosedPolylines.Count > 0 Then
            ' The two arrays are parallel to ClosedPolylines: whether polyline i lies inside
            ' another one, and which polyline that is.
            Dim IsInnerPolyline(ClosedPolylines.Count - 1) As Boolean
            Dim InnerToOuter(ClosedPolylines.Count - 1) As ObjectId

            Using tr As Transaction = db.TransactionManager.StartTransaction

                ' First pass: each polyline is matched with the first other polyline, in
                ' collection order, that contains all of its vertices.
                For i = 0 To ClosedPolylines.Count - 1
                    Dim pln As Polyline = DirectCast(tr.GetObject(ClosedPolylines(i), OpenMode.ForRead), Polyline)

                    Dim Inner As Boolean = False
                    For j = 0 To ClosedPolylines.Count - 1
                        If i <> j Then
                            Dim outer As Polyline = DirectCast(tr.GetObject(ClosedPolylines(j), OpenMode.ForRead), Polyline)
                            Inner = IsPolylineInClosedPolyline(outer, pln)
                            ' These are reset on every j, so when no container is found the last
                            ' test leaves them False and Nothing.
                            IsInnerPolyline(i) = Inner
                            InnerToOuter(i) = Nothing
                            If Inner Then
                                InnerToOuter(i) = ClosedPolylines(j)
                                Exit For
                            End If
                        End If
                    Next
                Next

                ' Second pass: every polyline that is not inside another becomes an outer boundary
                ' and collects the polylines assigned to it. A polyline assigned to another inner
                ' polyline joins no group. For example, with the order C, B, A and C inside B
                ' inside A, C is assigned to B, and the result is only A with hole B.
                For i = 0 To ClosedPolylines.Count - 1

                    Dim pln As Polyline = DirectCast(tr.GetObject(ClosedPolylines(i), OpenMode.ForRead), Polyline)

                    If Not IsInnerPolyline(i) Then

                        Dim PolygonsEl As New PolylinesPolygon

                        PolygonsEl.OuterPolyline = ClosedPolylines(i)
                        PolygonsEl.InnerPolylines = New ObjectIdCollection

                        For j = 0 To ClosedPolylines.Count - 1
                            If i <> j And IsInnerPolyline(j) And InnerToOuter(j) = ClosedPolylines(i) Then
                                PolygonsEl.InnerPolylines.Add(ClosedPolylines(j))
                            End If
                        Next

                        PolygonsLst.Add(PolygonsEl)

                    End If

                Next

                tr.Commit()
            End Using
        End If

        Return PolygonsLst
    End Function

    ''' <summary>
    ''' Returns the net area of all groups and the total number of holes. Both outputs start at 0,
    ''' so an empty list gives 0 and 0.
    ''' </summary>
    Public Sub GetPolylinesPolygonsInfo(ByVal PolylinesPolygons As List(Of PolylinesPolygon), ByRef Area As Integer, ByRef InnerCount As Integer)
        Area = 0
        InnerCount = 0
        If PolylinesPolygons.Count > 0 Then
            Using tr As Transaction = Application.DocumentManager.MdiActiveDocument.Database.TransactionManager.StartTransaction
                For Each plg As PolylinesPolygon In PolylinesPolygons
                    Dim pln As Polyline = DirectCast(tr.GetObject(plg.OuterPolyline, OpenMode.ForRead), Polyline)
                    ' Each area is rounded to an integer before it is summed, using Math.Round's
                    ' default round-half-to-even, e.g. outer 100.6 → 101 minus hole 10.4 → 10
                    ' gives 91. CInt throws OverflowException on values outside the Integer range.
                    Area = Area + CInt(Math.Round(pln.Area, 0))
                    If plg.InnerPolylines.Count > 0 Then
                        For Each innid As ObjectId In plg.InnerPolylines
                            Dim pl As Polyline = DirectCast(tr.GetObject(innid, OpenMode.ForRead), Polyline)
                            ' Hole areas are subtracted one by one, and each hole adds one to
                            ' InnerCount.
                            Area = Area - CInt(Math.Round(pl.Area, 0))
                            InnerCount = InnerCount + 1
                        Next
                    End If
                Next
                tr.Commit()
            End Using
        End If
    End Sub

End Module

' Reads score hatches and land-use hatches from the active drawing, measures how much of each
' score hatch lies within the parcel's land-use area, and stores the results as "balas" rows for
' the parcel boundary ribosID. A first Clipper pass intersects the parcel boundary and the
' polylines in RibuIsiterpusiuID with the loops of land-use hatches drawn in any of three
' linetypes. A second pass, run once per score hatch, intersects that hatch with the first result
' and sums the areas. All geometry is scaled by 10000 into integer coordinates for Clipper and
' scaled back afterwards. After the transaction, the list view and dependent totals are refreshed.
Imports Teigha.DatabaseServices
Imports Bricscad.ApplicationServices
Imports Bricscad.EditorInput
Imports Teigha.Geometry
Imports vrSelectionSet

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    Private Sub ĮkeltiToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' --- įkelti proc. vertinimo/naudmenų duomenis į žr. 
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = acDoc.Database
        Dim ed As Editor = acDoc.Editor

        Using trans As Transaction = db.TransactionManager.StartTransaction
            ' Settings entry 18 gives the land-use hatch layer and entry 19 gives the score hatch
            ' layer.
            Dim shLayer As String = ZKadaDB.nustatymai.FindByID(18).Layer
            Dim ndLayer As String = ZKadaDB.nustatymai.FindByID(19).Layer
            Dim flt1(1) As TypedValue
            flt1.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)
            flt1.SetValue(New TypedValue(DxfCode.LayerName, ndLayer), 1)
            ' The "<OR" and "OR>" pair groups the three linetype tests so that any one of them may
            ' match, while the type and layer tests must both match.
            Dim flt2(6) As TypedValue
            flt2.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)
            flt2.SetValue(New TypedValue(DxfCode.LayerName, shLayer), 1)
            flt2.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 2)
            flt2.SetValue(New TypedValue(DxfCode.LinetypeName, "ZKadaEkspl_ariama"), 3)
            flt2.SetValue(New TypedValue(DxfCode.LinetypeName, "ZKadaEkspl_pievos"), 4)
            flt2.SetValue(New TypedValue(DxfCode.LinetypeName, "ZKadaEkspl_sodai"), 5)
            flt2.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 6)
            Dim sFilter1 As SelectionFilter = New SelectionFilter(flt1)
            Dim sFilter2 As SelectionFilter = New SelectionFilter(flt2)
            Dim SklPl As Polyline = trans.GetObject(ribosID, OpenMode.ForRead)
            Dim selectionRes_balas As PromptSelectionResult = ed.SelectAll(sFilter1)
            Dim selectionRes_nuostolis_būsenunagrinėjimas As PromptSelectionResult = ed.SelectAll(sFilter2)
            ' Both selections must succeed; if either layer has no matching hatches, no rows are
            ' cleared or written, the message is shown and the transaction still commits.
            If selectionRes_balas.Status = PromptStatus.OK And selectionRes_nuostolis_būsenunagrinėjimas.Status = PromptStatus.OK Then ' --- jei brėžinyje yra naudmenų arba vertinimo plotai
                ' --- išvalyti įrašus
                deleteAllDataRows(ribosID, "balas")

                ' scale vertices & prepare clipper
                Dim cpr As New ClipperLib.Clipper
                Dim skpl_path As New List(Of ClipperLib.IntPoint)
                Dim countur_path As New List(Of ClipperLib.IntPoint)
                For j As Integer = 0 To SklPl.NumberOfVertices - 1
                    Dim pvx As Point2d = SklPl.GetPoint2dAt(j)
                    ' Scaling keeps four decimal places and Fix truncates the rest: X 123.45678
                    ' becomes 1234567.
                    skpl_path.Add(New ClipperLib.IntPoint(Fix(pvx.X * 10000.0), Fix(pvx.Y * 10000.0)))
                Next
                ' --- SKLYPO PLOTŲ IŠĖMIMAS (RŪŠIAVIMAS)
                For Each fg As ObjectId In RibuIsiterpusiuID
                    Dim geOb As New List(Of ClipperLib.IntPoint)
                    Dim polyl As Polyline = trans.GetObject(fg, OpenMode.ForRead)
                    ' --- hole processing
                    If PlotasXY(PolylineVertexToArray(polyl.ObjectId)) > 0 Then
                        polyl.UpgradeOpen()
                        polyl.ReverseCurve()
                    End If

                    For i As Integer = 0 To polyl.NumberOfVertices - 1
                        Dim pvx As Point2d = polyl.GetPoint2dAt(i)
                        geOb.Add(New ClipperLib.IntPoint(Fix(pvx.X * 10000.0), Fix(pvx.Y * 10000.0)))
                    Next

                    cpr.AddPath(geOb, ClipperLib.PolyType.ptSubject, True)
                Next
                ' The parcel boundary and the RibuIsiterpusiuID polylines are subjects and every
                ' land-use hatch loop is a clip, so the intersection keeps only subject area that
                ' land use also covers.
                cpr.AddPath(skpl_path, ClipperLib.PolyType.ptSubject, True)
                For Each sh0 As Bricscad.EditorInput.SelectedObject In selectionRes_nuostolis_būsenunagrinėjimas.Value
                    Dim rHatch As Hatch = trans.GetObject(sh0.ObjectId, OpenMode.ForRead)
                    For i As Integer = 0 To rHatch.NumberOfLoops - 1
                        Dim rLoop As HatchLoop = rHatch.GetLoopAt(i)

                        countur_path.Clear()
                        ' Each hatch loop is turned into points by hloop_points2d before scaling,
                        ' and the buffer is cleared first so that loops do not run together.
                        Dim pvx0 As Point2d() = hloop_points2d(rLoop, 0.01, False)
                        For j As Integer = 0 To pvx0.Length - 1
                            countur_path.Add(New ClipperLib.IntPoint(Fix(pvx0(j).X * 10000.0), Fix(pvx0(j).Y * 10000.0)))
                        Next
                        cpr.AddPath(countur_path, ClipperLib.PolyType.ptClip, True)
                    Next
                Next
                Dim BalPlPT As New ClipperLib.PolyTree
                cpr.Execute(ClipperLib.ClipType.ctIntersection, BalPlPT)
                ' Only closed contours are taken from the tree, as a flat list that serves as the
                ' clip set for every score hatch.
                Dim BalPlCont As List(Of List(Of ClipperLib.IntPoint)) = ClipperLib.Clipper.ClosedPathsFromPolyTree(BalPlPT)
                cpr = Nothing
                ' --- NUOSTOLIAI
                For Each ut As Bricscad.EditorInput.SelectedObject In selectionRes_balas.Value
                    ' A new Clipper for each score hatch keeps each hatch's intersection separate
                    ' from the others.
                    Dim cp1 As New ClipperLib.Clipper
                    cp1.AddPaths(BalPlCont, ClipperLib.PolyType.ptClip, True)
                    Dim geOb As New List(Of ClipperLib.IntPoint)
                    Dim rHatch As Hatch = trans.GetObject(ut.ObjectId, OpenMode.ForRead)

                    For i As Integer = 0 To rHatch.NumberOfLoops - 1
                        Dim rLoop As HatchLoop = rHatch.GetLoopAt(i)

                        geOb.Clear()
                        Dim pvx0 As Point2d() = hloop_points2d(rLoop, 0.01, False)
                        For j As Integer = 0 To pvx0.Length - 1
                            geOb.Add(New ClipperLib.IntPoint(Fix(pvx0(j).X * 10000.0), Fix(pvx0(j).Y * 10000.0)))
                        Next
                        cp1.AddPath(geOb, ClipperLib.PolyType.ptSubject, True)
                    Next
                    Dim NuoBalPT As New ClipperLib.PolyTree
                    cp1.Execute(ClipperLib.ClipType.ctIntersection, NuoBalPT)
                    Dim count As Double = 0

                    ' GetFirst and GetNext walk every node of the result tree, outer contours and
                    ' holes alike, so holes are subtracted and islands inside holes are added
                    ' back.
                    Dim pln As ClipperLib.PolyNode = NuoBalPT.GetFirst
                    Do Until IsNothing(pln)
                        Dim path As List(Of ClipperLib.IntPoint) = pln.Contour
                        Dim resultPolyLine As New Polyline
                        For i As Integer = 0 To path.Count - 1
                            ' Scaling back divides by 10000: 1234567 becomes 123.4567.
                            resultPolyLine.AddVertexAt(i, New Point2d(path(i).X / 10000.0, path(i).Y / 10000.0), 0.0, 0.0, 0.0)
                        Next
                        ' The polyline is closed so that Area covers the full contour; it only
                        ' measures area and is disposed without being added to the drawing.
                        If Not pln.IsOpen Then
                            resultPolyLine.Closed = True
                        End If
                        If pln.IsHole Then
                            count -= resultPolyLine.Area
                        Else
                            count += resultPolyLine.Area
                        End If
                        resultPolyLine.Dispose()
                        pln = pln.GetNext
                    Loop
                    ' Area is rounded to whole units, so a hatch with 0.4 of overlap rounds to 0
                    ' and gets no row.
                    count = Math.Round(count, 0)
                    ' --- duomenu irasymas
                    If count > 0 Then
                        ' Slots 1 to 3 carry the hatch's OBJECTID and BALAS xdata and the overlap
                        ' area.
                        Dim ItemData(3) As String
                        ItemData(1) = NuskaitykXdata(rHatch, "OBJECTID")
                        ItemData(2) = NuskaitykXdata(rHatch, "BALAS")
                        ' Zero decimals and no digit grouping, so 12345 is written as "12345".
                        ItemData(3) = FormatNumber(count, 0, TriState.True, TriState.False, TriState.False)

                        XrecordValdymas.addDataRow(ribosID, "balas", ItemData)
                    End If
                Next
            Else
                MsgBox("Brėžinyje nėra vertinimo arba naudmenų plotų." & vbLf & "Duomenys neįkelti!", MsgBoxStyle.OkOnly, "Pranešimas")
            End If

            ' The commit also keeps any polylines that were reversed above.
            trans.Commit()
        End Using
        ' These refreshes run after the transaction ends, whether or not any rows were written.
        funkcijos.data_to_listview_control(NBdata, "balas")
        vid_nasumo_balas()
        NasumBalPlotKontr()
        aprib_plotu_skirt()
    End Sub
    ''' <summary>
    ''' Value type that groups three text fields for one record.
    ''' </summary>
    Public Structure RA_dalyvis
        Dim SklypoNumeris As String
        Dim Savininkas As String
        Dim Igaliojimas As String
    End Structure

End Class

' Imports productivity scores for the parcel when a menu item is clicked. Assessment hatches on
' one settings layer are intersected with land-use hatches on another layer, limited to the parcel
' boundary and its nested boundary polylines, and each overlap area is stored as a row under
' "balas". Geometry is passed to ClipperLib as integers by scaling coordinates by 10000 and
' truncating them, and areas are measured after dividing back. The drawing reads, the reversal of
' nested boundaries and the row writes share one transaction, which is committed before the list
' view and three dependent summaries are refreshed.
Imports System.Math
Imports Microsoft.VisualBasic.FileIO
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.DatabaseServices.OpenMode
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    Private Sub ĮkeltiToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ĮkeltiToolStripMenuItem1.Click
        Dim doc As Autodesk.AutoCAD.ApplicationServices.Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Autodesk.AutoCAD.DatabaseServices.Database = doc.Database
        Dim ed As Autodesk.AutoCAD.EditorInput.Editor = doc.Editor
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            'randam nustatymu informacija
            Dim lay1 As String = MyCommands.ZKadaDB.nustatymai.FindByID(18).Layer
            Dim lay2 As String = MyCommands.ZKadaDB.nustatymai.FindByID(19).Layer

            Dim filter(1) As TypedValue
            filter.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)
            filter.SetValue(New TypedValue(DxfCode.LayerName, lay2), 1)
            ' The operator entries at indices 2 and 6 bracket an OR, so a land-use hatch matches
            ' when it is on lay1 and has any one of the three linetypes; the array needs exactly
            ' seven slots for these entries.
            Dim filter2(6) As TypedValue
            filter2.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)
            filter2.SetValue(New TypedValue(DxfCode.LayerName, lay1), 1)
            filter2.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 2)
            filter2.SetValue(New TypedValue(DxfCode.LinetypeName, "ZKadaEkspl_ariama"), 3)
            filter2.SetValue(New TypedValue(DxfCode.LinetypeName, "ZKadaEkspl_pievos"), 4)
            filter2.SetValue(New TypedValue(DxfCode.LinetypeName, "ZKadaEkspl_sodai"), 5)
            filter2.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 6)
            Dim objFilter As New Autodesk.AutoCAD.EditorInput.SelectionFilter(filter)
            Dim objFilter2 As New Autodesk.AutoCAD.EditorInput.SelectionFilter(filter2)
            '****************************************************************************************************
            'pagal uzsipildžiusius laukelius atrenkame kuriuose įrašyti vertinimo ir naudmenų kontūrai ant vertinimo sluoksnio
            Dim acPoly As Autodesk.AutoCAD.DatabaseServices.Polyline = acTrans.GetObject(MyCommands.ribosID, OpenMode.ForRead)
            Dim selVert As PromptSelectionResult = ed.SelectAll(objFilter)
            Dim selNaud As PromptSelectionResult = ed.SelectAll(objFilter2)
            ' Both selections must succeed; if either finds nothing, no rows are deleted and the
            ' existing "balas" data is kept.
            If selVert.Status = PromptStatus.OK And selNaud.Status = PromptStatus.OK Then
                ' Existing rows are cleared first, so running the import again replaces the scores
                ' instead of adding duplicates.
                XrecordValdymas.deleteAllDataRows(MyCommands.ribosID, "balas")

                ' This clipper gets the parcel and nested boundaries as subjects and every
                ' land-use hatch loop as clip, so its intersection is the land-use area inside the
                ' subject region.
                Dim clpr As New ClipperLib.Clipper(0)
                Dim masPoly As New List(Of ClipperLib.IntPoint)
                Dim poly As New List(Of ClipperLib.IntPoint)
                For l = 0 To acPoly.NumberOfVertices - 1
                    Dim pnt As Geometry.Point2d = acPoly.GetPoint2dAt(l)
                    ' Coordinates are scaled by 10000 and truncated with Fix, so X = 12.34567
                    ' becomes 123456 and four decimal places are kept on the integer grid.
                    masPoly.Add(New ClipperLib.IntPoint(Fix(pnt.X * 10000.0), Fix(pnt.Y * 10000.0)))
                Next
                For Each paveld As Autodesk.AutoCAD.DatabaseServices.ObjectId In MyCommands.RibuIsiterpusiuID
                    Dim masPoly2 As New List(Of ClipperLib.IntPoint)
                    Dim acPoly2 As Autodesk.AutoCAD.DatabaseServices.Polyline = acTrans.GetObject(paveld, OpenMode.ForRead)
                    ' A nested boundary is reversed when PlotasXY returns a positive value for it;
                    ' UpgradeOpen makes the reversal a change to the drawing that is saved when
                    ' the transaction commits.
                    If funkcijos.PlotasXY(XrecordValdymas.PolylineVertexToArray(acPoly2.ObjectId)) > 0 Then
                        acPoly2.UpgradeOpen()
                        acPoly2.ReverseCurve()
                    End If
                    For l = 0 To acPoly2.NumberOfVertices - 1
                        Dim pnt As Geometry.Point2d = acPoly2.GetPoint2dAt(l)
                        masPoly2.Add(New ClipperLib.IntPoint(Fix(pnt.X * 10000.0), Fix(pnt.Y * 10000.0)))
                    Next
                    clpr.AddPath(masPoly2, ClipperLib.PolyType.ptSubject, True)
                Next
                clpr.AddPath(masPoly, ClipperLib.PolyType.ptSubject, True)

                For Each obj As SelectedObject In selNaud.Value
                    Dim acHatch As Autodesk.AutoCAD.DatabaseServices.Hatch = acTrans.GetObject(obj.ObjectId, OpenMode.ForRead)
                    Dim hatchloops As Integer = acHatch.NumberOfLoops
                    For fc As Integer = 0 To hatchloops - 1
                        Dim hatloop As DatabaseServices.HatchLoop = acHatch.GetLoopAt(fc)
                        ' The list is cleared for each loop, so each added path holds only that
                        ' loop's points.
                        poly.Clear()
                        ' Hatch loop points are scaled the same way as the boundaries, so both
                        ' operands lie on one integer grid.
                        For Each punkt In AcadObjektuValdymas.hloop_points2d(hatloop, 0.01, False)
                            poly.Add(New ClipperLib.IntPoint(Fix(punkt.X * 10000.0), Fix(punkt.Y * 10000.0)))
                        Next
                        clpr.AddPath(poly, ClipperLib.PolyType.ptClip, True)
                    Next
                Next
                Dim solution As New ClipperLib.PolyTree()
                clpr.Execute(ClipperLib.ClipType.ctIntersection, solution)
                ' Only closed paths are kept from the tree, and this flat list is reused as the
                ' clip for every assessment hatch below.
                Dim solution_paths As List(Of List(Of ClipperLib.IntPoint)) = ClipperLib.Clipper.ClosedPathsFromPolyTree(solution)
                clpr = Nothing

                For Each obj As SelectedObject In selVert.Value
                    ' A new clipper for each assessment hatch keeps its overlap separate: the
                    ' land-use-within-boundary paths are the clip, and this hatch's loops are the
                    ' subject.
                    Dim clpr2 As New ClipperLib.Clipper(0)
                    clpr2.AddPaths(solution_paths, ClipperLib.PolyType.ptClip, True)
                    Dim poly2 As New List(Of ClipperLib.IntPoint)
                    Dim acHatch As Autodesk.AutoCAD.DatabaseServices.Hatch = acTrans.GetObject(obj.ObjectId, OpenMode.ForRead)
                    Dim hatchloops As Integer = acHatch.NumberOfLoops
                    For fc As Integer = 0 To hatchloops - 1
                        Dim hatloop As DatabaseServices.HatchLoop = acHatch.GetLoopAt(fc)
                        poly2.Clear()
                        For Each punkt In AcadObjektuValdymas.hloop_points2d(hatloop, 0.01, False)
                            poly2.Add(New ClipperLib.IntPoint(Fix(punkt.X * 10000.0), Fix(punkt.Y * 10000.0)))
                        Next
                        clpr2.AddPath(poly2, ClipperLib.PolyType.ptSubject, True)
                    Next
                    Dim solution2 As New ClipperLib.PolyTree()
                    clpr2.Execute(ClipperLib.ClipType.ctIntersection, solution2)
                    Dim plotas As Double = 0
                    ' The result tree is walked with GetFirst/GetNext, and each contour is rebuilt
                    ' in drawing units to take its Area, with holes subtracted and outer contours
                    ' added.
                    Dim node As ClipperLib.PolyNode = solution2.GetFirst
                    While Not IsNothing(node)
                        Dim contour As List(Of ClipperLib.IntPoint) = node.Contour
                        ' The polyline is never added to the database and serves only to measure
                        ' the area, so it is disposed at the end of the block.
                        Using pl As New Polyline()
                        For i = 0 To contour.Count - 1
                            pl.AddVertexAt(i, New Point2d(contour(i).X / 10000, contour(i).Y / 10000), 0, 0, 0)
                        Next
                        If node.IsOpen = False Then
                            pl.Closed = True
                        End If
                        If node.IsHole Then
                            plotas += -pl.Area
                        Else : plotas += pl.Area
                        End If
                        End Using
                        node = node.GetNext
                    End While
                    ' Math.Round uses banker's rounding by default, so 1234.5 becomes 1234 and
                    ' 1235.5 becomes 1236; a hatch whose overlap rounds to 0 gets no row.
                    plotas = Round(plotas, 0)
                    If plotas > 0 Then
                        ' values(0) is left unset; slots 1 to 3 hold the hatch's OBJECTID and
                        ' BALAS extended data and the area.
                        Dim values(3) As String
                        Dim objektoID = AcadObjektuValdymas.NuskaitykXdata(acHatch, "OBJECTID")
                        Dim BALAS = AcadObjektuValdymas.NuskaitykXdata(acHatch, "BALAS")

                        values(1) = objektoID
                        values(2) = BALAS
                        ' The area is written with no decimals, a leading digit, no parentheses
                        ' for negatives and no digit grouping, so 12345 is stored as "12345".
                        values(3) = FormatNumber(plotas, 0, Microsoft.VisualBasic.TriState.True, Microsoft.VisualBasic.TriState.False, Microsoft.VisualBasic.TriState.False)
                        XrecordValdymas.addDataRow(MyCommands.ribosID, "balas", values)
                    End If
                Next

            Else : MsgBox("Brėžinyje nėra vertinimo arba naudmenų plotų." & vbLf & "Duomenys neįkelti!", , "Pranešimas")
            End If
            '****************************************************************************************************************************

            acTrans.Commit()
        End Using
        ' This runs after the transaction is committed and disposed, so the list view and the
        ' three follow-up calculations read the saved "balas" rows; when a selection failed, they
        ' reload the unchanged data.
        funkcijos.data_to_listview_control(NBdata, "balas")
        vid_nasumo_balas()
        NasumBalPlotKontr()
        aprib_plotu_skirt()
    End Sub

    Public Structure RA_dalyvis
        Dim SklypoNumeris As String
        Dim Savininkas As String
        Dim Igaliojimas As String
    End Structure

End Class

' Turns AutoCAD curve geometry into flat point lists for polygon export, and offers small editor
' helpers for forms. GetArcSamplePoints approximates arcs with a step chosen from the allowed
' chord gap. hloop_points2d uses it for each hatch loop, and Hatch_points joins the loops into one
' vertex array tagged by loop number. SHPpolygonVariablesFromPolylinesPolygon instead takes an
' outer polyline and its holes, cleans and reorients them in the drawing, and fills the parallel
' part and coordinate arrays. isTXT and isATTRIB hide a form while the user picks text or an
' attribute, then copy its string into a control.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports System.Runtime.InteropServices

Partial Module AcadObjektuValdymas
    ''' <summary>
    ''' Bandoma perskaičiuoti lanko taškus pagal kreivę ir žingsnį 
    ''' </summary>
    ''' <param name="arc">Kreivė ArcSegment2D formūlės spausdinimui.</param>
    ''' <param name="tiksl">Aproksimacijos žingsnis</param>
    ''' <returns>Grąžiną aproksimuotus lanko taškus.</returns>
    Public Function GetArcSamplePoints(ByVal arc As CircularArc2d, ByVal tiksl As Double) As Point2d()
        Dim ArcPoints As Point2d() = {}
        Dim PointBulgeHex As Double
        Dim Sritis As Double
        Dim Radius As Double = arc.Radius
        Dim kiekis As Integer

        If Radius > 0 Then
            ' This is the angle of a chord whose furthest gap from the arc equals tiksl. For
            ' example, Radius 10 and tiksl 0.1 give 2·Acos(0.99) ≈ 0.2831 rad. A tiksl
            ' above 2·Radius is limited to a half turn, so the Acos argument stays within -1..1.
            PointBulgeHex = 2 * Math.Acos(Math.Max(-1.0, (Radius - tiksl) / Radius))
            Dim EndAngle As Double = arc.EndAngle
            ' The point count comes from EndAngle divided by the step. A leftover fraction adds an
            ' extra interval: with EndAngle π/2 ≈ 1.5708 and step 0.2831 the ratio is 5.55, so Fix
            ' gives 5 and 5 + 2 = 7 points. That makes 6 intervals of 0.2618 rad, each within the
            ' step. An exact multiple adds only the closing point.
            kiekis = CInt(Fix(EndAngle / PointBulgeHex))
            If EndAngle / PointBulgeHex - kiekis > 0.00001 Then
                kiekis = kiekis + 2
            Else
                kiekis = kiekis + 1
            End If
        Else
            ' A zero or negative radius asks for a single sample point.
            kiekis = 1
        End If
        ' hloop_points2d drops the last point returned here, leaving the next vertex or curve to
        ' supply it.
        Return arc.GetSamplePoints(kiekis)

    End Function

    ''' <summary>
    ''' Grąžina ekranino WC koordinates
    ''' </summary>
    ''' <returns>Grąžiną ekrano centrą WC koordinatėmi kaip taškas</returns>
    Public Function ScreenCenterPointWCS() As Point3d
        Dim ThisDrawing As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = ThisDrawing.Editor
        Dim db As Database = ThisDrawing.Database

        Using myT As Transaction = db.TransactionManager.StartTransaction
            Using currView As ViewTableRecord = ThisDrawing.Editor.GetCurrentView
                ' Builds a view-to-world transform: the view plane is set on the view direction,
                ' moved to the view target, then untwisted about the target.
                Dim t As Matrix3d = New Matrix3d
                t = Matrix3d.PlaneToWorld(currView.ViewDirection)
                t = Matrix3d.Displacement(currView.Target - Point3d.Origin) * t
                t = Matrix3d.Rotation(-currView.ViewTwist, currView.ViewDirection, currView.Target) * t

                ' CenterPoint is a 2D point in the view's own coordinates, so it gets Z 0 and only
                ' becomes a world point after the transform.
                ScreenCenterPointWCS = New Point3d(currView.CenterPoint.X, currView.CenterPoint.Y, 0)
                ScreenCenterPointWCS = ScreenCenterPointWCS.TransformBy(t)
            End Using
            myT.Commit()
        End Using

    End Function

    ''' <summary>
    ''' Prašo parodyti tekstą ir užkrauna į laukus
    ''' </summary>
    ''' <param name="contr">Kokiame Form valdiklyje reikia prirašyti režime print ekranine. (dažniausiai tai bus Control nes form pats visus juos apima)</param>
    ''' <param name="modalForm">Form kurio užlaikyti nereikia nes show vyksta, tas kuris vyksta (dažniausiai sau)</param>
    Public Sub isTXT(ByRef contr As System.Windows.Forms.Control, ByRef modalForm As System.Windows.Forms.Control)

        Dim ThisDrawing As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = ThisDrawing.Database
        Dim ed As Editor = ThisDrawing.Editor

        ' StartUserInteraction hides the given form while the user picks, and restores it when the
        ' Using block ends.
        Using dr2 As Autodesk.AutoCAD.EditorInput.EditorUserInteraction = ed.StartUserInteraction(modalForm.Handle)
            Using acTrans As Transaction = db.TransactionManager.StartTransaction
                Dim aTypes(0) As TypedValue
                Dim acSelFtr As SelectionFilter
                Dim acSSPrompt As PromptSelectionOptions
                Dim acSSPrompt0 As PromptSelectionResult
                Dim acSSet As SelectionSet
                ' DBText
                aTypes.SetValue(New TypedValue(DxfCode.Start, "TEXT"), 0)
                acSelFtr = New SelectionFilter(aTypes)

                acSSPrompt = New PromptSelectionOptions
                acSSPrompt.MessageForAdding = "Rodyk tekstą:"
                acSSPrompt.SingleOnly = True

                acSSPrompt0 = ed.GetSelection(acSSPrompt, acSelFtr)

                ' On cancel or an empty pick the control keeps its old text.
                If acSSPrompt0.Status = PromptStatus.OK Then
                    acSSet = acSSPrompt0.Value

                    For Each entid As SelectedObject In acSSet
                        If Not IsDBNull(entid) Then
                            Dim Obj As DBText = acTrans.GetObject(entid.ObjectId, OpenMode.ForRead)
                            Dim TXT_text As String = Obj.TextString
                            ' If one pick yields several texts, the control keeps the string of
                            ' the last one read.
                            contr.Text = Obj.TextString
                        End If
                    Next
                End If

                acTrans.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Praso parodyti atributą ir užkrauna į laukus
    ''' </summary>
    ''' <param name="contr">Kokiame Form valdiklyje reikia prirašyti režime print ekranine. (dažniausiai tai bus Control nes form pats visus juos apima)</param>
    ''' <param name="modalForm">Form kurio užlaikyti nereikia nes show vyksta, tas kuris vyksta (dažniausiai sau)</param>
    Public Sub isATTRIB(ByRef contr As System.Windows.Forms.Control, ByRef modalForm As System.Windows.Forms.Control)

        Dim ThisDrawing As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = ThisDrawing.Database
        Dim ed As Editor = ThisDrawing.Editor

        Using dr2 As Autodesk.AutoCAD.EditorInput.EditorUserInteraction = ed.StartUserInteraction(modalForm.Handle)
            Using acTrans As Transaction = db.TransactionManager.StartTransaction
                ' GetNestedEntity lets the user pick an entity inside a block reference, which is
                ' how an attribute can be reached directly.
                Dim nstdEntOptions As New Autodesk.AutoCAD.EditorInput.PromptNestedEntityOptions("Rodyk bloko atributą:")
                Dim nstdEntResult As Autodesk.AutoCAD.EditorInput.PromptNestedEntityResult = ed.GetNestedEntity(nstdEntOptions)

                ' AndAlso keeps GetObject from running when the prompt failed. The class name
                ' check runs before the cast, so picking any other entity leaves the control
                ' unchanged.
                If nstdEntResult.Status = PromptStatus.OK AndAlso DirectCast(acTrans.GetObject(nstdEntResult.ObjectId, OpenMode.ForRead), Entity).GetRXClass.Name = "AcDbAttribute" Then
                    Dim AttReff As AttributeReference = acTrans.GetObject(nstdEntResult.ObjectId, OpenMode.ForRead)
                    contr.Text = AttReff.TextString
                End If
                acTrans.Commit()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Plain string fields with no defaults, so any field not set stays Nothing.
    ''' </summary>
    Public Structure Kvietimas
        Dim KviestinisAsmuo As String
        Dim KviestinioAdresas As String
        Dim GretimybesIregistruotos As String
        Dim GretimybesProjektines As String
        Dim GretimybesNesuformuotos As String
        Dim ZenklinimoData As String
        Dim ZenklinimoLaikas As String
        Dim SukurtiVoka As String
        Dim LaiskoIssiuntimoInfo As String
        Dim SukurtiFragmenta As String
        Dim Atstovauja As String
        Dim KvietimoData As String
        Dim KvietimoNr As String
        Dim LayoutNr As String
    End Structure
    Public Structure StatinioDuomenys
        Dim Stat_pavad_ir_nepr_savinink As String
        Dim UnikalusNr As String
        Dim PazymZSP As String
    End Structure
    ''' <summary>
    ''' Outer boundary and hole polylines of one polygon. SHPpolygonVariablesFromPolylinesPolygon
    ''' puts OuterPolyline first and each InnerPolylines id after it, and reads
    ''' InnerPolylines.Count, so that collection must not be Nothing.
    ''' </summary>
    Public Structure PolylinesPolygon
        Dim OuterPolyline As ObjectId
        Dim InnerPolylines As ObjectIdCollection
    End Structure
    ''' <summary>
    ''' Hatch_points sets PartNo to the hatch loop index plus one, so points of the same loop share
    ''' a PartNo.
    ''' </summary>
    Public Structure SHPPolygonVertex
        Public X As Double
        Public Y As Double
        Public PartNo As Int16
    End Structure
    Public Structure Gretimybe
        Public KadastroNr As String
        Public Savininkas As String
        Public Pastaba As String
    End Structure
    Public Structure MiskoSklypoVerte
        Public KV_NR As String
        Public SKL_NR As String
        Public MZ_VERT As String
        Public TUR_VERT As String
    End Structure
    Public Structure RibosAtstumas
        Public Gretimybe As String
        Public Atstumas As String
    End Structure
    ''' <summary>
    ''' Fills shapefile-style polygon arrays: each part is a ring stored as consecutive entries in
    ''' X, Y, Z and M, and PartStart holds each ring's first index. The polylines themselves are
    ''' edited and committed: duplicate vertices are removed and rings reversed as needed. Example:
    ''' an outer ring of 4 vertices fills indices 0–4, the last repeating the first. A hole of 3
    ''' then fills 5–8, so PartStart is {0, 5} and nVertices is 9.
    ''' </summary>
    Public Sub SHPpolygonVariablesFromPolylinesPolygon(ByVal PolPolygon As PolylinesPolygon, ByRef nParts As Int32, ByRef PartStart As Int32(), ByRef PartType As Int32(), ByRef nVertices As Int32, ByRef X As Double(), ByRef Y As Double(), ByRef Z As Double(), ByRef M As Double())

        nParts = PolPolygon.InnerPolylines.Count + 1
        ReDim PartStart(nParts - 1)
        ReDim PartType(nParts - 1)
        ReDim X(-1)
        ReDim Y(-1)
        ReDim Z(-1)
        ReDim M(-1)
        Dim PartPolylines As New ObjectIdCollection
        ' Marks the outer ring True and holes False; this decides the reversal below.
        Dim NeigtiCCW(nParts - 1) As Boolean
        PartPolylines.Add(PolPolygon.OuterPolyline)
        NeigtiCCW(0) = True
        Dim InnerCount As Integer = 0
        For Each innerPolylineID As ObjectId In PolPolygon.InnerPolylines
            InnerCount = InnerCount + 1
            PartPolylines.Add(innerPolylineID)
            NeigtiCCW(InnerCount) = False
        Next

        Dim ThisDrawing As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = ThisDrawing.Editor


        Using acTrans As Transaction = ThisDrawing.Database.TransactionManager.StartTransaction()
            ' Index of the last written vertex, starting at -1 so the first write lands at 0.
            Dim SHPvertexCount As Integer = -1
            For PartNo As Integer = 0 To nParts - 1
                PartType(PartNo) = 5
                ' Opened for write because duplicate removal and reversal change the polyline in
                ' the drawing.
                Dim Poli As Polyline = acTrans.GetObject(PartPolylines(PartNo), OpenMode.ForWrite, False)
                ' pasalina dublikatu taskus
                For vertexNo As Integer = 0 To Poli.NumberOfVertices - 1
                    ' The For limit is evaluated once, so after removals vertexNo can pass the
                    ' current vertex count; this guard stops reads past the end.
                    If vertexNo > 0 And vertexNo < Poli.NumberOfVertices Then
                        Dim Vert1 As Point2d = Poli.GetPoint2dAt(vertexNo)
                        Dim Vert0 As Point2d = Poli.GetPoint2dAt(vertexNo - 1)
                        If (Vert1.X = Vert0.X) And (Vert1.Y = Vert0.Y) Then
                            Poli.RemoveVertexAt(vertexNo)
                            ' Stepping back re-examines the same index, which now holds the vertex
                            ' that followed the removed one.
                            vertexNo = vertexNo - 1
                        End If
                        ' The last vertex is also compared with the first, dropping a closing
                        ' vertex that repeats the start, since a closing point is appended
                        ' separately below.
                        If vertexNo = Poli.NumberOfVertices - 1 Then
                            Vert0 = Poli.GetPoint2dAt(0)
                            If (Vert1.X = Vert0.X) And (Vert1.Y = Vert0.Y) Then
                                Poli.RemoveVertexAt(vertexNo)
                                vertexNo = vertexNo - 1
                            End If
                        End If
                    End If
                Next

                Dim PlotasXY As Double = funkcijos.PlotasXY(XrecordValdymas.PolylineVertexToArray(Poli.ObjectId))
                ' Outer rings end with non-negative PlotasXY and holes with non-positive, so outer
                ' and inner rings run in opposite directions; a zero area is left as is.
                If PlotasXY < 0 And NeigtiCCW(PartNo) = True Then
                    Poli.ReverseCurve()
                ElseIf PlotasXY > 0 And NeigtiCCW(PartNo) = False Then
                    Poli.ReverseCurve()
                End If
                If PartNo = 0 Then
                    PartStart(PartNo) = 0
                Else
                    PartStart(PartNo) = SHPvertexCount + 1
                End If
                Dim firstVert As Point2d
                For vertexNo As Integer = 0 To Poli.NumberOfVertices - 1
                    Dim vert As Point2d = Poli.GetPoint2dAt(vertexNo)
                    If vertexNo = 0 Then firstVert = vert
                    SHPvertexCount = SHPvertexCount + 1
                    ReDim Preserve X(SHPvertexCount)
                    ReDim Preserve Y(SHPvertexCount)
                    ReDim Preserve Z(SHPvertexCount)
                    ReDim Preserve M(SHPvertexCount)
                    X(SHPvertexCount) = vert.X
                    Y(SHPvertexCount) = vert.Y
                    Z(SHPvertexCount) = 0
                    M(SHPvertexCount) = 0
                Next
                ' grizta i pradzia
                SHPvertexCount = SHPvertexCount + 1
                ReDim Preserve X(SHPvertexCount)
                ReDim Preserve Y(SHPvertexCount)
                ReDim Preserve Z(SHPvertexCount)
                ReDim Preserve M(SHPvertexCount)
                ' Repeating the first vertex closes the ring, so each part has one entry more than
                ' the polyline has vertices.
                X(SHPvertexCount) = firstVert.X
                Y(SHPvertexCount) = firstVert.Y
                Z(SHPvertexCount) = 0
                M(SHPvertexCount) = 0
            Next
            ' The count is the last index plus one.
            nVertices = SHPvertexCount + 1
            acTrans.Commit()
        End Using

    End Sub
    ''' <summary>
    ''' Flattens one hatch loop into points, approximating arcs within tiksl_nuo_kreives. Each
    ''' segment contributes its start point, and arcs contribute every sample but their end, so
    ''' points shared by neighbouring segments appear once. With PirmasPaskutinisDubliuojamas a
    ''' closing point is appended at the end; otherwise the ring stays open.
    ''' </summary>
    Public Function hloop_points2d(hloop As HatchLoop, ByVal tiksl_nuo_kreives As Double, Optional ByVal PirmasPaskutinisDubliuojamas As Boolean = False) As Point2d()
        Dim Atsakymas As Point2d()
        Dim itemcount As Integer = 0

        ReDim Atsakymas(-1)
        ' Points within 1e-5 in X and Y count as equal when checking whether the last vertex
        ' repeats the first.
        Dim TolFuzz As New Tolerance(0.00001, 0.00001)
        If hloop.IsPolyline Then
            Dim hpolyline As BulgeVertexCollection = hloop.Polyline
            Dim verticesCount As Integer = hpolyline.Count
            For Each vertex As BulgeVertex In hpolyline
                itemcount = itemcount + 1
                Dim vert As Point2d = vertex.Vertex
                Dim bulg As Double = vertex.Bulge
                Dim vert1 As Point2d
                Dim vert2 As Point2d
                ' A VB local declared in a loop body without an initializer keeps its value across
                ' iterations, so vert1 stays the first vertex for the whole loop.
                If itemcount = 1 Then vert1 = vert
                If bulg <> 0 Then
                    ' A bulge on the last vertex makes an arc that wraps back to the first vertex.
                    If itemcount < verticesCount Then
                        vert2 = hpolyline(itemcount).Vertex
                    Else
                        vert2 = vert1
                    End If
                    Dim pts2d() As Point2d = GetArcSamplePoints(New CircularArc2d(vert, vert2, bulg, False), tiksl_nuo_kreives)
                    ' The last sample is skipped because it equals the next vertex, which the
                    ' following iteration adds.
                    For i As Integer = 0 To UBound(pts2d) - 1
                        ReDim Preserve Atsakymas(UBound(Atsakymas) + 1)
                        Atsakymas(UBound(Atsakymas)) = pts2d(i)
                    Next
                Else
                    If itemcount < verticesCount Then
                        ReDim Preserve Atsakymas(UBound(Atsakymas) + 1)
                        Atsakymas(UBound(Atsakymas)) = vert
                    ElseIf Not vert1.IsEqualTo(vert, TolFuzz) Then
                        ReDim Preserve Atsakymas(UBound(Atsakymas) + 1)
                        Atsakymas(UBound(Atsakymas)) = vert
                    End If
                End If
                If itemcount = verticesCount And PirmasPaskutinisDubliuojamas Then
                    ReDim Preserve Atsakymas(UBound(Atsakymas) + 1)
                    Atsakymas(UBound(Atsakymas)) = vert1
                End If
            Next

        Else
            Dim hcurves As Curve2dCollection = hloop.Curves
            itemcount = 0
            Dim verticesCount As Integer = hcurves.Count
            For Each hcurve As Curve2d In hcurves
                itemcount = itemcount + 1
                ' Only circular arcs and line segments become points; any other curve type in the
                ' loop adds nothing.
                If TypeOf hcurve Is CircularArc2d Then
                    Dim pts2d() As Point2d = GetArcSamplePoints(hcurve, tiksl_nuo_kreives)
                    For i As Integer = 0 To UBound(pts2d) - 1
                        ReDim Preserve Atsakymas(UBound(Atsakymas) + 1)
                        Atsakymas(UBound(Atsakymas)) = pts2d(i)
                    Next
                    If itemcount = verticesCount And PirmasPaskutinisDubliuojamas Then
                        ReDim Preserve Atsakymas(UBound(Atsakymas) + 1)
                        Atsakymas(UBound(Atsakymas)) = pts2d(UBound(pts2d))
                    End If
                End If
                If TypeOf hcurve Is LineSegment2d Then
                    ReDim Preserve Atsakymas(UBound(Atsakymas) + 1)
                    Atsakymas(UBound(Atsakymas)) = hcurve.StartPoint
                    ' On the last curve the end point is appended, closing the ring when the flag
                    ' asks for it.
                    If itemcount = verticesCount And PirmasPaskutinisDubliuojamas Then
                        ReDim Preserve Atsakymas(UBound(Atsakymas) + 1)
                        Atsakymas(UBound(Atsakymas)) = hcurve.EndPoint
                    End If
                End If
            Next
        End If
        hloop_points2d = Atsakymas
    End Function
    Public Function IsLoopDirectionClockWise(Points As Point2d()) As Boolean

        Return False

    End Function
    ''' <summary>
    ''' Gathers the points of every hatch loop into one array, each loop closed by hloop_points2d
    ''' and tagged with PartNo equal to loop index plus one. Example: loops of 5 and 4 points give
    ''' entries 0–4 with PartNo 1 and 5–8 with PartNo 2.
    ''' </summary>
    Public Function Hatch_points(ByVal hatchobjID As ObjectId, ByVal tiksl_nuo_kreives As Double) As SHPPolygonVertex()
        Dim Atsakymas As SHPPolygonVertex()
        ReDim Atsakymas(-1)
        Dim pts2d(-1) As Point2d
        Dim oldUBound As Integer

        With Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Database
            Using t As Transaction = .TransactionManager.StartTransaction()
                Dim hatch1 As Hatch = t.GetObject(hatchobjID, OpenMode.ForRead)
                With hatch1
                    For LoopNo As Integer = 0 To CShort(.NumberOfLoops) - 1
                        pts2d = hloop_points2d(.GetLoopAt(LoopNo), tiksl_nuo_kreives, True)

                        oldUBound = UBound(Atsakymas)
                        ' Starting from upper bound -1 and growing by pts2d.Length places each
                        ' loop's points right after the previous ones.
                        ReDim Preserve Atsakymas(oldUBound + pts2d.Length)
                        For pointNo As Int32 = 0 To UBound(pts2d)
                            Atsakymas(oldUBound + 1 + pointNo).X = pts2d(pointNo).X
                            Atsakymas(oldUBound + 1 + pointNo).Y = pts2d(pointNo).Y
                            Atsakymas(oldUBound + 1 + pointNo).PartNo = CShort(LoopNo + 1)
                        Next
                    Next
                End With
                t.Commit()
            End Using


        End With
        Hatch_points = Atsakymas
    End Function

End Module

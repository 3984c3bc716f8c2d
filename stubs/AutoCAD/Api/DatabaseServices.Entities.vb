' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.DatabaseServices): the entities the plug-in
' makes and reads, with their geometry (areas, lengths, closest points, extents) computed.
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime

Namespace Autodesk.AutoCAD.DatabaseServices

    ' A straight (bulge 0) or circular segment between two points, as polylines and hatch loops
    ' hold them; bulge = tan(sweep/4), positive counter-clockwise.
    Friend Module Segments
        Friend Function Arc(p1 As Point2d, p2 As Point2d, b As Double) As CircularArc2d
            Return New CircularArc2d(p1, p2, b, False)
        End Function
        Friend Function Length(p1 As Point2d, p2 As Point2d, b As Double) As Double
            If b = 0 Then Return p1.GetDistanceTo(p2)
            Return Arc(p1, p2, b).Length
        End Function
        ' Signed area between the chord and the arc (positive for a counter-clockwise bulge).
        Friend Function BulgeArea(p1 As Point2d, p2 As Point2d, b As Double) As Double
            If b = 0 Then Return 0
            Dim c = p1.GetDistanceTo(p2), theta = 4 * Math.Atan(b)
            If c = 0 Then Return 0
            Dim r = c / (2 * Math.Sin(Math.Abs(theta) / 2))
            Return r * r / 2 * (theta - Math.Sin(theta))
        End Function
        ' Area of a closed chain of (point, bulge) vertices, positive.
        Friend Function Area(pts As IList(Of Point2d), bulges As IList(Of Double)) As Double
            Dim s As Double = 0
            Dim n = pts.Count
            For i = 0 To n - 1
                Dim a = pts(i), b = pts((i + 1) Mod n)
                s += (a.X * b.Y - b.X * a.Y) / 2 + BulgeArea(a, b, bulges(i))
            Next
            Return Math.Abs(s)
        End Function
        Friend Function Closest(p1 As Point2d, p2 As Point2d, b As Double, p As Point2d) As Point2d
            If b <> 0 Then Return Arc(p1, p2, b).ClosestPoint(p)
            Dim dx = p2.X - p1.X, dy = p2.Y - p1.Y, l2 = dx * dx + dy * dy
            If l2 = 0 Then Return p1
            Dim t = Math.Max(0, Math.Min(1, ((p.X - p1.X) * dx + (p.Y - p1.Y) * dy) / l2))
            Return New Point2d(p1.X + t * dx, p1.Y + t * dy)
        End Function
        Friend Function PointAt(p1 As Point2d, p2 As Point2d, b As Double, dist As Double) As Point2d
            Dim l = Length(p1, p2, b)
            If l = 0 Then Return p1
            If b <> 0 Then
                Dim a = Arc(p1, p2, b)
                Return a.PointAt(a.EndAngle * dist / l)
            End If
            Return New Point2d(p1.X + (p2.X - p1.X) * dist / l, p1.Y + (p2.Y - p1.Y) * dist / l)
        End Function
        Friend Function Extremes(p1 As Point2d, p2 As Point2d, b As Double) As List(Of Point2d)
            If b = 0 Then Return New List(Of Point2d) From {p1, p2}
            Return Arc(p1, p2, b).ExtremePoints()
        End Function
        Friend Function InsideRing(p As Point2d, ring As IList(Of Point2d)) As Boolean
            Dim inside = False, n = ring.Count, j = n - 1
            For i = 0 To n - 1
                Dim a = ring(i), b = ring(j)
                If (a.Y > p.Y) <> (b.Y > p.Y) AndAlso p.X < (b.X - a.X) * (p.Y - a.Y) / (b.Y - a.Y) + a.X Then inside = Not inside
                j = i
            Next
            Return inside
        End Function
        Friend Function To3d(p As Point2d, z As Double) As Point3d
            Return New Point3d(p.X, p.Y, z)
        End Function
        Friend Function To2d(p As Point3d) As Point2d
            Return New Point2d(p.X, p.Y)
        End Function
        Friend Function Extents2d(pts As IEnumerable(Of Point2d), z As Double) As Extents3d?
            If Not pts.Any() Then Return Nothing
            Return Extents3d.Of(pts.Select(Function(p) To3d(p, z)))
        End Function
    End Module

    Public Class Entity
        Inherits DBObject
        Friend LayerName As String = "0"
        Friend LtName As String = "ByLayer"
        Friend Col As Color = Color.FromColorIndex(ColorMethod.ByLayer, 256)
        Friend Lw As LineWeight = LineWeight.ByLayer
        Friend LtScale As Double = 1
        Friend Transp As New Transparency(TransparencyMethod.ByLayer)
        Friend Vis As Boolean = True
        ' The properties set on the entity (bits: layer, linetype, colour, lineweight, linetype
        ' scale, transparency); when it is appended to a block the others take the drawing's current ones.
        Friend Given As Integer

        Public Property Layer As String
            Get
                Return LayerName
            End Get
            Set(value As String)
                Dim d = Db
                If d IsNot Nothing Then
                    Dim lt = d.Obj(Of LayerTable)(d.LayerTableId)
                    If Not lt.Has(value) Then Throw New Exception(ErrorStatus.KeyNotFound, "layer " & value)
                    value = DirectCast(lt(value).Obj, LayerTableRecord).Name
                End If
                LayerName = value
                Given = Given Or 1
            End Set
        End Property
        Public Property Linetype As String
            Get
                Return LtName
            End Get
            Set(value As String)
                Dim d = Db
                If d IsNot Nothing Then
                    Dim lt = d.Obj(Of LinetypeTable)(d.LinetypeTableId)
                    If Not lt.Has(value) Then Throw New Exception(ErrorStatus.KeyNotFound, "linetype " & value)
                    value = DirectCast(lt(value).Obj, LinetypeTableRecord).Name
                End If
                LtName = value
                Given = Given Or 2
            End Set
        End Property
        Public Property Color As Color
            Get
                Return Col
            End Get
            Set(value As Color)
                Col = value
                Given = Given Or 4
            End Set
        End Property
        Public Property ColorIndex As Integer
            Get
                Return Col.ColorIndex
            End Get
            Set(value As Integer)
                Col = Color.FromColorIndex(If(value = 256, ColorMethod.ByLayer, If(value = 0, ColorMethod.ByBlock, ColorMethod.ByAci)), CShort(value))
                Given = Given Or 4
            End Set
        End Property
        Public Property LineWeight As LineWeight
            Get
                Return Lw
            End Get
            Set(value As LineWeight)
                Lw = value
                Given = Given Or 8
            End Set
        End Property
        Public Property LinetypeScale As Double
            Get
                Return LtScale
            End Get
            Set(value As Double)
                LtScale = value
                Given = Given Or 16
            End Set
        End Property
        Public Property Transparency As Transparency
            Get
                Return Transp
            End Get
            Set(value As Transparency)
                Transp = value
                Given = Given Or 32
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return Vis
            End Get
            Set(value As Boolean)
                Vis = value
            End Set
        End Property

        Public Sub SetDatabaseDefaults()
            ' Only the entity's own database is passed here. AutoCAD uses the working database's
            ' current properties for an entity that is not yet in a database.
            SetDatabaseDefaults(Db)
        End Sub
        Public Sub SetDatabaseDefaults(sourceDatabase As Database)
            Defaults(sourceDatabase, 0)
        End Sub
        ' The drawing's current properties, but for those of the bits kept.
        Friend Sub Defaults(d As Database, keep As Integer)
            If (keep And 1) = 0 Then LayerName = DirectCast(d.Clayer.Obj, LayerTableRecord).Name
            If (keep And 2) = 0 Then LtName = DirectCast(d.Celtype.Obj, LinetypeTableRecord).Name
            If (keep And 4) = 0 Then Col = d.Cecolor
            If (keep And 8) = 0 Then Lw = d.Celweight
            If (keep And 16) = 0 Then LtScale = d.Celtscale
            If (keep And 32) = 0 Then Transp = d.Cetransparency
            Given = 63
        End Sub

        Friend Overridable Function Extents() As Extents3d?
            Return Nothing
        End Function
        Public ReadOnly Property Bounds As Extents3d?
            Get
                Return Extents()
            End Get
        End Property
        Public ReadOnly Property GeometricExtents As Extents3d
            Get
                Dim e = Extents()
                ' This stub throws with ErrorStatus.InvalidInput when there are no extents, while
                ' AutoCAD throws with eInvalidExtents. Code that tests the error status for
                ' eInvalidExtents will not match here.
                If Not e.HasValue Then Throw New Exception(ErrorStatus.InvalidInput, "eInvalidExtents")
                Return e.Value
            End Get
        End Property
        Public Overridable Sub TransformBy(transform As Matrix3d)
            ' Only DBText, the attribute classes built on it and BlockReference override this, so
            ' only they can be transformed here. Every other entity throws NotApplicable, whereas
            ' AutoCAD transforms any entity.
            Throw New Exception(ErrorStatus.NotApplicable, ClassName & ".TransformBy is not held by the stand-in")
        End Sub

        Friend Overrides Function DxfValue(code As Integer) As Object
            Select Case code
                Case 8 : Return LayerName
                Case 6 : Return LtName
                Case 62 : Return CShort(Col.ColorIndex)
                Case 67
                    Dim b = TryCast(Owner.Obj, BlockTableRecord)
                    Return CShort(If(b IsNot Nothing AndAlso b.IsLayout AndAlso b.Name <> BlockTableRecord.ModelSpace, 1, 0))
            End Select
            Return MyBase.DxfValue(code)
        End Function
    End Class

    Public MustInherit Class Curve
        Inherits Entity
        Public Overridable ReadOnly Property Area As Double
            Get
                Return 0
            End Get
        End Property
        Public Overridable Property Closed As Boolean
            Get
                Return False
            End Get
            Set(value As Boolean)
                Throw New Exception(ErrorStatus.NotApplicable)
            End Set
        End Property
        Public MustOverride ReadOnly Property StartPoint As Point3d
        Public MustOverride ReadOnly Property EndPoint As Point3d
        Public MustOverride Function GetClosestPointTo(givenPoint As Point3d, extend As Boolean) As Point3d
        Public Overridable Function GetPointAtDist(value As Double) As Point3d
            ' Only Polyline overrides this. For a Line or a Circle it throws NotApplicable in this
            ' stub, unlike AutoCAD, which returns the point at that distance along any curve.
            Throw New Exception(ErrorStatus.NotApplicable)
        End Function
        Public Overridable Sub ReverseCurve()
            ' Only Polyline overrides this. Reversing a Line or a Circle throws NotApplicable
            ' here, while AutoCAD reverses them.
            Throw New Exception(ErrorStatus.NotApplicable)
        End Sub
    End Class

    Friend Structure PlVertex
        Friend Pt As Point2d
        Friend Bulge As Double
        Friend Sw As Double
        Friend Ew As Double
    End Structure

    Public Class Polyline
        Inherits Curve
        Friend Verts As New List(Of PlVertex)
        Friend IsClosed As Boolean
        Friend Elev As Double
        Friend PlGen As Boolean

        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "LWPOLYLINE"
            End Get
        End Property
        Public ReadOnly Property NumberOfVertices As Integer
            Get
                Return Verts.Count
            End Get
        End Property
        Private Sub Check(index As Integer)
            If index < 0 OrElse index >= Verts.Count Then Throw New Exception(ErrorStatus.InvalidIndex, index.ToString())
        End Sub
        Public Sub AddVertexAt(index As Integer, pt As Point2d, bulge As Double, startWidth As Double, endWidth As Double)
            If index < 0 OrElse index > Verts.Count Then Throw New Exception(ErrorStatus.InvalidIndex, index.ToString())
            Verts.Insert(index, New PlVertex With {.Pt = pt, .Bulge = bulge, .Sw = startWidth, .Ew = endWidth})
        End Sub
        Public Sub RemoveVertexAt(index As Integer)
            Check(index)
            Verts.RemoveAt(index)
        End Sub
        Public Sub SetPointAt(index As Integer, pt As Point2d)
            Check(index)
            Dim v = Verts(index) : v.Pt = pt : Verts(index) = v
        End Sub
        Public Function GetPoint2dAt(index As Integer) As Point2d
            Check(index)
            Return Verts(index).Pt
        End Function
        Public Function GetPoint3dAt(index As Integer) As Point3d
            Return To3d(GetPoint2dAt(index), Elev)
        End Function
        Public Function GetBulgeAt(index As Integer) As Double
            Check(index)
            Return Verts(index).Bulge
        End Function
        Public Sub SetBulgeAt(index As Integer, bulge As Double)
            Check(index)
            Dim v = Verts(index) : v.Bulge = bulge : Verts(index) = v
        End Sub
        Public Overrides Property Closed As Boolean
            Get
                Return IsClosed
            End Get
            Set(value As Boolean)
                IsClosed = value
            End Set
        End Property

        ' Segment i runs from vertex i to the next (the last one back to the first when closed).
        Friend ReadOnly Property SegmentCount As Integer
            Get
                If Verts.Count < 2 Then Return 0
                Return If(IsClosed, Verts.Count, Verts.Count - 1)
            End Get
        End Property
        Friend Sub Seg(i As Integer, ByRef p1 As Point2d, ByRef p2 As Point2d, ByRef b As Double)
            p1 = Verts(i).Pt : p2 = Verts((i + 1) Mod Verts.Count).Pt : b = Verts(i).Bulge
        End Sub

        ' The area of the shape closed by the polyline, as AutoCAD reports it for an open one too.
        Public Overrides ReadOnly Property Area As Double
            Get
                If Verts.Count < 2 Then Return 0
                Dim bul = Verts.Select(Function(v) v.Bulge).ToList()
                If Not IsClosed Then bul(bul.Count - 1) = 0
                Return Segments.Area(Verts.Select(Function(v) v.Pt).ToList(), bul)
            End Get
        End Property
        Public ReadOnly Property Length As Double
            Get
                Dim s As Double = 0, p1, p2 As Point2d, b As Double
                For i = 0 To SegmentCount - 1
                    Seg(i, p1, p2, b)
                    s += Segments.Length(p1, p2, b)
                Next
                Return s
            End Get
        End Property
        Public Overrides ReadOnly Property StartPoint As Point3d
            Get
                Return GetPoint3dAt(0)
            End Get
        End Property
        Public Overrides ReadOnly Property EndPoint As Point3d
            Get
                Return If(IsClosed, GetPoint3dAt(0), GetPoint3dAt(Verts.Count - 1))
            End Get
        End Property
        Public Overrides Function GetClosestPointTo(givenPoint As Point3d, extend As Boolean) As Point3d
            If Verts.Count = 0 Then Throw New Exception(ErrorStatus.InvalidInput)
            ' The extend argument is ignored, so the result always lies on the polyline's own
            ' segments. AutoCAD extends the end segments when extend is True.
            Dim g = To2d(givenPoint), best = Verts(0).Pt, p1, p2 As Point2d, b As Double
            For i = 0 To SegmentCount - 1
                Seg(i, p1, p2, b)
                Dim q = Segments.Closest(p1, p2, b, g)
                If q.GetDistanceTo(g) < best.GetDistanceTo(g) Then best = q
            Next
            Return To3d(best, Elev)
        End Function
        Public Overrides Function GetPointAtDist(value As Double) As Point3d
            Dim p1, p2 As Point2d, b As Double, rest = value
            If value < 0 OrElse value > Length + 0.000000001 Then Throw New Exception(ErrorStatus.InvalidInput, "distance off the curve")
            For i = 0 To SegmentCount - 1
                Seg(i, p1, p2, b)
                Dim l = Segments.Length(p1, p2, b)
                If rest <= l OrElse i = SegmentCount - 1 Then Return To3d(Segments.PointAt(p1, p2, b, Math.Min(rest, l)), Elev)
                rest -= l
            Next
            Return StartPoint
        End Function
        Public Overrides Sub ReverseCurve()
            Dim n = Verts.Count
            If n < 2 Then Return
            Dim old = Verts.ToList()
            For j = 0 To n - 1
                Dim k = n - 2 - j ' the old segment the new segment j runs backwards
                If k < 0 Then k = n - 1
                Verts(j) = New PlVertex With {.Pt = old(n - 1 - j).Pt, .Bulge = -old(k).Bulge, .Sw = old(k).Ew, .Ew = old(k).Sw}
            Next
            If Not IsClosed Then
                Dim v = Verts(n - 1) : v.Bulge = 0 : Verts(n - 1) = v
            End If
        End Sub
        Friend Overrides Function Extents() As Extents3d?
            Dim pts As New List(Of Point2d), p1, p2 As Point2d, b As Double
            ' Segment widths (Sw, Ew) are left out, so the box covers only the centre line.
            ' AutoCAD's extents of a wide polyline also take in its width.
            pts.AddRange(Verts.Select(Function(v) v.Pt))
            For i = 0 To SegmentCount - 1
                Seg(i, p1, p2, b)
                If b <> 0 Then pts.AddRange(Segments.Extremes(p1, p2, b))
            Next
            Return Extents2d(pts, Elev)
        End Function
        Friend Overrides Function DxfValue(code As Integer) As Object
            If code = 70 Then Return CShort(If(IsClosed, 1, 0) + If(PlGen, 128, 0))
            Return MyBase.DxfValue(code)
        End Function
    End Class

    Public Class Line
        Inherits Curve
        Friend P1 As Point3d, P2 As Point3d
        Public Sub New(pointer1 As Point3d, pointer2 As Point3d)
            P1 = pointer1 : P2 = pointer2
        End Sub
        Public Overrides ReadOnly Property StartPoint As Point3d
            Get
                Return P1
            End Get
        End Property
        Public Overrides ReadOnly Property EndPoint As Point3d
            Get
                Return P2
            End Get
        End Property
        Public ReadOnly Property Length As Double
            Get
                Return P1.DistanceTo(P2)
            End Get
        End Property
        Public Overrides Function GetClosestPointTo(givenPoint As Point3d, extend As Boolean) As Point3d
            ' The extend argument is ignored, and the nearest point is found in the XY plane with
            ' the start point's Z. AutoCAD searches in 3D and uses the infinite line when extend
            ' is True.
            Return To3d(Segments.Closest(To2d(P1), To2d(P2), 0, To2d(givenPoint)), P1.Z)
        End Function
        Friend Overrides Function Extents() As Extents3d?
            Return Extents3d.Of({P1, P2})
        End Function
    End Class

    Public Class Circle
        Inherits Curve
        Public Property Center As Point3d
        Public Property Radius As Double
        Public Property Normal As Vector3d = New Vector3d(0, 0, 1)
        Public Overrides ReadOnly Property Area As Double
            Get
                Return Math.PI * Radius * Radius
            End Get
        End Property
        Public Overrides Property Closed As Boolean
            Get
                Return True
            End Get
            Set(value As Boolean)
            End Set
        End Property
        Public Overrides ReadOnly Property StartPoint As Point3d
            Get
                Return Center.Add(New Vector3d(Radius, 0, 0))
            End Get
        End Property
        Public Overrides ReadOnly Property EndPoint As Point3d
            Get
                Return StartPoint
            End Get
        End Property
        Public Overrides Function GetClosestPointTo(givenPoint As Point3d, extend As Boolean) As Point3d
            ' The point is taken along the 3D direction from the centre, and Normal is not used.
            ' For a given point off the circle's plane, the result therefore lies off the circle,
            ' where AutoCAD returns a point on it.
            Dim v = Center.GetVectorTo(givenPoint)
            If v.Length = 0 Then Return StartPoint
            Return Center.Add(v.DivideBy(v.Length).MultiplyBy(Radius))
        End Function
        Friend Overrides Function Extents() As Extents3d?
            ' The box is that of a circle lying in the XY plane, whatever Normal holds. AutoCAD's
            ' extents follow the circle's actual plane.
            Dim r = New Vector3d(Radius, Radius, 0)
            Return New Extents3d(Center.Subtract(r), Center.Add(r))
        End Function
    End Class

    Public Class DBPoint
        Inherits Entity
        Public Property Position As Point3d
        Public Sub New()
        End Sub
        Public Sub New(position As Point3d)
            Me.Position = position
        End Sub
        Friend Overrides ReadOnly Property ClassName As String
            Get
                Return "AcDbPoint"
            End Get
        End Property
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "POINT"
            End Get
        End Property
        Friend Overrides Function Extents() As Extents3d?
            Return New Extents3d(Position, Position)
        End Function
    End Class

    Public Enum AttachmentPoint
        TopLeft = 1
        TopCenter = 2
        TopRight = 3
        MiddleLeft = 4
        MiddleCenter = 5
        MiddleRight = 6
        BottomLeft = 7
        BottomCenter = 8
        BottomRight = 9
        BaseLeft = 20
    End Enum

    Public Class DBText
        Inherits Entity
        Public Property Position As Point3d
        Public Property AlignmentPoint As Point3d
        Public Property TextString As String = ""
        Public Property Height As Double = 0.2
        Public Property Rotation As Double
        Public Property WidthFactor As Double = 1
        Public Property Oblique As Double
        Public Property Justify As AttachmentPoint = AttachmentPoint.BaseLeft
        Friend StyleId As ObjectId
        Public Property TextStyleId As ObjectId
            Get
                Return If(StyleId.IsNull AndAlso Db IsNot Nothing, Db.Textstyle, StyleId)
            End Get
            Set(value As ObjectId)
                StyleId = value
            End Set
        End Property
        Public ReadOnly Property TextStyleName As String
            Get
                Dim r = TryCast(TextStyleId.Obj, TextStyleTableRecord)
                Return If(r Is Nothing, "", r.Name)
            End Get
        End Property
        Friend Overrides ReadOnly Property ClassName As String
            Get
                Return "AcDbText"
            End Get
        End Property
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "TEXT"
            End Get
        End Property
        ' A box as wide as the characters at 0.8 of the height each (times the width factor).
        Friend Overrides Function Extents() As Extents3d?
            ' The font's glyphs, Oblique, Justify and AlignmentPoint are not used, so the box
            ' always starts at Position. AutoCAD measures the text in its font from its
            ' justification.
            Dim w = If(TextString, "").Length * Height * 0.8 * WidthFactor
            Dim co = Math.Cos(Rotation), si = Math.Sin(Rotation)
            Dim pts = {New Point2d(0, 0), New Point2d(w, 0), New Point2d(w, Height), New Point2d(0, Height)}
            Return Extents3d.Of(pts.Select(Function(p) New Point3d(Position.X + p.X * co - p.Y * si, Position.Y + p.X * si + p.Y * co, Position.Z)))
        End Function
        Public Overrides Sub TransformBy(transform As Matrix3d)
            Dim s = transform.ScaleFactor, x = transform.ApplyVector(New Vector3d(Math.Cos(Rotation), Math.Sin(Rotation), 0))
            Position = Position.TransformBy(transform) : AlignmentPoint = AlignmentPoint.TransformBy(transform)
            Height *= s
            Rotation = Math.Atan2(x.Y, x.X)
        End Sub
        Friend Overrides Function DxfValue(code As Integer) As Object
            If code = 1 Then Return TextString
            If code = 7 Then Return TextStyleName
            Return MyBase.DxfValue(code)
        End Function
    End Class

    Public Class AttributeDefinition
        Inherits DBText
        Public Property Tag As String = ""
        Public Property Prompt As String = ""
        Public Property Constant As Boolean
        Public Property Invisible As Boolean
        Public Property Preset As Boolean
        Public Property Verifiable As Boolean
        Public Property LockPositionInBlock As Boolean
        Public Sub New()
        End Sub
        Public Sub New(position As Point3d, text As String, tag As String, prompt As String, style As ObjectId)
            Me.Position = position : TextString = text : Me.Tag = tag : Me.Prompt = prompt : TextStyleId = style
        End Sub
        Friend Overrides ReadOnly Property ClassName As String
            Get
                Return "AcDbAttributeDefinition"
            End Get
        End Property
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "ATTDEF"
            End Get
        End Property
    End Class

    Public Class AttributeReference
        Inherits DBText
        Public Property Tag As String = ""
        Public Property Invisible As Boolean
        Public Sub New()
        End Sub
        ' Takes the definition's tag, text and look, placed by the block reference's transform.
        Public Sub SetAttributeFromBlock(attDef As AttributeDefinition, blockTransform As Matrix3d)
            Tag = attDef.Tag : TextString = attDef.TextString : Invisible = attDef.Invisible
            Position = attDef.Position : AlignmentPoint = attDef.AlignmentPoint
            Height = attDef.Height : Rotation = attDef.Rotation : WidthFactor = attDef.WidthFactor
            Oblique = attDef.Oblique : Justify = attDef.Justify : TextStyleId = attDef.TextStyleId
            LayerName = attDef.LayerName : Col = attDef.Col : LtName = attDef.LtName : Lw = attDef.Lw
            Annotative = attDef.Annotative
            TransformBy(blockTransform)
        End Sub
        Friend Overrides ReadOnly Property ClassName As String
            Get
                Return "AcDbAttribute"
            End Get
        End Property
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "ATTRIB"
            End Get
        End Property
    End Class

    Public Class AttributeCollection
        Implements IEnumerable
        Private ReadOnly br As BlockReference
        Friend Sub New(owner As BlockReference)
            br = owner
        End Sub
        Public Function AppendAttribute(attribute As AttributeReference) As ObjectId
            If br.IdE Is Nothing Then Throw New Exception(ErrorStatus.NotApplicable, "the block reference is not in the database yet")
            Dim id = br.Db.AddObject(attribute, br.ObjectId)
            br.Atts.Add(id)
            Return id
        End Function
        Private Function Live() As List(Of ObjectId)
            Return br.Atts.Where(Function(i) i.Live IsNot Nothing).ToList()
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Live().GetEnumerator()
        End Function
    End Class

    Public Class BlockReference
        Inherits Entity
        Friend BtrId As ObjectId
        Friend Atts As New List(Of ObjectId)
        Public Property Position As Point3d
        Public Property Rotation As Double
        Public Property ScaleFactors As Scale3d = New Scale3d(1)
        Public Sub New(position As Point3d, blockTableRecord As ObjectId)
            Me.Position = position : BtrId = blockTableRecord
        End Sub
        Public Property BlockTableRecord As ObjectId
            Get
                Return BtrId
            End Get
            Set(value As ObjectId)
                BtrId = value
            End Set
        End Property
        Public ReadOnly Property Name As String
            Get
                Dim b = TryCast(BtrId.Obj, BlockTableRecord)
                Return If(b Is Nothing, "", b.Name)
            End Get
        End Property
        Public ReadOnly Property AttributeCollection As AttributeCollection
            Get
                Return New AttributeCollection(Me)
            End Get
        End Property
        ' Block coordinates (less the block's base point) to world: scale, rotate, move.
        Public ReadOnly Property BlockTransform As Matrix3d
            Get
                Dim origin = If(TryCast(BtrId.Obj, BlockTableRecord)?.Origin, Point3d.Origin)
                Dim sc = ScaleFactors
                Return Matrix3d.Displacement(Position - Point3d.Origin) * Matrix3d.Rotation(Rotation, New Vector3d(0, 0, 1), Point3d.Origin) *
                    Matrix3d.Diagonal(sc.X, sc.Y, sc.Z) * Matrix3d.Displacement(Point3d.Origin - origin)
            End Get
        End Property
        Public Overrides Sub TransformBy(transform As Matrix3d)
            Dim s = transform.ScaleFactor, x = transform.ApplyVector(New Vector3d(Math.Cos(Rotation), Math.Sin(Rotation), 0))
            Position = Position.TransformBy(transform)
            ScaleFactors = New Scale3d(ScaleFactors.X * s, ScaleFactors.Y * s, ScaleFactors.Z * s)
            Rotation = Math.Atan2(x.Y, x.X)
            If Rotation < 0 Then Rotation += 2 * Math.PI
            For Each id In Atts
                Dim a = TryCast(id.Live, AttributeReference)
                If a IsNot Nothing Then
                    Db?.TransactionManager.TopTransaction?.Remember(a)
                    a.TransformBy(transform)
                End If
            Next
        End Sub
        ' The block's own entities placed by BlockTransform, plus the attributes.
        Friend Overrides Function Extents() As Extents3d?
            Dim btr = TryCast(BtrId.Obj, BlockTableRecord), any = False, e As Extents3d
            If btr IsNot Nothing Then
                For Each id In btr.Ents
                    Dim ent = TryCast(id.Live, Entity)
                    If ent Is Nothing OrElse TypeOf ent Is AttributeDefinition Then Continue For
                    Dim x = ent.Extents()
                    If Not x.HasValue Then Continue For
                    Dim v = x.Value : v.TransformBy(BlockTransform)
                    If any Then e.AddExtents(v) Else e = v : any = True
                Next
            End If
            For Each id In Atts
                Dim a = TryCast(id.Live, AttributeReference)
                If a Is Nothing OrElse a.Invisible Then Continue For
                Dim x = a.Extents()
                If any Then e.AddExtents(x.Value) Else e = x.Value : any = True
            Next
            If Not any Then Return New Extents3d(Position, Position)
            Return e
        End Function
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "INSERT"
            End Get
        End Property
        Friend Overrides Function DxfValue(code As Integer) As Object
            If code = 2 Then Return Name
            If code = 66 Then Return CShort(If(Atts.Count > 0, 1, 0))
            Return MyBase.DxfValue(code)
        End Function
        Public Overrides Sub [Erase](erasing As Boolean)
            MyBase.Erase(erasing)
            For Each id In Atts
                If id.Obj IsNot Nothing Then id.Obj.Erased = erasing
            Next
        End Sub
    End Class

    Public Class MText
        Inherits Entity
        Public Property Location As Point3d
        Public Property Contents As String = ""
        Public Property TextHeight As Double = 0.2
        Public Property Width As Double
        Public Property TextStyleId As ObjectId
        ' The contents without formatting codes, paragraphs as new lines.
        Public ReadOnly Property Text As String
            Get
                ' Only the codes the pattern matches, the \P breaks and the braces are removed.
                ' Codes outside the pattern, such as \S stacking, stay in the result, while
                ' AutoCAD's Text removes that formatting.
                Dim s = Text_RegexFormat.Replace(If(Contents, ""), "")
                Return s.Replace("\P", vbCrLf).Replace("{", "").Replace("}", "")
            End Get
        End Property
        Private Shared ReadOnly Text_RegexFormat As New Text.RegularExpressions.Regex("\\[ACcFfHhQTWp][^;\\{}]*;|\\[LlOoKk]")
        Friend Overrides Function Extents() As Extents3d?
            ' No attachment point is held, so Location is always treated as the top-left corner.
            ' Each line is taken as 1.667 heights tall and each character as 0.8 heights wide.
            ' AutoCAD measures the laid-out text from its attachment point.
            Dim lines = Text.Split({vbCrLf}, StringSplitOptions.None)
            Dim w = If(Width > 0, Width, lines.Max(Function(l) l.Length) * TextHeight * 0.8)
            Dim h = lines.Length * TextHeight * 1.667
            Return New Extents3d(New Point3d(Location.X, Location.Y - h, Location.Z), New Point3d(Location.X + w, Location.Y, Location.Z))
        End Function
        Friend Overrides Function DxfValue(code As Integer) As Object
            If code = 1 Then Return Contents
            If code = 7 Then Return If(TryCast(TextStyleId.Obj, TextStyleTableRecord)?.Name, "")
            Return MyBase.DxfValue(code)
        End Function
    End Class

    Public Class Viewport
        Inherits Entity
        Public Property CenterPoint As Point3d
        Public Property Width As Double
        Public Property Height As Double
        Public Property ViewCenter As Point2d
        Public Property CustomScale As Double = 1
        Friend Overrides Function Extents() As Extents3d?
            Dim v = New Vector3d(Width / 2, Height / 2, 0)
            Return New Extents3d(CenterPoint.Subtract(v), CenterPoint.Add(v))
        End Function
    End Class

    '--- hatches ---

    Public Enum HatchLoopTypes
        [Default] = 0
        External = 1
        Polyline = 2
        Derived = 4
        Textbox = 8
        Outermost = 16
    End Enum

    Public Enum HatchPatternType
        UserDefined = 0
        PreDefined = 1
        CustomDefined = 2
    End Enum

    Public Enum HatchStyle
        Normal = 0
        Outer = 1
        Ignore = 2
    End Enum

    Public Class BulgeVertex
        Public ReadOnly Property Vertex As Point2d
        Public ReadOnly Property Bulge As Double
        Public Sub New(vertex As Point2d, bulge As Double)
            Me.Vertex = vertex : Me.Bulge = bulge
        End Sub
    End Class

    Public Class BulgeVertexCollection
        Inherits List(Of BulgeVertex)
    End Class

    Friend Structure HSeg
        Friend P1 As Point2d
        Friend P2 As Point2d
        Friend Bulge As Double
    End Structure

    Friend Class LoopData
        Friend LoopType As Integer
        Friend Poly As Boolean
        Friend Segs As New List(Of HSeg)
        Friend Function Ring() As List(Of Point2d)
            Return Segs.Select(Function(s) s.P1).ToList()
        End Function
        Friend Function Area() As Double
            Return Segments.Area(Ring(), Segs.Select(Function(s) s.Bulge).ToList())
        End Function
    End Class

    ' A loop as AutoCAD hands it out: a polyline loop as bulge vertices, other loops as 2D curves.
    Public Class HatchLoop
        Private ReadOnly d As LoopData
        Private ReadOnly verts As BulgeVertexCollection
        Friend Sub New(data As LoopData)
            d = data
        End Sub
        ' A new loop for AppendLoop: a polyline loop takes its vertices in Polyline.
        Public Sub New(loopType As HatchLoopTypes)
            d = New LoopData With {.LoopType = loopType, .Poly = (loopType And HatchLoopTypes.Polyline) <> 0}
            verts = New BulgeVertexCollection
        End Sub
        ' The loop's segments: a new loop's vertices, each to the next and the last back to the first.
        Friend Function Data() As LoopData
            If verts Is Nothing Then Return d
            Dim l As New LoopData With {.LoopType = d.LoopType, .Poly = d.Poly}
            For i = 0 To verts.Count - 1
                l.Segs.Add(New HSeg With {.P1 = verts(i).Vertex, .P2 = verts((i + 1) Mod verts.Count).Vertex, .Bulge = verts(i).Bulge})
            Next
            Return l
        End Function
        Public ReadOnly Property IsPolyline As Boolean
            Get
                Return d.Poly
            End Get
        End Property
        Public ReadOnly Property LoopType As HatchLoopTypes
            Get
                Return CType(d.LoopType, HatchLoopTypes)
            End Get
        End Property
        Public ReadOnly Property Polyline As BulgeVertexCollection
            Get
                If verts IsNot Nothing Then Return verts
                Dim c As New BulgeVertexCollection
                If d.Poly Then c.AddRange(d.Segs.Select(Function(s) New BulgeVertex(s.P1, s.Bulge)))
                Return c
            End Get
        End Property
        Public ReadOnly Property Curves As Curve2dCollection
            Get
                Dim c As New Curve2dCollection
                If Not d.Poly Then
                    For Each s In d.Segs
                        If s.Bulge = 0 Then c.Add(New LineSegment2d(s.P1, s.P2)) Else c.Add(New CircularArc2d(s.P1, s.P2, s.Bulge, False))
                    Next
                End If
                Return c
            End Get
        End Property
    End Class

    Public Class Hatch
        Inherits Entity
        Friend Loops As New List(Of LoopData)
        Public Property PatternName As String = ""
        Public Property PatternType As HatchPatternType = HatchPatternType.PreDefined
        Public Property PatternScale As Double = 1
        Public Property PatternAngle As Double
        Public Property HatchStyle As HatchStyle = HatchStyle.Normal
        Public Property Associative As Boolean
        Public Property BackgroundColor As Color = Color.FromColorIndex(ColorMethod.None, 257)
        Friend Elevation As Double

        Public Sub SetHatchPattern(patType As HatchPatternType, patName As String)
            PatternType = patType : PatternName = patName
        End Sub
        ' One loop from the boundary objects: a single polyline gives a polyline loop; otherwise
        ' the objects' segments make a loop of curves.
        Public Sub AppendLoop(loopType As HatchLoopTypes, dbObjIds As ObjectIdCollection)
            Dim l As New LoopData With {.LoopType = loopType}
            If dbObjIds.Count = 1 AndAlso TypeOf dbObjIds(0).Obj Is Polyline Then l.Poly = True : l.LoopType = l.LoopType Or HatchLoopTypes.Polyline
            For Each id In dbObjIds
                Dim o = id.Obj
                If TypeOf o Is Polyline Then
                    Dim pl = DirectCast(o, Polyline), n = pl.Verts.Count
                    For i = 0 To n - 1
                        If i = n - 1 AndAlso Not pl.IsClosed AndAlso Not l.Poly Then Exit For
                        l.Segs.Add(New HSeg With {.P1 = pl.Verts(i).Pt, .P2 = pl.Verts((i + 1) Mod n).Pt, .Bulge = If(i = n - 1 AndAlso Not pl.IsClosed, 0, pl.Verts(i).Bulge)})
                    Next
                ElseIf TypeOf o Is Circle Then
                    Dim c = DirectCast(o, Circle), a = New Point2d(c.Center.X + c.Radius, c.Center.Y), b = New Point2d(c.Center.X - c.Radius, c.Center.Y)
                    l.Segs.Add(New HSeg With {.P1 = a, .P2 = b, .Bulge = 1})
                    l.Segs.Add(New HSeg With {.P1 = b, .P2 = a, .Bulge = 1})
                ElseIf TypeOf o Is Line Then
                    Dim ln = DirectCast(o, Line)
                    l.Segs.Add(New HSeg With {.P1 = To2d(ln.P1), .P2 = To2d(ln.P2)})
                Else
                    ' Only polylines, circles and lines are taken as boundary objects here. Arcs,
                    ' ellipses, splines and other curves throw InvalidInput, while AutoCAD accepts
                    ' them.
                    Throw New Exception(ErrorStatus.InvalidInput, "boundary object " & id.ToString() & " is not a curve")
                End If
            Next
            If l.Segs.Count = 0 Then Throw New Exception(ErrorStatus.InvalidInput, "empty hatch boundary")
            Loops.Add(l)
        End Sub
        Public Sub AppendLoop(hatchLoop As HatchLoop)
            Dim l = hatchLoop.Data()
            If l.Segs.Count = 0 Then Throw New Exception(ErrorStatus.InvalidInput, "empty hatch boundary")
            Loops.Add(l)
        End Sub
        Public Sub EvaluateHatch(underEstimateNumLines As Boolean)
            ' Nothing is computed here apart from the check that loops exist. AutoCAD builds the
            ' pattern lines at this step, whereas this stub's Area and Extents work from the loops
            ' alone.
            If Loops.Count = 0 Then Throw New Exception(ErrorStatus.InvalidInput, "hatch without loops")
        End Sub
        Public ReadOnly Property NumberOfLoops As Integer
            Get
                Return Loops.Count
            End Get
        End Property
        Public Function GetLoopAt(loopIndex As Integer) As HatchLoop
            If loopIndex < 0 OrElse loopIndex >= Loops.Count Then Throw New Exception(ErrorStatus.InvalidIndex, loopIndex.ToString())
            Return New HatchLoop(Loops(loopIndex))
        End Function
        ' Loops inside an even number of other loops add their area, the others (islands) take it away.
        Public ReadOnly Property Area As Double
            Get
                Dim s As Double = 0
                For Each l In Loops
                    Dim depth = Loops.Where(Function(o) o IsNot l AndAlso InsideRing(l.Segs(0).P1, o.Ring())).Count()
                    s += If(depth Mod 2 = 0, 1, -1) * l.Area()
                Next
                Return Math.Abs(s)
            End Get
        End Property
        Friend Overrides Function Extents() As Extents3d?
            Return Extents2d(Loops.SelectMany(Function(l) l.Segs).SelectMany(Function(s) Segments.Extremes(s.P1, s.P2, s.Bulge)), Elevation)
        End Function
        Friend Overrides Function DxfValue(code As Integer) As Object
            If code = 2 Then Return PatternName
            If code = 70 Then Return CShort(If(String.Equals(PatternName, "SOLID", StringComparison.OrdinalIgnoreCase), 1, 0))
            Return MyBase.DxfValue(code)
        End Function
    End Class

End Namespace

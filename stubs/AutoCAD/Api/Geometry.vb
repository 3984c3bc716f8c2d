' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.Geometry): points, vectors, matrices and
' the few 2D curves the plug-in uses, computed for real.
Imports System.Globalization

Namespace Autodesk.AutoCAD.Geometry

    Public Structure Tolerance
        Private pt As Double
        ''' <summary>
        ''' The equalVector argument is dropped and there is no EqualVector property, while
        ''' AutoCAD's Tolerance keeps both values.
        ''' </summary>
        Public Sub New(equalVector As Double, equalPoint As Double)
            pt = equalPoint
        End Sub
        Public ReadOnly Property EqualPoint As Double
            Get
                Return If(pt = 0, 0.0000000001, pt)
            End Get
        End Property
    End Structure

    Public Structure Point2d
        Private px As Double, py As Double
        Public Sub New(x As Double, y As Double)
            px = x : py = y
        End Sub
        Public ReadOnly Property X As Double
            Get
                Return px
            End Get
        End Property
        Public ReadOnly Property Y As Double
            Get
                Return py
            End Get
        End Property
        ''' <summary>
        ''' GetDistanceTo is Friend here, so code outside this assembly cannot call it, while
        ''' AutoCAD's Point2d.GetDistanceTo is public.
        ''' </summary>
        Friend Function GetDistanceTo(p As Point2d) As Double
            Return Math.Sqrt((p.X - px) ^ 2 + (p.Y - py) ^ 2)
        End Function
        Public Function IsEqualTo(p As Point2d, tol As Tolerance) As Boolean
            Return GetDistanceTo(p) <= tol.EqualPoint
        End Function
        Public Shared Operator =(a As Point2d, b As Point2d) As Boolean
            Return a.X = b.X AndAlso a.Y = b.Y
        End Operator
        Public Shared Operator <>(a As Point2d, b As Point2d) As Boolean
            Return Not a = b
        End Operator
        Public Overrides Function ToString() As String
            Return String.Format(CultureInfo.InvariantCulture, "({0},{1})", px, py)
        End Function
    End Structure

    Public Structure Point3d
        Private px As Double, py As Double, pz As Double
        Public Sub New(x As Double, y As Double, z As Double)
            px = x : py = y : pz = z
        End Sub
        Public ReadOnly Property X As Double
            Get
                Return px
            End Get
        End Property
        Public ReadOnly Property Y As Double
            Get
                Return py
            End Get
        End Property
        Public ReadOnly Property Z As Double
            Get
                Return pz
            End Get
        End Property
        Public Shared ReadOnly Property Origin As Point3d
            Get
                Return New Point3d(0, 0, 0)
            End Get
        End Property
        Public Function Add(v As Vector3d) As Point3d
            Return New Point3d(px + v.X, py + v.Y, pz + v.Z)
        End Function
        Public Function Subtract(v As Vector3d) As Point3d
            Return New Point3d(px - v.X, py - v.Y, pz - v.Z)
        End Function
        Public Function DistanceTo(p As Point3d) As Double
            Return GetVectorTo(p).Length
        End Function
        Public Function GetVectorTo(p As Point3d) As Vector3d
            Return New Vector3d(p.X - px, p.Y - py, p.Z - pz)
        End Function
        Public Function TransformBy(m As Matrix3d) As Point3d
            Return m.Apply(Me)
        End Function
        Public Shared Operator -(a As Point3d, b As Point3d) As Vector3d
            Return b.GetVectorTo(a)
        End Operator
        Public Shared Operator -(a As Point3d, v As Vector3d) As Point3d
            Return a.Subtract(v)
        End Operator
        Public Shared Operator +(a As Point3d, v As Vector3d) As Point3d
            Return a.Add(v)
        End Operator
        Public Shared Operator =(a As Point3d, b As Point3d) As Boolean
            Return a.X = b.X AndAlso a.Y = b.Y AndAlso a.Z = b.Z
        End Operator
        Public Shared Operator <>(a As Point3d, b As Point3d) As Boolean
            Return Not a = b
        End Operator
        Public Overrides Function ToString() As String
            Return String.Format(CultureInfo.InvariantCulture, "({0},{1},{2})", px, py, pz)
        End Function
    End Structure

    Public Structure Vector3d
        Private vx As Double, vy As Double, vz As Double
        Public Sub New(x As Double, y As Double, z As Double)
            vx = x : vy = y : vz = z
        End Sub
        Public ReadOnly Property X As Double
            Get
                Return vx
            End Get
        End Property
        Public ReadOnly Property Y As Double
            Get
                Return vy
            End Get
        End Property
        Public ReadOnly Property Z As Double
            Get
                Return vz
            End Get
        End Property
        Public ReadOnly Property Length As Double
            Get
                Return Math.Sqrt(vx * vx + vy * vy + vz * vz)
            End Get
        End Property
        Public Function DivideBy(d As Double) As Vector3d
            Return New Vector3d(vx / d, vy / d, vz / d)
        End Function
        Public Function MultiplyBy(d As Double) As Vector3d
            Return New Vector3d(vx * d, vy * d, vz * d)
        End Function
        Public Shared ReadOnly Property ZAxis As Vector3d
            Get
                Return New Vector3d(0, 0, 1)
            End Get
        End Property
        ' Turned by the angle (radians) about the axis, counter-clockwise looking down the axis.
        Public Function RotateBy(angle As Double, axis As Vector3d) As Vector3d
            Return Matrix3d.Rotation(angle, axis, Point3d.Origin).ApplyVector(Me)
        End Function
        ''' <summary>
        ''' GetNormal and CrossProduct are Friend here, though public on AutoCAD's Vector3d;
        ''' GetNormal of a zero-length vector divides 0 by 0, giving NaN components.
        ''' </summary>
        Friend Function GetNormal() As Vector3d
            Return DivideBy(Length)
        End Function
        Friend Function CrossProduct(v As Vector3d) As Vector3d
            Return New Vector3d(vy * v.Z - vz * v.Y, vz * v.X - vx * v.Z, vx * v.Y - vy * v.X)
        End Function
        Public Shared Operator *(d As Double, v As Vector3d) As Vector3d
            Return v.MultiplyBy(d)
        End Operator
        Public Shared Operator *(v As Vector3d, d As Double) As Vector3d
            Return v.MultiplyBy(d)
        End Operator
        Public Shared Operator /(v As Vector3d, d As Double) As Vector3d
            Return v.DivideBy(d)
        End Operator
        Public Shared Operator -(v As Vector3d) As Vector3d
            Return v.MultiplyBy(-1)
        End Operator
        Public Shared Operator +(a As Vector3d, b As Vector3d) As Vector3d
            Return New Vector3d(a.X + b.X, a.Y + b.Y, a.Z + b.Z)
        End Operator
        Public Shared Operator -(a As Vector3d, b As Vector3d) As Vector3d
            Return New Vector3d(a.X - b.X, a.Y - b.Y, a.Z - b.Z)
        End Operator
        Public Overrides Function ToString() As String
            Return String.Format(CultureInfo.InvariantCulture, "({0},{1},{2})", vx, vy, vz)
        End Function
    End Structure

    Public Structure CoordinateSystem3d
        Private o As Point3d, x As Vector3d, y As Vector3d
        Public Sub New(origin As Point3d, xAxis As Vector3d, yAxis As Vector3d)
            o = origin : x = xAxis : y = yAxis
        End Sub
        Public ReadOnly Property Origin As Point3d
            Get
                Return o
            End Get
        End Property
        Public ReadOnly Property Xaxis As Vector3d
            Get
                Return x
            End Get
        End Property
        Public ReadOnly Property Yaxis As Vector3d
            Get
                Return y
            End Get
        End Property
    End Structure

    ' A 4x4 affine matrix, row-major, applied to column vectors as AutoCAD does.
    Public Structure Matrix3d
        Private e As Double()

        Private Shared Function Make(ParamArray v As Double()) As Matrix3d
            Dim m As New Matrix3d : m.e = v : Return m
        End Function
        Private ReadOnly Property M As Double()
            Get
                Return If(e, New Double() {1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1})
            End Get
        End Property
        Public Shared Function Displacement(v As Vector3d) As Matrix3d
            Return Make(1, 0, 0, v.X, 0, 1, 0, v.Y, 0, 0, 1, v.Z, 0, 0, 0, 1)
        End Function
        Friend Shared Function Diagonal(x As Double, y As Double, z As Double) As Matrix3d
            Return Make(x, 0, 0, 0, 0, y, 0, 0, 0, 0, z, 0, 0, 0, 0, 1)
        End Function
        Public Shared Function Scaling(s As Double, c As Point3d) As Matrix3d
            Return Make(s, 0, 0, c.X * (1 - s), 0, s, 0, c.Y * (1 - s), 0, 0, s, c.Z * (1 - s), 0, 0, 0, 1)
        End Function
        Public Shared Function Rotation(angle As Double, axis As Vector3d, c As Point3d) As Matrix3d
            Dim u = axis.GetNormal(), co = Math.Cos(angle), si = Math.Sin(angle), t = 1 - co
            Dim r = Make(t * u.X * u.X + co, t * u.X * u.Y - si * u.Z, t * u.X * u.Z + si * u.Y, 0,
                         t * u.X * u.Y + si * u.Z, t * u.Y * u.Y + co, t * u.Y * u.Z - si * u.X, 0,
                         t * u.X * u.Z - si * u.Y, t * u.Y * u.Z + si * u.X, t * u.Z * u.Z + co, 0,
                         0, 0, 0, 1)
            Dim o = New Vector3d(c.X, c.Y, c.Z)
            Return Displacement(o) * r * Displacement(-o)
        End Function
        ' The plane's axes by AutoCAD's arbitrary axis rule, as columns.
        Public Shared Function PlaneToWorld(normal As Vector3d) As Matrix3d
            Dim n = normal.GetNormal()
            Dim ax As Vector3d
            If Math.Abs(n.X) < 1 / 64 AndAlso Math.Abs(n.Y) < 1 / 64 Then
                ax = New Vector3d(0, 1, 0).CrossProduct(n).GetNormal()
            Else
                ax = New Vector3d(0, 0, 1).CrossProduct(n).GetNormal()
            End If
            Dim ay = n.CrossProduct(ax).GetNormal()
            Return Make(ax.X, ay.X, n.X, 0, ax.Y, ay.Y, n.Y, 0, ax.Z, ay.Z, n.Z, 0, 0, 0, 0, 1)
        End Function
        Public Shared Operator *(a As Matrix3d, b As Matrix3d) As Matrix3d
            Dim x = a.M, y = b.M, r(15) As Double
            For i = 0 To 3
                For j = 0 To 3
                    Dim s As Double = 0
                    For k = 0 To 3
                        s += x(i * 4 + k) * y(k * 4 + j)
                    Next
                    r(i * 4 + j) = s
                Next
            Next
            Return Make(r)
        End Operator
        Public Function Inverse() As Matrix3d
            ' Gauss-Jordan on the 4x4 matrix.
            Dim a(3, 7) As Double, src = M
            For i = 0 To 3
                For j = 0 To 3
                    a(i, j) = src(i * 4 + j)
                Next
                a(i, i + 4) = 1
            Next
            For c = 0 To 3
                Dim p = c
                For r = c + 1 To 3
                    If Math.Abs(a(r, c)) > Math.Abs(a(p, c)) Then p = r
                Next
                If Math.Abs(a(p, c)) < 1.0E-300 Then Throw New Runtime.Exception(Runtime.ErrorStatus.InvalidInput)
                For j = 0 To 7
                    Dim t = a(c, j) : a(c, j) = a(p, j) : a(p, j) = t
                Next
                Dim d = a(c, c)
                For j = 0 To 7
                    a(c, j) /= d
                Next
                For r = 0 To 3
                    If r <> c Then
                        Dim f = a(r, c)
                        For j = 0 To 7
                            a(r, j) -= f * a(c, j)
                        Next
                    End If
                Next
            Next
            Dim res(15) As Double
            For i = 0 To 3
                For j = 0 To 3
                    res(i * 4 + j) = a(i, j + 4)
                Next
            Next
            Return Make(res)
        End Function
        Friend Function Apply(p As Point3d) As Point3d
            Dim x = M
            Return New Point3d(x(0) * p.X + x(1) * p.Y + x(2) * p.Z + x(3),
                               x(4) * p.X + x(5) * p.Y + x(6) * p.Z + x(7),
                               x(8) * p.X + x(9) * p.Y + x(10) * p.Z + x(11))
        End Function
        Friend Function ApplyVector(v As Vector3d) As Vector3d
            Dim x = M
            Return New Vector3d(x(0) * v.X + x(1) * v.Y + x(2) * v.Z,
                                x(4) * v.X + x(5) * v.Y + x(6) * v.Z,
                                x(8) * v.X + x(9) * v.Y + x(10) * v.Z)
        End Function
        ' The uniform scale a matrix applies (length of its transformed X axis).
        Friend ReadOnly Property ScaleFactor As Double
            Get
                Return ApplyVector(New Vector3d(1, 0, 0)).Length
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return "(" & String.Join(",", M.Select(Function(d) d.ToString(CultureInfo.InvariantCulture))) & ")"
        End Function
    End Structure

    Public Structure Scale3d
        Private sx As Double, sy As Double, sz As Double
        Public Sub New(s As Double)
            sx = s : sy = s : sz = s
        End Sub
        Public Sub New(x As Double, y As Double, z As Double)
            sx = x : sy = y : sz = z
        End Sub
        Public ReadOnly Property X As Double
            Get
                Return sx
            End Get
        End Property
        Public ReadOnly Property Y As Double
            Get
                Return sy
            End Get
        End Property
        Public ReadOnly Property Z As Double
            Get
                Return sz
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return String.Format(CultureInfo.InvariantCulture, "({0},{1},{2})", sx, sy, sz)
        End Function
    End Structure

    Public MustInherit Class Curve2d
        Public MustOverride ReadOnly Property StartPoint As Point2d
        Public MustOverride ReadOnly Property EndPoint As Point2d
    End Class

    Public Class LineSegment2d
        Inherits Curve2d
        Private p1 As Point2d, p2 As Point2d
        Public Sub New(startPoint As Point2d, endPoint As Point2d)
            p1 = startPoint : p2 = endPoint
        End Sub
        Public Overrides ReadOnly Property StartPoint As Point2d
            Get
                Return p1
            End Get
        End Property
        Public Overrides ReadOnly Property EndPoint As Point2d
            Get
                Return p2
            End Get
        End Property
    End Class

    ' An arc kept as centre, radius, a reference angle at the start point, and a sweep
    ' (StartAngle 0 .. EndAngle, counter-clockwise unless IsClockWise).
    Public Class CircularArc2d
        Inherits Curve2d
        Private c As Point2d, r As Double, refAng As Double, sweep As Double, cw As Boolean

        ' bulgeFlag False: bulge is tan(sweep/4), as in a polyline; True: bulge is the arc's
        ' height over the chord.
        Public Sub New(startPoint As Point2d, endPoint As Point2d, bulge As Double, bulgeFlag As Boolean)
            Dim chord = startPoint.GetDistanceTo(endPoint)
            If bulgeFlag AndAlso chord > 0 Then bulge = 2 * bulge / chord
            Dim theta = 4 * Math.Atan(bulge)
            cw = theta < 0
            sweep = Math.Abs(theta)
            If chord = 0 OrElse sweep = 0 Then
                c = startPoint : r = 0 : Return
            End If
            r = chord / (2 * Math.Sin(sweep / 2))
            Dim mx = (startPoint.X + endPoint.X) / 2, my = (startPoint.Y + endPoint.Y) / 2
            Dim d = Math.Sqrt(Math.Max(0, r * r - chord * chord / 4))
            If sweep > Math.PI Then d = -d
            ' Centre lies to the left of the chord for a counter-clockwise arc.
            Dim ux = -(endPoint.Y - startPoint.Y) / chord, uy = (endPoint.X - startPoint.X) / chord
            If cw Then ux = -ux : uy = -uy
            c = New Point2d(mx + ux * d, my + uy * d)
            refAng = Math.Atan2(startPoint.Y - c.Y, startPoint.X - c.X)
        End Sub
        Public ReadOnly Property Radius As Double
            Get
                Return r
            End Get
        End Property
        ''' <summary>
        ''' EndAngle is the sweep measured from the start point. This arc has no Center, StartAngle
        ''' or IsClockWise property, all of which AutoCAD's CircularArc2d offers.
        ''' </summary>
        Public ReadOnly Property EndAngle As Double
            Get
                Return sweep
            End Get
        End Property
        ' The point reached after turning t radians from the start along the arc.
        Friend Function PointAt(t As Double) As Point2d
            Dim a = refAng + If(cw, -t, t)
            Return New Point2d(c.X + r * Math.Cos(a), c.Y + r * Math.Sin(a))
        End Function
        ' How far (in radians, 0..2pi) the direction to p lies from the start along the arc.
        Friend Function TurnTo(p As Point2d) As Double
            Dim a = Math.Atan2(p.Y - c.Y, p.X - c.X) - refAng
            If cw Then a = -a
            a = a Mod (2 * Math.PI)
            Return If(a < 0, a + 2 * Math.PI, a)
        End Function
        Friend ReadOnly Property Length As Double
            Get
                Return r * sweep
            End Get
        End Property
        ' End points plus the arc's points at 0, 90, 180 and 270 degrees, for extents.
        Friend Function ExtremePoints() As List(Of Point2d)
            Dim pts As New List(Of Point2d) From {StartPoint, EndPoint}
            For k = 0 To 3
                Dim p = New Point2d(c.X + r * Math.Cos(k * Math.PI / 2), c.Y + r * Math.Sin(k * Math.PI / 2))
                If TurnTo(p) <= sweep Then pts.Add(p)
            Next
            Return pts
        End Function
        Friend Function ClosestPoint(p As Point2d) As Point2d
            If r = 0 Then Return c
            Dim d = p.GetDistanceTo(c)
            If d > 0 Then
                Dim q = New Point2d(c.X + (p.X - c.X) * r / d, c.Y + (p.Y - c.Y) * r / d)
                If TurnTo(q) <= sweep Then Return q
            End If
            Return If(p.GetDistanceTo(StartPoint) <= p.GetDistanceTo(EndPoint), StartPoint, EndPoint)
        End Function
        Public Overrides ReadOnly Property StartPoint As Point2d
            Get
                Return PointAt(0)
            End Get
        End Property
        Public Overrides ReadOnly Property EndPoint As Point2d
            Get
                Return PointAt(sweep)
            End Get
        End Property
        Public Function GetSamplePoints(numSample As Integer) As Point2d()
            If numSample < 2 Then Return {StartPoint}
            Dim pts(numSample - 1) As Point2d
            For i = 0 To numSample - 1
                pts(i) = PointAt(sweep * i / (numSample - 1))
            Next
            Return pts
        End Function
    End Class

    Public Class Curve2dCollection
        Inherits List(Of Curve2d)
    End Class

End Namespace

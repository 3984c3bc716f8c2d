' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.DatabaseServices): the drawing database,
' object ids and handles, transactions with roll-back, typed values and result buffers.
Imports System.Globalization
Imports System.IO
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports AcadStandIn

Namespace Autodesk.AutoCAD.DatabaseServices

    Public Enum OpenMode
        ForRead = 0
        ForWrite = 1
        ForNotify = 2
    End Enum

    Public Enum DxfCode
        [Operator] = -4
        Start = 0
        Text = 1
        BlockName = 2
        DimStyleName = 3
        LinetypeName = 6
        TextStyleName = 7
        LayerName = 8
        Color = 62
        ViewportVisibility = 67
        [Int16] = 70
        ExtendedDataAsciiString = 1000
        ExtendedDataRegAppName = 1001
        ExtendedDataReal = 1040
        ExtendedDataInteger16 = 1070
        ExtendedDataInteger32 = 1071
    End Enum

    Public Enum DwgVersion
        Current = 33
    End Enum

    Public Enum LineWeight
        ByLineWeightDefault = -3
        ByBlock = -2
        ByLayer = -1
        LineWeight000 = 0
        LineWeight005 = 5
        LineWeight009 = 9
        LineWeight013 = 13
        LineWeight015 = 15
        LineWeight018 = 18
        LineWeight020 = 20
        LineWeight025 = 25
        LineWeight030 = 30
        LineWeight035 = 35
        LineWeight040 = 40
        LineWeight050 = 50
        LineWeight053 = 53
        LineWeight060 = 60
        LineWeight070 = 70
        LineWeight080 = 80
        LineWeight090 = 90
        LineWeight100 = 100
        LineWeight106 = 106
        LineWeight120 = 120
        LineWeight140 = 140
        LineWeight158 = 158
        LineWeight200 = 200
        LineWeight211 = 211
    End Enum

    Public Enum AnnotativeStates
        NotApplicable = 0
        [False] = 1
        [True] = 2
    End Enum

    ' One slot per handle: ObjectIds point at it, so an id stays valid while its object lives.
    Friend Class IdEntry
        Friend Db As Database
        Friend Handle As Long
        Friend Obj As DBObject
        Friend Removed As Boolean
    End Class

    Public Structure Handle
        Private v As Long
        Public Sub New(value As Long)
            v = value
        End Sub
        Public ReadOnly Property Value As Long
            Get
                Return v
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return v.ToString("X")
        End Function
    End Structure

    Public Structure ObjectId
        Friend ReadOnly E As IdEntry
        Friend Sub New(entry As IdEntry)
            E = entry
        End Sub
        Public Shared ReadOnly Property Null As ObjectId
            Get
                Return New ObjectId
            End Get
        End Property
        Public ReadOnly Property IsNull As Boolean
            Get
                Return E Is Nothing
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return E IsNot Nothing AndAlso E.Obj IsNot Nothing AndAlso Not E.Removed
            End Get
        End Property
        Public ReadOnly Property IsErased As Boolean
            Get
                Return E IsNot Nothing AndAlso (E.Removed OrElse (E.Obj IsNot Nothing AndAlso E.Obj.Erased))
            End Get
        End Property
        Public ReadOnly Property Handle As Handle
            Get
                Return New Handle(If(E Is Nothing, 0, E.Handle))
            End Get
        End Property
        Public ReadOnly Property Database As Database
            Get
                Return E?.Db
            End Get
        End Property
        Public ReadOnly Property ObjectClass As RXClass
            Get
                If E Is Nothing OrElse E.Obj Is Nothing Then Return Nothing
                Return E.Obj.GetRXClass()
            End Get
        End Property
        Friend ReadOnly Property Obj As DBObject
            Get
                If E Is Nothing OrElse E.Removed Then Return Nothing
                Return E.Obj
            End Get
        End Property
        ' A live (not erased) object, or Nothing.
        Friend ReadOnly Property Live As DBObject
            Get
                Dim o = Obj
                Return If(o Is Nothing OrElse o.Erased, Nothing, o)
            End Get
        End Property
        Public Shared Operator =(a As ObjectId, b As ObjectId) As Boolean
            Return a.E Is b.E
        End Operator
        Public Shared Operator <>(a As ObjectId, b As ObjectId) As Boolean
            Return a.E IsNot b.E
        End Operator
        Public Overrides Function Equals(obj As Object) As Boolean
            Return TypeOf obj Is ObjectId AndAlso DirectCast(obj, ObjectId).E Is E
        End Function
        Public Overrides Function GetHashCode() As Integer
            Return If(E Is Nothing, 0, E.Handle.GetHashCode())
        End Function
        Public Overrides Function ToString() As String
            Return "(" & If(E Is Nothing, "0", E.Handle.ToString("X")) & ")"
        End Function
    End Structure

    Public Class ObjectIdCollection
        Inherits System.Collections.ObjectModel.Collection(Of ObjectId)
        Public Sub New()
        End Sub
        Public Sub New(ids As ObjectId())
            For Each id In ids
                Add(id)
            Next
        End Sub
    End Class

    Public Structure TypedValue
        Private code As Short, val As Object
        Public Sub New(typeCode As Integer, value As Object)
            code = CShort(typeCode) : val = value
        End Sub
        Public Sub New(typeCode As Integer)
            code = CShort(typeCode)
        End Sub
        Public ReadOnly Property TypeCode As Short
            Get
                Return code
            End Get
        End Property
        Public ReadOnly Property Value As Object
            Get
                Return val
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return "(" & code & "," & Convert.ToString(val, CultureInfo.InvariantCulture) & ")"
        End Function
    End Structure

    Public Class ResultBuffer
        Inherits DisposableWrapper
        Implements IEnumerable
        Friend ReadOnly Items As New List(Of TypedValue)
        Public Sub New()
        End Sub
        Public Sub New(ParamArray values As TypedValue())
            Items.AddRange(values)
        End Sub
        Public Sub Add(value As TypedValue)
            Items.Add(value)
        End Sub
        Public Function AsArray() As TypedValue()
            Return Items.ToArray()
        End Function
        Public Function GetEnumerator() As ResultBufferEnumerator
            Return New ResultBufferEnumerator(Items)
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
        Public Overrides Function ToString() As String
            Return "(" & String.Join("", Items.Select(Function(t) t.ToString())) & ")"
        End Function
    End Class

    Public Class ResultBufferEnumerator
        Implements IEnumerator
        Private ReadOnly list As List(Of TypedValue)
        Private pos As Integer = -1
        Friend Sub New(items As List(Of TypedValue))
            list = items
        End Sub
        Public ReadOnly Property Current As TypedValue
            Get
                Return list(pos)
            End Get
        End Property
        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            pos += 1
            Return pos < list.Count
        End Function
        Public Sub Reset() Implements IEnumerator.Reset
            pos = -1
        End Sub
    End Class

    Public Structure Extents3d
        Private minP As Point3d, maxP As Point3d
        Public Sub New(min As Point3d, max As Point3d)
            minP = min : maxP = max
        End Sub
        Public ReadOnly Property MinPoint As Point3d
            Get
                Return minP
            End Get
        End Property
        Public ReadOnly Property MaxPoint As Point3d
            Get
                Return maxP
            End Get
        End Property
        Public Sub AddPoint(p As Point3d)
            minP = New Point3d(Math.Min(minP.X, p.X), Math.Min(minP.Y, p.Y), Math.Min(minP.Z, p.Z))
            maxP = New Point3d(Math.Max(maxP.X, p.X), Math.Max(maxP.Y, p.Y), Math.Max(maxP.Z, p.Z))
        End Sub
        Public Sub AddExtents(e As Extents3d)
            AddPoint(e.MinPoint) : AddPoint(e.MaxPoint)
        End Sub
        ' Transforms the box's eight corners and keeps their extents.
        Public Sub TransformBy(m As Matrix3d)
            Dim pts As New List(Of Point3d)
            For Each x In {minP.X, maxP.X}
                For Each y In {minP.Y, maxP.Y}
                    For Each z In {minP.Z, maxP.Z}
                        pts.Add(New Point3d(x, y, z).TransformBy(m))
                    Next
                Next
            Next
            Dim e = Extents3d.Of(pts)
            minP = e.minP : maxP = e.maxP
        End Sub
        Friend Shared Function [Of](pts As IEnumerable(Of Point3d)) As Extents3d
            Dim first = True, e As Extents3d
            For Each p In pts
                If first Then e = New Extents3d(p, p) : first = False Else e.AddPoint(p)
            Next
            Return e
        End Function
        Public Overrides Function ToString() As String
            Return "(" & minP.ToString() & "," & maxP.ToString() & ")"
        End Function
    End Structure

    Public NotInheritable Class HostApplicationServices
        Private Sub New()
        End Sub
        Public Shared Property WorkingDatabase As Database
    End Class

    Public Class SecurityParameters
    End Class

    ' The drawing's header variables, kept together so that saving and opening carry them.
    Friend Class HeaderVars
        Friend BlockTable, LayerTable, LinetypeTable, TextStyleTable, DimStyleTable, RegAppTable As ObjectId
        Friend NamedObjects As ObjectId
        Friend Clayer, Celtype, Textstyle, Dimstyle, Tablestyle As ObjectId
        Friend Cecolor As Colors.Color = Colors.Color.FromColorIndex(Colors.ColorMethod.ByLayer, 256)
        Friend Celweight As LineWeight = LineWeight.ByLayer
        Friend Cetransparency As Colors.Transparency = New Colors.Transparency(Colors.TransparencyMethod.ByLayer)
        Friend Celtscale As Double = 1, Ltscale As Double = 1
        Friend DimAssoc As Integer = 2
        Friend TileMode As Boolean = True
        Friend CurrentLayout As String = "Model"
        Friend NextHandle As Long = 1
    End Class

    Public Class Database
        Inherits DisposableWrapper
        Friend ReadOnly Entries As New Dictionary(Of Long, IdEntry)
        Friend H As New HeaderVars
        Private ReadOnly tm As TransactionManager
        Public Property Filename As String = ""

        ''' <summary>
        ''' noDocument is ignored, so the database is built the same way either way. In AutoCAD it
        ''' keeps the new database from being tied to a document.
        ''' </summary>
        Public Sub New(buildDefaultDrawing As Boolean, noDocument As Boolean)
            tm = New TransactionManager(Me)
            If buildDefaultDrawing Then BuildDefault()
        End Sub

        ' Model space, one paper layout "Layout1", layer 0, the standard linetypes and styles.
        Private Sub BuildDefault()
            Dim bt As New BlockTable, lt As New LayerTable, ltt As New LinetypeTable, ts As New TextStyleTable
            Dim ds As New DimStyleTable, ra As New RegAppTable, nod As New DBDictionary
            H.BlockTable = AddObject(bt, ObjectId.Null) : H.LayerTable = AddObject(lt, ObjectId.Null)
            H.LinetypeTable = AddObject(ltt, ObjectId.Null) : H.TextStyleTable = AddObject(ts, ObjectId.Null)
            H.DimStyleTable = AddObject(ds, ObjectId.Null) : H.RegAppTable = AddObject(ra, ObjectId.Null)
            H.NamedObjects = AddObject(nod, ObjectId.Null)
            For Each n In {"ByBlock", "ByLayer", "Continuous"}
                ltt.Add(New LinetypeTableRecord With {.Name = n, .Comments = If(n = "Continuous", "Solid line", "")})
            Next
            H.Celtype = ltt("ByLayer")
            H.Clayer = lt.Add(New LayerTableRecord With {.Name = "0", .LinetypeObjectId = ltt("Continuous")})
            H.Textstyle = ts.Add(New TextStyleTableRecord With {.Name = "Standard", .FileName = "txt"})
            H.Dimstyle = ds.Add(New DimStyleTableRecord With {.Name = "Standard"})
            ra.Add(New RegAppTableRecord With {.Name = "ACAD"})
            Dim layouts As New DBDictionary, styles As New DBDictionary
            nod.SetAt("ACAD_LAYOUT", layouts)
            nod.SetAt("ACAD_TABLESTYLE", styles)
            H.Tablestyle = styles.SetAt("Standard", New TableStyle With {.Name = "Standard"})
            Dim ms As New BlockTableRecord With {.Name = BlockTableRecord.ModelSpace}
            bt.Add(ms)
            Dim ps As New BlockTableRecord With {.Name = BlockTableRecord.PaperSpace}
            bt.Add(ps)
            Dim lm As New Layout With {.LayoutName = "Model", .TabOrder = 0, .BtrId = ms.ObjectId}
            ms.LayoutIdF = layouts.SetAt("Model", lm)
            Dim l1 As New Layout With {.LayoutName = "Layout1", .TabOrder = 1, .BtrId = ps.ObjectId}
            ps.LayoutIdF = layouts.SetAt("Layout1", l1)
        End Sub

        ' Gives an object its handle and owner; within a transaction it is rolled back with it.
        Friend Function AddObject(obj As DBObject, owner As ObjectId) As ObjectId
            If obj.IdE IsNot Nothing AndAlso Not obj.IdE.Removed Then Return obj.ObjectId
            Dim e As New IdEntry With {.Db = Me, .Handle = H.NextHandle, .Obj = obj}
            H.NextHandle += 1
            Entries(e.Handle) = e
            obj.IdE = e
            obj.Owner = owner
            tm.TopTransaction?.Created.Add(obj)
            Return New ObjectId(e)
        End Function

        Friend Function IdFromHandle(h As Long) As ObjectId
            If h = 0 Then Return ObjectId.Null
            Dim e As IdEntry = Nothing
            If Not Entries.TryGetValue(h, e) Then
                e = New IdEntry With {.Db = Me, .Handle = h}
                Entries(h) = e
            End If
            Return New ObjectId(e)
        End Function

        Friend Function Obj(Of T As DBObject)(id As ObjectId) As T
            Return DirectCast(id.Obj, T)
        End Function

        Public ReadOnly Property TransactionManager As TransactionManager
            Get
                Return tm
            End Get
        End Property
        Public ReadOnly Property BlockTableId As ObjectId
            Get
                Return H.BlockTable
            End Get
        End Property
        Public ReadOnly Property LayerTableId As ObjectId
            Get
                Return H.LayerTable
            End Get
        End Property
        Public ReadOnly Property LinetypeTableId As ObjectId
            Get
                Return H.LinetypeTable
            End Get
        End Property
        Public ReadOnly Property TextStyleTableId As ObjectId
            Get
                Return H.TextStyleTable
            End Get
        End Property
        Public ReadOnly Property DimStyleTableId As ObjectId
            Get
                Return H.DimStyleTable
            End Get
        End Property
        Public ReadOnly Property RegAppTableId As ObjectId
            Get
                Return H.RegAppTable
            End Get
        End Property
        Public ReadOnly Property NamedObjectsDictionaryId As ObjectId
            Get
                Return H.NamedObjects
            End Get
        End Property
        Friend Function NodEntry(key As String) As ObjectId
            Dim nod = Obj(Of DBDictionary)(H.NamedObjects)
            If Not nod.Contains(key) Then nod.SetAt(key, New DBDictionary)
            Return nod.GetAt(key)
        End Function
        Public ReadOnly Property TableStyleDictionaryId As ObjectId
            Get
                Return NodEntry("ACAD_TABLESTYLE")
            End Get
        End Property
        Public ReadOnly Property LayoutDictionaryId As ObjectId
            Get
                Return NodEntry("ACAD_LAYOUT")
            End Get
        End Property
        Public Property Clayer As ObjectId
            Get
                Return H.Clayer
            End Get
            Set(value As ObjectId)
                H.Clayer = value
            End Set
        End Property
        Public Property Celtype As ObjectId
            Get
                Return H.Celtype
            End Get
            Set(value As ObjectId)
                H.Celtype = value
            End Set
        End Property
        Public Property Cecolor As Colors.Color
            Get
                Return H.Cecolor
            End Get
            Set(value As Colors.Color)
                H.Cecolor = value
            End Set
        End Property
        Public Property Celweight As LineWeight
            Get
                Return H.Celweight
            End Get
            Set(value As LineWeight)
                H.Celweight = value
            End Set
        End Property
        Public Property Celtscale As Double
            Get
                Return H.Celtscale
            End Get
            Set(value As Double)
                H.Celtscale = value
            End Set
        End Property
        Public Property Cetransparency As Colors.Transparency
            Get
                Return H.Cetransparency
            End Get
            Set(value As Colors.Transparency)
                H.Cetransparency = value
            End Set
        End Property
        Public Property Ltscale As Double
            Get
                Return H.Ltscale
            End Get
            Set(value As Double)
                H.Ltscale = value
            End Set
        End Property
        Public Property Tablestyle As ObjectId
            Get
                Return H.Tablestyle
            End Get
            Set(value As ObjectId)
                H.Tablestyle = value
            End Set
        End Property
        Public Property Textstyle As ObjectId
            Get
                Return H.Textstyle
            End Get
            Set(value As ObjectId)
                H.Textstyle = value
            End Set
        End Property
        Public Property DimAssoc As Integer
            Get
                Return H.DimAssoc
            End Get
            Set(value As Integer)
                H.DimAssoc = value
            End Set
        End Property
        Public Property TileMode As Boolean
            Get
                Return H.TileMode
            End Get
            Set(value As Boolean)
                H.TileMode = value
            End Set
        End Property
        Public ReadOnly Property SecurityParameters As SecurityParameters
            Get
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property ModelSpaceId As ObjectId
            Get
                Return Obj(Of BlockTable)(H.BlockTable)(BlockTableRecord.ModelSpace)
            End Get
        End Property
        ' The block of the current paper layout.
        Friend ReadOnly Property PaperSpaceId As ObjectId
            Get
                Dim name = If(H.TileMode, LastPaperLayout(), H.CurrentLayout)
                Dim lid = LayoutManager.LayoutIdIn(Me, name)
                If lid.IsNull Then Return Obj(Of BlockTable)(H.BlockTable)(BlockTableRecord.PaperSpace)
                Return Obj(Of Layout)(lid).BtrId
            End Get
        End Property
        Private Function LastPaperLayout() As String
            Dim ls = LayoutManager.Layouts(Me).Where(Function(l) l.LayoutName <> "Model").OrderBy(Function(l) l.TabOrder)
            Return If(ls.Any(), ls.First().LayoutName, "")
        End Function
        Public ReadOnly Property CurrentSpaceId As ObjectId
            Get
                Return If(H.TileMode, ModelSpaceId, PaperSpaceId)
            End Get
        End Property

        Private Function SpaceExtents(spaceId As ObjectId, min As Boolean) As Point3d
            Dim btr = Obj(Of BlockTableRecord)(spaceId), any = False, e As Extents3d
            For Each id In btr.Ents
                Dim ent = TryCast(id.Live, Entity)
                Dim x = ent?.Extents()
                If x.HasValue Then
                    If any Then e.AddExtents(x.Value) Else e = x.Value : any = True
                End If
            Next
            If Not any Then Return If(min, New Point3d(1.0E+20, 1.0E+20, 1.0E+20), New Point3d(-1.0E+20, -1.0E+20, -1.0E+20))
            Return If(min, e.MinPoint, e.MaxPoint)
        End Function
        ''' <summary>
        ''' Extents are worked out afresh from the live entities on each read. AutoCAD keeps EXTMIN
        ''' and EXTMAX as stored header values that only change when the extents are updated, so
        ''' there they can lag behind edits.
        ''' </summary>
        Public ReadOnly Property Extmin As Point3d
            Get
                Return SpaceExtents(ModelSpaceId, True)
            End Get
        End Property
        Public ReadOnly Property Extmax As Point3d
            Get
                Return SpaceExtents(ModelSpaceId, False)
            End Get
        End Property
        Public ReadOnly Property Pextmin As Point3d
            Get
                Return SpaceExtents(PaperSpaceId, True)
            End Get
        End Property
        Public ReadOnly Property Pextmax As Point3d
            Get
                Return SpaceExtents(PaperSpaceId, False)
            End Get
        End Property

        ' Reads "*NAME,description" headers of a .lin file (found as given, in the current folder or
        ' on the support paths) and adds the named linetype ("*" loads every one not yet present).
        Public Sub LoadLineTypeFile(lineTypeName As String, fileName As String)
            Dim path = Session.FindFile(fileName)
            If path Is Nothing Then Throw New Exception(ErrorStatus.FileNotFound, fileName)
            Dim ltt = Obj(Of LinetypeTable)(H.LinetypeTable), found = False
            Dim lines = File.ReadAllLines(path, System.Text.Encoding.Default)
            For i = 0 To lines.Length - 1
                Dim l = lines(i).Trim()
                If Not l.StartsWith("*") Then Continue For
                Dim comma = l.IndexOf(","c)
                Dim name = If(comma < 0, l.Substring(1), l.Substring(1, comma - 1)).Trim()
                If lineTypeName <> "*" AndAlso Not String.Equals(name, lineTypeName, StringComparison.OrdinalIgnoreCase) Then Continue For
                found = True
                If ltt.Has(name) Then
                    If lineTypeName = "*" Then Continue For
                    Throw New Exception(ErrorStatus.DuplicateRecordName, name)
                End If
                Dim pattern = If(i + 1 < lines.Length, lines(i + 1).Trim(), "")
                Dim rec As New LinetypeTableRecord With {.Name = name, .Comments = If(comma < 0, "", l.Substring(comma + 1)), .Pattern = pattern}
                ltt.Add(rec)
            Next
            If Not found Then Throw New Exception(ErrorStatus.UndefinedLineType, lineTypeName)
        End Sub

        ''' <summary>
        ''' bBakAndRename and security are ignored here, and the overload below ignores version as
        ''' well. The file is therefore written in one format whatever is asked, whereas AutoCAD
        ''' writes the DWG version that was requested.
        ''' </summary>
        Public Sub SaveAs(fileName As String, bBakAndRename As Boolean, version As DwgVersion, security As SecurityParameters)
            SaveAs(fileName, version)
        End Sub
        Public Sub SaveAs(fileName As String, version As DwgVersion)
            DrawingFile.Write(Me, fileName)
            Me.Filename = fileName
        End Sub
    End Class

    Public Class TransactionManager
        Private ReadOnly db As Database
        Friend ReadOnly Stack As New List(Of Transaction)
        Friend Sub New(d As Database)
            db = d
        End Sub
        Public Function StartTransaction() As Transaction
            Dim t As New Transaction(db, Me)
            Stack.Add(t)
            Return t
        End Function
        Public ReadOnly Property TopTransaction As Transaction
            Get
                Return If(Stack.Count = 0, Nothing, Stack(Stack.Count - 1))
            End Get
        End Property
    End Class

    ' Each object opened in a transaction has its state copied once; disposing without Commit puts
    ' those states back and drops the objects created inside it.
    Public Class Transaction
        Inherits DisposableWrapper
        Private ReadOnly db As Database, tm As TransactionManager
        Friend ReadOnly Saved As New Dictionary(Of DBObject, Object)
        Friend ReadOnly Created As New HashSet(Of DBObject)
        Private done As Boolean

        Friend Sub New(d As Database, m As TransactionManager)
            db = d : tm = m
        End Sub
        Public ReadOnly Property TransactionManager As TransactionManager
            Get
                Return tm
            End Get
        End Property

        Public Function GetObject(id As ObjectId, mode As OpenMode) As DBObject
            Return GetObject(id, mode, False)
        End Function
        Public Function GetObject(id As ObjectId, mode As OpenMode, openErased As Boolean) As DBObject
            If id.IsNull Then Throw New Exception(ErrorStatus.NullObjectId)
            Dim o = id.Obj
            If o Is Nothing Then Throw New Exception(ErrorStatus.WasErased, id.ToString())
            If o.Erased AndAlso Not openErased Then Throw New Exception(ErrorStatus.WasErased, id.ToString())
            Remember(o)
            o.WriteEnabled = (mode = OpenMode.ForWrite)
            Return o
        End Function
        Friend Sub Remember(o As DBObject)
            If Not Saved.ContainsKey(o) AndAlso Not Created.Contains(o) Then Saved(o) = ObjectState.Capture(o)
        End Sub
        ''' <summary>
        ''' add is ignored, so the object is always taken into the transaction and dropped again if
        ''' it aborts. In AutoCAD, passing false removes the object from the transaction instead.
        ''' </summary>
        Public Sub AddNewlyCreatedDBObject(obj As DBObject, add As Boolean)
            If obj.IdE Is Nothing Then Throw New Exception(ErrorStatus.NotApplicable, "object is not in the database")
            Created.Add(obj)
        End Sub
        Public Sub Commit()
            If done Then Return
            done = True
            tm.Stack.Remove(Me)
            Dim parent = tm.TopTransaction
            If parent IsNot Nothing Then
                For Each kv In Saved
                    If Not parent.Saved.ContainsKey(kv.Key) AndAlso Not parent.Created.Contains(kv.Key) Then parent.Saved(kv.Key) = kv.Value
                Next
                parent.Created.UnionWith(Created)
            End If
        End Sub
        Public Sub Abort()
            If done Then Return
            done = True
            tm.Stack.Remove(Me)
            For Each kv In Saved
                ObjectState.Restore(kv.Key, kv.Value)
            Next
            For Each o In Created
                If o.IdE IsNot Nothing Then
                    o.IdE.Removed = True
                    db.Entries.Remove(o.IdE.Handle)
                End If
            Next
        End Sub
        Protected Overrides Sub Disposing()
            If Not done Then Abort()
        End Sub
    End Class

End Namespace

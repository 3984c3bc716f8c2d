' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.DatabaseServices): aligned dimensions, raster
' images and their definitions, a block's draw order table, the current dimension style, and
' copying objects into another drawing (WblockCloneObjects with its id map).
Imports System.IO
Imports System.Runtime.Serialization
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports AcadStandIn

Namespace Autodesk.AutoCAD.DatabaseServices

    '--- dimensions ---

    ' A dimension takes the working drawing's current dimension style when it is made; its sizes
    ' are those of its style.
    Public MustInherit Class Dimension
        Inherits Entity
        Friend StyleId As ObjectId
        Protected Sub New()
            If HostApplicationServices.WorkingDatabase IsNot Nothing Then StyleId = HostApplicationServices.WorkingDatabase.H.Dimstyle
        End Sub
        Public Property DimensionStyle As ObjectId
            Get
                Return StyleId
            End Get
            Set(value As ObjectId)
                StyleId = value
            End Set
        End Property
        Public ReadOnly Property DimensionStyleName As String
            Get
                Return If(TryCast(StyleId.Obj, DimStyleTableRecord)?.Name, "")
            End Get
        End Property
        ''' <summary>
        ''' Dimtxt is read-only here and always comes from the dimension style, falling back to 0.18
        ''' when the style id resolves to no DimStyleTableRecord. AutoCAD's Dimension.Dimtxt can
        ''' also be set on a single dimension as an override.
        ''' </summary>
        Public ReadOnly Property Dimtxt As Double
            Get
                Return If(TryCast(StyleId.Obj, DimStyleTableRecord)?.Dimtxt, 0.18)
            End Get
        End Property
        Public MustOverride ReadOnly Property Measurement As Double
        Public MustOverride ReadOnly Property TextPosition As Point3d
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "DIMENSION"
            End Get
        End Property
        Friend Overrides Function DxfValue(code As Integer) As Object
            If code = 3 Then Return DimensionStyleName
            Return MyBase.DxfValue(code)
        End Function
    End Class

    ' Measures the distance between its two extension line points; the dimension line runs
    ' parallel to them through DimLinePoint, its text in the middle.
    Public Class AlignedDimension
        Inherits Dimension
        Public Property XLine1Point As Point3d
        Public Property XLine2Point As Point3d
        Public Property DimLinePoint As Point3d
        Public Sub New()
        End Sub
        Public Overrides ReadOnly Property Measurement As Double
            Get
                Return XLine1Point.DistanceTo(XLine2Point)
            End Get
        End Property
        Private Function DimLine() As Point3d()
            Dim d = XLine1Point.GetVectorTo(XLine2Point), w = XLine1Point.GetVectorTo(DimLinePoint)
            If d.Length = 0 Then Return {XLine1Point, XLine2Point}
            Dim u = d.DivideBy(d.Length)
            Dim off = w - u * (w.X * u.X + w.Y * u.Y + w.Z * u.Z)
            Return {XLine1Point + off, XLine2Point + off}
        End Function
        ''' <summary>
        ''' TextPosition is read-only here and is always the exact midpoint of the computed
        ''' dimension line. AutoCAD's Dimension.TextPosition can be set, and its default placement
        ''' follows the dimension style's text settings.
        ''' </summary>
        Public Overrides ReadOnly Property TextPosition As Point3d
            Get
                Dim l = DimLine()
                Return New Point3d((l(0).X + l(1).X) / 2, (l(0).Y + l(1).Y) / 2, (l(0).Z + l(1).Z) / 2)
            End Get
        End Property
        Friend Overrides Function Extents() As Extents3d?
            Return Extents3d.Of({XLine1Point, XLine2Point}.Concat(DimLine()))
        End Function
    End Class

    '--- raster images ---

    ' An image file attached to the drawing, kept in the named objects dictionary's ACAD_IMAGE_DICT.
    Public Class RasterImageDef
        Inherits DBObject
        Private Const DictName As String = "ACAD_IMAGE_DICT"
        Public Property SourceFileName As String = ""
        Friend Loaded As Boolean
        Friend Width As Integer, Height As Integer
        Public ReadOnly Property IsLoaded As Boolean
            Get
                Return Loaded
            End Get
        End Property
        ' Reads the file; its size in pixels is known when System.Drawing can decode it.
        Public Sub Load()
            If Not File.Exists(SourceFileName) Then Throw New Exception(ErrorStatus.FileNotFound, SourceFileName)
            Try
                Using f = File.OpenRead(SourceFileName), img = System.Drawing.Image.FromStream(f)
                    Width = img.Width : Height = img.Height
                End Using
            Catch ex As System.Exception
                Width = 0 : Height = 0
            End Try
            Loaded = True
        End Sub
        Public Shared Function GetImageDictionary(database As Database) As ObjectId
            Dim nod = database.Obj(Of DBDictionary)(database.NamedObjectsDictionaryId)
            Return If(nod.Contains(DictName), nod.GetAt(DictName), ObjectId.Null)
        End Function
        Public Shared Function CreateImageDictionary(database As Database) As ObjectId
            Dim nod = database.Obj(Of DBDictionary)(database.NamedObjectsDictionaryId)
            If nod.Contains(DictName) Then Return nod.GetAt(DictName)
            database.TransactionManager.TopTransaction?.Remember(nod)
            Return nod.SetAt(DictName, New DBDictionary)
        End Function
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "IMAGEDEF"
            End Get
        End Property
    End Class

    ' An image placed in a block: Orientation's origin is its lower left corner, its axes the
    ' image's bottom and left edges at full length.
    Public Class RasterImage
        Inherits Entity
        Public Property ImageDefId As ObjectId
        Public Property Orientation As CoordinateSystem3d = New CoordinateSystem3d(Point3d.Origin, New Vector3d(1, 0, 0), New Vector3d(0, 1, 0))
        Public Property ImageTransparency As Boolean
        Public Property ShowImage As Boolean = True
        Public Sub New()
        End Sub
        Public Sub AssociateRasterDef(imageDef As RasterImageDef)
            If imageDef.IdE Is Nothing Then Throw New Exception(ErrorStatus.NotApplicable, "the image definition is not in the database")
            ImageDefId = imageDef.ObjectId
        End Sub
        Friend Overrides Function Extents() As Extents3d?
            Dim o = Orientation
            Return Extents3d.Of({o.Origin, o.Origin + o.Xaxis, o.Origin + o.Yaxis, o.Origin + o.Xaxis + o.Yaxis})
        End Function
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "IMAGE"
            End Get
        End Property
    End Class

    '--- draw order ---

    ' The order a block's entities are drawn in, bottom first: those moved here, then the rest
    ' in the order they were added.
    Public Class DrawOrderTable
        Inherits DBObject
        Friend BlockId As ObjectId
        Friend Order As New List(Of ObjectId)
        Friend Function FullOrder() As List(Of ObjectId)
            Dim ents = DirectCast(BlockId.Obj, BlockTableRecord).Ents.Where(Function(i) i.Live IsNot Nothing).ToList()
            Dim res = Order.Where(Function(i) ents.Contains(i)).ToList()
            res.AddRange(ents.Where(Function(i) Not res.Contains(i)))
            Return res
        End Function
        Public Sub MoveToBottom(objectIds As ObjectIdCollection)
            Dim full = FullOrder()
            For Each id In objectIds
                If Not full.Contains(id) Then Throw New Exception(ErrorStatus.InvalidInput, id.ToString() & " is not in the block")
            Next
            full.RemoveAll(Function(i) objectIds.Contains(i))
            full.InsertRange(0, objectIds)
            Order = full
        End Sub
        Friend Overrides ReadOnly Property ClassName As String
            Get
                Return "AcDbSortentsTable"
            End Get
        End Property
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "SORTENTSTABLE"
            End Get
        End Property
    End Class

    Partial Public Class BlockTableRecord
        Friend Const SortentsKey As String = "ACAD_SORTENTS"
        ' Kept in the block's extension dictionary, made on first use.
        Public ReadOnly Property DrawOrderTableId As ObjectId
            Get
                Dim tr = Db.TransactionManager.TopTransaction
                If ExtDict.Live Is Nothing Then tr?.Remember(Me) : CreateExtensionDictionary()
                Dim d = Db.Obj(Of DBDictionary)(ExtDict)
                If Not d.Contains(SortentsKey) Then
                    tr?.Remember(d)
                    d.SetAt(SortentsKey, New DrawOrderTable With {.BlockId = ObjectId})
                End If
                Return d.GetAt(SortentsKey)
            End Get
        End Property
    End Class

    '--- copying into another drawing ---

    Public Enum DuplicateRecordCloning
        Ignore = 1
    End Enum

    Public Structure IdPair
        Private k As ObjectId, v As ObjectId
        Friend Sub New(key As ObjectId, value As ObjectId)
            k = key : v = value
        End Sub
        Public ReadOnly Property Key As ObjectId
            Get
                Return k
            End Get
        End Property
        Public ReadOnly Property Value As ObjectId
            Get
                Return v
            End Get
        End Property
    End Structure

    ' Each source object's id and the id it has in the other drawing.
    Public Class IdMapping
        Inherits DisposableWrapper
        Private ReadOnly pairs As New Dictionary(Of ObjectId, IdPair)
        Default Public ReadOnly Property Item(key As ObjectId) As IdPair
            Get
                Dim p As IdPair = Nothing
                If Not pairs.TryGetValue(key, p) Then Throw New Exception(ErrorStatus.KeyNotFound, key.ToString())
                Return p
            End Get
        End Property
        Friend Function Contains(key As ObjectId) As Boolean
            Return pairs.ContainsKey(key)
        End Function
        Friend Sub Add(key As ObjectId, value As ObjectId)
            pairs(key) = New IdPair(key, value)
        End Sub
    End Class

    Partial Public Class Database
        Public Property Dimstyle As ObjectId
            Get
                Return H.Dimstyle
            End Get
            Set(value As ObjectId)
                H.Dimstyle = value
            End Set
        End Property

        ' Copies the entities, with what they own (attributes, extension dictionaries and their
        ' entries), into the block named by id in another drawing. The records they name (layers,
        ' linetypes, blocks, styles, applications) are taken from that drawing when it has them
        ' (Ignore), otherwise copied into it.
        Public Sub WblockCloneObjects(identifiers As ObjectIdCollection, id As ObjectId, mapping As IdMapping, cloning As DuplicateRecordCloning, deferTranslation As Boolean)
            ' The cloning and deferTranslation arguments are never read. Records whose names
            ' already exist in the target drawing are always kept, as with Ignore, and references
            ' are translated at once. AutoCAD honours other DuplicateRecordCloning values such as
            ' Replace, and when deferTranslation is true it leaves the translation for later.
            Dim owner = TryCast(id.Live, BlockTableRecord)
            If owner Is Nothing OrElse id.Database Is Me Then Throw New Exception(ErrorStatus.InvalidInput, "the owner must be a block of another drawing")
            Dim target = id.Database
            target.TransactionManager.TopTransaction?.Remember(owner)
            For Each src In identifiers
                If Not TypeOf src.Live Is Entity OrElse src.Database IsNot Me Then Throw New Exception(ErrorStatus.InvalidInput, src.ToString() & " is no entity of this drawing")
                owner.Ents.Add(Cloner.Copy(src.Live, id, target, mapping).ObjectId)
            Next
        End Sub
    End Class

    Friend Module Cloner
        Friend Function Copy(src As DBObject, owner As ObjectId, target As Database, map As IdMapping) As DBObject
            Dim srcDb = src.Database, srcId = src.ObjectId
            Dim c = DirectCast(FormatterServices.GetUninitializedObject(src.GetType()), DBObject)
            Dim newId = target.AddObject(c, owner)
            map.Add(srcId, newId)
            Dim xl As Func(Of ObjectId, ObjectId) =
                Function(r)
                    If r.IsNull OrElse r.Database IsNot srcDb Then Return r
                    If map.Contains(r) Then Return map(r).Value
                    Dim o = r.Obj
                    If o Is Nothing Then Return ObjectId.Null
                    If o.Owner = srcId Then Return Copy(o, newId, target, map).ObjectId
                    If TypeOf o Is SymbolTableRecord Then Return Record(DirectCast(o, SymbolTableRecord), target, map)
                    Return ObjectId.Null
                End Function
            For Each f In ObjectState.Fields(src.GetType())
                f.SetValue(c, ObjectState.DeepClone(f.GetValue(src), xl))
            Next
            c.Owner = owner
            ' Layers and linetypes are named, not pointed at; XData names its applications.
            Dim e = TryCast(src, Entity)
            If e IsNot Nothing Then
                Named(srcDb.LayerTableId, e.LayerName, target, map)
                Named(srcDb.LinetypeTableId, e.LtName, target, map)
            End If
            For Each tv In src.XD.Where(Function(x) x.TypeCode = DxfCode.ExtendedDataRegAppName)
                Named(srcDb.RegAppTableId, CStr(tv.Value), target, map)
            Next
            Return c
        End Function

        Private Sub Named(tableId As ObjectId, name As String, target As Database, map As IdMapping)
            Dim rid = DirectCast(tableId.Obj, SymbolTable).Find(name)
            If Not rid.IsNull AndAlso Not map.Contains(rid) Then Record(DirectCast(rid.Obj, SymbolTableRecord), target, map)
        End Sub

        ' The record of the same name in the other drawing, or a copy of it added to its table there.
        Private Function Record(rec As SymbolTableRecord, target As Database, map As IdMapping) As ObjectId
            Dim tableId As ObjectId
            Select Case True
                Case TypeOf rec Is BlockTableRecord : tableId = target.BlockTableId
                Case TypeOf rec Is LayerTableRecord : tableId = target.LayerTableId
                Case TypeOf rec Is LinetypeTableRecord : tableId = target.LinetypeTableId
                Case TypeOf rec Is TextStyleTableRecord : tableId = target.TextStyleTableId
                Case TypeOf rec Is DimStyleTableRecord : tableId = target.DimStyleTableId
                Case TypeOf rec Is RegAppTableRecord : tableId = target.RegAppTableId
                Case Else : Return ObjectId.Null
            End Select
            Dim table = target.Obj(Of SymbolTable)(tableId)
            Dim have = table.Find(rec.Name)
            If Not have.IsNull Then
                map.Add(rec.ObjectId, have)
                Return have
            End If
            target.TransactionManager.TopTransaction?.Remember(table)
            Dim c = Copy(rec, tableId, target, map)
            table.Recs.Add(c.ObjectId)
            Return c.ObjectId
        End Function
    End Module

End Namespace

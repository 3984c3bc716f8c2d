' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.DatabaseServices): database objects, symbol
' tables and records, dictionaries, Xrecords, layouts and the layout manager, table styles, views.
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports AcadStandIn

Namespace Autodesk.AutoCAD.DatabaseServices

    Public Class DBObject
        Inherits RXObject
        <AcadStandIn.NotState> Friend IdE As IdEntry
        <AcadStandIn.NotState> Friend WriteEnabled As Boolean
        Friend Owner As ObjectId
        Friend Erased As Boolean
        Friend XD As New List(Of TypedValue)
        Friend ExtDict As ObjectId

        Public ReadOnly Property ObjectId As ObjectId
            Get
                Return New ObjectId(IdE)
            End Get
        End Property
        Public ReadOnly Property Handle As Handle
            Get
                Return ObjectId.Handle
            End Get
        End Property
        Public ReadOnly Property Database As Database
            Get
                Return IdE?.Db
            End Get
        End Property
        ' The database the object lives in, or the working one for an object not yet added.
        Friend ReadOnly Property Db As Database
            Get
                Return If(IdE?.Db, HostApplicationServices.WorkingDatabase)
            End Get
        End Property
        Public ReadOnly Property IsErased As Boolean
            Get
                Return Erased
            End Get
        End Property
        Public ReadOnly Property ExtensionDictionary As ObjectId
            Get
                Return If(ExtDict.Live Is Nothing, ObjectId.Null, ExtDict)
            End Get
        End Property
        Public Property Annotative As AnnotativeStates = AnnotativeStates.NotApplicable

        Public Sub UpgradeOpen()
            Db?.TransactionManager.TopTransaction?.Remember(Me)
            WriteEnabled = True
        End Sub
        Public Sub DowngradeOpen()
            WriteEnabled = False
        End Sub
        Public Sub [Erase]()
            [Erase](True)
        End Sub
        ''' <summary>
        ''' Erasing here checks only that the object is in a database, not that it is open for
        ''' write. AutoCAD throws eNotOpenForWrite when an object opened for read is erased.
        ''' </summary>
        Public Overridable Sub [Erase](erasing As Boolean)
            If IdE Is Nothing Then Throw New Exception(ErrorStatus.NotApplicable, "object is not in the database")
            Erased = erasing
        End Sub
        ''' <summary>
        ''' No write-open check is made before the dictionary is created. AutoCAD requires the
        ''' owning object to be open for write and throws eNotOpenForWrite otherwise.
        ''' </summary>
        Public Sub CreateExtensionDictionary()
            If ExtDict.Live IsNot Nothing Then Return
            ExtDict = Db.AddObject(New DBDictionary, ObjectId)
        End Sub

        ' Setting XData replaces the groups of the applications it names; an application given
        ' with no data after its name loses its group.
        Public Property XData As ResultBuffer
            Get
                If XD.Count = 0 Then Return Nothing
                Return New ResultBuffer(XD.ToArray())
            End Get
            Set(value As ResultBuffer)
                ' The setter does not check that each application name is registered in the
                ' RegAppTable, nor that the object is open for write. AutoCAD rejects XData that
                ' names an unregistered application, and it throws eNotOpenForWrite when the
                ' object was opened only for read.
                If value Is Nothing Then Return
                Dim groups = XDataGroups(value.Items)
                Dim mine = XDataGroups(XD)
                For Each g In groups
                    Dim k = mine.FindIndex(Function(m) String.Equals(CStr(m(0).Value), CStr(g(0).Value), StringComparison.OrdinalIgnoreCase))
                    If k >= 0 Then mine.RemoveAt(k)
                    If g.Count > 1 Then mine.Add(g)
                Next
                XD = mine.SelectMany(Function(g) g).ToList()
            End Set
        End Property
        Private Shared Function XDataGroups(items As List(Of TypedValue)) As List(Of List(Of TypedValue))
            Dim res As New List(Of List(Of TypedValue))
            For Each tv In items
                If tv.TypeCode = DxfCode.ExtendedDataRegAppName Then
                    res.Add(New List(Of TypedValue) From {tv})
                ElseIf res.Count > 0 Then
                    res(res.Count - 1).Add(tv)
                Else
                    Throw New Exception(ErrorStatus.BadDxfSequence, "XData must begin with an application name (1001)")
                End If
            Next
            Return res
        End Function
        Public Function GetXDataForApplication(applicationName As String) As ResultBuffer
            Dim g = XDataGroups(XD).FirstOrDefault(Function(m) String.Equals(CStr(m(0).Value), applicationName, StringComparison.OrdinalIgnoreCase))
            Return If(g Is Nothing, Nothing, New ResultBuffer(g.ToArray()))
        End Function

        ' The value the object has for a DXF group code, as a selection filter tests it.
        Friend Overridable Function DxfValue(code As Integer) As Object
            If code = 0 Then Return DxfName
            Return Nothing
        End Function
    End Class

    '--- symbol tables ---

    Public MustInherit Class SymbolTable
        Inherits DBObject
        Implements IEnumerable
        Friend Recs As New List(Of ObjectId)

        Friend Function Find(name As String) As ObjectId
            For Each id In Recs
                Dim r = TryCast(id.Live, SymbolTableRecord)
                If r IsNot Nothing AndAlso String.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase) Then Return id
            Next
            Return ObjectId.Null
        End Function
        Public Function Has(name As String) As Boolean
            Return Not Find(name).IsNull
        End Function
        Public Function Has(id As ObjectId) As Boolean
            Return Recs.Contains(id) AndAlso id.Live IsNot Nothing
        End Function
        Default Public ReadOnly Property Item(name As String) As ObjectId
            Get
                Dim id = Find(name)
                If id.IsNull Then Throw New Exception(ErrorStatus.KeyNotFound, name)
                Return id
            End Get
        End Property
        ''' <summary>
        ''' Adding a record does not require the table to be open for write here. AutoCAD throws
        ''' eNotOpenForWrite when a record is added to a table opened for read.
        ''' </summary>
        Public Function Add(value As SymbolTableRecord) As ObjectId
            If String.IsNullOrEmpty(value.Name) Then Throw New Exception(ErrorStatus.InvalidInput, "a record needs a name")
            If Has(value.Name) Then Throw New Exception(ErrorStatus.DuplicateRecordName, value.Name)
            Dim id = Db.AddObject(value, ObjectId)
            Recs.Add(id)
            Return id
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Recs.Where(Function(i) i.Live IsNot Nothing).ToList().GetEnumerator()
        End Function
    End Class

    Public MustInherit Class SymbolTableRecord
        Inherits DBObject
        Public Property Name As String = ""
    End Class

    Public Class BlockTable
        Inherits SymbolTable
    End Class

    Public Class BlockTableRecord
        Inherits SymbolTableRecord
        Implements IEnumerable
        Public Const ModelSpace As String = "*Model_Space"
        Public Const PaperSpace As String = "*Paper_Space"
        Friend Ents As New List(Of ObjectId)
        Friend LayoutIdF As ObjectId
        Public Property Origin As Point3d
        ' An entity new to the drawing takes its current properties for those not set on it.
        Public Function AppendEntity(entity As Entity) As ObjectId
            If entity.IdE Is Nothing Then entity.Defaults(Db, entity.Given)
            Dim id = Db.AddObject(entity, ObjectId)
            Ents.Add(id)
            Return id
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Ents.Where(Function(i) i.Live IsNot Nothing).ToList().GetEnumerator()
        End Function
        Friend ReadOnly Property IsLayout As Boolean
            Get
                Return Not LayoutIdF.IsNull
            End Get
        End Property
    End Class

    Public Class LayerTable
        Inherits SymbolTable
    End Class

    Public Class LayerTableRecord
        Inherits SymbolTableRecord
        Public Property Color As Colors.Color = Colors.Color.FromColorIndex(Colors.ColorMethod.ByAci, 7)
        Public Property LinetypeObjectId As ObjectId
        Public Property LineWeight As LineWeight = LineWeight.ByLineWeightDefault
        Public Property IsOff As Boolean
        Public Property IsPlottable As Boolean = True
        Public Property Description As String = ""
    End Class

    Public Class LinetypeTable
        Inherits SymbolTable
    End Class

    Public Class LinetypeTableRecord
        Inherits SymbolTableRecord
        Public Property Comments As String = ""
        Friend Pattern As String = ""
        Friend Overrides ReadOnly Property ClassName As String
            Get
                Return "AcDbLinetypeTableRecord"
            End Get
        End Property
    End Class

    Public Class TextStyleTable
        Inherits SymbolTable
    End Class

    Public Class TextStyleTableRecord
        Inherits SymbolTableRecord
        Public Property FileName As String = ""
        Public Property TextSize As Double
        Public Property XScale As Double = 1
    End Class

    Public Class DimStyleTable
        Inherits SymbolTable
    End Class

    Public Class DimStyleTableRecord
        Inherits SymbolTableRecord
        Public Property Dimasz As Double = 0.18
        Public Property Dimblk As ObjectId
        Public Property Dimdec As Integer = 4
        Public Property Dimdli As Double = 0.38
        Public Property Dimexe As Double = 0.18
        Public Property Dimexo As Double = 0.0625
        Public Property Dimgap As Double = 0.09
        Public Property Dimscale As Double = 1
        Public Property Dimsd1 As Boolean
        Public Property Dimsd2 As Boolean
        Public Property Dimse1 As Boolean
        Public Property Dimse2 As Boolean
        Public Property Dimtfill As Integer
        Public Property Dimtfillclr As Colors.Color = Colors.Color.FromColorIndex(Colors.ColorMethod.ByBlock, 0)
        Public Property Dimtih As Boolean = True
        Public Property Dimtofl As Boolean
        Public Property Dimtoh As Boolean = True
        Public Property Dimtxsty As ObjectId
        Public Property Dimtxt As Double = 0.18
        Public Property Dimupt As Boolean
    End Class

    Public Class RegAppTable
        Inherits SymbolTable
    End Class

    Public Class RegAppTableRecord
        Inherits SymbolTableRecord
    End Class

    '--- dictionaries and Xrecords ---

    Friend Class DictItem
        Friend Key As String
        Friend Id As ObjectId
    End Class

    Public Structure DBDictionaryEntry
        Public m_key As String
        Public m_value As ObjectId
        Public Sub New(key As String, value As ObjectId)
            m_key = key : m_value = value
        End Sub
        Public ReadOnly Property Key As String
            Get
                Return m_key
            End Get
        End Property
        Public ReadOnly Property Value As ObjectId
            Get
                Return m_value
            End Get
        End Property
    End Structure

    ' Keys are matched without case, as AutoCAD does; erased entries are skipped.
    Public Class DBDictionary
        Inherits DBObject
        Implements IEnumerable
        Friend Items As New List(Of DictItem)

        Private Function Find(key As String) As DictItem
            Return Items.FirstOrDefault(Function(i) String.Equals(i.Key, key, StringComparison.OrdinalIgnoreCase) AndAlso i.Id.Live IsNot Nothing)
        End Function
        Public Function Contains(entryName As String) As Boolean
            Return Find(entryName) IsNot Nothing
        End Function
        Public Function GetAt(entryName As String) As ObjectId
            Dim it = Find(entryName)
            If it Is Nothing Then Throw New Exception(ErrorStatus.KeyNotFound, entryName)
            Return it.Id
        End Function
        ''' <summary>
        ''' The dictionary's open mode is not checked before the entry is set. AutoCAD throws
        ''' eNotOpenForWrite for a dictionary opened for read.
        ''' </summary>
        Public Function SetAt(searchKey As String, newValue As DBObject) As ObjectId
            Dim it = Find(searchKey)
            Dim id = Db.AddObject(newValue, ObjectId)
            newValue.Owner = ObjectId
            Dim ts = TryCast(newValue, TableStyle)
            If ts IsNot Nothing AndAlso ts.Name = "" Then ts.Name = searchKey
            If it IsNot Nothing Then
                If it.Id <> id Then it.Id.Obj.Erased = True
                it.Id = id
            Else
                Items.RemoveAll(Function(i) String.Equals(i.Key, searchKey, StringComparison.OrdinalIgnoreCase))
                Items.Add(New DictItem With {.Key = searchKey, .Id = id})
            End If
            Return id
        End Function
        Public Function Remove(entryName As String) As ObjectId
            Dim it = Find(entryName)
            If it Is Nothing Then Throw New Exception(ErrorStatus.KeyNotFound, entryName)
            Items.Remove(it)
            Return it.Id
        End Function
        Public Sub SetName(oldName As String, newName As String)
            Dim it = Find(oldName)
            If it Is Nothing Then Throw New Exception(ErrorStatus.KeyNotFound, oldName)
            If Find(newName) IsNot Nothing Then Throw New Exception(ErrorStatus.DuplicateKey, newName)
            it.Key = newName
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.Where(Function(i) i.Id.Live IsNot Nothing).Select(Function(i) New DBDictionaryEntry(i.Key, i.Id)).ToList().GetEnumerator()
        End Function
        Friend Overrides ReadOnly Property ClassName As String
            Get
                Return "AcDbDictionary"
            End Get
        End Property
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "DICTIONARY"
            End Get
        End Property
    End Class

    Public Class Xrecord
        Inherits DBObject
        Friend Items As New List(Of TypedValue)
        Public Property Data As ResultBuffer
            Get
                Return If(Items.Count = 0, Nothing, New ResultBuffer(Items.ToArray()))
            End Get
            Set(value As ResultBuffer)
                ' A text value given as Nothing is kept as an empty string, as the database keeps it.
                Items = If(value Is Nothing, New List(Of TypedValue), value.Items.Select(Function(t) If(t.Value Is Nothing, New TypedValue(t.TypeCode, ""), t)).ToList())
            End Set
        End Property
        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "XRECORD"
            End Get
        End Property
    End Class

    '--- layouts ---

    Public Class Layout
        Inherits DBObject
        Friend BtrId As ObjectId
        Public Property LayoutName As String = ""
        Public Property TabOrder As Integer
        Public ReadOnly Property BlockTableRecordId As ObjectId
            Get
                Return BtrId
            End Get
        End Property
    End Class

    ' Works on the working database, as AutoCAD's does.
    Public Class LayoutManager
        Private Shared ReadOnly inst As New LayoutManager
        Public Shared ReadOnly Property Current As LayoutManager
            Get
                Return inst
            End Get
        End Property
        Private Shared ReadOnly Property Db As Database
            Get
                Return HostApplicationServices.WorkingDatabase
            End Get
        End Property

        Friend Shared Function Layouts(d As Database) As IEnumerable(Of Layout)
            Dim dict = d.Obj(Of DBDictionary)(d.LayoutDictionaryId)
            Return dict.Items.Select(Function(i) TryCast(i.Id.Live, Layout)).Where(Function(l) l IsNot Nothing).ToList()
        End Function
        Friend Shared Function LayoutIdIn(d As Database, name As String) As ObjectId
            Dim l = Layouts(d).FirstOrDefault(Function(x) String.Equals(x.LayoutName, name, StringComparison.OrdinalIgnoreCase))
            Return If(l Is Nothing, ObjectId.Null, l.ObjectId)
        End Function

        Public Function GetLayoutId(name As String) As ObjectId
            Return LayoutIdIn(Db, name)
        End Function
        Public Property CurrentLayout As String
            Get
                Return If(Db.H.TileMode, "Model", Db.H.CurrentLayout)
            End Get
            Set(value As String)
                Dim id = GetLayoutId(value)
                If id.IsNull Then Throw New Exception(ErrorStatus.KeyNotFound, value)
                Dim name = Db.Obj(Of Layout)(id).LayoutName
                Db.H.TileMode = (name = "Model")
                If name <> "Model" Then Db.H.CurrentLayout = name
            End Set
        End Property

        ' Copies the layout and everything on its sheet under a new name, as the last tab.
        Public Sub CopyLayout(copyname As String, newname As String)
            Dim d = Db
            Dim srcId = GetLayoutId(copyname)
            If srcId.IsNull Then Throw New Exception(ErrorStatus.KeyNotFound, copyname)
            If Not GetLayoutId(newname).IsNull Then Throw New Exception(ErrorStatus.DuplicateRecordName, newname)
            Dim src = d.Obj(Of Layout)(srcId)
            Dim bt = d.Obj(Of BlockTable)(d.BlockTableId)
            d.TransactionManager.TopTransaction?.Remember(bt)
            Dim btr = DirectCast(ObjectState.CloneInto(d, src.BtrId.Obj, bt.ObjectId), BlockTableRecord)
            Dim n = 0
            Do
                btr.Name = BlockTableRecord.PaperSpace & n
                n += 1
            Loop While bt.Has(btr.Name)
            bt.Recs.Add(btr.ObjectId)
            Dim dict = d.Obj(Of DBDictionary)(d.LayoutDictionaryId)
            d.TransactionManager.TopTransaction?.Remember(dict)
            Dim lay = DirectCast(ObjectState.CloneInto(d, src, dict.ObjectId), Layout)
            lay.LayoutName = newname
            lay.TabOrder = Layouts(d).Max(Function(l) l.TabOrder) + 1
            lay.BtrId = btr.ObjectId
            btr.LayoutIdF = lay.ObjectId
            dict.Items.Add(New DictItem With {.Key = newname, .Id = lay.ObjectId})
        End Sub
    End Class

    '--- table styles ---

    Public Enum RowType
        Unknown = 0
        DataRow = 1
        TitleRow = 2
        HeaderRow = 4
    End Enum

    Public Enum CellAlignment
        TopLeft = 1
        TopCenter = 2
        TopRight = 3
        MiddleLeft = 4
        MiddleCenter = 5
        MiddleRight = 6
        BottomLeft = 7
        BottomCenter = 8
        BottomRight = 9
    End Enum

    Public Enum CellMargins
        Top = 1
        Left = 2
        Bottom = 4
        Right = 8
    End Enum

    Public Enum DataType
        Unknown = 0
        [Long] = 1
        [Double] = 2
        [String] = 4
        [Date] = 8
    End Enum

    Public Enum UnitType
        Unitless = 0
        Distance = 1
        Angle = 2
        Area = 4
        Volume = 8
    End Enum

    ' Settings per row type (data, title, header) and margins per cell style name.
    Public Class TableStyle
        Inherits DBObject
        Public Property Name As String = ""
        Friend Settings As New List(Of String)

        Private Sub Put(kind As String, target As String, value As String)
            Settings.RemoveAll(Function(s) s.StartsWith(kind & "|" & target & "|"))
            Settings.Add(kind & "|" & target & "|" & value)
        End Sub
        Private Shared Function RowTypes(mask As Integer) As IEnumerable(Of String)
            Return {RowType.DataRow, RowType.TitleRow, RowType.HeaderRow}.Where(Function(r) (mask And r) <> 0).Select(Function(r) r.ToString())
        End Function
        Public Sub SetMargin(nMargins As CellMargins, fMargin As Double, cellStyle As String)
            Put("Margin" & nMargins.ToString(), cellStyle, fMargin.ToString(Globalization.CultureInfo.InvariantCulture))
        End Sub
        Public Sub SetDataType(nDataType As DataType, nUnitType As UnitType, rowTypes As Integer)
            For Each r In TableStyle.RowTypes(rowTypes)
                Put("DataType", r, nDataType.ToString() & "," & nUnitType.ToString())
            Next
        End Sub
        Public Sub SetAlignment(alignment As CellAlignment, rowTypes As Integer)
            For Each r In TableStyle.RowTypes(rowTypes)
                Put("Alignment", r, alignment.ToString())
            Next
        End Sub
        Public Sub SetTextStyle(id As ObjectId, rowTypes As Integer)
            For Each r In TableStyle.RowTypes(rowTypes)
                Put("TextStyle", r, id.Handle.ToString())
            Next
        End Sub
        Public Sub SetTextHeight(height As Double, rowTypes As Integer)
            For Each r In TableStyle.RowTypes(rowTypes)
                Put("TextHeight", r, height.ToString(Globalization.CultureInfo.InvariantCulture))
            Next
        End Sub
        Friend Function TextHeight(row As RowType) As Double
            Dim s = Settings.FirstOrDefault(Function(x) x.StartsWith("TextHeight|" & row.ToString() & "|"))
            Return If(s Is Nothing, 0.18, Double.Parse(s.Split("|"c)(2), Globalization.CultureInfo.InvariantCulture))
        End Function
    End Class

    '--- views ---

    Public MustInherit Class AbstractViewTableRecord
        Inherits SymbolTableRecord
        Public Property CenterPoint As Point2d
        Public Property Height As Double
        Public Property Width As Double
        Public Property Target As Point3d
        Public Property ViewDirection As Vector3d = New Vector3d(0, 0, 1)
        Public Property ViewTwist As Double
    End Class

    Public Class ViewTableRecord
        Inherits AbstractViewTableRecord
    End Class

End Namespace

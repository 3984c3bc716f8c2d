' Part of the stand-in for AutoCAD's .NET API, with no AutoCAD counterpart: the link to the host
' program (typed input, documents, system variables), the copying of object state used by
' transactions and CopyLayout, the drawing file format (XML) and the LIST printout.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Xml.Linq
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Namespace AcadStandIn

    Public Module Session
        ' Where prompts read their next line; the host sets its own reader. Nothing means end of input.
        Public ReadLine As Func(Of String) = AddressOf Console.ReadLine
        ' Folders searched for support files (.lin) after the current folder.
        Public ReadOnly SupportPaths As New List(Of String)
        ' The flags of the command that runs (the host sets them): with UsePickSet, GetSelection
        ' takes the pick-first selection.
        Public Property CommandFlags As Autodesk.AutoCAD.Runtime.CommandFlags
        Private ReadOnly pending As New Queue(Of String), active As New Queue(Of String)

        ' The answer to a prompt: what a sent string left over, then a typed line.
        Public Function NextInput() As String
            If active.Count > 0 Then
                Dim s = active.Dequeue()
                Console.WriteLine(s)
                Return s
            End If
            Return ReadLine()
        End Function
        ' The next line at the command prompt: strings sent while the last command ran come first.
        Public Function NextCommandInput() As String
            While pending.Count > 0
                active.Enqueue(pending.Dequeue())
            End While
            Return NextInput()
        End Function
        ' A sent string runs once the current command has ended; a space or a new line ends
        ' each item, as at AutoCAD's command line.
        Friend Sub QueueInput(text As String)
            Dim parts = text.Replace(vbCrLf, vbLf).Split(" "c, ControlChars.Lf, ControlChars.Cr)
            For i = 0 To parts.Length - 1
                If i = parts.Length - 1 AndAlso parts(i) = "" Then Exit For
                pending.Enqueue(parts(i))
            Next
        End Sub

        Public Function FindFile(name As String) As String
            If File.Exists(name) Then Return Path.GetFullPath(name)
            If Path.IsPathRooted(name) Then Return Nothing
            For Each d In SupportPaths
                Dim p = Path.Combine(d, name)
                If File.Exists(p) Then Return p
            Next
            Return Nothing
        End Function

        Friend Function AskFileName(title As String, extension As String) As String
            Console.Write(Environment.NewLine & title & If(String.IsNullOrEmpty(extension), "", " (*." & extension & ")") & ": ")
            Dim s = NextInput()
            If s Is Nothing Then Return Nothing
            s = s.Trim().Trim(""""c)
            If s = "" OrElse s.Equals("cancel", StringComparison.OrdinalIgnoreCase) Then Return Nothing
            Return s
        End Function

        ' The newest entity of model space or a paper layout.
        Friend Function LastEntity(db As Database) As ObjectId
            Dim best = ObjectId.Null
            For Each e In db.Entries.Values
                If e.Removed OrElse e.Obj Is Nothing OrElse e.Obj.Erased OrElse Not TypeOf e.Obj Is Entity Then Continue For
                Dim owner = TryCast(e.Obj.Owner.Live, BlockTableRecord)
                If owner Is Nothing OrElse Not owner.IsLayout Then Continue For
                If best.IsNull OrElse e.Handle > best.E.Handle Then best = New ObjectId(e)
            Next
            Return best
        End Function

        '--- system variables ---

        Private ReadOnly vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"ACADVER", "24.3s (LMS Tech)"},
            {"HPCOLOR", "."}, {"HPLAYER", "."}, {"HPNAME", "ANSI31"}, {"HPANG", 0.0}, {"HPASSOC", CShort(1)},
            {"HPSCALE", 1.0}, {"HPSEPARATE", CShort(0)}, {"HPTRANSPARENCY", "use current"}}

        ' Variables that follow the drawing are worked out from it; the rest are kept here.
        Friend Function GetVariable(name As String) As Object
            Dim doc = Application.DocumentManager.MdiActiveDocument
            Select Case name.ToUpperInvariant()
                ' CVPORT is 1 whenever TileMode is off here, whereas AutoCAD gives the active
                ' viewport's number (2 or more) when a paper-space viewport is active.
                Case "CVPORT" : Return CShort(If(doc.Database.TileMode, 2, 1))
                Case "DWGTITLED" : Return CShort(If(doc.Database.Filename <> "", 1, 0))
            End Select
            Dim v As Object = Nothing
            ' Apart from CVPORT and DWGTITLED, values come only from the fixed table, and
            ' SetVariable refuses ACADVER. So ACADVER is always the same string, where AutoCAD
            ' reports the running release, and any name not in the table throws InvalidInput,
            ' though AutoCAD knows many more variables.
            If Not vars.TryGetValue(name, v) Then Throw New Autodesk.AutoCAD.Runtime.Exception(Autodesk.AutoCAD.Runtime.ErrorStatus.InvalidInput, "unknown system variable " & name)
            Return v
        End Function
        Friend Sub SetVariable(name As String, value As Object)
            Select Case name.ToUpperInvariant()
                Case "CVPORT", "DWGTITLED", "ACADVER"
                    Throw New Autodesk.AutoCAD.Runtime.Exception(Autodesk.AutoCAD.Runtime.ErrorStatus.InvalidInput, name & " is read-only")
            End Select
            Dim old As Object = Nothing
            If Not vars.TryGetValue(name, old) Then Throw New Autodesk.AutoCAD.Runtime.Exception(Autodesk.AutoCAD.Runtime.ErrorStatus.InvalidInput, "unknown system variable " & name)
            vars(name) = Convert.ChangeType(value, old.GetType(), CultureInfo.InvariantCulture)
        End Sub

        '--- documents and drawings ---

        ' A new drawing: model space, a paper layout "Layout1", layer 0 and the standard styles.
        Public Function NewDrawing() As Database
            Return New Database(True, False)
        End Function
        ' Makes a document for the database the active one; the documents open before stay open.
        Public Sub OpenDocument(db As Database, name As String)
            Application.DocumentManager.AddAndActivate(db, name)
        End Sub
        Public Function OpenDrawing(fileName As String) As Database
            Return DrawingFile.Read(fileName)
        End Function
        Public Sub ListDrawing(db As Database, w As TextWriter)
            Lister.List(db, w)
        End Sub
    End Module

    ' Marks a field that is no part of an object's saved or rolled-back state.
    <AttributeUsage(AttributeTargets.Field)>
    Friend Class NotStateAttribute
        Inherits Attribute
    End Class

    ' Copies of the fields an object keeps (all but those marked NotState).
    Friend Module ObjectState
        Private ReadOnly cache As New Dictionary(Of Type, FieldInfo())

        Friend Function Fields(t As Type) As FieldInfo()
            Dim res As FieldInfo() = Nothing
            If cache.TryGetValue(t, res) Then Return res
            Dim list As New List(Of FieldInfo)
            Dim x = t
            While x IsNot Nothing AndAlso x IsNot GetType(Object) AndAlso x IsNot GetType(ValueType)
                list.AddRange(x.GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly).
                              Where(Function(f) Not f.IsDefined(GetType(NotStateAttribute), False)))
                x = x.BaseType
            End While
            res = list.ToArray()
            cache(t) = res
            Return res
        End Function

        Friend Function DeepClone(v As Object, map As Func(Of ObjectId, ObjectId)) As Object
            If v Is Nothing OrElse TypeOf v Is String OrElse TypeOf v Is DBObject OrElse TypeOf v Is Database Then Return v
            If TypeOf v Is ObjectId Then Return If(map Is Nothing, v, map(DirectCast(v, ObjectId)))
            Dim t = v.GetType()
            If t.IsValueType Then Return v ' the structures held are values with no ids inside
            If t.IsArray Then
                Dim a = DirectCast(v, Array), c = Array.CreateInstance(t.GetElementType(), a.Length)
                For i = 0 To a.Length - 1
                    c.SetValue(DeepClone(a.GetValue(i), map), i)
                Next
                Return c
            End If
            If TypeOf v Is IList Then
                Dim c = DirectCast(Activator.CreateInstance(t), IList)
                For Each item In DirectCast(v, IList)
                    c.Add(DeepClone(item, map))
                Next
                Return c
            End If
            Dim copy = FormatterServices.GetUninitializedObject(t)
            For Each f In Fields(t)
                f.SetValue(copy, DeepClone(f.GetValue(v), map))
            Next
            Return copy
        End Function

        Friend Function Capture(o As DBObject) As Object
            Return Fields(o.GetType()).Select(Function(f) DeepClone(f.GetValue(o), Nothing)).ToArray()
        End Function
        Friend Sub Restore(o As DBObject, state As Object)
            Dim vals = DirectCast(state, Object())
            Dim fs = Fields(o.GetType())
            For i = 0 To fs.Length - 1
                fs(i).SetValue(o, vals(i))
            Next
        End Sub

        ' A copy of src added to db under owner; objects src owns (attributes, extension
        ' dictionaries and their entries, a block's entities) are copied with it.
        Friend Function CloneInto(db As Database, src As DBObject, owner As ObjectId) As DBObject
            Dim copy = DirectCast(FormatterServices.GetUninitializedObject(src.GetType()), DBObject)
            Dim newId = db.AddObject(copy, owner)
            Dim srcId = src.ObjectId
            Dim map As Func(Of ObjectId, ObjectId) =
                Function(id)
                    Dim o = id.Obj
                    If o Is Nothing OrElse o.Owner <> srcId OrElse id = srcId Then Return id
                    Return CloneInto(db, o, newId).ObjectId
                End Function
            For Each f In Fields(src.GetType())
                f.SetValue(copy, DeepClone(f.GetValue(src), map))
            Next
            copy.Owner = owner
            Return copy
        End Function
    End Module

    ' The stand-in's own drawing file: XML holding the header variables and every object's fields;
    ' object ids are written as handles.
    Friend Module DrawingFile
        Private loading As Database

        Friend Sub Write(db As Database, fileName As String)
            Dim root As New XElement("drawing", New XAttribute("format", "acad-stand-in 1"))
            Dim h As New XElement("header")
            WriteFields(h, db.H)
            root.Add(h)
            For Each e In db.Entries.Values.OrderBy(Function(x) x.Handle)
                If e.Obj Is Nothing OrElse e.Removed Then Continue For
                Dim el As New XElement("object", New XAttribute("handle", e.Handle.ToString("X")), New XAttribute("type", e.Obj.GetType().FullName))
                WriteFields(el, e.Obj)
                root.Add(el)
            Next
            Dim dir = Path.GetDirectoryName(Path.GetFullPath(fileName))
            If Not Directory.Exists(dir) Then Throw New Autodesk.AutoCAD.Runtime.Exception(Autodesk.AutoCAD.Runtime.ErrorStatus.FileNotFound, dir)
            root.Save(fileName)
        End Sub

        Friend Function Read(fileName As String) As Database
            If Not File.Exists(fileName) Then Throw New Autodesk.AutoCAD.Runtime.Exception(Autodesk.AutoCAD.Runtime.ErrorStatus.FileNotFound, fileName)
            Dim root = XElement.Load(fileName)
            Dim db As New Database(False, True)
            loading = db
            Try
                db.H = DirectCast(ReadFields(root.Element("header"), GetType(HeaderVars)), HeaderVars)
                For Each el In root.Elements("object")
                    Dim t = GetType(DBObject).Assembly.GetType(el.Attribute("type").Value, True)
                    Dim o = DirectCast(ReadFields(el, t), DBObject)
                    Dim id = db.IdFromHandle(Long.Parse(el.Attribute("handle").Value, NumberStyles.HexNumber))
                    id.E.Obj = o
                    o.IdE = id.E
                Next
            Finally
                loading = Nothing
            End Try
            db.Filename = Path.GetFullPath(fileName)
            Return db
        End Function

        Private Function TypeKey(t As Type) As String
            Return If(t.Assembly Is GetType(DBObject).Assembly, t.FullName, t.AssemblyQualifiedName)
        End Function
        Private Function FindType(key As String) As Type
            Return If(GetType(DBObject).Assembly.GetType(key), Type.GetType(key, True))
        End Function

        Private Sub WriteFields(el As XElement, o As Object)
            For Each f In ObjectState.Fields(o.GetType())
                Dim fe As New XElement("f", New XAttribute("n", f.Name))
                WriteValue(fe, f.FieldType, f.GetValue(o))
                el.Add(fe)
            Next
        End Sub
        Private Sub WriteValue(el As XElement, declared As Type, v As Object)
            If v Is Nothing Then el.SetAttributeValue("null", "1") : Return
            Dim t = v.GetType()
            If t IsNot declared Then el.SetAttributeValue("t", TypeKey(t))
            If TypeOf v Is ObjectId Then
                Dim id = DirectCast(v, ObjectId)
                el.SetAttributeValue("v", If(id.IsNull OrElse id.E.Removed, "", id.E.Handle.ToString("X")))
            ElseIf TypeOf v Is String OrElse t.IsEnum Then
                el.SetAttributeValue("v", v.ToString())
            ElseIf TypeOf v Is Double Then
                el.SetAttributeValue("v", DirectCast(v, Double).ToString("R", CultureInfo.InvariantCulture))
            ElseIf t.IsPrimitive Then
                el.SetAttributeValue("v", Convert.ToString(v, CultureInfo.InvariantCulture))
            ElseIf TypeOf v Is IList Then
                Dim et = If(t.IsArray, t.GetElementType(), t.GetGenericArguments()(0))
                For Each item In DirectCast(v, IList)
                    Dim ie As New XElement("i")
                    WriteValue(ie, et, item)
                    el.Add(ie)
                Next
            ElseIf TypeOf v Is DBObject OrElse TypeOf v Is Database Then
                Throw New InvalidOperationException("a field holds an object, not an id")
            Else
                WriteFields(el, v)
            End If
        End Sub

        ' A structure is filled through a ValueType variable: an Object one would be copied by
        ' Visual Basic at each use, losing the fields set.
        Private Function ReadFields(el As XElement, t As Type) As Object
            Dim byName = el.Elements("f").ToDictionary(Function(x) x.Attribute("n").Value)
            If t.IsValueType Then
                Dim box = DirectCast(Activator.CreateInstance(t), ValueType)
                For Each f In ObjectState.Fields(t)
                    Dim fe As XElement = Nothing
                    If byName.TryGetValue(f.Name, fe) Then f.SetValue(box, ReadValue(fe, f.FieldType))
                Next
                Return box
            End If
            Dim o = FormatterServices.GetUninitializedObject(t)
            For Each f In ObjectState.Fields(t)
                Dim fe As XElement = Nothing
                If byName.TryGetValue(f.Name, fe) Then f.SetValue(o, ReadValue(fe, f.FieldType))
            Next
            Return o
        End Function
        Private Function ReadValue(el As XElement, declared As Type) As Object
            If el.Attribute("null") IsNot Nothing Then Return Nothing
            Dim t = If(el.Attribute("t") Is Nothing, declared, FindType(el.Attribute("t").Value))
            Dim v = el.Attribute("v")?.Value
            If t Is GetType(ObjectId) Then Return If(v = "", ObjectId.Null, loading.IdFromHandle(Long.Parse(v, NumberStyles.HexNumber)))
            If t Is GetType(String) Then Return v
            If t.IsEnum Then Return [Enum].Parse(t, v)
            If t.IsPrimitive Then Return Convert.ChangeType(v, t, CultureInfo.InvariantCulture)
            If t.IsArray Then
                Dim items = el.Elements("i").ToList()
                Dim a = Array.CreateInstance(t.GetElementType(), items.Count)
                For i = 0 To items.Count - 1
                    a.SetValue(ReadValue(items(i), t.GetElementType()), i)
                Next
                Return a
            End If
            If GetType(IList).IsAssignableFrom(t) Then
                Dim list = DirectCast(Activator.CreateInstance(t), IList)
                For Each ie In el.Elements("i")
                    list.Add(ReadValue(ie, t.GetGenericArguments()(0)))
                Next
                Return list
            End If
            Return ReadFields(el, t)
        End Function
    End Module

    ' The LIST printout: every layout's objects with their main data, the named objects
    ' dictionary, and the symbol tables.
    Friend Module Lister
        Private Function N(d As Double) As String
            Return d.ToString("0.####", CultureInfo.InvariantCulture)
        End Function
        Private Function P(pt As Point2d) As String
            Return "(" & N(pt.X) & "," & N(pt.Y) & ")"
        End Function
        Private Function P(pt As Point3d) As String
            Return "(" & N(pt.X) & "," & N(pt.Y) & If(pt.Z <> 0, "," & N(pt.Z), "") & ")"
        End Function
        Private Function V(tv As TypedValue) As String
            Dim x = tv.Value
            Dim s As String
            If TypeOf x Is Double Then
                s = N(DirectCast(x, Double))
            ElseIf TypeOf x Is ObjectId Then
                s = DirectCast(x, ObjectId).Handle.ToString()
            ElseIf TypeOf x Is Point3d Then
                s = P(DirectCast(x, Point3d))
            Else
                s = Convert.ToString(x, CultureInfo.InvariantCulture)
            End If
            Return "(" & tv.TypeCode & " " & If(TypeOf x Is String, """" & s & """", s) & ")"
        End Function
        Private Function Rb(items As IEnumerable(Of TypedValue)) As String
            Return String.Join(" ", items.Select(Function(t) V(t)))
        End Function

        Friend Sub List(db As Database, w As TextWriter)
            Dim layouts = LayoutManager.Layouts(db).OrderBy(Function(l) l.TabOrder).ToList()
            For Each l In layouts
                Dim btr = db.Obj(Of BlockTableRecord)(l.BtrId)
                Dim ents = btr.Ents.Where(Function(i) i.Live IsNot Nothing).ToList()
                w.WriteLine("== " & If(l.LayoutName = "Model", "Model space", "Layout " & l.LayoutName) & " (" & ents.Count & " objects)" &
                            If(LayoutManager.Current.CurrentLayout = l.LayoutName AndAlso HostApplicationServices.WorkingDatabase Is db, " current", ""))
                For Each id In ents
                    Entity(id.Live, "  ", w)
                Next
                If btr.ExtensionDictionary.Live IsNot Nothing AndAlso DirectCast(btr.ExtDict.Live, DBDictionary).Contains(BlockTableRecord.SortentsKey) Then
                    w.WriteLine("  draw order, bottom first: " & String.Join(" ", db.Obj(Of DrawOrderTable)(btr.DrawOrderTableId).FullOrder().Select(Function(i) i.Handle.ToString())))
                End If
            Next
            w.WriteLine("== Named objects")
            Dict(db.Obj(Of DBDictionary)(db.NamedObjectsDictionaryId), "  ", w)
            w.WriteLine("== Tables")
            Dim layers = db.Obj(Of LayerTable)(db.LayerTableId)
            w.WriteLine("  layers: " & String.Join(", ", layers.Recs.Select(Function(i) TryCast(i.Live, LayerTableRecord)).Where(Function(r) r IsNot Nothing).
                        Select(Function(r) r.Name & " (" & r.Color.ToString() & ", " & LtName(r.LinetypeObjectId) & If(r.IsOff, ", off", "") & If(r.IsPlottable, "", ", no plot") & ")")))
            w.WriteLine("  current: layer " & Name(db.Clayer) & ", linetype " & Name(db.Celtype) & ", colour " & db.Cecolor.ToString() & ", table style " & If(TryCast(db.Tablestyle.Live, TableStyle)?.Name, ""))
            For Each t In {db.LinetypeTableId, db.TextStyleTableId, db.DimStyleTableId, db.RegAppTableId}
                Dim tbl = db.Obj(Of SymbolTable)(t)
                w.WriteLine("  " & tbl.GetType().Name.Replace("Table", "").ToLowerInvariant() & "s: " & String.Join(", ", tbl.Recs.Select(Function(i) Name(i)).Where(Function(s) s <> "")))
            Next
            w.WriteLine(String.Format(CultureInfo.InvariantCulture, "  ltscale {0}, celtscale {1}, dimassoc {2}", db.Ltscale, db.Celtscale, db.DimAssoc))
            For Each d In db.Obj(Of DimStyleTable)(db.DimStyleTableId).Recs.Select(Function(i) TryCast(i.Live, DimStyleTableRecord)).Where(Function(r) r IsNot Nothing)
                w.WriteLine(String.Format(CultureInfo.InvariantCulture, "  dimstyle {0}: dimscale {1}, dimtxt {2}, dimdec {3}, dimgap {4}, dimblk {5}", d.Name, d.Dimscale, d.Dimtxt, d.Dimdec, d.Dimgap, If(Name(d.Dimblk) = "", "default", Name(d.Dimblk))))
            Next
            Dim bt = db.Obj(Of BlockTable)(db.BlockTableId)
            w.WriteLine("  blocks: " & String.Join(", ", bt.Recs.Select(Function(i) TryCast(i.Live, BlockTableRecord)).Where(Function(b) b IsNot Nothing).
                        Select(Function(b) b.Name & " (" & b.Ents.Where(Function(i) i.Live IsNot Nothing).Count() & ")")))
            w.WriteLine("  layouts: " & String.Join(", ", layouts.Select(Function(l) l.LayoutName)))
        End Sub
        Private Function Name(id As ObjectId) As String
            Return If(TryCast(id.Live, SymbolTableRecord)?.Name, "")
        End Function
        Private Function LtName(id As ObjectId) As String
            Return If(Name(id) = "", "Continuous", Name(id))
        End Function

        Private Sub Entity(o As DBObject, ind As String, w As TextWriter)
            Dim e = DirectCast(o, Entity)
            Dim s = ind & e.DxfName & " " & e.Handle.ToString() & " layer=" & e.Layer
            If Not e.Color.IsByLayer Then s &= " colour=" & e.Color.ToString()
            If Not String.Equals(e.Linetype, "ByLayer", StringComparison.OrdinalIgnoreCase) Then s &= " linetype=" & e.Linetype
            Select Case True
                Case TypeOf e Is Polyline
                    Dim pl = DirectCast(e, Polyline)
                    s &= If(pl.Closed, " closed", " open") & " area=" & N(pl.Area) & " length=" & N(pl.Length) & " vertices=" &
                        String.Join(" ", pl.Verts.Select(Function(x) P(x.Pt) & If(x.Bulge <> 0, "b" & N(x.Bulge), "")))
                Case TypeOf e Is Line
                    Dim l = DirectCast(e, Line)
                    s &= " from " & P(l.StartPoint) & " to " & P(l.EndPoint) & " length=" & N(l.Length)
                Case TypeOf e Is Circle
                    Dim c = DirectCast(e, Circle)
                    s &= " centre=" & P(c.Center) & " radius=" & N(c.Radius)
                Case TypeOf e Is DBPoint
                    s &= " at " & P(DirectCast(e, DBPoint).Position)
                Case TypeOf e Is AttributeReference
                    Dim a = DirectCast(e, AttributeReference)
                    s &= " " & a.Tag & "=""" & a.TextString & """ at " & P(a.Position) & " height=" & N(a.Height) & If(a.Invisible, " invisible", "")
                Case TypeOf e Is AttributeDefinition
                    Dim a = DirectCast(e, AttributeDefinition)
                    s &= " tag=" & a.Tag & " default=""" & a.TextString & """ at " & P(a.Position)
                Case TypeOf e Is DBText
                    Dim t = DirectCast(e, DBText)
                    s &= " """ & t.TextString & """ at " & P(t.Position) & " height=" & N(t.Height) & " style=" & t.TextStyleName
                Case TypeOf e Is MText
                    Dim t = DirectCast(e, MText)
                    s &= " """ & t.Contents & """ at " & P(t.Location) & " height=" & N(t.TextHeight)
                Case TypeOf e Is Table
                    Dim t = DirectCast(e, Table)
                    s &= " at " & P(t.Position) & " rows=" & t.RowH.Count & " columns=" & t.ColW.Count & " style=" & t.TableStyleName
                Case TypeOf e Is BlockReference
                    Dim b = DirectCast(e, BlockReference)
                    s &= " block=" & b.Name & " at " & P(b.Position) & " scale=" & N(b.ScaleFactors.X) & " rotation=" & N(b.Rotation)
                Case TypeOf e Is Hatch
                    Dim h = DirectCast(e, Hatch)
                    s &= " pattern=" & h.PatternName & " scale=" & N(h.PatternScale) & " area=" & N(h.Area) & " loops=" & h.NumberOfLoops
                Case TypeOf e Is AlignedDimension
                    Dim d = DirectCast(e, AlignedDimension)
                    s &= " style=" & d.DimensionStyleName & " from " & P(d.XLine1Point) & " to " & P(d.XLine2Point) & " measurement=" & N(d.Measurement) & " text at " & P(d.TextPosition)
                Case TypeOf e Is RasterImage
                    Dim r = DirectCast(e, RasterImage), cs = r.Orientation
                    s &= " image=" & If(TryCast(r.ImageDefId.Live, RasterImageDef)?.SourceFileName, "") & " at " & P(cs.Origin) & " size " & N(cs.Xaxis.Length) & "x" & N(cs.Yaxis.Length) & If(r.ShowImage, "", " hidden")
                Case TypeOf e Is Viewport
                    Dim vp = DirectCast(e, Viewport)
                    s &= " centre=" & P(vp.CenterPoint) & " view centre=" & P(vp.ViewCenter) & " scale=" & N(vp.CustomScale)
            End Select
            w.WriteLine(s)
            Dim ind2 = ind & "    "
            If TypeOf e Is Hatch Then
                Dim h = DirectCast(e, Hatch)
                For i = 0 To h.Loops.Count - 1
                    Dim l = h.Loops(i)
                    w.WriteLine(ind2 & "loop " & i & If(l.Poly, " polyline", " curves") & " area=" & N(l.Area()) & ": " &
                                String.Join(" ", l.Segs.Select(Function(x) P(x.P1) & If(x.Bulge <> 0, "b" & N(x.Bulge), ""))))
                Next
            End If
            If TypeOf e Is Table Then
                Dim t = DirectCast(e, Table)
                For r = 0 To t.RowH.Count - 1
                    For c = 0 To t.ColW.Count - 1
                        If t.Data(r)(c).Text <> "" Then w.WriteLine(ind2 & "[" & r & "," & c & "] """ & t.Data(r)(c).Text & """")
                    Next
                Next
                For Each m In t.Merges
                    w.WriteLine(ind2 & "merged [" & m.R1 & "," & m.C1 & "]..[" & m.R2 & "," & m.C2 & "]")
                Next
            End If
            If TypeOf e Is BlockReference Then
                For Each aid In DirectCast(e, BlockReference).Atts
                    If aid.Live IsNot Nothing Then Entity(aid.Live, ind2, w)
                Next
            End If
            If e.XD.Count > 0 Then w.WriteLine(ind2 & "xdata: " & Rb(e.XD))
            If e.ExtensionDictionary.Live IsNot Nothing Then
                w.WriteLine(ind2 & "extension dictionary:")
                Dict(DirectCast(e.ExtensionDictionary.Live, DBDictionary), ind2 & "  ", w)
            End If
        End Sub

        Private Sub Dict(d As DBDictionary, ind As String, w As TextWriter)
            For Each it In d.Items
                Dim o = it.Id.Live
                If o Is Nothing Then Continue For
                Select Case True
                    Case TypeOf o Is Xrecord
                        w.WriteLine(ind & it.Key & ": xrecord " & Rb(DirectCast(o, Xrecord).Items))
                    Case TypeOf o Is DBDictionary
                        w.WriteLine(ind & it.Key & ":")
                        Dict(DirectCast(o, DBDictionary), ind & "  ", w)
                    Case TypeOf o Is Layout
                        w.WriteLine(ind & it.Key & ": layout, tab " & DirectCast(o, Layout).TabOrder)
                    Case TypeOf o Is TableStyle
                        w.WriteLine(ind & it.Key & ": table style " & DirectCast(o, TableStyle).Name)
                    Case TypeOf o Is RasterImageDef
                        Dim img = DirectCast(o, RasterImageDef)
                        w.WriteLine(ind & it.Key & ": image " & img.SourceFileName & If(img.IsLoaded, " loaded" & If(img.Width > 0, ", " & img.Width & "x" & img.Height & " px", ""), ""))
                    Case Else
                        w.WriteLine(ind & it.Key & ": " & o.ClassName)
                End Select
            Next
        End Sub
    End Module

End Namespace

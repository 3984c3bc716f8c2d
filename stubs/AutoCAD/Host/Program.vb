' Stands in for the AutoCAD program: loads a plug-in assembly by path, calls its
' IExtensionApplication.Initialize, and runs what is typed on standard input:
'   <command>            a [CommandMethod] by its global name (without case)
'   <lisp fn> args...    a [LispFunction], args as numbers or "text"; the result is printed
'   PLINE                points until an empty line, c or close closes; on the current layer
'   HATCH                selected boundary objects hatched as the HP* variables say
'   -LAYER Make name     the layer made if missing and set current
'   OPEN file | SAVE [file] | LIST | ZOOM (to extents) | QUIT
'   NEW                  a new drawing; OPEN and NEW keep the drawings opened before open
'   SWITCH [n]           lists the open drawings by number; with n, makes the n-th the active one
'   DIMSTYLE [name]      shows the current dimension style; with a name, makes that one current
' Prompts read the next lines. While a form is open, lines starting with ! drive it:
'   !set <control> <text>   !click <control>   !dblclick <control>   !select <control> <index>
'   !check <control> <index> on|off   !key <control> <key>   !dump   !shot <file.png>   !close
' A control is named by its name, a button also by its text, an unnamed control by its type
' (TextBox, ComboBox#2 for the second one: the file name of a file dialog); !set on a folder
' dialog's FolderBrowserTreeView selects that folder (one under HOME).
Imports System.Collections.Concurrent
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports AcadStandIn
Imports AcadApp = Autodesk.AutoCAD.ApplicationServices.Application

Module Program
    Private ReadOnly typed As New ConcurrentQueue(Of String)
    Private eof As Boolean
    Private waiting As Boolean
    Private posted As Boolean
    Private held As String
    Private echo As Boolean
    Private ReadOnly commands As New Dictionary(Of String, MethodInfo)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly lisp As New Dictionary(Of String, MethodInfo)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly instances As New Dictionary(Of Tuple(Of Type, Object), Object)
    Private ReadOnly apps As New List(Of IExtensionApplication)
    Private ReadOnly seenForms As New HashSet(Of Form)

    <STAThread>
    Function Main(args As String()) As Integer
        Console.SetOut(New StreamWriter(Console.OpenStandardOutput(), New UTF8Encoding(False)) With {.AutoFlush = True})
        If args.Length < 1 Then
            Console.WriteLine("usage: AcadHost.exe <plug-in.dll> [drawing]")
            Return 2
        End If
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        AddHandler Application.ThreadException, Sub(s, e) Report(e.Exception)
        echo = Console.IsInputRedirected
        Dim reader As New Thread(AddressOf ReadInput) With {.IsBackground = True}
        reader.Start()
        Session.ReadLine = AddressOf NextLine

        Dim asm = Assembly.LoadFrom(Path.GetFullPath(args(0)))
        Session.SupportPaths.Add(Path.GetDirectoryName(asm.Location))
        If args.Length > 1 Then
            Open(args(1))
        Else
            Session.OpenDocument(Session.NewDrawing(), "Drawing1.dwg")
        End If
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()

        Dim types As Type()
        Try
            types = asm.GetTypes()
        Catch ex As ReflectionTypeLoadException
            types = ex.Types.Where(Function(t) t IsNot Nothing).ToArray()
        End Try
        ' Every loaded type is searched here, even when the assembly marks its command classes
        ' with CommandClassAttribute, to which AutoCAD then limits its search.
        For Each t In types
            For Each m In t.GetMethods(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static)
                For Each c As CommandMethodAttribute In m.GetCustomAttributes(GetType(CommandMethodAttribute), False)
                    commands(c.GlobalName) = m
                Next
                For Each l As LispFunctionAttribute In m.GetCustomAttributes(GetType(LispFunctionAttribute), False)
                    lisp(l.GlobalName) = m
                Next
            Next
        Next
        Console.WriteLine("Loaded " & asm.GetName().Name & ": " & commands.Count & " commands, " & lisp.Count & " LISP functions.")
        For Each t In types.Where(Function(x) GetType(IExtensionApplication).IsAssignableFrom(x) AndAlso Not x.IsAbstract AndAlso Not x.IsInterface)
            Try
                Dim app = DirectCast(Activator.CreateInstance(t), IExtensionApplication)
                apps.Add(app)
                app.Initialize()
            Catch ex As System.Exception
                Report(ex)
            End Try
        Next
        NoteForms()

        Do
            Console.Write(Environment.NewLine & "Command: ")
            Dim line = Session.NextCommandInput()
            If line Is Nothing Then Exit Do
            line = line.Trim()
            If line = "" Then Continue Do
            Try
                If Not Run(line) Then Exit Do
            Catch ex As System.Exception
                Report(ex)
            End Try
        Loop
        For Each app In apps
            Try
                app.Terminate()
            Catch ex As System.Exception
                Report(ex)
            End Try
        Next
        Return 0
    End Function

    ''' <summary>
    ''' An exception from a command is printed and the command line goes on, where AutoCAD shows its
    ''' unhandled-exception dialog instead.
    ''' </summary>
    Private Sub Report(ex As System.Exception)
        While TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing
            ex = ex.InnerException
        End While
        Console.WriteLine()
        Console.WriteLine("[exception] " & ex.GetType().FullName & ": " & ex.Message)
        Console.WriteLine(ex.StackTrace)
    End Sub

    '--- input ---

    Private Sub ReadInput()
        Dim r As New StreamReader(Console.OpenStandardInput(), New UTF8Encoding(False))
        Do
            Dim l = r.ReadLine()
            If l Is Nothing Then Exit Do
            typed.Enqueue(l)
        Loop
        eof = True
    End Sub

    ' The next typed line for a prompt or the command line; lines starting with ! are carried out
    ' on the open form meanwhile. Forms keep working while it waits.
    Private Function NextLine() As String
        Dim was = waiting
        waiting = True
        Try
            Do
                Dim l As String = held
                held = Nothing
                If l IsNot Nothing OrElse typed.TryDequeue(l) Then
                    If l.StartsWith("!") Then
                        waiting = False
                        Drive(l)
                        waiting = True
                        Continue Do
                    End If
                    If echo Then Console.WriteLine(l)
                    Return l
                End If
                If eof AndAlso typed.IsEmpty Then Return Nothing
                If Application.OpenForms.Count > 0 Then Application.DoEvents()
                NoteForms()
                Thread.Sleep(10)
            Loop
        Finally
            waiting = was
        End Try
    End Function

    ' Runs inside a modal form's message loop: ! lines at the head of the input go to the form.
    ' Once the input has ended, an open form is closed so that the run can end.
    Private Sub Tick(sender As Object, e As EventArgs)
        NoteForms()
        If waiting OrElse posted Then Return
        Dim l As String = held
        ' The line runs from the form's message queue, not inside this Tick: a message box or form
        ' that it opens gets ticks of its own (a timer does not fire again inside its own Tick).
        ' It waits for a modal form: a modeless notice still up (the start notice) does not take it.
        If (l IsNot Nothing OrElse typed.TryPeek(l) AndAlso l.StartsWith("!")) AndAlso If(TopForm()?.Modal, False) AndAlso (held IsNot Nothing OrElse typed.TryDequeue(l)) Then
            held = Nothing
            posted = True
            TopForm().BeginInvoke(New Action(Sub()
                                                 posted = False
                                                 ' A closed dialog's loop still takes messages before its ShowDialog
                                                 ' returns: a line run there would come before the code after the
                                                 ' dialog (an InputBox's answer), so it is held for the loop below.
                                                 If New StackTrace().GetFrames().Count(Function(s) s.GetMethod()?.Name = "RunLoop") >
                                                    Application.OpenForms.Cast(Of Form)().Count(Function(f) f.Modal) Then held = l : Return
                                                 Drive(l)
                                             End Sub))
            Return
        End If
        If eof AndAlso typed.IsEmpty AndAlso held Is Nothing AndAlso TopForm() IsNot Nothing Then
            Console.WriteLine(Environment.NewLine & "[input ended: closing form " & TopForm().Name & "]")
            TopForm().Close()
        End If
    End Sub

    Private Sub NoteForms()
        For Each f As Form In Application.OpenForms
            If seenForms.Add(f) Then Console.WriteLine(Environment.NewLine & "[form " & f.Name & " """ & f.Text & """ opened" & If(f.Modal, ", modal", "") & "]" & MessageText(f) & If(f.Modal, "", LabelsText(f)))
        Next
        seenForms.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
    End Sub
    ' A modeless form (a notice that stays up while work goes on) is shown by what its labels say.
    Private Function LabelsText(f As Form) As String
        Return " " & String.Join(" | ", AllControls(f).OfType(Of Label)().Select(Function(l) l.Text.Replace(vbLf, " ")))
    End Function
    ' A message box shows its text in a field, not a control.
    Private Function MessageText(f As Form) As String
        Dim fld = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(fld Is Nothing, "", " " & CStr(fld.GetValue(f)))
    End Function

    '--- commands ---

    Private Function Run(line As String) As Boolean
        Dim name = line.Split({" "c}, 2)(0)
        Dim rest = If(line.Length > name.Length, line.Substring(name.Length).Trim(), "")
        ' Only the outer parentheses are stripped. Nested lists, symbols and expressions among the
        ' arguments are not evaluated as AutoCAD's LISP would do; they reach LispArgs as plain
        ' tokens. AutoCAD's own LISP functions are not known here, so (+ 1 2) gives "Unknown
        ' command".
        If line.StartsWith("(") Then
            Dim inner = line.Trim("("c, ")"c, " "c)
            name = inner.Split({" "c}, 2)(0)
            rest = If(inner.Length > name.Length, inner.Substring(name.Length).Trim(), "")
        End If
        name = name.TrimStart("."c, "_"c)
        Session.CommandFlags = CommandFlags.Modal
        Dim doc = AcadApp.DocumentManager.MdiActiveDocument
        Select Case name.ToUpperInvariant()
            Case "QUIT", "EXIT" : Return False
            Case "PLINE" : Pline()
            Case "HATCH", "-HATCH", "BHATCH" : HatchObjects()
            Case "LIST" : Session.ListDrawing(doc.Database, Console.Out)
            Case "ZOOM" : ZoomExtents(doc)
            Case "-LAYER" : MakeLayer(doc.Database, rest)
            Case "NEW"
                ' AutoCAD's NEW asks for a template; here the new drawing always starts blank.
                Session.OpenDocument(Session.NewDrawing(), "Drawing" & (AcadApp.DocumentManager.Count + 1) & ".dwg")
                Console.WriteLine("New drawing " & AcadApp.DocumentManager.MdiActiveDocument.Name)
            Case "SWITCH" : SwitchDocument(rest)
            Case "DIMSTYLE" : CurrentDimStyle(doc.Database, rest)
            Case "OPEN"
                ' The file name is read from the next line, as AutoCAD does with FILEDIA 0. No
                ' dialog is shown even where AutoCAD would show one.
                If rest = "" Then rest = Session.NextInput()
                Open(rest.Trim(""""c))
            Case "SAVE", "SAVEAS"
                If rest = "" Then rest = doc.Database.Filename
                ' AutoCAD asks for a file name for a drawing that was never saved; here the
                ' command only reports that one is needed.
                If rest = "" Then Console.WriteLine("SAVE needs a file name.") : Return True
                doc.Database.SaveAs(rest.Trim(""""c), DwgVersion.Current)
                doc.Name = doc.Database.Filename
                Console.WriteLine("Saved " & doc.Database.Filename)
            Case Else
                Dim m As MethodInfo = Nothing
                If commands.TryGetValue(name, m) Then
                    Session.CommandFlags = DirectCast(m.GetCustomAttributes(GetType(CommandMethodAttribute), False)(0), CommandMethodAttribute).Flags
                    Invoke(m, Nothing)
                ElseIf lisp.TryGetValue(name, m) Then
                    Dim res = Invoke(m, New Object() {LispArgs(rest)})
                    Console.WriteLine(Environment.NewLine & LispText(res))
                Else
                    Console.WriteLine("Unknown command """ & name.ToUpperInvariant() & """.")
                End If
        End Select
        Return True
    End Function

    ' Instance methods run on one object per class and document, as AutoCAD does.
    Private Function Invoke(m As MethodInfo, args As Object()) As Object
        Dim target As Object = Nothing
        If Not m.IsStatic Then
            Dim key = Tuple.Create(m.DeclaringType, CObj(AcadApp.DocumentManager.MdiActiveDocument))
            If Not instances.TryGetValue(key, target) Then
                target = Activator.CreateInstance(m.DeclaringType)
                instances(key) = target
            End If
        End If
        Return m.Invoke(target, args)
    End Function

    Private Sub Open(file As String)
        Dim db = Session.OpenDrawing(file)
        Session.OpenDocument(db, db.Filename)
        Console.WriteLine("Opened " & db.Filename)
    End Sub

    Private Sub SwitchDocument(arg As String)
        Dim docs = AcadApp.DocumentManager.Cast(Of Autodesk.AutoCAD.ApplicationServices.Document)().ToList()
        Dim n As Integer
        If Integer.TryParse(arg, n) AndAlso n >= 1 AndAlso n <= docs.Count Then
            AcadApp.DocumentManager.MdiActiveDocument = docs(n - 1)
        ElseIf arg <> "" Then
            Console.WriteLine("No drawing " & arg & ".")
        End If
        For i = 0 To docs.Count - 1
            Console.WriteLine((i + 1) & " " & docs(i).Name & If(docs(i) Is AcadApp.DocumentManager.MdiActiveDocument, " (active)", ""))
        Next
    End Sub

    ' AutoCAD's DIMSTYLE "Set Current".
    Private Sub CurrentDimStyle(db As Database, name As String)
        Using tr = db.TransactionManager.StartTransaction()
            Dim table = DirectCast(tr.GetObject(db.DimStyleTableId, OpenMode.ForRead), DimStyleTable)
            If name <> "" AndAlso Not table.Has(name) Then
                Console.WriteLine("No dimension style " & name & ".")
            ElseIf name <> "" Then
                db.Dimstyle = table(name)
            End If
            Console.WriteLine("Current dimension style: " & DirectCast(tr.GetObject(db.Dimstyle, OpenMode.ForRead), DimStyleTableRecord).Name)
            tr.Commit()
        End Using
    End Sub

    ' Numbers become LISP integers or reals, anything else (quoted or not) text; no arguments
    ' give no buffer at all, as AutoCAD passes.
    Private Function LispArgs(text As String) As ResultBuffer
        Dim items As New List(Of TypedValue)
        For Each m As RegularExpressions.Match In RegularExpressions.Regex.Matches(text, """((?:[^""\\]|\\.)*)""|(\S+)")
            If m.Groups(1).Success Then
                items.Add(New TypedValue(LispDataType.Text, m.Groups(1).Value.Replace("\""", """").Replace("\\", "\")))
                Continue For
            End If
            Dim s = m.Groups(2).Value, i As Integer, d As Double
            If Integer.TryParse(s, NumberStyles.Integer, CultureInfo.InvariantCulture, i) Then
                items.Add(If(i >= Short.MinValue AndAlso i <= Short.MaxValue, New TypedValue(LispDataType.Int16, CShort(i)), New TypedValue(LispDataType.Int32, i)))
            ElseIf Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then
                items.Add(New TypedValue(LispDataType.Double, d))
            ElseIf s.Equals("nil", StringComparison.OrdinalIgnoreCase) Then
                items.Add(New TypedValue(LispDataType.Nil))
            Else
                items.Add(New TypedValue(LispDataType.Text, s))
            End If
        Next
        Return If(items.Count = 0, Nothing, New ResultBuffer(items.ToArray()))
    End Function
    Private Function LispText(v As Object) As String
        If v Is Nothing Then Return "nil"
        If TypeOf v Is String Then Return """" & CStr(v) & """"
        If TypeOf v Is Boolean Then Return If(CBool(v), "T", "nil")
        If TypeOf v Is ResultBuffer Then Return "(" & String.Join(" ", DirectCast(v, ResultBuffer).AsArray().Select(Function(t) LispText(t.Value))) & ")"
        ' Reals print with .NET's digits rather than in AutoCAD's shortened form, which prints
        ' 0.333333 for 1/3.
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    ' AutoCAD's -LAYER with its Make option: the layer is made if missing and set current.
    Private Sub MakeLayer(db As Database, rest As String)
        Dim p = rest.Split({" "c}, 2, StringSplitOptions.RemoveEmptyEntries)
        If p.Length < 2 OrElse Not p(0).StartsWith("M", StringComparison.OrdinalIgnoreCase) Then Console.WriteLine("-LAYER takes Make and a name.") : Return
        Using tr = db.TransactionManager.StartTransaction()
            Dim table = DirectCast(tr.GetObject(db.LayerTableId, OpenMode.ForWrite), LayerTable)
            If Not table.Has(p(1)) Then
                Dim rec As New LayerTableRecord With {.Name = p(1)}
                table.Add(rec)
                tr.AddNewlyCreatedDBObject(rec, True)
            End If
            db.Clayer = table(p(1))
            tr.Commit()
        End Using
        Console.WriteLine("Current layer: " & p(1))
    End Sub

    ' AutoCAD's ZOOM Extents: the view is centred on everything in model space.
    Private Sub ZoomExtents(doc As Autodesk.AutoCAD.ApplicationServices.Document)
        Dim lo = doc.Database.Extmin, hi = doc.Database.Extmax
        If lo.X > hi.X Then Console.WriteLine("Nothing to zoom to.") : Return
        Dim v = doc.Editor.GetCurrentView()
        v.CenterPoint = New Point2d((lo.X + hi.X) / 2, (lo.Y + hi.Y) / 2)
        v.Width = Math.Max(hi.X - lo.X, 1) : v.Height = Math.Max(hi.Y - lo.Y, 1)
        doc.Editor.SetCurrentView(v)
        Console.WriteLine("View centre " & v.CenterPoint.X.ToString(CultureInfo.InvariantCulture) & "," & v.CenterPoint.Y.ToString(CultureInfo.InvariantCulture))
    End Sub

    ' AutoCAD's HATCH by selected boundary objects, with the HP* variables: pattern HPNAME (scale
    ' HPSCALE, angle HPANG in degrees), layer HPLAYER and colour HPCOLOR ("." the current ones),
    ' HPTRANSPARENCY, HPASSOC, one hatch per object with HPSEPARATE 1; linetype the current one.
    Private Sub HatchObjects()
        Dim doc = AcadApp.DocumentManager.MdiActiveDocument, ed = doc.Editor, db = doc.Database
        Dim r = ed.GetSelection(New PromptSelectionOptions With {.MessageForAdding = vbLf & "Select objects"})
        If r.Status <> PromptStatus.OK Then Return
        Dim ids = r.Value.Cast(Of SelectedObject)().Select(Function(o) o.ObjectId).ToArray()
        Dim groups = If(Convert.ToInt32(AcadApp.GetSystemVariable("HPSEPARATE")) <> 0, ids.Select(Function(i) {i}).ToList(), New List(Of ObjectId()) From {ids})
        Dim v = Function(n As String) Convert.ToString(AcadApp.GetSystemVariable(n), CultureInfo.InvariantCulture)
        Using tr = db.TransactionManager.StartTransaction()
            Dim btr = DirectCast(tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite), BlockTableRecord)
            For Each g In groups
                Dim h As New Hatch
                h.SetDatabaseDefaults(db)
                If v("HPLAYER") <> "." Then h.Layer = v("HPLAYER")
                Dim aci As Short
                ' Only a colour index is taken from HPCOLOR. AutoCAD's "." (current), ByLayer,
                ' ByBlock and true colours fail the parse and leave the colour from
                ' SetDatabaseDefaults.
                If Short.TryParse(v("HPCOLOR"), aci) Then h.ColorIndex = aci
                Dim pct As Integer
                ' Only a percentage is applied. AutoCAD also accepts "." (current), ByLayer and
                ' ByBlock, which leave the default transparency here. For example, 50 gives an
                ' alpha of 255*50\100 = 127.
                If Integer.TryParse(v("HPTRANSPARENCY"), pct) Then h.Transparency = New Autodesk.AutoCAD.Colors.Transparency(CByte(255 * (100 - pct) \ 100))
                ' HPORIGIN, HPGAPTOL, HPISLANDDETECTION and the other HP variables that are not
                ' read here have no effect, unlike in AutoCAD.
                h.SetHatchPattern(HatchPatternType.PreDefined, v("HPNAME"))
                h.PatternScale = Convert.ToDouble(AcadApp.GetSystemVariable("HPSCALE"))
                h.PatternAngle = Convert.ToDouble(AcadApp.GetSystemVariable("HPANG")) * Math.PI / 180
                btr.AppendEntity(h)
                tr.AddNewlyCreatedDBObject(h, True)
                h.Associative = Convert.ToInt32(AcadApp.GetSystemVariable("HPASSOC")) <> 0
                For Each id In g
                    h.AppendLoop(HatchLoopTypes.Outermost, New ObjectIdCollection({id}))
                Next
                h.EvaluateHatch(True)
                Console.WriteLine(Environment.NewLine & "Hatch " & h.Handle.ToString() & " " & h.PatternName & ", area " & h.Area.ToString(CultureInfo.InvariantCulture))
            Next
            tr.Commit()
        End Using
    End Sub

    ' AutoCAD's PLINE, straight segments only.
    Private Sub Pline()
        Dim doc = AcadApp.DocumentManager.MdiActiveDocument, ed = doc.Editor, db = doc.Database
        Dim first = ed.GetPoint(vbLf & "Specify start point")
        If first.Status <> PromptStatus.OK Then Return
        Dim pts As New List(Of Point3d) From {first.Value}
        Dim closed = False
        Do
            Dim o As New PromptPointOptions(vbLf & "Specify next point") With {.AllowNone = True}
            If pts.Count >= 3 Then o.Keywords.Add("Close")
            Dim r = ed.GetPoint(o)
            If r.Status = PromptStatus.OK Then pts.Add(r.Value) : Continue Do
            closed = r.Status = PromptStatus.Keyword
            Exit Do
        Loop
        If pts.Count < 2 Then Return
        Using tr = db.TransactionManager.StartTransaction()
            Dim pl As New Polyline
            pl.SetDatabaseDefaults(db)
            For i = 0 To pts.Count - 1
                ' The Z of each point is dropped and no elevation is set, where AutoCAD's PLINE
                ' takes the elevation from the start point.
                pl.AddVertexAt(i, New Point2d(pts(i).X, pts(i).Y), 0, 0, 0)
            Next
            pl.Closed = closed
            Dim btr = DirectCast(tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite), BlockTableRecord)
            btr.AppendEntity(pl)
            tr.AddNewlyCreatedDBObject(pl, True)
            tr.Commit()
            Console.WriteLine(Environment.NewLine & "Polyline " & pl.Handle.ToString() & " with " & pts.Count & " vertices" & If(closed, ", closed", ""))
        End Using
    End Sub

    '--- driving forms ---

    Private Function TopForm() As Form
        Dim forms = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
        Return If(forms.LastOrDefault(Function(f) f.Modal), forms.LastOrDefault())
    End Function

    ' A control, menu item or other part of the form by its name (the form's own fields first,
    ' then the control tree), or a button by its text, or an unnamed control by its type (TextBox,
    ' ComboBox#2 for the second one).
    Private Function Find(f As Form, name As String) As Object
        Dim flags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase
        Dim t = f.GetType()
        ' Mono's IgnoreCase lookup folds only ASCII letters: a name such as ĮkeltiToolStripMenuItem2
        ' is found by its exact spelling first.
        While t IsNot Nothing AndAlso t IsNot GetType(Form)
            Dim p = If(t.GetProperty(name, (flags And Not BindingFlags.IgnoreCase) Or BindingFlags.DeclaredOnly), t.GetProperty(name, flags Or BindingFlags.DeclaredOnly))
            If p IsNot Nothing AndAlso p.GetIndexParameters().Length = 0 AndAlso GetType(System.ComponentModel.Component).IsAssignableFrom(p.PropertyType) Then
                Dim v = p.GetValue(f)
                If v IsNot Nothing Then Return v
            End If
            For Each fn In {name, "_" & name}
                Dim fld = If(t.GetField(fn, (flags And Not BindingFlags.IgnoreCase) Or BindingFlags.DeclaredOnly), t.GetField(fn, flags Or BindingFlags.DeclaredOnly))
                If fld IsNot Nothing AndAlso GetType(System.ComponentModel.Component).IsAssignableFrom(fld.FieldType) AndAlso fld.GetValue(f) IsNot Nothing Then Return fld.GetValue(f)
            Next
            t = t.BaseType
        End While
        Dim found = f.Controls.Find(name, True)
        If found.Length > 0 Then Return found(0)
        For Each ts In AllControls(f).OfType(Of ToolStrip)()
            Dim item = FindItem(ts.Items, name)
            If item IsNot Nothing Then Return item
        Next
        Return If(AllControls(f).FirstOrDefault(Function(c) TypeOf c Is ButtonBase AndAlso String.Equals(c.Text.Replace("&", ""), name, StringComparison.OrdinalIgnoreCase)),
                  Unnamed(f, name))
    End Function
    ' The n-th unnamed control of a type, in the order of the control tree: "TextBox", "ComboBox#2".
    Private Function Unnamed(f As Form, name As String) As Control
        Dim p = name.Split("#"c), n = 1
        If p.Length = 2 AndAlso Not Integer.TryParse(p(1), n) Then Return Nothing
        Return AllControls(f).Where(Function(c) c.Name = "" AndAlso c.GetType().Name = p(0)).Skip(n - 1).FirstOrDefault()
    End Function
    Private Function FindItem(items As ToolStripItemCollection, name As String) As ToolStripItem
        For Each it As ToolStripItem In items
            If String.Equals(it.Name, name, StringComparison.OrdinalIgnoreCase) Then Return it
            Dim dd = TryCast(it, ToolStripDropDownItem)
            If dd IsNot Nothing Then
                Dim sub1 = FindItem(dd.DropDownItems, name)
                If sub1 IsNot Nothing Then Return sub1
            End If
        Next
        Return Nothing
    End Function
    Private Function AllControls(c As Control) As IEnumerable(Of Control)
        Dim res As New List(Of Control)
        For Each x As Control In c.Controls
            res.Add(x)
            res.AddRange(AllControls(x))
        Next
        Return res
    End Function
    Private Sub Raise(target As Object, method As String, arg As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {arg.GetType()}, Nothing).Invoke(target, {arg})
    End Sub

    Private Sub Drive(line As String)
        Try
            DriveForm(line)
        Catch ex As System.Exception
            Report(ex)
        End Try
    End Sub

    Private Sub DriveForm(line As String)
        Dim f = TopForm()
        If f Is Nothing Then Console.WriteLine("No form is open for " & line) : Return
        Dim parts = line.Substring(1).Split({" "c}, 3, StringSplitOptions.RemoveEmptyEntries)
        Dim verb = If(parts.Length > 0, parts(0).ToLowerInvariant(), "")
        Dim target As Object = Nothing
        If parts.Length > 1 AndAlso verb <> "shot" Then
            target = Find(f, parts(1))
            If target Is Nothing Then Console.WriteLine("No control """ & parts(1) & """ on " & f.Name) : Return
        End If
        Dim arg = If(parts.Length > 2, parts(2), "")
        Select Case verb
            Case "set" : SetValue(target, arg)
            Case "click"
                If TypeOf target Is ToolStripItem Then
                    DirectCast(target, ToolStripItem).PerformClick()
                ElseIf TypeOf target Is Control AndAlso Not DirectCast(target, Control).Enabled Then
                    Console.WriteLine(parts(1) & " is disabled")
                Else
                    Raise(target, "OnClick", EventArgs.Empty)
                End If
            Case "dblclick"
                Raise(target, "OnDoubleClick", EventArgs.Empty)
                Raise(target, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
            Case "select" : SelectIndex(target, Integer.Parse(arg, CultureInfo.InvariantCulture))
            Case "check"
                Dim a = arg.Split(" "c), turnOn = a.Length < 2 OrElse a(1).ToLowerInvariant() <> "off"
                Dim i = Integer.Parse(a(0), CultureInfo.InvariantCulture)
                If TypeOf target Is CheckedListBox Then
                    DirectCast(target, CheckedListBox).SetItemChecked(i, turnOn)
                ElseIf TypeOf target Is ListView Then
                    DirectCast(target, ListView).Items(i).Checked = turnOn
                Else
                    Console.WriteLine(parts(1) & " has no checked items")
                End If
            Case "key"
                Dim k = DirectCast([Enum].Parse(GetType(Keys), arg, True), Keys)
                Raise(target, "OnKeyDown", New KeyEventArgs(k))
                Dim ch = If(k = Keys.Enter, ChrW(13), If(k = Keys.Escape, ChrW(27), If(k = Keys.Back, ChrW(8), If(k = Keys.Tab, ChrW(9), ChrW(0)))))
                If ch <> ChrW(0) Then Raise(target, "OnKeyPress", New KeyPressEventArgs(ch))
                Raise(target, "OnKeyUp", New KeyEventArgs(k))
            Case "dump" : Dump(f, "")
            Case "shot"
                Dim file = line.Substring(1).Trim().Substring(4).Trim()
                Using bmp As New Bitmap(Math.Max(1, f.ClientSize.Width), Math.Max(1, f.ClientSize.Height))
                    Paint(f, f, bmp)
                    bmp.Save(file, Imaging.ImageFormat.Png)
                End Using
                Console.WriteLine("Saved " & file)
            Case "close" : f.Close()
            Case Else : Console.WriteLine("Unknown form command: " & line)
        End Select
    End Sub

    ' Mono's DrawToBitmap paints one control without its children, so each visible child is
    ' painted over its parent at its place in the form.
    Private Sub Paint(f As Form, c As Control, bmp As Bitmap)
        Dim origin = f.PointToClient(c.PointToScreen(Point.Empty))
        If c.Width > 0 AndAlso c.Height > 0 Then c.DrawToBitmap(bmp, New Rectangle(origin, c.Size))
        ' Mono paints a combo box without its text: the text is written over it.
        If TypeOf c Is ComboBox AndAlso c.Text <> "" Then
            Using g = Graphics.FromImage(bmp)
                TextRenderer.DrawText(g, c.Text, c.Font, New Rectangle(origin.X + 3, origin.Y, c.Width - 20, c.Height), c.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End Using
        End If
        For i = c.Controls.Count - 1 To 0 Step -1
            If c.Controls(i).Visible Then Paint(f, c.Controls(i), bmp)
        Next
    End Sub

    Private Sub SetValue(target As Object, text As String)
        Select Case True
            Case TypeOf target Is ComboBox
                Dim cb = DirectCast(target, ComboBox)
                Dim idx = -1
                For i = 0 To cb.Items.Count - 1
                    If String.Equals(cb.GetItemText(cb.Items(i)), text, StringComparison.OrdinalIgnoreCase) Then idx = i : Exit For
                Next
                If idx >= 0 Then
                    cb.SelectedIndex = idx
                ElseIf cb.DropDownStyle = ComboBoxStyle.DropDownList Then
                    Console.WriteLine(cb.Name & " has no item """ & text & """")
                Else
                    cb.Text = text
                End If
            Case TypeOf target Is ListBox
                Dim lb = DirectCast(target, ListBox)
                Dim idx = Enumerable.Range(0, lb.Items.Count).Where(Function(i) lb.GetItemText(lb.Items(i)) = text).DefaultIfEmpty(-1).First()
                If idx < 0 Then Console.WriteLine(lb.Name & " has no item """ & text & """") Else lb.SelectedIndex = idx
            Case TypeOf target Is NumericUpDown
                DirectCast(target, NumericUpDown).Value = Decimal.Parse(text, CultureInfo.InvariantCulture)
            Case TypeOf target Is CheckBox
                DirectCast(target, CheckBox).Checked = IsOn(text)
            Case TypeOf target Is RadioButton
                DirectCast(target, RadioButton).Checked = IsOn(text)
            Case TypeOf target Is ToolStripMenuItem
                DirectCast(target, ToolStripMenuItem).Checked = IsOn(text)
            Case TypeOf target Is DateTimePicker
                DirectCast(target, DateTimePicker).Value = Date.Parse(text, CultureInfo.InvariantCulture)
            Case TypeOf target Is DataGridView
                Dim g = DirectCast(target, DataGridView)
                If g.CurrentCell Is Nothing Then Console.WriteLine(g.Name & " has no current cell") : Return
                g.CurrentCell.Value = text
            Case TypeOf target Is TreeView AndAlso target.GetType().GetProperty("SelectedPath") IsNot Nothing
                ' A folder dialog's tree (Mono's FolderBrowserDialog) selects a folder by its path.
                target.GetType().GetProperty("SelectedPath").SetValue(target, text)
            Case TypeOf target Is Control
                DirectCast(target, Control).Text = text
            Case TypeOf target Is ToolStripItem
                DirectCast(target, ToolStripItem).Text = text
            Case Else
                Console.WriteLine("Cannot set " & target.GetType().Name)
        End Select
    End Sub
    Private Function IsOn(text As String) As Boolean
        Return {"on", "true", "1", "yes", "checked"}.Contains(text.Trim().ToLowerInvariant())
    End Function

    Private Sub SelectIndex(target As Object, i As Integer)
        Select Case True
            Case TypeOf target Is ListControl
                DirectCast(target, ListControl).SelectedIndex = i
            Case TypeOf target Is ListView
                Dim lv = DirectCast(target, ListView)
                lv.SelectedItems.Clear()
                lv.Items(i).Selected = True
                lv.Items(i).Focused = True
                lv.FocusedItem = lv.Items(i)
            Case TypeOf target Is DataGridView
                Dim g = DirectCast(target, DataGridView)
                Dim col = g.Columns.Cast(Of DataGridViewColumn)().FirstOrDefault(Function(c) c.Visible)
                g.ClearSelection()
                If col IsNot Nothing Then g.CurrentCell = g.Rows(i).Cells(col.Index)
                g.Rows(i).Selected = True
            Case TypeOf target Is TabControl
                DirectCast(target, TabControl).SelectedIndex = i
            Case Else
                Console.WriteLine("Cannot select in " & target.GetType().Name)
        End Select
    End Sub

    ' Each control with its name, type and value; lists show their items.
    Private Sub Dump(c As Control, ind As String)
        If TypeOf c Is Form Then Console.WriteLine("form " & c.Name & " """ & c.Text & """" & MessageText(DirectCast(c, Form)))
        For Each x As Control In c.Controls
            Dim s = ind & "  " & x.Name & " (" & x.GetType().Name & ")"
            Select Case True
                Case TypeOf x Is CheckBox : s &= " checked=" & DirectCast(x, CheckBox).Checked & " """ & x.Text & """"
                Case TypeOf x Is RadioButton : s &= " checked=" & DirectCast(x, RadioButton).Checked & " """ & x.Text & """"
                Case TypeOf x Is NumericUpDown : s &= " value=" & DirectCast(x, NumericUpDown).Value.ToString(CultureInfo.InvariantCulture)
                Case TypeOf x Is ListControl
                    Dim lc = DirectCast(x, ListControl)
                    Dim items As IList = If(TypeOf x Is ComboBox, CType(DirectCast(x, ComboBox).Items, IList), DirectCast(x, ListBox).Items)
                    s &= " """ & x.Text & """ selected=" & lc.SelectedIndex & " items=[" & String.Join("|", items.Cast(Of Object)().Take(30).Select(Function(o) lc.GetItemText(o))) & If(items.Count > 30, "|...", "") & "]"
                    If TypeOf x Is CheckedListBox Then s &= " checked=[" & String.Join(",", DirectCast(x, CheckedListBox).CheckedIndices.Cast(Of Integer)()) & "]"
                Case TypeOf x Is ListView
                    Dim lv = DirectCast(x, ListView)
                    s &= " items=" & lv.Items.Count
                    For Each it As ListViewItem In lv.Items.Cast(Of ListViewItem)().Take(30)
                        s &= Environment.NewLine & ind & "    [" & it.Index & "]" & If(it.Selected, "*", "") & If(lv.CheckBoxes AndAlso it.Checked, "+", "") & " " & String.Join(" | ", it.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(si) si.Text))
                    Next
                Case TypeOf x Is DataGridView
                    Dim g = DirectCast(x, DataGridView)
                    s &= " rows=" & g.Rows.Count & " columns=" & String.Join("|", g.Columns.Cast(Of DataGridViewColumn)().Select(Function(col) col.Name))
                    For Each r As DataGridViewRow In g.Rows.Cast(Of DataGridViewRow)().Take(30)
                        s &= Environment.NewLine & ind & "    [" & r.Index & "]" & If(r.Selected, "*", "") & " " & String.Join(" | ", r.Cells.Cast(Of DataGridViewCell)().Select(Function(cell) Convert.ToString(cell.FormattedValue)))
                    Next
                Case TypeOf x Is TabControl : s &= " selected=" & DirectCast(x, TabControl).SelectedIndex
                Case TypeOf x Is DateTimePicker : s &= " value=" & DirectCast(x, DateTimePicker).Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                Case TypeOf x Is ToolStrip
                    s &= " items=[" & String.Join("|", DirectCast(x, ToolStrip).Items.Cast(Of ToolStripItem)().Select(Function(it) it.Name)) & "]"
                Case x.Text <> "" : s &= " """ & x.Text & """"
            End Select
            If Not x.Enabled Then s &= " disabled"
            Console.WriteLine(s)
            If Not (TypeOf x Is NumericUpDown OrElse TypeOf x Is DataGridView OrElse TypeOf x Is ComboBox) Then Dump(x, ind & "  ")
        Next
    End Sub
End Module

' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.EditorInput): the command line. Every prompt
' prints its message and takes its answer from the next typed line (see AcadStandIn.Session):
' a point as x,y[,z]; an object by its handle or "last"; a selection as handles, "all" or "last";
' an empty line for none; "cancel" or "esc" to cancel.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports AcadStandIn

Namespace Autodesk.AutoCAD.EditorInput

    Public Enum PromptStatus
        None = 5000
        Modeless = 5027
        Other = 5028
        OK = 5100
        Keyword = -5005
        Cancel = -5002
        [Error] = -5001
    End Enum

    Public Class Keyword
        Public Property GlobalName As String
        Public Property LocalName As String
        Public Property DisplayName As String
    End Class

    Public Class KeywordCollection
        Inherits List(Of Keyword)
        Public Overloads Sub Add(globalName As String)
            MyBase.Add(New Keyword With {.GlobalName = globalName, .LocalName = globalName, .DisplayName = globalName})
        End Sub
        ' The keyword the answer names: the whole name or a prefix that fits only one, without case.
        Friend Function Match(answer As String) As Keyword
            Dim exact = FirstOrDefault(Function(k) String.Equals(k.LocalName, answer, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(k.GlobalName, answer, StringComparison.OrdinalIgnoreCase))
            If exact IsNot Nothing Then Return exact
            Dim pre = Where(Function(k) k.LocalName.StartsWith(answer, StringComparison.OrdinalIgnoreCase)).ToList()
            Return If(pre.Count = 1, pre(0), Nothing)
        End Function
        Friend Function Text() As String
            If Count = 0 Then Return ""
            Return " [" & String.Join("/", Me.Select(Function(k) k.DisplayName)) & "]"
        End Function
    End Class

    Public MustInherit Class PromptOptions
        Public Property Message As String = ""
        Public ReadOnly Property Keywords As New KeywordCollection
        Protected Sub New(message As String)
            Me.Message = message
        End Sub
        Friend Function FullMessage() As String
            Dim m = If(Message, "")
            If Not m.Contains("[") Then m &= Keywords.Text()
            Return m.TrimEnd(":"c, " "c) & ": "
        End Function
    End Class

    Public Class PromptCornerOptions
        Inherits PromptOptions
        Public Property AllowNone As Boolean
        Protected Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class PromptPointOptions
        Inherits PromptCornerOptions
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class PromptStringOptions
        Inherits PromptOptions
        Public Property AllowSpaces As Boolean
        Public Property DefaultValue As String = ""
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class PromptKeywordOptions
        Inherits PromptOptions
        Public Property AllowNone As Boolean
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public MustInherit Class PromptNumericalOptions
        Inherits PromptOptions
        Public Property AllowNone As Boolean
        Public Property AllowZero As Boolean = True
        Public Property AllowNegative As Boolean = True
        Protected Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class PromptIntegerOptions
        Inherits PromptNumericalOptions
        Public Property LowerLimit As Integer = Integer.MinValue
        Public Property UpperLimit As Integer = Integer.MaxValue
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
        Public Property DefaultValue As Integer
    End Class

    Public Class PromptDoubleOptions
        Inherits PromptNumericalOptions
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
        Public Property DefaultValue As Double
    End Class

    Public Class PromptEntityOptions
        Inherits PromptOptions
        Public Property AllowNone As Boolean
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class PromptNestedEntityOptions
        Inherits PromptOptions
        Public Property AllowNone As Boolean
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class PromptSelectionOptions
        Public Property MessageForAdding As String = ""
        Public Property MessageForRemoval As String = ""
        Public Property SingleOnly As Boolean
        Public Property AllowDuplicates As Boolean
        Public Property AllowSubSelections As Boolean
    End Class

    Public Class PromptResult
        Public ReadOnly Property Status As PromptStatus
        Public ReadOnly Property StringResult As String
        Friend Sub New(status As PromptStatus, text As String)
            Me.Status = status : StringResult = text
        End Sub
        Public Overrides Function ToString() As String
            Return "(" & Status.ToString() & "," & StringResult & ")"
        End Function
    End Class

    Public Class PromptPointResult
        Inherits PromptResult
        Public ReadOnly Property Value As Point3d
        Friend Sub New(status As PromptStatus, text As String, Optional value As Point3d = Nothing)
            MyBase.New(status, text)
            Me.Value = value
        End Sub
    End Class

    Public Class PromptIntegerResult
        Inherits PromptResult
        Public ReadOnly Property Value As Integer
        Friend Sub New(status As PromptStatus, text As String, Optional value As Integer = 0)
            MyBase.New(status, text)
            Me.Value = value
        End Sub
    End Class

    Public Class PromptDoubleResult
        Inherits PromptResult
        Public ReadOnly Property Value As Double
        Friend Sub New(status As PromptStatus, text As String, Optional value As Double = 0)
            MyBase.New(status, text)
            Me.Value = value
        End Sub
    End Class

    Public Class PromptEntityResult
        Inherits PromptResult
        Public ReadOnly Property ObjectId As ObjectId
        Friend Sub New(status As PromptStatus, text As String, Optional id As ObjectId = Nothing)
            MyBase.New(status, text)
            ObjectId = id
        End Sub
    End Class

    Public Class PromptNestedEntityResult
        Inherits PromptEntityResult
        Friend Sub New(status As PromptStatus, text As String, Optional id As ObjectId = Nothing)
            MyBase.New(status, text, id)
        End Sub
    End Class

    Public Class PromptSelectionResult
        Public ReadOnly Property Status As PromptStatus
        Public ReadOnly Property Value As SelectionSet
        Friend Sub New(status As PromptStatus, value As SelectionSet)
            Me.Status = status : Me.Value = value
        End Sub
    End Class

    Public Class SelectedObject
        Public ReadOnly Property ObjectId As ObjectId
        Friend Sub New(id As ObjectId)
            ObjectId = id
        End Sub
    End Class

    Public Class SelectionSet
        Implements IEnumerable
        Private ReadOnly ids As List(Of ObjectId)
        Friend Sub New(list As List(Of ObjectId))
            ids = list
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return ids.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As SelectedObject
            Get
                Return New SelectedObject(ids(index))
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return ids.Select(Function(i) New SelectedObject(i)).ToList().GetEnumerator()
        End Function
    End Class

    ' Tests entities the way AutoCAD's filter lists do: DXF group codes with wildcard patterns
    ' (names without case) and -4 operators <AND <OR <NOT <XOR, the whole list AND-ed.
    Public Class SelectionFilter
        Private ReadOnly list As TypedValue()
        Public Sub New(value As TypedValue())
            list = If(value, New TypedValue() {})
        End Sub

        Friend Function Accepts(o As DBObject) As Boolean
            Dim pos = 0
            Dim res = Group(o, pos, "AND", Nothing)
            Return res
        End Function
        Private Function Group(o As DBObject, ByRef pos As Integer, op As String, closer As String) As Boolean
            Dim results As New List(Of Boolean)
            While pos < list.Length
                Dim tv = list(pos)
                pos += 1
                If tv.TypeCode = -4 Then
                    Dim s = CStr(tv.Value).Trim().ToUpperInvariant()
                    ' Any -4 string that begins with < opens a group here. So relational tests
                    ' such as "<" or "<=" fall through to the exception for an unknown operator,
                    ' and so does "!=" at the next branch. AutoCAD instead applies these operators
                    ' to the value that follows them.
                    If s.StartsWith("<") Then
                        Dim inner = s.Substring(1)
                        results.Add(Group(o, pos, inner, inner & ">"))
                        Continue While
                    ElseIf s.EndsWith(">") Then
                        If s <> closer Then Throw New Exception(ErrorStatus.InvalidInput, "filter operator " & s & " does not close " & If(closer, "the list"))
                        Exit While
                    Else
                        Throw New Exception(ErrorStatus.InvalidInput, "filter operator " & s & " is not held by the stand-in")
                    End If
                End If
                results.Add(Leaf(o, tv))
            End While
            Select Case op
                Case "AND" : Return results.All(Function(b) b)
                Case "OR" : Return results.Any(Function(b) b)
                Case "NOT" : Return Not results.All(Function(b) b)
                Case "XOR" : Return results.Where(Function(b) b).Count() = 1
            End Select
            Throw New Exception(ErrorStatus.InvalidInput, "filter operator <" & op)
        End Function
        Private Shared Function Leaf(o As DBObject, tv As TypedValue) As Boolean
            If tv.TypeCode = 1001 Then Return o.GetXDataForApplication(CStr(tv.Value)) IsNot Nothing OrElse
                (CStr(tv.Value).IndexOfAny("*?#@,".ToCharArray()) >= 0 AndAlso AnyXDataApp(o, CStr(tv.Value)))
            Dim v = o.DxfValue(tv.TypeCode)
            If v Is Nothing Then Return False
            If TypeOf tv.Value Is String Then Return Wild(CStr(v), CStr(tv.Value))
            Try
                Return Convert.ToDouble(v) = Convert.ToDouble(tv.Value)
            Catch ex As InvalidCastException
                Return False
            End Try
        End Function
        Private Shared Function AnyXDataApp(o As DBObject, pattern As String) As Boolean
            Return o.XD.Any(Function(t) t.TypeCode = 1001 AndAlso Wild(CStr(t.Value), pattern))
        End Function
        ' AutoCAD wildcards: * ? # @ . ~ [..] and ` escape, several patterns split by commas.
        Friend Shared Function Wild(text As String, pattern As String) As Boolean
            For Each p In Regex.Split(pattern, "(?<!`),")
                Dim neg = p.StartsWith("~")
                If neg Then p = p.Substring(1)
                Dim rx As New Text.StringBuilder("^")
                Dim i = 0
                While i < p.Length
                    Dim ch = p(i)
                    Select Case ch
                        Case "`"c
                            i += 1
                            If i < p.Length Then rx.Append(Regex.Escape(p(i).ToString()))
                        Case "*"c : rx.Append(".*")
                        Case "?"c : rx.Append(".")
                        Case "#"c : rx.Append("[0-9]")
                        Case "@"c : rx.Append("\p{L}")
                        Case "."c : rx.Append("[^\p{L}\p{N}]")
                        Case "["c
                            Dim j = p.IndexOf("]"c, i)
                            If j < 0 Then rx.Append("\[") Else rx.Append("[" & p.Substring(i + 1, j - i - 1).Replace("~", "^") & "]") : i = j
                        Case Else : rx.Append(Regex.Escape(ch.ToString()))
                    End Select
                    i += 1
                End While
                rx.Append("$")
                Dim m = Regex.IsMatch(If(text, ""), rx.ToString(), RegexOptions.IgnoreCase)
                If m Xor neg Then Return True
            Next
            Return False
        End Function
    End Class

    Public Class EditorUserInteraction
        Inherits DisposableWrapper
        Public Sub [End]()
        End Sub
    End Class

    Public NotInheritable Class Editor
        Private ReadOnly doc As Document
        ''' <summary>
        ''' The view starts fixed, centered on 0,0 and 420 wide by 297 high, and changes only
        ''' through SetCurrentView. In AutoCAD, GetCurrentView reports the active viewport of the
        ''' drawing.
        ''' </summary>
        Private view As New ViewTableRecord With {.CenterPoint = New Point2d(0, 0), .Height = 297, .Width = 420}
        Private implied As ObjectId() = {}

        Friend Sub New(d As Document)
            doc = d
        End Sub
        Private ReadOnly Property Db As Database
            Get
                Return doc.Database
            End Get
        End Property

        Public Sub WriteMessage(message As String)
            Console.Write(message)
        End Sub

        ' Prints the prompt and reads the answer: Nothing at the end of input or for a cancel word.
        Private Function Ask(message As String) As String
            Console.Write(message.Replace(vbLf, Environment.NewLine))
            Dim s = Session.NextInput()
            If s Is Nothing Then Return Nothing
            s = s.Trim()
            If s.Equals("cancel", StringComparison.OrdinalIgnoreCase) OrElse s.Equals("esc", StringComparison.OrdinalIgnoreCase) Then Return Nothing
            Return s
        End Function
        Private Sub Say(text As String)
            Console.WriteLine(text)
        End Sub

        Friend Shared Function ParsePoint(s As String, ByRef p As Point3d) As Boolean
            Dim parts = s.Split(","c)
            If parts.Length < 2 OrElse parts.Length > 3 Then Return False
            Dim v(2) As Double
            For i = 0 To parts.Length - 1
                If Not Double.TryParse(parts(i).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, v(i)) Then Return False
            Next
            p = New Point3d(v(0), v(1), v(2))
            Return True
        End Function

        Public Function GetPoint(message As String) As PromptPointResult
            Return GetPoint(New PromptPointOptions(message))
        End Function
        Public Function GetPoint(options As PromptPointOptions) As PromptPointResult
            Do
                Dim s = Ask(options.FullMessage())
                If s Is Nothing Then Return New PromptPointResult(PromptStatus.Cancel, "")
                If s = "" Then
                    If options.AllowNone Then Return New PromptPointResult(PromptStatus.None, "")
                    Say("Requires a point.") : Continue Do
                End If
                Dim p As Point3d
                If ParsePoint(s, p) Then Return New PromptPointResult(PromptStatus.OK, "", p)
                Dim k = options.Keywords.Match(s)
                If k IsNot Nothing Then Return New PromptPointResult(PromptStatus.Keyword, k.GlobalName)
                Say("Invalid point.")
            Loop
        End Function

        ' The text as typed (up to the first space unless AllowSpaces).
        Public Function GetString(options As PromptStringOptions) As PromptResult
            Dim s = Ask(options.FullMessage())
            If s Is Nothing Then Return New PromptResult(PromptStatus.Cancel, "")
            If Not options.AllowSpaces Then s = s.Split(" "c)(0)
            Return New PromptResult(PromptStatus.OK, s)
        End Function

        Public Function GetKeywords(options As PromptKeywordOptions) As PromptResult
            Do
                Dim s = Ask(options.FullMessage())
                If s Is Nothing Then Return New PromptResult(PromptStatus.Cancel, "")
                If s = "" Then
                    If options.AllowNone Then Return New PromptResult(PromptStatus.None, "")
                    Say("Requires one of the keywords.") : Continue Do
                End If
                Dim k = options.Keywords.Match(s)
                If k IsNot Nothing Then Return New PromptResult(PromptStatus.OK, k.GlobalName)
                Say("Invalid option keyword.")
            Loop
        End Function

        ' A number within the limits; a keyword of the options gives PromptStatus.Keyword.
        Public Function GetInteger(options As PromptIntegerOptions) As PromptIntegerResult
            Do
                Dim s = Ask(options.FullMessage())
                If s Is Nothing Then Return New PromptIntegerResult(PromptStatus.Cancel, "")
                If s = "" Then
                    If options.AllowNone Then Return New PromptIntegerResult(PromptStatus.None, "")
                    Say("Requires an integer value.") : Continue Do
                End If
                Dim v As Integer
                If Integer.TryParse(s, NumberStyles.Integer, CultureInfo.InvariantCulture, v) Then
                    If v = 0 AndAlso Not options.AllowZero Then Say("Value must not be zero.") : Continue Do
                    If v < 0 AndAlso Not options.AllowNegative Then Say("Value must be positive.") : Continue Do
                    If v < options.LowerLimit OrElse v > options.UpperLimit Then Say("Value must be between " & options.LowerLimit & " and " & options.UpperLimit & ".") : Continue Do
                    Return New PromptIntegerResult(PromptStatus.OK, "", v)
                End If
                Dim k = options.Keywords.Match(s)
                If k IsNot Nothing Then Return New PromptIntegerResult(PromptStatus.Keyword, k.GlobalName)
                Say("Requires an integer value.")
            Loop
        End Function

        Public Function GetDouble(options As PromptDoubleOptions) As PromptDoubleResult
            Do
                Dim s = Ask(options.FullMessage())
                If s Is Nothing Then Return New PromptDoubleResult(PromptStatus.Cancel, "")
                If s = "" Then
                    If options.AllowNone Then Return New PromptDoubleResult(PromptStatus.None, "")
                    Say("Requires a number.") : Continue Do
                End If
                Dim v As Double
                If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, v) Then
                    If v = 0 AndAlso Not options.AllowZero Then Say("Value must not be zero.") : Continue Do
                    If v < 0 AndAlso Not options.AllowNegative Then Say("Value must be positive.") : Continue Do
                    Return New PromptDoubleResult(PromptStatus.OK, "", v)
                End If
                Dim k = options.Keywords.Match(s)
                If k IsNot Nothing Then Return New PromptDoubleResult(PromptStatus.Keyword, k.GlobalName)
                Say("Requires a number.")
            Loop
        End Function

        ' An object named by its handle (hex) or "last" (the newest entity), if it lives.
        Private Function PickObject(s As String) As ObjectId
            Dim id As ObjectId
            If s.Equals("last", StringComparison.OrdinalIgnoreCase) Then
                id = Session.LastEntity(Db)
            Else
                Dim h As Long, e As IdEntry = Nothing
                If Not Long.TryParse(s, NumberStyles.HexNumber, CultureInfo.InvariantCulture, h) OrElse Not Db.Entries.TryGetValue(h, e) Then Return ObjectId.Null
                id = New ObjectId(e)
            End If
            If Not TypeOf id.Live Is Entity Then Return ObjectId.Null
            Return id
        End Function

        Public Function GetEntity(options As PromptEntityOptions) As PromptEntityResult
            Do
                Dim s = Ask(options.FullMessage())
                If s Is Nothing Then Return New PromptEntityResult(PromptStatus.Cancel, "")
                ' AllowNone is not read here, so an empty answer gives PromptStatus.None whatever
                ' it holds. AutoCAD gives None for an empty answer only when AllowNone is set.
                If s = "" Then Return New PromptEntityResult(PromptStatus.None, "")
                Dim id = PickObject(s)
                If id.IsNull OrElse TypeOf id.Live Is AttributeReference Then Say("No object found.") : Continue Do
                Return New PromptEntityResult(PromptStatus.OK, "", id)
            Loop
        End Function

        ' As GetEntity, but an attribute of a block reference may be named by its own handle.
        Public Function GetNestedEntity(options As PromptNestedEntityOptions) As PromptNestedEntityResult
            Do
                Dim s = Ask(options.FullMessage())
                If s Is Nothing Then Return New PromptNestedEntityResult(PromptStatus.Cancel, "")
                ' As in GetEntity, an empty answer gives None here even when AllowNone is false,
                ' unlike AutoCAD, which gives None only when AllowNone is set.
                If s = "" Then Return New PromptNestedEntityResult(PromptStatus.None, "")
                Dim id = PickObject(s)
                If id.IsNull Then Say("No object found.") : Continue Do
                Return New PromptNestedEntityResult(PromptStatus.OK, "", id)
            Loop
        End Function

        ' The entities of model space and of every paper layout (not those inside block definitions).
        Private Function SpaceEntities(currentOnly As Boolean) As List(Of ObjectId)
            Dim res As New List(Of ObjectId)
            Dim bt = Db.Obj(Of BlockTable)(Db.BlockTableId)
            For Each bid In bt.Recs
                Dim btr = TryCast(bid.Live, BlockTableRecord)
                If btr Is Nothing OrElse Not btr.IsLayout Then Continue For
                If currentOnly AndAlso bid <> Db.CurrentSpaceId Then Continue For
                res.AddRange(btr.Ents.Where(Function(i) i.Live IsNot Nothing))
            Next
            Return res
        End Function
        Private Shared Function Result(ids As List(Of ObjectId)) As PromptSelectionResult
            If ids.Count = 0 Then Return New PromptSelectionResult(PromptStatus.Error, Nothing)
            Return New PromptSelectionResult(PromptStatus.OK, New SelectionSet(ids))
        End Function

        Public Function SelectAll(filter As SelectionFilter) As PromptSelectionResult
            Return Result(SpaceEntities(False).Where(Function(i) filter Is Nothing OrElse filter.Accepts(i.Live)).ToList())
        End Function

        Public Function GetSelection(filter As SelectionFilter) As PromptSelectionResult
            Return GetSelection(New PromptSelectionOptions, filter)
        End Function
        Public Function GetSelection(options As PromptSelectionOptions) As PromptSelectionResult
            Return GetSelection(options, Nothing)
        End Function
        ' Handles separated by spaces, "all" (the current space) or "last"; objects the filter
        ' refuses are left out. A command flagged UsePickSet takes the pick-first selection instead.
        Public Function GetSelection(options As PromptSelectionOptions, filter As SelectionFilter) As PromptSelectionResult
            If (Session.CommandFlags And CommandFlags.UsePickSet) <> 0 AndAlso implied.Any(Function(i) i.Live IsNot Nothing) Then
                Dim pick = implied.Where(Function(i) i.Live IsNot Nothing AndAlso (filter Is Nothing OrElse filter.Accepts(i.Live))).ToList()
                implied = {}
                Say(pick.Count & " found (pick-first selection)")
                Return Result(pick)
            End If
            ' One typed line ends the selection here: its handles are taken and the result is
            ' returned. AutoCAD keeps asking for more objects until the answer is empty.
            Do
                Dim m = If(options.MessageForAdding <> "", options.MessageForAdding, vbLf & "Select objects")
                Dim s = Ask(m.TrimEnd(":"c, " "c) & ": ")
                If s Is Nothing Then Return New PromptSelectionResult(PromptStatus.Cancel, Nothing)
                If s = "" Then Return New PromptSelectionResult(PromptStatus.Error, Nothing)
                Dim ids As New List(Of ObjectId), bad = False
                For Each w In s.Split({" "c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                    If w.Equals("all", StringComparison.OrdinalIgnoreCase) Then
                        ids.AddRange(SpaceEntities(True))
                    Else
                        Dim id = PickObject(w)
                        If id.IsNull OrElse TypeOf id.Live Is AttributeReference Then Say("No object found: " & w) : bad = True : Continue For
                        ids.Add(id)
                    End If
                Next
                If bad AndAlso ids.Count = 0 Then Continue Do
                If Not options.AllowDuplicates Then ids = ids.Distinct().ToList()
                Dim kept = ids.Where(Function(i) filter Is Nothing OrElse filter.Accepts(i.Live)).ToList()
                If kept.Count < ids.Count Then Say((ids.Count - kept.Count) & " were filtered out.")
                If options.SingleOnly AndAlso kept.Count > 1 Then kept = kept.Take(1).ToList()
                Say(kept.Count & " found")
                Return Result(kept)
            Loop
        End Function

        ' The objects show selected (gripped) in the drawing: here their handles are printed.
        Public Sub SetImpliedSelection(selectedObjects As ObjectId())
            implied = If(selectedObjects, New ObjectId() {})
            Say("Selected: " & String.Join(" ", implied.Select(Function(i) i.Handle.ToString())))
        End Sub

        Public Function GetCurrentView() As ViewTableRecord
            Return New ViewTableRecord With {.CenterPoint = view.CenterPoint, .Height = view.Height, .Width = view.Width,
                .Target = view.Target, .ViewDirection = view.ViewDirection, .ViewTwist = view.ViewTwist}
        End Function
        Public Sub SetCurrentView(value As ViewTableRecord)
            view = New ViewTableRecord With {.CenterPoint = value.CenterPoint, .Height = value.Height, .Width = value.Width,
                .Target = value.Target, .ViewDirection = value.ViewDirection, .ViewTwist = value.ViewTwist}
        End Sub
        ''' <summary>
        ''' Does nothing in this stub, unlike AutoCAD, which regenerates the drawing display.
        ''' </summary>
        Public Sub Regen()
        End Sub
        ''' <summary>
        ''' The window handle is ignored, and EditorUserInteraction.End does nothing. In AutoCAD,
        ''' that window is hidden while the user works in the drawing and shown again at End.
        ''' </summary>
        Public Function StartUserInteraction(hwnd As IntPtr) As EditorUserInteraction
            Return New EditorUserInteraction
        End Function
    End Class

End Namespace

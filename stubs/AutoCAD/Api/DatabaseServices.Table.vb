' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.DatabaseServices.Table): a table of cells
' with row heights, column widths, row styles, merged ranges, and inserted/deleted rows/columns.
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime

Namespace Autodesk.AutoCAD.DatabaseServices

    Friend Class CellData
        Friend Text As String = ""
        Friend Align As Integer
        Friend Borders As String = ""
        Friend Function Copy() As CellData
            Return New CellData With {.Align = Align, .Borders = Borders}
        End Function
    End Class

    Friend Structure MergeRange
        Friend R1 As Integer, C1 As Integer, R2 As Integer, C2 As Integer
    End Structure

    Public Class CellBorder
        Private ReadOnly range As CellRange, side As String
        Friend Sub New(r As CellRange, s As String)
            range = r : side = s
        End Sub
        Public Property IsVisible As Boolean
            Get
                Return Not range.Table.Cell(range.TopRow, range.LeftColumn).Borders.Contains("-" & side)
            End Get
            Set(value As Boolean)
                For Each c In range.AllCells()
                    c.Borders = c.Borders.Replace("-" & side, "")
                    If Not value Then c.Borders &= "-" & side
                Next
            End Set
        End Property
    End Class

    Public Class CellBorders
        Private ReadOnly range As CellRange
        Friend Sub New(r As CellRange)
            range = r
        End Sub
        ''' <summary>
        ''' Only the bottom edge is offered in this stub. AutoCAD's CellBorders also exposes the
        ''' top, left and right edges, among others.
        ''' </summary>
        Public ReadOnly Property Bottom As CellBorder
            Get
                Return New CellBorder(range, "B")
            End Get
        End Property
    End Class

    ' A rectangle of a table's cells; Cell, Row and Column are ranges too.
    Public Class CellRange
        Friend ReadOnly Table As Table
        Private ReadOnly r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer
        Friend Sub New(t As Table, topRow As Integer, leftColumn As Integer, bottomRow As Integer, rightColumn As Integer)
            If topRow < 0 OrElse leftColumn < 0 OrElse bottomRow >= t.RowH.Count OrElse rightColumn >= t.ColW.Count OrElse topRow > bottomRow OrElse leftColumn > rightColumn Then
                Throw New Exception(ErrorStatus.InvalidIndex, String.Format("cells {0},{1}..{2},{3} of a {4}x{5} table", topRow, leftColumn, bottomRow, rightColumn, t.RowH.Count, t.ColW.Count))
            End If
            Table = t : r1 = topRow : c1 = leftColumn : r2 = bottomRow : c2 = rightColumn
        End Sub
        Public Shared Function Create(table As Table, topRow As Integer, leftColumn As Integer, bottomRow As Integer, rightColumn As Integer) As CellRange
            Return New CellRange(table, topRow, leftColumn, bottomRow, rightColumn)
        End Function
        Public ReadOnly Property TopRow As Integer
            Get
                Return r1
            End Get
        End Property
        Public ReadOnly Property LeftColumn As Integer
            Get
                Return c1
            End Get
        End Property
        Public ReadOnly Property BottomRow As Integer
            Get
                Return r2
            End Get
        End Property
        Public ReadOnly Property RightColumn As Integer
            Get
                Return c2
            End Get
        End Property
        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(Table, row, column)
            End Get
        End Property
        Friend Function AllCells() As IEnumerable(Of CellData)
            Dim res As New List(Of CellData)
            For r = r1 To r2
                For c = c1 To c2
                    res.Add(Table.Cell(r, c))
                Next
            Next
            Return res
        End Function
        ' The cell style of the range's rows (_TITLE, _HEADER, _DATA).
        Public Property Style As String
            Get
                Return Table.RowStyle(r1)
            End Get
            Set(value As String)
                ' Style is kept per row, so setting it on a single cell or column range restyles
                ' every row that range touches. AutoCAD keeps a cell style for each cell instead,
                ' so there the change stays inside the range.
                For r = r1 To r2
                    Table.RowStyle(r) = value
                Next
            End Set
        End Property
        Public Property Alignment As CellAlignment
            Get
                Return CType(Table.Cell(r1, c1).Align, CellAlignment)
            End Get
            Set(value As CellAlignment)
                For Each c In AllCells()
                    c.Align = value
                Next
            End Set
        End Property
        Public ReadOnly Property Borders As CellBorders
            Get
                Return New CellBorders(Me)
            End Get
        End Property
    End Class

    Public Class Cell
        Inherits CellRange
        Friend Sub New(t As Table, row As Integer, column As Integer)
            MyBase.New(t, row, column, row, column)
        End Sub
        Public Property TextString As String
            Get
                Return Table.Cell(TopRow, LeftColumn).Text
            End Get
            Set(value As String)
                Table.Cell(TopRow, LeftColumn).Text = If(value, "")
            End Set
        End Property
        Public Property Value As Object
            Get
                Return TextString
            End Get
            Set(v As Object)
                ' Only the text form of the value is stored, so reading Value back always gives a
                ' string formatted in the current culture. AutoCAD keeps the value's own type, so
                ' a number set here comes back as a number there.
                TextString = Convert.ToString(v, Globalization.CultureInfo.CurrentCulture)
            End Set
        End Property
    End Class

    Public Class Row
        Inherits CellRange
        Friend Sub New(t As Table, index As Integer)
            MyBase.New(t, index, 0, index, t.ColW.Count - 1)
        End Sub
        Public Property Height As Double
            Get
                Return Table.RowH(TopRow)
            End Get
            Set(value As Double)
                Table.RowH(TopRow) = value
            End Set
        End Property
    End Class

    Public Class Column
        Inherits CellRange
        Friend Sub New(t As Table, index As Integer)
            MyBase.New(t, 0, index, t.RowH.Count - 1, index)
        End Sub
        Public Property Width As Double
            Get
                Return Table.ColW(LeftColumn)
            End Get
            Set(value As Double)
                Table.ColW(LeftColumn) = value
            End Set
        End Property
    End Class

    Public Class RowsCollection
        Private ReadOnly t As Table
        Friend Sub New(table As Table)
            t = table
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return t.RowH.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return New Row(t, index)
            End Get
        End Property
    End Class

    Public Class ColumnsCollection
        Private ReadOnly t As Table
        Friend Sub New(table As Table)
            t = table
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return t.ColW.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return New Column(t, index)
            End Get
        End Property
    End Class

    ' A new table has one row and one column; the insertion point is its top-left corner. As in
    ' AutoCAD, a table is a block reference (Position, Bounds through BlockReference).
    Public Class Table
        Inherits BlockReference
        Friend RowH As New List(Of Double) From {1}
        Friend RowStyle As New List(Of String) From {"_TITLE"}
        Friend ColW As New List(Of Double) From {2.5}
        Friend Data As New List(Of List(Of CellData)) From {New List(Of CellData) From {New CellData}}
        Friend Merges As New List(Of MergeRange)
        Friend StyleId As ObjectId
        Public Sub New()
            MyBase.New(Point3d.Origin, ObjectId.Null)
        End Sub

        Friend Function Cell(r As Integer, c As Integer) As CellData
            Return Data(r)(c)
        End Function
        Public ReadOnly Property Cells As CellRange
            Get
                Return New CellRange(Me, 0, 0, RowH.Count - 1, ColW.Count - 1)
            End Get
        End Property
        Public ReadOnly Property Rows As RowsCollection
            Get
                Return New RowsCollection(Me)
            End Get
        End Property
        Public ReadOnly Property Columns As ColumnsCollection
            Get
                Return New ColumnsCollection(Me)
            End Get
        End Property
        Public Property TableStyle As ObjectId
            Get
                Return If(StyleId.IsNull AndAlso Db IsNot Nothing, Db.Tablestyle, StyleId)
            End Get
            Set(value As ObjectId)
                StyleId = value
            End Set
        End Property
        Friend ReadOnly Property TableStyleName As String
            Get
                Return If(TryCast(TableStyle.Obj, TableStyle)?.Name, "")
            End Get
        End Property
        Public ReadOnly Property Width As Double
            Get
                Return ColW.Sum()
            End Get
        End Property
        Public ReadOnly Property Height As Double
            Get
                Return RowH.Sum()
            End Get
        End Property

        Private Sub CheckInsert(index As Integer, count As Integer, size As Integer)
            If index < 0 OrElse index > size OrElse count < 1 Then Throw New Exception(ErrorStatus.InvalidIndex, "insert at " & index & " of " & size)
        End Sub
        Private Sub AddRows(row As Integer, height As Double, style As String, template As List(Of CellData), numRows As Integer)
            For k = 0 To numRows - 1
                RowH.Insert(row, height) : RowStyle.Insert(row, style)
                Data.Insert(row, ColW.Select(Function(w, c) If(template Is Nothing, New CellData, template(c).Copy())).ToList())
            Next
            ShiftMerges(True, row, numRows)
        End Sub
        Public Sub InsertRows(row As Integer, height As Double, numRows As Integer)
            CheckInsert(row, numRows, RowH.Count)
            AddRows(row, height, "_DATA", Nothing, numRows)
        End Sub
        Public Sub InsertRowsAndInherit(index As Integer, inheritFrom As Integer, numRows As Integer)
            CheckInsert(index, numRows, RowH.Count)
            If inheritFrom < 0 OrElse inheritFrom >= RowH.Count Then Throw New Exception(ErrorStatus.InvalidIndex, "inherit from " & inheritFrom)
            AddRows(index, RowH(inheritFrom), RowStyle(inheritFrom), Data(inheritFrom), numRows)
        End Sub
        Public Sub DeleteRows(row As Integer, numRows As Integer)
            If row < 0 OrElse numRows < 1 OrElse row + numRows > RowH.Count OrElse numRows >= RowH.Count Then Throw New Exception(ErrorStatus.InvalidIndex, "delete rows " & row & "+" & numRows & " of " & RowH.Count)
            RowH.RemoveRange(row, numRows) : RowStyle.RemoveRange(row, numRows) : Data.RemoveRange(row, numRows)
            ShiftMerges(True, row, -numRows)
        End Sub
        Public Sub InsertColumns(col As Integer, width As Double, numCols As Integer)
            CheckInsert(col, numCols, ColW.Count)
            For k = 0 To numCols - 1
                ColW.Insert(col, width)
                For Each r In Data
                    r.Insert(col, New CellData)
                Next
            Next
            ShiftMerges(False, col, numCols)
        End Sub
        Public Sub InsertColumnsAndInherit(col As Integer, inheritFrom As Integer, numCols As Integer)
            CheckInsert(col, numCols, ColW.Count)
            If inheritFrom < 0 OrElse inheritFrom >= ColW.Count Then Throw New Exception(ErrorStatus.InvalidIndex, "inherit from " & inheritFrom)
            Dim w = ColW(inheritFrom)
            Dim copies = Data.Select(Function(r) r(inheritFrom).Copy()).ToList()
            For k = 0 To numCols - 1
                ColW.Insert(col, w)
                For i = 0 To Data.Count - 1
                    Data(i).Insert(col, copies(i).Copy())
                Next
            Next
            ShiftMerges(False, col, numCols)
        End Sub
        ' Moves merged ranges past an insertion or deletion; ranges that lose cells are unmerged.
        Private Sub ShiftMerges(rows As Boolean, at As Integer, n As Integer)
            Dim res As New List(Of MergeRange)
            For Each m In Merges
                Dim a = If(rows, m.R1, m.C1), b = If(rows, m.R2, m.C2)
                If n > 0 Then
                    If a >= at Then a += n : b += n Else If b >= at Then b += n
                Else
                    Dim d = -n
                    If b < at Then
                    ElseIf a >= at + d Then
                        a -= d : b -= d
                    Else
                        Continue For
                    End If
                End If
                If rows Then m.R1 = a : m.R2 = b Else m.C1 = a : m.C2 = b
                res.Add(m)
            Next
            Merges = res
        End Sub
        Private Shared Function Overlaps(m As MergeRange, r As CellRange) As Boolean
            Return m.R1 <= r.BottomRow AndAlso m.R2 >= r.TopRow AndAlso m.C1 <= r.RightColumn AndAlso m.C2 >= r.LeftColumn
        End Function
        Public Sub MergeCells(range As CellRange)
            Merges.RemoveAll(Function(m) Overlaps(m, range))
            Merges.Add(New MergeRange With {.R1 = range.TopRow, .C1 = range.LeftColumn, .R2 = range.BottomRow, .C2 = range.RightColumn})
        End Sub
        Public Sub UnmergeCells(range As CellRange)
            Merges.RemoveAll(Function(m) Overlaps(m, range))
        End Sub

        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "ACAD_TABLE"
            End Get
        End Property
        Friend Overrides Function Extents() As Extents3d?
            Return New Extents3d(New Point3d(Position.X, Position.Y - Height, Position.Z), New Point3d(Position.X + Width, Position.Y, Position.Z))
        End Function
    End Class

End Namespace

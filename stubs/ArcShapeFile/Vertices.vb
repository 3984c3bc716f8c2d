' Stands in for the ArcShapeFile .NET library (the vertices and parts of the current record),
' with only the members that the plug-in calls.

Namespace ArcShapeFile

    ''' <summary>
    ''' One vertex of the current record.
    ''' </summary>
    Public Class Vertex
        Public ReadOnly Property X_Cord As Double
        Public ReadOnly Property Y_Cord As Double

        Friend Sub New(x As Double, y As Double)
            X_Cord = x
            Y_Cord = y
        End Sub
    End Class

    ''' <summary>
    ''' One part (ring or line) of the current record: the first and the last index of its
    ''' vertices in Vertices, both inclusive.
    ''' </summary>
    Public Class Part
        Public ReadOnly Property Begins As Integer
        Public ReadOnly Property Ends As Integer

        Friend Sub New(begins As Integer, ends As Integer)
            Me.Begins = begins
            Me.Ends = ends
        End Sub
    End Class

    ''' <summary>
    ''' The vertices of the current record, in part order. Writing: Add appends to the current
    ''' part and NewPart starts the next one.
    ''' </summary>
    Public Class Vertices
        Private ReadOnly list As New List(Of Vertex)
        ' Index in list of the first vertex of each part.
        Private ReadOnly starts As New List(Of Integer)
        Private partPending As Boolean

        Default Public ReadOnly Property Item(index As Integer) As Vertex
            Get
                Return list(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Public Sub Add(x As Double, y As Double)
            If starts.Count = 0 OrElse partPending Then
                starts.Add(list.Count)
                partPending = False
            End If
            list.Add(New Vertex(x, y))
        End Sub

        ''' <summary>
        ''' The next vertex added starts a new part.
        ''' </summary>
        Public Sub NewPart()
            partPending = True
        End Sub

        Friend Sub Clear()
            list.Clear()
            starts.Clear()
            partPending = False
        End Sub

        Friend Function Parts() As List(Of Part)
            Dim result As New List(Of Part)
            For i As Integer = 0 To starts.Count - 1
                Dim last As Integer = If(i < starts.Count - 1, starts(i + 1), list.Count) - 1
                result.Add(New Part(starts(i), last))
            Next
            Return result
        End Function
    End Class

End Namespace

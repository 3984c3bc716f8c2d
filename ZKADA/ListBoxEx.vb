Namespace CustomControls

    ''' <summary>
    ''' A list box whose items can be disabled: a disabled item is drawn greyed and cannot be
    ''' selected.
    ''' </summary>
    Public Class ListBoxEx
        Inherits ListBox

        Private ReadOnly disabled As New HashSet(Of Integer)
        Private lastIndex As Integer = -1

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Sub DisableItem(index As Integer)
            disabled.Add(index)
            If SelectedIndex = index Then SelectedIndex = -1
            Invalidate()
        End Sub

        ' A disabled item chosen by mouse, keys or code gives the selection back to the item before.
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If SelectedIndex >= 0 AndAlso disabled.Contains(SelectedIndex) Then
                SelectedIndex = If(disabled.Contains(lastIndex), -1, lastIndex)
                Return
            End If
            lastIndex = SelectedIndex
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= Items.Count Then Return
            Dim off = disabled.Contains(e.Index)
            Dim selected = Not off AndAlso (e.State And DrawItemState.Selected) = DrawItemState.Selected
            Using back As New SolidBrush(If(selected, SystemColors.Highlight, BackColor))
                e.Graphics.FillRectangle(back, e.Bounds)
            End Using
            TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), Font, e.Bounds,
                                  If(off, SystemColors.GrayText, If(selected, SystemColors.HighlightText, ForeColor)),
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

End Namespace

' A modal dialog that collects four numbers in mv1 to mv4, lets Enter step through the boxes and
' then submit, and closes with OK only when all four values pass IsNumeric.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms

Public Class MiskoVerte
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' All four boxes must hold numeric text, and one failing box blocks the whole dialog.
        If IsNumeric(mv1.Text) And IsNumeric(mv2.Text) And IsNumeric(mv3.Text) And IsNumeric(mv4.Text) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' DialogResult is left unset here, so the dialog stays open for the user to correct
            ' the entries.
            MsgBox("Viena iš įvestų reikšmių nėra skaičius - patikslinkite jas", vbExclamation, "Klaida")
        End If
    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves to the next box and selects its text, so typing replaces the old value.
    ''' </summary>
    Private Sub mv1_KeyUp(sender As Object, e As KeyEventArgs) Handles mv1.KeyUp
        If e.KeyCode = Keys.Enter Then
            mv2.Focus()
            mv2.SelectAll()
        End If
    End Sub

    Private Sub mv2_KeyUp(sender As Object, e As KeyEventArgs) Handles mv2.KeyUp
        If e.KeyCode = Keys.Enter Then
            mv3.Focus()
            mv3.SelectAll()
        End If
    End Sub

    Private Sub mv3_KeyUp(sender As Object, e As KeyEventArgs) Handles mv3.KeyUp
        If e.KeyCode = Keys.Enter Then
            mv4.Focus()
            mv4.SelectAll()
        End If
    End Sub

    Private Sub mv4_KeyUp(sender As Object, e As KeyEventArgs) Handles mv4.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' PerformClick sends the last box through the same validation as clicking OK.
            OK_Button.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The first box gets focus on Shown, after the form is visible.
    ''' </summary>
    Private Sub MiskoVerte_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        mv1.Focus()
        mv1.SelectAll()
    End Sub
End Class

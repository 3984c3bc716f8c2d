''' <summary>
''' Short-lived notice form that places itself near the centre of the primary screen when it loads
''' and closes itself on the first Timer1 tick.
''' </summary>
Public Class Pranesimas
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping the timer first prevents another tick while the form closes.
        Timer1.Stop()
        Me.Close()
    End Sub

    Private Sub Pranesimas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim screenHeight As Integer = Screen.PrimaryScreen.Bounds.Height 'primary screen resolution
        Dim screenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim top As Integer = (screenHeight / 2) - (Me.Height / 2)
        Dim left As Integer = (screenWidth / 2) - (Me.Width / 2)
        Me.SetDesktopLocation(left + 50, top + 50) 'set location at center screen
        Timer1.Start()
    End Sub
End Class

''' <summary>
''' Declares the public class MTsklypas, which holds no members.
''' </summary>
Public Class MTsklypas

End Class

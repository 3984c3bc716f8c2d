''' <summary>
''' Declares the public class SklypoCentras; this declaration adds no members or behaviour.
''' </summary>
Public Class SklypoCentras

End Class

''' <summary>
''' Declares the public class SB_duomenys; this declaration adds no members or behaviour.
''' </summary>
Public Class SB_duomenys

End Class

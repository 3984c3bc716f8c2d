''' <summary>
''' Declares a public class whose body here holds no members, fields or behaviour.
''' </summary>
Public Class DokumentoPasirinkimas

End Class

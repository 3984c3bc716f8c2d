''' <summary>
''' An empty class that declares no members, state or behaviour.
''' </summary>
Public Class ZPDRIS_sluoksniai

End Class

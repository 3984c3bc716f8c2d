Public Class StartTests
    ' The plug-in starts in its 30-day trial, fills its tables from the database and reads the drawing's scale.
    <Fact>
    Public Sub Mastelis_SetsTheDrawingScale()
        Dim output = Host.Run("zkada_mastelis", "500", "LIST")
        Assert.DoesNotContain("Neveikia duomenų mainai", output)
        Assert.Contains("Brėžinio mastelis M 1:500", output)
        Assert.Contains("mast: xrecord (40 0.5)", output)
    End Sub
End Class

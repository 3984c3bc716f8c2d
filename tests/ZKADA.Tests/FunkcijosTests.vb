Imports ZKADA

Public Class FunkcijosTests
    ' The parcel's cadastral number is written into every document in the ss/oooo:nnnn form.
    <Fact>
    Public Sub Kadnr_PadsPartsAndSplitsBareNumbers()
        Assert.Equal("44/0012:0005", funkcijos.kadnr("44/12:5"))
        Assert.Equal("4401/1234:0567", funkcijos.kadnr("440112340567"))
        Assert.Equal("4401/1234:", funkcijos.kadnr("440112345"))
        Assert.Equal("1234", funkcijos.kadnr("1234"))
    End Sub
End Class

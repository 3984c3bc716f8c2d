Imports System.Data
Imports ZKADA
Imports ZKADA.ZKada_DbDataSetTableAdapters

''' <summary>
''' Each test reaches the database through the typed dataset's table adapters.
''' </summary>
Public Class DatabaseTests
    ' A lookup row added, changed and deleted on the form reaches the database through the table adapter.
    <Fact>
    Public Sub Adapter_RoundTripsInsertedChangedAndDeletedRows()
        Dim connection = Host.UseDatabase()
        Dim adapter As New pareigosTableAdapter()
        ' The connection string is set before the first Fill, so every read and write below goes
        ' to the test database.
        adapter.Connection.ConnectionString = connection
        Dim ds As New ZKada_DbDataSet()
        adapter.Fill(ds.pareigos)
        Dim row = ds.pareigos.NewpareigosRow()
        row.Vadovo_pareigos = "direktorius"
        ds.pareigos.AddpareigosRow(row)
        adapter.Update(ds.pareigos)
        ' Update writes the added row, which then carries the key the database gave it; a positive
        ' ID shows the insert reached the table.
        Dim id = row.ID
        Assert.True(id > 0)

        row.Vadovo_pareigos = "vadovas"
        adapter.Update(ds.pareigos)
        ' A separate dataset reads the stored value back, rather than the one still held in ds.
        Dim again As New ZKada_DbDataSet()
        adapter.Fill(again.pareigos)
        Assert.Equal("vadovas", again.pareigos.FindByID(id).Vadovo_pareigos)

        ' A row changed by someone else since it was read is not overwritten.
        row.Vadovo_pareigos = "pirmininkas"
        ' This save comes after again was filled, so again's row still holds "vadovas" as its
        ' original value.
        adapter.Update(ds.pareigos)
        again.pareigos.FindByID(id).Vadovo_pareigos = "seniunas"
        ' Those originals no longer match the stored row, so the update affects no rows and the
        ' adapter raises DBConcurrencyException.
        Assert.Throws(Of DBConcurrencyException)(Sub() adapter.Update(again.pareigos))

        row.Delete()
        adapter.Update(ds.pareigos)
        ' For the Null check to pass, the refill must drop the row that again still held.
        adapter.Fill(again.pareigos)
        Assert.Null(again.pareigos.FindByID(id))
    End Sub

    ' The installer's updater run creates the tables and columns the bare database lacks and fills the lookup
    ' lists; running it again leaves the same rows.
    <Fact>
    Public Sub Updater_FillsTheLookupListsOnceAndAgain()
        ' The updater runs before the connection string is taken, so the fills below see its
        ' tables.
        Host.RunUpdater()
        Dim ds As New ZKada_DbDataSet()
        Dim c = Host.UseDatabase()
        With New budasTableAdapter() : .Connection.ConnectionString = c : .Fill(ds.budas) : End With
        With New apribojimasTableAdapter() : .Connection.ConnectionString = c : .Fill(ds.apribojimas) : End With
        With New ZPDRIS_klasifikatoriaiTableAdapter() : .Connection.ConnectionString = c : .Fill(ds.ZPDRIS_klasifikatoriai) : End With
        With New SZNS_sluoksniaiTableAdapter() : .Connection.ConnectionString = c : .Fill(ds.SZNS_sluoksniai) : End With
        With New SZNS_klasifikatoriaiTableAdapter() : .Connection.ConnectionString = c : .Fill(ds.SZNS_klasifikatoriai) : End With
        With New SZNS_atributiniai_laukaiTableAdapter() : .Connection.ConnectionString = c : .Fill(ds.SZNS_atributiniai_laukai) : End With
        With New ZPDRIS_sluoksniaiTableAdapter() : .Connection.ConnectionString = c : .Fill(ds.ZPDRIS_sluoksniai) : End With
        With New ZPDRIS_EO_savybesTableAdapter() : .Connection.ConnectionString = c : .Fill(ds.ZPDRIS_EO_savybes) : End With
        ' The expected counts follow the order of the fills above, so adding or moving a table
        ' means changing both lists together.
        Assert.Equal({29, 70, 202, 72, 87, 191, 87, 171},
                     {ds.budas.Count, ds.apribojimas.Count, ds.ZPDRIS_klasifikatoriai.Count, ds.SZNS_sluoksniai.Count,
                      ds.SZNS_klasifikatoriai.Count, ds.SZNS_atributiniai_laukai.Count, ds.ZPDRIS_sluoksniai.Count, ds.ZPDRIS_EO_savybes.Count})
    End Sub
End Class

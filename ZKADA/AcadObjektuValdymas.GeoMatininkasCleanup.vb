' Erases, across the whole active drawing, every entity the selection filter matches: references
' to a fixed set of named blocks, plus single-line text lying on layer "0000". The filter is one
' OR group of block-name tests with a nested AND of layer and entity type. It runs through
' SelectAll, so no user picking is needed. Found entities are erased in a single transaction that
' is committed only after the loop, and if nothing matches the drawing is left unchanged.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports CadApp = Autodesk.AutoCAD.ApplicationServices.Core.Application 'IMPORTUOJAMA DĖL BENDRO OBJEKTO   <CADAPP>
Imports System.Drawing

Partial Module AcadObjektuValdymas

#Region "KUMET"

    ''' <summary>
    ''' Works on whichever document is active in the MDI at call time.
    ''' </summary>
    Public Sub GeoMatBlokuTekstuIsvalymas()
        'PASISKELBIAMI KINTAMIEJI
        Dim acDocEd As Document = CadApp.DocumentManager.MdiActiveDocument         'ACADO DOKUEMTNAS
        Dim acCurDb As Database = acDocEd.Database                                  'SUKURIAMA ACADO DB REFERENCIJA
        Dim acCurEd As Editor = acDocEd.Editor                                      'SUKURIAMA ACADO EDITIRIAUS OBJEKTO REFERENCIJA
        Dim SelValue As Autodesk.AutoCAD.EditorInput.PromptSelectionResult          'PASISKELBIANTI ACADO KINTAMAJI
        ' The bound 15 gives 16 slots, indices 0 to 15, and the closing "OR>" at slot 15 fills the
        ' last one, so there is no spare slot.
        Dim sfType(15) As Autodesk.AutoCAD.DatabaseServices.TypedValue              'PASISKELBIAMAS FILTRO MASYVAS

        ' The "<OR" at slot 0 must be balanced by the "OR>" at slot 15, or the filter is invalid.
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.Operator, "<OR"), 0)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "SKLYPO_ADRESAS"), 1)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "ZemesSklypoKadastroDuomenys4"), 2)
        ' This second SetValue on slot 2 replaces the one above, so the effective test is the
        ' comma-separated pattern, which in a selection filter matches either name; slots 5, 6, 7
        ' and 8 are overwritten the same way.
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "ZemesSklypoKadastroDuomenys4,ZemesSklypoKadastroDuomenys41"), 2)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "Zemes_naudmenu_eksplikacija_pildymas"), 3)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "ZemesSklypoKadastroDuomenys5"), 4)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "ZemesSklypoKadastroDuomenys6_P"), 5)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "ZemesSklypoKadastroDuomenys6_P,ZemesSklypoKadastroDuomenys6_P1"), 5)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "ZemesSklypoKadastroDuomenys7_P"), 6)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "ZemesSklypoKadastroDuomenys7_P,ZemesSklypoKadastroDuomenys7_P1"), 6)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "ZemesSklypoKadastroDuomenys8_P"), 7)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "ZemesSklypoKadastroDuomenys8_P,ZemesSklypoKadastroDuomenys8_P1"), 7)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "SERVITUTAI_P"), 8)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "SERVITUTAI_P,SERVITUTAI_P1"), 8)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "GRETIMYBE_1"), 9)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.BlockName, "DUOMENYS"), 10)
        ' Both conditions inside the AND must hold, so text on other layers and non-text entities
        ' on layer "0000" are not matched.
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.Operator, "<AND"), 11)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.LayerName, "0000"), 12)
        ' DxfCode.Start tests the entity type name; "Text" matches single-line text only, not
        ' multiline text.
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.Start, "Text"), 13)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.Operator, "AND>"), 14)
        sfType.SetValue(New Autodesk.AutoCAD.DatabaseServices.TypedValue(Autodesk.AutoCAD.DatabaseServices.DxfCode.Operator, "OR>"), 15)


        Dim Filter As New Autodesk.AutoCAD.EditorInput.SelectionFilter(sfType)
        ' SelectAll searches the whole drawing without prompting the user.
        SelValue = acCurEd.SelectAll(Filter)    'ATLIEKAMA OBJEKTŲ ŽYMĖJIMO OPERCAIJĄ
        Dim selSet As SelectionSet
        ' Any other status, including no matching entity, skips the erase entirely.
        If SelValue.Status = PromptStatus.OK Then   'TIKRINAMA AR ŽYMĖJIMAS BUVO SĖKMINGAS
            selSet = SelValue.Value   'INICIALIZUOJAMA ĮVEDČIŲ POSRISTEMĖ
            Using Transaction As Transaction = acCurDb.TransactionManager.StartTransaction()    'ATIDAROMA DB TRANZKACIJA
                For Each selObject As SelectedObject In selSet        'CIKLAS KURIS IŠVALO NEREIKALINGĄ TEKTSĄ
                    ' Opened ForWrite because Erase modifies the object; the cast holds because a
                    ' selection set contains only entities.
                    Dim currentEntity As Entity = DirectCast(Transaction.GetObject(selObject.ObjectId, OpenMode.ForWrite), Entity)
                    currentEntity.Erase()       'VALOMAS ATRIBUTO TEKSTAS
                Next
                ' Erasures become permanent only here; if an exception leaves the Using block
                ' first, disposal aborts the transaction and every erase from this run is undone.
                Transaction.Commit()
            End Using
        End If
    End Sub

#End Region

End Module

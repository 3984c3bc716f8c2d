' Provides two ZKADA commands. The copy command lets the user select objects in the active drawing
' and choose another open drawing from a dialog. It clones the selection into that drawing's model
' space with WblockCloneObjects. It then copies each Xrecord under the source entities'
' ESRI_ATTRIBUTES extension dictionary entry onto the matching clones, which it finds through the
' IdMapping. The layer command fills a checked list with the project's layers that exist in the
' drawing, and after OK turns each listed layer and its "_br" companion on or off to match its
' check box. Both commands return at once unless zkada_galioja is True.
Imports System.IO
Imports Autodesk.AutoCAD.Runtime
Imports AcadApp = Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

' The ZPDRIS commands that only the BricsCAD copy (003) held: copying objects into another open
' drawing, and switching the project's layers on and off.
Partial Public Class MyCommands

#Region "ZPDRIS"
#Region "ZPDRIS_SL_tipas"
#End Region

#Region "Zpdris_kopijuoti"
    ''' <summary>
    ''' Registered as zkada_zpdris_kopijuoti in the ZKADA group. The source drawing stays active
    ''' until the copy has finished, and only then does the target become the active document.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_zpdris_kopijuoti", CommandFlags.Modal)>
    Public Sub Zpdris_kopijuoti()
        ' Returns without any prompt when zkada_galioja is False, so nothing is selected or
        ' copied.
        If zkada_galioja = False Then
            Exit Sub
        End If

        ' The collection is kept because it serves twice: to list the open drawings and, by the
        ' same enumeration order, to fetch the chosen one later.
        Dim acDocMgr As DocumentCollection = AcadApp.DocumentManager
        Dim acDoc As Document = AcadApp.DocumentManager.MdiActiveDocument
        Dim acCurEd As Editor = acDoc.Editor
        Dim acCurDb As Database = acDoc.Database

        ' Paklausiam vartotojo kokius objektus kopijuoti
        Dim acSSPrompt As PromptSelectionOptions = New PromptSelectionOptions()
        acSSPrompt.MessageForAdding =
            vbLf &
            "Pasirink kopijuojamus objektus:"
        acSSPrompt.MessageForRemoval =
            vbLf & "Pasirink objektus, kurie bus pašalinti iš kopijuojamų:"
        ' SingleOnly False lets the user keep adding and removing objects until the selection is
        ' ended.
        acSSPrompt.SingleOnly = False

        ' Filled only after the target dialog returns OK. It is the set of source ids handed to
        ' WblockCloneObjects and later walked to copy attributes.
        Dim IdCol As ObjectIdCollection = New ObjectIdCollection()
        Dim acSSPromptRes As PromptSelectionResult = acCurEd.GetSelection(acSSPrompt)

        ' Jei pasirinkta
        If (acSSPromptRes.Status = PromptStatus.OK) Then

            ' Paklausiam vartotojo į kurį brėžinį įrašinėti pasirinktus objektus.
            ' Surandam brėžinių sąrašą ir įrašinėjam į jį
            Dim pasirinkimas As New DokumentoPasirinkimas
            ' Each open drawing gets one list entry in enumeration order, so a list index equals
            ' the document's position in acDocMgr. Two drawings with the same file name in
            ' different folders show the same text.
            For Each doc0 As Document In acDocMgr
                Dim visas_kelias As String = doc0.Name
                Dim brezinio_vardas As String = Path.GetFileName(visas_kelias)
                pasirinkimas.ListBox1.Items.Add(brezinio_vardas)
                ' The active drawing is still listed so the indices stay aligned, but its entry is
                ' passed to DisableItem.
                If doc0.Name = acDoc.Name Then
                    pasirinkimas.ListBox1.DisableItem(pasirinkimas.ListBox1.Items.Count - 1)
                End If
            Next
            ' Cancel leaves both drawings untouched.
            If AcadApp.ShowModalDialog(pasirinkimas) = DialogResult.OK Then

                ' Nuskaitom pasirinktus objektus į IdCollection objektą
                For Each item As SelectedObject In acSSPromptRes.Value
                    Dim id1 As ObjectId = item.ObjectId
                    IdCol.Add(id1)
                Next

                ' Jei pasirinktas brėžinys iš sąrašo
                If pasirinkimas.ListBox1.SelectedIndex >= 0 Then

                    ' Maps the list index back to a document by position. For example, index 2
                    ' picks the third document enumerated from acDocMgr, the same one that was
                    ' added third when the list was filled.
                    Dim doc2 As Document = CType(acDocMgr.Cast(Of Object)().ElementAtOrDefault(pasirinkimas.ListBox1.SelectedIndex), Document)
                    Dim db2 As Database = doc2.Database
                    ' The target is not the document the command runs in, so it must be locked
                    ' before its database is written.
                    Using doc2.LockDocument()
                        Using trx As Transaction = db2.TransactionManager.StartTransaction
                            Dim bt As BlockTable =
                             CType(trx.GetObject(db2.BlockTableId, OpenMode.ForRead), BlockTable)
                            ' Model space of the target is opened for write because it is the
                            ' owner the clones are appended to.
                            Dim btr As BlockTableRecord =
                                CType(trx.GetObject(bt(BlockTableRecord.ModelSpace),
                                  OpenMode.ForWrite), BlockTableRecord)
                            ' After cloning, idMap pairs each source id with its clone's id in
                            ' db2, and the attribute loop relies on this to find each copy.
                            ' DuplicateRecordCloning.Ignore keeps any record the target already
                            ' has under the same name, so such layers or blocks are not redefined.
                            Dim idMap As IdMapping = New IdMapping()

                            ' WblockCloneObjects() iškopijuoja objectus
                            acCurDb.WblockCloneObjects(
                            IdCol,
                            btr.ObjectId,
                            idMap,
                            DuplicateRecordCloning.Ignore,
                                False
                                )


                            ' A second transaction, on the source database, only reads the
                            ' originals. It is nested inside trx and committed before it.
                            Using tr As Transaction = acCurDb.TransactionManager.StartTransaction()
                                For Each kint As ObjectId In IdCol

                                    ' Kopijuojam Extention Dictionary atributus - Naudojamas tik ESRI

                                    'Atpažįstam pasirinktus objektus
                                    Dim currentEntity As Entity = CType(tr.GetObject(kint, OpenMode.ForRead), Entity)

                                    'Randam originalo extension dictionary, esri attributus
                                    Dim originalElementExtensionDictionaryId As ObjectId = currentEntity.ExtensionDictionary
                                    ' Entities without an extension dictionary are skipped. An
                                    ' erased dictionary, or an erased ESRI_ATTRIBUTES entry, makes
                                    ' Continue For move straight to the next selected entity.
                                    If Not originalElementExtensionDictionaryId.IsNull Then
                                        If originalElementExtensionDictionaryId.IsErased Then
                                            Continue For
                                        End If
                                        Dim originalElementExtensionDictionary As DBDictionary = CType(tr.GetObject(originalElementExtensionDictionaryId, OpenMode.ForRead), DBDictionary)

                                        If originalElementExtensionDictionary IsNot Nothing Then
                                            If originalElementExtensionDictionary.Contains("ESRI_ATTRIBUTES") Then
                                                Dim ESRI_ATTRIBUTESId As ObjectId = originalElementExtensionDictionary.GetAt("ESRI_ATTRIBUTES")
                                                If Not ESRI_ATTRIBUTESId.IsNull Then
                                                    If ESRI_ATTRIBUTESId.IsErased Then
                                                        Continue For
                                                    End If
                                                    Dim esri_attributes As DBDictionary = CType(tr.GetObject(ESRI_ATTRIBUTESId, OpenMode.ForRead), DBDictionary)

                                                    If esri_attributes IsNot Nothing Then

                                                        ' Each entry in the source ESRI_ATTRIBUTES
                                                        ' dictionary is expected to be a named Xrecord.
                                                        ' Entries of any other type fail the TryCast and are
                                                        ' passed over.
                                                        For Each entry As DBDictionaryEntry In esri_attributes
                                                            Dim Xrecord_object_id As ObjectId = entry.Value
                                                            Dim Xrecord_name As String = entry.Key
                                                            Dim xrec As Xrecord = TryCast(tr.GetObject(Xrecord_object_id, OpenMode.ForRead), Xrecord)

                                                            If xrec IsNot Nothing Then
                                                                ' Looks up the clone's id through idMap. The clone
                                                                ' is opened in trx because it lives in db2, not in
                                                                ' the source database.
                                                                Dim copy_entid As ObjectId = idMap.Item(kint).Value
                                                                Dim copiedElementExtensionDictionaryId As ObjectId = (CType(trx.GetObject(copy_entid, OpenMode.ForWrite), Entity)).ExtensionDictionary

                                                                ' Here Continue For belongs to the entry loop, so an
                                                                ' erased dictionary on the clone skips only the
                                                                ' current Xrecord. Attributes are written only when
                                                                ' the clone already has its own ESRI_ATTRIBUTES
                                                                ' dictionary, since none is created here.
                                                                If Not copiedElementExtensionDictionaryId.IsNull Then
                                                                    If copiedElementExtensionDictionaryId.IsErased Then
                                                                        Continue For
                                                                    End If
                                                                    Dim copiedElementExtensionDictionary As DBDictionary = CType(trx.GetObject(copiedElementExtensionDictionaryId, OpenMode.ForRead), DBDictionary)

                                                                    If copiedElementExtensionDictionary IsNot Nothing Then
                                                                        If copiedElementExtensionDictionary.Contains("ESRI_ATTRIBUTES") Then
                                                                            Dim copied_ESRI_ATTRIBUTESId As ObjectId = copiedElementExtensionDictionary.GetAt("ESRI_ATTRIBUTES")

                                                                            If Not copied_ESRI_ATTRIBUTESId.IsNull Then
                                                                                If copied_ESRI_ATTRIBUTESId.IsErased Then
                                                                                    Continue For
                                                                                End If
                                                                                Dim esri_attributes_copy As DBDictionary = CType(trx.GetObject(copied_ESRI_ATTRIBUTESId, OpenMode.ForWrite), DBDictionary)

                                                                                If esri_attributes IsNot Nothing Then
                                                                                    ' A new Xrecord receives the source data and is
                                                                                    ' stored under the same key, so SetAt replaces any
                                                                                    ' entry of that name in the clone's dictionary. It
                                                                                    ' must be registered with trx so that it is saved
                                                                                    ' with db2.
                                                                                    Dim copied_Xrecord As New Xrecord
                                                                                    copied_Xrecord.Data = xrec.Data
                                                                                    esri_attributes_copy.SetAt(Xrecord_name, copied_Xrecord)
                                                                                    trx.AddNewlyCreatedDBObject(copied_Xrecord, True)
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        Next
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Next
                                tr.Commit()
                            End Using

                            ' Committing trx writes the clones and the copied Xrecords into the
                            ' target drawing; leaving the Using block without reaching this line
                            ' would discard them.
                            trx.Commit()
                        End Using
                    End Using
                    ' Makes the target the active document so the user sees the copied objects.
                    acDocMgr.MdiActiveDocument = doc2

                End If
            End If
        End If
    End Sub
#End Region

#Region "Zpdris_sluoksniai"
    ''' <summary>
    ''' Registered as zkada_zpdris_sluoksniai. It works from a project type held in ZPDRISprojID.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_zpdris_sluoksniai", CommandFlags.Modal)>
    Public Sub Zpdris_sluoksniai()
        If zkada_galioja = False Then
            Exit Sub
        End If

        ' A zero or negative ZPDRISprojID means no project type is set, so the user is pointed to
        ' zkada_zpdris_projektas and no dialog opens.
        If ZPDRISprojID <= 0 Then
            MsgBox("Brėžinyje nenustatytas ŽPDRIS projekto tipas. Naudok komandą 'zkada_zpdris_projektas'", vbInformation, "Pranešimas")
            Exit Sub
        End If

        Dim acDoc As Document = AcadApp.DocumentManager.MdiActiveDocument
        Dim acCurEd As Editor = acDoc.Editor
        Dim acCurDb As Database = acDoc.Database

        Dim sluoksniai As New ZPDRIS_sluoksniai
        ' Finds the classifier row of the project type; its child rows name the layers that belong
        ' to the project.
        Dim psr As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow = ZKadaDB.ZPDRIS_klasifikatoriai.FindByID(ZPDRISprojID)

        'Sluoksnių formos inicializacija
        Dim zmones As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow() = psr.GetZPDRIS_sluoksniaiRows()
        sluoksniai.CheckedListBox1.Items.Clear()

        Using trans01 As Transaction = acCurDb.TransactionManager.StartTransaction()

            Dim bt0 As LayerTable = CType(trans01.GetObject(acCurDb.LayerTableId, OpenMode.ForRead), LayerTable)
            For Each ee As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow In zmones
                ' Project layers missing from the drawing are left out of the list, so every
                ' listed name is known to exist when bt0(slnm) is read after the dialog.
                If bt0.Has(ee.Pavadinimas) Then
                    Dim ltr As LayerTableRecord = CType(trans01.GetObject(bt0(ee.Pavadinimas), OpenMode.ForRead), LayerTableRecord)
                    Dim itemas As Integer = sluoksniai.CheckedListBox1.Items.Add(ee.Pavadinimas)
                    ' The box starts checked when the layer is on. Only IsOff is read, so a layer
                    ' that is frozen but on still shows checked.
                    sluoksniai.CheckedListBox1.SetItemChecked(itemas, Not ltr.IsOff)
                End If
            Next

            ' The dialog is shown while trans01 is still open, and the same transaction applies
            ' the changes after OK.
            If AcadApp.ShowModalDialog(sluoksniai) = DialogResult.OK Then
                For ikint As Integer = 0 To sluoksniai.CheckedListBox1.Items.Count - 1
                    Dim slnm As String = CStr(sluoksniai.CheckedListBox1.Items(ikint))
                    Dim rodoma As Boolean = sluoksniai.CheckedListBox1.GetItemChecked(ikint)
                    Dim ltr As LayerTableRecord = CType(trans01.GetObject(bt0(slnm), OpenMode.ForWrite), LayerTableRecord)
                    ' Every listed layer is written, not only the changed ones. For example,
                    ' unchecking layer X turns X off, and X_br, if present, follows it.
                    ltr.IsOff = Not rodoma

                    'Tekstų sluoksniai
                    Dim slnm_br As String = slnm & "_br"
                    ' Companion text layers end in "_br". A companion is switched only if it
                    ' exists, and always to the same state as its base layer.
                    If bt0.Has(slnm_br) Then
                        Dim ltr_br As LayerTableRecord = CType(trans01.GetObject(bt0(slnm_br), OpenMode.ForWrite), LayerTableRecord)
                        ltr_br.IsOff = Not rodoma
                    End If
                Next
            End If
            ' Committed whether or not OK was pressed. After Cancel nothing has been opened for
            ' write, so the drawing is unchanged.
            trans01.Commit()
        End Using

    End Sub
#End Region

#End Region

End Class

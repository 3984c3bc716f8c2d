' Copies row data from an Xrecord entry named "gretimybe" onto block references in the active
' drawing, and lets the user pick one such block to load its attributes into form fields. Both
' handlers follow the same flow. They find block references whose name matches one of two names
' read from settings entries 8 and 9, hide the form while the editor works, and open the blocks in
' one transaction. They act only on blocks whose KODAS attribute is "R". For each of the five tags
' KADASTRO_NR, PASTABA, SAVININKAI, ADRESAS and PROJEKTINIS_NR, an existing attribute is used and
' a missing one is created at a fixed offset from the insertion point, so an "R" block carries all
' five afterwards.
Imports ZKADA.MySign_extensions
Imports Bricscad.Internal
Imports System.Windows
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports ZKADA.MyCommands
Imports Teigha.Colors
Imports ClipperLib
Imports IntPoint = ClipperLib.IntPoint
Imports IntRect = ClipperLib.IntRect
Imports Polygon = ClipperLib.Polygon
Imports Polygons = ClipperLib.Polygons
Imports ZKADA.AcadObjektuValdymas

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by GRCB2_Click to the block the user picked when its KODAS is "R"; it identifies the
    ''' block whose values the fields now show.
    ''' </summary>
    Public GretRbzOID As Teigha.DatabaseServices.ObjectId
    ''' <summary>
    ''' GRCB2_Click fills G0 from the NR attribute and G2 to G6 from KADASTRO_NR, PASTABA,
    ''' SAVININKAI, ADRESAS and PROJEKTINIS_NR, and enables all of them once it finds an "R" block.
    ''' </summary>
    Friend WithEvents G0 As System.Windows.Forms.TextBox
    Friend WithEvents G2 As System.Windows.Forms.ComboBox
    Friend WithEvents G5 As System.Windows.Forms.ComboBox
    Friend WithEvents G4 As System.Windows.Forms.ComboBox
    Friend WithEvents G3 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' GRCB2_Click enables GRCB3, GRCB4 and GRCB5 and disables GRCB1 when an "R" block is picked.
    ''' </summary>
    Friend WithEvents GRCB4 As System.Windows.Forms.Button
    Friend WithEvents GRCB3 As System.Windows.Forms.Button
    Friend WithEvents GRCB1 As System.Windows.Forms.Button
    Friend WithEvents G6 As System.Windows.Forms.TextBox
    Friend WithEvents GRCB5 As System.Windows.Forms.Button

    ''' <summary>
    ''' Processes every matching block in the drawing at once, without asking for a pick. Each
    ''' block's attributes are filled from the first stored row whose column 1 starts with the
    ''' block's NR value followed by a dash. kiek counts the blocks that found a row and drives the
    ''' final report.
    ''' </summary>
    Private Sub GRCB1_Click(sender As Object, e As EventArgs)
        'perkeliame gretimubių duomenis į blokų atributus
        Dim resultai1 As Array = XrecordValdymas.ReadDataRows(MyCommands.ribosID, "gretimybe")
        ' An unset first cell is taken to mean there are no stored rows, so the handler stops
        ' before asking for confirmation or touching the drawing.
        If IsNothing(resultai1(0, 0)) Then Exit Sub
        If MsgBox("Ar tikrai nori perkelti gretimybių duomenis?", vbYesNo, "Perspėjimas!") = vbNo Then Exit Sub
        Dim ed As Bricscad.EditorInput.Editor = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        Dim kiek As Integer = 0
        ' StartUserInteraction hides this form while the editor runs; the Finally block ends the
        ' interaction on both the success path and the error path.
        Using acEdUsrInt As Bricscad.EditorInput.EditorUserInteraction = ed.StartUserInteraction(Me)
            Try
                ' If either settings lookup fails, the exception lands in the Catch and the
                ' drawing is left unchanged.
                Dim kada_name As String = MyCommands.ZKadaDB.nustatymai.FindByID(8).Block_name
                Dim ride_name As String = MyCommands.ZKadaDB.nustatymai.FindByID(9).Block_name
                'pasirenkame riboženklius ir posūkio taškus
                Dim acTypValBlk As Teigha.DatabaseServices.TypedValue() = New Teigha.DatabaseServices.TypedValue(3) {}
                ' The "<Or" and "Or>" pair makes the filter accept a block reference named with
                ' either setting, and SelectAll applies it to the whole drawing with no user pick.
                acTypValBlk.SetValue(New Teigha.DatabaseServices.TypedValue(DxfCode.Operator, "<Or"), 0)
                acTypValBlk.SetValue(New Teigha.DatabaseServices.TypedValue(DxfCode.BlockName, kada_name), 1)
                acTypValBlk.SetValue(New Teigha.DatabaseServices.TypedValue(DxfCode.BlockName, ride_name), 2)
                acTypValBlk.SetValue(New Teigha.DatabaseServices.TypedValue(DxfCode.Operator, "Or>"), 3)
                Dim acSlctFilBlk As New Bricscad.EditorInput.SelectionFilter(acTypValBlk)
                Dim acPSRBlk As Bricscad.EditorInput.PromptSelectionResult = ed.SelectAll(acSlctFilBlk)
                If acPSRBlk.Status = Bricscad.EditorInput.PromptStatus.OK Then
                    Dim acCurDb As Teigha.DatabaseServices.Database = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Database
                    ' One transaction covers all blocks, and Commit runs only after the loop, so
                    ' an exception on any single block discards every edit made in this call.
                    Using acTrans As Teigha.DatabaseServices.Transaction = acCurDb.TransactionManager.StartTransaction()
                        Dim acSSet As Bricscad.EditorInput.SelectionSet = acPSRBlk.Value
                        For Each acSSObj As Bricscad.EditorInput.SelectedObject In acSSet
                            If IsDBNull(acSSObj) = False Then
                                Dim gautas As Boolean = False
                                ' Opened for write because new attributes may be appended to its
                                ' attribute collection below.
                                Dim acBlkRef1 As BlockReference = acTrans.GetObject(acSSObj.ObjectId, OpenMode.ForWrite)
                                ' KODAS is read with no validity check, so a selected block
                                ' lacking that tag throws and aborts the whole transfer through
                                ' the Catch.
                                Dim acAtr As AttributeReference = acTrans.GetObject(blkrefattr(acBlkRef1.ObjectId, "KODAS"), OpenMode.ForRead)
                                Dim kodas = acAtr.TextString
                                Dim blk_KADNR As String = ""
                                If kodas = "R" Then
                                    ' Braizymo_Nust_pagalDB(17) is called for each "R" block
                                    ' before mast is used below for attribute heights and offsets.
                                    Braizymo_Nust_pagalDB(17)
                                    'nuskaitome KADASTRO numerį
                                    acAtr = acTrans.GetObject(blkrefattr(acBlkRef1.ObjectId, "NR"), OpenMode.ForRead)
                                    blk_KADNR = acAtr.TextString
                                    Dim vieta As Integer
                                    ' Linear search in which the first matching row wins. Example:
                                    ' column 1 "15-204" gives pozicija 3, Left takes "15", and the
                                    ' row matches a block whose NR is "15". A row with no dash
                                    ' gives pozicija 0 and is skipped, so it never matches, not
                                    ' even an empty NR.
                                    For vieta = 0 To resultai1.GetUpperBound(0)
                                        Dim nr_line As String = resultai1(vieta, 1)
                                        Dim pozicija As Integer = InStr(nr_line, "-", CompareMethod.Text)
                                        If pozicija > 0 AndAlso Strings.Left(nr_line, pozicija - 1) = blk_KADNR Then
                                            gautas = True
                                            kiek += 1
                                            Exit For
                                        End If
                                    Next
                                    ' When no row matched, vieta has run one past the last row, so
                                    ' it is only safe to index with it inside this branch.
                                    If gautas = True Then
                                        'nustatome atributų reikšmes
                                        Dim KadNr As String = resultai1(vieta, 2)
                                        Dim PASTABA As String = resultai1(vieta, 3)
                                        Dim SAVININKAI As String = resultai1(vieta, 4)
                                        Dim ADRESAS As String = resultai1(vieta, 5)
                                        Dim PROJEKTINIS_NR As String = ""
                                        ' Column 6 is optional. When the array has only columns 0
                                        ' to 5, PROJEKTINIS_NR is written as an empty string,
                                        ' overwriting any value the block already had.
                                        If resultai1.GetUpperBound(1) > 5 Then PROJEKTINIS_NR = resultai1(vieta, 6)
                                        Dim AtrTxtStlTbl As TextStyleTable
                                        AtrTxtStlTbl = acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForRead)
                                        ' Each tag is handled the same way: an existing attribute
                                        ' is overwritten and a missing one is created. New
                                        ' attributes sit 2*mast to the right of the insertion
                                        ' point, at 7.5, 5, 2.5, 0 and -2.5 times mast vertically
                                        ' for PROJEKTINIS_NR, KADASTRO_NR, PASTABA, SAVININKAI and
                                        ' ADRESAS, each 2*mast tall. With mast = 1, KADASTRO_NR
                                        ' lands at (+2, +5).
                                        Dim nrid As Teigha.DatabaseServices.ObjectId = blkrefattr(acBlkRef1.ObjectId, "KADASTRO_NR")
                                        If nrid.IsValid Then
                                            Dim attnr As AttributeReference = acTrans.GetObject(nrid, OpenMode.ForWrite)
                                            attnr.TextString = KadNr
                                        Else
                                            ' A created attribute needs both AppendAttribute and
                                            ' AddNewlyCreatedDBObject within this transaction to
                                            ' become part of the block; the offset is added as a
                                            ' plain world vector, so the block's rotation does not
                                            ' affect it.
                                            Dim attnr As New AttributeReference
                                            attnr.SetDatabaseDefaults()
                                            attnr.TextString = KadNr
                                            attnr.Invisible = False
                                            attnr.Position = acBlkRef1.Position.Add(New Vector3d(mast * 2, mast * 5, 0))
                                            attnr.Height = mast * 2
                                            attnr.WidthFactor = 0.8
                                            attnr.Tag = "KADASTRO_NR"
                                            attnr.TextStyleId = AtrTxtStlTbl("Standard")
                                            acBlkRef1.AttributeCollection.AppendAttribute(attnr)
                                            acTrans.AddNewlyCreatedDBObject(attnr, True)
                                        End If
                                        nrid = blkrefattr(acBlkRef1.ObjectId, "PASTABA")
                                        If nrid.IsValid Then
                                            Dim attnr As AttributeReference = acTrans.GetObject(nrid, OpenMode.ForWrite)
                                            attnr.TextString = PASTABA
                                        Else
                                            Dim attnr As New AttributeReference
                                            attnr.SetDatabaseDefaults()
                                            attnr.TextString = PASTABA
                                            ' PASTABA, SAVININKAI and ADRESAS are created
                                            ' invisible, while KADASTRO_NR and PROJEKTINIS_NR are
                                            ' created visible.
                                            attnr.Invisible = True
                                            attnr.Position = acBlkRef1.Position.Add(New Vector3d(mast * 2, mast * 2.5, 0))
                                            attnr.Height = mast * 2
                                            attnr.WidthFactor = 0.8
                                            attnr.Tag = "PASTABA"
                                            attnr.TextStyleId = AtrTxtStlTbl("Standard")
                                            acBlkRef1.AttributeCollection.AppendAttribute(attnr)
                                            acTrans.AddNewlyCreatedDBObject(attnr, True)
                                        End If
                                        nrid = blkrefattr(acBlkRef1.ObjectId, "SAVININKAI")
                                        If nrid.IsValid Then
                                            Dim attnr As AttributeReference = acTrans.GetObject(nrid, OpenMode.ForWrite)
                                            attnr.TextString = SAVININKAI
                                        Else
                                            Dim attnr As New AttributeReference
                                            attnr.SetDatabaseDefaults()
                                            attnr.TextString = SAVININKAI
                                            attnr.Invisible = True
                                            attnr.Position = acBlkRef1.Position.Add(New Vector3d(mast * 2, 0, 0))
                                            attnr.Height = mast * 2
                                            attnr.WidthFactor = 0.8
                                            attnr.Tag = "SAVININKAI"
                                            attnr.TextStyleId = AtrTxtStlTbl("Standard")
                                            acBlkRef1.AttributeCollection.AppendAttribute(attnr)
                                            acTrans.AddNewlyCreatedDBObject(attnr, True)
                                        End If
                                        nrid = blkrefattr(acBlkRef1.ObjectId, "ADRESAS")
                                        If nrid.IsValid Then
                                            Dim attnr As AttributeReference = acTrans.GetObject(nrid, OpenMode.ForWrite)
                                            attnr.TextString = ADRESAS
                                        Else
                                            Dim attnr As New AttributeReference
                                            attnr.SetDatabaseDefaults()
                                            attnr.TextString = ADRESAS
                                            attnr.Invisible = True
                                            attnr.Position = acBlkRef1.Position.Add(New Vector3d(mast * 2, mast * -2.5, 0))
                                            attnr.Height = mast * 2
                                            attnr.WidthFactor = 0.8
                                            attnr.Tag = "ADRESAS"
                                            attnr.TextStyleId = AtrTxtStlTbl("Standard")
                                            acBlkRef1.AttributeCollection.AppendAttribute(attnr)
                                            acTrans.AddNewlyCreatedDBObject(attnr, True)
                                        End If
                                        nrid = blkrefattr(acBlkRef1.ObjectId, "PROJEKTINIS_NR")
                                        If nrid.IsValid Then
                                            Dim attnr As AttributeReference = acTrans.GetObject(nrid, OpenMode.ForWrite)
                                            attnr.TextString = PROJEKTINIS_NR
                                        Else
                                            Dim attnr As New AttributeReference
                                            attnr.SetDatabaseDefaults()
                                            attnr.TextString = PROJEKTINIS_NR
                                            attnr.Invisible = False
                                            attnr.Position = acBlkRef1.Position.Add(New Vector3d(mast * 2, mast * 7.5, 0))
                                            attnr.Height = mast * 2
                                            attnr.WidthFactor = 0.8
                                            attnr.Tag = "PROJEKTINIS_NR"
                                            attnr.TextStyleId = AtrTxtStlTbl("Standard")
                                            acBlkRef1.AttributeCollection.AppendAttribute(attnr)
                                            acTrans.AddNewlyCreatedDBObject(attnr, True)
                                        End If
                                    End If
                                End If
                            End If
                        Next
                        ' Reached only if no block threw; at this point kiek holds the number of
                        ' blocks that were matched to a row.
                        acTrans.Commit()
                    End Using
                End If
            Catch ex As Exception
                ' Resetting kiek suppresses the success message in Finally, which still runs after
                ' Exit Sub; the uncommitted transaction is disposed, so no block keeps partial
                ' changes.
                kiek = 0
                MsgBox("Klaida: " & ex.Message, vbOKOnly, "Klaida!")
                Exit Sub
            Finally
                acEdUsrInt.End()
                ' A run that matched no rows ends without any message.
                If kiek > 0 Then
                    MsgBox("Gretimybių duomenys (" & kiek.ToString & " vnt.) sėkmingai perkelti į riboženklių ir posūkio taškų blokų atributus.", vbOKOnly, "Pranešimas")
                End If
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Asks the user to pick one block with either of the same two names. If its KODAS is "R", it
    ''' loads NR into G0 and the five data attributes into G2 to G6, creating any missing ones with
    ''' empty values so the block carries all five tags.
    ''' </summary>
    Private Sub GRCB2_Click(sender As Object, e As EventArgs)
        Dim ed As Bricscad.EditorInput.Editor = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        Using acEdUsrInt As Bricscad.EditorInput.EditorUserInteraction = ed.StartUserInteraction(Me)
            Try
                Dim kada_name As String = MyCommands.ZKadaDB.nustatymai.FindByID(8).Block_name
                Dim ride_name As String = MyCommands.ZKadaDB.nustatymai.FindByID(9).Block_name
                'pasirenkame riboženklius ir posūkio taškus
                Dim acTypValBlk As Teigha.DatabaseServices.TypedValue() = New Teigha.DatabaseServices.TypedValue(3) {}
                ' Same two-name filter as GRCB1_Click, but here it limits an interactive pick
                ' instead of selecting across the whole drawing.
                acTypValBlk.SetValue(New Teigha.DatabaseServices.TypedValue(DxfCode.Operator, "<OR"), 0)
                acTypValBlk.SetValue(New Teigha.DatabaseServices.TypedValue(DxfCode.BlockName, kada_name), 1)
                acTypValBlk.SetValue(New Teigha.DatabaseServices.TypedValue(DxfCode.BlockName, ride_name), 2)
                acTypValBlk.SetValue(New Teigha.DatabaseServices.TypedValue(DxfCode.Operator, "OR>"), 3)
                Dim acSlctFilBlk As New Bricscad.EditorInput.SelectionFilter(acTypValBlk)
                Dim acPSOBlk As New Bricscad.EditorInput.PromptSelectionOptions
                acPSOBlk.MessageForAdding = "Rodyk riboženklio arba posūkio taško bloką:"
                ' SingleOnly ends the prompt after one pick, so the loop below normally handles a
                ' single block.
                acPSOBlk.SingleOnly = True
                Dim acPSRBlk As Bricscad.EditorInput.PromptSelectionResult = ed.GetSelection(acPSOBlk, acSlctFilBlk)
                ' A cancelled or empty pick skips everything, and the controls and GretRbzOID keep
                ' their previous state.
                If acPSRBlk.Status = Bricscad.EditorInput.PromptStatus.OK Then
                    Dim acCurDb As Teigha.DatabaseServices.Database = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Database
                    Using acTrans As Teigha.DatabaseServices.Transaction = acCurDb.TransactionManager.StartTransaction()
                        Dim acSSet As Bricscad.EditorInput.SelectionSet = acPSRBlk.Value
                        For Each acSSObj As Bricscad.EditorInput.SelectedObject In acSSet
                            If IsDBNull(acSSObj) = False Then
                                Dim acBlkRef1 As BlockReference = acTrans.GetObject(acSSObj.ObjectId, OpenMode.ForWrite)
                                Dim acAtr As AttributeReference = acTrans.GetObject(blkrefattr(acBlkRef1.ObjectId, "KODAS"), OpenMode.ForRead)
                                Dim kodas = acAtr.TextString
                                ' A block whose KODAS is not "R" is ignored silently, and the
                                ' transaction is committed with nothing changed.
                                If kodas = "R" Then
                                    Braizymo_Nust_pagalDB(17)
                                    ' Controls are switched before any attribute is read. An
                                    ' exception further down therefore leaves them enabled and
                                    ' GretRbzOID set, while the transaction's attribute additions
                                    ' are rolled back.
                                    GRCB1.Enabled = False
                                    GRCB3.Enabled = True
                                    GRCB4.Enabled = True
                                    GRCB5.Enabled = True
                                    G0.Enabled = True
                                    G2.Enabled = True
                                    G3.Enabled = True
                                    G4.Enabled = True
                                    G5.Enabled = True
                                    G6.Enabled = True
                                    GretRbzOID = acSSObj.ObjectId
                                    'pildome laukus
                                    acAtr = acTrans.GetObject(blkrefattr(GretRbzOID, "NR"), OpenMode.ForRead)
                                    G0.Text = acAtr.TextString
                                    Dim AtrTxtStlTbl As TextStyleTable
                                    AtrTxtStlTbl = acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForRead)
                                    ' Fields are cleared first, so a tag that has to be created
                                    ' leaves its field empty instead of showing the previously
                                    ' picked block's value.
                                    G2.Text = ""
                                    G3.Text = ""
                                    G4.Text = ""
                                    G5.Text = ""
                                    G6.Text = ""
                                    Dim nrid As Teigha.DatabaseServices.ObjectId = blkrefattr(GretRbzOID, "KADASTRO_NR")
                                    If nrid.IsValid Then
                                        acAtr = acTrans.GetObject(nrid, OpenMode.ForRead)
                                        G2.Text = acAtr.TextString
                                    Else
                                        ' Missing tags are created empty, with the same offsets,
                                        ' visibility, height, width factor and style as in
                                        ' GRCB1_Click, so both handlers keep one layout on the
                                        ' block.
                                        Dim attnr As New AttributeReference
                                        attnr.SetDatabaseDefaults()
                                        attnr.TextString = ""
                                        attnr.Invisible = False
                                        attnr.Position = acBlkRef1.Position.Add(New Vector3d(mast * 2, mast * 5, 0))
                                        attnr.Height = mast * 2
                                        attnr.WidthFactor = 0.8
                                        attnr.Tag = "KADASTRO_NR"
                                        attnr.TextStyleId = AtrTxtStlTbl("Standard")
                                        acBlkRef1.AttributeCollection.AppendAttribute(attnr)
                                        acTrans.AddNewlyCreatedDBObject(attnr, True)
                                    End If
                                    nrid = blkrefattr(GretRbzOID, "PASTABA")
                                    If nrid.IsValid Then
                                        acAtr = acTrans.GetObject(nrid, OpenMode.ForWrite)
                                        G3.Text = acAtr.TextString
                                    Else
                                        Dim attnr As New AttributeReference
                                        attnr.SetDatabaseDefaults()
                                        attnr.TextString = ""
                                        attnr.Invisible = True
                                        attnr.Position = acBlkRef1.Position.Add(New Vector3d(mast * 2, mast * 2.5, 0))
                                        attnr.Height = mast * 2
                                        attnr.WidthFactor = 0.8
                                        attnr.Tag = "PASTABA"
                                        attnr.TextStyleId = AtrTxtStlTbl("Standard")
                                        acBlkRef1.AttributeCollection.AppendAttribute(attnr)
                                        acTrans.AddNewlyCreatedDBObject(attnr, True)
                                    End If
                                    nrid = blkrefattr(GretRbzOID, "SAVININKAI")
                                    If nrid.IsValid Then
                                        acAtr = acTrans.GetObject(nrid, OpenMode.ForWrite)
                                        G4.Text = acAtr.TextString
                                    Else
                                        Dim attnr As New AttributeReference
                                        attnr.SetDatabaseDefaults()
                                        attnr.TextString = ""
                                        attnr.Invisible = True
                                        attnr.Position = acBlkRef1.Position.Add(New Vector3d(mast * 2, 0, 0))
                                        attnr.Height = mast * 2
                                        attnr.WidthFactor = 0.8
                                        attnr.Tag = "SAVININKAI"
                                        attnr.TextStyleId = AtrTxtStlTbl("Standard")
                                        acBlkRef1.AttributeCollection.AppendAttribute(attnr)
                                        acTrans.AddNewlyCreatedDBObject(attnr, True)
                                    End If
                                    nrid = blkrefattr(GretRbzOID, "ADRESAS")
                                    If nrid.IsValid Then
                                        acAtr = acTrans.GetObject(nrid, OpenMode.ForWrite)
                                        G5.Text = acAtr.TextString
                                    Else
                                        Dim attnr As New AttributeReference
                                        attnr.SetDatabaseDefaults()
                                        attnr.TextString = ""
                                        attnr.Invisible = True
                                        attnr.Position = acBlkRef1.Position.Add(New Vector3d(mast * 2, mast * -2.5, 0))
                                        attnr.Height = mast * 2
                                        attnr.WidthFactor = 0.8
                                        attnr.Tag = "ADRESAS"
                                        attnr.TextStyleId = AtrTxtStlTbl("Standard")
                                        acBlkRef1.AttributeCollection.AppendAttribute(attnr)
                                        acTrans.AddNewlyCreatedDBObject(attnr, True)
                                    End If
                                    nrid = blkrefattr(GretRbzOID, "PROJEKTINIS_NR")
                                    If nrid.IsValid Then
                                        acAtr = acTrans.GetObject(nrid, OpenMode.ForWrite)
                                        ' G6 shows PROJEKTINIS_NR, which GRCB1_Click fills with a
                                        ' non-empty value only when the stored rows have a seventh
                                        ' column.
                                        G6.Text = acAtr.TextString
                                    Else
                                        Dim attnr As New AttributeReference
                                        attnr.SetDatabaseDefaults()
                                        attnr.TextString = ""
                                        attnr.Invisible = False
                                        attnr.Position = acBlkRef1.Position.Add(New Vector3d(mast * 2, mast * 7.5, 0))
                                        attnr.Height = mast * 2
                                        attnr.WidthFactor = 0.8
                                        attnr.Tag = "PROJEKTINIS_NR"
                                        attnr.TextStyleId = AtrTxtStlTbl("Standard")
                                        acBlkRef1.AttributeCollection.AppendAttribute(attnr)
                                        acTrans.AddNewlyCreatedDBObject(attnr, True)
                                    End If
                                End If
                            End If
                        Next
                        ' Commit is needed even when only reading, because without it the
                        ' transaction's disposal would roll back any attributes created above.
                        acTrans.Commit()
                    End Using
                End If
            Catch ex As Exception
                ' On error the form is shown again through Finally, and no attributes created
                ' during this call are kept.
                MsgBox("Klaida: " & ex.Message, vbOKOnly, "Klaida!")
                Exit Sub
            Finally
                acEdUsrInt.End()
            End Try
        End Using
    End Sub
End Class

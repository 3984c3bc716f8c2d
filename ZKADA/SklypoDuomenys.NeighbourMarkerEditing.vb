' Lets the user pick one block reference in the drawing, edit its neighbour attributes on the
' form, and then rebuild the "gretimybe" records from every such block. GRCB2_Click limits the
' pick to the two block names in settings entries 8 and 9. It accepts only blocks whose KODAS is
' "R", copies their attributes into G0 and G2–G6, and appends any attributes that are missing. It
' keeps the block's id in GretRbzOID and enables the edit controls. GRCB3_Click writes the edited
' texts back to that block and resets the form. It then scans all blocks of those names and stores
' sorted "from-to" number ranges under ribosID. The order is fixed: GRCB3 does nothing until GRCB2
' has put a non-empty NR into G0.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Id of the block picked in GRCB2_Click. GRCB3_Click writes to it and then sets it back to the
    ''' null ObjectId once the save is done.
    ''' </summary>
    Public GretRbzOID As ObjectId

    ''' <summary>
    ''' Loads one picked block into the form. Nothing is enabled or stored unless the block's KODAS
    ''' text is exactly "R". Each of the five editable attributes is read into its field if it
    ''' exists, or created empty if it doesn't. Because of this, GRCB3_Click can later look all five
    ''' up without a validity check.
    ''' </summary>
    Private Sub GRCB2_Click(sender As Object, e As EventArgs) Handles GRCB2.Click
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' The drawing gets focus for the pick. Ending the interaction in Finally returns control
        ' to the form on every path, including the Exit Sub below and any exception.
        Using ucsDoc As EditorUserInteraction = ed.StartUserInteraction(Me.Handle)
            Try
                Dim riboženklis As String = ZKadaDB.nustatymai.FindByID(8).Block_name
                Dim posukiotaskas As String = ZKadaDB.nustatymai.FindByID(9).Block_name
                Dim values(3) As TypedValue
                ' The "<OR" … "OR>" pair makes a block reference match if its name equals either
                ' configured block name.
                values.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
                values.SetValue(New TypedValue(DxfCode.BlockName, riboženklis), 1)
                values.SetValue(New TypedValue(DxfCode.BlockName, posukiotaskas), 2)
                values.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 3)
                Dim filter As SelectionFilter = New SelectionFilter(values)
                Dim pso As PromptSelectionOptions = New PromptSelectionOptions
                pso.MessageForAdding = "Rodyk riboženklio arba posūkio taško bloką:"
                ' The prompt ends after one pick, so the loop below normally sees at most one
                ' object.
                pso.SingleOnly = True
                Dim gret_rbz_selection As PromptSelectionResult = ed.GetSelection(pso, filter)
                ' On cancel or an empty pick the method leaves here; Finally still runs, so the
                ' interaction is ended.
                If Not gret_rbz_selection.Status = PromptStatus.OK Then Exit Sub
                Dim doc As Document = Application.DocumentManager.MdiActiveDocument
                Dim db As Database = doc.Database
                ' If an exception leaves this block before Commit, disposing the transaction
                ' aborts it, so no half-added attributes remain.
                Using tr As Transaction = db.TransactionManager.StartTransaction
                    Dim gret_rbz_set As SelectionSet = gret_rbz_selection.Value
                    For Each gret_rbz_ID As SelectedObject In gret_rbz_set
                        If Not IsDBNull(gret_rbz_ID) Then
                            Dim pickedOID As ObjectId = gret_rbz_ID.ObjectId
                            ' Opened for write because the branches below may append attribute
                            ' references to it.
                            Dim gret_rbzBR As BlockReference = tr.GetObject(pickedOID, OpenMode.ForWrite)
                            ' KODAS is looked up without a validity check, so a block that lacks
                            ' it ends in the Catch message.
                            Dim gret_rbzATTR As AttributeReference = tr.GetObject(blkrefattr(gret_rbzBR.ObjectId, "KODAS"), OpenMode.ForRead)
                            ' For any other KODAS text the form is left as it was and GretRbzOID
                            ' keeps its earlier value; the empty transaction is still committed.
                            If gret_rbzATTR.TextString = "R" Then
                                Braizymo_Nust_pagalDB(17)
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
                                GretRbzOID = gret_rbz_ID.ObjectId
                                ' NR goes into G0, and G0's non-empty text is what later allows
                                ' GRCB3_Click to save.
                                gret_rbzATTR = tr.GetObject(blkrefattr(GretRbzOID, "NR"), OpenMode.ForRead)
                                G0.Text = gret_rbzATTR.TextString
                                ' Fields are cleared first so that an attribute created empty
                                ' below shows as blank instead of keeping the previous block's
                                ' text.
                                G2.Text = ""
                                G3.Text = ""
                                G4.Text = ""
                                G5.Text = ""
                                G6.Text = ""
                                Dim acTextStyleTbl As TextStyleTable = tr.GetObject(db.TextStyleTableId, OpenMode.ForRead)
                                ' This pattern repeats for each tag: a valid id loads the text
                                ' into the form, and an invalid id (tag absent) creates an empty
                                ' attribute on the block.
                                Dim pastAttrID As ObjectId = blkrefattr(GretRbzOID, "KADASTRO_NR")
                                If pastAttrID.IsValid Then
                                    gret_rbzATTR = tr.GetObject(pastAttrID, OpenMode.ForRead)
                                    G2.Text = gret_rbzATTR.TextString
                                Else
                                    Dim ar As New AttributeReference
                                    ar.SetDatabaseDefaults()
                                    ar.TextString = ""
                                    ar.Invisible = False
                                    ' The new attributes stack to the right of the insertion point
                                    ' at x + 2·mast. With mast = 1 the rows sit at y + 7.5
                                    ' (PROJEKTINIS_NR), +5 (KADASTRO_NR), +2.5 (PASTABA), 0
                                    ' (SAVININKAI) and −2.5 (ADRESAS). Text height is 2, so each
                                    ' 2.5 step leaves a 0.5 gap.
                                    ar.Position = gret_rbzBR.Position.Add(New Vector3d(mast * 2, mast * 5, 0))
                                    ar.Height = mast * 2
                                    ar.WidthFactor = 0.8
                                    ar.Tag = "KADASTRO_NR"
                                    ar.TextStyleId = acTextStyleTbl.Item("Standard")
                                    ' Both the append and AddNewlyCreatedDBObject are needed for
                                    ' the new attribute to belong to the block and be saved with
                                    ' the transaction.
                                    gret_rbzBR.AttributeCollection.AppendAttribute(ar)
                                    tr.AddNewlyCreatedDBObject(ar, True)
                                End If
                                pastAttrID = blkrefattr(GretRbzOID, "PASTABA")
                                If pastAttrID.IsValid Then
                                    gret_rbzATTR = tr.GetObject(pastAttrID, OpenMode.ForWrite)
                                    G3.Text = gret_rbzATTR.TextString
                                Else
                                    Dim ar As New AttributeReference
                                    ar.SetDatabaseDefaults()
                                    ar.TextString = ""
                                    ' PASTABA, SAVININKAI and ADRESAS are created invisible; only
                                    ' KADASTRO_NR and PROJEKTINIS_NR are created visible.
                                    ar.Invisible = True
                                    ar.Position = gret_rbzBR.Position.Add(New Vector3d(mast * 2, mast * 2.5, 0))
                                    ar.Height = mast * 2
                                    ar.WidthFactor = 0.8
                                    ar.Tag = "PASTABA"
                                    ar.TextStyleId = acTextStyleTbl.Item("Standard")
                                    gret_rbzBR.AttributeCollection.AppendAttribute(ar)
                                    tr.AddNewlyCreatedDBObject(ar, True)
                                End If
                                pastAttrID = blkrefattr(GretRbzOID, "SAVININKAI")
                                If pastAttrID.IsValid Then
                                    gret_rbzATTR = tr.GetObject(pastAttrID, OpenMode.ForWrite)
                                    G4.Text = gret_rbzATTR.TextString
                                Else
                                    Dim ar As New AttributeReference
                                    ar.SetDatabaseDefaults()
                                    ar.TextString = ""
                                    ar.Invisible = True
                                    ar.Position = gret_rbzBR.Position.Add(New Vector3d(mast * 2, 0, 0))
                                    ar.Height = mast * 2
                                    ar.WidthFactor = 0.8
                                    ar.Tag = "SAVININKAI"
                                    ar.TextStyleId = acTextStyleTbl.Item("Standard")
                                    gret_rbzBR.AttributeCollection.AppendAttribute(ar)
                                    tr.AddNewlyCreatedDBObject(ar, True)
                                End If
                                pastAttrID = blkrefattr(GretRbzOID, "ADRESAS")
                                If pastAttrID.IsValid Then
                                    gret_rbzATTR = tr.GetObject(pastAttrID, OpenMode.ForWrite)
                                    G5.Text = gret_rbzATTR.TextString
                                Else
                                    Dim ar As New AttributeReference
                                    ar.SetDatabaseDefaults()
                                    ar.TextString = ""
                                    ar.Invisible = True
                                    ar.Position = gret_rbzBR.Position.Add(New Vector3d(mast * 2, mast * -2.5, 0))
                                    ar.Height = mast * 2
                                    ar.WidthFactor = 0.8
                                    ar.Tag = "ADRESAS"
                                    ar.TextStyleId = acTextStyleTbl.Item("Standard")
                                    gret_rbzBR.AttributeCollection.AppendAttribute(ar)
                                    tr.AddNewlyCreatedDBObject(ar, True)
                                End If
                                pastAttrID = blkrefattr(GretRbzOID, "PROJEKTINIS_NR")
                                If pastAttrID.IsValid Then
                                    gret_rbzATTR = tr.GetObject(pastAttrID, OpenMode.ForWrite)
                                    G6.Text = gret_rbzATTR.TextString
                                Else
                                    Dim ar As New AttributeReference
                                    ar.SetDatabaseDefaults()
                                    ar.TextString = ""
                                    ar.Invisible = False
                                    ar.Position = gret_rbzBR.Position.Add(New Vector3d(mast * 2, mast * 7.5, 0))
                                    ar.Height = mast * 2
                                    ar.WidthFactor = 0.8
                                    ar.Tag = "PROJEKTINIS_NR"
                                    ar.TextStyleId = acTextStyleTbl.Item("Standard")
                                    gret_rbzBR.AttributeCollection.AppendAttribute(ar)
                                    tr.AddNewlyCreatedDBObject(ar, True)
                                End If
                            End If
                        End If
                    Next
                    ' Commits the attributes created above; without it they would be discarded.
                    tr.Commit()
                End Using
            Catch ex As Exception 'errors, notify user
                ' Any failure, such as a missing attribute or text style, is reported here and the
                ' form state stays as far as it got.
                MsgBox("Klaida: " & ex.Message, vbOKOnly, "Klaida!")
            Finally
                ucsDoc.End()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Saves the edited texts into the picked block, then rebuilds the "gretimybe" records from all
    ''' qualifying blocks in the drawing. After that it refreshes GRDATA and the dependent routines.
    ''' </summary>
    Private Sub GRCB3_Click(sender As Object, e As EventArgs) Handles GRCB3.Click
        ' G0 is filled only by a successful GRCB2_Click and is cleared at the end of this save, so
        ' a second click without a new pick does nothing.
        If Not G0.Text = "" Then
            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim db As Database = doc.Database
            Dim ed As Editor = doc.Editor
            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim gret_rbzBR As BlockReference = tr.GetObject(GretRbzOID, OpenMode.ForWrite)
                Dim gret_rbzATTR As AttributeReference
                ' These ids come straight from blkrefattr without a validity check. The code
                ' relies on GRCB2_Click having created all five tags on this block.
                Dim gret_rbzATTRid As ObjectId = blkrefattr(GretRbzOID, "KADASTRO_NR")
                gret_rbzATTR = tr.GetObject(gret_rbzATTRid, OpenMode.ForWrite)
                gret_rbzATTR.TextString = G2.Text

                gret_rbzATTRid = blkrefattr(GretRbzOID, "PASTABA")
                gret_rbzATTR = tr.GetObject(gret_rbzATTRid, OpenMode.ForWrite)
                gret_rbzATTR.TextString = G3.Text

                gret_rbzATTRid = blkrefattr(GretRbzOID, "SAVININKAI")
                gret_rbzATTR = tr.GetObject(gret_rbzATTRid, OpenMode.ForWrite)
                gret_rbzATTR.TextString = G4.Text

                gret_rbzATTRid = blkrefattr(GretRbzOID, "ADRESAS")
                gret_rbzATTR = tr.GetObject(gret_rbzATTRid, OpenMode.ForWrite)
                gret_rbzATTR.TextString = G5.Text

                gret_rbzATTRid = blkrefattr(GretRbzOID, "PROJEKTINIS_NR")
                gret_rbzATTR = tr.GetObject(gret_rbzATTRid, OpenMode.ForWrite)
                gret_rbzATTR.TextString = G6.Text
                ' Clearing the id together with G0 keeps a later save from writing to the same
                ' block again.
                GretRbzOID = Nothing

                GRCB1.Enabled = True
                GRCB3.Enabled = False
                GRCB4.Enabled = False
                GRCB5.Enabled = False
                G0.Enabled = False
                G2.Enabled = False
                G3.Enabled = False
                G4.Enabled = False
                G5.Enabled = False
                G6.Enabled = False
                G0.Text = ""
                ' The edits are committed before the scan so the scan's own transaction reads the
                ' saved texts.
                tr.Commit()
            End Using
            Dim ctrlS = GroupBox28.Controls
            ' Names G0 to G6 are tried. Any name not found in GroupBox28 returns Nothing and is
            ' skipped.
            For i As Integer = 0 To 6
                If Not IsNothing(ctrlS("G" & i)) Then
                    ctrlS("G" & i).Text = ""
                End If
            Next
            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim riboženklis As String = ZKadaDB.nustatymai.FindByID(8).Block_name
                Dim posukiotaskas As String = ZKadaDB.nustatymai.FindByID(9).Block_name
                Dim values(3) As TypedValue
                values.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
                values.SetValue(New TypedValue(DxfCode.BlockName, riboženklis), 1)
                values.SetValue(New TypedValue(DxfCode.BlockName, posukiotaskas), 2)
                values.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 3)
                Dim filter As SelectionFilter = New SelectionFilter(values)
                ' Scans the whole drawing with the same block-name filter. If nothing matches, the
                ' rebuild is skipped but the refresh calls below still run.
                Dim gret_rbz_selection As PromptSelectionResult = ed.SelectAll(filter)
                If gret_rbz_selection.Status = PromptStatus.OK Then
                    Dim gret_rbz_set As SelectionSet = gret_rbz_selection.Value
                    Dim gret_rbzBR As BlockReference
                    Dim gret_rbzattr As AttributeReference

                    ' Temporary table that collects qualifying blocks so they can be sorted by
                    ' number before the records are written.
                    Dim gretTABLE As New ZKada_DbDataSet.Gret_rbzDataTable
                    Dim gretKadastro As String = "", gretPastaba As String = "", gretSavinkai As String = "", gretAdresas As String = "", gretProjektinis As String = "",
                        gretPabaiga As Boolean = False, gretRbzNr As Integer = 0
                    'formuojam gretimybės duomenis
                    For Each gret_rbz_ID As SelectedObject In gret_rbz_set
                        If Not IsDBNull(gret_rbz_ID) Then
                            gret_rbzBR = tr.GetObject(gret_rbz_ID.ObjectId, OpenMode.ForRead)
                            If Not IsDBNull(gret_rbzBR) Then
                                gret_rbzattr = tr.GetObject(blkrefattr(gret_rbzBR.ObjectId, "KODAS"), OpenMode.ForRead)
                                If gret_rbzattr.TextString = "R" Then 'Nustatom atributus į masyvą
                                    ' All values are reset per block so that a tag absent on this
                                    ' block does not inherit the previous block's text.
                                    gretKadastro = ""
                                    gretPastaba = ""
                                    gretSavinkai = ""
                                    gretAdresas = ""
                                    gretProjektinis = ""
                                    gretPabaiga = False
                                    gretRbzNr = 0
                                    Dim pastAttrID As ObjectId = blkrefattr(gret_rbzBR.ObjectId, "KADASTRO_NR")
                                    If pastAttrID.IsValid Then
                                        gret_rbzattr = tr.GetObject(pastAttrID, OpenMode.ForRead)
                                        gretKadastro = gret_rbzattr.TextString
                                    End If
                                    pastAttrID = blkrefattr(gret_rbzBR.ObjectId, "PASTABA")
                                    If pastAttrID.IsValid Then
                                        gret_rbzattr = tr.GetObject(pastAttrID, OpenMode.ForRead)
                                        gretPastaba = gret_rbzattr.TextString
                                    End If
                                    pastAttrID = blkrefattr(gret_rbzBR.ObjectId, "SAVININKAI")
                                    If pastAttrID.IsValid Then
                                        gret_rbzattr = tr.GetObject(pastAttrID, OpenMode.ForRead)
                                        gretSavinkai = gret_rbzattr.TextString
                                    End If
                                    pastAttrID = blkrefattr(gret_rbzBR.ObjectId, "ADRESAS")
                                    If pastAttrID.IsValid Then
                                        gret_rbzattr = tr.GetObject(pastAttrID, OpenMode.ForRead)
                                        gretAdresas = gret_rbzattr.TextString
                                    End If
                                    pastAttrID = blkrefattr(gret_rbzBR.ObjectId, "PROJEKTINIS_NR")
                                    If pastAttrID.IsValid Then
                                        gret_rbzattr = tr.GetObject(pastAttrID, OpenMode.ForRead)
                                        gretProjektinis = gret_rbzattr.TextString
                                    End If
                                    ' Only the text "1" marks an end; any other text, or a missing
                                    ' GRET_PABAIGA tag, counts as not an end.
                                    pastAttrID = blkrefattr(gret_rbzBR.ObjectId, "GRET_PABAIGA")
                                    If pastAttrID.IsValid Then
                                        gret_rbzattr = tr.GetObject(pastAttrID, OpenMode.ForRead)
                                        If gret_rbzattr.TextString = "1" Then
                                            gretPabaiga = True
                                        Else
                                            gretPabaiga = False
                                        End If
                                    End If
                                    gret_rbzattr = tr.GetObject(blkrefattr(gret_rbzBR.ObjectId, "NR"), OpenMode.ForRead)
                                    ' A non-numeric NR leaves the number at 0, which excludes the
                                    ' block below. A numeric NR such as "12.6" is rounded by CInt
                                    ' to 13.
                                    If IsNumeric(gret_rbzattr.TextString) Then
                                        gretRbzNr = CInt(gret_rbzattr.TextString)
                                    End If
                                    ' A block is kept only if its number is above 0 and it has a
                                    ' cadastral number, note, owners or project number, or is
                                    ' marked as an end. ADRESAS alone does not qualify it.
                                    If gretRbzNr > 0 And (gretKadastro.Length > 0 Or gretPastaba.Length > 0 Or gretSavinkai.Length > 0 _
                                                          Or gretProjektinis.Length > 0 Or gretPabaiga) Then _
                                gretTABLE.AddGret_rbzRow(gretRbzNr, gretKadastro, gretPastaba, gretSavinkai, gretAdresas, gretProjektinis, gretPabaiga)
                                End If
                            End If
                        End If
                    Next
                    ' Ascending sort by Rbz_Nr, so the ranges below follow block numbering.
                    Dim sortedGretRows() As ZKada_DbDataSet.Gret_rbzRow = gretTABLE.Select(Nothing, "Rbz_Nr", DataViewRowState.CurrentRows)

                    Dim RbzCount As Integer = sortedGretRows.Length
                    'Rbz_Nr, Kadastro_Nr, Pastaba, Savininkai, Adresas, Projektinis_Nr, Gret_pabaiga
                    If RbzCount > 0 Then
                        ' Old records are cleared only when at least one block qualified. With
                        ' none, the previously stored "gretimybe" rows stay as they were.
                        If Not IsNothing(XrecordValdymas.ReadDataRows(ribosID, "gretimybe")(0, 0)) Then
                            XrecordValdymas.deleteAllDataRows(ribosID, "gretimybe") 'ir ištrinam visus esamus
                        End If
                        ' Record layout: loop index, "from-to" range, cadastral number, note,
                        ' owners, address, project number.
                        Dim dataVALUES(6) As String
                        Dim dataVALUE As String, prevGret As Integer
                        ' Worked trace with rows 3, 4, 5 (end, filled), 7 and 8 (end, empty):
                        ' 3→"3-4", 4→"4-5", 5→"5-3" (the run closes back to 3), 7→"7-7" (8 is an
                        ' empty end), and 8 stops the loop.
                        For i As Integer = 0 To RbzCount - 1
                            gretRbzNr = sortedGretRows(i).Rbz_Nr
                            ' prevGret holds the first number of the current run, which an end row
                            ' closes back to.
                            If i = 0 Then
                                prevGret = gretRbzNr
                            End If
                            gretKadastro = sortedGretRows(i).Kadastro_Nr
                            gretPastaba = sortedGretRows(i).Pastaba
                            gretSavinkai = sortedGretRows(i).Savininkai
                            gretAdresas = sortedGretRows(i).Adresas
                            gretProjektinis = sortedGretRows(i).Projektinis_Nr
                            gretPabaiga = sortedGretRows(i).Gret_pabaiga
                            dataVALUE = ""
                            If i < RbzCount - 1 Then
                                ' An end row closes the current run, and the next row starts a new
                                ' one.
                                If gretPabaiga Then
                                    'kai pabaiga, tikrinam ar nėra tuščių gretimybių esant apibrėžtam plotui
                                    If gretKadastro.Length = 0 And gretPastaba.Length = 0 And gretSavinkai.Length = 0 _
                                And gretProjektinis.Length = 0 Then
                                        ' An empty end produces no record and only moves the run
                                        ' start to the next row.
                                        prevGret = sortedGretRows(i + 1).Rbz_Nr
                                        Continue For
                                    Else
                                        ' Closes the run back to its start, for example "5-3".
                                        dataVALUE = gretRbzNr.ToString & "-" & prevGret.ToString
                                        prevGret = sortedGretRows(i + 1).Rbz_Nr 'nustatom kita pradžia
                                    End If
                                Else
                                    ' An ordinary row links to the next row's number.
                                    dataVALUE = gretRbzNr.ToString & "-" & sortedGretRows(i + 1).Rbz_Nr.ToString
                                    'jei ateinanti pabaiga tuščia ir abudu duomenis tušti, tęsiam nuo pradžios
                                    If sortedGretRows(i + 1).Gret_pabaiga AndAlso (sortedGretRows(i + 1).Kadastro_Nr = "" And
                                sortedGretRows(i + 1).Savininkai = "" And sortedGretRows(i + 1).Pastaba = "" And
                                sortedGretRows(i + 1).Projektinis_Nr = "") Then
                                        ' When the next row is an empty end, which writes nothing,
                                        ' this row closes the run instead.
                                        dataVALUE = gretRbzNr.ToString & "-" & prevGret.ToString
                                    End If
                                End If
                            ElseIf gretKadastro.Length = 0 And gretPastaba.Length = 0 And gretSavinkai.Length = 0 _
                                                        And gretProjektinis.Length = 0 Then 'netinkamo ploto pabaigoje dažnu atveju
                                ' A last row with no data ends the loop without a record.
                                Exit For
                            Else
                                ' A filled last row closes the final run back to its start.
                                dataVALUE = gretRbzNr.ToString & "-" & prevGret.ToString
                            End If
                            ' The loop index is stored, so rows skipped by Continue For leave gaps
                            ' in the stored numbering.
                            dataVALUES(0) = CStr(i)
                            dataVALUES(1) = dataVALUE
                            dataVALUES(2) = gretKadastro
                            dataVALUES(3) = gretPastaba
                            dataVALUES(4) = gretSavinkai
                            dataVALUES(5) = gretAdresas
                            dataVALUES(6) = gretProjektinis
                            XrecordValdymas.addDataRow(ribosID, "gretimybe", dataVALUES)
                        Next
                    End If
                End If
                ' The scan transaction is committed even when nothing matched the filter.
                tr.Commit()
            End Using
            ' GRDATA is refilled from the "gretimybe" records after both transactions are
            ' committed.
            funkcijos.data_to_listview_control(GRDATA, "gretimybe")
            ' The three routines run only after the records have been rebuilt.
            Call GretimybiuSavininkaiAdresai()
            Call kadastro_numeriai()
            Call KvietimuSavininkaiAdresai()
        End If

    End Sub
End Class

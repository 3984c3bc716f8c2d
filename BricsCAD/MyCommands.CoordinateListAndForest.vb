' Provides five drawing commands. Each does nothing unless zkada_galioja is True, and each reads
' its block names, layers or paths from ZKadaDB.nustatymai by fixed IDs. One builds a coordinate
' table from selected boundary-marker blocks. Two fill plot values held as xdata on forest
' hatches: one through a dialog, one in bulk from PDF price listings. One gathers closed plot
' polylines into shared collections of the Sklypai_Isvadai form before showing it, and one inserts
' a raster sheet chosen by a picked point. Both forest commands treat the KV_NR and SKL_NR xdata
' pair as the plot key and set a hatch to colour index 70 whenever they store values on it.
Imports Teigha.Runtime
Imports Bricscad.ApplicationServices
Imports Bricscad.EditorInput
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Bricscad.PlottingServices
Imports CadSetVar


Partial Public Class MyCommands
    Implements Teigha.Runtime.IExtensionApplication

    ''' <summary>
    ''' Žymi suformuotuose bloke XYZ riboženklius ir generuoja koordinačių žiniaraštį
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_ribozenkliu_posukiu_koord_zin", Nothing)>
    Public Sub Ribozenkliu_posukiu_koord_zin()
        ' Every command opens with this gate; when zkada_galioja is False the command returns
        ' without any prompt.
        If zkada_galioja = True Then


            ' Both helpers run before the selection prompt, so whatever they set up is already in
            ' place even if the user then cancels.
            Call AcadObjektuValdymas.Braizymo_Nust_pagalDB(15)
            Call AcadObjektuValdymas.KTTableStyle()

            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim db As Database = doc.Database
            Dim ed As Editor = doc.Editor

            ' Settings 8 and 9 give the two accepted block names; block references with any other
            ' name are filtered out of the selection.
            Dim blk_pavadinimas As String = ZKadaDB.nustatymai.FindByID(8).Block_name
            Dim blk_pavadinimas2 As String = ZKadaDB.nustatymai.FindByID(9).Block_name

            ' The four values form a DXF OR group on group code 2 (block name), so the selection
            ' keeps references to either of the two blocks and nothing else.
            Dim acTypValBrs(3) As TypedValue
            acTypValBrs.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
            acTypValBrs.SetValue(New TypedValue(2, blk_pavadinimas), 1)
            acTypValBrs.SetValue(New TypedValue(2, blk_pavadinimas2), 2)
            acTypValBrs.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 3)
            Dim SelFilter As New SelectionFilter(acTypValBrs)

            Dim PromptEntityOptions1 As New PromptEntityOptions(vbLf & "Pasirink riboženklius ir posūkius:")

            ' Escape or an empty selection gives a non-OK status, and the command ends before any
            ' transaction is started.
            Dim selectionResult As PromptSelectionResult = ed.GetSelection(SelFilter)

            If selectionResult.Status <> PromptStatus.OK Then
                Exit Sub
            End If

            Dim selectionSet As SelectionSet = selectionResult.Value

            Try
                Using myTransaction As Transaction = db.TransactionManager.StartTransaction

                    ' The typed table lives only for this run and serves as an in-memory sort
                    ' buffer; nothing here writes it back to the dataset's store.
                    Dim RibozenklisKTTable As New ZKada_DbDataSet.XYZ_KTDataTable
                    ' Create a new DataRow instance.
                    For Each selectedObject As Bricscad.EditorInput.SelectedObject In selectionSet
                        ' The BlockReference cast below relies on the filter, which lets only
                        ' block references reach this loop.
                        Dim RibozenklisRow As ZKada_DbDataSet.XYZ_KTRow = RibozenklisKTTable.NewXYZ_KTRow()
                        ' Initialize the XYZRow.

                        Dim myBlkRef As BlockReference = CType(myTransaction.GetObject(selectedObject.ObjectId, OpenMode.ForRead), BlockReference)

                        ' Axes are swapped, as the inline notes say for LKS coordinates: a block
                        ' at (500000.00, 6100000.00) is stored with X = 6100000.00 and Y =
                        ' 500000.00, and appears that way in the table.
                        RibozenklisRow.X = myBlkRef.Position.Y         ' LKS x koordinatė
                        RibozenklisRow.Y = myBlkRef.Position.X         ' LKS y koordinatė
                        ' The attribute with tag NR is located through blkrefattr and opened for
                        ' read; only its text is used.
                        Dim nrAtrRef As AttributeReference = CType(myTransaction.GetObject(AcadObjektuValdymas.blkrefattr(myBlkRef.ObjectId, "NR"), OpenMode.ForRead), AttributeReference)

                        If Not IsNothing(nrAtrRef) Then
                            Dim nr As String = nrAtrRef.TextString
                            ' Non-numeric text, such as an empty string or "12a", leaves NR
                            ' unassigned in the row.
                            If IsNumeric(nr) Then
                                RibozenklisRow.NR = CInt(nr)           'blokas numeris
                            End If
                        End If

                        ' Add the new row to the DataTable.
                        RibozenklisKTTable.AddXYZ_KTRow(RibozenklisRow)

                    Next
                    ' Select keeps rows with NR below 10000 and sorts them ascending by NR.
                    ' Markers numbered 3, 1 and 12000 therefore produce table rows 1 then 3, and
                    ' 12000 never reaches the table.
                    Dim filtras As String = "NR < 10000"
                    Dim rusiavimas As String = "NR"

                    Dim foundRows() As System.Data.DataRow = RibozenklisKTTable.Select(filtras, rusiavimas, System.Data.DataViewRowState.CurrentRows)

                    ' When no row passes the filter, nothing is drawn, but the transaction is
                    ' still committed with no changes.
                    If foundRows.Length > 0 Then
                        ed.WriteMessage(vbLf & "Pažymėta " & foundRows.Length.ToString & " taškų.")

                        ' Pasirenkam koordinačių žiniaraščio lentelės vietą
                        Dim PointOpt As New PromptPointOptions(vbLf & "Rodyk koordinačių žiniaraščio vietą:")
                        ' AllowNone lets Enter end the prompt; the status is then not OK and no
                        ' table is created.
                        PointOpt.AllowNone = True
                        Dim PointRes As PromptPointResult = ed.GetPoint(PointOpt)
                        If PointRes.Status = PromptStatus.OK Then
                            ' The table goes into the current space (model or paper), unlike the
                            ' raster command, which always uses model space.
                            Dim acCurSpaceBlkTblRec As BlockTableRecord = myTransaction.GetObject(db.CurrentSpaceId, OpenMode.ForWrite)

                            Dim newTable As Table = New Table
                            newTable.SetDatabaseDefaults
                            newTable.Position = PointRes.Value
                            ' Inserting columns
                            newTable.InsertColumns(0, 24.0, 2)
                            ' Two columns were inserted at index 0 just above. This line and the
                            ' next address columns 0 and 2, so the code relies on three columns
                            ' (0–2), which the header merge also spans. Column 1 keeps the 24
                            ' width given by the insert.
                            newTable.Columns(0).Width = 7.0
                            newTable.Columns(2).Width = 24.0

                            ' Inserting rows
                            newTable.InsertRows(0, 3.6, 1)

                            ' The row inserted above gives rows 0 and 1 for the title and the
                            ' column captions. Merging (0,0) to (0,2) turns row 0 into one title
                            ' cell across all three columns, and data begins at row 2.
                            Dim headerRange As CellRange = CellRange.Create(newTable, 0, 0, 0, 2)
                            newTable.MergeCells(headerRange)

                            ' Text
                            newTable.Cells(0, 0).TextString = "Koordinačių žiniaraštis (LKS 94)"
                            newTable.Cells(1, 0).TextString = "Nr."
                            newTable.Cells(1, 1).TextString = "X"
                            newTable.Cells(1, 2).TextString = "Y"

                            ' Each found row becomes table row i + 2, so three points occupy rows
                            ' 2, 3 and 4. Data rows get height 3.6 times mast, while the row
                            ' inserted earlier uses plain 3.6.
                            For i As Integer = 0 To foundRows.Length - 1
                                newTable.InsertRows(i + 2, 3.6 * mast, 1)
                                ' Items are read by column position in the XYZ_KT table: position
                                ' 1 goes under "Nr.", 2 under "X" and 3 under "Y". Reordering the
                                ' dataset's columns changes what is printed.
                                newTable.Cells(i + 2, 0).TextString = CStr(foundRows(i)(1))
                                ' Two decimals, a leading zero and no digit grouping: 6100000.456
                                ' is written as 6100000.46, with the current culture's decimal
                                ' separator.
                                newTable.Cells(i + 2, 1).TextString = FormatNumber(foundRows(i)(2), 2, TriState.True, TriState.UseDefault, TriState.False)
                                newTable.Cells(i + 2, 2).TextString = FormatNumber(foundRows(i)(3), 2, TriState.True, TriState.UseDefault, TriState.False)
                            Next

                            ' The table must be appended to the space before
                            ' AddNewlyCreatedDBObject registers it with the transaction.
                            acCurSpaceBlkTblRec.AppendEntity(newTable)
                            myTransaction.AddNewlyCreatedDBObject(newTable, True)
                        End If

                    End If

                    ' Commit also runs when the point prompt was cancelled; in that case nothing
                    ' has been changed.
                    myTransaction.Commit()
                End Using


            Catch ex As System.Exception
                ' An exception inside the Using leaves the transaction uncommitted, so a partly
                ' built table is discarded; the full exception text is shown.
                MsgBox("Įvyko klaida generuojant koordinačių žiniaraštį:" & vbLf & ex.ToString, MsgBoxStyle.Critical, "Klaida!")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' UsePickSet lets a hatch selected before the command was started serve as the selection.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_misko_sklypo_duomenys", CommandFlags.UsePickSet)>
    Public Sub Misko_sklypo_duomenys()
        If zkada_galioja = True Then
            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim ed As Editor = doc.Editor
            Dim db As Database = doc.Database

            ' Setting 20 names the forest plot layer. The filter keeps only HATCH entities on
            ' exactly that layer, the same filter the PDF import uses.
            Dim layer_misko_skl As String = ZKadaDB.nustatymai.FindByID(20).Layer
            Dim ActTypsValues(3) As TypedValue
            ActTypsValues.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
            ActTypsValues.SetValue(New TypedValue(DxfCode.LayerName, layer_misko_skl), 1)
            ActTypsValues.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 2)
            ActTypsValues.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 3)
            Dim SelFilter As New SelectionFilter(ActTypsValues)
            ' SingleOnly ends selection after one pick, so the loop normally handles one hatch and
            ' opens one dialog.
            Dim PromptSelectionOptions1 As New PromptSelectionOptions With {.MessageForAdding = vbLf & "Pasirink miško sklypą (brūkšniuotę):", .SingleOnly = True}

            Dim selectionResult As PromptSelectionResult = ed.GetSelection(PromptSelectionOptions1, SelFilter)

            If selectionResult.Status <> PromptStatus.OK Then
                Return
            Else
                Using myTransaction As Transaction = db.TransactionManager.StartTransaction
                    For Each selectedObject As Bricscad.EditorInput.SelectedObject In selectionResult.Value
                        If Not (IsDBNull(selectedObject)) Then
                            ' The hatch is opened for read and upgraded only after the dialog is
                            ' confirmed, so cancelling leaves it untouched.
                            Dim miskhatch As Hatch = myTransaction.GetObject(selectedObject.ObjectId, OpenMode.ForRead)
                            ' The four xdata values are read by name through NuskaitykXdata and
                            ' fill mv1–mv4 in the same order they are later written back.
                            Dim KV_NR As String = AcadObjektuValdymas.NuskaitykXdata(miskhatch, "KV_NR")
                            Dim SKL_NR As String = AcadObjektuValdymas.NuskaitykXdata(miskhatch, "SKL_NR")
                            Dim MZ_VERT As String = AcadObjektuValdymas.NuskaitykXdata(miskhatch, "MZ_VERT")
                            Dim TUR_VERT As String = AcadObjektuValdymas.NuskaitykXdata(miskhatch, "TUR_VERT")

                            Dim formMiskoVert As New MiskoVerte
                            formMiskoVert.mv1.Text = KV_NR
                            formMiskoVert.mv2.Text = SKL_NR
                            formMiskoVert.mv3.Text = MZ_VERT
                            formMiskoVert.mv4.Text = TUR_VERT

                            ' ShowModalDialog blocks until the form closes; any result other than
                            ' OK skips the write.
                            If Application.ShowModalDialog(formMiskoVert) = System.Windows.Forms.DialogResult.OK Then
                                miskhatch.UpgradeOpen()
                                AcadObjektuValdymas.IrasykXData(miskhatch, "KV_NR", formMiskoVert.mv1.Text)
                                AcadObjektuValdymas.IrasykXData(miskhatch, "SKL_NR", formMiskoVert.mv2.Text)
                                AcadObjektuValdymas.IrasykXData(miskhatch, "MZ_VERT", formMiskoVert.mv3.Text)
                                AcadObjektuValdymas.IrasykXData(miskhatch, "TUR_VERT", formMiskoVert.mv4.Text)
                                ' Colour index 70 is set together with the values; the PDF import
                                ' assigns the same index to the hatches it updates.
                                miskhatch.ColorIndex = 70
                            End If

                        End If
                    Next
                    ' The xdata and colour changes become permanent here; after a cancelled
                    ' dialog, the commit has nothing to save.
                    myTransaction.Commit()
                End Using
            End If
        End If
    End Sub

    <CommandMethod("ZKADA", "zkada_misko_sklypu_vertes_pdf", Nothing)>
    Public Sub Misko_sklypu_vertes_pdf()
        ' Works in two phases: every chosen PDF is parsed into MiskoSklypoVerteList, then every
        ' forest hatch in the drawing is matched against that list. sekmingai_nuskaityta records
        ' whether at least one record was produced, and the second phase is skipped when none was.
        If zkada_galioja Then
            Dim sekmingai_nuskaityta As Boolean = False

            Dim ofd As New System.Windows.Forms.OpenFileDialog()
            ofd.CheckFileExists = True
            ofd.Filter = "PDF file (*.pdf)|*.pdf"
            ofd.Title = "Pasirink PDF rinkmeną (-as) su miško žemės ir medynų tūrio kainomis"
            ofd.Multiselect = True
            Dim MiskoSklypoVerteList As List(Of MiskoSklypoVerte)
            If ofd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Dim ofdFiles As String() = ofd.FileNames
                MiskoSklypoVerteList = New List(Of MiskoSklypoVerte)
                For Each pdfrinkm As String In ofdFiles
                    ' ExtractPDFTexts returns the document text as a string array, which the
                    ' parser below walks element by element as lines.
                    Dim pdfText As String() = PDF_valdymas.ExtractPDFTexts(PdfSharp.Pdf.IO.PdfReader.Open(pdfrinkm, PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly))
                    ' The index, flags and KV_NR are reset for each file, so a quarter number
                    ' never carries over from one PDF to the next.
                    Dim i As Integer = 0
                    Dim Nauja_eilute As Boolean = False
                    Dim Nauja_Kvartala As Boolean = False
                    Dim KV_NR As String = ""
                    ' A line starting with "Kvartalas=" opens a quarter and is parsed itself. The
                    ' following lines are parsed until the line whose successor starts with "Iš
                    ' viso kvartale"; that line is not parsed and closes the quarter.
                    While (i <= pdfText.Length - 1)

                        'Skaitome duomenis iki eilutės "Iš viso kvartale" išskaidydami tekstą į eilutes ties simboliu "|"
                        If pdfText(i).StartsWith("Kvartalas=") Then
                            Nauja_eilute = True
                            Nauja_Kvartala = True
                        Else
                            Nauja_Kvartala = False
                        End If
                        If Nauja_eilute = True Then
                            If pdfText.Length > i + 1 Then
                                ' Take the lines "Kvartalas=45|…", "|7|…", "|8|…" and then "Iš
                                ' viso kvartale…". The first two are parsed; at "|8|…" the total
                                ' line comes next, so it is skipped. A "Kvartalas=" line directly
                                ' followed by the total is skipped too.
                                If pdfText(i + 1).StartsWith("Iš viso kvartale") Then
                                    Nauja_eilute = False
                                End If
                            End If
                        End If

                        If Nauja_eilute = True Then
                            Dim MiskoSklVert As String() = pdfText(i).Split("|"c)
                            Dim SKL_NR As String = ""
                            Dim MZ_VERT As String = ""
                            Dim TUR_VERT As String = ""

                            ' Nustatome kvartalo numerį
                            If Nauja_Kvartala = True Then
                                ' The quarter number is taken only when the opening line contains
                                ' at least one "|". It is the text after the last "=" in field 0,
                                ' so "Kvartalas=45" gives "45"; otherwise the previous KV_NR
                                ' stays.
                                If MiskoSklVert.Length > 1 Then
                                    Dim grazintireiksme() As String = MiskoSklVert(0).Split("="c)
                                    KV_NR = grazintireiksme(UBound(grazintireiksme))
                                End If
                            End If
                            ' Fields are counted from 1 after splitting on "|", and field 0 is
                            ' skipped. One line can hold two plots: fields 1–5 and 9–13 share a
                            ' layout, while fields 6–8 and those past 13 are ignored.
                            Dim i_eil As Integer = 1 'konkrečioje eilutėje esančių duomenų nuskaitymas išsk. ties | simboliu
                            While (i_eil <= MiskoSklVert.Length - 1)
                                Select Case i_eil
                                    ' Fields 1 and 9 go to SKL_NR, 4 and 12 to MZ_VERT, and 5 and
                                    ' 13 to TUR_VERT; fields 2, 3, 10 and 11 are read past.
                                    Case 1, 9
                                        SKL_NR = MiskoSklVert(i_eil)
                                    Case 2, 3, 10, 11
                                    Case 4, 12
                                        ' Decimal commas become points, so "1234,56" is stored as
                                        ' "1234.56".
                                        MZ_VERT = MiskoSklVert(i_eil).Replace(",", ".")
                                    Case 5, 13

                                        TUR_VERT = MiskoSklVert(i_eil).Replace(",", ".")
                                        ' A record is added only when the TUR_VERT field is
                                        ' reached, so a line with fewer than six fields adds
                                        ' nothing. Under quarter 45, "|7|a|b|1234,5|678,9" adds
                                        ' KV_NR 45, SKL_NR 7, MZ_VERT 1234.5 and TUR_VERT 678.9.
                                        MiskoSklypoVerteList.Add(New MiskoSklypoVerte With {.KV_NR = KV_NR, .SKL_NR = SKL_NR, .MZ_VERT = MZ_VERT, .TUR_VERT = TUR_VERT})
                                        sekmingai_nuskaityta = True
                                End Select
                                i_eil += 1
                            End While
                        End If
                        i += 1
                    End While

                Next

                Dim sklypu_kiekis As Integer = 0
                If sekmingai_nuskaityta = True Then
                    Dim doc As Document = Application.DocumentManager.MdiActiveDocument
                    Dim ed As Editor = doc.Editor
                    Dim db As Database = doc.Database

                    ' Same layer and HATCH filter as the manual editing command, but SelectAll
                    ' takes every matching hatch in the drawing without prompting.
                    Dim layer_misko_skl As String = ZKadaDB.nustatymai.FindByID(20).Layer
                    Dim ActTypsValues(3) As TypedValue
                    ActTypsValues.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
                    ActTypsValues.SetValue(New TypedValue(DxfCode.LayerName, layer_misko_skl), 1)
                    ActTypsValues.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 2)
                    ActTypsValues.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 3)
                    Dim SelFilter As New SelectionFilter(ActTypsValues)
                    Dim selectionres As PromptSelectionResult = ed.SelectAll(SelFilter)
                    ' When no hatch matches, the command returns without the summary message.
                    If selectionres.Status <> PromptStatus.OK Then
                        Return
                    End If
                    Using myTransaction As Transaction = db.TransactionManager.StartTransaction

                        For Each selectedObject As Bricscad.EditorInput.SelectedObject In selectionres.Value
                            If Not (IsDBNull(selectedObject)) Then
                                Dim miskhatch As Hatch = myTransaction.GetObject(selectedObject.ObjectId, OpenMode.ForRead)
                                Dim KV_NR As String = AcadObjektuValdymas.NuskaitykXdata(miskhatch, "KV_NR")
                                Dim SKL_NR As String = AcadObjektuValdymas.NuskaitykXdata(miskhatch, "SKL_NR")
                                ' Each hatch is upgraded for write whether or not it is then
                                ' changed.
                                miskhatch.UpgradeOpen()
                                ' Both key values must be non-empty, so hatches lacking KV_NR or
                                ' SKL_NR xdata are skipped; And evaluates both lengths.
                                If KV_NR.Length > 0 And SKL_NR.Length > 0 Then
                                    ' Find returns the first record with equal quarter and plot
                                    ' strings. "7" and "07" do not match, and a later duplicate
                                    ' from the PDFs is never used.
                                    Dim MySklypas As MiskoSklypoVerte = MiskoSklypoVerteList.Find(Function(eilute) eilute.KV_NR = KV_NR And eilute.SKL_NR = SKL_NR)
                                    ' All four xdata items are rewritten, the two key items with
                                    ' the text they already held.
                                    If Not IsNothing(MySklypas.MZ_VERT) And Not IsNothing(MySklypas.TUR_VERT) Then
                                        AcadObjektuValdymas.IrasykXData(miskhatch, "KV_NR", MySklypas.KV_NR)
                                        AcadObjektuValdymas.IrasykXData(miskhatch, "SKL_NR", MySklypas.SKL_NR)
                                        AcadObjektuValdymas.IrasykXData(miskhatch, "MZ_VERT", MySklypas.MZ_VERT)
                                        AcadObjektuValdymas.IrasykXData(miskhatch, "TUR_VERT", MySklypas.TUR_VERT)
                                        miskhatch.ColorIndex = 70
                                        ' Counts only hatches actually written, for the message
                                        ' shown after the commit.
                                        sklypu_kiekis += 1
                                    End If
                                End If


                            End If
                        Next
                        myTransaction.Commit()
                    End Using
                    ' Records that matched no hatch are not reported; only the updated hatch count
                    ' is shown.
                    ed.WriteMessage(vbLf & "Naujomis vertėmis atnaujintų miško sklypų kiekis: " & sklypu_kiekis.ToString & " vnt.")
                Else
                    ' Shown when no record was parsed at all, for example when the files contain
                    ' no "Kvartalas=" line.
                    MsgBox("PDF rinkmenoje (-ose) nerastos miško sklypų vertės", MsgBoxStyle.Information, "Pranešimas")
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Collects plot polylines from two layers and hands them to Sklypai_Isvadai through its shared
    ''' Fsklypai and Psklypai collections, then shows the dialog.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_sklypai_isvadai", Nothing)>
    Public Sub SklypaiIsvadai()
        If zkada_galioja Then
            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim ed As Editor = doc.Editor
            Dim db As Database = doc.Database

            Dim formasklypai As New Sklypai_Isvadai
            ' Both collections are replaced on every run, so plots from an earlier run never
            ' remain in them.
            Sklypai_Isvadai.Fsklypai = New ObjectIdCollection
            Sklypai_Isvadai.Psklypai = New ObjectIdCollection

            ' Setting 1 gives the layer for Fsklypai and setting 24 the layer for Psklypai; the
            ' two filters below differ only in layer.
            Dim fsklypu_brezinio_sluoksnis As String = ZKadaDB.nustatymai.FindByID(1).Layer
            Dim psklypu_brezinio_sluoksnis As String = ZKadaDB.nustatymai.FindByID(24).Layer

            ' The filter is AND(layer, LWPOLYLINE, group 67 = 0, OR(group 70 = 1, group 70 =
            ' 129)). It keeps model-space lightweight polylines that are closed, with or without
            ' the linetype-generation flag 128. Group 70 is compared exactly, so any other flag
            ' value fails.
            Dim ActTypsValues1(8) As TypedValue
            ActTypsValues1.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
            ActTypsValues1.SetValue(New TypedValue(DxfCode.LayerName, fsklypu_brezinio_sluoksnis), 1)
            ActTypsValues1.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 2)
            ActTypsValues1.SetValue(New TypedValue(67, 0), 3)
            ActTypsValues1.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 4)
            ActTypsValues1.SetValue(New TypedValue(70, 1), 5)
            ActTypsValues1.SetValue(New TypedValue(70, 129), 6)
            ActTypsValues1.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 7)
            ActTypsValues1.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 8)

            Dim SelFilter1 As New SelectionFilter(ActTypsValues1)

            ' SelectAll scans the whole drawing; if nothing matches, Fsklypai stays empty and the
            ' dialog is still shown.
            Dim fsklypai_result As PromptSelectionResult = ed.SelectAll(SelFilter1)


            If fsklypai_result.Status = PromptStatus.OK Then

                Using myTransaction As Transaction = db.TransactionManager.StartTransaction
                    For Each selectedObject As Bricscad.EditorInput.SelectedObject In fsklypai_result.Value
                        ' Only ObjectIds are gathered here; no entity is opened.
                        Sklypai_Isvadai.Fsklypai.Add(selectedObject.ObjectId)
                    Next
                    myTransaction.Commit()
                End Using

            End If


            Dim ActTypsValues2(8) As TypedValue                     'psklypu brėžinio sluoksnio užklausa
            ActTypsValues2.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
            ActTypsValues2.SetValue(New TypedValue(DxfCode.LayerName, psklypu_brezinio_sluoksnis), 1)
            ActTypsValues2.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 2)
            ActTypsValues2.SetValue(New TypedValue(67, 0), 3)
            ActTypsValues2.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 4)
            ActTypsValues2.SetValue(New TypedValue(70, 1), 5)
            ActTypsValues2.SetValue(New TypedValue(70, 129), 6)
            ActTypsValues2.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 7)
            ActTypsValues2.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 8)


            Dim SelFilter2 As New SelectionFilter(ActTypsValues2)

            Dim psklypai_result As PromptSelectionResult = ed.SelectAll(SelFilter2)

            If psklypai_result.Status = PromptStatus.OK Then
                For Each selectedObject As Bricscad.EditorInput.SelectedObject In psklypai_result.Value
                    Sklypai_Isvadai.Psklypai.Add(selectedObject.ObjectId)
                Next

            End If

            ' The dialog is modal and appears whether or not either search found polylines.
            Application.ShowModalDialog(formasklypai)

        End If
    End Sub
    ''' <summary>
    ''' Įterpia į braižinį ortofoto vaizdą ZKadaDB.nustatymai.FindByID(22)
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_ort10lt", Nothing)>
    Public Sub Ort10lt()
        If zkada_galioja Then
            ' The Layer field of setting 22 holds a path template. Its folder is where sheets are
            ' looked up, and its file name supplies the extension and the separator used to build
            ' a sheet name.
            Dim ort10lt_adresas As String = ZKadaDB.nustatymai.FindByID(22).Layer
            ZKadaDB.nustatymai.FindByID(23)
            Dim ORTKatalogas As String = System.IO.Path.GetDirectoryName(ort10lt_adresas)
            Dim ORTRinkmena As String = System.IO.Path.GetFileName(ort10lt_adresas)
            ' If the folder is missing, the user is told to correct the setting and no point is
            ' requested.
            If My.Computer.FileSystem.DirectoryExists(ORTKatalogas) Then
                Dim kadDoc As Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
                Dim edKad As Bricscad.EditorInput.Editor = kadDoc.Editor
                Dim dbKad As Teigha.DatabaseServices.Database = kadDoc.Database
                Dim orpt As New Bricscad.EditorInput.PromptPointOptions(vbLf & "Rodyk tašką, kur įkelti ORT10LT:")
                Dim pKadRes As Bricscad.EditorInput.PromptPointResult

                ' AllowNone lets Enter end the prompt; any non-OK status leaves without a message.
                orpt.AllowNone = True
                pKadRes = edKad.GetPoint(orpt)

                If pKadRes.Status <> Bricscad.EditorInput.PromptStatus.OK Then
                    Exit Sub
                Else
                    Dim ptr As Point3d = pKadRes.Value
                    ' Planset receives the point with Y first, the same axis swap as in the
                    ' coordinate table. The first two and last two characters of its result serve
                    ' as sheet indices.
                    Dim shx As String = funkcijos.Planset(ptr.Y, ptr.X, "10000")
                    Dim ext As String = "sid"
                    Dim XO As String = "_"

                    ' A five-character base name such as "12-34" supplies its third character as
                    ' separator, and a four-character one means no separator; other lengths keep
                    ' "_". The text after the first dot replaces "sid".
                    Dim splitfilename As String() = ORTRinkmena.Split("."c)
                    If splitfilename.Length > 1 Then
                        ext = splitfilename(1)
                        If splitfilename(0).Length = 5 Then
                            XO = Mid(splitfilename(0), 3, 1)
                        ElseIf splitfilename(0).Length = 4 Then
                            XO = ""
                        End If
                    End If
                    Dim planesx As String = Left(shx, 2)
                    Dim planesy As String = Right(shx, 2)

                    ' With separator "-", extension "sid" and a Planset result starting "12" and
                    ' ending "34", the file sought is 12-34.sid in the template folder. The name
                    ' without extension becomes the image dictionary key.
                    Dim rasterImageFileName_shp As String = planesx & XO & planesy
                    Dim rasterImageFullFileName As String = ORTKatalogas & "\" & rasterImageFileName_shp & "." & ext
                    ' A missing sheet file stops the command and shows the full path that was
                    ' tried.
                    If My.Computer.FileSystem.FileExists(rasterImageFullFileName) Then
                        AcadObjektuValdymas.Braizymo_Nust_pagalDB(23)

                        Dim InsertRasterImage As Teigha.DatabaseServices.RasterImageDef

                        Dim InsertRasterImageObjectId As Teigha.DatabaseServices.ObjectId

                        Dim insertrasDefCreated As Boolean = False
                        Using myTransaction As Transaction = dbKad.TransactionManager.StartTransaction ' naudotis Teigha.DatabaseServices
                            Try

                                Dim imageDictId As Teigha.DatabaseServices.ObjectId =
Teigha.DatabaseServices.RasterImageDef.GetImageDictionary(dbKad)
                                ' The image dictionary is created the first time a drawing needs
                                ' it.
                                If (imageDictId.IsNull) Then
                                    imageDictId =
Teigha.DatabaseServices.RasterImageDef.CreateImageDictionary(dbKad)
                                End If

                                Dim imageDict As DBDictionary =
myTransaction.GetObject(imageDictId, OpenMode.ForRead)
                                ' A definition stored under the same key is reused and loaded if
                                ' needed, so inserting the same sheet again only adds another
                                ' image entity.
                                If (imageDict.Contains(rasterImageFileName_shp)) Then
                                    InsertRasterImageObjectId = imageDict.GetAt(rasterImageFileName_shp)
                                    InsertRasterImage = myTransaction.GetObject(InsertRasterImageObjectId, OpenMode.ForWrite)
                                    If (Not InsertRasterImage.IsLoaded) Then
                                        InsertRasterImage.Load()
                                    End If
                                Else
                                    ' A new definition is stored under the key and loaded;
                                    ' insertrasDefCreated records that it was made here.
                                    InsertRasterImage = New RasterImageDef()
                                    InsertRasterImage.SourceFileName = rasterImageFullFileName
                                    imageDict.UpgradeOpen()
                                    InsertRasterImageObjectId = imageDict.SetAt(rasterImageFileName_shp, InsertRasterImage)
                                    myTransaction.AddNewlyCreatedDBObject(InsertRasterImage, True)
                                    InsertRasterImage.Load()
                                    insertrasDefCreated = True

                                End If

                                Dim insertRasterImageSet As New RasterImage()
                                insertRasterImageSet.SetDatabaseDefaults()
                                insertRasterImageSet.ImageDefId = InsertRasterImageObjectId

                                ' The u and v vectors make the image an axis-aligned square of
                                ' 5000 by 5000 drawing units.
                                Dim uOrientation As New Vector3d(5000, 0, 0)
                                Dim vOrientation As New Vector3d(0, 5000, 0)

                                Dim planesx_D As Integer = CInt(planesx)
                                Dim planesy_D As Integer = CInt(planesy)
                                ' The origin is the image's lower-left corner. For indices 12 and
                                ' 34, X = 12*5000+200000 = 260000 and Y = 34*5000+5900000 =
                                ' 6070000, so each index step moves one 5000-unit sheet. CInt
                                ' throws on non-digit indices, which the Catch reports.
                                Dim originX As Double = Fix(planesx_D * 5000 + 200000)
                                Dim originY As Double = Fix(planesy_D * 5000 + 5900000)
                                Dim orientation As New CoordinateSystem3d(New Point3d(originX, originY, 0), uOrientation, vOrientation)

                                insertRasterImageSet.Orientation = orientation
                                insertRasterImageSet.ImageTransparency = False
                                insertRasterImageSet.ShowImage = True

                                Dim acBlkTbl As BlockTable
                                acBlkTbl = myTransaction.GetObject(dbKad.BlockTableId, OpenMode.ForRead)

                                Dim acBlkTblRec As BlockTableRecord
                                ' The image always goes into model space, regardless of the
                                ' current space.
                                acBlkTblRec = myTransaction.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                                acBlkTblRec.AppendEntity(insertRasterImageSet)

                                myTransaction.AddNewlyCreatedDBObject(insertRasterImageSet, True)
                                ' The entity is linked to its definition only after both are in
                                ' the database.
                                insertRasterImageSet.AssociateRasterDef(InsertRasterImage)
                                If (insertrasDefCreated) Then
                                    InsertRasterImage.Dispose()
                                End If

                                Dim dot As Teigha.DatabaseServices.DrawOrderTable

                                dot = myTransaction.GetObject(acBlkTblRec.DrawOrderTableId, OpenMode.ForWrite)
                                Dim acObjIdColl As New Teigha.DatabaseServices.ObjectIdCollection
                                acObjIdColl.Add(insertRasterImageSet.ObjectId)
                                ' Moving the image to the bottom of the model-space draw order
                                ' keeps existing linework drawn on top of it.
                                dot.MoveToBottom(acObjIdColl)

                            Catch ex As System.Exception
                                ' Only the message is shown. The transaction is still committed
                                ' below, so whatever was added before the failure is kept.
                                MsgBox("Įvyko ORT10LT įkėlimo klaida" & vbLf & ex.Message, MsgBoxStyle.Critical, "Klaida!")
                            End Try
                            myTransaction.Commit()
                        End Using
                    Else
                        MsgBox("Nerasta ORT10LT rinkmena - " & rasterImageFullFileName, MsgBoxStyle.Critical, "Klaida!")
                        Exit Sub
                    End If
                End If
            Else
                MsgBox("Neteisingas ORT10LT adresas" & " - " & ORTKatalogas & vbLf & "Braižymo nustatymų eilutėje 'ORT10LT adresas' stulpelyje 'Sluoksnio vardas' įrašykite teisingą adresą.", MsgBoxStyle.Critical, "Klaida!")
                Exit Sub
            End If
        End If
    End Sub   'Ort10Lt

End Class

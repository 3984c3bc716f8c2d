' Registers AutoCAD commands of the ZKADA group that work on the active drawing: a coordinate
' table built from two kinds of blocks, editing and PDF import of values stored as Xdata on
' hatches, collecting parcel polylines for the Sklypai_Isvadai form, preselecting entities on
' auxiliary layers, a tolerance dialog and opening a web map at the screen centre. Every command
' first returns when zkada_galioja is False. The layer and block names each command filters on
' come from ZKadaDB.nustatymai rows looked up by fixed IDs, so changing those rows retargets the
' commands. Both hatch commands share one convention: a hatch on the layer of setting 20 carries
' the Xdata keys KV_NR, SKL_NR, MZ_VERT and TUR_VERT, and after either command writes them it gets
' color index 70. The commands that change the drawing do so inside one transaction that is
' committed at the end.
Imports System.IO
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Internal
Imports Application = Autodesk.AutoCAD.ApplicationServices.Application

Imports ZKADA.AcadAux
Imports ZKADA.ZKada_klases

Imports PdfSharp.Pdf.IO
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices

Imports System.Security.Permissions
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient



Partial Public Class MyCommands
    Implements IExtensionApplication
#Region "'MyCommands' class constructor, public functions, methods and properties"

    'Viešas loginis kintamasis - bet kurioje klasėje galima tikrinti pavyko ar neprisijungti prie kontrolinio failo

    <CommandMethod("ZKADA", "zkada_ribozenkliu_posukiu_koord_zin", CommandFlags.Modal)>
    Public Sub Ribozenkliu_posukiu_koord_zin()
        If Not zkada_galioja Then Exit Sub

        'Nustatoma kad laužas būtų išmestas simbolių
        AcadObjektuValdymas.Braizymo_Nust_pagalDB(15)
        AcadObjektuValdymas.KTTableStyle()
        'Imamas dokumentas į kurį bus klijuojama
        Dim doc = Application.DocumentManager.MdiActiveDocument


        Dim db As Database = doc.Database
        Dim ed As Editor = doc.Editor
        ' Settings rows 8 and 9 supply the two block names the selection accepts.
        Dim ktr As String = ZKadaDB.nustatymai.FindByID(8).Block_name
        Dim pzen As String = ZKadaDB.nustatymai.FindByID(9).Block_name

        ' The two names are wrapped in <OR ... OR>, so a reference of either name passes; the
        ' array has exactly four slots for the two operators and two names.
        Dim values() As TypedValue = New TypedValue(3) {}
        values.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
        values.SetValue(New TypedValue(DxfCode.BlockName, ktr), 1)
        values.SetValue(New TypedValue(DxfCode.BlockName, pzen), 2)
        values.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 3)
        Dim sf As SelectionFilter = New SelectionFilter(values)
        Dim pr As PromptSelectionResult

        Dim pOpts As PromptEntityOptions = New PromptEntityOptions(vbLf & "Pasirink riboženklius ir posūkius:")

        ' Only the filter is passed, so objects that do not match are dropped from the pick; a
        ' cancel or an empty result leaves the command before any transaction starts.
        pr = ed.GetSelection(sf)

        If pr.Status <> PromptStatus.OK Then
            Exit Sub
        End If

        Try
            Using tr As Transaction = db.TransactionManager.StartTransaction()
                Dim ss As SelectionSet = pr.Value
                Dim rb_XYZ As ZKada_DbDataSet.XYZ_KTDataTable = New ZKada_DbDataSet.XYZ_KTDataTable
                For Each sobj As SelectedObject In ss
                    Dim row_XYZ As ZKada_DbDataSet.XYZ_KTRow = rb_XYZ.NewXYZ_KTRow
                    Dim quadref As BlockReference = CType(tr.GetObject(sobj.ObjectId, OpenMode.ForRead), BlockReference)

                    'meta klaida-pervardinau 
                    row_XYZ.X = quadref.Position.Y
                    row_XYZ.Y = quadref.Position.X
                    ' NR is filled only when the attribute text passes IsNumeric, e.g. "12" is
                    ' stored while "12a" leaves NR unset for that row.
                    Dim atr1 As AttributeReference = CType(tr.GetObject(AcadObjektuValdymas.blkrefattr(quadref.ObjectId(), "NR"), OpenMode.ForRead), AttributeReference)
                    If Not IsNothing(atr1) Then
                        Dim tx As String = atr1.TextString
                        If IsNumeric(tx) Then
                            row_XYZ.NR = tx
                        End If
                    End If
                    rb_XYZ.AddXYZ_KTRow(row_XYZ)

                Next
                ' Only rows with NR below 10000 go into the table, sorted ascending by NR; for
                ' example labels 3, 1 and 12000 yield two table rows in the order 1, 3.
                Dim Selects As String = "NR < 10000"
                Dim sorts As String = "NR"
                Dim foundRows() As DataRow

                foundRows = rb_XYZ.Select(Selects, sorts, DataViewRowState.CurrentRows)
                If foundRows.Length > 0 Then

                    ' The count reported is of rows that passed the filter, which can be fewer
                    ' than the blocks picked.
                    ed.WriteMessage(vbLf & "Pažymėta " & foundRows.Length.ToString & " taškų.")
                    Dim pPtOp3 As PromptPointOptions = New PromptPointOptions(vbLf & "Rodyk koordinačių žiniaraščio vietą:")
                    ' With AllowNone, pressing Enter gives a status other than OK, so no table is
                    ' drawn, and the transaction is still committed with no changes.
                    pPtOp3.AllowNone = True
                    Dim pPtRes2 As PromptPointResult = ed.GetPoint(pPtOp3)
                    Dim table As Table
                    If pPtRes2.Status = PromptStatus.OK Then
                        Dim btr As BlockTableRecord = tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite)
                        table = New Table
                        table.SetDatabaseDefaults()
                        table.Position = pPtRes2.Value
                        ' The code then addresses columns 0 to 2 for Nr., X and Y; column 1 keeps
                        ' the width 24 given at insertion, while columns 0 and 2 are set to 7 and
                        ' 24.
                        table.InsertColumns(0, 24, 2)
                        'stulpeliai 
                        table.Columns(0).Width = 7
                        table.Columns(2).Width = 24
                        ' Row 0 is merged across the three columns as the title and row 1 holds
                        ' the headers, so data rows are inserted from index 2 onward and follow
                        ' the header in NR order.
                        table.InsertRows(0, 3.6, 1)
                        Dim b_range As CellRange = CellRange.Create(table, 0, 0, 0, 2)
                        table.MergeCells(b_range)
                        table.Cells(0, 0).TextString = "Koordinačių žiniaraštis (LKS 94)"
                        table.Cells(1, 0).TextString = "Nr."
                        table.Cells(1, 1).TextString = "X"
                        table.Cells(1, 2).TextString = "Y"
                        For i As Integer = 0 To foundRows.Length - 1
                            ' Data row heights are 3.6 scaled by mast, while the title row
                            ' inserted above keeps the plain 3.6.
                            table.InsertRows(i + 2, 3.6 * mast, 1)
                            ' Columns are read by index, 1 under Nr., 2 under X and 3 under Y, so
                            ' these indexes must follow the column order of XYZ_KTDataTable.
                            table.Cells(i + 2, 0).TextString = foundRows(i)(1)
                            ' FormatNumber gives two decimals, a leading zero and no digit
                            ' grouping, e.g. 6061234.567 becomes 6061234.57, with the decimal
                            ' separator taken from the current culture.
                            table.Cells(i + 2, 1).TextString = FormatNumber(foundRows(i)(2), 2, TriState.True, TriState.UseDefault, TriState.False)
                            table.Cells(i + 2, 2).TextString = FormatNumber(foundRows(i)(3), 2, TriState.True, TriState.UseDefault, TriState.False)

                        Next
                        'prisegam prie lentelių objekto brėžinio bloko lentelės įrašo
                        btr.AppendEntity(table)
                        ' The table has to be appended to the current space and registered with
                        ' the transaction before the commit, or it would not end up in the
                        ' drawing.
                        tr.AddNewlyCreatedDBObject(table, True)
                    End If
                End If
                tr.Commit()
            End Using

        Catch ex As System.Exception
            ' Any exception is shown with its full text, and the Using block disposes the
            ' transaction without commit, so no partial table remains.
            MsgBox("Įvyko klaida generuojant koordinačių žiniaraštį:" & vbLf & ex.ToString, MsgBoxStyle.Critical + vbOKOnly, "Klaida!")
        End Try
    End Sub


    ''' <summary>
    ''' UsePickSet lets a hatch selected before the command start be taken as the pick.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_misko_sklypo_duomenys", CommandFlags.UsePickSet)>
    Public Sub Misko_sklypo_duomenys()

        If Not zkada_galioja Then Exit Sub
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim Database As Database = doc.Database

        ' Setting 20 names the hatch layer, and the filter admits only Hatch entities on it.
        Dim layer As String = ZKadaDB.nustatymai.FindByID(20).Layer

        Dim values() As TypedValue = New TypedValue(3) {}
        values.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
        values.SetValue(New TypedValue(DxfCode.LayerName, layer), 1)
        values.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 2)
        values.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 3)

        Dim selFilter As SelectionFilter = New SelectionFilter(values)
        Dim promptOptions As PromptSelectionOptions = New PromptSelectionOptions
        promptOptions.MessageForAdding = vbLf & "Pasirink miško sklypą (brūkšniuotę):"
        ' SingleOnly ends selection after one pick, though the loop below handles every object
        ' returned.
        promptOptions.SingleOnly = True
        Dim promptResult As PromptSelectionResult = ed.GetSelection(promptOptions, selFilter)

        If promptResult.Status <> PromptStatus.OK Then Exit Sub


        Using tr As Transaction = Database.TransactionManager.StartTransaction

            For Each objbr As SelectedObject In promptResult.Value
                If Not IsDBNull(objbr) Then
                    Dim hatch As Hatch = tr.GetObject(objbr.ObjectId, OpenMode.ForRead)
                    ' The four Xdata keys read here are the same ones written back below and by
                    ' the PDF import command, so the dialog opens with the values currently stored
                    ' on the hatch.
                    Dim kvartN As String = AcadObjektuValdymas.NuskaitykXdata(hatch, "KV_NR")
                    Dim sklypoN As String = AcadObjektuValdymas.NuskaitykXdata(hatch, "SKL_NR")
                    Dim mzvert As String = AcadObjektuValdymas.NuskaitykXdata(hatch, "MZ_VERT")
                    Dim tvert As String = AcadObjektuValdymas.NuskaitykXdata(hatch, "TUR_VERT")

                    Dim miskosklverte As New MiskoVerte

                    miskosklverte.mv1.Text = kvartN
                    miskosklverte.mv2.Text = sklypoN
                    miskosklverte.mv3.Text = mzvert
                    miskosklverte.mv4.Text = tvert


                    ' The dialog text boxes mv1 to mv4 map to KV_NR, SKL_NR, MZ_VERT and TUR_VERT
                    ' in that order, both when filling and when writing back.
                    Dim result As DialogResult = Application.ShowModalDialog(miskosklverte)

                    If result = DialogResult.OK Then

                        ' The hatch was opened for read, so it is upgraded before any Xdata write;
                        ' on any result other than OK nothing is written.
                        hatch.UpgradeOpen()
                        Dim obj As Entity = hatch
                        AcadObjektuValdymas.IrasykXData(obj, "KV_NR", miskosklverte.mv1.Text)
                        hatch = obj
                        obj = hatch
                        AcadObjektuValdymas.IrasykXData(obj, "SKL_NR", miskosklverte.mv2.Text)
                        hatch = obj
                        obj = hatch
                        AcadObjektuValdymas.IrasykXData(obj, "MZ_VERT", miskosklverte.mv3.Text)
                        hatch = obj
                        obj = hatch
                        AcadObjektuValdymas.IrasykXData(obj, "TUR_VERT", miskosklverte.mv4.Text)
                        hatch = obj
                        ' Color index 70 marks a hatch whose values have been set, the same marker
                        ' the PDF import applies.
                        hatch.ColorIndex = 70

                    End If
                End If
            Next
            ' All edits become permanent only at this commit.
            tr.Commit()
        End Using

    End Sub

    <CommandMethod("ZKADA", "zkada_misko_sklypu_vertes_pdf", CommandFlags.Modal)>
    Public Sub Misko_sklypu_vertes_pdf()
        If Not zkada_galioja Then Exit Sub

        Dim rastas As Boolean = False
        ' Several PDFs can be chosen; records from all of them go into one list before any hatch
        ' is touched.
        Dim fke As OpenFileDialog = New OpenFileDialog()
        fke.CheckFileExists = True
        fke.Filter = "PDF file (*.pdf)|*.pdf"
        fke.Title = "Pasirink PDF rinkmeną (-as) su miško žemės ir medynų tūrio kainomis"
        fke.Multiselect = True

        If fke.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim FailoVardas As String() = fke.FileNames

        Dim MiskoSklypaiVerte As List(Of MiskoSklypoVerte)
        MiskoSklypaiVerte = New List(Of MiskoSklypoVerte)

        For Each f As String In FailoVardas

            Dim reader As PdfSharp.Pdf.PdfDocument = PdfReader.Open(f, PdfDocumentOpenMode.ReadOnly)
            ' ExtractPDFTexts returns the text as an array of lines, which the loop below walks as
            ' a series of blocks, each opened by a Kvartalas= line.
            Dim pdfzin() As String = PDF_valdymas.ExtractPDFTexts(reader)

            Dim i As Integer = 0
            ' r_is_do is True while inside a block, and tik_kvartalas is True only on the line
            ' that opens it.
            Dim r_is_do As Boolean = False
            Dim tik_kvartalas As Boolean = False
            Dim mskverte As MiskoSklypoVerte

            ' kvartalonr starts empty for each file and then carries the current block number to
            ' every record found until the next Kvartalas= line.
            Dim kvartalonr As String = ""

            While i <= pdfzin.Length - 1
                'Surandama eilutė kurioje nurodomas kvartalas
                If pdfzin(i).StartsWith("Kvartalas=") Then
                    r_is_do = True
                    tik_kvartalas = True
                Else
                    tik_kvartalas = False
                End If
                'For begaliakilpa baigiasi kai surandama eilutė Iš viso kvartale
                If r_is_do And pdfzin.Length > i + 1 Then
                    If pdfzin(i + 1).StartsWith("Iš viso kvartale") Then
                        r_is_do = False
                    End If
                End If
                'Pasiimamos reikšmės tarp kvartalo ir iš viso kvartale eilučių
                If r_is_do Then
                    ' Fields are split on |, and each field's index decides its meaning;
                    ' skliaustN, miszev and turverte start empty on every line.
                    Dim eileD() As String = pdfzin(i).Split("|")
                    Dim skliaustN As String = ""
                    Dim miszev As String = ""
                    Dim turverte As String = ""

                    If tik_kvartalas Then
                        If eileD.Length > 1 Then
                            ' On the opening line with more than one field, the number is the text
                            ' after the last = in field 0, e.g. "Kvartalas=45" gives "45"; that
                            ' line then goes on to field parsing like any other.
                            Dim kvartalN() As String = eileD(0).Split("=")
                            kvartalonr = kvartalN(UBound(kvartalN))
                        End If
                    End If

                    ' A line can hold two records side by side: fields 1, 4 and 5 feed SKL_NR,
                    ' MZ_VERT and TUR_VERT of the first, and fields 9, 12 and 13 the second; other
                    ' indexes are skipped. A record is added when its last field is reached, with
                    ' commas changed to dots, e.g. 12, 1500,50 and 3200,00 give 12, 1500.50 and
                    ' 3200.00. A line with fewer than six fields adds nothing.
                    For contx As Integer = 1 To eileD.Length - 1
                        Select Case contx
                            Case 1
                                skliaustN = eileD(contx)
                            Case 2
                                Continue For
                            Case 3
                                Continue For
                            Case 9
                                skliaustN = eileD(contx)
                            Case 10
                                Continue For
                            Case 11
                                Continue For
                            Case 4
                                miszev = eileD(contx).Replace(",", ".")
                            Case 5
                                turverte = eileD(contx).Replace(",", ".")
                                mskverte = New MiskoSklypoVerte
                                mskverte.KV_NR = kvartalonr
                                mskverte.MZ_VERT = miszev
                                mskverte.SKL_NR = skliaustN
                                mskverte.TUR_VERT = turverte
                                MiskoSklypaiVerte.Add(mskverte)
                                ' rastas becomes True once any record is found in any file, and it
                                ' decides between updating hatches and the not-found message.
                                rastas = True
                            Case 12
                                miszev = eileD(contx).Replace(",", ".")
                            Case 13
                                turverte = eileD(contx).Replace(",", ".")
                                mskverte = New MiskoSklypoVerte
                                mskverte.KV_NR = kvartalonr
                                mskverte.MZ_VERT = miszev
                                mskverte.SKL_NR = skliaustN
                                mskverte.TUR_VERT = turverte
                                MiskoSklypaiVerte.Add(mskverte)
                                rastas = True
                            Case Else
                                Continue For
                        End Select
                    Next
                End If
                i = i + 1
            End While
        Next

        Dim update_counter As Integer = 0
        If rastas Then

            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim editor As Editor = doc.Editor
            Dim Database As Database = doc.Database

            Dim miskosklypomsk As String = ZKadaDB.nustatymai.FindByID(20).Layer

            Dim values() As TypedValue = New TypedValue(3) {}
            values.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
            values.SetValue(New TypedValue(DxfCode.LayerName, miskosklypomsk), 1)
            values.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 2)
            values.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 3)
            Dim sklfilter As SelectionFilter = New SelectionFilter(values)
            'Filtruojame brūkšniuotės objektus nurodytame sluoksnyje
            Dim slSelRez As PromptSelectionResult = editor.SelectAll(sklfilter)

            If slSelRez.Status = PromptStatus.OK Then
                Using tr As Transaction = Database.TransactionManager.StartTransaction
                    Dim hatch As Hatch
                    For Each objbr As SelectedObject In slSelRez.Value
                        If Not IsDBNull(objbr) Then
                            hatch = tr.GetObject(objbr.ObjectId, OpenMode.ForRead)
                            Dim kvartalonr As String = AcadObjektuValdymas.NuskaitykXdata(hatch, "KV_NR")
                            Dim sklypo_nr As String = AcadObjektuValdymas.NuskaitykXdata(hatch, "SKL_NR")
                            ' The hatch is upgraded to write before the key check, so this happens
                            ' even when no values are written to it.
                            hatch.UpgradeOpen()
                            If kvartalonr.Length > 0 And sklypo_nr.Length > 0 Then
                                ' Find returns the first record whose KV_NR and SKL_NR both equal
                                ' the hatch's, so when the same pair appears more than once, the
                                ' record from the earlier file or line wins.
                                Dim skl_rado As MiskoSklypoVerte = MiskoSklypaiVerte.Find(Function(sv As MiskoSklypoVerte) sv.KV_NR = kvartalonr And sv.SKL_NR = sklypo_nr)

                                ' Values are written only when the matched record has both value
                                ' fields set; KV_NR and SKL_NR are written back as they appear in
                                ' the match.
                                If Not IsNothing(skl_rado.MZ_VERT) And Not IsNothing(skl_rado.TUR_VERT) Then
                                    Dim obj As Entity = hatch
                                    AcadObjektuValdymas.IrasykXData(obj, "KV_NR", skl_rado.KV_NR)
                                    hatch = obj
                                    obj = hatch
                                    AcadObjektuValdymas.IrasykXData(obj, "SKL_NR", skl_rado.SKL_NR)
                                    hatch = obj
                                    obj = hatch
                                    AcadObjektuValdymas.IrasykXData(obj, "MZ_VERT", skl_rado.MZ_VERT)
                                    hatch = obj
                                    obj = hatch
                                    AcadObjektuValdymas.IrasykXData(obj, "TUR_VERT", skl_rado.TUR_VERT)
                                    hatch = obj
                                    hatch.ColorIndex = 70
                                    ' update_counter counts hatches written, and is reported after
                                    ' the commit.
                                    update_counter = update_counter + 1
                                End If

                            End If
                        End If
                    Next
                    tr.Commit()
                End Using
                editor.WriteMessage(vbLf & "Naujomis vertėmis atnaujintų miško sklypų kiekis: " & update_counter.ToString & " vnt.")
            End If
        Else
            ' This appears only when no record was parsed from any chosen file; when records exist
            ' but SelectAll finds no hatch, no message is shown.
            MsgBox("PDF rinkmenoje (-ose) nerastos miško sklypų vertės", MsgBoxStyle.Information, "Pranešimas")
        End If

    End Sub

    <CommandMethod("ZKADA", "zkada_sklypai_isvadai", CommandFlags.Modal)>
    Public Sub SklypaiIsvadai()
        If Not zkada_galioja Then Exit Sub
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim Editor As Editor = doc.Editor
        Dim Database As Database = doc.Database
        ' Fsklypai and Psklypai are shared members of Sklypai_Isvadai; they are replaced with new
        ' collections on each run, so every run starts empty, and both are filled before the
        ' dialog opens.
        Dim sklform As New Sklypai_Isvadai
        Sklypai_Isvadai.Fsklypai = New ObjectIdCollection
        Sklypai_Isvadai.Psklypai = New ObjectIdCollection
        ' Settings rows 1 and 24 give the layers whose polylines go into Fsklypai and Psklypai
        ' respectively.
        Dim skMas As String = ZKadaDB.nustatymai.FindByID(1).Layer
        Dim pskMas As String = ZKadaDB.nustatymai.FindByID(24).Layer


        ' The nine slots AND together the layer, the LWPOLYLINE type, group 67 equal to 0 (model
        ' space), and group 70 equal to 1 or 129, that is, a closed polyline with or without
        ' linetype generation (bit 128).
        Dim values() As TypedValue = New TypedValue(8) {}
        values.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
        values.SetValue(New TypedValue(DxfCode.LayerName, skMas), 1)
        values.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 2)
        values.SetValue(New TypedValue(DxfCode.ViewportVisibility, 0), 3)
        values.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 4)
        values.SetValue(New TypedValue(DxfCode.Int16, 1), 5)
        values.SetValue(New TypedValue(DxfCode.Int16, 129), 6)
        values.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 7)
        values.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 8)

        Dim selFilter As SelectionFilter = New SelectionFilter(values)
        Dim promptSelectionResultsk As PromptSelectionResult
        promptSelectionResultsk = Editor.SelectAll(selFilter)

        If promptSelectionResultsk.Status = PromptStatus.OK Then
            Using tr As Transaction = Database.TransactionManager.StartTransaction
                For Each via As SelectedObject In promptSelectionResultsk.Value
                    Sklypai_Isvadai.Fsklypai.Add(via.ObjectId)
                Next
                tr.Commit()
            End Using
        End If

        ' Same filter as above, applied to the layer of setting 24.
        Dim valuesP() As TypedValue = New TypedValue(8) {}
        valuesP.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
        valuesP.SetValue(New TypedValue(DxfCode.LayerName, pskMas), 1)
        valuesP.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 2)
        valuesP.SetValue(New TypedValue(DxfCode.ViewportVisibility, 0), 3)
        valuesP.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 4)
        valuesP.SetValue(New TypedValue(DxfCode.Int16, 1), 5)
        valuesP.SetValue(New TypedValue(DxfCode.Int16, 129), 6)
        valuesP.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 7)
        valuesP.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 8)

        Dim selFilterP As SelectionFilter = New SelectionFilter(valuesP)
        Dim promptSelectionResultpsk As PromptSelectionResult
        promptSelectionResultpsk = Editor.SelectAll(selFilterP)

        If promptSelectionResultpsk.Status = PromptStatus.OK Then
            For Each psa As SelectedObject In promptSelectionResultpsk.Value
                Sklypai_Isvadai.Psklypai.Add(psa.ObjectId)
            Next
        End If
        Application.ShowModalDialog(sklform)
    End Sub

    <CommandMethod("ZKADA", "zkada_pazymet_pagalbinius_objektus", CommandFlags.Modal)>
    Public Sub Pazymet_pagalbinius_objektus()

        If Not zkada_galioja Then Exit Sub
        ' Get the current document and database
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim editor As Editor = doc.Editor
        Dim Database As Database = doc.Database
        ' Settings rows 18 to 21 name four layers, and entities on any of them are selected.
        Dim paz_task As String = ZKadaDB.nustatymai.FindByID(18).Layer
        Dim paz_liniju As String = ZKadaDB.nustatymai.FindByID(19).Layer
        Dim paz_brukn As String = ZKadaDB.nustatymai.FindByID(20).Layer
        Dim paz_pavad_tex As String = ZKadaDB.nustatymai.FindByID(21).Layer


        ' The OR spans all four layer names with no entity-type restriction.
        Dim values() As TypedValue = New TypedValue(5) {}
        values.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
        values.SetValue(New TypedValue(DxfCode.LayerName, paz_task), 1)
        values.SetValue(New TypedValue(DxfCode.LayerName, paz_liniju), 2)
        values.SetValue(New TypedValue(DxfCode.LayerName, paz_brukn), 3)
        values.SetValue(New TypedValue(DxfCode.LayerName, paz_pavad_tex), 4)
        values.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 5)

        Dim selFilter As SelectionFilter = New SelectionFilter(values)
        Dim promptSelectionResult As PromptSelectionResult
        promptSelectionResult = editor.SelectAll(selFilter)

        If promptSelectionResult.Status = PromptStatus.OK Then

            Dim selectionSet As SelectionSet = promptSelectionResult.Value
            Dim objects() As ObjectId
            ' The array starts empty with UBound -1, so each ReDim Preserve grows it by one; after
            ' three objects it holds indexes 0 to 2.
            objects = New ObjectId() {}

            For Each selectedObj As SelectedObject In selectionSet
                ReDim Preserve objects(UBound(objects) + 1)
                objects(UBound(objects)) = selectedObj.ObjectId
            Next

            ' The ids become the pickfirst selection, so a following command or grip edit acts on
            ' them; the drawing itself is not changed.
            editor.SetImpliedSelection(objects)
        End If

    End Sub

    <CommandMethod("ZKADA", "zkada_ploto_paklaida", CommandFlags.Modal)>
    Public Sub Ploto_paklaida()
        If Not zkada_galioja Then Exit Sub
        ' Only opens the modal PaklaidosSkaiciuokle dialog; all further work happens in that form.
        Dim analizeform As New PaklaidosSkaiciuokle
        Application.ShowModalDialog(analizeform)
    End Sub

    <CommandMethod("ZKADA", "zkada_www_geoportal", CommandFlags.Modal)>
    Public Sub Www_geoportal()
        If Not zkada_galioja Then Exit Sub
        ' The screen centre in WCS is converted to Integer, which rounds, e.g. 6061234.6 becomes
        ' 6061235.
        Dim ulkairys As Point3d = AcadObjektuValdymas.ScreenCenterPointWCS()
        Dim link As String

        Dim ULy As Integer = ulkairys.Y
        Dim ULx As Integer = ulkairys.X

        ' The check needs Y strictly between 5,900,000 and 6,260,000 and X strictly between
        ' 200,000 and 685,000; outside this rectangle no browser is opened.
        If ULy > 5900000 And ULy < 6260000 And ULx > 200000 And ULx < 685000 Then
            ' The link carries ULx and ULy in drawing order, and Process.Start hands it to the
            ' shell, which opens it in the default browser.
            link = ("https://www.geoportal.lt/map/#b=default_Lietuva-3346&s=3346&x=" & ULx.ToString & "&y=" & ULy.ToString & "&l=10")
            Process.Start(link)
        Else
            ' The message labels the drawing Y as X and the drawing X as Y, the same swap the
            ' coordinate table uses.
            MsgBox("Brėžinys nepatenka į Lietuvos teritoriją" + vbLf + "X = " + ULy.ToString + vbLf + "Y = " + ULx.ToString +
             "", MsgBoxStyle.Critical + vbOKOnly, "Klaida!")
        End If
    End Sub

#End Region

End Class

' Fills the tables on named drawing layouts from the values typed into this form, and keeps a
' land-area difference field up to date as area boxes change. SZNSP and ribu_aktas each open a
' transaction, look up a layout by the name held in L_SZNS, L_RA1 or L_RA2, and walk every entity
' of that layout's block table record. They pick tables by table style name and upgrade each one
' to write before setting cell text. ribu_aktas first builds its location and activity strings
' from form fields, fills two layouts, then in a second transaction moves one table next to
' another. The TextChanged handlers turn m² into hectares and call ekspl_ploto_skirt, which
' subtracts their sum from R0.
Imports System.Data.OleDb
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Teigha.Colors
Imports Teigha.Runtime
Imports Bricscad.ApplicationServices
Imports Bricscad.EditorInput


Imports System.Runtime.InteropServices

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Užpildo specialiųjų žemės naudojimo sąlygų planą
    ''' </summary>
    Sub SZNSP()
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        ' If any step throws, Commit is never reached, so disposing the transaction drops every
        ' change made so far, and the error text is shown in a message box.
        Try
            Using AcTrans As Transaction = db.TransactionManager.StartTransaction
                Dim lm As LayoutManager = LayoutManager.Current
                Dim table_id As ObjectId
                ' If no layout has this name, the id is not valid, nothing is filled, and the
                ' empty transaction still commits.
                Dim layoutId As ObjectId = lm.GetLayoutId(L_SZNS)
                If layoutId.IsValid Then
                    Dim SZNSPLayout As Layout = AcTrans.GetObject(layoutId, OpenMode.ForRead)
                    Dim SZNSPbtr As BlockTableRecord = AcTrans.GetObject(SZNSPLayout.BlockTableRecordId, OpenMode.ForRead)
                    For Each Entity_id As ObjectId In SZNSPbtr
                        ' Tests the runtime class name first, so only tables are opened and every
                        ' other entity on the layout is skipped.
                        If Entity_id.ObjectClass.Name = "AcDbTable" Then
                            Dim AcTable As Table = AcTrans.GetObject(Entity_id, OpenMode.ForRead)
                            ' The table style name decides which block below fills this table, so
                            ' each style name works as a key to a fixed cell layout.
                            Dim ts As TableStyle = AcTrans.GetObject(AcTable.TableStyle, OpenMode.ForRead)
                            'pagrindinis gidas
                            If ts.Name = "Lplotas" Then
                                ' The table was opened ForRead, so it must be upgraded before any
                                ' cell can be written.
                                AcTable.UpgradeOpen()
                                AcTable.Cells(0, 0).TextString = "M 1:" & R1.Text
                            End If
                            'pirmoji lentelė
                            If ts.Name = "Lkadastro" Then
                                AcTable.UpgradeOpen()
                                AcTable.Cells(0, 2).TextString = R7.Text 'Žemės sklypo plotas
                                ' Writes the cadastral number one character per cell, from column
                                ' 3 onward. By default 12 characters fill columns 3 to 14; when
                                ' NumUpDown_SklypaSkiria is above zero only the first 8 go to
                                ' columns 3 to 10. Mid returns an empty string past the end of R8,
                                ' so a shorter number blanks the remaining cells.
                                Dim ciklu_sk As Integer = 12
                                If Not NumUpDown_SklypaSkiria.Value <= 0 Then ciklu_sk = 8
                                For i As Integer = 1 To ciklu_sk
                                    AcTable.Cells(1, 2 + i).TextString = Mid(R8.Text, i, 1)
                                Next
                            End If
                            'Lentelė Ladresas
                            If ts.Name = "Ladresas" Then
                                AcTable.UpgradeOpen()
                                AcTable.Cells(0, 1).TextString = R10.Text
                                ' Chooses the second address line. If R11 and R12 are both empty,
                                ' the cell is blank. If only R11 is empty, R12 is used. If
                                ' ChkBox_YraViensedis is ticked, R11 gets " vs." appended;
                                ' otherwise R11 is used as is.
                                If R11.Text.Length = 0 And R12.Text.Length = 0 Then
                                    AcTable.Cells(1, 1).TextString = ""
                                ElseIf R11.Text.Length = 0 Then
                                    AcTable.Cells(1, 1).TextString = R12.Text
                                ElseIf ChkBox_YraViensedis.Checked = True Then
                                    AcTable.Cells(1, 1).TextString = R11.Text & " vs."
                                Else
                                    AcTable.Cells(1, 1).TextString = R11.Text
                                End If
                                AcTable.Cells(2, 1).TextString = R14.Text
                                ' A non-empty R13 takes precedence; otherwise the cell gets the
                                ' text that savivtext derives from R15.
                                If R13.Text.Length > 0 Then
                                    AcTable.Cells(3, 1).TextString = R13.Text
                                Else
                                    AcTable.Cells(3, 1).TextString = savivtext(R15.Text)
                                End If
                                AcTable.Cells(4, 1).TextString = R16.Text
                            End If
                            'lentelė KD1
                            If ts.Name = "KD1" Then
                                AcTable.UpgradeOpen()
                                AcTable.Cells(1, 0).TextString = VeiklosRekvizitai(True, True, False)
                                AcTable.Cells(4, 1).TextString = R70.Text
                                AcTable.Cells(4, 2).TextString = " Nr. " & R4.Text
                            End If
                            'Lentelė KD10. Atėmimai.
                            If ts.Name = "KD10" Then
                                AcTable.UpgradeOpen()
                                AcTable.Cells(0, 0).TextString = "Matininkas"
                                AcTable.Cells(0, 3).TextString = I10.Text
                                AcTable.Cells(0, 1).TextString = I12.Text
                            End If
                            'Lentelės KD2 atnaujinimas
                            Dim savininkai As Integer = 0
                            ' Counts the ADATA rows whose fifth subitem is exactly "Taip". Only
                            ' those rows are copied into the KD2 and Lsznszym tables below, so
                            ' this count sets how many data rows those tables end up with. The
                            ' count is redone for each table found.
                            For Each item As ListViewItem In ADATA.Items
                                If item.SubItems.Item(4).Text = "Taip" Then
                                    savininkai += 1
                                End If
                            Next
                            If ts.Name = "KD2" Then
                                AcTable.UpgradeOpen()
                                ' KD2 has two header rows, so a table with 5 rows has 3 data rows.
                                Dim kiekKD2 As Integer = AcTable.Rows.Count - 2 'turimų eilučių skaičius minus antraštės
                                If savininkai > kiekKD2 Then
                                    Dim nuojinteses_eilute As Integer = AcTable.Rows.Count
                                    ' Missing rows are added at the end with height 5.33, then
                                    ' given the _DATA row style so they match the existing data
                                    ' rows.
                                    AcTable.InsertRows(nuojinteses_eilute, 5.33, savininkai - kiekKD2)
                                    For k As Integer = nuojinteses_eilute To AcTable.Rows.Count - 1
                                        AcTable.Rows(k).Style = "_DATA"
                                    Next
                                Else
                                    ' Removes surplus data rows from the end. Example: 5 rows,
                                    ' kiekKD2 = 3 and savininkai = 1 deletes 2 rows starting at
                                    ' index 5 - 3 + 1 = 3, which leaves rows 0 to 2.
                                    If savininkai > 0 And savininkai < kiekKD2 And kiekKD2 > 1 Then
                                        AcTable.DeleteRows(AcTable.Rows.Count - kiekKD2 + savininkai, kiekKD2 - savininkai)
                                    End If
                                    ' With no owners, one data row is kept (count minus 1). For
                                    ' example, 5 rows lose rows 2 and 3, and the remaining row 2
                                    ' is then filled with "-" in every column.
                                    If savininkai = 0 And savininkai < kiekKD2 And kiekKD2 > 1 Then
                                        AcTable.DeleteRows(AcTable.Rows.Count - kiekKD2 + savininkai, kiekKD2 - savininkai - 1)
                                    End If
                                    If savininkai = 0 Then
                                        AcTable.Rows(2).Height = 5.33
                                        For zing = 0 To AcTable.Columns.Count - 1
                                            AcTable.Cells(2, zing).TextString = "-"
                                        Next
                                    End If
                                End If
                                ' Starts at 1 and is raised before each write, so the first owner
                                ' goes to row 2, just under the two headers, and gets the number 1
                                ' in column 0.
                                Dim elcount As Integer = 1
                                Dim ploto_dalys As Single = 0
                                For Each item As ListViewItem In ADATA.Items
                                    If item.SubItems.Item(4).Text = "Taip" Then
                                        elcount += 1
                                        AcTable.Rows(elcount).Height = 5.33
                                        AcTable.Cells(elcount, 0).TextString = (elcount - 1).ToString
                                        AcTable.Cells(elcount, 1).TextString = item.SubItems.Item(1).Text
                                        AcTable.Cells(elcount, 2).TextString = item.SubItems.Item(2).Text
                                        If IsNumeric(item.SubItems.Item(3).Text) Then
                                            ' Column 3 gets m² converted to hectares with four
                                            ' decimals, e.g. 2500 gives 0.2500. CInt rounds
                                            ' fractional input to whole m². Non-numeric input
                                            ' empties the cell.
                                            ploto_dalys = CInt(item.SubItems.Item(3).Text) / 10000
                                            AcTable.Cells(elcount, 3).TextString = Format(ploto_dalys, "0.0000")
                                        Else
                                            AcTable.Cells(elcount, 3).TextString = ""
                                        End If
                                    End If
                                Next
                            End If
                            If ts.Name = "Lsznszym" Then
                                AcTable.UpgradeOpen()
                                ' Lsznszym has a single header row, so data rows start at index 1.
                                ' Its rows are 11 high, and only column 1 is written, with the
                                ' owner's third subitem.
                                Dim kiekKD2 As Integer = AcTable.Rows.Count - 1 'turimų eilučių skaičius minus antraštės
                                If savininkai > kiekKD2 Then
                                    Dim nuojinteses_eilute As Integer = AcTable.Rows.Count
                                    AcTable.InsertRows(nuojinteses_eilute, 11, savininkai - kiekKD2)
                                    For k As Integer = nuojinteses_eilute To AcTable.Rows.Count - 1
                                        AcTable.Rows(k).Style = "_DATA"
                                    Next
                                Else
                                    If savininkai > 0 And savininkai < kiekKD2 And kiekKD2 > 1 Then
                                        AcTable.DeleteRows(AcTable.Rows.Count - kiekKD2 + savininkai, kiekKD2 - savininkai)
                                    End If
                                    If savininkai = 0 And savininkai < kiekKD2 And kiekKD2 > 1 Then
                                        AcTable.DeleteRows(AcTable.Rows.Count - kiekKD2 + savininkai, kiekKD2 - savininkai - 1)
                                    End If
                                    If savininkai = 0 Then
                                        AcTable.Rows(1).Height = 11
                                        AcTable.Cells(1, 1).TextString = "-"
                                    End If
                                End If
                                ' Starts at 0, so the first matching owner lands in row 1.
                                Dim elcount As Integer = 0
                                For Each item As ListViewItem In ADATA.Items
                                    If item.SubItems.Item(4).Text = "Taip" Then
                                        elcount += 1
                                        AcTable.Rows(elcount).Height = 11
                                        AcTable.Cells(elcount, 1).TextString = item.SubItems.Item(2).Text
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
                ' Commits all table edits made on the layout at once.
                AcTrans.Commit()
            End Using
        Catch ex As System.Exception
            MsgBox("Klaida užpildant specialiųjų žemės naudojimo sąlygų plano lenteles:" & vbLf & ex.ToString, vbCritical, "Klaida!")
        End Try
    End Sub
    'Ribų aktas
    Private Sub ribu_aktas()
        ' Sklypas keeps the bare address that adresas builds; Vieta then gets the plot number and
        ' any extra text from R63 appended.
        Dim Vieta As String = adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        Dim Sklypas As String = Vieta
        ' A 12-character R8 is treated as a cadastral number and formatted by kadnr. Otherwise the
        ' project number R6 is appended, if there is one.
        If R8.Text.Length = 12 Then
            Vieta = Vieta & ", kadastro Nr. " & kadnr(R8.Text)
        Else
            If R6.Text.Length > 0 Then
                Vieta = Vieta & ", projektinis Nr. " & R6.Text
            End If
        End If
        If R63.Text.Length > 0 Then
            Vieta = Vieta & ", " & R63.Text
        End If
        ' Two participant lists: raDalyviai fills the first rows of the participants table and the
        ' name rows on the second page; raKvietimoSavininkai fills the rows after them on the
        ' first page.
        Dim raDalyviai As List(Of RA_dalyvis) = SavininkaiAktui()
        Dim raKvietimoSavininkai As List(Of RA_dalyvis) = KvietimoSavininkaiAktui()
        Dim veikla As String = ""
        Dim Orga As String = ""
        Dim s As Integer
        Dim t As String = "įsakymu"
        Dim raktas As Boolean = False
        ' Finds the document type word in R40, strips it out to leave the issuing body in Orga,
        ' and sets t to the matching instrumental form. InStr is 1-based and case-insensitive
        ' here, hence s - 1. The combined phrase (21 characters) is tested first, and raktas stops
        ' the single-word tests from overriding it. "įsakymas" is tested last and wins whenever
        ' present. If no word is found, Orga stays empty and t stays "įsakymu".
        s = InStr(R40.Text, "sprendimas, potvarkis", CompareMethod.Text)
        If s > 0 Then
            Orga = R40.Text.Remove(s - 1, 21)
            t = "potvarkiu"
            raktas = True
        End If
        s = InStr(R40.Text, "sprendimas", CompareMethod.Text)
        If s > 0 And Not raktas Then
            Orga = R40.Text.Remove(s - 1, 10)
            t = "sprendimu"
        End If
        s = InStr(R40.Text, "potvarkis", CompareMethod.Text)
        If s > 0 And Not raktas Then
            Orga = R40.Text.Remove(s - 1, 9)
            t = "potvarkiu"
        End If
        s = InStr(R40.Text, "įsakymas", CompareMethod.Text)
        ' Example: R40 = "Rajono savivaldybės mero įsakymas" gives Orga = "Rajono savivaldybės
        ' mero " and t = "įsakymu". The line below then lowercases Orga, because it starts with
        ' "Rajono".
        If s > 0 Then
            Orga = R40.Text.Remove(s - 1, 8)
            t = "įsakymu"
        End If
        ' Orga is put in the middle of a sentence after "patvirtintu ", so a leading capitalised
        ' word is lowercased to fit there.
        If Orga.StartsWith("Apskrities") Or Orga.StartsWith("Miesto") Or Orga.StartsWith("Rajono") Or Orga.StartsWith("Savivaldybės") Then
            Orga = LCase(Orga)
        End If
        ' Builds the activity text. R62 is followed by who approved it, and R68, when given,
        ' replaces Orga as the approver. Orga normally ends with the space left before the removed
        ' word, so no separator is added before R39. "\P" is the MText paragraph break, so R61
        ' starts a new line in the cell. Without R62, only R61 is used.
        If R62.Text.Length > 0 Then
            veikla = R62.Text & ", patvirtintu "
            If R68.Text.Length > 0 Then
                veikla = veikla & R68.Text & " " & R39.Text & " " & t & " Nr. " & R41.Text
            Else
                veikla = veikla & Orga & R39.Text & " " & t & " Nr. " & R41.Text
            End If
            If R61.Text.Length > 0 Then
                veikla = veikla & ";" & "\P" & R61.Text
            End If
        Else
            If R61.Text.Length > 0 Then
                veikla = R61.Text
            End If
        End If
        Dim Matininkas = "matininkas " & I10.Text & ", kvalifikacijos pažymėjimo Nr. " & I12.Text

        ''''Ribų aktas
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Try
            ' Ids of the main act table and the participants table on L_RA1, kept for the second
            ' transaction, which repositions one relative to the other.
            Dim RA1AC As ObjectId = Nothing
            Dim RA1Tableid As ObjectId = Nothing
            Using AcTrans As Transaction = db.TransactionManager.StartTransaction
                Dim lm As LayoutManager = LayoutManager.Current

                Dim Layoutid As ObjectId = lm.GetLayoutId(L_RA1)
                If Layoutid.IsValid Then
                    Dim RA1Layout As Layout = AcTrans.GetObject(Layoutid, OpenMode.ForRead)
                    Dim RA1btr As BlockTableRecord = AcTrans.GetObject(RA1Layout.BlockTableRecordId, OpenMode.ForRead)
                    For Each Entity_id As ObjectId In RA1btr
                        If Entity_id.ObjectClass.Name = "AcDbTable" Then
                            Dim AcTable As Table = AcTrans.GetObject(Entity_id, OpenMode.ForRead)
                            Dim ts As TableStyle = AcTrans.GetObject(AcTable.TableStyle, OpenMode.ForRead)
                            ' The main act table uses fixed row indices. Rows 6 and 11 are reset
                            ' to height 6.05 before their text is written, and row 13 is rewritten
                            ' only in the cadastral or project-number cases tested the same way as
                            ' for Vieta.
                            If ts.Name = "Lribuaktas" Then
                                RA1AC = Entity_id
                                AcTable.UpgradeOpen()
                                AcTable.Cells(1, 1).TextString = R30.Text
                                AcTable.Cells(1, 3).TextString = R31.Text
                                AcTable.Cells(3, 0).TextString = Vieta
                                AcTable.Rows(6).Height = 6.05
                                ' Here savininkai is a call to a function of this class, not the
                                ' local counter of SZNSP.
                                AcTable.Cells(6, 0).TextString = savininkai()
                                AcTable.Cells(9, 0).TextString = Matininkas
                                AcTable.Rows(11).Height = 6.05
                                AcTable.Cells(11, 0).TextString = veikla
                                If R8.Text.Length = 12 Then
                                    AcTable.Cells(13, 0).TextString = "  3. Žemės sklypo adresas ir plotas, įregistruotas Nekilnojamojo turto registre:"
                                Else
                                    If R6.Text.Length > 0 Then
                                        AcTable.Cells(13, 0).TextString = "  3. Žemės sklypo adresas ir plotas, nurodytas teritorijų planavimo dokumente arba žemės valdos projekte:"
                                    End If
                                End If
                                AcTable.Cells(14, 0).TextString = Sklypas & ", plotas - " & R32.Text & " m²"
                            End If
                            If ts.Name = "Lribuaktodalyviai" Then
                                RA1Tableid = Entity_id
                                AcTable.UpgradeOpen()
                                ' Clears every row below the header and resets its height. It then
                                ' makes sure there are at least turi + 1 data rows, inserting rows
                                ' at the end that inherit the format of the last existing row.
                                ' Example: 4 rows (3 data) and turi = 5 inserts 3 rows, giving 6
                                ' data rows with one left blank.
                                Dim kvietimo_sav As Integer = raKvietimoSavininkai.Count
                                Dim savininku_sk As Integer = raDalyviai.Count
                                Dim turi As Integer = savininku_sk + kvietimo_sav
                                Dim kiekL2 As Integer = AcTable.Rows.Count
                                Dim kiekL22 As Integer = kiekL2 - 1
                                For i = 1 To kiekL22
                                    AcTable.Cells(i, 0).TextString = ""
                                    AcTable.Cells(i, 1).TextString = ""
                                    AcTable.Cells(i, 2).TextString = ""
                                    AcTable.Cells(i, 3).TextString = ""
                                    AcTable.Cells(i, 4).TextString = ""
                                    AcTable.Rows(i).Height = 6.05
                                Next
                                If turi >= kiekL22 Then
                                    AcTable.InsertRowsAndInherit(kiekL2, kiekL22, turi - kiekL22 + 1)
                                End If
                                ' Rows 1 to savininku_sk take raDalyviai in order; later rows take
                                ' raKvietimoSavininkai from index 0, by subtracting savininku_sk.
                                ' Column 3 stays blank.
                                For i = 1 To turi
                                    AcTable.Rows(i).Style = "_DATA"
                                    AcTable.Cells(i, 0).TextString = i.ToString
                                    If i >= 1 And i <= savininku_sk Then
                                        AcTable.Cells(i, 1).TextString = raDalyviai(i - 1).SklypoNumeris
                                        AcTable.Cells(i, 2).TextString = raDalyviai(i - 1).Savininkas
                                        AcTable.Cells(i, 4).TextString = raDalyviai(i - 1).Igaliojimas
                                    Else
                                        AcTable.Cells(i, 1).TextString = raKvietimoSavininkai(i - savininku_sk - 1).SklypoNumeris
                                        AcTable.Cells(i, 2).TextString = raKvietimoSavininkai(i - savininku_sk - 1).Savininkas
                                        AcTable.Cells(i, 4).TextString = raKvietimoSavininkai(i - savininku_sk - 1).Igaliojimas
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
                Layoutid = lm.GetLayoutId(L_RA2)
                If Layoutid.IsValid Then
                    Dim RA2Layout As Layout = AcTrans.GetObject(Layoutid, OpenMode.ForRead)
                    Dim RA2btr As BlockTableRecord = AcTrans.GetObject(RA2Layout.BlockTableRecordId, OpenMode.ForRead)
                    For Each Entity_id As ObjectId In RA2btr
                        If Entity_id.ObjectClass.Name = "AcDbTable" Then
                            Dim AcTable As Table = AcTrans.GetObject(Entity_id, OpenMode.ForRead)
                            Dim ts As TableStyle = AcTrans.GetObject(AcTable.TableStyle, OpenMode.ForRead)
                            If ts.Name = "Lribuaktas" Then
                                AcTable.UpgradeOpen()
                                AcTable.Cells(0, 0).TextString = R31.Text
                                ' A counter above 1 marks this page as a continuation with the
                                ' word "Tęsinys".
                                If NumUpDown_RA.Value > 1 Then
                                    AcTable.Cells(0, 3).TextString = "Tęsinys"
                                Else
                                    AcTable.Cells(0, 3).TextString = ""
                                End If
                                ' Starting at row 5, finds the row whose text begins with "  7.
                                ' Ž"; names are written in the rows after it. If no such row
                                ' exists, indexing past the table throws, and nothing from this
                                ' transaction is committed.
                                Dim raktas2 As Integer = 5
                                'ieškom eilutės numerio nuo kurios reikia įrašyti tekstą
                                While Microsoft.VisualBasic.Left(AcTable.Cells(raktas2, 0).TextString, 6) <> "  7. Ž"
                                    raktas2 += 1
                                End While
                                raktas2 += 1
                                ' The last four rows hold the closing text, so name rows run from
                                ' raktas2 up to kiekL2 - 1. Their count sk is cleared and given
                                ' height 6.05 first.
                                Dim kiekL2 As Integer = AcTable.Rows.Count - 4 'Iš esamų eilučių atimam nuo 13 iki 16, baigiančių tekstą
                                Dim sk As Integer = kiekL2 - raktas2
                                Dim kvietimo_sav As Integer = raDalyviai.Count
                                For i = raktas2 To kiekL2 - 1
                                    AcTable.Cells(i, 0).TextString = ""
                                    AcTable.Rows(i).Height = 6.05
                                Next
                                ' Example: raktas2 = 10 and 16 rows give kiekL2 = 12 and sk = 2.
                                ' With 3 names, 2 rows are inserted at 12 inheriting row 11,
                                ' making 18 rows, and the names go into rows 10 to 12.
                                If kvietimo_sav >= sk Then
                                    AcTable.InsertRowsAndInherit(kiekL2, kiekL2 - 1, kvietimo_sav - sk + 1)
                                End If
                                For i = 1 To kvietimo_sav
                                    AcTable.Cells(i + raktas2 - 1, 0).TextString = raDalyviai(i - 1).Savininkas
                                    AcTable.Rows(i + raktas2 - 1).Style = "_DATA"
                                    ' Inserted rows take the _DATA style, so the alignment is set
                                    ' again after the style to keep names left-aligned.
                                    AcTable.Cells(i + raktas2 - 1, 0).Alignment = CellAlignment.MiddleLeft
                                Next
                                ' Counted after any inserts, so the text from I10 always goes into
                                ' column 3 of the second-to-last row.
                                raktas2 = AcTable.Rows.Count - 2
                                AcTable.Cells(raktas2, 3).TextString = I10.Text
                            End If
                        End If
                    Next
                End If
                AcTrans.Commit()
            End Using

            ' Runs only when both tables were found on L_RA1. A Table is a BlockReference, so the
            ' cast exposes Position. The participants table is moved to the lower-left corner of
            ' the main act table's bounds, which follows the main table's size after it was
            ' filled.
            Using AcTrans As Transaction = db.TransactionManager.StartTransaction
                If RA1AC.IsValid And RA1Tableid.IsValid Then
                    Dim RA1Table As Table = AcTrans.GetObject(RA1AC, OpenMode.ForRead)
                    Dim BRef = AcTrans.GetObject(RA1Tableid, OpenMode.ForWrite)
                    DirectCast(BRef, BlockReference).Position = RA1Table.Bounds.Value.MinPoint
                End If
                AcTrans.Commit()
            End Using
        Catch ex As System.Exception
            MsgBox("Klaida užpildant žemės sklypo ribų paženklinimo-parodymo aktą " + ex.ToString + "!", vbOKOnly, "Klaida!")
        End Try
    End Sub
    ''' <summary>
    ''' The click handlers only forward to the fill and print routines of this class.
    ''' </summary>
    Private Sub F5_Click(sender As Object, e As EventArgs)
        kvietimai()
    End Sub
    Private Sub F14_Click(sender As Object, e As EventArgs)
        sutartis()
    End Sub
    Private Sub F6_Click(sender As Object, e As EventArgs)
        Rastai_savininko()
    End Sub
    Private Sub F7_Click(sender As Object, e As EventArgs)
        vokai()
    End Sub
    Private Sub F8_Click(sender As Object, e As EventArgs)
        fragmentai()
    End Sub
    Private Sub F9_Click(sender As Object, e As EventArgs)
        NominaliVerte()
    End Sub
    ''' <summary>
    ''' Fills the ZSPlentele table first, then the KZlentele one.
    ''' </summary>
    Private Sub F3_Click(sender As Object, e As EventArgs)
        ZSPlentele()
        KZlentele()
    End Sub
    Private Sub F12_Click(sender As Object, e As EventArgs)
        GeoMatininko_duomenys2()
    End Sub
    Private Sub F11_Click(sender As Object, e As EventArgs)
        KDlentele()
    End Sub
    ''' <summary>
    ''' Runs three routines in this order.
    ''' </summary>
    Private Sub F10_Click(sender As Object, e As EventArgs)
        Rastai_imones()
        CDlabel()
        Rrodykle()
    End Sub
    Private Sub F2_Click(sender As Object, e As EventArgs)
        ribu_aktas()
    End Sub
    ''' <summary>
    ''' Adds up the hectare values in R42 to R52, skipping any non-numeric box. If R0 is numeric,
    ''' the result is R0 minus that sum converted back to whole m². Example: R0 = 5000, R42 = 0.3000
    ''' and R43 = 0.1500 gives 0.45 ha, then 4500 m², and shows 500. If R0 is not numeric, the
    ''' hectare sum itself is shown.
    ''' </summary>
    Private Sub ekspl_ploto_skirt()
        Dim ploto_skirtumas As Single = 0
        If IsNumeric(R42.Text) Then ploto_skirtumas = CSng(R42.Text)
        If IsNumeric(R43.Text) Then ploto_skirtumas = ploto_skirtumas + CSng(R43.Text)
        If IsNumeric(R44.Text) Then ploto_skirtumas = ploto_skirtumas + CSng(R44.Text)
        If IsNumeric(R45.Text) Then ploto_skirtumas = ploto_skirtumas + CSng(R45.Text)
        If IsNumeric(R46.Text) Then ploto_skirtumas = ploto_skirtumas + CSng(R46.Text)
        If IsNumeric(R47.Text) Then ploto_skirtumas = ploto_skirtumas + CSng(R47.Text)
        If IsNumeric(R48.Text) Then ploto_skirtumas = ploto_skirtumas + CSng(R48.Text)
        If IsNumeric(R49.Text) Then ploto_skirtumas = ploto_skirtumas + CSng(R49.Text)
        If IsNumeric(R50.Text) Then ploto_skirtumas = ploto_skirtumas + CSng(R50.Text)
        If IsNumeric(R51.Text) Then ploto_skirtumas = ploto_skirtumas + CSng(R51.Text)
        If IsNumeric(R52.Text) Then ploto_skirtumas = ploto_skirtumas + CSng(R52.Text)
        ' Rounding after multiplying by 10000 removes the small Single-precision error left by
        ' summing four-decimal values.
        If IsNumeric(R0.Text) Then ploto_skirtumas = CSng(R0.Text) - Math.Round((ploto_skirtumas * 10000), 0)
        eksplotskirt.Text = ploto_skirtumas.ToString
    End Sub
    Private Sub ariama_TextChanged(sender As Object, e As EventArgs)
        ' CInt rounds the typed m² to a whole number, which becomes hectares with four decimals
        ' and a leading zero (for example 2500 gives 0.2500, with the culture's decimal
        ' separator). Non-numeric text empties R42. The difference is recalculated after every
        ' change.
        If IsNumeric(ariama.Text) Then R42.Text = FormatNumber(CInt(ariama.Text) / 10000, 4, TriState.True) Else R42.Text = ""
        ekspl_ploto_skirt()
    End Sub
    Private Sub sodai_TextChanged(sender As Object, e As EventArgs)
        If IsNumeric(sodai.Text) Then R43.Text = FormatNumber(CInt(sodai.Text) / 10000, 4, TriState.True) Else R43.Text = ""
        ekspl_ploto_skirt()
    End Sub
    Private Sub pievos_TextChanged(sender As Object, e As EventArgs)
        If IsNumeric(pievos.Text) Then R44.Text = FormatNumber(CInt(pievos.Text) / 10000, 4, TriState.True) Else R44.Text = ""
        ekspl_ploto_skirt()
    End Sub
    Private Sub miskas_TextChanged(sender As Object, e As EventArgs)
        If IsNumeric(miskas.Text) Then R45.Text = FormatNumber(CInt(miskas.Text) / 10000, 4, TriState.True) Else R45.Text = ""
        ekspl_ploto_skirt()
        ' The forest area also feeds aprib_plotu_skirt, so that total is refreshed after the
        ' explication difference.
        aprib_plotu_skirt()
    End Sub
    Private Sub keliai_TextChanged(sender As Object, e As EventArgs)
        If IsNumeric(keliai.Text) Then R46.Text = FormatNumber(CInt(keliai.Text) / 10000, 4, TriState.True) Else R46.Text = ""
        ekspl_ploto_skirt()
    End Sub
    Private Sub uzstatyta_TextChanged(sender As Object, e As EventArgs)
        If IsNumeric(uzstatyta.Text) Then R47.Text = FormatNumber(CInt(uzstatyta.Text) / 10000, 4, TriState.True) Else R47.Text = ""
        ekspl_ploto_skirt()
    End Sub
End Class

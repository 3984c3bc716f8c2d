' Fills text tables on the drawing's paper-space layouts from values entered on this form, and
' keeps a derived area field in step with three area inputs. SZNSP and ribu_aktas each look up a
' layout by name, walk every entity in that layout's block table record and open only tables. The
' table style name decides which cells get written. Row counts in some tables are grown or shrunk
' to match list data before rows are filled. ribu_aktas first builds its address and document
' strings, then fills tables on two layouts in one transaction, then uses a second transaction to
' move one table against another. The button handlers only start these and other routines, some of
' them as ordered pairs or triples.
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

#Region " Braižymas planuose "

    ''' <summary>
    ''' Fills the tables on the layout named by L_SZNS. If that layout is missing, GetLayoutId gives
    ''' an invalid id, nothing is written, and the empty transaction is still committed.
    ''' </summary>
    Sub SZNSP()
        Dim acCurDb As Database
        acCurDb = HostApplicationServices.WorkingDatabase
        Dim acDoc = Application.DocumentManager.MdiActiveDocument


        Try

            Using objTrans As Transaction =
                         acCurDb.TransactionManager.StartTransaction

                Dim objLayoutManager As LayoutManager = LayoutManager.Current
                Dim objRA As ObjectId = objLayoutManager.GetLayoutId(L_SZNS)

                If objRA.IsValid Then
                    Dim acLayout As Layout = objTrans.GetObject(objRA, OpenMode.ForRead)
                    Dim acBlkTblRec As BlockTableRecord = objTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)

                    Dim idx As Integer
                    Dim ylim As Integer

                    ' Every table on the layout is checked against every style name, so two tables
                    ' with the same style both get the same data.
                    For Each objID As ObjectId In acBlkTblRec
                        If objID.ObjectClass.Name = "AcDbTable" Then
                            Dim acTable As Table = objTrans.GetObject(objID, OpenMode.ForRead)
                            Dim acTableStyle As TableStyle = objTrans.GetObject(acTable.TableStyle, OpenMode.ForRead)
                            If acTableStyle.Name = "Lplotas" Then
                                ' The table was opened ForRead above, so it must be upgraded
                                ' before any cell is written.
                                acTable.UpgradeOpen()
                                acTable.Cells(0, 0).TextString = "M 1:" & R1.Text
                            End If
                            If acTableStyle.Name = "Lkadastro" Then
                                acTable.UpgradeOpen()
                                acTable.Cells(0, 2).TextString = R7.Text
                                Dim x As Integer = 12
                                ' When NumUpDown_SklypaSkiria is above zero, only the first 8
                                ' characters of R8 go out, into columns 3 to 10, instead of 12
                                ' into columns 3 to 14. Mid returns an empty string for positions
                                ' past the end of a shorter text, so extra cells are cleared.
                                If NumUpDown_SklypaSkiria.Value > 0 Then
                                    x = 8
                                End If
                                For idx = 1 To x
                                    acTable.Cells(1, idx + 2).TextString = Mid(R8.Text, idx, 1)
                                Next
                            End If
                            If acTableStyle.Name = "Ladresas" Then
                                acTable.UpgradeOpen()
                                acTable.Cells(0, 1).TextString = R10.Text
                                ' The order of checks matters. Empty R11 and R12 clear the cell,
                                ' and an empty R11 alone falls back to R12. Only a filled R11
                                ' looks at the checkbox, which appends " vs.".
                                If R11.Text.Length = 0 And R12.Text.Length = 0 Then
                                    acTable.Cells(1, 1).TextString = ""
                                ElseIf R11.Text.Length = 0 Then
                                    acTable.Cells(1, 1).TextString = R12.Text
                                ElseIf ChkBox_YraViensedis.Checked = True Then
                                    acTable.Cells(1, 1).TextString = R11.Text & " vs."
                                Else
                                    acTable.Cells(1, 1).TextString = R11.Text
                                End If
                                acTable.Cells(2, 1).TextString = R14.Text
                                If R13.Text.Length > 0 Then
                                    acTable.Cells(3, 1).TextString = R13.Text
                                Else
                                    acTable.Cells(3, 1).TextString = funkcijos.savivtext(R15.Text)
                                End If
                                acTable.Cells(4, 1).TextString = R16.Text
                            End If
                            If acTableStyle.Name = "KD1" Then
                                acTable.UpgradeOpen()
                                acTable.Cells(1, 0).TextString = VeiklosRekvizitai(True, True, False)
                                acTable.Cells(4, 1).TextString = R70.Text
                                acTable.Cells(4, 2).TextString = " Nr. " & R4.Text
                            End If
                            If acTableStyle.Name = "KD10" Then
                                acTable.UpgradeOpen()
                                acTable.Cells(0, 0).TextString = "Matininkas"
                                acTable.Cells(0, 3).TextString = I10.Text
                                acTable.Cells(0, 1).TextString = I12.Text
                            End If
                            ' NR is the count of ADATA rows whose fifth column reads "Taip". It
                            ' sizes both the KD2 and the Lsznszym tables and is recounted for each
                            ' table visited.
                            Dim NR As Integer
                            NR = 0
                            Dim item As ListViewItem
                            For Each item In ADATA.Items
                                If item.SubItems(4).Text = "Taip" Then
                                    NR = NR + 1
                                End If
                            Next

                            If acTableStyle.Name = "KD2" Then
                                acTable.UpgradeOpen()
                                ' KD2 keeps two header rows, so ylim is the number of data rows it
                                ' has now, and data starts at row 2.
                                ylim = acTable.Rows.Count - 2
                                If NR > ylim Then
                                    Dim s As Integer
                                    s = acTable.Rows.Count
                                    ' Extra rows are appended after the last row at height 5.33
                                    ' and restyled as data. For example, 5 rows give ylim 3, and
                                    ' NR 5 adds 2 rows at index 5.
                                    acTable.InsertRows(s, 5.33, NR - ylim)
                                    For idx = s To acTable.Rows.Count - 1
                                        acTable.Rows(idx).Style = "_DATA"
                                    Next
                                Else
                                    ' Surplus data rows are cut from the bottom. With 5 rows, ylim
                                    ' 3 and NR 2, one row is deleted at index 4, leaving data rows
                                    ' 2 and 3.
                                    If NR > 0 And NR < ylim And ylim > 1 Then
                                        acTable.DeleteRows(acTable.Rows.Count - ylim + NR, ylim - NR)
                                    End If
                                    ' With no selected rows, one data row is kept. With 5 rows and
                                    ' ylim 3, two rows are deleted from index 2, and row 2 is then
                                    ' filled with "-" in every column.
                                    If NR = 0 And NR < ylim And ylim > 1 Then
                                        acTable.DeleteRows(acTable.Rows.Count - ylim + NR, ylim - NR - 1)
                                    End If
                                    If NR = 0 Then
                                        acTable.Rows(2).Height = 5.33
                                        For idx = 0 To acTable.Columns.Count - 1
                                            acTable.Cells(2, idx).TextString = "-"
                                        Next
                                    End If
                                End If
                                ' idx starts at 1 and is raised before use, so the first selected
                                ' item lands in row 2 and gets running number 1 in column 0.
                                idx = 1
                                Dim dalis As Single = 0
                                For Each item In ADATA.Items
                                    If item.SubItems(4).Text = "Taip" Then
                                        idx = idx + 1
                                        acTable.Rows(idx).Height = 5.33
                                        acTable.Cells(idx, 0).TextString = (idx - 1).ToString
                                        acTable.Cells(idx, 1).TextString = item.SubItems(1).Text
                                        acTable.Cells(idx, 2).TextString = item.SubItems(2).Text
                                        If IsNumeric(item.SubItems(3).Text) Then
                                            ' The fourth column is read as an integer and divided
                                            ' by 10000. For example, "12345" is written as
                                            ' "1.2345", and a non-numeric value clears the cell.
                                            dalis = CType(item.SubItems(3).Text, Integer) / 10000
                                            acTable.Cells(idx, 3).TextString = Format(dalis, "0.0000")
                                        Else
                                            acTable.Cells(idx, 3).TextString = ""
                                        End If

                                    End If
                                Next
                            End If

                            If acTableStyle.Name = "Lsznszym" Then
                                acTable.UpgradeOpen()

                                ' Lsznszym has one header row, so data rows start at row 1, and
                                ' the resize rules match KD2 with row height 11.
                                ylim = acTable.Rows.Count - 1
                                If NR > ylim Then
                                    Dim r As Integer
                                    r = acTable.Rows.Count
                                    acTable.InsertRows(r, 11, NR - ylim)
                                    For idx = r To acTable.Rows.Count - 1
                                        acTable.Rows(idx).Style = "_DATA"
                                    Next
                                Else
                                    If NR > 0 And NR < ylim And ylim > 1 Then
                                        acTable.DeleteRows(acTable.Rows.Count - ylim + NR, ylim - NR)
                                    End If
                                    If NR = 0 And NR < ylim And ylim > 1 Then
                                        ' With NR 0, one data row survives and gets "-" in column
                                        ' 1.
                                        acTable.DeleteRows(acTable.Rows.Count - ylim + NR, ylim - NR - 1)
                                    End If
                                    If NR = 0 Then
                                        acTable.Rows(1).Height = 11
                                        acTable.Cells(1, 1).TextString = "-"
                                    End If
                                End If
                                idx = 0
                                For Each item In ADATA.Items
                                    If item.SubItems(4).Text = "Taip" Then
                                        idx = idx + 1
                                        acTable.Rows(idx).Height = 11
                                        acTable.Cells(idx, 1).TextString = item.SubItems(2).Text
                                    End If
                                Next
                            End If

                        End If
                    Next
                End If
                ' Commit is reached only if no exception occurred, so a failure anywhere leaves
                ' every table on the layout unchanged.
                objTrans.Commit()
            End Using
        Catch ex As Exception
            MsgBox("Klaida užpildant specialiųjų žemės naudojimo sąlygų plano lenteles:" & vbLf & ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try

    End Sub

    ''' <summary>
    ''' Fills the tables on layouts L_RA1 and L_RA2. It prepares the strings first, because the same
    ''' owner list and address feed both layouts.
    ''' </summary>
    Private Sub ribu_aktas()
        'Fasuojam adresą
        Dim adr As String = funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        ' adr1 keeps the address without the number suffixes, for the address-and-area row written
        ' later.
        Dim adr1 = adr
        Dim kadnr As String
        ' A 12-character R8 wins and is formatted by funkcijos.kadnr. R6 is used only when R8 is
        ' not exactly 12 characters long.
        If R8.Text.Length = 12 Then
            kadnr = funkcijos.kadnr(R8.Text)
            adr &= ", kadastro Nr. " & kadnr
        ElseIf R6.Text.Length > 0 Then
            adr &= ", projektinis Nr. " & R6.Text
        End If
        If R63.Text.Length > 0 Then
            adr &= ", " & R63.Text
        End If
        ' Both participant lists are built once. Owners fill the first rows of the participants
        ' table, and invitees follow. Only the owners are repeated on L_RA2.
        Dim sav_lentele As List(Of RA_dalyvis) = SavininkaiAktui()
        Dim kvd_save_lentele As List(Of RA_dalyvis) = KvietimoSavininkaiAktui()
        Dim skdoc As String = ""
        Dim padoc As String = ""
        Dim s As Integer
        Dim ith As String = "įsakymu"
        Dim yra As Boolean = False
        'Ieškom Sprendimo ar Įsakymo
        s = InStr(R40.Text, "sprendimas, potvarkis", CompareMethod.Text)
        If s > 0 Then
            padoc = R40.Text.Remove(s - 1, 21)
            ith = "potvarkiu"
            yra = True
        End If
        s = InStr(R40.Text, "sprendimas", CompareMethod.Text)
        If s > 0 And Not yra Then
            padoc = R40.Text.Remove(s - 1, 10)
            ith = "sprendimu"
        End If
        s = InStr(R40.Text, "potvarkis", CompareMethod.Text)
        If s > 0 And Not yra Then
            padoc = R40.Text.Remove(s - 1, 9)
            ith = "potvarkiu"
        End If
        ' This check has no yra guard, so if R40 contains "įsakymas", it decides ith and padoc,
        ' whatever matched before.
        s = InStr(R40.Text, "įsakymas", CompareMethod.Text)
        If s > 0 Then
            padoc = R40.Text.Remove(s - 1, 8)
            ith = "įsakymu"
        End If
        'Patikrinam pavadinimą: Lietuvos Respublikos.... Rajono savivaldybės ir kt: Rajono savivaldybės, spendimu
        If padoc.StartsWith("Apskrities") Or padoc.StartsWith("Miesto") Or padoc.StartsWith("Rajono") Or padoc.StartsWith("Savivaldybės") Then
            ' Example: R40 "Rajono savivaldybės sprendimas" matches at s = 21. Removing 10
            ' characters leaves "Rajono savivaldybės ", which is lowercased. The trailing space
            ' then separates padoc from R39 in skdoc.
            padoc = LCase(padoc)
        End If
        ' R68, when filled, replaces padoc as the issuer text. If R62 is empty, skdoc is only R61
        ' or stays empty.
        If R62.Text.Length > 0 Then
            skdoc = R62.Text & ", patvirtintu "
            If R68.Text.Length > 0 Then
                skdoc = skdoc & R68.Text & " " & R39.Text & " " & ith & " Nr. " & R41.Text
            Else
                skdoc = skdoc & padoc & R39.Text & " " & ith & " Nr. " & R41.Text
            End If
            If R61.Text.Length > 0 Then
                ' \P is the MText paragraph break, so R61 starts a new line inside the table cell.
                skdoc = skdoc & ";\P" & R61.Text
            End If
        ElseIf R61.Text.Length > 0 Then
            skdoc = R61.Text
        End If

        Dim matininkas As String = "matininkas " & I10.Text & ", kvalifikacijos pažymėjimo Nr. " & I12.Text
        Dim acCurDb As Database
        acCurDb = HostApplicationServices.WorkingDatabase
        Dim acDoc = Application.DocumentManager.MdiActiveDocument

        Try
            ' Both ids stay Nothing unless the two tables are found on L_RA1. The final
            ' repositioning step runs only when both were found.
            Dim tableID As ObjectId = Nothing
            Dim blockID As ObjectId = Nothing

            Using objTrans As Transaction =
                  acCurDb.TransactionManager.StartTransaction

                Dim objLayoutManager As LayoutManager = LayoutManager.Current
                Dim objRA As ObjectId = objLayoutManager.GetLayoutId(L_RA1)

                If objRA.IsValid Then
                    Dim acLayout As Layout = objTrans.GetObject(objRA, OpenMode.ForRead)
                    Dim acBlkTblRec As BlockTableRecord = objTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)

                    For Each objID As ObjectId In acBlkTblRec
                        If objID.ObjectClass.Name = "AcDbTable" Then
                            Dim acTable As Table = objTrans.GetObject(objID, OpenMode.ForRead)
                            Dim acTableStyle As TableStyle = objTrans.GetObject(acTable.TableStyle, OpenMode.ForRead)
                            If acTableStyle.Name = "Lribuaktas" Then
                                tableID = objID
                                acTable.UpgradeOpen()
                                acTable.Cells(1, 1).TextString = R30.Text
                                acTable.Cells(1, 3).TextString = R31.Text
                                acTable.Cells(3, 0).TextString = adr
                                ' Row heights are reset before multi-line text is written,
                                ' presumably so the table recomputes them from the new content.
                                acTable.Rows(6).Height = 6.05
                                acTable.Cells(6, 0).TextString = savininkai()
                                acTable.Cells(9, 0).TextString = matininkas
                                acTable.Rows(11).Height = 6.05
                                acTable.Cells(11, 0).TextString = skdoc
                                ' Row 13's heading depends on the same R8/R6 rule used for the
                                ' address suffix. If neither applies, the heading is left as it
                                ' was.
                                If R8.Text.Length = 12 Then
                                    acTable.Cells(13, 0).TextString = "  3. Žemės sklypo adresas ir plotas, įregistruotas Nekilnojamojo turto registre:"
                                ElseIf R6.Text.Length > 0 Then
                                    acTable.Cells(13, 0).TextString = "  3. Žemės sklypo adresas ir plotas, nurodytas teritorijų planavimo dokumente arba žemės valdos projekte:"
                                End If
                                acTable.Cells(14, 0).TextString = adr1 & ", plotas - " & R32.Text & " m²"
                            End If
                            If acTableStyle.Name = "Lribuaktodalyviai" Then
                                blockID = objID
                                acTable.UpgradeOpen()
                                Dim kv_kiek As Integer = kvd_save_lentele.Count
                                Dim sav_kiek As Integer = sav_lentele.Count
                                Dim turitum As Integer = sav_kiek + kv_kiek
                                Dim kiek_dab As Integer = acTable.Rows.Count
                                Dim dab_y = kiek_dab - 1
                                'Išvalom lentelę prieš papildymą
                                Dim i As Integer
                                ' All data rows are cleared and set to height 6.05 first, so
                                ' leftovers from a previous run do not survive when the new list
                                ' is shorter.
                                For i = 1 To dab_y
                                    acTable.Cells(i, 0).TextString = ""
                                    acTable.Cells(i, 1).TextString = ""
                                    acTable.Cells(i, 2).TextString = ""
                                    acTable.Cells(i, 3).TextString = ""
                                    acTable.Cells(i, 4).TextString = ""
                                    acTable.Rows(i).Height = 6.05
                                Next
                                ' Rows are copied from the last data row until there is at least
                                ' one spare row. For example, 4 rows (dab_y 3) with 2 owners and 2
                                ' invitees insert 2 rows, giving data rows 1 to 5.
                                If turitum >= dab_y Then
                                    acTable.InsertRowsAndInherit(kiek_dab, dab_y, (turitum - dab_y + 1))
                                End If
                                For i = 1 To turitum
                                    acTable.Rows(i).Style = "_DATA"
                                    acTable.Cells(i, 0).TextString = i.ToString
                                    ' Rows 1 to sav_kiek take owners. Later rows take invitees,
                                    ' indexed from zero by subtracting sav_kiek + 1, so with 2
                                    ' owners, row 3 reads invitee 0.
                                    If i >= 1 And i <= sav_kiek Then
                                        acTable.Cells(i, 1).TextString = sav_lentele(i - 1).SklypoNumeris
                                        acTable.Cells(i, 2).TextString = sav_lentele(i - 1).Savininkas
                                        acTable.Cells(i, 4).TextString = sav_lentele(i - 1).Igaliojimas
                                    Else
                                        acTable.Cells(i, 1).TextString = kvd_save_lentele(i - sav_kiek - 1).SklypoNumeris
                                        acTable.Cells(i, 2).TextString = kvd_save_lentele(i - sav_kiek - 1).Savininkas
                                        acTable.Cells(i, 4).TextString = kvd_save_lentele(i - sav_kiek - 1).Igaliojimas
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
                ' The same transaction goes on to the continuation layout, so both layouts commit
                ' together or not at all.
                objRA = objLayoutManager.GetLayoutId(L_RA2)
                If objRA.IsValid Then
                    Dim acLayout As Layout = objTrans.GetObject(objRA, OpenMode.ForRead)
                    Dim acBlkTblRec As BlockTableRecord = objTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)

                    For Each objID As ObjectId In acBlkTblRec
                        If objID.ObjectClass.Name = "AcDbTable" Then
                            Dim acTable As Table = objTrans.GetObject(objID, OpenMode.ForRead)
                            Dim acTableStyle As TableStyle = objTrans.GetObject(acTable.TableStyle, OpenMode.ForRead)
                            If acTableStyle.Name = "Lribuaktas" Then
                                acTable.UpgradeOpen()
                                acTable.Cells(0, 0).TextString = R31.Text
                                ' Any value of NumUpDown_RA above 1 marks this sheet as a
                                ' continuation in the header cell.
                                If NumUpDown_RA.Value > 1 Then
                                    acTable.Cells(0, 3).TextString = "Tęsinys"
                                Else
                                    acTable.Cells(0, 3).TextString = ""
                                End If
                                Dim eil_nr As Integer = 5
                                ' Scans down from row 5 for the row whose text starts with "  7.
                                ' Ž". Owners are listed from the row after it. If no row matches,
                                ' the index runs past the table and the exception ends the whole
                                ' method in the Catch.
                                While Strings.Left(acTable.Cells(eil_nr, 0).TextString, 6) <> "  7. Ž"
                                    eil_nr = eil_nr + 1
                                End While
                                eil_nr = eil_nr + 1
                                ' The last four rows are footer rows, so owner slots run from
                                ' eil_nr up to yEilLimit - 1.
                                Dim yEilLimit As Integer = acTable.Rows.Count - 4
                                Dim kiek_dab As Integer = yEilLimit - eil_nr
                                Dim kiek_savininku As Integer = sav_lentele.Count
                                Dim j As Integer
                                For j = eil_nr To yEilLimit - 1
                                    acTable.Cells(j, 0).TextString = ""
                                    acTable.Rows(j).Height = 6.05
                                Next
                                ' For example, with 20 rows and the marker at row 9, slots are
                                ' rows 10 to 15 (kiek_dab 6). Seven owners insert 2 rows at index
                                ' 16, copied from row 15, and the owners fill rows 10 to 16.
                                If kiek_savininku >= kiek_dab Then
                                    acTable.InsertRowsAndInherit(yEilLimit, yEilLimit - 1, (kiek_savininku - kiek_dab + 1))
                                End If
                                For j = 1 To kiek_savininku
                                    acTable.Cells(j + eil_nr - 1, 0).TextString = sav_lentele(j - 1).Savininkas
                                    acTable.Rows(j + eil_nr - 1).Style = "_DATA"
                                    acTable.Cells(j + eil_nr - 1, 0).Alignment = CellAlignment.MiddleLeft
                                Next
                                ' Row count is read again after any insertion, so the
                                ' second-to-last row is found even after the table grew.
                                eil_nr = acTable.Rows.Count - 2
                                acTable.Cells(eil_nr, 3).TextString = I10.Text
                            End If
                        End If
                    Next
                End If
                objTrans.Commit()
            End Using
            Using objTrans As Transaction =
                    acCurDb.TransactionManager.StartTransaction
                ' Runs in a new transaction after the first one has committed, so the main table's
                ' bounds reflect its rewritten rows. A Table is a BlockReference, so the
                ' participants table can be moved through its Position. Its insertion point is
                ' placed at the bottom-left corner of the main table's extents.
                If tableID.IsValid And blockID.IsValid Then
                    Dim acTable As Table = objTrans.GetObject(tableID, OpenMode.ForRead)
                    Dim acBlk As BlockReference = objTrans.GetObject(blockID, OpenMode.ForWrite)
                    acBlk.Position = acTable.Bounds.Value.MinPoint
                End If
                objTrans.Commit()
            End Using
        Catch ex As Exception
            ' Errors from either transaction end up here. The first transaction's commit is
            ' skipped if it failed, but a failure in the second one leaves the first one's changes
            ' in place.
            MsgBox("Klaida užpildant žemės sklypo ribų paženklinimo-parodymo aktą " & ex.ToString & "!", MsgBoxStyle.OkOnly, "Klaida!")
        End Try

    End Sub

#End Region

#Region " Mygtukų komandos "
    Private Sub F5_Click(sender As Object, e As EventArgs) Handles F5.Click
        kvietimai()
    End Sub

    Private Sub F14_Click(sender As Object, e As EventArgs) Handles F14.Click
        sutartis()
    End Sub

    Private Sub F6_Click(sender As Object, e As EventArgs) Handles F6.Click
        Rastai_savininko()
    End Sub

    Private Sub F7_Click(sender As Object, e As EventArgs) Handles F7.Click
        vokai()
    End Sub

    Private Sub F8_Click(sender As Object, e As EventArgs) Handles F8.Click
        fragmentai()
    End Sub

    Private Sub F9_Click(sender As Object, e As EventArgs) Handles F9.Click
        NominaliVerte()
    End Sub

    Private Sub F3_Click(sender As Object, e As EventArgs) Handles F3.Click
        ' Both tables are refreshed by one click, in this order.
        ZSPlentele()
        KZlentele()
    End Sub

    Private Sub F12_Click(sender As Object, e As EventArgs) Handles F12.Click
        GeoMatininko_duomenys2()
    End Sub

    Private Sub F11_Click(sender As Object, e As EventArgs) Handles F11.Click
        KDlentele()
    End Sub

    Private Sub F10_Click(sender As Object, e As EventArgs) Handles F10.Click
        ' Three routines run one after another on one click, in this order.
        Rastai_imones()
        CDlabel()
        Rrodykle()
    End Sub

    Private Sub F2_Click(sender As Object, e As EventArgs) Handles F2.Click
        ribu_aktas()
    End Sub
#End Region

#Region " Eksploatuojamos ir neeksploatuojamos dalies plotai "
    ''' <summary>
    ''' Each of R42 to R52 that parses as a number is added up. If R0 is numeric, the sum is scaled
    ''' by 10000, rounded and subtracted from R0. For example, 0.1234 plus 0.0500 gives 1734, and R0
    ''' "2000" shows 266. With a non-numeric R0, the raw sum is shown instead.
    ''' </summary>
    Private Sub ekspl_ploto_skirt()
        Dim ekspl As Single = 0
        ' Unlike the lines below, this relies on VB's implicit string-to-Single conversion rather
        ' than CSng.
        If IsNumeric(R42.Text) Then ekspl = R42.Text
        If IsNumeric(R43.Text) Then ekspl = ekspl + CSng(R43.Text)
        If IsNumeric(R44.Text) Then ekspl = ekspl + CSng(R44.Text)
        If IsNumeric(R45.Text) Then ekspl = ekspl + CSng(R45.Text)
        If IsNumeric(R46.Text) Then ekspl = ekspl + CSng(R46.Text)
        If IsNumeric(R47.Text) Then ekspl = ekspl + CSng(R47.Text)
        If IsNumeric(R48.Text) Then ekspl = ekspl + CSng(R48.Text)
        If IsNumeric(R49.Text) Then ekspl = ekspl + CSng(R49.Text)
        If IsNumeric(R50.Text) Then ekspl = ekspl + CSng(R50.Text)
        If IsNumeric(R51.Text) Then ekspl = ekspl + CSng(R51.Text)
        If IsNumeric(R52.Text) Then ekspl = ekspl + CSng(R52.Text)
        ' The subtraction replaces the running sum rather than adding to it, so this line must
        ' stay last.
        If IsNumeric(R0.Text) Then ekspl = CSng(R0.Text) - Math.Round((ekspl * 10000), 0)
        eksplotskirt.Text = ekspl.ToString
    End Sub


    ''' <summary>
    ''' Turns the entered whole number into a four-decimal value in R42, after dividing by 10000
    ''' (2500 gives "0.2500"). FormatNumber groups digits at 1000 and above. CInt rounds a
    ''' fractional entry first. Every change recomputes the difference field.
    ''' </summary>
    Private Sub ariama_TextChanged(sender As Object, e As EventArgs) Handles ariama.TextChanged
        If IsNumeric(ariama.Text) Then
            R42.Text = FormatNumber(CInt(ariama.Text) / 10000, 4, TriState.True)
        Else
            R42.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub

    ''' <summary>
    ''' Same conversion as for ariama, feeding R43.
    ''' </summary>
    Private Sub sodai_TextChanged(sender As Object, e As EventArgs) Handles sodai.TextChanged
        If IsNumeric(sodai.Text) Then
            R43.Text = FormatNumber(CInt(sodai.Text) / 10000, 4, TriState.True)
        Else
            R43.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub

    ''' <summary>
    ''' Same conversion as for ariama, feeding R44.
    ''' </summary>
    Private Sub pievos_TextChanged(sender As Object, e As EventArgs) Handles pievos.TextChanged
        If IsNumeric(pievos.Text) Then
            R44.Text = FormatNumber(CInt(pievos.Text) / 10000, 4, TriState.True)
        Else
            R44.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub

#End Region

End Class

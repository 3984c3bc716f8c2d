' Fills the annotation tables on one drawing layout from this form's controls. ZSPlentele looks up
' the layout named by the shared field L_ZSP and walks every entity in that layout's block. For
' each table it picks what to write by the name of the table's style, so a table is recognised by
' its style and not by its position. List tables (neighbours, owners, area parts) are first grown
' or shrunk so their data rows match the item count of the GRDATA or SDATA list view, then written
' row by row. All edits run in one transaction that is committed only if no exception reaches the
' Catch.
Imports Teigha.Geometry
Imports Teigha.DatabaseServices
Imports Teigha.Runtime
Imports Bricscad.ApplicationServices
Imports Bricscad.EditorInput


Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When its text is non-empty, it is appended to the heading cell of the Lpagrindine table as a
    ''' plan number.
    ''' </summary>
    Friend WithEvents R58 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Its text is copied unchanged into the first cell of the table styled Lpastaba.
    ''' </summary>
    Friend WithEvents R26 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' When checked, the Lplotas title and the Laktas consent sentence switch to the wording for a
    ''' land-use plan.
    ''' </summary>
    Friend WithEvents ChkBoxNaudojimoPlanas As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Layout name read by ZSPlentele; being Shared, every instance of the form sees the same
    ''' value.
    ''' </summary>
    Shared L_ZSP As String
   
    ''' <summary>
    ''' Rewrites the matching tables in place, so calling it again after the form changes refreshes
    ''' the same tables; row counts are worked out from each table's current size on every call.
    ''' </summary>
    Sub ZSPlentele()
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument

        Try
            ' If anything throws, control leaves the Using before Commit, disposing the
            ' transaction discards the partial edits, and the Catch reports the error.
            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim layid As ObjectId = LayoutManager.Current.GetLayoutId(L_ZSP)
                ' With an invalid layout id no table is touched, and the Commit below saves
                ' nothing.
                If layid.IsValid Then
                    Dim lay As Layout = tr.GetObject(layid, OpenMode.ForRead)
                    Dim blkTblRec As BlockTableRecord = tr.GetObject(lay.BlockTableRecordId, OpenMode.ForRead)

                    For Each layObjId As ObjectId In blkTblRec
                        ' The class name is read from the id, so only tables are ever opened.
                        Dim clsname As String = layObjId.ObjectClass.Name

                        If clsname = "AcDbTable" Then
                            Dim ztab As Table = tr.GetObject(layObjId, OpenMode.ForRead)
                            ' Tables are opened for read, and only the branch whose style matches
                            ' calls UpgradeOpen, so tables with other styles are never opened for
                            ' write.
                            Dim tabstyle As TableStyle = tr.GetObject(ztab.TableStyle, OpenMode.ForRead)
                            If tabstyle.Name = "Lpastaba" Then
                                ztab.UpgradeOpen()
                                ztab.Cells.Item(0, 0).TextString = R26.Text
                            End If
                            If tabstyle.Name = "Lplotas" Then
                                ztab.UpgradeOpen()
                                If ChkBoxNaudojimoPlanas.Checked = False Then
                                    ' The scale denominator comes from R1, e.g. R1 = "500" gives
                                    ' "... M 1:500".
                                    ztab.Cells.Item(0, 0).TextString = "ŽEMĖS SKLYPO PLANAS M 1:" & R1.Text
                                Else
                                    ztab.Cells.Item(0, 0).TextString = "ŽEMĖS SKLYPO NAUDOJIMO PLANAS M 1:" & R1.Text
                                End If
                                ' ChrW(178) is the superscript two, giving "m²" after the area
                                ' value.
                                ztab.Cells.Item(1, 0).TextString = "Žemės sklypo plotas " & R0.Text & " m" & ChrW(178)

                            End If
                            If tabstyle.Name = "Lkadastro" Then
                                ztab.UpgradeOpen()
                                ztab.Cells.Item(0, 3).TextString = R7.Text
                                ' ddd is the number of single-character cells: 12 by default, 8
                                ' when NumUpDown_SklypaSkiria is above zero.
                                Dim jj As Integer, ste As Integer, ddd As Integer = 12
                                If NumUpDown_SklypaSkiria.Value > 0 Then ddd = 8
                                ' Example: R8 = "1234567890" with ddd = 12 fills columns 3 to 12
                                ' with one digit each, and columns 13 and 14 get "" because Mid
                                ' returns an empty string past the end, which clears leftovers
                                ' from a longer earlier value; with ddd = 8 only columns 3 to 10
                                ' are written.
                                For ste = 1 To ddd
                                    ztab.Cells.Item(2, 2 + ste).TextString = Mid(R8.Text, ste, 1)
                                Next
                            End If
                            If tabstyle.Name = "Ladresas" Then
                                ztab.UpgradeOpen()
                                ztab.Cells.Item(0, 1).TextString = funkcijos.savivtext(R15.Text)
                                ztab.Cells.Item(1, 1).TextString = R14.Text
                                ztab.Cells.Item(2, 1).TextString = CStr(funkcijos.GyvViet(R13.Text, R12.Text, R11.Text, ChkBox_YraViensedis.Checked))
                                ztab.Cells.Item(3, 1).TextString = R10.Text
                            End If
                            If tabstyle.Name = "Lgretimybe" Then
                                Dim jj As Integer, ste As Integer, count As Integer
                                ztab.UpgradeOpen()
                                count = GRDATA.Items.Count
                                ' Row 0 is the header, so skaicius is the number of data rows
                                ' already present.
                                Dim skaicius As Integer = ztab.Rows.Count - 1
                                If count > skaicius Then
                                    Dim insertrow As Integer = ztab.Rows.Count
                                    ' Inserting at Rows.Count appends below the last row, at
                                    ' height 5.33; the new rows get the "_DATA" style so they
                                    ' match the existing data rows.
                                    ztab.InsertRows(insertrow, 5.33, count - skaicius)
                                    For sas As Integer = insertrow To ztab.Rows.Count - 1
                                        ztab.Rows.Item(sas).Style = "_DATA"
                                    Next
                                Else
                                    If count < skaicius Then
                                        ' Rows.Count - skaicius is always 1 here, the first data
                                        ' row. Example: 6 rows and 3 items give skaicius = 5, so 2
                                        ' rows are removed from row 1, leaving the header plus 3
                                        ' rows.
                                        ztab.DeleteRows(ztab.Rows.Count - skaicius, skaicius - count)
                                    End If
                                End If
                                ste = 0
                                ' ste starts at 1, so item n is written to row n, just below the
                                ' header.
                                For Each pp As ListViewItem In GRDATA.Items
                                    ste = ste + 1
                                    ztab.Cells.Item(ste, 0).TextString = pp.SubItems(1).Text
                                    ztab.Cells.Item(ste, 1).TextString = pp.SubItems(2).Text

                                    ' The cell is cleared first so it ends up empty when both
                                    ' subitem 3 and subitem 6 are empty.
                                    ztab.Cells.Item(ste, 2).TextString = ""
                                    ' Example: subitem 3 = "A" and subitem 6 = "12" give "A (proj.
                                    ' Nr. 12)"; with only subitem 6 set the cell reads "Proj. Nr.
                                    ' 12".
                                    If pp.SubItems(3).Text.Length > 0 Then
                                        ztab.Cells.Item(ste, 2).TextString = pp.SubItems(3).Text
                                        If pp.SubItems(6).Text.Length > 0 Then
                                            ztab.Cells.Item(ste, 2).TextString = pp.SubItems(3).Text & " (proj. Nr. " & pp.SubItems(6).Text & ")"
                                        End If
                                    Else
                                        If pp.SubItems(6).Text.Length > 0 Then ztab.Cells.Item(ste, 2).TextString = "Proj. Nr. " & pp.SubItems(6).Text
                                    End If
                                Next
                            End If
                            If tabstyle.Name = "Laktas" Then
                                ztab.UpgradeOpen()
                                Dim ste As Integer
                                If ChkBoxNaudojimoPlanas.Checked = False Then
                                    ' A parsable date is formatted with literal "m.", "mėn." and
                                    ' "d." markers, and the month name comes from the current
                                    ' culture; otherwise the sentence keeps a run of spaces where
                                    ' the date would go.
                                    If IsDate(R30.Text) Then
                                        Dim aktasd As Date = R30.Text
                                        ztab.Cells.Item(0, 0).TextString = "Su pagal " & aktasd.ToString("yyyy 'm'. MMMM 'mėn'. dd 'd'.") & " atliktą žemės sklypo ribų paženklinimą-parodymą parengtame žemės sklypo plane išbraižytomis ribomis ir apskaičiuotu žemės sklypo plotu sutinku."
                                    Else
                                        ztab.Cells.Item(0, 0).TextString = "Su pagal                            atliktą žemės sklypo ribų paženklinimą-parodymą parengtame žemės sklypo plane išbraižytomis ribomis ir apskaičiuotu žemės sklypo plotu sutinku."
                                    End If
                                Else
                                    ztab.Cells.Item(0, 0).TextString = "Su nustatytomis žemės sklypo dalimis ir jų plotais sutinku."
                                End If
                            End If
                            If tabstyle.Name = "Lsavininkai" Then
                                Dim jj As Integer, ste As Integer, count As Integer, papildome As Integer = 0
                                ztab.UpgradeOpen()
                                ' All merges are undone first, including column-0 merges made by
                                ' an earlier run in the loop below, so resizing and writing start
                                ' from separate cells.
                                ztab.UnmergeCells(ztab.Cells)
                                count = SDATA.Items.Count
                                ' Same resize rule as the neighbour table: row 0 is the header,
                                ' and surplus rows are deleted starting at row 1.
                                Dim skaicius As Integer = ztab.Rows.Count - 1
                                If count > skaicius Then
                                    Dim insertrow As Integer = ztab.Rows.Count
                                    ztab.InsertRows(insertrow, 5.33, count - skaicius)
                                    For sas As Integer = insertrow To ztab.Rows.Count - 1
                                        ztab.Rows.Item(sas).Style = "_DATA"
                                    Next
                                Else
                                    If count < skaicius Then
                                        ztab.DeleteRows(ztab.Rows.Count - skaicius, skaicius - count)
                                    End If
                                End If
                                ' papildome counts the extra rows inserted inside the loop, so
                                ' item ste is written at row ste + papildome.
                                papildome = 0
                                ste = 0
                                For Each pp As ListViewItem In SDATA.Items
                                    ste = ste + 1
                                    ' Column 0 takes subitem 8 (plus 10 when set), otherwise
                                    ' subitem 12 (plus 14 when set); when both 8 and 12 are empty,
                                    ' the cell keeps its old text.
                                    If pp.SubItems(8).Text.Length > 0 Then
                                        ztab.Cells.Item(ste + papildome, 0).TextString = pp.SubItems(8).Text
                                        If pp.SubItems(10).Text.Length > 0 Then ztab.Cells.Item(ste + papildome, 0).TextString = pp.SubItems(8).Text & " " & pp.SubItems(10).Text
                                    Else
                                        If pp.SubItems(12).Text.Length > 0 Then
                                            ztab.Cells.Item(ste + papildome, 0).TextString = pp.SubItems(12).Text
                                            If pp.SubItems(14).Text <> "" Then ztab.Cells.Item(ste + papildome, 0).TextString = pp.SubItems(12).Text & " " & pp.SubItems(14).Text
                                        End If
                                    End If
                                    ' With a single item, column 0 is blanked whatever the lines
                                    ' above wrote.
                                    If count = 1 Then ztab.Cells.Item(ste + papildome, 0).TextString = ""

                                    ' When subitem 2 is non-empty, column 1 gets subitems 2, 3 and
                                    ' 4 joined by spaces, or subitem 20 plus the representative
                                    ' from subitem 16 when 16 is set.
                                    If pp.SubItems(2).Text.Length > 0 Then
                                        If pp.SubItems(16).Text.Length = 0 Then
                                            ztab.Cells.Item(ste + papildome, 1).TextString = pp.SubItems(2).Text & " " & pp.SubItems(3).Text & " " & pp.SubItems(4).Text
                                        Else
                                            ztab.Cells.Item(ste + papildome, 1).TextString = pp.SubItems(20).Text & " įgaliotasis asmuo " & pp.SubItems(16).Text
                                        End If
                                    Else
                                        If pp.SubItems(16).Text.Length = 0 Then
                                            ztab.Cells.Item(ste + papildome, 1).TextString = pp.SubItems(4).Text
                                            ' A second name in subitem 6 gets its own row: one row
                                            ' is inserted below, subitem 6 goes to its column 1,
                                            ' and column 0 is merged over both rows. Example:
                                            ' items A (with subitem 6) and B put A in row 1 and
                                            ' its extra row in row 2, merged in column 0;
                                            ' papildome becomes 1, so B goes to row 3. These extra
                                            ' rows were not counted in the resize above.
                                            If pp.SubItems(6).Text.Length > 0 Then
                                                papildome = papildome + 1
                                                ztab.InsertRows(ste + papildome, 5.33, 1)
                                                ztab.Rows.Item(ste + papildome).Style = "_DATA"
                                                ztab.Cells.Item(ste + papildome, 1).TextString = pp.SubItems(6).Text
                                                Dim minr As CellRange = CellRange.Create(ztab, ste + papildome - 1, 0, ste + papildome, 0)
                                                ztab.MergeCells(minr)
                                            End If
                                        Else
                                            ' With a representative, subitems 21 and 22 are joined
                                            ' by "ir" on one row instead of using an extra row.
                                            If pp.SubItems(6).Text.Length > 0 Then
                                                ztab.Cells.Item(ste + papildome, 1).TextString = pp.SubItems(21).Text & " ir " & pp.SubItems(22).Text & " įgaliotasis asmuo " & pp.SubItems(16).Text
                                            Else
                                                ztab.Cells.Item(ste + papildome, 1).TextString = pp.SubItems(21).Text & " įgaliotasis asmuo " & pp.SubItems(16).Text
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                            If tabstyle.Name = "Lpagrindine" Then
                                ztab.UpgradeOpen()
                                Dim buvszyma As String = VeiklosRekvizitai_ZSP()
                                ' Example: R58 = "7" appends ", plano Nr. 7" to the heading text.
                                If R58.Text.Length > 0 Then buvszyma = buvszyma & ", plano Nr. " & R58.Text

                                ztab.Cells.Item(0, 0).TextString = buvszyma
                                ' The three ranges cover rows 3 and 4 of columns 1 to 3. They are
                                ' unmerged so the two rows can be written separately, and they are
                                ' merged again below only when both rows name the same person.
                                Dim ststr As CellRange = CellRange.Create(ztab, 3, 1, 4, 1)
                                Dim stvard As CellRange = CellRange.Create(ztab, 3, 2, 4, 2)
                                Dim stparas As CellRange = CellRange.Create(ztab, 3, 3, 4, 3)

                                ztab.UnmergeCells(ststr)
                                ztab.UnmergeCells(stvard)
                                ztab.UnmergeCells(stparas)

                                If I1.Checked = True Then
                                    ' The first letter of I8 is uppercased. An empty I8 makes
                                    ' Substring throw, so the Catch shows the error and nothing is
                                    ' committed.
                                    ztab.Cells.Item(3, 0).TextString = UCase(I8.Text.Substring(0, 1)) & I8.Text.Substring(1)
                                    ztab.Cells.Item(3, 2).TextString = I9.Text
                                    ztab.Cells.Item(3, 3).TextString = R29.Text

                                    ztab.Cells.Item(4, 0).TextString = "Matininkas"
                                    ' When I9 equals I10, rows 3 and 4 are merged in columns 1 to
                                    ' 3 so the name and R29 appear once across both rows, while
                                    ' row 4 column 0 keeps "Matininkas".
                                    If I9.Text = I10.Text Then
                                        ztab.MergeCells(ststr)
                                        ztab.MergeCells(stvard)
                                        ztab.MergeCells(stparas)
                                    Else
                                        ztab.Cells.Item(4, 2).TextString = I10.Text
                                        ztab.Cells.Item(4, 3).TextString = R29.Text
                                    End If
                                Else
                                    ' Unchecked, there is a single surveyor row using I10, and row
                                    ' 4 is cleared.
                                    ztab.Cells.Item(3, 0).TextString = "Matininkas"
                                    ztab.Cells.Item(3, 2).TextString = I10.Text
                                    ztab.Cells.Item(3, 3).TextString = R29.Text

                                    ztab.Cells.Item(4, 0).TextString = ""
                                    ztab.Cells.Item(4, 2).TextString = ""
                                    ztab.Cells.Item(4, 3).TextString = ""
                                End If
                                ztab.Cells.Item(5, 0).TextString = "Matininko kvalifikacijos pažymėjimo Nr. " & I12.Text
                            End If
                            If tabstyle.Name = "Lnplotas" Then
                                Dim jj As Integer, ste As Integer, papildome As Integer = 0, count As Integer

                                ztab.UpgradeOpen()
                                count = SDATA.Items.Count
                                'nagrinėjam naujų eilučių skaičių palygindami su senu eilučių kiekiu
                                Dim skaicius As Integer = ztab.Rows.Count - 4
                                If count > skaicius Then
                                    Dim insertrow As Integer = ztab.Rows.Count
                                    ztab.InsertRows(insertrow, 5.33, count - skaicius)
                                    For sas As Integer = insertrow To ztab.Rows.Count - 1
                                        ztab.Rows.Item(sas).Style = "_DATA"
                                    Next
                                Else
                                    If count < skaicius Then
                                        ' Four header rows make the delete start at row 4.
                                        ' Example: 7 rows and 1 item give skaicius = 3, so 2 rows
                                        ' are removed from row 4, leaving 5 rows.
                                        ztab.DeleteRows(ztab.Rows.Count - skaicius, skaicius - count)
                                    End If
                                End If
                                ste = 0
                                For Each pp As ListViewItem In SDATA.Items
                                    ste = ste + 1
                                    For jj = 0 To ztab.Columns.Count - 1
                                        ' Column jj reads subitem jj + 8, so every SDATA item
                                        ' needs at least 8 + column-count subitems. A shorter item
                                        ' throws, the Catch reports it, and nothing is committed.
                                        ' Empty values are shown as "-".
                                        ztab.Cells.Item(ste + 3, jj).TextString = pp.SubItems(jj + 8).Text
                                        If pp.SubItems(jj + 8).Text = "" Then
                                            ztab.Cells.Item(ste + 3, jj).TextString = "-"
                                        End If
                                    Next
                                Next
                            End If

                        End If
                    Next
                End If
                tr.Commit()
            End Using
        Catch ex As System.Exception
            ' The message shows ex.ToString, stack trace included. The exception is not rethrown,
            ' so the caller carries on after the box closes.
            MsgBox("Klaida užpildant žemės sklypo plano lenteles:" & vbLf & ex.ToString, vbCritical, "Klaida!")
        End Try
    End Sub

End Class

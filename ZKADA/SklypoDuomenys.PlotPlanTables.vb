' Fills the annotation tables on the layout named by L_ZSP with values from this form. One
' transaction opens that layout's block table record and walks every entity in it, keeping only
' AutoCAD tables. Each table's style name picks which block of code writes it: Lpastaba, Lplotas,
' Lkadastro, Ladresas, Lgretimybe, Laktas, Lsavininkai, Lpagrindine or Lnplotas. Tables with any
' other style are left untouched. The list-driven tables first add or remove "_DATA" rows so their
' data rows match the item count of GRDATA or SDATA, then write one row per item. The transaction
' is committed only after all tables are written, so an exception anywhere aborts every change and
' is reported in a message box.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging

#Disable Warning IDE1006 ' Naming Styles
Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only by the Lpagrindine table: when it holds text, it is appended to the heading as ",
    ''' plano Nr. " plus that text.
    ''' </summary>
    Friend WithEvents R58 As TextBox

#Enable Warning IDE1006 ' Naming Styles

#Region "ZSP lentele"

	''' <summary>
	''' Call this after the form fields and the GRDATA and SDATA lists are filled. Running it again
	''' recomputes every cell and row count, so repeated calls converge on the current form data
	''' rather than piling up rows.
	''' </summary>
	Public Sub ZSPlentele()
        Dim adb As Database = HostApplicationServices.WorkingDatabase
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Try
            'modifikuojame lentele Layout'e ZSP planas
            ' Start a transaction
            Using acTrans As Transaction = adb.TransactionManager.StartTransaction()

                Dim acObjIdDict As ObjectId
                ' If the layout named by L_ZSP does not exist, the returned id is not valid, so
                ' nothing is written but the empty transaction is still committed.
                acObjIdDict = LayoutManager.Current.GetLayoutId(L_ZSP)
                Dim nr, i, iv, m, pos As Integer
                Dim txt As String

                If acObjIdDict.IsValid Then
                    Dim acLayout As Layout = acTrans.GetObject(acObjIdDict, OpenMode.ForRead)
                    Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                    Dim objID As ObjectId
                    ' The layout's own block table record holds the layout's entities, so only
                    ' tables drawn on that layout are visited.
                    For Each objID In acBlkTblRec
                        If objID.ObjectClass.Name = "AcDbTable" Then
                            Dim lines As Table
                            lines = acTrans.GetObject(objID, OpenMode.ForRead)
                            ' Style names are compared exactly and each table falls into at most
                            ' one branch, since the names all differ.
                            Dim tStyle As TableStyle = acTrans.GetObject(lines.TableStyle, OpenMode.ForRead)

                            If tStyle.Name = "Lpastaba" Then
                                ' Objects are opened for read while scanning and upgraded only for
                                ' tables that will actually be changed.
                                lines.UpgradeOpen()
                                lines.Cells(0, 0).TextString = R26.Text
                            End If

                            If tStyle.Name = "Lplotas" Then
                                lines.UpgradeOpen()
                                If ChkBoxNaudojimoPlanas.Checked = False Then
                                    lines.Cells(0, 0).TextString = "ŽEMĖS SKLYPO PLANAS M 1:" & R1.Text
                                Else
                                    lines.Cells(0, 0).TextString = "ŽEMĖS SKLYPO NAUDOJIMO PLANAS M 1:" & R1.Text
                                End If
                                lines.Cells(1, 0).TextString = "Žemės sklypo plotas " & R0.Text & " m²"
                            End If

                            If tStyle.Name = "Lkadastro" Then
                                lines.UpgradeOpen()
                                lines.Cells(0, 3).TextString = R7.Text
                                ' Twelve cells are filled by default and eight when
                                ' NumUpDown_SklypaSkiria is above zero. The cells start at column
                                ' 3 of row 2.
                                nr = 12
                                If NumUpDown_SklypaSkiria.Value > 0 Then nr = 8
                                For i = 1 To nr
                                    ' Mid returns an empty string past the end of the text, so a
                                    ' short value blanks the leftover cells. For example, "1234"
                                    ' with eight cells fills columns 3–6 and clears columns 7–10.
                                    lines.Cells(2, 2 + i).TextString = Mid(R8.Text, i, 1)
                                Next
                            End If

                            If tStyle.Name = "Ladresas" Then
                                lines.UpgradeOpen()
                                lines.Cells(0, 1).TextString = savivtext(R15.Text)
                                lines.Cells(1, 1).TextString = R14.Text
                                lines.Cells(2, 1).TextString = GyvViet(R13.Text, R12.Text, R11.Text, ChkBox_YraViensedis.Checked)
                                lines.Cells(3, 1).TextString = R10.Text
                            End If

                            If tStyle.Name = "Lgretimybe" Then
                                lines.UpgradeOpen()
                                nr = GRDATA.Items.Count
                                ' Row 0 is the header, so m counts the existing data rows.
                                m = lines.Rows.Count - 1
                                If nr > m Then
                                    pos = lines.Rows.Count
                                    ' Missing rows are appended at the end with height 5.33 and
                                    ' given the "_DATA" row style. For example, 4 rows (m = 3) and
                                    ' 5 items add 2 rows at index 4, and rows 4 and 5 are
                                    ' restyled.
                                    lines.InsertRows(pos, 5.33, nr - m)
                                    For i = pos To lines.Rows.Count - 1
                                        lines.Rows.Item(i).Style = "_DATA"
                                    Next
                                ElseIf nr < m Then
                                    ' Rows.Count - m is always 1 here, so surplus rows are removed
                                    ' starting from the first data row. For example, 6 rows and 2
                                    ' items delete 3 rows from row 1, leaving the header plus 2
                                    ' rows.
                                    lines.DeleteRows(lines.Rows.Count - m, m - nr)
                                End If

                                i = 0
                                For Each ListI As ListViewItem In GRDATA.Items
                                    i = i + 1
                                    ' Each GRDATA item must have at least seven subitems; a
                                    ' shorter item throws, and the whole transaction is rolled
                                    ' back through the Catch.
                                    lines.Cells(i, 0).TextString = ListI.SubItems(1).Text  'NR(sugretintas)
                                    lines.Cells(i, 1).TextString = ListI.SubItems(2).Text  'Zemes kad.nr.
                                    ' Column 2 is cleared first so stale text does not survive. It
                                    ' then becomes "A (proj. Nr. 5)" when subitems 3 and 6 are "A"
                                    ' and "5", "Proj. Nr. 5" when only subitem 6 is set, and stays
                                    ' empty when neither is set.
                                    lines.Cells(i, 2).TextString = ""  'Daugiau info
                                    If ListI.SubItems(3).Text.Length > 0 Then
                                        lines.Cells(i, 2).TextString = ListI.SubItems(3).Text
                                        If ListI.SubItems(6).Text.Length > 0 Then
                                            lines.Cells(i, 2).TextString = ListI.SubItems(3).Text & " (proj. Nr. " & ListI.SubItems(6).Text & ")"
                                        End If
                                    Else
                                        If ListI.SubItems(6).Text.Length > 0 Then
                                            lines.Cells(i, 2).TextString = "Proj. Nr. " & ListI.SubItems(6).Text  'Nases nr.
                                        End If
                                    End If
                                Next
                            End If

                            If tStyle.Name = "Laktas" Then
                                lines.UpgradeOpen()
                                If ChkBoxNaudojimoPlanas.Checked = False Then
                                    ' When R30 is not a date, a blank gap is left in the sentence
                                    ' for the date to be written in by hand.
                                    If IsDate(R30.Text) Then
                                        Dim dData As Date = CDate(R30.Text)
                                        ' The month name comes from MMMM under the current
                                        ' culture. The literal words m., mėn. and d. are quoted,
                                        ' so they are not read as format codes.
                                        lines.Cells(0, 0).TextString = "Su pagal " & dData.ToString("yyyy 'm'. MMMM 'mėn'. dd 'd'.") & " atliktą žemės sklypo ribų paženklinimą-parodymą parengtame žemės sklypo plane išbraižytomis ribomis ir apskaičiuotu žemės sklypo plotu sutinku."
                                    Else
                                        lines.Cells(0, 0).TextString = "Su pagal                            atliktą žemės sklypo ribų paženklinimą-parodymą parengtame žemės sklypo plane išbraižytomis ribomis ir apskaičiuotu žemės sklypo plotu sutinku."
                                    End If
                                Else
                                    lines.Cells(0, 0).TextString = "Su nustatytomis žemės sklypo dalimis ir jų plotais sutinku."
                                End If
                            End If

                            If tStyle.Name = "Lsavininkai" Then
                                lines.UpgradeOpen()
                                ' Merges made by a previous run at the second-owner rows are
                                ' undone first, so the row resizing and indexing below work on
                                ' plain cells.
                                lines.UnmergeCells(lines.Cells) 'unmerge all cells
                                nr = SDATA.Items.Count
                                m = lines.Rows.Count - 1
                                If nr > m Then
                                    pos = lines.Rows.Count
                                    lines.InsertRows(pos, 5.33, nr - m)
                                    For i = pos To lines.Rows.Count - 1
                                        lines.Rows.Item(i).Style = "_DATA"
                                    Next
                                ElseIf nr < m Then
                                    lines.DeleteRows(lines.Rows.Count - m, m - nr)
                                End If

                                ' iv counts the extra rows already inserted for second owners.
                                ' Item i is therefore written at row i + iv, which shifts every
                                ' later item down by one for each earlier second owner.
                                iv = 0
                                i = 0
                                For Each ListI As ListViewItem In SDATA.Items
                                    i = i + 1
                                    If ListI.SubItems(8).Text.Length > 0 Then  'juridiniai
                                        lines.Cells(i + iv, 0).TextString = ListI.SubItems(8).Text 'vardas
                                        If ListI.SubItems(10).Text.Length > 0 Then
                                            lines.Cells(i + iv, 0).TextString = ListI.SubItems(8).Text & " " & ListI.SubItems(10).Text 'pavarde
                                        End If
                                    Else
                                        If ListI.SubItems(12).Text.Length > 0 Then 'fiziniai
                                            lines.Cells(i + iv, 0).TextString = ListI.SubItems(12).Text 'vardas
                                            If ListI.SubItems(14).Text <> "" Then
                                                lines.Cells(i + iv, 0).TextString = ListI.SubItems(12).Text & " " & ListI.SubItems(14).Text 'pavarde
                                            End If
                                        End If
                                    End If
                                    ' With a single owner, column 0 is cleared after being filled,
                                    ' so the name only appears when there are two or more items.
                                    If nr = 1 Then lines.Cells(i + iv, 0).TextString = ""  'tikrina duomenu sutikima

                                    ' A nonempty subitem 2 selects the first layout of column 1.
                                    ' It joins subitems 2, 3 and 4 with spaces, or when subitem 16
                                    ' is set it writes subitem 20 followed by the
                                    ' authorised-person phrase and subitem 16.
                                    If ListI.SubItems(2).Text.Length > 0 Then 'juridiniai
                                        If ListI.SubItems(16).Text.Length = 0 Then
                                            lines.Cells(i + iv, 1).TextString = ListI.SubItems(2).Text & " " & ListI.SubItems(3).Text & " " & ListI.SubItems(4).Text 'pilnas pavadinimas
                                        Else
                                            lines.Cells(i + iv, 1).TextString = ListI.SubItems(20).Text & " įgaliotasis asmuo " & ListI.SubItems(16).Text  'igaliotinio vardas pavarde
                                        End If
                                    Else
                                        If ListI.SubItems(16).Text.Length = 0 Then
                                            lines.Cells(i + iv, 1).TextString = ListI.SubItems(4).Text 'pavarde
                                            If ListI.SubItems(6).Text.Length > 0 Then '2 savininkas
                                                iv = iv + 1
                                                ' The extra row is inserted directly below the
                                                ' current one, pushing later rows down. The table
                                                ' therefore ends with one more row than SDATA has
                                                ' items for each second owner.
                                                lines.InsertRows(i + iv, 5.33, 1)
                                                lines.Rows.Item(i + iv).Style = "_DATA"
                                                lines.Cells(i + iv, 1).TextString = ListI.SubItems(6).Text
                                                Dim rng1 As CellRange = CellRange.Create(lines, i + iv - 1, 0, i + iv, 0)
                                                ' Column 0 of the owner's row and the inserted row
                                                ' are merged so one name cell spans both owners.
                                                lines.MergeCells(rng1)
                                            End If
                                        Else
                                            If ListI.SubItems(6).Text.Length > 0 Then 'jeigu sutuoktiniai
                                                lines.Cells(i + iv, 1).TextString = ListI.SubItems(21).Text & " ir " & ListI.SubItems(22).Text & " įgaliotasis asmuo " & ListI.SubItems(16).Text
                                            Else
                                                lines.Cells(i + iv, 1).TextString = ListI.SubItems(21).Text & " įgaliotasis asmuo " & ListI.SubItems(16).Text 'igaliotinio vardas pavarde
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                            If tStyle.Name = "Lpagrindine" Then
                                lines.UpgradeOpen()
                                txt = VeiklosRekvizitai_ZSP()
                                ' The base text returned by VeiklosRekvizitai_ZSP is used as is;
                                ' only the plan-number suffix depends on this form.
                                If R58.Text.Length > 0 Then txt = txt & ", plano Nr. " & R58.Text
                                lines.Cells(0, 0).TextString = txt
                                Dim rng01 As CellRange = CellRange.Create(lines, 3, 1, 4, 1)
                                Dim rng02 As CellRange = CellRange.Create(lines, 3, 2, 4, 2)
                                Dim rng03 As CellRange = CellRange.Create(lines, 3, 3, 4, 3)
                                ' Columns 1–3 of rows 3 and 4 are unmerged before writing so row 4
                                ' can receive its own values. They are merged again only when both
                                ' names match.
                                lines.UnmergeCells(rng01)
                                lines.UnmergeCells(rng02)
                                lines.UnmergeCells(rng03)
                                If I1.Checked Then
                                    ' Only the first character of I8 is capitalised. An empty I8
                                    ' makes Substring throw, which aborts the whole update.
                                    lines.Cells(3, 0).TextString = UCase(I8.Text.Substring(0, 1)) & I8.Text.Substring(1)
                                    lines.Cells(3, 2).TextString = I9.Text
                                    lines.Cells(3, 3).TextString = R29.Text
                                    lines.Cells(4, 0).TextString = "Matininkas"
                                    ' When I9 and I10 hold the same name, rows 3 and 4 collapse
                                    ' into one merged entry. Otherwise row 4 lists I10 with the
                                    ' same R29 value as row 3.
                                    If I9.Text = I10.Text Then 'jeigu vardas - surandamas atlikes darbus
                                        lines.MergeCells(rng01)
                                        lines.MergeCells(rng02)
                                        lines.MergeCells(rng03)
                                    Else
                                        lines.Cells(4, 2).TextString = I10.Text
                                        lines.Cells(4, 3).TextString = R29.Text
                                    End If
                                Else
                                    ' Without I1 checked, only one person line is shown and row 4
                                    ' is cleared so earlier values do not remain.
                                    lines.Cells(3, 0).TextString = "Matininkas"
                                    lines.Cells(3, 2).TextString = I10.Text
                                    lines.Cells(3, 3).TextString = R29.Text
                                    lines.Cells(4, 0).TextString = ""
                                    lines.Cells(4, 2).TextString = ""
                                    lines.Cells(4, 3).TextString = ""
                                End If
                                lines.Cells(5, 0).TextString = "Matininko kvalifikacijos pažymėjimo Nr. " & I12.Text
                            End If

                            If tStyle.Name = "Lnplotas" Then
                                lines.UpgradeOpen()
                                nr = SDATA.Items.Count
                                ' This table has four header rows, so data starts at row 4 and any
                                ' surplus rows are deleted from row 4 onward.
                                m = lines.Rows.Count - 4
                                If nr > m Then
                                    pos = lines.Rows.Count
                                    lines.InsertRows(pos, 5.33, nr - m)
                                    For i = pos To lines.Rows.Count - 1
                                        lines.Rows.Item(i).Style = "_DATA"
                                    Next
                                ElseIf nr < m Then
                                    lines.DeleteRows(lines.Rows.Count - m, m - nr)
                                End If
                                i = 0
                                For Each ListI As ListViewItem In SDATA.Items
                                    i = i + 1
                                    ' Column c takes SubItems(c + 8), and an empty value is shown
                                    ' as "-". For example, a three-column table reads subitems 8,
                                    ' 9 and 10, so every SDATA item needs at least 8 plus the
                                    ' column count of subitems.
                                    For iv = 0 To lines.Columns.Count - 1
                                        lines.Cells(i + 3, iv).TextString = ListI.SubItems(iv + 8).Text
                                        If ListI.SubItems(iv + 8).Text = "" Then lines.Cells(i + 3, iv).TextString = "-"
                                    Next

                                Next
                            End If

                        End If
                    Next
                End If
                ' Commit happens once after every table is written. If the Using block is left by
                ' an exception, the transaction is disposed without commit and all edits are
                ' discarded.
                acTrans.Commit()
            End Using
        Catch ex As System.Exception
            ' The full exception text, including the stack trace, is shown to the user; the error
            ' is not rethrown.
            MsgBox("Klaida užpildant žemės sklypo plano lenteles:" & vbLf & ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try


    End Sub

#End Region

End Class

' Fills the tables on two paper-space layouts of the active drawing with values taken from this
' form's controls. KDlentele first finds the layout named by L_KD1 and walks its block record. For
' each table there, it decides what to write from the name of the table's style. It then does the
' same for the layout named by L_KD2, where the KD2, KD3 and KD4 tables are grown or shrunk to fit
' their data before their rows are written. All edits run in one transaction that is committed at
' the end, so a failure anywhere leaves both layouts unchanged and is reported in a message box.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices

Imports Autodesk.AutoCAD.Runtime

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

#Region "KD1 KD2 KD3 KD4 KD5 KD7 KD8 KD9 KD10 KD15"
    ''' <summary>
    ''' Tables are picked by style name, not by position, and each style check below is a separate
    ''' If. A table whose style matches none of the names is left as is, and tables sharing a style
    ''' all receive the same values. The names KD2–KD4 mean different tables on each layout, because
    ''' the two layouts are handled by separate loops with their own cases.
    ''' </summary>
    Private Sub KDlentele()
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database
        Dim sk As String = I17.Text

        Try
            ' Everything after this runs inside one transaction; if an exception leaves the Using
            ' block before Commit, disposing the transaction discards every change made to either
            ' layout.
            Using tr As Transaction = db.TransactionManager.StartTransaction() ' Start transaction

                ' Open Layout
                Dim layoutMan As LayoutManager = LayoutManager.Current
                Dim layoutid As ObjectId = layoutMan.GetLayoutId(L_KD1)

                ' When no layout has the L_KD1 name the id is not valid, and the whole
                ' first-layout section is skipped without error.
                If layoutid.IsValid Then
                    Dim layout As Layout = tr.GetObject(layoutid, OpenMode.ForRead), block As BlockTableRecord
                    block = tr.GetObject(layout.BlockTableRecordId, OpenMode.ForRead)

                    For Each id As ObjectId In block
                        ' Comparing the runtime class name lets non-table entities be passed over
                        ' without opening them.
                        If id.ObjectClass.Name = "AcDbTable" Then
                            ' The table is opened read-only first and only upgraded to write when
                            ' its style name matches one of the cases below.
                            Dim ent As Table = tr.GetObject(id, OpenMode.ForRead), style As TableStyle = tr.GetObject(ent.TableStyle, OpenMode.ForRead)

                            If style.Name = "KD1" Then
                                ent.UpgradeOpen()
                                ent.Cells(0, 0).TextString = VeiklosRekvizitai(True, True, False)
                                ent.Cells(3, 1).TextString = R74.Text
                                ent.Cells(3, 2).TextString = " Nr. " + R34.Text
                                ent.Cells(5, 1).TextString = sk
                            End If

                            If style.Name = "KD2" Then
                                ent.UpgradeOpen()
                                ent.Cells(0, 2).TextString = R7.Text
                                ' Row 1 holds one character per cell starting at column 3: twelve
                                ' cells normally, eight when NumUpDown_SklypaSkiria is above zero.
                                ' Mid returns an empty string past the end of the text, so with R8
                                ' = "12345" and LL = 8, columns 3–7 get the digits and columns
                                ' 8–10 are blanked.
                                Dim LL As Integer = 12
                                If NumUpDown_SklypaSkiria.Value > 0 Then LL = 8
                                For i = 1 To LL
                                    ent.Cells(1, 2 + i).TextString = Mid(R8.Text, i, 1)
                                Next
                            End If

                            If style.Name = "KD3" Then
                                ent.UpgradeOpen()
                                ent.Cells(0, 1).TextString = funkcijos.savivtext(R15.Text)
                                ent.Cells(1, 1).TextString = R14.Text
                                ent.Cells(2, 1).TextString = funkcijos.GyvViet(R13.Text, R12.Text, R11.Text, ChkBox_YraViensedis.Checked)
                                ent.Cells(3, 1).TextString = R10.Text
                            End If

                            If style.Name = "KD4" Then
                                ent.UpgradeOpen()
                                ' Substring(6) drops the first six characters of R36 and R37; a
                                ' text shorter than six characters throws, which ends in the Catch
                                ' and cancels the whole fill.
                                Dim n1 As String = R36.Text.Substring(6), v As String = R37.Text.Substring(6)
                                ' When both parts are filled, v becomes the R37 remainder with the
                                ' PagrBudoPlotas area in brackets, then \P (an MText paragraph
                                ' break) and the R17 remainder with the R18 area, e.g. "X (120
                                ' m²)\PY (30 m²)". The R19/R20 pair adds a further paragraph the
                                ' same way, independently of the first pair.
                                If R17.Text.Length > 0 And R18.Text.Length > 0 Then v += " (" + PagrBudoPlotas().ToString + " m²)\P" + R17.Text.Substring(6) + " (" + R18.Text + " m²)"
                                If R19.Text.Length > 0 And R20.Text.Length > 0 Then v += "\P" + R19.Text.Substring(6) + " (" + R20.Text + " m²)"
                                ent.Rows(0).Height = 6.05
                                ent.Rows(1).Height = 6.05
                                ent.Cells(0, 1).TextString = n1
                                ' With BudasNepildomas checked the cell is cleared even though v
                                ' was built.
                                If BudasNepildomas.Checked Then
                                    ent.Cells(1, 1).TextString = ""
                                Else
                                    ent.Cells(1, 1).TextString = v
                                End If

                            End If

                            If style.Name = "KD5" Then
                                ent.UpgradeOpen()
                                ' R0 is converted with CInt and divided by 10000, then shown with
                                ' four decimals and no digit grouping: R0 = "12345" gives
                                ' "1.2345". Non-numeric text makes CInt throw, which aborts the
                                ' whole fill through the Catch.
                                ent.Cells(1, 11).TextString = FormatNumber(CInt(R0.Text) / 10000, 4, TriState.True, TriState.False, TriState.False)
                                ' All thirteen cells of row 5 are reset to "-" first, so a field
                                ' left empty below keeps the dash rather than a value from an
                                ' earlier run.
                                For c2 As Integer = 0 To 12
                                    ent.Cells(5, c2).TextString = "-"
                                Next
                                ' Empty or non-numeric text reads as 0, so a blank field
                                ' adds nothing to the sum. A total of 0 shows "-".
                                Dim vv As Single = ha_reiksme(R42.Text) + ha_reiksme(R43.Text) + ha_reiksme(R44.Text)
                                ' Only R42–R44 enter the column 0 total, e.g. 0.12, 0.5 and blank
                                ' give "0.6200"; R45–R53 are copied to their cells but not added.
                                If vv > 0 Then
                                    ent.Cells(5, 0).TextString = Format(vv, "0.0000")
                                Else
                                    ent.Cells(5, 0).TextString = "-"
                                End If
                                ' Each non-empty field overwrites the dash in its own column, R42
                                ' in column 1 through R53 in column 12, and the text is copied as
                                ' typed, not reformatted.
                                If R42.Text.Length > 0 Then ent.Cells(5, 1).TextString = R42.Text
                                If R43.Text.Length > 0 Then ent.Cells(5, 2).TextString = R43.Text
                                If R44.Text.Length > 0 Then ent.Cells(5, 3).TextString = R44.Text
                                If R45.Text.Length > 0 Then ent.Cells(5, 4).TextString = R45.Text
                                If R46.Text.Length > 0 Then ent.Cells(5, 5).TextString = R46.Text
                                If R47.Text.Length > 0 Then ent.Cells(5, 6).TextString = R47.Text
                                If R48.Text.Length > 0 Then ent.Cells(5, 7).TextString = R48.Text
                                If R49.Text.Length > 0 Then ent.Cells(5, 8).TextString = R49.Text
                                If R50.Text.Length > 0 Then ent.Cells(5, 9).TextString = R50.Text
                                If R51.Text.Length > 0 Then ent.Cells(5, 10).TextString = R51.Text
                                If R52.Text.Length > 0 Then ent.Cells(5, 11).TextString = R52.Text
                                If R53.Text.Length > 0 Then ent.Cells(5, 12).TextString = R53.Text
                            End If

                            If style.Name = "KD6" Then
                                ent.UpgradeOpen()
                                ent.Cells(0, 1).TextString = R59.Text
                            End If

                        End If

                    Next

                End If

                'Užpildymas antrojo lapo =VAR=
                ' Open Layout
                layoutid = layoutMan.GetLayoutId(L_KD2)

                If layoutid.IsValid Then
                    Dim layout As Layout = tr.GetObject(layoutid, OpenMode.ForRead), block As BlockTableRecord
                    block = tr.GetObject(layout.BlockTableRecordId, OpenMode.ForRead)

                    ' Both lists are built from STDATA once per fill, before the loop: the True
                    ' call feeds table KD4 and the False call feeds KD3.
                    Dim statyp As StatinioDuomenys() = funkcijos.GautStatiniuDuomenis(STDATA, True)
                    Dim statkit As StatinioDuomenys() = funkcijos.GautStatiniuDuomenis(STDATA, False)

                    For Each id As ObjectId In block
                        If id.ObjectClass.Name = "AcDbTable" Then
                            Dim ent As Table = tr.GetObject(id, OpenMode.ForRead), style As TableStyle = tr.GetObject(ent.TableStyle, OpenMode.ForRead)
                            If style.Name = "KD2" Then
                                ent.UpgradeOpen()
                                ' ilV is the number of data entries and ilL the number of data
                                ' rows the table has now, the first two rows being headers since
                                ' data starts at row 2.
                                Dim ilV = ADATA.Items.Count
                                Dim ilL = ent.Rows.Count - 2
                                ' Missing rows are appended at the end with height 5.33 and given
                                ' the _DATA row style, so new rows match the existing data rows.
                                If ilV > ilL Then
                                    Dim [iS] As Integer = ent.Rows.Count
                                    ent.InsertRows([iS], 5.33, ilV - ilL)
                                    For ii As Integer = [iS] To ent.Rows.Count - 1
                                        ent.Rows(ii).Style = "_DATA"
                                    Next
                                Else
                                    ' With fewer entries than rows, the surplus is cut from the
                                    ' end: with 6 rows (ilL = 4) and ilV = 2, rows 4 and 5 go and
                                    ' rows 2–3 remain for the data. Equal counts change nothing.
                                    If ilV > 0 And ilV < ilL And ilL > 1 Then ent.DeleteRows(ent.Rows.Count - ilL + ilV, ilL - ilV)
                                    ' With no data, all but one data row is deleted: 6 rows give
                                    ' DeleteRows(2, 3), leaving only row 2.
                                    If ilV = 0 And ilV < ilL And ilL > 1 Then ent.DeleteRows(ent.Rows.Count - ilL + ilV, ilL - ilV - 1)
                                    ' The single remaining row is kept as a placeholder with
                                    ' height 5.33 and a dash in every column, so an empty list
                                    ' still prints one visible line.
                                    If ilV = 0 Then
                                        ent.Rows(2).Height = 5.33
                                        For i As Integer = 0 To ent.Columns.Count - 1
                                            ent.Cells(2, i).TextString = "-"
                                        Next
                                    End If
                                End If

                                ' r1 is incremented before use, so the first item lands in row 2,
                                ' directly under the two header rows.
                                Dim r1 As Integer = 1
                                For Each DataItem As ListViewItem In ADATA.Items
                                    r1 += 1
                                    For c1 As Integer = 0 To ent.Columns.Count - 1
                                        ' Column c1 takes subitem c1, so every list item needs at
                                        ' least as many subitems as the table has columns, in the
                                        ' same order.
                                        ent.Cells(r1, c1).TextString = DataItem.SubItems().Item(c1).Text
                                    Next
                                Next

                            End If
                            If style.Name = "KD3" Then
                                ent.UpgradeOpen()

                                ' Same resize as for the KD2 table above, driven by the number of
                                ' statkit entries.
                                Dim ilV = statkit.Length
                                Dim ilL = ent.Rows.Count - 2
                                If ilV > ilL Then
                                    Dim [iS] As Integer = ent.Rows.Count
                                    ent.InsertRows([iS], 5.33, ilV - ilL)
                                    For ii As Integer = [iS] To ent.Rows.Count - 1
                                        ent.Rows(ii).Style = "_DATA"
                                    Next
                                Else
                                    If ilV > 0 And ilV < ilL And ilL > 1 Then ent.DeleteRows(ent.Rows.Count - ilL + ilV, ilL - ilV)
                                    If ilV = 0 And ilV < ilL And ilL > 1 Then ent.DeleteRows(ent.Rows.Count - ilL + ilV, ilL - ilV - 1)
                                    If ilV = 0 Then
                                        ent.Rows(2).Height = 5.33
                                        For i As Integer = 0 To ent.Columns.Count - 1
                                            ent.Cells(2, i).TextString = "-"
                                        Next
                                    End If
                                End If

                                Dim r1 As Integer = 1
                                For Each DataItem In statkit
                                    r1 += 1
                                    ' Column 0 numbers the rows from 1 (row 2 shows "1"), followed
                                    ' by three fields of the entry.
                                    ent.Cells(r1, 0).TextString = (r1 - 1).ToString
                                    ent.Cells(r1, 1).TextString = DataItem.Stat_pavad_ir_nepr_savinink
                                    ent.Cells(r1, 2).TextString = DataItem.UnikalusNr
                                    ent.Cells(r1, 3).TextString = DataItem.PazymZSP
                                Next

                            End If

                            If style.Name = "KD4" Then
                                ent.UpgradeOpen()
                                ' KD4 mirrors KD3 but lists statyp, the entries from the True
                                ' call.
                                Dim ilV = statyp.Length
                                Dim ilL = ent.Rows.Count - 2
                                If ilV > ilL Then
                                    Dim [iS] As Integer = ent.Rows.Count
                                    ent.InsertRows([iS], 5.33, ilV - ilL)
                                    For ii As Integer = [iS] To ent.Rows.Count - 1
                                        ent.Rows(ii).Style = "_DATA"
                                    Next
                                Else
                                    If ilV > 0 And ilV < ilL And ilL > 1 Then ent.DeleteRows(ent.Rows.Count - ilL + ilV, ilL - ilV)
                                    If ilV = 0 And ilV < ilL And ilL > 1 Then ent.DeleteRows(ent.Rows.Count - ilL + ilV, ilL - ilV - 1)
                                    If ilV = 0 Then
                                        ent.Rows(2).Height = 5.33
                                        For i As Integer = 0 To ent.Columns.Count - 1
                                            ent.Cells(2, i).TextString = "-"
                                        Next
                                    End If
                                End If

                                Dim r1 As Integer = 1
                                For Each DataItem In statyp
                                    r1 += 1
                                    ent.Cells(r1, 0).TextString = (r1 - 1).ToString
                                    ent.Cells(r1, 1).TextString = DataItem.Stat_pavad_ir_nepr_savinink
                                    ent.Cells(r1, 2).TextString = DataItem.UnikalusNr
                                    ent.Cells(r1, 3).TextString = DataItem.PazymZSP
                                Next

                            End If
                            If style.Name = "KD10" Then
                                ent.UpgradeOpen()
                                ent.Cells(0, 2).TextString = I10.Text
                            End If

                        End If
                    Next
                End If

                ' Commit is the only point where the edits are kept; nothing reaches the drawing
                ' before it.
                tr.Commit()

            End Using
            ' Regen runs after the transaction has closed, so the display is refreshed with the
            ' committed tables.
            doc.Editor.Regen()

        Catch ex As System.Exception
            ' Any exception, from a short or non-numeric field to a failed table edit, lands here
            ' after the transaction was disposed uncommitted, so no partial fill remains.
            MsgBox("Klaida užpildant kadastro duomenis:" + vbLf + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try
    End Sub
#End Region

End Class

' Fills the cadastral data tables on two layouts of the active BricsCAD drawing from the values
' entered on this form. KDlentele opens one transaction and finds the layouts named by L_KD1 and
' L_KD2. It walks every table in each layout and chooses what to write by the table's style name.
' On the first layout, single cells get form text. On the second, the KD2, KD3 and KD4 tables are
' grown or shrunk to match the number of ADATA items or of records from GautStatiniuDuomenis, then
' filled row by row. All edits commit together and the editor is regenerated; any exception is
' shown in a message box and nothing is committed.
Imports System.IO.File
Imports pdf = PdfSharp
Imports System.Math
Imports AcadObjektuValdymas

Imports System.ComponentModel
Imports Bricscad.ApplicationServices
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name of the layout whose tables get single-field values (styles KD1 to KD6); shared by every
    ''' instance of the form.
    ''' </summary>
    Private Shared L_KD1 As String
    ''' <summary>
    ''' Name of the second layout, whose KD2, KD3 and KD4 tables are resized to list rows and whose
    ''' KD10 table gets one cell.
    ''' </summary>
    Private Shared L_KD2 As String

    Friend WithEvents R59 As System.Windows.Forms.TextBox
    Friend WithEvents R52 As System.Windows.Forms.TextBox
    Friend WithEvents R53 As System.Windows.Forms.TextBox
    Friend WithEvents R51 As System.Windows.Forms.TextBox
    Friend WithEvents R50 As System.Windows.Forms.TextBox
    Friend WithEvents R49 As System.Windows.Forms.TextBox
    Friend WithEvents R48 As System.Windows.Forms.TextBox
    Friend WithEvents R47 As System.Windows.Forms.TextBox
    Friend WithEvents R46 As System.Windows.Forms.TextBox
    Friend WithEvents R45 As System.Windows.Forms.TextBox
    Friend WithEvents R44 As System.Windows.Forms.TextBox
    Friend WithEvents R43 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' R42 through R53 map in order to columns 1 to 12 of row 5 in the KD5 table; a blank box
    ''' leaves the "-" placeholder in its column.
    ''' </summary>
    Friend WithEvents R42 As System.Windows.Forms.TextBox
    Friend WithEvents R37 As System.Windows.Forms.ComboBox
    Friend WithEvents R36 As System.Windows.Forms.TextBox
    Friend WithEvents R7 As System.Windows.Forms.ComboBox
    Friend WithEvents R34 As System.Windows.Forms.TextBox
    Friend WithEvents R0 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When checked, cell (1,1) of the KD4 table on the first layout is blanked instead of getting
    ''' the composed text.
    ''' </summary>
    Friend WithEvents BudasNepildomas As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Passed twice to GautStatiniuDuomenis, with True and with False, to get the record sets for
    ''' the KD4 and KD3 tables on the second layout.
    ''' </summary>
    Friend WithEvents STDATA As System.Windows.Forms.ListView
    ''' <summary>
    ''' R17/R18 and R19/R20 are pairs; each pair adds a line to the KD4 cell only when both of its
    ''' boxes are non-empty.
    ''' </summary>
    Friend WithEvents R20 As System.Windows.Forms.TextBox
    Friend WithEvents R18 As System.Windows.Forms.TextBox
    Friend WithEvents R19 As System.Windows.Forms.ComboBox
    Friend WithEvents R17 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Tables are recognised only by their table style name, so tables with other styles are left
    ''' alone and every table sharing a matched style is filled the same way. The style names KD2,
    ''' KD3 and KD4 mean different contents on each layout, because each layout has its own dispatch
    ''' loop.
    ''' </summary>
    Private Sub KDlentele()
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim adb As Database = doc.Database
        Dim _Info = I17.Text

        Try
            ' One transaction covers both layouts; if anything throws, the Using block disposes it
            ' uncommitted, so no table edits from either layout are kept.
            Using tr As Transaction = adb.TransactionManager.StartTransaction()
                Dim lt As LayoutManager = LayoutManager.Current
                ' L_KD1 is looked up on every call; when it does not yield a valid id, the whole
                ' first block below is skipped.
                Dim LayoutId1 As ObjectId = lt.GetLayoutId(L_KD1)
                If LayoutId1.IsValid Then
                    Dim lay1 As Layout = TryCast(tr.GetObject(LayoutId1, OpenMode.ForRead), Layout)
                    Dim bt1 As BlockTableRecord = TryCast(tr.GetObject(lay1.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)
                    For Each ObjId As ObjectId In bt1
                        If ObjId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = CType(tr.GetObject(ObjId, OpenMode.ForRead), Table)
                            Dim TableStyle As TableStyle = CType(tr.GetObject(tbl.TableStyle, OpenMode.ForRead), TableStyle)
                            If TableStyle.Name = "KD1" Then
                                ' Tables are opened for read and upgraded to write only once their
                                ' style matches, so unmatched tables are never opened for write.
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 0).TextString = VeiklosRekvizitai(True, True, False)
                                tbl.Cells(3, 1).TextString = R74.Text
                                ' The number is prefixed with " Nr. ", leading space included.
                                tbl.Cells(3, 2).TextString = " Nr. " & R34.Text
                                tbl.Cells(5, 1).TextString = _Info
                            End If
                            If TableStyle.Name = "KD2" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 2).TextString = R7.Text
                                ' One character of R8 goes into each cell, starting at column 3.
                                ' Twelve cells are written normally and eight when
                                ' NumUpDown_SklypaSkiria is above zero; with 8, columns 3 to 10
                                ' are set. Mid returns an empty string past the end of the text,
                                ' so a short R8 clears the remaining cells.
                                Dim baigt = 12
                                If NumUpDown_SklypaSkiria.Value > 0 Then baigt = 8
                                For b As Integer = 1 To baigt
                                    tbl.Cells(1, 2 + b).TextString = Mid(R8.Text, b, 1)
                                Next

                            End If
                            If TableStyle.Name = "KD3" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 1).TextString = savivtext(R15.Text)
                                tbl.Cells(1, 1).TextString = R14.Text
                                tbl.Cells(2, 1).TextString = GyvViet(R13.Text, R12.Text, R11.Text, ChkBox_YraViensedis.Checked)
                                tbl.Cells(3, 1).TextString = R10.Text
                            End If
                            If TableStyle.Name = "KD4" Then
                                tbl.UpgradeOpen()
                                ' Substring(6) drops the first six characters; text shorter than
                                ' six characters throws, and the catch below reports it with
                                ' nothing committed.
                                Dim p1 = R36.Text.Substring(6)
                                Dim p2 = R37.Text.Substring(6)
                                ' \P is an MText paragraph break, so each pair starts a new line
                                ' in the cell. With R18 = 120, the cell reads the R37 text with
                                ' the PagrBudoPlotas area in brackets, then on the next line the
                                ' R17 text and "(120 m²)". The R19/R20 line is appended even when
                                ' the R17/R18 pair is absent.
                                If R17.Text.Length > 0 And R18.Text.Length > 0 Then p2 = p2 & " (" & PagrBudoPlotas.ToString & " m²)\P" & R17.Text.Substring(6) & " (" & R18.Text & " m²)"
                                If R19.Text.Length > 0 And R20.Text.Length > 0 Then p2 = p2 & "\P" & R19.Text.Substring(6) & " (" & R20.Text & " m²)"

                                tbl.Rows(0).Height = 6.05
                                tbl.Rows(1).Height = 6.05
                                tbl.Cells(0, 1).TextString = p1

                                If BudasNepildomas.Checked Then
                                    tbl.Cells(1, 1).TextString = ""
                                Else
                                    tbl.Cells(1, 1).TextString = p2
                                End If

                            End If
                            If TableStyle.Name = "KD5" Then
                                tbl.UpgradeOpen()
                                ' CInt fails on an empty or non-numeric R0, which ends the whole
                                ' run through the catch. The value is divided by 10000 and shown
                                ' with four decimals and a leading zero, without digit grouping:
                                ' 12345 gives 1.2345 and 500 gives 0.0500, using the current
                                ' culture's decimal separator.
                                tbl.Cells(1, 11).TextString = FormatNumber(CInt(R0.Text) / 10000, 4, TriState.True, TriState.False, TriState.False)
                                ' Row 5 is first reset to "-" in all 13 columns, so any cell not
                                ' overwritten below keeps the dash.
                                For a = 0 To 12
                                    tbl.Cells(5, a).TextString = "-"
                                Next
                                ' Empty or non-numeric text reads as 0. For example, 0.12, 0.3 and empty give 0.4200 in column 0.
                                Dim s As Single = (ha_reiksme(R42.Text) + ha_reiksme(R43.Text) + ha_reiksme(R44.Text))
                                ' A zero or negative sum shows "-" rather than 0.0000.
                                If s > 0 Then tbl.Cells(5, 0).TextString = Format(s, "0.0000") Else tbl.Cells(5, 0).TextString = "-"
                                ' Each box is copied as typed, not reformatted.
                                If R42.Text.Length > 0 Then tbl.Cells(5, 1).TextString = R42.Text
                                If R43.Text.Length > 0 Then tbl.Cells(5, 2).TextString = R43.Text
                                If R44.Text.Length > 0 Then tbl.Cells(5, 3).TextString = R44.Text
                                If R45.Text.Length > 0 Then tbl.Cells(5, 4).TextString = R45.Text
                                If R46.Text.Length > 0 Then tbl.Cells(5, 5).TextString = R46.Text
                                If R47.Text.Length > 0 Then tbl.Cells(5, 6).TextString = R47.Text
                                If R48.Text.Length > 0 Then tbl.Cells(5, 7).TextString = R48.Text
                                If R49.Text.Length > 0 Then tbl.Cells(5, 8).TextString = R49.Text
                                If R50.Text.Length > 0 Then tbl.Cells(5, 9).TextString = R50.Text
                                If R51.Text.Length > 0 Then tbl.Cells(5, 10).TextString = R51.Text
                                If R52.Text.Length > 0 Then tbl.Cells(5, 11).TextString = R52.Text
                                If R53.Text.Length > 0 Then tbl.Cells(5, 12).TextString = R53.Text

                            End If

                            If TableStyle.Name = "KD6" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 1).TextString = R59.Text
                            End If
                        End If
                    Next
                End If


                ' The second layout is handled on its own and is processed even if the first
                ' layout was not found.
                Dim LayoutId2 As ObjectId = lt.GetLayoutId(L_KD2)
                If LayoutId2.IsValid Then
                    Dim lay2 As Layout = TryCast(tr.GetObject(LayoutId2, OpenMode.ForRead), Layout)
                    Dim bt2 As BlockTableRecord = TryCast(tr.GetObject(lay2.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)
                    ' Both record sets are built once, before the table loop, and reused by every
                    ' KD3 and KD4 table found.
                    Dim SDATA = GautStatiniuDuomenis(STDATA, True)
                    Dim sSDATA = GautStatiniuDuomenis(STDATA, False)

                    For Each ObjId As ObjectId In bt2
                        If ObjId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = CType(tr.GetObject(ObjId, OpenMode.ForRead), Table)
                            Dim TableStyle As TableStyle = CType(tr.GetObject(tbl.TableStyle, OpenMode.ForRead), TableStyle)
                            If TableStyle.Name = "KD2" Then
                                tbl.UpgradeOpen()
                                ' Rows 0 and 1 are headers, so the data row count is Rows.Count -
                                ' 2 and data starts at row 2.
                                Dim _Esam_eiluciu_sk = ADATA.Items.Count
                                Dim _Esam_Eiluciu_lenteleje As Integer = tbl.Rows.Count - 2
                                If _Esam_eiluciu_sk > _Esam_Eiluciu_lenteleje Then
                                    Dim eiluciu_sk = tbl.Rows.Count
                                    ' When there are too few rows, the shortfall is appended at
                                    ' the end, each new row 5.33 high and given the "_DATA" cell
                                    ' style.
                                    tbl.InsertRows(eiluciu_sk, 5.33, _Esam_eiluciu_sk - _Esam_Eiluciu_lenteleje)
                                    For aa As Integer = eiluciu_sk To tbl.Rows.Count - 1
                                        tbl.Rows(aa).Style = "_DATA"
                                    Next
                                Else
                                    ' When there are too many rows and at least one item, the
                                    ' surplus is removed from the end. The start index Rows.Count
                                    ' - existing + items equals 2 + items. For example, 7 rows (5
                                    ' data) and 3 items delete 2 rows from row 5, leaving data
                                    ' rows 2 to 4.
                                    If _Esam_eiluciu_sk > 0 And _Esam_eiluciu_sk < _Esam_Eiluciu_lenteleje And _Esam_Eiluciu_lenteleje > 1 Then tbl.DeleteRows(tbl.Rows.Count - _Esam_Eiluciu_lenteleje + _Esam_eiluciu_sk, _Esam_Eiluciu_lenteleje - _Esam_eiluciu_sk)
                                    ' With no items, all data rows but one are deleted, leaving a
                                    ' single data row at index 2. That row is then set to height
                                    ' 5.33 and filled with "-" in every column. With only one data
                                    ' row, nothing is deleted and that row is just overwritten.
                                    If _Esam_eiluciu_sk = 0 And _Esam_eiluciu_sk < _Esam_Eiluciu_lenteleje And _Esam_Eiluciu_lenteleje > 1 Then tbl.DeleteRows(tbl.Rows.Count - _Esam_Eiluciu_lenteleje + _Esam_eiluciu_sk, _Esam_Eiluciu_lenteleje - _Esam_eiluciu_sk - 1)
                                    If _Esam_eiluciu_sk = 0 Then
                                        tbl.Rows(2).Height = 5.33
                                        For a = 0 To tbl.Columns.Count - 1
                                            tbl.Cells(2, a).TextString = "-"
                                        Next
                                    End If
                                End If
                                ' c starts at 1 and is incremented first, so the first item lands
                                ' in row 2. Each item needs at least as many subitems as the table
                                ' has columns, otherwise SubItems(b) throws and the catch reports
                                ' the error.
                                Dim c As Integer = 1
                                For Each lvi As ListViewItem In ADATA.Items
                                    c = c + 1
                                    For b As Integer = 0 To tbl.Columns.Count - 1

                                        tbl.Cells(c, b).TextString = lvi.SubItems(b).Text
                                    Next
                                Next
                            End If

                            If TableStyle.Name = "KD3" Then
                                tbl.UpgradeOpen()
                                ' Same resize rule as the KD2 table, but the count comes from
                                ' sSDATA.
                                Dim _Esam_eiluciu_sk = sSDATA.Length
                                Dim _Esam_Eiluciu_lenteleje As Integer = tbl.Rows.Count - 2

                                If _Esam_eiluciu_sk > _Esam_Eiluciu_lenteleje Then
                                    Dim eiluciu_sk = tbl.Rows.Count
                                    tbl.InsertRows(eiluciu_sk, 5.33, _Esam_eiluciu_sk - _Esam_Eiluciu_lenteleje)
                                    For aa As Integer = eiluciu_sk To tbl.Rows.Count - 1
                                        tbl.Rows(aa).Style = "_DATA"
                                    Next
                                Else
                                    If _Esam_eiluciu_sk > 0 And _Esam_eiluciu_sk < _Esam_Eiluciu_lenteleje And _Esam_Eiluciu_lenteleje > 1 Then tbl.DeleteRows(tbl.Rows.Count - _Esam_Eiluciu_lenteleje + _Esam_eiluciu_sk, _Esam_Eiluciu_lenteleje - _Esam_eiluciu_sk)
                                    If _Esam_eiluciu_sk = 0 And _Esam_eiluciu_sk < _Esam_Eiluciu_lenteleje And _Esam_Eiluciu_lenteleje > 1 Then tbl.DeleteRows(tbl.Rows.Count - _Esam_Eiluciu_lenteleje + _Esam_eiluciu_sk, _Esam_Eiluciu_lenteleje - _Esam_eiluciu_sk - 1)
                                    If _Esam_eiluciu_sk = 0 Then
                                        tbl.Rows(2).Height = 5.33
                                        For a = 0 To tbl.Columns.Count - 1
                                            tbl.Cells(2, a).TextString = "-"
                                        Next
                                    End If
                                End If
                                ' Column 0 gets a 1-based running number: row 2 shows 1 and row 3
                                ' shows 2.
                                Dim c As Integer = 1
                                For Each el As StatinioDuomenys In sSDATA
                                    c = c + 1
                                    tbl.Cells(c, 0).TextString = (c - 1).ToString
                                    tbl.Cells(c, 1).TextString = el.Stat_pavad_ir_nepr_savinink
                                    tbl.Cells(c, 2).TextString = el.UnikalusNr
                                    tbl.Cells(c, 3).TextString = el.PazymZSP
                                Next
                            End If

                            If TableStyle.Name = "KD4" Then
                                tbl.UpgradeOpen()
                                ' Same resize and fill as KD3, using SDATA instead of sSDATA.
                                Dim _Esam_eiluciu_sk = SDATA.Length
                                Dim _Esam_Eiluciu_lenteleje As Integer = tbl.Rows.Count - 2

                                If _Esam_eiluciu_sk > _Esam_Eiluciu_lenteleje Then
                                    Dim eiluciu_sk = tbl.Rows.Count
                                    tbl.InsertRows(eiluciu_sk, 5.33, _Esam_eiluciu_sk - _Esam_Eiluciu_lenteleje)
                                    For aa As Integer = eiluciu_sk To tbl.Rows.Count - 1
                                        tbl.Rows(aa).Style = "_DATA"
                                    Next
                                Else
                                    If _Esam_eiluciu_sk > 0 And _Esam_eiluciu_sk < _Esam_Eiluciu_lenteleje And _Esam_Eiluciu_lenteleje > 1 Then tbl.DeleteRows(tbl.Rows.Count - _Esam_Eiluciu_lenteleje + _Esam_eiluciu_sk, _Esam_Eiluciu_lenteleje - _Esam_eiluciu_sk)
                                    If _Esam_eiluciu_sk = 0 And _Esam_eiluciu_sk < _Esam_Eiluciu_lenteleje And _Esam_Eiluciu_lenteleje > 1 Then tbl.DeleteRows(tbl.Rows.Count - _Esam_Eiluciu_lenteleje + _Esam_eiluciu_sk, _Esam_Eiluciu_lenteleje - _Esam_eiluciu_sk - 1)
                                    If _Esam_eiluciu_sk = 0 Then
                                        tbl.Rows(2).Height = 5.33
                                        For a = 0 To tbl.Columns.Count - 1
                                            tbl.Cells(2, a).TextString = "-"
                                        Next
                                    End If
                                End If
                                Dim c As Integer = 1
                                For Each el As StatinioDuomenys In SDATA
                                    c = c + 1
                                    tbl.Cells(c, 0).TextString = (c - 1).ToString
                                    tbl.Cells(c, 1).TextString = el.Stat_pavad_ir_nepr_savinink


                                    tbl.Cells(c, 2).TextString = el.UnikalusNr
                                    tbl.Cells(c, 3).TextString = el.PazymZSP

                                Next
                            End If

                            If TableStyle.Name = "KD10" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 2).TextString = I10.Text
                            End If

                        End If
                    Next
                End If


                ' Commit is reached only if every matched table on both layouts was written
                ' without error.
                tr.Commit()
            End Using
            ' Regen runs after the transaction has closed, so the display shows the committed
            ' table contents.
            doc.Editor.Regen()
        Catch ex As System.Exception
            ' The full exception text, stack trace included, is shown, and the method does not
            ' rethrow.
            MsgBox("Klaida užpildant kadastro duomenis:" & vbLf & ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try
    End Sub
End Class

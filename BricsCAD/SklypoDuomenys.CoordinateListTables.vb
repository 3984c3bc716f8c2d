' Fills the tables on one paper-space layout using the values typed into this form and the block
' references in the drawing. KZlentele opens the layout named by the shared L_KZ field inside a
' single transaction and walks its entities. For each table it chooses how to fill it by the name
' of the table's style: a title and area table, a centre-coordinates table, two tables fed from
' list views whose data rows grow or shrink to fit the list, and a coordinate list built from
' boundary-point blocks. The coordinate list is written only after the sorted points have been
' checked against the main boundary polyline and against every inserted boundary polyline held in
' MyCommands. All edits are committed together at the end; any exception is shown in a message box
' and the uncommitted transaction drops the changes.
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Teigha.Runtime
Imports Bricscad.EditorInput
Imports Bricscad.ApplicationServices
Imports Bricscad.Runtime
Imports Teigha.Colors
Imports ZKADA.funkcijos

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name of the layout that holds the tables. KZlentele looks it up through LayoutManager; if no
    ''' layout has this name, nothing is filled.
    ''' </summary>
    Private Shared L_KZ As String

    ''' <summary>
    ''' Runs every table update inside one transaction, so either all filled tables are committed
    ''' together or, after an exception, none are. It reads the form controls directly, so it must
    ''' run while the form's fields hold their values.
    ''' </summary>
    Sub KZlentele()
        Dim acCurDb As Database
        acCurDb = HostApplicationServices.WorkingDatabase
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument

        Try
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()

                ' At this point L_KZ still means the shared name field; the Layout variable
                ' declared just below hides it only inside the If block.
                Dim L_KZid = LayoutManager.Current.GetLayoutId(L_KZ)
                If L_KZid.IsValid Then
                    Dim L_KZ As Layout

                    L_KZ = acTrans.GetObject(L_KZid, OpenMode.ForRead)

                    ' Open the Block table record Paper space for read
                    Dim acBlkTblRec As BlockTableRecord
                    acBlkTblRec = acTrans.GetObject(L_KZ.BlockTableRecordId, OpenMode.ForRead)

                    ' Iterates the layout's own block table record, so only tables on that
                    ' paper-space sheet are filled. Several tables with the same style are each
                    ' filled the same way.
                    For Each IDbase As ObjectId In acBlkTblRec
                        ' The runtime class name is checked first, so the conversion to Table
                        ' below only ever receives table entities.
                        If IDbase.ObjectClass.Name = "AcDbTable" Then
                            Dim table As Table = acTrans.GetObject(IDbase, OpenMode.ForRead)
                            Dim tblstl As TableStyle = acTrans.GetObject(table.TableStyle, OpenMode.ForRead)
                            ' The style name decides which of the separate branches below fills
                            ' the table. A style that matches none leaves the table open for read
                            ' only.
                            If tblstl.Name = "Lplotas" Then

                                ' The table was opened for read and is upgraded to write only once
                                ' a matching style is known.
                                table.UpgradeOpen()
                                If ChkBoxNaudojimoPlanas.Checked = False Then
                                    table.Cells.Item(0, 0).TextString = "ŽEMĖS SKLYPO PLANAS M 1:" & R1.Text
                                Else
                                    table.Cells.Item(0, 0).TextString = "ŽEMĖS SKLYPO NAUDOJIMO PLANAS M 1:" & R1.Text
                                End If

                                table.Cells.Item(1, 0).TextString = "Žemės sklypo plotas " & R0.Text & " m²"

                                ' Number of single-character cells written in row 3, starting at
                                ' column 1: twelve normally, eight when NumUpDown_SklypaSkiria is
                                ' above zero.
                                Dim kiek As Integer = 12

                                If NumUpDown_SklypaSkiria.Value > 0 Then
                                    kiek = 8
                                End If

                                ' Mid returns an empty string past the end of R8.Text, so a
                                ' shorter text leaves the remaining cells blank. For example,
                                ' "ABC" with kiek = 8 fills columns 1 to 3 and clears columns 4 to
                                ' 8.
                                For i As Integer = 1 To kiek
                                    table.Cells.Item(3, i).TextString = Mid(R8.Text, i, 1)
                                Next

                            End If
                            If tblstl.Name = "Lkoordcentro" Then
                                table.UpgradeOpen()

                                Dim centro As String = ""
                                ' R3 is split on "/". With at least two parts, the first two are
                                ' put on separate lines with the MText paragraph code \P, so
                                ' "100/200" becomes "X=100" over "Y=200"; any later parts are
                                ' dropped. Without a slash the text is copied unchanged.
                                Dim CC() As String = R3.Text.Split("/")

                                If CC.Length > 1 Then
                                    centro = "X=" & CC(0) & "\PY=" & CC(1)
                                Else
                                    centro = R3.Text
                                End If

                                table.Cells.Item(2, 1).TextString = centro


                                ' DarbasLitPOS must return at least three strings; they fill rows
                                ' 1 to 3 of column 3. The same pattern repeats for SK4 into column
                                ' 4 and SK5 into column 5.
                                Dim data() As String = DarbasLitPOS(SK3.Text)

                                table.Cells.Item(1, 3).TextString = data(0)
                                table.Cells.Item(2, 3).TextString = data(1)
                                table.Cells.Item(3, 3).TextString = data(2)


                                data = DarbasLitPOS(SK4.Text)

                                table.Cells.Item(1, 4).TextString = data(0)
                                table.Cells.Item(2, 4).TextString = data(1)
                                table.Cells.Item(3, 4).TextString = data(2)

                                data = DarbasLitPOS(SK5.Text)

                                table.Cells.Item(1, 5).TextString = data(0)
                                table.Cells.Item(2, 5).TextString = data(1)
                                table.Cells.Item(3, 5).TextString = data(2)

                                ' Row 6 holds three separate values, in columns 1, 3 and 5.
                                table.Cells.Item(6, 1).TextString = I10.Text
                                table.Cells.Item(6, 3).TextString = I12.Text
                                table.Cells.Item(6, 5).TextString = R29.Text
                            End If

                            If tblstl.Name = "Lservitutai" Then
                                table.UpgradeOpen()

                                ' Data rows start at row 2 (x starts at 1 and is incremented
                                ' before use). The two rows above are headers, so Rows.Count - 2
                                ' is the current number of data rows.
                                Dim row_nr As Integer = SRDATA.Items.Count
                                Dim table_empty As Integer = table.Rows.Count - 2

                                If row_nr > table_empty Then 'prideda kiek reikia eiluciu siuo metu ir i priekiu isijungia data eilutes formai '_DATA'
                                    Dim atspausdinti = table.Rows.Count
                                    ' New rows are appended after the last row with height 5.33
                                    ' and given the "_DATA" row style. For example, a table of 7
                                    ' rows (5 data rows) with 8 list items gets 3 rows inserted at
                                    ' index 7.
                                    table.InsertRows(atspausdinti, 5.33, row_nr - table_empty)
                                    For i As Integer = atspausdinti To table.Rows.Count - 1
                                        table.Rows(i).Style = "_DATA"
                                    Next
                                Else   'istrina perteklines lenteles eilutes
                                    If row_nr > 0 And row_nr < table_empty And table_empty > 1 Then
                                        ' Surplus rows are deleted from the bottom, starting at
                                        ' Rows.Count - table_empty + row_nr, which equals 2 +
                                        ' row_nr. Example: 7 rows, 5 data rows and 2 items remove
                                        ' rows 4 to 6, leaving 2 header rows and 2 data rows.
                                        table.DeleteRows(table.Rows.Count - table_empty + row_nr, table_empty - row_nr)
                                    End If
                                    If row_nr = 0 And row_nr < table_empty And table_empty > 1 Then
                                        ' With an empty list, one row fewer is deleted, so a
                                        ' single data row at index 2 survives to be filled with
                                        ' dashes below.
                                        table.DeleteRows(table.Rows.Count - table_empty + row_nr, table_empty - row_nr - 1)
                                    End If
                                    If row_nr = 0 Then
                                        ' The one remaining data row gets the standard height and
                                        ' a "-" in every column, marking that there are no
                                        ' entries.
                                        table.Rows(2).Height = 5.33
                                        For i As Integer = 0 To table.Columns.Count - 1
                                            table.Cells(2, i).TextString = "-"
                                        Next
                                    End If
                                End If

                                ' Each list-view item fills one row. The row count was matched to
                                ' the item count above, so rows 2 through 1 + item count exist.
                                Dim x As Integer = 1
                                For Each ListVieweilute As ListViewItem In SRDATA.Items
                                    x += 1
                                    For j As Integer = 0 To table.Columns.Count - 1
                                        ' Only the first four columns are written: subitems 0 and
                                        ' 1 are copied, column 2 gets the text
                                        ' ServitutoPavadinimas builds from the whole item, and
                                        ' column 3 takes subitem 5. Any further columns keep their
                                        ' old text.
                                        Select Case j
                                            Case 0
                                                table.Cells(x, j).TextString = ListVieweilute.SubItems(0).Text
                                            Case 1
                                                table.Cells(x, j).TextString = ListVieweilute.SubItems(1).Text
                                            Case 2
                                                table.Cells(x, j).TextString = ServitutoPavadinimas(ListVieweilute)
                                            Case 3
                                                table.Cells(x, j).TextString = ListVieweilute.SubItems(5).Text
                                        End Select
                                    Next

                                Next

                            End If


                            If tblstl.Name = "KD2" Then
                                table.UpgradeOpen()

                                ' Same row sizing as the servitude table above, this time driven
                                ' by the ADATA list.
                                Dim row_nr As Integer = ADATA.Items.Count
                                Dim table_empty As Integer = table.Rows.Count - 2

                                If row_nr > table_empty Then 'prideda kiek reikia eiluciu siuo metu ir i priekiu isijungia data eilutes formai '_DATA'
                                    Dim atspausdinti = table.Rows.Count
                                    table.InsertRows(atspausdinti, 5.33, row_nr - table_empty)
                                    For i As Integer = atspausdinti To table.Rows.Count - 1
                                        table.Rows(i).Style = "_DATA"
                                    Next
                                Else 'istrina perteklines lenteles eilutes
                                    If row_nr > 0 And row_nr < table_empty And table_empty > 1 Then
                                        table.DeleteRows(table.Rows.Count - table_empty + row_nr, table_empty - row_nr)
                                    End If
                                    If row_nr = 0 And row_nr < table_empty And table_empty > 1 Then
                                        table.DeleteRows(table.Rows.Count - table_empty + row_nr, table_empty - row_nr - 1)
                                    End If
                                    If row_nr = 0 Then
                                        table.Rows(2).Height = 5.33
                                        For i As Integer = 0 To table.Columns.Count - 1
                                            table.Cells(2, i).TextString = "-"
                                        Next
                                    End If

                                End If
                                Dim x As Integer = 1
                                For Each ListVieweilute As ListViewItem In ADATA.Items
                                    x += 1
                                    For j As Integer = 0 To table.Columns.Count - 1
                                        ' Columns map one to one to subitems here, so every ADATA
                                        ' item needs at least as many subitems as the table has
                                        ' columns.
                                        table.Cells(x, j).TextString = ListVieweilute.SubItems(j).Text
                                    Next

                                Next

                            End If

                            If tblstl.Name = "Lkoordinates" Then
                                table.UpgradeOpen()
                                ' istrinam senus taskkoordinaciu table irasus
                                For i As Integer = 1 To table.Rows.Count - 1
                                    ' Clearing starts at row 1, keeping header row 0. It covers
                                    ' every column up to RightColumn, including four-column groups
                                    ' added by earlier runs.
                                    Dim row As Row = table.Rows(i)
                                    For j As Integer = 0 To row.RightColumn
                                        row.Item(row.TopRow, j).Value = ""
                                    Next
                                Next

                                ' The two block names come from settings records 8 and 9.
                                ' References to blocks of either name are collected as points.
                                Dim blname_rib As String = MyCommands.ZKadaDB.nustatymai.FindByID(8).Block_name
                                Dim blname_posukiutaskas As String = MyCommands.ZKadaDB.nustatymai.FindByID(9).Block_name

                                ' Check what type of entities are selected
                                Dim acTypValBlRef(3) As TypedValue
                                ' The "<OR" and "OR>" operators wrap the two block-name
                                ' conditions, so a reference matching either name passes the
                                ' filter.
                                acTypValBlRef.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
                                acTypValBlRef.SetValue(New TypedValue(DxfCode.BlockName, blname_rib), 1)
                                acTypValBlRef.SetValue(New TypedValue(DxfCode.BlockName, blname_posukiutaskas), 2)
                                acTypValBlRef.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 3)
                                Dim acSelFtrBlRef As New SelectionFilter(acTypValBlRef)

                                ' SelectAll does not prompt the user. If the status is not OK, for
                                ' example when nothing matches, filling is skipped and the table
                                ' stays cleared.
                                Dim acSSPrompt = acDoc.Editor.SelectAll(acSelFtrBlRef)

                                If acSSPrompt.Status = PromptStatus.OK Then

                                    Dim KZxyTable As New ZKada_DbDataSet.KZxyDataTable

                                    Dim acSSet As SelectionSet = acSSPrompt.Value
                                    ' Step through the objects in the selection set
                                    For Each acSSObj As SelectedObject In acSSet

                                        Dim newRxrow As ZKada_DbDataSet.KZxyRow = KZxyTable.NewKZxyRow

                                        Dim acBlkRef As BlockReference = acTrans.GetObject(acSSObj.ObjectId, OpenMode.ForRead)

                                        ' The row stores the coordinates swapped: its X holds the
                                        ' drawing Y and its Y holds the drawing X. Every
                                        ' comparison below uses the same swap, and the table's X
                                        ' and Y columns show these swapped values.
                                        newRxrow.X = acBlkRef.Position.Y
                                        newRxrow.Y = acBlkRef.Position.X

                                        ' The KODAS attribute is found by tag through
                                        ' AcadObjektuValdymas.blkrefattr. If the object returned
                                        ' is Nothing, the row's code stays unset.
                                        Dim acAttRef As AttributeReference = acTrans.GetObject(AcadObjektuValdymas.blkrefattr(acBlkRef.ObjectId, "KODAS"), OpenMode.ForRead)
                                        If Not IsNothing(acAttRef) Then
                                            newRxrow.KODAS = acAttRef.TextString
                                        End If

                                        acAttRef = acTrans.GetObject(AcadObjektuValdymas.blkrefattr(acBlkRef.ObjectId, "NR"), OpenMode.ForRead)
                                        If Not IsNothing(acAttRef) Then
                                            Dim nr As String = acAttRef.TextString
                                            ' Only a numeric NR text is converted to the point
                                            ' number; otherwise NR is not assigned.
                                            If IsNumeric(nr) Then
                                                newRxrow.NR = CInt(nr)
                                            End If
                                        End If

                                        KZxyTable.AddKZxyRow(newRxrow)
                                    Next

                                    ' Only points numbered below 10000 are listed, in ascending NR
                                    ' order. Item indexes 1 to 4 of each row are used below as
                                    ' number, code, X and Y.
                                    Dim filter = "NR < 10000"
                                    Dim sort = "NR"
                                    Dim SRowsFilter() As System.Data.DataRow = KZxyTable.Select(filter, sort, DataViewRowState.CurrentRows)


                                    If SRowsFilter.Length > 0 Then

                                        Dim eiluciu = SRowsFilter.Length 'nuskaitomu taskoordinaciu skaicius
                                        ' Number of points one column group can hold: rows 1
                                        ' through Rows.Count - 2.
                                        Dim table_empty As Integer = table.Rows.Count - 2 'tuscios lenteles eiluciu kiekis
                                        Dim tblcolunmCount As Integer = table.Columns.Count
                                        ' The main boundary is compared with exact equality and no
                                        ' tolerance, so each vertex must sit exactly at a point
                                        ' block's insertion point.
                                        Dim ribaopk As Polyline = acTrans.GetObject(MyCommands.ribosID, OpenMode.ForRead) 'pagrindine riba beje turi tureti po vieno liesimosi riboženklius.
                                        Dim Eibaopk As Boolean = True
                                        For i As Integer = 0 To ribaopk.NumberOfVertices - 1
                                            Dim vertex = ribaopk.GetPoint2dAt(i)
                                            ' Sorted point i is matched against polyline vertex i,
                                            ' so ascending point numbers must follow the vertex
                                            ' order of the boundary. Fewer points than vertices
                                            ' fail the check.
                                            If i >= eiluciu OrElse SRowsFilter(i).Item(3) <> vertex.Y OrElse SRowsFilter(i).Item(4) <> vertex.X Then
                                                Eibaopk = False
                                                Exit For
                                            End If
                                        Next

                                        ' Every vertex of each inserted boundary must match some
                                        ' point in the full KZxyTable, including points numbered
                                        ' 10000 or more. Order does not matter here.
                                        Dim EribaIsiterpusi As Boolean = True


                                        For Each ribaitrp As ObjectId In MyCommands.RibuIsiterpusiuID
                                            Dim ribaIsiterpusi As Polyline = acTrans.GetObject(ribaitrp, OpenMode.ForRead)
                                            For i As Integer = 0 To ribaIsiterpusi.NumberOfVertices - 1
                                                Dim vertex = ribaIsiterpusi.GetPoint2dAt(i)
                                                ' The "R" round-trip format with the invariant
                                                ' culture writes each double with a dot and full
                                                ' precision, so the filter's equality test matches
                                                ' the stored value regardless of regional settings.
                                                filter = "X = " & vertex.Y.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & " AND Y = " & vertex.X.ToString("R", System.Globalization.CultureInfo.InvariantCulture)
                                                If KZxyTable.Select(filter, Nothing, DataViewRowState.CurrentRows).Length = 0 Then ' Kur nors viena ribos tasko koordinate new table riboženklio taško koordinatemis nesutampa parodo jog kazkuri koordinate netinka
                                                    EribaIsiterpusi = False
                                                    Exit For
                                                End If
                                            Next
                                        Next


                                        If Eibaopk And EribaIsiterpusi Then
                                            ' Each four-column group holds table_empty points, so
                                            ' groups are added until the capacity, columns ×
                                            ' table_empty / 4, reaches the point count. Example: 4
                                            ' columns, 25 data rows and 60 points: 60 > 25 adds a
                                            ' group, 60 > 50 adds another, and 60 > 75 fails,
                                            ' leaving 12 columns.
                                            While eiluciu > tblcolunmCount * table_empty / 4 'kiek nuskaitytu eiluciu tiek koordinaciu i table, o jei nuskaitytu eiluciu daugiau nei koordinaciu table tai dauginame koordinaciu stulpeliu kiekis seku su antrasciu
                                                ' Each new group is appended at the right and
                                                ' inherits the last column's format. Its header
                                                ' texts, bottom borders and widths 16, 11, 32 and 32
                                                ' are then set, and tblcolunmCount is refreshed for
                                                ' the next loop test.
                                                table.InsertColumnsAndInherit(tblcolunmCount, tblcolunmCount - 1, 4)
                                                table.Cells(0, tblcolunmCount).TextString = "Taško Nr."
                                                table.Cells(0, tblcolunmCount).Borders.Bottom.IsVisible = True
                                                table.Columns(tblcolunmCount).Width = 16
                                                table.Cells(0, tblcolunmCount + 1).TextString = "Kodas"
                                                table.Cells(0, tblcolunmCount + 1).Borders.Bottom.IsVisible = True
                                                table.Columns(tblcolunmCount + 1).Width = 11
                                                table.Cells(0, tblcolunmCount + 2).TextString = "X"

                                                table.Cells(0, tblcolunmCount + 2).Borders.Bottom.IsVisible = True
                                                table.Columns(tblcolunmCount + 2).Width = 32
                                                table.Cells(0, tblcolunmCount + 3).TextString = "Y"
                                                table.Cells(0, tblcolunmCount + 3).Borders.Bottom.IsVisible = True
                                                table.Columns(tblcolunmCount + 3).Width = 32
                                                tblcolunmCount = table.Columns.Count
                                            End While

                                            Dim colw As Integer = 0
                                            Dim roww As Integer = 0
                                            Dim pasikarteja As String = ""


                                            For i As Integer = 0 To eiluciu - 1
                                                ' Points run down one column group and then wrap to
                                                ' the next: group = Fix(i / table_empty), row = i +
                                                ' 1 − group × table_empty, first column = group × 4.
                                                ' With 25 data rows, i = 30 gives group 1, row 6,
                                                ' columns 4 to 7.
                                                roww = -Fix(i / table_empty) * table_empty
                                                colw = Fix(i / table_empty) * 4

                                                table.Cells(i + 1 + roww, colw).TextString = SRowsFilter(i).Item(1).ToString
                                                table.Cells(i + 1 + roww, colw + 1).TextString = SRowsFilter(i).Item(2).ToString
                                                ' Coordinates are written with two decimals, a
                                                ' leading zero and no digit grouping.
                                                table.Cells(i + 1 + roww, colw + 2).TextString = FormatNumber(SRowsFilter(i).Item(3), 2, TriState.True, TriState.UseDefault, TriState.False)
                                                table.Cells(i + 1 + roww, colw + 3).TextString = FormatNumber(SRowsFilter(i).Item(4), 2, TriState.True, TriState.UseDefault, TriState.False)
                                                ' Rows are sorted by NR, so equal numbers sit next
                                                ' to each other. Each repeat adds the number to the
                                                ' warning text, so three equal points list it twice.
                                                If i < eiluciu - 1 Then
                                                    If SRowsFilter(i).Item(1) = SRowsFilter(i + 1).Item(1) Then

                                                        If pasikarteja.Length = 0 Then
                                                            pasikarteja = SRowsFilter(i + 1).Item(1).ToString
                                                        Else
                                                            pasikarteja = pasikarteja & ", " & SRowsFilter(i + 1).Item(1).ToString
                                                        End If
                                                    End If
                                                End If
                                            Next

                                            ' Duplicates are only reported; the table has already
                                            ' been filled with every point.
                                            If pasikarteja.Length > 0 Then
                                                MsgBox("Dėmesio! Koordinačių žiniaraštyje yra riboženklių arba ribos posūkio taškų su vienodais numeriais: " & pasikarteja & "!", MsgBoxStyle.OkOnly, "Perspėjimas!")
                                            End If

                                        Else
                                            ' On a mismatch the coordinate table is left cleared
                                            ' and no points are written.
                                            MsgBox("Koordinačių žiniaraštis neužpildytas, nes ribos linijos viršūnių koordinatės nesutampa su riboženklių arba ribos posūkio taškų koordinatėmis!", MsgBoxStyle.OkOnly, "Klaida!")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
                ' Commit runs once, after every table on the layout has been processed.
                acTrans.Commit()
            End Using
        Catch ex As System.Exception
            ' Reached on any exception before Commit. The transaction is then disposed without
            ' being committed, so none of this run's table edits are kept.
            MsgBox("Klaida užpildant koordinačių žiniaraščio lenteles:" & vbLf & ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try
    End Sub

End Class

' Fills the tables on the L_KZ layout with plot data taken from this form's controls and from
' boundary-mark blocks in the drawing. KZlentele walks every table in the layout's block table
' record and picks what to write by the table's style name. Each table is opened for read and
' upgraded to write only when its style matches. All edits share one transaction, which is
' committed only after every table has been processed, so any exception discards the whole batch.
Imports System.Data.SqlClient
Imports AcadLib
Imports AcApp = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the styles "Lplotas", "Lkoordcentro", "Lservitutai", "KD2" and "Lkoordinates" has
    ''' its own block below; tables with any other style are left untouched.
    ''' </summary>
    Public Sub KZlentele()
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acDoc As Document = AcApp.DocumentManager.MdiActiveDocument

        Try
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
                ' When the layout named by L_KZ has no valid id, nothing is changed and the empty
                ' transaction is still committed.
                Dim KZid As ObjectId = LayoutManager.Current.GetLayoutId(L_KZ)
                If KZid.IsValid Then
                    Dim KZlayout As Layout = acTrans.GetObject(KZid, OpenMode.ForRead)
                    Dim KZbTR As BlockTableRecord = acTrans.GetObject(KZlayout.BlockTableRecordId, OpenMode.ForRead)

                    For Each acObjID As ObjectId In KZbTR
                        ' Checking the object class name first avoids opening entities that are
                        ' not tables.
                        If acObjID.ObjectClass.Name = "AcDbTable" Then
                            Dim aT As Table = acTrans.GetObject(acObjID, OpenMode.ForRead)
                            Dim TStyle As TableStyle = acTrans.GetObject(aT.TableStyle, OpenMode.ForRead)

                            If TStyle.Name = "Lplotas" Then
                                Dim I, c As Integer

                                ' Upgrading to write happens only inside a matching style block,
                                ' so tables with other styles stay read-only.
                                aT.UpgradeOpen()

                                If Not ChkBoxNaudojimoPlanas.Checked Then
                                    aT.Cells(0, 0).TextString = "ŽEMĖS SKLYPO PLANAS M 1:" & R1.Text
                                Else
                                    aT.Cells(0, 0).TextString = "ŽEMĖS SKLYPO NAUDOJIMO PLANAS M 1:" & R1.Text
                                End If
                                aT.Cells(1, 0).TextString = "Žemės sklypo plotas " & R0.Text & " m²"
                                I = 12
                                ' Only 8 cells of row 3 are filled when NumUpDown_SklypaSkiria is
                                ' above zero, otherwise 12. Mid returns an empty string past the
                                ' end of R8.Text, so a shorter value leaves the trailing cells
                                ' blank.
                                If NumUpDown_SklypaSkiria.Value > 0 Then I = 8

                                For c = 1 To I
                                    aT.Cells(3, c).TextString = Mid(R8.Text, c, 1)
                                Next
                            End If

                            If TStyle.Name = "Lkoordcentro" Then
                                Dim POS() As String, PVM As String = ""

                                aT.UpgradeOpen()
                                POS = R3.Text.Split("/")
                                If POS.Length > 1 Then
                                    ' "\P" is an MText paragraph break, so X and Y end up on
                                    ' separate lines in the cell; parts after the second "/" are
                                    ' ignored.
                                    PVM = "X=" & POS(0) & "\PY=" & POS(1)
                                Else : PVM = R3.Text
                                End If
                                aT.Cells(2, 1).TextString = PVM

                                ' The first three elements of each DarbasLitPOS result fill rows 1
                                ' to 3 of the column. A result shorter than that throws an index
                                ' error, which the outer Catch reports.
                                POS = funkcijos.DarbasLitPOS(SK3.Text)
                                aT.Cells(1, 3).TextString = POS(0)
                                aT.Cells(2, 3).TextString = POS(1)
                                aT.Cells(3, 3).TextString = POS(2)

                                POS = funkcijos.DarbasLitPOS(SK4.Text)
                                aT.Cells(1, 4).TextString = POS(0)
                                aT.Cells(2, 4).TextString = POS(1)
                                aT.Cells(3, 4).TextString = POS(2)

                                POS = funkcijos.DarbasLitPOS(SK5.Text)
                                aT.Cells(1, 5).TextString = POS(0)
                                aT.Cells(2, 5).TextString = POS(1)
                                aT.Cells(3, 5).TextString = POS(2)

                                aT.Cells(6, 1).TextString = I10.Text
                                aT.Cells(6, 3).TextString = I12.Text
                                aT.Cells(6, 5).TextString = R29.Text
                            End If

                            If TStyle.Name = "Lservitutai" Then
                                Dim I, M, c, r As Integer

                                aT.UpgradeOpen()
                                I = SRDATA.Items.Count
                                ' M counts the rows past the first two, which are treated as data
                                ' rows; data starts at row 2.
                                M = aT.Rows.Count - 2
                                If I > M Then
                                    r = aT.Rows.Count
                                    ' Missing rows are appended at the end with height 5.33 and
                                    ' given the "_DATA" row style.
                                    aT.InsertRows(r, 5.33, I - M)
                                    For c = r To aT.Rows.Count - 1
                                        aT.Rows(c).Style = "_DATA"
                                    Next
                                Else
                                    ' Deletes the surplus rows from the end. Example: 7 rows (M=5)
                                    ' and I=2 deletes 3 rows starting at row 7-5+2=4, leaving data
                                    ' rows 2 and 3.
                                    If I > 0 And I < M And M > 1 Then aT.DeleteRows(aT.Rows.Count - M + I, M - I)
                                    ' With no items, one data row is kept. Example: 7 rows (M=5)
                                    ' deletes 4 rows from row 2, so the old last row becomes row
                                    ' 2, which is then filled with "-" below.
                                    If I = 0 And I < M And M > 1 Then aT.DeleteRows(aT.Rows.Count - M + I, M - I - 1)
                                    If I = 0 Then
                                        aT.Rows(2).Height = 5.33
                                        For c = 0 To aT.Columns.Count - 1
                                            aT.Cells(2, c).TextString = "-"
                                        Next
                                    End If
                                End If

                                c = 1
                                ' c starts at 1 and is incremented before use, so the first item
                                ' goes to row 2. Column 2 text comes from ServitutoPavadinimas,
                                ' and column 3 comes from subitem 5 rather than subitem 3.
                                For Each I1 As ListViewItem In SRDATA.Items
                                    c += 1
                                    For r = 0 To aT.Columns.Count - 1
                                        Select Case r
                                            Case 0
                                                aT.Cells(c, r).TextString = I1.SubItems(0).Text
                                            Case 1
                                                aT.Cells(c, r).TextString = I1.SubItems(1).Text
                                            Case 2
                                                aT.Cells(c, r).TextString = funkcijos.ServitutoPavadinimas(I1)
                                            Case 3
                                                aT.Cells(c, r).TextString = I1.SubItems(5).Text

                                        End Select
                                    Next
                                Next
                            End If

                            If TStyle.Name = "KD2" Then
                                Dim I, M, c, r As Integer

                                aT.UpgradeOpen()
                                ' Row count handling is the same as for "Lservitutai", driven by
                                ' the ADATA list.
                                I = ADATA.Items.Count
                                M = aT.Rows.Count - 2
                                If I > M Then
                                    r = aT.Rows.Count
                                    aT.InsertRows(r, 5.33, I - M)
                                    For c = r To aT.Rows.Count - 1
                                        aT.Rows(c).Style = "_DATA"
                                    Next
                                Else
                                    If I > 0 And I < M And M > 1 Then aT.DeleteRows(aT.Rows.Count - M + I, M - I)
                                    If I = 0 And I < M And M > 1 Then aT.DeleteRows(aT.Rows.Count - M + I, M - I - 1)
                                    If I = 0 Then
                                        aT.Rows(2).Height = 5.33
                                        For c = 0 To aT.Columns.Count - 1
                                            aT.Cells(2, c).TextString = "-"
                                        Next
                                    End If
                                End If
                                c = 1
                                For Each I1 As ListViewItem In ADATA.Items
                                    c += 1
                                    For r = 0 To aT.Columns.Count - 1
                                        ' Column r takes subitem r directly, so every ADATA item
                                        ' needs at least as many subitems as the table has
                                        ' columns.
                                        aT.Cells(c, r).TextString = I1.SubItems(r).Text
                                    Next
                                Next
                            End If

                            If TStyle.Name = "Lkoordinates" Then
                                Dim RS As String, query As String

                                aT.UpgradeOpen()

                                'trinam lentelę
                                For M As Integer = 1 To aT.Rows.Count - 1
                                    ' Clears every row from 1 down, keeping the header row 0. This
                                    ' happens before any checks, so the table stays empty if no
                                    ' marks are found or the boundary check fails.
                                    Dim aR As Row = aT.Rows(M)
                                    For I As Integer = 0 To aR.RightColumn
                                        aR(aR.TopRow, I).Value = ""
                                    Next
                                Next

                                ' The two block names come from settings records 8 and 9; a mark
                                ' is any block reference with either name.
                                Dim RiboZenklai As String = MyCommands.ZKadaDB.nustatymai.FindByID(8).Block_name
                                Dim KampoVidurioZenklai As String = MyCommands.ZKadaDB.nustatymai.FindByID(9).Block_name

                                ' The "<OR" and "OR>" operators wrap the two block-name tests, so
                                ' the filter accepts either name.
                                Dim acTypValBlock(3) As TypedValue
                                acTypValBlock.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
                                acTypValBlock.SetValue(New TypedValue(DxfCode.BlockName, RiboZenklai), 1)
                                acTypValBlock.SetValue(New TypedValue(DxfCode.BlockName, KampoVidurioZenklai), 2)
                                acTypValBlock.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 3)

                                ' Assign the filter criteria to a SelectionFilter object
                                Dim acSelFtrBlock As New SelectionFilter(acTypValBlock)

                                Dim acSSPrompt As PromptSelectionResult

                                ' When the selection status is not OK (for example, no matching
                                ' blocks), nothing is added and the table stays cleared.
                                acSSPrompt = acDoc.Editor.SelectAll(acSelFtrBlock)
                                If acSSPrompt.Status = PromptStatus.OK Then
                                    Dim KZxy As New ZKada_DbDataSet.KZxyDataTable
                                    'Pildome KZxy lentelę
                                    For Each SelectObjects As SelectedObject In acSSPrompt.Value
                                        Dim iRowKZxy As ZKada_DbDataSet.KZxyRow = KZxy.NewKZxyRow
                                        Dim acBlkRef As BlockReference = acTrans.GetObject(SelectObjects.ObjectId, OpenMode.ForRead)

                                        ' The table's X holds the drawing Y and its Y holds the
                                        ' drawing X. The same swap is applied in both vertex
                                        ' comparisons below, so they stay consistent with it.
                                        iRowKZxy.X = acBlkRef.Position.Y
                                        iRowKZxy.Y = acBlkRef.Position.X
                                        ' When no attribute object is obtained, KODAS stays unset
                                        ' for that row.
                                        Dim acBlkAttRef As AttributeReference = acTrans.GetObject(AcadObjektuValdymas.blkrefattr(acBlkRef.ObjectId, "KODAS"), OpenMode.ForRead)
                                        If Not IsNothing(acBlkAttRef) Then iRowKZxy.KODAS = acBlkAttRef.TextString

                                        acBlkAttRef = acTrans.GetObject(AcadObjektuValdymas.blkrefattr(acBlkRef.ObjectId, "NR"), OpenMode.ForRead)
                                        If Not IsNothing(acBlkAttRef) Then
                                            Dim TaskoNr As String = acBlkAttRef.TextString
                                            ' NR is set only when the attribute text is numeric;
                                            ' otherwise the row's NR stays unset.
                                            If IsNumeric(TaskoNr) Then iRowKZxy.NR = CInt(TaskoNr)
                                        End If

                                        KZxy.AddKZxyRow(iRowKZxy)
                                    Next

                                    ' Rows with NR below 10000 are kept and sorted ascending by
                                    ' NR. This order drives the vertex match, the listing order
                                    ' and the duplicate check.
                                    query = "NR < 10000"
                                    RS = "NR"
                                    ' Item(1) is NR, Item(2) is KODAS, Item(3) is X and Item(4) is
                                    ' Y, matching the column headers written below.
                                    Dim dRow() As DataRow = KZxy.Select(query, RS, DataViewRowState.CurrentRows)

                                    If dRow.Length > 0 Then
                                        Dim I, M, r As Integer
                                        I = dRow.Length

                                        M = aT.Rows.Count - 2
                                        Dim Maxkchd As Integer = aT.Columns.Count
                                        ' The main boundary polyline comes from
                                        ' MyCommands.ribosID; points beyond its vertex count are
                                        ' still listed.
                                        Dim ribLine As Polyline = acTrans.GetObject(MyCommands.ribosID, OpenMode.ForRead)
                                        Dim ssutampa As Boolean = True
                                        Dim sPoint2D As Point2d

                                        For v As Integer = 0 To ribLine.NumberOfVertices - 1
                                            sPoint2D = ribLine.GetPoint2dAt(v)
                                            ' Points are matched to polyline vertices by position
                                            ' in NR order, so boundary marks must be numbered in
                                            ' vertex order from the first vertex. The match needs
                                            ' exact equality, and fewer points than vertices
                                            ' do not match either.
                                            If v >= I OrElse dRow(v).Item(3) <> sPoint2D.Y OrElse dRow(v).Item(4) <> sPoint2D.X Then ssutampa = False : Exit For
                                        Next

                                        Dim VisiRibPosukTaskaiYraKZxy As Boolean = True

                                        ' Every vertex of each polyline in RibuIsiterpusiuID must
                                        ' coincide exactly with some row of KZxy, including rows
                                        ' excluded by the NR filter. Exit For leaves only the
                                        ' inner loop, but the flag stays False.
                                        For Each I1 As ObjectId In MyCommands.RibuIsiterpusiuID
                                            Dim ribLine1 As Polyline = acTrans.GetObject(I1, OpenMode.ForRead)
                                            Dim sPoint2d1 As Point2d
                                            For v As Integer = 0 To ribLine1.NumberOfVertices - 1
                                                sPoint2d1 = ribLine1.GetPoint2dAt(v)
                                                ' "R" formatting with the invariant culture writes
                                                ' the doubles so that the filter parses them back to
                                                ' the same value, which keeps the exact equality
                                                ' test meaningful.
                                                query = "X = " & sPoint2d1.Y.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & " AND Y = " & sPoint2d1.X.ToString("R", System.Globalization.CultureInfo.InvariantCulture)
                                                Dim dRowRibPos() As DataRow = KZxy.Select(query, Nothing, DataViewRowState.CurrentRows)
                                                If dRowRibPos.Length = 0 Then VisiRibPosukTaskaiYraKZxy = False : Exit For
                                            Next
                                        Next
                                        ' The table is filled only when both checks pass;
                                        ' otherwise an error message is shown instead.
                                        If ssutampa And VisiRibPosukTaskaiYraKZxy Then
                                            'pildome lentelę
                                            While I > M * Maxkchd / 4
                                                aT.InsertColumnsAndInherit(Maxkchd, Maxkchd - 1, 4)

                                                aT.Cells(0, Maxkchd).TextString = "Taško Nr."
                                                aT.Cells(0, Maxkchd).Borders.Bottom.IsVisible = True
                                                aT.Columns(Maxkchd).Width = 16

                                                aT.Cells(0, Maxkchd + 1).TextString = "Kodas"
                                                aT.Cells(0, Maxkchd + 1).Borders.Bottom.IsVisible = True
                                                aT.Columns(Maxkchd + 1).Width = 11

                                                aT.Cells(0, Maxkchd + 2).TextString = "X"
                                                aT.Cells(0, Maxkchd + 2).Borders.Bottom.IsVisible = True
                                                aT.Columns(Maxkchd + 2).Width = 32

                                                aT.Cells(0, Maxkchd + 3).TextString = "Y"
                                                aT.Cells(0, Maxkchd + 3).Borders.Bottom.IsVisible = True
                                                aT.Columns(Maxkchd + 3).Width = 32

                                                ' Re-reading the column count lets the loop
                                                ' condition see the added capacity.
                                                Maxkchd = aT.Columns.Count
                                            End While

                                            Dim kk As Integer = 0
                                            Dim kkM As Integer = 0
                                            Dim Ed_numeriaiKZ As String = ""
                                            For r = 0 To I - 1
                                                ' Point r goes into column block Fix(r/M) at row r+1
                                                ' minus block*M. Example: with M=20, r=25 lands in
                                                ' row 6 of the block starting at column 4.
                                                kkM = -Fix((r) / M) * M
                                                kk = Fix(r / M) * 4
                                                aT.Cells(r + 1 + kkM, kk).TextString = dRow(r).Item(1).ToString
                                                aT.Cells(r + 1 + kkM, kk + 1).TextString = dRow(r).Item(2).ToString
                                                ' Coordinates are shown with two decimals, a leading
                                                ' zero and no digit grouping.
                                                aT.Cells(r + 1 + kkM, kk + 2).TextString = FormatNumber(dRow(r).Item(3), 2, TriState.True, TriState.UseDefault, TriState.False)
                                                aT.Cells(r + 1 + kkM, kk + 3).TextString = FormatNumber(dRow(r).Item(4), 2, TriState.True, TriState.UseDefault, TriState.False)

                                                'tikriname ar nesikartoja taškų numeriai
                                                If r < I - 1 AndAlso dRow(r).Item(1) = dRow(r + 1).Item(1) Then
                                                    ' Because rows are sorted by NR, equal numbers are
                                                    ' adjacent. Each repeat is appended, so a number
                                                    ' that occurs three times is listed twice.
                                                    If Ed_numeriaiKZ.Length = 0 Then
                                                        Ed_numeriaiKZ = dRow(r + 1).Item(1).ToString
                                                    Else
                                                        Ed_numeriaiKZ = Ed_numeriaiKZ & ", " & dRow(r + 1).Item(1).ToString
                                                    End If
                                                End If
                                            Next
                                            ' The warning is shown after filling, and the table
                                            ' keeps all the listed points, duplicates included.
                                            If Ed_numeriaiKZ.Length > 0 Then MsgBox("Dėmesio! Koordinačių žiniaraštyje yra riboženklių arba ribos posūkio taškų su vienodais numeriais: " & Ed_numeriaiKZ & "!", , "Perspėjimas!")
                                        Else
                                            ' The table stays cleared in this case.
                                            MsgBox("Koordinačių žiniaraštis neužpildytas, nes ribos linijos viršūnių koordinatės nesutampa su riboženklių arba ribos posūkio taškų koordinatėmis!", , "Klaida!")
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Next
                End If
                ' The commit is reached only when no exception occurred, and it writes the edits
                ' to every processed table at once.
                acTrans.Commit()
            End Using

        Catch ex As System.Exception
            ' Leaving the Using block without a commit aborts the transaction, so no table changes
            ' from this run remain.
            MsgBox("Klaida užpildant koordinačių žiniaraščio lenteles:" & vbLf & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Klaida!")
        End Try
    End Sub

End Class

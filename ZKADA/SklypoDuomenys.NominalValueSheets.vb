' Writes the form's nominal-value data into pre-styled AutoCAD tables on three named layouts of
' the working drawing. NominaliVerte opens one transaction and looks up each layout by name. It
' walks the entities of each layout's block table record, picks out tables by their table style
' name, and copies text box values into fixed cell addresses. The L_NV9 sheet is different: its
' list region is cleared, grown if needed and refilled from the MMDATA list view. Every cell below
' that list is therefore addressed relative to a marker row found by its text. Edits are kept only
' if all three sheets are filled without error, because the single Commit comes last.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.DatabaseServices
Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the sheets in a fixed order: L_NV6, then L_NV9, then L_NV12. A layout absent from the
    ''' drawing is skipped. Any exception lands in the Catch, including a row or column index
    ''' outside a table. The drawing is then left unchanged, because the transaction is disposed
    ''' without being committed.
    ''' </summary>
    Private Sub NominaliVerte()
        Try
            ' Computed once and reused as the title cell, row 1 column 0, of the 612-style tables
            ' and of the L_NV9 table.
            Dim vekls As String = VeiklosRekvizitai(True, True, False)
            ' The address goes to row 8 on every sheet: column 3 in the 612-style tables, column 2
            ' in the L_NV9 table.
            Dim adr As String = I17.Text
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim acDoc As Document = DocumentManager.MdiActiveDocument
            ' All three layouts share this one transaction, so a failure on a later sheet also
            ' discards edits already made to earlier sheets.
            Using actTrans As Transaction = db.TransactionManager.StartTransaction
                Dim acLayMan As LayoutManager = LayoutManager.Current
                ' GetLayoutId returns a null id when no layout has that name, and IsValid rejects
                ' it, so a missing sheet is simply skipped.
                Dim lID As ObjectId = acLayMan.GetLayoutId(L_NV6)
                If lID.IsValid Then
                    Dim acLayout As Autodesk.AutoCAD.DatabaseServices.Layout = actTrans.GetObject(lID, OpenMode.ForRead)
                    Dim blktbl As BlockTableRecord = actTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                    For Each id As ObjectId In blktbl
                        ' Checking the class name from the ObjectId avoids opening entities that
                        ' are not tables.
                        If id.ObjectClass.Name = "AcDbTable" Then
                            Dim ackreptb As Table = actTrans.GetObject(id, OpenMode.ForRead)
                            ' TableStyle holds only an id, so the style record must be opened to
                            ' read its name.
                            Dim stlrec As TableStyle = actTrans.GetObject(ackreptb.TableStyle, OpenMode.ForRead)
                            ' Tables are identified by table style name, not by position, so the
                            ' template must keep these style names. Tables with any other style
                            ' are left untouched.
                            If stlrec.Name = "Lnominaliverte612" Then
                                ' Matching tables are opened for read first and upgraded to write
                                ' only after they match, so other tables are never opened for
                                ' write.
                                ackreptb.UpgradeOpen()
                                ' Addresses are zero-based (row, column) positions fixed by the
                                ' template. If the template gains or loses rows, every address
                                ' below must shift with it.
                                ackreptb.Cells(1, 0).TextString = vekls
                                ackreptb.Cells(6, 3).TextString = R57.Text
                                ' The prefix is written even when the number box is empty.
                                ackreptb.Cells(6, 4).TextString = " Nr. " & NVZ49.Text
                                ackreptb.Cells(8, 3).TextString = adr
                                ackreptb.Cells(12, 0).TextString = NVZ1.Text
                                ackreptb.Cells(15, 0).TextString = NVZ2.Text
                                ackreptb.Cells(17, 4).TextString = NVZ3.Text
                                ackreptb.Cells(18, 2).TextString = NVZ4.Text
                                ackreptb.Cells(18, 5).TextString = NVZ5.Text
                                ackreptb.Cells(19, 3).TextString = NVZ6.Text
                                ackreptb.Cells(20, 4).TextString = NVZ7.Text
                                ackreptb.Cells(21, 3).TextString = NVZ8.Text
                                ackreptb.Cells(23, 7).TextString = NVZ9.Text
                                ackreptb.Cells(24, 6).TextString = NVZ10.Text
                                ackreptb.Cells(26, 1).TextString = NVZ11.Text
                                ackreptb.Cells(28, 4).TextString = NVZ12.Text
                                ackreptb.Cells(28, 6).TextString = NVZ13.Text
                                ackreptb.Cells(29, 4).TextString = NVZ14.Text
                                ackreptb.Cells(29, 6).TextString = NVZ15.Text
                                ackreptb.Cells(30, 4).TextString = NVZ16.Text
                                ackreptb.Cells(30, 6).TextString = NVZ17.Text
                                ackreptb.Cells(31, 4).TextString = NVZ18.Text
                                ackreptb.Cells(31, 6).TextString = NVZ19.Text
                                ackreptb.Cells(32, 4).TextString = NVZ20.Text
                                ackreptb.Cells(32, 6).TextString = NVZ21.Text
                                ackreptb.Cells(33, 4).TextString = NVZ22.Text
                                ackreptb.Cells(33, 6).TextString = NVZ23.Text
                                ackreptb.Cells(35, 4).TextString = NVZ24.Text
                                ackreptb.Cells(36, 3).TextString = NVZ25.Text
                                ackreptb.Cells(36, 5).TextString = NVZ26.Text
                                ackreptb.Cells(37, 0).TextString = NVZ27.Text
                                ackreptb.Cells(37, 3).TextString = NVZ28.Text
                                ackreptb.Cells(38, 4).TextString = NVZ29.Text
                                ackreptb.Cells(38, 6).TextString = NVZ30.Text
                                ackreptb.Cells(39, 2).TextString = NVZ31.Text
                                ackreptb.Cells(39, 4).TextString = NVZ32.Text
                                ackreptb.Cells(40, 6).TextString = NVZ33.Text
                                ackreptb.Cells(41, 5).TextString = NVZ34.Text
                                ackreptb.Cells(42, 6).TextString = NVZ35.Text
                                ackreptb.Cells(43, 3).TextString = NVZ36.Text
                                ackreptb.Cells(47, 0).TextString = NVZ47.Text
                                ackreptb.Cells(47, 5).TextString = NVZ48.Text
                            End If
                        End If
                        ' A second test on the same entity: a table on the L_NV6 layout styled
                        ' Lnominaliverte9 receives a small grid. It fills rows 2 to 5 by columns 1
                        ' to 3 from NVZ37 to NVZ46, with only column 1 in row 5. A table has one
                        ' style, so it gets at most one of the two fillings.
                        If id.ObjectClass.Name = "AcDbTable" Then
                            Dim ackreptb As Table = actTrans.GetObject(id, OpenMode.ForRead)
                            Dim stlrec As TableStyle = actTrans.GetObject(ackreptb.TableStyle, OpenMode.ForRead)
                            If stlrec.Name = "Lnominaliverte9" Then
                                ackreptb.UpgradeOpen()
                                ackreptb.Cells(2, 1).TextString = NVZ37.Text
                                ackreptb.Cells(2, 2).TextString = NVZ38.Text
                                ackreptb.Cells(2, 3).TextString = NVZ39.Text
                                ackreptb.Cells(3, 1).TextString = NVZ40.Text
                                ackreptb.Cells(3, 2).TextString = NVZ41.Text
                                ackreptb.Cells(3, 3).TextString = NVZ42.Text
                                ackreptb.Cells(4, 1).TextString = NVZ43.Text
                                ackreptb.Cells(4, 2).TextString = NVZ44.Text
                                ackreptb.Cells(4, 3).TextString = NVZ45.Text
                                ackreptb.Cells(5, 1).TextString = NVZ46.Text
                            End If
                        End If
                    Next
                End If
                ' lID is reused; the same null-id check skips this sheet if the layout is absent.
                lID = acLayMan.GetLayoutId(L_NV9)
                If lID.IsValid Then
                    Dim acLayout As Autodesk.AutoCAD.DatabaseServices.Layout = actTrans.GetObject(lID, OpenMode.ForRead)
                    Dim blktbl As BlockTableRecord = actTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                    For Each id As ObjectId In blktbl
                        If id.ObjectClass.Name = "AcDbTable" Then
                            Dim ackreptb As Table = actTrans.GetObject(id, OpenMode.ForRead)
                            Dim stlrec As TableStyle = actTrans.GetObject(ackreptb.TableStyle, OpenMode.ForRead)
                            ' Same style name as the small grid on L_NV6, but here the table is
                            ' the full sheet with a variable-length list region.
                            If stlrec.Name = "Lnominaliverte9" Then
                                ackreptb.UpgradeOpen()
                                ackreptb.Cells(1, 0).TextString = vekls
                                ackreptb.Cells(6, 2).TextString = R57.Text
                                ackreptb.Cells(6, 3).TextString = " Nr. " & NVM208.Text
                                ackreptb.Cells(8, 2).TextString = adr
                                ackreptb.Cells(12, 0).TextString = NVM1.Text
                                ackreptb.Cells(15, 0).TextString = NVM2.Text
                                ' The search for the marker row starts at row 19. The table must
                                ' contain a row whose column 0 text starts with "4. Miš";
                                ' otherwise the index runs past the last row, the cell access
                                ' throws, and the Catch reports it.
                                Dim r As Integer = 19
                                Dim s As String = ackreptb.Cells(r, 0).TextString
                                ' Strings.Left returns the whole text when it is shorter than six
                                ' characters, so short or empty cells simply do not match.
                                Do While Not Strings.Left(s, 6) = "4. Miš"
                                    r += 1
                                    s = ackreptb.Cells(r, 0).TextString
                                Loop
                                ' r2 is the row just below the marker heading; every cell written
                                ' after the list is addressed from it.
                                Dim r2 As Integer = r + 1
                                ' The list occupies rows 20 to six rows above the heading. The
                                ' five rows between list and heading hold the four summary rows
                                ' written below plus one row not written here.
                                r -= 6
                                ' k counts the list rows, 20 to r inclusive. Example: heading at
                                ' row 30 gives r2 = 31, r = 24, k = 5, so the list is rows 20 to
                                ' 24.
                                Dim k As Integer = r - 19
                                Dim i As Integer
                                Dim j As Integer
                                ' Every column of every list row is blanked, so values from an
                                ' earlier fill do not survive when fewer items are written now.
                                For i = 20 To r
                                    For j = 0 To ackreptb.Columns.Count - 1
                                        ackreptb.Cells(i, j).TextString = ""
                                    Next
                                Next
                                Dim n As Integer = MMDATA.Items.Count
                                ' Rows are added only when the items fill or exceed the list, and
                                ' then one more than the shortfall, so at least one blank list row
                                ' remains. Example: k = 5 and n = 7 inserts 3 rows of height 5.33
                                ' at row 24, giving rows 20 to 27, and r2 moves from 31 to 34 as
                                ' the heading shifts down. When n < k nothing is inserted and the
                                ' surplus rows stay blank.
                                If n >= k Then
                                    ackreptb.InsertRows(r, 5.33, n - k + 1)
                                    r2 = r2 + n - k + 1
                                End If
                                i = 19
                                ' MMDATA item order becomes row order from row 20. Column j takes
                                ' SubItems(j + 1), so the item's own text is not copied, and each
                                ' item needs more subitems than the table has columns.
                                For Each item As ListViewItem In MMDATA.Items
                                    i = i + 1
                                    For j = 0 To ackreptb.Columns.Count - 1
                                        ackreptb.Cells(i, j).TextString = item.SubItems(j + 1).Text
                                    Next
                                    ' Each filled row, inserted or not, is given the _DATA cell
                                    ' style.
                                    CType(ackreptb.Rows(i), CellRange).Style = "_DATA"
                                Next
                                ' Fills four summary rows, r2 - 6 to r2 - 3, columns 1 to 7, from
                                ' controls looked up by name among TabPage13's direct children.
                                ' Each control number is 162 + column + 7 * row offset, so offset
                                ' 0 reads NVM163 to NVM169 and offset 3 reads NVM184 to NVM190.
                                ' Controls.Item returns Nothing for an unknown name, and reading
                                ' its Text then throws. r is reused as the column counter because
                                ' it is no longer needed as a row index.
                                With TabPage13.Controls
                                    For eil As Integer = 0 To 3
                                        For r = 1 To 7
                                            ackreptb.Cells(r2 - 6 + eil, r).TextString = .Item("NVM" & CStr(162 + r + eil * 7)).Text
                                        Next
                                    Next
                                End With
                                ' Every remaining cell is an offset from r2, so these cells follow
                                ' the heading however many rows the list grew by.
                                ackreptb.Cells(r2, 4).TextString = NVM195.Text
                                ackreptb.Cells(r2, 6).TextString = NVM196.Text
                                ackreptb.Cells(r2 + 2, 6).TextString = NVM197.Text
                                ackreptb.Cells(r2 + 3, 1).TextString = NVM198.Text
                                ackreptb.Cells(r2 + 4, 4).TextString = NVM199.Text
                                ackreptb.Cells(r2 + 4, 6).TextString = NVM200.Text
                                ackreptb.Cells(r2 + 5, 2).TextString = NVM201.Text
                                ackreptb.Cells(r2 + 5, 4).TextString = NVM202.Text
                                ackreptb.Cells(r2 + 6, 0).TextString = NVM209.Text
                                ackreptb.Cells(r2 + 7, 6).TextString = NVM203.Text
                                ackreptb.Cells(r2 + 8, 3).TextString = NVM204.Text
                                ackreptb.Cells(r2 + 8, 6).TextString = NVM205.Text
                                ackreptb.Cells(r2 + 12, 0).TextString = NVM206.Text
                                ackreptb.Cells(r2 + 12, 5).TextString = NVM207.Text
                            End If
                        End If
                    Next
                End If
                ' The third sheet is looked up the same way; an absent layout is skipped.
                lID = acLayMan.GetLayoutId(L_NV12)
                If lID.IsValid Then
                    Dim acLayout As Autodesk.AutoCAD.DatabaseServices.Layout = actTrans.GetObject(lID, OpenMode.ForRead)
                    Dim blktbl As BlockTableRecord = actTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                    For Each id As ObjectId In blktbl
                        If id.ObjectClass.Name = "AcDbTable" Then
                            Dim ackreptb As Table = actTrans.GetObject(id, OpenMode.ForRead)
                            Dim stlrec As TableStyle = actTrans.GetObject(ackreptb.TableStyle, OpenMode.ForRead)
                            ' Same style name as the main table on L_NV6 but a different cell map
                            ' filled from the NVK controls. Only the layout tells the two sheets
                            ' apart.
                            If stlrec.Name = "Lnominaliverte612" Then
                                ackreptb.UpgradeOpen()
                                ackreptb.Cells(1, 0).TextString = vekls
                                ackreptb.Cells(6, 3).TextString = R57.Text
                                ' The sheet number again gets the " Nr. " prefix, here from NVK54.
                                ackreptb.Cells(6, 4).TextString = " Nr. " & NVK54.Text
                                ackreptb.Cells(8, 3).TextString = adr
                                ackreptb.Cells(12, 0).TextString = NVK1.Text
                                ackreptb.Cells(15, 0).TextString = NVK2.Text
                                ackreptb.Cells(17, 5).TextString = NVK3.Text
                                ackreptb.Cells(18, 5).TextString = NVK4.Text
                                ackreptb.Cells(19, 1).TextString = NVK5.Text
                                ackreptb.Cells(19, 7).TextString = NVK6.Text
                                ackreptb.Cells(20, 5).TextString = NVK7.Text
                                ackreptb.Cells(21, 5).TextString = NVK8.Text
                                ackreptb.Cells(21, 6).TextString = NVK9.Text
                                ackreptb.Cells(23, 3).TextString = NVK10.Text
                                ackreptb.Cells(24, 4).TextString = NVK11.Text
                                ackreptb.Cells(25, 3).TextString = NVK12.Text
                                ackreptb.Cells(28, 1).TextString = NVK13.Text
                                ackreptb.Cells(28, 4).TextString = NVK14.Text
                                ackreptb.Cells(29, 1).TextString = NVK15.Text
                                ackreptb.Cells(29, 4).TextString = NVK16.Text
                                ackreptb.Cells(30, 1).TextString = NVK17.Text
                                ackreptb.Cells(30, 4).TextString = NVK18.Text
                                ackreptb.Cells(32, 1).TextString = NVK19.Text
                                ackreptb.Cells(32, 4).TextString = NVK20.Text
                                ackreptb.Cells(33, 1).TextString = NVK21.Text
                                ackreptb.Cells(33, 4).TextString = NVK22.Text
                                ackreptb.Cells(34, 1).TextString = NVK23.Text
                                ackreptb.Cells(34, 4).TextString = NVK24.Text
                                ackreptb.Cells(35, 5).TextString = NVK25.Text
                                ackreptb.Cells(36, 2).TextString = NVK26.Text
                                ackreptb.Cells(37, 0).TextString = NVK27.Text
                                ackreptb.Cells(38, 7).TextString = NVK28.Text
                                ackreptb.Cells(40, 4).TextString = NVK29.Text
                                ackreptb.Cells(40, 6).TextString = NVK30.Text
                                ackreptb.Cells(41, 4).TextString = NVK31.Text
                                ackreptb.Cells(41, 6).TextString = NVK32.Text
                                ackreptb.Cells(42, 4).TextString = NVK33.Text
                                ackreptb.Cells(42, 6).TextString = NVK34.Text
                                ackreptb.Cells(43, 4).TextString = NVK35.Text
                                ackreptb.Cells(43, 6).TextString = NVK36.Text
                                ackreptb.Cells(44, 4).TextString = NVK37.Text
                                ackreptb.Cells(44, 6).TextString = NVK38.Text
                                ackreptb.Cells(46, 3).TextString = NVK39.Text
                                ackreptb.Cells(47, 2).TextString = NVK40.Text
                                ackreptb.Cells(48, 3).TextString = NVK41.Text
                                ackreptb.Cells(48, 6).TextString = NVK43.Text
                                ackreptb.Cells(49, 1).TextString = NVK44.Text
                                ackreptb.Cells(50, 4).TextString = NVK45.Text
                                ackreptb.Cells(50, 6).TextString = NVK46.Text
                                ackreptb.Cells(51, 2).TextString = NVK47.Text
                                ackreptb.Cells(51, 4).TextString = NVK48.Text
                                ackreptb.Cells(52, 6).TextString = NVK49.Text
                                ackreptb.Cells(53, 4).TextString = NVK50.Text
                                ackreptb.Cells(54, 5).TextString = NVK51.Text
                                ' The last two writes sit at row 59, so the template table must
                                ' have at least 60 rows and 6 columns.
                                ackreptb.Cells(59, 0).TextString = NVK52.Text
                                ackreptb.Cells(59, 5).TextString = NVK53.Text
                            End If
                        End If
                    Next
                End If
                ' The only Commit, reached only when all three sheets were filled without an
                ' exception.
                actTrans.Commit()
            End Using
        Catch ex As System.Exception
            ' ex.ToString includes the exception type and stack trace. No edits remain, since
            ' leaving the Using block without Commit aborts the transaction.
            MsgBox("Klaida užpildant nominalios vertės žiniaraščius:" & vbLf & ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try
    End Sub

End Class

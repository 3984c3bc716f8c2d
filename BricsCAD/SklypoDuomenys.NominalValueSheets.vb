' Fills the tables on three paper-space layouts with text from this form's controls, all inside
' one database transaction. Each layout is found by a name held in a shared field, and its tables
' are recognised by table style name, not by position. Cells are then written at fixed row and
' column indices, so the table templates in the drawing must match those indices. On the second
' layout the table's list section grows or is cleared to fit the MMDATA list, and later cells are
' placed relative to a marker row. Any exception skips the commit, so no sheet keeps partial
' edits, and the error is shown to the user.
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Teigha.Colors
Imports Teigha.BoundaryRepresentation
Imports BrxApp = Bricscad.ApplicationServices
Imports BrxDb = Bricscad.DatabaseServices
Imports BrxEd = Bricscad.EditorInput
Imports BrxGe = Bricscad.Geometry

Partial Public Class SklypoDuomenys
    ''' <summary>
    ''' Layout name for the first sheet. It must be set before NominaliVerte runs; if no layout has
    ''' this name, the lookup yields an invalid id and the whole sheet is skipped.
    ''' </summary>
    Private Shared L_NV6 As String
    ''' <summary>
    ''' Layout name for the second sheet, which holds the variable-length list filled from MMDATA.
    ''' </summary>
    Private Shared L_NV9 As String
    ''' <summary>
    ''' Layout name for the third sheet. Its tables use the same style as the first sheet, but a
    ''' different cell map.
    ''' </summary>
    Private Shared L_NV12 As String

#Region "NOMINALIOS VERTĖS"

    ''' <summary>
    ''' Walks the three layouts in turn, opens every table entity on each, and writes control texts
    ''' into the cells of tables whose style name matches. All writes share one transaction that is
    ''' committed only after all three sheets are done.
    ''' </summary>
    Private Sub NominaliVerte()
        Try
            ' NV1 lapas su mišku
            Dim T1 As String = VeiklosRekvizitai(True, True, False)
            ' Text reused in row 8 of each sheet's main table: column 3 for the 612 style, column
            ' 2 for the second sheet.
            Dim T2 As String = I17.Text

            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim doc As BrxApp.Document = BrxApp.Application.DocumentManager.MdiActiveDocument
            ' If anything throws before Commit, disposing the transaction at End Using aborts it.
            ' This rolls back every sheet, not just the one that failed.
            Using acTrans As Transaction = db.TransactionManager.StartTransaction()
                Dim acLayoutMgr As LayoutManager = LayoutManager.Current
                Dim asd As ObjectId
                Dim acLayout As Layout
                Dim Br As BlockTableRecord
                ' GetLayoutId works on the current document's layouts. IsValid below is what turns
                ' a missing layout into "skip this sheet".
                asd = acLayoutMgr.GetLayoutId(L_NV6)
                If asd.IsValid Then
                    acLayout = acTrans.GetObject(asd, OpenMode.ForRead)
                    ' The second argument 0 is OpenMode.ForRead. The layout's block table record
                    ' is opened only so its entities can be enumerated.
                    Br = acTrans.GetObject(acLayout.BlockTableRecordId, 0)
                    For Each asd2 As ObjectId In Br
                        ' Checking ObjectClass.Name on the id avoids opening non-table entities at
                        ' all.
                        If asd2.ObjectClass.Name = "AcDbTable" Then
                            Dim myTable As Table = acTrans.GetObject(asd2, OpenMode.ForRead)
                            ' The table style name selects which cell map applies. Tables with any
                            ' other style pass through unchanged.
                            Select Case DirectCast(acTrans.GetObject(myTable.TableStyle, OpenMode.ForRead), TableStyle).Name
                                Case "Lnominaliverte612"
                                    ' The table was opened ForRead, so it must be upgraded before
                                    ' any TextString assignment, or the write would fail.
                                    myTable.UpgradeOpen()
                                    ' Every index below is hard-coded to the template's layout.
                                    ' Adding or removing a row or column in the template shifts
                                    ' every following address.
                                    myTable.Cells.Item(1, 0).TextString = T1
                                    myTable.Cells.Item(6, 3).TextString = R57.Text
                                    myTable.Cells.Item(6, 4).TextString = " Nr. " & NVZ49.Text
                                    myTable.Cells.Item(8, 3).TextString = T2

                                    myTable.Cells.Item(12, 0).TextString = NVZ1.Text
                                    myTable.Cells.Item(15, 0).TextString = NVZ2.Text
                                    myTable.Cells.Item(17, 4).TextString = NVZ3.Text
                                    myTable.Cells.Item(18, 2).TextString = NVZ4.Text
                                    myTable.Cells.Item(18, 5).TextString = NVZ5.Text
                                    myTable.Cells.Item(19, 3).TextString = NVZ6.Text
                                    myTable.Cells.Item(20, 4).TextString = NVZ7.Text
                                    myTable.Cells.Item(21, 3).TextString = NVZ8.Text
                                    myTable.Cells.Item(23, 7).TextString = NVZ9.Text
                                    myTable.Cells.Item(24, 6).TextString = NVZ10.Text
                                    myTable.Cells.Item(26, 1).TextString = NVZ11.Text
                                    myTable.Cells.Item(28, 4).TextString = NVZ12.Text
                                    myTable.Cells.Item(28, 6).TextString = NVZ13.Text
                                    myTable.Cells.Item(29, 4).TextString = NVZ14.Text
                                    myTable.Cells.Item(29, 6).TextString = NVZ15.Text
                                    myTable.Cells.Item(30, 4).TextString = NVZ16.Text
                                    myTable.Cells.Item(30, 6).TextString = NVZ17.Text
                                    myTable.Cells.Item(31, 4).TextString = NVZ18.Text
                                    myTable.Cells.Item(31, 6).TextString = NVZ19.Text
                                    myTable.Cells.Item(32, 4).TextString = NVZ20.Text
                                    myTable.Cells.Item(32, 6).TextString = NVZ21.Text
                                    myTable.Cells.Item(33, 4).TextString = NVZ22.Text
                                    myTable.Cells.Item(33, 6).TextString = NVZ23.Text
                                    myTable.Cells.Item(35, 4).TextString = NVZ24.Text
                                    myTable.Cells.Item(36, 3).TextString = NVZ25.Text
                                    myTable.Cells.Item(36, 5).TextString = NVZ26.Text
                                    myTable.Cells.Item(37, 0).TextString = NVZ27.Text
                                    myTable.Cells.Item(37, 3).TextString = NVZ28.Text
                                    myTable.Cells.Item(38, 4).TextString = NVZ29.Text
                                    myTable.Cells.Item(38, 6).TextString = NVZ30.Text
                                    myTable.Cells.Item(39, 2).TextString = NVZ31.Text
                                    myTable.Cells.Item(39, 4).TextString = NVZ32.Text
                                    myTable.Cells.Item(40, 6).TextString = NVZ33.Text
                                    myTable.Cells.Item(41, 5).TextString = NVZ34.Text
                                    myTable.Cells.Item(42, 6).TextString = NVZ35.Text
                                    myTable.Cells.Item(43, 3).TextString = NVZ36.Text
                                    myTable.Cells.Item(47, 0).TextString = NVZ47.Text
                                    myTable.Cells.Item(47, 5).TextString = NVZ48.Text
                            End Select
                        End If
                        ' The same entity is tested again for a second style. On the first layout,
                        ' a table styled Lnominaliverte9 receives NVZ37–NVZ46 as a grid in rows
                        ' 2–4, columns 1–3, plus cell (5,1).
                        If asd2.ObjectClass.Name = "AcDbTable" Then
                            Dim myTable As Table = acTrans.GetObject(asd2, OpenMode.ForRead)
                            Select Case DirectCast(acTrans.GetObject(myTable.TableStyle, OpenMode.ForRead), TableStyle).Name
                                Case "Lnominaliverte9"
                                    myTable.UpgradeOpen()
                                    myTable.Cells.Item(2, 1).TextString = NVZ37.Text
                                    myTable.Cells.Item(2, 2).TextString = NVZ38.Text
                                    myTable.Cells.Item(2, 3).TextString = NVZ39.Text
                                    myTable.Cells.Item(3, 1).TextString = NVZ40.Text
                                    myTable.Cells.Item(3, 2).TextString = NVZ41.Text
                                    myTable.Cells.Item(3, 3).TextString = NVZ42.Text
                                    myTable.Cells.Item(4, 1).TextString = NVZ43.Text
                                    myTable.Cells.Item(4, 2).TextString = NVZ44.Text
                                    myTable.Cells.Item(4, 3).TextString = NVZ45.Text
                                    myTable.Cells.Item(5, 1).TextString = NVZ46.Text
                            End Select
                        End If
                    Next
                End If

                ' NV2 lapas su mišku
                asd = acLayoutMgr.GetLayoutId(L_NV9)
                ' The second sheet repeats the same lookup pattern. Its Lnominaliverte9 table gets
                ' a different map from the one used on the first layout.
                If asd.IsValid Then
                    acLayout = acTrans.GetObject(asd, OpenMode.ForRead)
                    Br = acTrans.GetObject(acLayout.BlockTableRecordId, 0)
                    For Each asd2 As ObjectId In Br
                        If asd2.ObjectClass.Name = "AcDbTable" Then
                            Dim myTable As Table = acTrans.GetObject(asd2, OpenMode.ForRead)
                            Select Case DirectCast(acTrans.GetObject(myTable.TableStyle, OpenMode.ForRead), TableStyle).Name
                                Case "Lnominaliverte9"
                                    myTable.UpgradeOpen()
                                    ' Header cells here sit one column to the left of the
                                    ' 612-style map: (6,2), (6,3) and (8,2) instead of (6,3),
                                    ' (6,4) and (8,3).
                                    myTable.Cells.Item(1, 0).TextString = T1
                                    myTable.Cells.Item(6, 2).TextString = R57.Text
                                    myTable.Cells.Item(6, 3).TextString = " Nr. " & NVM208.Text
                                    myTable.Cells.Item(8, 2).TextString = T2
                                    myTable.Cells.Item(12, 0).TextString = NVM1.Text
                                    myTable.Cells.Item(15, 0).TextString = NVM2.Text

                                    ' Starting at row 19, the loop moves down until column 0
                                    ' begins with "4. Miš". That marker row is where the fixed
                                    ' summary block starts. If no row matches, the index runs past
                                    ' the table, Cells throws, and the outer Catch aborts
                                    ' everything.
                                    Dim MS As Integer = 19
                                    Dim lrq As String = myTable.Cells.Item(MS, 0).TextString
                                    While Strings.Left(lrq, 6) <> "4. Miš"
                                        MS = MS + 1
                                        lrq = myTable.Cells.Item(MS, 0).TextString
                                    End While
                                    ' IS1 is the row just after the marker. All later summary
                                    ' cells are addressed relative to it, so they follow the table
                                    ' as it grows.
                                    Dim IS1 As Integer = MS + 1
                                    ' The six rows above the marker belong to a fixed block. MS
                                    ' becomes the last list row and PL the number of list rows
                                    ' from 20 to MS. Example: marker at row 30 gives IS1 = 31, MS
                                    ' = 24 and PL = 5, so rows 20–24 hold the list.
                                    MS = MS - 6
                                    Dim PL As Integer = MS - 19

                                    ' Every cell of the list rows is blanked first, so values from
                                    ' a previous run do not linger when MMDATA now has fewer
                                    ' items. If PL is 0 or less, nothing is cleared.
                                    For j = 20 To MS
                                        For k = 0 To myTable.Columns.Count - 1
                                            myTable.Cells(j, k).TextString = ""
                                        Next
                                    Next
                                    ' Co is the number of list rows needed.
                                    Dim Co As Integer = MMDATA.Items.Count
                                    ' When the items fill or overflow the existing rows, Co − PL +
                                    ' 1 rows of height 5.33 are inserted at MS. That leaves room
                                    ' for Co + 1 rows, one spare. Example: Co = 7 and PL = 5 gives
                                    ' 3 new rows, and IS1 moves from 31 to 34. When Co < PL,
                                    ' nothing is inserted and the surplus rows stay blank.
                                    If Co >= PL Then
                                        myTable.InsertRows(MS, 5.33, Co - PL + 1)
                                        IS1 = IS1 + Co - PL + 1
                                    End If
                                    ' Row 19 sits just above the list, so the first item lands on
                                    ' row 20.
                                    Dim i As Integer = 19
                                    'Ciklas einantis per visus sąrašo elementus
                                    For Each Itm As ListViewItem In MMDATA.Items
                                        i = i + 1
                                        For a = 0 To myTable.Columns.Count - 1
                                            myTable.Cells(i, a).TextString = Itm.SubItems(a + 1).Text
                                        Next
                                        ' Rows inserted above take whatever style the insert gives
                                        ' them. Applying "_DATA" keeps every list row formatted
                                        ' alike.
                                        myTable.Rows(i).Style = "_DATA"
                                    Next

                                    ' The controls are fetched by name from TabPage13's direct
                                    ' children. A name that is not found there gives Nothing, and
                                    ' reading .Text then throws.
                                    Dim controlsCol = TabPage13.Controls
                                    For Eil = 0 To 3
                                        For Sk = 1 To 7
                                            ' Because + binds tighter than &, the number is summed
                                            ' before concatenation. Eil = 0, Sk = 1 gives
                                            ' "NVM163", and Eil = 3, Sk = 7 gives "NVM190". This
                                            ' fills a 4 × 7 block in rows IS1−6 to IS1−3, columns
                                            ' 1–7.
                                            myTable.Cells.Item(IS1 - 6 + Eil, Sk).TextString = controlsCol("NVM" & 162 + Sk + Eil * 7).Text
                                        Next
                                    Next

                                    ' The remaining cells of the second sheet are all placed at
                                    ' fixed offsets below IS1. Any inserted rows therefore carry
                                    ' them down as well.
                                    myTable.Cells.Item(IS1, 4).TextString = NVM195.Text
                                    myTable.Cells.Item(IS1, 6).TextString = NVM196.Text
                                    myTable.Cells.Item(IS1 + 2, 6).TextString = NVM197.Text
                                    myTable.Cells.Item(IS1 + 3, 1).TextString = NVM198.Text
                                    myTable.Cells.Item(IS1 + 4, 4).TextString = NVM199.Text
                                    myTable.Cells.Item(IS1 + 4, 6).TextString = NVM200.Text
                                    myTable.Cells.Item(IS1 + 5, 2).TextString = NVM201.Text
                                    myTable.Cells.Item(IS1 + 5, 4).TextString = NVM202.Text
                                    myTable.Cells.Item(IS1 + 6, 0).TextString = NVM209.Text
                                    myTable.Cells.Item(IS1 + 7, 6).TextString = NVM203.Text
                                    myTable.Cells.Item(IS1 + 8, 3).TextString = NVM204.Text
                                    myTable.Cells.Item(IS1 + 8, 6).TextString = NVM205.Text
                                    ' IS1 + 12 is the lowest row this sheet writes. The table must
                                    ' reach at least that far below the marker row.
                                    myTable.Cells.Item(IS1 + 12, 0).TextString = NVM206.Text
                                    myTable.Cells.Item(IS1 + 12, 5).TextString = NVM207.Text
                            End Select
                        End If
                    Next
                End If

                ' NV3 lapas su kirtimu
                asd = acLayoutMgr.GetLayoutId(L_NV12)
                ' On the third sheet only the Lnominaliverte612 style is matched. A
                ' Lnominaliverte9 table on this layout is left as is.
                If asd.IsValid Then
                    acLayout = acTrans.GetObject(asd, OpenMode.ForRead)
                    Br = acTrans.GetObject(acLayout.BlockTableRecordId, 0)
                    For Each asd2 As ObjectId In Br
                        If asd2.ObjectClass.Name = "AcDbTable" Then
                            Dim myTable As Table = acTrans.GetObject(asd2, OpenMode.ForRead)
                            Select Case DirectCast(acTrans.GetObject(myTable.TableStyle, OpenMode.ForRead), TableStyle).Name
                                Case "Lnominaliverte612"
                                    myTable.UpgradeOpen()
                                    ' Header cells use the same addresses as the first sheet's 612
                                    ' map. Only the number source differs: NVK54 instead of NVZ49.
                                    myTable.Cells.Item(1, 0).TextString = T1
                                    myTable.Cells.Item(6, 3).TextString = R57.Text
                                    myTable.Cells.Item(6, 4).TextString = " Nr. " & NVK54.Text
                                    myTable.Cells.Item(8, 3).TextString = T2
                                    myTable.Cells.Item(12, 0).TextString = NVK1.Text
                                    myTable.Cells.Item(15, 0).TextString = NVK2.Text
                                    myTable.Cells.Item(17, 5).TextString = NVK3.Text
                                    myTable.Cells.Item(18, 5).TextString = NVK4.Text
                                    myTable.Cells.Item(19, 1).TextString = NVK5.Text
                                    myTable.Cells.Item(19, 7).TextString = NVK6.Text
                                    myTable.Cells.Item(20, 5).TextString = NVK7.Text
                                    myTable.Cells.Item(21, 5).TextString = NVK8.Text
                                    myTable.Cells.Item(21, 6).TextString = NVK9.Text
                                    myTable.Cells.Item(23, 3).TextString = NVK10.Text
                                    myTable.Cells.Item(24, 4).TextString = NVK11.Text
                                    myTable.Cells.Item(25, 3).TextString = NVK12.Text
                                    myTable.Cells.Item(28, 1).TextString = NVK13.Text
                                    myTable.Cells.Item(28, 4).TextString = NVK14.Text
                                    myTable.Cells.Item(29, 1).TextString = NVK15.Text
                                    myTable.Cells.Item(29, 4).TextString = NVK16.Text
                                    myTable.Cells.Item(30, 1).TextString = NVK17.Text
                                    myTable.Cells.Item(30, 4).TextString = NVK18.Text
                                    myTable.Cells.Item(32, 1).TextString = NVK19.Text
                                    myTable.Cells.Item(32, 4).TextString = NVK20.Text
                                    myTable.Cells.Item(33, 1).TextString = NVK21.Text
                                    myTable.Cells.Item(33, 4).TextString = NVK22.Text
                                    myTable.Cells.Item(34, 1).TextString = NVK23.Text
                                    myTable.Cells.Item(34, 4).TextString = NVK24.Text
                                    myTable.Cells.Item(35, 5).TextString = NVK25.Text
                                    myTable.Cells.Item(36, 2).TextString = NVK26.Text
                                    myTable.Cells.Item(37, 0).TextString = NVK27.Text
                                    myTable.Cells.Item(38, 7).TextString = NVK28.Text
                                    myTable.Cells.Item(40, 4).TextString = NVK29.Text
                                    myTable.Cells.Item(40, 6).TextString = NVK30.Text
                                    myTable.Cells.Item(41, 4).TextString = NVK31.Text
                                    myTable.Cells.Item(41, 6).TextString = NVK32.Text
                                    myTable.Cells.Item(42, 4).TextString = NVK33.Text
                                    myTable.Cells.Item(42, 6).TextString = NVK34.Text
                                    myTable.Cells.Item(43, 4).TextString = NVK35.Text
                                    myTable.Cells.Item(43, 6).TextString = NVK36.Text
                                    myTable.Cells.Item(44, 4).TextString = NVK37.Text
                                    myTable.Cells.Item(44, 6).TextString = NVK38.Text

                                    ' This group from row 46 down to row 54 keeps the same
                                    ' hard-coded addressing as the rows above. The template must
                                    ' therefore have at least 55 rows before the signature rows at
                                    ' 59.
                                    myTable.Cells.Item(46, 3).TextString = NVK39.Text
                                    myTable.Cells.Item(47, 2).TextString = NVK40.Text
                                    myTable.Cells.Item(48, 3).TextString = NVK41.Text
                                    myTable.Cells.Item(48, 6).TextString = NVK43.Text
                                    myTable.Cells.Item(49, 1).TextString = NVK44.Text
                                    myTable.Cells.Item(50, 4).TextString = NVK45.Text
                                    myTable.Cells.Item(50, 6).TextString = NVK46.Text
                                    myTable.Cells.Item(51, 2).TextString = NVK47.Text
                                    myTable.Cells.Item(51, 4).TextString = NVK48.Text
                                    myTable.Cells.Item(52, 6).TextString = NVK49.Text
                                    myTable.Cells.Item(53, 4).TextString = NVK50.Text
                                    myTable.Cells.Item(54, 5).TextString = NVK51.Text

                                    ' Row 59 is the deepest cell written on this sheet.
                                    myTable.Cells.Item(59, 0).TextString = NVK52.Text
                                    myTable.Cells.Item(59, 5).TextString = NVK53.Text
                            End Select
                        End If
                    Next
                End If
                ' Commit runs only after all three layouts have been processed. That makes the
                ' fill all-or-nothing across the sheets.
                acTrans.Commit()
            End Using
        Catch ex As Exception
            ' The full exception text is shown, including the stack. By this point the transaction
            ' has already been aborted by its disposal.
            MsgBox("Klaida užpildant nominalios vertės žiniaraščius:" & vbLf & ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try
    End Sub

#End Region


End Class

' Fills the text cells of prepared tables on a series of drawing layouts with letter, title-page
' and schema wording built from the form's controls, and re-centres the map viewport on three of
' those layouts. Shared strings are computed once up front: the address, the header text, the
' parcel number with its matching label phrases, and the kind of approving act. Each layout is
' then looked up by name, its tables are picked out by table style name, and fixed (row, column)
' cells are overwritten. Everything runs in one transaction that is committed only after the last
' layout, so an exception anywhere leaves the drawing unchanged and is shown in a message box.
Imports Bricscad.ApplicationServices
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All cell positions below are fixed indices into the layout tables, so the tables must have
    ''' at least these rows and columns; a smaller table throws, and the Catch discards the edits to
    ''' every layout.
    ''' </summary>
    Private Sub Rastai_imones()
        Dim adr As String
        Dim sPav As String
        Dim x1 As Integer
        Dim st As String
        Dim t1, t2, t3, t4 As String
        ' Built once because the same address text goes into the request letters and the title
        ' page.
        adr = funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        sPav = R60.Text + " skyriaus"
        ' st is written as the header cell of nearly every table below.
        st = VeiklosRekvizitai(True, True, False)

        ' The four phrases default to cadastral-number wording: t1 is used on L_PP, t2 on L_AR and
        ' L_TK, t3 on L_KS and L_NB, and t4 (upper case) on L_SCH.
        t1 = "Prašau patikrinti žemės sklypo, kadastro Nr."
        t2 = "Atlikus žemės sklypo, kadastro Nr."
        t3 = "Matuotas žemės sklypas, kadastro Nr."
        t4 = "ŽEMĖS SKLYPO, KADASTRO NR."
        Dim kad As String = ""
        ' Text in R6 takes priority and switches all four phrases to the projected-number wording;
        ' otherwise a 12-character R8 is used.
        If R6.Text.Length > 0 Then
            kad = R6.Text
            t1 = "Prašau patikrinti žemės sklypo, projektinis Nr."
            t2 = "Atlikus žemės sklypo, projektinis Nr."
            t3 = "Matuotas žemės sklypas, projektinis Nr."
            t4 = "ŽEMĖS SKLYPO, PROJEKTINIS NR."
        Else
            ' Any R8 length other than exactly 12 leaves kad as "???", which is then written into
            ' the tables as is.
            If R8.Text.Length = 12 Then
                kad = funkcijos.kadnr(R8.Text)
                ' A counter above zero replaces the funkcijos.kadnr result with the raw R8 text
                ' plus a suffix, e.g. R8 "440012345678" and counter 3 give "440012345678-3", and
                ' switches to projected-number wording.
                If NumUpDown_SklypaSkiria.Value > 0 Then
                    kad = R8.Text + "-" + NumUpDown_SklypaSkiria.Value.ToString
                    t1 = "Prašau patikrinti žemės sklypo, projektinis Nr."
                    t2 = "Atlikus žemės sklypo, projektinis Nr."
                    t3 = "Matuotas žemės sklypas, projektinis Nr."
                    t4 = "ŽEMĖS SKLYPO, PROJEKTINIS NR."
                End If
            Else
                kad = "???"
            End If
        End If

        ' If R40 contains none of the three act words, sprendimas stays empty and aktas stays
        ' "įsakymu", so the approval clauses later start directly with R39.
        Dim sprendimas As String = ""
        Dim dalis As String
        Dim aktas As String = "įsakymu"
        ' InStr is 1-based and returns 0 when absent, hence x1 - 1 for the 0-based Remove;
        ' CompareMethod.Text makes the match case-insensitive. The removal length equals the
        ' word's length, and only the first occurrence is removed. The space before the word
        ' stays: "X tarybos sprendimas" becomes "X tarybos ", which is why sprendimas is later
        ' joined to R39 without a separator.
        x1 = InStr(R40.Text, "sprendimas", CompareMethod.Text)
        If x1 > 0 Then
            sprendimas = R40.Text.Remove(x1 - 1, 10)
            aktas = "sprendimu"
        End If
        ' The three checks are independent, so if R40 contains several of these words, the last
        ' matching check sets both sprendimas and aktas.
        x1 = InStr(R40.Text, "potvarkis", CompareMethod.Text)
        If x1 > 0 Then
            sprendimas = R40.Text.Remove(x1 - 1, 9)
            aktas = "potvarkiu"
        End If
        x1 = InStr(R40.Text, "įsakymas", CompareMethod.Text)
        If x1 > 0 Then
            sprendimas = R40.Text.Remove(x1 - 1, 8)
            aktas = "įsakymu"
        End If

        ' Every layout edited below belongs to the active document's database.
        Dim ms As Database = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Database
        Try
            ' Leaving this Using block without reaching Commit, as happens when an exception jumps
            ' to the Catch, aborts the transaction, so partly filled layouts are never kept.
            Using ts As Transaction = ms.TransactionManager.StartTransaction
                Dim lm As LayoutManager = LayoutManager.Current
                Dim LayoutId As ObjectId = lm.GetLayoutId(L_PP)
                ' The IsValid check lets each section skip a layout name the drawing does not
                ' contain.
                If LayoutId.IsValid Then
                    Dim Layoutas As Layout = TryCast(ts.GetObject(LayoutId, OpenMode.ForRead), Layout)
                    Dim btr As BlockTableRecord = ts.GetObject(Layoutas.BlockTableRecordId, OpenMode.ForRead)
                    ' Walks every entity of the layout's paper-space block. Only tables with the
                    ' matching style are changed, and every such table on the layout receives the
                    ' same values.
                    For Each entId As ObjectId In btr
                        If entId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = TryCast(ts.GetObject(entId, OpenMode.ForRead), Table)
                            Dim stl As TableStyle = ts.GetObject(tbl.TableStyle, OpenMode.ForRead)
                            If stl.Name = "LPrasymas" Then
                                ' The table was opened for read; UpgradeOpen makes it writable in
                                ' the same transaction before any cell is set.
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 0).TextString = st
                                tbl.Cells(4, 0).TextString = sPav

                                tbl.Cells(7, 2).TextString = R74.Text
                                tbl.Cells(9, 2).TextString = I17.Text

                                tbl.Cells(12, 1).TextString = t1
                                tbl.Cells(12, 4).TextString = kad
                                tbl.Cells(14, 1).TextString = adr
                                tbl.Cells(18, 0).TextString = KadastroDuomenisNustate(True)
                                tbl.Cells(20, 0).TextString = R65.Text
                                tbl.Cells(22, 0).TextString = "Matininkas"
                                tbl.Cells(22, 4).TextString = I10.Text
                            End If
                        End If
                    Next
                End If

                ' Same header cells as L_PP, but the date cell gets today's date in the current
                ' culture's short format instead of R74.
                LayoutId = lm.GetLayoutId(L_PPTPD)
                If LayoutId.IsValid Then
                    Dim Layoutas As Layout = TryCast(ts.GetObject(LayoutId, OpenMode.ForRead), Layout)
                    Dim btr As BlockTableRecord = ts.GetObject(Layoutas.BlockTableRecordId, OpenMode.ForRead)
                    For Each entId As ObjectId In btr
                        If entId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = TryCast(ts.GetObject(entId, OpenMode.ForRead), Table)
                            Dim stl As TableStyle = ts.GetObject(tbl.TableStyle, OpenMode.ForRead)
                            If stl.Name = "LPrasymas" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 0).TextString = st
                                tbl.Cells(4, 0).TextString = sPav

                                tbl.Cells(7, 2).TextString = Today.ToShortDateString
                                tbl.Cells(9, 2).TextString = I17.Text

                                ' "r. sav." and "m. sav." are tested before plain "sav." because
                                ' both contain "sav."; testing it first would leave "r.
                                ' savivaldybės". Example: "Abc r. sav." gives x1 = 5, Remove(4, 7)
                                ' leaves "Abc ", and the insert yields "Abc rajono savivaldybės ".
                                ' The inserted text ends in a space so R14 can follow directly;
                                ' unmatched text is kept as typed, with no added space.
                                Dim sav As String = R15.Text
                                x1 = InStr(sav, "r. sav.", CompareMethod.Text)
                                If x1 > 0 Then
                                    sav = sav.Remove(x1 - 1, 7)
                                    sav = sav.Insert(x1 - 1, "rajono savivaldybės ")
                                Else
                                    x1 = InStr(sav, "m. sav.", CompareMethod.Text)
                                    If x1 > 0 Then
                                        sav = sav.Remove(x1 - 1, 7)
                                        sav = sav.Insert(x1 - 1, "miesto savivaldybės ")
                                    Else
                                        x1 = InStr(sav, "sav.", CompareMethod.Text)
                                        If x1 > 0 Then
                                            sav = sav.Remove(x1 - 1, 4)
                                            sav = sav.Insert(x1 - 1, "savivaldybės ")
                                        End If
                                    End If
                                End If

                                ' Each fixed piece ends in a space so dalis can be appended
                                ' directly.
                                Dim vieta As String = R16.Text + " apskrities " + sav + R14.Text + " seniūnijos " + funkcijos.kilmininkas(R7.Text) + " kadastro vietovės "

                                ' Only these two endings are rewritten to fit the "Prašau
                                ' patikslinti ..." sentence; the removal counts 8 and 16 are the
                                ' lengths of the matched endings. EndsWith is case-sensitive, so
                                ' other spellings pass through unchanged.
                                dalis = R62.Text
                                If dalis.EndsWith("projektu") Then
                                    dalis = dalis.Remove(dalis.Length - 8)
                                    dalis = dalis.Insert(dalis.Length, "projektą")
                                End If
                                If dalis.EndsWith("prilygintu planu") Then
                                    dalis = dalis.Remove(dalis.Length - 16)
                                    dalis = dalis.Insert(dalis.Length, "prilygintą planą")
                                End If
                                Dim prasymas As String = "  Prašau patikslinti " + vieta + dalis
                                ' With R68 filled, R68 and R39 are joined by a space. Otherwise
                                ' the act text taken from R40 is lowercased as a whole, unless it
                                ' starts with "NŽT", so it reads mid-sentence.
                                If R68.Text.Length > 0 Then
                                    prasymas += ", patvirtintą " + R68.Text + " " + R39.Text + " " + aktas + " Nr. " + R41.Text + "."
                                Else
                                    Dim skyrius As String = sprendimas
                                    If (sprendimas.StartsWith("NŽT")) = False Then skyrius = LCase(skyrius)
                                    prasymas += ", patvirtintą " + skyrius + R39.Text + " " + aktas + " Nr. " + R41.Text + "."
                                End If
                                tbl.Cells(12, 0).TextString = prasymas
                                ' The signature row is counted from the end of the table, so it
                                ' follows the table's actual row count rather than a fixed index.
                                tbl.Cells(tbl.Rows.Count - 2, 0).TextString = "Matininkas"
                                tbl.Cells(tbl.Rows.Count - 2, 4).TextString = I10.Text
                            End If
                        End If
                    Next
                End If


                '------------------------------Pirmas_Titulinis
                LayoutId = lm.GetLayoutId(L_T)
                ' The title layout holds two tables, "LTitulinis" and "Lpagrindine", and both are
                ' filled in the same pass over the entities.
                If LayoutId.IsValid Then
                    Dim Layoutas As Layout = TryCast(ts.GetObject(LayoutId, OpenMode.ForRead), Layout)
                    Dim btr As BlockTableRecord = ts.GetObject(Layoutas.BlockTableRecordId, OpenMode.ForRead)
                    For Each entId As ObjectId In btr
                        If entId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = TryCast(ts.GetObject(entId, OpenMode.ForRead), Table)
                            Dim stl As TableStyle = ts.GetObject(tbl.TableStyle, OpenMode.ForRead)
                            If stl.Name = "LTitulinis" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(2, 1).TextString = adr
                                tbl.Cells(3, 1).TextString = R7.Text
                                ' Splits R8 into three four-character groups, e.g. "440012345678"
                                ' gives "4400", "1234" and "5678". A group is written only when R8
                                ' is long enough, so cells for missing groups keep their old text;
                                ' the last group needs exactly 12 characters.
                                If R8.Text.Length >= 4 Then
                                    tbl.Cells(4, 1).TextString = Strings.Left(R8.Text, 4)
                                End If
                                If R8.Text.Length >= 8 Then
                                    tbl.Cells(5, 1).TextString = Strings.Mid(R8.Text, 5, 4)
                                End If
                                If R8.Text.Length = 12 Then
                                    tbl.Cells(6, 1).TextString = Strings.Right(R8.Text, 4)
                                End If
                                tbl.Cells(7, 1).TextString = R6.Text
                                tbl.Cells(9, 1).TextString = savininkai()

                                ' The approval lines are written only into a 13-row table and only
                                ' when R62 has text. Here sprendimas is not lowercased and no
                                ' final period is added.
                                If tbl.Rows.Count = 13 AndAlso R62.Text.Length > 0 Then
                                    tbl.Cells(11, 1).TextString = R62.Text + ","
                                    If R68.Text.Length > 0 Then
                                        tbl.Cells(12, 1).TextString = R68.Text + " " + R39.Text + " " + aktas + " Nr. " + R41.Text
                                    Else
                                        tbl.Cells(12, 1).TextString = sprendimas + R39.Text + " " + aktas + " Nr. " + R41.Text
                                    End If
                                End If
                            End If
                            ' A separate If rather than ElseIf; a table matching neither style is
                            ' left untouched.
                            If stl.Name = "Lpagrindine" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 1).TextString = st
                                tbl.Cells(2, 0).TextString = "Matininkas"
                                tbl.Cells(2, 1).TextString = I10.Text

                                tbl.Cells(2, 3).TextString = R74.Text
                                tbl.Cells(7, 0).TextString = R72.Text
                                tbl.Cells(7, 2).TextString = R2.Text
                                tbl.Cells(7, 3).TextString = R71.Text
                            End If
                        End If
                    Next
                End If

                ' Uses the t2 wording and different row positions from L_PP, with no department
                ' cell.
                LayoutId = lm.GetLayoutId(L_AR)
                If LayoutId.IsValid Then
                    Dim Layoutas As Layout = TryCast(ts.GetObject(LayoutId, OpenMode.ForRead), Layout)
                    Dim btr As BlockTableRecord = ts.GetObject(Layoutas.BlockTableRecordId, OpenMode.ForRead)
                    For Each entId As ObjectId In btr
                        If entId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = TryCast(ts.GetObject(entId, OpenMode.ForRead), Table)
                            Dim stl As TableStyle = ts.GetObject(tbl.TableStyle, OpenMode.ForRead)
                            If stl.Name = "LPrasymas" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 0).TextString = st
                                tbl.Cells(5, 2).TextString = R74.Text
                                tbl.Cells(8, 2).TextString = I17.Text
                                tbl.Cells(11, 1).TextString = t2
                                tbl.Cells(11, 4).TextString = kad
                                tbl.Cells(13, 1).TextString = adr
                                tbl.Cells(tbl.Rows.Count - 2, 0).TextString = "Matininkas"
                                tbl.Cells(tbl.Rows.Count - 2, 4).TextString = I10.Text
                            End If
                        End If
                    Next
                End If

                ' This table takes the measured parcel summary; areas get " m²" appended as typed,
                ' without checks.
                LayoutId = lm.GetLayoutId(L_KS)
                If LayoutId.IsValid Then
                    Dim Layoutas As Layout = TryCast(ts.GetObject(LayoutId, OpenMode.ForRead), Layout)
                    Dim btr As BlockTableRecord = ts.GetObject(Layoutas.BlockTableRecordId, OpenMode.ForRead)
                    For Each entId As ObjectId In btr
                        If entId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = TryCast(ts.GetObject(entId, OpenMode.ForRead), Table)
                            Dim stl As TableStyle = ts.GetObject(tbl.TableStyle, OpenMode.ForRead)
                            If stl.Name = "LPrasymas" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 0).TextString = st
                                tbl.Cells(5, 1).TextString = t3
                                tbl.Cells(5, 4).TextString = kad
                                tbl.Cells(7, 1).TextString = adr
                                tbl.Cells(10, 4).TextString = SK2.Text
                                ' Row 11 gets a fixed height before up to three stacked lines are
                                ' written into it.
                                tbl.Rows(11).Height = 6.05
                                ' SK3, SK4 and SK5 are joined with the MText paragraph break "\P"
                                ' only while each earlier one is non-empty. SK4 is ignored when
                                ' SK3 is empty, and SK5 when SK4 is empty. With SK3 empty, the
                                ' cell keeps its old text.
                                If SK3.Text.Length > 0 Then
                                    tbl.Cells(11, 4).TextString = SK3.Text
                                    If SK4.Text.Length > 0 Then
                                        tbl.Cells(11, 4).TextString = SK3.Text + "\P" + SK4.Text
                                        If SK5.Text.Length > 0 Then
                                            tbl.Cells(11, 4).TextString = SK3.Text + "\P" + SK4.Text + "\P" + SK5.Text
                                        End If
                                    End If
                                End If
                                tbl.Cells(13, 3).TextString = SK6.Text
                                tbl.Cells(14, 3).TextString = SK1.Text + " m²"
                                ' Example: R0 "1200" and SK11 "300" give "1200 m² + 300 m² (kitų
                                ' sklypo dalių plotas) = 1500 m²". Only SK11 is checked with
                                ' IsNumeric; a non-numeric R0 makes CInt throw, which rolls back
                                ' everything. CInt rounds fractional text to a whole number.
                                If SK11.Text.Length > 0 And IsNumeric(SK11.Text) = True Then
                                    Dim skp As Integer = CInt(R0.Text) + CInt(SK11.Text)
                                    tbl.Cells(15, 3).TextString = R0.Text + " m² + " + SK11.Text + " m² (kitų sklypo dalių plotas) = " + skp.ToString + " m²"
                                Else
                                    tbl.Cells(15, 3).TextString = R0.Text + " m²"
                                End If

                                tbl.Cells(16, 3).TextString = SK7.Text + " m²"
                                tbl.Cells(17, 3).TextString = SK8.Text + " m²"
                                tbl.Cells(18, 3).TextString = SK9.Text
                                tbl.Cells(21, 0).TextString = SK10.Text
                                tbl.Cells(tbl.Rows.Count - 2, 0).TextString = "Matininkas"
                                tbl.Cells(tbl.Rows.Count - 2, 4).TextString = I10.Text
                            End If
                        End If
                    Next
                End If
                ' This layout lists NBdata's rows in a table whose data area grows to fit, and it
                ' re-centres the second viewport.
                LayoutId = lm.GetLayoutId(L_NB)

                If LayoutId.IsValid Then
                    Dim Layoutas As Layout = TryCast(ts.GetObject(LayoutId, OpenMode.ForRead), Layout)
                    Dim btr As BlockTableRecord = ts.GetObject(Layoutas.BlockTableRecordId, OpenMode.ForRead)
                    ' vpn counts viewports in iteration order; only the second one is re-centred.
                    Dim vpn As Integer = 0
                    For Each entId As ObjectId In btr
                        If entId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = TryCast(ts.GetObject(entId, OpenMode.ForRead), Table)
                            Dim stl As TableStyle = ts.GetObject(tbl.TableStyle, OpenMode.ForRead)
                            If stl.Name = "Lnasumas" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 0).TextString = st
                                tbl.Cells(4, 1).TextString = t3
                                tbl.Cells(4, 4).TextString = kad
                                tbl.Cells(6, 1).TextString = adr

                                ' The table keeps Rows.Count - 16 data rows starting at row 10.
                                ' They are blanked in columns 0–3 first, so values from an
                                ' earlier, longer list do not remain.
                                Dim kieksarase As Integer = NBdata.Items.Count

                                Dim irasuopalubeje As Integer = tbl.Rows.Count - 16

                                For rr As Integer = 10 To 10 + irasuopalubeje - 1
                                    For sj As Integer = 0 To 3
                                        tbl.Cells(rr, sj).TextString = ""
                                    Next
                                Next

                                ' Example: a 20-row table has 4 slots (rows 10–13). With 6 items,
                                ' inspase is 13 and two rows of height 5.33 are inserted there,
                                ' giving 22 rows, and the style loop covers rows 13 to 15. A list
                                ' shorter than the slots removes no rows; the spare slots stay
                                ' blank.
                                If kieksarase > irasuopalubeje Then
                                    'daugiau irasu
                                    Dim inspase As Integer = tbl.Rows.Count - 7
                                    tbl.InsertRows(inspase, 5.33, kieksarase - irasuopalubeje)
                                    For r As Integer = inspase To tbl.Rows.Count - 7
                                        For sj As Integer = 0 To tbl.Columns.Count - 1
                                            CType(tbl.Cells(r, sj), Teigha.DatabaseServices.CellRange).Style = "_TITLE"
                                        Next
                                    Next
                                End If

                                ' rr1 is incremented before use, so the first item lands in row
                                ' 10. Each item needs at least four subitems; a shorter one throws
                                ' and rolls back all layouts.
                                Dim rr1 As Integer = 9
                                For Each lvi As ListViewItem In NBdata.Items
                                    rr1 += 1
                                    For sj As Integer = 0 To 3
                                        tbl.Cells(rr1, sj).TextString = lvi.SubItems(sj).Text
                                    Next
                                Next
                                ' NB.Text goes once into column 4 of the first data row, whatever
                                ' the item count.
                                tbl.Cells(10, 4).TextString = NB.Text
                                ' Counted from the end, so these rows stay correct after rows are
                                ' inserted above them.
                                tbl.Cells(tbl.Rows.Count - 4, 3).TextString = "matininkas " + I10.Text
                                tbl.Cells(tbl.Rows.Count - 1, 0).TextString = R69.Text
                            End If
                        End If
                        ' In a paper-space layout the first viewport is normally the layout's own
                        ' overall viewport, so the second is the first drawn view.
                        If entId.ObjectClass.Name = "AcDbViewport" Then
                            vpn += 1
                            If vpn = 2 Then
                                ' The object at MyCommands.ribosID must be a Polyline with bounds;
                                ' otherwise the cast or Bounds.Value throws and the Catch discards
                                ' all edits.
                                Dim extasd As Teigha.DatabaseServices.Extents3d = CType(ts.GetObject(MyCommands.ribosID, OpenMode.ForRead), Teigha.DatabaseServices.Polyline).Bounds.Value
                                ' Halving the vector from MaxPoint to MinPoint and adding it to
                                ' MaxPoint gives the box centre. Example: min (0,0) and max
                                ' (100,40) give the vector (-100,-40), halved to (-50,-20), so the
                                ' centre is (50,20).
                                Dim Int1 As Teigha.Geometry.Vector3d = extasd.MaxPoint.GetVectorTo(extasd.MinPoint)
                                Int1 = Int1.DivideBy(2)
                                Dim ItaskasPus As Teigha.Geometry.Point3d = extasd.MaxPoint.Add(Int1)


                                Dim vp As Viewport = ts.GetObject(entId, OpenMode.ForWrite)
                                vp.ViewCenter = New Point2d(ItaskasPus.X, ItaskasPus.Y)
                                ' Example: mast 0.5 gives CustomScale 2; the schema tables print
                                ' the same mast as mast * 1000, here "500".
                                vp.CustomScale = 1 / MyCommands.mast
                            End If

                        End If
                    Next
                End If


                ' Same fill as L_PP, but two rows lower (9, 11, 14, 16), with t2 wording and R27
                ' in place of R74.
                LayoutId = lm.GetLayoutId(L_TK)
                If LayoutId.IsValid Then
                    Dim Layoutas As Layout = TryCast(ts.GetObject(LayoutId, OpenMode.ForRead), Layout)
                    Dim btr As BlockTableRecord = ts.GetObject(Layoutas.BlockTableRecordId, OpenMode.ForRead)
                    For Each entId As ObjectId In btr
                        If entId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = TryCast(ts.GetObject(entId, OpenMode.ForRead), Table)
                            Dim stl As TableStyle = ts.GetObject(tbl.TableStyle, OpenMode.ForRead)
                            If stl.Name = "LPrasymas" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 0).TextString = st
                                tbl.Cells(4, 0).TextString = sPav
                                tbl.Cells(9, 2).TextString = R27.Text
                                tbl.Cells(11, 2).TextString = I17.Text
                                tbl.Cells(14, 1).TextString = t2
                                tbl.Cells(14, 4).TextString = kad
                                tbl.Cells(16, 1).TextString = adr
                                tbl.Cells(tbl.Rows.Count - 2, 0).TextString = "Matininkas"
                                tbl.Cells(tbl.Rows.Count - 2, 4).TextString = I10.Text
                            End If
                        End If
                    Next
                End If

                ' The "LSchema" table heading uses the upper-case phrase t4 with kad; the viewport
                ' handling matches L_NB.
                LayoutId = lm.GetLayoutId(L_SCH)
                If LayoutId.IsValid Then
                    Dim Layoutas As Layout = TryCast(ts.GetObject(LayoutId, OpenMode.ForRead), Layout)
                    Dim btr As BlockTableRecord = ts.GetObject(Layoutas.BlockTableRecordId, OpenMode.ForRead)
                    Dim vpn As Integer = 0
                    For Each entId As ObjectId In btr
                        If entId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = TryCast(ts.GetObject(entId, OpenMode.ForRead), Table)
                            Dim stl As TableStyle = ts.GetObject(tbl.TableStyle, OpenMode.ForRead)
                            If stl.Name = "LSchema" Then
                                tbl.UpgradeOpen()
                                tbl.Cells(0, 0).TextString = t4
                                tbl.Cells(0, 4).TextString = kad

                                ' The product is formatted by CStr in the current culture, so a
                                ' fractional result keeps its decimals.
                                tbl.Cells(2, 3).TextString = CStr(MyCommands.mast * 1000)

                                tbl.Cells(9, 2).TextString = st
                                tbl.Cells(12, 2).TextString = I12.Text
                                tbl.Cells(12, 3).TextString = I10.Text
                                tbl.Cells(12, 6).TextString = R27.Text
                            End If
                        End If
                        If entId.ObjectClass.Name = "AcDbViewport" Then
                            vpn += 1
                            If vpn = 2 Then
                                Dim extasd As Teigha.DatabaseServices.Extents3d = CType(ts.GetObject(MyCommands.ribosID, OpenMode.ForRead), Teigha.DatabaseServices.Polyline).Bounds.Value
                                Dim Int1 As Teigha.Geometry.Vector3d = extasd.MaxPoint.GetVectorTo(extasd.MinPoint)
                                Int1 = Int1.DivideBy(2)
                                Dim ItaskasPus As Teigha.Geometry.Point3d = extasd.MaxPoint.Add(Int1)
                                Dim vp As Viewport = ts.GetObject(entId, OpenMode.ForWrite)
                                vp.ViewCenter = New Point2d(ItaskasPus.X, ItaskasPus.Y)
                                vp.CustomScale = 1 / MyCommands.mast
                            End If
                        End If
                    Next
                End If

                ' Reuses t1 and t2 as scratch strings and overwrites their phrase wording; no
                ' section after this one reads them, so code moved below this block would see the
                ' new values.
                LayoutId = lm.GetLayoutId(L_IP)
                If LayoutId.IsValid Then
                    Dim Layoutas As Layout = TryCast(ts.GetObject(LayoutId, OpenMode.ForRead), Layout)
                    Dim btr As BlockTableRecord = ts.GetObject(Layoutas.BlockTableRecordId, OpenMode.ForRead)
                    Dim vpn As Integer = 0
                    For Each entId As ObjectId In btr
                        If entId.ObjectClass.Name = "AcDbTable" Then
                            Dim tbl As Table = TryCast(ts.GetObject(entId, OpenMode.ForRead), Table)
                            Dim stl As TableStyle = ts.GetObject(tbl.TableStyle, OpenMode.ForRead)
                            If stl.Name = "LSchema" Then
                                tbl.UpgradeOpen()
                                ' InStr searches R15.Text while the edits apply to t1; the
                                ' positions match because t1 starts as a copy of R15.Text. The
                                ' abbreviation order is the same as for L_PPTPD.
                                t1 = R15.Text
                                x1 = InStr(R15.Text, "r. sav.", CompareMethod.Text)
                                If x1 > 0 Then
                                    t1 = t1.Remove(x1 - 1, 7)
                                    t1 = t1.Insert(x1 - 1, "rajono savivaldybės ")
                                Else
                                    x1 = InStr(R15.Text, "m. sav.", CompareMethod.Text)
                                    If x1 > 0 Then
                                        t1 = t1.Remove(x1 - 1, 7)
                                        t1 = t1.Insert(x1 - 1, "miesto savivaldybės ")
                                    Else
                                        x1 = InStr(R15.Text, "sav.", CompareMethod.Text)
                                        If x1 > 0 Then
                                            t1 = t1.Remove(x1 - 1, 4)
                                            t1 = t1.Insert(x1 - 1, "savivaldybės ")
                                        End If
                                    End If
                                End If

                                t2 = R16.Text + " apskrities " + t1 + R14.Text + " seniūnijos " + funkcijos.kilmininkas(R7.Text) + " kadastro vietovės "
                                ' Here the endings become "projekto" and "prilyginto plano" to go
                                ' with "patvirtinto", and the act text is not lowercased, unlike
                                ' the L_PPTPD letter.
                                Dim d1 As String = R62.Text
                                If d1.EndsWith("projektu") Then
                                    d1 = d1.Remove(d1.Length - 8)
                                    d1 = d1.Insert(d1.Length, "projekto")
                                End If
                                If d1.EndsWith("prilygintu planu") Then
                                    d1 = d1.Remove(d1.Length - 16)
                                    d1 = d1.Insert(d1.Length, "prilyginto plano")
                                End If
                                Dim tekstas As String = t2 + d1

                                If R68.Text.Length > 0 Then
                                    tekstas = tekstas + ", patvirtinto " + R68.Text + " " + R39.Text + " " + aktas + " Nr. " + R41.Text + "."
                                Else
                                    tekstas = tekstas + ", patvirtinto " + sprendimas + R39.Text + " " + aktas + " Nr. " + R41.Text + "."
                                End If

                                ' When checked, the whole sentence including the approval clause
                                ' is upper-cased. When unchecked, only the location part comes
                                ' from the form, followed by fixed project wording with dotted
                                ' blanks, so the R62, R68, R39 and R41 values and the act are not
                                ' used.
                                If ChkBox_ProjIPlape.Checked Then
                                    tekstas = UCase(tekstas)
                                Else
                                    tekstas = UCase(t2) + "ŽEMĖS REFORMOS ŽEMĖTVARKOS PROJEKTO,\P "
                                    tekstas = tekstas + "PATVIRTINTO.........................................................................................................  ĮSAKYMU NR. .........."
                                End If

                                tbl.Cells(1, 0).TextString = tekstas
                                ' The scale goes in row 3 here, but in row 2 on L_SCH.
                                tbl.Cells(3, 3).TextString = CStr(MyCommands.mast * 1000)

                                tbl.Cells(9, 2).TextString = st
                                tbl.Cells(11, 2).TextString = I10.Text + ", " + I12.Text

                                tbl.Cells(16, 0).TextString = savininku_eilute_parasams()
                                ' Fixed wording; only R60 varies.
                                tbl.Cells(18, 0).TextString = "Nacionalinės žemės tarnybos prie Aplinkos ūkio ministerijos " + R60.Text + " skyriaus vedėjas"
                            End If
                        End If
                        If entId.ObjectClass.Name = "AcDbViewport" Then
                            vpn += 1
                            If vpn = 2 Then
                                Dim extasd As Teigha.DatabaseServices.Extents3d = CType(ts.GetObject(MyCommands.ribosID, OpenMode.ForRead), Teigha.DatabaseServices.Polyline).Bounds.Value
                                Dim Int1 As Teigha.Geometry.Vector3d = extasd.MaxPoint.GetVectorTo(extasd.MinPoint)
                                Int1 = Int1.DivideBy(2)
                                Dim ItaskasPus As Teigha.Geometry.Point3d = extasd.MaxPoint.Add(Int1)
                                Dim vp As Viewport = ts.GetObject(entId, OpenMode.ForWrite)
                                vp.ViewCenter = New Point2d(ItaskasPus.X, ItaskasPus.Y)
                                vp.CustomScale = 1 / MyCommands.mast
                            End If
                        End If
                    Next
                End If

                ' Only this Commit makes the edits to all layouts part of the drawing.
                ts.Commit()
            End Using
        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace; the method then returns
            ' normally without rethrowing.
            MsgBox("Klaida užpildant matininko raštus:" + vbLf + ex.ToString, vbOKOnly + vbCritical, "Klaida!")
        End Try
    End Sub
End Class

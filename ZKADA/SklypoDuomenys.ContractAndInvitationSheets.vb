' Fills AutoCAD layout sheets of the active drawing from the form's controls: a contract with two
' annexes, invitations to boundary marking, envelopes and plan fragments. Each routine builds its
' texts from form fields, and for the per-neighbour sheets from the array returned by
' funkcijos.GautKvietimus(KVDATA) or from SDATA rows. It then finds layouts by name and copies a
' template layout when a numbered copy is missing. It writes into cells of tables recognised by
' table style name, so the cell coordinates must match the template tables. Changes are made
' inside transactions committed at the end of each block; an exception shows a message box and the
' open transaction is never committed.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes contract data into the L_SUT layout and the plot reference into its two annex layouts
    ''' L_SUT_P1 and L_SUT_P2, all in one transaction.
    ''' </summary>
    Private Sub sutartis()
        ' The address string comes from funkcijos.adresas using R15 down to R10 and the
        ' single-homestead checkbox; kvietimai and fragmentai make the same call.
        Dim Adresas = CStr(funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
        Dim Matininkas As String = ""
        Dim Uzsakovas As String = ""
        Dim SklKadNr As String = ""
        ' A non-empty R6 takes priority over R8. R8 is used only when it is exactly 12 characters
        ' long. Otherwise "???" is printed so the missing number shows on the sheet.
        If R6.Text.Length > 0 Then
            SklKadNr = R6.Text
        ElseIf R8.Text.Length = 12 Then
            ' The 12-character R8 value is passed through funkcijos.kadnr first, but this result
            ' is replaced below when NumUpDown_SklypaSkiria is above zero.
            SklKadNr = funkcijos.kadnr(R8.Text)
            If NumUpDown_SklypaSkiria.Value > 0 Then
                ' With a value of 2, for example, the cell receives the raw R8 text followed by
                ' "-2", not the kadnr result.
                SklKadNr = R8.Text & "-" & NumUpDown_SklypaSkiria.Value.ToString
            End If
        Else
            SklKadNr = "???"
        End If

        ' Uzsakovas is filled only when I1 is checked; otherwise it stays empty and cell (5,1) of
        ' the contract table is cleared.
        If I1.Checked = True Then
            Matininkas = I2.Text
            Uzsakovas = I8.Text & " " & I9.Text
        Else
            Matininkas = "matininkas " & I10.Text
        End If


        ' Layouts are looked up through LayoutManager.Current while objects are opened through
        ' this database's transaction, so both must refer to the active drawing.
        Dim db As Database = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Database
        With db
            Try
                ' A single transaction covers all three layouts; if any step throws, Commit is
                ' never reached and none of the three sheets is changed.
                Using tr As Autodesk.AutoCAD.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
                    Dim layoutMgr As Autodesk.AutoCAD.DatabaseServices.LayoutManager = Autodesk.AutoCAD.DatabaseServices.LayoutManager.Current
                    Dim layoutId As Autodesk.AutoCAD.DatabaseServices.ObjectId
                    ' GetLayoutId returns an invalid id when no layout has that name, and the
                    ' IsValid test then skips the sheet silently.
                    layoutId = layoutMgr.GetLayoutId(L_SUT)
                    If layoutId.IsValid Then
                        Dim lay As Autodesk.AutoCAD.DatabaseServices.Layout = tr.GetObject(layoutId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                        Dim btr As BlockTableRecord = tr.GetObject(lay.BlockTableRecordId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                        ' Every entity in the layout's block record is scanned. Only tables are
                        ' opened, because the class name is checked before GetObject.
                        For Each objectId As ObjectId In btr
                            Dim ent As Entity
                            If objectId.ObjectClass.Name = "AcDbTable" Then
                                ent = tr.GetObject(objectId, OpenMode.ForRead)
                                ' Tables are recognised by their table style name, so every table
                                ' with style "LSchema" on this layout receives the same values.
                                If TryCast(tr.GetObject(TryCast(ent, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "LSchema" Then
                                    ' The table was opened ForRead, so UpgradeOpen is required
                                    ' before any cell text can be assigned.
                                    ent.UpgradeOpen()
                                    ' Cells are addressed as (row, column) of the template table;
                                    ' moving a row or column in the template requires changing
                                    ' these indexes.
                                    TryCast(ent, Table).Cells.Item(0, 2).TextString = R2.Text
                                    TryCast(ent, Table).Cells.Item(1, 0).TextString = R71.Text & ", " & I17.Text
                                    TryCast(ent, Table).Cells.Item(2, 2).TextString = Matininkas
                                    TryCast(ent, Table).Cells.Item(2, 0).TextString = R72.Text
                                    TryCast(ent, Table).Cells.Item(5, 1).TextString = Uzsakovas
                                    TryCast(ent, Table).Cells.Item(8, 1).TextString = Adresas
                                    TryCast(ent, Table).Cells.Item(9, 1).TextString = SklKadNr
                                    TryCast(ent, Table).Cells.Item(19, 1).TextString = R67.Text
                                    ' VeiklosRekvizitai is called with three flags whose
                                    ' combination differs per sheet: (True, False, False) here,
                                    ' other combinations for invitations and envelopes.
                                    TryCast(ent, Table).Cells.Item(20, 1).TextString = VeiklosRekvizitai(True, False, False)
                                End If
                            End If
                        Next
                    End If

                    ' The first annex is recognised by the "KD1" style, unlike the main contract
                    ' and the second annex. Only cell (0,2) is set there.
                    layoutId = layoutMgr.GetLayoutId(L_SUT_P1)
                    If layoutId.IsValid Then
                        Dim lay As Autodesk.AutoCAD.DatabaseServices.Layout = tr.GetObject(layoutId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                        Dim btr As BlockTableRecord = tr.GetObject(lay.BlockTableRecordId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                        For Each objectId As ObjectId In btr
                            Dim ent As Entity
                            If objectId.ObjectClass.Name = "AcDbTable" Then
                                ent = tr.GetObject(objectId, OpenMode.ForRead)
                                If TryCast(tr.GetObject(TryCast(ent, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "KD1" Then
                                    ent.UpgradeOpen()
                                    TryCast(ent, Table).Cells.Item(0, 2).TextString = R2.Text
                                End If
                            End If
                        Next
                    End If

                    ' The second annex uses the same "LSchema" style as the main contract but only
                    ' receives R2 in cell (0,2).
                    layoutId = layoutMgr.GetLayoutId(L_SUT_P2)
                    If layoutId.IsValid Then
                        Dim lay As Autodesk.AutoCAD.DatabaseServices.Layout = tr.GetObject(layoutId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                        Dim btr As BlockTableRecord = tr.GetObject(lay.BlockTableRecordId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                        For Each objectId As ObjectId In btr
                            Dim ent As Entity
                            If objectId.ObjectClass.Name = "AcDbTable" Then
                                ent = tr.GetObject(objectId, OpenMode.ForRead)
                                If TryCast(tr.GetObject(TryCast(ent, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "LSchema" Then
                                    ent.UpgradeOpen()
                                    TryCast(ent, Table).Cells.Item(0, 2).TextString = R2.Text
                                End If
                            End If
                        Next
                    End If
                    ' Commit is reached only after all three layouts have been processed.
                    tr.Commit()
                End Using
            Catch ex As Exception
                ' ex.ToString is shown, so the message includes the exception type and stack trace
                ' as well as its text.
                MsgBox("Klaida užpildant sutartį arba jos priedus:" & vbLf & ex.ToString, vbCritical, "Klaida!")
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Fills invitation sheets in two independent passes, one per KVDATA invitation and one per
    ''' SDATA row that has a time. Each pass has its own transaction, so a failure in the first does
    ''' not stop the second.
    ''' </summary>
    Private Sub kvietimai()
        Dim doc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        With doc
            Dim db As Database = .Database
            Dim sklKadNr As String = ""
            ' Two VeiklosRekvizitai variants are used: the all-True result goes to the header cell
            ' (1,0), the other to cell (23,0).
            Dim fiz_institucijos As String = VeiklosRekvizitai(True, True, True)
            Dim institucijos As String = VeiklosRekvizitai(False, False, True)
            Dim Adresas = CStr(funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
            ' The wording defaults to a cadastral number and switches to a project number only
            ' when R6 supplies the number.
            Dim sklypo_tipas As String = "Į ŽEMĖS SKLYPO, KADASTRO NR."
            Dim sklypo_nr_tipas As String = " kadastro Nr. "
            If R6.Text.Length > 0 Then
                sklKadNr = R6.Text
                sklypo_tipas = "Į ŽEMĖS SKLYPO, PROJEKTINIS NR."
                sklypo_nr_tipas = " projektinis Nr. "
            ElseIf R8.Text.Length = 12 Then
                sklKadNr = funkcijos.kadnr(R8.Text)
            Else
                sklKadNr = "???"
            End If
            Dim zenklinimo_tekstas As String = "bus atliekamas žemės sklypo," & sklypo_nr_tipas & sklKadNr & ", esančio " & Adresas & ", ribų ženklinimas."
            ' The check is case-sensitive; only when R62 contains the lowercase word is its full
            ' text appended as the legal basis for the marking.
            If R62.Text.Contains("konsolidacijos") = True Then
                zenklinimo_tekstas = zenklinimo_tekstas & " Ženklinama vadovaujantis " & R62.Text & "."
            End If
            ' These texts depend only on the plot being measured, so they are built once and
            ' reused for every invitation.
            Dim trukstamos_ribos_tekstas As String = "  Jei negalėsite dalyvauti ženklinant žemės sklypo," & sklypo_nr_tipas & sklKadNr & ", ribas, turite pranešti apie savo neatvykimą likus ne mažiau kaip 2 dienoms iki darbų pradžios adresu:"
            Dim kvietimo_ismetimui_tekstas As String = "  Kvietimą į žemės sklypo," & sklypo_nr_tipas & sklKadNr & ", ribų ženklinimą gavau."
            ' GautKvietimus is called only when KVDATA has items; with no rows this whole pass is
            ' skipped.
            If KVDATA.Items.Count > 0 Then
                Try
                    Using tr As Autodesk.AutoCAD.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
                        Dim layoutMgr As Autodesk.AutoCAD.DatabaseServices.LayoutManager = Autodesk.AutoCAD.DatabaseServices.LayoutManager.Current
                        Dim kvietimu_sarasas() As AcadObjektuValdymas.Kvietimas = funkcijos.GautKvietimus(KVDATA)
                        For Each kvietimas In kvietimu_sarasas
                            ' Each invitation gets its own layout named from L_KV and its
                            ' LayoutNr; LayoutNr "3", for example, gives L_KV followed by "(3)".
                            ' An existing layout with that name is reused and overwritten.
                            Dim naujo_layout_pavadinimas As String = L_KV & "(" & kvietimas.LayoutNr & ")"
                            Dim layoutId As Autodesk.AutoCAD.DatabaseServices.ObjectId
                            layoutId = layoutMgr.GetLayoutId(naujo_layout_pavadinimas)
                            If layoutId.IsValid = False Then
                                Dim pavyzdziId As Autodesk.AutoCAD.DatabaseServices.ObjectId
                                pavyzdziId = layoutMgr.GetLayoutId(L_KVpvz)
                                If pavyzdziId.IsValid = False Then
                                    ' Without the L_KVpvz template no more layouts can be created,
                                    ' so the loop stops. Invitations already filled in this
                                    ' transaction are still committed below.
                                    Exit For
                                Else
                                    ' CopyLayout creates the named copy, and its id must be
                                    ' fetched again because the earlier lookup returned an invalid
                                    ' id.
                                    layoutMgr.CopyLayout(L_KVpvz, naujo_layout_pavadinimas)
                                    layoutId = layoutMgr.GetLayoutId(naujo_layout_pavadinimas)
                                End If
                            End If
                            Dim lay As Autodesk.AutoCAD.DatabaseServices.Layout = tr.GetObject(layoutId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                            Dim btr As BlockTableRecord = tr.GetObject(lay.BlockTableRecordId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                            Dim gretimybes As String = ""
                            ' Atstovauja is inserted directly before "dalyvauti", so it must
                            ' already be in the grammatical form the sentence needs.
                            Dim Agrementas As String = " " & kvietimas.Atstovauja & " dalyvauti ženklinant žemės sklypo," & sklypo_nr_tipas & sklKadNr & ", ribas"
                            Dim ar_objekto_riba As String = " (matuojamo sklypo gretimybė yra "
                            ' Split on an empty string gives one empty element, so a length above
                            ' 1 means at least one semicolon. "A;B" gives 2 and selects the plural
                            ' wording, while "" or "A" stays singular.
                            Dim skliriai_ir As String() = kvietimas.GretimybesIregistruotos.Split(";")
                            Dim skliriai_pr As String() = kvietimas.GretimybesProjektines.Split(";")
                            Dim skliriai_nsf As String() = kvietimas.GretimybesNesuformuotos.Split(";")
                            Dim daugiske As String
                            ' The plural "sklypų" wording depends only on registered and project
                            ' neighbours. Unformed state land can still switch ar_objekto_riba to
                            ' plural below.
                            If skliriai_ir.Length > 1 Or skliriai_pr.Length > 1 Then
                                daugiske = ", gretimų žemės sklypų, "
                                ar_objekto_riba = " (matuojamo sklypo gretimybės yra "
                            Else
                                daugiske = ", gretimo žemės sklypo, "
                            End If
                            Dim SENproj_zeme_ir_savivaldybes As String
                            If skliriai_nsf.Length > 1 Then
                                SENproj_zeme_ir_savivaldybes = " gretimos valstybinės arba savivaldybės žemės, pagal teritorijų planavimo dokumentą arba žemės valdos projektą nesuformuotos atskirais žemės sklypais ("
                                ar_objekto_riba = " (matuojamo sklypo gretimybės yra "
                            Else
                                SENproj_zeme_ir_savivaldybes = " gretimos valstybinės arba savivaldybės žemės, pagal teritorijų planavimo dokumentą arba žemės valdos projektą nesuformuotos atskiru žemės sklypu ("
                            End If


                            ' For a representative of a gardeners' community, all neighbour groups
                            ' are merged into one list in parentheses after the invitation
                            ' sentence instead of being addressed separately.
                            If kvietimas.Atstovauja = "pirmininką" Then
                                gretimybes = "  Kviečiame Jus, sodininkų bendrijos" & Agrementas
                                Dim gretimybes_sar As String = ""
                                ' Groups are joined with "; " only when something came before
                                ' them, so empty groups leave no stray separators.
                                If kvietimas.GretimybesIregistruotos.Length > 0 Then gretimybes_sar = kvietimas.GretimybesIregistruotos
                                If kvietimas.GretimybesProjektines.Length > 0 Then
                                    If gretimybes_sar.Length > 0 Then
                                        gretimybes_sar = gretimybes_sar & "; " & kvietimas.GretimybesProjektines
                                    Else
                                        gretimybes_sar = kvietimas.GretimybesProjektines
                                    End If
                                End If
                                If kvietimas.GretimybesNesuformuotos.Length > 0 Then
                                    If gretimybes_sar.Length > 0 Then
                                        gretimybes_sar = gretimybes_sar & "; " & kvietimas.GretimybesNesuformuotos
                                    Else
                                        gretimybes_sar = kvietimas.GretimybesNesuformuotos
                                    End If
                                End If
                                ' With registered "A;B" and no other groups, the text ends with
                                ' the plural phrase, then "A;B" and ")."
                                gretimybes = gretimybes & ar_objekto_riba & gretimybes_sar & ")."
                            Else
                                ' In this branch the first non-empty group starts the "Kviečiame
                                ' Jus" sentence, and each later group is appended after "; ".
                                If kvietimas.GretimybesIregistruotos.Length > 0 Then gretimybes = "  Kviečiame Jus" & daugiske & kvietimas.GretimybesIregistruotos
                                If kvietimas.GretimybesProjektines.Length > 0 Then
                                    If gretimybes.Length > 0 Then
                                        gretimybes = gretimybes & "; " & kvietimas.GretimybesProjektines
                                    Else
                                        gretimybes = "  Kviečiame Jus" & daugiske & kvietimas.GretimybesProjektines
                                    End If
                                End If
                                If kvietimas.GretimybesNesuformuotos.Length > 0 Then
                                    If gretimybes.Length > 0 Then
                                        ' Unformed land is wrapped in parentheses opened by the
                                        ' SENproj text and closed here. Its separator is ";"
                                        ' followed by the text's own leading space.
                                        gretimybes = gretimybes & ";" & SENproj_zeme_ir_savivaldybes & kvietimas.GretimybesNesuformuotos & ")"
                                    Else
                                        ' When unformed land is the only group, the sentence
                                        ' starts with "Kviečiame Jus," directly, with no daugiske
                                        ' wording.
                                        gretimybes = "  Kviečiame Jus," & SENproj_zeme_ir_savivaldybes & kvietimas.GretimybesNesuformuotos & ")"
                                    End If
                                End If
                                ' If every group is empty, gretimybes is still "", so the cell
                                ' text begins with "," and the Agrementas phrase.
                                gretimybes = gretimybes & "," & Agrementas & "."
                            End If
                            Dim zenklinimo_data As String = kvietimas.ZenklinimoData
                            ' A value that cannot be parsed as a date is printed as typed. A valid
                            ' one is rewritten as year, month name, day and weekday name in
                            ' parentheses, using the current culture's names.
                            If IsDate(zenklinimo_data) Then
                                Dim datz As Date = CDate(zenklinimo_data)
                                zenklinimo_data = datz.ToString("yyyy 'm'. MMMM 'mėn'. dd 'd'. '('dddd')'")
                            End If

                            ' Every table with style "Lkvietimas" on the layout is filled with the
                            ' same values.
                            For Each objectId In btr
                                If objectId.ObjectClass.Name = "AcDbTable" Then
                                    Dim ent As Entity = tr.GetObject(objectId, OpenMode.ForRead)
                                    If CType(tr.GetObject(CType(ent, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "Lkvietimas" Then
                                        ent.UpgradeOpen()
                                        CType(ent, Table).Cells.Item(1, 0).TextString = fiz_institucijos
                                        CType(ent, Table).Cells.Item(4, 1).TextString = kvietimas.KviestinisAsmuo
                                        CType(ent, Table).Cells.Item(7, 0).TextString = sklypo_tipas
                                        CType(ent, Table).Cells.Item(7, 6).TextString = sklKadNr
                                        CType(ent, Table).Cells.Item(9, 0).TextString = UCase(Adresas)
                                        CType(ent, Table).Cells.Item(12, 2).TextString = kvietimas.KvietimoData
                                        CType(ent, Table).Cells.Item(12, 6).TextString = kvietimas.KvietimoNr
                                        CType(ent, Table).Cells.Item(14, 2).TextString = I17.Text
                                        CType(ent, Table).Cells.Item(18, 0).TextString = zenklinimo_data & ", " & kvietimas.ZenklinimoLaikas & " val."
                                        CType(ent, Table).Cells.Item(20, 0).TextString = zenklinimo_tekstas
                                        ' Row 21 is given the same height of 6.05 on every fill,
                                        ' so a reused layout ends up with the same value as a
                                        ' fresh copy of the template.
                                        CType(ent, Table).Rows.Item(21).Height = 6.05
                                        CType(ent, Table).Cells.Item(21, 0).TextString = gretimybes
                                        CType(ent, Table).Cells.Item(22, 0).TextString = trukstamos_ribos_tekstas
                                        CType(ent, Table).Cells.Item(23, 0).TextString = institucijos
                                        CType(ent, Table).Cells.Item(26, 7).TextString = I10.Text
                                        ' The row-count checks keep the cell indexes within the
                                        ' table, so shorter template variants are filled only as
                                        ' far as their rows reach.
                                        If CType(ent, Table).Rows.Count >= 30 Then
                                            ' A template whose row 29 starts with "Juridinio" has
                                            ' an extra block. There I9 goes into (29,7) and the
                                            ' receipt text moves down to rows 32 and 33.
                                            If CType(ent, Table).Cells.Item(29, 0).TextString.StartsWith("Juridinio") Then
                                                CType(ent, Table).Cells.Item(29, 7).TextString = I9.Text
                                                If CType(ent, Table).Rows.Count >= 34 Then
                                                    CType(ent, Table).Cells.Item(32, 0).TextString = kvietimo_ismetimui_tekstas
                                                    CType(ent, Table).Cells.Item(33, 0).TextString = kvietimas.KviestinisAsmuo
                                                End If
                                            ElseIf CType(ent, Table).Rows.Count >= 31 Then
                                                ' Without that block the receipt text and the
                                                ' invitee's name go into rows 29 and 30 instead.
                                                CType(ent, Table).Cells.Item(29, 0).TextString = kvietimo_ismetimui_tekstas
                                                CType(ent, Table).Cells.Item(30, 0).TextString = kvietimas.KviestinisAsmuo
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        Next
                        ' Every invitation of this pass is committed together, so an exception in
                        ' any one of them leaves all of them unchanged.
                        tr.Commit()
                    End Using
                    ' Regen runs after commit so the updated table texts are redrawn on screen.
                    .Editor.Regen()
                Catch ex As Exception
                    MsgBox("Klaida užpildant kvietimus gretimų sklypų savininkams:" & vbLf & ex.ToString, vbCritical, "Klaida!")
                End Try
            End If
            ' The owner invitations come from SDATA rows rather than from GautKvietimus. A row is
            ' used only when its column 19 is filled.
            If SDATA.Items.Count > 0 Then
                Try
                    Using tr As Autodesk.AutoCAD.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
                        Dim layoutMgr As Autodesk.AutoCAD.DatabaseServices.LayoutManager = Autodesk.AutoCAD.DatabaseServices.LayoutManager.Current
                        ' The layout suffix comes from the row position, not from a count of used
                        ' rows, so skipped rows leave gaps: the third row always becomes "S(3)".
                        For i = 0 To SDATA.Items.Count - 1
                            Dim sklItem As ListViewItem = SDATA.Items.Item(i)
                            If sklItem.SubItems.Item(19).Text.Length > 0 Then '"19"-Stulpelis su laiku, laiko buvimas reškia, kad naršyklėje yra kviečiamas savininkas
                                Dim naujo_layout_pavadinimas As String = L_KV & "S(" & (i + 1).ToString & ")"
                                Dim layoutId As Autodesk.AutoCAD.DatabaseServices.ObjectId
                                layoutId = layoutMgr.GetLayoutId(naujo_layout_pavadinimas)
                                If layoutId.IsValid = False Then
                                    Dim pavyzdziId As Autodesk.AutoCAD.DatabaseServices.ObjectId
                                    pavyzdziId = layoutMgr.GetLayoutId(L_KVpvz)
                                    ' As above, a missing template stops the loop, while rows
                                    ' already filled in this transaction are still committed.
                                    If pavyzdziId.IsValid = False Then
                                        Exit For
                                    Else
                                        layoutMgr.CopyLayout(L_KVpvz, naujo_layout_pavadinimas)
                                        layoutId = layoutMgr.GetLayoutId(naujo_layout_pavadinimas)
                                    End If
                                End If
                                Dim lay As Autodesk.AutoCAD.DatabaseServices.Layout = tr.GetObject(layoutId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                                Dim btr As BlockTableRecord = tr.GetObject(lay.BlockTableRecordId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                                ' Owner invitations put this fixed sentence with the plot number
                                ' and address into cell (21,0) instead of a list of neighbours.
                                Dim Agrementas As String = "  Kviečiame Jus, žemės sklypo," & sklypo_nr_tipas & sklKadNr & ", esančio " & Adresas & ", savininką dalyvauti ženklinant žemės sklypo," & sklypo_nr_tipas & sklKadNr & ", ribas"
                                Dim Gavejas As String = ""
                                ' Column 2 selects the non-natural-person branch, and column 16
                                ' selects whether an authorised person is named. Names from
                                ' columns 20, 21 and 22 are placed before " įgaliotasis asmuo "
                                ' and the column 16 name.
                                If sklItem.SubItems.Item(2).Text.Length > 0 Then
                                    'NEFIZINIS ATSTOVAS
                                    If sklItem.SubItems.Item(16).Text.Length = 0 Then
                                        'juridinis
                                        Gavejas = sklItem.SubItems.Item(2).Text
                                    Else
                                        'nefizinis jur. asmuo
                                        Gavejas = sklItem.SubItems.Item(20).Text & " įgaliotasis asmuo " & sklItem.SubItems.Item(16).Text
                                    End If
                                    'FIZINIS ATSTOVAS
                                Else
                                    'Atstovas
                                    If sklItem.SubItems.Item(16).Text.Length = 0 Then
                                        'savininkas arba giminės
                                        Gavejas = sklItem.SubItems.Item(4).Text
                                        ' A second owner from column 6 is joined to the first with
                                        ' " ir ".
                                        If sklItem.SubItems.Item(6).Text.Length > 0 Then Gavejas = Gavejas & " ir " & sklItem.SubItems.Item(6).Text
                                    Else
                                        'jur. asmens atvejai
                                        If sklItem.SubItems.Item(6).Text.Length > 0 Then
                                            'dvieju savininkas
                                            Gavejas = sklItem.SubItems.Item(21).Text & " ir " & sklItem.SubItems.Item(22).Text & " įgaliotasis asmuo " & sklItem.SubItems.Item(16).Text
                                        Else
                                            'vieno asmens savininkas
                                            Gavejas = sklItem.SubItems.Item(21).Text & " įgaliotasis asmuo " & sklItem.SubItems.Item(16).Text
                                        End If
                                    End If
                                End If

                                Dim kopiju_skaicius As String
                                ' An empty R64 is treated as "1" in the invitation number.
                                If R64.Text.Length = 0 Then
                                    kopiju_skaicius = "1"
                                Else
                                    kopiju_skaicius = R64.Text
                                End If
                                ' R30 is used as the marking date. Like ZenklinimoData above, it
                                ' is reformatted only when IsDate accepts it.
                                Dim sklypo_lokacija As String = R30.Text
                                If IsDate(sklypo_lokacija) Then
                                    Dim dat As Date
                                    dat = CDate(sklypo_lokacija)
                                    sklypo_lokacija = dat.ToString("yyyy 'm'. MMMM 'mėn'. dd 'd'. '('dddd')'")
                                End If

                                ' This explanatory text is written only into templates long enough
                                ' to have the row after the recipient's name.
                                Dim ismetimo_tekstas As String = "(į žemės sklypo ribų ženklinimą kviečiamo žemės sklypo savininko arba jo įgalioto asmens vardas ir pavardė, parašas, data / juridinio asmens arba kitos užsienio organizacijos pavadinimas, organizacijos atstovo vardas ir pavardė, parašas, data)"
                                For Each objectId As ObjectId In btr
                                    Dim ent As Entity
                                    If objectId.ObjectClass.Name = "AcDbTable" Then
                                        ent = tr.GetObject(objectId, OpenMode.ForRead)
                                        If TryCast(tr.GetObject(TryCast(ent, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "Lkvietimas" Then
                                            ent.UpgradeOpen()
                                            TryCast(ent, Table).Cells.Item(1, 0).TextString = fiz_institucijos
                                            TryCast(ent, Table).Cells.Item(4, 1).TextString = Gavejas
                                            TryCast(ent, Table).Cells.Item(7, 0).TextString = sklypo_tipas
                                            TryCast(ent, Table).Cells.Item(7, 6).TextString = sklKadNr
                                            TryCast(ent, Table).Cells.Item(9, 0).TextString = UCase(Adresas)
                                            ' Owner invitations are dated with today's short date,
                                            ' whereas KVDATA invitations use their own
                                            ' KvietimoData.
                                            TryCast(ent, Table).Cells.Item(12, 2).TextString = Date.Today.ToShortDateString
                                            ' The invitation number is built from R2, the copy
                                            ' count, the spinner value and the row number. Copies
                                            ' "1", spinner 0 and the first row, for example, give
                                            ' R2 followed by "(1.0)kvs1".
                                            TryCast(ent, Table).Cells.Item(12, 6).TextString = R2.Text & "(" & kopiju_skaicius & "." & NumUpDown_SklypaSkiria.Value.ToString & ")kvs" & (i + 1).ToString
                                            TryCast(ent, Table).Cells.Item(14, 2).TextString = I17.Text
                                            ' Only owner invitations overwrite row 17, replacing
                                            ' the template's wording with this fixed reference to
                                            ' a consolidation rule.
                                            TryCast(ent, Table).Cells.Item(17, 0).TextString = "  Vadovaudamasis Žemės konsolidacijos projektų ir įgyvendinimo taisyklių, patvirtintų Lietuvos Respublikos Vyriausybės 2005 m. birželio 27 d. nutarimu Nr. 697, 117 punktu, informuoju, kad"
                                            TryCast(ent, Table).Cells.Item(18, 0).TextString = sklypo_lokacija & ", " & sklItem.SubItems.Item(19).Text & " val."
                                            TryCast(ent, Table).Cells.Item(20, 0).TextString = zenklinimo_tekstas
                                            TryCast(ent, Table).Rows.Item(21).Height = 6.05
                                            TryCast(ent, Table).Cells.Item(21, 0).TextString = Agrementas
                                            TryCast(ent, Table).Cells.Item(22, 0).TextString = trukstamos_ribos_tekstas
                                            TryCast(ent, Table).Cells.Item(23, 0).TextString = institucijos
                                            TryCast(ent, Table).Cells.Item(26, 7).TextString = I10.Text
                                            If TryCast(ent, Table).Rows.Count >= 30 Then
                                                If TryCast(ent, Table).Cells.Item(29, 0).TextString.StartsWith("Juridinio") Then
                                                    TryCast(ent, Table).Cells.Item(29, 7).TextString = I9.Text
                                                    If TryCast(ent, Table).Rows.Count >= 34 Then
                                                        TryCast(ent, Table).Cells.Item(32, 0).TextString = kvietimo_ismetimui_tekstas
                                                        TryCast(ent, Table).Cells.Item(33, 0).TextString = Gavejas
                                                        ' The explanation row is filled only when the
                                                        ' template has a 35th row after the receipt rows.
                                                        If TryCast(ent, Table).Rows.Count >= 35 Then
                                                            TryCast(ent, Table).Cells.Item(34, 0).TextString = ismetimo_tekstas
                                                        End If
                                                    End If
                                                ElseIf TryCast(ent, Table).Rows.Count >= 31 Then
                                                    TryCast(ent, Table).Cells.Item(29, 0).TextString = kvietimo_ismetimui_tekstas
                                                    TryCast(ent, Table).Cells.Item(30, 0).TextString = Gavejas
                                                    ' In the variant without the legal-entity block, the
                                                    ' explanation goes into row 31 when it exists.
                                                    If TryCast(ent, Table).Rows.Count >= 32 Then
                                                        TryCast(ent, Table).Cells.Item(31, 0).TextString = ismetimo_tekstas
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        Next
                        ' As in the first pass, all owner invitations are committed together or
                        ' not at all.
                        tr.Commit()
                    End Using
                    .Editor.Regen()
                Catch ex As Exception
                    MsgBox("Klaida užpildant kvietimus sklypų savininkams:" & vbLf & ex.ToString, vbCritical, "Klaida!")
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills one envelope layout per invitation marked "Taip" for SukurtiVoka. Each envelope has
    ''' its own transaction, so envelopes finished before an exception stay committed.
    ''' </summary>
    Private Sub vokai()
        Dim kvietimai() As AcadObjektuValdymas.Kvietimas = funkcijos.GautKvietimus(KVDATA)
        ' When GautKvietimus returns an empty array, nothing is opened or changed.
        If kvietimai.Length > 0 Then
            Try
                ' The working database is used for transactions, while layouts are found through
                ' LayoutManager.Current; both must refer to the active drawing.
                Dim db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
                Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
                ' The sender text uses the all-False VeiklosRekvizitai variant, different from the
                ' one on the invitation sheets.
                Dim sklypo_dalyvis As String = VeiklosRekvizitai(False, False, False)
                For Each kvietimas In kvietimai
                    ' The comparison is exact and case-sensitive, so only the value "Taip" creates
                    ' an envelope.
                    If kvietimas.SukurtiVoka = "Taip" Then
                        ' Envelope layouts are named from L_V and the same LayoutNr as the
                        ' invitation layouts, so both refer to one neighbour.
                        Dim naujo_layout_pavadinimas As String = L_V & "(" & kvietimas.LayoutNr & ")"
                        Using tr As Autodesk.AutoCAD.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
                            Dim layoutMgr As Autodesk.AutoCAD.DatabaseServices.LayoutManager = Autodesk.AutoCAD.DatabaseServices.LayoutManager.Current
                            Dim layoutId As Autodesk.AutoCAD.DatabaseServices.ObjectId
                            layoutId = layoutMgr.GetLayoutId(naujo_layout_pavadinimas)
                            If layoutId.IsValid = False Then
                                ' A missing envelope layout is copied from the L_Vpvz template and
                                ' looked up again to get its id.
                                layoutMgr.CopyLayout(L_Vpvz, naujo_layout_pavadinimas)
                                layoutId = layoutMgr.GetLayoutId(naujo_layout_pavadinimas)
                            End If
                            Dim lay As Autodesk.AutoCAD.DatabaseServices.Layout = tr.GetObject(layoutId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)
                            Dim btr As BlockTableRecord = tr.GetObject(lay.BlockTableRecordId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)

                            For Each objectId As ObjectId In btr
                                If objectId.ObjectClass.Name = "AcDbTable" Then
                                    Dim ent = tr.GetObject(objectId, OpenMode.ForRead)
                                    ' Only tables with style "Lvokas" are filled; other tables on
                                    ' the envelope layout are left as they are.
                                    If CType(tr.GetObject(CType(ent, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "Lvokas" Then
                                        ent.UpgradeOpen()
                                        CType(ent, Table).Cells.Item(1, 1).TextString = sklypo_dalyvis
                                        ' An envelope whose invitation also has a plan fragment
                                        ' gets the fragment title; otherwise it gets the
                                        ' invitation title.
                                        If kvietimas.SukurtiFragmenta = "Taip" Then
                                            CType(ent, Table).Cells.Item(2, 0).TextString = "Žemės sklypo plano fragmentas"
                                        Else
                                            CType(ent, Table).Cells.Item(2, 0).TextString = "Kvietimas dalyvauti nustatant žemės sklypo ribas vietovėje"
                                        End If
                                        CType(ent, Table).Cells.Item(3, 3).TextString = kvietimas.KviestinisAsmuo
                                        CType(ent, Table).Cells.Item(4, 3).TextString = kvietimas.KviestinioAdresas
                                    End If
                                End If
                            Next
                            ' Committing and regenerating inside the loop means each envelope is
                            ' saved and redrawn before the next one is processed.
                            tr.Commit()
                        End Using
                        doc.Editor.Regen()
                    End If
                Next
            Catch ex As Exception
                ' The message appears once; envelopes after the failing one are not processed
                ' because the loop is inside the Try.
                MsgBox("Klaida užpildant vokus:" & vbLf & ex.ToString, vbCritical, "Klaida!")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills one plan-fragment layout per invitation marked "Taip" for SukurtiFragmenta. The text
    ''' table is written, and the second viewport met is centred on the boundary polyline at the
    ''' project scale.
    ''' </summary>
    Private Sub fragmentai()
        Dim kvietimai As AcadObjektuValdymas.Kvietimas()

        kvietimai = funkcijos.GautKvietimus(Me.KVDATA)

        If kvietimai.Length > 0 Then
            Try
                Dim acCurDb As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
                Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument

                'Gretimybiu tekstas
                Dim VR1 As String
                ' The header uses the all-True VeiklosRekvizitai variant, as the invitation sheets
                ' do.
                VR1 = VeiklosRekvizitai(True, True, True)
                Dim adr, ktxt As String
                Dim KN As String = ""

                adr = CStr(funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
                Dim S2 As String = " kadastro Nr."

                ' The number is chosen as in kvietimai: R6 first, then a 12-character R8 through
                ' funkcijos.kadnr, else "???".
                If Me.R6.Text.Length > 0 Then
                    KN = Me.R6.Text
                    S2 = " projektinis Nr."
                Else
                    If Me.R8.Text.Length = 12 Then
                        KN = funkcijos.kadnr(Me.R8.Text)
                    Else
                        KN = "???"
                    End If
                End If

                ' ktxt ends with the number type, and the number itself is written into the
                ' neighbouring cell (12,3).
                ktxt = "Kadangi jūs neatvykote į sklypo, " + S2

                'Formuojamas kiekvienas fragmentas atskirame layoute
                For Each KV As AcadObjektuValdymas.Kvietimas In kvietimai
                    If KV.SukurtiFragmenta = "Taip" Then
                        ' Fragment layouts are named from L_FR and LayoutNr, matching the
                        ' invitation and envelope names for the same neighbour.
                        Dim Gr0 As String = L_FR + "(" + KV.LayoutNr + ")"
                        Dim GR12 As String = ""
                        ' The neighbour list is built for each invitation in the same order as on
                        ' the invitations, but it is not written into any cell below.
                        If KV.GretimybesIregistruotos.Length > 0 Then
                            GR12 = KV.GretimybesIregistruotos
                        End If
                        If KV.GretimybesProjektines.Length > 0 Then
                            If GR12.Length > 0 Then
                                GR12 = GR12 + "; " + KV.GretimybesProjektines
                            Else
                                GR12 = KV.GretimybesProjektines
                            End If
                        End If
                        If KV.GretimybesNesuformuotos.Length > 0 Then
                            If GR12.Length > 0 Then
                                GR12 = GR12 + ";" + KV.GretimybesNesuformuotos
                            Else
                                GR12 = KV.GretimybesNesuformuotos
                            End If
                        End If

                        Using AcadTrans As Autodesk.AutoCAD.DatabaseServices.Transaction = acCurDb.TransactionManager.StartTransaction()
                            Dim acLayoutMgr As LayoutManager = LayoutManager.Current
                            Dim Layoutid As ObjectId
                            ' The viewport counter restarts for each layout, so the second
                            ' viewport is counted anew on every fragment sheet.
                            Dim prekesViewIndex As Int32 = 0
                            'Patikrina ar yra layout fragmentui
                            Layoutid = acLayoutMgr.GetLayoutId(Gr0)
                            ' Two statements share this line: the template copy and the new id
                            ' lookup both run only when the layout is missing.
                            If Layoutid.IsValid = False Then acLayoutMgr.CopyLayout(L_FRpvz, Gr0) : Layoutid = acLayoutMgr.GetLayoutId(Gr0)
                            'Upildo fragmenta atitinkamame layout
                            Dim Layout As Layout = DirectCast(AcadTrans.GetObject(Layoutid, OpenMode.ForRead), Layout)
                            Dim oBTR As BlockTableRecord = DirectCast(AcadTrans.GetObject(Layout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)

                            For Each objId As ObjectId In oBTR
                                If objId.ObjectClass.Name = "AcDbTable" Then
                                    Dim tbl As Table = DirectCast((AcadTrans.GetObject(objId, OpenMode.ForRead)), Table)
                                    Dim tblStyle As TableStyle = DirectCast((AcadTrans.GetObject(tbl.TableStyle, OpenMode.ForRead)), TableStyle)
                                    ' Only tables with style "Lfragmentas" are filled; the date
                                    ' written is today's short date in the current culture.
                                    If tblStyle.Name = "Lfragmentas" Then
                                        tbl.UpgradeOpen()
                                        tbl.Cells(0, 0).TextString = VR1
                                        tbl.Cells(3, 2).TextString = KV.KviestinisAsmuo
                                        tbl.Cells(7, 2).TextString = DateTime.Today.ToShortDateString
                                        tbl.Cells(9, 2).TextString = Me.I17.Text
                                        tbl.Cells(12, 1).TextString = ktxt
                                        tbl.Cells(12, 3).TextString = KN
                                        tbl.Cells(14, 1).TextString = adr
                                        ' Row 21 is always overwritten with the fixed label and
                                        ' the I10 text, whatever the template held there.
                                        tbl.Cells(21, 0).TextString = "Matininkas"
                                        tbl.Cells(21, 3).TextString = Me.I10.Text
                                    End If
                                ElseIf objId.ObjectClass.Name = "AcDbViewport" Then
                                    ' Viewports are counted in the order the layout's block record
                                    ' yields them; only the second one is changed, and the first
                                    ' is left untouched.
                                    prekesViewIndex = prekesViewIndex + 1
                                    If prekesViewIndex = 2 Then
                                        'vieno objekto kopijavimas i naujus layout
                                        Dim objCentras As Autodesk.AutoCAD.Geometry.Point3d
                                        ' DirectCast throws when MyCommands.ribosID is not a
                                        ' polyline, and Bounds.Value throws when the polyline has
                                        ' no extents. Either failure ends the whole loop in the
                                        ' Catch.
                                        Dim obj As Polyline = DirectCast(AcadTrans.GetObject(MyCommands.ribosID, OpenMode.ForRead), Polyline)
                                        Dim prekesExt As Extents3d = obj.Bounds.Value
                                        ' The vector runs from the maximum corner to the minimum
                                        ' one. Halved and added to the maximum, it gives the
                                        ' midpoint: max (10,8) and min (2,4) give vector (-8,-4),
                                        ' then (-4,-2), then centre (6,6).
                                        Dim vecVT As Autodesk.AutoCAD.Geometry.Vector3d = prekesExt.MaxPoint.GetVectorTo(prekesExt.MinPoint)
                                        vecVT = vecVT.DivideBy(2)
                                        objCentras = prekesExt.MaxPoint.Add(vecVT)
                                        ' The viewport is opened ForWrite directly, unlike the
                                        ' tables, which are opened ForRead and upgraded.
                                        Dim prekesVP As Viewport = DirectCast(AcadTrans.GetObject(objId, OpenMode.ForWrite), Viewport)

                                        ' Only X and Y of the midpoint are used as the view
                                        ' centre; Z is dropped.
                                        prekesVP.ViewCenter = New Autodesk.AutoCAD.Geometry.Point2d(objCentras.X, objCentras.Y)
                                        ' CustomScale is the reciprocal of MyCommands.mast, so a
                                        ' mast of 500 gives a scale of 0.002.
                                        prekesVP.CustomScale = 1 / MyCommands.mast

                                    End If
                                End If
                            Next
                            ' Each fragment's transaction is committed before the next fragment
                            ' starts, so fragments finished before an exception remain saved.
                            AcadTrans.Commit()
                        End Using
                        acDoc.Editor.Regen()
                    End If
                Next
            Catch ex As System.Exception
                ' Chr(10) is the same line feed as vbLf in the other messages, and the full
                ' exception text follows it.
                MsgBox("Klaida užpildant plano fragmentus:" + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
            End Try
        End If
    End Sub

End Class

' Fills table cells on paper-space layouts for a parcel boundary-marking job: invitations to
' neighbours and to parcel owners, envelopes for those invitations, and plan fragments. The text
' comes from this form's controls and list views. Each routine builds a layout name from a shared
' prefix and an index, and copies a template layout under that name when it does not exist. It
' then walks the layout's block table record for tables with a given style name and writes cells
' at fixed row and column positions. Changes are committed in a transaction before the editor
' regenerates. The shared name fields are only read here, so every layout name depends on the
' values they hold when a routine runs.
Imports Bricscad.ApplicationServices
Imports Teigha.DatabaseServices
Imports Teigha.Geometry

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows of this list view are turned into invitation records by funkcijos.GautKvietimus. All
    ''' three routines read it, and kvietimai skips the neighbour pass when it has no items.
    ''' </summary>
    Friend WithEvents KVDATA As System.Windows.Forms.ListView
    ''' <summary>
    ''' Its text becomes the middle part of each owner invitation number, with "1" used when it is
    ''' empty.
    ''' </summary>
    Friend WithEvents R64 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its full text is appended to the body text whenever it contains "konsolidacijos".
    ''' </summary>
    Friend WithEvents R62 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Its text is the marking date written on every owner invitation, reformatted when it parses
    ''' as a date.
    ''' </summary>
    Friend WithEvents R30 As System.Windows.Forms.ComboBox

#Region "Į kvietimą dalyvauti ženklinimo darbuose arba naujai suformuoto skyopo plano fragmentą"
    ''' <summary>
    ''' In each pair, the member ending in "pvz" names the template layout that gets copied, and the
    ''' other is the prefix of the generated layout names, to which "(n)" is appended. Being Shared,
    ''' the pairs are common to every instance of the form.
    ''' </summary>
    Private Shared L_KVpvz, L_KV As String
    ''' <summary>
    ''' Template and prefix pair for the plan fragment layouts filled by fragmentai.
    ''' </summary>
    Private Shared L_FRpvz, L_FR As String
    ''' <summary>
    ''' Template and prefix pair for the envelope layouts filled by vokai.
    ''' </summary>
    Private Shared L_Vpvz, L_V As String
#End Region

#Region "Kvietimai gretimybių savininkams ir Sklypo savininkams arba vietininkams"
    ''' <summary>
    ''' Runs two independent passes: neighbour invitations from KVDATA, then owner invitations from
    ''' SDATA. Each pass has its own transaction and Try block, so an error in the first shows a
    ''' message and the second still runs. Texts built before the passes are shared by both.
    ''' </summary>
    Private Sub kvietimai()
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database

        Dim KN As String = ""
        Dim VR1, VR2, adr As String
        Dim S1, S2 As String

        ' VR1 goes into the header cell (1,0) and VR2 into row 23 of every filled table. The flag
        ' combinations differ, and their effect lies in VeiklosRekvizitai.
        VR1 = VeiklosRekvizitai(True, True, True)

        VR2 = VeiklosRekvizitai(False, False, True)

        ' The address is built once and used both as is inside the body text and upper-cased in
        ' row 9.
        adr = CStr(funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
        Dim tekstas, t2, t3 As String

        S1 = "Į ŽEMĖS SKLYPO, KADASTRO NR."
        S2 = " kadastro Nr. "

        ' A project number in R6 takes priority and switches the wording in S1 and S2. Otherwise
        ' R8 must have exactly 12 characters to be converted by funkcijos.kadnr; any other length
        ' gives "???", which then appears in every document.
        If Me.R6.Text.Length > 0 Then
            KN = Me.R6.Text
            S1 = "Į ŽEMĖS SKLYPO, PROJEKTINIS NR."
            S2 = " projektinis Nr. "
        Else
            If Me.R8.Text.Length = 12 Then
                KN = funkcijos.kadnr(Me.R8.Text)
            Else
                KN = "???"
            End If
        End If

        ' Goes unchanged into row 20 of every table in both passes.
        tekstas = "bus atliekamas žemės sklypo," + S2 + KN + ", esančio " + adr + ", ribų ženklinimas."

        If Me.R62.Text.Contains("konsolidacijos") Then
            tekstas = tekstas + " Ženklinama vadovaujantis " + Me.R62.Text + "."
        End If

        ' t2 and t3 depend only on S2 and KN, so they are identical for every invitation.
        t2 = "  Jei negalėsite dalyvauti ženklinant žemės sklypo," + S2 + KN + ", ribas, turite pranešti apie savo neatvykimą likus ne mažiau kaip 2 dienoms iki darbų pradžios adresu:"

        t3 = "  Kvietimą į žemės sklypo," + S2 + KN + ", ribų ženklinimą gavau."

        'KVIETIMAS IREGISTRUOTU GRETIMYBIU SAVININKAMS
        If Not Me.KVDATA.Items.Count = 0 Then
            ' An exception before Commit leaves the transaction uncommitted, so the cell edits of
            ' this pass are discarded when Using disposes it.
            Try
                Using AcadTrans As Teigha.DatabaseServices.Transaction = acCurDb.TransactionManager.StartTransaction()
                    Dim acLayoutMgr As LayoutManager = LayoutManager.Current
                    Dim KVies As AcadObjektuValdymas.Kvietimas
                    Dim Layoutid, idLkv As ObjectId
                    Dim Layout As Layout
                    Dim oBTR As BlockTableRecord
                    Dim objId As ObjectId
                    Dim GRETIMOS As String
                    Dim GR1S, GR1P, GR12, GR2S, GR23 As String
                    Dim Gr1, trpm As String
                    Dim kvietimoData As String

                    'ciklas per gretimybiu savininku kvietimus
                    For Each KVies In funkcijos.GautKvietimus(Me.KVDATA)
                        ' The layout name is the prefix plus the record's layout number in
                        ' parentheses; for example, prefix "K" and number "3" give "K(3)".
                        Gr1 = L_KV + "(" + KVies.LayoutNr + ")"

                        ' An existing layout is reused, so running this again overwrites its
                        ' tables rather than adding new layouts.
                        Layoutid = acLayoutMgr.GetLayoutId(Gr1)
                        If Layoutid.IsValid = False Then
                            idLkv = acLayoutMgr.GetLayoutId(L_KVpvz)
                            ' When neither the target nor the template layout exists, Exit For
                            ' ends the whole loop; the layouts filled so far are still committed
                            ' below.
                            If idLkv.IsValid = False Then
                                Exit For
                            Else
                                acLayoutMgr.CopyLayout(L_KVpvz, Gr1)
                                Layoutid = acLayoutMgr.GetLayoutId(Gr1)
                            End If
                        End If
                        ' Both the layout and its record are opened only for reading; each
                        ' matching table is upgraded individually before it is written.
                        Layout = DirectCast(AcadTrans.GetObject(Layoutid, OpenMode.ForRead), Layout)
                        oBTR = DirectCast(AcadTrans.GetObject(Layout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)

                        'kviestinis kviečiamas dalyvauti ženklinime
                        GRETIMOS = ""
                        ' GR12 ends both sentence variants built below, so the parcel number
                        ' appears in every neighbour paragraph.
                        GR12 = " " + KVies.Atstovauja + " dalyvauti ženklinant žemės sklypo," + S2 + KN + ", ribas"
                        Gr23 = " (matuojamo sklypo gretimybė yra "

                        Dim vienas, Gr3 As String
                        ' The three neighbour lists are semicolon-separated strings; they are
                        ' split only to count entries and choose singular or plural wording.
                        GR1S = KVies.GretimybesIregistruotos
                        GR1P = KVies.GretimybesProjektines
                        GR2S = KVies.GretimybesNesuformuotos

                        Dim CC1, CC2, CC3 As Char()
                        CC1 = {";"c}
                        CC2 = {";"c}
                        CC3 = {";"c}

                        Dim a1, a2, a3 As String()

                        a1 = GR1S.Split(CC1)
                        a2 = GR1P.Split(CC2)
                        a3 = GR2S.Split(CC3)

                        ' More than one element in either list selects the plural forms. For
                        ' example, "A; B" splits into 2 elements and gives plural, while an empty
                        ' string still splits into 1 element and keeps the singular.
                        If a1.Length > 1 Or a2.Length > 1 Then
                            vienas = ", gretimų žemės sklypų, "
                            Gr23 = " (matuojamo sklypo gretimybės yra "
                        Else
                            vienas = ", gretimo žemės sklypo, "
                        End If

                        ' Several unformed-land entries switch Gr3 to plural and also make Gr23
                        ' plural, although Gr23 is used only in the chairman branch.
                        If a3.Length > 1 Then
                            Gr3 = " gretimos valstybinės arba savivaldybės žemės, pagal teritorijų planavimo dokumentą arba žemės valdos projektą nesuformuotos atskirais žemės sklypais ("
                            Gr23 = " (matuojamo sklypo gretimybės yra "
                        Else
                            Gr3 = " gretimos valstybinės arba savivaldybės žemės, pagal teritorijų planavimo dokumentą arba žemės valdos projektą nesuformuotos atskiru žemės sklypu ("
                        End If

                        'vienas zemes sklypo gretimybes turintis asmuo - MI pirmininkas
                        If KVies.Atstovauja = "pirmininką" Then
                            GRETIMOS = "  Kviečiame Jus, sodininkų bendrijos" + GR12

                            trpm = ""
                            If KVies.GretimybesIregistruotos.Length > 0 Then
                                trpm = KVies.GretimybesIregistruotos
                            End If

                            If KVies.GretimybesProjektines.Length > 0 Then
                                If trpm.Length > 0 Then
                                    trpm = trpm + "; " + KVies.GretimybesProjektines
                                Else
                                    trpm = KVies.GretimybesProjektines
                                End If
                            End If

                            If KVies.GretimybesNesuformuotos.Length > 0 Then
                                If trpm.Length > 0 Then
                                    trpm = trpm + "; " + KVies.GretimybesNesuformuotos
                                Else
                                    trpm = KVies.GretimybesNesuformuotos
                                End If
                            End If
                            GRETIMOS = GRETIMOS + Gr23 + trpm + ")."
                        Else

                            ' Otherwise, registered and project neighbours share one run after the
                            ' vienas wording, and unformed land gets its own Gr3 phrase in
                            ' parentheses. The opening words come from whichever list is the first
                            ' non-empty one.
                            If KVies.GretimybesIregistruotos.Length > 0 Then
                                GRETIMOS = "  Kviečiame Jus" + vienas + KVies.GretimybesIregistruotos
                            End If
                            If KVies.GretimybesProjektines.Length > 0 Then
                                If GRETIMOS.Length > 0 Then
                                    GRETIMOS = GRETIMOS + "; " + KVies.GretimybesProjektines
                                Else
                                    GRETIMOS = "  Kviečiame Jus" + vienas + KVies.GretimybesProjektines
                                End If
                            End If
                            If KVies.GretimybesNesuformuotos.Length > 0 Then
                                If GRETIMOS.Length > 0 Then
                                    GRETIMOS = GRETIMOS + ";" + Gr3 + KVies.GretimybesNesuformuotos + ")"
                                Else
                                    GRETIMOS = "  Kviečiame Jus," + Gr3 + KVies.GretimybesNesuformuotos + ")"
                                End If
                            End If
                            ' When all three lists are empty, GRETIMOS starts directly with ","
                            ' followed by GR12.
                            GRETIMOS = GRETIMOS + "," + GR12 + "."
                        End If

                        ' A marking date that parses is rewritten in a long form with year, month
                        ' name, day and weekday; month and weekday names follow the current
                        ' culture. Text that does not parse is kept as entered.
                        kvietimoData = KVies.ZenklinimoData
                        If IsDate(kvietimoData) Then
                            Dim datutipas As DateTime
                            datutipas = CDate(kvietimoData)
                            kvietimoData = datutipas.ToString("yyyy 'm'. MMMM 'mėn'. dd 'd'. '('dddd')'")
                        End If

                        ' Every entity in the layout is visited. Only tables styled "Lkvietimas"
                        ' are filled, and each such table is filled the same way.
                        For Each objId In oBTR
                            ' Checking the class name first avoids opening non-table entities.
                            If objId.ObjectClass.Name = "AcDbTable" Then
                                Dim tbl As Table = DirectCast((AcadTrans.GetObject(objId, OpenMode.ForRead)), Table)
                                Dim tblStyle As TableStyle = DirectCast((AcadTrans.GetObject(tbl.TableStyle, OpenMode.ForRead)), TableStyle)
                                If tblStyle.Name = "Lkvietimas" Then
                                    ' Needed because the table was opened for reading; writing a
                                    ' cell without it would throw.
                                    tbl.UpgradeOpen()
                                    ' Cell indexes are tied to the template layout's table, so
                                    ' changing the template's rows means changing these indexes in
                                    ' both passes.
                                    tbl.Cells(1, 0).TextString = VR1
                                    tbl.Cells(4, 1).TextString = KVies.KviestinisAsmuo
                                    tbl.Cells(7, 0).TextString = S1
                                    tbl.Cells(7, 6).TextString = KN
                                    tbl.Cells(9, 0).TextString = UCase(adr)
                                    ' Row 12 takes the date and number stored in the record, while
                                    ' the owner pass writes today's date and a generated number
                                    ' there.
                                    tbl.Cells(12, 2).TextString = KVies.KvietimoData
                                    tbl.Cells(12, 6).TextString = KVies.KvietimoNr
                                    tbl.Cells(14, 2).TextString = Me.I17.Text
                                    ' This uses the reformatted local kvietimoData, not the
                                    ' record's KvietimoData written in row 12; the two are
                                    ' different fields.
                                    tbl.Cells(18, 0).TextString = kvietimoData + ", " + KVies.ZenklinimoLaikas + " val."
                                    tbl.Cells(20, 0).TextString = tekstas
                                    ' Row 21 is given a fixed height of 6.05 drawing units before
                                    ' the neighbour paragraph is written into it.
                                    tbl.Rows(21).Height = 6.05
                                    tbl.Cells(21, 0).TextString = GRETIMOS
                                    tbl.Cells(22, 0).TextString = t2
                                    tbl.Cells(23, 0).TextString = VR2
                                    tbl.Cells(26, 7).TextString = Me.I10.Text
                                    ' Two template variants are handled. If row 29 starts with
                                    ' "Juridinio", its cell (29,7) is filled and the receipt lines
                                    ' go to rows 32 and 33; otherwise they go to rows 29 and 30.
                                    ' The row-count checks keep every index inside the table.
                                    If tbl.Rows.Count >= 30 Then
                                        If tbl.Cells(29, 0).TextString.StartsWith("Juridinio") Then
                                            tbl.Cells(29, 7).TextString = Me.I9.Text
                                            If tbl.Rows.Count >= 34 Then
                                                tbl.Cells(32, 0).TextString = t3
                                                tbl.Cells(33, 0).TextString = KVies.KviestinisAsmuo
                                            End If
                                        ElseIf tbl.Rows.Count >= 31 Then
                                            tbl.Cells(29, 0).TextString = t3
                                            tbl.Cells(30, 0).TextString = KVies.KviestinisAsmuo
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    Next
                    ' A single commit covers every layout filled in this pass.
                    AcadTrans.Commit()
                End Using
                ' Regenerates so that the updated tables are redrawn.
                acDoc.Editor.Regen()
            Catch ex As System.Exception
                MsgBox("Klaida užpildant kvietimus gretimų sklypų savininkams:" + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
            End Try
        End If

        'KVIETIMAS SKLYPO SAVININKAMS
        If Not Me.SDATA.Items.Count = 0 Then
            Try
                Using AcadTrans As Teigha.DatabaseServices.Transaction = acCurDb.TransactionManager.StartTransaction()
                    Dim acLayoutMgr As LayoutManager = LayoutManager.Current
                    Dim Layoutid, idLkv As ObjectId
                    Dim Layout As Layout
                    Dim oBTR As BlockTableRecord
                    Dim objId As ObjectId
                    Dim GR0, GR1, GR As String
                    Dim kvietimoData As String

                    ' The index i numbers both the layout name and the invitation number, so
                    ' numbering follows SDATA row order, and skipped rows still use up their
                    ' number.
                    For i As Integer = 0 To SDATA.Items.Count - 1
                        Dim itm As ListViewItem = SDATA.Items(i)

                        ' Rows whose subitem 19 is empty get no invitation; that text is written
                        ' before " val." in row 18.
                        If itm.SubItems(19).Text.Length > 0 Then
                            ' For example, i = 0 gives the prefix plus "S(1)", which keeps owner
                            ' layouts apart from the neighbour layouts named prefix plus "(n)".
                            GR0 = L_KV + "S(" + (i + 1).ToString + ")"

                            Layoutid = acLayoutMgr.GetLayoutId(GR0)
                            If Layoutid.IsValid = False Then
                                idLkv = acLayoutMgr.GetLayoutId(L_KVpvz)
                                If idLkv.IsValid = False Then
                                    ' Same as the neighbour pass: without a template, the
                                    ' remaining rows are not processed, but earlier ones are
                                    ' committed.
                                    Exit For
                                Else
                                    acLayoutMgr.CopyLayout(L_KVpvz, GR0)
                                    Layoutid = acLayoutMgr.GetLayoutId(GR0)
                                End If
                            End If
                            Layout = DirectCast(AcadTrans.GetObject(Layoutid, OpenMode.ForRead), Layout)
                            oBTR = DirectCast(AcadTrans.GetObject(Layout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)

                            GR = "  Kviečiame Jus, žemės sklypo," + S2 + KN + ", esančio " + adr + ", savininką dalyvauti ženklinant žemės sklypo," + S2 + KN + ", ribas"

                            'savininkas
                            GR1 = ""
                            ' Chooses the invitee text. A non-empty subitem 2 is used alone, or,
                            ' when subitem 16 has a representative, subitem 20 followed by
                            ' "įgaliotasis asmuo" and subitem 16. Otherwise subitem 4 is used,
                            ' joined with subitem 6 by " ir " when 6 is set; with a
                            ' representative, subitems 21 and 22 are used instead of 4 and 6.
                            If itm.SubItems(2).Text.Length > 0 Then
                                If itm.SubItems(16).Text.Length = 0 Then
                                    GR1 = itm.SubItems(2).Text
                                Else
                                    GR1 = itm.SubItems(20).Text + " įgaliotasis asmuo " + itm.SubItems(16).Text
                                End If
                            Else
                                If itm.SubItems(16).Text.Length = 0 Then
                                    GR1 = itm.SubItems(4).Text
                                    If itm.SubItems(6).Text.Length > 0 Then
                                        GR1 = GR1 + " ir " + itm.SubItems(6).Text
                                    End If
                                Else
                                    If itm.SubItems(6).Text.Length > 0 Then
                                        GR1 = itm.SubItems(21).Text + " ir " + itm.SubItems(22).Text + " įgaliotasis asmuo " + itm.SubItems(16).Text
                                    Else
                                        GR1 = itm.SubItems(21).Text + " įgaliotasis asmuo " + itm.SubItems(16).Text
                                    End If
                                End If
                            End If

                            Dim toliau As String
                            ' R64 and R30 are read for every row, but they are the same for all
                            ' owners in one run.
                            If R64.Text.Length = 0 Then toliau = "1" Else toliau = R64.Text
                            kvietimoData = R30.Text


                            ' Gives the same formatted result on each iteration, as the neighbour
                            ' pass does for each record's date.
                            If IsDate(kvietimoData) Then
                                Dim datutipas As DateTime
                                datutipas = CDate(kvietimoData)
                                kvietimoData = datutipas.ToString("yyyy 'm'. MMMM 'mėn'. dd 'd'. '('dddd')'")
                            End If
                            ' Caption placed under the receipt signature line, only when the table
                            ' has a row for it.
                            Dim savininco_atstovas As String = "(į žemės sklypo ribų ženklinimą kviečiamo žemės sklypo savininko arba jo įgalioto asmens vardas ir pavardė, parašas, data / juridinio asmens arba kitos užsienio organizacijos pavadinimas, organizacijos atstovo vardas ir pavardė, parašas, data)"
                            For Each objId In oBTR
                                If objId.ObjectClass.Name = "AcDbTable" Then
                                    Dim tbl As Table = DirectCast((AcadTrans.GetObject(objId, OpenMode.ForRead)), Table)
                                    Dim tblStyle As TableStyle = DirectCast((AcadTrans.GetObject(tbl.TableStyle, OpenMode.ForRead)), TableStyle)
                                    If tblStyle.Name = "Lkvietimas" Then
                                        tbl.UpgradeOpen()
                                        tbl.Cells(1, 0).TextString = VR1
                                        tbl.Cells(4, 1).TextString = GR1
                                        tbl.Cells(7, 0).TextString = S1
                                        tbl.Cells(7, 6).TextString = KN
                                        tbl.Cells(9, 0).TextString = UCase(adr)
                                        ' Today's date in the current culture's short format,
                                        ' unlike the neighbour pass.
                                        tbl.Cells(12, 2).TextString = DateTime.Today.ToShortDateString
                                        ' Builds the number as R2 text, "(", toliau, ".", the
                                        ' up-down value, ")kvs" and i + 1; for example, with R64
                                        ' empty and i = 0 it contains "(1." and ends in "kvs1".
                                        tbl.Cells(12, 6).TextString = Me.R2.Text + "(" + toliau + "." + Me.NumUpDown_SklypaSkiria.Value.ToString + ")kvs" + (i + 1).ToString
                                        tbl.Cells(14, 2).TextString = Me.I17.Text
                                        ' Row 17 is overwritten with fixed legal wording only in
                                        ' this pass; the neighbour pass leaves the template's row
                                        ' 17 as it is.
                                        tbl.Cells(17, 0).TextString = "  Vadovaudamasis Žemės konsolidacijos projektų ir įgyvendinimo taisyklių, patvirtintų Lietuvos Respublikos Vyriausybės 2005 m. birželio 27 d. nutarimu Nr. 697, 117 punktu, informuoju, kad"
                                        tbl.Cells(18, 0).TextString = kvietimoData + ", " + itm.SubItems(19).Text + " val."
                                        tbl.Cells(20, 0).TextString = tekstas
                                        tbl.Rows(21).Height = 6.05
                                        tbl.Cells(21, 0).TextString = GR
                                        tbl.Cells(22, 0).TextString = t2
                                        tbl.Cells(23, 0).TextString = VR2
                                        tbl.Cells(26, 7).TextString = Me.I10.Text
                                        ' Same variant detection as in the neighbour pass, with
                                        ' one extra caption row written when the table is long
                                        ' enough.
                                        If tbl.Rows.Count >= 30 Then
                                            If tbl.Cells(29, 0).TextString.StartsWith("Juridinio") Then
                                                tbl.Cells(29, 7).TextString = Me.I9.Text
                                                If tbl.Rows.Count >= 34 Then
                                                    tbl.Cells(32, 0).TextString = t3
                                                    tbl.Cells(33, 0).TextString = GR1
                                                    If tbl.Rows.Count >= 35 Then tbl.Cells(34, 0).TextString = savininco_atstovas
                                                End If
                                            ElseIf tbl.Rows.Count >= 31 Then
                                                tbl.Cells(29, 0).TextString = t3
                                                tbl.Cells(30, 0).TextString = GR1
                                                If tbl.Rows.Count >= 32 Then tbl.Cells(31, 0).TextString = savininco_atstovas
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    Next
                    ' One commit for all owner layouts; an exception before it discards this
                    ' pass's cell edits.
                    AcadTrans.Commit()
                End Using
                acDoc.Editor.Regen()
            Catch ex As System.Exception
                MsgBox("Klaida užpildant kvietimus sklypų savininkams:" + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
            End Try
        End If

    End Sub
#End Region

#Region "Vokai kvietimams"
    ''' <summary>
    ''' Fills one envelope layout for each invitation whose SukurtiVoka is exactly "Taip". Each
    ''' envelope has its own transaction, so an exception stops the remaining ones while earlier
    ''' ones stay committed.
    ''' </summary>
    Private Sub vokai()
        'vokai kvietimams
        Dim kvietimai As AcadObjektuValdymas.Kvietimas()
        kvietimai = funkcijos.GautKvietimus(Me.KVDATA)
        If kvietimai.Length > 0 Then
            Try
                ' The database comes from the working database, while the regeneration below goes
                ' to the active document's editor.
                Dim acCurDb As Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
                Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
                Dim VR1 As String = VeiklosRekvizitai(False, False, False)
                For Each KV As AcadObjektuValdymas.Kvietimas In kvietimai
                    If KV.SukurtiVoka = "Taip" Then
                        Dim Gr0 As String = L_V + "(" + KV.LayoutNr + ")"

                        Using AcadTrans As Teigha.DatabaseServices.Transaction = acCurDb.TransactionManager.StartTransaction()

                            Dim acLayoutMgr As LayoutManager = LayoutManager.Current
                            Dim Layoutid As ObjectId
                            'Patikrina ar yra layout ju vokams
                            Layoutid = acLayoutMgr.GetLayoutId(Gr0)
                            ' The colon puts two statements in the If, so the id is looked up
                            ' again only after the template has been copied.
                            If Layoutid.IsValid = False Then acLayoutMgr.CopyLayout(L_Vpvz, Gr0) : Layoutid = acLayoutMgr.GetLayoutId(Gr0)
                            'Upildo voki atitinkamame layout
                            Dim Layout As Layout = DirectCast(AcadTrans.GetObject(Layoutid, OpenMode.ForRead), Layout)
                            Dim oBTR As BlockTableRecord = DirectCast(AcadTrans.GetObject(Layout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)

                            For Each objId As ObjectId In oBTR
                                If objId.ObjectClass.Name = "AcDbTable" Then
                                    Dim tbl As Table = DirectCast((AcadTrans.GetObject(objId, OpenMode.ForRead)), Table)
                                    Dim tblStyle As TableStyle = DirectCast((AcadTrans.GetObject(tbl.TableStyle, OpenMode.ForRead)), TableStyle)
                                    ' Only tables styled "Lvokas" are filled; the envelope uses
                                    ' VR1 without the extra requisite parts.
                                    If tblStyle.Name = "Lvokas" Then
                                        tbl.UpgradeOpen()
                                        tbl.Cells(1, 1).TextString = VR1
                                        ' The envelope's title follows the invitation's
                                        ' SukurtiFragmenta flag, so an envelope sent with a
                                        ' fragment is titled for the fragment.
                                        If KV.SukurtiFragmenta = "Taip" Then
                                            tbl.Cells(2, 0).TextString = "Žemės sklypo plano fragmentas"
                                        Else
                                            tbl.Cells(2, 0).TextString = "Kvietimas dalyvauti nustatant žemės sklypo ribas vietovėje"
                                        End If

                                        tbl.Cells(3, 3).TextString = KV.KviestinisAsmuo
                                        tbl.Cells(4, 3).TextString = KV.KviestinioAdresas
                                    End If
                                End If
                            Next
                            AcadTrans.Commit()
                        End Using
                        acDoc.Editor.Regen()
                    End If
                Next
            Catch ex As System.Exception
                MsgBox("Klaida užpildant vokus:" + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
            End Try
        End If
    End Sub
#End Region

#Region "Naujai suformuoto Sklypo plano fragmentai"
    ''' <summary>
    ''' Fills one plan-fragment layout for each invitation whose SukurtiFragmenta is exactly "Taip":
    ''' its table gets the invitee, date, surveyor and parcel data, and its second viewport is
    ''' centred on the parcel boundary. Each fragment is committed separately.
    ''' </summary>
    Private Sub fragmentai()
        Dim kvietimai As AcadObjektuValdymas.Kvietimas()

        kvietimai = funkcijos.GautKvietimus(Me.KVDATA)

        If kvietimai.Length > 0 Then
            Try
                Dim acCurDb As Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
                Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument

                'Gretimybiu tekstas
                Dim VR1 As String
                VR1 = VeiklosRekvizitai(True, True, True)
                Dim adr, ktxt As String
                Dim KN As String = ""

                adr = CStr(funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
                ' Unlike kvietimai, S2 has no trailing space here, and the number KN goes into its
                ' own cell, (12,3).
                Dim S2 As String = " kadastro Nr."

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

                ktxt = "Kadangi jūs neatvykote į sklypo, " + S2

                'Formuojamas kiekvienas fragmentas atskirame layoute
                For Each KV As AcadObjektuValdymas.Kvietimas In kvietimai
                    If KV.SukurtiFragmenta = "Taip" Then
                        Dim Gr0 As String = L_FR + "(" + KV.LayoutNr + ")"
                        Dim GR12 As String = ""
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

                        Using AcadTrans As Teigha.DatabaseServices.Transaction = acCurDb.TransactionManager.StartTransaction()
                            Dim acLayoutMgr As LayoutManager = LayoutManager.Current
                            Dim Layoutid As ObjectId
                            ' Counts viewports in the record's enumeration order; only the second
                            ' one is re-centred and scaled.
                            Dim prekesViewIndex As Int32 = 0
                            'Patikrina ar yra layout fragmentui
                            Layoutid = acLayoutMgr.GetLayoutId(Gr0)
                            If Layoutid.IsValid = False Then acLayoutMgr.CopyLayout(L_FRpvz, Gr0) : Layoutid = acLayoutMgr.GetLayoutId(Gr0)
                            'Upildo fragmenta atitinkamame layout
                            Dim Layout As Layout = DirectCast(AcadTrans.GetObject(Layoutid, OpenMode.ForRead), Layout)
                            Dim oBTR As BlockTableRecord = DirectCast(AcadTrans.GetObject(Layout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)

                            For Each objId As ObjectId In oBTR
                                If objId.ObjectClass.Name = "AcDbTable" Then
                                    Dim tbl As Table = DirectCast((AcadTrans.GetObject(objId, OpenMode.ForRead)), Table)
                                    Dim tblStyle As TableStyle = DirectCast((AcadTrans.GetObject(tbl.TableStyle, OpenMode.ForRead)), TableStyle)
                                    If tblStyle.Name = "Lfragmentas" Then
                                        tbl.UpgradeOpen()
                                        tbl.Cells(0, 0).TextString = VR1
                                        tbl.Cells(3, 2).TextString = KV.KviestinisAsmuo
                                        tbl.Cells(7, 2).TextString = DateTime.Today.ToShortDateString
                                        tbl.Cells(9, 2).TextString = Me.I17.Text
                                        tbl.Cells(12, 1).TextString = ktxt
                                        tbl.Cells(12, 3).TextString = KN
                                        tbl.Cells(14, 1).TextString = adr
                                        tbl.Cells(21, 0).TextString = "Matininkas"
                                        tbl.Cells(21, 3).TextString = Me.I10.Text
                                    End If
                                ElseIf objId.ObjectClass.Name = "AcDbViewport" Then
                                    prekesViewIndex = prekesViewIndex + 1
                                    If prekesViewIndex = 2 Then
                                        'vieno objekto kopijavimas i naujus layout
                                        Dim objCentras As Point3d
                                        ' MyCommands.ribosID must refer to a polyline;
                                        ' Bounds.Value throws when it has no extents, and the
                                        ' Catch below then reports it.
                                        Dim obj As Polyline = DirectCast(AcadTrans.GetObject(MyCommands.ribosID, OpenMode.ForRead), Polyline)
                                        Dim prekesExt As Extents3d = obj.Bounds.Value
                                        ' The midpoint is found as MaxPoint plus half of the
                                        ' vector from MaxPoint to MinPoint. For example, min (0,0)
                                        ' and max (10,4) give a vector (-10,-4), a half of (-5,-2)
                                        ' and a centre (5,2).
                                        Dim vecVT As Vector3d = prekesExt.MaxPoint.GetVectorTo(prekesExt.MinPoint)
                                        vecVT = vecVT.DivideBy(2)
                                        objCentras = prekesExt.MaxPoint.Add(vecVT)
                                        ' Opened for writing directly, since the view centre and
                                        ' scale are changed.
                                        Dim prekesVP As Viewport = DirectCast(AcadTrans.GetObject(objId, OpenMode.ForWrite), Viewport)

                                        prekesVP.ViewCenter = New Point2d(objCentras.X, objCentras.Y)
                                        ' Sets a scale of 1 / mast; for example, mast 500 gives
                                        ' 0.002, so one paper unit shows 500 drawing units.
                                        prekesVP.CustomScale = 1 / MyCommands.mast

                                    End If
                                End If
                            Next
                            ' Commits this fragment before the next one starts, so an exception
                            ' later keeps the fragments already done.
                            AcadTrans.Commit()
                        End Using
                        acDoc.Editor.Regen()
                    End If
                Next
            Catch ex As System.Exception
                MsgBox("Klaida užpildant plano fragmentus:" + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
            End Try
        End If
    End Sub
#End Region

End Class

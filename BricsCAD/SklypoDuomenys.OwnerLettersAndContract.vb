' Fills tables on paper-space layouts of the active BricsCAD drawing with data from this form: a
' set of five letters for each owner listed in SDATA, and a contract with two annexes. Both
' routines read the form's controls first. They then open one transaction and find tables on each
' target layout by table style name, writing text into fixed cell positions, so each template's
' cell grid must match these coordinates. For every owner after the first, the letter layouts are
' numbered copies of the base layouts. Any exception ends the routine in a message box before the
' commit.
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports BrxDb = Bricscad.ApplicationServices
Imports BrxApp = Bricscad.ApplicationServices.Application
Imports System.Linq

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Base layout names for the five owner letters; the first owner writes into these layouts
    ''' directly, and later owners get copies named with a "(n)" suffix.
    ''' </summary>
    Private Shared L_SP1 As String
    Private Shared L_SP2 As String
    Private Shared L_SP3 As String
    ''' <summary>
    ''' Layout names for the contract and its two annexes; the contract routine only looks them up
    ''' and never copies them, so a missing one is skipped.
    ''' </summary>
    Private Shared L_SUT As String
    Private Shared L_SUT_P1 As String
    Private Shared L_SUT_P2 As String
    Private Shared L_SS As String
    Private Shared L_SST As String

    ''' <summary>
    ''' Each item becomes one listed line in the L_SST letter: SubItems(1) and (2) give the text and
    ''' SubItems(3) gives the area.
    ''' </summary>
    Friend WithEvents ADATA As System.Windows.Forms.ListView
    Friend WithEvents R8 As System.Windows.Forms.TextBox
    Friend WithEvents R6 As System.Windows.Forms.TextBox
    Friend WithEvents R14 As System.Windows.Forms.ComboBox
    Friend WithEvents R11 As System.Windows.Forms.ComboBox
    Friend WithEvents R12 As System.Windows.Forms.ComboBox
    Friend WithEvents R13 As System.Windows.Forms.ComboBox
    Friend WithEvents R10 As System.Windows.Forms.TextBox
    Friend WithEvents R15 As System.Windows.Forms.ComboBox
    Friend WithEvents R60 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' One item per addressee. The letter routine reads SubItems up to index 22, so an item with
    ''' fewer subitems throws and ends the whole run in the catch.
    ''' </summary>
    Friend WithEvents SDATA As System.Windows.Forms.ListView
    Friend WithEvents R71 As System.Windows.Forms.ComboBox
    Friend WithEvents R2 As System.Windows.Forms.ComboBox
    Friend WithEvents R74 As System.Windows.Forms.ComboBox
    Friend WithEvents I10 As System.Windows.Forms.TextBox
    Friend WithEvents I2 As System.Windows.Forms.TextBox
    Friend WithEvents I9 As System.Windows.Forms.TextBox
    Friend WithEvents I8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Checked selects the branch of the contract that also fills the personal data cell (commented
    ''' 'fizinis' there).
    ''' </summary>
    Friend WithEvents I1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A value above zero turns the plot identifier into R8 text plus "-n" and switches the wording
    ''' to the projected-number phrases.
    ''' </summary>
    Friend WithEvents NumUpDown_SklypaSkiria As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkBox_YraViensedis As System.Windows.Forms.CheckBox
    Friend WithEvents R67 As System.Windows.Forms.ComboBox
    Friend WithEvents R66 As System.Windows.Forms.ComboBox
    Friend WithEvents R72 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' For each SDATA item, in order, fills the owner's five letter layouts (L_SP1, L_SP2, L_SP3,
    ''' L_SS, L_SST), creating numbered copies when needed. Values shared by all owners are computed
    ''' once before the loop, and owner-specific text is rebuilt on each pass.
    ''' </summary>
    Private Sub Rastai_savininko()
        ' The address and the cadastral text two lines below are built once and reused unchanged
        ' in every owner's letters.
        Dim sklypo_adresas As String = adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        ' The suffix is appended even when R60 is empty, giving just " skyriaus".
        Dim padalinys As String = R60.Text + " skyriaus"
        Dim PrasymoPVZ As String = "Atlikus žemės sklypo, kadastro Nr."
        Dim PayraskaPVZ As String = "Prašau pakeisti nustatytus žemės sklypo, kadastro Nr."
        Dim asmuo As String = ""
        Dim kadastro_duomenys As String = KadastroDuomenisNustate(False)
        Dim israsai As String = ""
        ' Identifier priority: R6 text wins. Otherwise a 12-character R8 is formatted by kadnr.
        ' Otherwise the letters show "???". Only PrasymoPVZ changes here, so the L_SP2 letter
        ' keeps the cadastral-number phrase.
        If R6.Text.Length > 0 Then
            asmuo = R6.Text
            PrasymoPVZ = "Atlikus žemės sklypo, projektinis Nr."
        Else
            If R8.Text.Length = 12 Then
                asmuo = kadnr(R8.Text)
                ' With the counter at 2 the identifier becomes the raw R8 text followed by "-2",
                ' replacing the kadnr result, and both phrases switch to the projected-number
                ' wording.
                If NumUpDown_SklypaSkiria.Value > 0 Then
                    asmuo = R8.Text + "-" + NumUpDown_SklypaSkiria.Value.ToString
                    PrasymoPVZ = "Atlikus žemės sklypo, projektinis Nr."
                    PayraskaPVZ = "Prašau pakeisti nustatytus žemės sklypo, projektinis Nr."
                End If
            Else
                asmuo = "???"
            End If
        End If

        Dim doc As BrxDb.Document = BrxApp.DocumentManager.MdiActiveDocument
        Dim db As Teigha.DatabaseServices.Database = doc.Database
        Try
            ' Every table edit for every owner goes through this one transaction, so an exception
            ' for any owner leaves all of them uncommitted.
            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim acLayoutMgr As LayoutManager
                acLayoutMgr = LayoutManager.Current
                Dim layoutId As ObjectId
                ' Counts owners processed so far; it picks the layout name suffix for each owner.
                Dim skaicius As Int32 = 0
                For Each item As ListViewItem In SDATA.Items
                    Dim kam As String = ""
                    Dim kam_kam As String = ""
                    Dim kam_vardas As String = ""
                    Dim kam_pav As String = ""
                    ' Default addressee name: SubItems(2) if filled, otherwise SubItems(4), joined
                    ' with SubItems(6) by " ir " when that is present.
                    If item.SubItems(2).Text.Length > 0 Then
                        kam_vardas = item.SubItems(2).Text
                    Else
                        If item.SubItems(4).Text.Length > 0 Then
                            kam_vardas = item.SubItems(4).Text
                            If item.SubItems(6).Text.Length > 0 Then
                                kam_vardas = kam_vardas + " ir " + item.SubItems(6).Text
                            End If
                        End If
                    End If
                    ' A filled SubItems(16) marks a representative. The name is then replaced from
                    ' SubItems(20), or from 21 and 22. These need more than one character, so a
                    ' single-character value is treated as empty.
                    If item.SubItems(16).Text.Length > 0 Then
                        If item.SubItems(20).Text.Length > 1 Then
                            kam_vardas = item.SubItems(20).Text
                        Else
                            If item.SubItems(21).Text.Length > 1 Then
                                kam_vardas = item.SubItems(21).Text
                                If item.SubItems(22).Text.Length > 1 Then
                                    kam_vardas = kam_vardas + " ir " + item.SubItems(22).Text
                                End If
                            End If
                        End If
                        ' The leading space lets this be appended directly after the name in the
                        ' header and signature cells.
                        kam_kam = " įgaliotasis asmuo " + item.SubItems(16).Text
                        kam = kam_kam
                        kam_pav = item.SubItems(18).Text
                        ' israsai is declared outside the loop, so it is cleared for each owner
                        ' without a representative, and only owners with one get the attachment
                        ' line.
                        israsai = "PRIDEDAMA. Įgaliojimo kopija."
                    Else
                        israsai = ""
                        ' Without a representative the second line comes from SubItems(17), and
                        ' the signature suffix is built from SubItems(3) and (4) only when
                        ' SubItems(2) holds a name.
                        kam_pav = item.SubItems(17).Text
                        If item.SubItems(2).Text.Length > 0 Then
                            If item.SubItems(3).Text.Length > 0 Then kam = " " + item.SubItems(3).Text
                            If item.SubItems(4).Text.Length > 0 Then kam = kam + " " + item.SubItems(4).Text
                        End If
                    End If
                    Dim T As Table
                    skaicius = skaicius + 1
                    Dim pav As String
                    ' First owner uses the base name; the third owner, for example, uses L_SP1 +
                    ' "(3)".
                    If skaicius = 1 Then pav = L_SP1 Else pav = L_SP1 + "(" + skaicius.ToString + ")"
                    layoutId = acLayoutMgr.GetLayoutId(pav)
                    ' A numbered layout that does not exist yet is created by copying the base
                    ' layout. This only happens if the base layout exists; otherwise layoutId
                    ' stays invalid.
                    If Not layoutId.IsValid Then
                        Dim patern As ObjectId = acLayoutMgr.GetLayoutId(L_SP1)
                        If patern.IsValid = True Then
                            acLayoutMgr.CopyLayout(L_SP1, pav)
                            layoutId = acLayoutMgr.GetLayoutId(pav)
                        End If
                    End If
                    ' When no layout could be found or created, this letter is skipped silently
                    ' and the routine goes on to the next one.
                    If layoutId.IsValid Then
                        Dim acLayout As Layout
                        acLayout = DirectCast(tr.GetObject(layoutId, OpenMode.ForRead), Layout)
                        Dim acBlkTblRec As BlockTableRecord
                        acBlkTblRec = DirectCast(tr.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)
                        ' Every table on the layout whose style is "LPrasymas" is filled; tables
                        ' of other styles are left untouched.
                        For Each id As ObjectId In acBlkTblRec
                            If id.ObjectClass.Name = "AcDbTable" Then
                                T = DirectCast(tr.GetObject(id, OpenMode.ForRead), Table)
                                Dim ts As TableStyle = DirectCast(tr.GetObject(T.TableStyle, OpenMode.ForRead), TableStyle)
                                If ts.Name = "LPrasymas" Then
                                    ' Tables are opened for read during the scan and upgraded to
                                    ' write only once they match the style.
                                    T.UpgradeOpen()
                                    ' Header cell: name, optional representative text, and the
                                    ' second line only when one exists, e.g. "Name įgaliotasis
                                    ' asmuo Rep, line".
                                    If kam_pav.Length > 0 Then
                                        T.Cells(0, 0).TextString = kam_vardas + kam_kam + ", " + kam_pav
                                    Else
                                        T.Cells(0, 0).TextString = kam_vardas + kam_kam
                                    End If
                                    T.Cells(4, 0).TextString = padalinys

                                    T.Cells(7, 2).TextString = R74.Text
                                    T.Cells(9, 2).TextString = I17.Text
                                    T.Cells(12, 4).TextString = asmuo
                                    T.Cells(14, 1).TextString = sklypo_adresas
                                    T.Cells(17, 0).TextString = kadastro_duomenys
                                    T.Cells(21, 1).TextString = israsai
                                    ' Signature cell: name plus either the representative text or
                                    ' the SubItems(3)/(4) suffix.
                                    T.Cells(23, 4).TextString = kam_vardas + kam
                                End If
                            End If
                        Next
                    End If
                    ' Same as the first letter, but this template also takes the PayraskaPVZ
                    ' phrase in cell (12,1).
                    If skaicius = 1 Then pav = L_SP2 Else pav = L_SP2 + "(" + skaicius.ToString + ")"
                    layoutId = acLayoutMgr.GetLayoutId(pav)
                    If Not layoutId.IsValid Then
                        Dim patern As ObjectId = acLayoutMgr.GetLayoutId(L_SP2)
                        If patern.IsValid = True Then
                            acLayoutMgr.CopyLayout(L_SP2, pav)
                            layoutId = acLayoutMgr.GetLayoutId(pav)
                        End If
                    End If
                    If layoutId.IsValid Then
                        Dim acLayout As Layout
                        acLayout = DirectCast(tr.GetObject(layoutId, OpenMode.ForRead), Layout)
                        Dim acBlkTblRec As BlockTableRecord
                        acBlkTblRec = DirectCast(tr.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)
                        For Each id As ObjectId In acBlkTblRec
                            If id.ObjectClass.Name = "AcDbTable" Then
                                T = DirectCast(tr.GetObject(id, OpenMode.ForRead), Table)
                                Dim ts As TableStyle = DirectCast(tr.GetObject(T.TableStyle, OpenMode.ForRead), TableStyle)
                                If ts.Name = "LPrasymas" Then
                                    T.UpgradeOpen()
                                    If kam_pav.Length > 0 Then
                                        T.Cells(0, 0).TextString = kam_vardas + kam_kam + ", " + kam_pav
                                    Else
                                        T.Cells(0, 0).TextString = kam_vardas + kam_kam
                                    End If
                                    T.Cells(4, 0).TextString = padalinys

                                    T.Cells(7, 2).TextString = R74.Text
                                    T.Cells(9, 2).TextString = I17.Text
                                    T.Cells(12, 1).TextString = PayraskaPVZ
                                    T.Cells(12, 4).TextString = asmuo
                                    T.Cells(14, 1).TextString = sklypo_adresas
                                    T.Cells(17, 0).TextString = kadastro_duomenys
                                    T.Cells(21, 1).TextString = israsai
                                    T.Cells(23, 4).TextString = kam_vardas + kam
                                End If
                            End If
                        Next
                    End If
                    ' This template's body starts one row lower (15, 18, 22, 24 instead of 14, 17,
                    ' 21, 23) and takes R66 in place of the plot identifier.
                    If skaicius = 1 Then pav = L_SP3 Else pav = L_SP3 + "(" + skaicius.ToString + ")"
                    layoutId = acLayoutMgr.GetLayoutId(pav)
                    If Not layoutId.IsValid Then
                        Dim patern As ObjectId = acLayoutMgr.GetLayoutId(L_SP3)
                        If patern.IsValid = True Then
                            acLayoutMgr.CopyLayout(L_SP3, pav)
                            layoutId = acLayoutMgr.GetLayoutId(pav)
                        End If
                    End If
                    If layoutId.IsValid Then
                        Dim acLayout As Layout
                        acLayout = DirectCast(tr.GetObject(layoutId, OpenMode.ForRead), Layout)
                        Dim acBlkTblRec As BlockTableRecord
                        acBlkTblRec = DirectCast(tr.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)
                        For Each id As ObjectId In acBlkTblRec
                            If id.ObjectClass.Name = "AcDbTable" Then
                                T = DirectCast(tr.GetObject(id, OpenMode.ForRead), Table)
                                Dim ts As TableStyle = DirectCast(tr.GetObject(T.TableStyle, OpenMode.ForRead), TableStyle)
                                If ts.Name = "LPrasymas" Then 'notaras
                                    T.UpgradeOpen()
                                    If kam_pav.Length > 0 Then
                                        T.Cells(0, 0).TextString = kam_vardas + kam_kam + ", " + kam_pav
                                    Else
                                        T.Cells(0, 0).TextString = kam_vardas + kam_kam
                                    End If
                                    T.Cells(4, 0).TextString = padalinys

                                    T.Cells(7, 2).TextString = R74.Text
                                    T.Cells(9, 2).TextString = I17.Text
                                    T.Cells(12, 3).TextString = R66.Text
                                    T.Cells(15, 0).TextString = sklypo_adresas
                                    T.Cells(18, 0).TextString = kadastro_duomenys
                                    T.Cells(22, 1).TextString = israsai
                                    T.Cells(24, 4).TextString = kam_vardas + kam
                                End If
                            End If
                        Next
                    End If
                    ' This template has its header rows at 9 and 11 and takes PrasymoPVZ plus the
                    ' identifier in row 14; it gets no cadastral text or attachment line.
                    If skaicius = 1 Then pav = L_SS Else pav = L_SS + "(" + skaicius.ToString + ")"
                    layoutId = acLayoutMgr.GetLayoutId(pav)
                    If Not layoutId.IsValid Then
                        Dim patern As ObjectId = acLayoutMgr.GetLayoutId(L_SS)
                        If patern.IsValid = True Then
                            acLayoutMgr.CopyLayout(L_SS, pav)
                            layoutId = acLayoutMgr.GetLayoutId(pav)
                        End If
                    End If
                    If layoutId.IsValid Then
                        Dim acLayout As Layout
                        acLayout = DirectCast(tr.GetObject(layoutId, OpenMode.ForRead), Layout)
                        Dim acBlkTblRec As BlockTableRecord
                        acBlkTblRec = DirectCast(tr.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)
                        For Each id As ObjectId In acBlkTblRec
                            If id.ObjectClass.Name = "AcDbTable" Then
                                T = DirectCast(tr.GetObject(id, OpenMode.ForRead), Table)
                                Dim ts As TableStyle = DirectCast(tr.GetObject(T.TableStyle, OpenMode.ForRead), TableStyle)
                                If ts.Name = "LPrasymas" Then 'savininkui
                                    T.UpgradeOpen()
                                    If kam_pav.Length > 0 Then
                                        T.Cells(0, 0).TextString = kam_vardas + kam_kam + ", " + kam_pav
                                    Else
                                        T.Cells(0, 0).TextString = kam_vardas + kam_kam
                                    End If
                                    T.Cells(4, 0).TextString = padalinys

                                    T.Cells(9, 2).TextString = R74.Text
                                    T.Cells(11, 2).TextString = I17.Text
                                    T.Cells(14, 1).TextString = PrasymoPVZ
                                    T.Cells(14, 4).TextString = asmuo
                                    T.Cells(16, 1).TextString = sklypo_adresas

                                    ' The signature goes in the second-to-last row, so it lands
                                    ' correctly whatever the template's length.
                                    T.Cells(T.Rows.Count - 2, 4).TextString = kam_vardas + kam
                                End If
                            End If
                        Next
                    End If
                    ' Filled like the L_SS letter, then resized so rows from 19 onward list every
                    ' ADATA item.
                    If skaicius = 1 Then pav = L_SST Else pav = L_SST + "(" + skaicius.ToString + ")"
                    layoutId = acLayoutMgr.GetLayoutId(pav)
                    If Not layoutId.IsValid Then
                        Dim patern As ObjectId = acLayoutMgr.GetLayoutId(L_SST)
                        If patern.IsValid = True Then
                            acLayoutMgr.CopyLayout(L_SST, pav)
                            layoutId = acLayoutMgr.GetLayoutId(pav)
                        End If
                    End If
                    If layoutId.IsValid Then
                        Dim acLayout As Layout
                        acLayout = DirectCast(tr.GetObject(layoutId, OpenMode.ForRead), Layout)
                        Dim acBlkTblRec As BlockTableRecord
                        acBlkTblRec = DirectCast(tr.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)
                        For Each id As ObjectId In acBlkTblRec
                            If id.ObjectClass.Name = "AcDbTable" Then
                                T = DirectCast(tr.GetObject(id, OpenMode.ForRead), Table)
                                Dim ts As TableStyle = DirectCast(tr.GetObject(T.TableStyle, OpenMode.ForRead), TableStyle)
                                If ts.Name = "LPrasymas" Then 'savininkui bendras naudojimas
                                    T.UpgradeOpen()
                                    If kam_pav.Length > 0 Then
                                        T.Cells(0, 0).TextString = kam_vardas + kam_kam + ", " + kam_pav
                                    Else
                                        T.Cells(0, 0).TextString = kam_vardas + kam_kam
                                    End If
                                    T.Cells(4, 0).TextString = padalinys

                                    T.Cells(9, 2).TextString = R74.Text
                                    T.Cells(11, 2).TextString = I17.Text
                                    T.Cells(14, 1).TextString = PrasymoPVZ
                                    T.Cells(14, 4).TextString = asmuo
                                    T.Cells(16, 1).TextString = sklypo_adresas

                                    ' The signature is written before resizing; rows are inserted
                                    ' or deleted from row 19 down, above it, so the signed row
                                    ' moves with the table.
                                    T.Cells(T.Rows.Count - 2, 4).TextString = kam_vardas + kam
                                    Dim iskart As Int32 = ADATA.Items.Count
                                    ' Treats every row beyond 23 fixed ones as a list slot, e.g. a
                                    ' 25-row template gives 2 slots.
                                    Dim lentelej As Int32 = T.Rows.Count - 23
                                    If iskart > lentelej Then
                                        ' With 2 slots and 5 items, inserts 3 rows at 19 copying
                                        ' row 18's format, then restyles rows 19 to 23 so the old
                                        ' and new list rows match.
                                        T.InsertRowsAndInherit(19, 18, iskart - lentelej)
                                        For j As Integer = 19 To 18 + iskart
                                            T.Rows(j).Style = "_HEADER"
                                        Next

                                    Else
                                        ' Shrinks to exactly one row per item, e.g. 4 slots and 1
                                        ' item deletes 3 rows starting at row 20, leaving row 19.
                                        If iskart > 0 And iskart < lentelej And lentelej > 1 Then
                                            T.DeleteRows(19 + iskart, lentelej - iskart) 'trina nereikalingas eilutes palikdama viena keista
                                        End If
                                        ' With no items, keeps only row 19 of the slots, e.g. 4
                                        ' slots delete 3 rows from row 19.
                                        If iskart = 0 And iskart < lentelej And lentelej > 1 Then
                                            T.DeleteRows(19, lentelej - iskart - 1) 'trina nereikalingas eilutes palikdama viena keista
                                        End If
                                        ' An empty list still shows one row, holding a dash.
                                        If iskart = 0 Then
                                            T.Rows(19).Height = 5.33
                                            T.Cells(19, 0).TextString = "-"
                                        End If
                                    End If
                                    ' The counter starts one above the first list row, so the
                                    ' first item goes into row 19.
                                    Dim ind As Int32 = 18
                                    For Each itm As ListViewItem In ADATA.Items
                                        ind = ind + 1
                                        T.Rows(ind).Height = 5.33
                                        Dim plotas As String = ""
                                        ' The value is divided by 10000 and written in hectares
                                        ' with four decimals, e.g. "12345" gives "1.2345".
                                        ' Non-numeric text leaves the area blank.
                                        If IsNumeric(itm.SubItems(3).Text) Then plotas = Format(CSng(CType(itm.SubItems(3).Text, Int32) / 10000), "0.0000")
                                        Dim zenklas As String
                                        zenklas = ";"
                                        ' Every listed line ends with ";" except the last item,
                                        ' whose row is 18 + iskart, which ends with ".".
                                        If ind = 18 + iskart Then
                                            zenklas = "."
                                        End If
                                        T.Cells(ind, 0).TextString = "  " + itm.SubItems(1).Text + " " + itm.SubItems(2).Text + " – " + plotas + " ha" + zenklas
                                        T.Cells(ind, 0).Alignment = CellAlignment.MiddleLeft
                                    Next
                                End If
                            End If
                        Next
                    End If
                Next
                ' Commits only after every owner and every letter succeeded.
                tr.Commit()
            End Using
            ' Regenerates the display so the edited tables show right away; this is skipped when
            ' an exception occurs.
            doc.Editor.Regen()
        Catch ex As System.Exception
            ' Shows the full exception text; the transaction is disposed without a commit.
            MsgBox("Klaida užpildant savininko raštus:" + ChrW(10) + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Fills the contract layout's "LSchema" table and repeats the R2 value in the first cell of
    ''' each annex's table. None of these layouts are copied; a missing one is skipped.
    ''' </summary>
    Private Sub sutartis()
        Dim sklypo_adresas As String = adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)

        Dim pretendentas As String = ""
        Dim asmens_duom As String = ""
        Dim sklypo_kadnr As String = ""
        ' Same identifier rules as the letters, but no wording changes with them.
        If R6.Text.Length > 0 Then
            sklypo_kadnr = R6.Text
        ElseIf R8.Text.Length = 12 Then
            sklypo_kadnr = kadnr(R8.Text)
            If NumUpDown_SklypaSkiria.Value > 0 Then
                sklypo_kadnr = R8.Text + "-" + NumUpDown_SklypaSkiria.Value.ToString
            End If
        Else
            sklypo_kadnr = "???"
        End If
        If I1.Checked = True Then 'fizinis
            pretendentas = I2.Text
            asmens_duom = I8.Text + " " + I9.Text
        Else
            ' In this branch asmens_duom stays empty, so cell (5,1) is written blank.
            pretendentas = "matininkas" + I10.Text
        End If

        Dim doc As BrxDb.Document = BrxApp.DocumentManager.MdiActiveDocument
        Dim db As Teigha.DatabaseServices.Database = doc.Database
        Try
            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim acLayoutMgr As LayoutManager
                acLayoutMgr = LayoutManager.Current
                ' The contract uses the base layout name only; nothing is numbered per owner.
                Dim layoutId As ObjectId = acLayoutMgr.GetLayoutId(L_SUT)
                If layoutId.IsValid Then
                    Dim acLayout As Layout
                    acLayout = DirectCast(tr.GetObject(layoutId, OpenMode.ForRead), Layout)
                    Dim acBlkTblRec As BlockTableRecord
                    acBlkTblRec = DirectCast(tr.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)
                    For Each id As ObjectId In acBlkTblRec
                        If id.ObjectClass.Name = "AcDbTable" Then
                            Dim T As Table
                            T = DirectCast(tr.GetObject(id, OpenMode.ForRead), Table)
                            Dim ts As TableStyle = DirectCast(tr.GetObject(T.TableStyle, OpenMode.ForRead), TableStyle)
                            If ts.Name = "LSchema" Then
                                T.UpgradeOpen()
                                ' Row 2 takes two values: column 2 gets the applicant, column 0
                                ' gets R72.
                                T.Cells(0, 2).TextString = R2.Text
                                T.Cells(1, 0).TextString = R71.Text + ", " + I17.Text
                                T.Cells(2, 2).TextString = pretendentas
                                T.Cells(2, 0).TextString = R72.Text
                                T.Cells(5, 1).TextString = asmens_duom
                                T.Cells(8, 1).TextString = sklypo_adresas
                                T.Cells(9, 1).TextString = sklypo_kadnr
                                T.Cells(19, 1).TextString = R67.Text
                                ' The last cell holds the text returned by VeiklosRekvizitai for
                                ' these flags.
                                T.Cells(20, 1).TextString = VeiklosRekvizitai(True, False, False)
                            End If
                        End If
                    Next
                End If
                ' The first annex is matched by table style "KD1", not "LSchema".
                layoutId = acLayoutMgr.GetLayoutId(L_SUT_P1)
                If layoutId.IsValid Then
                    Dim acLayout As Layout
                    acLayout = DirectCast(tr.GetObject(layoutId, OpenMode.ForRead), Layout)
                    Dim acBlkTblRec As BlockTableRecord
                    acBlkTblRec = DirectCast(tr.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)
                    For Each id As ObjectId In acBlkTblRec
                        If id.ObjectClass.Name = "AcDbTable" Then
                            Dim T As Table
                            T = DirectCast(tr.GetObject(id, OpenMode.ForRead), Table)
                            Dim ts As TableStyle = DirectCast(tr.GetObject(T.TableStyle, OpenMode.ForRead), TableStyle)
                            If ts.Name = "KD1" Then
                                T.UpgradeOpen()
                                T.Cells(0, 2).TextString = R2.Text
                            End If
                        End If
                    Next
                End If
                ' The second annex uses "LSchema" again, but only cell (0,2) is filled.
                layoutId = acLayoutMgr.GetLayoutId(L_SUT_P2)
                If layoutId.IsValid Then
                    Dim acLayout As Layout
                    acLayout = DirectCast(tr.GetObject(layoutId, OpenMode.ForRead), Layout)
                    Dim acBlkTblRec As BlockTableRecord
                    acBlkTblRec = DirectCast(tr.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead), BlockTableRecord)
                    For Each id As ObjectId In acBlkTblRec
                        If id.ObjectClass.Name = "AcDbTable" Then
                            Dim T As Table
                            T = DirectCast(tr.GetObject(id, OpenMode.ForRead), Table)
                            Dim ts As TableStyle = DirectCast(tr.GetObject(T.TableStyle, OpenMode.ForRead), TableStyle)
                            If ts.Name = "LSchema" Then
                                T.UpgradeOpen()
                                T.Cells(0, 2).TextString = R2.Text
                            End If
                        End If
                    Next
                End If
                ' All three layouts are committed together; this routine does not regenerate the
                ' drawing.
                tr.Commit()
            End Using
        Catch ex As System.Exception
            ' Any failure in the contract or the annexes shows this message; none of the table
            ' edits are committed.
            MsgBox("Klaida užpildant sutartį arba jos priedus:" + ChrW(10) + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
            Exit Sub
        End Try
    End Sub
End Class

' Fills text cells of tables on named paper-space layouts of the active AutoCAD drawing, using
' values from the form's controls and list views. Each method first builds its strings, then opens
' one transaction and resolves a layout by name through LayoutManager. It walks that layout's
' block table record and picks tables by table style name before writing fixed cell positions.
' Rastai_savininko repeats a set of layouts for each SDATA row, copying a base layout when a
' numbered copy is missing. Rastai_imones also recentres a viewport on the bounds of
' MyCommands.ribosID at scale 1/MyCommands.mast. Each method catches its own errors and shows them
' in a message box, and commits only when nothing throws.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices.Core


Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

#Region "Kiti metodai"
    ''' <summary>
    ''' Writes two header lines, the address, a fixed work title and R74 text into every table
    ''' styled "CDlabel" on the layout named by L_CD. If that name resolves to no valid layout,
    ''' nothing is written, but the empty transaction is still committed.
    ''' </summary>
    Public Sub CDlabel()
#Region "CD įrašas"
        Dim acCurDb As Autodesk.AutoCAD.DatabaseServices.Database
        acCurDb = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim acDoc As Autodesk.AutoCAD.ApplicationServices.Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim kitiKadastro As String = ""
        Dim Zemesnaud As String = ""
        ' The address from adresas gets a ", kad. Nr." suffix only when R8 holds exactly 12
        ' characters, and R63 text is appended after that when non-empty. For example, R8
        ' "123456789012" adds ", kad. Nr. " followed by whatever kadnr returns for it.
        Dim adr As String = (adresas("", R15.Text, R14.Text, R13.Text, R12.Text,
                                     R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
        If R8.Text.Length = 12 Then adr &= ", kad. Nr. " & kadnr(R8.Text)
        If R63.Text.Length > 0 Then adr &= ", " & R63.Text

        ' I1 chooses which set of I-controls feeds the two header rows: I2, I4 and I5 to I7 when
        ' checked, otherwise I10, I12, I13 and I14 to I16. The second line has the same shape in
        ' both cases: "text, el. p. text, tel. text".
        If I1.Checked = True Then
            kitiKadastro = I2.Text & ", im. k. " & I4.Text
            Zemesnaud = I5.Text & ", el. p. " & I6.Text & ", tel. " & I7.Text
        Else
            kitiKadastro = I10.Text & ", kvalifikacijos pažymėjimo Nr. " & I12.Text &
                            ", individualios veiklos vykdymo pažyma Nr. " & I13.Text
            Zemesnaud = I14.Text & ", el. p. " & I15.Text & ", tel. " & I16.Text
        End If
        Try
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim lm As LayoutManager = LayoutManager.Current
                ' IsValid gates the whole fill, so a layout name that resolves to nothing is
                ' skipped instead of causing GetObject to fail.
                Dim acLayLay As ObjectId = lm.GetLayoutId(L_CD)
                If acLayLay.IsValid Then
                    Dim acLayout As Layout = acTrans.GetObject(acLayLay, OpenMode.ForRead)
                    Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                    ' The ObjectClass name is tested before anything is opened, so only tables are
                    ' opened and style-checked. Every table in the layout whose style name matches
                    ' is filled, not just the first one.
                    For Each objID As ObjectId In acBlkTblRec
                        If objID.ObjectClass.Name = "AcDbTable" Then
                            Dim acEnt As Entity = acTrans.GetObject(objID, OpenMode.ForRead)
                            If CType(acTrans.GetObject(CType(acEnt, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "CDlabel" Then
                                ' The table was opened ForRead. UpgradeOpen switches it to write
                                ' inside the same transaction so its cells can be changed.
                                CType(acEnt, DBObject).UpgradeOpen()
                                ' Cell indexes are (row, column) from zero and depend on the
                                ' template: rows 0 and 1 take the header lines, and rows 4 to 6
                                ' take column-1 values. A table with fewer rows makes the indexer
                                ' throw, which jumps to the Catch.
                                CType(acEnt, Table).Cells(0, 0).TextString = kitiKadastro
                                CType(acEnt, Table).Cells(1, 0).TextString = Zemesnaud
                                CType(acEnt, Table).Cells(4, 1).TextString = adr
                                CType(acEnt, Table).Cells(5, 1).TextString = "Kadastriniai matavimai"
                                CType(acEnt, Table).Cells(6, 1).TextString = R74.Text
                            End If
                        End If
                    Next
                End If
                ' Commit is the last step inside the Using. If anything throws before it, the
                ' Using disposes the uncommitted transaction and none of this method's cell edits
                ' remain.
                acTrans.Commit()
            End Using
        Catch ex As System.Exception
            ' ex.ToString shows the exception type, message and stack trace. The method then
            ' returns normally, so callers are not told that it failed.
            MsgBox("Klaida užpildant CD lentelę:" + vbLf + ex.ToString, MsgBoxStyle.OkOnly, "Klaida!")
        End Try
#End Region
    End Sub
    ''' <summary>
    ''' Fills the index sheet on the layout named by L_RR, in each table styled "Lrasturodykle". The
    ''' address goes into row 1 and the surveyor line into the second-to-last row. Counting from the
    ''' bottom keeps the signature target correct when the template's row count changes.
    ''' </summary>
    Private Sub Rrodykle()
#Region "Rodyklė"
        Dim adr As String = (adresas("", R15.Text, R14.Text, R13.Text, R12.Text,
                                     R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
        ' Plot number precedence: R6 text wins. Otherwise a 12-character R8 gives either a project
        ' number "R8-N" (when NumUpDown_SklypaSkiria is above zero) or the kadnr form. Any other
        ' R8 adds nothing. Example: R8 "123456789012" with value 3 appends ", proj. Nr.
        ' 123456789012-3".
        If R6.Text.Length > 0 Then
            adr &= ", proj. Nr. " & R6.Text
        ElseIf R8.Text.Length = 12 Then
            If NumUpDown_SklypaSkiria.Value > 0 Then
                adr &= ", proj. Nr. " & R8.Text & "-" & NumUpDown_SklypaSkiria.Value.ToString
            Else
                adr &= ", kad. Nr. " & kadnr(R8.Text)
            End If
        End If

        ' The fixed run of spaces is the only separator between the I10 text and the R74 text,
        ' because both share one cell.
        Dim Zemesnaud As String = "matininkas " & I10.Text & "                     " & R74.Text

        Dim acCurDb As Autodesk.AutoCAD.DatabaseServices.Database
        acCurDb = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Database
        Try
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim acLayLay As ObjectId = LayoutManager.Current.GetLayoutId(L_RR)
                If acLayLay.IsValid Then
                    Dim acLayout As Layout = acTrans.GetObject(acLayLay, OpenMode.ForRead)
                    Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                    For Each objID As ObjectId In acBlkTblRec
                        If objID.ObjectClass.Name = "AcDbTable" Then
                            Dim acEnt As Entity = acTrans.GetObject(objID, OpenMode.ForRead)
                            If CType(acTrans.GetObject(CType(acEnt, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "Lrasturodykle" Then
                                CType(acEnt, DBObject).UpgradeOpen()
                                CType(acEnt, Table).Cells(1, 0).TextString = adr
                                ' Rows.Count - 2 selects the second-to-last row; in a 10-row table
                                ' this is row 8.
                                CType(acEnt, Table).Cells(CType(acEnt, Table).Rows.Count - 2, 0).TextString = Zemesnaud
                            End If
                        End If
                    Next
                End If
                acTrans.Commit()
            End Using
        Catch ex As System.Exception
            MsgBox("Klaida užpildant raštų rodykles:" + vbLf + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try
#End Region
    End Sub
    ''' <summary>
    ''' Fills five letter layouts for each SDATA row: L_SP1, L_SP2, L_SP3, L_SS and L_SST.
    ''' Everything runs in one transaction, and the drawing is regenerated after the commit.
    ''' </summary>
    Private Sub Rastai_savininko()
        Dim adr As String = (adresas("", R15.Text, R14.Text, R13.Text, R12.Text,
                                      R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
        Dim uzsakovo As String = R60.Text & " skyriaus"
        Dim sklyposas As String = "Atlikus žemės sklypo, kadastro Nr."
        Dim StSklypNr As String = "Prašau pakeisti nustatytus žemės sklypo, kadastro Nr."
        Dim sklypNR As String = ""
        ' KadastroDuomenisNustate(False) is called once, and its text is reused for every owner
        ' and every layout in the loop.
        Dim Rub As String = KadastroDuomenisNustate(False)
        Dim rastasNuoKurio As String = ""
        ' Precedence: R6 text first. Next comes a 12-character R8, in its kadnr form, or as raw
        ' "R8-N" with project-number wording when NumUpDown_SklypaSkiria is above zero. Otherwise
        ' the literal "???" is printed. With R6 set, sklyposas switches to project wording but
        ' StSklypNr keeps the cadastral wording.
        If (R6.Text.Length > 0) Then
            sklypNR = R6.Text
            sklyposas = "Atlikus žemės sklypo, projektinis Nr."
        ElseIf R8.Text.Length = 12 Then
            sklypNR = kadnr(R8.Text)
            If NumUpDown_SklypaSkiria.Value > 0 Then
                sklypNR = R8.Text & "-" & NumUpDown_SklypaSkiria.Value.ToString
                sklyposas = "Atlikus žemės sklypo, projektinis Nr."
                StSklypNr = "Prašau pakeisti nustatytus žemės sklypo, projektinis Nr."
            End If
        Else
            sklypNR = "???"
        End If

        Dim acDoc As Autodesk.AutoCAD.ApplicationServices.Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Autodesk.AutoCAD.DatabaseServices.Database = acDoc.Database

        ' Komandos pradžia
        Try
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()

                Dim lm As LayoutManager = LayoutManager.Current
                ' Counts the SDATA rows processed so far. Row 1 uses the base layout names, and
                ' each later row uses a suffixed copy, so this counter also selects which layout
                ' set is filled.
                Dim skaitliukasFizL As Integer = 0
                For Each lvi As System.Windows.Forms.ListViewItem In SDATA.Items
                    Dim Pav As String = ""
                    Dim Pav_fiz As String = ""
                    Dim vardas_pavarde_Itermedis_ob_tr As String = ""
                    Dim el_pastas As String = ""
                    ' Display name: SubItems(2) when present, else SubItems(4), optionally joined
                    ' to SubItems(6) with " ir "; both empty leaves Pav "". Every row needs at
                    ' least 18 subitems, because indexes up to 17 are read on every path.
                    If lvi.SubItems(2).Text.Length > 0 Then
                        Pav = lvi.SubItems(2).Text
                    ElseIf lvi.SubItems(4).Text.Length > 0 Then
                        Pav = lvi.SubItems(4).Text 'juridinis asmuo
                        If lvi.SubItems(6).Text.Length > 0 Then Pav &= " ir " & lvi.SubItems(6).Text
                    End If
                    ' A non-empty SubItems(16) switches to the representative case. Pav is
                    ' replaced from SubItems(20), or from SubItems(21) plus SubItems(22); these
                    ' count only when longer than one character, so a single-character entry is
                    ' ignored. The email then comes from SubItems(18), not 17. If both 20 and 21
                    ' are too short, Pav keeps the earlier value.
                    If lvi.SubItems(16).Text.Length > 0 Then
                        If lvi.SubItems(20).Text.Length > 1 Then
                            Pav = lvi.SubItems(20).Text
                        ElseIf lvi.SubItems(21).Text.Length > 1 Then
                            Pav = lvi.SubItems(21).Text
                            If lvi.SubItems(22).Text.Length > 1 Then Pav &= " ir " & lvi.SubItems(22).Text
                        End If
                        vardas_pavarde_Itermedis_ob_tr = " įgaliotasis asmuo " & lvi.SubItems(16).Text
                        Pav_fiz = vardas_pavarde_Itermedis_ob_tr
                        el_pastas = lvi.SubItems(18).Text
                        ' Adds the attachment note to the letter. The Else branch resets it to "",
                        ' so one row's note does not carry over to the next owner.
                        rastasNuoKurio = "PRIDEDAMA. Įgaliojimo kopija."
                    Else
                        el_pastas = lvi.SubItems(17).Text
                        rastasNuoKurio = ""
                        ' Pav_fiz collects SubItems(3) and SubItems(4), each with a leading space,
                        ' but only when SubItems(2) is set. It is appended to Pav on the signature
                        ' line. In the representative case it repeats the representative phrase
                        ' instead.
                        If lvi.SubItems(2).Text.Length > 0 Then
                            If lvi.SubItems(3).Text.Length > 0 Then Pav_fiz = " " & lvi.SubItems(3).Text
                            If lvi.SubItems(4).Text.Length > 0 Then Pav_fiz = Pav_fiz & " " & lvi.SubItems(4).Text
                        End If
                    End If
                    Dim acLayLay As ObjectId
                    Dim LName As String
                    ' Example: the third SDATA row targets L_SP1 + "(3)", and the same "(3)"
                    ' suffix is used for the other four base names.
                    skaitliukasFizL += 1
                    If skaitliukasFizL = 1 Then
                        LName = L_SP1
                    Else
                        LName = L_SP1 + "(" + skaitliukasFizL.ToString + ")"
                    End If
                    ' A missing numbered layout is created by copying the base layout, and its id
                    ' is then looked up again. If the base layout is missing too, the id stays
                    ' invalid and this layout is skipped for that row.
                    acLayLay = lm.GetLayoutId(LName)
                    If acLayLay.IsValid = False Then
                        Dim acLayLayB As ObjectId = lm.GetLayoutId(L_SP1)
                        If acLayLayB.IsValid Then
                            lm.CopyLayout(L_SP1, LName)
                            acLayLay = lm.GetLayoutId(LName)
                        End If
                    End If

                    If acLayLay.IsValid Then
                        Dim acLayout As Layout = acTrans.GetObject(acLayLay, OpenMode.ForRead)
                        Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                        For Each objID As ObjectId In acBlkTblRec
                            If objID.ObjectClass.Name = "AcDbTable" Then
                                Dim acEnt As Entity = acTrans.GetObject(objID, OpenMode.ForRead)
                                If CType(acTrans.GetObject(CType(acEnt, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "LPrasymas" Then
                                    CType(acEnt, DBObject).UpgradeOpen()
                                    ' Recipient line: name, then the optional representative
                                    ' phrase, then ", email" only when an email exists, so owners
                                    ' without one get no trailing comma.
                                    If el_pastas.Length > 0 Then
                                        CType(acEnt, Table).Cells(0, 0).TextString = Pav & vardas_pavarde_Itermedis_ob_tr & ", " & el_pastas
                                    Else
                                        CType(acEnt, Table).Cells(0, 0).TextString = Pav & vardas_pavarde_Itermedis_ob_tr
                                    End If
                                    CType(acEnt, Table).Cells(4, 0).TextString = uzsakovo
                                    CType(acEnt, Table).Cells(7, 2).TextString = R74.Text
                                    CType(acEnt, Table).Cells(9, 2).TextString = I17.Text
                                    CType(acEnt, Table).Cells(12, 4).TextString = sklypNR
                                    CType(acEnt, Table).Cells(14, 1).TextString = adr
                                    CType(acEnt, Table).Cells(17, 0).TextString = Rub
                                    CType(acEnt, Table).Cells(21, 1).TextString = rastasNuoKurio
                                    CType(acEnt, Table).Cells(23, 4).TextString = Pav & Pav_fiz
                                End If
                            End If
                        Next
                    End If
                    'PD 1
                    If skaitliukasFizL = 1 Then
                        LName = L_SP2
                    Else
                        LName = L_SP2 + "(" + skaitliukasFizL.ToString + ")"
                    End If
                    Dim acLayLay1 As ObjectId = lm.GetLayoutId(LName)
                    If acLayLay1.IsValid = False Then
                        Dim acLayLayB As ObjectId = lm.GetLayoutId(L_SP2)
                        If acLayLayB.IsValid Then
                            lm.CopyLayout(L_SP2, LName)
                            acLayLay1 = lm.GetLayoutId(LName)
                        End If
                    End If

                    If acLayLay1.IsValid Then
                        Dim acLayout As Layout = acTrans.GetObject(acLayLay1, OpenMode.ForRead)
                        Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                        For Each objID As ObjectId In acBlkTblRec
                            If objID.ObjectClass.Name = "AcDbTable" Then
                                Dim acEnt As Entity = acTrans.GetObject(objID, OpenMode.ForRead)
                                If CType(acTrans.GetObject(CType(acEnt, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "LPrasymas" Then
                                    CType(acEnt, DBObject).UpgradeOpen()
                                    If el_pastas.Length > 0 Then
                                        CType(acEnt, Table).Cells(0, 0).TextString = Pav & vardas_pavarde_Itermedis_ob_tr & ", " & el_pastas
                                    Else
                                        CType(acEnt, Table).Cells(0, 0).TextString = Pav & vardas_pavarde_Itermedis_ob_tr
                                    End If
                                    CType(acEnt, Table).Cells(4, 0).TextString = uzsakovo
                                    CType(acEnt, Table).Cells(7, 2).TextString = R74.Text
                                    CType(acEnt, Table).Cells(9, 2).TextString = I17.Text
                                    ' The L_SP2 letter takes the same cells as L_SP1, plus the
                                    ' StSklypNr lead-in at (12,1) in front of the plot number.
                                    CType(acEnt, Table).Cells(12, 1).TextString = StSklypNr
                                    CType(acEnt, Table).Cells(12, 4).TextString = sklypNR
                                    CType(acEnt, Table).Cells(14, 1).TextString = adr
                                    CType(acEnt, Table).Cells(17, 0).TextString = Rub
                                    CType(acEnt, Table).Cells(21, 1).TextString = rastasNuoKurio
                                    CType(acEnt, Table).Cells(23, 4).TextString = Pav & Pav_fiz
                                End If
                            End If
                        Next
                    End If
                    'PD3
                    If skaitliukasFizL = 1 Then
                        LName = L_SP3
                    Else
                        LName = L_SP3 + "(" + skaitliukasFizL.ToString + ")"
                    End If
                    Dim acLayLay3 As ObjectId = lm.GetLayoutId(LName)
                    If acLayLay3.IsValid = False Then
                        Dim acLayLayB As ObjectId = lm.GetLayoutId(L_SP3)
                        If acLayLayB.IsValid Then
                            lm.CopyLayout(L_SP3, LName)
                            acLayLay3 = lm.GetLayoutId(LName)
                        End If
                    End If

                    If acLayLay3.IsValid Then
                        Dim acLayout As Layout = acTrans.GetObject(acLayLay3, OpenMode.ForRead)
                        Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                        For Each objID As ObjectId In acBlkTblRec
                            If objID.ObjectClass.Name = "AcDbTable" Then
                                Dim acEnt As Entity = acTrans.GetObject(objID, OpenMode.ForRead)
                                If CType(acTrans.GetObject(CType(acEnt, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "LPrasymas" Then
                                    CType(acEnt, DBObject).UpgradeOpen()
                                    If el_pastas.Length > 0 Then
                                        CType(acEnt, Table).Cells(0, 0).TextString = Pav & vardas_pavarde_Itermedis_ob_tr & ", " & el_pastas
                                    Else
                                        CType(acEnt, Table).Cells(0, 0).TextString = Pav & vardas_pavarde_Itermedis_ob_tr
                                    End If
                                    CType(acEnt, Table).Cells(4, 0).TextString = uzsakovo
                                    CType(acEnt, Table).Cells(7, 2).TextString = R74.Text
                                    CType(acEnt, Table).Cells(9, 2).TextString = I17.Text
                                    ' The L_SP3 template differs from here down. R66 text goes at
                                    ' (12,3) instead of a plot number, and the address, the
                                    ' KadastroDuomenisNustate text, the note and the signature
                                    ' move to rows 15, 18, 22 and 24.
                                    CType(acEnt, Table).Cells(12, 3).TextString = R66.Text
                                    CType(acEnt, Table).Cells(15, 0).TextString = adr
                                    CType(acEnt, Table).Cells(18, 0).TextString = Rub
                                    CType(acEnt, Table).Cells(22, 1).TextString = rastasNuoKurio
                                    CType(acEnt, Table).Cells(24, 4).TextString = Pav & Pav_fiz
                                End If
                            End If
                        Next
                    End If
                    'Sklypo savininkas
                    If skaitliukasFizL = 1 Then
                        LName = L_SS
                    Else
                        LName = L_SS + "(" + skaitliukasFizL.ToString + ")"
                    End If
                    Dim acLayLayA As ObjectId = lm.GetLayoutId(LName)
                    If acLayLayA.IsValid = False Then
                        Dim acLayLayB As ObjectId = lm.GetLayoutId(L_SS)
                        If acLayLayB.IsValid Then
                            lm.CopyLayout(L_SS, LName)
                            acLayLayA = lm.GetLayoutId(LName)
                        End If
                    End If

                    If acLayLayA.IsValid Then
                        Dim acLayout As Layout = acTrans.GetObject(acLayLayA, OpenMode.ForRead)
                        Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                        For Each objID As ObjectId In acBlkTblRec
                            If objID.ObjectClass.Name = "AcDbTable" Then
                                Dim acEnt As Entity = acTrans.GetObject(objID, OpenMode.ForRead)
                                If CType(acTrans.GetObject(CType(acEnt, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "LPrasymas" Then
                                    CType(acEnt, DBObject).UpgradeOpen()
                                    If el_pastas.Length > 0 Then
                                        CType(acEnt, Table).Cells(0, 0).TextString = Pav & vardas_pavarde_Itermedis_ob_tr & ", " & el_pastas
                                    Else
                                        CType(acEnt, Table).Cells(0, 0).TextString = Pav & vardas_pavarde_Itermedis_ob_tr
                                    End If
                                    CType(acEnt, Table).Cells(4, 0).TextString = uzsakovo
                                    ' The L_SS and L_SST templates take R74 and I17 at rows 9 and
                                    ' 11, the lead-in and plot number at row 14, and the signature
                                    ' on the second-to-last row instead of a fixed row.
                                    CType(acEnt, Table).Cells(9, 2).TextString = R74.Text
                                    CType(acEnt, Table).Cells(11, 2).TextString = I17.Text
                                    CType(acEnt, Table).Cells(14, 1).TextString = sklyposas
                                    CType(acEnt, Table).Cells(14, 4).TextString = sklypNR
                                    CType(acEnt, Table).Cells(16, 1).TextString = adr
                                    CType(acEnt, Table).Cells(CType(acEnt, Table).Rows.Count - 2, 4).TextString = Pav & Pav_fiz
                                End If
                            End If
                        Next
                    End If
                    'Sklypo savininkas su teise
                    If skaitliukasFizL = 1 Then
                        LName = L_SST
                    Else
                        LName = L_SST + "(" + skaitliukasFizL.ToString + ")"
                    End If
                    Dim acLayLaySt As ObjectId = lm.GetLayoutId(LName)
                    If acLayLaySt.IsValid = False Then
                        Dim acLayLayR As ObjectId = lm.GetLayoutId(L_SST)
                        If acLayLayR.IsValid Then
                            lm.CopyLayout(L_SST, LName)
                            acLayLaySt = lm.GetLayoutId(LName)
                        End If
                    End If

                    If acLayLaySt.IsValid Then
                        Dim acLayout As Layout = acTrans.GetObject(acLayLaySt, OpenMode.ForRead)
                        Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                        For Each objID As ObjectId In acBlkTblRec
                            If objID.ObjectClass.Name = "AcDbTable" Then
                                Dim acEnt As Entity = acTrans.GetObject(objID, OpenMode.ForRead)
                                If CType(acTrans.GetObject(CType(acEnt, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "LPrasymas" Then
                                    CType(acEnt, DBObject).UpgradeOpen()
                                    If el_pastas.Length > 0 Then
                                        CType(acEnt, Table).Cells(0, 0).TextString = Pav & vardas_pavarde_Itermedis_ob_tr & ", " & el_pastas
                                    Else
                                        CType(acEnt, Table).Cells(0, 0).TextString = Pav & vardas_pavarde_Itermedis_ob_tr
                                    End If
                                    CType(acEnt, Table).Cells(4, 0).TextString = uzsakovo
                                    CType(acEnt, Table).Cells(9, 2).TextString = R74.Text
                                    CType(acEnt, Table).Cells(11, 2).TextString = I17.Text
                                    CType(acEnt, Table).Cells(14, 1).TextString = sklyposas
                                    CType(acEnt, Table).Cells(14, 4).TextString = sklypNR
                                    CType(acEnt, Table).Cells(16, 1).TextString = adr
                                    CType(acEnt, Table).Cells(CType(acEnt, Table).Rows.Count - 2, 4).TextString = Pav & Pav_fiz
                                    ' ADATA rows become a list starting at table row 19.
                                    ' InitialDataLen is the number of list rows the template
                                    ' already holds: the row count minus 23 fixed rows. For
                                    ' example, a 25-row table holds 2.
                                    Dim AtsakNr As Integer = ADATA.Items.Count
                                    Dim InitialDataLen As Integer = CType(acEnt, Table).Rows.Count - 23
                                    ' To grow the list, InsertRowsAndInherit(19, 18, n) adds n
                                    ' rows at index 19 that copy row 18's formatting. Rows 19 to
                                    ' 18+AtsakNr are then given the "_HEADER" row style. Example:
                                    ' 5 items and 2 template rows inserts 3 rows and styles rows
                                    ' 19 to 23.
                                    If AtsakNr > InitialDataLen Then
                                        CType(acEnt, Table).InsertRowsAndInherit(19, 18, AtsakNr - InitialDataLen)
                                        For i = 19 To 18 + AtsakNr
                                            CType(acEnt, Table).Rows(i).Style = "_HEADER"
                                        Next
                                    Else
                                        ' Shrinking keeps exactly AtsakNr list rows by deleting
                                        ' the surplus after them. For example, 1 item and 2
                                        ' template rows deletes row 20. Equal counts change
                                        ' nothing, and a template with only one list row is never
                                        ' shrunk.
                                        If AtsakNr > 0 And AtsakNr < InitialDataLen And InitialDataLen > 1 Then
                                            CType(acEnt, Table).DeleteRows(19 + AtsakNr, InitialDataLen - AtsakNr)
                                        End If
                                        ' With no items, all list rows but row 19 are deleted, and
                                        ' row 19 gets height 5.33 and the text "-". The sheet then
                                        ' shows a dash rather than an empty list.
                                        If AtsakNr = 0 And AtsakNr < InitialDataLen And InitialDataLen > 1 Then CType(acEnt, Table).DeleteRows(19, InitialDataLen - AtsakNr - 1)
                                        If AtsakNr = 0 Then
                                            CType(acEnt, Table).Rows(19).Height = 5.33
                                            CType(acEnt, Table).Cells(19, 0).TextString = "-"
                                        End If
                                    End If
                                    ' Rows are filled from 19 in ADATA order. Each row gets height
                                    ' 5.33 and middle-left alignment.
                                    Dim r As Integer = 18
                                    For Each lvi4 As System.Windows.Forms.ListViewItem In ADATA.Items
                                        r += 1
                                        CType(acEnt, Table).Rows(r).Height = 5.33
                                        Dim plotas As String = ""
                                        ' The area is SubItems(3) as an integer divided by 10000,
                                        ' formatted to four decimals. For example, "12345" becomes
                                        ' "1.2345", giving "1.2345 ha". A non-numeric value leaves
                                        ' plotas empty, so the line reads " –  ha".
                                        If IsNumeric(lvi4.SubItems(3).Text) Then plotas = Format(CSng(CType(lvi4.SubItems(3).Text, Integer) / 10000), "0.0000")
                                        Dim galune As String = ";"
                                        ' The last list line ends with "." and all others with
                                        ' ";". For example, 3 items end with ";", ";" and ".".
                                        If r = 18 + AtsakNr Then galune = "."
                                        CType(acEnt, Table).Cells(r, 0).TextString = "  " & lvi4.SubItems(1).Text & " " & lvi4.SubItems(2).Text & " – " & plotas & " ha" & galune
                                        CType(acEnt, Table).Cells(r, 0).Alignment = CellAlignment.MiddleLeft
                                    Next
                                End If
                            End If
                        Next
                    End If
                Next
                ' One commit covers every owner and every layout, including layouts copied during
                ' the loop.
                acTrans.Commit()  ' Save the changes and dispose of the transaction
            End Using
            ' Regen runs after the transaction is disposed, so the redraw shows the committed
            ' text. It is skipped when an exception jumps to the Catch.
            acDoc.Editor.Regen()
        Catch ex As System.Exception
            MsgBox("Klaida užpildant savininko raštus:" + vbLf + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the surveyor's letters, the title page and the schemes (layouts L_PP, L_PPTPD, L_T,
    ''' L_AR, L_KS, L_NB, L_TK, L_SCH and L_IP) in one transaction, so an exception commits none.
    ''' </summary>
    Private Sub Rastai_imones()
        Dim adr As String
        Dim sPav As String
        Dim x1 As Integer
        Dim st As String
        Dim t1, t2, t3, t4 As String
        ' st comes from VeiklosRekvizitai(True, True, False) and is the header text for most
        ' tables below.
        adr = funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        sPav = R60.Text + " skyriaus"
        st = VeiklosRekvizitai(True, True, False)

        ' t1 to t4 are lead-in phrases for the plot number in different sheets. They switch to
        ' project-number wording under the same conditions that pick kad: R6 set, or a
        ' 12-character R8 with NumUpDown_SklypaSkiria above zero.
        t1 = "Prašau patikrinti žemės sklypo, kadastro Nr."
        t2 = "Atlikus žemės sklypo, kadastro Nr."
        t3 = "Matuotas žemės sklypas, kadastro Nr."
        t4 = "ŽEMĖS SKLYPO, KADASTRO NR."
        Dim kad As String = ""
        If R6.Text.Length > 0 Then
            kad = R6.Text
            t1 = "Prašau patikrinti žemės sklypo, projektinis Nr."
            t2 = "Atlikus žemės sklypo, projektinis Nr."
            t3 = "Matuotas žemės sklypas, projektinis Nr."
            t4 = "ŽEMĖS SKLYPO, PROJEKTINIS NR."
        Else
            If R8.Text.Length = 12 Then
                kad = funkcijos.kadnr(R8.Text)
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

        Dim sprendimas As String = ""
        Dim dalis As String
        Dim aktas As String = "įsakymu"
        ' Detects which kind of act R40 names. InStr is 1-based and case-insensitive here, so
        ' Remove(x1 - 1, length) cuts the keyword out and leaves the rest in sprendimas. The
        ' checks run in order, so a later match overrides an earlier one. With no match,
        ' sprendimas is "" and aktas stays "įsakymu". Example: "ABC sprendimas" gives sprendimas
        ' "ABC " and aktas "sprendimu".
        x1 = InStr(R40.Text, "sprendimas", CompareMethod.Text)
        If x1 > 0 Then
            sprendimas = R40.Text.Remove(x1 - 1, 10)
            aktas = "sprendimu"
        End If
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

        ' The layouts below are filled inside this one transaction. Each layout whose name
        ' resolves to no valid id is simply skipped.
        Dim ms As Database = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Database
        Try
            Using ts As Transaction = ms.TransactionManager.StartTransaction
                Dim lm As LayoutManager = LayoutManager.Current
                Dim LayoutId As ObjectId = lm.GetLayoutId(L_PP)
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

                                tbl.Cells(7, 2).TextString = R74.Text
                                tbl.Cells(9, 2).TextString = I17.Text

                                tbl.Cells(12, 1).TextString = t1
                                tbl.Cells(12, 4).TextString = kad
                                tbl.Cells(14, 1).TextString = adr
                                ' KadastroDuomenisNustate is called with True here, while the
                                ' owner letters call it with False.
                                tbl.Cells(18, 0).TextString = KadastroDuomenisNustate(True)
                                tbl.Cells(20, 0).TextString = R65.Text
                                tbl.Cells(22, 0).TextString = "Matininkas"
                                tbl.Cells(22, 4).TextString = I10.Text
                            End If
                        End If
                    Next
                End If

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

                                ' This cell gets today's date in the current culture's short
                                ' format, where the other letters put R74 text.
                                tbl.Cells(7, 2).TextString = Today.ToShortDateString
                                tbl.Cells(9, 2).TextString = I17.Text

                                ' Expands a municipality abbreviation in R15. "r. sav." and "m.
                                ' sav." are tested before bare "sav." because the bare form occurs
                                ' inside both of them. Only the first occurrence is replaced.
                                ' Example: "X r. sav." becomes "X rajono savivaldybės ", whose
                                ' trailing space separates it from R14 text in vieta.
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

                                Dim vieta As String = R16.Text + " apskrities " + sav + R14.Text + " seniūnijos " + funkcijos.kilmininkas(R7.Text) + " kadastro vietovės "

                                ' A trailing "projektu" (8 characters) becomes "projektą", and a
                                ' trailing "prilygintu planu" (16 characters) becomes "prilygintą
                                ' planą". Any other ending of R62 text passes unchanged.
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
                                ' The approval clause uses R68 text when present. Otherwise it
                                ' uses the act text left from R40, lower-cased unless it starts
                                ' with "NŽT". No space is added between skyrius and R39, so the
                                ' spacing depends on what remained around the removed keyword.
                                If R68.Text.Length > 0 Then
                                    prasymas += ", patvirtintą " + R68.Text + " " + R39.Text + " " + aktas + " Nr. " + R41.Text + "."
                                Else
                                    Dim skyrius As String = sprendimas
                                    If (sprendimas.StartsWith("NŽT")) = False Then skyrius = LCase(skyrius)
                                    prasymas += ", patvirtintą " + skyrius + R39.Text + " " + aktas + " Nr. " + R41.Text + "."
                                End If
                                tbl.Cells(12, 0).TextString = prasymas
                                tbl.Cells(tbl.Rows.Count - 2, 0).TextString = "Matininkas"
                                tbl.Cells(tbl.Rows.Count - 2, 4).TextString = I10.Text
                            End If
                        End If
                    Next
                End If


                '------------------------------Pirmas_Titulinis
                LayoutId = lm.GetLayoutId(L_T)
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
                                ' R8 is split into three 4-character groups; for example,
                                ' "123456789012" gives "1234", "5678" and "9012". Each group is
                                ' written only when R8 is long enough, so a shorter value leaves
                                ' those cells with their previous text.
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

                                ' Approval rows 11 and 12 are written only in a 13-row title table
                                ' and only when R62 has text. Otherwise they keep their previous
                                ' content.
                                If tbl.Rows.Count = 13 AndAlso R62.Text.Length > 0 Then
                                    tbl.Cells(11, 1).TextString = R62.Text + ","
                                    If R68.Text.Length > 0 Then
                                        tbl.Cells(12, 1).TextString = R68.Text + " " + R39.Text + " " + aktas + " Nr. " + R41.Text
                                    Else
                                        tbl.Cells(12, 1).TextString = sprendimas + R39.Text + " " + aktas + " Nr. " + R41.Text
                                    End If
                                End If
                            End If
                            ' Both style tests run on every table, so a layout holding both an
                            ' "LTitulinis" and an "Lpagrindine" table gets both filled.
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
                                ' Row 11 is set to height 6.05, then gets up to three lines joined
                                ' by "\P", the MText paragraph break. SK4 is added only when SK3
                                ' has text, and SK5 only when both do.
                                tbl.Rows(11).Height = 6.05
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
                                ' With numeric SK11 text, the total is CInt(R0) + CInt(SK11); for
                                ' example, "1200" and "300" print "... = 1500 m²". If R0 is not
                                ' numeric, CInt throws, and the Catch then leaves every change of
                                ' this method uncommitted.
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
                LayoutId = lm.GetLayoutId(L_NB)

                If LayoutId.IsValid Then
                    Dim Layoutas As Layout = TryCast(ts.GetObject(LayoutId, OpenMode.ForRead), Layout)
                    Dim btr As BlockTableRecord = ts.GetObject(Layoutas.BlockTableRecordId, OpenMode.ForRead)
                    ' vpn counts viewports in the order the layout's record yields them. Only the
                    ' second viewport found is recentred and rescaled.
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

                                ' NB list rows start at row 10. The template holds Rows.Count - 16
                                ' of them, and all are blanked in columns 0 to 3 first, so a
                                ' shorter list leaves no stale rows. Example: a 20-row table has
                                ' list rows 10 to 13.
                                Dim kieksarase As Integer = NBdata.Items.Count

                                Dim irasuopalubeje As Integer = tbl.Rows.Count - 16

                                For rr As Integer = 10 To 10 + irasuopalubeje - 1
                                    For sj As Integer = 0 To 3
                                        tbl.Cells(rr, sj).TextString = ""
                                    Next
                                Next

                                ' Rows are inserted before the last template list row, at
                                ' Rows.Count - 7, and that range plus the shifted last row gets
                                ' the "_TITLE" cell style. Example: 20 rows and 6 items inserts 2
                                ' rows at 13 and styles rows 13 to 15, giving list rows 10 to 15.
                                If kieksarase > irasuopalubeje Then
                                    'daugiau irasu
                                    Dim inspase As Integer = tbl.Rows.Count - 7
                                    tbl.InsertRows(inspase, 5.33, kieksarase - irasuopalubeje)
                                    For r As Integer = inspase To tbl.Rows.Count - 7
                                        For sj As Integer = 0 To tbl.Columns.Count - 1
                                            CType(tbl.Cells(r, sj), Autodesk.AutoCAD.DatabaseServices.CellRange).Style = "_TITLE"
                                        Next
                                    Next
                                End If

                                ' Each NBdata row is copied from its SubItems 0 to 3, so every
                                ' item needs at least four subitems.
                                Dim rr1 As Integer = 9
                                For Each lvi As ListViewItem In NBdata.Items
                                    rr1 += 1
                                    For sj As Integer = 0 To 3
                                        tbl.Cells(rr1, sj).TextString = lvi.SubItems(sj).Text
                                    Next
                                Next
                                ' NB text goes once into column 4 of the first list row. The
                                ' footer cells are addressed from the bottom, so they still land
                                ' correctly after rows are inserted.
                                tbl.Cells(10, 4).TextString = NB.Text
                                tbl.Cells(tbl.Rows.Count - 4, 3).TextString = "matininkas " + I10.Text
                                tbl.Cells(tbl.Rows.Count - 1, 0).TextString = R69.Text
                            End If
                        End If
                        If entId.ObjectClass.Name = "AcDbViewport" Then
                            vpn += 1
                            If vpn = 2 Then
                                ' Finds the centre of the ribosID object's bounding box by adding
                                ' half of the max-to-min vector to the max point. Example: min
                                ' (0,0) and max (100,50) give (50,25). The object must be a
                                ' Polyline, or the CType fails.
                                Dim extasd As Autodesk.AutoCAD.DatabaseServices.Extents3d = CType(ts.GetObject(MyCommands.ribosID, OpenMode.ForRead), Autodesk.AutoCAD.DatabaseServices.Polyline).Bounds.Value
                                Dim Int1 As Autodesk.AutoCAD.Geometry.Vector3d = extasd.MaxPoint.GetVectorTo(extasd.MinPoint)
                                Int1 = Int1.DivideBy(2)
                                Dim ItaskasPus As Autodesk.AutoCAD.Geometry.Point3d = extasd.MaxPoint.Add(Int1)


                                Dim vp As Viewport = ts.GetObject(entId, OpenMode.ForWrite)
                                vp.ViewCenter = New Autodesk.AutoCAD.Geometry.Point2d(ItaskasPus.X, ItaskasPus.Y)
                                ' The viewport's CustomScale is 1/mast; for example, mast 0.5
                                ' gives 2.
                                vp.CustomScale = 1 / MyCommands.mast
                            End If

                        End If
                    Next
                End If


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
                                ' This letter takes R27 text at (9,2), while the other letters put
                                ' R74 at (7,2).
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

                                ' The scale cell shows mast times 1000 as text; for example, mast
                                ' 0.5 prints "500". The viewport below uses CustomScale 1/mast
                                ' from the same value.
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
                                Dim extasd As Autodesk.AutoCAD.DatabaseServices.Extents3d = CType(ts.GetObject(MyCommands.ribosID, OpenMode.ForRead), Autodesk.AutoCAD.DatabaseServices.Polyline).Bounds.Value
                                Dim Int1 As Autodesk.AutoCAD.Geometry.Vector3d = extasd.MaxPoint.GetVectorTo(extasd.MinPoint)
                                Int1 = Int1.DivideBy(2)
                                Dim ItaskasPus As Autodesk.AutoCAD.Geometry.Point3d = extasd.MaxPoint.Add(Int1)
                                Dim vp As Viewport = ts.GetObject(entId, OpenMode.ForWrite)
                                vp.ViewCenter = New Autodesk.AutoCAD.Geometry.Point2d(ItaskasPus.X, ItaskasPus.Y)
                                vp.CustomScale = 1 / MyCommands.mast
                            End If
                        End If
                    Next
                End If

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
                                ' t1 and t2 are reused as scratch here: t1 for the expanded
                                ' municipality and t2 for the place phrase. Their earlier lead-in
                                ' wording is not needed after this point.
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
                                Dim d1 As String = R62.Text
                                ' The same suffix rewrite as for the request text, but producing
                                ' "projekto" and "prilyginto plano" to fit the "patvirtinto"
                                ' clause that follows.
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

                                ' When ChkBox_ProjIPlape is checked, the whole composed text is
                                ' upper-cased. Otherwise only the upper-cased place phrase is
                                ' kept, followed by a fixed heading, a "\P" break and a dotted
                                ' blank line, so R62, R68, R39 and R41 text do not appear.
                                If ChkBox_ProjIPlape.Checked Then
                                    tekstas = UCase(tekstas)
                                Else
                                    tekstas = UCase(t2) + "ŽEMĖS REFORMOS ŽEMĖTVARKOS PROJEKTO,\P "
                                    tekstas = tekstas + "PATVIRTINTO.........................................................................................................  ĮSAKYMU NR. .........."
                                End If

                                tbl.Cells(1, 0).TextString = tekstas
                                ' The same mast times 1000 scale text as on the L_SCH sheet, here
                                ' at (3,3) because this template has an extra title row.
                                tbl.Cells(3, 3).TextString = CStr(MyCommands.mast * 1000)

                                tbl.Cells(9, 2).TextString = st
                                tbl.Cells(11, 2).TextString = I10.Text + ", " + I12.Text

                                tbl.Cells(16, 0).TextString = savininku_eilute_parasams()
                                tbl.Cells(18, 0).TextString = "Nacionalinės žemės tarnybos prie Aplinkos ūkio ministerijos " + R60.Text + " skyriaus vedėjas"
                            End If
                        End If
                        If entId.ObjectClass.Name = "AcDbViewport" Then
                            vpn += 1
                            If vpn = 2 Then
                                Dim extasd As Autodesk.AutoCAD.DatabaseServices.Extents3d = CType(ts.GetObject(MyCommands.ribosID, OpenMode.ForRead), Autodesk.AutoCAD.DatabaseServices.Polyline).Bounds.Value
                                Dim Int1 As Autodesk.AutoCAD.Geometry.Vector3d = extasd.MaxPoint.GetVectorTo(extasd.MinPoint)
                                Int1 = Int1.DivideBy(2)
                                Dim ItaskasPus As Autodesk.AutoCAD.Geometry.Point3d = extasd.MaxPoint.Add(Int1)
                                Dim vp As Viewport = ts.GetObject(entId, OpenMode.ForWrite)
                                vp.ViewCenter = New Autodesk.AutoCAD.Geometry.Point2d(ItaskasPus.X, ItaskasPus.Y)
                                vp.CustomScale = 1 / MyCommands.mast
                            End If
                        End If
                    Next
                End If

                ' The single commit for all nine layouts. Any exception above leaves the document
                ' exactly as it was before the method ran.
                ts.Commit()
            End Using
        Catch ex As Exception
            MsgBox("Klaida užpildant matininko raštus:" + vbLf + ex.ToString, vbOKOnly + vbCritical, "Klaida!")
        End Try
    End Sub

#End Region

End Class

Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices.Core


Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

#Region "Kiti metodai"
    ''' <summary>
    ''' Fills the table with style "CDlabel" on the L_CD layout. Cells are addressed by fixed row
    ''' and column, so the template table must keep that shape. If the layout is missing, nothing is
    ''' written, but the transaction still commits.
    ''' </summary>
    Public Sub CDlabel()
#Region "CD įrašas"
        Dim acCurDb As Autodesk.AutoCAD.DatabaseServices.Database
        acCurDb = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim acDoc As Autodesk.AutoCAD.ApplicationServices.Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim kitiKadastro As String = ""
        Dim Zemesnaud As String = ""
        Dim adr As String = (adresas("", R15.Text, R14.Text, R13.Text, R12.Text,
                                     R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
        ' Only a 12-character R8 is treated as a cadastral number and passed through kadnr. Any
        ' other length adds no number to the address.
        If R8.Text.Length = 12 Then adr &= ", kad. Nr. " & kadnr(R8.Text)
        If R63.Text.Length > 0 Then adr &= ", " & R63.Text

        ' I1 decides which group of fields fills the two top cells: I2/I4/I5-I7 when checked,
        ' otherwise I10/I12-I16.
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
                Dim acLayLay As ObjectId = lm.GetLayoutId(L_CD)
                If acLayLay.IsValid Then
                    Dim acLayout As Layout = acTrans.GetObject(acLayLay, OpenMode.ForRead)
                    Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acLayout.BlockTableRecordId, OpenMode.ForRead)
                    For Each objID As ObjectId In acBlkTblRec
                        ' Checking the class name first means only tables get opened. The table
                        ' style name then picks the one table to fill among several on the layout.
                        If objID.ObjectClass.Name = "AcDbTable" Then
                            Dim acEnt As Entity = acTrans.GetObject(objID, OpenMode.ForRead)
                            If CType(acTrans.GetObject(CType(acEnt, Table).TableStyle, OpenMode.ForRead), TableStyle).Name = "CDlabel" Then
                                ' The entity was opened ForRead, so it must be upgraded before any
                                ' cell text is set.
                                CType(acEnt, DBObject).UpgradeOpen()
                                CType(acEnt, Table).Cells(0, 0).TextString = kitiKadastro
                                CType(acEnt, Table).Cells(1, 0).TextString = Zemesnaud
                                CType(acEnt, Table).Cells(4, 1).TextString = adr
                                CType(acEnt, Table).Cells(5, 1).TextString = "Kadastriniai matavimai"
                                CType(acEnt, Table).Cells(6, 1).TextString = R74.Text
                            End If
                        End If
                    Next
                End If
                acTrans.Commit()
            End Using
        Catch ex As System.Exception
            MsgBox("Klaida užpildant CD lentelę:" + vbLf + ex.ToString, MsgBoxStyle.OkOnly, "Klaida!")
        End Try
#End Region
    End Sub
    ''' <summary>
    ''' Fills the letters index table (style "Lrasturodykle") on the L_RR layout.
    ''' </summary>
    Private Sub Rrodykle()
#Region "Rodyklė"
        Dim adr As String = (adresas("", R15.Text, R14.Text, R13.Text, R12.Text,
                                     R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
        ' The project number R6 takes priority over R8. With R8 and a nonzero
        ' NumUpDown_SklypaSkiria, the raw R8 text plus "-" and the count is shown as a project
        ' number (count 2 gives "...-2"). This form is not formatted by kadnr.
        If R6.Text.Length > 0 Then
            adr &= ", proj. Nr. " & R6.Text
        ElseIf R8.Text.Length = 12 Then
            If NumUpDown_SklypaSkiria.Value > 0 Then
                adr &= ", proj. Nr. " & R8.Text & "-" & NumUpDown_SklypaSkiria.Value.ToString
            Else
                adr &= ", kad. Nr. " & kadnr(R8.Text)
            End If
        End If

        ' The run of spaces places R74 apart from the surveyor name inside a single cell.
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
                                ' Rows.Count - 2 addresses the second-to-last row, so the
                                ' signature line stays correct when the template table has a
                                ' different number of rows.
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
    ''' For every SDATA row (one owner), this fills five letter layouts: L_SP1, L_SP2, L_SP3, L_SS
    ''' and L_SST. Missing per-owner copies are created from the templates. Everything runs in one
    ''' transaction, so an exception leaves none of the table edits committed.
    ''' </summary>
    Private Sub Rastai_savininko()
        Dim adr As String = (adresas("", R15.Text, R14.Text, R13.Text, R12.Text,
                                      R11.Text, R10.Text, ChkBox_YraViensedis.Checked))
        Dim uzsakovo As String = R60.Text & " skyriaus"
        Dim sklyposas As String = "Atlikus žemės sklypo, kadastro Nr."
        Dim StSklypNr As String = "Prašau pakeisti nustatytus žemės sklypo, kadastro Nr."
        Dim sklypNR As String = ""
        ' Computed once before the loop, so every owner's letters get the same text.
        Dim Rub As String = KadastroDuomenisNustate(False)
        Dim rastasNuoKurio As String = ""
        ' Same priority as in Rrodykle: R6, then a 12-character R8, else "???". Only the split
        ' case (NumUpDown > 0) switches both phrases to "projektinis Nr.".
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
                ' 1-based count of owners, used to build the per-owner layout names. The third
                ' owner, for example, uses L_SP1 & "(3)".
                Dim skaitliukasFizL As Integer = 0
                For Each lvi As System.Windows.Forms.ListViewItem In SDATA.Items
                    Dim Pav As String = ""
                    Dim Pav_fiz As String = ""
                    Dim vardas_pavarde_Itermedis_ob_tr As String = ""
                    Dim el_pastas As String = ""
                    ' The name comes from column 2, or else from column 4, joined with column 6 by
                    ' " ir ". If all three are empty, Pav stays empty.
                    If lvi.SubItems(2).Text.Length > 0 Then
                        Pav = lvi.SubItems(2).Text
                    ElseIf lvi.SubItems(4).Text.Length > 0 Then
                        Pav = lvi.SubItems(4).Text 'juridinis asmuo
                        If lvi.SubItems(6).Text.Length > 0 Then Pav &= " ir " & lvi.SubItems(6).Text
                    End If
                    ' A non-empty column 16 means a representative acts for the owner. The name
                    ' then comes from columns 20 or 21/22, and the email from 18 instead of 17. A
                    ' single character in 20-22 counts as empty, because the test is Length > 1.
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
                        rastasNuoKurio = "PRIDEDAMA. Įgaliojimo kopija."
                    Else
                        el_pastas = lvi.SubItems(17).Text
                        If lvi.SubItems(2).Text.Length > 0 Then
                            ' Columns 3 and 4 form the signature suffix only when column 2 holds
                            ' the name.
                            If lvi.SubItems(3).Text.Length > 0 Then Pav_fiz = " " & lvi.SubItems(3).Text
                            If lvi.SubItems(4).Text.Length > 0 Then Pav_fiz = Pav_fiz & " " & lvi.SubItems(4).Text
                        End If
                    End If
                    Dim acLayLay As ObjectId
                    Dim LName As String
                    skaitliukasFizL += 1
                    If skaitliukasFizL = 1 Then
                        LName = L_SP1
                    Else
                        LName = L_SP1 + "(" + skaitliukasFizL.ToString + ")"
                    End If
                    acLayLay = lm.GetLayoutId(LName)
                    ' If the per-owner copy does not exist yet, it is copied from the template. If
                    ' the template is missing too, the ID stays invalid and this letter is
                    ' silently skipped for this owner.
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
                                    ' The email is appended only when present, so no trailing ", "
                                    ' appears.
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
                                    ' Differs from the first letter only by also setting the
                                    ' plot-number phrase in cell (12,1).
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
                                    ' The third letter's table is laid out one row lower than the
                                    ' first two. It takes R66 instead of the plot number and has
                                    ' no plot phrase.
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
                                    CType(acEnt, Table).Cells(9, 2).TextString = R74.Text
                                    CType(acEnt, Table).Cells(11, 2).TextString = I17.Text
                                    CType(acEnt, Table).Cells(14, 1).TextString = sklyposas
                                    CType(acEnt, Table).Cells(14, 4).TextString = sklypNR
                                    CType(acEnt, Table).Cells(16, 1).TextString = adr
                                    ' The signature row is found from the end, because the row
                                    ' count differs between templates.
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
                                    ' Neighbour lines start at row 19, and the rows before the
                                    ' last 23 rows are the template's neighbour rows. A 24-row
                                    ' template has one neighbour row, so 4 neighbours need 3 rows
                                    ' inserted that inherit row 18's format.
                                    Dim AtsakNr As Integer = ADATA.Items.Count
                                    Dim InitialDataLen As Integer = CType(acEnt, Table).Rows.Count - 23
                                    If AtsakNr > InitialDataLen Then
                                        CType(acEnt, Table).InsertRowsAndInherit(19, 18, AtsakNr - InitialDataLen)
                                        For i = 19 To 19 + AtsakNr
                                            CType(acEnt, Table).Rows(i).Style = "_HEADER"
                                        Next
                                    Else
                                        ' With fewer neighbours than template rows, the surplus
                                        ' rows after the last used one are deleted. For example, 5
                                        ' template rows and 2 neighbours delete 3 rows starting at
                                        ' row 21.
                                        If AtsakNr > 0 And AtsakNr < InitialDataLen And InitialDataLen > 1 Then
                                            CType(acEnt, Table).DeleteRows(19 + AtsakNr, InitialDataLen - AtsakNr)
                                        End If
                                        ' With no neighbours, one row is kept and filled with "-".
                                        ' The loop below then writes nothing.
                                        If AtsakNr = 0 And AtsakNr < InitialDataLen And InitialDataLen > 1 Then CType(acEnt, Table).DeleteRows(19, InitialDataLen - AtsakNr - 1)
                                        If AtsakNr = 0 Then
                                            ' Row height is set explicitly, because inserted or
                                            ' restyled rows do not keep the template height.
                                            CType(acEnt, Table).Rows(19).Height = 5.33
                                            CType(acEnt, Table).Cells(19, 0).TextString = "-"
                                        End If
                                    End If
                                    ' r starts one above the first neighbour row and is
                                    ' incremented before use, so the first neighbour lands on row
                                    ' 19.
                                    Dim r As Integer = 18
                                    For Each lvi4 As System.Windows.Forms.ListViewItem In ADATA.Items
                                        r += 1
                                        CType(acEnt, Table).Rows(r).Height = 5.33
                                        Dim plotas As String = ""
                                        ' The area column is in square metres and shown in
                                        ' hectares with four decimals. For example, 12345 becomes
                                        ' 1.2345, with the decimal separator of the current
                                        ' culture. Non-numeric text leaves the area blank, but the
                                        ' line is still written with " ha".
                                        If IsNumeric(lvi4.SubItems(3).Text) Then plotas = Format(CSng(CType(lvi4.SubItems(3).Text, Integer) / 10000), "0.0000")
                                        Dim galune As String = ";"
                                        ' Every neighbour line ends with ";" except the last,
                                        ' which ends with ".".
                                        If r = 18 + AtsakNr Then galune = "."
                                        CType(acEnt, Table).Cells(r, 0).TextString = "  " & lvi4.SubItems(1).Text & " " & lvi4.SubItems(2).Text & " – " & plotas & " ha" & galune
                                        CType(acEnt, Table).Cells(r, 0).Alignment = CellAlignment.MiddleLeft
                                    Next
                                End If
                            End If
                        Next
                    End If
                Next
                acTrans.Commit()  ' Save the changes and dispose of the transaction
            End Using
            ' Regen runs after the commit so the changed and newly copied layouts redisplay with
            ' the new text.
            acDoc.Editor.Regen()
        Catch ex As System.Exception
            MsgBox("Klaida užpildant savininko raštus:" + vbLf + ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try
    End Sub

#End Region

End Class

' Keeps three tables of plot data in records stored in the drawing through XrecordValdymas:
' neighbour boundary segments, buildings and restrictions. Each table is addressed by a name
' ("gretimybe", "statinys", "apribojimas") and a row number. On the buildings and restrictions
' tabs, a double-click copies a stored row into numbered text boxes, and the box for field 0
' doubles as an edit flag: while it holds text, the save button writes the boxes back and deletion
' is refused. The neighbours tab works differently. Its save button writes the edited boxes into
' the attributes of a block in the drawing. It then rebuilds the whole neighbour table by scanning
' every boundary-point block and refreshes the lists that depend on that table.
Imports System.IO.FileInfo
Imports System.Runtime.InteropServices
Imports Bricscad.EditorInput
Imports Teigha.DatabaseServices
Imports AcApp = Bricscad.ApplicationServices.Application
Imports BlRef = Teigha.DatabaseServices.BlockReference
Imports RText = Teigha.DatabaseServices.DBText
Imports TvRes = Teigha.DatabaseServices.TypedValue

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

#Region "TAB: GRETIMYBĖS"
    ''' <summary>
    ''' Saves G2–G6 into the attributes of the block held in GretRbzOID and ends edit mode. It then
    ''' regenerates the stored neighbour table from all boundary-point blocks in the drawing.
    ''' Nothing happens when G0 is empty, which is the state outside editing.
    ''' </summary>
    Private Sub GRCB3_Click(sender As Object, e As EventArgs)
        If Not G0.Text = "" Then
            Dim acDoc As Bricscad.ApplicationServices.Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim acCurDb As Database = acDoc.Database
            Dim acEd As Editor = acDoc.Editor
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
                Dim Bref As BlRef = acTrans.GetObject(GretRbzOID, OpenMode.ForWrite)
                Dim AttRefId As ObjectId

                ' Each attribute is found by its tag through blkrefattr and opened for write. The
                ' tags follow the boxes in order, from G2 (KADASTRO_NR) to G6 (PROJEKTINIS_NR).
                AttRefId = blkrefattr(GretRbzOID, "KADASTRO_NR")
                Dim attref As AttributeReference = acTrans.GetObject(AttRefId, OpenMode.ForWrite)
                attref.TextString = G2.Text

                AttRefId = blkrefattr(GretRbzOID, "PASTABA")
                attref = acTrans.GetObject(AttRefId, OpenMode.ForWrite)
                attref.TextString = G3.Text

                AttRefId = blkrefattr(GretRbzOID, "SAVININKAI")
                attref = acTrans.GetObject(AttRefId, OpenMode.ForWrite)
                attref.TextString = G4.Text

                AttRefId = blkrefattr(GretRbzOID, "ADRESAS")
                attref = acTrans.GetObject(AttRefId, OpenMode.ForWrite)
                attref.TextString = G5.Text

                AttRefId = blkrefattr(GretRbzOID, "PROJEKTINIS_NR")
                attref = acTrans.GetObject(AttRefId, OpenMode.ForWrite)
                attref.TextString = G6.Text
                ' Clearing the id and toggling the buttons and boxes returns the tab to its
                ' non-editing state. This transaction commits before the scan below starts, so the
                ' scan reads the attribute values just written.
                GretRbzOID = Nothing
                GRCB1.Enabled = True
                GRCB3.Enabled = False
                GRCB4.Enabled = False
                GRCB5.Enabled = False
                G0.Enabled = False
                G2.Enabled = False
                G3.Enabled = False
                G4.Enabled = False
                G5.Enabled = False
                G6.Enabled = False
                G0.Text = ""
                acTrans.Commit()
            End Using

            ' Clears the boxes G0 to G6 by name. Any name without a matching control is skipped by
            ' the IsNothing check.
            With GroupBox28.Controls
                For i = 0 To 6
                    If Not IsNothing(.Item("G" & i)) Then .Item("G" & i).Text = ""
                Next
            End With

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
                ' Settings rows 8 and 9 supply two block names. The OR group in the filter makes
                ' SelectAll return every entity whose block name is either of them.
                Dim grbzi As String = ZKadaDB.nustatymai.FindByID(8).Block_name
                Dim grbzir As String = ZKadaDB.nustatymai.FindByID(9).Block_name
                Dim acTypValBuf(3) As TvRes
                acTypValBuf.SetValue(New TvRes(DxfCode.Operator, "<OR"), 0)
                acTypValBuf.SetValue(New TvRes(DxfCode.BlockName, grbzi), 1)
                acTypValBuf.SetValue(New TvRes(DxfCode.BlockName, grbzir), 2)
                acTypValBuf.SetValue(New TvRes(DxfCode.Operator, "OR>"), 3)
                Dim acSelFtr As New SelectionFilter(acTypValBuf)
                Dim stat As PromptSelectionResult
                stat = acEd.SelectAll(acSelFtr)
                If stat.Status = PromptStatus.OK Then
                    Dim sset As SelectionSet
                    sset = stat.Value

                    Dim grDT As New ZKada_DbDataSet.Gret_rbzDataTable
                    Dim grk$ = "", grpast$ = "", grsav$ = "", gradr$ = "", grproj$ = "", grpab As Boolean = False
                    Dim grnr As Integer = 0
                    For Each acSSObj As SelectedObject In sset
                        If Not IsDBNull(acSSObj) Then
                            Dim asblk As BlRef
                            asblk = acTrans.GetObject(acSSObj.ObjectId, OpenMode.ForRead)
                            If Not IsDBNull(asblk) Then
                                Dim attref As AttributeReference
                                attref = acTrans.GetObject(blkrefattr(asblk.ObjectId, "KODAS"), OpenMode.ForRead)
                                ' Only blocks whose KODAS attribute reads "R" are used. The
                                ' accumulators are reset for each such block, so no value carries
                                ' over from the previous block.
                                If attref.TextString = "R" Then
                                    grk = "" : grpast = "" : grsav = "" : gradr = "" : grproj = "" : grpab = False : grnr = 0

                                    Dim AttRefId As ObjectId
                                    AttRefId = blkrefattr(asblk.ObjectId, "KADASTRO_NR")
                                    If AttRefId.IsValid Then
                                        attref = acTrans.GetObject(AttRefId, OpenMode.ForRead)
                                        grk = attref.TextString
                                    End If

                                    AttRefId = blkrefattr(asblk.ObjectId, "PASTABA")
                                    If AttRefId.IsValid Then
                                        attref = acTrans.GetObject(AttRefId, OpenMode.ForRead)
                                        grpast = attref.TextString
                                    End If

                                    AttRefId = blkrefattr(asblk.ObjectId, "SAVININKAI")
                                    If AttRefId.IsValid Then
                                        attref = acTrans.GetObject(AttRefId, OpenMode.ForRead)
                                        grsav = attref.TextString
                                    End If

                                    AttRefId = blkrefattr(asblk.ObjectId, "ADRESAS")
                                    If AttRefId.IsValid Then
                                        attref = acTrans.GetObject(AttRefId, OpenMode.ForRead)
                                        gradr = attref.TextString
                                    End If

                                    AttRefId = blkrefattr(asblk.ObjectId, "PROJEKTINIS_NR")
                                    If AttRefId.IsValid Then
                                        attref = acTrans.GetObject(AttRefId, OpenMode.ForRead)
                                        grproj = attref.TextString
                                    End If

                                    ' GRET_PABAIGA equal to "1" marks the point as the end of a
                                    ' contour. Any other text, or a missing attribute, leaves the
                                    ' flag false.
                                    AttRefId = blkrefattr(asblk.ObjectId, "GRET_PABAIGA")
                                    If AttRefId.IsValid Then
                                        attref = acTrans.GetObject(AttRefId, OpenMode.ForRead)
                                        If attref.TextString = "1" Then
                                            grpab = True
                                        Else
                                            grpab = False
                                        End If
                                    End If

                                    attref = acTrans.GetObject(blkrefattr(asblk.ObjectId, "NR"), OpenMode.ForRead)
                                    ' The row number comes from the NR attribute and stays 0 when
                                    ' that text is not numeric. A row is kept only if its number
                                    ' is positive and it has a cadastral number, note, owners,
                                    ' project number or the end flag. A point that carries only an
                                    ' address is therefore dropped.
                                    If IsNumeric(attref.TextString) Then grnr = attref.TextString
                                    If grnr > 0 And (grk.Length > 0 Or grpast.Length > 0 Or grsav.Length > 0 Or grproj.Length > 0 Or grpab) Then grDT.AddGret_rbzRow(grnr, grk, grpast, grsav, gradr, grproj, grpab)
                                End If
                            End If
                        End If
                    Next

                    ' Sorting by Rbz_Nr puts the points in boundary order. The loop below relies
                    ' on this order to pair each point with the next one.
                    Dim rbz() As ZKada_DbDataSet.Gret_rbzRow = grDT.Select(Nothing, "Rbz_Nr")
                    Dim gsk As Integer = rbz.Length

                    If gsk > 0 Then
                        ' Existing stored rows are removed when the first stored cell is present.
                        ' This only runs when the scan produced at least one point, so an empty
                        ' scan leaves the old table untouched.
                        If Not IsNothing(XrecordValdymas.ReadDataRows(MyCommands.ribosID, "gretimybe")(0, 0)) Then XrecordValdymas.deleteAllDataRows(MyCommands.ribosID, "gretimybe")

                        Dim Conditions(6) As String
                        ' grost holds the first point number of the current contour, so the last
                        ' segment of that contour can be written back to where it started.
                        Dim rbznr As Integer, grost As Integer
                        For i = 0 To gsk - 1
                            rbznr = rbz(i).Rbz_Nr : If i = 0 Then grost = rbznr
                            grk = rbz(i).Kadastro_Nr
                            grpast = rbz(i).Pastaba
                            grsav = rbz(i).Savininkai
                            gradr = rbz(i).Adresas
                            grproj = rbz(i).Projektinis_Nr
                            grpab = rbz(i).Gret_pabaiga

                            ' Points 1, 2, 3 (end, no data), 4, 5 produce "1-2" and then "2-1",
                            ' because the next point is an empty end marker. Point 3 is skipped
                            ' and grost becomes 4, giving "4-5" and finally "5-4". Points 1, 2, 3
                            ' (end, with data) produce "1-2", "2-3", "3-1". Here "no data" means
                            ' no cadastral number, note, owners or project number; the address is
                            ' not checked.
                            Dim rbznrt$ = ""
                            If i < gsk - 1 Then
                                If grpab Then
                                    If grk.Length = 0 And grpast.Length = 0 And grsav.Length = 0 And grproj.Length = 0 Then
                                        grost = rbz(i + 1).Rbz_Nr
                                        Continue For
                                    Else
                                        rbznrt = rbznr.ToString & "-" & grost.ToString
                                        grost = rbz(i + 1).Rbz_Nr
                                    End If
                                Else
                                    rbznrt = rbznr.ToString & "-" & rbz(i + 1).Rbz_Nr.ToString
                                    If rbz(i + 1).Gret_pabaiga = True AndAlso (rbz(i + 1).Kadastro_Nr = "" And rbz(i + 1).Savininkai = "" And rbz(i + 1).Pastaba = "" And rbz(i + 1).Projektinis_Nr = "") Then
                                        rbznrt = rbznr.ToString & "-" & grost.ToString
                                    End If
                                End If
                            Else
                                ' The last point closes the open contour back to grost. If the
                                ' last point has no data, nothing is written for it.
                                If grk.Length = 0 And grpast.Length = 0 And grsav.Length = 0 And grproj.Length = 0 Then Exit For
                                rbznrt = rbznr.ToString & "-" & grost.ToString
                            End If

                            ' Column 0 stores the loop index, so a skipped end marker leaves a gap
                            ' in the indexes rather than renumbering the rows.
                            Conditions(0) = i
                            Conditions(1) = rbznrt
                            Conditions(2) = grk
                            Conditions(3) = grpast
                            Conditions(4) = grsav
                            Conditions(5) = gradr
                            Conditions(6) = grproj
                            XrecordValdymas.addDataRow(MyCommands.ribosID, "gretimybe", Conditions)
                        Next
                    End If
                End If
                acTrans.Commit()
            End Using

            ' GretimybiuSavininkaiAdresai reads the GRDATA list view, so GRDATA must be reloaded
            ' from the rebuilt table before the dependent lists are refilled.
            data_to_listview_control(GRDATA, "gretimybe")
            GretimybiuSavininkaiAdresai() : kadastro_numeriai() : KvietimuSavininkaiAdresai()
        End If
    End Sub
    ''' <summary>
    ''' Lets the user pick one block and copies its cadastral number, owners, address and project
    ''' number into G2, G4, G5 and G6. Before overwriting a box that already has text, it asks for
    ''' confirmation. It runs only while G0 shows that an edit is in progress, and it changes
    ''' nothing in the drawing.
    ''' </summary>
    Private Sub GRCB4_Click(sender As Object, e As EventArgs)
        If Not G0.Text = "" Then
            Dim acDoc As Bricscad.ApplicationServices.Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim acEd As Editor = acDoc.Editor
            ' StartUserInteraction hides the form so the user can pick in the drawing. The Finally
            ' block calls End, which brings the form back even when the pick or a read fails.
            Using acEdUsrInt As EditorUserInteraction = acEd.StartUserInteraction(Me)
                Try
                    Dim acTypValAr(0) As TvRes
                    ' The filter accepts only "Insert" entities, which are block references, so
                    ' the object opened below is always a block.
                    acTypValAr.SetValue(New TvRes(DxfCode.Start, "Insert"), 0)
                    Dim acSelFtr As New SelectionFilter(acTypValAr)
                    Dim acSelOpt As New PromptSelectionOptions With {.SingleOnly = True, .AllowDuplicates = False}
                    Dim blank1 As PromptSelectionResult
                    blank1 = acEd.GetSelection(acSelOpt, acSelFtr)
                    If blank1.Status = PromptStatus.OK Then
                        Using acTrans As Transaction = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Database.TransactionManager.StartTransaction()
                            Dim acSSObj As SelectedObject
                            acSSObj = blank1.Value(0)
                            If Not IsDBNull(acSSObj) Then
                                Dim acEnt As BlRef
                                acEnt = acTrans.GetObject(acSSObj.ObjectId, OpenMode.ForRead)
                                ' KADASTRO NR
                                Dim AttRefId As ObjectId
                                AttRefId = blkrefattr(acEnt.ObjectId, "KADASTRO_NR")
                                If AttRefId.IsValid Then
                                    Dim attref As AttributeReference
                                    attref = acTrans.GetObject(AttRefId, OpenMode.ForRead)
                                    Dim tarp_skliausl As String
                                    tarp_skliausl = attref.TextString
                                    If Not G2.Text.Length = 0 Then
                                        Dim atsakymas As Integer
                                        atsakymas = MsgBox("Langelyje 'Kadastro Nr.'  jau yra " & G2.Text & ". Ar pakeisti duomenimis " & tarp_skliausl & " iš brėžinio?", vbYesNo)
                                        If atsakymas = vbYes Then G2.Text = tarp_skliausl
                                    Else
                                        G2.Text = tarp_skliausl
                                    End If
                                End If

                                ' SAVININKAI
                                AttRefId = blkrefattr(acEnt.ObjectId, "SAVININKAI")
                                If AttRefId.IsValid Then
                                    Dim attref As AttributeReference
                                    Dim skam As String = "", sk As Integer = 0
                                    attref = acTrans.GetObject(AttRefId, OpenMode.ForRead)
                                    Dim Simb_ As Integer
                                    Dim naujaVardas As String = ""
                                    Dim sskait As Integer, skyde As Integer, raide_buvo As Boolean
                                    ' Normalises the owners text. It splits on ";", cuts each name
                                    ' at its first comma, lowercases it and splits it on spaces.
                                    ' Each word gets a capital first letter. The words "uab", "ab"
                                    ' and "mb" become fully uppercase and stop capitalisation of
                                    ' the plain words after them. A word starting with a double
                                    ' quote always gets its first two characters uppercased.
                                    ' Example: "UAB \"ALFA\" PREKYBA, Vilnius;JONAS PETRAITIS"
                                    ' becomes "UAB \"Alfa\" prekyba;Jonas Petraitis".
                                    For Each asmuo As String In attref.TextString.Split(";")
                                        sk = sk + 1
                                        Simb_ = InStr(asmuo, ",", CompareMethod.Text)
                                        If Simb_ > 0 Then asmuo = Strings.Left(asmuo, Simb_ - 1)
                                        naujaVardas = asmuo.ToLower
                                        Dim vardsrastas() As String = naujaVardas.Split(" ")
                                        skyde = 0
                                        raide_buvo = False
                                        For Each vardas_ As String In vardsrastas
                                            skyde = skyde + 1
                                            If vardas_.Length > 0 Then
                                                If vardas_ = "uab" Or vardas_ = "ab" Or vardas_ = "mb" Then
                                                    vardas_ = vardas_.ToUpper
                                                    raide_buvo = True
                                                Else
                                                    If vardas_.StartsWith(Chr(34)) Then
                                                        vardas_ = Strings.Left(vardas_, 2).ToUpper & Strings.Right(vardas_, Len(vardas_) - 2)
                                                    Else
                                                        If Not raide_buvo Then vardas_ = Strings.Left(vardas_, 1).ToUpper & Strings.Right(vardas_, Len(vardas_) - 1)
                                                    End If
                                                End If
                                            End If

                                            ' Rejoining with single spaces keeps empty words, so
                                            ' leading or repeated spaces in a name survive the
                                            ' normalisation.
                                            If skyde = 1 Then
                                                naujaVardas = vardas_
                                            Else
                                                naujaVardas = naujaVardas & " " & vardas_
                                            End If
                                        Next


                                        If sk = 1 Then
                                            skam = naujaVardas
                                        Else
                                            skam = skam & ";" & naujaVardas
                                        End If
                                    Next

                                    If Not G4.Text.Length = 0 Then
                                        Dim atsakymas As Integer
                                        atsakymas = MsgBox("Langelyje 'Savininkai' jau yra " & G4.Text & ". Ar pakeisti duomenimis " & skam & " iš brėžinio?", vbYesNo)
                                        If atsakymas = vbYes Then G4.Text = skam
                                    Else
                                        G4.Text = skam
                                    End If

                                End If

                                ' ADRESAS
                                AttRefId = blkrefattr(acEnt.ObjectId, "ADRESAS")
                                If AttRefId.IsValid Then
                                    Dim attref As AttributeReference
                                    attref = acTrans.GetObject(AttRefId, OpenMode.ForRead)
                                    If Not G5.Text.Length = 0 Then
                                        Dim atsakymas As Integer
                                        atsakymas = MsgBox("Langelyje 'Adresas' jau yra " & G5.Text & ". Ar pakeisti duomenimis " & attref.TextString & " iš brėžinio?", vbYesNo)
                                        If atsakymas = vbYes Then G5.Text = attref.TextString
                                    Else
                                        G5.Text = attref.TextString
                                    End If

                                End If

                                ' PROJEKTINIS NUMERIS
                                AttRefId = blkrefattr(acEnt.ObjectId, "PROJEKTINIS_NR")
                                If AttRefId.IsValid Then
                                    Dim attref As AttributeReference
                                    attref = acTrans.GetObject(AttRefId, OpenMode.ForRead)
                                    If Not G6.Text.Length = 0 Then
                                        Dim atsakymas As Integer
                                        atsakymas = MsgBox("Langelyje 'Proj. Nr.' jau yra " & G6.Text & ". Ar pakeisti duomenimis " & attref.TextString & " iš brėžinio?", vbYesNo)
                                        If atsakymas = vbYes Then G6.Text = attref.TextString
                                    Else
                                        G6.Text = attref.TextString
                                    End If

                                End If
                            End If
                            acTrans.Commit()
                        End Using
                    End If

                Catch ex As Exception
                    MsgBox("Klaida: " & ex.Message, vbOKOnly, "Klaida!")
                Finally
                    acEdUsrInt.End()
                End Try
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Clears the editable neighbour boxes but leaves G0 as it is, so edit mode continues.
    ''' </summary>
    Private Sub GRCB5_Click(sender As Object, e As EventArgs)
        G2.Text = "" : G3.Text = "" : G4.Text = "" : G5.Text = "" : G6.Text = ""
    End Sub
    ''' <summary>
    ''' Rebuilds the item lists of G4 and G5. G4 gets the owner from savininkai(), every non-empty
    ''' owners column of GRDATA and three fixed institutions; the NŽT entry names the department
    ''' from R60 when R60 has text. G5 gets the address from adresas() and every address column of
    ''' GRDATA. Owners are added without a duplicate check, while an address is added only if it is
    ''' not already listed.
    ''' </summary>
    Public Sub GretimybiuSavininkaiAdresai()
        G4.Items.Clear()
        Dim item As String = savininkai() : If item.Length > 0 Then G4.Items.Add(item)
        For Each lvItem As ListViewItem In GRDATA.Items
            If lvItem.SubItems(4).Text.Length > 0 Then G4.Items.Add(lvItem.SubItems(4).Text)
        Next
        If Not R60.Text.Length = 0 Then G4.Items.Add("NŽT prie AM " & R60.Text & " skyrius") Else G4.Items.Add("NŽT prie AM")
        G4.Items.Add("VĮ Valstybinių miškų urėdija")
        G4.Items.Add("AB Lietuvos automobilių kelių direkcija")

        G5.Items.Clear()
        Dim gradr As String = adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        If gradr.Length > 0 Then G5.Items.Add(gradr)
        For Each lvItem As ListViewItem In GRDATA.Items
            If lvItem.SubItems(5).Text.Length > 0 Then If G5.FindStringExact(lvItem.SubItems(5).Text) = ListBox.NoMatches Then G5.Items.Add(lvItem.SubItems(5).Text)
        Next
    End Sub

#End Region
#Region "TAB: STATINIAI"
    ''' <summary>
    ''' Loads the selected building row into the ST boxes. The first column of the list view is the
    ''' stored row number, and putting it into ST0 is what marks the tab as editing.
    ''' </summary>
    Private Sub STDATA_MouseDoubleClick(sender As Object, e As MouseEventArgs)
        If STDATA.Items.Count > 0 And STDATA.SelectedItems.Count > 0 Then
            Dim nr As Integer = STDATA.SelectedItems(0).Text
            Dim fields As Array = XrecordValdymas.ReadDataRow(ribosID, "statinys", nr)
            With GroupBox22.Controls
                ' Fields are matched to boxes by index, from ST0 to STn. Indexes that have no box
                ' are skipped.
                For i = 0 To UBound(fields, 1) Step 1
                    If Not IsNothing(.Item("ST" & i)) Then .Item("ST" & i).Text = fields(i)
                Next
            End With
            ST1.Focus()
        End If
    End Sub    ' duomenų redagavimai
    ''' <summary>
    ''' Saves ST0–ST7 as eight fields over the row whose number is in ST0. Each box is cleared as it
    ''' is read, which takes the tab out of edit mode. A field whose box does not exist is left as
    ''' Nothing.
    ''' </summary>
    Private Sub STCB3_Click(sender As Object, e As EventArgs)
        If Not ST0.Text = "" Then
            Dim conditions(7) As String
            With GroupBox22.Controls
                For i = 0 To UBound(conditions, 1)
                    If Not IsNothing(.Item("ST" & i)) Then
                        conditions(i) = .Item("ST" & i).Text
                        .Item("ST" & i).Text = ""
                    End If
                Next
            End With
            XrecordValdymas.modifyDataRow(ribosID, "statinys", conditions(0), conditions)
            data_to_listview_control(STDATA, "statinys")
        End If
    End Sub
    ''' <summary>
    ''' Refused while ST0 shows an edit in progress. Otherwise the selected row is removed, keyed by
    ''' the number in its first column, and the list is reloaded.
    ''' </summary>
    Private Sub IštrintiToolStripMenuItem2_Click(sender As Object, e As EventArgs)
        If Not ST0.Text = "" Then
            MsgBox("Statinių duomenys redaguojami, ištrinti negalima!", vbOKOnly, "Klaida!") : Exit Sub
        Else
            If STDATA.Items.Count > 0 And STDATA.SelectedItems.Count > 0 Then
                Dim nr As Integer = STDATA.SelectedItems(0).Text
                XrecordValdymas.deleteDataRow(ribosID, "statinys", nr)
                data_to_listview_control(STDATA, "statinys")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends an empty eight-field building row and reloads the list. The values are then filled
    ''' in through double-click editing.
    ''' </summary>
    Private Sub PridėtiToolStripMenuItem3_Click(sender As Object, e As EventArgs)
        Dim conditions(7) As String
        XrecordValdymas.addDataRow(ribosID, "statinys", conditions)
        data_to_listview_control(STDATA, "statinys")
    End Sub
#End Region
#Region "TAB: APRIBOJIMAI"
    ''' <summary>
    ''' Works like the buildings tab, but with the A boxes and five fields. The binding of
    ''' ApribojimasBindingSource is suspended here and stays suspended until ACB3 saves. The items
    ''' of A3 are replaced with R0 when R0 is numeric.
    ''' </summary>
    Private Sub ADATA_MouseDoubleClick(sender As Object, e As MouseEventArgs)
        If ADATA.Items.Count > 0 And ADATA.SelectedItems.Count > 0 Then
            Dim nr As Integer = ADATA.SelectedItems(0).Text
            Dim fields As Array = XrecordValdymas.ReadDataRow(ribosID, "apribojimas", nr)
            With GroupBox31.Controls
                ApribojimasBindingSource.SuspendBinding()
                For i = 0 To UBound(fields, 1) Step 1
                    If Not IsNothing(.Item("A" & i)) Then .Item("A" & i).Text = fields(i)
                Next
                A3.Items.Clear()
                If IsNumeric(R0.Text) Then A3.Items.Add(R0.Text)
            End With
            A1.Focus()
        End If
    End Sub    ' duomenų redagavimai
    ''' <summary>
    ''' Writes A0–A4 back over the row numbered in A0 and clears the boxes. It then reloads the
    ''' list, resumes binding and calls aprib_plotu_skirt, which runs after the table is reloaded.
    ''' </summary>
    Private Sub ACB3_Click(sender As Object, e As EventArgs)
        If Not A0.Text = "" Then
            Dim conditions(4) As String
            With GroupBox31.Controls
                For i = 0 To UBound(conditions, 1)
                    If Not IsNothing(.Item("A" & i)) Then
                        conditions(i) = .Item("A" & i).Text
                        .Item("A" & i).Text = ""
                    End If
                Next
            End With
            XrecordValdymas.modifyDataRow(ribosID, "apribojimas", conditions(0), conditions)
            data_to_listview_control(ADATA, "apribojimas")
            ApribojimasBindingSource.ResumeBinding()
            A2.Text = ""

            aprib_plotu_skirt()
        End If
    End Sub
    ''' <summary>
    ''' Refused while A0 shows an edit; the Exit Sub also skips aprib_plotu_skirt. Otherwise the
    ''' selected restriction row is removed, and aprib_plotu_skirt runs even when nothing was
    ''' selected.
    ''' </summary>
    Private Sub IštrintiToolStripMenuItem3_Click(sender As Object, e As EventArgs)
        If Not A0.Text = "" Then
            MsgBox("Apribojimo duomenys redaguojami, ištrinti negalima!", vbOKOnly, "Klaida!") : Exit Sub
        Else
            If ADATA.Items.Count > 0 And ADATA.SelectedItems.Count > 0 Then
                Dim nr As Integer = ADATA.SelectedItems(0).Text
                Dim k As String = ADATA.SelectedItems(0).SubItems(1).Text
                XrecordValdymas.deleteDataRow(ribosID, "apribojimas", nr)
                data_to_listview_control(ADATA, "apribojimas")
            End If
        End If
        aprib_plotu_skirt()
    End Sub
    ''' <summary>
    ''' Appends an empty five-field restriction row and reloads the list. Unlike the save and delete
    ''' paths, this path does not call aprib_plotu_skirt.
    ''' </summary>
    Private Sub PridetiToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        Dim conditions(4) As String
        XrecordValdymas.addDataRow(ribosID, "apribojimas", conditions)
        data_to_listview_control(ADATA, "apribojimas")
    End Sub
#End Region

End Class

' Fills the neighbouring-parcel fields from a block picked in the drawing, builds owner and
' address suggestion lists, and edits building ("statinys") and restriction ("apribojimas") rows.
' Buildings and restrictions work the same way: double-clicking a list view row loads it into
' boxes named "ST"/"A" plus the column index, and the save button writes those boxes back under
' the row number held in box 0, then clears them. While box 0 has text a row counts as being
' edited and deletion is refused. Adding inserts a blank row. Every change reloads the list view
' through data_to_listview_control.
Imports System.Data.OleDb
Imports Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.GraphicsInterface
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports ZKADA.XrecordValdymas

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Suspended while a restriction row is being loaded into the A boxes and resumed only after
    ''' that row is saved in ACB3_Click.
    ''' </summary>
    Friend WithEvents ApribojimasBindingSource As System.Windows.Forms.BindingSource

    ''' <summary>
    ''' Runs only when G0 has text. Lets the user pick one block reference and copies its
    ''' KADASTRO_NR, SAVININKAI, ADRESAS and PROJEKTINIS_NR attributes into G2, G4, G5 and G6. An
    ''' attribute is skipped when blkrefattr returns an invalid id. A box that already holds text is
    ''' overwritten only if the user answers Yes.
    ''' </summary>
    Private Sub GRCB4_Click(sender As Object, e As EventArgs) Handles GRCB4.Click
        If G0.Text <> "" Then
            Dim ed As Editor = DocumentManager.MdiActiveDocument.Editor
            ' Hands input to the AutoCAD editor while this form is open; ent.End in Finally gives
            ' control back even when selection or reading throws.
            Using ent As EditorUserInteraction = ed.StartUserInteraction(Me.Handle)
                Try
                    ' Filtering on DxfCode.Start "Insert" admits only block references, which the
                    ' BlockReference cast below relies on.
                    Dim typVal(0) As TypedValue
                    typVal.SetValue(New TypedValue(DxfCode.Start, "Insert"), 0)
                    Dim selFilt As New SelectionFilter(typVal)
                    Dim selOpts As New PromptSelectionOptions()
                    ' SingleOnly ends selection after the first pick, so Item(0) is the only
                    ' selected object.
                    selOpts.SingleOnly = True
                    selOpts.AllowDuplicates = False

                    Dim selRes = ed.GetSelection(selOpts, selFilt)

                    ' Cancelling or picking nothing leaves the form untouched; Exit Sub inside Try
                    ' still runs Finally.
                    If selRes.Status <> PromptStatus.OK Then
                        Exit Sub
                    End If
                    ' Objects are only read here; Commit just closes the transaction.
                    Using trans As Transaction = DocumentManager.MdiActiveDocument.Database.TransactionManager.StartTransaction
                        Dim vo = selRes.Value
                        Dim ent1 As SelectedObject = vo.Item(0)
                        If Not IsDBNull(ent1) Then
                            Dim BR As BlockReference = trans.GetObject(ent1.ObjectId, OpenMode.ForRead)
                            Dim attID As ObjectId
                            Dim attRef As AttributeReference
                            Dim x As Integer
                            attID = blkrefattr(BR.ObjectId, "KADASTRO_NR")
                            If attID.IsValid Then
                                attRef = trans.GetObject(attID, OpenMode.ForRead)
                                If G2.Text.Length > 0 Then
                                    If MsgBox("Langelyje 'Kadastro Nr.'  jau yra " & G2.Text & ". Ar pakeisti duomenimis " & attRef.TextString & " iš brėžinio?", vbYesNo) = vbYes Then
                                        G2.Text = attRef.TextString
                                    End If
                                Else
                                    G2.Text = attRef.TextString
                                End If
                            End If
                            attID = blkrefattr(BR.ObjectId, "SAVININKAI")
                            If attID.IsValid Then
                                attRef = trans.GetObject(attID, OpenMode.ForRead)
                                Dim Savininkai As String = ""
                                Dim i As Integer = 0
                                ' Each ";"-separated owner entry is cut at its first comma,
                                ' lowercased, re-capitalised word by word, and joined back with
                                ' ";".
                                For Each itm In attRef.TextString.Split(CChar(";"))
                                    Dim Asmuo As String = ""
                                    i = i + 1
                                    ' InStr is 1-based and returns 0 when there is no comma. For
                                    ' "jonas jonaitis, 1/2", x = 15 and Left keeps 14 characters,
                                    ' giving "jonas jonaitis".
                                    x = InStr(itm, ",", CompareMethod.Text)
                                    If x > 0 Then
                                        Asmuo = Strings.Left(itm, x - 1)
                                    Else
                                        Asmuo = itm
                                    End If
                                    Asmuo = Asmuo.ToLower()
                                    Dim intwords As Integer = 0
                                    Dim UABClear As Boolean = False
                                    ' Split is evaluated once, so rebuilding Asmuo inside the loop
                                    ' does not change the words being walked. Empty words from
                                    ' double spaces are kept, so the spacing survives.
                                    For Each wrd In Asmuo.Split(CChar(" "))
                                        intwords = intwords + 1
                                        If wrd.Length > 0 Then
                                            ' Once a company-form word is seen, UABClear stays set
                                            ' for the rest of the entry, so later unquoted words
                                            ' stay lowercase. Example: "uab \"statyba\" ir ko"
                                            ' becomes "UAB \"Statyba\" ir ko".
                                            If wrd = "uab" Or wrd = "ab" Or wrd = "mb" Then wrd = wrd.ToUpper : UABClear = True
                                            ' A quoted word uppercases its first two characters
                                            ' (the quote and the first letter), so "\"statyba\""
                                            ' becomes "\"Statyba\"".
                                            If wrd.StartsWith(CChar("""")) Then
                                                wrd = Strings.Left(wrd, 2).ToUpper + Strings.Right(wrd, Len(wrd) - 2)
                                            Else
                                                If Not UABClear Then
                                                    wrd = Strings.Left(wrd, 1).ToUpper + Strings.Right(wrd, Len(wrd) - 1)
                                                End If
                                            End If
                                        End If
                                        ' The first word replaces the lowercased text; each later
                                        ' word is appended after a space.
                                        If intwords = 1 Then
                                            Asmuo = wrd
                                        Else
                                            Asmuo = Asmuo & " " & wrd
                                        End If
                                    Next
                                    If i = 1 Then
                                        Savininkai = Asmuo
                                    Else
                                        Savininkai = Savininkai + ";" + Asmuo
                                    End If
                                Next
                                If G4.Text.Length > 0 Then
                                    If MsgBox("Langelyje 'Savininkai' jau yra " & G4.Text & ". Ar pakeisti duomenimis " & Savininkai & " iš brėžinio?", vbYesNo) = vbYes Then
                                        G4.Text = Savininkai
                                    End If
                                Else
                                    G4.Text = Savininkai
                                End If
                            End If
                            attID = blkrefattr(BR.ObjectId, "ADRESAS")
                            If attID.IsValid Then
                                attRef = trans.GetObject(attID, OpenMode.ForRead)
                                If G5.Text.Length > 0 Then
                                    If MsgBox("Langelyje 'Adresas' jau yra " & G5.Text & ". Ar pakeisti duomenimis " & attRef.TextString & " iš brėžinio?", vbYesNo) = vbYes Then
                                        G5.Text = attRef.TextString
                                    End If
                                Else
                                    G5.Text = attRef.TextString
                                End If
                            End If
                            attID = blkrefattr(BR.ObjectId, "PROJEKTINIS_NR")
                            If attID.IsValid Then
                                attRef = trans.GetObject(attID, OpenMode.ForRead)
                                If G6.Text.Length > 0 Then
                                    If MsgBox("Langelyje 'Proj. Nr.' jau yra " & G6.Text & ". Ar pakeisti duomenimis " & attRef.TextString & " iš brėžinio?", vbYesNo) = vbYes Then
                                        G6.Text = attRef.TextString
                                    End If
                                Else
                                    G6.Text = attRef.TextString
                                End If
                            End If
                        End If
                        trans.Commit()
                    End Using
                Catch ex As System.Exception
                    ' Fields filled before the failure keep their new values.
                    MsgBox("Klaida: " & ex.Message,, "Klaida!")
                Finally
                    ent.End()
                End Try
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Clears G2 to G6 but leaves G0 and G1, so GRCB4 can still run afterwards.
    ''' </summary>
    Private Sub GRCB5_Click(sender As Object, e As EventArgs) Handles GRCB5.Click
        G2.Text = ""
        G3.Text = ""
        G4.Text = ""
        G5.Text = ""
        G6.Text = ""
    End Sub
    ''' <summary>
    ''' Builds the G4 owner suggestions in this order: the parcel's own owner (if any), column 4 of
    ''' each GRDATA row (duplicates kept), the NŽT entry, and two fixed entries. The NŽT entry
    ''' includes the R60 department name when one is given.
    ''' </summary>
    Sub GretimybiuSavininkaiAdresai()
        G4.Items.Clear()
        Dim buvSavininkas As String = savininkai()
        If buvSavininkas.Length > 0 Then G4.Items.Add(buvSavininkas)
        For Each lstitm As ListViewItem In GRDATA.Items
            If lstitm.SubItems(4).Text.Length > 0 Then G4.Items.Add(lstitm.SubItems(4).Text)
        Next
        If R60.Text.Length > 0 Then
            G4.Items.Add("NŽT prie AM " & R60.Text & " skyrius")
        Else
            G4.Items.Add("NŽT prie AM")
        End If
        G4.Items.Add("VĮ Valstybinių miškų urėdija")
        G4.Items.Add("AB Lietuvos automobilių kelių direkcija")

        ' Address suggestions start with the parcel's own address, built from R10 to R15 and the
        ' single-homestead checkbox, followed by each distinct column 5 value from GRDATA.
        G5.Items.Clear()
        Dim buvAdresas As String = funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        If buvAdresas.Length > 0 Then G5.Items.Add(buvAdresas)
        For Each lstitm As ListViewItem In GRDATA.Items
            If lstitm.SubItems(5).Text.Length > 0 Then
                ' FindStringExact returns -1 when no item matches. Its comparison ignores case, so
                ' addresses that differ only in letter case are added once.
                If G5.FindStringExact(lstitm.SubItems(5).Text) = -1 Then
                    G5.Items.Add(lstitm.SubItems(5).Text)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The selected item's first column is the row number passed to ReadDataRow. Array element k
    ''' goes to the box named "ST" &amp; k in GroupBox22, and indexes with no such box are skipped.
    ''' ST0 then holds element 0, which STCB3 uses as the row number and which marks the row as
    ''' being edited.
    ''' </summary>
    Private Sub STDATA_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles STDATA.MouseDoubleClick
        If STDATA.Items.Count > 0 And STDATA.SelectedItems.Count > 0 Then
            Dim nr As Integer
            nr = STDATA.SelectedItems(0).Text
            Dim Arr As Array = ReadDataRow(MyCommands.ribosID, "statinys", nr)
            Dim controlCollection As Control.ControlCollection = GroupBox22.Controls
            For Lauk = 0 To UBound(Arr, 1)
                If Not IsNothing(controlCollection("ST" & Lauk)) Then
                    controlCollection("ST" & Lauk).Text = Arr(Lauk)
                End If
            Next
            ST1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Acts only while a row is loaded (ST0 not empty). Copies ST0 to ST7 into eight slots and
    ''' clears each box, which ends edit mode. A slot whose box does not exist stays Nothing.
    ''' </summary>
    Private Sub STCB3_Click(sender As Object, e As EventArgs) Handles STCB3.Click
        If ST0.Text <> "" Then
            Dim changeArr(7) As String
            Dim controlCollection As Control.ControlCollection = GroupBox22.Controls
            Dim Lauk, nr As Integer
            For Lauk = 0 To UBound(changeArr, 1)
                If Not IsNothing(controlCollection("ST" & Lauk)) Then
                    changeArr(Lauk) = controlCollection("ST" & Lauk).Text
                    controlCollection("ST" & Lauk).Text = ""
                End If
            Next
            ' The row number comes from the copied ST0 text, since the box itself has already been
            ' cleared.
            nr = CInt(changeArr(0))
            modifyDataRow(MyCommands.ribosID, "statinys", nr, changeArr)
            data_to_listview_control(STDATA, "statinys")
        End If
    End Sub
    ''' <summary>
    ''' Refuses deletion while ST0 holds a loaded row, so the row being edited cannot vanish from
    ''' under its boxes.
    ''' </summary>
    Private Sub IštrintiToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles IštrintiToolStripMenuItem2.Click
        If ST0.Text <> "" Then
            MsgBox("Statinių duomenys redaguojami, ištrinti negalima!",, "Klaida!")
            Exit Sub
        End If
        If STDATA.Items.Count > 0 And STDATA.SelectedItems.Count > 0 Then
            Dim nr As Integer
            nr = STDATA.SelectedItems(0).Text
            deleteDataRow(MyCommands.ribosID, "statinys", nr)
            data_to_listview_control(STDATA, "statinys")
        End If
    End Sub
    ''' <summary>
    ''' newArr(7) has indexes 0 to 7, matching the eight slots STCB3 writes; every value is left
    ''' unset.
    ''' </summary>
    Private Sub PridėtiToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles PridėtiToolStripMenuItem3.Click
        Dim newArr(7) As String
        addDataRow(MyCommands.ribosID, "statinys", newArr)
        data_to_listview_control(STDATA, "statinys")
    End Sub

    ''' <summary>
    ''' Same loading scheme as buildings, using the A boxes in GroupBox31. Binding is suspended
    ''' before the boxes are filled and is resumed in ACB3_Click. Afterwards A3's choices are reset
    ''' to R0's value alone, and only when R0 is numeric.
    ''' </summary>
    Private Sub ADATA_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ADATA.MouseDoubleClick
        If ADATA.Items.Count > 0 And ADATA.SelectedItems.Count > 0 Then
            Dim nr As Integer
            nr = ADATA.SelectedItems(0).Text
            Dim Arr As Array = ReadDataRow(MyCommands.ribosID, "apribojimas", nr)
            Dim controlCollection As Control.ControlCollection = GroupBox31.Controls
            ApribojimasBindingSource.SuspendBinding()
            For Lauk = 0 To UBound(Arr, 1)
                If Not IsNothing(controlCollection("A" & Lauk)) Then
                    controlCollection("A" & Lauk).Text = Arr(Lauk)
                End If
            Next
            A3.Items.Clear()
            If IsNumeric(R0.Text) Then A3.Items.Add(R0.Text)
            A1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Writes A0 to A4 (five slots) back under the row number from A0 and clears the boxes. It then
    ''' reloads ADATA, resumes the binding suspended on double-click, clears A2, and recalculates
    ''' through aprib_plotu_skirt.
    ''' </summary>
    Private Sub ACB3_Click(sender As Object, e As EventArgs) Handles ACB3.Click
        If A0.Text <> "" Then
            Dim changeArr(4) As String
            Dim controlCollection As Control.ControlCollection = GroupBox31.Controls
            Dim Lauk, nr As Integer
            Dim A2val As String = A1.Text
            For Lauk = 0 To UBound(changeArr, 1)
                If Not IsNothing(controlCollection("A" & Lauk)) Then
                    changeArr(Lauk) = controlCollection("A" & Lauk).Text
                    controlCollection("A" & Lauk).Text = ""
                End If
            Next
            nr = CInt(changeArr(0))
            modifyDataRow(MyCommands.ribosID, "apribojimas", nr, changeArr)
            data_to_listview_control(ADATA, "apribojimas")
            ApribojimasBindingSource.ResumeBinding()
            A2.Text = ""
            aprib_plotu_skirt()
        End If
    End Sub
    ''' <summary>
    ''' Blocked while A0 holds a loaded row. aprib_plotu_skirt runs even when no row was selected
    ''' and nothing was deleted.
    ''' </summary>
    Private Sub IštrintiToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles IštrintiToolStripMenuItem3.Click
        If A0.Text <> "" Then
            MsgBox("Apribojimo duomenys redaguojami, ištrinti negalima!",, "Klaida!")
            Exit Sub
        End If
        If ADATA.Items.Count > 0 And ADATA.SelectedItems.Count > 0 Then
            Dim nr As Integer
            nr = ADATA.SelectedItems(0).Text
            Dim apribojimoVardas As String = ADATA.SelectedItems(0).SubItems(1).Text
            deleteDataRow(MyCommands.ribosID, "apribojimas", nr)
            data_to_listview_control(ADATA, "apribojimas")
        End If
        aprib_plotu_skirt()
    End Sub
    ''' <summary>
    ''' A blank five-slot row, the same width ACB3 writes.
    ''' </summary>
    Private Sub PridetiToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PridetiToolStripMenuItem1.Click
        Dim newArr(4) As String
        addDataRow(MyCommands.ribosID, "apribojimas", newArr)
        data_to_listview_control(ADATA, "apribojimas")
    End Sub

End Class

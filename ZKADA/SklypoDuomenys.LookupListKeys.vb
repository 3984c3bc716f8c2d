' Lets the user add to and prune the lookup lists behind this form's combo boxes straight from the
' keyboard. For each list, pressing Enter in a combo whose text matches no existing item asks for
' confirmation. It then builds a new row in the matching table of the typed Zkada_dbDataSet,
' writes it through that table's adapter with Update, reloads the table with Fill and selects the
' new entry. Pressing Delete asks for confirmation, deletes the selected row by its ID and writes
' the deletion with Update. Several lists are chained: R7 and R14 entries store R15's selected ID,
' and R13, R12, R11 and R63 entries store R14's, so the parent combo must already hold a listed
' item before a child can be added.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Microsoft.Office.Interop
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form


#Region "Nustatymai"

#Region "Klaviatūra"

    ''' <summary>
    ''' Saves a new juridinis_dokumentas entry when Enter is released in R41. Unlike most lists
    ''' here, the row also records the texts of R39, R40 and R68, so one key press stores a whole
    ''' set of fields.
    ''' </summary>
    Private Sub R41_KeyUp(sender As Object, e As KeyEventArgs) Handles R41.KeyUp
        ' Every test must hold: the key is Enter, the R41 text is not already an item, and R41,
        ' R39 and R40 are non-empty. FindStringExact ignores case, so typing abc when ABC is
        ' listed adds nothing. R68 is not tested and may be stored empty.
        If e.KeyCode = Keys.Enter And R41.FindStringExact(R41.Text) = -1 And R41.Text <> "" And R39.Text <> "" And R40.Text <> "" Then
            If MsgBox("Ar įsiminti naują juridinio dokumento numerį " & R41.Text & ", " & vbLf & "kurio data " & R39.Text & ", tipas " & R40.Text & " ir patvirtinas " & R68.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                ' The typed text is kept before Update and Fill so the new entry can be looked up
                ' in the reloaded list afterwards.
                Dim naujas As String = R41.Text
                Dim dr As ZKada_DbDataSet.juridinis_dokumentasRow
                ' NewRow only creates a detached row with the table's schema; it joins the table,
                ' and becomes visible to Update, only at the Add call below.
                dr = Zkada_dbDataSet.juridinis_dokumentas.Newjuridinis_dokumentasRow
                dr.Numeris = R41.Text
                dr.Data = R39.Text
                dr.Tipas = R40.Text
                dr.Pareigos = R68.Text
                Zkada_dbDataSet.juridinis_dokumentas.Addjuridinis_dokumentasRow(dr)
                ' Update sends the added row to the database as an insert; Fill then reloads the
                ' table from the database so the list reflects what is now stored.
                Juridinis_dokumentasTableAdapter.Update(Zkada_dbDataSet.juridinis_dokumentas)
                Juridinis_dokumentasTableAdapter.Fill(Zkada_dbDataSet.juridinis_dokumentas)
                ' Finds the saved text in the refreshed list so it can be selected; if it cannot
                ' be found, i is -1 and setting SelectedIndex to -1 leaves nothing selected.
                Dim i = R41.FindStringExact(naujas)
                R41.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected juridinis_dokumentas entry when Delete is pressed in R41, after the
    ''' user confirms with the entry's Numeris shown.
    ''' </summary>
    Private Sub R41_KeyDown(sender As Object, e As KeyEventArgs) Handles R41.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' SelectedValue carries the row's ID; with nothing selected it is Nothing, which CInt
            ' turns into 0, so the id > 0 test below skips the deletion.
            Dim id = CInt(R41.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.juridinis_dokumentas.FindByID(id).Numeris
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    ' FindByID looks the row up again by primary key and Delete marks it deleted.
                    ' Update then sends the delete to the database and accepts the change, which
                    ' removes the row from the in-memory table, so no Fill follows.
                    Zkada_dbDataSet.juridinis_dokumentas.FindByID(id).Delete()
                    Juridinis_dokumentasTableAdapter.Update(Zkada_dbDataSet.juridinis_dokumentas)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a kadastro_vietove entry on Enter in R7. Besides the name, it needs a number typed into
    ''' an InputBox and the ID of the item selected in R15, so R15's text must match one of its
    ''' items.
    ''' </summary>
    Private Sub R7_KeyUp(sender As Object, e As KeyEventArgs) Handles R7.KeyUp
        If e.KeyCode = Keys.Enter And R7.FindStringExact(R7.Text) = -1 And R7.Text <> "" And R15.FindStringExact(R15.Text) > -1 Then
            If MsgBox("Ar įsiminti naują kadastro vietovę " & R7.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = R7.Text
                Dim dr As ZKada_DbDataSet.kadastro_vietoveRow
                dr = Zkada_dbDataSet.kadastro_vietove.Newkadastro_vietoveRow
                dr.Kadastro_vietove = R7.Text
                ' InputBox returns an empty string when the user cancels or leaves it blank, which
                ' the test below rejects.
                Dim vietoves_nr = InputBox("Įvesk naujos kadastro vietovės numerį:", "Kadastro vietovės")
                ' Only a non-empty numeric answer saves the row. For example, 12 passes, while 12a
                ' or a cancelled box goes to the error message, and the detached row from NewRow
                ' is simply dropped.
                If vietoves_nr <> "" And IsNumeric(vietoves_nr) Then
                    dr.Vietoves_Nr = vietoves_nr
                    ' R15's selected ID becomes the ID_savivaldybes of the new row.
                    dr.ID_savivaldybes = R15.SelectedValue
                    Zkada_dbDataSet.kadastro_vietove.Addkadastro_vietoveRow(dr)
                    Kadastro_vietoveTableAdapter.Update(Zkada_dbDataSet.kadastro_vietove)
                    Kadastro_vietoveTableAdapter.Fill(Zkada_dbDataSet.kadastro_vietove)
                    Dim i = R7.FindStringExact(naujas)
                    R7.SelectedIndex = i
                    ' R8 shows the number just saved, matching the entry now selected in R7.
                    R8.Text = vietoves_nr
                Else
                    MsgBox("Neįmanoma pridėti naujos kadastro vietovės, nes nieko neįvedei arba tai ne skaičius!", vbOKOnly, "Klaida!")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected kadastro_vietove entry on Delete in R7 and clears R8, which shows that
    ''' entry's number.
    ''' </summary>
    Private Sub R7_KeyDown(sender As Object, e As KeyEventArgs) Handles R7.KeyDown
        ' Here a missing selection is caught by testing SelectedValue for Nothing rather than by
        ' an id > 0 test, so any value that is not Nothing goes on to FindByID.
        If e.KeyCode = Keys.Delete And IsNothing(R7.SelectedValue) = False Then
            Dim id = CInt(R7.SelectedValue)
            Dim istrinam = Zkada_dbDataSet.kadastro_vietove.FindByID(id).Kadastro_vietove
            If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Zkada_dbDataSet.kadastro_vietove.FindByID(id).Delete()
                Kadastro_vietoveTableAdapter.Update(Zkada_dbDataSet.kadastro_vietove)
                ' R8 is cleared only when the deletion is confirmed; answering No leaves both the
                ' entry and its number in place.
                R8.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a JDtipai entry on Enter in R40. R40's text feeds the Tipas field saved by R41's
    ''' handler, and the same table fills the type list of the dialog opened from R63.
    ''' </summary>
    Private Sub R40_KeyUp(sender As Object, e As KeyEventArgs) Handles R40.KeyUp
        If e.KeyCode = Keys.Enter And R40.FindStringExact(R40.Text) = -1 And R40.Text <> "" Then
            If MsgBox("Ar įsiminti naują juridinio dokumento tipą " & R40.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = R40.Text
                Dim dr As ZKada_DbDataSet.JDtipaiRow
                dr = Zkada_dbDataSet.JDtipai.NewJDtipaiRow
                dr.Juridiniu_dokumentu_tipai = R40.Text
                Zkada_dbDataSet.JDtipai.AddJDtipaiRow(dr)
                JDtipaiTableAdapter.Update(Zkada_dbDataSet.JDtipai)
                JDtipaiTableAdapter.Fill(Zkada_dbDataSet.JDtipai)
                Dim i = R40.FindStringExact(naujas)
                R40.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected JDtipai entry on Delete in R40 after confirmation, using the same ID
    ''' lookup as the other delete handlers.
    ''' </summary>
    Private Sub R40_KeyDown(sender As Object, e As KeyEventArgs) Handles R40.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(R40.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.JDtipai.FindByID(id).Juridiniu_dokumentu_tipai
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.JDtipai.FindByID(id).Delete()
                    JDtipaiTableAdapter.Update(Zkada_dbDataSet.JDtipai)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a patv_asm_pareigos entry on Enter in R68; R68's text is also stored as Pareigos when
    ''' R41 saves a document.
    ''' </summary>
    Private Sub R68_KeyUp(sender As Object, e As KeyEventArgs) Handles R68.KeyUp
        If e.KeyCode = Keys.Enter And R68.FindStringExact(R68.Text) = -1 And R68.Text <> "" Then
            If MsgBox("Ar įsiminti naują duomens variantą " & R68.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = R68.Text
                Dim dr As ZKada_DbDataSet.patv_asm_pareigosRow
                dr = Zkada_dbDataSet.patv_asm_pareigos.Newpatv_asm_pareigosRow
                dr.Pareigos = R68.Text
                Zkada_dbDataSet.patv_asm_pareigos.Addpatv_asm_pareigosRow(dr)
                Patv_asm_pareigosTableAdapter.Update(Zkada_dbDataSet.patv_asm_pareigos)
                Patv_asm_pareigosTableAdapter.Fill(Zkada_dbDataSet.patv_asm_pareigos)
                Dim i = R68.FindStringExact(naujas)
                R68.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected patv_asm_pareigos entry on Delete in R68 after confirmation.
    ''' </summary>
    Private Sub R68_KeyDown(sender As Object, e As KeyEventArgs) Handles R68.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(R68.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.patv_asm_pareigos.FindByID(id).Pareigos
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.patv_asm_pareigos.FindByID(id).Delete()
                    Patv_asm_pareigosTableAdapter.Update(Zkada_dbDataSet.patv_asm_pareigos)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a vadovaudamasis entry on Enter in R62; no other field is needed, so only the duplicate
    ''' and empty-text checks apply.
    ''' </summary>
    Private Sub R62_KeyUp(sender As Object, e As KeyEventArgs) Handles R62.KeyUp
        If e.KeyCode = Keys.Enter And R62.FindStringExact(R62.Text) = -1 And R62.Text <> "" Then
            If MsgBox("Ar įsiminti naują duomens variantą " & R62.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = R62.Text
                Dim dr As ZKada_DbDataSet.vadovaudamasisRow
                dr = Zkada_dbDataSet.vadovaudamasis.NewvadovaudamasisRow
                dr.Vadovaudamasis = R62.Text
                Zkada_dbDataSet.vadovaudamasis.AddvadovaudamasisRow(dr)
                VadovaudamasisTableAdapter.Update(Zkada_dbDataSet.vadovaudamasis)
                VadovaudamasisTableAdapter.Fill(Zkada_dbDataSet.vadovaudamasis)
                Dim i = R62.FindStringExact(naujas)
                R62.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected vadovaudamasis entry on Delete in R62 after confirmation.
    ''' </summary>
    Private Sub R62_KeyDown(sender As Object, e As KeyEventArgs) Handles R62.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(R62.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.vadovaudamasis.FindByID(id).Vadovaudamasis
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.vadovaudamasis.FindByID(id).Delete()
                    VadovaudamasisTableAdapter.Update(Zkada_dbDataSet.vadovaudamasis)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a statiniai entry on Enter in ST1, with Statinio_pavadinimas taken from the saved copy
    ''' of the text.
    ''' </summary>
    Private Sub ST1_KeyUp(sender As Object, e As KeyEventArgs) Handles ST1.KeyUp
        If e.KeyCode = Keys.Enter And ST1.FindStringExact(ST1.Text) = -1 And ST1.Text <> "" Then
            If MsgBox("Ar įsiminti naują duomens variantą " & ST1.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = ST1.Text
                Dim dr As ZKada_DbDataSet.statiniaiRow
                dr = Zkada_dbDataSet.statiniai.NewstatiniaiRow
                dr.Statinio_pavadinimas = naujas
                Zkada_dbDataSet.statiniai.AddstatiniaiRow(dr)
                StatiniaiTableAdapter.Update(Zkada_dbDataSet.statiniai)
                StatiniaiTableAdapter.Fill(Zkada_dbDataSet.statiniai)
                Dim i = ST1.FindStringExact(naujas)
                ST1.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected statiniai entry on Delete in ST1 after confirmation.
    ''' </summary>
    Private Sub ST1_KeyDown(sender As Object, e As KeyEventArgs) Handles ST1.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(ST1.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.statiniai.FindByID(id).Statinio_pavadinimas
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.statiniai.FindByID(id).Delete()
                    StatiniaiTableAdapter.Update(Zkada_dbDataSet.statiniai)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a statiniu_zym entry on Enter in ST2, stored in its Paz__plane column.
    ''' </summary>
    Private Sub ST2_KeyUp(sender As Object, e As KeyEventArgs) Handles ST2.KeyUp
        If e.KeyCode = Keys.Enter And ST2.FindStringExact(ST2.Text) = -1 And ST2.Text <> "" Then
            If MsgBox("Ar įsiminti naują duomens variantą " & ST2.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = ST2.Text
                Dim dr As ZKada_DbDataSet.statiniu_zymRow
                dr = Zkada_dbDataSet.statiniu_zym.Newstatiniu_zymRow
                dr.Paz__plane = ST2.Text
                Zkada_dbDataSet.statiniu_zym.Addstatiniu_zymRow(dr)
                Statiniu_zymTableAdapter.Update(Zkada_dbDataSet.statiniu_zym)
                Statiniu_zymTableAdapter.Fill(Zkada_dbDataSet.statiniu_zym)
                Dim i = ST2.FindStringExact(naujas)
                ST2.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected statiniu_zym entry on Delete in ST2 after confirmation, showing its
    ''' Paz__plane text in the question.
    ''' </summary>
    Private Sub ST2_KeyDown(sender As Object, e As KeyEventArgs) Handles ST2.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(ST2.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.statiniu_zym.FindByID(id).Paz__plane
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.statiniu_zym.FindByID(id).Delete()
                    Statiniu_zymTableAdapter.Update(Zkada_dbDataSet.statiniu_zym)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected gretimybe entry on Delete in G3. The delete handler comes before the
    ''' add handler here, but the two react to different keys and events, so their order has no
    ''' effect.
    ''' </summary>
    Private Sub G3_KeyDown(sender As Object, e As KeyEventArgs) Handles G3.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(G3.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.gretimybe.FindByID(id).Gretimybe
                If MsgBox("Ar ištrinti duomens variantą: " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.gretimybe.FindByID(id).Delete()
                    GretimybeTableAdapter.Update(Zkada_dbDataSet.gretimybe)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a gretimybe entry on Enter in G3, after the same duplicate and empty-text checks as the
    ''' other lists.
    ''' </summary>
    Private Sub G3_KeyUp(sender As Object, e As KeyEventArgs) Handles G3.KeyUp
        If e.KeyCode = Keys.Enter And G3.FindStringExact(G3.Text) = -1 And G3.Text <> "" Then
            If MsgBox("Ar įsiminti naują gretimybių pastabos variantą " & G3.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = G3.Text
                Dim dr As ZKada_DbDataSet.gretimybeRow
                dr = Zkada_dbDataSet.gretimybe.NewgretimybeRow
                dr.Gretimybe = G3.Text
                Zkada_dbDataSet.gretimybe.AddgretimybeRow(dr)
                GretimybeTableAdapter.Update(Zkada_dbDataSet.gretimybe)
                GretimybeTableAdapter.Fill(Zkada_dbDataSet.gretimybe)
                Dim i = G3.FindStringExact(naujas)
                G3.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected sodininku_bendrija entry on Delete in R63 after confirmation.
    ''' </summary>
    Private Sub R63_KeyDown(sender As Object, e As KeyEventArgs) Handles R63.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(R63.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.sodininku_bendrija.FindByID(id).Sodininku_bendrija
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.sodininku_bendrija.FindByID(id).Delete()
                    Sodininku_bendrijaTableAdapter.Update(Zkada_dbDataSet.sodininku_bendrija)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a sodininku_bendrija entry on Enter in R63. It needs R14 to hold a listed item and,
    ''' unlike the other lists, collects extra fields through a SB_duomenys dialog before saving.
    ''' </summary>
    Private Sub R63_KeyUp(sender As Object, e As KeyEventArgs) Handles R63.KeyUp
        If e.KeyCode = Keys.Enter And R63.FindStringExact(R63.Text) = -1 And R63.Text <> "" And R14.FindStringExact(R14.Text) > -1 Then
            If MsgBox("Ar įsiminti naują sodininkų bendriją " & R63.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = R63.Text
                ' A fresh dialog is built for each attempt, with SBduom1 prefilled from the typed
                ' name so the user can still correct it.
                Dim doklaikinas As New SB_duomenys
                doklaikinas.SBduom1.Text = naujas
                ' SBduom3 is offered every JDtipai entry currently loaded, so the dialog lists the
                ' same types as R40.
                For Each rowv As ZKada_DbDataSet.JDtipaiRow In Zkada_dbDataSet.JDtipai
                    doklaikinas.SBduom3.Items.Add(rowv.Juridiniu_dokumentu_tipai)
                Next
                ' ShowModalDialog shows the form modal to the AutoCAD window. Only OK with a
                ' non-empty name not already listed saves; anything else discards the dialog data.
                If Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(doklaikinas) = Windows.Forms.DialogResult.OK AndAlso doklaikinas.SBduom1.Text <> "" AndAlso R63.FindStringExact(doklaikinas.SBduom1.Text) = -1 Then
                    ' The name is taken from the dialog rather than from R63 because the user may
                    ' have edited it there. For example, typing X in R63 and changing it to Y in
                    ' the dialog saves and then selects Y.
                    naujas = doklaikinas.SBduom1.Text
                    Dim dr As ZKada_DbDataSet.sodininku_bendrijaRow
                    dr = Zkada_dbDataSet.sodininku_bendrija.Newsodininku_bendrijaRow
                    dr.Sodininku_bendrija = doklaikinas.SBduom1.Text
                    dr.JD_data = doklaikinas.SBduom2.Text
                    dr.JD_tipas = doklaikinas.SBduom3.Text
                    dr.JD_numeris = doklaikinas.SBduom4.Text
                    ' R14's selected ID links the new entry to its parent; the JD_data, JD_tipas
                    ' and JD_numeris fields come straight from the dialog's texts.
                    dr.ID_seniunijos = R14.SelectedValue
                    Zkada_dbDataSet.sodininku_bendrija.Addsodininku_bendrijaRow(dr)
                    Sodininku_bendrijaTableAdapter.Update(Zkada_dbDataSet.sodininku_bendrija)
                    Sodininku_bendrijaTableAdapter.Fill(Zkada_dbDataSet.sodininku_bendrija)
                    Dim i = R63.FindStringExact(naujas)
                    R63.SelectedIndex = i
                End If
                ' The dialog is disposed whether or not anything was saved, since a new one is
                ' created on each Enter.
                doklaikinas.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a seniunija entry on Enter in R14, linked through ID_savivaldybes to the item selected
    ''' in R15. Once saved, it can serve as the parent for R13, R12, R11 and R63 entries.
    ''' </summary>
    Private Sub R14_KeyUp(sender As Object, e As KeyEventArgs) Handles R14.KeyUp
        If e.KeyCode = Keys.Enter And R14.FindStringExact(R14.Text) = -1 And R14.Text <> "" And R15.FindStringExact(R15.Text) > -1 Then
            If MsgBox("Ar įsiminti naują seniūniją " & R14.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = R14.Text
                Dim dr As ZKada_DbDataSet.seniunijaRow
                dr = Zkada_dbDataSet.seniunija.NewseniunijaRow
                dr.Seniunija = R14.Text
                dr.ID_savivaldybes = R15.SelectedValue
                Zkada_dbDataSet.seniunija.AddseniunijaRow(dr)
                SeniunijaTableAdapter.Update(Zkada_dbDataSet.seniunija)
                SeniunijaTableAdapter.Fill(Zkada_dbDataSet.seniunija)
                Dim i = R14.FindStringExact(naujas)
                R14.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected miestas entry on Delete in R13 after confirmation.
    ''' </summary>
    Private Sub R13_KeyDown(sender As Object, e As KeyEventArgs) Handles R13.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(R13.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.miestas.FindByID(id).Miestas
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.miestas.FindByID(id).Delete()
                    MiestasTableAdapter.Update(Zkada_dbDataSet.miestas)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a miestas entry on Enter in R13; R14's text must match a listed item because its
    ''' selected ID is stored as ID_seniunijos.
    ''' </summary>
    Private Sub R13_KeyUp(sender As Object, e As KeyEventArgs) Handles R13.KeyUp
        If e.KeyCode = Keys.Enter And R13.FindStringExact(R13.Text) = -1 And R13.Text <> "" And R14.FindStringExact(R14.Text) > -1 Then
            If MsgBox("Ar įsiminti naują miestą " & R13.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = R13.Text
                Dim dr As ZKada_DbDataSet.miestasRow
                dr = Zkada_dbDataSet.miestas.NewmiestasRow
                dr.Miestas = R13.Text
                dr.ID_seniunijos = R14.SelectedValue
                Zkada_dbDataSet.miestas.AddmiestasRow(dr)
                MiestasTableAdapter.Update(Zkada_dbDataSet.miestas)
                MiestasTableAdapter.Fill(Zkada_dbDataSet.miestas)
                Dim i = R13.FindStringExact(naujas)
                R13.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected miestelis entry on Delete in R12 after confirmation.
    ''' </summary>
    Private Sub R12_KeyDown(sender As Object, e As KeyEventArgs) Handles R12.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(R12.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.miestelis.FindByID(id).Miestelis
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.miestelis.FindByID(id).Delete()
                    MiestelisTableAdapter.Update(Zkada_dbDataSet.miestelis)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a miestelis entry on Enter in R12, linked through ID_seniunijos to R14's selected item
    ''' in the same way as R13 and R11.
    ''' </summary>
    Private Sub R12_KeyUp(sender As Object, e As KeyEventArgs) Handles R12.KeyUp
        If e.KeyCode = Keys.Enter And R12.FindStringExact(R12.Text) = -1 And R12.Text <> "" And R14.FindStringExact(R14.Text) > -1 Then
            If MsgBox("Ar įsiminti naują miestelį " & R12.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = R12.Text
                Dim dr As ZKada_DbDataSet.miestelisRow
                dr = Zkada_dbDataSet.miestelis.NewmiestelisRow
                dr.Miestelis = R12.Text
                dr.ID_seniunijos = R14.SelectedValue
                Zkada_dbDataSet.miestelis.AddmiestelisRow(dr)
                MiestelisTableAdapter.Update(Zkada_dbDataSet.miestelis)
                MiestelisTableAdapter.Fill(Zkada_dbDataSet.miestelis)
                Dim i = R12.FindStringExact(naujas)
                R12.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected kaimas entry on Delete in R11 after confirmation.
    ''' </summary>
    Private Sub R11_KeyDown(sender As Object, e As KeyEventArgs) Handles R11.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(R11.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.kaimas.FindByID(id).Kaimas
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.kaimas.FindByID(id).Delete()
                    KaimasTableAdapter.Update(Zkada_dbDataSet.kaimas)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a kaimas entry on Enter in R11, linked through ID_seniunijos to R14's selected item.
    ''' </summary>
    Private Sub R11_KeyUp(sender As Object, e As KeyEventArgs) Handles R11.KeyUp
        If e.KeyCode = Keys.Enter And R11.FindStringExact(R11.Text) = -1 And R11.Text <> "" And R14.FindStringExact(R14.Text) > -1 Then
            If MsgBox("Ar įsiminti naują kaimą " & R11.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = R11.Text
                Dim dr As ZKada_DbDataSet.kaimasRow
                dr = Zkada_dbDataSet.kaimas.NewkaimasRow
                dr.Kaimas = R11.Text
                dr.ID_seniunijos = R14.SelectedValue
                Zkada_dbDataSet.kaimas.AddkaimasRow(dr)
                KaimasTableAdapter.Update(Zkada_dbDataSet.kaimas)
                KaimasTableAdapter.Fill(Zkada_dbDataSet.kaimas)
                Dim i = R11.FindStringExact(naujas)
                R11.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a referencinis_tinklas entry on Enter in SK2, storing the saved text as Pavadinimas.
    ''' </summary>
    Private Sub SK2_KeyUp(sender As Object, e As KeyEventArgs) Handles SK2.KeyUp
        If e.KeyCode = Keys.Enter And SK2.FindStringExact(SK2.Text) = -1 And SK2.Text <> "" Then
            If MsgBox("Ar įsiminti naują duomens variantą " & SK2.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim naujas As String = SK2.Text
                Dim dr As ZKada_DbDataSet.referencinis_tinklasRow
                dr = Zkada_dbDataSet.referencinis_tinklas.Newreferencinis_tinklasRow
                dr.Pavadinimas = naujas
                Zkada_dbDataSet.referencinis_tinklas.Addreferencinis_tinklasRow(dr)
                Referencinis_tinklasTableAdapter.Update(Zkada_dbDataSet.referencinis_tinklas)
                Referencinis_tinklasTableAdapter.Fill(Zkada_dbDataSet.referencinis_tinklas)
                Dim i = SK2.FindStringExact(naujas)
                SK2.SelectedIndex = i
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected referencinis_tinklas entry on Delete in SK2 after confirmation, showing
    ''' its Pavadinimas in the question.
    ''' </summary>
    Private Sub SK2_KeyDown(sender As Object, e As KeyEventArgs) Handles SK2.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim id = CInt(SK2.SelectedValue)
            If id > 0 Then
                Dim istrinam = Zkada_dbDataSet.referencinis_tinklas.FindByID(id).Pavadinimas
                If MsgBox("Ar ištrinti duomens variantą " & istrinam & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.referencinis_tinklas.FindByID(id).Delete()
                    Referencinis_tinklasTableAdapter.Update(Zkada_dbDataSet.referencinis_tinklas)
                End If
            End If
        End If
    End Sub

#End Region

#Region "Duomenų keitimas padalintuose laukuose"
#End Region

#End Region

End Class

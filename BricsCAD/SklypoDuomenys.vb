' Keeps the form's lookup lists editable from the keyboard. Releasing Enter in a combo box whose
' text matches no item offers to store that text as a new row in the matching table of
' Zkada_dbDataSet, and pressing Delete offers to remove the selected row. Each add builds a row,
' writes it with the table adapter's Update, reloads the table with Fill, and then reselects the
' entry by the text captured before the reload. Some lists are chained: R14 and R7 take their
' parent key from R15's SelectedValue, and R13, R12, R11 and R63 take theirs from R14's, so the
' parent combo must hold an exact match before an add is allowed. Deletes find the row through
' FindByID with the combo's SelectedValue and push the removal with Update only.
Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores a new juridinis_dokumentas row built from four combos. It runs only when R41's text
    ''' is non-empty and not in its list, and R39 and R40 are non-empty. R68 is not checked, so an
    ''' empty value is stored as it is. FindStringExact ignores case, so typing "a-2" while "A-2" is
    ''' listed counts as existing and nothing is added.
    ''' </summary>
    Private Sub R41_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And R41.FindStringExact(R41.Text) = -1 And R41.Text <> "" And R39.Text <> "" And R40.Text <> "" Then
            If MsgBox("Ar įsiminti naują juridinio dokumento numerį " & R41.Text & ", " & vbLf &
                      "kurio data " & R39.Text & ", tipas " & R40.Text & " ir patvirtinas " & R68.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                ' The typed number is kept in s before Fill, so the reselection depends only on
                ' what was typed and not on what the combo shows after its table is reloaded.
                s = R41.Text
                Dim ff As ZKada_DbDataSet.juridinis_dokumentasRow = Zkada_dbDataSet.juridinis_dokumentas.Newjuridinis_dokumentasRow
                ff.Numeris = R41.Text
                ff.Data = R39.Text
                ff.Tipas = R40.Text
                ff.Pareigos = R68.Text
                Zkada_dbDataSet.juridinis_dokumentas.Addjuridinis_dokumentasRow(ff)
                ' Update writes the added row to the database, and Fill reloads the whole table so
                ' the list holds the stored rows with any values the database assigned. If Update
                ' throws, the exception leaves the handler before Fill, and the row stays in the
                ' table as added.
                Me.Juridinis_dokumentasTableAdapter.Update(Zkada_dbDataSet.juridinis_dokumentas)
                Me.Juridinis_dokumentasTableAdapter.Fill(Zkada_dbDataSet.juridinis_dokumentas)
                ' Worked case: the list holds "A-1" and "B-7", and the user types "C-3" and
                ' confirms. After the reload FindStringExact("C-3") returns its position, for
                ' example 2, and SelectedIndex 2 shows it. A result of -1 would clear the
                ' selection instead.
                Dim q As Integer = R41.FindStringExact(s)
                R41.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected juridinis_dokumentas row. SelectedValue is converted to Integer, and
    ''' with no selection it is Nothing, which converts to 0. The em &gt; 0 test then skips both the
    ''' prompt and the delete.
    ''' </summary>
    Private Sub R41_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = R41.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.juridinis_dokumentas.FindByID(em).Numeris & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    ' Delete only marks the row. Update sends the removal and accepts the change,
                    ' which detaches the row, so it leaves the list without a Fill.
                    Zkada_dbDataSet.juridinis_dokumentas.FindByID(em).Delete()
                    Me.Juridinis_dokumentasTableAdapter.Update(Zkada_dbDataSet.juridinis_dokumentas)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a kadastro_vietove only when R15's text exactly matches one of its items, because the
    ''' new row is linked to R15's SelectedValue. After the confirmation, a second prompt asks for
    ''' the area number.
    ''' </summary>
    Private Sub R7_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And R7.FindStringExact(R7.Text) = -1 And R7.Text <> "" And R15.FindStringExact(R15.Text) > -1 Then
            If MsgBox("Ar įsiminti naują kadastro vietovę " & R7.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = R7.Text
                Dim ff As ZKada_DbDataSet.kadastro_vietoveRow = Zkada_dbDataSet.kadastro_vietove.Newkadastro_vietoveRow
                ff.Kadastro_vietove = R7.Text
                Dim f As String
                ' Cancelling the InputBox returns an empty string, which leads to the error branch
                ' below.
                f = InputBox("Įvesk naujos kadastro vietovės numerį:", "Kadastro vietovės", "")
                ' The row is added only if the number is non-empty and IsNumeric accepts it. For
                ' example, "12" passes and "12a" is rejected.
                If f <> "" And IsNumeric(f) Then
                    ff.Vietoves_Nr = f
                    ff.ID_savivaldybes = R15.SelectedValue
                    Zkada_dbDataSet.kadastro_vietove.Addkadastro_vietoveRow(ff)
                    Me.Kadastro_vietoveTableAdapter.Update(Zkada_dbDataSet.kadastro_vietove)
                    Me.Kadastro_vietoveTableAdapter.Fill(Zkada_dbDataSet.kadastro_vietove)
                    Dim q As Integer = R7.FindStringExact(s)
                    R7.SelectedIndex = q
                    ' R8 is set from the entered number directly, not read back from the reloaded
                    ' table.
                    R8.Text = f
                Else
                    ' On a rejected number, ff was never added to the table. Nothing is saved, and
                    ' the typed name stays in R7 so Enter can be pressed again.
                    MsgBox("Neįmanoma pridėti naujos kadastro vietovės, nes nieko neįvedei arba tai ne skaičius!", vbOKOnly, "Klaida!")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected kadastro_vietove. The guard here is a Nothing check rather than em &gt;
    ''' 0, so any SelectedValue that is set goes on to FindByID.
    ''' </summary>
    Private Sub R7_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            If Not IsNothing(R7.SelectedValue) Then
                Dim em As Integer
                em = R7.SelectedValue
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.kadastro_vietove.FindByID(em).Kadastro_vietove & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.kadastro_vietove.FindByID(em).Delete()
                    Me.Kadastro_vietoveTableAdapter.Update(Zkada_dbDataSet.kadastro_vietove)
                    ' R8 received the area's number when the area was added. It is cleared here so
                    ' it does not keep the value of a removed area.
                    R8.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a document type to JDtipai. This is the same table whose rows fill the type list of the
    ''' dialog opened from R63_KeyUp, so a new type appears there on the next open.
    ''' </summary>
    Private Sub R40_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And R40.FindStringExact(R40.Text) = -1 And R40.Text <> "" Then
            If MsgBox("Ar įsiminti naują juridinio dokumento tipą " & R40.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = R40.Text
                Dim ff As ZKada_DbDataSet.JDtipaiRow = Zkada_dbDataSet.JDtipai.NewJDtipaiRow
                ff.Juridiniu_dokumentu_tipai = R40.Text
                Zkada_dbDataSet.JDtipai.AddJDtipaiRow(ff)
                Me.JDtipaiTableAdapter.Update(Zkada_dbDataSet.JDtipai)
                Me.JDtipaiTableAdapter.Fill(Zkada_dbDataSet.JDtipai)
                Dim q As Integer = R40.FindStringExact(s)
                R40.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Delete pattern as R41: a missing or zero SelectedValue skips the prompt, and only
    ''' Update runs after the row is marked deleted.
    ''' </summary>
    Private Sub R40_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = R40.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.JDtipai.FindByID(em).Juridiniu_dokumentu_tipai & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.JDtipai.FindByID(em).Delete()
                    Me.JDtipaiTableAdapter.Update(Zkada_dbDataSet.JDtipai)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a patv_asm_pareigos entry. The text chosen in R68 is what R41_KeyUp copies into
    ''' Pareigos of new document rows.
    ''' </summary>
    Private Sub R68_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And R68.FindStringExact(R68.Text) = -1 And R68.Text <> "" Then
            If MsgBox("Ar įsiminti naują duomens variantą " & R68.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = R68.Text
                Dim ff As ZKada_DbDataSet.patv_asm_pareigosRow = Zkada_dbDataSet.patv_asm_pareigos.Newpatv_asm_pareigosRow
                ff.Pareigos = R68.Text
                Zkada_dbDataSet.patv_asm_pareigos.Addpatv_asm_pareigosRow(ff)
                Me.Patv_asm_pareigosTableAdapter.Update(Zkada_dbDataSet.patv_asm_pareigos)
                Me.Patv_asm_pareigosTableAdapter.Fill(Zkada_dbDataSet.patv_asm_pareigos)
                Dim q As Integer = R68.FindStringExact(s)
                R68.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected patv_asm_pareigos entry after confirmation. The row's Pareigos text is
    ''' read for the prompt before it is deleted.
    ''' </summary>
    Private Sub R68_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = R68.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.patv_asm_pareigos.FindByID(em).Pareigos & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.patv_asm_pareigos.FindByID(em).Delete()
                    Me.Patv_asm_pareigosTableAdapter.Update(Zkada_dbDataSet.patv_asm_pareigos)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a vadovaudamasis entry. It has no parent link, so only the non-empty, unlisted text
    ''' itself is required and stored.
    ''' </summary>
    Private Sub R62_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And R62.FindStringExact(R62.Text) = -1 And R62.Text <> "" Then
            If MsgBox("Ar įsiminti naują duomens variantą " & R62.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = R62.Text
                Dim ff As ZKada_DbDataSet.vadovaudamasisRow = Zkada_dbDataSet.vadovaudamasis.NewvadovaudamasisRow
                ff.Vadovaudamasis = R62.Text
                Zkada_dbDataSet.vadovaudamasis.AddvadovaudamasisRow(ff)
                Me.VadovaudamasisTableAdapter.Update(Zkada_dbDataSet.vadovaudamasis)
                Me.VadovaudamasisTableAdapter.Fill(Zkada_dbDataSet.vadovaudamasis)
                Dim q As Integer = R62.FindStringExact(s)
                R62.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected vadovaudamasis row when SelectedValue converts to a positive ID. With
    ''' no selection it converts to 0, and nothing happens.
    ''' </summary>
    Private Sub R62_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = R62.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.vadovaudamasis.FindByID(em).Vadovaudamasis & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.vadovaudamasis.FindByID(em).Delete()
                    Me.VadovaudamasisTableAdapter.Update(Zkada_dbDataSet.vadovaudamasis)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a statiniai row. The name is assigned from s, which at this point holds the same text
    ''' as ST1.
    ''' </summary>
    Private Sub ST1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And ST1.FindStringExact(ST1.Text) = -1 And ST1.Text <> "" Then
            If MsgBox("Ar įsiminti naują duomens variantą " & ST1.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = ST1.Text
                Dim ff As ZKada_DbDataSet.statiniaiRow = Zkada_dbDataSet.statiniai.NewstatiniaiRow
                ff.Statinio_pavadinimas = s
                Zkada_dbDataSet.statiniai.AddstatiniaiRow(ff)
                Me.StatiniaiTableAdapter.Update(Zkada_dbDataSet.statiniai)
                Me.StatiniaiTableAdapter.Fill(Zkada_dbDataSet.statiniai)
                Dim q As Integer = ST1.FindStringExact(s)
                ST1.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected statiniai row. FindByID is called twice, once for the prompt text and
    ''' once for the delete, and both use the same ID em.
    ''' </summary>
    Private Sub ST1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = ST1.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.statiniai.FindByID(em).Statinio_pavadinimas & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.statiniai.FindByID(em).Delete()
                    Me.StatiniaiTableAdapter.Update(Zkada_dbDataSet.statiniai)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a statiniu_zym entry whose text goes into Paz__plane. The list is reloaded and the new
    ''' entry is reselected as in the other handlers.
    ''' </summary>
    Private Sub ST2_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And ST2.FindStringExact(ST2.Text) = -1 And ST2.Text <> "" Then
            If MsgBox("Ar įsiminti naują duomens variantą " & ST2.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = ST2.Text
                Dim ff As ZKada_DbDataSet.statiniu_zymRow = Zkada_dbDataSet.statiniu_zym.Newstatiniu_zymRow
                ff.Paz__plane = ST2.Text
                Zkada_dbDataSet.statiniu_zym.Addstatiniu_zymRow(ff)
                Me.Statiniu_zymTableAdapter.Update(Zkada_dbDataSet.statiniu_zym)
                Me.Statiniu_zymTableAdapter.Fill(Zkada_dbDataSet.statiniu_zym)
                Dim q As Integer = ST2.FindStringExact(s)
                ST2.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected statiniu_zym entry when SelectedValue is a positive ID, then sends the
    ''' deletion with Update.
    ''' </summary>
    Private Sub ST2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = ST2.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.statiniu_zym.FindByID(em).Paz__plane & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.statiniu_zym.FindByID(em).Delete()
                    Me.Statiniu_zymTableAdapter.Update(Zkada_dbDataSet.statiniu_zym)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected gretimybe row after confirmation. The prompt reads the Gretimybe text
    ''' before the row is marked deleted.
    ''' </summary>
    Private Sub G3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = G3.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą: " & Zkada_dbDataSet.gretimybe.FindByID(em).Gretimybe & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.gretimybe.FindByID(em).Delete()
                    Me.GretimybeTableAdapter.Update(Zkada_dbDataSet.gretimybe)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a new gretimybe text when Enter is released on text that is not listed. No other combo
    ''' is required, and only the text is stored.
    ''' </summary>
    Private Sub G3_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And G3.FindStringExact(G3.Text) = -1 And G3.Text <> "" Then
            If MsgBox("Ar įsiminti naują gretimybių pastabos variantą " & G3.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = G3.Text
                Dim ff As ZKada_DbDataSet.gretimybeRow = Zkada_dbDataSet.gretimybe.NewgretimybeRow
                ff.Gretimybe = G3.Text
                Zkada_dbDataSet.gretimybe.AddgretimybeRow(ff)
                Me.GretimybeTableAdapter.Update(Zkada_dbDataSet.gretimybe)
                Me.GretimybeTableAdapter.Fill(Zkada_dbDataSet.gretimybe)
                Dim q As Integer = G3.FindStringExact(s)
                G3.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deleting a sodininku_bendrija removes the whole row, including the document date, type and
    ''' number that were saved with it on add.
    ''' </summary>
    Private Sub R63_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = R63.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.sodininku_bendrija.FindByID(em).Sodininku_bendrija & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.sodininku_bendrija.FindByID(em).Delete()
                    Me.Sodininku_bendrijaTableAdapter.Update(Zkada_dbDataSet.sodininku_bendrija)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a sodininku_bendrija through the SB_duomenys dialog rather than from the combo text
    ''' alone. It requires R14 to hold an exact match, because the row is linked to R14's
    ''' SelectedValue.
    ''' </summary>
    Private Sub R63_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And R63.FindStringExact(R63.Text) = -1 And R63.Text <> "" And R14.FindStringExact(R14.Text) > -1 Then
            If MsgBox("Ar įsiminti naują sodininkų bendriją " & R63.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = R63.Text
                ' The dialog starts with the typed name and a type list built from every JDtipai
                ' row currently loaded, so types added through R40 are offered here.
                Dim Nauj As New SB_duomenys
                Nauj.SBduom1.Text = s
                For Each ro As ZKada_DbDataSet.JDtipaiRow In Zkada_dbDataSet.JDtipai
                    Nauj.SBduom3.Items.Add(ro.Juridiniu_dokumentu_tipai)
                Next
                ' ShowModalDialog shows the form modally through the BricsCAD host. AndAlso stops
                ' at the first false test. The duplicate check is repeated on the dialog's name,
                ' since it may differ from what was typed. Cancel, an emptied name, or a name
                ' already listed adds nothing.
                If Bricscad.ApplicationServices.Application.ShowModalDialog(Nauj) = Windows.Forms.DialogResult.OK AndAlso Nauj.SBduom1.Text <> "" AndAlso R63.FindStringExact(Nauj.SBduom1.Text) = -1 Then
                    Dim ff As ZKada_DbDataSet.sodininku_bendrijaRow = Zkada_dbDataSet.sodininku_bendrija.Newsodininku_bendrijaRow
                    ' The name is taken from the dialog, where it may have been edited, and the
                    ' reselection below looks for that same stored name.
                    ff.Sodininku_bendrija = Nauj.SBduom1.Text
                    ' The date, type and number are copied as the dialog's texts with no checks
                    ' here. The type can be any text, not only one of the listed JDtipai entries.
                    ff.JD_data = Nauj.SBduom2.Text
                    ff.JD_tipas = Nauj.SBduom3.Text
                    ff.JD_numeris = Nauj.SBduom4.Text
                    ff.ID_seniunijos = R14.SelectedValue
                    Zkada_dbDataSet.sodininku_bendrija.Addsodininku_bendrijaRow(ff)
                    Me.Sodininku_bendrijaTableAdapter.Update(Zkada_dbDataSet.sodininku_bendrija)
                    Me.Sodininku_bendrijaTableAdapter.Fill(Zkada_dbDataSet.sodininku_bendrija)
                    Dim q As Integer = R63.FindStringExact(ff.Sodininku_bendrija)
                    R63.SelectedIndex = q
                End If
                ' The dialog is disposed after both the saved and the rejected outcomes, since it
                ' is created anew on each confirmed Enter.
                Nauj.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a seniunija under R15's selected item. Once it is reselected below, R14's SelectedValue
    ''' is the parent key that R13, R12, R11 and R63 store for their new rows.
    ''' </summary>
    Private Sub R14_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And R14.FindStringExact(R14.Text) = -1 And R14.Text <> "" And R15.FindStringExact(R15.Text) > -1 Then
            If MsgBox("Ar įsiminti naują seniūniją " & R14.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = R14.Text
                Dim ff As ZKada_DbDataSet.seniunijaRow = Zkada_dbDataSet.seniunija.NewseniunijaRow
                ff.Seniunija = R14.Text
                ff.ID_savivaldybes = R15.SelectedValue
                Zkada_dbDataSet.seniunija.AddseniunijaRow(ff)
                Me.SeniunijaTableAdapter.Update(Zkada_dbDataSet.seniunija)
                Me.SeniunijaTableAdapter.Fill(Zkada_dbDataSet.seniunija)
                Dim q As Integer = R14.FindStringExact(s)
                R14.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected miestas row. A SelectedValue of Nothing converts to 0 and is skipped by
    ''' the em &gt; 0 test.
    ''' </summary>
    Private Sub R13_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = R13.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.miestas.FindByID(em).Miestas & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.miestas.FindByID(em).Delete()
                    Me.MiestasTableAdapter.Update(Zkada_dbDataSet.miestas)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a miestas linked to R14. The guard checks R14's text against its list, but the stored
    ''' key is R14.SelectedValue, so the text and the selection must refer to the same item for the
    ''' link to be right.
    ''' </summary>
    Private Sub R13_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And R13.FindStringExact(R13.Text) = -1 And R13.Text <> "" And R14.FindStringExact(R14.Text) > -1 Then
            If MsgBox("Ar įsiminti naują miestą " & R13.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = R13.Text
                Dim ff As ZKada_DbDataSet.miestasRow = Zkada_dbDataSet.miestas.NewmiestasRow
                ff.Miestas = R13.Text
                ff.ID_seniunijos = R14.SelectedValue
                Zkada_dbDataSet.miestas.AddmiestasRow(ff)
                Me.MiestasTableAdapter.Update(Zkada_dbDataSet.miestas)
                Me.MiestasTableAdapter.Fill(Zkada_dbDataSet.miestas)
                Dim q As Integer = R13.FindStringExact(s)
                R13.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected miestelis row after confirmation and sends the change with Update, with
    ''' no reload.
    ''' </summary>
    Private Sub R12_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = R12.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.miestelis.FindByID(em).Miestelis & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.miestelis.FindByID(em).Delete()
                    Me.MiestelisTableAdapter.Update(Zkada_dbDataSet.miestelis)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a miestelis with ID_seniunijos taken from R14.SelectedValue, under the same exact-match
    ''' precondition on R14 as the miestas handler.
    ''' </summary>
    Private Sub R12_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And R12.FindStringExact(R12.Text) = -1 And R12.Text <> "" And R14.FindStringExact(R14.Text) > -1 Then
            If MsgBox("Ar įsiminti naują miestelį " & R12.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = R12.Text
                Dim ff As ZKada_DbDataSet.miestelisRow = Zkada_dbDataSet.miestelis.NewmiestelisRow
                ff.Miestelis = R12.Text
                ff.ID_seniunijos = R14.SelectedValue
                Zkada_dbDataSet.miestelis.AddmiestelisRow(ff)
                Me.MiestelisTableAdapter.Update(Zkada_dbDataSet.miestelis)
                Me.MiestelisTableAdapter.Fill(Zkada_dbDataSet.miestelis)
                Dim q As Integer = R12.FindStringExact(s)
                R12.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected kaimas row when SelectedValue is a positive ID. Otherwise the key press
    ''' does nothing.
    ''' </summary>
    Private Sub R11_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = R11.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.kaimas.FindByID(em).Kaimas & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.kaimas.FindByID(em).Delete()
                    Me.KaimasTableAdapter.Update(Zkada_dbDataSet.kaimas)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a kaimas under R14's selected seniunija. The text must be non-empty and not already
    ''' listed, ignoring case.
    ''' </summary>
    Private Sub R11_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter And R11.FindStringExact(R11.Text) = -1 And R11.Text <> "" And R14.FindStringExact(R14.Text) > -1 Then
            If MsgBox("Ar įsiminti naują kaimą " & R11.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = R11.Text
                Dim ff As ZKada_DbDataSet.kaimasRow = Zkada_dbDataSet.kaimas.NewkaimasRow
                ff.Kaimas = R11.Text
                ff.ID_seniunijos = R14.SelectedValue
                Zkada_dbDataSet.kaimas.AddkaimasRow(ff)
                Me.KaimasTableAdapter.Update(Zkada_dbDataSet.kaimas)
                Me.KaimasTableAdapter.Fill(Zkada_dbDataSet.kaimas)
                Dim q As Integer = R11.FindStringExact(s)
                R11.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a referencinis_tinklas entry whose Pavadinimas is the typed text. It has no parent
    ''' link, and the list is reloaded and reselected afterwards.
    ''' </summary>
    Private Sub SK2_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter And SK2.FindStringExact(SK2.Text) = -1 And SK2.Text <> "" Then
            If MsgBox("Ar įsiminti naują duomens variantą " & SK2.Text & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                Dim s As String
                s = SK2.Text
                Dim ff As ZKada_DbDataSet.referencinis_tinklasRow = Zkada_dbDataSet.referencinis_tinklas.Newreferencinis_tinklasRow
                ff.Pavadinimas = s
                Zkada_dbDataSet.referencinis_tinklas.Addreferencinis_tinklasRow(ff)
                Me.Referencinis_tinklasTableAdapter.Update(Zkada_dbDataSet.referencinis_tinklas)
                Me.Referencinis_tinklasTableAdapter.Fill(Zkada_dbDataSet.referencinis_tinklas)
                Dim q As Integer = SK2.FindStringExact(s)
                SK2.SelectedIndex = q
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected referencinis_tinklas entry using the same positive-ID guard as the
    ''' other Delete handlers.
    ''' </summary>
    Private Sub SK2_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim em As Integer
            em = SK2.SelectedValue
            If em > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.referencinis_tinklas.FindByID(em).Pavadinimas & "?", vbYesNo, "Galimi duomenų variantai") = MsgBoxResult.Yes Then
                    Zkada_dbDataSet.referencinis_tinklas.FindByID(em).Delete()
                    Me.Referencinis_tinklasTableAdapter.Update(Zkada_dbDataSet.referencinis_tinklas)
                End If
            End If
        End If
    End Sub

End Class

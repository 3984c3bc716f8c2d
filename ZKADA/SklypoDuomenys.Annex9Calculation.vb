' Recomputes a forest-land value table on this form from the rows of the MMDATA list view and from
' numbers typed into NVM text boxes, then writes formatted results back into NVM boxes. The KeyUp
' handlers form an Enter-key chain through the input boxes that loops from NVM207 back to NVM1.
' Ten of the fourteen handlers rerun the calculation before moving focus, so the totals reflect
' the value just typed. The calculation re-reads every input box on each call and rewrites it in
' normalized form. Any exception stops the remaining updates and is shown in a message box.
Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums list columns 2, 4, 6 and 7 as area and three money totals, and derives per-hectare
    ''' averages from them. It prices two entered areas at 10% and 100% of the average price, then
    ''' builds grand totals over all areas. It subtracts a 0.7-weighted correction and scales the
    ''' two final sums by a compensation factor, rounding them to whole units.
    ''' </summary>
    Private Sub NVM_perskaiciuok()

        Dim Controliai = TabPage13.Controls
        Dim ha As Single 'Kiek hektarų žemės sklype iš viso
        Dim ha_ch As Single
        Dim kaina_ha As Single 'Miškų ūkio paskirties žemės kaina 1 ha
        Dim verte1s As Single

        Dim kiek_ha, verte_ha_ar, verte_ar As Single
        Dim ha_sav, ha_sav_visu, aukstine, baze As Single
        Dim verte1s_u As Single

        Dim ha_sm, kaina_sm, ha_k_sm, kaina_k, verte_sm As Single
        Dim verte2_sm As Single

        Dim verte2, verte3 As Single

        Dim verte_rezerv, verte_rez_vis, verte_rez_naud As Single

        Try

            ' Each cell's text is converted implicitly to Single. A non-numeric cell throws, so
            ' the Catch below runs and no output box is updated on that call.
            For Each item As ListViewItem In MMDATA.Items
                ha = ha + item.SubItems(2).Text
                kiek_ha = kiek_ha + item.SubItems(4).Text
                verte_ar = verte_ar + item.SubItems(6).Text
                verte1s_u = verte1s_u + item.SubItems(7).Text
            Next

            ' With an empty list or zero total area, the three averages stay 0 instead of dividing
            ' by zero. For example, ha = 2 and kiek_ha = 3000 give kaina_ha = 1500.
            If ha <> 0 Then
                kaina_ha = Math.Round(kiek_ha / ha, 2)
                verte_ha_ar = Math.Round(verte_ar / ha, 2)
                verte1s = Math.Round(verte1s_u / ha, 2)
            End If

            NVM163.Text = FormatNumber(ha, 4, TriState.True, , False)

            Call MiskTaksPlotKontr()

            NVM164.Text = FormatNumber(kaina_ha, 2, TriState.True, , False)
            NVM165.Text = FormatNumber(kiek_ha, 2, TriState.True, , False)
            NVM166.Text = FormatNumber(verte_ha_ar, 2, TriState.True, , False)
            NVM167.Text = FormatNumber(verte_ar, 2, TriState.True, , False)
            NVM168.Text = FormatNumber(verte1s_u, 2, TriState.True, , False)
            NVM169.Text = FormatNumber(verte1s, 2, TriState.True, , False)

            'Savininko deklaruotą, apskaičiuotą bei puslapyje nurodytą 1) miško plotą, 2) miško hektaro kainą (1) didiname 1.1 karto:
            If IsNumeric(NVM170.Text) Then
                ha_ch = Math.Round(CSng(NVM170.Text), 4)
                NVM170.Text = FormatNumber(ha_ch, 4, TriState.True, , False)
            Else
                NVM170.Text = "0.0000"
            End If

            If IsNumeric(NVM177.Text) Then
                ha_sav = Math.Round(CSng(NVM177.Text), 4)
                NVM177.Text = FormatNumber(ha_sav, 4, TriState.True, , False)
            Else
                NVM177.Text = "0.0000"
            End If

            ' Using the earlier example with kaina_ha = 1500, aukstine = 150. Entering ha_ch = 0.5
            ' and ha_sav = 1 then gives v1 = 75 and v2 = 1500. Each value is shown in two boxes.
            aukstine = (kaina_ha * 0.1)
            baze = kaina_ha
            Dim v1, v2 As Single
            v1 = Math.Round(ha_ch * aukstine, 2)
            v2 = Math.Round(ha_sav * baze, 2)

            NVM171.Text = FormatNumber(aukstine, 2, TriState.True, , False)
            NVM172.Text = FormatNumber(v1, 2, TriState.True, , False)
            NVM175.Text = FormatNumber(v1, 2, TriState.True, , False)
            NVM178.Text = FormatNumber(baze, 2, TriState.True, , False)
            NVM179.Text = FormatNumber(v2, 2, TriState.True, , False)
            NVM182.Text = FormatNumber(v2, 2, TriState.True, , False)

            'Miškų ūkio paskirties žemės bendras plotas
            verte2_sm = ha + ha_ch + ha_sav

            NVM184.Text = FormatNumber(verte2_sm, 4, TriState.True, , False)

            Dim visur, vis As Single
            ' visur is the list price total plus both entered rows. It is reused and later reduced
            ' at the final-sum step.
            visur = kiek_ha + v1 + v2
            NVM186.Text = FormatNumber(visur, 2, TriState.True, , False)

            ' Each of the three divisions by verte2_sm is guarded, so zero combined area leaves
            ' the result at 0.
            If verte2_sm <> 0 Then
                verte_rezerv = Math.Round(visur / verte2_sm, 2)
            End If

            NVM185.Text = FormatNumber(verte_rezerv, 2, TriState.True, , False)

            ' verte3 is just the list's column-6 total. It goes into vis but not into xxx.
            verte3 = verte_ar
            NVM188.Text = FormatNumber(verte3, 2, TriState.True, , False)

            If verte2_sm <> 0 Then
                verte_rez_naud = Math.Round(verte3 / verte2_sm, 2)
            End If

            NVM187.Text = FormatNumber(verte_rez_naud, 2, TriState.True, , False)

            Dim vr2 As Single
            ' The column-7 total plus the two entered rows, averaged over the combined area below.
            vr2 = verte1s_u + v1 + v2

            NVM189.Text = FormatNumber(vr2, 2, TriState.True, , False)

            If verte2_sm <> 0 Then
                verte_rez_vis = Math.Round(vr2 / verte2_sm, 2)
            End If

            NVM190.Text = FormatNumber(verte_rez_vis, 2, TriState.True, , False)

            '"Biologinio derlingumo" stažo pataisa
            If IsNumeric(NVM195.Text) Then
                ha_sav_visu = Math.Round(CSng(NVM195.Text), 4)
                NVM195.Text = FormatNumber(ha_sav_visu, 4, TriState.True, , False)
                ' Uses verte_rezerv, so this correction depends on the averages computed above.
                ' For example, ha_sav_visu = 2 and verte_rezerv = 1000 give verte_sm = 1400. If
                ' the input is blank, verte_sm stays 0 and no correction is subtracted.
                verte_sm = Math.Round(ha_sav_visu * verte_rezerv * 0.7, 2) 'Vertės pataisymo koeficientas
                NVM196.Text = FormatNumber(verte_sm, 2, TriState.True, , False)
            Else
                NVM195.Text = "0.0000"
                NVM196.Text = "0.00"
            End If

            If IsNumeric(NVM197.Text) Then
                ha_sm = Math.Round(CSng(NVM197.Text), 4)
                NVM197.Text = FormatNumber(ha_sm, 4, TriState.True, , False)
            Else
                NVM197.Text = "0.0000"
            End If

            If IsNumeric(NVM198.Text) Then
                kaina_sm = Math.Round(CSng(NVM198.Text), 2)
                NVM198.Text = FormatNumber(kaina_sm, 2, TriState.True, , False)
            Else
                NVM198.Text = "0.00"
            End If

            If IsNumeric(NVM199.Text) Then
                ha_k_sm = Math.Round(CSng(NVM199.Text), 4)
                NVM199.Text = FormatNumber(ha_k_sm, 4, TriState.True, , False)
            Else
                NVM199.Text = "0.0000"
            End If

            If IsNumeric(NVM200.Text) Then
                kaina_k = Math.Round(CSng(NVM200.Text), 2)
                NVM200.Text = FormatNumber(kaina_k, 2, TriState.True, , False)
            Else
                NVM200.Text = "0.00"
            End If

            ' This extended area is only displayed and enters no money calculation.
            verte2 = verte2_sm + ha_k_sm + ha_sm
            NVM201.Text = FormatNumber(verte2, 4, TriState.True, , False)

            ' The correction is subtracted once from visur, so both vis and xxx carry it. The two
            ' sums differ only by verte3.
            visur = visur - verte_sm
            vis = visur + verte3 + kaina_sm + kaina_k
            vis = Math.Round(vis, 2)
            NVM202.Text = FormatNumber(vis, 2, TriState.True, , False)

            Dim xxx As Single
            xxx = Math.Round(visur + kaina_sm + kaina_k, 2)
            NVM209.Text = FormatNumber(xxx, 2, TriState.True, , False)

            Dim k As Single ' Kompensacijos dydis
            ' Defaulting k to 1 means a blank or invalid compensation box leaves the totals
            ' unscaled.
            k = 1
            If IsNumeric(NVM203.Text) Then 'Kompensacijos dydis
                k = Math.Round(CSng(NVM203.Text), 2)
                NVM203.Text = FormatNumber(k, 2, TriState.True, , False)
            Else
                NVM203.Text = "1.00"
            End If

            ' Final amounts are rounded to whole units. For example, vis = 12345.67 with k = 0.5
            ' gives 6172.835, which rounds to 6173.
            vis = Math.Round(vis * k, 0)
            xxx = Math.Round(xxx * k, 0)

            NVM204.Text = FormatNumber(vis, 0, TriState.True, , False)
            NVM205.Text = FormatNumber(xxx, 0, TriState.True, , False)


            ' These cells always show a fixed "x" marker, whatever the inputs.
            NVM173.Text = "x"
            NVM174.Text = "x"
            NVM176.Text = "x"
            NVM180.Text = "x"
            NVM181.Text = "x"
            NVM183.Text = "x"

        Catch ex As Exception
            MsgBox("Miškų ūkio paskirties žemės vertės skaičiavimo klaida " & ex.Message & "!", , "Klaida!")
        End Try

    End Sub

    Private Sub NVM1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM1.KeyUp
        If e.KeyCode = Keys.Enter Then NVM2.Focus()
    End Sub

    Private Sub NVM2_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM2.KeyUp
        If e.KeyCode = Keys.Enter Then NVM170.Focus()
    End Sub

    Private Sub NVM170_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM170.KeyUp
        ' The calculation runs before focus moves, so the next box already sees updated totals.
        If e.KeyCode = Keys.Enter Then NVM_perskaiciuok() : NVM177.Focus()
    End Sub

    Private Sub NVM177_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM177.KeyUp
        If e.KeyCode = Keys.Enter Then NVM_perskaiciuok() : NVM191.Focus()
    End Sub

    Private Sub NVM191_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM191.KeyUp
        If e.KeyCode = Keys.Enter Then NVM_perskaiciuok() : NVM193.Focus()
    End Sub

    Private Sub NVM193_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM193.KeyUp
        If e.KeyCode = Keys.Enter Then NVM_perskaiciuok() : NVM195.Focus()
    End Sub

    Private Sub NVM195_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM195.KeyUp
        If e.KeyCode = Keys.Enter Then NVM_perskaiciuok() : NVM197.Focus()
    End Sub

    Private Sub NVM197_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM197.KeyUp
        If e.KeyCode = Keys.Enter Then NVM_perskaiciuok() : NVM198.Focus()
    End Sub

    Private Sub NVM198_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM198.KeyUp
        If e.KeyCode = Keys.Enter Then NVM_perskaiciuok() : NVM199.Focus()
    End Sub

    Private Sub NVM199_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM199.KeyUp
        If e.KeyCode = Keys.Enter Then NVM_perskaiciuok() : NVM200.Focus()
    End Sub

    Private Sub NVM200_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM200.KeyUp
        If e.KeyCode = Keys.Enter Then NVM_perskaiciuok() : NVM203.Focus()
    End Sub

    Private Sub NVM203_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM203.KeyUp
        If e.KeyCode = Keys.Enter Then NVM_perskaiciuok() : NVM206.Focus()
    End Sub

    Private Sub NVM206_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM206.KeyUp
        ' NVM206 and NVM207 only move focus; they do not trigger a recalculation.
        If e.KeyCode = Keys.Enter Then NVM207.Focus()
    End Sub

    Private Sub NVM207_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NVM207.KeyUp
        ' Closes the loop back to the first input box.
        If e.KeyCode = Keys.Enter Then NVM1.Focus()
    End Sub

End Class

' Recalculates a land-value estimate on this form from the NVK text boxes: each input is rounded,
' written back in a fixed decimal format and combined into area sums, a weighted rate and money
' totals. Pressing Enter in most NVK fields reruns that calculation and moves focus along a fixed
' chain, so outputs refresh as the user steps through. The rest of the file keeps the land-use
' combo lists (R17, R19) filtered by the purpose in R36 using the budas table of Zkada_dbDataSet.
' It also checks that the other-use areas R18 and R20 leave a positive area in R0, and keeps R67
' aligned with R72. All state lives in the form's controls and that dataset, so the order in which
' text changes reach these handlers decides what the user sees.
Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rereads every NVK input on each call and holds no state between calls, so it can run after
    ''' any field changes. Inputs are normalized in place: each numeric text is rounded, reformatted
    ''' with digit grouping, and written back, and non-numeric text is replaced with a default.
    ''' </summary>
    Private Sub NVK_perskaiciuok()

        Try
            ' Single locals start at 0, so a field with non-numeric text adds 0 to the sums unless
            ' its Else branch sets another default.
            Dim NVKsumaEils, NVKsumaNvert As Single
            Dim NVK1puse, NVK1vert As Single
            Dim NVKliekane, NVKliekanaVert, NVKliekanaEurv, NVKliekanaNvert1 As Single
            Dim NVKsumaKuro As Single
            Dim NVK4plot, NVK4pkai, NVK4pkuro, NVK4pvm As Single
            Dim NVK5plot, NVK5pkai, NVK5pkuro As Single
            Dim NVK6plot, NVK6pkai, NVK6pkuro As Single

            ' Areas keep four decimals. Non-numeric text becomes "0.0000" and the area stays 0.
            If IsNumeric(NVK4.Text) Then
                NVK4plot = Math.Round(CSng(NVK4.Text), 4)
                NVK4.Text = FormatNumber(NVK4plot, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK4.Text = "0.0000"
            End If

            If IsNumeric(NVK5.Text) Then
                NVK5plot = Math.Round(CSng(NVK5.Text), 4)
                NVK5.Text = FormatNumber(NVK5plot, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK5.Text = "0.0000"
            End If

            If IsNumeric(NVK6.Text) Then
                NVK6plot = Math.Round(CSng(NVK6.Text), 4)
                NVK6.Text = FormatNumber(NVK6plot, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK6.Text = "0.0000"
            End If

            ' Example: areas 0.5, 0.25 and 0.25 give 1.0000 in NVK3. This total also weights the
            ' rate at 196 and the remainder at 198.
            NVKsumaEils = NVK4plot + NVK5plot + NVK6plot
            NVK3.Text = FormatNumber(NVKsumaEils, 4, TriState.True, TriState.UseDefault, TriState.False)

            ' NVK1puse is filled from text by implicit conversion. If NVK11 is not numeric it
            ' stays 0, which zeroes NVK12, NVK39 and NVK40.
            If IsNumeric(NVK11.Text) Then
                NVK1puse = NVK11.Text
            End If
            ' First value shown in NVK12: total area times the NVK11 rate. Example: 1.0 × 2000
            ' gives 2000.00. NVK1vert is overwritten at 195 after NVK12 has been filled.
            NVK1vert = NVKsumaEils * NVK1puse
            NVK1vert = Math.Round(NVK1vert, 2)
            ' NVK9 is only normalized to one decimal here; nothing below reads it.
            If IsNumeric(NVK9.Text) Then
                NVK9.Text = FormatNumber(CSng(NVK9.Text), 1, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK9.Text = "0.0"
            End If

            NVK12.Text = FormatNumber(NVK1vert, 2, TriState.True, TriState.UseDefault, TriState.False)
            ' Copies the three areas into NVK13, NVK15 and NVK17 so they appear again next to
            ' their coefficients.
            NVK13.Text = FormatNumber(NVK4plot, 4, TriState.True, TriState.UseDefault, TriState.False)
            NVK15.Text = FormatNumber(NVK5plot, 4, TriState.True, TriState.UseDefault, TriState.False)
            NVK17.Text = FormatNumber(NVK6plot, 4, TriState.True, TriState.UseDefault, TriState.False)

            ' Coefficients default to 1 in both the text and the local, so a blank coefficient
            ' leaves its area at full value instead of zeroing it.
            If IsNumeric(NVK14.Text) Then
                NVK4pkai = Math.Round(CSng(NVK14.Text), 2)
                NVK14.Text = FormatNumber(NVK4pkai, 2, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK14.Text = "1.00"
                NVK4pkai = 1
            End If
            If IsNumeric(NVK16.Text) Then
                NVK5pkai = Math.Round(CSng(NVK16.Text), 2)
                NVK16.Text = FormatNumber(NVK5pkai, 2, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK16.Text = "1.00"
                NVK5pkai = 1
            End If
            If IsNumeric(NVK18.Text) Then
                NVK6pkai = Math.Round(CSng(NVK18.Text), 2)
                NVK18.Text = FormatNumber(NVK6pkai, 2, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK18.Text = "1.00"
                NVK6pkai = 1
            End If

            ' Per-area values default to 0. Their sum, NVKsumaKuro, feeds NVK27 and the product at
            ' 207.
            If IsNumeric(NVK19.Text) Then
                NVK4pkuro = Math.Round(CSng(NVK19.Text), 4)
                NVK19.Text = FormatNumber(NVK4pkuro, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK19.Text = "0.0000"
            End If
            If IsNumeric(NVK21.Text) Then
                NVK5pkuro = Math.Round(CSng(NVK21.Text), 4)
                NVK21.Text = FormatNumber(NVK5pkuro, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK21.Text = "0.0000"
            End If
            If IsNumeric(NVK23.Text) Then
                NVK6pkuro = Math.Round(CSng(NVK23.Text), 4)
                NVK23.Text = FormatNumber(NVK6pkuro, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK23.Text = "0.0000"
            End If

            NVKsumaKuro = NVK4pkuro + NVK5pkuro + NVK6pkuro

            ' Copies the already formatted coefficient texts, so these boxes show the same
            ' two-decimal strings as NVK14, NVK16 and NVK18.
            NVK20.Text = NVK14.Text
            NVK22.Text = NVK16.Text
            NVK24.Text = NVK18.Text

            ' This one value is added to all three area coefficients in the formula at 195.
            If IsNumeric(NVK25.Text) Then
                NVK4pvm = Math.Round(CSng(NVK25.Text), 2)
                NVK25.Text = FormatNumber(NVK4pvm, 2, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK25.Text = "0.00"
            End If

            NVK26.Text = FormatNumber(NVKsumaEils, 4, TriState.True, TriState.UseDefault, TriState.False)
            NVK27.Text = FormatNumber(NVKsumaKuro, 4, TriState.True, TriState.UseDefault, TriState.False)


            ' Initialized to 1, so non-numeric text in NVK28 leaves a neutral multiplier.
            Dim KKDmasKokybe As Single = 1
            If IsNumeric(NVK28.Text) Then
                KKDmasKokybe = Math.Round(CSng(NVK28.Text), 2)
                NVK28.Text = FormatNumber(KKDmasKokybe, 2, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK28.Text = "1.00"
            End If

            ' Five pairs of a sub-area (four decimals) and its factor (one decimal). The factor
            ' defaults are 0.5, 0.5, 0.7, 0.7 and 0.5. A sub-area left at 0 cancels its factor.
            Dim IVduom0, IVduom0_2, IVduom0_3, IVduom0_4, IVduom0_5, _
                IVduom1, IVduom1_2, IVduom1_3, IVduom1_4, IVduom1_5 As Single

            If IsNumeric(NVK29.Text) Then
                IVduom0 = Math.Round(CSng(NVK29.Text), 4)
                NVK29.Text = FormatNumber(IVduom0, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK29.Text = "0.0000"
            End If
            If IsNumeric(NVK30.Text) Then
                IVduom0_2 = Math.Round(CSng(NVK30.Text), 1)
                NVK30.Text = FormatNumber(IVduom0_2, 1, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK30.Text = "0.5"
                IVduom0_2 = 0.5
            End If

            If IsNumeric(NVK31.Text) Then
                IVduom0_3 = Math.Round(CSng(NVK31.Text), 4)
                NVK31.Text = FormatNumber(IVduom0_3, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK31.Text = "0.0000"
            End If
            If IsNumeric(NVK32.Text) Then
                IVduom0_4 = Math.Round(CSng(NVK32.Text), 1)
                NVK32.Text = FormatNumber(IVduom0_4, 1, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK32.Text = "0.5"
                IVduom0_4 = 0.5
            End If

            If IsNumeric(NVK33.Text) Then
                IVduom0_5 = Math.Round(CSng(NVK33.Text), 4)
                NVK33.Text = FormatNumber(IVduom0_5, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK33.Text = "0.0000"
            End If
            If IsNumeric(NVK34.Text) Then
                IVduom1 = Math.Round(CSng(NVK34.Text), 1)
                NVK34.Text = FormatNumber(IVduom1, 1, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK34.Text = "0.7"
                IVduom1 = 0.7
            End If

            If IsNumeric(NVK35.Text) Then
                IVduom1_2 = Math.Round(CSng(NVK35.Text), 4)
                NVK35.Text = FormatNumber(IVduom1_2, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK35.Text = "0.0000"
            End If
            If IsNumeric(NVK36.Text) Then
                IVduom1_3 = Math.Round(CSng(NVK36.Text), 1)
                NVK36.Text = FormatNumber(IVduom1_3, 1, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK36.Text = "0.7"
                IVduom1_3 = 0.7
            End If

            If IsNumeric(NVK37.Text) Then
                IVduom1_4 = Math.Round(CSng(NVK37.Text), 4)
                NVK37.Text = FormatNumber(IVduom1_4, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK37.Text = "0.0000"
            End If
            If IsNumeric(NVK38.Text) Then
                IVduom1_5 = Math.Round(CSng(NVK38.Text), 1)
                NVK38.Text = FormatNumber(IVduom1_5, 1, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK38.Text = "0.5"
                IVduom1_5 = 0.5
            End If

            ' Weighted value: the rate times the quality multiplier times each area scaled by its
            ' coefficient plus NVK4pvm. Example: rate 2000, multiplier 1, areas 0.5/0.25/0.25,
            ' coefficients 1.00/1.20/0.80 and NVK4pvm 0 give 2000 × (0.5 + 0.3 + 0.2) = 2000.
            NVK1vert = NVK1puse * KKDmasKokybe * (NVK4plot * (NVK4pkai + NVK4pvm) + NVK5plot * (NVK5pkai + NVK4pvm) + NVK6plot * (NVK6pkai + NVK4pvm))
            ' Turns the weighted value back into a per-area rate, 2000 / 1.0 = 2000 in the
            ' example. With a zero total area the NVK11 rate is kept, which avoids dividing by
            ' zero.
            If NVKsumaEils <> 0 Then NVK1puse = NVK1vert / NVKsumaEils

            ' Each sub-area is valued at the rate times its factor, and the remaining area at the
            ' full rate. Example: rate 2000, total 1.0, a single sub-area 0.2 with factor 0.5
            ' gives 2000×0.1 + 2000×0.8 = 1800. If the sub-areas exceed the total, the remainder
            ' is negative and lowers the result.
            Dim tikslioginis As Single = NVK1puse * (IVduom0 * IVduom0_2 + IVduom0_3 * IVduom0_4 + IVduom0_5 * IVduom1 + _
                                                     IVduom1_2 * IVduom1_3 + IVduom1_4 * IVduom1_5) + _
                                                     NVK1puse * (NVKsumaEils - IVduom0 - IVduom0_3 - IVduom0_5 - IVduom1_2 - IVduom1_4)

            tikslioginis = Math.Round(tikslioginis, 2)
            NVK39.Text = FormatNumber(tikslioginis, 2, TriState.True, TriState.UseDefault, TriState.False)


            Dim rezultatas As Single
            ' Per-area values summed at 97 times the adjusted rate, rounded to cents. Example: 0.1
            ' × 2000 = 200.00 in NVK40.
            rezultatas = Math.Round(NVKsumaKuro * NVK1puse, 2)
            NVK40.Text = FormatNumber(rezultatas, 2, TriState.True, TriState.UseDefault, TriState.False)


            ' Like the other extra inputs below, this text is converted implicitly into a Single
            ' before rounding. Non-numeric text leaves the value 0.
            If IsNumeric(NVK41.Text) Then
                NVKliekane = NVK41.Text
                NVKliekane = Math.Round(NVKliekane, 4)
                NVK41.Text = FormatNumber(NVKliekane, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK41.Text = "0.0000"
            End If

            Dim NVKliekanapk45 As Single

            If IsNumeric(NVK43.Text) Then
                NVKliekanaVert = NVK43.Text
                NVKliekanaVert = Math.Round(NVKliekanaVert, 2)
                NVK43.Text = FormatNumber(NVKliekanaVert, 2, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK43.Text = "0.00"
            End If

            If IsNumeric(NVK44.Text) Then
                NVKliekanaEurv = NVK44.Text
                NVKliekanaEurv = Math.Round(NVKliekanaEurv, 2)
                NVK44.Text = FormatNumber(NVKliekanaEurv, 2, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK44.Text = "0.00"
            End If

            ' The two money inputs, NVK43 and NVK44, are summed for NVK42 and later added to the
            ' total at 260.
            NVKsumaNvert = NVKliekanaVert + NVKliekanaEurv

            NVK42.Text = FormatNumber(NVKsumaNvert, 2, TriState.True, TriState.UseDefault, TriState.False)

            If IsNumeric(NVK45.Text) Then
                NVKliekanapk45 = NVK45.Text
                NVKliekanapk45 = Math.Round(NVKliekanapk45, 4)
                NVK45.Text = FormatNumber(NVKliekanapk45, 4, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK45.Text = "0.0000"
            End If

            If IsNumeric(NVK46.Text) Then
                NVKliekanaNvert1 = NVK46.Text
                NVKliekanaNvert1 = Math.Round(NVKliekanaNvert1, 2)
                NVK46.Text = FormatNumber(NVKliekanaNvert1, 2, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK46.Text = "0.00"
            End If

            ' Reuses NVKsumaEils after every use as the plain area total is finished. From here it
            ' also includes NVK41 and NVK45, for display in NVK47 only.
            NVKsumaEils = NVKsumaEils + NVKliekane + NVKliekanapk45
            NVK47.Text = FormatNumber(NVKsumaEils, 4, TriState.True, TriState.UseDefault, TriState.False)

            ' Adds the money amounts directly, unscaled by any rate. Example: 1800 + 150 + 50 =
            ' 2000.00 in NVK48.
            tikslioginis = tikslioginis + NVKsumaNvert + NVKliekanaNvert1
            NVK48.Text = FormatNumber(tikslioginis, 2, TriState.True, TriState.UseDefault, TriState.False)

            ' Final multiplier. It defaults to 1 both when NVK49 is non-numeric and when NVK49 is
            ' left unchanged.
            Dim koef As Single = 1

            If IsNumeric(NVK49.Text) Then
                koef = Math.Round(CSng(NVK49.Text), 2)
                NVK49.Text = FormatNumber(koef, 2, TriState.True, TriState.UseDefault, TriState.False)
            Else
                NVK49.Text = "1.00"
            End If

            ' NVK51 shows the product with no decimals, so FormatNumber rounds the displayed
            ' figure. For example, 2000 × 1.05 = 2100 and 1999.6 shows as 2,000.
            tikslioginis = tikslioginis * koef
            NVK51.Text = FormatNumber(tikslioginis, 0, TriState.True, TriState.UseDefault, TriState.False)

            Exit Sub
        Catch ex As Exception
            MsgBox("Kitos paskirties žemės vertės skaičiavimo klaida " + ex.Message + "!", MsgBoxStyle.OkOnly, "Klaida!")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus along NVK1 → NVK2 → NVK4 … NVK53 → NVK1. Only the handlers that call
    ''' NVK_perskaiciuok refresh the outputs. NVK1, NVK2, NVK8, NVK9, NVK52 and NVK53 just move
    ''' focus.
    ''' </summary>
    Private Sub NVK1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK1.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK2.Focus()
        End If
    End Sub

    Private Sub NVK2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK2.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Recalculates before moving focus, so the entered value is already normalized and reflected
    ''' in the totals when the next field gets focus.
    ''' </summary>
    Private Sub NVK4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK4.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK5.Focus()
        End If
    End Sub

    Private Sub NVK5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK5.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK6.Focus()
        End If
    End Sub

    Private Sub NVK6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK6.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            ' Jumps from NVK6 to NVK8, skipping NVK7, and later skips the output boxes filled by
            ' NVK_perskaiciuok.
            NVK8.Focus()
        End If
    End Sub

    Private Sub NVK8_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK8.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK9.Focus()
        End If
    End Sub

    Private Sub NVK9_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK9.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK14.Focus()
        End If
    End Sub

    Private Sub NVK14_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK14.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK16.Focus()
        End If
    End Sub

    Private Sub NVK16_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK16.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK18.Focus()
        End If
    End Sub

    Private Sub NVK18_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK18.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK19.Focus()
        End If
    End Sub

    Private Sub NVK19_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK19.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK21.Focus()
        End If
    End Sub

    Private Sub NVK21_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK21.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK23.Focus()
        End If
    End Sub

    Private Sub NVK23_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK23.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK25.Focus()
        End If
    End Sub

    Private Sub NVK25_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK25.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK28.Focus()
        End If
    End Sub

    Private Sub NVK28_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK28.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK29.Focus()
        End If
    End Sub

    Private Sub NVK29_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK29.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK31.Focus()
        End If
    End Sub

    Private Sub NVK31_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK31.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK33.Focus()
        End If
    End Sub

    Private Sub NVK33_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK33.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK35.Focus()
        End If
    End Sub

    Private Sub NVK35_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK35.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK37.Focus()
        End If
    End Sub

    Private Sub NVK37_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK37.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK41.Focus()
        End If
    End Sub

    Private Sub NVK41_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK41.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK43.Focus()
        End If
    End Sub

    Private Sub NVK43_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK43.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK44.Focus()
        End If
    End Sub

    Private Sub NVK44_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK44.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK45.Focus()
        End If
    End Sub

    Private Sub NVK45_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK45.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK46.Focus()
        End If
    End Sub

    ''' <summary>
    ''' From NVK46 focus goes to NVK49, passing over the computed NVK47 and NVK48.
    ''' </summary>
    Private Sub NVK46_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK46.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK49.Focus()
        End If
    End Sub

    Private Sub NVK49_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK49.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK50.Focus()
        End If
    End Sub

    Private Sub NVK50_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK50.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK_perskaiciuok()
            NVK52.Focus()
        End If
    End Sub

    Private Sub NVK52_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK52.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK53.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Wraps back to the first field, making the Enter chain a loop.
    ''' </summary>
    Private Sub NVK53_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NVK53.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVK1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies only numeric text. Other text leaves R59 with its previous value.
    ''' </summary>
    Private Sub NB_TextChanged(sender As Object, e As EventArgs) Handles NB.TextChanged
        If IsNumeric(NB.Text) Then R59.Text = NB.Text
    End Sub

    ''' <summary>
    ''' Refills both land-use lists with the budas rows whose Paskirtis equals R36, sorted by Budas.
    ''' Empty text leaves the lists as they were.
    ''' </summary>
    Private Sub R36_TextChanged(sender As Object, e As EventArgs) Handles R36.TextChanged
        If R36.Text.Length > 0 Then
            R17.Items.Clear()
            R19.Items.Clear()

            Dim expression, sort As String
            Dim foundRows As ZKada_DbDataSet.budasRow()
            ' Doubling single quotes keeps a purpose containing an apostrophe a valid
            ' DataTable.Select string literal.
            expression = "Paskirtis = '" & R36.Text.Replace("'", "''") & "'"
            sort = "Budas"
            foundRows = Zkada_dbDataSet.budas.Select(expression, sort, DataViewRowState.CurrentRows)

            If foundRows.Length > 0 Then
                For Each row As ZKada_DbDataSet.budasRow In foundRows
                    R17.Items.Add(row.Budas)
                    R19.Items.Add(row.Budas)
                Next
            End If

            ' A current text that is not an item of the new list is cleared, so a stale use from
            ' another purpose does not remain. FindStringExact ignores case.
            If R17.FindStringExact(R17.Text) = -1 Then R17.Text = ""
            If R19.FindStringExact(R19.Text) = -1 Then R19.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs on every text change, so each keystroke that leaves too little main area can raise the
    ''' message again.
    ''' </summary>
    Private Sub R18_TextChanged(sender As Object, e As EventArgs) Handles R18.TextChanged
        If R18.Text.Length > 0 Then BuduPlotai()
    End Sub

    Private Sub R20_TextChanged(sender As Object, e As EventArgs) Handles R20.TextChanged
        If R20.Text.Length > 0 Then BuduPlotai()
    End Sub

    ''' <summary>
    ''' Area left for the main use: the plot area in R0 minus the two other-use areas, with
    ''' non-numeric ones, R0 included, counting as 0. CInt rounds halves to even, so
    ''' 10.5 becomes 10. Example: R0 100, R18 60 and R20 40 give 0.
    ''' </summary>
    Private Function PagrBudoPlotas() As Integer
        Dim VBplotas1 As Integer = 0
        Dim VBplotas2 As Integer = 0

        If IsNumeric(R18.Text) Then
            ' Numeric text outside the Integer range makes CInt throw an OverflowException to the
            ' caller, because IsNumeric alone does not guard the range.
            VBplotas1 = CInt(R18.Text)
        End If
        If IsNumeric(R20.Text) Then
            VBplotas2 = CInt(R20.Text)
        End If

        Dim VBsuma As Integer = VBplotas1 + VBplotas2

        Dim VBplotas0 As Integer = 0
        If IsNumeric(R0.Text) Then
            VBplotas0 = CInt(R0.Text)
        End If

        Return VBplotas0 - VBsuma
    End Function

    ''' <summary>
    ''' Anything below 1 counts as an error, including exactly 0. Example: R0 100, R18 60, R20 39
    ''' leaves 1 and turns both boxes white. If R0 is not numeric its area is 0, so any positive
    ''' other-use area is flagged.
    ''' </summary>
    Private Sub BuduPlotai()
        If PagrBudoPlotas() < 1 Then
            MsgBox("Kitiems žemės naudojimo būdams priskirtų žemės sklypo dalių plotas yra didesnis arba lygus sklypo plotui", MsgBoxStyle.Critical, "Klaida")
            R18.BackColor = Color.Red
            R20.BackColor = Color.Red
        Else
            R18.BackColor = Color.White
            R20.BackColor = Color.White
        End If
    End Sub

    Private Sub R37_SelectedIndexChanged(sender As Object, e As EventArgs) Handles R37.SelectedIndexChanged
        ' Setting R36 here fires R36_TextChanged, which refills R17 and R19 for that purpose.
        If R37.SelectedValue = 1 Then
            R36.Text = Zkada_dbDataSet.budas.FindByID(1).Paskirtis
        End If
    End Sub

    Private Sub R72_SelectedIndexChanged(sender As Object, e As EventArgs) Handles R72.SelectedIndexChanged
        ' Copies the position, not the value, so the two lists must share item order. An index of
        ' -1 clears R67's selection.
        R67.SelectedIndex = R72.SelectedIndex
    End Sub


    ''' <summary>
    ''' Passes a nine-element array (indices 0 to 8) whose entries are all Nothing, then refreshes
    ''' MMDATA from "taksacija" so the added row shows.
    ''' </summary>
    Private Sub PridėtiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PridėtiToolStripMenuItem.Click
        Dim dat(8) As String
        XrecordValdymas.addDataRow(MyCommands.ribosID, "taksacija", dat)
        funkcijos.data_to_listview_control(MMDATA, "taksacija")
    End Sub


End Class

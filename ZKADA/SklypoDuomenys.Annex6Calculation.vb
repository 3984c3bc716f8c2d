' Recomputes a staged value calculation on this form from its NVZ text boxes, and moves focus
' between those boxes when Enter is pressed. NVZ_perskaiciuok reads each input box, rounds it,
' writes the normalised text back and fills the result boxes. It keeps no state between runs
' beyond the box texts, so each Enter press recomputes everything from scratch. Three coefficients
' come from range lookups in the K1_miest, K2_saviv and K3_apskr tables of Zkada_dbDataSet, which
' must already hold rows for a lookup to match. The KeyUp handlers form a fixed Enter-key chain,
' and most of them recompute before passing focus on.
Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values are Single locals that start at 0 on each call, so an input box that fails IsNumeric
    ''' contributes 0, or 1 for the factor boxes that reset to 1. Stages run top to bottom: base
    ''' value, three table coefficients, factors, sub-area split, extras, then an adjustment. Later
    ''' stages reuse NVZ03, NVZ07, NVZ08 and NVZ024 with changed meanings, so reordering steps
    ''' changes the results.
    ''' </summary>
    Private Sub NVZ_perskaiciuok()
        Dim NVZ03, NVZ04, NVZ05, NVZ07, NVZ08 As Single
        Dim querystring As String
        Dim dr() As DataRow
        Dim reiksme1, reiksme2, reiksme3 As String
        Dim lenta, ks, m_k1, m_k2, m_k3, NVZ09, NVZ010, NVZ011, NVZ013, NVZ015, NVZ017, NVZ019, NVZ021, NVZ023 As Single
        Dim NVZ012, NVZ014, NVZ016, NVZ018, NVZ020, NVZ022, NVZ024, NVZ025, NVZ026, NVZ027, NVZ028, NVZ029, NVZ030, NVZ033, NVZ034, NVZ035 As Single
        Try
            ' Pagal l1 ir l2 apskaičiuojam sklypo plotą
            If IsNumeric(NVZ4.Text) Then
                ' Assigning the text to a Single converts it with the current culture. Rounding to
                ' 4 places and writing it back with digit grouping off normalises the box, so the
                ' next run reads the same value.
                NVZ04 = NVZ4.Text
                NVZ04 = Math.Round(NVZ04, 4)
                NVZ4.Text = FormatNumber(NVZ04, 4, True, , False)
            Else
                ' NVZ04 keeps its default 0 here, so a blank or invalid box counts as zero area.
                NVZ4.Text = "0.0000"
            End If
            If IsNumeric(NVZ5.Text) Then
                NVZ05 = NVZ5.Text
                NVZ05 = Math.Round(NVZ05, 4)
                NVZ5.Text = FormatNumber(NVZ05, 4, True, , False)
            Else
                NVZ5.Text = "0.0000"
            End If
            'suskaičiuojam susumuotą sklypo plotą
            NVZ03 = NVZ04 + NVZ05
            NVZ3.Text = FormatNumber(NVZ03, 4, True, , False)
            'suskaičiuojam sklypo vidutinę vertę be vertinimo veiksnių
            If IsNumeric(NVZ7.Text) Then NVZ07 = NVZ7.Text
            ' Area in NVZ5 counts at one tenth of the NVZ7 rate. Example: NVZ04 = 2, NVZ05 = 1 and
            ' NVZ07 = 1000 give 2000 + 100 = 2100.
            NVZ08 = NVZ04 * NVZ07 + NVZ05 * 0.1 * NVZ07
            NVZ08 = Math.Round(NVZ08, 2)
            NVZ8.Text = FormatNumber(NVZ08, 2, True, , False)

            ' ks must be read before the three lookups below, since each adds ks * 1.5 to its own
            ' entered value. An invalid box leaves ks at 0.
            If IsNumeric(NVZ46.Text) Then
                ks = NVZ46.Text
                ks = Math.Round(ks, 1)
                NVZ46.Text = FormatNumber(ks, 1, True)
            Else : NVZ46.Text = "0.0"
            End If

            If IsNumeric(NVZ37.Text) Then
                lenta = NVZ37.Text
                lenta = Math.Round(lenta, 1)
                NVZ37.Text = FormatNumber(lenta, 1, True)
                ' Example: NVZ37 = 42.3 and ks = 2.0 give a lookup key of 45.3, shown in NVZ38.
                NVZ38.Text = FormatNumber(lenta + ks * 1.5, 1, True)
                ' The key is taken from the formatted text, so it is rounded to one place.
                ' Converting it to an invariant string gives a dot decimal separator, which the
                ' DataTable.Select filter expression needs whatever the current culture.
                reiksme1 = CDec(NVZ38.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ' Selects rows whose S_nuo to S_iki range includes the key, with both ends
                ' inclusive. If two ranges touch, a key on the shared bound matches both rows, and
                ' only the first returned row is used.
                querystring = "S_nuo <= " & reiksme1 & " AND S_iki >= " & reiksme1
                dr = Zkada_dbDataSet.K1_miest.Select(querystring, Nothing, DataViewRowState.CurrentRows)
                If dr.Length > 0 Then
                    ' Column index 3 of the matched row supplies the coefficient. A DBNull there
                    ' fails conversion to Single and drops into the Catch.
                    m_k1 = dr(0).Item(3)
                    NVZ39.Text = FormatNumber(m_k1, 2, True)
                Else
                    ' With no matching range m_k1 stays 0, so it adds nothing to NVZ09.
                    NVZ39.Text = "0.00"
                End If
            Else
                NVZ38.Text = ""
                NVZ39.Text = "0.00"
            End If

            ' Same range lookup as above, for NVZ40 against K2_saviv, giving m_k2.
            If IsNumeric(NVZ40.Text) Then
                lenta = NVZ40.Text
                lenta = Math.Round(lenta, 1)
                NVZ40.Text = FormatNumber(lenta, 1, True)
                NVZ41.Text = FormatNumber(lenta + ks * 1.5, 1, True)
                reiksme2 = CDec(NVZ41.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                querystring = "S_nuo <= " & reiksme2 & " AND S_iki >= " & reiksme2
                dr = Zkada_dbDataSet.K2_saviv.Select(querystring, Nothing, DataViewRowState.CurrentRows)
                If dr.Length > 0 Then
                    m_k2 = dr(0).Item(3)
                    NVZ42.Text = FormatNumber(m_k2, 2, True)
                Else
                    NVZ42.Text = "0.00"
                End If
            Else
                NVZ41.Text = ""
                NVZ42.Text = "0.00"
            End If

            ' Same range lookup again, for NVZ43 against K3_apskr, giving m_k3.
            If IsNumeric(NVZ43.Text) Then
                lenta = NVZ43.Text
                lenta = Math.Round(lenta, 1)
                NVZ43.Text = FormatNumber(lenta, 1, True)
                NVZ44.Text = FormatNumber(lenta + ks * 1.5, 1, True)
                reiksme3 = CDec(NVZ44.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                querystring = "S_nuo <= " & reiksme3 & " AND S_iki >= " & reiksme3
                dr = Zkada_dbDataSet.K3_apskr.Select(querystring, Nothing, DataViewRowState.CurrentRows)
                If dr.Length > 0 Then
                    m_k3 = dr(0).Item(3)
                    NVZ45.Text = FormatNumber(m_k3, 2, True)
                Else
                    NVZ45.Text = "0.00"
                End If
            Else
                NVZ44.Text = ""
                NVZ45.Text = "0.00"
            End If

            ' The three coefficients are added to a base of 1. Example: 0.05, 0.10 and 0.02 give
            ' 1.17. With no matches the result is 1 and leaves the value unchanged.
            NVZ09 = 1 + m_k1 + m_k2 + m_k3

            NVZ9.Text = FormatNumber(NVZ09, 2, True)

            ' NVZ10 and NVZ11 are multiplicative factors, so an invalid entry resets to the
            ' neutral value 1 rather than 0.
            If IsNumeric(NVZ10.Text) Then
                NVZ010 = NVZ10.Text
                NVZ010 = Math.Round(NVZ010, 2)
                NVZ10.Text = FormatNumber(NVZ010, 2, True)
            Else
                NVZ10.Text = "1.00"
                NVZ010 = 1
            End If

            If IsNumeric(NVZ11.Text) Then
                NVZ011 = NVZ11.Text
                NVZ011 = Math.Round(NVZ011, 2)
                NVZ11.Text = FormatNumber(NVZ011, 2, True)
            Else
                NVZ11.Text = "1.00"
                NVZ011 = 1
            End If

            ' NVZ8 already shows the unadjusted value. From here NVZ08 holds the adjusted total,
            ' which no box shows directly. Example: 2100 * 1 * 1 * 1.17 = 2457.
            NVZ08 = NVZ08 * NVZ010 * NVZ011 * NVZ09
            ' NVZ07 becomes the adjusted value per unit of area, so 2457 / 3 = 819 in the example.
            ' If the total area is 0 the step is skipped, avoiding division by zero, and NVZ07
            ' keeps the entered rate.
            If NVZ03 <> 0 Then NVZ07 = NVZ08 / NVZ03

            ' Six sub-area boxes follow, NVZ12 to NVZ22 by even numbers. Each is valued at the
            ' adjusted rate times its own multiplier: 0.5, 0.5, 0.7, 0.9, 0.7 and 0.6. Example:
            ' NVZ12 = 1 at rate 819 gives 409.50 in NVZ13. An invalid box leaves its area at 0, so
            ' it drops out of the total below.
            If IsNumeric(NVZ12.Text) Then
                NVZ012 = NVZ12.Text
                NVZ012 = Math.Round(NVZ012, 4)
                NVZ12.Text = FormatNumber(NVZ012, 4, True, , False)
                NVZ013 = NVZ012 * NVZ07 * 0.5
                NVZ013 = Math.Round(NVZ013, 2)
                NVZ13.Text = FormatNumber(NVZ013, 2, True, , False)
            Else
                NVZ12.Text = "0.0000"
                NVZ13.Text = "0.00"
            End If

            If IsNumeric(NVZ14.Text) Then
                NVZ014 = NVZ14.Text
                NVZ014 = Math.Round(NVZ014, 4)
                NVZ14.Text = FormatNumber(NVZ014, 4, True, , False)
                NVZ015 = NVZ014 * NVZ07 * 0.5
                NVZ015 = Math.Round(NVZ015, 2)
                NVZ15.Text = FormatNumber(NVZ015, 2, True, , False)
            Else
                NVZ14.Text = "0.0000"
                NVZ15.Text = "0.00"
            End If

            If IsNumeric(NVZ16.Text) Then
                NVZ016 = NVZ16.Text
                NVZ016 = Math.Round(NVZ016, 4)
                NVZ16.Text = FormatNumber(NVZ016, 4, True, , False)
                NVZ017 = NVZ016 * NVZ07 * 0.7
                NVZ017 = Math.Round(NVZ017, 2)
                NVZ17.Text = FormatNumber(NVZ017, 2, True, , False)
            Else
                NVZ16.Text = "0.0000"
                NVZ17.Text = "0.00"
            End If

            If IsNumeric(NVZ18.Text) Then
                NVZ018 = NVZ18.Text
                NVZ018 = Math.Round(NVZ018, 4)
                NVZ18.Text = FormatNumber(NVZ018, 4, True, , False)
                NVZ019 = NVZ018 * NVZ07 * 0.9
                NVZ019 = Math.Round(NVZ019, 2)
                NVZ19.Text = FormatNumber(NVZ019, 2, True, , False)
            Else
                NVZ18.Text = "0.0000"
                NVZ19.Text = "0.00"
            End If

            If IsNumeric(NVZ20.Text) Then
                NVZ020 = NVZ20.Text
                NVZ020 = Math.Round(NVZ020, 4)
                NVZ20.Text = FormatNumber(NVZ020, 4, True, , False)
                NVZ021 = NVZ020 * NVZ07 * 0.7
                NVZ021 = Math.Round(NVZ021, 2)
                NVZ21.Text = FormatNumber(NVZ021, 2, True, , False)
            Else
                NVZ20.Text = "0.0000"
                NVZ21.Text = "0.00"
            End If

            If IsNumeric(NVZ22.Text) Then
                NVZ022 = NVZ22.Text
                NVZ022 = Math.Round(NVZ022, 4)
                NVZ22.Text = FormatNumber(NVZ022, 4, True, , False)
                NVZ023 = NVZ022 * NVZ07 * 0.6
                NVZ023 = Math.Round(NVZ023, 2)
                NVZ23.Text = FormatNumber(NVZ023, 2, True, , False)
            Else
                NVZ22.Text = "0.0000"
                NVZ23.Text = "0.00"
            End If

            ' Sub-areas are valued by their own results, and whatever area remains of NVZ03 is
            ' valued at the full rate. Continuing the example with only NVZ12 = 1: 409.5 + 819 *
            ' (3 - 1) = 2047.5. The sum uses the rounded sub-values, so it can differ by cents
            ' from an unrounded calculation.
            NVZ024 = NVZ013 + NVZ015 + NVZ017 + NVZ019 + NVZ021 + NVZ023 + NVZ07 * (NVZ03 - NVZ012 - NVZ014 - NVZ016 - NVZ018 - NVZ020 - NVZ022)
            NVZ024 = Math.Round(NVZ024, 2)
            NVZ24.Text = FormatNumber(NVZ024, 2, True, , False)

            ' NVZ25 and NVZ29 are rounded to 4 places and only enlarge the area total. NVZ27,
            ' NVZ28 and NVZ30 are amounts added straight to the value total.
            If IsNumeric(NVZ25.Text) Then
                NVZ025 = NVZ25.Text
                NVZ025 = Math.Round(NVZ025, 4)
                NVZ25.Text = FormatNumber(NVZ025, 4, True, , False)
            Else
                NVZ25.Text = "0.0000"
            End If
            If IsNumeric(NVZ27.Text) Then
                NVZ027 = NVZ27.Text
                NVZ027 = Math.Round(NVZ027, 2)
                NVZ27.Text = FormatNumber(NVZ027, 2, True, , False)
            Else
                NVZ27.Text = "0.00"
            End If
            If IsNumeric(NVZ28.Text) Then
                NVZ028 = NVZ28.Text
                NVZ028 = Math.Round(NVZ028, 2)
                NVZ28.Text = FormatNumber(NVZ028, 2, True, , False)
            Else
                NVZ28.Text = "0.00"
            End If
            NVZ026 = NVZ027 + NVZ028
            NVZ26.Text = FormatNumber(NVZ026, 2, True, , False)
            If IsNumeric(NVZ29.Text) Then
                NVZ029 = NVZ29.Text
                NVZ029 = Math.Round(NVZ029, 4)
                NVZ29.Text = FormatNumber(NVZ029, 4, True, , False)
            Else
                NVZ29.Text = "0.0000"
            End If
            If IsNumeric(NVZ30.Text) Then
                NVZ030 = NVZ30.Text
                NVZ030 = Math.Round(NVZ030, 2)
                NVZ30.Text = FormatNumber(NVZ030, 2, True, , False)
            Else
                NVZ30.Text = "0.00"
            End If
            ' From here NVZ03 is reused as the grand area total shown in NVZ31, and NVZ024 as the
            ' grand value total shown in NVZ32. Both feed the adjustment below.
            NVZ03 = NVZ03 + NVZ025 + NVZ029
            NVZ31.Text = FormatNumber(NVZ03, 4, True, , False)
            NVZ024 = NVZ024 + NVZ026 + NVZ030
            NVZ32.Text = FormatNumber(NVZ024, 2, True, , False)
            ' NVZ33 is a factor, so an invalid entry resets to 1, which makes the adjustment below
            ' zero.
            If IsNumeric(NVZ33.Text) Then
                NVZ033 = NVZ33.Text
                NVZ033 = Math.Round(NVZ033, 2)
                NVZ33.Text = FormatNumber(NVZ033, 2, True, , False)
            Else
                NVZ33.Text = "1.00"
                NVZ033 = 1
            End If

            If IsNumeric(NVZ34.Text) Then
                NVZ034 = NVZ34.Text
                NVZ034 = Math.Round(NVZ034, 4)
                NVZ34.Text = FormatNumber(NVZ034, 4, True, , False)
            Else
                NVZ34.Text = "0.0000"
            End If
            ' Adjustment = average value per area * NVZ34 area * (NVZ33 - 1). Example: a total of
            ' 2047.5 over 3 area, NVZ34 = 1 and NVZ33 = 1.2 give 682.5 * 0.2 = 136.5. With zero
            ' total area NVZ035 stays 0.
            If NVZ03 <> 0 Then NVZ035 = NVZ024 * NVZ034 / NVZ03 * (NVZ033 - 1)
            NVZ035 = Math.Round(NVZ035, 2)
            NVZ35.Text = FormatNumber(NVZ035, 2, True, , False)

            NVZ024 = NVZ024 + NVZ035
            ' Only the display is rounded to whole units; NVZ024 itself keeps its fractional part.
            NVZ36.Text = FormatNumber(NVZ024, 0, True, , False)

        Catch ex As Exception
            ' Any exception stops the run part way through. Boxes already written above keep their
            ' new text, while later boxes keep their old text.
            MsgBox("Žemės ūkio paskirties žemės vertės skaičiavimo klaida " & ex.Message & "!", 0, "Klaida!")
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus along a fixed chain: NVZ1, NVZ2, NVZ4, NVZ5, NVZ10, NVZ11, the sub-area
    ''' boxes, the boxes from NVZ25 to NVZ34, NVZ37, NVZ40, NVZ43, NVZ46, NVZ47, NVZ48, then back to
    ''' NVZ1. NVZ1 and NVZ2 only move focus and do not recompute.
    ''' </summary>
    Private Sub NVZ1_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ1.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ2.Focus()
        End If
    End Sub

    Private Sub NVZ2_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ2.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ4.Focus()
        End If
    End Sub

    Private Sub NVZ4_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ4.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' The recompute runs before the focus move, so this box already holds its normalised
            ' text when the user leaves it.
            NVZ_perskaiciuok()
            NVZ5.Focus()
        End If
    End Sub

    Private Sub NVZ5_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ5.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ10.Focus()
        End If
    End Sub

    Private Sub NVZ10_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ10.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ11.Focus()
        End If
    End Sub

    Private Sub NVZ11_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ11.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ12.Focus()
        End If
    End Sub

    Private Sub NVZ12_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ12.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ14.Focus()
        End If
    End Sub

    Private Sub NVZ14_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ14.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ16.Focus()
        End If
    End Sub

    Private Sub NVZ16_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ16.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ18.Focus()
        End If
    End Sub

    Private Sub NVZ18_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ18.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ20.Focus()
        End If
    End Sub

    Private Sub NVZ20_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ20.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ22.Focus()
        End If
    End Sub

    Private Sub NVZ22_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ22.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ25.Focus()
        End If
    End Sub

    Private Sub NVZ25_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ25.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ27.Focus()
        End If
    End Sub

    Private Sub NVZ27_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ27.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ28.Focus()
        End If
    End Sub

    Private Sub NVZ28_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ28.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ29.Focus()
        End If
    End Sub

    Private Sub NVZ29_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ29.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ30.Focus()
        End If
    End Sub

    Private Sub NVZ30_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ30.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ33.Focus()
        End If
    End Sub

    Private Sub NVZ33_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ33.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ34.Focus()
        End If
    End Sub

    Private Sub NVZ34_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ34.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ37.Focus()
        End If
    End Sub

    Private Sub NVZ37_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ37.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ40.Focus()
        End If
    End Sub

    Private Sub NVZ40_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ40.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ43.Focus()
        End If
    End Sub

    Private Sub NVZ43_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ43.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ46.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This is the last recomputing step. NVZ47 and NVZ48 only pass focus on, so edits in them
    ''' trigger no recompute.
    ''' </summary>
    Private Sub NVZ46_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ46.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ_perskaiciuok()
            NVZ47.Focus()
        End If
    End Sub

    Private Sub NVZ47_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ47.KeyUp
        If e.KeyCode = Keys.Enter Then
            NVZ48.Focus()
        End If
    End Sub

    Private Sub NVZ48_KeyUp(sender As Object, e As KeyEventArgs) Handles NVZ48.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Wraps the chain back to the first box.
            NVZ1.Focus()
        End If
    End Sub

End Class

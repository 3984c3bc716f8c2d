' Keeps hectare copies of several area inputs and, on request, fills three summary panels (NVZ,
' NVM, NVK) from those hectares, the address and owner text, a coded list and a price table. Each
' area box's TextChanged handler first rewrites its paired box among R45 to R53 in hectares, then
' calls ekspl_ploto_skirt, aprib_plotu_skirt or both, so those routines see the updated hectare
' text. NVCB1_Click reads the R boxes back through ha_reiksme and sums them into the panel fields.
' It then calls each panel's recalculation routine. The click handler runs only after R59 and R57
' pass validation and the user confirms the overwrite.
Option Explicit On
Imports System.Math

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Square metres become hectares by dividing by 10000. CInt rounds first, so "12345.6" becomes
    ''' 12346 and shows as 1.2346. Empty or non-numeric text blanks R45, which ha_reiksme later
    ''' reads as 0. This is the only area box that calls both recalculation routines.
    ''' </summary>
    Private Sub miskas_TextChanged(sender As Object, e As EventArgs) Handles miskas.TextChanged
        If IsNumeric(miskas.Text) Then
            R45.Text = FormatNumber(CInt(miskas.Text) / 10000, 4, TriState.True)
        Else
            R45.Text = ""
        End If
        ekspl_ploto_skirt()
        aprib_plotu_skirt()
    End Sub
    ''' <summary>
    ''' Uses the same conversion as miskas but calls only ekspl_ploto_skirt. The boxes from keliai
    ''' through nenaudojama all follow this pattern and write R46 to R52 in turn.
    ''' </summary>
    Private Sub keliai_TextChanged(sender As Object, e As EventArgs) Handles keliai.TextChanged
        If IsNumeric(keliai.Text) Then
            R46.Text = FormatNumber(CInt(keliai.Text) / 10000, 4, TriState.True)
        Else
            R46.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    Private Sub uzstatyta_TextChanged(sender As Object, e As EventArgs) Handles uzstatyta.TextChanged
        If IsNumeric(uzstatyta.Text) Then
            R47.Text = FormatNumber(CInt(uzstatyta.Text) / 10000, 4, TriState.True)
        Else
            R47.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    Private Sub vandenys_TextChanged(sender As Object, e As EventArgs) Handles vandenys.TextChanged
        If IsNumeric(vandenys.Text) Then
            R48.Text = FormatNumber(CInt(vandenys.Text) / 10000, 4, TriState.True)
        Else
            R48.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    Private Sub zeldiniai_TextChanged(sender As Object, e As EventArgs) Handles zeldiniai.TextChanged
        If IsNumeric(zeldiniai.Text) Then
            R49.Text = FormatNumber(CInt(zeldiniai.Text) / 10000, 4, TriState.True)
        Else
            R49.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    Private Sub pelkes_TextChanged(sender As Object, e As EventArgs) Handles pelkes.TextChanged
        If IsNumeric(pelkes.Text) Then
            R50.Text = FormatNumber(CInt(pelkes.Text) / 10000, 4, TriState.True)
        Else
            R50.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    Private Sub pazeista_TextChanged(sender As Object, e As EventArgs) Handles pazeista.TextChanged
        If IsNumeric(pazeista.Text) Then
            R51.Text = FormatNumber(CInt(pazeista.Text) / 10000, 4, TriState.True)
        Else
            R51.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    Private Sub nenaudojama_TextChanged(sender As Object, e As EventArgs) Handles nenaudojama.TextChanged
        If IsNumeric(nenaudojama.Text) Then
            R52.Text = FormatNumber(CInt(nenaudojama.Text) / 10000, 4, TriState.True)
        Else
            R52.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    ''' <summary>
    ''' Unlike the other boxes, this one calls only aprib_plotu_skirt. NVCB1_Click never reads R53.
    ''' </summary>
    Private Sub nusausinta_TextChanged(sender As Object, e As EventArgs) Handles nusausinta.TextChanged
        If IsNumeric(nusausinta.Text) Then
            R53.Text = FormatNumber(CInt(nusausinta.Text) / 10000, 4, TriState.True)
        Else
            R53.Text = ""
        End If
        aprib_plotu_skirt()
    End Sub
    ''' <summary>
    ''' Both checks run before any prompt. A non-numeric R59 or a non-date R57 shows the error and
    ''' leaves every panel untouched. Any answer other than No goes ahead.
    ''' </summary>
    Private Sub NVCB1_Click(sender As Object, e As EventArgs) Handles NVCB1.Click
        If IsNumeric(R59.Text) And IsDate(R57.Text) Then
            If MsgBox("Ar tikrai nori įkelti pradinius duomenis?" & Chr(10) & "Esami duomenys bus pakeisti!", MsgBoxStyle.YesNo, "Perpėjimas!") <> MsgBoxResult.No Then
                Try
                    Dim antraste As String
                    Dim filtras As String
                    Dim reiksme120 As String = ""
                    Dim reiksme164 As String = ""
                    Dim reiksme115 As String = ""
                    Dim musukodas As Integer
                    Dim laukas = ""
                    Dim BesaikisFiltras As DataRow()
                    'antraste
                    antraste = adresas(R16.Text, R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
                    ' The heading suffix comes from R6 when R6 has text. Otherwise only a
                    ' 12-character R8 adds a suffix: a project number with the NumUpDown value
                    ' appended when that value is above zero (R8 and 2 give "R8-2"), or else kad.
                    ' Nr. through kadnr. Any other R8 length leaves the plain address.
                    If R6.Text.Length > 0 Then
                        antraste = antraste & ", proj. Nr. " & R6.Text
                    ElseIf R8.Text.Length = 12 Then
                        If NumUpDown_SklypaSkiria.Value > 0 Then
                            antraste = antraste & ", proj. Nr. " & R8.Text & "-" & NumUpDown_SklypaSkiria.Value.ToString
                        Else
                            antraste = antraste & ", kad. Nr. " & kadnr(R8.Text)
                        End If
                    End If
                    laukas = savininkai()
                    'tikrinam ListViewe laukus
                    reiksme115 = ""
                    reiksme120 = ""
                    reiksme164 = ""

                    ' Checks every ADATA row for code 120, 164 or 115 in column 1 and takes the
                    ' column 3 area in hectares. If a code appears more than once, the last
                    ' matching row wins. A row with a non-numeric code maps to 0 and matches
                    ' nothing.
                    For Each lvi As ListViewItem In ADATA.Items
                        If IsNumeric(lvi.SubItems(1).Text) Then
                            musukodas = CInt(lvi.SubItems(1).Text)
                        Else
                            musukodas = 0
                        End If
                        Select Case musukodas
                            Case 120
                                ' Code 120 is skipped whenever R36 starts with "995", so NVZ12 and
                                ' NVK29 then stay at 0.0000.
                                If (IsNumeric(lvi.SubItems(3).Text)) And Not (R36.Text.StartsWith("995")) Then
                                    ' Val reads the digits culture-independently, so 25000 becomes
                                    ' 2.5000.
                                    reiksme120 = FormatNumber(Val(lvi.SubItems(3).Text) / 10000, 4, TriState.True)
                                End If
                            Case 164
                                If IsNumeric(lvi.SubItems(3).Text) Then
                                    reiksme164 = FormatNumber(Val(lvi.SubItems(3).Text) / 10000, 4, TriState.True)
                                End If
                            Case 115
                                If IsNumeric(lvi.SubItems(3).Text) Then
                                    reiksme115 = FormatNumber(Val(lvi.SubItems(3).Text) / 10000, 4, TriState.True)
                                End If
                        End Select
                    Next


                    'PAZ.NVZ
                    NVZ1.Text = laukas
                    NVZ2.Text = antraste
                    ' An empty box reads as 0, so hectare fields that were never filled
                    ' count as zero in the sums.
                    NVZ4.Text = FormatNumber(ha_reiksme(R42.Text) + ha_reiksme(R43.Text) + ha_reiksme(R44.Text) + ha_reiksme(R46.Text) + ha_reiksme(R47.Text), 4, TriState.True)
                    ' NVZ4 and NVZ5 together cover R42 to R44 and R46 to R52. R45 goes separately
                    ' to NVZ25.
                    NVZ5.Text = FormatNumber(ha_reiksme(R48.Text) + ha_reiksme(R49.Text) + ha_reiksme(R50.Text) + ha_reiksme(R51.Text) + ha_reiksme(R52.Text), 4, TriState.True)
                    NVZ6.Text = R59.Text
                    ' This matches price rows whose range includes the score at both ends. The
                    ' score goes into the filter in invariant form, and it passed IsNumeric above.
                    Dim nb As String = CDbl(NVZ6.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    filtras = "nuo_NB <= " & nb & " AND iki_NB >= " & nb

                    BesaikisFiltras = Zkada_dbDataSet.NB_kaina.Select(filtras, Nothing, DataViewRowState.CurrentRows)
                    ' Only the first matching row is used. Its fourth column is divided by the
                    ' fixed 3.4528 and shown with two decimals and no digit grouping. With no
                    ' match, NVZ7 keeps the text it already had, and NVK11 later copies that same
                    ' earlier value.
                    If BesaikisFiltras.Length > 0 Then NVZ7.Text = FormatNumber(BesaikisFiltras(0)(3) / 3.4528, 2, , , TriState.False)
                    NVZ25.Text = FormatNumber(ha_reiksme(R45.Text), 4, TriState.True)
                    ' The defaults are written first, so a code missing from ADATA shows 0.0000
                    ' rather than a figure from an earlier load.
                    NVZ12.Text = "0.0000"
                    NVZ14.Text = "0.0000"
                    NVZ16.Text = "0.0000"
                    If reiksme120.Length > 0 Then NVZ12.Text = reiksme120
                    If reiksme164.Length > 0 Then NVZ14.Text = reiksme164
                    If reiksme115.Length > 0 Then NVZ16.Text = reiksme115
                    NVZ47.Text = "matininkas"
                    NVZ48.Text = I10.Text
                    ' The three panels each get R34 with their own suffix: .6 here, .9 for NVM and
                    ' .12 for NVK.
                    NVZ49.Text = R34.Text & ".6"
                    'PAZ.NVM
                    NVM1.Text = laukas
                    NVM2.Text = antraste
                    ' NVM splits the same areas differently: R48 to R52 here, R46 plus R47 in
                    ' NVM177, and R42 to R44 in NVM197.
                    NVM170.Text = FormatNumber(ha_reiksme(R48.Text) + ha_reiksme(R49.Text) + ha_reiksme(R50.Text) + ha_reiksme(R51.Text) + ha_reiksme(R52.Text), 4, TriState.True)
                    NVM177.Text = FormatNumber(ha_reiksme(R46.Text) + ha_reiksme(R47.Text), 4, TriState.True)
                    NVM195.Text = "0.0000"
                    If reiksme115.Length > 0 Then NVM195.Text = reiksme115
                    NVM197.Text = FormatNumber(ha_reiksme(R42.Text) + ha_reiksme(R43.Text) + ha_reiksme(R44.Text), 4, TriState.True)
                    NVM206.Text = "matininkas"
                    NVM207.Text = I10.Text
                    NVM208.Text = R34.Text & ".9"
                    'PAZ.NVK
                    NVK1.Text = laukas
                    NVK2.Text = antraste
                    NVK4.Text = FormatNumber(ha_reiksme(R42.Text) + ha_reiksme(R43.Text) + ha_reiksme(R44.Text) + ha_reiksme(R46.Text) + ha_reiksme(R47.Text), 4, TriState.True)
                    ' NVK5 leaves out R48, which NVK6 holds alone, so NVK5 plus NVK6 equals NVZ5.
                    NVK5.Text = FormatNumber(ha_reiksme(R49.Text) + ha_reiksme(R50.Text) + ha_reiksme(R51.Text) + ha_reiksme(R52.Text), 4, TriState.True)
                    NVK6.Text = FormatNumber(ha_reiksme(R48.Text), 4, TriState.True)
                    NVK10.Text = R59.Text
                    ' This must stay after the NVZ7 assignment, because it copies the price
                    ' computed there.
                    NVK11.Text = NVZ7.Text
                    NVK41.Text = FormatNumber(ha_reiksme(R45.Text), 4, TriState.True)
                    NVK29.Text = "0.0000"
                    NVK31.Text = "0.0000"
                    NVK33.Text = "0.0000"
                    If reiksme120.Length > 0 Then NVK29.Text = reiksme120
                    If reiksme164.Length > 0 Then NVK31.Text = reiksme164
                    If reiksme115.Length > 0 Then NVK33.Text = reiksme115
                    NVK52.Text = "matininkas"
                    NVK53.Text = I10.Text
                    NVK54.Text = R34.Text & ".12"

                    ' Recalculation runs only after every input field of all three panels has been
                    ' set.
                    NVZ_perskaiciuok()
                    NVM_perskaiciuok()
                    NVK_perskaiciuok()

                Catch ex As Exception
                    ' Fields written before the failure keep their new values. The message shows
                    ' the full exception text.
                    MsgBox("Klaida užpildant nominalios vertės žiniaraščius " & ex.ToString & "!", , "Klaida!")
                End Try
            End If
        Else
            MsgBox("Duomenys neperduoti! Pasitikrink našumo balą ir datą 'Pagr. duom. 2' kortelėje.", , "Klaida!")
        End If
    End Sub
    ''' <summary>
    ''' Parses with the current culture. Its default number styles accept thousands separators,
    ''' which FormatNumber may add, so under an en-US culture "1,234.5000" reads back as 1234.5.
    ''' Invalid or empty text returns 0 instead of throwing.
    ''' </summary>
    Private Function ha_reiksme(tekstas As String) As Double
        Dim rezultatas As Double
        If Double.TryParse(tekstas, rezultatas) Then Return rezultatas
        Return 0
    End Function
End Class

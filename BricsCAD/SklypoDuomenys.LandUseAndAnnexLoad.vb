' Converts square-metre land-use areas typed into the form into hectare texts and, on a button
' click, fills three nominal-value statement sheets (Nos. 1, 2 and 4) from the plot data. Each
' land-use box's TextChanged handler writes its hectare text into a matching R box and then calls
' a shared recalculation routine. The click handler reads those hectare boxes back through
' ha_reiksme and collects building and split-off areas from the ADATA list. It also looks up a row
' in the NB_kaina table by the value in R59, then calls the three sheet recalculation routines.
Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed data set whose NB_kaina table supplies the per-value price row read in NVCB1_Click.
    ''' </summary>
    Friend WithEvents Zkada_dbDataSet As Global.ZKADA.ZKada_DbDataSet
    Friend WithEvents NVM177 As System.Windows.Forms.TextBox
    Friend WithEvents NVM170 As System.Windows.Forms.TextBox
    Friend WithEvents nenaudojama As System.Windows.Forms.TextBox
    Friend WithEvents nusausinta As System.Windows.Forms.TextBox
    Friend WithEvents pazeista As System.Windows.Forms.TextBox
    Friend WithEvents pelkes As System.Windows.Forms.TextBox
    Friend WithEvents zeldiniai As System.Windows.Forms.TextBox
    Friend WithEvents vandenys As System.Windows.Forms.TextBox
    Friend WithEvents R16 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Divides the square-metre value by 10000 and shows it in R48 with four decimals and digit
    ''' grouping, so 12345 becomes 1.2345. CInt rounds a fractional entry to a whole number first.
    ''' Empty or non-numeric text clears R48, and the recalculation call runs either way.
    ''' </summary>
    Private Sub vandenys_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsNumeric(vandenys.Text) Then
            R48.Text = FormatNumber(CInt(vandenys.Text) / 10000, 4, TriState.True)
        Else
            R48.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    
    ''' <summary>
    ''' Same square-metre to hectare conversion as vandenys_TextChanged, written into R49.
    ''' </summary>
    Private Sub zeldiniai_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsNumeric(zeldiniai.Text) Then
            R49.Text = FormatNumber(CInt(zeldiniai.Text) / 10000, 4, TriState.True)
        Else
            R49.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    
    ''' <summary>
    ''' Same conversion, written into R50.
    ''' </summary>
    Private Sub pelkes_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsNumeric(pelkes.Text) Then
            R50.Text = FormatNumber(CInt(pelkes.Text) / 10000, 4, TriState.True)
        Else
            R50.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    
    ''' <summary>
    ''' Same conversion, written into R51.
    ''' </summary>
    Private Sub pazeista_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsNumeric(pazeista.Text) Then
            R51.Text = FormatNumber(CInt(pazeista.Text) / 10000, 4, TriState.True)
        Else
            R51.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    
    ''' <summary>
    ''' Same conversion, written into R52.
    ''' </summary>
    Private Sub nenaudojama_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsNumeric(nenaudojama.Text) Then
            R52.Text = FormatNumber(CInt(nenaudojama.Text) / 10000, 4, TriState.True)
        Else
            R52.Text = ""
        End If
        ekspl_ploto_skirt()
    End Sub
    
    ''' <summary>
    ''' Same conversion into R53, but it calls aprib_plotu_skirt instead of ekspl_ploto_skirt.
    ''' </summary>
    Private Sub nusausinta_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsNumeric(nusausinta.Text) Then
            R53.Text = FormatNumber(CInt(nusausinta.Text) / 10000, 4, TriState.True)
        Else
            R53.Text = ""
        End If
        aprib_plotu_skirt()
    End Sub
    
    Private Sub NVCB1_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' R59 must be numeric and R57 a date before anything is filled; the numeric check also
        ' lets the later CDbl(NVZ6.Text) succeed.
        If IsNumeric(R59.Text) And IsDate(R57.Text) Then
            ' With a Yes/No box, only Yes gets past this test.
            If MsgBox("Ar tikrai nori įkelti pradinius duomenis?" & vbLf & "Esami duomenys bus pakeisti!", MsgBoxStyle.YesNo, "Perpėjimas!") <> MsgBoxResult.No Then
                
                Try
                    Dim adr As String = funkcijos.adresas(R16.Text, R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
                    ' A project number in R6 takes priority. Otherwise a 12-character R8 adds
                    ' either a project number with the spinner value as suffix or a cadastral
                    ' number. In every other case the address has no suffix.
                    If R6.Text.Length > 0 Then
                        adr = adr & ", proj. Nr. " & R6.Text
                    ElseIf R8.Text.Length = 12 Then
                        If NumUpDown_SklypaSkiria.Value > 0 Then
                            adr = adr & ", proj. Nr. " & R8.Text & "-" & NumUpDown_SklypaSkiria.Value.ToString()
                        Else
                            adr = adr & ", kad. Nr. " & funkcijos.kadnr(R8.Text)
                        End If
                        
                    End If
                    Dim savin As String = savininkai()
                    Dim Dalijimas_kitas_sklypas As String = ""
                    Dim Statinys1 As String = ""
                    Dim Statinys2 As String = ""
                    
                    
                    ' Column 1 holds a numeric code and column 3 an area in square metres, which
                    ' is converted to hectares. If several rows share a code, the last one wins.
                    For Each lvi As ListViewItem In ADATA.Items
                        Dim itm As Integer = 0
                        ' A non-numeric code stays 0, which matches no Case below.
                        If IsNumeric(lvi.SubItems(1).Text) Then itm = lvi.SubItems(1).Text
                        Select Case itm
                            Case 120
                                ' When R36 starts with "995", a code-120 row is ignored and
                                ' Statinys1 stays empty.
                                If IsNumeric(lvi.SubItems(3).Text) And Not R36.Text.StartsWith("995") Then 'Sklypas skiriamas ir statinys toje pačioje dalyje; statinio vertę skirti pagrindiniame sklype
                                    'Statinys1
                                    Statinys1 = FormatNumber(Val(lvi.SubItems(3).Text) / 10000, 4, TriState.True)
                                End If
                            Case 164
                                If IsNumeric(lvi.SubItems(3).Text) Then
                                    'Statinys2
                                    Statinys2 = FormatNumber(Val(lvi.SubItems(3).Text) / 10000, 4, TriState.True)
                                End If
                            Case 115
                                If IsNumeric(lvi.SubItems(3).Text) Then
                                    Dalijimas_kitas_sklypas = FormatNumber(Val(lvi.SubItems(3).Text) / 10000, 4, TriState.True)
                                End If
                        End Select
                    Next
                    'Žiniaraštis Nr. 1
                    NVZ1.Text = savin
                    NVZ2.Text = adr
                    ' The sums read the already-formatted hectare texts; an empty box reads as 0.
                    NVZ4.Text = FormatNumber(ha_reiksme(R42.Text) + ha_reiksme(R43.Text) + ha_reiksme(R44.Text) + ha_reiksme(R46.Text) + ha_reiksme(R47.Text), 4, TriState.True)
                    ' Sums the five hectare boxes filled by the TextChanged handlers; the grouping
                    ' separators they add still parse, because Double.TryParse allows thousands
                    ' separators.
                    NVZ5.Text = FormatNumber(ha_reiksme(R48.Text) + ha_reiksme(R49.Text) + ha_reiksme(R50.Text) + ha_reiksme(R51.Text) + ha_reiksme(R52.Text), 4, TriState.True)
                    NVZ6.Text = R59.Text
                    ' The number is rewritten with invariant formatting because the DataTable
                    ' filter expression expects a dot decimal separator.
                    Dim nb As String = CDbl(NVZ6.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    ' Matches the row whose nuo_NB..iki_NB range contains the value, inclusive at
                    ' both ends.
                    Dim paieika As String = "nuo_NB <= " & nb & " AND iki_NB >= " & nb

                    'Perkeliame duomenis iš Nb_kaina lenteles:
                    Dim MyRows() As DataRow = Zkada_dbDataSet.NB_kaina.Select(paieika, Nothing, DataViewRowState.CurrentRows)
                    If MyRows.Length > 0 Then  'kai visas sklypas skiriamas formuoja žiniaraštį jį paimdamas iš ataskaitos formavimo metu
                        ' Column 3 of the first match is divided by 3.4528 and shown with two
                        ' decimals and no grouping. With no match, NVZ7 keeps its earlier text,
                        ' which NVK11 then copies.
                        NVZ7.Text = FormatNumber(MyRows(0)(3) / 3.4528, 2,,, TriState.False)
                    End If
                    NVZ25.Text = FormatNumber(ha_reiksme(R45.Text), 4, TriState.True)
                    ' Defaults of zero are replaced only when the ADATA loop found a matching row.
                    NVZ12.Text = "0.0000"
                    NVZ14.Text = "0.0000"
                    NVZ16.Text = "0.0000"
                    If Statinys1.Length > 0 Then NVZ12.Text = Statinys1
                    If Statinys2.Length > 0 Then NVZ14.Text = Statinys2
                    If Dalijimas_kitas_sklypas.Length > 0 Then NVZ16.Text = Dalijimas_kitas_sklypas
                    NVZ47.Text = "matininkas"
                    NVZ48.Text = I10.Text
                    ' Each sheet gets R34 plus its own suffix: .6 here, .9 for sheet 2 and .12 for
                    ' sheet 4.
                    NVZ49.Text = R34.Text & ".6"

                    'Žiniaraštis Nr. 2

                    NVM1.Text = savin
                    NVM2.Text = adr
                    ' Same sum as NVZ5.
                    NVM170.Text = FormatNumber(ha_reiksme(R48.Text) + ha_reiksme(R49.Text) + ha_reiksme(R50.Text) + ha_reiksme(R51.Text) + ha_reiksme(R52.Text), 4, TriState.True)
                    NVM177.Text = FormatNumber(ha_reiksme(R46.Text) + ha_reiksme(R47.Text), 4, TriState.True)
                    NVM195.Text = "0.0000"
                    If Dalijimas_kitas_sklypas.Length > 0 Then NVM195.Text = Dalijimas_kitas_sklypas
                    NVM197.Text = FormatNumber(ha_reiksme(R42.Text) + ha_reiksme(R43.Text) + ha_reiksme(R44.Text), 4, TriState.True)
                    NVM206.Text = "matininkas"
                    NVM207.Text = I10.Text
                    NVM208.Text = R34.Text & ".9"

                    'Žiniaraštis Nr. 4
                    NVK1.Text = savin
                    NVK2.Text = adr
                    NVK4.Text = FormatNumber(ha_reiksme(R42.Text) + ha_reiksme(R43.Text) + ha_reiksme(R44.Text) + ha_reiksme(R46.Text) + ha_reiksme(R47.Text), 4, TriState.True)
                    ' Unlike NVZ5, this sum leaves out R48, which goes alone into NVK6.
                    NVK5.Text = FormatNumber(ha_reiksme(R49.Text) + ha_reiksme(R50.Text) + ha_reiksme(R51.Text) + ha_reiksme(R52.Text), 4, TriState.True)
                    NVK6.Text = FormatNumber(ha_reiksme(R48.Text), 4, TriState.True)
                    NVK10.Text = R59.Text
                    ' Copies the price figure computed for sheet 1, so it must be set after NVZ7.
                    NVK11.Text = NVZ7.Text
                    NVK41.Text = FormatNumber(ha_reiksme(R45.Text), 4, TriState.True)
                    NVK29.Text = "0.0000"
                    NVK31.Text = "0.0000"
                    NVK33.Text = "0.0000"
                    If Statinys1.Length > 0 Then NVK29.Text = Statinys1 'Statinys1
                    If Statinys2.Length > 0 Then NVK31.Text = Statinys2 'Statinys2
                    If Dalijimas_kitas_sklypas.Length > 0 Then NVK33.Text = Dalijimas_kitas_sklypas
                    NVK52.Text = "matininkas"
                    NVK53.Text = I10.Text
                    NVK54.Text = R34.Text & ".12"
                    
                    ' The recalculation routines run only after every input field of all three
                    ' sheets has been set.
                    NVZ_perskaiciuok()
                    NVM_perskaiciuok()
                    NVK_perskaiciuok()
                Catch ex As Exception
                    ' Any failure shows the full exception text. Fields already filled before the
                    ' failure keep their new values.
                    MsgBox("Klaida užpildant nominalios vertės žiniaraščius " & ex.ToString & "!", MsgBoxStyle.OkOnly, "Klaida!")
                End Try

            End If
        Else    'neįvedė naudojimo spec. tikslo ir žemės ūkio naudmenų
            ' Shown when R59 is not numeric or R57 is not a date.
            MsgBox("Duomenys neperduoti! Pasitikrink našumo balą ir datą 'Pagr. duom. 2' kortelėje.", MsgBoxStyle.OkOnly, "Klaida!")
        End If
    End Sub
    ''' <summary>
    ''' Parses with the current culture and returns 0 for empty or unparseable text, so a blank
    ''' hectare box adds nothing to a sum.
    ''' </summary>
    Private Function ha_reiksme(tekstas As String) As Double
        Dim rezultatas As Double
        If Double.TryParse(tekstas, rezultatas) Then Return rezultatas
        Return 0
    End Function
End Class

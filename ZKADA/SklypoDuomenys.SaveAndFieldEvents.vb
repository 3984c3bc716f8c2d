Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    Private Sub F1_Click(sender As Object, e As EventArgs) Handles F1.Click
        ' Slot N holds the text of control "RN", so the array bound of 76 limits which R controls
        ' are saved.
        Dim SarasoString(76) As String
        Dim GB7 = GroupBox7.Controls
        Dim GB12 = GroupBox12.Controls
        Dim GB13 = GroupBox13.Controls
        Dim GB17 = GroupBox17.Controls
        Dim GB18 = GroupBox18.Controls
        Dim GB19 = GroupBox19.Controls
        Dim GB20 = GroupBox20.Controls
        ' ControlCollection returns Nothing for a name that is not a direct child of that box. So
        ' only one box normally supplies a slot, and if a name did occur in several boxes, the
        ' later box in this order would win.
        For pr = 0 To UBound(SarasoString)
            If Not IsNothing(GB7("R" & pr)) Then
                SarasoString(pr) = GB7("R" & pr).Text
            End If
            If Not IsNothing(GB12("R" & pr)) Then
                SarasoString(pr) = GB12("R" & pr).Text
            End If
            If Not IsNothing(GB13("R" & pr)) Then
                SarasoString(pr) = GB13("R" & pr).Text
            End If
            If Not IsNothing(GB17("R" & pr)) Then
                SarasoString(pr) = GB17("R" & pr).Text
            End If
            If Not IsNothing(GB18("R" & pr)) Then
                SarasoString(pr) = GB18("R" & pr).Text
            End If
            If Not IsNothing(GB19("R" & pr)) Then
                SarasoString(pr) = GB19("R" & pr).Text
            End If
            If Not IsNothing(GB20("R" & pr)) Then
                SarasoString(pr) = GB20("R" & pr).Text
            End If
            ' R69 is read directly rather than through the boxes, so slot 69 is filled wherever
            ' that control sits.
            If pr = 69 Then
                SarasoString(pr) = R69.Text
            End If
            ' Slots 25, 28 and 75 are overwritten with "T" or "N" from checkboxes, and slots 73
            ' and 76 with spin-box values. This happens after the box lookups, so these sources
            ' take precedence.
            If pr = 25 Then
                If ChkBoxNaudojimoPlanas.Checked Then
                    SarasoString(25) = "T"
                Else
                    SarasoString(25) = "N"
                End If
            End If
            If pr = 28 Then
                If ChkBox_YraViensedis.Checked Then
                    SarasoString(28) = "T"
                Else
                    SarasoString(28) = "N"
                End If
            End If
            If pr = 73 Then
                SarasoString(73) = NumUpDown_RA.Value.ToString
            End If
            If pr = 75 Then
                If ChkBox_ProjIPlape.Checked Then
                    SarasoString(75) = "T"
                Else
                    SarasoString(75) = "N"
                End If
            End If
            If pr = 76 Then
                SarasoString(76) = NumUpDown_SklypaSkiria.Value.ToString
            End If
        Next
        XrecordValdymas.saveriba(MyCommands.ribosID, "riba", SarasoString)
        ' The savivaldybe row is updated only when a municipality was chosen in R15. Slots 60 and
        ' 17–20 are copied into it in memory only; nothing here writes the dataset back.
        If savivaldybesID > 0 Then
            Zkada_dbDataSet.savivaldybe.FindByID(savivaldybesID).Zemetvarkos_skyrius = SarasoString(60)
            Zkada_dbDataSet.savivaldybe.FindByID(savivaldybesID).Patikrino_pareigos = SarasoString(17)
            Zkada_dbDataSet.savivaldybe.FindByID(savivaldybesID).Patikrino_VP = SarasoString(18)
            Zkada_dbDataSet.savivaldybe.FindByID(savivaldybesID).Suderino_pareigos = SarasoString(19)
            Zkada_dbDataSet.savivaldybe.FindByID(savivaldybesID).Suderino_VP = SarasoString(20)
        End If
        XrecordValdymas.SavePolylineVertexToXrecord()
        ''Nuostatu 6 priedo irasymas i Autocad faila
        Dim Priedas6(49) As String
        ' Slot 0 is fixed to "1" and slots 1–49 come from controls NVZ1..NVZ49 on TabPage12. Any
        ' control that is missing leaves Nothing in its slot.
        Priedas6(0) = "1"
        For pr = 1 To UBound(Priedas6)
            If Not IsNothing(TabPage12.Controls("NVZ" & pr)) Then
                Priedas6(pr) = TabPage12.Controls("NVZ" & pr).Text
            End If
        Next
        XrecordValdymas.save_6priedas(Priedas6)
        ''Nuostatu 9 priedo irasymas i Autocad faila
        Dim Priedas9(209) As String
        ' Same layout as the NVZ array: fixed "1" in slot 0, then NVM1..NVM209 from TabPage13.
        Priedas9(0) = "1"
        For pr = 1 To UBound(Priedas9)
            If Not IsNothing(TabPage13.Controls("NVM" & pr)) Then
                Priedas9(pr) = TabPage13.Controls("NVM" & pr).Text
            End If
        Next
        XrecordValdymas.save_9priedas(Priedas9)
        ''Nuostatu 12 priedo irasymas i Autocad faila
        Dim Priedas12(54) As String
        ' Fixed "1" in slot 0, then NVK1..NVK54 from TabPage14.
        Priedas12(0) = "1"
        For pr = 1 To UBound(Priedas12)
            If Not IsNothing(TabPage14.Controls("NVK" & pr)) Then
                Priedas12(pr) = TabPage14.Controls("NVK" & pr).Text
            End If
        Next
        XrecordValdymas.save_12priedas(Priedas12)
        ''Skaiciavimu irasymas i Autocad faila
        Dim Sk(11) As String
        ' Fixed "1" in slot 0, then SK1..SK11 from TabPage15.
        Sk(0) = "1"
        For pr = 1 To UBound(Sk)
            If Not IsNothing(TabPage15.Controls("SK" & pr)) Then
                Sk(pr) = TabPage15.Controls("SK" & pr).Text
            End If
        Next
        XrecordValdymas.save_skaiciavimai(Sk)
        ''Matininko duomenu irasymas i Autocad faila
        Dim M(18) As String
        ' The integer 1 is stored as the string "1", matching slot 0 of the other arrays.
        M(0) = 1
        Dim GB1 = GB_Mat1.Controls
        Dim GB2 = GB_Mat2.Controls
        Dim GB3 = GB_Mat3.Controls
        For pr = 1 To UBound(M)
            ' Slot 1 is the I1 checkbox as "T"/"N". Slots 2–18 come from controls named I2..I18 in
            ' any of the three GB_Mat boxes.
            If pr = 1 Then
                If I1.Checked Then
                    M(pr) = "T"
                Else
                    M(pr) = "N"
                End If
            Else
                If Not IsNothing(GB1("I" + pr.ToString())) Then
                    M(pr) = GB1("I" + pr.ToString()).Text
                End If
                If Not IsNothing(GB2("I" + pr.ToString())) Then
                    M(pr) = GB2("I" + pr.ToString()).Text
                End If
                If Not IsNothing(GB3("I" + pr.ToString())) Then
                    M(pr) = GB3("I" + pr.ToString()).Text
                End If
            End If
        Next
        XrecordValdymas.save_matininkas(M)
        ' The path is empty when GeneruotFailoKelia lacks any required part, so callers of
        ' NaujoFailoKelias must handle "".
        MyCommands.NaujoFailoKelias = GeneruotFailoKelia()
        MyCommands.IssaugotiKaip = IssaugotiKaip.Checked
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds
    ''' "&lt;dir&gt;\(&lt;yyyy-MM-dd&gt;_&lt;H&gt;.&lt;m&gt;)_&lt;address&gt;_&lt;plan&gt;_&lt;name&gt;\&lt;name&gt;-&lt;year&gt;.dwg".
    ''' Every part must be non-empty, otherwise it returns "". Hour and minute are not zero-padded,
    ''' so 9:05 gives "9.5".
    ''' </summary>
    Private Function GeneruotFailoKelia()
        Dim Atn As String = ""
        ' The base directory is taken from the Layer column of settings row 25.
        Dim skaiciavimodir As String = MyCommands.ZKadaDB.nustatymai.FindByID(25).Layer
        Dim planoNumeris$ = R72.Text
        planoNumeris = funkcijos.pakeistLTraides(planoNumeris)
        Dim objektoKodas$ = R8.Text
        Dim objektoPav$ = R6.Text
        Dim objektoAdresas$ = ""
        ' An address is built only when R15 and R14 are filled and at least one of R13, R12 or R11
        ' is filled.
        If R15.Text.Length > 0 And R14.Text.Length > 0 And (R13.Text.Length > 0 Or R12.Text.Length > 0 Or R11.Text.Length > 0) Then
            objektoAdresas = funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, "", ChkBox_YraViensedis.Checked)
            objektoAdresas = funkcijos.pakeistLTraides(objektoAdresas)
        End If
        Dim failoPav$ = ""
        ' The name is the R8 code, or "code_name" when R6 is also filled. A name without a code
        ' yields no file name, and so no path.
        If objektoKodas.Length > 0 Then
            failoPav = objektoKodas
            If objektoPav.Length > 0 Then
                failoPav = objektoKodas & "_" & objektoPav
            End If
        End If
        If objektoAdresas.Length > 0 And planoNumeris.Length > 0 And skaiciavimodir.Length > 0 And failoPav.Length > 0 Then
            Dim datadir$ = Date.Today.Year.ToString("0000") + "-" + Date.Today.Month.ToString("00") + "-" + Date.Today.Day.ToString("00")
            Dim lausdatadir$ = TimeOfDay.Hour.ToString & "." & TimeOfDay.Minute.ToString
            Atn = skaiciavimodir & "\" & "(" & datadir & "_" & lausdatadir & ")_" & objektoAdresas & "_" & planoNumeris & "_" & failoPav & "\" & failoPav & "-" & Date.Today.Year.ToString & ".dwg"
        End If
        Return Atn
    End Function
    ''' <summary>
    ''' With R2 "X", R64 empty (treated as "1") and a spin value of 2, the three labels become
    ''' "X(1.2)k", "X(1.2)a" and "X(1.2)s". An empty R2 leaves the previous labels untouched.
    ''' </summary>
    Private Sub R2_R64_textchange(sender As Object, e As EventArgs) Handles R2.TextChanged, R64.TextChanged, NumUpDown_SklypaSkiria.ValueChanged
        If R2.Text.Length > 0 Then
            Dim Kiekis$
            If R64.Text.Length = 0 Then
                Kiekis = "1"
            Else
                Kiekis = R64.Text
            End If
            R34.Text = R2.Text & "(" & Kiekis & "." & NumUpDown_SklypaSkiria.Value.ToString & ")k"
            R31.Text = R2.Text & "(" & Kiekis & "." & NumUpDown_SklypaSkiria.Value.ToString & ")a"
            R4.Text = R2.Text & "(" & Kiekis & "." & NumUpDown_SklypaSkiria.Value.ToString & ")s"
        End If
    End Sub

    Private Sub R2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles R2.SelectedIndexChanged
        If R2.SelectedIndex > -1 Then
            ' SelectedValue is the row ID bound to the list. R71 keeps its old text when the row
            ' has no date.
            Dim ID% = R2.SelectedValue
            Dim SutartiesRow As ZKada_DbDataSet.sutartisRow
            SutartiesRow = Zkada_dbDataSet.sutartis.FindByID(ID)
            If Not SutartiesRow.IsDataNull Then
                R71.Text = SutartiesRow.Data
            End If
        End If
    End Sub

    Private Sub R41_SelectedIndexChanged(sender As Object, e As EventArgs) Handles R41.SelectedIndexChanged
        If R41.SelectedIndex > -1 Then
            Dim ID% = R41.SelectedValue
            Dim jd As ZKada_DbDataSet.juridinis_dokumentasRow = Zkada_dbDataSet.juridinis_dokumentas.FindByID(ID)
            R39.Text = ""
            ' R39 is cleared first, so a null date leaves it empty.
            R40.Text = ""
            R68.Text = ""
            ' Each of the three fields is filled only from a non-null column, so stale values from
            ' a previous selection never survive.
            If Not jd.IsDataNull Then
                R39.Text = jd.Data
            End If
            If Not jd.IsTipasNull Then
                R40.Text = jd.Tipas
            End If
            If Not jd.IsPareigosNull Then
                R68.Text = jd.Pareigos
            End If
        End If
    End Sub

    Private Sub R15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles R15.SelectedIndexChanged
        Dim i% = R15.SelectedIndex
        If i > -1 Then
            ' When item 0 is chosen before any municipality was set, the binding is refreshed and
            ' the locality and address fields are cleared.
            If i = 0 And savivaldybesID = 0 Then
                SavivaldybeBindingSource.ResetItem(0)
                clear_kad_kmmsb()
            End If
            savivaldybesID = R15.SelectedValue
            ' The flag stays True until Keiciasi_duomenys resets it.
            pasikeitesavivaldybe = True
            ' R26 is rebuilt as an empty choice plus three fixed notes, two of which embed the
            ' currently selected R15 text.
            R26.Items.Clear()
            R26.Items.Add("")
            R26.Items.Add("Pastaba. Žymint inžinerinius tinklus panaudota " & R15.Text & " medžiaga")
            R26.Items.Add("Pastaba. Žemės sklypo plane pažymėtų inžinerinių tinklų padėtis nustatyta kadastrinių matavimų metu")
            R26.Items.Add("Pastaba. Inžineriniai tinklai žemės sklypo plane pažymėti pagal " & R15.Text & " medžiagą ir kartografuojant kadastrinių matavimų metu")
        End If
    End Sub

    Private Sub A1_KeyUp(sender As Object, e As KeyEventArgs) Handles A1.KeyUp
        If e.KeyCode = Keys.Enter Then
            Try
                ' The code is placed into the filter unquoted, so the entered text is evaluated as
                ' an expression. Text that does not form a valid filter raises an exception, which
                ' the Catch reports.
                Dim selection As String = "Kodas = " + A1.Text
                Dim sortOrder As String = "ID"
                Dim foundRows() As DataRow
                foundRows = Zkada_dbDataSet.apribojimas.Select(selection, sortOrder, DataViewRowState.CurrentRows)
                ' The first match in ID order supplies column 2 to A2. No match clears A2, while a
                ' null column 2 leaves A2 unchanged.
                If foundRows.Length > 0 Then
                    If Not IsDBNull(foundRows(0)(2)) Then
                        A2.Text = foundRows(0)(2)
                    End If
                Else
                    A2.Text = ""
                End If
            Catch ex As SystemException
                MsgBox("Neteisingai užpildyta kodo reikšmė " & A1.Text & "!", MsgBoxStyle.OkOnly, "Klaida!")
            End Try
            ' Focus moves to A3 after the lookup whether it succeeded, matched nothing or failed.
            A3.Focus()
        End If
    End Sub

    Private Sub A2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles A2.SelectedIndexChanged
        If A2.SelectedIndex > -1 Then
            Dim ID% = A2.SelectedValue
            Dim drRow As ZKada_DbDataSet.apribojimasRow
            drRow = Zkada_dbDataSet.apribojimas.FindByID(ID)
            If Not drRow.IsKodasNull Then
                A1.Text = drRow.Kodas
            End If
        End If
    End Sub

    Private Sub T1_KeyUp(sender As Object, e As KeyEventArgs) Handles T1.KeyUp
        If e.KeyCode = Keys.Enter Then
            Try
                ' Unlike the A1 lookup, the code is quoted here, so it is compared as text.
                Dim selection As String = "Kodas = '" + T1.Text + "'"
                Dim sortOrder As String = "ID"
                Dim foundRows() As DataRow
                foundRows = Zkada_dbDataSet.servitutas.Select(selection, sortOrder, DataViewRowState.CurrentRows)
                If foundRows.Length > 0 Then
                    If Not IsDBNull(foundRows(0)(2)) Then
                        T2.Text = foundRows(0)(2)
                    End If
                Else
                    T2.Text = ""
                End If
            Catch ex As SystemException
                MsgBox("Neteisingai užpildyta kodo reikšmė " & T1.Text & "!", MsgBoxStyle.OkOnly, "Klaida!")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Keeps T1 in step with a servitutas chosen in T2, the reverse of the T1 lookup.
    ''' </summary>
    Private Sub T2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles T2.SelectedIndexChanged
        If T2.SelectedIndex > -1 Then
            Dim ID% = T2.SelectedValue
            Dim srRow As ZKada_DbDataSet.servitutasRow
            srRow = Zkada_dbDataSet.servitutas.FindByID(ID)
            If Not srRow.IsKodasNull Then
                T1.Text = srRow.Kodas
            End If
        End If
    End Sub

    Private Sub R8_Leave(sender As Object, e As EventArgs) Handles R8.Leave
        kadastro_numeriai()
    End Sub

    Private Sub R8_KeyUp(sender As Object, e As KeyEventArgs) Handles R8.KeyUp
        ' Runs only for a four-character numeric entry. The first locality of the selected
        ' municipality whose Vietoves_Nr equals the text fills R7, and no match clears R7.
        If IsNumeric(R8.Text) And R8.Text.Length = 4 Then
            Dim VietNum$ = R8.Text
            Dim SavivID% = R15.SelectedValue
            Dim surasta As Boolean = False
            ' With no municipality selected R7 is left as it is.
            If SavivID > 0 Then
                Dim Kadastrorlar As ZKada_DbDataSet.kadastro_vietoveRow() = Zkada_dbDataSet.savivaldybe.FindByID(SavivID).Getkadastro_vietoveRows
                For Each kadastroVietove As ZKada_DbDataSet.kadastro_vietoveRow In Kadastrorlar
                    If kadastroVietove.Vietoves_Nr = VietNum Then
                        R7.Text = kadastroVietove.Kadastro_vietove
                        surasta = True
                        Exit For
                    End If
                Next
                If Not surasta Then
                    R7.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub R10_Leave(sender As Object, e As EventArgs) Handles R10.Leave, R11.Leave, R12.Leave, R13.Leave, R14.Leave, R15.Leave
        ' R11, R12 and R13 are mutually exclusive: leaving one of them non-empty clears the other
        ' two, so the address builder in GeneruotFailoKelia sees at most one of them.
        If sender.name = "R13" And sender.text <> "" Then
            R12.Text = ""
            R11.Text = ""
        End If
        If sender.name = "R12" And sender.text <> "" Then
            R11.Text = ""
            R13.Text = ""
        End If
        If sender.name = "R11" And sender.text <> "" Then
            R12.Text = ""
            R13.Text = ""
        End If
        ' Both address refreshes run on leaving any of R10–R15, even when nothing was cleared.
        GretimybiuSavininkaiAdresai()
        SavininkuGyvVietAdresai()
    End Sub
    Public Sub clear_kad_kmmsb()
        R7.Text = ""
        R8.Text = ""
        R11.Text = ""
        R12.Text = ""
        R13.Text = ""
        R63.Text = ""
        ' Selections are reset as well as text, so the combos do not keep pointing at a row from
        ' the previous municipality.
        R7.SelectedIndex = -1
        R11.SelectedIndex = -1
        R12.SelectedIndex = -1
        R13.SelectedIndex = -1
        R63.SelectedIndex = -1
    End Sub
    Private Sub R63_SelectedIndexChanged(sender As Object, e As EventArgs) Handles R63.SelectedIndexChanged
        Dim sav_bendr_id As Integer = R63.SelectedValue
        ' A null field clears its text box, as in R41_SelectedIndexChanged.
        If sav_bendr_id > 0 Then
            ' Each lookup repeats FindByID for the same ID. A value of 0 or less (no selection)
            ' leaves the three fields unchanged.
            If Not IsDBNull(Zkada_dbDataSet.sodininku_bendrija.FindByID(sav_bendr_id).Item("JD_data")) Then
                R39.Text = Zkada_dbDataSet.sodininku_bendrija.FindByID(sav_bendr_id).JD_data
            Else
                R39.Text = ""
            End If
            If Not IsDBNull(Zkada_dbDataSet.sodininku_bendrija.FindByID(sav_bendr_id).Item("JD_tipas")) Then
                R40.Text = Zkada_dbDataSet.sodininku_bendrija.FindByID(sav_bendr_id).JD_tipas
            Else
                R40.Text = ""
            End If
            If Not IsDBNull(Zkada_dbDataSet.sodininku_bendrija.FindByID(sav_bendr_id).Item("JD_numeris")) Then
                R41.Text = Zkada_dbDataSet.sodininku_bendrija.FindByID(sav_bendr_id).JD_numeris
            Else
                R41.Text = ""
            End If
        End If
    End Sub

    Private Sub R7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles R7.SelectedIndexChanged
        ' Selecting a locality writes its number into R8, the reverse of the R8_KeyUp lookup.
        If Not IsNothing(R7.SelectedValue) Then
            R8.Text = Zkada_dbDataSet.kadastro_vietove.FindByID(R7.SelectedValue).Vietoves_Nr
        End If
    End Sub

    Private Sub Keiciasi_duomenys(sender As Object, e As EventArgs) Handles R45.Leave, R50.Leave, R51.Leave, R52.Leave, R56.Leave, R59.Leave, nenaudojama.Leave, pazeista.Leave, pelkes.Leave, miskas.Leave, R0.TextChanged
        ' Any edit of these fields marks the municipality as no longer freshly changed.
        pasikeitesavivaldybe = False
        ' The recalculation runs only when R59 is numeric and differs from NVZ6. Because NVZ6
        ' holds R59 rounded to one decimal, an entry like "45.27" differs again on each event and
        ' recalculates.
        If NVZ6.Text <> R59.Text AndAlso IsNumeric(R59.Text) Then
            NVZ6.Text = FormatNumber(R59.Text, 1, TriState.True, TriState.UseDefault, TriState.UseDefault)
            NVK10.Text = NVZ6.Text
            ' The value is written with the invariant culture so the filter always uses a dot
            ' decimal separator. For example, NVZ6 "45,3" in a comma culture becomes "45.3", and
            ' the filter then selects rows where nuo_NB <= 45.3 <= iki_NB.
            Dim nb As String = CDbl(NVZ6.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Dim selection As String = "nuo_NB <= " & nb & " AND iki_NB >= " & nb
            Dim foundRows() As DataRow
            foundRows = Zkada_dbDataSet.NB_kaina.Select(selection, Nothing, DataViewRowState.CurrentRows)
            If foundRows.Length > 0 Then
                ' Column 3 of the first matching row is divided by 3.4528 and shown with two
                ' decimals and no grouping. With no match NVZ7 keeps its previous value, which is
                ' still copied to NVK11.
                NVZ7.Text = FormatNumber(foundRows(0)(3) / 3.4528, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If
            NVK11.Text = NVZ7.Text
            NVZ_perskaiciuok()
            NVK_perskaiciuok()
        End If
        ' The area check runs on every call, whether or not the NVZ values were recalculated.
        plotu_paklaida()
    End Sub

    Private Sub R30_TextChanged(sender As Object, e As EventArgs) Handles R30.TextChanged, R30.SelectedIndexChanged
        ' K4 always holds exactly one item mirroring R30's current text.
        K4.Items.Clear()
        K4.Items.Add(R30.Text)
    End Sub

    Private Sub SK6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SK6.SelectedIndexChanged, SK1.TextChanged, SK11.TextChanged
        plotu_paklaida()
    End Sub

    Private Sub R32_TextChanged(sender As Object, e As EventArgs) Handles R32.TextChanged
        If R32.Text.Length > 0 Then
            ' SK1 is refreshed only for a non-empty R32, so clearing R32 keeps the last value
            ' listed.
            SK1.Items.Clear()
            SK1.Items.Add(R32.Text)
        End If
    End Sub

    ''' <summary>
    ''' Compares the entered area with the area in SK1 and writes the difference to SK7, the allowed
    ''' error to SK8, and the verdict to SK9 (index 1 when the difference exceeds the allowed
    ''' error). Nothing is computed until SK6 has a selection.
    ''' </summary>
    Private Sub plotu_paklaida()
        Dim karto As Integer = SK6.SelectedValue
        If karto > 0 Then
            Dim koeficientas As Single
            Dim m2 As Integer
            Dim plotasha As Single
            If IsNumeric(SK1.Text) Then ''Turi but ploto reiksme sklype
                ' SK1 is converted to a whole number, then to hectares rounded to four places:
                ' 12345 gives 1.2345.
                m2 = SK1.Text ''Kvadratiniai metrai
                plotasha = Math.Round(m2 / 10000, 4) '' Hektarai
            End If
            Dim ra = 0
            If IsNumeric(R0.Text) Then ''Surasytas ribu plotas su sklypo skyriumi
                ' R0 and SK11 are summed. With R0 12300 and SK11 empty against SK1 12345, SK7
                ' shows 45.
                ra = R0.Text
            End If
            If IsNumeric(SK11.Text) Then ''Sklypo kelmynu plotas
                ra = ra + CInt(SK11.Text)
            End If
            ''Rezultato ploto reikme
            Dim mabs As Integer = Math.Abs(ra - m2)
            SK7.Text = mabs.ToString

            ''Raskim ploto paklaidos koeficienta
            Dim ObDd = Zkada_dbDataSet.kartografine_medziaga.FindByID(karto).Getploto_paklaidos_koeficientaiRows
            Dim pko As ZKada_DbDataSet.ploto_paklaidos_koeficientaiRow
            Dim suras As Boolean = False
            Dim beplkoef As Single = plotasha
            Dim kart As Integer = 0
            ' Two passes at most. The first tries the four-decimal hectares against each range. If
            ' no range matches, the value is rounded to one decimal (1.2345 becomes 1.2) and tried
            ' once more, which catches values falling between range bounds.
            Do
                For Each pko In ObDd
                    If beplkoef >= pko.Plotas_nuo And beplkoef <= pko.Plotas_iki Then
                        koeficientas = pko.Koeficientas
                        suras = True
                        Exit For
                    End If
                Next
                If suras Then
                    Exit Do
                End If
                kart += 1
                beplkoef = Math.Round(beplkoef, 1)
            Loop While kart = 1
            ' After the warning the coefficient stays 0, so the allowed error computes as 0.
            If Not suras Then
                MsgBox("Nerastas ploto paklaidos skaičiavimo koeficientas!", MsgBoxStyle.OkOnly, "Perspėjimas!")
            End If

            ''Apskaiciuojam leistina ploto paklaida
            Dim bepaklaida As Integer
            ' For karto 9 the error is linear in square metres. Otherwise it is coefficient × √ha
            ' × 10000; a coefficient of 0.002 with 1.2345 ha gives about 22, so a difference of 45
            ' sets SK9 to index 1.
            If karto <> 9 Then
                bepaklaida = Math.Round(koeficientas * Math.Sqrt(Math.Max(plotasha, 0.0F)) * 10000, 0)
            Else
                bepaklaida = Math.Round(koeficientas * m2, 0)
            End If


            SK8.Text = bepaklaida.ToString
            If bepaklaida < mabs Then
                SK9.SelectedIndex = 1
            Else
                SK9.SelectedIndex = 0
            End If
        End If
    End Sub

    Public Sub kadastro_numeriai()
        If R8.Text <> "" Then
            Dim numeris = funkcijos.kadnr(R8.Text)
            Dim ieskoma As String = ":"
            Dim poz As Integer = InStr(numeris, ieskoma, CompareMethod.Text)
            If poz > 0 Then
                ' Left keeps everything up to and including the first colon, so "AB:CD" becomes
                ' "AB:".
                numeris = Microsoft.VisualBasic.Left(numeris, poz)
            End If

            G2.Items.Clear()
            G2.Items.Add(numeris)
            ' R9 is offered the raw R8 text plus "-".
            R9.Items.Clear()
            R9.Items.Add(R8.Text)
            R9.Items.Add("-")
        End If
    End Sub

    ''' <summary>
    ''' Returns the outer boundary's area minus the areas of the inner boundaries in
    ''' RibuIsiterpusiuID. Each area is rounded before subtracting, so 1000.4 and 200.6 give 1000 −
    ''' 201 = 799.
    ''' </summary>
    Public Function SklypoPlotas() As Double
        Dim NPlotas As System.Double = 0
        Dim Plotas As System.Double
        ''Sklypo ploto apskaiciavimas
        Dim Trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Using (Trans)
            Dim Pl As Polyline
            Dim Obj As Object
            Pl = Trans.GetObject(MyCommands.ribosID, OpenMode.ForRead)
            Plotas = Math.Round(Pl.Area, 0)
            For Each Obj In MyCommands.RibuIsiterpusiuID
                Dim OB_id As ObjectId = Obj
                Pl = Trans.GetObject(OB_id, OpenMode.ForRead)
                NPlotas = NPlotas + Math.Round(Pl.Area, 0)
            Next
            ' The objects are only read, and the commit ends the transaction before Using disposes
            ' it.
            Trans.Commit()
        End Using
        Plotas = Plotas - NPlotas
        Return Plotas
    End Function

End Class

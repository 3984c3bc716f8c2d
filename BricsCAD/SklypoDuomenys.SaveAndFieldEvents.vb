' Gathers what the user typed or picked on the form into fixed-size string arrays and hands each
' array to a save routine, then closes the form. Most array slots are filled by looking up a
' control named by a prefix and the slot number, so a control's name decides where its text lands.
' The remaining handlers keep related fields consistent while the user edits: they look up rows in
' the Zkada_dbDataSet tables, copy codes and names between paired controls, and rebuild dropdown
' lists. They also recompute the allowed area error, build the output drawing path, and measure
' the parcel area from polylines in the working drawing.
Option Explicit On

Imports CustomControls
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Partial Public Class SklypoDuomenys
    Inherits Form

    ''' <summary>
    ''' Runs the saves in a fixed order: boundary data, then the savivaldybe row, polyline vertices,
    ''' the NVZ, NVM, NVK and SK arrays, and the matininkas data. Only after all of these does it
    ''' store the new file path and the save-as choice on MyCommands and close the form.
    ''' </summary>
    Private Sub F1_Click(sender As Object, e As EventArgs)

        'UNG Riba//////////////////////////////////////////////////////////
        Dim strs(76) As String

        Dim c_GB7 As Control.ControlCollection = GroupBox7.Controls
        Dim c_GB12 As Control.ControlCollection = GroupBox12.Controls
        Dim c_GB13 As Control.ControlCollection = GroupBox13.Controls
        Dim c_GB17 As Control.ControlCollection = GroupBox17.Controls
        Dim c_GB18 As Control.ControlCollection = GroupBox18.Controls
        Dim c_GB19 As Control.ControlCollection = GroupBox19.Controls
        Dim c_GB20 As Control.ControlCollection = GroupBox20.Controls
        ' The group boxes are checked in a fixed order, so if two boxes hold a control with the
        ' same name, the later box's text wins.
        For strk As Integer = 0 To UBound(strs)
            If Not IsNothing(c_GB7("R" & strk)) Then
                strs(strk) = c_GB7("R" & strk).Text
            End If
            If Not IsNothing(c_GB12("R" & strk)) Then
                strs(strk) = c_GB12("R" & strk).Text
            End If
            If Not IsNothing(c_GB13("R" & strk)) Then
                strs(strk) = c_GB13("R" & strk).Text
            End If
            If Not IsNothing(c_GB17("R" & strk)) Then
                strs(strk) = c_GB17("R" & strk).Text
            End If
            If Not IsNothing(c_GB18("R" & strk)) Then
                strs(strk) = c_GB18("R" & strk).Text
            End If
            If Not IsNothing(c_GB19("R" & strk)) Then
                strs(strk) = c_GB19("R" & strk).Text
            End If
            If Not IsNothing(c_GB20("R" & strk)) Then
                strs(strk) = c_GB20("R" & strk).Text
            End If
            ' These fixed indexes are set after the group box lookups and override them. Slot 69
            ' reads R69 directly, checkboxes give "T" or "N", and the numeric boxes give their
            ' value as text.
            If strk = 69 Then
                strs(strk) = R69.Text
            End If
            If strk = 25 Then
                If ChkBoxNaudojimoPlanas.Checked Then
                    strs(25) = "T"
                Else
                    strs(25) = "N"
                End If

            End If

            If strk = 28 Then
                If ChkBox_YraViensedis.Checked Then
                    strs(28) = "T"
                Else : strs(28) = "N"
                End If
            End If
            If strk = 73 Then
                strs(73) = NumUpDown_RA.Value.ToString
            End If
            If strk = 75 Then
                If ChkBox_ProjIPlape.Checked Then
                    strs(75) = "T"
                Else : strs(75) = "N"
                End If
            End If
            If strk = 76 Then
                strs(76) = NumUpDown_SklypaSkiria.Value.ToString
            End If

        Next
        ' saveriba receives the finished array before slots 60 and 17 to 20 are copied into the
        ' savivaldybe row below.
        Call saveriba(MyCommands.ribosID, "riba", strs)
        ' Runs only when a savivaldybe has been selected, because R15_SelectedIndexChanged is what
        ' sets savivaldybesID.
        If savivaldybesID > 0 Then
            Zkada_dbDataSet.savivaldybe.FindByID(savivaldybesID).Zemetvarkos_skyrius = strs(60)
            Zkada_dbDataSet.savivaldybe.FindByID(savivaldybesID).Patikrino_pareigos = strs(17)
            Zkada_dbDataSet.savivaldybe.FindByID(savivaldybesID).Patikrino_VP = strs(18)
            Zkada_dbDataSet.savivaldybe.FindByID(savivaldybesID).Suderino_pareigos = strs(19)
            Zkada_dbDataSet.savivaldybe.FindByID(savivaldybesID).Suderino_VP = strs(20)
        End If
        Call SavePolylineVertexToXrecord()

        '//////////////////////////////////////////////////////////////////////////////////////
        'NVZ/////////////////////////////////////////////////////////////
        Dim strs_nvz(49) As String
        ' Slot 0 of each of these arrays is always "1" and is never read from a control, so each
        ' loop starts at 1.
        strs_nvz(0) = "1"

        Dim c_Pg12 As Control.ControlCollection = TabPage12.Controls
        For strk As Integer = 1 To UBound(strs_nvz)
            If Not IsNothing(c_Pg12("NVZ" & strk)) Then
                strs_nvz(strk) = c_Pg12("NVZ" & strk).Text
            End If
        Next
        Call save_6priedas(strs_nvz)

        'NVM //////////////////////////////////////////////////////////
        Dim strs_nvm(209) As String
        strs_nvm(0) = "1"

        Dim c_Pg13 As Control.ControlCollection = TabPage13.Controls
        For strk As Integer = 1 To UBound(strs_nvm)
            If Not IsNothing(c_Pg13("NVM" & strk)) Then
                strs_nvm(strk) = c_Pg13("NVM" & strk).Text
            End If
        Next
        Call save_9priedas(strs_nvm)

        'NVK//////////////////////////////////////////////////////////
        Dim strs_nvk(54) As String
        strs_nvk(0) = "1"

        Dim c_Pg14 As Control.ControlCollection = TabPage14.Controls
        For strk As Integer = 1 To UBound(strs_nvk)
            If Not IsNothing(c_Pg14("NVK" & strk)) Then
                strs_nvk(strk) = c_Pg14("NVK" & strk).Text
            End If
        Next
        Call save_12priedas(strs_nvk)

        'Skaiciavimai//////////////////////////////////////////////////
        Dim strs_sk(11) As String
        strs_sk(0) = "1"

        Dim c_Pg15 As Control.ControlCollection = TabPage15.Controls
        For strk As Integer = 1 To UBound(strs_sk)
            If Not IsNothing(c_Pg15("SK" & strk)) Then
                strs_sk(strk) = c_Pg15("SK" & strk).Text
            End If
        Next
        Call save_skaiciavimai(strs_sk)

        'Matininkai/////////////////////////////////////////////////////
        Dim strs_mat(18) As String
        ' The integer 1 becomes the string "1" through implicit conversion.
        strs_mat(0) = 1
        Dim c_GB_mat1 As Control.ControlCollection = GB_Mat1.Controls
        Dim c_GB_mat2 As Control.ControlCollection = GB_Mat2.Controls
        Dim c_GB_mat3 As Control.ControlCollection = GB_Mat3.Controls

        For strk As Integer = 1 To UBound(strs_mat)
            ' Slot 1 is the I1 checkbox as "T" or "N". Every other slot comes from the I-named
            ' controls in the three GB_Mat boxes, and the last box that has the control wins.
            If strk = 1 Then
                If I1.Checked Then
                    strs_mat(1) = "T"
                Else
                    strs_mat(1) = "N"
                End If
            Else
                If Not IsNothing(c_GB_mat1("I" & strk.ToString)) Then
                    strs_mat(strk) = c_GB_mat1("I" & strk.ToString).Text
                End If

                If Not IsNothing(c_GB_mat2("I" & strk.ToString)) Then
                    strs_mat(strk) = c_GB_mat2("I" & strk.ToString).Text
                End If

                If Not IsNothing(c_GB_mat3("I" & strk.ToString)) Then
                    strs_mat(strk) = c_GB_mat3("I" & strk.ToString).Text
                End If
            End If
        Next
        Call save_matininkas(strs_mat)
        ' This may be an empty string when GeneruotFailoKelia lacks any of the parts it needs.
        MyCommands.NaujoFailoKelias = GeneruotFailoKelia()
        MyCommands.IssaugotiKaip = IssaugotiKaip.Checked
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the full .dwg path for the new drawing, or returns "" unless the folder, person
    ''' address, contract text and number are all non-empty. The folder comes from the Layer column
    ''' of nustatymai row 25.
    ''' </summary>
    Private Function GeneruotFailoKelia()
        Dim fn As String = ""
        Dim folder As String = MyCommands.ZKadaDB.nustatymai.FindByID(25).Layer
        Dim str3 As String = R72.Text ' Sutarties numeris//////////////////////////////
        str3 = pakeistLTraides(str3)
        Dim str4 As String = R8.Text ' kadastro numeris
        Dim str7 As String = R6.Text ' Kviestinis numeris
        Dim asmuo As String = ""
        ' The address is built only when R15 and R14 are filled and at least one of R13, R12 or
        ' R11 has text.
        If R15.Text.Length > 0 And R14.Text.Length > 0 And (R13.Text.Length > 0 Or
            R12.Text.Length > 0 Or R11.Text.Length > 0) Then 'Asmuo

            asmuo = adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, "", ChkBox_YraViensedis.Checked)
            asmuo = pakeistLTraides(asmuo)

        End If
        Dim numeris As String = ""
        ' The number is R8, plus "_" and R6 when R6 is filled. For example, R8 "1234" and R6 "56"
        ' give "1234_56", and with R6 empty it is just "1234".
        If str4.Length > 0 Then 'numeris
            numeris = str4
            If str7.Length > 0 Then
                numeris = numeris & "_" & str7
            End If

        End If


        If asmuo.Length > 0 And str3.Length > 0 And folder.Length > 0 And numeris.Length > 0 Then
            Dim data As String = (Date.Today.Year.ToString("0000")) & "-" & (Date.Today.Month.ToString("00")) & "-" & (Date.Today.Day.ToString("00"))
            ' Hour and minute are not zero-padded, so 9:05 gives "9.5". Year, month and day are
            ' padded to four, two and two digits.
            Dim Laikas As String = TimeOfDay.Hour.ToString & "." & TimeOfDay.Minute.ToString
            ' Each call produces its own subfolder, named from the date and time, the person, the
            ' contract and the number. Inside it, the file is named from the number and the
            ' current year.
            fn = folder & "\" & "(" & data & "_" & Laikas & ")" & "_" & asmuo & "_" & str3 & "_" & numeris & "\" & numeris & "-" & Date.Today.Year.ToString & ".dwg"
        End If
        Return fn
    End Function

    ''' <summary>
    ''' When R2 has text, rebuilds R34, R31 and R4 as R2, then "(suksesija.count)", then the suffix
    ''' k, a or s. With R2 "15", R64 empty and NumUpDown_SklypaSkiria at 2, R34 becomes "15(1.2)k".
    ''' </summary>
    Private Sub R2_R64_textchange(sender As Object, e As EventArgs)
        If R2.Text.Length > 0 Then
            Dim Suksesija As String
            If R64.Text.Length = 0 Then
                Suksesija = "1"
            Else : Suksesija = R64.Text
            End If
            R34.Text = R2.Text & "(" & Suksesija & "." & NumUpDown_SklypaSkiria.Value.ToString & ")k"
            R31.Text = R2.Text & "(" & Suksesija & "." & NumUpDown_SklypaSkiria.Value.ToString & ")a"
            R4.Text = R2.Text & "(" & Suksesija & "." & NumUpDown_SklypaSkiria.Value.ToString & ")s"
        End If
    End Sub

    ''' <summary>
    ''' Copies the Data value of the selected sutartis row into R71. When that value is null, R71
    ''' keeps whatever it held before.
    ''' </summary>
    Private Sub R2_SelectedIndexChanged(sender As Object, e As EventArgs)
        If R2.SelectedIndex > -1 Then
            Dim v As Integer
            v = R2.SelectedValue

            Dim drx As ZKada_DbDataSet.sutartisRow
            drx = Zkada_dbDataSet.sutartis.FindByID(v)
            If Not drx.IsDataNull Then
                R71.Text = drx.Data
            End If
        End If
    End Sub

    Private Sub R41_SelectedIndexChanged(sender As Object, e As EventArgs)
        If R41.SelectedIndex > -1 Then
            Dim v As Integer
            v = R41.SelectedValue
            Dim dry As ZKada_DbDataSet.juridinis_dokumentasRow
            dry = Zkada_dbDataSet.juridinis_dokumentas.FindByID(v)
            ' These three fields are cleared first, so values from a previously selected row do
            ' not remain when the new row has nulls.
            R39.Text = ""
            R40.Text = ""
            R68.Text = ""
            If Not dry.IsDataNull Then
                R39.Text = dry.Data
            End If
            If Not dry.IsTipasNull Then
                R40.Text = dry.Tipas
            End If
            If Not dry.IsPareigosNull Then
                R68.Text = dry.Pareigos
            End If
        End If
    End Sub

    Private Sub R15_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim i As Integer = R15.SelectedIndex
        If i > -1 Then
            ' When the first item is picked and no savivaldybe was chosen yet, the binding item is
            ' reset and the location fields are cleared.
            If i = 0 And savivaldybesID = 0 Then
                SavivaldybeBindingSource.ResetItem(0)
                clear_kad_kmmsb()
            End If
            ' Other handlers read savivaldybesID and the flag set on the next line. F1_Click uses
            ' savivaldybesID to decide whether to update the savivaldybe row.
            savivaldybesID = R15.SelectedValue
            pasikeitesavivaldybe = True

            ' Refills R26 with an empty first choice and three fixed notes, two of which embed the
            ' selected R15 text.
            R26.Items.Clear()
            R26.Items.Add("")
            R26.Items.Add("Pastaba. Žymint inžinerinius tinklus panaudota " & R15.Text & " medžiaga")
            R26.Items.Add("Pastaba. Žemės sklypo plane pažymėtų inžinerinių tinklų padėtis nustatyta kadastrinių matavimų metu")
            R26.Items.Add("Pastaba. Inžineriniai tinklai žemės sklypo plane pažymėti pagal " & R15.Text & " medžiagą ir kartografuojant kadastrinių matavimų metu")
        End If
    End Sub

    ''' <summary>
    ''' On Enter, finds the apribojimas row whose Kodas matches A1 and shows column 2 of the first
    ''' match, ordered by ID, in A2. When nothing matches, A2 is cleared.
    ''' </summary>
    Private Sub A1_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Try
                Dim expression As String
                ' The value is not quoted, so the filter expects a number. Other text can make
                ' Select throw, and the catch below turns that into a message.
                expression = "Kodas = " & A1.Text
                Dim sortOrder As String
                sortOrder = "ID"
                Dim drx() As DataRow
                drx = Zkada_dbDataSet.apribojimas.Select(expression, sortOrder, DataViewRowState.CurrentRows)
                If drx.Length > 0 Then
                    If Not IsDBNull(drx(0)(2)) Then

                        A2.Text = drx(0)(2)
                    End If

                Else
                    A2.Text = ""
                End If
            Catch ex As SystemException
                MsgBox("Neteisingai užpildyta kodo reikšmė " & A1.Text & "!", , "Klaida!")
            End Try
            ' Focus moves to A3 whether or not the lookup succeeded.
            A3.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Works in the opposite direction to A1_KeyUp: picking an item writes that row's Kodas back
    ''' into A1.
    ''' </summary>
    Private Sub A2_SelectedIndexChanged(sender As Object, e As EventArgs)
        If A2.SelectedIndex > -1 Then
            Dim i As Integer
            i = A2.SelectedValue
            Dim dra As ZKada_DbDataSet.apribojimasRow
            dra = Zkada_dbDataSet.apribojimas.FindByID(i)
            If Not dra.IsKodasNull Then
                A1.Text = dra.Kodas
            End If

        End If
    End Sub

    Private Sub T1_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Try
                Dim expression As String
                ' Unlike the A1 lookup, the code is quoted here, so it is compared as text. This
                ' handler does not move focus afterwards.
                expression = "Kodas = '" & T1.Text & "'"
                Dim sortOrder As String
                sortOrder = "ID"
                Dim drx() As DataRow
                drx = Zkada_dbDataSet.servitutas.Select(expression, sortOrder, DataViewRowState.CurrentRows)
                If drx.Length > 0 Then
                    If Not IsDBNull(drx(0)(2)) Then
                        T2.Text = drx(0)(2)
                    End If
                Else
                    T2.Text = ""

                End If
            Catch ex As SystemException
                MsgBox("Neteisingai užpildyta kodo reikšmė " & T1.Text & "!", , "Klaida!")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Picking a servitutas item writes its Kodas back into T1, which mirrors T1_KeyUp.
    ''' </summary>
    Private Sub T2_SelectedIndexChanged(sender As Object, e As EventArgs)
        If T2.SelectedIndex > -1 Then
            Dim i As Integer
            i = T2.SelectedValue
            Dim dre As ZKada_DbDataSet.servitutasRow
            dre = Zkada_dbDataSet.servitutas.FindByID(i)
            If Not dre.IsKodasNull Then
                T1.Text = dre.Kodas
            End If

        End If
    End Sub
    Private Sub R8_Leave(sender As Object, e As EventArgs)

        kadastro_numeriai()
    End Sub


    ''' <summary>
    ''' Only exactly four numeric characters trigger the lookup, for example "0123". The search
    ''' covers the kadastro_vietove child rows of the selected savivaldybe. R7 receives the first
    ''' matching name, or is cleared when none matches.
    ''' </summary>
    Private Sub R8_KeyUp(sender As Object, e As KeyEventArgs)
        If IsNumeric(R8.Text) And R8.Text.Length = 4 Then
            Dim vietove_Nr As String = R8.Text
            Dim savivaldybeID As Integer = R15.SelectedValue
            Dim isivardinta As Boolean = False
            If savivaldybeID > 0 Then
                For Each ROW As ZKada_DbDataSet.kadastro_vietoveRow In Zkada_dbDataSet.savivaldybe.FindByID(savivaldybeID).Getkadastro_vietoveRows
                    If ROW.Vietoves_Nr = vietove_Nr Then
                        R7.Text = ROW.Kadastro_vietove
                        isivardinta = True
                        Exit For
                    End If
                Next
                If Not isivardinta Then R7.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared leave handler for R11, R12 and R13, told apart by sender name. Typing into one clears
    ''' the other two, so at most one of them holds text. The address routines then run for every
    ''' sender.
    ''' </summary>
    Private Sub R10_Leave(sender As Object, e As EventArgs)
        If sender.name = "R13" And sender.text <> "" Then R12.Text = "" : R11.Text = ""
        If sender.name = "R12" And sender.text <> "" Then R11.Text = "" : R13.Text = ""
        If sender.name = "R11" And sender.text <> "" Then R12.Text = "" : R13.Text = ""
        GretimybiuSavininkaiAdresai()
        SavininkuGyvVietAdresai()
    End Sub

    ''' <summary>
    ''' Both the text and the selected index are cleared, so no stale selection shows through an
    ''' empty box.
    ''' </summary>
    Public Sub clear_kad_kmmsb()
        R7.Text = ""
        R8.Text = ""
        R11.Text = ""
        R12.Text = ""
        R13.Text = ""
        R63.Text = ""
        R7.SelectedIndex = -1
        R11.SelectedIndex = -1
        R12.SelectedIndex = -1
        R13.SelectedIndex = -1
        R63.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Copies the JD date, type and number of the selected sodininku_bendrija row into R39, R40 and
    ''' R41. Each null value clears its field.
    ''' </summary>
    Private Sub R63_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim ID As Integer = R63.SelectedValue
        If ID > 0 Then

            If Not Zkada_dbDataSet.sodininku_bendrija.FindByID(ID).IsJD_dataNull Then
                R39.Text = Zkada_dbDataSet.sodininku_bendrija.FindByID(ID).JD_data
            Else
                R39.Text = ""
            End If
            If Not Zkada_dbDataSet.sodininku_bendrija.FindByID(ID).IsJD_tipasNull Then
                R40.Text = Zkada_dbDataSet.sodininku_bendrija.FindByID(ID).JD_tipas
            Else
                R40.Text = ""
            End If
            If Not Zkada_dbDataSet.sodininku_bendrija.FindByID(ID).IsJD_numerisNull Then
                R41.Text = Zkada_dbDataSet.sodininku_bendrija.FindByID(ID).JD_numeris
            Else
                R41.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picking a kadastro vietove writes its number into R8, which is the reverse of the R8_KeyUp
    ''' lookup.
    ''' </summary>
    Private Sub R7_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Not IsNothing(R7.SelectedValue) Then
            R8.Text = Zkada_dbDataSet.kadastro_vietove.FindByID(R7.SelectedValue).Vietoves_Nr
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the NB-based prices only when R59 is numeric and differs from NVZ6. The area
    ''' error check below runs on every call.
    ''' </summary>
    Private Sub Keiciasi_duomenys(sender As Object, e As EventArgs)
        pasikeitesavivaldybe = False
        If NVZ6.Text <> R59.Text AndAlso IsNumeric(R59.Text) Then
            NVZ6.Text = FormatNumber(R59.Text, 1, TriState.True, TriState.UseDefault, TriState.UseDefault)


            NVK10.Text = NVZ6.Text
            Dim expression As String
            ' R59 is rounded to one decimal, away from zero, and written with the invariant
            ' culture so the filter always uses a dot separator. For example, 7.26 becomes "7.3".
            Dim nb As String = Math.Round(CDbl(R59.Text), 1, MidpointRounding.AwayFromZero).ToString(System.Globalization.CultureInfo.InvariantCulture)
            expression = "nuo_NB <= " & nb & " AND iki_NB >= " & nb
            Dim drr() As DataRow
            drr = Zkada_dbDataSet.NB_kaina.Select(expression, Nothing, DataViewRowState.CurrentRows)
            If drr.Length > 0 Then
                ' Column 3 of the first NB_kaina row whose range contains the value is divided by
                ' 3.4528 and shown with two decimals and no digit grouping.
                NVZ7.Text = FormatNumber(drr(0)(3) / 3.4528, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If
            ' NVK11 copies NVZ7 even when no row matched, so it then repeats the earlier NVZ7
            ' text.
            NVK11.Text = NVZ7.Text
            NVZ_perskaiciuok()
            NVK_perskaiciuok()
        End If
        plotu_paklaida()
    End Sub

    ''' <summary>
    ''' K4 always holds exactly one item, the current R30 text.
    ''' </summary>
    Private Sub R30_TextChanged(sender As Object, e As EventArgs)
        K4.Items.Clear()
        K4.Items.Add(R30.Text)
    End Sub

    Private Sub SK6_SelectedIndexChanged(sender As Object, e As EventArgs)
        plotu_paklaida()
    End Sub


    ''' <summary>
    ''' SK1 is refilled only when R32 has text, so clearing R32 leaves the old item in place.
    ''' </summary>
    Private Sub R32_TextChanged(sender As Object, e As EventArgs)
        If R32.Text.Length > 0 Then
            SK1.Items.Clear()
            SK1.Items.Add(R32.Text)
        End If

    End Sub
    ''' <summary>
    ''' Compares the measured area difference with the allowed error for the map material chosen in
    ''' SK6. It does nothing while no material is selected.
    ''' </summary>
    Private Sub plotu_paklaida()
        Dim koeficientas As Single
        Dim paklaidos_suma As Single
        Dim plotas_AC As Integer
        Dim plotas_suskaiciuotas_AC As Integer
        Dim kartografine_medziaga As Integer = SK6.SelectedValue
        If kartografine_medziaga > 0 Then
            If IsNumeric(SK1.Text) Then
                plotas_AC = SK1.Text
                ' The SK1 area is divided by 10000 and rounded to four decimals. For example,
                ' 12345 gives 1.2345.
                paklaidos_suma = Math.Round(plotas_AC / 10000, 4)
            End If
            If IsNumeric(R0.Text) Then
                plotas_suskaiciuotas_AC = R0.Text
            End If
            If IsNumeric(SK11.Text) Then
                plotas_suskaiciuotas_AC = plotas_suskaiciuotas_AC + CType(SK11.Text, Integer)
            End If

            ' SK7 shows the absolute difference between SK1 and the sum of R0 and SK11.
            Dim skirtumas As Integer = Math.Abs(plotas_suskaiciuotas_AC - plotas_AC)
            SK7.Text = skirtumas.ToString
            Dim paklaida_duomenys As ZKada_DbDataSet.ploto_paklaidos_koeficientaiRow

            Dim rowList As ZKada_DbDataSet.ploto_paklaidos_koeficientaiRow() = Zkada_dbDataSet.kartografine_medziaga.FindByID(kartografine_medziaga).Getploto_paklaidos_koeficientaiRows()

            Dim koef = False
            Dim plotas As Single
            Dim visc As Integer = 0
            plotas = paklaidos_suma
            ' Takes the coefficient from the first row whose from-to range contains the value. If
            ' none does, it retries once with the value rounded to one decimal, for example 1.2345
            ' becoming 1.2. The loop therefore runs at most twice.
            Do
                For Each paklaida_duomenys In rowList
                    If plotas >= paklaida_duomenys.Plotas_nuo And plotas <= paklaida_duomenys.Plotas_iki Then
                        koeficientas = paklaida_duomenys.Koeficientas
                        koef = True
                        Exit For
                    End If
                Next

                If koef Then
                    Exit Do
                End If
                visc = visc + 1
                plotas = Math.Round(plotas, 1)
            Loop Until visc > 1
            ' With no coefficient found, koeficientas stays 0, so the allowed error computed below
            ' is 0.
            If Not koef Then
                MsgBox("Nerastas ploto paklaidos skaičiavimo koeficientas!", , "Perspėjimas!")
            End If
            Dim paklaida As Integer
            ' For material 9 the allowed error is the coefficient times the area itself. Otherwise
            ' it is the coefficient times the square root of the scaled area, times 10000. With
            ' 1.2345 and a coefficient of 0.05, that gives 0.05 × 1.1111 × 10000 ≈ 556.
            If kartografine_medziaga <> 9 Then
                paklaida = Math.Round(koeficientas * Math.Sqrt(Math.Max(paklaidos_suma, 0.0F)) * 10000, 0)
            Else
                paklaida = Math.Round(koeficientas * plotas_AC, 0)
            End If
            SK8.Text = paklaida.ToString
            ' SK9 is set to index 1 when the difference exceeds the allowed error, and to index 0
            ' otherwise.
            If paklaida < skirtumas Then

                SK9.SelectedIndex = 1
            Else
                SK9.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the kadnr result for R8 into G2 as its only item, cut off just after its first colon,
    ''' with the colon kept. R9 is refilled with R8's text and "-".
    ''' </summary>
    Public Sub kadastro_numeriai()
        If R8.Text <> "" Then
            Dim kad_numeris As String = kadnr(R8.Text)
            Dim vieta As Integer = InStr(kad_numeris, ":", CompareMethod.Text)
            If vieta > 0 Then kad_numeris = Strings.Left(kad_numeris, vieta)
            G2.Items.Clear()
            G2.Items.Add(kad_numeris)
            R9.Items.Clear()
            R9.Items.Add(R8.Text)
            R9.Items.Add("-")
        End If


    End Sub
    ''' <summary>
    ''' Takes the area of the boundary polyline and subtracts the areas of the polylines in
    ''' RibuIsiterpusiuID. Each area is rounded to a whole number before the subtraction. For
    ''' example, 1000.4 minus 120.6 and 30.2 gives 1000 − 121 − 30 = 849.
    ''' </summary>
    Public Function SklypoPlotas() As Double
        'Skaiciuojamas sklypo plotas atimant is jo ribu istrauku plota
        Dim plotas1 As Double
        ' Starts at 0, so an empty RibuIsiterpusiuID list returns the boundary area unchanged.
        Dim plotas2 As Double
        Dim myPolyline1 As Polyline
        Using trx1 As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            myPolyline1 = trx1.GetObject(MyCommands.ribosID, OpenMode.ForRead)
            plotas1 = Math.Round(myPolyline1.Area, 0)
            For Each IdR As ObjectId In MyCommands.RibuIsiterpusiuID
                myPolyline1 = trx1.GetObject(IdR, OpenMode.ForRead)
                plotas2 = plotas2 + Math.Round(myPolyline1.Area, 0)
            Next
            ' The transaction only reads objects and is committed once all areas have been taken.
            trx1.Commit()
        End Using

        plotas1 = plotas1 - plotas2
        Return plotas1
    End Function


End Class

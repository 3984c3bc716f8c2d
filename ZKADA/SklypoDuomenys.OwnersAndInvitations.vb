' Partial form code that edits a plot's owners and invitations, each kept as a numbered row under
' MyCommands.ribosID and shown in the SDATA and KVDATA lists. Double-clicking a list row copies
' its fields into the controls named S0…S22 or K0…K14, where the index in the name is the field's
' position in the row. The save buttons read those controls back in the same order, write the row
' and clear the form. After a write, the combo boxes derived from the lists are rebuilt, and
' SavininkaiAktui and KvietimoSavininkaiAktui turn the same rows into RA_dalyvis entries.
Imports ZKADA.funkcijos

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the owner row loaded by SDATA_MouseDoubleClick; an empty S0 means no row is open, so
    ''' nothing is written.
    ''' </summary>
    Private Sub SCB1_Click(sender As Object, e As EventArgs) Handles SCB1.Click
        'savininko įrašymas į db
        If S0.Text <> "" Then
            ' 23 slots, one per field index 0–22; an index with no S control in any of the three
            ' group boxes stays Nothing.
            Dim tempstr(22) As String
            ' The ControlCollection string indexer returns Nothing when no child has that name,
            ' which is why each box is tested before use; if a name existed in more than one box,
            ' the later box would win.
            Dim Q As Control.ControlCollection = Me.GroupBox2.Controls
            Dim Q1 As Control.ControlCollection = Me.GroupBox5.Controls
            Dim Q2 As Control.ControlCollection = Me.GroupBox6.Controls
            For i = 0 To UBound(tempstr)
                If Not IsNothing(Q("S" & i)) Then
                    tempstr(i) = Q("S" & i).Text
                    ' Clearing each field right after reading it leaves the form blank, so S0 is
                    ' empty again until the next row is loaded.
                    Q("S" & i).Text = ""
                End If
                If Not IsNothing(Q1("S" & i)) Then
                    tempstr(i) = Q1("S" & i).Text
                    Q1("S" & i).Text = ""
                End If
                If Not IsNothing(Q2("S" & i)) Then
                    tempstr(i) = Q2("S" & i).Text
                    Q2("S" & i).Text = ""
                End If
            Next
            ' S0 holds the row id, so it must parse as an integer here.
            XrecordValdymas.modifyDataRow(MyCommands.ribosID, "savininkas", CInt(tempstr(0)), tempstr)
            ' The rebuilds that follow depend on the refreshed SDATA: GalimiUzsakovai and
            ' SavininkuGyvVietAdresai both read its subitems.
            data_to_listview_control(SDATA, "savininkas")
            GretimybiuSavininkaiAdresai()
            GalimiUzsakovai()
            SavininkuGyvVietAdresai()
        End If
    End Sub
    ''' <summary>
    ''' Inverse of SCB1_Click: field i of the stored row goes to the control named "S" &amp; i in
    ''' whichever group box holds it.
    ''' </summary>
    Private Sub SDATA_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles SDATA.MouseDoubleClick
        If SDATA.Items.Count > 0 And SDATA.SelectedItems.Count > 0 Then
            ' The first column of SDATA holds the row id.
            Dim id As Integer = CInt(SDATA.SelectedItems.Item(0).Text)
            Dim tempArr As Array = XrecordValdymas.ReadDataRow(MyCommands.ribosID, "savininkas", id)

            Dim Q As Control.ControlCollection = Me.GroupBox2.Controls
            Dim Q1 As Control.ControlCollection = Me.GroupBox5.Controls
            Dim Q2 As Control.ControlCollection = Me.GroupBox6.Controls
            For i As Integer = 0 To UBound(tempArr)
                If Not IsNothing(Q("S" & i)) Then
                    Q("S" & i).Text = tempArr(i)
                End If
                If Not IsNothing(Q1("S" & i)) Then
                    Q1("S" & i).Text = tempArr(i)
                End If
                If Not IsNothing(Q2("S" & i)) Then
                    Q2("S" & i).Text = tempArr(i)
                End If
            Next
            S1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills R72 with names and R67 with their addresses, one pair per row of
    ''' SklypoSavininkaiIgaliotiniaiAdresai, so that index n in one box matches index n in the
    ''' other.
    ''' </summary>
    Public Sub GalimiUzsakovai()  'v37
        R67.Items.Clear()
        R72.Items.Clear()
        ' Both boxes get a blank first entry, so index 0 means nobody is chosen and the names and
        ' addresses that follow stay aligned.
        R72.Items.Add("")
        R67.Items.Add("")
        Dim adresasArray As Array = SklypoSavininkaiIgaliotiniaiAdresai()
        ' With no owners the function returns its unresized 1×1 array, whose cell is Nothing, so
        ' only the blank entries remain.
        If Not IsNothing(adresasArray(0, 0)) Then

            For ii = 0 To adresasArray.GetUpperBound(0)
                R72.Items.Add(adresasArray(ii, 0))
                R67.Items.Add(adresasArray(ii, 1))
            Next
        End If
    End Sub


    ''' <summary>
    ''' Returns an N×2 array of name and address: one row per owner, plus one row for the proxy
    ''' right after it.
    ''' </summary>
    Function SklypoSavininkaiIgaliotiniaiAdresai() As Array ' iškart sudeda į du masyvus vardai ir adresai
        'naudojama  GalimiUzsakovai(); - nauja 17.04.12

        Dim tempArr As String(,) = New String(0, 0) {}
        ' Counting pass: one slot per row with a name (2), a company (4) or a proxy (16), plus one
        ' more per row with a proxy. Two owners, one with a proxy, give indx = 2 and three rows.
        Dim indx As Integer = -1

        For Each lvi As ListViewItem In SDATA.Items
            ' Each SDATA item must have at least 19 subitems, because columns up to 18 are read
            ' below.
            If (lvi.SubItems(2).Text.Length > 0 Or lvi.SubItems(4).Text.Length > 0 Or lvi.SubItems(16).Text.Length > 0) Then indx += 1
            If (lvi.SubItems(16).Text.Length > 0) Then indx += 1 'jei yra įgaliotas asmuo
        Next

        If indx >= 0 Then
            ReDim tempArr(indx, 1) 'naujas fiksuotas dydis

            Dim tempIndx As Integer = 0
            For Each lvi As ListViewItem In SDATA.Items
                If ((lvi.SubItems(2).Text.Length > 0) Or (lvi.SubItems(4).Text.Length > 0) Or (lvi.SubItems(16).Text.Length > 0)) Then
                    Dim tempSTR As String = ""
                    If lvi.SubItems(4).Text.Length > 0 Then tempSTR = lvi.SubItems(4).Text
                    ' Column 2 is assigned after column 4, so a non-empty column 2 wins; a row
                    ' filled only through column 16 gets an empty name.
                    If lvi.SubItems(2).Text.Length > 0 Then tempSTR = lvi.SubItems(2).Text
                    tempArr(tempIndx, 0) = tempSTR
                    tempArr(tempIndx, 1) = "nėra adreso"
                    ' Column 17 is the owner's address and column 18 the proxy's; either falls
                    ' back to "nėra adreso". For example, 2="Jonas", 16="Petras", 17 empty and
                    ' 18="Vilnius g." give ("Jonas","nėra adreso") and then ("Petras","Vilnius
                    ' g.").
                    If lvi.SubItems(17).Text.Length > 0 Then tempArr(tempIndx, 1) = lvi.SubItems(17).Text

                    If lvi.SubItems(16).Text.Length > 0 Then 'jei yra įgaliotas asmuo
                        tempIndx += 1

                        tempArr(tempIndx, 0) = lvi.SubItems(16).Text
                        tempArr(tempIndx, 1) = "nėra adreso"
                        If lvi.SubItems(18).Text.Length > 0 Then tempArr(tempIndx, 1) = lvi.SubItems(18).Text
                    End If

                    tempIndx += 1
                End If

            Next
        End If

        Return tempArr
    End Function

    ''' <summary>
    ''' Both combo boxes get the same list of choices: first the plot's own address, then the
    ''' distinct non-empty column 17 and 18 addresses from SDATA.
    ''' </summary>
    Public Sub SavininkuGyvVietAdresai()
        'sklypo savininkų ir įgaliotų asmensų adresai užpildomi combobox'us S17 ir S18
        S17.Items.Clear()
        S18.Items.Clear()
        'galim sklypo gyv vietos adresai
        Dim gvadresas As String = funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        ' The plot address is added without a duplicate check, but the owner addresses are checked
        ' against it through FindStringExact.
        If gvadresas.Length > 0 Then
            S17.Items.Add(gvadresas)
            S18.Items.Add(gvadresas)

        End If
        For Each lvi As ListViewItem In SDATA.Items
            ' Rows with fewer than 18 subitems are skipped.
            If lvi.SubItems.Count >= 18 Then

                If (lvi.SubItems(17).Text.Length > 0) Then
                    If S17.FindStringExact(lvi.SubItems(17).Text) = -1 Then S17.Items.Add(lvi.SubItems(17).Text)
                    If S18.FindStringExact(lvi.SubItems(17).Text) = -1 Then S18.Items.Add(lvi.SubItems(17).Text)
                End If
                If lvi.SubItems(18).Text.Length > 0 Then
                    If S17.FindStringExact(lvi.SubItems(18).Text) = -1 Then S17.Items.Add(lvi.SubItems(18).Text)
                    If S18.FindStringExact(lvi.SubItems(18).Text) = -1 Then S18.Items.Add(lvi.SubItems(18).Text)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Joins the owners into one "; "-separated string: a row with a name (column 2) gives that
    ''' name, followed by ", įm. k. " and column 1 when column 1 is set; otherwise column 4, plus a
    ''' separate entry for column 6 when it is non-empty.
    ''' </summary>
    Public Function savininkai() As String
        Dim savininkaiTXT As String
        Dim savininkaiArray() As String = {}
        For Each lvi As ListViewItem In SDATA.Items
            ' The array grows by one slot per ListView item before its value is chosen.
            ReDim Preserve savininkaiArray(UBound(savininkaiArray) + 1)
            If (lvi.SubItems(2).Text.Length > 0) Then
                savininkaiArray(UBound(savininkaiArray)) = lvi.SubItems(2).Text
                If (lvi.SubItems(1).Text.Length > 0) Then savininkaiArray(UBound(savininkaiArray)) = savininkaiArray(UBound(savininkaiArray)) & ", įm. k. " & lvi.SubItems(1).Text
            Else
                savininkaiArray(UBound(savininkaiArray)) = lvi.SubItems(4).Text
                If (lvi.SubItems(6).Text.Length > 0) Then
                    ReDim Preserve savininkaiArray(UBound(savininkaiArray) + 1)
                    savininkaiArray(UBound(savininkaiArray)) = lvi.SubItems(6).Text
                End If

            End If
        Next
        savininkaiTXT = ""
        Dim i As Integer
        ' Only neighbouring duplicates are dropped: entries A, A, B give "A; B", but A, B, A give
        ' "A; B; A". An empty SDATA gives an empty loop and "".
        For i = LBound(savininkaiArray) To UBound(savininkaiArray)
            If i = LBound(savininkaiArray) Then
                savininkaiTXT = savininkaiArray(i)
            ElseIf savininkaiArray(i - 1) <> savininkaiArray(i) Then
                savininkaiTXT = savininkaiTXT & "; " & savininkaiArray(i)
            End If
        Next
        Return savininkaiTXT
    End Function

    ''' <summary>
    ''' Like savininkai, but entries are joined with ", " and each is followed by 30 spaces, which
    ''' leaves room after each name. Rows without a column 2 name take column 4 and column 6, each
    ''' followed by " įgaliotinis " and column 16 when that column is set.
    ''' </summary>
    Public Function savininku_eilute_parasams() As String
        Dim savininkaiTXT, tempSTR As String
        Dim savininkaiArray() As String = {}
        For Each lvi As ListViewItem In SDATA.Items
            ReDim Preserve savininkaiArray(UBound(savininkaiArray) + 1)
            If lvi.SubItems(2).Text <> "" Then
                savininkaiArray(UBound(savininkaiArray)) = lvi.SubItems(2).Text
            Else
                savininkaiArray(UBound(savininkaiArray)) = lvi.SubItems(4).Text
                If lvi.SubItems(16).Text.Length > 0 Then savininkaiArray(UBound(savininkaiArray)) = savininkaiArray(UBound(savininkaiArray)) & " įgaliotinis " & lvi.SubItems(16).Text

                If lvi.SubItems(6).Text <> "" Then
                    ReDim Preserve savininkaiArray(UBound(savininkaiArray) + 1)
                    savininkaiArray(UBound(savininkaiArray)) = lvi.SubItems(6).Text
                    If lvi.SubItems(16).Text.Length > 0 Then savininkaiArray(UBound(savininkaiArray)) = savininkaiArray(UBound(savininkaiArray)) & " įgaliotinis " & lvi.SubItems(16).Text


                End If
            End If
        Next
        savininkaiTXT = ""
        ' Thirty spaces; for entries "A" and "B" the result is "A", 30 spaces, ", B", 30 spaces.
        tempSTR = "                              "
        Dim i As Integer
        For i = LBound(savininkaiArray) To UBound(savininkaiArray)
            If i = LBound(savininkaiArray) Then
                savininkaiTXT = savininkaiArray(i) & tempSTR
            ElseIf savininkaiArray(i - 1) <> savininkaiArray(i) Then
                savininkaiTXT = savininkaiTXT & ", " & savininkaiArray(i) & tempSTR
            End If
        Next
        Return savininkaiTXT
    End Function

    ''' <summary>
    ''' Builds one RA_dalyvis per owner row of SDATA, plus a second one for the column 6 party of a
    ''' row without a name and without a proxy. Every entry gets the same plot number.
    ''' </summary>
    Function SavininkaiAktui() As List(Of RA_dalyvis)
        Dim _RA_dalyvis As RA_dalyvis
        Dim RA_dalyvisList As New List(Of RA_dalyvis)
        For Each lvi As ListViewItem In SDATA.Items
            _RA_dalyvis = Nothing
            _RA_dalyvis.Igaliojimas = ""
            _RA_dalyvis.Savininkas = ""
            _RA_dalyvis.SklypoNumeris = ""
            ' A 12-character R8 is formatted through funkcijos.kadnr; otherwise R6 is used, and if
            ' both are unusable the number stays "".
            If R8.Text.Length = 12 Then
                _RA_dalyvis.SklypoNumeris = funkcijos.kadnr(R8.Text)
            ElseIf R6.Text.Length > 0 Then
                _RA_dalyvis.SklypoNumeris = R6.Text
            End If

            If (lvi.SubItems(2).Text.Length > 0) Then
                If lvi.SubItems(16).Text.Length = 0 Then
                    _RA_dalyvis.Savininkas = lvi.SubItems(2).Text  'vardas
                    ' Columns 3 and 4 are appended to the name only when both are present.
                    If (lvi.SubItems(3).Text.Length > 0) And (lvi.SubItems(4).Text.Length > 0) Then _RA_dalyvis.Savininkas = _RA_dalyvis.Savininkas & " " & lvi.SubItems(3).Text & " " & lvi.SubItems(4).Text  'pavardė /pilnaAktui
                Else
                    ' With a proxy (column 16), the text is built from column 20, and the
                    ' authorisation comes from column 7 when that is set.
                    _RA_dalyvis.Savininkas = lvi.SubItems(20).Text & " įgaliotasis asmuo " & lvi.SubItems(16).Text
                    If lvi.SubItems(7).Text.Length > 0 Then
                        _RA_dalyvis.Igaliojimas = lvi.SubItems(7).Text
                    End If
                End If
                RA_dalyvisList.Add(_RA_dalyvis)
            Else
                If lvi.SubItems(16).Text.Length = 0 Then
                    _RA_dalyvis.Savininkas = lvi.SubItems(4).Text 'įmonė /pilnaAktui
                ElseIf lvi.SubItems(6).Text.Length > 0 Then
                    ' Without a column 2 name, a proxy plus a column 6 party produce one entry
                    ' naming columns 21 and 22 together, so no second entry is added below.
                    _RA_dalyvis.Savininkas = lvi.SubItems(21).Text & " ir " & lvi.SubItems(22).Text & " įgaliotasis asmuo " & lvi.SubItems(16).Text
                    If lvi.SubItems(7).Text.Length > 0 Then
                        _RA_dalyvis.Igaliojimas = lvi.SubItems(7).Text
                    End If
                Else
                    _RA_dalyvis.Savininkas = lvi.SubItems(21).Text & " įgaliotasis asmuo " & lvi.SubItems(16).Text
                    If lvi.SubItems(7).Text.Length > 0 Then
                        _RA_dalyvis.Igaliojimas = lvi.SubItems(7).Text
                    End If
                End If

                RA_dalyvisList.Add(_RA_dalyvis)
                ' The second entry repeats the first one's plot number and authorisation and
                ' replaces only Savininkas with column 6.
                If (lvi.SubItems(6).Text.Length > 0) And (lvi.SubItems(16).Text.Length = 0) Then

                    Dim tempArr = _RA_dalyvis
                    tempArr.Savininkas = lvi.SubItems(6).Text 'įmonė /pilnaAktui
                    RA_dalyvisList.Add(tempArr)
                End If
            End If

        Next
        Return RA_dalyvisList
    End Function
    ''' <summary>
    ''' Builds RA_dalyvis entries from the invitations in KVDATA whose column 4 equals R30.
    ''' Invitations that share a non-empty column 13 are grouped under the first of them, and
    ''' pazymeta marks the later ones so the outer loop skips them.
    ''' </summary>
    Function KvietimoSavininkaiAktui() As List(Of RA_dalyvis)

        Dim _RA_dalyvis As RA_dalyvis
        Dim RA_dalyvisList As New List(Of RA_dalyvis)

        If KVDATA.Items.Count > 0 Then

            ' One flag per KVDATA item; a True flag means the row has already been handled as part
            ' of an earlier group.
            Dim pazymeta(KVDATA.Items.Count - 1) As Boolean

            For i = 0 To KVDATA.Items.Count - 1
                Dim LVI As ListViewItem = KVDATA.Items.Item(i)

                If R30.Text = LVI.SubItems(4).Text Then
                    If pazymeta(i) = False Then 'nenagrinejom dublikatu
                        ' An invitation whose column 14 starts with "2." gives a single entry with
                        ' an empty plot number, and the rest of its group is only marked, not
                        ' listed.
                        If (LVI.SubItems(14).Text.Length > 0) _
                                    AndAlso LVI.SubItems(14).Text.StartsWith("2.") Then
                            _RA_dalyvis = Nothing
                            _RA_dalyvis.Savininkas = KviestinisAkte(LVI.SubItems(1).Text)
                            _RA_dalyvis.SklypoNumeris = ""
                            _RA_dalyvis.Igaliojimas = KviestinioIgaliojimas(LVI.SubItems(1).Text)
                            RA_dalyvisList.Add(_RA_dalyvis)
                            For x = i + 1 To KVDATA.Items.Count - 1
                                Dim LVI1 = KVDATA.Items.Item(x)
                                ' An empty column 13 never forms a group. The later rows are
                                ' matched only on column 13; their column 4 is not checked against
                                ' R30.
                                If (LVI.SubItems(13).Text = LVI1.SubItems(13).Text) And (LVI.SubItems(13).Text.Length > 0) Then
                                    pazymeta(x) = True
                                End If
                            Next


                        Else
                            _RA_dalyvis = Nothing
                            _RA_dalyvis.Savininkas = KviestinisAkte(LVI.SubItems(1).Text)
                            ' Otherwise the first row gives an entry with its own column 11 plot,
                            ' and each later row of the group adds an entry for the first row's
                            ' person with that row's plot. For example, rows a(13="X",11="P1"),
                            ' b(13="X",11="P2") give a/P1 and a/P2, and b is skipped afterwards.
                            _RA_dalyvis.SklypoNumeris = LVI.SubItems(11).Text
                            _RA_dalyvis.Igaliojimas = KviestinioIgaliojimas(LVI.SubItems(1).Text)
                            RA_dalyvisList.Add(_RA_dalyvis)
                            pazymeta(i) = True
                            For x = i + 1 To KVDATA.Items.Count - 1
                                Dim LVI1 = KVDATA.Items.Item(x)
                                If (LVI.SubItems(13).Text = LVI1.SubItems(13).Text) And (LVI.SubItems(13).Text.Length > 0) Then
                                    _RA_dalyvis = Nothing
                                    _RA_dalyvis.SklypoNumeris = LVI1.SubItems(11).Text
                                    _RA_dalyvis.Savininkas = KviestinisAkte(LVI.SubItems(1).Text)
                                    _RA_dalyvis.Igaliojimas = KviestinioIgaliojimas(LVI.SubItems(1).Text)
                                    pazymeta(x) = True
                                    RA_dalyvisList.Add(_RA_dalyvis)

                                End If
                            Next

                        End If
                    End If

                End If


            Next
        End If
        Return RA_dalyvisList
    End Function

    ''' <summary>
    ''' Loads the selected invitation into the controls K0…K14 of GroupBox33, by the same
    ''' index-to-name rule that KCB1_Click uses to save.
    ''' </summary>
    Private Sub KVDATA_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles KVDATA.MouseDoubleClick
        If KVDATA.Items.Count > 0 And KVDATA.SelectedItems.Count > 0 Then
            Dim kv_id As Integer = CInt(KVDATA.SelectedItems.Item(0).Text)

            Dim tempArr As Array = XrecordValdymas.ReadDataRow(MyCommands.ribosID, "kvietimas", kv_id)

            Dim Q As Control.ControlCollection = Me.GroupBox33.Controls
            For i As Integer = 0 To UBound(tempArr)
                If Not IsNothing(Q("K" & i)) Then
                    Q("K" & i).Text = tempArr(i)
                End If
            Next
            K1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Proposes an invitation number in K13 once a row is loaded (K0 numeric), R2 is set and K13 is
    ''' still empty, so an existing number is never overwritten.
    ''' </summary>
    Private Sub K12_TextChanged(sender As Object, e As EventArgs) Handles K12.TextChanged
        If (R2.Text.Length > 0) And (K13.Text.Length = 0) And IsNumeric(K0.Text) Then
            Dim nr As Integer = 0
            Dim Tva As String
            If R64.Text.Length = 0 Then
                Tva = "1"
            Else
                Tva = R64.Text
            End If
            For Each lvi As ListViewItem In KVDATA.Items
                ' isk_txt_nr splits the number stored in column 13; element 1, when numeric, takes
                ' part in the maximum, and the new number is that maximum plus 1.
                Dim arr1 As String() = isk_txt_nr(lvi.SubItems(13).Text)
                If IsNumeric(arr1(1)) Then
                    Dim nr1 As Integer = CInt(arr1(1))
                    If nr1 > nr Then nr = nr1
                End If
            Next

            nr += 1
            ' For example, R2="ABC", an empty R64 (so "1"), NumUpDown_SklypaSkiria at 2 and a
            ' highest existing number of 4 give "ABC(1.2)kv5".
            K13.Text = R2.Text & "(" & Tva & "." & NumUpDown_SklypaSkiria.Value.ToString & ")kv" & nr.ToString
        End If
    End Sub

    Private Sub KCB1_Click(sender As Object, e As EventArgs) Handles KCB1.Click
        'kvietimo įrašymas į db
        If K0.Text <> "" Then
            ' 15 slots, for K0 to K14 in GroupBox33; K0 carries the row id passed to
            ' modifyDataRow.
            Dim tempstr(14) As String
            Dim Q As Control.ControlCollection = Me.GroupBox33.Controls
            For i = 0 To UBound(tempstr)
                If Not IsNothing(Q("K" & i)) Then
                    tempstr(i) = Q("K" & i).Text
                    Q("K" & i).Text = ""
                End If
            Next
            XrecordValdymas.modifyDataRow(MyCommands.ribosID, "kvietimas", CInt(tempstr(0)), tempstr)
            data_to_listview_control(KVDATA, "kvietimas")
            ' Rebuilds the invitation combo boxes, including K13, which collects the numbers from
            ' column 13 of KVDATA.
            KvietimuSavininkaiAdresai()
        End If
    End Sub

    Private Sub IštrintiToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles IštrintiToolStripMenuItem1.Click
        ' A non-empty K0 means an invitation is loaded for editing; deleting is refused until it
        ' is saved, since the save clears K0.
        If K0.Text.Length > 0 Then
            MsgBox("Kvietimų duomenys redaguojami, ištrinti negalima!", , "Klaida!")
            Exit Sub
        End If
        If KVDATA.Items.Count > 0 And KVDATA.SelectedItems.Count > 0 Then
            Dim id As Integer = CInt(KVDATA.SelectedItems.Item(0).Text)
            XrecordValdymas.deleteDataRow(MyCommands.ribosID, "kvietimas", id)
            data_to_listview_control(KVDATA, "kvietimas")
            KvietimuSavininkaiAdresai()
        End If
    End Sub

    Private Sub PridėtiToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles PridėtiToolStripMenuItem2.Click
        ' A blank row of 15 Nothing fields; it is filled later by double-clicking it and saving
        ' with KCB1_Click.
        Dim tempArr(14) As String
        XrecordValdymas.addDataRow(MyCommands.ribosID, "kvietimas", tempArr)
        data_to_listview_control(KVDATA, "kvietimas")
    End Sub


    ''' <summary>
    ''' K1, K3, K11 and GST_index are filled in parallel by KvietimuSavininkaiAdresai, so the same
    ''' index selects one neighbour's matching name, address and kind.
    ''' </summary>
    Private Sub K1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles K1.SelectedIndexChanged
        K3.SelectedIndex = K1.SelectedIndex
        K11.SelectedIndex = K1.SelectedIndex

        ' Resetting to -1 first makes K10 change, and so raise its own SelectedIndexChanged, even
        ' when the stored index equals the current one.
        K10.SelectedIndex = -1
        K10.SelectedIndex = CInt(GST_index.Items.Item(K1.SelectedIndex))
    End Sub


    ''' <summary>
    ''' Rebuilds the invitation combo boxes: neighbour entries from GretimybiuSavininkai in K1, K3
    ''' and K11, plus a kind code in GST_index; addresses in K2; and the distinct invitation numbers
    ''' in K13.
    ''' </summary>
    Public Sub KvietimuSavininkaiAdresai() ' neveikia su įgaliotais asmenimis
        K1.Items.Clear()
        K2.Items.Clear()
        K3.Items.Clear()
        K11.Items.Clear()
        K13.Items.Clear()
        GST_index.Items.Clear()

        Dim tempArr As Array = GretimybiuSavininkai()
        If Not IsNothing(tempArr(0, 0)) Then
            For i As Integer = 0 To tempArr.GetUpperBound(0)
                ' GST_index records which column supplied K11: "0" for column 0, "1" for column 4,
                ' and "2" when both are empty.
                If tempArr(i, 0) <> "" Then

                    K11.Items.Add(tempArr(i, 0))
                    GST_index.Items.Add("0")
                    K3.Items.Add(tempArr(i, 3)) 'v38

                ElseIf tempArr(i, 4) <> "" Then
                    K11.Items.Add(tempArr(i, 4))
                    GST_index.Items.Add("1")
                    K3.Items.Add(tempArr(i, 3))
                Else
                    K11.Items.Add("")
                    GST_index.Items.Add("2")
                    Dim temp1 As String = tempArr(i, 1) 'v38
                    ' For kind "2", K3 shows column 1 followed by column 3 when column 3 is set;
                    ' the other kinds show column 3 alone.
                    If tempArr(i, 3) <> "" Then temp1 = temp1 + ", " + tempArr(i, 3)
                    K3.Items.Add(temp1)
                End If
                ' K1 gets column 2 of each row in every branch, which keeps it aligned with K3,
                ' K11 and GST_index.
                K1.Items.Add(tempArr(i, 2))
            Next
        End If

        Dim gvadresas As String = funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        If gvadresas.Length > 0 Then K2.Items.Add(gvadresas)

        For Each lvi As ListViewItem In KVDATA.Items
            ' Column 2 of each invitation is appended to K2 without a duplicate check, unlike K13.
            If lvi.SubItems(2).Text.Length > 0 Then K2.Items.Add(lvi.SubItems(2).Text)
            If (lvi.SubItems(13).Text.Length > 0) And (K13.FindStringExact(lvi.SubItems(13).Text) = -1) Then K13.Items.Add(lvi.SubItems(13).Text)
        Next

    End Sub
End Class

' Backs the owner and invitation parts of the plot-data form. Double-clicking a row reads the
' stored Xrecord row through XrecordValdymas and fills the matching edit controls. The invitation
' buttons save, delete or add rows and then reload KVDATA from storage. The rest of the code
' builds dropdown lists, signature text and participant lists from the owner list (SDATA), the
' invitation list (KVDATA) and the neighbour list (GRDATA). A non-empty K0 marks an invitation row
' being edited, and saving clears it. The dropdown builders clear and refill from the list views,
' so they must run after a reload to show current data.
Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The selected item's first-column text is used as the stored row index. Each field goes into
    ''' any control named "S" plus its position in any of the three group boxes, so one row can fill
    ''' controls spread over all three. Fields with no such control are skipped.
    ''' </summary>
    Private Sub SDATA_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If SDATA.Items.Count > 0 And SDATA.SelectedItems.Count > 0 Then
            Dim itemindex As Integer = SDATA.SelectedItems(0).Text
            Dim data As Array = XrecordValdymas.ReadDataRow(MyCommands.ribosID, "savininkas", itemindex)
            Dim controls = GroupBox2.Controls
            Dim controls2 = GroupBox5.Controls
            Dim controls3 = GroupBox6.Controls
            For i As Integer = 0 To UBound(data)
                If Not IsNothing(controls("S" & i)) Then controls("S" & i).Text = data(i)
                If Not IsNothing(controls2("S" & i)) Then controls2("S" & i).Text = data(i)
                If Not IsNothing(controls3("S" & i)) Then controls3("S" & i).Text = data(i)
            Next
            S1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both lists start with a blank entry, so an empty choice stays selectable. R72 takes names
    ''' and R67 the addresses at the same index. The IsNothing test on cell (0,0) detects the 1x1
    ''' placeholder returned when no owner row qualified.
    ''' </summary>
    Public Sub GalimiUzsakovai()
        R67.Items.Clear()
        R72.Items.Clear()
        R72.Items.Add("")
        R67.Items.Add("")
        Dim savininkai = SklypoSavininkaiIgaliotiniaiAdresai()
        If Not IsNothing(savininkai(0, 0)) Then
            For i As Integer = 0 To savininkai.GetUpperBound(0)
                R72.Items.Add(savininkai(i, 0))
                R67.Items.Add(savininkai(i, 1))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns a two-column array of name and address, using a counting pass to size it and a
    ''' filling pass in the same order. Example: row A has only column 4 and row B has columns 2 and
    ''' 16. The count reaches 2, giving three rows: A, then B's column-2 name with its column-17
    ''' address, then B's proxy with its column-18 address.
    ''' </summary>
    Function SklypoSavininkaiIgaliotiniaiAdresai() As Array
        Dim SavininkuSarasas(0, 0) As String
        Dim StrIndex As Integer = -1
        For Each item As ListViewItem In SDATA.Items
            If item.SubItems(2).Text.Length > 0 Or item.SubItems(4).Text.Length > 0 Or item.SubItems(16).Text.Length > 0 Then
                ' Each owner row with a company or person name or a proxy takes one slot, and a
                ' proxy in column 16 takes one more.
                StrIndex = StrIndex + 1
            End If
            If item.SubItems(16).Text.Length > 0 Then
                StrIndex = StrIndex + 1
            End If
        Next
        ' When nothing was counted, the array stays the 1x1 one declared above, with Nothing in
        ' its only cell, which callers test for.
        If StrIndex >= 0 Then
            ReDim SavininkuSarasas(StrIndex, 1)
            Dim nr As Integer = 0
            For Each item As ListViewItem In SDATA.Items
                If item.SubItems(2).Text.Length > 0 Or item.SubItems(4).Text.Length > 0 Or item.SubItems(16).Text.Length > 0 Then
                    Dim savininkas As String = ""
                    If item.SubItems(4).Text.Length > 0 Then savininkas = item.SubItems(4).Text
                    ' Column 2 is assigned after column 4, so it wins when both are filled. A row
                    ' with only a proxy keeps "" as its owner name.
                    If item.SubItems(2).Text.Length > 0 Then savininkas = item.SubItems(2).Text
                    SavininkuSarasas(nr, 0) = savininkas
                    SavininkuSarasas(nr, 1) = "nėra adreso"
                    If item.SubItems(17).Text.Length > 0 Then SavininkuSarasas(nr, 1) = item.SubItems(17).Text
                    ' The proxy takes the very next slot, which matches the extra count made for
                    ' column 16 in the first pass.
                    If item.SubItems(16).Text.Length > 0 Then
                        nr = nr + 1
                        SavininkuSarasas(nr, 0) = item.SubItems(16).Text
                        SavininkuSarasas(nr, 1) = "nėra adreso"
                        If item.SubItems(18).Text.Length > 0 Then SavininkuSarasas(nr, 1) = item.SubItems(18).Text
                    End If
                    nr = nr + 1
                End If
            Next
        End If
        SklypoSavininkaiIgaliotiniaiAdresai = SavininkuSarasas
    End Function

    ''' <summary>
    ''' Refills S17 and S18 with the same address choices. The plot's own address from adresas comes
    ''' first, then each owner and proxy address from columns 17 and 18.
    ''' </summary>
    Sub SavininkuGyvVietAdresai()
        S17.Items.Clear()
        S18.Items.Clear()
        Dim adr As String = adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        If adr.Length > 0 Then
            S17.Items.Add(adr)
            S18.Items.Add(adr)
        End If
        For Each item As ListViewItem In SDATA.Items
            If item.SubItems.Count >= 18 Then
                If item.SubItems(17).Text.Length > 0 Then
                    ' FindStringExact returns -1 only when the text is absent, so each address is
                    ' listed once per box.
                    If S17.FindStringExact(item.SubItems(17).Text) = -1 Then S17.Items.Add(item.SubItems(17).Text)
                    If S18.FindStringExact(item.SubItems(17).Text) = -1 Then S18.Items.Add(item.SubItems(17).Text)
                End If
                If item.SubItems(18).Text.Length > 0 Then
                    If S17.FindStringExact(item.SubItems(18).Text) = -1 Then S17.Items.Add(item.SubItems(18).Text)
                    If S18.FindStringExact(item.SubItems(18).Text) = -1 Then S18.Items.Add(item.SubItems(18).Text)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds one owner line joined by "; ". Rows with a legal-entity name in column 2 give that
    ''' name, plus ", įm. k. " and column 1 when present. Other rows give column 4, and column 6 as
    ''' a separate entry if filled.
    ''' </summary>
    Function savininkai() As String
        Dim arr(-1) As String

        For Each itm As ListViewItem In SDATA.Items
            ' The array grows before the branch, so every row yields at least one entry, even an
            ' empty column-4 name.
            ReDim Preserve arr(0 To UBound(arr) + 1)
            If itm.SubItems(2).Text.Length > 0 Then 'yra juridinis asmuo
                arr(UBound(arr)) = itm.SubItems(2).Text
                If itm.SubItems(1).Text.Length > 0 Then arr(UBound(arr)) = arr(UBound(arr)) & ", įm. k. " & itm.SubItems(1).Text
            Else
                arr(UBound(arr)) = itm.SubItems(4).Text 'imame vieną fizinį asmenį iš 1dm
                If itm.SubItems(6).Text.Length > 0 Then 'yra 2dm fizinis
                    ReDim Preserve arr(0 To UBound(arr) + 1)
                    arr(UBound(arr)) = itm.SubItems(6).Text
                End If
            End If
        Next
        savininkai = ""
        ' Dim arr(-1) gives an empty array with LBound 0 and UBound -1, so with no rows the loop
        ' is skipped and "" is returned. Only neighbouring duplicates are dropped:
        ' ["A","A","B","A"] gives "A; B; A".
        For i As Integer = LBound(arr) To UBound(arr)
            If i = LBound(arr) Then
                savininkai = arr(i)
            Else
                If arr(i - 1) <> arr(i) Then savininkai = savininkai & "; " & arr(i)
            End If
        Next
    End Function

    ''' <summary>
    ''' Works like savininkai but without company codes. Each person entry gets " įgaliotinis " and
    ''' the column-16 proxy appended. Entries are joined with ", " and each is followed by a run of
    ''' blank spaces.
    ''' </summary>
    Function savininku_eilute_parasams() As String
        Dim arr(-1) As String

        For Each itm As ListViewItem In SDATA.Items
            ReDim Preserve arr(0 To UBound(arr) + 1)
            If itm.SubItems(2).Text <> "" Then 'yra juridinis asmuo
                arr(UBound(arr)) = itm.SubItems(2).Text
            Else
                arr(UBound(arr)) = itm.SubItems(4).Text 'imame vieną fizinį asmenį iš 1dm
                If itm.SubItems(16).Text.Length > 0 Then arr(UBound(arr)) = arr(UBound(arr)) & " įgaliotinis " & itm.SubItems(16).Text
                If itm.SubItems(6).Text <> "" Then 'yra 2dm fizinis
                    ReDim Preserve arr(0 To UBound(arr) + 1)
                    arr(UBound(arr)) = itm.SubItems(6).Text
                    If itm.SubItems(16).Text.Length > 0 Then arr(UBound(arr)) = arr(UBound(arr)) & " įgaliotinis " & itm.SubItems(16).Text
                End If
            End If
        Next
        savininku_eilute_parasams = ""
        Dim tarpai As String = "                              "
        For i As Integer = LBound(arr) To UBound(arr)
            If i = LBound(arr) Then
                savininku_eilute_parasams = arr(i) + tarpai
            Else
                ' Duplicates are compared on the unpadded entries. Because + binds tighter than &,
                ' the padding attaches to the entry itself.
                If arr(i - 1) <> arr(i) Then savininku_eilute_parasams = savininku_eilute_parasams & ", " & arr(i) + tarpai
            End If
        Next
    End Function

    ''' <summary>
    ''' Builds one act participant per owner row, or two for a row with a second person and no
    ''' proxy. Each carries the plot number, owner text and, for proxied rows, the column-7
    ''' authorization.
    ''' </summary>
    Function SavininkaiAktui() As List(Of RA_dalyvis)
        Dim Dalyviai As New List(Of RA_dalyvis)
        For Each itm As ListViewItem In SDATA.Items
            Dim Dalyvis As New RA_dalyvis
            Dalyvis.Igaliojimas = ""
            Dalyvis.Savininkas = ""
            Dalyvis.SklypoNumeris = ""
            ' A 12-character R8 is formatted through kadnr. Otherwise R6 is used, and if both are
            ' unusable the number stays "".
            If R8.Text.Length = 12 Then
                Dalyvis.SklypoNumeris = kadnr(R8.Text)
            ElseIf R6.Text.Length > 0 Then
                Dalyvis.SklypoNumeris = R6.Text
            End If

            If itm.SubItems(2).Text.Length > 0 Then
                If itm.SubItems(16).Text.Length = 0 Then
                    Dalyvis.Savininkas = itm.SubItems(2).Text
                    If itm.SubItems(3).Text.Length > 0 And itm.SubItems(4).Text.Length > 0 Then Dalyvis.Savininkas = Dalyvis.Savininkas & " " & itm.SubItems(3).Text & " " & itm.SubItems(4).Text
                Else
                    ' With a proxy, the owner text is column 20 plus the proxy in column 16,
                    ' instead of the column-2 name.
                    Dalyvis.Savininkas = itm.SubItems(20).Text & " įgaliotasis asmuo " & itm.SubItems(16).Text
                    If itm.SubItems(7).Text.Length > 0 Then
                        Dalyvis.Igaliojimas = itm.SubItems(7).Text
                    End If
                End If
                Dalyviai.Add(Dalyvis)
            Else
                If itm.SubItems(16).Text.Length = 0 Then
                    Dalyvis.Savininkas = itm.SubItems(4).Text
                Else
                    ' Proxied private rows name both persons from columns 21 and 22 when a second
                    ' person exists, otherwise only column 21.
                    If itm.SubItems(6).Text.Length > 0 Then
                        Dalyvis.Savininkas = itm.SubItems(21).Text & " ir " & itm.SubItems(22).Text & " įgaliotasis asmuo " & itm.SubItems(16).Text
                        If itm.SubItems(7).Text.Length > 0 Then Dalyvis.Igaliojimas = itm.SubItems(7).Text
                    Else
                        Dalyvis.Savininkas = itm.SubItems(21).Text & " įgaliotasis asmuo " & itm.SubItems(16).Text
                        If itm.SubItems(7).Text.Length > 0 Then Dalyvis.Igaliojimas = itm.SubItems(7).Text
                    End If
                End If
                Dalyviai.Add(Dalyvis)
                ' The second person gets an entry of their own only without a proxy, since the
                ' proxy text above already names both.
                If itm.SubItems(6).Text.Length > 0 And itm.SubItems(16).Text.Length = 0 Then
                    Dim Dalyvis2 = Dalyvis
                    Dalyvis2.Savininkas = itm.SubItems(6).Text
                    Dalyviai.Add(Dalyvis2)
                End If
            End If
        Next
        SavininkaiAktui = Dalyviai
    End Function

    ''' <summary>
    ''' Lists participants from invitations whose column 4 equals R30. nereikia marks rows already
    ''' covered, so rows sharing a non-empty invitation number in column 13 produce no further
    ''' entries of their own.
    ''' </summary>
    Function KvietimoSavininkaiAktui() As List(Of RA_dalyvis)
        Dim SavininkuSarasas As New List(Of RA_dalyvis)
        If KVDATA.Items.Count > 0 Then
            Dim nereikia(Me.KVDATA.Items.Count - 1) As Boolean
            For i As Integer = 0 To Me.KVDATA.Items.Count - 1
                Dim Kvietimas As ListViewItem = Me.KVDATA.Items(i)
                If Me.R30.Text = Kvietimas.SubItems(4).Text Then 'sklypo savininkas
                    If Not nereikia(i) Then
                        ' A column-14 value starting with "2." gives a single participant with no
                        ' plot number. Later rows with the same invitation number are then only
                        ' marked as covered.
                        If Kvietimas.SubItems(14).Text.Length > 0 AndAlso Kvietimas.SubItems(14).Text.StartsWith("2.", StringComparison.Ordinal) Then
                            Dim Dalyvis As New RA_dalyvis
                            Dalyvis.Savininkas = KviestinisAkte(Kvietimas.SubItems(1).Text)
                            Dalyvis.SklypoNumeris = ""
                            Dalyvis.Igaliojimas = KviestinioIgaliojimas(Kvietimas.SubItems(1).Text)
                            SavininkuSarasas.Add(Dalyvis)

                            For j As Integer = i + 1 To Me.KVDATA.Items.Count - 1
                                Dim Kvietimas2 As ListViewItem = Me.KVDATA.Items(j)
                                If Kvietimas.SubItems(13).Text = Kvietimas2.SubItems(13).Text AndAlso Kvietimas.SubItems(13).Text.Length > 0 Then nereikia(j) = True
                            Next
                        Else
                            Dim Dalyvis As New RA_dalyvis
                            Dalyvis.Savininkas = KviestinisAkte(Kvietimas.SubItems(1).Text)
                            Dalyvis.SklypoNumeris = Kvietimas.SubItems(11).Text
                            Dalyvis.Igaliojimas = KviestinioIgaliojimas(Kvietimas.SubItems(1).Text)
                            SavininkuSarasas.Add(Dalyvis)
                            nereikia(i) = True

                            ' Otherwise each later row sharing the invitation number adds its own
                            ' column-11 plot number under row i's invitee and authorization,
                            ' whatever its column 4 holds. Example: rows 0–2 sharing "X(1.1)kv1"
                            ' give three entries all named from row 0.
                            For j As Integer = i + 1 To Me.KVDATA.Items.Count - 1
                                Dim Kvietimas2 As ListViewItem = Me.KVDATA.Items(j)
                                If Kvietimas.SubItems(13).Text = Kvietimas2.SubItems(13).Text And Kvietimas.SubItems(13).Text.Length > 0 Then
                                    Dim Dalyvis2 As New RA_dalyvis
                                    Dalyvis2.SklypoNumeris = Kvietimas2.SubItems(11).Text
                                    Dalyvis2.Savininkas = KviestinisAkte(Kvietimas.SubItems(1).Text)
                                    Dalyvis2.Igaliojimas = KviestinioIgaliojimas(Kvietimas.SubItems(1).Text)
                                    nereikia(j) = True
                                    SavininkuSarasas.Add(Dalyvis2)
                                End If
                            Next
                        End If
                    End If
                End If
            Next
        End If
        KvietimoSavininkaiAktui = SavininkuSarasas
    End Function

    ''' <summary>
    ''' Same pattern as the owner double-click, but it reads the "kvietimas" table into the "K"
    ''' controls of GroupBox33.
    ''' </summary>
    Private Sub KVDATA_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If KVDATA.Items.Count > 0 And KVDATA.SelectedItems.Count > 0 Then
            Dim itemindex As Integer = KVDATA.SelectedItems(0).Text
            Dim data As Array = XrecordValdymas.ReadDataRow(MyCommands.ribosID, "kvietimas", itemindex)
            Dim controls = GroupBox33.Controls
            For i As Integer = 0 To UBound(data)
                If Not IsNothing(controls("K" & i)) Then controls("K" & i).Text = data(i)
            Next
            K1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fires only when R2 is set, K13 is still empty and K0 holds a numeric row index, so an
    ''' already chosen number is never overwritten.
    ''' </summary>
    Private Sub K12_TextChanged(sender As Object, e As System.EventArgs)
        'numatomas kvietimo numeris pagal sklypo savininko kvietimą
        If R2.Text.Length > 0 And K13.Text.Length = 0 And IsNumeric(K0.Text) Then
            Dim max_kv_nr As Integer = 0
            Dim sk_nr As String
            If R64.Text.Length = 0 Then sk_nr = "1" Else sk_nr = R64.Text ' sklypo skyrius

            For Each kvietimas As ListViewItem In KVDATA.Items
                ' Element 1 of what isk_txt_nr returns for each stored number is used, and
                ' non-numeric values are ignored. The largest one plus 1 becomes the proposed
                ' number.
                Dim nr() As String = isk_txt_nr(kvietimas.SubItems(13).Text)
                If IsNumeric(nr(1)) Then
                    Dim dd As Integer = nr(1)
                    If dd > max_kv_nr Then max_kv_nr = dd
                End If
            Next
            max_kv_nr = max_kv_nr + 1
            ' Example: R2 "12", empty R64 so section "1", NumUpDown 2 and a highest existing
            ' number of 3 give "12(1.2)kv4".
            K13.Text = R2.Text & "(" & sk_nr & "." & NumUpDown_SklypaSkiria.Value.ToString & ")kv" & max_kv_nr.ToString
        End If
    End Sub

    ''' <summary>
    ''' Saves the edited invitation back to storage under the row index held in K0, then reloads the
    ''' list and rebuilds the dependent dropdowns.
    ''' </summary>
    Private Sub KCB1_Click(sender As System.Object, e As System.EventArgs)
        If K0.Text = "" Then Exit Sub
        Dim kvietimas(14) As String
        Dim CC = GroupBox33.Controls
        For i As Integer = 0 To UBound(kvietimas)
            ' Both statements after Then belong to the If, so each existing control is copied and
            ' then emptied. Emptying K0 ends edit mode, which the delete handler checks.
            If Not IsNothing(CC("K" & i)) Then kvietimas(i) = CC("K" & i).Text : CC("K" & i).Text = ""
        Next
        ' Positions with no control stay Nothing in the saved row.
        XrecordValdymas.modifyDataRow(MyCommands.ribosID, "kvietimas", kvietimas(0), kvietimas)
        data_to_listview_control(Me.KVDATA, "kvietimas")
        KvietimuSavininkaiAdresai()
    End Sub

    ''' <summary>
    ''' Deleting is refused while K0 holds a row being edited, since that row's stored index could
    ''' shift under the open edit.
    ''' </summary>
    Private Sub IštrintiToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)
        If K0.Text.Length > 0 Then
            MsgBox("Kvietimų duomenys redaguojami, ištrinti negalima!", , "Klaida!")
            Exit Sub
        End If

        If KVDATA.Items.Count > 0 And KVDATA.SelectedItems.Count > 0 Then
            Dim itemindex As Integer = KVDATA.SelectedItems(0).Text
            XrecordValdymas.deleteDataRow(MyCommands.ribosID, "kvietimas", itemindex)
            data_to_listview_control(Me.KVDATA, "kvietimas")
            KvietimuSavininkaiAdresai()
        End If
    End Sub

    ''' <summary>
    ''' Appends an empty 15-field invitation row and reloads the list. The row is then filled by
    ''' double-clicking it and saving.
    ''' </summary>
    Private Sub PridėtiToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs)
        Dim kvietimas(14) As String
        XrecordValdymas.addDataRow(MyCommands.ribosID, "kvietimas", kvietimas)
        data_to_listview_control(Me.KVDATA, "kvietimas")
    End Sub

    ''' <summary>
    ''' K3, K11 and GST_index are filled in step with K1 by KvietimuSavininkaiAdresai, so the same
    ''' index picks the matching address, name and category.
    ''' </summary>
    Private Sub K1_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' parenkamas atitinkamas adresas
        K3.SelectedIndex = K1.SelectedIndex
        K11.SelectedIndex = K1.SelectedIndex
        ' Resetting to -1 first makes K10 raise its change event even when the new index equals
        ' the old one. GST_index holds "0", "1" or "2", which becomes K10's index.
        K10.SelectedIndex = -1
        K10.SelectedIndex = GST_index.Items(K1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Rebuilds the invitation dropdowns. K1, K3, K11 and GST_index get one item per
    ''' neighbour-owner row, in the same order. K2 gets the plot address and every stored invitation
    ''' address, and K13 gets each distinct stored invitation number.
    ''' </summary>
    Public Sub KvietimuSavininkaiAdresai()
        K1.Items.Clear()
        K2.Items.Clear()
        K3.Items.Clear()
        K11.Items.Clear()
        K13.Items.Clear()
        GST_index.Items.Clear()
        Dim savininkai = GretimybiuSavininkai()
        If Not IsNothing(savininkai(0, 0)) Then
            For i As Integer = 0 To savininkai.GetUpperBound(0)
                ' Category 0 uses column 0 as the name, and category 1 falls back to column 4.
                ' Category 2 has no name, so its address joins column 1 with column 3.
                If savininkai(i, 0) <> "" Then
                    K11.Items.Add(savininkai(i, 0))
                    GST_index.Items.Add("0")
                    K3.Items.Add(savininkai(i, 3)) 'pilnas adresas
                ElseIf savininkai(i, 4) <> "" Then
                    K11.Items.Add(savininkai(i, 4))
                    GST_index.Items.Add("1")
                    K3.Items.Add(savininkai(i, 3)) 'pilnas adresas
                Else
                    K11.Items.Add("")
                    GST_index.Items.Add("2")
                    Dim adr As String = savininkai(i, 1)
                    If savininkai(i, 3) <> "" Then
                        adr = adr + ", " + savininkai(i, 3)
                    End If
                    K3.Items.Add(adr)
                End If
                K1.Items.Add(savininkai(i, 2))
            Next
        End If
        Dim adr2 As String = adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        If adr2.Length > 0 Then K2.Items.Add(adr2)
        For Each item As ListViewItem In KVDATA.Items
            If item.SubItems(2).Text.Length > 0 Then K2.Items.Add(item.SubItems(2).Text)
            If item.SubItems(13).Text.Length > 0 And K13.FindStringExact(item.SubItems(13).Text) = -1 Then K13.Items.Add(item.SubItems(13).Text)
        Next
    End Sub

    ''' <summary>
    ''' Flattens GRDATA into a five-column array with one row per owner piece. Each piece of column
    ''' 4 that txt_arr returns for separator "; " gets its own row, repeating that item's columns 2,
    ''' 3, 5 and 6. Example: items with "A; B" and "C" give StrIndex 2, which means three rows.
    ''' </summary>
    Function GretimybiuSavininkai() As Array
        'Gali būti su adresu ir be. Adresas gali būti pilnas arba nepilnas
        Dim Gretimi(0, 0) As String
        Dim StrIndex As Integer = -1
        For Each item As ListViewItem In GRDATA.Items
            If item.SubItems(4).Text.Length > 0 Then
                Dim del As Array = txt_arr(item.SubItems(4).Text, "; ")
                StrIndex = StrIndex + del.Length
            End If
        Next
        If StrIndex >= 0 Then
            ReDim Gretimi(StrIndex, 4) ' gretimas savininkas, id sklypo savininko, savininkas, kodas sklypo savininko, įgaliotinis
            Dim nr As Integer = 0
            For Each item As ListViewItem In GRDATA.Items
                If item.SubItems(4).Text.Length > 0 Then
                    Dim del As Array = txt_arr(item.SubItems(4).Text, "; ")
                    ' nr advances by the piece count after each item, so the next item's rows
                    ' follow directly. With no pieces at all, the 1x1 Nothing placeholder is
                    ' returned.
                    For j As Integer = 0 To UBound(del)
                        'pavarde vardas įm.k., savininkas, kodas
                        Gretimi(j + nr, 0) = item.SubItems(2).Text
                        Gretimi(j + nr, 1) = item.SubItems(3).Text
                        Gretimi(j + nr, 2) = del(j)
                        Gretimi(j + nr, 3) = item.SubItems(5).Text
                        Gretimi(j + nr, 4) = item.SubItems(6).Text
                    Next
                    nr = nr + del.Length
                End If
            Next
        End If
        GretimybiuSavininkai = Gretimi
    End Function

End Class

' Shared helpers that turn raw field values into formatted Lithuanian text and small data arrays.
' They split and re-join strings, build place names and addresses, produce genitive forms,
' normalise parcel numbers, derive a plan sheet number from coordinates and sum a polygon area.
' Several functions read ListView rows by fixed column positions, so the column layout of the
' calling lists is a contract. data_to_listview_control fills such a list from stored rows keyed
' by MyCommands.ribosID. The helpers feed each other: vpavarde splits with txt_arr, GautKvietimus
' extracts layout numbers with isk_txt_nr, GautStatiniuDuomenis appends through
' UzpildytStatinioDuomenis, and GetAssemblyPath cuts the path at the position from Filename_Poz.
Imports ZKADA.AcadObjektuValdymas

Module funkcijos
    ''' <summary>
    ''' Splits t at every occurrence of sk, matching case-insensitively, and returns the pieces in
    ''' order. The result always has one element more than the number of separators found, so an
    ''' empty t, or a t without sk, gives a one-element array. Adjacent separators yield empty
    ''' elements, e.g. "a  b" split on " " gives {"a", "", "b"}.
    ''' </summary>
    Public Function txt_arr(ByVal t As String, ByVal sk As String) As Array
        ' Starts as a zero-length array (UBound = -1) so the first ReDim Preserve grows it to
        ' exactly one element.
        Dim teksto_dalys() As String = {}
        ' InStr gives the 1-based position of sk or 0, and 0 ends the loop.
        Dim sk_poz As Integer = (InStr(1, t, sk, CompareMethod.Text))

        Do Until sk_poz = 0

            ReDim Preserve teksto_dalys(UBound(teksto_dalys) + 1)
            Dim iki_sk_teksta As String = (Microsoft.VisualBasic.Left(t, (sk_poz - 1)))
            teksto_dalys(UBound(teksto_dalys)) = iki_sk_teksta
            ' Keeps only the text after the separator: for t = "ab;cd" and sk = ";", sk_poz is 3
            ' and Right takes 5 - 3 + 1 - 1 = 2 characters, "cd".
            t = (Microsoft.VisualBasic.Right(t, Len(t) - (sk_poz) + 1 - Len(sk)))
            sk_poz = (InStr(1, t, sk, CompareMethod.Text))

        Loop

        ' The remainder after the last separator is appended here, because the loop only stores
        ' the text before each separator.
        ReDim Preserve teksto_dalys(UBound(teksto_dalys) + 1)
        teksto_dalys(UBound(teksto_dalys)) = t
        txt_arr = teksto_dalys

    End Function
    ''' <summary>
    ''' Strips a trailing " sav." (exactly five characters, case-sensitive) and returns any other
    ''' text unchanged.
    ''' </summary>
    Public Function savivtext(sav As String) As String
        savivtext = sav
        If sav.EndsWith(" sav.") = True Then
            savivtext = sav.Substring(0, sav.Length - 5) ' savivaldybę grįžta be " sav.", kai įrašo  į zenklinimo txt
        End If

    End Function
    ''' <summary>
    ''' Builds the settlement label from whichever parts are non-empty. Later checks overwrite
    ''' earlier ones, so a village wins over a town and a town over a city, e.g. miestelis "A" and
    ''' kaimas "B" give "B k.". There is no declared return type, so the String result is returned
    ''' as Object. Every argument is read through Length and must not be Nothing.
    ''' </summary>
    Public Function GyvViet(miestas As String, miestelis As String, kaimas As String, YraViensedis As Boolean)
        Dim Vieta As String = ""
        If miestas.Length > 0 Then Vieta = miestas & " m."
        If miestelis.Length > 0 Then Vieta = miestelis & " mstl."
        If kaimas.Length > 0 Then
            If YraViensedis = False Then
                Vieta = kaimas & " k."
            Else
                Vieta = kaimas & " vs."
            End If
        End If
        Return Vieta
    End Function
    ''' <summary>
    ''' Sudaro masyvą darbo vietos pavadinimo identifikavimui LitPOS duomenų bazėje
    '''Masyvas netuščias, kai galima identifikuoti pagal pavadinimą sąrašus LitPOS duomenų bazėje
    '''Masyvo elementai: 0-pavadinimas; 1-po Pirmo BV kodo; 2-po antro BV kodo
    ''' </summary>
    ''' <param name="LitPOSduom">teksto eilutė is duomenų bazės</param>
    ''' <returns>masyvas su pavadinimu ir BV kodais</returns>
    Public Function DarbasLitPOS(ByVal LitPOSduom As String) As String()
        Dim LitPosText() As String
        Dim LitPosDalys() As String
        Dim TempStr() As String
        ReDim LitPosText(2)
        LitPosText(0) = ""
        LitPosText(1) = ""
        LitPosText(2) = ""
        ' Expects text shaped like "Name, 12 - 34", which yields {"Name", "12", "34"} with spaces
        ' removed from both codes. Without a comma all three elements stay empty; with a comma but
        ' no dash only the name is filled. Parts after the second comma or dash are ignored.
        If LitPOSduom.Length > 0 Then
            LitPosDalys = LitPOSduom.Split(",")
            If LitPosDalys.Length > 1 Then
                LitPosText(0) = LitPosDalys(0)
                TempStr = LitPosDalys(1).Split("-")
                If TempStr.Length > 1 Then
                    LitPosText(1) = TempStr(0).Replace(" ", "")
                    LitPosText(2) = TempStr(1).Replace(" ", "")
                End If

            End If
        End If
        Return LitPosText
    End Function

    ''' <summary>
    ''' Returns "k/Q-n", where k counts whole 5000-unit steps of y above 200000, Q counts them for x
    ''' above 5900000, and n numbers the cell of the given scale inside that square. "10000" gives
    ''' only "k/Q" and an unlisted scale gives Nothing.
    ''' </summary>
    Function Planset(ByVal x As Double, ByVal y As Double, ByVal m As String) As String

        Dim aibn As Integer
        Dim bibn As Integer
        Dim ibnp As Integer

        Dim Q As Integer
        Dim k As Integer
        Dim dalm As Integer

        ' Program PLANAI_symbolis
        ' Viršutinio kampo viso kvadrato koordinates

        k = CInt(Fix((y - 200000) / 5000))
        Q = CInt(Fix((x - 5900000) / 5000))
        ' Reduces x and y to offsets inside their square. Worked: x = 5912345, y = 207654 gives Q
        ' = 2, k = 1, and offsets 2345 and 2654.
        x = Fix(x - (Q * 5000 + 5900000))
        y = Fix(y - (k * 5000 + 200000))
        ' 0000/3050-1225 Konkreciam kvadratui m = 5000
        '   vvvväxxxx
        ' dydis:        200000-205000
        ' derinam:      5900000-5905000
        ' Randn kv numeris bendroje tinklelio sistemoj
        '             aibn -ilguma (abciso)
        '             bibn - platuma (ordinate)
        Select Case m
            ' dalm is the number of cells per side of the square, so a cell is 5000 / dalm units
            ' wide. For "10000" dalm stays 0 and the cell number computed below is not used in the
            ' result.
            Case "500" : dalm = 20
            Case "1000" : dalm = 10
            Case "2000" : dalm = 5
            Case "5000" : dalm = 2
        End Select
        ' Continuing the example with m = "1000" (dalm 10, cells of 500): aibn = 10 - Fix(2345 /
        ' 500) = 6, bibn = 10 - (Fix(2654 / 500) + 1) = 4, so ibnp = 6 * 10 - 4 = 56.
        aibn = dalm - (Fix(x / (5000 / dalm)))
        bibn = dalm - (Fix(y / (5000 / dalm)) + 1)
        ibnp = aibn * dalm - bibn

        Select Case m
            ' The zero-padded width grows with dalm so numbers keep a fixed length per scale; the
            ' example gives "1/2-056" for "1000".
            Case "500" : Planset = k & "/" & Q & "-" & Format(ibnp, "0000")
            Case "1000" : Planset = k & "/" & Q & "-" & Format(ibnp, "000")
            Case "2000" : Planset = k & "/" & Q & "-" & Format(ibnp, "00")
            Case "5000" : Planset = k & "/" & Q & "-" & Format(ibnp, "0")
            Case "10000" : Planset = k & "/" & Q
            Case Else : Planset = Nothing
        End Select

        Return Planset

    End Function
    ''' <summary>
    ''' Returns the genitive month name for 1 to 12 and an empty string for any other number.
    ''' </summary>
    Public Function menuo(ByVal msk As Integer) As String
        Select Case msk
            Case 1
                menuo = "sausio"
            Case 2
                menuo = "vasario"
            Case 3
                menuo = "kovo"
            Case 4
                menuo = "balandžio"
            Case 5
                menuo = "gegužės"
            Case 6
                menuo = "birželio"
            Case 7
                menuo = "liepos"
            Case 8
                menuo = "rugpjūčio"
            Case 9
                menuo = "rugsėjo"
            Case 10
                menuo = "spalio"
            Case 11
                menuo = "lapkričio"
            Case 12
                menuo = "gruodžio"
            Case Else
                menuo = ""
        End Select

    End Function

    ''' <summary>
    ''' Abbreviates every word except the last to its first letter plus ". " and keeps the last word
    ''' whole, e.g. "Aaa Bbb Ccc" becomes "A. B. Ccc". A single word is returned as is because the
    ''' loop runs from 0 to -1. Extra spaces give empty words, which add a bare ". ".
    ''' </summary>
    Function vpavarde(ByVal vp As String) As String
        Dim arr As Array
        Dim vardas As String
        Dim i As Integer
        arr = txt_arr(vp, " ")
        vardas = ""

        For i = 0 To UBound(arr, 1) - 1
            vardas = vardas + Microsoft.VisualBasic.Left((arr(i)), 1) + ". "
        Next i

        vpavarde = vardas + arr(UBound(arr, 1))

    End Function
    ''' <summary>
    ''' Splits "a;b" on the semicolon: exactly two parts return "a", and any other count returns the
    ''' whole input unchanged.
    ''' </summary>
    Public Function KviestinisAkte(ByVal Kviestinis As String)
        Dim KvietinioMasyvas() As String
        Dim Akte As String
        Akte = Kviestinis
        If Kviestinis.Length > 0 Then
            KvietinioMasyvas = Kviestinis.Split(";")
            If KvietinioMasyvas.Length = 2 Then Akte = KvietinioMasyvas(0)
        End If
        Return Akte
    End Function
    ''' <summary>
    ''' Reads the second half of the same "a;b" value as KviestinisAkte, giving "b" only when there
    ''' are exactly two parts and an empty string otherwise.
    ''' </summary>
    Public Function KviestinioIgaliojimas(ByVal Kviestinis As String)
        Dim KvietinioMasyvas() As String
        Dim Igaliojimas As String

        Igaliojimas = ""
        If Kviestinis.Length > 0 Then
            KvietinioMasyvas = Kviestinis.Split(";")
            If KvietinioMasyvas.Length = 2 Then Igaliojimas = KvietinioMasyvas(1)
        End If
        Return Igaliojimas
    End Function

    ''' <summary>
    ''' Concatenates non-empty parts in the order county, municipality, eldership, settlement,
    ''' street. Settlement precedence matches GyvViet (village over town over city). Worked: apskr
    ''' "A", sav "S", sen "E", k "K", gatvenr "G 1" give "A apskr. S E sen. K k. G 1".
    ''' </summary>
    Function adresas(ByVal apskr As String, ByVal sav As String, ByVal sen As String, ByVal miest As String, ByVal mstl As String, ByVal k As String, ByVal gatvenr As String, ByVal yra_viensedis As Boolean)
        Dim adr As String = ""
        adresas = ""
        If miest.Length > 0 Then adr = miest & " m."
        If mstl.Length > 0 Then adr = mstl & " mstl."
        If k.Length > 0 Then
            If yra_viensedis = True Then
                adr = k & " vs."
            Else
                adr = k & " k."
            End If
        End If

        ' Assigns rather than appends, which works because adresas is still empty at this point.
        If apskr.Length > 0 Then adresas = apskr & " apskr. "
        If sav.Length > 0 Then adresas = adresas + sav + " "

        If sen.Length > 0 Then
            adresas = adresas + sen + " sen. "
        End If
        If gatvenr.Length > 0 Then
            adresas = adresas + adr + " " + gatvenr
        Else
            adresas = adresas + adr
        End If

    End Function
    ''' <summary>
    ''' Normalises parcel numbers to "ss/oooo:nnnn". When both separators are present, the middle
    ''' and last parts are zero-padded if numeric and shorter than four, e.g. "12/34:5" becomes
    ''' "12/0034:0005"; the first part is kept as is. Text with a separator at position 0, or
    ''' missing one, goes to the digit-only branch.
    ''' </summary>
    Public Function kadnr(ByVal n As String) As String
        ' ss/oooo:nnnn ;;ss  - savivaldybės kodas
        '              oooo - apskrities kodo 4 skaitmenys
        '              nnnn - sklypo numeris

        kadnr = n
        Dim pas12 As Integer
        Dim pas18 As Integer
        pas12 = n.IndexOf("/")
        pas18 = n.IndexOf(":")
        If pas12 > 0 And pas18 > 0 Then
            Dim s12 As String = n.Substring(0, pas12) ' savivaldybė ;;;s 01-60
            Dim s18 As String = n.Substring(pas18 + 1, n.Length - pas18 - 1) 'sklypo numeris 1-9999
            '  X --> XXXX
            If (s18.Length < 4) And IsNumeric(s18) = True Then
                ' IsNumeric guards CInt, so non-numeric short parts are kept as written.
                s18 = Format(CInt(s18), "0000")
            End If
            Dim s1234 As String = n.Substring(pas12 + 1, pas18 - pas12 - 1)
            '  X --> XXXX
            If (s1234.Length < 4) And IsNumeric(s1234) = True Then
                s1234 = Format(CInt(s1234), "0000")
            End If
            Return (s12 & "/" & s1234 & ":" & s18)
        Else
            ' Digit-only input is cut by position: "123456789012" gives "1234/5678:9012". Lengths
            ' 8 to 11 give only the first eight characters with a trailing ":", and anything
            ' shorter than 8 is returned unchanged.
            Dim kadastrinis_nr_ilgis As Integer = Len(n)
            If kadastrinis_nr_ilgis >= 8 Then
                Dim kadastriniai_nr_ss As String
                Dim kadastriniai_nr_oooo As String
                Dim kadastriniai_nr_nnnn As String

                kadastriniai_nr_ss = Microsoft.VisualBasic.Left(n, 4)
                kadastriniai_nr_oooo = Mid(n, 5, 4)

                kadnr = kadastriniai_nr_ss & "/" & kadastriniai_nr_oooo & ":"

                If kadastrinis_nr_ilgis = 12 Then
                    kadastriniai_nr_nnnn = Microsoft.VisualBasic.Right(n, 4)
                    kadnr = kadnr & kadastriniai_nr_nnnn
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Splits trailing digits off g: "ABC12" gives {"ABC", "12"} and "ABC" gives {"ABC", ""}. The
    ''' loop widens the right-hand slice until it stops being numeric, so v ends one past the digit
    ''' run and both cuts use v - 1. Because the loop also stops at v = ilg, an all-numeric g keeps
    ''' its first character in the text part, e.g. "123" gives {"1", "23"}.
    ''' </summary>
    Public Function isk_txt_nr(ByVal g As String) As Array
        Dim txt_nr(1) As String
        Dim nr_t As String
        Dim v As Integer = 0
        Dim ilg As Integer = Len(g)

        Do
            v = v + 1
            nr_t = Microsoft.VisualBasic.Right(g, v)
        Loop While IsNumeric(nr_t) = True And v < ilg
        nr_t = Microsoft.VisualBasic.Right(g, v - 1)
        txt_nr(0) = Microsoft.VisualBasic.Left(g, ilg - v + 1)
        txt_nr(1) = nr_t
        Return txt_nr

    End Function
    ''' <summary>
    ''' Shoelace-style area: for each edge, including the closing edge from the last point back to
    ''' the first, it multiplies the change in column 2 by the mean of column 1 and sums the
    ''' results. Column 0 is not read, and the second dimension needs at least three columns. The
    ''' sign follows the vertex order: points (0,0), (0,1), (1,1), (1,0) in (column 1, column 2)
    ''' give -1, and the reverse order gives +1.
    ''' </summary>
    Public Function PlotasXY(ByVal XYarray As Array) As Double
        Dim Plotas As Double
        Dim Pl As Double
        Dim Dx As Double
        Dim Dy As Double
        Plotas = 0
        Pl = 0
        Dx = 0
        Dy = 0

        For i = 0 To XYarray.GetUpperBound(0)
            If i < XYarray.GetUpperBound(0) Then
                Dx = (CDbl(XYarray(i + 1, 2)) - CDbl(XYarray(i, 2)))
                Dy = (CDbl(XYarray(i + 1, 1)) + CDbl(XYarray(i, 1))) / 2
                Pl = Dx * Dy
            Else ' paskutinis taskas
                Dx = (CDbl(XYarray(0, 2)) - CDbl(XYarray(i, 2)))
                Dy = (CDbl(XYarray(0, 1)) + CDbl(XYarray(i, 1))) / 2
                Pl = Dx * Dy
            End If
            Plotas = Plotas + Pl
        Next i
        Return Plotas

    End Function
    ''' <summary>
    ''' Replaces the list contents with the rows returned by XrecordValdymas.ReadDataRows for
    ''' MyCommands.ribosID. Column 0 of each row becomes the item text and later columns become its
    ''' sub-items in order.
    ''' </summary>
    Public Sub data_to_listview_control(ByRef list As ListView, DataTableName As String)

        Dim DuomenuMasyvas As Array

        DuomenuMasyvas = XrecordValdymas.ReadDataRows(MyCommands.ribosID, DataTableName)

        list.Items.Clear()

        ' A Nothing first cell is taken to mean no rows, so the list is left empty.
        If Not IsNothing(DuomenuMasyvas(0, 0)) Then
            Dim listviewitem As ListViewItem = Nothing
            For i As Integer = 0 To DuomenuMasyvas.GetUpperBound(0)
                For j As Integer = 0 To DuomenuMasyvas.GetUpperBound(1)
                    If j = 0 Then
                        listviewitem = list.Items.Add(DuomenuMasyvas(i, j))
                    Else
                        listviewitem.SubItems.Add(DuomenuMasyvas(i, j))
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns the folder of the running assembly, including its trailing separator, by cutting the
    ''' full path at the last separator position found by Filename_Poz.
    ''' </summary>
    Public Function GetAssemblyPath() As String
        Dim FullAppName As String
        Dim PosImone As Integer
        FullAppName = System.Reflection.Assembly.GetExecutingAssembly.Location
        PosImone = Filename_Poz(FullAppName)
        GetAssemblyPath = Microsoft.VisualBasic.Left(FullAppName, PosImone)
    End Function
    ''' <summary>
    ''' Returns the 1-based position of the last directory separator, or 0 when there is none. "C:\a\b.dll"
    ''' gives 5 on Windows, so GetAssemblyPath returns the folder with its trailing separator, "C:\a\".
    ''' </summary>
    Public Function Filename_Poz(ByVal fullpath As String) As Integer
        Dim p As Integer
        Dim partial_extract_name As String
        p = InStr(1, fullpath, IO.Path.DirectorySeparatorChar, CompareMethod.Text)
        Filename_Poz = p

        ' Each pass searches the tail after the last found separator and adds the relative
        ' position to the running total. For "C:\a\b.dll" the positions are 3, then 3 + 2 = 5; the
        ' tail "b.dll" then gives 0 and the loop ends at 5.
        Do Until p = 0
            partial_extract_name = Microsoft.VisualBasic.Right(fullpath, Len(fullpath) - Filename_Poz)
            p = InStr(1, partial_extract_name, IO.Path.DirectorySeparatorChar, CompareMethod.Text)
            Filename_Poz = Filename_Poz + p
        Loop
    End Function
    ''' <summary>
    ''' Atlieka koregavimus arba papildymus įerašų tekstuose 
    ''' Keisti teksto dalį ir pridėti tekstą
    ''' 
    ''' </summary>
    ''' <param name="ListItem">Listviewitem su visais įrašo parametrais</param>
    ''' <returns>galutinis tekstas</returns>
    Public Function ServitutoPavadinimas(ByVal ListItem As ListViewItem) As String

        ' Joins the name in sub-item 2 with the plan marking (sub-item 3) and extra text (sub-item
        ' 4) when present. It appends ", numatomas" only when sub-item 6 is exactly "Taip", e.g.
        ' "N; pažymėtas plane - 1, X, numatomas". The row must have at least seven sub-items.
        ServitutoPavadinimas = ListItem.SubItems(2).Text
        If ListItem.SubItems(3).Text.Length > 0 Then
            ServitutoPavadinimas = ServitutoPavadinimas + "; pažymėtas plane - " + ListItem.SubItems(3).Text
        End If
        If ListItem.SubItems(4).Text.Length > 0 Then
            ServitutoPavadinimas = ServitutoPavadinimas + ", " + ListItem.SubItems(4).Text
        End If
        If ListItem.SubItems(6).Text = "Taip" Then ServitutoPavadinimas = ServitutoPavadinimas + ", numatomas"
    End Function
    ''' <summary>
    ''' The flag picks one of two disjoint row sets. True keeps only rows whose sub-item 7 (other
    ''' owner) is filled and appends that owner to the name; False keeps only rows where it is
    ''' empty. Sub-item 4 becomes the unique number and sub-items 2 and 3 are merged into the
    ''' marking.
    ''' </summary>
    Public Function GautStatiniuDuomenis(ByVal ListViewControl As ListView, ByVal NeprZemSav As Boolean) As StatinioDuomenys()
        'Statinio pavadinimas ir nepriklausomas savininkas
        '   - NeprZemSav  - True - statinio kitas savininkas
        '                      False - kai statinio ir žemės sklypo savininkas sutampa, bet tik kai žemės sklypas įregistruotas
        'Masyvo struktūra sulyginta su RC POS statinio rodiklių aprašymu
        'StatDuom.UnikalusNr        - POS_OBJEKTO_KODAS
        'StatDuom.Stat_pavad_ir_nepr_savinink  - POS_OBJEKTO_APRASAS_FORMATUOTAS
        'StatDuom.PazymZSP    - POS_ZFORMAVIMO_SLANKSTIS_NR_KN

        'Žymėjimai artimi esamiems
        Dim StatDuom(-1) As StatinioDuomenys

        For Each lvi As ListViewItem In ListViewControl.Items
            Dim StatinioPavadinimas As String = ""

            StatinioPavadinimas = lvi.SubItems(1).Text
            ' The owner text is appended whenever the flag is True, but rows with an empty owner
            ' are then skipped, so no stored name ends in a bare ", ".
            If NeprZemSav = True Then StatinioPavadinimas += ", " & lvi.SubItems(7).Text
            If (lvi.SubItems(7).Text.Length > 0) And (NeprZemSav = True) Then
                UzpildytStatinioDuomenis(StatDuom, StatinioPavadinimas, lvi.SubItems(4).Text, lvi.SubItems(2).Text, lvi.SubItems(3).Text)
            ElseIf lvi.SubItems(7).Text.Length = 0 And NeprZemSav = False Then
                UzpildytStatinioDuomenis(StatDuom, StatinioPavadinimas, lvi.SubItems(4).Text, lvi.SubItems(2).Text, lvi.SubItems(3).Text)
            End If

        Next

        Return StatDuom
    End Function
    ''' <summary>
    ''' Grows the array by one on every call and fills the new last element. The marking prefers
    ''' ZymejimasGKTR and shows ZymejimasRC in brackets only when both are filled and differ: "3"
    ''' and "5" give "3 (5)", equal values give "3", and a single filled value is used alone.
    ''' </summary>
    Private Sub UzpildytStatinioDuomenis(ByRef StatDuom() As StatinioDuomenys, ByVal StatinioPavadinimas As String, ByVal UnikalusNr As String, ByVal ZymejimasGKTR As String, ByVal ZymejimasRC As String)
        Dim naujasItemNr As Integer

        ReDim Preserve StatDuom(UBound(StatDuom) + 1)
        naujasItemNr = UBound(StatDuom)
        StatDuom(naujasItemNr).Stat_pavad_ir_nepr_savinink = StatinioPavadinimas
        StatDuom(naujasItemNr).UnikalusNr = UnikalusNr
        If ZymejimasRC.Length > 0 Then
            If ZymejimasGKTR.Length > 0 Then
                If ZymejimasGKTR = ZymejimasRC Then
                    StatDuom(naujasItemNr).PazymZSP = ZymejimasGKTR
                Else
                    StatDuom(naujasItemNr).PazymZSP = ZymejimasGKTR & " (" & ZymejimasRC & ")"
                End If
            Else
                StatDuom(naujasItemNr).PazymZSP = ZymejimasRC
            End If
        Else
            If ZymejimasGKTR.Length > 0 Then
                StatDuom(naujasItemNr).PazymZSP = ZymejimasGKTR
            Else
                StatDuom(naujasItemNr).PazymZSP = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the genitive form of a place name. Fixed multi-word names are matched first;
    ''' otherwise the ending decides. Three-letter endings are tried before two-letter and then
    ''' one-letter ones, so "tis" becomes "čio" instead of the "is" rule's "io". Examples: "Kaunas"
    ''' gives "Kauno", "Alytus" gives "Alytaus", "Naujoji" gives "Naujosios", and "Utena" gives
    ''' "Utenos". A name matching no rule returns an empty string.
    ''' </summary>
    Public Function kilmininkas(ByVal tekstas As String) As String
        kilmininkas = ""

        Select Case tekstas
            Case "Naujoji Akmenė"
                kilmininkas = "Naujosios Akmenės"
            Case "Senoji Varėna"
                kilmininkas = "Senosios Varėnos"
            Case "Didžioji Riešė"
                kilmininkas = "Didžiosios Riešės"
            Case "Didžiosios Kabiškės"
                kilmininkas = "Didžiųjų Kabiškių"
            Case "Didieji Lygainiai"
                kilmininkas = "Didžiųjų Lygainių"
            Case "Naujasis Daugėliškis"
                kilmininkas = "Naujojo Daugėliškio"
            Case "Naujoji Kietaviškė"
                kilmininkas = "Naujosios Kietaviškės"
            Case "Senoji Radiškė"
                kilmininkas = "Senosios Radiškės"
            Case "Senoji Įpiltis"
                kilmininkas = "Senosios Įpilties"
            Case "Naujoji Ūta"
                kilmininkas = "Naujosios Ūtos"
            Case "Tyrulių pelkės"
                kilmininkas = tekstas
            Case "Senieji Trakai"
                kilmininkas = "Senųjų Trakų"
            Case "Žarėnai-Latveliai"
                kilmininkas = "Žarėnų-Latvelių"
            Case Else

                'savivaldybės
                Dim priesaga As String = Microsoft.VisualBasic.Right(tekstas, 3)
                Dim pavadinimas As String = Microsoft.VisualBasic.Left(tekstas, Len(tekstas) - 3)

                Select Case priesaga
                    Case "tis"
                        kilmininkas = pavadinimas + "čio"
                    Case "nys"
                        kilmininkas = pavadinimas + "nių"
                    Case "jys"
                        kilmininkas = pavadinimas + "jo"
                    Case "dis"
                        kilmininkas = pavadinimas + "džio"

                    Case "dys"
                        kilmininkas = pavadinimas + "džio"
                    Case Else
                        Dim priesaga3 As String = Microsoft.VisualBasic.Right(tekstas, 2)
                        Dim pavadinimas3 As String = Microsoft.VisualBasic.Left(tekstas, Len(tekstas) - 2)
                        Select Case priesaga3
                            Case "us"
                                kilmininkas = pavadinimas3 + "aus"
                            Case "as"
                                kilmininkas = pavadinimas3 + "o"
                            Case "ai"
                                kilmininkas = pavadinimas3 + "ų"
                            Case "ės"
                                kilmininkas = pavadinimas3 + "ių"
                            Case "ji"
                                kilmininkas = pavadinimas3 + "sios"
                            Case "is"
                                kilmininkas = pavadinimas3 + "io"
                            Case "os"
                                kilmininkas = pavadinimas3 + "ų"
                            Case "io"
                                ' Names ending in "io" are returned unchanged.
                                kilmininkas = tekstas
                            Case "ys"
                                kilmininkas = pavadinimas3 + "io"
                            Case Else

                                Dim priesaga4 As String = Microsoft.VisualBasic.Right(tekstas, 1)
                                Dim pavadinimas4 As String = Microsoft.VisualBasic.Left(tekstas, Len(tekstas) - 1)
                                Select Case priesaga4
                                    Case "ė"
                                        kilmininkas = pavadinimas4 + "ės"
                                    Case "a"
                                        kilmininkas = pavadinimas4 + "os"

                                End Select

                        End Select
                End Select

        End Select

    End Function
    ''' <summary>
    ''' Replaces fixed single characters with Lithuanian letters, one case-sensitive Replace each.
    ''' Order matters where a target is also a source. "Ų" is turned into "ž" before "Ę" is turned
    ''' into "Ų", and "Ę" is consumed before "·" produces "Ę", so letters produced by a step are not
    ''' replaced again.
    ''' </summary>
    Public Function LtRaides(ByVal BlogasTxt As String) As String
        '   Ą
        '   Č
        '   Ę
        '   Ė
        '   Į
        '   Š
        '   Ū
        '   Ų
        '   Ž
        BlogasTxt = BlogasTxt.Replace("µ", "Ą")
        BlogasTxt = BlogasTxt.Replace("Ń", "č")
        BlogasTxt = BlogasTxt.Replace("¶", "Č")
        BlogasTxt = BlogasTxt.Replace("Ņ", "ę")
        BlogasTxt = BlogasTxt.Replace("Ų", "ž")
        BlogasTxt = BlogasTxt.Replace("Ę", "Ų")
        BlogasTxt = BlogasTxt.Replace("·", "Ę")
        BlogasTxt = BlogasTxt.Replace("Ó", "ė")
        BlogasTxt = BlogasTxt.Replace("ø", "Ė")
        BlogasTxt = BlogasTxt.Replace("½", "Į")
        BlogasTxt = BlogasTxt.Replace("Ō", "į")
        BlogasTxt = BlogasTxt.Replace("¾", "Š")
        BlogasTxt = BlogasTxt.Replace("Õ", "š")
        BlogasTxt = BlogasTxt.Replace("×", "ū")
        BlogasTxt = BlogasTxt.Replace("Ē", "Ū")
        BlogasTxt = BlogasTxt.Replace("Ö", "ų")
        BlogasTxt = BlogasTxt.Replace("Ļ", "Ž")
        Return (BlogasTxt)
    End Function
    ''' <summary>
    ''' Removes the diacritics of the nine Lithuanian letters in both cases, e.g. "Šiaulių" becomes
    ''' "Siauliu". Other characters are untouched and an empty string is returned as is. There is no
    ''' declared return type, so the result is returned as Object.
    ''' </summary>
    Public Function pakeistLTraides(ByVal TekstasLT As String)
        '   Ą
        '   Č
        '   Ę
        '   Ė
        '   Į
        '   Š
        '   Ū
        '   Ų
        '   Ž
        If TekstasLT.Length > 0 Then
            TekstasLT = TekstasLT.Replace("ą", "a")
            TekstasLT = TekstasLT.Replace("Ą", "A")
            TekstasLT = TekstasLT.Replace("č", "c")
            TekstasLT = TekstasLT.Replace("Č", "C")
            TekstasLT = TekstasLT.Replace("ę", "e")
            TekstasLT = TekstasLT.Replace("Ę", "E")
            TekstasLT = TekstasLT.Replace("ė", "e")
            TekstasLT = TekstasLT.Replace("Ė", "E")
            TekstasLT = TekstasLT.Replace("į", "i")
            TekstasLT = TekstasLT.Replace("Į", "I")
            TekstasLT = TekstasLT.Replace("š", "s")
            TekstasLT = TekstasLT.Replace("Š", "S")
            TekstasLT = TekstasLT.Replace("ų", "u")
            TekstasLT = TekstasLT.Replace("Ų", "U")
            TekstasLT = TekstasLT.Replace("ū", "u")
            TekstasLT = TekstasLT.Replace("Ū", "U")
            TekstasLT = TekstasLT.Replace("ž", "z")
            TekstasLT = TekstasLT.Replace("Ž", "Z")
        End If
        Return (TekstasLT)
    End Function

    ''' <summary>
    ''' Sukuria struktūrą su informacija apie visų žemės sklypų buvusių savininkų kvietimus ir laiškus, užpildo visus parametrus į visas kintamojo elementus.
    ''' </summary>
    ''' <param name="KVDATA">ListView - lentelė su duomenimis pilnai suformatuota. 
    ''' Svarbui jos struktūra:
    ''' 0 - indentifikavimo žymė
    ''' 1 – kvietinys
    ''' 2 – kvietinio adresas
    ''' 3 – pagal ką buvo ieškoma žemės sklypas
    ''' 4 – kvietimyno ženklinimo data
    ''' 5 – ženklinimo laikas
    ''' 6 - laiškas sukurtas
    ''' 7 - siuntimo bendra informacija
    ''' 8 - sukurtas fragmentas 
    ''' 9 – atstovauja vieš. teisę.
    ''' 10 – pasirinkimas dėl žemės sklypo vienas, arba „įregistruota“, arba „projektinis“, arba „nesuformuota“
    ''' 11 – kadastro arba projektinio Nr.
    ''' 12 – kvietimo suformavimo data
    ''' 13 – kvietimo Nr.
    ''' 14 - layout Nr
    ''' </param>
    ''' <returns></returns>
    Public Function GautKvietimus(ByVal KVDATA As ListView) As Kvietimas()
        ' Rows sharing a value in sub-item 13 form one invitation. The first such row supplies the
        ' personal and date fields. Every later row with the same number only adds its neighbour
        ' text and is marked in Tikrinimas, so the outer loop skips it. Rows with an empty
        ' sub-item 13 are ignored.
        Dim Kv(-1) As Kvietimas
        If KVDATA.Items.Count > 0 Then
            ' Holds one flag per row, with indices matching KVDATA.Items; a flag is only ever set
            ' for rows after the current one.
            Dim Tikrinimas(KVDATA.Items.Count - 1) As Boolean
            For i = 0 To KVDATA.Items.Count - 1
                Dim lvi1 As ListViewItem = KVDATA.Items(i)
                If (Tikrinimas(i) = False) Then    'Kadangi kvietimai nebūtinai suvesti iš eilės... Kieno nors kvietimas susideda iš dviejų eilučių.
                    If lvi1.SubItems(13).Text.Length > 0 Then   'Yra nurodytas kvietimo numeris - vertiname tik požymėjusius kvietimo numerius
                        ReDim Preserve Kv(UBound(Kv) + 1)
                        Kv(UBound(Kv)).KviestinisAsmuo = lvi1.SubItems(1).Text
                        Kv(UBound(Kv)).KviestinioAdresas = lvi1.SubItems(2).Text
                        Kv(UBound(Kv)).ZenklinimoData = lvi1.SubItems(4).Text
                        Kv(UBound(Kv)).ZenklinimoLaikas = lvi1.SubItems(5).Text
                        Kv(UBound(Kv)).SukurtiVoka = lvi1.SubItems(6).Text
                        Kv(UBound(Kv)).LaiskoIssiuntimoInfo = lvi1.SubItems(7).Text
                        Kv(UBound(Kv)).SukurtiFragmenta = lvi1.SubItems(8).Text
                        Kv(UBound(Kv)).Atstovauja = lvi1.SubItems(9).Text

                        'Jos atstovauja - geriau naudoti tiesiai iš rodiklių lentelės
                        Kv(UBound(Kv)).KvietimoData = lvi1.SubItems(12).Text
                        Kv(UBound(Kv)).KvietimoNr = lvi1.SubItems(13).Text

                        Dim TxtArray() As String

                        ' A purely numeric invitation number is used as the layout number.
                        ' Otherwise its trailing digits are used, e.g. "K12" gives "12", and a
                        ' number without trailing digits is used whole.
                        If IsNumeric(lvi1.SubItems(13).Text) Then
                            'žymima tik paskutini.
                            Kv(UBound(Kv)).LayoutNr = lvi1.SubItems(13).Text
                        Else
                            TxtArray = isk_txt_nr(lvi1.SubItems(13).Text)
                            If IsNumeric(TxtArray(1)) Then
                                Kv(UBound(Kv)).LayoutNr = TxtArray(1)
                            Else
                                Kv(UBound(Kv)).LayoutNr = lvi1.SubItems(13).Text
                            End If
                        End If

                        ' Starting from empty strings lets the merge loop below test Length
                        ' without a Nothing check.
                        Kv(UBound(Kv)).GretimybesIregistruotos = ""
                        Kv(UBound(Kv)).GretimybesProjektines = ""
                        Kv(UBound(Kv)).GretimybesNesuformuotos = ""

                        ' The first eight characters of sub-item 10 select the category, so that
                        ' text must be at least eight characters long. An unmatched prefix leaves
                        ' all three neighbour fields empty for this row.
                        Select Case lvi1.SubItems(10).Text.Substring(0, 8)
                            Case "įregistr"
                                Kv(UBound(Kv)).GretimybesIregistruotos = "kadastro Nr. " + lvi1.SubItems(11).Text + ", " + lvi1.SubItems(3).Text
                            Case "projekti"
                                Kv(UBound(Kv)).GretimybesProjektines = "projektinis Nr. " + lvi1.SubItems(11).Text + ", " + lvi1.SubItems(3).Text
                            Case "nesuform"
                                Kv(UBound(Kv)).GretimybesNesuformuotos = lvi1.SubItems(3).Text
                        End Select

                        ' Later rows with the same number append to their category with "; ", e.g.
                        ' two registered rows give "kadastro Nr. A, B; kadastro Nr. C, D". The
                        ' order follows the row order in the list.
                        For j = i + 1 To KVDATA.Items.Count - 1
                            Dim lvi2 As ListViewItem = KVDATA.Items(j)
                            If lvi1.SubItems(13).Text = lvi2.SubItems(13).Text Then
                                Select Case lvi2.SubItems(10).Text.Substring(0, 8)
                                    Case "įregistr"
                                        If Kv(UBound(Kv)).GretimybesIregistruotos.Length > 0 Then
                                            Kv(UBound(Kv)).GretimybesIregistruotos = Kv(UBound(Kv)).GretimybesIregistruotos + "; kadastro Nr. " + lvi2.SubItems(11).Text + ", " + lvi2.SubItems(3).Text
                                        Else
                                            Kv(UBound(Kv)).GretimybesIregistruotos = "kadastro Nr. " + lvi2.SubItems(11).Text + ", " + lvi2.SubItems(3).Text
                                        End If
                                    Case "projekti"
                                        If Kv(UBound(Kv)).GretimybesProjektines.Length > 0 Then
                                            Kv(UBound(Kv)).GretimybesProjektines = Kv(UBound(Kv)).GretimybesProjektines + "; projektinis Nr. " + lvi2.SubItems(11).Text + ", " + lvi2.SubItems(3).Text
                                        Else
                                            Kv(UBound(Kv)).GretimybesProjektines = "projektinis Nr. " + lvi2.SubItems(11).Text + ", " + lvi2.SubItems(3).Text
                                        End If
                                    Case "nesuform"
                                        If Kv(UBound(Kv)).GretimybesNesuformuotos.Length > 0 Then
                                            Kv(UBound(Kv)).GretimybesNesuformuotos = Kv(UBound(Kv)).GretimybesNesuformuotos + "; " + lvi2.SubItems(3).Text
                                        Else
                                            Kv(UBound(Kv)).GretimybesNesuformuotos = lvi2.SubItems(3).Text
                                        End If
                                End Select
                                ' Set even when the category is unmatched, so such rows are still
                                ' never treated as a separate invitation.
                                Tikrinimas(j) = True
                            End If
                        Next
                    End If
                End If
            Next

        End If

        Return Kv

    End Function

End Module

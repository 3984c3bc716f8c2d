' Pulls readable text out of a PdfSharp document, giving one string for each font run inside each
' text block of every page content stream. ExtractPDFTexts drives the work: it cuts each content
' stream into BT…ET blocks, and GetFontTextObjects splits each block at its Tf operators.
' GetDecodedPDFFontTexts then walks the Tj, TJ and ' operators of each run, and GetOperatorText
' pulls out the raw operand, undoing escapes and splitting arrays into "|"-separated pieces.
' Decoding goes through the font's ToUnicode and Differences maps for the page. The helpers assume
' every operator ends with a line feed, and they keep that line feed at the front of each
' remainder so the next operand can still be found.
Imports PdfSharp.Pdf

Partial Module PDF_valdymas

    Dim AGL As List(Of CMapGlyph) = Nothing


    ''' <summary>
    ''' Splits one text block into font runs, working from the last Tf back to the first. For "/TT2
    ''' 1 Tf\n(A)Tj\n/TT3 1 Tf\n(B)Tj\n", the first pass yields "/TT3" with "\n(B)Tj\n" and the
    ''' second yields "/TT2" with "\n(A)Tj\n". Anything before the first Tf is dropped, and a block
    ''' with no Tf gives an empty list.
    ''' </summary>
    Private Function GetFontTextObjects(ByVal PDFTextObject As String) As List(Of FontTextObject)
        Dim RetVal As New List(Of FontTextObject)
        Dim TextStartIndex_Past = 0
        Dim FontOperator = "Tf" & vbLf
        Do
            ' Searching from the end lets the string be cut back after each hit, so the next pass
            ' finds the preceding Tf.
            Dim TextStartIndex As Integer = PDFTextObject.LastIndexOf(FontOperator)
            If TextStartIndex >= 0 Then
                Dim FontFound = False
                For FontNameIndex = TextStartIndex To 0 Step -1
                    ' With a count of 1, IndexOf matches only at FontNameIndex, so this backward
                    ' loop stops at the nearest "/" at or before the Tf.
                    Dim FontKeyStartIndex = PDFTextObject.IndexOf("/", FontNameIndex, 1)
                    If FontKeyStartIndex >= 0 Then
                        ' The key keeps its leading slash and runs up to the first space, e.g.
                        ' "/TT2"; ExtractPDFTexts looks it up in the page maps exactly as is.
                        Dim FontKey = PDFTextObject.Substring(FontKeyStartIndex, PDFTextObject.IndexOf(" ", FontKeyStartIndex) - FontKeyStartIndex)
                        ' Starts one character before the end of "Tf\n", on the line feed, so the
                        ' run begins with the vbLf that GetOperatorText's vbLf & "(" delimiter
                        ' needs.
                        Dim TextObject = PDFTextObject.Substring(TextStartIndex + FontOperator.Length - 1, PDFTextObject.Length - (TextStartIndex + FontOperator.Length - 1))
                        Dim TmpFontTextObject As New FontTextObject
                        TmpFontTextObject.FontKey = FontKey
                        TmpFontTextObject.TextObject = TextObject
                        RetVal.Add(TmpFontTextObject)
                        ' Everything from the font key onward is now captured, so it is removed
                        ' before the next search.
                        PDFTextObject = PDFTextObject.Substring(0, FontKeyStartIndex)
                        FontFound = True
                        Exit For
                    End If
                Next
                ' A Tf with no "/" before it ends the scan; runs already collected are still
                ' returned.
                If Not FontFound Then Exit Do
            Else
                Exit Do
            End If
        Loop While PDFTextObject.Length > 0
        ' Runs were gathered last-first, so reversing restores document order.
        RetVal.Reverse()
        Return RetVal
    End Function


    ''' <summary>
    ''' Collects one decoded string per show-text operator in a font run, in order of appearance.
    ''' </summary>
    Private Function GetDecodedPDFFontTexts(ByVal FontTextObject As String, ByVal FontCMapToUnicode As CMapToUnicode, ByVal FontCMapDifferences As CMapDifferences) As List(Of String)
        Dim RetVal As New List(Of String)
        Dim TJStartIndex = -1
        Dim HTJStartIndex = -1
        Dim ApostropeStartIndex = -1


        Dim Tj = "Tj" & vbLf
        Dim ArrayTJ = "TJ" & vbLf
        Dim Apostrophe = "'" & vbLf
        Dim TextString As String
        Do
            TJStartIndex = FontTextObject.IndexOf(Tj)
            HTJStartIndex = FontTextObject.IndexOf(ArrayTJ)
            ApostropeStartIndex = FontTextObject.IndexOf(Apostrophe)
            TextString = ""
            Dim lubTextType As String = ""
            ' Takes whichever operator occurs first, treating -1 as absent. For "\n(A)'\n(B)Tj\n",
            ' the apostrophe at 4 beats Tj at 8.
            If (TJStartIndex < HTJStartIndex Or HTJStartIndex = -1) And (TJStartIndex < ApostropeStartIndex Or ApostropeStartIndex = -1) And TJStartIndex >= 0 Then
                TextString = GetOperatorText(FontTextObject, TJStartIndex, lubTextType)
                ' The cut starts on the line feed that ends the operator, so the next operand is
                ' again preceded by vbLf.
                FontTextObject = FontTextObject.Substring(TJStartIndex + Tj.Length - 1, FontTextObject.Length - TJStartIndex - Tj.Length + 1)
            ElseIf (HTJStartIndex < ApostropeStartIndex Or ApostropeStartIndex = -1) And (HTJStartIndex < TJStartIndex Or TJStartIndex = -1) And HTJStartIndex >= 0 Then
                TextString = GetOperatorText(FontTextObject, HTJStartIndex, lubTextType)
                FontTextObject = FontTextObject.Substring(HTJStartIndex + ArrayTJ.Length - 1, FontTextObject.Length - HTJStartIndex - ArrayTJ.Length + 1)
            ElseIf (ApostropeStartIndex < HTJStartIndex Or HTJStartIndex = -1) And (ApostropeStartIndex < TJStartIndex Or TJStartIndex = -1) And ApostropeStartIndex >= 0 Then
                TextString = GetOperatorText(FontTextObject, ApostropeStartIndex, lubTextType)
                FontTextObject = FontTextObject.Substring(ApostropeStartIndex + Apostrophe.Length - 1, FontTextObject.Length - ApostropeStartIndex - Apostrophe.Length + 1)
            End If
            If TextString.Length > 0 Then
                ' Hex array segments are decoded one by one, so the "|" between them stays.
                Dim TmpStr As String = If(lubTextType = "hex", String.Join("|", TextString.Split("|"c).Select(Function(h) GetUnicodeString(h, FontCMapToUnicode, FontCMapDifferences, lubTextType))), GetUnicodeString(TextString, FontCMapToUnicode, FontCMapDifferences, lubTextType))
                RetVal.Add(TmpStr)
            End If
            ' An operator with an empty operand adds nothing, and the operators after it are still read.
        Loop While FontTextObject.Length > 0 And (TJStartIndex >= 0 Or HTJStartIndex >= 0 Or ApostropeStartIndex >= 0)
        Return RetVal
    End Function

    ''' <summary>
    ''' Returns the operand that ends just before the operator at OpertatorIndex and sets TextType
    ''' to "txt" or "hex". Array operands come back as "|"-prefixed pieces.
    ''' </summary>
    Private Function GetOperatorText(ByVal FontTextObject As String, ByVal OpertatorIndex As Integer, ByRef TextType As String) As String
        'examples:
        '[<0506>-10<0506>1<050606>-10<05>-1<0605>86<06>-10<06050506>]TJ
        '[(N)2(IP)-190(D)-3(E)5(MO)-4(NS)3(TR)3(A)-9(V)-1(IM)-5(Ą )]TJ
        '$ÏD$Ï&ÏE$ÏM>$Ï;O$ÏN$Ï&S$Ï

        Dim RetVal As String = ""
        Dim TextStartIndex = -1
        Dim TypeDel = ""
        Dim Found = False
        Dim lubOperatorEndIndex As Integer
        'iesko koks tekstas priklauso kokiam procinam simboliui
        For lubOperatorEndIndex = OpertatorIndex To OpertatorIndex - 2 Step -1
            Dim TestText As String = FontTextObject.Substring(lubOperatorEndIndex, 1)
            If TestText = ")" Then
                TextType = "txt"
                TypeDel = vbLf & "("
                Found = True
                Exit For
            ElseIf TestText = "]" Then
                TextType = "txt"
                TypeDel = vbLf & "["
                Found = True
                Exit For
            ElseIf TestText = ">" Then
                TextType = "hex"
                TypeDel = "<"
                Found = True
                Exit For
            End If
        Next
        If Found Then
            For lubOperatoStartIndex As Integer = lubOperatorEndIndex - 1 To 0 Step -1

                If TextStartIndex < 0 Then
                    ' A count equal to TypeDel.Length means the opener must start exactly at this
                    ' position, so the scan stops at the nearest one. Because a line feed is
                    ' required before "(" or "[", a bracket inside the text is not taken as the
                    ' start.
                    TextStartIndex = FontTextObject.IndexOf(TypeDel, lubOperatoStartIndex, TypeDel.Length)
                End If
                If TextStartIndex >= 0 Then
                    ' For "\n(AB)Tj", the end is at 4 and the opener at 0, so this takes
                    ' Substring(2, 2) = "AB".
                    RetVal = FontTextObject.Substring(TextStartIndex + TypeDel.Length, lubOperatorEndIndex - (TypeDel.Length + TextStartIndex))

                    'b. \) – raides pažymėtinos, kai piešiamas simbolis ")". Pvz.: (Pvz.: a: "0.034 g", b: "0.00 (\) 1.1964 kg") turi būti rodoma atitinkamai a: 0.034 g ir b: 0.00 ) 1.1964 kg)
                    If TypeDel <> vbLf & "[" Then RetVal = RetVal.Replace("\)", ")")
                    'c. \( – raides pažymėtinos, kai piešiamas simbolis "(". Pvz.: (Pvz.: a: "0.034 g", b: "0.00 (\) 1.1964 kg") turi būti rodoma atitinkamai a: 0.034 g ir b: 0.00 ) 1.1964 kg)
                    RetVal = RetVal.Replace("\(", "(")
                    'd. \\ (atitinka simbolį "\") – raides pažymėtinos, kai piešiamas simbolis "\" (Pvz.: (Pvz.: a: "galimas daiktas \\ 0.034 g" turi būti rodoma a: galimas daiktas \ 0.034 g)
                    RetVal = RetVal.Replace("\\", "\")
                    'e. \n (newline) – jei objektas sudėtingas, rašomas ne į 1 eilutę. Pvz.: (Pvz.: (10.\n324 \n 2) turi būti perskaityta kaip 10.324   2) 
                    RetVal = RetVal.Replace("\n", vbLf)
                    'f. \r (newline) – jei objektas sudėtingas, rašomas ne į 1 eilutę.
                    RetVal = RetVal.Replace("\r", vbCr)

                    ' An array keeps only its string and hex pieces; kerning numbers are dropped.
                    ' "[(N)2(IP)-190(D)]" becomes "|N|IP|D".
                    If TypeDel = vbLf & "[" Then
                        'Jeigu tekstas rašomas 1 eilute, atskiriant naudojamus || operatorius
                        'BT
                        '/TT2 1 Tf
                        '0.89 0 0 0.8 55.8 729.14 Tm
                        '[<0506>-10<0506>1<050606>-10<05>-1<0605>86<06>-10<06050506>]TJ           'Teksto pradžia
                        'ET

                        Dim TextStrForRemove As String = RetVal
                        RetVal = ""
                        Dim vien_teksto As String = ""
                        While True
                            Dim TextStartIndex456 As Integer = TextStrForRemove.IndexOf("(")
                            ' A hex segment before any literal one, as in the example above, is
                            ' taken whole up to its ">", and the array is then decoded as hex.
                            Dim HexStartIndex As Integer = TextStrForRemove.IndexOf("<")
                            If HexStartIndex >= 0 And (HexStartIndex < TextStartIndex456 Or TextStartIndex456 < 0) Then
                                Dim HexEndIndex As Integer = TextStrForRemove.IndexOf(">", HexStartIndex)
                                If HexEndIndex < 0 Then Exit While
                                ' One hex piece switches the whole array to hex, so the caller
                                ' splits on "|" and decodes each piece separately.
                                TextType = "hex"
                                RetVal &= "|" & TextStrForRemove.Substring(HexStartIndex + 1, HexEndIndex - HexStartIndex - 1)
                                TextStrForRemove = TextStrForRemove.Substring(HexEndIndex + 1)
                            ElseIf TextStartIndex456 >= 0 Then
                                Dim TextEndIndex As Integer
                                ' The search for ")" starts two characters past "(", so the first
                                ' content character is never taken as the closing parenthesis.
                                Dim j As Integer = TextStartIndex456 + 2
                                Do
                                    TextEndIndex = TextStrForRemove.IndexOf(")", j)
                                    If TextEndIndex > 0 Then
                                        If TextStrForRemove.Substring(TextEndIndex - 1, 1) = "\" Then
                                            ' An escaped ")" loses its backslash. After the
                                            ' removal, j points just past that parenthesis, so the
                                            ' search goes on for the real end.
                                            TextStrForRemove = TextStrForRemove.Remove(TextEndIndex - 1, 1)
                                            j = TextEndIndex
                                        Else
                                            Exit Do
                                        End If
                                    Else
                                        ' An unclosed literal ends parsing, and the pieces
                                        ' collected so far are kept.
                                        Exit While
                                    End If
                                Loop
                                vien_teksto = TextStrForRemove.Substring(TextStartIndex456 + 1, TextEndIndex - TextStartIndex456 - 1)
                                If vien_teksto.Length > 0 Then
                                    RetVal &= "|" & vien_teksto
                                    TextStrForRemove = TextStrForRemove.Substring(TextEndIndex + 1, TextStrForRemove.Length - TextEndIndex - 1)
                                    If TextStrForRemove.Length <= 0 Then Exit While
                                Else
                                    ' An empty literal also stops parsing of the remaining array.
                                    Exit While
                                End If
                            Else
                                Exit While
                            End If
                        End While

                    End If
                    Exit For
                End If
            Next
        End If
        ' Stays "" when no ")", "]" or ">" is found near the operator.
        Return RetVal
    End Function

    ''' <summary>
    ''' Returns one string per non-empty font run across all pages, in page, stream and block order.
    ''' A document with no text gives an empty array.
    ''' </summary>
    Public Function ExtractPDFTexts(ByVal doc As PdfDocument) As String()
        Dim RetVal(-1) As String
        For Each Page As PdfPage In doc.Pages
            Dim PDFPageFontsToUnicodeCMap = GetPDFPageFontsToUnicodeCMap(Page)
            Dim PDFPageFontsDifferenceCMap = GetPDFPageFontsDifferenceCMap(Page)
            ' Page.Contents is treated as an array of stream dictionaries, and each stream is
            ' scanned separately.
            For PageContentIndex As Integer = 0 To CType(Page.Contents, PdfArray).Elements.Count - 1

                Dim stringList As List(Of String)
                ' Each string returned for the BT…ET pattern is handed to GetFontTextObjects as
                ' one text block.
                stringList = GetListOfStrings(CType(Page.Contents, PdfArray).Elements.GetDictionary(PageContentIndex).Stream.ToString, "BT\n(.*?)ET\n")

                For Each TextObject In stringList
                    Dim PDFFontTextObjects As List(Of FontTextObject) = GetFontTextObjects(TextObject)
                    For Each PDFFontTextObject In PDFFontTextObjects
                        Dim FontKey = PDFFontTextObject.FontKey
                        Dim FontTextNodes = PDFFontTextObject.TextObject

                        ' Empty maps are the default, so a font missing from the page maps is
                        ' still decoded, just without any entries.
                        Dim FontCMapToUnicode As New CMapToUnicode
                        FontCMapToUnicode.CMapChars = New List(Of CMapChar)
                        FontCMapToUnicode.CMapRanges = New List(Of CMapRange)

                        Dim FontCMapDifferences As New CMapDifferences
                        FontCMapDifferences.CMapChars = New List(Of CMapChar)
                        If PDFPageFontsToUnicodeCMap.ContainsKey(FontKey) Then
                            FontCMapToUnicode = PDFPageFontsToUnicodeCMap(FontKey)
                        End If
                        Dim SimbolsDivider = ""
                        If PDFPageFontsDifferenceCMap.ContainsKey(FontKey) Then
                            FontCMapDifferences = PDFPageFontsDifferenceCMap(FontKey)
                            ' Pieces are joined with a space only for fonts that have a
                            ' Differences map; otherwise they are joined directly.
                            SimbolsDivider = " "
                        End If


                        Dim DecodedPDFFontTexts = GetDecodedPDFFontTexts(FontTextNodes, FontCMapToUnicode, FontCMapDifferences)
                        Dim NewString = ""
                        For Each DecodedPDFFontText In DecodedPDFFontTexts
                            If NewString.Length = 0 Then
                                NewString = DecodedPDFFontText
                            Else
                                NewString &= SimbolsDivider & DecodedPDFFontText
                            End If
                        Next

                        If NewString.Length > 0 Then
                            ' The array starts as RetVal(-1), which is empty (UBound -1), so the
                            ' first string lands at index 0; each addition grows the array by one.
                            ReDim Preserve RetVal(UBound(RetVal) + 1)
                            RetVal(UBound(RetVal)) = NewString
                        End If
                    Next
                Next
            Next
        Next
        Return RetVal
    End Function


End Module

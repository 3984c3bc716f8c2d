' Builds per-font character maps for a PDF page and uses them to turn text operands shown with
' those fonts into Unicode strings. GetPDFPageFontsToUnicodeCMap and GetPDFPageFontsDifferenceCMap
' scan the page's /Font resources and return dictionaries keyed by font resource name. The first
' parses each /ToUnicode stream through GetCMap and GetListOfStrings. The second reads /Encoding
' /Differences arrays through GetDifferencesCMap and getUnicodeChar, which looks glyph names up in
' AGL. GetUnicodeString then takes one text operand together with both maps for its font,
' preferring the ToUnicode map and falling back to the Differences map.
Imports System.IO.Compression
Imports System.Text
Imports System.Text.RegularExpressions
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.Advanced

Partial Module PDF_valdymas
    Public Structure FontTextObject
        Dim FontKey As String
        Dim TextObject As String
    End Structure

    ''' <summary>
    ''' Parsed ToUnicode map. CMapChars holds single code-to-Unicode pairs from bfchar blocks, and
    ''' CMapRanges holds consecutive runs from bfrange blocks. GetUnicodeString tries the pairs
    ''' before the ranges.
    ''' </summary>
    Public Structure CMapToUnicode
        Dim CMapRanges As List(Of CMapRange)
        Dim CMapChars As List(Of CMapChar)
        ' Hex digits of one character code: 4 in a Type0 font, 2 in a simple single-byte font.
        Dim HexDigits As Integer
    End Structure

    ''' <summary>
    ''' One bfrange entry: codes BeginCharacter through EndCharacter, both included, map to
    ''' BeginUnicodeCharacter and the values that follow it in order.
    ''' </summary>
    Public Structure CMapRange
        Dim BeginCharacter As Char
        Dim EndCharacter As Char
        Dim BeginUnicodeCharacter As Char
    End Structure

    Public Structure CMapChar
        Dim Character As Char
        Dim UnicodeCharacter As Char
    End Structure

    ''' <summary>
    ''' Mappings read from an /Encoding /Differences array, with one CMapChar for each named code.
    ''' </summary>
    Public Structure CMapDifferences
        Dim CMapChars As List(Of CMapChar)
    End Structure

    ''' <summary>
    ''' One glyph-name entry as getUnicodeChar reads it from AGL. UnicodeValue is a hex string and
    ''' is used only when it is exactly four characters long.
    ''' </summary>
    Public Structure CMapGlyph
        Dim GlyphName As String
        Dim UnicodeValue As String
    End Structure

    Private Function GetPDFPageFontsToUnicodeCMap(ByVal page As PdfPage) As Dictionary(Of String, CMapToUnicode)
        Dim cmaps As New Dictionary(Of String, CMapToUnicode)

        ' A page with no /Font resources yields an empty dictionary rather than Nothing.
        Dim pageFonts As PdfDictionary = page.Resources.Elements.GetDictionary("/Font")
        If IsNothing(pageFonts) Then Return cmaps

        For i = 0 To pageFonts.Elements.Count - 1
            Dim FontDict As PdfDictionary = pageFonts.Elements.GetDictionary(pageFonts.Elements.Keys(i))
            If FontDict.Elements.ContainsKey("/ToUnicode") Then
                Dim ToUnicodeStream As PdfDictionary.PdfStream = FontDict.Elements.GetDictionary("/ToUnicode").Stream

                Dim CMapToUnicode As CMapToUnicode = GetCMap(ToUnicodeStream)
                ' Type0 (composite) fonts are read as two-byte codes of four hex digits each, and
                ' every other subtype as one-byte codes. HexEncodedStringToCharArray splits hex
                ' text by this width.
                CMapToUnicode.HexDigits = If(FontDict.Elements.GetName("/Subtype") = "/Type0", 4, 2)

                ' Keys are the font resource names that the Tf operator selects in content
                ' streams.
                cmaps.Add(pageFonts.Elements.Keys(i), CMapToUnicode)
            End If
        Next

        Return cmaps
    End Function

    Private Function GetPDFPageFontsDifferenceCMap(ByVal page As PdfPage) As Dictionary(Of String, CMapDifferences)
        Dim cmaps As New Dictionary(Of String, CMapDifferences)

        Dim pageFonts As PdfDictionary = page.Resources.Elements.GetDictionary("/Font")
        If IsNothing(pageFonts) Then Return cmaps

        For i = 0 To pageFonts.Elements.Count - 1
            Dim FontDict As PdfDictionary = pageFonts.Elements.GetDictionary(pageFonts.Elements.Keys(i))
            If FontDict.Elements.ContainsKey("/Encoding") Then
                Dim encodingElement As PdfItem = Nothing
                FontDict.Elements.TryGetValue("/Encoding", encodingElement)
                ' An indirect /Encoding is resolved to its object so the type test below sees the
                ' dictionary. A name such as /WinAnsiEncoding fails that test, and the font gets
                ' no entry.
                If TypeOf encodingElement Is PdfReference Then encodingElement = CType(encodingElement, PdfReference).Value

                If Not IsNothing(encodingElement) Then
                    If encodingElement.GetType.Name = "PdfDictionary" Then
                        Dim EncodingDict As PdfDictionary = FontDict.Elements.GetDictionary("/Encoding")

                        If EncodingDict.Elements.ContainsKey("/Differences") Then
                            Dim DifferencesCMap As CMapDifferences = GetDifferencesCMap(EncodingDict.Elements.GetArray("/Differences"))

                            cmaps.Add(pageFonts.Elements.Keys(i), DifferencesCMap)
                        End If
                    End If
                End If
            End If
        Next

        Return cmaps
    End Function

    Private Function GetDifferencesCMap(ByVal DifferencesArray As PdfArray) As CMapDifferences
        Dim differencesCMap As New CMapDifferences
        differencesCMap.CMapChars = New List(Of CMapChar)
        Dim charCode As Integer
        Dim CMapChar As New CMapChar
        Dim currentCode As Integer = 0

        For Each item In DifferencesArray.Elements.Items
            ' The array alternates an integer start code with the glyph names that follow it, and
            ' each name takes the next code. For [32 /space /exclam], 32 sets currentCode to 32
            ' and charCode to -1. /space then makes charCode 0 and maps code 32, and /exclam makes
            ' charCode 1 and maps code 33.
            If item.GetType.Name = "PdfInteger" Then
                CMapChar = New CMapChar
                charCode = -1
                currentCode = CType(item.ToString, Integer)
                CMapChar.Character = ChrW(currentCode)
            ElseIf item.GetType.Name = "PdfName" Then
                charCode += 1
                If charCode = 0 Then
                    CMapChar.UnicodeCharacter = getUnicodeChar(item.ToString)
                    ' CMapChar is a structure, so Add stores a copy, and the variable can be
                    ' reused for the following codes without altering earlier entries.
                    differencesCMap.CMapChars.Add(CMapChar)
                ElseIf charCode >= 1 Then

                    CMapChar.Character = ChrW(currentCode + charCode)
                    CMapChar.UnicodeCharacter = getUnicodeChar(item.ToString)

                    differencesCMap.CMapChars.Add(CMapChar)
                End If

            End If
        Next

        Return differencesCMap
    End Function

    Private Function getUnicodeChar(ByVal GlyphName As String) As Char
        ' Nothing here is the null character ChrW(0), which is returned when no usable AGL entry
        ' matches.
        Dim result As Char = Nothing

        ' AGL is filled on first use by Initialize_AGL.
        If IsNothing(AGL) Then
            Initialize_AGL()
        End If

        ' Differences names keep their leading slash, for example /Aacute, but the lookup compares
        ' against the bare name.
        If GlyphName.StartsWith("/") Then GlyphName = GlyphName.Remove(0, 1)

        Dim UnicodeGlyphs = From CMapGlyph In AGL Where CMapGlyph.GlyphName = GlyphName Select CMapGlyph

        ' If several entries share the name, the last one with a four-character value wins, and
        ' values of other lengths are skipped. For example, the value "0041" becomes ChrW(&H41),
        ' which is 'A'.
        For Each UnicodeGlyph In UnicodeGlyphs
            If UnicodeGlyph.UnicodeValue.Length = 4 Then
                result = ChrW(CType("&H" & UnicodeGlyph.UnicodeValue, Integer))
            End If
        Next

        Return result
    End Function

    Private Function GetCMap(ByVal ToUnicodeStream As PdfDictionary.PdfStream) As CMapToUnicode
        Dim cmapToUnicode As New CMapToUnicode
        cmapToUnicode.CMapChars = New List(Of CMapChar)
        cmapToUnicode.CMapRanges = New List(Of CMapRange)

        Dim toUnicodeString = ToUnicodeStream.ToString

        ' Singleline lets the lazy pattern span lines, so each capture is the text of one block up
        ' to its first end marker. A map may contain several blocks of each kind.
        Dim bfchars = GetListOfStrings(toUnicodeString, "beginbfchar(.*?)endbfchar")
        Dim bfranges = GetListOfStrings(toUnicodeString, "beginbfrange(.*?)endbfrange")

        Dim separator() As Char = {ControlChars.Cr, ControlChars.Lf}

        Dim tmp1() As String

        For Each bfchar In bfchars
            ' galimi atvejai kai
            ' 1) per visa string'a vienas bfchar ir yra per vieną eilutę
            ' 2) galimas atvejis kad yra būdingi įrašai ir tada kelios eilutės ir kiek som'as :)
            tmp1 = bfchar.Split(separator, System.StringSplitOptions.RemoveEmptyEntries)

            For i = 0 To UBound(tmp1)
                ' Only a line with exactly two <...> tokens is stored, which skips lines without
                ' pairs and lines holding more than one pair. For "<0003> <0020>", the string
                ' "&H0003" converts to 3, giving code ChrW(3) mapped to a space.
                Dim cmapChars = GetListOfStrings(tmp1(i), "<(.*?)>")

                If cmapChars.Count = 2 Then
                    cmapToUnicode.CMapChars.Add(New CMapChar With {
                        .Character = ChrW("&H" & cmapChars(0)),
                        .UnicodeCharacter = ChrW("&H" & cmapChars(1))}
                        )
                End If
            Next

        Next

        For Each bfrange In bfranges
            ' galimi atvejai kai
            ' 1) per visa string'a vienas bfrange ir yra per vieną eilutę
            ' 2) galimas atvejis kad yra būdingi įrašai ir tada kelios eilutės ir kiek som'as :)
            tmp1 = bfrange.Split(separator, System.StringSplitOptions.RemoveEmptyEntries)

            For i = 0 To UBound(tmp1)
                Dim cmapRanges = GetListOfStrings(tmp1(i), "<(.*?)>")

                ' A range line needs exactly three tokens: first code, last code and first Unicode
                ' value. A destination written as an array of strings produces more tokens and is
                ' not stored.
                If cmapRanges.Count = 3 Then
                    cmapToUnicode.CMapRanges.Add(New CMapRange With {
                        .BeginCharacter = ChrW("&H" & cmapRanges(0)),
                        .EndCharacter = ChrW("&H" & cmapRanges(1)),
                        .BeginUnicodeCharacter = ChrW("&H" & cmapRanges(2))}
                        )
                End If
            Next
        Next

        Return cmapToUnicode
    End Function

    Private Function GetListOfStrings(ByVal data As String, ByVal pattern As String) As List(Of String)
        Dim tempList As New List(Of String)

        ' Returns group 1 of each match, or an empty list when nothing matches.
        Dim matches As MatchCollection = Regex.Matches(data, pattern, RegexOptions.Singleline)

        For Each regMatch As Match In matches
            tempList.Add(regMatch.Groups(1).Value)
        Next

        Return tempList
    End Function

    Private Function GetUnicodeString(ByVal PDFText As String, ByVal TextFontCMapToUnicode As CMapToUnicode, ByVal TextFontCMapDifferences As CMapDifferences, ByVal TextType As String) As String
        Dim result As String = ""

        ' The ToUnicode map takes precedence. The Differences map is used only when the ToUnicode
        ' map has no entries, and without either map the text passes through unchanged.
        If TextFontCMapToUnicode.CMapChars.Count > 0 Or TextFontCMapToUnicode.CMapRanges.Count > 0 Then

            Dim chars() As Char

            ' Hex operands are split into codes of HexDigits digits each, while literal operands
            ' use each character as one code. Only these two TextType values fill chars.
            If TextType = "hex" Then
                chars = HexEncodedStringToCharArray(PDFText, TextFontCMapToUnicode.HexDigits)
            ElseIf TextType = "txt" Then
                chars = PDFText.ToCharArray
            End If


            ' Each code is replaced in place, so the result has exactly one character per code.
            For i = 0 To chars.Length - 1
                Dim CharFound As Boolean = False

                ' simbolío CMap'a reikia suvesti kaip Char į Char
                For Each bfchar In TextFontCMapToUnicode.CMapChars
                    If chars(i).Equals(bfchar.Character) Then
                        chars(i) = bfchar.UnicodeCharacter
                        CharFound = True
                        Exit For
                    End If
                Next

                If Not CharFound Then

                    ' simbolío CMap'e gali būti užrašytas intervalas - reikia jį apdoroti
                    For Each bfrange In TextFontCMapToUnicode.CMapRanges
                        Dim tempA As Integer = chars(i).CompareTo(bfrange.BeginCharacter)
                        Dim tempB As Integer = chars(i).CompareTo(bfrange.EndCharacter)

                        ' Together, the two comparisons test BeginCharacter <= code <=
                        ' EndCharacter, with both ends included.
                        If tempA >= 0 And tempB <= 0 Then
                            ' Char.CompareTo returns the difference of the two code values, so
                            ' tempC is BeginUnicodeCharacter minus BeginCharacter. For the range
                            ' <0003> <0005> <0041>, tempC is 0x3E, and code 4 becomes ChrW(0x42),
                            ' which is 'B'.
                            Dim tempC = 0 - bfrange.BeginCharacter.CompareTo(bfrange.BeginUnicodeCharacter)

                            chars(i) = ChrW(AscW(chars(i)) + tempC)

                            ' The first range containing the code wins. A code found in no pair or
                            ' range stays as it was.
                            Exit For
                        End If
                    Next
                End If
            Next

            result = New String(chars)
        ElseIf TextFontCMapDifferences.CMapChars.Count > 0 Then
            ' Escaped parentheses from a literal string are unescaped first, so \( and \) are
            ' compared as the codes of ( and ).
            PDFText = PDFText.Replace("\(", "(")
            PDFText = PDFText.Replace("\)", ")")


            Dim textChars() As Char = PDFText.ToCharArray
            For j = 0 To textChars.Length - 1
                For Each differenceChar In TextFontCMapDifferences.CMapChars

                    ' Each character is replaced at most once, by the first matching entry of the
                    ' array.
                    If textChars(j) = differenceChar.Character Then
                        textChars(j) = differenceChar.UnicodeCharacter
                        Exit For
                    End If

                Next
            Next
            PDFText = New String(textChars)

            result = PDFText
        Else
            result = PDFText

        End If

        Dim tempNewLineCharacter As Char = ControlChars.Lf
        ' Line feeds are removed from the result on every path.
        result = result.Replace(tempNewLineCharacter, "")

        ' A result consisting of a single space is returned as empty.
        If result = " " Then result = ""

        Return result
    End Function

    Private Function HexEncodedStringToCharArray(ByVal s As String, ByVal digits As Integer) As Char()
        ' Validate arguement
        Dim length As Integer

        ' Spaces between hex digits are allowed and are dropped before counting.
        s = s.Replace(" ", "")

        ' The parity test checks the total digit count, not digits. An empty or all-space string
        ' passes and gives an empty array, since chars(-1) declares no elements.
        If (s.Length And 1) = 1 Then
            Throw New FormatException("Odd string length when even string length is required.")
        Else
            ' Each character takes the font's digits: with four, "0041 0042" gives "AB" and two
            ' trailing digits left over are ignored; with two, "4142" gives "AB".
            length = s.Length \ digits

            Dim chars(length - 1) As Char

            For i = 0 To length - 1

                chars(i) = ChrW("&H" & s.Substring(i * digits, digits))
            Next

            Return chars
        End If
    End Function
End Module

Partial Module PDF_valdymas

    ''' <summary>
    ''' Fills AGL with the Adobe Glyph List names of the glyphs that Lithuanian text in the PDFs
    ''' uses: the ASCII letters, digits and punctuation, the Lithuanian letters and the common
    ''' typographic signs. Each value is four hex digits, the form getUnicodeChar takes.
    ''' </summary>
    Private Sub Initialize_AGL()
        AGL = New List(Of CMapGlyph)

        ' A to Z and a to z: the glyph name is the letter itself.
        For c As Integer = AscW("A") To AscW("Z")
            AGL.Add(New CMapGlyph With {.GlyphName = ChrW(c), .UnicodeValue = Hex(c).PadLeft(4, "0"c)})
            AGL.Add(New CMapGlyph With {.GlyphName = ChrW(c + 32), .UnicodeValue = Hex(c + 32).PadLeft(4, "0"c)})
        Next

        Dim glyphs() As String = {
            "space 0020", "exclam 0021", "quotedbl 0022", "numbersign 0023", "dollar 0024",
            "percent 0025", "ampersand 0026", "quotesingle 0027", "parenleft 0028", "parenright 0029",
            "asterisk 002A", "plus 002B", "comma 002C", "hyphen 002D", "period 002E", "slash 002F",
            "zero 0030", "one 0031", "two 0032", "three 0033", "four 0034",
            "five 0035", "six 0036", "seven 0037", "eight 0038", "nine 0039",
            "colon 003A", "semicolon 003B", "less 003C", "equal 003D", "greater 003E", "question 003F",
            "at 0040", "bracketleft 005B", "backslash 005C", "bracketright 005D", "asciicircum 005E",
            "underscore 005F", "grave 0060", "braceleft 007B", "bar 007C", "braceright 007D",
            "asciitilde 007E",
            "nbspace 00A0", "section 00A7", "copyright 00A9", "guillemotleft 00AB", "registered 00AE",
            "degree 00B0", "plusminus 00B1", "twosuperior 00B2", "threesuperior 00B3",
            "paragraph 00B6", "periodcentered 00B7", "guillemotright 00BB", "multiply 00D7",
            "divide 00F7",
            "Aogonek 0104", "aogonek 0105", "Ccaron 010C", "ccaron 010D",
            "Edot 0116", "edot 0117", "Edotaccent 0116", "edotaccent 0117",
            "Eogonek 0118", "eogonek 0119", "Iogonek 012E", "iogonek 012F",
            "Scaron 0160", "scaron 0161", "Umacron 016A", "umacron 016B",
            "Uogonek 0172", "uogonek 0173", "Zcaron 017D", "zcaron 017E",
            "endash 2013", "emdash 2014", "quoteleft 2018", "quoteright 2019", "quotesinglbase 201A",
            "quotedblleft 201C", "quotedblright 201D", "quotedblbase 201E", "bullet 2022",
            "ellipsis 2026", "Euro 20AC", "afii61352 2116", "minus 2212"
        }
        For Each g As String In glyphs
            Dim p() As String = g.Split(" "c)
            AGL.Add(New CMapGlyph With {.GlyphName = p(0), .UnicodeValue = p(1)})
        Next
    End Sub

End Module

Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Text.RegularExpressions
Imports NetTopologySuite.Geometries
Imports NetTopologySuite.IO.Esri.Dbf.Fields
Imports NetTopologySuite.IO.Esri.Shapefiles.Writers
Imports PdfSharp.Pdf
Imports EsriShapefile = NetTopologySuite.IO.Esri.Shapefile
Imports EsriShapeType = NetTopologySuite.IO.Esri.ShapeType

' The data, PDF, SHP and dialog commands, typed at the host; their input files are made here.
Public Class DataCommandsTests
    ''' <summary>
    ''' Sets the drawing scale to 1:500 before a command runs. The scale-dependent expectations
    ''' below, such as the block scale 0.5, are checked under this scale.
    ''' </summary>
    Private Shared ReadOnly Scale As String() = {"zkada_mastelis", "500"}
    ' A restriction area of code 125 (Molėtai observatory zone), 40 × 30, as the menu draws it.
    Private Shared ReadOnly Restriction As String() = {"(ZKLF_TERPE_APRIB_HATCH)", "125", "PLINE", "0,0", "40,0", "40,30", "0,30", "c", "HATCH", "last"}
    ' Its data, the mandatory fields filled.
    Private Shared ReadOnly RestrictionData As String() = {"zkada_apribojimo_duomenys", "last", "!set DG4 E – Esama", "!set D5 Specialusis planas", "!set D6 SP-12",
        "!set D7 2024-05-01", "!set D8 Molėtų rajono savivaldybė", "!set D9 188712799", "!set D12 UAB Matininkai", "!set D13 300000001",
        "!set DG14 g52 – topografinis planas nuo M 1:201 iki M 1:500", "!set D16 0.5", "!set D19 Apsaugos zona", "!click OK_Button"}

    ''' <summary>
    ''' Flattens the script pieces in order, so a test's host script is its arrays joined end to
    ''' end. An empty piece adds nothing.
    ''' </summary>
    Private Shared Function Lines(ParamArray parts As String()()) As String()
        Return parts.SelectMany(Function(p) p).ToArray()
    End Function

    ' A forest parcel: a hatch on the forest layer and its numbers typed into MiskoVerte.
    Private Shared Function Forest(x As Integer, kv As String, skl As String, mz As String, tur As String) As String()
        ' Each rectangle is 40 × 30 starting at x, so callers step x by 50 to keep the parcels
        ' apart. The four numbers are typed into mv1 to mv4 as strings, which lets a test type a
        ' non-number.
        Return {"-LAYER M ZK_MISKO_PLOTAI", "PLINE", x & ",0", x + 40 & ",0", x + 40 & ",30", x & ",30", "c", "HATCH", "last",
                "zkada_misko_sklypo_duomenys", "last", "!set mv1 " & kv, "!set mv2 " & skl, "!set mv3 " & mz, "!set mv4 " & tur, "!click OK_Button"}
    End Function

    ' A file chosen in the file dialog (Mono's: the file name box is its second combo box).
    Private Shared Function Choose(path As String) As String()
        ' The path may hold several quoted names joined by spaces, so one choice can open many
        ' files.
        Return {"!set ComboBox#2 " & path, "!click Open"}
    End Function

    ''' <summary>
    ''' Reads the Mono registry file kept under the host's home. The name is put into the pattern
    ''' unescaped, so it must contain no regex metacharacters.
    ''' </summary>
    Private Shared Function LicenceValue(name As String) As String
        Dim values = File.ReadAllText(Path.Combine(Host.Home, ".mono", "registry", "CurrentUser", "software", "fentatortelvoria", "zkada", "zkada", "values.xml"))
        ' Group 1 takes the text up to the next "<". A name that is not found gives an empty value
        ' rather than an error.
        Return Regex.Match(values, "name=""" & name & """\s*type=""string"">([^<]*)<").Groups(1).Value
    End Function

    <Fact>
    Public Sub Nustatymai_SavesTheGridToTheDatabaseAndTheRatioToTheDrawing()
        ' The first session renames grid row 0 and sets the ratio to 1.5, and closing stores them.
        ' The form is then reopened and dumped before row 0 is edited again.
        Dim output = Host.Run(Lines(Scale, {"zkada_nustatymai", "!select DataGridView1 0", "!set DataGridView1 Sklypo riba (bandymas)", "!select DataGridView1 1",
                                            "!set ComboBox1 1.5", "!close", "zkada_nustatymai", "!dump", "!select DataGridView1 0",
                                            "!set DataGridView1 Žemės sklypo riba", "!select DataGridView1 1", "!close", "LIST"}))
        ' The dump taken on reopening must show the first session's name, which proves that
        ' closing stored the grid row.
        Assert.Contains("[0] Sklypo riba (bandymas) | 0000", output)
        ' The ratio is kept in the drawing as group 40. The expected ltscale 0.75 equals the 1.5
        ' ratio times the 0.5 that goes with 1:500.
        Assert.Contains("ltscf: xrecord (40 1.5)", output)
        Assert.Contains("ltscale 0.75", output)
    End Sub

    ' The request code is shown and exported; a code read back from a .txt is not this computer's, so it is refused.
    <Fact>
    Public Sub Prenumerata_ExportsTheRequestCodeAndRefusesAWrongCode()
        Dim txt = Host.TempFile("uzklausos kodas.txt")
        ' Removing any old file means the text compared below can only come from this run's
        ' export.
        File.Delete(txt)
        ' UKout writes the shown request code to the .txt and AKin reads that same file back into
        ' the answer box. Pratest then tries it as a renewal code.
        Dim output = Host.Run("zkada_prenumerata", "!dump", "!click UKout", txt, "!click AKin", txt, "!dump", "!click Pratest", "!click OK", "!click Atsaukti")
        ' The request code is taken from the first dump. The pattern needs at least one character,
        ' so an empty box leaves the match empty and the next assert fails.
        Dim request = Regex.Match(output, "Ukodas \(TextBox\) ""([^""]+)""").Groups(1).Value
        Assert.NotEqual("", request)
        ' The exported file must hold exactly the code, with nothing added around it.
        Assert.Equal(request, File.ReadAllText(txt))
        Assert.Contains("Akodas (TextBox) """ & request & """", output)
        Assert.Contains("Negaliu pratęsti programos ZKada galiojimo laiko", output)
    End Sub

    <Fact>
    Public Sub Aktyvavimas_RefusesAWrongOrNoCode()
        ' P3 is read before the run so the value after the refused activations can be compared
        ' with it.
        Dim p3 = LicenceValue("P3")
        ' The first attempt types a code, OKs it and closes the message. The command is then run
        ' again and answered with Cancel and OK.
        Dim output = Host.Run("zkada_aktyvavimas", "!set TextBox 7Qm0m3X9bGFuZ3Vz0123==", "!click OK", "!click OK", "zkada_aktyvavimas", "!click Cancel", "!click OK")
        ' Exactly two refusals are expected, one for each attempt.
        Assert.Equal(2, Regex.Matches(output, "Negaliu aktyvuoti programos 'ZKada'").Count)
        Assert.DoesNotContain("sėkmingai aktyvuota", output)
        ' An unchanged P3 shows that refused codes leave the stored licence value alone.
        Assert.Equal(p3, LicenceValue("P3"))
    End Sub

    <Fact>
    Public Sub SklypuDuomenuTaskai_WithoutASelectionTakesTheTypedAnswers()
        ' The first empty answer declines the selection, so the command asks for every value and
        ' ends with the insertion point 10,20. PROJEKTINIS_NR is asserted empty below, so one of
        ' the empty answers must land there.
        Dim output = Host.Run(Lines(Scale, {"zkada_sklypu_duomenu_taskai", "", "7860/0005:0020", "Pastaba X", "Jonas Jonaitis; Ona Onaitė", "Vilniaus g. 1", "", "44/1234", "1500", "10,20", "LIST"}))
        ' The block scale 0.5 comes from the 1:500 set by Scale.
        Assert.Contains("block=ZK_SKLYPO_DUOMENYS at (10,20) scale=0.5", output)
        Assert.Contains("KADASTRO_NR=""7860/0005:0020""", output)
        Assert.Contains("SAVININKAI=""Jonas Jonaitis; Ona Onaitė""", output)
        Assert.Contains("PROJEKTINIS_NR=""""", output)
        Assert.Contains("PLOTAS=""1500""", output)
    End Sub

    ' Parcels imported from a shapefile carry their data as XData.
    Private Shared Function ImportedParcels() As String()
        Dim folder = Host.TempFile("ntk")
        Dim f As New GeometryFactory()
        ' The shape is an L: a 10-wide arm up to y 40 and a 10-high arm out to x 40. Its area is
        ' 400 + 300 = 700, the same as PLOTAS_J.
        Dim l = f.CreatePolygon({New Coordinate(0, 0), New Coordinate(0, 40), New Coordinate(10, 40), New Coordinate(10, 10), New Coordinate(40, 10), New Coordinate(40, 0), New Coordinate(0, 0)})
        ' Each record's values are given in field order. The ID is 12 digits.
        Inputs.Shapefile(folder, "sklypai", EsriShapeType.Polygon, {"ID", "SAVININKAS", "ADRESAS", "REG_NR", "PLOTAS_J"}, {l}, {New Object() {"440012340567", "Jonas Jonaitis", "Vilniaus g. 1", "44/1", "700"}})
        Inputs.Shapefile(folder, "linijos", EsriShapeType.PolyLine, {"PAV"}, {f.CreateLineString({New Coordinate(0, 50), New Coordinate(20, 50), New Coordinate(20, 70)})}, {New Object() {"Griovys"}})
        Inputs.Shapefile(folder, "taskai", EsriShapeType.Point, {"PAV"}, {f.CreatePoint(New Coordinate(5, 60))}, {New Object() {"Šulinys"}})
        ' The three .shp paths are quoted and joined by spaces in the dialog's name box, so one
        ' import reads all three layers.
        Return Lines(Scale, {"zkada_shp_importas"}, Choose(String.Join(" ", {"sklypai", "linijos", "taskai"}.Select(Function(n) """" & Path.Combine(folder, n & ".shp") & """"))))
    End Function

    <Fact>
    Public Sub SklypuDuomenuTaskai_WithASelectionTakesTheParcelsXData()
        Dim output = Host.Run(Lines(ImportedParcels(), {"zkada_sklypu_duomenu_taskai", "all", "LIST"}))
        ' (20,20) is the middle of the L's 40 × 40 extent, a point that lies outside both arms.
        Assert.Contains("block=ZK_SKLYPO_DUOMENYS at (20,20)", output)
        ' The 12-digit ID is split into 4, 4 and 4 digits around "/" and ":": 440012340567 becomes
        ' 4400/1234:0567.
        Assert.Contains("KADASTRO_NR=""4400/1234:0567""", output)
        Assert.Contains("SAVININKAI=""Jonas Jonaitis""", output)
        Assert.Contains("REG_NR=""44/1""", output)
        ' 700 matches both PLOTAS_J and the L's measured area, so this assert cannot tell which
        ' one the command used.
        Assert.Contains("PLOTAS=""700""", output)
    End Sub

    <Fact>
    Public Sub XdataMtext_LabelsEachObjectWithItsXData()
        Dim output = Host.Run(Lines(ImportedParcels(), {"zkada_xdata_mtext", "all", "LIST"}))
        Assert.Contains("MTEXT", output)
        ' Fields are written as name=value in field order, joined by \P, the MTEXT paragraph
        ' break. The polygon's label sits at (20,20), the same point as the block above.
        Assert.Contains("""ID=440012340567\PSAVININKAS=Jonas Jonaitis\PADRESAS=Vilniaus g. 1\PREG_NR=44/1\PPLOTAS_J=700"" at (20,20)", output)
        ' An open polyline is labelled halfway along it.
        Assert.Contains("""PAV=Griovys"" at (20,50)", output)
        ' A point is labelled at its own position.
        Assert.Contains("""PAV=Šulinys"" at (5,60)", output)
    End Sub

    ' The owners and notes of the neighbouring parcels, read from a certificate PDF, go into the parcel data blocks.
    <Fact>
    Public Sub SklypuDuomenuTaskaiPdf_FillsOwnersAndNotesFromTheCertificate()
        ' The first PDF is a real-estate certificate, not a neighbours' one. It should give only
        ' the "not found" message.
        Dim other = Host.TempFile("kita.pdf"), certificate = Host.TempFile("gretimybes.pdf")
        Inputs.Pdf(other, False, "PAŽYMA APIE NEKILNOJAMĄJĮ TURTĄ", "Savininkas", "4400/0001:101", "-", "Kitas Savininkas", "Duomenų gavėjas")
        ' The certificate writes 4400/1:101 unpadded and 4400/0001:102 after a "*". Both must
        ' match blocks typed with padded numbers, and the "Duomenų gavėjas" line closes the table.
        Inputs.Pdf(certificate, False, "PAŽYMA APIE GRETIMŲ ŽEMĖS SKLYPŲ SAVININKUS", "Žemės sklypo kadastro Nr. 4400/0001:100", "Savininkas",
                   "4400/1:101", "Vilniaus r. sav., Mickūnų sen.", "Jonas Petraitis 1960-01-02 Ona Petraitienė",
                   "* 4400/0001:102", "Vilniaus r. sav., Mickūnų sen.", "UAB Žemė Patikėtinis Petras Jonaitis", "Duomenų gavėjas: UAB Matininkai")
        ' Two data blocks are made first, one with the note "Sena pastaba". The wrong PDF's
        ' message is closed with OK before the certificate is chosen.
        Dim output = Host.Run(Lines(Scale,
            {"zkada_sklypu_duomenu_taskai", "", "4400/0001:101", "Sena pastaba", "", "", "", "", "", "10,20"},
            {"zkada_sklypu_duomenu_taskai", "", "4400/0001:102", "", "", "", "", "", "", "30,20"},
            {"zkada_sklypu_duomenu_taskai_pdf"}, Choose(other), {"!click OK"},
            {"zkada_sklypu_duomenu_taskai_pdf"}, Choose(certificate), {"LIST"}))
        ' The wrong PDF is reported as holding no owner data.
        Assert.Contains("PDF rinkmenoje (-ose) nerasti žemės sklypų savininkų duomenys", output)
        ' The count of 2 means both listed neighbours found their blocks.
        Assert.Contains("Sukurta arba atnaujinta žemės sklypų duomenų taškų: 2 vnt.", output)
        ' The unpadded 4400/1:101 must end up as 4400/0001:0101.
        Assert.Contains("KADASTRO_NR=""4400/0001:0101""", output)
        ' The first parcel has no note in the certificate, so its typed note stays.
        Assert.Contains("PASTABA=""Sena pastaba""", output)
        ' Owners written one after another are split with "; ", and the birth date stays with the
        ' name before it.
        Assert.Contains("SAVININKAI=""Jonas Petraitis 1960-01-02; Ona Petraitienė""", output)
        ' The trustee text goes to the note, while the company alone stays as the owner.
        Assert.Contains("PASTABA=""Patikėtinis Petras Jonaitis""", output)
        Assert.Contains("SAVININKAI=""UAB Žemė""", output)
    End Sub

    <Fact>
    Public Sub MiskoSklypoDuomenys_RefusesANonNumberAndWritesTheNumbersAsXData()
        ' The first OK is refused because of "abc" and its message is closed. mv3 is retyped as
        ' 2.5 and saved.
        Dim output = Host.Run(Lines(Forest(0, "12", "5", "abc", "1"), {"!click OK", "!set mv3 2.5", "!click OK_Button", "LIST"}))
        Assert.Contains("Viena iš įvestų reikšmių nėra skaičius - patikslinkite jas", output)
        Assert.Contains("layer=ZK_MISKO_PLOTAI colour=70", output)
        ' Each value is written as an application name followed by a 1000 string, in field order,
        ' with the quarter first.
        Assert.Contains("xdata: (1001 ""KV_NR"") (1000 ""12"") (1001 ""SKL_NR"") (1000 ""5"") (1001 ""MZ_VERT"") (1000 ""2.5"") (1001 ""TUR_VERT"") (1000 ""1"")", output)
    End Sub

    ' A price table PDF gives two parcels per row; a parcel it does not list keeps its values, and the totals row is no parcel.
    ' A row may start with an empty string, and a quarter may be written in hex strings.
    <Fact>
    Public Sub MiskoSklypuVertesPdf_UpdatesTheParcelsListedInThePdf()
        Dim pdf = Host.TempFile("miskas.pdf")
        ' Passing True makes the PDF map its letters through a ToUnicode CMap. The first row holds
        ' parcels 5 and 6, and "|7" is a row whose first string is empty. The row of empty fields
        ' with 9999,99 is a totals row, and quarter 14's rows are written in hex.
        Inputs.Pdf(pdf, True, "MIŠKO ŽEMĖS IR MEDYNŲ VERTĖS",
                   "Kvartalas=12|5|1,20|II|1234,50|567,8|x|y|z|6|0,80|III|2000,00|300,0",
                   "|7|0,50|I|100,00|50,0",
                   "|||||9999,99|999,9",
                   "Iš viso kvartale 12",
                   "<Kvartalas=14|3|0,40|I|10,00|5,0",
                   "<|||||10,00|5,0",
                   "<Iš viso kvartale 14")
        ' Four parcels start at x 0, 50, 100 and 150: 12/5, 12/7, 13/5 and 14/3, each valued 1 and
        ' 1.
        Dim output = Host.Run(Lines(Forest(0, "12", "5", "1", "1"), Forest(50, "12", "7", "1", "1"), Forest(100, "13", "5", "1", "1"),
                                    Forest(150, "14", "3", "1", "1"), {"zkada_misko_sklypu_vertes_pdf"}, Choose(pdf), {"LIST"}))
        ' Three parcels are updated: 12/5, 12/7 and 14/3. Parcel 12/6 has no hatch, and quarter 13
        ' is not in the PDF.
        Assert.Contains("Naujomis vertėmis atnaujintų miško sklypų kiekis: 3 vnt.", output)
        ' Decimal commas in the PDF become points, so "10,00" is stored as "10.00".
        Assert.Contains("(1000 ""14"") (1001 ""SKL_NR"") (1000 ""3"") (1001 ""MZ_VERT"") (1000 ""10.00"") (1001 ""TUR_VERT"") (1000 ""5.0"")", output)
        Assert.Contains("(1000 ""12"") (1001 ""SKL_NR"") (1000 ""5"") (1001 ""MZ_VERT"") (1000 ""1234.50"") (1001 ""TUR_VERT"") (1000 ""567.8"")", output)
        Assert.Contains("(1000 ""12"") (1001 ""SKL_NR"") (1000 ""7"") (1001 ""MZ_VERT"") (1000 ""100.00"") (1001 ""TUR_VERT"") (1000 ""50.0"")", output)
        ' Parcel 13/5 is not in the PDF, so it keeps 1 and 1.
        Assert.Contains("(1000 ""13"") (1001 ""SKL_NR"") (1000 ""5"") (1001 ""MZ_VERT"") (1000 ""1"") (1001 ""TUR_VERT"") (1000 ""1"")", output)
        ' The totals row's 9999,99 must not reach any parcel or message.
        Assert.DoesNotContain("9999", output)
    End Sub

    <Fact>
    Public Sub ApribojimoPastaba_WritesTheNoteAsXData()
        ' The confirmation names the restriction by its code 125.
        Dim output = Host.Run(Lines(Scale, Restriction, {"zkada_apribojimo_pastaba", "last", "!set TextBox Elektros linijos apsaugos zona", "!click OK", "LIST"}))
        Assert.Contains("'125' apribojimo pastaba", output)
        Assert.Contains("xdata: (1001 ""ZKADA_APRIB_PASTABA"") (1000 ""Elektros linijos apsaugos zona"")", output)
    End Sub

    ' OK is refused while mandatory fields are empty; filled, the values are written as XData and shown again.
    <Fact>
    Public Sub ApribojimoDuomenys_RefusesEmptyMandatoryFieldsThenWritesTheData()
        ' The first OK with empty mandatory fields is refused, and the form is dumped and closed.
        ' RestrictionData then fills the fields and OKs, and a reopened form is dumped to show the
        ' kept values.
        Dim output = Host.Run(Lines(Scale, Restriction, {"zkada_apribojimo_duomenys", "last", "!click OK_Button", "!dump", "!close"},
                                    RestrictionData, {"LIST", "zkada_apribojimo_duomenys", "last", "!dump", "!close"}))
        Assert.Contains("form SZNS_duomenys", output)
        ' The area 1200 is the 40 × 30 rectangle. "E" is the part before the dash of "E – Esama".
        Assert.Contains("(1001 ""ZKADA_TSZNS_PLOTAS"") (1000 ""1200"") (1001 ""ZKADA_TSZNS_TER_KODAS"") (1000 ""125"") (1001 ""ZKADA_TSZNS_OB_BUKLE"") (1000 ""E"")", output)
        ' g52 is likewise the code before the dash of the DG14 choice.
        Assert.Contains("(1001 ""ZKADA_TSZNS_DUOM_MET"") (1000 ""g52"")", output)
        ' az34 is not typed by the test.
        Assert.Contains("(1001 ""ZKADA_TSZNS_GKODAS"") (1000 ""az34"")", output)
        Assert.Contains("D6 (TextBox) ""SP-12""", output)
    End Sub

    <Fact>
    Public Sub ApribojimuShpEksportas_WritesTheShapefileOfTheRestrictions()
        Dim folder = Host.TempFile("szns")
        ' The folder is emptied and recreated so only this run's files are read.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Dim output = Host.Run(Lines(Scale, Restriction, RestrictionData, {"zkada_apribojimu_shp_eksportas", "all", "!set FolderBrowserTreeView " & folder, "!click OK"}))
        ' The layer name is chosen from the restriction's code 125.
        Assert.Contains("Sluoksnyje 'OBSERVATORIJOS_AZ' eksportuota objektų: 1", output)
        Dim shp = Path.Combine(folder, "OBSERVATORIJOS_AZ.shp")
        ' The .cpg names Windows code page 1257, the Baltic one, for the text fields.
        Assert.Equal("1257", File.ReadAllText(Path.ChangeExtension(shp, ".cpg")))
        Assert.StartsWith("PROJCS[""LKS_1994_Lithuania_TM""", File.ReadAllText(Path.ChangeExtension(shp, ".prj")))
        Using reader = EsriShapefile.OpenRead(shp)
            Assert.True(reader.Read())
            ' 1200 = 40 × 30, compared to six decimals.
            Assert.Equal(1200, reader.Geometry.Area, 6)
            Assert.Equal("Molėtų rajono savivaldybė", reader.Fields("INST_PAV").Value)
            Assert.Equal(125, Convert.ToInt32(reader.Fields("TER_KODAS").Value))
            ' The typed text "2024-05-01" is stored as a date field.
            Assert.Equal(New Date(2024, 5, 1), reader.Fields("DOK_DATA").Value)
            Assert.Equal("az34", reader.Fields("GKODAS").Value)
            ' Only one restriction was drawn, so a second record would be wrong.
            Assert.False(reader.Read())
        End Using
    End Sub

    ' OK keeps the form's rows as XRecords; SHP writes both contours through shapelib and zips them, and refuses an empty area.
    <Fact>
    Public Sub SklypaiIsvadai_KeepsTheRowsAndZipsTheShapefile()
        Dim drawing = Host.TempFile("isvadai.dwg"), zip = Host.TempFile("Shape_sklypai_isvadai-isvadai.zip")
        ' The ZIP's name is built from the saved drawing's name. Deleting it first makes sure the
        ' file found later comes from this run.
        File.Delete(zip)
        ' The actual contour is 40 × 30, with a 20 × 20 project contour inside it. The first SHP
        ' click has no project area and must fail. After R3 400 and the addresses are set, the
        ' second click exports and OK_Button keeps the rows.
        Dim output = Host.Run(Lines(Scale,
            {"zkada_zemes_sklypo_ribos_lauzte", "500000,6000000", "500040,6000000", "500040,6000030", "500000,6000030", "c"},
            {"zkada_projektines_zemes_sklypo_ribos_lauzte", "500010,6000000", "500030,6000000", "500030,6000020", "500010,6000020", "c"},
            {"SAVE " & drawing, "zkada_sklypai_isvadai", "!set R1 440012345678", "!set R2 4400/0001:0100", "!click SHP_button", "!click OK",
             "!set R3 400", "!set R5 Vilniaus g. 5", "!set F5 Vilniaus g. 5a", "!click SHP_button", "!click OK", "!click OK_Button", "LIST",
             "zkada_sklypai_isvadai", "!dump", "!close"}))
        Assert.Contains("Įvyko klaida", output)
        Assert.Contains("Erdviniai duomenys sėkmingai eksportuoti", output)
        ' The R row holds R1, R2 and R3 in order, and its last value is the type "R".
        Assert.Contains("DRAVIRIO_SKLYPAI_ISVADAI_R: xrecord (1 ""440012345678"") (1 ""4400/0001:0100"") (1 ""400"")", output)
        Assert.Contains("(1 ""Vilniaus g. 5"") (1 ""R"")", output)
        ' The F row's area 1200 is measured from the 40 × 30 contour, not typed.
        Assert.Contains("DRAVIRIO_SKLYPAI_ISVADAI_F: xrecord (1 ""440012345678"") (1 ""4400/0001:0100"") (1 ""1200"")", output)
        ' Opened again, the form shows the kept rows and the date read back; the actual area is measured again.
        Assert.Contains("R3 (TextBox) ""400""", output)
        Assert.Contains("F3 (TextBox) ""1200""", output)
        ' The date is expected to read back as today.
        Assert.Contains("R4 (DateTimePicker) value=" & Date.Today.ToString("yyyy-MM-dd"), output)
        Dim folder = Host.TempFile("isvadai_zip")
        ' ZipFile.ExtractToDirectory throws when a target file already exists, so the folder is
        ' removed first.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        ZipFile.ExtractToDirectory(zip, folder)
        Assert.True(File.Exists(Path.Combine(folder, "SKLYPAI_ISVADAI.prj")))
        ' The reader uses code page 1257 to match the export's text encoding.
        Using reader = EsriShapefile.OpenRead(Path.Combine(folder, "SKLYPAI_ISVADAI.shp"), New NetTopologySuite.IO.Esri.Shapefiles.Readers.ShapefileReaderOptions With {.Encoding = Encoding.GetEncoding(1257)})
            Assert.True(reader.Read())
            ' The first record is the 20 × 20 project contour, type R, with area 400.
            Assert.Equal(400, reader.Geometry.Area, 6)
            Assert.Equal("R", reader.Fields("TIPAS").Value)
            Assert.Equal(400.0, Convert.ToDouble(reader.Fields("PLOTAS").Value))
            Assert.True(reader.Read())
            ' The second record is the 40 × 30 contour, carrying the F5 address.
            Assert.Equal(1200, reader.Geometry.Area, 6)
            Assert.Equal("Vilniaus g. 5a", reader.Fields("ADRESAS").Value)
            Assert.False(reader.Read())
        End Using
    End Sub

    ' The error for a 1:500 map is 0.001 × √ha × 10000 m² (none for a negative area); the relative error
    ' (item 9) is 0.01 of the area.
    <Fact>
    Public Sub PlotoPaklaida_FromATypedAreaAndFromAPolyline()
        ' The rectangle is 100 × 50. Item 1 is taken as the 1:500 map. -5 is typed first, then
        ' 12345.
        Dim output = Host.Run(Lines({"PLINE", "0,0", "100,0", "100,50", "0,50", "c", "zkada_ploto_paklaida", "!select KartografineMedziagaComboBox 1",
                                     "!set PlotasBox -5", "!set PlotasBox 12345", "!dump", "!click IšPOLYLINEToolStripMenuItem", "last", "!dump",
                                     "!select KartografineMedziagaComboBox 9", "!dump", "!click OK_Button"}))
        ' 12345 m² is 1.2345 ha, whose root is about 1.111. Multiplied by 0.001 × 10000 that gives
        ' 11.1, shown as 11.
        Assert.Contains("PaklaidaBox (TextBox) ""11""", output)
        ' 12345 − 11 = 12334.
        Assert.Contains("MinPlotasBox (TextBox) ""12334""", output)
        Assert.Contains("PlotasBox (TextBox) ""5000""", output)
        ' The polyline's 5000 m² is 0.5 ha, whose root is about 0.7071. That gives 7.07, so the
        ' maximum is 5000 + 7 = 5007.
        Assert.Contains("MaxPlotasBox (TextBox) ""5007""", output)
        ' Item 9 gives 0.01 × 5000 = 50.
        Assert.Contains("PaklaidaBox (TextBox) ""50""", output)
        ' The negative area typed first must raise no exception.
        Assert.DoesNotContain("[exception]", output)
    End Sub

    <Fact>
    Public Sub ZpdrisProjektas_KeepsTheTypeAndMakesItsFeatureClassesAndLayers()
        ' The second run meets a type that is already set and says so.
        Dim output = Host.Run("zkada_zpdris_projektas", "ZSF", "zkada_zpdris_projektas", "LIST")
        ' The ZSF type is kept as the integer 2.
        Assert.Contains("dravirio_zpdrisprojtipas: xrecord (90 2)", output)
        Assert.Contains("Brėžinys jau yra nustatytas kaip žemės sklypų formavimo ir pertvarkymo projektas", output)
        Assert.Contains("SKL: xrecord (1 """") (90 20)", output)
        Assert.Contains("NR: xrecord (70 0)", output)
        Assert.Contains("zsf_sklyp (7, Continuous)", output)
    End Sub

    ' A ZIP with the project's layers: zsf_sklyp parcels and zsf_pskl_t numbered points.
    Private Shared Function ProjectZip() As String
        ' The source folder is removed by Inputs.Zip once the archive is written, so each call
        ' builds it afresh.
        Dim zip = Host.TempFile("projektas.zip"), folder = Host.TempFile("projektas_src")
        Dim f As New GeometryFactory()
        ' A 30 × 30 square with SKL "1" and NFORMA "P".
        Inputs.Shapefile(folder, "zsf_sklyp", EsriShapeType.Polygon, {"SKL", "NFORMA"},
                         {f.CreatePolygon({New Coordinate(500000, 6000000), New Coordinate(500000, 6000030), New Coordinate(500030, 6000030), New Coordinate(500030, 6000000), New Coordinate(500000, 6000000)})},
                         {New Object() {"1", "P"}})
        ' NR is the integer field, and the two points sit on opposite corners of the square,
        ' numbered 1 and 2.
        Inputs.Shapefile(folder, "zsf_pskl_t", EsriShapeType.Point, {"NR"}, {f.CreatePoint(New Coordinate(500000, 6000000)), f.CreatePoint(New Coordinate(500030, 6000030))}, {New Object() {1}, New Object() {2}})
        Inputs.Zip(folder, zip)
        Return zip
    End Function

    ' A ZIP whose foreign keliai comes before a project layer is refused whole; the project's ZIP is
    ' imported, and the user's folder of the ZIP's name beside it stays.
    <Fact>
    Public Sub ZpdrisShpImportas_RefusesForeignLayersAndImportsTheProjectsLayers()
        Dim other = Host.TempFile("kitas.zip"), folder = Host.TempFile("kitas_src")
        ' The notes file sits in a folder with the project ZIP's name, without extension. It must
        ' survive the import.
        Dim notes = Path.Combine(Host.TempFile("projektas"), "pastabos.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(notes))
        File.WriteAllText(notes, "")
        Dim triangle = New GeometryFactory().CreatePolygon({New Coordinate(0, 0), New Coordinate(0, 10), New Coordinate(10, 10), New Coordinate(0, 0)})
        ' "keliai" sorts before "zsf_sklyp" by ordinal order, so the command meets the foreign
        ' layer first.
        Inputs.Shapefile(folder, "keliai", EsriShapeType.Polygon, {"PAV"}, {triangle}, {New Object() {"Kelias"}})
        Inputs.Shapefile(folder, "zsf_sklyp", EsriShapeType.Polygon, {"SKL", "NFORMA"}, {triangle}, {New Object() {"9", "P"}})
        Inputs.Zip(folder, other)
        ' The first import is refused because no project type is set. After ZSF is chosen, the
        ' foreign ZIP is refused and its message closed, and then the project ZIP is imported.
        Dim output = Host.Run(Lines(Scale, {"zkada_zpdris_shp_importas", "!click OK", "zkada_zpdris_projektas", "ZSF", "zkada_zpdris_shp_importas"}, Choose(other),
                                    {"!click OK", "zkada_zpdris_shp_importas"}, Choose(ProjectZip()), {"LIST"}))
        Assert.Contains("Brėžinyje nenustatytas ŽPDRIS projekto tipas", output)
        Assert.Contains("Zip archyve visos arba dalis rinkmenų neatitinka nustatytą ŽPDRIS projekto tipą.", output)
        Assert.Contains("HATCH", output)
        Assert.Contains("layer=zsf_sklyp colour=1", output)
        Assert.Contains("SKL: xrecord (1 ""1"")", output)
        ' SKL "9" came only from the refused ZIP, so the refusal covered every layer in it.
        Assert.DoesNotContain("SKL: xrecord (1 ""9"")", output)
        Assert.DoesNotContain("keliai", output)
        Assert.Contains("NFORMA: xrecord (1 ""P"")", output)
        ' The parcel is also drawn on the zsf_sklyp_BR layer.
        Assert.Contains("layer=zsf_sklyp_BR colour=1", output)
        ' Point NR 2 is written as text at its point, with height 2.
        Assert.Contains("""2"" at (500030,6000030) height=2 style=ZPDRIS_NR", output)
        Assert.True(File.Exists(notes))

    End Sub

    <Fact>
    Public Sub ZpdrisDuomenys_WritesTheAttributesAndTheAnnotation()
        ' The data command is first refused because no type is set. After the import, every object
        ' is selected, D1 is set to 2A and DG2 to Valstybė.
        Dim output = Host.Run(Lines(Scale, {"zkada_zpdris_duomenys", "!click OK", "zkada_zpdris_projektas", "ZSF", "zkada_zpdris_shp_importas"}, Choose(ProjectZip()),
                                    {"zkada_zpdris_duomenys", "all", "!dump", "!set D1 2A", "!set DG2 Valstybė", "!click OK_Button", "LIST"}))
        Assert.Contains("Brėžinyje nenustatytas ŽPDRIS projekto tipas", output)
        ' DG2 shows "Privati nuosavybė" for the "P" read from the ZIP.
        Assert.Contains("DG2 (ComboBox) ""Privati nuosavybė""", output)
        Assert.Contains("SKL: xrecord (1 ""2A"")", output)
        ' Choosing Valstybė stores "V".
        Assert.Contains("NFORMA: xrecord (1 ""V"")", output)
        ' The label moves to the square's centre, 500000 + 15 and 6000000 + 15.
        Assert.Contains("layer=zsf_sklyp colour=1 ""2A"" at (500015,6000015) height=2 style=ZPDRIS_NR", output)
    End Sub
End Class

''' <summary>Input files made for the tests: PDFs of text lines and shapefiles.</summary>
Friend Module Inputs
    ''' <summary>
    ''' Code page 1257 turns the Lithuanian letters into single bytes, both for PDF text and for
    ''' shapefile text.
    ''' </summary>
    Private ReadOnly Baltic As Encoding = Encoding.GetEncoding(1257)
    Private Const Letters As String = "ĄČĘĖĮŠŲŪŽąčęėįšųūž"
    ''' <summary>
    ''' Glyphs runs parallel to Letters: index i in both names the same letter, 18 in each.
    ''' </summary>
    Private ReadOnly Glyphs As String() = {"Aogonek", "Ccaron", "Eogonek", "Edotaccent", "Iogonek", "Scaron", "Uogonek", "Umacron", "Zcaron",
                                           "aogonek", "ccaron", "eogonek", "edotaccent", "iogonek", "scaron", "uogonek", "umacron", "zcaron"}

    ''' <summary>
    ''' A one-page PDF, each line a text object of its own in Helvetica, written in Windows-1257 codes.
    ''' The font names the Lithuanian letters by glyph names in a /Differences table or, with toUnicode,
    ''' maps its codes by a ToUnicode CMap. In a line, "|" starts a TJ array of the parts after it:
    ''' "Kvartalas=1|5|a" is (Kvartalas=1)Tj [(5)-20(a)]TJ, and "|5|a" is ()Tj [(5)-20(a)]TJ. A line
    ''' that starts with "<" is written in hex strings, two digits a code: "<A|5" is <41>Tj [<35>]TJ.
    ''' </summary>
    Public Sub Pdf(path As String, toUnicode As Boolean, ParamArray lines As String())
        Dim doc As New PdfDocument()
        Dim page = doc.AddPage()
        ' A simple Type1 font built on Helvetica, written by hand, with no font file embedded.
        Dim font As New PdfDictionary(doc)
        font.Elements.SetName("/Type", "/Font")
        font.Elements.SetName("/Subtype", "/Type1")
        font.Elements.SetName("/BaseFont", "/Helvetica")
        If toUnicode Then
            font.Elements.SetName("/Encoding", "/WinAnsiEncoding")
            ' The codespace is one byte, <00> to <FF>. The count given before beginbfchar must
            ' equal the number of entries written next.
            Dim cmap As New StringBuilder("/CIDInit /ProcSet findresource begin" & vbLf & "12 dict begin" & vbLf & "begincmap" & vbLf &
                                          "/CMapName /Adobe-Identity-UCS def" & vbLf & "/CMapType 2 def" & vbLf &
                                          "1 begincodespacerange" & vbLf & "<00><FF>" & vbLf & "endcodespacerange" & vbLf &
                                          Letters.Length & " beginbfchar" & vbLf)
            For Each c In Letters
                ' Each entry maps a letter's single 1257 byte to its UTF-16 code.
                cmap.AppendFormat("<{0:X2}><{1:X4}>{2}", Baltic.GetBytes(c)(0), AscW(c), vbLf)
            Next
            ' The bfrange maps 0x20 to 0x7E onto themselves, so ASCII text reads back unchanged.
            cmap.Append("endbfchar" & vbLf & "1 beginbfrange" & vbLf & "<20><7E><0020>" & vbLf & "endbfrange" & vbLf &
                        "endcmap" & vbLf & "CMapName currentdict /CMap defineresource pop" & vbLf & "end" & vbLf & "end" & vbLf)
            Dim map As New PdfDictionary(doc)
            map.CreateStream(Encoding.ASCII.GetBytes(cmap.ToString()))
            ' The CMap stream is added as an indirect object so the font can refer to it.
            doc.Internals.AddObject(map)
            font.Elements("/ToUnicode") = map.Reference
        Else
            Dim differences As New PdfArray(doc)
            For i = 0 To Letters.Length - 1
                ' Each code is followed by its glyph name, so entries need not be consecutive.
                differences.Elements.Add(New PdfInteger(Baltic.GetBytes(Letters(i))(0)))
                differences.Elements.Add(New PdfName("/" & Glyphs(i)))
            Next
            Dim enc As New PdfDictionary(doc)
            enc.Elements.SetName("/Type", "/Encoding")
            ' Codes that are not listed fall back to WinAnsiEncoding.
            enc.Elements.SetName("/BaseEncoding", "/WinAnsiEncoding")
            enc.Elements("/Differences") = differences
            font.Elements("/Encoding") = enc
        End If
        doc.Internals.AddObject(font)
        Dim fonts As New PdfDictionary(doc)
        ' The content stream selects the font as /F1.
        fonts.Elements("/F1") = font.Reference
        page.Resources.Elements("/Font") = fonts

        Dim text As New StringBuilder()
        ' The first line is at y 800, and each line after it is 14 points lower.
        Dim y = 800
        For Each line In lines
            Dim hex = line.StartsWith("<")
            ' The "<" is removed before splitting. Split keeps empty parts, so "|7" gives "" and
            ' "7", and the empty string becomes its own Tj.
            Dim parts = line.Substring(If(hex, 1, 0)).Split("|"c)
            ' A hex operand turns the line's 1257 bytes into hex digits with BitConverter, then
            ' strips the dashes: "A" becomes <41>.
            Dim operand = Function(p As String) If(hex, "<" & BitConverter.ToString(Baltic.GetBytes(p)).Replace("-", "") & ">", "(" & Escape(p) & ")")
            ' Each line is its own BT…ET with an absolute Td, because BT resets the text position.
            text.Append("BT" & vbLf & "/F1 10 Tf" & vbLf & "40 " & y & " Td" & vbLf)
            text.Append(operand(parts(0)) & "Tj" & vbLf)
            ' The -20 between parts moves each following part slightly to the right.
            If parts.Length > 1 Then text.Append("[" & String.Join("-20", parts.Skip(1).Select(operand)) & "]TJ" & vbLf)
            text.Append("ET" & vbLf)
            y -= 14
        Next
        ' The content is encoded in 1257 so literal strings carry the same codes the font maps.
        page.Contents.AppendContent().CreateStream(Baltic.GetBytes(text.ToString()))
        doc.Save(path)
    End Sub

    Private Function Escape(s As String) As String
        ' Backslashes are doubled first; otherwise the backslashes added before the parentheses
        ' would be doubled too.
        Return s.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
    End Function

    ''' <summary>A shapefile in the folder: text fields of width 20 (NR: an integer of width 6), one record per geometry.</summary>
    Public Sub Shapefile(folder As String, name As String, type As EsriShapeType, fieldNames As String(), geometries As Geometry(), values As Object()())
        Directory.CreateDirectory(folder)
        ' NR becomes a six-wide integer field, and every other field becomes 20 characters of
        ' text.
        Dim fields = fieldNames.Select(Function(n) If(n = "NR", CType(New DbfNumericInt32Field(n, 6), DbfField), New DbfCharacterField(n, 20))).ToArray()
        ' Text fields are written in code page 1257.
        Using w = EsriShapefile.OpenWrite(Path.Combine(folder, name & ".shp"), New ShapefileWriterOptions(type, fields) With {.Encoding = Baltic})
            For i = 0 To geometries.Length - 1
                w.Geometry = geometries(i)
                For f = 0 To fields.Length - 1
                    ' values(i) must give one value per field, in fieldNames order, and NR's value
                    ' must be an integer.
                    w.Fields(f).Value = values(i)(f)
                Next
                w.Write()
            Next
        End Using
    End Sub

    ' The files go in by name, in ordinal order, so a test knows which shapefile the command meets first.
    Public Sub Zip(folder As String, zipPath As String)
        ' ZipArchiveMode.Create cannot open a file that already exists, so any old archive is
        ' removed first.
        File.Delete(zipPath)
        Using archive = ZipFile.Open(zipPath, ZipArchiveMode.Create)
            ' Ordinal order keeps the entry order independent of culture.
            For Each file In Directory.GetFiles(folder).OrderBy(Function(f) f, StringComparer.Ordinal)
                ' Entries sit at the archive's root under their bare file names.
                archive.CreateEntryFromFile(file, Path.GetFileName(file))
            Next
        End Using
        ' The source folder is removed once it is zipped, so a later call starts from an empty
        ' folder.
        Directory.Delete(folder, True)
    End Sub
End Module

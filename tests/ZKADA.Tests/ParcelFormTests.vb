Imports System.Text.RegularExpressions

''' <summary>The parcel data form (zkada_zemes_sklypo_duomenys) on a parcel drawn at the host.</summary>
Public Class ParcelFormTests
    ' Markers 1 to 4 on the corners of a 100 x 50 parcel, then its boundary, the newest object.
    Private Shared ReadOnly Markers As String() = {"zkada_ribozenkliai", "1", "0,0", "100,0", "100,50", "0,50", ""}
    Private Shared ReadOnly Boundary As String() = {"zkada_zemes_sklypo_ribos_lauzte", "0,0", "100,0", "100,50", "0,50", "c"}
    Private Shared ReadOnly Parcel As String() = Markers.Concat(Boundary).ToArray()
    ' The form on the newest boundary: its computed centre taken, the drawing's scale put in the data.
    Private Shared ReadOnly Open As String() = {"zkada_zemes_sklypo_duomenys", "last", "!click Yes_Button", "!click Yes"}

    Private Shared Function Run(ParamArray parts As String()()) As String
        Return Host.Run(parts.SelectMany(Function(p) p).ToArray())
    End Function
    Private Shared Function RunOn(dwg As String, ParamArray parts As String()()) As String
        Return Host.RunOn(dwg, parts.SelectMany(Function(p) p).ToArray())
    End Function

    ' Shown computes area and centre (No lets the user pick it); closing keeps the tab and the memo,
    ' which the next opening shows again. The lookup lists load without a false coefficient warning.
    <Fact>
    Public Sub LoadShownClosed_ComputeAreaAndCentreAndKeepTabAndMemo()
        Dim output = Run(Parcel, Open, {"!select TabControl1 9", "!set RichTextBox1 Paskambinti savininkui", "!dump", "!close",
                         "zkada_zemes_sklypo_duomenys", "last", "!click No_Button", "30,20", "!click No", "!dump", "!close"})
        Assert.DoesNotContain("[exception]", output)
        Assert.DoesNotContain("Nerastas ploto paklaidos skaičiavimo koeficientas", output)
        Assert.Equal(2, Regex.Matches(output, "R0 \(TextBox\) ""5000""").Count)
        Assert.Contains("R3 (TextBox) ""25/50""", output)
        Assert.Contains("R3 (TextBox) ""20/30""", output)
        Assert.Equal(2, Regex.Matches(output, "TabControl1 \(TabControl\) selected=9").Count)
        Assert.Equal(2, Regex.Matches(output, "RichTextBox1 \(RichTextBox\) ""Paskambinti savininkui").Count)
    End Sub

    ' Owners: rows added (a double-click before a row is chosen opens nothing), one changed, the first
    ' deleted; the rest are renumbered from 1 with their number in the row, and the next opening lists them.
    <Fact>
    Public Sub Owners_AreWrittenToTheBoundaryAndRenumberedOnDelete()
        Dim dwg = Host.TempFile("owners.dwg")
        Assert.DoesNotContain("[exception]", Run(Parcel, Open, {"!select TabControl1 1", "!click PridėtiToolStripMenuItem1", "!click PridėtiToolStripMenuItem1",
            "!dblclick SDATA", "!select SDATA 1", "!dblclick SDATA", "!set S1 UAB Testas", "!set S2 Jonas Jonaitis", "!click SCB1",
            "!select SDATA 0", "!click IštrintiToolStripMenuItem", "!close", "SAVE " & dwg}))
        Dim output = RunOn(dwg, {"LIST"}, Open, {"!select TabControl1 1", "!dump", "!close"})
        Assert.Contains("savininkas1: xrecord (1 ""1"") (1 ""UAB Testas"") (1 ""Jonas Jonaitis"") (1 """")", output)
        Assert.DoesNotContain("savininkas2:", output)
        Assert.Contains("[0] 1 | UAB Testas | Jonas Jonaitis |", output)
    End Sub

    ' Buildings, invitations, restrictions, easements and soil scores: a row added, filled and saved; a
    ' double-click before a row is chosen opens nothing.
    <Fact>
    Public Sub ListEditors_WriteTheirRowsToTheBoundary()
        Dim output = Run(Parcel, Open, {
            "!select TabControl1 4", "!click PridėtiToolStripMenuItem3", "!dblclick STDATA", "!select STDATA 0", "!dblclick STDATA", "!set ST1 Garažas", "!click STCB3",
            "!select TabControl1 6", "!click PridėtiToolStripMenuItem2", "!dblclick KVDATA", "!select KVDATA 0", "!dblclick KVDATA", "!set K1 Jonas", "!click KCB1",
            "!select TabControl1 7", "!click PridetiToolStripMenuItem1", "!dblclick ADATA", "!select ADATA 0", "!dblclick ADATA", "!set A1 126", "!key A1 Enter", "!set A3 1500", "!click ACB3",
            "!select TabControl1 8", "!click PridėtiToolStripMenuItem4", "!dblclick SRDATA", "!select SRDATA 0", "!dblclick SRDATA", "!set T2 Kelio servitutas", "!click SRCB3",
            "!select TabControl1 10", "!select TabControl2 3", "!click PridėtiToolStripMenuItem5", "!dblclick NBdata", "!select NBdata 0", "!dblclick NBdata",
            "!set D2 40", "!set D3 5000", "!click NBCB3", "!dump", "!close", "LIST"})
        Assert.DoesNotContain("[exception]", output)
        Assert.Contains("statinys1: xrecord (1 ""1"") (1 ""Garažas"")", output)
        Assert.Contains("kvietimas1: xrecord (1 ""1"") (1 ""Jonas"")", output)
        Assert.Contains("apribojimas1: xrecord (1 ""1"") (1 ""126"") (1 ""Miško žemė (VI skyrius, trečiasis skirsnis)"") (1 ""1500"")", output)
        Assert.Contains("servitutas1: xrecord (1 ""1"") (1 """") (1 ""Kelio servitutas"")", output)
        Assert.Contains("balas1: xrecord (1 ""1"") (1 """") (1 ""40"") (1 ""5000"")", output)
        Assert.Contains("NB (TextBox) ""40""", output)
    End Sub

    ' A lookup combo: Enter keeps a new entry in the database, Delete removes it; each new form
    ' fills its list from the database.
    <Fact>
    Public Sub LookupCombo_EnterAddsAndDeleteRemovesTheDatabaseRow()
        Dim output = Run(Parcel, Open, {"!select TabControl1 1", "!set S3 direktorė", "!key S3 Enter", "!click Yes", "!close"},
                         Open, {"!select TabControl1 1", "!dump", "!set S3 direktorė", "!key S3 Delete", "!click Yes", "!close"},
                         Open, {"!select TabControl1 1", "!dump", "!close"})
        Assert.Contains("Ar įsiminti naują duomens variantą direktorė?", output)
        Assert.Contains("Ar ištrinti duomens variantą direktorė?", output)
        Dim lists = Regex.Matches(output, "\sS3 \(ComboBox\) .* items=\[(.*)\]")
        Assert.Contains("direktorė", lists(0).Groups(1).Value.Split("|"c))
        Assert.DoesNotContain("direktorė", lists(1).Groups(1).Value.Split("|"c))
    End Sub

    ' The lists under the municipality follow it (Mono's chained BindingSources): wards, villages and
    ' cadastral areas added from their combos show only under their own municipality and ward.
    <Fact>
    Public Sub MunicipalityLists_FollowTheChosenMunicipalityAndWard()
        Dim output = Run(Parcel, Open, {"!select TabControl1 2", "!set R15 Klaipėdos m. sav.",
            "!set R14 Giruliai", "!key R14 Enter", "!click Yes", "!set R11 Karklė", "!key R11 Enter", "!click Yes",
            "!set R7 Smiltynė", "!key R7 Enter", "!click Yes", "!set TextBox 2501", "!click OK",
            "!set R15 Vilniaus m. sav.", "!dump", "!set R15 Klaipėdos m. sav.", "!set R14 Giruliai", "!dump", "!close"})
        Assert.DoesNotContain("[exception]", output)
        Dim r14 = Regex.Matches(output, "\sR14 \(ComboBox\) .* items=\[(.*)\]")
        Dim r11 = Regex.Matches(output, "\sR11 \(ComboBox\) .* items=\[(.*)\]")
        Dim r7 = Regex.Matches(output, "\sR7 \(ComboBox\) .* items=\[(.*)\]")
        Assert.DoesNotContain("Giruliai", r14(0).Groups(1).Value.Split("|"c))
        Assert.Contains("Giruliai", r14(1).Groups(1).Value.Split("|"c))
        Assert.DoesNotContain("Karklė", r11(0).Groups(1).Value.Split("|"c))
        Assert.Contains("Karklė", r11(1).Groups(1).Value.Split("|"c))
        Assert.DoesNotContain("Smiltynė", r7(0).Groups(1).Value.Split("|"c))
        Assert.Contains("Smiltynė", r7(1).Groups(1).Value.Split("|"c))
    End Sub

    ' GRCB2/GRCB3 write a neighbour into a marker's attributes and rebuild the neighbour rows from all
    ' markers; GRCB1 puts the rows into a marker that lacks them; GRCB4 takes a marker's data back.
    <Fact>
    Public Sub NeighbourButtons_MoveDataBetweenMarkersAndRows()
        Dim dwg = Host.TempFile("neighbours.dwg")
        Dim listed = Run(Parcel, {"LIST", "SAVE " & dwg})
        Dim marker = Function(at As String) Regex.Match(listed, "INSERT (\w+) layer=ZK_RIBOZENKLIAI .* at \(" & at & "\)").Groups(1).Value
        Dim open2 = {"zkada_zemes_sklypo_duomenys", Regex.Match(listed, "Polyline (\w+) with 4 vertices, closed").Groups(1).Value, "!click Yes_Button", "!click Yes"}
        Dim output = RunOn(dwg, Open, {"!select TabControl1 5",
            "!click GRCB2", marker("0,0"), "!set G2 4400-0001-0001", "!set G4 Petras Petraitis", "!click GRCB3",
            "!click GRCB2", marker("100,50"), "!set G2 4400-0001-0002", "!click GRCB3", "!close",
            "zkada_ribozenkliai", "1", "10,0", ""}, open2, {"!select TabControl1 5", "!click GRCB1", "!click Yes", "!click OK",
            "!click GRCB2", marker("100,0"), "!click GRCB4", marker("100,50"), "!dump", "!close", "LIST"})
        Assert.Contains("gretimybe1: xrecord (1 ""1"") (1 ""1-3"") (1 ""4400-0001-0001"") (1 """") (1 ""Petras Petraitis"")", output)
        Assert.Contains("gretimybe2: xrecord (1 ""2"") (1 ""3-1"") (1 ""4400-0001-0002"")", output)
        Assert.Contains("Gretimybių duomenys (3 vnt.) sėkmingai perkelti", output)
        Assert.Matches("at \(10,0\) .*\n.*NR=""1"".*\n.*KODAS=""R"".*\n.*KADASTRO_NR=""4400-0001-0001"".*\n.*\n.*SAVININKAI=""Petras Petraitis""", output)
        Assert.Contains("G2 (ComboBox) ""4400-0001-0002""", output)
    End Sub

    ' EKSP_IN: the land-use hatches clipped to the parcel less the parcel inside it, by line type.
    <Fact>
    Public Sub EkspIn_TakesLandUseAreasFromHatchesInsideTheParcel()
        Dim output = Run({"(ZKLF_TERPE_NAUDM_HATCH ""ariama"")", "PLINE", "-10,-10", "60,-10", "60,60", "-10,60", "c", "HATCH", "last",
                          "(ZKLF_TERPE_NAUDM_HATCH ""pievos"")", "PLINE", "60,0", "100,0", "100,50", "60,50", "c", "HATCH", "last",
                          "zkada_zemes_sklypo_ribos_lauzte", "10,10", "20,10", "20,20", "10,20", "c"},
                         Parcel, Open, {"!select TabControl1 3", "!click EKSP_IN", "!dump", "!close"})
        Assert.Contains("R0 (TextBox) ""4900""", output)
        Assert.Contains("ariama (TextBox) ""2900""", output)
        Assert.Contains("R42 (TextBox) ""0.2900""", output)
        Assert.Contains("pievos (TextBox) ""2000""", output)
        Assert.Contains("eksplotskirt (TextBox) ""0""", output)
    End Sub

    ' Įkelti (restrictions) on a boundary that holds no rows yet: each code's hatch area inside the parcel.
    <Fact>
    Public Sub RestrictionsLoad_TakesCodeAreasFromHatchesOnANewBoundary()
        Dim output = Run(Markers, {"(ZKLF_TERPE_APRIB_HATCH)", "126", "PLINE", "20,-10", "80,-10", "80,20", "20,20", "c", "HATCH", "last"},
                         Boundary, Open, {"!select TabControl1 7", "!click ĮkeltiToolStripMenuItem2", "!close", "LIST"})
        Assert.DoesNotContain("[exception]", output)
        Assert.Contains("apribojimas1: xrecord (1 ""1"") (1 ""126"") (1 ""Miško žemė (VI skyrius, trečiasis skirsnis)"") (1 ""1200"")", output)
    End Sub

    ' Įkelti (soil scores, forest): score hatches clipped to the parcel's farmland, forest hatches to
    ' its forest valuation; MTsklypas then prices a chosen forest row.
    <Fact>
    Public Sub ScoreAndForestLoads_ClipHatchesAndMTsklypasPricesARow()
        Dim output = Run({"(ZKLF_TERPE_NAUDM_HATCH ""ariama"")", "PLINE", "0,0", "60,0", "60,50", "0,50", "c", "HATCH", "last",
                          "(ZKLF_TERPE_NAUDM_HATCH ""miskas"")", "PLINE", "60,0", "100,0", "100,50", "60,50", "c", "HATCH", "last",
                          "-LAYER Make ZK_NASUMO_BALAI", "PLINE", "20,10", "90,10", "90,40", "20,40", "c", "HATCH", "last",
                          "-LAYER Make ZK_MISKO_PLOTAI", "PLINE", "70,10", "110,10", "110,30", "70,30", "c", "HATCH", "last"},
                         Parcel, Open, {"!select TabControl1 10", "!select TabControl2 3", "!click ĮkeltiToolStripMenuItem1",
                          "!select TabControl2 1", "!click ĮkeltiToolStripMenuItem", "!click No", "!dblclick MMDATA", "!select MMDATA 0", "!dblclick MMDATA",
                          "!set MST3 1000", "!set MST4 500", "!click OK_Button", "!close", "LIST"})
        Assert.DoesNotContain("[exception]", output)
        Assert.Contains("balas1: xrecord (1 ""1"") (1 """") (1 """") (1 ""1200"")", output)
        Assert.Contains("taksacija1: xrecord (1 ""1"") (1 "" kv.  skl."") (1 ""0.0600"") (1 ""1000"") (1 ""60.00"") (1 ""500"") (1 ""30.00"") (1 ""90.00"")", output)
    End Sub

    ' NVCB1 fills the value sheets 6, 9 and 12 from the land-use areas and the score.
    <Fact>
    Public Sub Nvcb1_FillsTheValueSheets()
        Dim output = Run({"(ZKLF_TERPE_NAUDM_HATCH ""ariama"")", "PLINE", "0,0", "100,0", "100,50", "0,50", "c", "HATCH", "last"},
                         Parcel, Open, {"!select TabControl1 3", "!click EKSP_IN", "!set R59 45", "!set R57 2024-05-01",
                          "!select TabControl1 10", "!click NVCB1", "!click Yes", "!dump", "!close"})
        Assert.Contains("NVZ4 (TextBox) ""0.5000""", output)
        Assert.Contains("NVZ6 (TextBox) ""45""", output)
        Assert.Contains("NVM197 (TextBox) ""0.5000""", output)
        Assert.Contains("NVK10 (TextBox) ""45""", output)
        Assert.Matches("NVZ8 \(TextBox\) ""(\d+\.\d\d)""", output)
    End Sub
End Class

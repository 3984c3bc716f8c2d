Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The parcel form's document buttons on a parcel drawn in the drawing template: each fills the
''' tables of its paper layouts, F1 saves the drawing into the case folder.
''' </summary>
Public Class DocumentTests
    Private Shared ReadOnly Template As String = Path.Combine(Host.Folder, "ZKADA_sablonas.xml")
    ' Markers 1 to 4 on the corners of a 100 x 50 parcel, then its boundary, the newest object.
    Private Shared ReadOnly Parcel As String() = {"zkada_ribozenkliai", "1", "0,0", "100,0", "100,50", "0,50", "",
        "zkada_zemes_sklypo_ribos_lauzte", "0,0", "100,0", "100,50", "0,50", "c"}
    Private Shared ReadOnly Open As String() = {"zkada_zemes_sklypo_duomenys", "last", "!click Yes_Button", "!click Yes"}
    Private Shared ReadOnly Surveyor As String() = {"!set I10 Jonas Matininkas", "!set I12 M-123", "!set I17 Vilnius",
        "!set R74 2024-01-15", "!set R8 440012345678", "!set R7 Kairėnų"}
    ' Two owners: a company and a couple.
    Private Shared ReadOnly Owners As String() = {"!select TabControl1 1", "!click PridėtiToolStripMenuItem1", "!click PridėtiToolStripMenuItem1",
        "!select SDATA 0", "!dblclick SDATA", "!set S2 UAB Testas", "!set S19 10:00", "!click SCB1",
        "!select SDATA 1", "!dblclick SDATA", "!set S4 Jonas Jonaitis", "!set S6 Ona Jonaitienė", "!click SCB1"}

    Private Shared Function Run(ParamArray parts As String()()) As String
        Return Host.RunOn(Template, parts.SelectMany(Function(p) p).ToArray())
    End Function
    ' The LIST lines of one paper layout.
    Private Shared Function Sheet(output As String, name As String) As String
        Return Regex.Match(output, "== Layout " & Regex.Escape(name) & " \(.*?(?=\n== )", RegexOptions.Singleline).Value
    End Function

    <Fact>
    Public Sub F10_FillsSurveyorLettersTitleIndexAndCdLabel()
        Dim output = Run(Parcel, Open, Surveyor, {"!click F10", "!close", "LIST"})
        Assert.Contains("[22,4] ""Jonas Matininkas""", Sheet(output, "00_PP"))
        Assert.Contains("[3,1] ""Kairėnų""", Sheet(output, "01_T"))
        Assert.Contains("[6,1] ""5678""", Sheet(output, "01_T"))
        Assert.Contains("[3,0] ""matininkas Jonas Matininkas                     2024-01-15""", Sheet(output, "01_RR"))
        Assert.Contains("[5,1] ""Kadastriniai matavimai""", Sheet(output, "12_CD"))
        Assert.Contains("[0,4] ""4400/1234:5678""", Sheet(output, "13_SCH"))
        ' The sheet's second viewport shows the parcel.
        Assert.Contains("view centre=(50,25)", Sheet(output, "09_NB"))
    End Sub

    ' The act lists the owners; the participants table, grown to the owners and one spare row,
    ' is put under the act (a table is a block reference); the second page lists them above its footer.
    <Fact>
    Public Sub F2_FillsTheBoundaryActAndPutsItsParticipantsUnderIt()
        Dim output = Run(Parcel, Open, Surveyor, Owners, {"!set R30 2024-01-10", "!click F2", "!close", "LIST"})
        Dim act = Sheet(output, "05_RA(1)")
        Assert.Contains("[6,0] ""UAB Testas; Jonas Jonaitis; Ona Jonaitienė""", act)
        Assert.Contains("[1,1] ""2024-01-10""", act)
        Assert.Matches("rows=15 columns=4 style=Lribuaktas[\s\S]*at \(10,196\.9\) rows=5 columns=5 style=Lribuaktodalyviai", act)
        Assert.Contains("[3,2] ""Ona Jonaitienė""", act)
        Dim page2 = Sheet(output, "05_RA(2)")
        Assert.Contains("rows=15", page2)
        Assert.Matches("\[7,0\] ""UAB Testas""\s+\[8,0\] ""Jonas Jonaitis""\s+\[9,0\] ""Ona Jonaitienė""\s+\[13,3\] ""Jonas Matininkas""", page2)
    End Sub

    <Fact>
    Public Sub F3_FillsThePlanAndTheCoordinateList()
        Dim output = Run(Parcel, Open, Surveyor, Owners, {"!click F3", "!close", "LIST"})
        Dim plan = Sheet(output, "07_ZSP")
        Assert.Contains("[0,3] ""Kairėnų""", plan)
        Assert.Contains("[2,14] ""8""", plan)
        Assert.Contains("[1,0] ""Žemės sklypo plotas 5000 m²""", plan)
        Assert.Contains("merged [2,0]..[3,0]", plan)
        Dim kz = Sheet(output, "07_KZ")
        Assert.Matches("\[1,0\] ""1""\s+\[1,1\] ""R""\s+\[1,2\] ""0.00""\s+\[1,3\] ""0.00""", kz)
        Assert.Matches("\[3,0\] ""3""\s+\[3,1\] ""R""\s+\[3,2\] ""50.00""\s+\[3,3\] ""100.00""", kz)
    End Sub

    ' Markers numbered against the boundary's vertex order, or fewer markers than vertices: the list is
    ' left empty, with a message.
    <Fact>
    Public Sub F3_LeavesTheCoordinateListEmptyWhenMarkersDoNotFollowTheBoundary()
        Dim output = Run({"zkada_ribozenkliai", "1", "0,0", "0,50", "100,50", "100,0", "",
                          "zkada_zemes_sklypo_ribos_lauzte", "0,0", "100,0", "100,50", "0,50", "c"}, Open, {"!click F3", "!click OK", "!close", "LIST"})
        Assert.Contains("Koordinačių žiniaraštis neužpildytas", output)
        Assert.DoesNotContain("[1,0] ""1""", Sheet(output, "07_KZ"))
        Dim fewer = Run({"zkada_ribozenkliai", "1", "0,0", "100,0", "100,50", "",
                         "zkada_zemes_sklypo_ribos_lauzte", "0,0", "100,0", "100,50", "0,50", "c"}, Open, {"!click F3", "!click OK", "!close"})
        Assert.Contains("Koordinačių žiniaraštis neužpildytas", fewer)
    End Sub

    ' More points than the list's 20 rows: a further group of four columns, headed like the first,
    ' takes points 21 and on.
    <Fact>
    Public Sub F3_PutsPointsPastTheListsRowsIntoAFurtherColumnGroup()
        Dim corners = Enumerable.Range(0, 22).Select(Function(i) If(i < 11, i * 10 & ",0", (21 - i) * 10 & ",50")).ToArray()
        Dim output = Run({"zkada_ribozenkliai", "1"}, corners, {"", "zkada_zemes_sklypo_ribos_lauzte"}, corners, {"c"},
                         Open, {"!click F3", "!close", "LIST"})
        Dim kz = Sheet(output, "07_KZ")
        Assert.Contains("rows=22 columns=8 style=Lkoordinates", kz)
        Assert.Contains("[20,0] ""20""", kz)
        Assert.Matches("\[1,4\] ""21""\s+\[1,5\] ""R""\s+\[1,6\] ""50.00""\s+\[1,7\] ""10.00""", kz)
        Assert.Matches("\[0,4\] ""Taško Nr.""\s+\[0,5\] ""Kodas""", kz)

    End Sub

    <Fact>
    Public Sub F11_FillsTheCadastralDataSheets()
        Dim output = Run(Parcel, Open, Surveyor, {"!select R37 0", "!click F11", "!close", "LIST"})
        Dim kd1 = Sheet(output, "04_KD(1)")
        Assert.Contains("[1,1] ""Mėgėjų sodo žemės sklypai""", kd1)
        Assert.Contains("[1,11] ""0.5000""", kd1)
        Assert.Contains("[1,14] ""8""", kd1)
        Assert.Contains("[0,2] ""Jonas Matininkas""", Sheet(output, "04_KD(2)"))
    End Sub

    <Fact>
    Public Sub F14_FillsTheContract()
        Dim output = Run(Parcel, Open, Surveyor, {"!set R15 Vilniaus m. sav.", "!set R13 Vilnius", "!click F14", "!close", "LIST"})
        Dim sut = Sheet(output, "03_SUT")
        Assert.Contains("[8,1] ""Vilniaus m. sav. Vilnius m.""", sut)
        Assert.Contains("[9,1] ""4400/1234:5678""", sut)
        Assert.Contains("[2,2] ""matininkas Jonas Matininkas""", sut)
    End Sub

    ' One set of letters per owner, the second in copies of the template layouts; a second click
    ' refills the same layouts.
    <Fact>
    Public Sub F6_FillsTheOwnersLettersOnePerOwner()
        Dim output = Run(Parcel, Open, Surveyor, Owners, {"!click F6", "!click F6", "!close", "LIST"})
        Assert.Contains("[23,4] ""UAB Testas""", Sheet(output, "02_SP1"))
        Assert.Contains("[0,0] ""Jonas Jonaitis ir Ona Jonaitienė""", Sheet(output, "02_SP3(2)"))
        Assert.Contains("[19,0] ""-""", Sheet(output, "15_SST(2)"))
        Assert.DoesNotContain("Klaida", output)
    End Sub

    ' An invitation marked for an envelope and a plan fragment: its invitation, envelope and
    ' fragment layouts, numbered by the invitation; the owner with a time gets an invitation too.
    <Fact>
    Public Sub F5F7F8_FillInvitationEnvelopeAndFragment()
        Dim output = Run(Parcel, Open, Surveyor, Owners, {"!select TabControl1 6", "!click PridėtiToolStripMenuItem2",
            "!select KVDATA 0", "!dblclick KVDATA", "!set K1 Petras Petraitis", "!set K2 Vilniaus g. 1, Vilnius", "!set K3 Sodų g. 2", "!set K6 Taip",
            "!set K8 Taip", "!set K9 savininką", "!set K10 įregistruotas", "!set K11 4400-0000-0001", "!set K13 KV7", "!click KCB1",
            "!click F5", "!click F7", "!click F8", "!close", "LIST"})
        Assert.Contains("[21,0] ""  Kviečiame Jus, gretimo žemės sklypo, kadastro Nr. 4400-0000-0001, Sodų g. 2, savininką dalyvauti ženklinant žemės sklypo, kadastro Nr. 4400/1234:5678, ribas.""", Sheet(output, "08_KV(7)"))
        Assert.Contains("[30,0] ""UAB Testas""", Sheet(output, "08_KVS(1)"))
        Assert.Contains("[4,3] ""Vilniaus g. 1, Vilnius""", Sheet(output, "08_V(7)"))
        Dim fr = Sheet(output, "08_FR(7)")
        Assert.Contains("[3,2] ""Petras Petraitis""", fr)
        Assert.Contains("[12,1] ""Kadangi jūs neatvykote į sklypo,  kadastro Nr.""", fr)
        Assert.Contains("view centre=(50,25)", fr)
    End Sub

    ' The value sheets; the forest list grows above the row that ends it.
    <Fact>
    Public Sub F9_FillsTheValueSheets()
        Dim output = Run(Parcel, Open, Surveyor, {"!select TabControl1 10", "!select TabControl2 1"},
                         Enumerable.Repeat("!click PridėtiToolStripMenuItem", 4).ToArray(),
                         {"!set NVZ1 Žemės ūkio", "!set NVM1 Miškų ūkio", "!set NVK1 Kita", "!set NVM195 12,5", "!click F9", "!close", "LIST"})
        Assert.Contains("[12,0] ""Žemės ūkio""", Sheet(output, "09_NV6"))
        Dim nv9 = Sheet(output, "09_NV9")
        Assert.Contains("rows=44", nv9)
        Assert.Contains("[30,0] ""4. Miško", nv9)
        Assert.Contains("[31,4] ""12,5""", nv9)
        Assert.Contains("[12,0] ""Kita""", Sheet(output, "09_NV12"))
    End Sub

    ' GEOMAT puts the data blocks and the coordinate texts into model space; "Šalinti" removes both
    ' (the boundary is then picked among all objects, the newest being GEOMAT's).
    <Fact>
    Public Sub F12_InsertsAndRemovesTheDataForGeoMatininkas()
        Dim output = Run(Parcel, Open, Surveyor, {"!select R37 0", "!click F12", "!click OK", "!click OK", "!close", "LIST"},
                         {"zkada_zemes_sklypo_duomenys", "all", "!click Yes_Button", "!click Yes", "!set DGM_3 on", "!click F12", "!click OK", "!close", "LIST"})
        Dim parts = output.Split({"Command: LIST"}, StringSplitOptions.None)
        Assert.Contains("block=DUOMENYS", parts(1))
        Assert.Contains("KADASTRO_NR=""4400/1234:5678""", parts(1))
        Assert.Contains("NAUDOJIMO_BUDAS=""328""", parts(1))
        Assert.Matches("TEXT \w+ .*""3"" at", parts(1))
        Assert.Contains("Duomenys 'GeoMatininkui' sėkmingai pašalinti", parts(1))
        Assert.DoesNotContain("block=DUOMENYS", parts(2))
        Assert.DoesNotMatch("(?m)^\s*TEXT ", parts(2))
    End Sub

    ' F1 keeps the data and saves the drawing into a new case folder under the main folder.
    <Fact>
    Public Sub F1_SavesTheDrawingIntoTheCaseFolder()
        Dim main = Host.TempFile("bylos")
        Dim output = Run({"zkada_nustatymai", "!select DataGridView1 22", "!key DataGridView1 Right", "!set DataGridView1 " & main, "!close"},
                         Parcel, Open, Surveyor, {"!set R15 Vilniaus m. sav.", "!set R14 Naujamiesčio", "!set R13 Vilnius",
                          "!set R72 UAB Testas", "!set IssaugotiKaip on", "!click F1", "!click Yes", "!close"},
                         {"zkada_nustatymai", "!select DataGridView1 22", "!key DataGridView1 Right", "!set DataGridView1", "!close"})
        Assert.Contains("sukurti bylos aplankų struktūra", output)
        Dim folder = Directory.GetDirectories(main).Single()
        Assert.EndsWith(")_Vilniaus m. sav. Naujamiescio sen. Vilnius m._UAB Testas_440012345678", folder)
        Assert.True(Directory.Exists(Path.Combine(folder, "Dokumentai", "Kvietimu")))
        Dim saved = Path.Combine(folder, "440012345678-" & Date.Today.Year & ".dwg")
        Dim reopened = Host.Run("OPEN " & saved, "LIST")
        Assert.Matches("riba1: xrecord \(1 ""5000""\) .*\(1 ""440012345678""\)", reopened)
        Assert.Contains("layouts: Model, 00_PP, 01_T", reopened)
    End Sub
End Class

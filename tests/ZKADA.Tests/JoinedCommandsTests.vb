Imports System.Drawing
Imports System.IO
Imports System.Text.RegularExpressions
Imports NetTopologySuite.Features
Imports NetTopologySuite.Geometries

''' <summary>The commands joined from the BricsCAD copy, typed at the host on input made here.</summary>
Public Class JoinedCommandsTests
    Private Shared ReadOnly Geo As New GeometryFactory()

    Private Shared Function Square(x As Double, y As Double, side As Double) As LinearRing
        Return Geo.CreateLinearRing({New Coordinate(x, y), New Coordinate(x + side, y), New Coordinate(x + side, y + side), New Coordinate(x, y + side), New Coordinate(x, y)})
    End Function
    Private Shared Function MakeShapefile(name As String, ParamArray features As Feature()) As String
        Dim path = Host.TempFile(name & ".shp")
        NetTopologySuite.IO.Esri.Shapefile.WriteAllFeatures(features, path)
        Return path
    End Function

    ' Segments longer than the typed minimum get aligned dimensions 2 + 1.5 units off the boundary
    ' (style zkada_riba); the others go to the table, numbered on through the parcel inside (the
    ' closing one "5-1"). A second run replaces the dimensions.
    <Fact>
    Public Sub AtkarpuIlgiai_DimensionsLongSegmentsAndTablesShortOnes()
        Dim output = Host.Run("zkada_zemes_sklypo_ribos_lauzte", "0,0", "40,0", "40,30", "0,30", "0,0.5", "c",
                              "zkada_zemes_sklypo_ribos_lauzte", "10,10", "20,10", "20,20", "c",
                              "zkada_ribos_matavimu_nustatymas", "DIMSTYLE zkada_riba",
                              "zkada_zemes_sklypo_ribos_lauztes_atkarpu_ilgiai", "all", "12", "60,40", "LIST",
                              "zkada_zemes_sklypo_ribos_lauztes_atkarpu_ilgiai", "all", "0", "LIST")
        Dim lists = output.Split({"Command: LIST"}, StringSplitOptions.None)
        Assert.Matches("DIMENSION \w+ layer=ZK_MATAVIMAI colour=256 style=zkada_riba from \(0,0\) to \(40,0\) measurement=40 text at \(20,3\.5\)", lists(1))
        Assert.Equal(5, Regex.Matches(lists(1), "DIMENSION ").Count)
        Assert.Matches("\[2,0\] ""5-1""\s+\[2,1\] ""0.50""\s+\[3,0\] ""6-7""\s+\[3,1\] ""10.00""\s+\[4,0\] ""7-8""", lists(1))
        Assert.Equal(8, Regex.Matches(lists(2), "DIMENSION ").Count)
        Assert.Contains("from (0,0.5) to (0,0) measurement=0.5", lists(2))
    End Sub

    ' A parcel inside whose coordinates are not rounded stops the command with nothing drawn.
    <Fact>
    Public Sub AtkarpuIlgiai_RefusesAnUnroundedInnerParcel()
        Dim output = Host.Run("zkada_zemes_sklypo_ribos_lauzte", "0,0", "40,0", "40,30", "0,30", "c",
                              "zkada_zemes_sklypo_ribos_lauzte", "10.005,10", "20,10", "20,20", "c",
                              "zkada_zemes_sklypo_ribos_lauztes_atkarpu_ilgiai", "all", "LIST")
        Assert.Contains("[alert] Įsiterpusio žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!", output)
        Assert.DoesNotContain("DIMENSION", output)
    End Sub

    ' Points with their fields as XData (every record at its own place), polygons with holes as
    ' hatches on the file's layer, coloured by their score (35 gives 40, -1 gives 120); without
    ' score fields every field is kept and MATA_TIP 2 colours the hatch 4.
    <Fact>
    Public Sub ShpImportas_ImportsPointsAndHatchesWithTheirFields()
        Dim taskai = MakeShapefile("taskai", New Feature(Geo.CreatePoint(New Coordinate(100, 200)), New AttributesTable From {{"NR", "T1"}}),
                                         New Feature(Geo.CreatePoint(New Coordinate(110, 220)), New AttributesTable From {{"NR", "T2"}}))
        Dim balai = MakeShapefile("balai", New Feature(Geo.CreatePolygon(Square(0, 0, 100), {Square(10, 10, 20)}), New AttributesTable From {{"BALAS", "35"}, {"OBJECTID", 7}}),
                                       New Feature(Geo.CreatePolygon(Square(200, 0, 50)), New AttributesTable From {{"BALAS", "-1"}, {"OBJECTID", 8}}))
        Dim misk = MakeShapefile("misk", New Feature(Geo.CreatePolygon(Square(0, 300, 10)), New AttributesTable From {{"MATA_TIP", "2"}, {"PAV", "Eglynas"}}))
        Dim output = Host.Run("zkada_shp_importas", "!set ComboBox#2 """ & taskai & """ """ & balai & """ """ & misk & """", "!click Open", "LIST")
        Assert.Matches("POINT \w+ layer=taskai .* at \(110,220\)\s+xdata: \(1001 ""NR""\) \(1000 ""T2""\)", output)
        Assert.Matches("HATCH \w+ layer=balai colour=40 pattern=SOLID scale=1 area=9600 loops=2\s+.*\s+.*\s+xdata: \(1001 ""OBJECTID""\) \(1000 ""7""\) \(1001 ""BALAS""\) \(1000 ""35""\)", output)
        Assert.Matches("HATCH \w+ layer=balai colour=120 ", output)
        Assert.Matches("HATCH \w+ layer=misk colour=4 .*\s+.*\s+xdata: \(1001 ""MATA_TIP""\) \(1000 ""2""\) \(1001 ""PAV""\) \(1000 ""Eglynas""\)", output)
    End Sub

    ' The tile of the picked point, from the folder the settings name, goes under the drawing, one
    ' image definition for both inserts; a missing tile or folder is told.
    <Fact>
    Public Sub Ort10lt_InsertsTheTileFromTheSettingsFolderUnderTheDrawing()
        Dim folder = Host.TempFile("ort10lt")
        Directory.CreateDirectory(folder)
        Using tile As New Bitmap(4, 3)
            tile.Save(Path.Combine(folder, "12_34.png"), Imaging.ImageFormat.Png)
        End Using
        Dim output = Host.Run("zkada_ort10lt", "!close",
                              "zkada_nustatymai", "!select DataGridView1 19", "!key DataGridView1 Right", "!set DataGridView1 " & Path.Combine(folder, "12_34.png"), "!close",
                              "PLINE", "261000,6071000", "263000,6071000", "",
                              "zkada_ort10lt", "262000,6072000", "zkada_ort10lt", "264000,6074000", "zkada_ort10lt", "267000,6072000", "!close", "LIST",
                              "zkada_nustatymai", "!select DataGridView1 19", "!key DataGridView1 Right", "!set DataGridView1 C:\ORT10LT\12_34.sid", "!close")
        Assert.Matches("Neteisingas ORT10LT adresas - C:.ORT10LT", output)
        Assert.Contains("Nerasta ORT10LT rinkmena - " & folder & "\13_34.png", output)
        Assert.Equal(2, Regex.Matches(output, "IMAGE \w+ layer=ZK_ORT10LT .*image=.*12_34.png at \(260000,6070000\) size 5000x5000").Count)
        Dim pline = Regex.Match(output, "Polyline (\w+) with").Groups(1).Value
        Assert.Matches("draw order, bottom first: \w+ \w+ " & pline & "\s", output)
        Assert.Matches("ACAD_IMAGE_DICT:\s+12_34: image .*12_34.png loaded, 4x3 px\s+==", output)
    End Sub

    ' The objects picked are copied, with their attribute records, into the drawing chosen from the
    ' open ones (the active one can't be chosen), which then becomes the active one.
    <Fact>
    Public Sub ZpdrisKopijuoti_CopiesObjectsWithAttributesIntoTheOtherDrawing()
        Dim sklypai = MakeShapefile("zsf_sklyp", New Feature(Geo.CreatePolygon(Square(0, 0, 10)), New AttributesTable From {{"MATA_TIP", "1"}}))
        Dim output = Host.Run("zkada_zpdris_projektas", "ZSF", "zkada_shp_importas", "!set ComboBox#2 " & sklypai, "!click Open",
                              "zkada_zpdris_duomenys", "last", "!set D1 S-15", "!set DG2 Privati nuosavybė", "!click OK_Button",
                              "NEW", "SWITCH 1", "zkada_zpdris_kopijuoti", "all", "!select ListBox1 0", "!dump", "!select ListBox1 1", "!click OK_Button",
                              "SWITCH", "LIST")
        Assert.Contains("ListBox1 (ListBoxEx) """" selected=-1 items=[Drawing1.dwg|Drawing2.dwg]", output)
        Assert.Contains("2 Drawing2.dwg (active)", output)
        Dim copy = output.Substring(output.LastIndexOf("Command: LIST"))
        Assert.Matches("== Model space \(2 objects\) current\s+HATCH \w+ layer=zsf_sklyp colour=1 .*area=100 loops=1", copy)
        Assert.Matches("ESRI_ATTRIBUTES:\s+SKL: xrecord \(1 ""S-15""\)\s+NFORMA: xrecord \(1 ""P""\)", copy)
        Assert.Contains("TEXT", copy)
        Assert.Contains("textstyles: Standard, ZPDRIS_NR", copy)
    End Sub

    ' The project's layers are listed checked when on; those unchecked are turned off. Without a
    ' project type the command only tells so.
    <Fact>
    Public Sub ZpdrisSluoksniai_TurnsTheUncheckedLayersOff()
        Dim output = Host.Run("zkada_zpdris_sluoksniai", "!close", "zkada_zpdris_projektas", "ZSF",
                              "zkada_zpdris_sluoksniai", "!check CheckedListBox1 0 off", "!check CheckedListBox1 3 off", "!click OK_Button", "LIST",
                              "zkada_zpdris_sluoksniai", "!dump", "!click Cancel_Button")
        Assert.Contains("Brėžinyje nenustatytas ŽPDRIS projekto tipas.", output)
        Assert.Contains("zsf_riba (7, Continuous, off), zsf_sklyp (7, Continuous), zsf_sklyp0 (7, Continuous), zsf_pskl_t (7, Continuous, off)", output)
        Assert.Contains("items=[zsf_riba|zsf_sklyp|zsf_sklyp0|zsf_pskl_t|zsf_pskl_l|", output)
        Assert.Contains("checked=[1,2,4,5,6,7,8,9,10,11,12]", output)
    End Sub
End Class

Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>The plug-in's start and its drawing commands, typed at the host on a drawing made by typed input.</summary>
Public Class DrawingCommandsTests
    ' Start: the trial's days in the notice, the drawing's scale read and the zkada dimension styles
    ' brought to it; OPEN reads the scale of the drawing it activates.
    <Fact>
    Public Sub Start_ShowsTrialDaysReadsScaleAndRescalesDimensionStyles()
        Dim dwg = Host.TempFile("start.dwg")
        Host.Run("zkada_mastelis", "1000", "zkada_ribos_matavimu_nustatymas", "SAVE " & dwg)
        ' The scale record now says 1:2000 while the style keeps the size of 1:1000.
        File.WriteAllText(dwg, Regex.Replace(File.ReadAllText(dwg), "(System\.Single[^>]* v="")1("")", "${1}2$2"))
        Dim output = Host.RunOn(dwg, "LIST", "OPEN " & dwg)
        Assert.Matches("\[form Pranesimas .*\| Prenumerata \| \d+ d\. \|", output)
        Assert.Contains("dimstyle zkada_riba: dimscale 2,", output)
        Assert.Equal(2, Regex.Matches(output, "\(ZKada\) Brėžinio mastelis M 1:2000").Count)
    End Sub

    ' Each boundary command sets up its settings row's layer and starts PLINE; a restriction takes its
    ' code (101 to 170 only) as line type and colour.
    <Fact>
    Public Sub BoundaryCommands_DrawOnTheirSettingsLayers()
        Dim output = Host.Run("zkada_zemes_sklypo_ribos_lauzte", "0,0", "10,0", "",
                              "zkada_servituto_lauzte", "0,0", "10,1", "",
                              "zkada_padalinimo_lauzte", "0,0", "10,2", "",
                              "zkada_projektines_zemes_sklypo_ribos_lauzte", "0,0", "10,3", "",
                              "zkada_naudmenu_lauzte", "0,0", "10,4", "",
                              "zkada_apribojimo_lauzte", "171", "125", "0,0", "10,5", "", "LIST")
        Assert.Contains("Value must be between 101 and 170.", output)
        For Each layer In {"0000", "ZK_SERVITUTAI", "ZK_PADALINIMAS", "ZK_PROJEKTINIAI_SKLYPAI", "ZK_NAUDMENOS"}
            Assert.Matches("LWPOLYLINE \w+ layer=" & layer & " colour=256 open", output)
        Next
        Assert.Contains("layer=ZK_APRIBOJIMAI colour=125 linetype=ZKadaAprKod_125 open", output)
        Assert.Contains("ZK_NAUDMENOS (7, Continuous, no plot)", output)
    End Sub

    ' A closed boundary is rounded to centimetres, repeated and closing vertices go, the order turns
    ' clockwise and the picked vertex comes first.
    <Fact>
    Public Sub UzdarosiosLauztesKoordApv_RoundsDropsRepeatsAndTurnsClockwise()
        Dim output = Host.Run("PLINE", "0.001,0.002", "100.004,0", "100,0.003", "100,50.006", "0,50", "0,0", "c",
                              "zkada_uzdarosios_lauztes_koord_apv", "last", "100,50.01",
                              "PLINE", "0,0", "1,1", "", "zkada_uzdarosios_lauztes_koord_apv", "last", "LIST")
        Assert.Contains("closed area=5000.5 length=300.01 vertices=(100,50.01) (100,0) (0,0) (0,50)", output)
        Assert.Contains("[alert] Pasirinkai neuždarąją laužtę!", output)
    End Sub

    ' Markers and turning points are numbered on from the typed number, coded and scaled to the
    ' drawing; rounding moves them to whole centimetres.
    <Fact>
    Public Sub Markers_AreNumberedCodedScaledAndRounded()
        Dim output = Host.Run("zkada_mastelis", "500",
                              "zkada_ribozenkliai", "4", "30,40", "10.004,20.006", "",
                              "zkada_posukiai", "NK", "9", "50,60", "",
                              "zkada_ribozenkliu_posukiu_koord_apv", "LIST")
        Assert.Contains("Suapvalinta riboženklių ir posūkių: 3 vnt.", output)
        Assert.Matches("layer=ZK_RIBOZENKLIAI colour=256 block=ZK_RIBOZENKLIS at \(10,20\.01\) scale=0\.5 .*\n.*NR=""5"".*\n.*KODAS=""R""", output)
        Assert.Matches("block=ZK_POSUKIO_TASKAS at \(50,60\) scale=0\.5 .*\n.*NR=""9"".*\n.*KODAS=""NK""", output)
    End Sub

    ' Turning points on every vertex of a polyline, numbered from the typed number with the chosen code.
    <Fact>
    Public Sub PosukiaiLauzteje_PutsANumberedPointOnEachVertex()
        Dim output = Host.Run("PLINE", "0,0", "30,0", "30,20", "", "zkada_posukiai_lauzteje", "last", "S", "7", "LIST")
        Assert.Matches("block=ZK_POSUKIO_TASKAS at \(0,0\) .*\n.*NR=""7"".*\n.*KODAS=""S""", output)
        Assert.Matches("block=ZK_POSUKIO_TASKAS at \(30,20\) .*\n.*NR=""9"".*\n.*KODAS=""S""", output)
    End Sub

    ' Markers on a parcel boundary and the parcels inside it: one running number, a marker already on a
    ' vertex renumbered, GRET_PABAIGA 1 on each boundary's last vertex.
    <Fact>
    Public Sub RibozenkliaiPosukiaiLauzteje_NumbersOuterThenInnerBoundary()
        Dim output = Host.Run("zkada_zemes_sklypo_ribos_lauzte", "10,10", "10,20", "20,20", "20,10", "c",
                              "zkada_ribozenkliai", "7", "100,50", "",
                              "zkada_zemes_sklypo_ribos_lauzte", "0,0", "0,50", "100,50", "100,0", "c",
                              "zkada_ribozenkliai_posukiai_zemes_sklypo_ribos_lauzteje", "last", "Riboženklis", "LIST")
        Assert.Equal(8, Regex.Matches(output, "block=ZK_RIBOZENKLIS").Count)
        Assert.Matches("at \(100,50\) .*\n.*NR=""3"".*\n.*KODAS=""R"".*\n.*GRET_PABAIGA=""0""", output)
        Assert.Matches("at \(100,0\) .*\n.*NR=""4"".*\n.*\n.*GRET_PABAIGA=""1""", output)
        Assert.Matches("at \(20,10\) .*\n.*NR=""8"".*\n.*\n.*GRET_PABAIGA=""1""", output)
    End Sub

    ' A boundary whose vertices are not rounded gets no markers, nor does one whose marker choice is
    ' cancelled.
    <Fact>
    Public Sub RibozenkliaiPosukiaiLauzteje_RefusesAnUnroundedBoundary()
        Dim output = Host.Run("zkada_zemes_sklypo_ribos_lauzte", "0,0", "0,50", "100.004,50", "100,0", "c",
                              "zkada_ribozenkliai_posukiai_zemes_sklypo_ribos_lauzteje", "last",
                              "zkada_zemes_sklypo_ribos_lauzte", "0,0", "0,50", "100,50", "100,0", "c",
                              "zkada_ribozenkliai_posukiai_zemes_sklypo_ribos_lauzteje", "last", "cancel", "LIST")
        Assert.Contains("[alert] Žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!", output)
        Assert.DoesNotContain("INSERT", output)
    End Sub

    ' The coordinate list: marker numbers below 10000 in order, X as the northing, two decimals.
    <Fact>
    Public Sub KoordZin_ListsMarkersByNumberWithNorthingFirst()
        Dim output = Host.Run("zkada_ribozenkliai", "2", "512345.678,6081234.567", "512300.004,6081200.123", "",
                              "zkada_posukiai", "S", "10000", "512000,6081000", "",
                              "zkada_posukiai", "NK", "1", "512100,6081100", "",
                              "zkada_ribozenkliu_posukiu_koord_zin", "all", "0,0", "LIST")
        Assert.Contains("Pažymėta 3 taškų.", output)
        Assert.Contains("ACAD_TABLE", output)
        Assert.Matches("layer=ZK_KOORDINATES .* rows=5 columns=3 style=zkada_KT", output)
        Assert.Contains("[2,0] ""1""" & vbLf & "      [2,1] ""6081100.00""" & vbLf & "      [2,2] ""512100.00""", output)
        Assert.Contains("[3,0] ""2""" & vbLf & "      [3,1] ""6081234.57""" & vbLf & "      [3,2] ""512345.68""", output)
        Assert.Contains("[4,1] ""6081200.12""" & vbLf & "      [4,2] ""512300.00""", output)
    End Sub

    ' Subdivision and easement identifiers: the identifier block with the typed value, each on its layer.
    <Fact>
    Public Sub Identifikatoriai_PlaceTheValueOnTheirLayers()
        Dim output = Host.Run("zkada_padalinimo_identifikatorius", "B", "30,30", "40,30", "",
                              "zkada_servituto_identifikatorius", "S2", "15,15", "", "LIST")
        Assert.Equal(2, Regex.Matches(output, "layer=ZK_PADALINIMO_IDENTIFIKATORIAI colour=256 block=ZK_IDENTIFIKATORIUS .*\n.*IND=""B""").Count)
        Assert.Matches("layer=ZK_SERVITUTU_IDENTIFIKATORIAI colour=256 block=ZK_IDENTIFIKATORIUS at \(15,15\) .*\n.*IND=""S2""", output)
    End Sub

    ' The three dimension set-ups make their layer current and their style at the drawing's scale.
    <Fact>
    Public Sub MatavimuNustatymai_MakeLayersAndStylesAtTheScale()
        Dim output = Host.Run("zkada_mastelis", "2000", "zkada_ribos_matavimu_nustatymas", "zkada_kitu_matavimu_nustatymas",
                              "zkada_padalinimo_servituto_matavimu_nustatymas", "LIST")
        Assert.Contains("dimstyle zkada_riba: dimscale 2, dimtxt 2, dimdec 2, dimgap 0.5, dimblk _None", output)
        Assert.Contains("dimstyle zkada_kiti: dimscale 2, dimtxt 2, dimdec 2, dimgap 0.5, dimblk default", output)
        Assert.Contains("dimstyle zkada_kitos_linijos: dimscale 2, dimtxt 1.4, dimdec 2, dimgap 0.3, dimblk _None", output)
        Assert.Contains("layers: 0 (7, Continuous), ZK_MATAVIMAI (7, Continuous), ZK_KITO_MATAVIMAI (7, Continuous), ZK_KITU_LINIJU_MATAVIMAI", output)
        Assert.Contains("current: layer ZK_KITU_LINIJU_MATAVIMAI", output)
    End Sub

    ' The layer list offers the zkada layers in the drawing; an unticked one is turned off.
    <Fact>
    Public Sub Sluoksniai_TurnsAnUntickedLayerOff()
        Dim output = Host.Run("zkada_zemes_sklypo_ribos_lauzte", "0,0", "1,1", "", "zkada_naudmenu_lauzte", "0,0", "1,1", "",
                              "zkada_sluoksniai", "!check CheckedListBox1 0 off", "!click OK_Button", "LIST")
        Assert.Contains("0000 (7, Continuous, off)", output)
        Assert.Contains("ZK_NAUDMENOS (7, Continuous, no plot)", output)
    End Sub

    ' Auxiliary objects (land use, restrictions) are selected, the parcel boundary is not.
    <Fact>
    Public Sub PazymetPagalbinius_SelectsLandUseAndRestrictions()
        Dim output = Host.Run("zkada_zemes_sklypo_ribos_lauzte", "0,0", "1,1", "", "zkada_naudmenu_lauzte", "0,0", "2,2", "",
                              "zkada_apribojimo_lauzte", "101", "0,0", "3,3", "", "zkada_pazymet_pagalbinius_objektus")
        Dim plines = Regex.Matches(output, "Polyline (\w+) with").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
        Assert.Contains("Selected: " & plines(1) & " " & plines(2) & vbLf, output)
    End Sub

    ' The web maps open at the view's centre, which must lie in Lithuania (LKS 94). Mono cannot hand a
    ' URL to a browser, so its process log shows the address the command computed.
    <Fact>
    Public Sub Www_OpenTheMapAtTheViewCentre()
        Environment.SetEnvironmentVariable("MONO_LOG_LEVEL", "debug")
        Environment.SetEnvironmentVariable("MONO_LOG_MASK", "io-layer-process")
        Dim output As String
        Try
            output = Host.Run("zkada_www_geoportal", "!click OK", "PLINE", "500000,6100000", "500100.4,6100050.6", "", "ZOOM",
                              "zkada_www_geoportal", "zkada_www_regia", "zkada_www_adoc")
        Finally
            Environment.SetEnvironmentVariable("MONO_LOG_LEVEL", Nothing)
            Environment.SetEnvironmentVariable("MONO_LOG_MASK", Nothing)
        End Try
        Assert.Contains("Brėžinys nepatenka į Lietuvos teritoriją", output)
        Assert.Contains("https://www.geoportal.lt/map/#b=default_Lietuva-3346&s=3346&x=500050&y=6100025&l=10", output)
        Assert.Contains("http://www.regia.lt/map/redirect.jsf?x=500050&y=6100025&text=Brėžinio centras&scale=2000&lang=0", output)
        Assert.Contains("https://adoc.archyvai.lt/eais-lpp/app/create", output)
    End Sub

    ' Land-use LISP helpers: the land-use layer, a land use's line type and colour, and back to the
    ' layer's settings.
    <Fact>
    Public Sub NaudmenuLisp_SetLayerLineTypeAndColour()
        Dim output = Host.Run("(ZKLF_HBLAY_NAUDM)", "(ZKLF_TERPE_NAUDM_HATCH 1 ""pievos"")", "LIST", "(ZKLF_TERPE_NAUDM)", "LIST")
        Assert.Contains("""ZK_NAUDMENOS""", output)
        Assert.Contains("current: layer ZK_NAUDMENOS, linetype ZKadaEkspl_pievos, colour 60", output)
        Assert.Contains("current: layer ZK_NAUDMENOS, linetype ByLayer, colour 256", output)
    End Sub

    ' Restriction LISP helpers: a typed code (101 to 170) or the code of a picked restriction boundary
    ' becomes the current line type and colour.
    <Fact>
    Public Sub ApribojimuLisp_TakeTheCodeTypedOrPicked()
        Dim output = Host.Run("(ZKLF_TERPE_APRIB)", "200", "130", "LIST",
                              "zkada_apribojimo_lauzte", "140", "0,0", "10,0", "10,10", "c",
                              "(ZKLF_TERPE_APRIB_HATCH)", "120", "(ZKLF_TERPE_APRIB_HATCH)", "RodykRibą", "last", "LIST")
        Assert.Contains("Value must be between 101 and 170.", output)
        Assert.Contains("current: layer ZK_APRIBOJIMAI, linetype ZKadaAprKod_130, colour 130", output)
        Assert.Contains("""ZKadaAprKod_120""", output)
        Assert.Contains("""ZKadaAprKod_140""", output)
        Assert.Contains("current: layer ZK_APRIBOJIMAI, linetype ZKadaAprKod_140, colour 140", output)
    End Sub

    ' Relative scale: a positive factor only, applied to the selected blocks.
    <Fact>
    Public Sub SantykinisMastelis_ScalesSelectedBlocks()
        Dim output = Host.Run("zkada_ribozenkliai", "1", "10,10", "", "zkada_santykinis_mastelis", "0", "2", "all", "LIST")
        Assert.Contains("Value must not be zero.", output)
        Assert.Matches("block=ZK_RIBOZENKLIS at \(10,10\) scale=2 .*\n.*NR=""1"" at \(10,10\) height=5", output)
    End Sub

    ' Only 500, 1000, 2000 and 5000 are scales: another answer keeps the drawing's scale, also after the
    ' line type ratio changed LTSCALE; a new one goes to the scale record, LTSCALE and the marker blocks.
    <Fact>
    Public Sub Mastelis_TakesOnlyTheListedScales()
        Dim output = Host.Run("zkada_ribozenkliai", "1", "10,10", "", "zkada_mastelis", "750", "zkada_mastelis", "5000", "LIST")
        Assert.Contains("(Zkada) Brėžinio mastelis M 1:1000", output)
        Assert.Contains("(Zkada) Brėžinio mastelis M 1:5000", output)
        Assert.Contains("mast: xrecord (40 5)", output)
        Assert.Contains("ltscale 5,", output)
        Assert.Contains("block=ZK_RIBOZENKLIS at (10,10) scale=5 ", output)
        Assert.Contains("(Zkada) Brėžinio mastelis M 1:1000", Host.Run("zkada_nustatymai", "!set ComboBox1 1.5", "!close", "zkada_mastelis", "750"))
    End Sub

End Class

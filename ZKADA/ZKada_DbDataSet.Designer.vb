Option Strict Off
Option Explicit On

Partial Public Class ZKada_DbDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableapribojimas = CType(MyBase.Tables("apribojimas"),apribojimasDataTable)
        If (initTable = true) Then
            If (Not (Me.tableapribojimas) Is Nothing) Then
                Me.tableapribojimas.InitVars
            End If
        End If
        Me.tablebudas = CType(MyBase.Tables("budas"),budasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebudas) Is Nothing) Then
                Me.tablebudas.InitVars
            End If
        End If
        Me.tableGPS_imtuvai = CType(MyBase.Tables("GPS_imtuvai"),GPS_imtuvaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGPS_imtuvai) Is Nothing) Then
                Me.tableGPS_imtuvai.InitVars
            End If
        End If
        Me.tablegretimybe = CType(MyBase.Tables("gretimybe"),gretimybeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablegretimybe) Is Nothing) Then
                Me.tablegretimybe.InitVars
            End If
        End If
        Me.tableJDtipai = CType(MyBase.Tables("JDtipai"),JDtipaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJDtipai) Is Nothing) Then
                Me.tableJDtipai.InitVars
            End If
        End If
        Me.tablejuridinis_dokumentas = CType(MyBase.Tables("juridinis_dokumentas"),juridinis_dokumentasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablejuridinis_dokumentas) Is Nothing) Then
                Me.tablejuridinis_dokumentas.InitVars
            End If
        End If
        Me.tableK1_miest = CType(MyBase.Tables("K1_miest"),K1_miestDataTable)
        If (initTable = true) Then
            If (Not (Me.tableK1_miest) Is Nothing) Then
                Me.tableK1_miest.InitVars
            End If
        End If
        Me.tableK2_saviv = CType(MyBase.Tables("K2_saviv"),K2_savivDataTable)
        If (initTable = true) Then
            If (Not (Me.tableK2_saviv) Is Nothing) Then
                Me.tableK2_saviv.InitVars
            End If
        End If
        Me.tableK3_apskr = CType(MyBase.Tables("K3_apskr"),K3_apskrDataTable)
        If (initTable = true) Then
            If (Not (Me.tableK3_apskr) Is Nothing) Then
                Me.tableK3_apskr.InitVars
            End If
        End If
        Me.tablekadastro_vietove = CType(MyBase.Tables("kadastro_vietove"),kadastro_vietoveDataTable)
        If (initTable = true) Then
            If (Not (Me.tablekadastro_vietove) Is Nothing) Then
                Me.tablekadastro_vietove.InitVars
            End If
        End If
        Me.tablekaimas = CType(MyBase.Tables("kaimas"),kaimasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablekaimas) Is Nothing) Then
                Me.tablekaimas.InitVars
            End If
        End If
        Me.tablekartografine_medziaga = CType(MyBase.Tables("kartografine_medziaga"),kartografine_medziagaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablekartografine_medziaga) Is Nothing) Then
                Me.tablekartografine_medziaga.InitVars
            End If
        End If
        Me.tableMastelis = CType(MyBase.Tables("Mastelis"),MastelisDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMastelis) Is Nothing) Then
                Me.tableMastelis.InitVars
            End If
        End If
        Me.tablemiestas = CType(MyBase.Tables("miestas"),miestasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemiestas) Is Nothing) Then
                Me.tablemiestas.InitVars
            End If
        End If
        Me.tablemiestelis = CType(MyBase.Tables("miestelis"),miestelisDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemiestelis) Is Nothing) Then
                Me.tablemiestelis.InitVars
            End If
        End If
        Me.tableNB_kaina = CType(MyBase.Tables("NB_kaina"),NB_kainaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNB_kaina) Is Nothing) Then
                Me.tableNB_kaina.InitVars
            End If
        End If
        Me.tablenustatymai = CType(MyBase.Tables("nustatymai"),nustatymaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tablenustatymai) Is Nothing) Then
                Me.tablenustatymai.InitVars
            End If
        End If
        Me.tablepareigos = CType(MyBase.Tables("pareigos"),pareigosDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepareigos) Is Nothing) Then
                Me.tablepareigos.InitVars
            End If
        End If
        Me.tablepatv_asm_pareigos = CType(MyBase.Tables("patv_asm_pareigos"),patv_asm_pareigosDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepatv_asm_pareigos) Is Nothing) Then
                Me.tablepatv_asm_pareigos.InitVars
            End If
        End If
        Me.tableploto_paklaidos_koeficientai = CType(MyBase.Tables("ploto_paklaidos_koeficientai"),ploto_paklaidos_koeficientaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableploto_paklaidos_koeficientai) Is Nothing) Then
                Me.tableploto_paklaidos_koeficientai.InitVars
            End If
        End If
        Me.tablereferencinis_tinklas = CType(MyBase.Tables("referencinis_tinklas"),referencinis_tinklasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablereferencinis_tinklas) Is Nothing) Then
                Me.tablereferencinis_tinklas.InitVars
            End If
        End If
        Me.tablesavivaldybe = CType(MyBase.Tables("savivaldybe"),savivaldybeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesavivaldybe) Is Nothing) Then
                Me.tablesavivaldybe.InitVars
            End If
        End If
        Me.tableseniunija = CType(MyBase.Tables("seniunija"),seniunijaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableseniunija) Is Nothing) Then
                Me.tableseniunija.InitVars
            End If
        End If
        Me.tableservitutas = CType(MyBase.Tables("servitutas"),servitutasDataTable)
        If (initTable = true) Then
            If (Not (Me.tableservitutas) Is Nothing) Then
                Me.tableservitutas.InitVars
            End If
        End If
        Me.tablesodininku_bendrija = CType(MyBase.Tables("sodininku_bendrija"),sodininku_bendrijaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesodininku_bendrija) Is Nothing) Then
                Me.tablesodininku_bendrija.InitVars
            End If
        End If
        Me.tablestatiniai = CType(MyBase.Tables("statiniai"),statiniaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tablestatiniai) Is Nothing) Then
                Me.tablestatiniai.InitVars
            End If
        End If
        Me.tablestatiniu_zym = CType(MyBase.Tables("statiniu_zym"),statiniu_zymDataTable)
        If (initTable = true) Then
            If (Not (Me.tablestatiniu_zym) Is Nothing) Then
                Me.tablestatiniu_zym.InitVars
            End If
        End If
        Me.tablesutartis = CType(MyBase.Tables("sutartis"),sutartisDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesutartis) Is Nothing) Then
                Me.tablesutartis.InitVars
            End If
        End If
        Me.tableTABCTRLINDEX = CType(MyBase.Tables("TABCTRLINDEX"),TABCTRLINDEXDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTABCTRLINDEX) Is Nothing) Then
                Me.tableTABCTRLINDEX.InitVars
            End If
        End If
        Me.tabletacheometrai = CType(MyBase.Tables("tacheometrai"),tacheometraiDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletacheometrai) Is Nothing) Then
                Me.tabletacheometrai.InitVars
            End If
        End If
        Me.tablevadovaudamasis = CType(MyBase.Tables("vadovaudamasis"),vadovaudamasisDataTable)
        If (initTable = true) Then
            If (Not (Me.tablevadovaudamasis) Is Nothing) Then
                Me.tablevadovaudamasis.InitVars
            End If
        End If
        Me.tableZPDRIS_atributiniai_laukai = CType(MyBase.Tables("ZPDRIS_atributiniai_laukai"),ZPDRIS_atributiniai_laukaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZPDRIS_atributiniai_laukai) Is Nothing) Then
                Me.tableZPDRIS_atributiniai_laukai.InitVars
            End If
        End If
        Me.tableZPDRIS_klasifikatoriai = CType(MyBase.Tables("ZPDRIS_klasifikatoriai"),ZPDRIS_klasifikatoriaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZPDRIS_klasifikatoriai) Is Nothing) Then
                Me.tableZPDRIS_klasifikatoriai.InitVars
            End If
        End If
        Me.tableZPDRIS_sluoksniai = CType(MyBase.Tables("ZPDRIS_sluoksniai"),ZPDRIS_sluoksniaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZPDRIS_sluoksniai) Is Nothing) Then
                Me.tableZPDRIS_sluoksniai.InitVars
            End If
        End If
        Me.tableZPDRIS_EO_savybes = CType(MyBase.Tables("ZPDRIS_EO_savybes"),ZPDRIS_EO_savybesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZPDRIS_EO_savybes) Is Nothing) Then
                Me.tableZPDRIS_EO_savybes.InitVars
            End If
        End If
        Me.tableimones_veiklos = CType(MyBase.Tables("imones_veiklos"),imones_veiklosDataTable)
        If (initTable = true) Then
            If (Not (Me.tableimones_veiklos) Is Nothing) Then
                Me.tableimones_veiklos.InitVars
            End If
        End If
        Me.tableSZNS_atributiniai_laukai = CType(MyBase.Tables("SZNS_atributiniai_laukai"),SZNS_atributiniai_laukaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSZNS_atributiniai_laukai) Is Nothing) Then
                Me.tableSZNS_atributiniai_laukai.InitVars
            End If
        End If
        Me.tableSZNS_klasifikatoriai = CType(MyBase.Tables("SZNS_klasifikatoriai"),SZNS_klasifikatoriaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSZNS_klasifikatoriai) Is Nothing) Then
                Me.tableSZNS_klasifikatoriai.InitVars
            End If
        End If
        Me.tableSZNS_sluoksniai = CType(MyBase.Tables("SZNS_sluoksniai"),SZNS_sluoksniaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSZNS_sluoksniai) Is Nothing) Then
                Me.tableSZNS_sluoksniai.InitVars
            End If
        End If
        Me.tableKZxy = CType(MyBase.Tables("KZxy"),KZxyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableKZxy) Is Nothing) Then
                Me.tableKZxy.InitVars
            End If
        End If
        Me.tableRib = CType(MyBase.Tables("Rib"),RibDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRib) Is Nothing) Then
                Me.tableRib.InitVars
            End If
        End If
        Me.tableXYZ_KT = CType(MyBase.Tables("XYZ_KT"),XYZ_KTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableXYZ_KT) Is Nothing) Then
                Me.tableXYZ_KT.InitVars
            End If
        End If
        Me.tableGret_rbz = CType(MyBase.Tables("Gret_rbz"),Gret_rbzDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGret_rbz) Is Nothing) Then
                Me.tableGret_rbz.InitVars
            End If
        End If
        Me.relationsavivaldybeseniunija = Me.Relations("savivaldybeseniunija")
        Me.relationseniunijakaimas = Me.Relations("seniunijakaimas")
        Me.relationseniunijamiestelis = Me.Relations("seniunijamiestelis")
        Me.relationseniunijamiestas = Me.Relations("seniunijamiestas")
        Me.relationseniunijasodininku_bendrija = Me.Relations("seniunijasodininku_bendrija")
        Me.relationsavivaldybekadastro_vietove = Me.Relations("savivaldybekadastro_vietove")
        Me.relationkartografine_medziaga_ploto_paklaidos_koeficientai = Me.Relations("kartografine_medziaga_ploto_paklaidos_koeficientai")
        Me.relationZPDRIS_sluoksniai_ZPDRIS_atributiniai_laukai = Me.Relations("ZPDRIS_sluoksniai_ZPDRIS_atributiniai_laukai")
        Me.relationZPDRIS_atributiniai_laukai_ZPDRIS_klasifikatoriai = Me.Relations("ZPDRIS_atributiniai_laukai_ZPDRIS_klasifikatoriai")
        Me.relationZPDRIS_klasifikatoriai_ZPDRIS_sluoksniai = Me.Relations("ZPDRIS_klasifikatoriai_ZPDRIS_sluoksniai")
        Me.relationZPDRIS_sluoksniai_ZPDRIS_EO_savybes = Me.Relations("ZPDRIS_sluoksniai_ZPDRIS_EO_savybes")
        Me.relationSZNS_sluoksniai_SZNS_atributiniai_laukai = Me.Relations("SZNS_sluoksniai_SZNS_atributiniai_laukai")
        Me.relationSZNS_atributiniai_laukai_SZNS_klasifikatoriai = Me.Relations("SZNS_atributiniai_laukai_SZNS_klasifikatoriai")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "ZKada_DbDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ZKada_DbDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableapribojimas = New apribojimasDataTable()
        MyBase.Tables.Add(Me.tableapribojimas)
        Me.tablebudas = New budasDataTable()
        MyBase.Tables.Add(Me.tablebudas)
        Me.tableGPS_imtuvai = New GPS_imtuvaiDataTable()
        MyBase.Tables.Add(Me.tableGPS_imtuvai)
        Me.tablegretimybe = New gretimybeDataTable()
        MyBase.Tables.Add(Me.tablegretimybe)
        Me.tableJDtipai = New JDtipaiDataTable()
        MyBase.Tables.Add(Me.tableJDtipai)
        Me.tablejuridinis_dokumentas = New juridinis_dokumentasDataTable()
        MyBase.Tables.Add(Me.tablejuridinis_dokumentas)
        Me.tableK1_miest = New K1_miestDataTable()
        MyBase.Tables.Add(Me.tableK1_miest)
        Me.tableK2_saviv = New K2_savivDataTable()
        MyBase.Tables.Add(Me.tableK2_saviv)
        Me.tableK3_apskr = New K3_apskrDataTable()
        MyBase.Tables.Add(Me.tableK3_apskr)
        Me.tablekadastro_vietove = New kadastro_vietoveDataTable()
        MyBase.Tables.Add(Me.tablekadastro_vietove)
        Me.tablekaimas = New kaimasDataTable()
        MyBase.Tables.Add(Me.tablekaimas)
        Me.tablekartografine_medziaga = New kartografine_medziagaDataTable()
        MyBase.Tables.Add(Me.tablekartografine_medziaga)
        Me.tableMastelis = New MastelisDataTable()
        MyBase.Tables.Add(Me.tableMastelis)
        Me.tablemiestas = New miestasDataTable()
        MyBase.Tables.Add(Me.tablemiestas)
        Me.tablemiestelis = New miestelisDataTable()
        MyBase.Tables.Add(Me.tablemiestelis)
        Me.tableNB_kaina = New NB_kainaDataTable()
        MyBase.Tables.Add(Me.tableNB_kaina)
        Me.tablenustatymai = New nustatymaiDataTable()
        MyBase.Tables.Add(Me.tablenustatymai)
        Me.tablepareigos = New pareigosDataTable()
        MyBase.Tables.Add(Me.tablepareigos)
        Me.tablepatv_asm_pareigos = New patv_asm_pareigosDataTable()
        MyBase.Tables.Add(Me.tablepatv_asm_pareigos)
        Me.tableploto_paklaidos_koeficientai = New ploto_paklaidos_koeficientaiDataTable()
        MyBase.Tables.Add(Me.tableploto_paklaidos_koeficientai)
        Me.tablereferencinis_tinklas = New referencinis_tinklasDataTable()
        MyBase.Tables.Add(Me.tablereferencinis_tinklas)
        Me.tablesavivaldybe = New savivaldybeDataTable()
        MyBase.Tables.Add(Me.tablesavivaldybe)
        Me.tableseniunija = New seniunijaDataTable()
        MyBase.Tables.Add(Me.tableseniunija)
        Me.tableservitutas = New servitutasDataTable()
        MyBase.Tables.Add(Me.tableservitutas)
        Me.tablesodininku_bendrija = New sodininku_bendrijaDataTable()
        MyBase.Tables.Add(Me.tablesodininku_bendrija)
        Me.tablestatiniai = New statiniaiDataTable()
        MyBase.Tables.Add(Me.tablestatiniai)
        Me.tablestatiniu_zym = New statiniu_zymDataTable()
        MyBase.Tables.Add(Me.tablestatiniu_zym)
        Me.tablesutartis = New sutartisDataTable()
        MyBase.Tables.Add(Me.tablesutartis)
        Me.tableTABCTRLINDEX = New TABCTRLINDEXDataTable()
        MyBase.Tables.Add(Me.tableTABCTRLINDEX)
        Me.tabletacheometrai = New tacheometraiDataTable()
        MyBase.Tables.Add(Me.tabletacheometrai)
        Me.tablevadovaudamasis = New vadovaudamasisDataTable()
        MyBase.Tables.Add(Me.tablevadovaudamasis)
        Me.tableZPDRIS_atributiniai_laukai = New ZPDRIS_atributiniai_laukaiDataTable()
        MyBase.Tables.Add(Me.tableZPDRIS_atributiniai_laukai)
        Me.tableZPDRIS_klasifikatoriai = New ZPDRIS_klasifikatoriaiDataTable()
        MyBase.Tables.Add(Me.tableZPDRIS_klasifikatoriai)
        Me.tableZPDRIS_sluoksniai = New ZPDRIS_sluoksniaiDataTable()
        MyBase.Tables.Add(Me.tableZPDRIS_sluoksniai)
        Me.tableZPDRIS_EO_savybes = New ZPDRIS_EO_savybesDataTable()
        MyBase.Tables.Add(Me.tableZPDRIS_EO_savybes)
        Me.tableimones_veiklos = New imones_veiklosDataTable()
        MyBase.Tables.Add(Me.tableimones_veiklos)
        Me.tableSZNS_atributiniai_laukai = New SZNS_atributiniai_laukaiDataTable()
        MyBase.Tables.Add(Me.tableSZNS_atributiniai_laukai)
        Me.tableSZNS_klasifikatoriai = New SZNS_klasifikatoriaiDataTable()
        MyBase.Tables.Add(Me.tableSZNS_klasifikatoriai)
        Me.tableSZNS_sluoksniai = New SZNS_sluoksniaiDataTable()
        MyBase.Tables.Add(Me.tableSZNS_sluoksniai)
        Me.tableKZxy = New KZxyDataTable()
        MyBase.Tables.Add(Me.tableKZxy)
        Me.tableRib = New RibDataTable()
        MyBase.Tables.Add(Me.tableRib)
        Me.tableXYZ_KT = New XYZ_KTDataTable()
        MyBase.Tables.Add(Me.tableXYZ_KT)
        Me.tableGret_rbz = New Gret_rbzDataTable()
        MyBase.Tables.Add(Me.tableGret_rbz)
        Me.relationsavivaldybeseniunija = New Global.System.Data.DataRelation("savivaldybeseniunija", New Global.System.Data.DataColumn() {Me.tablesavivaldybe.IDColumn}, New Global.System.Data.DataColumn() {Me.tableseniunija.ID_savivaldybesColumn}, false)
        Me.Relations.Add(Me.relationsavivaldybeseniunija)
        Me.relationseniunijakaimas = New Global.System.Data.DataRelation("seniunijakaimas", New Global.System.Data.DataColumn() {Me.tableseniunija.IDColumn}, New Global.System.Data.DataColumn() {Me.tablekaimas.ID_seniunijosColumn}, false)
        Me.Relations.Add(Me.relationseniunijakaimas)
        Me.relationseniunijamiestelis = New Global.System.Data.DataRelation("seniunijamiestelis", New Global.System.Data.DataColumn() {Me.tableseniunija.IDColumn}, New Global.System.Data.DataColumn() {Me.tablemiestelis.ID_seniunijosColumn}, false)
        Me.Relations.Add(Me.relationseniunijamiestelis)
        Me.relationseniunijamiestas = New Global.System.Data.DataRelation("seniunijamiestas", New Global.System.Data.DataColumn() {Me.tableseniunija.IDColumn}, New Global.System.Data.DataColumn() {Me.tablemiestas.ID_seniunijosColumn}, false)
        Me.Relations.Add(Me.relationseniunijamiestas)
        Me.relationseniunijasodininku_bendrija = New Global.System.Data.DataRelation("seniunijasodininku_bendrija", New Global.System.Data.DataColumn() {Me.tableseniunija.IDColumn}, New Global.System.Data.DataColumn() {Me.tablesodininku_bendrija.ID_seniunijosColumn}, false)
        Me.Relations.Add(Me.relationseniunijasodininku_bendrija)
        Me.relationsavivaldybekadastro_vietove = New Global.System.Data.DataRelation("savivaldybekadastro_vietove", New Global.System.Data.DataColumn() {Me.tablesavivaldybe.IDColumn}, New Global.System.Data.DataColumn() {Me.tablekadastro_vietove.ID_savivaldybesColumn}, false)
        Me.Relations.Add(Me.relationsavivaldybekadastro_vietove)
        Me.relationkartografine_medziaga_ploto_paklaidos_koeficientai = New Global.System.Data.DataRelation("kartografine_medziaga_ploto_paklaidos_koeficientai", New Global.System.Data.DataColumn() {Me.tablekartografine_medziaga.IDColumn}, New Global.System.Data.DataColumn() {Me.tableploto_paklaidos_koeficientai.Kartografine_medziagaColumn}, false)
        Me.Relations.Add(Me.relationkartografine_medziaga_ploto_paklaidos_koeficientai)
        Me.relationZPDRIS_sluoksniai_ZPDRIS_atributiniai_laukai = New Global.System.Data.DataRelation("ZPDRIS_sluoksniai_ZPDRIS_atributiniai_laukai", New Global.System.Data.DataColumn() {Me.tableZPDRIS_sluoksniai.IDColumn}, New Global.System.Data.DataColumn() {Me.tableZPDRIS_atributiniai_laukai.Sluoksnio_IDColumn}, false)
        Me.Relations.Add(Me.relationZPDRIS_sluoksniai_ZPDRIS_atributiniai_laukai)
        Me.relationZPDRIS_atributiniai_laukai_ZPDRIS_klasifikatoriai = New Global.System.Data.DataRelation("ZPDRIS_atributiniai_laukai_ZPDRIS_klasifikatoriai", New Global.System.Data.DataColumn() {Me.tableZPDRIS_atributiniai_laukai.KlasifikatoriusColumn}, New Global.System.Data.DataColumn() {Me.tableZPDRIS_klasifikatoriai.KlasifikatoriusColumn}, false)
        Me.Relations.Add(Me.relationZPDRIS_atributiniai_laukai_ZPDRIS_klasifikatoriai)
        Me.relationZPDRIS_klasifikatoriai_ZPDRIS_sluoksniai = New Global.System.Data.DataRelation("ZPDRIS_klasifikatoriai_ZPDRIS_sluoksniai", New Global.System.Data.DataColumn() {Me.tableZPDRIS_klasifikatoriai.IDColumn}, New Global.System.Data.DataColumn() {Me.tableZPDRIS_sluoksniai.Klasifikatoriaus_IDColumn}, false)
        Me.Relations.Add(Me.relationZPDRIS_klasifikatoriai_ZPDRIS_sluoksniai)
        Me.relationZPDRIS_sluoksniai_ZPDRIS_EO_savybes = New Global.System.Data.DataRelation("ZPDRIS_sluoksniai_ZPDRIS_EO_savybes", New Global.System.Data.DataColumn() {Me.tableZPDRIS_sluoksniai.IDColumn}, New Global.System.Data.DataColumn() {Me.tableZPDRIS_EO_savybes.Sluoksnio_IDColumn}, false)
        Me.Relations.Add(Me.relationZPDRIS_sluoksniai_ZPDRIS_EO_savybes)
        Me.relationSZNS_sluoksniai_SZNS_atributiniai_laukai = New Global.System.Data.DataRelation("SZNS_sluoksniai_SZNS_atributiniai_laukai", New Global.System.Data.DataColumn() {Me.tableSZNS_sluoksniai.KodasColumn}, New Global.System.Data.DataColumn() {Me.tableSZNS_atributiniai_laukai.Sluoksnio_KodasColumn}, false)
        Me.Relations.Add(Me.relationSZNS_sluoksniai_SZNS_atributiniai_laukai)
        Me.relationSZNS_atributiniai_laukai_SZNS_klasifikatoriai = New Global.System.Data.DataRelation("SZNS_atributiniai_laukai_SZNS_klasifikatoriai", New Global.System.Data.DataColumn() {Me.tableSZNS_atributiniai_laukai.KlasifikatoriusColumn}, New Global.System.Data.DataColumn() {Me.tableSZNS_klasifikatoriai.KlasifikatoriusColumn}, false)
        Me.Relations.Add(Me.relationSZNS_atributiniai_laukai_SZNS_klasifikatoriai)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeapribojimas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializebudas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeGPS_imtuvai() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializegretimybe() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeJDtipai() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializejuridinis_dokumentas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeK1_miest() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeK2_saviv() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeK3_apskr() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializekadastro_vietove() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializekaimas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializekartografine_medziaga() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeMastelis() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializemiestas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializemiestelis() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeNB_kaina() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializenustatymai() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializepareigos() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializepatv_asm_pareigos() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeploto_paklaidos_koeficientai() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializereferencinis_tinklas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializesavivaldybe() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeseniunija() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeservitutas() As Boolean
        Return false
    End Function
    
End Class

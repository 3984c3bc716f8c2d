' Three ZKADA commands share the zkada_galioja flag, the ZKadaDB data set and the ZPDRISprojID
' field, and each returns at once when zkada_galioja is false. The export command filters hatches
' by linetype and groups them into shapefile layers through SZNS_sluoksniai. It then writes one
' polygon shapefile per non-empty group, with attribute values read from each hatch's data. The
' project command stores the chosen project type in the named objects dictionary, builds feature
' class and attribute dictionaries for that type's layers, and sets ZPDRISprojID. The data command
' needs ZPDRISprojID above zero: it checks that one picked object fits its layer's geometry type
' and then opens the ZPDRIS_duomenys dialog.
Imports Teigha.Runtime
Imports Teigha.DatabaseServices
Imports Bricscad.ApplicationServices
Imports Bricscad.EditorInput
Imports CadApp = Bricscad.ApplicationServices.Application

Imports ArcShapeFile

Partial Public Class MyCommands
    Implements IExtensionApplication

    '*************************************************************************************************************************
    ' zkada_apribojimu_shp_eksportas --> Apribojimų plotinių eksportas į "SHP" formatą
    '
    '*************************************************************************************************************************
    <CommandMethod("ZKADA", "zkada_apribojimu_shp_eksportas", CommandFlags.Modal)>
    Public Sub Apribojimu_shp_eksportas()

        If Not zkada_galioja Then  'Tikrinam licenziją. Licenzija galioja/negalioja  18-10-09 -----------------------------
            Exit Sub
        End If

        ' Maps each shapefile layer name from SZNS_sluoksniai to the ids of the selected hatches
        ' that belong to it. One key can collect hatches of several codes.
        Dim vSymbolLayerDic As New Dictionary(Of String, ObjectIdCollection)

        Dim AcDoc As Document = CadApp.DocumentManager.MdiActiveDocument
        Dim AcDB As Database = AcDoc.Database
        Dim AcEd As Editor = AcDoc.Editor

        ' The filter has 75 slots. Index 0 keeps only hatches, 1 and 2 open the AND and OR groups,
        ' 3 to 72 hold the 70 linetype names, and 73 and 74 close the groups, so the array size
        ' and loop range must change together.
        Dim typedValues(74) As TypedValue
        typedValues.SetValue(New TypedValue(0, "Hatch"), 0)
        typedValues.SetValue(New TypedValue(-4, "<AND"), 1)
        typedValues.SetValue(New TypedValue(-4, "<OR"), 2)
        For i As Integer = 101 To 170
            Dim sLayerAprKod As String = "ZKadaAprKod_" & i.ToString
            ' Group code 6 matches the entity's linetype name. The index i - 98 puts i = 101 at
            ' slot 3 and i = 170 at slot 72; for example ZKadaAprKod_125 lands at slot 27.
            typedValues.SetValue(New TypedValue(6, sLayerAprKod), i - 98)
        Next
        typedValues.SetValue(New TypedValue(-4, "OR>"), 73)
        typedValues.SetValue(New TypedValue(-4, "AND>"), 74)
        Dim selectionFilter As New SelectionFilter(typedValues)
        Dim selOps As New PromptSelectionOptions
        selOps.MessageForAdding = vbLf & "Pasirink apribojimus (įvesk 'all' visoms), kuriuos eksportuosim 'SHP' formatu:"

        ' Typing 'all' selects every hatch that passes the filter. Any status other than OK, such
        ' as a cancel, ends the command with nothing written.
        Dim selRes As PromptSelectionResult = AcEd.GetSelection(selOps, selectionFilter)
        If selRes.Status <> PromptStatus.OK Then
            Exit Sub
        End If

        ' Every shapefile layer named in the table gets a key even if no selected hatch maps to
        ' it. Such keys are skipped later by the count check.
        For Each szRow As ZKada_DbDataSet.SZNS_sluoksniaiRow In ZKadaDB.SZNS_sluoksniai
            If Not vSymbolLayerDic.ContainsKey(szRow.SHP_sluoksnis) Then
                vSymbolLayerDic.Add(szRow.SHP_sluoksnis, New ObjectIdCollection)
            End If
        Next

        'Apdorojam pasirinktus teritorijų elementus, ir suskirstom į slykšnius vSimbolioSluoksnis <Sluoksnio pavadinimas, ObjectId kolekcija>
        Using acTrans As Transaction = AcDB.TransactionManager.StartTransaction()
            For Each acObjId As SelectedObject In selRes.Value
                Dim acEnt As Entity = acTrans.GetObject(acObjId.ObjectId, OpenMode.ForRead)
                Dim sEntLtype As String = acEnt.Linetype
                ' Strips the 12-character prefix ZKadaAprKod_ and converts the rest implicitly to
                ' Integer; for example ZKadaAprKod_137 gives 137. The selection filter guarantees
                ' the prefix is present.
                Dim sEntLtypeKodas As Integer = Right(sEntLtype, sEntLtype.Length - 12)
                Dim szSemRow As ZKada_DbDataSet.SZNS_sluoksniaiRow = ZKadaDB.SZNS_sluoksniai.FindByKodas(sEntLtypeKodas)

                ' Hatches whose code has no table row are left out of the export without any
                ' message.
                If Not IsNothing(szSemRow) Then
                    vSymbolLayerDic(szSemRow.SHP_sluoksnis).Add(acObjId.ObjectId)
                End If
            Next

            ' The folder dialog opens while the transaction is still active, so the collected
            ' ObjectIds can still be opened when shapes are written.
            Dim openFBD As New System.Windows.Forms.FolderBrowserDialog
            Dim shpPath As String = ""

            openFBD.Description = "Pasirinkite kur eksportuosime Teritorijų duomenis 'SHP' formatu"
            openFBD.ShowNewFolderButton = True
            If shpPath.Length > 0 Then
                openFBD.SelectedPath = shpPath
            End If
            If openFBD.ShowDialog = Windows.Forms.DialogResult.OK Then

                shpPath = openFBD.SelectedPath
                Try
                    ' Row 1000 supplies the attribute fields shared by every exported layer. Its
                    ' fields come first in each file, followed by the layer-specific ones.
                    Dim anbRow = ZKadaDB.SZNS_sluoksniai.FindByKodas(1000)

                    For Each vSL As String In vSymbolLayerDic.Keys
                        Dim shpFailas As String = shpPath & "\" & vSL & ".shp"

                        Dim sk As Integer = 0
                        ' A layer with no selected hatches produces neither a file nor a message.
                        If vSymbolLayerDic(vSL).Count >= 1 Then
                            Dim vLaukaiArray() As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow = anbRow.GetSZNS_atributiniai_laukaiRows
                            ' Because of the Exit For, only the first table row whose
                            ' SHP_sluoksnis equals the current layer adds its own fields. Other
                            ' codes mapped to the same layer contribute no fields.
                            For Each vSluoksRow As ZKada_DbDataSet.SZNS_sluoksniaiRow In ZKadaDB.SZNS_sluoksniai
                                If vSluoksRow.SHP_sluoksnis = vSL Then
                                    Dim speciKodas = vSluoksRow.Kodas
                                    Dim specRow As ZKada_DbDataSet.SZNS_sluoksniaiRow = ZKadaDB.SZNS_sluoksniai.FindByKodas(speciKodas)

                                    Dim specLaukai As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow() = specRow.GetSZNS_atributiniai_laukaiRows
                                    For Each specLauk As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow In specLaukai

                                        ' ReDim Preserve allocates a new array one element longer
                                        ' and copies the old elements. With 4 common fields and 3
                                        ' specific ones, the array ends with 7 rows, common fields
                                        ' first.
                                        ReDim Preserve vLaukaiArray(UBound(vLaukaiArray) + 1)
                                        vLaukaiArray(UBound(vLaukaiArray)) = specLauk
                                    Next

                                    Exit For
                                End If
                            Next


                            Dim shpF As New ShapeFile
                            shpF.CreateEmpty = True

                            shpF.Open(shpFailas, eShapeType.Polygon)
                            Try


                            'Sukuriam lentelės (feature class) laukus
                            For Each zkLaukas As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow In vLaukaiArray
                                ' Chooses the Fields.Add overload by which columns are filled.
                                ' Length and precision both present pass four arguments, length
                                ' alone passes three, and otherwise only name and type are passed.
                                ' A precision without a length falls to the last case.
                                If Not zkLaukas.IsIlgisNull And Not zkLaukas.IsTikslumasNull Then
                                    shpF.Fields.Add(zkLaukas.Pavadinimas, zkLaukas.Tipo_ID, zkLaukas.Ilgis, zkLaukas.Tikslumas)
                                ElseIf Not zkLaukas.IsIlgisNull Then
                                    shpF.Fields.Add(zkLaukas.Pavadinimas, zkLaukas.Tipo_ID, zkLaukas.Ilgis)
                                Else
                                    shpF.Fields.Add(zkLaukas.Pavadinimas, zkLaukas.Tipo_ID)
                                End If

                            Next
                            ' Field definitions are written once, before any shape, so the column
                            ' order fixed here is the order the acCount index relies on below.
                            shpF.WriteFieldDefs()
                            '*****************************************************************


                            Dim myAtributaiMasyvas() As String = New String() {}

                            For Each AcObjSesId In vSymbolLayerDic(vSL)
                                ' ReadEntityXData receives the same field rows and its result is
                                ' read by position, so element n must belong to field n. An empty
                                ' result means the hatch is skipped and not counted.
                                myAtributaiMasyvas = XrecordValdymas.ReadEntityXData(acTrans.GetObject(AcObjSesId, OpenMode.ForRead), vLaukaiArray)
                                If myAtributaiMasyvas.Length > 0 Then
                                    Dim acVertices() As AcadObjektuValdymas.SHPPolygonVertex = AcadObjektuValdymas.Hatch_points(AcObjSesId, 0.01)
                                    Dim acVx As Integer
                                    Dim PartesNumeris As Integer

                                    ' A new part starts whenever PartNo changes between
                                    ' consecutive vertices. Part numbers 0,0,0,0,1,1,1,1 put the
                                    ' first four vertices in one part and call NewPart before the
                                    ' fifth; the first vertex only records its number.
                                    For acVx = 0 To UBound(acVertices)
                                        Dim ppNr As Integer = acVertices(acVx).PartNo
                                        If acVx = 0 Then
                                            PartesNumeris = acVertices(acVx).PartNo
                                        ElseIf PartesNumeris <> ppNr Then
                                            PartesNumeris = ppNr
                                            shpF.Vertices.NewPart()
                                        End If

                                        shpF.Vertices.Add(acVertices(acVx).X, acVertices(acVx).Y)
                                    Next
                                    ' Starts at -1 so that the first increment gives index 0,
                                    ' keeping it in step with the field loop.
                                    Dim acCount As Integer = -1

                                    For Each lauk As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow In vLaukaiArray

                                        acCount += 1

                                        ' An empty value leaves that field unset for this record.
                                        If myAtributaiMasyvas(acCount).Length > 0 Then
                                            ' Types 5, 6, 9 and 10 copy the raw string.
                                            Select Case lauk.Tipo_ID
                                                Case 5 To 6, 9, 10
                                                    shpF.Fields.Item(acCount).Value = myAtributaiMasyvas.GetValue(acCount)
                                                ' CDate, CInt and CDbl parse by the current culture
                                                ' and throw on text they cannot convert. The
                                                ' exception reaches the outer Catch, which ends the
                                                ' export of this and all remaining layers after
                                                ' Finally closes the open file. CInt rounds halves
                                                ' to even, so '2.5' gives 2 and '3.5' gives 4.
                                                Case 8
                                                    shpF.Fields.Item(acCount).Value = CDate(myAtributaiMasyvas.GetValue(acCount)) 'DateValue

                                                Case 3 To 4
                                                    shpF.Fields.Item(acCount).Value = CInt(myAtributaiMasyvas.GetValue(acCount)) ' Long/Integer

                                                Case 7, 19
                                                    shpF.Fields.Item(acCount).Value = CDbl(myAtributaiMasyvas.GetValue(acCount)) ' Float/Double
                                                ' Any other type id, such as 1, 2 or 11, is left
                                                ' unset.
                                                Case Else
                                            End Select

                                        End If


                                    Next

                                    ' Each hatch with data becomes one record. The code page and
                                    ' projection files are written again after every record, and
                                    ' sk counts the records for the layer message.
                                    shpF.WriteShape()
                                    shpF.WriteCodePageFile()
                                    shpF.WriteProjection(CType(3346, eGeocentricDatums))
                                    sk += 1
                                End If
                            Next
                            Finally
                                ' Closes the file even when a conversion fails partway through the
                                ' layer.
                                shpF.Close()
                            End Try
                            shpF = Nothing

                            AcEd.WriteMessage(vbLf & "Sluoksnyje '" & vSL & "' eksportuota objektų: " & sk.ToString)
                        End If
                    Next
                Catch e As Exception
                    ' Any error stops the remaining layers and is shown in a message box. The
                    ' transaction is still committed below.
                    MsgBox("Eksportuojant įvyko klaida: " & vbLf & e.Message, , "Klaida!")
                End Try
            End If

            ' Committed whether or not a folder was chosen. This command opens objects only for
            ' read.
            acTrans.Commit()
        End Using
    End Sub


    '*************************************************************************************************************************
    ' zkada_zpdris_projektas:  ZPDRIŠ  projektų kūrimo komanda
    '*************************************************************************************************************************
    <CommandMethod("ZKADA", "zkada_zpdris_projektas", CommandFlags.Modal)>
    Public Sub Zpdris_projektas()
        If Not zkada_galioja Then  'Tikrinam licenziją. Licenzija galioja/negalioja  18-10-09 -----------------------------
            Exit Sub
        End If

        Dim AcDoc As Document = CadApp.DocumentManager.MdiActiveDocument
        Dim AcEd As Editor = AcDoc.Editor
        Dim AcDB As Database = AcDoc.Database

        Using AcTrans As Transaction = AcDB.TransactionManager.StartTransaction()
            ' A positive ZPDRISprojID means a type is already set. The command then only reports
            ' it and calls SetLayerCurrent for each of its layers, without changing any
            ' dictionaries.
            If ZPDRISprojID > 0 Then
                Dim myCurrentProjektas As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow = ZKadaDB.ZPDRIS_klasifikatoriai.FindByID(ZPDRISprojID)
                AcEd.WriteMessage(vbLf & "Brėžinys jau yra nustatytas kaip " & myCurrentProjektas.Reiksme.ToLower)
                For Each mySemSluoksniai As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow In myCurrentProjektas.GetZPDRIS_sluoksniaiRows

                    AcadObjektuValdymas.SetLayerCurrent(mySemSluoksniai.Pavadinimas, 7, "continuous", -3, True, False, False, mySemSluoksniai.Aprasymas)
                Next

            Else

                ' Opened for write because the project type record is added to it with SetAt.
                Dim extDic As DBDictionary = AcTrans.GetObject(AcDB.NamedObjectsDictionaryId, OpenMode.ForWrite, False)

                '   Xrecord type:= projekto tipas (priklauso nuo duomenų struktūros)
                Dim xrTipas As New Xrecord

                Dim vKeyOp As New PromptKeywordOptions("")
                vKeyOp.Message = vbLf & "Parink projekto tipą:"
                vKeyOp.Keywords.Add("ZK")
                vKeyOp.Keywords.Add("ZSF")
                vKeyOp.Keywords.Add("KP")
                vKeyOp.Keywords.Add("ZPVP")
                vKeyOp.Keywords.Add("ZS")
                ' With AllowNone set to False, pressing Enter alone does not end the prompt; only
                ' a keyword or a cancel does.
                vKeyOp.AllowNone = False

                Dim vKeynWord As PromptResult = AcEd.GetKeywords(vKeyOp)

                If vKeynWord.Status = PromptStatus.OK Then

                    ' Keywords map to ids 1 to 5 in the order they were added. ZpdrisDuomenys maps
                    ' the ids back to the same keywords, so both lists must change together.
                    Select Case vKeynWord.StringResult
                        Case "ZK"
                            ZPDRISprojID = 1
                        Case "ZSF"
                            ZPDRISprojID = 2
                        Case "KP"
                            ZPDRISprojID = 3
                        Case "ZPVP"
                            ZPDRISprojID = 4
                        Case "ZS"
                            ZPDRISprojID = 5
                    End Select

                    ' Group code 90 stores the id as a 32-bit integer under the key
                    ' dravirio_zpdrisprojtipas. SetAt replaces any record already stored under
                    ' that key.
                    xrTipas.Data = New ResultBuffer(New TypedValue(90, ZPDRISprojID))
                    extDic.SetAt("dravirio_zpdrisprojtipas", xrTipas)
                    AcTrans.AddNewlyCreatedDBObject(xrTipas, True)

                    ' The document lock is held while the coordinate system and layer dictionaries
                    ' are written, and released after the layer loop.
                    Dim myNewDocLock As DocumentLock = AcDoc.LockDocument()
                    XrecordValdymas.SetCoordinateSystemLKS94(AcDB, AcTrans)

                    Dim myCurrentProjektas As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow = ZKadaDB.ZPDRIS_klasifikatoriai.FindByID(ZPDRISprojID)
                    'Surenkam visų SEM sluoksnių duomenis
                    For Each mySemSluoksniai As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow In myCurrentProjektas.GetZPDRIS_sluoksniaiRows

                        '1. Feature Type
                        Dim SemExtDic As DBDictionary = XrecordValdymas.OpenFeatureClassDictionary(AcDB, mySemSluoksniai.Pavadinimas, AcTrans, OpenMode.ForWrite)
                        ' Each layer's feature class dictionary gets a FeatureType record holding
                        ' the row's Tipas as text (group 1). It also gets a FeatureQuery record
                        ' holding the layer name under group code 8, the layer group code.
                        Dim SemXrTipas As New Xrecord
                        SemXrTipas.Data = New ResultBuffer(New TypedValue(1, mySemSluoksniai.Tipas))
                        SemExtDic.SetAt("FeatureType", SemXrTipas)
                        AcTrans.AddNewlyCreatedDBObject(SemXrTipas, True)

                        '2. Feature Query
                        Dim SemXrTipas2 As New Xrecord
                        SemXrTipas2.Data = New ResultBuffer(New TypedValue(8, mySemSluoksniai.Pavadinimas))
                        SemExtDic.SetAt("FeatureQuery", SemXrTipas2)
                        AcTrans.AddNewlyCreatedDBObject(SemXrTipas2, True)

                        '3. Feature attribute
                        Dim SemAttrDic As DBDictionary = XrecordValdymas.OpenFeatureClassAttributeDictionary(AcDB, mySemSluoksniai.Pavadinimas, AcTrans, OpenMode.ForWrite)

                        ' Adds one Xrecord per attribute field, keyed by field name. The field's
                        ' Tipo_ID is used directly as the group code, which decides the type of
                        ' value stored.
                        For Each mySemLaukai As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow In mySemSluoksniai.GetZPDRIS_atributiniai_laukaiRows
                            Dim SemAttrXr As New Xrecord

                            ' Type 1 is the text group, so it gets an empty string plus its Ilgis
                            ' under group 90. Every other type gets 0 as its placeholder value.
                            If mySemLaukai.Tipo_ID = 1 Then
                                SemAttrXr.Data = New ResultBuffer(New TypedValue() {New TypedValue(mySemLaukai.Tipo_ID, ""), New TypedValue(90, mySemLaukai.Ilgis)})
                            Else
                                SemAttrXr.Data = New ResultBuffer(New TypedValue() {New TypedValue(mySemLaukai.Tipo_ID, 0)})
                            End If

                            SemAttrDic.SetAt(mySemLaukai.Pavadinimas, SemAttrXr)
                            AcTrans.AddNewlyCreatedDBObject(SemAttrXr, True)
                        Next

                        ' SetLayerCurrent runs for each layer row with the same fixed arguments
                        ' and that row's description.
                        AcadObjektuValdymas.SetLayerCurrent(mySemSluoksniai.Pavadinimas, 7, "continuous", -3, True, False, False, mySemSluoksniai.Aprasymas)
                    Next

                    myNewDocLock.Dispose()
                End If

            End If

            ' One commit covers the project record and all layer dictionaries. When the keyword
            ' prompt is cancelled, nothing has been added and ZPDRISprojID stays 0.
            AcTrans.Commit()
        End Using

    End Sub
    '*************************************************************************************************************************
    ' zkada_zpdris_duomenys:  Parodo erdvinio objekto nustatytus parametrus ir reikalingus įrašyti atributinius laukus.
    '
    '
    '*************************************************************************************************************************

    <CommandMethod("ZKADA", "zkada_zpdris_duomenys", CommandFlags.UsePickSet)>
    Public Sub ZpdrisDuomenys()

        If Not zkada_galioja Then  'Tikrinam licenziją. Licenzija galioja/negalioja  18-10-09 -----------------------------
            Exit Sub
        End If
        ' Needs a project type set by zkada_zpdris_projektas. A value of zero or below shows a
        ' message and returns.
        If ZPDRISprojID <= 0 Then
            MsgBox("Brėžinyje nenustatytas ŽPDRIS projekto tipas. Naudok komandą 'zkada_zpdris_projektas'", vbInformation)
            Exit Sub
        Else
            Dim AcProjektas As String = ""
            ' Turns the id back into the keyword used in the prompt. An id outside 1 to 5 leaves
            ' the keyword empty.
            Select Case ZPDRISprojID
                Case 1 : AcProjektas = "ZK"
                Case 2 : AcProjektas = "ZSF"
                Case 3 : AcProjektas = "KP"
                Case 4 : AcProjektas = "ZPVP"
                Case 5 : AcProjektas = "ZS"
            End Select

            Dim AcDoc As Document = CadApp.DocumentManager.MdiActiveDocument
            Dim AcEd As Editor = AcDoc.Editor
            Dim AcDB As Database = AcDoc.Database

            ' The Model layout is made current before the pick.
            LayoutManager.Current.CurrentLayout = "Model"
            ' The nine filter slots accept a hatch, a lightweight polyline, a point, or a text
            ' whose style (group 7) is ZPDRIS_NR. Other text and other entity types cannot be
            ' picked.
            Dim typedValues(8) As TypedValue

            typedValues.SetValue(New TypedValue(-4, "<OR"), 0)
            typedValues.SetValue(New TypedValue(0, "Hatch"), 1)
            typedValues.SetValue(New TypedValue(0, "LWPolyline"), 2)
            typedValues.SetValue(New TypedValue(0, "Point"), 3)
            typedValues.SetValue(New TypedValue(-4, "<AND"), 4)
            typedValues.SetValue(New TypedValue(0, "Text"), 5)
            typedValues.SetValue(New TypedValue(7, "ZPDRIS_NR"), 6)
            typedValues.SetValue(New TypedValue(-4, "AND>"), 7)
            typedValues.SetValue(New TypedValue(-4, "OR>"), 8)

            Dim selectionFilter As New SelectionFilter(typedValues)
            Dim selOps As New PromptSelectionOptions

            selOps.MessageForAdding = "Pasirink " & AcProjektas & " projekto erdvinį objektą:"
            ' SingleOnly ends selection after one pick, so only the first selected object is used.
            ' The UsePickSet flag lets a preselected object be used as well.
            selOps.SingleOnly = True

            Dim selRes As PromptSelectionResult = AcEd.GetSelection(selOps, selectionFilter)

            'Startas
            If selRes.Status = PromptStatus.OK Then

                Dim AcObjSesId As ObjectId = selRes.Value.Item(0).ObjectId

                Dim taskPassed As Boolean = False
                Dim taskCorrectPolyPassed As Boolean = False
                Dim SasajaEObjLayer As String = ""
                Dim SasajaEObjClass As String = ""
                Dim SasajaEObjErrMessage As String = ""
                Dim myZPDRIS_Sluoksnis As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow = Nothing
                Dim myZPDRIS_atributai() As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow = Nothing
                Dim AnotacijosLaukas As String = ""

                Using AcTrans As Transaction = AcDB.TransactionManager.StartTransaction()
                    Dim selObject As Entity = AcTrans.GetObject(AcObjSesId, OpenMode.ForRead)
                    SasajaEObjClass = AcObjSesId.ObjectClass.Name
                    SasajaEObjLayer = selObject.Layer
                    Dim ObjektoETipas As String = ""
                    ' Scans the current project's layers for one named like the entity's layer.
                    ' myZPDRIS_Sluoksnis is overwritten on each pass and is used only after a
                    ' match has set taskPassed.
                    For Each mySemSluoksnis As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow In ZKadaDB.ZPDRIS_klasifikatoriai.FindByID(ZPDRISprojID).GetZPDRIS_sluoksniaiRows
                        myZPDRIS_Sluoksnis = mySemSluoksnis
                        If myZPDRIS_Sluoksnis.Pavadinimas = SasajaEObjLayer Then
                            taskPassed = True
                            ' A picked text is replaced by the entity Gaut_ZEO returns, when it
                            ' returns one, and the class check below applies to that entity.
                            ' Otherwise the text stays and fails every geometry type.
                            If SasajaEObjClass = "AcDbText" Then
                                Dim zeo As Entity = XrecordValdymas.Gaut_ZEO(AcTrans, AcEd, selObject)
                                If zeo IsNot Nothing Then
                                    selObject = zeo
                                    AcObjSesId = zeo.ObjectId
                                    SasajaEObjClass = AcObjSesId.ObjectClass.Name
                                End If
                            End If

                            ObjektoETipas = mySemSluoksnis.Tipas
                            Select Case ObjektoETipas
                                Case "Point"
                                    If SasajaEObjClass = "AcDbPoint" Then
                                        taskCorrectPolyPassed = True
                                    Else
                                        SasajaEObjErrMessage = "Parodytas objektas '" & SasajaEObjClass & "' negali būti taškiniame sluoksnyje '" & SasajaEObjLayer & "'"
                                    End If

                                Case "Polyline"
                                    ' AcDbLine can only arrive here through the Gaut_ZEO
                                    ' replacement, since the selection filter admits no lines.
                                    If SasajaEObjClass = "AcDbPolyline" Or SasajaEObjClass = "AcDbLine" Then
                                        taskCorrectPolyPassed = True
                                    Else
                                        SasajaEObjErrMessage = "Parodytas objektas '" & SasajaEObjClass & "' negali būti linijiniame sluoksnyje '" & SasajaEObjLayer & "'"
                                    End If
                                Case "Polygon"
                                    ' Polygon layers accept any hatch, but a polyline only when it
                                    ' is closed.
                                    If SasajaEObjClass = "AcDbPolyline" Or SasajaEObjClass = "AcDbHatch" Then

                                        If SasajaEObjClass = "AcDbHatch" Then
                                            taskCorrectPolyPassed = True
                                        End If

                                        If SasajaEObjClass = "AcDbPolyline" Then
                                            If DirectCast(selObject, Polyline).Closed Then
                                                taskCorrectPolyPassed = True
                                            Else
                                                SasajaEObjErrMessage = "Parodyta laužtė nėra uždaroji ir negali būti plotiniame sluoksnyje '" & SasajaEObjLayer & "'"
                                            End If
                                        End If

                                    Else
                                        SasajaEObjErrMessage = "Parodytas objektas '" & SasajaEObjClass & "' negali būti plotiniame sluoksnyje '" & SasajaEObjLayer & "'"
                                    End If

                            End Select
                            ' The field rows and the annotation field name come from the matched
                            ' layer and are passed to the dialog.
                            myZPDRIS_atributai = myZPDRIS_Sluoksnis.GetZPDRIS_atributiniai_laukaiRows
                            AnotacijosLaukas = myZPDRIS_Sluoksnis.Anotacijos_laukas
                            Exit For
                        End If
                    Next
                    ' The transaction only reads. It ends before the modal dialog opens, so the
                    ' dialog receives an ObjectId rather than an open object.
                    AcTrans.Commit()
                End Using
                If taskPassed Then
                    If taskCorrectPolyPassed Then

                        Dim zpdrisVeikla As New ZPDRIS_duomenys
                        zpdrisVeikla.Text = "Sluoksnyje '" & SasajaEObjLayer & "' esančio erdvinio objekto duomenys"
                        zpdrisVeikla.SA.Text = myZPDRIS_Sluoksnis.Aprasymas

                        ' These values go to members accessed through the ZPDRIS_duomenys type,
                        ' not the zpdrisVeikla instance. They are assigned before ShowModalDialog
                        ' runs.
                        ZPDRIS_duomenys.ZPDRIS_EO_AtributiniaiLaukai = myZPDRIS_atributai
                        ZPDRIS_duomenys.ZPDRIS_EO_ObjectID = AcObjSesId
                        ZPDRIS_duomenys.ZPDRIS_EO_AnotacijosLaukas = AnotacijosLaukas
                        CadApp.ShowModalDialog(zpdrisVeikla)
                    Else
                        ' Reached when the layer matched but the geometry did not. If Tipas is
                        ' none of the three handled values, the message is empty.
                        AcEd.WriteMessage(vbLf & SasajaEObjErrMessage)
                    End If

                Else
                    ' No layer of the current project has the picked entity's layer name.
                    AcEd.WriteMessage(vbLf & "Parodyto objekto sluoksnis '" & SasajaEObjLayer & "' neatitinka " & AcProjektas & " projektą.")
                End If
            End If

        End If
    End Sub

End Class

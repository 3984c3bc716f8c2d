' Imports a zipped set of shapefiles into model space of the active drawing. The archive is first
' checked so that every .shp entry's base name equals a layer row of the current project's
' classifier, and only then is it extracted to a fresh temporary folder. Each shapefile, with its
' .shx and .dbf, becomes a layer named after the file: polygons turn into hatches with associative
' closed boundaries on a companion "_BR" layer, polylines into one open polyline per part, and
' points into DBPoints. The DBF values of the classifier's attribute fields are stored as Xrecords
' on each entity, and a "NR" value also gets a centred label. The classifier's display-property
' rows, picked by matching attribute conditions, set colour, linetype, weight, transparency and
' hatch pattern, and the temporary folder is deleted at the end whether or not the import
' succeeds.
Imports Teigha.DatabaseServices
Imports Teigha.Runtime
Imports Bricscad.ApplicationServices
Imports Bricscad.EditorInput
Imports Teigha.Geometry
Imports System
Imports System.IO
Imports System.Linq
Imports System.Text
Imports Teigha.Colors
Partial Public Class MyCommands
    Implements IExtensionApplication
    ''' <summary>
    ''' Runs only while zkada_galioja is True and a project type (ZPDRISprojID above zero) is set in
    ''' the drawing. Otherwise it stops, and in the second case a message points to the
    ''' zkada_zpdris_projektas command.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_zpdris_shp_importas", CommandFlags.Modal)>
    Public Sub Zpdris_shp_importas()
        If zkada_galioja = False Then
            Exit Sub
        End If
        '=========================================
        If ZPDRISprojID <= 0 Then
            MsgBox("Brėžinyje nenustatytas ŽPDRIS projekto tipas. Naudok komandą 'zkada_zpdris_projektas'", MsgBoxStyle.Information, "Pranešimas")
            Exit Sub
        End If
        '=========================================
        Dim ed As Document = Application.DocumentManager.MdiActiveDocument
        Dim edd As Editor = ed.Editor
        Dim db As Database = ed.Database
        ' The dialog accepts one existing .zip file. Cancelling ends the command before anything
        ' is read or created.
        Dim LWD As New System.Windows.Forms.OpenFileDialog
        LWD.CheckFileExists = True
        LWD.Filter = "Zip archyvas (*.zip)|*.zip"
        LWD.Title = "Nurodyk ŽPDIRS projekto SHP formato rinkmenų Zip archyvą (importas gali užtrukti keletą minučių)"
        LWD.Multiselect = False
        '--------------------------------------------------
        If LWD.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        Dim yraProjSluoksniai As Boolean = False
        Dim shpZipArchyvas As String = LWD.FileName
        ' These are the classifier layer rows of the current project. They drive the archive check
        ' below and, for each shapefile, the layer description, the attribute fields and the
        ' display properties.
        Dim Projsluoksniai() As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow = ZKadaDB.ZPDRIS_klasifikatoriai.FindByID(ZPDRISprojID).GetZPDRIS_sluoksniaiRows
        ' The archive is only read here to check names. Nothing is extracted until every .shp
        ' entry has passed.
        Using zip As IO.Compression.ZipArchive = IO.Compression.ZipFile.OpenRead(shpZipArchyvas)
            For Each entry As IO.Compression.ZipArchiveEntry In zip.Entries
                If Path.GetExtension(entry.Name).ToLower = ".shp" Then
                    For Each rw As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow In Projsluoksniai
                        ' entry.Name has no folder part, and Path.Combine with an empty second
                        ' part returns the first unchanged, so the compared value is the bare base
                        ' name: 'Keliai.shp' in any archive folder gives 'Keliai'.
                        If rw.Pavadinimas = (Path.Combine(Path.GetFileNameWithoutExtension(entry.Name), "")) Then
                            yraProjSluoksniai = True
                            Exit For
                        End If
                        ' Each inner pass ends True only if some classifier row matches this
                        ' entry, and the outer loop stops at the first .shp entry left False. An archive
                        ' with no .shp entries, or an empty classifier, leaves it False and the
                        ' import stops.
                        yraProjSluoksniai = False
                    Next
                    If Not yraProjSluoksniai Then
                        Exit For
                    End If
                End If
            Next
        End Using
        ' Both checks test the same flag. The first shows the error and the second leaves, so a
        ' mismatch in any .shp entry cancels the whole import before extraction.
        If Not yraProjSluoksniai Then
            MsgBox("Zip archyve visos arba dalis rinkmenų neatitinka nustatytą ŽPDRIS projekto tipą.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Klaida!")
        End If
        If yraProjSluoksniai = False Then
            Exit Sub
        End If
        '--------------------------------------------------
        Dim tempShp As String = Path.Combine(Path.GetTempPath(), Path.GetFileNameWithoutExtension(shpZipArchyvas) & "_" & Guid.NewGuid.ToString("N"))
        '--------------------------------------------------
        'sukuriam

        Directory.CreateDirectory(tempShp)
        'Archyvuojame (sukuriam laikiną direktoriją ir į ją išarchyvuojam
        Try
        ' Extraction keeps the archive's folder layout. The loop below lists only files directly
        ' inside tempShp, so .shp files kept in archive subfolders are not imported.
        System.IO.Compression.ZipFile.ExtractToDirectory(shpZipArchyvas, tempShp)
        '--------------------------------------------------
        Using t As Transaction = db.TransactionManager.StartTransaction()
            Dim acBlkTbl As BlockTable
            acBlkTbl = t.GetObject(db.BlockTableId, OpenMode.ForRead)
            Dim acBlkTblRec As BlockTableRecord
            ' Model space is opened for write once, and every entity of every layer is appended to
            ' it within this one transaction.
            acBlkTblRec = t.GetObject(acBlkTbl(BlockTableRecord.ModelSpace),
                                                OpenMode.ForWrite)
            Dim Failai() As String = IO.Directory.GetFiles(tempShp)
            For Each Failas As String In Failai
                ' Only .shp files start a layer. The .shx and .dbf files with the same base name
                ' in the same folder are taken as its companions.
                If Failas.EndsWith(".shp", StringComparison.OrdinalIgnoreCase) Then
                    Dim failoVardas As String = Path.GetFileNameWithoutExtension(Failas)
                    Dim dbfFailas As String = tempShp & "\" & failoVardas & ".dbf"
                    Dim shxFailas As String = tempShp & "\" & failoVardas & ".shx"

                    ' shpOk tracks the .shx index file. It and the .dbf must both exist, or the
                    ' layer is skipped with a message.
                    Dim shpOk As Boolean = File.Exists(shxFailas)
                    Dim dbfOk As Boolean = File.Exists(dbfFailas)
                    If shpOk And dbfOk Then
                        ' The shape handle is opened from the .shx path. SHPGetInfo then fills
                        ' nShapes with the record count and nType with the file's geometry type,
                        ' which the loop below applies to every shape. The two four-element arrays
                        ' receive bound values that are not used further.
                        Dim hReadSHP As IntPtr = SHPDLL.SHPOpen(shxFailas, "rb")
                        Dim nEntities(3) As Double
                        Dim padfMaxBound(3) As Double
                        Dim nShapes As Integer = 0
                        Dim nType As SHPDLL.ShapeType = SHPDLL.ShapeType.NullShape
                        SHPDLL.SHPGetInfo(hReadSHP, nShapes, nType, nEntities, padfMaxBound)
                        Dim pHandleDBF As IntPtr = Nothing
                        Dim shpieSkaicius As Integer = 0
                        Dim fnames() As String = Nothing
                        Dim ftypes() As SHPDLL.DBFFieldType = Nothing
                        pHandleDBF = SHPDLL.DBFOpen(dbfFailas, "rb")
                        Dim pm1 As ProgressMeter = Nothing
                        ' Whatever happens inside this block, the Finally part stops an unfinished
                        ' progress meter and closes both native handles before any exception
                        ' leaves.
                        Try
                        ' shpieSkaicius is the last field index, not the count: a .dbf with 5
                        ' fields gives 4, and fnames and ftypes are sized 0 To 4. These arrays let
                        ' later attribute lookups find a field by name and choose the typed read
                        ' for it.
                        shpieSkaicius = SHPDLL.DBFGetFieldCount(pHandleDBF) - 1
                        ReDim fnames(shpieSkaicius)
                        ReDim ftypes(shpieSkaicius)
                        ' One buffer is reused for every field. DBFGetFieldInfo fills it with the
                        ' name and returns the field type, and ToString copies the name out before
                        ' the next call.
                        Dim fName As New StringBuilder(12)
                        Dim fWidth As Integer
                        Dim fDecimals As Integer
                        For i As Integer = 0 To shpieSkaicius
                            ftypes(i) = SHPDLL.DBFGetFieldInfo(pHandleDBF, i, fName, fWidth, fDecimals)
                            fnames(i) = fName.ToString
                        Next i
                        ' This is the description of the matching classifier row, given to
                        ' SetLayerCurrent for the layer. It stays empty if no row has this name.
                        Dim teisinis_aprasymas As String = ""

                        For Each row In Projsluoksniai
                            If row.Pavadinimas = failoVardas Then
                                teisinis_aprasymas = row.Aprasymas
                                Exit For
                            End If
                        Next
                        ' The layer is named after the shapefile's base name. Resetting the
                        ' current linetype, colour (ACI 256 is ByLayer), lineweight (-1 is
                        ' ByLayer) and transparency to ByLayer makes entities created with
                        ' SetDatabaseDefaults start with layer-driven properties until a
                        ' display-property row overrides them.
                        AcadObjektuValdymas.SetLayerCurrent(failoVardas, 7, "continuous", LineWeight.ByLineWeightDefault, True, True, False, teisinis_aprasymas)
                        AcadObjektuValdymas.SetLinetypeCurrent("bylayer")
                        db.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 256)
                        db.Celweight = -1
                        db.Cetransparency = New Transparency(TransparencyMethod.ByLayer)
                        ' An empty shapefile draws nothing, but its layer is still set up above.
                        If nShapes > 0 Then
                            pm1 = New ProgressMeter
                            pm1.SetLimit(nShapes)
                            pm1.Start("Importuojame erdvinius objektus iš " & failoVardas & ".shp:")
                            ' Shapes are numbered from 0, and the same iShape is used below as the
                            ' .dbf record number, so attribute values are matched to shapes by
                            ' record position.
                            For iShape As Integer = 0 To nShapes - 1
                                pm1.MeterProgress()
                                ' SHPReadObject returns a native shape that is copied into the
                                ' managed SHPObject structure. Its vertex and part arrays stay
                                ' native and are copied with Marshal.Copy, and the native object
                                ' is released with SHPDestroyObject at the end of this iteration.
                                Dim hShapes As IntPtr = SHPDLL.SHPReadObject(hReadSHP, iShape)
                                Dim psShape As New SHPDLL.SHPObject
                                Runtime.InteropServices.Marshal.PtrToStructure(hShapes, psShape)
                                ' pointCount and parts are last indexes (count minus one). For
                                ' nVertices = 9 and nParts = 2, the arrays get indexes 0 To 8 and
                                ' 0 To 1. A shape with no vertices gives -1 and empty arrays, and
                                ' copying zero elements then does nothing.
                                Dim pointCount As Integer = psShape.nVertices - 1
                                Dim parts As Integer = psShape.nParts - 1
                                Dim paParts(parts) As Integer
                                Dim paPartsType(parts) As Integer
                                Dim pointX(pointCount) As Double
                                Dim pointY(pointCount) As Double
                                Runtime.InteropServices.Marshal.Copy(psShape.padfX, pointX, 0, pointCount + 1)
                                Runtime.InteropServices.Marshal.Copy(psShape.padfY, pointY, 0, pointCount + 1)
                                ' Part start indexes matter only for multi-part types, so they are
                                ' copied just for polygons and polylines. Point shapes leave
                                ' paParts at zeros.
                                If (nType = SHPDLL.ShapeType.Polygon) Or (nType = SHPDLL.ShapeType.PolyLine) Then
                                    Runtime.InteropServices.Marshal.Copy(psShape.paPartStart, paParts, 0, parts + 1)
                                    Runtime.InteropServices.Marshal.Copy(psShape.paPartType, paPartsType, 0, parts + 1)
                                End If
                                ' colEO collects the entities that receive this record's
                                ' attributes and styling: the hatch for a polygon, every part
                                ' polyline for a polyline, or the DBPoint for a point. psAreaLines
                                ' keeps the polygon boundary polylines so they can be styled like
                                ' their hatch.
                                Dim colEO(-1) As Entity
                                Dim psAreaLines(-1) As Polyline
                                If nType = SHPDLL.ShapeType.Polygon Then
                                    ' The hatch is appended and registered with the transaction
                                    ' before Associative is set and loops are added by ObjectId,
                                    ' because associative loops refer to boundary objects already
                                    ' in the database. Its alpha of 76 is replaced later whenever
                                    ' a display-property row applies.
                                    Dim poly As Hatch = New Hatch()
                                    poly.SetDatabaseDefaults()
                                    poly.Layer = failoVardas
                                    poly.SetHatchPattern(HatchPatternType.PreDefined, "SOLID")
                                    poly.Transparency = New Teigha.Colors.Transparency(76)
                                    acBlkTblRec.AppendEntity(poly)
                                    t.AddNewlyCreatedDBObject(poly, True)
                                    poly.Associative = True
                                    poly.HatchStyle = HatchStyle.Normal
                                    ' This makes the companion '_BR' layer current for the
                                    ' boundaries. DuLabel below names it with a lowercase suffix,
                                    ' which is still the same layer because drawing layer names
                                    ' ignore case.
                                    AcadObjektuValdymas.SetLayerCurrent(failoVardas & "_BR", 7, "continuous",
                                   LineWeight.ByLineWeightDefault, True, False, False, "Plotinių erdvinių objektų (brūkšniuočių) asociatyvios ribos")

                                    ' Each part ends one vertex before the next part starts, and
                                    ' the last part ends at the final vertex. With paParts = {0,
                                    ' 5} and 9 vertices, part 0 spans 0..4 and part 1 spans 5..8.
                                    For part As Integer = 0 To parts
                                        Dim PartEndpointIndex As Integer
                                        If part < parts Then
                                            PartEndpointIndex = paParts(part + 1) - 1
                                        Else
                                            PartEndpointIndex = pointCount
                                        End If
                                        Dim DuLabel As New Polyline()
                                        DuLabel.Layer = failoVardas & "_br"
                                        Dim k As Integer = -1
                                        ' The endpoint of each ring is left out (i <
                                        ' PartEndpointIndex) because a closed shapefile ring
                                        ' repeats its first vertex at the end. Closed = True then
                                        ' joins the last kept vertex back to the first, so part 0
                                        ' above becomes a four-vertex closed polyline from indexes
                                        ' 0..3.
                                        For i As Integer = paParts(part) To PartEndpointIndex
                                            k = k + 1
                                            If i < PartEndpointIndex Then
                                                Dim point1 As New Point2d(pointX(i), pointY(i))
                                                'Add the first vertex '
                                                DuLabel.AddVertexAt(k, point1, 0, 0, 0)
                                            End If
                                        Next i
                                        DuLabel.Closed = True
                                        'pridedam priekyje, kad būtų dengiama
                                        acBlkTblRec.AppendEntity(DuLabel)
                                        ' The boundary must be in the database before its ObjectId
                                        ' is handed to PolylineVertexToArray for the area and to
                                        ' AppendLoop for the hatch.
                                        t.AddNewlyCreatedDBObject(DuLabel, True)
                                        ' The sign of the area from funkcijos.PlotasXY chooses the
                                        ' loop type. A negative area adds the ring as a Default
                                        ' loop, and zero or positive as an Outermost loop, so the
                                        ' ring's vertex order decides how the hatch treats it.
                                        Dim Plotas As Double = funkcijos.PlotasXY(XrecordValdymas.PolylineVertexToArray(DuLabel.ObjectId))
                                        Dim Kints As ObjectIdCollection
                                        If Plotas < 0 Then 'yra geometrinė kompozicija
                                            Kints = New ObjectIdCollection()
                                            Kints.Add(DuLabel.ObjectId)
                                            poly.AppendLoop(HatchLoopTypes.Default, Kints)
                                        Else
                                            Kints = New ObjectIdCollection()
                                            Kints.Add(DuLabel.ObjectId)
                                            poly.AppendLoop(HatchLoopTypes.Outermost, Kints)
                                        End If
                                        ReDim Preserve psAreaLines(UBound(psAreaLines) + 1)
                                        psAreaLines(UBound(psAreaLines)) = DuLabel
                                    Next
                                    ' EvaluateHatch(True) builds the fill once every ring has been
                                    ' added. Only the hatch goes into colEO, so attributes are
                                    ' stored on it and not on its boundaries.
                                    poly.EvaluateHatch(True)
                                    ReDim Preserve colEO(UBound(colEO) + 1)
                                    colEO(UBound(colEO)) = poly
                                End If
                                '-----------------------------------------------------------------------------------------------------------
                                If nType = SHPDLL.ShapeType.PolyLine Then
                                    ' Each polyline part becomes its own open polyline with every
                                    ' vertex kept. A two-part record therefore gives two entities,
                                    ' and each of them later receives the same attribute Xrecords
                                    ' and styling.
                                    For part As Integer = 0 To parts
                                        Dim pl As Polyline = New Polyline()
                                        pl.SetDatabaseDefaults()
                                        Dim PartEndpointIndex As Integer
                                        Dim k As Integer = -1
                                        If part < parts Then
                                            PartEndpointIndex = paParts(part + 1) - 1
                                        Else
                                            PartEndpointIndex = pointCount
                                        End If
                                        For i As Integer = paParts(part) To PartEndpointIndex
                                            Dim point1 As New Point2d(pointX(i), pointY(i))
                                            k = k + 1
                                            'Add the first vertex '
                                            pl.AddVertexAt(k, point1, 0.0, 0.0, 0.0)
                                        Next i
                                        acBlkTblRec.AppendEntity(pl)
                                        t.AddNewlyCreatedDBObject(pl, True)
                                        ReDim Preserve colEO(UBound(colEO) + 1)
                                        colEO(UBound(colEO)) = pl
                                    Next part
                                End If
                                '----------------------------------------------------------------------------------------------------
                                If nType = SHPDLL.ShapeType.Point Then
                                    ' A point record uses only its first vertex and is placed at Z
                                    ' = 0.
                                    Dim taskas As DBPoint
                                    taskas = New DBPoint()
                                    taskas.SetDatabaseDefaults()
                                    taskas.Position = New Point3d(pointX(0), pointY(0), 0)
                                    acBlkTblRec.AppendEntity(taskas)
                                    t.AddNewlyCreatedDBObject(taskas, True)
                                    ReDim Preserve colEO(UBound(colEO) + 1)
                                    colEO(UBound(colEO)) = taskas
                                End If
                                '----------------------------------------------------------------------------------------------------

                                'Pridedame XRECORDUS
                                For Each rw As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow In Projsluoksniai
                                    ' This finds the classifier row of this shapefile. The Exit
                                    ' For after the entity loop stops at the first match, so a
                                    ' second row with the same name is never used.
                                    If rw.Pavadinimas = Path.GetFileNameWithoutExtension(Failas) Then
                                        ' atributai lists the DBF fields to store, and savybes the
                                        ' display-property rows. Both are read once per shape and
                                        ' applied to every entity in colEO.
                                        Dim atributai As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow() = rw.GetZPDRIS_atributiniai_laukaiRows
                                        Dim savybes As ZKada_DbDataSet.ZPDRIS_EO_savybesRow() = rw.GetZPDRIS_EO_savybesRows
                                        For Each objektassss As Entity In colEO
                                            ' Each entity gets its own attribute dictionary,
                                            ' opened for write. Salygos collects 'Name=value'
                                            ' pairs of classifier fields for the display-property
                                            ' match below, and tekstas is set only when an 'NR'
                                            ' label is created.
                                            Dim cstDict As DBDictionary = XrecordValdymas.OpenEntityAttributeDictionary(db, objektassss, t, OpenMode.ForWrite)
                                            Dim Salygos As String = ""
                                            Dim tekstas As DBText = Nothing
                                            ' For each wanted column, the DBF field with the same
                                            ' name is located and read with the reader for its
                                            ' type. A NULL value, an invalid type or a column with
                                            ' no matching field leaves verte empty, and typed
                                            ' values become text on assignment to the String
                                            ' verte.
                                            For Each Col As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow In atributai
                                                Dim verte As String = ""
                                                For laukas As Integer = 0 To shpieSkaicius
                                                    If fnames(laukas).ToString = Col.Pavadinimas Then
                                                        Select Case ftypes(laukas)
                                                            Case SHPDLL.DBFFieldType.FTDate
                                                                If SHPDLL.DBFIsAttributeNULL(pHandleDBF, iShape, laukas) = True Then
                                                                Else
                                                                    verte = SHPDLL.DBFReadDateAttribute(pHandleDBF, iShape, laukas)
                                                                End If
                                                            Case SHPDLL.DBFFieldType.FTDouble
                                                                If SHPDLL.DBFIsAttributeNULL(pHandleDBF, iShape, laukas) = True Then
                                                                Else
                                                                    verte = SHPDLL.DBFReadDoubleAttribute(pHandleDBF, iShape, laukas)
                                                                End If
                                                            Case SHPDLL.DBFFieldType.FTInteger
                                                                If SHPDLL.DBFIsAttributeNULL(pHandleDBF, iShape, laukas) = True Then
                                                                Else
                                                                    verte = SHPDLL.DBFReadIntegerAttribute(pHandleDBF, iShape, laukas)
                                                                End If
                                                            Case SHPDLL.DBFFieldType.FTInvalid
                                                                verte = ""
                                                            Case SHPDLL.DBFFieldType.FTLogical
                                                                If SHPDLL.DBFIsAttributeNULL(pHandleDBF, iShape, laukas) = True Then
                                                                Else
                                                                    verte = SHPDLL.DBFReadLogicalAttribute(pHandleDBF, iShape, laukas)
                                                                End If
                                                            Case SHPDLL.DBFFieldType.FTString
                                                                If SHPDLL.DBFIsAttributeNULL(pHandleDBF, iShape, laukas) = True Then
                                                                Else
                                                                    verte = SHPDLL.DBFReadStringAttribute(pHandleDBF, iShape, laukas)
                                                                End If
                                                        End Select
                                                        Exit For
                                                    End If
                                                Next
                                                ' Empty values write nothing, so NULL and empty DBF
                                                ' values are not stored, and an Xrecord already
                                                ' under that key is left unchanged.
                                                If verte.Length > 0 Then
                                                    Dim xRec As Teigha.DatabaseServices.Xrecord
                                                    ' GetAt throws when the key is missing. The Catch
                                                    ' treats any failure of this lookup as 'no record
                                                    ' yet' and adds a new Xrecord under the column name.
                                                    ' Col.Tipo_ID is the group code of the single
                                                    ' TypedValue in both paths.
                                                    Try
                                                        xRec = t.GetObject(cstDict.GetAt(Col.Pavadinimas), OpenMode.ForWrite)
                                                        xRec.Data = New ResultBuffer(New TypedValue(Col.Tipo_ID, verte))
                                                    Catch
                                                        xRec = New Xrecord
                                                        xRec.Data = New ResultBuffer(New TypedValue(Col.Tipo_ID, verte))

                                                        cstDict.SetAt(Col.Pavadinimas, xRec)
                                                        t.AddNewlyCreatedDBObject(xRec, True)
                                                    End Try
                                                    ' An 'NR' value also gets a text label. The entity's
                                                    ' UID is created as a GUID only when none is stored,
                                                    ' and the same UID is then saved on the label to tie
                                                    ' the two together.
                                                    If Col.Pavadinimas = "NR" Then
                                                        Dim ZaNR_UID = XrecordValdymas.Read_ZANR_UID(t, objektassss)
                                                        If ZaNR_UID.Length = 0 Then
                                                            ZaNR_UID = Guid.NewGuid.ToString("N")
                                                            XrecordValdymas.Save_ZANR_UID(t, objektassss, ZaNR_UID)
                                                        End If

                                                        ' The text style table is opened for read and
                                                        ' upgraded to write only when 'ZPDRIS_NR' must be
                                                        ' added, so the style is created once per drawing
                                                        ' and reused afterwards. TextSize 0 leaves the
                                                        ' height free so each label's Height applies, and
                                                        ' times.ttf is used only if it exists in the system
                                                        ' font folder.
                                                        Dim acTextStyleTbl As TextStyleTable
                                                        acTextStyleTbl = t.
                                                    GetObject(db.TextStyleTableId,
                                                              OpenMode.ForRead)


                                                        If Not acTextStyleTbl.Has("ZPDRIS_NR") Then
                                                            Dim acTargetTextStyleTblRec As TextStyleTableRecord
                                                            acTargetTextStyleTblRec = New TextStyleTableRecord()

                                                            acTargetTextStyleTblRec.Name = "ZPDRIS_NR"
                                                            acTargetTextStyleTblRec.TextSize = 0

                                                            Dim fail As String = Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Fonts), "times.ttf")
                                                            If My.Computer.FileSystem.FileExists(fail) Then
                                                                acTargetTextStyleTblRec.FileName = fail
                                                            End If

                                                            acTextStyleTbl.UpgradeOpen()
                                                            acTextStyleTbl.Add(acTargetTextStyleTblRec)
                                                            t.AddNewlyCreatedDBObject(acTargetTextStyleTblRec, True)
                                                        End If

                                                        tekstas = New DBText()
                                                        tekstas.SetDatabaseDefaults()
                                                        ' The label goes at the centre of the entity's
                                                        ' extents: half the vector from MaxPoint to
                                                        ' MinPoint, added to MaxPoint. Extents from (0,0,0)
                                                        ' to (10,4,0) give the vector (-10,-4,0), halved to
                                                        ' (-5,-2,0), so the position is (5,2,0).
                                                        Dim geomE As Extents3d = objektassss.GeometricExtents
                                                        Dim vec As Vector3d = geomE.MaxPoint.GetVectorTo(geomE.MinPoint)
                                                        'sudalinam vektorių iš dviejų daliu
                                                        vec = vec.DivideBy(2)
                                                        Dim taskoPozicija As Point3d = geomE.MaxPoint.Add(vec)

                                                        tekstas.Position = taskoPozicija
                                                        tekstas.TextString = verte
                                                        acBlkTblRec.AppendEntity(tekstas)
                                                        ' The height is four times the value of mast. With
                                                        ' MiddleCenter justification, the AlignmentPoint is
                                                        ' what places the text, so it is set to the same
                                                        ' centre as Position.
                                                        tekstas.Height = mast * 4
                                                        tekstas.Rotation = 0
                                                        tekstas.Justify = AttachmentPoint.MiddleCenter
                                                        tekstas.AlignmentPoint = taskoPozicija
                                                        tekstas.TextStyleId = acTextStyleTbl("ZPDRIS_NR")
                                                        t.AddNewlyCreatedDBObject(tekstas, True)
                                                        XrecordValdymas.Save_ZANR_UID(t, tekstas, ZaNR_UID)
                                                    End If

                                                    ' Columns with a classifier (not null and not '-')
                                                    ' add to the condition string, using only the part
                                                    ' before the first ';'. The values '12;Kelias' in
                                                    ' TIPAS and '3' in KAT give Salygos =
                                                    ' 'TIPAS=12&KAT=3'.
                                                    If Not Col.IsKlasifikatoriusNull Then
                                                        If Col.Klasifikatorius <> "-" Then
                                                            Dim tipoVerte As String() = verte.Split(";")
                                                            Dim verteBaigta As String

                                                            If tipoVerte.Length > 0 Then
                                                                verteBaigta = tipoVerte(0)
                                                            Else
                                                                verteBaigta = verte
                                                            End If
                                                            If Salygos.Length = 0 Then
                                                                Salygos = Col.Pavadinimas & "=" & verteBaigta
                                                            Else
                                                                Salygos = Salygos & "&" & Col.Pavadinimas & "=" & verteBaigta
                                                            End If
                                                        End If

                                                    End If

                                                End If

                                            Next


                                            'salygos ar rodyt linetype diugrammoje
                                            Dim salygosTenkinamos As Boolean = False
                                            ' This picks the first display-property row whose
                                            ' non-empty Salyga has all its '&'-separated parts
                                            ' present in Salygos, and skaitliukas then holds that
                                            ' row's index. Salyga 'TIPAS=12' matches
                                            ' 'TIPAS=12&KAT=3', but 'TIPAS=12&KAT=4' does not.
                                            ' Rows with a null or empty condition are passed over.
                                            Dim skaitliukas As Integer = -1
                                            For Each Sal As ZKada_DbDataSet.ZPDRIS_EO_savybesRow In savybes
                                                skaitliukas = skaitliukas + 1
                                                If Not Sal.IsSalygaNull Then
                                                    Dim salyga As String = Sal.Salyga
                                                    If salyga.Length > 0 Then
                                                        Dim salygosDalys() As String = salyga.Split("&")
                                                        salygosTenkinamos = True
                                                        For Each salygaS As String In salygosDalys
                                                            If Not Salygos.Split("&").Contains(salygaS) Then
                                                                salygosTenkinamos = False
                                                                Exit For
                                                            End If
                                                        Next
                                                        If salygosTenkinamos Then
                                                            Exit For
                                                        End If
                                                    End If
                                                End If

                                            Next
                                            'ieško teisingos nuorodos
                                            Dim RodytiPerima As ZKada_DbDataSet.ZPDRIS_EO_savybesRow = Nothing
                                            ' Without a match, the first row serves as the
                                            ' default. With no rows at all, the entity keeps its
                                            ' ByLayer properties and the hatch keeps its solid
                                            ' fill and alpha of 76.
                                            If salygosTenkinamos Then
                                                RodytiPerima = savybes(skaitliukas)
                                            Else
                                                If savybes.Length > 0 Then
                                                    RodytiPerima = savybes(0)
                                                End If
                                            End If

                                            If Not IsNothing(RodytiPerima) Then
                                                If Not IsNothing(tekstas) Then
                                                    tekstas.ColorIndex = RodytiPerima.Spalva
                                                End If
                                                objektassss.ColorIndex = RodytiPerima.Spalva
                                                ' Assigning a linetype name to an entity needs that
                                                ' linetype in the drawing, so SetLinetypeCurrent is
                                                ' called with the same name just before.
                                                AcadObjektuValdymas.SetLinetypeCurrent(RodytiPerima.Linijos_tipas)
                                                objektassss.Linetype = RodytiPerima.Linijos_tipas
                                                objektassss.LineWeight = RodytiPerima.Storis
                                                ' Permatomumas is a percentage turned into an alpha
                                                ' byte: 255 * (100 - p) / 100. p = 0 gives 255
                                                ' (opaque) and p = 100 gives 0. p = 30 gives 178.5,
                                                ' which CByte rounds to 178.
                                                objektassss.Transparency = New Transparency(CByte(255 * (100 - RodytiPerima.Permatomumas) / 100))
                                                'šraffo pildimas
                                                If nType = SHPDLL.ShapeType.Polygon Then
                                                    Dim Dengimas As Hatch = CType(objektassss, Hatch)
                                                    ' A null Strichas falls back to a solid fill. Any
                                                    ' pattern name other than 'SOLID' is set as a
                                                    ' custom-defined pattern with its angle converted
                                                    ' from degrees (45 becomes PI/4), its scale and an
                                                    ' ACI background colour. 'SOLID' itself stays
                                                    ' predefined.
                                                    If Not RodytiPerima.IsStrichasNull Then
                                                        If RodytiPerima.Strichas <> "SOLID" Then
                                                            Dengimas.SetHatchPattern(HatchPatternType.CustomDefined, RodytiPerima.Strichas)
                                                            Dengimas.PatternAngle = Math.PI / 180 * RodytiPerima.Stricho_kampas
                                                            Dengimas.PatternScale = RodytiPerima.Stricho_mastelis
                                                            Dengimas.BackgroundColor = Color.FromColorIndex(ColorMethod.ByAci, CShort(RodytiPerima.Stricho_uzpildo_spalva))
                                                        Else
                                                            Dengimas.SetHatchPattern(HatchPatternType.PreDefined, RodytiPerima.Strichas)
                                                        End If

                                                    Else
                                                        Dengimas.SetHatchPattern(HatchPatternType.PreDefined, "SOLID")
                                                    End If
                                                    '---------------------------------------------------------------------
                                                    'Brūkšniuočių perpiešimo peržiūra
                                                    '---------------------------------------------------------------------
                                                    For Each dl As Polyline In psAreaLines
                                                        dl.ColorIndex = RodytiPerima.Spalva
                                                        dl.Linetype = RodytiPerima.Linijos_tipas
                                                        dl.LineWeight = RodytiPerima.Storis
                                                    Next

                                                End If

                                            End If
                                        Next



                                        Exit For
                                    End If

                                Next
                                ' The native shape is released on every iteration, after its
                                ' arrays have been copied and all entities built from it.
                                psShape = Nothing
                                SHPDLL.SHPDestroyObject(hShapes)
                            Next
                            ' pm1 is stopped here and set to Nothing so that the Finally block
                            ' does not stop and dispose it a second time.
                            pm1.Stop()
                            pm1.Dispose()
                            pm1 = Nothing
                        End If
                        Finally
                        If pm1 IsNot Nothing Then
                            pm1.Stop()
                            pm1.Dispose()
                        End If
                        ' Both handles are closed here for every layer that was opened, after
                        ' normal completion or after an error.
                        SHPDLL.SHPClose(hReadSHP)
                        If dbfOk Then
                            SHPDLL.DBFClose(pHandleDBF)
                        End If
                        End Try
                    Else
                        ' This shows when either the .shx or the .dbf is missing. That shapefile
                        ' is skipped and the next file is processed.
                        MsgBox("Nerastas " & failoVardas & ".shx failas", MsgBoxStyle.OkOnly, "Klaida!")
                    End If
                End If
            Next
            ' All layers go in one transaction. An exception before this point discards every
            ' drawn object, and the folder is still removed below.
            t.Commit()
        End Using
        Finally


        '---------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------
        'pašalinam laikinus failus
        If Directory.Exists(tempShp) Then
            ' The temporary folder and everything extracted into it are removed recursively, after
            ' success or after any error once the folder exists.
            Directory.Delete(tempShp, True)
        End If
        End Try
    End Sub
End Class

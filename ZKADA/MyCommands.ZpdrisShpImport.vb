' Adds an AutoCAD command that imports a zipped set of shapefiles into model space of the active
' drawing, checked against the layer list of the drawing's ŽPDRIS project type held in the ZKadaDB
' dataset. The names of the zip's .shp entries are first matched against that layer list, and only
' if every one matches is the archive extracted to a temporary folder. Each shapefile with its
' .shx and .dbf is then read through the SHPDLL native wrapper: polygons become solid hatches with
' associative polyline boundaries, polylines become one lightweight polyline per part, and points
' become DBPoints. DBF values for the project's attribute fields are stored as Xrecords on each
' entity, an NR field also gets a text label, and the classifier values pick the style row that
' colours the entity. All drawing changes share one transaction that is committed only after every
' file is processed.
Imports System.IO
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Colors

Imports acApp = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports System.Runtime.InteropServices
Imports System.Text

Imports VB = Microsoft.VisualBasic

Imports System.IO.Compression

Partial Public Class MyCommands
    Implements IExtensionApplication

    ''' <summary>
    ''' Registered in the ZKADA command group as zkada_zpdris_shp_importas; the Modal flag means it
    ''' cannot start while another command is active.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_zpdris_shp_importas", CommandFlags.Modal)>
    Public Sub Zpdris_shp_importas()
        ' When zkada_galioja is False the command does nothing and shows no message; the
        ' project-type check below runs only when it is True.
        If zkada_galioja = True Then
            ' A value of zero or less means no project type was set for the drawing, which leads
            ' to the message at the end of the method.
            If ZPDRISprojID > 0 Then
                Dim doc As Document = acApp.DocumentManager.MdiActiveDocument
                Dim aDoc As Editor = doc.Editor
                Dim acCurDb As Database = doc.Database
                Dim ofd As New OpenFileDialog()
                ofd.CheckFileExists = True
                ofd.Filter = "Zip archyvas (*.zip)|*.zip"
                ofd.Title = "Nurodyk ŽPDIRS projekto SHP formato rinkmenų Zip archyvą (importas gali užtrukti keletą minučių)"
                ofd.Multiselect = False
                ' Cancelling the dialog ends the command without any change to the drawing.
                If ofd.ShowDialog = DialogResult.OK Then
                    ' Holds the result of the name check; it stays False when the zip has no .shp
                    ' entries at all, so such an archive is refused too.
                    Dim yraProjSluoksniai As Boolean = False
                    Dim fileName As String
                    fileName = ofd.FileName
                    Dim irasas As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow()
                    ' These rows are the layers of the chosen project type; their Pavadinimas
                    ' values are the allowed shapefile names and are reused below for layer
                    ' descriptions, attribute fields and styles.
                    irasas = ZKadaDB.ZPDRIS_klasifikatoriai.FindByID(ZPDRISprojID).GetZPDRIS_sluoksniaiRows
                    ' The archive is opened here only to check names; it is closed before
                    ' extraction reopens it by path.
                    Using archive As ZipArchive = ZipFile.OpenRead(fileName)
                        For Each entry As ZipArchiveEntry In archive.Entries
                            ' entry.Name is the file name without any folder path inside the zip,
                            ' and the suffix test ignores case, so a name ending in ".SHP" counts
                            ' as well.
                            If entry.Name.EndsWith(".shp", StringComparison.OrdinalIgnoreCase) Then
                                ' The flag is reset to False for each non-matching row and kept
                                ' True only when a row matches, so after this loop it tells
                                ' whether this one entry matched any layer name.
                                For Each rw In irasas
                                    If rw.Pavadinimas = Path.GetFileNameWithoutExtension(entry.Name) Then
                                        yraProjSluoksniai = True
                                        Exit For
                                    Else
                                        yraProjSluoksniai = False
                                    End If
                                Next
                                ' A single unmatched .shp stops the scan, and the whole archive is
                                ' then refused, not just that file.
                                If Not yraProjSluoksniai Then Exit For
                            End If
                        Next
                    End Using
                    If yraProjSluoksniai = False Then
                        MsgBox("Zip archyve visos arba dalis rinkmenų neatitinka nustatytą ŽPDRIS projekto tipą.", vbCritical, "Klaida!")
                    End If
                    If yraProjSluoksniai = True Then
                        ' Files are extracted into a new folder under the system's temporary
                        ' folder, named after the zip.
                        Dim tempShp As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetFileNameWithoutExtension(fileName) & "_" & Guid.NewGuid.ToString("N"))
                        ' The GUID in the folder name makes it new on every run, so extraction
                        ' never meets files left from an earlier import of a zip with the same
                        ' name.
                        Directory.CreateDirectory(tempShp)

                        ' Everything from extraction to commit sits inside this Try, so the
                        ' Finally below removes the folder even when reading or drawing throws.
                        Try
                        ' Extraction reopens the zip by its path and keeps its inner folder
                        ' structure under tempShp.
                        ZipFile.ExtractToDirectory(fileName, tempShp)

                        ' One transaction covers every shapefile; if an exception escapes before
                        ' Commit, disposing it discards all entities and Xrecords added so far.
                        Using acTrans2 As Transaction = acCurDb.TransactionManager.StartTransaction()
                            ' Open Block table for read
                            Dim blkTbl As BlockTable
                            blkTbl = acTrans2.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                            ' Open Model space for write
                            Dim blkTblRec As BlockTableRecord
                            ' Model space is opened for write once, and every hatch, polyline,
                            ' point and label created below is appended to it.
                            blkTblRec = acTrans2.GetObject(blkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                            ' Only files directly in the temporary folder are listed; fileName is
                            ' reused for each extracted path because the zip path is no longer
                            ' needed.
                            For Each fileName In Directory.GetFiles(tempShp)
                                If fileName.EndsWith(".shp", StringComparison.OrdinalIgnoreCase) Then
                                    ' The file name without extension serves both as the layer
                                    ' name and as the key into irasas.
                                    Dim SluoksniuPav As String = Path.GetFileNameWithoutExtension(fileName)

                                    ' The sidecar files must share the base name of the .shp, and
                                    ' both have to exist before any native handle is opened.
                                    Dim dbfFile As String = tempShp & "\" & SluoksniuPav & ".dbf"
                                    Dim shxFile As String = tempShp & "\" & SluoksniuPav & ".shx"
                                    Dim shxExists As Boolean = File.Exists(shxFile)
                                    Dim dbfExists As Boolean = File.Exists(dbfFile)
                                    If shxExists = True And dbfExists = True Then
                                        ' The handle returned here must be released with SHPClose,
                                        ' which the Finally below does for each shapefile.
                                        Dim hSHP As IntPtr = SHPDLL.SHPOpen(shxFile, "rb")
                                        ' SHPGetInfo fills four-element bound arrays, the record
                                        ' count and the file's single shape type; nShapeType
                                        ' decides below which entity kind is built for every
                                        ' record.
                                        Dim adfMinBound(3) As Double
                                        Dim adfMaxBound(3) As Double
                                        Dim nShapeCount As Integer = 0
                                        Dim nShapeType As SHPDLL.ShapeType = SHPDLL.ShapeType.NullShape
                                        SHPDLL.SHPGetInfo(hSHP, nShapeCount, nShapeType, adfMinBound, adfMaxBound)

                                        Dim i As Integer
                                        Dim hDBF As IntPtr
                                        hDBF = Nothing
                                        Dim nFieldCount As Integer = 0
                                        Dim pszFieldName As String() = Nothing
                                        Dim panFieldType As SHPDLL.DBFFieldType() = Nothing

                                        nFieldCount = 0
                                        'Open the .dbf file
                                        Dim nWidth As Integer
                                        Dim nDecimals As Integer

                                        ' DBF records are read by the same index as shapes, with
                                        ' record i matching shape i, so attributes line up with
                                        ' geometry.
                                        hDBF = SHPDLL.DBFOpen(dbfFile, "rb")
                                        ' Declared outside the Try so the Finally can stop and
                                        ' dispose a meter that was started when an exception cut
                                        ' the loop short.
                                        Dim ProgresBar1 As ProgressMeter = Nothing
                                        Try

                                        ' The field count is turned into the highest field index;
                                        ' a table with no fields gives -1, empty arrays and no
                                        ' field loop.
                                        nFieldCount = SHPDLL.DBFGetFieldCount(hDBF) - 1
                                        ReDim pszFieldName(nFieldCount)
                                        ReDim panFieldType(nFieldCount)

                                        ' DBF field names are at most 11 characters, so a
                                        ' 12-character buffer leaves room for the terminator; the
                                        ' same builder is refilled for every field.
                                        Dim pszTitle As New StringBuilder(12)
                                        For i = 0 To nFieldCount
                                            ' Each column's type is kept next to its name so
                                            ' values can later be read with the matching typed
                                            ' call.
                                            panFieldType(i) = SHPDLL.DBFGetFieldInfo(hDBF, i, pszTitle, nWidth, nDecimals)
                                            pszFieldName(i) = pszTitle.ToString()
                                        Next
                                        ' The matching layer row's Aprasymas is passed with the
                                        ' layer name to SetLayerCurrent; it stays empty when no
                                        ' row matches.
                                        Dim dataas As String = ""
                                        For Each rw In irasas
                                            If rw.Pavadinimas = SluoksniuPav Then
                                                dataas = rw.Aprasymas
                                                Exit For
                                            End If
                                        Next
                                        ' The layer named after the shapefile is set up before any
                                        ' entity is created, so entities given database defaults
                                        ' land on it.
                                        AcadObjektuValdymas.SetLayerCurrent(SluoksniuPav, 7, "continuous", -3, True, True, False, dataas)
                                        AcadObjektuValdymas.SetLinetypeCurrent("bylayer")
                                        ' ACI 256 is ByLayer; together with the ByLayer linetype,
                                        ' lineweight and transparency, new entities take their
                                        ' look from the layer until a style row overrides them.
                                        acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, 256)
                                        acCurDb.Celweight = LineWeight.ByLayer
                                        acCurDb.Cetransparency = New Transparency(TransparencyMethod.ByLayer)

                                        ' A file with no records still gets its layer but no
                                        ' progress meter and no entities.
                                        If nShapeCount > 0 Then
                                            ProgresBar1 = New ProgressMeter()
                                            ProgresBar1.SetLimit(nShapeCount)
                                            ProgresBar1.Start("Importuojame erdvinius objektus iš " & SluoksniuPav & ".shp:")
                                            ' i is both the shape index and the DBF record index
                                            ' used when reading attributes further down.
                                            For i = 0 To nShapeCount - 1
                                                ProgresBar1.MeterProgress()
                                                Dim pointer As IntPtr = SHPDLL.SHPReadObject(hSHP, i)
                                                ' A record the library cannot return is skipped
                                                ' completely, so it yields neither entities nor
                                                ' attributes, and there is no native object to free.
                                                If pointer = IntPtr.Zero Then
                                                    Continue For
                                                End If
                                                Dim shapeObject As SHPDLL.SHPObject = New SHPDLL.SHPObject()
                                                ' Copies the native struct into a managed object;
                                                ' its padfX, padfY, paPartStart and paPartType
                                                ' members still point into native memory that is
                                                ' freed at the end of this loop body.
                                                Marshal.PtrToStructure(pointer, shapeObject)
                                                ' verNumber and partNumber are upper array bounds,
                                                ' one less than the counts; a record with no
                                                ' vertices gives -1 and empty arrays.
                                                Dim verNumber As Integer = shapeObject.nVertices - 1
                                                Dim partNumber As Integer = shapeObject.nParts - 1
                                                Dim parts(partNumber) As Integer
                                                Dim partTypes(partNumber) As Integer
                                                Dim X(verNumber) As Double
                                                Dim Y(verNumber) As Double
                                                Marshal.Copy(shapeObject.padfX, X, 0, verNumber + 1)
                                                Marshal.Copy(shapeObject.padfY, Y, 0, verNumber + 1)
                                                ' Part start indices are copied only for polygons
                                                ' and polylines; for other types the parts array is
                                                ' left zero-filled.
                                                If nShapeType = SHPDLL.ShapeType.Polygon Or nShapeType = SHPDLL.ShapeType.PolyLine Then
                                                    Marshal.Copy(shapeObject.paPartStart, parts, 0, partNumber + 1)
                                                    Marshal.Copy(shapeObject.paPartType, partTypes, 0, partNumber + 1)
                                                End If

                                                ' ENT collects the entities that receive this
                                                ' record's attributes and style, while PL collects
                                                ' polygon boundary polylines, which are styled but
                                                ' carry no attributes; both start empty with upper
                                                ' bound -1.
                                                Dim ENT(-1) As Entity
                                                Dim PL(-1) As Polyline
                                                If nShapeType = SHPDLL.ShapeType.Polygon Then
                                                    ' One hatch stands for the whole polygon record, and
                                                    ' each ring of the record is added to it as a loop.
                                                    Dim acHatch As New Hatch()
                                                    acHatch.SetDatabaseDefaults()
                                                    acHatch.Layer = SluoksniuPav
                                                    acHatch.SetHatchPattern(HatchPatternType.PreDefined, "SOLID")
                                                    ' Transparency(CByte(76)) is an alpha of 76 out of
                                                    ' 255, roughly 30 percent opaque, and applies until
                                                    ' a style row sets its own value.
                                                    acHatch.Transparency = New Transparency(CByte(76))
                                                    ' The hatch is put into model space and the
                                                    ' transaction before any loops are appended, because
                                                    ' associative loops refer to boundary objects in the
                                                    ' same database.
                                                    blkTblRec.AppendEntity(acHatch)
                                                    acTrans2.AddNewlyCreatedDBObject(acHatch, True)
                                                    acHatch.Associative = True
                                                    acHatch.HatchStyle = HatchStyle.Normal
                                                    ' SetLayerCurrent is called with the _BR name before
                                                    ' any boundary polyline is placed on that layer.
                                                    AcadObjektuValdymas.SetLayerCurrent(SluoksniuPav & "_BR", 7, "continuous", -3, True, False, False, "Plotinių erdvinių objektų (brūkšniuočių) asociatyvios ribos")
                                                    ' Each part is one ring whose vertices run from
                                                    ' parts(m) to the vertex before the next part's
                                                    ' start, with the last part running to the final
                                                    ' vertex; for example, parts = {0, 5} with verNumber
                                                    ' 9 gives ring 0 as 0..4 and ring 1 as 5..9.
                                                    For m = 0 To partNumber
                                                        Dim endPoint As Integer
                                                        If m < partNumber Then
                                                            endPoint = parts(m + 1) - 1
                                                        Else
                                                            endPoint = verNumber
                                                        End If
                                                        ' A ring whose start is negative or beyond its end,
                                                        ' or whose end lies past the last vertex, is skipped
                                                        ' so the X and Y arrays are never indexed out of
                                                        ' range.
                                                        If parts(m) < 0 OrElse parts(m) > endPoint OrElse endPoint > verNumber Then
                                                            Continue For
                                                        End If
                                                        Dim acPoly As New Polyline
                                                        ' AutoCAD layer names ignore case, so "_br" puts the
                                                        ' polyline on the "_BR" layer set up above.
                                                        acPoly.Layer = SluoksniuPav & "_br"

                                                        Dim vc As Integer = -1
                                                        ' The vertex at n = endPoint is left out because a
                                                        ' shapefile ring repeats its first point at the end,
                                                        ' and Closed = True joins the ends instead; a ring
                                                        ' 0..4 thus gets four vertices.
                                                        For n = parts(m) To endPoint
                                                            vc = vc + 1
                                                            If n < endPoint Then
                                                                Dim Point1 As New Point2d(X(n), Y(n))
                                                                acPoly.AddVertexAt(vc, Point1, 0, 0, 0)
                                                            End If
                                                        Next
                                                        acPoly.Closed = True
                                                        ' The boundary has to be in the database before its
                                                        ' ObjectId can be read back for the area and used as
                                                        ' a hatch loop.
                                                        blkTblRec.AppendEntity(acPoly)
                                                        acTrans2.AddNewlyCreatedDBObject(acPoly, True)
                                                        ' The sign of the area PlotasXY returns for the
                                                        ' polyline's vertices decides the loop type: a
                                                        ' negative area adds a Default loop, and any other
                                                        ' value adds an Outermost loop.
                                                        If funkcijos.PlotasXY(XrecordValdymas.PolylineVertexToArray(acPoly.ObjectId)) < 0 Then
                                                            Dim ids As New ObjectIdCollection()
                                                            ids.Add(acPoly.ObjectId)
                                                            acHatch.AppendLoop(HatchLoopTypes.Default, ids)
                                                        Else
                                                            Dim ids As New ObjectIdCollection()
                                                            ids.Add(acPoly.ObjectId)
                                                            acHatch.AppendLoop(HatchLoopTypes.Outermost, ids)
                                                        End If
                                                        ' Each boundary is kept in PL so the style step can
                                                        ' give it the same colour, linetype and lineweight
                                                        ' as the hatch.
                                                        ReDim Preserve PL(UBound(PL) + 1)
                                                        PL(UBound(PL)) = acPoly
                                                    Next

                                                    ' The hatch is evaluated once, after all its loops
                                                    ' are in place; only the hatch, not its boundaries,
                                                    ' goes into ENT.
                                                    acHatch.EvaluateHatch(True)
                                                    ReDim Preserve ENT(UBound(ENT) + 1)
                                                    ENT(UBound(ENT)) = acHatch
                                                End If

                                                ' Each part of a polyline record becomes its own
                                                ' open polyline with every vertex, and each one goes
                                                ' into ENT, so every part gets its own copy of the
                                                ' record's attributes.
                                                If nShapeType = SHPDLL.ShapeType.PolyLine Then
                                                    For m = 0 To partNumber
                                                        Dim acPoly As New Polyline
                                                        acPoly.SetDatabaseDefaults()
                                                        Dim vc As Integer = -1
                                                        Dim endPoint As Integer
                                                        If m < partNumber Then
                                                            endPoint = parts(m + 1) - 1
                                                        Else
                                                            endPoint = verNumber
                                                        End If
                                                        ' An invalid range is skipped; this polyline was
                                                        ' never added to the database, so it is disposed
                                                        ' here to release it.
                                                        If parts(m) < 0 OrElse parts(m) > endPoint OrElse endPoint > verNumber Then
                                                            acPoly.Dispose()
                                                            Continue For
                                                        End If
                                                        For n = parts(m) To endPoint
                                                            Dim Point1 As New Point2d(X(n), Y(n))
                                                            vc = vc + 1
                                                            acPoly.AddVertexAt(vc, Point1, 0, 0, 0)
                                                        Next
                                                        blkTblRec.AppendEntity(acPoly)
                                                        acTrans2.AddNewlyCreatedDBObject(acPoly, True)

                                                        ReDim Preserve ENT(UBound(ENT) + 1)
                                                        ENT(UBound(ENT)) = acPoly
                                                    Next
                                                End If

                                                ' Only the first vertex is used, with Z set to 0,
                                                ' and a point record with no vertices makes nothing;
                                                ' shape types other than Polygon, PolyLine and Point
                                                ' create no entity, so ENT stays empty and the
                                                ' attribute step does nothing for them.
                                                If nShapeType = SHPDLL.ShapeType.Point AndAlso verNumber >= 0 Then
                                                    Dim acPoint As New DBPoint
                                                    acPoint.SetDatabaseDefaults()
                                                    acPoint.Position = New Point3d(X(0), Y(0), 0)
                                                    blkTblRec.AppendEntity(acPoint)
                                                    acTrans2.AddNewlyCreatedDBObject(acPoint, True)

                                                    ReDim Preserve ENT(UBound(ENT) + 1)
                                                    ENT(UBound(ENT)) = acPoint
                                                End If

                                                ' The layer row for this shapefile supplies the
                                                ' attribute fields to read and the style rows to
                                                ' choose from; with no matching row, the record
                                                ' keeps the layer defaults and gets no Xrecords.
                                                For Each rw In irasas
                                                    If rw.Pavadinimas = SluoksniuPav Then
                                                        Dim attribrows As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow() = rw.GetZPDRIS_atributiniai_laukaiRows()
                                                        Dim savybes As ZKada_DbDataSet.ZPDRIS_EO_savybesRow() = rw.GetZPDRIS_EO_savybesRows()
                                                        For Each ent2 In ENT
                                                            ' The entity's attribute dictionary is opened for
                                                            ' write once per entity, and each field value
                                                            ' becomes an Xrecord in it, keyed by the field name.
                                                            Dim exdict As DBDictionary = XrecordValdymas.OpenEntityAttributeDictionary(acCurDb, ent2, acTrans2, OpenMode.ForWrite)
                                                            ' NRstring gathers classifier fields as name=value
                                                            ' pairs joined by "&" for comparison with style
                                                            ' conditions below; dbText2 stays Nothing unless an
                                                            ' NR label is made.
                                                            Dim NRstring As String = ""
                                                            Dim dbText2 As DBText = Nothing
                                                            For Each ar As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow In attribrows
                                                                Dim value2 As String = ""
                                                                ' DBF column names are compared with the attribute
                                                                ' row's Pavadinimas, and only the first matching
                                                                ' column is read for record i; a missing column or a
                                                                ' NULL value leaves value2 empty.
                                                                For iField = 0 To nFieldCount
                                                                    If pszFieldName(iField) = ar.Pavadinimas Then
                                                                        ' The typed reader is chosen by the column's DBF
                                                                        ' type and its result is turned into a string, while
                                                                        ' an invalid type gives an empty value.
                                                                        Select Case panFieldType(iField)
                                                                            Case SHPDLL.DBFFieldType.FTDate
                                                                                If Not SHPDLL.DBFIsAttributeNULL(hDBF, i, iField) Then
                                                                                    value2 = SHPDLL.DBFReadDateAttribute(hDBF, i, iField)
                                                                                End If
                                                                                Exit Select
                                                                            Case SHPDLL.DBFFieldType.FTDouble
                                                                                If Not SHPDLL.DBFIsAttributeNULL(hDBF, i, iField) Then
                                                                                    value2 = SHPDLL.DBFReadDoubleAttribute(hDBF, i, iField)
                                                                                End If
                                                                                Exit Select
                                                                            Case SHPDLL.DBFFieldType.FTInteger
                                                                                If Not SHPDLL.DBFIsAttributeNULL(hDBF, i, iField) Then
                                                                                    value2 = SHPDLL.DBFReadIntegerAttribute(hDBF, i, iField)
                                                                                End If
                                                                                Exit Select
                                                                            Case SHPDLL.DBFFieldType.FTInvalid
                                                                                value2 = ""
                                                                                Exit Select
                                                                            Case SHPDLL.DBFFieldType.FTLogical
                                                                                If Not SHPDLL.DBFIsAttributeNULL(hDBF, i, iField) Then
                                                                                    value2 = SHPDLL.DBFReadLogicalAttribute(hDBF, i, iField)
                                                                                End If
                                                                                Exit Select
                                                                            Case SHPDLL.DBFFieldType.FTString
                                                                                If Not SHPDLL.DBFIsAttributeNULL(hDBF, i, iField) Then
                                                                                    value2 = SHPDLL.DBFReadStringAttribute(hDBF, i, iField)
                                                                                End If
                                                                                Exit Select
                                                                        End Select
                                                                        Exit For
                                                                    End If
                                                                Next

                                                                ' Empty values are not stored, so an entity never
                                                                ' gets an Xrecord, label or classifier pair for a
                                                                ' field that is absent or NULL.
                                                                If value2.Length > 0 Then
                                                                    Dim xRec2 As Xrecord
                                                                    ' GetAt throws when the key is missing, and the
                                                                    ' Catch then creates the Xrecord; an existing record
                                                                    ' is overwritten in place and a new one is added
                                                                    ' only once.
                                                                    Try
                                                                        xRec2 = acTrans2.GetObject(exdict.GetAt(ar.Pavadinimas), OpenMode.ForWrite)
                                                                        ' Tipo_ID from the attribute row is used as the
                                                                        ' TypedValue type code, while the value itself is
                                                                        ' always passed as a string.
                                                                        xRec2.Data = New ResultBuffer(New TypedValue(ar.Tipo_ID, value2))
                                                                    Catch
                                                                        xRec2 = New Xrecord
                                                                        xRec2.Data = New ResultBuffer(New TypedValue(ar.Tipo_ID, value2))
                                                                        exdict.SetAt(ar.Pavadinimas, xRec2)
                                                                        acTrans2.AddNewlyCreatedDBObject(xRec2, True)
                                                                    End Try
                                                                    ' A field named NR gets a text label in addition to
                                                                    ' its Xrecord.
                                                                    If ar.Pavadinimas = "NR" Then
                                                                        ' The entity and its label share one ZANR_UID; an
                                                                        ' existing UID is kept, and a new 32-character hex
                                                                        ' GUID is made only when none is stored.
                                                                        Dim zanr_uid3 As String = XrecordValdymas.Read_ZANR_UID(acTrans2, ent2)
                                                                        If zanr_uid3.Length = 0 Then
                                                                            zanr_uid3 = Guid.NewGuid.ToString("N")
                                                                            XrecordValdymas.Save_ZANR_UID(acTrans2, ent2, zanr_uid3)
                                                                        End If
                                                                        Dim acTextStyleTbl3 As TextStyleTable
                                                                        ' The text style table is opened for read and
                                                                        ' upgraded only when ZPDRIS_NR has to be added, so
                                                                        ' the style is created once per drawing.
                                                                        acTextStyleTbl3 = acTrans2.GetObject(acCurDb.TextStyleTableId, OpenMode.ForRead)
                                                                        If acTextStyleTbl3.Has("ZPDRIS_NR") = False Then
                                                                            Dim acTextStyleTblRec As New TextStyleTableRecord
                                                                            acTextStyleTblRec.Name = "ZPDRIS_NR"
                                                                            ' A TextSize of 0 leaves the height free, so each
                                                                            ' label's own Height applies.
                                                                            acTextStyleTblRec.TextSize = 0
                                                                            ' The style uses times.ttf from the system fonts
                                                                            ' folder when that file exists; otherwise the style
                                                                            ' is added with no font file set.
                                                                            Dim fontArialPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Fonts) & "\times.ttf"
                                                                            If My.Computer.FileSystem.FileExists(fontArialPath) Then
                                                                                acTextStyleTblRec.FileName = fontArialPath
                                                                            End If
                                                                            acTextStyleTbl3.UpgradeOpen()
                                                                            acTextStyleTbl3.Add(acTextStyleTblRec)
                                                                            acTrans2.AddNewlyCreatedDBObject(acTextStyleTblRec, True)
                                                                        End If

                                                                        dbText2 = New DBText()
                                                                        dbText2.SetDatabaseDefaults()
                                                                        Dim ext2 As Extents3d = ent2.GeometricExtents
                                                                        ' The label is placed at the centre of the entity's
                                                                        ' extents by adding half the vector from MaxPoint to
                                                                        ' MinPoint to MaxPoint; for example, extents (0,0)
                                                                        ' to (10,20) give v = (-5,-10) and a position of
                                                                        ' (5,10).
                                                                        Dim v As Vector3d = ext2.MaxPoint.GetVectorTo(ext2.MinPoint)
                                                                        v = v.DivideBy(2)
                                                                        Dim center3 As Point3d = ext2.MaxPoint.Add(v)
                                                                        dbText2.Position = center3
                                                                        dbText2.TextString = value2
                                                                        blkTblRec.AppendEntity(dbText2)
                                                                        ' The label height is four times mast, so labels
                                                                        ' scale with that value.
                                                                        dbText2.Height = mast * 4
                                                                        dbText2.Rotation = 0
                                                                        ' With BaseLeft justification the Position set above
                                                                        ' is used directly as the insertion point, so no
                                                                        ' alignment point is needed.
                                                                        dbText2.Justify = AttachmentPoint.BaseLeft
                                                                        dbText2.TextStyleId = acTextStyleTbl3("ZPDRIS_NR")
                                                                        acTrans2.AddNewlyCreatedDBObject(dbText2, True)
                                                                        ' Saving the entity's UID on the label ties the two
                                                                        ' together through the same value.
                                                                        XrecordValdymas.Save_ZANR_UID(acTrans2, dbText2, zanr_uid3)
                                                                    End If

                                                                    ' Only fields with a classifier other than "-" join
                                                                    ' NRstring, and only the text before the first ";"
                                                                    ' is used, so a field K holding "3;text" adds the
                                                                    ' pair K=3.
                                                                    If ar.IsKlasifikatoriusNull = False Then
                                                                        If Not ar.Klasifikatorius = "-" Then
                                                                            Dim Array As String() = value2.Split(CChar(";"))
                                                                            Dim newString As String
                                                                            If Array.Length > 0 Then
                                                                                newString = Array(0)
                                                                            Else
                                                                                newString = value2
                                                                            End If
                                                                            ' Pairs are joined with "&" in attribute-row order,
                                                                            ' giving for example A=3&B=x.
                                                                            If NRstring.Length = 0 Then
                                                                                NRstring = ar.Pavadinimas & "=" & newString
                                                                            Else
                                                                                NRstring = NRstring & "&" & ar.Pavadinimas & "=" & newString
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If

                                                            Next
                                                            ' Style rows are checked in order: a row's Salyga is
                                                            ' split on "&" and matches only if every condition
                                                            ' appears as a whole pair in NRstring, so "A=3&B=x"
                                                            ' matches "A=3&B=x&C=1" but not "A=3".
                                                            Dim savybesS As Boolean = False
                                                            Dim saveIndetas As Integer = -1
                                                            ' saveIndetas counts every visited row, so when the
                                                            ' loop exits on a match it holds that row's index;
                                                            ' rows with no condition are counted but can never
                                                            ' match.
                                                            For Each sv In savybes
                                                                saveIndetas = saveIndetas + 1

                                                                If sv.IsSalygaNull = False Then
                                                                    Dim salyga As String = sv.Salyga
                                                                    If salyga.Length > 0 Then
                                                                        Dim salygu As String() = salyga.Split(CChar("&"))
                                                                        savybesS = True
                                                                        For Each sal As String In salygu
                                                                            If NRstring.Split(CChar("&")).Contains(sal) = False Then
                                                                                savybesS = False
                                                                                Exit For
                                                                            End If
                                                                        Next
                                                                        ' The first matching row wins, and savybesS is True
                                                                        ' only after an exit here.
                                                                        If savybesS = True Then
                                                                            Exit For
                                                                        End If
                                                                    End If
                                                                End If
                                                            Next
                                                            ' Without a match the first style row is the
                                                            ' fallback; with no style rows at all the entity
                                                            ' keeps its layer defaults.
                                                            Dim savIrasas As ZKada_DbDataSet.ZPDRIS_EO_savybesRow = Nothing
                                                            If savybesS = True Then
                                                                savIrasas = savybes(saveIndetas)
                                                            ElseIf savybes.Length > 0 Then
                                                                savIrasas = savybes(0)
                                                            End If
                                                            If Not IsNothing(savIrasas) Then
                                                                If Not IsNothing(dbText2) Then
                                                                    dbText2.ColorIndex = savIrasas.Spalva
                                                                End If
                                                                ' The chosen row's colour, linetype, lineweight and
                                                                ' transparency override the ByLayer defaults on the
                                                                ' entity, and the colour also goes to the NR label.
                                                                ent2.ColorIndex = savIrasas.Spalva
                                                                AcadObjektuValdymas.SetLinetypeCurrent(savIrasas.Linijos_tipas)
                                                                ent2.Linetype = savIrasas.Linijos_tipas
                                                                ' Storis is cast to the LineWeight enum, whose
                                                                ' values are hundredths of a millimetre, so 25 means
                                                                ' 0.25 mm.
                                                                Dim lnwgth As LineWeight = savIrasas.Storis
                                                                ent2.LineWeight = lnwgth
                                                                ' Permatomumas is a percentage turned into alpha as
                                                                ' 255 × (100 − p) / 100: p = 70 gives 76.5, which
                                                                ' rounds to 76, and p = 0 gives an opaque 255 while
                                                                ' p = 100 gives 0; values outside 0 to 100 overflow
                                                                ' the CByte conversion.
                                                                ent2.Transparency = New Transparency(CByte(255 * (100 - savIrasas.Permatomumas) / 100))
                                                                If nShapeType = SHPDLL.ShapeType.Polygon Then
                                                                    ' For polygon files ENT holds only the hatch, so
                                                                    ' ent2 can be used as a Hatch here.
                                                                    Dim acHatch As Hatch = ent2
                                                                    ' A missing pattern name or "SOLID" gives a
                                                                    ' predefined solid fill; any other name is set as a
                                                                    ' custom pattern with its angle turned from degrees
                                                                    ' to radians (45 becomes about 0.785), its scale and
                                                                    ' a background colour.
                                                                    If savIrasas.IsStrichasNull = False Then
                                                                        If Not savIrasas.Strichas = "SOLID" Then
                                                                            acHatch.SetHatchPattern(HatchPatternType.CustomDefined, savIrasas.Strichas)
                                                                            acHatch.PatternAngle = ((Math.PI / 180) * savIrasas.Stricho_kampas)
                                                                            acHatch.PatternScale = savIrasas.Stricho_mastelis
                                                                            acHatch.BackgroundColor = Color.FromColorIndex(ColorMethod.ByAci, savIrasas.Stricho_uzpildo_spalva)
                                                                        Else
                                                                            acHatch.SetHatchPattern(HatchPatternType.PreDefined, savIrasas.Strichas)
                                                                        End If
                                                                    Else
                                                                        acHatch.SetHatchPattern(HatchPatternType.PreDefined, "SOLID")
                                                                    End If
                                                                    ' Boundary polylines receive the row's colour,
                                                                    ' linetype and lineweight but not its transparency.
                                                                    For Each pll In PL
                                                                        pll.ColorIndex = savIrasas.Spalva
                                                                        pll.Linetype = savIrasas.Linijos_tipas
                                                                        pll.LineWeight = savIrasas.Storis
                                                                    Next
                                                                End If
                                                            End If
                                                        Next
                                                        ' Only the first layer row with this name is used.
                                                        Exit For
                                                    End If
                                                Next
                                                shapeObject = Nothing
                                                ' Frees the native shape record; the coordinate and
                                                ' part arrays are managed copies, so they remain
                                                ' usable.
                                                SHPDLL.SHPDestroyObject(pointer)
                                            Next
                                            ' After a normal run the meter is stopped here and set
                                            ' to Nothing so the Finally does not stop it a second
                                            ' time.
                                            ProgresBar1.Stop()
                                            ProgresBar1.Dispose()
                                            ProgresBar1 = Nothing
                                        End If
                                        Finally
                                        ' This runs on success and on error alike: the meter is
                                        ' cleaned up only if still set, and both native handles
                                        ' are closed for each shapefile.
                                        If ProgresBar1 IsNot Nothing Then
                                            ProgresBar1.Stop()
                                            ProgresBar1.Dispose()
                                        End If
                                        SHPDLL.SHPClose(hSHP)
                                        If dbfExists = True Then
                                            SHPDLL.DBFClose(hDBF)
                                        End If
                                        End Try
                                    Else
                                        ' The message appears whenever either the .shx or the .dbf
                                        ' is missing; that shapefile is skipped and the remaining
                                        ' files are still processed.
                                        MsgBox("Nerastas " & SluoksniuPav & ".shx failas", vbOKOnly, "Klaida!")
                                    End If
                                End If

                            Next

                            ' The single commit after all files means the drawing receives either
                            ' every entity and Xrecord from this transaction or, if an exception
                            ' occurs, none of them.
                            acTrans2.Commit()
                        End Using
                        Finally
                        ' The folder is removed after the import, also when it fails.
                        If Directory.Exists(tempShp) = True Then
                            ' The delete is recursive because the folder still holds the extracted
                            ' files and any subfolders from the zip.
                            Directory.Delete(tempShp, True)
                        End If
                        End Try
                    End If
                End If
            Else
                ' Shown when no project type was set; it tells the user to run
                ' zkada_zpdris_projektas before importing.
                MsgBox("Brėžinyje nenustatytas ŽPDRIS projekto tipas. Naudok komandą 'zkada_zpdris_projektas'", vbInformation, "Pranešimas")
            End If
        End If
    End Sub

End Class

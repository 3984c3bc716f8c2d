' Three drawing commands, each doing nothing unless zkada_galioja is true. The first takes a
' picked boundary polyline on the layer from setting 1 and every matching polyline lying inside
' it. It erases earlier boundary dimensions, dimensions each segment longer than a user threshold,
' and lists the shorter ones in a table. The second reads shapefiles onto layers named after the
' files and turns points, polygons and polylines into DBPoints, solid hatches and polylines
' carrying the record fields as XData, all in one transaction. The third finds the orthophoto tile
' file for a picked point and inserts it as a raster image beneath the other model space entities.
Imports System.IO
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports ArcShapeFile

' The commands that only the BricsCAD copy (003) held: boundary segment lengths, shapefile import
' and the ORT10LT orthophoto tile.
Partial Public Class MyCommands
    Implements IExtensionApplication

    ''' <summary>
    ''' All drawing changes of this command happen in one transaction that is committed only at its
    ''' end, so an Exit Sub inside the Using block leaves the transaction uncommitted and drops
    ''' every change.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_zemes_sklypo_ribos_lauztes_atkarpu_ilgiai", CommandFlags.Modal)>
    Public Sub Zemes_sklypo_ribos_lauztes_atkarpu_ilgiai()
        If zkada_galioja Then
            RibosAtstTableStyle()
            Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim acCurDb As Database = acDoc.Database
            Dim acEd As Editor = acDoc.Editor
            Dim sklypo_ribos_blk As Polyline
            Dim ribos_lauztes_reiksmes As New ObjectIdCollection
            ' žemės sklypo ribos laužtės filtravimas:
            Dim sluoksnis As String = ZKadaDB.nustatymai.FindByID(1).Layer
            ' The filter keeps only LWPOLYLINE entities on the boundary layer whose Int16 code
            ' value is 1 or 129. The opening and closing AND/OR operators must stay paired, which
            ' is why the array has exactly eight slots.
            Dim acTypValBig(0 To 7) As TypedValue
            acTypValBig.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
            acTypValBig.SetValue(New TypedValue(DxfCode.LayerName, sluoksnis), 1)
            acTypValBig.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 2)
            acTypValBig.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 3)
            acTypValBig.SetValue(New TypedValue(DxfCode.Int16, 1), 4)
            acTypValBig.SetValue(New TypedValue(DxfCode.Int16, 129), 5)
            acTypValBig.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 6)
            acTypValBig.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 7)
            Dim acSelFtrBig As SelectionFilter = New SelectionFilter(acTypValBig)
            Dim acSSPrBig As PromptSelectionResult
            Dim acSSPoBig As PromptSelectionOptions = New PromptSelectionOptions()
            ' SingleOnly ends the prompt after the first pick, so the loop below normally sees one
            ' outer polyline.
            acSSPoBig.SingleOnly = True
            acSSPoBig.MessageForAdding = "Pasirink žemės sklypo ribos laužtę (išorinę, jeigu yra įsiterpusių sklypų):"
            acSSPrBig = acEd.GetSelection(acSSPoBig, acSelFtrBig)
            If acSSPrBig.Status <> PromptStatus.OK Then Exit Sub

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                'atrenkam sklypo ribos laužtę:
                For Each sklpobj As Autodesk.AutoCAD.EditorInput.SelectedObject In acSSPrBig.Value
                    If IsDBNull(sklpobj) Then
                    Else
                        sklypo_ribos_blk = acTrans.GetObject(sklpobj.ObjectId, OpenMode.ForRead)
                        ' If the outer polyline fails the rounding check, the helper shows the
                        ' given message and the command stops before anything is erased or drawn.
                        If Not AcadObjektuValdymas.yra_polyline_suapvalinta(sklypo_ribos_blk, "Žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!") Then Exit Sub
                        ribos_lauztes_reiksmes.Add(sklpobj.ObjectId)
                        'atrenkama kita ribos laužtės polilinija (jeigu yra įsiterpę sklypai)
                        Dim acSSPrSmall As PromptSelectionResult = acEd.SelectAll(acSelFtrBig)
                        ' SelectAll reuses the outer filter, so the candidates are every matching
                        ' polyline in the drawing, including the picked one, which the ObjectId
                        ' test skips.
                        If acSSPrSmall.Status = PromptStatus.OK Then
                            For Each objSmall As Autodesk.AutoCAD.EditorInput.SelectedObject In acSSPrSmall.Value
                                If objSmall.ObjectId <> sklypo_ribos_blk.ObjectId Then
                                    Dim blk_small As Polyline = acTrans.GetObject(objSmall.ObjectId, OpenMode.ForRead)
                                    ' patikrinam ar visos viršūnės pagrindinės ribos laužtės vidyje arba ribose
                                    Dim tinka As Boolean = True
                                    ' A candidate counts as an inner parcel only if
                                    ' IsPointInClosedPolyline returns true for every one of its
                                    ' vertices; a single vertex outside sets tinka to False and
                                    ' drops it. Nothing limits the depth, so polylines nested
                                    ' inside inner ones are included too.
                                    For ikt As Integer = 0 To blk_small.NumberOfVertices - 1
                                        Dim acPt3d As Point3d = blk_small.GetPoint3dAt(ikt)
                                        If IsPointInClosedPolyline(sklypo_ribos_blk, acPt3d) Then
                                        Else
                                            tinka = False
                                        End If
                                    Next
                                    If tinka Then
                                        ' An inner polyline failing the rounding check also ends
                                        ' the whole command, and its transaction is left
                                        ' uncommitted.
                                        If Not AcadObjektuValdymas.yra_polyline_suapvalinta(blk_small, "Įsiterpusio žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!") Then Exit Sub
                                        ribos_lauztes_reiksmes.Add(objSmall.ObjectId)
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next

                ' The value splits the segments: one strictly longer than it gets an aligned
                ' dimension, and any other goes to the table. With the default 0, every segment of
                ' nonzero length is dimensioned, and only zero-length segments from repeated
                ' vertices are listed.
                Dim acPdo As New PromptDoubleOptions("" & vbLf & "Įvesk minimalų plane užrašomą atkarpos ilgį (0 - visi ilgiai), kiti ilgiai į lentelę:")
                acPdo.DefaultValue = 0
                acPdo.AllowZero = True
                acPdo.AllowNegative = False
                Dim acPdr As PromptDoubleResult = acEd.GetDouble(acPdo)
                If acPdr.Status <> PromptStatus.OK Then
                    Exit Sub
                End If
                'paliekamus matavimus nuo gretimų taškų šalinam:
                Dim acTypVal(0 To 3) As TypedValue
                acTypVal.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
                acTypVal.SetValue(New TypedValue(DxfCode.LayerName, ZKadaDB.nustatymai.FindByID(7).Layer), 1)
                acTypVal.SetValue(New TypedValue(DxfCode.DimStyleName, "zkada_riba"), 2)
                acTypVal.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 3)
                Dim acSelFtr As SelectionFilter = New SelectionFilter(acTypVal)
                Dim acSSPr As PromptSelectionResult = acEd.SelectAll(acSelFtr)
                ' Every dimension with style zkada_riba on the layer from setting 7 is erased
                ' anywhere in the drawing, not only around this parcel, so running the command
                ' again replaces those dimensions instead of doubling them.
                If acSSPr.Status = PromptStatus.OK Then
                    Dim acSSet As SelectionSet = acSSPr.Value
                    For Each acSOmatav As Autodesk.AutoCAD.EditorInput.SelectedObject In acSSet
                        If Not IsDBNull(acSOmatav) Then
                            Dim matav As Autodesk.AutoCAD.DatabaseServices.Dimension = acTrans.GetObject(acSOmatav.ObjectId, OpenMode.ForWrite)
                            matav.Erase(True)
                        End If
                    Next
                End If
                Dim acPt3dReal As Point3d
                Dim pirmasPoint As Point3d
                Dim acPtr As Point3d
                Dim vek As Vector3d
                Dim vekilgis As Double
                Dim acBlkTblRec As BlockTableRecord
                ' New dimensions and the table go to the current space, unlike the shapefile
                ' import, which always writes to model space.
                acBlkTblRec = acTrans.GetObject(acCurDb.CurrentSpaceId, OpenMode.ForWrite)
                Dim i As Integer = 0
                ' Running number of the first vertex of the polyline being processed. It carries
                ' across polylines so labels stay unique: an outer polyline of 4 vertices uses 1
                ' to 4, and the next polyline starts at 5.
                Dim pirmo_arc_polilinijos_tsk_nr As Integer = 1
                Dim nelys As New List(Of RibosAtstumas)
                'piešiama su automatiniais matavimais ribos dalis:
                For Each ObjRIb As Object In ribos_lauztes_reiksmes
                    sklypo_ribos_blk = acTrans.GetObject(ObjRIb, OpenMode.ForRead)
                    'iš ciklo nuskaitomi polilinijos taškai ir braižomi matmenys:
                    For ikt As Integer = 0 To sklypo_ribos_blk.NumberOfVertices - 1
                        acPt3dReal = sklypo_ribos_blk.GetPoint3dAt(ikt)
                        'paskutinis kontūro taškas
                        If ikt < sklypo_ribos_blk.NumberOfVertices - 1 Then
                            pirmasPoint = sklypo_ribos_blk.GetPoint3dAt(ikt + 1)
                        Else
                            pirmasPoint = sklypo_ribos_blk.GetPoint3dAt(0)
                        End If
                        vekilgis = pirmasPoint.DistanceTo(acPt3dReal)
                        ' Since the threshold can't be negative, a zero-length segment never
                        ' passes this test, so the division by vek.Length below never divides by
                        ' zero.
                        If vekilgis > acPdr.Value Then
                            Dim acAliDim As New AlignedDimension()
                            acAliDim.SetDatabaseDefaults()
                            ' The dimension line is offset sideways from the segment. The vector
                            ' from the next vertex back to the current one is turned by -90° about
                            ' Z, made unit length and scaled by Dimtxt + mast * 1.5. For a segment
                            ' from (0,0) to (10,0), (-10,0,0) turns to (0,10,0) and becomes
                            ' (0,1,0), so the line point lies that distance above (10,0).
                            vek = pirmasPoint.GetVectorTo(acPt3dReal)
                            vek = vek.RotateBy(-Math.PI / 2, Vector3d.ZAxis)
                            vek = vek.DivideBy(vek.Length)
                            vek = vek.MultiplyBy(acAliDim.Dimtxt + mast * 1.5)

                            acPtr = pirmasPoint.Add(vek)
                            acAliDim.DimLinePoint = acPtr
                            acAliDim.XLine1Point = acPt3dReal
                            acAliDim.XLine2Point = pirmasPoint
                            acBlkTblRec.AppendEntity(acAliDim)
                            acTrans.AddNewlyCreatedDBObject(acAliDim, True)
                        Else
                            Dim nelydimas As RibosAtstumas
                            nelydimas = New RibosAtstumas
                            Dim gretimybe As String
                            ' Segments are named by running vertex numbers, and the closing one
                            ' wraps back to the polyline's first number. For example, a second
                            ' polyline of 3 vertices starting at 5 gives 5-6, 6-7 and 7-5.
                            If ikt < sklypo_ribos_blk.NumberOfVertices - 1 Then
                                gretimybe = CStr(ikt + pirmo_arc_polilinijos_tsk_nr) & "-" & CStr(ikt + pirmo_arc_polilinijos_tsk_nr + 1)
                            Else
                                gretimybe = CStr(ikt + pirmo_arc_polilinijos_tsk_nr) & "-" & CStr(pirmo_arc_polilinijos_tsk_nr)
                            End If
                            nelydimas.Gretimybe = gretimybe
                            ' Lengths get two decimals, a leading zero and no digit grouping, so
                            ' 0.456 becomes 0.46 (the decimal separator follows the current
                            ' culture).
                            Dim atst As String = FormatNumber(vekilgis, 2, TriState.True, TriState.UseDefault, TriState.False)
                            nelydimas.Atstumas = atst
                            nelys.Add(nelydimas)
                        End If
                    Next
                    ' Moves the numbering past this polyline's vertices so the next polyline
                    ' continues the sequence.
                    pirmo_arc_polilinijos_tsk_nr = pirmo_arc_polilinijos_tsk_nr + sklypo_ribos_blk.NumberOfVertices
                Next
                'nelydomi matmenys surašomi į lentelę:
                If nelys.Count > 0 Then
                    ' The table is made only when some segment was left out. Cancelling this point
                    ' prompt skips the table, but the erasures and new dimensions are still
                    ' committed below.
                    Dim acPoo As New PromptPointOptions("" & vbLf & "Rodyk lentelės vietą:")
                    acPoo.AllowNone = False
                    Dim acPor As PromptPointResult = acEd.GetPoint(acPoo)
                    If acPor.Status = PromptStatus.OK Then
                        ' The table gets layer 0, linetype ByLayer, lineweight 0.15 and colour
                        ' index 256, set explicitly instead of taken from the current settings.
                        Dim acTable As New Table()
                        acTable.SetDatabaseDefaults()
                        acTable.Layer = "0" ' Default is "0"
                        acTable.Linetype = "ByLayer" ' Default is "ByLayer"
                        acTable.LineWeight = LineWeight.LineWeight015
                        acTable.ColorIndex = "256"
                        ' The location may now be modified exactly like any BlockTableReference:
                        acTable.Position = acPor.Value
                        ' Easy to set column widths
                        acTable.Columns(0).Width = 15.0

                        ' We need two columns and as many rows as matches our data
                        acTable.InsertColumns(0, 15.0, 1)
                        ' After these inserts, row 0 becomes the merged title across both columns
                        ' of width 15 and row 1 the header, so data rows start at index 2.
                        acTable.InsertRows(0, 5.33, 1)

                        ' The first row is for the title: merge together its cells to display 
                        ' text across both columns
                        Dim acCellRange As CellRange = Autodesk.AutoCAD.DatabaseServices.CellRange.Create(acTable, 0, 0, 0, 1)
                        acTable.MergeCells(acCellRange)
                        acTable.Cells(0, 0).TextString = "Plane neužrašyti linijų ilgiai"
                        ' Here we will add row contents
                        acTable.Cells(1, 0).TextString = "linija"
                        acTable.Cells(1, 1).TextString = "ilgis, m"
                        ' i starts at 0 and grows by one per entry, so entry k (counting from 1)
                        ' is inserted and filled at row k + 1; three entries fill rows 2, 3 and 4.
                        For Each irasas As RibosAtstumas In nelys
                            i = i + 1
                            ' Add a new row below our header
                            acTable.InsertRows(i + 1, 5.33, 1)
                            ' As we're in a loop adding a new row every time, we'll need to
                            ' increment the row index every time - ensuring we
                            ' leave the title row and heading row well alone!
                            acTable.Cells(i + 1, 0).TextString = irasas.Gretimybe
                            acTable.Cells(i + 1, 1).TextString = irasas.Atstumas
                        Next
                        acBlkTblRec.AppendEntity(acTable)
                        acTrans.AddNewlyCreatedDBObject(acTable, True)
                    End If
                End If

                ' The commit keeps the erasures, dimensions and table together; it is reached only
                ' when no earlier Exit Sub left the block.
                acTrans.Commit()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Several files can be chosen. All of them are drawn inside one transaction, so the entities
    ''' from every file appear together at Commit.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_shp_importas", CommandFlags.Modal)>
    Public Sub ImportShpapeFiles()
        If Not zkada_galioja Then Return
        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database
        Try
            Dim ofdialog As New System.Windows.Forms.OpenFileDialog With {
                    .CheckFileExists = True,
                    .Filter = "ESRI Shapefile (*.shp)|*.shp",
                    .Title = "Nurodyk SHP rinkmeną (-as) (importas gali užtrukti keletą minučių)",
                    .Multiselect = True
                }
            If ofdialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Using tr As Transaction = db.TransactionManager.StartTransaction
                    Dim blkTb As BlockTable = tr.GetObject(db.BlockTableId, OpenMode.ForRead)
                    ' Shapefile geometry always goes to model space, whatever space is current.
                    Dim blkTblRc As BlockTableRecord = tr.GetObject(blkTb(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    For Each daFile As String In ofdialog.FileNames

                        ' The layer name is the file name without folder or extension, e.g.
                        ' C:\data\keliai.shp gives the layer keliai.
                        Dim sLayer As String = Path.GetFileNameWithoutExtension(daFile)
                        Dim X As Integer, tsr As Boolean, reikia As Boolean, reikia2 As Boolean, I As Integer, XX As Integer
                        Dim balas_nr As Double
                        Dim zetas As String, zinute As String, tipas As String
                        Using shape As New ArcShapeFile.ShapeFile
                            shape.Open(daFile, True)
                            ' A shapefile with no records is skipped entirely: its layer is
                            ' neither created nor made current.
                            If shape.RecordCount > 0 Then
                                ' Colour, linetype and lineweight are set to ByLayer so that
                                ' entities built with SetDatabaseDefaults below take the new
                                ' layer's properties. Hatches set their own colour explicitly.
                                AcadObjektuValdymas.SetLayerCurrent(sLayer, 7, "continuous", -3, True, True, True, "")
                                AcadObjektuValdymas.SetLinetypeCurrent("bylayer")
                                db.Cecolor = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, 256)
                                db.Celweight = LineWeight.ByLayer
                                ' Only point, polygon, polygon-Z and polyline types are handled. A
                                ' file of another type gets its layer made current but no
                                ' entities, and all handled geometry is placed at Z 0.
                                Select Case shape.ShapeType
                                    Case eShapeType.stPOINT
                                        Dim pr As New ProgressMeter()
                                        pr.SetLimit(shape.RecordCount)
                                        pr.Start("Importuojami taškai iš " & sLayer & ".shp:")
                                        ' Records are read in order, with MoveNext at the end of
                                        ' each pass, so Vertices and Fields always belong to the
                                        ' current record. A point record uses only its first
                                        ' vertex.
                                        For X = 0 To shape.RecordCount - 1
                                            zetas = ""
                                            pr.MeterProgress()
                                            Dim dbPoint As New DBPoint()
                                            dbPoint.SetDatabaseDefaults()
                                            dbPoint.Position = New Point3d(shape.Vertices(0).X_Cord, shape.Vertices(0).Y_Cord, 0)
                                            For I = 0 To shape.Fields.Count - 1
                                                ' Each field becomes one XData entry named after the
                                                ' field, and a missing value is stored as an empty
                                                ' string.
                                                zetas = shape.Fields(I).Value
                                                If IsNothing(zetas) Then zetas = ""
                                                AcadObjektuValdymas.IrasykXData(dbPoint, shape.Fields(I).Name, zetas)
                                            Next
                                            blkTblRc.AppendEntity(dbPoint)
                                            tr.AddNewlyCreatedDBObject(dbPoint, True)
                                            shape.MoveNext()
                                        Next
                                        pr.Stop()
                                        pr.Dispose()
                                    Case eShapeType.stPOLYGON, eShapeType.stPOLYGONZ
                                        Dim iBalas As Integer, iObjectId As Integer, iIdU As Integer
                                        Dim iMuKod As Integer, iGirKod As Integer, iKvNr As Integer, iSklNr As Integer, iMzVert As Integer, iTurVert As Integer
                                        Dim pr As New ProgressMeter()
                                        pr.SetLimit(shape.RecordCount)
                                        pr.Start("Importuojami poligonai iš " & sLayer & ".shp:")
                                        For X = 0 To shape.RecordCount - 1
                                            pr.MeterProgress()
                                            Dim oHatch As New Hatch()
                                            oHatch.SetHatchPattern(HatchPatternType.PreDefined, "SOLID")
                                            oHatch.ColorIndex = 7
                                            ' 30 * 255 / 100 is 76.5, and CByte rounds halves to
                                            ' even, so the transparency byte is 76.
                                            oHatch.Transparency = New Autodesk.AutoCAD.Colors.Transparency(CByte(30 * 255 / 100))
                                            blkTblRc.AppendEntity(oHatch)
                                            tr.AddNewlyCreatedDBObject(oHatch, True)
                                            ' Each part gives one polyline loop of straight edges
                                            ' (bulge 0), from vertex Begins to Ends inclusive, so
                                            ' a record with several rings becomes one hatch with
                                            ' several loops.
                                            For Each prt As ArcShapeFile.Part In shape.Parts
                                                Dim hatchboundary As New HatchLoop(HatchLoopTypes.Polyline)
                                                For XX = prt.Begins To prt.Ends
                                                    Dim pt As New BulgeVertex(New Point2d(shape.Vertices(XX).X_Cord, shape.Vertices(XX).Y_Cord), 0)
                                                    hatchboundary.Polyline.Add(pt)
                                                Next
                                                oHatch.AppendLoop(hatchboundary)
                                            Next
                                            reikia = False
                                            iBalas = -1 : iObjectId = -1 : iIdU = -1
                                            reikia2 = False
                                            iMuKod = -1 : iGirKod = -1 : iKvNr = -1 : iSklNr = -1 : iMzVert = -1 : iTurVert = -1
                                            tsr = True
                                            ' Field positions are looked up again for every
                                            ' record, and -1 marks a field that is missing. When a
                                            ' file has both OBJECTID and ID_U, ID_U's value is the
                                            ' one written, because it is assigned second.
                                            For I = 0 To shape.Fields.Count - 1
                                                If shape.Fields(I).Name = "BALAS" Then iBalas = I
                                                If shape.Fields(I).Name = "OBJECTID" Then iObjectId = I
                                                If shape.Fields(I).Name = "ID_U" Then iIdU = I
                                                If shape.Fields(I).Name = "mu_kod" Then iMuKod = I
                                                If shape.Fields(I).Name = "gir_kod" Then iGirKod = I
                                                If shape.Fields(I).Name = "kv_nr" Then iKvNr = I
                                                If shape.Fields(I).Name = "skl_nr" Then iSklNr = I
                                                If shape.Fields(I).Name = "MZ_VERT" Then
                                                    iMzVert = I
                                                    ' tsr stays True only while neither value field has
                                                    ' the double type; it selects the divide-by-100
                                                    ' formatting below.
                                                    If shape.Fields(I).Type = eFieldType.ftDOUBLE Then tsr = False
                                                End If
                                                If shape.Fields(I).Name = "TUR_VERT" Then
                                                    iTurVert = I
                                                    If shape.Fields(I).Type = eFieldType.ftDOUBLE Then tsr = False
                                                End If
                                            Next
                                            ' The two field sets are tested independently, so one
                                            ' record can get both groups of XData. Only a record
                                            ' matching neither set has all its fields copied as
                                            ' they are.
                                            If iBalas >= 0 And (iObjectId >= 0 Or iIdU >= 0) Then reikia = True
                                            If iMuKod >= 0 And iGirKod >= 0 And iKvNr >= 0 And iSklNr >= 0 And iMzVert >= 0 And iTurVert >= 0 Then reikia2 = True
                                            tipas = ""
                                            zinute = ""
                                            zetas = ""
                                            If reikia Then
                                                ' The identifier is stored under the XData name
                                                ' OBJECTID, whichever of the two fields supplied it.
                                                zetas = "OBJECTID"
                                                If iObjectId >= 0 Then zinute = shape.Fields(iObjectId).Value
                                                If iIdU >= 0 Then zinute = shape.Fields(iIdU).Value
                                                AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                zinute = shape.Fields(iBalas).Value
                                                zetas = "BALAS"
                                                AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                ' BALAS is converted from its text to Double. The
                                                ' value -1 and the bands from 0.01 to 100 pick a
                                                ' colour, e.g. 35 falls in 32.01 to 37 and gives 40.
                                                ' Any other value, such as 0, 22.005 or 150, keeps
                                                ' colour 7.
                                                balas_nr = zinute
                                                If balas_nr = -1 Then
                                                    oHatch.ColorIndex = 120
                                                ElseIf balas_nr >= 0.01 AndAlso balas_nr <= 22 Then
                                                    oHatch.ColorIndex = 51
                                                ElseIf balas_nr >= 22.01 AndAlso balas_nr <= 27 Then
                                                    oHatch.ColorIndex = 50
                                                ElseIf balas_nr >= 27.01 AndAlso balas_nr <= 32 Then
                                                    oHatch.ColorIndex = 41
                                                ElseIf balas_nr >= 32.01 AndAlso balas_nr <= 37 Then
                                                    oHatch.ColorIndex = 40
                                                ElseIf balas_nr >= 37.01 AndAlso balas_nr <= 42 Then
                                                    oHatch.ColorIndex = 21
                                                ElseIf balas_nr >= 42.01 AndAlso balas_nr <= 47 Then
                                                    oHatch.ColorIndex = 11
                                                ElseIf balas_nr >= 47.01 AndAlso balas_nr <= 52 Then
                                                    oHatch.ColorIndex = 20
                                                ElseIf balas_nr >= 52.01 AndAlso balas_nr <= 57 Then
                                                    oHatch.ColorIndex = 231
                                                ElseIf balas_nr >= 57.01 AndAlso balas_nr <= 62 Then
                                                    oHatch.ColorIndex = 220
                                                ElseIf balas_nr >= 62.01 AndAlso balas_nr <= 67 Then
                                                    oHatch.ColorIndex = 191
                                                ElseIf balas_nr >= 67.01 AndAlso balas_nr <= 100 Then
                                                    oHatch.ColorIndex = 6
                                                End If
                                            End If
                                            If reikia2 Then
                                                zinute = shape.Fields(iMuKod).Value
                                                zetas = "MU_KOD"
                                                AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                zinute = shape.Fields(iGirKod).Value
                                                zetas = "GIR_KOD"
                                                AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                zinute = shape.Fields(iKvNr).Value
                                                zetas = "KV_NR"
                                                AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                zinute = shape.Fields(iSklNr).Value
                                                zetas = "SKL_NR"
                                                AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                ' When the field is not a double, its value is
                                                ' divided by 100 and written with two decimals, no
                                                ' leading zero and no grouping: 12345 gives 123.45,
                                                ' and 50 gives .50.
                                                If tsr Then
                                                    zinute = FormatNumber(CDbl(shape.Fields(iMzVert).Value) / 100, 2, TriState.False, TriState.False, TriState.False)
                                                Else
                                                    ' Double fields are turned to text, and commas are
                                                    ' replaced with dots before formatting to two
                                                    ' decimals.
                                                    zinute = FormatNumber(CStr(shape.Fields(iMzVert).Value).Replace(",", "."), 2, TriState.False, TriState.False, TriState.False)
                                                End If
                                                zetas = "MZ_VERT"
                                                AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                If tsr Then
                                                    zinute = FormatNumber(CDbl(shape.Fields(iTurVert).Value) / 100, 2, TriState.False, TriState.False, TriState.False)
                                                Else
                                                    zinute = FormatNumber(CStr(shape.Fields(iTurVert).Value).Replace(",", "."), 2, TriState.False, TriState.False, TriState.False)
                                                End If
                                                zetas = "TUR_VERT"
                                                AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)

                                            End If
                                            ' In the generic case, the MATA_TIP field picks the
                                            ' colour: "1" gives colour 1, "2" gives colour 4, and
                                            ' any other value keeps colour 7.
                                            If Not reikia And Not reikia2 Then
                                                For I = 0 To shape.Fields.Count - 1
                                                    zetas = shape.Fields(I).Name
                                                    zinute = shape.Fields(I).Value
                                                    If IsNothing(zinute) Then zinute = ""
                                                    AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                    If zetas = "MATA_TIP" Then tipas = zinute
                                                Next
                                                If tipas = "1" Then
                                                    oHatch.ColorIndex = 1
                                                ElseIf tipas = "2" Then
                                                    oHatch.ColorIndex = 4
                                                End If
                                            End If
                                            shape.MoveNext()
                                        Next
                                        pr.Stop()
                                        pr.Dispose()
                                    Case eShapeType.stPOLYLINE
                                        Dim pr As New ProgressMeter()
                                        pr.SetLimit(shape.RecordCount)
                                        pr.Start("Importuojamos linijos iš " & sLayer & ".shp:")
                                        ' Each part of a record becomes its own polyline carrying
                                        ' all the record's fields, so a multi-part record yields
                                        ' several polylines with identical XData. plId numbers the
                                        ' vertices from 0.
                                        For X = 0 To shape.RecordCount - 1
                                            zetas = ""
                                            pr.MeterProgress()
                                            For Each prt As ArcShapeFile.Part In shape.Parts
                                                Dim pl As New Polyline()
                                                pl.SetDatabaseDefaults()
                                                Dim plId As Int32 = -1
                                                Dim pt As Point2d
                                                For XX = prt.Begins To prt.Ends
                                                    pt = New Point2d(shape.Vertices(XX).X_Cord, shape.Vertices(XX).Y_Cord)
                                                    plId += 1
                                                    pl.AddVertexAt(plId, pt, 0.0, 0.0, 0.0)
                                                Next
                                                For I = 0 To shape.Fields.Count - 1
                                                    zetas = shape.Fields(I).Value
                                                    If IsNothing(zetas) Then zetas = ""
                                                    AcadObjektuValdymas.IrasykXData(pl, shape.Fields(I).Name, zetas)
                                                Next
                                                blkTblRc.AppendEntity(pl)
                                                tr.AddNewlyCreatedDBObject(pl, True)
                                            Next
                                            shape.MoveNext()
                                        Next
                                        pr.Stop()
                                        pr.Dispose()
                                End Select
                            End If
                        End Using
                    Next
                    ' The single commit comes after every file is read, so nothing from any file
                    ' is kept unless all files finish.
                    tr.Commit()
                End Using
            End If
        Catch ex As SystemException
            ' Only SystemException is caught here. When one ends the import before Commit, the
            ' transaction is disposed uncommitted, and no entity from any chosen file remains.
            MsgBox("SHP importo klaida:" & vbLf & ex.Message, MsgBoxStyle.Critical, "Klaida!")
        End Try

    End Sub

    ''' <summary>
    ''' Įterpia į braižinį ortofoto vaizdą ZKadaDB.nustatymai.FindByID(22)
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_ort10lt", Nothing)>
    Public Sub Ort10lt()
        If zkada_galioja Then
            ' The Layer column of setting 22 holds a full path used as a template. Its folder is
            ' where tiles are searched, and its file name supplies the extension and the separator
            ' between the tile indices.
            Dim ort10lt_adresas As String = ZKadaDB.nustatymai.FindByID(22).Layer
            ZKadaDB.nustatymai.FindByID(23)
            Dim ORTKatalogas As String = System.IO.Path.GetDirectoryName(ort10lt_adresas)
            Dim ORTRinkmena As String = System.IO.Path.GetFileName(ort10lt_adresas)
            If My.Computer.FileSystem.DirectoryExists(ORTKatalogas) Then
                Dim kadDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
                Dim edKad As Autodesk.AutoCAD.EditorInput.Editor = kadDoc.Editor
                Dim dbKad As Autodesk.AutoCAD.DatabaseServices.Database = kadDoc.Database
                Dim orpt As New Autodesk.AutoCAD.EditorInput.PromptPointOptions(vbLf & "Rodyk tašką, kur įkelti ORT10LT:")
                Dim pKadRes As Autodesk.AutoCAD.EditorInput.PromptPointResult

                orpt.AllowNone = True
                pKadRes = edKad.GetPoint(orpt)

                If pKadRes.Status <> Autodesk.AutoCAD.EditorInput.PromptStatus.OK Then
                    Exit Sub
                Else
                    Dim ptr As Point3d = pKadRes.Value
                    ' Planset receives Y before X together with "10000". The first two and last
                    ' two characters of its result are used as the tile indices.
                    Dim shx As String = funkcijos.Planset(ptr.Y, ptr.X, "10000")
                    Dim ext As String = "sid"
                    Dim XO As String = "_"

                    ' The template name decides the extension and the separator. "ab_cd.sid" gives
                    ' ext "sid" and XO "_" (its third character), a four-character base name gives
                    ' no separator, and any other length keeps "_". A template without a dot keeps
                    ' "sid" and "_".
                    Dim splitfilename As String() = ORTRinkmena.Split("."c)
                    If splitfilename.Length > 1 Then
                        ext = splitfilename(1)
                        If splitfilename(0).Length = 5 Then
                            XO = Mid(splitfilename(0), 3, 1)
                        ElseIf splitfilename(0).Length = 4 Then
                            XO = ""
                        End If
                    End If
                    Dim planesx As String = Left(shx, 2)
                    Dim planesy As String = Right(shx, 2)

                    ' With indices "12" and "34" and separator "_", the tile name is 12_34 and the
                    ' file looked for is the template folder plus \12_34.sid.
                    Dim rasterImageFileName_shp As String = planesx & XO & planesy
                    Dim rasterImageFullFileName As String = ORTKatalogas & "\" & rasterImageFileName_shp & "." & ext
                    If My.Computer.FileSystem.FileExists(rasterImageFullFileName) Then
                        AcadObjektuValdymas.Braizymo_Nust_pagalDB(23)

                        Dim InsertRasterImage As Autodesk.AutoCAD.DatabaseServices.RasterImageDef

                        Dim InsertRasterImageObjectId As Autodesk.AutoCAD.DatabaseServices.ObjectId

                        Dim insertrasDefCreated As Boolean = False
                        Using myTransaction As Transaction = dbKad.TransactionManager.StartTransaction ' naudotis Autodesk.AutoCAD.DatabaseServices
                            Try

                                Dim imageDictId As Autodesk.AutoCAD.DatabaseServices.ObjectId =
Autodesk.AutoCAD.DatabaseServices.RasterImageDef.GetImageDictionary(dbKad)
                                If (imageDictId.IsNull) Then
                                    imageDictId =
Autodesk.AutoCAD.DatabaseServices.RasterImageDef.CreateImageDictionary(dbKad)
                                End If

                                Dim imageDict As DBDictionary =
myTransaction.GetObject(imageDictId, OpenMode.ForRead)
                                ' The image dictionary key is the tile name without extension, so
                                ' inserting the same tile again reuses its definition and reloads
                                ' it if it is unloaded.
                                If (imageDict.Contains(rasterImageFileName_shp)) Then
                                    InsertRasterImageObjectId = imageDict.GetAt(rasterImageFileName_shp)
                                    InsertRasterImage = myTransaction.GetObject(InsertRasterImageObjectId, OpenMode.ForWrite)
                                    If (Not InsertRasterImage.IsLoaded) Then
                                        InsertRasterImage.Load()
                                    End If
                                Else
                                    InsertRasterImage = New RasterImageDef()
                                    InsertRasterImage.SourceFileName = rasterImageFullFileName
                                    imageDict.UpgradeOpen()
                                    InsertRasterImageObjectId = imageDict.SetAt(rasterImageFileName_shp, InsertRasterImage)
                                    myTransaction.AddNewlyCreatedDBObject(InsertRasterImage, True)
                                    InsertRasterImage.Load()
                                    insertrasDefCreated = True

                                End If

                                Dim insertRasterImageSet As New RasterImage()
                                insertRasterImageSet.SetDatabaseDefaults()
                                insertRasterImageSet.ImageDefId = InsertRasterImageObjectId

                                ' The u and v vectors of length 5000 make the image 5000 by 5000
                                ' drawing units whatever its pixel size, with its lower-left
                                ' corner at the computed origin.
                                Dim uOrientation As New Vector3d(5000, 0, 0)
                                Dim vOrientation As New Vector3d(0, 5000, 0)

                                Dim planesx_D As Integer = CInt(planesx)
                                Dim planesy_D As Integer = CInt(planesy)
                                ' Indices 12 and 34 give the origin (260000, 6070000). CInt throws
                                ' on non-numeric index text, which the Catch below reports.
                                Dim originX As Double = Fix(planesx_D * 5000 + 200000)
                                Dim originY As Double = Fix(planesy_D * 5000 + 5900000)
                                Dim orientation As New CoordinateSystem3d(New Point3d(originX, originY, 0), uOrientation, vOrientation)

                                insertRasterImageSet.Orientation = orientation
                                insertRasterImageSet.ImageTransparency = False
                                insertRasterImageSet.ShowImage = True

                                Dim acBlkTbl As BlockTable
                                acBlkTbl = myTransaction.GetObject(dbKad.BlockTableId, OpenMode.ForRead)

                                Dim acBlkTblRec As BlockTableRecord
                                acBlkTblRec = myTransaction.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                                acBlkTblRec.AppendEntity(insertRasterImageSet)

                                myTransaction.AddNewlyCreatedDBObject(insertRasterImageSet, True)
                                ' The image is tied to its definition only after both are in the
                                ' database and the transaction.
                                insertRasterImageSet.AssociateRasterDef(InsertRasterImage)
                                If (insertrasDefCreated) Then
                                    InsertRasterImage.Dispose()
                                End If

                                Dim dot As Autodesk.AutoCAD.DatabaseServices.DrawOrderTable

                                dot = myTransaction.GetObject(acBlkTblRec.DrawOrderTableId, OpenMode.ForWrite)
                                Dim acObjIdColl As New Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
                                acObjIdColl.Add(insertRasterImageSet.ObjectId)
                                ' Moving the image to the bottom of the model space draw order
                                ' keeps it beneath all existing drawing entities.
                                dot.MoveToBottom(acObjIdColl)

                            Catch ex As System.Exception
                                ' An error here is only reported, and the Commit that follows
                                ' still keeps whatever was added before the failure.
                                MsgBox("Įvyko ORT10LT įkėlimo klaida" & vbLf & ex.Message, MsgBoxStyle.Critical, "Klaida!")
                            End Try
                            myTransaction.Commit()
                        End Using
                    Else
                        ' No image is inserted when the tile file for the picked point is missing;
                        ' the full path looked for is shown to the user.
                        MsgBox("Nerasta ORT10LT rinkmena - " & rasterImageFullFileName, MsgBoxStyle.Critical, "Klaida!")
                        Exit Sub
                    End If
                End If
            Else
                ' The message tells the user to correct the path in the drawing settings row whose
                ' Layer column holds it.
                MsgBox("Neteisingas ORT10LT adresas" & " - " & ORTKatalogas & vbLf & "Braižymo nustatymų eilutėje 'ORT10LT adresas' stulpelyje 'Sluoksnio vardas' įrašykite teisingą adresą.", MsgBoxStyle.Critical, "Klaida!")
                Exit Sub
            End If
        End If
    End Sub   'Ort10Lt

End Class

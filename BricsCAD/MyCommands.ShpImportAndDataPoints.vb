' Provides two drawing commands for land-parcel data. The first imports one or more ESRI
' shapefiles into model space within a single transaction: each file gets a layer named after it,
' and its records become points, solid hatches or lightweight polylines. The values from each
' record's attribute table are stored as XData on the entities it creates. The second command
' reads XData from selected hatches or closed polylines and inserts a data block at the centre of
' each entity's extents. If nothing is selected, it prompts for the seven values and a point
' instead. Both commands use the shared AcadObjektuValdymas helpers for layers, XData and block
' insertion.
Imports Teigha.Runtime
Imports System.Text
Imports System.Data.OleDb
Imports System.Environment
Imports System.IO
Imports Bricscad.Windows
Imports Bricscad.ApplicationServices
Imports Bricscad.EditorInput
Imports Teigha
Imports Teigha.Geometry
Imports Teigha.Colors
Imports Teigha.DatabaseServices
Imports Teigha.BoundaryRepresentation
Imports BricscadGeometry = Bricscad.Geometry
Imports BricscadDb = Bricscad.DatabaseServices
Imports Bricscad.Runtime
Imports ZKADA.AcadCodeProject
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports clipper_library
Imports ArcShapeFile
Partial Public Class MyCommands
    Implements Teigha.Runtime.IExtensionApplication



    ''' <summary>
    ''' Modal command that lets the user pick several .shp files and converts every record of each
    ''' file into drawing entities on a layer named after the file.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_shp_importas", CommandFlags.Modal)>
    Public Sub ImportShpapeFiles()
        ' The command does nothing at all unless zkada_galioja is true.
        If Not zkada_galioja Then Return
        Dim doc As Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database
        Try
            ' CheckFileExists rejects names that do not exist, and Multiselect lets one run import
            ' several shapefiles in one go.
            Dim ofdialog As New System.Windows.Forms.OpenFileDialog With {
                    .CheckFileExists = True,
                    .Filter = "ESRI Shapefile (*.shp)|*.shp",
                    .Title = "Nurodyk SHP rinkmeną (-as) (importas gali užtrukti keletą minučių)",
                    .Multiselect = True
                }
            If ofdialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' One transaction covers all selected files. An exception in any file skips
                ' Commit, so the disposed transaction rolls back everything, including entities
                ' already built from earlier files.
                Using tr As Transaction = db.TransactionManager.StartTransaction
                    Dim blkTb As BlockTable = tr.GetObject(db.BlockTableId, OpenMode.ForRead)
                    Dim blkTblRc As BlockTableRecord = tr.GetObject(blkTb(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    ' Every file is processed independently. Files with zero records, or with a
                    ' shape type other than point, polygon, polygonZ or polyline, add nothing to
                    ' the drawing.
                    For Each daFile As String In ofdialog.FileNames

                        ' The file name without its extension, for example "parcels" from
                        ' "C:\data\parcels.shp", becomes the layer name and is used in the
                        ' progress messages.
                        Dim sLayer As String = Path.GetFileNameWithoutExtension(daFile)
                        Dim X As Integer, tsr As Boolean, reikia As Boolean, reikia2 As Boolean, I As Integer, XX As Integer
                        Dim balas_nr As Double
                        Dim zetas As String, zinute As String, tipas As String
                        ' The Using block closes the shapefile even when an exception leaves the
                        ' loop early.
                        Using shape As New ArcShapeFile.ShapeFile
                            shape.Open(daFile, True)
                            If shape.RecordCount > 0 Then
                                ' The layer is only made current when the file has records, so
                                ' empty shapefiles create no layer.
                                AcadObjektuValdymas.SetLayerCurrent(sLayer, 7, "continuous", -3, True, True, True, "")
                                AcadObjektuValdymas.SetLinetypeCurrent("bylayer")
                                ' ACI 256 means ByLayer. Together with the ByLayer linetype and
                                ' lineweight, new entities take their appearance from the file's
                                ' layer unless a colour is set explicitly later.
                                db.Cecolor = Teigha.Colors.Color.FromColorIndex(Teigha.Colors.ColorMethod.ByAci, 256)
                                db.Celweight = LineWeight.ByLayer
                                Select Case shape.ShapeType
                                    Case eShapeType.stPOINT
                                        Dim pr As New ProgressMeter()
                                        pr.SetLimit(shape.RecordCount)
                                        pr.Start("Importuojami taškai iš " & sLayer & ".shp:")
                                        ' Records are read sequentially: the loop index counts
                                        ' records, and MoveNext at the end of each pass advances
                                        ' the shapefile's current record.
                                        For X = 0 To shape.RecordCount - 1
                                            zetas = ""
                                            pr.MeterProgress()
                                            Dim dbPoint As New DBPoint()
                                            dbPoint.SetDatabaseDefaults()
                                            ' The point is placed at the vertex's X and Y with Z
                                            ' forced to 0, so any elevation in the source is
                                            ' dropped.
                                            dbPoint.Position = New Point3d(shape.Vertices(X).X_Cord, shape.Vertices(X).Y_Cord, 0)
                                            ' Every attribute field is written as an XData entry
                                            ' named after the field. A missing value becomes an
                                            ' empty string, so every point carries the same set of
                                            ' field names.
                                            For I = 0 To shape.Fields.Count - 1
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
                                    ' Polygon records become solid hatches, one hatch per record,
                                    ' with each ring of the record becoming one boundary loop.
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
                                            ' The transparency alpha is 30 percent of 255, which
                                            ' is 76.5 before conversion to the byte the
                                            ' Transparency constructor takes.
                                            oHatch.Transparency = New Teigha.Colors.Transparency(30 * 255 / 100)
                                            blkTblRc.AppendEntity(oHatch)
                                            tr.AddNewlyCreatedDBObject(oHatch, True)
                                            ' Each part's vertices run from Begins to Ends
                                            ' inclusive and are added with bulge 0, so every loop
                                            ' is built from straight segments only.
                                            For Each prt As ArcShapeFile.Part In shape.Parts
                                                Dim hatchboundary As New HatchLoop(HatchLoopTypes.Polyline)
                                                For XX = prt.Begins To prt.Ends
                                                    Dim pt As New BulgeVertex(New Point2d(shape.Vertices(XX).X_Cord, shape.Vertices(XX).Y_Cord), 0)
                                                    hatchboundary.Polyline.Add(pt)
                                                Next
                                                oHatch.AppendLoop(hatchboundary)
                                            Next
                                            ' The flags and field indices are reset for every
                                            ' record. A field absent from the table therefore
                                            ' keeps index -1, and the later checks treat -1 as
                                            ' "not present".
                                            reikia = False
                                            iBalas = -1 : iObjectId = -1 : iIdU = -1
                                            reikia2 = False
                                            iMuKod = -1 : iGirKod = -1 : iKvNr = -1 : iSklNr = -1 : iMzVert = -1 : iTurVert = -1
                                            ' tsr starts true and is cleared if MZ_VERT or
                                            ' TUR_VERT is a double field. This decides below
                                            ' whether those values are scaled or only reformatted.
                                            tsr = True
                                            ' Field names are matched case-sensitively and exactly
                                            ' as written, so "balas" or "MU_KOD" would not be
                                            ' recognised.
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
                                                    If shape.Fields(I).Type = eFieldType.ftDOUBLE Then tsr = False
                                                End If
                                                If shape.Fields(I).Name = "TUR_VERT" Then
                                                    iTurVert = I
                                                    If shape.Fields(I).Type = eFieldType.ftDOUBLE Then tsr = False
                                                End If
                                            Next
                                            ' reikia needs BALAS plus at least one identifier
                                            ' field. The identifier can come from OBJECTID or
                                            ' ID_U.
                                            If iBalas >= 0 And (iObjectId >= 0 Or iIdU >= 0) Then reikia = True
                                            ' reikia2 needs all six cadastral and value fields.
                                            ' reikia and reikia2 can both be true for one record,
                                            ' in which case both blocks run.
                                            If iMuKod >= 0 And iGirKod >= 0 And iKvNr >= 0 And iSklNr >= 0 And iMzVert >= 0 And iTurVert >= 0 Then reikia2 = True
                                            tipas = ""
                                            zinute = ""
                                            zetas = ""
                                            If reikia Then
                                                zetas = "OBJECTID"
                                                ' When both OBJECTID and ID_U exist, ID_U is
                                                ' assigned second and wins. Either way the value is
                                                ' stored under the XData name "OBJECTID".
                                                If iObjectId >= 0 Then zinute = shape.Fields(iObjectId).Value
                                                If iIdU >= 0 Then zinute = shape.Fields(iIdU).Value
                                                AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                zinute = shape.Fields(iBalas).Value
                                                zetas = "BALAS"
                                                AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                ' The BALAS text is implicitly converted to Double.
                                                ' A non-numeric value raises an exception that ends
                                                ' the whole import in the Catch below.
                                                balas_nr = zinute
                                                ' The colour is chosen from BALAS bands. For
                                                ' example, 35 falls in 32.01–37 and gives ACI 40,
                                                ' and exactly -1 gives 120. A value matching no band
                                                ' keeps the default colour 7.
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
                                            ' The four code fields are stored as-is under
                                            ' upper-case XData names. The two value fields are
                                            ' first converted to text with two decimals.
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
                                                If tsr Then
                                                    ' Non-double fields are treated as whole hundredths.
                                                    ' For example, 12345 is divided by 100 and formatted
                                                    ' as "123.45", with no leading-zero forcing, no
                                                    ' parentheses and no digit grouping.
                                                    zinute = FormatNumber(CDbl(shape.Fields(iMzVert).Value) / 100, 2, TriState.False, TriState.False, TriState.False)
                                                Else
                                                    ' Double fields are not scaled. A decimal comma in
                                                    ' their text is replaced by a dot before formatting
                                                    ' to two decimals.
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
                                            ' Only when neither special field set matched are all
                                            ' fields copied verbatim, as the point and polyline
                                            ' branches do.
                                            If Not reikia And Not reikia2 Then
                                                For I = 0 To shape.Fields.Count - 1
                                                    zetas = shape.Fields(I).Name
                                                    zinute = shape.Fields(I).Value
                                                    If IsNothing(zinute) Then zinute = ""
                                                    AcadObjektuValdymas.IrasykXData(oHatch, zetas, zinute)
                                                    ' The MATA_TIP value is remembered while copying the
                                                    ' fields, so that the hatch colour can be set after
                                                    ' the loop.
                                                    If zetas = "MATA_TIP" Then tipas = zinute
                                                Next
                                                ' MATA_TIP "1" gives ACI 1 (red) and "2" gives ACI 4
                                                ' (cyan). Any other value leaves colour 7.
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
                                    ' Polyline records may hold several parts, and each part
                                    ' becomes its own lightweight polyline rather than one entity
                                    ' per record.
                                    Case eShapeType.stPOLYLINE
                                        Dim pr As New ProgressMeter()
                                        pr.SetLimit(shape.RecordCount)
                                        pr.Start("Importuojamos linijos iš " & sLayer & ".shp:")
                                        For X = 0 To shape.RecordCount - 1
                                            zetas = ""
                                            pr.MeterProgress()
                                            For Each prt As ArcShapeFile.Part In shape.Parts
                                                Dim pl As New Polyline()
                                                pl.SetDatabaseDefaults()
                                                Dim plId As Int32 = -1
                                                Dim pt As Point2d
                                                ' plId starts at -1 and is incremented before each
                                                ' AddVertexAt, so the vertices go in at indices 0,
                                                ' 1, 2… in source order, with zero bulge and zero
                                                ' widths.
                                                For XX = prt.Begins To prt.Ends
                                                    pt = New Point2d(shape.Vertices(XX).X_Cord, shape.Vertices(XX).Y_Cord)
                                                    plId += 1
                                                    pl.AddVertexAt(plId, pt, 0.0, 0.0, 0.0)
                                                Next
                                                ' The record's attributes are copied onto every
                                                ' polyline made from that record, so a three-part
                                                ' record yields three entities with identical XData.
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
                    ' The commit is reached only after every selected file has been processed
                    ' without an exception.
                    tr.Commit()
                End Using
            End If
        Catch ex As SystemException
            ' Any SystemException from reading, converting or creating entities is shown in a
            ' message box, and the uncommitted transaction is discarded.
            MsgBox("SHP importo klaida:" & vbLf & ex.Message, MsgBoxStyle.Critical, "Klaida!")
        End Try

    End Sub



    ''' <summary>
    ''' UsePickSet lets a selection made before the command is typed be used as the input selection.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_sklypu_duomenu_taskai", CommandFlags.UsePickSet)>
    Public Sub Sklypu_duomenu_taskai()
        If Not zkada_galioja Then Return
        AcadObjektuValdymas.Bloku_Nust_pagalDB()
        AcadObjektuValdymas.Braizymo_Nust_pagalDB(17)
        Dim doc As Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database
        Dim savininkas As String = "", kadnr As String = "", pastaba As String = "", adresas As String = "", prnr As String = "", regnr As String = "", plotas As String = ""
        ' The name of the data block to insert is read from the settings row with ID 16.
        Dim blokas As String = ZKadaDB.nustatymai.FindByID(16).Block_name
        ' The ten filter entries nest as Hatch OR (LWPOLYLINE AND (flag 1 OR flag 129)). Only
        ' hatches and lightweight polylines whose group-70 flags equal closed, or closed plus
        ' linetype generation, can be selected.
        Dim acTypValue(9) As TypedValue
        acTypValue.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
        acTypValue.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 1)
        acTypValue.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 2)
        acTypValue.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 3)
        acTypValue.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 4)
        acTypValue.SetValue(New TypedValue(DxfCode.Int16, 1), 5)
        acTypValue.SetValue(New TypedValue(DxfCode.Int16, 129), 6)
        acTypValue.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 7)
        acTypValue.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 8)
        acTypValue.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 9)

        Dim acSelFtr As New SelectionFilter(acTypValue)
        Dim Options2 As New PromptSelectionOptions
        Options2.MessageForAdding = "Pasirink žemės sklypų laužtes (spausk 'ENTER' naujam sukurti):"
        Dim objSel As PromptSelectionResult = ed.GetSelection(Options2, acSelFtr)
        ' An empty or cancelled selection, such as pressing Enter straight away, takes the Else
        ' branch to enter the data manually.
        If objSel.Status = PromptStatus.OK Then
            Using tr As Transaction = db.TransactionManager.StartTransaction
                Dim selectionSet As SelectionSet = objSel.Value
                For Each acSSObj As SelectedObject In selectionSet
                    If Not IsDBNull(acSSObj) Then
                        Dim Entitetas As Entity = DirectCast(tr.GetObject(acSSObj.ObjectId, OpenMode.ForRead), Entity)
                        ' The ID XData value is passed through funkcijos.kadnr. The other four
                        ' values are used exactly as stored. In this branch pastaba and prnr stay
                        ' empty strings.
                        kadnr = funkcijos.kadnr(AcadObjektuValdymas.NuskaitykXdata(Entitetas, "ID"))
                        savininkas = AcadObjektuValdymas.NuskaitykXdata(Entitetas, "SAVININKAS")
                        adresas = AcadObjektuValdymas.NuskaitykXdata(Entitetas, "ADRESAS")
                        regnr = AcadObjektuValdymas.NuskaitykXdata(Entitetas, "REG_NR")
                        plotas = AcadObjektuValdymas.NuskaitykXdata(Entitetas, "PLOTAS_J")
                        ' Adding half of the vector from MaxPoint to MinPoint to MaxPoint gives
                        ' the centre of the bounding box. For example, extents (0,0)–(10,4) give a
                        ' vector of (-5,-2) and a point of (5,2).
                        Dim Extnt As Extents3d = Entitetas.Bounds.Value
                        Dim vctr As Vector3d = Extnt.MaxPoint.GetVectorTo(Extnt.MinPoint)
                        vctr = vctr.DivideBy(2)
                        Dim sklr As Point3d = Extnt.MaxPoint.Add(vctr)
                        ' A block is inserted only if at least one of the five read values is
                        ' non-empty. Entities without any of these XData entries are skipped
                        ' silently.
                        If kadnr.Length > 0 Or savininkas.Length > 0 Or adresas.Length > 0 Or regnr.Length > 0 Or plotas.Length > 0 Then
                            ' The tag list and the value list are both joined with backslashes and
                            ' line up position by position, seven entries each.
                            AcadObjektuValdymas.insert_blkref(blokas, "KADASTRO_NR\PASTABA\SAVININKAI\ADRESAS\PROJEKTINIS_NR\REG_NR\PLOTAS", kadnr + "\" + pastaba + "\" + savininkas + "\" + adresas + "\" + prnr + "\" + regnr + "\" + plotas, sklr, mast, Nothing, True)
                        End If
                    End If
                Next
                tr.Commit()
            End Using
        Else
            ' One options object is reused for all seven prompts. Only its message changes, spaces
            ' are allowed, and the default is empty.
            Dim pso As New PromptStringOptions("")
            pso.AllowSpaces = True
            pso.DefaultValue = ""
            pso.Message = vbLf & "Kadastro Nr. (pvz., 7860/0005:0020):"
            Dim ppr As PromptResult = ed.GetString(pso)
            ' Each prompt runs only if the previous one returned OK, so cancelling at any step
            ' ends the command without inserting anything.
            If ppr.Status = PromptStatus.OK Then
                kadnr = ppr.StringResult
                pso.Message = vbLf & "Pastaba:"
                ppr = ed.GetString(pso)
                If ppr.Status = PromptStatus.OK Then
                    pastaba = ppr.StringResult
                    pso.Message = vbLf & "Savininkai (vardas1 pavardė1; vardas2 pavardė2; ...):"
                    ppr = ed.GetString(pso)
                    If ppr.Status = PromptStatus.OK Then
                        savininkas = ppr.StringResult
                        pso.Message = vbLf & "Adresas:"
                        ppr = ed.GetString(pso)
                        If ppr.Status = PromptStatus.OK Then
                            adresas = ppr.StringResult
                            pso.Message = vbLf & "Projektinis Nr. (nenurodyk, jei yra kadastro Nr.):"
                            ppr = ed.GetString(pso)
                            If ppr.Status = PromptStatus.OK Then
                                prnr = ppr.StringResult
                                pso.Message = vbLf & "Registro Nr.:"
                                ppr = ed.GetString(pso)
                                If ppr.Status = PromptStatus.OK Then
                                    regnr = ppr.StringResult
                                    pso.Message = vbLf & "Sklypo plotas, m²:"
                                    ppr = ed.GetString(pso)
                                    If ppr.Status = PromptStatus.OK Then
                                        plotas = ppr.StringResult
                                        Dim pto As New PromptPointOptions(vbLf & "Rodyk žemės sklypo duomenų taško vietą:")
                                        ' AllowNone lets the user press Enter at the point prompt,
                                        ' which returns a non-OK status, so no block is inserted.
                                        pto.AllowNone = True
                                        Dim ptr As PromptPointResult = ed.GetPoint(pto)
                                        If ptr.Status = PromptStatus.OK Then
                                            ' The manually entered values are inserted at the
                                            ' picked point, using the same seven-tag layout as the
                                            ' selection branch.
                                            AcadObjektuValdymas.insert_blkref(blokas, "KADASTRO_NR\PASTABA\SAVININKAI\ADRESAS\PROJEKTINIS_NR\REG_NR\PLOTAS", kadnr + "\" + pastaba + "\" + savininkas + "\" + adresas + "\" + prnr + "\" + regnr + "\" + plotas, ptr.Value, mast, Nothing, True)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub


End Class

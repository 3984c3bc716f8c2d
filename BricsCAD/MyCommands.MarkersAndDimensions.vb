' Places numbered marker and turning-point blocks and dimensions land-parcel boundary polylines.
' Every command first checks zkada_galioja. Most then load settings through Bloku_Nust_pagalDB and
' Braizymo_Nust_pagalDB before prompting, and take block names and layers from ZKadaDB.nustatymai
' by ID. The marker commands number blocks upward from a start number the user enters, either one
' block per picked point or one per polyline vertex. The boundary-length command collects an outer
' parcel polyline and any polylines lying inside it, replaces the existing boundary dimensions
' with aligned dimensions for the long segments, and lists the short segments in a table. The
' three settings commands set a dimension style and set DimAssoc to 2, which makes new dimensions
' associative to the geometry they measure.
Imports Teigha.Runtime
Imports Bricscad.ApplicationServices
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Bricscad.EditorInput
Imports ZKADA.AcadObjektuValdymas

Partial Public Class MyCommands
    Implements IExtensionApplication

#Region "Ženklai (simboliai)"

    ''' <summary>
    ''' Inserts the block named by setting 8 at each picked point, with NR counting up from the
    ''' entered number and KODAS fixed to "R". The point prompt allows an empty reply, so pressing
    ''' Enter or cancelling ends the loop. Blocks placed before that are not undone by this method.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_ribozenkliai", CommandFlags.Modal)>
    Public Sub Ribozenkliai()
        If zkada_galioja Then
            Bloku_Nust_pagalDB()
            Braizymo_Nust_pagalDB(6)
            Dim acDoc As Bricscad.ApplicationServices.Document
            acDoc = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim ed As Editor = acDoc.Editor
            Dim acPoo As PromptIntegerOptions
            acPoo = New PromptIntegerOptions("" & vbLf & "Įvesk riboženklio numerį:")
            acPoo.DefaultValue = 1
            Dim acPor As PromptIntegerResult = acDoc.Editor.GetInteger(acPoo)
            If acPor.Status <> PromptStatus.OK Then Exit Sub
            Dim nr As Integer = acPor.Value
            ' Decremented here and incremented at the top of each pass, so the first pick gets
            ' exactly the entered number: entering 3 and picking three points gives 3, 4 and 5.
            nr = nr - 1

            Dim sutartinis_vardas As String = ZKadaDB.nustatymai.FindByID(8).Block_name

            Dim acPtr As Point3d
            Dim obj As New PromptPointOptions("" & vbLf & "Rodyk riboženklio vietą:")
            obj.AllowNone = True
            Dim objResult As PromptPointResult

            objResult = ed.GetPoint(obj)

            Do While objResult.Status = PromptStatus.OK
                nr = nr + 1
                'bloko įterpimo taško  suskaičiavimas:
                acPtr = objResult.Value
                ' Tags and values are passed as backslash-separated lists in matching order, so
                ' "NR\KODAS" pairs with a value list such as "4\R".
                insert_blkref(sutartinis_vardas, "NR\KODAS", nr.ToString & "\R", acPtr, mast, Nothing, True)
                objResult = ed.GetPoint(obj)
            Loop


        End If
    End Sub

    ''' <summary>
    ''' Same picking loop as Ribozenkliai, but it uses the block from setting 9 and first asks for a
    ''' code keyword. That keyword becomes the KODAS value of every block placed in this run.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_posukiai", CommandFlags.Modal)>
    Public Sub Posukiai()
        If zkada_galioja Then

            Bloku_Nust_pagalDB()
            Braizymo_Nust_pagalDB(6)
            Dim acDoc As Bricscad.ApplicationServices.Document
            acDoc = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim ed As Editor = acDoc.Editor

            Dim Options As New PromptKeywordOptions("")
            'Set display prompt
            Options.Message = vbLf & "Parink posūkio kodą:"
            'Add the option keywords
            Options.Keywords.Add("R")
            Options.Keywords.Add("NK")
            Options.Keywords.Add("S")
            Options.Keywords.Add("PD")
            ' A keyword choice is required, and the chosen keyword text is reused unchanged as the
            ' attribute value.
            Options.AllowNone = False
            'Get the selection
            Dim Result As PromptResult = acDoc.Editor.GetKeywords(Options)
            If Result.Status <> PromptStatus.OK Then Exit Sub

            Dim acPoo As PromptIntegerOptions
            acPoo = New PromptIntegerOptions("" & vbLf & "Įvesk posūkio numerį:")
            acPoo.DefaultValue = 1

            Dim acPor As PromptIntegerResult = acDoc.Editor.GetInteger(acPoo)
            If acPor.Status <> PromptStatus.OK Then Exit Sub
            Dim nr As Integer = acPor.Value
            ' Same pre-decrement as in Ribozenkliai: a start number of 1 gives 1 for the first
            ' point.
            nr = nr - 1
            Dim sutartinis_vardas As String = ZKadaDB.nustatymai.FindByID(9).Block_name

            Dim acPtr As Point3d
            Dim obj As New PromptPointOptions("" & vbLf & "Rodyk posūkio vietą:")
            obj.AllowNone = True
            Dim objResult As PromptPointResult

            objResult = ed.GetPoint(obj)

            Do While objResult.Status = PromptStatus.OK

                nr = nr + 1
                acPtr = objResult.Value
                ' Example: keyword S and counter 7 produce the value list "7\S".
                insert_blkref(sutartinis_vardas, "NR\KODAS", nr.ToString & "\" & Result.StringResult, acPtr, mast, Nothing, True)
                objResult = ed.GetPoint(obj)
            Loop

        End If
    End Sub


    ''' <summary>
    ''' Places one turning-point block at every vertex of a picked polyline and builds the attribute
    ''' references here instead of calling insert_blkref. NR is the vertex index plus the entered
    ''' number, and KODAS is the chosen keyword; this keyword list omits R. All blocks are written
    ''' in one transaction that starts only after the last prompt, so cancelling any prompt leaves
    ''' the drawing untouched.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_posukiai_lauzteje", CommandFlags.Modal)>
    Public Sub Posukiai_lauzteje()
        If zkada_galioja Then

            Bloku_Nust_pagalDB()
            Braizymo_Nust_pagalDB(6)
            Dim acDoc As Bricscad.ApplicationServices.Document
            Dim acCurDb As Teigha.DatabaseServices.Database
            acDoc = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            acCurDb = acDoc.Database
            Dim ed As Editor = acDoc.Editor

            Dim obj As New PromptEntityOptions("" & vbLf & "Rodyk laužtę, kurios viršūnėse  ribos posūkio taškus:")
            Dim objResult As PromptEntityResult
            objResult = ed.GetEntity(obj)
            If objResult.Status <> PromptStatus.OK Then Exit Sub

            ' Only lightweight polylines pass. Any other picked entity ends the command silently,
            ' with no message.
            If objResult.ObjectId.ObjectClass.Name <> "AcDbPolyline" Then Exit Sub

            Dim Options As New PromptKeywordOptions("")
            Options.Message = vbLf & "Parink posūkio kodą:"
            Options.Keywords.Add("NK")
            Options.Keywords.Add("S")
            Options.Keywords.Add("PD")
            Options.AllowNone = False

            Dim Result As PromptResult = acDoc.Editor.GetKeywords(Options)
            If Result.Status <> PromptStatus.OK Then Exit Sub

            Dim acPoo As PromptIntegerOptions
            acPoo = New PromptIntegerOptions("" & vbLf & "Įvesk posūkio numerį:")
            acPoo.DefaultValue = 1
            Dim acPor As PromptIntegerResult = acDoc.Editor.GetInteger(acPoo)

            ' Unlike the point-picking commands, the number is not decremented, because the vertex
            ' index added below starts at 0.
            If acPor.Status <> PromptStatus.OK Then Exit Sub

            ' The block-table lookups below use this name, so setting 9 must name a block defined
            ' in the drawing.
            Dim sutartinis_vardas As String = ZKadaDB.nustatymai.FindByID(9).Block_name

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim plineEntity As Polyline = acTrans.GetObject(objResult.ObjectId, OpenMode.ForRead)
                Dim acBlkTbL As BlockTable = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)
                Dim blkDefId As ObjectId
                Dim acBlkRef As BlockReference = Nothing

                ' Vertices are visited in polyline order, so the numbering follows the drawing
                ' direction. The closing segment of a closed polyline adds no extra vertex.
                For ikt As Integer = 0 To plineEntity.NumberOfVertices - 1
                    Dim acPt3d As Point3d = plineEntity.GetPoint3dAt(ikt)


                    Dim acBlkTblRec As BlockTableRecord = acTrans.GetObject(acCurDb.CurrentSpaceId, OpenMode.ForWrite)
                    Dim blkDefRec As BlockTableRecord
                    blkDefRec = acTrans.GetObject(acBlkTbL(sutartinis_vardas), OpenMode.ForRead)

                    acBlkRef = New BlockReference(acPt3d, acBlkTbL(sutartinis_vardas))
                    ' The scale uses the same mast factor as the point-picking commands.
                    acBlkRef.ScaleFactors = New Scale3d(mast)

                    ' The reference takes the current database defaults, such as layer and colour,
                    ' before it is appended to the current space.
                    acBlkRef.SetDatabaseDefaults()
                    acBlkTblRec.AppendEntity(acBlkRef)
                    acTrans.AddNewlyCreatedDBObject(acBlkRef, True)


                    ' Each attribute definition in the block yields one attribute reference. Tags
                    ' other than NR and KODAS keep the definition's default text.
                    For Each blkDefId In blkDefRec
                        Dim dbObj As Entity = acTrans.GetObject(blkDefId, OpenMode.ForRead, False)
                        If TypeOf dbObj Is AttributeDefinition Then
                            Dim acAtdef As AttributeDefinition = dbObj
                            Dim acAttRef As AttributeReference = New AttributeReference()


                            ' The attribute is positioned through the reference's block transform,
                            ' so the insertion point and scale must already be set at this point.
                            acAttRef.SetAttributeFromBlock(acAtdef, acBlkRef.BlockTransform)

                            Select Case acAttRef.Tag
                                Case "NR"
                                    ' Example: start number 5 on a four-vertex polyline gives NR
                                    ' values 5, 6, 7 and 8.
                                    acAttRef.TextString = ikt + acPor.Value
                                Case "KODAS"
                                    acAttRef.TextString = Result.StringResult
                                    Exit Select
                            End Select
                            acBlkRef.AttributeCollection.AppendAttribute(acAttRef)
                            acTrans.AddNewlyCreatedDBObject(acAttRef, True)
                        End If
                    Next

                Next
                acTrans.Commit()
            End Using

        End If
    End Sub

#End Region

#Region "Kontūrų matavimai"

    ''' <summary>
    ''' Prepares boundary dimensioning by loading the drawing settings and the
    ''' zkada_ribos_matavimo_stilius style. It then sets DimAssoc on the active drawing, which
    ''' affects only dimensions created afterwards.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_ribos_matavimu_nustatymas", CommandFlags.Modal)>
    Public Sub Ribos_matavimu_nustatymas()
        If zkada_galioja Then
            Braizymo_Nust_pagalDB(7)
            zkada_ribos_matavimo_stilius()
            'kad būtu orientuota į sklypo ribos linijas
            Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Database.DimAssoc = 2
        End If
    End Sub

    ''' <summary>
    ''' Dimensions the segments of a land-parcel boundary and of any parcels nested inside it.
    ''' Segments longer than the entered threshold get aligned dimensions in the current space. The
    ''' rest are collected with their point-number pairs and written to a table at a picked point.
    ''' Existing dimensions with the boundary layer and style are erased first across the drawing,
    ''' so running the command again replaces them rather than duplicating them.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_zemes_sklypo_ribos_lauztes_atkarpu_ilgiai", CommandFlags.Modal)>
    Public Sub Zemes_sklypo_ribos_lauztes_atkarpu_ilgiai()
        If zkada_galioja Then
            RibosAtstTableStyle()
            Dim acDoc As Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim acCurDb As Database = acDoc.Database
            Dim acEd As Editor = acDoc.Editor
            Dim sklypo_ribos_blk As Polyline
            Dim ribos_lauztes_reiksmes As New ObjectIdCollection
            ' žemės sklypo ribos laužtės filtravimas:
            Dim sluoksnis As String = ZKadaDB.nustatymai.FindByID(1).Layer
            ' The filter matches lightweight polylines on the boundary layer from setting 1 whose
            ' flag word is exactly 1 or 129. Polylines with any other flag value are not offered.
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
            acSSPoBig.SingleOnly = True
            acSSPoBig.MessageForAdding = "Pasirink žemės sklypo ribos laužtę (išorinę, jeigu yra įsiterpusių sklypų):"
            acSSPrBig = acEd.GetSelection(acSSPoBig, acSelFtrBig)
            If acSSPrBig.Status <> PromptStatus.OK Then Exit Sub

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                'atrenkam sklypo ribos laužtę:
                For Each sklpobj As Bricscad.EditorInput.SelectedObject In acSSPrBig.Value
                    If IsDBNull(sklpobj) Then
                    Else
                        sklypo_ribos_blk = acTrans.GetObject(sklpobj.ObjectId, OpenMode.ForRead)
                        ' An unrounded outer boundary stops the command before anything is
                        ' changed. The message text is handed to yra_polyline_suapvalinta.
                        If Not AcadObjektuValdymas.yra_polyline_suapvalinta(sklypo_ribos_blk, "Žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!") Then Exit Sub
                        ribos_lauztes_reiksmes.Add(sklpobj.ObjectId)
                        'atrenkama kita ribos laužtės polilinija (jeigu yra įsiterpę sklypai)
                        Dim acSSPrSmall As PromptSelectionResult = acEd.SelectAll(acSelFtrBig)
                        If acSSPrSmall.Status = PromptStatus.OK Then
                            For Each objSmall As Bricscad.EditorInput.SelectedObject In acSSPrSmall.Value
                                If objSmall.ObjectId <> sklypo_ribos_blk.ObjectId Then
                                    Dim blk_small As Polyline = acTrans.GetObject(objSmall.ObjectId, OpenMode.ForRead)
                                    ' patikrinam ar visos viršūnės pagrindinės ribos laužtės vidyje arba ribose
                                    Dim tinka As Boolean = True
                                    ' A single vertex failing the IsPointInClosedPolyline test
                                    ' rejects the whole candidate, although the loop still checks
                                    ' the remaining vertices.
                                    For ikt As Integer = 0 To blk_small.NumberOfVertices - 1
                                        Dim acPt3d As Point3d = blk_small.GetPoint3dAt(ikt)
                                        If IsPointInClosedPolyline(sklypo_ribos_blk, acPt3d) Then
                                        Else
                                            tinka = False
                                        End If
                                    Next
                                    If tinka Then
                                        ' Exiting here leaves the Using block without Commit, so
                                        ' the transaction is discarded. No entity has been created
                                        ' or erased yet at this point.
                                        If Not AcadObjektuValdymas.yra_polyline_suapvalinta(blk_small, "Įsiterpusio žemės sklypo ribos laužtės viršūnių koordinatės nesuapvalintos!") Then Exit Sub
                                        ribos_lauztes_reiksmes.Add(objSmall.ObjectId)
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next

                ' The threshold is applied with a strict greater-than test below. With 2, a
                ' segment of 2.00 goes to the table and one of 2.01 gets a dimension. With 0,
                ' every segment of non-zero length is dimensioned.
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
                ' Dimensions to erase are matched by the layer from setting 7 and the zkada_riba
                ' style across the whole drawing, not only around the selected parcel.
                acTypVal.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
                acTypVal.SetValue(New TypedValue(DxfCode.LayerName, ZKadaDB.nustatymai.FindByID(7).Layer), 1)
                acTypVal.SetValue(New TypedValue(DxfCode.DimStyleName, "zkada_riba"), 2)
                acTypVal.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 3)
                Dim acSelFtr As SelectionFilter = New SelectionFilter(acTypVal)
                Dim acSSPr As PromptSelectionResult = acEd.SelectAll(acSelFtr)
                If acSSPr.Status = PromptStatus.OK Then
                    Dim acSSet As SelectionSet = acSSPr.Value
                    For Each acSOmatav As Bricscad.EditorInput.SelectedObject In acSSet
                        If Not IsDBNull(acSOmatav) Then
                            Dim matav As Teigha.DatabaseServices.Dimension = acTrans.GetObject(acSOmatav.ObjectId, OpenMode.ForWrite)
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
                acBlkTblRec = acTrans.GetObject(acCurDb.CurrentSpaceId, OpenMode.ForWrite)
                ' Counts table data rows; it is advanced only in the table loop.
                Dim i As Integer = 0
                ' Holds the running point number of the current polyline's first vertex. It starts
                ' at 1 and shifts by each polyline's vertex count, so points are numbered
                ' continuously across the outer and nested polylines.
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
                            ' Each segment runs from vertex ikt to the next vertex, and the last
                            ' vertex wraps to vertex 0. A polyline with n vertices therefore
                            ' yields n segments, including the closing one.
                            pirmasPoint = sklypo_ribos_blk.GetPoint3dAt(ikt + 1)
                        Else
                            pirmasPoint = sklypo_ribos_blk.GetPoint3dAt(0)
                        End If
                        ' This is the straight distance between the two vertices. Bulges are not
                        ' considered, so an arc segment is measured by its chord.
                        vekilgis = pirmasPoint.DistanceTo(acPt3dReal)
                        If vekilgis > acPdr.Value Then
                            Dim acAliDim As New AlignedDimension()
                            ' Defaults are applied first because Dimtxt, read below for the
                            ' offset, must reflect them.
                            acAliDim.SetDatabaseDefaults()
                            ' The dimension-line offset is the vector from the next vertex back to
                            ' the current one, rotated -90° about Z, normalised and scaled by text
                            ' height plus 1.5 × mast. Example: current (0,0), next (10,0), Dimtxt
                            ' 2.5 and mast 1 give (0,4) and a dimension line point of (10,4). The
                            ' side the dimension falls on therefore depends on vertex order.
                            vek = pirmasPoint.GetVectorTo(acPt3dReal)
                            vek = vek.RotateBy(-Math.PI / 2, Vector3d.ZAxis)
                            ' This branch is reached only when the length exceeds a non-negative
                            ' threshold, so the vector being divided is never zero.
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
                            If ikt < sklypo_ribos_blk.NumberOfVertices - 1 Then
                                ' Labels use the running point numbers. An outer polyline of 6
                                ' vertices gives segments 1-2 through 6-1, and a nested polyline
                                ' of 4 vertices continues with 7-8 through 10-7.
                                gretimybe = CStr(ikt + pirmo_arc_polilinijos_tsk_nr) & "-" & CStr(ikt + pirmo_arc_polilinijos_tsk_nr + 1)
                            Else
                                gretimybe = CStr(ikt + pirmo_arc_polilinijos_tsk_nr) & "-" & CStr(pirmo_arc_polilinijos_tsk_nr)
                            End If
                            nelydimas.Gretimybe = gretimybe
                            ' Uses two decimals, keeps the leading zero and applies no digit
                            ' grouping: 0.456 becomes "0.46", with the decimal separator taken
                            ' from the current culture.
                            Dim atst As String = FormatNumber(vekilgis, 2, TriState.True, TriState.UseDefault, TriState.False)
                            nelydimas.Atstumas = atst
                            nelys.Add(nelydimas)
                        End If
                    Next
                    ' Shifts the numbering after each polyline; for example, 1 becomes 7 after a
                    ' six-vertex outer polyline.
                    pirmo_arc_polilinijos_tsk_nr = pirmo_arc_polilinijos_tsk_nr + sklypo_ribos_blk.NumberOfVertices
                Next
                'nelydomi matmenys surašomi į lentelę:
                If nelys.Count > 0 Then
                    Dim acPoo As New PromptPointOptions("" & vbLf & "Rodyk lentelės vietą:")
                    acPoo.AllowNone = False
                    ' Cancelling this prompt skips only the table. The erasures and new dimensions
                    ' are still committed below.
                    Dim acPor As PromptPointResult = acEd.GetPoint(acPoo)
                    If acPor.Status = PromptStatus.OK Then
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
                        ' Merging cells (0,0)–(0,1) and writing row 1 both rely on the table
                        ' having at least two columns and two rows after these inserts.
                        acTable.InsertRows(0, 5.33, 1)

                        ' The first row is for the title: merge together its cells to display 
                        ' text across both columns
                        Dim acCellRange As CellRange = Teigha.DatabaseServices.CellRange.Create(acTable, 0, 0, 0, 1)
                        acTable.MergeCells(acCellRange)
                        acTable.Cells(0, 0).TextString = "Plane neužrašyti linijų ilgiai"
                        ' Here we will add row contents
                        acTable.Cells(1, 0).TextString = "linija"
                        acTable.Cells(1, 1).TextString = "ilgis, m"
                        ' Rows follow the order in which segments were collected: the outer
                        ' polyline first, then the nested ones in selection order.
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
                        ' The table goes into the same current-space record as the dimensions.
                        acBlkTblRec.AppendEntity(acTable)
                        acTrans.AddNewlyCreatedDBObject(acTable, True)
                    End If
                End If

                ' One commit writes the erasures, the dimensions and the table together.
                acTrans.Commit()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as Ribos_matavimu_nustatymas, using argument 11 and
    ''' zkada_kiti_matavimo_stilius.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_kitu_matavimu_nustatymas", CommandFlags.Modal)>
    Public Sub Kitu_matavimu_nustatymas()
        If zkada_galioja Then
            Braizymo_Nust_pagalDB(11)
            zkada_kiti_matavimo_stilius()
            'kad būtu orientuota į ribos linijas
            Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Database.DimAssoc = 2
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, using argument 13 and zkada_kitu_liniju_matavimo_stilius.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_padalinimo_servituto_matavimu_nustatymas", CommandFlags.Modal)>
    Public Sub Padalinimo_servituto_matavimu_nustatymas()
        If zkada_galioja Then
            Braizymo_Nust_pagalDB(13)
            zkada_kitu_liniju_matavimo_stilius()
            'kad būtu orientuota į ribos linijas
            Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Database.DimAssoc = 2

        End If
    End Sub


#End Region
End Class

' Sets up drawing resources for the active BricsCAD document, inserts and fills attributed block
' references, reads and writes extended entity data, and turns closed polylines and hatch loops
' into vertex arrays. Each routine gets the active document or working database and opens its own
' transaction. Helpers such as blkrefattr, SetLayerCurrent and Lenta_insert_blkref are called from
' inside other routines, so their transactions are often nested in the caller's. Settings rows
' come from MyCommands.ZKadaDB.nustatymai and dimension scale from MyCommands.mast. Closed
' polylines go through GetPolylinesPolygons, which groups them into outer rings with holes, then
' GetPolylinesPolygonsInfo and SHPpolygonVariablesFromPolylinesPolygon; hatch loops go through
' hloop_points2d, GetArcSamplePoints and Hatch_points.
Imports Teigha.Runtime
Imports Bricscad.ApplicationServices
Imports Teigha.DatabaseServices
Imports Bricscad.EditorInput
Imports Teigha.Geometry
Imports System.Collections.Generic
Imports Teigha.Colors
Imports ClipperLib


''' <summary>
''' A VB Module, so every member is shared and can be called unqualified from anywhere in the
''' project; nothing here holds state between calls.
''' </summary>
Module AcadObjektuValdymas
    ''' <summary>
    ''' Filled by Hatch_points. X and Y copy one sampled loop point and PartNo holds the 1-based
    ''' number of the hatch loop it came from, so a reader can split the flat array back into rings
    ''' wherever PartNo changes.
    ''' </summary>
    Public Structure SHPPolygonVertex ' Struktura SHP poligoniniu nuotolinumu braizymui.
        Public X, Y As Double
        ''' <summary>
        ''' Int16 holds at most 32767, and Hatch_points stores loop index + 1 here, which bounds how
        ''' many loops one hatch can have.
        ''' </summary>
        Public PartNo As Int16
    End Structure
    Public Structure Kvietimas
        Public KviestinisAsmuo As String
        Public KviestinioAdresas As String
        Public GretimybesIregistruotos As String
        Public GretimybesProjektines As String
        Public GretimybesNesuformuotos As String
        Public ZenklinimoData As String
        Public ZenklinimoLaikas As String
        Public SukurtiVoka As String
        Public LaiskoIssiuntimoInfo As String
        Public SukurtiFragmenta As String
        Public Atstovauja As String
        Public KvietimoData As String
        Public KvietimoNr As String
        Public LayoutNr As String
    End Structure
    ''' <summary>
    ''' One structure row as returned by GautStatiniuDuomenis and read by UzpildytiStatiniuLentele
    ''' and UzpildytiNeprStatiniuLentele. Those fillers call .Length on the fields, so each must be
    ''' a non-Nothing string; empty is allowed and is written as "-" where the filler checks for it.
    ''' </summary>
    Public Structure StatinioDuomenys
        Public Stat_pavad_ir_nepr_savinink As String
        Public UnikalusNr As String
        ''' <summary>
        ''' The table fillers show a warning when this text is over 20 characters, but they still
        ''' write the whole value into the attribute.
        ''' </summary>
        Public PazymZSP As String
    End Structure
    ''' <summary>
    ''' An outer closed polyline and the closed polylines lying inside it, all held as ObjectIds.
    ''' GetPolylinesPolygons builds these, and GetPolylinesPolygonsInfo and
    ''' SHPpolygonVariablesFromPolylinesPolygon read them.
    ''' </summary>
    Public Structure PolylinesPolygon
        Public OuterPolyline As ObjectId
        ''' <summary>
        ''' Must be an allocated collection, even when there are no holes, because consumers read
        ''' Count without a null check.
        ''' </summary>
        Public InnerPolylines As ObjectIdCollection
    End Structure
    ''' <summary>
    ''' Shrinks an attribute reference's text height so that its bounding-box width fits within
    ''' Ilgis, keeping the same proportion. Example: a box 12 units wide with Ilgis 8 gives a factor
    ''' of 8 / 12 ≈ 0.667, so height 2.5 becomes about 1.667 and the text width falls to about 8.
    ''' The height is never increased.
    ''' </summary>
    Public Sub AtrAukstis_Pagal_Ilgi(ByRef attref As AttributeReference, Ilgis As Single)
        Dim Extents As Extents3d
        Dim AtrIlgis As Single
        Dim atraukscio_pakeitimo_koeficientas As Single

        ' If the attribute has no bounds, or Ilgis is zero or negative, the height is left
        ' unchanged.
        If (attref.Bounds.HasValue And Ilgis > 0) Then
            Extents = attref.Bounds.Value
            ' Width is measured along the WCS X axis of the bounding box. For rotated text this is
            ' the width of the box, not the length of the text along its baseline.
            AtrIlgis = Extents.MaxPoint.X - Extents.MinPoint.X
            ' Text that already fits, or fits exactly, keeps its height.
            If AtrIlgis > Ilgis Then
                atraukscio_pakeitimo_koeficientas = Ilgis / AtrIlgis
                attref.Height = attref.Height * atraukscio_pakeitimo_koeficientas
            End If
        End If
    End Sub
    ''' <summary>
    ''' Makes sure layer Ln exists with ACI colour Lc, linetype Llt, lineweight Llw and plot flag
    ''' Lplot, and can make it current. An existing layer is changed only when ChPropIfExists is
    ''' True. A new layer is always created with these properties. Everything happens in one
    ''' transaction that is committed at the end.
    ''' </summary>
    Public Sub SetLayerCurrent(ByVal Ln As String, Lc As Integer, Llt As String, Llw As Integer, _
                                    Lplot As Boolean, _
                                    ByVal SetCurrent As Boolean, _
                                    ByVal ChPropIfExists As Boolean, _
                                    ByVal LayerDescription As String)
        Dim acCurDb As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Dim acLyrTbl As LayerTable
            Dim acLyrTblRec As LayerTableRecord
            Dim acLineTypeTbl As LinetypeTable

            Dim LayerName As String
            LayerName = Ln
            ' Both tables start open for read. The layer table is upgraded only when a record has
            ' to be added.
            acLyrTbl = acTrans.GetObject(acCurDb.LayerTableId, _
                                         OpenMode.ForRead)
            acLineTypeTbl = acTrans.GetObject(acCurDb.LinetypeTableId, _
                                              OpenMode.ForRead)
            ' When ChPropIfExists is False an existing layer is left untouched, but SetCurrent can
            ' still make it the current layer further down.
            If acLyrTbl.Has(LayerName) = True Then
                If ChPropIfExists Then
                    acLyrTblRec = acTrans.GetObject(acLyrTbl.Item(LayerName), _
                                                    OpenMode.ForWrite)
                    acLyrTblRec.Color = Teigha.Colors.Color.FromColorIndex(ColorMethod.ByAci, Lc)
                    acLyrTblRec.LineWeight = Llw
                    acLyrTblRec.Name = LayerName
                    acLyrTblRec.Description = LayerDescription

                    ' A linetype missing from the drawing is loaded from acad.lin first. The empty
                    ' Catch means any failure to load or find Llt is ignored, and the layer keeps
                    ' the linetype it already had.
                    Try
                        If Not acLineTypeTbl.Has(Llt) Then
                            acCurDb.LoadLineTypeFile(Llt, "acad.lin")
                        End If
                        acLyrTblRec.LinetypeObjectId = _
                                  acLineTypeTbl.Item(Llt)
                    Catch
                    End Try

                    acLyrTblRec.IsPlottable = Lplot
                End If

            Else
                ' New-layer branch. The record is filled in before being added, except for the
                ' description.
                acLyrTblRec = New LayerTableRecord()
                acLyrTblRec.Color = Teigha.Colors.Color.FromColorIndex(Teigha.Colors.ColorMethod.ByAci, Lc)
                acLyrTblRec.LineWeight = Llw
                acLyrTblRec.Name = LayerName
                Try
                    If Not acLineTypeTbl.Has(Llt) Then
                        acCurDb.LoadLineTypeFile(Llt, "acad.lin")
                    End If
                    acLyrTblRec.LinetypeObjectId = _
                        acLineTypeTbl.Item(Llt)
                Catch
                End Try
                acLyrTblRec.IsPlottable = Lplot
                ' The table was opened for read, so it must be upgraded to write before Add.
                acLyrTbl.UpgradeOpen()
                acLyrTbl.Add(acLyrTblRec)
                ' Registering the new record with the transaction makes it part of the commit, and
                ' lets it be rolled back if the transaction is disposed without committing.
                acTrans.AddNewlyCreatedDBObject(acLyrTblRec, True)
                ' The description is written only once the record belongs to the database. This
                ' matches the existing-layer branch, where the record is already database-resident
                ' when its description is set.
                acLyrTblRec.Description = LayerDescription
            End If
            ' The layer is looked up by name again here, so this line works the same whether the
            ' layer was just created or already existed.
            If SetCurrent Then
                acCurDb.Clayer = acLyrTbl.Item(LayerName)
            End If
            acTrans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Makes ltype the current object linetype, loading it from zkada.lin if the drawing lacks it
    ''' (unlike SetLayerCurrent, which loads from acad.lin). On failure the message is shown in a
    ''' box, the current linetype stays as it was, and the transaction is still committed.
    ''' </summary>
    Public Sub SetLinetypeCurrent(ByVal ltype As String)

        Dim acCurDb As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using LineTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Dim acLineTypeTbl As LinetypeTable
            acLineTypeTbl = LineTrans.GetObject(acCurDb.LinetypeTableId, _
                                              OpenMode.ForRead)
            Try
                If Not acLineTypeTbl.Has(ltype) Then
                    acCurDb.LoadLineTypeFile(ltype, "zkada.lin")
                End If
                acCurDb.Celtype = acLineTypeTbl.Item(ltype)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
            LineTrans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Applies the drawing settings stored in row id of the nustatymai table: it sets the current
    ''' layer (creating it or overwriting its properties) and then the current colour, linetype,
    ''' linetype scale and lineweight for new objects.
    ''' </summary>
    Public Sub Braizymo_Nust_pagalDB(id As Integer)
        Dim r As ZKada_DbDataSet.nustatymaiRow
        ' id must exist in the table. A typed DataSet returns Nothing for an unknown key, and the
        ' first field read below would then throw.
        r = MyCommands.ZKadaDB.nustatymai.FindByID(id)

        With Application.DocumentManager.MdiActiveDocument.Database
            Dim LayerVisible As Boolean = True
            ' Only rows 18 and 21 produce a non-plottable layer. Every other id keeps the layer
            ' plottable.
            If (id = 18 Or id = 21) Then
                LayerVisible = False
            End If
            ' SetCurrent and ChPropIfExists are both True, so the row's values overwrite any
            ' existing layer of that name every time, and the empty description argument also
            ' clears that layer's description.
            SetLayerCurrent(r.Layer, r.Layer_color, r.Layer_linetype, r.Layer_Lweight, LayerVisible, True, True, "")
            ' Current colour is set by ACI index from the row, independent of the layer colour set
            ' just above.
            .Cecolor = Teigha.Colors.Color.FromColorIndex(Teigha.Colors.ColorMethod.ByAci, r.Object_color)
            ' Goes through SetLinetypeCurrent, so a linetype that is not loaded is taken from
            ' zkada.lin.
            SetLinetypeCurrent(r.Object_linetype)
            .Celtscale = r.Object_Ltscale
            ' The integer column is assigned to the LineWeight-typed property. The stored number
            ' must match one of the lineweight enumeration values.
            .Celweight = r.Object_Lweight
        End With
    End Sub
    ''' <summary>
    ''' Creates up to four block definitions, each named and styled by one settings row (ids 8, 9,
    ''' 10 and 16), all in one transaction. A definition whose name already exists is left as it is,
    ''' so later changes to a settings row do not reach blocks already in the drawing. If any step
    ''' throws, the uncommitted transaction discards every definition made in this call.
    ''' </summary>
    Public Sub Bloku_Nust_pagalDB()
        Dim r As ZKada_DbDataSet.nustatymaiRow
        ' Row 8 supplies the block name and the layer, colour, linetype, linetype scale and
        ' lineweight given to every entity in the first block.
        r = MyCommands.ZKadaDB.nustatymai.FindByID(8)

        With Application.DocumentManager.MdiActiveDocument.Database
            Using blkTrans As Transaction = .TransactionManager.StartTransaction()
                Dim acBlkTbl As BlockTable
                Dim acTextStyleTbl As TextStyleTable
                acBlkTbl = blkTrans.GetObject(.BlockTableId, OpenMode.ForRead)
                acTextStyleTbl = blkTrans.GetObject(.TextStyleTableId, OpenMode.ForRead)

                ' Creates the first definition only when the name is missing, so repeated calls
                ' are harmless.
                If Not acBlkTbl.Has(r.Block_name) Then
                    Dim Blk As New BlockTableRecord
                    Blk.Name = r.Block_name

                    acBlkTbl.UpgradeOpen()
                    acBlkTbl.Add(Blk)
                    blkTrans.AddNewlyCreatedDBObject(Blk, True)

                    ' A very small circle (radius 0.075) at the block base point.
                    Dim Ap As New Circle
                    Ap.Center = New Teigha.Geometry.Point3d(0, 0, 0)
                    Ap.Radius = 0.075
                    Ap.Normal = New Teigha.Geometry.Vector3d(0, 0, 1)
                    ' Each entity is appended before its properties are set. Layer and Linetype
                    ' are assigned by name, which is resolved against the database, so the named
                    ' layer and linetype must already exist in the drawing.
                    Blk.AppendEntity(Ap)
                    Ap.Layer = r.Layer
                    Ap.ColorIndex = r.Object_color
                    Ap.Linetype = r.Object_linetype
                    Ap.LinetypeScale = r.Object_Ltscale
                    Ap.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)

                    ' An equilateral triangle with side 1.5 centred on the origin: each vertex is
                    ' sqrt(0.75² + 0.433²) ≈ 0.866 from the centre. The second insert at index 1
                    ' pushes the earlier point back, so the final vertex order is (0,-0.866),
                    ' (0.75,0.433), (-0.75,0.433).
                    Dim arrow As New Polyline()
                    arrow.AddVertexAt(0, New Point2d(0, -0.866), 0, 0, 0)
                    arrow.AddVertexAt(1, New Point2d(-0.75, 0.433), 0, 0, 0)
                    arrow.AddVertexAt(1, New Point2d(0.75, 0.433), 0, 0, 0)
                    ' Closing the polyline adds the third edge back to the first vertex.
                    arrow.Closed = True
                    Blk.AppendEntity(arrow)
                    arrow.Layer = r.Layer
                    arrow.ColorIndex = r.Object_color
                    arrow.Linetype = r.Object_linetype
                    arrow.LinetypeScale = r.Object_Ltscale
                    arrow.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)

                    ' The constructor takes position, default text, tag, prompt and text style.
                    ' Here the tag is NR, with an empty default and prompt, in the STANDARD style.
                    Dim CorNrAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, 0, 0), "", "NR", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(CorNrAtribDefin)
                    CorNrAtribDefin.Layer = r.Layer
                    CorNrAtribDefin.ColorIndex = r.Object_color
                    CorNrAtribDefin.Linetype = r.Object_linetype
                    CorNrAtribDefin.LinetypeScale = r.Object_Ltscale
                    CorNrAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    ' Annotative attributes scale their printed height with the annotation scale,
                    ' so 2.5 is a paper height, not a model height.
                    CorNrAtribDefin.Annotative = AnnotativeStates.True
                    CorNrAtribDefin.Justify = AttachmentPoint.BottomLeft
                    CorNrAtribDefin.Height = 2.5
                    CorNrAtribDefin.Rotation = 0
                    CorNrAtribDefin.WidthFactor = 0.8
                    CorNrAtribDefin.Oblique = 0

                    ' Preset means insertion does not prompt for a value and uses the default
                    ' text. NR stays visible.
                    CorNrAtribDefin.Preset = True
                    CorNrAtribDefin.Invisible = False
                    CorNrAtribDefin.Constant = False
                    CorNrAtribDefin.Verifiable = False
                    CorNrAtribDefin.LockPositionInBlock = False

                    ' KODAS is set up like NR but is smaller, top-left justified and invisible, so
                    ' it carries a value without showing it.
                    Dim KodoAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, 0, 0), "", "KODAS", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(KodoAtribDefin)
                    KodoAtribDefin.Layer = r.Layer
                    KodoAtribDefin.ColorIndex = r.Object_color
                    KodoAtribDefin.Linetype = r.Object_linetype
                    KodoAtribDefin.LinetypeScale = r.Object_Ltscale
                    KodoAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    KodoAtribDefin.Annotative = AnnotativeStates.True
                    KodoAtribDefin.Justify = AttachmentPoint.TopLeft
                    KodoAtribDefin.Height = 2.0
                    KodoAtribDefin.Rotation = 0
                    KodoAtribDefin.WidthFactor = 0.8
                    KodoAtribDefin.Oblique = 0

                    KodoAtribDefin.Preset = True
                    KodoAtribDefin.Invisible = True
                    KodoAtribDefin.Constant = False
                    KodoAtribDefin.Verifiable = False
                    KodoAtribDefin.LockPositionInBlock = False

                    ' All four entities are registered with the transaction only after every
                    ' property is set, so a failure in between leaves nothing committed.
                    blkTrans.AddNewlyCreatedDBObject(Ap, True)
                    blkTrans.AddNewlyCreatedDBObject(arrow, True)
                    blkTrans.AddNewlyCreatedDBObject(CorNrAtribDefin, True)
                    blkTrans.AddNewlyCreatedDBObject(KodoAtribDefin, True)
                End If
                ' Row 9 gives the second block: a radius 0.6 circle with the same NR and KODAS
                ' attributes as the first block, but no triangle.
                r = MyCommands.ZKadaDB.nustatymai.FindByID(9)
                If Not acBlkTbl.Has(r.Block_name) Then
                    Dim Blk As New BlockTableRecord
                    Blk.Name = r.Block_name

                    acBlkTbl.UpgradeOpen()
                    acBlkTbl.Add(Blk)
                    blkTrans.AddNewlyCreatedDBObject(Blk, True)

                    Dim Ap As New Circle
                    Ap.Center = New Teigha.Geometry.Point3d(0, 0, 0)
                    Ap.Radius = 0.6
                    Ap.Normal = New Teigha.Geometry.Vector3d(0, 0, 1)
                    Blk.AppendEntity(Ap)
                    Ap.Layer = r.Layer
                    Ap.ColorIndex = r.Object_color
                    Ap.Linetype = r.Object_linetype
                    Ap.LinetypeScale = r.Object_Ltscale
                    Ap.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)

                    Dim CorNrAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, 0, 0), "", "NR", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(CorNrAtribDefin)
                    CorNrAtribDefin.Layer = r.Layer
                    CorNrAtribDefin.ColorIndex = r.Object_color
                    CorNrAtribDefin.Linetype = r.Object_linetype
                    CorNrAtribDefin.LinetypeScale = r.Object_Ltscale
                    CorNrAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    CorNrAtribDefin.Annotative = AnnotativeStates.True
                    CorNrAtribDefin.Justify = AttachmentPoint.BottomLeft
                    CorNrAtribDefin.Height = 2.5
                    CorNrAtribDefin.Rotation = 0
                    CorNrAtribDefin.WidthFactor = 0.8
                    CorNrAtribDefin.Oblique = 0

                    CorNrAtribDefin.Preset = True
                    CorNrAtribDefin.Invisible = False
                    CorNrAtribDefin.Constant = False
                    CorNrAtribDefin.Verifiable = False
                    CorNrAtribDefin.LockPositionInBlock = False

                    Dim KodoAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, 0, 0), "", "KODAS", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(KodoAtribDefin)
                    KodoAtribDefin.Layer = r.Layer
                    KodoAtribDefin.ColorIndex = r.Object_color
                    KodoAtribDefin.Linetype = r.Object_linetype
                    KodoAtribDefin.LinetypeScale = r.Object_Ltscale
                    KodoAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    KodoAtribDefin.Annotative = AnnotativeStates.True
                    KodoAtribDefin.Justify = AttachmentPoint.TopLeft
                    KodoAtribDefin.Height = 2.0
                    KodoAtribDefin.Rotation = 0
                    KodoAtribDefin.WidthFactor = 0.8
                    KodoAtribDefin.Oblique = 0

                    KodoAtribDefin.Preset = True
                    KodoAtribDefin.Invisible = True
                    KodoAtribDefin.Constant = False
                    KodoAtribDefin.Verifiable = False
                    KodoAtribDefin.LockPositionInBlock = False

                    blkTrans.AddNewlyCreatedDBObject(Ap, True)
                    blkTrans.AddNewlyCreatedDBObject(CorNrAtribDefin, True)
                    blkTrans.AddNewlyCreatedDBObject(KodoAtribDefin, True)
                End If
                ' Row 10 gives the third block: a radius 2.5 circle with a single visible IND
                ' attribute justified middle-centre, so the 2.0-high text sits centred inside a
                ' circle 5 units across.
                r = MyCommands.ZKadaDB.nustatymai.FindByID(10)
                If Not acBlkTbl.Has(r.Block_name) Then
                    Dim Blk As New BlockTableRecord
                    Blk.Name = r.Block_name

                    acBlkTbl.UpgradeOpen()
                    acBlkTbl.Add(Blk)
                    blkTrans.AddNewlyCreatedDBObject(Blk, True)

                    Dim Ap As New Circle
                    Ap.Center = New Teigha.Geometry.Point3d(0, 0, 0)
                    Ap.Radius = 2.5
                    Ap.Normal = New Teigha.Geometry.Vector3d(0, 0, 1)
                    Blk.AppendEntity(Ap)
                    Ap.Layer = r.Layer
                    Ap.ColorIndex = r.Object_color
                    Ap.Linetype = r.Object_linetype
                    Ap.LinetypeScale = r.Object_Ltscale
                    Ap.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)

                    Dim InnoNrAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, 0, 0), "", "IND", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(InnoNrAtribDefin)
                    InnoNrAtribDefin.Layer = r.Layer
                    InnoNrAtribDefin.ColorIndex = r.Object_color
                    InnoNrAtribDefin.Linetype = r.Object_linetype
                    InnoNrAtribDefin.LinetypeScale = r.Object_Ltscale
                    InnoNrAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    InnoNrAtribDefin.Annotative = AnnotativeStates.True
                    InnoNrAtribDefin.Justify = AttachmentPoint.MiddleCenter
                    InnoNrAtribDefin.Height = 2.0
                    InnoNrAtribDefin.Rotation = 0
                    InnoNrAtribDefin.WidthFactor = 0.8
                    InnoNrAtribDefin.Oblique = 0

                    InnoNrAtribDefin.Preset = True
                    InnoNrAtribDefin.Invisible = False
                    InnoNrAtribDefin.Constant = False
                    InnoNrAtribDefin.Verifiable = False
                    InnoNrAtribDefin.LockPositionInBlock = False

                    blkTrans.AddNewlyCreatedDBObject(Ap, True)
                    blkTrans.AddNewlyCreatedDBObject(InnoNrAtribDefin, True)
                End If
                ' Row 16 gives the fourth block: a point marker and seven stacked attributes.
                r = MyCommands.ZKadaDB.nustatymai.FindByID(16)
                If Not acBlkTbl.Has(r.Block_name) Then
                    Dim Blk As New BlockTableRecord
                    Blk.Name = r.Block_name

                    acBlkTbl.UpgradeOpen()
                    acBlkTbl.Add(Blk)
                    blkTrans.AddNewlyCreatedDBObject(Blk, True)

                    ' A DBPoint is used instead of a circle, so how the marker looks depends on
                    ' the drawing's point display settings.
                    Dim Ap As New DBPoint(New Teigha.Geometry.Point3d(0, 0, 0))
                    Blk.AppendEntity(Ap)
                    Ap.Layer = r.Layer
                    Ap.ColorIndex = r.Object_color
                    Ap.Linetype = r.Object_linetype
                    Ap.LinetypeScale = r.Object_Ltscale
                    Ap.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)

                    ' The seven attributes sit at Y = 0, -1.5, -3, -4.5, -6, -7.5 and -9. With
                    ' height 1.0 this leaves a 0.5 gap between lines.
                    Dim KadNrAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, 0, 0), "", "KADASTRO_NR", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(KadNrAtribDefin)
                    KadNrAtribDefin.Layer = r.Layer
                    KadNrAtribDefin.ColorIndex = r.Object_color
                    KadNrAtribDefin.Linetype = r.Object_linetype
                    KadNrAtribDefin.LinetypeScale = r.Object_Ltscale
                    KadNrAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    KadNrAtribDefin.Annotative = AnnotativeStates.True
                    KadNrAtribDefin.Justify = AttachmentPoint.BaseLeft
                    KadNrAtribDefin.Height = 1.0
                    KadNrAtribDefin.Rotation = 0
                    KadNrAtribDefin.WidthFactor = 0.8
                    KadNrAtribDefin.Oblique = 0

                    KadNrAtribDefin.Preset = True
                    KadNrAtribDefin.Invisible = False
                    KadNrAtribDefin.Constant = False
                    KadNrAtribDefin.Verifiable = False
                    ' LockPositionInBlock keeps each attribute fixed relative to the block, so
                    ' users cannot drag it separately in an inserted reference.
                    KadNrAtribDefin.LockPositionInBlock = True

                    Dim PastabaAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, -1.5, 0), "", "PASTABA", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(PastabaAtribDefin)
                    PastabaAtribDefin.Layer = r.Layer
                    PastabaAtribDefin.ColorIndex = r.Object_color
                    PastabaAtribDefin.Linetype = r.Object_linetype
                    PastabaAtribDefin.LinetypeScale = r.Object_Ltscale
                    PastabaAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    PastabaAtribDefin.Annotative = AnnotativeStates.True
                    PastabaAtribDefin.Justify = AttachmentPoint.BaseLeft
                    PastabaAtribDefin.Height = 1.0
                    PastabaAtribDefin.Rotation = 0
                    PastabaAtribDefin.WidthFactor = 0.8
                    PastabaAtribDefin.Oblique = 0

                    PastabaAtribDefin.Preset = True
                    PastabaAtribDefin.Invisible = False
                    PastabaAtribDefin.Constant = False
                    PastabaAtribDefin.Verifiable = False
                    PastabaAtribDefin.LockPositionInBlock = True

                    Dim SavinikaiAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, -3, 0), "", "SAVININKAI", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(SavinikaiAtribDefin)
                    SavinikaiAtribDefin.Layer = r.Layer
                    SavinikaiAtribDefin.ColorIndex = r.Object_color
                    SavinikaiAtribDefin.Linetype = r.Object_linetype
                    SavinikaiAtribDefin.LinetypeScale = r.Object_Ltscale
                    SavinikaiAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    SavinikaiAtribDefin.Annotative = AnnotativeStates.True
                    SavinikaiAtribDefin.Justify = AttachmentPoint.BaseLeft
                    SavinikaiAtribDefin.Height = 1.0
                    SavinikaiAtribDefin.Rotation = 0
                    SavinikaiAtribDefin.WidthFactor = 0.8
                    SavinikaiAtribDefin.Oblique = 0

                    SavinikaiAtribDefin.Preset = True
                    SavinikaiAtribDefin.Invisible = False
                    SavinikaiAtribDefin.Constant = False
                    SavinikaiAtribDefin.Verifiable = False
                    SavinikaiAtribDefin.LockPositionInBlock = True

                    Dim AdresasAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, -4.5, 0), "", "ADRESAS", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(AdresasAtribDefin)
                    AdresasAtribDefin.Layer = r.Layer
                    AdresasAtribDefin.ColorIndex = r.Object_color
                    AdresasAtribDefin.Linetype = r.Object_linetype
                    AdresasAtribDefin.LinetypeScale = r.Object_Ltscale
                    AdresasAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    AdresasAtribDefin.Annotative = AnnotativeStates.True
                    AdresasAtribDefin.Justify = AttachmentPoint.BaseLeft
                    AdresasAtribDefin.Height = 1.0
                    AdresasAtribDefin.Rotation = 0
                    AdresasAtribDefin.WidthFactor = 0.8
                    AdresasAtribDefin.Oblique = 0

                    AdresasAtribDefin.Preset = True
                    AdresasAtribDefin.Invisible = False
                    AdresasAtribDefin.Constant = False
                    AdresasAtribDefin.Verifiable = False
                    AdresasAtribDefin.LockPositionInBlock = True

                    Dim ProjektoNrAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, -6, 0), "", "PROJEKTINIS_NR", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(ProjektoNrAtribDefin)
                    ProjektoNrAtribDefin.Layer = r.Layer
                    ProjektoNrAtribDefin.ColorIndex = r.Object_color
                    ProjektoNrAtribDefin.Linetype = r.Object_linetype
                    ProjektoNrAtribDefin.LinetypeScale = r.Object_Ltscale
                    ProjektoNrAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    ProjektoNrAtribDefin.Annotative = AnnotativeStates.True
                    ProjektoNrAtribDefin.Justify = AttachmentPoint.BaseLeft
                    ProjektoNrAtribDefin.Height = 1.0
                    ProjektoNrAtribDefin.Rotation = 0
                    ProjektoNrAtribDefin.WidthFactor = 0.8
                    ProjektoNrAtribDefin.Oblique = 0

                    ProjektoNrAtribDefin.Preset = True
                    ProjektoNrAtribDefin.Invisible = False
                    ProjektoNrAtribDefin.Constant = False
                    ProjektoNrAtribDefin.Verifiable = False
                    ProjektoNrAtribDefin.LockPositionInBlock = True

                    Dim RegNrAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, -7.5, 0), "", "REG_NR", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(RegNrAtribDefin)
                    RegNrAtribDefin.Layer = r.Layer
                    RegNrAtribDefin.ColorIndex = r.Object_color
                    RegNrAtribDefin.Linetype = r.Object_linetype
                    RegNrAtribDefin.LinetypeScale = r.Object_Ltscale
                    RegNrAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    RegNrAtribDefin.Annotative = AnnotativeStates.True
                    RegNrAtribDefin.Justify = AttachmentPoint.BaseLeft
                    RegNrAtribDefin.Height = 1.0
                    RegNrAtribDefin.Rotation = 0
                    RegNrAtribDefin.WidthFactor = 0.8
                    RegNrAtribDefin.Oblique = 0

                    RegNrAtribDefin.Preset = True
                    RegNrAtribDefin.Invisible = False
                    RegNrAtribDefin.Constant = False
                    RegNrAtribDefin.Verifiable = False
                    RegNrAtribDefin.LockPositionInBlock = True


                    ' PLOTAS is the last line, at Y = -9, nine units below the base point.
                    Dim PlotasAtribDefin As New AttributeDefinition(New Teigha.Geometry.Point3d(0, -9, 0), "", "PLOTAS", "", acTextStyleTbl("STANDARD"))
                    Blk.AppendEntity(PlotasAtribDefin)
                    PlotasAtribDefin.Layer = r.Layer
                    PlotasAtribDefin.ColorIndex = r.Object_color
                    PlotasAtribDefin.Linetype = r.Object_linetype
                    PlotasAtribDefin.LinetypeScale = r.Object_Ltscale
                    PlotasAtribDefin.LineWeight = CType(r.Object_Lweight, Teigha.DatabaseServices.LineWeight)
                    PlotasAtribDefin.Annotative = AnnotativeStates.True
                    PlotasAtribDefin.Justify = AttachmentPoint.BaseLeft
                    PlotasAtribDefin.Height = 1.0
                    PlotasAtribDefin.Rotation = 0
                    PlotasAtribDefin.WidthFactor = 0.8
                    PlotasAtribDefin.Oblique = 0

                    PlotasAtribDefin.Preset = True
                    PlotasAtribDefin.Invisible = False
                    PlotasAtribDefin.Constant = False
                    PlotasAtribDefin.Verifiable = False
                    PlotasAtribDefin.LockPositionInBlock = True


                    ' Registration of the point and all seven attribute definitions happens only
                    ' at the end, so an exception before this line leaves none of them committed.
                    blkTrans.AddNewlyCreatedDBObject(Ap, True)
                    blkTrans.AddNewlyCreatedDBObject(KadNrAtribDefin, True)
                    blkTrans.AddNewlyCreatedDBObject(PastabaAtribDefin, True)
                    blkTrans.AddNewlyCreatedDBObject(SavinikaiAtribDefin, True)
                    blkTrans.AddNewlyCreatedDBObject(AdresasAtribDefin, True)
                    blkTrans.AddNewlyCreatedDBObject(ProjektoNrAtribDefin, True)
                    blkTrans.AddNewlyCreatedDBObject(RegNrAtribDefin, True)
                    blkTrans.AddNewlyCreatedDBObject(PlotasAtribDefin, True)

                End If
                ' A single commit covers every definition this call created, including the cases
                ' where no new definition was needed.
                blkTrans.Commit()
            End Using
        End With
    End Sub
    ''' <summary>
    ''' Erases, in one committed transaction, every entity that the filter below matches anywhere
    ''' SelectAll looks. When nothing matches the status is not OK, and nothing is opened or
    ''' changed.
    ''' </summary>
    Public Sub GeoMatBlokuTekstuIsvalymas()
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database

        ' Exactly 21 slots, 0 to 20. The inner <AND … AND> pair admits only TEXT on layer 0000,
        ' and the outer OR adds it to the block-name tests.
        Dim cm(20) As TypedValue
        ' Group code -4 marks a filter operator entry; the string holds the operator itself.
        cm.SetValue(New TypedValue(-4, "<OR"), 0)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "SKLYPO_ADRESAS"), 1)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "ZemesSklypoKadastroDuomenys4"), 2)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "ZemesSklypoKadastroDuomenys41"), 3)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "Zemes_naudmenu_eksplikacija_pildymas"), 4)

        cm.SetValue(New TypedValue(DxfCode.BlockName, "ZemesSklypoKadastroDuomenys5"), 5)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "ZemesSklypoKadastroDuomenys6_P"), 6)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "ZemesSklypoKadastroDuomenys6_P1"), 7)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "ZemesSklypoKadastroDuomenys7_P"), 8)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "ZemesSklypoKadastroDuomenys7_P1"), 9)

        cm.SetValue(New TypedValue(DxfCode.BlockName, "ZemesSklypoKadastroDuomenys8_P"), 10)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "ZemesSklypoKadastroDuomenys8_P1"), 11)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "SERVITUTAI_P"), 12)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "SERVITUTAI_P1"), 13)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "GRETIMYBE_1"), 14)
        cm.SetValue(New TypedValue(DxfCode.BlockName, "DUOMENYS"), 15)
        cm.SetValue(New TypedValue(-4, "<AND"), 16)
        cm.SetValue(New TypedValue(DxfCode.LayerName, "0000"), 17)
        cm.SetValue(New TypedValue(DxfCode.Start, "Text"), 18)
        cm.SetValue(New TypedValue(-4, "AND>"), 19)
        cm.SetValue(New TypedValue(-4, "OR>"), 20)

        Dim fil As New SelectionFilter(cm)
        ' SelectAll runs without asking the user, so this method can be called from other routines
        ' without interaction.
        Dim psr As PromptSelectionResult = ed.SelectAll(fil)
        Dim sset As SelectionSet
        If psr.Status = PromptStatus.OK Then

            sset = psr.Value
            Using trans As Transaction = db.TransactionManager.StartTransaction
                ' Each selected entity is opened for write and erased. Nothing is erased until the
                ' single commit below.
                For Each sobj As SelectedObject In sset
                    Dim ent As Teigha.DatabaseServices.Entity = _
                        DirectCast(trans.GetObject(sobj.ObjectId, OpenMode.ForWrite), Teigha.DatabaseServices.Entity)
                    ent.Erase()
                Next
                trans.Commit()
            End Using
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds a fixed set of block definitions from scratch, each made of a GM_ label text, a
    ''' 10-unit line and hidden preset attribute definitions. YraGatveNamoNr decides whether
    ''' SKLYPO_ADRESAS also gets the GATVE_NAMO_NR attribute. Some definitions are only erased, not
    ''' rebuilt: after this call the drawing has no ZemesSklypoKadastroDuomenys4, 5, 6_P, 6_P1, 7_P
    ''' or 8_P definitions, or SERVITUTAI_P.
    ''' </summary>
    Public Sub GeoMatDuomPradNust(YraGatveNamoNr As Boolean)
        ' Runs first and commits on its own, so block references and layer-0000 texts matching the
        ' same names are already gone before their definitions are erased here. A failure later in
        ' this method does not bring them back.
        GeoMatBlokuTekstuIsvalymas()

        Dim db As Teigha.DatabaseServices.Database = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Database
        Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
            Dim TxtStyleTbl As Teigha.DatabaseServices.TextStyleTable
            Dim BlkTbl As Teigha.DatabaseServices.BlockTable
            BlkTbl = trans.GetObject(db.BlockTableId, OpenMode.ForRead)
            TxtStyleTbl = trans.GetObject(db.TextStyleTableId, OpenMode.ForRead)

            Dim blkTableRecord As Teigha.DatabaseServices.BlockTableRecord
            ' If a definition exists it is erased, and a brand-new record with the same name is
            ' added. Attributes that existed only in the old definition are therefore not carried
            ' over.
            If BlkTbl.Has("SKLYPO_ADRESAS") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("SKLYPO_ADRESAS"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If
            blkTableRecord = New Teigha.DatabaseServices.BlockTableRecord()
            blkTableRecord.Name = "SKLYPO_ADRESAS"
            ' The block table was opened for read, so it must be upgraded before Add. The same
            ' step is repeated before each later Add.
            BlkTbl.UpgradeOpen()
            BlkTbl.Add(blkTableRecord)
            trans.AddNewlyCreatedDBObject(blkTableRecord, True)

            ' Each rebuilt definition starts with a text at the origin. GeoMatBlokoTekstoSavybes
            ' puts it on layer 0 with ByBlock properties, so it takes the look of the inserted
            ' reference.
            Dim att As Teigha.DatabaseServices.DBText
            att = New Teigha.DatabaseServices.DBText()
            att.Position = New Teigha.Geometry.Point3d(0, 0, 0)
            att.TextString = "GM_Sklypo adresas"
            blkTableRecord.AppendEntity(att)
            GeoMatBlokoTekstoSavybes(att, TxtStyleTbl)
            trans.AddNewlyCreatedDBObject(att, True)

            ' A 10-unit line along X from the base point, also given ByBlock properties.
            Dim lin As Teigha.DatabaseServices.Line
            lin = New Teigha.DatabaseServices.Line(New Teigha.Geometry.Point3d(0, 0, 0), New Teigha.Geometry.Point3d(10, 0, 0))
            blkTableRecord.AppendEntity(lin)
            GeoMatBlokoLinijosSavybes(lin)
            trans.AddNewlyCreatedDBObject(lin, True)

            ' Every attribute definition is placed at the origin and made invisible and preset by
            ' GeoMatBlokoAtributoSavybes. Their placement therefore does not matter visually, and
            ' they only carry values.
            Dim attdefiniz As Teigha.DatabaseServices.AttributeDefinition
            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "SAVIVALDYBE", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "SENIUNIJA", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "GYVENAMOJI_VIETOVE", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            ' Only this attribute depends on the flag, so references inserted after a call with
            ' False have no GATVE_NAMO_NR tag.
            If YraGatveNamoNr Then
                attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                    New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                    "GATVE_NAMO_NR", "", TxtStyleTbl("STANDARD"))
                blkTableRecord.AppendEntity(attdefiniz)
                GeoMatBlokoAtributoSavybes(attdefiniz, "")
                trans.AddNewlyCreatedDBObject(attdefiniz, True)
            End If

            '============================================================================
            If BlkTbl.Has("ZemesSklypoKadastroDuomenys4") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("ZemesSklypoKadastroDuomenys4"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If
            If BlkTbl.Has("ZemesSklypoKadastroDuomenys41") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("ZemesSklypoKadastroDuomenys41"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If
            blkTableRecord = New Teigha.DatabaseServices.BlockTableRecord()
            blkTableRecord.Name = "ZemesSklypoKadastroDuomenys41"
            BlkTbl.UpgradeOpen()
            BlkTbl.Add(blkTableRecord)
            trans.AddNewlyCreatedDBObject(blkTableRecord, True)

            att = New Teigha.DatabaseServices.DBText()
            att.Position = New Teigha.Geometry.Point3d(0, 0, 0)
            att.TextString = "GM_Paskirtis ir būdas"
            blkTableRecord.AppendEntity(att)
            GeoMatBlokoTekstoSavybes(att, TxtStyleTbl)
            trans.AddNewlyCreatedDBObject(att, True)

            lin = New Teigha.DatabaseServices.Line(New Teigha.Geometry.Point3d(0, 0, 0), New Teigha.Geometry.Point3d(10, 0, 0))
            blkTableRecord.AppendEntity(lin)
            GeoMatBlokoLinijosSavybes(lin)
            trans.AddNewlyCreatedDBObject(lin, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "NAUD_PASKIRTIS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            ' Here the default value is "-" rather than empty, so an inserted reference shows "-"
            ' wherever a value is not filled in.
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "NAUDOJIMO_BUDAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)
            '============================================================================
            If BlkTbl.Has("Zemes_naudmenu_eksplikacija_pildymas") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("Zemes_naudmenu_eksplikacija_pildymas"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If
            blkTableRecord = New Teigha.DatabaseServices.BlockTableRecord()
            blkTableRecord.Name = "Zemes_naudmenu_eksplikacija_pildymas"
            BlkTbl.UpgradeOpen()
            BlkTbl.Add(blkTableRecord)
            trans.AddNewlyCreatedDBObject(blkTableRecord, True)

            att = New Teigha.DatabaseServices.DBText()
            att.Position = New Teigha.Geometry.Point3d(0, 0, 0)
            att.TextString = "GM_Eksplikacija"
            blkTableRecord.AppendEntity(att)
            GeoMatBlokoTekstoSavybes(att, TxtStyleTbl)
            trans.AddNewlyCreatedDBObject(att, True)

            lin = New Teigha.DatabaseServices.Line(New Teigha.Geometry.Point3d(0, 0, 0), New Teigha.Geometry.Point3d(10, 0, 0))
            blkTableRecord.AppendEntity(lin)
            GeoMatBlokoLinijosSavybes(lin)
            trans.AddNewlyCreatedDBObject(lin, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "VISO", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "ARIAMA", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "SODAI", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PIEVOS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "MISKAI", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "KELIAI", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "UZSTATYTA", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "VANDENYS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "ZELDINIAI", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PELKES", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PAZEISTA", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "NENAUDOJAMA", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "NUSAUSINTA", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "SKLYPO_PLOTAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            '============================================================================
            If BlkTbl.Has("ZemesSklypoKadastroDuomenys5") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("ZemesSklypoKadastroDuomenys5"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If

            If BlkTbl.Has("ZemesSklypoKadastroDuomenys6_P") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("ZemesSklypoKadastroDuomenys6_P"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If

            If BlkTbl.Has("ZemesSklypoKadastroDuomenys6_P1") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("ZemesSklypoKadastroDuomenys6_P1"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If


            If BlkTbl.Has("ZemesSklypoKadastroDuomenys7_P") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("ZemesSklypoKadastroDuomenys7_P"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If

            If BlkTbl.Has("ZemesSklypoKadastroDuomenys7_P1") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("ZemesSklypoKadastroDuomenys7_P1"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If

            ' Rebuilt with the four tags EIL_NR, PAVADINIMAS, NR_PLANE and NR_UNIKALUS that
            ' UzpildytiStatiniuLentele fills. Values are matched by tag, so the order of
            ' definitions here can differ from the order in that tag string.
            blkTableRecord = New Teigha.DatabaseServices.BlockTableRecord()
            blkTableRecord.Name = "ZemesSklypoKadastroDuomenys7_P1"
            BlkTbl.UpgradeOpen()
            BlkTbl.Add(blkTableRecord)
            trans.AddNewlyCreatedDBObject(blkTableRecord, True)

            att = New Teigha.DatabaseServices.DBText()
            att.Position = New Teigha.Geometry.Point3d(0, 0, 0)
            att.TextString = "GM_Statinys"
            blkTableRecord.AppendEntity(att)
            GeoMatBlokoTekstoSavybes(att, TxtStyleTbl)
            trans.AddNewlyCreatedDBObject(att, True)


            lin = New Teigha.DatabaseServices.Line(New Teigha.Geometry.Point3d(0, 0, 0), New Teigha.Geometry.Point3d(10, 0, 0))
            blkTableRecord.AppendEntity(lin)
            GeoMatBlokoLinijosSavybes(lin)
            trans.AddNewlyCreatedDBObject(lin, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "EIL_NR", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PAVADINIMAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "NR_PLANE", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "NR_UNIKALUS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            '============================================================================

            If BlkTbl.Has("ZemesSklypoKadastroDuomenys8_P") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("ZemesSklypoKadastroDuomenys8_P"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If

            If BlkTbl.Has("ZemesSklypoKadastroDuomenys8_P1") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("ZemesSklypoKadastroDuomenys8_P1"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If

            ' Same tag set as ZemesSklypoKadastroDuomenys7_P1. This is the definition
            ' UzpildytiNeprStatiniuLentele inserts.
            blkTableRecord = New Teigha.DatabaseServices.BlockTableRecord()
            blkTableRecord.Name = "ZemesSklypoKadastroDuomenys8_P1"
            BlkTbl.UpgradeOpen()
            BlkTbl.Add(blkTableRecord)
            trans.AddNewlyCreatedDBObject(blkTableRecord, True)

            att = New Teigha.DatabaseServices.DBText()
            att.Position = New Teigha.Geometry.Point3d(0, 0, 0)
            att.TextString = "GM_Statinys ir kitas sav."
            blkTableRecord.AppendEntity(att)
            GeoMatBlokoTekstoSavybes(att, TxtStyleTbl)
            trans.AddNewlyCreatedDBObject(att, True)

            lin = New Teigha.DatabaseServices.Line(New Teigha.Geometry.Point3d(0, 0, 0), New Teigha.Geometry.Point3d(10, 0, 0))
            blkTableRecord.AppendEntity(lin)
            GeoMatBlokoLinijosSavybes(lin)
            trans.AddNewlyCreatedDBObject(lin, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "EIL_NR", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PAVADINIMAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "NR_PLANE", "-", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "NR_UNIKALUS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            '============================================================================
            If BlkTbl.Has("SERVITUTAI_P") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("SERVITUTAI_P"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If
            If BlkTbl.Has("SERVITUTAI_P1") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("SERVITUTAI_P1"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If
            ' Tags EIL_NR, SERV_KODAS, PAVADINIMAS and PLOTAS match the tag string used by
            ' UzpildytiServitutuLentele.
            blkTableRecord = New Teigha.DatabaseServices.BlockTableRecord()
            blkTableRecord.Name = "SERVITUTAI_P1"
            BlkTbl.UpgradeOpen()
            BlkTbl.Add(blkTableRecord)
            trans.AddNewlyCreatedDBObject(blkTableRecord, True)

            att = New Teigha.DatabaseServices.DBText()
            att.Position = New Teigha.Geometry.Point3d(0, 0, 0)
            att.TextString = "GM_Servitutas"
            blkTableRecord.AppendEntity(att)
            GeoMatBlokoTekstoSavybes(att, TxtStyleTbl)
            trans.AddNewlyCreatedDBObject(att, True)

            lin = New Teigha.DatabaseServices.Line(New Teigha.Geometry.Point3d(0, 0, 0), New Teigha.Geometry.Point3d(10, 0, 0))
            blkTableRecord.AppendEntity(lin)
            GeoMatBlokoLinijosSavybes(lin)
            trans.AddNewlyCreatedDBObject(lin, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "EIL_NR", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "SERV_KODAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PAVADINIMAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PLOTAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "-")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            '============================================================================
            If BlkTbl.Has("GRETIMYBE_1") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("GRETIMYBE_1"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If
            ' Tags GRETIMYBE, KADASTRO_NR and PASTABOS match UzpildytiGretimybiuLentele. Their
            ' defaults are empty rather than "-".
            blkTableRecord = New Teigha.DatabaseServices.BlockTableRecord()
            blkTableRecord.Name = "GRETIMYBE_1"
            BlkTbl.UpgradeOpen()
            BlkTbl.Add(blkTableRecord)
            trans.AddNewlyCreatedDBObject(blkTableRecord, True)

            att = New Teigha.DatabaseServices.DBText()
            att.Position = New Teigha.Geometry.Point3d(0, 0, 0)
            att.TextString = "GM_Gretimybė"
            blkTableRecord.AppendEntity(att)
            GeoMatBlokoTekstoSavybes(att, TxtStyleTbl)
            trans.AddNewlyCreatedDBObject(att, True)

            lin = New Teigha.DatabaseServices.Line(New Teigha.Geometry.Point3d(0, 0, 0), New Teigha.Geometry.Point3d(10, 0, 0))
            blkTableRecord.AppendEntity(lin)
            GeoMatBlokoLinijosSavybes(lin)
            trans.AddNewlyCreatedDBObject(lin, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "GRETIMYBE", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "KADASTRO_NR", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PASTABOS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            '============================================================================
            '============================================================================
            If BlkTbl.Has("DUOMENYS") Then
                blkTableRecord = trans.GetObject(BlkTbl.Item("DUOMENYS"), OpenMode.ForWrite)
                blkTableRecord.Erase()
            End If
            ' DUOMENYS is rebuilt with thirteen attributes, from KADASTRO_NR to PASTABOS, all with
            ' empty defaults.
            blkTableRecord = New Teigha.DatabaseServices.BlockTableRecord()
            blkTableRecord.Name = "DUOMENYS"
            BlkTbl.UpgradeOpen()
            BlkTbl.Add(blkTableRecord)
            trans.AddNewlyCreatedDBObject(blkTableRecord, True)

            att = New Teigha.DatabaseServices.DBText()
            att.Position = New Teigha.Geometry.Point3d(0, 0, 0)
            att.TextString = "GM_Duomenys"
            blkTableRecord.AppendEntity(att)
            GeoMatBlokoTekstoSavybes(att, TxtStyleTbl)
            trans.AddNewlyCreatedDBObject(att, True)

            lin = New Teigha.DatabaseServices.Line(New Teigha.Geometry.Point3d(0, 0, 0), New Teigha.Geometry.Point3d(10, 0, 0))
            blkTableRecord.AppendEntity(lin)
            GeoMatBlokoLinijosSavybes(lin)
            trans.AddNewlyCreatedDBObject(lin, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "KADASTRO_NR", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "UNIKALUS_NR", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "SKLYPO_PLOTAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "CENTRO_KOORD", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "MASTELIS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)


            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "ADRESO_KODAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "DUOMENU_NUST_DATA", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PLANO_DATA", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "NASUMO_BALAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "IMONES_KODAS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PAZYMEJIMO_NR", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "LITPOS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            attdefiniz = New Teigha.DatabaseServices.AttributeDefinition( _
                                New Teigha.Geometry.Point3d(0, 0, 0), "", _
                                "PASTABOS", "", TxtStyleTbl("STANDARD"))
            blkTableRecord.AppendEntity(attdefiniz)
            GeoMatBlokoAtributoSavybes(attdefiniz, "")
            trans.AddNewlyCreatedDBObject(attdefiniz, True)

            ' One commit covers every erase and rebuild above. An exception before this point
            ' rolls them all back, though the clearing done at the start stays committed.
            trans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Gives an attribute definition layer 0 with ByBlock colour (ACI 0), linetype and lineweight,
    ''' so it draws in the inserted reference's properties. It also makes the definition annotative,
    ''' 1.0 high, width factor 0.8, invisible and preset. value becomes its default text.
    ''' </summary>
    Public Sub GeoMatBlokoAtributoSavybes(ByRef att As Teigha.DatabaseServices.AttributeDefinition, ByVal value As String)

        att.Layer = "0"
        att.ColorIndex = 0
        att.Linetype = "ByBlock"
        att.LinetypeScale = 1.0
        att.LineWeight = LineWeight.ByBlock
        att.Annotative = AnnotativeStates.True
        att.Justify = AttachmentPoint.BottomLeft
        att.Height = 1.0
        att.Rotation = 0
        att.WidthFactor = 0.8
        att.Oblique = 0

        ' Preset together with invisible means the attribute is never prompted for and never
        ' shown. It exists only to store data in references.
        att.Preset = True
        att.Invisible = True
        att.Constant = False
        att.Verifiable = False
        att.LockPositionInBlock = False
        ' The definition's TextString is the default that SetAttributeFromBlock copies into each
        ' new reference in insert_blkref and Lenta_insert_blkref.
        att.TextString = value
    End Sub
    ''' <summary>
    ''' Same layer-0, ByBlock and annotative settings as the attribute helper, applied to a plain
    ''' label text. The style is looked up by name in the given text style table.
    ''' </summary>
    Public Sub GeoMatBlokoTekstoSavybes(ByRef txt As Teigha.DatabaseServices.DBText, StyleTbl As Teigha.DatabaseServices.TextStyleTable)

        txt.Layer = "0"
        txt.ColorIndex = 0
        txt.Linetype = "ByBlock"
        txt.LinetypeScale = 1.0
        txt.LineWeight = LineWeight.ByBlock
        txt.Annotative = AnnotativeStates.True
        txt.Justify = AttachmentPoint.BottomLeft
        txt.Height = 1.0
        txt.Rotation = 0
        txt.WidthFactor = 0.8
        txt.Oblique = 0

        txt.TextStyleId = StyleTbl("STANDARD")
    End Sub
    ''' <summary>
    ''' Sets layer 0 and ByBlock colour, linetype and lineweight on a line, so the line follows the
    ''' properties of the block reference it is drawn in.
    ''' </summary>
    Public Sub GeoMatBlokoLinijosSavybes(ByRef lin As Teigha.DatabaseServices.Line)

        lin.Layer = "0"
        lin.ColorIndex = 0
        lin.Linetype = "ByBlock"
        lin.LinetypeScale = 1.0
        lin.LineWeight = LineWeight.ByBlock

    End Sub
    ''' <summary>
    ''' Creates the zkada_riba dimension style once, together with the empty _None block it uses as
    ''' an arrowhead. If the style already exists nothing is changed, so a later change to
    ''' MyCommands.mast does not update it.
    ''' </summary>
    Public Sub zkada_ribos_matavimo_stilius()
        With Application.DocumentManager.MdiActiveDocument.Database
            Using DimTrans As Transaction = .TransactionManager.StartTransaction

                Dim DimStyleTbl As DimStyleTable
                DimStyleTbl = DimTrans.GetObject(.DimStyleTableId, OpenMode.ForRead)
                If Not DimStyleTbl.Has("zkada_riba") Then
                    Dim blkTable As BlockTable
                    blkTable = DimTrans.GetObject(.BlockTableId, OpenMode.ForRead)
                    ' An empty block definition used as the arrow block draws nothing at the
                    ' dimension ends.
                    If Not blkTable.Has("_None") Then
                        Dim blktablerecord As New BlockTableRecord
                        blktablerecord.Name = "_None"
                        blkTable.UpgradeOpen()
                        blkTable.Add(blktablerecord)
                        DimTrans.AddNewlyCreatedDBObject(blktablerecord, True)
                    End If
                    Dim DimTableRec As New DimStyleTableRecord
                    DimTableRec.Name = "zkada_riba"
                    DimStyleTbl.UpgradeOpen()
                    DimStyleTbl.Add(DimTableRec)
                    DimTrans.AddNewlyCreatedDBObject(DimTableRec, True)
                    Dim TextStyleTbl As TextStyleTable
                    TextStyleTbl = DimTrans.GetObject(.TextStyleTableId, OpenMode.ForRead)
                    ' The text style is looked up by name. Symbol table lookups ignore case, so
                    ' "Standard" finds the drawing's STANDARD style.
                    DimTableRec.Dimtxsty = TextStyleTbl("Standard")
                    DimTableRec.Dimblk = blkTable("_None")
                    ' Both halves of the dimension line and both extension lines are suppressed,
                    ' so this style shows only the measured text.
                    DimTableRec.Dimsd1 = True
                    DimTableRec.Dimsd2 = True
                    DimTableRec.Dimse1 = True
                    DimTableRec.Dimse2 = True
                    ' Text 2 units high, two decimal places, and a 0.5 gap around the text.
                    DimTableRec.Dimtxt = 2
                    DimTableRec.Dimdec = 2
                    DimTableRec.Dimgap = 0.5
                    ' With both inside and outside horizontal options off, the text is aligned
                    ' with the dimension line instead of staying horizontal.
                    DimTableRec.Dimtih = False
                    DimTableRec.Dimtoh = False
                    ' Fill mode 1 puts the drawing background colour behind the dimension text,
                    ' hiding linework under it.
                    DimTableRec.Dimtfill = 1
                    DimTableRec.Dimtfillclr = Teigha.Colors.Color.FromColorIndex(Teigha.Colors.ColorMethod.ByBlock, 0)
                    ' The overall scale is copied from MyCommands.mast once, when the style is
                    ' created.
                    DimTableRec.Dimscale = MyCommands.mast
                End If
                DimTrans.Commit()
            End Using
        End With
    End Sub
    ''' <summary>
    ''' Creates the zkada_kiti dimension style once. Unlike zkada_riba it keeps both dimension
    ''' lines, suppresses only the extension lines and uses the default arrowheads at size 1.5. An
    ''' existing style is left unchanged.
    ''' </summary>
    Public Sub zkada_kiti_matavimo_stilius()
        With Application.DocumentManager.MdiActiveDocument.Database

            Using DimTrans As Transaction = .TransactionManager.StartTransaction
                Dim DimStyleTbl As Teigha.DatabaseServices.DimStyleTable
                DimStyleTbl = DimTrans.GetObject(.DimStyleTableId, OpenMode.ForRead)
                If Not DimStyleTbl.Has("zkada_kiti") Then
                    Dim blkTable As Teigha.DatabaseServices.BlockTable
                    blkTable = DimTrans.GetObject(.BlockTableId, OpenMode.ForRead)
                    Dim DimTableRec As New Teigha.DatabaseServices.DimStyleTableRecord
                    DimTableRec.Name = "zkada_kiti"
                    DimStyleTbl.UpgradeOpen()
                    DimStyleTbl.Add(DimTableRec)
                    DimTrans.AddNewlyCreatedDBObject(DimTableRec, True)

                    DimTableRec.Dimsd1 = False
                    DimTableRec.Dimsd2 = False
                    DimTableRec.Dimse1 = True
                    DimTableRec.Dimse2 = True
                    DimTableRec.Dimtxt = 2
                    DimTableRec.Dimdec = 2
                    DimTableRec.Dimgap = 0.5
                    DimTableRec.Dimtih = False
                    DimTableRec.Dimtoh = False
                    ' User-positioned text, and a dimension line forced between the extension
                    ' points even when the text sits outside.
                    DimTableRec.Dimupt = True
                    DimTableRec.Dimtofl = True
                    DimTableRec.Dimdli = 5
                    DimTableRec.Dimexe = 1
                    DimTableRec.Dimexo = 0.3
                    DimTableRec.Dimasz = 1.5
                    DimTableRec.Dimscale = MyCommands.mast
                End If
                DimTrans.Commit()
            End Using

        End With

    End Sub
    ''' <summary>
    ''' Creates zkada_kitos_linijos once, as a smaller version of zkada_riba: text only, with height
    ''' 1.4 and gap 0.3, the same background fill and _None arrow block. No text style is set, so
    ''' the style's default applies.
    ''' </summary>
    Public Sub zkada_kitu_liniju_matavimo_stilius()
        With Application.DocumentManager.MdiActiveDocument.Database
            Using DimTrans As Transaction = .TransactionManager.StartTransaction
                Dim DimStyleTbl As DimStyleTable
                DimStyleTbl = DimTrans.GetObject(.DimStyleTableId, OpenMode.ForRead)
                If Not DimStyleTbl.Has("zkada_kitos_linijos") Then
                    Dim blkTable As BlockTable
                    blkTable = DimTrans.GetObject(.BlockTableId, OpenMode.ForRead)
                    If Not blkTable.Has("_None") Then
                        Dim blktablerecord As New BlockTableRecord
                        blktablerecord.Name = "_None"
                        blkTable.UpgradeOpen()
                        blkTable.Add(blktablerecord)
                        DimTrans.AddNewlyCreatedDBObject(blktablerecord, True)
                    End If
                    Dim DimTableRec As New DimStyleTableRecord
                    DimTableRec.Name = "zkada_kitos_linijos"
                    DimStyleTbl.UpgradeOpen()
                    DimStyleTbl.Add(DimTableRec)
                    DimTrans.AddNewlyCreatedDBObject(DimTableRec, True)

                    DimTableRec.Dimblk = blkTable("_None")
                    DimTableRec.Dimsd1 = True
                    DimTableRec.Dimsd2 = True
                    DimTableRec.Dimse1 = True
                    DimTableRec.Dimse2 = True
                    DimTableRec.Dimtxt = 1.4
                    DimTableRec.Dimdec = 2
                    DimTableRec.Dimgap = 0.3
                    DimTableRec.Dimtih = False
                    DimTableRec.Dimtoh = False
                    DimTableRec.Dimtfill = 1
                    DimTableRec.Dimtfillclr = Teigha.Colors.Color.FromColorIndex(Teigha.Colors.ColorMethod.ByBlock, 0)
                    DimTableRec.Dimscale = MyCommands.mast

                End If
                DimTrans.Commit()
            End Using
        End With
    End Sub
    ''' <summary>
    ''' Makes sure the Zkada_lent_standard text style and the zkada_atstumai table style exist, then
    ''' makes zkada_atstumai the drawing's current table style. An existing table style is reused as
    ''' it is.
    ''' </summary>
    Public Sub RibosAtstTableStyle()
        With Application.DocumentManager.MdiActiveDocument.Database

            Using TableTrans As Transaction = .TransactionManager.StartTransaction()

                Dim tableDictionary As DBDictionary
                ' The table style dictionary is opened for write from the start, because a new
                ' style may be added in the Catch branch.
                tableDictionary = TableTrans.GetObject(.TableStyleDictionaryId, OpenMode.ForWrite)
                Dim TextStyleTbl As TextStyleTable
                TextStyleTbl = TableTrans.GetObject(.TextStyleTableId, OpenMode.ForRead)
                ' Lookups ignore case, so this finds the style even though it is created with a
                ' capital Z.
                If Not TextStyleTbl.Has("zkada_lent_standard") Then
                    Dim acTextStyleTblRec As New TextStyleTableRecord
                    acTextStyleTblRec.Name = "Zkada_lent_standard"
                    ' Text size 0 leaves the height free, so the 2.5 height set in the table style
                    ' applies. XScale 0.8 narrows the characters.
                    acTextStyleTblRec.TextSize = 0
                    acTextStyleTblRec.XScale = 0.8
                    ' The font file is expected next to the assembly, at the path returned by
                    ' GetAssemblyPath. When the file is missing the style keeps its default font.
                    Dim FontFile As String = GetAssemblyPath() + "\Lt.shx"
                    If My.Computer.FileSystem.FileExists(FontFile) Then
                        acTextStyleTblRec.FileName = FontFile
                    End If
                    TextStyleTbl.UpgradeOpen()
                    TextStyleTbl.Add(acTextStyleTblRec)
                    TableTrans.AddNewlyCreatedDBObject(acTextStyleTblRec, True)
                End If

                Dim acDocTableStyle As TableStyle
                Try
                    ' GetAt throws when the key is absent, and that exception is what leads to the
                    ' Catch branch that builds the style. Any other failure here also ends up
                    ' creating the style.
                    acDocTableStyle = DirectCast(TableTrans.GetObject(tableDictionary.GetAt("zkada_atstumai"), OpenMode.ForWrite), Teigha.DatabaseServices.TableStyle)
                Catch
                    acDocTableStyle = New Teigha.DatabaseServices.TableStyle
                    ' The data, header and title cell styles all get the same 1.0 margins on every
                    ' side, string data type, middle-centre alignment, the Zkada_lent_standard
                    ' text style and 2.5 text height.
                    acDocTableStyle.SetMargin(CellMargins.Bottom, 1.0, "_DATA")
                    acDocTableStyle.SetMargin(CellMargins.Left, 1.0, "_DATA")
                    acDocTableStyle.SetMargin(CellMargins.Right, 1.0, "_DATA")
                    acDocTableStyle.SetMargin(CellMargins.Top, 1.0, "_DATA")
                    acDocTableStyle.SetDataType(Teigha.DatabaseServices.DataType.String, Teigha.DatabaseServices.UnitType.Distance, Teigha.DatabaseServices.RowType.DataRow)
                    acDocTableStyle.SetAlignment(CellAlignment.MiddleCenter, Teigha.DatabaseServices.RowType.DataRow)
                    acDocTableStyle.SetTextStyle(TextStyleTbl("zkada_lent_standard"), Teigha.DatabaseServices.RowType.DataRow)
                    acDocTableStyle.SetTextHeight(2.5, Teigha.DatabaseServices.RowType.DataRow)

                    acDocTableStyle.SetMargin(CellMargins.Bottom, 1.0, "_HEADER")
                    acDocTableStyle.SetMargin(CellMargins.Left, 1.0, "_HEADER")
                    acDocTableStyle.SetMargin(CellMargins.Right, 1.0, "_HEADER")
                    acDocTableStyle.SetMargin(CellMargins.Top, 1.0, "_HEADER")
                    acDocTableStyle.SetDataType(Teigha.DatabaseServices.DataType.String, Teigha.DatabaseServices.UnitType.Distance, Teigha.DatabaseServices.RowType.HeaderRow)
                    acDocTableStyle.SetAlignment(CellAlignment.MiddleCenter, Teigha.DatabaseServices.RowType.HeaderRow)
                    acDocTableStyle.SetTextStyle(TextStyleTbl("zkada_lent_standard"), Teigha.DatabaseServices.RowType.HeaderRow)
                    acDocTableStyle.SetTextHeight(2.5, Teigha.DatabaseServices.RowType.HeaderRow)

                    acDocTableStyle.SetMargin(CellMargins.Bottom, 1.0, "_TITLE")
                    acDocTableStyle.SetMargin(CellMargins.Left, 1.0, "_TITLE")
                    acDocTableStyle.SetMargin(CellMargins.Right, 1.0, "_TITLE")
                    acDocTableStyle.SetMargin(CellMargins.Top, 1.0, "_TITLE")
                    acDocTableStyle.SetDataType(Teigha.DatabaseServices.DataType.String, Teigha.DatabaseServices.UnitType.Distance, Teigha.DatabaseServices.RowType.TitleRow)
                    acDocTableStyle.SetAlignment(CellAlignment.MiddleCenter, Teigha.DatabaseServices.RowType.TitleRow)
                    acDocTableStyle.SetTextStyle(TextStyleTbl("zkada_lent_standard"), Teigha.DatabaseServices.RowType.TitleRow)
                    acDocTableStyle.SetTextHeight(2.5, Teigha.DatabaseServices.RowType.TitleRow)

                    ' The style is stored in the dictionary under its key before it is registered
                    ' with the transaction, which the table style line below needs in order to
                    ' find it.
                    tableDictionary.SetAt("zkada_atstumai", acDocTableStyle)
                    TableTrans.AddNewlyCreatedDBObject(acDocTableStyle, True)
                End Try
                acDocTableStyle.Dispose()
                tableDictionary.DowngradeOpen()
                ' Sets the drawing's current table style to the dictionary entry, whichever branch
                ' supplied it.
                .Tablestyle = tableDictionary.GetAt("zkada_atstumai")
                tableDictionary.Dispose()
                TableTrans.Commit()

            End Using
        End With
    End Sub
    ''' <summary>
    ''' Same steps as RibosAtstTableStyle, for a table style named zkada_KT that uses the same text
    ''' style. Calling both leaves the current table style set by whichever ran last.
    ''' </summary>
    Public Sub KTTableStyle()
        With Application.DocumentManager.MdiActiveDocument.Database
            Using TableTrans As Transaction = .TransactionManager.StartTransaction()

                Dim tableDictionary As DBDictionary
                tableDictionary = TableTrans.GetObject(.TableStyleDictionaryId, OpenMode.ForWrite)
                Dim TextStyleTbl As TextStyleTable
                TextStyleTbl = TableTrans.GetObject(.TextStyleTableId, OpenMode.ForRead)
                If Not TextStyleTbl.Has("zkada_lent_standard") Then
                    Dim acTextStyleTblRec As New TextStyleTableRecord
                    acTextStyleTblRec.Name = "Zkada_lent_standard"
                    acTextStyleTblRec.TextSize = 0
                    acTextStyleTblRec.XScale = 0.8
                    Dim FontFile As String = GetAssemblyPath() + "\Lt.shx"
                    If My.Computer.FileSystem.FileExists(FontFile) Then
                        acTextStyleTblRec.FileName = FontFile
                    End If
                    TextStyleTbl.UpgradeOpen()
                    TextStyleTbl.Add(acTextStyleTblRec)
                    TableTrans.AddNewlyCreatedDBObject(acTextStyleTblRec, True)
                End If

                Dim acDocTableStyle As TableStyle
                Try
                    acDocTableStyle = DirectCast(TableTrans.GetObject(tableDictionary.GetAt("zkada_KT"), OpenMode.ForWrite), Teigha.DatabaseServices.TableStyle)
                Catch
                    acDocTableStyle = New Teigha.DatabaseServices.TableStyle
                    acDocTableStyle.SetMargin(CellMargins.Bottom, 1.0, "_DATA")
                    acDocTableStyle.SetMargin(CellMargins.Left, 1.0, "_DATA")
                    acDocTableStyle.SetMargin(CellMargins.Right, 1.0, "_DATA")
                    acDocTableStyle.SetMargin(CellMargins.Top, 1.0, "_DATA")
                    acDocTableStyle.SetDataType(Teigha.DatabaseServices.DataType.String, Teigha.DatabaseServices.UnitType.Distance, Teigha.DatabaseServices.RowType.DataRow)
                    acDocTableStyle.SetAlignment(CellAlignment.MiddleCenter, Teigha.DatabaseServices.RowType.DataRow)
                    acDocTableStyle.SetTextStyle(TextStyleTbl("zkada_lent_standard"), Teigha.DatabaseServices.RowType.DataRow)
                    acDocTableStyle.SetTextHeight(2.5, Teigha.DatabaseServices.RowType.DataRow)

                    acDocTableStyle.SetMargin(CellMargins.Bottom, 1.0, "_HEADER")
                    acDocTableStyle.SetMargin(CellMargins.Left, 1.0, "_HEADER")
                    acDocTableStyle.SetMargin(CellMargins.Right, 1.0, "_HEADER")
                    acDocTableStyle.SetMargin(CellMargins.Top, 1.0, "_HEADER")
                    acDocTableStyle.SetDataType(Teigha.DatabaseServices.DataType.String, Teigha.DatabaseServices.UnitType.Distance, Teigha.DatabaseServices.RowType.HeaderRow)
                    acDocTableStyle.SetAlignment(CellAlignment.MiddleCenter, Teigha.DatabaseServices.RowType.HeaderRow)
                    acDocTableStyle.SetTextStyle(TextStyleTbl("zkada_lent_standard"), Teigha.DatabaseServices.RowType.HeaderRow)
                    acDocTableStyle.SetTextHeight(2.5, Teigha.DatabaseServices.RowType.HeaderRow)

                    acDocTableStyle.SetMargin(CellMargins.Bottom, 1.0, "_TITLE")
                    acDocTableStyle.SetMargin(CellMargins.Left, 1.0, "_TITLE")
                    acDocTableStyle.SetMargin(CellMargins.Right, 1.0, "_TITLE")
                    acDocTableStyle.SetMargin(CellMargins.Top, 1.0, "_TITLE")
                    acDocTableStyle.SetDataType(Teigha.DatabaseServices.DataType.String, Teigha.DatabaseServices.UnitType.Distance, Teigha.DatabaseServices.RowType.TitleRow)
                    acDocTableStyle.SetAlignment(CellAlignment.MiddleCenter, Teigha.DatabaseServices.RowType.TitleRow)
                    acDocTableStyle.SetTextStyle(TextStyleTbl("zkada_lent_standard"), Teigha.DatabaseServices.RowType.TitleRow)
                    acDocTableStyle.SetTextHeight(2.5, Teigha.DatabaseServices.RowType.TitleRow)


                    tableDictionary.SetAt("zkada_KT", acDocTableStyle)
                    TableTrans.AddNewlyCreatedDBObject(acDocTableStyle, True)
                End Try
                acDocTableStyle.Dispose()
                tableDictionary.DowngradeOpen()
                .Tablestyle = tableDictionary.GetAt("zkada_KT")
                tableDictionary.Dispose()
                TableTrans.Commit()
            End Using
        End With
    End Sub
    ''' <summary>
    ''' Returns the ObjectId of the first attribute reference whose Tag equals vardas on block
    ''' reference oid. If there is no such tag it returns a null ObjectId. Callers open the result
    ''' in their own transaction, so an absent tag must be ruled out before they do.
    ''' </summary>
    Public Function blkrefattr(oid As Teigha.DatabaseServices.ObjectId, vardas As String) As Teigha.DatabaseServices.ObjectId
        Dim db As Teigha.DatabaseServices.Database = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Database
        blkrefattr = New Teigha.DatabaseServices.ObjectId
        Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
            Dim Tokens As Teigha.DatabaseServices.AttributeCollection
            ' oid must refer to a block reference; anything else makes the DirectCast throw
            ' InvalidCastException.
            Tokens = DirectCast(trans.GetObject(oid, Teigha.DatabaseServices.OpenMode.ForRead), Teigha.DatabaseServices.BlockReference).AttributeCollection
            For Each objId As Teigha.DatabaseServices.ObjectId In Tokens
                ' The first matching tag wins. Each attribute is opened only to read its tag.
                If DirectCast(trans.GetObject(objId, Teigha.DatabaseServices.OpenMode.ForRead), Teigha.DatabaseServices.AttributeReference).Tag = vardas Then
                    blkrefattr = objId
                    Exit For
                End If
            Next

            ' This transaction is often nested in the caller's, and it only reads, so its commit
            ' changes nothing.
            trans.Commit()
        End Using

    End Function
    ''' <summary>
    ''' Returns False and shows promt_jei_ne at the first vertex whose X coordinate has more than
    ''' two decimals, otherwise True. Example: X = 100.123 rounds to 100.12, which differs, so the
    ''' check fails; X = 100.12 passes. Only X is compared.
    ''' </summary>
    Public Function yra_polyline_suapvalinta(ByVal riba As Teigha.DatabaseServices.Polyline, ByVal promt_jei_ne As String) As Boolean
        yra_polyline_suapvalinta = True
        Dim p As Teigha.Geometry.Point2d
        For i As Integer = 0 To riba.NumberOfVertices - 1
            p = riba.GetPoint2dAt(i)
            If p.X <> System.Math.Round(p.X, 2) Then
                Application.ShowAlertDialog(promt_jei_ne)
                yra_polyline_suapvalinta = False
                Exit Function
            End If
        Next i
    End Function
    ''' <summary>
    ''' Asks the user to select block references whose names are listed in blknames, separated by ",
    ''' ", and returns the text of attribute atrtag from each, in selection-set order. It returns an
    ''' empty String array when no names are given or the selection is cancelled.
    ''' </summary>
    Public Function select_acad_blkrefatr_toarray(ByVal blknames As String, ByVal atrtag As String, ByVal promt As String) As Array
        Dim Block_names As String() = txt_arr(blknames, ", ")
        Dim Reiksmes(-1) As System.String
        If Block_names.Length > 0 Then
            Dim db As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
            Dim ed As Editor
            ed = Application.DocumentManager.MdiActiveDocument.Editor

            Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
                Dim UBBN As Integer = UBound(Block_names)
                ' The filter has one entry per name plus an opening and a closing operator.
                ' Example: "A, B" gives 4 entries, at indexes 0 to 3.
                Dim td(UBBN + 2) As Teigha.DatabaseServices.TypedValue
                td.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Operator, " <Or "), 0)
                For bn As Integer = 0 To UBBN
                    td.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.BlockName, Block_names(bn)), bn + 1)
                Next
                td.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Operator, " Or> "), UBBN + 2)

                Dim sf As SelectionFilter = New SelectionFilter(td)
                Dim po As PromptSelectionOptions = New PromptSelectionOptions()
                po.MessageForAdding = promt
                ' Duplicates are refused, so each reference contributes at most one value.
                po.AllowDuplicates = False
                po.AllowSubSelections = True
                Dim psr As PromptSelectionResult = ed.GetSelection(po, sf)

                If psr.Status = PromptStatus.OK Then
                    Dim sset As SelectionSet = psr.Value
                    For Each sObj As SelectedObject In sset
                        If Not IsDBNull(sObj) Then
                            Dim blkref As Teigha.DatabaseServices.BlockReference = trans.GetObject(sObj.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)
                            If Not IsDBNull(blkref) Then
                                ' Every selected reference must carry atrtag, because a null id
                                ' from blkrefattr cannot be opened.
                                Dim attref As Teigha.DatabaseServices.AttributeReference = trans.GetObject(blkrefattr(blkref.ObjectId, atrtag), Teigha.DatabaseServices.OpenMode.ForRead)
                                If Not IsNothing(attref) Then
                                    ' The array grows by one element per value, so the result
                                    ' keeps the order of the selection set.
                                    ReDim Preserve Reiksmes(UBound(Reiksmes) + 1)
                                    Reiksmes(UBound(Reiksmes)) = attref.TextString
                                End If
                            End If
                        End If
                    Next
                End If
                trans.Commit()
            End Using
        End If
        Return Reiksmes
    End Function
    ''' <summary>
    ''' Asks the user to pick a lightweight polyline and returns its area rounded to whole units. It
    ''' returns 0 when the pick is cancelled, the entity is not that class, the polyline is open, or
    ''' a vertex fails the two-decimal check. Every rejection except cancel shows an alert.
    ''' </summary>
    Public Function get_polyline_area(ByVal promt As String) As Double
        get_polyline_area = 0
        Dim db As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim ed As Editor
        ed = Application.DocumentManager.MdiActiveDocument.Editor
        Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
            Dim polint As PromptEntityOptions = New PromptEntityOptions(vbLf + promt)
            Dim polres As PromptEntityResult = ed.GetEntity(polint)
            If polres.Status = PromptStatus.OK Then
                ' Only lightweight polylines (AcDbPolyline) are accepted. Older 2D and 3D
                ' polylines are rejected with a message naming the class that was picked.
                If polres.ObjectId.ObjectClass.Name = "AcDbPolyline" Then

                    Dim polyl As Teigha.DatabaseServices.Polyline = trans.GetObject(polres.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)
                    If polyl.Closed Then
                        If yra_polyline_suapvalinta(polyl, "Polilinijos koordinatės nesuapvalintos") Then
                            ' Math.Round with no mode rounds halves to even: an area of 1234.5
                            ' becomes 1234, and 1235.5 becomes 1236.
                            get_polyline_area = System.Math.Round(polyl.Area, 0)
                        End If
                    Else
                        Application.ShowAlertDialog("Parodyta polilinija neuždaryta")
                    End If


                Else
                    Application.ShowAlertDialog("Parodėte ne poliliniją, o:  " + polres.ObjectId.ObjectClass.Name)
                End If
            End If
            trans.Commit()
        End Using
        Return get_polyline_area
    End Function
    ''' <summary>
    ''' Finds, on layer layname, the block references named blkname whose attribute atrtag has the
    ''' text atrvalue, and returns the last one found, or a null ObjectId when none match. No user
    ''' input is needed.
    ''' </summary>
    Public Function get_blkref(ByVal blkname As String, ByVal atrtag As String, ByVal atrvalue As String, ByVal layname As String) As Teigha.DatabaseServices.ObjectId
        Dim db As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim ed As Editor
        get_blkref = New Teigha.DatabaseServices.ObjectId
        ed = Application.DocumentManager.MdiActiveDocument.Editor
        Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
            ' The two filter entries are combined with an implicit AND: same block name and same
            ' layer.
            Dim td(1) As Teigha.DatabaseServices.TypedValue
            td.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.BlockName, blkname), 0)
            td.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.LayerName, layname), 1)

            Dim sf As SelectionFilter = New SelectionFilter(td)
            Dim psr As PromptSelectionResult = ed.SelectAll(sf)
            If psr.Status = PromptStatus.OK Then
                Dim sset As SelectionSet = psr.Value
                For Each sObj As SelectedObject In sset
                    If Not IsDBNull(sObj) Then
                        Dim blkref As Teigha.DatabaseServices.BlockReference = trans.GetObject(sObj.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)
                        If Not IsDBNull(blkref) Then
                            Dim attref As Teigha.DatabaseServices.AttributeReference = trans.GetObject(blkrefattr(blkref.ObjectId, atrtag), Teigha.DatabaseServices.OpenMode.ForRead)
                            ' The loop does not stop at the first match, so when several
                            ' references match, the one last in the selection set is returned.
                            If Not IsNothing(attref) And attref.TextString = atrvalue Then
                                get_blkref = blkref.ObjectId
                            End If
                        End If
                    End If
                Next
            End If
            trans.Commit()
        End Using

    End Function
    ''' <summary>
    ''' Moves a block reference so that its insertion point lands on point3d. It applies a
    ''' displacement from the current position rather than setting Position directly, so attached
    ''' attribute references move along with it.
    ''' </summary>
    Public Sub set_blkref_insertion_point(ByVal Oid As Teigha.DatabaseServices.ObjectId, ByVal point3d As Teigha.Geometry.Point3d)

        Dim workDb As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
        Using trans As Teigha.DatabaseServices.Transaction = workDb.TransactionManager.StartTransaction
            Dim blkref As Teigha.DatabaseServices.BlockReference = trans.GetObject(Oid, Teigha.DatabaseServices.OpenMode.ForWrite)
            Dim v As Teigha.Geometry.Vector3d = blkref.Position.GetVectorTo(point3d)
            blkref.TransformBy(Teigha.Geometry.Matrix3d.Displacement(v))
            trans.Commit()
        End Using

    End Sub
    ''' <summary>
    ''' Inserts a reference to block blkname at point3d with uniform scale into CurrSpaceId, or into
    ''' the current space when that id is null. It creates one attribute reference per attribute
    ''' definition. atrtags and atrvalues are backslash-separated lists matched by position. Layer,
    ''' colour and the other properties come from the current database defaults.
    ''' </summary>
    Public Sub insert_blkref(ByVal blkname As String, ByVal atrtags As String, ByVal atrvalues As String, _
                             ByVal point3d As Teigha.Geometry.Point3d, ByVal scale As Double, _
                             ByVal CurrSpaceId As Teigha.DatabaseServices.ObjectId, _
                             ByVal matomas As Boolean)
        Dim workDb As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
        Using trans As Teigha.DatabaseServices.Transaction = workDb.TransactionManager.StartTransaction

            Dim blkTbl As Teigha.DatabaseServices.BlockTable = DirectCast(trans.GetObject(workDb.BlockTableId, Teigha.DatabaseServices.OpenMode.ForRead), Teigha.DatabaseServices.BlockTable)
            Dim blkTblRec As Teigha.DatabaseServices.BlockTableRecord
            Dim aDefObjId As Teigha.DatabaseServices.ObjectId
            Dim acBlkRef As Teigha.DatabaseServices.BlockReference = Nothing
            Dim aDefObj As Teigha.DatabaseServices.Entity
            Dim attdef As Teigha.DatabaseServices.AttributeDefinition
            Dim modelSpace As Teigha.DatabaseServices.BlockTableRecord
            ' A null space id means the current space. Either way, the space is opened for write
            ' before the block name is checked.
            If CurrSpaceId.IsNull Then
                modelSpace = DirectCast(trans.GetObject(workDb.CurrentSpaceId, Teigha.DatabaseServices.OpenMode.ForWrite), Teigha.DatabaseServices.BlockTableRecord)
            Else
                modelSpace = DirectCast(trans.GetObject(CurrSpaceId, Teigha.DatabaseServices.OpenMode.ForWrite), Teigha.DatabaseServices.BlockTableRecord)
            End If


            ' When the block name is missing nothing is inserted, and the transaction is still
            ' committed without error.
            If blkTbl.Has(blkname) Then
                blkTblRec = DirectCast(trans.GetObject(blkTbl.Item(blkname), Teigha.DatabaseServices.OpenMode.ForRead), Teigha.DatabaseServices.BlockTableRecord)
                acBlkRef = New Teigha.DatabaseServices.BlockReference(point3d, blkTbl.Item(blkname))
                acBlkRef.ScaleFactors = New Teigha.Geometry.Scale3d(scale)
                ' SetDatabaseDefaults gives the reference the current layer, colour, linetype and
                ' lineweight, unlike Lenta_insert_blkref, which forces layer 0 and ByBlock.
                acBlkRef.SetDatabaseDefaults()
                If Not matomas Then
                    acBlkRef.Visible = False
                End If
                modelSpace.AppendEntity(acBlkRef)
                trans.AddNewlyCreatedDBObject(acBlkRef, True)
                ' Both lists are split on a backslash, and the i-th tag pairs with the i-th value.
                ' Example: tags "EIL_NR\PLOTAS" and values "1\250" put "1" in EIL_NR and "250" in
                ' PLOTAS.
                Dim atrtaglist As System.String() = txt_arr(atrtags, "\")
                Dim atrvallist As System.String() = txt_arr(atrvalues, "\")
                ' Every entity of the definition is opened, but only attribute definitions produce
                ' attribute references. Lines and texts stay in the definition.
                For Each aDefObjId In blkTblRec
                    aDefObj = DirectCast(trans.GetObject(aDefObjId, Teigha.DatabaseServices.OpenMode.ForRead, False), Teigha.DatabaseServices.Entity)
                    If TypeOf aDefObj Is Teigha.DatabaseServices.AttributeDefinition Then
                        attdef = TryCast(aDefObj, Teigha.DatabaseServices.AttributeDefinition)
                        Dim attref As Teigha.DatabaseServices.AttributeReference = New Teigha.DatabaseServices.AttributeReference()
                        ' SetAttributeFromBlock copies the definition, including its default text,
                        ' and places it through the reference's transform, so position, scale and
                        ' rotation follow the new reference.
                        attref.SetAttributeFromBlock(attdef, acBlkRef.BlockTransform)
                        ' Every tag in the list is checked. A tag that is not listed keeps the
                        ' definition's default value, and a tag listed twice takes the later
                        ' value.
                        For i As Integer = 0 To UBound(atrtaglist)
                            If attref.Tag = atrtaglist(i) Then

                                DirectCast(attref, Teigha.DatabaseServices.DBText).TextString = atrvallist(i)
                            End If
                        Next
                        ' The attribute is attached to the reference before it is registered with
                        ' the transaction. Both steps are needed for it to be committed.
                        acBlkRef.AttributeCollection.AppendAttribute(attref)
                        trans.AddNewlyCreatedDBObject(attref, True)
                    End If
                Next


            End If
            trans.Commit()
        End Using

    End Sub
    ''' <summary>
    ''' For every blkname reference on layer layname, reads attribute atrtag, drops its first
    ''' character and reads the rest as a number. A reference whose number equals num is erased, and
    ''' numbers above num are decreased by one. Example with num = 3: "S5" becomes "S4", "S3" is
    ''' erased, and "S2" stays as it is.
    ''' </summary>
    Public Sub TIdelsort(ByVal num As Integer, ByVal blkname As String, ByVal atrtag As String, ByVal layname As String)
        Dim db As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim ed As Editor
        Dim sk3 As String
        ed = Application.DocumentManager.MdiActiveDocument.Editor
        Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
            Dim td(1) As Teigha.DatabaseServices.TypedValue
            td.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.BlockName, blkname), 0)
            td.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.LayerName, layname), 1)

            Dim sf As SelectionFilter = New SelectionFilter(td)
            Dim psr As PromptSelectionResult = ed.SelectAll(sf)
            If psr.Status = PromptStatus.OK Then
                Dim sset As SelectionSet = psr.Value
                For Each sObj As SelectedObject In sset
                    If Not IsDBNull(sObj) Then
                        Dim blkref As Teigha.DatabaseServices.BlockReference = trans.GetObject(sObj.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)
                        If Not IsDBNull(blkref) Then
                            Dim attref As Teigha.DatabaseServices.AttributeReference = trans.GetObject(blkrefattr(blkref.ObjectId, atrtag), Teigha.DatabaseServices.OpenMode.ForRead)
                            If Not IsNothing(attref) Then
                                Dim sk1 As String = attref.TextString
                                ' Mid from position 2 drops the first character, whatever it is,
                                ' and Val reads the leading numeric part, so "S12" gives 12 and an
                                ' empty remainder gives 0.
                                sk3 = Mid(sk1, 2)
                                If Val(sk3) > num Then
                                    attref.UpgradeOpen()
                                    ' The new text always starts with "S", whatever the old first
                                    ' character was. Subtraction binds tighter than &, so "S7"
                                    ' becomes "S" & 6 = "S6".
                                    attref.TextString = "S" & Val(sk3) - 1
                                ElseIf Val(sk3) = num Then
                                    ' The matching reference is erased inside this transaction.
                                    ' Its attributes were already read above, so later iterations
                                    ' are not affected.
                                    blkref.UpgradeOpen()
                                    blkref.Erase()
                                End If
                            End If
                        End If
                    End If
                Next
            End If

            trans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Changes the current view. With both corners at the origin and no center, it fits the drawing
    ''' extents. With corners, it fits that window. With a non-origin pCenter, it recentres while
    ''' keeping the current view size. dFactor multiplies the final height and width, and 0 leaves
    ''' the size as it is.
    ''' </summary>
    Public Sub Zoom(ByVal pMin As Teigha.Geometry.Point3d, ByVal pMax As Teigha.Geometry.Point3d, ByVal pCenter As Teigha.Geometry.Point3d, ByVal dFactor As Double)
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acDb As Database = acDoc.Database
        ' Get the current view for modelspace
        Dim iVportmode As Integer = Convert.ToInt32(Application.GetSystemVariable("CVPORT"))
        ' Get the extents of modelspace
        If acDb.TileMode Then
            ' Two origin corners mean "zoom to extents". Model space (TileMode) uses the model
            ' extents.
            If pMin.Equals(New Teigha.Geometry.Point3d()) And pMax.Equals(New Teigha.Geometry.Point3d()) Then
                pMin = acDb.Extmin
                pMax = acDb.Extmax
            End If
        Else
            ' In a layout, viewport 1 is the paper space view, so the paper extents are used.
            ' Inside a model viewport the model extents are used.
            If iVportmode = 1 Then
                If pMin.Equals(New Teigha.Geometry.Point3d()) And pMax.Equals(New Teigha.Geometry.Point3d()) Then
                    pMin = acDb.Pextmin
                    pMax = acDb.Pextmax
                End If
            Else
                If pMin.Equals(New Teigha.Geometry.Point3d()) And pMax.Equals(New Teigha.Geometry.Point3d()) Then
                    pMin = acDb.Extmin
                    pMax = acDb.Extmax
                End If
            End If
        End If

        ' This transaction only brackets the view change. The view record is taken from the
        ' editor, not opened from the database.
        Using acTrans As Transaction = acDb.TransactionManager.StartTransaction()
            Using acView As Teigha.DatabaseServices.ViewTableRecord = acDoc.Editor.GetCurrentView()
                Dim Extents As Teigha.DatabaseServices.Extents3d
                ' Translate WCS coordinates to DCS
                Dim matWCS2DCS As Teigha.Geometry.Matrix3d
                ' Plane-to-world, then displacement to the target, then rotation by the negative
                ' twist about the view direction. Together these take display coordinates to world
                ' coordinates; the matrix is inverted further down before it is used on the
                ' extents.
                matWCS2DCS = Teigha.Geometry.Matrix3d.PlaneToWorld(acView.ViewDirection)
                matWCS2DCS = Teigha.Geometry.Matrix3d.Displacement(acView.Target - Teigha.Geometry.Point3d.Origin) * matWCS2DCS
                matWCS2DCS = Teigha.Geometry.Matrix3d.Rotation(-acView.ViewTwist, acView.ViewDirection, acView.Target) * matWCS2DCS
                ' If a center point is specified, define
                ' the min and max point of the extents
                ' for Center and Scale modes
                If pCenter.DistanceTo(Teigha.Geometry.Point3d.Origin) <> 0 Then
                    ' Center mode: the window is the current view's width and height centred on
                    ' pCenter, which replaces any corners that were passed in.
                    pMin = New Teigha.Geometry.Point3d((pCenter.X - (acView.Width / 2)), (pCenter.Y - (acView.Height / 2)), 0)
                    pMax = New Teigha.Geometry.Point3d((acView.Width / 2) + pCenter.X, (acView.Height / 2) + pCenter.Y, 0)
                End If
                ' Create an extents object using a line
                Using acLine As Teigha.DatabaseServices.Line = New Teigha.DatabaseServices.Line(pMin, pMax)
                    ' Using a temporary line's bounds puts the smaller coordinates in MinPoint
                    ' whatever order the two corners came in.
                    Extents = New Teigha.DatabaseServices.Extents3d(acLine.Bounds.Value.MinPoint, acLine.Bounds.Value.MaxPoint)
                End Using

                Dim viewRatio As Double
                ' The current view's width-to-height ratio, used below to keep the new view's
                ' shape.
                viewRatio = (acView.Width / acView.Height)

                ' Calculate the ratio between the width and height of the current view
                Dim curView As Teigha.DatabaseServices.ViewTableRecord = acView.Clone
                ' Tranform the extents of the view
                matWCS2DCS = matWCS2DCS.Inverse()
                ' After the inversion the matrix goes from world to display coordinates, so the
                ' extents are now measured in the view plane.
                Extents.TransformBy(matWCS2DCS)
                ' Adjust the ratio between the height and width to fit the
                ' supplied view extents
                Dim width As Double
                Dim height As Double
                Dim newCenter As Teigha.Geometry.Point2d
                ' In center mode the size stays that of the current view, and only the centre
                ' changes.
                If pCenter.DistanceTo(Teigha.Geometry.Point3d.Origin) <> 0 Then
                    width = acView.Width
                    height = acView.Height
                    If dFactor = 0 Then
                        ' With dFactor 0 the centre is converted to display coordinates. With any
                        ' other dFactor its world X and Y are used directly as the view centre.
                        pCenter = pCenter.TransformBy(matWCS2DCS)
                    End If
                    newCenter = New Teigha.Geometry.Point2d(pCenter.X, pCenter.Y)
                Else
                    width = Extents.MaxPoint.X - Extents.MinPoint.X
                    height = Extents.MaxPoint.Y - Extents.MinPoint.Y
                    ' Outside center mode, the new centre is the middle of the transformed extents
                    ' box.
                    newCenter = New Teigha.Geometry.Point2d(((Extents.MaxPoint.X + Extents.MinPoint.X) * 0.5), ((Extents.MaxPoint.Y + Extents.MinPoint.Y) * 0.5))
                End If

                ' If the window is wider than the view shape allows, the height is raised to
                ' match. Example: ratio 2, window 300 × 100; since 300 > 200, height becomes 150.
                If width > (height * viewRatio) Then height = width / viewRatio
                If dFactor <> 0 Then
                    ' With dFactor 1.1 the example above becomes a view 165 high and 330 wide.
                    acView.Height = height * dFactor
                    acView.Width = width * dFactor
                End If
                ' Reset the center of the view
                acView.CenterPoint = newCenter
                ' Set the current view
                acDoc.Editor.SetCurrentView(acView)
            End Using
            ' Commit the changes
            acTrans.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Same insertion and attribute filling as insert_blkref, with two differences: the reference
    ''' is forced onto layer 0 with ByBlock linetype, colour and lineweight, and matomas is assigned
    ''' directly to Visible. The table fillers below use it for every data row.
    ''' </summary>
    Public Sub Lenta_insert_blkref(ByVal blkname As String, ByVal atrtags As String, ByVal atrvalues As String, _
                             ByVal point3d As Teigha.Geometry.Point3d, ByVal scale As Double, _
                             ByVal CurrSpaceId As Teigha.DatabaseServices.ObjectId, _
                             ByVal matomas As Boolean)
        Dim workDb As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
        Using trans As Teigha.DatabaseServices.Transaction = workDb.TransactionManager.StartTransaction

            Dim blkTbl As Teigha.DatabaseServices.BlockTable = DirectCast(trans.GetObject(workDb.BlockTableId, Teigha.DatabaseServices.OpenMode.ForRead), Teigha.DatabaseServices.BlockTable)
            Dim blkTblRec As Teigha.DatabaseServices.BlockTableRecord
            Dim aDefObjId As Teigha.DatabaseServices.ObjectId
            Dim acBlkRef As Teigha.DatabaseServices.BlockReference = Nothing
            Dim aDefObj As Teigha.DatabaseServices.Entity
            Dim attdef As Teigha.DatabaseServices.AttributeDefinition
            Dim modelSpace As Teigha.DatabaseServices.BlockTableRecord
            If CurrSpaceId.IsNull Then
                modelSpace = DirectCast(trans.GetObject(workDb.CurrentSpaceId, Teigha.DatabaseServices.OpenMode.ForWrite), Teigha.DatabaseServices.BlockTableRecord)
            Else
                modelSpace = DirectCast(trans.GetObject(CurrSpaceId, Teigha.DatabaseServices.OpenMode.ForWrite), Teigha.DatabaseServices.BlockTableRecord)
            End If


            If blkTbl.Has(blkname) Then
                blkTblRec = DirectCast(trans.GetObject(blkTbl.Item(blkname), Teigha.DatabaseServices.OpenMode.ForRead), Teigha.DatabaseServices.BlockTableRecord)
                acBlkRef = New Teigha.DatabaseServices.BlockReference(point3d, blkTbl.Item(blkname))
                acBlkRef.ScaleFactors = New Teigha.Geometry.Scale3d(scale)
                ' Layer 0 with ByBlock properties is assigned by name, so these values do not
                ' depend on the current layer or colour.
                acBlkRef.Layer = "0"
                acBlkRef.Linetype = "ByBlock"
                acBlkRef.ColorIndex = 0
                acBlkRef.LineWeight = LineWeight.ByBlock
                ' Visible is set both ways here, whereas insert_blkref only ever turns it off.
                acBlkRef.Visible = matomas
                modelSpace.AppendEntity(acBlkRef)
                trans.AddNewlyCreatedDBObject(acBlkRef, True)
                Dim atrtaglist As System.String() = txt_arr(atrtags, "\")
                Dim atrvallist As System.String() = txt_arr(atrvalues, "\")
                For Each aDefObjId In blkTblRec
                    aDefObj = DirectCast(trans.GetObject(aDefObjId, Teigha.DatabaseServices.OpenMode.ForRead, False), Teigha.DatabaseServices.Entity)
                    If TypeOf aDefObj Is Teigha.DatabaseServices.AttributeDefinition Then
                        attdef = TryCast(aDefObj, Teigha.DatabaseServices.AttributeDefinition)
                        Dim attref As Teigha.DatabaseServices.AttributeReference = New Teigha.DatabaseServices.AttributeReference()
                        attref.SetAttributeFromBlock(attdef, acBlkRef.BlockTransform)
                        For i As Integer = 0 To UBound(atrtaglist)
                            If attref.Tag = atrtaglist(i) Then

                                DirectCast(attref, Teigha.DatabaseServices.DBText).TextString = atrvallist(i)
                            End If
                        Next
                        acBlkRef.AttributeCollection.AppendAttribute(attref)
                        trans.AddNewlyCreatedDBObject(attref, True)
                    End If
                Next


            End If
            trans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Draws one ZemesSklypoKadastroDuomenys6_P1 reference per ListView row, stacking them 2 units
    ''' down from LentelesTaskas. With no rows it inserts one reference with default values. Each
    ''' row's subitems, in column order, fill EIL_NR, APR_KODAS, APRIBOJIMAS and PLOTAS.
    ''' </summary>
    Public Sub UzpildytiApribojimuLentele(ByVal LentelesTaskas As Teigha.Geometry.Point3d, ByVal ApribojimoDuomenys As System.Windows.Forms.ListView, ByVal CurrentSpaceID As ObjectId, matomas As Boolean)
        If Not IsNothing(LentelesTaskas) Then
            ' Every call makes layer 0 current and overwrites its properties: ACI 7, Continuous,
            ' default lineweight (-3), plottable and an empty description.
            SetLayerCurrent("0", 7, "Continuous", -3, True, True, True, "")
            SetLinetypeCurrent("ByLayer")
            Dim ld As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
            ' ACI 256 is ByLayer, so together with the lineweight this sets new objects to take
            ' their colour and lineweight from their layer.
            ld.Celweight = Teigha.DatabaseServices.LineWeight.ByLayer
            ld.Cecolor = Teigha.Colors.Color.FromColorIndex(Teigha.Colors.ColorMethod.ByLayer, 256)

            ' An empty list falls through to insert_blkref, which uses the current database
            ' defaults rather than layer 0 with ByBlock properties.
            If ApribojimoDuomenys.Items.Count > 0 Then
                Dim atr_value As String = ""
                Dim atr_tag As String = "EIL_NR\APR_KODAS\APRIBOJIMAS\PLOTAS"
                Dim i As Integer = 0
                For Each Litem As System.Windows.Forms.ListViewItem In ApribojimoDuomenys.Items
                    ' All subitems are joined with a backslash, so column order must follow the
                    ' tag order. Values beyond the fourth have no tag and are ignored. Example:
                    ' "1", "A1", "text", "120" gives "1\A1\text\120".
                    For stulp As Integer = 0 To Litem.SubItems.Count - 1
                        If stulp = 0 Then
                            atr_value = Litem.SubItems(stulp).Text
                        Else
                            atr_value = atr_value + "\" + Litem.SubItems(stulp).Text
                        End If
                    Next
                    i = i + 1
                    ' The first row sits at the given point, and each later row is 2 units lower.
                    ' The point is moved before each insert after the first.
                    If i > 1 Then
                        LentelesTaskas = LentelesTaskas.Add(New Teigha.Geometry.Vector3d(0, -2, 0))
                    End If
                    Lenta_insert_blkref("ZemesSklypoKadastroDuomenys6_P1", atr_tag, atr_value, LentelesTaskas, 1, CurrentSpaceID, matomas)
                Next
            Else
                insert_blkref("ZemesSklypoKadastroDuomenys6_P1", "", "", LentelesTaskas, 1, CurrentSpaceID, matomas)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Like UzpildytiApribojimuLentele, but builds the four values from chosen columns for
    ''' SERVITUTAI_P1: subitem 0, subitem 1, ServitutoPavadinimas of the row, and subitem 5. Each
    ''' row must therefore have at least six subitems.
    ''' </summary>
    Public Sub UzpildytiServitutuLentele(ByVal LentelesTaskas As Teigha.Geometry.Point3d, ByVal Duomenys As System.Windows.Forms.ListView, ByVal CurrentSpaceID As ObjectId, matomas As Boolean)
        If Not IsNothing(LentelesTaskas) Then
            SetLayerCurrent("0", 7, "Continuous", -3, True, True, True, "")
            SetLinetypeCurrent("ByLayer")
            Dim ld As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
            ld.Celweight = Teigha.DatabaseServices.LineWeight.ByLayer
            ld.Cecolor = Teigha.Colors.Color.FromColorIndex(Teigha.Colors.ColorMethod.ByLayer, 256)

            If Duomenys.Items.Count > 0 Then
                Dim atr_value As String = ""
                Dim atr_tag As String = "EIL_NR\SERV_KODAS\PAVADINIMAS\PLOTAS"
                Dim i As Integer = 0
                For Each Litem As System.Windows.Forms.ListViewItem In Duomenys.Items
                    ' Exactly four values are built, one per tag, so their order must match
                    ' EIL_NR, SERV_KODAS, PAVADINIMAS and PLOTAS.
                    For stulp As Integer = 0 To 3
                        If stulp = 0 Then
                            atr_value = Litem.SubItems(0).Text
                        ElseIf stulp = 1 Then
                            atr_value = atr_value + "\" + Litem.SubItems(1).Text
                        ElseIf stulp = 2 Then
                            atr_value = atr_value + "\" + ServitutoPavadinimas(Litem)
                        ElseIf stulp = 3 Then
                            atr_value = atr_value + "\" + Litem.SubItems(5).Text
                        End If
                    Next
                    i = i + 1
                    If i > 1 Then
                        LentelesTaskas = LentelesTaskas.Add(New Teigha.Geometry.Vector3d(0, -2, 0))
                    End If
                    Lenta_insert_blkref("SERVITUTAI_P1", atr_tag, atr_value, LentelesTaskas, 1, CurrentSpaceID, matomas)
                Next
            Else
                insert_blkref("SERVITUTAI_P1", "", "", LentelesTaskas, 1, CurrentSpaceID, matomas)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills GRETIMYBE_1 rows. GRETIMYBE comes from subitem 1 and KADASTRO_NR from subitem 2.
    ''' PASTABOS is built from subitem 3 and subitem 6, so every row needs at least seven subitems.
    ''' </summary>
    Public Sub UzpildytiGretimybiuLentele(ByVal LentelesTaskas As Teigha.Geometry.Point3d, ByVal Duomenys As System.Windows.Forms.ListView, ByVal CurrentSpaceID As ObjectId, matomas As Boolean)
        If Not IsNothing(LentelesTaskas) Then
            SetLayerCurrent("0", 7, "Continuous", -3, True, True, True, "")
            SetLinetypeCurrent("ByLayer")
            Dim ld As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
            ld.Celweight = Teigha.DatabaseServices.LineWeight.ByLayer
            ld.Cecolor = Teigha.Colors.Color.FromColorIndex(Teigha.Colors.ColorMethod.ByLayer, 256)

            If Duomenys.Items.Count > 0 Then
                Dim atr_value As String = ""
                Dim atr_tag As String = "GRETIMYBE\KADASTRO_NR\PASTABOS"
                Dim i As Integer = 0
                For Each Litem As System.Windows.Forms.ListViewItem In Duomenys.Items
                    atr_value = Litem.SubItems(1).Text
                    atr_value = atr_value + "\" + Litem.SubItems(2).Text ' Kdastro Nr.
                    ' With both parts present the remark becomes "note (proj. Nr. P5)" for subitem
                    ' 3 "note" and subitem 6 "P5". With subitem 3 empty and subitem 6 "P5" it
                    ' becomes "Proj. Nr. P5".
                    If Litem.SubItems(3).Text.Length > 0 Then
                        atr_value = atr_value + "\" + Litem.SubItems(3).Text
                        If Litem.SubItems(6).Text.Length > 0 Then
                            atr_value = atr_value + " (proj. Nr. " + Litem.SubItems(6).Text + ")" ' Projekto Nr
                        End If
                    Else
                        ' The separator is added even when subitem 3 is empty, so PASTABOS keeps
                        ' its position in the value list.
                        atr_value = atr_value + "\"
                        If Litem.SubItems(6).Text.Length > 0 Then
                            atr_value = atr_value + "Proj. Nr. " + Litem.SubItems(6).Text ' Projekto Nr
                        End If
                    End If
                    i = i + 1
                    If i > 1 Then
                        LentelesTaskas = LentelesTaskas.Add(New Teigha.Geometry.Vector3d(0, -2, 0))
                    End If
                    Lenta_insert_blkref("GRETIMYBE_1", atr_tag, atr_value, LentelesTaskas, 1, CurrentSpaceID, matomas)
                Next
            Else
                insert_blkref("GRETIMYBE_1", "", "", LentelesTaskas, 1, CurrentSpaceID, matomas)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills ZemesSklypoKadastroDuomenys7_P1 rows from the list returned by GautStatiniuDuomenis
    ''' with False, numbering them 1, 2, 3 in that order. The name is written as it comes. An empty
    ''' unique number or plan mark is written as "-".
    ''' </summary>
    Public Sub UzpildytiStatiniuLentele(ByVal LentelesTaskas As Teigha.Geometry.Point3d, ByVal Duomenys As System.Windows.Forms.ListView, ByVal CurrentSpaceID As ObjectId, matomas As Boolean)
        If Not IsNothing(LentelesTaskas) Then
            SetLayerCurrent("0", 7, "Continuous", -3, True, True, True, "")
            SetLinetypeCurrent("ByLayer")
            Dim ld As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
            ld.Celweight = Teigha.DatabaseServices.LineWeight.ByLayer
            ld.Cecolor = Teigha.Colors.Color.FromColorIndex(Teigha.Colors.ColorMethod.ByLayer, 256)

            ' The rows come from GautStatiniuDuomenis. The False argument is the only thing that
            ' differs from UzpildytiNeprStatiniuLentele.
            Dim Sdid() As StatinioDuomenys = GautStatiniuDuomenis(Duomenys, False)
            If Sdid.Length > 0 Then
                Dim atr_value As String = ""
                Dim atr_tag As String = "EIL_NR\PAVADINIMAS\NR_UNIKALUS\NR_PLANE"
                Dim i As Integer = 0
                For Each sd As StatinioDuomenys In Sdid
                    i = i + 1
                    ' EIL_NR is the running row number, not a value read from the ListView.
                    atr_value = i.ToString()
                    atr_value = atr_value + "\" + sd.Stat_pavad_ir_nepr_savinink
                    If sd.UnikalusNr.Length > 0 Then
                        atr_value = atr_value + "\" + sd.UnikalusNr
                    Else
                        atr_value = atr_value + "\-"
                    End If
                    If sd.PazymZSP.Length > 0 Then
                        atr_value = atr_value + "\" + sd.PazymZSP
                        ' Marks longer than 20 characters show a warning box, but the row is still
                        ' inserted with the full text.
                        If sd.PazymZSP.Length > 20 Then
                            MsgBox("Statinio pažymėjimas plane '" + sd.PazymZSP + "' viršija 20 simbolių limitą!", , "Perspėjimas")
                        End If
                    Else
                        atr_value = atr_value + "\-"
                    End If
                    ' The counter is increased before this test, so the first reference sits at
                    ' the given point and each later one 2 units lower.
                    If i > 1 Then
                        LentelesTaskas = LentelesTaskas.Add(New Teigha.Geometry.Vector3d(0, -2, 0))
                    End If
                    Lenta_insert_blkref("ZemesSklypoKadastroDuomenys7_P1", atr_tag, atr_value, LentelesTaskas, 1, CurrentSpaceID, matomas)
                Next
            Else
                insert_blkref("ZemesSklypoKadastroDuomenys7_P1", "", "", LentelesTaskas, 1, CurrentSpaceID, matomas)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as UzpildytiStatiniuLentele, but with the True flag for GautStatiniuDuomenis, the
    ''' ZemesSklypoKadastroDuomenys8_P1 block, and an empty name also written as "-".
    ''' </summary>
    Public Sub UzpildytiNeprStatiniuLentele(ByVal LentelesTaskas As Teigha.Geometry.Point3d, ByVal Duomenys As System.Windows.Forms.ListView, ByVal CurrentSpaceID As ObjectId, matomas As Boolean)
        If Not IsNothing(LentelesTaskas) Then
            SetLayerCurrent("0", 7, "Continuous", -3, True, True, True, "")
            SetLinetypeCurrent("ByLayer")
            Dim ld As Teigha.DatabaseServices.Database = Teigha.DatabaseServices.HostApplicationServices.WorkingDatabase
            ld.Celweight = Teigha.DatabaseServices.LineWeight.ByLayer
            ld.Cecolor = Teigha.Colors.Color.FromColorIndex(Teigha.Colors.ColorMethod.ByLayer, 256)

            Dim Sdid() As StatinioDuomenys = GautStatiniuDuomenis(Duomenys, True)
            If Sdid.Length > 0 Then
                Dim atr_value As String = ""
                Dim atr_tag As String = "EIL_NR\PAVADINIMAS\NR_UNIKALUS\NR_PLANE"
                Dim i As Integer = 0
                For Each sd As StatinioDuomenys In Sdid
                    i = i + 1
                    atr_value = i.ToString()
                    If sd.Stat_pavad_ir_nepr_savinink.Length > 0 Then
                        atr_value = atr_value + "\" + sd.Stat_pavad_ir_nepr_savinink
                    Else
                        atr_value = atr_value + "\-"
                    End If
                    If sd.UnikalusNr.Length > 0 Then
                        atr_value = atr_value + "\" + sd.UnikalusNr
                    Else
                        atr_value = atr_value + "\-"
                    End If
                    If sd.PazymZSP.Length > 0 Then
                        atr_value = atr_value + "\" + sd.PazymZSP
                        If sd.PazymZSP.Length > 20 Then
                            MsgBox("Statinio pažymėjimas plane '" + sd.PazymZSP + "' viršija 20 simbolių limitą!", , "Perspėjimas")
                        End If
                    Else
                        atr_value = atr_value + "\-"
                    End If
                    If i > 1 Then
                        LentelesTaskas = LentelesTaskas.Add(New Teigha.Geometry.Vector3d(0, -2, 0))
                    End If
                    Lenta_insert_blkref("ZemesSklypoKadastroDuomenys8_P1", atr_tag, atr_value, LentelesTaskas, 1, CurrentSpaceID, matomas)
                Next

            Else
                insert_blkref("ZemesSklypoKadastroDuomenys8_P1", "", "", LentelesTaskas, 1, CurrentSpaceID, matomas)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores reiksme as the single string value of extended data under application name laukas,
    ''' and registers the name if the drawing does not have it yet. The entity is not opened by this
    ''' transaction, so the caller must already have it open for write.
    ''' </summary>
    Public Sub IrasykXData(ByRef ent As Teigha.DatabaseServices.Entity, laukas As String, reiksme As String)
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Teigha.DatabaseServices.Database = doc.Database
        Dim ed As Editor = doc.Editor
        Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction()
            Dim rat As Teigha.DatabaseServices.RegAppTable = trans.GetObject(db.RegAppTableId, OpenMode.ForRead)
            ' An application name must be in the registered application table before extended data
            ' can use it.
            If Not rat.Has(laukas) Then
                Dim ratr As Teigha.DatabaseServices.RegAppTableRecord = New RegAppTableRecord()
                ratr.Name = laukas
                rat.UpgradeOpen()
                rat.Add(ratr)
                trans.AddNewlyCreatedDBObject(ratr, True)
            End If
            Dim TypeVal As New Teigha.DatabaseServices.TypedValue(1001, laukas)
            ' Writing a buffer that holds only the application name clears any earlier data under
            ' that name. An empty or Nothing value therefore leaves the entity with no value for
            ' laukas.
            ent.XData = New Teigha.DatabaseServices.ResultBuffer(TypeVal)
            Dim rb As Teigha.DatabaseServices.ResultBuffer = New Teigha.DatabaseServices.ResultBuffer
            ' Nothing is treated like an empty string, so the .Length check below cannot throw.
            If IsNothing(reiksme) Then
                reiksme = ""
            End If
            If reiksme.Length > 0 Then
                rb.Add(New Teigha.DatabaseServices.TypedValue(1001, laukas))
                rb.Add(New Teigha.DatabaseServices.TypedValue(1000, reiksme))
                ' A non-empty value is written as the name entry (1001) followed by one string
                ' entry (1000).
                ent.XData = rb
            End If
            trans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Returns the first string entry (code 1000) stored under application name laukas, or "" when
    ''' the entity has no data for that name or no string entry. This is the reading side of
    ''' IrasykXData.
    ''' </summary>
    Public Function NuskaitykXdata(ByVal ent As Teigha.DatabaseServices.Entity, laukas As String) As String
        Dim Kk As Teigha.DatabaseServices.ResultBufferEnumerator
        Dim Adresas As String = ""
        ' GetXDataForApplication returns Nothing when the entity has no extended data for laukas,
        ' which the check below handles.
        Dim rb As Teigha.DatabaseServices.ResultBuffer = ent.GetXDataForApplication(laukas)
        If Not IsNothing(rb) Then
            Kk = rb.GetEnumerator()
            While Kk.MoveNext()
                Dim t As Teigha.DatabaseServices.TypedValue = Kk.Current
                If t.TypeCode = 1000 Then
                    Adresas = t.Value
                    Exit While
                End If
            End While
        End If
        Return Adresas
    End Function
    ''' <summary>
    ''' Tests whether pt lies inside or on the boundary of a polyline, using Clipper on integer
    ''' coordinates. The vertices are treated as a straight-edged ring, so bulges are ignored, and Z
    ''' is not used.
    ''' </summary>
    Public Function IsPointInClosedPolyline(ByVal pln As Teigha.DatabaseServices.Polyline, ByVal pt As Teigha.Geometry.Point3d) As Boolean
        IsPointInClosedPolyline = False
        Dim vertex2d As Teigha.Geometry.Point2d
        Dim FirstVertex As Teigha.Geometry.Point2d
        Dim PlnPoints As List(Of IntPoint) = New List(Of IntPoint)
        For i As Integer = 0 To pln.NumberOfVertices - 1
            vertex2d = pln.GetPoint2dAt(i)
            If i = 0 Then
                FirstVertex = vertex2d
            End If
            If i < pln.NumberOfVertices - 1 Then
                ' Coordinates are multiplied by 10000 and truncated toward zero for Clipper's
                ' integer points. Example: 12.34567 becomes 123456, and -0.00005 becomes 0, so
                ' precision is 0.0001 units.
                PlnPoints.Add(New IntPoint(Fix(vertex2d.X * 10000), Fix(vertex2d.Y * 10000)))
            Else
                PlnPoints.Add(New IntPoint(Fix(vertex2d.X * 10000), Fix(vertex2d.Y * 10000)))
                ' If the last vertex is not already the first, the first is appended so the ring
                ' is explicitly closed.
                If FirstVertex <> vertex2d Then
                    PlnPoints.Add(New IntPoint(Fix(FirstVertex.X * 10000), Fix(FirstVertex.Y * 10000)))
                End If
            End If
        Next i
        Dim PltPoint As IntPoint = New IntPoint(Fix(pt.X * 10000), Fix(pt.Y * 10000))
        ' Clipper's PointInPolygon returns 0 outside, 1 inside and -1 on the boundary, so any
        ' non-zero result, including a point on an edge, counts as inside.
        If Clipper.PointInPolygon(PltPoint, PlnPoints) <> 0 Then
            IsPointInClosedPolyline = True
        End If
    End Function
    ''' <summary>
    ''' True when every vertex of InnerPolyline passes IsPointInClosedPolyline against
    ''' OuterPolyline. The test looks only at vertices, and it checks all of them without stopping
    ''' early. A polyline with no vertices returns True.
    ''' </summary>
    Public Function IsPolylineInClosedPolyline(ByVal OuterPolyline As Teigha.DatabaseServices.Polyline, ByVal InnerPolyline As Teigha.DatabaseServices.Polyline) As Boolean
        Dim Res As Boolean = True
        Dim vertex3d As Teigha.Geometry.Point3d
        For i As Integer = 0 To InnerPolyline.NumberOfVertices - 1
            vertex3d = InnerPolyline.GetPoint3dAt(i)
            If Not IsPointInClosedPolyline(OuterPolyline, vertex3d) Then
                Res = False
            End If
        Next i

        Return Res
    End Function
    ''' <summary>
    ''' Groups closed polylines into outer rings with holes. Any polyline whose vertices all lie
    ''' inside some other polyline becomes a hole of the first such polyline found. Every polyline
    ''' not found inside another becomes an outer ring. An empty input gives an empty list, and a
    ''' single polyline becomes one outer ring with no holes.
    ''' </summary>
    Public Function GetPolylinesPolygons(ByVal ClosedPolylines As Teigha.DatabaseServices.ObjectIdCollection) As List(Of PolylinesPolygon)
        Dim Res As List(Of PolylinesPolygon) = New List(Of PolylinesPolygon)
        Dim db As Teigha.DatabaseServices.Database = Application.DocumentManager.MdiActiveDocument.Database
        If ClosedPolylines.Count > 0 Then
            ' For each input polyline, IsInner records whether a container was found and InPolId
            ' records which one. Both are indexed like ClosedPolylines.
            Dim IsInner(ClosedPolylines.Count - 1) As Boolean
            Dim InPolId(ClosedPolylines.Count - 1) As Teigha.DatabaseServices.ObjectId
            Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
                For i As Integer = 0 To ClosedPolylines.Count - 1
                    Dim plnr As Teigha.DatabaseServices.Polyline = trans.GetObject(ClosedPolylines.Item(i), Teigha.DatabaseServices.OpenMode.ForRead)
                    Dim rv As Boolean = False
                    ' Each polyline is tested against every other one. The scan stops at the first
                    ' container, so with nested shapes the recorded container depends on input
                    ' order.
                    For j As Integer = 0 To ClosedPolylines.Count - 1
                        If i <> j Then
                            Dim plns As Teigha.DatabaseServices.Polyline = trans.GetObject(ClosedPolylines.Item(j), Teigha.DatabaseServices.OpenMode.ForRead)
                            rv = IsPolylineInClosedPolyline(plns, plnr)
                            ' These are overwritten for every j until a container is found, so
                            ' after the loop they describe either the found container or no
                            ' container at all.
                            IsInner(i) = rv
                            InPolId(i) = New Teigha.DatabaseServices.ObjectId
                            If rv Then
                                InPolId(i) = ClosedPolylines.Item(j)
                                Exit For
                            End If
                        End If
                    Next j
                Next i
                ' Second pass: each polyline without a container starts a polygon, and its holes
                ' are the polylines whose recorded container is that polyline.
                For i As Integer = 0 To ClosedPolylines.Count - 1
                    Dim plniner As Teigha.DatabaseServices.Polyline = trans.GetObject(ClosedPolylines.Item(i), Teigha.DatabaseServices.OpenMode.ForRead)
                    If Not IsInner(i) Then
                        Dim td As PolylinesPolygon = New PolylinesPolygon
                        td.OuterPolyline = ClosedPolylines.Item(i)
                        td.InnerPolylines = New Teigha.DatabaseServices.ObjectIdCollection
                        For j As Integer = 0 To ClosedPolylines.Count - 1
                            ' A polyline inside a hole records whichever container was found
                            ' first. It becomes a hole of that container and never an outer ring
                            ' of its own.
                            If Not i = j And IsInner(j) And InPolId(j) = ClosedPolylines.Item(i) Then
                                td.InnerPolylines.Add(ClosedPolylines.Item(j))
                            End If
                        Next
                        Res.Add(td)
                    End If
                Next
                trans.Commit()
            End Using
        End If
        Return Res
    End Function
    ''' <summary>
    ''' Returns, through the ByRef parameters, the total area (each outer ring minus its holes) and
    ''' the number of holes across all polygons. Each area is rounded to a whole unit before adding
    ''' or subtracting. Example: outer 1000.6 becomes 1001, a hole of 200.4 becomes 200, giving Area
    ''' 801 and InnerCount 1.
    ''' </summary>
    Public Sub GetPolylinesPolygonsInfo(ByVal PolylinesPolygons As List(Of PolylinesPolygon), ByRef Area As Integer, ByRef InnerCount As Integer)
        Area = 0
        InnerCount = 0
        If PolylinesPolygons.Count > 0 Then
            Dim db As Teigha.DatabaseServices.Database = Application.DocumentManager.MdiActiveDocument.Database
            Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
                For Each plns As PolylinesPolygon In PolylinesPolygons
                    Dim ouplanl As Teigha.DatabaseServices.Polyline = trans.GetObject(plns.OuterPolyline, Teigha.DatabaseServices.OpenMode.ForRead)
                    Area = Area + CInt(Math.Round(ouplanl.Area, 0))
                    If plns.InnerPolylines.Count > 0 Then
                        For Each idz As Teigha.DatabaseServices.ObjectId In plns.InnerPolylines
                            Dim inplanl As Teigha.DatabaseServices.Polyline = trans.GetObject(idz, Teigha.DatabaseServices.OpenMode.ForRead)
                            Area = Area - CInt(Math.Round(inplanl.Area, 0))
                            InnerCount = InnerCount + 1
                        Next
                    End If

                Next
                trans.Commit()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Turns a hatch loop into a list of 2D points. Arcs are replaced by sampled points no farther
    ''' than tiksl_nuo_kreives from the curve, using GetArcSamplePoints. When
    ''' PirmasPaskutinisDubliuojamas is True the ring is closed by repeating its start point at the
    ''' end. Polyline loops and curve loops are handled in separate branches.
    ''' </summary>
    Public Function hloop_points2d(ByVal hloop As Teigha.DatabaseServices.HatchLoop, ByVal tiksl_nuo_kreives As Double, Optional ByVal PirmasPaskutinisDubliuojamas As Boolean = False) As Teigha.Geometry.Point2d()
        Dim res(-1) As Teigha.Geometry.Point2d
        Dim sk As Integer = 0
        ' Two points within 0.00001 in both coordinates count as the same point when the last
        ' vertex is compared with the first.
        Dim sutapimas As Teigha.Geometry.Tolerance = New Teigha.Geometry.Tolerance(0.00001, 0.00001)
        Dim PirmasTaskas As Teigha.Geometry.Point2d
        If hloop.IsPolyline Then
            Dim plineloop As Teigha.DatabaseServices.BulgeVertexCollection = hloop.Polyline
            Dim np As Integer = plineloop.Count
            For Each bv As Teigha.DatabaseServices.BulgeVertex In plineloop
                sk = sk + 1
                Dim vert As Teigha.Geometry.Point2d = bv.Vertex
                Dim bulge As Double = bv.Bulge
                If sk = 1 Then
                    PirmasTaskas = vert
                End If
                ' A non-zero bulge means the segment from this vertex to the next one is an arc,
                ' so the arc is sampled instead of taking the vertex alone.
                If bulge <> 0 Then
                    Dim polar As Teigha.Geometry.Point2d
                    If sk < np Then
                        ' sk counts from 1 while the collection index starts at 0, so
                        ' plineloop(sk) is the next vertex. The last vertex's arc ends at the
                        ' first vertex instead.
                        polar = plineloop(sk).Vertex
                    Else
                        polar = PirmasTaskas
                    End If
                    Dim sampl_pts() As Teigha.Geometry.Point2d = GetArcSamplePoints(New Teigha.Geometry.CircularArc2d(vert, polar, bulge, False), tiksl_nuo_kreives)
                    ' The last sample is left out because it equals the next vertex, which its own
                    ' iteration adds.
                    For i As Integer = 0 To UBound(sampl_pts) - 1
                        ReDim Preserve res(UBound(res) + 1)
                        res(UBound(res)) = sampl_pts(i)
                    Next i
                Else
                    If sk < np Then
                        ReDim Preserve res(UBound(res) + 1)
                        res(UBound(res)) = vert
                    Else
                        ' A closing vertex that repeats the first point within tolerance is
                        ' dropped, so the ring is stored open unless the flag adds the closure
                        ' back below.
                        If Not PirmasTaskas.IsEqualTo(vert, sutapimas) Then
                            ReDim Preserve res(UBound(res) + 1)
                            res(UBound(res)) = vert
                        End If
                    End If
                End If
                ' With the flag set, the first point is appended after the last vertex has been
                ' handled, which closes the ring.
                If sk = np And PirmasPaskutinisDubliuojamas Then
                    ReDim Preserve res(UBound(res) + 1)
                    res(UBound(res)) = PirmasTaskas
                End If
            Next
        Else
            ' A curve loop: arcs are sampled, and each line segment adds its start point. Other
            ' curve types add nothing.
            Dim cvio As Teigha.Geometry.Curve2dCollection = hloop.Curves
            sk = 0
            Dim ncv As Integer = cvio.Count
            For Each cv As Teigha.Geometry.Curve2d In cvio
                sk = sk + 1
                If TypeOf (cv) Is Teigha.Geometry.CircularArc2d Then
                    Dim sampl_pts() As Teigha.Geometry.Point2d = GetArcSamplePoints(cv, tiksl_nuo_kreives)
                    For i As Integer = 0 To UBound(sampl_pts) - 1
                        ReDim Preserve res(UBound(res) + 1)
                        res(UBound(res)) = sampl_pts(i)
                    Next i
                    ' For the last arc, the end sample is appended when closure is requested,
                    ' since the loop above left it out.
                    If sk = ncv And PirmasPaskutinisDubliuojamas Then
                        ReDim Preserve res(UBound(res) + 1)
                        res(UBound(res)) = sampl_pts(UBound(sampl_pts))
                    End If
                End If
                ' Each line adds only its start point, because the next curve's start supplies the
                ' end. The last line adds its end point when closure is requested.
                If TypeOf (cv) Is Teigha.Geometry.LineSegment2d Then
                    ReDim Preserve res(UBound(res) + 1)
                    res(UBound(res)) = cv.StartPoint
                    If sk = ncv And PirmasPaskutinisDubliuojamas Then
                        ReDim Preserve res(UBound(res) + 1)
                        res(UBound(res)) = cv.EndPoint
                    End If
                End If
            Next
        End If
        Return res
    End Function
    Public Function IsLoopDirectionClockWise(ByVal Points() As Teigha.Geometry.Point2d) As Boolean
        Dim res As Boolean = False
        Return res
    End Function
    ''' <summary>
    ''' Picks a sample count from the allowed distance between the arc and its chords, then returns
    ''' that many points along the arc. With dAlfa the largest angle per chord, the count is
    ''' EndAngle / dAlfa rounded up, plus one for the start point. A zero radius gives one sample.
    ''' </summary>
    Public Function GetArcSamplePoints(ByVal arc As Teigha.Geometry.CircularArc2d, ByVal tiksl As Double) As Teigha.Geometry.Point2d()
        Dim res(-1) As Teigha.Geometry.Point2d
        Dim dAlfa As Double
        Dim radius As Double = arc.Radius
        Dim npnts As Integer
        If radius > 0 Then
            ' A chord spanning angle a on radius r lies at most r(1 - cos(a/2)) from the arc.
            ' Solving that for the allowed distance gives dAlfa. Example: r = 10, tiksl = 0.01
            ' gives acos(0.999) ≈ 0.0447, so dAlfa ≈ 0.0894 rad. Math.Max keeps the acos argument
            ' at or above -1 when tiksl is more than twice the radius.
            dAlfa = 2 * Math.Acos(Math.Max(-1.0, (radius - tiksl) / radius))
            Dim EndAngle As Double = arc.EndAngle
            npnts = CInt(Math.Truncate(EndAngle / dAlfa))
            ' Continuing the example, a quarter arc of 1.5708 rad gives 1.5708 / 0.0894 ≈ 17.56.
            ' The truncated 17 has a remainder, so npnts becomes 19: 18 chords and 19 points. An
            ' exact multiple adds only the one extra point.
            If EndAngle / dAlfa - npnts > 0.00001 Then
                npnts = npnts + 2
            Else
                npnts = npnts + 1
            End If
        Else
            npnts = 1
        End If
        ' GetSamplePoints spreads npnts points evenly along the arc, and the first and last points
        ' are the arc's ends.
        res = arc.GetSamplePoints(npnts)
        Return res
    End Function
    ''' <summary>
    ''' Returns the world coordinates of the centre of the current view. The view centre is stored
    ''' in display coordinates, so it is moved through the display-to-world transform built from the
    ''' view direction, target and twist.
    ''' </summary>
    Public Function ScreenCenterPointWCS() As Teigha.Geometry.Point3d
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acEd As Editor = acDoc.Editor
        Dim db As Teigha.DatabaseServices.Database = acDoc.Database
        Dim Point3d As Teigha.Geometry.Point3d
        Point3d = New Teigha.Geometry.Point3d
        Using acTrans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction()
            Using actView As Teigha.DatabaseServices.ViewTableRecord = acEd.GetCurrentView()
                Dim WcsDcsMtx As Teigha.Geometry.Matrix3d
                WcsDcsMtx = New Teigha.Geometry.Matrix3d
                ' Translate DCS coordinates to WCS
                WcsDcsMtx = Teigha.Geometry.Matrix3d.PlaneToWorld(actView.ViewDirection)
                WcsDcsMtx = Teigha.Geometry.Matrix3d.Displacement(actView.Target - Teigha.Geometry.Point3d.Origin) * WcsDcsMtx
                WcsDcsMtx = Teigha.Geometry.Matrix3d.Rotation(-actView.ViewTwist, actView.ViewDirection, actView.Target) * WcsDcsMtx
                ' The display centre is 2D, so Z is set to 0 before the transform. The result is
                ' the centre projected onto the view plane through the target.
                Point3d = New Teigha.Geometry.Point3d(actView.CenterPoint.X, actView.CenterPoint.Y, 0)
                Point3d = Point3d.TransformBy(WcsDcsMtx)
            End Using
            acTrans.Commit()
        End Using
        Return Point3d
    End Function
    ''' <summary>
    ''' Hides the modal form while the user picks one TEXT entity, then copies that text into
    ''' contr.Text. If the pick is cancelled contr is left unchanged.
    ''' </summary>
    Public Sub isTXT(ByRef contr As Windows.Forms.Control, ByRef modalForm As Windows.Forms.Control)

        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Teigha.DatabaseServices.Database = doc.Database
        Dim ed As Editor = doc.Editor

        ' StartUserInteraction hands control from the modal form to the drawing editor for the
        ' length of this block, and gives it back on dispose.
        Using ed.StartUserInteraction(modalForm)
            Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
                Dim td(0) As Teigha.DatabaseServices.TypedValue
                td.SetValue(New Teigha.DatabaseServices.TypedValue(DxfCode.Start, "TEXT"), 0)

                Dim sf As SelectionFilter = New SelectionFilter(td)
                Dim po As PromptSelectionOptions = New PromptSelectionOptions()
                po.MessageForAdding = "Rodyk tekstą:"
                ' SingleOnly ends the prompt after one pick, so the loop below runs at most once.
                po.SingleOnly = True
                Dim psr As PromptSelectionResult = ed.GetSelection(po, sf)

                If psr.Status = PromptStatus.OK Then
                    Dim sset As SelectionSet = psr.Value
                    For Each sObj As SelectedObject In sset
                        If Not IsDBNull(sObj) Then

                            Dim txt As Teigha.DatabaseServices.DBText = trans.GetObject(sObj.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)
                            Dim baz As String = txt.TextString
                            contr.Text = txt.TextString
                        End If
                    Next
                End If
                trans.Commit()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Hides the modal form while the user picks an entity that may be nested inside a block. If
    ''' the pick is an attribute, its text is copied into contr.Text; any other entity changes
    ''' nothing.
    ''' </summary>
    Public Sub isATTRIB(ByRef contr As Windows.Forms.Control, ByRef modalForm As Windows.Forms.Control)

        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Teigha.DatabaseServices.Database = doc.Database
        Dim ed As Editor = doc.Editor

        Using ed.StartUserInteraction(modalForm)
            Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
                Dim prompt As New PromptNestedEntityOptions("Rodyk bloko atributą:")
                ' A nested pick is needed because attribute references belong to block references
                ' and are not separate top-level entities.
                Dim result As PromptNestedEntityResult = ed.GetNestedEntity(prompt)
                If result.Status = PromptStatus.OK Then
                    Dim obj As Teigha.DatabaseServices.Entity = trans.GetObject(result.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)
                    ' The runtime class name tells attribute references apart from the other
                    ' nested entities that can be picked.
                    If obj.GetRXClass().Name = "AcDbAttribute" Then
                        Dim attr As Teigha.DatabaseServices.AttributeReference = trans.GetObject(result.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)
                        contr.Text = attr.TextString

                    End If
                End If
                trans.Commit()
            End Using
        End Using

    End Sub
    ''' <summary>
    ''' Fills shapefile-style polygon arrays from one PolylinesPolygon. Part 0 is the outer ring and
    ''' the holes follow in collection order. Each ring is stored closed, with its first vertex
    ''' repeated, in one shared X/Y/Z/M run, and PartStart holds each ring's first index. The
    ''' polylines themselves are edited and committed: duplicate vertices are removed and ring
    ''' direction is corrected.
    ''' </summary>
    Public Sub SHPpolygonVariablesFromPolylinesPolygon(ByVal PolPolygon As PolylinesPolygon, ByRef nParts As Integer, _
                                                       ByRef PartStart() As Integer, ByRef PartType() As Integer, _
                                                       ByRef nVertices As Integer, ByRef X() As Double, _
                                                       ByRef Y() As Double, ByRef Z() As Double, ByRef M() As Double)
        ' One part per ring, which is why InnerPolylines must be allocated even when it is empty.
        nParts = PolPolygon.InnerPolylines.Count + 1
        ReDim PartStart(nParts - 1)
        ReDim PartType(nParts - 1)
        ReDim X(-1), Y(-1), Z(-1), M(-1)
        Dim Planci As Teigha.DatabaseServices.ObjectIdCollection = New Teigha.DatabaseServices.ObjectIdCollection
        Dim IsOuter(nParts - 1) As Boolean
        ' The outer ring goes first so that part 0 is always the ring IsOuter marks as outer.
        Planci.Add(PolPolygon.OuterPolyline)
        IsOuter(0) = True
        Dim sk As Integer = 0
        For Each idz As Teigha.DatabaseServices.ObjectId In PolPolygon.InnerPolylines
            sk = sk + 1
            Planci.Add(idz)
            IsOuter(sk) = False
        Next
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Teigha.DatabaseServices.Database = doc.Database
        Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction
            Dim bendras_sk As Integer = -1
            For i As Integer = 0 To nParts - 1
                PartType(i) = 5
                ' Opened for write, because duplicate vertices may be removed and the ring may be
                ' reversed. Those edits stay in the drawing after the commit.
                Dim Planc As Teigha.DatabaseServices.Polyline = _
                        trans.GetObject(Planci(i), Teigha.DatabaseServices.OpenMode.ForWrite, False)
                For v As Integer = 0 To Planc.NumberOfVertices - 1
                    ' The upper bound of a For loop is fixed when the loop starts, so this guard
                    ' stops it once removals have shortened the polyline.
                    If v > Planc.NumberOfVertices - 1 Then Exit For
                    If v > 0 Then
                        Dim v1 As Teigha.Geometry.Point2d = Planc.GetPoint2dAt(v)
                        Dim v0 As Teigha.Geometry.Point2d = Planc.GetPoint2dAt(v - 1)
                        ' A vertex equal to the one before it is removed. Stepping v back means
                        ' the same index is checked again, against the vertex that moved into that
                        ' slot.
                        If v1.X = v0.X And v1.Y = v0.Y Then
                            Planc.RemoveVertexAt(v)
                            v = v - 1
                        End If
                        ' At the last vertex, a copy of the first vertex is removed too, because
                        ' the closing vertex is appended explicitly below.
                        If v = Planc.NumberOfVertices - 1 Then
                            v0 = Planc.GetPoint2dAt(0)
                            If v1.X = v0.X And v1.Y = v0.Y Then
                                Planc.RemoveVertexAt(v)
                                v = v - 1
                            End If
                        End If
                    End If
                Next
                ' The sign of PlotasXY decides direction. An outer ring with negative value and a
                ' hole with positive value are reversed, so outer rings end non-negative and holes
                ' non-positive by that measure.
                Dim linPl_plotas As Double = PlotasXY(PolylineVertexToArray(Planc.ObjectId))
                If linPl_plotas < 0 And IsOuter(i) Then
                    Planc.ReverseCurve()
                ElseIf linPl_plotas > 0 And Not IsOuter(i) Then
                    Planc.ReverseCurve()
                End If

                ' Each part starts one past the last index written for the previous part.
                If i = 0 Then
                    PartStart(i) = 0
                Else
                    PartStart(i) = bendras_sk + 1
                End If
                Dim polilinijos_pradzia As Teigha.Geometry.Point2d
                For v As Integer = 0 To Planc.NumberOfVertices - 1
                    Dim vertex2d As Teigha.Geometry.Point2d = Planc.GetPoint2dAt(v)
                    If v = 0 Then
                        polilinijos_pradzia = vertex2d
                    End If
                    bendras_sk = bendras_sk + 1
                    ReDim Preserve X(bendras_sk), Y(bendras_sk), Z(bendras_sk), M(bendras_sk)
                    X(bendras_sk) = vertex2d.X
                    Y(bendras_sk) = vertex2d.Y
                    Z(bendras_sk) = 0
                    M(bendras_sk) = 0
                Next
                ' The first vertex is repeated after the last, so every part in the arrays is an
                ' explicitly closed ring.
                bendras_sk = bendras_sk + 1
                ReDim Preserve X(bendras_sk), Y(bendras_sk), Z(bendras_sk), M(bendras_sk)
                X(bendras_sk) = polilinijos_pradzia.X
                Y(bendras_sk) = polilinijos_pradzia.Y
                Z(bendras_sk) = 0
                M(bendras_sk) = 0
            Next
            ' Example: an outer ring with 4 vertices and one hole with 3 give PartStart {0, 5}.
            ' The outer ring uses indexes 0 to 4 including its closing point, the hole uses 5 to
            ' 8, and nVertices is 9.
            nVertices = bendras_sk + 1
            trans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Flattens every loop of a hatch into one SHPPolygonVertex array. Each point is tagged with
    ''' its 1-based loop number, arcs are sampled within tiksl_nuo_kreives, and each loop is closed
    ''' by repeating its first point.
    ''' </summary>
    Public Function Hatch_points(ByVal hatchobjID As Teigha.DatabaseServices.ObjectId, ByVal tiksl_nuo_kreives As Double) As SHPPolygonVertex()
        Dim res(-1) As SHPPolygonVertex
        Dim points2d(-1) As Teigha.Geometry.Point2d
        Dim db As Teigha.DatabaseServices.Database = Application.DocumentManager.MdiActiveDocument.Database
        Using trans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction()
            Dim hobj As Teigha.DatabaseServices.Hatch = trans.GetObject(hatchobjID, Teigha.DatabaseServices.OpenMode.ForRead)
            Dim n As Integer
            For i As Integer = 0 To hobj.NumberOfLoops - 1
                ' The True flag makes hloop_points2d repeat each loop's start point at its end, so
                ' every part in the result is a closed ring.
                points2d = hloop_points2d(hobj.GetLoopAt(i), tiksl_nuo_kreives, True)
                n = UBound(res)
                ' res starts with upper bound -1 and grows by each loop's point count. Example: a
                ' 5-point first loop fills indexes 0 to 4 with PartNo 1, and a 4-point second loop
                ' then fills 5 to 8 with PartNo 2.
                ReDim Preserve res(n + points2d.Length)
                For k As Integer = 0 To UBound(points2d)
                    res(n + 1 + k).X = points2d(k).X
                    res(n + 1 + k).Y = points2d(k).Y
                    res(n + 1 + k).PartNo = i + 1
                Next k
            Next
            trans.Commit()
        End Using
        Return res
    End Function
End Module

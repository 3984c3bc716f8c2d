' Reads block references and attributes in the active AutoCAD drawing, edits them and moves the
' current view. Each database routine opens its own transaction on the working database and
' commits it before returning, so the routines can be called one after another in any order.
' Attribute reads go through blkrefattr, which maps a block reference and a tag to an attribute
' ObjectId. The two insert routines build a block reference and its attributes in the same way.
' Zoom works on the active document's view table record rather than on drawing objects.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Application = Autodesk.AutoCAD.ApplicationServices.Core.Application

Partial Module AcadObjektuValdymas
    ''' <summary>
    ''' Lets the user pick block references whose names come from blknames, using the ", " separator
    ''' given to txt_arr. It returns the atrtag attribute text of each picked reference, in
    ''' selection order. If no names come back, or the user cancels, an empty String array is
    ''' returned.
    ''' </summary>
    Public Function select_acad_blkrefatr_toarray(ByVal blknames As String, atrtag As String, promt As String) As Array
        Dim blknm() As String = funkcijos.txt_arr(blknames, ", ")
        Dim rez_arr(-1) As String
        If blknm.Length > 0 Then
            Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
            Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                'Nustatome pasirenkimo filtrus
                Dim elm_Filtras() As TypedValue
                ' The filter needs one slot per name plus the opening and closing Or operators.
                ' Two names "A, B" give Sk = 1 and four slots: 0 opens the Or, 1 is A, 2 is B, and
                ' 3 closes the Or.
                Dim Sk As Integer = UBound(blknm) : ReDim elm_Filtras(Sk + 2)
                elm_Filtras.SetValue(New TypedValue(DxfCode.Operator, " <Or "), 0)
                For i = 0 To Sk
                    elm_Filtras.SetValue(New TypedValue(DxfCode.BlockName, blknm(i)), i + 1)
                Next
                elm_Filtras.SetValue(New TypedValue(DxfCode.Operator, " Or> "), Sk + 2)
                Dim oPSF As New SelectionFilter(elm_Filtras)
                Dim oPSO As New PromptSelectionOptions
                oPSO.MessageForAdding = promt
                ' With duplicates off, each reference counts once even if the user picks it twice.
                ' As a result, each reference adds at most one value.
                oPSO.AllowDuplicates = False
                oPSO.AllowSubSelections = True 'sujungtos poliinijos gali būti pasirenkamos atskirai
                Dim acSSPrompt As PromptSelectionResult = ed.GetSelection(oPSO, oPSF)
                If acSSPrompt.Status = PromptStatus.OK Then
                    Dim acSSet As SelectionSet = acSSPrompt.Value
                    For Each acSSObj As SelectedObject In acSSet
                        If Not IsDBNull(acSSObj) Then
                            Dim acBlkRef As BlockReference = acTrans.GetObject(acSSObj.ObjectId, OpenMode.ForRead)
                            If Not IsDBNull(acBlkRef) Then
                                Dim atribut As AttributeReference = acTrans.GetObject(blkrefattr(acBlkRef.ObjectId, atrtag), OpenMode.ForRead)
                                If Not IsNothing(atribut) Then
                                    ' rez_arr starts with upper bound -1 (empty) and grows by one
                                    ' slot per found attribute, keeping earlier values.
                                    ReDim Preserve rez_arr(UBound(rez_arr) + 1)
                                    rez_arr(UBound(rez_arr)) = atribut.TextString
                                End If
                            End If
                        End If
                    Next
                End If
                ' Commit only ends the transaction here, because nothing was opened for write.
                acTrans.Commit()
            End Using
        End If
        Return rez_arr
    End Function
    ''' <summary>
    ''' Asks the user to pick one entity and returns its area rounded to whole drawing units. It
    ''' returns 0 if the pick is cancelled, is not a lightweight polyline, is not closed, or fails
    ''' the yra_polyline_suapvalinta check.
    ''' </summary>
    Public Function get_polyline_area(promt As String) As Double
        Dim tr_ploto As Double = 0
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Dim peo As New PromptEntityOptions(vbLf & promt)
            Dim per As PromptEntityResult = ed.GetEntity(peo)
            If per.Status = PromptStatus.OK Then
                ' Uses the runtime class name to accept only lightweight polylines. Other
                ' entities, such as old-style 2D polylines, are reported in the alert below.
                If per.ObjectId.ObjectClass.Name = "AcDbPolyline" Then
                    Dim acPoly As Polyline = acTrans.GetObject(per.ObjectId, OpenMode.ForRead)
                    If acPoly.Closed Then
                        If yra_polyline_suapvalinta(acPoly, "Polilinijos koordinatės nesuapvalintos") Then
                            ' Math.Round uses banker's rounding by default, so 12.5 becomes 12 and
                            ' 13.5 becomes 14.
                            tr_ploto = Math.Round(acPoly.Area, 0)
                        End If
                    Else
                        Application.ShowAlertDialog("Parodyta polilinija neuždaryta")
                    End If
                Else
                    Application.ShowAlertDialog("Parodėte ne poliliniją, o:  " & per.ObjectId.ObjectClass.Name)
                End If
            End If
            acTrans.Commit()
        End Using
        Return tr_ploto
    End Function
    ''' <summary>
    ''' Scans the whole drawing, without prompting, for references of blkname on layer layname. It
    ''' returns the ObjectId of one whose atrtag attribute equals atrvalue. If several match, the
    ''' last one in the selection set wins. If none match, the default null ObjectId is returned.
    ''' </summary>
    Public Function get_blkref(ByVal blkname As String, atrtag As String, atrvalue As String, layname As String) As ObjectId
        Dim Oid As New ObjectId
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            ' Entries in a selection filter without operators are combined with AND, so a match
            ' needs both the block name and the layer.
            Dim elm_Filtras(1) As TypedValue
            elm_Filtras.SetValue(New TypedValue(DxfCode.BlockName, blkname), 0)
            elm_Filtras.SetValue(New TypedValue(DxfCode.LayerName, layname), 1)
            Dim oPSF As New SelectionFilter(elm_Filtras)
            Dim acSSPrompt As PromptSelectionResult = ed.SelectAll(oPSF)
            If acSSPrompt.Status = PromptStatus.OK Then
                Dim acSSet As SelectionSet = acSSPrompt.Value
                For Each acSSObj As SelectedObject In acSSet
                    If Not IsDBNull(acSSObj) Then
                        Dim acBlkRef As BlockReference = acTrans.GetObject(acSSObj.ObjectId, OpenMode.ForRead)
                        If Not IsDBNull(acBlkRef) Then
                            Dim atribut As AttributeReference = acTrans.GetObject(blkrefattr(acBlkRef.ObjectId, atrtag), OpenMode.ForRead)
                            If Not IsNothing(atribut) And atribut.TextString = atrvalue Then
                                Oid = acBlkRef.ObjectId
                            End If
                        End If
                    End If
                Next
            End If
            acTrans.Commit()
        End Using
        Return Oid
    End Function
    ''' <summary>
    ''' Moves the block reference Oid so that its insertion point lands on point3d. For example, a
    ''' position of (10,5,0) and a target of (12,8,0) give a vector of (2,3,0).
    ''' </summary>
    Public Sub set_blkref_insertion_point(Oid As ObjectId, point3d As Point3d)
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
            Dim BlkRef As BlockReference = acTrans.GetObject(Oid, OpenMode.ForWrite)
            Dim Vector As Vector3d = BlkRef.Position.GetVectorTo(point3d)
            ' TransformBy is used instead of setting Position. The displacement moves the
            ' attribute references together with the block, which keeps their placement relative
            ' to the block.
            BlkRef.TransformBy(Matrix3d.Displacement(Vector))
            acTrans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Inserts blkname at point3d with a uniform scale, into the space CurrSpaceId or, when that is
    ''' null, into the current space. It creates an attribute reference for each attribute
    ''' definition and fills the listed tags. Nothing is inserted when the block table has no such
    ''' name.
    ''' </summary>
    Public Sub insert_blkref(ByVal blkname As String, atrtags As String, atrvalues As String, point3d As Point3d, scale As Double, CurrSpaceId As ObjectId, matomas As Boolean)
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Using aTrans As Transaction = acCurDb.TransactionManager.StartTransaction
            Dim acBlkTbl As BlockTable = aTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)
            Dim entID As ObjectId
            Dim iEnt As Entity
            Dim BlkRef As BlockReference = Nothing
            Dim atrDef As AttributeDefinition
            Dim currspace, acBlkTblRec As BlockTableRecord
            If CurrSpaceId.IsNull Then
                currspace = aTrans.GetObject(acCurDb.CurrentSpaceId, OpenMode.ForWrite)
            Else
                currspace = aTrans.GetObject(CurrSpaceId, OpenMode.ForWrite)
            End If
            If acBlkTbl.Has(blkname) Then
                acBlkTblRec = aTrans.GetObject(acBlkTbl(blkname), OpenMode.ForRead)
                BlkRef = New BlockReference(point3d, acBlkTbl(blkname))
                BlkRef.ScaleFactors = New Scale3d(scale)
                ' SetDatabaseDefaults gives the new reference the drawing's current layer, color,
                ' linetype and similar properties.
                BlkRef.SetDatabaseDefaults()
                If matomas = False Then BlkRef.Visible = False
                ' The reference must be appended to its space and registered with the transaction
                ' before attributes are added to its AttributeCollection.
                currspace.AppendEntity(BlkRef)
                aTrans.AddNewlyCreatedDBObject(BlkRef, True)
                ' Tags and values are paired by index after splitting on "\". Each tag needs a
                ' value at the same index. If a tag is listed twice, the later value wins. Tags
                ' that are not listed keep the definition's default text.
                Dim Atrtags_A() As String = funkcijos.txt_arr(atrtags, "\")
                Dim Atrvalues_A() As String = funkcijos.txt_arr(atrvalues, "\")
                For Each entID In acBlkTblRec
                    iEnt = aTrans.GetObject(entID, OpenMode.ForRead, False)
                    If TypeOf (iEnt) Is AttributeDefinition Then
                        atrDef = iEnt
                        Dim atrRef = New AttributeReference()
                        ' Passing the block transform places and scales the attribute to match
                        ' this insertion instead of the block definition's origin.
                        atrRef.SetAttributeFromBlock(atrDef, BlkRef.BlockTransform)
                        For i = 0 To UBound(Atrtags_A)
                            If atrRef.Tag = Atrtags_A(i) Then
                                atrRef.TextString = Atrvalues_A(i)
                            End If
                        Next

                        BlkRef.AttributeCollection.AppendAttribute(atrRef)
                        aTrans.AddNewlyCreatedDBObject(atrRef, True)
                    End If
                Next
            End If
            aTrans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Renumbers reference labels of the form letter plus number after item num is removed. It
    ''' looks at references of blkname on layname. A reference whose atrtag number equals num is
    ''' erased, and higher numbers drop by one. With num = 3, "S3" is erased, "S5" becomes "S4" and
    ''' "S2" stays.
    ''' </summary>
    Public Sub TIdelsort(ByVal num As Integer, blkname As String, atrtag As String, layname As String)
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim num1$
        Dim trans As Transaction = acCurDb.TransactionManager.StartTransaction
        Using trans
            Dim elm_Filtras(1) As TypedValue
            elm_Filtras.SetValue(New TypedValue(DxfCode.BlockName, blkname), 0)
            elm_Filtras.SetValue(New TypedValue(DxfCode.LayerName, layname), 1)
            Dim oPSF As New SelectionFilter(elm_Filtras)
            Dim acSSPrompt As PromptSelectionResult = ed.SelectAll(oPSF)
            If acSSPrompt.Status = PromptStatus.OK Then
                Dim acSSet As SelectionSet = acSSPrompt.Value
                For Each acSSObj As SelectedObject In acSSet
                    If Not IsDBNull(acSSObj) Then
                        Dim acBlkRef As BlockReference = trans.GetObject(acSSObj.ObjectId, OpenMode.ForRead)
                        If Not IsDBNull(acBlkRef) Then
                            Dim atribut As AttributeReference = trans.GetObject(blkrefattr(acBlkRef.ObjectId, atrtag), OpenMode.ForRead)
                            If Not IsNothing(atribut) Then
                                Dim Tident = atribut.TextString
                                ' Drops the first character, so "S12" gives "12". Val returns 0
                                ' for text that does not start with digits, which leaves such
                                ' labels untouched when num is positive.
                                num1 = Mid(Tident, 2)
                                If Val(num1) > num Then
                                    ' The attribute was opened ForRead, so it must be upgraded
                                    ' before its text can change.
                                    atribut.UpgradeOpen()
                                    ' Arithmetic binds tighter than &, so this is "S" & (Val - 1),
                                    ' for example "S" & 4 = "S4". Any letter other than S at the
                                    ' front is replaced with S.
                                    atribut.TextString = "S" & Val(num1) - 1
                                ElseIf Val(num1) = num Then
                                    acBlkRef.UpgradeOpen()
                                    acBlkRef.Erase()
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            ' Commit is what keeps the renumbering and erasures; disposing without it would
            ' discard them.
            trans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Sets the active view either from a corner window pMin/pMax or from a center point pCenter,
    ''' and scales it by dFactor. If both corners are at the origin, they are first replaced by the
    ''' extents of the space the user is working in.
    ''' </summary>
    Public Sub Zoom(pMin As Point3d, pMax As Point3d, pCenter As Point3d, dFactor As Double) 'zoom
        Dim acDocMgr As DocumentCollection
        Dim acDoc As Document

        Dim dCurrentHeight As Double
        Dim dCurrentWidth As Double
        Dim dCenterPt As Point2d
        Dim dMiddleX As Double
        Dim dMiddleY As Double
        Dim dRatio As Double

        acDocMgr = Application.DocumentManager

        'Get the current document and database
        acDoc = acDocMgr.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database
        Dim cport As Integer = Application.GetSystemVariable("CVPORT")

        ' In model space, and inside a floating viewport (CVPORT other than 1), the model extents
        ' are used. In paper space with the paper viewport active (CVPORT 1), the paper extents
        ' are used.
        If acCurDb.TileMode = True Then
            If (pMin.Equals(New Point3d) And pMax.Equals(New Point3d)) Then
                pMin = acCurDb.Extmin
                pMax = acCurDb.Extmax
            End If
        Else
            If cport = 1 Then
                If (pMin.Equals(New Point3d) And pMax.Equals(New Point3d)) Then
                    pMin = acCurDb.Pextmin
                    pMax = acCurDb.Pextmax
                End If
            Else
                If (pMin.Equals(New Point3d) And pMax.Equals(New Point3d)) Then
                    pMin = acCurDb.Extmin
                    pMax = acCurDb.Extmax
                End If
            End If
        End If

        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Using acView As ViewTableRecord = acDoc.Editor.GetCurrentView()
                'Calculate current view range
                Dim ltr As Extents3d
                Dim matWCS2DCS As Matrix3d
                'We need to translate the current screen's WCS coords
                'into DrawView. This is done by transforming the
                'points from WCS into DCS.


                matWCS2DCS = Matrix3d.PlaneToWorld(acView.ViewDirection)
                matWCS2DCS = Matrix3d.Displacement(acView.Target - _
                                              Point3d.Origin) * matWCS2DCS
                matWCS2DCS = Matrix3d.Rotation(-acView.ViewTwist, _
                                              acView.ViewDirection, _
                                              acView.Target) * matWCS2DCS

                'if pCenter is 0 and dFactor is >0,
                'dCenter doesn't need to be calculated
                'so if pCenter != 0, calculate the new view based
                'on a center point
                If Not pCenter.DistanceTo(Point3d.Origin) = 0 Then

                    pMin = New Point3d( _
                                        pCenter.X - (acView.Width / 2), _
                                        pCenter.Y - (acView.Height / 2), _
                                        0)

                    pMax = New Point3d( _
                                       (acView.Width / 2) + pCenter.X, _
                                       (acView.Height / 2) + pCenter.Y, _
                                       0)

                End If

                'Create a ucs rectangle out of the
                'extmin and extmax coords and calculate the
                'proper bounding box for the current view
                Using acLine As Line = New Line(pMin, pMax)

                    ltr = New Extents3d(acLine.Bounds.Value.MinPoint, _
                                       acLine.Bounds.Value.MaxPoint)
                End Using

                'Use ratios to calculate the view height, width
                'and center point
                dRatio = acView.Width / acView.Height

                'Inverse transform
                matWCS2DCS = matWCS2DCS.Inverse
                'Transform the extents of the view
                ltr.TransformBy(matWCS2DCS)

                If Not pCenter.DistanceTo(Point3d.Origin) = 0 Then

                    dCurrentWidth = acView.Width
                    dCurrentHeight = acView.Height

                    ' The center is converted to display coordinates only when dFactor is 0. With
                    ' a nonzero factor, pCenter is used as given.
                    If dFactor = 0 Then

                        'transform the pcenter to dcs
                        pCenter = pCenter.TransformBy(matWCS2DCS)

                    End If

                    dCenterPt = New Point2d(pCenter.X, pCenter.Y)
                Else

                    'calculate the ratios for the new view height, width
                    'and center point.

                    dMiddleX = (ltr.MaxPoint.X + ltr.MinPoint.X) * 0.5
                    dMiddleY = (ltr.MaxPoint.Y + ltr.MinPoint.Y) * 0.5

                    dCurrentWidth = (ltr.MaxPoint.X - ltr.MinPoint.X)
                    dCurrentHeight = (ltr.MaxPoint.Y - ltr.MinPoint.Y)

                    dCenterPt = New Point2d(dMiddleX, dMiddleY)

                End If


                'Check to see if the new width fits in current window
                If dCurrentWidth > (dCurrentHeight * dRatio) Then
                    ' Widens the height to keep the window's aspect ratio. With dRatio 2, a 100 x
                    ' 20 window fails the test (100 > 40) and its height becomes 50, so the whole
                    ' width stays visible.
                    dCurrentHeight = dCurrentWidth * (1 / dRatio)
                End If

                'Resize and scale the view
                If Not dFactor = 0 Then

                    acView.Height = dCurrentHeight * dFactor
                    acView.Width = dCurrentWidth * dFactor

                End If

                'Set the center of the view
                acView.CenterPoint = dCenterPt

                'Set the current view
                acDoc.Editor.SetCurrentView(acView)

            End Using
            'Commit the changes
            acTrans.Commit()
        End Using

    End Sub
    ''' <summary>
    ''' Does the same job as insert_blkref, pairing tags and values by index after splitting on "\".
    ''' The new reference is forced onto layer "0" with linetype, color (index 0) and lineweight all
    ''' ByBlock, and matomas sets its visibility directly.
    ''' </summary>
    Public Sub Lenta_insert_blkref(ByVal blkname As String, atrtags As String, atrvalues As String, point3d As Point3d, scale As Double, CurrSpaceId As ObjectId, matomas As Boolean)
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Using aTrans As Transaction = acCurDb.TransactionManager.StartTransaction
            Dim acBlkTbl As BlockTable = aTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)
            Dim entID As ObjectId
            Dim iEnt As Entity
            Dim BlkRef As BlockReference = Nothing
            Dim atrDef As AttributeDefinition
            Dim currspace, acBlkTblRec As BlockTableRecord
            If CurrSpaceId.IsNull Then
                currspace = aTrans.GetObject(acCurDb.CurrentSpaceId, OpenMode.ForWrite)
            Else
                currspace = aTrans.GetObject(CurrSpaceId, OpenMode.ForWrite)
            End If
            If acBlkTbl.Has(blkname) Then
                acBlkTblRec = aTrans.GetObject(acBlkTbl(blkname), OpenMode.ForRead)
                BlkRef = New BlockReference(point3d, acBlkTbl(blkname))
                BlkRef.ScaleFactors = New Scale3d(scale)
                BlkRef.Layer = "0"
                BlkRef.Linetype = "ByBlock"
                BlkRef.ColorIndex = 0
                BlkRef.LineWeight = LineWeight.ByBlock
                BlkRef.Visible = matomas
                currspace.AppendEntity(BlkRef)
                aTrans.AddNewlyCreatedDBObject(BlkRef, True)
                Dim Atrtags_A() As String = funkcijos.txt_arr(atrtags, "\")
                Dim Atrvalues_A() As String = funkcijos.txt_arr(atrvalues, "\")
                For Each entID In acBlkTblRec
                    iEnt = aTrans.GetObject(entID, OpenMode.ForRead, False)
                    If TypeOf (iEnt) Is AttributeDefinition Then
                        atrDef = iEnt
                        Dim atrRef = New AttributeReference()
                        atrRef.SetAttributeFromBlock(atrDef, BlkRef.BlockTransform)
                        For i = 0 To UBound(Atrtags_A)
                            If atrRef.Tag = Atrtags_A(i) Then
                                atrRef.TextString = Atrvalues_A(i)
                            End If
                        Next

                        BlkRef.AttributeCollection.AppendAttribute(atrRef)
                        aTrans.AddNewlyCreatedDBObject(atrRef, True)
                    End If
                Next
            End If
            aTrans.Commit()
        End Using
    End Sub
End Module

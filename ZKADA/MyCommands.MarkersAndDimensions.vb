' Places numbered boundary and turn markers, sets up dimension layers and styles, and inserts land
' plot data blocks as AutoCAD commands. Every command first checks zkada_galioja and returns at
' once when it is false, then prepares drawing settings before prompting. Block names come from
' rows of ZKadaDB.nustatymai looked up by fixed IDs. Most insertions go through insert_blkref with
' attribute tags and values passed as backslash-joined strings in matching order, scaled by mast.
' Turn markers along a polyline are instead built in one transaction that copies each attribute
' definition of the block into a new reference.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices.Core

Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Windows
Imports Autodesk.AutoCAD
Imports System.Text

Partial Public Class MyCommands
    Implements IExtensionApplication

#Region "Ribozenklių komandos"
    ''' <summary>
    ''' Places boundary markers one click at a time, numbering them consecutively from the entered
    ''' value, with the code fixed to R.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_ribozenkliai", CommandFlags.Modal)>
    Public Sub Ribozenkliai()       'komanda zkada_ribozenkliai
        If Not zkada_galioja Then Exit Sub

        ' Block and drawing settings are loaded before any prompt, so the RIBOZENKLIAI settings
        ' are in place for every insertion in the loop.
        Bloku_Nust_pagalDB()
        Braizymo_Nust_pagalDB(zkadaVRsluoksnis.RIBOZENKLIAI)
        Dim acDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = acDoc.Editor
        Dim nr As Integer
        Dim bazinis_pav As String

        Dim pintOptsRIBA As PromptIntegerOptions = New PromptIntegerOptions(vbLf & "Įvesk riboženklio numerį:")
        pintOptsRIBA.DefaultValue = 1
        Dim rIBA As PromptIntegerResult = acDoc.Editor.GetInteger(pintOptsRIBA)
        If rIBA.Status <> PromptStatus.OK Then Exit Sub
        ' The start number is stored one lower because it is incremented before each insertion;
        ' entering 5 gives 5 for the first click, 6 for the second, and so on.
        nr = rIBA.Value - 1

        bazinis_pav = ZKadaDB.nustatymai.FindByID(8).Block_name

        Dim obg_pnt_Point As PromptPointOptions = New PromptPointOptions(vbLf & "Rodyk riboženklio vietą:")
        ' With AllowNone, pressing Enter returns status None rather than OK, which ends the loop
        ' just as Escape does; markers already placed remain.
        obg_pnt_Point.AllowNone = True
        Do While True
            Dim rezPoint2 As PromptPointResult = ed.GetPoint(obg_pnt_Point)
            If rezPoint2.Status <> PromptStatus.OK Then Exit Do
            nr = nr + 1
            ' Tags NR and KODAS are paired in order with the number and the fixed code, so
            ' successive clicks pass values like 5\R, then 6\R.
            insert_blkref(bazinis_pav, "NR\KODAS", nr.ToString & "\R", rezPoint2.Value, mast, Nothing, True)
        Loop
    End Sub

    ''' <summary>
    ''' Works like zkada_ribozenkliai but uses the block from settings row 9, and lets the user pick
    ''' the code once; that code applies to every marker placed in the loop.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_posukiai", CommandFlags.Modal)>
    Public Sub Posukiai()       'komanda zkada_posukiai
        If Not zkada_galioja Then Exit Sub

        Bloku_Nust_pagalDB()
        Braizymo_Nust_pagalDB(zkadaVRsluoksnis.RIBOZENKLIAI)
        Dim acDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = acDoc.Editor
        Dim nr As Integer
        Dim bazinis_pav As String

        Dim pntOpt As PromptKeywordOptions = New PromptKeywordOptions("")
        pntOpt.Message = vbLf & "Parink posūkio kodą:"
        pntOpt.Keywords.Add("R")
        pntOpt.Keywords.Add("NK")
        pntOpt.Keywords.Add("S")
        pntOpt.Keywords.Add("PD")
        ' An empty reply is not accepted, so the user must choose one of the four keywords or
        ' cancel.
        pntOpt.AllowNone = False
        Dim rUzr As PromptResult = acDoc.Editor.GetKeywords(pntOpt)
        If rUzr.Status <> PromptStatus.OK Then Exit Sub

        Dim pintOptsRIBA As PromptIntegerOptions = New PromptIntegerOptions(vbLf & "Įvesk posūkio numerį:")
        pintOptsRIBA.DefaultValue = 1
        Dim rIBA As PromptIntegerResult = acDoc.Editor.GetInteger(pintOptsRIBA)
        If rIBA.Status <> PromptStatus.OK Then Exit Sub
        nr = rIBA.Value - 1

        bazinis_pav = ZKadaDB.nustatymai.FindByID(9).Block_name

        Dim obg_pnt_Point As PromptPointOptions = New PromptPointOptions(vbLf & "Rodyk posūkio vietą:")
        obg_pnt_Point.AllowNone = True
        Do While True
            Dim rezPoint2 As PromptPointResult = ed.GetPoint(obg_pnt_Point)
            If rezPoint2.Status <> PromptStatus.OK Then Exit Do
            nr = nr + 1
            ' StringResult holds the chosen keyword, so choosing NK with start 3 passes 3\NK, then
            ' 4\NK, and so on.
            insert_blkref(bazinis_pav, "NR\KODAS", nr.ToString & "\" & rUzr.StringResult, rezPoint2.Value, mast, Nothing, True)
        Loop
    End Sub

    ''' <summary>
    ''' Places a turn marker at every vertex of a chosen lightweight polyline, numbering the
    ''' vertices in order from the entered start value.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_posukiai_lauzteje", CommandFlags.Modal)>
    Public Sub Posukiai_lauzteje()   'komanda zkada_posukiai_lauzteje
        If Not zkada_galioja Then Exit Sub

        Bloku_Nust_pagalDB()
        Braizymo_Nust_pagalDB(zkadaVRsluoksnis.RIBOZENKLIAI)
        Dim acDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database
        Dim ed As Editor = acDoc.Editor

        'paprašom pasirinkt laužtę, kuri iškoduoja posūkio taškus    
        Dim obg_laustes_Entity As PromptEntityOptions = New PromptEntityOptions(vbLf & "Rodyk laužtę, kurios viršūnėse " & _
                                                                                " ribos posūkio taškus:")
        Dim resEntity As PromptEntityResult = ed.GetEntity(obg_laustes_Entity)
        If resEntity.Status <> PromptStatus.OK Then Exit Sub
        ' Only lightweight polylines pass this check; any other entity ends the command silently,
        ' without further prompts.
        If resEntity.ObjectId.ObjectClass.Name <> "AcDbPolyline" Then Exit Sub

        'tikrinam su kokias kodais turim reikalą
        Dim pntOpt As PromptKeywordOptions = New PromptKeywordOptions("")
        pntOpt.Message = vbLf & "Parink posūkio kodą:"
        ' R is not offered here, unlike in zkada_posukiai.
        pntOpt.Keywords.Add("NK")
        pntOpt.Keywords.Add("S")
        pntOpt.Keywords.Add("PD")
        pntOpt.AllowNone = False
        Dim rUzr As PromptResult = acDoc.Editor.GetKeywords(pntOpt)
        If rUzr.Status <> PromptStatus.OK Then Exit Sub

        'paprašom įvest posūkio numerį
        Dim pintOptsRIBA As PromptIntegerOptions = New PromptIntegerOptions(vbLf & "Įvesk posūkio numerį:")
        pintOptsRIBA.DefaultValue = 1
        Dim rIBA As PromptIntegerResult = acDoc.Editor.GetInteger(pintOptsRIBA)
        If rIBA.Status <> PromptStatus.OK Then Exit Sub

        ' VB names are case-insensitive, so this reads the same row 9 block name as
        ' zkada_posukiai.
        Dim bazinis_Pav As String = zkadaDB.nustatymai.FindByID(9).Block_Name

        'atidarom transakciją ir parodom geometriją
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Dim acPline As DatabaseServices.Polyline
            acPline = acTrans.GetObject(resEntity.ObjectId, OpenMode.ForRead)
            Dim acBlkTbl As BlockTable
            acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

            Dim acBlkRef As BlockReference          'blokas kuriame blokas (lietas įterptas į kitą riboženklį ar kab.nr't su rodykle)
            Dim acEnt As Entity                     'objecto klasės kintamasis tam kad galima būtu iškviesti funkciją GetObject        
            Dim acBlkTblRec As BlockTableRecord     'surūšiuojam ar lietas, atributas ar bilirkas
            Dim acBlkRefChildObjectID As ObjectId   'kintamasis kuriame saugomas lietų, atributų ir t.t. id
            ' Vertex index P runs from 0, so with a start of 3 and a four-vertex polyline the
            ' markers get NR 3, 4, 5 and 6. All inserts share one transaction, which is committed
            ' only after the last vertex.
            For P = 0 To acPline.NumberOfVertices - 1
                Dim acPntDalinimas As Point3d = acPline.GetPoint3dAt(P)
                Dim acBlkTblRecc As BlockTableRecord = acTrans.GetObject(acCurDb.CurrentSpaceId, OpenMode.ForWrite)

                ' BlockTable.Item throws if no block of that name is defined; the transaction is
                ' then disposed without Commit, so no markers from this run are kept.
                acBlkTblRec = acTrans.GetObject(acBlkTbl.Item(bazinis_Pav), OpenMode.ForRead)
                acBlkRef = New BlockReference(acPntDalinimas, acBlkTbl.Item(bazinis_Pav))
                acBlkRef.ScaleFactors = New Scale3d(mast)
                ' SetDatabaseDefaults applies the database's current properties, such as layer and
                ' color, to the new reference; it does not touch the scale set just above.
                acBlkRef.SetDatabaseDefaults()
                ' The reference is made database-resident before attribute references are appended
                ' to its collection.
                acBlkTblRecc.AppendEntity(acBlkRef)
                acTrans.AddNewlyCreatedDBObject(acBlkRef, True)

                'dabar einam per Bloke esančius objektus ir į lietus, atributus, etc. iškoduojam atitinkamą informaciją
                For Each acBlkRefChildObjectID In acBlkTblRec
                    'blokas. reikia tikrint ar atributas wblock esančioje lietyje   
                    acEnt = acTrans.GetObject(acBlkRefChildObjectID, OpenMode.ForRead, False) 'reikalinga tam kad galima būtų iškviesti funkciją GetObject        
                    ' Only attribute definitions in the block definition produce attribute
                    ' references; the definition's other entities are skipped.
                    If TypeOf acEnt Is AttributeDefinition Then '"bloko objektas yra atributas. iškoduojam.
                        'Casting the object as attribute definition
                        Dim acAttDef As AttributeDefinition = acEnt
                        'ok... let's create a reference based on this...
                        Dim acAttRef As New AttributeReference()
                        ' for setting the properties
                        acAttRef.SetAttributeFromBlock(acAttDef, acBlkRef.BlockTransform)
                        'check att def tag, 
                        Select Case acAttRef.Tag
                            ' SetAttributeFromBlock has already copied the definition's default
                            ' text and its position transformed by BlockTransform, so any tag not
                            ' matched here keeps that default.
                            Case "NR"
                                ' For example, P = 2 with a start of 3 gives NR 5.
                                acAttRef.TextString = CStr(P + rIBA.Value)

                            Case "KODAS"
                                acAttRef.TextString = rUzr.StringResult

                        End Select
                        ' Each attribute reference is appended and registered with the
                        ' transaction, so it is committed together with its block reference.
                        acBlkRef.AttributeCollection.AppendAttribute(acAttRef)
                        'don't forget to add to the transaction manager
                        acTrans.AddNewlyCreatedDBObject(acAttRef, True)
                    End If
                Next
            Next
            acTrans.Commit()
        End Using
    End Sub

#Region "matavimu nustatymai"
    ''' <summary>
    ''' Sets up boundary dimensioning by preparing the MATAVIMAI settings, rebuilding the dimension
    ''' style, then switching new dimensions to associative.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_ribos_matavimu_nustatymas", CommandFlags.Modal)>
    Public Sub Ribos_matavimu_nustatymas()
        ' DimAssoc 2 makes dimensions created afterwards associative with their geometry; it is
        ' set on the active drawing's database only.
        If Not zkada_galioja Then Exit Sub
        'ši komada nustato matavimų sluoksnį ir stilių pagal brėžimo nustatymus
        'paruošiam matavimo sluoksnį 
        Braizymo_Nust_pagalDB(zkadaVRsluoksnis.MATAVIMAI)

        'sukuriam stiliu kurie bus naudojami brėžiant (nuekinami ir vėl kuriami) pagal nustatymus
        zkada_ribos_matavimo_stilius()

        'parenkam automatini asociatyvu rezima
        Core.Application.DocumentManager.MdiActiveDocument.Database.DimAssoc = 2
    End Sub

    ''' <summary>
    ''' Follows the same sequence as zkada_ribos_matavimu_nustatymas, with the KITO_MATAVIMAI
    ''' settings and the zkada_kiti_matavimo_stilius style routine.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_kitu_matavimu_nustatymas", CommandFlags.Modal)>
    Public Sub Kitu_matavimu_nustatymas()

        If Not zkada_galioja Then Exit Sub
        'ši komada nustato matavimų sluoksnį ir stilių pagal brėžimo nustatymus (kitų matavimų stilius)
        'paruošiam matavimo sluoksnį 
        Braizymo_Nust_pagalDB(zkadaVRsluoksnis.KITO_MATAVIMAI)

        'sukuriam stiliu kurie bus naudojami brėžiant (nuekinami ir vėl kuriami) pagal nustatymus
        zkada_kiti_matavimo_stilius()

        'parenkam automatini asociatyvu rezima
        Core.Application.DocumentManager.MdiActiveDocument.Database.DimAssoc = 2
    End Sub

    ''' <summary>
    ''' Follows the same sequence again, with the KITU_LINIJU_MATAVIMAI settings and
    ''' zkada_kitu_liniju_matavimo_stilius.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_padalinimo_servituto_matavimu_nustatymas", CommandFlags.Modal)>
    Public Sub Padalinimo_servituto_matavimu_nustatymas()
        If Not zkada_galioja Then Exit Sub
        'ši komada nustato matavimų sluoksnį ir stilių pagal brėžimo nustatymus (kitų linijų matavimų stilius)
        'paruošiam matavimo sluoksnį 
        Braizymo_Nust_pagalDB(zkadaVRsluoksnis.KITU_LINIJU_MATAVIMAI)

        'sukuriam stiliu kurie bus naudojami brėžiant (nuekinami ir vėl kuriami) pagal nustatymus
        zkada_kitu_liniju_matavimo_stilius()

        'parenkam automatini asociatyvu rezima
        Core.Application.DocumentManager.MdiActiveDocument.Database.DimAssoc = 2
    End Sub


#End Region

#Region "Žemės sklypo duomenys"

    ''' <summary>
    ''' UsePickSet lets objects selected before the command feed the selection. If plots are
    ''' selected, each one gets a data block built from its XData; otherwise the user types the
    ''' values and picks a point for a single block.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_sklypu_duomenu_taskai", CommandFlags.UsePickSet)>
    Public Sub Sklypu_duomenu_taskai() 'komanda ZKADA_sklypu_duomenys

        If Not zkada_galioja Then Exit Sub

        Bloku_Nust_pagalDB()
        Braizymo_Nust_pagalDB(zkadaVRsluoksnis.SKLYPU_DUOMENYS)

        Dim acDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = acDoc.Editor
        Dim acCurDb As Database = acDoc.Database

        ' All fields start empty, so any value that is not read or typed reaches the block as an
        ' empty string.
        Dim savininkas As String = ""
        Dim kadnr As String = ""
        Dim pastaba As String = ""
        Dim adresas As String = ""
        Dim proj_NR As String = ""
        Dim reg_nr As String = ""
        Dim plotas_j As String = ""
        Dim bazinis_pav As String

        ' The block name is read from settings row 16.
        bazinis_pav = ZKadaDB.nustatymai.FindByID(16).Block_name

        'pasirenkam laužtes
        Dim TypeValues(9) As TypedValue
        ' The filter reads as Hatch OR (LWPOLYLINE AND group 70 equal to 1 or 129). In a
        ' lightweight polyline's group 70 flags, 1 marks it closed and 128 marks linetype
        ' generation, so only closed polylines pass, with or without that flag.
        TypeValues.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
        TypeValues.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 1)
        TypeValues.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 2)
        TypeValues.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 3)
        TypeValues.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 4)
        TypeValues.SetValue(New TypedValue(DxfCode.Int16, 1), 5)
        TypeValues.SetValue(New TypedValue(DxfCode.Int16, 129), 6)
        TypeValues.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 7)
        TypeValues.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 8)
        TypeValues.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 9)

        Dim AcEntFilter As New SelectionFilter(TypeValues)
        Dim opts As New PromptSelectionOptions()
        opts.MessageForAdding = "Pasirink žemės sklypų laužtes (spausk 'ENTER' naujam sukurti):"

        ' Any status other than OK, including an empty Enter or Escape, leads to the manual entry
        ' branch below.
        Dim AcSelRez As PromptSelectionResult = ed.GetSelection(opts, AcEntFilter)
        If AcSelRez.Status = PromptStatus.OK Then
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim acSSet As SelectionSet = AcSelRez.Value
                For Each idArray As SelectedObject In acSSet
                    If Not IsDBNull(idArray) Then
                        Dim laustele As Entity
                        ' Open the selected object for read
                        laustele = acTrans.GetObject(idArray.ObjectId, OpenMode.ForRead)

                        ' Only the ID value passes through funkcijos.kadnr; the other XData values
                        ' are used as read. pastaba and proj_NR are not read here and stay empty.
                        kadnr = funkcijos.kadnr(NuskaitykXdata(laustele, "ID"))
                        savininkas = (NuskaitykXdata(laustele, "SAVININKAS"))
                        adresas = (NuskaitykXdata(laustele, "ADRESAS"))
                        reg_nr = (NuskaitykXdata(laustele, "REG_NR"))
                        plotas_j = (NuskaitykXdata(laustele, "PLOTAS_J"))


                        Dim extent As Extents3d = laustele.Bounds.Value
                        ' Adding half the vector from MaxPoint to MinPoint to MaxPoint gives the
                        ' bounding box centre. For example, Max (10,8,0) and Min (2,4,0) give
                        ' (-8,-4,0), halved to (-4,-2,0), so the point is (6,6,0). For a concave
                        ' plot this centre can fall outside the outline.
                        Dim acVektor As Vector3d = extent.MaxPoint.GetVectorTo(extent.MinPoint)
                        acVektor = acVektor.DivideBy(2)
                        Dim insert_point As Point3d = extent.MaxPoint.Add(acVektor)

                        'jei yra nors vienas įrašas, tai dedam į blokus
                        If kadnr.Length > 0 Or savininkas.Length > 0 Or adresas.Length > 0 Or reg_nr.Length > 0 Or plotas_j.Length > 0 Then
                            ' A block is inserted only if at least one XData field is non-empty.
                            ' The seven tags map in order to kadnr, pastaba, savininkas, adresas,
                            ' proj_NR, reg_nr and plotas_j.
                            insert_blkref(bazinis_pav, "KADASTRO_NR\PASTABA\SAVININKAI\ADRESAS\PROJEKTINIS_NR\REG_NR\PLOTAS", kadnr & "\" & pastaba & "\" & savininkas & "\" & adresas & "\" & proj_NR & "\" & reg_nr & "\" & plotas_j, insert_point, mast, Nothing, True)
                        End If
                    End If
                Next
                ' Entities are opened only for reading here; Commit ends the transaction after
                ' every selected object is handled.
                acTrans.Commit()
            End Using
        Else
            'pasirinktas ne poligonas. Tikriausiai noėta įterpti žymę.
            'paprašom įvesti kadastro numerį
            Dim ppo_values As PromptStringOptions = New PromptStringOptions("")
            ' AllowSpaces lets names and addresses contain spaces, since a space would otherwise
            ' end the input. The same options object is reused for every prompt, with only Message
            ' changed.
            ppo_values.AllowSpaces = True
            ppo_values.DefaultValue = ""
            Dim pr_result As PromptResult

            ppo_values.Message = vbLf & "Kadastro Nr. (pvz., 7860/0005:0020):"
            pr_result = ed.GetString(ppo_values)
            ' Cancelling any of these prompts ends the command before anything is inserted.
            If pr_result.Status <> PromptStatus.OK Then Exit Sub
            kadnr = pr_result.StringResult

            ppo_values.Message = vbLf & "Pastaba:"
            pr_result = ed.GetString(ppo_values)
            If pr_result.Status <> PromptStatus.OK Then Exit Sub
            pastaba = pr_result.StringResult

            ppo_values.Message = vbLf & "Savininkai (vardas1 pavardė1; vardas2 pavardė2; ...):"
            pr_result = ed.GetString(ppo_values)
            If pr_result.Status <> PromptStatus.OK Then Exit Sub
            savininkas = pr_result.StringResult

            'paprašom įvesti adresą
            ppo_values.Message = vbLf & "Adresas:"
            pr_result = ed.GetString(ppo_values)
            If pr_result.Status <> PromptStatus.OK Then Exit Sub
            adresas = pr_result.StringResult

            ppo_values.Message = vbLf & "Projektinis Nr. (nenurodyk, jei yra kadastro Nr.):"
            pr_result = ed.GetString(ppo_values)
            If pr_result.Status <> PromptStatus.OK Then Exit Sub
            proj_NR = pr_result.StringResult

            ppo_values.Message = vbLf & "Registro Nr.:"
            pr_result = ed.GetString(ppo_values)
            If pr_result.Status <> PromptStatus.OK Then Exit Sub
            reg_nr = pr_result.StringResult

            ppo_values.Message = vbLf & "Sklypo plotas, m²:"
            pr_result = ed.GetString(ppo_values)
            If pr_result.Status <> PromptStatus.OK Then Exit Sub
            plotas_j = pr_result.StringResult

            Dim obg_pnt_Point As PromptPointOptions = New PromptPointOptions(vbLf & "Rodyk žemės sklypo duomenų taško vietą:")
            ' After all seven values, one point is picked; Enter or Escape ends the command
            ' without inserting. The typed cadastral number is used exactly as entered, without
            ' funkcijos.kadnr.
            obg_pnt_Point.AllowNone = True
            Dim rezPoint2 As PromptPointResult = ed.GetPoint(obg_pnt_Point)
            If rezPoint2.Status <> PromptStatus.OK Then Exit Sub
            insert_blkref(bazinis_pav, "KADASTRO_NR\PASTABA\SAVININKAI\ADRESAS\PROJEKTINIS_NR\REG_NR\PLOTAS", kadnr & "\" & pastaba & "\" & savininkas & "\" & adresas & "\" & proj_NR & "\" & reg_nr & "\" & plotas_j, rezPoint2.Value, mast, Nothing, True)
        End If

    End Sub
#End Region

#End Region

End Class

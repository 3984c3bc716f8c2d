' Adds drawing commands that open a map page and an archive page, switch a set of settings-defined
' layers on or off, draw coded restriction polylines, attach notes and attribute data to
' restriction hatches, and export those hatches to shapefiles. Each command does nothing unless
' zkada_galioja is True. The commands share one convention. A restriction code from 101 to 170 is
' stored as the entity linetype name "ZKadaAprKod_" followed by the code. That name is set when
' drawing, and the code is read back by stripping the 12-character prefix when annotating, editing
' or exporting. Layer names, attribute field definitions and shapefile layer names all come from
' tables in ZKadaDB.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Colors
Imports ArcShapeFile
Imports ZKADA.XrecordValdymas

Partial Public Class MyCommands
    Implements IExtensionApplication

    ''' <summary>
    ''' Takes the WCS point at the screen centre, with each coordinate rounded by CInt. If the point
    ''' lies inside a fixed coordinate window, a map page centred on it is opened; otherwise a
    ''' critical message box shows both values.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_www_regia", CommandFlags.Modal)>
    Public Sub Www_regia()
        If zkada_galioja Then
            Dim centras As Point3d = AcadObjektuValdymas.ScreenCenterPointWCS()
            ' xx holds the Y coordinate and yy the X coordinate, with all bounds exclusive. For a
            ' centre of (500000, 6100000), xx = 6100000 and yy = 500000, both pass, and the query
            ' gets x=500000&y=6100000.
            Dim xx As Integer = CInt(centras.Y)
            Dim yy As Integer = CInt(centras.X)
            If xx > 5900000 And xx < 6260000 And yy > 200000 And yy < 685000 Then
                Process.Start("http://www.regia.lt/map/redirect.jsf?x=" + yy.ToString + "&y=" + xx.ToString + "&text=Brėžinio centras&scale=2000&lang=0")
            Else
                MsgBox("Brėžinys nepatenka į Lietuvos teritoriją" & vbLf & "X = " & xx.ToString & vbLf & "Y = " & yy.ToString, MsgBoxStyle.Critical, "Klaida!")
            End If
        End If
    End Sub

    <CommandMethod("ZKADA", "zkada_www_adoc", CommandFlags.Modal)>
    Public Sub Www_adoc()
        If zkada_galioja = True Then
            Dim adoc_www As String = "https://adoc.archyvai.lt/eais-lpp/app/create"

            ' A specific browser executable is tried first. If Process.Start throws, for example
            ' because that executable cannot be found, the address is passed to the shell so the
            ' default handler opens it.
            Try
                Process.Start("iexplore.exe", adoc_www)
            Catch
                Process.Start(adoc_www)
            End Try
        End If
    End Sub

    <CommandMethod("ZKADA", "zkada_sluoksniai", CommandFlags.Modal)>
    Public Sub Sluoksniai()

        If zkada_galioja = False Then
            Exit Sub
        End If

        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurEd As Editor = acDoc.Editor
        Dim acCurDb As Database = acDoc.Database

        ' The form is filled from the drawing's current layer states and shown modally, and its
        ' check marks are then written back as on/off states.
        Dim ZPDRIS_sluoksniai As New ZPDRIS_sluoksniai

        ZPDRIS_sluoksniai.Text = "Įjungti / išjungti ZKADA sluoksnius"

        ' There are fifteen slots, indices 0 to 14, filled from non-consecutive settings IDs.
        ' Every one of these FindByID rows must exist, or reading .Layer on Nothing throws before
        ' the dialog appears.
        Dim zkada_sluoksniai(14) As String

        zkada_sluoksniai(0) = ZKadaDB.nustatymai.FindByID(1).Layer
        zkada_sluoksniai(1) = ZKadaDB.nustatymai.FindByID(2).Layer
        zkada_sluoksniai(2) = ZKadaDB.nustatymai.FindByID(4).Layer
        zkada_sluoksniai(3) = ZKadaDB.nustatymai.FindByID(6).Layer
        zkada_sluoksniai(4) = ZKadaDB.nustatymai.FindByID(7).Layer
        zkada_sluoksniai(5) = ZKadaDB.nustatymai.FindByID(11).Layer
        zkada_sluoksniai(6) = ZKadaDB.nustatymai.FindByID(13).Layer
        zkada_sluoksniai(7) = ZKadaDB.nustatymai.FindByID(15).Layer
        zkada_sluoksniai(8) = ZKadaDB.nustatymai.FindByID(17).Layer
        zkada_sluoksniai(9) = ZKadaDB.nustatymai.FindByID(18).Layer
        zkada_sluoksniai(10) = ZKadaDB.nustatymai.FindByID(19).Layer
        zkada_sluoksniai(11) = ZKadaDB.nustatymai.FindByID(20).Layer
        zkada_sluoksniai(12) = ZKadaDB.nustatymai.FindByID(21).Layer
        zkada_sluoksniai(13) = ZKadaDB.nustatymai.FindByID(23).Layer
        zkada_sluoksniai(14) = ZKadaDB.nustatymai.FindByID(24).Layer

        ZPDRIS_sluoksniai.CheckedListBox1.Items.Clear()

        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Dim acLyrTbl As LayerTable
            acLyrTbl = DirectCast(acTrans.GetObject(acCurDb.LayerTableId, OpenMode.ForRead), LayerTable)

            ' Layers missing from the drawing are skipped, so the list holds only existing layers,
            ' and each item starts checked when its layer is on. If two IDs give the same layer
            ' name, that layer is listed twice and the later item's state is the one applied.
            For Each sluoksnis As String In zkada_sluoksniai
                If acLyrTbl.Has(sluoksnis) Then

                    Dim LayerTblRec As LayerTableRecord
                    LayerTblRec = acTrans.GetObject(acLyrTbl(sluoksnis), OpenMode.ForRead)

                    Dim index As Integer = ZPDRIS_sluoksniai.CheckedListBox1.Items.Add(sluoksnis)

                    ZPDRIS_sluoksniai.CheckedListBox1.SetItemChecked(index, Not (LayerTblRec.IsOff))
                End If
            Next

            ' The dialog is shown while the transaction is still open, so the same LayerTable
            ' serves the writes. Cancelling skips every change, and the commit then has nothing
            ' modified.
            If Application.ShowModalDialog(ZPDRIS_sluoksniai) = System.Windows.Forms.DialogResult.OK Then
                For i As Integer = 0 To ZPDRIS_sluoksniai.CheckedListBox1.Items.Count - 1
                    Dim itemName As String = CType(ZPDRIS_sluoksniai.CheckedListBox1.Items(i), String)

                    Dim itemChecked As Boolean = ZPDRIS_sluoksniai.CheckedListBox1.GetItemChecked(i)

                    Dim LayerTblRec As LayerTableRecord
                    ' The indexer cannot miss here because each item was added only after Has
                    ' succeeded. An unchecked item turns its layer off.
                    LayerTblRec = acTrans.GetObject(acLyrTbl(itemName), OpenMode.ForWrite)

                    LayerTblRec.IsOff = Not itemChecked
                Next
            End If
            acTrans.Commit()
        End Using
    End Sub

    <CommandMethod("ZKADA", "zkada_naudmenu_lauzte", CommandFlags.Modal)>
    Public Sub Naudmenu_lauzte()
        If zkada_galioja = False Then
            Exit Sub
        End If

        ' Braizymo_Nust_pagalDB is called with settings ID 18 before PLINE is queued. The queued
        ' string runs only after this command returns; the leading "._" selects the built-in
        ' English command name and the trailing space acts as Enter.
        AcadObjektuValdymas.Braizymo_Nust_pagalDB(18)
        Application.DocumentManager.MdiActiveDocument.SendStringToExecute("._pline ", True, False, False)
    End Sub

    <CommandMethod("ZKADA", "zkada_apribojimo_lauzte", CommandFlags.Modal)>
    Public Sub Apribojimo_lauzte()
        If zkada_galioja = False Then
            Exit Sub
        End If

        AcadObjektuValdymas.Braizymo_Nust_pagalDB(21)

        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurEd As Editor = acDoc.Editor
        Dim acCurDb As Database = acDoc.Database

        ' Only 101 to 170 are accepted, and the value becomes both the linetype suffix and the ACI
        ' colour: entering 125 makes ZKadaAprKod_125 current and sets the current colour index to
        ' 125. Cancel or Escape gives a status other than OK, so nothing is set beyond the earlier
        ' call with ID 21.
        Dim PromptIntegerOptions1 As New PromptIntegerOptions(vbLf & "Įvesk apribojimo kodą:")
        PromptIntegerOptions1.AllowNegative = False
        PromptIntegerOptions1.AllowNone = False
        PromptIntegerOptions1.LowerLimit = 101
        PromptIntegerOptions1.UpperLimit = 170
        Dim PromptIntegerResult1 As PromptIntegerResult
        PromptIntegerResult1 = acCurEd.GetInteger(PromptIntegerOptions1)

        If PromptIntegerResult1.Status = PromptStatus.OK Then
            Dim zkada_kodas As Integer = PromptIntegerResult1.Value

            AcadObjektuValdymas.SetLinetypeCurrent("ZKadaAprKod_" + zkada_kodas.ToString)
            ' The upper limit of 170 keeps the code inside the ACI range, so CShort cannot
            ' overflow.
            acCurDb.Cecolor = Color.FromColorIndex(ColorMethod.ByAci, CShort(zkada_kodas))
            acDoc.SendStringToExecute("._pline ", True, False, False)
        End If
    End Sub

    <CommandMethod("ZKADA", "zkada_apribojimo_pastaba", CommandFlags.UsePickSet)>
    Public Sub Apribojimo_pastaba()
        If zkada_galioja = False Then
            Exit Sub
        End If

        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurEd As Editor = acDoc.Editor
        Dim acCurDb As Database = acDoc.Database

        Dim apr_sluoksnis As String = ZKadaDB.nustatymai.FindByID(21).Layer

        ' The filter accepts only Hatch entities on the layer named by settings row 21.
        Dim aTypes(3) As TypedValue
        aTypes.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
        aTypes.SetValue(New TypedValue(DxfCode.LayerName, apr_sluoksnis), 1)
        aTypes.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 2)
        aTypes.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 3)

        Dim SS_Filter As New SelectionFilter(aTypes)
        Dim EntitySS_Options As New PromptSelectionOptions()
        EntitySS_Options.SingleOnly = True

        Dim EntitySS_Result As PromptSelectionResult = acCurEd.GetSelection(EntitySS_Options, SS_Filter)

        If EntitySS_Result.Status = PromptStatus.OK Then
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
                For Each sSet As SelectedObject In EntitySS_Result.Value
                    If Not IsDBNull(sSet) Then
                        Dim acHatch As Hatch = acTrans.GetObject(sSet.ObjectId, OpenMode.ForRead)
                        Dim LineTypeName As String = acHatch.Linetype

                        ' Hatches whose linetype lacks the restriction prefix are passed over
                        ' without a message. For "ZKadaAprKod_107" (15 characters), Right takes
                        ' the last 3, "107", which is implicitly converted to 107; a non-numeric
                        ' suffix would throw.
                        If LineTypeName.StartsWith("ZKadaAprKod_") Then
                            Dim zkad_kodas As Integer = Right(LineTypeName, LineTypeName.Length - 12)
                            ' The existing note, read from XData under ZKADA_APRIB_PASTABA,
                            ' pre-fills the input box.
                            Dim pastaba As String = AcadObjektuValdymas.NuskaitykXdata(acHatch, "ZKADA_APRIB_PASTABA")

                            Dim atsakymas As String = InputBox("Įvesk apribojimo pastabą", "'" & zkad_kodas.ToString & "' apribojimo pastaba", pastaba)
                            ' InputBox returns an empty string both on Cancel and when the text is
                            ' cleared, so neither case changes the hatch. The hatch is upgraded to
                            ' write mode only when a note will be written.
                            If atsakymas.Length > 0 Then
                                acHatch.UpgradeOpen()

                                AcadObjektuValdymas.IrasykXData(acHatch, "ZKADA_APRIB_PASTABA", atsakymas)
                            End If
                        End If
                    End If
                Next
                ' Commit keeps the XData writes; disposing the transaction without it would
                ' discard them.
                acTrans.Commit()
            End Using
        End If
    End Sub

    <CommandMethod("ZKADA", "zkada_apribojimo_duomenys", CommandFlags.UsePickSet)>
    Public Sub Apribojimo_duomenys()
        If zkada_galioja = False Then
            Exit Sub
        End If

        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurEd As Editor = acDoc.Editor
        Dim acCurDb As Database = acDoc.Database

        ' The layout is forced to Model before prompting, so the pick is made in model space.
        LayoutManager.Current.CurrentLayout = "Model"

        ' Any hatch can be picked. The restriction linetype check comes after selection, so a
        ' wrong pick gets a message instead of being ignored.
        Dim aTypes(0) As TypedValue
        aTypes.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)

        Dim SS_Filter As New SelectionFilter(aTypes)
        Dim EntitySS_Options As New PromptSelectionOptions()
        EntitySS_Options.MessageForAdding = vbLf & "Rodyk Teritoriją (HATCH), kuriai priskirsim arba redaguosim atributinius duomenis:"
        EntitySS_Options.SingleOnly = True

        Dim EntitySS_Result As PromptSelectionResult = acCurEd.GetSelection(EntitySS_Options, SS_Filter)

        If EntitySS_Result.Status = PromptStatus.OK Then
            Dim id_Selection As ObjectId = EntitySS_Result.Value(0).ObjectId

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction

                Dim acHatch As Hatch = acTrans.GetObject(id_Selection, OpenMode.ForRead)
                Dim LineTypeName As String = acHatch.Linetype

                If LineTypeName.StartsWith("ZKadaAprKod_") Then
                    Dim zkad_kodas As Integer = Right(LineTypeName, LineTypeName.Length - 12)
                    ' Both the hatch's own code row and the shared row with code 1000 must exist.
                    ' The shared row's fields come first, and the specific row's fields are
                    ' appended one by one with ReDim Preserve. With 4 shared and 2 specific
                    ' fields, the array holds 6 entries in that order.
                    Dim SZNS_sluoksnis As ZKada_DbDataSet.SZNS_sluoksniaiRow = ZKadaDB.SZNS_sluoksniai.FindByKodas(zkad_kodas)
                    Dim SZNS_bendraSZNS_sluoksnis As ZKada_DbDataSet.SZNS_sluoksniaiRow = ZKadaDB.SZNS_sluoksniai.FindByKodas(1000)

                    If Not IsNothing(SZNS_sluoksnis) And Not IsNothing(SZNS_bendraSZNS_sluoksnis) Then
                        Dim atributiniai_laukai() As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow = SZNS_bendraSZNS_sluoksnis.GetSZNS_atributiniai_laukaiRows

                        Dim originalusSZNS_sluoksnis() As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow = SZNS_sluoksnis.GetSZNS_atributiniai_laukaiRows
                        For Each eilute As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow In originalusSZNS_sluoksnis
                            ReDim Preserve atributiniai_laukai(UBound(atributiniai_laukai, 1) + 1)
                            atributiniai_laukai(UBound(atributiniai_laukai, 1)) = eilute
                        Next

                        Dim EO_gkodai As List(Of String)
                        ' Gkodai is a ';'-separated list of 'key/value' pairs. "A/1;B/2;C" yields
                        ' {A:1, B:2}, and "C" is skipped because it does not split into exactly
                        ' two parts. A repeated key makes Dictionary.Add throw.
                        EO_gkodai = SZNS_sluoksnis.Gkodai.Split(";"c).ToList()
                        Dim EO_Gkoduotes_Reiksmes As New Dictionary(Of String, String)
                        For Each porinis As String In EO_gkodai
                            Dim eilute() As String = porinis.Split("/"c)
                            If eilute.Length = 2 Then
                                EO_Gkoduotes_Reiksmes.Add(eilute(0), eilute(1))
                            End If
                        Next

                        Dim SZNSduomenys As New SZNS_duomenys
                        SZNSduomenys.Text += " (kodas " & SZNS_sluoksnis.Kodas.ToString & ")"
                        SZNSduomenys.SA.Text = SZNS_sluoksnis.Teritorijos_pavadinimas

                        ' The merged fields, picked ObjectId, code map, code text and area are
                        ' assigned before ShowModalDialog, so they are in place when the form
                        ' runs. Math.Round uses banker's rounding, so an area of 12.5 becomes 12.
                        SZNS_duomenys.SZNS_EO_AtributiniaiLaukai = atributiniai_laukai
                        SZNS_duomenys.SZNS_EO_ObjectID = id_Selection
                        SZNS_duomenys.EO_gkodai = EO_Gkoduotes_Reiksmes
                        SZNS_duomenys.Ter_Kodas = SZNS_sluoksnis.Kodas.ToString
                        SZNS_duomenys.Plotas = Math.Round(acHatch.Area, 0)

                        Application.ShowModalDialog(SZNSduomenys)

                        acCurEd.WriteMessage(vbLf & "Baigta.")
                    Else
                        acCurEd.WriteMessage(vbLf & "Neteisingas Teritorijos kodas arba DB nėra bendrų atributinių laukų.")
                    End If
                Else
                    acCurEd.WriteMessage(vbLf & "Neteisingas Teritorijos linijos tipas.")
                End If
                ' Commit runs only after the modal dialog closes, so the dialog works while this
                ' transaction is still open.
                acTrans.Commit()
            End Using
        End If
    End Sub

    <CommandMethod("ZKADA", "zkada_apribojimu_shp_eksportas", CommandFlags.Modal)>
    Public Sub Apribojimu_shp_eksportas()
        If zkada_galioja = False Then
            Exit Sub
        End If

        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database
        Dim acCurEd As Editor = acDoc.Editor

        ' The 75 filter slots are laid out as follows: 0 holds the Hatch type, 1 '<AND', 2 '<OR',
        ' 3 to 72 the 70 linetypes, 73 'OR>' and 74 'AND>'. Each linetype goes to slot i - 98, so
        ' code 101 lands in 3 and code 170 in 72, filling the OR group exactly.
        Dim aTypes(74) As TypedValue
        aTypes.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)
        aTypes.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 1)
        aTypes.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 2)
        For i As Integer = 101 To 170
            Dim zkada_ltype As String = "ZKadaAprKod_" + i.ToString
            aTypes.SetValue(New TypedValue(DxfCode.LinetypeName, zkada_ltype), i - 98)
        Next
        aTypes.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 73)
        aTypes.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 74)

        Dim SS_Filter As New SelectionFilter(aTypes)
        Dim EntitySS_Options As New PromptSelectionOptions()
        EntitySS_Options.MessageForAdding = vbLf & "Pasirink apribojimus (įvesk 'all' visoms), kuriuos eksportuosim 'SHP' formatu:"

        Dim EntitySS_Result As PromptSelectionResult = acCurEd.GetSelection(EntitySS_Options, SS_Filter)

        If EntitySS_Result.Status = PromptStatus.OK Then
            ' Every distinct SHP_sluoksnis name in the table gets an empty collection up front, so
            ' indexing by a found row's SHP layer never misses. Layers whose collection stays
            ' empty produce no file.
            Dim laikinas_Sluoksnis As New Dictionary(Of String, ObjectIdCollection)

            For Each eilute As ZKada_DbDataSet.SZNS_sluoksniaiRow In ZKadaDB.SZNS_sluoksniai
                If Not laikinas_Sluoksnis.ContainsKey(eilute.SHP_sluoksnis) Then
                    laikinas_Sluoksnis.Add(eilute.SHP_sluoksnis, New ObjectIdCollection)
                End If
            Next

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
                For Each sSet As SelectedObject In EntitySS_Result.Value
                    ' The filter guarantees the prefix, so stripping its 12 characters yields the
                    ' code. Codes without a table row are dropped without notice.
                    Dim LineTypeName As String = CType(acTrans.GetObject(sSet.ObjectId, OpenMode.ForRead), Entity).Linetype
                    Dim zkad_kodas As Integer = Right(LineTypeName, LineTypeName.Length - 12)

                    Dim SZNS_sluoksnis As ZKada_DbDataSet.SZNS_sluoksniaiRow = ZKadaDB.SZNS_sluoksniai.FindByKodas(zkad_kodas)
                    If Not IsNothing(SZNS_sluoksnis) Then
                        laikinas_Sluoksnis(SZNS_sluoksnis.SHP_sluoksnis).Add(sSet.ObjectId)
                    End If
                Next

                Dim FolderBrowserDialog1 As New System.Windows.Forms.FolderBrowserDialog

                Dim localFolderName As String = ""

                FolderBrowserDialog1.Description = "Pasirinkite kur eksportuosime Teritorijų duomenis 'SHP' formatu"
                FolderBrowserDialog1.ShowNewFolderButton = True

                If localFolderName.Length > 0 Then
                    FolderBrowserDialog1.SelectedPath = localFolderName
                End If

                ' XData is read through acTrans, so the whole export runs before the transaction
                ' is committed.
                If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    localFolderName = FolderBrowserDialog1.SelectedPath

                    ' Any exception ends the whole export at that point with one message box, and
                    ' layers after the failing one are not written. This includes a missing
                    ' code-1000 row once a non-empty layer is reached.
                    Try
                        Dim bendraSZNS_sluoksnis As ZKada_DbDataSet.SZNS_sluoksniaiRow = ZKadaDB.SZNS_sluoksniai.FindByKodas(1000)

                        For Each eilute As String In laikinas_Sluoksnis.Keys

                            ' Each SHP layer name becomes one file in the chosen folder: a layer
                            ' named X is written to X.shp there.
                            Dim failas As String = localFolderName & "\" & eilute & ".shp"
                            Dim eksportuota As Integer = 0

                            If laikinas_Sluoksnis(eilute).Count >= 1 Then
                                ' The field list is the shared code-1000 fields followed by the
                                ' fields of the first table row mapped to this SHP layer. Other
                                ' rows sharing the layer add no fields of their own.
                                Dim atributiniai_laukai() As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow = bendraSZNS_sluoksnis.GetSZNS_atributiniai_laukaiRows

                                For Each row As ZKada_DbDataSet.SZNS_sluoksniaiRow In ZKadaDB.SZNS_sluoksniai
                                    If row.SHP_sluoksnis = eilute Then
                                        Dim SZNS_id As Integer = row.Kodas

                                        Dim originalusSZNS_sluoksnis() As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow = ZKadaDB.SZNS_sluoksniai.FindByKodas(SZNS_id).GetSZNS_atributiniai_laukaiRows
                                        For Each eilute2 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow In originalusSZNS_sluoksnis
                                            ReDim Preserve atributiniai_laukai(UBound(atributiniai_laukai, 1) + 1)
                                            atributiniai_laukai(UBound(atributiniai_laukai, 1)) = eilute2
                                        Next
                                        Exit For
                                    End If
                                Next

                                Dim sf As New ShapeFile
                                sf.CreateEmpty = True
                                sf.Open(failas, ArcShapeFile.eShapeType.Polygon)

                                ' Fields are defined in attribute-row order, the same order used
                                ' later to match values by index. Length and precision are passed
                                ' only when present, and precision only together with a length.
                                For Each row1 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow In atributiniai_laukai
                                    If Not row1.IsIlgisNull And Not row1.IsTikslumasNull Then
                                        sf.Fields.Add(row1.Pavadinimas, row1.Tipo_ID, CShort(row1.Ilgis), CShort(row1.Tikslumas))
                                    ElseIf Not row1.IsIlgisNull Then
                                        sf.Fields.Add(row1.Pavadinimas, row1.Tipo_ID, CShort(row1.Ilgis))
                                    Else
                                        sf.Fields.Add(row1.Pavadinimas, row1.Tipo_ID)
                                    End If
                                Next
                                ' Field definitions are written once, before any shape.
                                sf.WriteFieldDefs()

                                Dim atributu_sarasas() As String = {}
                                For Each eilute2 As ObjectId In laikinas_Sluoksnis(eilute)
                                    ' The returned values are read below by the same index as
                                    ' atributiniai_laukai. An empty result means the hatch is
                                    ' skipped and not counted.
                                    atributu_sarasas = XrecordValdymas.ReadEntityXData(acTrans.GetObject(eilute2, OpenMode.ForRead), atributiniai_laukai)

                                    If atributu_sarasas.Length > 0 Then
                                        Dim points() As AcadObjektuValdymas.SHPPolygonVertex = AcadObjektuValdymas.Hatch_points(eilute2, 0.01)
                                        Dim old_PartNo As Integer

                                        ' A new part is opened whenever a vertex's PartNo differs
                                        ' from the previous vertex's. Part numbers 0,0,0,1,1 give
                                        ' three vertices in the first part, then NewPart before
                                        ' the fourth; the first vertex only seeds old_PartNo.
                                        For i As Integer = 0 To UBound(points)
                                            Dim new_PartNo As Integer = points(i).PartNo
                                            If i = 0 Then
                                                old_PartNo = points(i).PartNo
                                            Else
                                                If old_PartNo <> new_PartNo Then
                                                    old_PartNo = new_PartNo
                                                    sf.Vertices.NewPart()
                                                End If
                                            End If
                                            sf.Vertices.Add(points(i).X, points(i).Y)
                                        Next

                                        ' lauko_nr starts at -1 so that the first increment makes
                                        ' it 0, matching positions in sf.Fields and
                                        ' atributu_sarasas.
                                        Dim lauko_nr As Integer = -1
                                        For Each row As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow In atributiniai_laukai
                                            lauko_nr += 1

                                            If atributu_sarasas(lauko_nr).Length > 0 Then
                                                ' Empty strings, type IDs 5, 6 and 9, and any
                                                ' unlisted ID leave the field unset. ID 10 is stored
                                                ' as text, 8 via CDate, 3 and 4 via CInt, and 7 and
                                                ' 19 via CDbl; a string that cannot be converted
                                                ' throws into the outer Catch.
                                                Select Case row.Tipo_ID
                                                    Case 5, 6, 9
                                                    Case 10
                                                        sf.Fields(lauko_nr).Value = atributu_sarasas(lauko_nr)
                                                    Case 8
                                                        sf.Fields(lauko_nr).Value = CDate(atributu_sarasas(lauko_nr))
                                                    Case 3, 4
                                                        sf.Fields(lauko_nr).Value = CInt(atributu_sarasas(lauko_nr))
                                                    Case 7, 19
                                                        sf.Fields(lauko_nr).Value = CDbl(atributu_sarasas(lauko_nr))
                                                End Select
                                            End If
                                        Next
                                        ' Each call writes the current vertices and field values
                                        ' as one record. The code page and projection files are
                                        ' written again after every record, with 3346 passed to
                                        ' WriteProjection.
                                        sf.WriteShape()
                                        sf.WriteCodePageFile()
                                        sf.WriteProjection(3346)

                                        eksportuota += 1
                                    End If
                                Next
                                ' eksportuota counts only hatches that had attribute data, so the
                                ' reported number can be lower than the number selected for the
                                ' layer.
                                sf = Nothing
                                acCurEd.WriteMessage(vbLf & "Sluoksnyje '" & eilute & "' eksportuota objektų: " & eksportuota.ToString)
                            End If
                        Next
                    Catch ex As System.Exception
                        MsgBox("Eksportuojant įvyko klaida: " & vbLf & ex.Message, MsgBoxStyle.OkOnly, "Klaida!")
                    End Try
                End If
                ' Commit runs whether or not a folder was chosen and whether or not the export
                ' failed.
                acTrans.Commit()
            End Using
        End If
    End Sub
End Class

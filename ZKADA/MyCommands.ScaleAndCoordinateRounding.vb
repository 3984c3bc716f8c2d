' Registers AutoCAD commands in the ZKADA group. They change the drawing scale, resize annotation
' objects, handle registry-based activation, start polyline drawing with preset settings, and
' round coordinates to two decimals. Most commands do nothing unless zkada_galioja is true; the
' activation and subscription commands skip that check. Mastelis writes the shared field mast,
' stores it through XrecordValdymas, and then applies it to the linetype scale, three named
' dimension styles and four configured block types. Each drawing edit runs inside one transaction
' that is committed at the end, so nothing is written if a command throws before the commit.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry
Imports ZKADA.Funkcijos
Imports Microsoft.Win32

Partial Public Class MyCommands
    Implements IExtensionApplication

    ''' <summary>
    ''' Sets an absolute drawing scale. The entered denominator becomes mast as thousands, so 2000
    ''' gives mast = 2. That value then drives LTSCALE, the DIMSCALE of the zkada dimension styles
    ''' and the scale of the configured blocks.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_mastelis", CommandFlags.Modal)>
    Public Sub Mastelis() 'Nubraižomų objektų mastelio keitimas. Daugiskaitą objektų ilgis nuo masto nepriklauso
        If zkada_galioja Then
            Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim ed As Editor = doc.Editor
            Dim db As Database = doc.Database
            Dim mst As Double
            ' The stored scale is read first so it can serve as the prompt default. For example, a
            ' stored 2 is offered as 2000.
            mast = XrecordValdymas.ReadMastelis
            Dim pso As New PromptStringOptions(vbLf & "Įvesk brėžinio mastelį (500, 1000, 2000, 5000):") With {
                .AllowSpaces = False,
                .DefaultValue = mast * 1000
            }
            Dim pr As PromptResult = doc.Editor.GetString(pso)
            If pr.Status <> PromptStatus.OK Then Exit Sub
            ' Only the four listed denominators change mast. Any other answer keeps the value read
            ' above, and that value is still saved and applied below.
            Select Case pr.StringResult
                Case "500"
                    mast = 0.5
                Case "1000"
                    mast = 1
                Case "2000"
                    mast = 2
                Case "5000"
                    mast = 5
            End Select
            XrecordValdymas.SaveMastelis(mast)
            mst = XrecordValdymas.ReadLTscaleKoef

            ' The linetype scale is the stored coefficient times the drawing scale. For example, a
            ' coefficient of 1 at 1:2000 gives LTSCALE 2.
            db.Ltscale = mst * mast


            ' Block names come from settings records 8, 9, 10 and 16. Mastelis resizes every block
            ' insert whose name matches one of them.
            Dim block1 As String = ZKadaDB.nustatymai.FindByID(8).Block_name
            Dim block2 As String = ZKadaDB.nustatymai.FindByID(9).Block_name
            Dim block3 As String = ZKadaDB.nustatymai.FindByID(10).Block_name
            Dim block4 As String = ZKadaDB.nustatymai.FindByID(16).Block_name

            ' The array has six slots (0 to 5): the <OR opener, four BlockName tests and the OR>
            ' closer. Together they make the filter match any of the four names.
            Dim Type(5) As TypedValue
            Type.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
            Type.SetValue(New TypedValue(DxfCode.BlockName, block1), 1)
            Type.SetValue(New TypedValue(DxfCode.BlockName, block2), 2)
            Type.SetValue(New TypedValue(DxfCode.BlockName, block3), 3)
            Type.SetValue(New TypedValue(DxfCode.BlockName, block4), 4)
            Type.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 5)

            Dim sf As New SelectionFilter(Type)
            ' SelectAll searches the whole drawing without prompting. If nothing matches, the
            ' status is not OK and only the block loop is skipped; the dimension style changes are
            ' still committed.
            Dim selectResultSD As PromptSelectionResult = ed.SelectAll(sf)

            Using trans As Transaction = db.TransactionManager.StartTransaction()
                Dim DimStyles = DirectCast(trans.GetObject(db.DimStyleTableId, OpenMode.ForRead), DimStyleTable)
                ' Each style is changed only if it exists in the DimStyleTable. Its DIMSCALE is
                ' set directly to mast, not multiplied.
                If DimStyles.Has("zkada_riba") Then Dim acDimStyleTblrec = DirectCast(trans.GetObject(DimStyles("zkada_riba"), OpenMode.ForWrite), DimStyleTableRecord) : acDimStyleTblrec.Dimscale = mast
                If DimStyles.Has("zkada_kiti") Then Dim acDimStyleTblrec1 = DirectCast(trans.GetObject(DimStyles("zkada_kiti"), OpenMode.ForWrite), DimStyleTableRecord) : acDimStyleTblrec1.Dimscale = mast
                If DimStyles.Has("zkada_kitos_linijos") Then Dim acDimStyleTblrec2 = DirectCast(trans.GetObject(DimStyles("zkada_kitos_linijos"), OpenMode.ForWrite), DimStyleTableRecord) : acDimStyleTblrec2.Dimscale = mast
                If selectResultSD.Status = PromptStatus.OK Then
                    Dim set_sk As SelectionSet = selectResultSD.Value
                    Dim br As BlockReference
                    For Each id As SelectedObject In set_sk
                        If IsDBNull(id) = True Then Continue For
                        br = trans.GetObject(id.ObjectId, OpenMode.ForRead)
                        If IsDBNull(br) = True Then Continue For
                        br.UpgradeOpen()
                        ' Multiplying by the reciprocal of the current X scale makes the resulting
                        ' X scale exactly mast, whatever it was before. For example, X scale 0.5
                        ' with mast 2 gives a factor of 4 and a final X scale of 2. Scaling about
                        ' br.Position keeps the insertion point in place.
                        Dim sc1 = 1 / br.ScaleFactors.X
                        br.TransformBy(Matrix3d.Scaling(mast * sc1, br.Position))
                    Next
                End If
                trans.Commit()
            End Using
            doc.Editor.WriteMessage(vbLf & "(Zkada) Brėžinio mastelis M 1:" & mast * 1000)
        End If
    End Sub

    ''' <summary>
    ''' Multiplies the size of the selected blocks, texts, mtexts and hatches by a relative factor.
    ''' Unlike Mastelis, the result depends on each object's current size.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_santykinis_mastelis", CommandFlags.Modal)>
    Public Sub Santykinis_mastelis() 'Pagal santyki keičiamas objektų aukštis
        If zkada_galioja Then
            Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim ed As Editor = doc.Editor
            Dim db As Database = doc.Database
            ' AllowZero and AllowNegative are both off, so the factor is always greater than zero
            ' and heights and scales cannot collapse or flip.
            Dim pdo As New PromptDoubleOptions(vbLf & "Įvesk blokų, brūkšniuočių ir tekstų aukščio santykinį mastelį:") With {
                .AllowZero = False,
                .AllowNegative = False
            }
            Dim pr As PromptDoubleResult = ed.GetDouble(pdo)
            If pr.Status <> PromptStatus.OK Then Exit Sub

            Dim mast As Double = pr.Value
            Using trans As Transaction = db.TransactionManager.StartTransaction()
                ' paruosiam objektu filtra
                Dim Type(5) As TypedValue
                Type.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
                ' DxfCode.Start filters by entity type name, so the user's selection keeps only
                ' inserts, single-line text, mtext and hatches.
                Type.SetValue(New TypedValue(DxfCode.Start, "Insert"), 1)
                Type.SetValue(New TypedValue(DxfCode.Start, "text"), 2)
                Type.SetValue(New TypedValue(DxfCode.Start, "mtext"), 3)
                Type.SetValue(New TypedValue(DxfCode.Start, "hatch"), 4)
                Type.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 5)
                Dim sf As New SelectionFilter(Type)

                'pasirenkam objektus
                Dim pso As New PromptSelectionOptions With {.MessageForAdding = vbLf & "Rodyk objektus (įvesk 'all' visiems objektams):"}
                'pasirenkam objektus
                Dim selectResult As PromptSelectionResult = ed.GetSelection(pso, sf)
                If selectResult.Status = PromptStatus.OK Then   ' patikrinam ar pasirinko objektus
                    Dim set_sk As SelectionSet = selectResult.Value
                    Dim ObjEnt As Entity
                    For Each id As SelectedObject In set_sk
                        If IsDBNull(id) = True Then Continue For
                        ObjEnt = trans.GetObject(id.ObjectId, OpenMode.ForRead)
                        ' Dispatch uses the runtime class name. Objects of any other class that
                        ' get through the filter are left unchanged.
                        Select Case ObjEnt.GetRXClass().Name
                            Case "AcDbBlockReference"
                                Dim br As BlockReference = ObjEnt
                                br.UpgradeOpen()
                                ' Scales relative to the block's current scale. For example,
                                ' factor 2 on a block at scale 1.5 gives 3, and the insertion
                                ' point stays fixed.
                                br.TransformBy(Matrix3d.Scaling(mast, br.Position))
                            Case "AcDbText"
                                Dim text As DBText = ObjEnt
                                text.UpgradeOpen()
                                Dim DimHeight As Double = text.Height
                                ' Only the height changes; the text insertion point is not moved.
                                text.Height = DimHeight * mast
                            Case "AcDbMText"
                                Dim mtext As MText = ObjEnt
                                mtext.UpgradeOpen()
                                Dim DimHeight As Double = mtext.TextHeight
                                mtext.TextHeight = DimHeight * mast
                            Case "AcDbHatch"
                                Dim dh As Hatch = ObjEnt
                                ' The object is opened for write through ObjEnt, but dh refers to
                                ' the same object, so the edits below are made on the write-opened
                                ' hatch.
                                ObjEnt.UpgradeOpen()
                                Dim HatchPaternType As HatchPatternType = dh.PatternType
                                Dim HatchPatternName As String = dh.PatternName
                                Dim mastH As Double = dh.PatternScale
                                dh.PatternScale = mastH * mast
                                ' The same pattern type and name are reapplied after PatternScale
                                ' changes. EvaluateHatch then regenerates the fill with the new
                                ' scale.
                                dh.SetHatchPattern(HatchPaternType, HatchPatternName)
                                dh.EvaluateHatch(True)
                        End Select
                    Next
                End If
                trans.Commit()
            End Using
        End If
    End Sub

    <CommandMethod("ZKADA", "zkada_nustatymai", CommandFlags.Modal)>
    Public Sub Nustatymai()
        ' Opens the BraizymoNustatymai settings form as a modal dialog.
        If zkada_galioja Then Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(New BraizymoNustatymai())
    End Sub

    ''' <summary>
    ''' Asks for an activation code and decrypts it with Licencijavimas using MKey and MIV. If the
    ''' result equals kompoID, the code is stored exactly as entered in value P3. This happens under
    ''' the subkey named sAppName inside Software\programKey in HKEY_CURRENT_USER.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_aktyvavimas", CommandFlags.Modal)>
    Public Sub Aktyvavimas()
        ' invalidKey becomes True only after a code is accepted. The failure message below appears
        ' while it is still False.
        Dim invalidKey As Boolean = False
        '1. Surandame reikiama rakta registre
        Dim registryKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)
        Dim mykey As RegistryKey = registryKey.OpenSubKey(programKey)
        Dim subkeyNames As String() = mykey.GetSubKeyNames
        For Each kk In subkeyNames
            ' The subkey name is compared case-insensitively. The loop stops after the first
            ' match, whether or not activation succeeded.
            If kk.Equals(sAppName, StringComparison.OrdinalIgnoreCase) Then
                Dim sk As RegistryKey = mykey.OpenSubKey(sAppName, True)
                Try
                    Dim o As String = Nothing
                    o = InputBox("Įveskite aktyvavimo kodą:", "'ZKada' aktyvavimas")
                    ' Any exception from the input box or the decryption is caught by the empty
                    ' Catch. That case ends the same way as a wrong code.
                    Dim cid As String = Licencijavimas.decrypt(o, Licencijavimas.MKey, Licencijavimas.MIV)
                    If cid = kompoID Then
                        sk.SetValue("P3", o, RegistryValueKind.String)
                        MsgBox("Programa '" & sAppName & "' sėkmingai aktyvuota. Jei aktyvuojant programos galiojimas buvo pasibaigęs, uždarykite ir vėl iš naujo paleiskite jūsų CAD programą", vbOKOnly + MsgBoxStyle.Information, "Pranešimas")
                        invalidKey = True
                    End If
                Catch
                End Try
                Exit For
            End If
        Next
        registryKey.Close()
        If Not invalidKey Then
            MsgBox("Negaliu aktyvuoti programos '" & sAppName & "'", vbOKOnly + MsgBoxStyle.Information, "Pranešimas")
        End If
    End Sub

    ''' <summary>
    ''' Checks the stored activation. If the decrypted P3 value no longer matches kompoID, the
    ''' Aktyvavimas dialog opens so the user can enter a new code.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_prenumerata", CommandFlags.Modal)>
    Public Sub Prenumerata()
        Dim ivyko As Boolean
        ' ivyko stays True unless P3 is read and decrypted without an exception. That covers both
        ' a missing sAppName subkey and a decryption failure, and either case shows the error
        ' message below.
        ivyko = True
        Dim regKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)
        Dim MyKey As RegistryKey = regKey.OpenSubKey(programKey)
        For Each kk In MyKey.GetSubKeyNames()
            If kk.Equals(sAppName, StringComparison.OrdinalIgnoreCase) Then
                Dim subKey1 As RegistryKey = MyKey.OpenSubKey(sAppName, True)
                Try
                    Dim cid As String = Licencijavimas.decrypt(subKey1.GetValue("P3"), Licencijavimas.MKey, Licencijavimas.MIV)
                    ivyko = False
                    If cid <> kompoID Then
                        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(New Aktyvavimas())
                    End If
                Catch
                End Try
                Exit For
            End If
        Next
        regKey.Close()
        If ivyko Then
            MsgBox("Įvyko klaida, bandant pratęsti programos prenumeratą!", vbCritical + vbOKOnly, "Klaida!")
        End If
    End Sub

    ''' <summary>
    ''' Applies drawing settings record 1, then queues the PLINE command. SendStringToExecute runs
    ''' PLINE only after this command returns, so the user draws with those settings active. The
    ''' leading "._" calls the built-in English command name, and the trailing space acts as Enter.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_zemes_sklypo_ribos_lauzte", CommandFlags.Modal)>
    Public Sub Zemes_sklypo_ribos_lauzte()
        If zkada_galioja Then
            AcadObjektuValdymas.Braizymo_Nust_pagalDB(1)
            Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("._pline ", True, False, False)
        End If
    End Sub

    <CommandMethod("ZKADA", "zkada_servituto_lauzte", CommandFlags.Modal)>
    Public Sub Servituto_lauzte()
        If zkada_galioja Then
            ' Same pattern as the land parcel command, but with settings record 2.
            AcadObjektuValdymas.Braizymo_Nust_pagalDB(2)
            Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("._pline ", True, False, False)
        End If
    End Sub

    <CommandMethod("ZKADA", "zkada_padalinimo_lauzte", CommandFlags.Modal)>
    Public Sub Padalinimo_lauzte()
        If zkada_galioja Then
            ' Same pattern, with settings record 4.
            AcadObjektuValdymas.Braizymo_Nust_pagalDB(4)
            Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("._pline ", True, False, False)
        End If
    End Sub
    <CommandMethod("ZKADA", "zkada_projektines_zemes_sklypo_ribos_lauzte", CommandFlags.Modal)>
    Public Sub Projektines_zemes_sklypo_ribos_lauzte()
        If zkada_galioja Then
            ' Same pattern, with settings record 24.
            AcadObjektuValdymas.Braizymo_Nust_pagalDB(24)
            Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("._pline ", True, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Rounds every vertex of a closed lightweight polyline to two decimals and removes vertices
    ''' that become duplicates. It then orients the polyline by the sign of its area and can rotate
    ''' the vertex list so that a picked vertex comes first.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_uzdarosios_lauztes_koord_apv", CommandFlags.Modal)>
    Public Sub Uzdarosios_lauztes_koord_apv()
        If zkada_galioja Then
            Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim db As Database = doc.Database
            Dim ed As Editor = doc.Editor
            Dim peo As New PromptEntityOptions(vbLf & "Pasirink uždarąją laužtę:")
            Dim per As PromptEntityResult = ed.GetEntity(peo)
            If per.Status <> PromptStatus.OK Then
                Exit Sub
            End If
            ' The class is checked by name before opening. Only AcDbPolyline passes; 2D and 3D
            ' polylines get an alert that names their class.
            If per.ObjectId.ObjectClass.Name = "AcDbPolyline" Then
                Using trans As Transaction = db.TransactionManager.StartTransaction()
                    Dim plLine As Polyline
                    plLine = trans.GetObject(per.ObjectId, OpenMode.ForRead)
                    If plLine.Closed = True Then
                        plLine.UpgradeOpen()
                        Dim Tasks As Point2d
                        Dim plotas As Double
                        Dim vx As Double = 0.0
                        Dim vy As Double = 0.0
                        Dim vienodos As Point2d
                        Dim i As Integer = 0
                        Do While i <= plLine.NumberOfVertices - 1
                            Tasks = plLine.GetPoint2dAt(i)
                            ' Math.Round with two digits keeps centimetre precision. For example,
                            ' 100.456 becomes 100.46.
                            vx = Math.Round(Tasks.X, 2)
                            vy = Math.Round(Tasks.Y, 2)
                            plLine.SetPointAt(i, New Point2d(vx, vy))
                            'Ciklas pasalina pasikartojancias viršūnes
                            If i > 0 Then
                                ' Vertex i is compared after rounding, so vertices that were
                                ' distinct but become equal once rounded are merged. After a
                                ' removal, i steps back so the vertex that moved into slot i is
                                ' still checked.
                                Tasks = plLine.GetPoint2dAt(i)
                                vienodos = plLine.GetPoint2dAt(i - 1)
                                If Tasks.X = vienodos.X And Tasks.Y = vienodos.Y Then
                                    plLine.RemoveVertexAt(i)
                                    i = i - 1
                                End If
                                ' Because the polyline is closed, the last vertex is also compared
                                ' with vertex 0. A duplicate there would leave a zero-length
                                ' closing segment, so it is removed.
                                If i = plLine.NumberOfVertices - 1 Then
                                    vienodos = plLine.GetPoint2dAt(0)
                                    If Tasks.X = vienodos.X And Tasks.Y = vienodos.Y Then
                                        plLine.RemoveVertexAt(i)
                                        i = i - 1
                                    End If
                                End If
                            End If
                            i = i + 1
                        Loop
                        ' The area is computed from the stored vertex array. Whenever PlotasXY
                        ' returns a negative value, the vertex order is reversed.
                        plotas = funkcijos.PlotasXY(XrecordValdymas.PolylineVertexToArray(per.ObjectId))
                        If plotas < 0 Then
                            plLine.ReverseCurve()
                        End If
                        ' AllowNone lets the user press Enter to keep the current first vertex.
                        Dim ppoS2 As New PromptPointOptions(vbLf & "Rodyk, kur bus pirmoji viršūnė:") With {
                            .AllowNone = True
                        }
                        Dim ppoR2 As PromptPointResult
                        ppoR2 = ed.GetPoint(ppoS2)
                        If ppoR2.Status = PromptStatus.OK Then
                            Dim nr As Integer = plLine.NumberOfVertices - 1
                            ' The coordinates and bulges are copied first because SetPointAt below
                            ' overwrites vertices in place.
                            Dim TasksXY(nr, 1) As Double
                            Dim TasksBulge(nr) As Double
                            Dim pr As Integer = -1
                            For I2 = 0 To nr
                                Tasks = plLine.GetPoint2dAt(I2)
                                TasksXY(I2, 0) = Tasks.X
                                TasksXY(I2, 1) = Tasks.Y
                                TasksBulge(I2) = plLine.GetBulgeAt(I2)
                                ' A vertex is chosen only when the picked point equals its rounded
                                ' coordinates exactly, so a point picked without snapping usually
                                ' leaves pr at -1.
                                If ppoR2.Value.X = Tasks.X And ppoR2.Value.Y = Tasks.Y Then
                                    pr = I2
                                End If
                            Next
                            ' pr = 0 already means the picked vertex is first, so rotation runs
                            ' only for pr of 1 or more. Example with five vertices (nr = 4) and pr
                            ' = 2: new slots 0 to 4 take old vertices 2, 3, 4, 0 and 1. Bulges
                            ' move with their vertices, so arcs stay on the same segments.
                            If pr >= 1 Then
                                For I3 = 0 To nr
                                    If pr + I3 <= nr Then
                                        plLine.SetPointAt(I3, New Point2d(TasksXY(pr + I3, 0), TasksXY(pr + I3, 1)))
                                        plLine.SetBulgeAt(I3, TasksBulge(pr + I3))
                                    Else
                                        plLine.SetPointAt(I3, New Point2d(TasksXY(pr + I3 - nr - 1, 0), TasksXY(pr + I3 - nr - 1, 1)))
                                        plLine.SetBulgeAt(I3, TasksBulge(pr + I3 - nr - 1))
                                    End If
                                Next
                            End If
                        End If
                    Else
                        ' The transaction is still committed, but the open polyline was never
                        ' upgraded or changed.
                        Core.Application.ShowAlertDialog("Pasirinkai neuždarąją laužtę!")
                    End If
                    trans.Commit()
                End Using
            Else
                Core.Application.ShowAlertDialog("Parodei ne laužtę, o " & per.ObjectId.ObjectClass.Name & "!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the insertion point of every block named by settings records 8 or 9 onto coordinates
    ''' rounded to two decimals, with Z set to 0. It then reports how many blocks it processed.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_ribozenkliu_posukiu_koord_apv", CommandFlags.Modal)>
    Public Sub Ribozenkliu_posukiu_koord_apv()
        If zkada_galioja Then
            Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
            Dim db As Database = doc.Database
            Dim ed As Editor = doc.Editor

            Dim blokas1 As String = ZKadaDB.nustatymai.FindByID(8).Block_name
            Dim blokas2 As String = ZKadaDB.nustatymai.FindByID(9).Block_name
            Dim suaptaszkaiciau As Integer = 0

            Dim ssTypeId(3) As TypedValue
            ssTypeId.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
            ssTypeId.SetValue(New TypedValue(DxfCode.BlockName, blokas1), 1)
            ssTypeId.SetValue(New TypedValue(DxfCode.BlockName, blokas2), 2)
            ssTypeId.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 3)

            Dim sf As New SelectionFilter(ssTypeId)
            Dim selectResultAll As PromptSelectionResult = ed.SelectAll(sf)
            ' If no matching blocks exist, the command ends silently without opening a
            ' transaction.
            If selectResultAll.Status <> PromptStatus.OK Then Exit Sub
            Using tr1 As Transaction = db.TransactionManager.StartTransaction()
                Dim set_sk As SelectionSet = selectResultAll.Value
                For Each id As SelectedObject In set_sk
                    If IsDBNull(id) = True Then Continue For
                    Dim br As BlockReference = tr1.GetObject(id.ObjectId, OpenMode.ForRead)
                    If IsDBNull(br) = True Then Continue For
                    br.UpgradeOpen()
                    ' The counter counts every matching block, including ones whose coordinates
                    ' were already rounded.
                    suaptaszkaiciau = suaptaszkaiciau + 1
                    br.Position = New Point3d(Math.Round(br.Position.X, 2), Math.Round(br.Position.Y, 2), 0.0)
                Next
                tr1.Commit()
                ed.WriteMessage(vbLf & "Suapvalinta riboženklių ir posūkių: " & suaptaszkaiciau & " vnt.")
            End Using
        End If
    End Sub

End Class

' Registers ZKADA commands for BricsCAD: scaling blocks, text and hatches by a relative factor;
' opening a settings dialog; activating and checking the license stored in the registry; starting
' polyline drawing with preset settings; and rounding coordinates of a closed polyline or of
' boundary-marker blocks. Every drawing command runs only when zkada_galioja is true, while
' Aktyvavimas and Prenumerata skip that check and can still run when it is false. Aktyvavimas
' writes registry value P3 under programKey\sAppName, and Prenumerata reads it back; both compare
' the decrypted value with kompoID. Each command that edits geometry does so inside one
' transaction, which it commits at the end.
Imports Teigha.DatabaseServices

Partial Public Class MyCommands
    Implements Teigha.Runtime.IExtensionApplication

    ''' <summary>
    ''' Scales the selected blocks, texts, multiline texts and hatches by one factor, each in its
    ''' own way: blocks are scaled about their insertion point, texts get a new height, and hatches
    ''' get a new pattern scale.
    ''' </summary>
    <Teigha.Runtime.CommandMethodAttribute("ZKADA", "zkada_santykinis_mastelis", Teigha.Runtime.CommandFlags.Modal)>
    Public Sub Santykinis_mastelis()
        If zkada_galioja Then
            Dim acDoc As Bricscad.ApplicationServices.Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim acCurEd As Bricscad.EditorInput.Editor = acDoc.Editor
            Dim acCurDb As Database = acDoc.Database

            ' Zero and negative input are rejected, so Mastelis is always a positive factor; 1
            ' leaves everything unchanged.
            Dim pPtOpts As New Bricscad.EditorInput.PromptDoubleOptions(vbLf & "Įvesk blokų, brūkšniuočių ir tekstų aukščio santykinį mastelį:")
            pPtOpts.AllowZero = False
            pPtOpts.AllowNegative = False

            Dim pPtRes As Bricscad.EditorInput.PromptDoubleResult = acCurEd.GetDouble(pPtOpts)

            If pPtRes.Status <> Bricscad.EditorInput.PromptStatus.OK Then Exit Sub

            Dim Mastelis As Double = pPtRes.Value

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()

                Dim aTypes(5) As Teigha.DatabaseServices.TypedValue
                ' The "<OR" and "OR>" operators wrap the four DxfCode.Start (entity type) codes,
                ' so an entity of any one of these types passes the filter; "Insert" matches block
                ' references.
                aTypes.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Operator, "<OR"), 0)
                aTypes.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Start, "Insert"), 1)
                aTypes.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Start, "text"), 2)
                aTypes.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Start, "mtext"), 3)
                aTypes.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Start, "hatch"), 4)
                aTypes.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Operator, "OR>"), 5)

                Dim selFilter As New Bricscad.EditorInput.SelectionFilter(aTypes)

                Dim objPrompt As New Bricscad.EditorInput.PromptSelectionOptions()
                objPrompt.MessageForAdding = vbLf & "Rodyk objektus (įvesk 'all' visiems objektams):"

                Dim objSelResult As Bricscad.EditorInput.PromptSelectionResult = acCurEd.GetSelection(objPrompt, selFilter)

                If objSelResult.Status = Bricscad.EditorInput.PromptStatus.OK Then
                    Dim objSelSet As Bricscad.EditorInput.SelectionSet = objSelResult.Value

                    For Each objSelObject As Bricscad.EditorInput.SelectedObject In objSelSet
                        If Not IsDBNull(objSelObject) Then

                            ' Each entity is opened for read and upgraded only in the case that
                            ' edits it, so entities of other classes are never opened for write.
                            Dim acEnt As Entity = acTrans.GetObject(objSelObject.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)
                            ' The RX class name is used for the match, not the DXF name, so the
                            ' cases test names such as AcDbBlockReference.
                            Dim dxfName As String = acEnt.GetRXClass.Name
                            Select Case dxfName
                                Case "AcDbBlockReference"

                                    Dim pltpuntas As BlockReference = acEnt
                                    pltpuntas.UpgradeOpen()
                                    ' The scaling matrix has the insertion point as its base, so
                                    ' the block keeps its position while its size changes, e.g.
                                    ' factor 2 doubles its extents around that point.
                                    pltpuntas.TransformBy(Teigha.Geometry.Matrix3d.Scaling(Mastelis, pltpuntas.Position))

                                Case "AcDbText"

                                    Dim pltext As DBText = acEnt
                                    pltext.UpgradeOpen()
                                    Dim th As Double = pltext.Height
                                    ' Example: height 2.5 with factor 0.4 becomes 1.0.
                                    pltext.Height = th * Mastelis

                                Case "AcDbMText"
                                    Dim pltext As MText = acEnt
                                    pltext.UpgradeOpen()
                                    Dim th As Double = pltext.TextHeight
                                    ' MText uses TextHeight rather than Height; the same
                                    ' multiplication applies.
                                    pltext.TextHeight = th * Mastelis

                                Case "AcDbHatch"

                                    Dim Sraff As Hatch = acEnt
                                    acEnt.UpgradeOpen()
                                    Dim HT As HatchPatternType = Sraff.PatternType
                                    Dim HL As String = Sraff.PatternName
                                    Dim HD As Double = Sraff.PatternScale

                                    ' The pattern is set again after the scale change so the new
                                    ' PatternScale takes effect, and EvaluateHatch then
                                    ' regenerates the hatch lines.
                                    Sraff.PatternScale = HD * Mastelis
                                    Sraff.SetHatchPattern(HT, HL)
                                    Sraff.EvaluateHatch(True)

                            End Select
                        End If
                    Next

                End If

                ' Also committed when the selection was cancelled; nothing was changed in that
                ' case.
                acTrans.Commit()
            End Using
        End If

    End Sub

    <Teigha.Runtime.CommandMethodAttribute("ZKADA", "zkada_nustatymai", Teigha.Runtime.CommandFlags.Modal)>
    Public Sub Nustatymai()
        If zkada_galioja Then
            ' Opens the settings form as a modal BricsCAD dialog; the command returns once the
            ' form closes.
            Dim frm As New BraizymoNustatymai
            Bricscad.ApplicationServices.Application.ShowModalDialog(frm)
        End If

    End Sub
    ''' <summary>
    ''' Asks for an activation code and accepts it only if it decrypts to kompoID; on success it
    ''' stores the code as entered in value P3 of the application's registry subkey.
    ''' </summary>
    <Teigha.Runtime.CommandMethodAttribute("ZKADA", "zkada_aktyvavimas", Teigha.Runtime.CommandFlags.Modal)>
    Public Sub Aktyvavimas()
        Dim lic_Fail As String

        Dim rKey As Microsoft.Win32.RegistryKey
        Dim rKeyZKADA As Microsoft.Win32.RegistryKey
        Dim rKeyVersion As Microsoft.Win32.RegistryKey
        Dim zkadaFound As Boolean = False

        ' Software is opened writable, the programKey subkey only for reading, and the sAppName
        ' subkey is reopened writable so that P3 can be written.
        rKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)
        rKeyZKADA = rKey.OpenSubKey(programKey)

        For Each skey In rKeyZKADA.GetSubKeyNames

            If skey.Equals(sAppName) Then
                rKeyVersion = rKeyZKADA.OpenSubKey(sAppName, True)
                Try


                    lic_Fail = InputBox("Įveskite aktyvavimo kodą:", "'ZKada' aktyvavimas") ' Imam įvestą licenzijos failo pavadinimą

                    ' The code is decrypted with the Licencijavimas key and IV; only an exact
                    ' match with kompoID is stored, so a wrong code writes nothing.
                    If Licencijavimas.decrypt(lic_Fail, Licencijavimas.MKey, Licencijavimas.MIV) = kompoID Then
                        rKeyVersion.SetValue("P3", lic_Fail, Microsoft.Win32.RegistryValueKind.String)
                        MsgBox("Programa '" & sAppName & "' sėkmingai aktyvuota. Jei aktyvuojant programos galiojimas buvo pasibaigęs, uždarykite ir vėl iš naujo paleiskite jūsų CAD programą", vbInformation, "Pranešimas")
                        zkadaFound = True
                    End If
                Catch
                End Try

                ' The loop stops after the first subkey named sAppName, whether or not activation
                ' succeeded.
                Exit For

            End If
        Next

        rKey.Close()
        ' This covers three cases: no matching subkey, a code that does not match, and an
        ' exception thrown during decryption or the registry write.
        If zkadaFound = False Then
            MsgBox("Negaliu aktyvuoti programos '" & sAppName & "'", vbInformation, "Pranešimas")
        End If

    End Sub
    ''' <summary>
    ''' Checks the stored P3 value, and if it no longer decrypts to kompoID it opens the Aktyvavimas
    ''' dialog so a new code can be entered.
    ''' </summary>
    <Teigha.Runtime.CommandMethodAttribute("ZKADA", "zkada_prenumerata", Teigha.Runtime.CommandFlags.Modal)>
    Public Sub Prenumerata()
        Dim GaliojimoData As String

        Dim rKey As Microsoft.Win32.RegistryKey
        Dim rKeyZKADA As Microsoft.Win32.RegistryKey
        Dim rKeyVersion As Microsoft.Win32.RegistryKey
        ' Here True means failure: it turns False only after P3 has been decrypted without an
        ' exception.
        Dim galioja As Boolean = True

        rKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)
        rKeyZKADA = rKey.OpenSubKey(programKey)

        For Each skey In rKeyZKADA.GetSubKeyNames

            If skey.Equals(sAppName) Then
                rKeyVersion = rKeyZKADA.OpenSubKey(sAppName, True)
                Try

                    GaliojimoData = Licencijavimas.decrypt(rKeyVersion.GetValue("P3"), Licencijavimas.MKey, Licencijavimas.MIV)
                    galioja = False

                    ' When the decrypted value matches kompoID, nothing is shown and the command
                    ' ends quietly.
                    If GaliojimoData <> kompoID Then
                        Dim frm As New Aktyvavimas
                        Bricscad.ApplicationServices.Application.ShowModalDialog(frm)
                    End If

                Catch
                End Try

                Exit For

            End If
        Next

        rKey.Close()
        ' The error appears when there is no sAppName subkey or when reading or decrypting P3
        ' threw.
        If galioja Then
            MsgBox("Įvyko klaida, bandant pratęsti programos prenumeratą!", vbCritical, "Klaida!")
        End If

    End Sub
    <Teigha.Runtime.CommandMethodAttribute("ZKADA", "zkada_zemes_sklypo_ribos_lauzte", Teigha.Runtime.CommandFlags.Modal)>
    Public Sub Zemes_sklypo_ribos_lauzte()
        If zkada_galioja Then
            ' Applies the drawing settings of record 1 from the database before the polyline
            ' command starts; the sibling commands differ only in the number passed.
            Call AcadObjektuValdymas.Braizymo_Nust_pagalDB(1)
            ' The leading "." and "_" call the built-in, language-neutral PLINE. The string runs
            ' after this command returns, and the trailing space acts as Enter.
            Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("._pline ", True, False, False)
        End If

    End Sub

    <Teigha.Runtime.CommandMethodAttribute("ZKADA", "zkada_servituto_lauzte", Teigha.Runtime.CommandFlags.Modal)> _
    Public Sub Servituto_lauzte()
        If zkada_galioja Then


            Call AcadObjektuValdymas.Braizymo_Nust_pagalDB(2)

            Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("._pline ", True, False, False)
        End If

    End Sub

    <Teigha.Runtime.CommandMethodAttribute("ZKADA", "zkada_padalinimo_lauzte", Teigha.Runtime.CommandFlags.Modal)> _
    Public Sub Padalinimo_lauzte()
        If zkada_galioja Then


            ' Same sequence as above, using settings record 4.
            Call AcadObjektuValdymas.Braizymo_Nust_pagalDB(4)
            Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("._pline ", True, False, False)

        End If
    End Sub


    <Teigha.Runtime.CommandMethodAttribute("ZKADA", "zkada_projektines_zemes_sklypo_ribos_lauzte", Teigha.Runtime.CommandFlags.Modal)> _
    Public Sub Projektines_zemes_sklypo_ribos_lauzte()
        If zkada_galioja Then
            ' Same sequence as above, using settings record 24.
            Call AcadObjektuValdymas.Braizymo_Nust_pagalDB(24)
            Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("._pline ", True, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Rounds each vertex of a closed lightweight polyline to two decimals and removes duplicates
    ''' that the rounding creates. It reverses the polyline when the signed value from
    ''' funkcijos.PlotasXY is negative, and can then move the starting vertex to a picked one.
    ''' </summary>
    <Teigha.Runtime.CommandMethodAttribute("ZKADA", "zkada_uzdarosios_lauztes_koord_apv", Teigha.Runtime.CommandFlags.Modal)> _
    Public Sub Uzdarosios_lauztes_koord_apv()
        If zkada_galioja Then
            Dim acDoc As Bricscad.ApplicationServices.Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim acCurDb As Teigha.DatabaseServices.Database = acDoc.Database
            Dim acCurEd As Bricscad.EditorInput.Editor = acDoc.Editor


            Dim pPtOpts As New Bricscad.EditorInput.PromptEntityOptions(vbLf & "Pasirink uždarąją laužtę:")


            Dim pPtRes As Bricscad.EditorInput.PromptEntityResult = acCurEd.GetEntity(pPtOpts)

            If pPtRes.Status <> Bricscad.EditorInput.PromptStatus.OK Then Exit Sub

            ' The class is checked through the ObjectId before opening, so only AcDbPolyline, not
            ' 2D or 3D polylines, reaches the transaction.
            If pPtRes.ObjectId.ObjectClass.Name = "AcDbPolyline" Then
                Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()

                    Dim PL As Teigha.DatabaseServices.Polyline = acTrans.GetObject(pPtRes.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)

                    If PL.Closed = True Then
                        PL.UpgradeOpen()
                        Dim i As Integer = 0
                        ' A While loop is used because the vertex count shrinks on removal and i
                        ' is stepped back; the bound is read again on every pass.
                        While i <= PL.NumberOfVertices - 1

                            Dim Tasco As Teigha.Geometry.Point2d = PL.GetPoint2dAt(i)


                            'Koreguojam viršūnes
                            Dim x As Double = 0
                            Dim y As Double = 0

                            ' Math.Round uses .NET's default round-half-to-even rule, e.g. 0.125
                            ' becomes 0.12, not 0.13.
                            x = Math.Round(Tasco.X, 2)
                            y = Math.Round(Tasco.Y, 2)


                            ' SetPointAt replaces only the position, so each vertex keeps its
                            ' bulge and widths.
                            PL.SetPointAt(i, New Teigha.Geometry.Point2d(x, y))

                            'trinam viršūnes kurios dubliuojasi
                            If i > 0 Then
                                Tasco = PL.GetPoint2dAt(i)
                                Dim Tasco1 As Teigha.Geometry.Point2d = PL.GetPoint2dAt(i - 1)
                                ' Exact comparison works here because both points were rounded the
                                ' same way. Example: 10.004 and 10.001 both become 10.00, so the
                                ' second vertex is removed.
                                If Tasco.X = Tasco1.X And Tasco.Y = Tasco1.Y Then
                                    PL.RemoveVertexAt(i)
                                    ' After removal the next vertex moves into index i, and
                                    ' stepping back makes the i + 1 below land on it again, so it
                                    ' too gets rounded and checked.
                                    i = i - 1
                                End If

                                ' At the last vertex it is also compared with vertex 0, because on
                                ' a closed polyline an equal last vertex would make the closing
                                ' segment zero length.
                                If i = PL.NumberOfVertices - 1 Then
                                    Tasco1 = PL.GetPoint2dAt(0)
                                    If Tasco.X = Tasco1.X And Tasco.Y = Tasco1.Y Then
                                        PL.RemoveVertexAt(i)
                                        i = i - 1
                                    End If

                                End If
                            End If
                            i = i + 1
                        End While
                        'jei neteisinga kryptis uzkaito kad buetu teisinga 
                        Dim PerimetroKryptis As Double = funkcijos.PlotasXY(XrecordValdymas.PolylineVertexToArray(pPtRes.ObjectId))
                        ' ReverseCurve flips the vertex order when the signed result is negative.
                        If PerimetroKryptis < 0 Then
                            PL.ReverseCurve()
                        End If

                        'pereinant prie asigniavimo pradzios tasko
                        Dim pPtOpts1 As New Bricscad.EditorInput.PromptPointOptions(vbLf & "Rodyk, kur bus pirmoji viršūnė:")
                        ' With AllowNone, pressing Enter returns a status other than OK, which
                        ' skips the reordering and keeps the current start vertex.
                        pPtOpts1.AllowNone = True

                        Dim pPtRes1 As Bricscad.EditorInput.PromptPointResult = acCurEd.GetPoint(pPtOpts1)

                        If pPtRes1.Status = Bricscad.EditorInput.PromptStatus.OK Then

                            'galimas variantas kai rodyta vietoje ko nera
                            Dim PLVert As Integer = PL.NumberOfVertices - 1
                            ' Positions and bulges are copied first, because SetPointAt below
                            ' overwrites vertices that are still needed as sources.
                            Dim PL_arr(PLVert, 1) As Double
                            Dim PL_bulge(PLVert) As Double
                            Dim StartIndex As Integer = -1
                            For i = 0 To PLVert
                                Dim Tasco As Teigha.Geometry.Point2d = PL.GetPoint2dAt(i)
                                PL_arr(i, 0) = Tasco.X
                                PL_arr(i, 1) = Tasco.Y
                                PL_bulge(i) = PL.GetBulgeAt(i)
                                ' The picked point must equal a rounded vertex exactly, in
                                ' practice through an object snap; if none matches, StartIndex
                                ' stays -1 and nothing is reordered.
                                If pPtRes1.Value.X = Tasco.X And pPtRes1.Value.Y = Tasco.Y Then
                                    StartIndex = i
                                End If
                            Next
                            'perstumiam viršūnes taip kad pirmoji butu nurodytame taske
                            If StartIndex >= 1 Then
                                For i = 0 To PLVert
                                    ' New vertex i takes old vertex (StartIndex + i) mod count.
                                    ' Example with 5 vertices and StartIndex 3: i = 0 and 1 take
                                    ' old 3 and 4.
                                    If StartIndex + i <= PLVert Then ' Jei tiesiogiai nueinama iki laužtės galo
                                        PL.SetPointAt(i, New Teigha.Geometry.Point2d(PL_arr(StartIndex + i, 0), PL_arr(StartIndex + i, 1)))
                                        PL.SetBulgeAt(i, PL_bulge(StartIndex + i))
                                    Else
                                        ' The index wraps past the end: in the same example, i =
                                        ' 2, 3 and 4 take old 0, 1 and 2 (3 + 2 − 4 − 1 = 0).
                                        PL.SetPointAt(i, New Teigha.Geometry.Point2d(PL_arr(StartIndex + i - PLVert - 1, 0), PL_arr(StartIndex + i - PLVert - 1, 1)))
                                        PL.SetBulgeAt(i, PL_bulge(StartIndex + i - PLVert - 1))
                                    End If
                                Next
                            End If
                        End If

                    Else
                        Bricscad.ApplicationServices.Application.ShowAlertDialog("Pasirinkai neuždarąją laužtę!")
                    End If

                    ' Committed whenever a polyline was opened, including the non-closed case,
                    ' where no edits were made.
                    acTrans.Commit()
                End Using
            Else
                Bricscad.ApplicationServices.Application.ShowAlertDialog("Parodei ne laužtę, o " & pPtRes.ObjectId.ObjectClass.Name & "!")
            End If
        End If
    End Sub


    <Teigha.Runtime.CommandMethodAttribute("ZKADA", "zkada_ribozenkliu_posukiu_koord_apv", Teigha.Runtime.CommandFlags.Modal)> _
    Public Sub Ribozenkliu_posukiu_koord_apv()
        If zkada_galioja Then
            Dim acDoc As Bricscad.ApplicationServices.Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim acCurDb As Database = acDoc.Database
            Dim acCurEd As Bricscad.EditorInput.Editor = acDoc.Editor

            ' Settings records 8 and 9 give the block names whose references are rounded.
            Dim Rz As String = ZKadaDB.nustatymai.FindByID(8).Block_name
            Dim Ps As String = ZKadaDB.nustatymai.FindByID(9).Block_name

            Dim Rzp As Integer = 0

            Dim aTypes(3) As Teigha.DatabaseServices.TypedValue
            aTypes.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Operator, "<OR"), 0)
            ' DxfCode.BlockName filters references by block name; the OR wrapper accepts either
            ' name.
            aTypes.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.BlockName, Rz), 1)
            aTypes.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.BlockName, Ps), 2)
            aTypes.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Operator, "OR>"), 3)

            Dim selFilter As New Bricscad.EditorInput.SelectionFilter(aTypes)

            ' SelectAll takes matches from the whole drawing without asking the user; if nothing
            ' matches, the status is not OK and the command ends silently.
            Dim pPtRes As Bricscad.EditorInput.PromptSelectionResult = acCurEd.SelectAll(selFilter)

            If pPtRes.Status <> Bricscad.EditorInput.PromptStatus.OK Then Exit Sub

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim objSelSet As Bricscad.EditorInput.SelectionSet = pPtRes.Value

                For Each objSelObject As Bricscad.EditorInput.SelectedObject In objSelSet
                    If Not IsDBNull(objSelObject) Then

                        Dim BlockRef As BlockReference = acTrans.GetObject(objSelObject.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)

                        If Not IsDBNull(BlockRef) Then
                            BlockRef.UpgradeOpen()
                            Rzp = Rzp + 1

                            ' X and Y are rounded to two decimals and Z is forced to 0, e.g.
                            ' (123.456, 7.891, 5) becomes (123.46, 7.89, 0).
                            BlockRef.Position = New Teigha.Geometry.Point3d(Math.Round(BlockRef.Position.X, 2), Math.Round(BlockRef.Position.Y, 2), 0)

                        End If
                    End If
                Next
                acTrans.Commit()
            End Using
            ' Rzp counts each reference that was opened and repositioned, including those whose
            ' coordinates were already rounded.
            acCurEd.WriteMessage(vbLf & "Suapvalinta riboženklių ir posūkių: " & Rzp & " vnt.")
        End If

    End Sub
End Class

' Commands of the ZKADA command group that work on the active drawing's layers, restriction
' hatches and polylines, and open web map pages; each one runs only while zkada_galioja is true.
' Layer names come from ZKadaDB.nustatymai rows found by ID, so the same settings rows drive the
' selection filters, the layer on/off dialog and the drawing presets passed to
' AcadObjektuValdymas.Braizymo_Nust_pagalDB. A restriction code is carried in an entity's linetype
' name as the prefix ZKadaAprKod_ followed by the number. zkada_apribojimo_lauzte writes that code
' into the current linetype and color, and the note and data commands read it back by stripping
' the 12-character prefix.
Imports System.Collections.Generic
Imports System.Linq

Imports System.Security
Imports System.Security.AccessControl


Imports Microsoft.VisualBasic

Imports System.Diagnostics


Imports Bricscad.ApplicationServices
Imports Teigha.DatabaseServices
Imports Teigha.Runtime
Imports Teigha.Geometry
Imports Teigha.Colors

Imports g = Bricscad.EditorInput
Imports Bricscad.EditorInput

Imports System.Drawing

Imports System.Runtime.InteropServices

Imports CAD = Bricscad.Runtime
Imports BRX = Teigha.Runtime

Imports System.Data.OleDb
Imports System.Data.SqlClient



Partial Public Class MyCommands

    Implements Teigha.Runtime.IExtensionApplication

    ''' <summary>
    ''' Selects every entity on the layers of settings rows 18 to 21 and leaves them as the implied
    ''' (pickfirst) selection, so a command run next can act on them.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_pazymet_pagalbinius_objektus", CommandFlags.Modal)>
    Public Sub Pazymet_pagalbinius_objektus()
        If zkada_galioja Then

            Dim mdiActiveDoc As Document = Application.DocumentManager.MdiActiveDocument
            Dim Editorius As Editor = mdiActiveDoc.Editor
            Dim dwg As Database = mdiActiveDoc.Database


            Dim filtr_Koord As String = ZKadaDB.nustatymai.FindByID(18).Layer
            Dim filtr_Saligos As String = ZKadaDB.nustatymai.FindByID(19).Layer
            Dim filtr_TaskuNr As String = ZKadaDB.nustatymai.FindByID(20).Layer
            Dim filtr_TerNr As String = ZKadaDB.nustatymai.FindByID(21).Layer


            ' Six entries, indices 0 to 5: an OR group opener, four DXF code 8 layer tests and the
            ' closer. An entity matches when its layer equals any one of the four names.
            Dim Q(5) As TypedValue

            Q.SetValue(New Teigha.DatabaseServices.TypedValue(-4, "<OR"), 0)
            Q.SetValue(New Teigha.DatabaseServices.TypedValue(8, filtr_Koord), 1)
            Q.SetValue(New Teigha.DatabaseServices.TypedValue(8, filtr_Saligos), 2)
            Q.SetValue(New Teigha.DatabaseServices.TypedValue(8, filtr_TaskuNr), 3)
            Q.SetValue(New Teigha.DatabaseServices.TypedValue(8, filtr_TerNr), 4)
            Q.SetValue(New Teigha.DatabaseServices.TypedValue(-4, "OR>"), 5)

            Dim filtras As New Bricscad.EditorInput.SelectionFilter(Q)

            ' SelectAll scans the whole drawing without prompting. When nothing matches, the
            ' status is not OK and the current selection is left as it was.
            Dim PSR As PromptSelectionResult = Editorius.SelectAll(filtras)
            If PSR.Status = PromptStatus.OK Then
                Dim SSet As SelectionSet = PSR.Value
                ' Starts empty and grows by one slot per selected object, so after the loop its
                ' length equals the selection count.
                Dim Nsel() As ObjectId = {}

                For Each OID As SelectedObject In SSet

                    ReDim Preserve Nsel(UBound(Nsel) + 1)
                    Nsel(UBound(Nsel)) = OID.ObjectId

                Next
                ' Makes the found entities the pickfirst selection that the next command sees.
                Editorius.SetImpliedSelection(Nsel)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the PaklaidosSkaiciuokle form as a modal dialog; nothing is read back from it here.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_ploto_paklaida", CommandFlags.Modal)>
    Public Sub Ploto_paklaida()
        If zkada_galioja Then
            Dim forma As New PaklaidosSkaiciuokle
            Application.ShowModalDialog(forma)
        End If
    End Sub

    ''' <summary>
    ''' Opens the geoportal map centered on the middle of the current view, with both coordinates
    ''' rounded to whole units by CInt.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_www_geoportal", CommandFlags.Modal)>
    Public Sub Www_geoportal()
        If zkada_galioja Then
            Dim CP As Point3d = AcadObjektuValdymas.ScreenCenterPointWCS()
            Dim Yp As Integer = CInt(CP.Y)
            Dim Xp As Integer = CInt(CP.X)

            ' The map opens only when Y lies strictly between 5900000 and 6260000 and X strictly
            ' between 200000 and 685000. A view center of X 500000, Y 6100000 passes, while a
            ' drawing at the origin gets the error box instead.
            If Yp > 5900000 And Yp < 6260000 And Xp > 200000 And Xp < 685000 Then
                Process.Start("https://www.geoportal.lt/map/#b=default_Lietuva-3346&s=3346&x=" & Xp.ToString & "&y=" & Yp.ToString & "&l=10")
            Else
                ' Shown when the view center falls outside the range, as a critical OK-only
                ' message box listing both coordinate values.
                MsgBox("Brėžinys nepatenka į Lietuvos teritoriją" & vbLf &
                       "X = " & Yp.ToString & vbLf &
                       "Y = " & Xp.ToString, vbCritical + vbOKOnly, "Klaida!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same view center and range check as zkada_www_geoportal, but passes the coordinates
    ''' to the regia map page at scale 2000.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_www_regia", CommandFlags.Modal)>
    Public Sub Www_regia()
        If zkada_galioja Then
            Dim CP As Point3d = AcadObjektuValdymas.ScreenCenterPointWCS()
            Dim Yp As Integer = CInt(CP.Y)
            Dim Xp As Integer = CInt(CP.X)

            If Yp > 5900000 And Yp < 6260000 And Xp > 200000 And Xp < 685000 Then
                Process.Start("http://www.regia.lt/map/redirect.jsf?x=" & Xp.ToString & "&y=" & Yp.ToString & "&text=Brėžinio centras&scale=2000&lang=0")
            Else
                MsgBox("Brėžinys nepatenka į Lietuvos teritoriją" & vbLf &
                       "X = " & Yp.ToString & vbLf &
                       "Y = " & Xp.ToString, vbCritical + vbOKOnly, "Klaida!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tries to open the page in iexplore.exe first. If starting that process throws, for example
    ''' when the executable is absent, the URL is handed to the shell so the default browser opens
    ''' it.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_www_adoc", CommandFlags.Modal)>
    Public Sub Www_adoc()
        If zkada_galioja Then
            Dim url As String
            url = "https://adoc.archyvai.lt/eais-lpp/app/create"
            Try
                System.Diagnostics.Process.Start("iexplore.exe", url)
            Catch
                System.Diagnostics.Process.Start(url)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the ZPDRIS_sluoksniai form with a checkbox for each ZKADA layer, then applies the
    ''' ticks back to the layers as on/off states.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_sluoksniai", CommandFlags.Modal)>
    Public Sub Sluoksniai()
        If zkada_galioja Then

            Dim dokas As Document = Application.DocumentManager.MdiActiveDocument
            Dim editorius As Editor = dokas.Editor
            Dim BD As Database = dokas.Database


            Dim LFORMA As New ZPDRIS_sluoksniai
            LFORMA.Text = "Įjungti / išjungti ZKADA sluoksnius"
            ' Fifteen layer names, indices 0 to 14, taken from settings rows 1, 2, 4, 6, 7, 11,
            ' 13, 15, 17, 18, 19, 20, 21, 23 and 24.
            Dim sluoksniai_array(14) As String

            sluoksniai_array(0) = ZKadaDB.nustatymai.FindByID(1).Layer      'Teritorijos ribos
            sluoksniai_array(1) = ZKadaDB.nustatymai.FindByID(2).Layer      'Tara
            sluoksniai_array(2) = ZKadaDB.nustatymai.FindByID(4).Layer      'Sklypu ribos
            sluoksniai_array(3) = ZKadaDB.nustatymai.FindByID(6).Layer      'Mazavimu sklypu ribos
            sluoksniai_array(4) = ZKadaDB.nustatymai.FindByID(7).Layer      'Pastatu ribos
            sluoksniai_array(5) = ZKadaDB.nustatymai.FindByID(11).Layer     'Vandens telkiniai
            sluoksniai_array(6) = ZKadaDB.nustatymai.FindByID(13).Layer     'Pozeminiai inzineriniai tinklai
            sluoksniai_array(7) = ZKadaDB.nustatymai.FindByID(15).Layer     'Virsziniai inzineriniai tinklai
            sluoksniai_array(8) = ZKadaDB.nustatymai.FindByID(17).Layer     'Kita inf
            sluoksniai_array(9) = ZKadaDB.nustatymai.FindByID(18).Layer     'naudmenu lauztes
            sluoksniai_array(10) = ZKadaDB.nustatymai.FindByID(19).Layer    'koordinacine tinklo
            sluoksniai_array(11) = ZKadaDB.nustatymai.FindByID(20).Layer    'tasku numeriai
            sluoksniai_array(12) = ZKadaDB.nustatymai.FindByID(21).Layer    'teritorijos numeris ir hatch
            sluoksniai_array(13) = ZKadaDB.nustatymai.FindByID(23).Layer    'spalvotas vartotojo sluoksnis
            sluoksniai_array(14) = ZKadaDB.nustatymai.FindByID(24).Layer    'juodas vartotojo sluoksnis

            ' Cleared so that each run lists only the layers added below.
            LFORMA.CheckedListBox1.Items.Clear()


            Using acTrans As Transaction = BD.TransactionManager.StartTransaction()
                Dim acLyrTbl As LayerTable
                acLyrTbl = CType(acTrans.GetObject(BD.LayerTableId, OpenMode.ForRead), LayerTable)

                For Each L As String In sluoksniai_array

                    ' Names missing from the layer table are skipped, so the list can hold fewer
                    ' than fifteen items; a name repeated in the settings would be listed twice.
                    If acLyrTbl.Has(L) Then

                        Dim acLyrTblRec As LayerTableRecord = CType(acTrans.GetObject(acLyrTbl.Item(L), OpenMode.ForRead), LayerTableRecord)

                        Dim index As Integer = LFORMA.CheckedListBox1.Items.Add(L)
                        ' A checked box means the layer is currently on.
                        LFORMA.CheckedListBox1.SetItemChecked(index, (Not acLyrTblRec.IsOff))

                    End If
                Next

                'Parodom sluoksniu forma
                If Application.ShowModalDialog(LFORMA) = Windows.Forms.DialogResult.OK Then

                    ' Runs only after OK. Every listed layer is opened for write and its IsOff is
                    ' set to the opposite of its tick, even when unchanged. Each item was added
                    ' only after Has returned true, so the lookup by name finds a record.
                    For iIndex As Integer = 0 To LFORMA.CheckedListBox1.Items.Count - 1
                        Dim lname As String = CStr(LFORMA.CheckedListBox1.Items.Item(iIndex))
                        Dim Ch_Box_Status As Boolean = LFORMA.CheckedListBox1.GetItemChecked(iIndex)

                        Dim acLyrTblRec As LayerTableRecord
                        acLyrTblRec = acTrans.GetObject(acLyrTbl(lname), OpenMode.ForWrite)

                        acLyrTblRec.IsOff = (Not Ch_Box_Status)
                    Next
                End If
                ' Committed after both OK and cancel; after cancel no record was opened for write,
                ' so nothing changes.
                acTrans.Commit()
            End Using

        End If

    End Sub

    ''' <summary>
    ''' Applies the drawing preset for settings row 18, then queues the PLINE command.
    ''' SendStringToExecute runs it after this command returns, and the trailing space acts as
    ''' Enter. The "._" prefix calls the built-in English command name even if it was redefined or
    ''' localized.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_naudmenu_lauzte", CommandFlags.Modal)>
    Public Sub Naudmenu_lauzte()
        If zkada_galioja Then
            AcadObjektuValdymas.Braizymo_Nust_pagalDB(18)
            Application.DocumentManager.MdiActiveDocument.SendStringToExecute("._pline ", True, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Applies preset row 21, asks for a restriction code and starts a polyline drawn with that
    ''' code's linetype and color.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_apribojimo_lauzte", CommandFlags.Modal)>
    Public Sub Apribojimo_lauzte()
        If zkada_galioja Then
            AcadObjektuValdymas.Braizymo_Nust_pagalDB(21)
            Dim mdiActiveDoc As Document = Application.DocumentManager.MdiActiveDocument
            Dim Editorius As Editor = mdiActiveDoc.Editor

            Dim BD As Database = mdiActiveDoc.Database

            ' The prompt accepts only whole numbers from 101 to 170 and rejects an empty reply, so
            ' the code always fits a Short and a valid ACI color index.
            Dim kodas As New PromptIntegerOptions("" & vbLf & "Įvesk apribojimo kodą:")
            kodas.AllowNegative = False
            kodas.AllowNone = False
            kodas.LowerLimit = 101
            kodas.UpperLimit = 170
            Dim rez_kodas As PromptIntegerResult = Editorius.GetInteger(kodas)
            If rez_kodas.Status = PromptStatus.OK Then

                Dim code As Integer = rez_kodas.Value

                ' Stores the code in the linetype name, for example 137 gives ZKadaAprKod_137; the
                ' note and data commands later parse this back.
                AcadObjektuValdymas.SetLinetypeCurrent("ZKadaAprKod_" & code.ToString)
                ' The same number becomes the current ACI color, so code 137 draws in color index
                ' 137.
                BD.Cecolor = Teigha.Colors.Color.FromColorIndex(ColorMethod.ByAci, CType(code, Short))

                mdiActiveDoc.SendStringToExecute("._pline ", True, False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick one hatch on the settings row 21 layer whose linetype carries a
    ''' restriction code, then edits the note kept in its ZKADA_APRIB_PASTABA extended data.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_apribojimo_pastaba", CommandFlags.UsePickSet)>
    Public Sub Apribojimo_pastaba()
        If zkada_galioja Then
            Dim mdiActiveDoc As Document = Application.DocumentManager.MdiActiveDocument
            Dim Editorius As Editor = mdiActiveDoc.Editor
            Dim BD As Database = mdiActiveDoc.Database

            Dim filtas_pasir_apribojimo_kodas As String = ZKadaDB.nustatymai.FindByID(21).Layer

            ' Four entries: an AND group that requires both the layer and the entity type Hatch
            ' (DXF code 0).
            Dim Q(3) As TypedValue
            Q.SetValue(New Teigha.DatabaseServices.TypedValue(-4, "<AND"), 0)
            Q.SetValue(New Teigha.DatabaseServices.TypedValue(8, filtas_pasir_apribojimo_kodas), 1)
            Q.SetValue(New Teigha.DatabaseServices.TypedValue(0, "Hatch"), 2)
            Q.SetValue(New Teigha.DatabaseServices.TypedValue(-4, "AND>"), 3)

            Dim filtras As New Bricscad.EditorInput.SelectionFilter(Q)

            Dim PSO As New Bricscad.EditorInput.PromptSelectionOptions
            ' SingleOnly ends the prompt after the first pick, so the loop below handles a single
            ' picked object.
            PSO.SingleOnly = True

            Dim PSR As PromptSelectionResult = Editorius.GetSelection(PSO, filtras)
            If PSR.Status = PromptStatus.OK Then

                Using at As Transaction = BD.TransactionManager.StartTransaction
                    For Each OID As SelectedObject In PSR.Value
                        If IsDBNull(OID) = False Then
                            Dim br As Hatch = CType(at.GetObject(OID.ObjectId, OpenMode.ForRead), Hatch)

                            Dim linijos_tipas As String = br.Linetype

                            ' Hatches whose linetype lacks the prefix are left untouched, with no
                            ' message.
                            If linijos_tipas.StartsWith("ZKadaAprKod_") Then

                                ' Drops the 12-character prefix: ZKadaAprKod_135 has 15
                                ' characters, so the right 3 give 135. A non-numeric remainder
                                ' makes CInt throw.
                                Dim AprKodas As Int32 = CInt(Strings.Right(linijos_tipas, linijos_tipas.Length - 12))
                                Dim pav_aprKodas As String = AcadObjektuValdymas.NuskaitykXdata(br, "ZKADA_APRIB_PASTABA")

                                ' The box is prefilled with the current note. InputBox returns an
                                ' empty string both on Cancel and when the box is cleared.
                                Dim naujas_apribojimo_kodas As String = InputBox("Įvesk apribojimo pastabą", "'" & AprKodas.ToString & "' apribojimo pastaba", pav_aprKodas)

                                ' An empty answer keeps the existing note, so this command cannot
                                ' erase a note.
                                If naujas_apribojimo_kodas.Length > 0 Then
                                    ' The hatch was opened for read, so it must be upgraded before
                                    ' its extended data can be written.
                                    br.UpgradeOpen()
                                    AcadObjektuValdymas.IrasykXData(br, "ZKADA_APRIB_PASTABA", naujas_apribojimo_kodas)
                                End If
                            End If
                        End If
                    Next
                    ' Commit saves the written extended data; leaving the Using block without it
                    ' would roll the change back.
                    at.Commit()
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick one hatch, looks up its restriction code in ZKadaDB.SZNS_sluoksniai and
    ''' opens the SZNS_duomenys form to fill in or edit its attribute data.
    ''' </summary>
    <CommandMethod("ZKADA", "zkada_apribojimo_duomenys", CommandFlags.UsePickSet)>
    Public Sub Apribojimo_duomenys()
        If zkada_galioja Then
            Dim mdiActiveDoc As Document = Application.DocumentManager.MdiActiveDocument
            Dim Editorius As Editor = mdiActiveDoc.Editor
            Dim BD As Database = mdiActiveDoc.Database

            ' Switches to model space before prompting, so the hatch is picked there.
            LayoutManager.Current.CurrentLayout = "Model"

            Dim Q(0) As TypedValue
            Q.SetValue(New TypedValue(0, "Hatch"), 0)
            Dim Selektorius As New SelectionFilter(Q)

            Dim pso As New PromptSelectionOptions
            pso.MessageForAdding = vbLf & "Rodyk Teritoriją (HATCH), kuriai priskirsim arba redaguosim atributinius duomenis:"
            pso.SingleOnly = True

            Dim HatchSel As PromptSelectionResult = Editorius.GetSelection(pso, Selektorius)
            ' Any result other than OK, such as Escape, ends the command before a transaction
            ' starts.
            If HatchSel.Status <> PromptStatus.OK Then Exit Sub

            Dim EO_ID As ObjectId = HatchSel.Value(0).ObjectId

            Using t As Transaction = BD.TransactionManager.StartTransaction()
                Dim HT As Hatch = t.GetObject(EO_ID, OpenMode.ForRead)
                Dim LTT As String = HT.Linetype

                If LTT.StartsWith("ZKadaAprKod_") Then

                    ' Strips the prefix as zkada_apribojimo_pastaba does: ZKadaAprKod_120 yields
                    ' 120, the key looked up in SZNS_sluoksniai.
                    Dim AprKodas As Int32 = CInt(Strings.Right(LTT, LTT.Length - 12))
                    Dim EO_SLuoksnis As ZKada_DbDataSet.SZNS_sluoksniaiRow = ZKadaDB.SZNS_sluoksniai.FindByKodas(AprKodas)
                    Dim BendruAtrLaukuSL As ZKada_DbDataSet.SZNS_sluoksniaiRow = ZKadaDB.SZNS_sluoksniai.FindByKodas(1000) 'Todel kad visi atributiniai laukai priskypti tik kazkokiam vienam sluoksniui.


                    ' Both rows must exist; when either lookup returns Nothing, the user only gets
                    ' the message in the Else branch.
                    If Not IsNothing(EO_SLuoksnis) And Not IsNothing(BendruAtrLaukuSL) Then

                        'Suzinom atributinius laukus
                        Dim BendriAL() As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow = BendruAtrLaukuSL.GetSZNS_atributiniai_laukaiRows
                        ' The layer's own fields are appended after the common fields of row 1000,
                        ' so the common ones come first. For example, 5 common and 3 own fields
                        ' give an array of 8.
                        Dim SLAL() As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow = EO_SLuoksnis.GetSZNS_atributiniai_laukaiRows

                        For Each aL As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow In SLAL
                            ReDim Preserve BendriAL(UBound(BendriAL) + 1)
                            BendriAL(UBound(BendriAL)) = aL
                        Next

                        ' Gkodai holds slash pairs separated by semicolons: "x/1;y/2" becomes x→1
                        ' and y→2. Parts without exactly one slash are skipped, and a repeated
                        ' left side makes Dictionary.Add throw.
                        Dim klasifikatoriaus_kodai As List(Of String) = EO_SLuoksnis.Gkodai.Split(CChar(";")).ToList
                        Dim Gkodai As New Dictionary(Of String, String)

                        For Each KlKodas As String In klasifikatoriaus_kodai
                            Dim Padalinta_kodu_pora As String() = KlKodas.Split(CChar("/"))
                            If Padalinta_kodu_pora.Length = 2 Then Gkodai.Add(Padalinta_kodu_pora(0), Padalinta_kodu_pora(1))
                        Next

                        Dim SZNS_Ter As New SZNS_duomenys
                        ' Appends the code to the form title, for example " (kodas 120)".
                        SZNS_Ter.Text += " (kodas " & EO_SLuoksnis.Kodas.ToString & ")"
                        SZNS_Ter.SA.Text = EO_SLuoksnis.Teritorijos_pavadinimas

                        ' These values are assigned on the SZNS_duomenys type rather than on the
                        ' SZNS_Ter instance, and all of them are set before the dialog is shown.
                        SZNS_duomenys.SZNS_EO_AtributiniaiLaukai = BendriAL
                        SZNS_duomenys.SZNS_EO_ObjectID = EO_ID
                        '=======================================================
                        SZNS_duomenys.EO_gkodai = Gkodai
                        SZNS_duomenys.Ter_Kodas = EO_SLuoksnis.Kodas.ToString
                        ' The hatch area is rounded to whole units before the unsigned conversion;
                        ' Math.Round rounds halves to even, so 1234.5 becomes 1234 and 1235.5
                        ' becomes 1236.
                        SZNS_duomenys.Plotas = CUInt(Math.Round(HT.Area, 0))
                        '=======================================================

                        Application.ShowModalDialog(SZNS_Ter)

                        ' Printed after the dialog closes, however it was closed.
                        Editorius.WriteMessage(vbLf & "Baigta.")
                    Else
                        Editorius.WriteMessage(vbLf & "Neteisingas Teritorijos kodas arba DB nėra bendrų atributinių laukų.")
                    End If
                Else
                    ' Reached when the picked hatch's linetype is not a restriction-code linetype.
                    Editorius.WriteMessage(vbLf & "Neteisingas Teritorijos linijos tipas.")
                End If
                ' The hatch was only read here, so the commit leaves the drawing unchanged.
                t.Commit()
            End Using
        End If


    End Sub

End Class

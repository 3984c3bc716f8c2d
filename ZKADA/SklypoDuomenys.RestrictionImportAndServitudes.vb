' Computes how much of the current parcel each restriction code covers by intersecting same-code
' hatches with the parcel boundary, then rebuilds the parcel's restriction rows and the difference
' fields derived from them. Restriction rows are keyed by codes 101–170; the ID column of existing
' rows is kept across the rebuild, and some codes fall back to form fields when no hatch is found.
' The servitude and productivity-score lists share one pattern: a double-click loads a row into
' numbered text boxes, saving writes them back and clears them, and a non-empty first box means a
' row is being edited, which blocks deletion.
Imports ClipperLib
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Application = Autodesk.AutoCAD.ApplicationServices.Core.Application

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

#Region "SkliauciamiDuomenys listview funkcijos"

    ''' <summary>
    ''' Rebuilds every restriction row from scratch: the old rows are read only to keep their ID
    ''' column, then deleted, and the areas are recomputed from hatches whose linetype carries the
    ''' restriction code.
    ''' </summary>
    Private Sub ĮkeltiToolStripMenuItem2_Click(sender As Object, e As EventArgs) _
        Handles ĮkeltiToolStripMenuItem2.Click
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database
        Dim ed As Editor = doc.Editor
        ' The three arrays are indexed directly by restriction code, so every code read from rows
        ' or linetypes must lie within 0–170; only 101–170 are reported.
        Dim aprib_plotas(170) As Double
        Dim AprKodPast(170) As String
        Dim AprKod_ID(170) As String
        For i As Integer = 101 To 170
            AprKodPast(i) = ""
            AprKod_ID(i) = ""
        Next

        Dim sklypo_plotas As Integer = R0.Text
        Dim NtskrAprKod As Integer
        ' Column 1 of an existing row is its code and column 4 its ID; this ID is carried into the
        ' rebuilt row with the same code.
        Dim arr As Array = ReadDataRows(MyCommands.ribosID, "apribojimas")
        If arr.Length > 0 And arr.GetUpperBound(1) >= 4 Then
            Dim zingsnis As Integer
            For zingsnis = 0 To arr.GetUpperBound(0)
                NtskrAprKod = arr(zingsnis, 1)
                AprKod_ID(NtskrAprKod) = arr(zingsnis, 4)
            Next
        End If
        deleteAllDataRows(MyCommands.ribosID, "apribojimas")
        Dim vms, dirvinupl As Boolean
        vms = False
        dirvinupl = False
        ' Boundary and island polylines may be modified inside this transaction (reversal below),
        ' so the commit also saves those edits to the drawing.
        Using t As Transaction = db.TransactionManager.StartTransaction()
            ' Only hatches on the layer from settings record 21 are considered; other hatches on
            ' that layer are skipped unless their linetype starts with the code prefix.
            Dim apriboj_layer As String = MyCommands.ZKadaDB.nustatymai.FindByID(21).Layer
            Dim fTypes(1) As TypedValue
            fTypes.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)
            fTypes.SetValue(New TypedValue(DxfCode.LayerName, apriboj_layer), 1)
            Dim Sfilter As New SelectionFilter(fTypes)
            Dim pr As PromptSelectionResult = ed.SelectAll(Sfilter)
            If pr.Status = [PromptStatus].OK Then
                Dim AllHatchPaths As New Dictionary(Of Integer, List(Of List(Of IntPoint)))
                For Each objID As SelectedObject In pr.Value
                    Dim Hatch As Hatch = t.GetObject(objID.ObjectId, OpenMode.ForRead)
                    Dim ltype As String = Hatch.Linetype
                    If ltype.StartsWith("ZKadaAprKod_") Then
                        ' The 12 characters of "ZKadaAprKod_" are cut off and the remainder
                        ' becomes the integer code, e.g. "ZKadaAprKod_126" gives 126.
                        Dim apribkod As Integer = Strings.Right(ltype, ltype.Length - 12)
                        AprKodPast(apribkod) = NuskaitykXdata(Hatch, "ZKADA_APRIB_PASTABA")
                        ' These flags record that codes 126 and 152 came from the drawing, which
                        ' later stops the form-field fallbacks from overwriting them.
                        If apribkod = 126 Then vms = True
                        If apribkod = 152 Then dirvinupl = True
                        Dim HatchPaths As New List(Of List(Of IntPoint))
                        For i As Integer = 0 To Hatch.NumberOfLoops - 1
                            Dim HatchPath As New List(Of IntPoint)
                            Dim vert() As Point2d = hloop_points2d(Hatch.GetLoopAt(i), 0.01, False)
                            For Each vert_coord As Point2d In vert
                                ' Clipper works on integers, so coordinates are scaled by 10000
                                ' and truncated; e.g. X = 12.34567 becomes 123456, i.e. 12.3456
                                ' after scaling back.
                                HatchPath.Add(New IntPoint(Fix(vert_coord.X * 10000), Fix(vert_coord.Y * 10000)))
                            Next
                            HatchPaths.Add(HatchPath)
                        Next
                        ' The first hatch of a code is stored as is; later hatches of the same
                        ' code are unioned into it, so overlapping hatches are not counted twice.
                        If Not AllHatchPaths.ContainsKey(apribkod) Then
                            AllHatchPaths.Add(apribkod, New List(Of List(Of IntPoint)))
                            AllHatchPaths(apribkod) = HatchPaths
                        Else
                            Dim clp As New Clipper()
                            clp.AddPaths(AllHatchPaths(apribkod), PolyType.ptSubject, True)
                            clp.AddPaths(HatchPaths, PolyType.ptClip, True)
                            Dim solutions As New List(Of List(Of IntPoint))()
                            clp.Execute(ClipType.ctUnion, solutions)
                            AllHatchPaths(apribkod) = solutions
                        End If
                    End If
                Next
                ' The parcel boundary becomes the first subject path, with the island boundaries
                ' added after it as further subject paths.
                Dim pl As Polyline = t.GetObject(MyCommands.ribosID, OpenMode.ForRead)
                Dim shmainPaths As New List(Of List(Of IntPoint))
                Dim HMainPath As New List(Of IntPoint)
                For i As Integer = 0 To pl.NumberOfVertices - 1
                    Dim ptf As Point2d = pl.GetPoint2dAt(i)
                    HMainPath.Add(New IntPoint(Fix(ptf.X * 10000), Fix(ptf.Y * 10000)))
                Next
                shmainPaths.Add(HMainPath)

                For Each objID As ObjectId In MyCommands.RibuIsiterpusiuID
                    Dim sHPath As New List(Of IntPoint)
                    Dim pl2 As Polyline = t.GetObject(objID, OpenMode.ForRead)
                    ' Islands with positive PlotasXY area are reversed so all islands enter the
                    ' clip with the same orientation.
                    If PlotasXY(PolylineVertexToArray(pl2.ObjectId)) > 0 Then
                        pl2.UpgradeOpen()
                        pl2.ReverseCurve()
                    End If

                    For i As Integer = 0 To pl2.NumberOfVertices - 1
                        Dim ptf As Point2d = pl2.GetPoint2dAt(i)
                        sHPath.Add(New IntPoint(Fix(ptf.X * 10000), Fix(ptf.Y * 10000)))
                    Next
                    shmainPaths.Add(sHPath)
                Next
                ' Each code's merged hatch region is intersected separately with the parcel,
                ' giving one covered area per code.
                For Each APKod As Integer In AllHatchPaths.Keys
                    Dim clp As New Clipper()
                    clp.AddPaths(shmainPaths, PolyType.ptSubject, True)
                    clp.AddPaths(AllHatchPaths(APKod), PolyType.ptClip, True)
                    Dim polyTree As New PolyTree()
                    clp.Execute(ClipType.ctIntersection, polyTree)
                    Dim hplotas As Double = 0
                    ' The tree nodes are walked in order; each contour is turned into a temporary
                    ' closed polyline only to read its area, scaled back by 10000.
                    Dim X As PolyNode = polyTree.GetFirst()
                    While Not IsNothing(X)
                        Dim contour As List(Of IntPoint) = X.Contour
                        Using hpol_con As New Polyline()
                        For coord As Integer = 0 To contour.Count - 1
                            hpol_con.AddVertexAt(coord, New Point2d(contour(coord).X / 10000, contour(coord).Y / 10000), 0, 0, 0)
                        Next
                        If X.IsOpen = False Then hpol_con.Closed = True
                        ' Holes subtract from the total, so a ring-shaped intersection of outer
                        ' 500 and hole 100 gives 400.
                        If X.IsHole Then
                            hplotas -= hpol_con.Area
                        Else
                            hplotas += hpol_con.Area
                        End If
                        End Using
                        X = X.GetNext()
                    End While
                    aprib_plotas(APKod) += hplotas
                Next
            End If
            t.Commit()
        End Using
        ' Without a hatch for code 152, a parcel whose R36 starts with "610" gets code 152 as the
        ' sum of R42–R44 times 10000, but only if that sum is positive.
        If dirvinupl = False And R36.Text.StartsWith("610") Then
            Dim vms_plotas As Integer = 0
            If IsNumeric(R42.Text) Then vms_plotas += CInt(R42.Text * 10000)
            If IsNumeric(R43.Text) Then vms_plotas += CInt(R43.Text * 10000)
            If IsNumeric(R44.Text) Then vms_plotas += CInt(R44.Text * 10000)
            If vms_plotas > 0 Then
                aprib_plotas(152) = vms_plotas
            End If
        End If
        ' Without a hatch for code 126, code 126 is taken from R45 times 10000.
        If vms = False Then
            If IsNumeric(R45.Text) Then aprib_plotas(126) = R45.Text * 10000
        End If

        Dim sk As Integer = 0
        ' Row numbers in column 0 are assigned consecutively only to codes with a positive area,
        ' so skipped codes leave no gaps.
        For i As Integer = 101 To 170
            If aprib_plotas(i) > 0 Then
                Dim vms_p As Integer = Math.Round(aprib_plotas(i), 0)
                ' Areas are rounded before the check; e.g. parcel 5000 and area 5003.4 round to
                ' 5003, the warning reports 3 m², and 5000 is stored.
                If vms_p > sklypo_plotas Then
                    aprib_plotas(i) = sklypo_plotas
                    MsgBox("Apribojimo, kurio kodas yra " + i.ToString + ", plotas yra didesnis už sklypo plotą " + (vms_p - sklypo_plotas).ToString + " m²" + vbLf +
                           "Jis bus prilygintas sklypo plotui", vbOKOnly, "Perspėjimas")
                    vms_p = sklypo_plotas
                End If

                sk += 1
                Dim insert_string(4) As String
                insert_string(0) = sk.ToString
                insert_string(1) = i.ToString
                Dim apribojimo_pavad As String = ""

                ' The name is the first dataset row whose Kodas equals the code; with no match the
                ' name stays empty.
                For Each d As ZKada_DbDataSet.apribojimasRow In Zkada_dbDataSet.apribojimas
                    If CInt(d.Kodas) = i Then
                        apribojimo_pavad = d.Apribojimo_pavadinimas
                        Exit For
                    End If
                Next
                ' The hatch's xdata note, if any, is appended to the name after "; ".
                If AprKodPast(i).Length > 0 Then
                    insert_string(2) = apribojimo_pavad + "; " + AprKodPast(i)
                Else
                    insert_string(2) = apribojimo_pavad
                End If

                insert_string(3) = vms_p
                insert_string(4) = AprKod_ID(i)
                addDataRow(MyCommands.ribosID, "apribojimas", insert_string)
                ' The code 121 area is also copied into the nusausinta field.
                If i = 121 Then nusausinta.Text = insert_string(3)
            End If
        Next
        ' The list view is refreshed before aprib_plotu_skirt, because that method reads the areas
        ' back from its items.
        data_to_listview_control(ADATA, "apribojimas")
        aprib_plotu_skirt()
    End Sub
    ''' <summary>
    ''' Writes three differences between form totals and restriction areas summed from the ADATA
    ''' list: R53 minus code 121, R45 minus code 126, and R42–R44 minus code 152.
    ''' </summary>
    Private Sub aprib_plotu_skirt()
        Dim vms As Integer = 0
        Dim upes As Integer = 0
        Dim dirvt As Integer = 0
        Dim melioracija As Integer = 0
        Dim miskas As Integer = 0
        Dim viso_dirvnaud As Integer = 0

        ' Form values are multiplied by 10000 to match the list's area units; e.g. R53 = 1.25
        ' gives 12500, and with code 121 rows totalling 12000, MelE_A shows 500.
        If IsNumeric(R45.Text) Then miskas = Math.Round((CSng(R45.Text) * 10000), 0)
        If IsNumeric(R53.Text) Then vms = Math.Round((CSng(R53.Text) * 10000), 0)
        ' The R42–R44 total counts only when R36 starts with "610"; otherwise it stays 0 and
        ' DirvNB_A shows the code 152 area negated.
        If R36.Text.StartsWith("610") Then
            If IsNumeric(R42.Text) Then viso_dirvnaud += CInt(R42.Text * 10000)
            If IsNumeric(R43.Text) Then viso_dirvnaud += CInt(R43.Text * 10000)
            If IsNumeric(R44.Text) Then viso_dirvnaud += CInt(R44.Text * 10000)
        End If
        For Each Lvitem As ListViewItem In ADATA.Items
            ' Rows whose code or area column is not numeric are ignored; several rows with one
            ' code are summed.
            If IsNumeric(Lvitem.SubItems(1).Text) And IsNumeric(Lvitem.SubItems(3).Text) Then
                Select Case CInt(Lvitem.SubItems(1).Text)
                    Case 121
                        melioracija += CInt(Lvitem.SubItems(3).Text)
                    Case 126
                        upes += CInt(Lvitem.SubItems(3).Text)
                    Case 152
                        dirvt += CInt(Lvitem.SubItems(3).Text)
                End Select
            End If
        Next
        MelE_A.Text = (vms - melioracija).ToString
        MskE_A.Text = (miskas - upes).ToString
        DirvNB_A.Text = (viso_dirvnaud - dirvt).ToString

    End Sub

    ''' <summary>
    ''' Loads the selected servitude row into the boxes T0, T1, … of GroupBox35; fields with no
    ''' matching box are skipped.
    ''' </summary>
    Private Sub SRDATA_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles SRDATA.MouseDoubleClick
        If SRDATA.Items.Count > 0 And SRDATA.SelectedItems.Count > 0 Then
            ' The first column of the list holds the row ID, which T0 then keeps as the marker of
            ' the row being edited.
            Dim rowID As Integer = SRDATA.SelectedItems(0).Text
            Dim arr As Array = ReadDataRow(MyCommands.ribosID, "servitutas", rowID)
            Dim ctrls As Control.ControlCollection = GroupBox35.Controls
            For i As Integer = 0 To UBound(arr)
                If Not IsNothing(ctrls("T" & i)) Then ctrls("T" & i).Text = arr(i)
            Next
            T1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Saves only while a row is being edited, using T0 as the key, and clears the boxes, which
    ''' ends edit mode and allows deletion again.
    ''' </summary>
    Private Sub SRCB3_Click(sender As Object, e As EventArgs) Handles SRCB3.Click
        If T0.Text <> "" Then
            Dim data(6) As String
            Dim ctrls As Control.ControlCollection = GroupBox35.Controls
            ' Up to seven fields T0–T6 are collected; a missing box leaves its field Nothing.
            For i As Integer = 0 To UBound(data)
                If Not IsNothing(ctrls("T" & i)) Then
                    data(i) = ctrls("T" & i).Text
                    ctrls("T" & i).Text = ""
                End If
            Next
            modifyDataRow(MyCommands.ribosID, "servitutas", data(0), data)
            data_to_listview_control(SRDATA, "servitutas")
        End If
    End Sub
    ''' <summary>
    ''' While a row is edited, lets the user pick the servitude polyline for its area and place its
    ''' identifier block in the drawing, with the form handed over to the editor.
    ''' </summary>
    Private Sub SRCB4_Click(sender As Object, e As EventArgs) Handles SRCB4.Click
        If T0.Text <> "" Then
            Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            Using lk As EditorUserInteraction = ed.StartUserInteraction(Me.Handle)
                Try
                    Dim PolArea As Double = get_polyline_area("Rodyk uždarą poliliniją (servitutą):")
                    ' A zero area ends the handler without changes; Finally still ends the user
                    ' interaction.
                    If PolArea = 0 Then Exit Sub
                    T5.Text = PolArea
                    Dim ind_blk_name As String = MyCommands.ZKadaDB.nustatymai.FindByID(8).Block_name
                    Dim t_sym_blk_name As String = MyCommands.ZKadaDB.nustatymai.FindByID(9).Block_name


                    ' The value "-" in T1 skips the identifier block, leaving only the area filled
                    ' in.
                    If T1.Text <> "-" Then
                        Bloku_Nust_pagalDB()
                        Dim sr_blok_n As String = MyCommands.ZKadaDB.nustatymai.FindByID(10).Block_name
                        Dim servit_pazymejimui As PromptPointOptions = New PromptPointOptions(vbLf + "Rodyk servituto identifikatoriaus vietą:")
                        servit_pazymejimui.AllowNone = False
                        Dim servit_sk As PromptPointResult = ed.GetPoint(servit_pazymejimui)
                        If servit_sk.Status <> PromptStatus.OK Then Exit Sub
                        ' An existing block reference is looked up by attribute IND = "S" + row ID
                        ' on the layer from settings record 3; if found it is moved, otherwise a
                        ' new one is inserted at the drawing scale.
                        Dim br_id As ObjectId = get_blkref(sr_blok_n, "IND", "S" + T0.Text, MyCommands.ZKadaDB.nustatymai.FindByID(3).Layer)
                        If br_id.IsValid Then
                            set_blkref_insertion_point(br_id, servit_sk.Value)
                        Else
                            Braizymo_Nust_pagalDB(3)
                            insert_blkref(sr_blok_n, "IND", "S" + T0.Text, servit_sk.Value, MyCommands.mast, Nothing, True)
                        End If
                        ' T3 receives the same "S" + row ID label written to the block attribute.
                        T3.Text = "S" + T0.Text
                    End If

                Catch ex As System.Exception
                    MsgBox("Klaida:" + vbLf + ex.Message, MsgBoxStyle.Critical, "Klaida!")
                Finally
                    lk.End()
                End Try
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Deletion is refused while a row is being edited, so the row in the text boxes cannot vanish
    ''' under them.
    ''' </summary>
    Private Sub IštrintiToolStripMenuItem4_Click(sender As Object, e As EventArgs) _
        Handles IštrintiToolStripMenuItem4.Click
        If T0.Text <> "" Then
            MsgBox("Servituto duomenys redaguojami, ištrinti negalima!", vbOKOnly, "Klaida!")
            Exit Sub
        End If
        If SRDATA.Items.Count > 0 And SRDATA.SelectedItems.Count > 0 Then
            Dim rowID As Integer = SRDATA.SelectedItems(0).Text
            deleteDataRow(MyCommands.ribosID, "servitutas", rowID)
            data_to_listview_control(SRDATA, "servitutas")
            Dim servit_sk_blk As String = MyCommands.ZKadaDB.nustatymai.FindByID(10).Block_name
            ' TIdelsort is called after the list refresh with the deleted row ID and the
            ' identifier block name.
            TIdelsort(rowID, servit_sk_blk, "IND", "Ribos servitutas")

        End If
    End Sub
    ''' <summary>
    ''' Adds an empty seven-field servitude row and refreshes the list so it can be selected and
    ''' edited.
    ''' </summary>
    Private Sub PridėtiToolStripMenuItem4_Click(sender As Object, e As EventArgs) _
        Handles PridėtiToolStripMenuItem4.Click
        Dim data(6) As String
        addDataRow(MyCommands.ribosID, "servitutas", data)
        data_to_listview_control(SRDATA, "servitutas")
    End Sub

    ''' <summary>
    ''' Same load pattern as the servitude list, using boxes D0, D1, … in GroupBox40 and the "balas"
    ''' rows.
    ''' </summary>
    Private Sub NBdata_MouseDoubleClick(sender As Object, e As MouseEventArgs) _
        Handles NBdata.MouseDoubleClick
        If NBdata.Items.Count > 0 And NBdata.SelectedItems.Count > 0 Then
            Dim rowID As Integer = NBdata.SelectedItems(0).Text
            Dim arr As Array = ReadDataRow(MyCommands.ribosID, "balas", rowID)
            Dim ctrls As Control.ControlCollection = GroupBox40.Controls
            For i As Integer = 0 To UBound(arr)
                If Not IsNothing(ctrls("D" & i)) Then ctrls("D" & i).Text = arr(i)
            Next
            D1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' After saving a score row, the weighted average, NasumBalPlotKontr and the restriction
    ''' differences are recomputed from the refreshed list.
    ''' </summary>
    Private Sub NBCB3_Click(sender As Object, e As EventArgs) _
        Handles NBCB3.Click
        If D0.Text <> "" Then
            Dim data(3) As String
            Dim ctrls As Control.ControlCollection = GroupBox40.Controls
            For i As Integer = 0 To UBound(data)
                If Not IsNothing(ctrls("D" & i)) Then
                    data(i) = ctrls("D" & i).Text
                    ctrls("D" & i).Text = ""
                End If
            Next
            modifyDataRow(MyCommands.ribosID, "balas", data(0), data)
            data_to_listview_control(NBdata, "balas")
            vid_nasumo_balas()
            NasumBalPlotKontr()
            aprib_plotu_skirt()

        End If
    End Sub
    ''' <summary>
    ''' Computes the area-weighted mean score: column 2 is the score, column 3 its area; e.g. 40 on
    ''' 2.0 and 30 on 1.0 give 110 / 3 = 36.7 after rounding to one decimal.
    ''' </summary>
    Private Sub vid_nasumo_balas()
        Dim n_bala_daugyba As Single
        Dim plotas As Single
        For Each Lvitem As ListViewItem In NBdata.Items
            ' Rows missing either number are left out of both sums, so they affect neither weight
            ' nor total.
            If IsNumeric(Lvitem.SubItems(2).Text) And IsNumeric(Lvitem.SubItems(3).Text) Then
                plotas += CSng(Lvitem.SubItems(3).Text)
                n_bala_daugyba += CSng(Lvitem.SubItems(2).Text) * CSng(Lvitem.SubItems(3).Text)
            End If
        Next
        ' With zero total area NB is left unchanged, avoiding a division by zero.
        If plotas > 0 Then
            NB.Text = Math.Round(CDbl(n_bala_daugyba / plotas), 1)
        End If
    End Sub
    ''' <summary>
    ''' Refused while a score row is being edited; otherwise removes the selected row and recomputes
    ''' the average and NasumBalPlotKontr.
    ''' </summary>
    Private Sub IštrintiToolStripMenuItem5_Click(sender As Object, e As EventArgs) _
        Handles IštrintiToolStripMenuItem5.Click
        If D0.Text <> "" Then
            MsgBox("Našumo balo duomenys redaguojami, ištrinti negalima!", vbOKOnly, "Klaida!")
            Exit Sub
        End If
        If NBdata.Items.Count > 0 And NBdata.SelectedItems.Count > 0 Then
            Dim rowID As Integer = NBdata.SelectedItems(0).Text
            deleteDataRow(MyCommands.ribosID, "balas", rowID)
            data_to_listview_control(NBdata, "balas")
            vid_nasumo_balas()
            NasumBalPlotKontr()
        End If
    End Sub
    ''' <summary>
    ''' Adds an empty four-field score row for later editing.
    ''' </summary>
    Private Sub PridėtiToolStripMenuItem5_Click(sender As Object, e As EventArgs) _
        Handles PridėtiToolStripMenuItem5.Click
        Dim data(3) As String
        addDataRow(MyCommands.ribosID, "balas", data)
        data_to_listview_control(NBdata, "balas")
    End Sub

#End Region
End Class

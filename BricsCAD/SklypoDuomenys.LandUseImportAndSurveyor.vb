' Supports a form for land-parcel data: it totals land-use areas from hatches in the drawing,
' derives figures from entered numbers, builds surveyor or company requisites text, and keeps
' saved requisites variants and owner rows. Area import clips each hatch on a configured layer
' against the boundary polyline and adds the result to a total chosen by the hatch's linetype.
' Requisites text is built from the I-numbered controls, and those same controls are loaded from
' and saved to the imones_veiklos dataset table. Owner rows are read and written through
' XrecordValdymas against the boundary polyline MyCommands.ribosID. That ID must therefore be set
' before area import or any owner handler runs.
Imports ClipperLib
Imports Bricscad.EditorInput

Imports Bricscad.Windows
Imports Bricscad.ApplicationServices

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills R54, R55 and R56 from a total in NVK51, amounts in NVK42 and NVK44, and a factor in
    ''' NVK49. For example, NVK51=100, NVK42=30, NVK49=1.5 and NVK44 empty give naud1=45, sum1=55
    ''' and naud2=0, so R54="55", R55="45" and R56 is cleared.
    ''' </summary>
    Private Sub NV12_KD_Click(sender As Object, e As EventArgs)
        ' Both NVK51 and NVK49 are checked. NVK49 must hold a number, because CDbl is applied to it
        ' directly.
        If IsNumeric(NVK51.Text) AndAlso IsNumeric(NVK49.Text) Then
            Dim naud0 As Integer = CInt(NVK51.Text)
            Dim sum1 As Integer
            Dim KD As Double = CDbl(NVK49.Text)
            Dim naud1 As Integer
            Dim naud2 As Integer
            ' If NVK42 or NVK44 is not numeric, naud1 or naud2 stays 0, and its result field is
            ' cleared further down.
            If IsNumeric(NVK42.Text) Then
                ' Math.Round with no mode rounds halves to even, so 2.5 becomes 2 and 3.5 becomes
                ' 4, before the value is stored as an Integer.
                naud1 = Math.Round(CSng(NVK42.Text) * KD)
            End If
            If IsNumeric(NVK44.Text) Then
                naud2 = Math.Round(CSng(NVK44.Text) * KD)
            End If
            ' sum1 is 0 or negative when the scaled amount reaches the total; R54 is then left
            ' empty rather than showing the number.
            sum1 = naud0 - naud1
            If sum1 > 0 Then
                R54.Text = sum1.ToString
            Else
                R54.Text = ""
            End If
            If naud1 > 0 Then
                R55.Text = naud1.ToString
            Else
                R55.Text = ""
            End If
            If naud2 > 0 Then
                R56.Text = naud2.ToString
            Else
                R56.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes to isTXT only the S4, R6, G4 or G6 box that has focus; if none of them has focus,
    ''' nothing is filled.
    ''' </summary>
    Private Sub IšTEXTToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If S4.Focused Then
            AcadObjektuValdymas.isTXT(S4, Me)
        End If
        If R6.Focused Then
            AcadObjektuValdymas.isTXT(R6, Me)
        End If
        If G4.Focused Then
            AcadObjektuValdymas.isTXT(G4, Me)
        End If
        If G6.Focused Then
            AcadObjektuValdymas.isTXT(G6, Me)
        End If
    End Sub

    ''' <summary>
    ''' Same focus dispatch as the TEXT menu item, but calls isATTRIB.
    ''' </summary>
    Private Sub IšATTRIBToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If S4.Focused Then
            AcadObjektuValdymas.isATTRIB(S4, Me)
        End If
        If R6.Focused Then
            AcadObjektuValdymas.isATTRIB(R6, Me)
        End If
        If G4.Focused Then
            AcadObjektuValdymas.isATTRIB(G4, Me)
        End If
        If G6.Focused Then
            AcadObjektuValdymas.isATTRIB(G6, Me)
        End If

    End Sub

    ''' <summary>
    ''' For every hatch on the land-use layer, finds the area of the hatch that lies inside the
    ''' parcel boundary and adds it to one of eleven land-use totals. The totals are then written to
    ''' the matching text boxes as whole numbers.
    ''' </summary>
    Private Sub EKSP_IN_Click(sender As Object, e As EventArgs)
        Dim doc As Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim db As Teigha.DatabaseServices.Database = doc.Database
        Dim ed As Bricscad.EditorInput.Editor = doc.Editor
        Dim ariama_plotas As Double
        Dim pievu_plotas As Double
        Dim sodu_plotas As Double
        Dim uzstatyta_plotas As Double
        Dim keliu_plotas As Double
        Dim miskas_plotas As Double
        Dim vandenys_plotas As Double
        Dim zeldiniai_plotas As Double
        Dim pelkes_plotas As Double
        Dim pazeista_plotas As Double
        Dim nenaudojama_plotas As Double
        ' These fields are emptied first, so they stay empty when the drawing has no matching
        ' hatches or every total comes out as zero.
        ariama.Text = ""
        pievos.Text = ""
        sodai.Text = ""
        uzstatyta.Text = ""
        keliai.Text = ""
        miskas.Text = ""
        vandenys.Text = ""
        zeldiniai.Text = ""
        pelkes.Text = ""
        pazeista.Text = ""
        nenaudojama.Text = ""
        Using AcTrans As Teigha.DatabaseServices.Transaction = db.TransactionManager.StartTransaction()
            ' The layer name comes from settings record 18, so the import follows whatever layer
            ' is configured there.
            Dim eksplo_sluoksnis As String = MyCommands.ZKadaDB.nustatymai.FindByID(18).Layer

            ' A two-entry filter that selects entities of type Hatch on that layer only; SelectAll
            ' searches the whole drawing without asking the user to pick.
            Dim filterlist(1) As Teigha.DatabaseServices.TypedValue
            filterlist.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.Start, "Hatch"), 0)
            filterlist.SetValue(New Teigha.DatabaseServices.TypedValue(Teigha.DatabaseServices.DxfCode.LayerName, eksplo_sluoksnis), 1)
            Dim SelFilter As SelectionFilter = New SelectionFilter(filterlist)
            Dim Ribos_Pl As Teigha.DatabaseServices.Polyline = AcTrans.GetObject(MyCommands.ribosID, Teigha.DatabaseServices.OpenMode.ForRead)
            Dim Selection As Bricscad.EditorInput.PromptSelectionResult = ed.SelectAll(SelFilter)
            If Selection.Status = PromptStatus.OK Then
                For Each ObjID As Bricscad.EditorInput.SelectedObject In Selection.Value
                    Dim Hatch_H As Teigha.DatabaseServices.Hatch = AcTrans.GetObject(ObjID.ObjectId, Teigha.DatabaseServices.OpenMode.ForRead)
                    ' The path lists and the Clipper object are created again for each hatch, so
                    ' the boundary paths are added anew every time and no clip result carries over
                    ' to the next hatch.
                    Dim pc As List(Of IntPoint) = New List(Of IntPoint)()
                    Dim cc As List(Of IntPoint) = New List(Of IntPoint)()
                    Dim PC1 As Clipper = New Clipper(0)
                    For z = 0 To Ribos_Pl.NumberOfVertices - 1
                        Dim B_Coord As Teigha.Geometry.Point2d = Ribos_Pl.GetPoint2dAt(z)
                        ' Clipper works on integer coordinates, so each coordinate is multiplied
                        ' by 10000 and truncated, keeping 0.0001 drawing units; for example,
                        ' X=12.345678 becomes 123456. Only vertex positions are read, so an arc
                        ' segment counts as the straight chord between its end vertices.
                        pc.Add(New IntPoint(Fix(B_Coord.X * 10000), Fix(B_Coord.Y * 10000)))
                    Next
                    ' The boundary is a closed subject path; the hatch loops are added later as
                    ' clip paths.
                    PC1.AddPath(pc, PolyType.ptSubject, True)
                    Dim sklID As Teigha.DatabaseServices.ObjectId = Nothing
                    ' Each polyline in RibuIsiterpusiuID is added as a further closed subject
                    ' path. With the even-odd filling that the two-argument Execute uses, such a
                    ' path lying inside the boundary becomes a hole in the subject, so hatch area
                    ' inside it is not counted.
                    For Each sklID In MyCommands.RibuIsiterpusiuID
                        Dim trkl_pl As New List(Of IntPoint)
                        Dim trkl As Teigha.DatabaseServices.Polyline = AcTrans.GetObject(sklID, Teigha.DatabaseServices.OpenMode.ForRead)
                        ' When PlotasXY gives a positive value for the polyline's vertices, the
                        ' polyline is opened for write and reversed. This changes the drawing
                        ' object itself and is saved by the Commit below.
                        If funkcijos.PlotasXY(XrecordValdymas.PolylineVertexToArray(trkl.ObjectId)) > 0 Then
                            trkl.UpgradeOpen()
                            trkl.ReverseCurve()
                        End If
                        For z = 0 To trkl.NumberOfVertices - 1
                            Dim B_Coord As Teigha.Geometry.Point2d = trkl.GetPoint2dAt(z)
                            trkl_pl.Add(New IntPoint(Fix(B_Coord.X * 10000), Fix(B_Coord.Y * 10000)))
                        Next
                        PC1.AddPath(trkl_pl, PolyType.ptSubject, True)
                    Next


                    ' Every loop of the hatch becomes a closed clip path. The loop is turned into
                    ' points by hloop_points2d and scaled in the same way as the boundary.
                    For loopas = 0 To Hatch_H.NumberOfLoops - 1
                        Dim aLoop As Teigha.DatabaseServices.HatchLoop = Hatch_H.GetLoopAt(loopas)
                        cc.Clear()
                        Dim bound_pts() As Teigha.Geometry.Point2d = AcadObjektuValdymas.hloop_points2d(aLoop, 0.01, False)
                        For Each B_Coord In bound_pts
                            cc.Add(New IntPoint(Fix(B_Coord.X * 10000), Fix(B_Coord.Y * 10000)))
                        Next
                        PC1.AddPath(cc, PolyType.ptClip, True)
                    Next

                    Dim PC_Paths As PolyTree = New PolyTree()
                    ' The intersection keeps only the parts of the hatch that fall inside the
                    ' subject region, and returns them as a tree of outer contours and holes.
                    PC1.Execute(ClipType.ctIntersection, PC_Paths)
                    Dim plota As Double = 0
                    ' GetFirst and GetNext visit every node of the tree, holes included. Outer
                    ' contours add their area and holes subtract it; for example, an outer part of
                    ' 100 with a hole of 20 adds 80.
                    Dim pf As PolyNode = PC_Paths.GetFirst()
                    While Not IsNothing(pf)
                        Dim HPloop As List(Of IntPoint) = pf.Contour
                        ' A temporary polyline that is never added to the database; it is built
                        ' only to read Area and is disposed at End Using.
                        Using p_line As New Teigha.DatabaseServices.Polyline
                        For i = 0 To HPloop.Count - 1
                            ' Dividing by 10000 returns the coordinates to drawing units, so Area
                            ' is in squared drawing units.
                            p_line.AddVertexAt(i, New Teigha.Geometry.Point2d(HPloop(i).X / 10000, HPloop(i).Y / 10000), 0, 0, 0)
                        Next
                        If pf.IsOpen = False Then
                            p_line.Closed = True
                        End If
                        If pf.IsHole Then
                            plota -= p_line.Area
                        Else
                            plota += p_line.Area
                        End If
                        End Using

                        pf = pf.GetNext()
                    End While

                    ' The land-use class is chosen by the exact linetype name of the hatch. A
                    ' hatch whose linetype matches none of these names adds nothing to any total.
                    Select Case Hatch_H.Linetype
                        Case "ZKadaEkspl_ariama"
                            ariama_plotas += plota
                        Case "ZKadaEkspl_pievos"
                            pievu_plotas += plota
                        Case "ZKadaEkspl_sodai"
                            sodu_plotas += plota
                        Case "ZKadaEkspl_uzstatyta"
                            uzstatyta_plotas += plota
                        Case "ZKadaEkspl_keliai"
                            keliu_plotas += plota
                        Case "ZKadaEkspl_miskas"
                            miskas_plotas += plota
                        Case "ZKadaEkspl_vandenys"
                            vandenys_plotas += plota
                        Case "ZKadaEkspl_zeldiniai"
                            zeldiniai_plotas += plota
                        Case "ZKadaEkspl_pelkes"
                            pelkes_plotas += plota
                        Case "ZKadaEkspl_pazeista"
                            pazeista_plotas += plota
                        Case "ZKadaEkspl_nenaudojama"
                            nenaudojama_plotas += plota
                    End Select
                Next

            Else
                ' Shown when the selection does not succeed, which includes the case where no
                ' hatch lies on the layer.
                MsgBox("Brėžinyje nėra naudmenų plotų." & vbLf & "Duomenys neįkelti!", vbOKOnly, "Pranešimas")
            End If
            ' The commit saves any polyline reversals made above, even though the areas themselves
            ' are only read.
            AcTrans.Commit()
        End Using
        ' When at least one total is positive, all area fields and their paired R42–R52 fields are
        ' cleared. The R fields are therefore reset only when new area data has been found.
        If ariama_plotas > 0 Or pievu_plotas > 0 Or sodu_plotas > 0 Or uzstatyta_plotas > 0 Or keliu_plotas > 0 Or miskas_plotas > 0 Or vandenys_plotas > 0 Or zeldiniai_plotas > 0 Or pelkes_plotas > 0 Or pazeista_plotas > 0 Or nenaudojama_plotas > 0 Then
            ariama.Text = ""
            R42.Text = ""
            pievos.Text = ""
            R43.Text = ""
            sodai.Text = ""
            R44.Text = ""
            uzstatyta.Text = ""
            R45.Text = ""
            keliai.Text = ""
            R46.Text = ""
            miskas.Text = ""
            R47.Text = ""
            vandenys.Text = ""
            R48.Text = ""
            zeldiniai.Text = ""
            R49.Text = ""
            pelkes.Text = ""
            R50.Text = ""
            pazeista.Text = ""
            R51.Text = ""
            nenaudojama.Text = ""
            R52.Text = ""
        End If
        ' CInt rounds to the nearest whole number, with halves going to even, so 12.5 becomes 12.
        ' Only positive totals are written; the other fields stay empty.
        If ariama_plotas > 0 Then ariama.Text = CInt(ariama_plotas).ToString
        If pievu_plotas > 0 Then pievos.Text = CInt(pievu_plotas).ToString
        If sodu_plotas > 0 Then sodai.Text = CInt(sodu_plotas).ToString
        If uzstatyta_plotas > 0 Then uzstatyta.Text = CInt(uzstatyta_plotas).ToString
        If keliu_plotas > 0 Then keliai.Text = CInt(keliu_plotas).ToString
        If miskas_plotas > 0 Then miskas.Text = CInt(miskas_plotas).ToString
        If vandenys_plotas > 0 Then vandenys.Text = CInt(vandenys_plotas).ToString
        If zeldiniai_plotas > 0 Then zeldiniai.Text = CInt(zeldiniai_plotas).ToString
        If pelkes_plotas > 0 Then pelkes.Text = CInt(pelkes_plotas).ToString
        If pazeista_plotas > 0 Then pazeista.Text = CInt(pazeista_plotas).ToString
        If nenaudojama_plotas > 0 Then nenaudojama.Text = CInt(nenaudojama_plotas).ToString
    End Sub

    ''' <summary>
    ''' Stores the check state as the letter T when checked and N when unchecked.
    ''' </summary>
    Private Sub BudasNepildomas_CheckedChanged(sender As Object, e As EventArgs)
        If BudasNepildomas.Checked Then
            R38.Text = "T"
        Else
            R38.Text = "N"
        End If
    End Sub

    Private Sub SavivaldybeBindingSource_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        clear_kad_kmmsb()
    End Sub

    ''' <summary>
    ''' Builds two lines of MText joined by the \P paragraph code. The first line holds the company
    ''' name or the surveyor, and the second holds the address and contacts. When
    ''' SriftoDydisVienodas is False, each line is wrapped in a height group. For example, I1
    ''' checked, SuKodais True, I2="A", I4="1", I5="B" and the other fields empty give "{\H2.5;A,
    ''' įm. k. 1\P}{\H2.0;B}".
    ''' </summary>
    Public Function VeiklosRekvizitai(SuKodais As Boolean, ImoneSuMatininku As Boolean, SriftoDydisVienodas As Boolean) As String
        Dim veiklos_rekvizitai As String = ""
        ' When I1 is checked, the company fields I2 and I4–I7 are used, plus I10 and I12 if
        ' ImoneSuMatininku is set. Otherwise the surveyor fields I10, I12–I16 are used.
        If I1.Checked Then
            If SriftoDydisVienodas = False Then
                veiklos_rekvizitai = "{\H2.5;"
            End If
            If I2.Text.Length > 0 Then veiklos_rekvizitai &= "" & I2.Text
            If I4.Text.Length > 0 And SuKodais = True Then veiklos_rekvizitai &= ", įm. k. " & I4.Text
            veiklos_rekvizitai &= "\P"
            If SriftoDydisVienodas = False Then
                veiklos_rekvizitai &= "}{\H2.0;"
            End If
            If I5.Text.Length > 0 Then veiklos_rekvizitai &= "" & I5.Text
            If I6.Text.Length > 0 Then veiklos_rekvizitai &= ", el. p. " & I6.Text
            If I7.Text.Length > 0 Then veiklos_rekvizitai &= ", tel. " & I7.Text
            If ImoneSuMatininku = True Then
                If I10.Text.Length > 0 Then veiklos_rekvizitai &= ", matininkas " & I10.Text
                If I12.Text.Length > 0 Then veiklos_rekvizitai &= ", kvalifikacijos pažymėjimo Nr. " & I12.Text
            End If
            If SriftoDydisVienodas = False Then
                veiklos_rekvizitai &= "}"
            End If
        Else
            If SriftoDydisVienodas = False Then
                veiklos_rekvizitai = "{\H2.5;"
            End If
            If I10.Text.Length > 0 Then veiklos_rekvizitai &= "" & I10.Text
            If SuKodais = True Then
                If I12.Text.Length > 0 Then veiklos_rekvizitai &= ", kvalifikacijos pažymėjimo Nr. " & I12.Text
                If I13.Text.Length > 0 Then veiklos_rekvizitai &= ", individualios veiklos pažymos Nr. " & I13.Text
                ' The prefix goes in front of everything built so far, so with differing font
                ' sizes it lands before the "{\H2.5;" group and is drawn outside that height
                ' setting.
                veiklos_rekvizitai = "Matininkas " & veiklos_rekvizitai
            End If
            veiklos_rekvizitai &= "\P"
            If SriftoDydisVienodas = False Then
                veiklos_rekvizitai &= "}{\H2.0;"
            End If
            If I14.Text.Length > 0 Then veiklos_rekvizitai &= "" & I14.Text
            If I15.Text.Length > 0 Then veiklos_rekvizitai &= ", el. p. " & I15.Text
            If I16.Text.Length > 0 Then veiklos_rekvizitai &= ", tel. " & I16.Text
            If SriftoDydisVienodas = False Then
                veiklos_rekvizitai &= "}"
            End If
        End If

        Return veiklos_rekvizitai
    End Function
    ''' <summary>
    ''' Like VeiklosRekvizitai, but the height groups are always added and the text runs to three
    ''' lines: the name line, the address followed by ",\P", then e-mail and phone. Each group ends
    ''' with \P before its closing brace, so the result ends with a paragraph break.
    ''' </summary>
    Public Function VeiklosRekvizitai_ZSP() As String
        Dim veiklos_rekvizitai As String = ""
        If I1.Checked Then
            veiklos_rekvizitai = "{\H2.5;"
            If I2.Text.Length > 0 Then veiklos_rekvizitai &= "" & I2.Text
            If I4.Text.Length > 0 Then veiklos_rekvizitai &= ", įm. k. " & I4.Text
            veiklos_rekvizitai &= "\P}"
            veiklos_rekvizitai &= "{\H2.0;"
            If I5.Text.Length > 0 Then veiklos_rekvizitai &= "" & I5.Text & ",\P"
            If I6.Text.Length > 0 Then veiklos_rekvizitai &= "el. p. " & I6.Text
            If I7.Text.Length > 0 Then veiklos_rekvizitai &= ", tel. " & I7.Text
            veiklos_rekvizitai &= "\P}"
        Else
            veiklos_rekvizitai = "{\H2.5;"
            If I10.Text.Length > 0 Then veiklos_rekvizitai &= "" & I10.Text
            If I13.Text.Length > 0 Then veiklos_rekvizitai &= ", individualios veiklos pažymos Nr. " & I13.Text
            veiklos_rekvizitai &= "\P}"
            veiklos_rekvizitai &= "{\H2.0;"
            If I14.Text.Length > 0 Then veiklos_rekvizitai &= "" & I14.Text & ",\P"
            If I15.Text.Length > 0 Then veiklos_rekvizitai &= "el. p. " & I15.Text
            If I16.Text.Length > 0 Then veiklos_rekvizitai &= ", tel. " & I16.Text
            veiklos_rekvizitai &= "\P}"
        End If

        Return veiklos_rekvizitai
    End Function
    ''' <summary>
    ''' Builds plain one-line text with no MText codes. PilnasVariantas chooses between the full
    ''' form (I10, I12, and e-mail and phone from I15 and I16) and the short form (I11 after
    ''' "matininko "). In company mode the text starts with I3.
    ''' </summary>
    Public Function KadastroDuomenisNustate(PilnasVariantas As Boolean) As String
        Dim KadDuomenysNustate As String = ""
        If I1.Checked Then
            If I3.Text.Length > 0 Then KadDuomenysNustate = I3.Text
            If PilnasVariantas Then
                If I10.Text.Length > 0 Then KadDuomenysNustate &= " matininkas " & I10.Text
                If I12.Text.Length > 0 Then KadDuomenysNustate &= ", kvalifikacijos pažymėjimo Nr. " & I12.Text
                If I15.Text.Length > 0 Then KadDuomenysNustate &= ", el. p. " & I15.Text
                If I16.Text.Length > 0 Then KadDuomenysNustate &= ", tel. " & I16.Text
            Else
                If I11.Text.Length > 0 Then KadDuomenysNustate &= " matininko " & I11.Text
            End If
        Else
            If PilnasVariantas Then
                KadDuomenysNustate = "matininkas "
                If I10.Text.Length > 0 Then KadDuomenysNustate &= "" & I10.Text
                If I12.Text.Length > 0 Then KadDuomenysNustate &= ", kvalifikacijos pažymėjimo Nr. " & I12.Text
                If I15.Text.Length > 0 Then KadDuomenysNustate &= ", el. p. " & I15.Text
                If I16.Text.Length > 0 Then KadDuomenysNustate &= ", tel. " & I16.Text
            Else
                KadDuomenysNustate = "matininko "
                If I11.Text.Length > 0 Then KadDuomenysNustate &= "" & I11.Text
            End If
        End If
        Return KadDuomenysNustate
    End Function

    ''' <summary>
    ''' Loading a saved variant: when the selected ID is above 0, text fields I2–I18 in the three
    ''' group boxes are cleared, and then filled from the matching row. Field Ii takes column i+1,
    ''' so I2 reads column 3. A name not found in a group box is skipped there.
    ''' </summary>
    Private Sub I0_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim indx As Integer = CInt(I0.SelectedValue)
        If indx > 0 Then
            Dim gb1 As Control.ControlCollection = GB_Mat1.Controls
            Dim gb2 As Control.ControlCollection = GB_Mat2.Controls
            Dim gb3 As Control.ControlCollection = GB_Mat3.Controls
            I1.Checked = True
            ' Clearing first means that a column holding DBNull in the row leaves its field empty
            ' instead of keeping the previous variant's value.
            For i As Integer = 1 To 18
                If i = 1 Then
                    I1.Checked = True
                Else
                    If Not IsNothing(gb1("I" & i.ToString)) Then gb1("I" & i.ToString).Text = ""
                    If Not IsNothing(gb2("I" & i.ToString)) Then gb2("I" & i.ToString).Text = ""
                    If Not IsNothing(gb3("I" & i.ToString)) Then gb3("I" & i.ToString).Text = ""
                End If

            Next
            Dim teksto_reiksme As Object
            Dim imoneID As ZKada_DbDataSet.imones_veiklosRow = Zkada_dbDataSet.imones_veiklos.FindByID(indx)
            For i As Integer = 1 To 18
                teksto_reiksme = imoneID(i + 1)
                If Not IsDBNull(teksto_reiksme) Then
                    If i = 1 Then
                        ' The check box is set from the typed Veikiama_kaip_imone property of the
                        ' row, not by text, but only when column 2 is not DBNull.
                        I1.Checked = imoneID.Veikiama_kaip_imone
                    Else
                        If Not IsNothing(gb1("I" & i.ToString)) Then gb1("I" & i.ToString).Text = imoneID.Item(i + 1)
                        If Not IsNothing(gb2("I" & i.ToString)) Then gb2("I" & i.ToString).Text = imoneID.Item(i + 1)
                        If Not IsNothing(gb3("I" & i.ToString)) Then gb3("I" & i.ToString).Text = imoneID.Item(i + 1)
                    End If
                End If

            Next
        End If


    End Sub

    Private Sub I0_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Return And I0.FindStringExact(I0.Text) = -1 And I0.Text.Length > 0 Then
            If MsgBox("Ar įsiminti naują duomens variantą " & I0.Text & "?", vbYesNo, "Galimi duomenų variantai") = vbYes Then
                Dim gb1 As Control.ControlCollection = GB_Mat1.Controls
                Dim gb2 As Control.ControlCollection = GB_Mat2.Controls
                Dim gb3 As Control.ControlCollection = GB_Mat3.Controls
                Dim newrow1 As ZKada_DbDataSet.imones_veiklosRow = Zkada_dbDataSet.imones_veiklos.Newimones_veiklosRow
                Dim pas_vardas As String = I0.Text
                newrow1.Pasirinkimo_pavadinimas = pas_vardas
                For i As Integer = 1 To 18
                    If i = 1 Then
                        newrow1.Veikiama_kaip_imone = I1.Checked
                    Else
                        If Not IsNothing(gb1("I" & i.ToString)) Then newrow1.Item(i + 1) = gb1("I" & i.ToString).Text
                        If Not IsNothing(gb2("I" & i.ToString)) Then newrow1.Item(i + 1) = gb2("I" & i.ToString).Text
                        If Not IsNothing(gb3("I" & i.ToString)) Then newrow1.Item(i + 1) = gb3("I" & i.ToString).Text
                    End If

                Next
                ' The row is added to the in-memory table; this handler does not call the table
                ' adapter.
                Zkada_dbDataSet.imones_veiklos.Addimones_veiklosRow(newrow1)
                ' Selects the new name in the combo box, which also triggers the load handler;
                ' FindStringExact gives -1 if the name is not in the list, and that clears the
                ' selection.
                Dim indx As Integer = I0.FindStringExact(pas_vardas)
                I0.SelectedIndex = indx
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing Delete removes the selected variant after confirmation, and Update writes the
    ''' deletion to the database through the table adapter.
    ''' </summary>
    Private Sub I0_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Dim indx As Integer = CInt(I0.SelectedValue)
            If indx > 0 Then
                If MsgBox("Ar ištrinti duomens variantą " & Zkada_dbDataSet.imones_veiklos.FindByID(indx).Pasirinkimo_pavadinimas & "?", vbYesNo, "Galimi duomenų variantai") = vbYes Then
                    Zkada_dbDataSet.imones_veiklos.FindByID(indx).Delete()
                    Imones_veiklosTableAdapter.Update(Zkada_dbDataSet.imones_veiklos)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletion is refused while S0 has text, because S0 is filled while an owner row is being
    ''' edited. Otherwise the row whose ID is the first column of the selected list item is removed
    ''' from the boundary's "savininkas" data, and the list and the neighbour owner addresses are
    ''' rebuilt.
    ''' </summary>
    Private Sub IštrintiToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If S0.Text.Length > 0 Then
            MsgBox("Savininkų duomenys redaguojami, ištrinti negalima!", vbCritical, Title:="Klaida!")
            Exit Sub
        End If
        If SDATA.Items.Count > 0 And SDATA.SelectedItems.Count > 0 Then
            Dim id As Integer = CInt(SDATA.SelectedItems(0).Text)
            XrecordValdymas.deleteDataRow(MyCommands.ribosID, "savininkas", id)

            funkcijos.data_to_listview_control(SDATA, "savininkas")
            GretimybiuSavininkaiAdresai()
        End If

    End Sub

    ''' <summary>
    ''' v(22) holds 23 elements, all Nothing, so this adds a blank owner row with 23 fields to the
    ''' boundary's data and refreshes the list.
    ''' </summary>
    Private Sub PridėtiToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        Dim v(22) As String
        XrecordValdymas.addDataRow(MyCommands.ribosID, "savininkas", v)

        funkcijos.data_to_listview_control(SDATA, "savininkas")
    End Sub

    ''' <summary>
    ''' Saves the owner row being edited; S0 holds its ID, so the handler does nothing while S0 is
    ''' empty. Fields S0–S22 are read from the three group boxes into v by index and cleared as they
    ''' are read. Clearing S0 here ends edit mode, which lets deletion work again.
    ''' </summary>
    Private Sub SCB1_Click(sender As Object, e As EventArgs)
        If S0.Text <> "" Then
            Dim v(22) As String
            Dim gb As Control.ControlCollection = GroupBox2.Controls
            Dim gb1 As Control.ControlCollection = GroupBox5.Controls
            Dim gb2 As Control.ControlCollection = GroupBox6.Controls
            For i As Integer = 0 To UBound(v)
                If Not IsNothing(gb("S" & CStr(i))) Then
                    v(i) = gb("S" & CStr(i)).Text
                    gb("S" & CStr(i)).Text = ""
                End If
                If Not IsNothing(gb1("S" & CStr(i))) Then
                    v(i) = gb1("S" & CStr(i)).Text
                    gb1("S" & CStr(i)).Text = ""
                End If
                If Not IsNothing(gb2("S" & CStr(i))) Then
                    v(i) = gb2("S" & CStr(i)).Text
                    gb2("S" & CStr(i)).Text = ""
                End If
            Next

            ' v(0) was read from S0 before it was cleared, so it still holds the row ID. CInt
            ' fails if that text is not a number.
            XrecordValdymas.modifyDataRow(MyCommands.ribosID, "savininkas", CInt(v(0)), v)
            ' After the save, the owner list and the three lists that depend on owner data are
            ' rebuilt so they show the changed row.
            funkcijos.data_to_listview_control(SDATA, "savininkas")
            GretimybiuSavininkaiAdresai()
            GalimiUzsakovai()
            SavininkuGyvVietAdresai()
        End If
    End Sub

End Class

' These Windows Forms handlers fill the form's fields from arithmetic on other fields, from
' drawing entities and from stored presets, and build requisites text from those fields. The area
' and price handlers read numeric text boxes, compute differences and products, and write rounded
' results back. EKSP_IN intersects each hatch on a configured layer with the boundary polyline
' ribosID (with the polylines in RibuIsiterpusiuID added as extra subjects) using Clipper, and
' sums the areas per hatch linetype. The preset handlers map the I-numbered fields to columns of
' imones_veiklos rows by number. The owner menu items edit the "savininkas" Xrecord rows under
' ribosID and refresh SDATA, so ribosID must be set before these handlers run.
Imports System.Data.OleDb
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports ClipperLib
Imports ZKADA.XrecordValdymas
Imports ZKADA.AcadObjektuValdymas
Imports ZKADA.funkcijos
Imports ZKADA.MyCommands
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports ClipperDemo

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

#Region "Naujo kadastro duomenys"
    Private Sub NV12in9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NV12in9.Click
        ' Nothing changes unless both inputs are numeric. Example: NVM202 "1500.5" and NVM209
        ' "1200.25" give NVK44 "300.25" and NVK43 "1200.25". The output has two decimals and no
        ' digit grouping because the last FormatNumber argument is TriState.False.
        If IsNumeric(NVM202.Text) And IsNumeric(NVM209.Text) Then
            Dim Bendras_plotas As Single = NVM202.Text
            Dim zemes_plotas As Single = NVM209.Text
            Dim LSR_plotas As Single = Bendras_plotas - zemes_plotas
            NVK44.Text = FormatNumber(LSR_plotas, 2, TriState.True, TriState.UseDefault, TriState.False)
            NVK43.Text = FormatNumber(zemes_plotas, 2, TriState.True, TriState.UseDefault, TriState.False)
            ' Recalculation runs only after both outputs are written, so it sees the new values.
            NVK_perskaiciuok()
        End If
    End Sub
    ''' <summary>
    ''' The two accumulators start at 0, so a non-numeric NVK42 or NVK44 leaves its product at 0. In
    ''' that case the matching output box is blanked, and R54 receives the whole NVK51 value.
    ''' </summary>
    Private Sub NV12_KD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NV12_KD.Click
        Dim PPP_KD_99 As Integer
        Dim LSR_KD_99 As Integer
        If IsNumeric(NVK51.Text) And IsNumeric(NVK49.Text) Then
            Dim Nekilnojamojo_kaina As Integer = NVK51.Text
            Dim LSR_KD_30 As Integer
            Dim Kaina_koef As Double = NVK49.Text
            If IsNumeric(NVK42.Text) Then
                ' Math.Round with no mode rounds halves to even, so 2.5 becomes 2 and 3.5 becomes
                ' 4. Example: NVK42 1000 × NVK49 12.5 = 12500.
                PPP_KD_99 = Math.Round(CSng(NVK42.Text) * Kaina_koef, 0)
            End If
            If IsNumeric(NVK44.Text) Then
                LSR_KD_99 = Math.Round(CSng(NVK44.Text) * Kaina_koef, 0)
            End If
            ' Example: NVK51 50000 minus 12500 gives R54 "37500". A result of zero or less leaves
            ' R54 empty instead of showing 0 or a negative number.
            LSR_KD_30 = Nekilnojamojo_kaina - PPP_KD_99
            If LSR_KD_30 > 0 Then
                R54.Text = LSR_KD_30.ToString
            Else
                R54.Text = ""
            End If

            If PPP_KD_99 > 0 Then
                R55.Text = PPP_KD_99.ToString
            Else
                R55.Text = ""
            End If

            If LSR_KD_99 > 0 Then
                R56.Text = LSR_KD_99.ToString
            Else
                R56.Text = ""
            End If
        End If
    End Sub
#End Region

#Region "Reikšmių įrašymas i TEXT DIMTEXT ARBA MTEXT elementus"
    Private Sub IšTEXTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        IšTEXTToolStripMenuItem.Click
        ' Only one control can hold focus, so at most one of these calls runs. If the focus is
        ' elsewhere, the click does nothing.
        If S4.Focused Then
            isTXT(S4, Me)
        End If
        If R6.Focused Then
            isTXT(R6, Me)
        End If
        If G4.Focused Then
            isTXT(G4, Me)
        End If
        If G6.Focused Then
            isTXT(G6, Me)
        End If

    End Sub

    Private Sub IšATTRIBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        IšATTRIBToolStripMenuItem.Click
        ' This follows the same focus rule as the TEXT handler but reads the value from a block
        ' attribute through isATTRIB.
        If S4.Focused Then
            isATTRIB(S4, Me)
        End If
        If R6.Focused Then
            isATTRIB(R6, Me)
        End If
        If G4.Focused Then
            isATTRIB(G4, Me)
        End If
        If G6.Focused Then
            isATTRIB(G6, Me)
        End If
    End Sub

#End Region

#Region "MEF teises ploto įrašymas"

    'Detalus teises plotų išskirstymas
    Private Sub EKSP_IN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EKSP_IN.Click
        ' For each hatch it builds a Clipper subject from the boundary and the extra polylines,
        ' and clip paths from the hatch loops. It then keeps their intersection and adds the net
        ' area to one of eleven totals chosen by the hatch's linetype. The form fields are filled
        ' from those totals afterwards.
        Dim acDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database
        Dim acCurEd As Editor = acDoc.Editor
        Dim eksp_f As Double = 0
        Dim eksp_g As Double = 0
        Dim eksp_s As Double = 0
        Dim eksp_u As Double = 0
        Dim eksp_k As Double = 0
        Dim eksp_m As Double = 0
        Dim eksp_v As Double = 0
        Dim eksp_z As Double = 0
        Dim eksp_p As Double = 0
        Dim eksp_n As Double = 0
        Dim eksp_np As Double = 0
        ' The fields are cleared up front, so a drawing with no matching hatches leaves them empty
        ' rather than showing old values.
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

        Using ta As Transaction = acCurDb.TransactionManager.StartTransaction()
            ' The hatch layer name comes from the settings row with ID 18, so moving the hatches
            ' to another layer needs only a change to that setting.
            Dim sHatch_layer As String = ZKadaDB.nustatymai.FindByID(18).Layer
            Dim aTypes(1) As TypedValue
            ' Both filter entries must match, so a hatch on any other layer, or a non-hatch entity
            ' on this layer, is not selected.
            aTypes.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)
            aTypes.SetValue(New TypedValue(DxfCode.LayerName, sHatch_layer), 1)
            ' Assign the filter criteria to a SelectionFilter object
            Dim oSF As New SelectionFilter(aTypes)
            ' The boundary is opened once and reused for every hatch. ribosID must refer to a
            ' Polyline, or this assignment fails.
            Dim ribos_pl As Polyline = ta.GetObject(ribosID, OpenMode.ForRead)
            Dim PKPR As PromptSelectionResult = acCurEd.SelectAll(oSF)
            If PKPR.Status = PromptStatus.OK Then
                For Each acObjId As SelectedObject In PKPR.Value
                    Dim hPat As Hatch = ta.GetObject(acObjId.ObjectId, OpenMode.ForRead)
                    'Apibrėžiam polygoną
                    Dim subj As List(Of ClipperLib.IntPoint) = New List(Of ClipperLib.IntPoint)
                    Dim sholes As List(Of ClipperLib.IntPoint) = New List(Of ClipperLib.IntPoint)
                    ' A new Clipper is created for each hatch, so paths from the previous hatch
                    ' are not carried into this intersection.
                    Dim cPr As Clipper = New Clipper()
                    Dim result As PolyTree
                    ' Only the vertex positions are read and bulges are ignored, so arc segments
                    ' of the boundary enter Clipper as straight chords.
                    For i As Integer = 0 To ribos_pl.NumberOfVertices - 1
                        Dim pp As Point2d = ribos_pl.GetPoint2dAt(i)
                        ' Clipper works on integer coordinates, so each coordinate is scaled by
                        ' 10000 and truncated. Example: X 123.45678 becomes 1234567, which comes
                        ' back later as 123.4567. Resolution is 0.0001 drawing units.
                        subj.Add(New IntPoint(Microsoft.VisualBasic.Fix(pp.X * 10000), Microsoft.VisualBasic.Fix(pp.Y * 10000)))
                    Next

                    cPr.AddPath(subj, ClipperLib.PolyType.ptSubject, True)
                    'Jeigu yra rėžiu sąsajos, apibrėžiam poligonus, kurie reprezentuoja rėžiu sąsajas ribiniai ruožai "sholes"
                    For Each mObjID In RibuIsiterpusiuID
                        Dim ResultsId As ObjectId = mObjID
                        Dim vPololines As New List(Of ClipperLib.IntPoint)
                        Dim vPl As Polyline
                        vPl = ta.GetObject(ResultsId, OpenMode.ForRead)
                        'jeigu kontūras sudėtas prieš laikrodžio rodyklę - keičiam
                        If PlotasXY(PolylineVertexToArray(vPl.ObjectId)) > 0 Then
                            vPl.UpgradeOpen()
                            vPl.ReverseCurve()
                        End If
                        For i As Integer = 0 To vPl.NumberOfVertices - 1
                            Dim pp As Point2d = vPl.GetPoint2dAt(i)
                            vPololines.Add(New IntPoint(Microsoft.VisualBasic.Fix(pp.X * 10000), Microsoft.VisualBasic.Fix(pp.Y * 10000)))
                        Next
                        cPr.AddPath(vPololines, ClipperLib.PolyType.ptSubject, True)
                    Next
                    'Apibrėžiam Hatch kontūrus kaip Clipping polygonai
                    For i As Integer = 0 To hPat.NumberOfLoops - 1
                        Dim hPat_loop As HatchLoop = hPat.GetLoopAt(i)
                        sholes.Clear()
                        For Each g As Point2d In hloop_points2d(hPat_loop, 0.01, False)
                            sholes.Add(New IntPoint(Microsoft.VisualBasic.Fix(g.X * 10000), Microsoft.VisualBasic.Fix(g.Y * 10000)))
                        Next
                        cPr.AddPath(sholes, ClipperLib.PolyType.ptClip, True)
                    Next
                    result = New PolyTree()
                    ' The intersection leaves only the part of the hatch inside the subject
                    ' region, so hatch area outside the boundary is not counted.
                    cPr.Execute(ClipperLib.ClipType.ctIntersection, result)
                    Dim BendrasPlotas As Double = 0
                    ' GetFirst and GetNext walk every node of the PolyTree, holes included. That
                    ' is why each node's area is added or subtracted according to IsHole.
                    Dim Polyginas As PolyNode = result.GetFirst
                    Do While Not IsNothing(Polyginas)
                        Dim Contour As List(Of IntPoint) = Polyginas.Contour
                        ' This polyline is never added to the database and exists only to compute
                        ' Area. Using disposes it after each contour.
                        Using pl As Polyline = New Polyline
                        For s As Integer = 0 To Contour.Count - 1 Step 1
                            ' Dividing by 10000 returns the contour to drawing units, so Area
                            ' comes out in squared drawing units.
                            pl.AddVertexAt(s, New Point2d(Contour(s).X / 10000, Contour(s).Y / 10000), 0.0, 0.0, 0.0)
                        Next
                        If Polyginas.IsOpen = False Then
                            pl.Closed = True
                        End If
                        ' Area is positive whatever the direction, so the sign comes from IsHole.
                        ' Example: an outer contour of 100 with a hole of 20 nets 80.
                        If Polyginas.IsHole Then
                            BendrasPlotas = BendrasPlotas - pl.Area
                        Else
                            BendrasPlotas = BendrasPlotas + pl.Area
                        End If
                        End Using
                        Polyginas = Polyginas.GetNext
                    Loop
                    ' The hatch's own linetype name picks the total, so a hatch whose linetype is
                    ' ByLayer or any name not listed here adds to none of them.
                    Select Case hPat.Linetype
                        Case "ZKadaEkspl_ariama"
                            eksp_n = eksp_n + BendrasPlotas
                        Case "ZKadaEkspl_pievos"
                            eksp_u = eksp_u + BendrasPlotas
                        Case "ZKadaEkspl_sodai"
                            eksp_s = eksp_s + BendrasPlotas
                        Case "ZKadaEkspl_uzstatyta"
                            eksp_v = eksp_v + BendrasPlotas
                        Case "ZKadaEkspl_keliai"
                            eksp_m = eksp_m + BendrasPlotas
                        Case "ZKadaEkspl_miskas"
                            eksp_k = eksp_k + BendrasPlotas
                        Case "ZKadaEkspl_vandenys"
                            eksp_z = eksp_z + BendrasPlotas
                        Case "ZKadaEkspl_zeldiniai"
                            eksp_g = eksp_g + BendrasPlotas
                        Case "ZKadaEkspl_pelkes"
                            eksp_p = eksp_p + BendrasPlotas
                        Case "ZKadaEkspl_pazeista"
                            eksp_f = eksp_f + BendrasPlotas
                        Case "ZKadaEkspl_nenaudojama"
                            eksp_np = eksp_np + BendrasPlotas
                    End Select
                Next
            Else
                ' If the selection fails, all totals stay 0, so every field remains blank.
                MsgBox("Brėžinyje nėra naudmenų plotų." & vbLf & "Duomenys neįkelti!", , "Pranešimas")
            End If
            ' The commit is needed to keep any polylines reversed above.
            ta.Commit()
        End Using
        ' The R42–R52 boxes are cleared only when at least one total is positive. When nothing was
        ' measured, they keep their earlier values.
        If eksp_n > 0 Or eksp_u > 0 Or eksp_s > 0 Or eksp_m > 0 Or eksp_k > 0 Or eksp_v > 0 Or eksp_z > 0 Or
           eksp_g > 0 Or eksp_p > 0 Or eksp_f > 0 Or eksp_np > 0 Then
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
        If eksp_n > 0 Then
            ' CInt rounds halves to even, so 12.5 becomes 12 and 13.5 becomes 14. A total of zero
            ' or less leaves its field empty.
            ariama.Text = CInt(eksp_n).ToString
        End If
        If eksp_u > 0 Then
            pievos.Text = CInt(eksp_u).ToString
        End If
        If eksp_s > 0 Then
            sodai.Text = CInt(eksp_s).ToString
        End If
        If eksp_v > 0 Then
            uzstatyta.Text = CInt(eksp_v).ToString
        End If

        If eksp_m > 0 Then
            keliai.Text = CInt(eksp_m).ToString
        End If
        If eksp_k > 0 Then
            miskas.Text = CInt(eksp_k).ToString
        End If
        If eksp_z > 0 Then
            vandenys.Text = CInt(eksp_z).ToString
        End If

        If eksp_g > 0 Then
            zeldiniai.Text = CInt(eksp_g).ToString
        End If
        If eksp_p > 0 Then
            pelkes.Text = CInt(eksp_p).ToString
        End If
        If eksp_f > 0 Then
            pazeista.Text = CInt(eksp_f).ToString
        End If
        If eksp_np > 0 Then
            nenaudojama.Text = CInt(eksp_np).ToString
        End If

    End Sub
#End Region

    Private Sub BudasNepildomas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        BudasNepildomas.CheckedChanged
        If BudasNepildomas.Checked Then
            R38.Text = "T"
        Else
            R38.Text = "N"
        End If
    End Sub

    ''' <summary>
    ''' clear_kad_kmmsb runs on every position change, even with no current row (Position -1), so
    ''' dependent fields are emptied before the ward list is refiltered. Example: a current row with
    ''' ID 12 gives the filter "ID_savivaldybes = 12".
    ''' </summary>
    Private Sub SavivaldybeBindingSource_PositionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavivaldybeBindingSource.PositionChanged
        clear_kad_kmmsb()
        ' The wards of the chosen municipality (see Sklypas_Load). Mono tells the lists under the
        ' wards of a new current ward, but not that none is left: ResetBindings(True) does.
        If SavivaldybeBindingSource.Position >= 0 Then
            SavivaldybeseniunijaBindingSource.Filter = "ID_savivaldybes = " & SavivaldybeBindingSource.Current("ID")
            SavivaldybeseniunijaBindingSource.ResetBindings(True)
        End If
    End Sub

#Region "Veiklos pasirinkimai"
    ''' <summary>
    ''' Grąžina ir suformatuptą tekstą, jeigu nenubrėžtas ZŽPS kurioje yra nurodyta juridinio asmens pavadinimas, kodas buveinės adresas
    ''' </summary>
    Public Function VeiklosRekvizitai(ByVal SuKodais As Boolean, ByVal ImoneSuMatininku As Boolean,
                                      ByVal SriftoDydisVienodas As Boolean) As String
        ' The result is MText content. "{\H2.5;" opens a group drawn at height 2.5, "\P" breaks
        ' the paragraph, and "}" closes the group. When SriftoDydisVienodas is True, no height
        ' groups are written, so both lines use the entity's own height. The first line holds the
        ' name and code, and the second holds the contact details.
        VeiklosRekvizitai = ""
        If I1.Checked Then

            If Not SriftoDydisVienodas Then VeiklosRekvizitai = "{\H2.5;"
            If I2.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & I2.Text

            ' The company code is added only when SuKodais is True, even if I4 has text.
            If I4.Text.Length > 0 And SuKodais Then VeiklosRekvizitai = VeiklosRekvizitai & ", įm. k. " & I4.Text
            VeiklosRekvizitai = VeiklosRekvizitai & "\P"
            If Not SriftoDydisVienodas Then VeiklosRekvizitai = VeiklosRekvizitai & "}{\H2.0;"
            If I5.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & I5.Text
            ' Each part carries its own leading ", ", so an empty I5 leaves the second line
            ' starting with ", el. p. ".
            If I6.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & ", el. p. " & I6.Text
            If I7.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & ", tel. " & I7.Text
            ' The surveyor's name and certificate number are appended to the company's contact
            ' line only when ImoneSuMatininku is True.
            If ImoneSuMatininku Then
                If I10.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & ", matininkas " & I10.Text
                If I12.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & ", kvalifikacijos pažymėjimo Nr. " & I12.Text
            End If
            If Not SriftoDydisVienodas Then VeiklosRekvizitai = VeiklosRekvizitai & "}"
        Else
            If Not SriftoDydisVienodas Then VeiklosRekvizitai = "{\H2.5;"
            If I10.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & I10.Text
            ' Without SuKodais, only the I10 name appears on the first line, with no numbers and
            ' no "Matininkas " prefix.
            If SuKodais Then
                If I12.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & ", kvalifikacijos pažymėjimo Nr. " & I12.Text
                If I13.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & ", individualios veiklos pažymos Nr. " & I13.Text
                VeiklosRekvizitai = "Matininkas " & VeiklosRekvizitai
            End If

            VeiklosRekvizitai = VeiklosRekvizitai & "\P"

            If Not SriftoDydisVienodas Then VeiklosRekvizitai = VeiklosRekvizitai & "}{\H2.0;"
            If I14.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & I14.Text
            If I15.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & ", el. p. " & I15.Text
            If I16.Text.Length > 0 Then VeiklosRekvizitai = VeiklosRekvizitai & ", tel. " & I16.Text
            If Not SriftoDydisVienodas Then VeiklosRekvizitai = VeiklosRekvizitai & "}"
        End If
    End Function

    ''' <summary>
    ''' Grąžina ir suformatuptą tekstą, jeigu nenubrėžtas ZŽPS kurioje yra nurodyta juridinio asmens pavadinimas, kodas buveinės adresas
    ''' </summary>
    Public Function VeiklosRekvizitai_ZSP() As String
        ' Unlike VeiklosRekvizitai, this version always writes both height groups and ends each
        ' with "\P". The address is followed by ",\P", so the email and phone go on a third line.
        ' In the first branch there is no surveyor data at all.
        VeiklosRekvizitai_ZSP = ""
        If I1.Checked Then
            VeiklosRekvizitai_ZSP = "{\H2.5;"
            If I2.Text.Length > 0 Then VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & I2.Text
            If I4.Text.Length > 0 Then VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & ", įm. k. " & I4.Text
            VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & "\P}"
            VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & "{\H2.0;"
            If I5.Text.Length > 0 Then VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & I5.Text & ",\P"
            If I6.Text.Length > 0 Then VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & "el. p. " & I6.Text
            If I7.Text.Length > 0 Then VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & ", tel. " & I7.Text
            VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & "\P}"
        Else
            VeiklosRekvizitai_ZSP = "{\H2.5;"
            If I10.Text.Length > 0 Then VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & I10.Text
            ' The certificate number I12 is not used here; only the I13 number follows the name.
            If I13.Text.Length > 0 Then VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & ", individualios veiklos pažymos Nr. " & I13.Text
            VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & "\P}"
            VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & "{\H2.0;"
            If I14.Text.Length > 0 Then VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & I14.Text & ",\P"
            If I15.Text.Length > 0 Then VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & "el. p. " & I15.Text
            If I16.Text.Length > 0 Then VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & ", tel. " & I16.Text
            VeiklosRekvizitai_ZSP = VeiklosRekvizitai_ZSP & "\P}"
        End If
    End Function

    ''' <summary>
    ''' Grąžina ir suformatuptą tekstą kadastro duomenis apie imoniu ar asmeni, kuris nustate skliuoto riba. Tik teksta
    ''' </summary>
    Public Function KadastroDuomenisNustate(ByVal PilnasVariantas As Boolean) As String
        ' The output is plain text with no MText codes. In both branches, the full variant takes
        ' the email and phone from I15 and I16, not from the company fields I6 and I7.
        KadastroDuomenisNustate = ""
        If I1.Checked Then
            If I3.Text.Length > 0 Then KadastroDuomenisNustate = I3.Text

            ' The full variant appends the surveyor's name, certificate and contacts. The short
            ' variant appends only the I11 text.
            If PilnasVariantas Then
                If I10.Text.Length > 0 Then KadastroDuomenisNustate = KadastroDuomenisNustate & " matininkas " & I10.Text

                If I12.Text.Length > 0 Then KadastroDuomenisNustate = KadastroDuomenisNustate & ", kvalifikacijos pažymėjimo Nr. " & I12.Text
                If I15.Text.Length > 0 Then KadastroDuomenisNustate = KadastroDuomenisNustate & ", el. p. " & I15.Text
                If I16.Text.Length > 0 Then KadastroDuomenisNustate = KadastroDuomenisNustate & ", tel. " & I16.Text
            Else
                If I11.Text.Length > 0 Then KadastroDuomenisNustate = KadastroDuomenisNustate & " matininko " & I11.Text
            End If

        Else
            If PilnasVariantas Then
                ' With I1 unchecked the string starts with the fixed word, so the result is never
                ' empty even when I10 or I11 is blank.
                KadastroDuomenisNustate = "matininkas "
                If I10.Text.Length > 0 Then KadastroDuomenisNustate = KadastroDuomenisNustate & I10.Text
                If I12.Text.Length > 0 Then KadastroDuomenisNustate = KadastroDuomenisNustate & ", kvalifikacijos pažymėjimo Nr. " & I12.Text
                If I15.Text.Length > 0 Then KadastroDuomenisNustate = KadastroDuomenisNustate & ", el. p. " & I15.Text
                If I16.Text.Length > 0 Then KadastroDuomenisNustate = KadastroDuomenisNustate & ", tel. " & I16.Text
            Else
                KadastroDuomenisNustate = "matininko "

                If I11.Text.Length > 0 Then KadastroDuomenisNustate = KadastroDuomenisNustate & I11.Text
            End If
        End If
    End Function

#End Region

    Private Sub I0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles I0.SelectedIndexChanged
        ' A selected value of zero or less, which includes no selection, loads nothing and leaves
        ' the fields as they are.
        Dim IID As Integer = I0.SelectedValue
        If IID > 0 Then
            Dim G1 As System.Windows.Forms.Control.ControlCollection = GB_Mat1.Controls
            Dim G2 As System.Windows.Forms.Control.ControlCollection = GB_Mat2.Controls
            Dim G3 As System.Windows.Forms.Control.ControlCollection = GB_Mat3.Controls
            ' Company mode is set on first, so a preset whose mode column is DBNull leaves I1
            ' checked.
            I1.Checked = True
            Dim IV As ZKada_DbDataSet.imones_veiklosRow
            Dim aa As Integer = 1
            Do
                If aa = 1 Then
                    I1.Checked = True
                Else

                    ' Fields I2–I18 are cleared in all three group boxes before loading. A column
                    ' that is DBNull in the preset then shows as empty instead of keeping the
                    ' previous preset's text. A name missing from a box returns Nothing and is
                    ' skipped.
                    If Not IsNothing(G1.Item("I" + aa.ToString)) Then G1.Item("I" + aa.ToString).Text = ""
                    If Not IsNothing(G2.Item("I" + aa.ToString)) Then G2.Item("I" + aa.ToString).Text = ""
                    If Not IsNothing(G3.Item("I" + aa.ToString)) Then G3.Item("I" + aa.ToString).Text = ""
                End If
                aa = aa + 1
            Loop Until aa > 18
            IV = Zkada_dbDataSet.imones_veiklos.FindByID(IID)
            Dim bb As Integer = 1

            Do
                ' Field In is read from column n+1 of the row, so the table's column order must
                ' follow the field numbering. Example: I5 is filled from column 6.
                If Not IsDBNull(IV(bb + 1)) Then
                    If bb = 1 Then
                        I1.Checked = IV.Veikiama_kaip_imone
                    Else
                        If Not IsNothing(G1.Item("I" + bb.ToString)) Then G1.Item("I" + bb.ToString).Text = IV.Item(bb + 1)
                        If Not IsNothing(G2.Item("I" + bb.ToString)) Then G2.Item("I" + bb.ToString).Text = IV.Item(bb + 1)
                        If Not IsNothing(G3.Item("I" + bb.ToString)) Then G3.Item("I" + bb.ToString).Text = IV.Item(bb + 1)
                    End If
                End If
                bb = bb + 1
            Loop Until bb > 18
        End If
    End Sub
    Private Sub I0_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles I0.KeyUp
        ' A new preset is offered only for Enter, with non-empty text that matches no list item
        ' exactly, so pressing Enter on an existing name does nothing.
        If e.KeyCode = Keys.Enter And I0.FindStringExact(I0.Text) = -1 And I0.Text.Length > 0 Then
            If MsgBox("Ar įsiminti naują duomens variantą " & I0.Text & "?", vbYesNo, "Galimi duomenų variantai") =
               vbYes Then

                Dim G1 As System.Windows.Forms.Control.ControlCollection = GB_Mat1.Controls
                Dim G2 As System.Windows.Forms.Control.ControlCollection = GB_Mat2.Controls
                Dim G3 As System.Windows.Forms.Control.ControlCollection = GB_Mat3.Controls
                Dim addRow As ZKada_DbDataSet.imones_veiklosRow = Zkada_dbDataSet.imones_veiklos.Newimones_veiklosRow()
                Dim PasirinkimoPavadinimas As String = I0.Text
                addRow.Pasirinkimo_pavadinimas = PasirinkimoPavadinimas
                Dim bb As Integer = 1

                Do
                    If bb = 1 Then
                        addRow.Veikiama_kaip_imone = I1.Checked
                    Else

                        ' Every field number present in the group boxes is copied into column n+1,
                        ' the mirror of the load loop. If one number appeared in several boxes,
                        ' the last box's text would be stored.
                        If Not IsNothing(G1.Item("I" + bb.ToString)) Then addRow(bb + 1) = G1.Item("I" + bb.ToString).Text
                        If Not IsNothing(G2.Item("I" + bb.ToString)) Then addRow(bb + 1) = G2.Item("I" + bb.ToString).Text
                        If Not IsNothing(G3.Item("I" + bb.ToString)) Then addRow(bb + 1) = G3.Item("I" + bb.ToString).Text
                    End If
                    bb = bb + 1
                Loop Until bb > 18
                Zkada_dbDataSet.imones_veiklos.Addimones_veiklosRow(addRow)

                ' Selecting the new name raises SelectedIndexChanged, which reloads the fields
                ' from the new row. If the list does not show the name yet, FindStringExact
                ' returns -1 and the selection is cleared.
                Dim currIndex As Integer = I0.FindStringExact(PasirinkimoPavadinimas)
                I0.SelectedIndex = currIndex
            End If
        End If
    End Sub
    ''' <summary>
    ''' The row is removed and the table adapter writes the change to the database at once, so no
    ''' separate save step is needed for deletions.
    ''' </summary>
    Private Sub I0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles I0.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim IID As Integer = I0.SelectedValue
            If IID > 0 Then
                Dim IV As ZKada_DbDataSet.imones_veiklosRow = Zkada_dbDataSet.imones_veiklos.FindByID(IID)
                If MsgBox("Ar ištrinti duomens variantą " & IV.Pasirinkimo_pavadinimas & "?", vbYesNo, _
                          "Galimi duomenų variantai") = vbYes Then
                    IV.Delete()
                    Imones_veiklosTableAdapter.Update(Zkada_dbDataSet.imones_veiklos)
                End If
            End If
        End If
    End Sub

    Private Sub IštrintiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        IštrintiToolStripMenuItem.Click
        ' Text in S0 blocks deletion, which keeps the row being edited from being removed.
        If S0.Text.Length > 0 Then
            MsgBox("Savininkų duomenys redaguojami, ištrinti negalima!", vbCritical, "Klaida!")
        Else

            If SDATA.Items.Count > 0 And SDATA.SelectedItems.Count > 0 Then
                ' The first selected item's text is used as the row number, so this text must
                ' convert to Integer.
                Dim ID As Integer = SDATA.SelectedItems(0).Text
                deleteDataRow(ribosID, "savininkas", ID)
                data_to_listview_control(SDATA, "savininkas")
                ' The listview is refreshed before GretimybiuSavininkaiAdresai runs, so it works
                ' from the data left after the deletion.
                GretimybiuSavininkaiAdresai()
            End If
        End If
    End Sub

    Private Sub PridėtiToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PridėtiToolStripMenuItem1.Click
        ' The array has 23 elements (indices 0–22), all Nothing, so the new owner row starts
        ' blank. It is filled in later through the form.
        Dim Xrecord_eilute(22) As String
        addDataRow(ribosID, "savininkas", Xrecord_eilute)
        data_to_listview_control(SDATA, "savininkas")
    End Sub
End Class

' Imports bring in the BricsCAD drawing and editor APIs and the ClipperLib polygon library. The
' code loads, edits and deletes forest appraisal rows in the "taksacija" table kept against the
' parcel boundary polyline MyCommands.ribosID, and shows them in MMDATA. On import, the
' forest-area hatches, the parcel outline and the inserted boundaries are merged into one Clipper
' union. Each appraisal hatch is then intersected with that union to get its area, which is priced
' from the hatch's extended data. Every change to the rows is followed by refreshing the list and
' calling NVM_perskaiciuok. The remaining handlers copy, zero or difference values between form
' text boxes and then call the matching recalculation routine.
Imports Bricscad.ApplicationServices
Imports Bricscad.EditorInput
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports ClipperLib

Partial Public Class SklypoDuomenys
    Inherits Form

    ''' <summary>
    ''' Deletes the selected MMDATA row, then reloads the list and recalculates so the totals no
    ''' longer include the removed row.
    ''' </summary>
    Private Sub PašalintiToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If MMDATA.Items.Count > 0 And MMDATA.SelectedItems.Count > 0 Then
            ' The first column of a list item holds the row key used by deleteDataRow, ReadDataRow
            ' and modifyDataRow.
            Dim raktas As Integer = MMDATA.SelectedItems.Item(0).Text
            deleteDataRow(MyCommands.ribosID, "taksacija", raktas)
            data_to_listview_control(MMDATA, "taksacija")
            NVM_perskaiciuok()
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the whole "taksacija" table from the drawing, then offers to align the explication
    ''' forest area with the newly computed one.
    ''' </summary>
    Private Sub IkeltiToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim nbPlotas As Double
        Dim rbPlotas As Double
        Dim nvPlotas As Double

        Dim doc As Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database
        Dim ed As Editor = doc.Editor
        Using tr As Transaction = db.TransactionManager.StartTransaction

            ' Settings entry 18 gives the layer of the forest-area hatches and entry 20 gives the
            ' layer of the appraisal hatches.
            Dim MiskoSlSk = MyCommands.ZKadaDB.nustatymai.FindByID(18)
            Dim MiskoSl As String = MiskoSlSk.Layer
            Dim MiskoPazV = MyCommands.ZKadaDB.nustatymai.FindByID(20)
            Dim MiskoPazSl As String = MiskoPazV.Layer
            Dim tipPav As String = "ZKadaEkspl_miskas"

            ' Appraisal hatches are matched by layer only; forest-area hatches must also carry the
            ' linetype named in tipPav.
            Dim MiskoVertFltr(1) As TypedValue
            MiskoVertFltr.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0) 'nurodau kad tai bus startinis parametras
            MiskoVertFltr.SetValue(New TypedValue(DxfCode.LayerName, MiskoPazSl), 1) 'nurodau kur ieskoti per sluoksnius
            Dim MiskoPlotasFltr(2) As TypedValue
            MiskoPlotasFltr.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0) 'nurodau kad tai bus startinis parametras
            MiskoPlotasFltr.SetValue(New TypedValue(DxfCode.LayerName, MiskoSl), 1) 'nurodau kur ieskoti per sluoksnius
            MiskoPlotasFltr.SetValue(New TypedValue(DxfCode.LinetypeName, tipPav), 2)

            Dim MiskoVertFil As SelectionFilter = New SelectionFilter(MiskoVertFltr)
            Dim MiskoPlotuFil As SelectionFilter = New SelectionFilter(MiskoPlotasFltr)

            'Pradedu darba
            Dim ribPlinija As Polyline = tr.GetObject(MyCommands.ribosID, OpenMode.ForRead)
            ' SelectAll does not return OK when nothing matches, so if either set is empty the
            ' message box is shown and the existing rows are kept.
            Dim MiskoVertResult As PromptSelectionResult = ed.SelectAll(MiskoVertFil)
            Dim MiskoPlotuResult As PromptSelectionResult = ed.SelectAll(MiskoPlotuFil)
            If MiskoVertResult.Status = PromptStatus.OK And MiskoPlotuResult.Status = PromptStatus.OK Then
                ' Old rows are cleared only once both selections exist, so an import that yields
                ' no positive area leaves the table empty.
                deleteAllDataRows(MyCommands.ribosID, "taksacija")
                'sudarau sklypu ribu polygon
                Dim mvPlotai As New Clipper
                Dim polygonSklypas = New List(Of IntPoint)()
                Dim polygonIskirtas = New List(Of IntPoint)()
                Dim solution As PolyTree
                Dim solutionPaths As List(Of List(Of IntPoint))

                For CNT As Integer = 0 To ribPlinija.NumberOfVertices - 1
                    Dim p As Point2d = ribPlinija.GetPoint2dAt(CNT)
                    ' Clipper works in integers, so coordinates are scaled by 10000 and truncated,
                    ' e.g. X = 123.45678 gives 1234567; detail finer than 0.0001 drawing units is
                    ' lost.
                    polygonSklypas.Add(New IntPoint(Fix(p.X * 10000), Fix(p.Y * 10000)))
                Next

                'sudedu miskinguju iskirciu coordinates polygonu
                For Each riboID As ObjectId In MyCommands.RibuIsiterpusiuID
                    Dim polyganTaskai As New List(Of IntPoint)
                    Dim riboPolinija As Polyline = tr.GetObject(riboID, OpenMode.ForRead)
                    ' A boundary whose PlotasXY area is positive is reversed in the drawing
                    ' itself, and the transaction commit keeps that change.
                    If PlotasXY(PolylineVertexToArray(riboPolinija.ObjectId)) > 0 Then
                        riboPolinija.UpgradeOpen()
                        riboPolinija.ReverseCurve() ' irasau pagal laikrodžio rodykle, jei ne perrašau
                    End If
                    For CNT As Integer = 0 To riboPolinija.NumberOfVertices - 1
                        Dim p As Point2d = riboPolinija.GetPoint2dAt(CNT)
                        polyganTaskai.Add(New IntPoint(Fix(p.X * 10000), Fix(p.Y * 10000)))
                    Next
                    ' Inserted boundaries and the parcel outline are subjects, the forest hatch
                    ' loops are clips, and a union of both sets is taken below.
                    mvPlotai.AddPath(polyganTaskai, PolyType.ptSubject, True)
                Next
                'sukuriu mvPlotai tipo polygona cia turi buti tik vienas
                mvPlotai.AddPath(polygonSklypas, PolyType.ptSubject, True)
                'praeinu per hatch objektus skirtus miskui - sudedu j? ribas kaip clip objektus
                For Each obj As SelectedObject In MiskoPlotuResult.Value
                    Dim bh As Hatch = tr.GetObject(obj.ObjectId, OpenMode.ForRead) ' as Hatch
                    For CNT As Integer = 0 To bh.NumberOfLoops - 1
                        Dim hl As HatchLoop = bh.GetLoopAt(CNT)
                        polygonIskirtas.Clear()
                        Dim pts() As Point2d = hloop_points2d(hl, 0.01, False)
                        For Each taskas As Point2d In pts
                            polygonIskirtas.Add(New IntPoint(Fix(taskas.X * 10000), Fix(taskas.Y * 10000)))
                        Next
                        mvPlotai.AddPath(polygonIskirtas, PolyType.ptClip, True)
                    Next
                Next

                'Sujungimas
                solution = New PolyTree()
                'Clipping
                mvPlotai.Execute(ClipType.ctUnion, solution)

                ' The union tree is flattened into plain closed paths, outer contours and holes
                ' alike, so it can be reused as the clip set for each appraisal hatch.
                solutionPaths = Clipper.ClosedPathsFromPolyTree(solution)

                mvPlotai = Nothing
                For Each obj As SelectedObject In MiskoVertResult.Value
                    ' A new Clipper is built for every appraisal hatch, so one hatch's loops never
                    ' affect another hatch's intersection.
                    Dim mvClipper As New Clipper
                    mvClipper.AddPaths(solutionPaths, PolyType.ptClip, True) 'sugrazina skylë be dalijimo
                    Dim polygonMetinis = New List(Of IntPoint)()
                    Dim bh As Hatch = tr.GetObject(obj.ObjectId, OpenMode.ForRead) ' as Hatch
                    For CNT As Integer = 0 To bh.NumberOfLoops - 1
                        Dim hl As HatchLoop = bh.GetLoopAt(CNT)
                        polygonMetinis.Clear()
                        Dim pts() As Point2d = hloop_points2d(hl, 0.01, False)
                        For Each taskas As Point2d In pts
                            polygonMetinis.Add(New IntPoint(Fix(taskas.X * 10000), Fix(taskas.Y * 10000)))
                        Next
                        mvClipper.AddPath(polygonMetinis, PolyType.ptSubject, True)
                    Next

                    'Sankirta
                    Dim plotuMedis As New PolyTree()
                    'Clipping
                    mvClipper.Execute(ClipType.ctIntersection, plotuMedis) ' paimu tik polygonu dali, esancia miske

                    Dim plotas As Double = 0
                    ' GetFirst and GetNext walk every node of the tree, outer contours and holes,
                    ' in depth-first order.
                    Dim mazgas As PolyNode = plotuMedis.GetFirst()
                    Do Until IsNothing(mazgas)
                        'Get contour only
                        Dim coutnour As List(Of IntPoint) = mazgas.Contour
                        ' The temporary polyline only measures the contour's area and is disposed
                        ' without being added to the drawing.
                        Using newPolyLine As New Polyline()
                        For i = 0 To coutnour.Count - 1
                            newPolyLine.AddVertexAt(i, New Point2d(coutnour(i).X / 10000, coutnour(i).Y / 10000), 0, 0, 0)
                        Next

                        If Not mazgas.IsOpen Then
                            newPolyLine.Closed = True
                        End If

                        If mazgas.IsHole Then
                            plotas -= newPolyLine.Area 'randu polygonu plota
                        Else
                            plotas += newPolyLine.Area 'randu polygonu plota
                        End If
                        End Using
                        mazgas = mazgas.GetNext()
                    Loop
                    ' Area is rounded to whole square units, and a hatch lying outside the forest
                    ' union (rounded area 0) produces no row.
                    plotas = Math.Round(plotas, 0)
                    If plotas > 0 Then
                        ' Slot 1 holds the label, 2 the area in ha, 3 and 5 the two xdata values
                        ' as read, 4 and 6 their amounts, 7 the total, and 8 the sum of both
                        ' values.
                        Dim irasas(8) As String
                        Dim plotasHa As Double = plotas / 10000
                        ' The label joins the KV_NR and SKL_NR extended data values of the
                        ' appraisal hatch.
                        irasas(1) = NuskaitykXdata(bh, "KV_NR") & " kv. " & NuskaitykXdata(bh, "SKL_NR") & " skl."
                        irasas(2) = FormatNumber(plotasHa, 4, True, False, False)

                        irasas(3) = NuskaitykXdata(bh, "MZ_VERT")
                        irasas(5) = NuskaitykXdata(bh, "TUR_VERT")
                        Dim MZvert As Double = 0
                        If IsNumeric(irasas(3)) Then
                            MZvert = CDbl(irasas(3))
                        End If
                        Dim MZkaina As Double = 0
                        If IsNumeric(irasas(5)) Then
                            MZkaina = CDbl(irasas(5))
                        End If
                        ' If the xdata value is not numeric, the raw text is still stored but the
                        ' amount is computed with 0; e.g. 12346 units gives 1.2346 ha, and MZ_VERT
                        ' 1000 gives 1234.60.
                        Dim MZsuma As Double = Math.Round(plotasHa * MZvert, 2)
                        Dim TSuma As Double = Math.Round(plotasHa * MZkaina, 2)

                        irasas(4) = FormatNumber(MZsuma, 2, True)
                        irasas(6) = FormatNumber(TSuma, 2, True)
                        irasas(7) = FormatNumber(MZsuma + TSuma, 2, True)
                        irasas(8) = FormatNumber(MZvert + MZkaina, 2, True)

                        ' Slot 0 is left unset here.
                        addDataRow(MyCommands.ribosID, "taksacija", irasas)
                    End If
                Next
            Else
                MsgBox("Brėžinyje nėra miško vertinimo ir/arba miško plotų." & vbLf & "Duomenys neįkelti!", vbOKOnly, "Pranešimas")
            End If
            tr.Commit()
        End Using
        ' Refresh and recalculation run after the transaction ends, whether or not the import
        ' happened.
        data_to_listview_control(MMDATA, "taksacija")
        NVM_perskaiciuok()
        If NVM163.Text.Length > 0 Then nvPlotas = CDbl(NVM163.Text)
        If R45.Text.Length > 0 Then rbPlotas = CDbl(R45.Text)
        If R49.Text.Length > 0 Then nbPlotas = CDbl(R49.Text)
        ' Example: R45 = 1.5000, NVM163 = 1.4800 and R49 = 0.2000 give a difference of 0.02; on
        ' Yes, miskas becomes 14800 and zeldiniai becomes 2200.
        If nvPlotas > 0 And rbPlotas <> nvPlotas Then
            Dim skirtumas As Double
            skirtumas = rbPlotas - nvPlotas
            Dim KlausimoText As String = "Eksplikacijos ir šio priedo plotų skirtumas miškui - " & FormatNumber(skirtumas, 4, True, False, False) & " ha" & vbLf
            KlausimoText += "Ar pakeisti miško plotą eksplikacjoje ir kompensuoti plotų nesutapimą želdinių ploto sąskaita?"
            If MsgBox(KlausimoText, vbYesNo, "Užklausa") = vbYes Then
                ' Both fields take whole square units, so hectares are multiplied by 10000 and
                ' converted with CInt.
                miskas.Text = CStr(CInt(nvPlotas * 10000))
                zeldiniai.Text = CStr(CInt((nbPlotas + skirtumas) * 10000))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected row in the MTsklypas dialog and, on OK, recomputes its amounts from the
    ''' edited area and the two values and saves it under the same key.
    ''' </summary>
    Private Sub MMDATA_MouseDoubleClick(sender As Object, e As MouseEventArgs)
        If MMDATA.Items.Count > 0 And MMDATA.SelectedItems.Count > 0 Then
            Dim raktas As Integer = MMDATA.SelectedItems.Item(0).Text
            Dim irasas As Array = ReadDataRow(MyCommands.ribosID, "taksacija", raktas)
            Dim MandagioTaksacija As New MTsklypas
            MandagioTaksacija.MST1.Text = irasas(1)
            MandagioTaksacija.MST2.Text = irasas(2)
            MandagioTaksacija.MST3.Text = irasas(3)
            MandagioTaksacija.MST4.Text = irasas(5)
            ' Only the label, area and the two values are edited; slots 4, 6, 7 and 8 are always
            ' recomputed.
            If MandagioTaksacija.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'irasau listview DB irasa
                Dim kiekis As Double = CDbl(MandagioTaksacija.MST2.Text)
                Dim kaina As Double = CDbl(MandagioTaksacija.MST3.Text)
                Dim turKaina As Double = CDbl(MandagioTaksacija.MST4.Text)
                ' Example: area 1.2346 with values 1000 and 500 gives 1234.60 and 617.30, a total
                ' of 1851.90, and 1500.00 in slot 8.
                Dim MzSuma As Double = Math.Round(kiekis * kaina, 2)
                Dim TsSuma As Double = Math.Round(kiekis * turKaina, 2)
                irasas(1) = MandagioTaksacija.MST1.Text
                irasas(2) = MandagioTaksacija.MST2.Text
                irasas(3) = MandagioTaksacija.MST3.Text
                irasas(4) = FormatNumber(MzSuma, 2, True)
                irasas(5) = MandagioTaksacija.MST4.Text
                irasas(6) = FormatNumber(TsSuma, 2, True)
                irasas(7) = FormatNumber(MzSuma + TsSuma, 2, True)
                irasas(8) = FormatNumber(kaina + turKaina, 2, True)
                ' The key is taken from slot 0 of the row as read, not from the list item.
                modifyDataRow(MyCommands.ribosID, "taksacija", irasas(0), irasas)
                data_to_listview_control(MMDATA, "taksacija")
                NVM_perskaiciuok()
            End If

        End If
    End Sub
    Private Sub R45_TextChanged(sender As Object, e As EventArgs)
        MiskTaksPlotKontr()
    End Sub
    ''' <summary>
    ''' Shows R45 minus NVM163 in MskEkspSkirt, but only when NVM163 is a positive number; otherwise
    ''' the label keeps its old text, and a non-numeric R45 shows 0.
    ''' </summary>
    Private Sub MiskTaksPlotKontr()
        Dim miskoplotas As Double = 0
        If IsNumeric(NVM163.Text) Then miskoplotas = CDbl(NVM163.Text)
        If miskoplotas > 0 Then
            Dim skirtumas As Double = 0
            If IsNumeric(R45.Text) Then skirtumas = CDbl(R45.Text) - miskoplotas
            MskEkspSkirt.Text = FormatNumber(skirtumas, 4, True)
        End If
    End Sub

    ''' <summary>
    ''' Compares the sum of R42, R43 and R44, converted to an integer scale, with the sum of column
    ''' 3 of NBdata, and shows the remainder in NBekspSkirt.
    ''' </summary>
    Private Sub NasumBalPlotKontr()
        Dim krTaksBalis As Double
        Dim krKarinisBalis As Double
        Dim krEkspBalis As Double
        Dim krTaksBalisNr As Integer
        Dim bendrasdybuBalis As Integer
        Dim CNT2 As Integer
        If NBdata.Items.Count > 0 Then
            krTaksBalis = 0
            krKarinisBalis = 0
            krEkspBalis = 0
            If IsNumeric(R42.Text) Then krTaksBalis = R42.Text
            If IsNumeric(R43.Text) Then krKarinisBalis = R43.Text
            If IsNumeric(R44.Text) Then krEkspBalis = R44.Text
            ' Example: 1.2 + 0.3 + 0.05 = 1.55 gives 15500; list values 10000 and 5000 leave 500.
            krTaksBalisNr = Math.Round((krTaksBalis + krKarinisBalis + krEkspBalis) * 10000, 0)
            CNT2 = 0
            For Each q As ListViewItem In NBdata.Items
                If IsNumeric(q.SubItems(3).Text) Then
                    CNT2 = CNT2 + CInt(q.SubItems(3).Text)
                End If
            Next
            ' Nothing is written when NBdata is empty, so NBekspSkirt keeps its previous value.
            bendrasdybuBalis = krTaksBalisNr - CNT2
            NBekspSkirt.Text = bendrasdybuBalis
        End If


    End Sub
    Private Sub R42_TextChanged(sender As Object, e As EventArgs)
        NasumBalPlotKontr()
    End Sub

    ''' <summary>
    ''' Enter moves focus in a cycle, D1 to D2 to D3 and back to D1.
    ''' </summary>
    Private Sub D1_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then D2.Focus()
    End Sub
    Private Sub D2_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then D3.Focus()
    End Sub
    Private Sub D3_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then D1.Focus()
    End Sub
    Private Sub R29_TextChanged(sender As Object, e As EventArgs)
        ' A valid date becomes the only choice in R57, while R74 and R70 offer both that date and
        ' today's short date.
        If IsDate(R29.Text) Then
            R57.Items.Clear()
            R57.Items.Add(R29.Text)
            R74.Items.Clear()
            R74.Items.Add(R29.Text)
            R74.Items.Add(FormatDateTime(Date.Today, DateFormat.ShortDate))
            R70.Items.Clear()
            R70.Items.Add(R29.Text)
            R70.Items.Add(FormatDateTime(Date.Today, DateFormat.ShortDate))
        End If
    End Sub
    ''' <summary>
    ''' Splits the NVM202 total into NVM202 minus NVM209 (NVZ28) and NVM209 itself (NVZ27), in
    ''' Single precision, then recalculates the NVZ set.
    ''' </summary>
    Private Sub NV6in9_Click(sender As Object, e As EventArgs)
        If IsNumeric(NVM202.Text) And IsNumeric(NVM209.Text) Then
            Dim miskoPl As Single = NVM202.Text
            Dim tvosPl As Single = NVM209.Text
            Dim zemePl As Single = miskoPl - tvosPl
            NVZ28.Text = FormatNumber(zemePl, 2, True)
            NVZ27.Text = FormatNumber(tvosPl, 2, True)
            NVZ_perskaiciuok()
        End If
    End Sub

    ''' <summary>
    ''' Zeroes the listed NVM fields and recalculates the NVM set.
    ''' </summary>
    Private Sub NV9TikMiskas_Click(sender As Object, e As EventArgs)
        NVM170.Text = "0"
        NVM177.Text = "0"
        NVM197.Text = "0"
        NVM198.Text = "0"
        NVM199.Text = "0"
        NVM200.Text = "0"
        ' NVM203 is the multiplier NV9_KD applies to its summed areas, so setting it to 1 leaves
        ' that sum unscaled.
        NVM203.Text = "1"
        NVM_perskaiciuok()
    End Sub

    ''' <summary>
    ''' Fills the NVZ set for a case with land only: NVZ4 gets the same R42 + R43 + R44 total used
    ''' by NasumBalPlotKontr, and the other fields are fixed to 0 or 1.
    ''' </summary>
    Private Sub NV6TikZem_Click(sender As Object, e As EventArgs)
        Dim krTaksBalis As Double = 0
        Dim krKarinisBalis As Double = 0
        Dim krEkspBalis As Double = 0
        If IsNumeric(R42.Text) Then krTaksBalis = CDbl(R42.Text)
        If IsNumeric(R43.Text) Then krKarinisBalis = CDbl(R43.Text)
        If IsNumeric(R44.Text) Then krEkspBalis = CDbl(R44.Text)
        Dim bendras As Double
        bendras = krTaksBalis + krKarinisBalis + krEkspBalis
        ' The total is shown with four decimals and no digit grouping.
        NVZ4.Text = FormatNumber(bendras, 4, True, False, False)
        NVZ5.Text = "0"
        NVZ25.Text = "0"
        NVZ27.Text = "0"
        NVZ28.Text = "0"
        NVZ29.Text = "0"
        NVZ30.Text = "0"
        NVZ33.Text = "1"
        NVZ34.Text = "0"
        NVZ_perskaiciuok()
    End Sub

    ''' <summary>
    ''' Does nothing unless NVZ36 is numeric. Rounded NVZ26 goes to R55, rounded NVZ28 goes to R56,
    ''' and the positive remainder NVZ36 minus NVZ26 goes to R54; zero or negative values leave a
    ''' field blank.
    ''' </summary>
    Private Sub NV6_KD_Click(sender As Object, e As EventArgs)
        If IsNumeric(NVZ36.Text) Then
            Dim KdAktyvus As Integer = NVZ36.Text
            Dim zemesKiekis As Integer = 0
            Dim tvoraKiekis As Integer = 0
            If IsNumeric(NVZ26.Text) Then
                ' Example: NVZ36 = 100, NVZ26 = 30.4 and NVZ28 = 5.6 give R55 = 30, R56 = 6 and
                ' R54 = 70.
                zemesKiekis = Math.Round(CSng(NVZ26.Text), 0)
            End If
            If IsNumeric(NVZ28.Text) Then
                tvoraKiekis = Math.Round(CSng(NVZ28.Text), 0)
            End If
            'pradedu gruoda aktiniu KD
            If zemesKiekis > 0 Then R55.Text = zemesKiekis.ToString Else R55.Text = ""
            If tvoraKiekis > 0 Then R56.Text = tvoraKiekis.ToString Else R56.Text = ""
            ' Only the NVZ26 amount is subtracted; the NVZ28 amount is not.
            Dim sumaKD As Integer = KdAktyvus - zemesKiekis
            If sumaKD > 0 Then
                R54.Text = sumaKD.ToString
            Else
                R54.Text = ""
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies NVZ31 and NVZ32 into NVM197 and NVM198, then recalculates the NVM set.
    ''' </summary>
    Private Sub NV9in6_Click(sender As Object, e As EventArgs)
        NVM197.Text = NVZ31.Text
        NVM198.Text = NVZ32.Text
        NVM_perskaiciuok()
    End Sub

    ''' <summary>
    ''' Needs NVM203, NVM204 and NVM205 to be numeric. It fills R56, R54 and R55, and here R54 and
    ''' R55 get different quantities from the ones NV6_KD puts there.
    ''' </summary>
    Private Sub NV9_KD_Click(sender As Object, e As EventArgs)
        Dim KDklasifikaciniaiPlotai As Double
        If IsNumeric(NVM204.Text) And IsNumeric(NVM205.Text) And IsNumeric(NVM203.Text) Then
            KDklasifikaciniaiPlotai = CDbl(NVM203.Text)
            Dim KdAktyvus As Integer = NVM204.Text
            Dim miskas As Integer = NVM205.Text
            Dim vejoZeme As Single = 0
            Dim kietDanga As Single = 0
            Dim suma As Integer
            Dim kietDangaIsAtsk As Single
            Dim KdLikutis As Integer
            Dim sumaKD As Integer
            'pradedu gruoda klasifikacinius KD plotus
            'Gruodu Vejos plotus ir randu KD bendra kieki
            KdLikutis = KdAktyvus - miskas
            ' R56 gets NVM204 minus NVM205 when positive, otherwise blank.
            If KdLikutis > 0 Then R56.Text = KdLikutis.ToString Else R56.Text = ""
            If IsNumeric(NVM198.Text) Then vejoZeme = NVM198.Text
            If IsNumeric(NVM200.Text) Then kietDanga = NVM200.Text

            If IsNumeric(NVM175.Text) Then kietDangaIsAtsk = CSng(NVM175.Text)
            If IsNumeric(NVM182.Text) Then kietDangaIsAtsk = kietDangaIsAtsk + CSng(NVM182.Text)

            ' Example: (NVM198 2.5 + NVM200 1 + NVM175 0.5 + NVM182 0) times NVM203 10 gives 40 in
            ' R54; with NVM204 = 100, R55 gets 60.
            suma = Math.Round((vejoZeme + kietDanga + kietDangaIsAtsk) * KDklasifikaciniaiPlotai, 0)
            'gruoda klasifikacinius plotus
            If suma > 0 Then
                R54.Text = suma.ToString
            Else
                R54.Text = ""
            End If
            'pradedu gruoda aktiniu KD
            sumaKD = KdAktyvus - suma
            ' A sum larger than NVM204 makes sumaKD negative, which leaves R55 blank.
            If sumaKD > 0 Then
                R55.Text = sumaKD.ToString
            Else
                R55.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same split as NV6in9_Click, but written into NVK44 and NVK43 and followed by recalculating
    ''' the NVK set.
    ''' </summary>
    Private Sub NV12in9_Click(sender As Object, e As EventArgs)
        If IsNumeric(NVM202.Text) And IsNumeric(NVM209.Text) Then
            Dim miskoPl As Single = NVM202.Text
            Dim tvosPl As Single = NVM209.Text
            Dim zemePl As Single = miskoPl - tvosPl
            NVK44.Text = FormatNumber(zemePl, 2, True)
            NVK43.Text = FormatNumber(tvosPl, 2, True)
            NVK_perskaiciuok()
        End If
    End Sub


End Class

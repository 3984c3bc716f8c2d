' Keeps a forest valuation table ("taksacija") in a plot data form, along with buttons and text
' handlers that copy or derive area and count values between fields. The import builds one Clipper
' region from the boundary polyline and the polylines in RibuIsiterpusiuID, intersects it with the
' valuation hatches, then intersects the result with each forest-area hatch, storing one row per
' hatch with positive overlap. After any row change, data_to_listview_control rebuilds MMDATA from
' the stored rows and NVM_perskaiciuok recomputes the dependent totals. TextChanged handlers keep
' the difference fields and date choices in step with their source boxes.
Imports CustomControls
Imports System.Linq
Imports ClipperLib
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first column of the selected item holds the stored row index. After deleting, the list
    ''' is rebuilt and the totals recomputed so that neither still reflects the removed row.
    ''' </summary>
    Private Sub PašalintiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PašalintiToolStripMenuItem.Click
        If MMDATA.Items.Count > 0 And MMDATA.SelectedItems.Count > 0 Then
            Dim rodyklė As Integer = MMDATA.SelectedItems(0).Text
            deleteDataRow(ribosID, "taksacija", rodyklė)
            data_to_listview_control(MMDATA, "taksacija")
            NVM_perskaiciuok()
        End If
    End Sub
    ''' <summary>
    ''' Replaces every "taksacija" row with rows computed from the drawing. It then compares the
    ''' table's forest area with the explication value and offers to fix the mismatch.
    ''' </summary>
    Private Sub IkeltiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ĮkeltiToolStripMenuItem.Click
        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim DB As Database = acDoc.Database
        Dim ED As Editor = acDoc.Editor

        Using acTrans As Transaction = DB.TransactionManager.StartTransaction()
            ' Two layer names are read from settings records: one for the valuation hatches and
            ' one for the forest-area hatches.
            Dim miškoVertinimasSL$ = ZkadaDB.nustatymai.FindByID(18).Layer
            Dim miškoPlotaiSL$ = ZkadaDB.nustatymai.FindByID(20).Layer

            Dim tvNauji(1) As TypedValue
            tvNauji.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)
            tvNauji.SetValue(New TypedValue(DxfCode.LayerName, miškoPlotaiSL), 1)

            ' The valuation hatches must also use the "ZKadaEkspl_miskas" linetype, while the area
            ' hatches are matched by layer only.
            Dim tvSeni(2) As TypedValue
            tvSeni.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 0)
            tvSeni.SetValue(New TypedValue(DxfCode.LayerName, miškoVertinimasSL), 1)
            tvSeni.SetValue(New TypedValue(DxfCode.LinetypeName, "ZKadaEkspl_miskas"), 2)

            Dim sfNauji As New SelectionFilter(tvNauji)
            Dim sfSeni As New SelectionFilter(tvSeni)
            Dim ribos As Polyline = acTrans.GetObject(ribosID, OpenMode.ForRead)
            Dim psrNauji As PromptSelectionResult = ED.SelectAll(sfNauji)
            Dim psrSeni As PromptSelectionResult = ED.SelectAll(sfSeni)

            ' Existing rows are deleted only after both selections succeed, so a drawing lacking
            ' either hatch set leaves the table unchanged.
            If psrNauji.Status = PromptStatus.OK And psrSeni.Status = PromptStatus.OK Then
                deleteAllDataRows(ribosID, "taksacija")
                'priskirkime plotus miško vertinimui
                Dim cpr As New Clipper()
                Dim PathRibos As New List(Of IntPoint)
                Dim PathMiskai As New List(Of IntPoint)
                Dim miškoTaksPlotas As PolyTree, miskai As List(Of List(Of IntPoint))

                For i As Integer = 0 To ribos.NumberOfVertices - 1
                    Dim Point2d As Point2d = ribos.GetPoint2dAt(i)
                    ' Clipper needs integer coordinates, so each value is multiplied by 10000 and
                    ' truncated. For example, 123.45678 becomes 1234567.
                    PathRibos.Add(New IntPoint(Fix(Point2d.X * 100 ^ 2), Fix(Point2d.Y * 100 ^ 2)))
                Next

                For Each sn In RibuIsiterpusiuID
                    Dim PolOID As ObjectId = sn
                    Dim PathIsterp As New List(Of IntPoint)
                    Dim PolPath As Polyline = acTrans.GetObject(PolOID, OpenMode.ForRead)

                    ' The reversal is made on the drawing polyline itself and is saved when the
                    ' transaction commits.
                    If funkcijos.PlotasXY(XrecordValdymas.PolylineVertexToArray(PolPath.ObjectId)) > 0 Then
                        PolPath.UpgradeOpen()
                        PolPath.ReverseCurve()
                    End If

                    For k As Integer = 0 To PolPath.NumberOfVertices - 1
                        Dim Point2d As Point2d = PolPath.GetPoint2dAt(k)
                        PathIsterp.Add(New IntPoint(Fix(Point2d.X * 100 ^ 2), Fix(Point2d.Y * 100 ^ 2)))
                    Next
                    ' The inserted polylines and the boundary are all subject paths. Under
                    ' Clipper's default even-odd fill, an inserted polyline lying inside the
                    ' boundary cuts a hole in it.
                    cpr.AddPath(PathIsterp, PolyType.ptSubject, True)
                Next
                cpr.AddPath(PathRibos, PolyType.ptSubject, True)

                'nuskaitykime miško plotus ir sukirskime juos su pradiniu plotu
                For Each ptrSn In psrSeni.Value
                    Dim htc As Hatch = acTrans.GetObject(ptrSn.ObjectId, OpenMode.ForRead)
                    For k As Integer = 0 To htc.NumberOfLoops - 1
                        Dim loop1 As HatchLoop = htc.GetLoopAt(k)
                        ' The list is cleared for each loop, so every hatch loop becomes its own
                        ' closed clip path.
                        PathMiskai.Clear()
                        For Each vertex In hloop_points2d(loop1, 0.01)
                            PathMiskai.Add(New IntPoint(Fix(vertex.X * 100 ^ 2), Fix(vertex.Y * 100 ^ 2)))
                        Next

                        cpr.AddPath(PathMiskai, PolyType.ptClip, True)
                    Next
                Next

                miškoTaksPlotas = New PolyTree
                ' The result is the part of the subject region covered by the valuation hatches.
                ' It is flattened into a list of outer and hole contours that every forest-area
                ' hatch below is cut against.
                cpr.Execute(ClipType.ctIntersection, miškoTaksPlotas)
                miskai = Clipper.ClosedPathsFromPolyTree(miškoTaksPlotas)
                cpr = Nothing
                For Each ptrSn In psrNauji.Value
                    'kiekvieną miško plotą supjaustykime vertinimu poligonais
                    Dim sc1 As New Clipper
                    Dim miskoPakitimai As PolyTree, Atstumas As Double

                    ' Each forest-area hatch gets a fresh Clipper with the same clip paths, so
                    ' hatches are measured independently.
                    sc1.AddPaths(miskai, PolyType.ptClip, True)

                    Dim PathPlotas As New List(Of IntPoint)
                    Dim htc As Hatch = acTrans.GetObject(ptrSn.ObjectId, OpenMode.ForRead)

                    For k As Integer = 0 To htc.NumberOfLoops - 1
                        Dim loop1 As HatchLoop = htc.GetLoopAt(k)
                        PathPlotas.Clear()
                        For Each vertex In hloop_points2d(loop1, 0.01)
                            PathPlotas.Add(New IntPoint(Fix(vertex.X * 100 ^ 2), Fix(vertex.Y * 100 ^ 2)))
                        Next

                        sc1.AddPath(PathPlotas, PolyType.ptSubject, True)
                    Next

                    miskoPakitimai = New PolyTree
                    sc1.Execute(ClipType.ctIntersection, miskoPakitimai)
                    Atstumas = 0
                    ' GetFirst and GetNext walk every node of the tree. Outer contours add their
                    ' area and holes subtract it, giving the net overlap in squared drawing units.
                    ' The temporary polyline is only used for its Area and is disposed without
                    ' being added to the drawing.
                    Dim miškoPoligonas As PolyNode = miskoPakitimai.GetFirst()
                    While Not IsNothing(miškoPoligonas)
                        Dim miskoPoligonab As List(Of IntPoint) = miškoPoligonas.Contour
                        Using polyIsternimui As New Polyline()
                        For a As Integer = 0 To miskoPoligonab.Count - 1
                            polyIsternimui.AddVertexAt(a, New Point2d((miskoPoligonab(a).X / 100 ^ 2), (miskoPoligonab(a).Y / 100 ^ 2)), 0, 0, 0)
                        Next
                        If Not miškoPoligonas.IsOpen Then polyIsternimui.Closed = True

                        If miškoPoligonas.IsHole Then
                            Atstumas -= polyIsternimui.Area
                        Else
                            Atstumas += polyIsternimui.Area
                        End If
                        End Using

                        miškoPoligonas = miškoPoligonas.GetNext()
                    End While

                    ' Because of rounding, overlaps under half a square unit count as zero and
                    ' produce no row. For example, 12345.6 rounds to 12346, which gives a plotas
                    ' of 1.2346.
                    Atstumas = Math.Round(Atstumas, 0)
                    If Atstumas > 0 Then
                        ' Slot 1 holds the label, slot 2 the area to four decimals, slots 3 and 5
                        ' the two unit values, slots 4 and 6 the area times each value, slot 7
                        ' their sum, and slot 8 the sum of the unit values.
                        Dim parametrai(8) As String
                        Dim plotas As Double = (Atstumas / 100 ^ 2)
                        parametrai(1) = NuskaitykXdata(htc, "KV_NR") & " kv. " & NuskaitykXdata(htc, "SKL_NR") & " skl."
                        parametrai(2) = FormatNumber(plotas, 4, True, False, False)
                        parametrai(3) = NuskaitykXdata(htc, "MZ_VERT")
                        parametrai(5) = NuskaitykXdata(htc, "TUR_VERT")

                        Dim vert As Double = 0
                        Dim tvert As Double = 0
                        ' An XData value that is missing or not numeric counts as 0, so its amount
                        ' becomes 0.00.
                        If IsNumeric(parametrai(3)) Then vert = CDbl(parametrai(3))
                        If IsNumeric(parametrai(5)) Then tvert = CDbl(parametrai(5))

                        ' For example, a plotas of 1.2346 with vert 1500 and tvert 200 gives
                        ' 1851.90 and 246.92, with a total of 2098.82.
                        Dim SumaV As Double = Math.Round(plotas * vert, 2)
                        Dim Sumatv As Double = Math.Round(plotas * tvert, 2)

                        parametrai(4) = FormatNumber(SumaV, 2, True, , False)
                        parametrai(6) = FormatNumber(Sumatv, 2, True, , False)
                        parametrai(7) = FormatNumber(SumaV + Sumatv, 2, True, , False)
                        parametrai(8) = FormatNumber(vert + tvert, 2, True, , False)
                        addDataRow(ribosID, "taksacija", parametrai)
                    End If
                Next
            Else
                MsgBox("Brėžinyje nėra miško vertinimo ir/arba miško plotų." & vbLf & "Duomenys neįkelti!", , "Pranešimas")
            End If

            ' The commit runs in both branches, which also keeps any polylines reversed above.
            acTrans.Commit()
        End Using

        data_to_listview_control(MMDATA, "taksacija")
        NVM_perskaiciuok()

        'tikrinkime plotus
        Dim MskTakP As Double
        Dim EksplMiskoP As Double
        Dim TakPlot As Double

        ' Only emptiness is checked before CDbl, so these fields are expected to hold numbers.
        If NVM163.Text.Length > 0 Then MskTakP = CDbl(NVM163.Text)
        If R45.Text.Length > 0 Then EksplMiskoP = CDbl(R45.Text)
        If R49.Text.Length > 0 Then TakPlot = CDbl(R49.Text)

        ' The prompt appears only when the table has a positive forest area that differs from the
        ' explication value.
        If MskTakP > 0 And EksplMiskoP <> MskTakP Then
            Dim Skirt As Double = EksplMiskoP - MskTakP
            If MsgBox("Eksplikacijos ir šio priedo plotų skirtumas miškui - " & FormatNumber(Skirt, 4, True, False, False) & " ha" & vbLf & "Ar pakeisti miško plotą eksplikacjoje ir kompensuoti plotų nesutapimą želdinių ploto sąskaita?", 4, "Užklausa") = MsgBoxResult.Yes Then
                ' Hectares are stored as whole square metres. For example, 2.48 becomes 24800.
                miskas.Text = CInt(MskTakP * 10000)
                ' The difference goes to plantings. For example, EksplMiskoP 2.5000, MskTakP
                ' 2.4800 and TakPlot 0.3000 give 3200.
                zeldiniai.Text = CInt((TakPlot + Skirt) * 10000)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected row in an MTsklypas dialog showing the label, area and both unit values.
    ''' On OK, the derived columns are recomputed the same way as in the import.
    ''' </summary>
    Private Sub MMDATA_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MMDATA.MouseDoubleClick
        If MMDATA.Items.Count > 0 And MMDATA.SelectedItems.Count > 0 Then
            Dim rodyklė As Integer = MMDATA.SelectedItems(0).Text
            Dim duomenysA As Array = ReadDataRow(ribosID, "taksacija", rodyklė)

            Dim frme As New MTsklypas()
            'užpildykime langą duomenimis
            frme.MST1.Text = duomenysA(1)
            frme.MST2.Text = duomenysA(2)
            frme.MST3.Text = duomenysA(3)
            frme.MST4.Text = duomenysA(5)

            If frme.ShowDialog = DialogResult.OK Then
                Dim plot As Double = CDbl(frme.MST2.Text)
                Dim VertV As Double = CDbl(frme.MST3.Text)
                Dim VertTik As Double = CDbl(frme.MST4.Text)

                Dim Suma As Double = Math.Round(plot * VertV, 2)
                Dim SumaTik As Double = Math.Round(plot * VertTik, 2)

                duomenysA(1) = frme.MST1.Text
                duomenysA(2) = frme.MST2.Text
                duomenysA(3) = frme.MST3.Text
                duomenysA(4) = FormatNumber(Suma, 2, True, , False)
                duomenysA(5) = frme.MST4.Text
                duomenysA(6) = FormatNumber(SumaTik, 2, True, , False)
                duomenysA(7) = FormatNumber(Suma + SumaTik, 2, True, , False)
                duomenysA(8) = FormatNumber(VertV + VertTik, 2, True, , False)

                ' Slot 0 of the stored row holds its index, which tells modifyDataRow which row to
                ' replace.
                modifyDataRow(ribosID, "taksacija", CInt(duomenysA(0)), duomenysA)
                data_to_listview_control(MMDATA, "taksacija")
                NVM_perskaiciuok()
            End If
        End If
    End Sub

    Private Sub R45_TextChanged(sender As Object, e As System.EventArgs) Handles R45.TextChanged
        MiskTaksPlotKontr()
    End Sub
    ''' <summary>
    ''' Shows R45 minus the table forest area NVM163 to four decimals. For example, 2.5 minus 2.48
    ''' shows 0.0200. When NVM163 is zero or not numeric, MskEkspSkirt keeps its previous text.
    ''' </summary>
    Private Sub MiskTaksPlotKontr()
        Dim miskoPlotas As Double = 0
        If IsNumeric(NVM163.Text) Then miskoPlotas = CDbl(NVM163.Text)
        If miskoPlotas > 0 Then
            Dim likusioPl As Double = 0
            If IsNumeric(R45.Text) Then likusioPl = (CDbl(R45.Text) - miskoPlotas)
            MskEkspSkirt.Text = FormatNumber(likusioPl, 4, True, , False)
        End If
    End Sub
    ''' <summary>
    ''' Converts the three forest group areas from hectares to whole square metres and subtracts the
    ''' numeric values in column 3 of NBdata. For example, 1.2, 0.5 and 0.3 give 20000, and rows of
    ''' 12000 and 7500 leave 500. Nothing is updated while NBdata is empty.
    ''' </summary>
    Private Sub NasumBalPlotKontr()
        If NBdata.Items.Count > 0 Then
            Dim Mišrus As Double = 0
            Dim Spygliuočiai As Double = 0
            Dim Lapuočiai As Double = 0

            If IsNumeric(R42.Text) Then Mišrus = CDbl(R42.Text)
            If IsNumeric(R43.Text) Then Spygliuočiai = CDbl(R43.Text)
            If IsNumeric(R44.Text) Then Lapuočiai = CDbl(R44.Text)

            Dim NB_Miško_plotas As Integer = Math.Round((Mišrus + Spygliuočiai + Lapuočiai) * 10000, 0)
            Dim NB_likusiųPlotų As Integer = 0

            For Each Itm As ListViewItem In NBdata.Items
                If IsNumeric(Itm.SubItems(3).Text) Then
                    NB_likusiųPlotų += CInt(Itm.SubItems(3).Text)
                End If
            Next
            NBekspSkirt.Text = NB_Miško_plotas - NB_likusiųPlotų
        End If
    End Sub
    Private Sub R42_TextChanged(sender As Object, e As System.EventArgs) Handles R42.TextChanged, R43.TextChanged, R44.TextChanged
        NasumBalPlotKontr()
    End Sub
    ''' <summary>
    ''' Enter moves focus around the cycle D1, D2, D3 and back to D1.
    ''' </summary>
    Private Sub D1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles D1.KeyUp
        If e.KeyCode = Keys.Enter Then
            D2.Focus()
        End If
    End Sub

    Private Sub D2_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles D2.KeyUp
        If e.KeyCode = Keys.Enter Then
            D3.Focus()
        End If
    End Sub

    Private Sub D3_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles D3.KeyUp
        If e.KeyCode = Keys.Enter Then
            D1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A change in either R29 or R27 triggers this, but only R29 is read. When R29 is not a valid
    ''' date, all three lists keep their old items.
    ''' </summary>
    Private Sub R29_TextChanged(sender As Object, e As System.EventArgs) Handles R29.TextChanged, R27.TextChanged
        If IsDate(R29.Text) Then
            ' R57 is offered only the R29 date, while R74 and R70 also offer today's date.
            R57.Items.Clear()
            R57.Items.Add(R29.Text)
            R74.Items.Clear()
            R74.Items.Add(R29.Text)
            ' Today's date is offered as a second choice.
            R74.Items.Add(FormatDateTime(Today, DateFormat.ShortDate))
            R70.Items.Clear()
            R70.Items.Add(R29.Text)
            R70.Items.Add(FormatDateTime(Today, DateFormat.ShortDate))
        End If
    End Sub
    ''' <summary>
    ''' Puts the difference NVM202 minus NVM209 into NVZ28 and puts NVM209 into NVZ27, both to two
    ''' decimals, then recomputes the NVZ totals.
    ''' </summary>
    Private Sub NV6in9_Click(sender As Object, e As System.EventArgs) Handles NV6in9.Click
        If IsNumeric(NVM202.Text) And IsNumeric(NVM209.Text) Then
            Dim Kv_Plotas As Single = CSng(NVM202.Text)
            Dim kld_Plotas As Single = CSng(NVM209.Text)
            Dim sodinamas As Single = Kv_Plotas - kld_Plotas

            NVZ28.Text = FormatNumber(sodinamas, 2, True, , False)
            NVZ27.Text = FormatNumber(kld_Plotas, 2, True, , False)
            NVZ_perskaiciuok()
        End If
    End Sub

    ''' <summary>
    ''' Sets fixed values in seven NVM fields and recomputes the totals.
    ''' </summary>
    Private Sub NV9TikMiskas_Click(sender As Object, e As System.EventArgs) Handles NV9TikMiskas.Click
        NVM170.Text = 0
        NVM177.Text = 0
        NVM197.Text = 0
        NVM198.Text = 0
        NVM199.Text = 0
        NVM200.Text = 0
        NVM203.Text = 1
        NVM_perskaiciuok()
    End Sub

    ''' <summary>
    ''' Puts the total of the three forest group areas into NVZ4, to four decimals. It then sets the
    ''' other listed NVZ fields to 0, NVZ33 to 1, and recomputes.
    ''' </summary>
    Private Sub NV6TikZem_Click(sender As Object, e As System.EventArgs) Handles NV6TikZem.Click
        Dim Mišrus As Double = 0
        Dim Spygliuočiai As Double = 0
        Dim Lapuočiai As Double = 0

        If IsNumeric(R42.Text) Then Mišrus = CDbl(R42.Text)
        If IsNumeric(R43.Text) Then Spygliuočiai = CDbl(R43.Text)
        If IsNumeric(R44.Text) Then Lapuočiai = CDbl(R44.Text)
        Dim NB_Miško_plotas As Double = Mišrus + Spygliuočiai + Lapuočiai

        NVZ4.Text = FormatNumber(NB_Miško_plotas, 4, True, False, False)
        NVZ5.Text = 0
        NVZ25.Text = 0
        NVZ27.Text = 0
        NVZ28.Text = 0
        NVZ29.Text = 0
        NVZ30.Text = 0
        NVZ33.Text = 1
        NVZ34.Text = 0
        NVZ_perskaiciuok()
    End Sub

    ''' <summary>
    ''' Works only when NVZ36 is numeric. R55 and R56 get the rounded NVZ26 and NVZ28 values, and
    ''' R54 gets NVZ36 minus the rounded NVZ26. A zero or negative result leaves its box empty.
    ''' </summary>
    Private Sub NV6_KD_Click(sender As Object, e As System.EventArgs) Handles NV6_KD.Click
        If IsNumeric(NVZ36.Text) Then
            Dim KDviso% = CInt(NVZ36.Text)
            Dim KDppa% = 0
            Dim KDzem% = 0

            ' Math.Round rounds a midpoint to the even neighbour, so 2.5 gives 2 and 3.5 gives 4.
            ' For example, NVZ36 10 with NVZ26 3.4 gives R55 3 and R54 7.
            If IsNumeric(NVZ26.Text) Then KDppa = Math.Round(CSng(NVZ26.Text), 0)
            If IsNumeric(NVZ28.Text) Then KDzem = Math.Round(CSng(NVZ28.Text), 0)

            If KDppa > 0 Then
                R55.Text = KDppa.ToString
            Else
                R55.Text = ""
            End If

            If KDzem > 0 Then
                R56.Text = KDzem.ToString
            Else
                R56.Text = ""
            End If
            Dim KDmiš% = KDviso - KDppa
            If KDmiš > 0 Then
                R54.Text = KDmiš.ToString
            Else
                R54.Text = ""
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies NVZ31 and NVZ32 into NVM197 and NVM198, then recomputes the NVM totals.
    ''' </summary>
    Private Sub NV9in6_Click(sender As Object, e As System.EventArgs) Handles NV9in6.Click
        NVM197.Text = NVZ31.Text
        NVM198.Text = NVZ32.Text
        NVM_perskaiciuok()
    End Sub

    ''' <summary>
    ''' R56 gets NVM204 minus NVM205. R54 gets the rounded sum of NVM198, NVM200, NVM175 and NVM182
    ''' multiplied by NVM203, and R55 gets NVM204 minus that product. A zero or negative result
    ''' leaves its box empty.
    ''' </summary>
    Private Sub NV9_KD_Click(sender As Object, e As System.EventArgs) Handles NV9_KD.Click
        If IsNumeric(NVM204.Text) And IsNumeric(NVM205.Text) And IsNumeric(NVM203.Text) Then
            Dim Kiek As Double = CDbl(NVM203.Text)
            Dim KDviso% = CInt(NVM204.Text)
            Dim kldKD% = CInt(NVM205.Text)
            Dim KDiš% = KDviso - kldKD

            If KDiš > 0 Then
                R56.Text = KDiš.ToString
            Else
                R56.Text = ""
            End If

            'apskaičiuokime želdinių kubatūrą
            Dim miškoT As Single = 0
            Dim KR As Single = 0
            If IsNumeric(NVM198.Text) Then miškoT = CSng(NVM198.Text)
            If IsNumeric(NVM200.Text) Then KR = CSng(NVM200.Text)

            Dim žeksl As Single = 0
            ' žeksl is Single, so both values are added without rounding. For example, 2.5 plus
            ' 1.6 gives 4.1.
            If IsNumeric(NVM175.Text) Then žeksl = CSng(NVM175.Text)
            If IsNumeric(NVM182.Text) Then žeksl += CSng(NVM182.Text)

            ' For example, 1.2 plus 0.3 plus 2.5, multiplied by 2, gives 8, and with NVM204 at 20,
            ' R55 then shows 12.
            Dim Zel_M% = Math.Round((miškoT + KR + žeksl) * Kiek, 0)

            If Zel_M > 0 Then
                R54.Text = Zel_M.ToString
            Else
                R54.Text = ""
            End If
            ' The subtraction uses the computed value even when R54 was left empty because that
            ' value was zero or less.
            Dim KDpa% = KDviso - Zel_M
            If KDpa > 0 Then
                R55.Text = KDpa.ToString
            Else
                R55.Text = ""
            End If
        End If
    End Sub

End Class

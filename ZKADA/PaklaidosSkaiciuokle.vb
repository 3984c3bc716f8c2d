' A modal dialog that takes a plot area in square metres and a choice from a combo box, looks up a
' coefficient for that area, and shows a plus/minus tolerance with the resulting minimum and
' maximum areas. The coefficient tables are read from the database on load, unless the caller has
' already set them. Changing the combo box or the area text reruns SkaiciuokPaklaida. The menu
' item can also fill the area from a closed lightweight polyline picked in the active drawing.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Public Class PaklaidosSkaiciuokle
    ''' <summary>
    ''' A caller may assign these tables before showing the dialog, so the database is not read
    ''' again.
    ''' </summary>
    Public PaklaidosKoeficientaiTable As ZKada_DbDataSet.ploto_paklaidos_koeficientaiDataTable
    Public KartografineMedziagaTable As ZKada_DbDataSet.kartografine_medziagaDataTable

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dlg_paklaida_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each table is filled only when it is still Nothing, using the shared connection string.
        If IsNothing(PaklaidosKoeficientaiTable) Then
            PaklaidosKoeficientaiTable = New ZKada_DbDataSet.ploto_paklaidos_koeficientaiDataTable
            PaklaidosKoeficientaiTableAdapter = New ZKada_DbDataSetTableAdapters.ploto_paklaidos_koeficientaiTableAdapter
            PaklaidosKoeficientaiTableAdapter.Connection.ConnectionString = MyCommands.constr
            PaklaidosKoeficientaiTableAdapter.Fill(PaklaidosKoeficientaiTable)
        End If
        If IsNothing(KartografineMedziagaTable) Then
            KartografineMedziagaTable = New ZKada_DbDataSet.kartografine_medziagaDataTable
            KartografineMedziagaTableAdapter = New ZKada_DbDataSetTableAdapters.kartografine_medziagaTableAdapter
            KartografineMedziagaTableAdapter.Connection.ConnectionString = MyCommands.constr
            KartografineMedziagaTableAdapter.Fill(KartografineMedziagaTable)
        End If
        ' Index 0 is the "-" placeholder, so item n is the nth row of the table.
        KartografineMedziagaComboBox.Items.Clear()
        KartografineMedziagaComboBox.Items.Add("-")

        For Each bf As ZKada_DbDataSet.kartografine_medziagaRow In KartografineMedziagaTable
            KartografineMedziagaComboBox.Items.Add(bf.Pavadinimas)
        Next
        ' Selecting index 0 clears the results and disables area entry before any calculation
        ' runs.
        KartografineMedziagaComboBox.SelectedIndex = 0

        PlotasBox.Enabled = False
    End Sub

    Friend WithEvents PaklaidosKoeficientaiTableAdapter As ZKada_DbDataSetTableAdapters.ploto_paklaidos_koeficientaiTableAdapter
    Friend WithEvents KartografineMedziagaTableAdapter As ZKada_DbDataSetTableAdapters.kartografine_medziagaTableAdapter

    Private Sub KartografineMedziaga_SelectedIndexChanged(sender As Object, e As EventArgs) _
Handles KartografineMedziagaComboBox.SelectedIndexChanged
        ' Area entry is enabled only once a real item is chosen, and any area already typed is
        ' recalculated at once.
        If KartografineMedziagaComboBox.SelectedIndex > 0 Then
            PlotasBox.Enabled = True
            SkaiciuokPaklaida()
        Else
            PlotasBox.Enabled = False
            PaklaidaBox.Clear()
            MinPlotasBox.Clear()
            MaxPlotasBox.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Clears the three result boxes first, so invalid input or the placeholder leaves them empty.
    ''' </summary>
    Private Sub SkaiciuokPaklaida()
        Dim Koeficientas As Single
        PaklaidaBox.Clear()
        MinPlotasBox.Clear()
        MaxPlotasBox.Clear()

        If IsNumeric(PlotasBox.Text) And KartografineMedziagaComboBox.SelectedIndex > 0 _
        Then
            Dim KartographineMedziaga As Integer = KartografineMedziagaComboBox.SelectedIndex
            ' IsNumeric also accepts decimal text, and CInt rounds it to whole square metres.
            Dim SklypoPlotas As Integer = CInt(PlotasBox.Text)
            ' Converts to hectares at four decimals, because the range bounds are compared against
            ' this value. For example, 12345 becomes 1.2345.
            Dim SklypoPlotas_ha As Single = Math.Round(SklypoPlotas / 10000, 4)
            Dim i As ZKada_DbDataSet.ploto_paklaidos_koeficientaiRow
            ' The combo index is used directly as the Kartografine_medziaga key, so the order of
            ' the table rows has to match those key values.
            Dim ir() As ZKada_DbDataSet.ploto_paklaidos_koeficientaiRow = PaklaidosKoeficientaiTable.Select("Kartografine_medziaga = " _
                                                         + KartographineMedziaga.ToString)
            Dim resf As Boolean = False
            Dim IeskomasPlotas As Single = SklypoPlotas_ha
            ' First pass uses the exact hectares. If no range contains it, the second pass retries
            ' with the value rounded to one decimal, which covers gaps between bounds. For
            ' example, 1.2345 with ranges 1.0–1.2 and 1.3–2.0 matches 1.0–1.2 as 1.2.
            For n As Integer = 0 To 1
                For Each i In ir
                    If IeskomasPlotas >= i.Plotas_nuo And _
                    IeskomasPlotas <= i.Plotas_iki Then
                        Koeficientas = i.Koeficientas
                        resf = True
                        Exit For
                    End If
                Next
                If resf Then
                    Exit For
                End If
                IeskomasPlotas = Math.Round(IeskomasPlotas, 1)
            Next
            ' With no match, Koeficientas keeps its default of 0, so the tolerance shown is 0.
            If Not resf Then
                MsgBox("Nerastas ploto paklaidos skaičiavimo koeficientas!", _
                       MsgBoxStyle.Critical, "Perspėjimas!")
            End If
            Dim Paklaida As Integer
            ' Index 9 makes the tolerance proportional to the area in square metres. Every other
            ' choice scales it with the square root of the hectares.
            If KartographineMedziaga <> 9 Then
                ' For example, with coefficient 0.02 and 1.2345 ha: sqrt gives 1.11108, times 0.02
                ' gives 0.0222216, times 10000 gives 222. Math.Max keeps the square root from
                ' returning NaN for a negative area.
                Paklaida = CInt(Math.Round(Koeficientas * Math.Sqrt(Math.Max(SklypoPlotas_ha, 0.0F)) * 10000, 0))
            Else
                Paklaida = CInt(Math.Round(Koeficientas * SklypoPlotas, 0))
            End If
            ' For 12345 m² with a tolerance of 222, the bounds are 12123 and 12567.
            Dim MinPlotas As Integer = SklypoPlotas - Paklaida
            Dim MaxPlotas As Integer = SklypoPlotas + Paklaida
            PaklaidaBox.Text = Paklaida.ToString
            MinPlotasBox.Text = MinPlotas.ToString
            MaxPlotasBox.Text = MaxPlotas.ToString
        End If
    End Sub

    Private Sub PlotasBox_TextChanged(sender As Object, e As EventArgs) Handles _
 PlotasBox.TextChanged
        ' Every edit recalculates, including the edits made by the polyline pick.
        SkaiciuokPaklaida()
    End Sub

    Private Sub IšPOLYLINEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IšPOLYLINEToolStripMenuItem.Click
        Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database
        Dim ed As Editor = doc.Editor

        ' Lets the editor take the pick while the modal dialog is open.
        Using ed.StartUserInteraction(Me.Handle)
            Using tr As Transaction = db.TransactionManager.StartTransaction()
                Dim acTypValTyp(4) As TypedValue
                ' Matches only LWPOLYLINE entities whose group-70 flags are exactly 1 (closed) or
                ' 129 (closed plus linetype generation).
                acTypValTyp.SetValue(New TypedValue(DxfCode.Start, "LWpolyline"), 0)
                acTypValTyp.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 1)
                acTypValTyp.SetValue(New TypedValue(DxfCode.Int16, 1), 2)
                acTypValTyp.SetValue(New TypedValue(DxfCode.Int16, 129), 3)
                acTypValTyp.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 4)
                Dim acSelFtr As New SelectionFilter(acTypValTyp)
                Dim acSSPrompt As New PromptSelectionOptions()
                acSSPrompt.MessageForAdding = "Rodyk uždarą poliliniją:"
                ' Only one object is accepted, so the loop sets the area at most once.
                acSSPrompt.SingleOnly = True
                Dim acSSPromptRes As PromptSelectionResult = ed.GetSelection(acSSPrompt, acSelFtr)
                ' Do nothing if selection is unsuccessful
                If acSSPromptRes.Status = PromptStatus.OK Then
                    Dim acSSet As SelectionSet = acSSPromptRes.Value
                    For Each acSSObj As SelectedObject In acSSet
                        If Not IsDBNull(acSSObj) Then
                            Dim LWP As Polyline = tr.GetObject(acSSObj.ObjectId, OpenMode.ForRead)
                            ' The area is rounded to whole drawing units, and setting the text
                            ' triggers the recalculation.
                            PlotasBox.Text = Math.Round(LWP.Area, 0).ToString
                        End If
                    Next
                End If
                ' The transaction only reads, and committing ends it normally.
                tr.Commit()
            End Using
        End Using
    End Sub
End Class

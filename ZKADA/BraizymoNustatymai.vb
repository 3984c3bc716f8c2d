' Settings form that loads the settings table and the stored linetype scale factor, writes edits
' back on close, and applies each valid factor entered to the active drawing.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Public Class BraizymoNustatymai

    Private Sub BraizNust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string must be set before Fill so the adapter reads the shared database.
        Me.NustatymaiTableAdapter.Connection.ConnectionString = MyCommands.constr
        Me.NustatymaiTableAdapter.Fill(Me.ZKada_DbDataset.nustatymai)
        ' Setting Text raises TextChanged, so loading also reapplies the stored factor to LTSCALE.
        ComboBox1.Text = XrecordValdymas.ReadLTscaleKoef.ToString
    End Sub

    Private Sub BraizNust_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.NustatymaiTableAdapter.Update(Me.ZKada_DbDataset.nustatymai)
        ' Refilling the shared dataset after Update keeps MyCommands.ZKadaDB in step with the
        ' saved rows.
        Me.NustatymaiTableAdapter.Fill(MyCommands.ZKadaDB.nustatymai)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox1.TextChanged
        ' Blank, non-numeric, zero or negative text is ignored. For example, a factor of 2 with
        ' mast 100 gives LTSCALE 200.
        If IsNumeric(ComboBox1.Text) AndAlso CSng(ComboBox1.Text) > 0 Then
            Dim KoefMast As Single = ComboBox1.Text
            XrecordValdymas.SaveLTscaleKoef(KoefMast)
            Core.Application.DocumentManager.MdiActiveDocument.Database.Ltscale = KoefMast * MyCommands.mast
        End If
    End Sub
End Class

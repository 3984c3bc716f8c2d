<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BraizymoNustatymai
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.NustatymaiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ZKada_DbDataset = New ZKADA.ZKada_DbDataSet()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.NustatymaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.nustatymaiTableAdapter()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PavadinimasDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LayerDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LayercolorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LayerlinetypeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LayerLweightDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObjectcolorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObjectlinetypeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObjectLtscaleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObjectLweightDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BlocknameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NustatymaiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZKada_DbDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PavadinimasDataGridViewTextBoxColumn, Me.LayerDataGridViewTextBoxColumn, Me.LayercolorDataGridViewTextBoxColumn, Me.LayerlinetypeDataGridViewTextBoxColumn, Me.LayerLweightDataGridViewTextBoxColumn, Me.ObjectcolorDataGridViewTextBoxColumn, Me.ObjectlinetypeDataGridViewTextBoxColumn, Me.ObjectLtscaleDataGridViewTextBoxColumn, Me.ObjectLweightDataGridViewTextBoxColumn, Me.BlocknameDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.NustatymaiBindingSource
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(2, 15)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(714, 186)
        Me.DataGridView1.TabIndex = 0
        '
        'NustatymaiBindingSource
        '
        Me.NustatymaiBindingSource.DataMember = "nustatymai"
        Me.NustatymaiBindingSource.DataSource = Me.ZKada_DbDataset
        '
        'ZKada_DbDataset
        '
        Me.ZKada_DbDataset.DataSetName = "ZKada_DbDataset"
        Me.ZKada_DbDataset.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(75, 215)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(115, 46)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = "0 - byblock, 256 - bylayer, 1 - 255 pagal CAD spalvos indeksą"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(244, 215)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(115, 46)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = "-1 - bylayer, -2 - byblock, -3 - default, 0 - 0; 5-0.05; 9-0.09 ir t.t."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 216)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Spalva:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(370, 216)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(243, 26)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Santykis tarp brėžinio mastelio (0.5 - M 1:500," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 1" & _
    " - M 1:1000 ir t.t.) ir globalinio linijos tipo mastelio:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(718, 203)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'NustatymaiTableAdapter
        '
        Me.NustatymaiTableAdapter.ClearBeforeFill = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"0.5", "1.0", "1.5", "2.0"})
        Me.ComboBox1.Location = New System.Drawing.Point(624, 223)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(64, 21)
        Me.ComboBox1.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(203, 218)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Storis:"
        '
        'PavadinimasDataGridViewTextBoxColumn
        '
        Me.PavadinimasDataGridViewTextBoxColumn.DataPropertyName = "Pavadinimas"
        Me.PavadinimasDataGridViewTextBoxColumn.Frozen = True
        Me.PavadinimasDataGridViewTextBoxColumn.HeaderText = "Pavadinimas"
        Me.PavadinimasDataGridViewTextBoxColumn.Name = "PavadinimasDataGridViewTextBoxColumn"
        Me.PavadinimasDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PavadinimasDataGridViewTextBoxColumn.Width = 230
        '
        'LayerDataGridViewTextBoxColumn
        '
        Me.LayerDataGridViewTextBoxColumn.DataPropertyName = "Layer"
        Me.LayerDataGridViewTextBoxColumn.HeaderText = "Sluoksnio vardas"
        Me.LayerDataGridViewTextBoxColumn.Name = "LayerDataGridViewTextBoxColumn"
        Me.LayerDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LayerDataGridViewTextBoxColumn.ToolTipText = "Bus nustatytas einamu. Jei brėžinyje nėra, sukuriamas naujas"
        Me.LayerDataGridViewTextBoxColumn.Width = 170
        '
        'LayercolorDataGridViewTextBoxColumn
        '
        Me.LayercolorDataGridViewTextBoxColumn.DataPropertyName = "Layer_color"
        Me.LayercolorDataGridViewTextBoxColumn.HeaderText = "Sluoksnio spalva"
        Me.LayercolorDataGridViewTextBoxColumn.Name = "LayercolorDataGridViewTextBoxColumn"
        Me.LayercolorDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LayercolorDataGridViewTextBoxColumn.Width = 75
        '
        'LayerlinetypeDataGridViewTextBoxColumn
        '
        Me.LayerlinetypeDataGridViewTextBoxColumn.DataPropertyName = "Layer_linetype"
        Me.LayerlinetypeDataGridViewTextBoxColumn.HeaderText = "Sluoksnio linijos tipas"
        Me.LayerlinetypeDataGridViewTextBoxColumn.Name = "LayerlinetypeDataGridViewTextBoxColumn"
        Me.LayerlinetypeDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LayerlinetypeDataGridViewTextBoxColumn.ToolTipText = "Jei brėžinyje nėra, ieškomi ""acad.lin"" rinkmenoje"
        '
        'LayerLweightDataGridViewTextBoxColumn
        '
        Me.LayerLweightDataGridViewTextBoxColumn.DataPropertyName = "Layer_Lweight"
        Me.LayerLweightDataGridViewTextBoxColumn.HeaderText = "Sluoksnio linijos storis"
        Me.LayerLweightDataGridViewTextBoxColumn.Name = "LayerLweightDataGridViewTextBoxColumn"
        Me.LayerLweightDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LayerLweightDataGridViewTextBoxColumn.Width = 75
        '
        'ObjectcolorDataGridViewTextBoxColumn
        '
        Me.ObjectcolorDataGridViewTextBoxColumn.DataPropertyName = "Object_color"
        Me.ObjectcolorDataGridViewTextBoxColumn.HeaderText = "Objekto spalva"
        Me.ObjectcolorDataGridViewTextBoxColumn.Name = "ObjectcolorDataGridViewTextBoxColumn"
        Me.ObjectcolorDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ObjectcolorDataGridViewTextBoxColumn.Width = 60
        '
        'ObjectlinetypeDataGridViewTextBoxColumn
        '
        Me.ObjectlinetypeDataGridViewTextBoxColumn.DataPropertyName = "Object_linetype"
        Me.ObjectlinetypeDataGridViewTextBoxColumn.HeaderText = "Objekto linijos tipas"
        Me.ObjectlinetypeDataGridViewTextBoxColumn.Name = "ObjectlinetypeDataGridViewTextBoxColumn"
        Me.ObjectlinetypeDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ObjectlinetypeDataGridViewTextBoxColumn.ToolTipText = "Jei brėžinyje nėra, ieškomi ""acad.lin"" rinkmenoje"
        '
        'ObjectLtscaleDataGridViewTextBoxColumn
        '
        Me.ObjectLtscaleDataGridViewTextBoxColumn.DataPropertyName = "Object_Ltscale"
        Me.ObjectLtscaleDataGridViewTextBoxColumn.HeaderText = "Objekto lin. tipo mastelis"
        Me.ObjectLtscaleDataGridViewTextBoxColumn.Name = "ObjectLtscaleDataGridViewTextBoxColumn"
        Me.ObjectLtscaleDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ObjectLtscaleDataGridViewTextBoxColumn.Width = 70
        '
        'ObjectLweightDataGridViewTextBoxColumn
        '
        Me.ObjectLweightDataGridViewTextBoxColumn.DataPropertyName = "Object_Lweight"
        Me.ObjectLweightDataGridViewTextBoxColumn.HeaderText = "Objekto linijos storis"
        Me.ObjectLweightDataGridViewTextBoxColumn.Name = "ObjectLweightDataGridViewTextBoxColumn"
        Me.ObjectLweightDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ObjectLweightDataGridViewTextBoxColumn.Width = 60
        '
        'BlocknameDataGridViewTextBoxColumn
        '
        Me.BlocknameDataGridViewTextBoxColumn.DataPropertyName = "Block_name"
        Me.BlocknameDataGridViewTextBoxColumn.HeaderText = "Bloko vardas"
        Me.BlocknameDataGridViewTextBoxColumn.Name = "BlocknameDataGridViewTextBoxColumn"
        Me.BlocknameDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BlocknameDataGridViewTextBoxColumn.ToolTipText = "Naudojamas esamas (turi būti atributai NR, KODAS (išsk. KT)), jei brėž. nėra - suk" & _
    "uriamas"
        Me.BlocknameDataGridViewTextBoxColumn.Width = 110
        '
        'BraizymoNustatymai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 267)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.Name = "BraizymoNustatymai"
        Me.ShowIcon = False
        Me.Text = "Braižymo nustatymai"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NustatymaiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZKada_DbDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ZKada_DbDataset As ZKADA.ZKada_DbDataSet
    Friend WithEvents NustatymaiBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents NustatymaiTableAdapter As ZKADA.ZKada_DbDataSetTableAdapters.nustatymaiTableAdapter
    Friend WithEvents PavadinimasDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LayerDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LayercolorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LayerlinetypeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LayerLweightDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjectcolorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjectlinetypeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjectLtscaleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjectLweightDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BlocknameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

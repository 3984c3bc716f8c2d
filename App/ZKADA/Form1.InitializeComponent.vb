' A small WinForms window that lays out one button, a typed dataset and nine table adapters, each
' set to clear its target table before filling it. The dataset's initialization is bracketed by
' BeginInit and EndInit, and layout is suspended while the controls are set up. The window closes
' itself as soon as it is first shown.
Namespace ZKADA
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Shown is raised after the form is first displayed, so Close here ends the form right
        ' after it appears.
        Close()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes base disposal run even if disposing the component container throws.
        Try
            ' The container is disposed only on explicit disposal, not during finalization, and
            ' only if it exists.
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ZKada_DbDataSet = New ZKADA.ZKada_DbDataSet()
        Me.ZPDRIS_EO_savybesTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_EO_savybesTableAdapter()
        Me.BudasTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.budasTableAdapter()
        Me.ApribojimasTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.apribojimasTableAdapter()
        Me.ZPDRIS_klasifikatoriaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_klasifikatoriaiTableAdapter()
        Me.SZNS_atributiniai_laukaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.SZNS_atributiniai_laukaiTableAdapter()
        Me.SZNS_klasifikatoriaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.SZNS_klasifikatoriaiTableAdapter()
        Me.SZNS_sluoksniaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.SZNS_sluoksniaiTableAdapter()
        Me.ZPDRIS_sluoksniaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_sluoksniaiTableAdapter()
        Me.ZPDRIS_atributiniai_laukaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_atributiniai_laukaiTableAdapter()
        CType(Me.ZKada_DbDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(18, 18)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(218, 37)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Update ZKada_Db.mdf"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ZKada_DbDataSet
        '
        Me.ZKada_DbDataSet.DataSetName = "ZKada_DbDataSet"
        Me.ZKada_DbDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ZPDRIS_EO_savybesTableAdapter
        '
        Me.ZPDRIS_EO_savybesTableAdapter.ClearBeforeFill = True
        '
        'BudasTableAdapter
        '
        Me.BudasTableAdapter.ClearBeforeFill = True
        '
        'ApribojimasTableAdapter
        '
        Me.ApribojimasTableAdapter.ClearBeforeFill = True
        '
        'ZPDRIS_klasifikatoriaiTableAdapter
        '
        Me.ZPDRIS_klasifikatoriaiTableAdapter.ClearBeforeFill = True
        '
        'SZNS_atributiniai_laukaiTableAdapter
        '
        Me.SZNS_atributiniai_laukaiTableAdapter.ClearBeforeFill = True
        '
        'SZNS_klasifikatoriaiTableAdapter
        '
        Me.SZNS_klasifikatoriaiTableAdapter.ClearBeforeFill = True
        '
        'SZNS_sluoksniaiTableAdapter
        '
        Me.SZNS_sluoksniaiTableAdapter.ClearBeforeFill = True
        '
        'ZPDRIS_sluoksniaiTableAdapter
        '
        Me.ZPDRIS_sluoksniaiTableAdapter.ClearBeforeFill = True
        '
        'ZPDRIS_atributiniai_laukaiTableAdapter
        '
        Me.ZPDRIS_atributiniai_laukaiTableAdapter.ClearBeforeFill = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 69)
        Me.Controls.Add(Me.Button1)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Form1"
        Me.Text = "ZKada DB atnaujinimas"
        CType(Me.ZKada_DbDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ZPDRIS_EO_savybesTableAdapter As ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_EO_savybesTableAdapter
    Friend WithEvents ZPDRIS_klasifikatoriaiTableAdapter As ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_klasifikatoriaiTableAdapter
    Friend WithEvents SZNS_atributiniai_laukaiTableAdapter As ZKADA.ZKada_DbDataSetTableAdapters.SZNS_atributiniai_laukaiTableAdapter
    Friend WithEvents ZPDRIS_sluoksniaiTableAdapter As ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_sluoksniaiTableAdapter
    Friend WithEvents ZPDRIS_atributiniai_laukaiTableAdapter As ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_atributiniai_laukaiTableAdapter
End Class
End Namespace

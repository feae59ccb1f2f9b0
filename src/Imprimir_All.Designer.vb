<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Imprimir_All
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Imprimir_All))
        Me.EspecificacionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.bdDataSet = New e_Flow.bdDataSet()
        Me.ResultadosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ProyectoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tabla_ResultadosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.ProyectoTableAdapter = New e_Flow.bdDataSetTableAdapters.ProyectoTableAdapter()
        Me.Tabla_ResultadosTableAdapter = New e_Flow.bdDataSetTableAdapters.Tabla_ResultadosTableAdapter()
        Me.EspecificacionTableAdapter = New e_Flow.bdDataSetTableAdapters.EspecificacionTableAdapter()
        Me.ResultadosTableAdapter = New e_Flow.bdDataSetTableAdapters.ResultadosTableAdapter()
        CType(Me.EspecificacionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bdDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultadosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProyectoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tabla_ResultadosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EspecificacionBindingSource
        '
        Me.EspecificacionBindingSource.DataMember = "Especificacion"
        Me.EspecificacionBindingSource.DataSource = Me.bdDataSet
        '
        'bdDataSet
        '
        Me.bdDataSet.DataSetName = "bdDataSet"
        Me.bdDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ResultadosBindingSource
        '
        Me.ResultadosBindingSource.DataMember = "Resultados"
        Me.ResultadosBindingSource.DataSource = Me.bdDataSet
        '
        'ProyectoBindingSource
        '
        Me.ProyectoBindingSource.DataMember = "Proyecto"
        Me.ProyectoBindingSource.DataSource = Me.bdDataSet
        '
        'Tabla_ResultadosBindingSource
        '
        Me.Tabla_ResultadosBindingSource.DataMember = "Tabla_Resultados"
        Me.Tabla_ResultadosBindingSource.DataSource = Me.bdDataSet
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "bdDataSet_Especificacion"
        ReportDataSource1.Value = Me.EspecificacionBindingSource
        ReportDataSource2.Name = "bdDataSet_Resultados"
        ReportDataSource2.Value = Me.ResultadosBindingSource
        ReportDataSource3.Name = "bdDataSet_Proyecto"
        ReportDataSource3.Value = Me.ProyectoBindingSource
        ReportDataSource4.Name = "bdDataSet_Tabla_Resultados"
        ReportDataSource4.Value = Me.Tabla_ResultadosBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource2)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource3)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource4)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "e_Flow.e_Flow Report.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(655, 535)
        Me.ReportViewer1.TabIndex = 0
        '
        'ProyectoTableAdapter
        '
        Me.ProyectoTableAdapter.ClearBeforeFill = True
        '
        'Tabla_ResultadosTableAdapter
        '
        Me.Tabla_ResultadosTableAdapter.ClearBeforeFill = True
        '
        'EspecificacionTableAdapter
        '
        Me.EspecificacionTableAdapter.ClearBeforeFill = True
        '
        'ResultadosTableAdapter
        '
        Me.ResultadosTableAdapter.ClearBeforeFill = True
        '
        'Imprimir_All
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 535)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Imprimir_All"
        Me.Text = "Print Preview"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.EspecificacionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bdDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultadosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProyectoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tabla_ResultadosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents ProyectoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents bdDataSet As e_Flow.bdDataSet
    Friend WithEvents Tabla_ResultadosBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProyectoTableAdapter As e_Flow.bdDataSetTableAdapters.ProyectoTableAdapter
    Friend WithEvents Tabla_ResultadosTableAdapter As e_Flow.bdDataSetTableAdapters.Tabla_ResultadosTableAdapter
    Friend WithEvents EspecificacionBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EspecificacionTableAdapter As e_Flow.bdDataSetTableAdapters.EspecificacionTableAdapter
    Friend WithEvents ResultadosBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ResultadosTableAdapter As e_Flow.bdDataSetTableAdapters.ResultadosTableAdapter
End Class

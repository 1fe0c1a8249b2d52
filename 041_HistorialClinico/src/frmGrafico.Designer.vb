<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrafico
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGrafico))
        Me.InformesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InformesDataSet = New HistorialClinico.InformesDataSet()
        Me.SubInformesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.InformesTableAdapter = New HistorialClinico.InformesDataSetTableAdapters.InformesTableAdapter()
        Me.SubInformesTableAdapter = New HistorialClinico.InformesDataSetTableAdapters.SubInformesTableAdapter()
        CType(Me.InformesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InformesDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubInformesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'InformesBindingSource
        '
        Me.InformesBindingSource.DataMember = "Informes"
        Me.InformesBindingSource.DataSource = Me.InformesDataSet
        '
        'InformesDataSet
        '
        Me.InformesDataSet.DataSetName = "InformesDataSet"
        Me.InformesDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SubInformesBindingSource
        '
        Me.SubInformesBindingSource.DataMember = "SubInformes"
        Me.SubInformesBindingSource.DataSource = Me.InformesDataSet
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "HistorialClinico.ReportInforme.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(1036, 761)
        Me.ReportViewer1.TabIndex = 0
        '
        'InformesTableAdapter
        '
        Me.InformesTableAdapter.ClearBeforeFill = True
        '
        'SubInformesTableAdapter
        '
        Me.SubInformesTableAdapter.ClearBeforeFill = True
        '
        'frmGrafico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 761)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmGrafico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Informes Gráficos y Gestión Clínica"
        Me.TopMost = True
        CType(Me.InformesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InformesDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubInformesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents InformesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents InformesDataSet As HistorialClinico.InformesDataSet
    Friend WithEvents InformesTableAdapter As HistorialClinico.InformesDataSetTableAdapters.InformesTableAdapter
    Friend WithEvents SubInformesTableAdapter As HistorialClinico.InformesDataSetTableAdapters.SubInformesTableAdapter
    Friend WithEvents SubInformesBindingSource As System.Windows.Forms.BindingSource
End Class

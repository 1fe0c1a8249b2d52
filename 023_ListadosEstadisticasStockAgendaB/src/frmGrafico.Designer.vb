<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrafico
    Inherits System.Windows.Forms.Form

    'UserForm overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.  
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGrafico))
        Me.InformesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReportData = New Listados_Estadisticas_Stock_Agenda_Bonos.InformesDataSet()
        Me.SubInformesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Viewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.InformesAdapter = New Listados_Estadisticas_Stock_Agenda_Bonos.InformesDataSetTableAdapters.InformesTableAdapter()
        Me.SubInformesAdapter = New Listados_Estadisticas_Stock_Agenda_Bonos.InformesDataSetTableAdapters.SubInformesTableAdapter()
        CType(Me.InformesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubInformesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'InformesBindingSource
        '
        Me.InformesBindingSource.DataMember = "Informes"
        Me.InformesBindingSource.DataSource = Me.ReportData
        '
        'ReportData
        '
        Me.ReportData.DataSetName = "InformesDataSet"
        Me.ReportData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SubInformesBindingSource
        '
        Me.SubInformesBindingSource.DataMember = "SubInformes"
        Me.SubInformesBindingSource.DataSource = Me.ReportData
        '
        'Viewer
        '
        Me.Viewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Viewer.LocalReport.ReportEmbeddedResource = "Listados_Estadisticas_Stock_Agenda_Bonos.Grafico.rdlc"
        Me.Viewer.Location = New System.Drawing.Point(0, 0)
        Me.Viewer.Name = "ReportViewer1"
        Me.Viewer.Size = New System.Drawing.Size(1036, 761)
        Me.Viewer.TabIndex = 0
        '
        'InformesAdapter
        '
        Me.InformesAdapter.ClearBeforeFill = True
        '
        'SubInformesAdapter
        '
        Me.SubInformesAdapter.ClearBeforeFill = True
        '
        'frmGrafico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 761)
        Me.Controls.Add(Me.Viewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmGrafico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmMasInfo"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.InformesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubInformesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Viewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents InformesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ReportData As Listados_Estadisticas_Stock_Agenda_Bonos.InformesDataSet
    Friend WithEvents InformesAdapter As Listados_Estadisticas_Stock_Agenda_Bonos.InformesDataSetTableAdapters.InformesTableAdapter
    Friend WithEvents SubInformesAdapter As Listados_Estadisticas_Stock_Agenda_Bonos.InformesDataSetTableAdapters.SubInformesTableAdapter
    Friend WithEvents SubInformesBindingSource As System.Windows.Forms.BindingSource
End Class

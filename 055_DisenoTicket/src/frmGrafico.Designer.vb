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
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.InformesDataSet = New DisenoTicket.InformesDataSet()
        Me.InformesTableAdapter = New DisenoTicket.InformesDataSetTableAdapters.InformesTableAdapter()
        Me.SubInformesTableAdapter = New DisenoTicket.InformesDataSetTableAdapters.SubInformesTableAdapter()
        CType(Me.InformesDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(1036, 761)
        Me.ReportViewer1.TabIndex = 0
        '
        'InformesDataSet
        '
        Me.InformesDataSet.DataSetName = "InformesDataSet"
        Me.InformesDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        Me.Name = "frmGrafico"
        Me.Text = "frmGrafico"
        CType(Me.InformesDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents InformesDataSet As DisenoTicket.InformesDataSet
    Friend WithEvents InformesTableAdapter As DisenoTicket.InformesDataSetTableAdapters.InformesTableAdapter
    Friend WithEvents SubInformesTableAdapter As DisenoTicket.InformesDataSetTableAdapters.SubInformesTableAdapter
End Class

' Fills the Informes and SubInformes tables of a typed dataset when the form loads, then binds
' them to a ReportViewer local report. The main report reads Informes. Each subreport instance
' raises SubreportProcessing, and its handler supplies SubInformes under the same data source
' name, "DataSet".
Imports Microsoft.Reporting.WinForms
Public Class frmGrafico
    Private posX As Double
    Private posY As Double

    Public Sub New()
        lanzarPrincipal()
    End Sub

    Public Sub lanzarPrincipal()
        InitializeComponent()
    End Sub


    Private Sub frmReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Cargamos datos en las tablas
        Dim regInformes As Integer
        regInformes = Me.InformesTableAdapter.Fill(Me.InformesDataSet.Informes)
        Me.SubInformesTableAdapter.Fill(Me.InformesDataSet.SubInformes)

        'SE DISPARA PARA  CADA LINEA SUB 
        AddHandler Me.ReportViewer1.LocalReport.SubreportProcessing, AddressOf infoParametros
        '''''''' DATOS PRINCIPAL
        Dim rds1 As New ReportDataSource
        rds1.Name = "DataSet"
        rds1.Value = Me.InformesDataSet.Informes


        Me.ReportViewer1.LocalReport.DataSources.Add(rds1)

        ' The subreport handler is attached above, before this call, because rendering the report
        ' is what raises the subreport events.
        Me.ReportViewer1.RefreshReport()
    End Sub

    Public Sub infoParametros(sender As Object, e As SubreportProcessingEventArgs)

        Dim rdsResultado As New ReportDataSource

        rdsResultado.Name = "DataSet"

        ' Nothing here filters by e.Parameters, so every subreport instance gets the same full
        ' table.
        rdsResultado.Value = Me.InformesDataSet.SubInformes

        e.DataSources.Add(rdsResultado)
    End Sub

End Class

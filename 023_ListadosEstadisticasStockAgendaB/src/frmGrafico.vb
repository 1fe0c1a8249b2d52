' Displays a local report: on load it fills the Informes and SubInformes tables, binds Informes to
' the main report as DataSet1, and registers a subreport handler that gives every subreport the
' SubInformes table under that same name, so both fills must finish before RefreshReport.
Imports Microsoft.Reporting.WinForms

Public Class frmGrafico
    Private TMUltimoClick As Double
    Private TMPenultimoClick As Double


    Public Sub New()

        lanzarPrincipal()
    End Sub

    Public Sub lanzarPrincipal()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

  Private Sub frmGrafico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    Me.InformesAdapter.Fill(Me.ReportData.Informes)
    Me.SubInformesAdapter.Fill(Me.ReportData.SubInformes)

    ' Attached before RefreshReport so subreports processed during that render already get their
    ' data.
    AddHandler Me.Viewer.LocalReport.SubreportProcessing, AddressOf infoParametros

    Dim ds1 As New ReportDataSource
    ds1.Name = "DataSet1"
    ds1.Value = Me.ReportData.Informes
    Me.Viewer.LocalReport.DataSources.Add(ds1)

    Me.Viewer.RefreshReport()

  End Sub

  Public Sub infoParametros(ByVal sender As System.Object, _
                                      ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)

    Dim ds1 As New ReportDataSource
    ds1.Name = "DataSet1"
    ds1.Value = Me.ReportData.SubInformes
    e.DataSources.Add(ds1)

  End Sub

End Class

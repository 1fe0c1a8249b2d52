' Form that shows a report: the constructor builds the designer controls and resizes the form
' through AppState.Redimensionar, and Load fills the Informes table and binds it to the viewer.
Imports StockApp.Support

Public Class frmGrafico
    Inherits System.Windows.Forms.Form
    Private M_AB_Tamano As Double
    Private M_AL_Tamano As Double
    Sub New()
        Call lanzarPrincipal()
    End Sub

    Public Sub lanzarPrincipal()

        ' Este método de llamada es exigido por el Diseñador.
        InitializeComponent()

        Call AppState.Redimensionar.ObtenerDimensiones(M_AB_Tamano, M_AL_Tamano)

        ' The two fields, after ObtenerDimensiones, are the base size for scaling this form.
        Call AppState.Redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, M_AB_Tamano, M_AL_Tamano, True)

        ' The fields then keep the form's post-resize size.
        M_AB_Tamano = Me.Width
        M_AL_Tamano = Me.Height
        AppState.ColorLetraIcon = AppState.Theme.Obtenercolorletra


    End Sub

    Private Sub frmGrafico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.InformesTableAdapter.Fill(Me.InformesDataSet.Informes)
        Dim rdc As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        ' The ReportViewer matches this name against the dataset name in the report definition.
        rdc.Name = "InformesDataSet"
        rdc.Value = Me.InformesDataSet.Informes
        Me.ReportViewer.LocalReport.DataSources.Add(rdc)
        ' Runs after the source is added, so the report renders with the filled data.
        Me.ReportViewer.RefreshReport()
    End Sub
End Class

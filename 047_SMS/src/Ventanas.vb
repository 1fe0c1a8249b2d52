' Ventana que la parte SMS abre y que no está en el primer commit: el gráfico de envíos (frmGrafico). La búsqueda de
' clientes (Buscar.Clientes) es la de 041, compilada en Controles. La espera es la de 055 (frmEspera, importada en el
' .vbproj); el nombre antiguo de la configuración regional (ConfRegional.frm_Principal) está en 043 (OtrosNombres.vb).

''' <summary>El gráfico de envíos por mes: el visor de informes con las filas de [Consultas estadísticas].</summary>
Public Class frmGrafico
    Inherits Form
    Friend WithEvents ReportViewer1 As New Microsoft.Reporting.WinForms.ReportViewer With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Gráfico de envíos"
        Size = New Size(800, 500)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(ReportViewer1)
    End Sub

    Private Sub frmGrafico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tabla As New DataTable
        Call New OleDbDataAdapter("SELECT * FROM [Consultas estadísticas]", AppGlobals.AppGlobals2.SecondaryConnection).Fill(tabla)
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource With {.Name = "DataSet1", .Value = tabla})
        ReportViewer1.RefreshReport()
    End Sub
End Class

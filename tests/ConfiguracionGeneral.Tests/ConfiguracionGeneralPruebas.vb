Imports Configuracion

''' <summary>
''' Los trabajos de la configuración general (060) sobre la base de prueba: frm_Principal como lo abre el arranque.
''' </summary>
Public Class ConfiguracionGeneralPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList() : ventana.Close() : ventana.Dispose() : Next
        conexion.Close()
    End Sub

    <Fact>
    Public Sub J1_AlAbrirLaLicenciaNoPasaYLaVentanaSeCierraSinCargarDatos()
        Dim ventana As New frm_Principal(conexion, "C", "P", New Utilidades.Redimensionar(conexion, "C", "P"), "Español")
        ' La consulta del tipo de licencia (Utilidades1.ObtenerTipoLic) es una cadena oculta: la comprobación no
        ' responde, la carga se detiene y Mono cierra la ventana.
        ventana.Show()
        Assert.True(ventana.IsDisposed)
    End Sub
End Class

''' <summary>
''' Elige qué estadística de los correos ver: los correos enviados entre dos fechas (FrmFechas y FrmEstadisticas) o el
''' gráfico (FrmGrafico). Estas dos son de 044_ServicioCorreos, que usa EnviarCorreo de esta parte: se crean por su nombre.
''' </summary>
Public Class FrmOpcionesEstadisticas
    Inherits FormularioMenu

    Public Sub New(conexion As OleDbConnection, ancho As Double, alto As Double, disco As String, proc As String)
        MyBase.New(conexion, ancho, alto, disco, proc)
        Text = "Estadísticas"
        Boton("Gráfico", AddressOf btnGrafico_Click)
        Boton("Correos enviados", AddressOf btnCorreosEnviados_Click)
        Preparar()
    End Sub

    Friend Sub btnCorreosEnviados_Click(sender As Object, e As EventArgs)
        Dim fechas As New FrmFechas(Cn, ancho, alto, disco_num, procesador)
        If fechas.ShowDialog() = DialogResult.OK Then
            Dim estadisticas As Object = Activator.CreateInstance(Type.GetType("ServicioCorreos.FrmEstadisticas, ServicioCorreos", True), Cn, ancho, alto, disco_num, procesador, fechas.FechaInicio, fechas.FechaFin)
            estadisticas.Show()
        End If
    End Sub

    Friend Sub btnGrafico_Click(sender As Object, e As EventArgs)
        Dim grafico As Object = Activator.CreateInstance(Type.GetType("ServicioCorreos.FrmGrafico, ServicioCorreos", True), Cn, ancho, alto, disco_num, procesador)
        grafico.Show()
    End Sub
End Class

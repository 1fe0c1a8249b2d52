''' <summary>Los trabajos de 019_Bonos sobre la base de prueba.</summary>
Public Class BonosPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    <Fact>
    Public Sub LaEsperaSeCierraSolaEnSuSitio()
        Dim espera As New Bonos.frmEspera(conexion, New Point(40, 30), New Size(220, 136), New Utilidades.Redimensionar(conexion, "C", "1"), "ESP")
        espera.Show()
        Assert.Equal(New Point(40, 30), espera.Location)
        Dim limite = Date.Now.AddSeconds(10)
        While Not espera.IsDisposed AndAlso Date.Now < limite
            Application.DoEvents()
        End While
        Assert.True(espera.IsDisposed)
    End Sub

    ''' <summary>La consulta del detalle de la factura y la tabla de destino están en la tabla oculta (""): sin consulta
    ''' no hay lector, y la copia se detiene sin escribir nada.</summary>
    <Fact>
    Public Sub SinLaConsultaOcultaNoCopiaNada()
        Using devolucion As New Bonos.frm_DevolucionBono()
            Assert.Throws(Of NullReferenceException)(Sub() devolucion.GrabarDetalle_Rectificativa(New Utilidades.ConexionBD(conexion), 7, 5))
        End Using
    End Sub

    <Fact>
    Public Sub LosAjustesAbrenLaBaseDeInformes()
        Dim ajustes = Type.GetType("Bonos.My.MySettings, Bonos").GetProperty("Default").GetValue(Nothing)
        Dim cadena = CStr(ajustes.GetType().GetProperty("InformesConnectionString").GetValue(ajustes))
        Using informes As New OleDbConnection(cadena)
            informes.Open()
            Assert.Equal(ConnectionState.Open, informes.State)
        End Using
    End Sub
End Class

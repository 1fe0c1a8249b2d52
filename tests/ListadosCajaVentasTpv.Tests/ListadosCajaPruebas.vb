''' <summary>
''' 046 Listados_Caja sobre la base de prueba. Todo su SQL (tablas, columnas y consultas de los movimientos) está entre
''' los textos ocultos (StringResources): cada listado se detiene en su primera consulta oculta.
''' </summary>
Public Class ListadosCajaPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly listado As Listados_Caja

    Public Sub New()
        Dim bd As New Utilidades.ConexionBD(conexion)
        listado = New Listados_Caja(bd, bd, conexion.ConnectionString, #1/1/2026#, #1/31/2026#)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    <Fact>
    Public Sub CajaDiariaTotalizadaPorClientesSeDetieneEnSuSqlOculto()
        Assert.ThrowsAny(Of Exception)(Sub() listado.CrearListadoCajaDiariaGeneralTotalizadoClientes())
    End Sub

    <Fact>
    Public Sub CajaDiariaGeneralSeDetieneEnSuSqlOculto()
        Assert.ThrowsAny(Of Exception)(Sub() listado.CrearListadoCajaDiariaGeneral())
    End Sub

    <Fact>
    Public Sub VentasTotalizadasSeDetieneEnSuSqlOculto()
        Assert.ThrowsAny(Of Exception)(Sub() listado.ObtenerVentasTotalizado())
    End Sub

    <Fact>
    Public Sub TotalesDeImpuestosPidenElProcedimientoDeSqlServer()
        Assert.ThrowsAny(Of Exception)(Sub() listado.Obtenertotalesimpuestos())
    End Sub
End Class

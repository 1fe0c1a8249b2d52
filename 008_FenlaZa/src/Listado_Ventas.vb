Imports Npgsql

' Los listados de ventas que abre la consulta de facturas (R, F y T según el tipo de programa) son el listado de ventas
' VeriFactu de la parte con otro nombre: el listado TicketBAI es el listado VeriFactu completo entre las dos fechas.

Public Class Listado_Ventas_R
    Inherits Listado_Ventas_VF_F
    Public Sub New(conexion As NpgsqlConnection, conexionInformes As NpgsqlConnection, posicionEspera As Point, tamañoEspera As Size, colorEspera As ColorearNet, tamEspera As RedimensionarNet, idiomaTrad As String, tipo_programa As String, migracion As Boolean)
        MyBase.New(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_programa, migracion)
    End Sub
End Class

Public Class Listado_Ventas_F
    Inherits Listado_Ventas_VF_F
    Public Sub New(conexion As NpgsqlConnection, conexionInformes As NpgsqlConnection, posicionEspera As Point, tamañoEspera As Size, colorEspera As ColorearNet, tamEspera As RedimensionarNet, idiomaTrad As String, tipo_programa As String, migracion As Boolean)
        MyBase.New(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_programa, migracion)
    End Sub
End Class

Public Class Listado_Ventas_T
    Inherits Listado_Ventas_VF_F
    Public Sub New(conexion As NpgsqlConnection, conexionInformes As NpgsqlConnection, posicionEspera As Point, tamañoEspera As Size, colorEspera As ColorearNet, tamEspera As RedimensionarNet, idiomaTrad As String, tipo_programa As String, migracion As Boolean)
        MyBase.New(conexion, conexionInformes, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad, tipo_programa, migracion)
    End Sub
End Class

Partial Public Class Listado_Ventas_VF_F
    ''' <summary>El listado entre las dos fechas, de todas las tiendas y ventas (clientes, comprobante y factura no lo filtran).</summary>
    Public Sub CrearListadoVentasTicketBai(desde As Date, hasta As Date, clienteDesde As String, clienteHasta As String, tipoComprobante As String, codigoFactura As String)
        CrearListadoVentasVeriFactu(desde, hasta, True, "")
    End Sub
End Class

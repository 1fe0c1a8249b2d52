' La parte de Venta que llaman frm_Caja y
' frmVentasActivas sobre las ventas abiertas (MovimAbiertos) y las cerradas (facturas_cabecera, como en 038).
Imports UtilidadesNet

Partial Public Class Venta
    Private bd As Utilidades.ConexionBD

    Public Sub New(ByVal bd As Utilidades.ConexionBD)
        Me.bd = bd
    End Sub

    ''' <summary>True si la venta temporal ya tiene factura; numFacturayaCerrada recibe su número.</summary>
    Public Function VentaYaCerrada(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, ByRef numFacturayaCerrada As Long, Optional ByVal esBoleta As Boolean = False) As Boolean
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader("select * From [facturas_cabecera] where Cab_NumVenta = ?", numVenta)
        VentaYaCerrada = dt.Read
        If VentaYaCerrada Then numFacturayaCerrada = dt.Item("Cab_NumFactura")
        dt.Close()
    End Function

    ''' <summary>Quita la venta abierta sin cobrar de la lista de ventas abiertas.</summary>
    Public Sub BorrarVentaTemporal(ByVal bd As Utilidades.ConexionBD, ByVal numVentaTemporal As Long, ByVal disco_num As String, Optional ByVal conReservas As Boolean = False)
        Dim comando As New OleDbCommand("DELETE FROM MovimAbiertos WHERE NumVenta = ?", bd._conexion)
        comando.Parameters.AddWithValue("NumVenta", numVentaTemporal)
        If bd._conexion.State <> ConnectionState.Open Then bd._conexion.Open()
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>Las ventas abiertas (filas de MovimAbiertos).</summary>
    Public Function ObtenerCantidadVentasActivas(ByVal bd As Utilidades.ConexionBD) As Integer
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT COUNT(*) FROM MovimAbiertos")
        If dt.Read Then ObtenerCantidadVentasActivas = CInt(dt(0))
        dt.Close()
    End Function

    ''' <summary>Las ventas abiertas de la empresa de la caja.</summary>
    Public Function ObtenerCantidadVentasActivas(ByVal empresa As Integer) As Integer
        Return ObtenerCantidadVentasActivas(bd)
    End Function

    ''' <summary>El número de la última factura (facturas_cabecera).</summary>
    Public Function ObtenerUltimoNumFacReal(ByVal empresa As Integer) As Long
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT MAX(Cab_NumFactura) FROM [facturas_cabecera]")
        If dt.Read AndAlso Not IsDBNull(dt(0)) Then ObtenerUltimoNumFacReal = CLng(dt(0))
        dt.Close()
    End Function

    ''' <summary>Un producto sin código no lleva stock.</summary>
    Public Function ProductoNoGestionaStock(ByVal codigo As Object) As Boolean
        Return IsDBNull(codigo) OrElse CStr(codigo) = ""
    End Function

    ''' <summary>El stock del producto (prod.stock).</summary>
    Public Function StockActual(ByVal bd As Utilidades.ConexionBD, ByVal codigo As Object) As Double
        Dim comando As New OleDbCommand("SELECT stock FROM prod WHERE codigo = ?", bd._conexion)
        comando.Parameters.AddWithValue("codigo", codigo)
        If bd._conexion.State <> ConnectionState.Open Then bd._conexion.Open()
        Dim valor As Object = comando.ExecuteScalar()
        Return If(valor Is Nothing OrElse IsDBNull(valor), 0, CDbl(valor))
    End Function
End Class

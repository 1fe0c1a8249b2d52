' Las consultas del motor de impresión sobre la venta (TicketQueries). Sus tablas y
' columnas son las del SQL oculto del motor (ResourceStrings): no hay consulta que enviar, y cada una responde como
' sin datos ("", 0, False).
Imports UtilidadesNet

''' <summary>
''' Every function here ignores the ConexionNet it is given and sends no query, so each returns a
''' fixed answer: False, "", 0, or the sale number passed in.
''' </summary>
Friend Module TicketQueries
    ''' <summary>
    ''' The result is False whatever the connection holds, and the two footer checks below answer
    ''' the same way.
    ''' </summary>
    Public Function CentrarLineaFactura(ByVal conexion As ConexionNet) As Boolean
        Return False
    End Function
    Public Function CentrarLineaPie1(ByVal conexion As ConexionNet) As Boolean
        Return False
    End Function
    Public Function CentrarLineaPie2(ByVal conexion As ConexionNet) As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Both QR lookups give the same answer for any connection: this flag is False and
    ''' ObtenerTextoQR returns "".
    ''' </summary>
    Public Function ImprimirCodigoQR(ByVal conexion As ConexionNet) As Boolean
        Return False
    End Function
    Public Function ObtenerTextoQR(ByVal conexion As ConexionNet) As String
        Return ""
    End Function
    ''' <summary>
    ''' The sale id is taken as a String here but as a Long in most other lookups; none of them
    ''' reads it.
    ''' </summary>
    Public Function GetDeliveryNotes(ByVal conexion As ConexionNet, ByVal idVenta As String) As String
        Return ""
    End Function
    Public Function ObtenerObservacionesPedido(ByVal conexion As ConexionNet, ByVal idVenta As String) As String
        Return ""
    End Function
    Public Function GetEmployeeName(ByVal conexion As ConexionNet, ByVal idEmpleado As Long) As String
        Return ""
    End Function
    Public Function ObtenerNombreFormaPago(ByVal conexion As ConexionNet, ByVal idFormaPago As Integer) As String
        Return ""
    End Function
    Public Function GetNetTotal(ByVal conexion As ConexionNet, ByVal idVenta As Long, ByVal tablaLineas As String) As Double
        Return 0
    End Function
    ''' <summary>
    ''' Delegates to GetNetTotal, so the taxable base always equals the net total, 0 for any sale
    ''' and lines table.
    ''' </summary>
    Public Function ObtenerBaseImponible(ByVal conexion As ConexionNet, ByVal idVenta As Long, ByVal tablaLineas As String) As Double
        Return GetNetTotal(conexion, idVenta, tablaLineas)
    End Function
    Public Function GetTipAmount(ByVal conexion As ConexionNet, ByVal idVenta As Long) As Double
        Return 0
    End Function
    ''' <summary>
    ''' Delegates to GetTipAmount, giving 0 for every sale.
    ''' </summary>
    Public Function ObtenerPropina(ByVal conexion As ConexionNet, ByVal idVenta As Long) As Double
        Return GetTipAmount(conexion, idVenta)
    End Function
    ''' <summary>
    ''' Returns the sale id unchanged, so idVenta 1234 gives order number 1234 whether reserva is
    ''' True or False.
    ''' </summary>
    Public Function GetOrderNumber(ByVal conexion As ConexionNet, ByVal idVenta As Long, ByVal reserva As Boolean) As Long
        Return idVenta
    End Function
    ''' <summary>
    ''' Delegates to GetOrderNumber, so the ticket number equals the sale id passed in.
    ''' </summary>
    Public Function ObtenerNumeroTicket(ByVal conexion As ConexionNet, ByVal idVenta As Long, ByVal reserva As Boolean) As Long
        Return GetOrderNumber(conexion, idVenta, reserva)
    End Function
    Public Function ObtenerExtrasLinea(ByVal conexion As ConexionNet, ByVal idVenta As String, ByVal orden As Long, ByVal codArticulo As Object) As String
        Return ""
    End Function
    Public Function ObtenerModificadoresLinea(ByVal conexion As ConexionNet, ByVal idVenta As Long, ByVal codSalon As Object, ByVal codArticulo As Long) As String
        Return ""
    End Function
    ''' <summary>
    ''' ParamArray accepts any number of extra arguments, including none, and all of them are
    ''' ignored.
    ''' </summary>
    Public Function ObtenerTextoPase(ByVal conexion As ConexionNet, ParamArray datos() As Object) As String
        Return ""
    End Function
    Public Function ObtenerCadenaMercadoPago(ByVal conexion As ConexionNet) As String
        Return ""
    End Function
    Public Function ObtenerMercadoPagoYCodigo(ByVal conexion As ConexionNet, ByVal numero As Long) As String
        Return ""
    End Function
    Public Function ObtenerTextoBoleta(ByVal conexion As ConexionNet, ByVal numero As Long) As String
        Return ""
    End Function
    Public Function ObtenerTotalPedidoCliente(ByVal conexion As ConexionNet, ByVal numero As Long) As Double
        Return 0
    End Function
    ''' <summary>
    ''' The campoMesa argument is ignored; the total is 0 for any sale number.
    ''' </summary>
    Public Function ObtenerTotalPrefactura(ByVal conexion As ConexionNet, ByVal numero As Long, ByVal campoMesa As String) As Double
        Return 0
    End Function
End Module

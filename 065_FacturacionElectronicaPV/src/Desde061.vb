' Lo que los cobros de las cajas (061 frmCobrar.FinalizarVenta; 038 y 020 igual) llaman de la facturación electrónica y
' no estaba en ninguna parte: la historia de la modificación de una venta de restaurante, los envíos a TicketBAI y a
' VeriFactu de una venta, un abono o una modificación, y las facturas impresas de una venta electrónica. Las haciendas
' no están aquí: un envío deja la venta pendiente de enviar, como hace el cobro sin conexión; la factura impresa es la
' de DisenoTicket (055).
Imports System.Data.OleDb

Partial Public Module FuncionesHistorialModificacioes
    ''' <summary>La cabecera de la modificación de una venta: la rectificativa de su abono, con lo entregado y quién la hace.</summary>
    Public Sub Guardar_modificacion_cabecera_abono_restaurante(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal numVenta As Long, ByVal entrega As Double,
                                                              ByVal nomEmpleado As String, ByVal codEmpleado As Object, ByVal impuestoIncluido As Boolean,
                                                              ByVal terminal As String, ByVal codMesa As String, ByVal numModificacion As Long)
        bd.GrabacionBD("INSERT INTO HISTORIALMODIFICACIONES (numVenta, numModificacion, NUMFACTRECTIFICATIVA, ENTREGATOTAL, ESTADO, nomEmpleado, codEmpleado, terminal, codMesa, fecha) VALUES (?, ?, ?, ?, 2, ?, ?, ?, ?, ?)",
                       numVenta, Math.Max(numModificacion, 0) + 1, numAbono, entrega, nomEmpleado, CStr(codEmpleado), terminal, codMesa, Date.Now)
    End Sub

    ''' <summary>Las líneas del abono de la modificación: las de la venta abonada.</summary>
    Public Sub Comprobacion_Guardar_Detalle_Modificacion_restaurante(ByVal bd As ConexionNet, ByVal numVentaTemporal As Long, ByVal numAbono As Long, ByVal numFactura As Long,
                                                                     ByVal impuestoIncluido As Boolean, ByVal esBoleta As Boolean, ByVal esAbono As Boolean)
        FuncionesModificacionFacturas.GrabarDetalle_Rectificativa(bd, numAbono, numVentaTemporal, numFactura, esBoleta, numAbono, esAbono)
    End Sub

    ''' <summary>El total de la cabecera rectificativa del abono: la suma de sus líneas.</summary>
    Public Sub ModificarTotalesCabeceraAbono(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal impuestoIncluido As Boolean)
        bd.GrabacionBD("UPDATE CABFACTURAS_RECT SET ENTREGATOTAL = (SELECT IFNULL(SUM(CANTIDAD * PRECIO), 0) FROM DETFACTURAS_RECT WHERE NUMFACTURA = ?) WHERE NUMERO = ?", numAbono, numAbono)
    End Sub

    ''' <summary>La cabecera de la modificación es la de su rectificativa.</summary>
    Public Sub GrabarCabecera_Modificacion(ByVal bd As ConexionNet, ByVal identificador As String, ByVal numAbono As Long, ByVal numVenta As Long, ByVal formaPago As Long,
                                           ByVal entregaTarjeta As Double, ByVal numFacturaAbono As Long, ByVal esBoleta As Boolean, Optional ByVal esAbono As Boolean = False)
        FuncionesModificacionFacturas.GrabarCabecera_Rectificativa(bd, identificador, numAbono, numVenta, formaPago, entregaTarjeta, numFacturaAbono, esBoleta, esAbono)
    End Sub

    ''' <summary>Las líneas de la modificación son las de su rectificativa.</summary>
    Public Sub GrabarDetalle_Modificacion(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal numFactura As Long, ByVal numFacturaReal As Long, ByVal esBoleta As Boolean,
                                          Optional ByVal numAbonoReal As Long = 0, Optional ByVal esAbono As Boolean = False)
        FuncionesModificacionFacturas.GrabarDetalle_Rectificativa(bd, numAbono, numFactura, numFacturaReal, esBoleta, numAbonoReal, esAbono)
    End Sub
End Module

''' <summary>
''' El envío a TicketBAI de una venta cobrada en una caja: la conexión, la impresora y su ancho, la venta, lo entregado y
''' el cambio, la forma de pago, los decimales, el terminal, si es boleta, las copias y si se imprime. La hacienda no está
''' aquí: Enviar deja la venta pendiente de enviar (como el cobro sin conexión).
''' </summary>
Public Class EnviarFacturaPV_R
    Protected ReadOnly bd As ConexionNet
    Protected ReadOnly numVenta As Long

    Public Sub New(ByVal bd As ConexionNet, ByVal impresora As String, ByVal numCaracteres As String, ByVal numVenta As Long, ByVal entrega As String,
                   ByVal cambio As String, ByVal formaPago As String, ByVal pagoMixto As String, ByVal decimales As Integer, ByVal terminal As String,
                   Optional ByVal esBoleta As Boolean = False, Optional ByVal copias As Integer = 1, Optional ByVal imprimir As Boolean = False)
        Me.bd = bd
        Me.numVenta = numVenta
    End Sub

    Public Overridable Sub Enviar()
        FuncionesComunes.PonerEstadoPendiente(bd)
    End Sub
End Class

''' <summary>El envío a VeriFactu de una venta cobrada: como el de TicketBAI, pendiente de VeriFactu.</summary>
Public Class EnviarFacturaVF_R
    Inherits EnviarFacturaPV_R

    Public Sub New(ByVal bd As ConexionNet, ByVal impresora As String, ByVal numCaracteres As String, ByVal numVenta As Long, ByVal entrega As String,
                   ByVal cambio As String, ByVal formaPago As String, ByVal pagoMixto As String, ByVal decimales As Integer, ByVal terminal As String,
                   Optional ByVal esBoleta As Boolean = False, Optional ByVal copias As Integer = 1, Optional ByVal imprimir As Boolean = False)
        MyBase.New(bd, impresora, numCaracteres, numVenta, entrega, cambio, formaPago, pagoMixto, decimales, terminal, esBoleta, copias, imprimir)
    End Sub

    Public Overrides Sub Enviar()
        FuncionesComunes.PonerEstadoPendienteVeriFactu(bd)
    End Sub
End Class

''' <summary>El envío a TicketBAI del abono de una venta (la venta abonada va tras el número del abono).</summary>
Public Class AbonoFacturaPV_R
    Inherits EnviarFacturaPV_R

    Public Sub New(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal impresora As String, ByVal numCaracteres As String, ByVal numVentaAbonada As Long,
                   ByVal entrega As String, ByVal cambio As String, ByVal formaPago As String, ByVal pagoMixto As String, ByVal decimales As Integer,
                   ByVal terminal As String, Optional ByVal esBoleta As Boolean = False, Optional ByVal copias As Integer = 1, Optional ByVal imprimir As Boolean = False)
        MyBase.New(bd, impresora, numCaracteres, numAbono, entrega, cambio, formaPago, pagoMixto, decimales, terminal, esBoleta, copias, imprimir)
    End Sub
End Class

''' <summary>El envío a VeriFactu del abono de una venta.</summary>
Public Class AbonoFacturaVF_R
    Inherits AbonoFacturaPV_R

    Public Sub New(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal impresora As String, ByVal numCaracteres As String, ByVal numVentaAbonada As Long,
                   ByVal entrega As String, ByVal cambio As String, ByVal formaPago As String, ByVal pagoMixto As String, ByVal decimales As Integer,
                   ByVal terminal As String, Optional ByVal esBoleta As Boolean = False, Optional ByVal copias As Integer = 1, Optional ByVal imprimir As Boolean = False)
        MyBase.New(bd, numAbono, impresora, numCaracteres, numVentaAbonada, entrega, cambio, formaPago, pagoMixto, decimales, terminal, esBoleta, copias, imprimir)
    End Sub

    Public Overrides Sub Enviar()
        FuncionesComunes.PonerEstadoPendienteVeriFactu(bd)
    End Sub
End Class

''' <summary>El envío a VeriFactu de la modificación de una venta (la rectificativa tras la venta real).</summary>
Public Class ModificacionFacturaVF_R
    Inherits EnviarFacturaVF_R

    Public Sub New(ByVal bd As ConexionNet, ByVal impresora As String, ByVal numCaracteres As String, ByVal numVentaReal As Long, ByVal numRectificativa As Long,
                   ByVal entrega As String, ByVal cambio As String, ByVal formaPago As String, ByVal pagoMixto As String, ByVal decimales As Integer,
                   ByVal terminal As String, Optional ByVal esBoleta As Boolean = False, Optional ByVal copias As Integer = 1, Optional ByVal imprimir As Boolean = False)
        MyBase.New(bd, impresora, numCaracteres, numRectificativa, entrega, cambio, formaPago, pagoMixto, decimales, terminal, esBoleta, copias, imprimir)
    End Sub
End Class

''' <summary>Las facturas (A4, A5, "10" y el abono de una modificación) de una venta de TicketBAI: las de DisenoTicket.</summary>
Public Class ImprimirFactura_R
    Inherits DisenoTicket.ImprimirFactura

    Public Sub New(ByVal conexion As OleDbConnection, ByVal conexionSistema As OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size,
                   ByVal colorear As Global.UtilidadesNet.ColorearNet, ByVal redimensionar As Global.UtilidadesNet.RedimensionarNet, ByVal impresora As String, ByVal rutaPDF As String)
        MyBase.New(conexion, conexionSistema, posicion, tamaño, colorear, redimensionar, impresora, rutaPDF)
    End Sub
End Class

''' <summary>Las facturas de una venta de VeriFactu: las de DisenoTicket.</summary>
Public Class ImprimirFacturaVF_R
    Inherits DisenoTicket.ImprimirFactura

    Public Sub New(ByVal conexion As OleDbConnection, ByVal conexionSistema As OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size,
                   ByVal colorear As Global.UtilidadesNet.ColorearNet, ByVal redimensionar As Global.UtilidadesNet.RedimensionarNet, ByVal impresora As String, ByVal rutaPDF As String)
        MyBase.New(conexion, conexionSistema, posicion, tamaño, colorear, redimensionar, impresora, rutaPDF)
    End Sub
End Class

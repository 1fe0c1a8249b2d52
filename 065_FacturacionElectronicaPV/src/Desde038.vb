' Lo que la caja de copas (038) llama de FacturacionElectronicaPV y no estaba en ninguna parte: los envíos a TicketBAI
' de una venta y de su abono (la forma de ModificacionFacturaPV_R, sin número de abono o con él), sus pares de
' VeriFactu, la impresión de la factura electrónica y el historial de modificaciones de una venta de hostelería. Los
' envíos van por la misma vía que ModificacionFacturaPV_R (sus consultas y textos están ocultos y las haciendas son el
' sustituto de stubs/Hacienda).
Imports System.Data.OleDb

''' <summary>Envío a TicketBAI de una venta cobrada: el comprobante de la venta, sin abono.</summary>
Public Class EnviarFacturaPV_R
    Inherits ModificacionFacturaPV_R
    Public Sub New(ByVal bd As ConexionNet, ByVal impresora As String, ByVal numCaracteres As Integer, ByVal numVenta As Long,
                   ByVal entrega As String, ByVal cambio As String, ByVal secuenciaCorte As String, ByVal puerto As String,
                   ByVal numDecimales As Integer, ByVal idTerminal As String, Optional ByVal boleta As Boolean = False,
                   Optional ByVal nroCopias As Integer = 1, Optional ByVal imprimir As Boolean = False)
        MyBase.New(bd, impresora, numCaracteres, numVenta, "", entrega, cambio, secuenciaCorte, puerto, numDecimales, idTerminal, boleta, nroCopias, imprimir)
    End Sub
End Class

''' <summary>Envío a TicketBAI del abono de una venta: el comprobante con su número de abono.</summary>
Public Class AbonoFacturaPV_R
    Inherits ModificacionFacturaPV_R
    Public Sub New(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal impresora As String, ByVal numCaracteres As Integer, ByVal numVenta As Long,
                   ByVal entrega As String, ByVal cambio As String, ByVal secuenciaCorte As String, ByVal puerto As String,
                   ByVal numDecimales As Integer, ByVal idTerminal As String, Optional ByVal boleta As Boolean = False,
                   Optional ByVal nroCopias As Integer = 1, Optional ByVal imprimir As Boolean = False)
        MyBase.New(bd, impresora, numCaracteres, numVenta, CStr(numAbono), entrega, cambio, secuenciaCorte, puerto, numDecimales, idTerminal, boleta, nroCopias, imprimir)
    End Sub
End Class

''' <summary>Envío a VeriFactu de una venta cobrada (la misma forma que el de TicketBAI).</summary>
Public Class EnviarFacturaVF_R
    Inherits EnviarFacturaPV_R
    Public Sub New(ByVal bd As ConexionNet, ByVal impresora As String, ByVal numCaracteres As Integer, ByVal numVenta As Long,
                   ByVal entrega As String, ByVal cambio As String, ByVal secuenciaCorte As String, ByVal puerto As String,
                   ByVal numDecimales As Integer, ByVal idTerminal As String, Optional ByVal boleta As Boolean = False,
                   Optional ByVal nroCopias As Integer = 1, Optional ByVal imprimir As Boolean = False)
        MyBase.New(bd, impresora, numCaracteres, numVenta, entrega, cambio, secuenciaCorte, puerto, numDecimales, idTerminal, boleta, nroCopias, imprimir)
    End Sub
End Class

''' <summary>Envío a VeriFactu del abono de una venta.</summary>
Public Class AbonoFacturaVF_R
    Inherits AbonoFacturaPV_R
    Public Sub New(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal impresora As String, ByVal numCaracteres As Integer, ByVal numVenta As Long,
                   ByVal entrega As String, ByVal cambio As String, ByVal secuenciaCorte As String, ByVal puerto As String,
                   ByVal numDecimales As Integer, ByVal idTerminal As String, Optional ByVal boleta As Boolean = False,
                   Optional ByVal nroCopias As Integer = 1, Optional ByVal imprimir As Boolean = False)
        MyBase.New(bd, numAbono, impresora, numCaracteres, numVenta, entrega, cambio, secuenciaCorte, puerto, numDecimales, idTerminal, boleta, nroCopias, imprimir)
    End Sub
End Class

''' <summary>Envío a VeriFactu de la modificación de una venta cerrada: la venta con el número de su abono.</summary>
Public Class ModificacionFacturaVF_R
    Inherits ModificacionFacturaPV_R
    Public Sub New(ByVal bd As ConexionNet, ByVal impresora As String, ByVal numCaracteres As Integer, ByVal numVenta As Long,
                   ByVal numAbono As Long, ByVal entrega As String, ByVal cambio As String, ByVal secuenciaCorte As String, ByVal puerto As String,
                   ByVal numDecimales As Integer, ByVal idTerminal As String, Optional ByVal boleta As Boolean = False,
                   Optional ByVal nroCopias As Integer = 1, Optional ByVal imprimir As Boolean = False)
        MyBase.New(bd, impresora, numCaracteres, numVenta, CStr(numAbono), entrega, cambio, secuenciaCorte, puerto, numDecimales, idTerminal, boleta, nroCopias, imprimir)
    End Sub
End Class

''' <summary>
''' La factura de una venta con los datos de TicketBAI: la factura del diseño de ticket (055), que ya lee el registro
''' de la factura electrónica de la venta.
''' </summary>
Public Class ImprimirFactura_R
    Inherits DisenoTicket.ImprimirFactura
    Public Sub New(ByVal conexion As OleDbConnection, ByVal conexionSistema As OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size,
                   ByVal colorear As ColorearNet, ByVal redimensionar As RedimensionarNet, ByVal impresora As String, ByVal rutaPDF As String)
        MyBase.New(conexion, conexionSistema, posicion, tamaño, colorear, redimensionar, impresora, rutaPDF)
    End Sub
End Class

''' <summary>La factura de una venta con los datos de VeriFactu.</summary>
Public Class ImprimirFacturaVF_R
    Inherits ImprimirFactura_R
    Public Sub New(ByVal conexion As OleDbConnection, ByVal conexionSistema As OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size,
                   ByVal colorear As ColorearNet, ByVal redimensionar As RedimensionarNet, ByVal impresora As String, ByVal rutaPDF As String)
        MyBase.New(conexion, conexionSistema, posicion, tamaño, colorear, redimensionar, impresora, rutaPDF)
    End Sub
End Class

''' <summary>El historial de las modificaciones de una venta cerrada de hostelería (HISTORIALMODIFICACIONES).</summary>
Partial Public Module FuncionesHistorialModificacioes
    ''' <summary>Cabecera de la modificación que hace el abono de una venta de hostelería: venta, abono, empleado, mesa.</summary>
    Public Sub Guardar_modificacion_cabecera_abono_restaurante(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal numVenta As Long, ByVal importe As Double,
                                                               ByVal nomEmpleado As String, ByVal codEmpleado As String, ByVal tipoVenta As String,
                                                               ByVal equipo As String, ByVal codMesa As Object, ByVal identificador As Object)
        GrabarCabecera_Modificacion(bd, numAbono, numAbono, numVenta, -1, importe, numVenta, False, True)
        bd.GrabacionBD("UPDATE HISTORIALMODIFICACIONES SET CODEMPLEADO = ?, NOMEMPLEADO = ?, TIPOVENTA = ?, EQUIPO = ?, CODMESA = ? WHERE numVenta = ? AND numModificacion = ?",
                       codEmpleado, nomEmpleado, tipoVenta, equipo, codMesa, numVenta, numAbono)
    End Sub

    ''' <summary>Las líneas del abono: las de la venta en curso, si no estaban ya guardadas para esa modificación.</summary>
    Public Sub Comprobacion_Guardar_Detalle_Modificacion_restaurante(ByVal bd As ConexionNet, ByVal numVentaEnCurso As Long, ByVal numAbono As Long, ByVal numVenta As Long,
                                                                     ByVal tipoVenta As String, ByVal esBoleta As Boolean, ByVal esAbono As Boolean)
        Dim lector As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT COUNT(*) AS lineas FROM DETALLEMODIFICACIONES WHERE numVenta = ? AND numModificacion = ?", numVenta, numAbono)
        Dim hay As Boolean = lector IsNot Nothing AndAlso lector.Read AndAlso lector("lineas") > 0
        If lector IsNot Nothing Then lector.Close()
        If Not hay Then GrabarDetalle_Modificacion(bd, numAbono, numVentaEnCurso, numVenta, esBoleta, numAbono, esAbono)
    End Sub

    ''' <summary>El total de la cabecera del abono es la suma de sus líneas.</summary>
    Public Sub ModificarTotalesCabeceraAbono(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal tipoVenta As String)
        bd.GrabacionBD("UPDATE HISTORIALMODIFICACIONES SET ENTREGATOTAL = (SELECT SUM(Cantidad * PVPIva) FROM DETALLEMODIFICACIONES D WHERE D.numModificacion = HISTORIALMODIFICACIONES.numModificacion AND D.numVenta = HISTORIALMODIFICACIONES.numVenta) WHERE numModificacion = ?", numAbono)
    End Sub

    ''' <summary>Cabecera de una modificación de la venta, pendiente de su número de rectificativa (ESTADO 2).</summary>
    Public Sub GrabarCabecera_Modificacion(ByVal bd As ConexionNet, ByVal numModificacion As Long, ByVal numAbono As Long, ByVal numVentaNueva As Long,
                                           ByVal codCliente As Long, ByVal entregaTotal As Double, ByVal numVenta As Long, ByVal esBoleta As Boolean, ByVal esAbono As Boolean)
        bd.GrabacionBD("INSERT INTO HISTORIALMODIFICACIONES (numVenta, numModificacion, numAbono, numVentaNueva, codCliente, ENTREGATOTAL, esBoleta, esAbono, ESTADO, FECHA) VALUES (?, ?, ?, ?, ?, ?, ?, ?, 2, ?)",
                       numVenta, numModificacion, numAbono, numVentaNueva, codCliente, entregaTotal, esBoleta, esAbono, Date.Now)
    End Sub

    ''' <summary>Las líneas de la modificación: las de la cuenta de la venta nueva (Temporal_Ventas).</summary>
    Public Sub GrabarDetalle_Modificacion(ByVal bd As ConexionNet, ByVal numModificacion As Long, ByVal numVentaNueva As Long, ByVal numVenta As Long,
                                          ByVal esBoleta As Boolean, ByVal numAbono As Long, ByVal esAbono As Boolean)
        bd.GrabacionBD("INSERT INTO DETALLEMODIFICACIONES (numVenta, numModificacion, Referencia, Nombre, Cantidad, PVPIva) SELECT ?, ?, Referencia, Nombre, Cantidad, PVPIva FROM Temporal_Ventas WHERE NumFactura = ?",
                       numVenta, numModificacion, numVentaNueva)
    End Sub
End Module

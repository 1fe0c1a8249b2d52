' Lo que la caja de copas (038) llama de FacturacionElectronicaPV: los envíos a TicketBAI
' de una venta y de su abono (la forma de ModificacionFacturaPV_R, sin número de abono o con él), sus pares de
' VeriFactu y la impresión de la factura electrónica (el historial de modificaciones de una venta de hostelería está en
' 007_FacturacionElectronicaPeru/src/FuncionesHistorialModificacioes.Restaurante.vb). Los envíos van por la misma vía que ModificacionFacturaPV_R (sus
' consultas y textos están ocultos y las haciendas son el sustituto de stubs/Hacienda).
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

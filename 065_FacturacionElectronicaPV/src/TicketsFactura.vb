' Lo que el cobro de la caja de estética (020, frmCobrar_Estetica) llama de FacturacionElectronicaPV: el ticket de una
' venta en PDF, para mandarlo por correo (la factura de la venta de ImprimirFactura_R y ImprimirFacturaVF_R, en forma de
' ticket), y los tipos de sus campos de familia, componente y línea de pedido, que el cobro declara y no usa.

''' <summary>El ticket en PDF de una venta con los datos de TicketBAI.</summary>
Public Class ImprimirFactura_T
    Inherits ImprimirFactura_R
    Public Sub New(ByVal conexion As OleDbConnection, ByVal conexionSistema As OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size,
                   ByVal colorear As ColorearNet, ByVal redimensionar As RedimensionarNet, ByVal impresora As String, ByVal rutaPDF As String)
        MyBase.New(conexion, conexionSistema, posicion, tamaño, colorear, redimensionar, impresora, rutaPDF)
    End Sub
    Public Overloads Sub CrearTicket(ByVal numero As Long)
        CrearTicket(numero, False)
    End Sub
End Class

''' <summary>El ticket en PDF de una venta con los datos de VeriFactu.</summary>
Public Class ImprimirFacturaVF_T
    Inherits ImprimirFacturaVF_R
    Public Sub New(ByVal conexion As OleDbConnection, ByVal conexionSistema As OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size,
                   ByVal colorear As ColorearNet, ByVal redimensionar As RedimensionarNet, ByVal impresora As String, ByVal rutaPDF As String)
        MyBase.New(conexion, conexionSistema, posicion, tamaño, colorear, redimensionar, impresora, rutaPDF)
    End Sub
    Public Overloads Sub CrearTicket(ByVal numero As Long)
        CrearTicket(numero, False)
    End Sub
End Class

Public Class Familia
End Class

Public Class Componente
End Class

Public Class linPedido
End Class

''' <summary>
''' Los lotes de los productos de una venta (su elección en la venta temporal y su paso a la factura): sus tablas no están
''' en el repositorio, así que no hay lotes que guardar ni limpiar.
''' </summary>
Public Module FuncionesProductosLotes
    Public Sub Comprobacion_Guardar_Lotes_Modificacion(ByVal bd As ConexionNet, ByVal numVenta As Long, ByVal numFactura As Long, ByVal esPresupuesto As Boolean)
    End Sub

    Public Sub GuardarLotesFacturaDesdeTemp(ByVal bd As ConexionNet, ByVal numFactura As Long, ByVal numVenta As Long)
    End Sub

    Public Sub LimpiarLotesTemporales(ByVal bd As ConexionNet, ByVal numVenta As Long)
    End Sub
End Module

' Lo que ImprimirFactura usa: su constructor, su estado y las variantes de la factura
' que llaman las cajas (A5, "10", ticket resumen y abono). Las filas de la factura las graba CrearFactura; el informe
' que las muestra (frmGrafico, con su DataSet tipado) queda fuera de la compilación (README).
Imports System.Data.OleDb
Imports UtilidadesNet

Partial Public Class ImprimirFactura
    Private accesoDatos As ConexionNet
    Private Cconn_sistem As OleDbConnection
    Private _posicion As Point
    Private _tamaño As Size
    Private _colorear As ColorearNet
    Private _redimensionar As RedimensionarNet
    Private _impresora As String
    Private _rutaPDF As String
    Private tipoAmbiente As String = ""
    Private decimalesTotal As Integer = 2
    Private diferenciaPedidoPrefactura As Boolean
    Private CinfAux2 As String = ""
    Private nummesa_fin As String = ""
    Private numeroDocumento As String = ""

    ' Datos de la factura electrónica que graba cada fila (los pone quien la crea).
    Public cadenaRegistroFiscal As String = ""
    Public cadenaOperador As String = ""
    Public cadenaNumeroSerie As String = ""
    Public cadenaIdentificador As String = ""
    Public cadenaCertificado As String = ""

    ''' <summary>
    ''' La factura de una venta: conexión de la empresa, conexión de la base donde se graban las filas del informe,
    ''' posición y tamaño de la ventana de espera, colores y tamaño de la caja, impresora (o idioma) y fichero PDF de
    ''' destino ("" para imprimir).
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal conexionSistema As OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size,
                   ByVal colorear As ColorearNet, ByVal redimensionar As RedimensionarNet, ByVal impresora As String, ByVal rutaPDF As String)
        accesoDatos = New ConexionNet(conexion)
        Cconn_sistem = conexionSistema
        _posicion = posicion
        _tamaño = tamaño
        _colorear = colorear
        _redimensionar = redimensionar
        _impresora = impresora
        _rutaPDF = rutaPDF
    End Sub

    ''' <summary>Las grabaciones de la factura van por la misma conexión que sus consultas.</summary>
    Private ReadOnly Property DatabaseUpdater As ConexionNet
        Get
            Return accesoDatos
        End Get
    End Property

    Public Sub CrearFacturaA5(ByVal numero As Long, ByVal esBoleta As Boolean)
        CrearFactura(numero, esBoleta)
    End Sub

    Public Sub CrearFactura10(ByVal numero As Long, ByVal esBoleta As Boolean)
        CrearFactura(numero, esBoleta)
    End Sub

    Public Sub CrearTicket(ByVal numero As Long, ByVal esBoleta As Boolean)
        CrearFactura(numero, esBoleta)
    End Sub

    ''' <summary>El abono de una venta modificada: la factura del abono con el texto que la caja le pone.</summary>
    Public Sub CrearAbonoModificacion(ByVal numero As Long, ByVal texto As String)
        CinfAux2 = texto
        CrearFactura(numero, False)
    End Sub

    ''' <summary>El estado de validación del pedido (su SQL está entre los textos ocultos: sin orden que enviar).</summary>
    Private Sub UpdatEstadoValidacionPedido(ByVal sentencia As String)
        If sentencia.Length > 0 Then accesoDatos.GrabacionBD(sentencia)
    End Sub

    Private Function ObtenerConceptoPropina(ByRef porcentaje As Double, ByRef texto As String) As String
        porcentaje = 0
        Return ""
    End Function
End Class

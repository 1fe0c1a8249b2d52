' El estado de la caja que leen los formularios de la parte y que nada de sus ficheros declara: lo pone quien abre
' el cobro (el arranque, Inicio: conexión, disco y procesador, idioma, decimales, redimensionado) y lo cambian el
' cobro y las ventanas de caja. La venta (TotalCalculator) es la Venta de 038 (Caja_Copas.Venta).
Imports System.Data.OleDb
Imports UtilidadesNet

Namespace Global.App
Public Partial Module LookupQueries
    Public Connection2 As OleDbConnection
    ''' <summary>Disco y procesador del terminal: juntos son la clave del terminal y de su licencia.</summary>
    Public Session As String
    Public ColorScheme As String
    Public NumberFormat As Integer = 2
    Public Language As String = ""
    Public Translator As IdiomasNet
    Public FormResizer As RedimensionarNet
    Public FocusColor As Color
    Public TaxIncluded As Boolean = True
    Public TaxRate As Double
    ''' <summary>Los cambios de moneda del cobro (dólar, euro, otra): la configuración de la caja que los da se lee con SQL oculto; 0 sin ella.</summary>
    Public CambioDolar As Double, CambioEuro As Double, CambioOtro As Double
    Public TotalCalculator As Caja_Copas.Venta
    ''' <summary>La conexión de los informes de factura (A4, A5, "10").</summary>
    Public var_f As OleDbConnection
    Public egfp As String = ""
    Public eMix As String = ""
    Public PathCertificadoFile As String = ""
    Public PathCertificadoFichero As String = ""
    Public NumCopiasTicket As Integer = 1
    Public ImprimirTicketActivo As Boolean
    Public _FacturacionElectronica As Boolean
    Public _FacturacionElectronicaTBAI As Boolean
    Public EnvioDiferidoTicketBai As Boolean
    Public EnvioDiferidoVeriFactu As Boolean
    Public SobremesaSinHosteleria As Boolean
    Public ImpresionNoFiscal As Boolean
    Public CajaUsaPropinas As Boolean
    Public CajaAbiertaEnVisor As Boolean
    ''' <summary>Cobro de un abono: _De_Abono_NumFactura es la factura abonada (-1: venta normal).</summary>
    Public _De_Abono As Boolean
    Public _De_Abono_NumAbono As Long = -1
    Public _De_Abono_NumFactura As Long = -1
    Public ModificarFactura As Boolean
    Public facturaNum As Long
    Public NumFacturaReal As Long
    Public paisFactura As String = ""
    ''' <summary>El terminal (la dirección del equipo) con que se guarda el historial de modificaciones.</summary>
    Public _conexion As String = ""

    ''' <summary>La misma conexión que Connection.</summary>
    Public ReadOnly Property Database As ConexionNet
        Get
            Return Connection
        End Get
    End Property

    ''' <summary>El impuesto de la venta abierta (PeriodId) al tipo dado, sobre su total sin descuentos.</summary>
    Public Function ImpuestoTotalV(ByVal tipo As Double) As Double
        Return TotalCalculator.ObtenerValorImpuesto(TaxIncluded, TotalCalculator.ObtenerTotalSinDescuentos(Connection, PeriodId), tipo)
    End Function

    Public Function HayConexionInternet() As Boolean
        HayConexionInternet = False
        On Error Resume Next
        If Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() Then
            Using ping As New Net.NetworkInformation.Ping
                If ping.Send("www.google.com", 1000).Status = Net.NetworkInformation.IPStatus.Success Then HayConexionInternet = True
            End Using
        End If
        On Error GoTo 0
    End Function
End Module
End Namespace

Namespace Global.App
Partial Module LookupQueries
    ''' <summary>
    ''' Si el empleado puede hacer el descuento. La parte no trae ventana de director ni regla que lo pida: con empleado,
    ''' la acción sigue (como en la caja de copas cuando ninguna regla pide director); sin él, solo con el permiso dado.
    ''' </summary>
    Public Function CompruebaTextoEn_txtDescuento(ByVal empleado As Object, ByVal tamaño As Size, ByVal concederPermiso As Boolean) As Boolean
        Return concederPermiso OrElse empleado IsNot Nothing
    End Function

    ''' <summary>El tipo de impuesto de la propina: el de la venta (TaxRate); el salón queda el que se pasa.</summary>
    Public Function ObtenerTipoIva(ByRef porcentaje As Double, ByRef codigoSalon As String) As String
        porcentaje = TaxRate
        Return CStr(TaxRate)
    End Function

    ''' <summary>El nombre del cliente del ticket (por su código, el que el cobro guarda al elegirlo), o "" si no está.</summary>
    Public Function obtenerClienteXTicket(ByVal conn As ConexionNet, ByVal codCliente As Long) As String
        Using orden As New OleDbCommand("SELECT nombre FROM Clientes WHERE CODIGO = ?", conn._conexion)
            orden.Parameters.AddWithValue("?", codCliente)
            Dim nombre As Object = orden.ExecuteScalar()
            Return If(nombre Is Nothing OrElse IsDBNull(nombre), "", CStr(nombre))
        End Using
    End Function
End Module
End Namespace

' El resto de DatosCobro: lo que la caja de estética da a su cobro, que lo lee como RecibeObjeto_AB_Ini (la conexión de
' la caja, la venta que se cobra, su Venta, los decimales y el vendedor). Sus opciones de cobro (cuotas, boletas, tickets,
' reparto) están en los ajustes ocultos de la caja: valen lo de su tipo.
Namespace Global.A
Partial Module ModuloCobro
    ''' <summary>Los datos del cobro en curso: la caja los pone antes de abrir el cobro.</summary>
    Friend RecibeObjeto_AB_Ini As DatosCobro

    Partial Friend Class DatosCobro
        Friend OperadorActual As Utilidades.ConexionBD
        Friend TerminalActual As Long
        Friend _conexion As Caja.Venta
        Friend numDecVentas As Integer
        Friend TipoVentaPac As String = ""
        Friend cCuotasPendientesPac As Integer
        Friend s_soloBoletaPac, cConfFormaAutoPagoTotal, cImprimirTicket, cImprimirCajetin, VerBoleta, tipoImp_son_TFHKA,
               cModuloRepartoDomicilioTickets, CfuncExterno, cMostrarOpcionesMVC As Boolean

        Friend Sub New(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, ByVal venta As Caja.Venta, ByVal decimales As Integer, ByVal vendedor As String)
            OperadorActual = bd
            TerminalActual = numVenta
            _conexion = venta
            numDecVentas = decimales
            _facturaACobrar = numVenta.ToString
            _vendedor = vendedor
        End Sub

        ''' <summary>El nombre de la forma de pago (FormasDePago).</summary>
        Friend Function getNombreFAP(ByVal bd As Utilidades.ConexionBD, ByVal codigo As Integer) As String
            Dim lector As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT nombre_forma_pago FROM FormasDePago WHERE codigo_forma_pago = ?", codigo)
            getNombreFAP = If(lector.Read, lector(0).ToString, "")
            lector.Close()
        End Function
    End Class
End Module
End Namespace

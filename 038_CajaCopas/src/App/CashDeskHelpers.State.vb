' Lo que el módulo compartido de la caja lee o asigna (campos de estado de la caja, del
' cliente telefónico, de la moneda, de la facturación electrónica, del arranque) y los pocos ayudantes que sus
' llamadores usan. Los valores de arranque los pone LoadConfiguration / frmCaja; los no leídos quedan a su valor vacío.
Imports System.Data.OleDb
Imports UtilidadesNet

Namespace Global.App
Partial Module CashDeskHelpers
    ' La conexión de informes e impresión de facturas (AbroConexionInformes: Temporal.mdb) y la carpeta de datos.
    Public ReportsConnection As OleDbConnection
    Public DataPath As String

    ' Idiomas: cada ventana crea el suyo con su nombre.
    Public Translator As IdiomasNet
    Public Idiomas As IdiomasNet
    Public idiomaNet As IdiomasNet
    Public _IdiomasNet As IdiomasNet
    Public _clsIdioma As IdiomasNet
    Public gTraducciones As IdiomasNet
    Public Idioma As String = ""
    Public IdiomaWinCurrent As String = ""
    Public Lang As String = "ES"
    Public MiIdioma As String = "ES"
    Public gRutaIdioma As String = ""
    Public _Ubicacion_Seleccionada_Idioma As String = ""
    Public _tpv As String = ""

    ' Colores de foco y si cada panel táctil lleva color (ColorActivado).
    Public InputFocusBackColor As Color
    Public Foco As Color
    Public FocusColor As Color
    Public ColorFoco As Color
    Public ColorFocus As Color
    Public ColorFamilias As Boolean = True
    Public ColorMesas As Boolean = True
    Public ColorPrimerPlato As Boolean = True
    Public ColorSegundoPlato As Boolean = True
    Public ColorTercerPlato As Boolean = True
    Public ColorProductos As Boolean = True
    Public ColorSalones As Boolean = True

    ' Opciones de la caja (ajustes y permisos).
    Public AbrirEXE As Boolean
    Public AcceptsCard As Boolean
    Public AcceptsCash As Boolean
    Public AsociarBonoCliente As Boolean
    Public EstaImpreso As Boolean
    Public ForceKitchenPrint As Boolean
    Public GuardarListado As Boolean
    Public HasElevatedRole As Boolean
    Public HasSpecialRole As Boolean
    Public Imprimir_Cocina As Boolean
    Public MostrarBotonPropinas As Boolean
    Public MostrarPreciosConIVA As Boolean
    Public PV_BoletaGenerica As Boolean
    Public PV_CajetinCocinaImprimir As Boolean
    Public PV_CajetinImprimir As Boolean
    Public PV_FacturasElectronicas As Boolean
    Public PV_PropinaSwich As Boolean
    Public Portugal As Boolean
    Public Precios_Con_Iva As Boolean
    Public QuitarTag As Boolean
    Public SalonIvaIncluido As Boolean
    Public SkipKitchenCleanup As Boolean
    Public Ticket As Boolean
    Public Tiquet As Boolean
    Public VisualizarPropinas As Boolean
    Public _muestraFacturaBoleta As Boolean
    Public autorizaciones As Boolean
    Public bTotalVenta_Con_Iva As Boolean
    Public boHosteleria As Boolean = True
    Public cajaMadridFranquicia As Boolean
    Public chkImprimirCocina_Ticket As Boolean
    Public dllGuardarFacturaCajasAutomaticamente As Boolean
    Public dllGuardarFacturaVeriFactu As Boolean
    Public hayIVAincluido As Boolean
    Public mobil_EnvioImpresora As Boolean
    Public mobil_ImportadoTablet As Boolean
    Public pedidoOffline As Boolean

    ' Tienda, terminal, usuario e impresión.
    Public AssignedTerminalId As String = ""
    Public CodTienda As Integer
    Public Cod_Mesa As String = ""
    Public Cod_Zona As String = ""
    Public NumZona As Integer
    Public IdEmpresa As String = ""
    Public IdUsuarioActivo As String = ""
    Public NumUsuario As String = ""
    Public PerfilUsuario As String = ""
    Public RutaBaseDatosCentral As String = ""
    Public ImpLocalPorDefecto As String = ""
    Public codImpresoraPredeterminada As String = ""
    Public NumEjemplares As Integer = 1
    Public cantidadImpresionRecibo As Integer = 1
    Public AnchoPapelFacElec As Integer
    Public VersionFacturacionElectronica As Integer
    Public sServidorCorreo As String = ""
    Public sConfiguracionHistorial As String = ""

    ' Venta en curso, cobro y abonos.
    Public CreditNoteAction As String = ""
    Public CurrentRecordName As String = ""
    Public Forma_pago_actual As String = ""
    Public NumCobro_actual As Long
    Public TotalFactura_actual As Double
    Public PendingSaleId As Long
    Public NumAbonoModificacion As Long
    Public UltimoNumAbono As Long
    Public RectifyingNumber As String = ""
    Public TipoVentaAbono As String = ""
    Public TextoElegido As String = ""
    Public tipoLinea As String = ""
    Public sRepartidor_Domicilio As String = ""

    ' Impuestos.
    Public Impuesto As Double
    Public idImpuesto As Integer
    Public TaxMode As Integer
    Public TaxRegime As Integer
    Public cTChiva As String = ""
    Public gTipoImpuesto As String = ""
    Public cfg_impuesProd As Boolean

    ' Monedas para el total en otra moneda.
    Public simbolomoneda As String = ""
    Public tipo_cambio_nombre As String = ""
    Public texto_totales_no_oro As String = ""
    Public cambioActual As Double
    Public cambioDolar As Double
    Public cambioEuro As Double
    Public cambioOtro As Double
    Public tasa_bitcoin As Double
    Public tasa_euro As Double
    Public tasa_libra As Double
    Public tasa_opc As Double
    Public valorEuro As Double

    ' Cliente de la venta telefónica y de la reserva.
    Public ID_Cliente_Telefonico As String = ""
    Public clienteSeleccionado As Long
    Public nomClienteSeleccionado As String = ""
    Public telefonoSeleccionado As String = ""
    Public nombre_cliente_telefonico As String = ""
    Public tlf_cliente_telefonico As String = ""

    ' Lo que LoadConfiguration rellena.
    Public BusinessName, BusinessAddress, BusinessTown, BusinessProvince, BusinessPostalCode, BusinessTaxId, BusinessPhone, BusinessEmail As String
    Public Permission1, Permission2, Permission3, Permission4, Permission5, Permission6, Permission7, Permission8, Permission9, Permission10 As Boolean
    Public Permission11, Permission12, Permission13, Permission14, Permission15, Permission16, Permission17, Permission18, Permission19, Permission20 As Boolean
    Public ContactFound1, ContactFound2, ContactFound3, ContactFound4, ContactFound5 As Boolean
    Public ContactName1, ContactName2, ContactName3, ContactName4, ContactName5 As String
    Public ContactNumber1, ContactNumber2, ContactNumber3, ContactNumber4, ContactNumber5 As String
    Public ConfigOption1, ConfigOption2, ConfigOption3, ConfigOption4 As Object
    Public ConfigText1 As Object
    Public ConfigNumber1 As Object
    Public ControlOption2, ControlOption3 As Boolean
    Public QuoteSeriesId, SecondQuoteSeriesId As Long
    Public QuoteSeriesCode, SecondQuoteSeriesCode As String
    Public IsLicensed, IsMasterStation As Boolean
    Public TicketBaiEnabled, VeriFactuEnabled As Boolean
    Public TicketBaiPendingSends, VeriFactuPendingSends As Object
    Public inicio As Integer
    Public AdminCodeRecordExists, AdminRecordExists, AutoSettingEnabled, ConfigRowExists, CopyInvoicesToCloud As Boolean
    Public HasRoomLayout, HasTableMap, HasVirtualRooms, HospitalityOpen, InvoicesControlledByDate As Boolean
    Public InvoicesWithoutScanner, QuotesWithoutScanner, OptionalFeatureEnabled, PendingClientDataFix As Boolean
    Public PendingSalesFound, SalesRefreshNeeded, SettingRowExists, SpecialOptionEnabled, UserRowExists As Boolean
    Public DatabasePrefix, DeletedInvoiceSeries, LocalHospitalityPrinter, StoredName As String
    Public DateTimeCounter As Integer
    Public LastRoomSaleState, LastSaleState As Object

    ''' <summary>Tras la licencia, LoadConfiguration carga el acceso de las aplicaciones (ACCESSOS_APPS).</summary>
    Public Sub LoadAdditionalSettings()
        LoadAppAccess()
    End Sub

    ''' <summary>La caja es de hostelería: los envíos de factura electrónica esperan al cobro de la mesa.</summary>
    Public Function IsRestaurante() As Boolean
        Return boHosteleria
    End Function
End Module
End Namespace

Namespace Global.App
Partial Module CashDeskHelpers
    ''' <summary>
    ''' Número de comanda de un pedido sin mesa (teléfono, reserva): la siguiente venta de la tabla Ventas, grabada en
    ''' el salón dado con el nombre del cliente; la descripción (teléfono, fecha y hora) queda como nombre de la mesa.
    ''' </summary>
    Public Function getnumerocomanda(ByVal codSalon As String, ByVal nombreCliente As String, ByVal descripcion As String) As Long
        Dim siguiente As Long = 1
        Dim lector As DataTableReader = Connection2.ConsultaBD_DataTableReader("SELECT MAX(codigoVenta) AS ultimo FROM Ventas")
        If lector.Read AndAlso Not IsDBNull(lector.Item("ultimo")) Then siguiente = CLng(lector.Item("ultimo")) + 1
        lector.Close()
        Using orden As New OleDbCommand("INSERT INTO Ventas (codigoVenta, codigoCliente, nombrecliente, horaSystema, fechaVenta, codigoSalon, codigoMesa) VALUES (?, ?, ?, ?, ?, ?, ?)", Connection)
            orden.Parameters.AddWithValue("@venta", siguiente)
            orden.Parameters.AddWithValue("@cliente", clienteSeleccionado)
            orden.Parameters.AddWithValue("@nombre", If(nombreCliente, "") & " " & If(descripcion, ""))
            orden.Parameters.AddWithValue("@hora", Date.Now)
            orden.Parameters.AddWithValue("@fecha", Date.Today)
            orden.Parameters.AddWithValue("@salon", Val(codSalon))
            orden.Parameters.AddWithValue("@mesa", siguiente)
            orden.ExecuteNonQuery()
        End Using
        Return siguiente
    End Function

    ''' <summary>La mesa de una reserva es una comanda más del salón de reservas.</summary>
    Public Function CrearMesaReserva(ByVal codSalon As String, ByVal nombreCliente As String, ByVal descripcion As String) As Long
        Return getnumerocomanda(codSalon, nombreCliente, descripcion)
    End Function
End Module
End Namespace

Namespace Global.App
Partial Module CashDeskHelpers
    ''' <summary>Si el ticket se imprime al cobrar (la casilla de frmCobrar empieza marcada).</summary>
    Public ComprobarTicketSalonFormaPago As Boolean = True

    ''' <summary>Enviada la comanda a cocina, las líneas de la venta dejan de estar pendientes de enviar.</summary>
    Public Sub ActualizamosCantPendiente(ByVal numVenta As String)
        Using orden As New OleDbCommand("UPDATE mesas SET udscocina = udscocina + pendienteEnviar, pendienteEnviar = 0 WHERE idventa = ?", Connection)
            orden.Parameters.AddWithValue("@venta", Val(numVenta))
            orden.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Impresas las comandas lanzadas, dejan de estar lanzadas a cocina.</summary>
    Public Sub Cerrar_Conexion(ByVal numVenta As Long)
        Connection2.GrabacionBD("UPDATE " & ClientAddress & ".dbo.llX_TPV SET LANZADAcocina = 0 WHERE LANZADAcocina = 1 and ESTADO = 1")
    End Sub

    ''' <summary>Al cerrar la caja: se cierra la conexión de informes y se suelta la venta.</summary>
    Public Sub finalizarcuenta()
        If ReportsConnection IsNot Nothing Then ReportsConnection.Close()
        gFactura = Nothing
    End Sub
End Module
End Namespace

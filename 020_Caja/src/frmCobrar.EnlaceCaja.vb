' Lo que el cobro de la caja de restaurante (frmCobrar, su FinalizarVenta de frmCobrar.FinalizarVenta.vb) usa: la venta de
' la caja de copas (038) como conBD_Local, la conexión, el disco y el procesador de la caja
' (VariablesCaja) bajo los nombres con que los lee, el estado de la venta que le pone la caja que lo abre (la mesa, la
' factura que se abona...) y los ayudantes que llama; y los manejadores de sus botones.
' Los ajustes del ticket y de la facturación electrónica de la caja de restaurante (impresora, caracteres, envíos a
' TicketBAI o VeriFactu...) están en sus ajustes ocultos: valen lo de su tipo. Nada de 020 abre este cobro: la caja de
' restaurante (frmCajaTpv) sólo trae sus campos.
Imports System.Data.OleDb

Partial Public Class frmCobrar

#Region "Lo que da la caja"
    Private ReadOnly Property conGlobal As UtilidadesNet.ConexionNet
        Get
            Return VariablesCaja.g_conexionLocal
        End Get
    End Property
    Private ReadOnly Property conexion_BD As OleDbConnection
        Get
            Return VariablesCaja.g_conexion
        End Get
    End Property
    ''' <summary>La conexión de informes de la caja (datos\Datos.mdb), donde se preparan las facturas impresas.</summary>
    Private ReadOnly Property BarraProgresoImpresion As OleDbConnection
        Get
            Return VariablesCaja.conexInf
        End Get
    End Property
    Private ReadOnly Property CAB_lic_serialnum As String
        Get
            Return VariablesCaja.g_Disco_Principal
        End Get
    End Property
    Private ReadOnly Property CAB_licencia_instalada As String
        Get
            Return VariablesCaja.nombre_procesador
        End Get
    End Property
    Private ReadOnly Property Colorear_Net As UtilidadesNet.ColorearNet
        Get
            Return New UtilidadesNet.ColorearNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        End Get
    End Property
    Private ReadOnly Property Redimensionar_Net As UtilidadesNet.RedimensionarNet
        Get
            Return New UtilidadesNet.RedimensionarNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada)
        End Get
    End Property

    Private _venta As VentaRestaurante
    ''' <summary>La venta de la caja de restaurante: la de la caja de copas (038).</summary>
    Private ReadOnly Property conBD_Local As VentaRestaurante
        Get
            If _venta Is Nothing Then _venta = New VentaRestaurante(conGlobal)
            Return _venta
        End Get
    End Property

    ' La venta que se cobra: la pone la caja que abre el cobro (la mesa, la factura que se abona, la modificación...).
    Friend NumMesa As Long
    ''' <summary>-1: la venta se factura; otro número es la factura que se abona (FinalizarVenta lo vuelve a dejar en -1).</summary>
    Friend NumFac As Long = -1
    Friend NumeroAbono, NumeroFacRefModificacion, NumFacturaReal, NumFacturaGrabada, codCliente, CodFPagoCobrar As Long
    Friend Abono_salida, Modificacion_en_curso, SalonPorDefecto, FacturaPendienteCierre As Boolean
    Friend NomFPagoCobrar As String = ""
    Friend ImporteEntrega, ImporteCambio, ImporteTotal As Double
    Friend CfPago As String = ""
    Private destinatario, remitente_correo, Nombre_Empresa As String
    Private usu As New UsuarioCobro

    ' Ajustes ocultos de la caja de restaurante (ticket, impresoras, facturación electrónica): no se suministran.
    Private NomEmpleado, Moneda, Cmp_Nit, CPrecioFactura, CodEmpleado As String
    Private tipo_multipais As String = ""
    Private Const TIPO_DOMINICANA As String = "dominicana"
    Private Semana, conDispensador_M, NumImpTickets As Integer
    Private enviar_ticket_conBin, enviar_tickeBai, enviar_verifactu, emitidasPendientesEnviarTickeBai, emitidasPendientesEnviarVeriFactu, Codmesa As Boolean
    Private CodTarifa As Date
    Private DiaSemana As Double

    Private Class constantes
        Friend Const PRESUPUESTO As String = "PRESUPUESTO"
        Friend Const EFECTIVO As String = "EFECTIVO"
        Friend Const COMITT As String = "COMMIT"
    End Class

    ''' <summary>El empleado de la caja que cobra (código y nombre).</summary>
    Friend Class UsuarioCobro
        Friend Codigo As String = ""
        Friend Empleado As String = ""
    End Class

    ''' <summary>La búsqueda del correo del cliente: la de la caja de copas.</summary>
    Private Class frmBuscarEmail
        Inherits Caja_Copas.frmBuscarEmail
        Friend Sub New(ByVal posicion As Point, ByVal tamaño As Size)
            MyBase.New(posicion, tamaño)
        End Sub
    End Class
#End Region

#Region "Ayudantes de FinalizarVenta"
    ''' <summary>La licencia general de la facturación electrónica: su comprobación sigue en pie y no pasa.</summary>
    Private Function HayLicGeneral() As Boolean
        Return False
    End Function

    ''' <summary>La impresora fiscal (ajuste oculto de la caja): no hay.</summary>
    Private Function HayImpresoraBin() As Boolean
        Return False
    End Function

    ''' <summary>Manda a cocina lo que queda por enviar de la mesa (la comanda de DisenoTicket).</summary>
    Private Sub DesglosarTicketsCocina()
        Call New DisenoTicket.Imprimir(conGlobal, CAB_lic_serialnum & CAB_licencia_instalada, conDispensador_M, NumMesa, 1, True).imprimirEnvioCocina(
            Semana, NumMesa, conDispensador_M, "", "", "", codMesaCobrar, codMesaCobrar, "", usu.Empleado, False, -1, -1)
    End Sub

    ''' <summary>El abono de la modificación de la mesa: el siguiente número de abono.</summary>
    Private Sub Obtener_num_Abono(ByVal numVenta As Long, ByRef numAbono As Long)
        numAbono = conBD_Local.ObtenerNumAbono(conGlobal)
    End Sub

    ''' <summary>El número de las propinas lo lleva su propia tabla: no hay secuencia aparte que poner.</summary>
    Private Sub Insertar_Numero_Secuencia()
    End Sub

    ''' <summary>El cierre de una factura pendiente: sus ajustes están ocultos y no hay cierre que hacer.</summary>
    Private Sub CerrarNumFactura(ByVal numFactura As Long)
    End Sub

    Private Shared Function VerificandoDir(ByVal correo As String) As Boolean
        Dim arroba As Integer = correo.IndexOf("@")
        Return arroba > 0 AndAlso correo.IndexOf(".", arroba) > arroba + 1 AndAlso Not correo.EndsWith(".")
    End Function

    ''' <summary>Manda por correo el ticket de la venta en PDF (la factura de DisenoTicket).</summary>
    Private Sub EnviarEmail(ByVal numeroVenta As Long, ByVal correo As String)
        Dim rutaPDF As String = IO.Path.Combine(Application.StartupPath, "Ticket_" & numeroVenta & ".pdf")
        If IO.File.Exists(rutaPDF) Then IO.File.Delete(rutaPDF)
        Call New DisenoTicket.ImprimirFactura(conexion_BD, BarraProgresoImpresion, New Point(Width \ 2 - 200, Height \ 2 - 100), New Size(400, 200), Colorear_Net,
                                              Redimensionar_Net, CPrecioFactura, rutaPDF).CrearTicket(numeroVenta, False)
        If IO.File.Exists(rutaPDF) Then
            Call New ServicioCorreos.EnviarCorreo(conGlobal, Nombre_Empresa, "Factura Digital", "", correo, New List(Of String) From {rutaPDF}).EnviarTicket()
        End If
    End Sub
#End Region

#Region "Manejadores"
    Private Shared Function Num(ByVal caja As TextBox) As Double
        Return If(IsNumeric(caja.Text), CDbl(caja.Text), 0)
    End Function

    ''' <summary>El total en dólares, euros o la otra moneda, con su cambio de la configuración regional.</summary>
    Private Sub cmdDolar_Click(sender As Object, e As EventArgs) Handles cmdDolar.Click
        CambiarMoneda("CotDolar")
    End Sub

    Private Sub cmdEuro_Click(sender As Object, e As EventArgs) Handles cmdEuro.Click
        CambiarMoneda("CotEuro")
    End Sub

    Private Sub cmdOtro_Click(sender As Object, e As EventArgs) Handles cmdOtro.Click
        CambiarMoneda("CotOtro")
    End Sub

    Private Sub CambiarMoneda(ByVal cotizacion As String)
        Dim lector As DataTableReader = conGlobal.ConsultaBD_DataTableReader("SELECT CotDolar, CotEuro, CotOtro FROM ConfiguracionRegional")
        Dim cambio As Double = If(lector.Read AndAlso Not IsDBNull(lector(cotizacion)), CDbl(lector(cotizacion)), 0)
        lector.Close()
        If cambio <= 0 Then Exit Sub
        ' Se convierte siempre desde el total en la moneda de la caja (Tag), no desde el que se ve.
        If txtTotalVenta.Tag Is Nothing Then txtTotalVenta.Tag = Num(txtTotalVenta)
        txtTotalVenta.Text = FormatNumber(CDbl(txtTotalVenta.Tag) / cambio, VariablesCaja.decimalesMostrar)
        txtEntrega.Text = txtTotalVenta.Text
    End Sub

    ''' <summary>Guarda el descuento del panel (un porcentaje del total): FinalizarVenta lo lee de txtDescuento.</summary>
    Private Sub btnGuardarDescuento_Click(sender As Object, e As EventArgs) Handles btnGuardarDescuento.Click
        Dim porcentaje As Double = If(IsNumeric(txtDescuento.Text.Replace("%", "")), CDbl(txtDescuento.Text.Replace("%", "")), 0)
        If txtTotalVenta.Tag Is Nothing Then txtTotalVenta.Tag = Num(txtTotalVenta)
        Dim importe As Double = CDbl(txtTotalVenta.Tag) * porcentaje / 100
        txtDescuento.Text = porcentaje
        txtDescuentoValor.Text = FormatNumber(importe, VariablesCaja.decimalesMostrar)
        txtDescuentoTotal.Text = FormatNumber(porcentaje, VariablesCaja.decimalesMostrar)
        txtTotalVenta.Text = FormatNumber(CDbl(txtTotalVenta.Tag) - importe, VariablesCaja.decimalesMostrar)
        txtEntrega.Text = txtTotalVenta.Text
        PanelDescuento.Visible = False
    End Sub

    ''' <summary>Borra el descuento: el total vuelve a ser el de la venta.</summary>
    Private Sub btnCancelarDescuento_Click(sender As Object, e As EventArgs) Handles btnCancelarDescuento.Click
        txtDescuento.Text = ""
        txtDescuentoValor.Text = FormatNumber(0, VariablesCaja.decimalesMostrar)
        If txtTotalVenta.Tag IsNot Nothing Then txtTotalVenta.Text = FormatNumber(CDbl(txtTotalVenta.Tag), VariablesCaja.decimalesMostrar)
        txtEntrega.Text = txtTotalVenta.Text
        PanelDescuento.Visible = False
    End Sub

    ''' <summary>La vista previa del ticket (la de la caja de copas): base, impuesto, recargo, descuento y total.</summary>
    Private Sub btnVerTicket_Click(sender As Object, e As EventArgs) Handles btnVerTicket.Click
        Using vista As New Caja_Copas.frmVerTicket(New Point(Panel4.Right - 2, fr_Teclado.Top), New Size(fr_Teclado.Width + 2, fr_Teclado.Height + cmdEuro.Height * 2),
                                                  Panel4.Left + fr_Teclado.Left - 4, fr_Teclado.Top, Num(txtSubTotal), Num(txtImpuesto), Num(txtRecargoValor), Math.Abs(Num(txtDescuentoValor)))
            vista.ShowDialog()
        End Using
    End Sub

    ''' <summary>Tras confirmarlo, la configuración del servicio de correos (044) para mandar los tickets.</summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If MsgBox("¿Configurar el envío de tickets por correo?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.Yes Then
            Using correos As New ServicioCorreos.frmPrincipal(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada, VariablesCaja.idiomaCaja)
                correos.ShowDialog()
            End Using
        End If
    End Sub
#End Region

End Class

''' <summary>La venta de la caja de copas (038) con lo que el cobro de restaurante le pide y ella no trae.</summary>
Friend Class VentaRestaurante
    Inherits Caja_Copas.Venta

    Friend Sub New(ByVal bd As UtilidadesNet.ConexionNet)
        MyBase.New(bd)
    End Sub

    ''' <summary>Las reservas de las mesas no tienen tabla en el repositorio: no hay reserva que borrar.</summary>
    Friend Sub BorrarReserva(ByVal bd As UtilidadesNet.ConexionNet, ByVal codMesa As String)
    End Sub

    ''' <summary>El número consecutivo de la factura electrónica (NUMEROS), el de FuncionesModificacionFacturas.</summary>
    Friend Function ObtenerNumFacConsecutivo(ByVal bd As UtilidadesNet.ConexionNet) As Long
        Return FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(New FacturacionElectronicaPV.ConexionNet(bd._conexion))
    End Function
End Class

' Lo que el cobro de estética usa: su diseño (Disposicion, con los marcos que se muestran
' juntos y el teclado), lo que le da la caja que lo abre (RecibeObjeto_AB_Ini, y su conexión, disco, procesador, idioma y
' redimensionador bajo los nombres con que los lee), los ayudantes que llama y los manejadores.
' La caja graba la venta cuando el cobro termina (frm_Caja.GrabarVenta); el cobro deja la forma de pago, la entrega y el
' cambio. Sus ajustes (impresoras, facturación por red) y las tablas de vales y tarjetas regalo de sus ayudantes
' (g_Tabla_*, g_tCampo_*) están en los ajustes ocultos del programa: valen lo de su tipo ("" y False).
Imports System.Data.OleDb

Partial Public Class frmCobrar_Estetica

#Region "Lo que da la caja"
    Private ReadOnly Property RecibeObjeto_AB_Ini As Global.A.ModuloCobro.DatosCobro
        Get
            Return Global.A.ModuloCobro.RecibeObjeto_AB_Ini
        End Get
    End Property
    Private ReadOnly Property ConexionTrabajo As OleDbConnection
        Get
            Return VariablesCaja.g_conexion
        End Get
    End Property
    Private ReadOnly Property IdUsuario As String
        Get
            Return VariablesCaja.g_Disco_Principal
        End Get
    End Property
    Private ReadOnly Property IdTerminal As String
        Get
            Return VariablesCaja.nombre_procesador
        End Get
    End Property
    Private ReadOnly Property Redimensionador As Utilidades.Redimensionar
        Get
            Return VariablesCaja.Tamaño
        End Get
    End Property
    Private ReadOnly Property IdiomaActual As String
        Get
            Return VariablesCaja.idiomaCaja
        End Get
    End Property
    Private Traductor As Utilidades.Idiomas

    ' La conexión de la caja con los nombres de sus ayudantes; ConexionBD es la de informes (datos\Datos.mdb).
    Private ReadOnly Property connectionBD_ As UtilidadesNet.ConexionNet
        Get
            Return VariablesCaja.g_conexionLocal
        End Get
    End Property
    Private ReadOnly Property usarMySQLLocal As UtilidadesNet.ConexionNet
        Get
            Return VariablesCaja.g_conexionLocal
        End Get
    End Property
    Private ReadOnly Property BD_Local As UtilidadesNet.ConexionNet
        Get
            Return VariablesCaja.g_conexionLocal
        End Get
    End Property
    Private ReadOnly Property ConexionBD As OleDbConnection
        Get
            Return VariablesCaja.conexInf
        End Get
    End Property
    Private ReadOnly Property CT As OleDbConnection
        Get
            Return VariablesCaja.g_conexion
        End Get
    End Property
    Private ReadOnly Property BD As String
        Get
            Return VariablesCaja.g_Disco_Principal
        End Get
    End Property
    Private ReadOnly Property EADO As String
        Get
            Return VariablesCaja.nombre_procesador
        End Get
    End Property

    ''' <summary>Los decimales de los importes: los de la caja.</summary>
    Private ReadOnly Property CantDecimales As Integer
        Get
            Return VariablesCaja.decimalesMostrar
        End Get
    End Property
    Private ReadOnly Property NumDecimales As Integer
        Get
            Return CantDecimales
        End Get
    End Property
    Private ReadOnly Property g_CantDecimales As Integer
        Get
            Return CantDecimales
        End Get
    End Property

    Private ReadOnly Property ObtenerColor_Foco As Color
        Get
            Return coloreador.ObtenerColor_Foco
        End Get
    End Property
    Private ReadOnly Property ObtenercolorTextBox As Color
        Get
            Return coloreador.ObtenercolorTextBox
        End Get
    End Property
    Private ReadOnly Property g_ColorBotonActivo As Color
        Get
            Return coloreador.ObtenerColor_Resalto
        End Get
    End Property

    ''' <summary>La caja de texto con el foco, donde escribe el teclado.</summary>
    Private txtSeleccionado As TextBox

    ''' <summary>La forma de pago elegida (nomFPago).</summary>
    Private Property NombreFPago As String
        Get
            Return nomFPago
        End Get
        Set(value As String)
            nomFPago = value
        End Set
    End Property

    ' Ajustes ocultos del cobro (impresoras de facturas y facturación por red): no se suministran.
    Private ImpresoraFacturas As String = ""
    Private ImpresoraFacturasNW As String = ""
    Private activar_FacturacionNet As Boolean
    Private activar_FacturatorVI As Boolean
    Private displayVale As Boolean
    Private tieneEntregaCero As Boolean
    Private _YaEntroFule As Boolean
    Private _cobrarDeuda As Boolean
    Private _ventaCxC As Boolean
    Private clienteConDeuda As ClienteDeuda

    ' Nombres de las tablas de vales, tarjetas regalo, clientes y líneas que leen los ayudantes de vales y tarjetas: están
    ' en los ajustes ocultos del programa (vacíos); las palabras de la consulta son las suyas.
    Private Const g_Select As String = "SELECT "
    Private Const g_From As String = " FROM "
    Private Const g_Where As String = " WHERE "
    Private Const g_Falso As Boolean = False
    Private Const g_Verdadero As Boolean = True
    Private Const g_double0 As Double = 0
    Private g_Tabla_ValesDescuento, g_tCampo_Vales_NumeroVale, g_tCampo_Vales_ImporteVale, g_tCampo_Vales_ImporteRestante, g_tCampo_Vales_MotivoCanjeo,
            g_tCampo_Vales_NumeroSerie, g_tCampo_Vales_UsoFacturaDesc, g_tCampo_Vales_UsoBoletaDesc, g_tCampo_Vales_NumeroFactura, g_tCampo_Vales_NumeroBoleta,
            g_tCampo_Vales_Fecha, g_tCampo_Vales_Hora, g_Tabla_Tarjeta_Regalo, g_tCampo_Tarjeta_Regalo_UsoFactura, g_tCampo_Tarjeta_Regalo_Numero,
            g_tCampo_Tarjeta_Regalo_Importe, g_Tabla_VENTAS_DET, g_tCampo_VENTAS_DET_Importe, g_Tabla_Clientes, g_tCampo_Clientes_FechaAlta,
            g_tCampo_Clientes_Cliente_ID, g_Sucu_Id, g_etiqTarjetaCompleto As String
    Private g_Esta_Pc_es_el_Server, g_ValesParciales As Boolean
    Private g_importeTarjetaCompleto As Double
#End Region

#Region "Lo que el cobro deja a la caja"
    Friend ReadOnly Property FormaPago As String
        Get
            Return NombreFPago
        End Get
    End Property
    Friend ReadOnly Property Entrega As Double
        Get
            Return Entregado_Cobrar_Estetica
        End Get
    End Property
    Friend ReadOnly Property Cambio As Double
        Get
            Return Vuelto_Cobrar_Estetica
        End Get
    End Property
#End Region

#Region "Diseño"
    Private Sub InitializeComponent()
        Disposicion.CrearControles(Me, components)
        ' Venta a deber: el texto del botón es el nombre de la forma de pago que graba (el diseño que lo daba no está).
        cmdDeuda.Text = "Deuda"
        Disposicion.Agrupar(frPagoMixto, Label12, txtMixtoEfectivo, Label13, txtMixtoTarjeta, Label14, txtMixtoCambio)
        Disposicion.Agrupar(frInfoDinDep, lblNomclienteDindep, txtDinDep, cmdAceptarDinDep, cmdCancelarDinDep)
        Disposicion.Agrupar(frNoExisteVale, Label16, cmdEntregarVale)
        Disposicion.Agrupar(frPideVale, Label15, txtnumVale, cmdAplicaVale, cmdCancelaVale, lblFaltaNumero, frNoExisteVale)
        Disposicion.Agrupar(Panel3, lblFactura, lblEmpleado, lblFecha, lblCaducidad, Button13)
        Disposicion.Agrupar(frObservacionesVenta, Label11, txtObsVenta, lblCaracteresObsVenta)
        Disposicion.Agrupar(frBoletaFactura, optFactura, optBoleta)
        lblFaltaNumero.Visible = False
        ' El teclado: Button1 a Button9 son sus cifras, Button10 el cero, Button11 la coma y Button12 borra.
        Dim teclas() As Button = {Button1, Button2, Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11, Button12}
        For i As Integer = 0 To 11
            teclas(i).Text = Choose(i + 1, "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", ",", "C")
            teclas(i).Size = New Size(50, 40)
        Next
        txtObsVenta.MaxLength = 200
        tmrFormasPago.Interval = 100
        tmrParpadeoTerminarVenta.Interval = 700
    End Sub
#End Region

#Region "Ayudantes que llama el cobro"
    ''' <summary>El primer valor del campo en la tabla dada (Nothing si no hay filas).</summary>
    Private Function Buscar(ByVal campo As String, ByVal tabla As String, ByVal conexion As OleDbConnection) As Object
        Dim lector As DataTableReader = New UtilidadesNet.ConexionNet(conexion).ConsultaBD_DataTableReader("SELECT " & campo & " FROM " & tabla)
        Buscar = If(lector.Read, lector(0), Nothing)
        lector.Close()
    End Function

    Private Shared Function nz(ByVal valor As Object, ByVal defecto As Object) As Object
        Return If(valor Is Nothing OrElse IsDBNull(valor), defecto, valor)
    End Function

    ''' <summary>Lo que debe el cliente del cobro (Deudas: importe menos lo pagado).</summary>
    Private Sub cargarInfoDeuda()
        _cobrarDeuda = ClienteCtaCte_Cobrar_Estetica
        If ID_Cliente_Cobrar_Estetica <= 0 Then Exit Sub
        Dim lector As DataTableReader = connectionBD_.ConsultaBD_DataTableReader("SELECT SUM(Importe - Pagado) AS debe FROM Deudas WHERE CodCliente = ?", ID_Cliente_Cobrar_Estetica)
        totalDeuda = If(lector.Read AndAlso Not IsDBNull(lector("debe")), CDbl(lector("debe")), 0)
        lector.Close()
        tieneDeuda = totalDeuda > 0
        clienteConDeuda = New ClienteDeuda With {.cMontoCapturado = True, .cMontoDeuda = totalDeuda, .cRazonSocial = Nombre_Cliente_Cobrar_Estetica}
    End Sub

    ''' <summary>El correo del cliente, al que se puede mandar el ticket.</summary>
    Private Sub CargarDatosCorreo()
        Dim correo As Object = If(ID_Cliente_Cobrar_Estetica > 0, Valor("SELECT email FROM Clientes WHERE CODIGO = ?", ID_Cliente_Cobrar_Estetica), Nothing)
        lblCliente.Text = nz(correo, "").ToString
        chkTicketEmail.Enabled = lblCliente.Text.Length > 0
    End Sub

    ''' <summary>Los repartidores a domicilio (empleados con reparto).</summary>
    Private Sub CargarCombo()
        cmbRepDom.DisplayMember = "nombre_empleado"
        cmbRepDom.ValueMember = "cod_empleado"
        cmbRepDom.DataSource = connectionBD_.ConsultaBD_DataTable("SELECT cod_empleado, nombre_empleado FROM empleados WHERE repartidor <> 0 ORDER BY nombre_empleado")
    End Sub

    Private Function Valor(ByVal consulta As String, ByVal ParamArray valores() As Object) As Object
        Dim lector As DataTableReader = connectionBD_.ConsultaBD_DataTableReader(consulta, valores)
        Valor = If(lector.Read, lector(0), Nothing)
        lector.Close()
    End Function

    ''' <summary>El botón de vales y el de tarjetas regalo se quitan con la configuración de serie (sus ajustes están ocultos).</summary>
    Private Function revisarEstadoBtnVale() As Boolean
        Return True
    End Function

    Private Function revisarEstadoBtnTarjeta() As Boolean
        Return True
    End Function

    ''' <summary>El total de la factura (facturas, la tabla de las facturas de la tienda que leen los vales).</summary>
    Private Function obtenerTotalFact(ByVal idFactura As Long) As Double
        Return CDbl(nz(Valor("SELECT total FROM facturas WHERE id = ?", idFactura), 0))
    End Function

    ''' <summary>
    ''' El reparto del saldo de las notas de crédito de la factura: sus tablas son las del servidor de la tienda, que no
    ''' están en el repositorio; no reparte nada.
    ''' </summary>
    Private Sub repartirSaldoNC(ByVal idFactura As Long)
    End Sub

    Private Sub Ejecutar_ClickBoton(ByVal boton As Button, ByVal e As EventArgs)
        If boton Is cmdTerminarVenta Then cmdTerminarVenta_Click(boton, EventArgs.Empty) Else boton.PerformClick()
    End Sub

    Private Shared Sub enableControl(ByVal control As Control, ByVal activo As Boolean)
        control.Enabled = activo
        control.Visible = activo
    End Sub

    ''' <summary>El botón pasa a verse y parpadea (tmrParpadeoTerminarVenta).</summary>
    Private Sub ResaltarBoton(ByVal boton As Button, ByVal color As Color)
        boton.Visible = True
        boton.BackColor = color
        tmrParpadeoTerminarVenta.Start()
    End Sub

    ''' <summary>La tecla pulsada escribe su cifra o la coma en la caja con el foco (la entrega si no hay otra; escrita
    ''' entera, se cambia); C borra.</summary>
    Private Sub EscribirTeclado(ByVal tecla As Object)
        If txtSeleccionado Is Nothing Then
            txtSeleccionado = txtEntrega
            txtEntrega.SelectAll()
        End If
        Dim texto As String = CType(tecla, Button).Text
        If texto = "C" Then
            txtSeleccionado.Text = ""
        ElseIf Not (texto = "," AndAlso txtSeleccionado.Text.Contains(",")) Then
            If txtSeleccionado.SelectionLength > 0 AndAlso txtSeleccionado.SelectionLength = txtSeleccionado.Text.Length Then txtSeleccionado.Text = ""
            txtSeleccionado.Text &= texto
        End If
    End Sub

    Private Shared Function Importe(ByVal caja As TextBox) As Double
        Return If(caja.Text.Trim.Length = 0, 0, CDbl(caja.Text))
    End Function

    ''' <summary>El cambio de lo entregado (en el pago mixto, efectivo y tarjeta); cubierto el total, se puede terminar.</summary>
    Private Sub ActualizarCambio()
        If txtTotal.Text.Length = 0 Then Exit Sub
        Dim entregado As Double = If(frPagoMixto.Visible, Importe(txtMixtoEfectivo) + Importe(txtMixtoTarjeta), Importe(txtEntrega))
        Dim vuelta As Double = entregado - CDbl(txtTotal.Text)
        txtCambio.Text = FormatNumber(Math.Max(vuelta, 0), CantDecimales, TriState.True, TriState.False, TriState.True)
        cmdTerminarVenta.Visible = vuelta >= 0
        tmrParpadeoTerminarVenta.Enabled = cmdTerminarVenta.Visible
    End Sub
#End Region

#Region "Manejadores"
    ''' <summary>Las formas de pago de la caja, en botones (como su gemela de 059: el efectivo, la 1, es la de partida).</summary>
    Private Sub tmrFormasPago_Tick(sender As Object, e As EventArgs) Handles tmrFormasPago.Tick
        tmrFormasPago.Stop()
        Dim lista As New List(Of Object)
        For Each fila As DataRow In connectionBD_.ConsultaBD_DataTable("SELECT * FROM FormasDePago WHERE codigo_forma_pago > 1").Rows
            objFPago = New PanelTactil.ObjetoPanel With {.Valor = fila, .TextoBoton = fila("nombre_forma_pago").ToString, .VisibleLabel = False,
                                                         .ColorBoton = coloreador.ObtenercolorFondoBoton, .ColorLetraBoton = coloreador.ObtenerColor_Letra_Boton}
            AddHandler objFPago.ClickBoton, AddressOf objFPago_ClickBoton
            lista.Add(objFPago)
        Next
        panelFormasPago.MostrarLista(lista)
    End Sub

    Private Sub objFPago_ClickBoton(sender As Object, contenedor As PanelTactil2017.ObjetoPanel)
        Dim forma As DataRow = contenedor.Valor
        SeleccionFPago(forma("codigo_forma_pago").ToString, forma("nombre_forma_pago").ToString)
    End Sub

    Private Sub txtEntrega_TextChanged(sender As Object, e As EventArgs) Handles txtEntrega.TextChanged
        ActualizarCambio()
    End Sub

    ''' <summary>Termina el cobro: la entrega cubre el total; quedan la forma de pago, la entrega y el cambio para la caja.</summary>
    Private Sub cmdTerminarVenta_Click(sender As Object, e As EventArgs) Handles cmdTerminarVenta.Click
        Dim total As Double = CDbl(txtTotal.Text)
        Dim entregado As Double = If(frPagoMixto.Visible, Importe(txtMixtoEfectivo) + Importe(txtMixtoTarjeta), Importe(txtEntrega))
        If entregado < total Then
            MsgBox("La entrega no cubre el total", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        If NombreFPago = "" Then NombreFPago = mInfoAdic.VS.Efectivo
        Entregado_Cobrar_Estetica = entregado
        Vuelto_Cobrar_Estetica = Math.Round(entregado - total, CantDecimales)
        observaciones = txtObsVenta.Text
        cerrando = True
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub cmdSalirCobrar_Click(sender As Object, e As EventArgs) Handles cmdSalirCobrar.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>La venta queda a deber: se apunta en la deuda del cliente (Deudas) y el cobro termina sin entrega.</summary>
    Private Sub cmdDeuda_Click(sender As Object, e As EventArgs) Handles cmdDeuda.Click
        If ID_Cliente_Cobrar_Estetica <= 0 Then
            MsgBox("La venta a deber necesita un cliente", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        connectionBD_.GrabacionBD("INSERT INTO Deudas (CodCliente, Importe, Pagado) VALUES (?, ?, 0)", ID_Cliente_Cobrar_Estetica, CDbl(txtTotal.Text))
        esVentaDeuda = True
        NombreFPago = cmdDeuda.Text
        cerrando = True
        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>Se cobra la deuda del cliente: el total y la entrega pasan a ser lo que debe.</summary>
    Private Sub cmdAceptarDinDep_Click(sender As Object, e As EventArgs) Handles cmdAceptarDinDep.Click
        cobroDeudaCompleta = True
        txtTotal.Text = txtDinDep.Text
        txtEntrega.Text = txtDinDep.Text
        frInfoDinDep.Visible = False
    End Sub

    Private Sub cmdCancelarDinDep_Click(sender As Object, e As EventArgs) Handles cmdCancelarDinDep.Click
        frInfoDinDep.Visible = False
        txtEntrega.ReadOnly = False
        txtEntrega.Focus()
    End Sub

    ''' <summary>Pagar con un vale: se pide su número.</summary>
    Private Sub cmdapliVale_Click(sender As Object, e As EventArgs) Handles cmdapliVale.Click
        If _arrValesACobrar Is Nothing Then _arrValesACobrar = New List(Of arrValeaCobrar)
        frPideVale.Visible = True
        txtnumVale.Text = ""
        txtnumVale.Focus()
    End Sub

    ''' <summary>Quita los vales aplicados: el total vuelve a ser el de antes del primero.</summary>
    Private Sub cmdCancelaVale_Click(sender As Object, e As EventArgs) Handles cmdCancelaVale.Click
        If _arrValesACobrar IsNot Nothing AndAlso _arrValesACobrar.Count > 0 Then
            txtTotal.Text = FormatNumber(CDbl(txtTotal.Text) + _arrValesACobrar.Sum(Function(v) v.importeAplicado), CantDecimales, TriState.True, TriState.False, TriState.True)
            _arrValesACobrar.Clear()
        End If
        frPideVale.Visible = False
        cmdSalirCobrar.Visible = True
    End Sub

    ''' <summary>Cierra el aviso de vale inexistente para teclear otro número.</summary>
    Private Sub cmdEntregarVale_Click(sender As Object, e As EventArgs) Handles cmdEntregarVale.Click
        frNoExisteVale.Visible = False
        txtnumVale.SelectAll()
        txtnumVale.Focus()
    End Sub

    Private Sub txtnumVale_GotFocus(sender As Object, e As EventArgs) Handles txtnumVale.GotFocus
        txtSeleccionado = txtnumVale
        txtnumVale.BackColor = ObtenerColor_Foco
    End Sub

    Private Sub txtnumVale_TextChanged(sender As Object, e As EventArgs) Handles txtnumVale.TextChanged
        lblFaltaNumero.Visible = False
        frNoExisteVale.Visible = False
    End Sub

    ''' <summary>Cierra el aviso del vale ya usado (factura, empleado, fecha y caducidad).</summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Panel3.Visible = False
    End Sub

    ''' <summary>Los caracteres que quedan para las observaciones de la venta.</summary>
    Private Sub txtObsVenta_TextChanged(sender As Object, e As EventArgs) Handles txtObsVenta.TextChanged
        lblCaracteresObsVenta.Text = txtObsVenta.MaxLength - txtObsVenta.TextLength
    End Sub

    ''' <summary>El correo del cliente, sus envíos disponibles y su icono marcan o desmarcan el envío del ticket por correo.</summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click, lblDisponibles.Click, lb_descripcionnum.Click
        If chkTicketEmail.Enabled Then chkTicketEmail.Checked = Not chkTicketEmail.Checked
    End Sub

    Private Sub tmrParpadeoTerminarVenta_Tick(sender As Object, e As EventArgs) Handles tmrParpadeoTerminarVenta.Tick
        cmdTerminarVenta.BackColor = If(cmdTerminarVenta.BackColor = ObtenerColor_Foco, coloreador.ObtenercolorFondoBoton, ObtenerColor_Foco)
    End Sub
#End Region

End Class

Partial Public Class Venta
    ''' <summary>La caja de estética cierra sus ventas como factura (facturas_cabecera no lleva boletas).</summary>
    Public Function VentaYaCerradaEsBoleta(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long) As Boolean
        Return False
    End Function
End Class

''' <summary>La deuda del cliente que ve el cobro.</summary>
Friend Class ClienteDeuda
    Friend cMontoCapturado As Boolean
    Friend cMontoDeuda As Double
    Friend cRazonSocial As String = ""
    Friend cCedula As String = ""
End Class

''' <summary>La forma de pago con tarjeta regalo.</summary>
Friend Enum TipoFPago
    TARJ_REGALO = 0
End Enum

''' <summary>Los nombres de los documentos y formas de pago del cobro.</summary>
Friend Class mInfoAdic
    Friend Class VS
        Friend Const Factura As String = frmCobrar.tipo_Factura
        Friend Const Boleta As String = frmCobrar.tipo_Boleta
        Friend Const Documento As String = "DOCUMENTO"
        Friend Const Ticket As String = "TICKET"
        Friend Const Efectivo As String = "EFECTIVO"
        ''' <summary>La marca (diez caracteres) con que empieza el nombre de una tarjeta de saldo telefónico.</summary>
        Friend Const TarjetaSaldoTelefonia As String = "TELEFONIA:"
    End Class
End Class

''' <summary>La elección de una tarjeta regalo: su ventana no está en el repositorio (dice que no está y se cierra).</summary>
Friend Class frmSelTarjetaRegalo
    Inherits ModuloAusente
    Friend Property NumeroTarjeta As Long
    Friend Property ImporteTarjeta As Double
    Friend Sub New(ByVal posicion As Point, ByVal tamaño As Size)
        MyBase.New("Tarjetas regalo")
    End Sub
End Class

Namespace Global.Ticket
    ''' <summary>El ticket de una venta en PDF: la factura del diseño de ticket (055), con la impresora de red o la local.</summary>
    Friend Class ImprimirFactura
        Inherits DisenoTicket.ImprimirFactura
        Friend Sub New(ByVal conexion As OleDbConnection, ByVal conexionSistema As OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size,
                       ByVal colorear As Utilidades.Colorear, ByVal impresoraRed As String, ByVal impresora As String, ByVal rutaPDF As String)
            MyBase.New(conexion, conexionSistema, posicion, tamaño, New UtilidadesNet.ColorearNet(conexion, Caja.VariablesCaja.g_Disco_Principal, Caja.VariablesCaja.nombre_procesador, "Ticket"),
                       New UtilidadesNet.RedimensionarNet(conexion, Caja.VariablesCaja.g_Disco_Principal, Caja.VariablesCaja.nombre_procesador), If(impresoraRed <> "", impresoraRed, impresora), rutaPDF)
        End Sub
        Friend Overloads Sub CrearTicket(ByVal numero As Long)
            CrearTicket(numero, False)
        End Sub
    End Class
End Namespace

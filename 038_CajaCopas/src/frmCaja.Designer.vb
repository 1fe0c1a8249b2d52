Partial Class frmCaja
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCaja))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me._components)
        Me.panel_caja = New System.Windows.Forms.Panel()
        Me.cmdModoLista = New System.Windows.Forms.Button()
        Me.PanelTactil_ListaProductos = New PanelTactil2017.PanelTactil()
        Me.cmdModoTactil = New System.Windows.Forms.Button()
        Me.frPromoAzure = New System.Windows.Forms.Panel()
        Me.cmdComprarPromo = New System.Windows.Forms.Button()
        Me.lblHoras = New System.Windows.Forms.Label()
        Me.lblDescPromoAzure = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblCodPromo = New System.Windows.Forms.Label()
        Me.btnComandero = New System.Windows.Forms.Button()
        Me.frPreTicket = New System.Windows.Forms.Panel()
        Me.fr_separacionH5 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmdDividirMas = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmdDividirMenos = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDivision = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.txtDescuento = New System.Windows.Forms.TextBox()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.cmdOtro = New System.Windows.Forms.Button()
        Me.frInfoPromo = New System.Windows.Forms.Panel()
        Me.lblTituloIfoPromo = New System.Windows.Forms.Label()
        Me.btnOcultarFrinfoPromo = New System.Windows.Forms.Button()
        Me.frConfgDescuento = New System.Windows.Forms.Panel()
        Me.fr_teclado = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.btnMostrarConfDesc = New System.Windows.Forms.Button()
        Me.txtConfDescuento = New System.Windows.Forms.TextBox()
        Me.CmdAceptarConfDesc = New System.Windows.Forms.Button()
        Me.lblPorcentajeDescuento = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.frSubProductos = New System.Windows.Forms.Panel()
        Me.PanelTactilSubProductos = New PanelTactil2017.PanelTactil()
        Me.frDescuentos = New System.Windows.Forms.Panel()
        Me.btnEntrada = New System.Windows.Forms.Button()
        Me.btnDescuento = New System.Windows.Forms.Button()
        Me.btn2x1 = New System.Windows.Forms.Button()
        Me.btnInvitacion = New System.Windows.Forms.Button()
        Me.bt_3 = New System.Windows.Forms.Button()
        Me.bt_6 = New System.Windows.Forms.Button()
        Me.bt_9 = New System.Windows.Forms.Button()
        Me.bt_cobrar = New System.Windows.Forms.Button()
        Me.cmdEuro = New System.Windows.Forms.Button()
        Me.txtTotalBitcoin = New System.Windows.Forms.TextBox()
        Me.txt_totalventa = New System.Windows.Forms.TextBox()
        Me.btnVerSalones = New System.Windows.Forms.Button()
        Me.btnVerEmpleados = New System.Windows.Forms.Button()
        Me.btnSinImpresora = New System.Windows.Forms.Button()
        Me.btnCobroParcial = New System.Windows.Forms.Button()
        Me.btnConfirmarReserva = New System.Windows.Forms.Button()
        Me.btnNuevaReserva = New System.Windows.Forms.Button()
        Me.lblCliTelefonico = New System.Windows.Forms.Label()
        Me.bt_VisorPedidos = New System.Windows.Forms.Button()
        Me.frSimbolo = New System.Windows.Forms.Panel()
        Me.lblSimbolo = New System.Windows.Forms.Label()
        Me.btnPedidoTelefonico = New System.Windows.Forms.Button()
        Me.lbl_familia = New System.Windows.Forms.Label()
        Me.lb_titulofamilias = New System.Windows.Forms.Label()
        Me.Paneltactil_productos = New PanelTactil2017.PanelTactil()
        Me.btnNroEnvios = New System.Windows.Forms.Button()
        Me.btnJuntarCuentas = New System.Windows.Forms.Button()
        Me.lblCantidad = New System.Windows.Forms.Label()
        Me.panel_grid = New System.Windows.Forms.Panel()
        Me.frModificandoCerrada = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel_datos_venta = New System.Windows.Forms.Panel()
        Me.lblHoraIncio = New System.Windows.Forms.Label()
        Me.LblNumFacturaInfo = New System.Windows.Forms.Label()
        Me.lbl_mesa = New System.Windows.Forms.Label()
        Me.lbl_salon = New System.Windows.Forms.Label()
        Me.lbl_Empleado = New System.Windows.Forms.Label()
        Me.lb_codigoempleado = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblProductosMenu = New System.Windows.Forms.Label()
        Me.grid_Detalles = New System.Windows.Forms.DataGridView()
        Me.unidades_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_unit_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalConDescuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Primero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Segundo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Num_Factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductoDeMenu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Menu_item = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodMenu_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoimpuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codfamilia_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indice_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaImpresion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndiceMenu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblNomProd = New System.Windows.Forms.Label()
        Me.Paneles_menu = New System.Windows.Forms.Panel()
        Me.PanelTactiltercerplato = New PanelTactil2017.PanelTactil()
        Me.PanelTactilsegundoplato = New PanelTactil2017.PanelTactil()
        Me.PanelTactilprimerplato = New PanelTactil2017.PanelTactil()
        Me.lblNivel3 = New System.Windows.Forms.Label()
        Me.lblNivel1 = New System.Windows.Forms.Label()
        Me.Lb_sito3 = New System.Windows.Forms.Label()
        Me.lblNivel2 = New System.Windows.Forms.Label()
        Me.lb_sto2 = New System.Windows.Forms.Label()
        Me.lb_sto1 = New System.Windows.Forms.Label()
        Me.sto_panelproductos = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txt_codigobarras = New System.Windows.Forms.TextBox()
        Me.PicBuscarProd = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bt_ce = New System.Windows.Forms.Button()
        Me.bt_0 = New System.Windows.Forms.Button()
        Me.bt_7 = New System.Windows.Forms.Button()
        Me.bt_2 = New System.Windows.Forms.Button()
        Me.bt_1 = New System.Windows.Forms.Button()
        Me.bt_4 = New System.Windows.Forms.Button()
        Me.bt_5 = New System.Windows.Forms.Button()
        Me.bt_8 = New System.Windows.Forms.Button()
        Me.cmdDolar = New System.Windows.Forms.Button()
        Me.lb_total = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_opciones = New System.Windows.Forms.Button()
        Me.bt_cajetin = New System.Windows.Forms.Button()
        Me.bt_preticket = New System.Windows.Forms.Button()
        Me.bt_salir_caja = New System.Windows.Forms.Button()
        Me.bt_enviarcocina = New System.Windows.Forms.Button()
        Me.bt_borrarventa = New System.Windows.Forms.Button()
        Me.bt_obspedido = New System.Windows.Forms.Button()
        Me.paneltactil_familias = New PanelTactil2017.PanelTactil()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdBitcoin = New System.Windows.Forms.Button()
        Me.btnTablet = New System.Windows.Forms.Button()
        Me.btnActualizar = New System.Windows.Forms.Button()
        Me.panel_salones = New System.Windows.Forms.Panel()
        Me.panelfondoSalones = New System.Windows.Forms.Panel()
        Me.lblNigunSalon = New System.Windows.Forms.Label()
        Me.fr_separacionH1 = New System.Windows.Forms.Panel()
        Me.PanelSuelo = New DblBufferedPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lb_nombresalon = New System.Windows.Forms.Label()
        Me.Panel_tactil_salones = New PanelTactil2017.PanelTactil()
        Me.btnNuevoCliente = New System.Windows.Forms.Button()
        Me.lblDiseñoPanel = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelTactilMesas = New PanelTactil2017.PanelTactil()
        Me.btnOtroTerm = New System.Windows.Forms.Button()
        Me.btnLibre = New System.Windows.Forms.Button()
        Me.btnReservada = New System.Windows.Forms.Button()
        Me.btnOcupada = New System.Windows.Forms.Button()
        Me.btnMostrarDiseñoPanel = New System.Windows.Forms.Button()
        Me.btnActualizarMesas = New System.Windows.Forms.Button()
        Me.lblNomSalon = New System.Windows.Forms.Label()
        Me.tmrResalto = New System.Windows.Forms.Timer(Me._components)
        Me.tmrAndroid = New System.Windows.Forms.Timer(Me._components)
        Me.tmrResaltoPanelMesas = New System.Windows.Forms.Timer(Me._components)
        Me.tmrMovimientoModificacion = New System.Windows.Forms.Timer(Me._components)
        Me.tmrResaltoPreticket = New System.Windows.Forms.Timer(Me._components)
        Me.tmr_Promo_1 = New System.Windows.Forms.Timer(Me._components)
        Me.tmrResaltoAndroid = New System.Windows.Forms.Timer(Me._components)
        Me.panel_caja.SuspendLayout()
        Me.frPromoAzure.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frPreTicket.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.frInfoPromo.SuspendLayout()
        Me.frConfgDescuento.SuspendLayout()
        Me.fr_teclado.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frSubProductos.SuspendLayout()
        Me.frDescuentos.SuspendLayout()
        Me.frSimbolo.SuspendLayout()
        Me.panel_grid.SuspendLayout()
        Me.frModificandoCerrada.SuspendLayout()
        Me.Panel_datos_venta.SuspendLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Paneles_menu.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBuscarProd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_salones.SuspendLayout()
        Me.panelfondoSalones.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'panel_caja
        '
        Me.panel_caja.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panel_caja.Controls.Add(Me.frInfoPromo)
        Me.panel_caja.Controls.Add(Me.cmdModoLista)
        Me.panel_caja.Controls.Add(Me.PanelTactil_ListaProductos)
        Me.panel_caja.Controls.Add(Me.cmdModoTactil)
        Me.panel_caja.Controls.Add(Me.frPromoAzure)
        Me.panel_caja.Controls.Add(Me.btnComandero)
        Me.panel_caja.Controls.Add(Me.frPreTicket)
        Me.panel_caja.Controls.Add(Me.cmdOtro)
        Me.panel_caja.Controls.Add(Me.frSubProductos)
        Me.panel_caja.Controls.Add(Me.frDescuentos)
        Me.panel_caja.Controls.Add(Me.bt_3)
        Me.panel_caja.Controls.Add(Me.bt_6)
        Me.panel_caja.Controls.Add(Me.bt_9)
        Me.panel_caja.Controls.Add(Me.bt_cobrar)
        Me.panel_caja.Controls.Add(Me.cmdEuro)
        Me.panel_caja.Controls.Add(Me.txtTotalBitcoin)
        Me.panel_caja.Controls.Add(Me.txt_totalventa)
        Me.panel_caja.Controls.Add(Me.btnVerSalones)
        Me.panel_caja.Controls.Add(Me.btnVerEmpleados)
        Me.panel_caja.Controls.Add(Me.btnSinImpresora)
        Me.panel_caja.Controls.Add(Me.btnCobroParcial)
        Me.panel_caja.Controls.Add(Me.btnConfirmarReserva)
        Me.panel_caja.Controls.Add(Me.btnNuevaReserva)
        Me.panel_caja.Controls.Add(Me.lblCliTelefonico)
        Me.panel_caja.Controls.Add(Me.bt_VisorPedidos)
        Me.panel_caja.Controls.Add(Me.frSimbolo)
        Me.panel_caja.Controls.Add(Me.btnPedidoTelefonico)
        Me.panel_caja.Controls.Add(Me.lbl_familia)
        Me.panel_caja.Controls.Add(Me.lb_titulofamilias)
        Me.panel_caja.Controls.Add(Me.Paneltactil_productos)
        Me.panel_caja.Controls.Add(Me.btnNroEnvios)
        Me.panel_caja.Controls.Add(Me.btnJuntarCuentas)
        Me.panel_caja.Controls.Add(Me.lblCantidad)
        Me.panel_caja.Controls.Add(Me.panel_grid)
        Me.panel_caja.Controls.Add(Me.lblNomProd)
        Me.panel_caja.Controls.Add(Me.Paneles_menu)
        Me.panel_caja.Controls.Add(Me.sto_panelproductos)
        Me.panel_caja.Controls.Add(Me.PictureBox2)
        Me.panel_caja.Controls.Add(Me.txt_codigobarras)
        Me.panel_caja.Controls.Add(Me.PicBuscarProd)
        Me.panel_caja.Controls.Add(Me.Label5)
        Me.panel_caja.Controls.Add(Me.bt_ce)
        Me.panel_caja.Controls.Add(Me.bt_0)
        Me.panel_caja.Controls.Add(Me.bt_7)
        Me.panel_caja.Controls.Add(Me.bt_2)
        Me.panel_caja.Controls.Add(Me.bt_1)
        Me.panel_caja.Controls.Add(Me.bt_4)
        Me.panel_caja.Controls.Add(Me.bt_5)
        Me.panel_caja.Controls.Add(Me.bt_8)
        Me.panel_caja.Controls.Add(Me.cmdDolar)
        Me.panel_caja.Controls.Add(Me.lb_total)
        Me.panel_caja.Controls.Add(Me.Label1)
        Me.panel_caja.Controls.Add(Me.bt_opciones)
        Me.panel_caja.Controls.Add(Me.bt_cajetin)
        Me.panel_caja.Controls.Add(Me.bt_preticket)
        Me.panel_caja.Controls.Add(Me.bt_salir_caja)
        Me.panel_caja.Controls.Add(Me.bt_enviarcocina)
        Me.panel_caja.Controls.Add(Me.bt_borrarventa)
        Me.panel_caja.Controls.Add(Me.bt_obspedido)
        Me.panel_caja.Controls.Add(Me.paneltactil_familias)
        Me.panel_caja.Controls.Add(Me.Panel1)
        Me.panel_caja.Controls.Add(Me.cmdBitcoin)
        Me.panel_caja.Controls.Add(Me.btnTablet)
        Me.panel_caja.Controls.Add(Me.btnActualizar)
        Me.panel_caja.Location = New System.Drawing.Point(0, 0)
        Me.panel_caja.Name = "panel_caja"
        Me.panel_caja.Size = New System.Drawing.Size(1008, 729)
        Me.panel_caja.TabIndex = 246
        '
        'cmdModoLista
        '
        Me.cmdModoLista.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdModoLista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModoLista.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdModoLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdModoLista.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModoLista.ForeColor = System.Drawing.Color.Black
        Me.cmdModoLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdModoLista.Location = New System.Drawing.Point(133, 145)
        Me.cmdModoLista.Name = "cmdModoLista"
        Me.cmdModoLista.Size = New System.Drawing.Size(138, 22)
        Me.cmdModoLista.TabIndex = 724
        Me.cmdModoLista.Text = "Modo Lista"
        Me.cmdModoLista.UseVisualStyleBackColor = False
        '
        'PanelTactil_ListaProductos
        '
        Me.PanelTactil_ListaProductos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelTactil_ListaProductos.ColorActivado = True
        Me.PanelTactil_ListaProductos.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelTactil_ListaProductos.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactil_ListaProductos.ColorVisible = True
        Me.PanelTactil_ListaProductos.FlechaDerVisible = True
        Me.PanelTactil_ListaProductos.FlechaIzqVisible = True
        Me.PanelTactil_ListaProductos.Location = New System.Drawing.Point(892, 145)
        Me.PanelTactil_ListaProductos.MovimientoActivado = True
        Me.PanelTactil_ListaProductos.MovimientoVisible = True
        Me.PanelTactil_ListaProductos.Name = "PanelTactil_ListaProductos"
        Me.PanelTactil_ListaProductos.NumColumnasPanelInterno = 3
        Me.PanelTactil_ListaProductos.NumFilasPanelInterno = 8
        Me.PanelTactil_ListaProductos.Size = New System.Drawing.Size(587, 479)
        Me.PanelTactil_ListaProductos.TabIndex = 761
        Me.PanelTactil_ListaProductos.Visible = False
        '
        'cmdModoTactil
        '
        Me.cmdModoTactil.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdModoTactil.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModoTactil.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdModoTactil.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdModoTactil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModoTactil.ForeColor = System.Drawing.Color.Black
        Me.cmdModoTactil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdModoTactil.Location = New System.Drawing.Point(-1, 145)
        Me.cmdModoTactil.Name = "cmdModoTactil"
        Me.cmdModoTactil.Size = New System.Drawing.Size(138, 22)
        Me.cmdModoTactil.TabIndex = 723
        Me.cmdModoTactil.Text = "Modo Tactil"
        Me.cmdModoTactil.UseVisualStyleBackColor = False
        '
        'frPromoAzure
        '
        Me.frPromoAzure.BackColor = System.Drawing.Color.Gainsboro
        Me.frPromoAzure.Controls.Add(Me.cmdComprarPromo)
        Me.frPromoAzure.Controls.Add(Me.lblHoras)
        Me.frPromoAzure.Controls.Add(Me.lblDescPromoAzure)
        Me.frPromoAzure.Controls.Add(Me.Label33)
        Me.frPromoAzure.Controls.Add(Me.PictureBox3)
        Me.frPromoAzure.Controls.Add(Me.Label34)
        Me.frPromoAzure.Controls.Add(Me.Label36)
        Me.frPromoAzure.Controls.Add(Me.Label37)
        Me.frPromoAzure.Controls.Add(Me.lblCodPromo)
        Me.frPromoAzure.Location = New System.Drawing.Point(577, 649)
        Me.frPromoAzure.Name = "frPromoAzure"
        Me.frPromoAzure.Size = New System.Drawing.Size(427, 23)
        Me.frPromoAzure.TabIndex = 760
        Me.frPromoAzure.Tag = ""
        Me.frPromoAzure.Visible = False
        '
        'cmdComprarPromo
        '
        Me.cmdComprarPromo.BackColor = System.Drawing.Color.LimeGreen
        Me.cmdComprarPromo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdComprarPromo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdComprarPromo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdComprarPromo.Location = New System.Drawing.Point(355, 0)
        Me.cmdComprarPromo.Name = "cmdComprarPromo"
        Me.cmdComprarPromo.Size = New System.Drawing.Size(56, 21)
        Me.cmdComprarPromo.TabIndex = 41
        Me.cmdComprarPromo.Tag = ""
        Me.cmdComprarPromo.Text = "Comprar"
        Me.cmdComprarPromo.UseVisualStyleBackColor = False
        '
        'lblHoras
        '
        Me.lblHoras.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblHoras.ForeColor = System.Drawing.Color.Black
        Me.lblHoras.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHoras.Location = New System.Drawing.Point(271, 2)
        Me.lblHoras.Name = "lblHoras"
        Me.lblHoras.Size = New System.Drawing.Size(89, 17)
        Me.lblHoras.TabIndex = 40
        Me.lblHoras.Tag = ""
        Me.lblHoras.Text = "0 Horas"
        '
        'lblDescPromoAzure
        '
        Me.lblDescPromoAzure.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescPromoAzure.ForeColor = System.Drawing.Color.Black
        Me.lblDescPromoAzure.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescPromoAzure.Location = New System.Drawing.Point(137, 1)
        Me.lblDescPromoAzure.Name = "lblDescPromoAzure"
        Me.lblDescPromoAzure.Size = New System.Drawing.Size(66, 18)
        Me.lblDescPromoAzure.TabIndex = 37
        Me.lblDescPromoAzure.Tag = ""
        Me.lblDescPromoAzure.Text = "0 Horas"
        Me.lblDescPromoAzure.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(409, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(16, 16)
        Me.Label33.TabIndex = 45
        Me.Label33.Tag = ""
        Me.Label33.Text = "x"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox3.Location = New System.Drawing.Point(7, 41)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 22)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 44
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = ""
        Me.PictureBox3.Visible = False
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(193, 3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(79, 15)
        Me.Label34.TabIndex = 43
        Me.Label34.Tag = ""
        Me.Label34.Text = "Contador"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(203, 39)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(201, 15)
        Me.Label36.TabIndex = 39
        Me.Label36.Tag = ""
        Me.Label36.Text = "2x1"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label36.Visible = False
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(-7, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(152, 16)
        Me.Label37.TabIndex = 36
        Me.Label37.Tag = ""
        Me.Label37.Text = "Promocion Especial"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCodPromo
        '
        Me.lblCodPromo.AutoSize = True
        Me.lblCodPromo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCodPromo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCodPromo.Location = New System.Drawing.Point(4, 9)
        Me.lblCodPromo.Name = "lblCodPromo"
        Me.lblCodPromo.Size = New System.Drawing.Size(64, 16)
        Me.lblCodPromo.TabIndex = 0
        Me.lblCodPromo.Text = "CODIGO:"
        '
        'btnComandero
        '
        Me.btnComandero.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnComandero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnComandero.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnComandero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComandero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComandero.ForeColor = System.Drawing.Color.Black
        Me.btnComandero.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnComandero.Location = New System.Drawing.Point(3, 648)
        Me.btnComandero.Name = "btnComandero"
        Me.btnComandero.Size = New System.Drawing.Size(179, 23)
        Me.btnComandero.TabIndex = 722
        Me.btnComandero.Text = "COMANDERO"
        Me.btnComandero.UseVisualStyleBackColor = False
        '
        'frPreTicket
        '
        Me.frPreTicket.Controls.Add(Me.fr_separacionH5)
        Me.frPreTicket.Controls.Add(Me.Panel2)
        Me.frPreTicket.Location = New System.Drawing.Point(581, 455)
        Me.frPreTicket.Name = "frPreTicket"
        Me.frPreTicket.Size = New System.Drawing.Size(426, 217)
        Me.frPreTicket.TabIndex = 721
        Me.frPreTicket.Visible = False
        '
        'fr_separacionH5
        '
        Me.fr_separacionH5.BackColor = System.Drawing.Color.Red
        Me.fr_separacionH5.Location = New System.Drawing.Point(-2, 1)
        Me.fr_separacionH5.Name = "fr_separacionH5"
        Me.fr_separacionH5.Size = New System.Drawing.Size(429, 1)
        Me.fr_separacionH5.TabIndex = 731
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button14)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.cmdDividirMas)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.cmdDividirMenos)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.txtDivision)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Button26)
        Me.Panel2.Controls.Add(Me.txtDescuento)
        Me.Panel2.Controls.Add(Me.Button25)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button24)
        Me.Panel2.Controls.Add(Me.Button15)
        Me.Panel2.Controls.Add(Me.Button23)
        Me.Panel2.Controls.Add(Me.Button16)
        Me.Panel2.Controls.Add(Me.Button22)
        Me.Panel2.Controls.Add(Me.Button17)
        Me.Panel2.Controls.Add(Me.Button21)
        Me.Panel2.Controls.Add(Me.Button18)
        Me.Panel2.Controls.Add(Me.Button20)
        Me.Panel2.Controls.Add(Me.Button19)
        Me.Panel2.Location = New System.Drawing.Point(1, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(424, 215)
        Me.Panel2.TabIndex = 737
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Black
        Me.Button14.Location = New System.Drawing.Point(12, 152)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(83, 55)
        Me.Button14.TabIndex = 736
        Me.Button14.Text = "ACEPTAR"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(-1, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(424, 24)
        Me.Label22.TabIndex = 249
        Me.Label22.Text = "TICKET"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDividirMas
        '
        Me.cmdDividirMas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdDividirMas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDividirMas.Image = CType(resources.GetObject("cmdDividirMas.Image"), System.Drawing.Image)
        Me.cmdDividirMas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDividirMas.Location = New System.Drawing.Point(135, 111)
        Me.cmdDividirMas.Name = "cmdDividirMas"
        Me.cmdDividirMas.Size = New System.Drawing.Size(52, 35)
        Me.cmdDividirMas.TabIndex = 735
        Me.cmdDividirMas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDividirMas.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(101, 44)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 17)
        Me.Label17.TabIndex = 75
        Me.Label17.Text = "-"
        '
        'cmdDividirMenos
        '
        Me.cmdDividirMenos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdDividirMenos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDividirMenos.Image = CType(resources.GetObject("cmdDividirMenos.Image"), System.Drawing.Image)
        Me.cmdDividirMenos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDividirMenos.Location = New System.Drawing.Point(12, 111)
        Me.cmdDividirMenos.Name = "cmdDividirMenos"
        Me.cmdDividirMenos.Size = New System.Drawing.Size(52, 35)
        Me.cmdDividirMenos.TabIndex = 734
        Me.cmdDividirMenos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDividirMenos.UseVisualStyleBackColor = False
        Me.cmdDividirMenos.Visible = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(60, 44)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 15)
        Me.Label19.TabIndex = 73
        Me.Label19.Text = "Dividir"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDivision
        '
        Me.txtDivision.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDivision.Location = New System.Drawing.Point(69, 113)
        Me.txtDivision.MaxLength = 50
        Me.txtDivision.Name = "txtDivision"
        Me.txtDivision.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDivision.Size = New System.Drawing.Size(61, 33)
        Me.txtDivision.TabIndex = 733
        Me.txtDivision.Text = "0"
        Me.txtDivision.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(12, 96)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(175, 15)
        Me.Label20.TabIndex = 732
        Me.Label20.Text = "DIVIDIR CUENTA"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button26
        '
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(358, 45)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(56, 56)
        Me.Button26.TabIndex = 730
        Me.Button26.Tag = "1"
        Me.Button26.Text = "1"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'txtDescuento
        '
        Me.txtDescuento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuento.Location = New System.Drawing.Point(69, 62)
        Me.txtDescuento.MaxLength = 50
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDescuento.Size = New System.Drawing.Size(61, 33)
        Me.txtDescuento.TabIndex = 74
        Me.txtDescuento.Text = "0"
        Me.txtDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button25.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.ForeColor = System.Drawing.Color.Black
        Me.Button25.Location = New System.Drawing.Point(94, 152)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(93, 55)
        Me.Button25.TabIndex = 283
        Me.Button25.Text = "CERRAR"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(358, 151)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 56)
        Me.Button1.TabIndex = 728
        Me.Button1.Tag = "0"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Image)
        Me.Button24.Location = New System.Drawing.Point(358, 100)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(56, 56)
        Me.Button24.TabIndex = 729
        Me.Button24.Tag = "C"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.Location = New System.Drawing.Point(193, 45)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(56, 56)
        Me.Button15.TabIndex = 727
        Me.Button15.Tag = "7"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.Location = New System.Drawing.Point(248, 45)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(56, 56)
        Me.Button23.TabIndex = 719
        Me.Button23.Tag = "8"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(303, 151)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(56, 56)
        Me.Button16.TabIndex = 726
        Me.Button16.Tag = "3"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.Location = New System.Drawing.Point(303, 45)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(56, 56)
        Me.Button22.TabIndex = 720
        Me.Button22.Tag = "9"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.Location = New System.Drawing.Point(248, 151)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(56, 56)
        Me.Button17.TabIndex = 725
        Me.Button17.Tag = "2"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.Location = New System.Drawing.Point(303, 100)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(56, 56)
        Me.Button21.TabIndex = 721
        Me.Button21.Tag = "6"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.Location = New System.Drawing.Point(193, 151)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(56, 56)
        Me.Button18.TabIndex = 724
        Me.Button18.Tag = "1"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.Location = New System.Drawing.Point(248, 100)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(56, 56)
        Me.Button20.TabIndex = 722
        Me.Button20.Tag = "5"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.Location = New System.Drawing.Point(193, 100)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(56, 56)
        Me.Button19.TabIndex = 723
        Me.Button19.Tag = "4"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'cmdOtro
        '
        Me.cmdOtro.BackColor = System.Drawing.Color.White
        Me.cmdOtro.FlatAppearance.BorderSize = 0
        Me.cmdOtro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOtro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOtro.Location = New System.Drawing.Point(824, 493)
        Me.cmdOtro.Name = "cmdOtro"
        Me.cmdOtro.Size = New System.Drawing.Size(85, 25)
        Me.cmdOtro.TabIndex = 290
        Me.cmdOtro.UseVisualStyleBackColor = False
        '
        'frInfoPromo
        '
        Me.frInfoPromo.Controls.Add(Me.lblTituloIfoPromo)
        Me.frInfoPromo.Controls.Add(Me.btnOcultarFrinfoPromo)
        Me.frInfoPromo.Controls.Add(Me.frConfgDescuento)
        Me.frInfoPromo.Controls.Add(Me.PictureBox1)
        Me.frInfoPromo.Controls.Add(Me.Label13)
        Me.frInfoPromo.Location = New System.Drawing.Point(827, -169)
        Me.frInfoPromo.Name = "frInfoPromo"
        Me.frInfoPromo.Size = New System.Drawing.Size(603, 665)
        Me.frInfoPromo.TabIndex = 718
        Me.frInfoPromo.Visible = False
        '
        'lblTituloIfoPromo
        '
        Me.lblTituloIfoPromo.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTituloIfoPromo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTituloIfoPromo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTituloIfoPromo.Location = New System.Drawing.Point(24, 5)
        Me.lblTituloIfoPromo.Name = "lblTituloIfoPromo"
        Me.lblTituloIfoPromo.Size = New System.Drawing.Size(566, 117)
        Me.lblTituloIfoPromo.TabIndex = 296
        Me.lblTituloIfoPromo.Tag = ""
        Me.lblTituloIfoPromo.Text = "PROMOCION "
        Me.lblTituloIfoPromo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnOcultarFrinfoPromo
        '
        Me.btnOcultarFrinfoPromo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOcultarFrinfoPromo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOcultarFrinfoPromo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOcultarFrinfoPromo.ForeColor = System.Drawing.Color.Black
        Me.btnOcultarFrinfoPromo.Image = CType(resources.GetObject("btnOcultarFrinfoPromo.Image"), System.Drawing.Image)
        Me.btnOcultarFrinfoPromo.Location = New System.Drawing.Point(27, 606)
        Me.btnOcultarFrinfoPromo.Name = "btnOcultarFrinfoPromo"
        Me.btnOcultarFrinfoPromo.Size = New System.Drawing.Size(555, 55)
        Me.btnOcultarFrinfoPromo.TabIndex = 237
        Me.btnOcultarFrinfoPromo.Text = "ACEPTAR"
        Me.btnOcultarFrinfoPromo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOcultarFrinfoPromo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOcultarFrinfoPromo.UseVisualStyleBackColor = True
        '
        'frConfgDescuento
        '
        Me.frConfgDescuento.Controls.Add(Me.fr_teclado)
        Me.frConfgDescuento.Controls.Add(Me.btnMostrarConfDesc)
        Me.frConfgDescuento.Controls.Add(Me.txtConfDescuento)
        Me.frConfgDescuento.Controls.Add(Me.CmdAceptarConfDesc)
        Me.frConfgDescuento.Controls.Add(Me.lblPorcentajeDescuento)
        Me.frConfgDescuento.Controls.Add(Me.Label14)
        Me.frConfgDescuento.Location = New System.Drawing.Point(9, 214)
        Me.frConfgDescuento.Name = "frConfgDescuento"
        Me.frConfgDescuento.Size = New System.Drawing.Size(578, 379)
        Me.frConfgDescuento.TabIndex = 32
        '
        'fr_teclado
        '
        Me.fr_teclado.Controls.Add(Me.Button6)
        Me.fr_teclado.Controls.Add(Me.Button2)
        Me.fr_teclado.Controls.Add(Me.Button3)
        Me.fr_teclado.Controls.Add(Me.Button4)
        Me.fr_teclado.Controls.Add(Me.Button5)
        Me.fr_teclado.Controls.Add(Me.Button7)
        Me.fr_teclado.Controls.Add(Me.Button8)
        Me.fr_teclado.Controls.Add(Me.Button9)
        Me.fr_teclado.Controls.Add(Me.Button10)
        Me.fr_teclado.Controls.Add(Me.Button11)
        Me.fr_teclado.Controls.Add(Me.Button12)
        Me.fr_teclado.Controls.Add(Me.Button13)
        Me.fr_teclado.Location = New System.Drawing.Point(15, 4)
        Me.fr_teclado.Name = "fr_teclado"
        Me.fr_teclado.Size = New System.Drawing.Size(238, 319)
        Me.fr_teclado.TabIndex = 316
        Me.fr_teclado.Tag = ""
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(0, 159)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 80)
        Me.Button6.TabIndex = 268
        Me.Button6.Tag = "1"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(79, 159)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 80)
        Me.Button2.TabIndex = 269
        Me.Button2.Tag = "2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(0, 238)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 80)
        Me.Button3.TabIndex = 272
        Me.Button3.Tag = "0"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(0, 1)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 80)
        Me.Button4.TabIndex = 271
        Me.Button4.Tag = "7"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(158, 159)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 80)
        Me.Button5.TabIndex = 270
        Me.Button5.Tag = "3"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(158, 238)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 80)
        Me.Button7.TabIndex = 273
        Me.Button7.Tag = "C"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(79, 238)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 80)
        Me.Button8.TabIndex = 281
        Me.Button8.Tag = "1"
        Me.Button8.Text = "1"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(158, 80)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 80)
        Me.Button9.TabIndex = 265
        Me.Button9.Tag = "6"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(158, 1)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 80)
        Me.Button10.TabIndex = 264
        Me.Button10.Tag = "9"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(0, 80)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 80)
        Me.Button11.TabIndex = 267
        Me.Button11.Tag = "4"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(79, 80)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(80, 80)
        Me.Button12.TabIndex = 266
        Me.Button12.Tag = "5"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(79, 1)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(80, 80)
        Me.Button13.TabIndex = 263
        Me.Button13.Tag = "8"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'btnMostrarConfDesc
        '
        Me.btnMostrarConfDesc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMostrarConfDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMostrarConfDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostrarConfDesc.ForeColor = System.Drawing.Color.Black
        Me.btnMostrarConfDesc.Image = CType(resources.GetObject("btnMostrarConfDesc.Image"), System.Drawing.Image)
        Me.btnMostrarConfDesc.Location = New System.Drawing.Point(3, 341)
        Me.btnMostrarConfDesc.Name = "btnMostrarConfDesc"
        Me.btnMostrarConfDesc.Size = New System.Drawing.Size(570, 22)
        Me.btnMostrarConfDesc.TabIndex = 294
        Me.btnMostrarConfDesc.Text = "CONFIGURAR DESCUENTO"
        Me.btnMostrarConfDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMostrarConfDesc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMostrarConfDesc.UseVisualStyleBackColor = True
        Me.btnMostrarConfDesc.Visible = False
        '
        'txtConfDescuento
        '
        Me.txtConfDescuento.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.txtConfDescuento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtConfDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfDescuento.Location = New System.Drawing.Point(305, 4)
        Me.txtConfDescuento.Name = "txtConfDescuento"
        Me.txtConfDescuento.Size = New System.Drawing.Size(137, 117)
        Me.txtConfDescuento.TabIndex = 293
        Me.txtConfDescuento.Tag = ""
        Me.txtConfDescuento.Text = "0"
        Me.txtConfDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmdAceptarConfDesc
        '
        Me.CmdAceptarConfDesc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAceptarConfDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptarConfDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptarConfDesc.ForeColor = System.Drawing.Color.Black
        Me.CmdAceptarConfDesc.Image = CType(resources.GetObject("CmdAceptarConfDesc.Image"), System.Drawing.Image)
        Me.CmdAceptarConfDesc.Location = New System.Drawing.Point(305, 127)
        Me.CmdAceptarConfDesc.Name = "CmdAceptarConfDesc"
        Me.CmdAceptarConfDesc.Size = New System.Drawing.Size(247, 60)
        Me.CmdAceptarConfDesc.TabIndex = 267
        Me.CmdAceptarConfDesc.Tag = ""
        Me.CmdAceptarConfDesc.Text = "Aceptar"
        Me.CmdAceptarConfDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdAceptarConfDesc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdAceptarConfDesc.UseVisualStyleBackColor = True
        '
        'lblPorcentajeDescuento
        '
        Me.lblPorcentajeDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPorcentajeDescuento.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblPorcentajeDescuento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPorcentajeDescuento.Location = New System.Drawing.Point(18, 310)
        Me.lblPorcentajeDescuento.Name = "lblPorcentajeDescuento"
        Me.lblPorcentajeDescuento.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPorcentajeDescuento.Size = New System.Drawing.Size(523, 127)
        Me.lblPorcentajeDescuento.TabIndex = 31
        Me.lblPorcentajeDescuento.Text = "DESCUENTO "
        Me.lblPorcentajeDescuento.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPorcentajeDescuento.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(431, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(171, 116)
        Me.Label14.TabIndex = 295
        Me.Label14.Tag = ""
        Me.Label14.Text = "-"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(528, 167)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(59, 41)
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(6, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(523, 46)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "DESCUENTO PROMOCIONAL"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frSubProductos
        '
        Me.frSubProductos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.frSubProductos.Controls.Add(Me.PanelTactilSubProductos)
        Me.frSubProductos.Location = New System.Drawing.Point(3, 190)
        Me.frSubProductos.Name = "frSubProductos"
        Me.frSubProductos.Size = New System.Drawing.Size(548, 479)
        Me.frSubProductos.TabIndex = 296
        Me.frSubProductos.Visible = False
        '
        'PanelTactilSubProductos
        '
        Me.PanelTactilSubProductos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelTactilSubProductos.ColorActivado = True
        Me.PanelTactilSubProductos.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelTactilSubProductos.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactilSubProductos.ColorVisible = True
        Me.PanelTactilSubProductos.FlechaDerVisible = True
        Me.PanelTactilSubProductos.FlechaIzqVisible = True
        Me.PanelTactilSubProductos.Location = New System.Drawing.Point(0, 1)
        Me.PanelTactilSubProductos.MovimientoActivado = True
        Me.PanelTactilSubProductos.MovimientoVisible = True
        Me.PanelTactilSubProductos.Name = "PanelTactilSubProductos"
        Me.PanelTactilSubProductos.NumColumnasPanelInterno = 7
        Me.PanelTactilSubProductos.NumFilasPanelInterno = 5
        Me.PanelTactilSubProductos.Size = New System.Drawing.Size(546, 477)
        Me.PanelTactilSubProductos.TabIndex = 286
        '
        'frDescuentos
        '
        Me.frDescuentos.Controls.Add(Me.btnEntrada)
        Me.frDescuentos.Controls.Add(Me.btnDescuento)
        Me.frDescuentos.Controls.Add(Me.btn2x1)
        Me.frDescuentos.Controls.Add(Me.btnInvitacion)
        Me.frDescuentos.Location = New System.Drawing.Point(587, 425)
        Me.frDescuentos.Name = "frDescuentos"
        Me.frDescuentos.Size = New System.Drawing.Size(424, 23)
        Me.frDescuentos.TabIndex = 717
        '
        'btnEntrada
        '
        Me.btnEntrada.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnEntrada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEntrada.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnEntrada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEntrada.ForeColor = System.Drawing.Color.Black
        Me.btnEntrada.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEntrada.Location = New System.Drawing.Point(309, 1)
        Me.btnEntrada.Name = "btnEntrada"
        Me.btnEntrada.Size = New System.Drawing.Size(117, 22)
        Me.btnEntrada.TabIndex = 306
        Me.btnEntrada.Tag = "3"
        Me.btnEntrada.Text = "ENTRADA"
        Me.btnEntrada.UseVisualStyleBackColor = False
        '
        'btnDescuento
        '
        Me.btnDescuento.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnDescuento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDescuento.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDescuento.ForeColor = System.Drawing.Color.Black
        Me.btnDescuento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDescuento.Location = New System.Drawing.Point(206, 1)
        Me.btnDescuento.Name = "btnDescuento"
        Me.btnDescuento.Size = New System.Drawing.Size(104, 22)
        Me.btnDescuento.TabIndex = 305
        Me.btnDescuento.Tag = "2"
        Me.btnDescuento.Text = "DESCUENTO"
        Me.btnDescuento.UseVisualStyleBackColor = False
        '
        'btn2x1
        '
        Me.btn2x1.BackColor = System.Drawing.Color.NavajoWhite
        Me.btn2x1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn2x1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn2x1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2x1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2x1.ForeColor = System.Drawing.Color.Black
        Me.btn2x1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn2x1.Location = New System.Drawing.Point(0, 1)
        Me.btn2x1.Name = "btn2x1"
        Me.btn2x1.Size = New System.Drawing.Size(104, 22)
        Me.btn2x1.TabIndex = 304
        Me.btn2x1.Tag = "0"
        Me.btn2x1.Text = "2 X 1"
        Me.btn2x1.UseVisualStyleBackColor = False
        '
        'btnInvitacion
        '
        Me.btnInvitacion.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnInvitacion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInvitacion.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnInvitacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvitacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvitacion.ForeColor = System.Drawing.Color.Black
        Me.btnInvitacion.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnInvitacion.Location = New System.Drawing.Point(103, 1)
        Me.btnInvitacion.Name = "btnInvitacion"
        Me.btnInvitacion.Size = New System.Drawing.Size(104, 22)
        Me.btnInvitacion.TabIndex = 303
        Me.btnInvitacion.Tag = "1"
        Me.btnInvitacion.Text = "INVITACION"
        Me.btnInvitacion.UseVisualStyleBackColor = False
        '
        'bt_3
        '
        Me.bt_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_3.Image = CType(resources.GetObject("bt_3.Image"), System.Drawing.Image)
        Me.bt_3.Location = New System.Drawing.Point(699, 591)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.Size = New System.Drawing.Size(56, 56)
        Me.bt_3.TabIndex = 259
        Me.bt_3.Tag = "3"
        Me.bt_3.UseVisualStyleBackColor = True
        '
        'bt_6
        '
        Me.bt_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_6.Image = CType(resources.GetObject("bt_6.Image"), System.Drawing.Image)
        Me.bt_6.Location = New System.Drawing.Point(699, 536)
        Me.bt_6.Name = "bt_6"
        Me.bt_6.Size = New System.Drawing.Size(56, 56)
        Me.bt_6.TabIndex = 254
        Me.bt_6.Tag = "6"
        Me.bt_6.UseVisualStyleBackColor = True
        '
        'bt_9
        '
        Me.bt_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_9.Image = CType(resources.GetObject("bt_9.Image"), System.Drawing.Image)
        Me.bt_9.Location = New System.Drawing.Point(699, 481)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.Size = New System.Drawing.Size(56, 56)
        Me.bt_9.TabIndex = 253
        Me.bt_9.Tag = "9"
        Me.bt_9.UseVisualStyleBackColor = True
        '
        'bt_cobrar
        '
        Me.bt_cobrar.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_cobrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cobrar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_cobrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cobrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cobrar.ForeColor = System.Drawing.Color.Black
        Me.bt_cobrar.Image = CType(resources.GetObject("bt_cobrar.Image"), System.Drawing.Image)
        Me.bt_cobrar.Location = New System.Drawing.Point(824, 518)
        Me.bt_cobrar.Name = "bt_cobrar"
        Me.bt_cobrar.Size = New System.Drawing.Size(175, 134)
        Me.bt_cobrar.TabIndex = 240
        Me.bt_cobrar.Text = "COBRAR"
        Me.bt_cobrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cobrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_cobrar.UseVisualStyleBackColor = False
        '
        'cmdEuro
        '
        Me.cmdEuro.FlatAppearance.BorderSize = 0
        Me.cmdEuro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEuro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEuro.Image = CType(resources.GetObject("cmdEuro.Image"), System.Drawing.Image)
        Me.cmdEuro.Location = New System.Drawing.Point(909, 493)
        Me.cmdEuro.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdEuro.Name = "cmdEuro"
        Me.cmdEuro.Size = New System.Drawing.Size(46, 25)
        Me.cmdEuro.TabIndex = 250
        Me.cmdEuro.UseVisualStyleBackColor = True
        '
        'txtTotalBitcoin
        '
        Me.txtTotalBitcoin.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.txtTotalBitcoin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotalBitcoin.Enabled = False
        Me.txtTotalBitcoin.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalBitcoin.Location = New System.Drawing.Point(827, 454)
        Me.txtTotalBitcoin.Name = "txtTotalBitcoin"
        Me.txtTotalBitcoin.Size = New System.Drawing.Size(151, 36)
        Me.txtTotalBitcoin.TabIndex = 292
        Me.txtTotalBitcoin.Tag = ""
        Me.txtTotalBitcoin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalBitcoin.Visible = False
        '
        'txt_totalventa
        '
        Me.txt_totalventa.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.txt_totalventa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_totalventa.Enabled = False
        Me.txt_totalventa.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_totalventa.Location = New System.Drawing.Point(826, 449)
        Me.txt_totalventa.Name = "txt_totalventa"
        Me.txt_totalventa.Size = New System.Drawing.Size(177, 43)
        Me.txt_totalventa.TabIndex = 249
        Me.txt_totalventa.Tag = ""
        Me.txt_totalventa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnVerSalones
        '
        Me.btnVerSalones.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnVerSalones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerSalones.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnVerSalones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerSalones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerSalones.ForeColor = System.Drawing.Color.Black
        Me.btnVerSalones.Image = CType(resources.GetObject("btnVerSalones.Image"), System.Drawing.Image)
        Me.btnVerSalones.Location = New System.Drawing.Point(587, 3)
        Me.btnVerSalones.Name = "btnVerSalones"
        Me.btnVerSalones.Size = New System.Drawing.Size(210, 57)
        Me.btnVerSalones.TabIndex = 278
        Me.btnVerSalones.Text = "SALONES"
        Me.btnVerSalones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVerSalones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVerSalones.UseVisualStyleBackColor = False
        '
        'btnVerEmpleados
        '
        Me.btnVerEmpleados.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnVerEmpleados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerEmpleados.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnVerEmpleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerEmpleados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerEmpleados.ForeColor = System.Drawing.Color.Black
        Me.btnVerEmpleados.Image = CType(resources.GetObject("btnVerEmpleados.Image"), System.Drawing.Image)
        Me.btnVerEmpleados.Location = New System.Drawing.Point(796, 3)
        Me.btnVerEmpleados.Name = "btnVerEmpleados"
        Me.btnVerEmpleados.Size = New System.Drawing.Size(209, 57)
        Me.btnVerEmpleados.TabIndex = 279
        Me.btnVerEmpleados.Text = "EMPLEADOS"
        Me.btnVerEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVerEmpleados.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVerEmpleados.UseVisualStyleBackColor = False
        '
        'btnSinImpresora
        '
        Me.btnSinImpresora.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnSinImpresora.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSinImpresora.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSinImpresora.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSinImpresora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSinImpresora.ForeColor = System.Drawing.Color.Black
        Me.btnSinImpresora.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSinImpresora.Location = New System.Drawing.Point(519, 650)
        Me.btnSinImpresora.Name = "btnSinImpresora"
        Me.btnSinImpresora.Size = New System.Drawing.Size(288, 23)
        Me.btnSinImpresora.TabIndex = 298
        Me.btnSinImpresora.Text = "SIN IMPRESORA"
        Me.btnSinImpresora.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSinImpresora.UseVisualStyleBackColor = False
        Me.btnSinImpresora.Visible = False
        '
        'btnCobroParcial
        '
        Me.btnCobroParcial.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnCobroParcial.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCobroParcial.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCobroParcial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCobroParcial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCobroParcial.ForeColor = System.Drawing.Color.Black
        Me.btnCobroParcial.Image = CType(resources.GetObject("btnCobroParcial.Image"), System.Drawing.Image)
        Me.btnCobroParcial.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCobroParcial.Location = New System.Drawing.Point(359, 672)
        Me.btnCobroParcial.Name = "btnCobroParcial"
        Me.btnCobroParcial.Size = New System.Drawing.Size(95, 55)
        Me.btnCobroParcial.TabIndex = 297
        Me.btnCobroParcial.Text = "COBROS MULT."
        Me.btnCobroParcial.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCobroParcial.UseVisualStyleBackColor = False
        '
        'btnConfirmarReserva
        '
        Me.btnConfirmarReserva.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnConfirmarReserva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfirmarReserva.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnConfirmarReserva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfirmarReserva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirmarReserva.ForeColor = System.Drawing.Color.Black
        Me.btnConfirmarReserva.Image = CType(resources.GetObject("btnConfirmarReserva.Image"), System.Drawing.Image)
        Me.btnConfirmarReserva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirmarReserva.Location = New System.Drawing.Point(811, 534)
        Me.btnConfirmarReserva.Name = "btnConfirmarReserva"
        Me.btnConfirmarReserva.Size = New System.Drawing.Size(137, 95)
        Me.btnConfirmarReserva.TabIndex = 295
        Me.btnConfirmarReserva.Text = "CONFIRM."
        Me.btnConfirmarReserva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfirmarReserva.UseVisualStyleBackColor = False
        Me.btnConfirmarReserva.Visible = False
        '
        'btnNuevaReserva
        '
        Me.btnNuevaReserva.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnNuevaReserva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuevaReserva.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNuevaReserva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevaReserva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevaReserva.ForeColor = System.Drawing.Color.Black
        Me.btnNuevaReserva.Image = CType(resources.GetObject("btnNuevaReserva.Image"), System.Drawing.Image)
        Me.btnNuevaReserva.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNuevaReserva.Location = New System.Drawing.Point(901, 3)
        Me.btnNuevaReserva.Name = "btnNuevaReserva"
        Me.btnNuevaReserva.Size = New System.Drawing.Size(104, 55)
        Me.btnNuevaReserva.TabIndex = 289
        Me.btnNuevaReserva.Text = "RESERVA"
        Me.btnNuevaReserva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNuevaReserva.UseVisualStyleBackColor = False
        Me.btnNuevaReserva.Visible = False
        '
        'lblCliTelefonico
        '
        Me.lblCliTelefonico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliTelefonico.Location = New System.Drawing.Point(590, 655)
        Me.lblCliTelefonico.Name = "lblCliTelefonico"
        Me.lblCliTelefonico.Size = New System.Drawing.Size(413, 16)
        Me.lblCliTelefonico.TabIndex = 294
        Me.lblCliTelefonico.Text = "TOTAL"
        Me.lblCliTelefonico.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCliTelefonico.Visible = False
        '
        'bt_VisorPedidos
        '
        Me.bt_VisorPedidos.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_VisorPedidos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_VisorPedidos.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_VisorPedidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_VisorPedidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_VisorPedidos.ForeColor = System.Drawing.Color.Black
        Me.bt_VisorPedidos.Image = CType(resources.GetObject("bt_VisorPedidos.Image"), System.Drawing.Image)
        Me.bt_VisorPedidos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_VisorPedidos.Location = New System.Drawing.Point(759, 672)
        Me.bt_VisorPedidos.Name = "bt_VisorPedidos"
        Me.bt_VisorPedidos.Size = New System.Drawing.Size(95, 55)
        Me.bt_VisorPedidos.TabIndex = 292
        Me.bt_VisorPedidos.Text = "PEDIDOS TPV"
        Me.bt_VisorPedidos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_VisorPedidos.UseVisualStyleBackColor = False
        '
        'frSimbolo
        '
        Me.frSimbolo.BackColor = System.Drawing.Color.Transparent
        Me.frSimbolo.Controls.Add(Me.lblSimbolo)
        Me.frSimbolo.Location = New System.Drawing.Point(791, 457)
        Me.frSimbolo.Name = "frSimbolo"
        Me.frSimbolo.Size = New System.Drawing.Size(34, 23)
        Me.frSimbolo.TabIndex = 291
        Me.frSimbolo.Tag = "S"
        '
        'lblSimbolo
        '
        Me.lblSimbolo.AutoSize = True
        Me.lblSimbolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSimbolo.Location = New System.Drawing.Point(2, 4)
        Me.lblSimbolo.Name = "lblSimbolo"
        Me.lblSimbolo.Size = New System.Drawing.Size(27, 16)
        Me.lblSimbolo.TabIndex = 0
        Me.lblSimbolo.Text = "EU"
        '
        'btnPedidoTelefonico
        '
        Me.btnPedidoTelefonico.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnPedidoTelefonico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPedidoTelefonico.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPedidoTelefonico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPedidoTelefonico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPedidoTelefonico.ForeColor = System.Drawing.Color.Black
        Me.btnPedidoTelefonico.Image = CType(resources.GetObject("btnPedidoTelefonico.Image"), System.Drawing.Image)
        Me.btnPedidoTelefonico.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPedidoTelefonico.Location = New System.Drawing.Point(797, 3)
        Me.btnPedidoTelefonico.Name = "btnPedidoTelefonico"
        Me.btnPedidoTelefonico.Size = New System.Drawing.Size(104, 55)
        Me.btnPedidoTelefonico.TabIndex = 288
        Me.btnPedidoTelefonico.Text = "DOMICILIO"
        Me.btnPedidoTelefonico.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPedidoTelefonico.UseVisualStyleBackColor = False
        Me.btnPedidoTelefonico.Visible = False
        '
        'lbl_familia
        '
        Me.lbl_familia.BackColor = System.Drawing.Color.Transparent
        Me.lbl_familia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_familia.Location = New System.Drawing.Point(277, 147)
        Me.lbl_familia.Name = "lbl_familia"
        Me.lbl_familia.Size = New System.Drawing.Size(299, 18)
        Me.lbl_familia.TabIndex = 275
        Me.lbl_familia.Text = "ENSALADAS"
        Me.lbl_familia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_titulofamilias
        '
        Me.lb_titulofamilias.AutoSize = True
        Me.lb_titulofamilias.BackColor = System.Drawing.Color.Transparent
        Me.lb_titulofamilias.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_titulofamilias.Location = New System.Drawing.Point(1, 26)
        Me.lb_titulofamilias.Name = "lb_titulofamilias"
        Me.lb_titulofamilias.Size = New System.Drawing.Size(62, 14)
        Me.lb_titulofamilias.TabIndex = 243
        Me.lb_titulofamilias.Text = "ENSALADAS"
        '
        'Paneltactil_productos
        '
        Me.Paneltactil_productos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Paneltactil_productos.ColorActivado = True
        Me.Paneltactil_productos.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Paneltactil_productos.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.Paneltactil_productos.ColorVisible = True
        Me.Paneltactil_productos.FlechaDerVisible = True
        Me.Paneltactil_productos.FlechaIzqVisible = True
        Me.Paneltactil_productos.Location = New System.Drawing.Point(791, 191)
        Me.Paneltactil_productos.MovimientoActivado = True
        Me.Paneltactil_productos.MovimientoVisible = True
        Me.Paneltactil_productos.Name = "Paneltactil_productos"
        Me.Paneltactil_productos.NumColumnasPanelInterno = 7
        Me.Paneltactil_productos.NumFilasPanelInterno = 4
        Me.Paneltactil_productos.Size = New System.Drawing.Size(587, 479)
        Me.Paneltactil_productos.TabIndex = 285
        Me.Paneltactil_productos.Visible = False
        '
        'btnNroEnvios
        '
        Me.btnNroEnvios.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnNroEnvios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNroEnvios.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnNroEnvios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNroEnvios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNroEnvios.ForeColor = System.Drawing.Color.Black
        Me.btnNroEnvios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNroEnvios.Location = New System.Drawing.Point(455, 650)
        Me.btnNroEnvios.Name = "btnNroEnvios"
        Me.btnNroEnvios.Size = New System.Drawing.Size(65, 23)
        Me.btnNroEnvios.TabIndex = 284
        Me.btnNroEnvios.Text = "Nº ENVIOS"
        Me.btnNroEnvios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNroEnvios.UseVisualStyleBackColor = False
        Me.btnNroEnvios.Visible = False
        '
        'btnJuntarCuentas
        '
        Me.btnJuntarCuentas.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnJuntarCuentas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJuntarCuentas.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnJuntarCuentas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJuntarCuentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJuntarCuentas.ForeColor = System.Drawing.Color.Black
        Me.btnJuntarCuentas.Image = CType(resources.GetObject("btnJuntarCuentas.Image"), System.Drawing.Image)
        Me.btnJuntarCuentas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnJuntarCuentas.Location = New System.Drawing.Point(665, 672)
        Me.btnJuntarCuentas.Name = "btnJuntarCuentas"
        Me.btnJuntarCuentas.Size = New System.Drawing.Size(95, 55)
        Me.btnJuntarCuentas.TabIndex = 283
        Me.btnJuntarCuentas.Text = "JUNTAR MESAS"
        Me.btnJuntarCuentas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnJuntarCuentas.UseVisualStyleBackColor = False
        '
        'lblCantidad
        '
        Me.lblCantidad.BackColor = System.Drawing.Color.Transparent
        Me.lblCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidad.Location = New System.Drawing.Point(756, 516)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.Size = New System.Drawing.Size(54, 18)
        Me.lblCantidad.TabIndex = 282
        Me.lblCantidad.Visible = False
        '
        'panel_grid
        '
        Me.panel_grid.Controls.Add(Me.frModificandoCerrada)
        Me.panel_grid.Controls.Add(Me.Panel_datos_venta)
        Me.panel_grid.Controls.Add(Me.lblProductosMenu)
        Me.panel_grid.Controls.Add(Me.grid_Detalles)
        Me.panel_grid.Location = New System.Drawing.Point(587, 59)
        Me.panel_grid.Name = "panel_grid"
        Me.panel_grid.Size = New System.Drawing.Size(425, 367)
        Me.panel_grid.TabIndex = 281
        '
        'frModificandoCerrada
        '
        Me.frModificandoCerrada.Controls.Add(Me.Label18)
        Me.frModificandoCerrada.Location = New System.Drawing.Point(59, 341)
        Me.frModificandoCerrada.Name = "frModificandoCerrada"
        Me.frModificandoCerrada.Size = New System.Drawing.Size(359, 22)
        Me.frModificandoCerrada.TabIndex = 715
        Me.frModificandoCerrada.Visible = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(4, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label18.Size = New System.Drawing.Size(349, 18)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "MODIFICANDO"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel_datos_venta
        '
        Me.Panel_datos_venta.BackColor = System.Drawing.Color.White
        Me.Panel_datos_venta.Controls.Add(Me.lblHoraIncio)
        Me.Panel_datos_venta.Controls.Add(Me.LblNumFacturaInfo)
        Me.Panel_datos_venta.Controls.Add(Me.lbl_mesa)
        Me.Panel_datos_venta.Controls.Add(Me.lbl_salon)
        Me.Panel_datos_venta.Controls.Add(Me.lbl_Empleado)
        Me.Panel_datos_venta.Controls.Add(Me.lb_codigoempleado)
        Me.Panel_datos_venta.Controls.Add(Me.Label3)
        Me.Panel_datos_venta.Controls.Add(Me.Label8)
        Me.Panel_datos_venta.Controls.Add(Me.Label7)
        Me.Panel_datos_venta.Controls.Add(Me.Label6)
        Me.Panel_datos_venta.Controls.Add(Me.Label2)
        Me.Panel_datos_venta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel_datos_venta.Location = New System.Drawing.Point(0, 1)
        Me.Panel_datos_venta.Name = "Panel_datos_venta"
        Me.Panel_datos_venta.Size = New System.Drawing.Size(419, 47)
        Me.Panel_datos_venta.TabIndex = 263
        Me.Panel_datos_venta.Tag = "S"
        '
        'lblHoraIncio
        '
        Me.lblHoraIncio.AutoSize = True
        Me.lblHoraIncio.BackColor = System.Drawing.Color.Transparent
        Me.lblHoraIncio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoraIncio.Location = New System.Drawing.Point(212, 22)
        Me.lblHoraIncio.Name = "lblHoraIncio"
        Me.lblHoraIncio.Size = New System.Drawing.Size(40, 13)
        Me.lblHoraIncio.TabIndex = 281
        Me.lblHoraIncio.Text = "17:30"
        '
        'LblNumFacturaInfo
        '
        Me.LblNumFacturaInfo.AutoSize = True
        Me.LblNumFacturaInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblNumFacturaInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNumFacturaInfo.Location = New System.Drawing.Point(276, 22)
        Me.LblNumFacturaInfo.Name = "LblNumFacturaInfo"
        Me.LblNumFacturaInfo.Size = New System.Drawing.Size(28, 13)
        Me.LblNumFacturaInfo.TabIndex = 280
        Me.LblNumFacturaInfo.Text = "ABC"
        '
        'lbl_mesa
        '
        Me.lbl_mesa.AutoSize = True
        Me.lbl_mesa.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mesa.Location = New System.Drawing.Point(13, 16)
        Me.lbl_mesa.Name = "lbl_mesa"
        Me.lbl_mesa.Size = New System.Drawing.Size(27, 25)
        Me.lbl_mesa.TabIndex = 279
        Me.lbl_mesa.Text = "5"
        '
        'lbl_salon
        '
        Me.lbl_salon.AutoSize = True
        Me.lbl_salon.BackColor = System.Drawing.Color.Transparent
        Me.lbl_salon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_salon.Location = New System.Drawing.Point(57, 22)
        Me.lbl_salon.Name = "lbl_salon"
        Me.lbl_salon.Size = New System.Drawing.Size(46, 13)
        Me.lbl_salon.TabIndex = 278
        Me.lbl_salon.Text = "SALON 1"
        '
        'lbl_Empleado
        '
        Me.lbl_Empleado.AutoSize = True
        Me.lbl_Empleado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Empleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Empleado.Location = New System.Drawing.Point(335, 22)
        Me.lbl_Empleado.Name = "lbl_Empleado"
        Me.lbl_Empleado.Size = New System.Drawing.Size(69, 13)
        Me.lbl_Empleado.TabIndex = 277
        Me.lbl_Empleado.Text = "EMPLEADO"
        '
        'lb_codigoempleado
        '
        Me.lb_codigoempleado.AutoSize = True
        Me.lb_codigoempleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_codigoempleado.Location = New System.Drawing.Point(382, 40)
        Me.lb_codigoempleado.Name = "lb_codigoempleado"
        Me.lb_codigoempleado.Size = New System.Drawing.Size(100, 13)
        Me.lb_codigoempleado.TabIndex = 276
        Me.lb_codigoempleado.Text = "Codigo Empleado"
        Me.lb_codigoempleado.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(335, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 274
        Me.Label3.Tag = ""
        Me.Label3.Text = "EMPLEADO"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(276, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 269
        Me.Label8.Tag = ""
        Me.Label8.Text = "NUM.Venta"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(54, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 13)
        Me.Label7.TabIndex = 268
        Me.Label7.Tag = ""
        Me.Label7.Text = "SALON 1"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(206, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 267
        Me.Label6.Tag = "S"
        Me.Label6.Text = "Hora Inicio"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 266
        Me.Label2.Tag = ""
        Me.Label2.Text = "MESA"
        '
        'lblProductosMenu
        '
        Me.lblProductosMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProductosMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductosMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProductosMenu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProductosMenu.Location = New System.Drawing.Point(57, 352)
        Me.lblProductosMenu.Name = "lblProductosMenu"
        Me.lblProductosMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblProductosMenu.Size = New System.Drawing.Size(310, 14)
        Me.lblProductosMenu.TabIndex = 717
        Me.lblProductosMenu.Tag = "S"
        Me.lblProductosMenu.Text = "Productos del menu"
        Me.lblProductosMenu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblProductosMenu.Visible = False
        '
        'grid_Detalles
        '
        Me.grid_Detalles.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grid_Detalles.AllowUserToAddRows = False
        Me.grid_Detalles.AllowUserToDeleteRows = False
        Me.grid_Detalles.AllowUserToResizeColumns = False
        Me.grid_Detalles.AllowUserToResizeRows = False
        Me.grid_Detalles.BackgroundColor = System.Drawing.Color.White
        Me.grid_Detalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Detalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.unidades_item, Me.nombre_item, Me.precio_unit_item, Me.descuento_item, Me.impuesto_item, Me.Precio, Me.TotalConDescuento, Me.Primero, Me.Segundo, Me.Postre, Me.codigo_item, Me.nomempleado_item, Me.Num_Factura, Me.recargo_item, Me.ProductoDeMenu, Me.Menu_item, Me.CodMenu_item, Me.servido, Me.tipoimpuesto_item, Me.codempleado_item, Me.codfamilia_item, Me.indice_item, Me.CodProducto, Me.orden, Me.ZonaImpresion, Me.IndiceMenu})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_Detalles.EnableHeadersVisualStyles = False
        Me.grid_Detalles.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles.Location = New System.Drawing.Point(0, 48)
        Me.grid_Detalles.MultiSelect = False
        Me.grid_Detalles.Name = "grid_Detalles"
        Me.grid_Detalles.ReadOnly = True
        Me.grid_Detalles.RowHeadersVisible = False
        Me.grid_Detalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles.Size = New System.Drawing.Size(420, 318)
        Me.grid_Detalles.TabIndex = 276
        Me.grid_Detalles.Tag = ""
        '
        'unidades_item
        '
        Me.unidades_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.unidades_item.DataPropertyName = "Cantidad"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.unidades_item.DefaultCellStyle = DataGridViewCellStyle3
        Me.unidades_item.FillWeight = 25.0!
        Me.unidades_item.HeaderText = "Uds"
        Me.unidades_item.Name = "unidades_item"
        Me.unidades_item.ReadOnly = True
        '
        'nombre_item
        '
        Me.nombre_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item.DataPropertyName = "Nombre"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.nombre_item.DefaultCellStyle = DataGridViewCellStyle4
        Me.nombre_item.FillWeight = 120.0!
        Me.nombre_item.HeaderText = "Nombre"
        Me.nombre_item.Name = "nombre_item"
        Me.nombre_item.ReadOnly = True
        '
        'precio_unit_item
        '
        Me.precio_unit_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_unit_item.DataPropertyName = "Precio"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        DataGridViewCellStyle5.Format = "N"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.precio_unit_item.DefaultCellStyle = DataGridViewCellStyle5
        Me.precio_unit_item.FillWeight = 50.0!
        Me.precio_unit_item.HeaderText = "Precio"
        Me.precio_unit_item.Name = "precio_unit_item"
        Me.precio_unit_item.ReadOnly = True
        '
        'descuento_item
        '
        Me.descuento_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descuento_item.DataPropertyName = "Descuento"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.Format = "N"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.descuento_item.DefaultCellStyle = DataGridViewCellStyle6
        Me.descuento_item.FillWeight = 25.0!
        Me.descuento_item.HeaderText = "Desc %"
        Me.descuento_item.Name = "descuento_item"
        Me.descuento_item.ReadOnly = True
        Me.descuento_item.Visible = False
        '
        'impuesto_item
        '
        Me.impuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.impuesto_item.DataPropertyName = "IVA"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.impuesto_item.DefaultCellStyle = DataGridViewCellStyle7
        Me.impuesto_item.FillWeight = 30.0!
        Me.impuesto_item.HeaderText = "Iva %"
        Me.impuesto_item.Name = "impuesto_item"
        Me.impuesto_item.ReadOnly = True
        Me.impuesto_item.Visible = False
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Precio.DataPropertyName = "TotalSinDescuento"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        DataGridViewCellStyle8.Format = "N"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle8
        Me.Precio.FillWeight = 45.0!
        Me.Precio.HeaderText = "TOTAL"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'TotalConDescuento
        '
        Me.TotalConDescuento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalConDescuento.DefaultCellStyle = DataGridViewCellStyle9
        Me.TotalConDescuento.FillWeight = 45.0!
        Me.TotalConDescuento.HeaderText = "TOTAL"
        Me.TotalConDescuento.Name = "TotalConDescuento"
        Me.TotalConDescuento.ReadOnly = True
        Me.TotalConDescuento.Visible = False
        '
        'Primero
        '
        Me.Primero.DataPropertyName = "MenuPrimerPlato"
        Me.Primero.HeaderText = "Primero"
        Me.Primero.Name = "Primero"
        Me.Primero.ReadOnly = True
        Me.Primero.Visible = False
        '
        'Segundo
        '
        Me.Segundo.DataPropertyName = "MenuSegundoPlato"
        Me.Segundo.HeaderText = "Segundo"
        Me.Segundo.Name = "Segundo"
        Me.Segundo.ReadOnly = True
        Me.Segundo.Visible = False
        '
        'Postre
        '
        Me.Postre.DataPropertyName = "MenuTercerPlato"
        Me.Postre.HeaderText = "Postre"
        Me.Postre.Name = "Postre"
        Me.Postre.ReadOnly = True
        Me.Postre.Visible = False
        '
        'codigo_item
        '
        Me.codigo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codigo_item.DataPropertyName = "CodigoUnico"
        Me.codigo_item.HeaderText = "CodigoUnico"
        Me.codigo_item.Name = "codigo_item"
        Me.codigo_item.ReadOnly = True
        Me.codigo_item.Visible = False
        '
        'nomempleado_item
        '
        Me.nomempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomempleado_item.DataPropertyName = "NombreEmpleado"
        Me.nomempleado_item.HeaderText = "NomEmpleado"
        Me.nomempleado_item.Name = "nomempleado_item"
        Me.nomempleado_item.ReadOnly = True
        Me.nomempleado_item.Visible = False
        '
        'Num_Factura
        '
        Me.Num_Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Num_Factura.DataPropertyName = "NumFactura"
        Me.Num_Factura.HeaderText = "Num_Factura"
        Me.Num_Factura.Name = "Num_Factura"
        Me.Num_Factura.ReadOnly = True
        Me.Num_Factura.Visible = False
        '
        'recargo_item
        '
        Me.recargo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.recargo_item.DataPropertyName = "Recargo"
        Me.recargo_item.HeaderText = "Recargo"
        Me.recargo_item.Name = "recargo_item"
        Me.recargo_item.ReadOnly = True
        Me.recargo_item.Visible = False
        '
        'ProductoDeMenu
        '
        Me.ProductoDeMenu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductoDeMenu.DataPropertyName = "EsProductoMenuChecked"
        Me.ProductoDeMenu.HeaderText = "EsProductoMenu"
        Me.ProductoDeMenu.Name = "ProductoDeMenu"
        Me.ProductoDeMenu.ReadOnly = True
        Me.ProductoDeMenu.Visible = False
        '
        'Menu_item
        '
        Me.Menu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Menu_item.DataPropertyName = "IncluyeMenu"
        Me.Menu_item.HeaderText = "Menu"
        Me.Menu_item.Name = "Menu_item"
        Me.Menu_item.ReadOnly = True
        Me.Menu_item.Visible = False
        '
        'CodMenu_item
        '
        Me.CodMenu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CodMenu_item.DataPropertyName = "CodigoMenu"
        Me.CodMenu_item.HeaderText = "CodigoMenu"
        Me.CodMenu_item.Name = "CodMenu_item"
        Me.CodMenu_item.ReadOnly = True
        Me.CodMenu_item.Visible = False
        '
        'servido
        '
        Me.servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.servido.DataPropertyName = "servido"
        Me.servido.HeaderText = "Vendido"
        Me.servido.Name = "servido"
        Me.servido.ReadOnly = True
        Me.servido.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.servido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.servido.Visible = False
        '
        'tipoimpuesto_item
        '
        Me.tipoimpuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipoimpuesto_item.DataPropertyName = "TipoImpuesto"
        Me.tipoimpuesto_item.HeaderText = "TipoImpuesto"
        Me.tipoimpuesto_item.Name = "tipoimpuesto_item"
        Me.tipoimpuesto_item.ReadOnly = True
        Me.tipoimpuesto_item.Visible = False
        '
        'codempleado_item
        '
        Me.codempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codempleado_item.DataPropertyName = "CodigoEmpleado"
        Me.codempleado_item.HeaderText = "CodEmpleado"
        Me.codempleado_item.Name = "codempleado_item"
        Me.codempleado_item.ReadOnly = True
        Me.codempleado_item.Visible = False
        '
        'codfamilia_item
        '
        Me.codfamilia_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codfamilia_item.DataPropertyName = "CodigoFamilia"
        Me.codfamilia_item.HeaderText = "CodFamilia"
        Me.codfamilia_item.Name = "codfamilia_item"
        Me.codfamilia_item.ReadOnly = True
        Me.codfamilia_item.Visible = False
        '
        'indice_item
        '
        Me.indice_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.indice_item.DataPropertyName = "Indice"
        Me.indice_item.HeaderText = "Indice"
        Me.indice_item.Name = "indice_item"
        Me.indice_item.ReadOnly = True
        Me.indice_item.Visible = False
        '
        'CodProducto
        '
        Me.CodProducto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.CodProducto.DefaultCellStyle = DataGridViewCellStyle10
        Me.CodProducto.FillWeight = 45.0!
        Me.CodProducto.HeaderText = "Código"
        Me.CodProducto.Name = "CodProducto"
        Me.CodProducto.ReadOnly = True
        Me.CodProducto.Visible = False
        '
        'orden
        '
        Me.orden.DataPropertyName = "orden"
        Me.orden.HeaderText = "Orden"
        Me.orden.Name = "orden"
        Me.orden.ReadOnly = True
        Me.orden.Visible = False
        '
        'ZonaImpresion
        '
        Me.ZonaImpresion.HeaderText = "ZonaImpresion"
        Me.ZonaImpresion.Name = "ZonaImpresion"
        Me.ZonaImpresion.ReadOnly = True
        Me.ZonaImpresion.Visible = False
        '
        'IndiceMenu
        '
        Me.IndiceMenu.HeaderText = "IndiceMenu"
        Me.IndiceMenu.Name = "IndiceMenu"
        Me.IndiceMenu.ReadOnly = True
        Me.IndiceMenu.Visible = False
        '
        'lblNomProd
        '
        Me.lblNomProd.AutoSize = True
        Me.lblNomProd.BackColor = System.Drawing.Color.Transparent
        Me.lblNomProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomProd.Location = New System.Drawing.Point(934, 9)
        Me.lblNomProd.Name = "lblNomProd"
        Me.lblNomProd.Size = New System.Drawing.Size(62, 14)
        Me.lblNomProd.TabIndex = 277
        Me.lblNomProd.Text = "ENSALADAS"
        Me.lblNomProd.Visible = False
        '
        'Paneles_menu
        '
        Me.Paneles_menu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Paneles_menu.Controls.Add(Me.PanelTactiltercerplato)
        Me.Paneles_menu.Controls.Add(Me.PanelTactilsegundoplato)
        Me.Paneles_menu.Controls.Add(Me.PanelTactilprimerplato)
        Me.Paneles_menu.Controls.Add(Me.lblNivel3)
        Me.Paneles_menu.Controls.Add(Me.lblNivel1)
        Me.Paneles_menu.Controls.Add(Me.Lb_sito3)
        Me.Paneles_menu.Controls.Add(Me.lblNivel2)
        Me.Paneles_menu.Controls.Add(Me.lb_sto2)
        Me.Paneles_menu.Controls.Add(Me.lb_sto1)
        Me.Paneles_menu.Location = New System.Drawing.Point(-1, 168)
        Me.Paneles_menu.Name = "Paneles_menu"
        Me.Paneles_menu.Size = New System.Drawing.Size(586, 479)
        Me.Paneles_menu.TabIndex = 274
        '
        'PanelTactiltercerplato
        '
        Me.PanelTactiltercerplato.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTactiltercerplato.ColorActivado = True
        Me.PanelTactiltercerplato.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTactiltercerplato.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactiltercerplato.ColorVisible = True
        Me.PanelTactiltercerplato.FlechaDerVisible = True
        Me.PanelTactiltercerplato.FlechaIzqVisible = True
        Me.PanelTactiltercerplato.Location = New System.Drawing.Point(3, 342)
        Me.PanelTactiltercerplato.MovimientoActivado = True
        Me.PanelTactiltercerplato.MovimientoVisible = True
        Me.PanelTactiltercerplato.Name = "PanelTactiltercerplato"
        Me.PanelTactiltercerplato.NumColumnasPanelInterno = 7
        Me.PanelTactiltercerplato.NumFilasPanelInterno = 1
        Me.PanelTactiltercerplato.Size = New System.Drawing.Size(577, 135)
        Me.PanelTactiltercerplato.TabIndex = 262
        '
        'PanelTactilsegundoplato
        '
        Me.PanelTactilsegundoplato.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTactilsegundoplato.ColorActivado = True
        Me.PanelTactilsegundoplato.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTactilsegundoplato.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactilsegundoplato.ColorVisible = True
        Me.PanelTactilsegundoplato.FlechaDerVisible = True
        Me.PanelTactilsegundoplato.FlechaIzqVisible = True
        Me.PanelTactilsegundoplato.Location = New System.Drawing.Point(3, 174)
        Me.PanelTactilsegundoplato.MovimientoActivado = True
        Me.PanelTactilsegundoplato.MovimientoVisible = True
        Me.PanelTactilsegundoplato.Name = "PanelTactilsegundoplato"
        Me.PanelTactilsegundoplato.NumColumnasPanelInterno = 7
        Me.PanelTactilsegundoplato.NumFilasPanelInterno = 1
        Me.PanelTactilsegundoplato.Size = New System.Drawing.Size(577, 135)
        Me.PanelTactilsegundoplato.TabIndex = 261
        '
        'PanelTactilprimerplato
        '
        Me.PanelTactilprimerplato.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTactilprimerplato.ColorActivado = True
        Me.PanelTactilprimerplato.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTactilprimerplato.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactilprimerplato.ColorVisible = True
        Me.PanelTactilprimerplato.FlechaDerVisible = True
        Me.PanelTactilprimerplato.FlechaIzqVisible = True
        Me.PanelTactilprimerplato.Location = New System.Drawing.Point(3, 18)
        Me.PanelTactilprimerplato.MovimientoActivado = True
        Me.PanelTactilprimerplato.MovimientoVisible = True
        Me.PanelTactilprimerplato.Name = "PanelTactilprimerplato"
        Me.PanelTactilprimerplato.NumColumnasPanelInterno = 7
        Me.PanelTactilprimerplato.NumFilasPanelInterno = 1
        Me.PanelTactilprimerplato.Size = New System.Drawing.Size(577, 135)
        Me.PanelTactilprimerplato.TabIndex = 260
        '
        'lblNivel3
        '
        Me.lblNivel3.AutoSize = True
        Me.lblNivel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNivel3.Location = New System.Drawing.Point(5, 320)
        Me.lblNivel3.Name = "lblNivel3"
        Me.lblNivel3.Size = New System.Drawing.Size(132, 13)
        Me.lblNivel3.TabIndex = 257
        Me.lblNivel3.Text = "PRIMEROS, SEGUNDOS..."
        '
        'lblNivel1
        '
        Me.lblNivel1.AutoSize = True
        Me.lblNivel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNivel1.Location = New System.Drawing.Point(6, 0)
        Me.lblNivel1.Name = "lblNivel1"
        Me.lblNivel1.Size = New System.Drawing.Size(100, 13)
        Me.lblNivel1.TabIndex = 255
        Me.lblNivel1.Text = "ADD CONTORNOS"
        '
        'Lb_sito3
        '
        Me.Lb_sito3.AutoSize = True
        Me.Lb_sito3.Location = New System.Drawing.Point(5, 336)
        Me.Lb_sito3.Name = "Lb_sito3"
        Me.Lb_sito3.Size = New System.Drawing.Size(112, 13)
        Me.Lb_sito3.TabIndex = 251
        Me.Lb_sito3.Text = "POR VALDENOR"
        Me.Lb_sito3.Visible = False
        '
        'lblNivel2
        '
        Me.lblNivel2.AutoSize = True
        Me.lblNivel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNivel2.Location = New System.Drawing.Point(6, 157)
        Me.lblNivel2.Name = "lblNivel2"
        Me.lblNivel2.Size = New System.Drawing.Size(113, 13)
        Me.lblNivel2.TabIndex = 256
        Me.lblNivel2.Text = "ADD INGREDIENTES"
        '
        'lb_sto2
        '
        Me.lb_sto2.AutoSize = True
        Me.lb_sto2.Location = New System.Drawing.Point(8, 168)
        Me.lb_sto2.Name = "lb_sto2"
        Me.lb_sto2.Size = New System.Drawing.Size(112, 13)
        Me.lb_sto2.TabIndex = 250
        Me.lb_sto2.Text = "POR VALDENOR"
        Me.lb_sto2.Visible = False
        '
        'lb_sto1
        '
        Me.lb_sto1.AutoSize = True
        Me.lb_sto1.Location = New System.Drawing.Point(5, 9)
        Me.lb_sto1.Name = "lb_sto1"
        Me.lb_sto1.Size = New System.Drawing.Size(112, 13)
        Me.lb_sto1.TabIndex = 249
        Me.lb_sto1.Text = "POR VALDENOR"
        Me.lb_sto1.Visible = False
        '
        'sto_panelproductos
        '
        Me.sto_panelproductos.AutoSize = True
        Me.sto_panelproductos.Location = New System.Drawing.Point(0, 168)
        Me.sto_panelproductos.Name = "sto_panelproductos"
        Me.sto_panelproductos.Size = New System.Drawing.Size(123, 13)
        Me.sto_panelproductos.TabIndex = 273
        Me.sto_panelproductos.Text = "POR VALDENOR  SIGMA"
        Me.sto_panelproductos.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(191, 650)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 16)
        Me.PictureBox2.TabIndex = 272
        Me.PictureBox2.TabStop = False
        '
        'txt_codigobarras
        '
        Me.txt_codigobarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_codigobarras.Location = New System.Drawing.Point(222, 648)
        Me.txt_codigobarras.Name = "txt_codigobarras"
        Me.txt_codigobarras.Size = New System.Drawing.Size(138, 21)
        Me.txt_codigobarras.TabIndex = 271
        '
        'PicBuscarProd
        '
        Me.PicBuscarProd.Image = CType(resources.GetObject("PicBuscarProd.Image"), System.Drawing.Image)
        Me.PicBuscarProd.Location = New System.Drawing.Point(363, 648)
        Me.PicBuscarProd.Name = "PicBuscarProd"
        Me.PicBuscarProd.Size = New System.Drawing.Size(32, 21)
        Me.PicBuscarProd.TabIndex = 270
        Me.PicBuscarProd.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(76, 710)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 13)
        Me.Label5.TabIndex = 269
        '
        'bt_ce
        '
        Me.bt_ce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ce.Image = CType(resources.GetObject("bt_ce.Image"), System.Drawing.Image)
        Me.bt_ce.Location = New System.Drawing.Point(754, 536)
        Me.bt_ce.Name = "bt_ce"
        Me.bt_ce.Size = New System.Drawing.Size(56, 56)
        Me.bt_ce.TabIndex = 262
        Me.bt_ce.Tag = "C"
        Me.bt_ce.UseVisualStyleBackColor = True
        '
        'bt_0
        '
        Me.bt_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_0.Image = CType(resources.GetObject("bt_0.Image"), System.Drawing.Image)
        Me.bt_0.Location = New System.Drawing.Point(754, 591)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.Size = New System.Drawing.Size(56, 56)
        Me.bt_0.TabIndex = 261
        Me.bt_0.Tag = "0"
        Me.bt_0.UseVisualStyleBackColor = True
        '
        'bt_7
        '
        Me.bt_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_7.Image = CType(resources.GetObject("bt_7.Image"), System.Drawing.Image)
        Me.bt_7.Location = New System.Drawing.Point(589, 481)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.Size = New System.Drawing.Size(56, 56)
        Me.bt_7.TabIndex = 260
        Me.bt_7.Tag = "7"
        Me.bt_7.UseVisualStyleBackColor = True
        '
        'bt_2
        '
        Me.bt_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_2.Image = CType(resources.GetObject("bt_2.Image"), System.Drawing.Image)
        Me.bt_2.Location = New System.Drawing.Point(644, 591)
        Me.bt_2.Name = "bt_2"
        Me.bt_2.Size = New System.Drawing.Size(56, 56)
        Me.bt_2.TabIndex = 258
        Me.bt_2.Tag = "2"
        Me.bt_2.UseVisualStyleBackColor = True
        '
        'bt_1
        '
        Me.bt_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_1.Image = CType(resources.GetObject("bt_1.Image"), System.Drawing.Image)
        Me.bt_1.Location = New System.Drawing.Point(589, 591)
        Me.bt_1.Name = "bt_1"
        Me.bt_1.Size = New System.Drawing.Size(56, 56)
        Me.bt_1.TabIndex = 257
        Me.bt_1.Tag = "1"
        Me.bt_1.UseVisualStyleBackColor = True
        '
        'bt_4
        '
        Me.bt_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_4.Image = CType(resources.GetObject("bt_4.Image"), System.Drawing.Image)
        Me.bt_4.Location = New System.Drawing.Point(589, 536)
        Me.bt_4.Name = "bt_4"
        Me.bt_4.Size = New System.Drawing.Size(56, 56)
        Me.bt_4.TabIndex = 256
        Me.bt_4.Tag = "4"
        Me.bt_4.UseVisualStyleBackColor = True
        '
        'bt_5
        '
        Me.bt_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_5.Image = CType(resources.GetObject("bt_5.Image"), System.Drawing.Image)
        Me.bt_5.Location = New System.Drawing.Point(644, 536)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.Size = New System.Drawing.Size(56, 56)
        Me.bt_5.TabIndex = 255
        Me.bt_5.Tag = "5"
        Me.bt_5.UseVisualStyleBackColor = True
        '
        'bt_8
        '
        Me.bt_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_8.Image = CType(resources.GetObject("bt_8.Image"), System.Drawing.Image)
        Me.bt_8.Location = New System.Drawing.Point(644, 481)
        Me.bt_8.Name = "bt_8"
        Me.bt_8.Size = New System.Drawing.Size(56, 56)
        Me.bt_8.TabIndex = 252
        Me.bt_8.Tag = "8"
        Me.bt_8.UseVisualStyleBackColor = True
        '
        'cmdDolar
        '
        Me.cmdDolar.FlatAppearance.BorderSize = 0
        Me.cmdDolar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDolar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDolar.Image = CType(resources.GetObject("cmdDolar.Image"), System.Drawing.Image)
        Me.cmdDolar.Location = New System.Drawing.Point(953, 493)
        Me.cmdDolar.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDolar.Name = "cmdDolar"
        Me.cmdDolar.Size = New System.Drawing.Size(46, 25)
        Me.cmdDolar.TabIndex = 251
        Me.cmdDolar.UseVisualStyleBackColor = True
        '
        'lb_total
        '
        Me.lb_total.AutoSize = True
        Me.lb_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_total.Location = New System.Drawing.Point(743, 461)
        Me.lb_total.Name = "lb_total"
        Me.lb_total.Size = New System.Drawing.Size(43, 16)
        Me.lb_total.TabIndex = 248
        Me.lb_total.Text = "TOTAL"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 14)
        Me.Label1.TabIndex = 246
        Me.Label1.Text = "TELEFONO:"
        Me.Label1.Visible = False
        '
        'bt_opciones
        '
        Me.bt_opciones.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_opciones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_opciones.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_opciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_opciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_opciones.ForeColor = System.Drawing.Color.Black
        Me.bt_opciones.Image = CType(resources.GetObject("bt_opciones.Image"), System.Drawing.Image)
        Me.bt_opciones.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_opciones.Location = New System.Drawing.Point(270, 672)
        Me.bt_opciones.Name = "bt_opciones"
        Me.bt_opciones.Size = New System.Drawing.Size(90, 55)
        Me.bt_opciones.TabIndex = 241
        Me.bt_opciones.Text = "AVISOS"
        Me.bt_opciones.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_opciones.UseVisualStyleBackColor = False
        '
        'bt_cajetin
        '
        Me.bt_cajetin.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_cajetin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cajetin.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_cajetin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cajetin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cajetin.ForeColor = System.Drawing.Color.Black
        Me.bt_cajetin.Image = CType(resources.GetObject("bt_cajetin.Image"), System.Drawing.Image)
        Me.bt_cajetin.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_cajetin.Location = New System.Drawing.Point(181, 672)
        Me.bt_cajetin.Name = "bt_cajetin"
        Me.bt_cajetin.Size = New System.Drawing.Size(90, 55)
        Me.bt_cajetin.TabIndex = 239
        Me.bt_cajetin.Text = "CAJETIN"
        Me.bt_cajetin.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_cajetin.UseVisualStyleBackColor = False
        '
        'bt_preticket
        '
        Me.bt_preticket.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_preticket.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_preticket.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_preticket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_preticket.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_preticket.ForeColor = System.Drawing.Color.Black
        Me.bt_preticket.Image = CType(resources.GetObject("bt_preticket.Image"), System.Drawing.Image)
        Me.bt_preticket.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_preticket.Location = New System.Drawing.Point(92, 672)
        Me.bt_preticket.Name = "bt_preticket"
        Me.bt_preticket.Size = New System.Drawing.Size(90, 55)
        Me.bt_preticket.TabIndex = 238
        Me.bt_preticket.Text = "PREVIO"
        Me.bt_preticket.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_preticket.UseVisualStyleBackColor = False
        '
        'bt_salir_caja
        '
        Me.bt_salir_caja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir_caja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir_caja.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir_caja.ForeColor = System.Drawing.Color.Black
        Me.bt_salir_caja.Image = CType(resources.GetObject("bt_salir_caja.Image"), System.Drawing.Image)
        Me.bt_salir_caja.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_salir_caja.Location = New System.Drawing.Point(860, 672)
        Me.bt_salir_caja.Name = "bt_salir_caja"
        Me.bt_salir_caja.Size = New System.Drawing.Size(144, 55)
        Me.bt_salir_caja.TabIndex = 236
        Me.bt_salir_caja.Text = "ACEPTAR"
        Me.bt_salir_caja.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir_caja.UseVisualStyleBackColor = True
        '
        'bt_enviarcocina
        '
        Me.bt_enviarcocina.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_enviarcocina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_enviarcocina.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_enviarcocina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_enviarcocina.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_enviarcocina.ForeColor = System.Drawing.Color.Black
        Me.bt_enviarcocina.Image = CType(resources.GetObject("bt_enviarcocina.Image"), System.Drawing.Image)
        Me.bt_enviarcocina.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_enviarcocina.Location = New System.Drawing.Point(453, 672)
        Me.bt_enviarcocina.Name = "bt_enviarcocina"
        Me.bt_enviarcocina.Size = New System.Drawing.Size(100, 55)
        Me.bt_enviarcocina.TabIndex = 240
        Me.bt_enviarcocina.Text = "COCINA"
        Me.bt_enviarcocina.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_enviarcocina.UseVisualStyleBackColor = False
        '
        'bt_borrarventa
        '
        Me.bt_borrarventa.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_borrarventa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_borrarventa.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_borrarventa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_borrarventa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_borrarventa.ForeColor = System.Drawing.Color.Black
        Me.bt_borrarventa.Image = CType(resources.GetObject("bt_borrarventa.Image"), System.Drawing.Image)
        Me.bt_borrarventa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_borrarventa.Location = New System.Drawing.Point(3, 672)
        Me.bt_borrarventa.Name = "bt_borrarventa"
        Me.bt_borrarventa.Size = New System.Drawing.Size(90, 55)
        Me.bt_borrarventa.TabIndex = 236
        Me.bt_borrarventa.Text = "DESCARTAR"
        Me.bt_borrarventa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_borrarventa.UseVisualStyleBackColor = False
        '
        'bt_obspedido
        '
        Me.bt_obspedido.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_obspedido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_obspedido.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_obspedido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_obspedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_obspedido.ForeColor = System.Drawing.Color.Black
        Me.bt_obspedido.Image = CType(resources.GetObject("bt_obspedido.Image"), System.Drawing.Image)
        Me.bt_obspedido.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_obspedido.Location = New System.Drawing.Point(552, 672)
        Me.bt_obspedido.Name = "bt_obspedido"
        Me.bt_obspedido.Size = New System.Drawing.Size(114, 55)
        Me.bt_obspedido.TabIndex = 237
        Me.bt_obspedido.Text = "OBSERVACIONES"
        Me.bt_obspedido.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_obspedido.UseVisualStyleBackColor = False
        '
        'paneltactil_familias
        '
        Me.paneltactil_familias.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.paneltactil_familias.ColorActivado = True
        Me.paneltactil_familias.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.paneltactil_familias.ColorLabelAccionPanel = System.Drawing.Color.Transparent
        Me.paneltactil_familias.ColorVisible = True
        Me.paneltactil_familias.FlechaDerVisible = True
        Me.paneltactil_familias.FlechaIzqVisible = True
        Me.paneltactil_familias.Location = New System.Drawing.Point(3, 45)
        Me.paneltactil_familias.MovimientoActivado = True
        Me.paneltactil_familias.MovimientoVisible = True
        Me.paneltactil_familias.Name = "paneltactil_familias"
        Me.paneltactil_familias.NumColumnasPanelInterno = 7
        Me.paneltactil_familias.NumFilasPanelInterno = 1
        Me.paneltactil_familias.Size = New System.Drawing.Size(583, 97)
        Me.paneltactil_familias.TabIndex = 244
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Location = New System.Drawing.Point(2, 168)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(584, 479)
        Me.Panel1.TabIndex = 286
        Me.Panel1.Tag = "S"
        '
        'cmdBitcoin
        '
        Me.cmdBitcoin.FlatAppearance.BorderSize = 0
        Me.cmdBitcoin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBitcoin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBitcoin.Image = CType(resources.GetObject("cmdBitcoin.Image"), System.Drawing.Image)
        Me.cmdBitcoin.Location = New System.Drawing.Point(865, 493)
        Me.cmdBitcoin.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdBitcoin.Name = "cmdBitcoin"
        Me.cmdBitcoin.Size = New System.Drawing.Size(46, 25)
        Me.cmdBitcoin.TabIndex = 289
        Me.cmdBitcoin.UseVisualStyleBackColor = True
        Me.cmdBitcoin.Visible = False
        '
        'btnTablet
        '
        Me.btnTablet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTablet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTablet.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnTablet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTablet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTablet.ForeColor = System.Drawing.Color.Black
        Me.btnTablet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTablet.Location = New System.Drawing.Point(1, 1)
        Me.btnTablet.Name = "btnTablet"
        Me.btnTablet.Size = New System.Drawing.Size(575, 22)
        Me.btnTablet.TabIndex = 719
        Me.btnTablet.Text = "MODO TABLET/MANDOS INFRAROJOS"
        Me.btnTablet.UseVisualStyleBackColor = False
        Me.btnTablet.Visible = False
        '
        'btnActualizar
        '
        Me.btnActualizar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnActualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActualizar.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActualizar.ForeColor = System.Drawing.Color.Black
        Me.btnActualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizar.Location = New System.Drawing.Point(587, 453)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(138, 23)
        Me.btnActualizar.TabIndex = 720
        Me.btnActualizar.Text = "ACTUALIZAR *-/"
        Me.btnActualizar.UseVisualStyleBackColor = False
        Me.btnActualizar.Visible = False
        '
        'panel_salones
        '
        Me.panel_salones.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panel_salones.Controls.Add(Me.panelfondoSalones)
        Me.panel_salones.Location = New System.Drawing.Point(-468, 208)
        Me.panel_salones.Name = "panel_salones"
        Me.panel_salones.Size = New System.Drawing.Size(584, 600)
        Me.panel_salones.TabIndex = 275
        Me.panel_salones.Visible = False
        '
        'panelfondoSalones
        '
        Me.panelfondoSalones.BackColor = System.Drawing.Color.White
        Me.panelfondoSalones.Controls.Add(Me.lblNigunSalon)
        Me.panelfondoSalones.Controls.Add(Me.fr_separacionH1)
        Me.panelfondoSalones.Controls.Add(Me.PanelSuelo)
        Me.panelfondoSalones.Controls.Add(Me.Panel3)
        Me.panelfondoSalones.Controls.Add(Me.btnNuevoCliente)
        Me.panelfondoSalones.Controls.Add(Me.lblDiseñoPanel)
        Me.panelfondoSalones.Controls.Add(Me.Label11)
        Me.panelfondoSalones.Controls.Add(Me.Label10)
        Me.panelfondoSalones.Controls.Add(Me.Label9)
        Me.panelfondoSalones.Controls.Add(Me.Label4)
        Me.panelfondoSalones.Controls.Add(Me.PanelTactilMesas)
        Me.panelfondoSalones.Controls.Add(Me.btnOtroTerm)
        Me.panelfondoSalones.Controls.Add(Me.btnLibre)
        Me.panelfondoSalones.Controls.Add(Me.btnReservada)
        Me.panelfondoSalones.Controls.Add(Me.btnOcupada)
        Me.panelfondoSalones.Controls.Add(Me.btnMostrarDiseñoPanel)
        Me.panelfondoSalones.Controls.Add(Me.btnActualizarMesas)
        Me.panelfondoSalones.Controls.Add(Me.lblNomSalon)
        Me.panelfondoSalones.Location = New System.Drawing.Point(3, 3)
        Me.panelfondoSalones.Name = "panelfondoSalones"
        Me.panelfondoSalones.Size = New System.Drawing.Size(580, 596)
        Me.panelfondoSalones.TabIndex = 259
        Me.panelfondoSalones.Tag = ""
        '
        'lblNigunSalon
        '
        Me.lblNigunSalon.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNigunSalon.Location = New System.Drawing.Point(6, 301)
        Me.lblNigunSalon.Name = "lblNigunSalon"
        Me.lblNigunSalon.Size = New System.Drawing.Size(570, 23)
        Me.lblNigunSalon.TabIndex = 720
        Me.lblNigunSalon.Text = "NINGUN SALON DISPONIBLE"
        Me.lblNigunSalon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNigunSalon.Visible = False
        '
        'fr_separacionH1
        '
        Me.fr_separacionH1.BackColor = System.Drawing.Color.Red
        Me.fr_separacionH1.Location = New System.Drawing.Point(8, 126)
        Me.fr_separacionH1.Name = "fr_separacionH1"
        Me.fr_separacionH1.Size = New System.Drawing.Size(565, 1)
        Me.fr_separacionH1.TabIndex = 370
        '
        'PanelSuelo
        '
        Me.PanelSuelo.Location = New System.Drawing.Point(9, 144)
        Me.PanelSuelo.Name = "PanelSuelo"
        Me.PanelSuelo.Size = New System.Drawing.Size(565, 382)
        Me.PanelSuelo.TabIndex = 264
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lb_nombresalon)
        Me.Panel3.Controls.Add(Me.Panel_tactil_salones)
        Me.Panel3.Location = New System.Drawing.Point(0, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(577, 100)
        Me.Panel3.TabIndex = 274
        '
        'lb_nombresalon
        '
        Me.lb_nombresalon.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_nombresalon.Location = New System.Drawing.Point(7, -3)
        Me.lb_nombresalon.Name = "lb_nombresalon"
        Me.lb_nombresalon.Size = New System.Drawing.Size(103, 25)
        Me.lb_nombresalon.TabIndex = 0
        Me.lb_nombresalon.Text = "SALONES"
        '
        'Panel_tactil_salones
        '
        Me.Panel_tactil_salones.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel_tactil_salones.ColorActivado = True
        Me.Panel_tactil_salones.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel_tactil_salones.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.Panel_tactil_salones.ColorVisible = False
        Me.Panel_tactil_salones.FlechaDerVisible = True
        Me.Panel_tactil_salones.FlechaIzqVisible = True
        Me.Panel_tactil_salones.Location = New System.Drawing.Point(2, 21)
        Me.Panel_tactil_salones.MovimientoActivado = False
        Me.Panel_tactil_salones.MovimientoVisible = False
        Me.Panel_tactil_salones.Name = "Panel_tactil_salones"
        Me.Panel_tactil_salones.NumColumnasPanelInterno = 5
        Me.Panel_tactil_salones.NumFilasPanelInterno = 1
        Me.Panel_tactil_salones.Size = New System.Drawing.Size(575, 76)
        Me.Panel_tactil_salones.TabIndex = 1
        Me.Panel_tactil_salones.Tag = ""
        '
        'btnNuevoCliente
        '
        Me.btnNuevoCliente.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnNuevoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuevoCliente.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNuevoCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevoCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevoCliente.ForeColor = System.Drawing.Color.Black
        Me.btnNuevoCliente.Image = CType(resources.GetObject("btnNuevoCliente.Image"), System.Drawing.Image)
        Me.btnNuevoCliente.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnNuevoCliente.Location = New System.Drawing.Point(8, 514)
        Me.btnNuevoCliente.Name = "btnNuevoCliente"
        Me.btnNuevoCliente.Size = New System.Drawing.Size(568, 53)
        Me.btnNuevoCliente.TabIndex = 259
        Me.btnNuevoCliente.Tag = ""
        Me.btnNuevoCliente.Text = "NUEVO CLIENTE"
        Me.btnNuevoCliente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNuevoCliente.UseVisualStyleBackColor = False
        Me.btnNuevoCliente.Visible = False
        '
        'lblDiseñoPanel
        '
        Me.lblDiseñoPanel.AutoSize = True
        Me.lblDiseñoPanel.Location = New System.Drawing.Point(72, 99)
        Me.lblDiseñoPanel.Name = "lblDiseñoPanel"
        Me.lblDiseñoPanel.Size = New System.Drawing.Size(40, 13)
        Me.lblDiseñoPanel.TabIndex = 249
        Me.lblDiseñoPanel.Text = "DISEÑO"
        Me.lblDiseñoPanel.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(291, 578)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 258
        Me.Label11.Text = "MESA COCINA"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(183, 578)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 257
        Me.Label10.Text = "MESA OTRO"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(89, 578)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 256
        Me.Label9.Text = "NO USABLE"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 578)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 255
        Me.Label4.Text = "MESA"
        '
        'PanelTactilMesas
        '
        Me.PanelTactilMesas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTactilMesas.ColorActivado = True
        Me.PanelTactilMesas.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTactilMesas.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactilMesas.ColorVisible = True
        Me.PanelTactilMesas.FlechaDerVisible = True
        Me.PanelTactilMesas.FlechaIzqVisible = True
        Me.PanelTactilMesas.Location = New System.Drawing.Point(8, 126)
        Me.PanelTactilMesas.MovimientoActivado = True
        Me.PanelTactilMesas.MovimientoVisible = True
        Me.PanelTactilMesas.Name = "PanelTactilMesas"
        Me.PanelTactilMesas.NumColumnasPanelInterno = 7
        Me.PanelTactilMesas.NumFilasPanelInterno = 4
        Me.PanelTactilMesas.Size = New System.Drawing.Size(565, 382)
        Me.PanelTactilMesas.TabIndex = 247
        '
        'btnOtroTerm
        '
        Me.btnOtroTerm.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOtroTerm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnOtroTerm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOtroTerm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOtroTerm.Location = New System.Drawing.Point(382, 577)
        Me.btnOtroTerm.Name = "btnOtroTerm"
        Me.btnOtroTerm.Size = New System.Drawing.Size(35, 15)
        Me.btnOtroTerm.TabIndex = 253
        Me.btnOtroTerm.Tag = "S"
        Me.btnOtroTerm.UseVisualStyleBackColor = False
        '
        'btnLibre
        '
        Me.btnLibre.BackColor = System.Drawing.Color.LimeGreen
        Me.btnLibre.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnLibre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLibre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLibre.Location = New System.Drawing.Point(49, 576)
        Me.btnLibre.Name = "btnLibre"
        Me.btnLibre.Size = New System.Drawing.Size(35, 15)
        Me.btnLibre.TabIndex = 252
        Me.btnLibre.Tag = "S"
        Me.btnLibre.UseVisualStyleBackColor = False
        '
        'btnReservada
        '
        Me.btnReservada.BackColor = System.Drawing.Color.Yellow
        Me.btnReservada.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnReservada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReservada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReservada.Location = New System.Drawing.Point(252, 577)
        Me.btnReservada.Name = "btnReservada"
        Me.btnReservada.Size = New System.Drawing.Size(35, 15)
        Me.btnReservada.TabIndex = 254
        Me.btnReservada.Tag = "S"
        Me.btnReservada.UseVisualStyleBackColor = False
        '
        'btnOcupada
        '
        Me.btnOcupada.BackColor = System.Drawing.Color.LightCoral
        Me.btnOcupada.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnOcupada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOcupada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOcupada.Location = New System.Drawing.Point(147, 577)
        Me.btnOcupada.Name = "btnOcupada"
        Me.btnOcupada.Size = New System.Drawing.Size(35, 15)
        Me.btnOcupada.TabIndex = 253
        Me.btnOcupada.Tag = "S"
        Me.btnOcupada.UseVisualStyleBackColor = False
        '
        'btnMostrarDiseñoPanel
        '
        Me.btnMostrarDiseñoPanel.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnMostrarDiseñoPanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMostrarDiseñoPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostrarDiseñoPanel.Location = New System.Drawing.Point(8, 105)
        Me.btnMostrarDiseñoPanel.Name = "btnMostrarDiseñoPanel"
        Me.btnMostrarDiseñoPanel.Size = New System.Drawing.Size(141, 23)
        Me.btnMostrarDiseñoPanel.TabIndex = 251
        Me.btnMostrarDiseñoPanel.Text = "DISEÑO DE PANEL"
        Me.btnMostrarDiseñoPanel.UseVisualStyleBackColor = True
        '
        'btnActualizarMesas
        '
        Me.btnActualizarMesas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnActualizarMesas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActualizarMesas.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnActualizarMesas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActualizarMesas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActualizarMesas.ForeColor = System.Drawing.Color.Black
        Me.btnActualizarMesas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizarMesas.Location = New System.Drawing.Point(155, 103)
        Me.btnActualizarMesas.Name = "btnActualizarMesas"
        Me.btnActualizarMesas.Size = New System.Drawing.Size(138, 23)
        Me.btnActualizarMesas.TabIndex = 721
        Me.btnActualizarMesas.Text = "ACTUALIZAR *-/"
        Me.btnActualizarMesas.UseVisualStyleBackColor = False
        Me.btnActualizarMesas.Visible = False
        '
        'lblNomSalon
        '
        Me.lblNomSalon.BackColor = System.Drawing.Color.Transparent
        Me.lblNomSalon.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomSalon.Location = New System.Drawing.Point(294, 103)
        Me.lblNomSalon.Name = "lblNomSalon"
        Me.lblNomSalon.Size = New System.Drawing.Size(282, 25)
        Me.lblNomSalon.TabIndex = 248
        Me.lblNomSalon.Text = "SALON PRINCIPAL"
        Me.lblNomSalon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrResalto
        '
        Me.tmrResalto.Interval = 500
        '
        'tmrAndroid
        '
        Me.tmrAndroid.Interval = 10000
        '
        'tmrResaltoPanelMesas
        '
        Me.tmrResaltoPanelMesas.Interval = 500
        '
        'tmrMovimientoModificacion
        '
        Me.tmrMovimientoModificacion.Interval = 1
        '
        'tmrResaltoPreticket
        '
        Me.tmrResaltoPreticket.Interval = 500
        '
        'tmr_Promo_1
        '
        Me.tmr_Promo_1.Interval = 1000
        '
        'tmrResaltoAndroid
        '
        Me.tmrResaltoAndroid.Interval = 500
        '
        'frmCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.panel_salones)
        Me.Controls.Add(Me.panel_caja)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCaja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmCaja"
        Me.panel_caja.ResumeLayout(False)
        Me.panel_caja.PerformLayout()
        Me.frPromoAzure.ResumeLayout(False)
        Me.frPromoAzure.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frPreTicket.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.frInfoPromo.ResumeLayout(False)
        Me.frConfgDescuento.ResumeLayout(False)
        Me.frConfgDescuento.PerformLayout()
        Me.fr_teclado.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frSubProductos.ResumeLayout(False)
        Me.frDescuentos.ResumeLayout(False)
        Me.frSimbolo.ResumeLayout(False)
        Me.frSimbolo.PerformLayout()
        Me.panel_grid.ResumeLayout(False)
        Me.frModificandoCerrada.ResumeLayout(False)
        Me.Panel_datos_venta.ResumeLayout(False)
        Me.Panel_datos_venta.PerformLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Paneles_menu.ResumeLayout(False)
        Me.Paneles_menu.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBuscarProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_salones.ResumeLayout(False)
        Me.panelfondoSalones.ResumeLayout(False)
        Me.panelfondoSalones.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

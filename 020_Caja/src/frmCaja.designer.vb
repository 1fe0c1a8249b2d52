Partial Class frmCaja
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCaja))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.panel_caja = New System.Windows.Forms.Panel()
        Me.btnActualizar = New System.Windows.Forms.Button()
        Me.btnSinImpresora = New System.Windows.Forms.Button()
        Me.btnCobroParcial = New System.Windows.Forms.Button()
        Me.frSubProductos = New System.Windows.Forms.Panel()
        Me.btnOcultarSubProd = New System.Windows.Forms.Button()
        Me.PanelTactilSubProductos = New PanelTactil2017.PanelTactil()
        Me.btnConfirmarReserva = New System.Windows.Forms.Button()
        Me.btnNuevaReserva = New System.Windows.Forms.Button()
        Me.lblCliTelefonico = New System.Windows.Forms.Label()
        Me.btnTablet = New System.Windows.Forms.Button()
        Me.bt_VisorPedidos = New System.Windows.Forms.Button()
        Me.frSimbolo = New System.Windows.Forms.Panel()
        Me.lblSimbolo = New System.Windows.Forms.Label()
        Me.cmdOtro = New System.Windows.Forms.Button()
        Me.cmdBitcoin = New System.Windows.Forms.Button()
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
        Me.grid_Detalles = New System.Windows.Forms.DataGridView()
        Me.unidades_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_unit_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.btnVerSalones = New System.Windows.Forms.Button()
        Me.btnVerEmpleados = New System.Windows.Forms.Button()
        Me.lblNomProd = New System.Windows.Forms.Label()
        Me.Paneles_menu = New System.Windows.Forms.Panel()
        Me.PanelTactiltercerplato = New PanelTactil2017.PanelTactil()
        Me.PanelTactilsegundoplato = New PanelTactil2017.PanelTactil()
        Me.PanelTactilprimerplato = New PanelTactil2017.PanelTactil()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Lb_sito3 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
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
        Me.bt_3 = New System.Windows.Forms.Button()
        Me.bt_2 = New System.Windows.Forms.Button()
        Me.bt_1 = New System.Windows.Forms.Button()
        Me.bt_4 = New System.Windows.Forms.Button()
        Me.bt_5 = New System.Windows.Forms.Button()
        Me.bt_6 = New System.Windows.Forms.Button()
        Me.bt_9 = New System.Windows.Forms.Button()
        Me.bt_8 = New System.Windows.Forms.Button()
        Me.cmdDolar = New System.Windows.Forms.Button()
        Me.cmdEuro = New System.Windows.Forms.Button()
        Me.lb_total = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_opciones = New System.Windows.Forms.Button()
        Me.bt_cobrar = New System.Windows.Forms.Button()
        Me.bt_cajetin = New System.Windows.Forms.Button()
        Me.bt_preticket = New System.Windows.Forms.Button()
        Me.bt_salir_caja = New System.Windows.Forms.Button()
        Me.bt_enviarcocina = New System.Windows.Forms.Button()
        Me.bt_borrarventa = New System.Windows.Forms.Button()
        Me.bt_obspedido = New System.Windows.Forms.Button()
        Me.paneltactil_familias = New PanelTactil2017.PanelTactil()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtTotalBitcoin = New System.Windows.Forms.TextBox()
        Me.txt_totalventa = New System.Windows.Forms.TextBox()
        Me.panel_salones = New System.Windows.Forms.Panel()
        Me.panelfondoSalones = New System.Windows.Forms.Panel()
        Me.PanelSuelo = New Caja.DblBufferedPanel()
        Me.frLeyendaPruebaSalon = New System.Windows.Forms.Panel()
        Me.lblTituloDiseñoPrueba = New System.Windows.Forms.Label()
        Me.lblLeyendaSalonPrueba = New System.Windows.Forms.Label()
        Me.btnMostrarTodos = New System.Windows.Forms.Button()
        Me.lblFecha = New System.Windows.Forms.TextBox()
        Me.cmdDiaMas = New System.Windows.Forms.Button()
        Me.cmdDiaMenos = New System.Windows.Forms.Button()
        Me.btnNuevoCliente = New System.Windows.Forms.Button()
        Me.lblDiseñoPanel = New System.Windows.Forms.Label()
        Me.PanelTactilMesas = New PanelTactil2017.PanelTactil()
        Me.lblNomSalon = New System.Windows.Forms.Label()
        Me.btnAyudaModoCaja = New System.Windows.Forms.Button()
        Me.btnMostarDiseñoSalon = New System.Windows.Forms.Button()
        Me.btnMostrarDiseñoPanel = New System.Windows.Forms.Button()
        Me.btnMostrarModoCaja = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bt_opciones_2 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lb_nombresalon = New System.Windows.Forms.Label()
        Me.bt_utilizarsalones = New Caja.btnOnOff()
        Me.bt_salir_salones = New System.Windows.Forms.Button()
        Me.Panel_tactil_salones = New PanelTactil2017.PanelTactil()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnOcupada = New System.Windows.Forms.Button()
        Me.btnReservada = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnLibre = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnOtroTerm = New System.Windows.Forms.Button()
        Me.tmrResalto = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAndroid = New System.Windows.Forms.Timer(Me.components)
        Me.tmrResaltoPanelMesas = New System.Windows.Forms.Timer(Me.components)
        Me.tmrInactividad = New System.Windows.Forms.Timer(Me.components)
        Me.panel_caja.SuspendLayout()
        Me.frSubProductos.SuspendLayout()
        Me.frSimbolo.SuspendLayout()
        Me.panel_grid.SuspendLayout()
        Me.frModificandoCerrada.SuspendLayout()
        Me.Panel_datos_venta.SuspendLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Paneles_menu.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBuscarProd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.panel_salones.SuspendLayout()
        Me.panelfondoSalones.SuspendLayout()
        Me.frLeyendaPruebaSalon.SuspendLayout()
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
        Me.panel_caja.Controls.Add(Me.btnActualizar)
        Me.panel_caja.Controls.Add(Me.btnSinImpresora)
        Me.panel_caja.Controls.Add(Me.btnCobroParcial)
        Me.panel_caja.Controls.Add(Me.frSubProductos)
        Me.panel_caja.Controls.Add(Me.btnConfirmarReserva)
        Me.panel_caja.Controls.Add(Me.btnNuevaReserva)
        Me.panel_caja.Controls.Add(Me.lblCliTelefonico)
        Me.panel_caja.Controls.Add(Me.btnTablet)
        Me.panel_caja.Controls.Add(Me.bt_VisorPedidos)
        Me.panel_caja.Controls.Add(Me.frSimbolo)
        Me.panel_caja.Controls.Add(Me.cmdOtro)
        Me.panel_caja.Controls.Add(Me.cmdBitcoin)
        Me.panel_caja.Controls.Add(Me.btnPedidoTelefonico)
        Me.panel_caja.Controls.Add(Me.lbl_familia)
        Me.panel_caja.Controls.Add(Me.lb_titulofamilias)
        Me.panel_caja.Controls.Add(Me.Paneltactil_productos)
        Me.panel_caja.Controls.Add(Me.btnNroEnvios)
        Me.panel_caja.Controls.Add(Me.btnJuntarCuentas)
        Me.panel_caja.Controls.Add(Me.lblCantidad)
        Me.panel_caja.Controls.Add(Me.panel_grid)
        Me.panel_caja.Controls.Add(Me.btnVerSalones)
        Me.panel_caja.Controls.Add(Me.btnVerEmpleados)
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
        Me.panel_caja.Controls.Add(Me.bt_3)
        Me.panel_caja.Controls.Add(Me.bt_2)
        Me.panel_caja.Controls.Add(Me.bt_1)
        Me.panel_caja.Controls.Add(Me.bt_4)
        Me.panel_caja.Controls.Add(Me.bt_5)
        Me.panel_caja.Controls.Add(Me.bt_6)
        Me.panel_caja.Controls.Add(Me.bt_9)
        Me.panel_caja.Controls.Add(Me.bt_8)
        Me.panel_caja.Controls.Add(Me.cmdDolar)
        Me.panel_caja.Controls.Add(Me.cmdEuro)
        Me.panel_caja.Controls.Add(Me.lb_total)
        Me.panel_caja.Controls.Add(Me.Label1)
        Me.panel_caja.Controls.Add(Me.bt_opciones)
        Me.panel_caja.Controls.Add(Me.bt_cobrar)
        Me.panel_caja.Controls.Add(Me.bt_cajetin)
        Me.panel_caja.Controls.Add(Me.bt_preticket)
        Me.panel_caja.Controls.Add(Me.bt_salir_caja)
        Me.panel_caja.Controls.Add(Me.bt_enviarcocina)
        Me.panel_caja.Controls.Add(Me.bt_borrarventa)
        Me.panel_caja.Controls.Add(Me.bt_obspedido)
        Me.panel_caja.Controls.Add(Me.paneltactil_familias)
        Me.panel_caja.Controls.Add(Me.Panel1)
        Me.panel_caja.Controls.Add(Me.Panel2)
        Me.panel_caja.Location = New System.Drawing.Point(0, 0)
        Me.panel_caja.Name = "panel_caja"
        Me.panel_caja.Size = New System.Drawing.Size(1008, 729)
        Me.panel_caja.TabIndex = 246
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
        Me.btnActualizar.Location = New System.Drawing.Point(906, 35)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(105, 23)
        Me.btnActualizar.TabIndex = 299
        Me.btnActualizar.Text = "Actualizar"
        Me.btnActualizar.UseVisualStyleBackColor = False
        Me.btnActualizar.Visible = False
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
        Me.btnSinImpresora.Location = New System.Drawing.Point(522, 650)
        Me.btnSinImpresora.Name = "btnSinImpresora"
        Me.btnSinImpresora.Size = New System.Drawing.Size(288, 23)
        Me.btnSinImpresora.TabIndex = 298
        Me.btnSinImpresora.Text = "Sin impresora"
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
        Me.btnCobroParcial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCobroParcial.ForeColor = System.Drawing.Color.Black
        Me.btnCobroParcial.Image = CType(resources.GetObject("btnCobroParcial.Image"), System.Drawing.Image)
        Me.btnCobroParcial.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCobroParcial.Location = New System.Drawing.Point(740, 672)
        Me.btnCobroParcial.Name = "btnCobroParcial"
        Me.btnCobroParcial.Size = New System.Drawing.Size(95, 55)
        Me.btnCobroParcial.TabIndex = 297
        Me.btnCobroParcial.Text = "Cobro parcial"
        Me.btnCobroParcial.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCobroParcial.UseVisualStyleBackColor = False
        '
        'frSubProductos
        '
        Me.frSubProductos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.frSubProductos.Controls.Add(Me.btnOcultarSubProd)
        Me.frSubProductos.Controls.Add(Me.PanelTactilSubProductos)
        Me.frSubProductos.Location = New System.Drawing.Point(-457, 185)
        Me.frSubProductos.Name = "frSubProductos"
        Me.frSubProductos.Size = New System.Drawing.Size(583, 479)
        Me.frSubProductos.TabIndex = 296
        Me.frSubProductos.Visible = False
        '
        'btnOcultarSubProd
        '
        Me.btnOcultarSubProd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOcultarSubProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOcultarSubProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOcultarSubProd.ForeColor = System.Drawing.Color.Black
        Me.btnOcultarSubProd.Image = CType(resources.GetObject("btnOcultarSubProd.Image"), System.Drawing.Image)
        Me.btnOcultarSubProd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOcultarSubProd.Location = New System.Drawing.Point(0, 422)
        Me.btnOcultarSubProd.Name = "btnOcultarSubProd"
        Me.btnOcultarSubProd.Size = New System.Drawing.Size(582, 56)
        Me.btnOcultarSubProd.TabIndex = 287
        Me.btnOcultarSubProd.Text = "Ocultar"
        Me.btnOcultarSubProd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOcultarSubProd.UseVisualStyleBackColor = True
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
        Me.PanelTactilSubProductos.NumFilasPanelInterno = 4
        Me.PanelTactilSubProductos.Size = New System.Drawing.Size(583, 421)
        Me.PanelTactilSubProductos.TabIndex = 286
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
        Me.btnConfirmarReserva.Text = "Reserva recibida"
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
        Me.btnNuevaReserva.Location = New System.Drawing.Point(826, 3)
        Me.btnNuevaReserva.Name = "btnNuevaReserva"
        Me.btnNuevaReserva.Size = New System.Drawing.Size(80, 55)
        Me.btnNuevaReserva.TabIndex = 289
        Me.btnNuevaReserva.Text = "Reserva"
        Me.btnNuevaReserva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNuevaReserva.UseVisualStyleBackColor = False
        '
        'lblCliTelefonico
        '
        Me.lblCliTelefonico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliTelefonico.Location = New System.Drawing.Point(590, 655)
        Me.lblCliTelefonico.Name = "lblCliTelefonico"
        Me.lblCliTelefonico.Size = New System.Drawing.Size(413, 16)
        Me.lblCliTelefonico.TabIndex = 294
        Me.lblCliTelefonico.Text = "Total"
        Me.lblCliTelefonico.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCliTelefonico.Visible = False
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
        Me.btnTablet.Location = New System.Drawing.Point(903, 3)
        Me.btnTablet.Name = "btnTablet"
        Me.btnTablet.Size = New System.Drawing.Size(105, 33)
        Me.btnTablet.TabIndex = 293
        Me.btnTablet.Text = "Tablet"
        Me.btnTablet.UseVisualStyleBackColor = False
        Me.btnTablet.Visible = False
        '
        'bt_VisorPedidos
        '
        Me.bt_VisorPedidos.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_VisorPedidos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_VisorPedidos.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_VisorPedidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_VisorPedidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_VisorPedidos.ForeColor = System.Drawing.Color.Black
        Me.bt_VisorPedidos.Image = CType(resources.GetObject("bt_VisorPedidos.Image"), System.Drawing.Image)
        Me.bt_VisorPedidos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_VisorPedidos.Location = New System.Drawing.Point(646, 672)
        Me.bt_VisorPedidos.Name = "bt_VisorPedidos"
        Me.bt_VisorPedidos.Size = New System.Drawing.Size(95, 55)
        Me.bt_VisorPedidos.TabIndex = 292
        Me.bt_VisorPedidos.Text = "Pedidos"
        Me.bt_VisorPedidos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_VisorPedidos.UseVisualStyleBackColor = False
        '
        'frSimbolo
        '
        Me.frSimbolo.Controls.Add(Me.lblSimbolo)
        Me.frSimbolo.Location = New System.Drawing.Point(765, 457)
        Me.frSimbolo.Name = "frSimbolo"
        Me.frSimbolo.Size = New System.Drawing.Size(34, 23)
        Me.frSimbolo.TabIndex = 291
        Me.frSimbolo.Tag = ""
        '
        'lblSimbolo
        '
        Me.lblSimbolo.AutoSize = True
        Me.lblSimbolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSimbolo.Location = New System.Drawing.Point(4, 4)
        Me.lblSimbolo.Name = "lblSimbolo"
        Me.lblSimbolo.Size = New System.Drawing.Size(28, 16)
        Me.lblSimbolo.TabIndex = 0
        Me.lblSimbolo.Text = "Eur"
        '
        'cmdOtro
        '
        Me.cmdOtro.BackColor = System.Drawing.Color.Silver
        Me.cmdOtro.FlatAppearance.BorderSize = 0
        Me.cmdOtro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOtro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOtro.Location = New System.Drawing.Point(849, 500)
        Me.cmdOtro.Name = "cmdOtro"
        Me.cmdOtro.Size = New System.Drawing.Size(55, 25)
        Me.cmdOtro.TabIndex = 290
        Me.cmdOtro.UseVisualStyleBackColor = False
        '
        'cmdBitcoin
        '
        Me.cmdBitcoin.FlatAppearance.BorderSize = 0
        Me.cmdBitcoin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBitcoin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBitcoin.Image = CType(resources.GetObject("cmdBitcoin.Image"), System.Drawing.Image)
        Me.cmdBitcoin.Location = New System.Drawing.Point(793, 499)
        Me.cmdBitcoin.Name = "cmdBitcoin"
        Me.cmdBitcoin.Size = New System.Drawing.Size(55, 25)
        Me.cmdBitcoin.TabIndex = 289
        Me.cmdBitcoin.UseVisualStyleBackColor = True
        Me.cmdBitcoin.Visible = False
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
        Me.btnPedidoTelefonico.Location = New System.Drawing.Point(747, 3)
        Me.btnPedidoTelefonico.Name = "btnPedidoTelefonico"
        Me.btnPedidoTelefonico.Size = New System.Drawing.Size(80, 55)
        Me.btnPedidoTelefonico.TabIndex = 288
        Me.btnPedidoTelefonico.Text = "Pedido"
        Me.btnPedidoTelefonico.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPedidoTelefonico.UseVisualStyleBackColor = False
        '
        'lbl_familia
        '
        Me.lbl_familia.BackColor = System.Drawing.Color.Transparent
        Me.lbl_familia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_familia.Location = New System.Drawing.Point(395, 151)
        Me.lbl_familia.Name = "lbl_familia"
        Me.lbl_familia.Size = New System.Drawing.Size(189, 14)
        Me.lbl_familia.TabIndex = 275
        Me.lbl_familia.Text = "Familia"
        Me.lbl_familia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_titulofamilias
        '
        Me.lb_titulofamilias.AutoSize = True
        Me.lb_titulofamilias.BackColor = System.Drawing.Color.Transparent
        Me.lb_titulofamilias.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_titulofamilias.Location = New System.Drawing.Point(1, 1)
        Me.lb_titulofamilias.Name = "lb_titulofamilias"
        Me.lb_titulofamilias.Size = New System.Drawing.Size(62, 14)
        Me.lb_titulofamilias.TabIndex = 243
        Me.lb_titulofamilias.Text = "Familia"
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
        Me.Paneltactil_productos.Location = New System.Drawing.Point(901, 685)
        Me.Paneltactil_productos.MovimientoActivado = True
        Me.Paneltactil_productos.MovimientoVisible = True
        Me.Paneltactil_productos.Name = "Paneltactil_productos"
        Me.Paneltactil_productos.NumColumnasPanelInterno = 7
        Me.Paneltactil_productos.NumFilasPanelInterno = 4
        Me.Paneltactil_productos.Size = New System.Drawing.Size(583, 479)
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
        Me.btnNroEnvios.Location = New System.Drawing.Point(458, 650)
        Me.btnNroEnvios.Name = "btnNroEnvios"
        Me.btnNroEnvios.Size = New System.Drawing.Size(65, 23)
        Me.btnNroEnvios.TabIndex = 284
        Me.btnNroEnvios.Text = "Envios"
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
        Me.btnJuntarCuentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJuntarCuentas.ForeColor = System.Drawing.Color.Black
        Me.btnJuntarCuentas.Image = CType(resources.GetObject("btnJuntarCuentas.Image"), System.Drawing.Image)
        Me.btnJuntarCuentas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnJuntarCuentas.Location = New System.Drawing.Point(92, 672)
        Me.btnJuntarCuentas.Name = "btnJuntarCuentas"
        Me.btnJuntarCuentas.Size = New System.Drawing.Size(95, 55)
        Me.btnJuntarCuentas.TabIndex = 283
        Me.btnJuntarCuentas.Text = "Unir Cuentas"
        Me.btnJuntarCuentas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnJuntarCuentas.UseVisualStyleBackColor = False
        '
        'lblCantidad
        '
        Me.lblCantidad.AutoSize = True
        Me.lblCantidad.BackColor = System.Drawing.Color.Transparent
        Me.lblCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidad.Location = New System.Drawing.Point(596, 410)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.Size = New System.Drawing.Size(0, 38)
        Me.lblCantidad.TabIndex = 282
        Me.lblCantidad.Visible = False
        '
        'panel_grid
        '
        Me.panel_grid.Controls.Add(Me.frModificandoCerrada)
        Me.panel_grid.Controls.Add(Me.Panel_datos_venta)
        Me.panel_grid.Controls.Add(Me.grid_Detalles)
        Me.panel_grid.Location = New System.Drawing.Point(587, 59)
        Me.panel_grid.Name = "panel_grid"
        Me.panel_grid.Size = New System.Drawing.Size(425, 390)
        Me.panel_grid.TabIndex = 281
        '
        'frModificandoCerrada
        '
        Me.frModificandoCerrada.Controls.Add(Me.Label18)
        Me.frModificandoCerrada.Location = New System.Drawing.Point(59, 365)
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
        Me.Label18.Location = New System.Drawing.Point(6, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label18.Size = New System.Drawing.Size(349, 18)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "Producto añadido posteriormente"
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
        Me.Panel_datos_venta.Size = New System.Drawing.Size(416, 47)
        Me.Panel_datos_venta.TabIndex = 263
        Me.Panel_datos_venta.Tag = ""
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
        Me.lblHoraIncio.Text = "Entrada"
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
        Me.LblNumFacturaInfo.Text = "Num"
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
        Me.lbl_salon.Text = "Salon"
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
        Me.lbl_Empleado.Text = "Empleado"
        '
        'lb_codigoempleado
        '
        Me.lb_codigoempleado.AutoSize = True
        Me.lb_codigoempleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_codigoempleado.Location = New System.Drawing.Point(382, 40)
        Me.lb_codigoempleado.Name = "lb_codigoempleado"
        Me.lb_codigoempleado.Size = New System.Drawing.Size(100, 13)
        Me.lb_codigoempleado.TabIndex = 276
        Me.lb_codigoempleado.Text = "codigo empleado"
        Me.lb_codigoempleado.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(335, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 274
        Me.Label3.Tag = ""
        Me.Label3.Text = "Empleado"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(276, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 269
        Me.Label8.Tag = ""
        Me.Label8.Text = "Factura"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(54, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 13)
        Me.Label7.TabIndex = 268
        Me.Label7.Tag = ""
        Me.Label7.Text = "Salon"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(206, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 267
        Me.Label6.Tag = ""
        Me.Label6.Text = "Llegada"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 266
        Me.Label2.Tag = ""
        Me.Label2.Text = "Mesa"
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
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grid_Detalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.unidades_item, Me.nombre_item, Me.descuento_item, Me.precio_unit_item, Me.impuesto_item, Me.Precio, Me.Primero, Me.Segundo, Me.Postre, Me.codigo_item, Me.nomempleado_item, Me.Num_Factura, Me.recargo_item, Me.ProductoDeMenu, Me.Menu_item, Me.CodMenu_item, Me.servido, Me.tipoimpuesto_item, Me.codempleado_item, Me.codfamilia_item, Me.indice_item, Me.CodProducto, Me.orden, Me.ZonaImpresion})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles.DefaultCellStyle = DataGridViewCellStyle14
        Me.grid_Detalles.EnableHeadersVisualStyles = False
        Me.grid_Detalles.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles.Location = New System.Drawing.Point(0, 48)
        Me.grid_Detalles.MultiSelect = False
        Me.grid_Detalles.Name = "grid_Detalles"
        Me.grid_Detalles.ReadOnly = True
        Me.grid_Detalles.RowHeadersVisible = False
        Me.grid_Detalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles.Size = New System.Drawing.Size(417, 342)
        Me.grid_Detalles.TabIndex = 276
        Me.grid_Detalles.Tag = ""
        '
        'unidades_item
        '
        Me.unidades_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.unidades_item.DataPropertyName = "unidades_item"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.unidades_item.DefaultCellStyle = DataGridViewCellStyle15
        Me.unidades_item.FillWeight = 25.0!
        Me.unidades_item.HeaderText = "Ud"
        Me.unidades_item.Name = "Unidades"
        Me.unidades_item.ReadOnly = True
        '
        'nombre_item
        '
        Me.nombre_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item.DataPropertyName = "nombre_item"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.nombre_item.DefaultCellStyle = DataGridViewCellStyle16
        Me.nombre_item.FillWeight = 120.0!
        Me.nombre_item.HeaderText = "nombre_item"
        Me.nombre_item.Name = "Nombre"
        Me.nombre_item.ReadOnly = True
        '
        'descuento_item
        '
        Me.descuento_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descuento_item.DataPropertyName = "descuento_item"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.Format = "0.00"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.descuento_item.DefaultCellStyle = DataGridViewCellStyle17
        Me.descuento_item.FillWeight = 25.0!
        Me.descuento_item.HeaderText = "Dto"
        Me.descuento_item.Name = "DTO"
        Me.descuento_item.ReadOnly = True
        Me.descuento_item.Visible = False
        '
        'precio_unit_item
        '
        Me.precio_unit_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_unit_item.DataPropertyName = "precio_unit_item"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        DataGridViewCellStyle18.Format = "0.00"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.precio_unit_item.DefaultCellStyle = DataGridViewCellStyle18
        Me.precio_unit_item.FillWeight = 50.0!
        Me.precio_unit_item.HeaderText = "Precio"
        Me.precio_unit_item.Name = "Precio_Unit"
        Me.precio_unit_item.ReadOnly = True
        '
        'impuesto_item
        '
        Me.impuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.impuesto_item.DataPropertyName = "impuesto_item"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.impuesto_item.DefaultCellStyle = DataGridViewCellStyle19
        Me.impuesto_item.FillWeight = 30.0!
        Me.impuesto_item.HeaderText = "Impto"
        Me.impuesto_item.Name = "Impuesto_unit"
        Me.impuesto_item.ReadOnly = True
        Me.impuesto_item.Visible = False
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        DataGridViewCellStyle20.Format = "0.00"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle20
        Me.Precio.FillWeight = 45.0!
        Me.Precio.HeaderText = "Total"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Primero
        '
        Me.Primero.DataPropertyName = "Primero"
        Me.Primero.HeaderText = "Primero"
        Me.Primero.Name = "Primero"
        Me.Primero.ReadOnly = True
        Me.Primero.Visible = False
        '
        'Segundo
        '
        Me.Segundo.DataPropertyName = "Segundo"
        Me.Segundo.HeaderText = "Segundo"
        Me.Segundo.Name = "Segundo"
        Me.Segundo.ReadOnly = True
        Me.Segundo.Visible = False
        '
        'Postre
        '
        Me.Postre.DataPropertyName = "Postre"
        Me.Postre.HeaderText = "Postre"
        Me.Postre.Name = "Postre"
        Me.Postre.ReadOnly = True
        Me.Postre.Visible = False
        '
        'codigo_item
        '
        Me.codigo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codigo_item.DataPropertyName = "codigo_item"
        Me.codigo_item.HeaderText = "codigo_item"
        Me.codigo_item.Name = "codigo_item"
        Me.codigo_item.ReadOnly = True
        Me.codigo_item.Visible = False
        '
        'nomempleado_item
        '
        Me.nomempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomempleado_item.DataPropertyName = "Nombre"
        Me.nomempleado_item.HeaderText = "Empleado"
        Me.nomempleado_item.Name = "nomempleado_item"
        Me.nomempleado_item.ReadOnly = True
        Me.nomempleado_item.Visible = False
        '
        'Num_Factura
        '
        Me.Num_Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Num_Factura.DataPropertyName = "Num_Documento"
        Me.Num_Factura.HeaderText = "Num_Factura"
        Me.Num_Factura.Name = "Num_Factura"
        Me.Num_Factura.ReadOnly = True
        Me.Num_Factura.Visible = False
        '
        'recargo_item
        '
        Me.recargo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.recargo_item.DataPropertyName = "recargo_item"
        Me.recargo_item.HeaderText = "recargo_item"
        Me.recargo_item.Name = "recargo_item"
        Me.recargo_item.ReadOnly = True
        Me.recargo_item.Visible = False
        '
        'ProductoDeMenu
        '
        Me.ProductoDeMenu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductoDeMenu.DataPropertyName = "ProductoDeMenu"
        Me.ProductoDeMenu.HeaderText = "Combinado"
        Me.ProductoDeMenu.Name = "ProductoDeMenu"
        Me.ProductoDeMenu.ReadOnly = True
        Me.ProductoDeMenu.Visible = False
        '
        'Menu_item
        '
        Me.Menu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Menu_item.DataPropertyName = "Menu_item"
        Me.Menu_item.HeaderText = "Menu"
        Me.Menu_item.Name = "Menu_item"
        Me.Menu_item.ReadOnly = True
        Me.Menu_item.Visible = False
        '
        'CodMenu_item
        '
        Me.CodMenu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CodMenu_item.DataPropertyName = "CodMenu_item"
        Me.CodMenu_item.HeaderText = "CodMenu"
        Me.CodMenu_item.Name = "CodMenu_item"
        Me.CodMenu_item.ReadOnly = True
        Me.CodMenu_item.Visible = False
        '
        'servido
        '
        Me.servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.servido.DataPropertyName = "servido"
        Me.servido.HeaderText = "Servido"
        Me.servido.Name = "servido"
        Me.servido.ReadOnly = True
        Me.servido.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.servido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.servido.Visible = False
        '
        'tipoimpuesto_item
        '
        Me.tipoimpuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipoimpuesto_item.DataPropertyName = "tipoimpuesto_item"
        Me.tipoimpuesto_item.HeaderText = "Iva"
        Me.tipoimpuesto_item.Name = "tipoimpuesto_item"
        Me.tipoimpuesto_item.ReadOnly = True
        Me.tipoimpuesto_item.Visible = False
        '
        'codempleado_item
        '
        Me.codempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codempleado_item.DataPropertyName = "codempleado_item"
        Me.codempleado_item.HeaderText = "Codigo"
        Me.codempleado_item.Name = "codempleado_item"
        Me.codempleado_item.ReadOnly = True
        Me.codempleado_item.Visible = False
        '
        'codfamilia_item
        '
        Me.codfamilia_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codfamilia_item.DataPropertyName = "codfamilia_item"
        Me.codfamilia_item.HeaderText = "codfamilia_item"
        Me.codfamilia_item.Name = "codfamilia_item"
        Me.codfamilia_item.ReadOnly = True
        Me.codfamilia_item.Visible = False
        '
        'indice_item
        '
        Me.indice_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.indice_item.DataPropertyName = "indice_item"
        Me.indice_item.HeaderText = "indice_item"
        Me.indice_item.Name = "indice_item"
        Me.indice_item.ReadOnly = True
        Me.indice_item.Visible = False
        '
        'CodProducto
        '
        Me.CodProducto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.CodProducto.DefaultCellStyle = DataGridViewCellStyle21
        Me.CodProducto.FillWeight = 45.0!
        Me.CodProducto.HeaderText = "CodProd"
        Me.CodProducto.Name = "CodProducto"
        Me.CodProducto.ReadOnly = True
        Me.CodProducto.Visible = False
        '
        'orden
        '
        Me.orden.DataPropertyName = "orden"
        Me.orden.HeaderText = "Tipo"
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
        'btnVerSalones
        '
        Me.btnVerSalones.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnVerSalones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerSalones.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnVerSalones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerSalones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerSalones.ForeColor = System.Drawing.Color.Black
        Me.btnVerSalones.Image = CType(resources.GetObject("btnVerSalones.Image"), System.Drawing.Image)
        Me.btnVerSalones.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVerSalones.Location = New System.Drawing.Point(589, 3)
        Me.btnVerSalones.Name = "btnVerSalones"
        Me.btnVerSalones.Size = New System.Drawing.Size(80, 55)
        Me.btnVerSalones.TabIndex = 278
        Me.btnVerSalones.Text = "Salones"
        Me.btnVerSalones.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.btnVerEmpleados.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVerEmpleados.Location = New System.Drawing.Point(668, 3)
        Me.btnVerEmpleados.Name = "btnVerEmpleados"
        Me.btnVerEmpleados.Size = New System.Drawing.Size(80, 55)
        Me.btnVerEmpleados.TabIndex = 279
        Me.btnVerEmpleados.Text = "Empleados"
        Me.btnVerEmpleados.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVerEmpleados.UseVisualStyleBackColor = False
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
        Me.lblNomProd.Text = "Familia"
        Me.lblNomProd.Visible = False
        '
        'Paneles_menu
        '
        Me.Paneles_menu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Paneles_menu.Controls.Add(Me.PanelTactiltercerplato)
        Me.Paneles_menu.Controls.Add(Me.PanelTactilsegundoplato)
        Me.Paneles_menu.Controls.Add(Me.PanelTactilprimerplato)
        Me.Paneles_menu.Controls.Add(Me.Label31)
        Me.Paneles_menu.Controls.Add(Me.Label29)
        Me.Paneles_menu.Controls.Add(Me.Lb_sito3)
        Me.Paneles_menu.Controls.Add(Me.Label30)
        Me.Paneles_menu.Controls.Add(Me.lb_sto2)
        Me.Paneles_menu.Controls.Add(Me.lb_sto1)
        Me.Paneles_menu.Location = New System.Drawing.Point(3, 168)
        Me.Paneles_menu.Name = "Paneles_menu"
        Me.Paneles_menu.Size = New System.Drawing.Size(583, 479)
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
        Me.PanelTactiltercerplato.Location = New System.Drawing.Point(3, 337)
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
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(5, 320)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(132, 13)
        Me.Label31.TabIndex = 257
        Me.Label31.Text = "Complementos  (Max. 14)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(6, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, 13)
        Me.Label29.TabIndex = 255
        Me.Label29.Text = "Primeros  (Ult. 14)"
        '
        'Lb_sito3
        '
        Me.Lb_sito3.AutoSize = True
        Me.Lb_sito3.Location = New System.Drawing.Point(5, 336)
        Me.Lb_sito3.Name = "Lb_sito3"
        Me.Lb_sito3.Size = New System.Drawing.Size(112, 13)
        Me.Lb_sito3.TabIndex = 251
        Me.Lb_sito3.Text = "No hay productos."
        Me.Lb_sito3.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 157)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(113, 13)
        Me.Label30.TabIndex = 256
        Me.Label30.Text = "Segundos  (Ult. 14)"
        '
        'lb_sto2
        '
        Me.lb_sto2.AutoSize = True
        Me.lb_sto2.Location = New System.Drawing.Point(8, 168)
        Me.lb_sto2.Name = "lb_sto2"
        Me.lb_sto2.Size = New System.Drawing.Size(112, 13)
        Me.lb_sto2.TabIndex = 250
        Me.lb_sto2.Text = "No hay productos."
        Me.lb_sto2.Visible = False
        '
        'lb_sto1
        '
        Me.lb_sto1.AutoSize = True
        Me.lb_sto1.Location = New System.Drawing.Point(5, 9)
        Me.lb_sto1.Name = "lb_sto1"
        Me.lb_sto1.Size = New System.Drawing.Size(112, 13)
        Me.lb_sto1.TabIndex = 249
        Me.lb_sto1.Text = "No hay productos."
        Me.lb_sto1.Visible = False
        '
        'sto_panelproductos
        '
        Me.sto_panelproductos.AutoSize = True
        Me.sto_panelproductos.Location = New System.Drawing.Point(3, 168)
        Me.sto_panelproductos.Name = "sto_panelproductos"
        Me.sto_panelproductos.Size = New System.Drawing.Size(123, 13)
        Me.sto_panelproductos.TabIndex = 273
        Me.sto_panelproductos.Text = "sto_panelproductos"
        Me.sto_panelproductos.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(140, 650)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 16)
        Me.PictureBox2.TabIndex = 272
        Me.PictureBox2.TabStop = False
        '
        'txt_codigobarras
        '
        Me.txt_codigobarras.Location = New System.Drawing.Point(173, 649)
        Me.txt_codigobarras.Name = "txt_codigobarras"
        Me.txt_codigobarras.Size = New System.Drawing.Size(223, 20)
        Me.txt_codigobarras.TabIndex = 271
        '
        'PicBuscarProd
        '
        Me.PicBuscarProd.Image = CType(resources.GetObject("PicBuscarProd.Image"), System.Drawing.Image)
        Me.PicBuscarProd.Location = New System.Drawing.Point(402, 648)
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
        Me.bt_ce.Location = New System.Drawing.Point(754, 541)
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
        Me.bt_0.Location = New System.Drawing.Point(754, 596)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.Size = New System.Drawing.Size(56, 56)
        Me.bt_0.TabIndex = 261
        Me.bt_0.Tag = "0"
        Me.bt_0.UseVisualStyleBackColor = True
        Me.bt_0.Visible = False
        '
        'bt_7
        '
        Me.bt_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_7.Image = CType(resources.GetObject("bt_7.Image"), System.Drawing.Image)
        Me.bt_7.Location = New System.Drawing.Point(589, 486)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.Size = New System.Drawing.Size(56, 56)
        Me.bt_7.TabIndex = 260
        Me.bt_7.Tag = "7"
        Me.bt_7.UseVisualStyleBackColor = True
        '
        'bt_3
        '
        Me.bt_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_3.Image = CType(resources.GetObject("bt_3.Image"), System.Drawing.Image)
        Me.bt_3.Location = New System.Drawing.Point(699, 596)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.Size = New System.Drawing.Size(56, 56)
        Me.bt_3.TabIndex = 259
        Me.bt_3.Tag = "3"
        Me.bt_3.UseVisualStyleBackColor = True
        '
        'bt_2
        '
        Me.bt_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_2.Image = CType(resources.GetObject("bt_2.Image"), System.Drawing.Image)
        Me.bt_2.Location = New System.Drawing.Point(644, 596)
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
        Me.bt_1.Location = New System.Drawing.Point(589, 596)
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
        Me.bt_4.Location = New System.Drawing.Point(589, 541)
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
        Me.bt_5.Location = New System.Drawing.Point(644, 541)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.Size = New System.Drawing.Size(56, 56)
        Me.bt_5.TabIndex = 255
        Me.bt_5.Tag = "5"
        Me.bt_5.UseVisualStyleBackColor = True
        '
        'bt_6
        '
        Me.bt_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_6.Image = CType(resources.GetObject("bt_6.Image"), System.Drawing.Image)
        Me.bt_6.Location = New System.Drawing.Point(699, 541)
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
        Me.bt_9.Location = New System.Drawing.Point(699, 486)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.Size = New System.Drawing.Size(56, 56)
        Me.bt_9.TabIndex = 253
        Me.bt_9.Tag = "9"
        Me.bt_9.UseVisualStyleBackColor = True
        '
        'bt_8
        '
        Me.bt_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_8.Image = CType(resources.GetObject("bt_8.Image"), System.Drawing.Image)
        Me.bt_8.Location = New System.Drawing.Point(644, 486)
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
        Me.cmdDolar.Location = New System.Drawing.Point(954, 500)
        Me.cmdDolar.Name = "cmdDolar"
        Me.cmdDolar.Size = New System.Drawing.Size(52, 25)
        Me.cmdDolar.TabIndex = 251
        Me.cmdDolar.UseVisualStyleBackColor = True
        '
        'cmdEuro
        '
        Me.cmdEuro.FlatAppearance.BorderSize = 0
        Me.cmdEuro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEuro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEuro.Image = CType(resources.GetObject("cmdEuro.Image"), System.Drawing.Image)
        Me.cmdEuro.Location = New System.Drawing.Point(903, 500)
        Me.cmdEuro.Name = "cmdEuro"
        Me.cmdEuro.Size = New System.Drawing.Size(55, 25)
        Me.cmdEuro.TabIndex = 250
        Me.cmdEuro.UseVisualStyleBackColor = True
        '
        'lb_total
        '
        Me.lb_total.AutoSize = True
        Me.lb_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_total.Location = New System.Drawing.Point(717, 460)
        Me.lb_total.Name = "lb_total"
        Me.lb_total.Size = New System.Drawing.Size(44, 16)
        Me.lb_total.TabIndex = 248
        Me.lb_total.Text = "Total"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 14)
        Me.Label1.TabIndex = 246
        Me.Label1.Text = "Producto."
        '
        'bt_opciones
        '
        Me.bt_opciones.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_opciones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_opciones.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_opciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_opciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_opciones.ForeColor = System.Drawing.Color.Black
        Me.bt_opciones.Image = CType(resources.GetObject("bt_opciones.Image"), System.Drawing.Image)
        Me.bt_opciones.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_opciones.Location = New System.Drawing.Point(557, 672)
        Me.bt_opciones.Name = "bt_opciones"
        Me.bt_opciones.Size = New System.Drawing.Size(90, 55)
        Me.bt_opciones.TabIndex = 241
        Me.bt_opciones.Text = "Menu"
        Me.bt_opciones.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_opciones.UseVisualStyleBackColor = False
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
        Me.bt_cobrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_cobrar.Location = New System.Drawing.Point(866, 545)
        Me.bt_cobrar.Name = "bt_cobrar"
        Me.bt_cobrar.Size = New System.Drawing.Size(137, 95)
        Me.bt_cobrar.TabIndex = 240
        Me.bt_cobrar.Text = "Cobrar"
        Me.bt_cobrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cobrar.UseVisualStyleBackColor = False
        '
        'bt_cajetin
        '
        Me.bt_cajetin.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_cajetin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cajetin.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_cajetin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cajetin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cajetin.ForeColor = System.Drawing.Color.Black
        Me.bt_cajetin.Image = CType(resources.GetObject("bt_cajetin.Image"), System.Drawing.Image)
        Me.bt_cajetin.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_cajetin.Location = New System.Drawing.Point(369, 672)
        Me.bt_cajetin.Name = "bt_cajetin"
        Me.bt_cajetin.Size = New System.Drawing.Size(90, 55)
        Me.bt_cajetin.TabIndex = 239
        Me.bt_cajetin.Text = "Cajetin"
        Me.bt_cajetin.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_cajetin.UseVisualStyleBackColor = False
        '
        'bt_preticket
        '
        Me.bt_preticket.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_preticket.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_preticket.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_preticket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_preticket.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_preticket.ForeColor = System.Drawing.Color.Black
        Me.bt_preticket.Image = CType(resources.GetObject("bt_preticket.Image"), System.Drawing.Image)
        Me.bt_preticket.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_preticket.Location = New System.Drawing.Point(280, 672)
        Me.bt_preticket.Name = "bt_preticket"
        Me.bt_preticket.Size = New System.Drawing.Size(90, 55)
        Me.bt_preticket.TabIndex = 238
        Me.bt_preticket.Text = "Preticket"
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
        Me.bt_salir_caja.Location = New System.Drawing.Point(868, 672)
        Me.bt_salir_caja.Name = "bt_salir_caja"
        Me.bt_salir_caja.Size = New System.Drawing.Size(138, 55)
        Me.bt_salir_caja.TabIndex = 236
        Me.bt_salir_caja.Text = "Salir"
        Me.bt_salir_caja.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir_caja.UseVisualStyleBackColor = True
        '
        'bt_enviarcocina
        '
        Me.bt_enviarcocina.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_enviarcocina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_enviarcocina.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_enviarcocina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_enviarcocina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_enviarcocina.ForeColor = System.Drawing.Color.Black
        Me.bt_enviarcocina.Image = CType(resources.GetObject("bt_enviarcocina.Image"), System.Drawing.Image)
        Me.bt_enviarcocina.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_enviarcocina.Location = New System.Drawing.Point(458, 672)
        Me.bt_enviarcocina.Name = "bt_enviarcocina"
        Me.bt_enviarcocina.Size = New System.Drawing.Size(100, 55)
        Me.bt_enviarcocina.TabIndex = 240
        Me.bt_enviarcocina.Text = "Cocinar"
        Me.bt_enviarcocina.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_enviarcocina.UseVisualStyleBackColor = False
        '
        'bt_borrarventa
        '
        Me.bt_borrarventa.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_borrarventa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_borrarventa.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_borrarventa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_borrarventa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_borrarventa.ForeColor = System.Drawing.Color.Black
        Me.bt_borrarventa.Image = CType(resources.GetObject("bt_borrarventa.Image"), System.Drawing.Image)
        Me.bt_borrarventa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_borrarventa.Location = New System.Drawing.Point(3, 672)
        Me.bt_borrarventa.Name = "bt_borrarventa"
        Me.bt_borrarventa.Size = New System.Drawing.Size(90, 55)
        Me.bt_borrarventa.TabIndex = 236
        Me.bt_borrarventa.Text = "Borrar"
        Me.bt_borrarventa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_borrarventa.UseVisualStyleBackColor = False
        '
        'bt_obspedido
        '
        Me.bt_obspedido.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_obspedido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_obspedido.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_obspedido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_obspedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_obspedido.ForeColor = System.Drawing.Color.Black
        Me.bt_obspedido.Image = CType(resources.GetObject("bt_obspedido.Image"), System.Drawing.Image)
        Me.bt_obspedido.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_obspedido.Location = New System.Drawing.Point(186, 672)
        Me.bt_obspedido.Name = "bt_obspedido"
        Me.bt_obspedido.Size = New System.Drawing.Size(95, 55)
        Me.bt_obspedido.TabIndex = 237
        Me.bt_obspedido.Text = "Comentario"
        Me.bt_obspedido.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_obspedido.UseVisualStyleBackColor = False
        '
        'paneltactil_familias
        '
        Me.paneltactil_familias.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.paneltactil_familias.ColorActivado = True
        Me.paneltactil_familias.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.paneltactil_familias.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.paneltactil_familias.ColorVisible = True
        Me.paneltactil_familias.FlechaDerVisible = True
        Me.paneltactil_familias.FlechaIzqVisible = True
        Me.paneltactil_familias.Location = New System.Drawing.Point(3, 14)
        Me.paneltactil_familias.MovimientoActivado = True
        Me.paneltactil_familias.MovimientoVisible = True
        Me.paneltactil_familias.Name = "paneltactil_familias"
        Me.paneltactil_familias.NumColumnasPanelInterno = 7
        Me.paneltactil_familias.NumFilasPanelInterno = 1
        Me.paneltactil_familias.Size = New System.Drawing.Size(583, 135)
        Me.paneltactil_familias.TabIndex = 244
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Location = New System.Drawing.Point(2, 167)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(585, 481)
        Me.Panel1.TabIndex = 286
        Me.Panel1.Tag = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtTotalBitcoin)
        Me.Panel2.Controls.Add(Me.txt_totalventa)
        Me.Panel2.Location = New System.Drawing.Point(801, 450)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(206, 49)
        Me.Panel2.TabIndex = 287
        '
        'txtTotalBitcoin
        '
        Me.txtTotalBitcoin.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.txtTotalBitcoin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotalBitcoin.Enabled = False
        Me.txtTotalBitcoin.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalBitcoin.Location = New System.Drawing.Point(5, 5)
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
        Me.txt_totalventa.Location = New System.Drawing.Point(2, 2)
        Me.txt_totalventa.Name = "txt_totalventa"
        Me.txt_totalventa.Size = New System.Drawing.Size(198, 43)
        Me.txt_totalventa.TabIndex = 249
        Me.txt_totalventa.Tag = ""
        Me.txt_totalventa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panel_salones
        '
        Me.panel_salones.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panel_salones.Controls.Add(Me.panelfondoSalones)
        Me.panel_salones.Controls.Add(Me.Panel3)
        Me.panel_salones.Location = New System.Drawing.Point(-381, 14)
        Me.panel_salones.Name = "panel_salones"
        Me.panel_salones.Size = New System.Drawing.Size(1008, 729)
        Me.panel_salones.TabIndex = 275
        Me.panel_salones.Visible = False
        '
        'panelfondoSalones
        '
        Me.panelfondoSalones.BackColor = System.Drawing.Color.White
        Me.panelfondoSalones.Controls.Add(Me.PanelSuelo)
        Me.panelfondoSalones.Controls.Add(Me.frLeyendaPruebaSalon)
        Me.panelfondoSalones.Controls.Add(Me.btnMostrarTodos)
        Me.panelfondoSalones.Controls.Add(Me.lblFecha)
        Me.panelfondoSalones.Controls.Add(Me.cmdDiaMas)
        Me.panelfondoSalones.Controls.Add(Me.cmdDiaMenos)
        Me.panelfondoSalones.Controls.Add(Me.btnNuevoCliente)
        Me.panelfondoSalones.Controls.Add(Me.lblDiseñoPanel)
        Me.panelfondoSalones.Controls.Add(Me.PanelTactilMesas)
        Me.panelfondoSalones.Controls.Add(Me.lblNomSalon)
        Me.panelfondoSalones.Controls.Add(Me.btnAyudaModoCaja)
        Me.panelfondoSalones.Controls.Add(Me.btnMostarDiseñoSalon)
        Me.panelfondoSalones.Controls.Add(Me.btnMostrarDiseñoPanel)
        Me.panelfondoSalones.Controls.Add(Me.btnMostrarModoCaja)
        Me.panelfondoSalones.Location = New System.Drawing.Point(2, 3)
        Me.panelfondoSalones.Name = "panelfondoSalones"
        Me.panelfondoSalones.Size = New System.Drawing.Size(1000, 628)
        Me.panelfondoSalones.TabIndex = 259
        Me.panelfondoSalones.Tag = ""
        '
        'PanelSuelo
        '
        Me.PanelSuelo.Location = New System.Drawing.Point(9, 45)
        Me.PanelSuelo.Name = "PanelSuelo"
        Me.PanelSuelo.Size = New System.Drawing.Size(893, 442)
        Me.PanelSuelo.TabIndex = 264
        '
        'frLeyendaPruebaSalon
        '
        Me.frLeyendaPruebaSalon.BackColor = System.Drawing.Color.Transparent
        Me.frLeyendaPruebaSalon.Controls.Add(Me.lblTituloDiseñoPrueba)
        Me.frLeyendaPruebaSalon.Controls.Add(Me.lblLeyendaSalonPrueba)
        Me.frLeyendaPruebaSalon.Location = New System.Drawing.Point(174, 524)
        Me.frLeyendaPruebaSalon.Name = "frLeyendaPruebaSalon"
        Me.frLeyendaPruebaSalon.Size = New System.Drawing.Size(808, 102)
        Me.frLeyendaPruebaSalon.TabIndex = 1
        Me.frLeyendaPruebaSalon.Tag = ""
        Me.frLeyendaPruebaSalon.Visible = False
        '
        'lblTituloDiseñoPrueba
        '
        Me.lblTituloDiseñoPrueba.AutoSize = True
        Me.lblTituloDiseñoPrueba.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTituloDiseñoPrueba.Location = New System.Drawing.Point(3, 8)
        Me.lblTituloDiseñoPrueba.Name = "lblTituloDiseñoPrueba"
        Me.lblTituloDiseñoPrueba.Size = New System.Drawing.Size(452, 38)
        Me.lblTituloDiseñoPrueba.TabIndex = 0
        Me.lblTituloDiseñoPrueba.Text = "El diseño no está actualizado"
        '
        'lblLeyendaSalonPrueba
        '
        Me.lblLeyendaSalonPrueba.AutoSize = True
        Me.lblLeyendaSalonPrueba.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeyendaSalonPrueba.Location = New System.Drawing.Point(5, 50)
        Me.lblLeyendaSalonPrueba.Name = "lblLeyendaSalonPrueba"
        Me.lblLeyendaSalonPrueba.Size = New System.Drawing.Size(746, 25)
        Me.lblLeyendaSalonPrueba.TabIndex = 0
        Me.lblLeyendaSalonPrueba.Text = "Antes de utilizar Lanritro Salones hay que volver a diseñar Pulsando el boton > Di" & _
    "señar"
        '
        'btnMostrarTodos
        '
        Me.btnMostrarTodos.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnMostrarTodos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMostrarTodos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnMostrarTodos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMostrarTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostrarTodos.ForeColor = System.Drawing.Color.Black
        Me.btnMostrarTodos.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnMostrarTodos.Location = New System.Drawing.Point(656, 600)
        Me.btnMostrarTodos.Name = "btnMostrarTodos"
        Me.btnMostrarTodos.Size = New System.Drawing.Size(338, 23)
        Me.btnMostrarTodos.TabIndex = 263
        Me.btnMostrarTodos.Tag = ""
        Me.btnMostrarTodos.Text = "Mostrar todos los salones de el local"
        Me.btnMostrarTodos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMostrarTodos.UseVisualStyleBackColor = False
        Me.btnMostrarTodos.Visible = False
        '
        'lblFecha
        '
        Me.lblFecha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblFecha.Location = New System.Drawing.Point(712, 575)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.ReadOnly = True
        Me.lblFecha.Size = New System.Drawing.Size(224, 19)
        Me.lblFecha.TabIndex = 262
        Me.lblFecha.Text = "Lun 21 de dic."
        Me.lblFecha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblFecha.Visible = False
        '
        'cmdDiaMas
        '
        Me.cmdDiaMas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdDiaMas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDiaMas.Image = CType(resources.GetObject("cmdDiaMas.Image"), System.Drawing.Image)
        Me.cmdDiaMas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDiaMas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDiaMas.Location = New System.Drawing.Point(942, 570)
        Me.cmdDiaMas.Name = "cmdDiaMas"
        Me.cmdDiaMas.Size = New System.Drawing.Size(52, 28)
        Me.cmdDiaMas.TabIndex = 261
        Me.cmdDiaMas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDiaMas.UseVisualStyleBackColor = False
        Me.cmdDiaMas.Visible = False
        '
        'cmdDiaMenos
        '
        Me.cmdDiaMenos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdDiaMenos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDiaMenos.Image = CType(resources.GetObject("cmdDiaMenos.Image"), System.Drawing.Image)
        Me.cmdDiaMenos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDiaMenos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDiaMenos.Location = New System.Drawing.Point(656, 570)
        Me.cmdDiaMenos.Name = "cmdDiaMenos"
        Me.cmdDiaMenos.Size = New System.Drawing.Size(52, 28)
        Me.cmdDiaMenos.TabIndex = 260
        Me.cmdDiaMenos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDiaMenos.UseVisualStyleBackColor = False
        Me.cmdDiaMenos.Visible = False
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
        Me.btnNuevoCliente.Location = New System.Drawing.Point(341, 570)
        Me.btnNuevoCliente.Name = "btnNuevoCliente"
        Me.btnNuevoCliente.Size = New System.Drawing.Size(309, 53)
        Me.btnNuevoCliente.TabIndex = 259
        Me.btnNuevoCliente.Tag = ""
        Me.btnNuevoCliente.Text = "Nuevo Cliente"
        Me.btnNuevoCliente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNuevoCliente.UseVisualStyleBackColor = False
        Me.btnNuevoCliente.Visible = False
        '
        'lblDiseñoPanel
        '
        Me.lblDiseñoPanel.AutoSize = True
        Me.lblDiseñoPanel.Location = New System.Drawing.Point(72, 0)
        Me.lblDiseñoPanel.Name = "lblDiseñoPanel"
        Me.lblDiseñoPanel.Size = New System.Drawing.Size(40, 13)
        Me.lblDiseñoPanel.TabIndex = 249
        Me.lblDiseñoPanel.Text = "Diseñar"
        Me.lblDiseñoPanel.Visible = False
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
        Me.PanelTactilMesas.Location = New System.Drawing.Point(2, 27)
        Me.PanelTactilMesas.MovimientoActivado = True
        Me.PanelTactilMesas.MovimientoVisible = True
        Me.PanelTactilMesas.Name = "PanelTactilMesas"
        Me.PanelTactilMesas.NumColumnasPanelInterno = 7
        Me.PanelTactilMesas.NumFilasPanelInterno = 4
        Me.PanelTactilMesas.Size = New System.Drawing.Size(994, 595)
        Me.PanelTactilMesas.TabIndex = 247
        '
        'lblNomSalon
        '
        Me.lblNomSalon.AutoSize = True
        Me.lblNomSalon.BackColor = System.Drawing.Color.Transparent
        Me.lblNomSalon.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomSalon.Location = New System.Drawing.Point(10, 2)
        Me.lblNomSalon.Name = "lblNomSalon"
        Me.lblNomSalon.Size = New System.Drawing.Size(84, 25)
        Me.lblNomSalon.TabIndex = 248
        Me.lblNomSalon.Text = "Interior"
        '
        'btnAyudaModoCaja
        '
        Me.btnAyudaModoCaja.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnAyudaModoCaja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAyudaModoCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAyudaModoCaja.Image = CType(resources.GetObject("btnAyudaModoCaja.Image"), System.Drawing.Image)
        Me.btnAyudaModoCaja.Location = New System.Drawing.Point(901, 5)
        Me.btnAyudaModoCaja.Name = "btnAyudaModoCaja"
        Me.btnAyudaModoCaja.Size = New System.Drawing.Size(93, 23)
        Me.btnAyudaModoCaja.TabIndex = 267
        Me.btnAyudaModoCaja.UseVisualStyleBackColor = True
        '
        'btnMostarDiseñoSalon
        '
        Me.btnMostarDiseñoSalon.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnMostarDiseñoSalon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMostarDiseñoSalon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostarDiseñoSalon.Location = New System.Drawing.Point(458, 5)
        Me.btnMostarDiseñoSalon.Name = "btnMostarDiseñoSalon"
        Me.btnMostarDiseñoSalon.Size = New System.Drawing.Size(141, 23)
        Me.btnMostarDiseñoSalon.TabIndex = 265
        Me.btnMostarDiseñoSalon.Text = "Mostrar Diseño Salon"
        Me.btnMostarDiseñoSalon.UseVisualStyleBackColor = True
        '
        'btnMostrarDiseñoPanel
        '
        Me.btnMostrarDiseñoPanel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnMostrarDiseñoPanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMostrarDiseñoPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostrarDiseñoPanel.Location = New System.Drawing.Point(605, 5)
        Me.btnMostrarDiseñoPanel.Name = "btnMostrarDiseñoPanel"
        Me.btnMostrarDiseñoPanel.Size = New System.Drawing.Size(141, 23)
        Me.btnMostrarDiseñoPanel.TabIndex = 251
        Me.btnMostrarDiseñoPanel.Text = "Mostrar Diseño Panel"
        Me.btnMostrarDiseñoPanel.UseVisualStyleBackColor = True
        '
        'btnMostrarModoCaja
        '
        Me.btnMostrarModoCaja.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnMostrarModoCaja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMostrarModoCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostrarModoCaja.Location = New System.Drawing.Point(752, 5)
        Me.btnMostrarModoCaja.Name = "btnMostrarModoCaja"
        Me.btnMostrarModoCaja.Size = New System.Drawing.Size(141, 23)
        Me.btnMostrarModoCaja.TabIndex = 266
        Me.btnMostrarModoCaja.Text = "Mostrar Modo Caja"
        Me.btnMostrarModoCaja.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.bt_opciones_2)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.lb_nombresalon)
        Me.Panel3.Controls.Add(Me.bt_utilizarsalones)
        Me.Panel3.Controls.Add(Me.bt_salir_salones)
        Me.Panel3.Controls.Add(Me.Panel_tactil_salones)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.btnOcupada)
        Me.Panel3.Controls.Add(Me.btnReservada)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.btnLibre)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.btnOtroTerm)
        Me.Panel3.Location = New System.Drawing.Point(2, 631)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1000, 100)
        Me.Panel3.TabIndex = 274
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(702, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(95, 70)
        Me.Button1.TabIndex = 295
        Me.Button1.Text = "Pedidos"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'bt_opciones_2
        '
        Me.bt_opciones_2.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_opciones_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_opciones_2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_opciones_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_opciones_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_opciones_2.ForeColor = System.Drawing.Color.Black
        Me.bt_opciones_2.Image = CType(resources.GetObject("bt_opciones_2.Image"), System.Drawing.Image)
        Me.bt_opciones_2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_opciones_2.Location = New System.Drawing.Point(800, 3)
        Me.bt_opciones_2.Name = "bt_opciones_2"
        Me.bt_opciones_2.Size = New System.Drawing.Size(95, 70)
        Me.bt_opciones_2.TabIndex = 294
        Me.bt_opciones_2.Text = "Menu"
        Me.bt_opciones_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_opciones_2.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(671, 77)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(140, 16)
        Me.Label12.TabIndex = 293
        Me.Label12.Text = "Facturar salón entero"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label12.Visible = False
        '
        'lb_nombresalon
        '
        Me.lb_nombresalon.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_nombresalon.Location = New System.Drawing.Point(7, -3)
        Me.lb_nombresalon.Name = "lb_nombresalon"
        Me.lb_nombresalon.Size = New System.Drawing.Size(103, 25)
        Me.lb_nombresalon.TabIndex = 0
        Me.lb_nombresalon.Text = "Salones"
        '
        'bt_utilizarsalones
        '
        Me.bt_utilizarsalones.BackColor = System.Drawing.Color.Transparent
        Me.bt_utilizarsalones.Linea = -1
        Me.bt_utilizarsalones.Location = New System.Drawing.Point(825, 75)
        Me.bt_utilizarsalones.Name = "bt_utilizarsalones"
        Me.bt_utilizarsalones.Size = New System.Drawing.Size(84, 21)
        Me.bt_utilizarsalones.TabIndex = 274
        Me.bt_utilizarsalones.Tag = ""
        Me.bt_utilizarsalones.Valor = False
        Me.bt_utilizarsalones.Visible = False
        '
        'bt_salir_salones
        '
        Me.bt_salir_salones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir_salones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir_salones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir_salones.ForeColor = System.Drawing.Color.Black
        Me.bt_salir_salones.Image = CType(resources.GetObject("bt_salir_salones.Image"), System.Drawing.Image)
        Me.bt_salir_salones.Location = New System.Drawing.Point(901, 3)
        Me.bt_salir_salones.Name = "bt_salir_salones"
        Me.bt_salir_salones.Size = New System.Drawing.Size(93, 70)
        Me.bt_salir_salones.TabIndex = 236
        Me.bt_salir_salones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt_salir_salones.UseVisualStyleBackColor = True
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
        Me.Panel_tactil_salones.Size = New System.Drawing.Size(688, 76)
        Me.Panel_tactil_salones.TabIndex = 1
        Me.Panel_tactil_salones.Tag = ""
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(451, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 257
        Me.Label10.Text = "Facturada"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(559, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 258
        Me.Label11.Text = "Otro Terminal"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnOcupada
        '
        Me.btnOcupada.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOcupada.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnOcupada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOcupada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOcupada.Location = New System.Drawing.Point(415, 2)
        Me.btnOcupada.Name = "btnOcupada"
        Me.btnOcupada.Size = New System.Drawing.Size(35, 15)
        Me.btnOcupada.TabIndex = 253
        Me.btnOcupada.Tag = ""
        Me.btnOcupada.UseVisualStyleBackColor = False
        '
        'btnReservada
        '
        Me.btnReservada.BackColor = System.Drawing.Color.Yellow
        Me.btnReservada.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnReservada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReservada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReservada.Location = New System.Drawing.Point(520, 2)
        Me.btnReservada.Name = "btnReservada"
        Me.btnReservada.Size = New System.Drawing.Size(35, 15)
        Me.btnReservada.TabIndex = 254
        Me.btnReservada.Tag = ""
        Me.btnReservada.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(357, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 256
        Me.Label9.Text = "Reservada"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnLibre
        '
        Me.btnLibre.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.btnLibre.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnLibre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLibre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLibre.Location = New System.Drawing.Point(317, 1)
        Me.btnLibre.Name = "btnLibre"
        Me.btnLibre.Size = New System.Drawing.Size(35, 15)
        Me.btnLibre.TabIndex = 252
        Me.btnLibre.Tag = ""
        Me.btnLibre.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(279, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 255
        Me.Label4.Text = "Libre"
        '
        'btnOtroTerm
        '
        Me.btnOtroTerm.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOtroTerm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnOtroTerm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOtroTerm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOtroTerm.Location = New System.Drawing.Point(644, 3)
        Me.btnOtroTerm.Name = "btnOtroTerm"
        Me.btnOtroTerm.Size = New System.Drawing.Size(35, 15)
        Me.btnOtroTerm.TabIndex = 253
        Me.btnOtroTerm.Tag = ""
        Me.btnOtroTerm.UseVisualStyleBackColor = False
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
        Me.tmrResaltoPanelMesas.Interval = 1000
        '
        'tmrInactividad
        '
        Me.tmrInactividad.Interval = 10000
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
        Me.frSubProductos.ResumeLayout(False)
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
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panel_salones.ResumeLayout(False)
        Me.panelfondoSalones.ResumeLayout(False)
        Me.panelfondoSalones.PerformLayout()
        Me.frLeyendaPruebaSalon.ResumeLayout(False)
        Me.frLeyendaPruebaSalon.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

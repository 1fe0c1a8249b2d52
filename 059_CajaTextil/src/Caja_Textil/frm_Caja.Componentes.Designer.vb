Namespace Caja_Textil
Partial Class frm_Caja
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Caja))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrHora = New System.Windows.Forms.Timer(Me._components)
        Me.fr_Hijo = New System.Windows.Forms.Panel()
        Me.frPromoAzure = New System.Windows.Forms.Panel()
        Me.cmdComprarPromo = New System.Windows.Forms.Button()
        Me.lblHoras = New System.Windows.Forms.Label()
        Me.lblDescPromoAzure = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblCodPromo = New System.Windows.Forms.Label()
        Me.frSinConexion = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.fr_UltimaVenta = New System.Windows.Forms.Panel()
        Me.SeparacionH5 = New System.Windows.Forms.Panel()
        Me.cmdImpTicketRegalo = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblFormaPago = New System.Windows.Forms.Label()
        Me.txtCambio = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtEntrega = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.frTop = New System.Windows.Forms.Panel()
        Me.lblTopInfoClientes = New System.Windows.Forms.Label()
        Me.lblTopInfoProductos = New System.Windows.Forms.Label()
        Me.gridTops = New System.Windows.Forms.DataGridView()
        Me.unidadesTop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombretop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigotop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdActualizarTop = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtphastaTop = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdSalirTop = New System.Windows.Forms.Button()
        Me.dtpdesdeTop = New System.Windows.Forms.DateTimePicker()
        Me.lblTopInfoServ = New System.Windows.Forms.Label()
        Me.frTerminarIngresoDeposito = New System.Windows.Forms.Panel()
        Me.btnObsPieTRegalo = New System.Windows.Forms.Button()
        Me.fr_SeparacionV3 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmd_TopClientes = New System.Windows.Forms.Button()
        Me.cmd_TopProductos = New System.Windows.Forms.Button()
        Me.frTactil = New System.Windows.Forms.Panel()
        Me.frProductos = New System.Windows.Forms.Panel()
        Me.panelproductos = New PanelTactil.PanelTactil()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCodBarras = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblNomFiltro = New System.Windows.Forms.Label()
        Me.lblTitFiltro = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.frFiltros = New System.Windows.Forms.Panel()
        Me.cmdArreglos = New System.Windows.Forms.Button()
        Me.panelSecciones = New PanelTactil.PanelTactil()
        Me.panelProveedores = New PanelTactil.PanelTactil()
        Me.cmdFiltroSecciones = New System.Windows.Forms.Button()
        Me.cmdFiltroProveedores = New System.Windows.Forms.Button()
        Me.fr_SeparacionH3 = New System.Windows.Forms.Panel()
        Me.fr_SeparacionV2 = New System.Windows.Forms.Panel()
        Me.frImagen = New System.Windows.Forms.Panel()
        Me.imgProdZoom = New System.Windows.Forms.PictureBox()
        Me.picImagen = New System.Windows.Forms.PictureBox()
        Me.lblPedido = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblStock = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdBuscarProducto = New System.Windows.Forms.PictureBox()
        Me.lblNomProd = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.lblCant = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdAceptarNum = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.cmdConversion = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCod = New System.Windows.Forms.TextBox()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.frAbonoVenta = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.frModificandoCerrada = New System.Windows.Forms.Panel()
        Me.txtFPagoMod = New System.Windows.Forms.TextBox()
        Me.txtFechaMod = New System.Windows.Forms.TextBox()
        Me.txtNumeroMod = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.frDeuda = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtImporteDeuda = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmdClientesDeuda = New System.Windows.Forms.Button()
        Me.lblNomClienteDeuda = New System.Windows.Forms.Label()
        Me.cmdOpcionesCaja = New System.Windows.Forms.Button()
        Me.cmdTerminarVenta = New System.Windows.Forms.Button()
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.cmd_Borrar = New System.Windows.Forms.Button()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.cmdDescuentoXPorcentaje = New System.Windows.Forms.Button()
        Me.cmdDescuentoXImporte = New System.Windows.Forms.Button()
        Me.grid_Detalles = New System.Windows.Forms.DataGridView()
        Me.codHijo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_unit_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidades_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Num_Factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.borrar_item = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ProductoDeMenu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Menu_item = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodMenu_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servido = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tipoimpuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipo_venta_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codfamilia_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tienda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_2_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoimpuesto_2_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.presupuesto_item = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.indice_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumFacturaPack_Consumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tallaColor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodTalla = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodColor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Arreglo = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Coste_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MargenComercial_Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fr_SeparacionV = New System.Windows.Forms.Panel()
        Me.cmd_Cajetin = New System.Windows.Forms.Button()
        Me.cmdTarjetaRegalo = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.frTarifas = New System.Windows.Forms.Panel()
        Me.panelTarifas = New PanelTactil.PanelTactil()
        Me.lblNomTarifa = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmdReimprimir = New System.Windows.Forms.Button()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.cmdGenPresupuesto = New System.Windows.Forms.Button()
        Me.cmdAsistenteIA = New System.Windows.Forms.Button()
        Me.cmdAddNuevoDeposito = New System.Windows.Forms.Button()
        Me.lbl_Empleado = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmd_Consumo = New System.Windows.Forms.Button()
        Me.cmdNuevoCliente = New System.Windows.Forms.Button()
        Me.CajaText_Pago = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtnomCliente = New System.Windows.Forms.TextBox()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.picInfoTB = New System.Windows.Forms.PictureBox()
        Me.LocucionVoz1 = New LocucionVoz.LocucionVoz()
        Me.chk_Moneda = New System.Windows.Forms.CheckBox()
        Me.lblInfoTarifa = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdBuscarCliente = New System.Windows.Forms.PictureBox()
        Me.cmdCambioTactil = New System.Windows.Forms.Button()
        Me.lblUltimaFactura = New System.Windows.Forms.Label()
        Me.cmd_CambioEmpleado = New System.Windows.Forms.Button()
        Me.cmd_VentasActivas = New System.Windows.Forms.Button()
        Me.cmdNuevaVenta = New System.Windows.Forms.Button()
        Me.dtpFechaVenta = New System.Windows.Forms.DateTimePicker()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDescuento = New System.Windows.Forms.Label()
        Me.frMoneda = New System.Windows.Forms.Panel()
        Me.lblNomMoneda = New System.Windows.Forms.Label()
        Me.tmrTop = New System.Windows.Forms.Timer(Me._components)
        Me.tmrTopBaja = New System.Windows.Forms.Timer(Me._components)
        Me.tmrfinDeuda = New System.Windows.Forms.Timer(Me._components)
        Me.tmrModificarVenta = New System.Windows.Forms.Timer(Me._components)
        Me.tmrQuitarImg = New System.Windows.Forms.Timer(Me._components)
        Me.puertoserie = New System.IO.Ports.SerialPort(Me._components)
        Me.tmrResalto = New System.Windows.Forms.Timer(Me._components)
        Me.tmrSinConexion = New System.Windows.Forms.Timer(Me._components)
        Me.tmr_Promo_1 = New System.Windows.Forms.Timer(Me._components)
        Me.fr_Hijo.SuspendLayout()
        Me.frPromoAzure.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frSinConexion.SuspendLayout()
        Me.fr_UltimaVenta.SuspendLayout()
        Me.SeparacionH5.SuspendLayout()
        Me.frTop.SuspendLayout()
        CType(Me.gridTops, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frTerminarIngresoDeposito.SuspendLayout()
        Me.frTactil.SuspendLayout()
        Me.frProductos.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frFiltros.SuspendLayout()
        Me.frImagen.SuspendLayout()
        CType(Me.imgProdZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdBuscarProducto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.frAbonoVenta.SuspendLayout()
        Me.frModificandoCerrada.SuspendLayout()
        Me.frDeuda.SuspendLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frTarifas.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        CType(Me.picInfoTB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdBuscarCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frMoneda.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrHora
        '
        Me.tmrHora.Enabled = True
        Me.tmrHora.Interval = 60000
        '
        'fr_Hijo
        '
        Me.fr_Hijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.fr_Hijo.Controls.Add(Me.frPromoAzure)
        Me.fr_Hijo.Controls.Add(Me.frSinConexion)
        Me.fr_Hijo.Controls.Add(Me.fr_UltimaVenta)
        Me.fr_Hijo.Controls.Add(Me.frTop)
        Me.fr_Hijo.Controls.Add(Me.frTerminarIngresoDeposito)
        Me.fr_Hijo.Controls.Add(Me.cmd_TopClientes)
        Me.fr_Hijo.Controls.Add(Me.cmd_TopProductos)
        Me.fr_Hijo.Controls.Add(Me.frTactil)
        Me.fr_Hijo.Controls.Add(Me.frImagen)
        Me.fr_Hijo.Controls.Add(Me.picImagen)
        Me.fr_Hijo.Controls.Add(Me.lblPedido)
        Me.fr_Hijo.Controls.Add(Me.Label9)
        Me.fr_Hijo.Controls.Add(Me.Label4)
        Me.fr_Hijo.Controls.Add(Me.lblStock)
        Me.fr_Hijo.Controls.Add(Me.Label6)
        Me.fr_Hijo.Controls.Add(Me.cmdBuscarProducto)
        Me.fr_Hijo.Controls.Add(Me.lblNomProd)
        Me.fr_Hijo.Controls.Add(Me.txtCantidad)
        Me.fr_Hijo.Controls.Add(Me.lblCant)
        Me.fr_Hijo.Controls.Add(Me.Panel1)
        Me.fr_Hijo.Controls.Add(Me.cmdConversion)
        Me.fr_Hijo.Controls.Add(Me.Label7)
        Me.fr_Hijo.Controls.Add(Me.txtCod)
        Me.fr_Hijo.Controls.Add(Me.cmdModificar)
        Me.fr_Hijo.Controls.Add(Me.Label5)
        Me.fr_Hijo.Controls.Add(Me.cmd_Salir)
        Me.fr_Hijo.Controls.Add(Me.frAbonoVenta)
        Me.fr_Hijo.Controls.Add(Me.frModificandoCerrada)
        Me.fr_Hijo.Controls.Add(Me.frDeuda)
        Me.fr_Hijo.Controls.Add(Me.cmdOpcionesCaja)
        Me.fr_Hijo.Controls.Add(Me.cmdTerminarVenta)
        Me.fr_Hijo.Controls.Add(Me.fr_SeparacionH2)
        Me.fr_Hijo.Controls.Add(Me.cmd_Borrar)
        Me.fr_Hijo.Controls.Add(Me.fr_SeparacionH1)
        Me.fr_Hijo.Controls.Add(Me.cmdDescuentoXPorcentaje)
        Me.fr_Hijo.Controls.Add(Me.cmdDescuentoXImporte)
        Me.fr_Hijo.Controls.Add(Me.grid_Detalles)
        Me.fr_Hijo.Controls.Add(Me.fr_SeparacionV)
        Me.fr_Hijo.Controls.Add(Me.cmd_Cajetin)
        Me.fr_Hijo.Controls.Add(Me.cmdTarjetaRegalo)
        Me.fr_Hijo.Controls.Add(Me.cmd_Ayuda)
        Me.fr_Hijo.Controls.Add(Me.frTarifas)
        Me.fr_Hijo.Controls.Add(Me.cmdReimprimir)
        Me.fr_Hijo.Controls.Add(Me.BotonAyuda1)
        Me.fr_Hijo.Controls.Add(Me.cmdGenPresupuesto)
        Me.fr_Hijo.Controls.Add(Me.cmdAsistenteIA)
        resources.ApplyResources(Me.fr_Hijo, "fr_Hijo")
        Me.fr_Hijo.Name = "fr_Hijo"
        '
        'frPromoAzure
        '
        Me.frPromoAzure.BackColor = System.Drawing.Color.Gainsboro
        Me.frPromoAzure.Controls.Add(Me.cmdComprarPromo)
        Me.frPromoAzure.Controls.Add(Me.lblHoras)
        Me.frPromoAzure.Controls.Add(Me.lblDescPromoAzure)
        Me.frPromoAzure.Controls.Add(Me.Label33)
        Me.frPromoAzure.Controls.Add(Me.PictureBox2)
        Me.frPromoAzure.Controls.Add(Me.Label34)
        Me.frPromoAzure.Controls.Add(Me.Label36)
        Me.frPromoAzure.Controls.Add(Me.Label37)
        Me.frPromoAzure.Controls.Add(Me.lblCodPromo)
        resources.ApplyResources(Me.frPromoAzure, "frPromoAzure")
        Me.frPromoAzure.Name = "frPromoAzure"
        Me.frPromoAzure.Tag = ""
        '
        'cmdComprarPromo
        '
        Me.cmdComprarPromo.BackColor = System.Drawing.Color.LimeGreen
        Me.cmdComprarPromo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.cmdComprarPromo, "cmdComprarPromo")
        Me.cmdComprarPromo.Name = "cmdComprarPromo"
        Me.cmdComprarPromo.Tag = ""
        Me.cmdComprarPromo.UseVisualStyleBackColor = False
        '
        'lblHoras
        '
        resources.ApplyResources(Me.lblHoras, "lblHoras")
        Me.lblHoras.ForeColor = System.Drawing.Color.Black
        Me.lblHoras.Name = "lblHoras"
        Me.lblHoras.Tag = ""
        '
        'lblDescPromoAzure
        '
        resources.ApplyResources(Me.lblDescPromoAzure, "lblDescPromoAzure")
        Me.lblDescPromoAzure.ForeColor = System.Drawing.Color.Black
        Me.lblDescPromoAzure.Name = "lblDescPromoAzure"
        Me.lblDescPromoAzure.Tag = ""
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Name = "Label33"
        Me.Label33.Tag = ""
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = ""
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Name = "Label34"
        Me.Label34.Tag = ""
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Name = "Label36"
        Me.Label36.Tag = ""
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Name = "Label37"
        Me.Label37.Tag = ""
        '
        'lblCodPromo
        '
        resources.ApplyResources(Me.lblCodPromo, "lblCodPromo")
        Me.lblCodPromo.Name = "lblCodPromo"
        '
        'frSinConexion
        '
        Me.frSinConexion.Controls.Add(Me.Label35)
        resources.ApplyResources(Me.frSinConexion, "frSinConexion")
        Me.frSinConexion.Name = "frSinConexion"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label35.Name = "Label35"
        '
        'fr_UltimaVenta
        '
        Me.fr_UltimaVenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fr_UltimaVenta.Controls.Add(Me.SeparacionH5)
        resources.ApplyResources(Me.fr_UltimaVenta, "fr_UltimaVenta")
        Me.fr_UltimaVenta.Name = "fr_UltimaVenta"
        '
        'SeparacionH5
        '
        Me.SeparacionH5.Controls.Add(Me.cmdImpTicketRegalo)
        Me.SeparacionH5.Controls.Add(Me.Label23)
        Me.SeparacionH5.Controls.Add(Me.lblFormaPago)
        Me.SeparacionH5.Controls.Add(Me.txtCambio)
        Me.SeparacionH5.Controls.Add(Me.Label13)
        Me.SeparacionH5.Controls.Add(Me.txtEntrega)
        Me.SeparacionH5.Controls.Add(Me.Label15)
        Me.SeparacionH5.Controls.Add(Me.txtTotal)
        Me.SeparacionH5.Controls.Add(Me.Label22)
        resources.ApplyResources(Me.SeparacionH5, "SeparacionH5")
        Me.SeparacionH5.Name = "SeparacionH5"
        '
        'cmdImpTicketRegalo
        '
        Me.cmdImpTicketRegalo.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdImpTicketRegalo, "cmdImpTicketRegalo")
        Me.cmdImpTicketRegalo.Name = "cmdImpTicketRegalo"
        Me.cmdImpTicketRegalo.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.Name = "Label23"
        '
        'lblFormaPago
        '
        Me.lblFormaPago.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblFormaPago, "lblFormaPago")
        Me.lblFormaPago.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblFormaPago.Name = "lblFormaPago"
        '
        'txtCambio
        '
        Me.txtCambio.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCambio, "txtCambio")
        Me.txtCambio.Name = "txtCambio"
        Me.txtCambio.ReadOnly = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.Name = "Label13"
        '
        'txtEntrega
        '
        Me.txtEntrega.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtEntrega, "txtEntrega")
        Me.txtEntrega.Name = "txtEntrega"
        Me.txtEntrega.ReadOnly = True
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.Name = "Label15"
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTotal, "txtTotal")
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label22.Name = "Label22"
        '
        'frTop
        '
        Me.frTop.Controls.Add(Me.lblTopInfoClientes)
        Me.frTop.Controls.Add(Me.lblTopInfoProductos)
        Me.frTop.Controls.Add(Me.gridTops)
        Me.frTop.Controls.Add(Me.cmdActualizarTop)
        Me.frTop.Controls.Add(Me.Label16)
        Me.frTop.Controls.Add(Me.dtphastaTop)
        Me.frTop.Controls.Add(Me.Label10)
        Me.frTop.Controls.Add(Me.cmdSalirTop)
        Me.frTop.Controls.Add(Me.dtpdesdeTop)
        Me.frTop.Controls.Add(Me.lblTopInfoServ)
        resources.ApplyResources(Me.frTop, "frTop")
        Me.frTop.Name = "frTop"
        '
        'lblTopInfoClientes
        '
        resources.ApplyResources(Me.lblTopInfoClientes, "lblTopInfoClientes")
        Me.lblTopInfoClientes.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTopInfoClientes.Name = "lblTopInfoClientes"
        '
        'lblTopInfoProductos
        '
        resources.ApplyResources(Me.lblTopInfoProductos, "lblTopInfoProductos")
        Me.lblTopInfoProductos.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTopInfoProductos.Name = "lblTopInfoProductos"
        '
        'gridTops
        '
        Me.gridTops.AllowUserToAddRows = False
        Me.gridTops.AllowUserToDeleteRows = False
        Me.gridTops.AllowUserToOrderColumns = True
        Me.gridTops.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridTops.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridTops.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTops.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.unidadesTop, Me.nombretop, Me.codigotop})
        resources.ApplyResources(Me.gridTops, "gridTops")
        Me.gridTops.Name = "gridTops"
        Me.gridTops.ReadOnly = True
        Me.gridTops.RowHeadersVisible = False
        '
        'unidadesTop
        '
        Me.unidadesTop.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.unidadesTop.DataPropertyName = "unidades"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.unidadesTop.DefaultCellStyle = DataGridViewCellStyle2
        Me.unidadesTop.FillWeight = 50.0!
        resources.ApplyResources(Me.unidadesTop, "unidadesTop")
        Me.unidadesTop.Name = "unidadesTop"
        Me.unidadesTop.ReadOnly = True
        '
        'nombretop
        '
        Me.nombretop.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombretop.DataPropertyName = "nombre"
        Me.nombretop.FillWeight = 150.0!
        resources.ApplyResources(Me.nombretop, "nombretop")
        Me.nombretop.Name = "nombretop"
        Me.nombretop.ReadOnly = True
        '
        'codigotop
        '
        Me.codigotop.DataPropertyName = "codigo"
        resources.ApplyResources(Me.codigotop, "codigotop")
        Me.codigotop.Name = "codigotop"
        Me.codigotop.ReadOnly = True
        '
        'cmdActualizarTop
        '
        Me.cmdActualizarTop.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdActualizarTop, "cmdActualizarTop")
        Me.cmdActualizarTop.Name = "cmdActualizarTop"
        Me.cmdActualizarTop.UseVisualStyleBackColor = False
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.Name = "Label16"
        '
        'dtphastaTop
        '
        resources.ApplyResources(Me.dtphastaTop, "dtphastaTop")
        Me.dtphastaTop.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtphastaTop.Name = "dtphastaTop"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.Name = "Label10"
        '
        'cmdSalirTop
        '
        Me.cmdSalirTop.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdSalirTop, "cmdSalirTop")
        Me.cmdSalirTop.Name = "cmdSalirTop"
        Me.cmdSalirTop.UseVisualStyleBackColor = False
        '
        'dtpdesdeTop
        '
        resources.ApplyResources(Me.dtpdesdeTop, "dtpdesdeTop")
        Me.dtpdesdeTop.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdesdeTop.Name = "dtpdesdeTop"
        '
        'lblTopInfoServ
        '
        resources.ApplyResources(Me.lblTopInfoServ, "lblTopInfoServ")
        Me.lblTopInfoServ.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTopInfoServ.Name = "lblTopInfoServ"
        '
        'frTerminarIngresoDeposito
        '
        Me.frTerminarIngresoDeposito.Controls.Add(Me.btnObsPieTRegalo)
        Me.frTerminarIngresoDeposito.Controls.Add(Me.fr_SeparacionV3)
        Me.frTerminarIngresoDeposito.Controls.Add(Me.Button4)
        resources.ApplyResources(Me.frTerminarIngresoDeposito, "frTerminarIngresoDeposito")
        Me.frTerminarIngresoDeposito.Name = "frTerminarIngresoDeposito"
        '
        'btnObsPieTRegalo
        '
        Me.btnObsPieTRegalo.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnObsPieTRegalo, "btnObsPieTRegalo")
        Me.btnObsPieTRegalo.Name = "btnObsPieTRegalo"
        Me.btnObsPieTRegalo.UseVisualStyleBackColor = False
        '
        'fr_SeparacionV3
        '
        Me.fr_SeparacionV3.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionV3, "fr_SeparacionV3")
        Me.fr_SeparacionV3.Name = "fr_SeparacionV3"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'cmd_TopClientes
        '
        Me.cmd_TopClientes.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmd_TopClientes, "cmd_TopClientes")
        Me.cmd_TopClientes.Name = "cmd_TopClientes"
        Me.cmd_TopClientes.UseVisualStyleBackColor = False
        '
        'cmd_TopProductos
        '
        Me.cmd_TopProductos.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmd_TopProductos, "cmd_TopProductos")
        Me.cmd_TopProductos.Name = "cmd_TopProductos"
        Me.cmd_TopProductos.UseVisualStyleBackColor = False
        '
        'frTactil
        '
        Me.frTactil.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.frTactil.Controls.Add(Me.frProductos)
        Me.frTactil.Controls.Add(Me.Button3)
        Me.frTactil.Controls.Add(Me.frFiltros)
        Me.frTactil.Controls.Add(Me.fr_SeparacionH3)
        Me.frTactil.Controls.Add(Me.fr_SeparacionV2)
        resources.ApplyResources(Me.frTactil, "frTactil")
        Me.frTactil.Name = "frTactil"
        '
        'frProductos
        '
        Me.frProductos.Controls.Add(Me.panelproductos)
        Me.frProductos.Controls.Add(Me.Label3)
        Me.frProductos.Controls.Add(Me.PictureBox1)
        Me.frProductos.Controls.Add(Me.Label12)
        Me.frProductos.Controls.Add(Me.txtCodBarras)
        Me.frProductos.Controls.Add(Me.Label14)
        Me.frProductos.Controls.Add(Me.lblNomFiltro)
        Me.frProductos.Controls.Add(Me.lblTitFiltro)
        resources.ApplyResources(Me.frProductos, "frProductos")
        Me.frProductos.Name = "frProductos"
        '
        'panelproductos
        '
        Me.panelproductos.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panelproductos.ColorActivado = True
        Me.panelproductos.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panelproductos.ColorVisible = True
        Me.panelproductos.FlechaDerVisible = True
        Me.panelproductos.FlechaIzqVisible = True
        resources.ApplyResources(Me.panelproductos, "panelproductos")
        Me.panelproductos.MovimientoActivado = True
        Me.panelproductos.MovimientoVisible = True
        Me.panelproductos.Name = "panelproductos"
        Me.panelproductos.NumColumnasPanelInterno = 4
        Me.panelproductos.NumFilasPanelInterno = 3
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Name = "Label3"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.Name = "Label12"
        '
        'txtCodBarras
        '
        Me.txtCodBarras.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCodBarras, "txtCodBarras")
        Me.txtCodBarras.Name = "txtCodBarras"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.Name = "Label14"
        '
        'lblNomFiltro
        '
        resources.ApplyResources(Me.lblNomFiltro, "lblNomFiltro")
        Me.lblNomFiltro.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomFiltro.Name = "lblNomFiltro"
        Me.lblNomFiltro.Tag = "."
        '
        'lblTitFiltro
        '
        resources.ApplyResources(Me.lblTitFiltro, "lblTitFiltro")
        Me.lblTitFiltro.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitFiltro.Name = "lblTitFiltro"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'frFiltros
        '
        Me.frFiltros.Controls.Add(Me.cmdArreglos)
        Me.frFiltros.Controls.Add(Me.panelSecciones)
        Me.frFiltros.Controls.Add(Me.panelProveedores)
        Me.frFiltros.Controls.Add(Me.cmdFiltroSecciones)
        Me.frFiltros.Controls.Add(Me.cmdFiltroProveedores)
        resources.ApplyResources(Me.frFiltros, "frFiltros")
        Me.frFiltros.Name = "frFiltros"
        '
        'cmdArreglos
        '
        Me.cmdArreglos.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.cmdArreglos, "cmdArreglos")
        Me.cmdArreglos.Name = "cmdArreglos"
        Me.cmdArreglos.UseVisualStyleBackColor = False
        '
        'panelSecciones
        '
        Me.panelSecciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panelSecciones.ColorActivado = True
        Me.panelSecciones.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panelSecciones.ColorVisible = True
        Me.panelSecciones.FlechaDerVisible = True
        Me.panelSecciones.FlechaIzqVisible = True
        resources.ApplyResources(Me.panelSecciones, "panelSecciones")
        Me.panelSecciones.MovimientoActivado = True
        Me.panelSecciones.MovimientoVisible = True
        Me.panelSecciones.Name = "panelSecciones"
        Me.panelSecciones.NumColumnasPanelInterno = 4
        Me.panelSecciones.NumFilasPanelInterno = 4
        '
        'panelProveedores
        '
        Me.panelProveedores.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panelProveedores.ColorActivado = True
        Me.panelProveedores.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panelProveedores.ColorVisible = True
        Me.panelProveedores.FlechaDerVisible = True
        Me.panelProveedores.FlechaIzqVisible = True
        resources.ApplyResources(Me.panelProveedores, "panelProveedores")
        Me.panelProveedores.MovimientoActivado = True
        Me.panelProveedores.MovimientoVisible = True
        Me.panelProveedores.Name = "panelProveedores"
        Me.panelProveedores.NumColumnasPanelInterno = 4
        Me.panelProveedores.NumFilasPanelInterno = 4
        '
        'cmdFiltroSecciones
        '
        Me.cmdFiltroSecciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdFiltroSecciones, "cmdFiltroSecciones")
        Me.cmdFiltroSecciones.Name = "cmdFiltroSecciones"
        Me.cmdFiltroSecciones.UseVisualStyleBackColor = False
        '
        'cmdFiltroProveedores
        '
        Me.cmdFiltroProveedores.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdFiltroProveedores, "cmdFiltroProveedores")
        Me.cmdFiltroProveedores.Name = "cmdFiltroProveedores"
        Me.cmdFiltroProveedores.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH3
        '
        Me.fr_SeparacionH3.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH3, "fr_SeparacionH3")
        Me.fr_SeparacionH3.Name = "fr_SeparacionH3"
        '
        'fr_SeparacionV2
        '
        Me.fr_SeparacionV2.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionV2, "fr_SeparacionV2")
        Me.fr_SeparacionV2.Name = "fr_SeparacionV2"
        '
        'frImagen
        '
        Me.frImagen.Controls.Add(Me.imgProdZoom)
        resources.ApplyResources(Me.frImagen, "frImagen")
        Me.frImagen.Name = "frImagen"
        '
        'imgProdZoom
        '
        resources.ApplyResources(Me.imgProdZoom, "imgProdZoom")
        Me.imgProdZoom.Name = "imgProdZoom"
        Me.imgProdZoom.TabStop = False
        '
        'picImagen
        '
        resources.ApplyResources(Me.picImagen, "picImagen")
        Me.picImagen.Name = "picImagen"
        Me.picImagen.TabStop = False
        '
        'lblPedido
        '
        Me.lblPedido.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.lblPedido, "lblPedido")
        Me.lblPedido.Name = "lblPedido"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'lblStock
        '
        Me.lblStock.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.lblStock, "lblStock")
        Me.lblStock.Name = "lblStock"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Name = "Label6"
        '
        'cmdBuscarProducto
        '
        resources.ApplyResources(Me.cmdBuscarProducto, "cmdBuscarProducto")
        Me.cmdBuscarProducto.Name = "cmdBuscarProducto"
        Me.cmdBuscarProducto.TabStop = False
        '
        'lblNomProd
        '
        resources.ApplyResources(Me.lblNomProd, "lblNomProd")
        Me.lblNomProd.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomProd.Name = "lblNomProd"
        '
        'txtCantidad
        '
        Me.txtCantidad.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCantidad, "txtCantidad")
        Me.txtCantidad.Name = "txtCantidad"
        '
        'lblCant
        '
        resources.ApplyResources(Me.lblCant, "lblCant")
        Me.lblCant.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCant.Name = "lblCant"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdAceptarNum)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button13)
        Me.Panel1.Controls.Add(Me.Button15)
        Me.Panel1.Controls.Add(Me.Button16)
        Me.Panel1.Controls.Add(Me.Button17)
        Me.Panel1.Controls.Add(Me.Button18)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'cmdAceptarNum
        '
        Me.cmdAceptarNum.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdAceptarNum, "cmdAceptarNum")
        Me.cmdAceptarNum.Name = "cmdAceptarNum"
        Me.cmdAceptarNum.Tag = "."
        Me.cmdAceptarNum.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.Name = "Button12"
        Me.Button12.Tag = "9"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Name = "Button9"
        Me.Button9.Tag = "."
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.Name = "Button10"
        Me.Button10.Tag = "1"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.Name = "Button11"
        Me.Button11.Tag = "2"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        Me.Button6.Tag = "3"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        Me.Button7.Tag = "5"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        Me.Button8.Tag = "6"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.Name = "Button13"
        Me.Button13.Tag = "8"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button15, "Button15")
        Me.Button15.Name = "Button15"
        Me.Button15.Tag = "4"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button16, "Button16")
        Me.Button16.Name = "Button16"
        Me.Button16.Tag = "0"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.Name = "Button17"
        Me.Button17.Tag = "7"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button18, "Button18")
        Me.Button18.Name = "Button18"
        Me.Button18.Tag = "*"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'cmdConversion
        '
        Me.cmdConversion.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdConversion, "cmdConversion")
        Me.cmdConversion.Name = "cmdConversion"
        Me.cmdConversion.UseVisualStyleBackColor = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Name = "Label7"
        '
        'txtCod
        '
        Me.txtCod.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCod, "txtCod")
        Me.txtCod.Name = "txtCod"
        '
        'cmdModificar
        '
        Me.cmdModificar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.cmdModificar, "cmdModificar")
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.UseVisualStyleBackColor = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Name = "Label5"
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmd_Salir, "cmd_Salir")
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'frAbonoVenta
        '
        Me.frAbonoVenta.Controls.Add(Me.Label25)
        resources.ApplyResources(Me.frAbonoVenta, "frAbonoVenta")
        Me.frAbonoVenta.Name = "frAbonoVenta"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.Name = "Label25"
        '
        'frModificandoCerrada
        '
        Me.frModificandoCerrada.Controls.Add(Me.txtFPagoMod)
        Me.frModificandoCerrada.Controls.Add(Me.txtFechaMod)
        Me.frModificandoCerrada.Controls.Add(Me.txtNumeroMod)
        Me.frModificandoCerrada.Controls.Add(Me.Label21)
        Me.frModificandoCerrada.Controls.Add(Me.Label20)
        Me.frModificandoCerrada.Controls.Add(Me.Label19)
        Me.frModificandoCerrada.Controls.Add(Me.Label18)
        resources.ApplyResources(Me.frModificandoCerrada, "frModificandoCerrada")
        Me.frModificandoCerrada.Name = "frModificandoCerrada"
        '
        'txtFPagoMod
        '
        Me.txtFPagoMod.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtFPagoMod, "txtFPagoMod")
        Me.txtFPagoMod.Name = "txtFPagoMod"
        Me.txtFPagoMod.ReadOnly = True
        '
        'txtFechaMod
        '
        Me.txtFechaMod.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtFechaMod, "txtFechaMod")
        Me.txtFechaMod.Name = "txtFechaMod"
        Me.txtFechaMod.ReadOnly = True
        '
        'txtNumeroMod
        '
        Me.txtNumeroMod.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtNumeroMod, "txtNumeroMod")
        Me.txtNumeroMod.Name = "txtNumeroMod"
        Me.txtNumeroMod.ReadOnly = True
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label21.Name = "Label21"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label20.Name = "Label20"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.Name = "Label18"
        '
        'frDeuda
        '
        Me.frDeuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.frDeuda.Controls.Add(Me.Button2)
        Me.frDeuda.Controls.Add(Me.txtImporteDeuda)
        Me.frDeuda.Controls.Add(Me.Label17)
        Me.frDeuda.Controls.Add(Me.cmdClientesDeuda)
        Me.frDeuda.Controls.Add(Me.lblNomClienteDeuda)
        resources.ApplyResources(Me.frDeuda, "frDeuda")
        Me.frDeuda.Name = "frDeuda"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'txtImporteDeuda
        '
        Me.txtImporteDeuda.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtImporteDeuda, "txtImporteDeuda")
        Me.txtImporteDeuda.Name = "txtImporteDeuda"
        Me.txtImporteDeuda.ReadOnly = True
        Me.txtImporteDeuda.Tag = "."
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Name = "Label17"
        '
        'cmdClientesDeuda
        '
        Me.cmdClientesDeuda.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdClientesDeuda, "cmdClientesDeuda")
        Me.cmdClientesDeuda.Name = "cmdClientesDeuda"
        Me.cmdClientesDeuda.UseVisualStyleBackColor = False
        '
        'lblNomClienteDeuda
        '
        Me.lblNomClienteDeuda.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblNomClienteDeuda, "lblNomClienteDeuda")
        Me.lblNomClienteDeuda.ForeColor = System.Drawing.Color.Black
        Me.lblNomClienteDeuda.Name = "lblNomClienteDeuda"
        '
        'cmdOpcionesCaja
        '
        Me.cmdOpcionesCaja.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.cmdOpcionesCaja, "cmdOpcionesCaja")
        Me.cmdOpcionesCaja.Name = "cmdOpcionesCaja"
        Me.cmdOpcionesCaja.UseVisualStyleBackColor = False
        '
        'cmdTerminarVenta
        '
        Me.cmdTerminarVenta.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdTerminarVenta, "cmdTerminarVenta")
        Me.cmdTerminarVenta.Name = "cmdTerminarVenta"
        Me.cmdTerminarVenta.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH2, "fr_SeparacionH2")
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        '
        'cmd_Borrar
        '
        Me.cmd_Borrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.cmd_Borrar, "cmd_Borrar")
        Me.cmd_Borrar.Name = "cmd_Borrar"
        Me.cmd_Borrar.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH1, "fr_SeparacionH1")
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        '
        'cmdDescuentoXPorcentaje
        '
        Me.cmdDescuentoXPorcentaje.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmdDescuentoXPorcentaje, "cmdDescuentoXPorcentaje")
        Me.cmdDescuentoXPorcentaje.Name = "cmdDescuentoXPorcentaje"
        Me.cmdDescuentoXPorcentaje.UseVisualStyleBackColor = False
        '
        'cmdDescuentoXImporte
        '
        Me.cmdDescuentoXImporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmdDescuentoXImporte, "cmdDescuentoXImporte")
        Me.cmdDescuentoXImporte.Name = "cmdDescuentoXImporte"
        Me.cmdDescuentoXImporte.UseVisualStyleBackColor = False
        '
        'grid_Detalles
        '
        Me.grid_Detalles.AccessibleRole = System.Windows.Forms.AccessibleRole.Cell
        Me.grid_Detalles.AllowUserToAddRows = False
        Me.grid_Detalles.AllowUserToDeleteRows = False
        Me.grid_Detalles.AllowUserToResizeColumns = False
        Me.grid_Detalles.AllowUserToResizeRows = False
        Me.grid_Detalles.BackgroundColor = System.Drawing.Color.White
        Me.grid_Detalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_Detalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codHijo, Me.codigo_item, Me.nombre_item, Me.precio_unit_item, Me.descuento_item, Me.nomempleado_item, Me.unidades_item, Me.Precio, Me.Num_Factura, Me.recargo_item, Me.borrar_item, Me.ProductoDeMenu, Me.Menu_item, Me.CodMenu_item, Me.impuesto_item, Me.servido, Me.tipoimpuesto_item, Me.codempleado_item, Me.tipo_venta_item, Me.codfamilia_item, Me.tienda, Me.impuesto_2_item, Me.tipoimpuesto_2_item, Me.presupuesto_item, Me.indice_item, Me.NumFacturaPack_Consumo, Me.tallaColor, Me.CodTalla, Me.CodColor, Me.Arreglo, Me.Coste_item, Me.MargenComercial_Item})
        Me.grid_Detalles.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.grid_Detalles, "grid_Detalles")
        Me.grid_Detalles.MultiSelect = False
        Me.grid_Detalles.Name = "grid_Detalles"
        Me.grid_Detalles.ReadOnly = True
        Me.grid_Detalles.RowHeadersVisible = False
        Me.grid_Detalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'codHijo
        '
        resources.ApplyResources(Me.codHijo, "codHijo")
        Me.codHijo.Name = "codHijo"
        Me.codHijo.ReadOnly = True
        '
        'codigo_item
        '
        Me.codigo_item.DataPropertyName = "codigo"
        resources.ApplyResources(Me.codigo_item, "codigo_item")
        Me.codigo_item.Name = "codigo_item"
        Me.codigo_item.ReadOnly = True
        '
        'nombre_item
        '
        Me.nombre_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item.DataPropertyName = "articulo"
        Me.nombre_item.FillWeight = 150.0!
        resources.ApplyResources(Me.nombre_item, "nombre_item")
        Me.nombre_item.Name = "nombre_item"
        Me.nombre_item.ReadOnly = True
        '
        'precio_unit_item
        '
        Me.precio_unit_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.precio_unit_item.DataPropertyName = "precio"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.precio_unit_item.DefaultCellStyle = DataGridViewCellStyle4
        Me.precio_unit_item.FillWeight = 70.0!
        resources.ApplyResources(Me.precio_unit_item, "precio_unit_item")
        Me.precio_unit_item.Name = "precio_unit_item"
        Me.precio_unit_item.ReadOnly = True
        '
        'descuento_item
        '
        Me.descuento_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.descuento_item.DataPropertyName = "descuento"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N3"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.descuento_item.DefaultCellStyle = DataGridViewCellStyle5
        Me.descuento_item.FillWeight = 70.0!
        resources.ApplyResources(Me.descuento_item, "descuento_item")
        Me.descuento_item.Name = "descuento_item"
        Me.descuento_item.ReadOnly = True
        '
        'nomempleado_item
        '
        Me.nomempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nomempleado_item.DataPropertyName = "nomempleado"
        resources.ApplyResources(Me.nomempleado_item, "nomempleado_item")
        Me.nomempleado_item.Name = "nomempleado_item"
        Me.nomempleado_item.ReadOnly = True
        '
        'unidades_item
        '
        Me.unidades_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.unidades_item.DataPropertyName = "unidades"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.unidades_item.DefaultCellStyle = DataGridViewCellStyle6
        Me.unidades_item.FillWeight = 50.0!
        resources.ApplyResources(Me.unidades_item, "unidades_item")
        Me.unidades_item.Name = "unidades_item"
        Me.unidades_item.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Precio.DataPropertyName = "precio_total"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle7
        Me.Precio.FillWeight = 70.0!
        resources.ApplyResources(Me.Precio, "Precio")
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Num_Factura
        '
        Me.Num_Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Num_Factura.DataPropertyName = "venta_rapida"
        resources.ApplyResources(Me.Num_Factura, "Num_Factura")
        Me.Num_Factura.Name = "Num_Factura"
        Me.Num_Factura.ReadOnly = True
        '
        'recargo_item
        '
        Me.recargo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.recargo_item.DataPropertyName = "recargo"
        resources.ApplyResources(Me.recargo_item, "recargo_item")
        Me.recargo_item.Name = "recargo_item"
        Me.recargo_item.ReadOnly = True
        '
        'borrar_item
        '
        Me.borrar_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.borrar_item.DataPropertyName = "borrarelemento"
        resources.ApplyResources(Me.borrar_item, "borrar_item")
        Me.borrar_item.Name = "borrar_item"
        Me.borrar_item.ReadOnly = True
        '
        'ProductoDeMenu
        '
        Me.ProductoDeMenu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ProductoDeMenu.DataPropertyName = "presupuesto"
        resources.ApplyResources(Me.ProductoDeMenu, "ProductoDeMenu")
        Me.ProductoDeMenu.Name = "ProductoDeMenu"
        Me.ProductoDeMenu.ReadOnly = True
        '
        'Menu_item
        '
        Me.Menu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Menu_item.DataPropertyName = "Menu1"
        resources.ApplyResources(Me.Menu_item, "Menu_item")
        Me.Menu_item.Name = "Menu_item"
        Me.Menu_item.ReadOnly = True
        '
        'CodMenu_item
        '
        Me.CodMenu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CodMenu_item.DataPropertyName = "nlinea"
        resources.ApplyResources(Me.CodMenu_item, "CodMenu_item")
        Me.CodMenu_item.Name = "CodMenu_item"
        Me.CodMenu_item.ReadOnly = True
        '
        'impuesto_item
        '
        Me.impuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_item.DataPropertyName = "impuesto"
        resources.ApplyResources(Me.impuesto_item, "impuesto_item")
        Me.impuesto_item.Name = "impuesto_item"
        Me.impuesto_item.ReadOnly = True
        '
        'servido
        '
        Me.servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.servido.DataPropertyName = "servido"
        resources.ApplyResources(Me.servido, "servido")
        Me.servido.Name = "servido"
        Me.servido.ReadOnly = True
        '
        'tipoimpuesto_item
        '
        Me.tipoimpuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_item.DataPropertyName = "tipoimpuesto"
        resources.ApplyResources(Me.tipoimpuesto_item, "tipoimpuesto_item")
        Me.tipoimpuesto_item.Name = "tipoimpuesto_item"
        Me.tipoimpuesto_item.ReadOnly = True
        '
        'codempleado_item
        '
        Me.codempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codempleado_item.DataPropertyName = "codempleado"
        resources.ApplyResources(Me.codempleado_item, "codempleado_item")
        Me.codempleado_item.Name = "codempleado_item"
        Me.codempleado_item.ReadOnly = True
        '
        'tipo_venta_item
        '
        Me.tipo_venta_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipo_venta_item.DataPropertyName = "tipo_venta"
        resources.ApplyResources(Me.tipo_venta_item, "tipo_venta_item")
        Me.tipo_venta_item.Name = "tipo_venta_item"
        Me.tipo_venta_item.ReadOnly = True
        '
        'codfamilia_item
        '
        Me.codfamilia_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codfamilia_item.DataPropertyName = "codfamilia"
        resources.ApplyResources(Me.codfamilia_item, "codfamilia_item")
        Me.codfamilia_item.Name = "codfamilia_item"
        Me.codfamilia_item.ReadOnly = True
        '
        'tienda
        '
        Me.tienda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tienda.DataPropertyName = "tienda"
        resources.ApplyResources(Me.tienda, "tienda")
        Me.tienda.Name = "tienda"
        Me.tienda.ReadOnly = True
        '
        'impuesto_2_item
        '
        Me.impuesto_2_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_2_item.DataPropertyName = "impuesto_2"
        resources.ApplyResources(Me.impuesto_2_item, "impuesto_2_item")
        Me.impuesto_2_item.Name = "impuesto_2_item"
        Me.impuesto_2_item.ReadOnly = True
        '
        'tipoimpuesto_2_item
        '
        Me.tipoimpuesto_2_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_2_item.DataPropertyName = "tipoimpuesto_2"
        resources.ApplyResources(Me.tipoimpuesto_2_item, "tipoimpuesto_2_item")
        Me.tipoimpuesto_2_item.Name = "tipoimpuesto_2_item"
        Me.tipoimpuesto_2_item.ReadOnly = True
        '
        'presupuesto_item
        '
        Me.presupuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.presupuesto_item.DataPropertyName = "ventaPresupuesto"
        resources.ApplyResources(Me.presupuesto_item, "presupuesto_item")
        Me.presupuesto_item.Name = "presupuesto_item"
        Me.presupuesto_item.ReadOnly = True
        '
        'indice_item
        '
        Me.indice_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.indice_item.DataPropertyName = "indice"
        resources.ApplyResources(Me.indice_item, "indice_item")
        Me.indice_item.Name = "indice_item"
        Me.indice_item.ReadOnly = True
        '
        'NumFacturaPack_Consumo
        '
        Me.NumFacturaPack_Consumo.DataPropertyName = "NumFacturaPack_Consumo"
        resources.ApplyResources(Me.NumFacturaPack_Consumo, "NumFacturaPack_Consumo")
        Me.NumFacturaPack_Consumo.Name = "NumFacturaPack_Consumo"
        Me.NumFacturaPack_Consumo.ReadOnly = True
        '
        'tallaColor
        '
        Me.tallaColor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.tallaColor.DefaultCellStyle = DataGridViewCellStyle8
        Me.tallaColor.FillWeight = 70.0!
        resources.ApplyResources(Me.tallaColor, "tallaColor")
        Me.tallaColor.Name = "tallaColor"
        Me.tallaColor.ReadOnly = True
        '
        'CodTalla
        '
        resources.ApplyResources(Me.CodTalla, "CodTalla")
        Me.CodTalla.Name = "CodTalla"
        Me.CodTalla.ReadOnly = True
        '
        'CodColor
        '
        resources.ApplyResources(Me.CodColor, "CodColor")
        Me.CodColor.Name = "CodColor"
        Me.CodColor.ReadOnly = True
        '
        'Arreglo
        '
        Me.Arreglo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.Arreglo, "Arreglo")
        Me.Arreglo.Image = CType(resources.GetObject("Arreglo.Image"), System.Drawing.Image)
        Me.Arreglo.Name = "Arreglo"
        Me.Arreglo.ReadOnly = True
        '
        'Coste_item
        '
        resources.ApplyResources(Me.Coste_item, "Coste_item")
        Me.Coste_item.Name = "Coste_item"
        Me.Coste_item.ReadOnly = True
        '
        'MargenComercial_Item
        '
        resources.ApplyResources(Me.MargenComercial_Item, "MargenComercial_Item")
        Me.MargenComercial_Item.Name = "MargenComercial_Item"
        Me.MargenComercial_Item.ReadOnly = True
        '
        'fr_SeparacionV
        '
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionV, "fr_SeparacionV")
        Me.fr_SeparacionV.Name = "fr_SeparacionV"
        '
        'cmd_Cajetin
        '
        Me.cmd_Cajetin.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmd_Cajetin, "cmd_Cajetin")
        Me.cmd_Cajetin.Name = "cmd_Cajetin"
        Me.cmd_Cajetin.UseVisualStyleBackColor = False
        '
        'cmdTarjetaRegalo
        '
        Me.cmdTarjetaRegalo.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdTarjetaRegalo, "cmdTarjetaRegalo")
        Me.cmdTarjetaRegalo.Name = "cmdTarjetaRegalo"
        Me.cmdTarjetaRegalo.UseVisualStyleBackColor = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmd_Ayuda, "cmd_Ayuda")
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        '
        'frTarifas
        '
        Me.frTarifas.Controls.Add(Me.panelTarifas)
        Me.frTarifas.Controls.Add(Me.lblNomTarifa)
        Me.frTarifas.Controls.Add(Me.Label24)
        resources.ApplyResources(Me.frTarifas, "frTarifas")
        Me.frTarifas.Name = "frTarifas"
        '
        'panelTarifas
        '
        Me.panelTarifas.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panelTarifas.ColorActivado = True
        Me.panelTarifas.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panelTarifas.ColorVisible = True
        Me.panelTarifas.FlechaDerVisible = True
        Me.panelTarifas.FlechaIzqVisible = True
        resources.ApplyResources(Me.panelTarifas, "panelTarifas")
        Me.panelTarifas.MovimientoActivado = True
        Me.panelTarifas.MovimientoVisible = True
        Me.panelTarifas.Name = "panelTarifas"
        Me.panelTarifas.NumColumnasPanelInterno = 4
        Me.panelTarifas.NumFilasPanelInterno = 0
        '
        'lblNomTarifa
        '
        resources.ApplyResources(Me.lblNomTarifa, "lblNomTarifa")
        Me.lblNomTarifa.Name = "lblNomTarifa"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'cmdReimprimir
        '
        Me.cmdReimprimir.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmdReimprimir, "cmdReimprimir")
        Me.cmdReimprimir.Name = "cmdReimprimir"
        Me.cmdReimprimir.UseVisualStyleBackColor = False
        '
        'BotonAyuda1
        '
        resources.ApplyResources(Me.BotonAyuda1, "BotonAyuda1")
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.UseWaitCursor = True
        Me.BotonAyuda1.WebAyuda = Nothing
        '
        'cmdGenPresupuesto
        '
        Me.cmdGenPresupuesto.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmdGenPresupuesto, "cmdGenPresupuesto")
        Me.cmdGenPresupuesto.Name = "cmdGenPresupuesto"
        Me.cmdGenPresupuesto.UseVisualStyleBackColor = False
        '
        'cmdAsistenteIA
        '
        Me.cmdAsistenteIA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        resources.ApplyResources(Me.cmdAsistenteIA, "cmdAsistenteIA")
        Me.cmdAsistenteIA.Name = "cmdAsistenteIA"
        Me.cmdAsistenteIA.UseVisualStyleBackColor = False
        '
        'cmdAddNuevoDeposito
        '
        Me.cmdAddNuevoDeposito.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmdAddNuevoDeposito, "cmdAddNuevoDeposito")
        Me.cmdAddNuevoDeposito.Name = "cmdAddNuevoDeposito"
        Me.cmdAddNuevoDeposito.UseVisualStyleBackColor = False
        '
        'lbl_Empleado
        '
        resources.ApplyResources(Me.lbl_Empleado, "lbl_Empleado")
        Me.lbl_Empleado.ForeColor = System.Drawing.Color.White
        Me.lbl_Empleado.Name = "lbl_Empleado"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        '
        'cmd_Consumo
        '
        Me.cmd_Consumo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmd_Consumo, "cmd_Consumo")
        Me.cmd_Consumo.Name = "cmd_Consumo"
        Me.cmd_Consumo.UseVisualStyleBackColor = False
        '
        'cmdNuevoCliente
        '
        Me.cmdNuevoCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmdNuevoCliente, "cmdNuevoCliente")
        Me.cmdNuevoCliente.Name = "cmdNuevoCliente"
        Me.cmdNuevoCliente.UseVisualStyleBackColor = False
        '
        'CajaText_Pago
        '
        Me.CajaText_Pago.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.CajaText_Pago, "CajaText_Pago")
        Me.CajaText_Pago.Name = "CajaText_Pago"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Name = "Label2"
        '
        'txtnomCliente
        '
        Me.txtnomCliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtnomCliente, "txtnomCliente")
        Me.txtnomCliente.Name = "txtnomCliente"
        Me.txtnomCliente.Tag = "*"
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.picInfoTB)
        Me.fr_cabecera.Controls.Add(Me.LocucionVoz1)
        Me.fr_cabecera.Controls.Add(Me.chk_Moneda)
        Me.fr_cabecera.Controls.Add(Me.lblInfoTarifa)
        Me.fr_cabecera.Controls.Add(Me.cmdAddNuevoDeposito)
        Me.fr_cabecera.Controls.Add(Me.Label8)
        Me.fr_cabecera.Controls.Add(Me.cmdBuscarCliente)
        Me.fr_cabecera.Controls.Add(Me.lbl_Empleado)
        Me.fr_cabecera.Controls.Add(Me.cmdCambioTactil)
        Me.fr_cabecera.Controls.Add(Me.Label11)
        Me.fr_cabecera.Controls.Add(Me.cmd_Consumo)
        Me.fr_cabecera.Controls.Add(Me.lblUltimaFactura)
        Me.fr_cabecera.Controls.Add(Me.cmd_CambioEmpleado)
        Me.fr_cabecera.Controls.Add(Me.cmd_VentasActivas)
        Me.fr_cabecera.Controls.Add(Me.cmdNuevaVenta)
        Me.fr_cabecera.Controls.Add(Me.dtpFechaVenta)
        Me.fr_cabecera.Controls.Add(Me.lblHora)
        Me.fr_cabecera.Controls.Add(Me.Button1)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.CajaText_Pago)
        Me.fr_cabecera.Controls.Add(Me.txtnomCliente)
        Me.fr_cabecera.Controls.Add(Me.Label2)
        Me.fr_cabecera.Controls.Add(Me.cmdNuevoCliente)
        Me.fr_cabecera.Controls.Add(Me.Label1)
        Me.fr_cabecera.Controls.Add(Me.lblDescuento)
        Me.fr_cabecera.Controls.Add(Me.fr_Hijo)
        Me.fr_cabecera.Controls.Add(Me.frMoneda)
        resources.ApplyResources(Me.fr_cabecera, "fr_cabecera")
        Me.fr_cabecera.Name = "fr_cabecera"
        '
        'picInfoTB
        '
        Me.picInfoTB.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.picInfoTB, "picInfoTB")
        Me.picInfoTB.Name = "picInfoTB"
        Me.picInfoTB.TabStop = False
        Me.picInfoTB.Tag = "hola"
        '
        'LocucionVoz1
        '
        Me.LocucionVoz1.AudiosBotonAyuda = "Mas_Informacion.wav"
        Me.LocucionVoz1.AudiosNomPrograma = "Caja_Textil.wav"
        Me.LocucionVoz1.AudiosTipoProgramaAyuda = "Caja_Textil_Avanzado"
        Me.LocucionVoz1.CambiarTextoBoton = ""
        Me.LocucionVoz1.IdAudio = ""
        resources.ApplyResources(Me.LocucionVoz1, "LocucionVoz1")
        Me.LocucionVoz1.Name = "LocucionVoz1"
        '
        'chk_Moneda
        '
        resources.ApplyResources(Me.chk_Moneda, "chk_Moneda")
        Me.chk_Moneda.ForeColor = System.Drawing.Color.White
        Me.chk_Moneda.Name = "chk_Moneda"
        Me.chk_Moneda.UseVisualStyleBackColor = False
        '
        'lblInfoTarifa
        '
        Me.lblInfoTarifa.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblInfoTarifa, "lblInfoTarifa")
        Me.lblInfoTarifa.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoTarifa.Name = "lblInfoTarifa"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Name = "Label8"
        '
        'cmdBuscarCliente
        '
        resources.ApplyResources(Me.cmdBuscarCliente, "cmdBuscarCliente")
        Me.cmdBuscarCliente.Name = "cmdBuscarCliente"
        Me.cmdBuscarCliente.TabStop = False
        '
        'cmdCambioTactil
        '
        Me.cmdCambioTactil.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmdCambioTactil, "cmdCambioTactil")
        Me.cmdCambioTactil.Name = "cmdCambioTactil"
        Me.cmdCambioTactil.UseVisualStyleBackColor = False
        '
        'lblUltimaFactura
        '
        resources.ApplyResources(Me.lblUltimaFactura, "lblUltimaFactura")
        Me.lblUltimaFactura.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblUltimaFactura.Name = "lblUltimaFactura"
        '
        'cmd_CambioEmpleado
        '
        Me.cmd_CambioEmpleado.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmd_CambioEmpleado, "cmd_CambioEmpleado")
        Me.cmd_CambioEmpleado.Name = "cmd_CambioEmpleado"
        Me.cmd_CambioEmpleado.UseVisualStyleBackColor = False
        '
        'cmd_VentasActivas
        '
        Me.cmd_VentasActivas.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmd_VentasActivas, "cmd_VentasActivas")
        Me.cmd_VentasActivas.Name = "cmd_VentasActivas"
        Me.cmd_VentasActivas.UseVisualStyleBackColor = False
        '
        'cmdNuevaVenta
        '
        Me.cmdNuevaVenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.cmdNuevaVenta, "cmdNuevaVenta")
        Me.cmdNuevaVenta.Name = "cmdNuevaVenta"
        Me.cmdNuevaVenta.UseVisualStyleBackColor = False
        '
        'dtpFechaVenta
        '
        resources.ApplyResources(Me.dtpFechaVenta, "dtpFechaVenta")
        Me.dtpFechaVenta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaVenta.Name = "dtpFechaVenta"
        '
        'lblHora
        '
        resources.ApplyResources(Me.lblHora, "lblHora")
        Me.lblHora.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblHora.Name = "lblHora"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        resources.ApplyResources(Me.Frame4, "Frame4")
        Me.Frame4.Name = "Frame4"
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.lbIdiomas, "lbIdiomas")
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.Items.AddRange(New Object() {resources.GetString("lbIdiomas.Items"), resources.GetString("lbIdiomas.Items1"), resources.GetString("lbIdiomas.Items2"), resources.GetString("lbIdiomas.Items3"), resources.GetString("lbIdiomas.Items4"), resources.GetString("lbIdiomas.Items5"), resources.GetString("lbIdiomas.Items6")})
        Me.lbIdiomas.Name = "lbIdiomas"
        '
        'fr_Zoom4
        '
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.fr_Zoom4, "fr_Zoom4")
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        '
        'fr_Zoom3
        '
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.fr_Zoom3, "fr_Zoom3")
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        '
        'fr_Zoom2
        '
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.fr_Zoom2, "fr_Zoom2")
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        '
        'fr_Zoom1
        '
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.fr_Zoom1, "fr_Zoom1")
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        '
        'Bandera
        '
        resources.ApplyResources(Me.Bandera, "Bandera")
        Me.Bandera.Name = "Bandera"
        Me.Bandera.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Name = "Label1"
        '
        'lblDescuento
        '
        resources.ApplyResources(Me.lblDescuento, "lblDescuento")
        Me.lblDescuento.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblDescuento.Name = "lblDescuento"
        '
        'frMoneda
        '
        Me.frMoneda.Controls.Add(Me.lblNomMoneda)
        resources.ApplyResources(Me.frMoneda, "frMoneda")
        Me.frMoneda.Name = "frMoneda"
        Me.frMoneda.Tag = ""
        '
        'lblNomMoneda
        '
        Me.lblNomMoneda.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblNomMoneda, "lblNomMoneda")
        Me.lblNomMoneda.ForeColor = System.Drawing.Color.DarkRed
        Me.lblNomMoneda.Name = "lblNomMoneda"
        Me.lblNomMoneda.Tag = ""
        '
        'tmrTop
        '
        Me.tmrTop.Interval = 7390
        '
        'tmrTopBaja
        '
        Me.tmrTopBaja.Interval = 2600
        '
        'tmrfinDeuda
        '
        Me.tmrfinDeuda.Interval = 3000
        '
        'tmrModificarVenta
        '
        Me.tmrModificarVenta.Interval = 700
        '
        'tmrQuitarImg
        '
        Me.tmrQuitarImg.Interval = 3000
        '
        'tmrResalto
        '
        Me.tmrResalto.Interval = 1800
        '
        'tmrSinConexion
        '
        Me.tmrSinConexion.Interval = 3000
        '
        'tmr_Promo_1
        '
        Me.tmr_Promo_1.Interval = 3000
        '
        'frm_Caja
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frm_Caja"
        Me.fr_Hijo.ResumeLayout(False)
        Me.fr_Hijo.PerformLayout()
        Me.frPromoAzure.ResumeLayout(False)
        Me.frPromoAzure.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frSinConexion.ResumeLayout(False)
        Me.fr_UltimaVenta.ResumeLayout(False)
        Me.SeparacionH5.ResumeLayout(False)
        Me.SeparacionH5.PerformLayout()
        Me.frTop.ResumeLayout(False)
        Me.frTop.PerformLayout()
        CType(Me.gridTops, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frTerminarIngresoDeposito.ResumeLayout(False)
        Me.frTactil.ResumeLayout(False)
        Me.frProductos.ResumeLayout(False)
        Me.frProductos.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frFiltros.ResumeLayout(False)
        Me.frImagen.ResumeLayout(False)
        CType(Me.imgProdZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdBuscarProducto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.frAbonoVenta.ResumeLayout(False)
        Me.frModificandoCerrada.ResumeLayout(False)
        Me.frModificandoCerrada.PerformLayout()
        Me.frDeuda.ResumeLayout(False)
        Me.frDeuda.PerformLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frTarifas.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        CType(Me.picInfoTB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdBuscarCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frMoneda.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

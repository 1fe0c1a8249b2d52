Partial Class frmCobrar
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCobrar))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.frAbonoInfo = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdQuitarPropina = New System.Windows.Forms.Button()
        Me.frPagoMixto = New System.Windows.Forms.Panel()
        Me.txtMixtoCambio = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtMixtoEfectivo = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMixtoTarjeta = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.frImprimirFactura = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.optFactura = New System.Windows.Forms.RadioButton()
        Me.optFacturaA5 = New System.Windows.Forms.RadioButton()
        Me.optFactura10 = New System.Windows.Forms.RadioButton()
        Me.chkImprimirFactura = New System.Windows.Forms.CheckBox()
        Me.txtTotalIvaIncluido = New System.Windows.Forms.TextBox()
        Me.lblTotalIvaincluido = New System.Windows.Forms.Label()
        Me.txtSubTotal = New System.Windows.Forms.TextBox()
        Me.lblImpuesto = New System.Windows.Forms.Label()
        Me.lblSubtotal = New System.Windows.Forms.Label()
        Me.txtDescuentoValor = New System.Windows.Forms.TextBox()
        Me.txtRecargoValor = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblDescuentoTotal = New System.Windows.Forms.Label()
        Me.txtCambio = New System.Windows.Forms.TextBox()
        Me.txtEntrega = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblPropina = New System.Windows.Forms.Label()
        Me.txtDescuentoTotal = New System.Windows.Forms.TextBox()
        Me.lblTextoRecargo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDisponibles = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkTicketEmail = New System.Windows.Forms.CheckBox()
        Me.lblNomFPago = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanelFormasPago = New PanelTactil2017.PanelTactil()
        Me.chkImprimiCocina = New System.Windows.Forms.CheckBox()
        Me.chk_cajetin = New System.Windows.Forms.CheckBox()
        Me.chkImprimirTicket = New System.Windows.Forms.CheckBox()
        Me.txtTotalVenta = New System.Windows.Forms.TextBox()
        Me.txtImpuesto = New System.Windows.Forms.TextBox()
        Me.txtRecargo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblRecargo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPropina = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.bt_ce = New System.Windows.Forms.Button()
        Me.bt_0 = New System.Windows.Forms.Button()
        Me.bt_7 = New System.Windows.Forms.Button()
        Me.bt_3 = New System.Windows.Forms.Button()
        Me.bt_2 = New System.Windows.Forms.Button()
        Me.bt_1 = New System.Windows.Forms.Button()
        Me.bt_6 = New System.Windows.Forms.Button()
        Me.bt_4 = New System.Windows.Forms.Button()
        Me.bt_8 = New System.Windows.Forms.Button()
        Me.bt_5 = New System.Windows.Forms.Button()
        Me.bt_9 = New System.Windows.Forms.Button()
        Me.frBoletaFactura = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.rbFactura = New System.Windows.Forms.RadioButton()
        Me.optBoleta = New System.Windows.Forms.RadioButton()
        Me.cmbRepDom = New System.Windows.Forms.ComboBox()
        Me.btnBuscarCliente = New System.Windows.Forms.Button()
        Me.btnDescuento = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.cmdTerminarVenta = New System.Windows.Forms.Button()
        Me.tmrResalto = New System.Windows.Forms.Timer(Me._components)
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.fr_PanelDescuento = New System.Windows.Forms.Panel()
        Me.btnCancelarDescuento = New System.Windows.Forms.Button()
        Me.btnGuardarDescuento = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDescuento = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnHistorico = New System.Windows.Forms.Button()
        Me.PicEspera = New System.Windows.Forms.PictureBox()
        Me.cmdOtro = New System.Windows.Forms.Button()
        Me.btnVerTicket = New System.Windows.Forms.Button()
        Me.cmdDolar = New System.Windows.Forms.Button()
        Me.cmdEuro = New System.Windows.Forms.Button()
        Me.fr_teclado = New System.Windows.Forms.Panel()
        Me.frEnviandoTicketBai = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdBonoDenda = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.frAbonoInfo.SuspendLayout()
        Me.frPagoMixto.SuspendLayout()
        Me.frImprimirFactura.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.frBoletaFactura.SuspendLayout()
        Me.fr_PanelDescuento.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PicEspera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_teclado.SuspendLayout()
        Me.frEnviandoTicketBai.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.frAbonoInfo)
        Me.Panel1.Controls.Add(Me.cmdQuitarPropina)
        Me.Panel1.Controls.Add(Me.frPagoMixto)
        Me.Panel1.Controls.Add(Me.frImprimirFactura)
        Me.Panel1.Controls.Add(Me.chkImprimirFactura)
        Me.Panel1.Controls.Add(Me.txtTotalIvaIncluido)
        Me.Panel1.Controls.Add(Me.lblTotalIvaincluido)
        Me.Panel1.Controls.Add(Me.txtSubTotal)
        Me.Panel1.Controls.Add(Me.lblImpuesto)
        Me.Panel1.Controls.Add(Me.lblSubtotal)
        Me.Panel1.Controls.Add(Me.txtDescuentoValor)
        Me.Panel1.Controls.Add(Me.txtRecargoValor)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.lblDescuentoTotal)
        Me.Panel1.Controls.Add(Me.txtCambio)
        Me.Panel1.Controls.Add(Me.txtEntrega)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblPropina)
        Me.Panel1.Controls.Add(Me.txtDescuentoTotal)
        Me.Panel1.Controls.Add(Me.lblTextoRecargo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblDisponibles)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.chkTicketEmail)
        Me.Panel1.Controls.Add(Me.lblNomFPago)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.PanelFormasPago)
        Me.Panel1.Controls.Add(Me.chkImprimiCocina)
        Me.Panel1.Controls.Add(Me.chk_cajetin)
        Me.Panel1.Controls.Add(Me.chkImprimirTicket)
        Me.Panel1.Controls.Add(Me.txtTotalVenta)
        Me.Panel1.Controls.Add(Me.txtImpuesto)
        Me.Panel1.Controls.Add(Me.txtRecargo)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lblRecargo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtPropina)
        Me.Panel1.Controls.Add(Me.cmdBonoDenda)
        Me.Panel1.Location = New System.Drawing.Point(-3, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(579, 767)
        Me.Panel1.TabIndex = 0
        '
        'frAbonoInfo
        '
        Me.frAbonoInfo.BackColor = System.Drawing.Color.Silver
        Me.frAbonoInfo.Controls.Add(Me.Label7)
        Me.frAbonoInfo.Location = New System.Drawing.Point(-410, 308)
        Me.frAbonoInfo.Name = "frAbonoInfo"
        Me.frAbonoInfo.Size = New System.Drawing.Size(560, 151)
        Me.frAbonoInfo.TabIndex = 337
        Me.frAbonoInfo.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(12, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(533, 105)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "ESTAS REALIZANDO UN ABONO DE ALBARÁN. PUEDES ESCOGER EL PAGO DE ENTREGA A CUENT" &
    "A EN LA PARTE SUPERIOR DERECHA"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdQuitarPropina
        '
        Me.cmdQuitarPropina.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdQuitarPropina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdQuitarPropina.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdQuitarPropina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQuitarPropina.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuitarPropina.ForeColor = System.Drawing.Color.Black
        Me.cmdQuitarPropina.Location = New System.Drawing.Point(393, 127)
        Me.cmdQuitarPropina.Name = "cmdQuitarPropina"
        Me.cmdQuitarPropina.Size = New System.Drawing.Size(111, 23)
        Me.cmdQuitarPropina.TabIndex = 317
        Me.cmdQuitarPropina.Text = "Quitar Propina"
        Me.cmdQuitarPropina.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdQuitarPropina.UseVisualStyleBackColor = False
        Me.cmdQuitarPropina.Visible = False
        '
        'frPagoMixto
        '
        Me.frPagoMixto.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.frPagoMixto.Controls.Add(Me.txtMixtoCambio)
        Me.frPagoMixto.Controls.Add(Me.Label14)
        Me.frPagoMixto.Controls.Add(Me.txtMixtoEfectivo)
        Me.frPagoMixto.Controls.Add(Me.Label12)
        Me.frPagoMixto.Controls.Add(Me.txtMixtoTarjeta)
        Me.frPagoMixto.Controls.Add(Me.Label13)
        Me.frPagoMixto.Location = New System.Drawing.Point(-412, 240)
        Me.frPagoMixto.Name = "frPagoMixto"
        Me.frPagoMixto.Size = New System.Drawing.Size(547, 200)
        Me.frPagoMixto.TabIndex = 274
        Me.frPagoMixto.Visible = False
        '
        'txtMixtoCambio
        '
        Me.txtMixtoCambio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMixtoCambio.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMixtoCambio.Location = New System.Drawing.Point(235, 140)
        Me.txtMixtoCambio.Name = "txtMixtoCambio"
        Me.txtMixtoCambio.ReadOnly = True
        Me.txtMixtoCambio.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMixtoCambio.Size = New System.Drawing.Size(270, 49)
        Me.txtMixtoCambio.TabIndex = 73
        Me.txtMixtoCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(16, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 18)
        Me.Label14.TabIndex = 72
        Me.Label14.Text = "Entrega:"
        '
        'txtMixtoEfectivo
        '
        Me.txtMixtoEfectivo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMixtoEfectivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMixtoEfectivo.Location = New System.Drawing.Point(235, 78)
        Me.txtMixtoEfectivo.Name = "txtMixtoEfectivo"
        Me.txtMixtoEfectivo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMixtoEfectivo.Size = New System.Drawing.Size(270, 49)
        Me.txtMixtoEfectivo.TabIndex = 71
        Me.txtMixtoEfectivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(16, 103)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(203, 18)
        Me.Label12.TabIndex = 70
        Me.Label12.Text = "Efectivo de la caja (copa):"
        '
        'txtMixtoTarjeta
        '
        Me.txtMixtoTarjeta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMixtoTarjeta.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMixtoTarjeta.Location = New System.Drawing.Point(235, 14)
        Me.txtMixtoTarjeta.Name = "txtMixtoTarjeta"
        Me.txtMixtoTarjeta.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMixtoTarjeta.Size = New System.Drawing.Size(270, 49)
        Me.txtMixtoTarjeta.TabIndex = 69
        Me.txtMixtoTarjeta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(16, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(207, 18)
        Me.Label13.TabIndex = 68
        Me.Label13.Text = "Tarjeta de Credito (Datafono):"
        '
        'frImprimirFactura
        '
        Me.frImprimirFactura.Controls.Add(Me.Label16)
        Me.frImprimirFactura.Controls.Add(Me.optFactura)
        Me.frImprimirFactura.Controls.Add(Me.optFacturaA5)
        Me.frImprimirFactura.Controls.Add(Me.optFactura10)
        Me.frImprimirFactura.Location = New System.Drawing.Point(338, 459)
        Me.frImprimirFactura.Name = "frImprimirFactura"
        Me.frImprimirFactura.Size = New System.Drawing.Size(222, 100)
        Me.frImprimirFactura.TabIndex = 310
        Me.frImprimirFactura.Visible = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(3, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(214, 23)
        Me.Label16.TabIndex = 296
        Me.Label16.Text = "Imprimir:"
        '
        'optFactura
        '
        Me.optFactura.AutoSize = True
        Me.optFactura.BackColor = System.Drawing.Color.Transparent
        Me.optFactura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFactura.Location = New System.Drawing.Point(32, 29)
        Me.optFactura.Name = "optFactura"
        Me.optFactura.Size = New System.Drawing.Size(101, 20)
        Me.optFactura.TabIndex = 278
        Me.optFactura.TabStop = True
        Me.optFactura.Tag = " "
        Me.optFactura.Text = "A4 (Normal)"
        Me.optFactura.UseVisualStyleBackColor = False
        '
        'optFacturaA5
        '
        Me.optFacturaA5.AutoSize = True
        Me.optFacturaA5.BackColor = System.Drawing.Color.Transparent
        Me.optFacturaA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFacturaA5.Location = New System.Drawing.Point(32, 51)
        Me.optFacturaA5.Name = "optFacturaA5"
        Me.optFacturaA5.Size = New System.Drawing.Size(101, 20)
        Me.optFacturaA5.TabIndex = 279
        Me.optFacturaA5.TabStop = True
        Me.optFacturaA5.Tag = " "
        Me.optFacturaA5.Text = "A5 (Media)"
        Me.optFacturaA5.UseVisualStyleBackColor = False
        '
        'optFactura10
        '
        Me.optFactura10.AutoSize = True
        Me.optFactura10.BackColor = System.Drawing.Color.Transparent
        Me.optFactura10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFactura10.Location = New System.Drawing.Point(32, 73)
        Me.optFactura10.Name = "optFactura10"
        Me.optFactura10.Size = New System.Drawing.Size(125, 20)
        Me.optFactura10.TabIndex = 286
        Me.optFactura10.TabStop = True
        Me.optFactura10.Tag = " "
        Me.optFactura10.Text = "10 cm (Ticket)"
        Me.optFactura10.UseVisualStyleBackColor = False
        '
        'chkImprimirFactura
        '
        Me.chkImprimirFactura.AutoSize = True
        Me.chkImprimirFactura.BackColor = System.Drawing.Color.Transparent
        Me.chkImprimirFactura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImprimirFactura.Location = New System.Drawing.Point(46, 507)
        Me.chkImprimirFactura.Name = "chkImprimirFactura"
        Me.chkImprimirFactura.Size = New System.Drawing.Size(130, 20)
        Me.chkImprimirFactura.TabIndex = 309
        Me.chkImprimirFactura.Tag = " "
        Me.chkImprimirFactura.Text = "Imprimir Factura"
        Me.chkImprimirFactura.UseVisualStyleBackColor = False
        '
        'txtTotalIvaIncluido
        '
        Me.txtTotalIvaIncluido.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotalIvaIncluido.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIvaIncluido.Location = New System.Drawing.Point(461, 56)
        Me.txtTotalIvaIncluido.MaxLength = 50
        Me.txtTotalIvaIncluido.Name = "txtTotalIvaIncluido"
        Me.txtTotalIvaIncluido.ReadOnly = True
        Me.txtTotalIvaIncluido.Size = New System.Drawing.Size(78, 16)
        Me.txtTotalIvaIncluido.TabIndex = 308
        Me.txtTotalIvaIncluido.Text = "0,00"
        Me.txtTotalIvaIncluido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalIvaIncluido.Visible = False
        '
        'lblTotalIvaincluido
        '
        Me.lblTotalIvaincluido.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalIvaincluido.ForeColor = System.Drawing.Color.Black
        Me.lblTotalIvaincluido.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTotalIvaincluido.Location = New System.Drawing.Point(390, 56)
        Me.lblTotalIvaincluido.Name = "lblTotalIvaincluido"
        Me.lblTotalIvaincluido.Size = New System.Drawing.Size(117, 16)
        Me.lblTotalIvaincluido.TabIndex = 307
        Me.lblTotalIvaincluido.Text = "TOTAL:"
        Me.lblTotalIvaincluido.Visible = False
        '
        'txtSubTotal
        '
        Me.txtSubTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSubTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubTotal.Location = New System.Drawing.Point(291, 46)
        Me.txtSubTotal.MaxLength = 50
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.ReadOnly = True
        Me.txtSubTotal.Size = New System.Drawing.Size(78, 16)
        Me.txtSubTotal.TabIndex = 305
        Me.txtSubTotal.Text = "0,00"
        Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblImpuesto
        '
        Me.lblImpuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImpuesto.ForeColor = System.Drawing.Color.Black
        Me.lblImpuesto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblImpuesto.Location = New System.Drawing.Point(18, 112)
        Me.lblImpuesto.Name = "lblImpuesto"
        Me.lblImpuesto.Size = New System.Drawing.Size(117, 16)
        Me.lblImpuesto.TabIndex = 304
        Me.lblImpuesto.Text = "Impuesto"
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtotal.ForeColor = System.Drawing.Color.Black
        Me.lblSubtotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSubtotal.Location = New System.Drawing.Point(17, 46)
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Size = New System.Drawing.Size(117, 16)
        Me.lblSubtotal.TabIndex = 303
        Me.lblSubtotal.Text = "Subtotal"
        '
        'txtDescuentoValor
        '
        Me.txtDescuentoValor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescuentoValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuentoValor.Location = New System.Drawing.Point(291, 68)
        Me.txtDescuentoValor.MaxLength = 50
        Me.txtDescuentoValor.Name = "txtDescuentoValor"
        Me.txtDescuentoValor.ReadOnly = True
        Me.txtDescuentoValor.Size = New System.Drawing.Size(78, 16)
        Me.txtDescuentoValor.TabIndex = 301
        Me.txtDescuentoValor.Text = "0,00"
        Me.txtDescuentoValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRecargoValor
        '
        Me.txtRecargoValor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRecargoValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecargoValor.Location = New System.Drawing.Point(291, 90)
        Me.txtRecargoValor.MaxLength = 50
        Me.txtRecargoValor.Name = "txtRecargoValor"
        Me.txtRecargoValor.ReadOnly = True
        Me.txtRecargoValor.Size = New System.Drawing.Size(78, 16)
        Me.txtRecargoValor.TabIndex = 302
        Me.txtRecargoValor.Text = "0,00"
        Me.txtRecargoValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(18, 463)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(205, 23)
        Me.Label15.TabIndex = 294
        Me.Label15.Text = "Impresion por Defecto:"
        '
        'lblDescuentoTotal
        '
        Me.lblDescuentoTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescuentoTotal.ForeColor = System.Drawing.Color.Black
        Me.lblDescuentoTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescuentoTotal.Location = New System.Drawing.Point(17, 68)
        Me.lblDescuentoTotal.Name = "lblDescuentoTotal"
        Me.lblDescuentoTotal.Size = New System.Drawing.Size(117, 16)
        Me.lblDescuentoTotal.TabIndex = 74
        Me.lblDescuentoTotal.Text = "Descuento"
        '
        'txtCambio
        '
        Me.txtCambio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCambio.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCambio.Location = New System.Drawing.Point(144, 310)
        Me.txtCambio.MaxLength = 50
        Me.txtCambio.Name = "txtCambio"
        Me.txtCambio.ReadOnly = True
        Me.txtCambio.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCambio.Size = New System.Drawing.Size(372, 58)
        Me.txtCambio.TabIndex = 71
        Me.txtCambio.Text = "0,00"
        Me.txtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEntrega
        '
        Me.txtEntrega.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntrega.Location = New System.Drawing.Point(144, 240)
        Me.txtEntrega.MaxLength = 50
        Me.txtEntrega.Name = "txtEntrega"
        Me.txtEntrega.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtEntrega.Size = New System.Drawing.Size(372, 58)
        Me.txtEntrega.TabIndex = 1
        Me.txtEntrega.Text = "0,00"
        Me.txtEntrega.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(131, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 17)
        Me.Label6.TabIndex = 285
        Me.Label6.Text = "%"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPropina
        '
        Me.lblPropina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPropina.ForeColor = System.Drawing.Color.Black
        Me.lblPropina.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPropina.Location = New System.Drawing.Point(17, 134)
        Me.lblPropina.Name = "lblPropina"
        Me.lblPropina.Size = New System.Drawing.Size(108, 35)
        Me.lblPropina.TabIndex = 72
        Me.lblPropina.Text = "Extras(Propinas+ChipVip)"
        '
        'txtDescuentoTotal
        '
        Me.txtDescuentoTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescuentoTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuentoTotal.Location = New System.Drawing.Point(161, 68)
        Me.txtDescuentoTotal.MaxLength = 50
        Me.txtDescuentoTotal.Name = "txtDescuentoTotal"
        Me.txtDescuentoTotal.ReadOnly = True
        Me.txtDescuentoTotal.Size = New System.Drawing.Size(62, 16)
        Me.txtDescuentoTotal.TabIndex = 75
        Me.txtDescuentoTotal.Text = "0,00"
        Me.txtDescuentoTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTextoRecargo
        '
        Me.lblTextoRecargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextoRecargo.ForeColor = System.Drawing.Color.Black
        Me.lblTextoRecargo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTextoRecargo.Location = New System.Drawing.Point(131, 88)
        Me.lblTextoRecargo.Name = "lblTextoRecargo"
        Me.lblTextoRecargo.Size = New System.Drawing.Size(25, 18)
        Me.lblTextoRecargo.TabIndex = 288
        Me.lblTextoRecargo.Text = "%"
        Me.lblTextoRecargo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(13, 250)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 50)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Entrega a Cuenta:"
        '
        'lblDisponibles
        '
        Me.lblDisponibles.BackColor = System.Drawing.Color.White
        Me.lblDisponibles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisponibles.ForeColor = System.Drawing.Color.Black
        Me.lblDisponibles.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDisponibles.Location = New System.Drawing.Point(288, 571)
        Me.lblDisponibles.Name = "lblDisponibles"
        Me.lblDisponibles.Size = New System.Drawing.Size(63, 23)
        Me.lblDisponibles.TabIndex = 300
        Me.lblDisponibles.Text = "100"
        Me.lblDisponibles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(17, 571)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 299
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = " "
        '
        'chkTicketEmail
        '
        Me.chkTicketEmail.AutoSize = True
        Me.chkTicketEmail.BackColor = System.Drawing.Color.Transparent
        Me.chkTicketEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTicketEmail.Location = New System.Drawing.Point(46, 573)
        Me.chkTicketEmail.Name = "chkTicketEmail"
        Me.chkTicketEmail.Size = New System.Drawing.Size(235, 20)
        Me.chkTicketEmail.TabIndex = 292
        Me.chkTicketEmail.Tag = " "
        Me.chkTicketEmail.Text = "Imprimir Ticket por Email al Cliente"
        Me.chkTicketEmail.UseVisualStyleBackColor = False
        '
        'lblNomFPago
        '
        Me.lblNomFPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomFPago.Location = New System.Drawing.Point(16, 599)
        Me.lblNomFPago.Name = "lblNomFPago"
        Me.lblNomFPago.Size = New System.Drawing.Size(553, 29)
        Me.lblNomFPago.TabIndex = 283
        Me.lblNomFPago.Text = "Tarjeta de Credito (Datafono):"
        Me.lblNomFPago.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(17, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(499, 37)
        Me.Panel2.TabIndex = 284
        Me.Panel2.Tag = " "
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(1, -3)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(498, 37)
        Me.Label9.TabIndex = 65
        Me.Label9.Tag = " "
        Me.Label9.Text = "VENTA"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelFormasPago
        '
        Me.PanelFormasPago.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.PanelFormasPago.ColorActivado = True
        Me.PanelFormasPago.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.PanelFormasPago.ColorLabelAccionPanel = System.Drawing.Color.Transparent
        Me.PanelFormasPago.ColorVisible = False
        Me.PanelFormasPago.FlechaDerVisible = True
        Me.PanelFormasPago.FlechaIzqVisible = True
        Me.PanelFormasPago.Location = New System.Drawing.Point(9, 630)
        Me.PanelFormasPago.MovimientoActivado = False
        Me.PanelFormasPago.MovimientoVisible = False
        Me.PanelFormasPago.Name = "PanelFormasPago"
        Me.PanelFormasPago.NumColumnasPanelInterno = 4
        Me.PanelFormasPago.NumFilasPanelInterno = 2
        Me.PanelFormasPago.Size = New System.Drawing.Size(566, 129)
        Me.PanelFormasPago.TabIndex = 282
        Me.PanelFormasPago.Tag = ""
        '
        'chkImprimiCocina
        '
        Me.chkImprimiCocina.AutoSize = True
        Me.chkImprimiCocina.BackColor = System.Drawing.Color.Transparent
        Me.chkImprimiCocina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImprimiCocina.Location = New System.Drawing.Point(46, 528)
        Me.chkImprimiCocina.Name = "chkImprimiCocina"
        Me.chkImprimiCocina.Size = New System.Drawing.Size(147, 20)
        Me.chkImprimiCocina.TabIndex = 281
        Me.chkImprimiCocina.Tag = " "
        Me.chkImprimiCocina.Text = "Imprimir en Cocina"
        Me.chkImprimiCocina.UseVisualStyleBackColor = False
        '
        'chk_cajetin
        '
        Me.chk_cajetin.AutoSize = True
        Me.chk_cajetin.BackColor = System.Drawing.Color.Transparent
        Me.chk_cajetin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_cajetin.Location = New System.Drawing.Point(46, 550)
        Me.chk_cajetin.Name = "chk_cajetin"
        Me.chk_cajetin.Size = New System.Drawing.Size(107, 20)
        Me.chk_cajetin.TabIndex = 276
        Me.chk_cajetin.Tag = " "
        Me.chk_cajetin.Text = "Abrir Cajetin"
        Me.chk_cajetin.UseVisualStyleBackColor = False
        '
        'chkImprimirTicket
        '
        Me.chkImprimirTicket.AutoSize = True
        Me.chkImprimirTicket.BackColor = System.Drawing.Color.Transparent
        Me.chkImprimirTicket.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImprimirTicket.Location = New System.Drawing.Point(46, 487)
        Me.chkImprimirTicket.Name = "chkImprimirTicket"
        Me.chkImprimirTicket.Size = New System.Drawing.Size(120, 20)
        Me.chkImprimirTicket.TabIndex = 275
        Me.chkImprimirTicket.Tag = " "
        Me.chkImprimirTicket.Text = "Imprimir Ticket"
        Me.chkImprimirTicket.UseVisualStyleBackColor = False
        '
        'txtTotalVenta
        '
        Me.txtTotalVenta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotalVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalVenta.Location = New System.Drawing.Point(144, 168)
        Me.txtTotalVenta.MaxLength = 50
        Me.txtTotalVenta.Name = "txtTotalVenta"
        Me.txtTotalVenta.ReadOnly = True
        Me.txtTotalVenta.Size = New System.Drawing.Size(372, 58)
        Me.txtTotalVenta.TabIndex = 291
        Me.txtTotalVenta.Text = "0,00"
        Me.txtTotalVenta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtImpuesto
        '
        Me.txtImpuesto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtImpuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImpuesto.Location = New System.Drawing.Point(291, 112)
        Me.txtImpuesto.MaxLength = 50
        Me.txtImpuesto.Name = "txtImpuesto"
        Me.txtImpuesto.ReadOnly = True
        Me.txtImpuesto.Size = New System.Drawing.Size(78, 16)
        Me.txtImpuesto.TabIndex = 77
        Me.txtImpuesto.Text = "0,00"
        Me.txtImpuesto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRecargo
        '
        Me.txtRecargo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRecargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecargo.Location = New System.Drawing.Point(161, 90)
        Me.txtRecargo.MaxLength = 50
        Me.txtRecargo.Name = "txtRecargo"
        Me.txtRecargo.ReadOnly = True
        Me.txtRecargo.Size = New System.Drawing.Size(62, 16)
        Me.txtRecargo.TabIndex = 77
        Me.txtRecargo.Text = "0,00"
        Me.txtRecargo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(16, 195)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 23)
        Me.Label11.TabIndex = 290
        Me.Label11.Text = "TOTAL:"
        '
        'lblRecargo
        '
        Me.lblRecargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecargo.ForeColor = System.Drawing.Color.Black
        Me.lblRecargo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRecargo.Location = New System.Drawing.Point(17, 90)
        Me.lblRecargo.Name = "lblRecargo"
        Me.lblRecargo.Size = New System.Drawing.Size(86, 18)
        Me.lblRecargo.TabIndex = 76
        Me.lblRecargo.Text = "Recargo"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(15, 334)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 23)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Cambio:"
        '
        'txtPropina
        '
        Me.txtPropina.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPropina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropina.Location = New System.Drawing.Point(291, 134)
        Me.txtPropina.MaxLength = 50
        Me.txtPropina.Name = "txtPropina"
        Me.txtPropina.ReadOnly = True
        Me.txtPropina.Size = New System.Drawing.Size(78, 16)
        Me.txtPropina.TabIndex = 73
        Me.txtPropina.Text = "0,00"
        Me.txtPropina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Script MT Bold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(79, 238)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 80)
        Me.Button3.TabIndex = 281
        Me.Button3.Tag = " "
        Me.Button3.Text = " "
        Me.Button3.UseVisualStyleBackColor = True
        '
        'bt_ce
        '
        Me.bt_ce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ce.Image = CType(resources.GetObject("bt_ce.Image"), System.Drawing.Image)
        Me.bt_ce.Location = New System.Drawing.Point(158, 238)
        Me.bt_ce.Name = "bt_ce"
        Me.bt_ce.Size = New System.Drawing.Size(80, 80)
        Me.bt_ce.TabIndex = 273
        Me.bt_ce.Tag = " , "
        Me.bt_ce.UseVisualStyleBackColor = True
        '
        'bt_0
        '
        Me.bt_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_0.Image = CType(resources.GetObject("bt_0.Image"), System.Drawing.Image)
        Me.bt_0.Location = New System.Drawing.Point(0, 238)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.Size = New System.Drawing.Size(80, 80)
        Me.bt_0.TabIndex = 272
        Me.bt_0.Tag = " 0"
        Me.bt_0.UseVisualStyleBackColor = True
        '
        'bt_7
        '
        Me.bt_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_7.Image = CType(resources.GetObject("bt_7.Image"), System.Drawing.Image)
        Me.bt_7.Location = New System.Drawing.Point(0, 1)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.Size = New System.Drawing.Size(80, 80)
        Me.bt_7.TabIndex = 271
        Me.bt_7.Tag = " 7"
        Me.bt_7.UseVisualStyleBackColor = True
        '
        'bt_3
        '
        Me.bt_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_3.Image = CType(resources.GetObject("bt_3.Image"), System.Drawing.Image)
        Me.bt_3.Location = New System.Drawing.Point(158, 159)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.Size = New System.Drawing.Size(80, 80)
        Me.bt_3.TabIndex = 270
        Me.bt_3.Tag = " 3"
        Me.bt_3.UseVisualStyleBackColor = True
        '
        'bt_2
        '
        Me.bt_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_2.Image = CType(resources.GetObject("bt_2.Image"), System.Drawing.Image)
        Me.bt_2.Location = New System.Drawing.Point(79, 159)
        Me.bt_2.Name = "bt_2"
        Me.bt_2.Size = New System.Drawing.Size(80, 80)
        Me.bt_2.TabIndex = 269
        Me.bt_2.Tag = " 2"
        Me.bt_2.UseVisualStyleBackColor = True
        '
        'bt_1
        '
        Me.bt_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_1.Image = CType(resources.GetObject("bt_1.Image"), System.Drawing.Image)
        Me.bt_1.Location = New System.Drawing.Point(0, 159)
        Me.bt_1.Name = "bt_1"
        Me.bt_1.Size = New System.Drawing.Size(80, 80)
        Me.bt_1.TabIndex = 268
        Me.bt_1.Tag = " 1"
        Me.bt_1.UseVisualStyleBackColor = True
        '
        'bt_6
        '
        Me.bt_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_6.Image = CType(resources.GetObject("bt_6.Image"), System.Drawing.Image)
        Me.bt_6.Location = New System.Drawing.Point(158, 80)
        Me.bt_6.Name = "bt_6"
        Me.bt_6.Size = New System.Drawing.Size(80, 80)
        Me.bt_6.TabIndex = 265
        Me.bt_6.Tag = " 6"
        Me.bt_6.UseVisualStyleBackColor = True
        '
        'bt_4
        '
        Me.bt_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_4.Image = CType(resources.GetObject("bt_4.Image"), System.Drawing.Image)
        Me.bt_4.Location = New System.Drawing.Point(0, 80)
        Me.bt_4.Name = "bt_4"
        Me.bt_4.Size = New System.Drawing.Size(80, 80)
        Me.bt_4.TabIndex = 267
        Me.bt_4.Tag = " 4"
        Me.bt_4.UseVisualStyleBackColor = True
        '
        'bt_8
        '
        Me.bt_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_8.Image = CType(resources.GetObject("bt_8.Image"), System.Drawing.Image)
        Me.bt_8.Location = New System.Drawing.Point(79, 1)
        Me.bt_8.Name = "bt_8"
        Me.bt_8.Size = New System.Drawing.Size(80, 80)
        Me.bt_8.TabIndex = 263
        Me.bt_8.Tag = " 8"
        Me.bt_8.UseVisualStyleBackColor = True
        '
        'bt_5
        '
        Me.bt_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_5.Image = CType(resources.GetObject("bt_5.Image"), System.Drawing.Image)
        Me.bt_5.Location = New System.Drawing.Point(79, 80)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.Size = New System.Drawing.Size(80, 80)
        Me.bt_5.TabIndex = 266
        Me.bt_5.Tag = " 5"
        Me.bt_5.UseVisualStyleBackColor = True
        '
        'bt_9
        '
        Me.bt_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_9.Image = CType(resources.GetObject("bt_9.Image"), System.Drawing.Image)
        Me.bt_9.Location = New System.Drawing.Point(158, 1)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.Size = New System.Drawing.Size(80, 80)
        Me.bt_9.TabIndex = 264
        Me.bt_9.Tag = " 9"
        Me.bt_9.UseVisualStyleBackColor = True
        '
        'frBoletaFactura
        '
        Me.frBoletaFactura.BackColor = System.Drawing.Color.Transparent
        Me.frBoletaFactura.Controls.Add(Me.Label17)
        Me.frBoletaFactura.Controls.Add(Me.rbFactura)
        Me.frBoletaFactura.Controls.Add(Me.optBoleta)
        Me.frBoletaFactura.Location = New System.Drawing.Point(78, 402)
        Me.frBoletaFactura.Name = "frBoletaFactura"
        Me.frBoletaFactura.Size = New System.Drawing.Size(279, 73)
        Me.frBoletaFactura.TabIndex = 297
        Me.frBoletaFactura.Tag = " "
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(39, 3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 23)
        Me.Label17.TabIndex = 297
        Me.Label17.Text = "Numerar como:"
        '
        'rbFactura
        '
        Me.rbFactura.AutoSize = True
        Me.rbFactura.BackColor = System.Drawing.Color.Transparent
        Me.rbFactura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFactura.Location = New System.Drawing.Point(42, 51)
        Me.rbFactura.Name = "rbFactura"
        Me.rbFactura.Size = New System.Drawing.Size(75, 20)
        Me.rbFactura.TabIndex = 101
        Me.rbFactura.TabStop = True
        Me.rbFactura.Text = "Factura"
        Me.rbFactura.UseVisualStyleBackColor = False
        '
        'optBoleta
        '
        Me.optBoleta.AutoSize = True
        Me.optBoleta.BackColor = System.Drawing.Color.Transparent
        Me.optBoleta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBoleta.Location = New System.Drawing.Point(42, 27)
        Me.optBoleta.Name = "optBoleta"
        Me.optBoleta.Size = New System.Drawing.Size(171, 20)
        Me.optBoleta.TabIndex = 100
        Me.optBoleta.TabStop = True
        Me.optBoleta.Text = "Ticket (Normal)"
        Me.optBoleta.UseVisualStyleBackColor = False
        '
        'cmbRepDom
        '
        Me.cmbRepDom.FormattingEnabled = True
        Me.cmbRepDom.Location = New System.Drawing.Point(16, 521)
        Me.cmbRepDom.Name = "cmbRepDom"
        Me.cmbRepDom.Size = New System.Drawing.Size(269, 21)
        Me.cmbRepDom.TabIndex = 301
        Me.cmbRepDom.Visible = False
        '
        'btnBuscarCliente
        '
        Me.btnBuscarCliente.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnBuscarCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuscarCliente.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnBuscarCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscarCliente.ForeColor = System.Drawing.Color.Black
        Me.btnBuscarCliente.Image = CType(resources.GetObject("btnBuscarCliente.Image"), System.Drawing.Image)
        Me.btnBuscarCliente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuscarCliente.Location = New System.Drawing.Point(585, 650)
        Me.btnBuscarCliente.Name = "btnBuscarCliente"
        Me.btnBuscarCliente.Size = New System.Drawing.Size(157, 55)
        Me.btnBuscarCliente.TabIndex = 276
        Me.btnBuscarCliente.Text = "Datos del Cliente"
        Me.btnBuscarCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscarCliente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBuscarCliente.UseVisualStyleBackColor = False
        '
        'btnDescuento
        '
        Me.btnDescuento.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnDescuento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDescuento.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDescuento.ForeColor = System.Drawing.Color.Black
        Me.btnDescuento.Image = CType(resources.GetObject("btnDescuento.Image"), System.Drawing.Image)
        Me.btnDescuento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDescuento.Location = New System.Drawing.Point(741, 650)
        Me.btnDescuento.Name = "btnDescuento"
        Me.btnDescuento.Size = New System.Drawing.Size(157, 55)
        Me.btnDescuento.TabIndex = 277
        Me.btnDescuento.Text = "Descuento"
        Me.btnDescuento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDescuento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDescuento.UseVisualStyleBackColor = False
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.Black
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(585, 704)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(313, 55)
        Me.btnSalir.TabIndex = 278
        Me.btnSalir.Text = "Volver a la Venta"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'cmdTerminarVenta
        '
        Me.cmdTerminarVenta.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdTerminarVenta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTerminarVenta.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdTerminarVenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTerminarVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTerminarVenta.ForeColor = System.Drawing.Color.Black
        Me.cmdTerminarVenta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTerminarVenta.Location = New System.Drawing.Point(328, 650)
        Me.cmdTerminarVenta.Name = "cmdTerminarVenta"
        Me.cmdTerminarVenta.Size = New System.Drawing.Size(100, 110)
        Me.cmdTerminarVenta.TabIndex = 280
        Me.cmdTerminarVenta.Text = "Terminar Venta"
        Me.cmdTerminarVenta.UseVisualStyleBackColor = False
        Me.cmdTerminarVenta.Visible = False
        '
        'tmrResalto
        '
        Me.tmrResalto.Interval = 500
        '
        'lblCliente
        '
        Me.lblCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(137, 631)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(291, 18)
        Me.lblCliente.TabIndex = 284
        Me.lblCliente.Text = "lblCliente"
        Me.lblCliente.Visible = False
        '
        'fr_PanelDescuento
        '
        Me.fr_PanelDescuento.BackColor = System.Drawing.Color.Transparent
        Me.fr_PanelDescuento.Controls.Add(Me.btnCancelarDescuento)
        Me.fr_PanelDescuento.Controls.Add(Me.btnGuardarDescuento)
        Me.fr_PanelDescuento.Controls.Add(Me.Label10)
        Me.fr_PanelDescuento.Controls.Add(Me.txtDescuento)
        Me.fr_PanelDescuento.Controls.Add(Me.Label8)
        Me.fr_PanelDescuento.Location = New System.Drawing.Point(585, 551)
        Me.fr_PanelDescuento.Name = "fr_PanelDescuento"
        Me.fr_PanelDescuento.Size = New System.Drawing.Size(414, 76)
        Me.fr_PanelDescuento.TabIndex = 291
        Me.fr_PanelDescuento.Tag = " "
        Me.fr_PanelDescuento.Visible = False
        '
        'btnCancelarDescuento
        '
        Me.btnCancelarDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelarDescuento.Font = New System.Drawing.Font("Script MT Bold", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelarDescuento.Image = CType(resources.GetObject("btnCancelarDescuento.Image"), System.Drawing.Image)
        Me.btnCancelarDescuento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelarDescuento.Location = New System.Drawing.Point(308, 7)
        Me.btnCancelarDescuento.Name = "btnCancelarDescuento"
        Me.btnCancelarDescuento.Size = New System.Drawing.Size(101, 62)
        Me.btnCancelarDescuento.TabIndex = 367
        Me.btnCancelarDescuento.Tag = ""
        Me.btnCancelarDescuento.Text = "Cancelar"
        Me.btnCancelarDescuento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelarDescuento.UseVisualStyleBackColor = True
        '
        'btnGuardarDescuento
        '
        Me.btnGuardarDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGuardarDescuento.Font = New System.Drawing.Font("Script MT Bold", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardarDescuento.Image = CType(resources.GetObject("btnGuardarDescuento.Image"), System.Drawing.Image)
        Me.btnGuardarDescuento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGuardarDescuento.Location = New System.Drawing.Point(209, 7)
        Me.btnGuardarDescuento.Name = "btnGuardarDescuento"
        Me.btnGuardarDescuento.Size = New System.Drawing.Size(100, 62)
        Me.btnGuardarDescuento.TabIndex = 366
        Me.btnGuardarDescuento.Tag = ""
        Me.btnGuardarDescuento.Text = "Guardar"
        Me.btnGuardarDescuento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGuardarDescuento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGuardarDescuento.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(156, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 30)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "%"
        '
        'txtDescuento
        '
        Me.txtDescuento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuento.Location = New System.Drawing.Point(6, 34)
        Me.txtDescuento.MaxLength = 50
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDescuento.Size = New System.Drawing.Size(150, 29)
        Me.txtDescuento.TabIndex = 74
        Me.txtDescuento.Text = "25"
        Me.txtDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(3, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(185, 23)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "Descuento :"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnHistorico)
        Me.Panel4.Controls.Add(Me.PicEspera)
        Me.Panel4.Controls.Add(Me.cmdOtro)
        Me.Panel4.Controls.Add(Me.cmdTerminarVenta)
        Me.Panel4.Controls.Add(Me.btnVerTicket)
        Me.Panel4.Controls.Add(Me.cmdDolar)
        Me.Panel4.Controls.Add(Me.cmdEuro)
        Me.Panel4.Controls.Add(Me.frBoletaFactura)
        Me.Panel4.Controls.Add(Me.cmbRepDom)
        Me.Panel4.Controls.Add(Me.fr_teclado)
        Me.Panel4.Controls.Add(Me.frEnviandoTicketBai)
        Me.Panel4.Controls.Add(Me.lblCliente)
        Me.Panel4.Location = New System.Drawing.Point(569, -1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(440, 768)
        Me.Panel4.TabIndex = 293
        '
        'btnHistorico
        '
        Me.btnHistorico.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnHistorico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHistorico.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnHistorico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHistorico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHistorico.ForeColor = System.Drawing.Color.Black
        Me.btnHistorico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHistorico.Location = New System.Drawing.Point(16, 631)
        Me.btnHistorico.Name = "btnHistorico"
        Me.btnHistorico.Size = New System.Drawing.Size(115, 21)
        Me.btnHistorico.TabIndex = 322
        Me.btnHistorico.Text = "Ver historico"
        Me.btnHistorico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnHistorico.UseVisualStyleBackColor = False
        Me.btnHistorico.Visible = False
        '
        'PicEspera
        '
        Me.PicEspera.Image = CType(resources.GetObject("PicEspera.Image"), System.Drawing.Image)
        Me.PicEspera.Location = New System.Drawing.Point(330, 630)
        Me.PicEspera.Name = "PicEspera"
        Me.PicEspera.Size = New System.Drawing.Size(100, 14)
        Me.PicEspera.TabIndex = 314
        Me.PicEspera.TabStop = False
        Me.PicEspera.Visible = False
        '
        'cmdOtro
        '
        Me.cmdOtro.BackColor = System.Drawing.Color.Silver
        Me.cmdOtro.FlatAppearance.BorderSize = 0
        Me.cmdOtro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOtro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOtro.Location = New System.Drawing.Point(142, 364)
        Me.cmdOtro.Name = "cmdOtro"
        Me.cmdOtro.Size = New System.Drawing.Size(55, 25)
        Me.cmdOtro.TabIndex = 313
        Me.cmdOtro.UseVisualStyleBackColor = False
        '
        'btnVerTicket
        '
        Me.btnVerTicket.BackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnVerTicket.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerTicket.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnVerTicket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerTicket.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerTicket.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnVerTicket.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVerTicket.Location = New System.Drawing.Point(403, 6)
        Me.btnVerTicket.Name = "btnVerTicket"
        Me.btnVerTicket.Size = New System.Drawing.Size(37, 348)
        Me.btnVerTicket.TabIndex = 302
        Me.btnVerTicket.Tag = " "
        Me.btnVerTicket.Text = "V E R   T I C K E T"
        Me.btnVerTicket.UseVisualStyleBackColor = False
        '
        'cmdDolar
        '
        Me.cmdDolar.FlatAppearance.BorderSize = 0
        Me.cmdDolar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDolar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDolar.Image = CType(resources.GetObject("cmdDolar.Image"), System.Drawing.Image)
        Me.cmdDolar.Location = New System.Drawing.Point(247, 364)
        Me.cmdDolar.Name = "cmdDolar"
        Me.cmdDolar.Size = New System.Drawing.Size(52, 25)
        Me.cmdDolar.TabIndex = 312
        Me.cmdDolar.UseVisualStyleBackColor = True
        '
        'cmdEuro
        '
        Me.cmdEuro.FlatAppearance.BorderSize = 0
        Me.cmdEuro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEuro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEuro.Image = CType(resources.GetObject("cmdEuro.Image"), System.Drawing.Image)
        Me.cmdEuro.Location = New System.Drawing.Point(196, 364)
        Me.cmdEuro.Name = "cmdEuro"
        Me.cmdEuro.Size = New System.Drawing.Size(55, 25)
        Me.cmdEuro.TabIndex = 311
        Me.cmdEuro.UseVisualStyleBackColor = True
        '
        'fr_teclado
        '
        Me.fr_teclado.Controls.Add(Me.bt_7)
        Me.fr_teclado.Controls.Add(Me.bt_8)
        Me.fr_teclado.Controls.Add(Me.bt_9)
        Me.fr_teclado.Controls.Add(Me.bt_4)
        Me.fr_teclado.Controls.Add(Me.bt_5)
        Me.fr_teclado.Controls.Add(Me.bt_6)
        Me.fr_teclado.Controls.Add(Me.bt_1)
        Me.fr_teclado.Controls.Add(Me.bt_2)
        Me.fr_teclado.Controls.Add(Me.bt_3)
        Me.fr_teclado.Controls.Add(Me.bt_0)
        Me.fr_teclado.Controls.Add(Me.Button3)
        Me.fr_teclado.Controls.Add(Me.bt_ce)
        Me.fr_teclado.Location = New System.Drawing.Point(92, 36)
        Me.fr_teclado.Name = "fr_teclado"
        Me.fr_teclado.Size = New System.Drawing.Size(238, 319)
        Me.fr_teclado.TabIndex = 315
        '
        'frEnviandoTicketBai
        '
        Me.frEnviandoTicketBai.Controls.Add(Me.ProgressBar1)
        Me.frEnviandoTicketBai.Controls.Add(Me.Label21)
        Me.frEnviandoTicketBai.Location = New System.Drawing.Point(19, 487)
        Me.frEnviandoTicketBai.Name = "frEnviandoTicketBai"
        Me.frEnviandoTicketBai.Size = New System.Drawing.Size(403, 27)
        Me.frEnviandoTicketBai.TabIndex = 320
        Me.frEnviandoTicketBai.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(174, 8)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(229, 12)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(3, 5)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(161, 18)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Enviando a TicketBai..."
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(972, 401)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1009, 366)
        Me.Panel3.TabIndex = 294
        Me.Panel3.Visible = False
        '
        'cmdBonoDenda
        '
        Me.cmdBonoDenda.BackColor = System.Drawing.Color.White
        Me.cmdBonoDenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBonoDenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBonoDenda.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdBonoDenda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdBonoDenda.Location = New System.Drawing.Point(144, 389)
        Me.cmdBonoDenda.Name = "cmdBonoDenda"
        Me.cmdBonoDenda.Size = New System.Drawing.Size(205, 23)
        Me.cmdBonoDenda.TabIndex = 339
        Me.cmdBonoDenda.Text = "DEPOSITO"
        Me.cmdBonoDenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdBonoDenda.UseVisualStyleBackColor = False
        Me.cmdBonoDenda.Visible = False
        '
        'frmCobrar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 768)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.fr_PanelDescuento)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnDescuento)
        Me.Controls.Add(Me.btnBuscarCliente)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCobrar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmCobrar"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.frAbonoInfo.ResumeLayout(False)
        Me.frPagoMixto.ResumeLayout(False)
        Me.frPagoMixto.PerformLayout()
        Me.frImprimirFactura.ResumeLayout(False)
        Me.frImprimirFactura.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.frBoletaFactura.ResumeLayout(False)
        Me.frBoletaFactura.PerformLayout()
        Me.fr_PanelDescuento.ResumeLayout(False)
        Me.fr_PanelDescuento.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PicEspera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_teclado.ResumeLayout(False)
        Me.frEnviandoTicketBai.ResumeLayout(False)
        Me.frEnviandoTicketBai.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

Partial Class frmCobroParcial
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCobroParcial))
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel_datos_venta = New System.Windows.Forms.Panel()
        Me.LblNumFacturaInfo = New System.Windows.Forms.Label()
        Me.lbl_mesa = New System.Windows.Forms.Label()
        Me.lbl_salon = New System.Windows.Forms.Label()
        Me.lbl_Empleado = New System.Windows.Forms.Label()
        Me.lb_codigoempleado = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblNumFacturaInfo_2 = New System.Windows.Forms.Label()
        Me.lbl_mesa_2 = New System.Windows.Forms.Label()
        Me.lbl_salon_2 = New System.Windows.Forms.Label()
        Me.lbl_Empleado_2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_totalventa_origen = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_totalventa = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.bt_cobrar = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.grid_Detalles = New System.Windows.Forms.DataGridView()
        Me.unidades_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndiceMenu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaImpresion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Primero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Segundo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_unit_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalConDescuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Num_Factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductoDeMenu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Menu_item = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodMenu_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servido = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tipoimpuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codfamilia_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indice_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_Detalles_2 = New System.Windows.Forms.DataGridView()
        Me.unidades_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.primero_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.segundo_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.postre_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_unit_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomempleado_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalConDescuento_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.num_factura_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargo_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.productodemenu_2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Menu_item_2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IndiceMenu_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codmenu_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servido_2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tipoimpuesto_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codfamilia_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indice_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orden_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaImpresion_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel_datos_venta.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelFondo.SuspendLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_Detalles_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_datos_venta
        '
        Me.Panel_datos_venta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_datos_venta.Controls.Add(Me.LblNumFacturaInfo)
        Me.Panel_datos_venta.Controls.Add(Me.lbl_mesa)
        Me.Panel_datos_venta.Controls.Add(Me.lbl_salon)
        Me.Panel_datos_venta.Controls.Add(Me.lbl_Empleado)
        Me.Panel_datos_venta.Controls.Add(Me.lb_codigoempleado)
        Me.Panel_datos_venta.Controls.Add(Me.Label3)
        Me.Panel_datos_venta.Controls.Add(Me.Label8)
        Me.Panel_datos_venta.Controls.Add(Me.Label1)
        Me.Panel_datos_venta.Controls.Add(Me.Label2)
        Me.Panel_datos_venta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel_datos_venta.Location = New System.Drawing.Point(12, 37)
        Me.Panel_datos_venta.Name = "Panel_datos_venta"
        Me.Panel_datos_venta.Size = New System.Drawing.Size(416, 47)
        Me.Panel_datos_venta.TabIndex = 348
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
        Me.LblNumFacturaInfo.Text = "0000"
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
        Me.lbl_mesa.Text = "99"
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
        Me.lbl_salon.Text = "MUÑECOS"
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
        Me.lbl_Empleado.Text = "EVVOVEL"
        '
        'lb_codigoempleado
        '
        Me.lb_codigoempleado.AutoSize = True
        Me.lb_codigoempleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_codigoempleado.Location = New System.Drawing.Point(382, 40)
        Me.lb_codigoempleado.Name = "lb_codigoempleado"
        Me.lb_codigoempleado.Size = New System.Drawing.Size(100, 13)
        Me.lb_codigoempleado.TabIndex = 276
        Me.lb_codigoempleado.Text = "Media_Consumicion"
        Me.lb_codigoempleado.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(335, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 274
        Me.Label3.Text = "EVVOVEL"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(276, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 269
        Me.Label8.Text = "CRIADORA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(54, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 268
        Me.Label1.Text = "MUÑECOS"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 266
        Me.Label2.Text = "NUM 99"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LblNumFacturaInfo_2)
        Me.Panel1.Controls.Add(Me.lbl_mesa_2)
        Me.Panel1.Controls.Add(Me.lbl_salon_2)
        Me.Panel1.Controls.Add(Me.lbl_Empleado_2)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(580, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(416, 47)
        Me.Panel1.TabIndex = 349
        '
        'LblNumFacturaInfo_2
        '
        Me.LblNumFacturaInfo_2.AutoSize = True
        Me.LblNumFacturaInfo_2.BackColor = System.Drawing.Color.Transparent
        Me.LblNumFacturaInfo_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNumFacturaInfo_2.Location = New System.Drawing.Point(276, 22)
        Me.LblNumFacturaInfo_2.Name = "LblNumFacturaInfo_2"
        Me.LblNumFacturaInfo_2.Size = New System.Drawing.Size(28, 13)
        Me.LblNumFacturaInfo_2.TabIndex = 280
        Me.LblNumFacturaInfo_2.Text = "0000"
        '
        'lbl_mesa_2
        '
        Me.lbl_mesa_2.AutoSize = True
        Me.lbl_mesa_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mesa_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mesa_2.Location = New System.Drawing.Point(13, 16)
        Me.lbl_mesa_2.Name = "lbl_mesa_2"
        Me.lbl_mesa_2.Size = New System.Drawing.Size(27, 25)
        Me.lbl_mesa_2.TabIndex = 279
        Me.lbl_mesa_2.Text = "99"
        '
        'lbl_salon_2
        '
        Me.lbl_salon_2.AutoSize = True
        Me.lbl_salon_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_salon_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_salon_2.Location = New System.Drawing.Point(57, 22)
        Me.lbl_salon_2.Name = "lbl_salon_2"
        Me.lbl_salon_2.Size = New System.Drawing.Size(46, 13)
        Me.lbl_salon_2.TabIndex = 278
        Me.lbl_salon_2.Text = "MUÑECOS"
        '
        'lbl_Empleado_2
        '
        Me.lbl_Empleado_2.AutoSize = True
        Me.lbl_Empleado_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Empleado_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Empleado_2.Location = New System.Drawing.Point(335, 22)
        Me.lbl_Empleado_2.Name = "lbl_Empleado_2"
        Me.lbl_Empleado_2.Size = New System.Drawing.Size(69, 13)
        Me.lbl_Empleado_2.TabIndex = 277
        Me.lbl_Empleado_2.Text = "EVVOVEL"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(382, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 276
        Me.Label9.Text = "Media_Consumicion"
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(335, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 274
        Me.Label10.Text = "EVVOVEL"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(276, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 269
        Me.Label11.Text = "CRIADORA"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(54, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 13)
        Me.Label12.TabIndex = 268
        Me.Label12.Text = "MUÑECOS"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 13)
        Me.Label13.TabIndex = 266
        Me.Label13.Text = "NUM 99"
        '
        'txt_totalventa_origen
        '
        Me.txt_totalventa_origen.BackColor = System.Drawing.Color.White
        Me.txt_totalventa_origen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_totalventa_origen.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_totalventa_origen.Location = New System.Drawing.Point(227, 651)
        Me.txt_totalventa_origen.MaxLength = 50
        Me.txt_totalventa_origen.Name = "txt_totalventa_origen"
        Me.txt_totalventa_origen.ReadOnly = True
        Me.txt_totalventa_origen.Size = New System.Drawing.Size(202, 26)
        Me.txt_totalventa_origen.TabIndex = 353
        Me.txt_totalventa_origen.Text = "0,00 €"
        Me.txt_totalventa_origen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(24, 657)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(185, 23)
        Me.Label14.TabIndex = 352
        Me.Label14.Text = "Total Cobrar Mesa"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(13, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(415, 23)
        Me.Label15.TabIndex = 354
        Me.Label15.Text = "DETALLE_COBRO_PROVISIONAL_1"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(579, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(417, 23)
        Me.Label17.TabIndex = 356
        Me.Label17.Text = "DETALLE_COBRO_PROVISIONAL_2"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_totalventa
        '
        Me.txt_totalventa.BackColor = System.Drawing.Color.White
        Me.txt_totalventa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_totalventa.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_totalventa.Location = New System.Drawing.Point(791, 651)
        Me.txt_totalventa.MaxLength = 50
        Me.txt_totalventa.Name = "txt_totalventa"
        Me.txt_totalventa.ReadOnly = True
        Me.txt_totalventa.Size = New System.Drawing.Size(202, 26)
        Me.txt_totalventa.TabIndex = 358
        Me.txt_totalventa.Text = "0,00 €"
        Me.txt_totalventa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(588, 657)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(185, 23)
        Me.Label18.TabIndex = 357
        Me.Label18.Text = "Total Consumido"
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
        Me.bt_cobrar.Location = New System.Drawing.Point(580, 688)
        Me.bt_cobrar.Name = "bt_cobrar"
        Me.bt_cobrar.Size = New System.Drawing.Size(416, 75)
        Me.bt_cobrar.TabIndex = 359
        Me.bt_cobrar.Text = "COBRO_DE_TODA_UNA_MESA"
        Me.bt_cobrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cobrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_cobrar.UseVisualStyleBackColor = False
        Me.bt_cobrar.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(445, 108)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(116, 537)
        Me.Button1.TabIndex = 360
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'bt_salir
        '
        Me.bt_salir.BackColor = System.Drawing.SystemColors.Control
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Default
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.Location = New System.Drawing.Point(13, 688)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(416, 75)
        Me.bt_salir.TabIndex = 361
        Me.bt_salir.Text = "SALIR"
        Me.bt_salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = False
        '
        'PanelFondo
        '
        Me.PanelFondo.Controls.Add(Me.grid_Detalles)
        Me.PanelFondo.Controls.Add(Me.Panel_datos_venta)
        Me.PanelFondo.Controls.Add(Me.grid_Detalles_2)
        Me.PanelFondo.Controls.Add(Me.Panel1)
        Me.PanelFondo.Controls.Add(Me.bt_salir)
        Me.PanelFondo.Controls.Add(Me.Button1)
        Me.PanelFondo.Controls.Add(Me.Label14)
        Me.PanelFondo.Controls.Add(Me.bt_cobrar)
        Me.PanelFondo.Controls.Add(Me.txt_totalventa_origen)
        Me.PanelFondo.Controls.Add(Me.txt_totalventa)
        Me.PanelFondo.Controls.Add(Me.Label15)
        Me.PanelFondo.Controls.Add(Me.Label18)
        Me.PanelFondo.Controls.Add(Me.Label17)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1008, 769)
        Me.PanelFondo.TabIndex = 363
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Detalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.unidades_item, Me.IndiceMenu, Me.ZonaImpresion, Me.Primero, Me.Segundo, Me.Postre, Me.codigo_item, Me.nombre_item, Me.precio_unit_item, Me.descuento_item, Me.nomempleado_item, Me.Precio, Me.TotalConDescuento, Me.Num_Factura, Me.recargo_item, Me.ProductoDeMenu, Me.Menu_item, Me.CodMenu_item, Me.impuesto_item, Me.servido, Me.tipoimpuesto_item, Me.codempleado_item, Me.codfamilia_item, Me.indice_item, Me.orden})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_Detalles.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles.Location = New System.Drawing.Point(10, 108)
        Me.grid_Detalles.MultiSelect = False
        Me.grid_Detalles.Name = "grid_Detalles"
        Me.grid_Detalles.ReadOnly = True
        Me.grid_Detalles.RowHeadersVisible = False
        Me.grid_Detalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles.Size = New System.Drawing.Size(417, 537)
        Me.grid_Detalles.TabIndex = 364
        '
        'unidades_item
        '
        Me.unidades_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.unidades_item.DataPropertyName = "num_unidades_item"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.unidades_item.DefaultCellStyle = DataGridViewCellStyle3
        Me.unidades_item.FillWeight = 25.0!
        Me.unidades_item.HeaderText = "uds"
        Me.unidades_item.Name = "unidades_item"
        Me.unidades_item.ReadOnly = True
        '
        'IndiceMenu
        '
        Me.IndiceMenu.DataPropertyName = "IndiceMenu"
        Me.IndiceMenu.HeaderText = "IndiceMenu"
        Me.IndiceMenu.Name = "IndiceMenu"
        Me.IndiceMenu.ReadOnly = True
        Me.IndiceMenu.Visible = False
        '
        'ZonaImpresion
        '
        Me.ZonaImpresion.HeaderText = "ZonaImpresion"
        Me.ZonaImpresion.Name = "ZonaImpresion"
        Me.ZonaImpresion.ReadOnly = True
        Me.ZonaImpresion.Visible = False
        '
        'Primero
        '
        Me.Primero.DataPropertyName = "primero"
        Me.Primero.HeaderText = "Primero"
        Me.Primero.Name = "Primero"
        Me.Primero.ReadOnly = True
        Me.Primero.Visible = False
        '
        'Segundo
        '
        Me.Segundo.DataPropertyName = "segundo"
        Me.Segundo.HeaderText = "Segundo"
        Me.Segundo.Name = "Segundo"
        Me.Segundo.ReadOnly = True
        Me.Segundo.Visible = False
        '
        'Postre
        '
        Me.Postre.DataPropertyName = "postre"
        Me.Postre.HeaderText = "Postre"
        Me.Postre.Name = "Postre"
        Me.Postre.ReadOnly = True
        Me.Postre.Visible = False
        '
        'codigo_item
        '
        Me.codigo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codigo_item.DataPropertyName = "cod_item"
        Me.codigo_item.HeaderText = "cod_item"
        Me.codigo_item.Name = "codigo_item"
        Me.codigo_item.ReadOnly = True
        Me.codigo_item.Visible = False
        '
        'nombre_item
        '
        Me.nombre_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item.DataPropertyName = "nombre_item"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nombre_item.DefaultCellStyle = DataGridViewCellStyle4
        Me.nombre_item.FillWeight = 125.0!
        Me.nombre_item.HeaderText = "nombre_item"
        Me.nombre_item.Name = "nombre_item"
        Me.nombre_item.ReadOnly = True
        '
        'precio_unit_item
        '
        Me.precio_unit_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_unit_item.DataPropertyName = "precio_item"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "C2"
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
        Me.descuento_item.DataPropertyName = "desc_item"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.descuento_item.DefaultCellStyle = DataGridViewCellStyle6
        Me.descuento_item.FillWeight = 25.0!
        Me.descuento_item.HeaderText = "Desc."
        Me.descuento_item.Name = "descuento_item"
        Me.descuento_item.ReadOnly = True
        Me.descuento_item.Visible = False
        '
        'nomempleado_item
        '
        Me.nomempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomempleado_item.DataPropertyName = "nombre_empleado"
        Me.nomempleado_item.HeaderText = "Pedido_por"
        Me.nomempleado_item.Name = "nomempleado_item"
        Me.nomempleado_item.ReadOnly = True
        Me.nomempleado_item.Visible = False
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Precio.DataPropertyName = "importe_item"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "C2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle7
        Me.Precio.FillWeight = 40.0!
        Me.Precio.HeaderText = "Total"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'TotalConDescuento
        '
        Me.TotalConDescuento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "C2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.TotalConDescuento.DefaultCellStyle = DataGridViewCellStyle8
        Me.TotalConDescuento.FillWeight = 40.0!
        Me.TotalConDescuento.HeaderText = "Total"
        Me.TotalConDescuento.Name = "TotalConDescuento"
        Me.TotalConDescuento.ReadOnly = True
        Me.TotalConDescuento.Visible = False
        '
        'Num_Factura
        '
        Me.Num_Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Num_Factura.DataPropertyName = "num_factura"
        Me.Num_Factura.HeaderText = "Num_Factura"
        Me.Num_Factura.Name = "Num_Factura"
        Me.Num_Factura.ReadOnly = True
        Me.Num_Factura.Visible = False
        '
        'recargo_item
        '
        Me.recargo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.recargo_item.DataPropertyName = "recargo_item"
        Me.recargo_item.HeaderText = "Suplemento"
        Me.recargo_item.Name = "recargo_item"
        Me.recargo_item.ReadOnly = True
        Me.recargo_item.Visible = False
        '
        'ProductoDeMenu
        '
        Me.ProductoDeMenu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductoDeMenu.DataPropertyName = "producto_menu"
        Me.ProductoDeMenu.HeaderText = "Menu"
        Me.ProductoDeMenu.Name = "ProductoDeMenu"
        Me.ProductoDeMenu.ReadOnly = True
        Me.ProductoDeMenu.Visible = False
        '
        'Menu_item
        '
        Me.Menu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Menu_item.DataPropertyName = "menu_principal_item"
        Me.Menu_item.HeaderText = "Menu"
        Me.Menu_item.Name = "Menu_item"
        Me.Menu_item.ReadOnly = True
        Me.Menu_item.Visible = False
        '
        'CodMenu_item
        '
        Me.CodMenu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CodMenu_item.DataPropertyName = "codmenu_item"
        Me.CodMenu_item.HeaderText = "CodMenu"
        Me.CodMenu_item.Name = "CodMenu_item"
        Me.CodMenu_item.ReadOnly = True
        Me.CodMenu_item.Visible = False
        '
        'impuesto_item
        '
        Me.impuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.impuesto_item.DataPropertyName = "impuesto_item"
        Me.impuesto_item.HeaderText = "impuesto_item"
        Me.impuesto_item.Name = "impuesto_item"
        Me.impuesto_item.ReadOnly = True
        Me.impuesto_item.Visible = False
        '
        'servido
        '
        Me.servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.servido.DataPropertyName = "servido"
        Me.servido.HeaderText = "servido_item"
        Me.servido.Name = "servido"
        Me.servido.ReadOnly = True
        Me.servido.Visible = False
        '
        'tipoimpuesto_item
        '
        Me.tipoimpuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipoimpuesto_item.DataPropertyName = "tipo_impuesto_item"
        Me.tipoimpuesto_item.HeaderText = "Tipo_impuesto_item"
        Me.tipoimpuesto_item.Name = "tipoimpuesto_item"
        Me.tipoimpuesto_item.ReadOnly = True
        Me.tipoimpuesto_item.Visible = False
        '
        'codempleado_item
        '
        Me.codempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codempleado_item.DataPropertyName = "cod_criadora"
        Me.codempleado_item.HeaderText = "cod_empleado_item"
        Me.codempleado_item.Name = "codempleado_item"
        Me.codempleado_item.ReadOnly = True
        Me.codempleado_item.Visible = False
        '
        'codfamilia_item
        '
        Me.codfamilia_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codfamilia_item.DataPropertyName = "cod_familia"
        Me.codfamilia_item.HeaderText = "Cod_Familia"
        Me.codfamilia_item.Name = "codfamilia_item"
        Me.codfamilia_item.ReadOnly = True
        Me.codfamilia_item.Visible = False
        '
        'indice_item
        '
        Me.indice_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.indice_item.DataPropertyName = "indice"
        Me.indice_item.HeaderText = "indice"
        Me.indice_item.Name = "indice_item"
        Me.indice_item.ReadOnly = True
        Me.indice_item.Visible = False
        '
        'orden
        '
        Me.orden.DataPropertyName = "orden"
        Me.orden.HeaderText = "Num"
        Me.orden.Name = "orden"
        Me.orden.ReadOnly = True
        Me.orden.Visible = False
        '
        'grid_Detalles_2
        '
        Me.grid_Detalles_2.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grid_Detalles_2.AllowUserToAddRows = False
        Me.grid_Detalles_2.AllowUserToDeleteRows = False
        Me.grid_Detalles_2.AllowUserToResizeColumns = False
        Me.grid_Detalles_2.AllowUserToResizeRows = False
        Me.grid_Detalles_2.BackgroundColor = System.Drawing.Color.White
        Me.grid_Detalles_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles_2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grid_Detalles_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles_2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.unidades_item_2, Me.primero_2, Me.segundo_2, Me.postre_2, Me.codigo_item_2, Me.nombre_item_2, Me.precio_unit_item_2, Me.descuento_item_2, Me.nomempleado_item_2, Me.precio_2, Me.TotalConDescuento_2, Me.num_factura_2, Me.recargo_item_2, Me.productodemenu_2, Me.Menu_item_2, Me.IndiceMenu_2, Me.codmenu_item_2, Me.impuesto_item_2, Me.servido_2, Me.tipoimpuesto_item_2, Me.codempleado_item_2, Me.codfamilia_2, Me.indice_item_2, Me.orden_2, Me.ZonaImpresion_2})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles_2.DefaultCellStyle = DataGridViewCellStyle10
        Me.grid_Detalles_2.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles_2.Location = New System.Drawing.Point(576, 108)
        Me.grid_Detalles_2.MultiSelect = False
        Me.grid_Detalles_2.Name = "grid_Detalles_2"
        Me.grid_Detalles_2.ReadOnly = True
        Me.grid_Detalles_2.RowHeadersVisible = False
        Me.grid_Detalles_2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles_2.Size = New System.Drawing.Size(417, 537)
        Me.grid_Detalles_2.TabIndex = 363
        '
        'unidades_item_2
        '
        Me.unidades_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.unidades_item_2.DataPropertyName = "num_unidades_item"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.unidades_item_2.DefaultCellStyle = DataGridViewCellStyle11
        Me.unidades_item_2.FillWeight = 25.0!
        Me.unidades_item_2.HeaderText = "uds"
        Me.unidades_item_2.Name = "unidades_item_2"
        Me.unidades_item_2.ReadOnly = True
        '
        'primero_2
        '
        Me.primero_2.DataPropertyName = "primero"
        Me.primero_2.HeaderText = "Primero"
        Me.primero_2.Name = "primero_2"
        Me.primero_2.ReadOnly = True
        Me.primero_2.Visible = False
        '
        'segundo_2
        '
        Me.segundo_2.DataPropertyName = "segundo"
        Me.segundo_2.HeaderText = "Segundo"
        Me.segundo_2.Name = "segundo_2"
        Me.segundo_2.ReadOnly = True
        Me.segundo_2.Visible = False
        '
        'postre_2
        '
        Me.postre_2.DataPropertyName = "postre"
        Me.postre_2.HeaderText = "Postre"
        Me.postre_2.Name = "postre_2"
        Me.postre_2.ReadOnly = True
        Me.postre_2.Visible = False
        '
        'codigo_item_2
        '
        Me.codigo_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codigo_item_2.DataPropertyName = "cod_item"
        Me.codigo_item_2.HeaderText = "cod_item"
        Me.codigo_item_2.Name = "codigo_item_2"
        Me.codigo_item_2.ReadOnly = True
        Me.codigo_item_2.Visible = False
        '
        'nombre_item_2
        '
        Me.nombre_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item_2.DataPropertyName = "nombre_item"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nombre_item_2.DefaultCellStyle = DataGridViewCellStyle12
        Me.nombre_item_2.FillWeight = 125.0!
        Me.nombre_item_2.HeaderText = "nombre_item"
        Me.nombre_item_2.Name = "nombre_item_2"
        Me.nombre_item_2.ReadOnly = True
        '
        'precio_unit_item_2
        '
        Me.precio_unit_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_unit_item_2.DataPropertyName = "precio_item"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "C2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.precio_unit_item_2.DefaultCellStyle = DataGridViewCellStyle13
        Me.precio_unit_item_2.FillWeight = 50.0!
        Me.precio_unit_item_2.HeaderText = "Precio"
        Me.precio_unit_item_2.Name = "precio_unit_item_2"
        Me.precio_unit_item_2.ReadOnly = True
        '
        'descuento_item_2
        '
        Me.descuento_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descuento_item_2.DataPropertyName = "desc_item"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "C2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.descuento_item_2.DefaultCellStyle = DataGridViewCellStyle14
        Me.descuento_item_2.FillWeight = 25.0!
        Me.descuento_item_2.HeaderText = "Desc."
        Me.descuento_item_2.Name = "descuento_item_2"
        Me.descuento_item_2.ReadOnly = True
        Me.descuento_item_2.Visible = False
        '
        'nomempleado_item_2
        '
        Me.nomempleado_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomempleado_item_2.DataPropertyName = "nombre_empleado"
        Me.nomempleado_item_2.HeaderText = "Pedido_por"
        Me.nomempleado_item_2.Name = "nomempleado_item_2"
        Me.nomempleado_item_2.ReadOnly = True
        Me.nomempleado_item_2.Visible = False
        '
        'precio_2
        '
        Me.precio_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_2.DataPropertyName = "importe_item"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "C2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.precio_2.DefaultCellStyle = DataGridViewCellStyle15
        Me.precio_2.FillWeight = 40.0!
        Me.precio_2.HeaderText = "Total"
        Me.precio_2.Name = "precio_2"
        Me.precio_2.ReadOnly = True
        '
        'TotalConDescuento_2
        '
        Me.TotalConDescuento_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "C2"
        Me.TotalConDescuento_2.DefaultCellStyle = DataGridViewCellStyle16
        Me.TotalConDescuento_2.FillWeight = 40.0!
        Me.TotalConDescuento_2.HeaderText = "Total"
        Me.TotalConDescuento_2.Name = "TotalConDescuento_2"
        Me.TotalConDescuento_2.ReadOnly = True
        Me.TotalConDescuento_2.Visible = False
        '
        'num_factura_2
        '
        Me.num_factura_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.num_factura_2.DataPropertyName = "num_factura"
        Me.num_factura_2.HeaderText = "Num_Factura"
        Me.num_factura_2.Name = "num_factura_2"
        Me.num_factura_2.ReadOnly = True
        Me.num_factura_2.Visible = False
        '
        'recargo_item_2
        '
        Me.recargo_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.recargo_item_2.DataPropertyName = "recargo_item"
        Me.recargo_item_2.HeaderText = "Suplemento"
        Me.recargo_item_2.Name = "recargo_item_2"
        Me.recargo_item_2.ReadOnly = True
        Me.recargo_item_2.Visible = False
        '
        'productodemenu_2
        '
        Me.productodemenu_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.productodemenu_2.DataPropertyName = "producto_menu"
        Me.productodemenu_2.HeaderText = "Menu"
        Me.productodemenu_2.Name = "productodemenu_2"
        Me.productodemenu_2.ReadOnly = True
        Me.productodemenu_2.Visible = False
        '
        'Menu_item_2
        '
        Me.Menu_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Menu_item_2.DataPropertyName = "menu_principal_item"
        Me.Menu_item_2.HeaderText = "Menu"
        Me.Menu_item_2.Name = "Menu_item_2"
        Me.Menu_item_2.ReadOnly = True
        Me.Menu_item_2.Visible = False
        '
        'IndiceMenu_2
        '
        Me.IndiceMenu_2.DataPropertyName = "IndiceMenu"
        Me.IndiceMenu_2.HeaderText = "IndiceMenu"
        Me.IndiceMenu_2.Name = "IndiceMenu_2"
        Me.IndiceMenu_2.ReadOnly = True
        Me.IndiceMenu_2.Visible = False
        '
        'codmenu_item_2
        '
        Me.codmenu_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codmenu_item_2.DataPropertyName = "codmenu_item"
        Me.codmenu_item_2.HeaderText = "CodMenu"
        Me.codmenu_item_2.Name = "codmenu_item_2"
        Me.codmenu_item_2.ReadOnly = True
        Me.codmenu_item_2.Visible = False
        '
        'impuesto_item_2
        '
        Me.impuesto_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.impuesto_item_2.DataPropertyName = "impuesto_item"
        Me.impuesto_item_2.HeaderText = "impuesto_item"
        Me.impuesto_item_2.Name = "impuesto_item_2"
        Me.impuesto_item_2.ReadOnly = True
        Me.impuesto_item_2.Visible = False
        '
        'servido_2
        '
        Me.servido_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.servido_2.DataPropertyName = "servido"
        Me.servido_2.HeaderText = "servido_item"
        Me.servido_2.Name = "servido_2"
        Me.servido_2.ReadOnly = True
        Me.servido_2.Visible = False
        '
        'tipoimpuesto_item_2
        '
        Me.tipoimpuesto_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipoimpuesto_item_2.DataPropertyName = "tipo_impuesto_item"
        Me.tipoimpuesto_item_2.HeaderText = "Tipo_impuesto_item"
        Me.tipoimpuesto_item_2.Name = "tipoimpuesto_item_2"
        Me.tipoimpuesto_item_2.ReadOnly = True
        Me.tipoimpuesto_item_2.Visible = False
        '
        'codempleado_item_2
        '
        Me.codempleado_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codempleado_item_2.DataPropertyName = "cod_criadora"
        Me.codempleado_item_2.HeaderText = "cod_empleado_item"
        Me.codempleado_item_2.Name = "codempleado_item_2"
        Me.codempleado_item_2.ReadOnly = True
        Me.codempleado_item_2.Visible = False
        '
        'codfamilia_2
        '
        Me.codfamilia_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codfamilia_2.DataPropertyName = "cod_familia"
        Me.codfamilia_2.HeaderText = "Cod_Familia"
        Me.codfamilia_2.Name = "codfamilia_2"
        Me.codfamilia_2.ReadOnly = True
        Me.codfamilia_2.Visible = False
        '
        'indice_item_2
        '
        Me.indice_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.indice_item_2.DataPropertyName = "indice"
        Me.indice_item_2.HeaderText = "indice"
        Me.indice_item_2.Name = "indice_item_2"
        Me.indice_item_2.ReadOnly = True
        Me.indice_item_2.Visible = False
        '
        'orden_2
        '
        Me.orden_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.orden_2.DataPropertyName = "orden"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.orden_2.DefaultCellStyle = DataGridViewCellStyle17
        Me.orden_2.FillWeight = 45.0!
        Me.orden_2.HeaderText = "Num"
        Me.orden_2.Name = "orden_2"
        Me.orden_2.ReadOnly = True
        Me.orden_2.Visible = False
        '
        'ZonaImpresion_2
        '
        Me.ZonaImpresion_2.HeaderText = "ZonaImpresion"
        Me.ZonaImpresion_2.Name = "ZonaImpresion_2"
        Me.ZonaImpresion_2.ReadOnly = True
        Me.ZonaImpresion_2.Visible = False
        '
        'frmCobroParcial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 768)
        Me.Controls.Add(Me.PanelFondo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCobroParcial"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmCobroParcial"
        Me.Panel_datos_venta.ResumeLayout(False)
        Me.Panel_datos_venta.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelFondo.PerformLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_Detalles_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

  End Sub

End Class

Partial Class frmCobroParcial
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCobroParcial))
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.grid_Detalles_2 = New System.Windows.Forms.DataGridView()
        Me.txt_totalventa_origen = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_totalventa = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.bt_cobrar = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.grid_Detalles = New System.Windows.Forms.DataGridView()
        Me.PanelFondo = New System.Windows.Forms.Panel()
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
        Me.primerosegundo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidades_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndiceMenu_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.codmenu_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servido_2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tipoimpuesto_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codfamilia_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indice_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orden_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaImpresion_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.primerosegundo_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel_datos_venta.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_Detalles_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFondo.SuspendLayout()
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
        Me.Panel_datos_venta.Name = App.StringTable.GetString(16721)
        Me.Panel_datos_venta.Size = New System.Drawing.Size(416, 47)
        Me.Panel_datos_venta.TabIndex = 348
        '
        'LblNumFacturaInfo
        '
        Me.LblNumFacturaInfo.AutoSize = True
        Me.LblNumFacturaInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblNumFacturaInfo.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNumFacturaInfo.Location = New System.Drawing.Point(276, 22)
        Me.LblNumFacturaInfo.Name = App.StringTable.GetString(16792)
        Me.LblNumFacturaInfo.Size = New System.Drawing.Size(28, 13)
        Me.LblNumFacturaInfo.TabIndex = 280
        Me.LblNumFacturaInfo.Text = App.StringTable.GetString(16827)
        '
        'lbl_mesa
        '
        Me.lbl_mesa.AutoSize = True
        Me.lbl_mesa.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mesa.Font = New System.Drawing.Font(App.StringTable.GetString(40), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mesa.Location = New System.Drawing.Point(13, 16)
        Me.lbl_mesa.Name = App.StringTable.GetString(16834)
        Me.lbl_mesa.Size = New System.Drawing.Size(27, 25)
        Me.lbl_mesa.TabIndex = 279
        Me.lbl_mesa.Text = App.StringTable.GetString(5784)
        '
        'lbl_salon
        '
        Me.lbl_salon.AutoSize = True
        Me.lbl_salon.BackColor = System.Drawing.Color.Transparent
        Me.lbl_salon.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_salon.Location = New System.Drawing.Point(57, 22)
        Me.lbl_salon.Name = App.StringTable.GetString(16851)
        Me.lbl_salon.Size = New System.Drawing.Size(46, 13)
        Me.lbl_salon.TabIndex = 278
        Me.lbl_salon.Text = App.StringTable.GetString(16870)
        '
        'lbl_Empleado
        '
        Me.lbl_Empleado.AutoSize = True
        Me.lbl_Empleado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Empleado.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Empleado.Location = New System.Drawing.Point(335, 22)
        Me.lbl_Empleado.Name = App.StringTable.GetString(16881)
        Me.lbl_Empleado.Size = New System.Drawing.Size(69, 13)
        Me.lbl_Empleado.TabIndex = 277
        Me.lbl_Empleado.Text = App.StringTable.GetString(16906)
        '
        'lb_codigoempleado
        '
        Me.lb_codigoempleado.AutoSize = True
        Me.lb_codigoempleado.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_codigoempleado.Location = New System.Drawing.Point(382, 40)
        Me.lb_codigoempleado.Name = App.StringTable.GetString(16923)
        Me.lb_codigoempleado.Size = New System.Drawing.Size(100, 13)
        Me.lb_codigoempleado.TabIndex = 276
        Me.lb_codigoempleado.Text = App.StringTable.GetString(16958)
        Me.lb_codigoempleado.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(335, 1)
        Me.Label3.Name = App.StringTable.GetString(3102)
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 274
        Me.Label3.Text = App.StringTable.GetString(16906)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(276, 1)
        Me.Label8.Name = App.StringTable.GetString(7022)
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 269
        Me.Label8.Text = App.StringTable.GetString(16987)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(54, 1)
        Me.Label1.Name = App.StringTable.GetString(2703)
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 268
        Me.Label1.Text = App.StringTable.GetString(16870)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 1)
        Me.Label2.Name = App.StringTable.GetString(2631)
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 266
        Me.Label2.Text = App.StringTable.GetString(17019)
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
        Me.Panel1.Name = App.StringTable.GetString(8014)
        Me.Panel1.Size = New System.Drawing.Size(416, 47)
        Me.Panel1.TabIndex = 349
        '
        'LblNumFacturaInfo_2
        '
        Me.LblNumFacturaInfo_2.AutoSize = True
        Me.LblNumFacturaInfo_2.BackColor = System.Drawing.Color.Transparent
        Me.LblNumFacturaInfo_2.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNumFacturaInfo_2.Location = New System.Drawing.Point(276, 22)
        Me.LblNumFacturaInfo_2.Name = App.StringTable.GetString(65282)
        Me.LblNumFacturaInfo_2.Size = New System.Drawing.Size(28, 13)
        Me.LblNumFacturaInfo_2.TabIndex = 280
        Me.LblNumFacturaInfo_2.Text = App.StringTable.GetString(16827)
        '
        'lbl_mesa_2
        '
        Me.lbl_mesa_2.AutoSize = True
        Me.lbl_mesa_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mesa_2.Font = New System.Drawing.Font(App.StringTable.GetString(40), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mesa_2.Location = New System.Drawing.Point(13, 16)
        Me.lbl_mesa_2.Name = App.StringTable.GetString(65321)
        Me.lbl_mesa_2.Size = New System.Drawing.Size(27, 25)
        Me.lbl_mesa_2.TabIndex = 279
        Me.lbl_mesa_2.Text = App.StringTable.GetString(5784)
        '
        'lbl_salon_2
        '
        Me.lbl_salon_2.AutoSize = True
        Me.lbl_salon_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_salon_2.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_salon_2.Location = New System.Drawing.Point(57, 22)
        Me.lbl_salon_2.Name = App.StringTable.GetString(65342)
        Me.lbl_salon_2.Size = New System.Drawing.Size(46, 13)
        Me.lbl_salon_2.TabIndex = 278
        Me.lbl_salon_2.Text = App.StringTable.GetString(16870)
        '
        'lbl_Empleado_2
        '
        Me.lbl_Empleado_2.AutoSize = True
        Me.lbl_Empleado_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Empleado_2.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Empleado_2.Location = New System.Drawing.Point(335, 22)
        Me.lbl_Empleado_2.Name = App.StringTable.GetString(65365)
        Me.lbl_Empleado_2.Size = New System.Drawing.Size(69, 13)
        Me.lbl_Empleado_2.TabIndex = 277
        Me.lbl_Empleado_2.Text = App.StringTable.GetString(16906)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(382, 40)
        Me.Label9.Name = App.StringTable.GetString(7290)
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 276
        Me.Label9.Text = App.StringTable.GetString(16958)
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(335, 1)
        Me.Label10.Name = App.StringTable.GetString(7303)
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 274
        Me.Label10.Text = App.StringTable.GetString(16906)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(276, 1)
        Me.Label11.Name = App.StringTable.GetString(7367)
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 269
        Me.Label11.Text = App.StringTable.GetString(16987)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(54, 1)
        Me.Label12.Name = App.StringTable.GetString(7412)
        Me.Label12.Size = New System.Drawing.Size(46, 13)
        Me.Label12.TabIndex = 268
        Me.Label12.Text = App.StringTable.GetString(16870)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font(App.StringTable.GetString(40), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 1)
        Me.Label13.Name = App.StringTable.GetString(7467)
        Me.Label13.Size = New System.Drawing.Size(39, 13)
        Me.Label13.TabIndex = 266
        Me.Label13.Text = App.StringTable.GetString(17019)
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font(App.StringTable.GetString(40), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles_2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Detalles_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles_2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.unidades_item_2, Me.IndiceMenu_2, Me.primero_2, Me.segundo_2, Me.postre_2, Me.codigo_item_2, Me.nombre_item_2, Me.precio_unit_item_2, Me.descuento_item_2, Me.nomempleado_item_2, Me.precio_2, Me.TotalConDescuento_2, Me.num_factura_2, Me.recargo_item_2, Me.productodemenu_2, Me.Menu_item_2, Me.codmenu_item_2, Me.impuesto_item_2, Me.servido_2, Me.tipoimpuesto_item_2, Me.codempleado_item_2, Me.codfamilia_2, Me.indice_item_2, Me.orden_2, Me.ZonaImpresion_2, Me.primerosegundo_2})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font(App.StringTable.GetString(40), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles_2.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_Detalles_2.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles_2.Location = New System.Drawing.Point(579, 108)
        Me.grid_Detalles_2.MultiSelect = False
        Me.grid_Detalles_2.Name = App.StringTable.GetString(65394)
        Me.grid_Detalles_2.ReadOnly = True
        Me.grid_Detalles_2.RowHeadersVisible = False
        Me.grid_Detalles_2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles_2.Size = New System.Drawing.Size(417, 537)
        Me.grid_Detalles_2.TabIndex = 351
        '
        'txt_totalventa_origen
        '
        Me.txt_totalventa_origen.BackColor = System.Drawing.Color.White
        Me.txt_totalventa_origen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_totalventa_origen.Font = New System.Drawing.Font(App.StringTable.GetString(57900), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_totalventa_origen.Location = New System.Drawing.Point(227, 651)
        Me.txt_totalventa_origen.MaxLength = 50
        Me.txt_totalventa_origen.Name = App.StringTable.GetString(65425)
        Me.txt_totalventa_origen.ReadOnly = True
        Me.txt_totalventa_origen.Size = New System.Drawing.Size(202, 26)
        Me.txt_totalventa_origen.TabIndex = 353
        Me.txt_totalventa_origen.Text = App.StringTable.GetString(57954)
        Me.txt_totalventa_origen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font(App.StringTable.GetString(40), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(24, 657)
        Me.Label14.Name = App.StringTable.GetString(7528)
        Me.Label14.Size = New System.Drawing.Size(185, 23)
        Me.Label14.TabIndex = 352
        Me.Label14.Text = App.StringTable.GetString(65468)
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font(App.StringTable.GetString(40), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(13, 11)
        Me.Label15.Name = App.StringTable.GetString(7564)
        Me.Label15.Size = New System.Drawing.Size(415, 23)
        Me.Label15.TabIndex = 354
        Me.Label15.Text = App.StringTable.GetString(65507)
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font(App.StringTable.GetString(40), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(579, 10)
        Me.Label17.Name = App.StringTable.GetString(7918)
        Me.Label17.Size = New System.Drawing.Size(417, 23)
        Me.Label17.TabIndex = 356
        Me.Label17.Text = App.StringTable.GetString(15332)
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_totalventa
        '
        Me.txt_totalventa.BackColor = System.Drawing.Color.White
        Me.txt_totalventa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_totalventa.Font = New System.Drawing.Font(App.StringTable.GetString(57900), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_totalventa.Location = New System.Drawing.Point(791, 651)
        Me.txt_totalventa.MaxLength = 50
        Me.txt_totalventa.Name = App.StringTable.GetString(18774)
        Me.txt_totalventa.ReadOnly = True
        Me.txt_totalventa.Size = New System.Drawing.Size(202, 26)
        Me.txt_totalventa.TabIndex = 358
        Me.txt_totalventa.Text = App.StringTable.GetString(57954)
        Me.txt_totalventa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font(App.StringTable.GetString(40), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(588, 657)
        Me.Label18.Name = App.StringTable.GetString(7950)
        Me.Label18.Size = New System.Drawing.Size(185, 23)
        Me.Label18.TabIndex = 357
        Me.Label18.Text = App.StringTable.GetString(65536)
        '
        'bt_cobrar
        '
        Me.bt_cobrar.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_cobrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cobrar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_cobrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cobrar.Font = New System.Drawing.Font(App.StringTable.GetString(40), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cobrar.ForeColor = System.Drawing.Color.Black
        Me.bt_cobrar.Image = CType(resources.GetObject(App.StringTable.GetString(18130)), System.Drawing.Image)
        Me.bt_cobrar.Location = New System.Drawing.Point(580, 688)
        Me.bt_cobrar.Name = App.StringTable.GetString(18161)
        Me.bt_cobrar.Size = New System.Drawing.Size(416, 75)
        Me.bt_cobrar.TabIndex = 359
        Me.bt_cobrar.Text = App.StringTable.GetString(18180)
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
        Me.Button1.Font = New System.Drawing.Font(App.StringTable.GetString(40), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject(App.StringTable.GetString(22010)), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(445, 108)
        Me.Button1.Name = App.StringTable.GetString(11068)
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
        Me.bt_salir.Font = New System.Drawing.Font(App.StringTable.GetString(40), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject(App.StringTable.GetString(12294)), System.Drawing.Image)
        Me.bt_salir.Location = New System.Drawing.Point(13, 688)
        Me.bt_salir.Name = App.StringTable.GetString(12323)
        Me.bt_salir.Size = New System.Drawing.Size(416, 75)
        Me.bt_salir.TabIndex = 361
        Me.bt_salir.Text = App.StringTable.GetString(6763)
        Me.bt_salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = False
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font(App.StringTable.GetString(40), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_Detalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.unidades_item, Me.IndiceMenu, Me.ZonaImpresion, Me.Primero, Me.Segundo, Me.Postre, Me.codigo_item, Me.nombre_item, Me.precio_unit_item, Me.descuento_item, Me.nomempleado_item, Me.Precio, Me.TotalConDescuento, Me.Num_Factura, Me.recargo_item, Me.ProductoDeMenu, Me.Menu_item, Me.CodMenu_item, Me.impuesto_item, Me.servido, Me.tipoimpuesto_item, Me.codempleado_item, Me.codfamilia_item, Me.indice_item, Me.orden, Me.primerosegundo})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font(App.StringTable.GetString(40), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles.DefaultCellStyle = DataGridViewCellStyle4
        Me.grid_Detalles.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles.Location = New System.Drawing.Point(13, 108)
        Me.grid_Detalles.MultiSelect = False
        Me.grid_Detalles.Name = App.StringTable.GetString(442)
        Me.grid_Detalles.ReadOnly = True
        Me.grid_Detalles.RowHeadersVisible = False
        Me.grid_Detalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles.Size = New System.Drawing.Size(417, 537)
        Me.grid_Detalles.TabIndex = 362
        '
        'PanelFondo
        '
        Me.PanelFondo.Controls.Add(Me.Panel_datos_venta)
        Me.PanelFondo.Controls.Add(Me.grid_Detalles)
        Me.PanelFondo.Controls.Add(Me.Panel1)
        Me.PanelFondo.Controls.Add(Me.bt_salir)
        Me.PanelFondo.Controls.Add(Me.grid_Detalles_2)
        Me.PanelFondo.Controls.Add(Me.Button1)
        Me.PanelFondo.Controls.Add(Me.Label14)
        Me.PanelFondo.Controls.Add(Me.bt_cobrar)
        Me.PanelFondo.Controls.Add(Me.txt_totalventa_origen)
        Me.PanelFondo.Controls.Add(Me.txt_totalventa)
        Me.PanelFondo.Controls.Add(Me.Label15)
        Me.PanelFondo.Controls.Add(Me.Label18)
        Me.PanelFondo.Controls.Add(Me.Label17)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = App.StringTable.GetString(65577)
        Me.PanelFondo.Size = New System.Drawing.Size(1008, 769)
        Me.PanelFondo.TabIndex = 363
        '
        'unidades_item
        '
        Me.unidades_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.unidades_item.DataPropertyName = App.StringTable.GetString(469)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.unidades_item.DefaultCellStyle = DataGridViewCellStyle5
        Me.unidades_item.FillWeight = 25.0!
        Me.unidades_item.HeaderText = App.StringTable.GetString(486)
        Me.unidades_item.Name = App.StringTable.GetString(497)
        Me.unidades_item.ReadOnly = True
        '
        'IndiceMenu
        '
        Me.IndiceMenu.DataPropertyName = App.StringTable.GetString(215)
        Me.IndiceMenu.HeaderText = App.StringTable.GetString(215)
        Me.IndiceMenu.Name = App.StringTable.GetString(215)
        Me.IndiceMenu.ReadOnly = True
        Me.IndiceMenu.Visible = False
        '
        'ZonaImpresion
        '
        Me.ZonaImpresion.HeaderText = App.StringTable.GetString(261)
        Me.ZonaImpresion.Name = App.StringTable.GetString(1570)
        Me.ZonaImpresion.ReadOnly = True
        Me.ZonaImpresion.Visible = False
        '
        'Primero
        '
        Me.Primero.DataPropertyName = App.StringTable.GetString(301)
        Me.Primero.HeaderText = App.StringTable.GetString(316)
        Me.Primero.Name = App.StringTable.GetString(316)
        Me.Primero.ReadOnly = True
        Me.Primero.Visible = False
        '
        'Segundo
        '
        Me.Segundo.DataPropertyName = App.StringTable.GetString(350)
        Me.Segundo.HeaderText = App.StringTable.GetString(365)
        Me.Segundo.Name = App.StringTable.GetString(365)
        Me.Segundo.ReadOnly = True
        Me.Segundo.Visible = False
        '
        'Postre
        '
        Me.Postre.DataPropertyName = App.StringTable.GetString(399)
        Me.Postre.HeaderText = App.StringTable.GetString(412)
        Me.Postre.Name = App.StringTable.GetString(412)
        Me.Postre.ReadOnly = True
        Me.Postre.Visible = False
        '
        'codigo_item
        '
        Me.codigo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codigo_item.DataPropertyName = App.StringTable.GetString(524)
        Me.codigo_item.HeaderText = App.StringTable.GetString(524)
        Me.codigo_item.Name = App.StringTable.GetString(537)
        Me.codigo_item.ReadOnly = True
        Me.codigo_item.Visible = False
        '
        'nombre_item
        '
        Me.nombre_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item.DataPropertyName = App.StringTable.GetString(560)
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nombre_item.DefaultCellStyle = DataGridViewCellStyle6
        Me.nombre_item.FillWeight = 125.0!
        Me.nombre_item.HeaderText = App.StringTable.GetString(560)
        Me.nombre_item.Name = App.StringTable.GetString(577)
        Me.nombre_item.ReadOnly = True
        '
        'precio_unit_item
        '
        Me.precio_unit_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_unit_item.DataPropertyName = App.StringTable.GetString(600)
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = App.StringTable.GetString(623)
        DataGridViewCellStyle7.NullValue = Nothing
        Me.precio_unit_item.DefaultCellStyle = DataGridViewCellStyle7
        Me.precio_unit_item.FillWeight = 50.0!
        Me.precio_unit_item.HeaderText = App.StringTable.GetString(628)
        Me.precio_unit_item.Name = App.StringTable.GetString(641)
        Me.precio_unit_item.ReadOnly = True
        '
        'descuento_item
        '
        Me.descuento_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descuento_item.DataPropertyName = App.StringTable.GetString(674)
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = App.StringTable.GetString(623)
        DataGridViewCellStyle8.NullValue = Nothing
        Me.descuento_item.DefaultCellStyle = DataGridViewCellStyle8
        Me.descuento_item.FillWeight = 25.0!
        Me.descuento_item.HeaderText = App.StringTable.GetString(693)
        Me.descuento_item.Name = App.StringTable.GetString(702)
        Me.descuento_item.ReadOnly = True
        Me.descuento_item.Visible = False
        '
        'nomempleado_item
        '
        Me.nomempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomempleado_item.DataPropertyName = App.StringTable.GetString(731)
        Me.nomempleado_item.HeaderText = App.StringTable.GetString(760)
        Me.nomempleado_item.Name = App.StringTable.GetString(777)
        Me.nomempleado_item.ReadOnly = True
        Me.nomempleado_item.Visible = False
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Precio.DataPropertyName = App.StringTable.GetString(810)
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = App.StringTable.GetString(623)
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle9
        Me.Precio.FillWeight = 40.0!
        Me.Precio.HeaderText = App.StringTable.GetString(823)
        Me.Precio.Name = App.StringTable.GetString(628)
        Me.Precio.ReadOnly = True
        '
        'TotalConDescuento
        '
        Me.TotalConDescuento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = App.StringTable.GetString(623)
        DataGridViewCellStyle10.NullValue = Nothing
        Me.TotalConDescuento.DefaultCellStyle = DataGridViewCellStyle10
        Me.TotalConDescuento.FillWeight = 40.0!
        Me.TotalConDescuento.HeaderText = App.StringTable.GetString(823)
        Me.TotalConDescuento.Name = App.StringTable.GetString(834)
        Me.TotalConDescuento.ReadOnly = True
        Me.TotalConDescuento.Visible = False
        '
        'Num_Factura
        '
        Me.Num_Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Num_Factura.DataPropertyName = App.StringTable.GetString(869)
        Me.Num_Factura.HeaderText = App.StringTable.GetString(892)
        Me.Num_Factura.Name = App.StringTable.GetString(892)
        Me.Num_Factura.ReadOnly = True
        Me.Num_Factura.Visible = False
        '
        'recargo_item
        '
        Me.recargo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.recargo_item.DataPropertyName = App.StringTable.GetString(915)
        Me.recargo_item.HeaderText = App.StringTable.GetString(930)
        Me.recargo_item.Name = App.StringTable.GetString(945)
        Me.recargo_item.ReadOnly = True
        Me.recargo_item.Visible = False
        '
        'ProductoDeMenu
        '
        Me.ProductoDeMenu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductoDeMenu.DataPropertyName = App.StringTable.GetString(970)
        Me.ProductoDeMenu.HeaderText = App.StringTable.GetString(999)
        Me.ProductoDeMenu.Name = App.StringTable.GetString(1032)
        Me.ProductoDeMenu.ReadOnly = True
        Me.ProductoDeMenu.Visible = False
        '
        'Menu_item
        '
        Me.Menu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Menu_item.DataPropertyName = App.StringTable.GetString(1061)
        Me.Menu_item.HeaderText = App.StringTable.GetString(1070)
        Me.Menu_item.Name = App.StringTable.GetString(1079)
        Me.Menu_item.ReadOnly = True
        Me.Menu_item.Visible = False
        '
        'CodMenu_item
        '
        Me.CodMenu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CodMenu_item.DataPropertyName = App.StringTable.GetString(1098)
        Me.CodMenu_item.HeaderText = App.StringTable.GetString(1113)
        Me.CodMenu_item.Name = App.StringTable.GetString(1144)
        Me.CodMenu_item.ReadOnly = True
        Me.CodMenu_item.Visible = False
        '
        'impuesto_item
        '
        Me.impuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.impuesto_item.DataPropertyName = App.StringTable.GetString(1169)
        Me.impuesto_item.HeaderText = App.StringTable.GetString(1186)
        Me.impuesto_item.Name = App.StringTable.GetString(1203)
        Me.impuesto_item.ReadOnly = True
        Me.impuesto_item.Visible = False
        '
        'servido
        '
        Me.servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.servido.DataPropertyName = App.StringTable.GetString(1230)
        Me.servido.HeaderText = App.StringTable.GetString(1245)
        Me.servido.Name = App.StringTable.GetString(1230)
        Me.servido.ReadOnly = True
        Me.servido.Visible = False
        '
        'tipoimpuesto_item
        '
        Me.tipoimpuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipoimpuesto_item.DataPropertyName = App.StringTable.GetString(1260)
        Me.tipoimpuesto_item.HeaderText = App.StringTable.GetString(1285)
        Me.tipoimpuesto_item.Name = App.StringTable.GetString(1318)
        Me.tipoimpuesto_item.ReadOnly = True
        Me.tipoimpuesto_item.Visible = False
        '
        'codempleado_item
        '
        Me.codempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codempleado_item.DataPropertyName = App.StringTable.GetString(1353)
        Me.codempleado_item.HeaderText = App.StringTable.GetString(1376)
        Me.codempleado_item.Name = App.StringTable.GetString(1401)
        Me.codempleado_item.ReadOnly = True
        Me.codempleado_item.Visible = False
        '
        'codfamilia_item
        '
        Me.codfamilia_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codfamilia_item.DataPropertyName = App.StringTable.GetString(1434)
        Me.codfamilia_item.HeaderText = App.StringTable.GetString(1455)
        Me.codfamilia_item.Name = App.StringTable.GetString(1484)
        Me.codfamilia_item.ReadOnly = True
        Me.codfamilia_item.Visible = False
        '
        'indice_item
        '
        Me.indice_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.indice_item.DataPropertyName = App.StringTable.GetString(132)
        Me.indice_item.HeaderText = App.StringTable.GetString(145)
        Me.indice_item.Name = App.StringTable.GetString(1515)
        Me.indice_item.ReadOnly = True
        Me.indice_item.Visible = False
        '
        'orden
        '
        Me.orden.DataPropertyName = App.StringTable.GetString(1538)
        Me.orden.HeaderText = App.StringTable.GetString(1549)
        Me.orden.Name = App.StringTable.GetString(1538)
        Me.orden.ReadOnly = True
        Me.orden.Visible = False
        '
        'primerosegundo
        '
        Me.primerosegundo.DataPropertyName = App.StringTable.GetString(52757)
        Me.primerosegundo.HeaderText = App.StringTable.GetString(52757)
        Me.primerosegundo.Name = App.StringTable.GetString(52757)
        Me.primerosegundo.ReadOnly = True
        Me.primerosegundo.Visible = False
        '
        'unidades_item_2
        '
        Me.unidades_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.unidades_item_2.DataPropertyName = App.StringTable.GetString(469)
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.unidades_item_2.DefaultCellStyle = DataGridViewCellStyle11
        Me.unidades_item_2.FillWeight = 25.0!
        Me.unidades_item_2.HeaderText = App.StringTable.GetString(486)
        Me.unidades_item_2.Name = App.StringTable.GetString(1941)
        Me.unidades_item_2.ReadOnly = True
        '
        'IndiceMenu_2
        '
        Me.IndiceMenu_2.DataPropertyName = App.StringTable.GetString(215)
        Me.IndiceMenu_2.HeaderText = App.StringTable.GetString(215)
        Me.IndiceMenu_2.Name = App.StringTable.GetString(236)
        Me.IndiceMenu_2.ReadOnly = True
        Me.IndiceMenu_2.Visible = False
        '
        'primero_2
        '
        Me.primero_2.DataPropertyName = App.StringTable.GetString(301)
        Me.primero_2.HeaderText = App.StringTable.GetString(316)
        Me.primero_2.Name = App.StringTable.GetString(331)
        Me.primero_2.ReadOnly = True
        Me.primero_2.Visible = False
        '
        'segundo_2
        '
        Me.segundo_2.DataPropertyName = App.StringTable.GetString(350)
        Me.segundo_2.HeaderText = App.StringTable.GetString(365)
        Me.segundo_2.Name = App.StringTable.GetString(380)
        Me.segundo_2.ReadOnly = True
        Me.segundo_2.Visible = False
        '
        'postre_2
        '
        Me.postre_2.DataPropertyName = App.StringTable.GetString(399)
        Me.postre_2.HeaderText = App.StringTable.GetString(412)
        Me.postre_2.Name = App.StringTable.GetString(425)
        Me.postre_2.ReadOnly = True
        Me.postre_2.Visible = False
        '
        'codigo_item_2
        '
        Me.codigo_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codigo_item_2.DataPropertyName = App.StringTable.GetString(524)
        Me.codigo_item_2.HeaderText = App.StringTable.GetString(524)
        Me.codigo_item_2.Name = App.StringTable.GetString(1972)
        Me.codigo_item_2.ReadOnly = True
        Me.codigo_item_2.Visible = False
        '
        'nombre_item_2
        '
        Me.nombre_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item_2.DataPropertyName = App.StringTable.GetString(560)
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nombre_item_2.DefaultCellStyle = DataGridViewCellStyle12
        Me.nombre_item_2.FillWeight = 125.0!
        Me.nombre_item_2.HeaderText = App.StringTable.GetString(560)
        Me.nombre_item_2.Name = App.StringTable.GetString(1999)
        Me.nombre_item_2.ReadOnly = True
        '
        'precio_unit_item_2
        '
        Me.precio_unit_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_unit_item_2.DataPropertyName = App.StringTable.GetString(600)
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = App.StringTable.GetString(623)
        DataGridViewCellStyle13.NullValue = Nothing
        Me.precio_unit_item_2.DefaultCellStyle = DataGridViewCellStyle13
        Me.precio_unit_item_2.FillWeight = 50.0!
        Me.precio_unit_item_2.HeaderText = App.StringTable.GetString(628)
        Me.precio_unit_item_2.Name = App.StringTable.GetString(2026)
        Me.precio_unit_item_2.ReadOnly = True
        '
        'descuento_item_2
        '
        Me.descuento_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descuento_item_2.DataPropertyName = App.StringTable.GetString(674)
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = App.StringTable.GetString(623)
        DataGridViewCellStyle14.NullValue = Nothing
        Me.descuento_item_2.DefaultCellStyle = DataGridViewCellStyle14
        Me.descuento_item_2.FillWeight = 25.0!
        Me.descuento_item_2.HeaderText = App.StringTable.GetString(693)
        Me.descuento_item_2.Name = App.StringTable.GetString(2063)
        Me.descuento_item_2.ReadOnly = True
        Me.descuento_item_2.Visible = False
        '
        'nomempleado_item_2
        '
        Me.nomempleado_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomempleado_item_2.DataPropertyName = App.StringTable.GetString(731)
        Me.nomempleado_item_2.HeaderText = App.StringTable.GetString(760)
        Me.nomempleado_item_2.Name = App.StringTable.GetString(2096)
        Me.nomempleado_item_2.ReadOnly = True
        Me.nomempleado_item_2.Visible = False
        '
        'precio_2
        '
        Me.precio_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_2.DataPropertyName = App.StringTable.GetString(810)
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = App.StringTable.GetString(623)
        DataGridViewCellStyle15.NullValue = Nothing
        Me.precio_2.DefaultCellStyle = DataGridViewCellStyle15
        Me.precio_2.FillWeight = 40.0!
        Me.precio_2.HeaderText = App.StringTable.GetString(823)
        Me.precio_2.Name = App.StringTable.GetString(2133)
        Me.precio_2.ReadOnly = True
        '
        'TotalConDescuento_2
        '
        Me.TotalConDescuento_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = App.StringTable.GetString(623)
        DataGridViewCellStyle16.NullValue = Nothing
        Me.TotalConDescuento_2.DefaultCellStyle = DataGridViewCellStyle16
        Me.TotalConDescuento_2.FillWeight = 40.0!
        Me.TotalConDescuento_2.HeaderText = App.StringTable.GetString(823)
        Me.TotalConDescuento_2.Name = App.StringTable.GetString(2150)
        Me.TotalConDescuento_2.ReadOnly = True
        Me.TotalConDescuento_2.Visible = False
        '
        'num_factura_2
        '
        Me.num_factura_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.num_factura_2.DataPropertyName = App.StringTable.GetString(869)
        Me.num_factura_2.HeaderText = App.StringTable.GetString(892)
        Me.num_factura_2.Name = App.StringTable.GetString(2189)
        Me.num_factura_2.ReadOnly = True
        Me.num_factura_2.Visible = False
        '
        'recargo_item_2
        '
        Me.recargo_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.recargo_item_2.DataPropertyName = App.StringTable.GetString(915)
        Me.recargo_item_2.HeaderText = App.StringTable.GetString(930)
        Me.recargo_item_2.Name = App.StringTable.GetString(2216)
        Me.recargo_item_2.ReadOnly = True
        Me.recargo_item_2.Visible = False
        '
        'productodemenu_2
        '
        Me.productodemenu_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.productodemenu_2.DataPropertyName = App.StringTable.GetString(970)
        Me.productodemenu_2.HeaderText = App.StringTable.GetString(999)
        Me.productodemenu_2.Name = App.StringTable.GetString(2245)
        Me.productodemenu_2.ReadOnly = True
        Me.productodemenu_2.Visible = False
        '
        'Menu_item_2
        '
        Me.Menu_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Menu_item_2.DataPropertyName = App.StringTable.GetString(1061)
        Me.Menu_item_2.HeaderText = App.StringTable.GetString(1070)
        Me.Menu_item_2.Name = App.StringTable.GetString(2278)
        Me.Menu_item_2.ReadOnly = True
        Me.Menu_item_2.Visible = False
        '
        'codmenu_item_2
        '
        Me.codmenu_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codmenu_item_2.DataPropertyName = App.StringTable.GetString(1098)
        Me.codmenu_item_2.HeaderText = App.StringTable.GetString(1113)
        Me.codmenu_item_2.Name = App.StringTable.GetString(2301)
        Me.codmenu_item_2.ReadOnly = True
        Me.codmenu_item_2.Visible = False
        '
        'impuesto_item_2
        '
        Me.impuesto_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.impuesto_item_2.DataPropertyName = App.StringTable.GetString(1169)
        Me.impuesto_item_2.HeaderText = App.StringTable.GetString(1186)
        Me.impuesto_item_2.Name = App.StringTable.GetString(2330)
        Me.impuesto_item_2.ReadOnly = True
        Me.impuesto_item_2.Visible = False
        '
        'servido_2
        '
        Me.servido_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.servido_2.DataPropertyName = App.StringTable.GetString(1230)
        Me.servido_2.HeaderText = App.StringTable.GetString(1245)
        Me.servido_2.Name = App.StringTable.GetString(2361)
        Me.servido_2.ReadOnly = True
        Me.servido_2.Visible = False
        '
        'tipoimpuesto_item_2
        '
        Me.tipoimpuesto_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipoimpuesto_item_2.DataPropertyName = App.StringTable.GetString(1260)
        Me.tipoimpuesto_item_2.HeaderText = App.StringTable.GetString(1285)
        Me.tipoimpuesto_item_2.Name = App.StringTable.GetString(2380)
        Me.tipoimpuesto_item_2.ReadOnly = True
        Me.tipoimpuesto_item_2.Visible = False
        '
        'codempleado_item_2
        '
        Me.codempleado_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codempleado_item_2.DataPropertyName = App.StringTable.GetString(1353)
        Me.codempleado_item_2.HeaderText = App.StringTable.GetString(1376)
        Me.codempleado_item_2.Name = App.StringTable.GetString(2419)
        Me.codempleado_item_2.ReadOnly = True
        Me.codempleado_item_2.Visible = False
        '
        'codfamilia_2
        '
        Me.codfamilia_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codfamilia_2.DataPropertyName = App.StringTable.GetString(1434)
        Me.codfamilia_2.HeaderText = App.StringTable.GetString(1455)
        Me.codfamilia_2.Name = App.StringTable.GetString(1612)
        Me.codfamilia_2.ReadOnly = True
        Me.codfamilia_2.Visible = False
        '
        'indice_item_2
        '
        Me.indice_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.indice_item_2.DataPropertyName = App.StringTable.GetString(132)
        Me.indice_item_2.HeaderText = App.StringTable.GetString(145)
        Me.indice_item_2.Name = App.StringTable.GetString(158)
        Me.indice_item_2.ReadOnly = True
        Me.indice_item_2.Visible = False
        '
        'orden_2
        '
        Me.orden_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.orden_2.DataPropertyName = App.StringTable.GetString(1538)
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.orden_2.DefaultCellStyle = DataGridViewCellStyle17
        Me.orden_2.FillWeight = 45.0!
        Me.orden_2.HeaderText = App.StringTable.GetString(1549)
        Me.orden_2.Name = App.StringTable.GetString(1597)
        Me.orden_2.ReadOnly = True
        Me.orden_2.Visible = False
        '
        'ZonaImpresion_2
        '
        Me.ZonaImpresion_2.HeaderText = App.StringTable.GetString(261)
        Me.ZonaImpresion_2.Name = App.StringTable.GetString(270)
        Me.ZonaImpresion_2.ReadOnly = True
        Me.ZonaImpresion_2.Visible = False
        '
        'primerosegundo_2
        '
        Me.primerosegundo_2.HeaderText = App.StringTable.GetString(52757)
        Me.primerosegundo_2.Name = App.StringTable.GetString(65598)
        Me.primerosegundo_2.ReadOnly = True
        Me.primerosegundo_2.Visible = False
        '
        'frmCobroParcial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 768)
        Me.Controls.Add(Me.PanelFondo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = App.StringTable.GetString(65631)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = App.StringTable.GetString(65631)
        Me.Panel_datos_venta.ResumeLayout(False)
        Me.Panel_datos_venta.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grid_Detalles_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelFondo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

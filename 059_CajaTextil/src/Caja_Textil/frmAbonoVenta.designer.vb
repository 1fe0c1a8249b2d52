Namespace Caja_Textil
Partial Class frmAbonoVenta
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbonoVenta))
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
        Me.frDescuento = New System.Windows.Forms.Panel()
        Me.frUnidadesDevolucion = New System.Windows.Forms.Panel()
        Me.cmdAceptarUds = New System.Windows.Forms.Button()
        Me.cmCancelarUds = New System.Windows.Forms.Button()
        Me.txtUnidades = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grid_Detalles_abono = New System.Windows.Forms.DataGridView()
        Me.codigo_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codHijo_Abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_unit_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomempleado_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidades_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.num_factura_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargo_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servido_item_abono = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tipoimpuesto_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipo_venta_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codfamilia_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_2_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoimpuesto_2_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.indice_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tallacolor_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orden_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coste_abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MargenComercial_Abono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_Detalles = New System.Windows.Forms.DataGridView()
        Me.codigo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codhijo = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.CodProducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tallacolor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coste_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MargenComercial_Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.fr_SeparacionV = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.LocucionVoz1 = New LocucionVoz.LocucionVoz()
        Me.frDescuento.SuspendLayout()
        Me.frUnidadesDevolucion.SuspendLayout()
        CType(Me.grid_Detalles_abono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frDescuento
        '
        Me.frDescuento.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.frDescuento.Controls.Add(Me.LocucionVoz1)
        Me.frDescuento.Controls.Add(Me.frUnidadesDevolucion)
        Me.frDescuento.Controls.Add(Me.grid_Detalles_abono)
        Me.frDescuento.Controls.Add(Me.grid_Detalles)
        Me.frDescuento.Controls.Add(Me.Label2)
        Me.frDescuento.Controls.Add(Me.Label1)
        Me.frDescuento.Controls.Add(Me.fr_SeparacionH2)
        Me.frDescuento.Controls.Add(Me.fr_SeparacionH1)
        Me.frDescuento.Controls.Add(Me.fr_SeparacionV)
        Me.frDescuento.Controls.Add(Me.cmdCancelar)
        Me.frDescuento.Controls.Add(Me.cmdAceptar)
        Me.frDescuento.Controls.Add(Me.lblTitulo)
        Me.frDescuento.Controls.Add(Me.Label3)
        Me.frDescuento.Controls.Add(Me.BotonAyuda1)
        Me.frDescuento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frDescuento.Location = New System.Drawing.Point(32, 36)
        Me.frDescuento.Name = "frDescuento"
        Me.frDescuento.Size = New System.Drawing.Size(40, 44)
        Me.frDescuento.TabIndex = 48
        '
        'frUnidadesDevolucion
        '
        Me.frUnidadesDevolucion.Controls.Add(Me.cmdAceptarUds)
        Me.frUnidadesDevolucion.Controls.Add(Me.cmCancelarUds)
        Me.frUnidadesDevolucion.Controls.Add(Me.txtUnidades)
        Me.frUnidadesDevolucion.Controls.Add(Me.Label4)
        Me.frUnidadesDevolucion.Location = New System.Drawing.Point(52, 56)
        Me.frUnidadesDevolucion.Name = "frUnidadesDevolucion"
        Me.frUnidadesDevolucion.Size = New System.Drawing.Size(60, 64)
        Me.frUnidadesDevolucion.TabIndex = 68
        Me.frUnidadesDevolucion.Visible = False
        '
        'cmdAceptarUds
        '
        Me.cmdAceptarUds.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.cmdAceptarUds.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptarUds.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptarUds.Image = CType(resources.GetObject("cmdAceptarUds.Image"), System.Drawing.Image)
        Me.cmdAceptarUds.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptarUds.Location = New System.Drawing.Point(112, 116)
        Me.cmdAceptarUds.Name = "cmdAceptarUds"
        Me.cmdAceptarUds.Size = New System.Drawing.Size(120, 124)
        Me.cmdAceptarUds.TabIndex = 128
        Me.cmdAceptarUds.Text = "ACEPTAR"
        Me.cmdAceptarUds.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAceptarUds.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAceptarUds.UseVisualStyleBackColor = False
        '
        'cmCancelarUds
        '
        Me.cmCancelarUds.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.cmCancelarUds.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmCancelarUds.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmCancelarUds.Image = CType(resources.GetObject("cmCancelarUds.Image"), System.Drawing.Image)
        Me.cmCancelarUds.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmCancelarUds.Location = New System.Drawing.Point(180, 184)
        Me.cmCancelarUds.Name = "cmCancelarUds"
        Me.cmCancelarUds.Size = New System.Drawing.Size(188, 192)
        Me.cmCancelarUds.TabIndex = 196
        Me.cmCancelarUds.Text = "CANCELAR"
        Me.cmCancelarUds.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmCancelarUds.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmCancelarUds.UseVisualStyleBackColor = False
        '
        'txtUnidades
        '
        Me.txtUnidades.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnidades.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidades.Location = New System.Drawing.Point(232, 236)
        Me.txtUnidades.MaxLength = 6
        Me.txtUnidades.Name = "txtUnidades"
        Me.txtUnidades.Size = New System.Drawing.Size(244, 248)
        Me.txtUnidades.TabIndex = 252
        Me.txtUnidades.Text = "1"
        Me.txtUnidades.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 38.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(280, 284)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(288, 292)
        Me.Label4.TabIndex = 296
        Me.Label4.Text = "Uds.Devolución"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grid_Detalles_abono
        '
        Me.grid_Detalles_abono.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grid_Detalles_abono.AllowUserToAddRows = False
        Me.grid_Detalles_abono.AllowUserToDeleteRows = False
        Me.grid_Detalles_abono.AllowUserToResizeColumns = False
        Me.grid_Detalles_abono.AllowUserToResizeRows = False
        Me.grid_Detalles_abono.BackgroundColor = System.Drawing.Color.White
        Me.grid_Detalles_abono.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles_abono.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Detalles_abono.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grid_Detalles_abono.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo_item_abono, Me.codHijo_Abono, Me.nombre_item_abono, Me.precio_unit_item_abono, Me.descuento_item_abono, Me.nomempleado_item_abono, Me.unidades_item_abono, Me.precio_abono, Me.num_factura_abono, Me.recargo_item_abono, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewCheckBoxColumn3, Me.DataGridViewTextBoxColumn10, Me.impuesto_item_abono, Me.servido_item_abono, Me.tipoimpuesto_item_abono, Me.codempleado_item_abono, Me.tipo_venta_item_abono, Me.codfamilia_item_abono, Me.DataGridViewTextBoxColumn16, Me.impuesto_2_item_abono, Me.tipoimpuesto_2_item_abono, Me.DataGridViewCheckBoxColumn5, Me.indice_item_abono, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.tallacolor_abono, Me.orden_abono, Me.Coste_abono, Me.MargenComercial_Abono})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles_abono.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_Detalles_abono.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles_abono.Location = New System.Drawing.Point(500, 504)
        Me.grid_Detalles_abono.MultiSelect = False
        Me.grid_Detalles_abono.Name = "grid_Detalles_abono"
        Me.grid_Detalles_abono.ReadOnly = True
        Me.grid_Detalles_abono.RowHeadersVisible = False
        Me.grid_Detalles_abono.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles_abono.Size = New System.Drawing.Size(520, 524)
        Me.grid_Detalles_abono.TabIndex = 528
        '
        'codigo_item_abono
        '
        Me.codigo_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codigo_item_abono.DataPropertyName = "VBL_codigo"
        Me.codigo_item_abono.HeaderText = "VBL_codigo"
        Me.codigo_item_abono.Name = "Codigo"
        Me.codigo_item_abono.ReadOnly = True
        Me.codigo_item_abono.Visible = False
        '
        'codHijo_Abono
        '
        Me.codHijo_Abono.HeaderText = "codHijo"
        Me.codHijo_Abono.Name = "codHijo_Abono"
        Me.codHijo_Abono.ReadOnly = True
        Me.codHijo_Abono.Visible = False
        '
        'nombre_item_abono
        '
        Me.nombre_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nombre_item_abono.DataPropertyName = "VBC_nombre"
        Me.nombre_item_abono.FillWeight = 120.0!
        Me.nombre_item_abono.HeaderText = "Nombre Producto"
        Me.nombre_item_abono.Name = "Descripcion"
        Me.nombre_item_abono.ReadOnly = True
        '
        'precio_unit_item_abono
        '
        Me.precio_unit_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.precio_unit_item_abono.DataPropertyName = "VFA_PRECIO_LIQUIDO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "C2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.precio_unit_item_abono.DefaultCellStyle = DataGridViewCellStyle3
        Me.precio_unit_item_abono.FillWeight = 85.0!
        Me.precio_unit_item_abono.HeaderText = "Precio"
        Me.precio_unit_item_abono.Name = "PrecioUnit"
        Me.precio_unit_item_abono.ReadOnly = True
        '
        'descuento_item_abono
        '
        Me.descuento_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.descuento_item_abono.DataPropertyName = "VFA_Descuento"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.descuento_item_abono.DefaultCellStyle = DataGridViewCellStyle4
        Me.descuento_item_abono.FillWeight = 75.0!
        Me.descuento_item_abono.HeaderText = "Dto."
        Me.descuento_item_abono.Name = "Descuento"
        Me.descuento_item_abono.ReadOnly = True
        '
        'nomempleado_item_abono
        '
        Me.nomempleado_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nomempleado_item_abono.DataPropertyName = "VBC_Personal"
        Me.nomempleado_item_abono.HeaderText = "Vendedor"
        Me.nomempleado_item_abono.Name = "Empleado"
        Me.nomempleado_item_abono.ReadOnly = True
        Me.nomempleado_item_abono.Visible = False
        '
        'unidades_item_abono
        '
        Me.unidades_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.unidades_item_abono.DataPropertyName = "VFA_Cantidad"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.unidades_item_abono.DefaultCellStyle = DataGridViewCellStyle5
        Me.unidades_item_abono.FillWeight = 70.0!
        Me.unidades_item_abono.HeaderText = "Uds"
        Me.unidades_item_abono.Name = "Unidades"
        Me.unidades_item_abono.ReadOnly = True
        '
        'precio_abono
        '
        Me.precio_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.precio_abono.DataPropertyName = "Subtotal"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.precio_abono.DefaultCellStyle = DataGridViewCellStyle6
        Me.precio_abono.FillWeight = 85.0!
        Me.precio_abono.HeaderText = "Neto Total"
        Me.precio_abono.Name = "Precio"
        Me.precio_abono.ReadOnly = True
        '
        'num_factura_abono
        '
        Me.num_factura_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.num_factura_abono.DataPropertyName = "VFC_CodFactura"
        Me.num_factura_abono.HeaderText = "Num_Factura"
        Me.num_factura_abono.Name = "Num_Factura"
        Me.num_factura_abono.ReadOnly = True
        Me.num_factura_abono.Visible = False
        '
        'recargo_item_abono
        '
        Me.recargo_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.recargo_item_abono.DataPropertyName = "VFA_RECARGO"
        Me.recargo_item_abono.HeaderText = "Incremento"
        Me.recargo_item_abono.Name = "Incremento"
        Me.recargo_item_abono.ReadOnly = True
        Me.recargo_item_abono.Visible = False
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "bln_Borrar_Catalogo"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Borrar"
        Me.DataGridViewCheckBoxColumn1.Name = "Borrar"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.Visible = False
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewCheckBoxColumn2.DataPropertyName = "sn_producto_menu"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "ProductoDeMenu"
        Me.DataGridViewCheckBoxColumn2.Name = "ProductoDeMenu"
        Me.DataGridViewCheckBoxColumn2.ReadOnly = True
        Me.DataGridViewCheckBoxColumn2.Visible = False
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewCheckBoxColumn3.DataPropertyName = "idMenu"
        Me.DataGridViewCheckBoxColumn3.HeaderText = "Menu"
        Me.DataGridViewCheckBoxColumn3.Name = "Menu"
        Me.DataGridViewCheckBoxColumn3.ReadOnly = True
        Me.DataGridViewCheckBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Min_codMenu"
        Me.DataGridViewTextBoxColumn10.HeaderText = "CodMenu"
        Me.DataGridViewTextBoxColumn10.Name = "CodMenu"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'impuesto_item_abono
        '
        Me.impuesto_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_item_abono.DataPropertyName = "Impuesto_1"
        Me.impuesto_item_abono.HeaderText = "Impuesto"
        Me.impuesto_item_abono.Name = "Impuesto"
        Me.impuesto_item_abono.ReadOnly = True
        Me.impuesto_item_abono.Visible = False
        '
        'servido_item_abono
        '
        Me.servido_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.servido_item_abono.DataPropertyName = "VFA_SERVIDO"
        Me.servido_item_abono.HeaderText = "Servido"
        Me.servido_item_abono.Name = "Servido"
        Me.servido_item_abono.ReadOnly = True
        Me.servido_item_abono.Visible = False
        '
        'tipoimpuesto_item_abono
        '
        Me.tipoimpuesto_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_item_abono.DataPropertyName = "Impuesto"
        Me.tipoimpuesto_item_abono.HeaderText = "Impuesto %"
        Me.tipoimpuesto_item_abono.Name = "TipoImpuesto"
        Me.tipoimpuesto_item_abono.ReadOnly = True
        Me.tipoimpuesto_item_abono.Visible = False
        '
        'codempleado_item_abono
        '
        Me.codempleado_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codempleado_item_abono.DataPropertyName = "MIN_CodEmpleado"
        Me.codempleado_item_abono.HeaderText = "CodEmpleado"
        Me.codempleado_item_abono.Name = "CodEmpleado"
        Me.codempleado_item_abono.ReadOnly = True
        Me.codempleado_item_abono.Visible = False
        '
        'tipo_venta_item_abono
        '
        Me.tipo_venta_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipo_venta_item_abono.DataPropertyName = "Tipo_venta"
        Me.tipo_venta_item_abono.HeaderText = "Tipo Venta"
        Me.tipo_venta_item_abono.Name = "Tipo_Venta"
        Me.tipo_venta_item_abono.ReadOnly = True
        Me.tipo_venta_item_abono.Visible = False
        '
        'codfamilia_item_abono
        '
        Me.codfamilia_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codfamilia_item_abono.DataPropertyName = "VBC_CodFamilia"
        Me.codfamilia_item_abono.HeaderText = "Codigo Familia"
        Me.codfamilia_item_abono.Name = "CodFamilia"
        Me.codfamilia_item_abono.ReadOnly = True
        Me.codfamilia_item_abono.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Tienda"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Tienda"
        Me.DataGridViewTextBoxColumn16.Name = "Tienda"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'impuesto_2_item_abono
        '
        Me.impuesto_2_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_2_item_abono.DataPropertyName = "Impuesto2"
        Me.impuesto_2_item_abono.HeaderText = "Impuesto 2"
        Me.impuesto_2_item_abono.Name = "Impuesto 2"
        Me.impuesto_2_item_abono.ReadOnly = True
        Me.impuesto_2_item_abono.Visible = False
        '
        'tipoimpuesto_2_item_abono
        '
        Me.tipoimpuesto_2_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_2_item_abono.DataPropertyName = "TIPO_Impuesto2"
        Me.tipoimpuesto_2_item_abono.HeaderText = "TipoImpuesto2"
        Me.tipoimpuesto_2_item_abono.Name = "TIPO_Impuesto2"
        Me.tipoimpuesto_2_item_abono.ReadOnly = True
        Me.tipoimpuesto_2_item_abono.Visible = False
        '
        'DataGridViewCheckBoxColumn5
        '
        Me.DataGridViewCheckBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewCheckBoxColumn5.DataPropertyName = "presupuestos_tickets"
        Me.DataGridViewCheckBoxColumn5.HeaderText = "presupuesto"
        Me.DataGridViewCheckBoxColumn5.Name = "presupuesto_item"
        Me.DataGridViewCheckBoxColumn5.ReadOnly = True
        Me.DataGridViewCheckBoxColumn5.Visible = False
        '
        'indice_item_abono
        '
        Me.indice_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.indice_item_abono.DataPropertyName = "id_detalle_venta"
        Me.indice_item_abono.HeaderText = "Indice"
        Me.indice_item_abono.Name = "Indice"
        Me.indice_item_abono.ReadOnly = True
        Me.indice_item_abono.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "NumFacturaPack_Consumo"
        Me.DataGridViewTextBoxColumn20.HeaderText = "NumFacturaPack_Consumo"
        Me.DataGridViewTextBoxColumn20.Name = "NumFacturaPack_Consumo"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn21.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn21.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn21.Name = "Id"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'tallacolor_abono
        '
        Me.tallacolor_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tallacolor_abono.FillWeight = 90.0!
        Me.tallacolor_abono.HeaderText = "Talla/Color"
        Me.tallacolor_abono.Name = "tallacolor"
        Me.tallacolor_abono.ReadOnly = True
        '
        'orden_abono
        '
        Me.orden_abono.HeaderText = "Orden"
        Me.orden_abono.Name = "orden"
        Me.orden_abono.ReadOnly = True
        Me.orden_abono.Visible = False
        '
        'Coste_abono
        '
        Me.Coste_abono.HeaderText = "Coste"
        Me.Coste_abono.Name = "Coste"
        Me.Coste_abono.ReadOnly = True
        Me.Coste_abono.Visible = False
        '
        'MargenComercial_Abono
        '
        Me.MargenComercial_Abono.HeaderText = "MargenComercial"
        Me.MargenComercial_Abono.Name = "MargenComercial_Abono"
        Me.MargenComercial_Abono.ReadOnly = True
        Me.MargenComercial_Abono.Visible = False
        '
        'grid_Detalles
        '
        Me.grid_Detalles.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grid_Detalles.AllowUserToAddRows = False
        Me.grid_Detalles.AllowUserToDeleteRows = False
        Me.grid_Detalles.AllowUserToResizeColumns = False
        Me.grid_Detalles.AllowUserToResizeRows = False
        Me.grid_Detalles.BackgroundColor = System.Drawing.Color.White
        Me.grid_Detalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grid_Detalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grid_Detalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo_item, Me.codhijo, Me.nombre_item, Me.precio_unit_item, Me.descuento_item, Me.nomempleado_item, Me.unidades_item, Me.Precio, Me.Num_Factura, Me.recargo_item, Me.borrar_item, Me.ProductoDeMenu, Me.Menu_item, Me.CodMenu_item, Me.impuesto_item, Me.servido, Me.tipoimpuesto_item, Me.codempleado_item, Me.tipo_venta_item, Me.codfamilia_item, Me.tienda, Me.impuesto_2_item, Me.tipoimpuesto_2_item, Me.presupuesto_item, Me.indice_item, Me.NumFacturaPack_Consumo, Me.CodProducto, Me.tallacolor, Me.orden, Me.Coste_item, Me.MargenComercial_Item})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles.DefaultCellStyle = DataGridViewCellStyle9
        Me.grid_Detalles.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles.Location = New System.Drawing.Point(1100, 1104)
        Me.grid_Detalles.MultiSelect = False
        Me.grid_Detalles.Name = "grid_Detalles"
        Me.grid_Detalles.ReadOnly = True
        Me.grid_Detalles.RowHeadersVisible = False
        Me.grid_Detalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles.Size = New System.Drawing.Size(1124, 1128)
        Me.grid_Detalles.TabIndex = 1132
        '
        'codigo_item
        '
        Me.codigo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codigo_item.DataPropertyName = "VBL_codigo"
        Me.codigo_item.HeaderText = "VBL_codigo"
        Me.codigo_item.Name = "codigo_item"
        Me.codigo_item.ReadOnly = True
        Me.codigo_item.Visible = False
        '
        'codhijo
        '
        Me.codhijo.HeaderText = "codHijo"
        Me.codhijo.Name = "codhijo"
        Me.codhijo.ReadOnly = True
        Me.codhijo.Visible = False
        '
        'nombre_item
        '
        Me.nombre_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nombre_item.DataPropertyName = "VBC_nombre"
        Me.nombre_item.FillWeight = 250.0!
        Me.nombre_item.HeaderText = "Nombre Producto"
        Me.nombre_item.Name = "nombre_item"
        Me.nombre_item.ReadOnly = True
        '
        'precio_unit_item
        '
        Me.precio_unit_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.precio_unit_item.DataPropertyName = "VFA_PRECIO_LIQUIDO"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "C2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.precio_unit_item.DefaultCellStyle = DataGridViewCellStyle10
        Me.precio_unit_item.FillWeight = 85.0!
        Me.precio_unit_item.HeaderText = "Precio"
        Me.precio_unit_item.Name = "precio_unit_item"
        Me.precio_unit_item.ReadOnly = True
        '
        'descuento_item
        '
        Me.descuento_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.descuento_item.DataPropertyName = "VFA_Descuento"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.descuento_item.DefaultCellStyle = DataGridViewCellStyle11
        Me.descuento_item.FillWeight = 75.0!
        Me.descuento_item.HeaderText = "Dto."
        Me.descuento_item.Name = "descuento_item"
        Me.descuento_item.ReadOnly = True
        '
        'nomempleado_item
        '
        Me.nomempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nomempleado_item.DataPropertyName = "VBC_Personal"
        Me.nomempleado_item.HeaderText = "Vendedor"
        Me.nomempleado_item.Name = "nomempleado_item"
        Me.nomempleado_item.ReadOnly = True
        Me.nomempleado_item.Visible = False
        '
        'unidades_item
        '
        Me.unidades_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.unidades_item.DataPropertyName = "VFA_Cantidad"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.unidades_item.DefaultCellStyle = DataGridViewCellStyle12
        Me.unidades_item.FillWeight = 70.0!
        Me.unidades_item.HeaderText = "Uds"
        Me.unidades_item.Name = "unidades_item"
        Me.unidades_item.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Precio.DataPropertyName = "Subtotal"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "C2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle13
        Me.Precio.FillWeight = 85.0!
        Me.Precio.HeaderText = "Neto Total"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Num_Factura
        '
        Me.Num_Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Num_Factura.DataPropertyName = "VFC_CodFactura"
        Me.Num_Factura.HeaderText = "Num_Factura"
        Me.Num_Factura.Name = "Num_Factura"
        Me.Num_Factura.ReadOnly = True
        Me.Num_Factura.Visible = False
        '
        'recargo_item
        '
        Me.recargo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.recargo_item.DataPropertyName = "VFA_RECARGO"
        Me.recargo_item.HeaderText = "Incremento"
        Me.recargo_item.Name = "recargo_item"
        Me.recargo_item.ReadOnly = True
        Me.recargo_item.Visible = False
        '
        'borrar_item
        '
        Me.borrar_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.borrar_item.DataPropertyName = "bln_Borrar_Catalogo"
        Me.borrar_item.HeaderText = "Borrar"
        Me.borrar_item.Name = "borrar_item"
        Me.borrar_item.ReadOnly = True
        Me.borrar_item.Visible = False
        '
        'ProductoDeMenu
        '
        Me.ProductoDeMenu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ProductoDeMenu.DataPropertyName = "sn_producto_menu"
        Me.ProductoDeMenu.HeaderText = "ProductoDeMenu"
        Me.ProductoDeMenu.Name = "ProductoDeMenu"
        Me.ProductoDeMenu.ReadOnly = True
        Me.ProductoDeMenu.Visible = False
        '
        'Menu_item
        '
        Me.Menu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Menu_item.DataPropertyName = "idMenu"
        Me.Menu_item.HeaderText = "Menu"
        Me.Menu_item.Name = "Menu_item"
        Me.Menu_item.ReadOnly = True
        Me.Menu_item.Visible = False
        '
        'CodMenu_item
        '
        Me.CodMenu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CodMenu_item.DataPropertyName = "Min_codMenu"
        Me.CodMenu_item.HeaderText = "CodMenu"
        Me.CodMenu_item.Name = "CodMenu_item"
        Me.CodMenu_item.ReadOnly = True
        Me.CodMenu_item.Visible = False
        '
        'impuesto_item
        '
        Me.impuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_item.DataPropertyName = "Impuesto_1"
        Me.impuesto_item.HeaderText = "Impuesto"
        Me.impuesto_item.Name = "impuesto_item"
        Me.impuesto_item.ReadOnly = True
        Me.impuesto_item.Visible = False
        '
        'servido
        '
        Me.servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.servido.DataPropertyName = "VFA_SERVIDO"
        Me.servido.HeaderText = "Servido"
        Me.servido.Name = "VFA_SERVIDO"
        Me.servido.ReadOnly = True
        Me.servido.Visible = False
        '
        'tipoimpuesto_item
        '
        Me.tipoimpuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_item.DataPropertyName = "Impuesto"
        Me.tipoimpuesto_item.HeaderText = "Impuesto %"
        Me.tipoimpuesto_item.Name = "tipoimpuesto_item"
        Me.tipoimpuesto_item.ReadOnly = True
        Me.tipoimpuesto_item.Visible = False
        '
        'codempleado_item
        '
        Me.codempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codempleado_item.DataPropertyName = "MIN_CodEmpleado"
        Me.codempleado_item.HeaderText = "CodEmpleado"
        Me.codempleado_item.Name = "codempleado_item"
        Me.codempleado_item.ReadOnly = True
        Me.codempleado_item.Visible = False
        '
        'tipo_venta_item
        '
        Me.tipo_venta_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipo_venta_item.DataPropertyName = "Tipo_venta"
        Me.tipo_venta_item.HeaderText = "Tipo Venta"
        Me.tipo_venta_item.Name = "tipo_venta_item"
        Me.tipo_venta_item.ReadOnly = True
        Me.tipo_venta_item.Visible = False
        '
        'codfamilia_item
        '
        Me.codfamilia_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codfamilia_item.DataPropertyName = "VBC_CodFamilia"
        Me.codfamilia_item.HeaderText = "Codigo Familia"
        Me.codfamilia_item.Name = "codfamilia_item"
        Me.codfamilia_item.ReadOnly = True
        Me.codfamilia_item.Visible = False
        '
        'tienda
        '
        Me.tienda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tienda.DataPropertyName = "Tienda"
        Me.tienda.HeaderText = "Tienda"
        Me.tienda.Name = "Tienda"
        Me.tienda.ReadOnly = True
        Me.tienda.Visible = False
        '
        'impuesto_2_item
        '
        Me.impuesto_2_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_2_item.DataPropertyName = "Impuesto2"
        Me.impuesto_2_item.HeaderText = "Impuesto 2"
        Me.impuesto_2_item.Name = "impuesto_2_item"
        Me.impuesto_2_item.ReadOnly = True
        Me.impuesto_2_item.Visible = False
        '
        'tipoimpuesto_2_item
        '
        Me.tipoimpuesto_2_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_2_item.DataPropertyName = "TIPO_Impuesto2"
        Me.tipoimpuesto_2_item.HeaderText = "TipoImpuesto2"
        Me.tipoimpuesto_2_item.Name = "tipoimpuesto_2_item"
        Me.tipoimpuesto_2_item.ReadOnly = True
        Me.tipoimpuesto_2_item.Visible = False
        '
        'presupuesto_item
        '
        Me.presupuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.presupuesto_item.DataPropertyName = "presupuestos_tickets"
        Me.presupuesto_item.HeaderText = "presupuesto"
        Me.presupuesto_item.Name = "presupuesto_item"
        Me.presupuesto_item.ReadOnly = True
        Me.presupuesto_item.Visible = False
        '
        'indice_item
        '
        Me.indice_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.indice_item.DataPropertyName = "id_detalle_venta"
        Me.indice_item.HeaderText = "Indice"
        Me.indice_item.Name = "indice_item"
        Me.indice_item.ReadOnly = True
        Me.indice_item.Visible = False
        '
        'NumFacturaPack_Consumo
        '
        Me.NumFacturaPack_Consumo.DataPropertyName = "NumFacturaPack_Consumo"
        Me.NumFacturaPack_Consumo.HeaderText = "NumFacturaPack_Consumo"
        Me.NumFacturaPack_Consumo.Name = "NumFacturaPack_Consumo"
        Me.NumFacturaPack_Consumo.ReadOnly = True
        Me.NumFacturaPack_Consumo.Visible = False
        '
        'CodProducto
        '
        Me.CodProducto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.CodProducto.DefaultCellStyle = DataGridViewCellStyle14
        Me.CodProducto.FillWeight = 80.0!
        Me.CodProducto.HeaderText = "Id"
        Me.CodProducto.Name = "CodProducto"
        Me.CodProducto.ReadOnly = True
        Me.CodProducto.Visible = False
        '
        'tallacolor
        '
        Me.tallacolor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tallacolor.FillWeight = 90.0!
        Me.tallacolor.HeaderText = "Talla/Color"
        Me.tallacolor.Name = "tallacolor"
        Me.tallacolor.ReadOnly = True
        '
        'orden
        '
        Me.orden.HeaderText = "Orden"
        Me.orden.Name = "Orden"
        Me.orden.ReadOnly = True
        Me.orden.Visible = False
        '
        'Coste_item
        '
        Me.Coste_item.HeaderText = "Coste"
        Me.Coste_item.Name = "Coste_item"
        Me.Coste_item.ReadOnly = True
        Me.Coste_item.Visible = False
        '
        'MargenComercial_Item
        '
        Me.MargenComercial_Item.HeaderText = "Margen Comercial"
        Me.MargenComercial_Item.Name = "MargenComercial_Item"
        Me.MargenComercial_Item.ReadOnly = True
        Me.MargenComercial_Item.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 38.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(1532, 1536)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1540, 1544)
        Me.Label2.TabIndex = 1548
        Me.Label2.Text = "Detalles Original"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 38.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(1572, 1576)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1580, 1584)
        Me.Label1.TabIndex = 1588
        Me.Label1.Text = "Detalles Abono Generado"
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(1592, 1596)
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(1600, 1604)
        Me.fr_SeparacionH2.TabIndex = 1608
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(1612, 1616)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1620, 1624)
        Me.fr_SeparacionH1.TabIndex = 1628
        '
        'fr_SeparacionV
        '
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionV.Location = New System.Drawing.Point(1632, 1636)
        Me.fr_SeparacionV.Name = "fr_SeparacionV"
        Me.fr_SeparacionV.Size = New System.Drawing.Size(1640, 1644)
        Me.fr_SeparacionV.TabIndex = 1648
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Tahoma", 16.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelar.Location = New System.Drawing.Point(1688, 1692)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(1696, 1700)
        Me.cmdCancelar.TabIndex = 1704
        Me.cmdCancelar.Text = "CANCELAR"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Font = New System.Drawing.Font("Tahoma", 16.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptar.Location = New System.Drawing.Point(1756, 1760)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(1764, 1768)
        Me.cmdAceptar.TabIndex = 1772
        Me.cmdAceptar.Text = "ACEPTAR"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 38.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(1808, 1812)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(1816, 1820)
        Me.lblTitulo.TabIndex = 1824
        Me.lblTitulo.Text = "Descuentos de Precios"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 38.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1852, 1856)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1860, 1864)
        Me.Label3.TabIndex = 1868
        Me.Label3.Text = "€"
        '
        'BotonAyuda1
        '
        Me.BotonAyuda1.Location = New System.Drawing.Point(1872, 1876)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Size = New System.Drawing.Size(1880, 1884)
        Me.BotonAyuda1.TabIndex = 1888
        Me.BotonAyuda1.WebAyuda = "8"
        '
        'LocucionVoz1
        '
        Me.LocucionVoz1.AudiosBotonAyuda = ""
        Me.LocucionVoz1.AudiosNomPrograma = "8"
        Me.LocucionVoz1.AudiosTipoProgramaAyuda = ""
        Me.LocucionVoz1.CambiarTextoBoton = ""
        Me.LocucionVoz1.IdAudio = "46"
        Me.LocucionVoz1.Location = New System.Drawing.Point(1892, 1896)
        Me.LocucionVoz1.Name = "LocucionVoz1"
        Me.LocucionVoz1.Size = New System.Drawing.Size(1900, 1904)
        Me.LocucionVoz1.TabIndex = 1908
        '
        'frmAbonoVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(1912.0!, 1916.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1924, 1928)
        Me.Controls.Add(Me.frDescuento)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAbonoVenta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmAbonoVenta"
        Me.frDescuento.ResumeLayout(False)
        Me.frDescuento.PerformLayout()
        Me.frUnidadesDevolucion.ResumeLayout(False)
        Me.frUnidadesDevolucion.PerformLayout()
        CType(Me.grid_Detalles_abono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionVentasCerradas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeleccionVentasCerradas))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel_VentasCerradas = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.frBoletaFactura = New System.Windows.Forms.Panel()
        Me.btVerBoletas = New System.Windows.Forms.Button()
        Me.btnVerFacturas = New System.Windows.Forms.Button()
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
        Me.grid_ventas = New System.Windows.Forms.DataGridView()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechaventa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.empleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpuestoIncluido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Impuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.txtNumFactura = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmd_salir = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel_VentasCerradas.SuspendLayout()
        Me.frBoletaFactura.SuspendLayout()
        CType(Me.grid_ventas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_VentasCerradas
        '
        Me.Panel_VentasCerradas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_VentasCerradas.Controls.Add(Me.Button3)
        Me.Panel_VentasCerradas.Controls.Add(Me.Button2)
        Me.Panel_VentasCerradas.Controls.Add(Me.Label1)
        Me.Panel_VentasCerradas.Controls.Add(Me.Label3)
        Me.Panel_VentasCerradas.Controls.Add(Me.Button1)
        Me.Panel_VentasCerradas.Controls.Add(Me.lblTitulo)
        Me.Panel_VentasCerradas.Controls.Add(Me.frBoletaFactura)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_ce)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_0)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_7)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_3)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_2)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_1)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_4)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_5)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_6)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_9)
        Me.Panel_VentasCerradas.Controls.Add(Me.bt_8)
        Me.Panel_VentasCerradas.Controls.Add(Me.grid_ventas)
        Me.Panel_VentasCerradas.Controls.Add(Me.Label23)
        Me.Panel_VentasCerradas.Controls.Add(Me.CmdAceptar)
        Me.Panel_VentasCerradas.Controls.Add(Me.txtNumFactura)
        Me.Panel_VentasCerradas.Controls.Add(Me.Label24)
        Me.Panel_VentasCerradas.Controls.Add(Me.Label25)
        Me.Panel_VentasCerradas.Controls.Add(Me.cmd_salir)
        Me.Panel_VentasCerradas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_VentasCerradas.Location = New System.Drawing.Point(0, 0)
        Me.Panel_VentasCerradas.Name = "Panel_VentasCerradas"
        Me.Panel_VentasCerradas.Size = New System.Drawing.Size(991, 566)
        Me.Panel_VentasCerradas.TabIndex = 282
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(141, 471)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(274, 14)
        Me.Label3.TabIndex = 301
        Me.Label3.Text = "Pulse para XX"
        Me.Label3.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(103, 471)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(38, 14)
        Me.Button1.TabIndex = 300
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(0, 17)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(991, 28)
        Me.lblTitulo.TabIndex = 296
        Me.lblTitulo.Text = "Ventas Cerradas"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frBoletaFactura
        '
        Me.frBoletaFactura.Controls.Add(Me.btVerBoletas)
        Me.frBoletaFactura.Controls.Add(Me.btnVerFacturas)
        Me.frBoletaFactura.Location = New System.Drawing.Point(23, 491)
        Me.frBoletaFactura.Name = "frBoletaFactura"
        Me.frBoletaFactura.Size = New System.Drawing.Size(460, 63)
        Me.frBoletaFactura.TabIndex = 295
        '
        'btVerBoletas
        '
        Me.btVerBoletas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btVerBoletas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btVerBoletas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVerBoletas.ForeColor = System.Drawing.Color.Black
        Me.btVerBoletas.Image = CType(resources.GetObject("btVerBoletas.Image"), System.Drawing.Image)
        Me.btVerBoletas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btVerBoletas.Location = New System.Drawing.Point(230, 2)
        Me.btVerBoletas.Name = "btVerBoletas"
        Me.btVerBoletas.Size = New System.Drawing.Size(230, 60)
        Me.btVerBoletas.TabIndex = 294
        Me.btVerBoletas.Text = "Mostrar Boletas"
        Me.btVerBoletas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btVerBoletas.UseVisualStyleBackColor = True
        '
        'btnVerFacturas
        '
        Me.btnVerFacturas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerFacturas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerFacturas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerFacturas.ForeColor = System.Drawing.Color.Black
        Me.btnVerFacturas.Image = CType(resources.GetObject("btnVerFacturas.Image"), System.Drawing.Image)
        Me.btnVerFacturas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVerFacturas.Location = New System.Drawing.Point(0, 2)
        Me.btnVerFacturas.Name = "btnVerFacturas"
        Me.btnVerFacturas.Size = New System.Drawing.Size(230, 60)
        Me.btnVerFacturas.TabIndex = 293
        Me.btnVerFacturas.Text = "Mostrar Facturas"
        Me.btnVerFacturas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVerFacturas.UseVisualStyleBackColor = True
        '
        'bt_ce
        '
        Me.bt_ce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ce.Image = CType(resources.GetObject("bt_ce.Image"), System.Drawing.Image)
        Me.bt_ce.Location = New System.Drawing.Point(787, 240)
        Me.bt_ce.Name = "bt_ce"
        Me.bt_ce.Size = New System.Drawing.Size(60, 60)
        Me.bt_ce.TabIndex = 292
        Me.bt_ce.Tag = "-100"
        Me.bt_ce.UseVisualStyleBackColor = True
        '
        'bt_0
        '
        Me.bt_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_0.Image = CType(resources.GetObject("bt_0.Image"), System.Drawing.Image)
        Me.bt_0.Location = New System.Drawing.Point(787, 299)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.Size = New System.Drawing.Size(60, 60)
        Me.bt_0.TabIndex = 291
        Me.bt_0.Tag = "0"
        Me.bt_0.UseVisualStyleBackColor = True
        '
        'bt_7
        '
        Me.bt_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_7.Image = CType(resources.GetObject("bt_7.Image"), System.Drawing.Image)
        Me.bt_7.Location = New System.Drawing.Point(610, 181)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.Size = New System.Drawing.Size(60, 60)
        Me.bt_7.TabIndex = 290
        Me.bt_7.Tag = "7"
        Me.bt_7.UseVisualStyleBackColor = True
        '
        'bt_3
        '
        Me.bt_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_3.Image = CType(resources.GetObject("bt_3.Image"), System.Drawing.Image)
        Me.bt_3.Location = New System.Drawing.Point(728, 299)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.Size = New System.Drawing.Size(60, 60)
        Me.bt_3.TabIndex = 289
        Me.bt_3.Tag = "3"
        Me.bt_3.UseVisualStyleBackColor = True
        '
        'bt_2
        '
        Me.bt_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_2.Image = CType(resources.GetObject("bt_2.Image"), System.Drawing.Image)
        Me.bt_2.Location = New System.Drawing.Point(669, 299)
        Me.bt_2.Name = "bt_2"
        Me.bt_2.Size = New System.Drawing.Size(60, 60)
        Me.bt_2.TabIndex = 288
        Me.bt_2.Tag = "2"
        Me.bt_2.UseVisualStyleBackColor = True
        '
        'bt_1
        '
        Me.bt_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_1.Image = CType(resources.GetObject("bt_1.Image"), System.Drawing.Image)
        Me.bt_1.Location = New System.Drawing.Point(611, 299)
        Me.bt_1.Name = "bt_1"
        Me.bt_1.Size = New System.Drawing.Size(60, 60)
        Me.bt_1.TabIndex = 287
        Me.bt_1.Tag = "1"
        Me.bt_1.UseVisualStyleBackColor = True
        '
        'bt_4
        '
        Me.bt_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_4.Image = CType(resources.GetObject("bt_4.Image"), System.Drawing.Image)
        Me.bt_4.Location = New System.Drawing.Point(610, 240)
        Me.bt_4.Name = "bt_4"
        Me.bt_4.Size = New System.Drawing.Size(60, 60)
        Me.bt_4.TabIndex = 286
        Me.bt_4.Tag = "4"
        Me.bt_4.UseVisualStyleBackColor = True
        '
        'bt_5
        '
        Me.bt_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_5.Image = CType(resources.GetObject("bt_5.Image"), System.Drawing.Image)
        Me.bt_5.Location = New System.Drawing.Point(669, 240)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.Size = New System.Drawing.Size(60, 60)
        Me.bt_5.TabIndex = 285
        Me.bt_5.Tag = "5"
        Me.bt_5.UseVisualStyleBackColor = True
        '
        'bt_6
        '
        Me.bt_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_6.Image = CType(resources.GetObject("bt_6.Image"), System.Drawing.Image)
        Me.bt_6.Location = New System.Drawing.Point(728, 240)
        Me.bt_6.Name = "bt_6"
        Me.bt_6.Size = New System.Drawing.Size(60, 60)
        Me.bt_6.TabIndex = 284
        Me.bt_6.Tag = "6"
        Me.bt_6.UseVisualStyleBackColor = True
        '
        'bt_9
        '
        Me.bt_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_9.Image = CType(resources.GetObject("bt_9.Image"), System.Drawing.Image)
        Me.bt_9.Location = New System.Drawing.Point(728, 181)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.Size = New System.Drawing.Size(60, 60)
        Me.bt_9.TabIndex = 283
        Me.bt_9.Tag = "9"
        Me.bt_9.UseVisualStyleBackColor = True
        '
        'bt_8
        '
        Me.bt_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_8.Image = CType(resources.GetObject("bt_8.Image"), System.Drawing.Image)
        Me.bt_8.Location = New System.Drawing.Point(669, 181)
        Me.bt_8.Name = "bt_8"
        Me.bt_8.Size = New System.Drawing.Size(60, 60)
        Me.bt_8.TabIndex = 282
        Me.bt_8.Tag = "8"
        Me.bt_8.UseVisualStyleBackColor = True
        '
        'grid_ventas
        '
        Me.grid_ventas.AllowUserToAddRows = False
        Me.grid_ventas.AllowUserToDeleteRows = False
        Me.grid_ventas.AllowUserToOrderColumns = True
        Me.grid_ventas.AllowUserToResizeColumns = False
        Me.grid_ventas.AllowUserToResizeRows = False
        Me.grid_ventas.BackgroundColor = System.Drawing.Color.White
        Me.grid_ventas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_ventas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_ventas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Numero, Me.codCliente, Me.nomCliente, Me.fechaventa, Me.total, Me.empleado, Me.pago, Me.ImpuestoIncluido, Me.Impuesto})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_ventas.DefaultCellStyle = DataGridViewCellStyle1
        Me.grid_ventas.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_ventas.Location = New System.Drawing.Point(23, 97)
        Me.grid_ventas.Name = "grid_ventas"
        Me.grid_ventas.ReadOnly = True
        Me.grid_ventas.RowHeadersVisible = False
        Me.grid_ventas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_ventas.Size = New System.Drawing.Size(460, 350)
        Me.grid_ventas.TabIndex = 281
        '
        'Numero
        '
        Me.Numero.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Numero.DataPropertyName = "Numero"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Numero.DefaultCellStyle = DataGridViewCellStyle2
        Me.Numero.HeaderText = "Num."
        Me.Numero.Name = "Numero"
        Me.Numero.ReadOnly = True
        '
        'codCliente
        '
        Me.codCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codCliente.DataPropertyName = "codClientes"
        Me.codCliente.HeaderText = "codCliente"
        Me.codCliente.Name = "codCliente"
        Me.codCliente.ReadOnly = True
        Me.codCliente.Visible = False
        '
        'nomCliente
        '
        Me.nomCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomCliente.DataPropertyName = "nomCliente"
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.NullValue = ""
        Me.nomCliente.DefaultCellStyle = DataGridViewCellStyle3
        Me.nomCliente.FillWeight = 150.0!
        Me.nomCliente.HeaderText = "Nom. Cliente"
        Me.nomCliente.Name = "nomCliente"
        Me.nomCliente.ReadOnly = True
        '
        'fechaventa
        '
        Me.fechaventa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.fechaventa.DataPropertyName = "fechaventa"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.fechaventa.DefaultCellStyle = DataGridViewCellStyle4
        Me.fechaventa.FillWeight = 150.0!
        Me.fechaventa.HeaderText = "Fecha."
        Me.fechaventa.Name = "fechaventa"
        Me.fechaventa.ReadOnly = True
        '
        'total
        '
        Me.total.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.total.DataPropertyName = "total"
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.total.DefaultCellStyle = DataGridViewCellStyle5
        Me.total.HeaderText = "Total"
        Me.total.Name = "total"
        Me.total.ReadOnly = True
        '
        'empleado
        '
        Me.empleado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.empleado.DataPropertyName = "empleado"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.empleado.DefaultCellStyle = DataGridViewCellStyle6
        Me.empleado.FillWeight = 150.0!
        Me.empleado.HeaderText = "Empleado"
        Me.empleado.Name = "empleado"
        Me.empleado.ReadOnly = True
        '
        'pago
        '
        Me.pago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.pago.DataPropertyName = "pago"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.pago.DefaultCellStyle = DataGridViewCellStyle7
        Me.pago.FillWeight = 120.0!
        Me.pago.HeaderText = "Pago"
        Me.pago.Name = "pago"
        Me.pago.ReadOnly = True
        '
        'ImpuestoIncluido
        '
        Me.ImpuestoIncluido.DataPropertyName = "ImpuestoIncluido"
        Me.ImpuestoIncluido.HeaderText = "ImpuestoIncluido"
        Me.ImpuestoIncluido.Name = "ImpuestoIncluido"
        Me.ImpuestoIncluido.ReadOnly = True
        Me.ImpuestoIncluido.Visible = False
        '
        'Impuesto
        '
        Me.Impuesto.DataPropertyName = "Impuesto"
        Me.Impuesto.HeaderText = "Impuesto"
        Me.Impuesto.Name = "Impuesto"
        Me.Impuesto.ReadOnly = True
        Me.Impuesto.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(109, 452)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(291, 13)
        Me.Label23.TabIndex = 267
        Me.Label23.Text = "Introduzca el Número de la Factura o Boleta y pulse intro"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.ForeColor = System.Drawing.Color.Black
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdAceptar.Location = New System.Drawing.Point(613, 387)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(237, 60)
        Me.CmdAceptar.TabIndex = 266
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdAceptar.UseVisualStyleBackColor = True
        '
        'txtNumFactura
        '
        Me.txtNumFactura.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNumFactura.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumFactura.Location = New System.Drawing.Point(609, 97)
        Me.txtNumFactura.Name = "txtNumFactura"
        Me.txtNumFactura.Size = New System.Drawing.Size(237, 59)
        Me.txtNumFactura.TabIndex = 265
        Me.txtNumFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(557, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(344, 18)
        Me.Label24.TabIndex = 264
        Me.Label24.Text = "Nº Factura"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(23, 71)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(460, 23)
        Me.Label25.TabIndex = 263
        Me.Label25.Text = "Ventas Cerradas"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd_salir
        '
        Me.cmd_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_salir.ForeColor = System.Drawing.Color.Black
        Me.cmd_salir.Image = CType(resources.GetObject("cmd_salir.Image"), System.Drawing.Image)
        Me.cmd_salir.Location = New System.Drawing.Point(613, 471)
        Me.cmd_salir.Name = "cmd_salir"
        Me.cmd_salir.Size = New System.Drawing.Size(237, 60)
        Me.cmd_salir.TabIndex = 260
        Me.cmd_salir.Text = "Salir"
        Me.cmd_salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_salir.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(253, 72)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(230, 25)
        Me.Button3.TabIndex = 304
        Me.Button3.Text = "Mostrar Abonos"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(23, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(230, 25)
        Me.Button2.TabIndex = 303
        Me.Button2.Text = "Mostrar Facturas/Boletas"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(460, 23)
        Me.Label1.TabIndex = 302
        Me.Label1.Text = "Ventas Cerradas"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSeleccionVentasCerradas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(991, 566)
        Me.Controls.Add(Me.Panel_VentasCerradas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSeleccionVentasCerradas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSeleccionVentasCerradas"
        Me.Panel_VentasCerradas.ResumeLayout(False)
        Me.Panel_VentasCerradas.PerformLayout()
        Me.frBoletaFactura.ResumeLayout(False)
        CType(Me.grid_ventas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel_VentasCerradas As System.Windows.Forms.Panel
    Friend WithEvents grid_ventas As System.Windows.Forms.DataGridView
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtNumFactura As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmd_salir As System.Windows.Forms.Button
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents frBoletaFactura As System.Windows.Forms.Panel
    Friend WithEvents btVerBoletas As System.Windows.Forms.Button
    Friend WithEvents btnVerFacturas As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechaventa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents empleado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoIncluido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Impuesto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

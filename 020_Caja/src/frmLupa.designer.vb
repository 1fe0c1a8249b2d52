Partial Class frmLupa
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLupa))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.PanelTeclado = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblNomProducto = New System.Windows.Forms.Label()
        Me.lblPrecioUnit = New System.Windows.Forms.Label()
        Me.lblCantidad = New System.Windows.Forms.Label()
        Me.lblDescuento = New System.Windows.Forms.Label()
        Me.txtDescuento = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtNomProducto = New System.Windows.Forms.TextBox()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.imgCambiarPrecio = New System.Windows.Forms.Button()
        Me.btnCambiarPrecio = New System.Windows.Forms.Button()
        Me.imgCambiarDescuento = New System.Windows.Forms.Button()
        Me.btnCambiarDescuento = New System.Windows.Forms.Button()
        Me.imgCambiarTexto = New System.Windows.Forms.Button()
        Me.btnCambiarTexto = New System.Windows.Forms.Button()
        Me.imgCambiarCantidad = New System.Windows.Forms.Button()
        Me.btnCambiarCantidad = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnBorrar = New System.Windows.Forms.Button()
        Me.bt_salir_lupa = New System.Windows.Forms.Button()
        Me.PanelTexto = New System.Windows.Forms.Panel()
        Me.PanelCantidad = New System.Windows.Forms.Panel()
        Me.PanelPrecio = New System.Windows.Forms.Panel()
        Me.chkTodasPrecio = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnMasUdsPrecio = New System.Windows.Forms.Button()
        Me.txtCantPrecio = New System.Windows.Forms.TextBox()
        Me.btnMenosudsPrecio = New System.Windows.Forms.Button()
        Me.btnAceptarCambios = New System.Windows.Forms.Button()
        Me.PanelDescuento = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkTodasDesc = New System.Windows.Forms.CheckBox()
        Me.btnMasUdsDesc = New System.Windows.Forms.Button()
        Me.btnMenosUdsDesc = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCantDesc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.frGridLotes = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dgvLotes = New System.Windows.Forms.DataGridView()
        Me.frDatosLote = New System.Windows.Forms.Panel()
        Me.lblLote = New System.Windows.Forms.Label()
        Me.cmdCambiarLote = New System.Windows.Forms.Button()
        Me.lblFCad = New System.Windows.Forms.Label()
        Me.imgborrar = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.idLote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechaCaducidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pvp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StockActual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.costeLote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelTeclado.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelTexto.SuspendLayout()
        Me.PanelCantidad.SuspendLayout()
        Me.PanelPrecio.SuspendLayout()
        Me.PanelDescuento.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.frGridLotes.SuspendLayout()
        CType(Me.dgvLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frDatosLote.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt_ce
        '
        Me.bt_ce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ce.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_ce.Location = New System.Drawing.Point(929, 131)
        Me.bt_ce.Name = "bt_ce"
        Me.bt_ce.Size = New System.Drawing.Size(60, 60)
        Me.bt_ce.TabIndex = 273
        Me.bt_ce.Tag = "<"
        Me.bt_ce.Text = "<"
        Me.bt_ce.UseVisualStyleBackColor = True
        '
        'bt_0
        '
        Me.bt_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_0.Image = CType(resources.GetObject("bt_0.Image"), System.Drawing.Image)
        Me.bt_0.Location = New System.Drawing.Point(929, 13)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.Size = New System.Drawing.Size(60, 119)
        Me.bt_0.TabIndex = 272
        Me.bt_0.Tag = "0"
        Me.bt_0.UseVisualStyleBackColor = True
        '
        'bt_7
        '
        Me.bt_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_7.Image = CType(resources.GetObject("bt_7.Image"), System.Drawing.Image)
        Me.bt_7.Location = New System.Drawing.Point(752, 13)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.Size = New System.Drawing.Size(60, 60)
        Me.bt_7.TabIndex = 271
        Me.bt_7.Tag = "7"
        Me.bt_7.UseVisualStyleBackColor = True
        '
        'bt_3
        '
        Me.bt_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_3.Image = CType(resources.GetObject("bt_3.Image"), System.Drawing.Image)
        Me.bt_3.Location = New System.Drawing.Point(870, 131)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.Size = New System.Drawing.Size(60, 60)
        Me.bt_3.TabIndex = 270
        Me.bt_3.Tag = "3"
        Me.bt_3.UseVisualStyleBackColor = True
        '
        'bt_2
        '
        Me.bt_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_2.Image = CType(resources.GetObject("bt_2.Image"), System.Drawing.Image)
        Me.bt_2.Location = New System.Drawing.Point(811, 131)
        Me.bt_2.Name = "bt_2"
        Me.bt_2.Size = New System.Drawing.Size(60, 60)
        Me.bt_2.TabIndex = 269
        Me.bt_2.Tag = "2"
        Me.bt_2.UseVisualStyleBackColor = True
        '
        'bt_1
        '
        Me.bt_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_1.Image = CType(resources.GetObject("bt_1.Image"), System.Drawing.Image)
        Me.bt_1.Location = New System.Drawing.Point(752, 131)
        Me.bt_1.Name = "bt_1"
        Me.bt_1.Size = New System.Drawing.Size(60, 60)
        Me.bt_1.TabIndex = 268
        Me.bt_1.Tag = "1"
        Me.bt_1.UseVisualStyleBackColor = True
        '
        'bt_4
        '
        Me.bt_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_4.Image = CType(resources.GetObject("bt_4.Image"), System.Drawing.Image)
        Me.bt_4.Location = New System.Drawing.Point(752, 72)
        Me.bt_4.Name = "bt_4"
        Me.bt_4.Size = New System.Drawing.Size(60, 60)
        Me.bt_4.TabIndex = 267
        Me.bt_4.Tag = "4"
        Me.bt_4.UseVisualStyleBackColor = True
        '
        'bt_5
        '
        Me.bt_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_5.Image = CType(resources.GetObject("bt_5.Image"), System.Drawing.Image)
        Me.bt_5.Location = New System.Drawing.Point(811, 72)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.Size = New System.Drawing.Size(60, 60)
        Me.bt_5.TabIndex = 266
        Me.bt_5.Tag = "5"
        Me.bt_5.UseVisualStyleBackColor = True
        '
        'bt_6
        '
        Me.bt_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_6.Image = CType(resources.GetObject("bt_6.Image"), System.Drawing.Image)
        Me.bt_6.Location = New System.Drawing.Point(870, 72)
        Me.bt_6.Name = "bt_6"
        Me.bt_6.Size = New System.Drawing.Size(60, 60)
        Me.bt_6.TabIndex = 265
        Me.bt_6.Tag = "6"
        Me.bt_6.UseVisualStyleBackColor = True
        '
        'bt_9
        '
        Me.bt_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_9.Image = CType(resources.GetObject("bt_9.Image"), System.Drawing.Image)
        Me.bt_9.Location = New System.Drawing.Point(870, 13)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.Size = New System.Drawing.Size(60, 60)
        Me.bt_9.TabIndex = 264
        Me.bt_9.Tag = "9"
        Me.bt_9.UseVisualStyleBackColor = True
        '
        'bt_8
        '
        Me.bt_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_8.Image = CType(resources.GetObject("bt_8.Image"), System.Drawing.Image)
        Me.bt_8.Location = New System.Drawing.Point(811, 13)
        Me.bt_8.Name = "bt_8"
        Me.bt_8.Size = New System.Drawing.Size(60, 60)
        Me.bt_8.TabIndex = 263
        Me.bt_8.Tag = "8"
        Me.bt_8.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(542, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 60)
        Me.Button1.TabIndex = 284
        Me.Button1.Tag = "Y"
        Me.Button1.Text = "Y"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(677, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(69, 119)
        Me.Button2.TabIndex = 283
        Me.Button2.Tag = "Ñ"
        Me.Button2.Text = "Ñ"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(365, 13)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(60, 60)
        Me.Button3.TabIndex = 282
        Me.Button3.Tag = "M"
        Me.Button3.Text = "M"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(618, 131)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 60)
        Me.Button4.TabIndex = 281
        Me.Button4.Tag = "V"
        Me.Button4.Text = "V"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(559, 131)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 60)
        Me.Button5.TabIndex = 280
        Me.Button5.Tag = "X"
        Me.Button5.Text = "X"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(618, 72)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 60)
        Me.Button6.TabIndex = 279
        Me.Button6.Tag = "T"
        Me.Button6.Text = "T"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(500, 72)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 60)
        Me.Button7.TabIndex = 278
        Me.Button7.Tag = "R"
        Me.Button7.Text = "R"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(559, 72)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 60)
        Me.Button8.TabIndex = 277
        Me.Button8.Tag = "U"
        Me.Button8.Text = "U"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(601, 13)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(145, 60)
        Me.Button9.TabIndex = 276
        Me.Button9.Tag = "Espacio"
        Me.Button9.Text = "Espacio"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(483, 13)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(60, 60)
        Me.Button10.TabIndex = 275
        Me.Button10.Tag = "O"
        Me.Button10.Text = "O"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(424, 13)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 60)
        Me.Button11.TabIndex = 274
        Me.Button11.Tag = "N"
        Me.Button11.Text = "N"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(441, 72)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 60)
        Me.Button12.TabIndex = 295
        Me.Button12.Tag = "Q"
        Me.Button12.Text = "Q"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(439, 131)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(121, 60)
        Me.Button13.TabIndex = 294
        Me.Button13.Tag = ".,-'"
        Me.Button13.Text = ".,-'"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(188, 13)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(60, 60)
        Me.Button14.TabIndex = 293
        Me.Button14.Tag = "I"
        Me.Button14.Text = "I"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(380, 131)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(60, 60)
        Me.Button15.TabIndex = 292
        Me.Button15.Tag = "B"
        Me.Button15.Text = "B"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(321, 131)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(60, 60)
        Me.Button16.TabIndex = 291
        Me.Button16.Tag = "G"
        Me.Button16.Text = "G"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(262, 131)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(60, 60)
        Me.Button17.TabIndex = 290
        Me.Button17.Tag = "C"
        Me.Button17.Text = "C"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(264, 72)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(60, 60)
        Me.Button18.TabIndex = 289
        Me.Button18.Tag = "H"
        Me.Button18.Text = "H"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(323, 72)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(60, 60)
        Me.Button19.TabIndex = 288
        Me.Button19.Tag = "J"
        Me.Button19.Text = "J"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(382, 72)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(60, 60)
        Me.Button20.TabIndex = 287
        Me.Button20.Tag = "K"
        Me.Button20.Text = "K"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(306, 13)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(60, 60)
        Me.Button21.TabIndex = 286
        Me.Button21.Tag = "L"
        Me.Button21.Text = "L"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(247, 13)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(60, 60)
        Me.Button22.TabIndex = 285
        Me.Button22.Tag = "P"
        Me.Button22.Text = "P"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(205, 72)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(60, 60)
        Me.Button23.TabIndex = 306
        Me.Button23.Tag = "W"
        Me.Button23.Text = "W"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(203, 131)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(60, 60)
        Me.Button24.TabIndex = 305
        Me.Button24.Tag = "Z"
        Me.Button24.Text = "Z"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(11, 13)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(60, 60)
        Me.Button25.TabIndex = 304
        Me.Button25.Tag = "A"
        Me.Button25.Text = "A"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(144, 131)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(60, 60)
        Me.Button26.TabIndex = 303
        Me.Button26.Tag = "S"
        Me.Button26.Text = "S"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(85, 131)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(60, 60)
        Me.Button27.TabIndex = 302
        Me.Button27.Tag = "D"
        Me.Button27.Text = "D"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(27, 131)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(60, 60)
        Me.Button28.TabIndex = 301
        Me.Button28.Tag = "F"
        Me.Button28.Text = "F"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(28, 72)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(60, 60)
        Me.Button29.TabIndex = 300
        Me.Button29.Tag = "E"
        Me.Button29.Text = "E"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(87, 72)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(60, 60)
        Me.Button30.TabIndex = 299
        Me.Button30.Tag = "H"
        Me.Button30.Text = "H"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(146, 72)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(60, 60)
        Me.Button31.TabIndex = 298
        Me.Button31.Tag = "J"
        Me.Button31.Text = "J"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(129, 13)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(60, 60)
        Me.Button32.TabIndex = 297
        Me.Button32.Tag = "K"
        Me.Button32.Text = "K"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(70, 13)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(60, 60)
        Me.Button33.TabIndex = 296
        Me.Button33.Tag = "L"
        Me.Button33.Text = "L"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'PanelTeclado
        '
        Me.PanelTeclado.Controls.Add(Me.bt_4)
        Me.PanelTeclado.Controls.Add(Me.Button23)
        Me.PanelTeclado.Controls.Add(Me.bt_8)
        Me.PanelTeclado.Controls.Add(Me.Button24)
        Me.PanelTeclado.Controls.Add(Me.bt_9)
        Me.PanelTeclado.Controls.Add(Me.Button25)
        Me.PanelTeclado.Controls.Add(Me.bt_6)
        Me.PanelTeclado.Controls.Add(Me.Button26)
        Me.PanelTeclado.Controls.Add(Me.Button27)
        Me.PanelTeclado.Controls.Add(Me.Button28)
        Me.PanelTeclado.Controls.Add(Me.bt_1)
        Me.PanelTeclado.Controls.Add(Me.Button29)
        Me.PanelTeclado.Controls.Add(Me.bt_2)
        Me.PanelTeclado.Controls.Add(Me.Button30)
        Me.PanelTeclado.Controls.Add(Me.bt_3)
        Me.PanelTeclado.Controls.Add(Me.Button31)
        Me.PanelTeclado.Controls.Add(Me.bt_7)
        Me.PanelTeclado.Controls.Add(Me.Button32)
        Me.PanelTeclado.Controls.Add(Me.bt_0)
        Me.PanelTeclado.Controls.Add(Me.Button33)
        Me.PanelTeclado.Controls.Add(Me.bt_ce)
        Me.PanelTeclado.Controls.Add(Me.Button12)
        Me.PanelTeclado.Controls.Add(Me.Button11)
        Me.PanelTeclado.Controls.Add(Me.Button13)
        Me.PanelTeclado.Controls.Add(Me.Button10)
        Me.PanelTeclado.Controls.Add(Me.Button14)
        Me.PanelTeclado.Controls.Add(Me.Button9)
        Me.PanelTeclado.Controls.Add(Me.Button15)
        Me.PanelTeclado.Controls.Add(Me.Button8)
        Me.PanelTeclado.Controls.Add(Me.Button16)
        Me.PanelTeclado.Controls.Add(Me.Button7)
        Me.PanelTeclado.Controls.Add(Me.Button17)
        Me.PanelTeclado.Controls.Add(Me.Button6)
        Me.PanelTeclado.Controls.Add(Me.Button18)
        Me.PanelTeclado.Controls.Add(Me.Button5)
        Me.PanelTeclado.Controls.Add(Me.Button19)
        Me.PanelTeclado.Controls.Add(Me.Button4)
        Me.PanelTeclado.Controls.Add(Me.Button20)
        Me.PanelTeclado.Controls.Add(Me.Button3)
        Me.PanelTeclado.Controls.Add(Me.Button21)
        Me.PanelTeclado.Controls.Add(Me.Button2)
        Me.PanelTeclado.Controls.Add(Me.Button22)
        Me.PanelTeclado.Controls.Add(Me.Button1)
        Me.PanelTeclado.Controls.Add(Me.bt_5)
        Me.PanelTeclado.Location = New System.Drawing.Point(1, 568)
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.Size = New System.Drawing.Size(1003, 199)
        Me.PanelTeclado.TabIndex = 307
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1003, 26)
        Me.Label1.TabIndex = 308
        Me.Label1.Text = "Producto"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Controls.Add(Me.lblNomProducto)
        Me.Panel1.Controls.Add(Me.lblPrecioUnit)
        Me.Panel1.Controls.Add(Me.lblCantidad)
        Me.Panel1.Location = New System.Drawing.Point(46, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(893, 45)
        Me.Panel1.TabIndex = 309
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(746, 12)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(65, 25)
        Me.lblTotal.TabIndex = 335
        Me.lblTotal.Tag = "0"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNomProducto
        '
        Me.lblNomProducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomProducto.Location = New System.Drawing.Point(71, 12)
        Me.lblNomProducto.Name = "lblNomProducto"
        Me.lblNomProducto.Size = New System.Drawing.Size(532, 25)
        Me.lblNomProducto.TabIndex = 334
        Me.lblNomProducto.Tag = "0"
        Me.lblNomProducto.Text = "Nombre de producto"
        '
        'lblPrecioUnit
        '
        Me.lblPrecioUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrecioUnit.Location = New System.Drawing.Point(609, 12)
        Me.lblPrecioUnit.Name = "lblPrecioUnit"
        Me.lblPrecioUnit.Size = New System.Drawing.Size(119, 25)
        Me.lblPrecioUnit.TabIndex = 332
        Me.lblPrecioUnit.Tag = "0"
        Me.lblPrecioUnit.Text = "Total"
        Me.lblPrecioUnit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCantidad
        '
        Me.lblCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidad.Location = New System.Drawing.Point(12, 12)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.Size = New System.Drawing.Size(54, 25)
        Me.lblCantidad.TabIndex = 331
        Me.lblCantidad.Tag = "0"
        Me.lblCantidad.Text = "1"
        Me.lblCantidad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDescuento
        '
        Me.lblDescuento.AutoSize = True
        Me.lblDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescuento.Location = New System.Drawing.Point(924, 105)
        Me.lblDescuento.Name = "lblDescuento"
        Me.lblDescuento.Size = New System.Drawing.Size(58, 25)
        Me.lblDescuento.TabIndex = 333
        Me.lblDescuento.Tag = "0"
        Me.lblDescuento.Text = "0.0 %"
        Me.lblDescuento.Visible = False
        '
        'txtDescuento
        '
        Me.txtDescuento.Enabled = False
        Me.txtDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuento.Location = New System.Drawing.Point(3, 24)
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.Size = New System.Drawing.Size(71, 37)
        Me.txtDescuento.TabIndex = 333
        Me.txtDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotal
        '
        Me.txtTotal.Enabled = False
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(3, 26)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(133, 37)
        Me.txtTotal.TabIndex = 332
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomProducto
        '
        Me.txtNomProducto.Enabled = False
        Me.txtNomProducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomProducto.Location = New System.Drawing.Point(3, 9)
        Me.txtNomProducto.MaxLength = 75
        Me.txtNomProducto.Name = "txtNomProducto"
        Me.txtNomProducto.Size = New System.Drawing.Size(309, 37)
        Me.txtNomProducto.TabIndex = 332
        Me.txtNomProducto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCantidad
        '
        Me.txtCantidad.Enabled = False
        Me.txtCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.Location = New System.Drawing.Point(3, 7)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(130, 37)
        Me.txtCantidad.TabIndex = 307
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(61, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 310
        Me.Label2.Text = "Cantidad="
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(124, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 13)
        Me.Label3.TabIndex = 311
        Me.Label3.Text = "P r o d u c t o     |     T e x t o ="
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(674, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 312
        Me.Label4.Text = "TOTAL((UDS)x(PRECIO))"
        '
        'imgCambiarPrecio
        '
        Me.imgCambiarPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgCambiarPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgCambiarPrecio.Image = CType(resources.GetObject("imgCambiarPrecio.Image"), System.Drawing.Image)
        Me.imgCambiarPrecio.Location = New System.Drawing.Point(47, 227)
        Me.imgCambiarPrecio.Name = "imgCambiarPrecio"
        Me.imgCambiarPrecio.Size = New System.Drawing.Size(60, 49)
        Me.imgCambiarPrecio.TabIndex = 314
        Me.imgCambiarPrecio.Tag = ""
        Me.imgCambiarPrecio.UseVisualStyleBackColor = True
        '
        'btnCambiarPrecio
        '
        Me.btnCambiarPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCambiarPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCambiarPrecio.Location = New System.Drawing.Point(108, 227)
        Me.btnCambiarPrecio.Name = "btnCambiarPrecio"
        Me.btnCambiarPrecio.Size = New System.Drawing.Size(302, 49)
        Me.btnCambiarPrecio.TabIndex = 313
        Me.btnCambiarPrecio.Tag = ""
        Me.btnCambiarPrecio.Text = "PRECIO TOTAL"
        Me.btnCambiarPrecio.UseVisualStyleBackColor = True
        '
        'imgCambiarDescuento
        '
        Me.imgCambiarDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgCambiarDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgCambiarDescuento.Image = CType(resources.GetObject("imgCambiarDescuento.Image"), System.Drawing.Image)
        Me.imgCambiarDescuento.Location = New System.Drawing.Point(47, 396)
        Me.imgCambiarDescuento.Name = "imgCambiarDescuento"
        Me.imgCambiarDescuento.Size = New System.Drawing.Size(60, 49)
        Me.imgCambiarDescuento.TabIndex = 316
        Me.imgCambiarDescuento.Tag = ""
        Me.imgCambiarDescuento.UseVisualStyleBackColor = True
        '
        'btnCambiarDescuento
        '
        Me.btnCambiarDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCambiarDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCambiarDescuento.Location = New System.Drawing.Point(108, 396)
        Me.btnCambiarDescuento.Name = "btnCambiarDescuento"
        Me.btnCambiarDescuento.Size = New System.Drawing.Size(302, 49)
        Me.btnCambiarDescuento.TabIndex = 315
        Me.btnCambiarDescuento.Tag = ""
        Me.btnCambiarDescuento.Text = "DESCUENTO"
        Me.btnCambiarDescuento.UseVisualStyleBackColor = True
        '
        'imgCambiarTexto
        '
        Me.imgCambiarTexto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgCambiarTexto.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgCambiarTexto.Image = CType(resources.GetObject("imgCambiarTexto.Image"), System.Drawing.Image)
        Me.imgCambiarTexto.Location = New System.Drawing.Point(47, 337)
        Me.imgCambiarTexto.Name = "imgCambiarTexto"
        Me.imgCambiarTexto.Size = New System.Drawing.Size(60, 49)
        Me.imgCambiarTexto.TabIndex = 324
        Me.imgCambiarTexto.Tag = ""
        Me.imgCambiarTexto.UseVisualStyleBackColor = True
        '
        'btnCambiarTexto
        '
        Me.btnCambiarTexto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCambiarTexto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCambiarTexto.Location = New System.Drawing.Point(108, 337)
        Me.btnCambiarTexto.Name = "btnCambiarTexto"
        Me.btnCambiarTexto.Size = New System.Drawing.Size(302, 49)
        Me.btnCambiarTexto.TabIndex = 323
        Me.btnCambiarTexto.Tag = ""
        Me.btnCambiarTexto.Text = "NOMBRE PROD"
        Me.btnCambiarTexto.UseVisualStyleBackColor = True
        '
        'imgCambiarCantidad
        '
        Me.imgCambiarCantidad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgCambiarCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgCambiarCantidad.Image = CType(resources.GetObject("imgCambiarCantidad.Image"), System.Drawing.Image)
        Me.imgCambiarCantidad.Location = New System.Drawing.Point(46, 282)
        Me.imgCambiarCantidad.Name = "imgCambiarCantidad"
        Me.imgCambiarCantidad.Size = New System.Drawing.Size(60, 49)
        Me.imgCambiarCantidad.TabIndex = 326
        Me.imgCambiarCantidad.Tag = ""
        Me.imgCambiarCantidad.UseVisualStyleBackColor = True
        '
        'btnCambiarCantidad
        '
        Me.btnCambiarCantidad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCambiarCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCambiarCantidad.Location = New System.Drawing.Point(107, 282)
        Me.btnCambiarCantidad.Name = "btnCambiarCantidad"
        Me.btnCambiarCantidad.Size = New System.Drawing.Size(302, 49)
        Me.btnCambiarCantidad.TabIndex = 325
        Me.btnCambiarCantidad.Tag = ""
        Me.btnCambiarCantidad.Text = "CANTIDAD"
        Me.btnCambiarCantidad.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(369, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(293, 25)
        Me.Label5.TabIndex = 330
        Me.Label5.Text = "Modifica el total del producto"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(926, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 332
        Me.Label6.Text = "Label6"
        Me.Label6.Visible = False
        '
        'btnBorrar
        '
        Me.btnBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBorrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorrar.Location = New System.Drawing.Point(108, 166)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(302, 49)
        Me.btnBorrar.TabIndex = 333
        Me.btnBorrar.Tag = ""
        Me.btnBorrar.Text = "BORRAR"
        Me.btnBorrar.UseVisualStyleBackColor = True
        '
        'bt_salir_lupa
        '
        Me.bt_salir_lupa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir_lupa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir_lupa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir_lupa.ForeColor = System.Drawing.Color.Black
        Me.bt_salir_lupa.Image = CType(resources.GetObject("bt_salir_lupa.Image"), System.Drawing.Image)
        Me.bt_salir_lupa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_salir_lupa.Location = New System.Drawing.Point(881, 471)
        Me.bt_salir_lupa.Name = "bt_salir_lupa"
        Me.bt_salir_lupa.Size = New System.Drawing.Size(108, 88)
        Me.bt_salir_lupa.TabIndex = 335
        Me.bt_salir_lupa.Text = "CERRAR"
        Me.bt_salir_lupa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir_lupa.UseVisualStyleBackColor = True
        '
        'PanelTexto
        '
        Me.PanelTexto.Controls.Add(Me.txtNomProducto)
        Me.PanelTexto.Location = New System.Drawing.Point(425, 338)
        Me.PanelTexto.Name = "PanelTexto"
        Me.PanelTexto.Size = New System.Drawing.Size(514, 49)
        Me.PanelTexto.TabIndex = 337
        Me.PanelTexto.Visible = False
        '
        'PanelCantidad
        '
        Me.PanelCantidad.Controls.Add(Me.txtCantidad)
        Me.PanelCantidad.Location = New System.Drawing.Point(427, 283)
        Me.PanelCantidad.Name = "PanelCantidad"
        Me.PanelCantidad.Size = New System.Drawing.Size(512, 49)
        Me.PanelCantidad.TabIndex = 338
        Me.PanelCantidad.Visible = False
        '
        'PanelPrecio
        '
        Me.PanelPrecio.Controls.Add(Me.chkTodasPrecio)
        Me.PanelPrecio.Controls.Add(Me.Label10)
        Me.PanelPrecio.Controls.Add(Me.Label9)
        Me.PanelPrecio.Controls.Add(Me.btnMasUdsPrecio)
        Me.PanelPrecio.Controls.Add(Me.txtCantPrecio)
        Me.PanelPrecio.Controls.Add(Me.btnMenosudsPrecio)
        Me.PanelPrecio.Controls.Add(Me.txtTotal)
        Me.PanelPrecio.Location = New System.Drawing.Point(424, 210)
        Me.PanelPrecio.Name = "PanelPrecio"
        Me.PanelPrecio.Size = New System.Drawing.Size(515, 66)
        Me.PanelPrecio.TabIndex = 339
        Me.PanelPrecio.Visible = False
        '
        'chkTodasPrecio
        '
        Me.chkTodasPrecio.AutoSize = True
        Me.chkTodasPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodasPrecio.Location = New System.Drawing.Point(300, 32)
        Me.chkTodasPrecio.Name = "chkTodasPrecio"
        Me.chkTodasPrecio.Size = New System.Drawing.Size(151, 20)
        Me.chkTodasPrecio.TabIndex = 347
        Me.chkTodasPrecio.Text = "TODOS LOS OTROS"
        Me.chkTodasPrecio.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(148, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 13)
        Me.Label10.TabIndex = 346
        Me.Label10.Text = "UDS DEL PROD:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 13)
        Me.Label9.TabIndex = 345
        Me.Label9.Text = "TOTAL((UDS)x(PRECIO))"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnMasUdsPrecio
        '
        Me.btnMasUdsPrecio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMasUdsPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMasUdsPrecio.Image = CType(resources.GetObject("btnMasUdsPrecio.Image"), System.Drawing.Image)
        Me.btnMasUdsPrecio.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMasUdsPrecio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMasUdsPrecio.Location = New System.Drawing.Point(252, 26)
        Me.btnMasUdsPrecio.Name = "btnMasUdsPrecio"
        Me.btnMasUdsPrecio.Size = New System.Drawing.Size(35, 28)
        Me.btnMasUdsPrecio.TabIndex = 344
        Me.btnMasUdsPrecio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMasUdsPrecio.UseVisualStyleBackColor = False
        '
        'txtCantPrecio
        '
        Me.txtCantPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantPrecio.Location = New System.Drawing.Point(186, 26)
        Me.txtCantPrecio.Name = "txtCantPrecio"
        Me.txtCantPrecio.Size = New System.Drawing.Size(60, 37)
        Me.txtCantPrecio.TabIndex = 338
        Me.txtCantPrecio.Text = "1"
        Me.txtCantPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnMenosudsPrecio
        '
        Me.btnMenosudsPrecio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMenosudsPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMenosudsPrecio.Image = CType(resources.GetObject("btnMenosudsPrecio.Image"), System.Drawing.Image)
        Me.btnMenosudsPrecio.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMenosudsPrecio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMenosudsPrecio.Location = New System.Drawing.Point(142, 26)
        Me.btnMenosudsPrecio.Name = "btnMenosudsPrecio"
        Me.btnMenosudsPrecio.Size = New System.Drawing.Size(35, 28)
        Me.btnMenosudsPrecio.TabIndex = 343
        Me.btnMenosudsPrecio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMenosudsPrecio.UseVisualStyleBackColor = False
        '
        'btnAceptarCambios
        '
        Me.btnAceptarCambios.BackColor = System.Drawing.Color.Green
        Me.btnAceptarCambios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptarCambios.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptarCambios.Image = CType(resources.GetObject("btnAceptarCambios.Image"), System.Drawing.Image)
        Me.btnAceptarCambios.Location = New System.Drawing.Point(429, 471)
        Me.btnAceptarCambios.Name = "btnAceptarCambios"
        Me.btnAceptarCambios.Size = New System.Drawing.Size(451, 88)
        Me.btnAceptarCambios.TabIndex = 333
        Me.btnAceptarCambios.Tag = ""
        Me.btnAceptarCambios.Text = "ACEPTAR"
        Me.btnAceptarCambios.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptarCambios.UseVisualStyleBackColor = False
        Me.btnAceptarCambios.Visible = False
        '
        'PanelDescuento
        '
        Me.PanelDescuento.Controls.Add(Me.Label12)
        Me.PanelDescuento.Controls.Add(Me.chkTodasDesc)
        Me.PanelDescuento.Controls.Add(Me.btnMasUdsDesc)
        Me.PanelDescuento.Controls.Add(Me.btnMenosUdsDesc)
        Me.PanelDescuento.Controls.Add(Me.Label11)
        Me.PanelDescuento.Controls.Add(Me.txtCantDesc)
        Me.PanelDescuento.Controls.Add(Me.Label7)
        Me.PanelDescuento.Controls.Add(Me.txtDescuento)
        Me.PanelDescuento.Location = New System.Drawing.Point(425, 393)
        Me.PanelDescuento.Name = "PanelDescuento"
        Me.PanelDescuento.Size = New System.Drawing.Size(514, 65)
        Me.PanelDescuento.TabIndex = 340
        Me.PanelDescuento.Visible = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(149, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(133, 13)
        Me.Label12.TabIndex = 351
        Me.Label12.Text = "UDS DEL PROD:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkTodasDesc
        '
        Me.chkTodasDesc.AutoSize = True
        Me.chkTodasDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodasDesc.Location = New System.Drawing.Point(299, 30)
        Me.chkTodasDesc.Name = "chkTodasDesc"
        Me.chkTodasDesc.Size = New System.Drawing.Size(151, 20)
        Me.chkTodasDesc.TabIndex = 350
        Me.chkTodasDesc.Text = "TODOS LOS OTROS"
        Me.chkTodasDesc.UseVisualStyleBackColor = True
        '
        'btnMasUdsDesc
        '
        Me.btnMasUdsDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMasUdsDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMasUdsDesc.Image = CType(resources.GetObject("btnMasUdsDesc.Image"), System.Drawing.Image)
        Me.btnMasUdsDesc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMasUdsDesc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMasUdsDesc.Location = New System.Drawing.Point(251, 23)
        Me.btnMasUdsDesc.Name = "btnMasUdsDesc"
        Me.btnMasUdsDesc.Size = New System.Drawing.Size(35, 28)
        Me.btnMasUdsDesc.TabIndex = 349
        Me.btnMasUdsDesc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMasUdsDesc.UseVisualStyleBackColor = False
        '
        'btnMenosUdsDesc
        '
        Me.btnMenosUdsDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMenosUdsDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMenosUdsDesc.Image = CType(resources.GetObject("btnMenosUdsDesc.Image"), System.Drawing.Image)
        Me.btnMenosUdsDesc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMenosUdsDesc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMenosUdsDesc.Location = New System.Drawing.Point(141, 24)
        Me.btnMenosUdsDesc.Name = "btnMenosUdsDesc"
        Me.btnMenosUdsDesc.Size = New System.Drawing.Size(35, 28)
        Me.btnMenosUdsDesc.TabIndex = 348
        Me.btnMenosUdsDesc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMenosUdsDesc.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 346
        Me.Label11.Text = "Descuento"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtCantDesc
        '
        Me.txtCantDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantDesc.Location = New System.Drawing.Point(185, 23)
        Me.txtCantDesc.Name = "txtCantDesc"
        Me.txtCantDesc.Size = New System.Drawing.Size(60, 37)
        Me.txtCantDesc.TabIndex = 337
        Me.txtCantDesc.Text = "1"
        Me.txtCantDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(80, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 32)
        Me.Label7.TabIndex = 336
        Me.Label7.Tag = "0"
        Me.Label7.Text = "%"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.frGridLotes)
        Me.Panel2.Controls.Add(Me.frDatosLote)
        Me.Panel2.Controls.Add(Me.imgborrar)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.btnAceptarCambios)
        Me.Panel2.Controls.Add(Me.lblDescuento)
        Me.Panel2.Controls.Add(Me.bt_salir_lupa)
        Me.Panel2.Controls.Add(Me.PanelDescuento)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.PanelPrecio)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.PanelCantidad)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.PanelTexto)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.btnBorrar)
        Me.Panel2.Controls.Add(Me.btnCambiarPrecio)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.imgCambiarPrecio)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.btnCambiarDescuento)
        Me.Panel2.Controls.Add(Me.imgCambiarCantidad)
        Me.Panel2.Controls.Add(Me.imgCambiarDescuento)
        Me.Panel2.Controls.Add(Me.btnCambiarCantidad)
        Me.Panel2.Controls.Add(Me.btnCambiarTexto)
        Me.Panel2.Controls.Add(Me.imgCambiarTexto)
        Me.Panel2.Location = New System.Drawing.Point(1, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1003, 562)
        Me.Panel2.TabIndex = 341
        '
        'frGridLotes
        '
        Me.frGridLotes.Controls.Add(Me.Label13)
        Me.frGridLotes.Controls.Add(Me.dgvLotes)
        Me.frGridLotes.Location = New System.Drawing.Point(663, 106)
        Me.frGridLotes.Name = "frGridLotes"
        Me.frGridLotes.Size = New System.Drawing.Size(337, 100)
        Me.frGridLotes.TabIndex = 348
        Me.frGridLotes.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(223, 13)
        Me.Label13.TabIndex = 346
        Me.Label13.Text = "Haga click sobre el lote que vaya a vender"
        '
        'dgvLotes
        '
        Me.dgvLotes.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.dgvLotes.AllowUserToAddRows = False
        Me.dgvLotes.AllowUserToDeleteRows = False
        Me.dgvLotes.AllowUserToResizeColumns = False
        Me.dgvLotes.AllowUserToResizeRows = False
        Me.dgvLotes.BackgroundColor = System.Drawing.Color.White
        Me.dgvLotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvLotes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvLotes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLotes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idLote, Me.fechaCaducidad, Me.Pvp, Me.lote, Me.StockActual, Me.costeLote})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvLotes.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvLotes.EnableHeadersVisualStyles = False
        Me.dgvLotes.GridColor = System.Drawing.Color.WhiteSmoke
        Me.dgvLotes.Location = New System.Drawing.Point(3, 3)
        Me.dgvLotes.MultiSelect = False
        Me.dgvLotes.Name = "dgvLotes"
        Me.dgvLotes.ReadOnly = True
        Me.dgvLotes.RowHeadersVisible = False
        Me.dgvLotes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLotes.Size = New System.Drawing.Size(329, 77)
        Me.dgvLotes.TabIndex = 345
        Me.dgvLotes.Tag = ""
        '
        'frDatosLote
        '
        Me.frDatosLote.Controls.Add(Me.lblLote)
        Me.frDatosLote.Controls.Add(Me.cmdCambiarLote)
        Me.frDatosLote.Controls.Add(Me.lblFCad)
        Me.frDatosLote.Location = New System.Drawing.Point(122, 106)
        Me.frDatosLote.Name = "frDatosLote"
        Me.frDatosLote.Size = New System.Drawing.Size(438, 25)
        Me.frDatosLote.TabIndex = 347
        '
        'lblLote
        '
        Me.lblLote.BackColor = System.Drawing.Color.Transparent
        Me.lblLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLote.Location = New System.Drawing.Point(12, 5)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(100, 14)
        Me.lblLote.TabIndex = 343
        Me.lblLote.Text = "LOTE"
        Me.lblLote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdCambiarLote
        '
        Me.cmdCambiarLote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCambiarLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCambiarLote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCambiarLote.Location = New System.Drawing.Point(326, 2)
        Me.cmdCambiarLote.Name = "cmdCambiarLote"
        Me.cmdCambiarLote.Size = New System.Drawing.Size(101, 21)
        Me.cmdCambiarLote.TabIndex = 346
        Me.cmdCambiarLote.Tag = ""
        Me.cmdCambiarLote.Text = "CAMBIAR LOTE"
        Me.cmdCambiarLote.UseVisualStyleBackColor = True
        '
        'lblFCad
        '
        Me.lblFCad.BackColor = System.Drawing.Color.Transparent
        Me.lblFCad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFCad.Location = New System.Drawing.Point(131, 5)
        Me.lblFCad.Name = "lblFCad"
        Me.lblFCad.Size = New System.Drawing.Size(101, 14)
        Me.lblFCad.TabIndex = 344
        Me.lblFCad.Text = "F.CAD: 02/12/2022"
        Me.lblFCad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imgborrar
        '
        Me.imgborrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgborrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgborrar.Image = CType(resources.GetObject("imgborrar.Image"), System.Drawing.Image)
        Me.imgborrar.Location = New System.Drawing.Point(47, 166)
        Me.imgborrar.Name = "imgborrar"
        Me.imgborrar.Size = New System.Drawing.Size(60, 49)
        Me.imgborrar.TabIndex = 342
        Me.imgborrar.Tag = ""
        Me.imgborrar.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(811, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 341
        Me.Label8.Text = "Euros"
        '
        'idLote
        '
        Me.idLote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.idLote.DataPropertyName = "idLote"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.idLote.DefaultCellStyle = DataGridViewCellStyle15
        Me.idLote.FillWeight = 25.0!
        Me.idLote.HeaderText = "Lote"
        Me.idLote.Name = "idLote"
        Me.idLote.ReadOnly = True
        Me.idLote.Visible = False
        '
        'fechaCaducidad
        '
        Me.fechaCaducidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.fechaCaducidad.DataPropertyName = "fechaCaducidad"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.fechaCaducidad.DefaultCellStyle = DataGridViewCellStyle16
        Me.fechaCaducidad.FillWeight = 60.0!
        Me.fechaCaducidad.HeaderText = "F.Caducidad"
        Me.fechaCaducidad.Name = "fechaCaducidad"
        Me.fechaCaducidad.ReadOnly = True
        '
        'Pvp
        '
        Me.Pvp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Pvp.DataPropertyName = "Pvp"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0"
        Me.Pvp.DefaultCellStyle = DataGridViewCellStyle17
        Me.Pvp.FillWeight = 40.0!
        Me.Pvp.HeaderText = "Coste"
        Me.Pvp.Name = "Pvp"
        Me.Pvp.ReadOnly = True
        '
        'lote
        '
        Me.lote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.lote.DataPropertyName = "lote"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.lote.DefaultCellStyle = DataGridViewCellStyle18
        Me.lote.FillWeight = 50.0!
        Me.lote.HeaderText = "LOTE"
        Me.lote.Name = "lote"
        Me.lote.ReadOnly = True
        '
        'StockActual
        '
        Me.StockActual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.StockActual.DataPropertyName = "StockActual"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.StockActual.DefaultCellStyle = DataGridViewCellStyle19
        Me.StockActual.FillWeight = 45.0!
        Me.StockActual.HeaderText = "Stock"
        Me.StockActual.Name = "StockActual"
        Me.StockActual.ReadOnly = True
        '
        'costeLote
        '
        Me.costeLote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.costeLote.DataPropertyName = "costeLote"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.Format = "N2"
        Me.costeLote.DefaultCellStyle = DataGridViewCellStyle20
        Me.costeLote.FillWeight = 40.0!
        Me.costeLote.HeaderText = "Precio Compra"
        Me.costeLote.Name = "costeLote"
        Me.costeLote.ReadOnly = True
        '
        'frmLupa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 768)
        Me.Controls.Add(Me.PanelTeclado)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmLupa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmLupa"
        Me.PanelTeclado.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTexto.ResumeLayout(False)
        Me.PanelTexto.PerformLayout()
        Me.PanelCantidad.ResumeLayout(False)
        Me.PanelCantidad.PerformLayout()
        Me.PanelPrecio.ResumeLayout(False)
        Me.PanelPrecio.PerformLayout()
        Me.PanelDescuento.ResumeLayout(False)
        Me.PanelDescuento.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.frGridLotes.ResumeLayout(False)
        Me.frGridLotes.PerformLayout()
        CType(Me.dgvLotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frDatosLote.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

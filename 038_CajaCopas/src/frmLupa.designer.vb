Partial Class frmLupa
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLupa))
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
        Me.btnMasUdsPrecio = New System.Windows.Forms.Button()
        Me.btnMenosudsPrecio = New System.Windows.Forms.Button()
        Me.txtCantPrecio = New System.Windows.Forms.TextBox()
        Me.btnAceptarCambios = New System.Windows.Forms.Button()
        Me.PanelDescuento = New System.Windows.Forms.Panel()
        Me.txtCantDesc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.imgborrar = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkTodasPrecio = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkTodasDesc = New System.Windows.Forms.CheckBox()
        Me.btnMasUdsDesc = New System.Windows.Forms.Button()
        Me.btnMenosUdsDesc = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PanelTeclado.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelTexto.SuspendLayout()
        Me.PanelCantidad.SuspendLayout()
        Me.PanelPrecio.SuspendLayout()
        Me.PanelDescuento.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.bt_ce.Tag = "C"
        Me.bt_ce.Text = "C"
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
        Me.bt_1.Location = New System.Drawing.Point(753, 131)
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
        Me.Button1.Tag = "P"
        Me.Button1.Text = "P"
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
        Me.Button2.Tag = "R"
        Me.Button2.Text = "R"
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
        Me.Button3.Tag = "I"
        Me.Button3.Text = "I"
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
        Me.Button4.Tag = "Z"
        Me.Button4.Text = "Z"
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
        Me.Button6.Tag = "V"
        Me.Button6.Text = "V"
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
        Me.Button7.Tag = "H"
        Me.Button7.Text = "H"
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
        Me.Button8.Tag = "W"
        Me.Button8.Text = "W"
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
        Me.Button9.Tag = "ESPACIO"
        Me.Button9.Text = "ESPACIO"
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
        Me.Button10.Tag = "M"
        Me.Button10.Text = "M"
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
        Me.Button11.Tag = "L"
        Me.Button11.Text = "L"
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
        Me.Button12.Tag = "K"
        Me.Button12.Text = "K"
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
        Me.Button13.Tag = "-"
        Me.Button13.Text = "-"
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
        Me.Button14.Tag = "E"
        Me.Button14.Text = "E"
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
        Me.Button15.Tag = "C"
        Me.Button15.Text = "C"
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
        Me.Button16.Tag = "B"
        Me.Button16.Text = "B"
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
        Me.Button17.Tag = "N"
        Me.Button17.Text = "N"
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
        Me.Button18.Tag = "Q"
        Me.Button18.Text = "Q"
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
        Me.Button19.Tag = "F"
        Me.Button19.Text = "F"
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
        Me.Button20.Tag = "G"
        Me.Button20.Text = "G"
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
        Me.Button21.Tag = "Y"
        Me.Button21.Text = "Y"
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
        Me.Button22.Tag = "U"
        Me.Button22.Text = "U"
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
        Me.Button23.Tag = "O"
        Me.Button23.Text = "O"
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
        Me.Button24.Tag = "J"
        Me.Button24.Text = "J"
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
        Me.Button25.Tag = "!"
        Me.Button25.Text = "!"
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
        Me.Button26.Tag = "/"
        Me.Button26.Text = "/"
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
        Me.Button27.Tag = "?"
        Me.Button27.Text = "?"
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
        Me.Button28.Tag = "."
        Me.Button28.Text = "."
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
        Me.Button29.Tag = "A"
        Me.Button29.Text = "A"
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
        Me.Button30.Tag = "S"
        Me.Button30.Text = "S"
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
        Me.Button31.Tag = "D"
        Me.Button31.Text = "D"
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
        Me.Button32.Tag = "R"
        Me.Button32.Text = "R"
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
        Me.Button33.Tag = "T"
        Me.Button33.Text = "T"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'PanelTeclado
        '
        Me.PanelTeclado.Controls.Add(Me.Button23)
        Me.PanelTeclado.Controls.Add(Me.bt_8)
        Me.PanelTeclado.Controls.Add(Me.Button24)
        Me.PanelTeclado.Controls.Add(Me.bt_9)
        Me.PanelTeclado.Controls.Add(Me.Button25)
        Me.PanelTeclado.Controls.Add(Me.bt_6)
        Me.PanelTeclado.Controls.Add(Me.Button26)
        Me.PanelTeclado.Controls.Add(Me.bt_5)
        Me.PanelTeclado.Controls.Add(Me.Button27)
        Me.PanelTeclado.Controls.Add(Me.bt_4)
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
        Me.PanelTeclado.Location = New System.Drawing.Point(1, 568)
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.Size = New System.Drawing.Size(1003, 199)
        Me.PanelTeclado.TabIndex = 307
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(317, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 25)
        Me.Label1.TabIndex = 308
        Me.Label1.Text = "Modificar producto"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Controls.Add(Me.lblNomProducto)
        Me.Panel1.Controls.Add(Me.lblPrecioUnit)
        Me.Panel1.Controls.Add(Me.lblCantidad)
        Me.Panel1.Location = New System.Drawing.Point(53, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(746, 56)
        Me.Panel1.TabIndex = 309
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(670, 12)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(58, 25)
        Me.lblTotal.TabIndex = 335
        Me.lblTotal.Tag = ""
        Me.lblTotal.Text = "0.38"
        '
        'lblNomProducto
        '
        Me.lblNomProducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomProducto.Location = New System.Drawing.Point(71, 12)
        Me.lblNomProducto.Name = "lblNomProducto"
        Me.lblNomProducto.Size = New System.Drawing.Size(495, 25)
        Me.lblNomProducto.TabIndex = 334
        Me.lblNomProducto.Tag = ""
        Me.lblNomProducto.Text = "NOM_PRO1"
        '
        'lblPrecioUnit
        '
        Me.lblPrecioUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrecioUnit.Location = New System.Drawing.Point(587, 12)
        Me.lblPrecioUnit.Name = "lblPrecioUnit"
        Me.lblPrecioUnit.Size = New System.Drawing.Size(58, 25)
        Me.lblPrecioUnit.TabIndex = 332
        Me.lblPrecioUnit.Tag = ""
        Me.lblPrecioUnit.Text = "0.38"
        '
        'lblCantidad
        '
        Me.lblCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidad.Location = New System.Drawing.Point(12, 12)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.Size = New System.Drawing.Size(25, 25)
        Me.lblCantidad.TabIndex = 331
        Me.lblCantidad.Tag = ""
        Me.lblCantidad.Text = "1"
        '
        'lblDescuento
        '
        Me.lblDescuento.AutoSize = True
        Me.lblDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescuento.Location = New System.Drawing.Point(907, 174)
        Me.lblDescuento.Name = "lblDescuento"
        Me.lblDescuento.Size = New System.Drawing.Size(58, 25)
        Me.lblDescuento.TabIndex = 333
        Me.lblDescuento.Tag = ""
        Me.lblDescuento.Text = "0.38"
        Me.lblDescuento.Visible = False
        '
        'txtDescuento
        '
        Me.txtDescuento.Enabled = False
        Me.txtDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuento.Location = New System.Drawing.Point(3, 20)
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.Size = New System.Drawing.Size(66, 37)
        Me.txtDescuento.TabIndex = 333
        Me.txtDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotal
        '
        Me.txtTotal.Enabled = False
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(3, 25)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(153, 37)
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
        Me.txtCantidad.Size = New System.Drawing.Size(60, 37)
        Me.txtCantidad.TabIndex = 307
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(61, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 310
        Me.Label2.Text = "Cantidad"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(124, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 13)
        Me.Label3.TabIndex = 311
        Me.Label3.Text = "Nombre del producto a modificar"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(632, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 312
        Me.Label4.Text = "Precio unitario"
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
        Me.btnCambiarPrecio.Text = "precio"
        Me.btnCambiarPrecio.UseVisualStyleBackColor = True
        '
        'imgCambiarDescuento
        '
        Me.imgCambiarDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgCambiarDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgCambiarDescuento.Image = CType(resources.GetObject("imgCambiarDescuento.Image"), System.Drawing.Image)
        Me.imgCambiarDescuento.Location = New System.Drawing.Point(47, 392)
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
        Me.btnCambiarDescuento.Location = New System.Drawing.Point(108, 392)
        Me.btnCambiarDescuento.Name = "btnCambiarDescuento"
        Me.btnCambiarDescuento.Size = New System.Drawing.Size(302, 49)
        Me.btnCambiarDescuento.TabIndex = 315
        Me.btnCambiarDescuento.Tag = ""
        Me.btnCambiarDescuento.Text = "descuento"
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
        Me.btnCambiarTexto.Text = "nombre producto"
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
        Me.btnCambiarCantidad.Text = "unidades"
        Me.btnCambiarCantidad.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(369, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(269, 25)
        Me.Label5.TabIndex = 330
        Me.Label5.Text = "Elegir que cambiar de este producto"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(909, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 332
        Me.Label6.Text = "hasta 15,00"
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
        Me.btnBorrar.Text = "Borrar"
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
        Me.bt_salir_lupa.Text = "Atras"
        Me.bt_salir_lupa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir_lupa.UseVisualStyleBackColor = True
        '
        'PanelTexto
        '
        Me.PanelTexto.Controls.Add(Me.txtNomProducto)
        Me.PanelTexto.Location = New System.Drawing.Point(415, 338)
        Me.PanelTexto.Name = "PanelTexto"
        Me.PanelTexto.Size = New System.Drawing.Size(550, 49)
        Me.PanelTexto.TabIndex = 337
        Me.PanelTexto.Visible = False
        '
        'PanelCantidad
        '
        Me.PanelCantidad.Controls.Add(Me.txtCantidad)
        Me.PanelCantidad.Location = New System.Drawing.Point(415, 283)
        Me.PanelCantidad.Name = "PanelCantidad"
        Me.PanelCantidad.Size = New System.Drawing.Size(550, 49)
        Me.PanelCantidad.TabIndex = 338
        Me.PanelCantidad.Visible = False
        '
        'PanelPrecio
        '
        Me.PanelPrecio.Controls.Add(Me.Label10)
        Me.PanelPrecio.Controls.Add(Me.Label9)
        Me.PanelPrecio.Controls.Add(Me.chkTodasPrecio)
        Me.PanelPrecio.Controls.Add(Me.btnMasUdsPrecio)
        Me.PanelPrecio.Controls.Add(Me.btnMenosudsPrecio)
        Me.PanelPrecio.Controls.Add(Me.txtCantPrecio)
        Me.PanelPrecio.Controls.Add(Me.txtTotal)
        Me.PanelPrecio.Location = New System.Drawing.Point(416, 210)
        Me.PanelPrecio.Name = "PanelPrecio"
        Me.PanelPrecio.Size = New System.Drawing.Size(584, 67)
        Me.PanelPrecio.TabIndex = 339
        Me.PanelPrecio.Visible = False
        '
        'btnMasUdsPrecio
        '
        Me.btnMasUdsPrecio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMasUdsPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMasUdsPrecio.Image = CType(resources.GetObject("btnMasUdsPrecio.Image"), System.Drawing.Image)
        Me.btnMasUdsPrecio.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMasUdsPrecio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMasUdsPrecio.Location = New System.Drawing.Point(259, 25)
        Me.btnMasUdsPrecio.Name = "btnMasUdsPrecio"
        Me.btnMasUdsPrecio.Size = New System.Drawing.Size(35, 28)
        Me.btnMasUdsPrecio.TabIndex = 345
        Me.btnMasUdsPrecio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMasUdsPrecio.UseVisualStyleBackColor = False
        '
        'btnMenosudsPrecio
        '
        Me.btnMenosudsPrecio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMenosudsPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMenosudsPrecio.Image = CType(resources.GetObject("btnMenosudsPrecio.Image"), System.Drawing.Image)
        Me.btnMenosudsPrecio.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMenosudsPrecio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMenosudsPrecio.Location = New System.Drawing.Point(160, 25)
        Me.btnMenosudsPrecio.Name = "btnMenosudsPrecio"
        Me.btnMenosudsPrecio.Size = New System.Drawing.Size(35, 28)
        Me.btnMenosudsPrecio.TabIndex = 344
        Me.btnMenosudsPrecio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMenosudsPrecio.UseVisualStyleBackColor = False
        '
        'txtCantPrecio
        '
        Me.txtCantPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantPrecio.Location = New System.Drawing.Point(196, 25)
        Me.txtCantPrecio.Name = "txtCantPrecio"
        Me.txtCantPrecio.Size = New System.Drawing.Size(60, 37)
        Me.txtCantPrecio.TabIndex = 340
        Me.txtCantPrecio.Text = "1"
        Me.txtCantPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.btnAceptarCambios.Text = "Aceptar "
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
        Me.PanelDescuento.Location = New System.Drawing.Point(415, 393)
        Me.PanelDescuento.Name = "PanelDescuento"
        Me.PanelDescuento.Size = New System.Drawing.Size(550, 72)
        Me.PanelDescuento.TabIndex = 340
        Me.PanelDescuento.Visible = False
        '
        'txtCantDesc
        '
        Me.txtCantDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantDesc.Location = New System.Drawing.Point(168, 18)
        Me.txtCantDesc.Name = "txtCantDesc"
        Me.txtCantDesc.Size = New System.Drawing.Size(60, 37)
        Me.txtCantDesc.TabIndex = 340
        Me.txtCantDesc.Text = "1"
        Me.txtCantDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(69, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 32)
        Me.Label7.TabIndex = 339
        Me.Label7.Tag = ""
        Me.Label7.Text = "__%"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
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
        Me.Label8.Location = New System.Drawing.Point(735, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 341
        Me.Label8.Text = "Todas"
        '
        'chkTodasPrecio
        '
        Me.chkTodasPrecio.AutoSize = True
        Me.chkTodasPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodasPrecio.Location = New System.Drawing.Point(303, 32)
        Me.chkTodasPrecio.Name = "chkTodasPrecio"
        Me.chkTodasPrecio.Size = New System.Drawing.Size(152, 20)
        Me.chkTodasPrecio.TabIndex = 348
        Me.chkTodasPrecio.Text = "Todas las lineas"
        Me.chkTodasPrecio.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(159, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 13)
        Me.Label10.TabIndex = 350
        Me.Label10.Text = "€ por unidades"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(151, 13)
        Me.Label9.TabIndex = 349
        Me.Label9.Text = "Precio unitario"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(130, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(133, 13)
        Me.Label12.TabIndex = 356
        Me.Label12.Text = "€ por unidades"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkTodasDesc
        '
        Me.chkTodasDesc.AutoSize = True
        Me.chkTodasDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodasDesc.Location = New System.Drawing.Point(280, 26)
        Me.chkTodasDesc.Name = "chkTodasDesc"
        Me.chkTodasDesc.Size = New System.Drawing.Size(152, 20)
        Me.chkTodasDesc.TabIndex = 355
        Me.chkTodasDesc.Text = "Todas las lineas"
        Me.chkTodasDesc.UseVisualStyleBackColor = True
        '
        'btnMasUdsDesc
        '
        Me.btnMasUdsDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMasUdsDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMasUdsDesc.Image = CType(resources.GetObject("btnMasUdsDesc.Image"), System.Drawing.Image)
        Me.btnMasUdsDesc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMasUdsDesc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMasUdsDesc.Location = New System.Drawing.Point(232, 19)
        Me.btnMasUdsDesc.Name = "btnMasUdsDesc"
        Me.btnMasUdsDesc.Size = New System.Drawing.Size(35, 28)
        Me.btnMasUdsDesc.TabIndex = 354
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
        Me.btnMenosUdsDesc.Location = New System.Drawing.Point(129, 20)
        Me.btnMenosUdsDesc.Name = "btnMenosUdsDesc"
        Me.btnMenosUdsDesc.Size = New System.Drawing.Size(35, 28)
        Me.btnMenosUdsDesc.TabIndex = 353
        Me.btnMenosUdsDesc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMenosUdsDesc.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 352
        Me.Label11.Text = "% por unidades"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.ResumeLayout(False)

    End Sub
End Class

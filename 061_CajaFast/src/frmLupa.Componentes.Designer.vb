Partial Class frmLupa
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLupa))
        Me.ClearEntryButton = New System.Windows.Forms.Button()
        Me.ZeroButton = New System.Windows.Forms.Button()
        Me.SevenButton = New System.Windows.Forms.Button()
        Me.ThreeButton = New System.Windows.Forms.Button()
        Me.TwoButton = New System.Windows.Forms.Button()
        Me.OneButton = New System.Windows.Forms.Button()
        Me.FourButton = New System.Windows.Forms.Button()
        Me.FiveButton = New System.Windows.Forms.Button()
        Me.SixButton = New System.Windows.Forms.Button()
        Me.NineButton = New System.Windows.Forms.Button()
        Me.EightButton = New System.Windows.Forms.Button()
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
        Me.lblMitadMarcada = New System.Windows.Forms.Label()
        Me.btnMitad2 = New System.Windows.Forms.Button()
        Me.btnMitad1 = New System.Windows.Forms.Button()
        Me.imgborrar = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkTodasDesc = New System.Windows.Forms.CheckBox()
        Me.btnMasUdsDesc = New System.Windows.Forms.Button()
        Me.btnMenosUdsDesc = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkTodasPrecio = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanelTeclado.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelTexto.SuspendLayout()
        Me.PanelCantidad.SuspendLayout()
        Me.PanelPrecio.SuspendLayout()
        Me.PanelDescuento.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClearEntryButton
        '
        Me.ClearEntryButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearEntryButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearEntryButton.Location = New System.Drawing.Point(929, 131)
        Me.ClearEntryButton.Name = "bt_ce"
        Me.ClearEntryButton.Size = New System.Drawing.Size(60, 60)
        Me.ClearEntryButton.TabIndex = 273
        Me.ClearEntryButton.Tag = "12"
        Me.ClearEntryButton.Text = "12"
        Me.ClearEntryButton.UseVisualStyleBackColor = True
        '
        'ZeroButton
        '
        Me.ZeroButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ZeroButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZeroButton.Image = CType(resources.GetObject("bt_0.Image"), System.Drawing.Image)
        Me.ZeroButton.Location = New System.Drawing.Point(929, 13)
        Me.ZeroButton.Name = "bt_0"
        Me.ZeroButton.Size = New System.Drawing.Size(60, 119)
        Me.ZeroButton.TabIndex = 272
        Me.ZeroButton.Tag = " 0"
        Me.ZeroButton.UseVisualStyleBackColor = True
        '
        'SevenButton
        '
        Me.SevenButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SevenButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SevenButton.Image = CType(resources.GetObject("bt_7.Image"), System.Drawing.Image)
        Me.SevenButton.Location = New System.Drawing.Point(752, 13)
        Me.SevenButton.Name = "bt_7"
        Me.SevenButton.Size = New System.Drawing.Size(60, 60)
        Me.SevenButton.TabIndex = 271
        Me.SevenButton.Tag = " 7"
        Me.SevenButton.UseVisualStyleBackColor = True
        '
        'ThreeButton
        '
        Me.ThreeButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ThreeButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThreeButton.Image = CType(resources.GetObject("bt_3.Image"), System.Drawing.Image)
        Me.ThreeButton.Location = New System.Drawing.Point(870, 131)
        Me.ThreeButton.Name = "bt_3"
        Me.ThreeButton.Size = New System.Drawing.Size(60, 60)
        Me.ThreeButton.TabIndex = 270
        Me.ThreeButton.Tag = " 3"
        Me.ThreeButton.UseVisualStyleBackColor = True
        '
        'TwoButton
        '
        Me.TwoButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TwoButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TwoButton.Image = CType(resources.GetObject("bt_2.Image"), System.Drawing.Image)
        Me.TwoButton.Location = New System.Drawing.Point(811, 131)
        Me.TwoButton.Name = "bt_2"
        Me.TwoButton.Size = New System.Drawing.Size(60, 60)
        Me.TwoButton.TabIndex = 269
        Me.TwoButton.Tag = " 0"
        Me.TwoButton.UseVisualStyleBackColor = True
        '
        'OneButton
        '
        Me.OneButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OneButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OneButton.Image = CType(resources.GetObject("bt_1.Image"), System.Drawing.Image)
        Me.OneButton.Location = New System.Drawing.Point(752, 131)
        Me.OneButton.Name = "bt_1"
        Me.OneButton.Size = New System.Drawing.Size(60, 60)
        Me.OneButton.TabIndex = 268
        Me.OneButton.Tag = "1"
        Me.OneButton.UseVisualStyleBackColor = True
        '
        'FourButton
        '
        Me.FourButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FourButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourButton.Image = CType(resources.GetObject("bt_4.Image"), System.Drawing.Image)
        Me.FourButton.Location = New System.Drawing.Point(752, 72)
        Me.FourButton.Name = "bt_4"
        Me.FourButton.Size = New System.Drawing.Size(60, 60)
        Me.FourButton.TabIndex = 267
        Me.FourButton.Tag = " 4"
        Me.FourButton.UseVisualStyleBackColor = True
        '
        'FiveButton
        '
        Me.FiveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiveButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiveButton.Image = CType(resources.GetObject("bt_5.Image"), System.Drawing.Image)
        Me.FiveButton.Location = New System.Drawing.Point(811, 72)
        Me.FiveButton.Name = "bt_5"
        Me.FiveButton.Size = New System.Drawing.Size(60, 60)
        Me.FiveButton.TabIndex = 266
        Me.FiveButton.Tag = " 5"
        Me.FiveButton.UseVisualStyleBackColor = True
        '
        'SixButton
        '
        Me.SixButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SixButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SixButton.Image = CType(resources.GetObject("bt_6.Image"), System.Drawing.Image)
        Me.SixButton.Location = New System.Drawing.Point(870, 72)
        Me.SixButton.Name = "bt_6"
        Me.SixButton.Size = New System.Drawing.Size(60, 60)
        Me.SixButton.TabIndex = 265
        Me.SixButton.Tag = " 6"
        Me.SixButton.UseVisualStyleBackColor = True
        '
        'NineButton
        '
        Me.NineButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NineButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NineButton.Image = CType(resources.GetObject("bt_9.Image"), System.Drawing.Image)
        Me.NineButton.Location = New System.Drawing.Point(870, 13)
        Me.NineButton.Name = "bt_9"
        Me.NineButton.Size = New System.Drawing.Size(60, 60)
        Me.NineButton.TabIndex = 264
        Me.NineButton.Tag = " 9"
        Me.NineButton.UseVisualStyleBackColor = True
        '
        'EightButton
        '
        Me.EightButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EightButton.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EightButton.Image = CType(resources.GetObject("bt_8.Image"), System.Drawing.Image)
        Me.EightButton.Location = New System.Drawing.Point(811, 13)
        Me.EightButton.Name = "bt_8"
        Me.EightButton.Size = New System.Drawing.Size(60, 60)
        Me.EightButton.TabIndex = 263
        Me.EightButton.Tag = " 8"
        Me.EightButton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(542, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 60)
        Me.Button1.TabIndex = 284
        Me.Button1.Tag = "v"
        Me.Button1.Text = "v"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(677, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(69, 119)
        Me.Button2.TabIndex = 283
        Me.Button2.Tag = "II"
        Me.Button2.Text = "II"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(365, 13)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(60, 60)
        Me.Button3.TabIndex = 282
        Me.Button3.Tag = "/"
        Me.Button3.Text = "/"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(618, 131)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 60)
        Me.Button4.TabIndex = 281
        Me.Button4.Tag = "X"
        Me.Button4.Text = "X"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(559, 131)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 60)
        Me.Button5.TabIndex = 280
        Me.Button5.Tag = ","
        Me.Button5.Text = ","
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(618, 72)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 60)
        Me.Button6.TabIndex = 279
        Me.Button6.Tag = "-"
        Me.Button6.Text = "-"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(500, 72)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 60)
        Me.Button7.TabIndex = 278
        Me.Button7.Tag = "7"
        Me.Button7.Text = "7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(559, 72)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 60)
        Me.Button8.TabIndex = 277
        Me.Button8.Tag = "8"
        Me.Button8.Text = "8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(601, 13)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(145, 60)
        Me.Button9.TabIndex = 276
        Me.Button9.Tag = "Del< Bksp"
        Me.Button9.Text = "Del< Bksp"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(483, 13)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(60, 60)
        Me.Button10.TabIndex = 275
        Me.Button10.Tag = "c & V"
        Me.Button10.Text = "c & V"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(424, 13)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 60)
        Me.Button11.TabIndex = 274
        Me.Button11.Tag = "tab <|"
        Me.Button11.Text = "tab <|"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(441, 72)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 60)
        Me.Button12.TabIndex = 295
        Me.Button12.Tag = "LOCK"
        Me.Button12.Text = "LOCK"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(439, 131)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(121, 60)
        Me.Button13.TabIndex = 294
        Me.Button13.Tag = "SHIFT"
        Me.Button13.Text = "SHIFT"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(188, 13)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(60, 60)
        Me.Button14.TabIndex = 293
        Me.Button14.Tag = ">"
        Me.Button14.Text = ">"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(380, 131)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(60, 60)
        Me.Button15.TabIndex = 292
        Me.Button15.Tag = "Ins"
        Me.Button15.Text = "Ins"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(321, 131)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(60, 60)
        Me.Button16.TabIndex = 291
        Me.Button16.Tag = "."
        Me.Button16.Text = "."
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(262, 131)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(60, 60)
        Me.Button17.TabIndex = 290
        Me.Button17.Tag = "."
        Me.Button17.Text = "."
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(264, 72)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(60, 60)
        Me.Button18.TabIndex = 289
        Me.Button18.Tag = "5"
        Me.Button18.Text = "5"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(323, 72)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(60, 60)
        Me.Button19.TabIndex = 288
        Me.Button19.Tag = "6"
        Me.Button19.Text = "6"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(382, 72)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(60, 60)
        Me.Button20.TabIndex = 287
        Me.Button20.Tag = "*"
        Me.Button20.Text = "*"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(306, 13)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(60, 60)
        Me.Button21.TabIndex = 286
        Me.Button21.Tag = "<>"
        Me.Button21.Text = "<>"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(247, 13)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(60, 60)
        Me.Button22.TabIndex = 285
        Me.Button22.Tag = "^"
        Me.Button22.Text = "^"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(205, 72)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(60, 60)
        Me.Button23.TabIndex = 306
        Me.Button23.Tag = "H"
        Me.Button23.Text = "H"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(203, 131)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(60, 60)
        Me.Button24.TabIndex = 305
        Me.Button24.Tag = "← ←"
        Me.Button24.Text = "← ←"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(11, 13)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(60, 60)
        Me.Button25.TabIndex = 304
        Me.Button25.Tag = "1"
        Me.Button25.Text = "1"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(144, 131)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(60, 60)
        Me.Button26.TabIndex = 303
        Me.Button26.Tag = "0"
        Me.Button26.Text = "0"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(85, 131)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(60, 60)
        Me.Button27.TabIndex = 302
        Me.Button27.Tag = "0"
        Me.Button27.Text = "0"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(27, 131)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(60, 60)
        Me.Button28.TabIndex = 301
        Me.Button28.Tag = "0"
        Me.Button28.Text = "0"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(28, 72)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(60, 60)
        Me.Button29.TabIndex = 300
        Me.Button29.Tag = "0"
        Me.Button29.Text = "0"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(87, 72)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(60, 60)
        Me.Button30.TabIndex = 299
        Me.Button30.Tag = "0"
        Me.Button30.Text = "0"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(146, 72)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(60, 60)
        Me.Button31.TabIndex = 298
        Me.Button31.Tag = "0"
        Me.Button31.Text = "0"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(129, 13)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(60, 60)
        Me.Button32.TabIndex = 297
        Me.Button32.Tag = "0"
        Me.Button32.Text = "0"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(70, 13)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(60, 60)
        Me.Button33.TabIndex = 296
        Me.Button33.Tag = "0"
        Me.Button33.Text = "0"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'PanelTeclado
        '
        Me.PanelTeclado.Controls.Add(Me.Button23)
        Me.PanelTeclado.Controls.Add(Me.EightButton)
        Me.PanelTeclado.Controls.Add(Me.Button24)
        Me.PanelTeclado.Controls.Add(Me.NineButton)
        Me.PanelTeclado.Controls.Add(Me.Button25)
        Me.PanelTeclado.Controls.Add(Me.SixButton)
        Me.PanelTeclado.Controls.Add(Me.Button26)
        Me.PanelTeclado.Controls.Add(Me.FiveButton)
        Me.PanelTeclado.Controls.Add(Me.Button27)
        Me.PanelTeclado.Controls.Add(Me.FourButton)
        Me.PanelTeclado.Controls.Add(Me.Button28)
        Me.PanelTeclado.Controls.Add(Me.OneButton)
        Me.PanelTeclado.Controls.Add(Me.Button29)
        Me.PanelTeclado.Controls.Add(Me.TwoButton)
        Me.PanelTeclado.Controls.Add(Me.Button30)
        Me.PanelTeclado.Controls.Add(Me.ThreeButton)
        Me.PanelTeclado.Controls.Add(Me.Button31)
        Me.PanelTeclado.Controls.Add(Me.SevenButton)
        Me.PanelTeclado.Controls.Add(Me.Button32)
        Me.PanelTeclado.Controls.Add(Me.ZeroButton)
        Me.PanelTeclado.Controls.Add(Me.Button33)
        Me.PanelTeclado.Controls.Add(Me.ClearEntryButton)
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
        Me.Label1.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(317, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 25)
        Me.Label1.TabIndex = 308
        Me.Label1.Text = "MODIFICAR LÍNEA PENDIENTE"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Controls.Add(Me.lblNomProducto)
        Me.Panel1.Controls.Add(Me.lblPrecioUnit)
        Me.Panel1.Controls.Add(Me.lblCantidad)
        Me.Panel1.Location = New System.Drawing.Point(53, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(746, 49)
        Me.Panel1.TabIndex = 309
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(670, 12)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(58, 25)
        Me.lblTotal.TabIndex = 335
        Me.lblTotal.Tag = "A"
        Me.lblTotal.Text = "1.25"
        '
        'lblNomProducto
        '
        Me.lblNomProducto.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomProducto.Location = New System.Drawing.Point(71, 12)
        Me.lblNomProducto.Name = "lblNomProducto"
        Me.lblNomProducto.Size = New System.Drawing.Size(495, 25)
        Me.lblNomProducto.TabIndex = 334
        Me.lblNomProducto.Tag = "A"
        Me.lblNomProducto.Text = "A B C D E F G H I J K L M N Ñ O P Q R S T U"
        '
        'lblPrecioUnit
        '
        Me.lblPrecioUnit.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrecioUnit.Location = New System.Drawing.Point(587, 12)
        Me.lblPrecioUnit.Name = "lblPrecioUnit"
        Me.lblPrecioUnit.Size = New System.Drawing.Size(58, 25)
        Me.lblPrecioUnit.TabIndex = 332
        Me.lblPrecioUnit.Tag = "A"
        Me.lblPrecioUnit.Text = "1.25"
        '
        'lblCantidad
        '
        Me.lblCantidad.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidad.Location = New System.Drawing.Point(12, 12)
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.Size = New System.Drawing.Size(25, 25)
        Me.lblCantidad.TabIndex = 331
        Me.lblCantidad.Tag = "A"
        Me.lblCantidad.Text = "1"
        '
        'lblDescuento
        '
        Me.lblDescuento.AutoSize = True
        Me.lblDescuento.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescuento.Location = New System.Drawing.Point(931, 41)
        Me.lblDescuento.Name = "lblDescuento"
        Me.lblDescuento.Size = New System.Drawing.Size(58, 25)
        Me.lblDescuento.TabIndex = 333
        Me.lblDescuento.Tag = "A"
        Me.lblDescuento.Text = "1.25"
        Me.lblDescuento.Visible = False
        '
        'txtDescuento
        '
        Me.txtDescuento.Enabled = False
        Me.txtDescuento.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuento.Location = New System.Drawing.Point(4, 16)
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.Size = New System.Drawing.Size(73, 33)
        Me.txtDescuento.TabIndex = 333
        '
        'txtTotal
        '
        Me.txtTotal.Enabled = False
        Me.txtTotal.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(3, 20)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(153, 33)
        Me.txtTotal.TabIndex = 332
        '
        'txtNomProducto
        '
        Me.txtNomProducto.Enabled = False
        Me.txtNomProducto.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomProducto.Location = New System.Drawing.Point(3, 9)
        Me.txtNomProducto.MaxLength = 75
        Me.txtNomProducto.Name = "txtNomProducto"
        Me.txtNomProducto.Size = New System.Drawing.Size(309, 33)
        Me.txtNomProducto.TabIndex = 332
        '
        'txtCantidad
        '
        Me.txtCantidad.Enabled = False
        Me.txtCantidad.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.Location = New System.Drawing.Point(3, 7)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(60, 33)
        Me.txtCantidad.TabIndex = 307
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
        Me.Label3.Text = "Nombre del producto <Descripción>"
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
        Me.imgCambiarPrecio.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgCambiarPrecio.Image = CType(resources.GetObject("imgCambiarPrecio.Image"), System.Drawing.Image)
        Me.imgCambiarPrecio.Location = New System.Drawing.Point(47, 253)
        Me.imgCambiarPrecio.Name = "imgCambiarPrecio"
        Me.imgCambiarPrecio.Size = New System.Drawing.Size(60, 49)
        Me.imgCambiarPrecio.TabIndex = 314
        Me.imgCambiarPrecio.Tag = ""
        Me.imgCambiarPrecio.UseVisualStyleBackColor = True
        '
        'btnCambiarPrecio
        '
        Me.btnCambiarPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCambiarPrecio.Font = New System.Drawing.Font("Calibri Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCambiarPrecio.Location = New System.Drawing.Point(108, 253)
        Me.btnCambiarPrecio.Name = "btnCambiarPrecio"
        Me.btnCambiarPrecio.Size = New System.Drawing.Size(302, 49)
        Me.btnCambiarPrecio.TabIndex = 313
        Me.btnCambiarPrecio.Tag = ""
        Me.btnCambiarPrecio.Text = "Cambiar al precio con IVA"
        Me.btnCambiarPrecio.UseVisualStyleBackColor = True
        '
        'imgCambiarDescuento
        '
        Me.imgCambiarDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgCambiarDescuento.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgCambiarDescuento.Image = CType(resources.GetObject("imgCambiarDescuento.Image"), System.Drawing.Image)
        Me.imgCambiarDescuento.Location = New System.Drawing.Point(47, 418)
        Me.imgCambiarDescuento.Name = "imgCambiarDescuento"
        Me.imgCambiarDescuento.Size = New System.Drawing.Size(60, 49)
        Me.imgCambiarDescuento.TabIndex = 316
        Me.imgCambiarDescuento.Tag = ""
        Me.imgCambiarDescuento.UseVisualStyleBackColor = True
        '
        'btnCambiarDescuento
        '
        Me.btnCambiarDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCambiarDescuento.Font = New System.Drawing.Font("Calibri Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCambiarDescuento.Location = New System.Drawing.Point(108, 418)
        Me.btnCambiarDescuento.Name = "btnCambiarDescuento"
        Me.btnCambiarDescuento.Size = New System.Drawing.Size(302, 49)
        Me.btnCambiarDescuento.TabIndex = 315
        Me.btnCambiarDescuento.Tag = ""
        Me.btnCambiarDescuento.Text = "Aplicar porcentaje de descuento"
        Me.btnCambiarDescuento.UseVisualStyleBackColor = True
        '
        'imgCambiarTexto
        '
        Me.imgCambiarTexto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgCambiarTexto.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgCambiarTexto.Image = CType(resources.GetObject("imgCambiarTexto.Image"), System.Drawing.Image)
        Me.imgCambiarTexto.Location = New System.Drawing.Point(47, 363)
        Me.imgCambiarTexto.Name = "imgCambiarTexto"
        Me.imgCambiarTexto.Size = New System.Drawing.Size(60, 49)
        Me.imgCambiarTexto.TabIndex = 324
        Me.imgCambiarTexto.Tag = ""
        Me.imgCambiarTexto.UseVisualStyleBackColor = True
        '
        'btnCambiarTexto
        '
        Me.btnCambiarTexto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCambiarTexto.Font = New System.Drawing.Font("Calibri Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCambiarTexto.Location = New System.Drawing.Point(108, 363)
        Me.btnCambiarTexto.Name = "btnCambiarTexto"
        Me.btnCambiarTexto.Size = New System.Drawing.Size(302, 49)
        Me.btnCambiarTexto.TabIndex = 323
        Me.btnCambiarTexto.Tag = ""
        Me.btnCambiarTexto.Text = "Cambiar texto de línea"
        Me.btnCambiarTexto.UseVisualStyleBackColor = True
        '
        'imgCambiarCantidad
        '
        Me.imgCambiarCantidad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgCambiarCantidad.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgCambiarCantidad.Image = CType(resources.GetObject("imgCambiarCantidad.Image"), System.Drawing.Image)
        Me.imgCambiarCantidad.Location = New System.Drawing.Point(46, 308)
        Me.imgCambiarCantidad.Name = "imgCambiarCantidad"
        Me.imgCambiarCantidad.Size = New System.Drawing.Size(60, 49)
        Me.imgCambiarCantidad.TabIndex = 326
        Me.imgCambiarCantidad.Tag = ""
        Me.imgCambiarCantidad.UseVisualStyleBackColor = True
        '
        'btnCambiarCantidad
        '
        Me.btnCambiarCantidad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCambiarCantidad.Font = New System.Drawing.Font("Calibri Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCambiarCantidad.Location = New System.Drawing.Point(107, 308)
        Me.btnCambiarCantidad.Name = "btnCambiarCantidad"
        Me.btnCambiarCantidad.Size = New System.Drawing.Size(302, 49)
        Me.btnCambiarCantidad.TabIndex = 325
        Me.btnCambiarCantidad.Tag = ""
        Me.btnCambiarCantidad.Text = "Cambiar cantidad"
        Me.btnCambiarCantidad.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(369, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(269, 25)
        Me.Label5.TabIndex = 330
        Me.Label5.Text = "Opciones para la línea pendiente"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(933, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 332
        Me.Label6.Text = "Descuento"
        Me.Label6.Visible = False
        '
        'btnBorrar
        '
        Me.btnBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrar.Font = New System.Drawing.Font("Calibri Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBorrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorrar.Location = New System.Drawing.Point(108, 192)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(302, 49)
        Me.btnBorrar.TabIndex = 333
        Me.btnBorrar.Tag = ""
        Me.btnBorrar.Text = "Borrar toda la línea"
        Me.btnBorrar.UseVisualStyleBackColor = True
        '
        'bt_salir_lupa
        '
        Me.bt_salir_lupa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir_lupa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir_lupa.Font = New System.Drawing.Font("Calibri Light", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir_lupa.ForeColor = System.Drawing.Color.Black
        Me.bt_salir_lupa.Image = CType(resources.GetObject("bt_salir_lupa.Image"), System.Drawing.Image)
        Me.bt_salir_lupa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_salir_lupa.Location = New System.Drawing.Point(881, 471)
        Me.bt_salir_lupa.Name = "bt_salir_lupa"
        Me.bt_salir_lupa.Size = New System.Drawing.Size(108, 88)
        Me.bt_salir_lupa.TabIndex = 335
        Me.bt_salir_lupa.Text = "Volver"
        Me.bt_salir_lupa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir_lupa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir_lupa.UseVisualStyleBackColor = True
        '
        'PanelTexto
        '
        Me.PanelTexto.Controls.Add(Me.txtNomProducto)
        Me.PanelTexto.Location = New System.Drawing.Point(425, 364)
        Me.PanelTexto.Name = "PanelTexto"
        Me.PanelTexto.Size = New System.Drawing.Size(540, 45)
        Me.PanelTexto.TabIndex = 337
        Me.PanelTexto.Visible = False
        '
        'PanelCantidad
        '
        Me.PanelCantidad.Controls.Add(Me.txtCantidad)
        Me.PanelCantidad.Location = New System.Drawing.Point(424, 306)
        Me.PanelCantidad.Name = "PanelCantidad"
        Me.PanelCantidad.Size = New System.Drawing.Size(541, 45)
        Me.PanelCantidad.TabIndex = 338
        Me.PanelCantidad.Visible = False
        '
        'PanelPrecio
        '
        Me.PanelPrecio.Controls.Add(Me.chkTodasPrecio)
        Me.PanelPrecio.Controls.Add(Me.Label10)
        Me.PanelPrecio.Controls.Add(Me.Label9)
        Me.PanelPrecio.Controls.Add(Me.btnMasUdsPrecio)
        Me.PanelPrecio.Controls.Add(Me.btnMenosudsPrecio)
        Me.PanelPrecio.Controls.Add(Me.txtCantPrecio)
        Me.PanelPrecio.Controls.Add(Me.txtTotal)
        Me.PanelPrecio.Location = New System.Drawing.Point(424, 236)
        Me.PanelPrecio.Name = "PanelPrecio"
        Me.PanelPrecio.Size = New System.Drawing.Size(576, 59)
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
        Me.btnMasUdsPrecio.Location = New System.Drawing.Point(260, 21)
        Me.btnMasUdsPrecio.Name = "btnMasUdsPrecio"
        Me.btnMasUdsPrecio.Size = New System.Drawing.Size(35, 28)
        Me.btnMasUdsPrecio.TabIndex = 346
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
        Me.btnMenosudsPrecio.Location = New System.Drawing.Point(161, 21)
        Me.btnMenosudsPrecio.Name = "btnMenosudsPrecio"
        Me.btnMenosudsPrecio.Size = New System.Drawing.Size(35, 28)
        Me.btnMenosudsPrecio.TabIndex = 345
        Me.btnMenosudsPrecio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMenosudsPrecio.UseVisualStyleBackColor = False
        '
        'txtCantPrecio
        '
        Me.txtCantPrecio.Font = New System.Drawing.Font("Calibri Light", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantPrecio.Location = New System.Drawing.Point(198, 20)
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
        Me.btnAceptarCambios.Font = New System.Drawing.Font("Calibri Light", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptarCambios.Image = CType(resources.GetObject("btnAceptarCambios.Image"), System.Drawing.Image)
        Me.btnAceptarCambios.Location = New System.Drawing.Point(429, 471)
        Me.btnAceptarCambios.Name = "btnAceptarCambios"
        Me.btnAceptarCambios.Size = New System.Drawing.Size(451, 88)
        Me.btnAceptarCambios.TabIndex = 333
        Me.btnAceptarCambios.Tag = ""
        Me.btnAceptarCambios.Text = "Aceptar Cambios"
        Me.btnAceptarCambios.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptarCambios.UseVisualStyleBackColor = False
        Me.btnAceptarCambios.Visible = False
        '
        'PanelDescuento
        '
        Me.PanelDescuento.Controls.Add(Me.Label12)
        Me.PanelDescuento.Controls.Add(Me.txtCantDesc)
        Me.PanelDescuento.Controls.Add(Me.chkTodasDesc)
        Me.PanelDescuento.Controls.Add(Me.btnMasUdsDesc)
        Me.PanelDescuento.Controls.Add(Me.btnMenosUdsDesc)
        Me.PanelDescuento.Controls.Add(Me.txtDescuento)
        Me.PanelDescuento.Controls.Add(Me.Label11)
        Me.PanelDescuento.Controls.Add(Me.Label7)
        Me.PanelDescuento.Location = New System.Drawing.Point(424, 412)
        Me.PanelDescuento.Name = "PanelDescuento"
        Me.PanelDescuento.Size = New System.Drawing.Size(541, 56)
        Me.PanelDescuento.TabIndex = 340
        Me.PanelDescuento.Visible = False
        '
        'txtCantDesc
        '
        Me.txtCantDesc.Font = New System.Drawing.Font("Calibri Light", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantDesc.Location = New System.Drawing.Point(186, 16)
        Me.txtCantDesc.Name = "txtCantDesc"
        Me.txtCantDesc.Size = New System.Drawing.Size(60, 37)
        Me.txtCantDesc.TabIndex = 340
        Me.txtCantDesc.Text = "1"
        Me.txtCantDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri Light", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(77, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 32)
        Me.Label7.TabIndex = 339
        Me.Label7.Tag = "A"
        Me.Label7.Text = " ="
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblMitadMarcada)
        Me.Panel2.Controls.Add(Me.btnMitad2)
        Me.Panel2.Controls.Add(Me.btnMitad1)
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
        'lblMitadMarcada
        '
        Me.lblMitadMarcada.Font = New System.Drawing.Font("Calibri Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMitadMarcada.Location = New System.Drawing.Point(365, 109)
        Me.lblMitadMarcada.Name = "lblMitadMarcada"
        Me.lblMitadMarcada.Size = New System.Drawing.Size(247, 19)
        Me.lblMitadMarcada.TabIndex = 394
        Me.lblMitadMarcada.Text = "0"
        Me.lblMitadMarcada.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMitadMarcada.Visible = False
        '
        'btnMitad2
        '
        Me.btnMitad2.BackColor = System.Drawing.Color.LightGreen
        Me.btnMitad2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMitad2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnMitad2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMitad2.Font = New System.Drawing.Font("Calibri Light", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMitad2.ForeColor = System.Drawing.Color.Black
        Me.btnMitad2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMitad2.Location = New System.Drawing.Point(365, 126)
        Me.btnMitad2.Name = "btnMitad2"
        Me.btnMitad2.Size = New System.Drawing.Size(247, 30)
        Me.btnMitad2.TabIndex = 393
        Me.btnMitad2.Tag = "A"
        Me.btnMitad2.Text = "PAN"
        Me.btnMitad2.UseVisualStyleBackColor = False
        Me.btnMitad2.Visible = False
        '
        'btnMitad1
        '
        Me.btnMitad1.BackColor = System.Drawing.Color.LightCoral
        Me.btnMitad1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMitad1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnMitad1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMitad1.Font = New System.Drawing.Font("Calibri Light", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMitad1.ForeColor = System.Drawing.Color.Black
        Me.btnMitad1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMitad1.Location = New System.Drawing.Point(122, 126)
        Me.btnMitad1.Name = "btnMitad1"
        Me.btnMitad1.Size = New System.Drawing.Size(247, 30)
        Me.btnMitad1.TabIndex = 392
        Me.btnMitad1.Tag = "A"
        Me.btnMitad1.Text = "pant"
        Me.btnMitad1.UseVisualStyleBackColor = False
        Me.btnMitad1.Visible = False
        '
        'imgborrar
        '
        Me.imgborrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgborrar.Font = New System.Drawing.Font("Calibri Light", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgborrar.Image = CType(resources.GetObject("imgborrar.Image"), System.Drawing.Image)
        Me.imgborrar.Location = New System.Drawing.Point(47, 192)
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
        Me.Label8.Text = "Total"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Calibri Light", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(151, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(133, 13)
        Me.Label12.TabIndex = 356
        Me.Label12.Text = "Aplicar a todas las líneas"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkTodasDesc
        '
        Me.chkTodasDesc.AutoSize = True
        Me.chkTodasDesc.Font = New System.Drawing.Font("Calibri Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodasDesc.Location = New System.Drawing.Point(301, 24)
        Me.chkTodasDesc.Name = "chkTodasDesc"
        Me.chkTodasDesc.Size = New System.Drawing.Size(152, 20)
        Me.chkTodasDesc.TabIndex = 355
        Me.chkTodasDesc.Text = "Todos los artículos"
        Me.chkTodasDesc.UseVisualStyleBackColor = True
        '
        'btnMasUdsDesc
        '
        Me.btnMasUdsDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMasUdsDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMasUdsDesc.Image = CType(resources.GetObject("btnMasUdsDesc.Image"), System.Drawing.Image)
        Me.btnMasUdsDesc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMasUdsDesc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMasUdsDesc.Location = New System.Drawing.Point(250, 17)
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
        Me.btnMenosUdsDesc.Location = New System.Drawing.Point(147, 18)
        Me.btnMenosUdsDesc.Name = "btnMenosUdsDesc"
        Me.btnMenosUdsDesc.Size = New System.Drawing.Size(35, 28)
        Me.btnMenosUdsDesc.TabIndex = 353
        Me.btnMenosUdsDesc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMenosUdsDesc.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Calibri Light", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 352
        Me.Label11.Text = "Descuento %"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkTodasPrecio
        '
        Me.chkTodasPrecio.AutoSize = True
        Me.chkTodasPrecio.Font = New System.Drawing.Font("Calibri Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodasPrecio.Location = New System.Drawing.Point(312, 27)
        Me.chkTodasPrecio.Name = "chkTodasPrecio"
        Me.chkTodasPrecio.Size = New System.Drawing.Size(152, 20)
        Me.chkTodasPrecio.TabIndex = 350
        Me.chkTodasPrecio.Text = "Todos los artículos"
        Me.chkTodasPrecio.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Calibri Light", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(160, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 13)
        Me.Label10.TabIndex = 349
        Me.Label10.Text = "Aplicar a todas las líneas"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Calibri Light", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 13)
        Me.Label9.TabIndex = 348
        Me.Label9.Text = "Precio unitario"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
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

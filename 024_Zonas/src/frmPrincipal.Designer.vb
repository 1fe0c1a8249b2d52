Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.CheckBox_barra = New System.Windows.Forms.CheckBox()
        Me.PanelTeclado = New System.Windows.Forms.Panel()
        Me.Key8Button = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Key9Button = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Key6Button = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Key5Button = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Key4Button = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Key2Button = New System.Windows.Forms.Button()
        Me.Key3Button = New System.Windows.Forms.Button()
        Me.Key7Button = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Key0Button = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.ClearEntryButton = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Key1Button = New System.Windows.Forms.Button()
        Me.CheckBox_cocina = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lb_nombre = New System.Windows.Forms.Label()
        Me.txt_nombre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelTactil_zona = New PanelTactil2017.PanelTactil()
        Me.lb_titulozonas = New System.Windows.Forms.Label()
        Me.SeparacionInferior = New System.Windows.Forms.Panel()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.cmdnuevo = New System.Windows.Forms.Button()
        Me.bt_cancelar = New System.Windows.Forms.Button()
        Me.bt_aceptar = New System.Windows.Forms.Button()
        Me.cmdeliminar = New System.Windows.Forms.Button()
        Me.cmdmodificar = New System.Windows.Forms.Button()
        Me.SeparacionSuperior = New System.Windows.Forms.Panel()
        Me.pic_icono = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me._components)
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.PanelFondo.SuspendLayout()
        Me.PanelTeclado.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SeparacionInferior.SuspendLayout()
        Me.SeparacionSuperior.SuspendLayout()
        CType(Me.pic_icono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.CheckBox_barra)
        Me.PanelFondo.Controls.Add(Me.PanelTeclado)
        Me.PanelFondo.Controls.Add(Me.CheckBox_cocina)
        Me.PanelFondo.Controls.Add(Me.Panel1)
        Me.PanelFondo.Controls.Add(Me.Label1)
        Me.PanelFondo.Controls.Add(Me.PanelTactil_zona)
        Me.PanelFondo.Controls.Add(Me.lb_titulozonas)
        Me.PanelFondo.Controls.Add(Me.SeparacionInferior)
        Me.PanelFondo.Controls.Add(Me.SeparacionSuperior)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.TabIndex = 0
        '
        'CheckBox_barra
        '
        Me.CheckBox_barra.AutoSize = True
        Me.CheckBox_barra.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_barra.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_barra.Location = New System.Drawing.Point(813, 401)
        Me.CheckBox_barra.Name = "CheckBox_barra"
        Me.CheckBox_barra.Size = New System.Drawing.Size(153, 20)
        Me.CheckBox_barra.TabIndex = 8
        Me.CheckBox_barra.Text = "Actualiza pedidos de barra"
        Me.CheckBox_barra.UseVisualStyleBackColor = False
        Me.CheckBox_barra.Visible = False
        '
        'PanelTeclado
        '
        Me.PanelTeclado.Controls.Add(Me.Key8Button)
        Me.PanelTeclado.Controls.Add(Me.Button24)
        Me.PanelTeclado.Controls.Add(Me.Key9Button)
        Me.PanelTeclado.Controls.Add(Me.Button25)
        Me.PanelTeclado.Controls.Add(Me.Key6Button)
        Me.PanelTeclado.Controls.Add(Me.Button26)
        Me.PanelTeclado.Controls.Add(Me.Key5Button)
        Me.PanelTeclado.Controls.Add(Me.Button27)
        Me.PanelTeclado.Controls.Add(Me.Key4Button)
        Me.PanelTeclado.Controls.Add(Me.Button28)
        Me.PanelTeclado.Controls.Add(Me.Key2Button)
        Me.PanelTeclado.Controls.Add(Me.Key3Button)
        Me.PanelTeclado.Controls.Add(Me.Key7Button)
        Me.PanelTeclado.Controls.Add(Me.Button32)
        Me.PanelTeclado.Controls.Add(Me.Key0Button)
        Me.PanelTeclado.Controls.Add(Me.Button33)
        Me.PanelTeclado.Controls.Add(Me.ClearEntryButton)
        Me.PanelTeclado.Controls.Add(Me.Button11)
        Me.PanelTeclado.Controls.Add(Me.Button13)
        Me.PanelTeclado.Controls.Add(Me.Button10)
        Me.PanelTeclado.Controls.Add(Me.Button14)
        Me.PanelTeclado.Controls.Add(Me.Button9)
        Me.PanelTeclado.Controls.Add(Me.Button15)
        Me.PanelTeclado.Controls.Add(Me.Button16)
        Me.PanelTeclado.Controls.Add(Me.Button17)
        Me.PanelTeclado.Controls.Add(Me.Button5)
        Me.PanelTeclado.Controls.Add(Me.Button2)
        Me.PanelTeclado.Controls.Add(Me.Button21)
        Me.PanelTeclado.Controls.Add(Me.Button22)
        Me.PanelTeclado.Controls.Add(Me.Button34)
        Me.PanelTeclado.Controls.Add(Me.Button35)
        Me.PanelTeclado.Controls.Add(Me.Button36)
        Me.PanelTeclado.Controls.Add(Me.Button23)
        Me.PanelTeclado.Controls.Add(Me.Button29)
        Me.PanelTeclado.Controls.Add(Me.Button30)
        Me.PanelTeclado.Controls.Add(Me.Button31)
        Me.PanelTeclado.Controls.Add(Me.Button12)
        Me.PanelTeclado.Controls.Add(Me.Button8)
        Me.PanelTeclado.Controls.Add(Me.Button7)
        Me.PanelTeclado.Controls.Add(Me.Button6)
        Me.PanelTeclado.Controls.Add(Me.Button18)
        Me.PanelTeclado.Controls.Add(Me.Button19)
        Me.PanelTeclado.Controls.Add(Me.Button20)
        Me.PanelTeclado.Controls.Add(Me.Key1Button)
        Me.PanelTeclado.Location = New System.Drawing.Point(3, 455)
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.Size = New System.Drawing.Size(1003, 181)
        Me.PanelTeclado.TabIndex = 362
        '
        'Key8Button
        '
        Me.Key8Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Key8Button.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key8Button.Image = CType(resources.GetObject("bt_8.Image"), System.Drawing.Image)
        Me.Key8Button.Location = New System.Drawing.Point(822, 1)
        Me.Key8Button.Name = "bt_8"
        Me.Key8Button.Size = New System.Drawing.Size(60, 60)
        Me.Key8Button.TabIndex = 263
        Me.Key8Button.Tag = "27"
        Me.Key8Button.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(203, 119)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(60, 60)
        Me.Button24.TabIndex = 305
        Me.Button24.Tag = "28"
        Me.Button24.Text = "28"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Key9Button
        '
        Me.Key9Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Key9Button.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key9Button.Image = CType(resources.GetObject("bt_9.Image"), System.Drawing.Image)
        Me.Key9Button.Location = New System.Drawing.Point(881, 1)
        Me.Key9Button.Name = "bt_9"
        Me.Key9Button.Size = New System.Drawing.Size(60, 60)
        Me.Key9Button.TabIndex = 264
        Me.Key9Button.Tag = "29"
        Me.Key9Button.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(22, 1)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(60, 60)
        Me.Button25.TabIndex = 304
        Me.Button25.Tag = "30"
        Me.Button25.Text = "30"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Key6Button
        '
        Me.Key6Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Key6Button.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key6Button.Image = CType(resources.GetObject("bt_6.Image"), System.Drawing.Image)
        Me.Key6Button.Location = New System.Drawing.Point(881, 60)
        Me.Key6Button.Name = "bt_6"
        Me.Key6Button.Size = New System.Drawing.Size(60, 60)
        Me.Key6Button.TabIndex = 265
        Me.Key6Button.Tag = "36"
        Me.Key6Button.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(144, 119)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(60, 60)
        Me.Button26.TabIndex = 303
        Me.Button26.Tag = "14"
        Me.Button26.Text = "14"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Key5Button
        '
        Me.Key5Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Key5Button.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key5Button.Image = CType(resources.GetObject("bt_5.Image"), System.Drawing.Image)
        Me.Key5Button.Location = New System.Drawing.Point(822, 60)
        Me.Key5Button.Name = "bt_5"
        Me.Key5Button.Size = New System.Drawing.Size(60, 60)
        Me.Key5Button.TabIndex = 266
        Me.Key5Button.Tag = "35"
        Me.Key5Button.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(85, 119)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(60, 60)
        Me.Button27.TabIndex = 302
        Me.Button27.Tag = "15"
        Me.Button27.Text = "15"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Key4Button
        '
        Me.Key4Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Key4Button.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key4Button.Image = CType(resources.GetObject("bt_4.Image"), System.Drawing.Image)
        Me.Key4Button.Location = New System.Drawing.Point(763, 60)
        Me.Key4Button.Name = "bt_4"
        Me.Key4Button.Size = New System.Drawing.Size(60, 60)
        Me.Key4Button.TabIndex = 267
        Me.Key4Button.Tag = "34"
        Me.Key4Button.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(27, 119)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(60, 60)
        Me.Button28.TabIndex = 301
        Me.Button28.Tag = "16"
        Me.Button28.Text = "16"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Key2Button
        '
        Me.Key2Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Key2Button.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key2Button.Image = CType(resources.GetObject("bt_2.Image"), System.Drawing.Image)
        Me.Key2Button.Location = New System.Drawing.Point(822, 119)
        Me.Key2Button.Name = "bt_2"
        Me.Key2Button.Size = New System.Drawing.Size(60, 60)
        Me.Key2Button.TabIndex = 269
        Me.Key2Button.Tag = "32"
        Me.Key2Button.UseVisualStyleBackColor = True
        '
        'Key3Button
        '
        Me.Key3Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Key3Button.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key3Button.Image = CType(resources.GetObject("bt_3.Image"), System.Drawing.Image)
        Me.Key3Button.Location = New System.Drawing.Point(881, 119)
        Me.Key3Button.Name = "bt_3"
        Me.Key3Button.Size = New System.Drawing.Size(60, 60)
        Me.Key3Button.TabIndex = 270
        Me.Key3Button.Tag = "33"
        Me.Key3Button.UseVisualStyleBackColor = True
        '
        'Key7Button
        '
        Me.Key7Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Key7Button.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key7Button.Image = CType(resources.GetObject("bt_7.Image"), System.Drawing.Image)
        Me.Key7Button.Location = New System.Drawing.Point(763, 1)
        Me.Key7Button.Name = "bt_7"
        Me.Key7Button.Size = New System.Drawing.Size(60, 60)
        Me.Key7Button.TabIndex = 271
        Me.Key7Button.Tag = "31"
        Me.Key7Button.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(140, 1)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(60, 60)
        Me.Button32.TabIndex = 297
        Me.Button32.Tag = "18"
        Me.Button32.Text = "18"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Key0Button
        '
        Me.Key0Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Key0Button.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key0Button.Image = CType(resources.GetObject("bt_0.Image"), System.Drawing.Image)
        Me.Key0Button.Location = New System.Drawing.Point(940, 1)
        Me.Key0Button.Name = "bt_0"
        Me.Key0Button.Size = New System.Drawing.Size(60, 119)
        Me.Key0Button.TabIndex = 272
        Me.Key0Button.Tag = "Back"
        Me.Key0Button.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(81, 1)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(60, 60)
        Me.Button33.TabIndex = 296
        Me.Button33.Tag = "17"
        Me.Button33.Text = "17"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'ClearEntryButton
        '
        Me.ClearEntryButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearEntryButton.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearEntryButton.Location = New System.Drawing.Point(940, 119)
        Me.ClearEntryButton.Name = "bt_ce"
        Me.ClearEntryButton.Size = New System.Drawing.Size(60, 60)
        Me.ClearEntryButton.TabIndex = 273
        Me.ClearEntryButton.Tag = "Supr"
        Me.ClearEntryButton.Text = "Supr"
        Me.ClearEntryButton.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(435, 1)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 60)
        Me.Button11.TabIndex = 274
        Me.Button11.Tag = "22"
        Me.Button11.Text = "22"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(439, 119)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(132, 60)
        Me.Button13.TabIndex = 294
        Me.Button13.Tag = "."
        Me.Button13.Text = "."
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(494, 1)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(60, 60)
        Me.Button10.TabIndex = 275
        Me.Button10.Tag = "24"
        Me.Button10.Text = "24"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(199, 1)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(60, 60)
        Me.Button14.TabIndex = 293
        Me.Button14.Tag = "25"
        Me.Button14.Text = "25"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(612, 1)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(141, 60)
        Me.Button9.TabIndex = 276
        Me.Button9.Tag = "21"
        Me.Button9.Text = "21"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(380, 119)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(60, 60)
        Me.Button15.TabIndex = 292
        Me.Button15.Tag = "7"
        Me.Button15.Text = "7"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(321, 119)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(60, 60)
        Me.Button16.TabIndex = 291
        Me.Button16.Tag = "6"
        Me.Button16.Text = "6"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(262, 119)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(60, 60)
        Me.Button17.TabIndex = 290
        Me.Button17.Tag = "5"
        Me.Button17.Text = "5"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(570, 119)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 60)
        Me.Button5.TabIndex = 280
        Me.Button5.Tag = "11"
        Me.Button5.Text = "11"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(629, 119)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 60)
        Me.Button2.TabIndex = 281
        Me.Button2.Tag = "12"
        Me.Button2.Text = "12"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(376, 1)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(60, 60)
        Me.Button21.TabIndex = 282
        Me.Button21.Tag = "23"
        Me.Button21.Text = "23"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(317, 1)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(60, 60)
        Me.Button22.TabIndex = 286
        Me.Button22.Tag = "26"
        Me.Button22.Text = "26"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.Location = New System.Drawing.Point(688, 60)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(65, 119)
        Me.Button34.TabIndex = 283
        Me.Button34.Tag = "37"
        Me.Button34.Text = "37"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(258, 1)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(60, 60)
        Me.Button35.TabIndex = 285
        Me.Button35.Tag = "19"
        Me.Button35.Text = "19"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button36.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(553, 1)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(60, 60)
        Me.Button36.TabIndex = 284
        Me.Button36.Tag = "20"
        Me.Button36.Text = "20"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(216, 60)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(60, 60)
        Me.Button23.TabIndex = 306
        Me.Button23.Tag = "13"
        Me.Button23.Text = "13"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(39, 60)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(60, 60)
        Me.Button29.TabIndex = 300
        Me.Button29.Tag = "9"
        Me.Button29.Text = "9"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(98, 60)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(60, 60)
        Me.Button30.TabIndex = 299
        Me.Button30.Tag = "8"
        Me.Button30.Text = "8"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(157, 60)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(60, 60)
        Me.Button31.TabIndex = 298
        Me.Button31.Tag = "3"
        Me.Button31.Text = "3"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(452, 60)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 60)
        Me.Button12.TabIndex = 295
        Me.Button12.Tag = "4"
        Me.Button12.Text = "4"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(570, 60)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 60)
        Me.Button8.TabIndex = 277
        Me.Button8.Tag = "2"
        Me.Button8.Text = "2"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(511, 60)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 60)
        Me.Button7.TabIndex = 278
        Me.Button7.Tag = "1"
        Me.Button7.Text = "1"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(629, 60)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 60)
        Me.Button6.TabIndex = 279
        Me.Button6.Tag = "0"
        Me.Button6.Text = "0"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(275, 60)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(60, 60)
        Me.Button18.TabIndex = 289
        Me.Button18.Tag = "10"
        Me.Button18.Text = "10"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(334, 60)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(60, 60)
        Me.Button19.TabIndex = 288
        Me.Button19.Tag = "50"
        Me.Button19.Text = "50"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(393, 60)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(60, 60)
        Me.Button20.TabIndex = 287
        Me.Button20.Tag = "60"
        Me.Button20.Text = "60"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Key1Button
        '
        Me.Key1Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Key1Button.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key1Button.Image = CType(resources.GetObject("bt_1.Image"), System.Drawing.Image)
        Me.Key1Button.Location = New System.Drawing.Point(763, 119)
        Me.Key1Button.Name = "bt_1"
        Me.Key1Button.Size = New System.Drawing.Size(60, 60)
        Me.Key1Button.TabIndex = 268
        Me.Key1Button.Tag = "39"
        Me.Key1Button.UseVisualStyleBackColor = True
        '
        'CheckBox_cocina
        '
        Me.CheckBox_cocina.AutoSize = True
        Me.CheckBox_cocina.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_cocina.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_cocina.Location = New System.Drawing.Point(813, 375)
        Me.CheckBox_cocina.Name = "CheckBox_cocina"
        Me.CheckBox_cocina.Size = New System.Drawing.Size(162, 20)
        Me.CheckBox_cocina.TabIndex = 7
        Me.CheckBox_cocina.Text = "Actualiza pedidos cocina"
        Me.CheckBox_cocina.UseVisualStyleBackColor = False
        Me.CheckBox_cocina.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lb_nombre)
        Me.Panel1.Controls.Add(Me.txt_nombre)
        Me.Panel1.Location = New System.Drawing.Point(245, 280)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(535, 132)
        Me.Panel1.TabIndex = 41
        '
        'lb_nombre
        '
        Me.lb_nombre.AutoSize = True
        Me.lb_nombre.BackColor = System.Drawing.Color.Transparent
        Me.lb_nombre.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_nombre.Location = New System.Drawing.Point(83, 56)
        Me.lb_nombre.Name = "lb_nombre"
        Me.lb_nombre.Size = New System.Drawing.Size(57, 16)
        Me.lb_nombre.TabIndex = 5
        Me.lb_nombre.Text = "Nombre"
        '
        'txt_nombre
        '
        Me.txt_nombre.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_nombre.Location = New System.Drawing.Point(151, 42)
        Me.txt_nombre.Name = "txt_nombre"
        Me.txt_nombre.Size = New System.Drawing.Size(294, 37)
        Me.txt_nombre.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(785, 356)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(213, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Actualizar este diseño después de "
        Me.Label1.Visible = False
        '
        'PanelTactil_zona
        '
        Me.PanelTactil_zona.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelTactil_zona.ColorActivado = True
        Me.PanelTactil_zona.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelTactil_zona.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactil_zona.ColorVisible = False
        Me.PanelTactil_zona.FlechaDerVisible = True
        Me.PanelTactil_zona.FlechaIzqVisible = True
        Me.PanelTactil_zona.Location = New System.Drawing.Point(20, 109)
        Me.PanelTactil_zona.MovimientoActivado = False
        Me.PanelTactil_zona.MovimientoVisible = False
        Me.PanelTactil_zona.Name = "PanelTactil_zona"
        Me.PanelTactil_zona.NumColumnasPanelInterno = 9
        Me.PanelTactil_zona.NumFilasPanelInterno = 1
        Me.PanelTactil_zona.Size = New System.Drawing.Size(955, 125)
        Me.PanelTactil_zona.TabIndex = 3
        '
        'lb_titulozonas
        '
        Me.lb_titulozonas.AutoSize = True
        Me.lb_titulozonas.BackColor = System.Drawing.Color.Transparent
        Me.lb_titulozonas.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_titulozonas.Location = New System.Drawing.Point(16, 81)
        Me.lb_titulozonas.Name = "lb_titulozonas"
        Me.lb_titulozonas.Size = New System.Drawing.Size(133, 16)
        Me.lb_titulozonas.TabIndex = 2
        Me.lb_titulozonas.Text = "Selecciona la zona"
        '
        'SeparacionInferior
        '
        Me.SeparacionInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionInferior.Controls.Add(Me.BotonAyuda1)
        Me.SeparacionInferior.Controls.Add(Me.cmdnuevo)
        Me.SeparacionInferior.Controls.Add(Me.bt_cancelar)
        Me.SeparacionInferior.Controls.Add(Me.bt_aceptar)
        Me.SeparacionInferior.Controls.Add(Me.cmdeliminar)
        Me.SeparacionInferior.Controls.Add(Me.cmdmodificar)
        Me.SeparacionInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionInferior.Location = New System.Drawing.Point(0, 657)
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.SeparacionInferior.Size = New System.Drawing.Size(1038, 70)
        Me.SeparacionInferior.TabIndex = 1
        '
        'BotonAyuda1
        '
        Me.BotonAyuda1.Location = New System.Drawing.Point(11, 5)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Size = New System.Drawing.Size(119, 55)
        Me.BotonAyuda1.TabIndex = 241
        Me.BotonAyuda1.WebAyuda = "zonas.shtm"
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.Location = New System.Drawing.Point(786, 5)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(220, 55)
        Me.bt_salir.TabIndex = 235
        Me.bt_salir.Text = "Menu Hosteleria"
        Me.bt_salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
        '
        'cmdnuevo
        '
        Me.cmdnuevo.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdnuevo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdnuevo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdnuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdnuevo.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdnuevo.ForeColor = System.Drawing.Color.Black
        Me.cmdnuevo.Image = CType(resources.GetObject("cmdnuevo.Image"), System.Drawing.Image)
        Me.cmdnuevo.Location = New System.Drawing.Point(130, 5)
        Me.cmdnuevo.Name = "cmdnuevo"
        Me.cmdnuevo.Size = New System.Drawing.Size(220, 55)
        Me.cmdnuevo.TabIndex = 238
        Me.cmdnuevo.Text = "Crear zona nueva"
        Me.cmdnuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdnuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdnuevo.UseVisualStyleBackColor = False
        '
        'bt_cancelar
        '
        Me.bt_cancelar.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cancelar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cancelar.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cancelar.ForeColor = System.Drawing.Color.Black
        Me.bt_cancelar.Image = CType(resources.GetObject("bt_cancelar.Image"), System.Drawing.Image)
        Me.bt_cancelar.Location = New System.Drawing.Point(487, 5)
        Me.bt_cancelar.Name = "bt_cancelar"
        Me.bt_cancelar.Size = New System.Drawing.Size(255, 55)
        Me.bt_cancelar.TabIndex = 237
        Me.bt_cancelar.Text = "Cancelar los cambios"
        Me.bt_cancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_cancelar.UseVisualStyleBackColor = False
        Me.bt_cancelar.Visible = False
        '
        'bt_aceptar
        '
        Me.bt_aceptar.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_aceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_aceptar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_aceptar.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_aceptar.ForeColor = System.Drawing.Color.Black
        Me.bt_aceptar.Image = CType(resources.GetObject("bt_aceptar.Image"), System.Drawing.Image)
        Me.bt_aceptar.Location = New System.Drawing.Point(623, 5)
        Me.bt_aceptar.Name = "bt_aceptar"
        Me.bt_aceptar.Size = New System.Drawing.Size(255, 55)
        Me.bt_aceptar.TabIndex = 236
        Me.bt_aceptar.Text = "Aceptar los cambios"
        Me.bt_aceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_aceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_aceptar.UseVisualStyleBackColor = False
        Me.bt_aceptar.Visible = False
        '
        'cmdeliminar
        '
        Me.cmdeliminar.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdeliminar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdeliminar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdeliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdeliminar.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdeliminar.ForeColor = System.Drawing.Color.Black
        Me.cmdeliminar.Image = CType(resources.GetObject("cmdeliminar.Image"), System.Drawing.Image)
        Me.cmdeliminar.Location = New System.Drawing.Point(567, 5)
        Me.cmdeliminar.Name = "cmdeliminar"
        Me.cmdeliminar.Size = New System.Drawing.Size(220, 55)
        Me.cmdeliminar.TabIndex = 240
        Me.cmdeliminar.Text = "Eliminar zona existente"
        Me.cmdeliminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdeliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdeliminar.UseVisualStyleBackColor = False
        '
        'cmdmodificar
        '
        Me.cmdmodificar.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdmodificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdmodificar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdmodificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdmodificar.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdmodificar.ForeColor = System.Drawing.Color.Black
        Me.cmdmodificar.Image = CType(resources.GetObject("cmdmodificar.Image"), System.Drawing.Image)
        Me.cmdmodificar.Location = New System.Drawing.Point(349, 5)
        Me.cmdmodificar.Name = "cmdmodificar"
        Me.cmdmodificar.Size = New System.Drawing.Size(220, 55)
        Me.cmdmodificar.TabIndex = 239
        Me.cmdmodificar.Text = "Modificar zona existente"
        Me.cmdmodificar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdmodificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdmodificar.UseVisualStyleBackColor = False
        '
        'SeparacionSuperior
        '
        Me.SeparacionSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionSuperior.Controls.Add(Me.pic_icono)
        Me.SeparacionSuperior.Controls.Add(Me.Label2)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox1)
        Me.SeparacionSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Size = New System.Drawing.Size(1024, 70)
        Me.SeparacionSuperior.TabIndex = 0
        '
        'pic_icono
        '
        Me.pic_icono.Image = CType(resources.GetObject("pic_icono.Image"), System.Drawing.Image)
        Me.pic_icono.Location = New System.Drawing.Point(20, 12)
        Me.pic_icono.Name = "pic_icono"
        Me.pic_icono.Size = New System.Drawing.Size(50, 51)
        Me.pic_icono.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_icono.TabIndex = 200
        Me.pic_icono.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(71, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 29)
        Me.Label2.TabIndex = 199
        Me.Label2.Tag = ""
        Me.Label2.Text = "MANTENIMIENTO ZONAS"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(982, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(23, 18)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'LineaHorizontal1
        '
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 70)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 1
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.LineaHorizontal1)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Hostelería"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelFondo.PerformLayout()
        Me.PanelTeclado.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SeparacionInferior.ResumeLayout(False)
        Me.SeparacionSuperior.ResumeLayout(False)
        Me.SeparacionSuperior.PerformLayout()
        CType(Me.pic_icono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

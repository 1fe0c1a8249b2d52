<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.frTipoProducto = New System.Windows.Forms.Panel()
        Me.cmdProductoElaborado = New System.Windows.Forms.Button()
        Me.cmdProductoGenerico = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdRecargoEquiv = New System.Windows.Forms.Button()
        Me.cmdAgenciaTransportes = New System.Windows.Forms.Button()
        Me.PanelPellarix = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdSubSecciones = New System.Windows.Forms.Button()
        Me.cmdPaises = New System.Windows.Forms.Button()
        Me.cmdZonas = New System.Windows.Forms.Button()
        Me.cmdTipodeCliente = New System.Windows.Forms.Button()
        Me.cmdBancos = New System.Windows.Forms.Button()
        Me.cmdTarifas = New System.Windows.Forms.Button()
        Me.cmdCambioPrecios = New System.Windows.Forms.Button()
        Me.cmdFPago = New System.Windows.Forms.Button()
        Me.cmdSecciones = New System.Windows.Forms.Button()
        Me.cmdEmpleados = New System.Windows.Forms.Button()
        Me.cmdClientes = New System.Windows.Forms.Button()
        Me.cmdServicios = New System.Windows.Forms.Button()
        Me.cmdProveedores = New System.Windows.Forms.Button()
        Me.cmdProductos = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.frTipoProducto.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelPellarix.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Bandera)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(10, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1040, 45)
        Me.Panel1.TabIndex = 19
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(985, 2)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(50, 40)
        Me.Bandera.TabIndex = 8
        Me.Bandera.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(19, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 25)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Mantenimiento"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(10, 540)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1040, 62)
        Me.Panel2.TabIndex = 22
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.White
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Black
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button15.Location = New System.Drawing.Point(905, 420)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(121, 34)
        Me.Button15.TabIndex = 179
        Me.Button15.Text = "Salir   "
        Me.Button15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.Panel3.Controls.Add(Me.frTipoProducto)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Button15)
        Me.Panel3.Location = New System.Drawing.Point(10, 60)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1040, 470)
        Me.Panel3.TabIndex = 21
        '
        'frTipoProducto
        '
        Me.frTipoProducto.Controls.Add(Me.cmdProductoElaborado)
        Me.frTipoProducto.Controls.Add(Me.cmdProductoGenerico)
        Me.frTipoProducto.Controls.Add(Me.Label10)
        Me.frTipoProducto.Location = New System.Drawing.Point(114, 2)
        Me.frTipoProducto.Name = "frTipoProducto"
        Me.frTipoProducto.Size = New System.Drawing.Size(275, 80)
        Me.frTipoProducto.TabIndex = 184
        Me.frTipoProducto.Visible = False
        '
        'cmdProductoElaborado
        '
        Me.cmdProductoElaborado.BackColor = System.Drawing.Color.White
        Me.cmdProductoElaborado.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProductoElaborado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProductoElaborado.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProductoElaborado.ForeColor = System.Drawing.Color.Black
        Me.cmdProductoElaborado.Image = CType(resources.GetObject("cmdProductoElaborado.Image"), System.Drawing.Image)
        Me.cmdProductoElaborado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProductoElaborado.Location = New System.Drawing.Point(18, 38)
        Me.cmdProductoElaborado.Name = "cmdProductoElaborado"
        Me.cmdProductoElaborado.Size = New System.Drawing.Size(100, 34)
        Me.cmdProductoElaborado.TabIndex = 1
        Me.cmdProductoElaborado.Text = "Elaborado   "
        Me.cmdProductoElaborado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdProductoElaborado.UseVisualStyleBackColor = False
        '
        'cmdProductoGenerico
        '
        Me.cmdProductoGenerico.BackColor = System.Drawing.Color.White
        Me.cmdProductoGenerico.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProductoGenerico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProductoGenerico.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProductoGenerico.ForeColor = System.Drawing.Color.Black
        Me.cmdProductoGenerico.Image = CType(resources.GetObject("cmdProductoGenerico.Image"), System.Drawing.Image)
        Me.cmdProductoGenerico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProductoGenerico.Location = New System.Drawing.Point(145, 38)
        Me.cmdProductoGenerico.Name = "cmdProductoGenerico"
        Me.cmdProductoGenerico.Size = New System.Drawing.Size(110, 34)
        Me.cmdProductoGenerico.TabIndex = 0
        Me.cmdProductoGenerico.Text = "Genérico   "
        Me.cmdProductoGenerico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdProductoGenerico.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(8, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(232, 23)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Tipo de Producto"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cmdRecargoEquiv)
        Me.Panel4.Controls.Add(Me.cmdAgenciaTransportes)
        Me.Panel4.Controls.Add(Me.PanelPellarix)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.cmdSubSecciones)
        Me.Panel4.Controls.Add(Me.cmdPaises)
        Me.Panel4.Controls.Add(Me.cmdZonas)
        Me.Panel4.Controls.Add(Me.cmdTipodeCliente)
        Me.Panel4.Controls.Add(Me.cmdBancos)
        Me.Panel4.Controls.Add(Me.cmdTarifas)
        Me.Panel4.Controls.Add(Me.cmdCambioPrecios)
        Me.Panel4.Controls.Add(Me.cmdFPago)
        Me.Panel4.Controls.Add(Me.cmdSecciones)
        Me.Panel4.Controls.Add(Me.cmdEmpleados)
        Me.Panel4.Controls.Add(Me.cmdClientes)
        Me.Panel4.Controls.Add(Me.cmdServicios)
        Me.Panel4.Controls.Add(Me.cmdProveedores)
        Me.Panel4.Controls.Add(Me.cmdProductos)
        Me.Panel4.Location = New System.Drawing.Point(10, 10)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1020, 390)
        Me.Panel4.TabIndex = 3
        '
        'cmdRecargoEquiv
        '
        Me.cmdRecargoEquiv.BackColor = System.Drawing.Color.White
        Me.cmdRecargoEquiv.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdRecargoEquiv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRecargoEquiv.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecargoEquiv.ForeColor = System.Drawing.Color.Black
        Me.cmdRecargoEquiv.Image = CType(resources.GetObject("cmdRecargoEquiv.Image"), System.Drawing.Image)
        Me.cmdRecargoEquiv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRecargoEquiv.Location = New System.Drawing.Point(390, 280)
        Me.cmdRecargoEquiv.Name = "cmdRecargoEquiv"
        Me.cmdRecargoEquiv.Size = New System.Drawing.Size(180, 80)
        Me.cmdRecargoEquiv.TabIndex = 184
        Me.cmdRecargoEquiv.Text = "Recargo   "
        Me.cmdRecargoEquiv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRecargoEquiv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRecargoEquiv.UseVisualStyleBackColor = False
        '
        'cmdAgenciaTransportes
        '
        Me.cmdAgenciaTransportes.BackColor = System.Drawing.Color.White
        Me.cmdAgenciaTransportes.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdAgenciaTransportes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAgenciaTransportes.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAgenciaTransportes.ForeColor = System.Drawing.Color.Black
        Me.cmdAgenciaTransportes.Image = CType(resources.GetObject("cmdAgenciaTransportes.Image"), System.Drawing.Image)
        Me.cmdAgenciaTransportes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAgenciaTransportes.Location = New System.Drawing.Point(580, 280)
        Me.cmdAgenciaTransportes.Name = "cmdAgenciaTransportes"
        Me.cmdAgenciaTransportes.Size = New System.Drawing.Size(180, 80)
        Me.cmdAgenciaTransportes.TabIndex = 183
        Me.cmdAgenciaTransportes.Text = "Agencias "
        Me.cmdAgenciaTransportes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAgenciaTransportes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAgenciaTransportes.UseVisualStyleBackColor = False
        Me.cmdAgenciaTransportes.Visible = False
        '
        'PanelPellarix
        '
        Me.PanelPellarix.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PanelPellarix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelPellarix.Controls.Add(Me.Label2)
        Me.PanelPellarix.Controls.Add(Me.PictureBox2)
        Me.PanelPellarix.Controls.Add(Me.Label3)
        Me.PanelPellarix.Controls.Add(Me.Label4)
        Me.PanelPellarix.Controls.Add(Me.Label9)
        Me.PanelPellarix.Location = New System.Drawing.Point(770, 10)
        Me.PanelPellarix.Name = "PanelPellarix"
        Me.PanelPellarix.Size = New System.Drawing.Size(250, 170)
        Me.PanelPellarix.TabIndex = 182
        Me.PanelPellarix.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 11.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(40, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "EMPRESA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(7, 60)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(62, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 23)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 11.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(104, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 23)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(110, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 23)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Label9"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Location = New System.Drawing.Point(770, 10)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(250, 170)
        Me.Panel5.TabIndex = 181
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 11.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(40, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 23)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "EMPRESA"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 64)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(62, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 23)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(104, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 23)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Label8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(110, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 23)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSubSecciones
        '
        Me.cmdSubSecciones.BackColor = System.Drawing.Color.White
        Me.cmdSubSecciones.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSubSecciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSubSecciones.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubSecciones.ForeColor = System.Drawing.Color.Black
        Me.cmdSubSecciones.Image = CType(resources.GetObject("cmdSubSecciones.Image"), System.Drawing.Image)
        Me.cmdSubSecciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSubSecciones.Location = New System.Drawing.Point(390, 100)
        Me.cmdSubSecciones.Name = "cmdSubSecciones"
        Me.cmdSubSecciones.Size = New System.Drawing.Size(180, 80)
        Me.cmdSubSecciones.TabIndex = 17
        Me.cmdSubSecciones.Text = "Sub      "
        Me.cmdSubSecciones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSubSecciones.UseVisualStyleBackColor = False
        '
        'cmdPaises
        '
        Me.cmdPaises.BackColor = System.Drawing.Color.White
        Me.cmdPaises.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdPaises.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPaises.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPaises.ForeColor = System.Drawing.Color.Black
        Me.cmdPaises.Image = CType(resources.GetObject("cmdPaises.Image"), System.Drawing.Image)
        Me.cmdPaises.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPaises.Location = New System.Drawing.Point(580, 190)
        Me.cmdPaises.Name = "cmdPaises"
        Me.cmdPaises.Size = New System.Drawing.Size(180, 80)
        Me.cmdPaises.TabIndex = 180
        Me.cmdPaises.Text = "Paises   "
        Me.cmdPaises.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPaises.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPaises.UseVisualStyleBackColor = False
        '
        'cmdZonas
        '
        Me.cmdZonas.BackColor = System.Drawing.Color.White
        Me.cmdZonas.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdZonas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdZonas.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZonas.ForeColor = System.Drawing.Color.Black
        Me.cmdZonas.Image = CType(resources.GetObject("cmdZonas.Image"), System.Drawing.Image)
        Me.cmdZonas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdZonas.Location = New System.Drawing.Point(390, 190)
        Me.cmdZonas.Name = "cmdZonas"
        Me.cmdZonas.Size = New System.Drawing.Size(180, 80)
        Me.cmdZonas.TabIndex = 185
        Me.cmdZonas.Text = "Zonas   "
        Me.cmdZonas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdZonas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdZonas.UseVisualStyleBackColor = False
        '
        'cmdTipodeCliente
        '
        Me.cmdTipodeCliente.BackColor = System.Drawing.Color.White
        Me.cmdTipodeCliente.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdTipodeCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTipodeCliente.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTipodeCliente.ForeColor = System.Drawing.Color.Black
        Me.cmdTipodeCliente.Image = CType(resources.GetObject("cmdTipodeCliente.Image"), System.Drawing.Image)
        Me.cmdTipodeCliente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTipodeCliente.Location = New System.Drawing.Point(200, 190)
        Me.cmdTipodeCliente.Name = "cmdTipodeCliente"
        Me.cmdTipodeCliente.Size = New System.Drawing.Size(180, 80)
        Me.cmdTipodeCliente.TabIndex = 179
        Me.cmdTipodeCliente.Text = "Tipo de Cliente   "
        Me.cmdTipodeCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTipodeCliente.UseVisualStyleBackColor = False
        '
        'cmdBancos
        '
        Me.cmdBancos.BackColor = System.Drawing.Color.White
        Me.cmdBancos.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdBancos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBancos.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBancos.ForeColor = System.Drawing.Color.Black
        Me.cmdBancos.Image = CType(resources.GetObject("cmdBancos.Image"), System.Drawing.Image)
        Me.cmdBancos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBancos.Location = New System.Drawing.Point(10, 190)
        Me.cmdBancos.Name = "cmdBancos"
        Me.cmdBancos.Size = New System.Drawing.Size(180, 80)
        Me.cmdBancos.TabIndex = 1
        Me.cmdBancos.Text = "Bancos   "
        Me.cmdBancos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBancos.UseVisualStyleBackColor = False
        '
        'cmdTarifas
        '
        Me.cmdTarifas.BackColor = System.Drawing.Color.White
        Me.cmdTarifas.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdTarifas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTarifas.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTarifas.ForeColor = System.Drawing.Color.Black
        Me.cmdTarifas.Image = CType(resources.GetObject("cmdTarifas.Image"), System.Drawing.Image)
        Me.cmdTarifas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTarifas.Location = New System.Drawing.Point(200, 280)
        Me.cmdTarifas.Name = "cmdTarifas"
        Me.cmdTarifas.Size = New System.Drawing.Size(180, 80)
        Me.cmdTarifas.TabIndex = 174
        Me.cmdTarifas.Text = "Tarifas  "
        Me.cmdTarifas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTarifas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdTarifas.UseVisualStyleBackColor = False
        '
        'cmdCambioPrecios
        '
        Me.cmdCambioPrecios.BackColor = System.Drawing.Color.White
        Me.cmdCambioPrecios.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCambioPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCambioPrecios.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCambioPrecios.ForeColor = System.Drawing.Color.Black
        Me.cmdCambioPrecios.Image = CType(resources.GetObject("cmdCambioPrecios.Image"), System.Drawing.Image)
        Me.cmdCambioPrecios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCambioPrecios.Location = New System.Drawing.Point(10, 280)
        Me.cmdCambioPrecios.Name = "cmdCambioPrecios"
        Me.cmdCambioPrecios.Size = New System.Drawing.Size(180, 80)
        Me.cmdCambioPrecios.TabIndex = 2
        Me.cmdCambioPrecios.Text = "C. Precios  "
        Me.cmdCambioPrecios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCambioPrecios.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCambioPrecios.UseVisualStyleBackColor = False
        '
        'cmdFPago
        '
        Me.cmdFPago.BackColor = System.Drawing.Color.White
        Me.cmdFPago.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdFPago.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFPago.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFPago.ForeColor = System.Drawing.Color.Black
        Me.cmdFPago.Image = CType(resources.GetObject("cmdFPago.Image"), System.Drawing.Image)
        Me.cmdFPago.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFPago.Location = New System.Drawing.Point(580, 100)
        Me.cmdFPago.Name = "cmdFPago"
        Me.cmdFPago.Size = New System.Drawing.Size(180, 80)
        Me.cmdFPago.TabIndex = 1
        Me.cmdFPago.Text = "F. Pago  "
        Me.cmdFPago.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdFPago.UseVisualStyleBackColor = False
        '
        'cmdSecciones
        '
        Me.cmdSecciones.BackColor = System.Drawing.Color.White
        Me.cmdSecciones.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSecciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSecciones.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSecciones.ForeColor = System.Drawing.Color.Black
        Me.cmdSecciones.Image = CType(resources.GetObject("cmdSecciones.Image"), System.Drawing.Image)
        Me.cmdSecciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSecciones.Location = New System.Drawing.Point(200, 100)
        Me.cmdSecciones.Name = "cmdSecciones"
        Me.cmdSecciones.Size = New System.Drawing.Size(180, 80)
        Me.cmdSecciones.TabIndex = 16
        Me.cmdSecciones.Text = "Secciones   "
        Me.cmdSecciones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSecciones.UseVisualStyleBackColor = False
        '
        'cmdEmpleados
        '
        Me.cmdEmpleados.BackColor = System.Drawing.Color.White
        Me.cmdEmpleados.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdEmpleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEmpleados.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEmpleados.ForeColor = System.Drawing.Color.Black
        Me.cmdEmpleados.Image = CType(resources.GetObject("cmdEmpleados.Image"), System.Drawing.Image)
        Me.cmdEmpleados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEmpleados.Location = New System.Drawing.Point(580, 10)
        Me.cmdEmpleados.Name = "cmdEmpleados"
        Me.cmdEmpleados.Size = New System.Drawing.Size(180, 80)
        Me.cmdEmpleados.TabIndex = 3
        Me.cmdEmpleados.Text = "Empleados  "
        Me.cmdEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdEmpleados.UseVisualStyleBackColor = False
        '
        'cmdClientes
        '
        Me.cmdClientes.BackColor = System.Drawing.Color.White
        Me.cmdClientes.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientes.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClientes.ForeColor = System.Drawing.Color.Black
        Me.cmdClientes.Image = CType(resources.GetObject("cmdClientes.Image"), System.Drawing.Image)
        Me.cmdClientes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClientes.Location = New System.Drawing.Point(10, 100)
        Me.cmdClientes.Name = "cmdClientes"
        Me.cmdClientes.Size = New System.Drawing.Size(180, 80)
        Me.cmdClientes.TabIndex = 0
        Me.cmdClientes.Text = "Clientes    "
        Me.cmdClientes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdClientes.UseVisualStyleBackColor = False
        '
        'cmdServicios
        '
        Me.cmdServicios.BackColor = System.Drawing.Color.White
        Me.cmdServicios.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdServicios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdServicios.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdServicios.ForeColor = System.Drawing.Color.Black
        Me.cmdServicios.Image = CType(resources.GetObject("cmdServicios.Image"), System.Drawing.Image)
        Me.cmdServicios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdServicios.Location = New System.Drawing.Point(200, 10)
        Me.cmdServicios.Name = "cmdServicios"
        Me.cmdServicios.Size = New System.Drawing.Size(180, 80)
        Me.cmdServicios.TabIndex = 13
        Me.cmdServicios.Text = "Servicios   "
        Me.cmdServicios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdServicios.UseVisualStyleBackColor = False
        '
        'cmdProveedores
        '
        Me.cmdProveedores.BackColor = System.Drawing.Color.White
        Me.cmdProveedores.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProveedores.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProveedores.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProveedores.ForeColor = System.Drawing.Color.Black
        Me.cmdProveedores.Image = CType(resources.GetObject("cmdProveedores.Image"), System.Drawing.Image)
        Me.cmdProveedores.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProveedores.Location = New System.Drawing.Point(390, 10)
        Me.cmdProveedores.Name = "cmdProveedores"
        Me.cmdProveedores.Size = New System.Drawing.Size(180, 80)
        Me.cmdProveedores.TabIndex = 14
        Me.cmdProveedores.Text = "Provedores    "
        Me.cmdProveedores.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdProveedores.UseVisualStyleBackColor = False
        '
        'cmdProductos
        '
        Me.cmdProductos.BackColor = System.Drawing.Color.White
        Me.cmdProductos.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProductos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProductos.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProductos.ForeColor = System.Drawing.Color.Black
        Me.cmdProductos.Image = CType(resources.GetObject("cmdProductos.Image"), System.Drawing.Image)
        Me.cmdProductos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProductos.Location = New System.Drawing.Point(10, 10)
        Me.cmdProductos.Name = "cmdProductos"
        Me.cmdProductos.Size = New System.Drawing.Size(180, 80)
        Me.cmdProductos.TabIndex = 12
        Me.cmdProductos.Text = "Productos   "
        Me.cmdProductos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdProductos.UseVisualStyleBackColor = False
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1060, 631)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(786, 502)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mantenimiento"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.frTipoProducto.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.PanelPellarix.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents cmdClientes As Button
    Friend WithEvents cmdServicios As Button
    Friend WithEvents cmdProveedores As Button
    Friend WithEvents cmdProductos As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cmdEmpleados As Button
    Friend WithEvents cmdSecciones As Button
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents cmdFPago As Button
    Friend WithEvents cmdBancos As Button
    Friend WithEvents cmdCambioPrecios As Button
    Friend WithEvents cmdTarifas As Button
    Friend WithEvents cmdPaises As Button
    Friend WithEvents cmdZonas As Button
    Friend WithEvents cmdTipodeCliente As Button
    Friend WithEvents PanelPellarix As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents cmdSubSecciones As Button
    Friend WithEvents cmdAgenciaTransportes As Button
    Friend WithEvents frTipoProducto As Panel
    Friend WithEvents cmdProductoElaborado As Button
    Friend WithEvents cmdProductoGenerico As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents cmdRecargoEquiv As Button
End Class

Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.lblCumples = New System.Windows.Forms.Button()
        Me.cmdCumples = New System.Windows.Forms.Button()
        Me.fr_SeparacionPaneles = New System.Windows.Forms.Panel()
        Me.PanelSolver = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblNomComercialSolver = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PanelMelsaRex = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblNomComercialGS = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PanelTPV = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnConf = New System.Windows.Forms.Button()
        Me.lblConf = New System.Windows.Forms.Button()
        Me.lblComprar = New System.Windows.Forms.Button()
        Me.lblEnvioPromocion = New System.Windows.Forms.Button()
        Me.lblPlantillaReservas = New System.Windows.Forms.Button()
        Me.lblPlantilas = New System.Windows.Forms.Button()
        Me.lblGrafico = New System.Windows.Forms.Button()
        Me.lblCorreosEnviados = New System.Windows.Forms.Button()
        Me.lblEnvioPuntual = New System.Windows.Forms.Button()
        Me.lblAlta = New System.Windows.Forms.Button()
        Me.btnComprar = New System.Windows.Forms.Button()
        Me.lblEstadisticas = New System.Windows.Forms.Button()
        Me.btnEstadisticas = New System.Windows.Forms.Button()
        Me.btnGrafico = New System.Windows.Forms.Button()
        Me.btnCorreosEnviados = New System.Windows.Forms.Button()
        Me.btnEnvioPromocion = New System.Windows.Forms.Button()
        Me.btnPlantillaReservas = New System.Windows.Forms.Button()
        Me.btnEnvioPuntual = New System.Windows.Forms.Button()
        Me.btnPlantillas = New System.Windows.Forms.Button()
        Me.bt_Alta = New System.Windows.Forms.Button()
        Me.SeparacionPanelInferior = New System.Windows.Forms.Panel()
        Me.lblDll = New System.Windows.Forms.Label()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.cmdAsistenteIA = New System.Windows.Forms.Button()
        Me.Separacion_PanelSuperior = New System.Windows.Forms.Panel()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblEnviados = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblDisponibles = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lb_tituloprograma = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblSaldoActualiza = New System.Windows.Forms.Label()
        Me.lblActualizar = New System.Windows.Forms.Button()
        Me.btnActualizar = New System.Windows.Forms.Button()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me._components)
        Me.PanelFondo.SuspendLayout()
        Me.fr_SeparacionPaneles.SuspendLayout()
        Me.PanelSolver.SuspendLayout()
        Me.PanelMelsaRex.SuspendLayout()
        Me.PanelTPV.SuspendLayout()
        Me.SeparacionPanelInferior.SuspendLayout()
        Me.Separacion_PanelSuperior.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.lblCumples)
        Me.PanelFondo.Controls.Add(Me.cmdCumples)
        Me.PanelFondo.Controls.Add(Me.fr_SeparacionPaneles)
        Me.PanelFondo.Controls.Add(Me.btnConf)
        Me.PanelFondo.Controls.Add(Me.lblConf)
        Me.PanelFondo.Controls.Add(Me.lblComprar)
        Me.PanelFondo.Controls.Add(Me.lblEnvioPromocion)
        Me.PanelFondo.Controls.Add(Me.lblPlantillaReservas)
        Me.PanelFondo.Controls.Add(Me.lblPlantilas)
        Me.PanelFondo.Controls.Add(Me.lblGrafico)
        Me.PanelFondo.Controls.Add(Me.lblCorreosEnviados)
        Me.PanelFondo.Controls.Add(Me.lblEnvioPuntual)
        Me.PanelFondo.Controls.Add(Me.lblAlta)
        Me.PanelFondo.Controls.Add(Me.btnComprar)
        Me.PanelFondo.Controls.Add(Me.lblEstadisticas)
        Me.PanelFondo.Controls.Add(Me.btnEstadisticas)
        Me.PanelFondo.Controls.Add(Me.btnGrafico)
        Me.PanelFondo.Controls.Add(Me.btnCorreosEnviados)
        Me.PanelFondo.Controls.Add(Me.btnEnvioPromocion)
        Me.PanelFondo.Controls.Add(Me.btnPlantillaReservas)
        Me.PanelFondo.Controls.Add(Me.btnEnvioPuntual)
        Me.PanelFondo.Controls.Add(Me.btnPlantillas)
        Me.PanelFondo.Controls.Add(Me.bt_Alta)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelInferior)
        Me.PanelFondo.Controls.Add(Me.Separacion_PanelSuperior)
        Me.PanelFondo.Controls.Add(Me.lblSaldoActualiza)
        Me.PanelFondo.Controls.Add(Me.lblActualizar)
        Me.PanelFondo.Controls.Add(Me.btnActualizar)
        Me.PanelFondo.Location = New System.Drawing.Point(6, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1073, 636)
        Me.PanelFondo.TabIndex = 0
        '
        'lblCumples
        '
        Me.lblCumples.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCumples.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCumples.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCumples.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCumples.Location = New System.Drawing.Point(808, 88)
        Me.lblCumples.Name = "lblCumples"
        Me.lblCumples.Size = New System.Drawing.Size(241, 37)
        Me.lblCumples.TabIndex = 244
        Me.lblCumples.Text = "Felicitaciones Cumples"
        Me.lblCumples.UseVisualStyleBackColor = False
        '
        'cmdCumples
        '
        Me.cmdCumples.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdCumples.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCumples.Font = New System.Drawing.Font("Verdana", 8.784!)
        Me.cmdCumples.Image = CType(resources.GetObject("cmdCumples.Image"), System.Drawing.Image)
        Me.cmdCumples.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdCumples.Location = New System.Drawing.Point(760, 88)
        Me.cmdCumples.Name = "cmdCumples"
        Me.cmdCumples.Size = New System.Drawing.Size(44, 37)
        Me.cmdCumples.TabIndex = 243
        Me.cmdCumples.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCumples.UseVisualStyleBackColor = False
        '
        'fr_SeparacionPaneles
        '
        Me.fr_SeparacionPaneles.Controls.Add(Me.PanelSolver)
        Me.fr_SeparacionPaneles.Controls.Add(Me.PanelMelsaRex)
        Me.fr_SeparacionPaneles.Controls.Add(Me.PanelTPV)
        Me.fr_SeparacionPaneles.Location = New System.Drawing.Point(8, 89)
        Me.fr_SeparacionPaneles.Name = "fr_SeparacionPaneles"
        Me.fr_SeparacionPaneles.Size = New System.Drawing.Size(342, 537)
        Me.fr_SeparacionPaneles.TabIndex = 242
        '
        'PanelSolver
        '
        Me.PanelSolver.BackColor = System.Drawing.Color.Silver
        Me.PanelSolver.Controls.Add(Me.Label8)
        Me.PanelSolver.Controls.Add(Me.lblNomComercialSolver)
        Me.PanelSolver.Controls.Add(Me.Label11)
        Me.PanelSolver.Controls.Add(Me.Label12)
        Me.PanelSolver.Controls.Add(Me.Label13)
        Me.PanelSolver.Location = New System.Drawing.Point(5, 279)
        Me.PanelSolver.Name = "PanelSolver"
        Me.PanelSolver.Size = New System.Drawing.Size(333, 155)
        Me.PanelSolver.TabIndex = 40
        Me.PanelSolver.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.84!)
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label8.Location = New System.Drawing.Point(0, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 19)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Certificación:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNomComercialSolver
        '
        Me.lblNomComercialSolver.BackColor = System.Drawing.Color.Transparent
        Me.lblNomComercialSolver.Font = New System.Drawing.Font("Verdana", 9.84!, System.Drawing.FontStyle.Bold)
        Me.lblNomComercialSolver.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomComercialSolver.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblNomComercialSolver.Location = New System.Drawing.Point(-1, 36)
        Me.lblNomComercialSolver.Name = "lblNomComercialSolver"
        Me.lblNomComercialSolver.Size = New System.Drawing.Size(333, 19)
        Me.lblNomComercialSolver.TabIndex = 39
        Me.lblNomComercialSolver.Text = "Nombre Comercial:"
        Me.lblNomComercialSolver.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.84!)
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label11.Location = New System.Drawing.Point(-1, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(337, 19)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "DISTRIBUCIONES NORTE S.L"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.84!)
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label12.Location = New System.Drawing.Point(-1, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(299, 19)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Localidad:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.84!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label13.Location = New System.Drawing.Point(2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(333, 157)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "DISTRIBUCIONES NORTE"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelMelsaRex
        '
        Me.PanelMelsaRex.BackColor = System.Drawing.Color.Silver
        Me.PanelMelsaRex.Controls.Add(Me.Label15)
        Me.PanelMelsaRex.Controls.Add(Me.lblNomComercialGS)
        Me.PanelMelsaRex.Controls.Add(Me.Label17)
        Me.PanelMelsaRex.Controls.Add(Me.Label18)
        Me.PanelMelsaRex.Controls.Add(Me.Label19)
        Me.PanelMelsaRex.Location = New System.Drawing.Point(5, 121)
        Me.PanelMelsaRex.Name = "PanelMelsaRex"
        Me.PanelMelsaRex.Size = New System.Drawing.Size(333, 155)
        Me.PanelMelsaRex.TabIndex = 36
        Me.PanelMelsaRex.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.84!)
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label15.Location = New System.Drawing.Point(0, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(99, 19)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Certificación:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNomComercialGS
        '
        Me.lblNomComercialGS.BackColor = System.Drawing.Color.Transparent
        Me.lblNomComercialGS.Font = New System.Drawing.Font("Verdana", 9.84!, System.Drawing.FontStyle.Bold)
        Me.lblNomComercialGS.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomComercialGS.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblNomComercialGS.Location = New System.Drawing.Point(-1, 36)
        Me.lblNomComercialGS.Name = "lblNomComercialGS"
        Me.lblNomComercialGS.Size = New System.Drawing.Size(333, 19)
        Me.lblNomComercialGS.TabIndex = 39
        Me.lblNomComercialGS.Text = "Nombre Comercial:"
        Me.lblNomComercialGS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.84!)
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label17.Location = New System.Drawing.Point(-1, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(337, 19)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "MELSAREX S.L"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.84!)
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label18.Location = New System.Drawing.Point(-1, 1)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(299, 19)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "Localidad:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.84!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label19.Location = New System.Drawing.Point(2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(333, 157)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "MELSAREX"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelTPV
        '
        Me.PanelTPV.BackColor = System.Drawing.Color.Silver
        Me.PanelTPV.Controls.Add(Me.Label3)
        Me.PanelTPV.Controls.Add(Me.Label1)
        Me.PanelTPV.Controls.Add(Me.Label6)
        Me.PanelTPV.Controls.Add(Me.Label2)
        Me.PanelTPV.Controls.Add(Me.Label4)
        Me.PanelTPV.Location = New System.Drawing.Point(5, -38)
        Me.PanelTPV.Name = "PanelTPV"
        Me.PanelTPV.Size = New System.Drawing.Size(333, 155)
        Me.PanelTPV.TabIndex = 34
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.84!)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label3.Location = New System.Drawing.Point(0, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 19)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Certificación:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.84!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label1.Location = New System.Drawing.Point(-1, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(333, 19)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Nombre Comercial:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.84!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label6.Location = New System.Drawing.Point(-1, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(337, 19)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "PELVATEC"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.84!)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label2.Location = New System.Drawing.Point(-1, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(299, 19)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Localidad:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.84!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label4.Location = New System.Drawing.Point(2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(333, 157)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "PELVATEC"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnConf
        '
        Me.btnConf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConf.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConf.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConf.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnConf.Location = New System.Drawing.Point(808, 288)
        Me.btnConf.Name = "btnConf"
        Me.btnConf.Size = New System.Drawing.Size(241, 34)
        Me.btnConf.TabIndex = 1
        Me.btnConf.Text = "Configuración"
        Me.btnConf.UseVisualStyleBackColor = False
        '
        'lblConf
        '
        Me.lblConf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblConf.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblConf.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblConf.Image = CType(resources.GetObject("lblConf.Image"), System.Drawing.Image)
        Me.lblConf.Location = New System.Drawing.Point(808, 322)
        Me.lblConf.Name = "lblConf"
        Me.lblConf.Size = New System.Drawing.Size(241, 3)
        Me.lblConf.TabIndex = 238
        Me.lblConf.UseVisualStyleBackColor = False
        '
        'lblComprar
        '
        Me.lblComprar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblComprar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblComprar.Font = New System.Drawing.Font("Verdana", 8.784!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComprar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblComprar.Location = New System.Drawing.Point(808, 208)
        Me.lblComprar.Name = "lblComprar"
        Me.lblComprar.Size = New System.Drawing.Size(241, 37)
        Me.lblComprar.TabIndex = 226
        Me.lblComprar.Text = "Comprar Envios"
        Me.lblComprar.UseVisualStyleBackColor = False
        '
        'lblEnvioPromocion
        '
        Me.lblEnvioPromocion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEnvioPromocion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEnvioPromocion.Font = New System.Drawing.Font("Verdana", 8.784!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnvioPromocion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEnvioPromocion.Location = New System.Drawing.Point(808, 168)
        Me.lblEnvioPromocion.Name = "lblEnvioPromocion"
        Me.lblEnvioPromocion.Size = New System.Drawing.Size(241, 37)
        Me.lblEnvioPromocion.TabIndex = 224
        Me.lblEnvioPromocion.Text = "Envios Promoción"
        Me.lblEnvioPromocion.UseVisualStyleBackColor = False
        '
        'lblPlantillaReservas
        '
        Me.lblPlantillaReservas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPlantillaReservas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPlantillaReservas.Font = New System.Drawing.Font("Verdana", 8.784!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlantillaReservas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPlantillaReservas.Location = New System.Drawing.Point(808, 448)
        Me.lblPlantillaReservas.Name = "lblPlantillaReservas"
        Me.lblPlantillaReservas.Size = New System.Drawing.Size(241, 37)
        Me.lblPlantillaReservas.TabIndex = 234
        Me.lblPlantillaReservas.Text = "Plantilla Reservas"
        Me.lblPlantillaReservas.UseVisualStyleBackColor = False
        Me.lblPlantillaReservas.Visible = False
        '
        'lblPlantilas
        '
        Me.lblPlantilas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPlantilas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPlantilas.Font = New System.Drawing.Font("Verdana", 8.784!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlantilas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPlantilas.Location = New System.Drawing.Point(808, 368)
        Me.lblPlantilas.Name = "lblPlantilas"
        Me.lblPlantilas.Size = New System.Drawing.Size(241, 37)
        Me.lblPlantilas.TabIndex = 232
        Me.lblPlantilas.Text = "Plantillas"
        Me.lblPlantilas.UseVisualStyleBackColor = False
        '
        'lblGrafico
        '
        Me.lblGrafico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGrafico.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblGrafico.Font = New System.Drawing.Font("Verdana", 8.784!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrafico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGrafico.Location = New System.Drawing.Point(808, 488)
        Me.lblGrafico.Name = "lblGrafico"
        Me.lblGrafico.Size = New System.Drawing.Size(241, 37)
        Me.lblGrafico.TabIndex = 228
        Me.lblGrafico.Text = "Gráfico"
        Me.lblGrafico.UseVisualStyleBackColor = False
        '
        'lblCorreosEnviados
        '
        Me.lblCorreosEnviados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCorreosEnviados.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCorreosEnviados.Font = New System.Drawing.Font("Verdana", 8.784!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorreosEnviados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCorreosEnviados.Location = New System.Drawing.Point(808, 528)
        Me.lblCorreosEnviados.Name = "lblCorreosEnviados"
        Me.lblCorreosEnviados.Size = New System.Drawing.Size(241, 37)
        Me.lblCorreosEnviados.TabIndex = 230
        Me.lblCorreosEnviados.Text = "Correos Enviados"
        Me.lblCorreosEnviados.UseVisualStyleBackColor = False
        '
        'lblEnvioPuntual
        '
        Me.lblEnvioPuntual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEnvioPuntual.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEnvioPuntual.Font = New System.Drawing.Font("Verdana", 8.784!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnvioPuntual.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEnvioPuntual.Location = New System.Drawing.Point(808, 408)
        Me.lblEnvioPuntual.Name = "lblEnvioPuntual"
        Me.lblEnvioPuntual.Size = New System.Drawing.Size(241, 37)
        Me.lblEnvioPuntual.TabIndex = 229
        Me.lblEnvioPuntual.Text = "Envio Puntual"
        Me.lblEnvioPuntual.UseVisualStyleBackColor = False
        '
        'lblAlta
        '
        Me.lblAlta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAlta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAlta.Font = New System.Drawing.Font("Verdana", 8.784!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlta.Location = New System.Drawing.Point(808, 128)
        Me.lblAlta.Name = "lblAlta"
        Me.lblAlta.Size = New System.Drawing.Size(241, 37)
        Me.lblAlta.TabIndex = 236
        Me.lblAlta.Text = "Alta"
        Me.lblAlta.UseVisualStyleBackColor = False
        '
        'btnComprar
        '
        Me.btnComprar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnComprar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnComprar.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnComprar.Image = CType(resources.GetObject("btnComprar.Image"), System.Drawing.Image)
        Me.btnComprar.Location = New System.Drawing.Point(760, 208)
        Me.btnComprar.Name = "btnComprar"
        Me.btnComprar.Size = New System.Drawing.Size(44, 37)
        Me.btnComprar.TabIndex = 225
        Me.btnComprar.UseVisualStyleBackColor = False
        '
        'lblEstadisticas
        '
        Me.lblEstadisticas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEstadisticas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEstadisticas.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstadisticas.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblEstadisticas.Location = New System.Drawing.Point(808, 328)
        Me.lblEstadisticas.Name = "lblEstadisticas"
        Me.lblEstadisticas.Size = New System.Drawing.Size(241, 37)
        Me.lblEstadisticas.TabIndex = 231
        Me.lblEstadisticas.Text = "Estadisticas y Balances"
        Me.lblEstadisticas.UseVisualStyleBackColor = False
        Me.lblEstadisticas.Visible = False
        '
        'btnEstadisticas
        '
        Me.btnEstadisticas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEstadisticas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEstadisticas.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnEstadisticas.Image = CType(resources.GetObject("btnEstadisticas.Image"), System.Drawing.Image)
        Me.btnEstadisticas.Location = New System.Drawing.Point(760, 328)
        Me.btnEstadisticas.Name = "btnEstadisticas"
        Me.btnEstadisticas.Size = New System.Drawing.Size(44, 37)
        Me.btnEstadisticas.TabIndex = 233
        Me.btnEstadisticas.UseVisualStyleBackColor = False
        Me.btnEstadisticas.Visible = False
        '
        'btnGrafico
        '
        Me.btnGrafico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGrafico.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnGrafico.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGrafico.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnGrafico.Image = CType(resources.GetObject("btnGrafico.Image"), System.Drawing.Image)
        Me.btnGrafico.Location = New System.Drawing.Point(760, 488)
        Me.btnGrafico.Name = "btnGrafico"
        Me.btnGrafico.Size = New System.Drawing.Size(44, 37)
        Me.btnGrafico.TabIndex = 227
        Me.btnGrafico.UseVisualStyleBackColor = False
        '
        'btnCorreosEnviados
        '
        Me.btnCorreosEnviados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCorreosEnviados.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCorreosEnviados.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCorreosEnviados.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCorreosEnviados.Image = CType(resources.GetObject("btnCorreosEnviados.Image"), System.Drawing.Image)
        Me.btnCorreosEnviados.Location = New System.Drawing.Point(760, 528)
        Me.btnCorreosEnviados.Name = "btnCorreosEnviados"
        Me.btnCorreosEnviados.Size = New System.Drawing.Size(44, 37)
        Me.btnCorreosEnviados.TabIndex = 235
        Me.btnCorreosEnviados.UseVisualStyleBackColor = False
        '
        'btnEnvioPromocion
        '
        Me.btnEnvioPromocion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEnvioPromocion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnvioPromocion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnEnvioPromocion.Image = CType(resources.GetObject("btnEnvioPromocion.Image"), System.Drawing.Image)
        Me.btnEnvioPromocion.Location = New System.Drawing.Point(760, 168)
        Me.btnEnvioPromocion.Name = "btnEnvioPromocion"
        Me.btnEnvioPromocion.Size = New System.Drawing.Size(44, 37)
        Me.btnEnvioPromocion.TabIndex = 223
        Me.btnEnvioPromocion.UseVisualStyleBackColor = False
        '
        'btnPlantillaReservas
        '
        Me.btnPlantillaReservas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlantillaReservas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPlantillaReservas.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPlantillaReservas.Image = CType(resources.GetObject("btnPlantillaReservas.Image"), System.Drawing.Image)
        Me.btnPlantillaReservas.Location = New System.Drawing.Point(760, 448)
        Me.btnPlantillaReservas.Name = "btnPlantillaReservas"
        Me.btnPlantillaReservas.Size = New System.Drawing.Size(44, 37)
        Me.btnPlantillaReservas.TabIndex = 237
        Me.btnPlantillaReservas.UseVisualStyleBackColor = False
        Me.btnPlantillaReservas.Visible = False
        '
        'btnEnvioPuntual
        '
        Me.btnEnvioPuntual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEnvioPuntual.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnvioPuntual.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnEnvioPuntual.Image = CType(resources.GetObject("btnEnvioPuntual.Image"), System.Drawing.Image)
        Me.btnEnvioPuntual.Location = New System.Drawing.Point(760, 408)
        Me.btnEnvioPuntual.Name = "btnEnvioPuntual"
        Me.btnEnvioPuntual.Size = New System.Drawing.Size(44, 37)
        Me.btnEnvioPuntual.TabIndex = 230
        Me.btnEnvioPuntual.UseVisualStyleBackColor = False
        '
        'btnPlantillas
        '
        Me.btnPlantillas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlantillas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPlantillas.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPlantillas.Image = CType(resources.GetObject("btnPlantillas.Image"), System.Drawing.Image)
        Me.btnPlantillas.Location = New System.Drawing.Point(760, 368)
        Me.btnPlantillas.Name = "btnPlantillas"
        Me.btnPlantillas.Size = New System.Drawing.Size(44, 37)
        Me.btnPlantillas.TabIndex = 234
        Me.btnPlantillas.UseVisualStyleBackColor = False
        '
        'bt_Alta
        '
        Me.bt_Alta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_Alta.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_Alta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bt_Alta.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.bt_Alta.Image = CType(resources.GetObject("bt_Alta.Image"), System.Drawing.Image)
        Me.bt_Alta.Location = New System.Drawing.Point(760, 128)
        Me.bt_Alta.Name = "bt_Alta"
        Me.bt_Alta.Size = New System.Drawing.Size(44, 37)
        Me.bt_Alta.TabIndex = 237
        Me.bt_Alta.UseVisualStyleBackColor = False
        '
        'SeparacionPanelInferior
        '
        Me.SeparacionPanelInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelInferior.Controls.Add(Me.lblDll)
        Me.SeparacionPanelInferior.Controls.Add(Me.BotonAyuda1)
        Me.SeparacionPanelInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionPanelInferior.Controls.Add(Me.fr_SeparacionH2)
        Me.SeparacionPanelInferior.Controls.Add(Me.cmdAsistenteIA)
        Me.SeparacionPanelInferior.Location = New System.Drawing.Point(0, 567)
        Me.SeparacionPanelInferior.Name = "SeparacionPanelInferior"
        Me.SeparacionPanelInferior.Size = New System.Drawing.Size(1072, 67)
        Me.SeparacionPanelInferior.TabIndex = 42
        '
        'lblDll
        '
        Me.lblDll.AutoSize = True
        Me.lblDll.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblDll.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblDll.Location = New System.Drawing.Point(37, 5)
        Me.lblDll.Name = "lblDll"
        Me.lblDll.Size = New System.Drawing.Size(201, 15)
        Me.lblDll.TabIndex = 0
        Me.lblDll.Text = "lblDll"
        Me.lblDll.Visible = False
        '
        'BotonAyuda1
        '
        Me.BotonAyuda1.Location = New System.Drawing.Point(2, 0)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Size = New System.Drawing.Size(29, 31)
        Me.BotonAyuda1.TabIndex = 111
        Me.BotonAyuda1.WebAyuda = "https://ayuda.example/servicio-correos/"
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bt_salir.Font = New System.Drawing.Font("Verdana", 10.08!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_salir.Location = New System.Drawing.Point(372, -1)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(334, 36)
        Me.bt_salir.TabIndex = 227
        Me.bt_salir.Text = "Salir"
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.bt_salir.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(0, 39)
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(1072, 2)
        Me.fr_SeparacionH2.TabIndex = 238
        '
        'cmdAsistenteIA
        '
        Me.cmdAsistenteIA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdAsistenteIA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdAsistenteIA.Font = New System.Drawing.Font("Verdana", 8.784!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAsistenteIA.Image = CType(resources.GetObject("cmdAsistenteIA.Image"), System.Drawing.Image)
        Me.cmdAsistenteIA.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdAsistenteIA.Location = New System.Drawing.Point(914, -1)
        Me.cmdAsistenteIA.Name = "cmdAsistenteIA"
        Me.cmdAsistenteIA.Size = New System.Drawing.Size(158, 37)
        Me.cmdAsistenteIA.TabIndex = 243
        Me.cmdAsistenteIA.Text = "Asistente I.A"
        Me.cmdAsistenteIA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAsistenteIA.UseVisualStyleBackColor = False
        Me.cmdAsistenteIA.Visible = False
        '
        'Separacion_PanelSuperior
        '
        Me.Separacion_PanelSuperior.BackColor = System.Drawing.Color.Transparent
        Me.Separacion_PanelSuperior.Controls.Add(Me.fr_SeparacionH1)
        Me.Separacion_PanelSuperior.Controls.Add(Me.Label9)
        Me.Separacion_PanelSuperior.Controls.Add(Me.lblEnviados)
        Me.Separacion_PanelSuperior.Controls.Add(Me.Label7)
        Me.Separacion_PanelSuperior.Controls.Add(Me.lblDisponibles)
        Me.Separacion_PanelSuperior.Controls.Add(Me.Label5)
        Me.Separacion_PanelSuperior.Controls.Add(Me.lblID)
        Me.Separacion_PanelSuperior.Controls.Add(Me.PictureBox2)
        Me.Separacion_PanelSuperior.Controls.Add(Me.lb_tituloprograma)
        Me.Separacion_PanelSuperior.Controls.Add(Me.PictureBox1)
        Me.Separacion_PanelSuperior.Location = New System.Drawing.Point(-1, 0)
        Me.Separacion_PanelSuperior.Name = "Separacion_PanelSuperior"
        Me.Separacion_PanelSuperior.Size = New System.Drawing.Size(1080, 84)
        Me.Separacion_PanelSuperior.TabIndex = 41
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 82)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1080, 2)
        Me.fr_SeparacionH1.TabIndex = 238
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(860, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Enviados:"
        Me.Label9.Visible = False
        '
        'lblEnviados
        '
        Me.lblEnviados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnviados.Location = New System.Drawing.Point(960, 35)
        Me.lblEnviados.Name = "lblEnviados"
        Me.lblEnviados.Size = New System.Drawing.Size(100, 15)
        Me.lblEnviados.TabIndex = 13
        Me.lblEnviados.Text = "Label6"
        Me.lblEnviados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEnviados.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(860, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 15)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Disponibles:"
        Me.Label7.Visible = False
        '
        'lblDisponibles
        '
        Me.lblDisponibles.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisponibles.Location = New System.Drawing.Point(960, 13)
        Me.lblDisponibles.Name = "lblDisponibles"
        Me.lblDisponibles.Size = New System.Drawing.Size(100, 15)
        Me.lblDisponibles.TabIndex = 11
        Me.lblDisponibles.Text = "Label6"
        Me.lblDisponibles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDisponibles.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(860, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "ID:"
        Me.Label5.Visible = False
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(960, 57)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(100, 15)
        Me.lblID.TabIndex = 9
        Me.lblID.Text = "Label6"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblID.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(173, 45)
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = "http://www.pelvatec.example/"
        '
        'lb_tituloprograma
        '
        Me.lb_tituloprograma.AutoSize = True
        Me.lb_tituloprograma.Font = New System.Drawing.Font("Verdana", 11.016!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_tituloprograma.Location = New System.Drawing.Point(193, 50)
        Me.lb_tituloprograma.Name = "lb_tituloprograma"
        Me.lb_tituloprograma.Size = New System.Drawing.Size(222, 17)
        Me.lb_tituloprograma.TabIndex = 0
        Me.lb_tituloprograma.Text = "Servicio Apoyo Grafico"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.PictureBox1.Location = New System.Drawing.Point(203, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(217, 53)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'lblSaldoActualiza
        '
        Me.lblSaldoActualiza.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoActualiza.Location = New System.Drawing.Point(808, 507)
        Me.lblSaldoActualiza.Name = "lblSaldoActualiza"
        Me.lblSaldoActualiza.Size = New System.Drawing.Size(241, 15)
        Me.lblSaldoActualiza.TabIndex = 42
        Me.lblSaldoActualiza.Text = "Label6"
        Me.lblSaldoActualiza.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSaldoActualiza.Visible = False
        '
        'lblActualizar
        '
        Me.lblActualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblActualizar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblActualizar.Font = New System.Drawing.Font("Verdana", 8.784!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblActualizar.Location = New System.Drawing.Point(808, 248)
        Me.lblActualizar.Name = "lblActualizar"
        Me.lblActualizar.Size = New System.Drawing.Size(241, 37)
        Me.lblActualizar.TabIndex = 229
        Me.lblActualizar.Text = "Actualizar"
        Me.lblActualizar.UseVisualStyleBackColor = False
        '
        'btnActualizar
        '
        Me.btnActualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActualizar.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnActualizar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnActualizar.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnActualizar.Image = CType(resources.GetObject("btnActualizar.Image"), System.Drawing.Image)
        Me.btnActualizar.Location = New System.Drawing.Point(760, 248)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(44, 37)
        Me.btnActualizar.TabIndex = 228
        Me.btnActualizar.UseVisualStyleBackColor = False
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 2000
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1080, 632)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Servicio Correos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        Me.fr_SeparacionPaneles.ResumeLayout(False)
        Me.PanelSolver.ResumeLayout(False)
        Me.PanelMelsaRex.ResumeLayout(False)
        Me.PanelTPV.ResumeLayout(False)
        Me.SeparacionPanelInferior.ResumeLayout(False)
        Me.SeparacionPanelInferior.PerformLayout()
        Me.Separacion_PanelSuperior.ResumeLayout(False)
        Me.Separacion_PanelSuperior.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

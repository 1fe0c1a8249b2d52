Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._componentContainer = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me._componentContainer)
        Me.SeparacionSuperior = New System.Windows.Forms.Panel()
        Me.LocucionVoz1 = New LocucionVoz.LocucionVoz()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.LineaHorizontal2 = New LineaHorizontal.LineaHorizontal()
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.lblCash = New System.Windows.Forms.Button()
        Me.btnCash = New System.Windows.Forms.Button()
        Me.lbleliminardatosprueba = New System.Windows.Forms.Button()
        Me.btneliminardatosprueba = New System.Windows.Forms.Button()
        Me.lblOtros = New System.Windows.Forms.Button()
        Me.btnOtros = New System.Windows.Forms.Button()
        Me.lblCodigoQR = New System.Windows.Forms.Button()
        Me.btnCodigoQR = New System.Windows.Forms.Button()
        Me.lblLetraCocina = New System.Windows.Forms.Button()
        Me.btnLetraCocina = New System.Windows.Forms.Button()
        Me.frLetraCocina = New System.Windows.Forms.Panel()
        Me.btnCocina3 = New System.Windows.Forms.Button()
        Me.btnCocina2 = New System.Windows.Forms.Button()
        Me.btnCocina1 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnAceptarLetra = New System.Windows.Forms.Button()
        Me.lblTamLetraCocina = New System.Windows.Forms.Label()
        Me.SelectorTamCocina = New System.Windows.Forms.TrackBar()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.lblEmpleadosTerminal = New System.Windows.Forms.Button()
        Me.btnEmpleadosTerminal = New System.Windows.Forms.Button()
        Me.lblPermisosPrograma = New System.Windows.Forms.Button()
        Me.btnPermisosPrograma = New System.Windows.Forms.Button()
        Me.lblCopiaSeguridad = New System.Windows.Forms.Button()
        Me.lblImagenesServidor = New System.Windows.Forms.Button()
        Me.lblSqlServer = New System.Windows.Forms.Button()
        Me.lblImportarDatos = New System.Windows.Forms.Button()
        Me.lblCierreAño = New System.Windows.Forms.Button()
        Me.lblHorario = New System.Windows.Forms.Button()
        Me.lblAumentoPrecio = New System.Windows.Forms.Button()
        Me.lblIdioma = New System.Windows.Forms.Button()
        Me.lblDisenoTicket = New System.Windows.Forms.Button()
        Me.lblCajetin = New System.Windows.Forms.Button()
        Me.lblImpresoras = New System.Windows.Forms.Button()
        Me.lblSalones = New System.Windows.Forms.Button()
        Me.lblConfRegional = New System.Windows.Forms.Button()
        Me.lblDatosEmpresa = New System.Windows.Forms.Button()
        Me.PanelMelsaRex = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblNomComercialGS = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnIdioma = New System.Windows.Forms.Button()
        Me.PanelTPV = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnSqlServer = New System.Windows.Forms.Button()
        Me.SeparacionInferior = New System.Windows.Forms.Panel()
        Me.cmdAsistenteIA = New System.Windows.Forms.Button()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.lblPwdDirector = New System.Windows.Forms.Button()
        Me.btnPwdDirector = New System.Windows.Forms.Button()
        Me.btnImagenesServidor = New System.Windows.Forms.Button()
        Me.lblPermisosUsuario = New System.Windows.Forms.Button()
        Me.btnPermisosUsuario = New System.Windows.Forms.Button()
        Me.lblEnvioInformes = New System.Windows.Forms.Button()
        Me.lblConexionRed = New System.Windows.Forms.Button()
        Me.btnHorario = New System.Windows.Forms.Button()
        Me.btnImportarDatos = New System.Windows.Forms.Button()
        Me.btnDisenoTicket = New System.Windows.Forms.Button()
        Me.btnCajetin = New System.Windows.Forms.Button()
        Me.btnImpresoras = New System.Windows.Forms.Button()
        Me.btnCierreAño = New System.Windows.Forms.Button()
        Me.btnSalones = New System.Windows.Forms.Button()
        Me.bt_envioinforme = New System.Windows.Forms.Button()
        Me.btnConexionRed = New System.Windows.Forms.Button()
        Me.btnAumentoPrecio = New System.Windows.Forms.Button()
        Me.btnCopiaSeguridad = New System.Windows.Forms.Button()
        Me.btnConfRegional = New System.Windows.Forms.Button()
        Me.btnDatosEmpresa = New System.Windows.Forms.Button()
        Me.SeparacionSuperior.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFondo.SuspendLayout()
        Me.frLetraCocina.SuspendLayout()
        CType(Me.SelectorTamCocina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMelsaRex.SuspendLayout()
        Me.PanelTPV.SuspendLayout()
        Me.SeparacionInferior.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'SeparacionSuperior
        '
        Me.SeparacionSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionSuperior.Controls.Add(Me.LocucionVoz1)
        Me.SeparacionSuperior.Controls.Add(Me.LineaHorizontal1)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox4)
        Me.SeparacionSuperior.Controls.Add(Me.Label16)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox6)
        Me.SeparacionSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Size = New System.Drawing.Size(1024, 70)
        Me.SeparacionSuperior.TabIndex = 239
        '
        'LocucionVoz1
        '
        Me.LocucionVoz1.AudiosBotonAyuda = "Configuración"
        Me.LocucionVoz1.AudiosNomPrograma = "Aquí podrás configurar todo lo relacionado con tus datos empresariales, impreso" &
    "ras, llamadores, etc."
        Me.LocucionVoz1.AudiosTipoProgramaAyuda = "Para acceder a la configuración del sistema, Pulse en el botón correspondiente"
        Me.LocucionVoz1.CambiarTextoBoton = ""
        Me.LocucionVoz1.IdAudio = ""
        Me.LocucionVoz1.Location = New System.Drawing.Point(954, 20)
        Me.LocucionVoz1.Margin = New System.Windows.Forms.Padding(6, 4, 6, 4)
        Me.LocucionVoz1.Name = "LocucionVoz1"
        Me.LocucionVoz1.Size = New System.Drawing.Size(50, 46)
        Me.LocucionVoz1.TabIndex = 357
        '
        'LineaHorizontal1
        '
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 69)
        Me.LineaHorizontal1.Margin = New System.Windows.Forms.Padding(6, 4, 6, 4)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 356
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(5, 17)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox4.TabIndex = 240
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Tag = "logo"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(52, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(177, 29)
        Me.Label16.TabIndex = 239
        Me.Label16.Tag = ""
        Me.Label16.Text = "Configuración"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox6.Location = New System.Drawing.Point(1046, 5)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(24, 18)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 20
        Me.PictureBox6.TabStop = False
        '
        'LineaHorizontal2
        '
        Me.LineaHorizontal2.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal2.ColorLinea = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.LineaHorizontal2.Location = New System.Drawing.Point(7, 883)
        Me.LineaHorizontal2.Margin = New System.Windows.Forms.Padding(11, 6, 11, 6)
        Me.LineaHorizontal2.Name = "LineaHorizontal2"
        Me.LineaHorizontal2.Size = New System.Drawing.Size(1909, 1)
        Me.LineaHorizontal2.TabIndex = 38
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.lblCash)
        Me.PanelFondo.Controls.Add(Me.btnCash)
        Me.PanelFondo.Controls.Add(Me.lbleliminardatosprueba)
        Me.PanelFondo.Controls.Add(Me.btneliminardatosprueba)
        Me.PanelFondo.Controls.Add(Me.lblOtros)
        Me.PanelFondo.Controls.Add(Me.btnOtros)
        Me.PanelFondo.Controls.Add(Me.lblCodigoQR)
        Me.PanelFondo.Controls.Add(Me.btnCodigoQR)
        Me.PanelFondo.Controls.Add(Me.lblLetraCocina)
        Me.PanelFondo.Controls.Add(Me.btnLetraCocina)
        Me.PanelFondo.Controls.Add(Me.frLetraCocina)
        Me.PanelFondo.Controls.Add(Me.lblEmpleadosTerminal)
        Me.PanelFondo.Controls.Add(Me.btnEmpleadosTerminal)
        Me.PanelFondo.Controls.Add(Me.lblPermisosPrograma)
        Me.PanelFondo.Controls.Add(Me.btnPermisosPrograma)
        Me.PanelFondo.Controls.Add(Me.lblCopiaSeguridad)
        Me.PanelFondo.Controls.Add(Me.lblImagenesServidor)
        Me.PanelFondo.Controls.Add(Me.lblSqlServer)
        Me.PanelFondo.Controls.Add(Me.lblImportarDatos)
        Me.PanelFondo.Controls.Add(Me.lblCierreAño)
        Me.PanelFondo.Controls.Add(Me.lblHorario)
        Me.PanelFondo.Controls.Add(Me.lblAumentoPrecio)
        Me.PanelFondo.Controls.Add(Me.lblIdioma)
        Me.PanelFondo.Controls.Add(Me.lblDisenoTicket)
        Me.PanelFondo.Controls.Add(Me.lblCajetin)
        Me.PanelFondo.Controls.Add(Me.lblImpresoras)
        Me.PanelFondo.Controls.Add(Me.lblSalones)
        Me.PanelFondo.Controls.Add(Me.lblConfRegional)
        Me.PanelFondo.Controls.Add(Me.lblDatosEmpresa)
        Me.PanelFondo.Controls.Add(Me.PanelMelsaRex)
        Me.PanelFondo.Controls.Add(Me.btnIdioma)
        Me.PanelFondo.Controls.Add(Me.PanelTPV)
        Me.PanelFondo.Controls.Add(Me.btnSqlServer)
        Me.PanelFondo.Controls.Add(Me.SeparacionInferior)
        Me.PanelFondo.Controls.Add(Me.lblPwdDirector)
        Me.PanelFondo.Controls.Add(Me.btnPwdDirector)
        Me.PanelFondo.Controls.Add(Me.btnImagenesServidor)
        Me.PanelFondo.Controls.Add(Me.lblPermisosUsuario)
        Me.PanelFondo.Controls.Add(Me.btnPermisosUsuario)
        Me.PanelFondo.Controls.Add(Me.lblEnvioInformes)
        Me.PanelFondo.Controls.Add(Me.lblConexionRed)
        Me.PanelFondo.Controls.Add(Me.btnHorario)
        Me.PanelFondo.Controls.Add(Me.btnImportarDatos)
        Me.PanelFondo.Controls.Add(Me.btnDisenoTicket)
        Me.PanelFondo.Controls.Add(Me.btnCajetin)
        Me.PanelFondo.Controls.Add(Me.btnImpresoras)
        Me.PanelFondo.Controls.Add(Me.btnCierreAño)
        Me.PanelFondo.Controls.Add(Me.btnSalones)
        Me.PanelFondo.Controls.Add(Me.bt_envioinforme)
        Me.PanelFondo.Controls.Add(Me.btnConexionRed)
        Me.PanelFondo.Controls.Add(Me.btnAumentoPrecio)
        Me.PanelFondo.Controls.Add(Me.btnCopiaSeguridad)
        Me.PanelFondo.Controls.Add(Me.btnConfRegional)
        Me.PanelFondo.Controls.Add(Me.btnDatosEmpresa)
        Me.PanelFondo.Controls.Add(Me.LineaHorizontal2)
        Me.PanelFondo.Controls.Add(Me.SeparacionSuperior)
        Me.PanelFondo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelFondo.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.TabIndex = 0
        '
        'lblCash
        '
        Me.lblCash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCash.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCash.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCash.Location = New System.Drawing.Point(75, 610)
        Me.lblCash.Name = "lblCash"
        Me.lblCash.Size = New System.Drawing.Size(225, 50)
        Me.lblCash.TabIndex = 384
        Me.lblCash.Text = "Cash Acceptor"
        Me.lblCash.UseVisualStyleBackColor = True
        Me.lblCash.Visible = False
        '
        'btnCash
        '
        Me.btnCash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCash.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCash.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCash.Image = CType(resources.GetObject("btnCash.Image"), System.Drawing.Image)
        Me.btnCash.Location = New System.Drawing.Point(9, 610)
        Me.btnCash.Name = "btnCash"
        Me.btnCash.Size = New System.Drawing.Size(67, 50)
        Me.btnCash.TabIndex = 383
        Me.btnCash.UseVisualStyleBackColor = True
        Me.btnCash.Visible = False
        '
        'lbleliminardatosprueba
        '
        Me.lbleliminardatosprueba.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbleliminardatosprueba.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbleliminardatosprueba.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbleliminardatosprueba.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbleliminardatosprueba.Location = New System.Drawing.Point(772, 456)
        Me.lbleliminardatosprueba.Name = "lbleliminardatosprueba"
        Me.lbleliminardatosprueba.Size = New System.Drawing.Size(225, 50)
        Me.lbleliminardatosprueba.TabIndex = 380
        Me.lbleliminardatosprueba.Text = "Eliminar Datos de Prueba"
        Me.lbleliminardatosprueba.UseVisualStyleBackColor = True
        '
        'btneliminardatosprueba
        '
        Me.btneliminardatosprueba.BackColor = System.Drawing.Color.NavajoWhite
        Me.btneliminardatosprueba.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btneliminardatosprueba.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btneliminardatosprueba.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btneliminardatosprueba.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btneliminardatosprueba.ForeColor = System.Drawing.Color.Black
        Me.btneliminardatosprueba.Image = CType(resources.GetObject("btneliminardatosprueba.Image"), System.Drawing.Image)
        Me.btneliminardatosprueba.Location = New System.Drawing.Point(706, 456)
        Me.btneliminardatosprueba.Name = "btneliminardatosprueba"
        Me.btneliminardatosprueba.Size = New System.Drawing.Size(67, 50)
        Me.btneliminardatosprueba.TabIndex = 379
        Me.btneliminardatosprueba.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btneliminardatosprueba.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btneliminardatosprueba.UseVisualStyleBackColor = False
        '
        'lblOtros
        '
        Me.lblOtros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOtros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblOtros.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtros.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblOtros.Location = New System.Drawing.Point(75, 502)
        Me.lblOtros.Name = "lblOtros"
        Me.lblOtros.Size = New System.Drawing.Size(225, 50)
        Me.lblOtros.TabIndex = 378
        Me.lblOtros.Text = "Otros Servicios"
        Me.lblOtros.UseVisualStyleBackColor = True
        '
        'btnOtros
        '
        Me.btnOtros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOtros.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnOtros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOtros.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnOtros.Image = CType(resources.GetObject("btnOtros.Image"), System.Drawing.Image)
        Me.btnOtros.Location = New System.Drawing.Point(9, 502)
        Me.btnOtros.Name = "btnOtros"
        Me.btnOtros.Size = New System.Drawing.Size(67, 50)
        Me.btnOtros.TabIndex = 377
        Me.btnOtros.UseVisualStyleBackColor = True
        '
        'lblCodigoQR
        '
        Me.lblCodigoQR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCodigoQR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCodigoQR.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoQR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCodigoQR.Location = New System.Drawing.Point(426, 505)
        Me.lblCodigoQR.Name = "lblCodigoQR"
        Me.lblCodigoQR.Size = New System.Drawing.Size(225, 50)
        Me.lblCodigoQR.TabIndex = 376
        Me.lblCodigoQR.Text = "Generar Código QR"
        Me.lblCodigoQR.UseVisualStyleBackColor = True
        '
        'btnCodigoQR
        '
        Me.btnCodigoQR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCodigoQR.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCodigoQR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCodigoQR.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCodigoQR.Image = CType(resources.GetObject("btnCodigoQR.Image"), System.Drawing.Image)
        Me.btnCodigoQR.Location = New System.Drawing.Point(360, 505)
        Me.btnCodigoQR.Name = "btnCodigoQR"
        Me.btnCodigoQR.Size = New System.Drawing.Size(67, 50)
        Me.btnCodigoQR.TabIndex = 375
        Me.btnCodigoQR.UseVisualStyleBackColor = True
        '
        'lblLetraCocina
        '
        Me.lblLetraCocina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLetraCocina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblLetraCocina.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLetraCocina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLetraCocina.Location = New System.Drawing.Point(426, 602)
        Me.lblLetraCocina.Name = "lblLetraCocina"
        Me.lblLetraCocina.Size = New System.Drawing.Size(225, 50)
        Me.lblLetraCocina.TabIndex = 374
        Me.lblLetraCocina.Text = "Letras de Cocina"
        Me.lblLetraCocina.UseVisualStyleBackColor = True
        '
        'btnLetraCocina
        '
        Me.btnLetraCocina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLetraCocina.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnLetraCocina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLetraCocina.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnLetraCocina.Image = CType(resources.GetObject("btnLetraCocina.Image"), System.Drawing.Image)
        Me.btnLetraCocina.Location = New System.Drawing.Point(360, 602)
        Me.btnLetraCocina.Name = "btnLetraCocina"
        Me.btnLetraCocina.Size = New System.Drawing.Size(67, 50)
        Me.btnLetraCocina.TabIndex = 373
        Me.btnLetraCocina.UseVisualStyleBackColor = True
        '
        'frLetraCocina
        '
        Me.frLetraCocina.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.frLetraCocina.Controls.Add(Me.btnCocina3)
        Me.frLetraCocina.Controls.Add(Me.btnCocina2)
        Me.frLetraCocina.Controls.Add(Me.btnCocina1)
        Me.frLetraCocina.Controls.Add(Me.Label13)
        Me.frLetraCocina.Controls.Add(Me.Label2)
        Me.frLetraCocina.Controls.Add(Me.btnAceptarLetra)
        Me.frLetraCocina.Controls.Add(Me.lblTamLetraCocina)
        Me.frLetraCocina.Controls.Add(Me.SelectorTamCocina)
        Me.frLetraCocina.Controls.Add(Me.Label69)
        Me.frLetraCocina.Location = New System.Drawing.Point(705, 512)
        Me.frLetraCocina.Name = "frLetraCocina"
        Me.frLetraCocina.Size = New System.Drawing.Size(292, 150)
        Me.frLetraCocina.TabIndex = 372
        Me.frLetraCocina.Visible = False
        '
        'btnCocina3
        '
        Me.btnCocina3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCocina3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCocina3.Location = New System.Drawing.Point(260, 7)
        Me.btnCocina3.Name = "btnCocina3"
        Me.btnCocina3.Size = New System.Drawing.Size(27, 23)
        Me.btnCocina3.TabIndex = 378
        Me.btnCocina3.Tag = "3"
        Me.btnCocina3.Text = "3"
        Me.btnCocina3.UseVisualStyleBackColor = True
        '
        'btnCocina2
        '
        Me.btnCocina2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCocina2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCocina2.Location = New System.Drawing.Point(234, 7)
        Me.btnCocina2.Name = "btnCocina2"
        Me.btnCocina2.Size = New System.Drawing.Size(27, 23)
        Me.btnCocina2.TabIndex = 377
        Me.btnCocina2.Tag = "2"
        Me.btnCocina2.Text = "2"
        Me.btnCocina2.UseVisualStyleBackColor = True
        '
        'btnCocina1
        '
        Me.btnCocina1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCocina1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCocina1.Location = New System.Drawing.Point(208, 7)
        Me.btnCocina1.Name = "btnCocina1"
        Me.btnCocina1.Size = New System.Drawing.Size(27, 23)
        Me.btnCocina1.TabIndex = 376
        Me.btnCocina1.Tag = "1"
        Me.btnCocina1.Text = "1"
        Me.btnCocina1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(196, 32)
        Me.Label13.TabIndex = 375
        Me.Label13.Text = "Impresora de Cocina:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(6, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(241, 28)
        Me.Label2.TabIndex = 374
        Me.Label2.Tag = "..."
        Me.Label2.Text = "No se va a notar el aumento de letra en las impresiones de cocina. Tan solo en la" &
    " impresión de los albaranes..."
        '
        'btnAceptarLetra
        '
        Me.btnAceptarLetra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAceptarLetra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptarLetra.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptarLetra.Image = CType(resources.GetObject("btnAceptarLetra.Image"), System.Drawing.Image)
        Me.btnAceptarLetra.Location = New System.Drawing.Point(253, 91)
        Me.btnAceptarLetra.Name = "btnAceptarLetra"
        Me.btnAceptarLetra.Size = New System.Drawing.Size(36, 30)
        Me.btnAceptarLetra.TabIndex = 373
        Me.btnAceptarLetra.UseVisualStyleBackColor = True
        '
        'lblTamLetraCocina
        '
        Me.lblTamLetraCocina.Font = New System.Drawing.Font("Century Gothic", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTamLetraCocina.ForeColor = System.Drawing.Color.Maroon
        Me.lblTamLetraCocina.Location = New System.Drawing.Point(220, 46)
        Me.lblTamLetraCocina.Name = "lblTamLetraCocina"
        Me.lblTamLetraCocina.Size = New System.Drawing.Size(79, 42)
        Me.lblTamLetraCocina.TabIndex = 228
        Me.lblTamLetraCocina.Tag = ""
        Me.lblTamLetraCocina.Text = "72"
        '
        'SelectorTamCocina
        '
        Me.SelectorTamCocina.Location = New System.Drawing.Point(4, 87)
        Me.SelectorTamCocina.Maximum = 120
        Me.SelectorTamCocina.Minimum = 65
        Me.SelectorTamCocina.Name = "SelectorTamCocina"
        Me.SelectorTamCocina.Size = New System.Drawing.Size(250, 45)
        Me.SelectorTamCocina.TabIndex = 227
        Me.SelectorTamCocina.Tag = ""
        Me.SelectorTamCocina.Value = 72
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(1, 48)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(213, 36)
        Me.Label69.TabIndex = 226
        Me.Label69.Tag = ""
        Me.Label69.Text = "Tamano letras cocina:"
        '
        'lblEmpleadosTerminal
        '
        Me.lblEmpleadosTerminal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEmpleadosTerminal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblEmpleadosTerminal.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpleadosTerminal.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblEmpleadosTerminal.Location = New System.Drawing.Point(75, 454)
        Me.lblEmpleadosTerminal.Name = "lblEmpleadosTerminal"
        Me.lblEmpleadosTerminal.Size = New System.Drawing.Size(225, 50)
        Me.lblEmpleadosTerminal.TabIndex = 370
        Me.lblEmpleadosTerminal.Text = "Empleados en al Terminal."
        Me.lblEmpleadosTerminal.UseVisualStyleBackColor = True
        '
        'btnEmpleadosTerminal
        '
        Me.btnEmpleadosTerminal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEmpleadosTerminal.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEmpleadosTerminal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmpleadosTerminal.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnEmpleadosTerminal.Image = CType(resources.GetObject("btnEmpleadosTerminal.Image"), System.Drawing.Image)
        Me.btnEmpleadosTerminal.Location = New System.Drawing.Point(9, 454)
        Me.btnEmpleadosTerminal.Name = "btnEmpleadosTerminal"
        Me.btnEmpleadosTerminal.Size = New System.Drawing.Size(67, 50)
        Me.btnEmpleadosTerminal.TabIndex = 369
        Me.btnEmpleadosTerminal.UseVisualStyleBackColor = True
        '
        'lblPermisosPrograma
        '
        Me.lblPermisosPrograma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPermisosPrograma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPermisosPrograma.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPermisosPrograma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPermisosPrograma.Location = New System.Drawing.Point(426, 456)
        Me.lblPermisosPrograma.Name = "lblPermisosPrograma"
        Me.lblPermisosPrograma.Size = New System.Drawing.Size(225, 50)
        Me.lblPermisosPrograma.TabIndex = 355
        Me.lblPermisosPrograma.Text = "Mostrar Permisos del Programa"
        Me.lblPermisosPrograma.UseVisualStyleBackColor = True
        '
        'btnPermisosPrograma
        '
        Me.btnPermisosPrograma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPermisosPrograma.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPermisosPrograma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPermisosPrograma.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPermisosPrograma.Image = CType(resources.GetObject("btnPermisosPrograma.Image"), System.Drawing.Image)
        Me.btnPermisosPrograma.Location = New System.Drawing.Point(360, 456)
        Me.btnPermisosPrograma.Name = "btnPermisosPrograma"
        Me.btnPermisosPrograma.Size = New System.Drawing.Size(67, 50)
        Me.btnPermisosPrograma.TabIndex = 354
        Me.btnPermisosPrograma.UseVisualStyleBackColor = True
        '
        'lblCopiaSeguridad
        '
        Me.lblCopiaSeguridad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCopiaSeguridad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCopiaSeguridad.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopiaSeguridad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCopiaSeguridad.Location = New System.Drawing.Point(772, 407)
        Me.lblCopiaSeguridad.Name = "lblCopiaSeguridad"
        Me.lblCopiaSeguridad.Size = New System.Drawing.Size(225, 50)
        Me.lblCopiaSeguridad.TabIndex = 332
        Me.lblCopiaSeguridad.Text = "Copia de Seguridad"
        Me.lblCopiaSeguridad.UseVisualStyleBackColor = True
        '
        'lblImagenesServidor
        '
        Me.lblImagenesServidor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblImagenesServidor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImagenesServidor.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImagenesServidor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImagenesServidor.Location = New System.Drawing.Point(772, 358)
        Me.lblImagenesServidor.Name = "lblImagenesServidor"
        Me.lblImagenesServidor.Size = New System.Drawing.Size(225, 50)
        Me.lblImagenesServidor.TabIndex = 331
        Me.lblImagenesServidor.Text = "Imagenes Servidor"
        Me.lblImagenesServidor.UseVisualStyleBackColor = True
        '
        'lblSqlServer
        '
        Me.lblSqlServer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSqlServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSqlServer.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqlServer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSqlServer.Location = New System.Drawing.Point(772, 309)
        Me.lblSqlServer.Name = "lblSqlServer"
        Me.lblSqlServer.Size = New System.Drawing.Size(225, 50)
        Me.lblSqlServer.TabIndex = 330
        Me.lblSqlServer.Text = "Configrar SQL Server"
        Me.lblSqlServer.UseVisualStyleBackColor = True
        '
        'lblImportarDatos
        '
        Me.lblImportarDatos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblImportarDatos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImportarDatos.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportarDatos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImportarDatos.Location = New System.Drawing.Point(772, 260)
        Me.lblImportarDatos.Name = "lblImportarDatos"
        Me.lblImportarDatos.Size = New System.Drawing.Size(225, 50)
        Me.lblImportarDatos.TabIndex = 329
        Me.lblImportarDatos.Text = "Importar Datos"
        Me.lblImportarDatos.UseVisualStyleBackColor = True
        '
        'lblCierreAño
        '
        Me.lblCierreAño.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCierreAño.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCierreAño.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCierreAño.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCierreAño.Location = New System.Drawing.Point(772, 211)
        Me.lblCierreAño.Name = "lblCierreAño"
        Me.lblCierreAño.Size = New System.Drawing.Size(225, 50)
        Me.lblCierreAño.TabIndex = 328
        Me.lblCierreAño.Text = "Cerrar Año"
        Me.lblCierreAño.UseVisualStyleBackColor = True
        '
        'lblHorario
        '
        Me.lblHorario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHorario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblHorario.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHorario.Location = New System.Drawing.Point(772, 162)
        Me.lblHorario.Name = "lblHorario"
        Me.lblHorario.Size = New System.Drawing.Size(225, 50)
        Me.lblHorario.TabIndex = 327
        Me.lblHorario.Text = "Horario del Restaurante"
        Me.lblHorario.UseVisualStyleBackColor = True
        '
        'lblAumentoPrecio
        '
        Me.lblAumentoPrecio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAumentoPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAumentoPrecio.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAumentoPrecio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAumentoPrecio.Location = New System.Drawing.Point(772, 113)
        Me.lblAumentoPrecio.Name = "lblAumentoPrecio"
        Me.lblAumentoPrecio.Size = New System.Drawing.Size(225, 50)
        Me.lblAumentoPrecio.TabIndex = 326
        Me.lblAumentoPrecio.Text = "Aumento del Precio"
        Me.lblAumentoPrecio.UseVisualStyleBackColor = True
        '
        'lblIdioma
        '
        Me.lblIdioma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIdioma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblIdioma.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdioma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIdioma.Location = New System.Drawing.Point(75, 356)
        Me.lblIdioma.Name = "lblIdioma"
        Me.lblIdioma.Size = New System.Drawing.Size(225, 50)
        Me.lblIdioma.TabIndex = 325
        Me.lblIdioma.Text = "Idiomas"
        Me.lblIdioma.UseVisualStyleBackColor = True
        '
        'lblDisenoTicket
        '
        Me.lblDisenoTicket.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDisenoTicket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDisenoTicket.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisenoTicket.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDisenoTicket.Location = New System.Drawing.Point(426, 553)
        Me.lblDisenoTicket.Name = "lblDisenoTicket"
        Me.lblDisenoTicket.Size = New System.Drawing.Size(225, 50)
        Me.lblDisenoTicket.TabIndex = 324
        Me.lblDisenoTicket.Text = "Diseño de Ticket"
        Me.lblDisenoTicket.UseVisualStyleBackColor = True
        '
        'lblCajetin
        '
        Me.lblCajetin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCajetin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCajetin.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCajetin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCajetin.Location = New System.Drawing.Point(75, 307)
        Me.lblCajetin.Name = "lblCajetin"
        Me.lblCajetin.Size = New System.Drawing.Size(225, 50)
        Me.lblCajetin.TabIndex = 323
        Me.lblCajetin.Text = "Cajetín electrónico"
        Me.lblCajetin.UseVisualStyleBackColor = True
        '
        'lblImpresoras
        '
        Me.lblImpresoras.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblImpresoras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImpresoras.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImpresoras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImpresoras.Location = New System.Drawing.Point(75, 260)
        Me.lblImpresoras.Name = "lblImpresoras"
        Me.lblImpresoras.Size = New System.Drawing.Size(225, 50)
        Me.lblImpresoras.TabIndex = 322
        Me.lblImpresoras.Text = "Impresoras"
        Me.lblImpresoras.UseVisualStyleBackColor = True
        '
        'lblSalones
        '
        Me.lblSalones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSalones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSalones.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSalones.Location = New System.Drawing.Point(75, 211)
        Me.lblSalones.Name = "lblSalones"
        Me.lblSalones.Size = New System.Drawing.Size(225, 50)
        Me.lblSalones.TabIndex = 321
        Me.lblSalones.Text = "Salones y Mesas"
        Me.lblSalones.UseVisualStyleBackColor = True
        '
        'lblConfRegional
        '
        Me.lblConfRegional.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblConfRegional.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblConfRegional.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfRegional.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblConfRegional.Location = New System.Drawing.Point(75, 162)
        Me.lblConfRegional.Name = "lblConfRegional"
        Me.lblConfRegional.Size = New System.Drawing.Size(225, 50)
        Me.lblConfRegional.TabIndex = 320
        Me.lblConfRegional.Text = "Configuración regional"
        Me.lblConfRegional.UseVisualStyleBackColor = True
        '
        'lblDatosEmpresa
        '
        Me.lblDatosEmpresa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDatosEmpresa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDatosEmpresa.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatosEmpresa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDatosEmpresa.Location = New System.Drawing.Point(75, 113)
        Me.lblDatosEmpresa.Name = "lblDatosEmpresa"
        Me.lblDatosEmpresa.Size = New System.Drawing.Size(225, 50)
        Me.lblDatosEmpresa.TabIndex = 319
        Me.lblDatosEmpresa.Text = "Datos de la Empresa"
        Me.lblDatosEmpresa.UseVisualStyleBackColor = True
        '
        'PanelMelsaRex
        '
        Me.PanelMelsaRex.BackColor = System.Drawing.Color.Transparent
        Me.PanelMelsaRex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMelsaRex.Controls.Add(Me.Label15)
        Me.PanelMelsaRex.Controls.Add(Me.lblNomComercialGS)
        Me.PanelMelsaRex.Controls.Add(Me.Label17)
        Me.PanelMelsaRex.Controls.Add(Me.Label18)
        Me.PanelMelsaRex.Controls.Add(Me.Label19)
        Me.PanelMelsaRex.Location = New System.Drawing.Point(405, 113)
        Me.PanelMelsaRex.Name = "PanelMelsaRex"
        Me.PanelMelsaRex.Size = New System.Drawing.Size(306, 241)
        Me.PanelMelsaRex.TabIndex = 318
        Me.PanelMelsaRex.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(96, 196)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 16)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Gestión Óptima"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomComercialGS
        '
        Me.lblNomComercialGS.BackColor = System.Drawing.Color.Transparent
        Me.lblNomComercialGS.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblNomComercialGS.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomComercialGS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomComercialGS.Location = New System.Drawing.Point(12, 90)
        Me.lblNomComercialGS.Name = "lblNomComercialGS"
        Me.lblNomComercialGS.Size = New System.Drawing.Size(283, 58)
        Me.lblNomComercialGS.TabIndex = 26
        Me.lblNomComercialGS.Text = "MELSAREX"
        Me.lblNomComercialGS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(59, 159)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(189, 16)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Calle Mayor 1, Edificio Central"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(77, 179)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(152, 16)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "00000 Villaejemplo (Spain)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Century Gothic", 39.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(3, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(300, 69)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "G"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnIdioma
        '
        Me.btnIdioma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIdioma.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnIdioma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIdioma.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnIdioma.Image = CType(resources.GetObject("btnIdioma.Image"), System.Drawing.Image)
        Me.btnIdioma.Location = New System.Drawing.Point(9, 356)
        Me.btnIdioma.Name = "btnIdioma"
        Me.btnIdioma.Size = New System.Drawing.Size(67, 50)
        Me.btnIdioma.TabIndex = 316
        Me.btnIdioma.UseVisualStyleBackColor = True
        '
        'PanelTPV
        '
        Me.PanelTPV.BackColor = System.Drawing.Color.Transparent
        Me.PanelTPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTPV.Controls.Add(Me.Label3)
        Me.PanelTPV.Controls.Add(Me.Label1)
        Me.PanelTPV.Controls.Add(Me.Label6)
        Me.PanelTPV.Controls.Add(Me.Label5)
        Me.PanelTPV.Controls.Add(Me.Label4)
        Me.PanelTPV.Location = New System.Drawing.Point(351, 152)
        Me.PanelTPV.Name = "PanelTPV"
        Me.PanelTPV.Size = New System.Drawing.Size(306, 241)
        Me.PanelTPV.TabIndex = 315
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(96, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 16)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Gestión Óptima"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 58)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "MELSAREX"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(59, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(189, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Calle Mayor 1, Edificio Central"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(77, 191)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "00000 Villaejemplo (Spain)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 80.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(16, -19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(273, 130)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "a"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSqlServer
        '
        Me.btnSqlServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSqlServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSqlServer.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.btnSqlServer.Image = CType(resources.GetObject("btnSqlServer.Image"), System.Drawing.Image)
        Me.btnSqlServer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSqlServer.Location = New System.Drawing.Point(706, 309)
        Me.btnSqlServer.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSqlServer.Name = "btnSqlServer"
        Me.btnSqlServer.Size = New System.Drawing.Size(67, 50)
        Me.btnSqlServer.TabIndex = 313
        Me.btnSqlServer.UseVisualStyleBackColor = False
        '
        'SeparacionInferior
        '
        Me.SeparacionInferior.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SeparacionInferior.Controls.Add(Me.BotonAyuda1)
        Me.SeparacionInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionInferior.Controls.Add(Me.cmdAsistenteIA)
        Me.SeparacionInferior.Location = New System.Drawing.Point(0, 663)
        Me.SeparacionInferior.Margin = New System.Windows.Forms.Padding(0)
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.SeparacionInferior.Size = New System.Drawing.Size(1048, 70)
        Me.SeparacionInferior.TabIndex = 312
        '
        'cmdAsistenteIA
        '
        Me.cmdAsistenteIA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAsistenteIA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAsistenteIA.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAsistenteIA.Image = CType(resources.GetObject("cmdAsistenteIA.Image"), System.Drawing.Image)
        Me.cmdAsistenteIA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAsistenteIA.Location = New System.Drawing.Point(878, 5)
        Me.cmdAsistenteIA.Name = "cmdAsistenteIA"
        Me.cmdAsistenteIA.Size = New System.Drawing.Size(118, 55)
        Me.cmdAsistenteIA.TabIndex = 829
        Me.cmdAsistenteIA.Text = "Amigo IA"
        Me.cmdAsistenteIA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAsistenteIA.UseVisualStyleBackColor = False
        Me.cmdAsistenteIA.Visible = False
        '
        'BotonAyuda1
        '
        Me.BotonAyuda1.Location = New System.Drawing.Point(11, 5)
        Me.BotonAyuda1.Margin = New System.Windows.Forms.Padding(6, 4, 6, 4)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Size = New System.Drawing.Size(64, 55)
        Me.BotonAyuda1.TabIndex = 236
        Me.BotonAyuda1.WebAyuda = "http://www.soporte.example/ayuda/configuracion"
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.Location = New System.Drawing.Point(75, 5)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(922, 55)
        Me.bt_salir.TabIndex = 235
        Me.bt_salir.Text = "Salir"
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
        '
        'lblPwdDirector
        '
        Me.lblPwdDirector.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPwdDirector.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPwdDirector.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPwdDirector.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPwdDirector.Location = New System.Drawing.Point(75, 405)
        Me.lblPwdDirector.Name = "lblPwdDirector"
        Me.lblPwdDirector.Size = New System.Drawing.Size(225, 50)
        Me.lblPwdDirector.TabIndex = 304
        Me.lblPwdDirector.Text = "Password de Directivo"
        Me.lblPwdDirector.UseVisualStyleBackColor = True
        '
        'btnPwdDirector
        '
        Me.btnPwdDirector.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPwdDirector.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPwdDirector.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPwdDirector.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPwdDirector.Image = CType(resources.GetObject("btnPwdDirector.Image"), System.Drawing.Image)
        Me.btnPwdDirector.Location = New System.Drawing.Point(9, 405)
        Me.btnPwdDirector.Name = "btnPwdDirector"
        Me.btnPwdDirector.Size = New System.Drawing.Size(67, 50)
        Me.btnPwdDirector.TabIndex = 287
        Me.btnPwdDirector.UseVisualStyleBackColor = True
        '
        'btnImagenesServidor
        '
        Me.btnImagenesServidor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImagenesServidor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnImagenesServidor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImagenesServidor.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnImagenesServidor.Image = CType(resources.GetObject("btnImagenesServidor.Image"), System.Drawing.Image)
        Me.btnImagenesServidor.Location = New System.Drawing.Point(706, 358)
        Me.btnImagenesServidor.Name = "btnImagenesServidor"
        Me.btnImagenesServidor.Size = New System.Drawing.Size(67, 50)
        Me.btnImagenesServidor.TabIndex = 310
        Me.btnImagenesServidor.UseVisualStyleBackColor = True
        '
        'lblPermisosUsuario
        '
        Me.lblPermisosUsuario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPermisosUsuario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPermisosUsuario.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPermisosUsuario.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPermisosUsuario.Location = New System.Drawing.Point(426, 408)
        Me.lblPermisosUsuario.Name = "lblPermisosUsuario"
        Me.lblPermisosUsuario.Size = New System.Drawing.Size(225, 50)
        Me.lblPermisosUsuario.TabIndex = 302
        Me.lblPermisosUsuario.Text = "Permisos de Usuario"
        Me.lblPermisosUsuario.UseVisualStyleBackColor = True
        '
        'btnPermisosUsuario
        '
        Me.btnPermisosUsuario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPermisosUsuario.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPermisosUsuario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPermisosUsuario.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPermisosUsuario.Image = CType(resources.GetObject("btnPermisosUsuario.Image"), System.Drawing.Image)
        Me.btnPermisosUsuario.Location = New System.Drawing.Point(360, 408)
        Me.btnPermisosUsuario.Name = "btnPermisosUsuario"
        Me.btnPermisosUsuario.Size = New System.Drawing.Size(67, 50)
        Me.btnPermisosUsuario.TabIndex = 289
        Me.btnPermisosUsuario.UseVisualStyleBackColor = True
        '
        'lblEnvioInformes
        '
        Me.lblEnvioInformes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEnvioInformes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblEnvioInformes.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnvioInformes.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblEnvioInformes.Location = New System.Drawing.Point(369, 69)
        Me.lblEnvioInformes.Name = "lblEnvioInformes"
        Me.lblEnvioInformes.Size = New System.Drawing.Size(225, 60)
        Me.lblEnvioInformes.TabIndex = 307
        Me.lblEnvioInformes.Text = "Envio de Informes"
        Me.lblEnvioInformes.UseVisualStyleBackColor = True
        Me.lblEnvioInformes.Visible = False
        '
        'lblConexionRed
        '
        Me.lblConexionRed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblConexionRed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblConexionRed.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConexionRed.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblConexionRed.Location = New System.Drawing.Point(364, 130)
        Me.lblConexionRed.Name = "lblConexionRed"
        Me.lblConexionRed.Size = New System.Drawing.Size(225, 60)
        Me.lblConexionRed.TabIndex = 306
        Me.lblConexionRed.Text = "Comprobar Conexión de Red"
        Me.lblConexionRed.UseVisualStyleBackColor = True
        Me.lblConexionRed.Visible = False
        '
        'btnHorario
        '
        Me.btnHorario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHorario.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnHorario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHorario.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnHorario.Image = CType(resources.GetObject("btnHorario.Image"), System.Drawing.Image)
        Me.btnHorario.Location = New System.Drawing.Point(706, 162)
        Me.btnHorario.Name = "btnHorario"
        Me.btnHorario.Size = New System.Drawing.Size(67, 50)
        Me.btnHorario.TabIndex = 290
        Me.btnHorario.UseVisualStyleBackColor = True
        '
        'btnImportarDatos
        '
        Me.btnImportarDatos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImportarDatos.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnImportarDatos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportarDatos.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnImportarDatos.Image = CType(resources.GetObject("btnImportarDatos.Image"), System.Drawing.Image)
        Me.btnImportarDatos.Location = New System.Drawing.Point(706, 260)
        Me.btnImportarDatos.Name = "btnImportarDatos"
        Me.btnImportarDatos.Size = New System.Drawing.Size(67, 50)
        Me.btnImportarDatos.TabIndex = 288
        Me.btnImportarDatos.UseVisualStyleBackColor = True
        '
        'btnDisenoTicket
        '
        Me.btnDisenoTicket.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisenoTicket.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnDisenoTicket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDisenoTicket.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnDisenoTicket.Image = CType(resources.GetObject("btnDisenoTicket.Image"), System.Drawing.Image)
        Me.btnDisenoTicket.Location = New System.Drawing.Point(360, 553)
        Me.btnDisenoTicket.Name = "btnDisenoTicket"
        Me.btnDisenoTicket.Size = New System.Drawing.Size(67, 50)
        Me.btnDisenoTicket.TabIndex = 286
        Me.btnDisenoTicket.UseVisualStyleBackColor = True
        '
        'btnCajetin
        '
        Me.btnCajetin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCajetin.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCajetin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCajetin.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCajetin.Image = CType(resources.GetObject("btnCajetin.Image"), System.Drawing.Image)
        Me.btnCajetin.Location = New System.Drawing.Point(9, 307)
        Me.btnCajetin.Name = "btnCajetin"
        Me.btnCajetin.Size = New System.Drawing.Size(67, 50)
        Me.btnCajetin.TabIndex = 285
        Me.btnCajetin.UseVisualStyleBackColor = True
        '
        'btnImpresoras
        '
        Me.btnImpresoras.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImpresoras.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnImpresoras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImpresoras.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnImpresoras.Image = CType(resources.GetObject("btnImpresoras.Image"), System.Drawing.Image)
        Me.btnImpresoras.Location = New System.Drawing.Point(9, 260)
        Me.btnImpresoras.Name = "btnImpresoras"
        Me.btnImpresoras.Size = New System.Drawing.Size(67, 50)
        Me.btnImpresoras.TabIndex = 284
        Me.btnImpresoras.UseVisualStyleBackColor = True
        '
        'btnCierreAño
        '
        Me.btnCierreAño.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCierreAño.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCierreAño.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCierreAño.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCierreAño.Image = CType(resources.GetObject("btnCierreAño.Image"), System.Drawing.Image)
        Me.btnCierreAño.Location = New System.Drawing.Point(706, 211)
        Me.btnCierreAño.Name = "btnCierreAño"
        Me.btnCierreAño.Size = New System.Drawing.Size(67, 50)
        Me.btnCierreAño.TabIndex = 283
        Me.btnCierreAño.UseVisualStyleBackColor = True
        '
        'btnSalones
        '
        Me.btnSalones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalones.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSalones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalones.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnSalones.Image = CType(resources.GetObject("btnSalones.Image"), System.Drawing.Image)
        Me.btnSalones.Location = New System.Drawing.Point(9, 211)
        Me.btnSalones.Name = "btnSalones"
        Me.btnSalones.Size = New System.Drawing.Size(67, 50)
        Me.btnSalones.TabIndex = 282
        Me.btnSalones.UseVisualStyleBackColor = True
        '
        'bt_envioinforme
        '
        Me.bt_envioinforme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_envioinforme.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_envioinforme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_envioinforme.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.bt_envioinforme.Image = CType(resources.GetObject("bt_envioinforme.Image"), System.Drawing.Image)
        Me.bt_envioinforme.Location = New System.Drawing.Point(303, 69)
        Me.bt_envioinforme.Name = "bt_envioinforme"
        Me.bt_envioinforme.Size = New System.Drawing.Size(67, 60)
        Me.bt_envioinforme.TabIndex = 281
        Me.bt_envioinforme.UseVisualStyleBackColor = True
        Me.bt_envioinforme.Visible = False
        '
        'btnConexionRed
        '
        Me.btnConexionRed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConexionRed.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnConexionRed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConexionRed.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnConexionRed.Image = CType(resources.GetObject("btnConexionRed.Image"), System.Drawing.Image)
        Me.btnConexionRed.Location = New System.Drawing.Point(298, 130)
        Me.btnConexionRed.Name = "btnConexionRed"
        Me.btnConexionRed.Size = New System.Drawing.Size(67, 60)
        Me.btnConexionRed.TabIndex = 280
        Me.btnConexionRed.UseVisualStyleBackColor = True
        Me.btnConexionRed.Visible = False
        '
        'btnAumentoPrecio
        '
        Me.btnAumentoPrecio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAumentoPrecio.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnAumentoPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAumentoPrecio.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnAumentoPrecio.Image = CType(resources.GetObject("btnAumentoPrecio.Image"), System.Drawing.Image)
        Me.btnAumentoPrecio.Location = New System.Drawing.Point(706, 113)
        Me.btnAumentoPrecio.Name = "btnAumentoPrecio"
        Me.btnAumentoPrecio.Size = New System.Drawing.Size(67, 50)
        Me.btnAumentoPrecio.TabIndex = 279
        Me.btnAumentoPrecio.UseVisualStyleBackColor = True
        '
        'btnCopiaSeguridad
        '
        Me.btnCopiaSeguridad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCopiaSeguridad.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCopiaSeguridad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopiaSeguridad.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCopiaSeguridad.Image = CType(resources.GetObject("btnCopiaSeguridad.Image"), System.Drawing.Image)
        Me.btnCopiaSeguridad.Location = New System.Drawing.Point(706, 407)
        Me.btnCopiaSeguridad.Name = "btnCopiaSeguridad"
        Me.btnCopiaSeguridad.Size = New System.Drawing.Size(67, 50)
        Me.btnCopiaSeguridad.TabIndex = 278
        Me.btnCopiaSeguridad.UseVisualStyleBackColor = True
        '
        'btnConfRegional
        '
        Me.btnConfRegional.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfRegional.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnConfRegional.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfRegional.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnConfRegional.Image = CType(resources.GetObject("btnConfRegional.Image"), System.Drawing.Image)
        Me.btnConfRegional.Location = New System.Drawing.Point(9, 162)
        Me.btnConfRegional.Name = "btnConfRegional"
        Me.btnConfRegional.Size = New System.Drawing.Size(67, 50)
        Me.btnConfRegional.TabIndex = 277
        Me.btnConfRegional.UseVisualStyleBackColor = True
        '
        'btnDatosEmpresa
        '
        Me.btnDatosEmpresa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDatosEmpresa.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnDatosEmpresa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDatosEmpresa.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnDatosEmpresa.Image = CType(resources.GetObject("btnDatosEmpresa.Image"), System.Drawing.Image)
        Me.btnDatosEmpresa.Location = New System.Drawing.Point(9, 113)
        Me.btnDatosEmpresa.Name = "btnDatosEmpresa"
        Me.btnDatosEmpresa.Size = New System.Drawing.Size(67, 50)
        Me.btnDatosEmpresa.TabIndex = 276
        Me.btnDatosEmpresa.UseVisualStyleBackColor = True
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Configuración"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SeparacionSuperior.ResumeLayout(False)
        Me.SeparacionSuperior.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFondo.ResumeLayout(False)
        Me.frLetraCocina.ResumeLayout(False)
        Me.frLetraCocina.PerformLayout()
        CType(Me.SelectorTamCocina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMelsaRex.ResumeLayout(False)
        Me.PanelTPV.ResumeLayout(False)
        Me.SeparacionInferior.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmPrincipalSolver
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipalSolver))
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me._components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.cmdAsistenteIA = New System.Windows.Forms.Button()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.fr_menu = New System.Windows.Forms.Panel()
        Me.lblCash = New System.Windows.Forms.Button()
        Me.btnCash = New System.Windows.Forms.Button()
        Me.frLetraCocina = New System.Windows.Forms.Panel()
        Me.btnCocina3 = New System.Windows.Forms.Button()
        Me.btnCocina2 = New System.Windows.Forms.Button()
        Me.btnCocina1 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAceptarLetra = New System.Windows.Forms.Button()
        Me.lblTamLetraCocina = New System.Windows.Forms.Label()
        Me.SelectorTamCocina = New System.Windows.Forms.TrackBar()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.lblCodigoQR = New System.Windows.Forms.Button()
        Me.btnCodigoQR = New System.Windows.Forms.Button()
        Me.lblLetraCocina = New System.Windows.Forms.Button()
        Me.btnLetraCocina = New System.Windows.Forms.Button()
        Me.lblEmpleadosTerminal = New System.Windows.Forms.Button()
        Me.btnEmpleadosTerminal = New System.Windows.Forms.Button()
        Me.lblPermisosPrograma = New System.Windows.Forms.Button()
        Me.btnPermisosPrograma = New System.Windows.Forms.Button()
        Me.lblPwdDirector = New System.Windows.Forms.Button()
        Me.btnPwdDirector = New System.Windows.Forms.Button()
        Me.lblPermisosUsuario = New System.Windows.Forms.Button()
        Me.btnPermisosUsuario = New System.Windows.Forms.Button()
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
        Me.btnIdioma = New System.Windows.Forms.Button()
        Me.btnSqlServer = New System.Windows.Forms.Button()
        Me.btnImagenesServidor = New System.Windows.Forms.Button()
        Me.btnHorario = New System.Windows.Forms.Button()
        Me.btnImportarDatos = New System.Windows.Forms.Button()
        Me.btnDisenoTicket = New System.Windows.Forms.Button()
        Me.btnCajetin = New System.Windows.Forms.Button()
        Me.btnImpresoras = New System.Windows.Forms.Button()
        Me.btnCierreAño = New System.Windows.Forms.Button()
        Me.btnSalones = New System.Windows.Forms.Button()
        Me.btnAumentoPrecio = New System.Windows.Forms.Button()
        Me.btnCopiaSeguridad = New System.Windows.Forms.Button()
        Me.btnConfRegional = New System.Windows.Forms.Button()
        Me.btnDatosEmpresa = New System.Windows.Forms.Button()
        Me.lblOtros = New System.Windows.Forms.Button()
        Me.btnOtros = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_Telefonos = New System.Windows.Forms.Label()
        Me.fr_SeparacionH3 = New System.Windows.Forms.Panel()
        Me.fr_SeparacionV = New System.Windows.Forms.Panel()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.LocucionVoz1 = New LocucionVoz.LocucionVoz()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.frHijo.SuspendLayout()
        Me.fr_menu.SuspendLayout()
        Me.frLetraCocina.SuspendLayout()
        CType(Me.SelectorTamCocina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_cabecera.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(105, 20)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(198, 29)
        Me.lblTitulo.TabIndex = 14
        Me.lblTitulo.Text = "Configuración"
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.frHijo.Controls.Add(Me.BotonAyuda1)
        Me.frHijo.Controls.Add(Me.fr_menu)
        Me.frHijo.Controls.Add(Me.cmd_Salir)
        Me.frHijo.Controls.Add(Me.Panel2)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH3)
        Me.frHijo.Controls.Add(Me.fr_SeparacionV)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.cmdAsistenteIA)
        Me.frHijo.Location = New System.Drawing.Point(0, 68)
        Me.frHijo.Name = "frHijo"
        Me.frHijo.Size = New System.Drawing.Size(1017, 673)
        Me.frHijo.TabIndex = 5
        '
        'cmdAsistenteIA
        '
        Me.cmdAsistenteIA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAsistenteIA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAsistenteIA.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAsistenteIA.Image = CType(resources.GetObject("cmdAsistenteIA.Image"), System.Drawing.Image)
        Me.cmdAsistenteIA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAsistenteIA.Location = New System.Drawing.Point(860, 599)
        Me.cmdAsistenteIA.Name = "cmdAsistenteIA"
        Me.cmdAsistenteIA.Size = New System.Drawing.Size(118, 60)
        Me.cmdAsistenteIA.TabIndex = 829
        Me.cmdAsistenteIA.Text = "Asistente IA"
        Me.cmdAsistenteIA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAsistenteIA.UseVisualStyleBackColor = False
        Me.cmdAsistenteIA.Visible = False
        '
        'BotonAyuda1
        '
        Me.BotonAyuda1.Location = New System.Drawing.Point(356, 599)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Size = New System.Drawing.Size(67, 60)
        Me.BotonAyuda1.TabIndex = 13
        Me.BotonAyuda1.WebAyuda = "https://ayuda.example/programas/configuracion"
        '
        'fr_menu
        '
        Me.fr_menu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.fr_menu.Controls.Add(Me.lblCash)
        Me.fr_menu.Controls.Add(Me.btnCash)
        Me.fr_menu.Controls.Add(Me.frLetraCocina)
        Me.fr_menu.Controls.Add(Me.lblCodigoQR)
        Me.fr_menu.Controls.Add(Me.btnCodigoQR)
        Me.fr_menu.Controls.Add(Me.lblLetraCocina)
        Me.fr_menu.Controls.Add(Me.btnLetraCocina)
        Me.fr_menu.Controls.Add(Me.lblEmpleadosTerminal)
        Me.fr_menu.Controls.Add(Me.btnEmpleadosTerminal)
        Me.fr_menu.Controls.Add(Me.lblPermisosPrograma)
        Me.fr_menu.Controls.Add(Me.btnPermisosPrograma)
        Me.fr_menu.Controls.Add(Me.lblPwdDirector)
        Me.fr_menu.Controls.Add(Me.btnPwdDirector)
        Me.fr_menu.Controls.Add(Me.lblPermisosUsuario)
        Me.fr_menu.Controls.Add(Me.btnPermisosUsuario)
        Me.fr_menu.Controls.Add(Me.lblCopiaSeguridad)
        Me.fr_menu.Controls.Add(Me.lblImagenesServidor)
        Me.fr_menu.Controls.Add(Me.lblSqlServer)
        Me.fr_menu.Controls.Add(Me.lblImportarDatos)
        Me.fr_menu.Controls.Add(Me.lblCierreAño)
        Me.fr_menu.Controls.Add(Me.lblHorario)
        Me.fr_menu.Controls.Add(Me.lblAumentoPrecio)
        Me.fr_menu.Controls.Add(Me.lblIdioma)
        Me.fr_menu.Controls.Add(Me.lblDisenoTicket)
        Me.fr_menu.Controls.Add(Me.lblCajetin)
        Me.fr_menu.Controls.Add(Me.lblImpresoras)
        Me.fr_menu.Controls.Add(Me.lblSalones)
        Me.fr_menu.Controls.Add(Me.lblConfRegional)
        Me.fr_menu.Controls.Add(Me.lblDatosEmpresa)
        Me.fr_menu.Controls.Add(Me.btnIdioma)
        Me.fr_menu.Controls.Add(Me.btnSqlServer)
        Me.fr_menu.Controls.Add(Me.btnImagenesServidor)
        Me.fr_menu.Controls.Add(Me.btnHorario)
        Me.fr_menu.Controls.Add(Me.btnImportarDatos)
        Me.fr_menu.Controls.Add(Me.btnDisenoTicket)
        Me.fr_menu.Controls.Add(Me.btnCajetin)
        Me.fr_menu.Controls.Add(Me.btnImpresoras)
        Me.fr_menu.Controls.Add(Me.btnCierreAño)
        Me.fr_menu.Controls.Add(Me.btnSalones)
        Me.fr_menu.Controls.Add(Me.btnAumentoPrecio)
        Me.fr_menu.Controls.Add(Me.btnCopiaSeguridad)
        Me.fr_menu.Controls.Add(Me.btnConfRegional)
        Me.fr_menu.Controls.Add(Me.btnDatosEmpresa)
        Me.fr_menu.Controls.Add(Me.lblOtros)
        Me.fr_menu.Controls.Add(Me.btnOtros)
        Me.fr_menu.Location = New System.Drawing.Point(306, 1)
        Me.fr_menu.Name = "fr_menu"
        Me.fr_menu.Size = New System.Drawing.Size(710, 598)
        Me.fr_menu.TabIndex = 12
        '
        'lblCash
        '
        Me.lblCash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCash.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCash.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCash.Location = New System.Drawing.Point(116, 542)
        Me.lblCash.Name = "lblCash"
        Me.lblCash.Size = New System.Drawing.Size(225, 50)
        Me.lblCash.TabIndex = 382
        Me.lblCash.Text = "Gaveta dinero"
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
        Me.btnCash.Location = New System.Drawing.Point(50, 542)
        Me.btnCash.Name = "btnCash"
        Me.btnCash.Size = New System.Drawing.Size(67, 50)
        Me.btnCash.TabIndex = 381
        Me.btnCash.UseVisualStyleBackColor = True
        Me.btnCash.Visible = False
        '
        'frLetraCocina
        '
        Me.frLetraCocina.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.frLetraCocina.Controls.Add(Me.btnCocina3)
        Me.frLetraCocina.Controls.Add(Me.btnCocina2)
        Me.frLetraCocina.Controls.Add(Me.btnCocina1)
        Me.frLetraCocina.Controls.Add(Me.Label13)
        Me.frLetraCocina.Controls.Add(Me.Label1)
        Me.frLetraCocina.Controls.Add(Me.btnAceptarLetra)
        Me.frLetraCocina.Controls.Add(Me.lblTamLetraCocina)
        Me.frLetraCocina.Controls.Add(Me.SelectorTamCocina)
        Me.frLetraCocina.Controls.Add(Me.Label69)
        Me.frLetraCocina.Location = New System.Drawing.Point(381, 447)
        Me.frLetraCocina.Name = "frLetraCocina"
        Me.frLetraCocina.Size = New System.Drawing.Size(290, 145)
        Me.frLetraCocina.TabIndex = 369
        Me.frLetraCocina.Visible = False
        '
        'btnCocina3
        '
        Me.btnCocina3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCocina3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCocina3.Location = New System.Drawing.Point(257, 5)
        Me.btnCocina3.Name = "btnCocina3"
        Me.btnCocina3.Size = New System.Drawing.Size(27, 23)
        Me.btnCocina3.TabIndex = 382
        Me.btnCocina3.Tag = "3"
        Me.btnCocina3.Text = "3"
        Me.btnCocina3.UseVisualStyleBackColor = True
        '
        'btnCocina2
        '
        Me.btnCocina2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCocina2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCocina2.Location = New System.Drawing.Point(231, 5)
        Me.btnCocina2.Name = "btnCocina2"
        Me.btnCocina2.Size = New System.Drawing.Size(27, 23)
        Me.btnCocina2.TabIndex = 381
        Me.btnCocina2.Tag = "2"
        Me.btnCocina2.Text = "2"
        Me.btnCocina2.UseVisualStyleBackColor = True
        '
        'btnCocina1
        '
        Me.btnCocina1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCocina1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCocina1.Location = New System.Drawing.Point(205, 5)
        Me.btnCocina1.Name = "btnCocina1"
        Me.btnCocina1.Size = New System.Drawing.Size(27, 23)
        Me.btnCocina1.TabIndex = 380
        Me.btnCocina1.Tag = "1"
        Me.btnCocina1.Text = "1"
        Me.btnCocina1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(196, 32)
        Me.Label13.TabIndex = 379
        Me.Label13.Text = "Nº Copias Cocina:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(3, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(243, 28)
        Me.Label1.TabIndex = 373
        Me.Label1.Tag = "14"
        Me.Label1.Text = "Formato predeterminado  seria el panel 72, Haga click en (V) cuando corresponda"
        '
        'btnAceptarLetra
        '
        Me.btnAceptarLetra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAceptarLetra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptarLetra.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptarLetra.Image = CType(resources.GetObject("btnAceptarLetra.Image"), System.Drawing.Image)
        Me.btnAceptarLetra.Location = New System.Drawing.Point(252, 86)
        Me.btnAceptarLetra.Name = "btnAceptarLetra"
        Me.btnAceptarLetra.Size = New System.Drawing.Size(36, 30)
        Me.btnAceptarLetra.TabIndex = 372
        Me.btnAceptarLetra.UseVisualStyleBackColor = True
        '
        'lblTamLetraCocina
        '
        Me.lblTamLetraCocina.Font = New System.Drawing.Font("Verdana", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTamLetraCocina.ForeColor = System.Drawing.Color.Maroon
        Me.lblTamLetraCocina.Location = New System.Drawing.Point(220, 45)
        Me.lblTamLetraCocina.Name = "lblTamLetraCocina"
        Me.lblTamLetraCocina.Size = New System.Drawing.Size(79, 42)
        Me.lblTamLetraCocina.TabIndex = 228
        Me.lblTamLetraCocina.Tag = ""
        Me.lblTamLetraCocina.Text = "48"
        '
        'SelectorTamCocina
        '
        Me.SelectorTamCocina.Location = New System.Drawing.Point(4, 86)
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
        Me.Label69.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(1, 47)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(213, 36)
        Me.Label69.TabIndex = 226
        Me.Label69.Tag = ""
        Me.Label69.Text = "Seleccione tamaño de letra para la comanda (cocina):"
        '
        'lblCodigoQR
        '
        Me.lblCodigoQR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCodigoQR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCodigoQR.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoQR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCodigoQR.Location = New System.Drawing.Point(116, 495)
        Me.lblCodigoQR.Name = "lblCodigoQR"
        Me.lblCodigoQR.Size = New System.Drawing.Size(225, 50)
        Me.lblCodigoQR.TabIndex = 373
        Me.lblCodigoQR.Text = "Carta QR"
        Me.lblCodigoQR.UseVisualStyleBackColor = True
        '
        'btnCodigoQR
        '
        Me.btnCodigoQR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCodigoQR.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCodigoQR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCodigoQR.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCodigoQR.Image = CType(resources.GetObject("btnCodigoQR.Image"), System.Drawing.Image)
        Me.btnCodigoQR.Location = New System.Drawing.Point(50, 495)
        Me.btnCodigoQR.Name = "btnCodigoQR"
        Me.btnCodigoQR.Size = New System.Drawing.Size(67, 50)
        Me.btnCodigoQR.TabIndex = 372
        Me.btnCodigoQR.UseVisualStyleBackColor = True
        '
        'lblLetraCocina
        '
        Me.lblLetraCocina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLetraCocina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblLetraCocina.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLetraCocina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLetraCocina.Location = New System.Drawing.Point(116, 446)
        Me.lblLetraCocina.Name = "lblLetraCocina"
        Me.lblLetraCocina.Size = New System.Drawing.Size(225, 50)
        Me.lblLetraCocina.TabIndex = 371
        Me.lblLetraCocina.Text = "Letra Cocina"
        Me.lblLetraCocina.UseVisualStyleBackColor = True
        '
        'btnLetraCocina
        '
        Me.btnLetraCocina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLetraCocina.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnLetraCocina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLetraCocina.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnLetraCocina.Image = CType(resources.GetObject("btnLetraCocina.Image"), System.Drawing.Image)
        Me.btnLetraCocina.Location = New System.Drawing.Point(50, 446)
        Me.btnLetraCocina.Name = "btnLetraCocina"
        Me.btnLetraCocina.Size = New System.Drawing.Size(67, 50)
        Me.btnLetraCocina.TabIndex = 370
        Me.btnLetraCocina.UseVisualStyleBackColor = True
        '
        'lblEmpleadosTerminal
        '
        Me.lblEmpleadosTerminal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEmpleadosTerminal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblEmpleadosTerminal.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpleadosTerminal.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblEmpleadosTerminal.Location = New System.Drawing.Point(447, 398)
        Me.lblEmpleadosTerminal.Name = "lblEmpleadosTerminal"
        Me.lblEmpleadosTerminal.Size = New System.Drawing.Size(225, 50)
        Me.lblEmpleadosTerminal.TabIndex = 368
        Me.lblEmpleadosTerminal.Text = "Empleados terminal"
        Me.lblEmpleadosTerminal.UseVisualStyleBackColor = True
        '
        'btnEmpleadosTerminal
        '
        Me.btnEmpleadosTerminal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEmpleadosTerminal.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEmpleadosTerminal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmpleadosTerminal.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnEmpleadosTerminal.Image = CType(resources.GetObject("btnEmpleadosTerminal.Image"), System.Drawing.Image)
        Me.btnEmpleadosTerminal.Location = New System.Drawing.Point(381, 398)
        Me.btnEmpleadosTerminal.Name = "btnEmpleadosTerminal"
        Me.btnEmpleadosTerminal.Size = New System.Drawing.Size(67, 50)
        Me.btnEmpleadosTerminal.TabIndex = 367
        Me.btnEmpleadosTerminal.UseVisualStyleBackColor = True
        '
        'lblPermisosPrograma
        '
        Me.lblPermisosPrograma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPermisosPrograma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPermisosPrograma.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPermisosPrograma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPermisosPrograma.Location = New System.Drawing.Point(447, 349)
        Me.lblPermisosPrograma.Name = "lblPermisosPrograma"
        Me.lblPermisosPrograma.Size = New System.Drawing.Size(225, 50)
        Me.lblPermisosPrograma.TabIndex = 366
        Me.lblPermisosPrograma.Text = "Permisos Programa"
        Me.lblPermisosPrograma.UseVisualStyleBackColor = True
        '
        'btnPermisosPrograma
        '
        Me.btnPermisosPrograma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPermisosPrograma.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPermisosPrograma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPermisosPrograma.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPermisosPrograma.Image = CType(resources.GetObject("btnPermisosPrograma.Image"), System.Drawing.Image)
        Me.btnPermisosPrograma.Location = New System.Drawing.Point(381, 349)
        Me.btnPermisosPrograma.Name = "btnPermisosPrograma"
        Me.btnPermisosPrograma.Size = New System.Drawing.Size(67, 50)
        Me.btnPermisosPrograma.TabIndex = 365
        Me.btnPermisosPrograma.UseVisualStyleBackColor = True
        '
        'lblPwdDirector
        '
        Me.lblPwdDirector.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPwdDirector.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPwdDirector.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPwdDirector.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPwdDirector.Location = New System.Drawing.Point(116, 349)
        Me.lblPwdDirector.Name = "lblPwdDirector"
        Me.lblPwdDirector.Size = New System.Drawing.Size(225, 50)
        Me.lblPwdDirector.TabIndex = 364
        Me.lblPwdDirector.Text = "Pwd Director"
        Me.lblPwdDirector.UseVisualStyleBackColor = True
        '
        'btnPwdDirector
        '
        Me.btnPwdDirector.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPwdDirector.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPwdDirector.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPwdDirector.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPwdDirector.Image = CType(resources.GetObject("btnPwdDirector.Image"), System.Drawing.Image)
        Me.btnPwdDirector.Location = New System.Drawing.Point(50, 349)
        Me.btnPwdDirector.Name = "btnPwdDirector"
        Me.btnPwdDirector.Size = New System.Drawing.Size(67, 50)
        Me.btnPwdDirector.TabIndex = 361
        Me.btnPwdDirector.UseVisualStyleBackColor = True
        '
        'lblPermisosUsuario
        '
        Me.lblPermisosUsuario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPermisosUsuario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPermisosUsuario.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPermisosUsuario.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPermisosUsuario.Location = New System.Drawing.Point(116, 398)
        Me.lblPermisosUsuario.Name = "lblPermisosUsuario"
        Me.lblPermisosUsuario.Size = New System.Drawing.Size(225, 50)
        Me.lblPermisosUsuario.TabIndex = 363
        Me.lblPermisosUsuario.Text = "Permisos Usuario"
        Me.lblPermisosUsuario.UseVisualStyleBackColor = True
        '
        'btnPermisosUsuario
        '
        Me.btnPermisosUsuario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPermisosUsuario.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPermisosUsuario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPermisosUsuario.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPermisosUsuario.Image = CType(resources.GetObject("btnPermisosUsuario.Image"), System.Drawing.Image)
        Me.btnPermisosUsuario.Location = New System.Drawing.Point(50, 398)
        Me.btnPermisosUsuario.Name = "btnPermisosUsuario"
        Me.btnPermisosUsuario.Size = New System.Drawing.Size(67, 50)
        Me.btnPermisosUsuario.TabIndex = 362
        Me.btnPermisosUsuario.UseVisualStyleBackColor = True
        '
        'lblCopiaSeguridad
        '
        Me.lblCopiaSeguridad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCopiaSeguridad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCopiaSeguridad.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopiaSeguridad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCopiaSeguridad.Location = New System.Drawing.Point(447, 300)
        Me.lblCopiaSeguridad.Name = "lblCopiaSeguridad"
        Me.lblCopiaSeguridad.Size = New System.Drawing.Size(225, 50)
        Me.lblCopiaSeguridad.TabIndex = 360
        Me.lblCopiaSeguridad.Text = "Copia de seguridad"
        Me.lblCopiaSeguridad.UseVisualStyleBackColor = True
        '
        'lblImagenesServidor
        '
        Me.lblImagenesServidor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblImagenesServidor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImagenesServidor.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImagenesServidor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImagenesServidor.Location = New System.Drawing.Point(447, 251)
        Me.lblImagenesServidor.Name = "lblImagenesServidor"
        Me.lblImagenesServidor.Size = New System.Drawing.Size(225, 50)
        Me.lblImagenesServidor.TabIndex = 359
        Me.lblImagenesServidor.Text = "Imágenes en servidor"
        Me.lblImagenesServidor.UseVisualStyleBackColor = True
        '
        'lblSqlServer
        '
        Me.lblSqlServer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSqlServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSqlServer.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqlServer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSqlServer.Location = New System.Drawing.Point(447, 202)
        Me.lblSqlServer.Name = "lblSqlServer"
        Me.lblSqlServer.Size = New System.Drawing.Size(225, 50)
        Me.lblSqlServer.TabIndex = 358
        Me.lblSqlServer.Text = "Sql Server"
        Me.lblSqlServer.UseVisualStyleBackColor = True
        '
        'lblImportarDatos
        '
        Me.lblImportarDatos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblImportarDatos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImportarDatos.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportarDatos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImportarDatos.Location = New System.Drawing.Point(447, 153)
        Me.lblImportarDatos.Name = "lblImportarDatos"
        Me.lblImportarDatos.Size = New System.Drawing.Size(225, 50)
        Me.lblImportarDatos.TabIndex = 357
        Me.lblImportarDatos.Text = "Importar Datos"
        Me.lblImportarDatos.UseVisualStyleBackColor = True
        '
        'lblCierreAño
        '
        Me.lblCierreAño.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCierreAño.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCierreAño.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCierreAño.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCierreAño.Location = New System.Drawing.Point(447, 104)
        Me.lblCierreAño.Name = "lblCierreAño"
        Me.lblCierreAño.Size = New System.Drawing.Size(225, 50)
        Me.lblCierreAño.TabIndex = 356
        Me.lblCierreAño.Text = "Cierre de Año"
        Me.lblCierreAño.UseVisualStyleBackColor = True
        '
        'lblHorario
        '
        Me.lblHorario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHorario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblHorario.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHorario.Location = New System.Drawing.Point(447, 55)
        Me.lblHorario.Name = "lblHorario"
        Me.lblHorario.Size = New System.Drawing.Size(225, 50)
        Me.lblHorario.TabIndex = 355
        Me.lblHorario.Text = "Horario"
        Me.lblHorario.UseVisualStyleBackColor = True
        '
        'lblAumentoPrecio
        '
        Me.lblAumentoPrecio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAumentoPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAumentoPrecio.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAumentoPrecio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAumentoPrecio.Location = New System.Drawing.Point(447, 6)
        Me.lblAumentoPrecio.Name = "lblAumentoPrecio"
        Me.lblAumentoPrecio.Size = New System.Drawing.Size(225, 50)
        Me.lblAumentoPrecio.TabIndex = 354
        Me.lblAumentoPrecio.Text = "% Aumento Precio"
        Me.lblAumentoPrecio.UseVisualStyleBackColor = True
        '
        'lblIdioma
        '
        Me.lblIdioma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIdioma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblIdioma.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdioma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIdioma.Location = New System.Drawing.Point(116, 300)
        Me.lblIdioma.Name = "lblIdioma"
        Me.lblIdioma.Size = New System.Drawing.Size(225, 50)
        Me.lblIdioma.TabIndex = 353
        Me.lblIdioma.Text = "Idioma"
        Me.lblIdioma.UseVisualStyleBackColor = True
        '
        'lblDisenoTicket
        '
        Me.lblDisenoTicket.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDisenoTicket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDisenoTicket.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisenoTicket.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDisenoTicket.Location = New System.Drawing.Point(116, 251)
        Me.lblDisenoTicket.Name = "lblDisenoTicket"
        Me.lblDisenoTicket.Size = New System.Drawing.Size(225, 50)
        Me.lblDisenoTicket.TabIndex = 352
        Me.lblDisenoTicket.Text = "Diseño de Ticket"
        Me.lblDisenoTicket.UseVisualStyleBackColor = True
        '
        'lblCajetin
        '
        Me.lblCajetin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCajetin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCajetin.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCajetin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCajetin.Location = New System.Drawing.Point(116, 202)
        Me.lblCajetin.Name = "lblCajetin"
        Me.lblCajetin.Size = New System.Drawing.Size(225, 50)
        Me.lblCajetin.TabIndex = 351
        Me.lblCajetin.Text = "Cajetín"
        Me.lblCajetin.UseVisualStyleBackColor = True
        '
        'lblImpresoras
        '
        Me.lblImpresoras.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblImpresoras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImpresoras.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImpresoras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImpresoras.Location = New System.Drawing.Point(116, 153)
        Me.lblImpresoras.Name = "lblImpresoras"
        Me.lblImpresoras.Size = New System.Drawing.Size(225, 50)
        Me.lblImpresoras.TabIndex = 350
        Me.lblImpresoras.Text = "Impresoras"
        Me.lblImpresoras.UseVisualStyleBackColor = True
        '
        'lblSalones
        '
        Me.lblSalones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSalones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSalones.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSalones.Location = New System.Drawing.Point(116, 104)
        Me.lblSalones.Name = "lblSalones"
        Me.lblSalones.Size = New System.Drawing.Size(225, 50)
        Me.lblSalones.TabIndex = 349
        Me.lblSalones.Text = "Salones"
        Me.lblSalones.UseVisualStyleBackColor = True
        '
        'lblConfRegional
        '
        Me.lblConfRegional.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblConfRegional.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblConfRegional.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfRegional.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblConfRegional.Location = New System.Drawing.Point(116, 55)
        Me.lblConfRegional.Name = "lblConfRegional"
        Me.lblConfRegional.Size = New System.Drawing.Size(225, 50)
        Me.lblConfRegional.TabIndex = 348
        Me.lblConfRegional.Text = "Configuración Regional"
        Me.lblConfRegional.UseVisualStyleBackColor = True
        '
        'lblDatosEmpresa
        '
        Me.lblDatosEmpresa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDatosEmpresa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDatosEmpresa.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatosEmpresa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDatosEmpresa.Location = New System.Drawing.Point(116, 6)
        Me.lblDatosEmpresa.Name = "lblDatosEmpresa"
        Me.lblDatosEmpresa.Size = New System.Drawing.Size(225, 50)
        Me.lblDatosEmpresa.TabIndex = 347
        Me.lblDatosEmpresa.Text = "Datos Empresa"
        Me.lblDatosEmpresa.UseVisualStyleBackColor = True
        '
        'btnIdioma
        '
        Me.btnIdioma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIdioma.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnIdioma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIdioma.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnIdioma.Image = CType(resources.GetObject("btnIdioma.Image"), System.Drawing.Image)
        Me.btnIdioma.Location = New System.Drawing.Point(50, 300)
        Me.btnIdioma.Name = "btnIdioma"
        Me.btnIdioma.Size = New System.Drawing.Size(67, 50)
        Me.btnIdioma.TabIndex = 346
        Me.btnIdioma.UseVisualStyleBackColor = True
        '
        'btnSqlServer
        '
        Me.btnSqlServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSqlServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSqlServer.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnSqlServer.Image = CType(resources.GetObject("btnSqlServer.Image"), System.Drawing.Image)
        Me.btnSqlServer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSqlServer.Location = New System.Drawing.Point(381, 202)
        Me.btnSqlServer.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSqlServer.Name = "btnSqlServer"
        Me.btnSqlServer.Size = New System.Drawing.Size(67, 50)
        Me.btnSqlServer.TabIndex = 345
        Me.btnSqlServer.UseVisualStyleBackColor = False
        '
        'btnImagenesServidor
        '
        Me.btnImagenesServidor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImagenesServidor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnImagenesServidor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImagenesServidor.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnImagenesServidor.Image = CType(resources.GetObject("btnImagenesServidor.Image"), System.Drawing.Image)
        Me.btnImagenesServidor.Location = New System.Drawing.Point(381, 251)
        Me.btnImagenesServidor.Name = "btnImagenesServidor"
        Me.btnImagenesServidor.Size = New System.Drawing.Size(67, 50)
        Me.btnImagenesServidor.TabIndex = 344
        Me.btnImagenesServidor.UseVisualStyleBackColor = True
        '
        'btnHorario
        '
        Me.btnHorario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHorario.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnHorario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHorario.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnHorario.Image = CType(resources.GetObject("btnHorario.Image"), System.Drawing.Image)
        Me.btnHorario.Location = New System.Drawing.Point(381, 55)
        Me.btnHorario.Name = "btnHorario"
        Me.btnHorario.Size = New System.Drawing.Size(67, 50)
        Me.btnHorario.TabIndex = 343
        Me.btnHorario.UseVisualStyleBackColor = True
        '
        'btnImportarDatos
        '
        Me.btnImportarDatos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImportarDatos.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnImportarDatos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportarDatos.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnImportarDatos.Image = CType(resources.GetObject("btnImportarDatos.Image"), System.Drawing.Image)
        Me.btnImportarDatos.Location = New System.Drawing.Point(381, 153)
        Me.btnImportarDatos.Name = "btnImportarDatos"
        Me.btnImportarDatos.Size = New System.Drawing.Size(67, 50)
        Me.btnImportarDatos.TabIndex = 342
        Me.btnImportarDatos.UseVisualStyleBackColor = True
        '
        'btnDisenoTicket
        '
        Me.btnDisenoTicket.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisenoTicket.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnDisenoTicket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDisenoTicket.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnDisenoTicket.Image = CType(resources.GetObject("btnDisenoTicket.Image"), System.Drawing.Image)
        Me.btnDisenoTicket.Location = New System.Drawing.Point(50, 251)
        Me.btnDisenoTicket.Name = "btnDisenoTicket"
        Me.btnDisenoTicket.Size = New System.Drawing.Size(67, 50)
        Me.btnDisenoTicket.TabIndex = 341
        Me.btnDisenoTicket.UseVisualStyleBackColor = True
        '
        'btnCajetin
        '
        Me.btnCajetin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCajetin.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCajetin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCajetin.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCajetin.Image = CType(resources.GetObject("btnCajetin.Image"), System.Drawing.Image)
        Me.btnCajetin.Location = New System.Drawing.Point(50, 202)
        Me.btnCajetin.Name = "btnCajetin"
        Me.btnCajetin.Size = New System.Drawing.Size(67, 50)
        Me.btnCajetin.TabIndex = 340
        Me.btnCajetin.UseVisualStyleBackColor = True
        '
        'btnImpresoras
        '
        Me.btnImpresoras.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImpresoras.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnImpresoras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImpresoras.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnImpresoras.Image = CType(resources.GetObject("btnImpresoras.Image"), System.Drawing.Image)
        Me.btnImpresoras.Location = New System.Drawing.Point(50, 153)
        Me.btnImpresoras.Name = "btnImpresoras"
        Me.btnImpresoras.Size = New System.Drawing.Size(67, 50)
        Me.btnImpresoras.TabIndex = 339
        Me.btnImpresoras.UseVisualStyleBackColor = True
        '
        'btnCierreAño
        '
        Me.btnCierreAño.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCierreAño.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCierreAño.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCierreAño.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCierreAño.Image = CType(resources.GetObject("btnCierreAño.Image"), System.Drawing.Image)
        Me.btnCierreAño.Location = New System.Drawing.Point(381, 104)
        Me.btnCierreAño.Name = "btnCierreAño"
        Me.btnCierreAño.Size = New System.Drawing.Size(67, 50)
        Me.btnCierreAño.TabIndex = 338
        Me.btnCierreAño.UseVisualStyleBackColor = True
        '
        'btnSalones
        '
        Me.btnSalones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalones.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSalones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalones.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnSalones.Image = CType(resources.GetObject("btnSalones.Image"), System.Drawing.Image)
        Me.btnSalones.Location = New System.Drawing.Point(50, 104)
        Me.btnSalones.Name = "btnSalones"
        Me.btnSalones.Size = New System.Drawing.Size(67, 50)
        Me.btnSalones.TabIndex = 337
        Me.btnSalones.UseVisualStyleBackColor = True
        '
        'btnAumentoPrecio
        '
        Me.btnAumentoPrecio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAumentoPrecio.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnAumentoPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAumentoPrecio.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnAumentoPrecio.Image = CType(resources.GetObject("btnAumentoPrecio.Image"), System.Drawing.Image)
        Me.btnAumentoPrecio.Location = New System.Drawing.Point(381, 6)
        Me.btnAumentoPrecio.Name = "btnAumentoPrecio"
        Me.btnAumentoPrecio.Size = New System.Drawing.Size(67, 50)
        Me.btnAumentoPrecio.TabIndex = 336
        Me.btnAumentoPrecio.UseVisualStyleBackColor = True
        '
        'btnCopiaSeguridad
        '
        Me.btnCopiaSeguridad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCopiaSeguridad.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCopiaSeguridad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopiaSeguridad.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCopiaSeguridad.Image = CType(resources.GetObject("btnCopiaSeguridad.Image"), System.Drawing.Image)
        Me.btnCopiaSeguridad.Location = New System.Drawing.Point(381, 300)
        Me.btnCopiaSeguridad.Name = "btnCopiaSeguridad"
        Me.btnCopiaSeguridad.Size = New System.Drawing.Size(67, 50)
        Me.btnCopiaSeguridad.TabIndex = 335
        Me.btnCopiaSeguridad.UseVisualStyleBackColor = True
        '
        'btnConfRegional
        '
        Me.btnConfRegional.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfRegional.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnConfRegional.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfRegional.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnConfRegional.Image = CType(resources.GetObject("btnConfRegional.Image"), System.Drawing.Image)
        Me.btnConfRegional.Location = New System.Drawing.Point(50, 55)
        Me.btnConfRegional.Name = "btnConfRegional"
        Me.btnConfRegional.Size = New System.Drawing.Size(67, 50)
        Me.btnConfRegional.TabIndex = 334
        Me.btnConfRegional.UseVisualStyleBackColor = True
        '
        'btnDatosEmpresa
        '
        Me.btnDatosEmpresa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDatosEmpresa.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnDatosEmpresa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDatosEmpresa.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnDatosEmpresa.Image = CType(resources.GetObject("btnDatosEmpresa.Image"), System.Drawing.Image)
        Me.btnDatosEmpresa.Location = New System.Drawing.Point(50, 6)
        Me.btnDatosEmpresa.Name = "btnDatosEmpresa"
        Me.btnDatosEmpresa.Size = New System.Drawing.Size(67, 50)
        Me.btnDatosEmpresa.TabIndex = 333
        Me.btnDatosEmpresa.UseVisualStyleBackColor = True
        '
        'lblOtros
        '
        Me.lblOtros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOtros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblOtros.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtros.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblOtros.Location = New System.Drawing.Point(447, 447)
        Me.lblOtros.Name = "lblOtros"
        Me.lblOtros.Size = New System.Drawing.Size(225, 50)
        Me.lblOtros.TabIndex = 380
        Me.lblOtros.Text = "Otras Configuraciones"
        Me.lblOtros.UseVisualStyleBackColor = True
        '
        'btnOtros
        '
        Me.btnOtros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOtros.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnOtros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOtros.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnOtros.Image = CType(resources.GetObject("btnOtros.Image"), System.Drawing.Image)
        Me.btnOtros.Location = New System.Drawing.Point(381, 447)
        Me.btnOtros.Name = "btnOtros"
        Me.btnOtros.Size = New System.Drawing.Size(67, 50)
        Me.btnOtros.TabIndex = 379
        Me.btnOtros.UseVisualStyleBackColor = True
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.White
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold)
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(422, 599)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(556, 60)
        Me.cmd_Salir.TabIndex = 11
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkGray
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.lbl_Telefonos)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(305, 597)
        Me.Panel2.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(49, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(199, 18)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "contacto@empresa.example"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(65, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(166, 18)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Integrado 2017"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(105, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(88, 90)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'lbl_Telefonos
        '
        Me.lbl_Telefonos.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lbl_Telefonos.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Telefonos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_Telefonos.Location = New System.Drawing.Point(51, 133)
        Me.lbl_Telefonos.Name = "lbl_Telefonos"
        Me.lbl_Telefonos.Size = New System.Drawing.Size(200, 18)
        Me.lbl_Telefonos.TabIndex = 3
        Me.lbl_Telefonos.Text = "900 000 000 / 600 000 000"
        Me.lbl_Telefonos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fr_SeparacionH3
        '
        Me.fr_SeparacionH3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH3.Location = New System.Drawing.Point(0, 598)
        Me.fr_SeparacionH3.Name = "fr_SeparacionH3"
        Me.fr_SeparacionH3.Size = New System.Drawing.Size(306, 1)
        Me.fr_SeparacionH3.TabIndex = 9
        '
        'fr_SeparacionV
        '
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionV.Location = New System.Drawing.Point(305, -1)
        Me.fr_SeparacionV.Name = "fr_SeparacionV"
        Me.fr_SeparacionV.Size = New System.Drawing.Size(1, 599)
        Me.fr_SeparacionV.TabIndex = 8
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(305, 0)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(711, 1)
        Me.fr_SeparacionH1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(309, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(669, 29)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Gestión restaurante Solver"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.LocucionVoz1)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Controls.Add(Me.Label2)
        Me.fr_cabecera.Location = New System.Drawing.Point(0, 0)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(1016, 741)
        Me.fr_cabecera.TabIndex = 3
        '
        'LocucionVoz1
        '
        Me.LocucionVoz1.AudiosBotonAyuda = "Configuracion"
        Me.LocucionVoz1.AudiosNomPrograma = ""
        Me.LocucionVoz1.AudiosTipoProgramaAyuda = "1"
        Me.LocucionVoz1.CambiarTextoBoton = ""
        Me.LocucionVoz1.IdAudio = ""
        Me.LocucionVoz1.Location = New System.Drawing.Point(956, 22)
        Me.LocucionVoz1.Name = "LocucionVoz1"
        Me.LocucionVoz1.Size = New System.Drawing.Size(48, 41)
        Me.LocucionVoz1.TabIndex = 16
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(12, 3)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(87, 61)
        Me.ImagenTitulo.TabIndex = 15
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(982, 3)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(23, 18)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 10
        Me.Bandera.TabStop = False
        '
        'frmPrincipalSolver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrincipalSolver"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Configuracion"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.frHijo.ResumeLayout(False)
        Me.fr_menu.ResumeLayout(False)
        Me.frLetraCocina.ResumeLayout(False)
        Me.frLetraCocina.PerformLayout()
        CType(Me.SelectorTamCocina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

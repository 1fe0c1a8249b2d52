Partial Class frmListadoClientes
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListadoClientes))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtEmailsSeleccionados = New System.Windows.Forms.TextBox()
        Me.frListaCorreos = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSeleccionados = New System.Windows.Forms.TextBox()
        Me.cmdCopiarEmails = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grid_Clientes = New System.Windows.Forms.DataGridView()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Apellidos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ultimavisita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Visitas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Enviar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.botones = New System.Windows.Forms.Panel()
        Me.cmdEnviarEmail = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.cmdAyudaHtml = New System.Windows.Forms.Button()
        Me.frEspera = New System.Windows.Forms.Panel()
        Me.lblCuentaEnvios = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.progreso = New System.Windows.Forms.ProgressBar()
        Me.chkMarcarTodos = New System.Windows.Forms.CheckBox()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.cmdMostrarTodos = New System.Windows.Forms.Button()
        Me.cmdMostrarSeleccionados = New System.Windows.Forms.Button()
        Me.cmdSoloValidos = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.cabecera = New System.Windows.Forms.Panel()
        Me.frCumple = New System.Windows.Forms.Panel()
        Me.dpCumpleaños = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblEnviados = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblDisponibles = New System.Windows.Forms.Label()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.tmrEspera = New System.Windows.Forms.Timer(Me._components)
        Me.tmrEnvios = New System.Windows.Forms.Timer(Me._components)
        Me.frListaCorreos.SuspendLayout()
        CType(Me.grid_Clientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botones.SuspendLayout()
        Me.frEspera.SuspendLayout()
        Me.frHijo.SuspendLayout()
        Me.cabecera.SuspendLayout()
        Me.frCumple.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtEmailsSeleccionados
        '
        Me.txtEmailsSeleccionados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmailsSeleccionados.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailsSeleccionados.Location = New System.Drawing.Point(12, 47)
        Me.txtEmailsSeleccionados.Name = "txtEmailsSeleccionados"
        Me.txtEmailsSeleccionados.ReadOnly = True
        Me.txtEmailsSeleccionados.Size = New System.Drawing.Size(442, 673)
        Me.txtEmailsSeleccionados.TabIndex = 107
        Me.txtEmailsSeleccionados.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frListaCorreos
        '
        Me.frListaCorreos.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.frListaCorreos.Controls.Add(Me.Panel1)
        Me.frListaCorreos.Controls.Add(Me.Button1)
        Me.frListaCorreos.Controls.Add(Me.Label4)
        Me.frListaCorreos.Controls.Add(Me.Label3)
        Me.frListaCorreos.Controls.Add(Me.txtSeleccionados)
        Me.frListaCorreos.Location = New System.Drawing.Point(452, 38)
        Me.frListaCorreos.Name = "frListaCorreos"
        Me.frListaCorreos.Size = New System.Drawing.Size(473, 775)
        Me.frListaCorreos.TabIndex = 108
        Me.frListaCorreos.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 38)
        Me.Panel1.TabIndex = 112
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(1, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(473, 25)
        Me.Button1.TabIndex = 110
        Me.Button1.Text = "Lista de correos seleccionados"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 19)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(14, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(425, 17)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Ctrl C  Copia al portapapeles"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSeleccionados
        '
        Me.txtSeleccionados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSeleccionados.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeleccionados.Location = New System.Drawing.Point(9, 103)
        Me.txtSeleccionados.Multiline = True
        Me.txtSeleccionados.Name = "txtSeleccionados"
        Me.txtSeleccionados.Size = New System.Drawing.Size(453, 665)
        Me.txtSeleccionados.TabIndex = 107
        '
        'cmdCopiarEmails
        '
        Me.cmdCopiarEmails.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.cmdCopiarEmails.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCopiarEmails.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCopiarEmails.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCopiarEmails.Location = New System.Drawing.Point(1042, 17)
        Me.cmdCopiarEmails.Name = "cmdCopiarEmails"
        Me.cmdCopiarEmails.Size = New System.Drawing.Size(66, 56)
        Me.cmdCopiarEmails.TabIndex = 108
        Me.cmdCopiarEmails.Text = "Copiar Emails"
        Me.cmdCopiarEmails.UseVisualStyleBackColor = False
        Me.cmdCopiarEmails.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(469, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(335, 19)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Número de clientes con email registrado:"
        '
        'txtCantidad
        '
        Me.txtCantidad.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCantidad.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.Location = New System.Drawing.Point(809, 46)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.ReadOnly = True
        Me.txtCantidad.Size = New System.Drawing.Size(92, 22)
        Me.txtCantidad.TabIndex = 19
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 19)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Clientes disponibles envíos:"
        '
        'grid_Clientes
        '
        Me.grid_Clientes.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.grid_Clientes.AllowUserToAddRows = False
        Me.grid_Clientes.AllowUserToDeleteRows = False
        Me.grid_Clientes.AllowUserToResizeColumns = False
        Me.grid_Clientes.AllowUserToResizeRows = False
        Me.grid_Clientes.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Clientes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Clientes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Clientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nombre, Me.Apellidos, Me.CodigoCliente, Me.ultimavisita, Me.Email, Me.Importe, Me.Visitas, Me.Enviar})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Clientes.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_Clientes.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Clientes.Location = New System.Drawing.Point(7, 81)
        Me.grid_Clientes.Name = "grid_Clientes"
        Me.grid_Clientes.RowHeadersVisible = False
        Me.grid_Clientes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Clientes.Size = New System.Drawing.Size(1100, 628)
        Me.grid_Clientes.TabIndex = 17
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.FillWeight = 85.0!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Apellidos
        '
        Me.Apellidos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Apellidos.DataPropertyName = "Apellidos"
        Me.Apellidos.FillWeight = 85.0!
        Me.Apellidos.HeaderText = "Apellidos"
        Me.Apellidos.Name = "Apellidos"
        Me.Apellidos.ReadOnly = True
        '
        'CodigoCliente
        '
        Me.CodigoCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CodigoCliente.DataPropertyName = "cliente"
        Me.CodigoCliente.FillWeight = 85.0!
        Me.CodigoCliente.HeaderText = "cliente"
        Me.CodigoCliente.Name = "CodigoCliente"
        '
        'ultimavisita
        '
        Me.ultimavisita.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ultimavisita.DataPropertyName = "ultimavisita"
        Me.ultimavisita.FillWeight = 85.0!
        Me.ultimavisita.HeaderText = "ultimavisita"
        Me.ultimavisita.Name = "ultimavisita"
        '
        'Email
        '
        Me.Email.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Email.DataPropertyName = "email"
        Me.Email.FillWeight = 100.0!
        Me.Email.HeaderText = "Email"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        '
        'Importe
        '
        Me.Importe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Importe.DataPropertyName = "Importe"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "c2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Importe.DefaultCellStyle = DataGridViewCellStyle3
        Me.Importe.FillWeight = 110.0!
        Me.Importe.HeaderText = "Importe"
        Me.Importe.Name = "Importe"
        Me.Importe.ReadOnly = True
        '
        'Visitas
        '
        Me.Visitas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Visitas.DataPropertyName = "visitas"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Visitas.DefaultCellStyle = DataGridViewCellStyle4
        Me.Visitas.FillWeight = 100.0!
        Me.Visitas.HeaderText = "Visitas"
        Me.Visitas.Name = "Visitas"
        Me.Visitas.ReadOnly = True
        '
        'Enviar
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Enviar.DefaultCellStyle = DataGridViewCellStyle5
        Me.Enviar.HeaderText = "Enviar"
        Me.Enviar.Name = "Enviar"
        Me.Enviar.ReadOnly = True
        '
        'botones
        '
        Me.botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.botones.Controls.Add(Me.cmdEnviarEmail)
        Me.botones.Controls.Add(Me.cmd_Ayuda)
        Me.botones.Controls.Add(Me.cmd_Salir)
        Me.botones.Controls.Add(Me.cmdAyudaHtml)
        Me.botones.Location = New System.Drawing.Point(11, 785)
        Me.botones.Name = "botones"
        Me.botones.Size = New System.Drawing.Size(835, 79)
        Me.botones.TabIndex = 13
        '
        'cmdEnviarEmail
        '
        Me.cmdEnviarEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.cmdEnviarEmail.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdEnviarEmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnviarEmail.Image = CType(resources.GetObject("cmdEnviarEmail.Image"), System.Drawing.Image)
        Me.cmdEnviarEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEnviarEmail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdEnviarEmail.Location = New System.Drawing.Point(10, 5)
        Me.cmdEnviarEmail.Name = "cmdEnviarEmail"
        Me.cmdEnviarEmail.Size = New System.Drawing.Size(188, 68)
        Me.cmdEnviarEmail.TabIndex = 15
        Me.cmdEnviarEmail.Text = "Enviar Email"
        Me.cmdEnviarEmail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdEnviarEmail.UseVisualStyleBackColor = False
        Me.cmdEnviarEmail.Visible = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.cmd_Ayuda.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Ayuda.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ayuda.Image = CType(resources.GetObject("cmd_Ayuda.Image"), System.Drawing.Image)
        Me.cmd_Ayuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Ayuda.Location = New System.Drawing.Point(424, 5)
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.Size = New System.Drawing.Size(188, 68)
        Me.cmd_Ayuda.TabIndex = 14
        Me.cmd_Ayuda.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        Me.cmd_Ayuda.Visible = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Salir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(641, 5)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(188, 68)
        Me.cmd_Salir.TabIndex = 13
        Me.cmd_Salir.Text = "Cerrar"
        Me.cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'cmdAyudaHtml
        '
        Me.cmdAyudaHtml.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.cmdAyudaHtml.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAyudaHtml.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAyudaHtml.Image = CType(resources.GetObject("cmdAyudaHtml.Image"), System.Drawing.Image)
        Me.cmdAyudaHtml.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAyudaHtml.Location = New System.Drawing.Point(212, 5)
        Me.cmdAyudaHtml.Name = "cmdAyudaHtml"
        Me.cmdAyudaHtml.Size = New System.Drawing.Size(207, 68)
        Me.cmdAyudaHtml.TabIndex = 13
        Me.cmdAyudaHtml.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAyudaHtml.UseVisualStyleBackColor = False
        Me.cmdAyudaHtml.Visible = False
        '
        'frEspera
        '
        Me.frEspera.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.frEspera.Controls.Add(Me.lblCuentaEnvios)
        Me.frEspera.Controls.Add(Me.Label9)
        Me.frEspera.Controls.Add(Me.progreso)
        Me.frEspera.Location = New System.Drawing.Point(452, 907)
        Me.frEspera.Name = "frEspera"
        Me.frEspera.Size = New System.Drawing.Size(554, 53)
        Me.frEspera.TabIndex = 108
        Me.frEspera.Visible = False
        '
        'lblCuentaEnvios
        '
        Me.lblCuentaEnvios.AutoSize = True
        Me.lblCuentaEnvios.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblCuentaEnvios.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCuentaEnvios.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCuentaEnvios.Location = New System.Drawing.Point(335, 26)
        Me.lblCuentaEnvios.Name = "lblCuentaEnvios"
        Me.lblCuentaEnvios.Size = New System.Drawing.Size(134, 18)
        Me.lblCuentaEnvios.TabIndex = 21
        Me.lblCuentaEnvios.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(10, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(322, 17)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Enviando.....        Email     -    Enviados"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'progreso
        '
        Me.progreso.Location = New System.Drawing.Point(10, 5)
        Me.progreso.Name = "progreso"
        Me.progreso.Size = New System.Drawing.Size(534, 18)
        Me.progreso.TabIndex = 7
        '
        'chkMarcarTodos
        '
        Me.chkMarcarTodos.AutoSize = True
        Me.chkMarcarTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMarcarTodos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMarcarTodos.Location = New System.Drawing.Point(957, 47)
        Me.chkMarcarTodos.Name = "chkMarcarTodos"
        Me.chkMarcarTodos.Size = New System.Drawing.Size(150, 21)
        Me.chkMarcarTodos.TabIndex = 110
        Me.chkMarcarTodos.Text = "Marcar todos"
        Me.chkMarcarTodos.UseVisualStyleBackColor = True
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.frHijo.Controls.Add(Me.cmdMostrarTodos)
        Me.frHijo.Controls.Add(Me.txtEmailsSeleccionados)
        Me.frHijo.Controls.Add(Me.cmdMostrarSeleccionados)
        Me.frHijo.Controls.Add(Me.chkMarcarTodos)
        Me.frHijo.Controls.Add(Me.cmdCopiarEmails)
        Me.frHijo.Controls.Add(Me.cmdSoloValidos)
        Me.frHijo.Controls.Add(Me.Label2)
        Me.frHijo.Controls.Add(Me.txtCantidad)
        Me.frHijo.Controls.Add(Me.Label1)
        Me.frHijo.Controls.Add(Me.grid_Clientes)
        Me.frHijo.Location = New System.Drawing.Point(10, 66)
        Me.frHijo.Name = "frHijo"
        Me.frHijo.Size = New System.Drawing.Size(1114, 713)
        Me.frHijo.TabIndex = 16
        '
        'cmdMostrarTodos
        '
        Me.cmdMostrarTodos.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.cmdMostrarTodos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdMostrarTodos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMostrarTodos.Image = CType(resources.GetObject("cmdMostrarTodos.Image"), System.Drawing.Image)
        Me.cmdMostrarTodos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdMostrarTodos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdMostrarTodos.Location = New System.Drawing.Point(747, 2)
        Me.cmdMostrarTodos.Name = "cmdMostrarTodos"
        Me.cmdMostrarTodos.Size = New System.Drawing.Size(157, 41)
        Me.cmdMostrarTodos.TabIndex = 111
        Me.cmdMostrarTodos.Text = "Todos"
        Me.cmdMostrarTodos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdMostrarTodos.UseVisualStyleBackColor = False
        Me.cmdMostrarTodos.Visible = False
        '
        'cmdMostrarSeleccionados
        '
        Me.cmdMostrarSeleccionados.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.cmdMostrarSeleccionados.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdMostrarSeleccionados.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMostrarSeleccionados.Image = CType(resources.GetObject("cmdMostrarSeleccionados.Image"), System.Drawing.Image)
        Me.cmdMostrarSeleccionados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdMostrarSeleccionados.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdMostrarSeleccionados.Location = New System.Drawing.Point(907, 2)
        Me.cmdMostrarSeleccionados.Name = "cmdMostrarSeleccionados"
        Me.cmdMostrarSeleccionados.Size = New System.Drawing.Size(201, 41)
        Me.cmdMostrarSeleccionados.TabIndex = 109
        Me.cmdMostrarSeleccionados.Text = "Seleccionados"
        Me.cmdMostrarSeleccionados.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdMostrarSeleccionados.UseVisualStyleBackColor = False
        Me.cmdMostrarSeleccionados.Visible = False
        '
        'cmdSoloValidos
        '
        Me.cmdSoloValidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.cmdSoloValidos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSoloValidos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSoloValidos.Image = CType(resources.GetObject("cmdSoloValidos.Image"), System.Drawing.Image)
        Me.cmdSoloValidos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSoloValidos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSoloValidos.Location = New System.Drawing.Point(567, 2)
        Me.cmdSoloValidos.Name = "cmdSoloValidos"
        Me.cmdSoloValidos.Size = New System.Drawing.Size(197, 41)
        Me.cmdSoloValidos.TabIndex = 15
        Me.cmdSoloValidos.Text = "Solo Válidos para envíos"
        Me.cmdSoloValidos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSoloValidos.UseVisualStyleBackColor = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitulo.ForeColor = System.Drawing.Color.Black
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(157, 6)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(108, 21)
        Me.lblTitulo.TabIndex = 106
        Me.lblTitulo.Text = "Cabezaindo"
        '
        'cabecera
        '
        Me.cabecera.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cabecera.Controls.Add(Me.frCumple)
        Me.cabecera.Controls.Add(Me.fr_SeparacionH1)
        Me.cabecera.Controls.Add(Me.frEspera)
        Me.cabecera.Controls.Add(Me.Label5)
        Me.cabecera.Controls.Add(Me.lblEnviados)
        Me.cabecera.Controls.Add(Me.Label7)
        Me.cabecera.Controls.Add(Me.lblDisponibles)
        Me.cabecera.Controls.Add(Me.frListaCorreos)
        Me.cabecera.Controls.Add(Me.ImagenTitulo)
        Me.cabecera.Controls.Add(Me.botones)
        Me.cabecera.Controls.Add(Me.Bandera)
        Me.cabecera.Controls.Add(Me.lblTitulo)
        Me.cabecera.Controls.Add(Me.frHijo)
        Me.cabecera.Location = New System.Drawing.Point(12, 1)
        Me.cabecera.Name = "cabecera"
        Me.cabecera.Size = New System.Drawing.Size(1135, 989)
        Me.cabecera.TabIndex = 111
        '
        'frCumple
        '
        Me.frCumple.Controls.Add(Me.dpCumpleaños)
        Me.frCumple.Controls.Add(Me.Label19)
        Me.frCumple.Location = New System.Drawing.Point(648, 38)
        Me.frCumple.Name = "frCumple"
        Me.frCumple.Size = New System.Drawing.Size(267, 51)
        Me.frCumple.TabIndex = 124
        Me.frCumple.Visible = False
        '
        'dpCumpleaños
        '
        Me.dpCumpleaños.CalendarFont = New System.Drawing.Font("Arial", 9.0!)
        Me.dpCumpleaños.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dpCumpleaños.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpCumpleaños.Location = New System.Drawing.Point(15, 24)
        Me.dpCumpleaños.Name = "dpCumpleaños"
        Me.dpCumpleaños.Size = New System.Drawing.Size(169, 23)
        Me.dpCumpleaños.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(14, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(224, 23)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "Rango Fechas cumpleaños"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 28)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1135, 38)
        Me.fr_SeparacionH1.TabIndex = 116
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(462, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 17)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "Enviados:"
        Me.Label5.Visible = False
        '
        'lblEnviados
        '
        Me.lblEnviados.BackColor = System.Drawing.Color.Transparent
        Me.lblEnviados.Font = New System.Drawing.Font("Arial", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnviados.Location = New System.Drawing.Point(533, 5)
        Me.lblEnviados.Name = "lblEnviados"
        Me.lblEnviados.Size = New System.Drawing.Size(98, 17)
        Me.lblEnviados.TabIndex = 114
        Me.lblEnviados.Text = "0"
        Me.lblEnviados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEnviados.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(731, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 17)
        Me.Label7.TabIndex = 113
        Me.Label7.Text = "Disponibles:"
        Me.Label7.Visible = False
        '
        'lblDisponibles
        '
        Me.lblDisponibles.BackColor = System.Drawing.Color.Transparent
        Me.lblDisponibles.Font = New System.Drawing.Font("Arial", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisponibles.Location = New System.Drawing.Point(812, 5)
        Me.lblDisponibles.Name = "lblDisponibles"
        Me.lblDisponibles.Size = New System.Drawing.Size(96, 17)
        Me.lblDisponibles.TabIndex = 112
        Me.lblDisponibles.Text = "0"
        Me.lblDisponibles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDisponibles.Visible = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(20, 1)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(34, 32)
        Me.ImagenTitulo.TabIndex = 107
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(0, 0)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(24, 25)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 108
        Me.Bandera.TabStop = False
        '
        'tmrEspera
        '
        Me.tmrEspera.Enabled = True
        Me.tmrEspera.Interval = 200
        '
        'tmrEnvios
        '
        Me.tmrEnvios.Interval = 5000
        '
        'frmListadoClientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1155, 1014)
        Me.Controls.Add(Me.cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmListadoClientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema de envíos de correo electrónico AutoSend de Melnorix..."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.frListaCorreos.ResumeLayout(False)
        Me.frListaCorreos.PerformLayout()
        CType(Me.grid_Clientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botones.ResumeLayout(False)
        Me.frEspera.ResumeLayout(False)
        Me.frEspera.PerformLayout()
        Me.frHijo.ResumeLayout(False)
        Me.frHijo.PerformLayout()
        Me.cabecera.ResumeLayout(False)
        Me.cabecera.PerformLayout()
        Me.frCumple.ResumeLayout(False)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

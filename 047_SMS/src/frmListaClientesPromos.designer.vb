Partial Class frmListaClientesPromos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListaClientesPromos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.frCumple = New System.Windows.Forms.Panel()
        Me.dpCumpleaños = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdMostrarTodos = New System.Windows.Forms.Button()
        Me.cmdSoloValidos = New System.Windows.Forms.Button()
        Me.cmdSeleccionPlantilla = New System.Windows.Forms.Button()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.frEnvio = New System.Windows.Forms.Panel()
        Me.lblMensajeEnvio = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.frErrorCreditos = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdInforme = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.frMensaje = New System.Windows.Forms.Panel()
        Me.txtMensaje = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdEnviar = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.frFechas = New System.Windows.Forms.Panel()
        Me.txtEnviar = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtValidos = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCreditos = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.frLeyendaColor = New System.Windows.Forms.Panel()
        Me.gridClientes = New System.Windows.Forms.DataGridView()
        Me.nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.apellidos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.telefono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigocliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ultimavisita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mensaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.enviar = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.tmrProgreso = New System.Windows.Forms.Timer(Me._components)
        Me.fr_cabecera.SuspendLayout()
        Me.frCumple.SuspendLayout()
        Me.fr_botones.SuspendLayout()
        Me.frEnvio.SuspendLayout()
        Me.frErrorCreditos.SuspendLayout()
        Me.frMensaje.SuspendLayout()
        Me.frFechas.SuspendLayout()
        CType(Me.gridClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.frCumple)
        Me.fr_cabecera.Controls.Add(Me.cmdMostrarTodos)
        Me.fr_cabecera.Controls.Add(Me.cmdSoloValidos)
        Me.fr_cabecera.Controls.Add(Me.cmdSeleccionPlantilla)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.frFechas)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Location = New System.Drawing.Point(8, 8)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(1240, 592)
        Me.fr_cabecera.TabIndex = 33
        '
        'frCumple
        '
        Me.frCumple.Controls.Add(Me.dpCumpleaños)
        Me.frCumple.Controls.Add(Me.Label19)
        Me.frCumple.Location = New System.Drawing.Point(16, 16)
        Me.frCumple.Name = "frCumple"
        Me.frCumple.Size = New System.Drawing.Size(400, 55)
        Me.frCumple.TabIndex = 3
        Me.frCumple.Visible = False
        '
        'dpCumpleaños
        '
        Me.dpCumpleaños.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.dpCumpleaños.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.dpCumpleaños.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dpCumpleaños.Location = New System.Drawing.Point(144, 8)
        Me.dpCumpleaños.Name = "dpCumpleaños"
        Me.dpCumpleaños.Size = New System.Drawing.Size(248, 20)
        Me.dpCumpleaños.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(32, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 24)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Periodo:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdMostrarTodos
        '
        Me.cmdMostrarTodos.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.cmdMostrarTodos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdMostrarTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMostrarTodos.Image = CType(resources.GetObject("cmdMostrarTodos.Image"), System.Drawing.Image)
        Me.cmdMostrarTodos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdMostrarTodos.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdMostrarTodos.Location = New System.Drawing.Point(784, 40)
        Me.cmdMostrarTodos.Name = "cmdMostrarTodos"
        Me.cmdMostrarTodos.Size = New System.Drawing.Size(160, 24)
        Me.cmdMostrarTodos.TabIndex = 27
        Me.cmdMostrarTodos.Text = "Listar"
        Me.cmdMostrarTodos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdMostrarTodos.UseVisualStyleBackColor = True
        Me.cmdMostrarTodos.Visible = False
        '
        'cmdSoloValidos
        '
        Me.cmdSoloValidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.cmdSoloValidos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSoloValidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSoloValidos.Image = CType(resources.GetObject("cmdSoloValidos.Image"), System.Drawing.Image)
        Me.cmdSoloValidos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSoloValidos.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdSoloValidos.Location = New System.Drawing.Point(616, 40)
        Me.cmdSoloValidos.Name = "cmdSoloValidos"
        Me.cmdSoloValidos.Size = New System.Drawing.Size(160, 24)
        Me.cmdSoloValidos.TabIndex = 26
        Me.cmdSoloValidos.Text = "Sólo válidos"
        Me.cmdSoloValidos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSoloValidos.UseVisualStyleBackColor = True
        '
        'cmdSeleccionPlantilla
        '
        Me.cmdSeleccionPlantilla.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.cmdSeleccionPlantilla.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSeleccionPlantilla.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSeleccionPlantilla.Image = CType(resources.GetObject("cmdSeleccionPlantilla.Image"), System.Drawing.Image)
        Me.cmdSeleccionPlantilla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSeleccionPlantilla.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdSeleccionPlantilla.Location = New System.Drawing.Point(448, 40)
        Me.cmdSeleccionPlantilla.Name = "cmdSeleccionPlantilla"
        Me.cmdSeleccionPlantilla.Size = New System.Drawing.Size(160, 24)
        Me.cmdSeleccionPlantilla.TabIndex = 25
        Me.cmdSeleccionPlantilla.Text = "Ver Historial Promociones"
        Me.cmdSeleccionPlantilla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSeleccionPlantilla.UseVisualStyleBackColor = True
        '
        'fr_botones
        '
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.fr_botones.Controls.Add(Me.frEnvio)
        Me.fr_botones.Controls.Add(Me.frErrorCreditos)
        Me.fr_botones.Controls.Add(Me.frMensaje)
        Me.fr_botones.Controls.Add(Me.cmdEnviar)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        Me.fr_botones.Location = New System.Drawing.Point(16, 548)
        Me.fr_botones.Name = "fr_botones"
        Me.fr_botones.Size = New System.Drawing.Size(1208, 34)
        Me.fr_botones.TabIndex = 24
        '
        'frEnvio
        '
        Me.frEnvio.Controls.Add(Me.lblMensajeEnvio)
        Me.frEnvio.Controls.Add(Me.Label8)
        Me.frEnvio.Controls.Add(Me.ProgressBar1)
        Me.frEnvio.Location = New System.Drawing.Point(16, 0)
        Me.frEnvio.Name = "frEnvio"
        Me.frEnvio.Size = New System.Drawing.Size(824, 32)
        Me.frEnvio.TabIndex = 3
        Me.frEnvio.Visible = False
        '
        'lblMensajeEnvio
        '
        Me.lblMensajeEnvio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajeEnvio.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMensajeEnvio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMensajeEnvio.Location = New System.Drawing.Point(8, 8)
        Me.lblMensajeEnvio.Name = "lblMensajeEnvio"
        Me.lblMensajeEnvio.Size = New System.Drawing.Size(176, 16)
        Me.lblMensajeEnvio.TabIndex = 5
        Me.lblMensajeEnvio.Text = "Web Service"
        Me.lblMensajeEnvio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMensajeEnvio.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(96, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 15)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Web Service"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(520, 8)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(168, 16)
        Me.ProgressBar1.TabIndex = 4
        '
        'frErrorCreditos
        '
        Me.frErrorCreditos.Controls.Add(Me.Button1)
        Me.frErrorCreditos.Controls.Add(Me.cmdInforme)
        Me.frErrorCreditos.Controls.Add(Me.Label7)
        Me.frErrorCreditos.Location = New System.Drawing.Point(896, 0)
        Me.frErrorCreditos.Name = "frErrorCreditos"
        Me.frErrorCreditos.Size = New System.Drawing.Size(400, 32)
        Me.frErrorCreditos.TabIndex = 32
        Me.frErrorCreditos.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Button1.Location = New System.Drawing.Point(48, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(192, 16)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Más info."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdInforme
        '
        Me.cmdInforme.BackColor = System.Drawing.Color.White
        Me.cmdInforme.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInforme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInforme.Image = CType(resources.GetObject("cmdInforme.Image"), System.Drawing.Image)
        Me.cmdInforme.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdInforme.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdInforme.Location = New System.Drawing.Point(160, 8)
        Me.cmdInforme.Name = "cmdInforme"
        Me.cmdInforme.Size = New System.Drawing.Size(80, 16)
        Me.cmdInforme.TabIndex = 6
        Me.cmdInforme.Text = "Comprar"
        Me.cmdInforme.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Créditos insuficientes"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frMensaje
        '
        Me.frMensaje.Controls.Add(Me.txtMensaje)
        Me.frMensaje.Controls.Add(Me.Label5)
        Me.frMensaje.Location = New System.Drawing.Point(16, 72)
        Me.frMensaje.Name = "frMensaje"
        Me.frMensaje.Size = New System.Drawing.Size(1152, 64)
        Me.frMensaje.TabIndex = 31
        Me.frMensaje.Visible = False
        '
        'txtMensaje
        '
        Me.txtMensaje.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMensaje.Location = New System.Drawing.Point(120, 8)
        Me.txtMensaje.Multiline = True
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.ReadOnly = True
        Me.txtMensaje.Size = New System.Drawing.Size(1024, 48)
        Me.txtMensaje.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 14)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Mensaje:"
        '
        'cmdEnviar
        '
        Me.cmdEnviar.BackColor = System.Drawing.Color.White
        Me.cmdEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdEnviar.Image = CType(resources.GetObject("cmdEnviar.Image"), System.Drawing.Image)
        Me.cmdEnviar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdEnviar.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdEnviar.Location = New System.Drawing.Point(848, 8)
        Me.cmdEnviar.Name = "cmdEnviar"
        Me.cmdEnviar.Size = New System.Drawing.Size(176, 16)
        Me.cmdEnviar.TabIndex = 2
        Me.cmdEnviar.Text = "Enviar"
        Me.cmdEnviar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdEnviar.UseVisualStyleBackColor = True
        Me.cmdEnviar.Visible = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.cmd_Ayuda.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Ayuda.Image = CType(resources.GetObject("cmd_Ayuda.Image"), System.Drawing.Image)
        Me.cmd_Ayuda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Ayuda.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmd_Ayuda.Location = New System.Drawing.Point(1032, 5)
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.Size = New System.Drawing.Size(88, 24)
        Me.cmd_Ayuda.TabIndex = 9
        Me.cmd_Ayuda.Text = "Ayuda"
        Me.cmd_Ayuda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Ayuda.UseVisualStyleBackColor = True
        Me.cmd_Ayuda.Visible = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmd_Salir.Location = New System.Drawing.Point(928, 5)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(96, 24)
        Me.cmd_Salir.TabIndex = 8
        Me.cmd_Salir.Text = "Cancelar"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.UseVisualStyleBackColor = True
        '
        'frFechas
        '
        Me.frFechas.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.frFechas.Controls.Add(Me.txtEnviar)
        Me.frFechas.Controls.Add(Me.Label6)
        Me.frFechas.Controls.Add(Me.txtValidos)
        Me.frFechas.Controls.Add(Me.Label4)
        Me.frFechas.Controls.Add(Me.txtTotal)
        Me.frFechas.Controls.Add(Me.Label3)
        Me.frFechas.Controls.Add(Me.txtCreditos)
        Me.frFechas.Controls.Add(Me.Label2)
        Me.frFechas.Controls.Add(Me.Label1)
        Me.frFechas.Controls.Add(Me.frLeyendaColor)
        Me.frFechas.Controls.Add(Me.gridClientes)
        Me.frFechas.Controls.Add(Me.fr_SeparacionH1)
        Me.frFechas.Location = New System.Drawing.Point(16, 72)
        Me.frFechas.Name = "frFechas"
        Me.frFechas.Size = New System.Drawing.Size(1208, 472)
        Me.frFechas.TabIndex = 7
        '
        'txtEnviar
        '
        Me.txtEnviar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnviar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnviar.Location = New System.Drawing.Point(720, 8)
        Me.txtEnviar.Name = "txtEnviar"
        Me.txtEnviar.ReadOnly = True
        Me.txtEnviar.Size = New System.Drawing.Size(72, 20)
        Me.txtEnviar.TabIndex = 12
        Me.txtEnviar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(512, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(207, 14)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Destinatarios válidos de Recordatorio:"
        '
        'txtValidos
        '
        Me.txtValidos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValidos.Location = New System.Drawing.Point(432, 8)
        Me.txtValidos.Name = "txtValidos"
        Me.txtValidos.ReadOnly = True
        Me.txtValidos.Size = New System.Drawing.Size(72, 20)
        Me.txtValidos.TabIndex = 10
        Me.txtValidos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(352, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 14)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "válidos para"
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(272, 8)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(72, 20)
        Me.txtTotal.TabIndex = 8
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(152, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 14)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Se han detectado"
        '
        'txtCreditos
        '
        Me.txtCreditos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreditos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditos.Location = New System.Drawing.Point(72, 8)
        Me.txtCreditos.Name = "txtCreditos"
        Me.txtCreditos.ReadOnly = True
        Me.txtCreditos.Size = New System.Drawing.Size(72, 20)
        Me.txtCreditos.TabIndex = 6
        Me.txtCreditos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 14)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Créditos:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(312, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "°C"
        '
        'frLeyendaColor
        '
        Me.frLeyendaColor.Location = New System.Drawing.Point(192, 56)
        Me.frLeyendaColor.Name = "frLeyendaColor"
        Me.frLeyendaColor.Size = New System.Drawing.Size(240, 96)
        Me.frLeyendaColor.TabIndex = 3
        '
        'gridClientes
        '
        Me.gridClientes.AllowUserToAddRows = False
        Me.gridClientes.AllowUserToDeleteRows = False
        Me.gridClientes.AllowUserToOrderColumns = True
        Me.gridClientes.AllowUserToResizeColumns = False
        Me.gridClientes.AllowUserToResizeRows = False
        Me.gridClientes.BackgroundColor = System.Drawing.Color.White
        Me.gridClientes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridClientes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridClientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombre, Me.apellidos, Me.telefono, Me.codigocliente, Me.ultimavisita, Me.mensaje, Me.estado, Me.enviar, Me.codigo})
        Me.gridClientes.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridClientes.Location = New System.Drawing.Point(0, 32)
        Me.gridClientes.Name = "gridClientes"
        Me.gridClientes.RowHeadersVisible = False
        Me.gridClientes.Size = New System.Drawing.Size(1208, 432)
        Me.gridClientes.TabIndex = 2
        '
        'nombre
        '
        Me.nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nombre.DataPropertyName = "nombre"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nombre.DefaultCellStyle = DataGridViewCellStyle1
        Me.nombre.FillWeight = 200.0!
        Me.nombre.HeaderText = "Nombre"
        Me.nombre.Name = "nombre"
        Me.nombre.ReadOnly = True
        '
        'apellidos
        '
        Me.apellidos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.apellidos.DataPropertyName = "apellidos"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.apellidos.DefaultCellStyle = DataGridViewCellStyle4
        Me.apellidos.FillWeight = 200.0!
        Me.apellidos.HeaderText = "Apellidos"
        Me.apellidos.Name = "apellidos"
        Me.apellidos.ReadOnly = True
        '
        'telefono
        '
        Me.telefono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.telefono.DataPropertyName = "telefono1"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "D"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.telefono.DefaultCellStyle = DataGridViewCellStyle2
        Me.telefono.FillWeight = 200.0!
        Me.telefono.HeaderText = "Telf."
        Me.telefono.Name = "telefono"
        Me.telefono.ReadOnly = True
        '
        'codigocliente
        '
        Me.codigocliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codigocliente.DataPropertyName = "codigocliente"
        Me.codigocliente.FillWeight = 200.0!
        Me.codigocliente.HeaderText = "Nombre Cliente"
        Me.codigocliente.Name = "codigocliente"
        '
        'ultimavisita
        '
        Me.ultimavisita.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ultimavisita.DataPropertyName = "ultimavisita"
        Me.ultimavisita.FillWeight = 200.0!
        Me.ultimavisita.HeaderText = "Última Visita"
        Me.ultimavisita.Name = "ultimavisita"
        '
        'mensaje
        '
        Me.mensaje.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.mensaje.DataPropertyName = "mensaje"
        Me.mensaje.FillWeight = 200.0!
        Me.mensaje.HeaderText = "Mensaje"
        Me.mensaje.Name = "mensaje"
        Me.mensaje.ReadOnly = True
        '
        'estado
        '
        Me.estado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.estado.DataPropertyName = "estado"
        Me.estado.FillWeight = 200.0!
        Me.estado.HeaderText = "Estado"
        Me.estado.Name = "estado"
        Me.estado.ReadOnly = True
        '
        'enviar
        '
        Me.enviar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.enviar.DataPropertyName = "enviar"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.enviar.DefaultCellStyle = DataGridViewCellStyle3
        Me.enviar.FillWeight = 200.0!
        Me.enviar.HeaderText = "Enviar"
        Me.enviar.Name = "enviar"
        Me.enviar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'codigo
        '
        Me.codigo.DataPropertyName = "codigo"
        Me.codigo.HeaderText = "codigo"
        Me.codigo.Name = "codigo"
        Me.codigo.ReadOnly = True
        Me.codigo.Visible = False
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 24)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1208, 1)
        Me.fr_SeparacionH1.TabIndex = 1
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        Me.Frame4.Location = New System.Drawing.Point(952, 8)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(272, 32)
        Me.Frame4.TabIndex = 23
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbIdiomas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.ItemHeight = 14
        Me.lbIdiomas.Items.AddRange(New Object() {"Español", "Català", "English", "Français", "Italiano", "", ""})
        Me.lbIdiomas.Location = New System.Drawing.Point(16, 112)
        Me.lbIdiomas.Name = "lbIdiomas"
        Me.lbIdiomas.Size = New System.Drawing.Size(2880, 4)
        Me.lbIdiomas.TabIndex = 10
        '
        'fr_Zoom4
        '
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        Me.fr_Zoom4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.fr_Zoom4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom4.Location = New System.Drawing.Point(206, 8)
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.Size = New System.Drawing.Size(56, 16)
        Me.fr_Zoom4.TabIndex = 9
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        Me.fr_Zoom4.Visible = False
        '
        'fr_Zoom3
        '
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        Me.fr_Zoom3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.fr_Zoom3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom3.Location = New System.Drawing.Point(150, 8)
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.Size = New System.Drawing.Size(56, 16)
        Me.fr_Zoom3.TabIndex = 8
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        Me.fr_Zoom3.Visible = False
        '
        'fr_Zoom2
        '
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.fr_Zoom2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.fr_Zoom2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom2.Location = New System.Drawing.Point(94, 8)
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.Size = New System.Drawing.Size(56, 16)
        Me.fr_Zoom2.TabIndex = 7
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        Me.fr_Zoom2.Visible = False
        '
        'fr_Zoom1
        '
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        Me.fr_Zoom1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.fr_Zoom1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom1.Location = New System.Drawing.Point(38, 8)
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.Size = New System.Drawing.Size(56, 16)
        Me.fr_Zoom1.TabIndex = 6
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        Me.fr_Zoom1.Visible = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(880, 8)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(64, 24)
        Me.ImagenTitulo.TabIndex = 22
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(1120, 8)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(112, 24)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Bandera.TabIndex = 20
        Me.Bandera.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(16, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(424, 32)
        Me.lblTitulo.TabIndex = 14
        Me.lblTitulo.Text = "Lista de Clientes Promociones"
        '
        'tmrProgreso
        '
        Me.tmrProgreso.Interval = 10
        '
        'frmListaClientesPromos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1256, 609)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1264, 616)
        Me.Name = "frmListaClientesPromos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista de Clientes Promociones"
        Me.fr_cabecera.ResumeLayout(False)
        Me.frCumple.ResumeLayout(False)
        Me.fr_botones.ResumeLayout(False)
        Me.frEnvio.ResumeLayout(False)
        Me.frEnvio.PerformLayout()
        Me.frErrorCreditos.ResumeLayout(False)
        Me.frMensaje.ResumeLayout(False)
        Me.frMensaje.PerformLayout()
        Me.frFechas.ResumeLayout(False)
        Me.frFechas.PerformLayout()
        CType(Me.gridClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

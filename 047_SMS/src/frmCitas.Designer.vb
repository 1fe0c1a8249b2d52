' Diseño de frmCitas: sus controles están en frmCitas.vb; aquí se
' crean en la disposición más sencilla y se unen los eventos a los métodos de frmCitas.Rejilla y frmCitas.Envio.
Partial Public Class frmCitas

    Private Sub InitializeComponent()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.cmdMostrarTodos = New System.Windows.Forms.Button()
        Me.cmdSoloValidos = New System.Windows.Forms.Button()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.frEnvio = New System.Windows.Forms.Panel()
        Me.lblMensajeEnvio = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.frErrorCreditos = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdInforme = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdEnviar = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.frLista = New System.Windows.Forms.Panel()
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
        Me.gridCitas = New System.Windows.Forms.DataGridView()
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
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtFecha = New System.Windows.Forms.DateTimePicker()
        Me.tmrProgreso = New System.Windows.Forms.Timer()
        Me.HiloSecundario = New System.ComponentModel.BackgroundWorker()
        Me.fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.telefono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.motivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.empleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.enviarahora = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.enviar = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.num_cita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.enviado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fr_cabecera.Location = New System.Drawing.Point(0, 0)
        Me.fr_cabecera.Size = New System.Drawing.Size(1000, 40)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.lblTitulo.Location = New System.Drawing.Point(10, 5)
        Me.lblTitulo.Size = New System.Drawing.Size(400, 30)
        Me.lblTitulo.Name = "lblTitulo"
        Me.Label9.Location = New System.Drawing.Point(420, 10)
        Me.Label9.Size = New System.Drawing.Size(60, 20)
        Me.Label9.Name = "Label9"
        Me.dtFecha.Location = New System.Drawing.Point(480, 8)
        Me.dtFecha.Size = New System.Drawing.Size(150, 22)
        Me.dtFecha.Name = "dtFecha"
        Me.Frame4.Location = New System.Drawing.Point(640, 5)
        Me.Frame4.Size = New System.Drawing.Size(130, 30)
        Me.Frame4.Name = "Frame4"
        Me.Bandera.Location = New System.Drawing.Point(780, 5)
        Me.Bandera.Size = New System.Drawing.Size(40, 30)
        Me.Bandera.Name = "Bandera"
        Me.ImagenTitulo.Location = New System.Drawing.Point(830, 5)
        Me.ImagenTitulo.Size = New System.Drawing.Size(60, 30)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.fr_botones.Location = New System.Drawing.Point(0, 600)
        Me.fr_botones.Size = New System.Drawing.Size(1000, 60)
        Me.fr_botones.Name = "fr_botones"
        Me.cmdEnviar.Location = New System.Drawing.Point(500, 5)
        Me.cmdEnviar.Size = New System.Drawing.Size(150, 50)
        Me.cmdEnviar.Name = "cmdEnviar"
        Me.cmdInforme.Location = New System.Drawing.Point(660, 5)
        Me.cmdInforme.Size = New System.Drawing.Size(100, 50)
        Me.cmdInforme.Name = "cmdInforme"
        Me.cmd_Ayuda.Location = New System.Drawing.Point(770, 5)
        Me.cmd_Ayuda.Size = New System.Drawing.Size(60, 50)
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Salir.Location = New System.Drawing.Point(840, 5)
        Me.cmd_Salir.Size = New System.Drawing.Size(150, 50)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmdMostrarTodos.Location = New System.Drawing.Point(10, 5)
        Me.cmdMostrarTodos.Size = New System.Drawing.Size(150, 50)
        Me.cmdMostrarTodos.Name = "cmdMostrarTodos"
        Me.cmdSoloValidos.Location = New System.Drawing.Point(170, 5)
        Me.cmdSoloValidos.Size = New System.Drawing.Size(150, 50)
        Me.cmdSoloValidos.Name = "cmdSoloValidos"
        Me.frLista.Location = New System.Drawing.Point(0, 40)
        Me.frLista.Size = New System.Drawing.Size(1000, 80)
        Me.frLista.Name = "frLista"
        Me.Label1.Location = New System.Drawing.Point(10, 5)
        Me.Label1.Size = New System.Drawing.Size(300, 20)
        Me.Label1.Name = "Label1"
        Me.Label2.Location = New System.Drawing.Point(10, 30)
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.Name = "Label2"
        Me.txtCreditos.Location = New System.Drawing.Point(90, 30)
        Me.txtCreditos.Size = New System.Drawing.Size(80, 20)
        Me.txtCreditos.Name = "txtCreditos"
        Me.Label3.Location = New System.Drawing.Point(180, 30)
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.Name = "Label3"
        Me.txtTotal.Location = New System.Drawing.Point(240, 30)
        Me.txtTotal.Size = New System.Drawing.Size(60, 20)
        Me.txtTotal.Name = "txtTotal"
        Me.Label4.Location = New System.Drawing.Point(310, 30)
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.Name = "Label4"
        Me.txtValidos.Location = New System.Drawing.Point(370, 30)
        Me.txtValidos.Size = New System.Drawing.Size(60, 20)
        Me.txtValidos.Name = "txtValidos"
        Me.Label6.Location = New System.Drawing.Point(440, 30)
        Me.Label6.Size = New System.Drawing.Size(60, 20)
        Me.Label6.Name = "Label6"
        Me.txtEnviar.Location = New System.Drawing.Point(500, 30)
        Me.txtEnviar.Size = New System.Drawing.Size(60, 20)
        Me.txtEnviar.Name = "txtEnviar"
        Me.frLeyendaColor.Location = New System.Drawing.Point(580, 30)
        Me.frLeyendaColor.Size = New System.Drawing.Size(20, 20)
        Me.frLeyendaColor.Name = "frLeyendaColor"
        Me.gridCitas.Location = New System.Drawing.Point(0, 120)
        Me.gridCitas.Size = New System.Drawing.Size(1000, 470)
        Me.gridCitas.Name = "gridCitas"
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 118)
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1000, 2)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.frEnvio.Location = New System.Drawing.Point(300, 250)
        Me.frEnvio.Size = New System.Drawing.Size(400, 120)
        Me.frEnvio.Name = "frEnvio"
        Me.lblMensajeEnvio.Location = New System.Drawing.Point(10, 10)
        Me.lblMensajeEnvio.Size = New System.Drawing.Size(380, 40)
        Me.lblMensajeEnvio.Name = "lblMensajeEnvio"
        Me.Label8.Location = New System.Drawing.Point(10, 55)
        Me.Label8.Size = New System.Drawing.Size(380, 20)
        Me.Label8.Name = "Label8"
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 80)
        Me.ProgressBar1.Size = New System.Drawing.Size(380, 25)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.frErrorCreditos.Location = New System.Drawing.Point(300, 250)
        Me.frErrorCreditos.Size = New System.Drawing.Size(400, 120)
        Me.frErrorCreditos.Name = "frErrorCreditos"
        Me.Label7.Location = New System.Drawing.Point(10, 10)
        Me.Label7.Size = New System.Drawing.Size(380, 40)
        Me.Label7.Name = "Label7"
        Me.Button1.Location = New System.Drawing.Point(10, 60)
        Me.Button1.Size = New System.Drawing.Size(150, 40)
        Me.Button1.Name = "Button1"
        Me.lbIdiomas.Location = New System.Drawing.Point(0, 0)
        Me.lbIdiomas.Size = New System.Drawing.Size(40, 30)
        Me.lbIdiomas.Name = "lbIdiomas"
        Me.fr_Zoom1.Location = New System.Drawing.Point(40, 0)
        Me.fr_Zoom1.Size = New System.Drawing.Size(20, 30)
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom2.Location = New System.Drawing.Point(62, 0)
        Me.fr_Zoom2.Size = New System.Drawing.Size(20, 30)
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom3.Location = New System.Drawing.Point(84, 0)
        Me.fr_Zoom3.Size = New System.Drawing.Size(20, 30)
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom4.Location = New System.Drawing.Point(106, 0)
        Me.fr_Zoom4.Size = New System.Drawing.Size(20, 30)
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.lblTitulo.Text = "Recordatorio de citas"
        Me.Label9.Text = "Fecha"
        Me.cmdEnviar.Text = "Enviar"
        Me.cmdInforme.Text = "Informe"
        Me.cmd_Ayuda.Text = "?"
        Me.cmd_Salir.Text = "Salir"
        Me.cmdMostrarTodos.Text = "Mostrar todos"
        Me.cmdSoloValidos.Text = "Sólo válidos"
        Me.Label1.Text = "Créditos y mensajes"
        Me.Label2.Text = "Créditos"
        Me.Label3.Text = "Total"
        Me.Label4.Text = "Válidos"
        Me.Label6.Text = "A enviar"
        Me.Label8.Text = "Enviando"
        Me.Label7.Text = "No hay créditos suficientes."
        Me.Button1.Text = "Comprar"
        Me.frEnvio.Visible = False
        Me.frErrorCreditos.Visible = False
        Me.fecha.Name = "fecha"
        Me.fecha.DataPropertyName = "fecha"
        Me.fecha.HeaderText = "Fecha"
        Me.hora.Name = "hora"
        Me.hora.DataPropertyName = "hora"
        Me.hora.HeaderText = "Hora"
        Me.cliente.Name = "cliente"
        Me.cliente.DataPropertyName = "cliente"
        Me.cliente.HeaderText = "Cliente"
        Me.telefono.Name = "telefono"
        Me.telefono.DataPropertyName = "telefono"
        Me.telefono.HeaderText = "Teléfono"
        Me.motivo.Name = "motivo"
        Me.motivo.DataPropertyName = "motivo"
        Me.motivo.HeaderText = "Motivo"
        Me.empleado.Name = "empleado"
        Me.empleado.DataPropertyName = "empleado"
        Me.empleado.HeaderText = "Empleado"
        Me.enviarahora.Name = "enviarahora"
        Me.enviarahora.DataPropertyName = "enviarahora"
        Me.enviarahora.HeaderText = "Enviar ahora"
        Me.enviar.Name = "enviar"
        Me.enviar.DataPropertyName = "enviar"
        Me.enviar.HeaderText = "Enviar"
        Me.num_cita.Name = "num_cita"
        Me.num_cita.DataPropertyName = "num_cita"
        Me.num_cita.HeaderText = "Cita"
        Me.enviado.Name = "enviado"
        Me.enviado.DataPropertyName = "enviado"
        Me.enviado.HeaderText = "Enviado"
        Me.codCliente.Name = "codCliente"
        Me.codCliente.DataPropertyName = "codCliente"
        Me.codCliente.HeaderText = "Cliente"
        Me.gridCitas.AllowUserToAddRows = False
        Me.gridCitas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fecha, Me.hora, Me.cliente, Me.telefono, Me.motivo, Me.empleado, Me.enviarahora, Me.enviar, Me.num_cita, Me.enviado, Me.codCliente})
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.Label9)
        Me.fr_cabecera.Controls.Add(Me.dtFecha)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.fr_botones.Controls.Add(Me.cmdEnviar)
        Me.fr_botones.Controls.Add(Me.cmdInforme)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        Me.fr_botones.Controls.Add(Me.cmdMostrarTodos)
        Me.fr_botones.Controls.Add(Me.cmdSoloValidos)
        Me.frLista.Controls.Add(Me.Label1)
        Me.frLista.Controls.Add(Me.Label2)
        Me.frLista.Controls.Add(Me.txtCreditos)
        Me.frLista.Controls.Add(Me.Label3)
        Me.frLista.Controls.Add(Me.txtTotal)
        Me.frLista.Controls.Add(Me.Label4)
        Me.frLista.Controls.Add(Me.txtValidos)
        Me.frLista.Controls.Add(Me.Label6)
        Me.frLista.Controls.Add(Me.txtEnviar)
        Me.frLista.Controls.Add(Me.frLeyendaColor)
        Me.frEnvio.Controls.Add(Me.lblMensajeEnvio)
        Me.frEnvio.Controls.Add(Me.Label8)
        Me.frEnvio.Controls.Add(Me.ProgressBar1)
        Me.frErrorCreditos.Controls.Add(Me.Label7)
        Me.frErrorCreditos.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Controls.Add(Me.frLista)
        Me.Controls.Add(Me.fr_SeparacionH1)
        Me.Controls.Add(Me.gridCitas)
        Me.Controls.Add(Me.frEnvio)
        Me.Controls.Add(Me.frErrorCreditos)
        Me.Controls.Add(Me.fr_botones)
        Me.frEnvio.BringToFront()
        Me.frErrorCreditos.BringToFront()
        Me.ClientSize = New System.Drawing.Size(1000, 660)
        Me.Text = "Citas"
        AddHandler Me.cmd_Salir.Click, AddressOf CloseButtonClick
        AddHandler Me.cmdInforme.Click, AddressOf OpenReportFile
        AddHandler Me.gridCitas.CellClick, AddressOf GridCellClick
        AddHandler Me.tmrProgreso.Tick, AddressOf OnProgressTick
        AddHandler Me.dtFecha.ValueChanged, AddressOf OnReloadClick
        AddHandler Me.cmdSoloValidos.Click, AddressOf OnShowValidClick
        AddHandler Me.cmdMostrarTodos.Click, AddressOf OnShowAllClick
        AddHandler Me.cmdEnviar.Click, AddressOf OnSendClick
        AddHandler Me.fr_Zoom1.Click, AddressOf ReduceResolution
        AddHandler Me.ImagenTitulo.Click, AddressOf RefreshColors
    End Sub

    Private Sub frmCitas_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadCredits()
        LoadCitas()
    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnvioIndividual
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnvioIndividual))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.frError = New System.Windows.Forms.Panel()
        Me.cmdInforme = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.frEnvio = New System.Windows.Forms.Panel()
        Me.lblMensajeEnvio = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMensaje = New System.Windows.Forms.TextBox()
        Me.cmdSeleccionPlantilla = New System.Windows.Forms.Button()
        Me.lblNumCaracteres = New System.Windows.Forms.Label()
        Me.lblNomCliente = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdBuscarCliente = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRemitente = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tmrProgreso = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.frError.SuspendLayout()
        Me.frEnvio.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.frError)
        Me.Panel1.Controls.Add(Me.frEnvio)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Controls.Add(Me.cmd_Salir)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(670, 525)
        Me.Panel1.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(123, 133)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(411, 63)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Enviando"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label10.Visible = False
        '
        'frError
        '
        Me.frError.Controls.Add(Me.cmdInforme)
        Me.frError.Controls.Add(Me.Label6)
        Me.frError.Location = New System.Drawing.Point(6, 302)
        Me.frError.Name = "frError"
        Me.frError.Size = New System.Drawing.Size(595, 74)
        Me.frError.TabIndex = 5
        Me.frError.Visible = False
        '
        'cmdInforme
        '
        Me.cmdInforme.BackColor = System.Drawing.Color.White
        Me.cmdInforme.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInforme.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInforme.Image = CType(resources.GetObject("cmdInforme.Image"), System.Drawing.Image)
        Me.cmdInforme.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdInforme.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdInforme.Location = New System.Drawing.Point(471, 14)
        Me.cmdInforme.Name = "cmdInforme"
        Me.cmdInforme.Size = New System.Drawing.Size(110, 52)
        Me.cmdInforme.TabIndex = 9
        Me.cmdInforme.Text = "Informe"
        Me.cmdInforme.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(9, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(456, 52)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Hubo algún problema al contactar con el centro de mensajes. Revise los datos y lu" &
    "ego puede consultar el informe que se ha generado."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frEnvio
        '
        Me.frEnvio.Controls.Add(Me.lblMensajeEnvio)
        Me.frEnvio.Controls.Add(Me.Label5)
        Me.frEnvio.Controls.Add(Me.ProgressBar1)
        Me.frEnvio.Location = New System.Drawing.Point(71, 285)
        Me.frEnvio.Name = "frEnvio"
        Me.frEnvio.Size = New System.Drawing.Size(528, 97)
        Me.frEnvio.TabIndex = 4
        Me.frEnvio.Visible = False
        '
        'lblMensajeEnvio
        '
        Me.lblMensajeEnvio.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajeEnvio.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMensajeEnvio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMensajeEnvio.Location = New System.Drawing.Point(286, 14)
        Me.lblMensajeEnvio.Name = "lblMensajeEnvio"
        Me.lblMensajeEnvio.Size = New System.Drawing.Size(237, 74)
        Me.lblMensajeEnvio.TabIndex = 2
        Me.lblMensajeEnvio.Text = "Enviando"
        Me.lblMensajeEnvio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMensajeEnvio.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(10, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "0"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 14)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(272, 74)
        Me.ProgressBar1.TabIndex = 0
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAceptar.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptar.Location = New System.Drawing.Point(512, 454)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(125, 65)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "E&nviar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Salir.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(381, 454)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(125, 65)
        Me.cmd_Salir.TabIndex = 9
        Me.cmd_Salir.Text = "&Cerrar"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtMensaje)
        Me.Panel2.Controls.Add(Me.cmdSeleccionPlantilla)
        Me.Panel2.Controls.Add(Me.lblNumCaracteres)
        Me.Panel2.Controls.Add(Me.lblNomCliente)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.cmdBuscarCliente)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtTelefono)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txtRemitente)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(8, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(634, 231)
        Me.Panel2.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(134, 73)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Mensaje:"
        '
        'txtMensaje
        '
        Me.txtMensaje.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMensaje.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMensaje.Location = New System.Drawing.Point(149, 96)
        Me.txtMensaje.MaxLength = 639
        Me.txtMensaje.Multiline = True
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.Size = New System.Drawing.Size(480, 120)
        Me.txtMensaje.TabIndex = 3
        '
        'cmdSeleccionPlantilla
        '
        Me.cmdSeleccionPlantilla.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdSeleccionPlantilla.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSeleccionPlantilla.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSeleccionPlantilla.Image = CType(resources.GetObject("cmdSeleccionPlantilla.Image"), System.Drawing.Image)
        Me.cmdSeleccionPlantilla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSeleccionPlantilla.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSeleccionPlantilla.Location = New System.Drawing.Point(435, 3)
        Me.cmdSeleccionPlantilla.Name = "cmdSeleccionPlantilla"
        Me.cmdSeleccionPlantilla.Size = New System.Drawing.Size(194, 70)
        Me.cmdSeleccionPlantilla.TabIndex = 1
        Me.cmdSeleccionPlantilla.Text = "Plantilla"
        Me.cmdSeleccionPlantilla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSeleccionPlantilla.UseVisualStyleBackColor = True
        '
        'lblNumCaracteres
        '
        Me.lblNumCaracteres.AutoSize = True
        Me.lblNumCaracteres.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumCaracteres.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNumCaracteres.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNumCaracteres.Location = New System.Drawing.Point(8, 218)
        Me.lblNumCaracteres.Name = "lblNumCaracteres"
        Me.lblNumCaracteres.Size = New System.Drawing.Size(16, 17)
        Me.lblNumCaracteres.TabIndex = 10
        Me.lblNumCaracteres.Text = "0"
        Me.lblNumCaracteres.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomCliente
        '
        Me.lblNomCliente.AutoSize = True
        Me.lblNomCliente.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomCliente.Location = New System.Drawing.Point(289, 40)
        Me.lblNomCliente.Name = "lblNomCliente"
        Me.lblNomCliente.Size = New System.Drawing.Size(16, 17)
        Me.lblNomCliente.TabIndex = 9
        Me.lblNomCliente.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Cliente(ID):"
        '
        'cmdBuscarCliente
        '
        Me.cmdBuscarCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdBuscarCliente.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBuscarCliente.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscarCliente.Image = CType(resources.GetObject("cmdBuscarCliente.Image"), System.Drawing.Image)
        Me.cmdBuscarCliente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuscarCliente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdBuscarCliente.Location = New System.Drawing.Point(149, 30)
        Me.cmdBuscarCliente.Name = "cmdBuscarCliente"
        Me.cmdBuscarCliente.Size = New System.Drawing.Size(134, 39)
        Me.cmdBuscarCliente.TabIndex = 11
        Me.cmdBuscarCliente.Text = "Buscar"
        Me.cmdBuscarCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBuscarCliente.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 17)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "(639 caracteres)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Teléfono*:"
        '
        'txtTelefono
        '
        Me.txtTelefono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelefono.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono.Location = New System.Drawing.Point(149, 165)
        Me.txtTelefono.MaxLength = 9
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(209, 23)
        Me.txtTelefono.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Remite nº*:"
        '
        'txtRemitente
        '
        Me.txtRemitente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemitente.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemitente.Location = New System.Drawing.Point(149, 0)
        Me.txtRemitente.MaxLength = 29
        Me.txtRemitente.Name = "txtRemitente"
        Me.txtRemitente.Size = New System.Drawing.Size(209, 23)
        Me.txtRemitente.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 239)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(244, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "* = Campos obligatorios"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(667, 41)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "SMS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrProgreso
        '
        Me.tmrProgreso.Interval = 1000
        '
        'frmEnvioIndividual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 525)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEnvioIndividual"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS"
        Me.Panel1.ResumeLayout(False)
        Me.frError.ResumeLayout(False)
        Me.frEnvio.ResumeLayout(False)
        Me.frEnvio.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRemitente As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents frEnvio As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdSeleccionPlantilla As System.Windows.Forms.Button
    Friend WithEvents txtMensaje As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarCliente As System.Windows.Forms.Button
    Friend WithEvents lblNomCliente As System.Windows.Forms.Label
    Friend WithEvents frError As System.Windows.Forms.Panel
    Friend WithEvents cmdInforme As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblMensajeEnvio As System.Windows.Forms.Label
    Friend WithEvents tmrProgreso As System.Windows.Forms.Timer
    Friend WithEvents lblNumCaracteres As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class

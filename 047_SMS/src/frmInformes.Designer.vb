<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInformes
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInformes))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.frErrorRegistro = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblInfoError = New System.Windows.Forms.Label()
        Me.cmdGrafica = New System.Windows.Forms.Button()
        Me.cmdFallidos = New System.Windows.Forms.Button()
        Me.cmdEnviosXCliente = New System.Windows.Forms.Button()
        Me.cmdHistEnvios = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtDisponibles = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdActualizarCreditos = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEmpresa = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemitente = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.frErrorRegistro.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.frErrorRegistro)
        Me.Panel1.Controls.Add(Me.cmdGrafica)
        Me.Panel1.Controls.Add(Me.cmdFallidos)
        Me.Panel1.Controls.Add(Me.cmdEnviosXCliente)
        Me.Panel1.Controls.Add(Me.cmdHistEnvios)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.cmd_Salir)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(798, 622)
        Me.Panel1.TabIndex = 0
        '
        'frErrorRegistro
        '
        Me.frErrorRegistro.BackColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.frErrorRegistro.Controls.Add(Me.Label10)
        Me.frErrorRegistro.Controls.Add(Me.lblInfoError)
        Me.frErrorRegistro.Location = New System.Drawing.Point(15, 514)
        Me.frErrorRegistro.Name = "frErrorRegistro"
        Me.frErrorRegistro.Size = New System.Drawing.Size(772, 44)
        Me.frErrorRegistro.TabIndex = 18
        Me.frErrorRegistro.Visible = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(2, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(278, 25)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Error en el Registro:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInfoError
        '
        Me.lblInfoError.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoError.Location = New System.Drawing.Point(282, 6)
        Me.lblInfoError.Name = "lblInfoError"
        Me.lblInfoError.Size = New System.Drawing.Size(487, 25)
        Me.lblInfoError.TabIndex = 9
        Me.lblInfoError.Text = "Etiqueta"
        Me.lblInfoError.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdGrafica
        '
        Me.cmdGrafica.BackColor = System.Drawing.Color.White
        Me.cmdGrafica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGrafica.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.cmdGrafica.Image = CType(resources.GetObject("cmdGrafica.Image"), System.Drawing.Image)
        Me.cmdGrafica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrafica.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmdGrafica.Location = New System.Drawing.Point(408, 403)
        Me.cmdGrafica.Name = "cmdGrafica"
        Me.cmdGrafica.Size = New System.Drawing.Size(346, 100)
        Me.cmdGrafica.TabIndex = 130
        Me.cmdGrafica.Text = "Gráfica de Envíos"
        Me.cmdGrafica.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdGrafica.UseVisualStyleBackColor = False
        '
        'cmdFallidos
        '
        Me.cmdFallidos.BackColor = System.Drawing.Color.White
        Me.cmdFallidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFallidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.cmdFallidos.Image = CType(resources.GetObject("cmdFallidos.Image"), System.Drawing.Image)
        Me.cmdFallidos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFallidos.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmdFallidos.Location = New System.Drawing.Point(34, 23)
        Me.cmdFallidos.Name = "cmdFallidos"
        Me.cmdFallidos.Size = New System.Drawing.Size(357, 106)
        Me.cmdFallidos.TabIndex = 123
        Me.cmdFallidos.Text = "SMS Fallidos"
        Me.cmdFallidos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdFallidos.UseVisualStyleBackColor = False
        '
        'cmdEnviosXCliente
        '
        Me.cmdEnviosXCliente.BackColor = System.Drawing.Color.White
        Me.cmdEnviosXCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnviosXCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.cmdEnviosXCliente.Image = CType(resources.GetObject("cmdEnviosXCliente.Image"), System.Drawing.Image)
        Me.cmdEnviosXCliente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEnviosXCliente.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmdEnviosXCliente.Location = New System.Drawing.Point(408, 145)
        Me.cmdEnviosXCliente.Name = "cmdEnviosXCliente"
        Me.cmdEnviosXCliente.Size = New System.Drawing.Size(346, 105)
        Me.cmdEnviosXCliente.TabIndex = 121
        Me.cmdEnviosXCliente.Text = "Envíos por Cliente"
        Me.cmdEnviosXCliente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdEnviosXCliente.UseVisualStyleBackColor = False
        '
        'cmdHistEnvios
        '
        Me.cmdHistEnvios.BackColor = System.Drawing.Color.White
        Me.cmdHistEnvios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHistEnvios.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.cmdHistEnvios.Image = CType(resources.GetObject("cmdHistEnvios.Image"), System.Drawing.Image)
        Me.cmdHistEnvios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHistEnvios.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmdHistEnvios.Location = New System.Drawing.Point(34, 145)
        Me.cmdHistEnvios.Name = "cmdHistEnvios"
        Me.cmdHistEnvios.Size = New System.Drawing.Size(357, 105)
        Me.cmdHistEnvios.TabIndex = 122
        Me.cmdHistEnvios.Text = "Histórico de Envíos"
        Me.cmdHistEnvios.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdHistEnvios.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.Panel3.Controls.Add(Me.txtDisponibles)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.cmdActualizarCreditos)
        Me.Panel3.Location = New System.Drawing.Point(17, 493)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(770, 44)
        Me.Panel3.TabIndex = 133
        '
        'txtDisponibles
        '
        Me.txtDisponibles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDisponibles.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisponibles.Location = New System.Drawing.Point(381, 9)
        Me.txtDisponibles.MaxLength = 100
        Me.txtDisponibles.Name = "txtDisponibles"
        Me.txtDisponibles.ReadOnly = True
        Me.txtDisponibles.Size = New System.Drawing.Size(111, 20)
        Me.txtDisponibles.TabIndex = 144
        Me.txtDisponibles.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(129, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(166, 22)
        Me.Label5.TabIndex = 143
        Me.Label5.Text = "Créditos disponibles:"
        '
        'cmdActualizarCreditos
        '
        Me.cmdActualizarCreditos.BackColor = System.Drawing.Color.White
        Me.cmdActualizarCreditos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdActualizarCreditos.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdActualizarCreditos.Image = CType(resources.GetObject("cmdActualizarCreditos.Image"), System.Drawing.Image)
        Me.cmdActualizarCreditos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdActualizarCreditos.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmdActualizarCreditos.Location = New System.Drawing.Point(505, 1)
        Me.cmdActualizarCreditos.Name = "cmdActualizarCreditos"
        Me.cmdActualizarCreditos.Size = New System.Drawing.Size(254, 41)
        Me.cmdActualizarCreditos.TabIndex = 142
        Me.cmdActualizarCreditos.Text = "Actualizar Créditos"
        Me.cmdActualizarCreditos.UseVisualStyleBackColor = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.White
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmd_Salir.Location = New System.Drawing.Point(33, 566)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(79, 40)
        Me.cmd_Salir.TabIndex = 111
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.txtEmail)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txtTelefono)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txtEmpresa)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txtRemitente)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(15, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(772, 539)
        Me.Panel2.TabIndex = 131
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(262, 244)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(308, 20)
        Me.txtEmail.TabIndex = 143
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(202, 241)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 22)
        Me.Label6.TabIndex = 142
        Me.Label6.Text = "Email:"
        '
        'txtTelefono
        '
        Me.txtTelefono.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTelefono.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono.Location = New System.Drawing.Point(262, 196)
        Me.txtTelefono.MaxLength = 100
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.ReadOnly = True
        Me.txtTelefono.Size = New System.Drawing.Size(308, 20)
        Me.txtTelefono.TabIndex = 141
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(206, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 22)
        Me.Label4.TabIndex = 140
        Me.Label4.Text = "Tfno:"
        '
        'txtEmpresa
        '
        Me.txtEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpresa.Location = New System.Drawing.Point(262, 46)
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.txtEmpresa.ReadOnly = True
        Me.txtEmpresa.Size = New System.Drawing.Size(308, 20)
        Me.txtEmpresa.TabIndex = 139
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(179, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 22)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "Empresa:"
        '
        'txtRemitente
        '
        Me.txtRemitente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRemitente.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemitente.Location = New System.Drawing.Point(262, 99)
        Me.txtRemitente.MaxLength = 11
        Me.txtRemitente.Name = "txtRemitente"
        Me.txtRemitente.ReadOnly = True
        Me.txtRemitente.Size = New System.Drawing.Size(308, 20)
        Me.txtRemitente.TabIndex = 137
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(175, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 22)
        Me.Label1.TabIndex = 136
        Me.Label1.Text = "Remitente:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 20)
        Me.Label2.TabIndex = 131
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmInformes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 622)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmInformes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmInformes"
        Me.Panel1.ResumeLayout(False)
        Me.frErrorRegistro.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents frErrorRegistro As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblInfoError As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRemitente As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDisponibles As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdActualizarCreditos As System.Windows.Forms.Button
    Friend WithEvents cmdGrafica As System.Windows.Forms.Button
    Friend WithEvents cmdFallidos As System.Windows.Forms.Button
    Friend WithEvents cmdEnviosXCliente As System.Windows.Forms.Button
    Friend WithEvents cmdHistEnvios As System.Windows.Forms.Button
End Class

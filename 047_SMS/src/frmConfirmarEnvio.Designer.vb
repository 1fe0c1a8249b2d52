<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfirmarEnvio
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfirmarEnvio))
        Me.frConfirmaEnvio = New System.Windows.Forms.Panel()
        Me.frConfirmacionMasivo = New System.Windows.Forms.Panel()
        Me.txtNumEnvios = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.frConfirmacionIndividual = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMensaje = New System.Windows.Forms.TextBox()
        Me.lblTelCliente = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblNomCliente = New System.Windows.Forms.Label()
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.frConfirmaEnvio.SuspendLayout()
        Me.frConfirmacionMasivo.SuspendLayout()
        Me.frConfirmacionIndividual.SuspendLayout()
        Me.SuspendLayout()
        '
        'frConfirmaEnvio
        '
        Me.frConfirmaEnvio.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.frConfirmaEnvio.Controls.Add(Me.frConfirmacionMasivo)
        Me.frConfirmaEnvio.Controls.Add(Me.cmdCancelar)
        Me.frConfirmaEnvio.Controls.Add(Me.cmdAceptar)
        Me.frConfirmaEnvio.Controls.Add(Me.frConfirmacionIndividual)
        Me.frConfirmaEnvio.Controls.Add(Me.fr_SeparacionH2)
        Me.frConfirmaEnvio.Controls.Add(Me.Label10)
        Me.frConfirmaEnvio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frConfirmaEnvio.Location = New System.Drawing.Point(0, 0)
        Me.frConfirmaEnvio.Name = "frConfirmaEnvio"
        Me.frConfirmaEnvio.Size = New System.Drawing.Size(480, 260)
        Me.frConfirmaEnvio.TabIndex = 0
        '
        'frConfirmacionMasivo
        '
        Me.frConfirmacionMasivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.frConfirmacionMasivo.Controls.Add(Me.txtNumEnvios)
        Me.frConfirmacionMasivo.Controls.Add(Me.Label14)
        Me.frConfirmacionMasivo.Controls.Add(Me.Label11)
        Me.frConfirmacionMasivo.Location = New System.Drawing.Point(12, 52)
        Me.frConfirmacionMasivo.Name = "frConfirmacionMasivo"
        Me.frConfirmacionMasivo.Size = New System.Drawing.Size(456, 140)
        Me.frConfirmacionMasivo.TabIndex = 5
        Me.frConfirmacionMasivo.Visible = False
        '
        'txtNumEnvios
        '
        Me.txtNumEnvios.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumEnvios.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumEnvios.Location = New System.Drawing.Point(300, 55)
        Me.txtNumEnvios.Name = "txtNumEnvios"
        Me.txtNumEnvios.ReadOnly = True
        Me.txtNumEnvios.Size = New System.Drawing.Size(100, 26)
        Me.txtNumEnvios.TabIndex = 2
        Me.txtNumEnvios.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(20, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(270, 26)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = ""
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(20, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = ""
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.White
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelar.Location = New System.Drawing.Point(250, 204)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(130, 44)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = ""
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.White
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptar.Location = New System.Drawing.Point(100, 204)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(130, 44)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = ""
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'frConfirmacionIndividual
        '
        Me.frConfirmacionIndividual.Controls.Add(Me.Label13)
        Me.frConfirmacionIndividual.Controls.Add(Me.Label12)
        Me.frConfirmacionIndividual.Controls.Add(Me.txtMensaje)
        Me.frConfirmacionIndividual.Controls.Add(Me.lblTelCliente)
        Me.frConfirmacionIndividual.Controls.Add(Me.Label5)
        Me.frConfirmacionIndividual.Controls.Add(Me.lblNomCliente)
        Me.frConfirmacionIndividual.Location = New System.Drawing.Point(12, 52)
        Me.frConfirmacionIndividual.Name = "frConfirmacionIndividual"
        Me.frConfirmacionIndividual.Size = New System.Drawing.Size(456, 140)
        Me.frConfirmacionIndividual.TabIndex = 2
        Me.frConfirmacionIndividual.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 16)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 16)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = ""
        '
        'txtMensaje
        '
        Me.txtMensaje.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtMensaje.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMensaje.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMensaje.Location = New System.Drawing.Point(10, 80)
        Me.txtMensaje.Multiline = True
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.ReadOnly = True
        Me.txtMensaje.Size = New System.Drawing.Size(436, 55)
        Me.txtMensaje.TabIndex = 3
        '
        'lblTelCliente
        '
        Me.lblTelCliente.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelCliente.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTelCliente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTelCliente.Location = New System.Drawing.Point(120, 35)
        Me.lblTelCliente.Name = "lblTelCliente"
        Me.lblTelCliente.Size = New System.Drawing.Size(320, 20)
        Me.lblTelCliente.TabIndex = 2
        Me.lblTelCliente.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = ""
        '
        'lblNomCliente
        '
        Me.lblNomCliente.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomCliente.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomCliente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomCliente.Location = New System.Drawing.Point(120, 10)
        Me.lblNomCliente.Name = "lblNomCliente"
        Me.lblNomCliente.Size = New System.Drawing.Size(320, 20)
        Me.lblNomCliente.TabIndex = 0
        Me.lblNomCliente.Text = ""
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(12, 44)
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(456, 2)
        Me.fr_SeparacionH2.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(12, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(456, 32)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = ""
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmConfirmarEnvio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 260)
        Me.Controls.Add(Me.frConfirmaEnvio)
        Me.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmConfirmarEnvio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmConfirmarEnvio"
        Me.frConfirmaEnvio.ResumeLayout(False)
        Me.frConfirmacionMasivo.ResumeLayout(False)
        Me.frConfirmacionMasivo.PerformLayout()
        Me.frConfirmacionIndividual.ResumeLayout(False)
        Me.frConfirmacionIndividual.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frConfirmaEnvio As System.Windows.Forms.Panel
    Friend WithEvents frConfirmacionMasivo As System.Windows.Forms.Panel
    Friend WithEvents txtNumEnvios As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents frConfirmacionIndividual As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMensaje As System.Windows.Forms.TextBox
    Friend WithEvents lblTelCliente As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblNomCliente As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class

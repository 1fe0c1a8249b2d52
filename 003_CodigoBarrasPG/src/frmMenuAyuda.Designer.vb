<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenuAyuda
  Inherits System.Windows.Forms.Form

  'Descartar reemplazos del formulario después de borrarlo
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenuAyuda))
    Me.frHijo = New System.Windows.Forms.Panel()
    Me.fr_botones = New System.Windows.Forms.Panel()
    Me.cmd_Salir = New System.Windows.Forms.Button()
    Me.lblTitulo = New System.Windows.Forms.Label()
    Me.frCabecera = New System.Windows.Forms.Panel()
    Me.cmdManual = New System.Windows.Forms.Button()
    Me.cmdWhatsapp = New System.Windows.Forms.Button()
    Me.cmdFormulario = New System.Windows.Forms.Button()
    Me.cmdOnline = New System.Windows.Forms.Button()
    Me.frHijo.SuspendLayout()
    Me.fr_botones.SuspendLayout()
    Me.frCabecera.SuspendLayout()
    Me.SuspendLayout()
    '
    'frHijo
    '
    Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(214, Byte), Integer))
    Me.frHijo.Controls.Add(Me.cmdManual)
    Me.frHijo.Controls.Add(Me.cmdWhatsapp)
    Me.frHijo.Controls.Add(Me.cmdFormulario)
    Me.frHijo.Controls.Add(Me.cmdOnline)
    Me.frHijo.Location = New System.Drawing.Point(-1, 84)
    Me.frHijo.Name = "frHijo"
    Me.frHijo.Size = New System.Drawing.Size(1032, 538)
    Me.frHijo.TabIndex = 25
    '
    'fr_botones
    '
    Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(118, Byte), Integer))
    Me.fr_botones.Controls.Add(Me.cmd_Salir)
    Me.fr_botones.Location = New System.Drawing.Point(-1, 623)
    Me.fr_botones.Name = "fr_botones"
    Me.fr_botones.Size = New System.Drawing.Size(1032, 109)
    Me.fr_botones.TabIndex = 26
    '
    'cmd_Salir
    '
    Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
    Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.cmd_Salir.Location = New System.Drawing.Point(262, 19)
    Me.cmd_Salir.Name = "cmd_Salir"
    Me.cmd_Salir.Size = New System.Drawing.Size(500, 60)
    Me.cmd_Salir.TabIndex = 134
    Me.cmd_Salir.Text = "Salir"
    Me.cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.cmd_Salir.UseVisualStyleBackColor = False
    '
    'lblTitulo
    '
    Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
    Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblTitulo.Location = New System.Drawing.Point(3, 20)
    Me.lblTitulo.Name = "lblTitulo"
    Me.lblTitulo.Size = New System.Drawing.Size(1002, 38)
    Me.lblTitulo.TabIndex = 14
    Me.lblTitulo.Text = "MENÚ AYUDA"
    Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'frCabecera
    '
    Me.frCabecera.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(118, Byte), Integer))
    Me.frCabecera.Controls.Add(Me.lblTitulo)
    Me.frCabecera.Location = New System.Drawing.Point(-1, 0)
    Me.frCabecera.Name = "frCabecera"
    Me.frCabecera.Size = New System.Drawing.Size(1032, 83)
    Me.frCabecera.TabIndex = 24
    '
    'cmdManual
    '
    Me.cmdManual.BackColor = System.Drawing.Color.White
    Me.cmdManual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdManual.Image = CType(resources.GetObject("cmdManual.Image"), System.Drawing.Image)
    Me.cmdManual.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdManual.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.cmdManual.Location = New System.Drawing.Point(276, 108)
    Me.cmdManual.Name = "cmdManual"
    Me.cmdManual.Size = New System.Drawing.Size(441, 56)
    Me.cmdManual.TabIndex = 32
    Me.cmdManual.Text = "Manual de Usuario"
    Me.cmdManual.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdManual.UseVisualStyleBackColor = False
    '
    'cmdWhatsapp
    '
    Me.cmdWhatsapp.BackColor = System.Drawing.Color.White
    Me.cmdWhatsapp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdWhatsapp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdWhatsapp.Image = CType(resources.GetObject("cmdWhatsapp.Image"), System.Drawing.Image)
    Me.cmdWhatsapp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdWhatsapp.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.cmdWhatsapp.Location = New System.Drawing.Point(276, 314)
    Me.cmdWhatsapp.Name = "cmdWhatsapp"
    Me.cmdWhatsapp.Size = New System.Drawing.Size(441, 56)
    Me.cmdWhatsapp.TabIndex = 31
    Me.cmdWhatsapp.Text = "Contactar por Whatsapp"
    Me.cmdWhatsapp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdWhatsapp.UseVisualStyleBackColor = False
    '
    'cmdFormulario
    '
    Me.cmdFormulario.BackColor = System.Drawing.Color.White
    Me.cmdFormulario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdFormulario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdFormulario.Image = CType(resources.GetObject("cmdFormulario.Image"), System.Drawing.Image)
    Me.cmdFormulario.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdFormulario.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.cmdFormulario.Location = New System.Drawing.Point(276, 242)
    Me.cmdFormulario.Name = "cmdFormulario"
    Me.cmdFormulario.Size = New System.Drawing.Size(441, 56)
    Me.cmdFormulario.TabIndex = 30
    Me.cmdFormulario.Text = "Rellenar Formulario de Soporte"
    Me.cmdFormulario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdFormulario.UseVisualStyleBackColor = False
    '
    'cmdOnline
    '
    Me.cmdOnline.BackColor = System.Drawing.Color.White
    Me.cmdOnline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdOnline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdOnline.Image = CType(resources.GetObject("cmdOnline.Image"), System.Drawing.Image)
    Me.cmdOnline.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdOnline.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.cmdOnline.Location = New System.Drawing.Point(276, 175)
    Me.cmdOnline.Name = "cmdOnline"
    Me.cmdOnline.Size = New System.Drawing.Size(441, 56)
    Me.cmdOnline.TabIndex = 29
    Me.cmdOnline.Text = "Guía Online"
    Me.cmdOnline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdOnline.UseVisualStyleBackColor = False
    '
    'frmMenuAyuda
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1008, 729)
    Me.Controls.Add(Me.frHijo)
    Me.Controls.Add(Me.fr_botones)
    Me.Controls.Add(Me.frCabecera)
    Me.Name = "frmMenuAyuda"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "frmMenuAyuda"
    Me.frHijo.ResumeLayout(False)
    Me.fr_botones.ResumeLayout(False)
    Me.frCabecera.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents frHijo As Panel
  Friend WithEvents fr_botones As Panel
  Friend WithEvents cmd_Salir As Button
  Friend WithEvents lblTitulo As Label
  Friend WithEvents frCabecera As Panel
  Friend WithEvents cmdManual As Button
  Friend WithEvents cmdWhatsapp As Button
  Friend WithEvents cmdFormulario As Button
  Friend WithEvents cmdOnline As Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlantillas
    Inherits System.Windows.Forms.Form

  'Form reemplaza a Dispose para limpiar la lista de componentes.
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlantillas))
    Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
    Me.editorCuerpoP1 = New LiveSwitch.TextControl.Editor()
    Me.frmPlantilla1 = New System.Windows.Forms.Panel()
    Me.picImagenUnica = New System.Windows.Forms.PictureBox()
    Me.lb_tituloprograma = New System.Windows.Forms.Label()
    Me.lblImg = New System.Windows.Forms.Label()
    Me.lblMensaje = New System.Windows.Forms.Label()
    Me.SeparacionPanelInferior = New System.Windows.Forms.Panel()
    Me.bt_salir = New System.Windows.Forms.Button()
    Me.btnVistaPrevia = New System.Windows.Forms.Button()
    Me.bt_aceptar = New System.Windows.Forms.Button()
    Me.PanelFondo = New System.Windows.Forms.Panel()
    Me.lblGuardado = New System.Windows.Forms.Label()
    Me.FrmCarga = New System.Windows.Forms.Panel()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.btnCargaNo = New System.Windows.Forms.Button()
    Me.btnCargaSi = New System.Windows.Forms.Button()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtNomPlantilla = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.SeparacionPanelSuperior = New System.Windows.Forms.Panel()
    Me.PictureBox2 = New System.Windows.Forms.PictureBox()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.tmrGuardado = New System.Windows.Forms.Timer(Me.components)
    Me.tmrResalto = New System.Windows.Forms.Timer(Me.components)
    Me.btnBorrar = New System.Windows.Forms.Button()
    Me.frmPlantilla1.SuspendLayout()
    CType(Me.picImagenUnica, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SeparacionPanelInferior.SuspendLayout()
    Me.PanelFondo.SuspendLayout()
    Me.FrmCarga.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.SeparacionPanelSuperior.SuspendLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'tmrIdiomas
    '
    Me.tmrIdiomas.Interval = 5000
    '
    'editorCuerpoP1
    '
    Me.editorCuerpoP1.BodyBackgroundColor = System.Drawing.Color.White
    Me.editorCuerpoP1.BodyHtml = Nothing
    Me.editorCuerpoP1.BodyText = Nothing
    Me.editorCuerpoP1.DocumentText = resources.GetString("editorCuerpoP1.DocumentText")
    Me.editorCuerpoP1.EditorBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.editorCuerpoP1.EditorForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.editorCuerpoP1.FontSize = CType(2, LiveSwitch.TextControl.FontSize)
    Me.editorCuerpoP1.Html = Nothing
    Me.editorCuerpoP1.Location = New System.Drawing.Point(8, 3)
    Me.editorCuerpoP1.Name = "editorCuerpoP1"
    Me.editorCuerpoP1.Size = New System.Drawing.Size(627, 176)
    Me.editorCuerpoP1.TabIndex = 11
    Me.editorCuerpoP1.Tag = "PLANTILLA"
    '
    'frmPlantilla1
    '
    Me.frmPlantilla1.Controls.Add(Me.picImagenUnica)
    Me.frmPlantilla1.Controls.Add(Me.editorCuerpoP1)
    Me.frmPlantilla1.Location = New System.Drawing.Point(3, 128)
    Me.frmPlantilla1.Name = "frmPlantilla1"
    Me.frmPlantilla1.Size = New System.Drawing.Size(636, 505)
    Me.frmPlantilla1.TabIndex = 13
    '
    'picImagenUnica
    '
    Me.picImagenUnica.BackColor = System.Drawing.Color.LightGreen
    Me.picImagenUnica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.picImagenUnica.Location = New System.Drawing.Point(0, 189)
    Me.picImagenUnica.Name = "picImagenUnica"
    Me.picImagenUnica.Size = New System.Drawing.Size(636, 313)
    Me.picImagenUnica.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.picImagenUnica.TabIndex = 12
    Me.picImagenUnica.TabStop = False
    '
    'lb_tituloprograma
    '
    Me.lb_tituloprograma.AutoSize = True
    Me.lb_tituloprograma.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lb_tituloprograma.Location = New System.Drawing.Point(68, 21)
    Me.lb_tituloprograma.Name = "lb_tituloprograma"
    Me.lb_tituloprograma.Size = New System.Drawing.Size(123, 29)
    Me.lb_tituloprograma.TabIndex = 24
    Me.lb_tituloprograma.Text = "Plantillas"
    '
    'lblImg
    '
    Me.lblImg.AutoSize = True
    Me.lblImg.BackColor = System.Drawing.Color.Transparent
    Me.lblImg.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblImg.ForeColor = System.Drawing.SystemColors.ControlLight
    Me.lblImg.Location = New System.Drawing.Point(645, 428)
    Me.lblImg.Name = "lblImg"
    Me.lblImg.Size = New System.Drawing.Size(133, 32)
    Me.lblImg.TabIndex = 7
    Me.lblImg.Text = "Imágenes"
    '
    'lblMensaje
    '
    Me.lblMensaje.AutoSize = True
    Me.lblMensaje.BackColor = System.Drawing.Color.Transparent
    Me.lblMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMensaje.ForeColor = System.Drawing.SystemColors.ControlLight
    Me.lblMensaje.Location = New System.Drawing.Point(645, 179)
    Me.lblMensaje.Name = "lblMensaje"
    Me.lblMensaje.Size = New System.Drawing.Size(268, 32)
    Me.lblMensaje.TabIndex = 6
    Me.lblMensaje.Text = "Cuerpo del correo"
    '
    'SeparacionPanelInferior
    '
    Me.SeparacionPanelInferior.BackColor = System.Drawing.Color.Transparent
    Me.SeparacionPanelInferior.Controls.Add(Me.btnBorrar)
    Me.SeparacionPanelInferior.Controls.Add(Me.bt_salir)
    Me.SeparacionPanelInferior.Controls.Add(Me.btnVistaPrevia)
    Me.SeparacionPanelInferior.Controls.Add(Me.bt_aceptar)
    Me.SeparacionPanelInferior.Location = New System.Drawing.Point(0, 658)
    Me.SeparacionPanelInferior.Name = "SeparacionPanelInferior"
    Me.SeparacionPanelInferior.Size = New System.Drawing.Size(1024, 70)
    Me.SeparacionPanelInferior.TabIndex = 1
    '
    'bt_salir
    '
    Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
    Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.bt_salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.bt_salir.ForeColor = System.Drawing.Color.Black
    Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
    Me.bt_salir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.bt_salir.Location = New System.Drawing.Point(767, 5)
    Me.bt_salir.Name = "bt_salir"
    Me.bt_salir.Size = New System.Drawing.Size(256, 60)
    Me.bt_salir.TabIndex = 233
    Me.bt_salir.Text = "CERRAR"
    Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.bt_salir.UseVisualStyleBackColor = True
    '
    'btnVistaPrevia
    '
    Me.btnVistaPrevia.BackColor = System.Drawing.Color.NavajoWhite
    Me.btnVistaPrevia.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnVistaPrevia.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.btnVistaPrevia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnVistaPrevia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnVistaPrevia.ForeColor = System.Drawing.Color.Black
    Me.btnVistaPrevia.Image = CType(resources.GetObject("btnVistaPrevia.Image"), System.Drawing.Image)
    Me.btnVistaPrevia.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnVistaPrevia.Location = New System.Drawing.Point(511, 5)
    Me.btnVistaPrevia.Name = "btnVistaPrevia"
    Me.btnVistaPrevia.Size = New System.Drawing.Size(256, 60)
    Me.btnVistaPrevia.TabIndex = 232
    Me.btnVistaPrevia.Text = "FINALIZAR"
    Me.btnVistaPrevia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnVistaPrevia.UseVisualStyleBackColor = False
    '
    'bt_aceptar
    '
    Me.bt_aceptar.BackColor = System.Drawing.Color.NavajoWhite
    Me.bt_aceptar.Cursor = System.Windows.Forms.Cursors.Hand
    Me.bt_aceptar.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.bt_aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.bt_aceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.bt_aceptar.ForeColor = System.Drawing.Color.Black
    Me.bt_aceptar.Image = CType(resources.GetObject("bt_aceptar.Image"), System.Drawing.Image)
    Me.bt_aceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.bt_aceptar.Location = New System.Drawing.Point(1, 5)
    Me.bt_aceptar.Name = "bt_aceptar"
    Me.bt_aceptar.Size = New System.Drawing.Size(256, 60)
    Me.bt_aceptar.TabIndex = 230
    Me.bt_aceptar.Text = "GUARDAR"
    Me.bt_aceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.bt_aceptar.UseVisualStyleBackColor = False
    '
    'PanelFondo
    '
    Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
    Me.PanelFondo.Controls.Add(Me.lblGuardado)
    Me.PanelFondo.Controls.Add(Me.FrmCarga)
    Me.PanelFondo.Controls.Add(Me.txtNomPlantilla)
    Me.PanelFondo.Controls.Add(Me.Label1)
    Me.PanelFondo.Controls.Add(Me.frmPlantilla1)
    Me.PanelFondo.Controls.Add(Me.SeparacionPanelInferior)
    Me.PanelFondo.Controls.Add(Me.SeparacionPanelSuperior)
    Me.PanelFondo.Controls.Add(Me.Label4)
    Me.PanelFondo.Controls.Add(Me.lblImg)
    Me.PanelFondo.Controls.Add(Me.lblMensaje)
    Me.PanelFondo.Controls.Add(Me.Label6)
    Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
    Me.PanelFondo.Name = "PanelFondo"
    Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
    Me.PanelFondo.TabIndex = 6
    '
    'lblGuardado
    '
    Me.lblGuardado.BackColor = System.Drawing.Color.Transparent
    Me.lblGuardado.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblGuardado.Location = New System.Drawing.Point(6, 357)
    Me.lblGuardado.Name = "lblGuardado"
    Me.lblGuardado.Size = New System.Drawing.Size(1002, 59)
    Me.lblGuardado.TabIndex = 35
    Me.lblGuardado.Text = "Guardando Plantillas.."
    Me.lblGuardado.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.lblGuardado.Visible = False
    '
    'FrmCarga
    '
    Me.FrmCarga.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.FrmCarga.Controls.Add(Me.Panel1)
    Me.FrmCarga.Location = New System.Drawing.Point(792, 94)
    Me.FrmCarga.Name = "FrmCarga"
    Me.FrmCarga.Size = New System.Drawing.Size(1024, 768)
    Me.FrmCarga.TabIndex = 27
    Me.FrmCarga.Visible = False
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.btnCargaNo)
    Me.Panel1.Controls.Add(Me.btnCargaSi)
    Me.Panel1.Controls.Add(Me.Label2)
    Me.Panel1.Location = New System.Drawing.Point(252, 213)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(516, 142)
    Me.Panel1.TabIndex = 236
    '
    'btnCargaNo
    '
    Me.btnCargaNo.BackColor = System.Drawing.Color.NavajoWhite
    Me.btnCargaNo.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnCargaNo.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.btnCargaNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnCargaNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnCargaNo.ForeColor = System.Drawing.Color.Black
    Me.btnCargaNo.Image = CType(resources.GetObject("btnCargaNo.Image"), System.Drawing.Image)
    Me.btnCargaNo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnCargaNo.Location = New System.Drawing.Point(32, 63)
    Me.btnCargaNo.Name = "btnCargaNo"
    Me.btnCargaNo.Size = New System.Drawing.Size(234, 60)
    Me.btnCargaNo.TabIndex = 235
    Me.btnCargaNo.Text = "CANCELAR"
    Me.btnCargaNo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnCargaNo.UseVisualStyleBackColor = False
    '
    'btnCargaSi
    '
    Me.btnCargaSi.BackColor = System.Drawing.Color.NavajoWhite
    Me.btnCargaSi.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnCargaSi.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.btnCargaSi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnCargaSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnCargaSi.ForeColor = System.Drawing.Color.Black
    Me.btnCargaSi.Image = CType(resources.GetObject("btnCargaSi.Image"), System.Drawing.Image)
    Me.btnCargaSi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnCargaSi.Location = New System.Drawing.Point(272, 63)
    Me.btnCargaSi.Name = "btnCargaSi"
    Me.btnCargaSi.Size = New System.Drawing.Size(207, 60)
    Me.btnCargaSi.TabIndex = 234
    Me.btnCargaSi.Text = "CARGAR"
    Me.btnCargaSi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnCargaSi.UseVisualStyleBackColor = False
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(27, 10)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(464, 29)
    Me.Label2.TabIndex = 25
    Me.Label2.Text = "¿Desea Cargar una Plantilla Ya Guardada? "
    '
    'txtNomPlantilla
    '
    Me.txtNomPlantilla.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtNomPlantilla.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNomPlantilla.Location = New System.Drawing.Point(207, 94)
    Me.txtNomPlantilla.Name = "txtNomPlantilla"
    Me.txtNomPlantilla.Size = New System.Drawing.Size(281, 33)
    Me.txtNomPlantilla.TabIndex = 26
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(57, 102)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(144, 18)
    Me.Label1.TabIndex = 25
    Me.Label1.Text = "Nombre para guardar"
    '
    'SeparacionPanelSuperior
    '
    Me.SeparacionPanelSuperior.BackColor = System.Drawing.Color.Transparent
    Me.SeparacionPanelSuperior.Controls.Add(Me.PictureBox2)
    Me.SeparacionPanelSuperior.Controls.Add(Me.lb_tituloprograma)
    Me.SeparacionPanelSuperior.Controls.Add(Me.PictureBox1)
    Me.SeparacionPanelSuperior.Location = New System.Drawing.Point(0, 0)
    Me.SeparacionPanelSuperior.Name = "SeparacionPanelSuperior"
    Me.SeparacionPanelSuperior.Size = New System.Drawing.Size(1024, 90)
    Me.SeparacionPanelSuperior.TabIndex = 0
    '
    'PictureBox2
    '
    Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
    Me.PictureBox2.Location = New System.Drawing.Point(12, 10)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
    Me.PictureBox2.TabIndex = 28
    Me.PictureBox2.TabStop = False
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.PictureBox1.Location = New System.Drawing.Point(982, 3)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(23, 18)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox1.TabIndex = 20
    Me.PictureBox1.TabStop = False
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(645, 221)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(328, 39)
    Me.Label4.TabIndex = 33
    Me.Label4.Text = "Defina el cuerpo del Correo que desea, podra confeccionar las distintas respuesta" & _
    "s"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(645, 460)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(328, 39)
    Me.Label6.TabIndex = 34
    Me.Label6.Text = "Cargue todas las imagenes que quiera para el Pie del los Correos"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'tmrGuardado
    '
    Me.tmrGuardado.Interval = 3000
    '
    'tmrResalto
    '
    Me.tmrResalto.Interval = 500
    '
    'btnBorrar
    '
    Me.btnBorrar.BackColor = System.Drawing.Color.NavajoWhite
    Me.btnBorrar.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnBorrar.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.btnBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnBorrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnBorrar.ForeColor = System.Drawing.Color.Black
    Me.btnBorrar.Image = CType(resources.GetObject("btnBorrar.Image"), System.Drawing.Image)
    Me.btnBorrar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnBorrar.Location = New System.Drawing.Point(256, 5)
    Me.btnBorrar.Name = "btnBorrar"
    Me.btnBorrar.Size = New System.Drawing.Size(256, 60)
    Me.btnBorrar.TabIndex = 234
    Me.btnBorrar.Text = "Borrar Plantilla"
    Me.btnBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnBorrar.UseVisualStyleBackColor = False
    '
    'frmPlantillas
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1008, 729)
    Me.Controls.Add(Me.PanelFondo)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "frmPlantillas"
    Me.Text = "Tus Clientes Elrorio - Plantillas"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.frmPlantilla1.ResumeLayout(False)
    CType(Me.picImagenUnica, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SeparacionPanelInferior.ResumeLayout(False)
    Me.PanelFondo.ResumeLayout(False)
    Me.PanelFondo.PerformLayout()
    Me.FrmCarga.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.SeparacionPanelSuperior.ResumeLayout(False)
    Me.SeparacionPanelSuperior.PerformLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
  Private WithEvents editorCuerpoP1 As LiveSwitch.TextControl.Editor
  Private WithEvents frmPlantilla1 As System.Windows.Forms.Panel
  Friend WithEvents lb_tituloprograma As System.Windows.Forms.Label
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents bt_aceptar As System.Windows.Forms.Button
  Private WithEvents picImagenUnica As System.Windows.Forms.PictureBox
  Friend WithEvents lblImg As System.Windows.Forms.Label
  Friend WithEvents lblMensaje As System.Windows.Forms.Label
  Friend WithEvents SeparacionPanelInferior As System.Windows.Forms.Panel
  Friend WithEvents PanelFondo As System.Windows.Forms.Panel
  Friend WithEvents SeparacionPanelSuperior As System.Windows.Forms.Panel
  Friend WithEvents btnVistaPrevia As System.Windows.Forms.Button
  Friend WithEvents txtNomPlantilla As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents FrmCarga As System.Windows.Forms.Panel
  Friend WithEvents btnCargaNo As System.Windows.Forms.Button
  Friend WithEvents btnCargaSi As System.Windows.Forms.Button
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents bt_salir As System.Windows.Forms.Button
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Private WithEvents lblGuardado As System.Windows.Forms.Label
  Friend WithEvents tmrGuardado As System.Windows.Forms.Timer
  Friend WithEvents tmrResalto As System.Windows.Forms.Timer
  Friend WithEvents btnBorrar As System.Windows.Forms.Button

End Class

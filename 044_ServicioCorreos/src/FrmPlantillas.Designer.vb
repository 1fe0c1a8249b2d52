<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlantillas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlantillas))
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.editorCuerpoP1 = New LiveSwitch.TextControl.Editor()
        Me.EditorTituloP1 = New LiveSwitch.TextControl.Editor()
        Me.EditorPieP1 = New LiveSwitch.TextControl.Editor()
        Me.editorCuerpoP2 = New LiveSwitch.TextControl.Editor()
        Me.editorTituloP2 = New LiveSwitch.TextControl.Editor()
        Me.editorPieP2 = New LiveSwitch.TextControl.Editor()
        Me.frmPlantilla2 = New System.Windows.Forms.Panel()
        Me.picImgPlantilla2 = New System.Windows.Forms.PictureBox()
        Me.frmPlantilla1 = New System.Windows.Forms.Panel()
        Me.rbPlantilla3 = New System.Windows.Forms.RadioButton()
        Me.rbPlantilla2 = New System.Windows.Forms.RadioButton()
        Me.rbPlantilla1 = New System.Windows.Forms.RadioButton()
        Me.lb_tituloprograma = New System.Windows.Forms.Label()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.lblImg = New System.Windows.Forms.Label()
        Me.lblMensaje = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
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
        Me.frmPlantilla3 = New System.Windows.Forms.Panel()
        Me.picImagenUnica = New System.Windows.Forms.PictureBox()
        Me.SeparacionPanelSuperior = New System.Windows.Forms.Panel()
        Me.btnPlantilla3 = New System.Windows.Forms.Button()
        Me.btnPlantilla2 = New System.Windows.Forms.Button()
        Me.btnPlantilla1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tmrGuardado = New System.Windows.Forms.Timer(Me.components)
        Me.frmPlantilla2.SuspendLayout()
        CType(Me.picImgPlantilla2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmPlantilla1.SuspendLayout()
        Me.SeparacionPanelInferior.SuspendLayout()
        Me.PanelFondo.SuspendLayout()
        Me.FrmCarga.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.frmPlantilla3.SuspendLayout()
        CType(Me.picImagenUnica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SeparacionPanelSuperior.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 1500
        '
        'editorCuerpoP1
        '
        Me.editorCuerpoP1.BodyBackgroundColor = System.Drawing.Color.White
        Me.editorCuerpoP1.BodyHtml = ""
        Me.editorCuerpoP1.BodyText = ""
        Me.editorCuerpoP1.DocumentText = resources.GetString("editorCuerpoP1.DocumentText")
        Me.editorCuerpoP1.EditorBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.editorCuerpoP1.EditorForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.editorCuerpoP1.FontSize = LiveSwitch.TextControl.FontSize.Small
        Me.editorCuerpoP1.Html = ""
        Me.editorCuerpoP1.Location = New System.Drawing.Point(6, 141)
        Me.editorCuerpoP1.Name = "editorCuerpoP1"
        Me.editorCuerpoP1.Size = New System.Drawing.Size(465, 208)
        Me.editorCuerpoP1.TabIndex = 4
        Me.editorCuerpoP1.Tag = "NO"
        '
        'EditorTituloP1
        '
        Me.EditorTituloP1.BodyBackgroundColor = System.Drawing.Color.White
        Me.EditorTituloP1.BodyHtml = ""
        Me.EditorTituloP1.BodyText = ""
        Me.EditorTituloP1.DocumentText = resources.GetString("EditorTituloP1.DocumentText")
        Me.EditorTituloP1.EditorBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.EditorTituloP1.EditorForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EditorTituloP1.FontSize = LiveSwitch.TextControl.FontSize.Small
        Me.EditorTituloP1.Html = ""
        Me.EditorTituloP1.Location = New System.Drawing.Point(6, 17)
        Me.EditorTituloP1.Name = "EditorTituloP1"
        Me.EditorTituloP1.Size = New System.Drawing.Size(465, 42)
        Me.EditorTituloP1.TabIndex = 1
        Me.EditorTituloP1.Tag = "NO"
        '
        'EditorPieP1
        '
        Me.EditorPieP1.BodyBackgroundColor = System.Drawing.Color.White
        Me.EditorPieP1.BodyHtml = ""
        Me.EditorPieP1.BodyText = ""
        Me.EditorPieP1.DocumentText = resources.GetString("EditorPieP1.DocumentText")
        Me.EditorPieP1.EditorBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.EditorPieP1.EditorForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EditorPieP1.FontSize = LiveSwitch.TextControl.FontSize.Small
        Me.EditorPieP1.Html = ""
        Me.EditorPieP1.Location = New System.Drawing.Point(6, 357)
        Me.EditorPieP1.Name = "EditorPieP1"
        Me.EditorPieP1.Size = New System.Drawing.Size(465, 90)
        Me.EditorPieP1.TabIndex = 11
        Me.EditorPieP1.Tag = "NO"
        '
        'editorCuerpoP2
        '
        Me.editorCuerpoP2.BodyBackgroundColor = System.Drawing.Color.White
        Me.editorCuerpoP2.BodyHtml = ""
        Me.editorCuerpoP2.BodyText = ""
        Me.editorCuerpoP2.DocumentText = resources.GetString("editorCuerpoP2.DocumentText")
        Me.editorCuerpoP2.EditorBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.editorCuerpoP2.EditorForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.editorCuerpoP2.FontSize = LiveSwitch.TextControl.FontSize.Small
        Me.editorCuerpoP2.Html = ""
        Me.editorCuerpoP2.Location = New System.Drawing.Point(5, 153)
        Me.editorCuerpoP2.Name = "editorCuerpoP2"
        Me.editorCuerpoP2.Size = New System.Drawing.Size(466, 291)
        Me.editorCuerpoP2.TabIndex = 18
        '
        'editorTituloP2
        '
        Me.editorTituloP2.BodyBackgroundColor = System.Drawing.Color.White
        Me.editorTituloP2.BodyHtml = ""
        Me.editorTituloP2.BodyText = ""
        Me.editorTituloP2.DocumentText = resources.GetString("editorTituloP2.DocumentText")
        Me.editorTituloP2.EditorBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.editorTituloP2.EditorForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.editorTituloP2.FontSize = LiveSwitch.TextControl.FontSize.Small
        Me.editorTituloP2.Html = ""
        Me.editorTituloP2.Location = New System.Drawing.Point(4, 29)
        Me.editorTituloP2.Name = "editorTituloP2"
        Me.editorTituloP2.Size = New System.Drawing.Size(467, 39)
        Me.editorTituloP2.TabIndex = 15
        Me.editorTituloP2.Tag = "NO"
        '
        'editorPieP2
        '
        Me.editorPieP2.BodyBackgroundColor = System.Drawing.Color.White
        Me.editorPieP2.BodyHtml = ""
        Me.editorPieP2.BodyText = ""
        Me.editorPieP2.DocumentText = resources.GetString("editorPieP2.DocumentText")
        Me.editorPieP2.EditorBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.editorPieP2.EditorForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.editorPieP2.FontSize = LiveSwitch.TextControl.FontSize.Small
        Me.editorPieP2.Html = ""
        Me.editorPieP2.Location = New System.Drawing.Point(5, 458)
        Me.editorPieP2.Name = "editorPieP2"
        Me.editorPieP2.Size = New System.Drawing.Size(465, 70)
        Me.editorPieP2.TabIndex = 5
        Me.editorPieP2.Tag = "NO"
        '
        'frmPlantilla2
        '
        Me.frmPlantilla2.BackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.frmPlantilla2.Controls.Add(Me.picImgPlantilla2)
        Me.frmPlantilla2.Controls.Add(Me.editorCuerpoP2)
        Me.frmPlantilla2.Controls.Add(Me.editorTituloP2)
        Me.frmPlantilla2.Controls.Add(Me.editorPieP2)
        Me.frmPlantilla2.Location = New System.Drawing.Point(607, 145)
        Me.frmPlantilla2.Name = "frmPlantilla2"
        Me.frmPlantilla2.Size = New System.Drawing.Size(475, 534)
        Me.frmPlantilla2.TabIndex = 0
        '
        'picImgPlantilla2
        '
        Me.picImgPlantilla2.BackColor = System.Drawing.Color.LightGreen
        Me.picImgPlantilla2.Location = New System.Drawing.Point(3, 73)
        Me.picImgPlantilla2.Name = "picImgPlantilla2"
        Me.picImgPlantilla2.Size = New System.Drawing.Size(468, 79)
        Me.picImgPlantilla2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImgPlantilla2.TabIndex = 19
        Me.picImgPlantilla2.TabStop = False
        '
        'frmPlantilla1
        '
        Me.frmPlantilla1.Controls.Add(Me.editorCuerpoP1)
        Me.frmPlantilla1.Controls.Add(Me.EditorTituloP1)
        Me.frmPlantilla1.Controls.Add(Me.EditorPieP1)
        Me.frmPlantilla1.Location = New System.Drawing.Point(22, 146)
        Me.frmPlantilla1.Name = "frmPlantilla1"
        Me.frmPlantilla1.Size = New System.Drawing.Size(478, 537)
        Me.frmPlantilla1.TabIndex = 5
        '
        'rbPlantilla3
        '
        Me.rbPlantilla3.AutoSize = True
        Me.rbPlantilla3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPlantilla3.Location = New System.Drawing.Point(775, 137)
        Me.rbPlantilla3.Name = "rbPlantilla3"
        Me.rbPlantilla3.Size = New System.Drawing.Size(328, 17)
        Me.rbPlantilla3.TabIndex = 9
        Me.rbPlantilla3.TabStop = True
        Me.rbPlantilla3.Text = "Sólo imagen"
        Me.rbPlantilla3.UseVisualStyleBackColor = True
        Me.rbPlantilla3.Visible = False
        '
        'rbPlantilla2
        '
        Me.rbPlantilla2.AutoSize = True
        Me.rbPlantilla2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPlantilla2.Location = New System.Drawing.Point(383, 137)
        Me.rbPlantilla2.Name = "rbPlantilla2"
        Me.rbPlantilla2.Size = New System.Drawing.Size(364, 17)
        Me.rbPlantilla2.TabIndex = 8
        Me.rbPlantilla2.TabStop = True
        Me.rbPlantilla2.Text = "Imágen en zona media"
        Me.rbPlantilla2.UseVisualStyleBackColor = True
        Me.rbPlantilla2.Visible = False
        '
        'rbPlantilla1
        '
        Me.rbPlantilla1.AutoSize = True
        Me.rbPlantilla1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPlantilla1.Location = New System.Drawing.Point(18, 137)
        Me.rbPlantilla1.Name = "rbPlantilla1"
        Me.rbPlantilla1.Size = New System.Drawing.Size(348, 17)
        Me.rbPlantilla1.TabIndex = 7
        Me.rbPlantilla1.TabStop = True
        Me.rbPlantilla1.Text = "Sin imagen"
        Me.rbPlantilla1.UseVisualStyleBackColor = True
        Me.rbPlantilla1.Visible = False
        '
        'lb_tituloprograma
        '
        Me.lb_tituloprograma.AutoSize = True
        Me.lb_tituloprograma.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_tituloprograma.Location = New System.Drawing.Point(169, 19)
        Me.lb_tituloprograma.Name = "lb_tituloprograma"
        Me.lb_tituloprograma.Size = New System.Drawing.Size(553, 14)
        Me.lb_tituloprograma.TabIndex = 20
        Me.lb_tituloprograma.Text = "Plantillas para descripción de correos"
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.BackColor = System.Drawing.Color.Transparent
        Me.FooterLabel.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FooterLabel.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.FooterLabel.Location = New System.Drawing.Point(1049, 353)
        Me.FooterLabel.Name = "lblPie"
        Me.FooterLabel.Size = New System.Drawing.Size(11, 10)
        Me.FooterLabel.TabIndex = 34
        Me.FooterLabel.Text = "-"
        '
        'lblImg
        '
        Me.lblImg.AutoSize = True
        Me.lblImg.BackColor = System.Drawing.Color.Transparent
        Me.lblImg.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImg.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lblImg.Location = New System.Drawing.Point(773, 426)
        Me.lblImg.Name = "lblImg"
        Me.lblImg.Size = New System.Drawing.Size(11, 10)
        Me.lblImg.TabIndex = 33
        Me.lblImg.Text = "-"
        '
        'lblMensaje
        '
        Me.lblMensaje.AutoSize = True
        Me.lblMensaje.BackColor = System.Drawing.Color.Transparent
        Me.lblMensaje.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensaje.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lblMensaje.Location = New System.Drawing.Point(59, 410)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(11, 10)
        Me.lblMensaje.TabIndex = 31
        Me.lblMensaje.Text = "-"
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lblTitulo.Location = New System.Drawing.Point(457, 140)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(11, 10)
        Me.lblTitulo.TabIndex = 32
        Me.lblTitulo.Text = "-"
        '
        'SeparacionPanelInferior
        '
        Me.SeparacionPanelInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionPanelInferior.Controls.Add(Me.btnVistaPrevia)
        Me.SeparacionPanelInferior.Controls.Add(Me.bt_aceptar)
        Me.SeparacionPanelInferior.Location = New System.Drawing.Point(20, 777)
        Me.SeparacionPanelInferior.Name = "SeparacionPanelInferior"
        Me.SeparacionPanelInferior.Size = New System.Drawing.Size(1122, 46)
        Me.SeparacionPanelInferior.TabIndex = 18
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_salir.Location = New System.Drawing.Point(1017, 8)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(97, 30)
        Me.bt_salir.TabIndex = 15
        Me.bt_salir.Text = "&Cerrar"
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = False
        '
        'btnVistaPrevia
        '
        Me.btnVistaPrevia.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnVistaPrevia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVistaPrevia.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnVistaPrevia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVistaPrevia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVistaPrevia.ForeColor = System.Drawing.Color.Black
        Me.btnVistaPrevia.Image = CType(resources.GetObject("btnVistaPrevia.Image"), System.Drawing.Image)
        Me.btnVistaPrevia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVistaPrevia.Location = New System.Drawing.Point(312, 7)
        Me.btnVistaPrevia.Name = "btnVistaPrevia"
        Me.btnVistaPrevia.Size = New System.Drawing.Size(102, 31)
        Me.btnVistaPrevia.TabIndex = 14
        Me.btnVistaPrevia.Text = "&Previsualizar"
        Me.btnVistaPrevia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVistaPrevia.UseVisualStyleBackColor = False
        '
        'bt_aceptar
        '
        Me.bt_aceptar.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_aceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_aceptar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_aceptar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_aceptar.ForeColor = System.Drawing.Color.Black
        Me.bt_aceptar.Image = CType(resources.GetObject("bt_aceptar.Image"), System.Drawing.Image)
        Me.bt_aceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_aceptar.Location = New System.Drawing.Point(420, 8)
        Me.bt_aceptar.Name = "bt_aceptar"
        Me.bt_aceptar.Size = New System.Drawing.Size(126, 31)
        Me.bt_aceptar.TabIndex = 13
        Me.bt_aceptar.Text = "Guardar plantilla"
        Me.bt_aceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_aceptar.UseVisualStyleBackColor = False
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.lblGuardado)
        Me.PanelFondo.Controls.Add(Me.FrmCarga)
        Me.PanelFondo.Controls.Add(Me.txtNomPlantilla)
        Me.PanelFondo.Controls.Add(Me.Label1)
        Me.PanelFondo.Controls.Add(Me.frmPlantilla3)
        Me.PanelFondo.Controls.Add(Me.frmPlantilla2)
        Me.PanelFondo.Controls.Add(Me.frmPlantilla1)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelInferior)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelSuperior)
        Me.PanelFondo.Controls.Add(Me.Label4)
        Me.PanelFondo.Controls.Add(Me.Label5)
        Me.PanelFondo.Controls.Add(Me.Label3)
        Me.PanelFondo.Controls.Add(Me.FooterLabel)
        Me.PanelFondo.Controls.Add(Me.lblImg)
        Me.PanelFondo.Controls.Add(Me.lblMensaje)
        Me.PanelFondo.Controls.Add(Me.lblTitulo)
        Me.PanelFondo.Controls.Add(Me.Label6)
        Me.PanelFondo.Location = New System.Drawing.Point(23, 23)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1159, 829)
        Me.PanelFondo.TabIndex = 3
        '
        'lblGuardado
        '
        Me.lblGuardado.BackColor = System.Drawing.Color.Transparent
        Me.lblGuardado.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuardado.Location = New System.Drawing.Point(1012, 713)
        Me.lblGuardado.Name = "lblGuardado"
        Me.lblGuardado.Size = New System.Drawing.Size(130, 14)
        Me.lblGuardado.TabIndex = 41
        Me.lblGuardado.Text = "Guardando...."
        Me.lblGuardado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGuardado.Visible = False
        '
        'FrmCarga
        '
        Me.FrmCarga.BackColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.FrmCarga.Controls.Add(Me.Panel1)
        Me.FrmCarga.Location = New System.Drawing.Point(289, 31)
        Me.FrmCarga.Name = "FrmCarga"
        Me.FrmCarga.Size = New System.Drawing.Size(589, 140)
        Me.FrmCarga.TabIndex = 40
        Me.FrmCarga.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCargaNo)
        Me.Panel1.Controls.Add(Me.btnCargaSi)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(110, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(364, 114)
        Me.Panel1.TabIndex = 0
        '
        'btnCargaNo
        '
        Me.btnCargaNo.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnCargaNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCargaNo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCargaNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCargaNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCargaNo.ForeColor = System.Drawing.Color.Black
        Me.btnCargaNo.Image = CType(resources.GetObject("btnCargaNo.Image"), System.Drawing.Image)
        Me.btnCargaNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCargaNo.Location = New System.Drawing.Point(232, 72)
        Me.btnCargaNo.Name = "btnCargaNo"
        Me.btnCargaNo.Size = New System.Drawing.Size(116, 30)
        Me.btnCargaNo.TabIndex = 11
        Me.btnCargaNo.Text = "&Salir sin guardar"
        Me.btnCargaNo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCargaNo.UseVisualStyleBackColor = False
        '
        'btnCargaSi
        '
        Me.btnCargaSi.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnCargaSi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCargaSi.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCargaSi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCargaSi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCargaSi.ForeColor = System.Drawing.Color.Black
        Me.btnCargaSi.Image = CType(resources.GetObject("btnCargaSi.Image"), System.Drawing.Image)
        Me.btnCargaSi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCargaSi.Location = New System.Drawing.Point(74, 72)
        Me.btnCargaSi.Name = "btnCargaSi"
        Me.btnCargaSi.Size = New System.Drawing.Size(143, 29)
        Me.btnCargaSi.TabIndex = 10
        Me.btnCargaSi.Text = "Salir y &Guardar"
        Me.btnCargaSi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCargaSi.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(38, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(291, 14)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Se va a salir sin guardar las modificaciones. ¿Desea continuar?"
        '
        'txtNomPlantilla
        '
        Me.txtNomPlantilla.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomPlantilla.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomPlantilla.Location = New System.Drawing.Point(90, 74)
        Me.txtNomPlantilla.Name = "txtNomPlantilla"
        Me.txtNomPlantilla.Size = New System.Drawing.Size(353, 21)
        Me.txtNomPlantilla.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 14)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Plantilla de"
        '
        'frmPlantilla3
        '
        Me.frmPlantilla3.BackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.frmPlantilla3.Controls.Add(Me.picImagenUnica)
        Me.frmPlantilla3.Location = New System.Drawing.Point(1190, 143)
        Me.frmPlantilla3.Name = "frmPlantilla3"
        Me.frmPlantilla3.Size = New System.Drawing.Size(629, 537)
        Me.frmPlantilla3.TabIndex = 35
        '
        'picImagenUnica
        '
        Me.picImagenUnica.BackColor = System.Drawing.Color.Ivory
        Me.picImagenUnica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagenUnica.Location = New System.Drawing.Point(29, 151)
        Me.picImagenUnica.Name = "picImagenUnica"
        Me.picImagenUnica.Size = New System.Drawing.Size(574, 271)
        Me.picImagenUnica.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImagenUnica.TabIndex = 3
        Me.picImagenUnica.TabStop = False
        Me.picImagenUnica.Tag = ""
        '
        'SeparacionPanelSuperior
        '
        Me.SeparacionPanelSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelSuperior.Controls.Add(Me.btnPlantilla3)
        Me.SeparacionPanelSuperior.Controls.Add(Me.btnPlantilla2)
        Me.SeparacionPanelSuperior.Controls.Add(Me.btnPlantilla1)
        Me.SeparacionPanelSuperior.Controls.Add(Me.PictureBox2)
        Me.SeparacionPanelSuperior.Controls.Add(Me.rbPlantilla3)
        Me.SeparacionPanelSuperior.Controls.Add(Me.rbPlantilla2)
        Me.SeparacionPanelSuperior.Controls.Add(Me.rbPlantilla1)
        Me.SeparacionPanelSuperior.Controls.Add(Me.lb_tituloprograma)
        Me.SeparacionPanelSuperior.Controls.Add(Me.PictureBox1)
        Me.SeparacionPanelSuperior.Location = New System.Drawing.Point(21, 10)
        Me.SeparacionPanelSuperior.Name = "SeparacionPanelSuperior"
        Me.SeparacionPanelSuperior.Size = New System.Drawing.Size(1122, 47)
        Me.SeparacionPanelSuperior.TabIndex = 17
        '
        'btnPlantilla3
        '
        Me.btnPlantilla3.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnPlantilla3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlantilla3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPlantilla3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlantilla3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlantilla3.ForeColor = System.Drawing.Color.Black
        Me.btnPlantilla3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlantilla3.Location = New System.Drawing.Point(753, 9)
        Me.btnPlantilla3.Name = "btnPlantilla3"
        Me.btnPlantilla3.Size = New System.Drawing.Size(360, 31)
        Me.btnPlantilla3.TabIndex = 30
        Me.btnPlantilla3.Text = "Sólo imagen"
        Me.btnPlantilla3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPlantilla3.UseVisualStyleBackColor = False
        '
        'btnPlantilla2
        '
        Me.btnPlantilla2.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnPlantilla2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlantilla2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPlantilla2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlantilla2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlantilla2.ForeColor = System.Drawing.Color.Black
        Me.btnPlantilla2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlantilla2.Location = New System.Drawing.Point(381, 9)
        Me.btnPlantilla2.Name = "btnPlantilla2"
        Me.btnPlantilla2.Size = New System.Drawing.Size(366, 31)
        Me.btnPlantilla2.TabIndex = 29
        Me.btnPlantilla2.Text = "Imágen en zona media"
        Me.btnPlantilla2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPlantilla2.UseVisualStyleBackColor = False
        '
        'btnPlantilla1
        '
        Me.btnPlantilla1.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnPlantilla1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlantilla1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPlantilla1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlantilla1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlantilla1.ForeColor = System.Drawing.Color.Black
        Me.btnPlantilla1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlantilla1.Location = New System.Drawing.Point(16, 9)
        Me.btnPlantilla1.Name = "btnPlantilla1"
        Me.btnPlantilla1.Size = New System.Drawing.Size(360, 31)
        Me.btnPlantilla1.TabIndex = 28
        Me.btnPlantilla1.Text = "Sin imagen"
        Me.btnPlantilla1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPlantilla1.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1119, 39)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(1, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1124, 42)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(190, 32)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Texto del cuerpo del mensaje (texto de inicio de mensaje)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(336, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(195, 14)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Cabecera imágen"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 365)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(188, 16)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Pie del mensaje"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 439)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(195, 14)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Texto final mensaje"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tmrGuardado
        '
        Me.tmrGuardado.Interval = 3000
        '
        'frmPlantillas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1205, 867)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPlantillas"
        Me.Text = "Mantenimiento / Plantillas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.frmPlantilla2.ResumeLayout(False)
        CType(Me.picImgPlantilla2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmPlantilla1.ResumeLayout(False)
        Me.SeparacionPanelInferior.ResumeLayout(False)
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelFondo.PerformLayout()
        Me.FrmCarga.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.frmPlantilla3.ResumeLayout(False)
        CType(Me.picImagenUnica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SeparacionPanelSuperior.ResumeLayout(False)
        Me.SeparacionPanelSuperior.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents editorCuerpoP1 As LiveSwitch.TextControl.Editor
    Friend WithEvents EditorTituloP1 As LiveSwitch.TextControl.Editor
    Friend WithEvents EditorPieP1 As LiveSwitch.TextControl.Editor
    Private WithEvents editorCuerpoP2 As LiveSwitch.TextControl.Editor
    Friend WithEvents editorTituloP2 As LiveSwitch.TextControl.Editor
    Friend WithEvents editorPieP2 As LiveSwitch.TextControl.Editor
    Private WithEvents frmPlantilla2 As System.Windows.Forms.Panel
    Private WithEvents frmPlantilla1 As System.Windows.Forms.Panel
    Private WithEvents rbPlantilla3 As System.Windows.Forms.RadioButton
    Private WithEvents rbPlantilla2 As System.Windows.Forms.RadioButton
    Private WithEvents rbPlantilla1 As System.Windows.Forms.RadioButton
    Friend WithEvents lb_tituloprograma As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Private WithEvents picImagenUnica As System.Windows.Forms.PictureBox
    Friend WithEvents FooterLabel As System.Windows.Forms.Label
    Friend WithEvents lblImg As System.Windows.Forms.Label
    Friend WithEvents lblMensaje As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents SeparacionPanelInferior As System.Windows.Forms.Panel
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents SeparacionPanelSuperior As System.Windows.Forms.Panel
    Friend WithEvents frmPlantilla3 As System.Windows.Forms.Panel
    Private WithEvents picImgPlantilla2 As System.Windows.Forms.PictureBox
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
    Friend WithEvents btnPlantilla3 As System.Windows.Forms.Button
    Friend WithEvents btnPlantilla2 As System.Windows.Forms.Button
    Friend WithEvents btnPlantilla1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents lblGuardado As System.Windows.Forms.Label
    Friend WithEvents tmrGuardado As System.Windows.Forms.Timer
End Class

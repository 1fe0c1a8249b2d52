Partial Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents LabelMessage As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonOpen As System.Windows.Forms.Button
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents PictureLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents PanelContent As System.Windows.Forms.Panel
    Friend WithEvents PanelSidebar As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents LabelSubtitle As System.Windows.Forms.Label
    Friend WithEvents LabelFooterNote As System.Windows.Forms.Label
    Friend WithEvents LabelAmount As System.Windows.Forms.Label
    Friend WithEvents LabelTotal As System.Windows.Forms.Label
    Friend WithEvents PanelFooter As System.Windows.Forms.Panel
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents LabelUser As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents LabelTime As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents ButtonPrevious As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonAccept As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ButtonLogout As System.Windows.Forms.Button
    Friend WithEvents ButtonSupport As System.Windows.Forms.Button
    Friend WithEvents ButtonHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonBackup As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonSales As System.Windows.Forms.Button
    Friend WithEvents ButtonCustomers As System.Windows.Forms.Button
    Friend WithEvents ButtonProducts As System.Windows.Forms.Button
    Friend WithEvents ButtonInventory As System.Windows.Forms.Button
    Friend WithEvents ButtonReports As System.Windows.Forms.Button
    Friend WithEvents ButtonSettings As System.Windows.Forms.Button
    Friend WithEvents ImportarSinliButton As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PrincipalTPV))
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.LabelMessage = New System.Windows.Forms.Label()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonOpen = New System.Windows.Forms.Button()
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.LabelTitle = New System.Windows.Forms.Label()
        Me.PictureLogo = New System.Windows.Forms.PictureBox()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.PanelContent = New System.Windows.Forms.Panel()
        Me.PanelSidebar = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.LabelSubtitle = New System.Windows.Forms.Label()
        Me.LabelFooterNote = New System.Windows.Forms.Label()
        Me.LabelAmount = New System.Windows.Forms.Label()
        Me.LabelTotal = New System.Windows.Forms.Label()
        Me.PanelFooter = New System.Windows.Forms.Panel()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.LabelUser = New System.Windows.Forms.Label()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.LabelTime = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonNext = New System.Windows.Forms.Button()
        Me.ButtonPrevious = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonAccept = New System.Windows.Forms.Button()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonSearch = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ButtonLogout = New System.Windows.Forms.Button()
        Me.ButtonSupport = New System.Windows.Forms.Button()
        Me.ButtonHelp = New System.Windows.Forms.Button()
        Me.ButtonBackup = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ButtonSales = New System.Windows.Forms.Button()
        Me.ButtonCustomers = New System.Windows.Forms.Button()
        Me.ButtonProducts = New System.Windows.Forms.Button()
        Me.ButtonInventory = New System.Windows.Forms.Button()
        Me.ButtonReports = New System.Windows.Forms.Button()
        Me.ButtonSettings = New System.Windows.Forms.Button()
        Me.ImportarSinliButton = New System.Windows.Forms.Button()
        Me.BottomPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.PictureLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel.SuspendLayout()
        Me.PanelContent.SuspendLayout()
        Me.PanelSidebar.SuspendLayout()
        Me.PanelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'BottomPanel
        '
        Me.BottomPanel.BackColor = System.Drawing.Color.Black
        Me.BottomPanel.Controls.Add(Me.LabelMessage)
        Me.BottomPanel.Controls.Add(Me.ButtonClose)
        Me.BottomPanel.Controls.Add(Me.ButtonOpen)
        Me.BottomPanel.Location = New System.Drawing.Point(1284, 5)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(144, 89)
        Me.BottomPanel.TabIndex = 0
        '
        'LabelMessage
        '
        Me.LabelMessage.AutoSize = True
        Me.LabelMessage.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.LabelMessage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelMessage.Location = New System.Drawing.Point(4, 3)
        Me.LabelMessage.Name = "LabelMessage"
        Me.LabelMessage.Size = New System.Drawing.Size(4, 21)
        Me.LabelMessage.TabIndex = 0
        Me.LabelMessage.Text = "LabelMessage"
        Me.LabelMessage.Visible = False
        '
        'ButtonClose
        '
        Me.ButtonClose.BackColor = System.Drawing.Color.Yellow
        Me.ButtonClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonClose.Font = New System.Drawing.Font("Roboto Medium", 10.0!)
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonClose.Location = New System.Drawing.Point(4, 31)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(136, 28)
        Me.ButtonClose.TabIndex = 10
        Me.ButtonClose.Text = "Ajustes Usuario"
        Me.ButtonClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonOpen
        '
        Me.ButtonOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonOpen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonOpen.Font = New System.Drawing.Font("Roboto Medium", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOpen.Image = CType(resources.GetObject("ButtonOpen.Image"), System.Drawing.Image)
        Me.ButtonOpen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonOpen.Location = New System.Drawing.Point(4, 58)
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ButtonOpen.Size = New System.Drawing.Size(136, 28)
        Me.ButtonOpen.TabIndex = 11
        Me.ButtonOpen.Text = "Cerrar Sesión"
        Me.ButtonOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonOpen.UseVisualStyleBackColor = True
        Me.ButtonOpen.Visible = False
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.Color.Black
        Me.HeaderPanel.Controls.Add(Me.LabelTitle)
        Me.HeaderPanel.Controls.Add(Me.PictureLogo)
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(1433, 99)
        Me.HeaderPanel.TabIndex = 1
        '
        'LabelTitle
        '
        Me.LabelTitle.AutoSize = True
        Me.LabelTitle.Font = New System.Drawing.Font("Roboto Medium", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelTitle.Location = New System.Drawing.Point(119, 29)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(190, 41)
        Me.LabelTitle.TabIndex = 76
        Me.LabelTitle.Text = "Administración"
        '
        'PictureLogo
        '
        Me.PictureLogo.Image = CType(resources.GetObject("PictureLogo.Image"), System.Drawing.Image)
        Me.PictureLogo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureLogo.Location = New System.Drawing.Point(13, 3)
        Me.PictureLogo.Name = "PictureLogo"
        Me.PictureLogo.Size = New System.Drawing.Size(103, 85)
        Me.PictureLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureLogo.TabIndex = 0
        Me.PictureLogo.TabStop = False
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ContentPanel.Controls.Add(Me.ImportarSinliButton)
        Me.ContentPanel.Controls.Add(Me.PanelContent)
        Me.ContentPanel.Controls.Add(Me.ButtonRefresh)
        Me.ContentPanel.Controls.Add(Me.ButtonNext)
        Me.ContentPanel.Controls.Add(Me.ButtonPrevious)
        Me.ContentPanel.Controls.Add(Me.ButtonCancel)
        Me.ContentPanel.Controls.Add(Me.ButtonAccept)
        Me.ContentPanel.Controls.Add(Me.ButtonDelete)
        Me.ContentPanel.Controls.Add(Me.ButtonEdit)
        Me.ContentPanel.Controls.Add(Me.ButtonSearch)
        Me.ContentPanel.Controls.Add(Me.ButtonPrint)
        Me.ContentPanel.Controls.Add(Me.ButtonLogout)
        Me.ContentPanel.Controls.Add(Me.ButtonSupport)
        Me.ContentPanel.Controls.Add(Me.ButtonHelp)
        Me.ContentPanel.Controls.Add(Me.ButtonBackup)
        Me.ContentPanel.Controls.Add(Me.ButtonExit)
        Me.ContentPanel.Controls.Add(Me.ButtonSales)
        Me.ContentPanel.Controls.Add(Me.ButtonCustomers)
        Me.ContentPanel.Controls.Add(Me.ButtonProducts)
        Me.ContentPanel.Controls.Add(Me.ButtonInventory)
        Me.ContentPanel.Controls.Add(Me.ButtonReports)
        Me.ContentPanel.Controls.Add(Me.ButtonSettings)
        Me.ContentPanel.Location = New System.Drawing.Point(0, 99)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(1433, 1191)
        Me.ContentPanel.TabIndex = 2
        '
        'PanelContent
        '
        Me.PanelContent.Controls.Add(Me.PanelSidebar)
        Me.PanelContent.Controls.Add(Me.PanelFooter)
        Me.PanelContent.Location = New System.Drawing.Point(1284, 0)
        Me.PanelContent.Name = "PanelContent"
        Me.PanelContent.Size = New System.Drawing.Size(149, 1191)
        Me.PanelContent.TabIndex = 4
        '
        'PanelSidebar
        '
        Me.PanelSidebar.BackColor = System.Drawing.Color.Transparent
        Me.PanelSidebar.Controls.Add(Me.LabelCaption)
        Me.PanelSidebar.Controls.Add(Me.LabelSubtitle)
        Me.PanelSidebar.Controls.Add(Me.LabelFooterNote)
        Me.PanelSidebar.Controls.Add(Me.LabelAmount)
        Me.PanelSidebar.Controls.Add(Me.LabelTotal)
        Me.PanelSidebar.Location = New System.Drawing.Point(0, 5)
        Me.PanelSidebar.Name = "PanelSidebar"
        Me.PanelSidebar.Size = New System.Drawing.Size(149, 83)
        Me.PanelSidebar.TabIndex = 13
        Me.PanelSidebar.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelCaption.Location = New System.Drawing.Point(18, 59)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(108, 18)
        Me.LabelCaption.TabIndex = 74
        Me.LabelCaption.Text = "Aplicación"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelSubtitle
        '
        Me.LabelSubtitle.BackColor = System.Drawing.Color.Transparent
        Me.LabelSubtitle.Font = New System.Drawing.Font("Roboto Medium", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelSubtitle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelSubtitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelSubtitle.Location = New System.Drawing.Point(18, 4)
        Me.LabelSubtitle.Name = "LabelSubtitle"
        Me.LabelSubtitle.Size = New System.Drawing.Size(108, 18)
        Me.LabelSubtitle.TabIndex = 73
        Me.LabelSubtitle.Text = "Tpv"
        Me.LabelSubtitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelFooterNote
        '
        Me.LabelFooterNote.BackColor = System.Drawing.Color.Transparent
        Me.LabelFooterNote.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.LabelFooterNote.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelFooterNote.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelFooterNote.Location = New System.Drawing.Point(18, 31)
        Me.LabelFooterNote.Name = "LabelFooterNote"
        Me.LabelFooterNote.Size = New System.Drawing.Size(108, 18)
        Me.LabelFooterNote.TabIndex = 75
        Me.LabelFooterNote.Text = "Clientes"
        Me.LabelFooterNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelAmount
        '
        Me.LabelAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelAmount.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.LabelAmount.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelAmount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelAmount.Location = New System.Drawing.Point(18, 84)
        Me.LabelAmount.Name = "LabelAmount"
        Me.LabelAmount.Size = New System.Drawing.Size(108, 18)
        Me.LabelAmount.TabIndex = 76
        Me.LabelAmount.Text = "Mantenimiento"
        Me.LabelAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTotal
        '
        Me.LabelTotal.BackColor = System.Drawing.Color.Transparent
        Me.LabelTotal.Font = New System.Drawing.Font("Roboto Medium", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotal.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelTotal.Location = New System.Drawing.Point(8, 11)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.Size = New System.Drawing.Size(135, 18)
        Me.LabelTotal.TabIndex = 12
        Me.LabelTotal.Text = "Informe Aplicación"
        Me.LabelTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelFooter
        '
        Me.PanelFooter.Controls.Add(Me.LabelStatus)
        Me.PanelFooter.Controls.Add(Me.LabelUser)
        Me.PanelFooter.Controls.Add(Me.LabelDate)
        Me.PanelFooter.Controls.Add(Me.LabelTime)
        Me.PanelFooter.Controls.Add(Me.LabelVersion)
        Me.PanelFooter.Location = New System.Drawing.Point(0, 1011)
        Me.PanelFooter.Name = "PanelFooter"
        Me.PanelFooter.Size = New System.Drawing.Size(149, 180)
        Me.PanelFooter.TabIndex = 14
        '
        'LabelStatus
        '
        Me.LabelStatus.Font = New System.Drawing.Font("Roboto Medium", 10.0!)
        Me.LabelStatus.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelStatus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelStatus.Location = New System.Drawing.Point(4, 10)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(141, 18)
        Me.LabelStatus.TabIndex = 0
        Me.LabelStatus.Text = "Aplicación"
        Me.LabelStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelUser
        '
        Me.LabelUser.Font = New System.Drawing.Font("Roboto Medium", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelUser.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelUser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelUser.Location = New System.Drawing.Point(4, 40)
        Me.LabelUser.Name = "LabelUser"
        Me.LabelUser.Size = New System.Drawing.Size(141, 18)
        Me.LabelUser.TabIndex = 1
        Me.LabelUser.Text = "Usuario"
        Me.LabelUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDate
        '
        Me.LabelDate.Font = New System.Drawing.Font("Roboto Medium", 10.0!)
        Me.LabelDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelDate.Location = New System.Drawing.Point(4, 70)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(141, 18)
        Me.LabelDate.TabIndex = 2
        Me.LabelDate.Text = "Fecha"
        Me.LabelDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTime
        '
        Me.LabelTime.Font = New System.Drawing.Font("Roboto Medium", 10.0!)
        Me.LabelTime.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelTime.Location = New System.Drawing.Point(4, 100)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(141, 18)
        Me.LabelTime.TabIndex = 3
        Me.LabelTime.Text = "Hora"
        Me.LabelTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelVersion
        '
        Me.LabelVersion.BackColor = System.Drawing.Color.Transparent
        Me.LabelVersion.Font = New System.Drawing.Font("Roboto Medium", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersion.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelVersion.Location = New System.Drawing.Point(4, 140)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(141, 18)
        Me.LabelVersion.TabIndex = 4
        Me.LabelVersion.Text = "Versión"
        Me.LabelVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonRefresh.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonRefresh.Image = CType(resources.GetObject("ButtonRefresh.Image"), System.Drawing.Image)
        Me.ButtonRefresh.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonRefresh.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonRefresh.Location = New System.Drawing.Point(23, 52)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(100, 78)
        Me.ButtonRefresh.TabIndex = 79
        Me.ButtonRefresh.Text = "Proveedores"
        Me.ButtonRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        Me.ButtonRefresh.Visible = False
        '
        'ButtonNext
        '
        Me.ButtonNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonNext.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonNext.Image = CType(resources.GetObject("ButtonNext.Image"), System.Drawing.Image)
        Me.ButtonNext.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonNext.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonNext.Location = New System.Drawing.Point(23, 160)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(100, 78)
        Me.ButtonNext.TabIndex = 80
        Me.ButtonNext.Text = "Empleados"
        Me.ButtonNext.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonNext.UseVisualStyleBackColor = True
        Me.ButtonNext.Visible = False
        '
        'ButtonPrevious
        '
        Me.ButtonPrevious.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonPrevious.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonPrevious.Image = CType(resources.GetObject("ButtonPrevious.Image"), System.Drawing.Image)
        Me.ButtonPrevious.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPrevious.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonPrevious.Location = New System.Drawing.Point(23, 268)
        Me.ButtonPrevious.Name = "ButtonPrevious"
        Me.ButtonPrevious.Size = New System.Drawing.Size(100, 78)
        Me.ButtonPrevious.TabIndex = 81
        Me.ButtonPrevious.Text = "Tiendas"
        Me.ButtonPrevious.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPrevious.UseVisualStyleBackColor = True
        Me.ButtonPrevious.Visible = False
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonCancel.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonCancel.Image = CType(resources.GetObject("ButtonCancel.Image"), System.Drawing.Image)
        Me.ButtonCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonCancel.Location = New System.Drawing.Point(172, 52)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(100, 78)
        Me.ButtonCancel.TabIndex = 82
        Me.ButtonCancel.Text = "Productos"
        Me.ButtonCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonCancel.UseVisualStyleBackColor = True
        Me.ButtonCancel.Visible = False
        '
        'ButtonAccept
        '
        Me.ButtonAccept.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonAccept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonAccept.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonAccept.Image = CType(resources.GetObject("ButtonAccept.Image"), System.Drawing.Image)
        Me.ButtonAccept.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonAccept.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonAccept.Location = New System.Drawing.Point(323, 52)
        Me.ButtonAccept.Name = "ButtonAccept"
        Me.ButtonAccept.Size = New System.Drawing.Size(100, 78)
        Me.ButtonAccept.TabIndex = 83
        Me.ButtonAccept.Text = "Servicios"
        Me.ButtonAccept.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonAccept.UseVisualStyleBackColor = True
        Me.ButtonAccept.Visible = False
        '
        'ButtonDelete
        '
        Me.ButtonDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonDelete.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonDelete.Image = CType(resources.GetObject("ButtonDelete.Image"), System.Drawing.Image)
        Me.ButtonDelete.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonDelete.Location = New System.Drawing.Point(323, 160)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(100, 78)
        Me.ButtonDelete.TabIndex = 84
        Me.ButtonDelete.Text = "Pack Servicios"
        Me.ButtonDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonEdit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonEdit.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonEdit.Image = CType(resources.GetObject("ButtonEdit.Image"), System.Drawing.Image)
        Me.ButtonEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonEdit.Location = New System.Drawing.Point(323, 268)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(100, 78)
        Me.ButtonEdit.TabIndex = 85
        Me.ButtonEdit.Text = "Pack SPA"
        Me.ButtonEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonSearch
        '
        Me.ButtonSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonSearch.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonSearch.Image = CType(resources.GetObject("ButtonSearch.Image"), System.Drawing.Image)
        Me.ButtonSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSearch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonSearch.Location = New System.Drawing.Point(489, 52)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(100, 78)
        Me.ButtonSearch.TabIndex = 86
        Me.ButtonSearch.Text = "Marcas"
        Me.ButtonSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonPrint.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonPrint.Image = CType(resources.GetObject("ButtonPrint.Image"), System.Drawing.Image)
        Me.ButtonPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonPrint.Location = New System.Drawing.Point(489, 160)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(100, 78)
        Me.ButtonPrint.TabIndex = 87
        Me.ButtonPrint.Text = "Talleres"
        Me.ButtonPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'ButtonLogout
        '
        Me.ButtonLogout.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonLogout.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonLogout.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonLogout.Image = CType(resources.GetObject("ButtonLogout.Image"), System.Drawing.Image)
        Me.ButtonLogout.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonLogout.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonLogout.Location = New System.Drawing.Point(489, 268)
        Me.ButtonLogout.Name = "ButtonLogout"
        Me.ButtonLogout.Size = New System.Drawing.Size(100, 78)
        Me.ButtonLogout.TabIndex = 88
        Me.ButtonLogout.Text = "Tallas"
        Me.ButtonLogout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonLogout.UseVisualStyleBackColor = True
        '
        'ButtonSupport
        '
        Me.ButtonSupport.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonSupport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonSupport.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonSupport.Image = CType(resources.GetObject("ButtonSupport.Image"), System.Drawing.Image)
        Me.ButtonSupport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSupport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonSupport.Location = New System.Drawing.Point(640, 30)
        Me.ButtonSupport.Name = "ButtonSupport"
        Me.ButtonSupport.Size = New System.Drawing.Size(100, 78)
        Me.ButtonSupport.TabIndex = 89
        Me.ButtonSupport.Text = "Colores"
        Me.ButtonSupport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonSupport.UseVisualStyleBackColor = True
        '
        'ButtonHelp
        '
        Me.ButtonHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonHelp.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonHelp.Image = CType(resources.GetObject("ButtonHelp.Image"), System.Drawing.Image)
        Me.ButtonHelp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonHelp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonHelp.Location = New System.Drawing.Point(640, 130)
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Size = New System.Drawing.Size(100, 78)
        Me.ButtonHelp.TabIndex = 90
        Me.ButtonHelp.Text = "Arreglos"
        Me.ButtonHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonHelp.UseVisualStyleBackColor = True
        '
        'ButtonBackup
        '
        Me.ButtonBackup.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonBackup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonBackup.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonBackup.Image = CType(resources.GetObject("ButtonBackup.Image"), System.Drawing.Image)
        Me.ButtonBackup.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonBackup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonBackup.Location = New System.Drawing.Point(640, 230)
        Me.ButtonBackup.Name = "ButtonBackup"
        Me.ButtonBackup.Size = New System.Drawing.Size(100, 78)
        Me.ButtonBackup.TabIndex = 91
        Me.ButtonBackup.Text = "Secciones"
        Me.ButtonBackup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonBackup.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonExit.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonExit.Location = New System.Drawing.Point(805, 30)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(100, 78)
        Me.ButtonExit.TabIndex = 92
        Me.ButtonExit.Text = "Formas de Pago"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ButtonSales
        '
        Me.ButtonSales.BackColor = System.Drawing.Color.White
        Me.ButtonSales.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonSales.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonSales.Image = CType(resources.GetObject("ButtonSales.Image"), System.Drawing.Image)
        Me.ButtonSales.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSales.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonSales.Location = New System.Drawing.Point(805, 130)
        Me.ButtonSales.Name = "ButtonSales"
        Me.ButtonSales.Size = New System.Drawing.Size(100, 78)
        Me.ButtonSales.TabIndex = 93
        Me.ButtonSales.Text = "Temporadas"
        Me.ButtonSales.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonSales.UseVisualStyleBackColor = True
        '
        'ButtonCustomers
        '
        Me.ButtonCustomers.BackColor = System.Drawing.Color.White
        Me.ButtonCustomers.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonCustomers.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonCustomers.Image = CType(resources.GetObject("ButtonCustomers.Image"), System.Drawing.Image)
        Me.ButtonCustomers.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonCustomers.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonCustomers.Location = New System.Drawing.Point(1044, 30)
        Me.ButtonCustomers.Name = "ButtonCustomers"
        Me.ButtonCustomers.Size = New System.Drawing.Size(100, 78)
        Me.ButtonCustomers.TabIndex = 94
        Me.ButtonCustomers.Text = "Género"
        Me.ButtonCustomers.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonCustomers.UseVisualStyleBackColor = True
        '
        'ButtonProducts
        '
        Me.ButtonProducts.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonProducts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonProducts.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonProducts.Image = CType(resources.GetObject("ButtonProducts.Image"), System.Drawing.Image)
        Me.ButtonProducts.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonProducts.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonProducts.Location = New System.Drawing.Point(1044, 130)
        Me.ButtonProducts.Name = "ButtonProducts"
        Me.ButtonProducts.Size = New System.Drawing.Size(100, 78)
        Me.ButtonProducts.TabIndex = 95
        Me.ButtonProducts.Text = "Autor"
        Me.ButtonProducts.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonProducts.UseVisualStyleBackColor = True
        '
        'ButtonInventory
        '
        Me.ButtonInventory.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonInventory.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonInventory.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonInventory.Image = CType(resources.GetObject("ButtonInventory.Image"), System.Drawing.Image)
        Me.ButtonInventory.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonInventory.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonInventory.Location = New System.Drawing.Point(1044, 230)
        Me.ButtonInventory.Name = "ButtonInventory"
        Me.ButtonInventory.Size = New System.Drawing.Size(100, 78)
        Me.ButtonInventory.TabIndex = 96
        Me.ButtonInventory.Text = "Editorial"
        Me.ButtonInventory.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonInventory.UseVisualStyleBackColor = True
        '
        'ButtonReports
        '
        Me.ButtonReports.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonReports.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonReports.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonReports.Image = CType(resources.GetObject("ButtonReports.Image"), System.Drawing.Image)
        Me.ButtonReports.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonReports.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonReports.Location = New System.Drawing.Point(1169, 30)
        Me.ButtonReports.Name = "ButtonReports"
        Me.ButtonReports.Size = New System.Drawing.Size(100, 78)
        Me.ButtonReports.TabIndex = 97
        Me.ButtonReports.Text = "Lenguas"
        Me.ButtonReports.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonReports.UseVisualStyleBackColor = True
        '
        'ButtonSettings
        '
        Me.ButtonSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ButtonSettings.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonSettings.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ButtonSettings.Image = CType(resources.GetObject("ButtonSettings.Image"), System.Drawing.Image)
        Me.ButtonSettings.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSettings.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonSettings.Location = New System.Drawing.Point(1169, 130)
        Me.ButtonSettings.Name = "ButtonSettings"
        Me.ButtonSettings.Size = New System.Drawing.Size(100, 78)
        Me.ButtonSettings.TabIndex = 98
        Me.ButtonSettings.Text = "Razas"
        Me.ButtonSettings.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonSettings.UseVisualStyleBackColor = True
        '
        'ImportarSinliButton
        '
        Me.ImportarSinliButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.ImportarSinliButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ImportarSinliButton.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ImportarSinliButton.Image = CType(resources.GetObject("ImportarSinliButton.Image"), System.Drawing.Image)
        Me.ImportarSinliButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImportarSinliButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImportarSinliButton.Location = New System.Drawing.Point(805, 230)
        Me.ImportarSinliButton.Name = "ImportarSinliButton"
        Me.ImportarSinliButton.Size = New System.Drawing.Size(100, 78)
        Me.ImportarSinliButton.TabIndex = 99
        Me.ImportarSinliButton.Text = "Importar SINLI"
        Me.ImportarSinliButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ImportarSinliButton.UseVisualStyleBackColor = True
        Me.ImportarSinliButton.Visible = False
        '
        'frm_PrincipalTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1433, 1290)
        Me.Controls.Add(Me.ContentPanel)
        Me.Controls.Add(Me.BottomPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1440, 1290)
        Me.Name = "frm_PrincipalTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PELRALIA Retail_Controller"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        CType(Me.PictureLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel.ResumeLayout(False)
        Me.PanelContent.ResumeLayout(False)
        Me.PanelSidebar.ResumeLayout(False)
        Me.PanelFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

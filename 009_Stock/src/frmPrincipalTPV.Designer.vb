Partial Class frmPrincipalTPV
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipalTPV))
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.HelpButton = New BotonAyuda.BotonAyuda()
        Me.ButtonToggleSections = New System.Windows.Forms.Button()
        Me.ButtonMenu = New System.Windows.Forms.Button()
        Me.PanelLeft = New System.Windows.Forms.Panel()
        Me.VoiceSpeaker = New LocucionVoz.LocucionVoz()
        Me.ButtonConfirm = New System.Windows.Forms.Button()
        Me.LabelTitle = New System.Windows.Forms.Label()
        Me.PictureLogo = New System.Windows.Forms.PictureBox()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.PanelSidebar = New System.Windows.Forms.Panel()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.ButtonNext = New System.Windows.Forms.Button()
        Me.ButtonPrevious = New System.Windows.Forms.Button()
        Me.ButtonDiscard = New System.Windows.Forms.Button()
        Me.ButtonHold = New System.Windows.Forms.Button()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.LabelCashier = New System.Windows.Forms.Label()
        Me.ButtonNumpad = New System.Windows.Forms.Button()
        Me.ButtonLogout = New System.Windows.Forms.Button()
        Me.LabelClock = New System.Windows.Forms.Label()
        Me.ButtonRemoveItem = New System.Windows.Forms.Button()
        Me.ButtonSearch = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ButtonPay = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.ButtonAddItem = New System.Windows.Forms.Button()
        Me.AdminButton = New System.Windows.Forms.Button()
        Me.ButtonReturn = New System.Windows.Forms.Button()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.PanelKeypad = New System.Windows.Forms.Panel()
        Me.LabelHeader = New System.Windows.Forms.Label()
        Me.LabelSubheader = New System.Windows.Forms.Label()
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.LabelAmount = New System.Windows.Forms.Label()
        Me.LabelCurrency = New System.Windows.Forms.Label()
        Me.PanelFooter = New System.Windows.Forms.Panel()
        Me.LabelTotal = New System.Windows.Forms.Label()
        Me.LabelSubtotal = New System.Windows.Forms.Label()
        Me.LabelTax = New System.Windows.Forms.Label()
        Me.LabelDiscount = New System.Windows.Forms.Label()
        Me.LabelChange = New System.Windows.Forms.Label()
        Me.PanelTop.SuspendLayout()
        Me.PanelLeft.SuspendLayout()
        CType(Me.PictureLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel.SuspendLayout()
        Me.PanelSidebar.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.PanelKeypad.SuspendLayout()
        Me.PanelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.Color.Black
        Me.PanelTop.Controls.Add(Me.LabelVersion)
        Me.PanelTop.Controls.Add(Me.HelpButton)
        Me.PanelTop.Controls.Add(Me.ButtonToggleSections)
        Me.PanelTop.Controls.Add(Me.ButtonMenu)
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1206, 40)
        Me.PanelTop.TabIndex = 1
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.LabelVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelVersion.Location = New System.Drawing.Point(3, 5)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(25, 25)
        Me.LabelVersion.TabIndex = 1
        Me.LabelVersion.Text = "LabelVersion"
        Me.LabelVersion.Visible = False
        '
        'HelpButton
        '
        Me.HelpButton.Location = New System.Drawing.Point(1157, 4)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(28, 29)
        Me.HelpButton.TabIndex = 83
        Me.HelpButton.WebAyuda = "Perfil_de_Usuarios_Stock"
        '
        'ButtonToggleSections
        '
        Me.ButtonToggleSections.BackColor = System.Drawing.Color.Yellow
        Me.ButtonToggleSections.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonToggleSections.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonToggleSections.Image = CType(resources.GetObject("ButtonToggleSections.Image"), System.Drawing.Image)
        Me.ButtonToggleSections.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonToggleSections.Location = New System.Drawing.Point(844, 4)
        Me.ButtonToggleSections.Name = "ButtonToggleSections"
        Me.ButtonToggleSections.Size = New System.Drawing.Size(28, 28)
        Me.ButtonToggleSections.TabIndex = 811
        Me.ButtonToggleSections.Text = "M"
        Me.ButtonToggleSections.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ButtonToggleSections.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ButtonToggleSections.UseVisualStyleBackColor = False
        '
        'ButtonMenu
        '
        Me.ButtonMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.ButtonMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMenu.Image = CType(resources.GetObject("ButtonMenu.Image"), System.Drawing.Image)
        Me.ButtonMenu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonMenu.Location = New System.Drawing.Point(906, 4)
        Me.ButtonMenu.Name = "ButtonMenu"
        Me.ButtonMenu.Size = New System.Drawing.Size(28, 28)
        Me.ButtonMenu.TabIndex = 812
        Me.ButtonMenu.Text = "2"
        Me.ButtonMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ButtonMenu.UseVisualStyleBackColor = False
        Me.ButtonMenu.Visible = False
        '
        'PanelLeft
        '
        Me.PanelLeft.BackColor = System.Drawing.Color.Black
        Me.PanelLeft.Controls.Add(Me.VoiceSpeaker)
        Me.PanelLeft.Controls.Add(Me.ButtonConfirm)
        Me.PanelLeft.Controls.Add(Me.LabelTitle)
        Me.PanelLeft.Controls.Add(Me.PictureLogo)
        Me.PanelLeft.Location = New System.Drawing.Point(351, 44)
        Me.PanelLeft.Name = "PanelLeft"
        Me.PanelLeft.Size = New System.Drawing.Size(855, 40)
        Me.PanelLeft.TabIndex = 532
        '
        'VoiceSpeaker
        '
        Me.VoiceSpeaker.AudiosBotonAyuda = "Empresa Seleccionada"
        Me.VoiceSpeaker.AudiosNomPrograma = "Stock"
        Me.VoiceSpeaker.AudiosTipoProgramaAyuda = "Sistema_TPV"
        Me.VoiceSpeaker.CambiarTextoBoton = "EmpresaSeleccionadaTPV"
        Me.VoiceSpeaker.IdAudio = ""
        Me.VoiceSpeaker.Location = New System.Drawing.Point(15, 5)
        Me.VoiceSpeaker.Name = "VoiceSpeaker"
        Me.VoiceSpeaker.Size = New System.Drawing.Size(30, 30)
        Me.VoiceSpeaker.TabIndex = 19
        '
        'ButtonConfirm
        '
        Me.ButtonConfirm.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonConfirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonConfirm.Image = CType(resources.GetObject("ButtonConfirm.Image"), System.Drawing.Image)
        Me.ButtonConfirm.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonConfirm.Location = New System.Drawing.Point(813, 6)
        Me.ButtonConfirm.Name = "ButtonConfirm"
        Me.ButtonConfirm.Size = New System.Drawing.Size(30, 29)
        Me.ButtonConfirm.TabIndex = 28
        Me.ButtonConfirm.UseVisualStyleBackColor = False
        '
        'LabelTitle
        '
        Me.LabelTitle.AutoSize = True
        Me.LabelTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelTitle.Location = New System.Drawing.Point(53, 8)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(556, 25)
        Me.LabelTitle.TabIndex = 11
        Me.LabelTitle.Text = "Empresa Seleccionada"
        '
        'PictureLogo
        '
        Me.PictureLogo.Image = CType(resources.GetObject("PictureLogo.Image"), System.Drawing.Image)
        Me.PictureLogo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureLogo.Location = New System.Drawing.Point(2, 1)
        Me.PictureLogo.Name = "PictureLogo"
        Me.PictureLogo.Size = New System.Drawing.Size(46, 37)
        Me.PictureLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureLogo.TabIndex = 0
        Me.PictureLogo.TabStop = False
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ContentPanel.Controls.Add(Me.PanelSidebar)
        Me.ContentPanel.Controls.Add(Me.BottomPanel)
        Me.ContentPanel.Controls.Add(Me.ButtonRemoveItem)
        Me.ContentPanel.Controls.Add(Me.ButtonSearch)
        Me.ContentPanel.Controls.Add(Me.ButtonPrint)
        Me.ContentPanel.Controls.Add(Me.ButtonPay)
        Me.ContentPanel.Controls.Add(Me.ButtonCancel)
        Me.ContentPanel.Controls.Add(Me.ButtonClear)
        Me.ContentPanel.Controls.Add(Me.ButtonAddItem)
        Me.ContentPanel.Controls.Add(Me.AdminButton)
        Me.ContentPanel.Controls.Add(Me.ButtonReturn)
        Me.ContentPanel.Controls.Add(Me.PanelBottom)
        Me.ContentPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContentPanel.Location = New System.Drawing.Point(0, 0)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(344, 105)
        Me.ContentPanel.TabIndex = 537
        '
        'PanelSidebar
        '
        Me.PanelSidebar.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PanelSidebar.Controls.Add(Me.LabelCustomerName)
        Me.PanelSidebar.Controls.Add(Me.ButtonNext)
        Me.PanelSidebar.Controls.Add(Me.ButtonPrevious)
        Me.PanelSidebar.Controls.Add(Me.ButtonDiscard)
        Me.PanelSidebar.Controls.Add(Me.ButtonHold)
        Me.PanelSidebar.Controls.Add(Me.LabelStatus)
        Me.PanelSidebar.Location = New System.Drawing.Point(-385, -6)
        Me.PanelSidebar.Name = "PanelSidebar"
        Me.PanelSidebar.Size = New System.Drawing.Size(792, 53)
        Me.PanelSidebar.TabIndex = 601
        Me.PanelSidebar.Visible = False
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Location = New System.Drawing.Point(757, 22)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(35, 21)
        Me.LabelCustomerName.TabIndex = 16
        Me.LabelCustomerName.Text = "---"
        Me.LabelCustomerName.Visible = False
        '
        'ButtonNext
        '
        Me.ButtonNext.BackColor = System.Drawing.Color.White
        Me.ButtonNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.ButtonNext.Image = CType(resources.GetObject("ButtonNext.Image"), System.Drawing.Image)
        Me.ButtonNext.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonNext.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonNext.Location = New System.Drawing.Point(330, 2)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(75, 50)
        Me.ButtonNext.TabIndex = 699
        Me.ButtonNext.Text = "Registro"
        Me.ButtonNext.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonNext.UseVisualStyleBackColor = False
        '
        'ButtonPrevious
        '
        Me.ButtonPrevious.BackColor = System.Drawing.Color.White
        Me.ButtonPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.ButtonPrevious.Image = CType(resources.GetObject("ButtonPrevious.Image"), System.Drawing.Image)
        Me.ButtonPrevious.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPrevious.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonPrevious.Location = New System.Drawing.Point(170, 1)
        Me.ButtonPrevious.Name = "ButtonPrevious"
        Me.ButtonPrevious.Size = New System.Drawing.Size(75, 50)
        Me.ButtonPrevious.TabIndex = 693
        Me.ButtonPrevious.Text = "Actualizar"
        Me.ButtonPrevious.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPrevious.UseVisualStyleBackColor = False
        '
        'ButtonDiscard
        '
        Me.ButtonDiscard.BackColor = System.Drawing.Color.White
        Me.ButtonDiscard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDiscard.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.ButtonDiscard.Image = CType(resources.GetObject("ButtonDiscard.Image"), System.Drawing.Image)
        Me.ButtonDiscard.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonDiscard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonDiscard.Location = New System.Drawing.Point(645, 2)
        Me.ButtonDiscard.Name = "ButtonDiscard"
        Me.ButtonDiscard.Size = New System.Drawing.Size(147, 50)
        Me.ButtonDiscard.TabIndex = 691
        Me.ButtonDiscard.Text = "Cambiar Usuario"
        Me.ButtonDiscard.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonDiscard.UseVisualStyleBackColor = False
        '
        'ButtonHold
        '
        Me.ButtonHold.BackColor = System.Drawing.Color.White
        Me.ButtonHold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ButtonHold.Image = CType(resources.GetObject("ButtonHold.Image"), System.Drawing.Image)
        Me.ButtonHold.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonHold.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonHold.Location = New System.Drawing.Point(246, 2)
        Me.ButtonHold.Name = "ButtonHold"
        Me.ButtonHold.Size = New System.Drawing.Size(75, 50)
        Me.ButtonHold.TabIndex = 695
        Me.ButtonHold.Text = "Reloj"
        Me.ButtonHold.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonHold.UseVisualStyleBackColor = False
        '
        'LabelStatus
        '
        Me.LabelStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelStatus.ForeColor = System.Drawing.Color.Black
        Me.LabelStatus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelStatus.Location = New System.Drawing.Point(557, 28)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(29, 17)
        Me.LabelStatus.TabIndex = 17
        Me.LabelStatus.Text = "----"
        Me.LabelStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BottomPanel
        '
        Me.BottomPanel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BottomPanel.Controls.Add(Me.LabelCashier)
        Me.BottomPanel.Controls.Add(Me.ButtonNumpad)
        Me.BottomPanel.Controls.Add(Me.ButtonLogout)
        Me.BottomPanel.Controls.Add(Me.LabelClock)
        Me.BottomPanel.Location = New System.Drawing.Point(-385, 47)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(792, 53)
        Me.BottomPanel.TabIndex = 602
        Me.BottomPanel.Visible = False
        '
        'LabelCashier
        '
        Me.LabelCashier.AutoSize = True
        Me.LabelCashier.Location = New System.Drawing.Point(10, 16)
        Me.LabelCashier.Name = "LabelCashier"
        Me.LabelCashier.Size = New System.Drawing.Size(80, 21)
        Me.LabelCashier.TabIndex = 0
        Me.LabelCashier.Text = "Usuario"
        Me.LabelCashier.Visible = False
        '
        'ButtonNumpad
        '
        Me.ButtonNumpad.BackColor = System.Drawing.Color.White
        Me.ButtonNumpad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNumpad.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.ButtonNumpad.Image = CType(resources.GetObject("ButtonNumpad.Image"), System.Drawing.Image)
        Me.ButtonNumpad.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonNumpad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonNumpad.Location = New System.Drawing.Point(560, 2)
        Me.ButtonNumpad.Name = "ButtonNumpad"
        Me.ButtonNumpad.Size = New System.Drawing.Size(75, 50)
        Me.ButtonNumpad.TabIndex = 1
        Me.ButtonNumpad.Text = "Teclado"
        Me.ButtonNumpad.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonNumpad.UseVisualStyleBackColor = False
        '
        'ButtonLogout
        '
        Me.ButtonLogout.BackColor = System.Drawing.Color.White
        Me.ButtonLogout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLogout.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.ButtonLogout.Image = CType(resources.GetObject("ButtonLogout.Image"), System.Drawing.Image)
        Me.ButtonLogout.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonLogout.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonLogout.Location = New System.Drawing.Point(640, 2)
        Me.ButtonLogout.Name = "ButtonLogout"
        Me.ButtonLogout.Size = New System.Drawing.Size(75, 50)
        Me.ButtonLogout.TabIndex = 2
        Me.ButtonLogout.Text = "Salir"
        Me.ButtonLogout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonLogout.UseVisualStyleBackColor = False
        '
        'LabelClock
        '
        Me.LabelClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelClock.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelClock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelClock.Location = New System.Drawing.Point(720, 2)
        Me.LabelClock.Name = "LabelClock"
        Me.LabelClock.Size = New System.Drawing.Size(70, 50)
        Me.LabelClock.TabIndex = 3
        Me.LabelClock.Text = "00:00"
        Me.LabelClock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonRemoveItem
        '
        Me.ButtonRemoveItem.BackColor = System.Drawing.Color.White
        Me.ButtonRemoveItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ButtonRemoveItem.Image = CType(resources.GetObject("ButtonRemoveItem.Image"), System.Drawing.Image)
        Me.ButtonRemoveItem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonRemoveItem.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonRemoveItem.Location = New System.Drawing.Point(170, 53)
        Me.ButtonRemoveItem.Name = "ButtonRemoveItem"
        Me.ButtonRemoveItem.Size = New System.Drawing.Size(75, 50)
        Me.ButtonRemoveItem.TabIndex = 694
        Me.ButtonRemoveItem.Text = "Calc"
        Me.ButtonRemoveItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonRemoveItem.UseVisualStyleBackColor = False
        '
        'ButtonSearch
        '
        Me.ButtonSearch.BackColor = System.Drawing.Color.White
        Me.ButtonSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSearch.Image = CType(resources.GetObject("ButtonSearch.Image"), System.Drawing.Image)
        Me.ButtonSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSearch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonSearch.Location = New System.Drawing.Point(251, 53)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(78, 50)
        Me.ButtonSearch.TabIndex = 695
        Me.ButtonSearch.Text = "Telef"
        Me.ButtonSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonSearch.UseVisualStyleBackColor = False
        '
        'ButtonPrint
        '
        Me.ButtonPrint.BackColor = System.Drawing.Color.White
        Me.ButtonPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPrint.Image = CType(resources.GetObject("ButtonPrint.Image"), System.Drawing.Image)
        Me.ButtonPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonPrint.Location = New System.Drawing.Point(6, 53)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(75, 50)
        Me.ButtonPrint.TabIndex = 81
        Me.ButtonPrint.Text = "Config."
        Me.ButtonPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPrint.UseVisualStyleBackColor = False
        '
        'ButtonPay
        '
        Me.ButtonPay.BackColor = System.Drawing.Color.White
        Me.ButtonPay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPay.Image = CType(resources.GetObject("ButtonPay.Image"), System.Drawing.Image)
        Me.ButtonPay.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonPay.Location = New System.Drawing.Point(6, 1)
        Me.ButtonPay.Name = "ButtonPay"
        Me.ButtonPay.Size = New System.Drawing.Size(75, 50)
        Me.ButtonPay.TabIndex = 80
        Me.ButtonPay.Text = "Tienda"
        Me.ButtonPay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPay.UseVisualStyleBackColor = False
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.Color.White
        Me.ButtonCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Image = CType(resources.GetObject("ButtonCancel.Image"), System.Drawing.Image)
        Me.ButtonCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonCancel.Location = New System.Drawing.Point(87, 1)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 50)
        Me.ButtonCancel.TabIndex = 82
        Me.ButtonCancel.Text = "Cancelar"
        Me.ButtonCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'ButtonClear
        '
        Me.ButtonClear.BackColor = System.Drawing.Color.White
        Me.ButtonClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClear.Image = CType(resources.GetObject("ButtonClear.Image"), System.Drawing.Image)
        Me.ButtonClear.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonClear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonClear.Location = New System.Drawing.Point(87, 53)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(75, 50)
        Me.ButtonClear.TabIndex = 83
        Me.ButtonClear.Text = "Usuario"
        Me.ButtonClear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonClear.UseVisualStyleBackColor = False
        '
        'ButtonAddItem
        '
        Me.ButtonAddItem.BackColor = System.Drawing.Color.White
        Me.ButtonAddItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAddItem.Image = CType(resources.GetObject("ButtonAddItem.Image"), System.Drawing.Image)
        Me.ButtonAddItem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonAddItem.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonAddItem.Location = New System.Drawing.Point(170, 1)
        Me.ButtonAddItem.Name = "ButtonAddItem"
        Me.ButtonAddItem.Size = New System.Drawing.Size(75, 50)
        Me.ButtonAddItem.TabIndex = 84
        Me.ButtonAddItem.Text = "Añadir"
        Me.ButtonAddItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonAddItem.UseVisualStyleBackColor = False
        '
        'AdminButton
        '
        Me.AdminButton.BackColor = System.Drawing.Color.White
        Me.AdminButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AdminButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdminButton.Image = CType(resources.GetObject("AdminButton.Image"), System.Drawing.Image)
        Me.AdminButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AdminButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AdminButton.Location = New System.Drawing.Point(251, 1)
        Me.AdminButton.Name = "AdminButton"
        Me.AdminButton.Size = New System.Drawing.Size(78, 50)
        Me.AdminButton.TabIndex = 85
        Me.AdminButton.Text = "---"
        Me.AdminButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AdminButton.UseVisualStyleBackColor = False
        Me.AdminButton.Visible = False
        '
        'ButtonReturn
        '
        Me.ButtonReturn.BackColor = System.Drawing.Color.White
        Me.ButtonReturn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReturn.Image = CType(resources.GetObject("ButtonReturn.Image"), System.Drawing.Image)
        Me.ButtonReturn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonReturn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonReturn.Location = New System.Drawing.Point(251, 53)
        Me.ButtonReturn.Name = "ButtonReturn"
        Me.ButtonReturn.Size = New System.Drawing.Size(78, 50)
        Me.ButtonReturn.TabIndex = 86
        Me.ButtonReturn.Text = "Volver"
        Me.ButtonReturn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonReturn.UseVisualStyleBackColor = False
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.PanelKeypad)
        Me.PanelBottom.Controls.Add(Me.PanelFooter)
        Me.PanelBottom.Location = New System.Drawing.Point(0, 0)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(344, 89)
        Me.PanelBottom.TabIndex = 603
        '
        'PanelKeypad
        '
        Me.PanelKeypad.BackColor = System.Drawing.Color.Transparent
        Me.PanelKeypad.Controls.Add(Me.LabelHeader)
        Me.PanelKeypad.Controls.Add(Me.LabelSubheader)
        Me.PanelKeypad.Controls.Add(Me.LabelInfo)
        Me.PanelKeypad.Controls.Add(Me.LabelAmount)
        Me.PanelKeypad.Controls.Add(Me.LabelCurrency)
        Me.PanelKeypad.Location = New System.Drawing.Point(0, 0)
        Me.PanelKeypad.Name = "PanelKeypad"
        Me.PanelKeypad.Size = New System.Drawing.Size(344, 64)
        Me.PanelKeypad.TabIndex = 0
        Me.PanelKeypad.Visible = False
        '
        'LabelHeader
        '
        Me.LabelHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LabelHeader.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelHeader.Location = New System.Drawing.Point(3, 3)
        Me.LabelHeader.Name = "LabelHeader"
        Me.LabelHeader.Size = New System.Drawing.Size(338, 20)
        Me.LabelHeader.TabIndex = 0
        Me.LabelHeader.Text = "0,00"
        Me.LabelHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelSubheader
        '
        Me.LabelSubheader.BackColor = System.Drawing.Color.Transparent
        Me.LabelSubheader.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelSubheader.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelSubheader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelSubheader.Location = New System.Drawing.Point(3, 23)
        Me.LabelSubheader.Name = "LabelSubheader"
        Me.LabelSubheader.Size = New System.Drawing.Size(338, 20)
        Me.LabelSubheader.TabIndex = 1
        Me.LabelSubheader.Text = "Total"
        Me.LabelSubheader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelInfo
        '
        Me.LabelInfo.BackColor = System.Drawing.Color.Transparent
        Me.LabelInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.LabelInfo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelInfo.Location = New System.Drawing.Point(3, 43)
        Me.LabelInfo.Name = "LabelInfo"
        Me.LabelInfo.Size = New System.Drawing.Size(150, 20)
        Me.LabelInfo.TabIndex = 2
        Me.LabelInfo.Text = "Entregado"
        Me.LabelInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAmount
        '
        Me.LabelAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.LabelAmount.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelAmount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelAmount.Location = New System.Drawing.Point(160, 43)
        Me.LabelAmount.Name = "LabelAmount"
        Me.LabelAmount.Size = New System.Drawing.Size(150, 20)
        Me.LabelAmount.TabIndex = 3
        Me.LabelAmount.Text = "Importe"
        Me.LabelAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCurrency
        '
        Me.LabelCurrency.BackColor = System.Drawing.Color.Transparent
        Me.LabelCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCurrency.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelCurrency.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelCurrency.Location = New System.Drawing.Point(310, 43)
        Me.LabelCurrency.Name = "LabelCurrency"
        Me.LabelCurrency.Size = New System.Drawing.Size(30, 20)
        Me.LabelCurrency.TabIndex = 4
        Me.LabelCurrency.Text = "€"
        Me.LabelCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelFooter
        '
        Me.PanelFooter.Controls.Add(Me.LabelTotal)
        Me.PanelFooter.Controls.Add(Me.LabelSubtotal)
        Me.PanelFooter.Controls.Add(Me.LabelTax)
        Me.PanelFooter.Controls.Add(Me.LabelDiscount)
        Me.PanelFooter.Controls.Add(Me.LabelChange)
        Me.PanelFooter.Location = New System.Drawing.Point(0, 64)
        Me.PanelFooter.Name = "PanelFooter"
        Me.PanelFooter.Size = New System.Drawing.Size(344, 25)
        Me.PanelFooter.TabIndex = 1
        '
        'LabelTotal
        '
        Me.LabelTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.LabelTotal.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelTotal.Location = New System.Drawing.Point(3, 3)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.Size = New System.Drawing.Size(60, 20)
        Me.LabelTotal.TabIndex = 0
        Me.LabelTotal.Text = "0,00"
        Me.LabelTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelSubtotal
        '
        Me.LabelSubtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelSubtotal.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelSubtotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelSubtotal.Location = New System.Drawing.Point(66, 3)
        Me.LabelSubtotal.Name = "LabelSubtotal"
        Me.LabelSubtotal.Size = New System.Drawing.Size(70, 20)
        Me.LabelSubtotal.TabIndex = 1
        Me.LabelSubtotal.Text = "Subtotal"
        Me.LabelSubtotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTax
        '
        Me.LabelTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.LabelTax.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelTax.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelTax.Location = New System.Drawing.Point(139, 3)
        Me.LabelTax.Name = "LabelTax"
        Me.LabelTax.Size = New System.Drawing.Size(60, 20)
        Me.LabelTax.TabIndex = 2
        Me.LabelTax.Text = "IVA"
        Me.LabelTax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDiscount
        '
        Me.LabelDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.LabelDiscount.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelDiscount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelDiscount.Location = New System.Drawing.Point(202, 3)
        Me.LabelDiscount.Name = "LabelDiscount"
        Me.LabelDiscount.Size = New System.Drawing.Size(70, 20)
        Me.LabelDiscount.TabIndex = 3
        Me.LabelDiscount.Text = "Descuento"
        Me.LabelDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelChange
        '
        Me.LabelChange.BackColor = System.Drawing.Color.Transparent
        Me.LabelChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelChange.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelChange.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelChange.Location = New System.Drawing.Point(275, 3)
        Me.LabelChange.Name = "LabelChange"
        Me.LabelChange.Size = New System.Drawing.Size(66, 20)
        Me.LabelChange.TabIndex = 4
        Me.LabelChange.Text = "Cambio"
        Me.LabelChange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmPrincipalTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1206, 600)
        Me.Controls.Add(Me.ContentPanel)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.PanelLeft)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1224, 648)
        Me.Name = "frmPrincipalTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Empresa Seleccionada"
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.PanelLeft.ResumeLayout(False)
        Me.PanelLeft.PerformLayout()
        CType(Me.PictureLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel.ResumeLayout(False)
        Me.PanelSidebar.ResumeLayout(False)
        Me.PanelSidebar.PerformLayout()
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomPanel.PerformLayout()
        Me.PanelBottom.ResumeLayout(False)
        Me.PanelKeypad.ResumeLayout(False)
        Me.PanelFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

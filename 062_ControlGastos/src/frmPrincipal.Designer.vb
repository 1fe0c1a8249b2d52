Imports Singletons

Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlPrincipal = New System.Windows.Forms.Panel()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.dgvTotales = New System.Windows.Forms.DataGridView()
        Me.colTotalConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes07 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes08 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes09 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMes12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalAux = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalClave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblResultado = New System.Windows.Forms.Label()
        Me.btnDetalle = New System.Windows.Forms.Button()
        Me.pnlEdicion = New System.Windows.Forms.Panel()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.txtMonto = New System.Windows.Forms.TextBox()
        Me.lblMonto = New System.Windows.Forms.Label()
        Me.lblSigno = New System.Windows.Forms.Label()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.pnlNuevo = New System.Windows.Forms.Panel()
        Me.txtNuevo = New System.Windows.Forms.TextBox()
        Me.lblNuevo = New System.Windows.Forms.Label()
        Me.btnAceptarNuevo = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.dgvGastos = New System.Windows.Forms.DataGridView()
        Me.colGastoIcono = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colGastoConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes07 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes08 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes09 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoMes12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoAux = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGastoClave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlPrincipal.SuspendLayout()
        CType(Me.dgvTotales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEdicion.SuspendLayout()
        Me.pnlNuevo.SuspendLayout()
        CType(Me.dgvGastos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlPrincipal
        '
        Me.pnlPrincipal.Controls.Add(Me.lblFecha)
        Me.pnlPrincipal.Controls.Add(Me.dtpFecha)
        Me.pnlPrincipal.Controls.Add(Me.txtTotal)
        Me.pnlPrincipal.Controls.Add(Me.lblTotal)
        Me.pnlPrincipal.Controls.Add(Me.dgvTotales)
        Me.pnlPrincipal.Controls.Add(Me.lblResultado)
        Me.pnlPrincipal.Controls.Add(Me.btnDetalle)
        Me.pnlPrincipal.Controls.Add(Me.pnlEdicion)
        Me.pnlPrincipal.Controls.Add(Me.btnAgregar)
        Me.pnlPrincipal.Controls.Add(Me.pnlNuevo)
        Me.pnlPrincipal.Controls.Add(Me.btnSalir)
        Me.pnlPrincipal.Controls.Add(Me.lblTitulo)
        Me.pnlPrincipal.Controls.Add(Me.dgvGastos)
        Me.pnlPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.pnlPrincipal.Name = MessageCatalog.GetString(11806)
        Me.pnlPrincipal.Size = New System.Drawing.Size(1008, 729)
        Me.pnlPrincipal.TabIndex = 0
        '
        'lblFecha
        '
        Me.lblFecha.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha.Location = New System.Drawing.Point(832, 42)
        Me.lblFecha.Name = MessageCatalog.GetString(11834)
        Me.lblFecha.Size = New System.Drawing.Size(164, 22)
        Me.lblFecha.TabIndex = 146
        Me.lblFecha.Tag = ""
        Me.lblFecha.Text = MessageCatalog.GetString(11847)
        Me.lblFecha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpFecha
        '
        Me.dtpFecha.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFecha.Location = New System.Drawing.Point(873, 67)
        Me.dtpFecha.Name = MessageCatalog.GetString(11870)
        Me.dtpFecha.Size = New System.Drawing.Size(97, 21)
        Me.dtpFecha.TabIndex = 145
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotal.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(814, 540)
        Me.txtTotal.Name = MessageCatalog.GetString(11887)
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(161, 33)
        Me.txtTotal.TabIndex = 143
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(811, 515)
        Me.lblTotal.Name = MessageCatalog.GetString(11918)
        Me.lblTotal.Size = New System.Drawing.Size(164, 22)
        Me.lblTotal.TabIndex = 144
        Me.lblTotal.Tag = ""
        Me.lblTotal.Text = MessageCatalog.GetString(11931)
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvTotales
        '
        Me.dgvTotales.AllowUserToAddRows = False
        Me.dgvTotales.AllowUserToDeleteRows = False
        Me.dgvTotales.AllowUserToResizeColumns = False
        Me.dgvTotales.AllowUserToResizeRows = False
        Me.dgvTotales.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvTotales.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTotales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTotales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTotales.ColumnHeadersVisible = False
        Me.dgvTotales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTotalConcepto, Me.colTotalMes01, Me.colTotalMes02, Me.colTotalMes03, Me.colTotalMes04, Me.colTotalMes05, Me.colTotalMes06, Me.colTotalMes07, Me.colTotalMes08, Me.colTotalMes09, Me.colTotalMes10, Me.colTotalMes11, Me.colTotalMes12, Me.colTotalAux, Me.colTotalClave})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font(MessageCatalog.GetString(11958), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTotales.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvTotales.GridColor = System.Drawing.Color.LightGray
        Me.dgvTotales.Location = New System.Drawing.Point(7, 471)
        Me.dgvTotales.Name = MessageCatalog.GetString(11969)
        Me.dgvTotales.ReadOnly = True
        Me.dgvTotales.RowHeadersVisible = False
        Me.dgvTotales.Size = New System.Drawing.Size(994, 23)
        Me.dgvTotales.TabIndex = 142
        '
        'colTotalConcepto
        '
        Me.colTotalConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colTotalConcepto.DataPropertyName = MessageCatalog.GetString(7210)
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.colTotalConcepto.DefaultCellStyle = DataGridViewCellStyle3
        Me.colTotalConcepto.FillWeight = 200.0!
        Me.colTotalConcepto.HeaderText = ""
        Me.colTotalConcepto.Name = MessageCatalog.GetString(11992)
        Me.colTotalConcepto.ReadOnly = True
        '
        'colTotalMes01
        '
        Me.colTotalMes01.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes01.DefaultCellStyle = DataGridViewCellStyle4
        Me.colTotalMes01.FillWeight = 50.0!
        Me.colTotalMes01.HeaderText = MessageCatalog.GetString(12019)
        Me.colTotalMes01.Name = MessageCatalog.GetString(6915)
        Me.colTotalMes01.ReadOnly = True
        '
        'colTotalMes02
        '
        Me.colTotalMes02.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes02.DefaultCellStyle = DataGridViewCellStyle5
        Me.colTotalMes02.FillWeight = 50.0!
        Me.colTotalMes02.HeaderText = MessageCatalog.GetString(12048)
        Me.colTotalMes02.Name = MessageCatalog.GetString(6930)
        Me.colTotalMes02.ReadOnly = True
        '
        'colTotalMes03
        '
        Me.colTotalMes03.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes03.DefaultCellStyle = DataGridViewCellStyle6
        Me.colTotalMes03.FillWeight = 50.0!
        Me.colTotalMes03.HeaderText = MessageCatalog.GetString(12075)
        Me.colTotalMes03.Name = MessageCatalog.GetString(6945)
        Me.colTotalMes03.ReadOnly = True
        '
        'colTotalMes04
        '
        Me.colTotalMes04.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes04.DefaultCellStyle = DataGridViewCellStyle7
        Me.colTotalMes04.FillWeight = 50.0!
        Me.colTotalMes04.HeaderText = MessageCatalog.GetString(12094)
        Me.colTotalMes04.Name = MessageCatalog.GetString(6960)
        Me.colTotalMes04.ReadOnly = True
        '
        'colTotalMes05
        '
        Me.colTotalMes05.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes05.DefaultCellStyle = DataGridViewCellStyle8
        Me.colTotalMes05.FillWeight = 50.0!
        Me.colTotalMes05.HeaderText = MessageCatalog.GetString(12107)
        Me.colTotalMes05.Name = MessageCatalog.GetString(6975)
        Me.colTotalMes05.ReadOnly = True
        '
        'colTotalMes06
        '
        Me.colTotalMes06.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes06.DefaultCellStyle = DataGridViewCellStyle9
        Me.colTotalMes06.FillWeight = 50.0!
        Me.colTotalMes06.HeaderText = MessageCatalog.GetString(12120)
        Me.colTotalMes06.Name = MessageCatalog.GetString(6990)
        Me.colTotalMes06.ReadOnly = True
        '
        'colTotalMes07
        '
        Me.colTotalMes07.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes07.DefaultCellStyle = DataGridViewCellStyle10
        Me.colTotalMes07.FillWeight = 50.0!
        Me.colTotalMes07.HeaderText = MessageCatalog.GetString(12133)
        Me.colTotalMes07.Name = MessageCatalog.GetString(7005)
        Me.colTotalMes07.ReadOnly = True
        '
        'colTotalMes08
        '
        Me.colTotalMes08.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes08.DefaultCellStyle = DataGridViewCellStyle11
        Me.colTotalMes08.FillWeight = 50.0!
        Me.colTotalMes08.HeaderText = MessageCatalog.GetString(12146)
        Me.colTotalMes08.Name = MessageCatalog.GetString(7020)
        Me.colTotalMes08.ReadOnly = True
        '
        'colTotalMes09
        '
        Me.colTotalMes09.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes09.DefaultCellStyle = DataGridViewCellStyle12
        Me.colTotalMes09.FillWeight = 50.0!
        Me.colTotalMes09.HeaderText = MessageCatalog.GetString(12161)
        Me.colTotalMes09.Name = MessageCatalog.GetString(7035)
        Me.colTotalMes09.ReadOnly = True
        '
        'colTotalMes10
        '
        Me.colTotalMes10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes10.DefaultCellStyle = DataGridViewCellStyle13
        Me.colTotalMes10.FillWeight = 50.0!
        Me.colTotalMes10.HeaderText = MessageCatalog.GetString(12174)
        Me.colTotalMes10.Name = MessageCatalog.GetString(7050)
        Me.colTotalMes10.ReadOnly = True
        '
        'colTotalMes11
        '
        Me.colTotalMes11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes11.DefaultCellStyle = DataGridViewCellStyle14
        Me.colTotalMes11.FillWeight = 50.0!
        Me.colTotalMes11.HeaderText = MessageCatalog.GetString(12191)
        Me.colTotalMes11.Name = MessageCatalog.GetString(7067)
        Me.colTotalMes11.ReadOnly = True
        '
        'colTotalMes12
        '
        Me.colTotalMes12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colTotalMes12.DefaultCellStyle = DataGridViewCellStyle15
        Me.colTotalMes12.FillWeight = 50.0!
        Me.colTotalMes12.HeaderText = MessageCatalog.GetString(12208)
        Me.colTotalMes12.Name = MessageCatalog.GetString(7084)
        Me.colTotalMes12.ReadOnly = True
        '
        'colTotalAux
        '
        Me.colTotalAux.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colTotalAux.DataPropertyName = MessageCatalog.GetString(12225)
        Me.colTotalAux.FillWeight = 75.0!
        Me.colTotalAux.HeaderText = MessageCatalog.GetString(12240)
        Me.colTotalAux.Name = MessageCatalog.GetString(12255)
        Me.colTotalAux.ReadOnly = True
        Me.colTotalAux.Visible = False
        '
        'colTotalClave
        '
        Me.colTotalClave.HeaderText = MessageCatalog.GetString(12310)
        Me.colTotalClave.Name = MessageCatalog.GetString(12327)
        Me.colTotalClave.ReadOnly = True
        Me.colTotalClave.Visible = False
        '
        'lblResultado
        '
        Me.lblResultado.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultado.Location = New System.Drawing.Point(34, 623)
        Me.lblResultado.Name = MessageCatalog.GetString(12382)
        Me.lblResultado.Size = New System.Drawing.Size(144, 36)
        Me.lblResultado.TabIndex = 140
        Me.lblResultado.Text = MessageCatalog.GetString(4210)
        Me.lblResultado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblResultado.Visible = False
        '
        'btnDetalle
        '
        Me.btnDetalle.BackColor = System.Drawing.SystemColors.Control
        Me.btnDetalle.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnDetalle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDetalle.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDetalle.ForeColor = System.Drawing.Color.Black
        Me.btnDetalle.Image = CType(resources.GetObject(MessageCatalog.GetString(12405)), System.Drawing.Image)
        Me.btnDetalle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDetalle.Location = New System.Drawing.Point(126, 662)
        Me.btnDetalle.Name = MessageCatalog.GetString(12442)
        Me.btnDetalle.Size = New System.Drawing.Size(52, 42)
        Me.btnDetalle.TabIndex = 141
        Me.btnDetalle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDetalle.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnDetalle.UseVisualStyleBackColor = False
        Me.btnDetalle.Visible = False
        '
        'pnlEdicion
        '
        Me.pnlEdicion.Controls.Add(Me.btnGuardar)
        Me.pnlEdicion.Controls.Add(Me.txtMonto)
        Me.pnlEdicion.Controls.Add(Me.lblMonto)
        Me.pnlEdicion.Controls.Add(Me.lblSigno)
        Me.pnlEdicion.Location = New System.Drawing.Point(228, 567)
        Me.pnlEdicion.Name = MessageCatalog.GetString(12467)
        Me.pnlEdicion.Size = New System.Drawing.Size(552, 69)
        Me.pnlEdicion.TabIndex = 119
        Me.pnlEdicion.Visible = False
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.SystemColors.Control
        Me.btnGuardar.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnGuardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGuardar.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.Black
        Me.btnGuardar.Image = CType(resources.GetObject(MessageCatalog.GetString(12480)), System.Drawing.Image)
        Me.btnGuardar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGuardar.Location = New System.Drawing.Point(418, 9)
        Me.btnGuardar.Name = MessageCatalog.GetString(12527)
        Me.btnGuardar.Size = New System.Drawing.Size(128, 52)
        Me.btnGuardar.TabIndex = 145
        Me.btnGuardar.Text = MessageCatalog.GetString(12562)
        Me.btnGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGuardar.UseVisualStyleBackColor = False
        '
        'txtMonto
        '
        Me.txtMonto.BackColor = System.Drawing.SystemColors.Control
        Me.txtMonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMonto.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonto.Location = New System.Drawing.Point(102, 13)
        Me.txtMonto.Name = MessageCatalog.GetString(12577)
        Me.txtMonto.Size = New System.Drawing.Size(310, 40)
        Me.txtMonto.TabIndex = 142
        '
        'lblMonto
        '
        Me.lblMonto.AutoSize = True
        Me.lblMonto.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonto.Location = New System.Drawing.Point(5, 27)
        Me.lblMonto.Name = MessageCatalog.GetString(12600)
        Me.lblMonto.Size = New System.Drawing.Size(71, 16)
        Me.lblMonto.TabIndex = 143
        Me.lblMonto.Text = MessageCatalog.GetString(12613)
        '
        'lblSigno
        '
        Me.lblSigno.AutoSize = True
        Me.lblSigno.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno.Location = New System.Drawing.Point(87, 25)
        Me.lblSigno.Name = MessageCatalog.GetString(12630)
        Me.lblSigno.Size = New System.Drawing.Size(18, 18)
        Me.lblSigno.TabIndex = 144
        Me.lblSigno.Text = MessageCatalog.GetString(12645)
        '
        'btnAgregar
        '
        Me.btnAgregar.BackColor = System.Drawing.SystemColors.Control
        Me.btnAgregar.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnAgregar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAgregar.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregar.ForeColor = System.Drawing.Color.Black
        Me.btnAgregar.Image = CType(resources.GetObject(MessageCatalog.GetString(12648)), System.Drawing.Image)
        Me.btnAgregar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgregar.Location = New System.Drawing.Point(789, 580)
        Me.btnAgregar.Name = MessageCatalog.GetString(12687)
        Me.btnAgregar.Size = New System.Drawing.Size(207, 52)
        Me.btnAgregar.TabIndex = 118
        Me.btnAgregar.Text = MessageCatalog.GetString(12714)
        Me.btnAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAgregar.UseVisualStyleBackColor = False
        '
        'pnlNuevo
        '
        Me.pnlNuevo.Controls.Add(Me.txtNuevo)
        Me.pnlNuevo.Controls.Add(Me.lblNuevo)
        Me.pnlNuevo.Controls.Add(Me.btnAceptarNuevo)
        Me.pnlNuevo.Location = New System.Drawing.Point(333, 642)
        Me.pnlNuevo.Name = MessageCatalog.GetString(12737)
        Me.pnlNuevo.Size = New System.Drawing.Size(342, 75)
        Me.pnlNuevo.TabIndex = 117
        Me.pnlNuevo.Visible = False
        '
        'txtNuevo
        '
        Me.txtNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.txtNuevo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNuevo.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNuevo.Location = New System.Drawing.Point(31, 32)
        Me.txtNuevo.Name = MessageCatalog.GetString(12750)
        Me.txtNuevo.Size = New System.Drawing.Size(161, 33)
        Me.txtNuevo.TabIndex = 138
        Me.txtNuevo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNuevo
        '
        Me.lblNuevo.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNuevo.Location = New System.Drawing.Point(28, 7)
        Me.lblNuevo.Name = MessageCatalog.GetString(12771)
        Me.lblNuevo.Size = New System.Drawing.Size(164, 22)
        Me.lblNuevo.TabIndex = 139
        Me.lblNuevo.Tag = ""
        Me.lblNuevo.Text = MessageCatalog.GetString(12786)
        Me.lblNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAceptarNuevo
        '
        Me.btnAceptarNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.btnAceptarNuevo.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnAceptarNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptarNuevo.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptarNuevo.ForeColor = System.Drawing.Color.Black
        Me.btnAceptarNuevo.Image = CType(resources.GetObject(MessageCatalog.GetString(12809)), System.Drawing.Image)
        Me.btnAceptarNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAceptarNuevo.Location = New System.Drawing.Point(198, 20)
        Me.btnAceptarNuevo.Name = MessageCatalog.GetString(12842)
        Me.btnAceptarNuevo.Size = New System.Drawing.Size(128, 52)
        Me.btnAceptarNuevo.TabIndex = 11
        Me.btnAceptarNuevo.Text = MessageCatalog.GetString(12562)
        Me.btnAceptarNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptarNuevo.UseVisualStyleBackColor = False
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.SystemColors.Control
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.Black
        Me.btnSalir.Image = CType(resources.GetObject(MessageCatalog.GetString(12863)), System.Drawing.Image)
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalir.Location = New System.Drawing.Point(789, 665)
        Me.btnSalir.Name = MessageCatalog.GetString(12892)
        Me.btnSalir.Size = New System.Drawing.Size(207, 52)
        Me.btnSalir.TabIndex = 116
        Me.btnSalir.Text = MessageCatalog.GetString(12909)
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.Black
        Me.lblTitulo.Location = New System.Drawing.Point(8, 8)
        Me.lblTitulo.Name = MessageCatalog.GetString(12920)
        Me.lblTitulo.Size = New System.Drawing.Size(992, 38)
        Me.lblTitulo.TabIndex = 115
        Me.lblTitulo.Text = MessageCatalog.GetString(12939)
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dgvGastos
        '
        Me.dgvGastos.AllowUserToAddRows = False
        Me.dgvGastos.AllowUserToDeleteRows = False
        Me.dgvGastos.AllowUserToResizeColumns = False
        Me.dgvGastos.AllowUserToResizeRows = False
        Me.dgvGastos.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvGastos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font(MessageCatalog.GetString(11819), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvGastos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvGastos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGastos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGastoIcono, Me.colGastoConcepto, Me.colGastoMes01, Me.colGastoMes02, Me.colGastoMes03, Me.colGastoMes04, Me.colGastoMes05, Me.colGastoMes06, Me.colGastoMes07, Me.colGastoMes08, Me.colGastoMes09, Me.colGastoMes10, Me.colGastoMes11, Me.colGastoMes12, Me.colGastoAux, Me.colGastoClave})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font(MessageCatalog.GetString(11958), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvGastos.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgvGastos.GridColor = System.Drawing.Color.LightGray
        Me.dgvGastos.Location = New System.Drawing.Point(7, 94)
        Me.dgvGastos.Name = MessageCatalog.GetString(12968)
        Me.dgvGastos.ReadOnly = True
        Me.dgvGastos.RowHeadersVisible = False
        Me.dgvGastos.Size = New System.Drawing.Size(994, 375)
        Me.dgvGastos.TabIndex = 114
        '
        'colGastoIcono
        '
        Me.colGastoIcono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.colGastoIcono.HeaderText = ""
        Me.colGastoIcono.Image = CType(resources.GetObject(MessageCatalog.GetString(12989)), System.Drawing.Image)
        Me.colGastoIcono.Name = MessageCatalog.GetString(13018)
        Me.colGastoIcono.ReadOnly = True
        Me.colGastoIcono.Width = 5
        '
        'colGastoConcepto
        '
        Me.colGastoConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colGastoConcepto.DataPropertyName = MessageCatalog.GetString(7210)
        Me.colGastoConcepto.FillWeight = 200.0!
        Me.colGastoConcepto.HeaderText = MessageCatalog.GetString(12613)
        Me.colGastoConcepto.Name = MessageCatalog.GetString(12613)
        Me.colGastoConcepto.ReadOnly = True
        '
        'colGastoMes01
        '
        Me.colGastoMes01.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes01.DefaultCellStyle = DataGridViewCellStyle18
        Me.colGastoMes01.FillWeight = 50.0!
        Me.colGastoMes01.HeaderText = MessageCatalog.GetString(12019)
        Me.colGastoMes01.Name = MessageCatalog.GetString(6729)
        Me.colGastoMes01.ReadOnly = True
        '
        'colGastoMes02
        '
        Me.colGastoMes02.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes02.DefaultCellStyle = DataGridViewCellStyle19
        Me.colGastoMes02.FillWeight = 50.0!
        Me.colGastoMes02.HeaderText = MessageCatalog.GetString(12048)
        Me.colGastoMes02.Name = MessageCatalog.GetString(13035)
        Me.colGastoMes02.ReadOnly = True
        '
        'colGastoMes03
        '
        Me.colGastoMes03.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes03.DefaultCellStyle = DataGridViewCellStyle20
        Me.colGastoMes03.FillWeight = 50.0!
        Me.colGastoMes03.HeaderText = MessageCatalog.GetString(12075)
        Me.colGastoMes03.Name = MessageCatalog.GetString(13050)
        Me.colGastoMes03.ReadOnly = True
        '
        'colGastoMes04
        '
        Me.colGastoMes04.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes04.DefaultCellStyle = DataGridViewCellStyle21
        Me.colGastoMes04.FillWeight = 50.0!
        Me.colGastoMes04.HeaderText = MessageCatalog.GetString(12094)
        Me.colGastoMes04.Name = MessageCatalog.GetString(6774)
        Me.colGastoMes04.ReadOnly = True
        '
        'colGastoMes05
        '
        Me.colGastoMes05.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes05.DefaultCellStyle = DataGridViewCellStyle22
        Me.colGastoMes05.FillWeight = 50.0!
        Me.colGastoMes05.HeaderText = MessageCatalog.GetString(12107)
        Me.colGastoMes05.Name = MessageCatalog.GetString(6789)
        Me.colGastoMes05.ReadOnly = True
        '
        'colGastoMes06
        '
        Me.colGastoMes06.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes06.DefaultCellStyle = DataGridViewCellStyle23
        Me.colGastoMes06.FillWeight = 50.0!
        Me.colGastoMes06.HeaderText = MessageCatalog.GetString(12120)
        Me.colGastoMes06.Name = MessageCatalog.GetString(6804)
        Me.colGastoMes06.ReadOnly = True
        '
        'colGastoMes07
        '
        Me.colGastoMes07.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes07.DefaultCellStyle = DataGridViewCellStyle24
        Me.colGastoMes07.FillWeight = 50.0!
        Me.colGastoMes07.HeaderText = MessageCatalog.GetString(12133)
        Me.colGastoMes07.Name = MessageCatalog.GetString(6819)
        Me.colGastoMes07.ReadOnly = True
        '
        'colGastoMes08
        '
        Me.colGastoMes08.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes08.DefaultCellStyle = DataGridViewCellStyle25
        Me.colGastoMes08.FillWeight = 50.0!
        Me.colGastoMes08.HeaderText = MessageCatalog.GetString(12146)
        Me.colGastoMes08.Name = MessageCatalog.GetString(6834)
        Me.colGastoMes08.ReadOnly = True
        '
        'colGastoMes09
        '
        Me.colGastoMes09.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes09.DefaultCellStyle = DataGridViewCellStyle26
        Me.colGastoMes09.FillWeight = 50.0!
        Me.colGastoMes09.HeaderText = MessageCatalog.GetString(12161)
        Me.colGastoMes09.Name = MessageCatalog.GetString(6849)
        Me.colGastoMes09.ReadOnly = True
        '
        'colGastoMes10
        '
        Me.colGastoMes10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes10.DefaultCellStyle = DataGridViewCellStyle27
        Me.colGastoMes10.FillWeight = 50.0!
        Me.colGastoMes10.HeaderText = MessageCatalog.GetString(12174)
        Me.colGastoMes10.Name = MessageCatalog.GetString(6864)
        Me.colGastoMes10.ReadOnly = True
        '
        'colGastoMes11
        '
        Me.colGastoMes11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes11.DefaultCellStyle = DataGridViewCellStyle28
        Me.colGastoMes11.FillWeight = 50.0!
        Me.colGastoMes11.HeaderText = MessageCatalog.GetString(12191)
        Me.colGastoMes11.Name = MessageCatalog.GetString(6881)
        Me.colGastoMes11.ReadOnly = True
        '
        'colGastoMes12
        '
        Me.colGastoMes12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colGastoMes12.DefaultCellStyle = DataGridViewCellStyle29
        Me.colGastoMes12.FillWeight = 50.0!
        Me.colGastoMes12.HeaderText = MessageCatalog.GetString(12208)
        Me.colGastoMes12.Name = MessageCatalog.GetString(6898)
        Me.colGastoMes12.ReadOnly = True
        '
        'colGastoAux
        '
        Me.colGastoAux.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colGastoAux.DataPropertyName = MessageCatalog.GetString(12225)
        Me.colGastoAux.FillWeight = 75.0!
        Me.colGastoAux.HeaderText = MessageCatalog.GetString(12240)
        Me.colGastoAux.Name = MessageCatalog.GetString(12240)
        Me.colGastoAux.ReadOnly = True
        Me.colGastoAux.Visible = False
        '
        'colGastoClave
        '
        Me.colGastoClave.HeaderText = MessageCatalog.GetString(12310)
        Me.colGastoClave.Name = MessageCatalog.GetString(7250)
        Me.colGastoClave.ReadOnly = True
        Me.colGastoClave.Visible = False
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.pnlPrincipal)
        Me.Name = MessageCatalog.GetString(13065)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = MessageCatalog.GetString(12939)
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlPrincipal.ResumeLayout(False)
        Me.pnlPrincipal.PerformLayout()
        CType(Me.dgvTotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEdicion.ResumeLayout(False)
        Me.pnlEdicion.PerformLayout()
        Me.pnlNuevo.ResumeLayout(False)
        Me.pnlNuevo.PerformLayout()
        CType(Me.dgvGastos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

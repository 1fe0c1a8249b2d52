Partial Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ProductoTexTallaColor))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.fr_NuevoCodigo = New System.Windows.Forms.Panel()
        Me.fr_NuevoCodigo_2 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblProducto = New System.Windows.Forms.Label()
        Me.cmdCancelarCod = New System.Windows.Forms.Button()
        Me.grid_Codigos = New System.Windows.Forms.DataGridView()
        Me.codbarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechacodbarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtNuevoCodigo = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.fm_boton = New System.Windows.Forms.Panel()
        Me.lblInfoEliminacion = New System.Windows.Forms.Label()
        Me.lblInfoModificacion = New System.Windows.Forms.Label()
        Me.lblInfoNuevo = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.lblMensajeEliminar = New System.Windows.Forms.Label()
        Me.cmdNuevoCodigo = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdBuscar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmdRecuperar = New System.Windows.Forms.Button()
        Me.cmdUltimo = New System.Windows.Forms.Button()
        Me.cmdSiguiente = New System.Windows.Forms.Button()
        Me.cmdAnterior = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.cmdImprimirEtiqueta = New System.Windows.Forms.Button()
        Me.cmdPrimero = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtBuscaNomSeccion = New System.Windows.Forms.TextBox()
        Me.cbTemporada = New System.Windows.Forms.ComboBox()
        Me.lblTemporada = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btDatosProducto = New System.Windows.Forms.Button()
        Me.frTallas = New System.Windows.Forms.Panel()
        Me.lblNomProdTallaInfo = New System.Windows.Forms.Label()
        Me.btCerrarTallas = New System.Windows.Forms.Button()
        Me.panelTallas = New PanelTactil.PanelTactil()
        Me.panelTallasAsignadas = New PanelTactil.PanelTactil()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.frColores = New System.Windows.Forms.Panel()
        Me.lblNomProdColorInfo = New System.Windows.Forms.Label()
        Me.btCerrarColor = New System.Windows.Forms.Button()
        Me.panelColores = New PanelTactil.PanelTactil()
        Me.panelColoresAsignados = New PanelTactil.PanelTactil()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.frPrecios = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.btCerrarPrecios = New System.Windows.Forms.Button()
        Me.frProductoTC = New System.Windows.Forms.Panel()
        Me.lblMargen = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtmargen = New System.Windows.Forms.TextBox()
        Me.cmdCancelarPrecio = New System.Windows.Forms.Button()
        Me.cmdAceptarPrecio = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtStockTC = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCodBarrasTC = New System.Windows.Forms.TextBox()
        Me.lblColorInfo = New System.Windows.Forms.Label()
        Me.lblTallaInfo = New System.Windows.Forms.Label()
        Me.lblNomProd = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPrecioTC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCosteTC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtImpTC = New System.Windows.Forms.TextBox()
        Me.btMuestraPrecios = New System.Windows.Forms.Button()
        Me.btMuestraStock = New System.Windows.Forms.Button()
        Me.gridPrecios = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btPrecios = New System.Windows.Forms.Button()
        Me.btTallas = New System.Windows.Forms.Button()
        Me.btcolores = New System.Windows.Forms.Button()
        Me.cbMarca = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCodProveedor = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chMostrarEnCaja = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdQuitarImagen = New System.Windows.Forms.Button()
        Me.picImagen = New System.Windows.Forms.PictureBox()
        Me.lblEjemploColor = New System.Windows.Forms.Label()
        Me.picColor = New System.Windows.Forms.PictureBox()
        Me.txtCodigoBarras = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblFiltro = New System.Windows.Forms.Label()
        Me.panelSeccionesF = New PanelTactil.PanelTactil()
        Me.panelProveedoresF = New PanelTactil.PanelTactil()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grid_Productos = New System.Windows.Forms.DataGridView()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.lblNomProveedor = New System.Windows.Forms.Label()
        Me.lblNomSeccion = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtBuscaNombreProv = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.panelProveedores = New PanelTactil.PanelTactil()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panelSecciones = New PanelTactil.PanelTactil()
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label()
        Me.lblInfo_bandera = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label()
        Me.tmrPasos = New System.Windows.Forms.Timer(Me.components)
        Me.fr_cabecera.SuspendLayout()
        Me.fr_NuevoCodigo.SuspendLayout()
        Me.fr_NuevoCodigo_2.SuspendLayout()
        CType(Me.grid_Codigos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.fr_botones.SuspendLayout()
        Me.fm_boton.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frHijo.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frTallas.SuspendLayout()
        Me.frColores.SuspendLayout()
        Me.frPrecios.SuspendLayout()
        Me.frProductoTC.SuspendLayout()
        CType(Me.gridPrecios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_Productos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.fr_NuevoCodigo)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom2)
        Me.fr_cabecera.Controls.Add(Me.lblInfo_bandera)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom1)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom4)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom3)
        Me.fr_cabecera.Location = New System.Drawing.Point(0, 0)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(1016, 741)
        Me.fr_cabecera.TabIndex = 2
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(100, 20)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(376, 29)
        Me.lblTitulo.TabIndex = 31
        Me.lblTitulo.Text = "Mantenimiento de productos"
        '
        'fr_NuevoCodigo
        '
        Me.fr_NuevoCodigo.Controls.Add(Me.fr_NuevoCodigo_2)
        Me.fr_NuevoCodigo.Location = New System.Drawing.Point(898, 33)
        Me.fr_NuevoCodigo.Margin = New System.Windows.Forms.Padding(10)
        Me.fr_NuevoCodigo.Name = "fr_NuevoCodigo"
        Me.fr_NuevoCodigo.Padding = New System.Windows.Forms.Padding(2)
        Me.fr_NuevoCodigo.Size = New System.Drawing.Size(557, 549)
        Me.fr_NuevoCodigo.TabIndex = 29
        Me.fr_NuevoCodigo.Visible = False
        '
        'fr_NuevoCodigo_2
        '
        Me.fr_NuevoCodigo_2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label33)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.lblProducto)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.cmdCancelarCod)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.grid_Codigos)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label26)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label25)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.txtNuevoCodigo)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label23)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label16)
        Me.fr_NuevoCodigo_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fr_NuevoCodigo_2.Location = New System.Drawing.Point(2, 2)
        Me.fr_NuevoCodigo_2.Name = "fr_NuevoCodigo_2"
        Me.fr_NuevoCodigo_2.Size = New System.Drawing.Size(553, 545)
        Me.fr_NuevoCodigo_2.TabIndex = 722
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label33.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(5, 446)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(193, 14)
        Me.Label33.TabIndex = 30
        Me.Label33.Text = "Eliminar el código una vez creado:"
        '
        'lblProducto
        '
        Me.lblProducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblProducto.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblProducto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProducto.Location = New System.Drawing.Point(3, 41)
        Me.lblProducto.Name = "lblProducto"
        Me.lblProducto.Size = New System.Drawing.Size(491, 45)
        Me.lblProducto.TabIndex = 28
        Me.lblProducto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdCancelarCod
        '
        Me.cmdCancelarCod.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdCancelarCod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelarCod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelarCod.Image = CType(resources.GetObject("cmdCancelarCod.Image"), System.Drawing.Image)
        Me.cmdCancelarCod.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancelarCod.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelarCod.Location = New System.Drawing.Point(4, 463)
        Me.cmdCancelarCod.Name = "cmdCancelarCod"
        Me.cmdCancelarCod.Size = New System.Drawing.Size(546, 81)
        Me.cmdCancelarCod.TabIndex = 27
        Me.cmdCancelarCod.Text = "Cancelar"
        Me.cmdCancelarCod.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancelarCod.UseVisualStyleBackColor = False
        '
        'grid_Codigos
        '
        Me.grid_Codigos.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grid_Codigos.AllowUserToAddRows = False
        Me.grid_Codigos.AllowUserToDeleteRows = False
        Me.grid_Codigos.AllowUserToOrderColumns = True
        Me.grid_Codigos.AllowUserToResizeColumns = False
        Me.grid_Codigos.AllowUserToResizeRows = False
        Me.grid_Codigos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Codigos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Codigos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Codigos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codbarras, Me.fechacodbarras})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Codigos.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_Codigos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Codigos.Location = New System.Drawing.Point(4, 174)
        Me.grid_Codigos.Name = "grid_Codigos"
        Me.grid_Codigos.ReadOnly = True
        Me.grid_Codigos.RowHeadersVisible = False
        Me.grid_Codigos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Codigos.Size = New System.Drawing.Size(546, 269)
        Me.grid_Codigos.TabIndex = 26
        '
        'codbarras
        '
        Me.codbarras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codbarras.DataPropertyName = "codbarras"
        Me.codbarras.HeaderText = "Código"
        Me.codbarras.Name = "codbarras"
        Me.codbarras.ReadOnly = True
        '
        'fechacodbarras
        '
        Me.fechacodbarras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.fechacodbarras.DataPropertyName = "fechacodbarras"
        Me.fechacodbarras.HeaderText = "Fecha"
        Me.fechacodbarras.Name = "fechacodbarras"
        Me.fechacodbarras.ReadOnly = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(7, 153)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(289, 18)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "Códigos de barras actuales del producto"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label25.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(406, 119)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 14)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "Nuevo Código"
        '
        'txtNuevoCodigo
        '
        Me.txtNuevoCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNuevoCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.txtNuevoCodigo.Location = New System.Drawing.Point(110, 110)
        Me.txtNuevoCodigo.MaxLength = 18
        Me.txtNuevoCodigo.Name = "txtNuevoCodigo"
        Me.txtNuevoCodigo.Size = New System.Drawing.Size(290, 36)
        Me.txtNuevoCodigo.TabIndex = 22
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label23.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(107, 93)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(209, 14)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Código de barras (uni o ean-13)"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(3, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(547, 29)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Nuevo código de barras"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        Me.Frame4.Location = New System.Drawing.Point(909, 3)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(69, 17)
        Me.Frame4.TabIndex = 19
        Me.Frame4.Visible = False
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbIdiomas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.ItemHeight = 16
        Me.lbIdiomas.Items.AddRange(New Object() {"", "Alemán", "Español", "Francés", "Inglés", "Portugues", "Italiano"})
        Me.lbIdiomas.Location = New System.Drawing.Point(0, 24)
        Me.lbIdiomas.Name = "lbIdiomas"
        Me.lbIdiomas.Size = New System.Drawing.Size(91, 96)
        Me.lbIdiomas.TabIndex = 10
        '
        'fr_Zoom4
        '
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        Me.fr_Zoom4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom4.Location = New System.Drawing.Point(52, 0)
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.Size = New System.Drawing.Size(16, 16)
        Me.fr_Zoom4.TabIndex = 9
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        Me.fr_Zoom4.Visible = False
        '
        'fr_Zoom3
        '
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        Me.fr_Zoom3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom3.Location = New System.Drawing.Point(35, 0)
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.Size = New System.Drawing.Size(16, 16)
        Me.fr_Zoom3.TabIndex = 8
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        Me.fr_Zoom3.Visible = False
        '
        'fr_Zoom2
        '
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.fr_Zoom2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom2.Location = New System.Drawing.Point(17, 0)
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.Size = New System.Drawing.Size(16, 16)
        Me.fr_Zoom2.TabIndex = 7
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        Me.fr_Zoom2.Visible = False
        '
        'fr_Zoom1
        '
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        Me.fr_Zoom1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom1.Location = New System.Drawing.Point(0, 0)
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.Size = New System.Drawing.Size(16, 16)
        Me.fr_Zoom1.TabIndex = 6
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        Me.fr_Zoom1.Visible = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(7, 3)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(87, 61)
        Me.ImagenTitulo.TabIndex = 13
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'fr_botones
        '
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.fr_botones.Controls.Add(Me.fm_boton)
        Me.fr_botones.Controls.Add(Me.cmdNuevoCodigo)
        Me.fr_botones.Controls.Add(Me.cmdEliminar)
        Me.fr_botones.Controls.Add(Me.cmdBuscar)
        Me.fr_botones.Controls.Add(Me.cmdNuevo)
        Me.fr_botones.Controls.Add(Me.cmdRecuperar)
        Me.fr_botones.Controls.Add(Me.cmdUltimo)
        Me.fr_botones.Controls.Add(Me.cmdSiguiente)
        Me.fr_botones.Controls.Add(Me.cmdAnterior)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        Me.fr_botones.Controls.Add(Me.cmdImprimirEtiqueta)
        Me.fr_botones.Controls.Add(Me.cmdPrimero)
        Me.fr_botones.Location = New System.Drawing.Point(1, 635)
        Me.fr_botones.Name = "fr_botones"
        Me.fr_botones.Size = New System.Drawing.Size(1014, 106)
        Me.fr_botones.TabIndex = 12
        '
        'fm_boton
        '
        Me.fm_boton.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.fm_boton.Controls.Add(Me.lblInfoEliminacion)
        Me.fm_boton.Controls.Add(Me.lblInfoModificacion)
        Me.fm_boton.Controls.Add(Me.lblInfoNuevo)
        Me.fm_boton.Controls.Add(Me.cmdCancelar)
        Me.fm_boton.Controls.Add(Me.cmdAceptar)
        Me.fm_boton.Controls.Add(Me.lblMensajeEliminar)
        Me.fm_boton.Location = New System.Drawing.Point(115, 29)
        Me.fm_boton.Name = "fm_boton"
        Me.fm_boton.Size = New System.Drawing.Size(897, 98)
        Me.fm_boton.TabIndex = 15
        Me.fm_boton.Visible = False
        '
        'lblInfoEliminacion
        '
        Me.lblInfoEliminacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoEliminacion.Location = New System.Drawing.Point(-19, 13)
        Me.lblInfoEliminacion.Name = "lblInfoEliminacion"
        Me.lblInfoEliminacion.Size = New System.Drawing.Size(552, 34)
        Me.lblInfoEliminacion.TabIndex = 738
        Me.lblInfoEliminacion.Text = "¡ELIMINANDO PRODUCTO!"
        Me.lblInfoEliminacion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInfoEliminacion.Visible = False
        '
        'lblInfoModificacion
        '
        Me.lblInfoModificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoModificacion.Location = New System.Drawing.Point(50, -16)
        Me.lblInfoModificacion.Name = "lblInfoModificacion"
        Me.lblInfoModificacion.Size = New System.Drawing.Size(552, 34)
        Me.lblInfoModificacion.TabIndex = 737
        Me.lblInfoModificacion.Text = "¡MODIFICANDO PRODUCTO!"
        Me.lblInfoModificacion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInfoModificacion.Visible = False
        '
        'lblInfoNuevo
        '
        Me.lblInfoNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoNuevo.Location = New System.Drawing.Point(31, 32)
        Me.lblInfoNuevo.Name = "lblInfoNuevo"
        Me.lblInfoNuevo.Size = New System.Drawing.Size(552, 34)
        Me.lblInfoNuevo.TabIndex = 736
        Me.lblInfoNuevo.Text = "¡SELECCIONE PRODUCTO!"
        Me.lblInfoNuevo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInfoNuevo.Visible = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancelar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelar.Location = New System.Drawing.Point(722, 14)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(87, 74)
        Me.cmdCancelar.TabIndex = 9
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptar.Location = New System.Drawing.Point(636, 14)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(87, 74)
        Me.cmdAceptar.TabIndex = 8
        Me.cmdAceptar.Text = "Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'lblMensajeEliminar
        '
        Me.lblMensajeEliminar.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMensajeEliminar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMensajeEliminar.Location = New System.Drawing.Point(553, 0)
        Me.lblMensajeEliminar.Name = "lblMensajeEliminar"
        Me.lblMensajeEliminar.Size = New System.Drawing.Size(339, 13)
        Me.lblMensajeEliminar.TabIndex = 10
        Me.lblMensajeEliminar.Text = ".. Se va a eliminar el producto seleccionado ..."
        Me.lblMensajeEliminar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMensajeEliminar.Visible = False
        '
        'cmdNuevoCodigo
        '
        Me.cmdNuevoCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdNuevoCodigo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevoCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevoCodigo.Image = CType(resources.GetObject("cmdNuevoCodigo.Image"), System.Drawing.Image)
        Me.cmdNuevoCodigo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevoCodigo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdNuevoCodigo.Location = New System.Drawing.Point(409, 10)
        Me.cmdNuevoCodigo.Name = "cmdNuevoCodigo"
        Me.cmdNuevoCodigo.Size = New System.Drawing.Size(195, 81)
        Me.cmdNuevoCodigo.TabIndex = 14
        Me.cmdNuevoCodigo.Text = "Nuevo código"
        Me.cmdNuevoCodigo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevoCodigo.UseVisualStyleBackColor = False
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEliminar.Image = CType(resources.GetObject("cmdEliminar.Image"), System.Drawing.Image)
        Me.cmdEliminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdEliminar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdEliminar.Location = New System.Drawing.Point(829, 10)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(77, 81)
        Me.cmdEliminar.TabIndex = 13
        Me.cmdEliminar.Text = "Eliminar"
        Me.cmdEliminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEliminar.UseVisualStyleBackColor = False
        '
        'cmdBuscar
        '
        Me.cmdBuscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscar.Image = CType(resources.GetObject("cmdBuscar.Image"), System.Drawing.Image)
        Me.cmdBuscar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdBuscar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdBuscar.Location = New System.Drawing.Point(753, 10)
        Me.cmdBuscar.Name = "cmdBuscar"
        Me.cmdBuscar.Size = New System.Drawing.Size(77, 81)
        Me.cmdBuscar.TabIndex = 12
        Me.cmdBuscar.Text = "Buscar"
        Me.cmdBuscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdBuscar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdNuevo.Location = New System.Drawing.Point(677, 10)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(77, 81)
        Me.cmdNuevo.TabIndex = 11
        Me.cmdNuevo.Text = "Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'cmdRecuperar
        '
        Me.cmdRecuperar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdRecuperar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRecuperar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecuperar.Image = CType(resources.GetObject("cmdRecuperar.Image"), System.Drawing.Image)
        Me.cmdRecuperar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRecuperar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdRecuperar.Location = New System.Drawing.Point(601, 10)
        Me.cmdRecuperar.Name = "cmdRecuperar"
        Me.cmdRecuperar.Size = New System.Drawing.Size(77, 81)
        Me.cmdRecuperar.TabIndex = 10
        Me.cmdRecuperar.Text = "Recuperar"
        Me.cmdRecuperar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRecuperar.UseVisualStyleBackColor = False
        '
        'cmdUltimo
        '
        Me.cmdUltimo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdUltimo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUltimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUltimo.Image = CType(resources.GetObject("cmdUltimo.Image"), System.Drawing.Image)
        Me.cmdUltimo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdUltimo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdUltimo.Location = New System.Drawing.Point(326, 10)
        Me.cmdUltimo.Name = "cmdUltimo"
        Me.cmdUltimo.Size = New System.Drawing.Size(77, 81)
        Me.cmdUltimo.TabIndex = 9
        Me.cmdUltimo.Text = "Último"
        Me.cmdUltimo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdUltimo.UseVisualStyleBackColor = False
        Me.cmdUltimo.Visible = False
        '
        'cmdSiguiente
        '
        Me.cmdSiguiente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdSiguiente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSiguiente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSiguiente.Image = CType(resources.GetObject("cmdSiguiente.Image"), System.Drawing.Image)
        Me.cmdSiguiente.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSiguiente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSiguiente.Location = New System.Drawing.Point(250, 10)
        Me.cmdSiguiente.Name = "cmdSiguiente"
        Me.cmdSiguiente.Size = New System.Drawing.Size(77, 81)
        Me.cmdSiguiente.TabIndex = 8
        Me.cmdSiguiente.Text = "Siguiente"
        Me.cmdSiguiente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSiguiente.UseVisualStyleBackColor = False
        Me.cmdSiguiente.Visible = False
        '
        'cmdAnterior
        '
        Me.cmdAnterior.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAnterior.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAnterior.Image = CType(resources.GetObject("cmdAnterior.Image"), System.Drawing.Image)
        Me.cmdAnterior.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAnterior.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAnterior.Location = New System.Drawing.Point(174, 10)
        Me.cmdAnterior.Name = "cmdAnterior"
        Me.cmdAnterior.Size = New System.Drawing.Size(77, 81)
        Me.cmdAnterior.TabIndex = 7
        Me.cmdAnterior.Text = "Anterior"
        Me.cmdAnterior.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAnterior.UseVisualStyleBackColor = False
        Me.cmdAnterior.Visible = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmd_Ayuda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Ayuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ayuda.Image = CType(resources.GetObject("cmd_Ayuda.Image"), System.Drawing.Image)
        Me.cmd_Ayuda.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_Ayuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Ayuda.Location = New System.Drawing.Point(11, 10)
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.Size = New System.Drawing.Size(79, 81)
        Me.cmd_Ayuda.TabIndex = 1
        Me.cmd_Ayuda.Text = "Ayuda"
        Me.cmd_Ayuda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        Me.cmd_Ayuda.Visible = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(914, 10)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(79, 81)
        Me.cmd_Salir.TabIndex = 0
        Me.cmd_Salir.Text = "Cancelar"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'cmdImprimirEtiqueta
        '
        Me.cmdImprimirEtiqueta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdImprimirEtiqueta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimirEtiqueta.Image = CType(resources.GetObject("cmdImprimirEtiqueta.Image"), System.Drawing.Image)
        Me.cmdImprimirEtiqueta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdImprimirEtiqueta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdImprimirEtiqueta.Location = New System.Drawing.Point(98, 10)
        Me.cmdImprimirEtiqueta.Name = "cmdImprimirEtiqueta"
        Me.cmdImprimirEtiqueta.Size = New System.Drawing.Size(84, 81)
        Me.cmdImprimirEtiqueta.TabIndex = 19
        Me.cmdImprimirEtiqueta.Text = "Imprimir etiqueta"
        Me.cmdImprimirEtiqueta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdImprimirEtiqueta.UseVisualStyleBackColor = False
        '
        'cmdPrimero
        '
        Me.cmdPrimero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdPrimero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrimero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrimero.Image = CType(resources.GetObject("cmdPrimero.Image"), System.Drawing.Image)
        Me.cmdPrimero.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPrimero.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPrimero.Location = New System.Drawing.Point(98, 10)
        Me.cmdPrimero.Name = "cmdPrimero"
        Me.cmdPrimero.Size = New System.Drawing.Size(77, 81)
        Me.cmdPrimero.TabIndex = 6
        Me.cmdPrimero.Text = "Primero"
        Me.cmdPrimero.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPrimero.UseVisualStyleBackColor = False
        Me.cmdPrimero.Visible = False
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(986, 3)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(23, 18)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 10
        Me.Bandera.TabStop = False
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.frHijo.Controls.Add(Me.Panel5)
        Me.frHijo.Controls.Add(Me.cbTemporada)
        Me.frHijo.Controls.Add(Me.lblTemporada)
        Me.frHijo.Controls.Add(Me.Label31)
        Me.frHijo.Controls.Add(Me.Label21)
        Me.frHijo.Controls.Add(Me.Label20)
        Me.frHijo.Controls.Add(Me.Label19)
        Me.frHijo.Controls.Add(Me.btDatosProducto)
        Me.frHijo.Controls.Add(Me.frTallas)
        Me.frHijo.Controls.Add(Me.frColores)
        Me.frHijo.Controls.Add(Me.frPrecios)
        Me.frHijo.Controls.Add(Me.btPrecios)
        Me.frHijo.Controls.Add(Me.btTallas)
        Me.frHijo.Controls.Add(Me.btcolores)
        Me.frHijo.Controls.Add(Me.cbMarca)
        Me.frHijo.Controls.Add(Me.Label18)
        Me.frHijo.Controls.Add(Me.txtCodProveedor)
        Me.frHijo.Controls.Add(Me.Label9)
        Me.frHijo.Controls.Add(Me.chMostrarEnCaja)
        Me.frHijo.Controls.Add(Me.Panel3)
        Me.frHijo.Controls.Add(Me.txtCodigoBarras)
        Me.frHijo.Controls.Add(Me.Label5)
        Me.frHijo.Controls.Add(Me.Label10)
        Me.frHijo.Controls.Add(Me.Label6)
        Me.frHijo.Controls.Add(Me.Panel1)
        Me.frHijo.Controls.Add(Me.txtnombre)
        Me.frHijo.Controls.Add(Me.Label2)
        Me.frHijo.Controls.Add(Me.txtcodigo)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.lblCodigo)
        Me.frHijo.Controls.Add(Me.lblNomProveedor)
        Me.frHijo.Controls.Add(Me.lblNomSeccion)
        Me.frHijo.Controls.Add(Me.Panel9)
        Me.frHijo.Controls.Add(Me.Panel4)
        Me.frHijo.Controls.Add(Me.Panel2)
        Me.frHijo.Location = New System.Drawing.Point(0, 68)
        Me.frHijo.Name = "frHijo"
        Me.frHijo.Size = New System.Drawing.Size(1017, 565)
        Me.frHijo.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel5.Controls.Add(Me.PictureBox2)
        Me.Panel5.Controls.Add(Me.txtBuscaNomSeccion)
        Me.Panel5.Location = New System.Drawing.Point(231, 66)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(182, 21)
        Me.Panel5.TabIndex = 743
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(6, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 19)
        Me.PictureBox2.TabIndex = 70
        Me.PictureBox2.TabStop = False
        '
        'txtBuscaNomSeccion
        '
        Me.txtBuscaNomSeccion.BackColor = System.Drawing.Color.White
        Me.txtBuscaNomSeccion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBuscaNomSeccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscaNomSeccion.ForeColor = System.Drawing.Color.Black
        Me.txtBuscaNomSeccion.Location = New System.Drawing.Point(33, 3)
        Me.txtBuscaNomSeccion.Name = "txtBuscaNomSeccion"
        Me.txtBuscaNomSeccion.Size = New System.Drawing.Size(140, 15)
        Me.txtBuscaNomSeccion.TabIndex = 100
        '
        'cbTemporada
        '
        Me.cbTemporada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbTemporada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cbTemporada.FormattingEnabled = True
        Me.cbTemporada.Items.AddRange(New Object() {"SI", "NO"})
        Me.cbTemporada.Location = New System.Drawing.Point(106, 281)
        Me.cbTemporada.Name = "cbTemporada"
        Me.cbTemporada.Size = New System.Drawing.Size(240, 22)
        Me.cbTemporada.TabIndex = 740
        '
        'lblTemporada
        '
        Me.lblTemporada.AutoSize = True
        Me.lblTemporada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblTemporada.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTemporada.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTemporada.Location = New System.Drawing.Point(21, 284)
        Me.lblTemporada.Name = "lblTemporada"
        Me.lblTemporada.Size = New System.Drawing.Size(77, 14)
        Me.lblTemporada.TabIndex = 741
        Me.lblTemporada.Text = "Temporada:"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(383, 441)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(30, 29)
        Me.Label31.TabIndex = 737
        Me.Label31.Text = "4"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(273, 441)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(30, 29)
        Me.Label21.TabIndex = 736
        Me.Label21.Text = "3"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(166, 441)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(30, 29)
        Me.Label20.TabIndex = 735
        Me.Label20.Text = "2"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(57, 441)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 31)
        Me.Label19.TabIndex = 734
        Me.Label19.Text = "1"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btDatosProducto
        '
        Me.btDatosProducto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btDatosProducto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDatosProducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDatosProducto.Image = CType(resources.GetObject("btDatosProducto.Image"), System.Drawing.Image)
        Me.btDatosProducto.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btDatosProducto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btDatosProducto.Location = New System.Drawing.Point(15, 475)
        Me.btDatosProducto.Name = "btDatosProducto"
        Me.btDatosProducto.Size = New System.Drawing.Size(110, 81)
        Me.btDatosProducto.TabIndex = 733
        Me.btDatosProducto.Text = "Datos del producto"
        Me.btDatosProducto.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btDatosProducto.UseVisualStyleBackColor = False
        '
        'frTallas
        '
        Me.frTallas.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frTallas.Controls.Add(Me.lblNomProdTallaInfo)
        Me.frTallas.Controls.Add(Me.btCerrarTallas)
        Me.frTallas.Controls.Add(Me.panelTallas)
        Me.frTallas.Controls.Add(Me.panelTallasAsignadas)
        Me.frTallas.Controls.Add(Me.Label22)
        Me.frTallas.Controls.Add(Me.Label27)
        Me.frTallas.Location = New System.Drawing.Point(437, 430)
        Me.frTallas.Name = "frTallas"
        Me.frTallas.Padding = New System.Windows.Forms.Padding(5)
        Me.frTallas.Size = New System.Drawing.Size(557, 549)
        Me.frTallas.TabIndex = 727
        Me.frTallas.Visible = False
        '
        'lblNomProdTallaInfo
        '
        Me.lblNomProdTallaInfo.AutoSize = True
        Me.lblNomProdTallaInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomProdTallaInfo.Location = New System.Drawing.Point(143, 430)
        Me.lblNomProdTallaInfo.Name = "lblNomProdTallaInfo"
        Me.lblNomProdTallaInfo.Size = New System.Drawing.Size(64, 16)
        Me.lblNomProdTallaInfo.TabIndex = 732
        Me.lblNomProdTallaInfo.Text = "Label19"
        '
        'btCerrarTallas
        '
        Me.btCerrarTallas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btCerrarTallas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCerrarTallas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCerrarTallas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btCerrarTallas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btCerrarTallas.Location = New System.Drawing.Point(502, 0)
        Me.btCerrarTallas.Name = "btCerrarTallas"
        Me.btCerrarTallas.Size = New System.Drawing.Size(48, 21)
        Me.btCerrarTallas.TabIndex = 729
        Me.btCerrarTallas.Text = "Cerrar"
        Me.btCerrarTallas.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btCerrarTallas.UseVisualStyleBackColor = False
        '
        'panelTallas
        '
        Me.panelTallas.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelTallas.ColorActivado = True
        Me.panelTallas.ColorFondoPanel = System.Drawing.Color.WhiteSmoke
        Me.panelTallas.ColorVisible = False
        Me.panelTallas.FlechaDerVisible = True
        Me.panelTallas.FlechaIzqVisible = True
        Me.panelTallas.Location = New System.Drawing.Point(7, 19)
        Me.panelTallas.MovimientoActivado = True
        Me.panelTallas.MovimientoVisible = True
        Me.panelTallas.Name = "panelTallas"
        Me.panelTallas.NumColumnasPanelInterno = 3
        Me.panelTallas.NumFilasPanelInterno = 6
        Me.panelTallas.Size = New System.Drawing.Size(543, 398)
        Me.panelTallas.TabIndex = 4
        '
        'panelTallasAsignadas
        '
        Me.panelTallasAsignadas.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelTallasAsignadas.ColorActivado = True
        Me.panelTallasAsignadas.ColorFondoPanel = System.Drawing.Color.WhiteSmoke
        Me.panelTallasAsignadas.ColorVisible = False
        Me.panelTallasAsignadas.FlechaDerVisible = True
        Me.panelTallasAsignadas.FlechaIzqVisible = True
        Me.panelTallasAsignadas.Location = New System.Drawing.Point(7, 449)
        Me.panelTallasAsignadas.MovimientoActivado = True
        Me.panelTallasAsignadas.MovimientoVisible = True
        Me.panelTallasAsignadas.Name = "panelTallasAsignadas"
        Me.panelTallasAsignadas.NumColumnasPanelInterno = 4
        Me.panelTallasAsignadas.NumFilasPanelInterno = 2
        Me.panelTallasAsignadas.Size = New System.Drawing.Size(543, 95)
        Me.panelTallasAsignadas.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(1, 430)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Tallas no asignadas"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(4, 1)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(135, 16)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Tallas selecionadas"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frColores
        '
        Me.frColores.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frColores.Controls.Add(Me.lblNomProdColorInfo)
        Me.frColores.Controls.Add(Me.btCerrarColor)
        Me.frColores.Controls.Add(Me.panelColores)
        Me.frColores.Controls.Add(Me.panelColoresAsignados)
        Me.frColores.Controls.Add(Me.Label28)
        Me.frColores.Controls.Add(Me.Label30)
        Me.frColores.Location = New System.Drawing.Point(457, 490)
        Me.frColores.Name = "frColores"
        Me.frColores.Padding = New System.Windows.Forms.Padding(5)
        Me.frColores.Size = New System.Drawing.Size(557, 549)
        Me.frColores.TabIndex = 726
        Me.frColores.Visible = False
        '
        'lblNomProdColorInfo
        '
        Me.lblNomProdColorInfo.AutoSize = True
        Me.lblNomProdColorInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomProdColorInfo.Location = New System.Drawing.Point(157, 429)
        Me.lblNomProdColorInfo.Name = "lblNomProdColorInfo"
        Me.lblNomProdColorInfo.Size = New System.Drawing.Size(64, 16)
        Me.lblNomProdColorInfo.TabIndex = 731
        Me.lblNomProdColorInfo.Text = "Label19"
        '
        'btCerrarColor
        '
        Me.btCerrarColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btCerrarColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCerrarColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCerrarColor.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btCerrarColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btCerrarColor.Location = New System.Drawing.Point(503, 1)
        Me.btCerrarColor.Name = "btCerrarColor"
        Me.btCerrarColor.Size = New System.Drawing.Size(48, 21)
        Me.btCerrarColor.TabIndex = 730
        Me.btCerrarColor.Text = "Cerrar"
        Me.btCerrarColor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btCerrarColor.UseVisualStyleBackColor = False
        '
        'panelColores
        '
        Me.panelColores.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelColores.ColorActivado = True
        Me.panelColores.ColorFondoPanel = System.Drawing.Color.WhiteSmoke
        Me.panelColores.ColorVisible = False
        Me.panelColores.FlechaDerVisible = True
        Me.panelColores.FlechaIzqVisible = True
        Me.panelColores.Location = New System.Drawing.Point(7, 21)
        Me.panelColores.MovimientoActivado = True
        Me.panelColores.MovimientoVisible = True
        Me.panelColores.Name = "panelColores"
        Me.panelColores.NumColumnasPanelInterno = 4
        Me.panelColores.NumFilasPanelInterno = 4
        Me.panelColores.Size = New System.Drawing.Size(544, 402)
        Me.panelColores.TabIndex = 4
        '
        'panelColoresAsignados
        '
        Me.panelColoresAsignados.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelColoresAsignados.ColorActivado = True
        Me.panelColoresAsignados.ColorFondoPanel = System.Drawing.Color.WhiteSmoke
        Me.panelColoresAsignados.ColorVisible = False
        Me.panelColoresAsignados.FlechaDerVisible = True
        Me.panelColoresAsignados.FlechaIzqVisible = True
        Me.panelColoresAsignados.Location = New System.Drawing.Point(7, 448)
        Me.panelColoresAsignados.MovimientoActivado = True
        Me.panelColoresAsignados.MovimientoVisible = True
        Me.panelColoresAsignados.Name = "panelColoresAsignados"
        Me.panelColoresAsignados.NumColumnasPanelInterno = 4
        Me.panelColoresAsignados.NumFilasPanelInterno = 2
        Me.panelColoresAsignados.Size = New System.Drawing.Size(544, 95)
        Me.panelColoresAsignados.TabIndex = 2
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(1, 429)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(157, 16)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Colores no asignados"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(4, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(148, 16)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Colores selecionados"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frPrecios
        '
        Me.frPrecios.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frPrecios.Controls.Add(Me.Label32)
        Me.frPrecios.Controls.Add(Me.btCerrarPrecios)
        Me.frPrecios.Controls.Add(Me.frProductoTC)
        Me.frPrecios.Controls.Add(Me.btMuestraPrecios)
        Me.frPrecios.Controls.Add(Me.btMuestraStock)
        Me.frPrecios.Controls.Add(Me.gridPrecios)
        Me.frPrecios.Controls.Add(Me.Label29)
        Me.frPrecios.Location = New System.Drawing.Point(410, 7)
        Me.frPrecios.Name = "frPrecios"
        Me.frPrecios.Padding = New System.Windows.Forms.Padding(5)
        Me.frPrecios.Size = New System.Drawing.Size(557, 549)
        Me.frPrecios.TabIndex = 728
        Me.frPrecios.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(8, 230)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(507, 13)
        Me.Label32.TabIndex = 729
        Me.Label32.Text = "Sólo los precios marcados con el check quedarán gravados en el historico de preci" & _
    "os en la venta"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btCerrarPrecios
        '
        Me.btCerrarPrecios.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btCerrarPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCerrarPrecios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCerrarPrecios.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btCerrarPrecios.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btCerrarPrecios.Location = New System.Drawing.Point(506, 0)
        Me.btCerrarPrecios.Name = "btCerrarPrecios"
        Me.btCerrarPrecios.Size = New System.Drawing.Size(48, 21)
        Me.btCerrarPrecios.TabIndex = 728
        Me.btCerrarPrecios.Text = "Cerrar"
        Me.btCerrarPrecios.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btCerrarPrecios.UseVisualStyleBackColor = False
        '
        'frProductoTC
        '
        Me.frProductoTC.BackColor = System.Drawing.Color.LightGray
        Me.frProductoTC.Controls.Add(Me.lblMargen)
        Me.frProductoTC.Controls.Add(Me.Label12)
        Me.frProductoTC.Controls.Add(Me.Label13)
        Me.frProductoTC.Controls.Add(Me.txtmargen)
        Me.frProductoTC.Controls.Add(Me.cmdCancelarPrecio)
        Me.frProductoTC.Controls.Add(Me.cmdAceptarPrecio)
        Me.frProductoTC.Controls.Add(Me.Label17)
        Me.frProductoTC.Controls.Add(Me.txtStockTC)
        Me.frProductoTC.Controls.Add(Me.Label15)
        Me.frProductoTC.Controls.Add(Me.Label14)
        Me.frProductoTC.Controls.Add(Me.txtCodBarrasTC)
        Me.frProductoTC.Controls.Add(Me.lblColorInfo)
        Me.frProductoTC.Controls.Add(Me.lblTallaInfo)
        Me.frProductoTC.Controls.Add(Me.lblNomProd)
        Me.frProductoTC.Controls.Add(Me.Label11)
        Me.frProductoTC.Controls.Add(Me.txtPrecioTC)
        Me.frProductoTC.Controls.Add(Me.Label4)
        Me.frProductoTC.Controls.Add(Me.Label7)
        Me.frProductoTC.Controls.Add(Me.txtCosteTC)
        Me.frProductoTC.Controls.Add(Me.Label8)
        Me.frProductoTC.Controls.Add(Me.txtImpTC)
        Me.frProductoTC.Location = New System.Drawing.Point(4, 250)
        Me.frProductoTC.Name = "frProductoTC"
        Me.frProductoTC.Size = New System.Drawing.Size(548, 293)
        Me.frProductoTC.TabIndex = 727
        Me.frProductoTC.Visible = False
        '
        'lblMargen
        '
        Me.lblMargen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblMargen.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMargen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMargen.Location = New System.Drawing.Point(261, 142)
        Me.lblMargen.Name = "lblMargen"
        Me.lblMargen.Size = New System.Drawing.Size(134, 21)
        Me.lblMargen.TabIndex = 716
        Me.lblMargen.Text = "Margen:"
        Me.lblMargen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(273, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(269, 18)
        Me.Label12.TabIndex = 714
        Me.Label12.Text = "PRECIO"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(269, 18)
        Me.Label13.TabIndex = 713
        Me.Label13.Text = "ESTOS DATOS SON POR:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtmargen
        '
        Me.txtmargen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtmargen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtmargen.Location = New System.Drawing.Point(410, 142)
        Me.txtmargen.MaxLength = 10
        Me.txtmargen.Name = "txtmargen"
        Me.txtmargen.Size = New System.Drawing.Size(73, 15)
        Me.txtmargen.TabIndex = 715
        '
        'cmdCancelarPrecio
        '
        Me.cmdCancelarPrecio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdCancelarPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelarPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelarPrecio.Image = CType(resources.GetObject("cmdCancelarPrecio.Image"), System.Drawing.Image)
        Me.cmdCancelarPrecio.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancelarPrecio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelarPrecio.Location = New System.Drawing.Point(272, 212)
        Me.cmdCancelarPrecio.Name = "cmdCancelarPrecio"
        Me.cmdCancelarPrecio.Size = New System.Drawing.Size(269, 74)
        Me.cmdCancelarPrecio.TabIndex = 712
        Me.cmdCancelarPrecio.Text = "Cancelar"
        Me.cmdCancelarPrecio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancelarPrecio.UseVisualStyleBackColor = False
        '
        'cmdAceptarPrecio
        '
        Me.cmdAceptarPrecio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAceptarPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptarPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptarPrecio.Image = CType(resources.GetObject("cmdAceptarPrecio.Image"), System.Drawing.Image)
        Me.cmdAceptarPrecio.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAceptarPrecio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptarPrecio.Location = New System.Drawing.Point(4, 212)
        Me.cmdAceptarPrecio.Name = "cmdAceptarPrecio"
        Me.cmdAceptarPrecio.Size = New System.Drawing.Size(269, 74)
        Me.cmdAceptarPrecio.TabIndex = 711
        Me.cmdAceptarPrecio.Text = "Aceptar"
        Me.cmdAceptarPrecio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAceptarPrecio.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(451, 101)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 14)
        Me.Label17.TabIndex = 710
        Me.Label17.Text = "iva"
        '
        'txtStockTC
        '
        Me.txtStockTC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStockTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.txtStockTC.Location = New System.Drawing.Point(126, 166)
        Me.txtStockTC.MaxLength = 10
        Me.txtStockTC.Name = "txtStockTC"
        Me.txtStockTC.Size = New System.Drawing.Size(103, 36)
        Me.txtStockTC.TabIndex = 40
        Me.txtStockTC.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(5, 174)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 14)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Stock"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(4, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 14)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Código de barras:"
        '
        'txtCodBarrasTC
        '
        Me.txtCodBarrasTC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodBarrasTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodBarrasTC.Location = New System.Drawing.Point(126, 71)
        Me.txtCodBarrasTC.MaxLength = 30
        Me.txtCodBarrasTC.Name = "txtCodBarrasTC"
        Me.txtCodBarrasTC.Size = New System.Drawing.Size(182, 19)
        Me.txtCodBarrasTC.TabIndex = 38
        Me.txtCodBarrasTC.Text = "0"
        '
        'lblColorInfo
        '
        Me.lblColorInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorInfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblColorInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColorInfo.Location = New System.Drawing.Point(273, 44)
        Me.lblColorInfo.Name = "lblColorInfo"
        Me.lblColorInfo.Size = New System.Drawing.Size(269, 18)
        Me.lblColorInfo.TabIndex = 37
        Me.lblColorInfo.Text = "COLOR"
        Me.lblColorInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTallaInfo
        '
        Me.lblTallaInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTallaInfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTallaInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTallaInfo.Location = New System.Drawing.Point(5, 44)
        Me.lblTallaInfo.Name = "lblTallaInfo"
        Me.lblTallaInfo.Size = New System.Drawing.Size(269, 18)
        Me.lblTallaInfo.TabIndex = 36
        Me.lblTallaInfo.Text = "TALLA"
        Me.lblTallaInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNomProd
        '
        Me.lblNomProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomProd.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomProd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomProd.Location = New System.Drawing.Point(133, 3)
        Me.lblNomProd.Name = "lblNomProd"
        Me.lblNomProd.Size = New System.Drawing.Size(350, 23)
        Me.lblNomProd.TabIndex = 35
        Me.lblNomProd.Text = "NomProducto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(4, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(129, 23)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Configuración"
        '
        'txtPrecioTC
        '
        Me.txtPrecioTC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPrecioTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.txtPrecioTC.Location = New System.Drawing.Point(126, 97)
        Me.txtPrecioTC.MaxLength = 10
        Me.txtPrecioTC.Name = "txtPrecioTC"
        Me.txtPrecioTC.Size = New System.Drawing.Size(147, 36)
        Me.txtPrecioTC.TabIndex = 28
        Me.txtPrecioTC.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(4, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 14)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "PVP (€):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(4, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 14)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "COSTE"
        '
        'txtCosteTC
        '
        Me.txtCosteTC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCosteTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtCosteTC.Location = New System.Drawing.Point(126, 142)
        Me.txtCosteTC.MaxLength = 10
        Me.txtCosteTC.Name = "txtCosteTC"
        Me.txtCosteTC.Size = New System.Drawing.Size(85, 15)
        Me.txtCosteTC.TabIndex = 29
        Me.txtCosteTC.Text = "0"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(325, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 15)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "IVA (%):"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImpTC
        '
        Me.txtImpTC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtImpTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtImpTC.Location = New System.Drawing.Point(410, 101)
        Me.txtImpTC.MaxLength = 10
        Me.txtImpTC.Name = "txtImpTC"
        Me.txtImpTC.Size = New System.Drawing.Size(39, 15)
        Me.txtImpTC.TabIndex = 30
        '
        'btMuestraPrecios
        '
        Me.btMuestraPrecios.BackColor = System.Drawing.Color.White
        Me.btMuestraPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btMuestraPrecios.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btMuestraPrecios.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btMuestraPrecios.Location = New System.Drawing.Point(284, 22)
        Me.btMuestraPrecios.Name = "btMuestraPrecios"
        Me.btMuestraPrecios.Size = New System.Drawing.Size(270, 23)
        Me.btMuestraPrecios.TabIndex = 726
        Me.btMuestraPrecios.Text = "PRECIOS"
        Me.btMuestraPrecios.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btMuestraPrecios.UseVisualStyleBackColor = False
        '
        'btMuestraStock
        '
        Me.btMuestraStock.BackColor = System.Drawing.Color.White
        Me.btMuestraStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btMuestraStock.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btMuestraStock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btMuestraStock.Location = New System.Drawing.Point(4, 22)
        Me.btMuestraStock.Name = "btMuestraStock"
        Me.btMuestraStock.Size = New System.Drawing.Size(283, 23)
        Me.btMuestraStock.TabIndex = 725
        Me.btMuestraStock.Text = "STOCK"
        Me.btMuestraStock.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btMuestraStock.UseVisualStyleBackColor = False
        '
        'gridPrecios
        '
        Me.gridPrecios.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.gridPrecios.AllowUserToAddRows = False
        Me.gridPrecios.AllowUserToDeleteRows = False
        Me.gridPrecios.AllowUserToResizeColumns = False
        Me.gridPrecios.AllowUserToResizeRows = False
        Me.gridPrecios.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPrecios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPrecios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPrecios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPrecios.DefaultCellStyle = DataGridViewCellStyle4
        Me.gridPrecios.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridPrecios.Location = New System.Drawing.Point(4, 44)
        Me.gridPrecios.Name = "gridPrecios"
        Me.gridPrecios.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPrecios.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.gridPrecios.RowHeadersWidth = 100
        Me.gridPrecios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridPrecios.Size = New System.Drawing.Size(550, 186)
        Me.gridPrecios.TabIndex = 27
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "codbarras"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "fechacodbarras"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(1, 1)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(377, 16)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Lista de precios e histórico de precios del producto"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btPrecios
        '
        Me.btPrecios.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPrecios.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPrecios.Image = CType(resources.GetObject("btPrecios.Image"), System.Drawing.Image)
        Me.btPrecios.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPrecios.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btPrecios.Location = New System.Drawing.Point(342, 475)
        Me.btPrecios.Name = "btPrecios"
        Me.btPrecios.Size = New System.Drawing.Size(110, 81)
        Me.btPrecios.TabIndex = 725
        Me.btPrecios.Text = "Precios"
        Me.btPrecios.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPrecios.UseVisualStyleBackColor = False
        Me.btPrecios.Visible = False
        '
        'btTallas
        '
        Me.btTallas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btTallas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btTallas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btTallas.Image = CType(resources.GetObject("btTallas.Image"), System.Drawing.Image)
        Me.btTallas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btTallas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btTallas.Location = New System.Drawing.Point(233, 475)
        Me.btTallas.Name = "btTallas"
        Me.btTallas.Size = New System.Drawing.Size(110, 81)
        Me.btTallas.TabIndex = 724
        Me.btTallas.Text = "Tallas"
        Me.btTallas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btTallas.UseVisualStyleBackColor = False
        Me.btTallas.Visible = False
        '
        'btcolores
        '
        Me.btcolores.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btcolores.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btcolores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btcolores.Image = CType(resources.GetObject("btcolores.Image"), System.Drawing.Image)
        Me.btcolores.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btcolores.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btcolores.Location = New System.Drawing.Point(124, 475)
        Me.btcolores.Name = "btcolores"
        Me.btcolores.Size = New System.Drawing.Size(110, 81)
        Me.btcolores.TabIndex = 723
        Me.btcolores.Text = "Colores"
        Me.btcolores.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btcolores.UseVisualStyleBackColor = False
        Me.btcolores.Visible = False
        '
        'cbMarca
        '
        Me.cbMarca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cbMarca.FormattingEnabled = True
        Me.cbMarca.Items.AddRange(New Object() {"SI", "NO"})
        Me.cbMarca.Location = New System.Drawing.Point(106, 253)
        Me.cbMarca.Name = "cbMarca"
        Me.cbMarca.Size = New System.Drawing.Size(240, 22)
        Me.cbMarca.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(21, 256)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 14)
        Me.Label18.TabIndex = 722
        Me.Label18.Text = "Marca:"
        '
        'txtCodProveedor
        '
        Me.txtCodProveedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtCodProveedor.Location = New System.Drawing.Point(170, 232)
        Me.txtCodProveedor.MaxLength = 30
        Me.txtCodProveedor.Name = "txtCodProveedor"
        Me.txtCodProveedor.Size = New System.Drawing.Size(176, 15)
        Me.txtCodProveedor.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(21, 232)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(143, 14)
        Me.Label9.TabIndex = 720
        Me.Label9.Text = "Código de proveedor:"
        '
        'chMostrarEnCaja
        '
        Me.chMostrarEnCaja.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chMostrarEnCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.chMostrarEnCaja.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chMostrarEnCaja.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chMostrarEnCaja.Location = New System.Drawing.Point(172, 426)
        Me.chMostrarEnCaja.Name = "chMostrarEnCaja"
        Me.chMostrarEnCaja.Size = New System.Drawing.Size(128, 21)
        Me.chMostrarEnCaja.TabIndex = 14
        Me.chMostrarEnCaja.Text = "Mostrar en TPV"
        Me.chMostrarEnCaja.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Controls.Add(Me.cmdQuitarImagen)
        Me.Panel3.Controls.Add(Me.picImagen)
        Me.Panel3.Controls.Add(Me.lblEjemploColor)
        Me.Panel3.Controls.Add(Me.picColor)
        Me.Panel3.Location = New System.Drawing.Point(124, 308)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(222, 119)
        Me.Panel3.TabIndex = 718
        '
        'cmdQuitarImagen
        '
        Me.cmdQuitarImagen.BackColor = System.Drawing.Color.White
        Me.cmdQuitarImagen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQuitarImagen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuitarImagen.Location = New System.Drawing.Point(122, 94)
        Me.cmdQuitarImagen.Name = "cmdQuitarImagen"
        Me.cmdQuitarImagen.Size = New System.Drawing.Size(85, 23)
        Me.cmdQuitarImagen.TabIndex = 4
        Me.cmdQuitarImagen.Text = "Quitar imagen"
        Me.cmdQuitarImagen.UseVisualStyleBackColor = False
        '
        'picImagen
        '
        Me.picImagen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.picImagen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picImagen.Location = New System.Drawing.Point(122, 3)
        Me.picImagen.Name = "picImagen"
        Me.picImagen.Size = New System.Drawing.Size(85, 91)
        Me.picImagen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImagen.TabIndex = 2
        Me.picImagen.TabStop = False
        '
        'lblEjemploColor
        '
        Me.lblEjemploColor.BackColor = System.Drawing.Color.Transparent
        Me.lblEjemploColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEjemploColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEjemploColor.Location = New System.Drawing.Point(20, 23)
        Me.lblEjemploColor.Name = "lblEjemploColor"
        Me.lblEjemploColor.Size = New System.Drawing.Size(76, 39)
        Me.lblEjemploColor.TabIndex = 1
        Me.lblEjemploColor.Text = "Ejemplo de color"
        Me.lblEjemploColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picColor
        '
        Me.picColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.picColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picColor.Location = New System.Drawing.Point(16, 3)
        Me.picColor.Name = "picColor"
        Me.picColor.Size = New System.Drawing.Size(85, 91)
        Me.picColor.TabIndex = 0
        Me.picColor.TabStop = False
        '
        'txtCodigoBarras
        '
        Me.txtCodigoBarras.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodigoBarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtCodigoBarras.Location = New System.Drawing.Point(321, 16)
        Me.txtCodigoBarras.MaxLength = 18
        Me.txtCodigoBarras.Name = "txtCodigoBarras"
        Me.txtCodigoBarras.Size = New System.Drawing.Size(129, 15)
        Me.txtCodigoBarras.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(195, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 14)
        Me.Label5.TabIndex = 706
        Me.Label5.Text = "Código de barras:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(21, 150)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 14)
        Me.Label10.TabIndex = 700
        Me.Label10.Text = "Nom proveedor:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(20, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 14)
        Me.Label6.TabIndex = 200
        Me.Label6.Text = "Nom Sección:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.lblFiltro)
        Me.Panel1.Controls.Add(Me.panelSeccionesF)
        Me.Panel1.Controls.Add(Me.panelProveedoresF)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.grid_Productos)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(457, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(557, 549)
        Me.Panel1.TabIndex = 50
        '
        'lblFiltro
        '
        Me.lblFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFiltro.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFiltro.Location = New System.Drawing.Point(197, 235)
        Me.lblFiltro.Name = "lblFiltro"
        Me.lblFiltro.Size = New System.Drawing.Size(323, 18)
        Me.lblFiltro.TabIndex = 6
        Me.lblFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelSeccionesF
        '
        Me.panelSeccionesF.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelSeccionesF.ColorActivado = True
        Me.panelSeccionesF.ColorFondoPanel = System.Drawing.Color.WhiteSmoke
        Me.panelSeccionesF.ColorVisible = False
        Me.panelSeccionesF.FlechaDerVisible = True
        Me.panelSeccionesF.FlechaIzqVisible = True
        Me.panelSeccionesF.Location = New System.Drawing.Point(7, 139)
        Me.panelSeccionesF.MovimientoActivado = True
        Me.panelSeccionesF.MovimientoVisible = True
        Me.panelSeccionesF.Name = "panelSeccionesF"
        Me.panelSeccionesF.NumColumnasPanelInterno = 2
        Me.panelSeccionesF.NumFilasPanelInterno = 2
        Me.panelSeccionesF.Size = New System.Drawing.Size(545, 95)
        Me.panelSeccionesF.TabIndex = 4
        '
        'panelProveedoresF
        '
        Me.panelProveedoresF.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelProveedoresF.ColorActivado = True
        Me.panelProveedoresF.ColorFondoPanel = System.Drawing.Color.WhiteSmoke
        Me.panelProveedoresF.ColorVisible = False
        Me.panelProveedoresF.FlechaDerVisible = True
        Me.panelProveedoresF.FlechaIzqVisible = True
        Me.panelProveedoresF.Location = New System.Drawing.Point(7, 20)
        Me.panelProveedoresF.MovimientoActivado = True
        Me.panelProveedoresF.MovimientoVisible = True
        Me.panelProveedoresF.Name = "panelProveedoresF"
        Me.panelProveedoresF.NumColumnasPanelInterno = 2
        Me.panelProveedoresF.NumFilasPanelInterno = 2
        Me.panelProveedoresF.Size = New System.Drawing.Size(545, 95)
        Me.panelProveedoresF.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(1, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Proveedores con filtro"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grid_Productos
        '
        Me.grid_Productos.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grid_Productos.AllowUserToAddRows = False
        Me.grid_Productos.AllowUserToDeleteRows = False
        Me.grid_Productos.AllowUserToOrderColumns = True
        Me.grid_Productos.AllowUserToResizeColumns = False
        Me.grid_Productos.AllowUserToResizeRows = False
        Me.grid_Productos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Productos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grid_Productos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Productos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoCliente, Me.Nombre, Me.Precio})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Productos.DefaultCellStyle = DataGridViewCellStyle7
        Me.grid_Productos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Productos.Location = New System.Drawing.Point(4, 254)
        Me.grid_Productos.Name = "grid_Productos"
        Me.grid_Productos.ReadOnly = True
        Me.grid_Productos.RowHeadersVisible = False
        Me.grid_Productos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Productos.Size = New System.Drawing.Size(548, 290)
        Me.grid_Productos.TabIndex = 1
        '
        'CodigoCliente
        '
        Me.CodigoCliente.DataPropertyName = "CodigoCliente"
        Me.CodigoCliente.HeaderText = "Código"
        Me.CodigoCliente.Name = "CodigoCliente"
        Me.CodigoCliente.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Precio.DataPropertyName = "Precio"
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 67
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(8, 233)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(170, 18)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Lista de productos"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(1, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Secciones con filtro"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtnombre
        '
        Me.txtnombre.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtnombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtnombre.Location = New System.Drawing.Point(105, 42)
        Me.txtnombre.MaxLength = 100
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.Size = New System.Drawing.Size(345, 15)
        Me.txtnombre.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(21, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 14)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Nombre:"
        '
        'txtcodigo
        '
        Me.txtcodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtcodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtcodigo.Location = New System.Drawing.Point(106, 16)
        Me.txtcodigo.MaxLength = 18
        Me.txtcodigo.Name = "txtcodigo"
        Me.txtcodigo.Size = New System.Drawing.Size(83, 15)
        Me.txtcodigo.TabIndex = 1
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 0)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1015, 1)
        Me.fr_SeparacionH1.TabIndex = 1
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = True
        Me.lblCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblCodigo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCodigo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCodigo.Location = New System.Drawing.Point(21, 19)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(63, 14)
        Me.lblCodigo.TabIndex = 2
        Me.lblCodigo.Text = "Código:"
        '
        'lblNomProveedor
        '
        Me.lblNomProveedor.AutoSize = True
        Me.lblNomProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblNomProveedor.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomProveedor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomProveedor.Location = New System.Drawing.Point(103, 150)
        Me.lblNomProveedor.Name = "lblNomProveedor"
        Me.lblNomProveedor.Size = New System.Drawing.Size(122, 14)
        Me.lblNomProveedor.TabIndex = 732
        Me.lblNomProveedor.Text = "Nom de proveedor"
        '
        'lblNomSeccion
        '
        Me.lblNomSeccion.AutoSize = True
        Me.lblNomSeccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblNomSeccion.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomSeccion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomSeccion.Location = New System.Drawing.Point(103, 68)
        Me.lblNomSeccion.Name = "lblNomSeccion"
        Me.lblNomSeccion.Size = New System.Drawing.Size(104, 14)
        Me.lblNomSeccion.TabIndex = 730
        Me.lblNomSeccion.Text = "Nom de Sección"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel9.Controls.Add(Me.PictureBox1)
        Me.Panel9.Controls.Add(Me.txtBuscaNombreProv)
        Me.Panel9.Location = New System.Drawing.Point(232, 147)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(182, 22)
        Me.Panel9.TabIndex = 742
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 19)
        Me.PictureBox1.TabIndex = 70
        Me.PictureBox1.TabStop = False
        '
        'txtBuscaNombreProv
        '
        Me.txtBuscaNombreProv.BackColor = System.Drawing.Color.White
        Me.txtBuscaNombreProv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBuscaNombreProv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscaNombreProv.ForeColor = System.Drawing.Color.Black
        Me.txtBuscaNombreProv.Location = New System.Drawing.Point(33, 3)
        Me.txtBuscaNombreProv.Name = "txtBuscaNombreProv"
        Me.txtBuscaNombreProv.Size = New System.Drawing.Size(140, 15)
        Me.txtBuscaNombreProv.TabIndex = 100
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel4.Controls.Add(Me.panelProveedores)
        Me.Panel4.Location = New System.Drawing.Point(20, 164)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(430, 62)
        Me.Panel4.TabIndex = 739
        '
        'panelProveedores
        '
        Me.panelProveedores.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panelProveedores.ColorActivado = True
        Me.panelProveedores.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panelProveedores.ColorVisible = False
        Me.panelProveedores.FlechaDerVisible = True
        Me.panelProveedores.FlechaIzqVisible = True
        Me.panelProveedores.Location = New System.Drawing.Point(1, 1)
        Me.panelProveedores.MovimientoActivado = True
        Me.panelProveedores.MovimientoVisible = False
        Me.panelProveedores.Name = "panelProveedores"
        Me.panelProveedores.NumColumnasPanelInterno = 4
        Me.panelProveedores.NumFilasPanelInterno = 1
        Me.panelProveedores.Size = New System.Drawing.Size(427, 59)
        Me.panelProveedores.TabIndex = 730
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.Controls.Add(Me.panelSecciones)
        Me.Panel2.Location = New System.Drawing.Point(20, 82)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(430, 62)
        Me.Panel2.TabIndex = 738
        '
        'panelSecciones
        '
        Me.panelSecciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panelSecciones.ColorActivado = True
        Me.panelSecciones.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panelSecciones.ColorVisible = False
        Me.panelSecciones.FlechaDerVisible = True
        Me.panelSecciones.FlechaIzqVisible = True
        Me.panelSecciones.Location = New System.Drawing.Point(1, 1)
        Me.panelSecciones.MovimientoActivado = True
        Me.panelSecciones.MovimientoVisible = False
        Me.panelSecciones.Name = "panelSecciones"
        Me.panelSecciones.NumColumnasPanelInterno = 4
        Me.panelSecciones.NumFilasPanelInterno = 1
        Me.panelSecciones.Size = New System.Drawing.Size(427, 61)
        Me.panelSecciones.TabIndex = 730
        '
        'LblInfo_Zoom2
        '
        Me.LblInfo_Zoom2.AutoSize = True
        Me.LblInfo_Zoom2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom2.Location = New System.Drawing.Point(785, 39)
        Me.LblInfo_Zoom2.Name = "LblInfo_Zoom2"
        Me.LblInfo_Zoom2.Size = New System.Drawing.Size(228, 13)
        Me.LblInfo_Zoom2.TabIndex = 15
        Me.LblInfo_Zoom2.Text = "h) NUMEROS GG … RF … EC … G … /NUMERO "
        Me.LblInfo_Zoom2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom2.Visible = False
        '
        'lblInfo_bandera
        '
        Me.lblInfo_bandera.AutoSize = True
        Me.lblInfo_bandera.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfo_bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfo_bandera.Location = New System.Drawing.Point(748, 39)
        Me.lblInfo_bandera.Name = "lblInfo_bandera"
        Me.lblInfo_bandera.Size = New System.Drawing.Size(269, 13)
        Me.lblInfo_bandera.TabIndex = 18
        Me.lblInfo_bandera.Text = "a) SELECIONAR COMPRA, DEVOLUCIÓN CLIENTE, O PREDICH."
        Me.lblInfo_bandera.Visible = False
        '
        'LblInfo_Zoom1
        '
        Me.LblInfo_Zoom1.AutoSize = True
        Me.LblInfo_Zoom1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom1.Location = New System.Drawing.Point(770, 39)
        Me.LblInfo_Zoom1.Name = "LblInfo_Zoom1"
        Me.LblInfo_Zoom1.Size = New System.Drawing.Size(245, 13)
        Me.LblInfo_Zoom1.TabIndex = 14
        Me.LblInfo_Zoom1.Text = "b) NUMERO COMPRA, DEVOLUCIÓN CLIENTE, O PREDICH."
        Me.LblInfo_Zoom1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom1.Visible = False
        '
        'LblInfo_Zoom4
        '
        Me.LblInfo_Zoom4.AutoSize = True
        Me.LblInfo_Zoom4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom4.Location = New System.Drawing.Point(793, 39)
        Me.LblInfo_Zoom4.Name = "LblInfo_Zoom4"
        Me.LblInfo_Zoom4.Size = New System.Drawing.Size(224, 13)
        Me.LblInfo_Zoom4.TabIndex = 17
        Me.LblInfo_Zoom4.Text = "k) LISTA OPCIONES, EJEMPLO: COMPRA / PREDICH "
        Me.LblInfo_Zoom4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom4.Visible = False
        '
        'LblInfo_Zoom3
        '
        Me.LblInfo_Zoom3.AutoSize = True
        Me.LblInfo_Zoom3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom3.Location = New System.Drawing.Point(802, 39)
        Me.LblInfo_Zoom3.Name = "LblInfo_Zoom3"
        Me.LblInfo_Zoom3.Size = New System.Drawing.Size(211, 13)
        Me.LblInfo_Zoom3.TabIndex = 16
        Me.LblInfo_Zoom3.Text = "c) 10 CARACTERES (000000000000000000)"
        Me.LblInfo_Zoom3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom3.Visible = False
        '
        'tmrPasos
        '
        Me.tmrPasos.Interval = 500
        '
        'frm_ProductoTexTallaColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frm_ProductoTexTallaColor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Productos - Mantenimiento de productos"
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.fr_NuevoCodigo.ResumeLayout(False)
        Me.fr_NuevoCodigo_2.ResumeLayout(False)
        Me.fr_NuevoCodigo_2.PerformLayout()
        CType(Me.grid_Codigos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.fr_botones.ResumeLayout(False)
        Me.fm_boton.ResumeLayout(False)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHijo.ResumeLayout(False)
        Me.frHijo.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frTallas.ResumeLayout(False)
        Me.frTallas.PerformLayout()
        Me.frColores.ResumeLayout(False)
        Me.frColores.PerformLayout()
        Me.frPrecios.ResumeLayout(False)
        Me.frPrecios.PerformLayout()
        Me.frProductoTC.ResumeLayout(False)
        Me.frProductoTC.PerformLayout()
        CType(Me.gridPrecios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grid_Productos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

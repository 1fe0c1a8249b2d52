Partial Public Class frm_ProdElaborado
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique utilizando el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ProdElaborado))
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.fr_NuevoCodigo_2 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtNuevoCodigo = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblProducto = New System.Windows.Forms.Label()
        Me.cmdCancelarCod = New System.Windows.Forms.Button()
        Me.grid_Codigos = New System.Windows.Forms.DataGridView()
        Me.codbarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechacodbarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.frCantidad = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmdAceptarCantidad = New System.Windows.Forms.Button()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblUnidades = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.fm_boton = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.lblMensajeEliminar = New System.Windows.Forms.Label()
        Me.cmdNuevoCodigo = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmdRecuperar = New System.Windows.Forms.Button()
        Me.cmdUltimo = New System.Windows.Forms.Button()
        Me.cmdSiguiente = New System.Windows.Forms.Button()
        Me.cmdAnterior = New System.Windows.Forms.Button()
        Me.cmdPrimero = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.frCaracteristicas = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtStock = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblPos = New System.Windows.Forms.Label()
        Me.bt_botonSig = New System.Windows.Forms.Button()
        Me.bt_botonAnt = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblEjemploColor = New System.Windows.Forms.Label()
        Me.picImagen = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.optPeso = New System.Windows.Forms.RadioButton()
        Me.optUnidades = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbUnidad = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtSalida = New System.Windows.Forms.Label()
        Me.txtEntrada = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chMostrarEnCaja = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtStockMinimo = New System.Windows.Forms.TextBox()
        Me.txtCI = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.frPrecio = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSegundoImpuesto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtImpuesto = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPrecio = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCoste = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtmargen = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cbSeccion = New System.Windows.Forms.ComboBox()
        Me.txtCodigoBarras = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.frGrids = New System.Windows.Forms.Panel()
        Me.frIngredientes = New System.Windows.Forms.Panel()
        Me.txtBuscaNombre = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtBuscaCod = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblTitIngDisponibles = New System.Windows.Forms.Label()
        Me.gridIngDisponibles = New System.Windows.Forms.DataGridView()
        Me.codclienteIngrediente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombreIngrediente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codingrediente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidadmedida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gridIngredientes = New System.Windows.Forms.DataGridView()
        Me.codclienteIng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreIng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantidadIng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigoIngrediente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.grid_Productos = New System.Windows.Forms.DataGridView()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label()
        Me.lblInfo_bandera = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label()
        Me.fr_cabecera.SuspendLayout()
        Me.fr_NuevoCodigo_2.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.grid_Codigos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frCantidad.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fr_botones.SuspendLayout()
        Me.fm_boton.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frHijo.SuspendLayout()
        Me.frCaracteristicas.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.frPrecio.SuspendLayout()
        Me.frGrids.SuspendLayout()
        Me.frIngredientes.SuspendLayout()
        CType(Me.gridIngDisponibles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridIngredientes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_Productos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.fr_NuevoCodigo_2)
        Me.fr_cabecera.Controls.Add(Me.frCantidad)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom2)
        Me.fr_cabecera.Controls.Add(Me.lblInfo_bandera)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom1)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom4)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom3)
        Me.fr_cabecera.Location = New System.Drawing.Point(0, 0)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(1016, 741)
        Me.fr_cabecera.TabIndex = 1
        '
        'fr_NuevoCodigo_2
        '
        Me.fr_NuevoCodigo_2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label28)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Panel8)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.lblProducto)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.cmdCancelarCod)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.grid_Codigos)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label26)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label16)
        Me.fr_NuevoCodigo_2.Location = New System.Drawing.Point(962, 12)
        Me.fr_NuevoCodigo_2.Name = "fr_NuevoCodigo_2"
        Me.fr_NuevoCodigo_2.Size = New System.Drawing.Size(1017, 565)
        Me.fr_NuevoCodigo_2.TabIndex = 722
        Me.fr_NuevoCodigo_2.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label28.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(508, 360)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(193, 14)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "Código más usado, para este producto"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label25)
        Me.Panel8.Controls.Add(Me.txtNuevoCodigo)
        Me.Panel8.Controls.Add(Me.Label23)
        Me.Panel8.Location = New System.Drawing.Point(39, 187)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(460, 164)
        Me.Panel8.TabIndex = 29
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label25.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(348, 70)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 14)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "(Obligatorio)"
        '
        'txtNuevoCodigo
        '
        Me.txtNuevoCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNuevoCodigo.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold)
        Me.txtNuevoCodigo.Location = New System.Drawing.Point(52, 61)
        Me.txtNuevoCodigo.MaxLength = 30
        Me.txtNuevoCodigo.Name = "txtNuevoCodigo"
        Me.txtNuevoCodigo.Size = New System.Drawing.Size(290, 36)
        Me.txtNuevoCodigo.TabIndex = 22
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label23.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(49, 44)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(209, 14)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Indique el Codigo de Barras a Añadir"
        '
        'lblProducto
        '
        Me.lblProducto.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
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
        Me.cmdCancelarCod.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelarCod.Image = CType(resources.GetObject("cmdCancelarCod.Image"), System.Drawing.Image)
        Me.cmdCancelarCod.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelarCod.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelarCod.Location = New System.Drawing.Point(505, 380)
        Me.cmdCancelarCod.Name = "cmdCancelarCod"
        Me.cmdCancelarCod.Size = New System.Drawing.Size(486, 81)
        Me.cmdCancelarCod.TabIndex = 27
        Me.cmdCancelarCod.Text = "Salir"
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
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Codigos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.grid_Codigos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Codigos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codbarras, Me.fechacodbarras})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Codigos.DefaultCellStyle = DataGridViewCellStyle30
        Me.grid_Codigos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Codigos.Location = New System.Drawing.Point(505, 91)
        Me.grid_Codigos.Name = "grid_Codigos"
        Me.grid_Codigos.ReadOnly = True
        Me.grid_Codigos.RowHeadersVisible = False
        Me.grid_Codigos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Codigos.Size = New System.Drawing.Size(486, 266)
        Me.grid_Codigos.TabIndex = 26
        '
        'codbarras
        '
        Me.codbarras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codbarras.DataPropertyName = "codingrediente"
        Me.codbarras.HeaderText = "Pulse en el código de barras..."
        Me.codbarras.Name = "codbarras"
        Me.codbarras.ReadOnly = True
        '
        'fechacodbarras
        '
        Me.fechacodbarras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.fechacodbarras.DataPropertyName = "fechacodbarras"
        Me.fechacodbarras.HeaderText = "Seleccione el más próximo a su nuevo codigo"
        Me.fechacodbarras.Name = "fechacodbarras"
        Me.fechacodbarras.ReadOnly = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(508, 70)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(289, 18)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "Códigos de Barras ya añadidos"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(256, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(491, 29)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Añadir Código de Barras Adicional"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frCantidad
        '
        Me.frCantidad.BackColor = System.Drawing.Color.Silver
        Me.frCantidad.Controls.Add(Me.Label27)
        Me.frCantidad.Controls.Add(Me.cmdAceptarCantidad)
        Me.frCantidad.Controls.Add(Me.txtCantidad)
        Me.frCantidad.Controls.Add(Me.Label10)
        Me.frCantidad.Controls.Add(Me.lblUnidades)
        Me.frCantidad.Location = New System.Drawing.Point(686, 40)
        Me.frCantidad.Name = "frCantidad"
        Me.frCantidad.Size = New System.Drawing.Size(442, 96)
        Me.frCantidad.TabIndex = 720
        Me.frCantidad.Visible = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(204, 68)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(135, 31)
        Me.Label27.TabIndex = 35
        Me.Label27.Text = "Puede seleccionar el botón de ACEPTAR con la tecla ENTER"
        '
        'cmdAceptarCantidad
        '
        Me.cmdAceptarCantidad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAceptarCantidad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptarCantidad.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptarCantidad.Image = CType(resources.GetObject("cmdAceptarCantidad.Image"), System.Drawing.Image)
        Me.cmdAceptarCantidad.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAceptarCantidad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptarCantidad.Location = New System.Drawing.Point(345, 9)
        Me.cmdAceptarCantidad.Name = "cmdAceptarCantidad"
        Me.cmdAceptarCantidad.Size = New System.Drawing.Size(87, 74)
        Me.cmdAceptarCantidad.TabIndex = 13
        Me.cmdAceptarCantidad.Text = "Aceptar"
        Me.cmdAceptarCantidad.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAceptarCantidad.UseVisualStyleBackColor = False
        '
        'txtCantidad
        '
        Me.txtCantidad.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCantidad.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.Location = New System.Drawing.Point(207, 21)
        Me.txtCantidad.MaxLength = 10
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(121, 45)
        Me.txtCantidad.TabIndex = 12
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(8, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(190, 18)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Importe"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUnidades
        '
        Me.lblUnidades.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnidades.ForeColor = System.Drawing.Color.Black
        Me.lblUnidades.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUnidades.Location = New System.Drawing.Point(11, 24)
        Me.lblUnidades.Name = "lblUnidades"
        Me.lblUnidades.Size = New System.Drawing.Size(187, 29)
        Me.lblUnidades.TabIndex = 6
        Me.lblUnidades.Text = "Unidades"
        Me.lblUnidades.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbIdiomas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.ItemHeight = 16
        Me.lbIdiomas.Items.AddRange(New Object() {"Español", "German", "Valenciano", "French", "English", "Russian", "Chinese"})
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
        Me.fr_Zoom4.Location = New System.Drawing.Point(53, 0)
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
        Me.fr_Zoom3.Location = New System.Drawing.Point(36, 0)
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
        Me.fr_Zoom2.Location = New System.Drawing.Point(18, 0)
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
        Me.fr_botones.Controls.Add(Me.cmdNuevo)
        Me.fr_botones.Controls.Add(Me.cmdRecuperar)
        Me.fr_botones.Controls.Add(Me.cmdUltimo)
        Me.fr_botones.Controls.Add(Me.cmdSiguiente)
        Me.fr_botones.Controls.Add(Me.cmdAnterior)
        Me.fr_botones.Controls.Add(Me.cmdPrimero)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        Me.fr_botones.Location = New System.Drawing.Point(1, 635)
        Me.fr_botones.Name = "fr_botones"
        Me.fr_botones.Size = New System.Drawing.Size(1014, 106)
        Me.fr_botones.TabIndex = 12
        '
        'fm_boton
        '
        Me.fm_boton.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.fm_boton.Controls.Add(Me.cmdCancelar)
        Me.fm_boton.Controls.Add(Me.cmdAceptar)
        Me.fm_boton.Controls.Add(Me.lblMensajeEliminar)
        Me.fm_boton.Location = New System.Drawing.Point(115, 69)
        Me.fm_boton.Name = "fm_boton"
        Me.fm_boton.Size = New System.Drawing.Size(897, 98)
        Me.fm_boton.TabIndex = 15
        Me.fm_boton.Visible = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.cmdAceptar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.lblMensajeEliminar.Text = "Eliminar el Producto"
        Me.lblMensajeEliminar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdNuevoCodigo
        '
        Me.cmdNuevoCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdNuevoCodigo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevoCodigo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevoCodigo.Image = CType(resources.GetObject("cmdNuevoCodigo.Image"), System.Drawing.Image)
        Me.cmdNuevoCodigo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevoCodigo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdNuevoCodigo.Location = New System.Drawing.Point(471, 10)
        Me.cmdNuevoCodigo.Name = "cmdNuevoCodigo"
        Me.cmdNuevoCodigo.Size = New System.Drawing.Size(195, 81)
        Me.cmdNuevoCodigo.TabIndex = 14
        Me.cmdNuevoCodigo.Text = "Nuevo Codigo de Barras"
        Me.cmdNuevoCodigo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevoCodigo.UseVisualStyleBackColor = False
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEliminar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdNuevo.Location = New System.Drawing.Point(752, 10)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(78, 81)
        Me.cmdNuevo.TabIndex = 11
        Me.cmdNuevo.Text = "Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'cmdRecuperar
        '
        Me.cmdRecuperar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdRecuperar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRecuperar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecuperar.Image = CType(resources.GetObject("cmdRecuperar.Image"), System.Drawing.Image)
        Me.cmdRecuperar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRecuperar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdRecuperar.Location = New System.Drawing.Point(664, 10)
        Me.cmdRecuperar.Name = "cmdRecuperar"
        Me.cmdRecuperar.Size = New System.Drawing.Size(89, 81)
        Me.cmdRecuperar.TabIndex = 10
        Me.cmdRecuperar.Text = "Buscar"
        Me.cmdRecuperar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRecuperar.UseVisualStyleBackColor = False
        '
        'cmdUltimo
        '
        Me.cmdUltimo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdUltimo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUltimo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUltimo.Image = CType(resources.GetObject("cmdUltimo.Image"), System.Drawing.Image)
        Me.cmdUltimo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdUltimo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdUltimo.Location = New System.Drawing.Point(326, 10)
        Me.cmdUltimo.Name = "cmdUltimo"
        Me.cmdUltimo.Size = New System.Drawing.Size(77, 81)
        Me.cmdUltimo.TabIndex = 9
        Me.cmdUltimo.Text = "U. Registro"
        Me.cmdUltimo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdUltimo.UseVisualStyleBackColor = False
        Me.cmdUltimo.Visible = False
        '
        'cmdSiguiente
        '
        Me.cmdSiguiente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdSiguiente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSiguiente.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.cmdAnterior.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'cmdPrimero
        '
        Me.cmdPrimero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdPrimero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrimero.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrimero.Image = CType(resources.GetObject("cmdPrimero.Image"), System.Drawing.Image)
        Me.cmdPrimero.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPrimero.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPrimero.Location = New System.Drawing.Point(98, 10)
        Me.cmdPrimero.Name = "cmdPrimero"
        Me.cmdPrimero.Size = New System.Drawing.Size(77, 81)
        Me.cmdPrimero.TabIndex = 6
        Me.cmdPrimero.Text = "1er Registro"
        Me.cmdPrimero.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPrimero.UseVisualStyleBackColor = False
        Me.cmdPrimero.Visible = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmd_Ayuda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Ayuda.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.cmd_Salir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(914, 10)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(79, 81)
        Me.cmd_Salir.TabIndex = 0
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Salir.UseVisualStyleBackColor = False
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
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(100, 20)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(304, 29)
        Me.lblTitulo.TabIndex = 7
        Me.lblTitulo.Text = "Productos Elaborados"
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.frHijo.Controls.Add(Me.frCaracteristicas)
        Me.frHijo.Controls.Add(Me.frPrecio)
        Me.frHijo.Controls.Add(Me.cbSeccion)
        Me.frHijo.Controls.Add(Me.txtCodigoBarras)
        Me.frHijo.Controls.Add(Me.Label5)
        Me.frHijo.Controls.Add(Me.Label6)
        Me.frHijo.Controls.Add(Me.frGrids)
        Me.frHijo.Controls.Add(Me.txtnombre)
        Me.frHijo.Controls.Add(Me.Label2)
        Me.frHijo.Controls.Add(Me.txtcodigo)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.lblCodigo)
        Me.frHijo.Location = New System.Drawing.Point(0, 68)
        Me.frHijo.Name = "frHijo"
        Me.frHijo.Size = New System.Drawing.Size(1017, 565)
        Me.frHijo.TabIndex = 5
        '
        'frCaracteristicas
        '
        Me.frCaracteristicas.Controls.Add(Me.Label32)
        Me.frCaracteristicas.Controls.Add(Me.txtStock)
        Me.frCaracteristicas.Controls.Add(Me.Panel4)
        Me.frCaracteristicas.Controls.Add(Me.Panel3)
        Me.frCaracteristicas.Controls.Add(Me.Panel5)
        Me.frCaracteristicas.Controls.Add(Me.cmbUnidad)
        Me.frCaracteristicas.Controls.Add(Me.Label29)
        Me.frCaracteristicas.Controls.Add(Me.txtSalida)
        Me.frCaracteristicas.Controls.Add(Me.txtEntrada)
        Me.frCaracteristicas.Controls.Add(Me.Label17)
        Me.frCaracteristicas.Controls.Add(Me.chMostrarEnCaja)
        Me.frCaracteristicas.Controls.Add(Me.Label19)
        Me.frCaracteristicas.Controls.Add(Me.Label21)
        Me.frCaracteristicas.Controls.Add(Me.Label20)
        Me.frCaracteristicas.Controls.Add(Me.txtStockMinimo)
        Me.frCaracteristicas.Controls.Add(Me.txtCI)
        Me.frCaracteristicas.Controls.Add(Me.Label15)
        Me.frCaracteristicas.Location = New System.Drawing.Point(16, 126)
        Me.frCaracteristicas.Name = "frCaracteristicas"
        Me.frCaracteristicas.Size = New System.Drawing.Size(989, 138)
        Me.frCaracteristicas.TabIndex = 724
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(547, 4)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(437, 16)
        Me.Label32.TabIndex = 725
        Me.Label32.Text = "AJUSTES DE STOCK EN DIFERENTES IDIOMAS"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtStock
        '
        Me.txtStock.AutoSize = True
        Me.txtStock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock.Location = New System.Drawing.Point(276, 34)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(15, 14)
        Me.txtStock.TabIndex = 719
        Me.txtStock.Text = "..."
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.lblPos)
        Me.Panel4.Controls.Add(Me.bt_botonSig)
        Me.Panel4.Controls.Add(Me.bt_botonAnt)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Location = New System.Drawing.Point(546, 23)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(219, 110)
        Me.Panel4.TabIndex = 719
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(-1, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(223, 16)
        Me.Label33.TabIndex = 20
        Me.Label33.Text = "AZAFATA"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPos
        '
        Me.lblPos.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold)
        Me.lblPos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPos.Location = New System.Drawing.Point(70, 50)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.Size = New System.Drawing.Size(76, 48)
        Me.lblPos.TabIndex = 11
        Me.lblPos.Text = "..."
        Me.lblPos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt_botonSig
        '
        Me.bt_botonSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt_botonSig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_botonSig.Image = CType(resources.GetObject("bt_botonSig.Image"), System.Drawing.Image)
        Me.bt_botonSig.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_botonSig.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_botonSig.Location = New System.Drawing.Point(152, 50)
        Me.bt_botonSig.Name = "bt_botonSig"
        Me.bt_botonSig.Size = New System.Drawing.Size(52, 48)
        Me.bt_botonSig.TabIndex = 19
        Me.bt_botonSig.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_botonSig.UseVisualStyleBackColor = False
        '
        'bt_botonAnt
        '
        Me.bt_botonAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt_botonAnt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_botonAnt.Image = CType(resources.GetObject("bt_botonAnt.Image"), System.Drawing.Image)
        Me.bt_botonAnt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt_botonAnt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_botonAnt.Location = New System.Drawing.Point(13, 50)
        Me.bt_botonAnt.Name = "bt_botonAnt"
        Me.bt_botonAnt.Size = New System.Drawing.Size(52, 48)
        Me.bt_botonAnt.TabIndex = 18
        Me.bt_botonAnt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_botonAnt.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(37, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(153, 16)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "STOCK EN TIENDA FÍSICA"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.lblEjemploColor)
        Me.Panel3.Controls.Add(Me.picImagen)
        Me.Panel3.Location = New System.Drawing.Point(771, 23)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(212, 110)
        Me.Panel3.TabIndex = 718
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(13, 36)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(186, 15)
        Me.Label35.TabIndex = 24
        Me.Label35.Text = "Ejemplo en Español"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(13, 18)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(186, 15)
        Me.Label34.TabIndex = 23
        Me.Label34.Text = "AZAFATA"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(83, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 16)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "Color"
        '
        'lblEjemploColor
        '
        Me.lblEjemploColor.BackColor = System.Drawing.Color.Transparent
        Me.lblEjemploColor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEjemploColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEjemploColor.Location = New System.Drawing.Point(78, 58)
        Me.lblEjemploColor.Name = "lblEjemploColor"
        Me.lblEjemploColor.Size = New System.Drawing.Size(59, 41)
        Me.lblEjemploColor.TabIndex = 1
        Me.lblEjemploColor.Text = "ABC"
        Me.lblEjemploColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picImagen
        '
        Me.picImagen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.picImagen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picImagen.Location = New System.Drawing.Point(57, 54)
        Me.picImagen.Name = "picImagen"
        Me.picImagen.Size = New System.Drawing.Size(98, 49)
        Me.picImagen.TabIndex = 0
        Me.picImagen.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Controls.Add(Me.optPeso)
        Me.Panel5.Controls.Add(Me.optUnidades)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Location = New System.Drawing.Point(305, 65)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(232, 68)
        Me.Panel5.TabIndex = 720
        '
        'optPeso
        '
        Me.optPeso.AutoSize = True
        Me.optPeso.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.optPeso.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optPeso.Location = New System.Drawing.Point(140, 30)
        Me.optPeso.Name = "optPeso"
        Me.optPeso.Size = New System.Drawing.Size(57, 20)
        Me.optPeso.TabIndex = 14
        Me.optPeso.TabStop = True
        Me.optPeso.Text = "Peso"
        Me.optPeso.UseVisualStyleBackColor = True
        '
        'optUnidades
        '
        Me.optUnidades.AutoSize = True
        Me.optUnidades.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.optUnidades.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optUnidades.Location = New System.Drawing.Point(39, 30)
        Me.optUnidades.Name = "optUnidades"
        Me.optUnidades.Size = New System.Drawing.Size(85, 20)
        Me.optUnidades.TabIndex = 13
        Me.optUnidades.TabStop = True
        Me.optUnidades.Text = "Unidades"
        Me.optUnidades.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(5, 1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(208, 16)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "UNIDAD DE VENTA"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbUnidad
        '
        Me.cmbUnidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnidad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbUnidad.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmbUnidad.FormattingEnabled = True
        Me.cmbUnidad.Items.AddRange(New Object() {"Unidades", "Pack", "Unidades"})
        Me.cmbUnidad.Location = New System.Drawing.Point(90, 113)
        Me.cmbUnidad.Name = "cmbUnidad"
        Me.cmbUnidad.Size = New System.Drawing.Size(213, 22)
        Me.cmbUnidad.TabIndex = 11
        Me.cmbUnidad.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(87, 93)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(156, 16)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "UNIDAD DE VENTA"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label29.Visible = False
        '
        'txtSalida
        '
        Me.txtSalida.AutoSize = True
        Me.txtSalida.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalida.Location = New System.Drawing.Point(87, 34)
        Me.txtSalida.Name = "txtSalida"
        Me.txtSalida.Size = New System.Drawing.Size(15, 14)
        Me.txtSalida.TabIndex = 718
        Me.txtSalida.Text = "..."
        '
        'txtEntrada
        '
        Me.txtEntrada.AutoSize = True
        Me.txtEntrada.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntrada.Location = New System.Drawing.Point(87, 9)
        Me.txtEntrada.Name = "txtEntrada"
        Me.txtEntrada.Size = New System.Drawing.Size(15, 14)
        Me.txtEntrada.TabIndex = 717
        Me.txtEntrada.Text = "..."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(29, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 14)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Entrada"
        '
        'chMostrarEnCaja
        '
        Me.chMostrarEnCaja.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chMostrarEnCaja.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chMostrarEnCaja.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chMostrarEnCaja.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chMostrarEnCaja.Location = New System.Drawing.Point(28, 65)
        Me.chMostrarEnCaja.Name = "chMostrarEnCaja"
        Me.chMostrarEnCaja.Size = New System.Drawing.Size(171, 21)
        Me.chMostrarEnCaja.TabIndex = 12
        Me.chMostrarEnCaja.Text = "Mostrar el producto en la Caja"
        Me.chMostrarEnCaja.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(28, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 14)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Salida"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(148, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 14)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Stock Mínimo"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(149, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 14)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "Stock"
        '
        'txtStockMinimo
        '
        Me.txtStockMinimo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStockMinimo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtStockMinimo.Location = New System.Drawing.Point(279, 10)
        Me.txtStockMinimo.MaxLength = 5
        Me.txtStockMinimo.Name = "txtStockMinimo"
        Me.txtStockMinimo.Size = New System.Drawing.Size(40, 15)
        Me.txtStockMinimo.TabIndex = 10
        Me.txtStockMinimo.Text = "..."
        '
        'txtCI
        '
        Me.txtCI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCI.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtCI.Location = New System.Drawing.Point(470, 10)
        Me.txtCI.Name = "txtCI"
        Me.txtCI.ReadOnly = True
        Me.txtCI.Size = New System.Drawing.Size(40, 15)
        Me.txtCI.TabIndex = 716
        Me.txtCI.Visible = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(340, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 32)
        Me.Label15.TabIndex = 715
        Me.Label15.Text = "Coste de Impuestos"
        Me.Label15.Visible = False
        '
        'frPrecio
        '
        Me.frPrecio.Controls.Add(Me.Label7)
        Me.frPrecio.Controls.Add(Me.txtSegundoImpuesto)
        Me.frPrecio.Controls.Add(Me.Label8)
        Me.frPrecio.Controls.Add(Me.Label4)
        Me.frPrecio.Controls.Add(Me.txtImpuesto)
        Me.frPrecio.Controls.Add(Me.Label11)
        Me.frPrecio.Controls.Add(Me.txtPrecio)
        Me.frPrecio.Controls.Add(Me.Label12)
        Me.frPrecio.Controls.Add(Me.txtCoste)
        Me.frPrecio.Controls.Add(Me.Label14)
        Me.frPrecio.Controls.Add(Me.txtmargen)
        Me.frPrecio.Controls.Add(Me.Label13)
        Me.frPrecio.Location = New System.Drawing.Point(16, 70)
        Me.frPrecio.Name = "frPrecio"
        Me.frPrecio.Size = New System.Drawing.Size(989, 50)
        Me.frPrecio.TabIndex = 723
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(473, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 14)
        Me.Label7.TabIndex = 712
        Me.Label7.Text = "%"
        '
        'txtSegundoImpuesto
        '
        Me.txtSegundoImpuesto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSegundoImpuesto.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtSegundoImpuesto.Location = New System.Drawing.Point(394, 28)
        Me.txtSegundoImpuesto.MaxLength = 6
        Me.txtSegundoImpuesto.Name = "txtSegundoImpuesto"
        Me.txtSegundoImpuesto.Size = New System.Drawing.Size(73, 15)
        Me.txtSegundoImpuesto.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(308, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 14)
        Me.Label8.TabIndex = 711
        Me.Label8.Text = "Segundo Imp."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(473, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 14)
        Me.Label4.TabIndex = 709
        Me.Label4.Text = "%"
        '
        'txtImpuesto
        '
        Me.txtImpuesto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtImpuesto.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtImpuesto.Location = New System.Drawing.Point(394, 7)
        Me.txtImpuesto.MaxLength = 6
        Me.txtImpuesto.Name = "txtImpuesto"
        Me.txtImpuesto.Size = New System.Drawing.Size(73, 15)
        Me.txtImpuesto.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(308, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 14)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Primer. Imp."
        '
        'txtPrecio
        '
        Me.txtPrecio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPrecio.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold)
        Me.txtPrecio.Location = New System.Drawing.Point(89, 7)
        Me.txtPrecio.MaxLength = 10
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(147, 36)
        Me.txtPrecio.TabIndex = 5
        Me.txtPrecio.Text = "..."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(4, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 14)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Precio PV"
        '
        'txtCoste
        '
        Me.txtCoste.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCoste.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtCoste.Location = New System.Drawing.Point(633, 7)
        Me.txtCoste.MaxLength = 10
        Me.txtCoste.Name = "txtCoste"
        Me.txtCoste.Size = New System.Drawing.Size(71, 15)
        Me.txtCoste.TabIndex = 8
        Me.txtCoste.Text = "..."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(583, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 14)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Precio C"
        '
        'txtmargen
        '
        Me.txtmargen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtmargen.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtmargen.Location = New System.Drawing.Point(881, 7)
        Me.txtmargen.MaxLength = 10
        Me.txtmargen.Name = "txtmargen"
        Me.txtmargen.Size = New System.Drawing.Size(71, 15)
        Me.txtmargen.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(796, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 29)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Activo para Tienda"
        '
        'cbSeccion
        '
        Me.cbSeccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeccion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSeccion.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cbSeccion.FormattingEnabled = True
        Me.cbSeccion.Items.AddRange(New Object() {"Flan", "Pollo a la Farao"})
        Me.cbSeccion.Location = New System.Drawing.Point(608, 39)
        Me.cbSeccion.Name = "cbSeccion"
        Me.cbSeccion.Size = New System.Drawing.Size(360, 22)
        Me.cbSeccion.TabIndex = 4
        '
        'txtCodigoBarras
        '
        Me.txtCodigoBarras.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodigoBarras.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtCodigoBarras.Location = New System.Drawing.Point(321, 16)
        Me.txtCodigoBarras.MaxLength = 18
        Me.txtCodigoBarras.Name = "txtCodigoBarras"
        Me.txtCodigoBarras.Size = New System.Drawing.Size(186, 15)
        Me.txtCodigoBarras.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(195, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 14)
        Me.Label5.TabIndex = 706
        Me.Label5.Text = "Código de Barras"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(523, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 14)
        Me.Label6.TabIndex = 200
        Me.Label6.Text = "Seccio. TPV"
        '
        'frGrids
        '
        Me.frGrids.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frGrids.Controls.Add(Me.frIngredientes)
        Me.frGrids.Controls.Add(Me.gridIngredientes)
        Me.frGrids.Controls.Add(Me.Label9)
        Me.frGrids.Controls.Add(Me.Label3)
        Me.frGrids.Controls.Add(Me.Label1)
        Me.frGrids.Controls.Add(Me.Button1)
        Me.frGrids.Controls.Add(Me.grid_Productos)
        Me.frGrids.Controls.Add(Me.Label24)
        Me.frGrids.Location = New System.Drawing.Point(16, 270)
        Me.frGrids.Name = "frGrids"
        Me.frGrids.Padding = New System.Windows.Forms.Padding(5)
        Me.frGrids.Size = New System.Drawing.Size(989, 290)
        Me.frGrids.TabIndex = 50
        '
        'frIngredientes
        '
        Me.frIngredientes.Controls.Add(Me.txtBuscaNombre)
        Me.frIngredientes.Controls.Add(Me.Label36)
        Me.frIngredientes.Controls.Add(Me.txtBuscaCod)
        Me.frIngredientes.Controls.Add(Me.Label37)
        Me.frIngredientes.Controls.Add(Me.Label31)
        Me.frIngredientes.Controls.Add(Me.lblTitIngDisponibles)
        Me.frIngredientes.Controls.Add(Me.gridIngDisponibles)
        Me.frIngredientes.Location = New System.Drawing.Point(0, 84)
        Me.frIngredientes.Name = "frIngredientes"
        Me.frIngredientes.Size = New System.Drawing.Size(450, 290)
        Me.frIngredientes.TabIndex = 723
        Me.frIngredientes.Visible = False
        '
        'txtBuscaNombre
        '
        Me.txtBuscaNombre.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBuscaNombre.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtBuscaNombre.Location = New System.Drawing.Point(212, 254)
        Me.txtBuscaNombre.MaxLength = 100
        Me.txtBuscaNombre.Name = "txtBuscaNombre"
        Me.txtBuscaNombre.Size = New System.Drawing.Size(189, 15)
        Me.txtBuscaNombre.TabIndex = 726
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(97, 254)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(113, 14)
        Me.Label36.TabIndex = 727
        Me.Label36.Text = "Buscar por Nombre"
        '
        'txtBuscaCod
        '
        Me.txtBuscaCod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBuscaCod.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtBuscaCod.Location = New System.Drawing.Point(211, 230)
        Me.txtBuscaCod.MaxLength = 18
        Me.txtBuscaCod.Name = "txtBuscaCod"
        Me.txtBuscaCod.Size = New System.Drawing.Size(188, 15)
        Me.txtBuscaCod.TabIndex = 724
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(97, 231)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(108, 14)
        Me.Label37.TabIndex = 725
        Me.Label37.Text = "Buscar por Código"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(97, 212)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(314, 13)
        Me.Label31.TabIndex = 723
        Me.Label31.Text = "Pulse el botón ""Añadir"" para incorporalo en la receta del Plato..."
        '
        'lblTitIngDisponibles
        '
        Me.lblTitIngDisponibles.AutoSize = True
        Me.lblTitIngDisponibles.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitIngDisponibles.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitIngDisponibles.Location = New System.Drawing.Point(108, 3)
        Me.lblTitIngDisponibles.Name = "lblTitIngDisponibles"
        Me.lblTitIngDisponibles.Size = New System.Drawing.Size(194, 18)
        Me.lblTitIngDisponibles.TabIndex = 721
        Me.lblTitIngDisponibles.Text = "Ingredientes Disponibles"
        Me.lblTitIngDisponibles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gridIngDisponibles
        '
        Me.gridIngDisponibles.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.gridIngDisponibles.AllowUserToAddRows = False
        Me.gridIngDisponibles.AllowUserToDeleteRows = False
        Me.gridIngDisponibles.AllowUserToOrderColumns = True
        Me.gridIngDisponibles.AllowUserToResizeColumns = False
        Me.gridIngDisponibles.AllowUserToResizeRows = False
        Me.gridIngDisponibles.BackgroundColor = System.Drawing.Color.White
        Me.gridIngDisponibles.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridIngDisponibles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.gridIngDisponibles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridIngDisponibles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codclienteIngrediente, Me.nombreIngrediente, Me.codingrediente, Me.unidadmedida})
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridIngDisponibles.DefaultCellStyle = DataGridViewCellStyle32
        Me.gridIngDisponibles.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridIngDisponibles.Location = New System.Drawing.Point(104, 24)
        Me.gridIngDisponibles.Name = "gridIngDisponibles"
        Me.gridIngDisponibles.ReadOnly = True
        Me.gridIngDisponibles.RowHeadersVisible = False
        Me.gridIngDisponibles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridIngDisponibles.Size = New System.Drawing.Size(342, 185)
        Me.gridIngDisponibles.TabIndex = 722
        '
        'codclienteIngrediente
        '
        Me.codclienteIngrediente.DataPropertyName = "CodigoCliente"
        Me.codclienteIngrediente.HeaderText = "Código de Cliente"
        Me.codclienteIngrediente.Name = "codclienteIngrediente"
        Me.codclienteIngrediente.ReadOnly = True
        '
        'nombreIngrediente
        '
        Me.nombreIngrediente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombreIngrediente.DataPropertyName = "Nombre"
        Me.nombreIngrediente.HeaderText = "Nombre"
        Me.nombreIngrediente.Name = "nombreIngrediente"
        Me.nombreIngrediente.ReadOnly = True
        '
        'codingrediente
        '
        Me.codingrediente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.codingrediente.DataPropertyName = "codingrediente"
        Me.codingrediente.HeaderText = "codingrediente"
        Me.codingrediente.Name = "codingrediente"
        Me.codingrediente.ReadOnly = True
        Me.codingrediente.Visible = False
        '
        'unidadmedida
        '
        Me.unidadmedida.DataPropertyName = "unidadmedida"
        Me.unidadmedida.HeaderText = "unidadmedida"
        Me.unidadmedida.Name = "unidadmedida"
        Me.unidadmedida.ReadOnly = True
        Me.unidadmedida.Visible = False
        '
        'gridIngredientes
        '
        Me.gridIngredientes.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.gridIngredientes.AllowUserToAddRows = False
        Me.gridIngredientes.AllowUserToDeleteRows = False
        Me.gridIngredientes.AllowUserToOrderColumns = True
        Me.gridIngredientes.AllowUserToResizeColumns = False
        Me.gridIngredientes.AllowUserToResizeRows = False
        Me.gridIngredientes.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridIngredientes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.gridIngredientes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridIngredientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codclienteIng, Me.NombreIng, Me.CantidadIng, Me.codigoIngrediente})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridIngredientes.DefaultCellStyle = DataGridViewCellStyle22
        Me.gridIngredientes.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridIngredientes.Location = New System.Drawing.Point(543, 22)
        Me.gridIngredientes.Name = "gridIngredientes"
        Me.gridIngredientes.ReadOnly = True
        Me.gridIngredientes.RowHeadersVisible = False
        Me.gridIngredientes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridIngredientes.Size = New System.Drawing.Size(365, 117)
        Me.gridIngredientes.TabIndex = 2
        '
        'codclienteIng
        '
        Me.codclienteIng.DataPropertyName = "codcliente"
        Me.codclienteIng.HeaderText = "Código de Cliente"
        Me.codclienteIng.Name = "codclienteIng"
        Me.codclienteIng.ReadOnly = True
        '
        'NombreIng
        '
        Me.NombreIng.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreIng.DataPropertyName = "nombre"
        Me.NombreIng.HeaderText = "Nombre"
        Me.NombreIng.Name = "NombreIng"
        Me.NombreIng.ReadOnly = True
        '
        'CantidadIng
        '
        Me.CantidadIng.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.CantidadIng.DataPropertyName = "cantidad"
        Me.CantidadIng.HeaderText = "Cantidad"
        Me.CantidadIng.Name = "CantidadIng"
        Me.CantidadIng.ReadOnly = True
        Me.CantidadIng.Width = 83
        '
        'codigoIngrediente
        '
        Me.codigoIngrediente.DataPropertyName = "codigoIngrediente"
        Me.codigoIngrediente.HeaderText = "codingrediente"
        Me.codigoIngrediente.Name = "codigoIngrediente"
        Me.codigoIngrediente.ReadOnly = True
        Me.codigoIngrediente.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(104, 271)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(312, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Elimine un Ingrediente Automáticamente haciendo Doble Click Sobre él..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(544, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(246, 13)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Para modificar la cantidad haga Doble Click sobre él"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(544, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(226, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Ingredientes del producto"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(451, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 245)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Añadir Ingrediente"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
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
        Me.grid_Productos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Productos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.grid_Productos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Productos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoCliente, Me.Nombre, Me.Precio})
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Productos.DefaultCellStyle = DataGridViewCellStyle24
        Me.grid_Productos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Productos.Location = New System.Drawing.Point(103, 24)
        Me.grid_Productos.Name = "grid_Productos"
        Me.grid_Productos.ReadOnly = True
        Me.grid_Productos.RowHeadersVisible = False
        Me.grid_Productos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Productos.Size = New System.Drawing.Size(342, 245)
        Me.grid_Productos.TabIndex = 1
        '
        'CodigoCliente
        '
        Me.CodigoCliente.DataPropertyName = "CodigoCliente"
        Me.CodigoCliente.HeaderText = "Código de Cliente"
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
        Me.Label24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(107, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(170, 18)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Productos Elaborados"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtnombre
        '
        Me.txtnombre.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtnombre.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtnombre.Location = New System.Drawing.Point(105, 42)
        Me.txtnombre.MaxLength = 100
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.Size = New System.Drawing.Size(402, 15)
        Me.txtnombre.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(21, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 14)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Nombre TPV"
        '
        'txtcodigo
        '
        Me.txtcodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtcodigo.Font = New System.Drawing.Font("Arial", 9.0!)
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
        Me.lblCodigo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCodigo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCodigo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCodigo.Location = New System.Drawing.Point(21, 19)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(63, 14)
        Me.lblCodigo.TabIndex = 2
        Me.lblCodigo.Text = "Código TPV"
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
        Me.LblInfo_Zoom2.Text = "Color Verde para el Tamaño 2 de Letra"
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
        Me.lblInfo_bandera.Text = "Color Gris Claro para Desplegar los Idiomas 7/7"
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
        Me.LblInfo_Zoom1.Text = "Color Naranja para el Tamaño 1 de Letra"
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
        Me.LblInfo_Zoom4.Text = "Color Blanco para el Tamaño 4 de Letra"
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
        Me.LblInfo_Zoom3.Text = "Color Gris para el Tamaño 3 de Letra"
        Me.LblInfo_Zoom3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom3.Visible = False
        '
        'frm_ProdElaborado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frm_ProdElaborado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MODULO PRODUCTOS"
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.fr_NuevoCodigo_2.ResumeLayout(False)
        Me.fr_NuevoCodigo_2.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.grid_Codigos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frCantidad.ResumeLayout(False)
        Me.frCantidad.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.fr_botones.ResumeLayout(False)
        Me.fm_boton.ResumeLayout(False)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHijo.ResumeLayout(False)
        Me.frHijo.PerformLayout()
        Me.frCaracteristicas.ResumeLayout(False)
        Me.frCaracteristicas.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.frPrecio.ResumeLayout(False)
        Me.frPrecio.PerformLayout()
        Me.frGrids.ResumeLayout(False)
        Me.frGrids.PerformLayout()
        Me.frIngredientes.ResumeLayout(False)
        Me.frIngredientes.PerformLayout()
        CType(Me.gridIngDisponibles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridIngredientes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_Productos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class

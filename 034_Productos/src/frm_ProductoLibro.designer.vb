Partial Public Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ProductoLibro))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdUltimo = New System.Windows.Forms.Button()
        Me.cmdAnterior = New System.Windows.Forms.Button()
        Me.cmdPrimero = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtSinopsis = New System.Windows.Forms.TextBox()
        Me.cbLengua = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cbEditorial = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbGenero = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbAutor = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtEncuadernacion = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtNroPag = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtUbicacion = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtIsbn = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbTemporada = New System.Windows.Forms.ComboBox()
        Me.lblTemporada = New System.Windows.Forms.Label()
        Me.txtPrecio = New System.Windows.Forms.TextBox()
        Me.lblPrecio = New System.Windows.Forms.Label()
        Me.lblImpuesto = New System.Windows.Forms.Label()
        Me.txtImpuesto = New System.Windows.Forms.TextBox()
        Me.lblCoste = New System.Windows.Forms.Label()
        Me.txtCoste = New System.Windows.Forms.TextBox()
        Me.lblMargen = New System.Windows.Forms.Label()
        Me.txtmargen = New System.Windows.Forms.TextBox()
        Me.lblEntrada = New System.Windows.Forms.Label()
        Me.txtEntrada = New System.Windows.Forms.TextBox()
        Me.lblSalida = New System.Windows.Forms.Label()
        Me.txtCodProveedor = New System.Windows.Forms.TextBox()
        Me.lblStockMinimo = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblStock = New System.Windows.Forms.Label()
        Me.chMostrarEnCaja = New System.Windows.Forms.CheckBox()
        Me.txtCI = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picImagen = New System.Windows.Forms.PictureBox()
        Me.lblEjemploColor = New System.Windows.Forms.Label()
        Me.picColor = New System.Windows.Forms.PictureBox()
        Me.txtStock = New System.Windows.Forms.TextBox()
        Me.cbProveedor = New System.Windows.Forms.ComboBox()
        Me.lblStockCI = New System.Windows.Forms.Label()
        Me.cbSeccion = New System.Windows.Forms.ComboBox()
        Me.lblPorcentajeImpuesto = New System.Windows.Forms.Label()
        Me.txtCodigoBarras = New System.Windows.Forms.TextBox()
        Me.txtStockMinimo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblImpuesto2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSalida = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSegundoImpuesto = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblFiltro = New System.Windows.Forms.Label()
        Me.panelSecciones = New PanelTactil.PanelTactil()
        Me.panelProveedores = New PanelTactil.PanelTactil()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grid_Productos = New System.Windows.Forms.DataGridView()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPorcentajeImpuesto2 = New System.Windows.Forms.Label()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label()
        Me.lblInfo_bandera = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label()
        Me.cmdSiguiente = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtNuevoCodigo = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblProducto = New System.Windows.Forms.Label()
        Me.cmdCancelarCod = New System.Windows.Forms.Button()
        Me.grid_Codigos = New System.Windows.Forms.DataGridView()
        Me.codbarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechacodbarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.cmdRecuperar = New System.Windows.Forms.Button()
        Me.fr_NuevoCodigo_2 = New System.Windows.Forms.Panel()
        Me.lblTituloTextil = New System.Windows.Forms.Label()
        Me.fr_NuevoCodigo = New System.Windows.Forms.Panel()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.fm_boton = New System.Windows.Forms.Panel()
        Me.lblInfoEliminando = New System.Windows.Forms.Label()
        Me.lblInfoModificando = New System.Windows.Forms.Label()
        Me.lblInfoAlta = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.lblMensajeEliminar = New System.Windows.Forms.Label()
        Me.cmdNuevoCodigo = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdBuscar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmdQuitarImagen = New System.Windows.Forms.Button()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frHijo.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_Productos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_Codigos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.fr_NuevoCodigo_2.SuspendLayout()
        Me.fr_NuevoCodigo.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.fr_botones.SuspendLayout()
        Me.fm_boton.SuspendLayout()
        Me.SuspendLayout()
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
        Me.cmdUltimo.Text = "Último"
        Me.cmdUltimo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdUltimo.UseVisualStyleBackColor = False
        Me.cmdUltimo.Visible = False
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
        Me.cmdPrimero.Text = "Primer"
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
        Me.lblTitulo.Size = New System.Drawing.Size(95, 29)
        Me.lblTitulo.TabIndex = 7
        Me.lblTitulo.Text = "Producto"
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.frHijo.Controls.Add(Me.Label18)
        Me.frHijo.Controls.Add(Me.txtSinopsis)
        Me.frHijo.Controls.Add(Me.cbLengua)
        Me.frHijo.Controls.Add(Me.Label17)
        Me.frHijo.Controls.Add(Me.cbEditorial)
        Me.frHijo.Controls.Add(Me.Label15)
        Me.frHijo.Controls.Add(Me.cbGenero)
        Me.frHijo.Controls.Add(Me.Label14)
        Me.frHijo.Controls.Add(Me.cbAutor)
        Me.frHijo.Controls.Add(Me.Label13)
        Me.frHijo.Controls.Add(Me.txtEncuadernacion)
        Me.frHijo.Controls.Add(Me.Label12)
        Me.frHijo.Controls.Add(Me.txtNroPag)
        Me.frHijo.Controls.Add(Me.Label11)
        Me.frHijo.Controls.Add(Me.txtUbicacion)
        Me.frHijo.Controls.Add(Me.Label8)
        Me.frHijo.Controls.Add(Me.txtIsbn)
        Me.frHijo.Controls.Add(Me.Label7)
        Me.frHijo.Controls.Add(Me.cbTemporada)
        Me.frHijo.Controls.Add(Me.lblTemporada)
        Me.frHijo.Controls.Add(Me.txtPrecio)
        Me.frHijo.Controls.Add(Me.lblPrecio)
        Me.frHijo.Controls.Add(Me.lblImpuesto)
        Me.frHijo.Controls.Add(Me.txtImpuesto)
        Me.frHijo.Controls.Add(Me.lblCoste)
        Me.frHijo.Controls.Add(Me.txtCoste)
        Me.frHijo.Controls.Add(Me.lblMargen)
        Me.frHijo.Controls.Add(Me.txtmargen)
        Me.frHijo.Controls.Add(Me.lblEntrada)
        Me.frHijo.Controls.Add(Me.txtEntrada)
        Me.frHijo.Controls.Add(Me.lblSalida)
        Me.frHijo.Controls.Add(Me.txtCodProveedor)
        Me.frHijo.Controls.Add(Me.lblStockMinimo)
        Me.frHijo.Controls.Add(Me.Label9)
        Me.frHijo.Controls.Add(Me.lblStock)
        Me.frHijo.Controls.Add(Me.chMostrarEnCaja)
        Me.frHijo.Controls.Add(Me.txtCI)
        Me.frHijo.Controls.Add(Me.Panel3)
        Me.frHijo.Controls.Add(Me.txtStock)
        Me.frHijo.Controls.Add(Me.cbProveedor)
        Me.frHijo.Controls.Add(Me.lblStockCI)
        Me.frHijo.Controls.Add(Me.cbSeccion)
        Me.frHijo.Controls.Add(Me.lblPorcentajeImpuesto)
        Me.frHijo.Controls.Add(Me.txtCodigoBarras)
        Me.frHijo.Controls.Add(Me.txtStockMinimo)
        Me.frHijo.Controls.Add(Me.Label5)
        Me.frHijo.Controls.Add(Me.lblImpuesto2)
        Me.frHijo.Controls.Add(Me.Label10)
        Me.frHijo.Controls.Add(Me.txtSalida)
        Me.frHijo.Controls.Add(Me.Label6)
        Me.frHijo.Controls.Add(Me.txtSegundoImpuesto)
        Me.frHijo.Controls.Add(Me.Panel1)
        Me.frHijo.Controls.Add(Me.lblPorcentajeImpuesto2)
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
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(21, 491)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 14)
        Me.Label18.TabIndex = 742
        Me.Label18.Text = "Sinopsis : "
        '
        'txtSinopsis
        '
        Me.txtSinopsis.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSinopsis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSinopsis.Location = New System.Drawing.Point(105, 491)
        Me.txtSinopsis.MaxLength = 1000
        Me.txtSinopsis.Multiline = True
        Me.txtSinopsis.Name = "txtSinopsis"
        Me.txtSinopsis.Size = New System.Drawing.Size(345, 65)
        Me.txtSinopsis.TabIndex = 741
        '
        'cbLengua
        '
        Me.cbLengua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLengua.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbLengua.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cbLengua.FormattingEnabled = True
        Me.cbLengua.Items.AddRange(New Object() {"Si", "No"})
        Me.cbLengua.Location = New System.Drawing.Point(321, 463)
        Me.cbLengua.Name = "cbLengua"
        Me.cbLengua.Size = New System.Drawing.Size(130, 22)
        Me.cbLengua.TabIndex = 739
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(258, 466)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 14)
        Me.Label17.TabIndex = 740
        Me.Label17.Text = "Lengua : "
        '
        'cbEditorial
        '
        Me.cbEditorial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEditorial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbEditorial.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cbEditorial.FormattingEnabled = True
        Me.cbEditorial.Items.AddRange(New Object() {"Si", "No"})
        Me.cbEditorial.Location = New System.Drawing.Point(105, 142)
        Me.cbEditorial.Name = "cbEditorial"
        Me.cbEditorial.Size = New System.Drawing.Size(147, 22)
        Me.cbEditorial.TabIndex = 737
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(20, 145)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 14)
        Me.Label15.TabIndex = 738
        Me.Label15.Text = "Editorial : "
        '
        'cbGenero
        '
        Me.cbGenero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGenero.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cbGenero.FormattingEnabled = True
        Me.cbGenero.Items.AddRange(New Object() {"Si", "No"})
        Me.cbGenero.Location = New System.Drawing.Point(321, 142)
        Me.cbGenero.Name = "cbGenero"
        Me.cbGenero.Size = New System.Drawing.Size(130, 22)
        Me.cbGenero.TabIndex = 735
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(262, 145)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 14)
        Me.Label14.TabIndex = 736
        Me.Label14.Text = "Genero : "
        '
        'cbAutor
        '
        Me.cbAutor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAutor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAutor.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cbAutor.FormattingEnabled = True
        Me.cbAutor.Items.AddRange(New Object() {"Si", "No"})
        Me.cbAutor.Location = New System.Drawing.Point(105, 463)
        Me.cbAutor.Name = "cbAutor"
        Me.cbAutor.Size = New System.Drawing.Size(146, 22)
        Me.cbAutor.TabIndex = 733
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(20, 466)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 14)
        Me.Label13.TabIndex = 734
        Me.Label13.Text = "Autor : "
        '
        'txtEncuadernacion
        '
        Me.txtEncuadernacion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEncuadernacion.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtEncuadernacion.Location = New System.Drawing.Point(320, 442)
        Me.txtEncuadernacion.MaxLength = 50
        Me.txtEncuadernacion.Name = "txtEncuadernacion"
        Me.txtEncuadernacion.Size = New System.Drawing.Size(129, 15)
        Me.txtEncuadernacion.TabIndex = 731
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(207, 442)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 14)
        Me.Label12.TabIndex = 732
        Me.Label12.Text = "Encuadernacion : "
        '
        'txtNroPag
        '
        Me.txtNroPag.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNroPag.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtNroPag.Location = New System.Drawing.Point(105, 442)
        Me.txtNroPag.MaxLength = 50
        Me.txtNroPag.Name = "txtNroPag"
        Me.txtNroPag.Size = New System.Drawing.Size(85, 15)
        Me.txtNroPag.TabIndex = 729
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(20, 442)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 14)
        Me.Label11.TabIndex = 730
        Me.Label11.Text = "Nro. Paginas : "
        '
        'txtUbicacion
        '
        Me.txtUbicacion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbicacion.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtUbicacion.Location = New System.Drawing.Point(320, 419)
        Me.txtUbicacion.MaxLength = 150
        Me.txtUbicacion.Name = "txtUbicacion"
        Me.txtUbicacion.Size = New System.Drawing.Size(129, 15)
        Me.txtUbicacion.TabIndex = 727
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(248, 419)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 14)
        Me.Label8.TabIndex = 728
        Me.Label8.Text = "Ubicacion : "
        '
        'txtIsbn
        '
        Me.txtIsbn.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIsbn.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtIsbn.Location = New System.Drawing.Point(105, 419)
        Me.txtIsbn.MaxLength = 150
        Me.txtIsbn.Name = "txtIsbn"
        Me.txtIsbn.Size = New System.Drawing.Size(129, 15)
        Me.txtIsbn.TabIndex = 725
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(20, 419)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 14)
        Me.Label7.TabIndex = 726
        Me.Label7.Text = "Isbn : "
        '
        'cbTemporada
        '
        Me.cbTemporada.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTemporada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbTemporada.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cbTemporada.FormattingEnabled = True
        Me.cbTemporada.Items.AddRange(New Object() {"Si", "No"})
        Me.cbTemporada.Location = New System.Drawing.Point(105, 391)
        Me.cbTemporada.Name = "cbTemporada"
        Me.cbTemporada.Size = New System.Drawing.Size(273, 22)
        Me.cbTemporada.TabIndex = 723
        '
        'lblTemporada
        '
        Me.lblTemporada.AutoSize = True
        Me.lblTemporada.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblTemporada.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTemporada.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTemporada.Location = New System.Drawing.Point(20, 394)
        Me.lblTemporada.Name = "lblTemporada"
        Me.lblTemporada.Size = New System.Drawing.Size(77, 14)
        Me.lblTemporada.TabIndex = 724
        Me.lblTemporada.Text = "Temporada : "
        '
        'txtPrecio
        '
        Me.txtPrecio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPrecio.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold)
        Me.txtPrecio.Location = New System.Drawing.Point(105, 172)
        Me.txtPrecio.MaxLength = 10
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(147, 36)
        Me.txtPrecio.TabIndex = 8
        '
        'lblPrecio
        '
        Me.lblPrecio.AutoSize = True
        Me.lblPrecio.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPrecio.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblPrecio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPrecio.Location = New System.Drawing.Point(20, 172)
        Me.lblPrecio.Name = "lblPrecio"
        Me.lblPrecio.Size = New System.Drawing.Size(57, 14)
        Me.lblPrecio.TabIndex = 21
        Me.lblPrecio.Text = "Precio : "
        '
        'lblImpuesto
        '
        Me.lblImpuesto.AutoSize = True
        Me.lblImpuesto.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblImpuesto.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblImpuesto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblImpuesto.Location = New System.Drawing.Point(262, 172)
        Me.lblImpuesto.Name = "lblImpuesto"
        Me.lblImpuesto.Size = New System.Drawing.Size(79, 14)
        Me.lblImpuesto.TabIndex = 23
        Me.lblImpuesto.Text = "1er Impuesto : "
        '
        'txtImpuesto
        '
        Me.txtImpuesto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtImpuesto.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtImpuesto.Location = New System.Drawing.Point(348, 172)
        Me.txtImpuesto.MaxLength = 6
        Me.txtImpuesto.Name = "txtImpuesto"
        Me.txtImpuesto.Size = New System.Drawing.Size(73, 15)
        Me.txtImpuesto.TabIndex = 9
        '
        'lblCoste
        '
        Me.lblCoste.AutoSize = True
        Me.lblCoste.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCoste.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCoste.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCoste.Location = New System.Drawing.Point(20, 216)
        Me.lblCoste.Name = "lblCoste"
        Me.lblCoste.Size = New System.Drawing.Size(44, 14)
        Me.lblCoste.TabIndex = 25
        Me.lblCoste.Text = "Coste :"
        '
        'txtCoste
        '
        Me.txtCoste.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCoste.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtCoste.Location = New System.Drawing.Point(105, 216)
        Me.txtCoste.MaxLength = 10
        Me.txtCoste.Name = "txtCoste"
        Me.txtCoste.Size = New System.Drawing.Size(147, 15)
        Me.txtCoste.TabIndex = 11
        '
        'lblMargen
        '
        Me.lblMargen.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblMargen.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMargen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMargen.Location = New System.Drawing.Point(261, 210)
        Me.lblMargen.Name = "lblMargen"
        Me.lblMargen.Size = New System.Drawing.Size(69, 29)
        Me.lblMargen.TabIndex = 27
        Me.lblMargen.Text = "Margen :"
        '
        'txtmargen
        '
        Me.txtmargen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtmargen.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtmargen.Location = New System.Drawing.Point(348, 216)
        Me.txtmargen.MaxLength = 10
        Me.txtmargen.Name = "txtmargen"
        Me.txtmargen.Size = New System.Drawing.Size(101, 15)
        Me.txtmargen.TabIndex = 12
        '
        'lblEntrada
        '
        Me.lblEntrada.AutoSize = True
        Me.lblEntrada.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblEntrada.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEntrada.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEntrada.Location = New System.Drawing.Point(21, 249)
        Me.lblEntrada.Name = "lblEntrada"
        Me.lblEntrada.Size = New System.Drawing.Size(57, 14)
        Me.lblEntrada.TabIndex = 33
        Me.lblEntrada.Text = "Entrada :"
        '
        'txtEntrada
        '
        Me.txtEntrada.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEntrada.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtEntrada.Location = New System.Drawing.Point(151, 249)
        Me.txtEntrada.MaxLength = 50
        Me.txtEntrada.Name = "txtEntrada"
        Me.txtEntrada.ReadOnly = True
        Me.txtEntrada.Size = New System.Drawing.Size(40, 15)
        Me.txtEntrada.TabIndex = 14
        '
        'lblSalida
        '
        Me.lblSalida.AutoSize = True
        Me.lblSalida.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblSalida.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSalida.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSalida.Location = New System.Drawing.Point(262, 248)
        Me.lblSalida.Name = "lblSalida"
        Me.lblSalida.Size = New System.Drawing.Size(45, 14)
        Me.lblSalida.TabIndex = 37
        Me.lblSalida.Text = "Salida :"
        '
        'txtCodProveedor
        '
        Me.txtCodProveedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodProveedor.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtCodProveedor.Location = New System.Drawing.Point(170, 121)
        Me.txtCodProveedor.MaxLength = 30
        Me.txtCodProveedor.Name = "txtCodProveedor"
        Me.txtCodProveedor.Size = New System.Drawing.Size(208, 15)
        Me.txtCodProveedor.TabIndex = 6
        '
        'lblStockMinimo
        '
        Me.lblStockMinimo.AutoSize = True
        Me.lblStockMinimo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblStockMinimo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblStockMinimo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStockMinimo.Location = New System.Drawing.Point(20, 276)
        Me.lblStockMinimo.Name = "lblStockMinimo"
        Me.lblStockMinimo.Size = New System.Drawing.Size(88, 14)
        Me.lblStockMinimo.TabIndex = 41
        Me.lblStockMinimo.Text = "Stock Minimo : "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(21, 121)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(143, 14)
        Me.Label9.TabIndex = 720
        Me.Label9.Text = "Cod. Proveedor Prod. : "
        '
        'lblStock
        '
        Me.lblStock.AutoSize = True
        Me.lblStock.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblStock.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblStock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStock.Location = New System.Drawing.Point(21, 300)
        Me.lblStock.Name = "lblStock"
        Me.lblStock.Size = New System.Drawing.Size(41, 14)
        Me.lblStock.TabIndex = 43
        Me.lblStock.Text = "Stock :"
        '
        'chMostrarEnCaja
        '
        Me.chMostrarEnCaja.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chMostrarEnCaja.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chMostrarEnCaja.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chMostrarEnCaja.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chMostrarEnCaja.Location = New System.Drawing.Point(20, 359)
        Me.chMostrarEnCaja.Name = "chMostrarEnCaja"
        Me.chMostrarEnCaja.Size = New System.Drawing.Size(171, 21)
        Me.chMostrarEnCaja.TabIndex = 14
        Me.chMostrarEnCaja.Text = "Mostrar en caja : "
        Me.chMostrarEnCaja.UseVisualStyleBackColor = True
        '
        'txtCI
        '
        Me.txtCI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCI.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtCI.Location = New System.Drawing.Point(151, 325)
        Me.txtCI.Name = "txtCI"
        Me.txtCI.ReadOnly = True
        Me.txtCI.Size = New System.Drawing.Size(40, 15)
        Me.txtCI.TabIndex = 716
        Me.txtCI.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Controls.Add(Me.cmdQuitarImagen)
        Me.Panel3.Controls.Add(Me.picImagen)
        Me.Panel3.Controls.Add(Me.lblEjemploColor)
        Me.Panel3.Controls.Add(Me.picColor)
        Me.Panel3.Location = New System.Drawing.Point(228, 266)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(222, 119)
        Me.Panel3.TabIndex = 718
        '
        'picImagen
        '
        Me.picImagen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.picImagen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picImagen.Location = New System.Drawing.Point(122, 2)
        Me.picImagen.Name = "picImagen"
        Me.picImagen.Size = New System.Drawing.Size(85, 91)
        Me.picImagen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImagen.TabIndex = 2
        Me.picImagen.TabStop = False
        '
        'lblEjemploColor
        '
        Me.lblEjemploColor.BackColor = System.Drawing.Color.Transparent
        Me.lblEjemploColor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEjemploColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEjemploColor.Location = New System.Drawing.Point(20, 22)
        Me.lblEjemploColor.Name = "lblEjemploColor"
        Me.lblEjemploColor.Size = New System.Drawing.Size(76, 39)
        Me.lblEjemploColor.TabIndex = 1
        Me.lblEjemploColor.Text = "Ejemplo"
        Me.lblEjemploColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picColor
        '
        Me.picColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.picColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picColor.Location = New System.Drawing.Point(16, 2)
        Me.picColor.Name = "picColor"
        Me.picColor.Size = New System.Drawing.Size(85, 91)
        Me.picColor.TabIndex = 0
        Me.picColor.TabStop = False
        '
        'txtStock
        '
        Me.txtStock.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStock.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtStock.Location = New System.Drawing.Point(151, 300)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.ReadOnly = True
        Me.txtStock.Size = New System.Drawing.Size(40, 15)
        Me.txtStock.TabIndex = 44
        '
        'cbProveedor
        '
        Me.cbProveedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbProveedor.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cbProveedor.FormattingEnabled = True
        Me.cbProveedor.Items.AddRange(New Object() {"Si", "No"})
        Me.cbProveedor.Location = New System.Drawing.Point(105, 92)
        Me.cbProveedor.Name = "cbProveedor"
        Me.cbProveedor.Size = New System.Drawing.Size(273, 22)
        Me.cbProveedor.TabIndex = 5
        '
        'lblStockCI
        '
        Me.lblStockCI.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblStockCI.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblStockCI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStockCI.Location = New System.Drawing.Point(21, 325)
        Me.lblStockCI.Name = "lblStockCI"
        Me.lblStockCI.Size = New System.Drawing.Size(106, 32)
        Me.lblStockCI.TabIndex = 715
        Me.lblStockCI.Text = "Stock Central : "
        Me.lblStockCI.Visible = False
        '
        'cbSeccion
        '
        Me.cbSeccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeccion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSeccion.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cbSeccion.FormattingEnabled = True
        Me.cbSeccion.Items.AddRange(New Object() {"Si", "No"})
        Me.cbSeccion.Location = New System.Drawing.Point(105, 64)
        Me.cbSeccion.Name = "cbSeccion"
        Me.cbSeccion.Size = New System.Drawing.Size(273, 22)
        Me.cbSeccion.TabIndex = 4
        '
        'lblPorcentajeImpuesto
        '
        Me.lblPorcentajeImpuesto.AutoSize = True
        Me.lblPorcentajeImpuesto.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPorcentajeImpuesto.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblPorcentajeImpuesto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPorcentajeImpuesto.Location = New System.Drawing.Point(427, 172)
        Me.lblPorcentajeImpuesto.Name = "lblPorcentajeImpuesto"
        Me.lblPorcentajeImpuesto.Size = New System.Drawing.Size(20, 14)
        Me.lblPorcentajeImpuesto.TabIndex = 709
        Me.lblPorcentajeImpuesto.Text = " %"
        '
        'txtCodigoBarras
        '
        Me.txtCodigoBarras.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodigoBarras.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtCodigoBarras.Location = New System.Drawing.Point(321, 16)
        Me.txtCodigoBarras.MaxLength = 18
        Me.txtCodigoBarras.Name = "txtCodigoBarras"
        Me.txtCodigoBarras.Size = New System.Drawing.Size(129, 15)
        Me.txtCodigoBarras.TabIndex = 2
        '
        'txtStockMinimo
        '
        Me.txtStockMinimo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStockMinimo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtStockMinimo.Location = New System.Drawing.Point(151, 276)
        Me.txtStockMinimo.MaxLength = 5
        Me.txtStockMinimo.Name = "txtStockMinimo"
        Me.txtStockMinimo.Size = New System.Drawing.Size(40, 15)
        Me.txtStockMinimo.TabIndex = 13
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
        Me.Label5.Text = "Codigo de Barras :"
        '
        'lblImpuesto2
        '
        Me.lblImpuesto2.AutoSize = True
        Me.lblImpuesto2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblImpuesto2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblImpuesto2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblImpuesto2.Location = New System.Drawing.Point(262, 193)
        Me.lblImpuesto2.Name = "lblImpuesto2"
        Me.lblImpuesto2.Size = New System.Drawing.Size(79, 14)
        Me.lblImpuesto2.TabIndex = 711
        Me.lblImpuesto2.Text = "2do Impuesto"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(21, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 14)
        Me.Label10.TabIndex = 700
        Me.Label10.Text = "Proveedor : "
        '
        'txtSalida
        '
        Me.txtSalida.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSalida.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtSalida.Location = New System.Drawing.Point(348, 248)
        Me.txtSalida.MaxLength = 50
        Me.txtSalida.Name = "txtSalida"
        Me.txtSalida.ReadOnly = True
        Me.txtSalida.Size = New System.Drawing.Size(40, 15)
        Me.txtSalida.TabIndex = 713
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(20, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 14)
        Me.Label6.TabIndex = 200
        Me.Label6.Text = "Seccion : "
        '
        'txtSegundoImpuesto
        '
        Me.txtSegundoImpuesto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSegundoImpuesto.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtSegundoImpuesto.Location = New System.Drawing.Point(348, 193)
        Me.txtSegundoImpuesto.MaxLength = 6
        Me.txtSegundoImpuesto.Name = "txtSegundoImpuesto"
        Me.txtSegundoImpuesto.Size = New System.Drawing.Size(73, 15)
        Me.txtSegundoImpuesto.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.lblFiltro)
        Me.Panel1.Controls.Add(Me.panelSecciones)
        Me.Panel1.Controls.Add(Me.panelProveedores)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.grid_Productos)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(456, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(557, 549)
        Me.Panel1.TabIndex = 50
        '
        'lblFiltro
        '
        Me.lblFiltro.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFiltro.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFiltro.Location = New System.Drawing.Point(197, 235)
        Me.lblFiltro.Name = "lblFiltro"
        Me.lblFiltro.Size = New System.Drawing.Size(323, 18)
        Me.lblFiltro.TabIndex = 6
        Me.lblFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelSecciones
        '
        Me.panelSecciones.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelSecciones.ColorActivado = True
        Me.panelSecciones.ColorFondoPanel = System.Drawing.Color.WhiteSmoke
        Me.panelSecciones.ColorVisible = False
        Me.panelSecciones.FlechaDerVisible = True
        Me.panelSecciones.FlechaIzqVisible = True
        Me.panelSecciones.Location = New System.Drawing.Point(7, 139)
        Me.panelSecciones.MovimientoActivado = True
        Me.panelSecciones.MovimientoVisible = True
        Me.panelSecciones.Name = "panelSecciones"
        Me.panelSecciones.NumColumnasPanelInterno = 2
        Me.panelSecciones.NumFilasPanelInterno = 2
        Me.panelSecciones.Size = New System.Drawing.Size(545, 95)
        Me.panelSecciones.TabIndex = 4
        '
        'panelProveedores
        '
        Me.panelProveedores.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelProveedores.ColorActivado = True
        Me.panelProveedores.ColorFondoPanel = System.Drawing.Color.WhiteSmoke
        Me.panelProveedores.ColorVisible = False
        Me.panelProveedores.FlechaDerVisible = True
        Me.panelProveedores.FlechaIzqVisible = True
        Me.panelProveedores.Location = New System.Drawing.Point(7, 20)
        Me.panelProveedores.MovimientoActivado = True
        Me.panelProveedores.MovimientoVisible = True
        Me.panelProveedores.Name = "panelProveedores"
        Me.panelProveedores.NumColumnasPanelInterno = 2
        Me.panelProveedores.NumFilasPanelInterno = 2
        Me.panelProveedores.Size = New System.Drawing.Size(545, 95)
        Me.panelProveedores.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(1, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Selecciona un proveedor"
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Productos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grid_Productos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Productos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoCliente, Me.Nombre, Me.Precio})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Productos.DefaultCellStyle = DataGridViewCellStyle10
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
        Me.CodigoCliente.DataPropertyName = "Codigo"
        Me.CodigoCliente.HeaderText = "Codigo"
        Me.CodigoCliente.Name = "Codigo"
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
        Me.Label24.Location = New System.Drawing.Point(8, 233)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(170, 18)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Seleccion Productos"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(1, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Selecciona una seccion"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPorcentajeImpuesto2
        '
        Me.lblPorcentajeImpuesto2.AutoSize = True
        Me.lblPorcentajeImpuesto2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPorcentajeImpuesto2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblPorcentajeImpuesto2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPorcentajeImpuesto2.Location = New System.Drawing.Point(427, 193)
        Me.lblPorcentajeImpuesto2.Name = "lblPorcentajeImpuesto2"
        Me.lblPorcentajeImpuesto2.Size = New System.Drawing.Size(20, 14)
        Me.lblPorcentajeImpuesto2.TabIndex = 712
        Me.lblPorcentajeImpuesto2.Text = " %"
        '
        'txtnombre
        '
        Me.txtnombre.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtnombre.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtnombre.Location = New System.Drawing.Point(105, 42)
        Me.txtnombre.MaxLength = 100
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.Size = New System.Drawing.Size(345, 15)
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
        Me.Label2.Text = "Nombre : "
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
        Me.lblCodigo.Text = "Cod. Prod."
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
        Me.LblInfo_Zoom4.Text = "Ctrl + Shift + L : Terminar y Seleccionar"
        Me.LblInfo_Zoom4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom4.Visible = False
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
        Me.LblInfo_Zoom2.Text = "INSERT / PAG UP : Pantalla Completa"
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
        Me.lblInfo_bandera.Text = "Pasados 2 seg. piulsar F4 para selecc. de idioma"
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
        Me.LblInfo_Zoom1.Text = "INICIO : Maximizar campo en edicion"
        Me.LblInfo_Zoom1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom1.Visible = False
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
        Me.LblInfo_Zoom3.Text = "FIN / PAG DOWN : Zoom al contenido"
        Me.LblInfo_Zoom3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom3.Visible = False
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
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(7, 153)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(289, 18)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "Codigos de Barra Antiguos"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label25.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(406, 119)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 14)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "Cod. Barras"
        '
        'txtNuevoCodigo
        '
        Me.txtNuevoCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNuevoCodigo.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold)
        Me.txtNuevoCodigo.Location = New System.Drawing.Point(110, 110)
        Me.txtNuevoCodigo.MaxLength = 18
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
        Me.Label23.Location = New System.Drawing.Point(107, 93)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(209, 14)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Preparado para recibir el codigo..."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(3, 446)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 14)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Codigos de Barra Antiguos"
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
        Me.cmdCancelarCod.Location = New System.Drawing.Point(4, 463)
        Me.cmdCancelarCod.Name = "cmdCancelarCod"
        Me.cmdCancelarCod.Size = New System.Drawing.Size(546, 81)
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Codigos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grid_Codigos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Codigos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codbarras, Me.fechacodbarras})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Codigos.DefaultCellStyle = DataGridViewCellStyle12
        Me.grid_Codigos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Codigos.Location = New System.Drawing.Point(4, 153)
        Me.grid_Codigos.Name = "grid_Codigos"
        Me.grid_Codigos.ReadOnly = True
        Me.grid_Codigos.RowHeadersVisible = False
        Me.grid_Codigos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Codigos.Size = New System.Drawing.Size(546, 290)
        Me.grid_Codigos.TabIndex = 26
        '
        'codbarras
        '
        Me.codbarras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codbarras.DataPropertyName = "codigo"
        Me.codbarras.HeaderText = "Cod. Barras"
        Me.codbarras.Name = "codbarras"
        Me.codbarras.ReadOnly = True
        '
        'fechacodbarras
        '
        Me.fechacodbarras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.fechacodbarras.DataPropertyName = "fecha"
        Me.fechacodbarras.HeaderText = "Fecha"
        Me.fechacodbarras.Name = "fechacodbarras"
        Me.fechacodbarras.ReadOnly = True
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(3, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(547, 29)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Productos"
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
        Me.lbIdiomas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.ItemHeight = 16
        Me.lbIdiomas.Items.AddRange(New Object() {"Aleman", "Español", "Euskera", "Frances", "Gallego", "Ingles", "Italiano"})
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
        'cmdRecuperar
        '
        Me.cmdRecuperar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdRecuperar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRecuperar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'fr_NuevoCodigo_2
        '
        Me.fr_NuevoCodigo_2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label4)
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
        Me.fr_NuevoCodigo_2.Size = New System.Drawing.Size(554, 545)
        Me.fr_NuevoCodigo_2.TabIndex = 722
        '
        'lblTituloTextil
        '
        Me.lblTituloTextil.AutoSize = True
        Me.lblTituloTextil.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTituloTextil.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTituloTextil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTituloTextil.Location = New System.Drawing.Point(401, 20)
        Me.lblTituloTextil.Name = "lblTituloTextil"
        Me.lblTituloTextil.Size = New System.Drawing.Size(376, 29)
        Me.lblTituloTextil.TabIndex = 31
        Me.lblTituloTextil.Text = "Tenga en cuenta que este Producto es Libro"
        Me.lblTituloTextil.Visible = False
        '
        'fr_NuevoCodigo
        '
        Me.fr_NuevoCodigo.Controls.Add(Me.fr_NuevoCodigo_2)
        Me.fr_NuevoCodigo.Location = New System.Drawing.Point(796, 51)
        Me.fr_NuevoCodigo.Margin = New System.Windows.Forms.Padding(10)
        Me.fr_NuevoCodigo.Name = "fr_NuevoCodigo"
        Me.fr_NuevoCodigo.Padding = New System.Windows.Forms.Padding(2)
        Me.fr_NuevoCodigo.Size = New System.Drawing.Size(558, 549)
        Me.fr_NuevoCodigo.TabIndex = 29
        Me.fr_NuevoCodigo.Visible = False
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.lblTituloTextil)
        Me.fr_cabecera.Controls.Add(Me.fr_NuevoCodigo)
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
        Me.fr_cabecera.TabIndex = 2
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
        Me.fm_boton.Controls.Add(Me.lblInfoEliminando)
        Me.fm_boton.Controls.Add(Me.lblInfoModificando)
        Me.fm_boton.Controls.Add(Me.lblInfoAlta)
        Me.fm_boton.Controls.Add(Me.cmdCancelar)
        Me.fm_boton.Controls.Add(Me.cmdAceptar)
        Me.fm_boton.Controls.Add(Me.lblMensajeEliminar)
        Me.fm_boton.Location = New System.Drawing.Point(115, 41)
        Me.fm_boton.Name = "fm_boton"
        Me.fm_boton.Size = New System.Drawing.Size(897, 98)
        Me.fm_boton.TabIndex = 15
        Me.fm_boton.Visible = False
        '
        'lblInfoEliminando
        '
        Me.lblInfoEliminando.AutoSize = True
        Me.lblInfoEliminando.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblInfoEliminando.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoEliminando.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfoEliminando.Location = New System.Drawing.Point(242, 35)
        Me.lblInfoEliminando.Name = "lblInfoEliminando"
        Me.lblInfoEliminando.Size = New System.Drawing.Size(396, 29)
        Me.lblInfoEliminando.TabIndex = 34
        Me.lblInfoEliminando.Text = "Pulse aceptar para eliminar el registro"
        Me.lblInfoEliminando.Visible = False
        '
        'lblInfoModificando
        '
        Me.lblInfoModificando.AutoSize = True
        Me.lblInfoModificando.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblInfoModificando.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoModificando.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfoModificando.Location = New System.Drawing.Point(225, 13)
        Me.lblInfoModificando.Name = "lblInfoModificando"
        Me.lblInfoModificando.Size = New System.Drawing.Size(412, 29)
        Me.lblInfoModificando.TabIndex = 33
        Me.lblInfoModificando.Text = "Modificando los datos del producto"
        Me.lblInfoModificando.Visible = False
        '
        'lblInfoAlta
        '
        Me.lblInfoAlta.AutoSize = True
        Me.lblInfoAlta.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblInfoAlta.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoAlta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfoAlta.Location = New System.Drawing.Point(30, 37)
        Me.lblInfoAlta.Name = "lblInfoAlta"
        Me.lblInfoAlta.Size = New System.Drawing.Size(446, 29)
        Me.lblInfoAlta.TabIndex = 32
        Me.lblInfoAlta.Text = "Nuevo Producto. Introduzca Codigo y Nombre"
        Me.lblInfoAlta.Visible = False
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
        Me.lblMensajeEliminar.Text = "Pulse aceptar para eliminar el Producto actual"
        Me.lblMensajeEliminar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMensajeEliminar.Visible = False
        '
        'cmdNuevoCodigo
        '
        Me.cmdNuevoCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdNuevoCodigo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevoCodigo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevoCodigo.Image = CType(resources.GetObject("cmdNuevoCodigo.Image"), System.Drawing.Image)
        Me.cmdNuevoCodigo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevoCodigo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdNuevoCodigo.Location = New System.Drawing.Point(409, 10)
        Me.cmdNuevoCodigo.Name = "cmdNuevoCodigo"
        Me.cmdNuevoCodigo.Size = New System.Drawing.Size(195, 81)
        Me.cmdNuevoCodigo.TabIndex = 14
        Me.cmdNuevoCodigo.Text = "Asignar Nuevo Codigo"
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
        'cmdBuscar
        '
        Me.cmdBuscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.cmdNuevo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'cmdQuitarImagen
        '
        Me.cmdQuitarImagen.BackColor = System.Drawing.Color.White
        Me.cmdQuitarImagen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQuitarImagen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuitarImagen.Location = New System.Drawing.Point(121, 94)
        Me.cmdQuitarImagen.Name = "cmdQuitarImagen"
        Me.cmdQuitarImagen.Size = New System.Drawing.Size(85, 23)
        Me.cmdQuitarImagen.TabIndex = 4
        Me.cmdQuitarImagen.Text = "Quitar Imagen"
        Me.cmdQuitarImagen.UseVisualStyleBackColor = False
        '
        'frm_ProductoLibro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_ProductoLibro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Producto"
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHijo.ResumeLayout(False)
        Me.frHijo.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grid_Productos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_Codigos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.fr_NuevoCodigo_2.ResumeLayout(False)
        Me.fr_NuevoCodigo_2.PerformLayout()
        Me.fr_NuevoCodigo.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.fr_botones.ResumeLayout(False)
        Me.fm_boton.ResumeLayout(False)
        Me.fm_boton.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

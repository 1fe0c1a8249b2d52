Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.cmdmodificar = New System.Windows.Forms.Button()
        Me.cmdeliminar = New System.Windows.Forms.Button()
        Me.cmdBuscar = New System.Windows.Forms.Button()
        Me.cmdnuevo = New System.Windows.Forms.Button()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.bt_aceptar = New System.Windows.Forms.Button()
        Me.bt_cancelar = New System.Windows.Forms.Button()
        Me.SeparacionSuperior = New System.Windows.Forms.Panel()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lb_codigoproducto = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCodFamAnterior = New System.Windows.Forms.Label()
        Me.fr_VerProductos = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.grid_productosventas = New System.Windows.Forms.DataGridView()
        Me.grid_ingredientes = New System.Windows.Forms.DataGridView()
        Me.lb_textobuscar = New System.Windows.Forms.Label()
        Me.lblNroElementos = New System.Windows.Forms.Label()
        Me.txt_buscanombre = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.bt_ver_ingredientes = New System.Windows.Forms.Button()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.bt_ver_venta = New System.Windows.Forms.Button()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.cb_unidadesdemedia = New System.Windows.Forms.ComboBox()
        Me.PanelTeclado = New System.Windows.Forms.Panel()
        Me.bt_8 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.bt_9 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.bt_6 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.bt_5 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.bt_4 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.bt_2 = New System.Windows.Forms.Button()
        Me.bt_3 = New System.Windows.Forms.Button()
        Me.bt_7 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.bt_0 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.bt_ce = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.bt_1 = New System.Windows.Forms.Button()
        Me.Check_mostrarcaja = New System.Windows.Forms.CheckBox()
        Me.lblProveedor = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lb_coste = New System.Windows.Forms.Label()
        Me.txt_coste = New System.Windows.Forms.TextBox()
        Me.Lb_impuesto = New System.Windows.Forms.Label()
        Me.txt_impuesto = New System.Windows.Forms.TextBox()
        Me.lb_pvp = New System.Windows.Forms.Label()
        Me.txt_precioventa = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lb_unidades = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txt_stockactual = New System.Windows.Forms.TextBox()
        Me.lb_stock = New System.Windows.Forms.Label()
        Me.txt_stockminimo = New System.Windows.Forms.TextBox()
        Me.lb_stockminimo = New System.Windows.Forms.Label()
        Me.lb_nombrefamilias = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txt_posicionpantalla = New System.Windows.Forms.TextBox()
        Me.lb_posicionpantalla = New System.Windows.Forms.Label()
        Me.txt_descripcion = New System.Windows.Forms.TextBox()
        Me.lb_descripcionnumerica = New System.Windows.Forms.Label()
        Me.PanelTactil_familias = New PanelTactil2017.PanelTactil()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.List_zonas = New System.Windows.Forms.ComboBox()
        Me.Lbzona = New System.Windows.Forms.Label()
        Me.rd_barra = New System.Windows.Forms.CheckBox()
        Me.rd_cocina = New System.Windows.Forms.CheckBox()
        Me.lb_proveedor = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rd_ambos = New System.Windows.Forms.RadioButton()
        Me.rd_ingredientes = New System.Windows.Forms.RadioButton()
        Me.rd_venta = New System.Windows.Forms.RadioButton()
        Me.lb_nombre = New System.Windows.Forms.Label()
        Me.lblCodFamilia = New System.Windows.Forms.Label()
        Me.txt_nombre = New System.Windows.Forms.TextBox()
        Me.lb_codigobarra = New System.Windows.Forms.Label()
        Me.txt_codigobarras = New System.Windows.Forms.TextBox()
        Me.Bt_color = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pic_imagen = New System.Windows.Forms.PictureBox()
        Me.lb_insertarimagen = New System.Windows.Forms.Label()
        Me.lb_color = New System.Windows.Forms.Label()
        Me.PanelTactil_Proveedores = New PanelTactil2017.PanelTactil()
        Me.panelCR = New System.Windows.Forms.GroupBox()
        Me.cmbCodImpCR = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbTipoProdCR = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdQuitarImagen = New System.Windows.Forms.Button()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.tmrResalto = New System.Windows.Forms.Timer(Me.components)
        Me.cmbCodTarifaImpuesto = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCodCabys = New System.Windows.Forms.TextBox()
        Me.PanelFondo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SeparacionSuperior.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.fr_VerProductos.SuspendLayout()
        CType(Me.grid_productosventas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_ingredientes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTeclado.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pic_imagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelCR.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.Panel2)
        Me.PanelFondo.Controls.Add(Me.SeparacionSuperior)
        Me.PanelFondo.Controls.Add(Me.Panel1)
        Me.PanelFondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1008, 729)
        Me.PanelFondo.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BotonAyuda1)
        Me.Panel2.Controls.Add(Me.cmdmodificar)
        Me.Panel2.Controls.Add(Me.cmdeliminar)
        Me.Panel2.Controls.Add(Me.cmdBuscar)
        Me.Panel2.Controls.Add(Me.cmdnuevo)
        Me.Panel2.Controls.Add(Me.bt_salir)
        Me.Panel2.Controls.Add(Me.bt_aceptar)
        Me.Panel2.Controls.Add(Me.bt_cancelar)
        Me.Panel2.Location = New System.Drawing.Point(0, 668)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1020, 62)
        Me.Panel2.TabIndex = 384
        '
        'BotonAyuda1
        '
        Me.BotonAyuda1.Location = New System.Drawing.Point(5, 2)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Size = New System.Drawing.Size(101, 57)
        Me.BotonAyuda1.TabIndex = 243
        Me.BotonAyuda1.WebAyuda = "8_HIPERMENU.htm#M09.Menus"
        '
        'cmdmodificar
        '
        Me.cmdmodificar.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdmodificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdmodificar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdmodificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdmodificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdmodificar.ForeColor = System.Drawing.Color.Black
        Me.cmdmodificar.Image = CType(resources.GetObject("cmdmodificar.Image"), System.Drawing.Image)
        Me.cmdmodificar.Location = New System.Drawing.Point(462, 2)
        Me.cmdmodificar.Name = "cmdmodificar"
        Me.cmdmodificar.Size = New System.Drawing.Size(180, 57)
        Me.cmdmodificar.TabIndex = 239
        Me.cmdmodificar.Text = "Nuevo Producto"
        Me.cmdmodificar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdmodificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdmodificar.UseVisualStyleBackColor = False
        '
        'cmdeliminar
        '
        Me.cmdeliminar.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdeliminar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdeliminar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdeliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdeliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdeliminar.ForeColor = System.Drawing.Color.Black
        Me.cmdeliminar.Image = CType(resources.GetObject("cmdeliminar.Image"), System.Drawing.Image)
        Me.cmdeliminar.Location = New System.Drawing.Point(641, 2)
        Me.cmdeliminar.Name = "cmdeliminar"
        Me.cmdeliminar.Size = New System.Drawing.Size(180, 57)
        Me.cmdeliminar.TabIndex = 240
        Me.cmdeliminar.Text = "Eliminar Producto"
        Me.cmdeliminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdeliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdeliminar.UseVisualStyleBackColor = False
        '
        'cmdBuscar
        '
        Me.cmdBuscar.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdBuscar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdBuscar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscar.ForeColor = System.Drawing.Color.Black
        Me.cmdBuscar.Image = CType(resources.GetObject("cmdBuscar.Image"), System.Drawing.Image)
        Me.cmdBuscar.Location = New System.Drawing.Point(105, 2)
        Me.cmdBuscar.Name = "cmdBuscar"
        Me.cmdBuscar.Size = New System.Drawing.Size(180, 57)
        Me.cmdBuscar.TabIndex = 242
        Me.cmdBuscar.Text = "Buscar"
        Me.cmdBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBuscar.UseVisualStyleBackColor = False
        '
        'cmdnuevo
        '
        Me.cmdnuevo.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdnuevo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdnuevo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdnuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdnuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdnuevo.ForeColor = System.Drawing.Color.Black
        Me.cmdnuevo.Image = CType(resources.GetObject("cmdnuevo.Image"), System.Drawing.Image)
        Me.cmdnuevo.Location = New System.Drawing.Point(283, 2)
        Me.cmdnuevo.Name = "cmdnuevo"
        Me.cmdnuevo.Size = New System.Drawing.Size(180, 57)
        Me.cmdnuevo.TabIndex = 238
        Me.cmdnuevo.Text = "Nuevo Producto"
        Me.cmdnuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdnuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdnuevo.UseVisualStyleBackColor = False
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.Location = New System.Drawing.Point(821, 2)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(180, 57)
        Me.bt_salir.TabIndex = 235
        Me.bt_salir.Text = "Aceptar"
        Me.bt_salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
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
        Me.bt_aceptar.Location = New System.Drawing.Point(278, 13)
        Me.bt_aceptar.Name = "bt_aceptar"
        Me.bt_aceptar.Size = New System.Drawing.Size(205, 57)
        Me.bt_aceptar.TabIndex = 236
        Me.bt_aceptar.Text = "Aceptar Producto"
        Me.bt_aceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_aceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_aceptar.UseVisualStyleBackColor = False
        Me.bt_aceptar.Visible = False
        '
        'bt_cancelar
        '
        Me.bt_cancelar.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cancelar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cancelar.ForeColor = System.Drawing.Color.Black
        Me.bt_cancelar.Image = CType(resources.GetObject("bt_cancelar.Image"), System.Drawing.Image)
        Me.bt_cancelar.Location = New System.Drawing.Point(70, 2)
        Me.bt_cancelar.Name = "bt_cancelar"
        Me.bt_cancelar.Size = New System.Drawing.Size(205, 57)
        Me.bt_cancelar.TabIndex = 237
        Me.bt_cancelar.Text = "Cancelar Producto"
        Me.bt_cancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_cancelar.UseVisualStyleBackColor = False
        Me.bt_cancelar.Visible = False
        '
        'SeparacionSuperior
        '
        Me.SeparacionSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionSuperior.Controls.Add(Me.LineaHorizontal1)
        Me.SeparacionSuperior.Controls.Add(Me.Label2)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox1)
        Me.SeparacionSuperior.Controls.Add(Me.lb_codigoproducto)
        Me.SeparacionSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Size = New System.Drawing.Size(1026, 34)
        Me.SeparacionSuperior.TabIndex = 0
        '
        'LineaHorizontal1
        '
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 32)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 383
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(5, 2)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(268, 29)
        Me.Label2.TabIndex = 91
        Me.Label2.Tag = ""
        Me.Label2.Text = "Productos en Servicios"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(1046, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 18)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'lb_codigoproducto
        '
        Me.lb_codigoproducto.AutoSize = True
        Me.lb_codigoproducto.BackColor = System.Drawing.Color.Transparent
        Me.lb_codigoproducto.Location = New System.Drawing.Point(24, 9)
        Me.lb_codigoproducto.Name = "lb_codigoproducto"
        Me.lb_codigoproducto.Size = New System.Drawing.Size(82, 13)
        Me.lb_codigoproducto.TabIndex = 218
        Me.lb_codigoproducto.Text = "lb_codigoproducto"
        Me.lb_codigoproducto.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblCodFamAnterior)
        Me.Panel1.Controls.Add(Me.fr_VerProductos)
        Me.Panel1.Controls.Add(Me.PictureBox7)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox13)
        Me.Panel1.Controls.Add(Me.bt_ver_ingredientes)
        Me.Panel1.Controls.Add(Me.PictureBox12)
        Me.Panel1.Controls.Add(Me.bt_ver_venta)
        Me.Panel1.Controls.Add(Me.PictureBox10)
        Me.Panel1.Controls.Add(Me.PictureBox9)
        Me.Panel1.Controls.Add(Me.PictureBox8)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.cb_unidadesdemedia)
        Me.Panel1.Controls.Add(Me.PanelTeclado)
        Me.Panel1.Controls.Add(Me.Check_mostrarcaja)
        Me.Panel1.Controls.Add(Me.lblProveedor)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.lb_unidades)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.lb_nombrefamilias)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.PanelTactil_familias)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.lb_proveedor)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.lb_nombre)
        Me.Panel1.Controls.Add(Me.lblCodFamilia)
        Me.Panel1.Controls.Add(Me.txt_nombre)
        Me.Panel1.Controls.Add(Me.lb_codigobarra)
        Me.Panel1.Controls.Add(Me.txt_codigobarras)
        Me.Panel1.Controls.Add(Me.Bt_color)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.pic_imagen)
        Me.Panel1.Controls.Add(Me.lb_insertarimagen)
        Me.Panel1.Controls.Add(Me.lb_color)
        Me.Panel1.Controls.Add(Me.PanelTactil_Proveedores)
        Me.Panel1.Controls.Add(Me.panelCR)
        Me.Panel1.Controls.Add(Me.cmdQuitarImagen)
        Me.Panel1.Location = New System.Drawing.Point(0, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1018, 636)
        Me.Panel1.TabIndex = 241
        '
        'lblCodFamAnterior
        '
        Me.lblCodFamAnterior.AutoSize = True
        Me.lblCodFamAnterior.Location = New System.Drawing.Point(500, 259)
        Me.lblCodFamAnterior.Name = "lblCodFamAnterior"
        Me.lblCodFamAnterior.Size = New System.Drawing.Size(72, 13)
        Me.lblCodFamAnterior.TabIndex = 376
        Me.lblCodFamAnterior.Tag = "0"
        Me.lblCodFamAnterior.Text = "cod_familia"
        Me.lblCodFamAnterior.Visible = False
        '
        'fr_VerProductos
        '
        Me.fr_VerProductos.Controls.Add(Me.Button1)
        Me.fr_VerProductos.Controls.Add(Me.grid_productosventas)
        Me.fr_VerProductos.Controls.Add(Me.grid_ingredientes)
        Me.fr_VerProductos.Controls.Add(Me.lb_textobuscar)
        Me.fr_VerProductos.Controls.Add(Me.lblNroElementos)
        Me.fr_VerProductos.Controls.Add(Me.txt_buscanombre)
        Me.fr_VerProductos.Controls.Add(Me.Label6)
        Me.fr_VerProductos.Location = New System.Drawing.Point(842, -8)
        Me.fr_VerProductos.Name = "fr_VerProductos"
        Me.fr_VerProductos.Size = New System.Drawing.Size(448, 396)
        Me.fr_VerProductos.TabIndex = 362
        Me.fr_VerProductos.Visible = False
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(0, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(447, 39)
        Me.Button1.TabIndex = 236
        Me.Button1.Text = "Cerrar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'grid_productosventas
        '
        Me.grid_productosventas.AllowUserToAddRows = False
        Me.grid_productosventas.AllowUserToDeleteRows = False
        Me.grid_productosventas.AllowUserToResizeColumns = False
        Me.grid_productosventas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.grid_productosventas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_productosventas.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grid_productosventas.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_productosventas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_productosventas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_productosventas.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_productosventas.EnableHeadersVisualStyles = False
        Me.grid_productosventas.GridColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.grid_productosventas.Location = New System.Drawing.Point(2, 40)
        Me.grid_productosventas.MultiSelect = False
        Me.grid_productosventas.Name = "grid_productosventas"
        Me.grid_productosventas.ReadOnly = True
        Me.grid_productosventas.RowHeadersVisible = False
        Me.grid_productosventas.RowHeadersWidth = 200
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_productosventas.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_productosventas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_productosventas.Size = New System.Drawing.Size(446, 328)
        Me.grid_productosventas.TabIndex = 191
        Me.grid_productosventas.Tag = ""
        '
        'grid_ingredientes
        '
        Me.grid_ingredientes.AllowUserToAddRows = False
        Me.grid_ingredientes.AllowUserToDeleteRows = False
        Me.grid_ingredientes.AllowUserToResizeColumns = False
        Me.grid_ingredientes.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_ingredientes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grid_ingredientes.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grid_ingredientes.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_ingredientes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grid_ingredientes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_ingredientes.DefaultCellStyle = DataGridViewCellStyle7
        Me.grid_ingredientes.EnableHeadersVisualStyles = False
        Me.grid_ingredientes.GridColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.grid_ingredientes.Location = New System.Drawing.Point(98, 30)
        Me.grid_ingredientes.MultiSelect = False
        Me.grid_ingredientes.Name = "grid_ingredientes"
        Me.grid_ingredientes.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_ingredientes.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grid_ingredientes.RowHeadersVisible = False
        Me.grid_ingredientes.RowHeadersWidth = 200
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_ingredientes.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grid_ingredientes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_ingredientes.Size = New System.Drawing.Size(441, 251)
        Me.grid_ingredientes.TabIndex = 193
        Me.grid_ingredientes.Tag = ""
        '
        'lb_textobuscar
        '
        Me.lb_textobuscar.AutoSize = True
        Me.lb_textobuscar.BackColor = System.Drawing.Color.Transparent
        Me.lb_textobuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_textobuscar.Image = CType(resources.GetObject("lb_textobuscar.Image"), System.Drawing.Image)
        Me.lb_textobuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lb_textobuscar.Location = New System.Drawing.Point(7, 373)
        Me.lb_textobuscar.Name = "lb_textobuscar"
        Me.lb_textobuscar.Size = New System.Drawing.Size(145, 16)
        Me.lb_textobuscar.TabIndex = 219
        Me.lb_textobuscar.Text = "Arrastar para buscar"
        '
        'lblNroElementos
        '
        Me.lblNroElementos.BackColor = System.Drawing.Color.Transparent
        Me.lblNroElementos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroElementos.ForeColor = System.Drawing.Color.Black
        Me.lblNroElementos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNroElementos.Location = New System.Drawing.Point(412, 373)
        Me.lblNroElementos.Name = "lblNroElementos"
        Me.lblNroElementos.Size = New System.Drawing.Size(34, 17)
        Me.lblNroElementos.TabIndex = 236
        Me.lblNroElementos.Text = "0"
        '
        'txt_buscanombre
        '
        Me.txt_buscanombre.Location = New System.Drawing.Point(157, 373)
        Me.txt_buscanombre.Name = "txt_buscanombre"
        Me.txt_buscanombre.Size = New System.Drawing.Size(205, 20)
        Me.txt_buscanombre.TabIndex = 220
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(377, 373)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 17)
        Me.Label6.TabIndex = 235
        Me.Label6.Text = "n:"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.InitialImage = CType(resources.GetObject("PictureBox7.InitialImage"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(8, 83)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 368
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Tag = ""
        Me.PictureBox7.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(15, 426)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 19)
        Me.Label1.TabIndex = 375
        Me.Label1.Text = "Ingredientes y Sabores"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.InitialImage = CType(resources.GetObject("PictureBox13.InitialImage"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(838, 306)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox13.TabIndex = 374
        Me.PictureBox13.TabStop = False
        Me.PictureBox13.Tag = ""
        Me.PictureBox13.Visible = False
        '
        'bt_ver_ingredientes
        '
        Me.bt_ver_ingredientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ver_ingredientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_ver_ingredientes.Location = New System.Drawing.Point(783, 9)
        Me.bt_ver_ingredientes.Name = "bt_ver_ingredientes"
        Me.bt_ver_ingredientes.Size = New System.Drawing.Size(209, 42)
        Me.bt_ver_ingredientes.TabIndex = 233
        Me.bt_ver_ingredientes.Text = "G. Sabores"
        Me.bt_ver_ingredientes.UseVisualStyleBackColor = True
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.InitialImage = CType(resources.GetObject("PictureBox12.InitialImage"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(702, 261)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 373
        Me.PictureBox12.TabStop = False
        Me.PictureBox12.Tag = ""
        Me.PictureBox12.Visible = False
        '
        'bt_ver_venta
        '
        Me.bt_ver_venta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ver_venta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_ver_venta.ForeColor = System.Drawing.Color.Black
        Me.bt_ver_venta.Location = New System.Drawing.Point(567, 9)
        Me.bt_ver_venta.Name = "bt_ver_venta"
        Me.bt_ver_venta.Size = New System.Drawing.Size(209, 42)
        Me.bt_ver_venta.TabIndex = 232
        Me.bt_ver_venta.Text = "G. Ingredientes"
        Me.bt_ver_venta.UseVisualStyleBackColor = True
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.InitialImage = CType(resources.GetObject("PictureBox10.InitialImage"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(552, 197)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 371
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Tag = ""
        Me.PictureBox10.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.InitialImage = CType(resources.GetObject("PictureBox9.InitialImage"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(552, 148)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 370
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Tag = ""
        Me.PictureBox9.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.InitialImage = CType(resources.GetObject("PictureBox8.InitialImage"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(550, 106)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 369
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Tag = ""
        Me.PictureBox8.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.InitialImage = CType(resources.GetObject("PictureBox6.InitialImage"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(550, 57)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 367
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Tag = ""
        Me.PictureBox6.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.InitialImage = CType(resources.GetObject("PictureBox5.InitialImage"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(8, 258)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 366
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Tag = ""
        Me.PictureBox5.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.InitialImage = CType(resources.GetObject("PictureBox3.InitialImage"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(8, 139)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 365
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = ""
        Me.PictureBox3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 54)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 364
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = ""
        Me.PictureBox2.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.InitialImage = CType(resources.GetObject("PictureBox4.InitialImage"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(339, 56)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 363
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Tag = ""
        Me.PictureBox4.Visible = False
        '
        'cb_unidadesdemedia
        '
        Me.cb_unidadesdemedia.FormattingEnabled = True
        Me.cb_unidadesdemedia.ItemHeight = 13
        Me.cb_unidadesdemedia.Items.AddRange(New Object() {"Kg", "Lt", "Ud"})
        Me.cb_unidadesdemedia.Location = New System.Drawing.Point(592, 311)
        Me.cb_unidadesdemedia.Name = "cb_unidadesdemedia"
        Me.cb_unidadesdemedia.Size = New System.Drawing.Size(114, 21)
        Me.cb_unidadesdemedia.TabIndex = 14
        '
        'PanelTeclado
        '
        Me.PanelTeclado.Controls.Add(Me.bt_8)
        Me.PanelTeclado.Controls.Add(Me.Button24)
        Me.PanelTeclado.Controls.Add(Me.bt_9)
        Me.PanelTeclado.Controls.Add(Me.Button25)
        Me.PanelTeclado.Controls.Add(Me.bt_6)
        Me.PanelTeclado.Controls.Add(Me.Button26)
        Me.PanelTeclado.Controls.Add(Me.bt_5)
        Me.PanelTeclado.Controls.Add(Me.Button27)
        Me.PanelTeclado.Controls.Add(Me.bt_4)
        Me.PanelTeclado.Controls.Add(Me.Button28)
        Me.PanelTeclado.Controls.Add(Me.bt_2)
        Me.PanelTeclado.Controls.Add(Me.bt_3)
        Me.PanelTeclado.Controls.Add(Me.bt_7)
        Me.PanelTeclado.Controls.Add(Me.Button32)
        Me.PanelTeclado.Controls.Add(Me.bt_0)
        Me.PanelTeclado.Controls.Add(Me.Button33)
        Me.PanelTeclado.Controls.Add(Me.bt_ce)
        Me.PanelTeclado.Controls.Add(Me.Button11)
        Me.PanelTeclado.Controls.Add(Me.Button13)
        Me.PanelTeclado.Controls.Add(Me.Button10)
        Me.PanelTeclado.Controls.Add(Me.Button14)
        Me.PanelTeclado.Controls.Add(Me.Button9)
        Me.PanelTeclado.Controls.Add(Me.Button15)
        Me.PanelTeclado.Controls.Add(Me.Button16)
        Me.PanelTeclado.Controls.Add(Me.Button17)
        Me.PanelTeclado.Controls.Add(Me.Button5)
        Me.PanelTeclado.Controls.Add(Me.Button2)
        Me.PanelTeclado.Controls.Add(Me.Button21)
        Me.PanelTeclado.Controls.Add(Me.Button22)
        Me.PanelTeclado.Controls.Add(Me.Button34)
        Me.PanelTeclado.Controls.Add(Me.Button35)
        Me.PanelTeclado.Controls.Add(Me.Button36)
        Me.PanelTeclado.Controls.Add(Me.Button23)
        Me.PanelTeclado.Controls.Add(Me.Button29)
        Me.PanelTeclado.Controls.Add(Me.Button30)
        Me.PanelTeclado.Controls.Add(Me.Button31)
        Me.PanelTeclado.Controls.Add(Me.Button12)
        Me.PanelTeclado.Controls.Add(Me.Button8)
        Me.PanelTeclado.Controls.Add(Me.Button7)
        Me.PanelTeclado.Controls.Add(Me.Button6)
        Me.PanelTeclado.Controls.Add(Me.Button18)
        Me.PanelTeclado.Controls.Add(Me.Button19)
        Me.PanelTeclado.Controls.Add(Me.Button20)
        Me.PanelTeclado.Controls.Add(Me.bt_1)
        Me.PanelTeclado.Location = New System.Drawing.Point(1, 454)
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.Size = New System.Drawing.Size(1003, 181)
        Me.PanelTeclado.TabIndex = 361
        '
        'bt_8
        '
        Me.bt_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_8.Image = CType(resources.GetObject("bt_8.Image"), System.Drawing.Image)
        Me.bt_8.Location = New System.Drawing.Point(822, 1)
        Me.bt_8.Name = "bt_8"
        Me.bt_8.Size = New System.Drawing.Size(60, 60)
        Me.bt_8.TabIndex = 263
        Me.bt_8.Tag = "8"
        Me.bt_8.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(203, 119)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(60, 60)
        Me.Button24.TabIndex = 305
        Me.Button24.Tag = "H"
        Me.Button24.Text = "H"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'bt_9
        '
        Me.bt_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_9.Image = CType(resources.GetObject("bt_9.Image"), System.Drawing.Image)
        Me.bt_9.Location = New System.Drawing.Point(881, 1)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.Size = New System.Drawing.Size(60, 60)
        Me.bt_9.TabIndex = 264
        Me.bt_9.Tag = "9"
        Me.bt_9.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(22, 1)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(60, 60)
        Me.Button25.TabIndex = 304
        Me.Button25.Tag = "S"
        Me.Button25.Text = "S"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'bt_6
        '
        Me.bt_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_6.Image = CType(resources.GetObject("bt_6.Image"), System.Drawing.Image)
        Me.bt_6.Location = New System.Drawing.Point(881, 60)
        Me.bt_6.Name = "bt_6"
        Me.bt_6.Size = New System.Drawing.Size(60, 60)
        Me.bt_6.TabIndex = 265
        Me.bt_6.Tag = "6"
        Me.bt_6.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(144, 119)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(60, 60)
        Me.Button26.TabIndex = 303
        Me.Button26.Tag = "G"
        Me.Button26.Text = "G"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'bt_5
        '
        Me.bt_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_5.Image = CType(resources.GetObject("bt_5.Image"), System.Drawing.Image)
        Me.bt_5.Location = New System.Drawing.Point(822, 60)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.Size = New System.Drawing.Size(60, 60)
        Me.bt_5.TabIndex = 266
        Me.bt_5.Tag = "5"
        Me.bt_5.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(85, 119)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(60, 60)
        Me.Button27.TabIndex = 302
        Me.Button27.Tag = "F"
        Me.Button27.Text = "F"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'bt_4
        '
        Me.bt_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_4.Image = CType(resources.GetObject("bt_4.Image"), System.Drawing.Image)
        Me.bt_4.Location = New System.Drawing.Point(763, 60)
        Me.bt_4.Name = "bt_4"
        Me.bt_4.Size = New System.Drawing.Size(60, 60)
        Me.bt_4.TabIndex = 267
        Me.bt_4.Tag = "4"
        Me.bt_4.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(27, 119)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(60, 60)
        Me.Button28.TabIndex = 301
        Me.Button28.Tag = "D"
        Me.Button28.Text = "D"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'bt_2
        '
        Me.bt_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_2.Image = CType(resources.GetObject("bt_2.Image"), System.Drawing.Image)
        Me.bt_2.Location = New System.Drawing.Point(822, 119)
        Me.bt_2.Name = "bt_2"
        Me.bt_2.Size = New System.Drawing.Size(60, 60)
        Me.bt_2.TabIndex = 269
        Me.bt_2.Tag = "2"
        Me.bt_2.UseVisualStyleBackColor = True
        '
        'bt_3
        '
        Me.bt_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_3.Image = CType(resources.GetObject("bt_3.Image"), System.Drawing.Image)
        Me.bt_3.Location = New System.Drawing.Point(881, 119)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.Size = New System.Drawing.Size(60, 60)
        Me.bt_3.TabIndex = 270
        Me.bt_3.Tag = "3"
        Me.bt_3.UseVisualStyleBackColor = True
        '
        'bt_7
        '
        Me.bt_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_7.Image = CType(resources.GetObject("bt_7.Image"), System.Drawing.Image)
        Me.bt_7.Location = New System.Drawing.Point(763, 1)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.Size = New System.Drawing.Size(60, 60)
        Me.bt_7.TabIndex = 271
        Me.bt_7.Tag = "7"
        Me.bt_7.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(140, 1)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(60, 60)
        Me.Button32.TabIndex = 297
        Me.Button32.Tag = "Z"
        Me.Button32.Text = "Z"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'bt_0
        '
        Me.bt_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_0.Image = CType(resources.GetObject("bt_0.Image"), System.Drawing.Image)
        Me.bt_0.Location = New System.Drawing.Point(940, 1)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.Size = New System.Drawing.Size(60, 119)
        Me.bt_0.TabIndex = 272
        Me.bt_0.Tag = "0"
        Me.bt_0.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(81, 1)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(60, 60)
        Me.Button33.TabIndex = 296
        Me.Button33.Tag = "X"
        Me.Button33.Text = "X"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'bt_ce
        '
        Me.bt_ce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ce.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_ce.Location = New System.Drawing.Point(940, 119)
        Me.bt_ce.Name = "bt_ce"
        Me.bt_ce.Size = New System.Drawing.Size(60, 60)
        Me.bt_ce.TabIndex = 273
        Me.bt_ce.Tag = "CE"
        Me.bt_ce.Text = "CE"
        Me.bt_ce.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(435, 1)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 60)
        Me.Button11.TabIndex = 274
        Me.Button11.Tag = "M"
        Me.Button11.Text = "M"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(439, 119)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(132, 60)
        Me.Button13.TabIndex = 294
        Me.Button13.Tag = "B"
        Me.Button13.Text = "B"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(494, 1)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(60, 60)
        Me.Button10.TabIndex = 275
        Me.Button10.Tag = "N"
        Me.Button10.Text = "N"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(199, 1)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(60, 60)
        Me.Button14.TabIndex = 293
        Me.Button14.Tag = "V"
        Me.Button14.Text = "V"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(612, 1)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(141, 60)
        Me.Button9.TabIndex = 276
        Me.Button9.Tag = "Ñ"
        Me.Button9.Text = "Ñ"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(380, 119)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(60, 60)
        Me.Button15.TabIndex = 292
        Me.Button15.Tag = "C"
        Me.Button15.Text = "C"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(321, 119)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(60, 60)
        Me.Button16.TabIndex = 291
        Me.Button16.Tag = "X"
        Me.Button16.Text = "X"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(262, 119)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(60, 60)
        Me.Button17.TabIndex = 290
        Me.Button17.Tag = "Z"
        Me.Button17.Text = "Z"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(570, 119)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 60)
        Me.Button5.TabIndex = 280
        Me.Button5.Tag = "I"
        Me.Button5.Text = "I"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(629, 119)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 60)
        Me.Button2.TabIndex = 281
        Me.Button2.Tag = "O"
        Me.Button2.Text = "O"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(376, 1)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(60, 60)
        Me.Button21.TabIndex = 282
        Me.Button21.Tag = "L"
        Me.Button21.Text = "L"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(317, 1)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(60, 60)
        Me.Button22.TabIndex = 286
        Me.Button22.Tag = "C"
        Me.Button22.Text = "C"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.Location = New System.Drawing.Point(688, 60)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(65, 119)
        Me.Button34.TabIndex = 283
        Me.Button34.Tag = "P"
        Me.Button34.Text = "P"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(258, 1)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(60, 60)
        Me.Button35.TabIndex = 285
        Me.Button35.Tag = "A"
        Me.Button35.Text = "A"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button36.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(553, 1)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(60, 60)
        Me.Button36.TabIndex = 284
        Me.Button36.Tag = "U"
        Me.Button36.Text = "U"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(216, 60)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(60, 60)
        Me.Button23.TabIndex = 306
        Me.Button23.Tag = "J"
        Me.Button23.Text = "J"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(39, 60)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(60, 60)
        Me.Button29.TabIndex = 300
        Me.Button29.Tag = "A"
        Me.Button29.Text = "A"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(98, 60)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(60, 60)
        Me.Button30.TabIndex = 299
        Me.Button30.Tag = "Q"
        Me.Button30.Text = "Q"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(157, 60)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(60, 60)
        Me.Button31.TabIndex = 298
        Me.Button31.Tag = "W"
        Me.Button31.Text = "W"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(452, 60)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 60)
        Me.Button12.TabIndex = 295
        Me.Button12.Tag = "NB"
        Me.Button12.Text = "NB"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(570, 60)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 60)
        Me.Button8.TabIndex = 277
        Me.Button8.Tag = "MAS"
        Me.Button8.Text = "MAS"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(511, 60)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 60)
        Me.Button7.TabIndex = 278
        Me.Button7.Tag = "K"
        Me.Button7.Text = "K"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(629, 60)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 60)
        Me.Button6.TabIndex = 279
        Me.Button6.Tag = "Y"
        Me.Button6.Text = "Y"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(275, 60)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(60, 60)
        Me.Button18.TabIndex = 289
        Me.Button18.Tag = "B"
        Me.Button18.Text = "B"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(334, 60)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(60, 60)
        Me.Button19.TabIndex = 288
        Me.Button19.Tag = "R"
        Me.Button19.Text = "R"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(393, 60)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(60, 60)
        Me.Button20.TabIndex = 287
        Me.Button20.Tag = "T"
        Me.Button20.Text = "T"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'bt_1
        '
        Me.bt_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_1.Image = CType(resources.GetObject("bt_1.Image"), System.Drawing.Image)
        Me.bt_1.Location = New System.Drawing.Point(763, 119)
        Me.bt_1.Name = "bt_1"
        Me.bt_1.Size = New System.Drawing.Size(60, 60)
        Me.bt_1.TabIndex = 268
        Me.bt_1.Tag = "1"
        Me.bt_1.UseVisualStyleBackColor = True
        '
        'Check_mostrarcaja
        '
        Me.Check_mostrarcaja.AutoSize = True
        Me.Check_mostrarcaja.BackColor = System.Drawing.Color.Transparent
        Me.Check_mostrarcaja.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check_mostrarcaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_mostrarcaja.Location = New System.Drawing.Point(357, 54)
        Me.Check_mostrarcaja.Name = "Check_mostrarcaja"
        Me.Check_mostrarcaja.Size = New System.Drawing.Size(174, 22)
        Me.Check_mostrarcaja.TabIndex = 33
        Me.Check_mostrarcaja.Text = "Mostrar en la Caja"
        Me.Check_mostrarcaja.UseVisualStyleBackColor = False
        '
        'lblProveedor
        '
        Me.lblProveedor.AutoSize = True
        Me.lblProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProveedor.Location = New System.Drawing.Point(103, 137)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 18)
        Me.lblProveedor.TabIndex = 254
        Me.lblProveedor.Text = "Label8"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lb_coste)
        Me.GroupBox5.Controls.Add(Me.txt_coste)
        Me.GroupBox5.Controls.Add(Me.Lb_impuesto)
        Me.GroupBox5.Controls.Add(Me.txt_impuesto)
        Me.GroupBox5.Controls.Add(Me.lb_pvp)
        Me.GroupBox5.Controls.Add(Me.txt_precioventa)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 83)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(536, 45)
        Me.GroupBox5.TabIndex = 243
        Me.GroupBox5.TabStop = False
        '
        'lb_coste
        '
        Me.lb_coste.BackColor = System.Drawing.Color.Transparent
        Me.lb_coste.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_coste.ForeColor = System.Drawing.Color.Black
        Me.lb_coste.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_coste.Location = New System.Drawing.Point(6, 18)
        Me.lb_coste.Name = "lb_coste"
        Me.lb_coste.Size = New System.Drawing.Size(52, 15)
        Me.lb_coste.TabIndex = 72
        Me.lb_coste.Text = "Stock"
        Me.lb_coste.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_coste
        '
        Me.txt_coste.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_coste.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_coste.ForeColor = System.Drawing.Color.Black
        Me.txt_coste.Location = New System.Drawing.Point(60, 11)
        Me.txt_coste.Name = "txt_coste"
        Me.txt_coste.Size = New System.Drawing.Size(89, 30)
        Me.txt_coste.TabIndex = 3
        Me.txt_coste.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lb_impuesto
        '
        Me.Lb_impuesto.BackColor = System.Drawing.Color.Transparent
        Me.Lb_impuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_impuesto.ForeColor = System.Drawing.Color.Black
        Me.Lb_impuesto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lb_impuesto.Location = New System.Drawing.Point(155, 18)
        Me.Lb_impuesto.Name = "Lb_impuesto"
        Me.Lb_impuesto.Size = New System.Drawing.Size(82, 19)
        Me.Lb_impuesto.TabIndex = 198
        Me.Lb_impuesto.Text = "Impuestos"
        Me.Lb_impuesto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_impuesto
        '
        Me.txt_impuesto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_impuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_impuesto.ForeColor = System.Drawing.Color.Black
        Me.txt_impuesto.Location = New System.Drawing.Point(238, 11)
        Me.txt_impuesto.Name = "txt_impuesto"
        Me.txt_impuesto.Size = New System.Drawing.Size(55, 30)
        Me.txt_impuesto.TabIndex = 4
        Me.txt_impuesto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_pvp
        '
        Me.lb_pvp.BackColor = System.Drawing.Color.Transparent
        Me.lb_pvp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_pvp.ForeColor = System.Drawing.Color.Black
        Me.lb_pvp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_pvp.Location = New System.Drawing.Point(350, 12)
        Me.lb_pvp.Name = "lb_pvp"
        Me.lb_pvp.Size = New System.Drawing.Size(69, 27)
        Me.lb_pvp.TabIndex = 200
        Me.lb_pvp.Text = "P.V.P."
        Me.lb_pvp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_precioventa
        '
        Me.txt_precioventa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_precioventa.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_precioventa.ForeColor = System.Drawing.Color.Black
        Me.txt_precioventa.Location = New System.Drawing.Point(426, 10)
        Me.txt_precioventa.Name = "txt_precioventa"
        Me.txt_precioventa.Size = New System.Drawing.Size(96, 30)
        Me.txt_precioventa.TabIndex = 5
        Me.txt_precioventa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(292, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 24)
        Me.Label8.TabIndex = 201
        Me.Label8.Text = "="
        '
        'lb_unidades
        '
        Me.lb_unidades.BackColor = System.Drawing.Color.Transparent
        Me.lb_unidades.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_unidades.ForeColor = System.Drawing.Color.Black
        Me.lb_unidades.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_unidades.Location = New System.Drawing.Point(599, 277)
        Me.lb_unidades.Name = "lb_unidades"
        Me.lb_unidades.Size = New System.Drawing.Size(100, 31)
        Me.lb_unidades.TabIndex = 60
        Me.lb_unidades.Text = "Unidad de Medida"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txt_stockactual)
        Me.GroupBox4.Controls.Add(Me.lb_stock)
        Me.GroupBox4.Controls.Add(Me.txt_stockminimo)
        Me.GroupBox4.Controls.Add(Me.lb_stockminimo)
        Me.GroupBox4.Location = New System.Drawing.Point(567, 50)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(434, 45)
        Me.GroupBox4.TabIndex = 242
        Me.GroupBox4.TabStop = False
        '
        'txt_stockactual
        '
        Me.txt_stockactual.BackColor = System.Drawing.Color.White
        Me.txt_stockactual.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_stockactual.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_stockactual.ForeColor = System.Drawing.Color.Black
        Me.txt_stockactual.Location = New System.Drawing.Point(308, 9)
        Me.txt_stockactual.Name = "txt_stockactual"
        Me.txt_stockactual.Size = New System.Drawing.Size(80, 30)
        Me.txt_stockactual.TabIndex = 7
        Me.txt_stockactual.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_stock
        '
        Me.lb_stock.AutoSize = True
        Me.lb_stock.BackColor = System.Drawing.Color.Transparent
        Me.lb_stock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_stock.ForeColor = System.Drawing.Color.Black
        Me.lb_stock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_stock.Location = New System.Drawing.Point(217, 19)
        Me.lb_stock.Name = "lb_stock"
        Me.lb_stock.Size = New System.Drawing.Size(88, 14)
        Me.lb_stock.TabIndex = 70
        Me.lb_stock.Text = "Stock Actual"
        '
        'txt_stockminimo
        '
        Me.txt_stockminimo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_stockminimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_stockminimo.ForeColor = System.Drawing.Color.Black
        Me.txt_stockminimo.Location = New System.Drawing.Point(127, 10)
        Me.txt_stockminimo.Name = "txt_stockminimo"
        Me.txt_stockminimo.Size = New System.Drawing.Size(80, 30)
        Me.txt_stockminimo.TabIndex = 6
        Me.txt_stockminimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_stockminimo
        '
        Me.lb_stockminimo.AutoSize = True
        Me.lb_stockminimo.BackColor = System.Drawing.Color.Transparent
        Me.lb_stockminimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_stockminimo.ForeColor = System.Drawing.Color.Black
        Me.lb_stockminimo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_stockminimo.Location = New System.Drawing.Point(13, 17)
        Me.lb_stockminimo.Name = "lb_stockminimo"
        Me.lb_stockminimo.Size = New System.Drawing.Size(93, 14)
        Me.lb_stockminimo.TabIndex = 68
        Me.lb_stockminimo.Text = "Stock Minimo"
        '
        'lb_nombrefamilias
        '
        Me.lb_nombrefamilias.AutoSize = True
        Me.lb_nombrefamilias.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_nombrefamilias.Location = New System.Drawing.Point(184, 259)
        Me.lb_nombrefamilias.Name = "lb_nombrefamilias"
        Me.lb_nombrefamilias.Size = New System.Drawing.Size(66, 18)
        Me.lb_nombrefamilias.TabIndex = 251
        Me.lb_nombrefamilias.Text = "Label8"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt_posicionpantalla)
        Me.GroupBox3.Controls.Add(Me.lb_posicionpantalla)
        Me.GroupBox3.Controls.Add(Me.txt_descripcion)
        Me.GroupBox3.Controls.Add(Me.lb_descripcionnumerica)
        Me.GroupBox3.Location = New System.Drawing.Point(567, 97)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(433, 45)
        Me.GroupBox3.TabIndex = 241
        Me.GroupBox3.TabStop = False
        '
        'txt_posicionpantalla
        '
        Me.txt_posicionpantalla.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_posicionpantalla.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_posicionpantalla.ForeColor = System.Drawing.Color.Black
        Me.txt_posicionpantalla.Location = New System.Drawing.Point(307, 11)
        Me.txt_posicionpantalla.Name = "txt_posicionpantalla"
        Me.txt_posicionpantalla.Size = New System.Drawing.Size(80, 30)
        Me.txt_posicionpantalla.TabIndex = 9
        Me.txt_posicionpantalla.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_posicionpantalla
        '
        Me.lb_posicionpantalla.AutoSize = True
        Me.lb_posicionpantalla.BackColor = System.Drawing.Color.Transparent
        Me.lb_posicionpantalla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_posicionpantalla.ForeColor = System.Drawing.Color.Black
        Me.lb_posicionpantalla.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_posicionpantalla.Location = New System.Drawing.Point(218, 13)
        Me.lb_posicionpantalla.Name = "lb_posicionpantalla"
        Me.lb_posicionpantalla.Size = New System.Drawing.Size(83, 28)
        Me.lb_posicionpantalla.TabIndex = 208
        Me.lb_posicionpantalla.Text = "Posicion del Plano"
        '
        'txt_descripcion
        '
        Me.txt_descripcion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_descripcion.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_descripcion.ForeColor = System.Drawing.Color.Black
        Me.txt_descripcion.Location = New System.Drawing.Point(126, 9)
        Me.txt_descripcion.Name = "txt_descripcion"
        Me.txt_descripcion.Size = New System.Drawing.Size(80, 30)
        Me.txt_descripcion.TabIndex = 8
        Me.txt_descripcion.Text = "Libre..."
        Me.txt_descripcion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_descripcionnumerica
        '
        Me.lb_descripcionnumerica.AutoSize = True
        Me.lb_descripcionnumerica.BackColor = System.Drawing.Color.Transparent
        Me.lb_descripcionnumerica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_descripcionnumerica.ForeColor = System.Drawing.Color.Black
        Me.lb_descripcionnumerica.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_descripcionnumerica.Location = New System.Drawing.Point(13, 14)
        Me.lb_descripcionnumerica.Name = "lb_descripcionnumerica"
        Me.lb_descripcionnumerica.Size = New System.Drawing.Size(82, 28)
        Me.lb_descripcionnumerica.TabIndex = 85
        Me.lb_descripcionnumerica.Text = "Descripcion Numerica"
        '
        'PanelTactil_familias
        '
        Me.PanelTactil_familias.BackColor = System.Drawing.Color.Transparent
        Me.PanelTactil_familias.ColorActivado = True
        Me.PanelTactil_familias.ColorFondoPanel = System.Drawing.Color.Transparent
        Me.PanelTactil_familias.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactil_familias.ColorVisible = True
        Me.PanelTactil_familias.FlechaDerVisible = True
        Me.PanelTactil_familias.FlechaIzqVisible = True
        Me.PanelTactil_familias.Location = New System.Drawing.Point(12, 278)
        Me.PanelTactil_familias.MovimientoActivado = True
        Me.PanelTactil_familias.MovimientoVisible = True
        Me.PanelTactil_familias.Name = "PanelTactil_familias"
        Me.PanelTactil_familias.NumColumnasPanelInterno = 5
        Me.PanelTactil_familias.NumFilasPanelInterno = 1
        Me.PanelTactil_familias.Size = New System.Drawing.Size(532, 110)
        Me.PanelTactil_familias.TabIndex = 252
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.List_zonas)
        Me.GroupBox2.Controls.Add(Me.Lbzona)
        Me.GroupBox2.Controls.Add(Me.rd_barra)
        Me.GroupBox2.Controls.Add(Me.rd_cocina)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(567, 144)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(434, 47)
        Me.GroupBox2.TabIndex = 240
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ubicacion de produccion"
        '
        'List_zonas
        '
        Me.List_zonas.FormattingEnabled = True
        Me.List_zonas.Location = New System.Drawing.Point(184, 17)
        Me.List_zonas.Name = "List_zonas"
        Me.List_zonas.Size = New System.Drawing.Size(152, 22)
        Me.List_zonas.TabIndex = 10
        '
        'Lbzona
        '
        Me.Lbzona.AutoSize = True
        Me.Lbzona.BackColor = System.Drawing.Color.Transparent
        Me.Lbzona.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbzona.ForeColor = System.Drawing.Color.Black
        Me.Lbzona.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lbzona.Location = New System.Drawing.Point(124, 19)
        Me.Lbzona.Name = "Lbzona"
        Me.Lbzona.Size = New System.Drawing.Size(52, 14)
        Me.Lbzona.TabIndex = 229
        Me.Lbzona.Text = "Zona"
        '
        'rd_barra
        '
        Me.rd_barra.AutoSize = True
        Me.rd_barra.BackColor = System.Drawing.Color.Transparent
        Me.rd_barra.Location = New System.Drawing.Point(399, 17)
        Me.rd_barra.Name = "rd_barra"
        Me.rd_barra.Size = New System.Drawing.Size(60, 18)
        Me.rd_barra.TabIndex = 217
        Me.rd_barra.Text = "Barra"
        Me.rd_barra.UseVisualStyleBackColor = False
        Me.rd_barra.Visible = False
        '
        'rd_cocina
        '
        Me.rd_cocina.AutoSize = True
        Me.rd_cocina.BackColor = System.Drawing.Color.Transparent
        Me.rd_cocina.Location = New System.Drawing.Point(456, 13)
        Me.rd_cocina.Name = "rd_cocina"
        Me.rd_cocina.Size = New System.Drawing.Size(68, 18)
        Me.rd_cocina.TabIndex = 216
        Me.rd_cocina.Text = "Cocina"
        Me.rd_cocina.UseVisualStyleBackColor = False
        Me.rd_cocina.Visible = False
        '
        'lb_proveedor
        '
        Me.lb_proveedor.AutoSize = True
        Me.lb_proveedor.BackColor = System.Drawing.Color.Transparent
        Me.lb_proveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_proveedor.ForeColor = System.Drawing.Color.Black
        Me.lb_proveedor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_proveedor.Location = New System.Drawing.Point(25, 140)
        Me.lb_proveedor.Name = "lb_proveedor"
        Me.lb_proveedor.Size = New System.Drawing.Size(77, 14)
        Me.lb_proveedor.TabIndex = 66
        Me.lb_proveedor.Text = "Proveedores"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rd_ambos)
        Me.GroupBox1.Controls.Add(Me.rd_ingredientes)
        Me.GroupBox1.Controls.Add(Me.rd_venta)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(567, 193)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(434, 59)
        Me.GroupBox1.TabIndex = 239
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo Producto"
        '
        'rd_ambos
        '
        Me.rd_ambos.AutoSize = True
        Me.rd_ambos.BackColor = System.Drawing.Color.Transparent
        Me.rd_ambos.Location = New System.Drawing.Point(349, 30)
        Me.rd_ambos.Name = "rd_ambos"
        Me.rd_ambos.Size = New System.Drawing.Size(67, 18)
        Me.rd_ambos.TabIndex = 13
        Me.rd_ambos.TabStop = True
        Me.rd_ambos.Text = "Ambos"
        Me.rd_ambos.UseVisualStyleBackColor = False
        '
        'rd_ingredientes
        '
        Me.rd_ingredientes.AutoSize = True
        Me.rd_ingredientes.BackColor = System.Drawing.Color.Transparent
        Me.rd_ingredientes.Location = New System.Drawing.Point(216, 30)
        Me.rd_ingredientes.Name = "rd_ingredientes"
        Me.rd_ingredientes.Size = New System.Drawing.Size(106, 18)
        Me.rd_ingredientes.TabIndex = 12
        Me.rd_ingredientes.TabStop = True
        Me.rd_ingredientes.Text = "Ingredientes"
        Me.rd_ingredientes.UseVisualStyleBackColor = False
        '
        'rd_venta
        '
        Me.rd_venta.AutoSize = True
        Me.rd_venta.BackColor = System.Drawing.Color.Transparent
        Me.rd_venta.Location = New System.Drawing.Point(45, 30)
        Me.rd_venta.Name = "rd_venta"
        Me.rd_venta.Size = New System.Drawing.Size(154, 18)
        Me.rd_venta.TabIndex = 11
        Me.rd_venta.TabStop = True
        Me.rd_venta.Text = "Producto de Venta"
        Me.rd_venta.UseVisualStyleBackColor = False
        '
        'lb_nombre
        '
        Me.lb_nombre.BackColor = System.Drawing.Color.Transparent
        Me.lb_nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_nombre.ForeColor = System.Drawing.Color.Black
        Me.lb_nombre.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_nombre.Location = New System.Drawing.Point(5, 20)
        Me.lb_nombre.Name = "lb_nombre"
        Me.lb_nombre.Size = New System.Drawing.Size(144, 19)
        Me.lb_nombre.TabIndex = 52
        Me.lb_nombre.Text = "Nombre del Producto"
        Me.lb_nombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCodFamilia
        '
        Me.lblCodFamilia.AutoSize = True
        Me.lblCodFamilia.Location = New System.Drawing.Point(424, 260)
        Me.lblCodFamilia.Name = "lblCodFamilia"
        Me.lblCodFamilia.Size = New System.Drawing.Size(72, 13)
        Me.lblCodFamilia.TabIndex = 250
        Me.lblCodFamilia.Text = "cod_familia"
        Me.lblCodFamilia.Visible = False
        '
        'txt_nombre
        '
        Me.txt_nombre.BackColor = System.Drawing.Color.White
        Me.txt_nombre.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_nombre.ForeColor = System.Drawing.Color.Black
        Me.txt_nombre.Location = New System.Drawing.Point(149, 20)
        Me.txt_nombre.Name = "txt_nombre"
        Me.txt_nombre.Size = New System.Drawing.Size(319, 19)
        Me.txt_nombre.TabIndex = 1
        '
        'lb_codigobarra
        '
        Me.lb_codigobarra.AutoSize = True
        Me.lb_codigobarra.BackColor = System.Drawing.Color.Transparent
        Me.lb_codigobarra.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_codigobarra.ForeColor = System.Drawing.Color.Black
        Me.lb_codigobarra.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_codigobarra.Location = New System.Drawing.Point(25, 55)
        Me.lb_codigobarra.Name = "lb_codigobarra"
        Me.lb_codigobarra.Size = New System.Drawing.Size(121, 14)
        Me.lb_codigobarra.TabIndex = 64
        Me.lb_codigobarra.Text = "Codigo de Barras"
        Me.lb_codigobarra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_codigobarras
        '
        Me.txt_codigobarras.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_codigobarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_codigobarras.ForeColor = System.Drawing.Color.Black
        Me.txt_codigobarras.Location = New System.Drawing.Point(149, 54)
        Me.txt_codigobarras.Name = "txt_codigobarras"
        Me.txt_codigobarras.Size = New System.Drawing.Size(186, 19)
        Me.txt_codigobarras.TabIndex = 2
        '
        'Bt_color
        '
        Me.Bt_color.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bt_color.Location = New System.Drawing.Point(875, 278)
        Me.Bt_color.Name = "Bt_color"
        Me.Bt_color.Size = New System.Drawing.Size(84, 85)
        Me.Bt_color.TabIndex = 211
        Me.Bt_color.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(25, 261)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(154, 14)
        Me.Label7.TabIndex = 238
        Me.Label7.Text = "Familias de Productos"
        '
        'pic_imagen
        '
        Me.pic_imagen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_imagen.Location = New System.Drawing.Point(742, 278)
        Me.pic_imagen.Margin = New System.Windows.Forms.Padding(0)
        Me.pic_imagen.Name = "pic_imagen"
        Me.pic_imagen.Size = New System.Drawing.Size(84, 85)
        Me.pic_imagen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_imagen.TabIndex = 210
        Me.pic_imagen.TabStop = False
        '
        'lb_insertarimagen
        '
        Me.lb_insertarimagen.AutoSize = True
        Me.lb_insertarimagen.BackColor = System.Drawing.Color.Transparent
        Me.lb_insertarimagen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_insertarimagen.ForeColor = System.Drawing.Color.Black
        Me.lb_insertarimagen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_insertarimagen.Location = New System.Drawing.Point(730, 257)
        Me.lb_insertarimagen.Name = "lb_insertarimagen"
        Me.lb_insertarimagen.Size = New System.Drawing.Size(110, 14)
        Me.lb_insertarimagen.TabIndex = 81
        Me.lb_insertarimagen.Text = "Insertar una Imagen"
        '
        'lb_color
        '
        Me.lb_color.AutoSize = True
        Me.lb_color.BackColor = System.Drawing.Color.Transparent
        Me.lb_color.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_color.ForeColor = System.Drawing.Color.Black
        Me.lb_color.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_color.Location = New System.Drawing.Point(856, 257)
        Me.lb_color.Name = "lb_color"
        Me.lb_color.Size = New System.Drawing.Size(120, 14)
        Me.lb_color.TabIndex = 83
        Me.lb_color.Text = "Insertar un Color"
        '
        'PanelTactil_Proveedores
        '
        Me.PanelTactil_Proveedores.BackColor = System.Drawing.Color.Transparent
        Me.PanelTactil_Proveedores.ColorActivado = True
        Me.PanelTactil_Proveedores.ColorFondoPanel = System.Drawing.Color.Transparent
        Me.PanelTactil_Proveedores.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactil_Proveedores.ColorVisible = False
        Me.PanelTactil_Proveedores.FlechaDerVisible = True
        Me.PanelTactil_Proveedores.FlechaIzqVisible = True
        Me.PanelTactil_Proveedores.Location = New System.Drawing.Point(12, 159)
        Me.PanelTactil_Proveedores.MovimientoActivado = True
        Me.PanelTactil_Proveedores.MovimientoVisible = True
        Me.PanelTactil_Proveedores.Name = "PanelTactil_Proveedores"
        Me.PanelTactil_Proveedores.NumColumnasPanelInterno = 5
        Me.PanelTactil_Proveedores.NumFilasPanelInterno = 1
        Me.PanelTactil_Proveedores.Size = New System.Drawing.Size(532, 99)
        Me.PanelTactil_Proveedores.TabIndex = 253
        '
        'panelCR
        '
        Me.panelCR.Controls.Add(Me.cmbCodTarifaImpuesto)
        Me.panelCR.Controls.Add(Me.Label34)
        Me.panelCR.Controls.Add(Me.Label33)
        Me.panelCR.Controls.Add(Me.txtCodCabys)
        Me.panelCR.Controls.Add(Me.cmbCodImpCR)
        Me.panelCR.Controls.Add(Me.Label5)
        Me.panelCR.Controls.Add(Me.cmbTipoProdCR)
        Me.panelCR.Controls.Add(Me.Label4)
        Me.panelCR.Location = New System.Drawing.Point(187, 386)
        Me.panelCR.Name = "panelCR"
        Me.panelCR.Size = New System.Drawing.Size(820, 66)
        Me.panelCR.TabIndex = 234
        Me.panelCR.TabStop = False
        Me.panelCR.Text = "Opciones de Facturación Electronica"
        Me.panelCR.Visible = False
        '
        'cmbCodImpCR
        '
        Me.cmbCodImpCR.FormattingEnabled = True
        Me.cmbCodImpCR.Items.AddRange(New Object() {"Impuesto al valor agregado", "Impuesto selectivo de consumo", "Impuesto único a los combustibles", "Impuesto específico de bebidas alcohólicas", "Impuesto específico sobre las bebidas envasadas sin contenido alcohólico", "Impuesto Selectivo de Consumo de Cigarrillos", "Impuesto Selectivo de Consumo de Tabaco Rapé", "1% Impuesto Selectivo de Consumo, Servicio de Bar", "13% Impuesto Selectivo de Consumo, Servicio de Restaurante", "10% Tarifa General", "Artículo 8 Impuestos exentos", "Tarifa reducida 8%", "Tarifa reducida 4%", "No Contribuye"})
        Me.cmbCodImpCR.Location = New System.Drawing.Point(140, 40)
        Me.cmbCodImpCR.Name = "cmbCodImpCR"
        Me.cmbCodImpCR.Size = New System.Drawing.Size(296, 21)
        Me.cmbCodImpCR.TabIndex = 235
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(19, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 14)
        Me.Label5.TabIndex = 234
        Me.Label5.Text = "Código de Impuesto"
        '
        'cmbTipoProdCR
        '
        Me.cmbTipoProdCR.FormattingEnabled = True
        Me.cmbTipoProdCR.Items.AddRange(New Object() {"Bien", "Servicio", "Mercancia exenta del IVA y regimen de zona franca", "Otros", "No Contribuye"})
        Me.cmbTipoProdCR.Location = New System.Drawing.Point(140, 17)
        Me.cmbTipoProdCR.Name = "cmbTipoProdCR"
        Me.cmbTipoProdCR.Size = New System.Drawing.Size(296, 21)
        Me.cmbTipoProdCR.TabIndex = 233
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(19, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 14)
        Me.Label4.TabIndex = 232
        Me.Label4.Text = "Tipo de Producto"
        '
        'cmdQuitarImagen
        '
        Me.cmdQuitarImagen.BackColor = System.Drawing.Color.White
        Me.cmdQuitarImagen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQuitarImagen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdQuitarImagen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdQuitarImagen.Location = New System.Drawing.Point(743, 363)
        Me.cmdQuitarImagen.Name = "cmdQuitarImagen"
        Me.cmdQuitarImagen.Size = New System.Drawing.Size(83, 23)
        Me.cmdQuitarImagen.TabIndex = 377
        Me.cmdQuitarImagen.Text = "Quitar Imagen"
        Me.cmdQuitarImagen.UseVisualStyleBackColor = False
        '
        'tmrResalto
        '
        Me.tmrResalto.Enabled = True
        Me.tmrResalto.Interval = 500
        '
        'cmbCodTarifaImpuesto
        '
        Me.cmbCodTarifaImpuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmbCodTarifaImpuesto.FormattingEnabled = True
        Me.cmbCodTarifaImpuesto.Items.AddRange(New Object() {"01 Tarifa 0% (exento)", "02 Tarifa 1%", "03 Tarifa 2%", "04 Tarifa 4%", "05 Transitorio 0%", "06 Transitorio 4%", "07 Transitorio 8%", "08 Tarifa general 13%"})
        Me.cmbCodTarifaImpuesto.Location = New System.Drawing.Point(570, 42)
        Me.cmbCodTarifaImpuesto.Name = "cmbCodTarifaImpuesto"
        Me.cmbCodTarifaImpuesto.Size = New System.Drawing.Size(234, 22)
        Me.cmbCodTarifaImpuesto.TabIndex = 714
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(449, 45)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(105, 14)
        Me.Label34.TabIndex = 713
        Me.Label34.Text = "Cód. Tarifa Impuesto"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(449, 19)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(94, 14)
        Me.Label33.TabIndex = 712
        Me.Label33.Text = "Codigo Comercial"
        '
        'txtCodCabys
        '
        Me.txtCodCabys.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodCabys.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodCabys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtCodCabys.Location = New System.Drawing.Point(570, 19)
        Me.txtCodCabys.MaxLength = 150
        Me.txtCodCabys.Name = "txtCodCabys"
        Me.txtCodCabys.Size = New System.Drawing.Size(234, 15)
        Me.txtCodCabys.TabIndex = 711
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Gestión de Productos en la Caja"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.SeparacionSuperior.ResumeLayout(False)
        Me.SeparacionSuperior.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.fr_VerProductos.ResumeLayout(False)
        Me.fr_VerProductos.PerformLayout()
        CType(Me.grid_productosventas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_ingredientes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTeclado.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pic_imagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCR.ResumeLayout(False)
        Me.panelCR.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

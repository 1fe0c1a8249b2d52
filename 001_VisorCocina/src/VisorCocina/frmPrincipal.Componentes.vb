Namespace VisorCocina
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Métodos Inicializar"

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me._components)
        Me.panel_salones = New System.Windows.Forms.Panel()
        Me.PanelConfig = New System.Windows.Forms.Panel()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.lblCarpeta = New System.Windows.Forms.Label()
        Me.cmdCrearConexion = New System.Windows.Forms.Button()
        Me.btnSalirConfig = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnUtilizarVisor = New VisorCocina.btnOnOff()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnOnOffTotal = New VisorCocina.btnOnOff()
        Me.lblSegundos = New System.Windows.Forms.Label()
        Me.btnColor6 = New System.Windows.Forms.Button()
        Me.btnColor5 = New System.Windows.Forms.Button()
        Me.btnColor4 = New System.Windows.Forms.Button()
        Me.btnColor3 = New System.Windows.Forms.Button()
        Me.btnColor2 = New System.Windows.Forms.Button()
        Me.btnColor1 = New System.Windows.Forms.Button()
        Me.BtnOnOffPwd = New VisorCocina.btnOnOff()
        Me.SelectorSeg = New System.Windows.Forms.TrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblNoTienePendientes = New System.Windows.Forms.Label()
        Me.gridPlatos = New System.Windows.Forms.DataGridView()
        Me.Servidos_cocina = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Servidos_Barra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Servidos_Cocina_30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Servidos_barra_30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.fr_Separacion_V2 = New System.Windows.Forms.Panel()
        Me.fr_Separacion_V1 = New System.Windows.Forms.Panel()
        Me.Panel_tactil_salones = New PanelTactil2017.PanelTactil()
        Me.lblNumPedido = New System.Windows.Forms.Label()
        Me.lblNomZona = New System.Windows.Forms.Label()
        Me.PanelGrid = New System.Windows.Forms.Panel()
        Me.bt_enviarcocina = New System.Windows.Forms.Button()
        Me.grid_Detalles = New System.Windows.Forms.DataGridView()
        Me.nombre_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora_servido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idEnvio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidades_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Primero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Segundo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_unit_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Num_Factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductoDeMenu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Menu_item = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodMenu_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoimpuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codfamilia_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indice_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaImpresion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblTotalServidos = New System.Windows.Forms.Label()
        Me.btnVerTodo = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnVerServidos = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnVerNoServidos = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PanelPlatosHechos = New System.Windows.Forms.Panel()
        Me.lblSalon = New System.Windows.Forms.Label()
        Me.lblMinutos = New System.Windows.Forms.Label()
        Me.lblNomMesa = New System.Windows.Forms.Label()
        Me.grid_detalles_hechos = New System.Windows.Forms.DataGridView()
        Me.nombre_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora_servido_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idEnvio_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Imprimir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidades_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Primero_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Segundo_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postre_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_unit_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomempleado_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Num_Factura_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargo_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductoDeMenu_2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Menu_item_2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodMenu_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impuesto_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servido_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoimpuesto_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codfamilia_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indice_item_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProducto_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orden_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaImpresion_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.lblSegActualizacion = New System.Windows.Forms.Label()
        Me.PanelSinVentas = New PanelTactil2017.PanelTactil()
        Me.panelVentasActivas = New PanelTactil2017.PanelTactil()
        Me.btnPedidosServidos = New System.Windows.Forms.Button()
        Me.btnMostrarSinServir = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnConfiguracion = New System.Windows.Forms.Button()
        Me.bt_salir_salones = New System.Windows.Forms.Button()
        Me.tmrActualizar = New System.Windows.Forms.Timer(Me._components)
        Me.tmrHora = New System.Windows.Forms.Timer(Me._components)
        Me.fr_Separacion_H1 = New System.Windows.Forms.Panel()
        Me.panel_salones.SuspendLayout()
        Me.PanelConfig.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelectorSeg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPlatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGrid.SuspendLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPlatosHechos.SuspendLayout()
        CType(Me.grid_detalles_hechos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'panel_salones
        '
        Me.panel_salones.BackColor = System.Drawing.Color.Transparent
        Me.panel_salones.Controls.Add(Me.PanelConfig)
        Me.panel_salones.Controls.Add(Me.lblNoTienePendientes)
        Me.panel_salones.Controls.Add(Me.gridPlatos)
        Me.panel_salones.Controls.Add(Me.Label11)
        Me.panel_salones.Controls.Add(Me.fr_Separacion_V2)
        Me.panel_salones.Controls.Add(Me.fr_Separacion_V1)
        Me.panel_salones.Controls.Add(Me.Panel_tactil_salones)
        Me.panel_salones.Controls.Add(Me.lblNumPedido)
        Me.panel_salones.Controls.Add(Me.lblNomZona)
        Me.panel_salones.Controls.Add(Me.PanelGrid)
        Me.panel_salones.Controls.Add(Me.PanelSinVentas)
        Me.panel_salones.Controls.Add(Me.panelVentasActivas)
        Me.panel_salones.Controls.Add(Me.btnPedidosServidos)
        Me.panel_salones.Controls.Add(Me.btnMostrarSinServir)
        Me.panel_salones.Controls.Add(Me.Label4)
        Me.panel_salones.Controls.Add(Me.btnConfiguracion)
        Me.panel_salones.Controls.Add(Me.bt_salir_salones)
        Me.panel_salones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel_salones.Location = New System.Drawing.Point(0, 0)
        Me.panel_salones.Name = "panel_salones"
        Me.panel_salones.Size = New System.Drawing.Size(1008, 729)
        Me.panel_salones.TabIndex = 276
        '
        'PanelConfig
        '
        Me.PanelConfig.Controls.Add(Me.fr_Separacion_H1)
        Me.PanelConfig.Controls.Add(Me.Button8)
        Me.PanelConfig.Controls.Add(Me.Button7)
        Me.PanelConfig.Controls.Add(Me.Button6)
        Me.PanelConfig.Controls.Add(Me.Button5)
        Me.PanelConfig.Controls.Add(Me.Button4)
        Me.PanelConfig.Controls.Add(Me.lblCarpeta)
        Me.PanelConfig.Controls.Add(Me.cmdCrearConexion)
        Me.PanelConfig.Controls.Add(Me.btnSalirConfig)
        Me.PanelConfig.Controls.Add(Me.Button3)
        Me.PanelConfig.Controls.Add(Me.btnUtilizarVisor)
        Me.PanelConfig.Controls.Add(Me.Label7)
        Me.PanelConfig.Controls.Add(Me.PictureBox4)
        Me.PanelConfig.Controls.Add(Me.Label6)
        Me.PanelConfig.Controls.Add(Me.Label5)
        Me.PanelConfig.Controls.Add(Me.PictureBox3)
        Me.PanelConfig.Controls.Add(Me.PictureBox2)
        Me.PanelConfig.Controls.Add(Me.PictureBox1)
        Me.PanelConfig.Controls.Add(Me.BtnOnOffTotal)
        Me.PanelConfig.Controls.Add(Me.lblSegundos)
        Me.PanelConfig.Controls.Add(Me.btnColor6)
        Me.PanelConfig.Controls.Add(Me.btnColor5)
        Me.PanelConfig.Controls.Add(Me.btnColor4)
        Me.PanelConfig.Controls.Add(Me.btnColor3)
        Me.PanelConfig.Controls.Add(Me.btnColor2)
        Me.PanelConfig.Controls.Add(Me.btnColor1)
        Me.PanelConfig.Controls.Add(Me.BtnOnOffPwd)
        Me.PanelConfig.Controls.Add(Me.SelectorSeg)
        Me.PanelConfig.Controls.Add(Me.Label3)
        Me.PanelConfig.Location = New System.Drawing.Point(-500, 4)
        Me.PanelConfig.Name = "PanelConfig"
        Me.PanelConfig.Size = New System.Drawing.Size(583, 681)
        Me.PanelConfig.TabIndex = 370
        Me.PanelConfig.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(11, 395)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(66, 40)
        Me.Button8.TabIndex = 383
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button7.Location = New System.Drawing.Point(11, 94)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(66, 40)
        Me.Button7.TabIndex = 382
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button6.Location = New System.Drawing.Point(10, 236)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(66, 40)
        Me.Button6.TabIndex = 381
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(75, 94)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(371, 40)
        Me.Button5.TabIndex = 380
        Me.Button5.Text = "Activar inicio visor"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(75, 236)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(371, 40)
        Me.Button4.TabIndex = 379
        Me.Button4.Text = "Modo tactil"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button4.UseVisualStyleBackColor = False
        '
        'lblCarpeta
        '
        Me.lblCarpeta.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarpeta.ForeColor = System.Drawing.Color.Black
        Me.lblCarpeta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCarpeta.Location = New System.Drawing.Point(13, 452)
        Me.lblCarpeta.Name = "lblCarpeta"
        Me.lblCarpeta.Size = New System.Drawing.Size(561, 55)
        Me.lblCarpeta.TabIndex = 378
        '
        'cmdCrearConexion
        '
        Me.cmdCrearConexion.BackColor = System.Drawing.Color.White
        Me.cmdCrearConexion.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCrearConexion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCrearConexion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCrearConexion.ForeColor = System.Drawing.Color.Black
        Me.cmdCrearConexion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCrearConexion.Location = New System.Drawing.Point(75, 395)
        Me.cmdCrearConexion.Name = "cmdCrearConexion"
        Me.cmdCrearConexion.Size = New System.Drawing.Size(371, 40)
        Me.cmdCrearConexion.TabIndex = 377
        Me.cmdCrearConexion.Text = "Crear archivo de configuración"
        Me.cmdCrearConexion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCrearConexion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCrearConexion.UseVisualStyleBackColor = False
        '
        'btnSalirConfig
        '
        Me.btnSalirConfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalirConfig.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSalirConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalirConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalirConfig.ForeColor = System.Drawing.Color.Black
        Me.btnSalirConfig.Image = CType(resources.GetObject("btnSalirConfig.Image"), System.Drawing.Image)
        Me.btnSalirConfig.Location = New System.Drawing.Point(4, 594)
        Me.btnSalirConfig.Name = "btnSalirConfig"
        Me.btnSalirConfig.Size = New System.Drawing.Size(391, 59)
        Me.btnSalirConfig.TabIndex = 237
        Me.btnSalirConfig.Text = "Salir sin guardar"
        Me.btnSalirConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalirConfig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSalirConfig.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(394, 594)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(147, 59)
        Me.Button3.TabIndex = 376
        Me.Button3.Text = "Guardar"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnUtilizarVisor
        '
        Me.btnUtilizarVisor.BackColor = System.Drawing.Color.Transparent
        Me.btnUtilizarVisor.Linea = -1
        Me.btnUtilizarVisor.Location = New System.Drawing.Point(451, 486)
        Me.btnUtilizarVisor.Name = "btnUtilizarVisor"
        Me.btnUtilizarVisor.Size = New System.Drawing.Size(90, 21)
        Me.btnUtilizarVisor.TabIndex = 374
        Me.btnUtilizarVisor.Tag = "1"
        Me.btnUtilizarVisor.Valor = False
        Me.btnUtilizarVisor.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(71, 502)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(205, 23)
        Me.Label7.TabIndex = 373
        Me.Label7.Text = "3. Utilizará el visor de cocina"
        Me.Label7.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(11, 493)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox4.TabIndex = 372
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(114, 540)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(260, 23)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "4. Le pedirá esta contraseña"
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(136, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(338, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "1. Si quiere entrar con el modo tactil."
        Me.Label5.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(19, 531)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox3.TabIndex = 368
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(80, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox2.TabIndex = 367
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox1.TabIndex = 366
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'BtnOnOffTotal
        '
        Me.BtnOnOffTotal.BackColor = System.Drawing.Color.Transparent
        Me.BtnOnOffTotal.Linea = -1
        Me.BtnOnOffTotal.Location = New System.Drawing.Point(480, 10)
        Me.BtnOnOffTotal.Name = "BtnOnOffTotal"
        Me.BtnOnOffTotal.Size = New System.Drawing.Size(85, 21)
        Me.BtnOnOffTotal.TabIndex = 365
        Me.BtnOnOffTotal.Tag = "1"
        Me.BtnOnOffTotal.Valor = False
        Me.BtnOnOffTotal.Visible = False
        '
        'lblSegundos
        '
        Me.lblSegundos.AutoSize = True
        Me.lblSegundos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSegundos.Location = New System.Drawing.Point(209, 146)
        Me.lblSegundos.Name = "lblSegundos"
        Me.lblSegundos.Size = New System.Drawing.Size(85, 23)
        Me.lblSegundos.TabIndex = 364
        Me.lblSegundos.Text = "segundos"
        '
        'btnColor6
        '
        Me.btnColor6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor6.Location = New System.Drawing.Point(282, 333)
        Me.btnColor6.Name = "btnColor6"
        Me.btnColor6.Size = New System.Drawing.Size(58, 30)
        Me.btnColor6.TabIndex = 363
        Me.btnColor6.UseVisualStyleBackColor = True
        '
        'btnColor5
        '
        Me.btnColor5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor5.Location = New System.Drawing.Point(218, 333)
        Me.btnColor5.Name = "btnColor5"
        Me.btnColor5.Size = New System.Drawing.Size(58, 30)
        Me.btnColor5.TabIndex = 362
        Me.btnColor5.UseVisualStyleBackColor = True
        '
        'btnColor4
        '
        Me.btnColor4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor4.Location = New System.Drawing.Point(154, 333)
        Me.btnColor4.Name = "btnColor4"
        Me.btnColor4.Size = New System.Drawing.Size(58, 30)
        Me.btnColor4.TabIndex = 361
        Me.btnColor4.UseVisualStyleBackColor = True
        '
        'btnColor3
        '
        Me.btnColor3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor3.Location = New System.Drawing.Point(282, 297)
        Me.btnColor3.Name = "btnColor3"
        Me.btnColor3.Size = New System.Drawing.Size(58, 30)
        Me.btnColor3.TabIndex = 360
        Me.btnColor3.UseVisualStyleBackColor = True
        '
        'btnColor2
        '
        Me.btnColor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor2.Location = New System.Drawing.Point(218, 297)
        Me.btnColor2.Name = "btnColor2"
        Me.btnColor2.Size = New System.Drawing.Size(58, 30)
        Me.btnColor2.TabIndex = 359
        Me.btnColor2.UseVisualStyleBackColor = True
        '
        'btnColor1
        '
        Me.btnColor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor1.Location = New System.Drawing.Point(154, 297)
        Me.btnColor1.Name = "btnColor1"
        Me.btnColor1.Size = New System.Drawing.Size(58, 30)
        Me.btnColor1.TabIndex = 358
        Me.btnColor1.UseVisualStyleBackColor = True
        '
        'BtnOnOffPwd
        '
        Me.BtnOnOffPwd.BackColor = System.Drawing.Color.Transparent
        Me.BtnOnOffPwd.Linea = -1
        Me.BtnOnOffPwd.Location = New System.Drawing.Point(446, 528)
        Me.BtnOnOffPwd.Name = "BtnOnOffPwd"
        Me.BtnOnOffPwd.Size = New System.Drawing.Size(90, 21)
        Me.BtnOnOffPwd.TabIndex = 14
        Me.BtnOnOffPwd.Tag = "1"
        Me.BtnOnOffPwd.Valor = False
        Me.BtnOnOffPwd.Visible = False
        '
        'SelectorSeg
        '
        Me.SelectorSeg.Location = New System.Drawing.Point(149, 172)
        Me.SelectorSeg.Maximum = 120
        Me.SelectorSeg.Minimum = 20
        Me.SelectorSeg.Name = "SelectorSeg"
        Me.SelectorSeg.Size = New System.Drawing.Size(190, 45)
        Me.SelectorSeg.TabIndex = 12
        Me.SelectorSeg.TickFrequency = 20
        Me.SelectorSeg.Value = 20
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(574, 25)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Configuracion"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNoTienePendientes
        '
        Me.lblNoTienePendientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoTienePendientes.Location = New System.Drawing.Point(12, 326)
        Me.lblNoTienePendientes.Name = "lblNoTienePendientes"
        Me.lblNoTienePendientes.Size = New System.Drawing.Size(565, 76)
        Me.lblNoTienePendientes.TabIndex = 374
        Me.lblNoTienePendientes.Text = "No tiene ningún plato pendiente"
        Me.lblNoTienePendientes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoTienePendientes.Visible = False
        '
        'gridPlatos
        '
        Me.gridPlatos.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.gridPlatos.AllowUserToAddRows = False
        Me.gridPlatos.AllowUserToDeleteRows = False
        Me.gridPlatos.AllowUserToResizeColumns = False
        Me.gridPlatos.AllowUserToResizeRows = False
        Me.gridPlatos.BackgroundColor = System.Drawing.Color.White
        Me.gridPlatos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPlatos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridPlatos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPlatos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Servidos_cocina, Me.Servidos_Barra, Me.Servidos_Cocina_30, Me.Servidos_barra_30})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPlatos.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridPlatos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridPlatos.Location = New System.Drawing.Point(3, 665)
        Me.gridPlatos.MultiSelect = False
        Me.gridPlatos.Name = "gridPlatos"
        Me.gridPlatos.ReadOnly = True
        Me.gridPlatos.RowHeadersVisible = False
        Me.gridPlatos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPlatos.Size = New System.Drawing.Size(578, 57)
        Me.gridPlatos.TabIndex = 380
        '
        'Servidos_cocina
        '
        Me.Servidos_cocina.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Servidos_cocina.HeaderText = "Cocina"
        Me.Servidos_cocina.Name = "colApertura"
        Me.Servidos_cocina.ReadOnly = True
        '
        'Servidos_Barra
        '
        Me.Servidos_Barra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Servidos_Barra.HeaderText = "Barra"
        Me.Servidos_Barra.Name = "colapertura_total"
        Me.Servidos_Barra.ReadOnly = True
        '
        'Servidos_Cocina_30
        '
        Me.Servidos_Cocina_30.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Servidos_Cocina_30.HeaderText = "Cocina 30"
        Me.Servidos_Cocina_30.Name = "colCierre"
        Me.Servidos_Cocina_30.ReadOnly = True
        '
        'Servidos_barra_30
        '
        Me.Servidos_barra_30.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Servidos_barra_30.HeaderText = "Barra30"
        Me.Servidos_barra_30.Name = "colCierre_total"
        Me.Servidos_barra_30.ReadOnly = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(589, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(415, 16)
        Me.Label11.TabIndex = 379
        Me.Label11.Text = "Platos pendientes"
        '
        'fr_Separacion_V2
        '
        Me.fr_Separacion_V2.BackColor = System.Drawing.Color.DarkRed
        Me.fr_Separacion_V2.Location = New System.Drawing.Point(2, 661)
        Me.fr_Separacion_V2.Name = "fr_Separacion_V2"
        Me.fr_Separacion_V2.Size = New System.Drawing.Size(585, 1)
        Me.fr_Separacion_V2.TabIndex = 378
        '
        'fr_Separacion_V1
        '
        Me.fr_Separacion_V1.BackColor = System.Drawing.Color.Maroon
        Me.fr_Separacion_V1.Location = New System.Drawing.Point(583, 3)
        Me.fr_Separacion_V1.Name = "fr_Separacion_V1"
        Me.fr_Separacion_V1.Size = New System.Drawing.Size(1, 688)
        Me.fr_Separacion_V1.TabIndex = 377
        '
        'Panel_tactil_salones
        '
        Me.Panel_tactil_salones.BackColor = System.Drawing.Color.Transparent
        Me.Panel_tactil_salones.ColorActivado = True
        Me.Panel_tactil_salones.ColorFondoPanel = System.Drawing.Color.Transparent
        Me.Panel_tactil_salones.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.Panel_tactil_salones.ColorVisible = False
        Me.Panel_tactil_salones.FlechaDerVisible = True
        Me.Panel_tactil_salones.FlechaIzqVisible = True
        Me.Panel_tactil_salones.Location = New System.Drawing.Point(10, 78)
        Me.Panel_tactil_salones.MovimientoActivado = False
        Me.Panel_tactil_salones.MovimientoVisible = False
        Me.Panel_tactil_salones.Name = "Panel_tactil_salones"
        Me.Panel_tactil_salones.NumColumnasPanelInterno = 5
        Me.Panel_tactil_salones.NumFilasPanelInterno = 1
        Me.Panel_tactil_salones.Size = New System.Drawing.Size(565, 76)
        Me.Panel_tactil_salones.TabIndex = 376
        Me.Panel_tactil_salones.Tag = ""
        '
        'lblNumPedido
        '
        Me.lblNumPedido.AutoSize = True
        Me.lblNumPedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumPedido.Location = New System.Drawing.Point(595, 51)
        Me.lblNumPedido.Name = "lblNumPedido"
        Me.lblNumPedido.Size = New System.Drawing.Size(90, 16)
        Me.lblNumPedido.TabIndex = 365
        Me.lblNumPedido.Text = "Pedido Nº: 0"
        '
        'lblNomZona
        '
        Me.lblNomZona.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomZona.Location = New System.Drawing.Point(443, 4)
        Me.lblNomZona.Name = "lblNomZona"
        Me.lblNomZona.Size = New System.Drawing.Size(95, 23)
        Me.lblNomZona.TabIndex = 375
        Me.lblNomZona.Text = "segundos"
        Me.lblNomZona.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelGrid
        '
        Me.PanelGrid.Controls.Add(Me.bt_enviarcocina)
        Me.PanelGrid.Controls.Add(Me.grid_Detalles)
        Me.PanelGrid.Controls.Add(Me.lblTotal)
        Me.PanelGrid.Controls.Add(Me.lblTotalServidos)
        Me.PanelGrid.Controls.Add(Me.btnVerTodo)
        Me.PanelGrid.Controls.Add(Me.Label2)
        Me.PanelGrid.Controls.Add(Me.btnVerServidos)
        Me.PanelGrid.Controls.Add(Me.Button2)
        Me.PanelGrid.Controls.Add(Me.Label1)
        Me.PanelGrid.Controls.Add(Me.btnVerNoServidos)
        Me.PanelGrid.Controls.Add(Me.Button1)
        Me.PanelGrid.Controls.Add(Me.PanelPlatosHechos)
        Me.PanelGrid.Controls.Add(Me.lblHora)
        Me.PanelGrid.Controls.Add(Me.lblSegActualizacion)
        Me.PanelGrid.Location = New System.Drawing.Point(587, 45)
        Me.PanelGrid.Name = "PanelGrid"
        Me.PanelGrid.Size = New System.Drawing.Size(416, 679)
        Me.PanelGrid.TabIndex = 366
        Me.PanelGrid.Visible = False
        '
        'bt_enviarcocina
        '
        Me.bt_enviarcocina.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_enviarcocina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_enviarcocina.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_enviarcocina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_enviarcocina.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_enviarcocina.ForeColor = System.Drawing.Color.Black
        Me.bt_enviarcocina.Image = CType(resources.GetObject("bt_enviarcocina.Image"), System.Drawing.Image)
        Me.bt_enviarcocina.Location = New System.Drawing.Point(306, 626)
        Me.bt_enviarcocina.Name = "bt_enviarcocina"
        Me.bt_enviarcocina.Size = New System.Drawing.Size(108, 51)
        Me.bt_enviarcocina.TabIndex = 367
        Me.bt_enviarcocina.Text = "Imprimir"
        Me.bt_enviarcocina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_enviarcocina.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_enviarcocina.UseVisualStyleBackColor = False
        '
        'grid_Detalles
        '
        Me.grid_Detalles.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grid_Detalles.AllowUserToAddRows = False
        Me.grid_Detalles.AllowUserToDeleteRows = False
        Me.grid_Detalles.AllowUserToResizeColumns = False
        Me.grid_Detalles.AllowUserToResizeRows = False
        Me.grid_Detalles.BackgroundColor = System.Drawing.Color.White
        Me.grid_Detalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_Detalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombre_item, Me.Hora_servido, Me.idEnvio, Me.unidades_item, Me.Primero, Me.Segundo, Me.Postre, Me.codigo_item, Me.precio_unit_item, Me.descuento_item, Me.nomempleado_item, Me.Precio, Me.Num_Factura, Me.recargo_item, Me.ProductoDeMenu, Me.Menu_item, Me.CodMenu_item, Me.impuesto_item, Me.servido, Me.tipoimpuesto_item, Me.codempleado_item, Me.codfamilia_item, Me.indice_item, Me.CodProducto, Me.orden, Me.ZonaImpresion})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles.DefaultCellStyle = DataGridViewCellStyle4
        Me.grid_Detalles.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles.Location = New System.Drawing.Point(3, 29)
        Me.grid_Detalles.MultiSelect = False
        Me.grid_Detalles.Name = "grid_Detalles"
        Me.grid_Detalles.ReadOnly = True
        Me.grid_Detalles.RowHeadersVisible = False
        Me.grid_Detalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles.Size = New System.Drawing.Size(410, 276)
        Me.grid_Detalles.TabIndex = 356
        '
        'nombre_item
        '
        Me.nombre_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item.DataPropertyName = "nombre_item"
        Me.nombre_item.FillWeight = 125.0!
        Me.nombre_item.HeaderText = "nombre_item"
        Me.nombre_item.Name = "Entregado"
        Me.nombre_item.ReadOnly = True
        '
        'Hora_servido
        '
        Me.Hora_servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Hora_servido.FillWeight = 30.0!
        Me.Hora_servido.HeaderText = "Hora_servido"
        Me.Hora_servido.Name = "Hora"
        Me.Hora_servido.ReadOnly = True
        Me.Hora_servido.Width = 60
        '
        'idEnvio
        '
        Me.idEnvio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.idEnvio.DataPropertyName = "idEnvio"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.idEnvio.DefaultCellStyle = DataGridViewCellStyle5
        Me.idEnvio.FillWeight = 30.0!
        Me.idEnvio.HeaderText = "Item_nuevo"
        Me.idEnvio.Name = "idEnvio"
        Me.idEnvio.ReadOnly = True
        Me.idEnvio.Width = 60
        '
        'unidades_item
        '
        Me.unidades_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.unidades_item.DataPropertyName = "unidades_item"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.unidades_item.DefaultCellStyle = DataGridViewCellStyle6
        Me.unidades_item.FillWeight = 25.0!
        Me.unidades_item.HeaderText = "unidades"
        Me.unidades_item.Name = "Cantidad"
        Me.unidades_item.ReadOnly = True
        Me.unidades_item.Visible = False
        '
        'Primero
        '
        Me.Primero.DataPropertyName = "Primero"
        Me.Primero.HeaderText = "Primero"
        Me.Primero.Name = "Primero"
        Me.Primero.ReadOnly = True
        Me.Primero.Visible = False
        '
        'Segundo
        '
        Me.Segundo.DataPropertyName = "Segundo"
        Me.Segundo.HeaderText = "Segundo"
        Me.Segundo.Name = "Segundo"
        Me.Segundo.ReadOnly = True
        Me.Segundo.Visible = False
        '
        'Postre
        '
        Me.Postre.DataPropertyName = "Postre"
        Me.Postre.HeaderText = "Postre"
        Me.Postre.Name = "Postre"
        Me.Postre.ReadOnly = True
        Me.Postre.Visible = False
        '
        'codigo_item
        '
        Me.codigo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codigo_item.DataPropertyName = "codigo_item"
        Me.codigo_item.HeaderText = "codigo_item"
        Me.codigo_item.Name = "codigo_item"
        Me.codigo_item.ReadOnly = True
        Me.codigo_item.Visible = False
        '
        'precio_unit_item
        '
        Me.precio_unit_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_unit_item.DataPropertyName = "precio_unit_item"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle7.Format = "n2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.precio_unit_item.DefaultCellStyle = DataGridViewCellStyle7
        Me.precio_unit_item.FillWeight = 50.0!
        Me.precio_unit_item.HeaderText = "Precio"
        Me.precio_unit_item.Name = "precio_unit_item"
        Me.precio_unit_item.ReadOnly = True
        Me.precio_unit_item.Visible = False
        '
        'descuento_item
        '
        Me.descuento_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descuento_item.DataPropertyName = "descuento_item"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle8.Format = "n2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.descuento_item.DefaultCellStyle = DataGridViewCellStyle8
        Me.descuento_item.FillWeight = 25.0!
        Me.descuento_item.HeaderText = "descuento_item"
        Me.descuento_item.Name = "descuento_item"
        Me.descuento_item.ReadOnly = True
        Me.descuento_item.Visible = False
        '
        'nomempleado_item
        '
        Me.nomempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomempleado_item.DataPropertyName = "nomempleado_item"
        Me.nomempleado_item.HeaderText = "Camarero"
        Me.nomempleado_item.Name = "nomempleado_item"
        Me.nomempleado_item.ReadOnly = True
        Me.nomempleado_item.Visible = False
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle9.Format = "n2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle9
        Me.Precio.FillWeight = 40.0!
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Visible = False
        '
        'Num_Factura
        '
        Me.Num_Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Num_Factura.DataPropertyName = "Num_Factura"
        Me.Num_Factura.HeaderText = "Num_Factura"
        Me.Num_Factura.Name = "numpedido"
        Me.Num_Factura.ReadOnly = True
        Me.Num_Factura.Visible = False
        '
        'recargo_item
        '
        Me.recargo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.recargo_item.DataPropertyName = "recargo_item"
        Me.recargo_item.HeaderText = "recargo_item"
        Me.recargo_item.Name = "recargo_item"
        Me.recargo_item.ReadOnly = True
        Me.recargo_item.Visible = False
        '
        'ProductoDeMenu
        '
        Me.ProductoDeMenu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductoDeMenu.DataPropertyName = "ProductoDeMenu"
        Me.ProductoDeMenu.HeaderText = "ProductoDeMenu"
        Me.ProductoDeMenu.Name = "ProductoDeMenu"
        Me.ProductoDeMenu.ReadOnly = True
        Me.ProductoDeMenu.Visible = False
        '
        'Menu_item
        '
        Me.Menu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Menu_item.DataPropertyName = "Menu_item"
        Me.Menu_item.HeaderText = "Menu_item"
        Me.Menu_item.Name = "Menu_item"
        Me.Menu_item.ReadOnly = True
        Me.Menu_item.Visible = False
        '
        'CodMenu_item
        '
        Me.CodMenu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CodMenu_item.DataPropertyName = "CodMenu_item"
        Me.CodMenu_item.HeaderText = "CodMenu_item"
        Me.CodMenu_item.Name = "CodMenu_item"
        Me.CodMenu_item.ReadOnly = True
        Me.CodMenu_item.Visible = False
        '
        'impuesto_item
        '
        Me.impuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.impuesto_item.DataPropertyName = "impuesto_item"
        Me.impuesto_item.HeaderText = "impuesto_item"
        Me.impuesto_item.Name = "impuesto_item"
        Me.impuesto_item.ReadOnly = True
        Me.impuesto_item.Visible = False
        '
        'servido
        '
        Me.servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.servido.DataPropertyName = "servido"
        Me.servido.HeaderText = "servido"
        Me.servido.Name = "servido"
        Me.servido.ReadOnly = True
        Me.servido.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.servido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.servido.Visible = False
        '
        'tipoimpuesto_item
        '
        Me.tipoimpuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipoimpuesto_item.DataPropertyName = "tipoimpuesto_item"
        Me.tipoimpuesto_item.HeaderText = "tipoimpuesto_item"
        Me.tipoimpuesto_item.Name = "tipoimpuesto_item"
        Me.tipoimpuesto_item.ReadOnly = True
        Me.tipoimpuesto_item.Visible = False
        '
        'codempleado_item
        '
        Me.codempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codempleado_item.DataPropertyName = "codempleado_item"
        Me.codempleado_item.HeaderText = "codempleado_item"
        Me.codempleado_item.Name = "codempleado_item"
        Me.codempleado_item.ReadOnly = True
        Me.codempleado_item.Visible = False
        '
        'codfamilia_item
        '
        Me.codfamilia_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codfamilia_item.DataPropertyName = "codfamilia_item"
        Me.codfamilia_item.HeaderText = "codfamilia_item"
        Me.codfamilia_item.Name = "codfamilia_item"
        Me.codfamilia_item.ReadOnly = True
        Me.codfamilia_item.Visible = False
        '
        'indice_item
        '
        Me.indice_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.indice_item.DataPropertyName = "indice_item"
        Me.indice_item.FillWeight = 10.0!
        Me.indice_item.HeaderText = "indice_item"
        Me.indice_item.Name = "Indice"
        Me.indice_item.ReadOnly = True
        Me.indice_item.Visible = False
        '
        'CodProducto
        '
        Me.CodProducto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.CodProducto.DefaultCellStyle = DataGridViewCellStyle10
        Me.CodProducto.FillWeight = 45.0!
        Me.CodProducto.HeaderText = "Cod."
        Me.CodProducto.Name = "producto"
        Me.CodProducto.ReadOnly = True
        Me.CodProducto.Visible = False
        '
        'orden
        '
        Me.orden.DataPropertyName = "orden"
        Me.orden.HeaderText = "Orden"
        Me.orden.Name = "Pedido"
        Me.orden.ReadOnly = True
        Me.orden.Visible = False
        '
        'ZonaImpresion
        '
        Me.ZonaImpresion.HeaderText = "ZonaImpresion"
        Me.ZonaImpresion.Name = "ZonaImpresion"
        Me.ZonaImpresion.ReadOnly = True
        Me.ZonaImpresion.Visible = False
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(193, 623)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(14, 13)
        Me.lblTotal.TabIndex = 365
        Me.lblTotal.Text = "0"
        Me.lblTotal.Visible = False
        '
        'lblTotalServidos
        '
        Me.lblTotalServidos.AutoSize = True
        Me.lblTotalServidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalServidos.Location = New System.Drawing.Point(6, 623)
        Me.lblTotalServidos.Name = "lblTotalServidos"
        Me.lblTotalServidos.Size = New System.Drawing.Size(172, 13)
        Me.lblTotalServidos.TabIndex = 364
        Me.lblTotalServidos.Text = "Marcar servidos: 0   de   0"
        Me.lblTotalServidos.Visible = False
        '
        'btnVerTodo
        '
        Me.btnVerTodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerTodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerTodo.Location = New System.Drawing.Point(210, 29)
        Me.btnVerTodo.Name = "btnVerTodo"
        Me.btnVerTodo.Size = New System.Drawing.Size(100, 30)
        Me.btnVerTodo.TabIndex = 361
        Me.btnVerTodo.Text = "Ver todo"
        Me.btnVerTodo.UseVisualStyleBackColor = True
        Me.btnVerTodo.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(209, 655)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 360
        Me.Label2.Text = "Ver platos marcados"
        '
        'btnVerServidos
        '
        Me.btnVerServidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerServidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerServidos.Location = New System.Drawing.Point(107, 29)
        Me.btnVerServidos.Name = "btnVerServidos"
        Me.btnVerServidos.Size = New System.Drawing.Size(100, 30)
        Me.btnVerServidos.TabIndex = 363
        Me.btnVerServidos.Text = "Ver Servidos"
        Me.btnVerServidos.UseVisualStyleBackColor = True
        Me.btnVerServidos.Visible = False
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(168, 653)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(39, 19)
        Me.Button2.TabIndex = 359
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 657)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 358
        Me.Label1.Text = "Ver platos terminados"
        '
        'btnVerNoServidos
        '
        Me.btnVerNoServidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerNoServidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerNoServidos.Location = New System.Drawing.Point(4, 29)
        Me.btnVerNoServidos.Name = "btnVerNoServidos"
        Me.btnVerNoServidos.Size = New System.Drawing.Size(100, 30)
        Me.btnVerNoServidos.TabIndex = 362
        Me.btnVerNoServidos.Text = "Ver No Servidos"
        Me.btnVerNoServidos.UseVisualStyleBackColor = True
        Me.btnVerNoServidos.Visible = False
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(9, 653)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(39, 19)
        Me.Button1.TabIndex = 357
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PanelPlatosHechos
        '
        Me.PanelPlatosHechos.Controls.Add(Me.lblSalon)
        Me.PanelPlatosHechos.Controls.Add(Me.lblMinutos)
        Me.PanelPlatosHechos.Controls.Add(Me.lblNomMesa)
        Me.PanelPlatosHechos.Controls.Add(Me.grid_detalles_hechos)
        Me.PanelPlatosHechos.Controls.Add(Me.Label12)
        Me.PanelPlatosHechos.Location = New System.Drawing.Point(1, 312)
        Me.PanelPlatosHechos.Name = "PanelPlatosHechos"
        Me.PanelPlatosHechos.Size = New System.Drawing.Size(410, 293)
        Me.PanelPlatosHechos.TabIndex = 366
        '
        'lblSalon
        '
        Me.lblSalon.AutoSize = True
        Me.lblSalon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalon.Location = New System.Drawing.Point(341, 22)
        Me.lblSalon.Name = "lblSalon"
        Me.lblSalon.Size = New System.Drawing.Size(47, 16)
        Me.lblSalon.TabIndex = 375
        Me.lblSalon.Text = "Zona 1"
        Me.lblSalon.Visible = False
        '
        'lblMinutos
        '
        Me.lblMinutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinutos.Location = New System.Drawing.Point(209, 270)
        Me.lblMinutos.Name = "lblMinutos"
        Me.lblMinutos.Size = New System.Drawing.Size(196, 23)
        Me.lblMinutos.TabIndex = 367
        Me.lblMinutos.Text = "Hace 5 minutos"
        '
        'lblNomMesa
        '
        Me.lblNomMesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomMesa.Location = New System.Drawing.Point(5, 270)
        Me.lblNomMesa.Name = "lblNomMesa"
        Me.lblNomMesa.Size = New System.Drawing.Size(198, 23)
        Me.lblNomMesa.TabIndex = 366
        Me.lblNomMesa.Text = "Mesa 23"
        '
        'grid_detalles_hechos
        '
        Me.grid_detalles_hechos.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grid_detalles_hechos.AllowUserToAddRows = False
        Me.grid_detalles_hechos.AllowUserToDeleteRows = False
        Me.grid_detalles_hechos.AllowUserToResizeColumns = False
        Me.grid_detalles_hechos.AllowUserToResizeRows = False
        Me.grid_detalles_hechos.BackgroundColor = System.Drawing.Color.White
        Me.grid_detalles_hechos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_detalles_hechos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grid_detalles_hechos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_detalles_hechos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombre_item_2, Me.Hora_servido_2, Me.idEnvio_2, Me.Imprimir, Me.unidades_item_2, Me.Primero_2, Me.Segundo_2, Me.Postre_2, Me.codigo_item_2, Me.precio_unit_item_2, Me.descuento_item_2, Me.nomempleado_item_2, Me.precio_2, Me.Num_Factura_2, Me.recargo_item_2, Me.ProductoDeMenu_2, Me.Menu_item_2, Me.CodMenu_item_2, Me.impuesto_item_2, Me.servido_2, Me.tipoimpuesto_item_2, Me.codempleado_item_2, Me.codfamilia_item_2, Me.indice_item_2, Me.CodProducto_2, Me.orden_2, Me.ZonaImpresion_2})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_detalles_hechos.DefaultCellStyle = DataGridViewCellStyle12
        Me.grid_detalles_hechos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_detalles_hechos.Location = New System.Drawing.Point(0, 46)
        Me.grid_detalles_hechos.MultiSelect = False
        Me.grid_detalles_hechos.Name = "grid_detalles_hechos"
        Me.grid_detalles_hechos.ReadOnly = True
        Me.grid_detalles_hechos.RowHeadersVisible = False
        Me.grid_detalles_hechos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_detalles_hechos.Size = New System.Drawing.Size(410, 217)
        Me.grid_detalles_hechos.TabIndex = 357
        '
        'nombre_item_2
        '
        Me.nombre_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item_2.DataPropertyName = "nombre_item"
        Me.nombre_item_2.FillWeight = 125.0!
        Me.nombre_item_2.HeaderText = "nombre_item"
        Me.nombre_item_2.Name = "EntregadoB"
        Me.nombre_item_2.ReadOnly = True
        '
        'Hora_servido_2
        '
        Me.Hora_servido_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Hora_servido_2.FillWeight = 30.0!
        Me.Hora_servido_2.HeaderText = "Hora_servido"
        Me.Hora_servido_2.Name = "HoraB"
        Me.Hora_servido_2.ReadOnly = True
        Me.Hora_servido_2.Width = 60
        '
        'idEnvio_2
        '
        Me.idEnvio_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.idEnvio_2.DataPropertyName = "idEnvio"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.idEnvio_2.DefaultCellStyle = DataGridViewCellStyle13
        Me.idEnvio_2.FillWeight = 30.0!
        Me.idEnvio_2.HeaderText = "Item_nuevo"
        Me.idEnvio_2.Name = "idenviob"
        Me.idEnvio_2.ReadOnly = True
        Me.idEnvio_2.Width = 60
        '
        'Imprimir
        '
        Me.Imprimir.DataPropertyName = "Imprimir"
        Me.Imprimir.HeaderText = "Imprimir"
        Me.Imprimir.Name = "PreparadoEn"
        Me.Imprimir.ReadOnly = True
        '
        'unidades_item_2
        '
        Me.unidades_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.unidades_item_2.DataPropertyName = "unidades_item"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.unidades_item_2.DefaultCellStyle = DataGridViewCellStyle14
        Me.unidades_item_2.FillWeight = 25.0!
        Me.unidades_item_2.HeaderText = "unidades"
        Me.unidades_item_2.Name = "cantidadB"
        Me.unidades_item_2.ReadOnly = True
        Me.unidades_item_2.Visible = False
        '
        'Primero_2
        '
        Me.Primero_2.DataPropertyName = "Primero"
        Me.Primero_2.HeaderText = "Primero"
        Me.Primero_2.Name = "Primero_2"
        Me.Primero_2.ReadOnly = True
        Me.Primero_2.Visible = False
        '
        'Segundo_2
        '
        Me.Segundo_2.DataPropertyName = "Segundo"
        Me.Segundo_2.HeaderText = "Segundo"
        Me.Segundo_2.Name = "Segundo_2"
        Me.Segundo_2.ReadOnly = True
        Me.Segundo_2.Visible = False
        '
        'Postre_2
        '
        Me.Postre_2.DataPropertyName = "Postre"
        Me.Postre_2.HeaderText = "Postre"
        Me.Postre_2.Name = "Postre_2"
        Me.Postre_2.ReadOnly = True
        Me.Postre_2.Visible = False
        '
        'codigo_item_2
        '
        Me.codigo_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codigo_item_2.DataPropertyName = "codigo_item"
        Me.codigo_item_2.HeaderText = "codigo_item"
        Me.codigo_item_2.Name = "codigo_item_2"
        Me.codigo_item_2.ReadOnly = True
        Me.codigo_item_2.Visible = False
        '
        'precio_unit_item_2
        '
        Me.precio_unit_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_unit_item_2.DataPropertyName = "precio_unit_item"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle15.Format = "n2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.precio_unit_item_2.DefaultCellStyle = DataGridViewCellStyle15
        Me.precio_unit_item_2.FillWeight = 50.0!
        Me.precio_unit_item_2.HeaderText = "Precio"
        Me.precio_unit_item_2.Name = "precio_unit_item_2"
        Me.precio_unit_item_2.ReadOnly = True
        Me.precio_unit_item_2.Visible = False
        '
        'descuento_item_2
        '
        Me.descuento_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descuento_item_2.DataPropertyName = "descuento_item"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle16.Format = "n2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.descuento_item_2.DefaultCellStyle = DataGridViewCellStyle16
        Me.descuento_item_2.FillWeight = 25.0!
        Me.descuento_item_2.HeaderText = "descuento_item"
        Me.descuento_item_2.Name = "descuento_item_2"
        Me.descuento_item_2.ReadOnly = True
        Me.descuento_item_2.Visible = False
        '
        'nomempleado_item_2
        '
        Me.nomempleado_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomempleado_item_2.DataPropertyName = "nomempleado_item"
        Me.nomempleado_item_2.HeaderText = "Camarero"
        Me.nomempleado_item_2.Name = "nomempleado_item_2"
        Me.nomempleado_item_2.ReadOnly = True
        Me.nomempleado_item_2.Visible = False
        '
        'precio_2
        '
        Me.precio_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.precio_2.DataPropertyName = "Precio"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle17.Format = "n2"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.precio_2.DefaultCellStyle = DataGridViewCellStyle17
        Me.precio_2.FillWeight = 40.0!
        Me.precio_2.HeaderText = "Precio"
        Me.precio_2.Name = "precio_2"
        Me.precio_2.ReadOnly = True
        Me.precio_2.Visible = False
        '
        'Num_Factura_2
        '
        Me.Num_Factura_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Num_Factura_2.DataPropertyName = "Num_Factura"
        Me.Num_Factura_2.HeaderText = "Num_Factura"
        Me.Num_Factura_2.Name = "numpedidoB"
        Me.Num_Factura_2.ReadOnly = True
        Me.Num_Factura_2.Visible = False
        '
        'recargo_item_2
        '
        Me.recargo_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.recargo_item_2.DataPropertyName = "recargo_item"
        Me.recargo_item_2.HeaderText = "recargo_item"
        Me.recargo_item_2.Name = "recargo_item_2"
        Me.recargo_item_2.ReadOnly = True
        Me.recargo_item_2.Visible = False
        '
        'ProductoDeMenu_2
        '
        Me.ProductoDeMenu_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductoDeMenu_2.DataPropertyName = "ProductoDeMenu"
        Me.ProductoDeMenu_2.HeaderText = "ProductoDeMenu"
        Me.ProductoDeMenu_2.Name = "ProductoDeMenu_2"
        Me.ProductoDeMenu_2.ReadOnly = True
        Me.ProductoDeMenu_2.Visible = False
        '
        'Menu_item_2
        '
        Me.Menu_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Menu_item_2.DataPropertyName = "Menu_item"
        Me.Menu_item_2.HeaderText = "Menu_item"
        Me.Menu_item_2.Name = "Menu_item_2"
        Me.Menu_item_2.ReadOnly = True
        Me.Menu_item_2.Visible = False
        '
        'CodMenu_item_2
        '
        Me.CodMenu_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CodMenu_item_2.DataPropertyName = "CodMenu_item"
        Me.CodMenu_item_2.HeaderText = "CodMenu_item"
        Me.CodMenu_item_2.Name = "CodMenu_item_2"
        Me.CodMenu_item_2.ReadOnly = True
        Me.CodMenu_item_2.Visible = False
        '
        'impuesto_item_2
        '
        Me.impuesto_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.impuesto_item_2.DataPropertyName = "impuesto_item"
        Me.impuesto_item_2.HeaderText = "impuesto_item"
        Me.impuesto_item_2.Name = "impuesto_item_2"
        Me.impuesto_item_2.ReadOnly = True
        Me.impuesto_item_2.Visible = False
        '
        'servido_2
        '
        Me.servido_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.servido_2.DataPropertyName = "servido"
        Me.servido_2.HeaderText = "servido"
        Me.servido_2.Name = "servido_2"
        Me.servido_2.ReadOnly = True
        Me.servido_2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.servido_2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.servido_2.Visible = False
        '
        'tipoimpuesto_item_2
        '
        Me.tipoimpuesto_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipoimpuesto_item_2.DataPropertyName = "tipoimpuesto_item"
        Me.tipoimpuesto_item_2.HeaderText = "tipoimpuesto_item"
        Me.tipoimpuesto_item_2.Name = "tipoimpuesto_item_2"
        Me.tipoimpuesto_item_2.ReadOnly = True
        Me.tipoimpuesto_item_2.Visible = False
        '
        'codempleado_item_2
        '
        Me.codempleado_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codempleado_item_2.DataPropertyName = "codempleado_item"
        Me.codempleado_item_2.HeaderText = "codempleado_item"
        Me.codempleado_item_2.Name = "codempleado_item_2"
        Me.codempleado_item_2.ReadOnly = True
        Me.codempleado_item_2.Visible = False
        '
        'codfamilia_item_2
        '
        Me.codfamilia_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codfamilia_item_2.DataPropertyName = "codfamilia_item"
        Me.codfamilia_item_2.HeaderText = "codfamilia_item"
        Me.codfamilia_item_2.Name = "codfamilia_item_2"
        Me.codfamilia_item_2.ReadOnly = True
        Me.codfamilia_item_2.Visible = False
        '
        'indice_item_2
        '
        Me.indice_item_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.indice_item_2.DataPropertyName = "indice_item"
        Me.indice_item_2.FillWeight = 10.0!
        Me.indice_item_2.HeaderText = "indice_item"
        Me.indice_item_2.Name = "IndiceB"
        Me.indice_item_2.ReadOnly = True
        Me.indice_item_2.Visible = False
        '
        'CodProducto_2
        '
        Me.CodProducto_2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.CodProducto_2.DefaultCellStyle = DataGridViewCellStyle18
        Me.CodProducto_2.FillWeight = 45.0!
        Me.CodProducto_2.HeaderText = "Cod."
        Me.CodProducto_2.Name = "Caducidad"
        Me.CodProducto_2.ReadOnly = True
        Me.CodProducto_2.Visible = False
        '
        'orden_2
        '
        Me.orden_2.DataPropertyName = "orden"
        Me.orden_2.HeaderText = "Orden"
        Me.orden_2.Name = "PedidoB"
        Me.orden_2.ReadOnly = True
        Me.orden_2.Visible = False
        '
        'ZonaImpresion_2
        '
        Me.ZonaImpresion_2.HeaderText = "ZonaImpresion"
        Me.ZonaImpresion_2.Name = "ZonaImpresion_2"
        Me.ZonaImpresion_2.ReadOnly = True
        Me.ZonaImpresion_2.Visible = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(-1, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(413, 16)
        Me.Label12.TabIndex = 376
        Me.Label12.Text = "Ultimos platos servidos"
        '
        'lblHora
        '
        Me.lblHora.AutoSize = True
        Me.lblHora.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHora.Location = New System.Drawing.Point(190, 7)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(72, 16)
        Me.lblHora.TabIndex = 369
        Me.lblHora.Text = "lblHora"
        '
        'lblSegActualizacion
        '
        Me.lblSegActualizacion.AutoSize = True
        Me.lblSegActualizacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSegActualizacion.Location = New System.Drawing.Point(320, -2)
        Me.lblSegActualizacion.Name = "lblSegActualizacion"
        Me.lblSegActualizacion.Size = New System.Drawing.Size(72, 32)
        Me.lblSegActualizacion.TabIndex = 367
        Me.lblSegActualizacion.Text = "1000"
        '
        'PanelSinVentas
        '
        Me.PanelSinVentas.BackColor = System.Drawing.Color.Transparent
        Me.PanelSinVentas.ColorActivado = False
        Me.PanelSinVentas.ColorFondoPanel = System.Drawing.Color.Transparent
        Me.PanelSinVentas.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelSinVentas.ColorVisible = False
        Me.PanelSinVentas.FlechaDerVisible = True
        Me.PanelSinVentas.FlechaIzqVisible = True
        Me.PanelSinVentas.Location = New System.Drawing.Point(118, 204)
        Me.PanelSinVentas.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PanelSinVentas.MovimientoActivado = False
        Me.PanelSinVentas.MovimientoVisible = False
        Me.PanelSinVentas.Name = "PanelSinVentas"
        Me.PanelSinVentas.NumColumnasPanelInterno = 5
        Me.PanelSinVentas.NumFilasPanelInterno = 4
        Me.PanelSinVentas.Size = New System.Drawing.Size(500, 387)
        Me.PanelSinVentas.TabIndex = 371
        Me.PanelSinVentas.Tag = "1"
        Me.PanelSinVentas.Visible = False
        '
        'panelVentasActivas
        '
        Me.panelVentasActivas.BackColor = System.Drawing.Color.Transparent
        Me.panelVentasActivas.ColorActivado = False
        Me.panelVentasActivas.ColorFondoPanel = System.Drawing.Color.Transparent
        Me.panelVentasActivas.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.panelVentasActivas.ColorVisible = False
        Me.panelVentasActivas.FlechaDerVisible = True
        Me.panelVentasActivas.FlechaIzqVisible = True
        Me.panelVentasActivas.Location = New System.Drawing.Point(10, 204)
        Me.panelVentasActivas.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.panelVentasActivas.MovimientoActivado = False
        Me.panelVentasActivas.MovimientoVisible = False
        Me.panelVentasActivas.Name = "panelVentasActivas"
        Me.panelVentasActivas.NumColumnasPanelInterno = 5
        Me.panelVentasActivas.NumFilasPanelInterno = 4
        Me.panelVentasActivas.Size = New System.Drawing.Size(500, 387)
        Me.panelVentasActivas.TabIndex = 247
        Me.panelVentasActivas.Tag = "1"
        '
        'btnPedidosServidos
        '
        Me.btnPedidosServidos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPedidosServidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPedidosServidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPedidosServidos.Location = New System.Drawing.Point(293, 159)
        Me.btnPedidosServidos.Name = "btnPedidosServidos"
        Me.btnPedidosServidos.Size = New System.Drawing.Size(290, 45)
        Me.btnPedidosServidos.TabIndex = 373
        Me.btnPedidosServidos.Text = "VER SERVIDOS"
        Me.btnPedidosServidos.UseVisualStyleBackColor = True
        '
        'btnMostrarSinServir
        '
        Me.btnMostrarSinServir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnMostrarSinServir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMostrarSinServir.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostrarSinServir.Location = New System.Drawing.Point(6, 159)
        Me.btnMostrarSinServir.Name = "btnMostrarSinServir"
        Me.btnMostrarSinServir.Size = New System.Drawing.Size(290, 45)
        Me.btnMostrarSinServir.TabIndex = 372
        Me.btnMostrarSinServir.Text = "VER SIN SERVIR"
        Me.btnMostrarSinServir.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(4, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(577, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Presiona las mesas para ver que platos tienen pendientes"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnConfiguracion
        '
        Me.btnConfiguracion.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnConfiguracion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfiguracion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfiguracion.Image = CType(resources.GetObject("btnConfiguracion.Image"), System.Drawing.Image)
        Me.btnConfiguracion.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfiguracion.Location = New System.Drawing.Point(3, 599)
        Me.btnConfiguracion.Name = "btnConfiguracion"
        Me.btnConfiguracion.Size = New System.Drawing.Size(291, 59)
        Me.btnConfiguracion.TabIndex = 364
        Me.btnConfiguracion.Text = "Configuracion"
        Me.btnConfiguracion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConfiguracion.UseVisualStyleBackColor = True
        '
        'bt_salir_salones
        '
        Me.bt_salir_salones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir_salones.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_salir_salones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir_salones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir_salones.ForeColor = System.Drawing.Color.Black
        Me.bt_salir_salones.Image = CType(resources.GetObject("bt_salir_salones.Image"), System.Drawing.Image)
        Me.bt_salir_salones.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir_salones.Location = New System.Drawing.Point(294, 599)
        Me.bt_salir_salones.Name = "bt_salir_salones"
        Me.bt_salir_salones.Size = New System.Drawing.Size(289, 59)
        Me.bt_salir_salones.TabIndex = 236
        Me.bt_salir_salones.Text = "Salir"
        Me.bt_salir_salones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir_salones.UseVisualStyleBackColor = True
        '
        'tmrActualizar
        '
        Me.tmrActualizar.Interval = 1000
        '
        'tmrHora
        '
        Me.tmrHora.Enabled = True
        Me.tmrHora.Interval = 1000
        '
        'fr_Separacion_H1
        '
        Me.fr_Separacion_H1.BackColor = System.Drawing.Color.DarkRed
        Me.fr_Separacion_H1.Location = New System.Drawing.Point(-2, 661)
        Me.fr_Separacion_H1.Name = "fr_Separacion_H1"
        Me.fr_Separacion_H1.Size = New System.Drawing.Size(585, 1)
        Me.fr_Separacion_H1.TabIndex = 384
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.panel_salones)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Visor de cocina"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panel_salones.ResumeLayout(False)
        Me.panel_salones.PerformLayout()
        Me.PanelConfig.ResumeLayout(False)
        Me.PanelConfig.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelectorSeg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPlatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGrid.ResumeLayout(False)
        Me.PanelGrid.PerformLayout()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPlatosHechos.ResumeLayout(False)
        Me.PanelPlatosHechos.PerformLayout()
        CType(Me.grid_detalles_hechos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
End Namespace

Namespace Proveedores
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._componentContainer = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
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
        Me.bt_1 = New System.Windows.Forms.Button()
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdBuscar = New System.Windows.Forms.Button()
        Me.bt_aceptar = New System.Windows.Forms.Button()
        Me.bt_cancelar = New System.Windows.Forms.Button()
        Me.cmdeliminar = New System.Windows.Forms.Button()
        Me.cmdmodificar = New System.Windows.Forms.Button()
        Me.cmdnuevo = New System.Windows.Forms.Button()
        Me.cmdsalir = New System.Windows.Forms.Button()
        Me.PanelTactil_proveedores = New PanelTactil2017.PanelTactil()
        Me.lb_datonombre = New System.Windows.Forms.Label()
        Me.lb_titulogrid = New System.Windows.Forms.Label()
        Me.grid_productosproveedor = New System.Windows.Forms.DataGridView()
        Me.txt_diavisita = New System.Windows.Forms.TextBox()
        Me.lb_diavisita = New System.Windows.Forms.Label()
        Me.txt_cuenta = New System.Windows.Forms.TextBox()
        Me.lb_cuenta = New System.Windows.Forms.Label()
        Me.txt_banco = New System.Windows.Forms.TextBox()
        Me.lb_banco = New System.Windows.Forms.Label()
        Me.txt_diapago = New System.Windows.Forms.TextBox()
        Me.lb_diapago = New System.Windows.Forms.Label()
        Me.txt_formapago = New System.Windows.Forms.TextBox()
        Me.lb_formapago = New System.Windows.Forms.Label()
        Me.txt_observaciones = New System.Windows.Forms.TextBox()
        Me.lb_observaciones = New System.Windows.Forms.Label()
        Me.txt_mail = New System.Windows.Forms.TextBox()
        Me.lb_mail = New System.Windows.Forms.Label()
        Me.txt_movil = New System.Windows.Forms.TextBox()
        Me.lb_movil = New System.Windows.Forms.Label()
        Me.txt_telefono = New System.Windows.Forms.TextBox()
        Me.lb_telefono = New System.Windows.Forms.Label()
        Me.txt_direccion = New System.Windows.Forms.TextBox()
        Me.lb_direccion = New System.Windows.Forms.Label()
        Me.txt_poblacion = New System.Windows.Forms.TextBox()
        Me.lb_poblacion = New System.Windows.Forms.Label()
        Me.txt_cp = New System.Windows.Forms.TextBox()
        Me.lb_cp = New System.Windows.Forms.Label()
        Me.txt_provincia = New System.Windows.Forms.TextBox()
        Me.lb_provincia = New System.Windows.Forms.Label()
        Me.txt_pais = New System.Windows.Forms.TextBox()
        Me.lb_pais = New System.Windows.Forms.Label()
        Me.txt_nif = New System.Windows.Forms.TextBox()
        Me.lb_nif = New System.Windows.Forms.Label()
        Me.txt_contacto = New System.Windows.Forms.TextBox()
        Me.lb_contacto = New System.Windows.Forms.Label()
        Me.txt_nombre = New System.Windows.Forms.TextBox()
        Me.lb_nombre = New System.Windows.Forms.Label()
        Me.SeparacionSuperior = New System.Windows.Forms.Panel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lb_proveedores = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me._componentContainer)
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.PanelFondo.SuspendLayout()
        Me.PanelTeclado.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_productosproveedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SeparacionSuperior.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'PanelFondo
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.LineaHorizontal1)
        Me.PanelFondo.Controls.Add(Me.PanelTeclado)
        Me.PanelFondo.Controls.Add(Me.Panel1)
        Me.PanelFondo.Controls.Add(Me.PanelTactil_proveedores)
        Me.PanelFondo.Controls.Add(Me.lb_datonombre)
        Me.PanelFondo.Controls.Add(Me.lb_titulogrid)
        Me.PanelFondo.Controls.Add(Me.grid_productosproveedor)
        Me.PanelFondo.Controls.Add(Me.txt_diavisita)
        Me.PanelFondo.Controls.Add(Me.lb_diavisita)
        Me.PanelFondo.Controls.Add(Me.txt_cuenta)
        Me.PanelFondo.Controls.Add(Me.lb_cuenta)
        Me.PanelFondo.Controls.Add(Me.txt_banco)
        Me.PanelFondo.Controls.Add(Me.lb_banco)
        Me.PanelFondo.Controls.Add(Me.txt_diapago)
        Me.PanelFondo.Controls.Add(Me.lb_diapago)
        Me.PanelFondo.Controls.Add(Me.txt_formapago)
        Me.PanelFondo.Controls.Add(Me.lb_formapago)
        Me.PanelFondo.Controls.Add(Me.txt_observaciones)
        Me.PanelFondo.Controls.Add(Me.lb_observaciones)
        Me.PanelFondo.Controls.Add(Me.txt_mail)
        Me.PanelFondo.Controls.Add(Me.lb_mail)
        Me.PanelFondo.Controls.Add(Me.txt_movil)
        Me.PanelFondo.Controls.Add(Me.lb_movil)
        Me.PanelFondo.Controls.Add(Me.txt_telefono)
        Me.PanelFondo.Controls.Add(Me.lb_telefono)
        Me.PanelFondo.Controls.Add(Me.txt_direccion)
        Me.PanelFondo.Controls.Add(Me.lb_direccion)
        Me.PanelFondo.Controls.Add(Me.txt_poblacion)
        Me.PanelFondo.Controls.Add(Me.lb_poblacion)
        Me.PanelFondo.Controls.Add(Me.txt_cp)
        Me.PanelFondo.Controls.Add(Me.lb_cp)
        Me.PanelFondo.Controls.Add(Me.txt_provincia)
        Me.PanelFondo.Controls.Add(Me.lb_provincia)
        Me.PanelFondo.Controls.Add(Me.txt_pais)
        Me.PanelFondo.Controls.Add(Me.lb_pais)
        Me.PanelFondo.Controls.Add(Me.txt_nif)
        Me.PanelFondo.Controls.Add(Me.lb_nif)
        Me.PanelFondo.Controls.Add(Me.txt_contacto)
        Me.PanelFondo.Controls.Add(Me.lb_contacto)
        Me.PanelFondo.Controls.Add(Me.txt_nombre)
        Me.PanelFondo.Controls.Add(Me.lb_nombre)
        Me.PanelFondo.Controls.Add(Me.SeparacionSuperior)
        Me.PanelFondo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.TabIndex = 0
        'LineaHorizontal1
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 56)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 363
        'PanelTeclado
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
        Me.PanelTeclado.Location = New System.Drawing.Point(6, 476)
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.Size = New System.Drawing.Size(1003, 181)
        Me.PanelTeclado.TabIndex = 362
        'bt_8
        Me.bt_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_8.Image = CType(resources.GetObject("bt_8.Image"), System.Drawing.Image)
        Me.bt_8.Location = New System.Drawing.Point(822, 1)
        Me.bt_8.Name = "bt_8"
        Me.bt_8.Size = New System.Drawing.Size(60, 60)
        Me.bt_8.TabIndex = 263
        Me.bt_8.Tag = "20"
        Me.bt_8.UseVisualStyleBackColor = True
        'Button24
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(203, 119)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(60, 60)
        Me.Button24.TabIndex = 305
        Me.Button24.Tag = "v"
        Me.Button24.Text = "v"
        Me.Button24.UseVisualStyleBackColor = True
        'bt_9
        Me.bt_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_9.Image = CType(resources.GetObject("bt_9.Image"), System.Drawing.Image)
        Me.bt_9.Location = New System.Drawing.Point(881, 1)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.Size = New System.Drawing.Size(60, 60)
        Me.bt_9.TabIndex = 264
        Me.bt_9.Tag = "22"
        Me.bt_9.UseVisualStyleBackColor = True
        'Button25
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(22, 1)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(60, 60)
        Me.Button25.TabIndex = 304
        Me.Button25.Tag = "K"
        Me.Button25.Text = "K"
        Me.Button25.UseVisualStyleBackColor = True
        'bt_6
        Me.bt_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_6.Image = CType(resources.GetObject("bt_6.Image"), System.Drawing.Image)
        Me.bt_6.Location = New System.Drawing.Point(881, 60)
        Me.bt_6.Name = "bt_6"
        Me.bt_6.Size = New System.Drawing.Size(60, 60)
        Me.bt_6.TabIndex = 265
        Me.bt_6.Tag = "19"
        Me.bt_6.UseVisualStyleBackColor = True
        'Button26
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(144, 119)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(60, 60)
        Me.Button26.TabIndex = 303
        Me.Button26.Tag = "f"
        Me.Button26.Text = "f"
        Me.Button26.UseVisualStyleBackColor = True
        'bt_5
        Me.bt_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_5.Image = CType(resources.GetObject("bt_5.Image"), System.Drawing.Image)
        Me.bt_5.Location = New System.Drawing.Point(822, 60)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.Size = New System.Drawing.Size(60, 60)
        Me.bt_5.TabIndex = 266
        Me.bt_5.Tag = "17"
        Me.bt_5.UseVisualStyleBackColor = True
        'Button27
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(85, 119)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(60, 60)
        Me.Button27.TabIndex = 302
        Me.Button27.Tag = "h"
        Me.Button27.Text = "h"
        Me.Button27.UseVisualStyleBackColor = True
        'bt_4
        Me.bt_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_4.Image = CType(resources.GetObject("bt_4.Image"), System.Drawing.Image)
        Me.bt_4.Location = New System.Drawing.Point(764, 60)
        Me.bt_4.Name = "bt_4"
        Me.bt_4.Size = New System.Drawing.Size(60, 60)
        Me.bt_4.TabIndex = 267
        Me.bt_4.Tag = "16"
        Me.bt_4.UseVisualStyleBackColor = True
        'Button28
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(27, 119)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(60, 60)
        Me.Button28.TabIndex = 301
        Me.Button28.Tag = "j"
        Me.Button28.Text = "j"
        Me.Button28.UseVisualStyleBackColor = True
        'bt_1
        Me.bt_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_1.Image = CType(resources.GetObject("bt_1.Image"), System.Drawing.Image)
        Me.bt_1.Location = New System.Drawing.Point(764, 119)
        Me.bt_1.Name = "bt_1"
        Me.bt_1.Size = New System.Drawing.Size(60, 60)
        Me.bt_1.TabIndex = 268
        Me.bt_1.Tag = "11"
        Me.bt_1.UseVisualStyleBackColor = True
        'bt_2
        Me.bt_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_2.Image = CType(resources.GetObject("bt_2.Image"), System.Drawing.Image)
        Me.bt_2.Location = New System.Drawing.Point(822, 119)
        Me.bt_2.Name = "bt_2"
        Me.bt_2.Size = New System.Drawing.Size(60, 60)
        Me.bt_2.TabIndex = 269
        Me.bt_2.Tag = "12"
        Me.bt_2.UseVisualStyleBackColor = True
        'bt_3
        Me.bt_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_3.Image = CType(resources.GetObject("bt_3.Image"), System.Drawing.Image)
        Me.bt_3.Location = New System.Drawing.Point(881, 119)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.Size = New System.Drawing.Size(60, 60)
        Me.bt_3.TabIndex = 270
        Me.bt_3.Tag = "13"
        Me.bt_3.UseVisualStyleBackColor = True
        'bt_7
        Me.bt_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_7.Image = CType(resources.GetObject("bt_7.Image"), System.Drawing.Image)
        Me.bt_7.Location = New System.Drawing.Point(764, 1)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.Size = New System.Drawing.Size(60, 60)
        Me.bt_7.TabIndex = 271
        Me.bt_7.Tag = "18"
        Me.bt_7.UseVisualStyleBackColor = True
        'Button32
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(140, 1)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(60, 60)
        Me.Button32.TabIndex = 297
        Me.Button32.Tag = "t"
        Me.Button32.Text = "t"
        Me.Button32.UseVisualStyleBackColor = True
        'bt_0
        Me.bt_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_0.Image = CType(resources.GetObject("bt_0.Image"), System.Drawing.Image)
        Me.bt_0.Location = New System.Drawing.Point(940, 1)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.Size = New System.Drawing.Size(60, 119)
        Me.bt_0.TabIndex = 272
        Me.bt_0.Tag = "9"
        Me.bt_0.UseVisualStyleBackColor = True
        'Button33
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(81, 1)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(60, 60)
        Me.Button33.TabIndex = 296
        Me.Button33.Tag = "s"
        Me.Button33.Text = "s"
        Me.Button33.UseVisualStyleBackColor = True
        'bt_ce
        Me.bt_ce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ce.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_ce.Location = New System.Drawing.Point(940, 119)
        Me.bt_ce.Name = "bt_ce"
        Me.bt_ce.Size = New System.Drawing.Size(60, 60)
        Me.bt_ce.TabIndex = 273
        Me.bt_ce.Tag = "CE"
        Me.bt_ce.Text = "CE"
        Me.bt_ce.UseVisualStyleBackColor = True
        'Button11
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(435, 1)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 60)
        Me.Button11.TabIndex = 274
        Me.Button11.Tag = "ñ"
        Me.Button11.Text = "ñ"
        Me.Button11.UseVisualStyleBackColor = True
        'Button13
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(439, 119)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(132, 60)
        Me.Button13.TabIndex = 294
        Me.Button13.Tag = "b"
        Me.Button13.Text = "b"
        Me.Button13.UseVisualStyleBackColor = True
        'Button10
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(494, 1)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(60, 60)
        Me.Button10.TabIndex = 275
        Me.Button10.Tag = "ó"
        Me.Button10.Text = "ó"
        Me.Button10.UseVisualStyleBackColor = True
        'Button14
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(199, 1)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(60, 60)
        Me.Button14.TabIndex = 293
        Me.Button14.Tag = "l"
        Me.Button14.Text = "l"
        Me.Button14.UseVisualStyleBackColor = True
        'Button9
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(612, 1)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(141, 60)
        Me.Button9.TabIndex = 276
        Me.Button9.Tag = "á"
        Me.Button9.Text = "á"
        Me.Button9.UseVisualStyleBackColor = True
        'Button15
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(380, 119)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(60, 60)
        Me.Button15.TabIndex = 292
        Me.Button15.Tag = "n"
        Me.Button15.Text = "n"
        Me.Button15.UseVisualStyleBackColor = True
        'Button16
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(321, 119)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(60, 60)
        Me.Button16.TabIndex = 291
        Me.Button16.Tag = "m"
        Me.Button16.Text = "m"
        Me.Button16.UseVisualStyleBackColor = True
        'Button17
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(262, 119)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(60, 60)
        Me.Button17.TabIndex = 290
        Me.Button17.Tag = "ñ"
        Me.Button17.Text = "ñ"
        Me.Button17.UseVisualStyleBackColor = True
        'Button5
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(570, 119)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 60)
        Me.Button5.TabIndex = 280
        Me.Button5.Tag = "z"
        Me.Button5.Text = "z"
        Me.Button5.UseVisualStyleBackColor = True
        'Button2
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(629, 119)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 60)
        Me.Button2.TabIndex = 281
        Me.Button2.Tag = "x"
        Me.Button2.Text = "x"
        Me.Button2.UseVisualStyleBackColor = True
        'Button21
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(376, 1)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(60, 60)
        Me.Button21.TabIndex = 282
        Me.Button21.Tag = "ć"
        Me.Button21.Text = "ć"
        Me.Button21.UseVisualStyleBackColor = True
        'Button22
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(317, 1)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(60, 60)
        Me.Button22.TabIndex = 286
        Me.Button22.Tag = "é"
        Me.Button22.Text = "é"
        Me.Button22.UseVisualStyleBackColor = True
        'Button34
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.Location = New System.Drawing.Point(688, 60)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(65, 119)
        Me.Button34.TabIndex = 283
        Me.Button34.Tag = "ú"
        Me.Button34.Text = "ú"
        Me.Button34.UseVisualStyleBackColor = True
        'Button35
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(258, 1)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(60, 60)
        Me.Button35.TabIndex = 285
        Me.Button35.Tag = "í"
        Me.Button35.Text = "í"
        Me.Button35.UseVisualStyleBackColor = True
        'Button36
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button36.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(553, 1)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(60, 60)
        Me.Button36.TabIndex = 284
        Me.Button36.Tag = "ý"
        Me.Button36.Text = "ý"
        Me.Button36.UseVisualStyleBackColor = True
        'Button23
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(216, 60)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(60, 60)
        Me.Button23.TabIndex = 306
        Me.Button23.Tag = "u"
        Me.Button23.Text = "u"
        Me.Button23.UseVisualStyleBackColor = True
        'Button29
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(39, 60)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(60, 60)
        Me.Button29.TabIndex = 300
        Me.Button29.Tag = "i"
        Me.Button29.Text = "i"
        Me.Button29.UseVisualStyleBackColor = True
        'Button30
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(98, 60)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(60, 60)
        Me.Button30.TabIndex = 299
        Me.Button30.Tag = "r"
        Me.Button30.Text = "r"
        Me.Button30.UseVisualStyleBackColor = True
        'Button31
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(157, 60)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(60, 60)
        Me.Button31.TabIndex = 298
        Me.Button31.Tag = "e"
        Me.Button31.Text = "e"
        Me.Button31.UseVisualStyleBackColor = True
        'Button12
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(452, 60)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 60)
        Me.Button12.TabIndex = 295
        Me.Button12.Tag = "n"
        Me.Button12.Text = "n"
        Me.Button12.UseVisualStyleBackColor = True
        'Button8
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(570, 60)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 60)
        Me.Button8.TabIndex = 277
        Me.Button8.Tag = "d"
        Me.Button8.Text = "d"
        Me.Button8.UseVisualStyleBackColor = True
        'Button7
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(511, 60)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 60)
        Me.Button7.TabIndex = 278
        Me.Button7.Tag = "c"
        Me.Button7.Text = "c"
        Me.Button7.UseVisualStyleBackColor = True
        'Button6
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(629, 60)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 60)
        Me.Button6.TabIndex = 279
        Me.Button6.Tag = "v"
        Me.Button6.Text = "v"
        Me.Button6.UseVisualStyleBackColor = True
        'Button18
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(275, 60)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(60, 60)
        Me.Button18.TabIndex = 289
        Me.Button18.Tag = "p"
        Me.Button18.Text = "p"
        Me.Button18.UseVisualStyleBackColor = True
        'Button19
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(334, 60)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(60, 60)
        Me.Button19.TabIndex = 288
        Me.Button19.Tag = "o"
        Me.Button19.Text = "o"
        Me.Button19.UseVisualStyleBackColor = True
        'Button20
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(393, 60)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(60, 60)
        Me.Button20.TabIndex = 287
        Me.Button20.Tag = "y"
        Me.Button20.Text = "y"
        Me.Button20.UseVisualStyleBackColor = True
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.BotonAyuda1)
        Me.Panel1.Controls.Add(Me.cmdBuscar)
        Me.Panel1.Controls.Add(Me.bt_aceptar)
        Me.Panel1.Controls.Add(Me.bt_cancelar)
        Me.Panel1.Controls.Add(Me.cmdeliminar)
        Me.Panel1.Controls.Add(Me.cmdmodificar)
        Me.Panel1.Controls.Add(Me.cmdnuevo)
        Me.Panel1.Controls.Add(Me.cmdsalir)
        Me.Panel1.Location = New System.Drawing.Point(0, 660)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 62)
        Me.Panel1.TabIndex = 261
        'cmdBuscar
        Me.cmdBuscar.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdBuscar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdBuscar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscar.ForeColor = System.Drawing.Color.Black
        Me.cmdBuscar.Image = CType(resources.GetObject("cmdBuscar.Image"), System.Drawing.Image)
        Me.cmdBuscar.Location = New System.Drawing.Point(61, 2)
        Me.cmdBuscar.Name = "cmdBuscar"
        Me.cmdBuscar.Size = New System.Drawing.Size(190, 57)
        Me.cmdBuscar.TabIndex = 243
        Me.cmdBuscar.Text = "Buscar"
        Me.cmdBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBuscar.UseVisualStyleBackColor = False
        'bt_aceptar
        Me.bt_aceptar.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_aceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_aceptar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_aceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_aceptar.ForeColor = System.Drawing.Color.Black
        Me.bt_aceptar.Image = CType(resources.GetObject("bt_aceptar.Image"), System.Drawing.Image)
        Me.bt_aceptar.Location = New System.Drawing.Point(732, 46)
        Me.bt_aceptar.Name = "bt_aceptar"
        Me.bt_aceptar.Size = New System.Drawing.Size(205, 57)
        Me.bt_aceptar.TabIndex = 236
        Me.bt_aceptar.Text = "Aceptar"
        Me.bt_aceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_aceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_aceptar.UseVisualStyleBackColor = False
        Me.bt_aceptar.Visible = False
        'bt_cancelar
        Me.bt_cancelar.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cancelar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cancelar.ForeColor = System.Drawing.Color.Black
        Me.bt_cancelar.Image = CType(resources.GetObject("bt_cancelar.Image"), System.Drawing.Image)
        Me.bt_cancelar.Location = New System.Drawing.Point(471, 46)
        Me.bt_cancelar.Name = "bt_cancelar"
        Me.bt_cancelar.Size = New System.Drawing.Size(205, 57)
        Me.bt_cancelar.TabIndex = 237
        Me.bt_cancelar.Text = "Cancelar"
        Me.bt_cancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_cancelar.UseVisualStyleBackColor = False
        Me.bt_cancelar.Visible = False
        'cmdeliminar
        Me.cmdeliminar.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdeliminar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdeliminar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdeliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdeliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdeliminar.ForeColor = System.Drawing.Color.Black
        Me.cmdeliminar.Image = CType(resources.GetObject("cmdeliminar.Image"), System.Drawing.Image)
        Me.cmdeliminar.Location = New System.Drawing.Point(627, 2)
        Me.cmdeliminar.Name = "cmdeliminar"
        Me.cmdeliminar.Size = New System.Drawing.Size(190, 57)
        Me.cmdeliminar.TabIndex = 240
        Me.cmdeliminar.Text = "Eliminar"
        Me.cmdeliminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdeliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdeliminar.UseVisualStyleBackColor = False
        'cmdmodificar
        Me.cmdmodificar.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdmodificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdmodificar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdmodificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdmodificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdmodificar.ForeColor = System.Drawing.Color.Black
        Me.cmdmodificar.Image = CType(resources.GetObject("cmdmodificar.Image"), System.Drawing.Image)
        Me.cmdmodificar.Location = New System.Drawing.Point(438, 2)
        Me.cmdmodificar.Name = "cmdmodificar"
        Me.cmdmodificar.Size = New System.Drawing.Size(190, 57)
        Me.cmdmodificar.TabIndex = 239
        Me.cmdmodificar.Text = "Modificar"
        Me.cmdmodificar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdmodificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdmodificar.UseVisualStyleBackColor = False
        'cmdnuevo
        Me.cmdnuevo.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmdnuevo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdnuevo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdnuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdnuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdnuevo.ForeColor = System.Drawing.Color.Black
        Me.cmdnuevo.Image = CType(resources.GetObject("cmdnuevo.Image"), System.Drawing.Image)
        Me.cmdnuevo.Location = New System.Drawing.Point(249, 2)
        Me.cmdnuevo.Name = "cmdnuevo"
        Me.cmdnuevo.Size = New System.Drawing.Size(190, 57)
        Me.cmdnuevo.TabIndex = 238
        Me.cmdnuevo.Text = "Nuevo"
        Me.cmdnuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdnuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdnuevo.UseVisualStyleBackColor = False
        'cmdsalir
        Me.cmdsalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdsalir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdsalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdsalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdsalir.ForeColor = System.Drawing.Color.Black
        Me.cmdsalir.Image = CType(resources.GetObject("cmdsalir.Image"), System.Drawing.Image)
        Me.cmdsalir.Location = New System.Drawing.Point(816, 2)
        Me.cmdsalir.Name = "cmdsalir"
        Me.cmdsalir.Size = New System.Drawing.Size(190, 57)
        Me.cmdsalir.TabIndex = 235
        Me.cmdsalir.Text = "Salir"
        Me.cmdsalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdsalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdsalir.UseVisualStyleBackColor = True
        'PanelTactil_proveedores
        Me.PanelTactil_proveedores.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTactil_proveedores.ColorActivado = True
        Me.PanelTactil_proveedores.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTactil_proveedores.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactil_proveedores.ColorVisible = False
        Me.PanelTactil_proveedores.FlechaDerVisible = True
        Me.PanelTactil_proveedores.FlechaIzqVisible = True
        Me.PanelTactil_proveedores.Location = New System.Drawing.Point(17, 59)
        Me.PanelTactil_proveedores.MovimientoActivado = False
        Me.PanelTactil_proveedores.MovimientoVisible = False
        Me.PanelTactil_proveedores.Name = "PanelTactil_proveedores"
        Me.PanelTactil_proveedores.NumColumnasPanelInterno = 6
        Me.PanelTactil_proveedores.NumFilasPanelInterno = 1
        Me.PanelTactil_proveedores.Size = New System.Drawing.Size(978, 96)
        Me.PanelTactil_proveedores.TabIndex = 259
        'lb_datonombre
        Me.lb_datonombre.AutoSize = True
        Me.lb_datonombre.BackColor = System.Drawing.Color.Transparent
        Me.lb_datonombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_datonombre.ForeColor = System.Drawing.Color.Black
        Me.lb_datonombre.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_datonombre.Location = New System.Drawing.Point(802, 158)
        Me.lb_datonombre.Name = "lb_datonombre"
        Me.lb_datonombre.Size = New System.Drawing.Size(30, 18)
        Me.lb_datonombre.TabIndex = 258
        Me.lb_datonombre.Text = "VAR"
        'lb_titulogrid
        Me.lb_titulogrid.AutoSize = True
        Me.lb_titulogrid.BackColor = System.Drawing.Color.Transparent
        Me.lb_titulogrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_titulogrid.ForeColor = System.Drawing.Color.Black
        Me.lb_titulogrid.Location = New System.Drawing.Point(533, 162)
        Me.lb_titulogrid.Name = "lb_titulogrid"
        Me.lb_titulogrid.Size = New System.Drawing.Size(269, 14)
        Me.lb_titulogrid.TabIndex = 257
        Me.lb_titulogrid.Text = "Listado de productos a proveer"
        Me.lb_titulogrid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'grid_productosproveedor
        Me.grid_productosproveedor.AllowUserToAddRows = False
        Me.grid_productosproveedor.AllowUserToDeleteRows = False
        Me.grid_productosproveedor.AllowUserToOrderColumns = True
        Me.grid_productosproveedor.AllowUserToResizeColumns = False
        Me.grid_productosproveedor.AllowUserToResizeRows = False
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid_productosproveedor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grid_productosproveedor.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.grid_productosproveedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_productosproveedor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grid_productosproveedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_productosproveedor.DefaultCellStyle = DataGridViewCellStyle8
        Me.grid_productosproveedor.EnableHeadersVisualStyles = False
        Me.grid_productosproveedor.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.grid_productosproveedor.Location = New System.Drawing.Point(531, 179)
        Me.grid_productosproveedor.Name = "grid_productosproveedor"
        Me.grid_productosproveedor.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_productosproveedor.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grid_productosproveedor.RowHeadersVisible = False
        Me.grid_productosproveedor.RowHeadersWidth = 200
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid_productosproveedor.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grid_productosproveedor.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid_productosproveedor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grid_productosproveedor.Size = New System.Drawing.Size(465, 292)
        Me.grid_productosproveedor.TabIndex = 256
        Me.grid_productosproveedor.Tag = ""
        'txt_diavisita
        Me.txt_diavisita.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_diavisita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_diavisita.ForeColor = System.Drawing.Color.Black
        Me.txt_diavisita.Location = New System.Drawing.Point(432, 401)
        Me.txt_diavisita.Name = "txt_diavisita"
        Me.txt_diavisita.Size = New System.Drawing.Size(86, 15)
        Me.txt_diavisita.TabIndex = 236
        'lb_diavisita
        Me.lb_diavisita.BackColor = System.Drawing.Color.Transparent
        Me.lb_diavisita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_diavisita.ForeColor = System.Drawing.Color.Black
        Me.lb_diavisita.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_diavisita.Location = New System.Drawing.Point(352, 397)
        Me.lb_diavisita.Name = "lb_diavisita"
        Me.lb_diavisita.Size = New System.Drawing.Size(72, 19)
        Me.lb_diavisita.TabIndex = 255
        Me.lb_diavisita.Text = "Día visita"
        Me.lb_diavisita.TextAlign = System.Drawing.ContentAlignment.TopRight
        'txt_cuenta
        Me.txt_cuenta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_cuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cuenta.ForeColor = System.Drawing.Color.Black
        Me.txt_cuenta.Location = New System.Drawing.Point(144, 449)
        Me.txt_cuenta.Name = "txt_cuenta"
        Me.txt_cuenta.Size = New System.Drawing.Size(374, 15)
        Me.txt_cuenta.TabIndex = 238
        'lb_cuenta
        Me.lb_cuenta.AutoSize = True
        Me.lb_cuenta.BackColor = System.Drawing.Color.Transparent
        Me.lb_cuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_cuenta.ForeColor = System.Drawing.Color.Black
        Me.lb_cuenta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_cuenta.Location = New System.Drawing.Point(12, 450)
        Me.lb_cuenta.Name = "lb_cuenta"
        Me.lb_cuenta.Size = New System.Drawing.Size(131, 14)
        Me.lb_cuenta.TabIndex = 254
        Me.lb_cuenta.Text = "Cuenta Bancaria"
        'txt_banco
        Me.txt_banco.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_banco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_banco.ForeColor = System.Drawing.Color.Black
        Me.txt_banco.Location = New System.Drawing.Point(144, 427)
        Me.txt_banco.Name = "txt_banco"
        Me.txt_banco.Size = New System.Drawing.Size(374, 15)
        Me.txt_banco.TabIndex = 237
        'lb_banco
        Me.lb_banco.AutoSize = True
        Me.lb_banco.BackColor = System.Drawing.Color.Transparent
        Me.lb_banco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_banco.ForeColor = System.Drawing.Color.Black
        Me.lb_banco.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_banco.Location = New System.Drawing.Point(12, 428)
        Me.lb_banco.Name = "lb_banco"
        Me.lb_banco.Size = New System.Drawing.Size(126, 14)
        Me.lb_banco.TabIndex = 253
        Me.lb_banco.Text = "Banco Bancaria"
        'txt_diapago
        Me.txt_diapago.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_diapago.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_diapago.ForeColor = System.Drawing.Color.Black
        Me.txt_diapago.Location = New System.Drawing.Point(273, 401)
        Me.txt_diapago.Name = "txt_diapago"
        Me.txt_diapago.Size = New System.Drawing.Size(75, 15)
        Me.txt_diapago.TabIndex = 235
        'lb_diapago
        Me.lb_diapago.BackColor = System.Drawing.Color.Transparent
        Me.lb_diapago.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_diapago.ForeColor = System.Drawing.Color.Black
        Me.lb_diapago.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb_diapago.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_diapago.Location = New System.Drawing.Point(201, 396)
        Me.lb_diapago.Name = "lb_diapago"
        Me.lb_diapago.Size = New System.Drawing.Size(68, 20)
        Me.lb_diapago.TabIndex = 252
        Me.lb_diapago.Text = "Día pago"
        Me.lb_diapago.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txt_formapago
        Me.txt_formapago.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_formapago.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_formapago.ForeColor = System.Drawing.Color.Black
        Me.txt_formapago.Location = New System.Drawing.Point(111, 401)
        Me.txt_formapago.Name = "txt_formapago"
        Me.txt_formapago.Size = New System.Drawing.Size(78, 15)
        Me.txt_formapago.TabIndex = 234
        'lb_formapago
        Me.lb_formapago.BackColor = System.Drawing.Color.Transparent
        Me.lb_formapago.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_formapago.ForeColor = System.Drawing.Color.Black
        Me.lb_formapago.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_formapago.Location = New System.Drawing.Point(12, 396)
        Me.lb_formapago.Name = "lb_formapago"
        Me.lb_formapago.Size = New System.Drawing.Size(93, 20)
        Me.lb_formapago.TabIndex = 251
        Me.lb_formapago.Text = "Forma pago"
        Me.lb_formapago.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txt_observaciones
        Me.txt_observaciones.BackColor = System.Drawing.Color.White
        Me.txt_observaciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_observaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_observaciones.ForeColor = System.Drawing.Color.Black
        Me.txt_observaciones.Location = New System.Drawing.Point(57, 339)
        Me.txt_observaciones.Multiline = True
        Me.txt_observaciones.Name = "txt_observaciones"
        Me.txt_observaciones.Size = New System.Drawing.Size(461, 48)
        Me.txt_observaciones.TabIndex = 233
        'lb_observaciones
        Me.lb_observaciones.AutoSize = True
        Me.lb_observaciones.BackColor = System.Drawing.Color.Transparent
        Me.lb_observaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_observaciones.ForeColor = System.Drawing.Color.Black
        Me.lb_observaciones.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_observaciones.Location = New System.Drawing.Point(12, 321)
        Me.lb_observaciones.Name = "lb_observaciones"
        Me.lb_observaciones.Size = New System.Drawing.Size(105, 14)
        Me.lb_observaciones.TabIndex = 250
        Me.lb_observaciones.Text = "Observaciones"
        'txt_mail
        Me.txt_mail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_mail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_mail.ForeColor = System.Drawing.Color.Black
        Me.txt_mail.Location = New System.Drawing.Point(17, 272)
        Me.txt_mail.Name = "txt_mail"
        Me.txt_mail.Size = New System.Drawing.Size(302, 15)
        Me.txt_mail.TabIndex = 229
        'lb_mail
        Me.lb_mail.BackColor = System.Drawing.Color.Transparent
        Me.lb_mail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_mail.ForeColor = System.Drawing.Color.Black
        Me.lb_mail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_mail.Location = New System.Drawing.Point(12, 249)
        Me.lb_mail.Name = "lb_mail"
        Me.lb_mail.Size = New System.Drawing.Size(149, 15)
        Me.lb_mail.TabIndex = 249
        Me.lb_mail.Text = "Email"
        'txt_movil
        Me.txt_movil.BackColor = System.Drawing.Color.White
        Me.txt_movil.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_movil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_movil.ForeColor = System.Drawing.Color.Black
        Me.txt_movil.Location = New System.Drawing.Point(375, 298)
        Me.txt_movil.Name = "txt_movil"
        Me.txt_movil.Size = New System.Drawing.Size(143, 15)
        Me.txt_movil.TabIndex = 232
        'lb_movil
        Me.lb_movil.AutoSize = True
        Me.lb_movil.BackColor = System.Drawing.Color.Transparent
        Me.lb_movil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_movil.ForeColor = System.Drawing.Color.Black
        Me.lb_movil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_movil.Location = New System.Drawing.Point(223, 299)
        Me.lb_movil.Name = "lb_movil"
        Me.lb_movil.Size = New System.Drawing.Size(100, 14)
        Me.lb_movil.TabIndex = 248
        Me.lb_movil.Text = "Tel. Móvil"
        'txt_telefono
        Me.txt_telefono.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_telefono.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_telefono.ForeColor = System.Drawing.Color.Black
        Me.txt_telefono.Location = New System.Drawing.Point(97, 298)
        Me.txt_telefono.Name = "txt_telefono"
        Me.txt_telefono.Size = New System.Drawing.Size(119, 15)
        Me.txt_telefono.TabIndex = 231
        'lb_telefono
        Me.lb_telefono.AutoSize = True
        Me.lb_telefono.BackColor = System.Drawing.Color.Transparent
        Me.lb_telefono.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_telefono.ForeColor = System.Drawing.Color.Black
        Me.lb_telefono.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_telefono.Location = New System.Drawing.Point(12, 299)
        Me.lb_telefono.Name = "lb_telefono"
        Me.lb_telefono.Size = New System.Drawing.Size(65, 14)
        Me.lb_telefono.TabIndex = 247
        Me.lb_telefono.Text = "Teléfono"
        'txt_direccion
        Me.txt_direccion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_direccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_direccion.ForeColor = System.Drawing.Color.Black
        Me.txt_direccion.Location = New System.Drawing.Point(95, 204)
        Me.txt_direccion.Name = "txt_direccion"
        Me.txt_direccion.Size = New System.Drawing.Size(206, 15)
        Me.txt_direccion.TabIndex = 224
        'lb_direccion
        Me.lb_direccion.AutoSize = True
        Me.lb_direccion.BackColor = System.Drawing.Color.Transparent
        Me.lb_direccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_direccion.ForeColor = System.Drawing.Color.Black
        Me.lb_direccion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_direccion.Location = New System.Drawing.Point(12, 205)
        Me.lb_direccion.Name = "lb_direccion"
        Me.lb_direccion.Size = New System.Drawing.Size(68, 14)
        Me.lb_direccion.TabIndex = 246
        Me.lb_direccion.Text = "Dirección"
        'txt_poblacion
        Me.txt_poblacion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_poblacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_poblacion.ForeColor = System.Drawing.Color.Black
        Me.txt_poblacion.Location = New System.Drawing.Point(95, 226)
        Me.txt_poblacion.Name = "txt_poblacion"
        Me.txt_poblacion.Size = New System.Drawing.Size(87, 15)
        Me.txt_poblacion.TabIndex = 225
        'lb_poblacion
        Me.lb_poblacion.AutoSize = True
        Me.lb_poblacion.BackColor = System.Drawing.Color.Transparent
        Me.lb_poblacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_poblacion.ForeColor = System.Drawing.Color.Black
        Me.lb_poblacion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_poblacion.Location = New System.Drawing.Point(12, 227)
        Me.lb_poblacion.Name = "lb_poblacion"
        Me.lb_poblacion.Size = New System.Drawing.Size(72, 14)
        Me.lb_poblacion.TabIndex = 245
        Me.lb_poblacion.Text = "Población"
        'txt_cp
        Me.txt_cp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_cp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cp.ForeColor = System.Drawing.Color.Black
        Me.txt_cp.Location = New System.Drawing.Point(435, 204)
        Me.txt_cp.Name = "txt_cp"
        Me.txt_cp.Size = New System.Drawing.Size(83, 15)
        Me.txt_cp.TabIndex = 226
        'lb_cp
        Me.lb_cp.AutoSize = True
        Me.lb_cp.BackColor = System.Drawing.Color.Transparent
        Me.lb_cp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_cp.ForeColor = System.Drawing.Color.Black
        Me.lb_cp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_cp.Location = New System.Drawing.Point(326, 205)
        Me.lb_cp.Name = "lb_cp"
        Me.lb_cp.Size = New System.Drawing.Size(68, 14)
        Me.lb_cp.TabIndex = 244
        Me.lb_cp.Text = "C.P."
        Me.lb_cp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txt_provincia
        Me.txt_provincia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_provincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_provincia.ForeColor = System.Drawing.Color.Black
        Me.txt_provincia.Location = New System.Drawing.Point(262, 226)
        Me.txt_provincia.Name = "txt_provincia"
        Me.txt_provincia.Size = New System.Drawing.Size(84, 15)
        Me.txt_provincia.TabIndex = 227
        'lb_provincia
        Me.lb_provincia.AutoSize = True
        Me.lb_provincia.BackColor = System.Drawing.Color.Transparent
        Me.lb_provincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_provincia.ForeColor = System.Drawing.Color.Black
        Me.lb_provincia.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_provincia.Location = New System.Drawing.Point(188, 227)
        Me.lb_provincia.Name = "lb_provincia"
        Me.lb_provincia.Size = New System.Drawing.Size(68, 14)
        Me.lb_provincia.TabIndex = 243
        Me.lb_provincia.Text = "Provincia"
        'txt_pais
        Me.txt_pais.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_pais.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_pais.ForeColor = System.Drawing.Color.Black
        Me.txt_pais.Location = New System.Drawing.Point(401, 226)
        Me.txt_pais.Name = "txt_pais"
        Me.txt_pais.Size = New System.Drawing.Size(117, 15)
        Me.txt_pais.TabIndex = 228
        'lb_pais
        Me.lb_pais.AutoSize = True
        Me.lb_pais.BackColor = System.Drawing.Color.Transparent
        Me.lb_pais.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_pais.ForeColor = System.Drawing.Color.Black
        Me.lb_pais.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_pais.Location = New System.Drawing.Point(356, 227)
        Me.lb_pais.Name = "lb_pais"
        Me.lb_pais.Size = New System.Drawing.Size(38, 14)
        Me.lb_pais.TabIndex = 242
        Me.lb_pais.Text = "País"
        'txt_nif
        Me.txt_nif.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_nif.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_nif.ForeColor = System.Drawing.Color.Black
        Me.txt_nif.Location = New System.Drawing.Point(401, 178)
        Me.txt_nif.Name = "txt_nif"
        Me.txt_nif.Size = New System.Drawing.Size(117, 15)
        Me.txt_nif.TabIndex = 223
        'lb_nif
        Me.lb_nif.AutoSize = True
        Me.lb_nif.BackColor = System.Drawing.Color.Transparent
        Me.lb_nif.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_nif.ForeColor = System.Drawing.Color.Black
        Me.lb_nif.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_nif.Location = New System.Drawing.Point(325, 183)
        Me.lb_nif.Name = "lb_nif"
        Me.lb_nif.Size = New System.Drawing.Size(69, 14)
        Me.lb_nif.TabIndex = 241
        Me.lb_nif.Text = "NIF/CIF"
        Me.lb_nif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txt_contacto
        Me.txt_contacto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_contacto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_contacto.ForeColor = System.Drawing.Color.Black
        Me.txt_contacto.Location = New System.Drawing.Point(375, 272)
        Me.txt_contacto.Name = "txt_contacto"
        Me.txt_contacto.Size = New System.Drawing.Size(143, 15)
        Me.txt_contacto.TabIndex = 230
        'lb_contacto
        Me.lb_contacto.AutoSize = True
        Me.lb_contacto.BackColor = System.Drawing.Color.Transparent
        Me.lb_contacto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_contacto.ForeColor = System.Drawing.Color.Black
        Me.lb_contacto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_contacto.Location = New System.Drawing.Point(330, 250)
        Me.lb_contacto.Name = "lb_contacto"
        Me.lb_contacto.Size = New System.Drawing.Size(69, 14)
        Me.lb_contacto.TabIndex = 240
        Me.lb_contacto.Text = "Contacto"
        'txt_nombre
        Me.txt_nombre.BackColor = System.Drawing.Color.White
        Me.txt_nombre.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_nombre.ForeColor = System.Drawing.Color.Black
        Me.txt_nombre.Location = New System.Drawing.Point(95, 178)
        Me.txt_nombre.Name = "txt_nombre"
        Me.txt_nombre.Size = New System.Drawing.Size(206, 15)
        Me.txt_nombre.TabIndex = 222
        'lb_nombre
        Me.lb_nombre.BackColor = System.Drawing.Color.Transparent
        Me.lb_nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_nombre.ForeColor = System.Drawing.Color.Black
        Me.lb_nombre.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_nombre.Location = New System.Drawing.Point(12, 179)
        Me.lb_nombre.Name = "lb_nombre"
        Me.lb_nombre.Size = New System.Drawing.Size(76, 18)
        Me.lb_nombre.TabIndex = 239
        Me.lb_nombre.Text = "Nombre fiscal"
        'SeparacionSuperior
        Me.SeparacionSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox8)
        Me.SeparacionSuperior.Controls.Add(Me.Label2)
        Me.SeparacionSuperior.Controls.Add(Me.lb_proveedores)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox2)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox1)
        Me.SeparacionSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Size = New System.Drawing.Size(1024, 56)
        Me.SeparacionSuperior.TabIndex = 0
        'PictureBox8
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.InitialImage = CType(resources.GetObject("PictureBox8.InitialImage"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(55, 38)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 370
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Tag = ""
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(59, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(297, 29)
        Me.Label2.TabIndex = 91
        Me.Label2.Tag = ""
        Me.Label2.Text = "AYUDA PROVEEDORES"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lb_proveedores
        Me.lb_proveedores.AutoSize = True
        Me.lb_proveedores.BackColor = System.Drawing.Color.Transparent
        Me.lb_proveedores.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_proveedores.ForeColor = System.Drawing.Color.Black
        Me.lb_proveedores.Location = New System.Drawing.Point(487, 72)
        Me.lb_proveedores.Name = "lb_proveedores"
        Me.lb_proveedores.Size = New System.Drawing.Size(164, 18)
        Me.lb_proveedores.TabIndex = 195
        Me.lb_proveedores.Text = "Siente a gusto persona"
        'PictureBox2
        Me.PictureBox2.Image = Global.My.Resources.Resources.Delivery_50
        Me.PictureBox2.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.TabIndex = 196
        Me.PictureBox2.TabStop = False
        'PictureBox1
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(971, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 18)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        'tmrIdiomas
        Me.tmrIdiomas.Interval = 5000
        'BotonAyuda1
        Me.BotonAyuda1.Location = New System.Drawing.Point(2, 2)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Size = New System.Drawing.Size(61, 57)
        Me.BotonAyuda1.TabIndex = 244
        Me.BotonAyuda1.WebAyuda = "https://ayuda.example/proveedores"
        'frmPrincipal
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Proveedores: Ayuda"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelFondo.PerformLayout()
        Me.PanelTeclado.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.grid_productosproveedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SeparacionSuperior.ResumeLayout(False)
        Me.SeparacionSuperior.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

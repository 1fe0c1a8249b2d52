Namespace Almacenes
Partial Public Class FrmAlmacenBase

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.TmrIdiomas = New System.Windows.Forms.Timer(Me._components)
        Me.TmrConfirmacion = New System.Windows.Forms.Timer(Me._components)
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.lblCodBarras = New System.Windows.Forms.Label()
        Me.txtBuscarXCodigo = New System.Windows.Forms.TextBox()
        Me.btnBuscarCodigo = New System.Windows.Forms.Button()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.txtBuscarXNombre = New System.Windows.Forms.TextBox()
        Me.btnBuscarNombre = New System.Windows.Forms.Button()
        Me.cmdComenzarInventario = New System.Windows.Forms.Button()
        Me.lblGrid = New System.Windows.Forms.Label()
        Me.grid_Almacen = New System.Windows.Forms.DataGridView()
        Me.PanelFamilias = New PanelTactil2017.PanelTactil()
        Me.PanelProveedor = New PanelTactil2017.PanelTactil()
        Me.PanelIStock = New System.Windows.Forms.GroupBox()
        Me.lblProductoSel = New System.Windows.Forms.Label()
        Me.lblUnidades = New System.Windows.Forms.Label()
        Me.txtUnidades = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCoste = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPrecio = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtLote = New System.Windows.Forms.TextBox()
        Me.cmbLote = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpCaducidad = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.lblConfirmacion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanelTeclado = New System.Windows.Forms.Panel()
        Me.ActionButton7 = New System.Windows.Forms.Button()
        Me.bt_8 = New System.Windows.Forms.Button()
        Me.bt_9 = New System.Windows.Forms.Button()
        Me.ActionButton4 = New System.Windows.Forms.Button()
        Me.bt_5 = New System.Windows.Forms.Button()
        Me.bt_6 = New System.Windows.Forms.Button()
        Me.ActionButton1 = New System.Windows.Forms.Button()
        Me.ActionButton2 = New System.Windows.Forms.Button()
        Me.ActionButton3 = New System.Windows.Forms.Button()
        Me.ActionButton0 = New System.Windows.Forms.Button()
        Me.ActionButtonCe = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdLote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fechacad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coste = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigoExtra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.PanelFondo)
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Size = New System.Drawing.Size(1024, 50)
        Me.PanelFondo.Controls.Add(Me.Panel1)
        '
        'lblTitulo
        '
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Location = New System.Drawing.Point(12, 10)
        Me.lblTitulo.Size = New System.Drawing.Size(700, 30)
        Me.lblTitulo.Text = ""
        Me.Panel1.Controls.Add(Me.lblTitulo)
        '
        'bt_salir
        '
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Location = New System.Drawing.Point(900, 5)
        Me.bt_salir.Size = New System.Drawing.Size(110, 40)
        Me.bt_salir.Text = "Salir"
        Me.Panel1.Controls.Add(Me.bt_salir)
        '
        'lblCodBarras
        '
        Me.lblCodBarras.Name = "lblCodBarras"
        Me.lblCodBarras.Location = New System.Drawing.Point(12, 60)
        Me.lblCodBarras.Size = New System.Drawing.Size(110, 22)
        Me.lblCodBarras.Text = "Código"
        Me.PanelFondo.Controls.Add(Me.lblCodBarras)
        '
        'txtBuscarXCodigo
        '
        Me.txtBuscarXCodigo.Name = "txtBuscarXCodigo"
        Me.txtBuscarXCodigo.Location = New System.Drawing.Point(125, 58)
        Me.txtBuscarXCodigo.Size = New System.Drawing.Size(200, 24)
        Me.PanelFondo.Controls.Add(Me.txtBuscarXCodigo)
        '
        'btnBuscarCodigo
        '
        Me.btnBuscarCodigo.Name = "btnBuscarCodigo"
        Me.btnBuscarCodigo.Location = New System.Drawing.Point(330, 56)
        Me.btnBuscarCodigo.Size = New System.Drawing.Size(80, 28)
        Me.btnBuscarCodigo.Text = "Buscar"
        Me.PanelFondo.Controls.Add(Me.btnBuscarCodigo)
        '
        'lblNombre
        '
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Location = New System.Drawing.Point(420, 60)
        Me.lblNombre.Size = New System.Drawing.Size(80, 22)
        Me.lblNombre.Text = "Nombre"
        Me.PanelFondo.Controls.Add(Me.lblNombre)
        '
        'txtBuscarXNombre
        '
        Me.txtBuscarXNombre.Name = "txtBuscarXNombre"
        Me.txtBuscarXNombre.Location = New System.Drawing.Point(500, 58)
        Me.txtBuscarXNombre.Size = New System.Drawing.Size(250, 24)
        Me.PanelFondo.Controls.Add(Me.txtBuscarXNombre)
        '
        'btnBuscarNombre
        '
        Me.btnBuscarNombre.Name = "btnBuscarNombre"
        Me.btnBuscarNombre.Location = New System.Drawing.Point(755, 56)
        Me.btnBuscarNombre.Size = New System.Drawing.Size(80, 28)
        Me.btnBuscarNombre.Text = "Buscar"
        Me.PanelFondo.Controls.Add(Me.btnBuscarNombre)
        '
        'cmdComenzarInventario
        '
        Me.cmdComenzarInventario.Name = "cmdComenzarInventario"
        Me.cmdComenzarInventario.Location = New System.Drawing.Point(845, 56)
        Me.cmdComenzarInventario.Size = New System.Drawing.Size(165, 28)
        Me.cmdComenzarInventario.Text = "Comenzar inventario"
        Me.PanelFondo.Controls.Add(Me.cmdComenzarInventario)
        '
        'lblGrid
        '
        Me.lblGrid.Name = "lblGrid"
        Me.lblGrid.Location = New System.Drawing.Point(12, 92)
        Me.lblGrid.Size = New System.Drawing.Size(400, 20)
        Me.lblGrid.Text = "Productos"
        Me.PanelFondo.Controls.Add(Me.lblGrid)
        '
        'grid_Almacen
        '
        Me.grid_Almacen.Name = "grid_Almacen"
        Me.grid_Almacen.Location = New System.Drawing.Point(12, 115)
        Me.grid_Almacen.Size = New System.Drawing.Size(640, 330)
        Me.PanelFondo.Controls.Add(Me.grid_Almacen)
        '
        'PanelFamilias
        '
        Me.PanelFamilias.Name = "PanelFamilias"
        Me.PanelFamilias.Location = New System.Drawing.Point(660, 92)
        Me.PanelFamilias.Size = New System.Drawing.Size(350, 170)
        Me.PanelFondo.Controls.Add(Me.PanelFamilias)
        '
        'PanelProveedor
        '
        Me.PanelProveedor.Name = "PanelProveedor"
        Me.PanelProveedor.Location = New System.Drawing.Point(660, 270)
        Me.PanelProveedor.Size = New System.Drawing.Size(350, 175)
        Me.PanelFondo.Controls.Add(Me.PanelProveedor)
        '
        'PanelIStock
        '
        Me.PanelIStock.Name = "PanelIStock"
        Me.PanelIStock.Location = New System.Drawing.Point(12, 450)
        Me.PanelIStock.Size = New System.Drawing.Size(640, 300)
        Me.PanelIStock.Text = "Movimiento"
        Me.PanelFondo.Controls.Add(Me.PanelIStock)
        '
        'lblProductoSel
        '
        Me.lblProductoSel.Name = "lblProductoSel"
        Me.lblProductoSel.Location = New System.Drawing.Point(10, 20)
        Me.lblProductoSel.Size = New System.Drawing.Size(610, 22)
        Me.lblProductoSel.Text = ""
        Me.PanelIStock.Controls.Add(Me.lblProductoSel)
        '
        'lblUnidades
        '
        Me.lblUnidades.Name = "lblUnidades"
        Me.lblUnidades.Location = New System.Drawing.Point(10, 50)
        Me.lblUnidades.Size = New System.Drawing.Size(90, 22)
        Me.lblUnidades.Text = "Unidades"
        Me.PanelIStock.Controls.Add(Me.lblUnidades)
        '
        'txtUnidades
        '
        Me.txtUnidades.Name = "txtUnidades"
        Me.txtUnidades.Location = New System.Drawing.Point(100, 48)
        Me.txtUnidades.Size = New System.Drawing.Size(100, 24)
        Me.PanelIStock.Controls.Add(Me.txtUnidades)
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(210, 50)
        Me.Label7.Size = New System.Drawing.Size(60, 22)
        Me.Label7.Text = "Coste"
        Me.PanelIStock.Controls.Add(Me.Label7)
        '
        'txtCoste
        '
        Me.txtCoste.Name = "txtCoste"
        Me.txtCoste.Location = New System.Drawing.Point(270, 48)
        Me.txtCoste.Size = New System.Drawing.Size(100, 24)
        Me.PanelIStock.Controls.Add(Me.txtCoste)
        '
        'Label8
        '
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(380, 50)
        Me.Label8.Size = New System.Drawing.Size(60, 22)
        Me.Label8.Text = "Precio"
        Me.PanelIStock.Controls.Add(Me.Label8)
        '
        'txtPrecio
        '
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Location = New System.Drawing.Point(440, 48)
        Me.txtPrecio.Size = New System.Drawing.Size(100, 24)
        Me.PanelIStock.Controls.Add(Me.txtPrecio)
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(10, 85)
        Me.Label10.Size = New System.Drawing.Size(90, 22)
        Me.Label10.Text = "Lote"
        Me.PanelIStock.Controls.Add(Me.Label10)
        '
        'txtLote
        '
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Location = New System.Drawing.Point(100, 83)
        Me.txtLote.Size = New System.Drawing.Size(150, 24)
        Me.PanelIStock.Controls.Add(Me.txtLote)
        '
        'cmbLote
        '
        Me.cmbLote.Name = "cmbLote"
        Me.cmbLote.Location = New System.Drawing.Point(260, 83)
        Me.cmbLote.Size = New System.Drawing.Size(150, 24)
        Me.PanelIStock.Controls.Add(Me.cmbLote)
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(10, 120)
        Me.Label11.Size = New System.Drawing.Size(90, 22)
        Me.Label11.Text = "Caducidad"
        Me.PanelIStock.Controls.Add(Me.Label11)
        '
        'dtpCaducidad
        '
        Me.dtpCaducidad.Name = "dtpCaducidad"
        Me.dtpCaducidad.Location = New System.Drawing.Point(100, 118)
        Me.dtpCaducidad.Size = New System.Drawing.Size(200, 24)
        Me.PanelIStock.Controls.Add(Me.dtpCaducidad)
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(10, 155)
        Me.Label4.Size = New System.Drawing.Size(90, 22)
        Me.Label4.Text = "Observaciones"
        Me.PanelIStock.Controls.Add(Me.Label4)
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Location = New System.Drawing.Point(100, 153)
        Me.txtObservaciones.Size = New System.Drawing.Size(440, 60)
        Me.txtObservaciones.Multiline = True
        Me.PanelIStock.Controls.Add(Me.txtObservaciones)
        '
        'btnAceptar
        '
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Location = New System.Drawing.Point(440, 225)
        Me.btnAceptar.Size = New System.Drawing.Size(100, 40)
        Me.btnAceptar.Text = "Aceptar"
        Me.PanelIStock.Controls.Add(Me.btnAceptar)
        '
        'lblConfirmacion
        '
        Me.lblConfirmacion.Name = "lblConfirmacion"
        Me.lblConfirmacion.Location = New System.Drawing.Point(10, 235)
        Me.lblConfirmacion.Size = New System.Drawing.Size(420, 22)
        Me.lblConfirmacion.Text = ""
        Me.lblConfirmacion.Visible = False
        Me.PanelIStock.Controls.Add(Me.lblConfirmacion)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(10, 270)
        Me.Label1.Size = New System.Drawing.Size(95, 20)
        Me.Label1.Text = ""
        Me.PanelIStock.Controls.Add(Me.Label1)
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(110, 270)
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.Text = ""
        Me.PanelIStock.Controls.Add(Me.Label2)
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(210, 270)
        Me.Label3.Size = New System.Drawing.Size(95, 20)
        Me.Label3.Text = ""
        Me.PanelIStock.Controls.Add(Me.Label3)
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(310, 270)
        Me.Label5.Size = New System.Drawing.Size(95, 20)
        Me.Label5.Text = ""
        Me.PanelIStock.Controls.Add(Me.Label5)
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(410, 270)
        Me.Label6.Size = New System.Drawing.Size(95, 20)
        Me.Label6.Text = ""
        Me.PanelIStock.Controls.Add(Me.Label6)
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(510, 270)
        Me.Label9.Size = New System.Drawing.Size(95, 20)
        Me.Label9.Text = ""
        Me.PanelIStock.Controls.Add(Me.Label9)
        '
        'PanelTeclado
        '
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.Location = New System.Drawing.Point(660, 450)
        Me.PanelTeclado.Size = New System.Drawing.Size(350, 300)
        Me.PanelFondo.Controls.Add(Me.PanelTeclado)
        '
        'ActionButton7
        '
        Me.ActionButton7.Name = "ActionButton7"
        Me.ActionButton7.Location = New System.Drawing.Point(5, 5)
        Me.ActionButton7.Size = New System.Drawing.Size(50, 50)
        Me.ActionButton7.Text = "7"
        Me.PanelTeclado.Controls.Add(Me.ActionButton7)
        '
        'bt_8
        '
        Me.bt_8.Name = "bt_8"
        Me.bt_8.Location = New System.Drawing.Point(60, 5)
        Me.bt_8.Size = New System.Drawing.Size(50, 50)
        Me.bt_8.Text = "8"
        Me.PanelTeclado.Controls.Add(Me.bt_8)
        '
        'bt_9
        '
        Me.bt_9.Name = "bt_9"
        Me.bt_9.Location = New System.Drawing.Point(115, 5)
        Me.bt_9.Size = New System.Drawing.Size(50, 50)
        Me.bt_9.Text = "9"
        Me.PanelTeclado.Controls.Add(Me.bt_9)
        '
        'ActionButton4
        '
        Me.ActionButton4.Name = "ActionButton4"
        Me.ActionButton4.Location = New System.Drawing.Point(5, 60)
        Me.ActionButton4.Size = New System.Drawing.Size(50, 50)
        Me.ActionButton4.Text = "4"
        Me.PanelTeclado.Controls.Add(Me.ActionButton4)
        '
        'bt_5
        '
        Me.bt_5.Name = "bt_5"
        Me.bt_5.Location = New System.Drawing.Point(60, 60)
        Me.bt_5.Size = New System.Drawing.Size(50, 50)
        Me.bt_5.Text = "5"
        Me.PanelTeclado.Controls.Add(Me.bt_5)
        '
        'bt_6
        '
        Me.bt_6.Name = "bt_6"
        Me.bt_6.Location = New System.Drawing.Point(115, 60)
        Me.bt_6.Size = New System.Drawing.Size(50, 50)
        Me.bt_6.Text = "6"
        Me.PanelTeclado.Controls.Add(Me.bt_6)
        '
        'ActionButton1
        '
        Me.ActionButton1.Name = "ActionButton1"
        Me.ActionButton1.Location = New System.Drawing.Point(5, 115)
        Me.ActionButton1.Size = New System.Drawing.Size(50, 50)
        Me.ActionButton1.Text = "1"
        Me.PanelTeclado.Controls.Add(Me.ActionButton1)
        '
        'ActionButton2
        '
        Me.ActionButton2.Name = "ActionButton2"
        Me.ActionButton2.Location = New System.Drawing.Point(60, 115)
        Me.ActionButton2.Size = New System.Drawing.Size(50, 50)
        Me.ActionButton2.Text = "2"
        Me.PanelTeclado.Controls.Add(Me.ActionButton2)
        '
        'ActionButton3
        '
        Me.ActionButton3.Name = "ActionButton3"
        Me.ActionButton3.Location = New System.Drawing.Point(115, 115)
        Me.ActionButton3.Size = New System.Drawing.Size(50, 50)
        Me.ActionButton3.Text = "3"
        Me.PanelTeclado.Controls.Add(Me.ActionButton3)
        '
        'ActionButton0
        '
        Me.ActionButton0.Name = "ActionButton0"
        Me.ActionButton0.Location = New System.Drawing.Point(5, 170)
        Me.ActionButton0.Size = New System.Drawing.Size(50, 50)
        Me.ActionButton0.Text = "0"
        Me.PanelTeclado.Controls.Add(Me.ActionButton0)
        '
        'ActionButtonCe
        '
        Me.ActionButtonCe.Name = "ActionButtonCe"
        Me.ActionButtonCe.Location = New System.Drawing.Point(60, 170)
        Me.ActionButtonCe.Size = New System.Drawing.Size(50, 50)
        Me.ActionButtonCe.Text = "Ce"
        Me.PanelTeclado.Controls.Add(Me.ActionButtonCe)
        '
        'Button2
        '
        Me.Button2.Name = "Button2"
        Me.Button2.Location = New System.Drawing.Point(175, 5)
        Me.Button2.Size = New System.Drawing.Size(32, 32)
        Me.Button2.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button2)
        '
        'Button5
        '
        Me.Button5.Name = "Button5"
        Me.Button5.Location = New System.Drawing.Point(209, 5)
        Me.Button5.Size = New System.Drawing.Size(32, 32)
        Me.Button5.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button5)
        '
        'Button6
        '
        Me.Button6.Name = "Button6"
        Me.Button6.Location = New System.Drawing.Point(243, 5)
        Me.Button6.Size = New System.Drawing.Size(32, 32)
        Me.Button6.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button6)
        '
        'Button7
        '
        Me.Button7.Name = "Button7"
        Me.Button7.Location = New System.Drawing.Point(277, 5)
        Me.Button7.Size = New System.Drawing.Size(32, 32)
        Me.Button7.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button7)
        '
        'Button8
        '
        Me.Button8.Name = "Button8"
        Me.Button8.Location = New System.Drawing.Point(311, 5)
        Me.Button8.Size = New System.Drawing.Size(32, 32)
        Me.Button8.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button8)
        '
        'Button9
        '
        Me.Button9.Name = "Button9"
        Me.Button9.Location = New System.Drawing.Point(175, 39)
        Me.Button9.Size = New System.Drawing.Size(32, 32)
        Me.Button9.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button9)
        '
        'Button10
        '
        Me.Button10.Name = "Button10"
        Me.Button10.Location = New System.Drawing.Point(209, 39)
        Me.Button10.Size = New System.Drawing.Size(32, 32)
        Me.Button10.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button10)
        '
        'Button11
        '
        Me.Button11.Name = "Button11"
        Me.Button11.Location = New System.Drawing.Point(243, 39)
        Me.Button11.Size = New System.Drawing.Size(32, 32)
        Me.Button11.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button11)
        '
        'Button12
        '
        Me.Button12.Name = "Button12"
        Me.Button12.Location = New System.Drawing.Point(277, 39)
        Me.Button12.Size = New System.Drawing.Size(32, 32)
        Me.Button12.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button12)
        '
        'Button13
        '
        Me.Button13.Name = "Button13"
        Me.Button13.Location = New System.Drawing.Point(311, 39)
        Me.Button13.Size = New System.Drawing.Size(32, 32)
        Me.Button13.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button13)
        '
        'Button14
        '
        Me.Button14.Name = "Button14"
        Me.Button14.Location = New System.Drawing.Point(175, 73)
        Me.Button14.Size = New System.Drawing.Size(32, 32)
        Me.Button14.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button14)
        '
        'Button15
        '
        Me.Button15.Name = "Button15"
        Me.Button15.Location = New System.Drawing.Point(209, 73)
        Me.Button15.Size = New System.Drawing.Size(32, 32)
        Me.Button15.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button15)
        '
        'Button16
        '
        Me.Button16.Name = "Button16"
        Me.Button16.Location = New System.Drawing.Point(243, 73)
        Me.Button16.Size = New System.Drawing.Size(32, 32)
        Me.Button16.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button16)
        '
        'Button17
        '
        Me.Button17.Name = "Button17"
        Me.Button17.Location = New System.Drawing.Point(277, 73)
        Me.Button17.Size = New System.Drawing.Size(32, 32)
        Me.Button17.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button17)
        '
        'Button18
        '
        Me.Button18.Name = "Button18"
        Me.Button18.Location = New System.Drawing.Point(311, 73)
        Me.Button18.Size = New System.Drawing.Size(32, 32)
        Me.Button18.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button18)
        '
        'Button19
        '
        Me.Button19.Name = "Button19"
        Me.Button19.Location = New System.Drawing.Point(175, 107)
        Me.Button19.Size = New System.Drawing.Size(32, 32)
        Me.Button19.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button19)
        '
        'Button20
        '
        Me.Button20.Name = "Button20"
        Me.Button20.Location = New System.Drawing.Point(209, 107)
        Me.Button20.Size = New System.Drawing.Size(32, 32)
        Me.Button20.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button20)
        '
        'Button21
        '
        Me.Button21.Name = "Button21"
        Me.Button21.Location = New System.Drawing.Point(243, 107)
        Me.Button21.Size = New System.Drawing.Size(32, 32)
        Me.Button21.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button21)
        '
        'Button22
        '
        Me.Button22.Name = "Button22"
        Me.Button22.Location = New System.Drawing.Point(277, 107)
        Me.Button22.Size = New System.Drawing.Size(32, 32)
        Me.Button22.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button22)
        '
        'Button23
        '
        Me.Button23.Name = "Button23"
        Me.Button23.Location = New System.Drawing.Point(311, 107)
        Me.Button23.Size = New System.Drawing.Size(32, 32)
        Me.Button23.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button23)
        '
        'Button24
        '
        Me.Button24.Name = "Button24"
        Me.Button24.Location = New System.Drawing.Point(175, 141)
        Me.Button24.Size = New System.Drawing.Size(32, 32)
        Me.Button24.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button24)
        '
        'Button25
        '
        Me.Button25.Name = "Button25"
        Me.Button25.Location = New System.Drawing.Point(209, 141)
        Me.Button25.Size = New System.Drawing.Size(32, 32)
        Me.Button25.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button25)
        '
        'Button26
        '
        Me.Button26.Name = "Button26"
        Me.Button26.Location = New System.Drawing.Point(243, 141)
        Me.Button26.Size = New System.Drawing.Size(32, 32)
        Me.Button26.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button26)
        '
        'Button27
        '
        Me.Button27.Name = "Button27"
        Me.Button27.Location = New System.Drawing.Point(277, 141)
        Me.Button27.Size = New System.Drawing.Size(32, 32)
        Me.Button27.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button27)
        '
        'Button28
        '
        Me.Button28.Name = "Button28"
        Me.Button28.Location = New System.Drawing.Point(311, 141)
        Me.Button28.Size = New System.Drawing.Size(32, 32)
        Me.Button28.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button28)
        '
        'Button29
        '
        Me.Button29.Name = "Button29"
        Me.Button29.Location = New System.Drawing.Point(175, 175)
        Me.Button29.Size = New System.Drawing.Size(32, 32)
        Me.Button29.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button29)
        '
        'Button30
        '
        Me.Button30.Name = "Button30"
        Me.Button30.Location = New System.Drawing.Point(209, 175)
        Me.Button30.Size = New System.Drawing.Size(32, 32)
        Me.Button30.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button30)
        '
        'Button31
        '
        Me.Button31.Name = "Button31"
        Me.Button31.Location = New System.Drawing.Point(243, 175)
        Me.Button31.Size = New System.Drawing.Size(32, 32)
        Me.Button31.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button31)
        '
        'Button32
        '
        Me.Button32.Name = "Button32"
        Me.Button32.Location = New System.Drawing.Point(277, 175)
        Me.Button32.Size = New System.Drawing.Size(32, 32)
        Me.Button32.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button32)
        '
        'Button33
        '
        Me.Button33.Name = "Button33"
        Me.Button33.Location = New System.Drawing.Point(311, 175)
        Me.Button33.Size = New System.Drawing.Size(32, 32)
        Me.Button33.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button33)
        '
        'Button34
        '
        Me.Button34.Name = "Button34"
        Me.Button34.Location = New System.Drawing.Point(175, 209)
        Me.Button34.Size = New System.Drawing.Size(32, 32)
        Me.Button34.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button34)
        '
        'Button35
        '
        Me.Button35.Name = "Button35"
        Me.Button35.Location = New System.Drawing.Point(209, 209)
        Me.Button35.Size = New System.Drawing.Size(32, 32)
        Me.Button35.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button35)
        '
        'Button36
        '
        Me.Button36.Name = "Button36"
        Me.Button36.Location = New System.Drawing.Point(243, 209)
        Me.Button36.Size = New System.Drawing.Size(32, 32)
        Me.Button36.Text = ""
        Me.PanelTeclado.Controls.Add(Me.Button36)
        Me.grid_Almacen.AllowUserToAddRows = False
        Me.grid_Almacen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nombre, Me.IdLote, Me.lote, Me.Fechacad, Me.Stock, Me.coste, Me.Precio, Me.CodProd, Me.codigoExtra})
        Me.Nombre.Name = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Width = 200
        Me.IdLote.Name = "IdLote"
        Me.IdLote.HeaderText = "IdLote"
        Me.IdLote.Visible = False
        Me.lote.Name = "lote"
        Me.lote.HeaderText = "Lote"
        Me.lote.Width = 80
        Me.Fechacad.Name = "Fechacad"
        Me.Fechacad.HeaderText = "Caducidad"
        Me.Fechacad.Width = 90
        Me.Stock.Name = "Stock"
        Me.Stock.HeaderText = "Stock"
        Me.Stock.Width = 70
        Me.coste.Name = "coste"
        Me.coste.HeaderText = "Coste"
        Me.coste.Width = 70
        Me.Precio.Name = "Precio"
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Width = 70
        Me.CodProd.Name = "CodProd"
        Me.CodProd.HeaderText = "CodProd"
        Me.CodProd.Visible = False
        Me.codigoExtra.Name = "codigoExtra"
        Me.codigoExtra.HeaderText = "codigoExtra"
        Me.codigoExtra.Visible = False
        '
        'FrmAlmacenBase
        '
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Name = "FrmAlmacenBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Almacén"
        Me.ResumeLayout(False)
    End Sub

End Class
End Namespace

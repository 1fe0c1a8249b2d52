' El diseño de las listas de precios (su diseñador y su .resx no están en el repositorio; las imágenes quedan vacías):
' la cabecera; la vista de listas (rejilla con ver, modificar y eliminar, y el botón de nueva); y la vista de una
' lista: sus datos, sus productos con el precio nuevo, los productos para añadir y el teclado del precio.
Partial Public Class frmPrincipal

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.componentes = New System.ComponentModel.Container()
        Me.tmrIdiomas = New Timer(Me.componentes)
        Me.Timer_anadirproductos = New Timer(Me.componentes)
        Me.SeparacionSuperior = New Panel With {.Name = "SeparacionSuperior", .Dock = DockStyle.Top, .Height = 60}
        Me.pic_icono = New PictureBox With {.Name = "pic_icono", .Location = New Point(5, 5), .Size = New Size(50, 50)}
        Me.lb_listaprecios = New Label With {.Name = "lb_listaprecios", .Text = "Listas de precios", .Location = New Point(70, 15), .AutoSize = True, .Font = New Font("Arial", 16.0!, FontStyle.Bold)}
        Me.lblTerminal = New Label With {.Name = "lblTerminal", .Location = New Point(400, 22), .AutoSize = True}
        Me.PictureBox1 = New PictureBox With {.Name = "PictureBox1", .Location = New Point(850, 15), .Size = New Size(40, 30)}
        Me.bt_salir = New Button With {.Name = "bt_salir", .Text = "Salir", .Location = New Point(900, 15), .Size = New Size(90, 30)}
        Me.SeparacionSuperior.Controls.AddRange(New Control() {Me.pic_icono, Me.lb_listaprecios, Me.lblTerminal, Me.PictureBox1, Me.bt_salir})
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal With {.Name = "LineaHorizontal1", .Dock = DockStyle.Top, .Height = 2}
        Me.SeparacionInferior = New Panel With {.Name = "SeparacionInferior", .Dock = DockStyle.Bottom, .Height = 10}
        Me.PanelFondo = New Panel With {.Name = "PanelFondo", .Dock = DockStyle.Fill}

        ' La vista de listas.
        Me.panel_listaprecios = New Panel With {.Name = "panel_listaprecios", .Dock = DockStyle.Fill}
        Me.Id_lista = New DataGridViewTextBoxColumn With {.Name = "Id_lista", .HeaderText = "Código", .Width = 60}
        Me.NombreLista = New DataGridViewTextBoxColumn With {.Name = "NombreLista", .HeaderText = "Nombre", .Width = 200}
        Me.TerminalLista = New DataGridViewTextBoxColumn With {.Name = "TerminalLista", .HeaderText = "Terminal", .Width = 100}
        Me.Fecha_alta = New DataGridViewTextBoxColumn With {.Name = "Fecha_alta", .HeaderText = "Alta", .Width = 90}
        Me.Desde = New DataGridViewTextBoxColumn With {.Name = "Desde", .HeaderText = "Desde", .Width = 90}
        Me.Hasta = New DataGridViewTextBoxColumn With {.Name = "Hasta", .HeaderText = "Hasta", .Width = 90}
        Me.HorarioDesde = New DataGridViewTextBoxColumn With {.Name = "HorarioDesde", .HeaderText = "Hora desde", .Width = 80}
        Me.HorarioHasta = New DataGridViewTextBoxColumn With {.Name = "HorarioHasta", .HeaderText = "Hora hasta", .Width = 80}
        Me.Ver_Lista = New DataGridViewImageColumn With {.Name = "Ver_Lista", .HeaderText = "Ver", .Width = 50}
        Me.Modificar = New DataGridViewImageColumn With {.Name = "Modificar", .HeaderText = "Modificar", .Width = 60}
        Me.Eliminar = New DataGridViewImageColumn With {.Name = "Eliminar", .HeaderText = "Eliminar", .Width = 60}
        Me.grid_lista_precios = New DataGridView With {.Name = "grid_lista_precios", .Location = New Point(10, 10), .Size = New Size(970, 520), .AllowUserToAddRows = False, .ReadOnly = True,
            .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Me.grid_lista_precios.Columns.AddRange(New DataGridViewColumn() {Me.Id_lista, Me.NombreLista, Me.TerminalLista, Me.Fecha_alta, Me.Desde, Me.Hasta, Me.HorarioDesde, Me.HorarioHasta,
            Me.Ver_Lista, Me.Modificar, Me.Eliminar})
        Me.cmdnuevo = New Button With {.Name = "cmdnuevo", .Text = "Nueva lista", .Location = New Point(10, 540), .Size = New Size(150, 45)}
        Me.panel_listaprecios.Controls.AddRange(New Control() {Me.grid_lista_precios, Me.cmdnuevo})

        ' La vista de una lista.
        Me.Panel_lista = New Panel With {.Name = "Panel_lista", .Dock = DockStyle.Fill, .Visible = False}
        Me.Panel_datosgenerales_lista = New Panel With {.Name = "Panel_datosgenerales_lista", .Location = New Point(10, 5), .Size = New Size(970, 60)}
        Me.Label2 = New Label With {.Name = "Label2", .Text = "Código", .Location = New Point(0, 0), .AutoSize = True}
        Me.lb_codigolista = New Label With {.Name = "lb_codigolista", .Location = New Point(0, 22), .Size = New Size(60, 20)}
        Me.Label3 = New Label With {.Name = "Label3", .Text = "Nombre", .Location = New Point(70, 0), .AutoSize = True}
        Me.Txt_nombrelista = New TextBox With {.Name = "Txt_nombrelista", .Location = New Point(70, 20), .Size = New Size(250, 20)}
        Me.Label4 = New Label With {.Name = "Label4", .Text = "Desde", .Location = New Point(330, 0), .AutoSize = True}
        Me.DateTimePicker_desde = New DateTimePicker With {.Name = "DateTimePicker_desde", .Format = DateTimePickerFormat.Short, .Location = New Point(330, 20), .Size = New Size(110, 20)}
        Me.Label5 = New Label With {.Name = "Label5", .Text = "Hasta", .Location = New Point(450, 0), .AutoSize = True}
        Me.DateTimePicker_hasta = New DateTimePicker With {.Name = "DateTimePicker_hasta", .Format = DateTimePickerFormat.Short, .Location = New Point(450, 20), .Size = New Size(110, 20)}
        Me.Label6 = New Label With {.Name = "Label6", .Text = "Hora desde", .Location = New Point(570, 0), .AutoSize = True}
        Me.DateTimePicker_horadesde = New TextBox With {.Name = "DateTimePicker_horadesde", .Text = "00:00", .Location = New Point(570, 20), .Size = New Size(70, 20)}
        Me.Label7 = New Label With {.Name = "Label7", .Text = "Hora hasta", .Location = New Point(650, 0), .AutoSize = True}
        Me.DateTimePicker_horahasta = New TextBox With {.Name = "DateTimePicker_horahasta", .Text = "23:59", .Location = New Point(650, 20), .Size = New Size(70, 20)}
        Me.chkActivarLista = New CheckBox With {.Name = "chkActivarLista", .Text = "Activa", .Location = New Point(740, 20), .AutoSize = True}
        Me.Panel_datosgenerales_lista.Controls.AddRange(New Control() {Me.Label2, Me.lb_codigolista, Me.Label3, Me.Txt_nombrelista, Me.Label4, Me.DateTimePicker_desde, Me.Label5, Me.DateTimePicker_hasta,
            Me.Label6, Me.DateTimePicker_horadesde, Me.Label7, Me.DateTimePicker_horahasta, Me.chkActivarLista})
        ' Los productos de la lista.
        Me.Panel_productosincluidos = New Panel With {.Name = "Panel_productosincluidos", .Location = New Point(10, 70), .Size = New Size(440, 460)}
        Me.Label8 = New Label With {.Name = "Label8", .Text = "Productos de la lista", .Location = New Point(0, 0), .AutoSize = True}
        Me.Producto = New DataGridViewTextBoxColumn With {.Name = "Producto", .HeaderText = "Producto", .Width = 200}
        Me.PrecioOriginal = New DataGridViewTextBoxColumn With {.Name = "PrecioOriginal", .HeaderText = "Precio", .Width = 90}
        Me.NuevoPrecio = New DataGridViewTextBoxColumn With {.Name = "NuevoPrecio", .HeaderText = "Nuevo precio", .Width = 90}
        Me.CodigoProducto = New DataGridViewTextBoxColumn With {.Name = "CodigoProducto", .HeaderText = "Código", .Visible = False}
        Me.grid_productosincluidos = New DataGridView With {.Name = "grid_productosincluidos", .Location = New Point(0, 20), .Size = New Size(440, 440), .AllowUserToAddRows = False, .ReadOnly = True,
            .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Me.grid_productosincluidos.Columns.AddRange(New DataGridViewColumn() {Me.Producto, Me.PrecioOriginal, Me.NuevoPrecio, Me.CodigoProducto})
        Me.Panel_productosincluidos.Controls.AddRange(New Control() {Me.Label8, Me.grid_productosincluidos})
        ' Los productos para añadir, con su precio y el nuevo.
        Me.Panel_lista_producto = New Panel With {.Name = "Panel_lista_producto", .Location = New Point(460, 70), .Size = New Size(330, 460)}
        Me.Label13 = New Label With {.Name = "Label13", .Text = "Productos", .Location = New Point(0, 0), .AutoSize = True}
        Me.grid_productos = New DataGridView With {.Name = "grid_productos", .Location = New Point(0, 20), .Size = New Size(330, 330), .AllowUserToAddRows = False, .ReadOnly = True,
            .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Me.Label9 = New Label With {.Name = "Label9", .Text = "Precio actual", .Location = New Point(0, 360), .AutoSize = True}
        Me.txt_precioactual = New TextBox With {.Name = "txt_precioactual", .Location = New Point(0, 380), .Size = New Size(100, 20), .ReadOnly = True}
        Me.Label10 = New Label With {.Name = "Label10", .Text = "Nuevo precio", .Location = New Point(110, 360), .AutoSize = True}
        Me.txt_nuevoprecio = New TextBox With {.Name = "txt_nuevoprecio", .Location = New Point(110, 380), .Size = New Size(100, 20)}
        Me.bt_okproducto = New Button With {.Name = "bt_okproducto", .Text = "Añadir", .Location = New Point(220, 370), .Size = New Size(110, 40)}
        Me.Panel_lista_producto.Controls.AddRange(New Control() {Me.Label13, Me.grid_productos, Me.Label9, Me.txt_precioactual, Me.Label10, Me.txt_nuevoprecio, Me.bt_okproducto})
        ' El teclado del precio.
        Me.PanelTeclado = New Panel With {.Name = "PanelTeclado", .Location = New Point(800, 70), .Size = New Size(180, 250)}
        Dim teclas = {Me.bt_7, Me.bt_8, Me.bt_9, Me.bt_4, Me.bt_5, Me.bt_6, Me.bt_1, Me.bt_2, Me.bt_3, Me.bt_0, Me.bt_ce}
        Dim textos = {"7", "8", "9", "4", "5", "6", "1", "2", "3", "0", "CE"}
        For n = 0 To teclas.Length - 1
            teclas(n) = New Button With {.Name = "bt_" & If(textos(n) = "CE", "ce", textos(n)), .Text = textos(n), .Location = New Point((n Mod 3) * 60, (n \ 3) * 60), .Size = New Size(56, 56)}
            Me.PanelTeclado.Controls.Add(teclas(n))
        Next
        Me.bt_7 = teclas(0) : Me.bt_8 = teclas(1) : Me.bt_9 = teclas(2) : Me.bt_4 = teclas(3) : Me.bt_5 = teclas(4) : Me.bt_6 = teclas(5)
        Me.bt_1 = teclas(6) : Me.bt_2 = teclas(7) : Me.bt_3 = teclas(8) : Me.bt_0 = teclas(9) : Me.bt_ce = teclas(10)
        Me.bt_volverlista = New Button With {.Name = "bt_volverlista", .Text = "Volver", .Location = New Point(10, 540), .Size = New Size(120, 45)}
        Me.bt_aceptar = New Button With {.Name = "bt_aceptar", .Text = "Aceptar", .Location = New Point(730, 540), .Size = New Size(120, 45)}
        Me.bt_cancelar = New Button With {.Name = "bt_cancelar", .Text = "Cancelar", .Location = New Point(860, 540), .Size = New Size(120, 45)}
        Me.Panel_lista.Controls.AddRange(New Control() {Me.Panel_datosgenerales_lista, Me.Panel_productosincluidos, Me.Panel_lista_producto, Me.PanelTeclado, Me.bt_volverlista, Me.bt_aceptar, Me.bt_cancelar})
        Me.PanelFondo.Controls.AddRange(New Control() {Me.panel_listaprecios, Me.Panel_lista})

        Me.AutoScaleMode = AutoScaleMode.None
        Me.ClientSize = New Size(1000, 670)
        Me.Controls.AddRange(New Control() {Me.PanelFondo, Me.SeparacionInferior, Me.LineaHorizontal1, Me.SeparacionSuperior})
        Me.Name = "frmPrincipal"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Listas de precios"
    End Sub

End Class

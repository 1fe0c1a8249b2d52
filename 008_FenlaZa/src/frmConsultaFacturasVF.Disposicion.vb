' El diseñador de frmConsultaFacturasVF sólo trae los campos de sus controles, sin InitializeComponent ni .resx: aquí
' va la disposición más sencilla (cabecera, fechas y filtros, rejilla de envíos, totales y botones).
Partial Public Class frmConsultaFacturasVF

    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        cabecera = New Panel With {.Dock = DockStyle.Top, .Height = 60}
        lblTitulo = New Label With {.Text = "Consulta de facturas VeriFactu", .Font = New Font("Microsoft Sans Serif", 16), .AutoSize = True, .Location = New Point(70, 15)}
        PictureBox1 = New PictureBox With {.Bounds = New Rectangle(10, 5, 50, 50)}
        ImagenTitulo = New Button With {.Bounds = New Rectangle(560, 10, 40, 40), .FlatStyle = FlatStyle.Flat}
        BotonAyuda1 = New BotonAyuda.BotonAyuda With {.Bounds = New Rectangle(610, 10, 40, 40)}
        lblPais = New Label With {.AutoSize = True, .Location = New Point(400, 22)}
        cmd_Salir = New Button With {.Text = "Salir", .Bounds = New Rectangle(860, 10, 100, 40)}
        cabecera.Controls.AddRange(New Control() {lblTitulo, PictureBox1, ImagenTitulo, BotonAyuda1, lblPais, cmd_Salir})

        frHijo = New Panel With {.Dock = DockStyle.Fill}
        GroupBox2 = New GroupBox With {.Text = "Fechas", .Bounds = New Rectangle(10, 5, 560, 60)}
        Label26 = New Label With {.Text = "Desde", .AutoSize = True, .Location = New Point(10, 27)}
        dpDesde = New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Bounds = New Rectangle(60, 23, 120, 24)}
        Label27 = New Label With {.Text = "Hasta", .AutoSize = True, .Location = New Point(195, 27)}
        dpHasta = New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Bounds = New Rectangle(245, 23, 120, 24)}
        Button10 = New Button With {.Text = "Buscar", .Bounds = New Rectangle(380, 18, 80, 32)}
        cmdAceptar = New Button With {.Text = "Reenviar", .Bounds = New Rectangle(470, 18, 80, 32), .Visible = False}
        GroupBox2.Controls.AddRange(New Control() {Label26, dpDesde, Label27, dpHasta, Button10, cmdAceptar})

        btnFactura = New Button With {.Text = "Facturas", .Bounds = New Rectangle(580, 15, 180, 45)}
        btnTicket = New Button With {.Text = "Tickets", .Bounds = New Rectangle(770, 15, 180, 45), .Visible = False}
        Label2 = New Label With {.Text = "Ver:", .AutoSize = True, .Location = New Point(10, 78)}
        btnFiltroTodos = New Button With {.Text = "Todas", .Bounds = New Rectangle(50, 70, 110, 32)}
        btnFiltroRecibidos = New Button With {.Text = "Recibidas", .Bounds = New Rectangle(165, 70, 110, 32)}
        btnFiltroRechazados = New Button With {.Text = "Rechazadas", .Bounds = New Rectangle(280, 70, 110, 32)}
        btnAnuladas = New Button With {.Text = "Anuladas", .Bounds = New Rectangle(395, 70, 110, 32)}
        btnRectificados = New Button With {.Text = "Rectificadas", .Bounds = New Rectangle(510, 70, 110, 32)}
        Button5 = New Button With {.Text = "Errores", .Bounds = New Rectangle(625, 70, 110, 32)}
        Label4 = New Label With {.AutoSize = True, .Location = New Point(745, 78)}
        Button1 = New Button With {.Visible = False}
        Button2 = New Button With {.Visible = False}
        Button3 = New Button With {.Visible = False}
        Button4 = New Button With {.Visible = False}

        grid_Facturas = New DataGridView With {.Bounds = New Rectangle(10, 110, 950, 400), .AllowUserToAddRows = False, .ReadOnly = True,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Numero = Columna("Numero", "Número")
        NumTicket = Columna("NumTicket", "Serie")
        numAbono = Columna("numAbono", "Rectifica a")
        Directorio = Columna("Directorio", "Directorio", False)
        clave = Columna("clave", "Código de envío")
        RefFactura = Columna("RefFactura", "Referencia")
        Mensaje = Columna("Mensaje", "Mensaje")
        FechaVenta = Columna("FechaVenta", "Fecha")
        Tipo = Columna("Tipo", "Tipo")
        NomCliente = Columna("NomCliente", "Cliente")
        Descuento = Columna("Descuento", "Descuento")
        Impuesto = Columna("Impuesto", "Impuesto")
        total = Columna("total", "Total")
        TipoEnvio = Columna("TipoEnvio", "Estado")
        ' La columna de reenvío es la que el clic de la rejilla busca como reenvioTB.
        Reenviar = New DataGridViewImageColumn With {.Name = "reenvioTB", .HeaderText = "Reenviar"}
        Reenviar.DefaultCellStyle.NullValue = Nothing
        grid_Facturas.Columns.AddRange(New DataGridViewColumn() {Numero, NumTicket, numAbono, Directorio, clave, RefFactura, Mensaje, FechaVenta, Tipo, NomCliente, Descuento, Impuesto, total, TipoEnvio, Reenviar})
        ' Las que lee el clic de la rejilla (identificador de la venta, cerrada y código QR).
        For Each oculta As String In {"idventasfactura", "tip_idven", "cerrado", "QR_web", "fecha"}
            grid_Facturas.Columns.Add(Columna(oculta, oculta, False))
        Next

        Label1 = New Label With {.Text = "Total impuestos:", .AutoSize = True, .Location = New Point(560, 520)}
        lblTotalImpuestos = New Label With {.Text = "0", .AutoSize = True, .Location = New Point(670, 520)}
        Label5 = New Label With {.Text = "Total:", .AutoSize = True, .Location = New Point(760, 520)}
        lblTotal = New Label With {.Text = "0", .AutoSize = True, .Location = New Point(810, 520)}
        LblRehacer = New Label With {.Text = "", .Bounds = New Rectangle(10, 520, 40, 20)}
        Label3 = New Label With {.AutoSize = True, .Location = New Point(60, 520)}

        Panel1 = New Panel With {.Bounds = New Rectangle(10, 545, 950, 40), .Visible = False}
        Label6 = New Label With {.Text = "Código TicketBAI:", .AutoSize = True, .Location = New Point(5, 12)}
        TextBox1 = New TextBox With {.Bounds = New Rectangle(120, 8, 500, 24)}
        btnComprobar = New Button With {.Text = "Comprobar", .Bounds = New Rectangle(630, 5, 110, 30)}
        Panel1.Controls.AddRange(New Control() {Label6, TextBox1, btnComprobar})

        botones = New Panel With {.Bounds = New Rectangle(10, 590, 950, 50)}
        cmdEnviarEmail = New Button With {.Text = "Listado de ventas", .Bounds = New Rectangle(0, 5, 180, 40)}
        botones.Controls.Add(cmdEnviarEmail)

        frEspera = New Panel With {.Bounds = New Rectangle(300, 250, 360, 90), .Visible = False, .BorderStyle = BorderStyle.FixedSingle}
        Label9 = New Label With {.Text = "Enviando...", .AutoSize = True, .Location = New Point(10, 10)}
        lblCuentaEnvios = New Label With {.AutoSize = True, .Location = New Point(200, 10)}
        progreso = New ProgressBar With {.Bounds = New Rectangle(10, 45, 340, 25)}
        frEspera.Controls.AddRange(New Control() {Label9, lblCuentaEnvios, progreso})

        frHijo.Controls.AddRange(New Control() {frEspera, GroupBox2, btnFactura, btnTicket, Label2, btnFiltroTodos, btnFiltroRecibidos, btnFiltroRechazados,
            btnAnuladas, btnRectificados, Button5, Label4, grid_Facturas, Label1, lblTotalImpuestos, Label5, lblTotal, LblRehacer, Label3, Panel1, botones})
        tmrEnvios = New Timer(components)
        tmrEspera = New Timer(components) With {.Interval = 100}

        ClientSize = New Size(970, 710)
        Text = "Facturas VeriFactu"
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(frHijo)
        Controls.Add(cabecera)
        ' Cada control lleva el nombre de su campo, como en el diseñador.
        For Each campo In GetType(frmConsultaFacturasVF).GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.DeclaredOnly)
            If GetType(Control).IsAssignableFrom(campo.PropertyType) AndAlso campo.GetValue(Me) IsNot Nothing Then CType(campo.GetValue(Me), Control).Name = campo.Name
        Next
    End Sub

    ''' <summary>
    ''' Builds a text column whose Name is the key for cell lookups such as celdas("clave"); pass
    ''' visible False to hide it.
    ''' </summary>
    Private Shared Function Columna(nombre As String, cabecera As String, Optional visible As Boolean = True) As DataGridViewTextBoxColumn
        Return New DataGridViewTextBoxColumn With {.Name = nombre, .HeaderText = cabecera, .Visible = visible}
    End Function
End Class

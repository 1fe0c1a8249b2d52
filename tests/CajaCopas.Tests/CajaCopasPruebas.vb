''' <summary>
''' 038_CajaCopas sobre la base de prueba, abierta como la abre el arranque: frmCaja.Instance con la conexión, el disco,
''' el procesador y el idioma. Las demás ventanas se abren como las abre la caja.
''' </summary>
Public Class CajaCopasPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly caja As frmCaja
    Private errorDeCarga As Exception

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO Salones (ID, valor, tipoCta, color, descripcion, disponible, Visible, orden) VALUES (1, 'T', 0, '', 'Terraza', 1, True, 1)")
        Ejecutar(conexion, "INSERT INTO Salones (ID, valor, tipoCta, color, descripcion, disponible, Visible, orden) VALUES (2, 'O', 0, '', 'Oculto', 1, False, 2)")
        Ejecutar(conexion, "INSERT INTO numeros (num, nombre, codigo, color, numcomensales, Salon) VALUES (1, 'Mesa 1', 7, 0, 2, 1)")
        Ejecutar(conexion, "INSERT INTO numeros (num, nombre, codigo, color, numcomensales, Salon) VALUES (2, 'Mesa 2', 8, 0, 2, 1)")
        Ejecutar(conexion, "INSERT INTO numeros (num, nombre, codigo, color, numcomensales, Salon) VALUES (1, 'Barra', 9, 0, 2, 2)")
        Ejecutar(conexion, "INSERT INTO Temporal_Ventas (NumFactura, Tecla, Nombre, Cantidad, PVPIva) VALUES (7, '1', 'Caña', 2, 1.5)")
        Ejecutar(conexion, "INSERT INTO Empleados (Codigo, Nombre, Apellido1) VALUES (5, 'Ana', 'Ruiz'), (3, 'Luis', 'Gil')")
        caja = frmCaja.Instance(conexion, "C", "1", "CAS")
        Dim manejador As Threading.ThreadExceptionEventHandler = Sub(s, e) errorDeCarga = e.Exception
        AddHandler Application.ThreadException, manejador
        caja.Show()
        RemoveHandler Application.ThreadException, manejador
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
            ventana.Close()
        Next
        conexion.Close()
    End Sub

    Private Shared Function Mosaicos(panel As Control) As List(Of PanelTactil2017.ObjetoPanel)
        Dim lista As New List(Of PanelTactil2017.ObjetoPanel)
        Dim pendientes As New Stack(Of Control)({panel})
        While pendientes.Count > 0
            For Each hijo As Control In pendientes.Pop().Controls
                If TypeOf hijo Is PanelTactil2017.ObjetoPanel Then lista.Add(hijo) Else pendientes.Push(hijo)
            Next
        End While
        Return lista
    End Function

    ''' <summary>Pulsa un salón y después una mesa, como el camarero.</summary>
    Private Sub UsarMesa(salon As String, mesa As String)
        Dim mosaicoSalon = Mosaicos(Control(Of Control)(caja, "Panel_tactil_salones")).First(Function(o) o.TextoLabel = salon)
        Pulsar(mosaicoSalon, "cmdBoton_Click")
        Dim mosaicoMesa = Mosaicos(Control(Of Control)(caja, "PanelTactilMesas")).First(Function(o) o.TextoLabel = mesa)
        Pulsar(mosaicoMesa, "cmdBoton_Click")
    End Sub

    <Fact>
    Public Sub LaCajaMuestraLosSalonesSusMesasYLaCuentaDeLaMesa()
        Assert.Equal({"Terraza"}, Mosaicos(Control(Of Control)(caja, "Panel_tactil_salones")).Select(Function(o) o.TextoLabel))
        Dim terraza = Mosaicos(Control(Of Control)(caja, "Panel_tactil_salones")).First()
        Pulsar(terraza, "cmdBoton_Click")
        Assert.Equal({"Mesa 1", "Mesa 2"}, Mosaicos(Control(Of Control)(caja, "PanelTactilMesas")).Select(Function(o) o.TextoLabel).OrderBy(Function(t) t))
        UsarMesa("Terraza", "Mesa 1")
        Dim lineas = Control(Of DataGridView)(caja, "grid_Detalles")
        Assert.Equal(1, lineas.Rows.Count)
        Assert.Equal("Caña", lineas.Rows(0).Cells("nombre_item").Value)
        Assert.Equal(3.0, Val(Control(Of TextBox)(caja, "txt_totalventa").Text))
        Assert.Equal("Mesa 1", Control(Of Label)(caja, "lbl_mesa").Text)
    End Sub

    <Fact>
    Public Sub LaConfiguracionDeLaCajaSeDetieneEnSuConsultaOculta()
        ' LoadConfiguration, que la caja lanza al mostrarse, lee los datos del negocio, las series y la licencia con
        ' SQL de los textos ocultos: se detiene y el error llega al manejador del programa (el arranque lo muestra).
        Assert.IsType(Of NullReferenceException)(errorDeCarga)
        Assert.NotEmpty(Mosaicos(Control(Of Control)(caja, "Panel_tactil_salones")))
    End Sub

    <Fact>
    Public Sub ElReenvioACocinaListaLosEnviosDeLaCuentaYDejaElElegidoSinImprimir()
        Ejecutar(conexion, "INSERT INTO envios_cocina (id, idventa, impreso) VALUES (1, 7, 1), (2, 7, 1), (3, 8, 1)")
        UsarMesa("Terraza", "Mesa 1")
        Dim reenvio As New FrmReenvioCocina(Point.Empty, New Size(400, 300), Nothing, "Terraza")
        reenvio.Show()
        Dim envios = Control(Of ListBox)(reenvio, "lstEnvios")
        Assert.Equal({1L, 2L}, envios.Items.Cast(Of Object).Select(Function(v) CLng(v)))
        envios.SelectedIndex = 1
        Control(Of Button)(reenvio, "btnReenviar").PerformClick()
        Assert.Equal(0L, Valor(conexion, "SELECT impreso FROM envios_cocina WHERE id = 2"))
    End Sub

    <Fact>
    Public Sub LaCajaEscuchaElPedidoDeLaNubeLoProcesaYLoBorra()
        ' Nada en la parte crea el cliente de Firebase ni abre la escucha (su configuración no está): se hace como la
        ' caja. La clave del usuario en la ruta es un texto oculto (""), así que los trabajos van bajo imprimir/Local1.
        Dim miembros = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim nube As New FireSharp.FirebaseClient(New FireSharp.Config.FirebaseConfig())
        GetType(frmCaja).GetField("_firebaseClient", miembros).SetValue(caja, nube)
        GetType(frmCaja).GetMethod("PonerEscuchadorFireBase", miembros).Invoke(caja, {"Local1"})

        ConexionAndroid.FuncionesFirebase.GuardarDatos("imprimir\Local1\-N1", New With {.datos = "Mesa 1: 2 cañas", .ts = 1}).Wait()
        Dim limite = Date.Now.AddSeconds(10)
        While CInt(GetType(frmCaja).GetField("_counter", miembros).GetValue(caja)) = 1 AndAlso Date.Now < limite
            Application.DoEvents()
        End While

        Assert.IsType(Of Date)(Control(Of Button)(caja, "btnTablet").Tag)
        Assert.Equal("null", nube.GetAsync("imprimir/Local1").Result.Body)
        Assert.Equal("""C1""", nube.GetAsync("Local1/Identificador_Caja").Result.Body)
    End Sub

    <Fact>
    Public Sub ElTecladoDeLaLupaEscribeLaCantidad()
        UsarMesa("Terraza", "Mesa 1")
        ' La lupa se cierra al cargarse (su SQL oculto): se crea como la crea la caja, sin mostrarla.
        Using lupa As New frmLupa(New Point(0, 0), caja.Size, Control(Of DataGridView)(caja, "grid_Detalles").Rows(0), Control(Of TextBox)(caja, "txt_totalventa"))
            Dim cantidad = Control(Of TextBox)(lupa, "txtCantidad")
            GetType(frmLupa).GetMethod("CajaConFoco", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lupa, {cantidad, EventArgs.Empty})
            Dim cinco = Control(Of Button)(lupa, "bt_5")
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(cinco, {EventArgs.Empty})
            Assert.Equal("5", cantidad.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElTecladoDeLaLupaEscribeLasLetrasDelTexto()
        UsarMesa("Terraza", "Mesa 1")
        Using lupa As New frmLupa(New Point(0, 0), caja.Size, Control(Of DataGridView)(caja, "grid_Detalles").Rows(0), Control(Of TextBox)(caja, "txt_totalventa"))
            Dim texto = Control(Of TextBox)(lupa, "txtNomProducto")
            GetType(frmLupa).GetMethod("CajaConFoco", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lupa, {texto, EventArgs.Empty})
            ' Se pulsan las teclas rotuladas H, I y J del teclado de letras (Button1 a Button33).
            For Each letra In "HIJ"
                Dim tecla = Enumerable.Range(1, 33).Select(Function(n) Control(Of Button)(lupa, "Button" & n)).First(Function(b) b.Text = letra)
                GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(tecla, {EventArgs.Empty})
            Next
            Assert.Equal("HIJ", texto.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElTecladoDeLaPropinaEscribeElImporte()
        ' El cobro la abriría (frmCobroTempSalones); se abre como la abre él.
        Using propina As New frmPropina(New Point(0, 0), New Size(350, 350), 3, "Luis", 7)
            propina.Show()
            Dim importe = Control(Of TextBox)(propina, "txtPropina")
            GetType(frmPropina).GetMethod("tbTecladoTactil_Focus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(propina, {importe, EventArgs.Empty})
            Control(Of Button)(propina, "bt_5").PerformClick()
            Control(Of Button)(propina, "bt_0").PerformClick()
            Assert.Equal("50", importe.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AbreLasReservasDesdeLaCaja()
        Pulsar(caja, "OpenMainReservations")
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is Reservas.frmPrincipal)
    End Sub

    <Fact>
    Public Sub AbreElCajonConLosCodigosDeSuConfiguracion()
        Dim archivo = IO.Path.Combine(Carpeta(), "impresora.txt")
        Environment.SetEnvironmentVariable("ARCHIVO_IMPRESORA", archivo)
        Ejecutar(conexion, "INSERT INTO configTicket (equipo, confcajon, puertocajon) VALUES ('', '27;112;48;56;121', 'CAJON')")
        Pulsar(caja, "OpenCashDrawer")
        Assert.Equal({27, 112, 48, 56, 121}, IO.File.ReadAllBytes(archivo).Select(Function(b) CInt(b)))
    End Sub

    <Fact>
    Public Sub BuscaProductosPorSuNombreYElElegidoPasaALaCuentaDeLaMesa()
        Ejecutar(conexion, "INSERT INTO ARTICULOS (Codigo, nombre, pvp_iva) VALUES ('84001', 'Cerveza caña', 2.5), ('84002', 'Cerveza tostada', 3), ('2', 'Té', 1)")
        Ejecutar(conexion, "INSERT INTO Productos (CodBarras, Nomart, Precio, CodCarta, TipoProducto, Tipo) VALUES ('84001', 'Cerveza caña', 2.5, '1', 0, 1)")
        UsarMesa("Terraza", "Mesa 1")
        ' La lupa junto al código abre la búsqueda (modal): se busca "cerv" y se pulsa la primera fila.
        Dim columnas, nombres, precios As Object()
        Dim temporizador = AlAbrirse(
            Sub(busqueda)
                Control(Of TextBox)(busqueda, "txtNombre").Text = "cerv"
                Control(Of Button)(busqueda, "btnBuscar").PerformClick()
                Dim rejilla = Control(Of DataGridView)(busqueda, "grid_Productos")
                columnas = rejilla.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText).ToArray()
                nombres = rejilla.Rows.Cast(Of DataGridViewRow).Select(Function(f) f.Cells("nombre").Value).ToArray()
                precios = rejilla.Rows.Cast(Of DataGridViewRow).Select(Function(f) f.Cells("Precio").Value).ToArray()
                Pulsar(busqueda, "grid_Productos_CellClick", New DataGridViewCellEventArgs(1, 0))
            End Sub, NameOf(frmBuscarProductos))
        Pulsar(caja, "SearchProductAndShow")
        Assert.Equal({"Nombre", "Precio"}, columnas)
        Assert.Equal({"Cerveza caña", "Cerveza tostada"}, nombres)
        Assert.Equal({2.5, 3.0}, precios.Select(Function(p) CDbl(p)))
        Dim lineas = Control(Of DataGridView)(caja, "grid_Detalles")
        Assert.Equal({"Caña", "Cerveza caña"}, lineas.Rows.Cast(Of DataGridViewRow).Select(Function(f) f.Cells("nombre_item").Value))
        Assert.Equal(2.5, lineas.Rows(1).Cells("precio_unit_item").Value)
        Assert.Equal(5.5, CDbl(Control(Of TextBox)(caja, "txt_totalventa").Tag))
    End Sub

    <Fact>
    Public Sub JuntarMesasLlevaElEmpleadoDeLaCajaYSeDetieneEnLaDireccionOculta()
        ' Al cargarse la caja toma el empleado de código menor; EMPLEADOS los muestra y el pulsado pasa a ser el suyo.
        Assert.Equal("Luis", Control(Of Label)(caja, "lbl_Empleado").Text)
        Pulsar(caja, "btnVerEmpleados_Click")
        Dim ana = Mosaicos(Control(Of Control)(caja, "Panel_tactil_salones")).First(Function(o) o.TextoLabel = "Ana")
        Pulsar(ana, "cmdBoton_Click")
        Assert.Equal("5", Control(Of Label)(caja, "lb_codigoempleado").Text)
        UsarMesa("Terraza", "Mesa 1")
        ' JUNTAR MESAS se crea con lo que le da la caja; al cargarse lee la dirección del terminal con SQL oculto.
        Using combinar As New frmCombinarMesa(New Point(0, 0), caja.Size, Control(Of Label)(caja, "lbl_Empleado").Tag, Control(Of Label)(caja, "lbl_mesa").Tag, "Terraza")
            Assert.Equal("Ana - Ruiz", Control(Of Label)(combinar, "lbl_empleado").Text)
            Dim fallo = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Pulsar(combinar, "frmCombinarMesa_Load"))
            Assert.IsType(Of NullReferenceException)(fallo.InnerException)
        End Using
    End Sub

    <Fact>
    Public Sub JuntarMesasConUnaMesaSinVentaMuestraElTotalDeLaCuenta()
        ' La Mesa 1 tiene su venta abierta; la Mesa 2 no tiene ninguna (la suma sale sin número de venta).
        Ejecutar(conexion, "INSERT INTO Ventas (numfactura, base, iva, sesion_abierta, numerodemesa) VALUES (7, 10, 2, True, 7)")
        UsarMesa("Terraza", "Mesa 2")
        Dim mesa2 = Control(Of Label)(caja, "lbl_mesa").Tag
        UsarMesa("Terraza", "Mesa 1")
        Using combinar As New frmCombinarMesa(New Point(0, 0), caja.Size, Control(Of Label)(caja, "lbl_Empleado").Tag, Control(Of Label)(caja, "lbl_mesa").Tag, "Terraza")
            ' La carga se detiene antes de listar los salones y la lista de mesas lee Vales, que la base no trae:
            ' se pulsa la Mesa 2 con un mosaico que lleva su mesa, como los de la lista.
            combinar.objPanel_mesas_Click(Nothing, New PanelTactil2017.ObjetoPanel With {.Valor = mesa2})
            Assert.Equal(12.0, CDbl(Control(Of TextBox)(combinar, "txtTotal").Text))
            Assert.Equal(8L, CLng(Control(Of Button)(combinar, "btnMesaDestino").Tag))
        End Using
    End Sub

    <Fact>
    Public Sub ElNombreDeUnaMesaSeSugiereYSeGuarda()
        Ejecutar(conexion, "INSERT INTO Nombres_Mesas (NOMBRE) VALUES ('Terraza Sol')")
        UsarMesa("Terraza", "Mesa 2")
        Dim nombre As New frmNombreMesa(New Point(0, 0), New Size(800, 600), Nothing, Control(Of Label)(caja, "lbl_mesa").Tag)
        nombre.Show()
        Control(Of TextBox)(nombre, "txtNombreMesa").Text = "sol"
        Assert.Equal({"Terraza Sol"}, Control(Of ListBox)(nombre, "listNombres").Items.Cast(Of String))
        Control(Of TextBox)(nombre, "txtNombreMesa").Text = "Ventana"
        ' El nombre nuevo se guarda; poner el nombre a la mesa lee su SQL de los textos ocultos y se detiene ahí.
        Assert.ThrowsAny(Of Exception)(Sub() Pulsar(nombre, "btnAceptar_Click"))
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM Nombres_Mesas WHERE NOMBRE = 'Ventana'"))
    End Sub

    <Fact>
    Public Sub BuscaClientesActivosPorNombre()
        Ejecutar(conexion, "INSERT INTO Clientes (cliente_codigo, nombre, Apellidos, telefono, estado) VALUES (5, 'Ana', 'Gil', '600', 1)")
        Ejecutar(conexion, "INSERT INTO Clientes (cliente_codigo, nombre, Apellidos, telefono, estado) VALUES (6, 'Anabel', 'Ruiz', '601', 0)")
        Dim busqueda As New frmBuscarCliente(New Point(0, 0), New Size(1000, 600))
        busqueda.Show()
        Control(Of TextBox)(busqueda, "txtNombre").Text = "Ana"
        Control(Of Button)(busqueda, "btnBuscar").PerformClick()
        Dim filas = Control(Of DataGridView)(busqueda, "grid_Clientes").Rows
        Assert.Equal(1, filas.Count)
        Assert.Equal(5L, CLng(filas(0).Cells("Codigo").Value))
    End Sub

    <Fact>
    Public Sub ElDescuentoEnPorcentajeYEnImporteRebajaCadaLineaLoSuyo()
        ' Nada en la caja lo llama aún. El modo de impuesto lo pondría la configuración (textos ocultos); grabar la línea
        ' pide columnas que la rejilla de prueba no trae y se detiene ahí, con la línea ya rebajada.
        GetType(Venta).Assembly.GetType("App.CashDeskHelpers").GetField("gTipoImpuesto").SetValue(Nothing, "False")
        Dim venta As New Venta(Nothing)
        ' Un 10 % o 5 € sobre un total de 50 quitan 2 a una línea de 20.
        For Each descuento In {("%", 10.0), ("€", 5.0)}
            Dim rejilla As New DataGridView With {.AllowUserToAddRows = False}
            For Each columna In {"subTotal", "calcComision", "tipoimpuesto", "tipoimpuestoOtro", "cantDescuento", "impuestoValor", "impuestoOtroValor"}
                rejilla.Columns.Add(columna, columna)
            Next
            rejilla.Rows.Add(20.0, 0.0, 10.0, 0.0)
            Record.Exception(Sub() venta.AplicarDescuento(Nothing, descuento.Item1, descuento.Item2, rejilla, New TextBox With {.Text = "50"}))
            Assert.Equal(2.0, CDbl(rejilla.Rows(0).Cells("cantDescuento").Value))
            Assert.Equal(18.0, CDbl(rejilla.Rows(0).Cells("subTotal").Value))
        Next
    End Sub

    <Fact>
    Public Sub AlRefrescarLaCabeceraElTotalEsLaBaseMasElImpuesto()
        Ejecutar(conexion, "INSERT INTO Ventas (numVenta, impuestoValorTotal, impuestoOtroValorTotal, importeSinIVA, importe) VALUES (7, 2, 0, 10, 12)")
        Dim total As New TextBox
        Call New Venta(Nothing).ModificarTotalesCabeceraFactura(New UtilidadesNet.ConexionNet(conexion), 7, total)
        Assert.Equal(12.0, CDbl(total.Text))
    End Sub
End Class

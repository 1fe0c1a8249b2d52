''' <summary>
''' 042_ProductosElaborados.frmPrincipal sobre la base de prueba, creado con Instance como lo abre el arranque.
''' </summary>
Public Class ProductosElaboradosPruebas
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so each test gets its own database from
    ''' NuevaBase and its own form, and Dispose closes both afterwards.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private formulario As ProductosElaborados.frmPrincipal

    Public Sub New()
        ' guia_ingredientes links 6 (Harina) to 5 (Tarta), which is the ingredient row the grid
        ' shows after Load.
        Ejecutar(conexion, "INSERT INTO guia_productos VALUES (5, 'Tarta', 10, 1, '1')")
        Ejecutar(conexion, "INSERT INTO guia_productos VALUES (6, 'Harina', 2, 1, '---')")
        Ejecutar(conexion, "INSERT INTO guia_ingredientes VALUES (6, 5, 4, 2)")
        Ejecutar(conexion, "INSERT INTO Guia_zonas VALUES (1, 'Barra')")
        ' Product 5 has codigofamilia 2 but tipo_producto 1, the pair one test uses to tell which
        ' of the two picks the family; id_zona 1 is the Barra zone above.
        Ejecutar(conexion, "INSERT INTO productos_elaborados (codigoproducto, nombreproducto, coste, impuesto, pvp, tipo_producto, mostrar_caja, codigofamilia, id_zona) VALUES (5, 'Tarta de queso', 3, 10, 6, 1, True, 2, 1)")
        Ejecutar(conexion, "INSERT INTO D_PRODUCTOS VALUES (5, 12)")
        formulario = ProductosElaborados.frmPrincipal.Instance(conexion, "C", "1", "esp")
        ' CreateControl builds handles without showing the form, so Pulsar can raise Load with the
        ' seeded data already in place.
        formulario.CreateControl()
        Pulsar(formulario, "frmPrincipal_Load")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        formulario.Dispose()
        conexion.Close()
    End Sub

    ''' <summary>
    ''' A DataGridView creates rows from its data source only once its handle exists, so tests fetch
    ''' a grid through here before it is filled or read.
    ''' </summary>
    Private Function Rejilla(nombre As String) As DataGridView
        Dim r = Control(Of DataGridView)(formulario, nombre)
        r.CreateControl()
        Return r
    End Function

    ''' <summary>
    ''' Starts a new product and adds one ingredient: cargarproductos fills the sales grid with an
    ''' empty filter, a click on column 1 of row 0 picks the first product, and quantity 4 is
    ''' accepted.
    ''' </summary>
    Private Sub NuevoConIngrediente()
        Pulsar(formulario, "ImageButton1_Click")
        Rejilla("grid_productosventa")
        ' GetMethod without binding flags finds only public methods, so cargarproductos must stay
        ' public for this call.
        formulario.GetType().GetMethod("cargarproductos").Invoke(formulario, New Object() {""})
        Pulsar(formulario, "grid_productosventa_CellContentClick", New DataGridViewCellEventArgs(1, 0))
        Control(Of TextBox)(formulario, "txt_cantidad_ingrediente").Text = "4"
        Pulsar(formulario, "bt_aceptar_Click")
    End Sub

    <Fact>
    Public Sub AbrirMuestraLaListaYLosIngredientes()
        Assert.Equal(1, Rejilla("grid_productoselaborados").Rows.Count)
        Dim ingredientes = Rejilla("grid_ingredientes_incluidos")
        Assert.Equal("Harina", ingredientes.Rows(0).Cells(1).Value)
        Assert.Equal(0.5, CDbl(ingredientes.Rows(0).Cells(3).Value))
    End Sub

    <Fact>
    Public Sub ElegirUnProductoCargaSusDatos()
        ' Su familia es la de su código de familia (2), no la de su tipo de producto (1).
        Ejecutar(conexion, "INSERT INTO familias VALUES (1, 'Bebidas'), (2, 'Postres')")
        Pulsar(formulario, "grid_productoselaborados_CellClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Equal("Tarta de queso", Control(Of TextBox)(formulario, "txt_nombre").Text)
        Assert.Equal("Barra", Control(Of ComboBox)(formulario, "List_zonas").Text)
        Assert.Equal(1, Rejilla("grid_ingredientes_incluidos").Rows.Count)
        Assert.Equal("Postres", Control(Of Label)(formulario, "lb_nombrefamilias").Text)

        ' Un producto sin tipo también se carga.
        Ejecutar(conexion, "UPDATE productos_elaborados SET tipo_producto = NULL, nombreproducto = 'Tarta sin tipo'")
        Pulsar(formulario, "grid_productoselaborados_CellClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Equal("Tarta sin tipo", Control(Of TextBox)(formulario, "txt_nombre").Text)
    End Sub

    <Fact>
    Public Sub NuevoVaciaYHabilitaLosDatos()
        Pulsar(formulario, "grid_productoselaborados_CellClick", New DataGridViewCellEventArgs(1, 0))
        Pulsar(formulario, "ImageButton1_Click")
        Assert.Equal("", Control(Of TextBox)(formulario, "txt_nombre").Text)
        Assert.True(Control(Of TextBox)(formulario, "txt_nombre").Enabled)
    End Sub

    <Fact>
    Public Sub IngredienteConCantidadSumaSuCoste()
        NuevoConIngrediente()
        Dim fila = Rejilla("grid_ingredientes_incluidos").Rows(0)
        Assert.Equal(5L, CLng(fila.Cells(0).Value))
        Assert.Equal(3.0, CDbl(fila.Cells(3).Value))
    End Sub

    <Fact>
    Public Sub PulsarUnIngredienteIncluidoPideLaCantidadDeEse()
        Rejilla("grid_productosventa")
        formulario.GetType().GetMethod("cargarproductos").Invoke(formulario, New Object() {""})
        Rejilla("grid_ingredientes_incluidos")
        ' Row 0 of the included-ingredients grid is Harina, so the question label must name it.
        Pulsar(formulario, "grid_ingredientes_incluidos_CellClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Contains("necesaria de: Harina ", Control(Of Label)(formulario, "lb_pregunta").Text)
    End Sub

    <Fact>
    Public Sub AceptarGrabaElArticuloYSusIngredientes()
        NuevoConIngrediente()
        Control(Of TextBox)(formulario, "txt_nombre").Text = "Tarta nueva"
        ' The comma is taken as the decimal separator, so the stored cost is 2.5.
        Control(Of TextBox)(formulario, "txt_coste").Text = "2,5"
        Control(Of TextBox)(formulario, "txt_precioventa").Text = "5"
        ' La imagen elegida se copia a Imagenes, la carpeta que sale con la compilación junto al programa.
        Dim imagenes = Instalar("Imagenes")
        ' GetTempFileName creates an empty file, so the path in the picture's Tag names a real
        ' file to copy.
        Dim imagen = IO.Path.GetTempFileName()
        Control(Of PictureBox)(formulario, "pic_imagen").Tag = imagen
        Pulsar(formulario, "cmdguardar_Click")
        ' The new article is the first one, so its pero_elab_auto is 1; columns [9] and [12] both
        ' receive the cost typed above.
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT [pero_elab_auto] FROM ARTICULOS WHERE [6] = 'Tarta nueva'")))
        Assert.Equal(2.5, CDbl(Valor(conexion, "SELECT [9] FROM ARTICULOS WHERE [6] = 'Tarta nueva'")))
        Assert.Equal(2.5, CDbl(Valor(conexion, "SELECT [12] FROM ARTICULOS WHERE [6] = 'Tarta nueva'")))
        Assert.True(IO.File.Exists(IO.Path.Combine(imagenes, IO.Path.GetFileName(imagen))))
        ' The ingredient added by NuevoConIngrediente (code 5, quantity 4) is stored against that
        ' same article number.
        Assert.Equal(4.0, CDbl(Valor(conexion, "SELECT Cantidad FROM PRO_ELA_DEFAULT_INGREDIENTES_ARTICULO WHERE pero_elab_auto = 1 AND CodigoIngrediente = 5")))
    End Sub

    <Fact>
    Public Sub ElColorElegidoQuedaEnElBoton()
        Pulsar(formulario, "ImageButton1_Click")
        Dim boton = Control(Of Button)(formulario, "Bt_color")
        Using temporizador = AceptarModales()
            ' Bt_color_Click is not public, so it needs the NonPublic flag, and it runs inside the
            ' AceptarModales scope.
            formulario.GetType().GetMethod("Bt_color_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(formulario, New Object() {boton, EventArgs.Empty})
        End Using
        ' The chosen colour is stored in Tag as its ARGB integer in text form, matching the
        ' button's BackColor.
        Assert.Equal(CStr(boton.BackColor.ToArgb()), CStr(boton.Tag))
    End Sub

    <Fact>
    Public Sub CancelarDescartaLoEscritoYVuelveAlProducto()
        Pulsar(formulario, "grid_productoselaborados_CellClick", New DataGridViewCellEventArgs(1, 0))
        Pulsar(formulario, "ImageButton1_Click")
        Control(Of TextBox)(formulario, "txt_nombre").Text = "Otra"
        Pulsar(formulario, "cmdcancelar_Click")
        Assert.Equal("Tarta de queso", Control(Of TextBox)(formulario, "txt_nombre").Text)
        ' After cancel the name box is disabled again, so the form is back to viewing rather than
        ' editing.
        Assert.False(Control(Of TextBox)(formulario, "txt_nombre").Enabled)
    End Sub
End Class

Imports System.Reflection

''' <summary>
''' La ficha de productos (034 frm_Principal) sobre una base nueva con dos productos, abierta como la abre
''' ComprobacionesCaja (011): New frm_Principal(conexión, disco, procesador, Redimensionar, idioma).
''' </summary>
Public Class ProductosPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private frm As Productos.frm_Principal

    ''' <summary>La carga termina en estaEnCR, cuyo SQL está oculto: como en el arranque (Inicio), el error se avisa y la
    ''' ficha sigue abierta con todo lo cargado antes.</summary>
    Shared Sub New()
        AddHandler Application.ThreadException, Sub(origen, e) Console.Error.WriteLine(e.Exception.Message)
    End Sub

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO datosconfiguracion (numerodedecimales, AplicarDescuento) VALUES (2, 'Nunca');
            INSERT INTO Secciones (codigo, Nombre) VALUES (1, 'Bebidas'); INSERT INTO Secciones (codigo, Nombre) VALUES (2, 'Panes'); INSERT INTO Proveedores (codigo, nombre) VALUES (3, 'Aguas del Norte');
            INSERT INTO prod (codigo, codarticulo, nombre, secciones, proveedores, pvp, iva, ultpcoste, stock, stockminimo, codbarras, MostrarComoRapido, SinDesc, TipoUnidad)
                VALUES (7, 7, 'Agua 1L', 1, 3, 0.8, 10, 0.3, 24, 5, '8410000000017', -1, 0, 0);
            INSERT INTO prod (codigo, codarticulo, nombre, secciones, proveedores, pvp, iva, ultpcoste, stock, stockminimo, codbarras, MostrarComoRapido, SinDesc, TipoUnidad)
                VALUES (9, 12, 'Pan integral', 2, 3, 1.5, 4, 0.6, 10, 2, '8410000000024', 0, 2, 1)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close()
        conexion.Close()
    End Sub

    Private Sub Abrir()
        frm = New Productos.frm_Principal(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "")
        frm.Show()
        Application.DoEvents()
    End Sub

    Private Function Texto(nombre As String) As String
        Return Control(Of TextBox)(frm, nombre).Text
    End Function

    Private Sub Escribir(nombre As String, valor As String)
        Control(Of TextBox)(frm, nombre).Text = valor
    End Sub

    Private Sub Llamar(metodo As String)
        GetType(Productos.frm_Principal).GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(frm, Nothing)
    End Sub

    Private Sub Poner(campo As String, valor As Object)
        GetType(Productos.frm_Principal).GetField(campo, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, valor)
    End Sub

    <Fact>
    Public Sub AbrirLaFichaMuestraElPrimerProducto()
        Abrir()
        Assert.Equal("Agua 1L", Texto("txtnombre"))
        Assert.Equal("7", Texto("txtcodigo"))
        Assert.Equal("8410000000017", Texto("txtCodigoBarras"))
        Assert.Equal(0.8, CDbl(Texto("txtPrecio")))
        Assert.Equal(1, CInt(Control(Of ComboBox)(frm, "cbSeccion").SelectedValue))
        Assert.True(Control(Of CheckBox)(frm, "chMostrarEnCaja").Checked)
    End Sub

    <Fact>
    Public Sub PulsarUnaFilaYElSiguienteMuestranSuProducto()
        Abrir()
        Pulsar(frm, "cmdSiguiente_Click")
        Assert.Equal("Pan integral", Texto("txtnombre"))
        Assert.Equal("12", Texto("txtcodigo"))
        Assert.Equal(2, CInt(Control(Of ComboBox)(frm, "cbSeccion").SelectedValue))
        Assert.True(Control(Of RadioButton)(frm, "optPeso").Checked)
        Assert.True(Control(Of RadioButton)(frm, "optA").Checked)
        Pulsar(frm, "grid_Productos_CellClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("Agua 1L", Texto("txtnombre"))
    End Sub

    <Fact>
    Public Sub ElCodigoNuevoSigueAlMayorYEmpiezaEnUno()
        Dim principal As New Productos.Principal
        Dim bd As New Utilidades.ConexionBD(conexion)
        Dim codigo As Long, caja As New TextBox
        principal.darcodigo(bd, codigo, caja)
        Assert.Equal(10L, codigo)
        Assert.Equal("13", caja.Text)
        Ejecutar(conexion, "DELETE FROM prod")
        principal.darcodigo(bd, codigo, caja)
        Assert.Equal(1L, codigo)
        Assert.Equal("1", caja.Text)
    End Sub

    ''' <summary>cmdNuevo pasa antes por ComprobarLimiteItems de 012, que descansa en textos de licencia ocultos: la
    ''' prueba empieza detrás, en lo que hace después (Limpiar, darcodigo y la acción Nuevo).</summary>
    <Fact>
    Public Sub GrabaElProductoNuevoEnLasColumnasDeSuSQLYNoLoPuedeMostrar()
        Abrir()
        Llamar("Limpiar")
        Llamar("GenerarCodigo")
        Poner("ModoEdicion", True)
        Poner("QueEstaHaciendo", "Nuevo")
        Escribir("txtnombre", "Leche entera")
        Escribir("txtPrecio", "2")
        Escribir("txtCoste", "1")
        Escribir("txtImpuesto", "4")
        Control(Of ComboBox)(frm, "cbSeccion").SelectedValue = 1L
        Control(Of ComboBox)(frm, "cbProveedor").SelectedValue = 3L
        ' El alta de la ficha escribe Cod_inte, Cod_seccion, Proveedor, Precio, Coste e Impuesto; la rejilla y la
        ' ficha leen codarticulo, secciones, proveedores, pvp, ultpcoste e iva: al mostrarlo se detiene en el código vacío.
        Dim fallo = Assert.Throws(Of TargetInvocationException)(Sub() Pulsar(frm, "cmdAceptar_Click"))
        Assert.IsType(Of InvalidCastException)(fallo.InnerException)
        Assert.Equal("Leche entera", Valor(conexion, "SELECT nombre FROM prod WHERE codigo = 10 AND Cod_inte = 13 AND Cod_seccion = 1 AND Proveedor = 3 AND Precio = 2 AND Coste = 1 AND Impuesto = 4 AND codarticulo IS NULL"))
    End Sub

    <Fact>
    Public Sub GrabaElCambioDelProductoMostrado()
        Abrir()
        Escribir("txtPrecio", "3")
        Assert.Equal("Modificar", GetType(Productos.frm_Principal).GetField("QueEstaHaciendo", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm))
        Pulsar(frm, "cmdAceptar_Click")
        ' El cambio va a Precio, como escribe el SQL de la ficha; la rejilla sigue leyendo pvp.
        Assert.Equal(3.0, CDbl(Valor(conexion, "SELECT Precio FROM prod WHERE codigo = 7")))
        Assert.Equal(0.8, CDbl(Valor(conexion, "SELECT pvp FROM prod WHERE codigo = 7")))
        Assert.Equal(2L, CLng(Valor(conexion, "SELECT COUNT(*) FROM prod")))
    End Sub

    <Fact>
    Public Sub CambiarSoloElCosteRecalculaElMargenYLoGraba()
        Abrir()
        Escribir("txtCoste", "0,5")
        Assert.Equal(0.3, CDbl(Texto("txtmargen")), 2)
        Pulsar(frm, "cmdAceptar_Click")
        Assert.Equal(0.5, CDbl(Valor(conexion, "SELECT Coste FROM prod WHERE codigo = 7")))
    End Sub

    ''' <summary>cmdEliminar mira antes el tipo de licencia (012 ObtenerTipoLic, SQL oculto): la prueba empieza detrás, en
    ''' lo que hace después (ModoCambios y la acción Eliminar).</summary>
    <Fact>
    Public Sub LaBajaDelProductoMostradoNoLoBorra()
        Abrir()
        Llamar("ModoCambios")
        Poner("QueEstaHaciendo", "Eliminar")
        ' La baja de la ficha (Borrar_BD_Local) marca y borra con una condición "... as p where p.idProductos" y
        ' una tabla "Borrado = True" que ninguna base lee: el producto sigue en la lista.
        Pulsar(frm, "cmdAceptar_Click")
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM prod WHERE codigo = 7")))
    End Sub

    <Fact>
    Public Sub LaBajaMarcaComoBorradoSoloElProductoMostrado()
        Ejecutar(conexion, "INSERT INTO Productos (idProductos, Borrado) VALUES (7, 0), (9, 0)")
        Abrir()
        Llamar("ModoCambios")
        Poner("QueEstaHaciendo", "Eliminar")
        Pulsar(frm, "cmdAceptar_Click")
        Assert.Equal(-1L, CLng(Valor(conexion, "SELECT Borrado FROM Productos WHERE idProductos = 7")))
        Assert.Equal(0L, CLng(Valor(conexion, "SELECT Borrado FROM Productos WHERE idProductos = 9")))
    End Sub

    ''' <summary>Con la rejilla filtrada por la sección del primero, Buscar lista los productos de la ficha y el elegido
    ''' (el segundo) se muestra: "nulo" quita el filtro. Recuperar se detiene en su comprobación de licencia.</summary>
    <Fact>
    Public Sub BuscarMuestraElProductoElegidoYRecuperarPideLaLicencia()
        Abrir()
        DirectCast(GetType(Productos.frm_Principal).GetProperty("miConfiguracion", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), BindingSource).Filter = "secciones = 1"
        Dim lista As Integer
        AlAbrirse(
            Sub(dialogo)
                Dim rejilla = dialogo.Controls.OfType(Of DataGridView).First()
                lista = rejilla.Rows.Count
                rejilla.CurrentCell = rejilla.Rows(1).Cells(0)
                dialogo.DialogResult = DialogResult.OK
            End Sub)
        Pulsar(frm, "cmdBuscar_Click")
        Assert.Equal(2, lista)
        Assert.Equal("Pan integral", Texto("txtnombre"))
        Assert.Equal(2, Control(Of DataGridView)(frm, "grid_Productos").Rows.Count)
        Dim fallo = Assert.Throws(Of TargetInvocationException)(Sub() Pulsar(frm, "cmdRecuperar_Click"))
        Assert.Contains("ObtenerTipoLic", fallo.InnerException.StackTrace)
    End Sub

    <Fact>
    Public Sub ElCodigoDeBarrasNuevoNoQuedaConSuProducto()
        Abrir()
        Pulsar(frm, "cmdNuevoCodigo_Click")
        ' La lista de campos de la ficha (campos;codarticulo=...;fechamodificacion#...;codigo;...;) no es una forma
        ' que Insert_BD_Local lea: el código no se graba con su producto y la lista de códigos queda vacía.
        For Each codigo In {"2000000000077", "2000000000084"}
            Escribir("txtNuevoCodigo", codigo)
            GetType(Productos.frm_Principal).GetMethod("txtNuevoCodigo_KeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {Nothing, New KeyPressEventArgs(ChrW(13))})
        Next
        Assert.Equal(0L, CLng(Valor(conexion, "SELECT COUNT(*) FROM CodigoBarrasArtProd WHERE codigo = 7")))
        Assert.Equal(0, Control(Of DataGridView)(frm, "grid_Codigos").Rows.Count)
    End Sub

    ''' <summary>Con la gestión por unidad de medida (GestionarContabilidad, que nada pone), la unidad del producto es la que la
    ''' ficha graba (UnidadMedida), no la medida 0/1. Los textos de la lista del diseño están vacíos en el resx: la prueba
    ''' le pone tres.</summary>
    <Fact>
    Public Sub ConGestionPorUnidadMuestraLaUnidadGrabada()
        Ejecutar(conexion, "UPDATE prod SET UnidadMedida = 'Kilos', PrecioUnidadMedida = 2.5 WHERE codigo = 9")
        Abrir()
        Poner("GestionarContabilidad", True)
        Dim unidad = Control(Of ComboBox)(frm, "cmbUnidad")
        unidad.Items.Clear()
        unidad.Items.AddRange({"Unidad", "Kilos", "Litros"})
        Pulsar(frm, "cmdSiguiente_Click")
        Assert.Equal("Pan integral", Texto("txtnombre"))
        Assert.Equal("Kilos", unidad.Text)
    End Sub

    <Fact>
    Public Sub BuscarSinColumnaSeleccionaLaFilaYDiceQueLaHallo()
        Using rejilla As New DataGridView With {.AllowUserToAddRows = False}
            rejilla.Columns.Add("producto", "producto")
            rejilla.Rows.Add("Agua 1L")
            rejilla.Rows.Add("Pan integral")
            Assert.True(New Productos.Principal().BuscarEnGrid("Pan integral", "", "", "", rejilla))
            Assert.True(rejilla.Rows(1).Selected)
        End Using
    End Sub

    ''' <summary>La ficha de tallas y colores con la talla M (código 2) ya asignada al producto en su fila de asignación 1:
    ''' pulsar M en el catálogo no la asigna otra vez, y S (código 1) se asigna. La conexión y las listas se ponen como al
    ''' empezar la carga (la carga entera se detiene en id_prod, que la rejilla no trae).</summary>
    <Fact>
    Public Sub LaTallaYaAsignadaNoSeAsignaDosVeces()
        Ejecutar(conexion, "INSERT INTO tallasxprod (IdCXP, codprod, codigo, Talla) VALUES (1, 5, 2, 'M')")
        Dim tipo = GetType(Productos.frm_ProductoTexTallaColor)
        Dim banderas = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Using ficha As New Productos.frm_ProductoTexTallaColor(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "Español")
            tipo.GetField("bd", banderas).SetValue(ficha, New Utilidades.ConexionBD(conexion))
            tipo.GetMethod("UnirNombres", banderas).Invoke(ficha, Nothing)
            tipo.GetField("Id_prod", banderas).SetValue(ficha, 5L)
            tipo.GetMethod("MostrarTallasAsignadas", banderas).Invoke(ficha, Nothing)
            Dim asignadas = DirectCast(tipo.GetField("listTallas", banderas).GetValue(ficha), List(Of Object))
            For Each talla In {({2L, "M"}), ({1L, "S"})}
                Dim boton As Object = Activator.CreateInstance(tipo.GetProperty("objpanel_Talla", banderas).PropertyType)
                boton.Valor = talla(0)
                boton.TextoBoton = talla(1)
                tipo.GetMethod("objpanel_XTalla_ClickBoton", banderas).Invoke(ficha, {Nothing, boton})
            Next
            Assert.Equal(2, asignadas.Count)
            Assert.Equal({"2", "1"}, Control(Of DataGridView)(ficha, "gridPrecios").Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name))
        End Using
    End Sub

    <Fact>
    Public Sub LosFiltrosDeLaRejillaLeenElValorSinFiltroDeSusBotones()
        Dim tabla As New DataTable
        For Each columna In {"secciones", "editoriales", "proveedores"} : tabla.Columns.Add(columna, GetType(Integer)) : Next
        For Each fila In {({1, 5, 3}), ({2, 6, 3}), ({1, 5, 4}), ({2, 6, 4})} : tabla.Rows.Add(fila(0), fila(1), fila(2)) : Next
        Dim lista As New BindingSource With {.DataSource = tabla}
        Dim principal As New Productos.Principal
        Using avisos = CerrarModales(), rejilla As New DataGridView
            ' Una sección en la ficha de tallas y colores ("todos" sin proveedor); una editorial y la editorial con el
            ' proveedor en la de libros ("%" sin el otro campo).
            Assert.Equal(2, principal.Filtrar_DataGridView("1", "todos", lista, rejilla))
            Assert.Equal(2, principal.FiltrarLibro_DataGridView("5", "%", lista, rejilla))
            Assert.Equal(1, principal.FiltrarLibro_DataGridView("5", "4", lista, rejilla))
        End Using
    End Sub
End Class

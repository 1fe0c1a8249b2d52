''' <summary>
''' 040_Productos: la ficha de productos de restaurante (frmPrincipal), abierta desde el botón Productos del menú de
''' mantenimiento (014), como lo abre el arranque.
''' </summary>
Public Class FichaRestaurantePruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private menu As Mantenimiento.frmPrincipal

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList()
            ventana.Close()
        Next
        conexion.Close()
    End Sub

    <Fact>
    Public Sub AbrirDesdeMantenimientoRecorrerLosProductosYEmpezarUnoNuevo()
        ' La tabla de configuración del equipo (disco y procesador) con el empleado asociado.
        Ejecutar(conexion, "CREATE TABLE table_configuraciones_DISCOPROC (IdFichaUsuario_asociado INTEGER, registro INTEGER)")
        Ejecutar(conexion, "INSERT INTO table_configuraciones_DISCOPROC VALUES (7, 1)")
        Ejecutar(conexion, "INSERT INTO Table_zonas (Id, Descripcion) VALUES (1, 'Comedor')")
        Ejecutar(conexion, "INSERT INTO Pre_familias VALUES (1, 'Bebidas')")
        Ejecutar(conexion, "INSERT INTO Pre_productos VALUES (4, 'Agua', 1.5, 'IVA10', 20, 1), (5, 'Zumo', 2.5, 'IVA10', 8, 1)")
        Ejecutar(conexion, "INSERT INTO T_PRODUCTOS (ID, AS_TIPOVENTA, ZONASDECLIENTE, Descripcion_Producto, Precio_de_Venta) VALUES (4, 1, 1, 'Agua', 1.5), (5, 0, 1, 'Zumo', 2.5)")
        Ejecutar(conexion, "INSERT INTO T_TARIFASDEARTICULOS_FAMILIAS VALUES (1, 'Bebidas')")
        Ejecutar(conexion, "INSERT INTO T_TARIFASDEARTICULOS VALUES (4, 1, 'Bebidas')")
        menu = Mantenimiento.frmPrincipal.Instance(New ConexionBD.ConexionBD(conexion), New Utilidades1(conexion, "DISCO", "PROC", "", Application.StartupPath), Nothing)
        menu.Show()
        ' El botón Productos (su texto es la clave del permiso) enseña el selector de tipo de producto.
        GetType(Mantenimiento.frmPrincipal).GetMethod("cmdPaises_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(menu, {Control(Of Button)(menu, "cmdProductos"), EventArgs.Empty})
        ' Al mostrarse, la ficha comprueba la licencia (Shown): su tipo se lee con SQL oculto de 012 y no pasa; la ficha
        ' ya se ha cargado detrás.
        Assert.ThrowsAny(Of Exception)(Sub() Pulsar(menu, "cmdProductoGenerico_Click"))
        Dim ficha = Application.OpenForms.OfType(Of Productos.frmPrincipal)().Single()

        ' Al cargarse muestra el último producto (el de ID mayor) y la lista de productos con su familia.
        Assert.Equal("5", Control(Of Label)(ficha, "lb_codigoproducto").Text)
        Assert.Equal("Zumo", Control(Of TextBox)(ficha, "txt_nombre").Text)
        Assert.True(Control(Of RadioButton)(ficha, "rd_ingredientes").Checked)
        Dim lista = Control(Of DataGridView)(ficha, "grid_productosventas")
        Assert.Equal(2, lista.Rows.Count)

        ' Doble clic en la lista: la ficha pasa al producto de la fila, con su familia de tarifa.
        Pulsar(ficha, "grid_productosventas_CellDoubleClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Equal("Agua", Control(Of TextBox)(ficha, "txt_nombre").Text)
        Assert.Equal("Bebidas", Control(Of Label)(ficha, "lb_nombrefamilias").Text)
        Assert.True(Control(Of RadioButton)(ficha, "rd_venta").Checked)

        ' Nuevo pasa antes por el límite de productos de la licencia, que se lee con textos ocultos de 012: no pasa y la
        ' ficha sigue sin editar.
        Assert.ThrowsAny(Of Exception)(Sub() Pulsar(ficha, "cmdnuevo_Click"))
        Assert.False(Control(Of TextBox)(ficha, "txt_nombre").Enabled)
    End Sub
End Class

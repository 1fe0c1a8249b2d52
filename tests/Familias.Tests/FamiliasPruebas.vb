''' <summary>
''' 039_Familias.frmMenu (los menús del día) sobre la base de prueba, creado con el constructor que usa Instance en el arranque.
''' Nuevo menú, borrar y la entrada sin licencia pasan por la licencia de 012 (SQL oculto), que no deja pasar.
''' </summary>
Public Class FamiliasPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private formulario As frmMenu

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO [Familias-Menu] (CodigoMenu, Nombre, descripcionnumerica, Posicion, PVP, Impuesto) VALUES (1, 'Menú del día', 1, 1, 12, 10)")
        Ejecutar(conexion, "INSERT INTO productos (CodigoProducto, Nombre, PVP1, Orden, desglose, Baja) VALUES (7, 'Lentejas', 5, 1, True, False)")
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('C1', 1024, 700)")
        Ejecutar(conexion, "INSERT INTO Impuestos (Nombre, Impuesto) VALUES ('Reducido', 10)")
        formulario = New frmMenu(conexion, "C", "1", "ESP")
        Invocar("frmMenu_Load", formulario, EventArgs.Empty)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        formulario.Dispose()
        conexion.Close()
    End Sub

    Private Function Invocar(metodo As String, ParamArray argumentos() As Object) As Object
        Return GetType(frmMenu).GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(formulario, argumentos)
    End Function

    Private Sub Elegir(codigo As Long)
        Invocar("objPanel_Familias_Click", formulario, New PanelTactil2017.ObjetoPanel With {.Valor = codigo, .TextoLabel = "Menú del día"})
    End Sub

    <Fact>
    Public Sub ElMenuElegidoMuestraSusDatos()
        Elegir(1)
        Assert.Equal("Menú del día", Control(Of TextBox)(formulario, "txt_nombre_menu").Text)
        Assert.Equal("12", Control(Of TextBox)(formulario, "txt_pvp").Text)
    End Sub

    <Fact>
    Public Sub ModificarGraba()
        Elegir(1)
        Pulsar(formulario, "cmdmodificar_Click")
        Control(Of TextBox)(formulario, "txt_nombre_menu").Text = "Menú de noche"
        Control(Of TextBox)(formulario, "txt_descripcionnumerica_menu").Text = "2"
        Control(Of TextBox)(formulario, "txt_posicionpantalla_menu").Text = "1"
        Control(Of TextBox)(formulario, "txt_pvp").Text = CStr(9.5)
        Control(Of TextBox)(formulario, "txt_impuesto").Text = "10"
        Pulsar(formulario, "bt_aceptar_Click")
        Assert.Equal("Menú de noche", Valor(conexion, "SELECT Nombre FROM [Familias-Menu] WHERE CodigoMenu = 1"))
        ' El PVP se lee con la coma decimal de la cultura (con Val, "9,5" se grababa 9).
        Assert.Equal(9.5, CDbl(Valor(conexion, "SELECT PVP FROM [Familias-Menu] WHERE CodigoMenu = 1")))
    End Sub

    <Fact>
    Public Sub DobleClicEnLaListaAñadeElProductoAlSegundoPlato()
        Elegir(1)
        Pulsar(formulario, "bt_anadir_segundo_Click")
        Dim lista = Control(Of DataGridView)(formulario, "grid_productos")
        lista.CreateControl()
        Invocar("cargarlistaproductos")
        ' La primera fila (la elegida al cargar) no abre un editor y no hay fila vacía que pulsar.
        Assert.False(lista.BeginEdit(False))
        Assert.Equal(1, lista.Rows.Count)
        Invocar("grid_productos_CellDoubleClick", formulario, New DataGridViewCellEventArgs(1, 0))
        Assert.Equal(2L, CLng(Valor(conexion, "SELECT Nivel FROM [Familias-Relacion] WHERE CodigoMenu = 1 AND CodigoProducto = 7")))
    End Sub

    <Fact>
    Public Sub ElColorElegidoSeGuardaConElMenu()
        Elegir(1)
        Pulsar(formulario, "cmdmodificar_Click")
        Dim aviso = AceptarModales()
        Invocar("bt_colorfamilia_menu_Click", Control(Of Button)(formulario, "bt_colorfamilia_menu"), EventArgs.Empty)
        aviso.Stop()
        Pulsar(formulario, "bt_aceptar_Click")
        Assert.Equal(CStr(Color.Black.ToArgb), Valor(conexion, "SELECT ColorFamilia FROM [Familias-Menu] WHERE CodigoMenu = 1"))
    End Sub

    <Fact>
    Public Sub ImagenDeMasDe50KBNoSeAcepta()
        Dim grande As String = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(grande, New Byte(60 * 1024) {})
        Assert.False(CBool(Invocar("ComprobarTamañoImagenMaxAceptado50KB", grande)))
        IO.File.WriteAllBytes(grande, New Byte(10 * 1024) {})
        Assert.True(CBool(Invocar("ComprobarTamañoImagenMaxAceptado50KB", grande)))
    End Sub

    <Fact>
    Public Sub ImpuestoQueNoExisteNoSeGraba()
        Dim aviso = CerrarModales()
        Control(Of TextBox)(formulario, "txt_impuesto").Text = "99"
        Assert.True(CBool(Invocar("FaltanDatos")))
        aviso.Stop()
    End Sub

    <Fact>
    Public Sub ImpuestoNoNumericoSeAvisaSinFallar()
        Dim aviso = CerrarModales()
        Control(Of TextBox)(formulario, "txt_impuesto").Text = "10%"
        Assert.True(CBool(Invocar("FaltanDatos")))
        aviso.Stop()
    End Sub

    ''' <summary>El primer menú (lista vacía) con sólo el nombre: la comprobación de Añadir lo deja pasar, la de la grabación
    ''' pide la posición y no graba; la lista de productos no se abre para un menú sin grabar.</summary>
    <Fact>
    Public Sub SiElMenuNuevoNoSeGrabaAñadirNoAbreLaListaDeProductos()
        Ejecutar(conexion, "DELETE FROM [Familias-Menu]")
        Invocar("CargarFamilias", True)
        GetType(frmMenu).GetField("accionmenu", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(formulario, 1)
        Invocar("limpiarcajas")
        Invocar("habilitardatos")
        Invocar("ModoCambios")
        Control(Of TextBox)(formulario, "txt_nombre_menu").Text = "Menú nuevo"
        Dim aviso = CerrarModales()
        Pulsar(formulario, "btnAñadir_Click")
        aviso.Stop()
        Assert.Equal(0L, CLng(Valor(conexion, "SELECT COUNT(*) FROM [Familias-Menu]")))
        Assert.Null(Control(Of DataGridView)(formulario, "grid_productos").DataSource)
    End Sub

    <Fact>
    Public Sub EliminarEmpiezaPorLaLicenciaQueNoPasa()
        Ejecutar(conexion, "INSERT INTO tbfamilia (id_familia) VALUES (1)")
        Assert.ThrowsAny(Of Exception)(Sub() Pulsar(formulario, "EliminarFamilia"))
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM tbfamilia")))
    End Sub

    <Fact>
    Public Sub LaLicenciaNoPasaAlMostrarse()
        ' El tipo de licencia se lee con SQL oculto de 012: la comprobación no pasa (falla) y no se llega a la ventana.
        Assert.ThrowsAny(Of Exception)(Sub() Pulsar(formulario, "Caja_n_caja_Shown"))
    End Sub

    <Fact>
    Public Sub DesdeElArranqueElFalloDeLaLicenciaSeMuestraYLaVentanaSigue()
        ' Inicio.exe Familias: el fallo de la licencia al mostrarse va al diálogo de error del arranque; antes terminaba el programa.
        Dim inicio = IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(FamiliasPruebas).Assembly.CodeBase).LocalPath), "..", "..", "..", "..", "Inicio", "bin", "Debug", "Inicio.exe")
        Using programa = Process.Start(New ProcessStartInfo("mono", """" & inicio & """ Familias") With {.UseShellExecute = False})
            Dim termino = programa.WaitForExit(15000)
            If Not termino Then programa.Kill()
            Assert.False(termino)
        End Using
    End Sub
End Class

''' <summary>039_Familias.frmMenuFast (los menús fast) sobre la base de prueba, creado con el constructor que usa Instance.</summary>
Public Class FamiliasFastPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private formulario As frmMenuFast

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO TbFamiliasMenu (CodFamiliamenu, NumBotonera, Nombre, desnumerica, Posicion) VALUES (1, 1, 'Menú fast', '1', 1)")
        Ejecutar(conexion, "INSERT INTO Productos (cod, nombre, PVP, tipo) VALUES (5, 'Hamburguesa', 6, 'P')")
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('C1', 1024, 700)")
        formulario = New frmMenuFast(conexion, "C", "1", "ESP")
        Invocar("frmMenuFast_Load", formulario, EventArgs.Empty)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        formulario.Dispose()
        conexion.Close()
    End Sub

    Private Function Invocar(metodo As String, ParamArray argumentos() As Object) As Object
        Return GetType(frmMenuFast).GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(formulario, argumentos)
    End Function

    <Fact>
    Public Sub AñadeUnProductoAlPostreYGuardaLosNiveles()
        Invocar("objPanel_Familias_Click", formulario, New PanelTactil2017.ObjetoPanel With {.Valor = 1L, .TextoLabel = "Menú fast"})
        Assert.Equal("Menú fast", Control(Of TextBox)(formulario, "txt_nombre_menu").Text)
        Pulsar(formulario, "bt_anadir_postre_Click")
        Dim lista = Control(Of DataGridView)(formulario, "grid_productos")
        lista.CreateControl()
        Invocar("cargarlistaproductos")
        ' La fila elegida al cargar no abre un editor al pulsarla (el doble clic llega a la lista) y no hay fila vacía que pulsar.
        Assert.False(lista.BeginEdit(False))
        Assert.Equal(1, lista.Rows.Count)
        Invocar("grid_productos_CellDoubleClick", formulario, New DataGridViewCellEventArgs(1, 0))
        Assert.Equal(3L, CLng(Valor(conexion, "SELECT NivelFamilia FROM TbFamiliasMenuItems WHERE Botonera = 1 AND CodProducto = 5")))
        Control(Of TextBox)(formulario, "txtNumProd3").Text = "2"
        Pulsar(formulario, "btnGuardar_Click")
        Assert.Equal("2", Valor(conexion, "SELECT ArticulosPostre FROM TbFamiliasMenu WHERE NumBotonera = 1").ToString)
        ' Añadir graba el menú con su PVP en la cultura ("8,5").
        Control(Of TextBox)(formulario, "txt_pvp").Text = CStr(8.5)
        Pulsar(formulario, "btnAñadir_Click")
        Assert.Equal(8.5, CDbl(Valor(conexion, "SELECT PVP FROM TbFamiliasMenu WHERE NumBotonera = 1")))
    End Sub

    <Fact>
    Public Sub ElMismoProductoNoSeAñadeDosVecesAlMismoPlato()
        Invocar("objPanel_Familias_Click", formulario, New PanelTactil2017.ObjetoPanel With {.Valor = 1L, .TextoLabel = "Menú fast"})
        Pulsar(formulario, "bt_anadir_postre_Click")
        Dim lista = Control(Of DataGridView)(formulario, "grid_productos")
        lista.CreateControl()
        Invocar("cargarlistaproductos")
        ' El segundo doble clic avisa de que el producto ya está en el postre y no lo vuelve a grabar.
        Dim aviso = CerrarModales()
        Invocar("grid_productos_CellDoubleClick", formulario, New DataGridViewCellEventArgs(1, 0))
        Invocar("grid_productos_CellDoubleClick", formulario, New DataGridViewCellEventArgs(1, 0))
        aviso.Stop()
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM TbFamiliasMenuItems WHERE Botonera = 1 AND CodProducto = 5 AND NivelFamilia = 3")))
    End Sub
End Class

''' <summary>039_Familias.frmGenerica (familias de nivel 0): su tabla, sus columnas y sus textos están ocultos.</summary>
Public Class FamiliasGenericaPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly formulario As frmGenerica

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('C1', 1024, 700)")
        formulario = New frmGenerica(conexion, "C", "1", "ESP")
        GetType(frmGenerica).GetMethod("Familia_Load", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(formulario, {formulario, EventArgs.Empty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        formulario.Dispose()
        conexion.Close()
    End Sub

    <Fact>
    Public Sub ModificarSeEscribeEnLaVistaPeroLaTablaOcultaNoSeGraba()
        Dim aviso = CerrarModales()
        Pulsar(formulario, "cmdnuevo_Click_1")
        Control(Of TextBox)(formulario, "txt_nombrefamilia").Text = "Bebidas"
        Assert.Equal("Bebidas", Control(Of Label)(formulario, "lblNuevaFamilia").Text)
        Assert.False(CBool(GetType(frmGenerica).GetMethod("guardarCambios", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(formulario, Nothing)))
        aviso.Stop()
    End Sub
End Class

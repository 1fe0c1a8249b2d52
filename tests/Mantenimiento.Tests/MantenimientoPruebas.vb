''' <summary>
''' Los trabajos del menú de mantenimiento, abierto como lo abre el arranque (frmPrincipal.Instance, sin empleado):
''' cada botón abre la ventana de su parte.
''' </summary>
Public Class MantenimientoPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly bd As New ConexionBD.ConexionBD(conexion)
    Private ReadOnly ut As New Utilidades1(conexion, "DISCO", "PROC", "", Application.StartupPath)
    Private frm As Mantenimiento.frmPrincipal

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Tras un aviso modal, Mono no cierra el menú hasta que atiende sus mensajes.
        Application.DoEvents()
        frm.Close()
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList()
            ventana.Close()
        Next
        conexion.Close()
    End Sub

    Private Function Abrir(Optional empleado As PermisosEmpleado.PermisosEmpleado = Nothing) As Mantenimiento.frmPrincipal
        frm = Mantenimiento.frmPrincipal.Instance(bd, ut, empleado)
        frm.Show()
        Return frm
    End Function

    ''' <summary>Pulsa el botón: su manejador recibe el botón, cuyo texto es la clave del permiso.</summary>
    Private Sub PulsarBoton(manejador As String, boton As String)
        GetType(Mantenimiento.frmPrincipal).GetMethod(manejador, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(frm, {If(boton = "", Nothing, Control(Of Button)(frm, boton)), EventArgs.Empty})
    End Sub

    Private Function Abierta(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    <Fact>
    Public Sub ProductosEligeElTipoYAbreLaVentanaDeProductos()
        Abrir()
        PulsarBoton("cmdPaises_Click", "cmdProductos")
        Assert.True(Control(Of Panel)(frm, "frTipoProducto").Visible)
        ' Salir con el selector a la vista solo lo esconde.
        PulsarBoton("cmdFPago_Click_1", "")
        Assert.False(Control(Of Panel)(frm, "frTipoProducto").Visible)
        Assert.False(frm.IsDisposed)
        ' La ficha de productos (040) se carga (lee la configuración del equipo) y al mostrarse se detiene en la
        ' comprobación de la licencia, de SQL oculto.
        Ejecutar(conexion, "CREATE TABLE table_configuraciones_DISCOPROC (IdFichaUsuario_asociado INTEGER, registro INTEGER)")
        Assert.ThrowsAny(Of Exception)(Sub() PulsarBoton("cmdProductoGenerico_Click", "cmdProductoGenerico"))
        Abierta(Of Productos.frmPrincipal)()
    End Sub

    <Fact>
    Public Sub ServiciosSeDetieneAlCargarse()
        Abrir()
        ' La ventana de servicios lee su configuración con SQL quitado en el primer commit (""): se abre y su carga se
        ' detiene ahí (el error va al manejador, como en el arranque).
        Dim errorDeCarga As Exception = Nothing
        Dim manejador As Threading.ThreadExceptionEventHandler = Sub(s, e) errorDeCarga = e.Exception
        AddHandler Application.ThreadException, manejador
        PulsarBoton("cmdServicios_Click", "cmdServicios")
        RemoveHandler Application.ThreadException, manejador
        Assert.True(Abierta(Of Servicios.frmPrincipal)().Visible)
        Assert.Contains("CargarConfiguracion", errorDeCarga.StackTrace)
    End Sub

    <Fact>
    Public Sub Proveedores()
        Abrir()
        PulsarBoton("cmdProveedores_Click", "cmdProveedores")
        Assert.True(Abierta(Of Proveedores.frmPrincipal)().Visible)
    End Sub

    <Fact>
    Public Sub Empleados()
        Abrir()
        PulsarBoton("cmdEmpleados_Click", "cmdEmpleados")
        Assert.True(Abierta(Of Empleados.frmPrincipal)().Visible)
    End Sub

    <Fact>
    Public Sub SeccionesYSubsecciones()
        Abrir()
        PulsarBoton("cmdSecciones_Click", "cmdSecciones")
        PulsarBoton("cmdSubSecciones_Click", "cmdSubSecciones")
        Assert.True(Abierta(Of Secciones.frmPrincipal)().Visible)
        Assert.True(Abierta(Of SubSecciones.frmPrincipal)().Visible)
    End Sub

    <Fact>
    Public Sub Clientes()
        Ejecutar(conexion, "INSERT INTO Clientes (CODIGO, nombre, apellidos) VALUES (1, 'Ana', 'Ruiz')")
        Abrir()
        PulsarBoton("cmdClientes_Click", "cmdClientes")
        Assert.Equal(1, Control(Of DataGridView)(Abierta(Of Clientes.frmClientes)(), "grid_Clientes").Rows.Count)
    End Sub

    <Fact>
    Public Sub TarifasYCambioDePreciosPasanPorLaLicencia()
        Abrir()
        ' El tipo de licencia se lee con SQL oculto de 012: la comprobación no pasa y no se abre nada.
        Assert.ThrowsAny(Of Exception)(Sub() PulsarBoton("cmdTarifas_Click", "cmdTarifas"))
        Assert.ThrowsAny(Of Exception)(Sub() PulsarBoton("cmdCambioPrecios_Click", "cmdCambioPrecios"))
        Assert.Equal({"frmPrincipal"}, Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
    End Sub

    <Fact>
    Public Sub UnBotonRestringidoAlEmpleadoNoAbreSuVentana()
        Dim empleado As New PermisosEmpleado.PermisosEmpleado("7", "Mantenimiento") With {
            .ListaRestricciones = New List(Of PermisosEmpleado.Permisos) From {New PermisosEmpleado.Permisos("Mantenimiento", "frmPrincipal", "Servicios   ")}}
        Abrir(empleado)
        Using CerrarModales()
            PulsarBoton("cmdServicios_Click", "cmdServicios")
        End Using
        PulsarBoton("cmdProveedores_Click", "cmdProveedores")
        Assert.Empty(Application.OpenForms.OfType(Of Servicios.frmPrincipal)())
        Assert.Single(Application.OpenForms.OfType(Of Proveedores.frmPrincipal)())
    End Sub
End Class

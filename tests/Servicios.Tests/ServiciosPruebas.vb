Imports System.Reflection

''' <summary>
''' La ventana de servicios, abierta como la abre Mantenimiento (frmPrincipal.Instance) sobre una base nueva con dos
''' secciones y dos subsecciones de la primera, y las ventanas de secciones y subsecciones.
''' </summary>
Public Class ServiciosPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly bd As New ConexionBD.ConexionBD(conexion)
    Private ReadOnly ut As New Utilidades.Utilidades1(conexion, "DISCO", "PROC", "", Application.StartupPath)
    Private frm As Servicios.frmPrincipal

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO seccion_servicios (CODIGO, SECCION) VALUES (1, 'Peluquería'); INSERT INTO seccion_servicios (CODIGO, SECCION) VALUES (2, 'Estética');
            INSERT INTO subseccion_servicios (CODIGO, SUBSECCION, SECCION) VALUES (1, 'Corte', 1); INSERT INTO subseccion_servicios (CODIGO, SUBSECCION, SECCION) VALUES (2, 'Tinte', 1)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing Then frm.Close()
        conexion.Close()
    End Sub

    ''' <summary>Abre la ventana como Mantenimiento; devuelve el error con que se detiene su carga.</summary>
    Private Function Abrir() As Exception
        frm = Servicios.frmPrincipal.Instance(bd, ut, False)
        Dim errorDeCarga As Exception = Nothing
        Dim manejador As Threading.ThreadExceptionEventHandler = Sub(s, e) errorDeCarga = e.Exception
        AddHandler Application.ThreadException, manejador
        Try
            frm.Show()
        Catch ex As ObjectDisposedException
        End Try
        RemoveHandler Application.ThreadException, manejador
        Return errorDeCarga
    End Function

    Private Sub Anadir(ventana As Servicios.frmMantenimientoNombres)
        GetType(Servicios.frmMantenimientoNombres).GetMethod("cmdAnadir_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ventana, {ventana, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' La consulta de la configuración, como las de los servicios, las subsecciones y los permisos, es una cadena quitada
    ''' en el primer commit (""): la carga se detiene en ella (se muestra el error) y la ventana queda sin
    ''' servicios. La lista, el filtro, el panel, grabar, eliminar y el color del TPV no llegan a usarse.
    ''' </summary>
    <Fact>
    Public Sub AlCargarseSeDetieneEnLaConsultaQuitadaDeLaConfiguracion()
        Dim fallo = Abrir()
        Assert.IsType(Of NullReferenceException)(fallo)
        Assert.Contains("CargarConfiguracion", fallo.StackTrace)
        Assert.Equal(0, Control(Of DataGridView)(frm, "gridServicios").Rows.Count)
    End Sub

    ''' <summary>Al volver de la ventana de secciones (el botón junto a Sección) la búsqueda queda en TODOS.</summary>
    <Fact>
    Public Sub AlVolverDeLasSeccionesLaBusquedaQuedaEnTodos()
        Abrir()
        Using CerrarModales()
            Pulsar(frm, "PictureBox3_Click")
        End Using
        Global.Secciones.frmPrincipal.Instance(bd, ut).Dispose()
        Assert.Equal("TODOS", Control(Of ComboBox)(frm, "cbSeccionBusca").Text)
    End Sub

    <Fact>
    Public Sub SolaPideLaBaseYLaAbre()
        IO.File.Copy(IO.Path.Combine(Carpeta(), "suite.mdb"), IO.Path.Combine(Carpeta(), "Tpv Windows.mde"))
        Dim respuesta As New Timer With {.Interval = 300}
        AddHandler respuesta.Tick,
            Sub()
                For Each ventana In Application.OpenForms.Cast(Of Form).Where(Function(v) v.Modal).ToList()
                    ventana.Controls.OfType(Of TextBox).First().Text = "TPV"
                    ventana.AcceptButton.PerformClick()
                Next
            End Sub
        respuesta.Start()
        Dim sola As New Servicios.frmPrincipal()
        respuesta.Dispose()
        Dim abierta = CType(GetType(Servicios.frmPrincipal).GetField("conexion_comun", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(sola), ConexionBD.ConexionBD)
        Assert.Equal(ConnectionState.Open, abierta.conexion.State)
        sola.Dispose()
    End Sub

    <Fact>
    Public Sub LasSeccionesYSubseccionesSeAnadenDesdeSusVentanas()
        Dim ventana = Global.Secciones.frmPrincipal.Instance(bd, ut)
        ventana.Controls.OfType(Of TextBox).First().Text = "Masajes"
        Anadir(ventana)
        Assert.Equal("Masajes", CStr(Valor(conexion, "SELECT SECCION FROM seccion_servicios WHERE CODIGO = 3")))
        Dim subventana = Global.SubSecciones.frmPrincipal.Instance(bd, ut)
        subventana.Controls.OfType(Of ComboBox).First().SelectedValue = 2L
        subventana.Controls.OfType(Of TextBox).First().Text = "Uñas"
        Anadir(subventana)
        Assert.Equal(2, CInt(Valor(conexion, "SELECT SECCION FROM subseccion_servicios WHERE SUBSECCION = 'Uñas'")))
        Assert.Equal(1, subventana.Controls.OfType(Of DataGridView).First().Rows.Count)
        ventana.Dispose()
        subventana.Dispose()
    End Sub
End Class

Imports System.IO
Imports System.Reflection
Imports PrincipalMantenimiento

''' <summary>Los trabajos del menú de mantenimiento sobre la base de prueba, abierto como lo abre el arranque (Instance).</summary>
Public Class PrincipalMantenimientoPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly tamaño As Utilidades.Redimensionar

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('DP', 1024, 768)")
        tamaño = New Utilidades.Redimensionar(conexion, "D", "P")
    End Sub

    Private Function Menu() As frm_Principal
        Dim f = frm_Principal.Instance(conexion, "D", "P", tamaño, "Spanish")
        f.Show()
        Return f
    End Function

    ''' <summary>El control del diseñador con ese nombre de campo (sus nombres de control están ocultos).</summary>
    Private Shared Function Campo(Of T)(formulario As Form, nombre As String) As T
        Return CType(formulario.GetType().GetProperty(nombre, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(formulario), T)
    End Function

    Private Shared Function Abierta(nombreTipo As String) As Boolean
        Return Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().FullName = nombreTipo)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        conexion.Close()
    End Sub

    <Fact>
    Public Sub CadaBotonAbreSuMantenimiento()
        Dim f = Menu()
        ' Servicios se abre y su carga se detiene en su SQL quitado del primer commit (el error va al manejador, como en el
        ' arranque).
        Dim errorDeCarga As Exception = Nothing
        Dim manejador As Threading.ThreadExceptionEventHandler = Sub(s, e) errorDeCarga = e.Exception
        AddHandler Application.ThreadException, manejador
        Campo(Of Button)(f, "MenuButton10").PerformClick()
        RemoveHandler Application.ThreadException, manejador
        Assert.True(Abierta("Servicios.frm_Principal"))
        Assert.Contains("CargarConfiguracion", errorDeCarga.StackTrace)
        For Each par In {({"EmployeesButton", "Empleados.frm_Principal"}), ({"CloseButton", "Proveedores.frm_Principal"}),
                         ({"GenresButton", "Genero.frmPrincipal"}),
                         ({"BooksButton", "Secciones.frm_Principal"}), ({"CustomersButton", "Clientes.frm_Principal"}), ({"ArrangementsButton", "Arreglos.frm_Principal"})}
            Campo(Of Button)(f, par(0)).PerformClick()
            Assert.True(Abierta(par(1)), par(1))
        Next
        Pulsar(f, "OpenRegionalSettings")
        Assert.True(Abierta("ConfRegional.frm_Principal"))
    End Sub

    <Fact>
    Public Sub ElMenuSinliAbreLaImportacionDelDocumentoElegido()
        Dim f = Menu()
        Dim vistas As New List(Of String)
        Dim cancelarCabe As Boolean
        Dim temporizador As New Timer With {.Interval = 300}
        AddHandler temporizador.Tick,
            Sub()
                Dim arriba = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(v) v.Modal)
                If arriba Is Nothing Then Return
                vistas.Add(arriba.GetType().Name)
                Dim cancelar = arriba.Controls.Find("btnCancelar", True).FirstOrDefault()
                If vistas.Count = 1 Then cancelarCabe = cancelar.Bottom <= cancelar.Parent.ClientSize.Height
                ' Mono no vuelve a llamar al temporizador mientras corre su Tick: la pulsación va después.
                If vistas.Count = 1 Then arriba.BeginInvoke(Sub() Control(Of Button)(arriba, "btnEnvio").PerformClick()) Else arriba.Close()
            End Sub
        temporizador.Start()
        Campo(Of Button)(f, "ImportButton").PerformClick()
        temporizador.Stop()
        Assert.Equal({"frmMenuSinli", "frmImportarEnvio", "frmMenuSinli"}, vistas)
        Assert.True(cancelarCabe, "Cancelar fuera del panel de opciones")
    End Sub

    <Fact>
    Public Sub ElTipoDeNegocioEsElNombreDeLaBaseEnMayusculas()
        ' Las marcas de base de servidor están ocultas (vacías): el nombre sale de Database.
        Assert.Equal(UCase(conexion.Database), Menu().obtenerNombreBD())
    End Sub

    <Fact>
    Public Sub ElegirUnaConsultaPreguntaYRecogeLaLista()
        Dim f = Menu()
        Dim lista = Campo(Of ListBox)(f, "ItemListBox")
        Using CerrarModales()
            lista.SelectedIndex = 2
        End Using
        Assert.Equal(lista.Top, Campo(Of Panel)(f, "ListPanel").Height)
    End Sub

    <Fact>
    Public Sub ReiniciarLanzaCambioBD()
        Dim programa = Path.Combine(Application.StartupPath, "CambioBD.exe")
        Dim anotado = programa & ".lanzado"
        File.WriteAllText(programa, "#!/bin/sh" & vbLf & "touch '" & anotado & "'" & vbLf)
        Process.Start("chmod", "+x " & programa).WaitForExit()
        Try
            Campo(Of Button)(Menu(), "AssistantButton").PerformClick()
            Dim espera = Stopwatch.StartNew()
            While Not File.Exists(anotado) AndAlso espera.ElapsedMilliseconds < 3000
                Threading.Thread.Sleep(50)
            End While
            Assert.True(File.Exists(anotado))
        Finally
            File.Delete(programa)
            File.Delete(anotado)
        End Try
    End Sub

    <Fact>
    Public Sub ElTPVTitulaConElModoYAyudaAbreTallas()
        Dim f = frm_PrincipalTPV.Instance(conexion, "D", "P", tamaño, "Spanish")
        f.Show()
        Assert.Equal("SUITE", Campo(Of Label)(f, "LabelUser").Text)
        Campo(Of Button)(f, "ButtonHelp").PerformClick()
        Assert.True(Abierta("Tallas.frm_Principal"))
    End Sub

    ''' <summary>Productos abre el menú textil (los nombres de edición de 035 están ocultos) y Talla/Color su ventana: carga
    ''' secciones, marcas (Fabricantes) y la rejilla textil (CONCAT y chr; sin talla, el nombre y tres espacios). Mostrar el
    ''' primero lee columnas que esa rejilla no trae (id_prod) y al mostrarse se detiene en la licencia.</summary>
    <Fact>
    Public Sub ProductosTallaColor_CargaSeccionesMarcasYProductosYSeDetieneEnLaLicencia()
        Ejecutar(conexion, "INSERT INTO Secciones (codigo, Nombre) VALUES (1, 'Camisas'); INSERT INTO Fabricantes (codigo, Nombre) VALUES (5, 'Lino');
            INSERT INTO prod (codigo, nombre, secciones, Talla) VALUES (7, 'Camisa', 1, 'M'); INSERT INTO prod (codigo, nombre, secciones) VALUES (8, 'Pañuelo', 1)")
        Dim errorDeCarga As Exception = Nothing
        Dim manejador As Threading.ThreadExceptionEventHandler = Sub(s, e) errorDeCarga = e.Exception
        AddHandler Application.ThreadException, manejador
        Campo(Of Button)(Menu(), "ProductsButton").PerformClick()
        Dim textil = Application.OpenForms.Cast(Of Form).Single(Function(v) v.GetType().FullName = "Productos.frm_PrincipalTextil")
        Dim licencia = Assert.ThrowsAny(Of Exception)(Sub() Control(Of Button)(textil, "btTallaColor").PerformClick())
        RemoveHandler Application.ThreadException, manejador
        Assert.Contains("ObtenerTipoLic", licencia.StackTrace)
        Assert.Contains("id_prod", errorDeCarga.Message)
        Dim ventana = Application.OpenForms.Cast(Of Form).Single(Function(v) v.GetType().FullName = "Productos.frm_ProductoTexTallaColor")
        Assert.Equal(1, Control(Of ComboBox)(ventana, "cbMarca").Items.Count)
        Dim productos = Control(Of DataGridView)(ventana, "grid_Productos").Rows.Cast(Of DataGridViewRow)
        Assert.Equal({"Camisa   M", "Pañuelo   "}, productos.Select(Function(r) r.Cells("producto").Value.ToString()))
    End Sub
End Class

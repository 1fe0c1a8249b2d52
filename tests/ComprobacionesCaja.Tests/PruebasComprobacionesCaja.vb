Imports ComprobacionesCaja

Public Class PruebasComprobacionesCaja

    Private Shared Function Comprobar(conexion As OleDbConnection) As Boolean
        Return New Global.ComprobacionesCaja.ComprobacionesCaja(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "no").Comprobar()
    End Function

    Private Shared Function Visible(f As Form, nombre As String) As Boolean
        Return f.Controls.Find(nombre, True)(0).Visible
    End Function

    Private Shared Function Campo(f As Form, nombre As String) As Object
        Return f.GetType().GetField(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
    End Function

    Private Shared Sub Cerrar(f As Form)
        Pulsar(f, "cmd_Salir_Click")
    End Sub

    ' sin servicios la comprobación abre el lanzador con el par de Servicios, y sólo ése.
    <Fact>
    Public Sub ComprobarAbreElLanzadorConLasTablasVacias()
        Dim bd = NuevaBase()
        Ejecutar(bd, "INSERT INTO Fichas (ID, TABLA) VALUES (1, " & CInt(Eleccion.CAJA) & ")")
        Ejecutar(bd, "INSERT INTO ModoPago (ID) VALUES (1)")
        Assert.True(Comprobar(bd))
        Dim f = frmComprobacionesCaja.Instance(bd, "D", "P", Nothing, "no", Nothing)
        Try
            Assert.True(f.Visible)
            Assert.True(Visible(f, "cmdServicio") And Visible(f, "lblServicio"))
            Assert.False(Visible(f, "cmdProducto") Or Visible(f, "cmdEmpleado") Or Visible(f, "cmdProveedor") Or Visible(f, "cmdSeccion"))
        Finally
            Cerrar(f)
        End Try
    End Sub

    ' cerrado con la cruz de la ventana (no con Salir), la siguiente comprobación abre un lanzador nuevo.
    <Fact>
    Public Sub CerradoConLaCruzLaComprobacionLoVuelveAAbrir()
        Dim bd = NuevaBase()
        Assert.True(Comprobar(bd))
        Dim f = frmComprobacionesCaja.Instance(bd, "D", "P", Nothing, "no", Nothing)
        f.Close()
        Assert.True(Comprobar(bd))
        Dim otro = frmComprobacionesCaja.Instance(bd, "D", "P", Nothing, "no", Nothing)
        Assert.True(otro.Visible)
        Cerrar(otro)
    End Sub

    ' con todo lleno no hay nada que hacer; las fichas cuentan sólo las de caja con ID distinto de 0.
    <Fact>
    Public Sub LasFichasCuentanSoloLasDeCajaConID()
        Dim bd = NuevaBase()
        Ejecutar(bd, "INSERT INTO servicios (ID) VALUES (3)")
        Ejecutar(bd, "INSERT INTO ModoPago (ID) VALUES (1)")
        Ejecutar(bd, "INSERT INTO Fichas (ID, TABLA) VALUES (0, " & CInt(Eleccion.CAJA) & ")")
        Ejecutar(bd, "INSERT INTO Fichas (ID, TABLA) VALUES (2, " & CInt(Eleccion.CAJA) + 1 & ")")
        Assert.True(Comprobar(bd))
        Cerrar(frmComprobacionesCaja.Instance(bd, "D", "P", Nothing, "no", Nothing))
        Ejecutar(bd, "INSERT INTO Fichas (ID, TABLA) VALUES (5, " & CInt(Eleccion.CAJA) & ")")
        Assert.False(Comprobar(bd))
    End Sub

    ' el botón de Empleados abre el mantenimiento de empleados y cierra el lanzador.
    <Fact>
    Public Sub ElBotonDeEmpleadosAbreSuMantenimiento()
        Dim bd = NuevaBase()
        Dim f As New frmComprobacionesCaja(bd, "D", "P", New Utilidades.Redimensionar(bd, "D", "P"), "no", New List(Of String) From {"ACCESO_EMPLEADOS"})
        f.Show()
        Assert.True(Visible(f, "cmdEmpleado"))
        Assert.False(Visible(f, "cmdServicio"))
        Pulsar(f, "cmdEmpleado_Click")
        Assert.True(f.IsDisposed)
        Dim abierto = Application.OpenForms.Cast(Of Form).Single(Function(x) x.GetType().FullName = "Empleados.frmPrincipal")
        abierto.Close()
    End Sub

    ' con la base de panadería (el nombre del fichero lleva su extensión) el botón de Productos abre la ventana de panadería.
    <Fact>
    Public Sub ElBotonDeProductosConLaBaseDePanaderiaAbreSuVentana()
        NuevaBase()
        Using bd As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Path.Combine(Carpeta(), "Informe Panaderia.mdb"))
            bd.Open()
            Ejecutar(bd, Esquema())
            Dim f As New frmComprobacionesCaja(bd, "D", "P", New Utilidades.Redimensionar(bd, "D", "P"), "no", New List(Of String))
            f.Show()
            Pulsar(f, "cmdProducto_Click")
            Dim abierto = Application.OpenForms.Cast(Of Form).Single(Function(x) x.GetType().FullName = "Productos.frm_PrincipalPanaderia")
            abierto.Close()
        End Using
    End Sub

    ' Sin ancho ni alto guardados el lanzador toma el área de trabajo y se abre en su esquina: entero en la pantalla.
    <Fact>
    Public Sub ElLanzadorDelTamañoDeLaPantallaQuedaDentro()
        Dim bd = NuevaBase()
        Ejecutar(bd, "INSERT INTO Pantallas (disco) VALUES ('DP')")
        Dim f As New frmComprobacionesCaja(bd, "D", "P", New Utilidades.Redimensionar(bd, "D", "P"), "no", New List(Of String))
        f.Show()
        Assert.Equal(Screen.PrimaryScreen.WorkingArea, f.Bounds)
        Cerrar(f)
    End Sub

    ' el icono del título abre <inicio>\<título>.pdf (aquí un guion que deja constancia de que se abrió).
    <Fact>
    Public Sub ElIconoDelTituloAbreLaAyudaPdf()
        Dim bd = NuevaBase()
        Dim f As New frmComprobacionesCaja(bd, "D", "P", New Utilidades.Redimensionar(bd, "D", "P"), "no", New List(Of String))
        f.Show()
        Dim pdf = Path.Combine(Application.StartupPath, "comprobaciones caja.pdf")
        Dim marca = Path.Combine(Carpeta(), "abierto")
        File.WriteAllText(pdf, "#!/bin/sh" & vbLf & "touch '" & marca & "'" & vbLf)
        Process.Start("chmod", "+x '" & pdf & "'").WaitForExit()
        Try
            f.Controls.Find("lblTitulo", True)(0).Text = "Comprobaciones &9Caja"
            CType(f.Controls.Find("ImagenTitulo", True)(0), Button).PerformClick()
            Dim espera = Stopwatch.StartNew()
            While Not File.Exists(marca) And espera.ElapsedMilliseconds < 5000
                Threading.Thread.Sleep(50)
            End While
            Assert.True(File.Exists(marca))
        Finally
            File.Delete(pdf)
            Cerrar(f)
        End Try
    End Sub

    ' arranque propio: disco y procesador de la base local fija, la base elegida en el diálogo y su idioma.
    <Fact>
    Public Sub ElArranquePropioAbreLaBaseElegida()
        Dim bd = NuevaBase()
        Ejecutar(bd, "INSERT INTO Lenguage (Lenguage) VALUES ('no')")
        Using local As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\A&9\Mic&1ca&1onMT.mdb")
            local.Open()
            Ejecutar(local, Esquema())
            Ejecutar(local, "INSERT INTO Config (Disco2, Acceso) VALUES ('D9', 'P9')")
        End Using
        ' El diálogo de abrir fichero: se escribe la base en su casilla de nombre y se pulsa Abrir.
        Dialogos.AlAbrirse(
            Sub(dialogo)
                dialogo.Controls.OfType(Of ComboBox).Last(Function(x) x.GetType() Is GetType(ComboBox)).Text = bd.DataSource
                dialogo.Controls.OfType(Of Button).First(Function(x) x.Text = "Open").PerformClick()
            End Sub)
        Dim f As New frmComprobacionesCaja()
        Try
            Assert.Equal("D9", Campo(f, "disc"))
            Assert.Equal("P9", Campo(f, "proc"))
            Assert.Equal(bd.DataSource, CType(Campo(f, "conn_Informes"), OleDbConnection).DataSource)
            Assert.Equal("no", Campo(f, "idiomaTrad"))
            f.Show()
        Finally
            Cerrar(f)
        End Try
        ' Con el diálogo cancelado no hay base que leer: la ventana se cierra al abrirse.
        Dialogos.AlAbrirse(Sub(dialogo) dialogo.Controls.OfType(Of Button).First(Function(x) x.Text = "Cancel").PerformClick())
        Dim sinBase As New frmComprobacionesCaja()
        sinBase.Show()
        Assert.True(sinBase.IsDisposed)
    End Sub

End Class

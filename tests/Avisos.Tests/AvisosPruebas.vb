' Exercises the notice windows on test databases; most are built with the connection, disk "D",
' processor "P", a resizer and a language, then shown and inspected. BaseConColores gives distinct
' frame colors and a 600 by 400 screen row, while BaseLlamada copies a fresh database under a
' chosen file name. ModalesAbiertos runs a button click while a timer records and closes every
' modal window it opens, so the click can return. Marcos reads the four frame colors in a fixed
' order for the rotation check.
Imports Avisos

Public Class AvisosPruebas

    ''' <summary>Colores distintos para los cuatro marcos (la fila 1 de Tconfig, la que lee Colorear) y el
    ''' tamaño de pantalla del puesto "D"+"P" que lee Redimensionar.</summary>
    Private Shared Function BaseConColores() As OleDbConnection
        Dim conexion = NuevaBase()
        For Each sentencia In {"INSERT INTO Tconfig (id_config, Color_Padre, Color_Hijo, Color_Nieto, Color_Bisnieto) VALUES (1, '200_0_0', '0_200_0', '0_0_200', '200_200_0')",
                         "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('DP', 600, 400)"}
            Ejecutar(conexion, sentencia)
        Next
        Return conexion
    End Function

    ''' <summary>Una base nueva con otro nombre de fichero: los avisos eligen textos por el nombre.</summary>
    Private Shared Function BaseLlamada(nombre As String) As OleDbConnection
        Dim suite = NuevaBase()
        ' The suite file is closed so it can be copied; its DataSource still gives the path to
        ' copy from.
        suite.Close()
        Dim ruta = IO.Path.Combine(Carpeta(), nombre)
        IO.File.Copy(suite.DataSource, ruta)
        Dim conexion As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ruta)
        conexion.Open()
        Return conexion
    End Function

    ''' <summary>Los formularios modales que abre la acción, por nombre de tipo; se cierran según aparecen.</summary>
    Private Shared Function ModalesAbiertos(accion As Action) As List(Of String)
        Dim vistos As New List(Of String)
        ' A Windows Forms timer keeps ticking while a modal loop runs inside the action, so each
        ' modal is seen and closed; Using disposes the timer once the action returns.
        Using temporizador As New Timer With {.Interval = 200}
            AddHandler temporizador.Tick, Sub()
                                              For Each v In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                                  ' ToList copies the open forms first, because
                                                  ' closing one changes Application.OpenForms during
                                                  ' the loop.
                                                  vistos.Add(v.GetType().Name) : v.Close()
                                              Next
                                          End Sub
            temporizador.Start()
            accion()
        End Using
        Return vistos
    End Function

    Private Shared Function Marcos(f As Form) As Color()
        Return {"frPadre", "frhijo", "frNieto", "frbisnieto"}.Select(Function(n) f.Controls.Find(n, True)(0).BackColor).ToArray()
    End Function

    <Fact>
    Public Sub ModuloCaducadoHaceParpadearLosMarcosYAbreLaRenovacion()
        Dim conexion = BaseConColores()
        Using f As New frmModCaducado(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "es")
            f.Show()
            Dim antes = Marcos(f)
            Assert.Equal(Color.FromArgb(200, 0, 0), antes(0))
            ' The private highlight timer is read by reflection and its protected OnTick invoked,
            ' giving exactly one step without waiting.
            Dim resalto = CType(GetType(frmModCaducado).GetField("_tmrResalto", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Timer)
            GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(resalto, {EventArgs.Empty})
            ' One tick moves each color one frame back: padre takes hijo's color, going from
            ' 200,0,0 to 0,200,0, and the fourth frame takes padre's old color.
            Assert.Equal({antes(1), antes(2), antes(3), antes(0)}, Marcos(f))
            Assert.Equal({"frmRenovacion"}, ModalesAbiertos(Sub() CType(f.Controls.Find("Button1", True)(0), Button).PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub AvisoLimiteNombraLaTablaYCambiaElPanelEnGhap()
        Dim conexion = NuevaBase()
        Using f As New frmAvisoLimite(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "es", "Roturas")
            f.Show()
            ' With the table name "Roturas" the label is expected to use the singular "La Rotura";
            ' Panel3 shows on the suite database.
            Assert.Equal("La Rotura ha sobrepasado el número de unidades", f.Controls.Find("Label1", True)(0).Text)
            Assert.True(f.Controls.Find("Panel3", True)(0).Visible)
        End Using
        ' The same notice on a copy with another file name, built without a table name, shows a
        ' different panel instead of Panel3.
        Dim ghap = BaseLlamada("Ghap.mdb")
        Using f As New frmAvisoLimite(ghap, "D", "P", New Utilidades.Redimensionar(ghap, "D", "P"), "es")
            f.Show()
            Assert.True(f.Controls.Find("PanelPellarix", True)(0).Visible)
            Assert.False(f.Controls.Find("Panel3", True)(0).Visible)
        End Using
    End Sub

    <Fact>
    Public Sub RenovacionDeUnaBaseDemoEnlazaLaPaginaDePago()
        Dim conexion = BaseLlamada("TPV_DEMO.mdb")
        ' A file named as a demo, with the language "Valencià", makes Label4 show the payment page
        ' address.
        Using f As New frmRenovacion(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "Valencià")
            f.Show()
            Assert.Equal("https://www.tienda.example/index.php/en/payment-2", f.Controls.Find("Label4", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AvisoBaseDatosAbreLaInformacionDeSqlServer()
        Dim conexion = NuevaBase()
        Using f As New frmAvisoBaseDatos(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "es")
            f.Show()
            Assert.Equal({"frmAvisoInfoSqlServer"}, ModalesAbiertos(Sub() CType(f.Controls.Find("cmdComprar", True)(0), Button).PerformClick()))
        End Using
    End Sub
    <Fact>
    Public Sub LaInformacionDeSqlServerDejaVerSuBotonCerrarBajoElAviso()
        Dim conexion = BaseConColores()
        Using f As New frmAvisoInfoSqlServer(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "es")
            f.Show()
            Dim cerrar = f.Controls.Find("Button1", True)(0)
            ' The point is the button's centre, computed with integer division; GetChildAtPoint
            ' must return the button itself, so no other child covers it there.
            Assert.Same(cerrar, f.GetChildAtPoint(New Point(cerrar.Left + cerrar.Width \ 2, cerrar.Top + cerrar.Height \ 2)))
        End Using
    End Sub

    <Fact>
    Public Sub AvisoCaducidadMuestraLaFechaSeDespliegaYSeRecoge()
        Dim conexion = NuevaBase()
        Dim fecha = #5/31/2030#
        Using f As New frmAvisoCaducidadPellarix(conexion, "D", "P", New Point(20, 20), New Size(768, 113), fecha)
            ' The constructor already puts the date, in short date format, at the end of the label
            ' before Show.
            Assert.EndsWith(fecha.ToShortDateString, f.Controls.Find("lblInfoCad", True)(0).Text)
            Dim alto = f.Height
            f.Show()
            ' Twenty ticks of the opening timer, called directly, must leave the height equal to
            ' the value read before Show.
            For i = 1 To 20 : Pulsar(f, "tmrAbrir_Tick") : Next
            Assert.Equal(alto, f.Height)
            CType(f.Controls.Find("cmdSalir", True)(0), Button).PerformClick()
            ' After cmdSalir, twenty ticks of the closing timer must end with the window disposed.
            For i = 1 To 20 : Pulsar(f, "tmrCerrar_Tick") : Next
            Assert.True(f.IsDisposed)
        End Using
    End Sub
End Class

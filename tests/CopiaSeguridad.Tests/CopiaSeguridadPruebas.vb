' Exercises the backup and restore window against a database opened through a |DataDirectory|
' path. Base prepares each test's connection and inserts a Pantallas row for "DP" before the given
' statements, so the window has a stored size to read and update. Lanzado puts a shell script
' where a program is expected to be started and reports whether it ran, so restore and conversion
' can be checked without the real tools. Handlers are triggered through Pulsar by their handler
' names, private methods through reflection, and steps that may raise dialogs run inside a
' CerrarModales block.
Imports CopiaSeguridad

Public Class CopiaSeguridadPruebas

    ''' <summary>Base nueva vista como la base de la sucursal, con la ruta de la cadena de serie del arranque:
    ''' |DataDirectory|\AppData\suite.mdb (<programa>\AppData\suite.mdb), que el sustituto lleva a la carpeta de datos; con su
    ''' fila de Pantallas y las órdenes SQL dadas.</summary>
    Private Shared Function Base(ParamArray ordenes As String()) As OleDbConnection
        ' The new database is created and its own connection closed straight away. A second
        ' connection then opens the same file through the DataDirectory path.
        NuevaBase().Close()
        Dim conexion As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=|DataDirectory|\AppData\suite.mdb")
        conexion.Open()
        ' The Pantallas row is inserted before the caller's statements.
        For Each texto In {"INSERT INTO Pantallas (disco, ancho, alto) VALUES ('DP', 1024, 768)"}.Concat(ordenes)
            Ejecutar(conexion, texto)
        Next
        Return conexion
    End Function

    ''' <summary>Escribe en esa ruta un programa de prueba que anota que se lanzó (un nombre sin carpeta va a una carpeta
    ''' nueva puesta delante en el PATH) y dice si la acción lo lanzó.</summary>
    Private Shared Function Lanzado(programa As String, accion As Action) As Boolean
        Dim ruta = Environment.GetEnvironmentVariable("PATH")
        If Not Path.IsPathRooted(programa) Then
            Dim carpeta = Path.Combine(Path.GetTempPath(), "lanzado-" & Guid.NewGuid().ToString("N"))
            ' ":" is the Unix PATH separator. Putting the new folder first makes the bare program
            ' name resolve to the script.
            Environment.SetEnvironmentVariable("PATH", carpeta & ":" & ruta)
            programa = Path.Combine(carpeta, programa)
        End If
        Directory.CreateDirectory(Path.GetDirectoryName(programa))
        Dim anotado = programa & ".lanzado"
        ' The script only creates the marker file, so the marker's presence proves the program was
        ' started.
        File.WriteAllText(programa, "#!/bin/sh" & vbLf & "touch '" & anotado & "'" & vbLf)
        ' Without the execute bit, the script could not be started.
        Process.Start("chmod", "+x " & programa).WaitForExit()
        Try
            accion()
            Dim espera = Stopwatch.StartNew()
            ' The launch runs separately from this thread, so the loop checks every 50 ms for up
            ' to 3 seconds.
            While Not File.Exists(anotado) AndAlso espera.ElapsedMilliseconds < 3000
                Threading.Thread.Sleep(50)
            End While
            Return File.Exists(anotado)
        Finally
            ' PATH is restored even when the action throws.
            Environment.SetEnvironmentVariable("PATH", ruta)
        End Try
    End Function

    <Fact>
    Public Sub AbrirFueraDeInstalacionesMuestraLosUltimosNumeros()
        ' The highest invoice, 150, must be shown rather than the newer insert 149. The corrected
        ' series shows its only number, 7.
        Dim conexion = Base("INSERT INTO PARAMETROS (IDFUERAINSTALACIONES) VALUES ('S')", "INSERT INTO CABECERA_FACTURACION VALUES (150)",
                            "INSERT INTO CABECERA_FACTURACION VALUES (149)", "INSERT INTO CABECERA_FACTURACION_RECTIFICADA VALUES (7)")
        Using f As New frmPrincipal(conexion, "D", "P", "N")
            f.Show()
            Assert.Equal("Ultimo número 150", Control(Of Control)(f, "lb_ultimonumero").Text)
            Assert.Equal("Ultimo número 7", Control(Of Control)(f, "lblUltimoRect").Text)
        End Using
    End Sub

    <Fact>
    Public Sub HacerCopiaGuardaLaBaseEnElZipYAnotaLaIncidencia()
        Dim conexion = Base("INSERT INTO BD_PROCESADOR VALUES (4, 'D', 'P')")
        Dim copia = Path.Combine(Carpeta(), "SUITE.bak")
        Using f As New frmPrincipal(conexion, "D", "P", "N"), cierre = CerrarModales()
            f.Show()
            ' comprimir is private, so it is called through reflection with the target path.
            f.GetType().GetMethod("comprimir", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {copia})
        End Using
        Using zip = Ionic.Zip.ZipFile.Read(copia)
            ' The archive holds only the database file, under its lower-case name.
            Assert.Equal({"suite.mdb"}, zip.EntryFileNames.ToArray())
        End Using
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM ADN_incidencias_sin_tratar WHERE TIPO_INCIDENCIA = '123'")))
    End Sub

    <Fact>
    Public Sub RestaurarExigeUnNumeroMayorLoGuardaYAbreLaCopia()
        Dim conexion = Base("INSERT INTO PARAMETROS (IDFUERAINSTALACIONES) VALUES ('s')", "INSERT INTO CABECERA_FACTURACION VALUES (150)")
        Dim factura = Path.Combine(Application.StartupPath, "numeroFactura.txt")
        ' Sin restaurarCopia.cmd la copia se busca junto a la carpeta del programa; el programa de prueba hace de la
        ' aplicación que Windows asocia a .bak.
        Dim copias = Path.Combine(Path.GetDirectoryName(Application.StartupPath), "Copias_de_Seguridad")
        Using f As New frmPrincipal(conexion, "D", "P", "N"), cierre = CerrarModales()
            f.Show()
            Pulsar(f, "bt_restaurarcopia_Click")
            Try
                Control(Of Control)(f, "txtNumFacInicial").Text = "150"
                ' 150 only equals the last invoice and is not greater, so nothing is launched and
                ' no number file is written.
                Assert.False(Lanzado(Path.Combine(copias, "SUITE.bak"), Sub() Pulsar(f, "bt_aceptar_Click")))
                Assert.False(File.Exists(factura))
                Control(Of Control)(f, "txtNumFacInicial").Text = "151"
                ' 151 is greater than 150, so the number is written to the file and the .bak is
                ' opened.
                Assert.True(Lanzado(Path.Combine(copias, "SUITE.bak"), Sub() Pulsar(f, "bt_aceptar_Click")))
                Assert.Equal("151", File.ReadAllText(factura))
                Assert.Equal(DialogResult.OK, f.DialogResult)
            Finally
                File.Delete(factura)
                ' Removes the copy folder that Lanzado created next to the program folder.
                Directory.Delete(copias, True)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ConvertirCopiaAntiguaLanzaElConversor()
        Using f As New frmPrincipal(Base(), "D", "P", "N")
            f.Show()
            Assert.True(Lanzado("CONV_copia_Seguridad", Sub() Pulsar(f, "Button1_Click")))
        End Using
    End Sub

    <Fact>
    Public Sub CancelarVuelveALaCopiaYSalirCancela()
        Using f As New frmPrincipal(Base(), "D", "P", "N")
            f.Show()
            Pulsar(f, "bt_restaurarcopia_Click")
            ' Entering restore mode hides exit. Cancel must bring back the copy panel and the exit
            ' button.
            Assert.False(Control(Of Control)(f, "bt_salir").Visible)
            Pulsar(f, "bt_cancelar_Click")
            Assert.True(Control(Of Control)(f, "panel_copia").Visible)
            Assert.False(Control(Of Control)(f, "Panel_restaurar").Visible)
            Assert.True(Control(Of Control)(f, "bt_salir").Visible)
            Pulsar(f, "bt_salir_Click")
            Assert.Equal(DialogResult.Cancel, f.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub RedimensionarEscalaLosControlesYGrabaElTamaño()
        Dim conexion = Base()
        Using f As New frmPrincipal(conexion, "D", "P", "N")
            f.Show()
            Dim ancho = f.Width, panel = Control(Of Control)(f, "panel_copia").Width
            Pulsar(f, "frmPrincipal_ResizeBegin")
            ' Integer division halves the width. The panel is then expected within one pixel of
            ' half its old width, which allows for rounding.
            f.Width = ancho \ 2
            Pulsar(f, "frmPrincipal_ResizeEnd")
            Assert.InRange(Control(Of Control)(f, "panel_copia").Width, panel \ 2 - 1, panel \ 2 + 1)
            ' ResizeEnd stores the form's new width in the Pantallas row for "DP".
            Assert.Equal(CLng(f.Width), CLng(Valor(conexion, "SELECT ancho FROM Pantallas WHERE disco = 'DP'")))
        End Using
    End Sub
End Class

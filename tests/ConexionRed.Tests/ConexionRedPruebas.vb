' Tests the ConexionRed window, which Instance keeps as a single form until bt_salir disposes it.
' Each test passes in a new database connection, opens the window and leaves through
' bt_salir_Click. ElegirFichero answers the modal file picker on a timer, because
' Bt_crearconexion_Click blocks until the picker closes. The Español/English pair checks that
' labels are looked up in Idiomas only for a non-Spanish language.
Imports ConexionRed

Public Class ConexionRedPruebas

    ''' <summary>Mientras corre, escribe la ruta en el diálogo de abrir fichero que aparezca y pulsa Abrir (cierra
    ''' cualquier otra ventana modal, así un fallo no detiene la prueba).</summary>
    Private Shared Function ElegirFichero(ruta As String) As System.Windows.Forms.Timer
        Dim temporizador As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler temporizador.Tick,
            Sub()
                For Each ventana As Form In Application.OpenForms.Cast(Of Form).Where(Function(v) v.Modal).ToList()
                    If ventana.Text <> "Seleccionar Base de Datos" Then ventana.Close() : Continue For
                    Dim nombre = ventana.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                    nombre.Text = ruta
                    Dim abrir = ventana.Controls.OfType(Of Button).First(Function(b) b.Text = "Open")
                    ' The click is queued on the dialog with BeginInvoke rather than run inside
                    ' this Tick handler, so it executes after the loop over open forms finishes.
                    ventana.BeginInvoke(New Action(AddressOf abrir.PerformClick))
                Next
            End Sub
        temporizador.Start()
        Return temporizador
    End Function

    <Fact>
    Public Sub MuestraLaCarpetaDelPrograma()
        Using f = frmPrincipal.Instance(NuevaBase(), "D", "P", "Español")
            f.Show()
            Assert.Equal(Application.StartupPath.Replace("Barra_", ""), Control(Of Control)(f, "lblCarpeta").Text)
            Pulsar(f, "bt_salir_Click")
        End Using
    End Sub

    <Fact>
    Public Sub AbrirOtraConexionDejaAbiertaLaBaseElegida()
        NuevaBase().Close()
        ' The first NuevaBase sets CARPETA_DATOS to its folder, and Carpeta reads it right away.
        ' The second NuevaBase, on the next line, moves the variable to a new folder. So otra is a
        ' different file from the one the form starts with, and the DataSource check proves the
        ' chosen base replaced it.
        Dim otra = Path.Combine(Carpeta(), "suite.mdb")
        Using f = frmPrincipal.Instance(NuevaBase(), "D", "P", "Español"), eleccion = ElegirFichero(otra)
            f.Show()
            Pulsar(f, "Bt_crearconexion_Click")
            Assert.Equal(otra, f.con.DataSource)
            Assert.Equal(ConnectionState.Open, f.con.State)
            Pulsar(f, "bt_salir_Click")
        End Using
    End Sub

    <Fact>
    Public Sub SalirCierraYLaSiguienteInstanciaEsNueva()
        Dim conexion = NuevaBase()
        Dim f = frmPrincipal.Instance(conexion, "D", "P", "Español")
        f.Show()
        ' While the form is alive, Instance returns that same object. Once bt_salir has disposed
        ' it, the next call builds a new one.
        Assert.Same(f, frmPrincipal.Instance(conexion, "D", "P", "Español"))
        Pulsar(f, "bt_salir_Click")
        Assert.True(f.IsDisposed)
        Using g = frmPrincipal.Instance(conexion, "D", "P", "Español")
            Assert.NotSame(f, g)
            Pulsar(g, "bt_salir_Click")
        End Using
    End Sub

    <Fact>
    Public Sub TraduceLosTextosSoloFueraDelEspañol()
        Dim conexion = NuevaBase()
        Ejecutar(conexion, "INSERT INTO Idiomas (Español, Valor) VALUES ('En la carpeta:', 'In the folder:')")
        Using f = frmPrincipal.Instance(conexion, "D", "P", "English")
            ' With "English" the label takes the Valor of the matching Idiomas row. With "Español"
            ' the same row exists, yet the Spanish text is kept.
            Assert.Equal("In the folder:", Control(Of Control)(f, "lblDetalles").Text)
            Pulsar(f, "bt_salir_Click")
        End Using
        Using f = frmPrincipal.Instance(conexion, "D", "P", "Español")
            Assert.Equal("En la carpeta:", Control(Of Control)(f, "lblDetalles").Text)
            Pulsar(f, "bt_salir_Click")
        End Using
    End Sub

End Class

''' <summary>Los trabajos de 015_Genero.frmPrincipal sobre la base de prueba, como los lanza el arranque.</summary>
Public Class GeneroPruebas
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own connection because xUnit builds a new instance of the class for every
    ''' test. Dispose closes it.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' formulario stays Nothing until Abrir runs. Dispose checks it so that a test that never
    ''' opened the form still closes the connection.
    ''' </summary>
    Private formulario As frmPrincipal

    Private Sub Abrir()
        ' The tests insert their rows before calling Abrir, so the form sees them when Instance
        ' builds it. Instance gets the test connection, the "C"/"1" pair, a Redimensionar built on
        ' that same pair, and "ENG".
        formulario = frmPrincipal.Instance(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "ENG")
        formulario.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is closed through its cmdSalir_Click handler before the connection is closed,
        ' so the exit path still has an open connection.
        If formulario IsNot Nothing Then Pulsar(formulario, "cmdSalir_Click")
        conexion.Close()
    End Sub

    ' Elige en el diálogo modal (Buscar o Recuperar) la fila del nombre dado y pulsa Aceptar.
    Private Function ElegirEnDialogo(nombre As String) As Timer
        ' The Buscar/Recuperar dialog is modal, so the button click in the test does not return
        ' until the dialog closes. This timer is started before the click and ticks every 200 ms
        ' while the dialog's loop runs, so it can fill in the dialog and accept it.
        Dim temporizador As New Timer With {.Interval = 200}
        AddHandler temporizador.Tick,
            Sub()
                For Each dialogo In Application.OpenForms.OfType(Of Buscar.Generos)().ToList()
                    ' The timer stops before acting so a later tick cannot act on the same dialog
                    ' again. The Using block in the test disposes the timer once the click
                    ' returns.
                    temporizador.Stop()
                    dialogo.Controls.OfType(Of TextBox).First().Text = nombre
                    ' The name is written before row 0 is made current, so the accepted genre is
                    ' whatever row comes first after the text is set. With "" that is the dialog's
                    ' first row.
                    Dim rejilla = dialogo.Controls.OfType(Of DataGridView).First()
                    rejilla.CurrentCell = rejilla.Rows(0).Cells(0)
                    dialogo.AcceptButton.PerformClick()
                Next
            End Sub
        temporizador.Start()
        Return temporizador
    End Function

    <Fact>
    Public Sub ListaLosGenerosPorNombre()
        ' The rows are inserted as Poesía then Ensayo, yet txtnombre is expected to show Ensayo.
        ' So the grid is expected in name order, with its first row loaded into the text box.
        Ejecutar(conexion, "INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (1, 'Poesía', 0), (2, 'Ensayo', 0)")
        Abrir()
        Assert.Equal(2, Control(Of DataGridView)(formulario, "grid_Generos").Rows.Count)
        Assert.Equal("Ensayo", Control(Of TextBox)(formulario, "txtnombre").Text)
    End Sub

    <Fact>
    Public Sub NuevoGeneroTomaElCodigoSiguiente()
        ' The highest existing code is 12, so the new genre is expected under 13 (12 + 1). The
        ' apostrophes in "Rock 'n' Roll" must survive the insert unchanged.
        Ejecutar(conexion, "INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (12, 'Poesía', 0)")
        Abrir()
        Control(Of Button)(formulario, "cmdNuevo").PerformClick()
        Control(Of TextBox)(formulario, "txtnombre").Text = "Rock 'n' Roll"
        Control(Of Button)(formulario, "cmdAceptar").PerformClick()
        Assert.Equal("Rock 'n' Roll", Valor(conexion, "SELECT Nombre FROM generos WHERE Codigo = 13 AND datadeleted = 0"))
        Assert.Equal(2, Control(Of DataGridView)(formulario, "grid_Generos").Rows.Count)
    End Sub

    <Fact>
    Public Sub SinNombreNoSeGuarda()
        Abrir()
        Control(Of Button)(formulario, "cmdNuevo").PerformClick()
        ' Aceptar with an empty name runs inside the CerrarModales scope. Afterwards the table
        ' must still be empty and fm_boton visible, which means the form stays in edit mode.
        Using CerrarModales()
            Control(Of Button)(formulario, "cmdAceptar").PerformClick()
        End Using
        Assert.Equal(0L, CLng(Valor(conexion, "SELECT COUNT(*) FROM generos")))
        Assert.True(Control(Of Panel)(formulario, "fm_boton").Visible)
    End Sub

    <Fact>
    Public Sub EditarCambiaElNombreDelElegido()
        Ejecutar(conexion, "INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (1, 'Ensayo', 0), (2, 'Poesia', 0)")
        Abrir()
        ' The arguments are (column 0, row 1). Sorted by name, Ensayo comes before Poesia, so row
        ' 1 is code 2, and only that row's name may change.
        Pulsar(formulario, "grid_Generos_CellClick", New DataGridViewCellEventArgs(0, 1))
        Control(Of TextBox)(formulario, "txtnombre").Text = "Poesía"
        Control(Of Button)(formulario, "cmdAceptar").PerformClick()
        Assert.Equal("Poesía", Valor(conexion, "SELECT Nombre FROM generos WHERE Codigo = 2"))
        Assert.Equal("Ensayo", Valor(conexion, "SELECT Nombre FROM generos WHERE Codigo = 1"))
    End Sub

    <Fact>
    Public Sub EliminarMarcaElGeneroComoBorrado()
        Ejecutar(conexion, "INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (1, 'Ensayo', 0), (2, 'Poesía', 0)")
        Abrir()
        Pulsar(formulario, "grid_Generos_CellClick", New DataGridViewCellEventArgs(0, 1))
        Control(Of Button)(formulario, "cmdEliminar").PerformClick()
        Control(Of Button)(formulario, "cmdAceptar").PerformClick()
        ' The deletion mark is only required to be non-zero; other tests in this file mark deleted
        ' rows with -1.
        Assert.NotEqual(0L, CLng(Valor(conexion, "SELECT datadeleted FROM generos WHERE Codigo = 2")))
        Assert.Equal(0L, CLng(Valor(conexion, "SELECT datadeleted FROM generos WHERE Codigo = 1")))
    End Sub

    <Fact>
    Public Sub BuscarMuestraElGeneroElegido()
        ' Code 3 is already marked deleted with -1. The dialog gets "negra", and its first row
        ' must be Novela negra, code 2.
        Ejecutar(conexion, "INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (1, 'Ensayo', 0), (2, 'Novela negra', 0), (3, 'Poesía', -1)")
        Abrir()
        Using ElegirEnDialogo("negra")
            Control(Of Button)(formulario, "cmdBuscar").PerformClick()
        End Using
        Assert.Equal("Novela negra", Control(Of TextBox)(formulario, "txtnombre").Text)
    End Sub

    <Fact>
    Public Sub RecuperarQuitaLaMarcaDeBorrado()
        Ejecutar(conexion, "INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (1, 'Ensayo', 0), (2, 'Poesía', -1)")
        Abrir()
        ' Only code 2 is marked deleted. Accepting the first row of the recover dialog with an
        ' empty name must clear its mark and load Poesía into the form.
        Using ElegirEnDialogo("")
            Control(Of Button)(formulario, "cmdRecuperar").PerformClick()
        End Using
        Assert.Equal(0L, CLng(Valor(conexion, "SELECT datadeleted FROM generos WHERE Codigo = 2")))
        Assert.Equal("Poesía", Control(Of TextBox)(formulario, "txtnombre").Text)
    End Sub

    <Fact>
    Public Sub EnMigracionElNuevoGeneroLlevaLaTiendaDestino()
        ' A MigracionBD row with option con_nuevo and destination 'T1' is expected to make a new
        ' genre carry tienda 'T1'.
        Ejecutar(conexion, "INSERT INTO MigracionBD (opcion, destino) VALUES ('" & con_nuevo & "', 'T1')")
        Abrir()
        Control(Of Button)(formulario, "cmdNuevo").PerformClick()
        Control(Of TextBox)(formulario, "txtnombre").Text = "Ensayo"
        Control(Of Button)(formulario, "cmdAceptar").PerformClick()
        Assert.Equal("T1", Valor(conexion, "SELECT tienda FROM generos WHERE Nombre = 'Ensayo'"))
    End Sub

    ' La ventana se puede usar: los botones de la barra se ven con su texto y sin taparse, y el panel de
    ' aceptar/cancelar sólo sale al editar.
    <Fact>
    Public Sub LosBotonesSeVenSinTaparseYAceptarSaleAlEditar()
        ' La fila de Pantallas que el arranque crea para el puesto: la ventana toma el tamaño de la pantalla.
        Ejecutar(conexion, "INSERT INTO Pantallas (disco) VALUES ('C1')")
        Abrir()
        ' Each of the five bar buttons must be visible with text, and its Bounds must not
        ' intersect any other button's. "otro IsNot boton" skips the button itself, because a
        ' rectangle always intersects itself.
        Dim botones = {"cmdRecuperar", "cmdNuevo", "cmdBuscar", "cmdEliminar", "cmd_Salir"}.Select(Function(n) Control(Of Button)(formulario, n)).ToList()
        For Each boton In botones
            Assert.True(boton.Visible And boton.Text <> "", boton.Name)
            Assert.False(botones.Any(Function(otro) otro IsNot boton AndAlso otro.Bounds.IntersectsWith(boton.Bounds)), boton.Name)
        Next
        ' The accept/cancel panel must be hidden right after opening, and cmdNuevo must bring
        ' cmdAceptar into view.
        Assert.False(Control(Of Panel)(formulario, "fm_boton").Visible)
        Control(Of Button)(formulario, "cmdNuevo").PerformClick()
        Assert.True(Control(Of Button)(formulario, "cmdAceptar").Visible)
    End Sub
End Class

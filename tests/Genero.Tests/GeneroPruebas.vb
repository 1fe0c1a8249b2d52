''' <summary>Los trabajos de 015_Genero.frmPrincipal sobre la base de prueba, como los lanza el arranque.</summary>
Public Class GeneroPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private formulario As frmPrincipal

    ' Colorear (012) lee y graba [arch_empresa].TEstadoMCarpetas, otra base que ni el esquema ni el sustituto dan aún.
    Public Sub New()
        Ejecutar("ATTACH DATABASE '" & IO.Path.Combine(Carpeta(), "arch_empresa.db") & "' AS arch_empresa")
        Ejecutar("CREATE TABLE IF NOT EXISTS arch_empresa.TEstadoMCarpetas (idform TEXT)")
    End Sub

    Private Sub Abrir()
        formulario = frmPrincipal.Instance(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "ENG")
        formulario.Show()
    End Sub

    Private Sub Ejecutar(sql As String)
        Using orden As New OleDbCommand(sql, conexion)
            orden.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Valor(sql As String) As Object
        Using orden As New OleDbCommand(sql, conexion)
            Return orden.ExecuteScalar()
        End Using
    End Function

    ' Los controles del diseñador son Friend: se buscan por su nombre.
    Private Function C(Of T As Control)(nombre As String) As T
        Return CType(formulario.Controls.Find(nombre, True)(0), T)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If formulario IsNot Nothing Then Pulsar(formulario, "cmdSalir_Click")
        conexion.Close()
    End Sub

    ' Elige en el diálogo modal (Buscar o Recuperar) la fila del nombre dado y pulsa Aceptar.
    Private Function ElegirEnDialogo(nombre As String) As Timer
        Dim temporizador As New Timer With {.Interval = 200}
        AddHandler temporizador.Tick,
            Sub()
                For Each dialogo In Application.OpenForms.OfType(Of Buscar.Generos)().ToList()
                    temporizador.Stop()
                    dialogo.Controls.OfType(Of TextBox).First().Text = nombre
                    Dim rejilla = dialogo.Controls.OfType(Of DataGridView).First()
                    rejilla.CurrentCell = rejilla.Rows(0).Cells(0)
                    dialogo.AcceptButton.PerformClick()
                Next
            End Sub
        temporizador.Start()
        Return temporizador
    End Function

    <Fact>
    Public Sub J1_ListaLosGenerosPorNombre()
        Ejecutar("INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (1, 'Poesía', 0), (2, 'Ensayo', 0)")
        Abrir()
        Assert.Equal(2, C(Of DataGridView)("grid_Generos").Rows.Count)
        Assert.Equal("Ensayo", C(Of TextBox)("txtnombre").Text)
    End Sub

    <Fact>
    Public Sub J2_NuevoGeneroTomaElCodigoSiguiente()
        Ejecutar("INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (12, 'Poesía', 0)")
        Abrir()
        C(Of Button)("cmdNuevo").PerformClick()
        C(Of TextBox)("txtnombre").Text = "Rock 'n' Roll"
        C(Of Button)("cmdAceptar").PerformClick()
        Assert.Equal("Rock 'n' Roll", Valor("SELECT Nombre FROM generos WHERE Codigo = 13 AND datadeleted = 0"))
        Assert.Equal(2, C(Of DataGridView)("grid_Generos").Rows.Count)
    End Sub

    <Fact>
    Public Sub J2_SinNombreNoSeGuarda()
        Abrir()
        C(Of Button)("cmdNuevo").PerformClick()
        Using CerrarModales()
            C(Of Button)("cmdAceptar").PerformClick()
        End Using
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM generos")))
        Assert.True(C(Of Panel)("fm_boton").Visible)
    End Sub

    <Fact>
    Public Sub J3_EditarCambiaElNombreDelElegido()
        Ejecutar("INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (1, 'Ensayo', 0), (2, 'Poesia', 0)")
        Abrir()
        Pulsar(formulario, "grid_Generos_CellClick", New DataGridViewCellEventArgs(0, 1))
        C(Of TextBox)("txtnombre").Text = "Poesía"
        C(Of Button)("cmdAceptar").PerformClick()
        Assert.Equal("Poesía", Valor("SELECT Nombre FROM generos WHERE Codigo = 2"))
        Assert.Equal("Ensayo", Valor("SELECT Nombre FROM generos WHERE Codigo = 1"))
    End Sub

    <Fact>
    Public Sub J4_EliminarMarcaElGeneroComoBorrado()
        Ejecutar("INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (1, 'Ensayo', 0), (2, 'Poesía', 0)")
        Abrir()
        Pulsar(formulario, "grid_Generos_CellClick", New DataGridViewCellEventArgs(0, 1))
        C(Of Button)("cmdEliminar").PerformClick()
        C(Of Button)("cmdAceptar").PerformClick()
        Assert.NotEqual(0L, CLng(Valor("SELECT datadeleted FROM generos WHERE Codigo = 2")))
        Assert.Equal(0L, CLng(Valor("SELECT datadeleted FROM generos WHERE Codigo = 1")))
    End Sub

    <Fact>
    Public Sub J5_BuscarMuestraElGeneroElegido()
        Ejecutar("INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (1, 'Ensayo', 0), (2, 'Novela negra', 0), (3, 'Poesía', -1)")
        Abrir()
        Using ElegirEnDialogo("negra")
            C(Of Button)("cmdBuscar").PerformClick()
        End Using
        Assert.Equal("Novela negra", C(Of TextBox)("txtnombre").Text)
    End Sub

    <Fact>
    Public Sub J6_RecuperarQuitaLaMarcaDeBorrado()
        Ejecutar("INSERT INTO generos (Codigo, Nombre, datadeleted) VALUES (1, 'Ensayo', 0), (2, 'Poesía', -1)")
        Abrir()
        Using ElegirEnDialogo("")
            C(Of Button)("cmdRecuperar").PerformClick()
        End Using
        Assert.Equal(0L, CLng(Valor("SELECT datadeleted FROM generos WHERE Codigo = 2")))
        Assert.Equal("Poesía", C(Of TextBox)("txtnombre").Text)
    End Sub

    <Fact>
    Public Sub J7_EnMigracionElNuevoGeneroLlevaLaTiendaDestino()
        Ejecutar("INSERT INTO MigracionBD (opcion, destino) VALUES ('" & con_nuevo & "', 'T1')")
        Abrir()
        C(Of Button)("cmdNuevo").PerformClick()
        C(Of TextBox)("txtnombre").Text = "Ensayo"
        C(Of Button)("cmdAceptar").PerformClick()
        Assert.Equal("T1", Valor("SELECT tienda FROM generos WHERE Nombre = 'Ensayo'"))
    End Sub
End Class

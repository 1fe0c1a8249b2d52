''' <summary>Los trabajos de 057_ListaPrecios.frmPrincipal sobre la base de prueba, como la abre el arranque.</summary>
Public Class ListaPreciosPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' formulario stays Nothing until Abrir runs, so Dispose only closes a form that was opened.
    ''' </summary>
    Private formulario As Lista_Precios.frmPrincipal

    Private Sub Abrir()
        formulario = Lista_Precios.frmPrincipal.Instance(conexion, "C", "1", "ENG")
        formulario.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If formulario IsNot Nothing Then formulario.Close()
        conexion.Close()
    End Sub

    ''' <summary>
    ''' Shorthand for finding a grid on the open form by name.
    ''' </summary>
    Private Function Rejilla(nombre As String) As DataGridView
        Return Control(Of DataGridView)(formulario, nombre)
    End Function

    <Fact>
    Public Sub ListaLasListasPorCodigo()
        ' Id 2 is inserted before Id 1, yet row 0 must be 'Happy hour' (Id 1). So the grid is
        ' expected in code order.
        Ejecutar(conexion, "INSERT INTO ListasPrecios (Id_lista, NombreLista, TerminalLista, Desde, Hasta, HorarioDesde, HorarioHasta, Activa) VALUES (2, 'Verano', 'C1', '2026-06-01', '2026-09-01', '00:00', '23:59', 1), (1, 'Happy hour', 'C1', '2026-01-01', '2026-12-31', '18:00', '20:00', 1)")
        Abrir()
        Assert.Equal(2, Rejilla("grid_lista_precios").Rows.Count)
        Assert.Equal("Happy hour", Rejilla("grid_lista_precios").Rows(0).Cells("NombreLista").Value)
    End Sub

    <Fact>
    Public Sub NuevaListaConDosProductosYSuPrecioTecleado()
        Ejecutar(conexion, "INSERT INTO prod (codigo, nombre, pvp) VALUES (10, 'Caña', 2.5), (11, 'Vermut', 3)")
        Abrir()
        Control(Of Button)(formulario, "cmdnuevo").PerformClick()
        Control(Of TextBox)(formulario, "Txt_nombrelista").Text = "Happy hour"
        Pulsar(formulario, "grid_productos_CellClick", New DataGridViewCellEventArgs(0, 0))
        ' The comma is replaced by a point so the check holds in cultures that print 2,5.
        Assert.Equal("2.5", Control(Of TextBox)(formulario, "txt_precioactual").Text.Replace(",", "."))
        ' On the keypad, 2 is entered, CE clears it, then 1 is entered, so the first product's new
        ' price is 1. It is stored as 1.0.
        For Each tecla In {"bt_2", "bt_ce", "bt_1"}
            Control(Of Button)(formulario, tecla).PerformClick()
        Next
        Control(Of Button)(formulario, "bt_okproducto").PerformClick()
        Pulsar(formulario, "grid_productos_CellClick", New DataGridViewCellEventArgs(0, 1))
        Control(Of TextBox)(formulario, "txt_nuevoprecio").Text = CStr(0.9)
        Control(Of Button)(formulario, "bt_okproducto").PerformClick()
        Control(Of Button)(formulario, "bt_aceptar").PerformClick()
        ' With no earlier lists, the new list is expected to get Id_lista 1 and terminal 'C1'.
        Assert.Equal("C1", Valor(conexion, "SELECT TerminalLista FROM ListasPrecios WHERE Id_lista = 1 AND NombreLista = 'Happy hour'"))
        Assert.Equal(1.0, CDbl(Valor(conexion, "SELECT NuevoPrecio FROM ListasPreciosProductos WHERE Id_lista = 1 AND CodigoProducto = 10")))
        Assert.Equal("Vermut", Valor(conexion, "SELECT Producto FROM ListasPreciosProductos WHERE Id_lista = 1 AND CodigoProducto = 11"))
        ' El precio escrito con la coma decimal de la cultura ("0,9") se graba entero.
        Assert.Equal(0.9, CDbl(Valor(conexion, "SELECT NuevoPrecio FROM ListasPreciosProductos WHERE Id_lista = 1 AND CodigoProducto = 11")))
        ' After accepting, the list grid shows the single saved list.
        Assert.Equal(1, Rejilla("grid_lista_precios").Rows.Count)
    End Sub

    <Fact>
    Public Sub ModificarCambiaLaListaElegida()
        Ejecutar(conexion, "INSERT INTO ListasPrecios (Id_lista, NombreLista, TerminalLista, Desde, Hasta, HorarioDesde, HorarioHasta, Activa) VALUES (1, 'Verano', 'C1', '2026-06-01', '2026-09-01', '00:00', '23:59', 1)")
        Abrir()
        Dim listas = Rejilla("grid_lista_precios")
        ' The column index is looked up by the name "Modificar", so the click lands on row 0's
        ' modify column whatever the column order.
        Pulsar(formulario, "grid_lista_precios_CellClick", New DataGridViewCellEventArgs(listas.Columns("Modificar").Index, 0))
        Assert.Equal("Verano", Control(Of TextBox)(formulario, "Txt_nombrelista").Text)
        Control(Of TextBox)(formulario, "Txt_nombrelista").Text = "Invierno"
        Control(Of Button)(formulario, "bt_aceptar").PerformClick()
        ' A count of 1 shows the edit updated the chosen list rather than adding one.
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM ListasPrecios")))
        Assert.Equal("Invierno", Valor(conexion, "SELECT NombreLista FROM ListasPrecios WHERE Id_lista = 1"))
    End Sub

End Class

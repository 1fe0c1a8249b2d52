''' <summary>Los trabajos de 036_Proveedores sobre la base de prueba, abierto como lo abre 035 (frm_Principal.Instance).</summary>
Public Class ProveedoresPruebas
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance, so it starts from its own database with the rows seeded in
    ''' the constructor.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private formulario As Global.Proveedores.frm_Principal

    Public Sub New()
        ' Provider 3 has borrado = 1, so it gets no card; codes 1 to 3 make the next new provider
        ' 4.
        Ejecutar(conexion, "INSERT INTO Proveedores (codigo, nombre, nif, telefono, Marca, borrado) VALUES " &
                           "(1, 'Acme', 'A1', '911', 0, 0), (2, 'Beta', 'B2', '922', 0, 0), (3, 'Viejo', 'C3', '', 0, 1)")
        ' The proveedores column links Tornillo to Beta (2) and Tuerca to Acme (1).
        Ejecutar(conexion, "INSERT INTO prod (codigo, nombre, proveedores) VALUES (10, 'Tornillo', 2), (11, 'Tuerca', 1)")
        formulario = Global.Proveedores.frm_Principal.Instance(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "Spanish")
        formulario.Show()
    End Sub

    ''' <summary>
    ''' PerformClick raises Click only when the button can be selected, so pressing a hidden or
    ''' disabled button does nothing.
    ''' </summary>
    Private Sub Pulsa(nombre As String)
        Control(Of Button)(formulario, nombre).PerformClick()
    End Sub

    ''' <summary>La ficha del panel táctil con ese nombre, o Nothing.</summary>
    Private Function Ficha(nombre As String) As PanelTactil2017.ObjetoPanel
        ' Walks the whole control tree depth-first with an explicit stack and returns the first
        ' ObjetoPanel whose TextoLabel equals the name.
        Dim pendientes As New Stack(Of Control)({formulario})
        While pendientes.Count > 0
            Dim control = pendientes.Pop()
            Dim objeto = TryCast(control, PanelTactil2017.ObjetoPanel)
            If objeto IsNot Nothing AndAlso objeto.TextoLabel = nombre Then Return objeto
            For Each hijo As Control In control.Controls : pendientes.Push(hijo) : Next
        End While
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        formulario.Close()
        conexion.Close()
    End Sub

    <Fact>
    Public Sub ListaLosNoBorradosYMuestraFichaYProductos()
        Assert.NotNull(Ficha("Acme"))
        Assert.Null(Ficha("Viejo"))
        Assert.Equal("Acme", Control(Of TextBox)(formulario, "txt_nombre").Text)
        ' The public click handler is called directly with Beta's card as its second argument,
        ' which selects Beta.
        formulario.objPanel_proveedor_Click(Nothing, Ficha("Beta"))
        Assert.Equal("B2", Control(Of TextBox)(formulario, "txt_nif").Text)
        Dim rejilla = Control(Of DataGridView)(formulario, "grid_productosproveedor")
        Assert.Equal(1, rejilla.Rows.Count)
        ' Only Tornillo belongs to Beta.
        Assert.Equal("Tornillo", rejilla.Rows(0).Cells("nombre").Value)
    End Sub

    <Fact>
    Public Sub NuevoGrabaConElCodigoSiguienteYSinNombreNoGraba()
        Pulsa("cmdnuevo")
        ' Accepting with an empty name writes nothing, so the count stays at 3.
        Pulsa("bt_aceptar")
        Assert.Equal(3L, Valor(conexion, "SELECT count(*) FROM Proveedores"))
        Control(Of TextBox)(formulario, "txt_nombre").Text = "Gamma"
        Control(Of TextBox)(formulario, "txt_cuenta").Text = "ES12"
        Pulsa("bt_aceptar")
        ' Code 4 follows the highest existing code, 3, even though provider 3 is marked deleted.
        Assert.Equal("ES12", Valor(conexion, "SELECT cuenta FROM Proveedores WHERE codigo = 4 AND nombre = 'Gamma' AND borrado = 0"))
        Assert.NotNull(Ficha("Gamma"))
    End Sub

    <Fact>
    Public Sub ModificarActualizaYEliminarMarcaBorrado()
        formulario.objPanel_proveedor_Click(Nothing, Ficha("Beta"))
        Pulsa("cmdmodificar")
        Control(Of TextBox)(formulario, "txt_telefono").Text = "933"
        Pulsa("bt_aceptar")
        Assert.Equal("933", Valor(conexion, "SELECT telefono FROM Proveedores WHERE codigo = 2"))
        Assert.Equal("Beta", Control(Of TextBox)(formulario, "txt_nombre").Text)
        Pulsa("cmdeliminar")
        Pulsa("bt_aceptar")
        ' Deleting only sets borrado, and the row stays in the table.
        Assert.True(CBool(Valor(conexion, "SELECT borrado FROM Proveedores WHERE codigo = 2")))
        Assert.Null(Ficha("Beta"))
        Assert.Equal("Acme", Control(Of TextBox)(formulario, "txt_nombre").Text)
    End Sub

    <Fact>
    Public Sub BuscarFiltraLaListaYCancelarLaDevuelve()
        Pulsa("cmdBuscar")
        ' In search mode txt_nombre is the filter: "et" matches Beta but not Acme, so only Beta's
        ' card remains and its data is shown.
        Control(Of TextBox)(formulario, "txt_nombre").Text = "et"
        Pulsa("bt_aceptar")
        Assert.Null(Ficha("Acme"))
        Assert.Equal("B2", Control(Of TextBox)(formulario, "txt_nif").Text)
        Pulsa("cmdBuscar")
        ' Cancelling the search brings back the full list.
        Pulsa("bt_cancelar")
        Assert.NotNull(Ficha("Acme"))
    End Sub

    <Fact>
    Public Sub ElTecladoEscribeEnLaCajaActivaYCEBorra()
        Pulsa("cmdnuevo")
        ' After cmdnuevo the active box is txt_nombre: bt_4 writes "4", Button24 writes "v", and
        ' bt_ce later clears the whole box.
        Pulsa("bt_4")
        Pulsa("Button24")
        Assert.Equal("4v", Control(Of TextBox)(formulario, "txt_nombre").Text)
        Pulsa("bt_ce")
        Assert.Equal("", Control(Of TextBox)(formulario, "txt_nombre").Text)
    End Sub

    ' Al editar, aceptar y cancelar quedan dentro de su barra, donde se ven y se pueden pulsar.
    <Fact>
    Public Sub AceptarYCancelarQuedanDentroDeLaBarra()
        Pulsa("cmdnuevo")
        For Each nombre In {"bt_aceptar", "bt_cancelar"}
            Dim boton = Control(Of Button)(formulario, nombre)
            ' Each button must be visible and its bounds must lie inside its parent's client
            ' rectangle; And evaluates both checks.
            Assert.True(boton.Visible And boton.Parent.ClientRectangle.Contains(boton.Bounds), nombre)
        Next
    End Sub

    ' la ayuda se abre con xdg-open (Navegador.PaginaAbierta apunta la página que recibe).
    <Fact>
    Public Sub LaAyudaAbreLaPaginaDeProveedores()
        ' PaginaAbierta runs the press and returns the page address handed to the browser.
        Assert.Equal("https://ayuda.example/proveedores", PaginaAbierta(Sub() Pulsa("BotonAyuda1")))
    End Sub
End Class

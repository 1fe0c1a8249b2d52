' Checks that frmAltaTarifa shows only the products of the list it is built for. The shared fields
' of ModTratVentana (connection, dbs, manager, ajustarVentana) are set before the window is
' constructed. The product grid must also sit where frHijo is.
Imports A = _4_TpvNet.InterfazMando.Aplicacion

''' <summary>048_ListasPrecios.frmAltaTarifa sobre la base de prueba, con el estado que le da el programa que la abre.</summary>
Public Class AltaTarifaPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    <Fact>
    Public Sub LaVentanaMuestraLosProductosDeSuTarifa()
        ' Lists 3 and 4 each get one product, so a window for list 3 must show Café and not Té.
        Ejecutar(conexion, "INSERT INTO ListasPreciosProductos (Id_lista, CodigoProducto, Producto, PrecioOriginal, NuevoPrecio) VALUES (3, 10, 'Café', 1.2, 1.0), (4, 11, 'Té', 1.5, 1.1)")
        A.ModTratVentana.connection = conexion
        A.ModTratVentana.dbs = "C"
        A.ModTratVentana.manager = "1"
        A.ModTratVentana.ajustarVentana = New Utilidades.Redimensionar(conexion, "C", "1")
        Using ventana As New ListasPrecios.frmAltaTarifa(3)
            ventana.Show()
            ' DoEvents runs the messages pending after Show before the grid is read.
            Application.DoEvents()
            Dim rejilla = CType(ventana.Controls.Find("grdProductos", True)(0), DataGridView)
            Assert.Equal(1, rejilla.Rows.Count)
            Assert.Equal("Café", rejilla.Rows(0).Cells("Producto").Value)
            ' The grid's container must be at the same location as frHijo.
            Assert.Equal(ventana.Controls.Find("frHijo", False)(0).Location, rejilla.Parent.Location)
        End Using
    End Sub
End Class

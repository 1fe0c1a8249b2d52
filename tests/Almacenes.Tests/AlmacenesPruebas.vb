''' <summary>
''' Opens the Entradas warehouse window on a fresh test database and checks its title, grid, width
''' and exit button.
''' </summary>
Public Class AlmacenesPruebas

    <Fact>
    Public Sub LaVentanaDeAlmacenAbreConSuTituloYSuTamaño()
        Using conexion = NuevaBase()
            ' Shared module fields are assigned first, so they already hold this test's connection
            ' and resizer when the window is constructed.
            Almacenes.cn = conexion : Almacenes.colorCabecera = "" : Almacenes.colorPestañas = ""
            Almacenes.gs = New UtilidadesNet.RedimensionarNet(conexion, "", "")
            Using ventana As New Almacenes.FrmAlmacenBase(Almacenes.TiposVentana.Entradas, 800, 600, "Entradas")
                Assert.Equal("Entradas", Control(Of Label)(ventana, "lblTitulo").Text)
                Assert.Equal(9, Control(Of DataGridView)(ventana, "grid_Almacen").Columns.Count)
                Assert.Equal(800, ventana.Width)
                ventana.Show()
                Control(Of Button)(ventana, "bt_salir").PerformClick()
                Assert.True(ventana.IsDisposed)
            End Using
        End Using
    End Sub

End Class

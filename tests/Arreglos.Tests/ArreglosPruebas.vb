''' <summary>El trabajo de 050_Arreglos.frm_Principal sobre la base de prueba, como la abre 035.</summary>
Public Class ArreglosPruebas

    <Fact>
    Public Sub AbreLaVentanaConElTamañoGuardadoYLaMismaSiYaEstaAbierta()
        Using conexion = NuevaBase()
            ' The Pantallas row keyed 'C1' matches disk "C" plus processor "1" below and gives the
            ' expected 900 by 600 size.
            Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('C1', 900, 600)")
            Dim ventana = Arreglos.frm_Principal.Instance(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "ENG")
            ventana.Show()
            Assert.Equal(New Drawing.Size(900, 600), ventana.Size)
            Assert.True(Control(Of DataGridView)(ventana, "grid_Arreglos").Visible)
            ' A second Instance call, even with Nothing as resizer, must return the same open
            ' window.
            Assert.Same(ventana, Arreglos.frm_Principal.Instance(conexion, "C", "1", Nothing, "ENG"))
            ventana.Close()
        End Using
    End Sub

End Class

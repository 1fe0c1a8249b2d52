''' <summary>Los trabajos de 013_Reservas sobre la base de prueba, como los abre el arranque.</summary>
Public Class ReservasPruebas

    <Fact>
    Public Sub ElCuadroAbreEnElDiaDeHoyConElTamañoGuardadoYSalirLoCierra()
        Using conexion = NuevaBase()
            ' The stored size row uses disco 'C1', which matches the "C" and "1" passed to
            ' Instance.
            Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('C1', 900, 650)")
            Dim cuadro = Reservas.frmPrincipal.Instance(conexion, "C", "1", "ENG")
            cuadro.Show()
            Assert.Equal(New Size(900, 650), cuadro.Size)
            Assert.Equal(Date.Today.ToLongDateString(), Control(Of Label)(cuadro, "DateLabel").Text)
            ' Exit must dispose the form. The test then checks that Instance hands out a new form
            ' instead of the disposed one.
            Control(Of Button)(cuadro, "ExitButton").PerformClick()
            Assert.True(cuadro.IsDisposed)
            Dim otro = Reservas.frmPrincipal.Instance(conexion, "C", "1", "ENG")
            Assert.NotSame(cuadro, otro)
            otro.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LaBusquedaDeClientesAbreDoscientosMayorQueElTamañoGuardado()
        Using conexion = NuevaBase()
            ' A stored 600×400 is expected to open as 800×600, 200 larger in each dimension.
            Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('C1', 600, 400)")
            Dim busqueda = Reservas.frmBuscarCliente.Instance(conexion, "C", "1", "ENG")
            busqueda.Show()
            Assert.Equal(New Size(800, 600), busqueda.Size)
            busqueda.Close()
        End Using
    End Sub

End Class

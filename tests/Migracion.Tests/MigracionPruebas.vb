Imports Migracion

Public Class MigracionPruebas

    ''' <summary>
    ''' La ventana de datos de la empresa como la abre el arranque (Inicio.exe Migracion): su primer commit sólo trae el
    ''' diseño (sin carga, grabación ni teclado), así que su trabajo es abrirse con los diez datos a la vista.
    ''' </summary>
    <Fact>
    Public Sub LaVentanaDeDatosDeLaEmpresaAbreConSusDatosALaVista()
        Using f As New frmDatos()
            f.Show()
            For Each dato In {"nombre", "nif", "direccion", "poblacion", "provincia", "cp", "pais", "telefono", "mail", "web"}
                Dim caja = Control(Of TextBox)(f, "txt_" & dato)
                Assert.True(caja.Visible AndAlso caja.Enabled, dato)
                Assert.True(f.ClientRectangle.Contains(f.RectangleToClient(caja.RectangleToScreen(caja.ClientRectangle))), dato)
            Next
        End Using
    End Sub
End Class

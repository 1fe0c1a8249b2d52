Imports Migracion

Public Class MigracionPruebas

    <Fact>
    Public Sub LaVentanaDeDatosDeLaEmpresaAbreYRecogeLosDatos()
        Using f As New frmDatos()
            f.Show()
            Dim nombre = Control(Of TextBox)(f, "txt_nombre")
            nombre.Text = "Bar Pepe"
            Control(Of TextBox)(f, "txt_nif").Text = "B12345678"
            Assert.True(nombre.Visible AndAlso nombre.Enabled)
            Assert.Equal("Bar Pepe", Control(Of TextBox)(f, "txt_nombre").Text)
            Assert.Equal("B12345678", Control(Of TextBox)(f, "txt_nif").Text)
        End Using
    End Sub
End Class

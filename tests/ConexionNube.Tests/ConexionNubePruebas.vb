Public Class ConexionNubePruebas
    <Fact>
    Public Sub SinElIniDeLaNubeElAccesoMuestraElPanelDeError()
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "ConexionNube.ini"))
        Using formulario As New ConexionNube.frmPresentacionNube("Reparaciones")
            formulario.Show()
            formulario.Controls.Find("txtEMail", True)(0).Text = "cliente@correo.example"
            formulario.Controls.Find("txtPassword", True)(0).Text = "clave"
            Pulsar(formulario, "cmdLogin_Click")
            Assert.True(formulario.Controls.Find("frError", True)(0).Visible)
            Assert.False(formulario.Controls.Find("frPanel0", True)(0).Visible)
            Assert.Equal(DialogResult.None, formulario.DialogResult)
            Assert.Equal("", formulario.conexion)
        End Using
    End Sub
End Class

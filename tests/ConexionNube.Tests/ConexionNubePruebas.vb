''' <summary>
''' Runs the cloud login dialog with and without ConexionNube.ini next to the test runner. The first
''' test deletes the ini, fills both boxes and calls the login handler directly, expecting the error
''' panel, no dialog result and an empty connection string. The second test writes the ini with a
''' path in the fresh data folder and shows the dialog modally. A timer, stopped on its first tick,
''' logs in from inside the modal loop and closes the form unless the result is OK, so ShowDialog
''' always returns. Finally deletes the ini so the file does not carry over to other tests.
''' </summary>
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

    ' Con el .ini (la base de la nube) el acceso abre la conexión y el diálogo se cierra con OK.
    <Fact>
    Public Sub ConElIniElAccesoAbreLaBaseYCierraElDialogo()
        NuevaBase().Close()
        Dim ini = IO.Path.Combine(Application.StartupPath, "ConexionNube.ini")
        IO.File.WriteAllText(ini, IO.Path.Combine(Carpeta(), "nube.mdb"))
        Try
            Using formulario As New ConexionNube.frmPresentacionNube("Reparaciones"), temporizador As New Timer With {.Interval = 300}
                AddHandler temporizador.Tick,
                    Sub()
                        temporizador.Stop()
                        formulario.Controls.Find("txtEMail", True)(0).Text = "cliente@correo.example"
                        formulario.Controls.Find("txtPassword", True)(0).Text = "clave"
                        Pulsar(formulario, "cmdLogin_Click")
                        If formulario.DialogResult <> DialogResult.OK Then formulario.Close()
                    End Sub
                temporizador.Start()
                Assert.Equal(DialogResult.OK, formulario.ShowDialog())
                Assert.Contains("User ID=cliente@correo.example", formulario.conexion)
            End Using
        Finally
            IO.File.Delete(ini)
        End Try
    End Sub
End Class

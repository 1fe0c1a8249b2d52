Imports Comun

''' <summary>
''' 047_SMS sobre una base nueva: el menú de SMS como lo abre el arranque (conexión, disco, procesador, tamaño, idioma)
''' y la confirmación de un envío masivo que abre la lista de clientes.
''' </summary>
Public Class SMSPruebas

    Private Shared Function Menu() As SMS.frmPrincipal
        Dim conexion = BaseDatosPrueba.NuevaBase()
        Return SMS.frmPrincipal.Instance(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "esp")
    End Function

    <Fact>
    Public Sub ElMenuSeCreaConSusBotones()
        Dim principal = Menu()
        Assert.Equal("Envío individual", Dialogos.Control(Of Button)(principal, "cmdEnvioIndividual").Text)
        Assert.Equal("Citas", Dialogos.Control(Of Button)(principal, "cmdCitas").Text)
    End Sub

    <Fact>
    Public Sub ConfirmarUnEnvioMasivoDevuelveOk()
        Menu()
        Using confirmacion As New SMS.frmConfirmarEnvio(New Point(0, 0), New Size(600, 400), 3)
            Dialogos.Pulsar(confirmacion, "cmdAceptar_Click")
            Assert.Equal(DialogResult.OK, confirmacion.DialogResult)
        End Using
    End Sub
End Class

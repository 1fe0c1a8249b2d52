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

    <Fact>
    Public Sub ElEnvioIndividualLlegaALaPasarelaQueNoEstaPagada()
        Dim pasarela As New PasarelaSms.PasarelaSms(Path.Combine(Path.GetTempPath(), "sms-" & Guid.NewGuid().ToString("N")))
        pasarela.Iniciar()
        Try
            Menu()
            Using envio As New SMS.frmEnvioIndividual(New Point(0, 0), New Size(800, 600))
                Dialogos.Control(Of TextBox)(envio, "txtRemitente").Text = "Tienda"
                Dim telefono = Dialogos.Control(Of TextBox)(envio, "txtTelefono")
                Dim mensaje = Dialogos.Control(Of TextBox)(envio, "txtMensaje")
                Assert.False(telefono.Bounds.IntersectsWith(mensaje.Bounds), "El mensaje tapa el teléfono")
                telefono.Text = "600111222"
                mensaje.Text = "Hola"
                ' El registro del envío que sigue a la respuesta lee su SQL de los textos ocultos y falla.
                Assert.ThrowsAny(Of Exception)(Sub() envio.GetType().GetMethod("enviarSMS", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(envio, Nothing))
                Assert.Contains("agotado", Dialogos.Control(Of Label)(envio, "lblMensajeEnvio").Text)
            End Using
            Dim recibido = Assert.Single(pasarela.Recibidos())
            Assert.Contains("operacion=enviarPostRemoto", recibido)
            Assert.Contains("600111222", recibido)
        Finally
            pasarela.Detener()
        End Try
    End Sub

    ''' <summary>J3: el nuevo remitente y su teléfono se graban en Remitente (Lon, la longitud del teléfono).</summary>
    <Fact>
    Public Sub J3_CambiarElRemitenteLoGraba()
        Menu()
        Dim conexion = CType(GetType(SMS.frmPrincipal).Assembly.GetType("AppGlobals.AppGlobals2").GetField("Connection", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), OleDbConnection)
        BaseDatosPrueba.Ejecutar(conexion, "DELETE FROM Remitente")
        BaseDatosPrueba.Ejecutar(conexion, "INSERT INTO Remitente (Display, Address) VALUES ('Viejo', '600000000')")
        Dim cambio = SMS.frmCambioRemitente.Instance(New Point(0, 0), New Size(600, 400))
        Dialogos.Control(Of TextBox)(cambio, "txtNuevoRemitente").Text = "O'Neil"
        Dialogos.Control(Of TextBox)(cambio, "txtTelefono").Text = "612345678"
        Dialogos.Pulsar(cambio, "cmdAceptar_Click")
        Assert.Equal("O'Neil|9|612345678", BaseDatosPrueba.Valor(conexion, "SELECT Display || '|' || Lon || '|' || Address FROM Remitente"))
    End Sub
End Class

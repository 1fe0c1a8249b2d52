' Exercises the mail-campaign module against local replacements: a credit service hosted at
' DireccionCreditos and an SMTP server that writes each mail it receives to a folder.
' MenuContratado builds the menu over a Configuracion row holding 50 available and 7 sent mails,
' which is what enables sending. Tests call the form handlers through Dialogos.Pulsar, with
' Dialogos.CerrarModales dismissing any message boxes. Each test stops the services and restores
' global settings in Finally, so the next test can host them again on the same address.
Imports Comun
Imports ServidorCorreo

''' <summary>
''' 006_EnvioCarta sobre una base nueva, con los sustitutos de stubs/ServidorCorreo en esta máquina: el servicio de
''' créditos de correo (sin pagar) en la dirección del ajuste ServicioCreditosCorreo y el SMTP en el puerto 587.
''' </summary>
Public Class EnvioCartaPruebas

    ''' <summary>
    ''' Alojar hosts the credit stub at this local address, port 25555, and the update test expects
    ''' the module to reach it there.
    ''' </summary>
    Private Const DireccionCreditos As String = "http://localhost:25555/"

    Private Shared Function MenuContratado(Optional conexion As OleDbConnection = Nothing) As frmPrincipal
        ' Passing a connection lets the caller query the same database after the menu has used it.
        ' Without one a fresh database is made.
        conexion = If(conexion, BaseDatosPrueba.NuevaBase())
        ' The row with ID 1 is what switches the send buttons on, as the first test shows by
        ' comparing with a database that has no such row.
        Valor(conexion, "INSERT INTO Configuracion (ID_Configuracion, CorreosDisponibles, CorreosEnviados) VALUES (1, 50, 7)")
        Dim menu = frmPrincipal.Instance(conexion, "D", "P", "Español")
        menu.Show()
        Return menu
    End Function

    <Fact>
    Public Sub ElMenuSoloDejaEnviarConElServicioContratado()
        ' A fresh database has no Configuracion row, so both send buttons must stay disabled.
        Dim sinServicio = frmPrincipal.Instance(BaseDatosPrueba.NuevaBase(), "D", "P", "Español")
        sinServicio.Show()
        Assert.False(sinServicio.btnEnvioPuntual.Enabled)
        Assert.False(sinServicio.btnPlantillas.Enabled)
        sinServicio.Close()

        Dim menu = MenuContratado()
        Assert.True(menu.btnEnvioPuntual.Enabled)
        Assert.True(menu.btnPlantillas.Enabled)
        ' The labels show the seeded row as text, and Label1 shows the program type.
        Assert.Equal("1", menu.lblID.Text)
        Assert.Equal("50", menu.lblDisponibles.Text)
        Assert.Equal("7", menu.lblEnviados.Text)
        Assert.Equal("SUITE", menu.Label1.Text)
        menu.Close()
    End Sub

    <Fact>
    Public Sub ActualizarTraeLosCreditosDelServicioQueNoEstaPagado()
        Dim servicio = ServicioCreditos.Alojar(DireccionCreditos)
        Dim conexion = BaseDatosPrueba.NuevaBase()
        Dim menu = MenuContratado(conexion)
        Try
            Using Dialogos.CerrarModales() ' si el servicio no responde, su aviso no detiene la prueba
                Dialogos.Pulsar(menu, "btnActualizar_Click")
                ' Mono deja a veces sin respuesta una petición a un servicio alojado en el mismo proceso (vence su minuto
                ' y avisa): la persona vuelve a pulsar.
                If menu.lblDisponibles.Text <> "0" Then Dialogos.Pulsar(menu, "btnActualizar_Click")
            End Using
            ' The stub reports 0 credits for an unpaid service, and the update writes that 0 both
            ' to the label and to the database.
            Assert.Equal("0", menu.lblDisponibles.Text)
            Assert.Equal(0L, Valor(conexion, "SELECT CorreosDisponibles FROM Configuracion"))
        Finally
            menu.Close()
            servicio.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LosBotonesDelMenuAbrenSusVentanas()
        Dim menu = MenuContratado()
        Dialogos.Pulsar(menu, "btnEnvioPuntual_Click")
        Dialogos.Pulsar(menu, "btnEstadisticas_Click")
        Dialogos.Pulsar(menu, "btnPlantillas_Click")
        Dialogos.Pulsar(menu, "lblEnvioPromocion_Click")
        ' Each button leaves its window open, so their types are collected afterwards. All forms
        ' are then closed so the next test starts with none.
        Dim abiertas = Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType()).ToList()
        Assert.Contains(GetType(FrmEnvioCorreo), abiertas)
        Assert.Contains(GetType(FrmOpcionesEstadisticas), abiertas)
        Assert.Contains(GetType(FrmAltaPlantilla), abiertas)
        Assert.Contains(GetType(FrmSelPlantilla), abiertas)
        For Each ventana In Application.OpenForms.Cast(Of Form)().ToList()
            ventana.Close()
        Next
    End Sub

    ' El sistema abre la página con xdg-open (Navegador.PaginaAbierta apunta lo que recibe).
    <Fact>
    Public Sub ComprarAbreLaPaginaDeCompra()
        Dim menu = MenuContratado()
        Try
            ' PaginaAbierta runs the action and returns the address the system was asked to open.
            Assert.Equal("https://www.melsarex.es/carta.html", PaginaAbierta(Sub() Dialogos.Pulsar(menu, "btnComprar_Click")))
        Finally
            menu.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LaPlantillaSeGuardaUnaVezYSeVuelveACargar()
        Dim conexion = BaseDatosPrueba.NuevaBase()
        Instalar("plantillas")
        ' A GUID in the name keeps its files apart from any other template in the shared
        ' plantillas folder.
        Dim nombre = "Oferta" & Guid.NewGuid().ToString("N")
        Dim lista As New FrmAltaPlantilla(conexion, 800, 600, "D", "P")
        lista.Show()
        lista.btnNueva_Click(Nothing, EventArgs.Empty)
        Dim editor = Application.OpenForms.OfType(Of frmPlantillas)().Last()
        editor.txtNomPlantilla.Text = nombre
        CType(editor.Controls.Find("editorCuerpoP1", True)(0), LiveSwitch.TextControl.Editor).BodyHtml = "<p>Hola</p>"
        Dialogos.Pulsar(editor, "bt_aceptar_Click")
        ' Accept is pressed twice, yet only one configuration row may exist afterwards.
        Dialogos.Pulsar(editor, "bt_aceptar_Click")
        ' The saved body is wrapped in an html element and stored as the template name with .txt
        ' in the plantillas folder.
        Assert.Equal("<html><p>Hola</p></html>", File.ReadAllText(Path.Combine(Application.StartupPath, "plantillas", nombre & ".txt")))
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM PLANTILLAS_CONFIGURACION WHERE imagen_unica = 1"))
        editor.Close()

        lista.lstPlantillas.SelectedItem = nombre
        lista.btnModificar_Click(Nothing, EventArgs.Empty)
        Dim modificar = Application.OpenForms.OfType(Of frmPlantillas)().Last()
        ' btnCargaSi loads the stored body back into the editor without the html wrapper.
        Dialogos.Pulsar(modificar, "btnCargaSi_Click")
        Assert.Equal("<p>Hola</p>", CType(modificar.Controls.Find("editorCuerpoP1", True)(0), LiveSwitch.TextControl.Editor).BodyHtml)
        modificar.Close()
        lista.Close()
        ' Saving writes more than one file starting with the template name, so every one of them
        ' is removed.
        For Each fichero In Directory.GetFiles(Path.Combine(Application.StartupPath, "plantillas"), nombre & "*")
            File.Delete(fichero)
        Next
    End Sub

    <Fact>
    Public Sub UnaPlantillaConNombreDeUnaLetraSeGuarda()
        Dim conexion = BaseDatosPrueba.NuevaBase()
        Dim carpeta = Instalar("plantillas")
        Dim editor As New frmPlantillas(conexion, 800, 600, "D", "P")
        editor.Show()
        editor.txtNomPlantilla.Text = "Z"
        Using Dialogos.CerrarModales() ' sin nombre válido avisa con un mensaje
            Dialogos.Pulsar(editor, "bt_aceptar_Click")
        End Using
        editor.Close()
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM PLANTILLAS_CONFIGURACION WHERE NOMBRE_PLANTILLA = 'Z'"))
        ' One save leaves two files: the name with .txt and the name with
        ' _offline_imagen_unica.txt.
        File.Delete(Path.Combine(carpeta, "Z.txt"))
        File.Delete(Path.Combine(carpeta, "Z_offline_imagen_unica.txt"))
    End Sub

    ' La consulta de los datos de la empresa (y las demás de EnviarCorreo) está oculta en el código ("SQL_DATOS_EMPRESA"):
    ' el ticket y la campaña se quedan ahí, sin pedir créditos, sin mandar nada y sin apuntarlo.
    <Fact>
    Public Sub SinLaConsultaOcultaNiElTicketNiLaCampanaSeMandan()
        Dim conexion = BaseDatosPrueba.NuevaBase()
        Dim servicio = ServicioCreditos.Alojar(DireccionCreditos)
        ' This SMTP server keeps its received mails under the test database folder.
        Dim correo As New ServidorSmtp(Path.Combine(BaseDatosPrueba.Carpeta(), "correo"))
        correo.Iniciar()
        ' The modal closer is held in a variable rather than a Using block and is stopped in
        ' Finally.
        Dim cierre = Dialogos.CerrarModales()
        Try
            Dim bd As New UtilidadesNet.ConexionNet(conexion)
            Dim ticket As New ServicioCorreos.EnviarCorreo(bd, "Tienda", "Factura Digital", "", "cliente@correo.es", Nothing, "", "")
            Assert.False(ticket.EnviarTicket())
            Dim campana As New ServicioCorreos.EnviarCorreo(bd, "Tienda", "Oferta", "<p>puntual</p>", "cliente@correo.es", Nothing, "", "Oferta")
            campana.EnviarSendGridPromo()
            ' Neither send reached the SMTP server or was recorded in REGISTRO_CORREOS.
            Assert.Empty(correo.Recibidos())
            Assert.Equal(0L, Valor(conexion, "SELECT COUNT(*) FROM REGISTRO_CORREOS"))
        Finally
            cierre.Stop()
            correo.Detener()
            servicio.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EnvioDejaElCorreoEnElServidorSmtp()
        Dim correo As New ServidorSmtp(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        correo.Iniciar()
        ' The callback is process-wide, so the old one is saved and put back in Finally. Meanwhile
        ' every certificate is accepted, so the TLS handshake with the local server succeeds.
        Dim validacion = Net.ServicePointManager.ServerCertificateValidationCallback
        Net.ServicePointManager.ServerCertificateValidationCallback = Function(a, b, c, d) True
        Try
            ' Recipients go as one comma-separated string, and the server writes both of them into
            ' its envelope header.
            Dim envio As New Envio("Tienda", "tienda@correo.es", "clave", "localhost", "Oferta", "<p>Hola</p>", "ana@correo.es,luis@correo.es", New List(Of String))
            Assert.True(envio.Enviar())
            Dim recibido = File.ReadAllText(correo.Recibidos().Single())
            Assert.Contains("X-Sobre-Para: <ana@correo.es>, <luis@correo.es>", recibido)
            Assert.Contains("<tienda@correo.es>", recibido)
        Finally
            Net.ServicePointManager.ServerCertificateValidationCallback = validacion
            correo.Detener()
        End Try
    End Sub

    <Fact>
    Public Sub TrasEnviarElAdjuntoQuedaLibre()
        Dim correo As New ServidorSmtp(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        correo.Iniciar()
        Dim validacion = Net.ServicePointManager.ServerCertificateValidationCallback
        Net.ServicePointManager.ServerCertificateValidationCallback = Function(a, b, c, d) True
        Dim adjunto = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".txt")
        File.WriteAllText(adjunto, "carta")
        Try
            Assert.True(New Envio("Tienda", "tienda@correo.es", "clave", "localhost", "Oferta", "<p>Hola</p>", "ana@correo.es", New List(Of String) From {adjunto}).Enviar())
            ' Rewriting the attachment after Enviar checks that the send no longer holds the file
            ' open.
            File.WriteAllText(adjunto, "otra carta")
        Finally
            Net.ServicePointManager.ServerCertificateValidationCallback = validacion
            correo.Detener()
            File.Delete(adjunto)
        End Try
    End Sub
End Class

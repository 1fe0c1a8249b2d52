Imports UtilidadesNet
Imports System.Data.SqlClient
Imports System.IO
Imports System.ServiceModel
Imports EnvioCarta.ServicioCorreosWCF
Imports UtilidadesBasicas
Imports System.Text.RegularExpressions
Imports System.Data.DataTable
Imports System.IO.File
Imports System.Text
Imports System.Net.Mail
Imports System.Security
Imports LineaHorizontal
Imports System.CodeDom
Imports System.Net



Namespace Global.ServicioCorreos
''' <summary>
''' Sends one message to every address in Destinatarios, after the remote credit service reports
''' credits left. Instances are not reusable: sends change Mensaje, NomRemitente, RutaImagen and the
''' credit count.
''' </summary>
Public Class EnviarCorreo
    'CONECCTION A LA BASE DE DATOS
    Dim bd As ConexionNet
    'VARIABLES DE LA BASE DE DATOS
    Dim NomUsuarioSMTP As String 'Nombre de usuario del servidor de correo
    Dim ClaveUsuarioSMTP As String 'Clave de usuario del servidor de correo
    Dim SmtpMail As String 'Servidor de correo
    Dim listaAdjuntos As List(Of String) 'Lista de adjuntos
    Dim Mensaje As String 'Mensaje del correo
    Dim Asunto As String 'Asunto del correo
    Dim NomRemitente As String 'Nombre del remitente que envia el correo
    Dim Destinatarios As String 'Destinatarios separados por coma
    Dim NombreMostrado As String = "" 'Nombre mostrado del remitente
    Public nomContacto As String = "" 'Nombre del contacto
    Public nomProveedor As String = "" 'Nombre del proveedor
    Dim EnlaceWeb As String = "" 'Enlace a la web del proveedor
    Dim NomTxtContacto As String = "" 'Nombre del texto para el contacto
    Dim TxtContacto As String = "" 'Texto de contacto
    Dim CabeceraContacto As String = ""  'Cabecera del mensaje
    Dim TextoContacto As String = "" 'TEXTO CONTACTO
    Dim TextoAgradecimiento As String = "" 'Mensaje de agradecimiento
    Dim TituloRemitente As String = "" 'Titulo del remitente
    Dim CorreoRemitente As String = "" 'Correo del remitente
    Dim Estado As Integer 'Estado del envio
    Dim CreditosDisponibles As Integer = 0 'Correos disponibles en el servicio
    Dim RutaImagen As String = ""
    Dim nom_promocion As String 'Nombre de la promocion
    Dim IDENTIFICADOR As String = "-" 'Identificador de la empresa
    Dim correo_cliente As String = "" 'Correo del cliente
    Private Shared bloqueoEnvio As Object = New Object()

    ''' <summary>
    ''' destinatarios is a comma-separated list. listaAdjuntos may be Nothing. An empty _rutaImagen
    ''' means no inline image.
    ''' </summary>
    Sub New(bd As ConexionNet, nomRemitente As String, asunto As String, mensaje As String, destinatarios As String, listaAdjuntos As List(Of String), Optional _rutaImagen As String = "", Optional _nom_promocion As String = "Puntual") 'Constructor de la clase
        ' The SMTP account and host are the same for every instance. Only the From address and
        ' display name come from the database.
        NomUsuarioSMTP = "usuario@correo.example"
        ClaveUsuarioSMTP = "CLAVE_SMTP"
        SmtpMail = Global.EnvioCarta.My.Settings.ServidorCorreo
        Me.listaAdjuntos = listaAdjuntos
        Me.Mensaje = mensaje
        Me.Asunto = asunto
        Me.Destinatarios = destinatarios
        Me.NomRemitente = nomRemitente
        Me.RutaImagen = _rutaImagen
        Me.nom_promocion = _nom_promocion
        Me.bd = bd 'Inicializamos la conexion
    End Sub
    Sub CargarDatos() 'Cargamos los datos de la base de datos
        Dim sql As String = "SQL_DATOS_EMPRESA" 'CARICAMENTO DELLE PROPRIETÀ AZIENDALI
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(sql) 'CARICAMENTO DELLE PROPRIETÀ AZIENDALI

        If dt.Read Then
            ' When no row is found, IDENTIFICADOR keeps "-" and correo_cliente keeps "". Only the
            ' first row is read.
            IDENTIFICADOR = IIf(IsDBNull(dt.Item(rCliente.id)), "", dt.Item(rCliente.id))
            correo_cliente = IIf(IsDBNull(dt.Item(rCliente.carpeta)), "", dt.Item(rCliente.carpeta))
        End If

        dt.Close()
    End Sub
    Function ImagenEmail(bd As ConexionNet) As String 'Devuelve la imagen del email
        Dim imagen As String = "" 'Rellenamos la imagen
        Dim dtDatosEmail As DataTableReader = bd.ConsultaBD_DataTableReader("SQL_IMAGEN_EMAIL") 'Ejecutamos la consulta
        If dtDatosEmail.Read() Then 'Si hay datos
            imagen = IIf(IsDBNull(dtDatosEmail.Item(rConfig.imagen_newsletter)), "", dtDatosEmail.Item(rConfig.imagen_newsletter)) 'Devuelve la imagen del email
        End If
        dtDatosEmail.Close() 'Cerramos el datatable
        Return imagen 'Devuelve la imagen del email
    End Function
    Private Function CorreoOrigen(bd As ConexionNet) As String 'Devuelve el correo de origen
        Dim correo As String = "" 'Rellenamos el correo
        Dim sql As String = "SQL_DATOS_CLIENTE_CORREO" 'Consulta del correo
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(sql) 'Ejecutamos la consulta
        If dt.Read Then 'Si hay datos
            correo = IIf(IsDBNull(dt.Item(rCliente.carpeta)), "", dt.Item(rCliente.carpeta)) 'Devuelve el correo de origen
        End If
        dt.Close() 'Cerramos el datatable
        Return correo 'Devuelve el correo de origen
    End Function
    Public Function EnviarTicket() As Boolean 'Enviamos el ticket
        ' Returns True when no exception was raised, including when nothing was sent for lack of
        ' credits. Returns False after any exception.
        Dim anularTimpoActivo As Boolean = True 'Rellenamos la variable
        Dim sms As New MailMessage() 'Creamos el mensaje
        Dim smc As New SmtpClient() 'Creamos el cliente de correo

        Try 'Probamos
            CargarDatos() 'Cargamos los datos

            RellenarDatosTextoContactoEmpresa() 'Rellenamos los datos de la empresa
            'Envio de correo
            '----------------------------------------------------
            RutaImagen = ImagenEmail(bd) 'Obtenemos la imagen del email
            ' From here on NomRemitente holds the origin address from the database. That value,
            ' not the constructor argument, is saved as remitente.
            NomRemitente = CorreoOrigen(bd) 'Obtenemos el correo de origen

            Dim sbind As New ServiceModel.BasicHttpBinding
            Dim epa As New ServiceModel.EndpointAddress(Global.EnvioCarta.My.Settings.ServicioCreditosCorreo)
            Dim cf As ServiceModel.ChannelFactory(Of IService1)
            Dim objetoWCF As ServicioCorreosWCF.IService1
            Dim currentchannel As IClientChannel

            cf = New ServiceModel.ChannelFactory(Of IService1)(sbind, epa)
            objetoWCF = cf.CreateChannel()

            ' EstaActivo is a remote call. If the service is unreachable it throws and the outer
            ' Catch handles it.
            If objetoWCF.EstaActivo Then
                CreditosDisponibles = objetoWCF.CorreosDisponibles(IDENTIFICADOR)
                ' The count read from the remote service is logged to the local database before
                ' any send is attempted.
                Dim resp As String = "CorreosDisponibles:" & CreditosDisponibles & sepRegistrosUpdinsert
                bd.Update_BD_Local(rDetalle.accion, resp, "", False, "", False, "", "", "", -1)
            End If

            Estado = 202

            ' CreditosDisponibles keeps its last value when EstaActivo is False. On a fresh
            ' instance it stays 0 and nothing is sent.
            If CreditosDisponibles > 0 Then
                smc.Credentials = New Net.NetworkCredential(NomUsuarioSMTP, ClaveUsuarioSMTP) 'Asignamos las credenciales
                smc.Host = SmtpMail 'Asignamos el servidor
                ' On port 587, EnableSsl makes SmtpClient upgrade the connection with STARTTLS.
                smc.Port = 587 'Asignamos el puerto 587
                smc.EnableSsl = True 'Activamos el SSL

                ' Bcc.Add parses a comma-separated list, so recipients do not see each other. An
                ' empty list throws ArgumentException and an invalid address throws
                ' FormatException.
                sms.Bcc.Add(Destinatarios)
                ' MailAddress throws when correo_cliente is empty, which happens when CargarDatos
                ' found no row or a null value.
                sms.From = New MailAddress(correo_cliente, NombreMostrado, System.Text.Encoding.UTF8) 'Asignamos el remitente
                sms.Subject = Asunto 'Asignamos el asunto
                sms.SubjectEncoding = System.Text.Encoding.UTF8 'Asignamos el encoding
                sms.BodyEncoding = System.Text.Encoding.UTF8 'Asignamos el encoding
                'Enviamos un correo con tecnología De HTML5
                Dim htmlBody As String
                htmlBody = "CUERPO_HTML_TICKET"

                Dim htmlView = AlternateView.CreateAlternateViewFromString(htmlBody, Nothing, Net.Mime.MediaTypeNames.Text.Html)
                ' The LinkedResource constructor opens the file at once. If signature.png is
                ' missing it throws FileNotFoundException, which the handler at the bottom reports
                ' as a connection problem.
                Dim LinkedRes As New LinkedResource(Application.StartupPath & "\img\signature.png", Net.Mime.MediaTypeNames.Image.Gif)

                If RutaImagen.Length > 0 Then
                    If System.IO.File.Exists(Application.StartupPath & "\img\" & RutaImagen) Then
                        LinkedRes = New LinkedResource(Application.StartupPath & "\img\" & RutaImagen, Net.Mime.MediaTypeNames.Image.Gif)
                    End If
                Else

                End If
                ' The ticket HTML must reference cid:signature, or the image is sent but not shown
                ' inline.
                LinkedRes.ContentId = "signature"

                htmlView.LinkedResources.Add(LinkedRes)

                sms.AlternateViews.Add(htmlView)

                sms.Priority = MailPriority.Normal

                'adjuntamos el fichero
                If (IsNothing(listaAdjuntos) = False) Then
                    For Each adjunto As String In listaAdjuntos
                        ' The Attachment constructor opens each file now. A missing path throws
                        ' FileNotFoundException before anything is sent.
                        sms.Attachments.Add(New Attachment(adjunto))
                    Next
                End If
                ' Send comes before the credit charge and the log record. If Send throws, no
                ' credit is charged and nothing is saved.
                smc.Send(sms)

                'Tiempo activo
                'Actualizamos los creditos
                Dim credito As Integer = objetoWCF.ActualizarCreditos(IDENTIFICADOR, 1)
                Dim update As String = "UPDATE_ENVIOS"

                update = update & "actualizacredito:"
                bd.Update_BD_Local(rDetalle.accion, update, "", False, "", False, "", "", "", -1)

                'GuardamosInformacion de los contactos y eventos.
                GuardarRegistroCorreos(NomRemitente, Destinatarios, Asunto, Mensaje, Estado, rCliente.gratis) 'Guardamos el correo
            Else
                Dim resp As MsgBoxResult = MsgBox("Existe Conexión, pero No hay suficientes créditos para enviar esta campaña", vbInformation, "Información")
            End If

            ' The proxy from CreateChannel also implements IClientChannel. Closing it releases the
            ' channel.
            currentchannel = objetoWCF
            currentchannel.Close()
        Catch ex As FileNotFoundException
            Dim resp As MsgBoxResult = MsgBox("No tiene conexión con Internet o no tiene envios gratuitos disponibles. Por favor compruebe su conexión o cambie el tipo de envió al Modo Normal", vbInformation, "Información")
            anularTimpoActivo = False
        Catch ex As Exception
            Dim resp As MsgBoxResult = MsgBox("No tiene conexión con Internet y no ha podido enviar los correos", vbInformation, "Información")
            anularTimpoActivo = False
        Finally
            ' Disposing the attachments releases the file handles opened for them.
            sms.Attachments.Dispose()
            sms.Dispose()
        End Try

        Return anularTimpoActivo

    End Function

    Public Function EnviarSendGrid() As Integer 'Enviamos el correo
        ' The lock is Shared, so EnviarSendGrid and EnviarSendGridPromo never run at the same time
        ' in the process, whatever the instance. EnviarTicket and EnviarAsistencia do not take it.
        SyncLock bloqueoEnvio
            Dim error_Send As Boolean = True 'Rellenamos el error
            Dim sms As MailMessage 'Mensaje
            Dim smc As SmtpClient 'Cliente de correo

            Try 'Probamos
                CargarDatos() 'Cargamos los datos

                'Envio de correo
                '----------------------------------------------------

                Dim sbind As New ServiceModel.BasicHttpBinding
                Dim epa As New ServiceModel.EndpointAddress(Global.EnvioCarta.My.Settings.ServicioCreditosCorreo)
                Dim cf As ServiceModel.ChannelFactory(Of IService1)
                Dim objetoWCF As ServicioCorreosWCF.IService1
                Dim currentchannel As IClientChannel

                cf = New ServiceModel.ChannelFactory(Of IService1)(sbind, epa)
                objetoWCF = cf.CreateChannel()

                If objetoWCF.EstaActivo Then
                    CreditosDisponibles = objetoWCF.CorreosDisponibles(IDENTIFICADOR)
                    Dim resp As String = "CorreosDisponibles:" & CreditosDisponibles & sepRegistrosUpdinsert
                    bd.Update_BD_Local(rDetalle.accion, resp, "", False, "", False, "", "", "", -1)
                End If

                ' These are created only after the credit check, so the Catch below sees them
                ' already built.
                sms = New MailMessage() 'Creamos el mensaje
                smc = New SmtpClient() 'Creamos el cliente de correo
                Estado = 202

                If CreditosDisponibles > 0 Then
                    Try
                        smc.Credentials = New Net.NetworkCredential(NomUsuarioSMTP, ClaveUsuarioSMTP) 'Asignamos las credenciales
                        smc.Host = SmtpMail 'Asignamos el servidor
                        smc.Port = 587 'Asignamos el puerto 587
                        smc.EnableSsl = True 'Activamos el SSL

                        sms.Bcc.Add(Destinatarios)

                        sms.From = New MailAddress(correo_cliente, NomRemitente, System.Text.Encoding.UTF8) 'Asignamos el remitente
                        sms.Subject = Asunto 'Asignamos el asunto
                        sms.SubjectEncoding = System.Text.Encoding.UTF8 'Asignamos el encoding
                        sms.Body = Mensaje
                        sms.BodyEncoding = System.Text.Encoding.UTF8 'Asignamos el encoding
                        sms.Priority = MailPriority.Normal
                        sms.IsBodyHtml = True

                        'adjuntamos el fichero
                        If (IsNothing(listaAdjuntos) = False) Then
                            For Each adjunto As String In listaAdjuntos
                                sms.Attachments.Add(New Attachment(adjunto))
                            Next
                        End If

                        If RutaImagen.Length > 0 Then
                            'incrustar imagen 
                            If (Mensaje.Contains("puntual")) Then
                                ' The id is a new Guid with hyphens removed, 32 hex digits. It
                                ' must equal LinkedRes.ContentId for the inline image to resolve.
                                Dim idImage As String = System.Guid.NewGuid.ToString().Replace("-", "") 'quitamos los guiones del ID para poder buscar la coincidencia
                                ' Every occurrence of "puntual" in the message becomes "cid:" plus
                                ' the id, so the HTML must use "puntual" as the image source. The
                                ' field itself changes, so the saved record holds the replaced
                                ' text and a second send on this instance finds no "puntual".
                                Mensaje = Mensaje.Replace("puntual", Convert.ToString("cid:") & idImage)
                                Dim htmlView As System.Net.Mail.AlternateView = System.Net.Mail.AlternateView.CreateAlternateViewFromString(Mensaje, Nothing, Net.Mime.MediaTypeNames.Text.Html)
                                ' Here RutaImagen is opened as a full path, while EnviarTicket
                                ' treats it as a file name inside the img folder.
                                Dim LinkedRes As LinkedResource = New LinkedResource(RutaImagen, Net.Mime.MediaTypeNames.Image.Gif)
                                LinkedRes.ContentId = idImage
                                ' Base64 keeps the binary image intact within the 7-bit mail
                                ' transport.
                                LinkedRes.TransferEncoding = System.Net.Mime.TransferEncoding.Base64
                                htmlView.LinkedResources.Add(LinkedRes)
                                sms.AlternateViews.Add(htmlView)

                            End If
                        End If

                        smc.Send(sms)
                        objetoWCF.ActualizarCreditos(IDENTIFICADOR, 1)


                        'Tiempo activo
                        'Actualizamos los creditos

                        Dim update As String = "UPDATE_ENVIOS"

                        update = update & "actualizacredito:"
                        Dim respDBLoc As Integer = bd.Update_BD_Local(rDetalle.accion, update, "", False, "", False, "", "", "", -1)

                        GuardarRegistroCorreos(NomRemitente, Destinatarios, Asunto, Mensaje, Estado, nom_promocion) 'Guardamos el correo

                    Catch ex As Exception
                        error_Send = True
                        Estado = 400
                    Finally
                        sms.Attachments.Dispose()
                        sms.Dispose()
                    End Try
                Else
                    error_Send = True
                    Estado = 400
                    MsgBox("Existe Conexión, pero No hay suficientes créditos para enviar esta campaña", vbInformation, "Información")
                End If


                currentchannel = objetoWCF
                currentchannel.Close()

            Catch ex As Exception
            End Try

            ' CInt of a Boolean gives -1 for True and 0 for False.
            Return CInt(error_Send)
        End SyncLock
    End Function

    ''' <summary>
    ''' Sends without checking or charging credits and without saving a record. It does not call
    ''' CargarDatos, so correo_cliente comes from an earlier call on this instance. On a fresh
    ''' instance it is empty, MailAddress throws, and the empty Catch hides the failure.
    ''' </summary>
    Public Sub EnviarAsistencia()
        Dim sms As New MailMessage() 'Creamos el mensaje
        Dim smc As New SmtpClient() 'Creamos el cliente de correo

        Try 'Probamos
            smc.Credentials = New Net.NetworkCredential(NomUsuarioSMTP, ClaveUsuarioSMTP) 'Asignamos las credenciales
            smc.Host = SmtpMail 'Asignamos el servidor
            smc.Port = 587 'Asignamos el puerto 587
            smc.EnableSsl = True 'Activamos el SSL

            sms.Bcc.Add(Destinatarios)

            sms.From = New MailAddress(correo_cliente, NomRemitente, System.Text.Encoding.UTF8) 'Asignamos el remitente
            sms.Subject = Asunto 'Asignamos el asunto
            sms.SubjectEncoding = System.Text.Encoding.UTF8 'Asignamos el encoding
            sms.Body = Mensaje
            sms.BodyEncoding = System.Text.Encoding.UTF8 'Asignamos el encoding
            sms.Priority = MailPriority.Normal
            sms.IsBodyHtml = True

            'adjuntamos el fichero
            If (IsNothing(listaAdjuntos) = False) Then
                For Each adjunto As String In listaAdjuntos
                    sms.Attachments.Add(New Attachment(adjunto))
                Next
            End If
            smc.Send(sms)

        Catch
        Finally
            sms.Attachments.Dispose()
            sms.Dispose()
        End Try

    End Sub

    'Enviamos el correo de promoción con las credenciales SMTP
    Public Function EnviarSendGridPromo() As Integer 'Enviamos el correo
        SyncLock bloqueoEnvio
            Dim error_Send As Boolean = True 'Rellenamos el error
            Try 'Probamos
                Dim sms As MailMessage 'Mensaje
                Dim smc As SmtpClient 'Cliente de correo
                CargarDatos() 'Cargamos los datos

                'Envio de correo
                '----------------------------------------------------

                Dim sbind As New ServiceModel.BasicHttpBinding
                Dim epa As New ServiceModel.EndpointAddress(Global.EnvioCarta.My.Settings.ServicioCreditosCorreo)
                Dim cf As ServiceModel.ChannelFactory(Of IService1)
                Dim objetoWCF As ServicioCorreosWCF.IService1
                Dim currentchannel As IClientChannel

                cf = New ServiceModel.ChannelFactory(Of IService1)(sbind, epa)
                objetoWCF = cf.CreateChannel()

                If objetoWCF.EstaActivo Then

                    CreditosDisponibles = objetoWCF.CorreosDisponibles(IDENTIFICADOR)
                    Dim resp As String = "CorreosDisponibles:" & CreditosDisponibles & sepRegistrosUpdinsert
                    bd.Update_BD_Local(rDetalle.accion, resp, "", False, "", False, "", "", "", -1)
                End If
                sms = New MailMessage() 'Creamos el mensaje
                smc = New SmtpClient() 'Creamos el cliente de correo
                Estado = 202

                If CreditosDisponibles > 0 Then
                    Try
                        smc.Credentials = New Net.NetworkCredential(NomUsuarioSMTP, ClaveUsuarioSMTP) 'Asignamos las credenciales
                        smc.Host = SmtpMail 'Asignamos el servidor
                        smc.Port = 587 'Asignamos el puerto 587
                        smc.EnableSsl = True 'Activamos el SSL

                        sms.Bcc.Add(Destinatarios)
                        sms.From = New MailAddress(correo_cliente, NomRemitente, System.Text.Encoding.UTF8) 'Asignamos el remitente
                        sms.Subject = Asunto 'Asignamos el asunto
                        sms.SubjectEncoding = System.Text.Encoding.UTF8 'Asignamos el encoding
                        sms.Body = Mensaje
                        sms.BodyEncoding = System.Text.Encoding.UTF8 'Asignamos el encoding
                        sms.Priority = MailPriority.Normal
                        sms.IsBodyHtml = True

                        'adjuntamos el fichero
                        If (IsNothing(listaAdjuntos) = False) Then
                            For Each adjunto As String In listaAdjuntos
                                sms.Attachments.Add(New Attachment(adjunto))
                            Next
                        End If

                        If RutaImagen.Length > 0 Then
                            'incrustar imagen 
                            If (Mensaje.Contains("puntual")) Then
                                Dim idImage As String = System.Guid.NewGuid.ToString().Replace("-", "") 'quitamos los guiones del ID para poder buscar la coincidencia
                                Mensaje = Mensaje.Replace("puntual", Convert.ToString("cid:") & idImage)
                                Dim htmlView As System.Net.Mail.AlternateView = System.Net.Mail.AlternateView.CreateAlternateViewFromString(Mensaje, Nothing, Net.Mime.MediaTypeNames.Text.Html)
                                Dim LinkedRes As LinkedResource = New LinkedResource(RutaImagen, Net.Mime.MediaTypeNames.Image.Gif)
                                LinkedRes.ContentId = idImage
                                LinkedRes.TransferEncoding = System.Net.Mime.TransferEncoding.Base64
                                htmlView.LinkedResources.Add(LinkedRes)
                                sms.AlternateViews.Add(htmlView)

                            End If
                        End If

                        smc.Send(sms)
                    Catch ex As Exception
                        error_Send = True
                        Estado = 400
                    Finally
                        sms.Attachments.Dispose()
                        sms.Dispose()
                    End Try
                Else
                    error_Send = True
                    Estado = 400
                    Dim resp As MsgBoxResult = MsgBox("Existe Conexión, pero No hay suficientes créditos para enviar esta campaña", vbInformation, "Información")
                End If


                currentchannel = objetoWCF
                currentchannel.Close()

            Catch ex As Exception
            End Try

            Return CInt(error_Send)

        End SyncLock
    End Function

    Public Sub GuardarRegistroCorreos(remitente As String, destinatario As String, asunto As String, mensaje As String, estado As Integer, Optional tipo As String = "Puntual", Optional cliente As Long = -1)

        Dim contador As Integer = ObtenerIdentificadorRemitentesCorreos() 'obtenemos el identificador
        Dim mensajeMostrar As String = LimpiarHtml(mensaje)
        mensajeMostrar = mensajeMostrar.Replace("Ã‚Â ", " ") 'quitamos los caracteres raros
        'comprobamos que el mensaje no sea mayor que 50
        If (mensajeMostrar.Length > 50) Then
            mensajeMostrar = mensajeMostrar.Substring(0, 49)
        End If

        Dim valores As String = ""
        valores = rRemitente.contador & ":" & contador & sepRegistrosUpdinsert
        valores &= rRemitente.remitente & ":" & remitente & sepRegistrosUpdinsert
        valores &= rRemitente.destinatario & ":" & destinatario & sepRegistrosUpdinsert
        valores &= rRemitente.asunto & ":" & asunto & sepRegistrosUpdinsert
        valores &= rRemitente.mensaje & ":" & mensajeMostrar & sepRegistrosUpdinsert
        ' Date and time are formatted with the current culture's short patterns.
        valores &= rRemitente.fecha & ":" & DateTime.Now.ToShortDateString & sepRegistrosUpdinsert
        valores &= rRemitente.hora & ":" & DateTime.Now.ToShortTimeString & sepRegistrosUpdinsert
        ' The stored status is the Estado field set by the sending method, 202 after a send.
        valores &= rRemitente.estado & ":" & Me.Estado & sepRegistrosUpdinsert
        valores &= rRemitente.cliente & ":" & cliente & sepRegistrosUpdinsert
        valores &= rRemitente.tipo & ":" & tipo & sepRegistrosUpdinsert

        ' The counter from ObtenerIdentificadorRemitentesCorreos is read just before this insert.
        bd.Insert_BD_Local("REGISTRO_CORREOS", valores, "", False, "")

    End Sub

    Public Function LimpiarHtml(html As String) As String
        Try
            ' The non-greedy pattern removes each tag separately, so "<p>Hola</p>" becomes "Hola".
            ' Because "." does not match a newline, a tag broken across lines is kept. Entities
            ' are left as they are.
            Return Regex.Replace(html, "<.*?>", "")
        Catch ex As Exception
            ' A null input makes Regex.Replace throw, so the result is an empty string.
            Return String.Empty
        End Try
    End Function

    Private Function ObtenerIdentificadorRemitentesCorreos() As Integer 'Devuelve el identificador de los remitentes

        ' The next counter is the last stored value plus 1, so 41 gives 42. No row, a null value
        ' or a result of 0 all give 1.
        Dim contador As Integer = 1 'Inicializamos el contador
        Dim sql As String = "SQL_IDENTIFICADOR_REMITENTES_CORREOS" 'Consulta del identificador
        Dim dtRemitentes As DataTableReader = bd.ConsultaBD_DataTableReader(sql) 'Ejecutamos la consulta
        If dtRemitentes.Read Then 'Si hay datos
            If Not IsDBNull(dtRemitentes.Item(rRemitente.contador)) Then
                ' Integer.Parse throws FormatException if the stored value is not numeric.
                contador = IIf(IsDBNull(dtRemitentes.Item(rRemitente.contador)), 1, Integer.Parse(dtRemitentes.Item(rRemitente.contador).ToString) + 1) 'Si es nulo vale 1, sino le sumamos 1 al contador
            End If
        Else
            contador = 1
        End If
        If (contador = 0) Then
            contador = 1
        End If
        dtRemitentes.Close()
        Return contador
    End Function

    Private Sub RellenarDatosTextoContactoEmpresa() 'Rellenamos los datos del texto de contacto de la empresa
        Dim dtTextoContacto As DataTableReader = bd.ConsultaBD_DataTableReader("SQL_TEXTO_CONTACTO_EMPRESA") 'Ejecutamos la consulta
        If dtTextoContacto.Read Then 'Si hay datos
            NombreMostrado = IIf(IsDBNull(dtTextoContacto.Item(rProveedor.nombre_contacto)), "", dtTextoContacto.Item(rProveedor.nombre_contacto)) 'Asignamos el nombre mostrado
            EnlaceWeb = IIf(IsDBNull(dtTextoContacto.Item(rProveedor.enlace)), "", dtTextoContacto.Item(rProveedor.enlace)) 'Asignamos el enlace
            TextoContacto = IIf(IsDBNull(dtTextoContacto.Item(rProveedor.texto2)), "", dtTextoContacto.Item(rProveedor.texto2)) 'Asignamos el texto2
            TextoAgradecimiento = IIf(IsDBNull(dtTextoContacto.Item(rProveedor.texto_agradecimiento)), "", dtTextoContacto.Item(rProveedor.texto_agradecimiento)) 'Asignamos el texto de agradecimiento
            TxtContacto = IIf(IsDBNull(dtTextoContacto.Item(rProveedor.texto)), "", dtTextoContacto.Item(rProveedor.texto)) 'Asignamos el texto
            CabeceraContacto = IIf(IsDBNull(dtTextoContacto.Item(rProveedor.cabecera)), "", dtTextoContacto.Item(rProveedor.cabecera)) 'Asignamos la cabecera
            NomTxtContacto = IIf(IsDBNull(dtTextoContacto.Item(rProveedor.nombre_texto)), "", dtTextoContacto.Item(rProveedor.nombre_texto)) 'Asignamos el nombre del texto
            TituloRemitente = IIf(IsDBNull(dtTextoContacto.Item(rProveedor.titulo_remitente)), "", dtTextoContacto.Item(rProveedor.titulo_remitente)) 'Asignamos el titulo
            CorreoRemitente = IIf(IsDBNull(dtTextoContacto.Item(rProveedor.correo_remitente)), "", dtTextoContacto.Item(rProveedor.correo_remitente)) 'Asignamos el correo

        End If
        dtTextoContacto.Close() 'Cerramos el datatable
    End Sub
    ''' <summary>
    ''' Reads the local disponible column. The send methods decide on the remote CorreosDisponibles,
    ''' not on this value.
    ''' </summary>
    Function CorreosDisponibles() As Integer 'Devuelve los correos disponibles
        Dim Disp As Integer = 0 'Inicializamos el contador
        Dim dtConsulta As DataTableReader = bd.ConsultaBD_DataTableReader("SQL_DATOS_EMPRESA") 'Ejecutamos la consulta
        If dtConsulta.Read Then 'Si hay datos
            Disp = IIf(IsDBNull(dtConsulta.Item(rCliente.disponible)), 0, dtConsulta.Item(rCliente.disponible)) 'Si es nulo vale 0, sino le asignamos el valor
        End If
        dtConsulta.Close() 'Cerramos el datatable
        Return Disp 'Devolvemos los correos disponibles
    End Function
    Function ObtenerIdentificadorCorreos() As String 'Devuelve el identificador de los correos
        Dim identificador As String = "" 'Inicializamos el identificador
        Dim dtConsulta As DataTableReader = bd.ConsultaBD_DataTableReader("SQL_DATOS_EMPRESA") 'Ejecutamos la consulta
        If dtConsulta.Read Then 'Si hay datos
            ' A null id gives "0" here, while CargarDatos uses "" for the same case.
            identificador = IIf(IsDBNull(dtConsulta.Item(rCliente.id)), 0, dtConsulta.Item(rCliente.id)) 'Si es nulo vale 0, sino le asignamos el valor
        End If
        dtConsulta.Close() 'Cerramos el datatable
        Return identificador 'Devolvemos el identificador
    End Function

End Class
End Namespace

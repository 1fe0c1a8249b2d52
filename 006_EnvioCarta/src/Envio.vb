' Sends one HTML email with file attachments through an SMTP server. The constructor only stores
' the sender name, credentials, server, subject, body, recipient string and attachment paths.
' Enviar then builds the message and client from those values, sends the message, and returns
' whether the send worked. Any exception shows a message box and makes the result False, and the
' message and its attachments are disposed in every case.
Imports System.Net.Mail
Public Class Envio

    Private timerEnviar As System.Threading.Timer
    Private usu As String
    Private pw As String
    Private servidorSmtp As String
    Private listaDirArchivos As List(Of String)
    Private mensaje As String
    Private asunto As String
    Private destinatario As String
    Private nombreRemitente As String

    ''' <summary>
    ''' Nothing is validated here, so a bad address, server or path only fails later inside Enviar's
    ''' Try block.
    ''' </summary>
    Public Sub New(nomRemitente As String, usuario As String, password As String, servidor As String, asunto As String, mensaje As String, destinatarios As String, listaAdjuntos As List(Of String))
        usu = usuario
        pw = password
        Me.servidorSmtp = servidor
        ' The caller's list reference is kept, not copied, so changes made to it before Enviar
        ' runs are what get attached.
        Me.listaDirArchivos = listaAdjuntos
        Me.mensaje = mensaje
        Me.asunto = asunto
        Me.destinatario = destinatarios
        Me.nombreRemitente = nomRemitente
    End Sub


    Public Function Enviar() As Boolean
        Dim resultado As Boolean = True
        Dim mail As New System.Net.Mail.MailMessage
        Dim server As New System.Net.Mail.SmtpClient
        Try
            ''''''''''''''''''''''
            ' ESTABLEZCO EL PUERTO
            ''''''''''''''''''''''
            server.Credentials = New System.Net.NetworkCredential(usu, pw)
            server.Host = Me.servidorSmtp
            ' The port is fixed and only the host comes from the constructor; with EnableSsl the
            ' client upgrades this connection to TLS.
            server.Port = 587
            server.EnableSsl = True

            ''''''''''''''''''''''
            ' INTRO EL DEST Y REM
            ''''''''''''''''''''''
            mail.Bcc.Add(Me.destinatario)
            ''''''''''''''''''''''''''''''''''''
            ' COMPLETO DATOS DEL MENSAJE A ENVIAR
            ''''''''''''''''''''''''''''''''''''
            mail.From = New System.Net.Mail.MailAddress(usu, Me.nombreRemitente, System.Text.Encoding.UTF8)
            mail.Subject = Me.asunto
            mail.SubjectEncoding = System.Text.Encoding.UTF8
            mail.Body = Me.mensaje
            mail.BodyEncoding = System.Text.Encoding.UTF8
            mail.Priority = System.Net.Mail.MailPriority.Normal
            mail.IsBodyHtml = True
            ''''''''''''''''''''''''''''''''
            ' AÑADO LOS ARCHIVOS ADJUNTOS
            ''''''''''''''''''''''''''''''''
            For Each arch As String In listaDirArchivos
                ' An unreadable path throws here and is caught below, so nothing is sent.
                mail.Attachments.Add(New System.Net.Mail.Attachment(arch))
            Next
            ''''''''''''''''''''''''''''''''''''
            ' ENVÍO EL MENSAJE
            ''''''''''''''''''''''''''''''''''''
            server.Send(mail)

        Catch ex As Exception
            ' The exception details are dropped; the user sees only the resource text.
            MsgBox(My.Resources.Cadenas.ErrorEnviando, MsgBoxStyle.Information, My.Resources.Cadenas.Caption)
            resultado = False
        Finally
            ' Disposing the collection releases each attachment's open file before the message
            ' itself is disposed.
            mail.Attachments.Dispose()
            mail.Dispose()
        End Try
        Return resultado
    End Function

End Class

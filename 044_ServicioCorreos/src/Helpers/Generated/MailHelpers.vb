' Carries every piece of one outgoing email as strings: licence, client token, sender and
' recipient, subject, plain and HTML bodies, and optional Base64 PDF and image attachments.
Imports ServicioCorreos
Namespace Global.Helpers.Generated
Friend Module MailHelpers
    ''' <summary>
    ''' Properties are auto-implemented and unset, so any field a caller skips stays Nothing.
    ''' </summary>
    Public Class EmailMessageData
        Public Property licencia As String
        Public Property tokenCliente As String
        Public Property remitente As String
        Public Property nombreRemitente As String
        Public Property destinatario As String
        Public Property asunto As String

        Public Property cuerpo As String

        Public Property cuerpoHtml As String

        Public Property nombrePdf As String
        Public Property pdfBase64 As String

        Public Property imagenBase64 As String
        Public Property nombreImagen As String

        Public Property tipoImagen As String

        Public Property contentIdImagen As String

    End Class
End Module
End Namespace

Imports System.Net
Imports System.Text

''' <summary>
''' Cliente de la pasarela de SMS: cada llamada hace un POST de formulario (operacion y sus datos) a la dirección del
''' ajuste PasarelaSms (appSettings; http://localhost:25556/ por omisión, esta máquina) y devuelve el texto de la
''' respuesta en el parámetro ByRef. Devuelve False si la pasarela no contesta.
''' </summary>
Friend NotInheritable Class MessageSender

    Friend Shared ReadOnly Property Direccion As String
        Get
            Return If(Global.System.Configuration.ConfigurationManager.AppSettings("PasarelaSms"), "http://localhost:25556/")
        End Get
    End Property

    Private Shared Function Llamar(ByVal operacion As String, ByRef respuesta As String, ParamArray datos() As String) As Boolean
        Dim cuerpo As New StringBuilder("operacion=" & Uri.EscapeDataString(operacion))
        For i As Integer = 0 To datos.Length - 1
            cuerpo.Append("&p" & i & "=" & Uri.EscapeDataString(If(datos(i), "")))
        Next
        Try
            Using cliente As New WebClient With {.Encoding = Encoding.UTF8}
                cliente.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                respuesta = cliente.UploadString(Direccion, cuerpo.ToString())
            End Using
            Return True
        Catch ex As WebException
            respuesta = ""
            Return False
        End Try
    End Function

    ''' <summary>Alta del remitente: la respuesta es "estado{|||}datos".</summary>
    Friend Shared Function ValidarEmail(ByVal clave As String, ByVal secreto As String, ByVal recarga As String, ByVal envio As String, ByVal email As String, ByRef info As String) As Boolean
        Return Llamar("ValidarEmail", info, clave, secreto, recarga, envio, email)
    End Function

    Friend Shared Function ActivarCanal(ByVal clave As String, ByVal secreto As String, ByVal recarga As String, ByVal estado As String, ByRef info As String) As Boolean
        Return Llamar("ActivarCanal", info, clave, secreto, recarga, estado)
    End Function

    Friend Shared Function QueryStatus(ByVal historico As String, ByVal envio As String, ByRef respuesta As String) As Boolean
        Return Llamar("QueryStatus", respuesta, historico, envio)
    End Function

    ''' <summary>Envío de un SMS: la respuesta es "código|texto".</summary>
    Friend Shared Function enviarPostRemoto(ByVal historico As String, ByVal envio As String, ByVal mensaje As String, ByVal telefono As String, ByVal remitente As String, ByVal dato1 As String, ByVal dato2 As String, ByVal dato3 As String, ByVal dato4 As String, ByRef resultado As String) As Boolean
        Return Llamar("enviarPostRemoto", resultado, historico, envio, mensaje, telefono, remitente, dato1, dato2, dato3, dato4)
    End Function

    ''' <summary>Envío de un recordatorio de cita: la respuesta es "estado-texto".</summary>
    Friend Shared Function Envio_Vitex(ByVal historico As String, ByVal envio As String, ByVal mensaje As String, ByVal telefono As String, ByVal remitente As String, ByVal dato1 As String, ByVal dato2 As String, ByVal dato3 As String, ByVal dato4 As String, ByRef idSMS As String) As Boolean
        Return Llamar("Envio_Vitex", idSMS, historico, envio, mensaje, telefono, remitente, dato1, dato2, dato3, dato4)
    End Function
End Class

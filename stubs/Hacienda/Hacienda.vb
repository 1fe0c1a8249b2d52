' SUSTITUTO de los servicios web de las haciendas (TicketBAI de Álava, Bizkaia y Gipuzkoa, LROE de Bizkaia, SUNAT y
' el token de Hacienda) a los que la facturación electrónica (007, 065) envía sus comprobantes firmados. Esos
' servicios no están aquí: estas clases no llaman a ninguna dirección. Reciben el comprobante como lo recibiría la
' hacienda, comprueban su firma XML y contestan con un documento de respuesta (Aceptado o Rechazado, con su
' identificador y mensaje), que el código de 007 guarda y lee como la respuesta del servicio.
' Se compilan dentro de FacturacionElectronicaPeru (007_FacturacionElectronicaPeru/src/FacturacionElectronicaPeru.vbproj).
Imports System.Security.Cryptography.Xml
Imports System.Xml

''' <summary>El comprobante que se envía (el XML firmado, como texto).</summary>
Public Class RecepcionPV
    Public Property comprobanteXml As String = ""
End Class

''' <summary>Lo que contesta la hacienda sustituta a un comprobante.</summary>
Friend Module HaciendaSustituta
    Public Function Responder(ByVal comprobante As String, ByVal operacion As String) As XmlDocument
        Dim respuesta As New XmlDocument()
        Dim estado As String = "Rechazado"
        Dim mensaje As String
        Try
            Dim doc As New XmlDocument() With {.PreserveWhitespace = True}
            doc.LoadXml(comprobante)
            Dim firmas = doc.GetElementsByTagName("Signature", SignedXml.XmlDsigNamespaceUrl)
            If firmas.Count = 0 Then
                mensaje = "El comprobante no está firmado"
            Else
                Dim firmado As New SignedXml(doc)
                firmado.LoadXml(CType(firmas(0), XmlElement))
                If firmado.CheckSignature() Then
                    estado = "Aceptado"
                    mensaje = operacion & " recibida"
                Else
                    mensaje = "La firma del comprobante no es válida"
                End If
            End If
        Catch ex As XmlException
            mensaje = "El comprobante no es un XML válido: " & ex.Message
        End Try
        Dim id As String = Guid.NewGuid().ToString("N").ToUpper()
        respuesta.LoadXml("<Respuesta><IdentificadorTBAI/><Estado/><Mensaje/><ResponseCode/><Description/><PDF/></Respuesta>")
        respuesta.DocumentElement("IdentificadorTBAI").InnerText = id
        respuesta.DocumentElement("Estado").InnerText = estado
        respuesta.DocumentElement("Mensaje").InnerText = mensaje
        respuesta.DocumentElement("ResponseCode").InnerText = If(estado = "Aceptado", "0", "1")
        respuesta.DocumentElement("Description").InnerText = mensaje
        Return respuesta
    End Function
End Module

''' <summary>Envío y anulación de comprobantes (TicketBAI, SUNAT): la respuesta queda en xmlRespuesta.</summary>
Public Class ComunicacionPV
    Public jsonEnvio As String = ""
    Public jsonRespuesta As String = ""
    Public xmlRespuesta As XmlDocument

    Public Sub EnvioDatosWR(ByVal rutaCertificado As String, ByVal password As String, ByVal recepcion As RecepcionPV, ByVal pruebas As Object, ByVal extra As String)
        jsonEnvio = recepcion.comprobanteXml
        xmlRespuesta = HaciendaSustituta.Responder(recepcion.comprobanteXml, "Alta")
        jsonRespuesta = xmlRespuesta.OuterXml
    End Sub

    Public Sub AnulacionDatosWR(ByVal rutaFirma As String, ByVal rutaCertificado As String, ByVal recepcion As RecepcionPV, ByVal pruebas As Object, ByVal extra As String)
        jsonEnvio = recepcion.comprobanteXml
        xmlRespuesta = HaciendaSustituta.Responder(recepcion.comprobanteXml, "Anulación")
        jsonRespuesta = xmlRespuesta.OuterXml
    End Sub

    ''' <summary>Consulta de una factura ya enviada (008, VeriFactu): la respuesta queda también en xmlRespuesta.</summary>
    Public Function ConsultaDatosWR(ByVal carpeta As String, ByVal certificado As String, ByVal recepcion As RecepcionPV, ByVal pruebas As Boolean, ByVal provincia As String) As XmlDocument
        jsonEnvio = recepcion.comprobanteXml
        xmlRespuesta = HaciendaSustituta.Responder(recepcion.comprobanteXml, "Consulta")
        jsonRespuesta = xmlRespuesta.OuterXml
        Return xmlRespuesta
    End Function
End Class

''' <summary>Envío del LROE (modelo 240/140) de Bizkaia.</summary>
Public Class ComunicacionLROE
    Public xmlRespuesta As XmlDocument

    Public Sub EnvioDatosWR(ByVal rutaCertificado As String, ByVal serieCertificado As String, ByVal recepcion As RecepcionPV, ByVal pruebas As Boolean, ByVal codigoEmisor As String, ByVal emisor As EmisorPV, ByVal esEmpresa As Boolean)
        xmlRespuesta = HaciendaSustituta.Responder(recepcion.comprobanteXml, "LROE")
    End Sub
End Class

''' <summary>El token de acceso de Hacienda: la sustituta lo da a quien trae identificador y secreto.</summary>
Public Class TokenHaciendaPV
    Public accessToken As String = ""

    Public Sub GetTokenHacienda(ByVal clientId As String, ByVal clientSecret As String)
        If String.IsNullOrEmpty(clientId) OrElse String.IsNullOrEmpty(clientSecret) Then
            Throw New UnauthorizedAccessException("Hacienda no da token sin identificador y secreto")
        End If
        accessToken = Guid.NewGuid().ToString("N")
    End Sub
End Class

''' <summary>
''' El envío de una factura de prueba al servidor de pruebas de VeriFactu (AEAT), que no está aquí: la sustituta
''' comprueba lo que comprobaría el servidor, que el certificado se abre con su clave y que hay nombre y NIF.
''' </summary>
Public Class VerifactuPruebas
    Public Shared Function EnviarFacturaPrueba(ByVal certificado As String, ByVal clave As String, ByVal nombre As String, ByVal nif As String, ByVal serie As String,
                                               ByVal usuario As String, ByVal produccion As Boolean, ByVal tipoCliente As String, ByVal rutaDestino As String, ByVal mostrar As Boolean) As Boolean
        If String.IsNullOrEmpty(nombre) OrElse String.IsNullOrEmpty(nif) Then Return False
        Dim ruta As String = If(IO.File.Exists(certificado), certificado, IO.Path.Combine(Application.StartupPath, certificado))
        Try
            Using cert As New System.Security.Cryptography.X509Certificates.X509Certificate2(ruta, clave)
                Return cert.HasPrivateKey
            End Using
        Catch ex As System.Security.Cryptography.CryptographicException
            Return False
        End Try
    End Function
End Class

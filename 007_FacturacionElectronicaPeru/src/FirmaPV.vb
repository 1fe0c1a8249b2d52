Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Xml

''' <summary>
''' Firma un comprobante XML con el certificado del emisor (firma XML envuelta, RSA-SHA256, con el certificado en
''' KeyInfo). El paquete de firma XAdES que usaba no está en NuGet: se firma con System.Security.Cryptography.Xml.
''' Lee el fichero dado (o el mismo con .xml) y deja el firmado junto a él con EXTENSION_FICHERO_SIGNATURE.
''' </summary>
Public Class FirmaPV
    Public Sub FirmaXML_Xades(ByVal rutaXml As String, ByVal rutaCertificado As String, ByVal conSello As Boolean, ByVal password As String, ByVal extra As String)
        Dim origen As String = If(IO.File.Exists(rutaXml), rutaXml, rutaXml & ConstantesModulos.EXTENSION_FICHERO_XML)
        Dim doc As New XmlDocument() With {.PreserveWhitespace = True}
        doc.Load(origen)
        Dim certificado As New X509Certificate2(rutaCertificado, password, X509KeyStorageFlags.Exportable)
        Dim firmado As New SignedXml(doc) With {.SigningKey = certificado.GetRSAPrivateKey()}
        firmado.SignedInfo.SignatureMethod = "http://www.w3.org/2001/04/xmldsig-more#rsa-sha256"
        Dim referencia As New Reference("") With {.DigestMethod = "http://www.w3.org/2001/04/xmlenc#sha256"}
        referencia.AddTransform(New XmlDsigEnvelopedSignatureTransform())
        firmado.AddReference(referencia)
        Dim datosClave As New KeyInfo()
        datosClave.AddClause(New KeyInfoX509Data(certificado))
        firmado.KeyInfo = datosClave
        firmado.ComputeSignature()
        doc.DocumentElement.AppendChild(doc.ImportNode(firmado.GetXml(), True))
        doc.Save(rutaXml & ConstantesModulos.EXTENSION_FICHERO_SIGNATURE)
    End Sub
End Class

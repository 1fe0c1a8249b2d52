' Iniciar starts one background thread that accepts connections and gives each client its own
' thread. Each connection keeps its own sender, recipients and TLS state. Detener stops the
' listener, which ends the accepting loop through the exception it catches.
Imports System.Net.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text

''' <summary>
''' Sustituto local de un servidor de correo SMTP: escucha en 127.0.0.1 (puerto 587 por omisión, el que usan EnviarCorreo
''' y Envio), ofrece STARTTLS con un certificado propio (uno por proceso), no pide usuario, no reenvía nada y guarda cada
''' mensaje recibido en un fichero .eml de su carpeta: el remitente y los destinatarios del sobre (X-Sobre-De, X-Sobre-Para)
''' y después el mensaje tal como llega.
''' </summary>
Public Class ServidorSmtp
    Private ReadOnly escucha As TcpListener
    Private Shared ReadOnly certificado As New Lazy(Of X509Certificate2)(AddressOf CrearCertificado)
    Public ReadOnly Property Carpeta As String

    Public Sub New(carpeta As String, Optional puerto As Integer = 587)
        Me.Carpeta = carpeta
        Directory.CreateDirectory(carpeta)
        escucha = New TcpListener(IPAddress.Loopback, puerto)
        escucha.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
    End Sub

    Public Sub Iniciar()
        escucha.Start()
        Dim hilo As New Threading.Thread(AddressOf Aceptar) With {.IsBackground = True}
        hilo.Start()
    End Sub

    Public Sub Detener()
        escucha.Stop()
    End Sub

    ''' <summary>Los mensajes guardados, en el orden en que llegaron.</summary>
    Public Function Recibidos() As String()
        Return Directory.GetFiles(Carpeta, "*.eml").OrderBy(Function(f) f).ToArray()
    End Function

    Private Sub Aceptar()
        Try
            Do
                Dim cliente As TcpClient = escucha.AcceptTcpClient()
                Dim hilo As New Threading.Thread(Sub() Atender(cliente)) With {.IsBackground = True}
                hilo.Start()
            Loop
        Catch ex As SocketException
            ' Detener cierra la escucha.
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Atender(cliente As TcpClient)
        Using cliente
            Dim flujo As Stream = cliente.GetStream()
            Dim lector As New StreamReader(flujo, Encoding.UTF8)
            Dim cifrado As Boolean = False
            Dim remitente As String = ""
            Dim destinatarios As New List(Of String)
            Try
                Escribir(flujo, "220 localhost ServidorCorreo")
                Do
                    Dim linea As String = lector.ReadLine()
                    If linea Is Nothing Then Exit Do
                    Dim orden As String = linea.ToUpperInvariant()
                    If orden.StartsWith("EHLO") Then
                        Escribir(flujo, If(cifrado, "250 localhost", "250-localhost" & vbCrLf & "250 STARTTLS"))
                    ElseIf orden = "STARTTLS" Then
                        Escribir(flujo, "220 Listo para TLS")
                        Dim seguro As New SslStream(flujo, False)
                        ' The certificate is self-signed, so a client that validates server
                        ' certificates refuses it unless it is told to accept it.
                        seguro.AuthenticateAsServer(certificado.Value, False, Security.Authentication.SslProtocols.Tls Or Security.Authentication.SslProtocols.Tls11 Or Security.Authentication.SslProtocols.Tls12, False)
                        flujo = seguro
                        lector = New StreamReader(flujo, Encoding.UTF8)
                        cifrado = True
                    ElseIf orden.StartsWith("MAIL FROM:") Then
                        remitente = linea.Substring(10).Trim()
                        destinatarios.Clear()
                        Escribir(flujo, "250 OK")
                    ElseIf orden.StartsWith("RCPT TO:") Then
                        destinatarios.Add(linea.Substring(8).Trim())
                        Escribir(flujo, "250 OK")
                    ElseIf orden = "DATA" Then
                        ' DATA is accepted even without MAIL FROM or RCPT TO and saves an empty
                        ' envelope, where a standard SMTP server answers 503 to that order of
                        ' commands.
                        Escribir(flujo, "354 Termine con <CRLF>.<CRLF>")
                        Dim mensaje As New StringBuilder()
                        mensaje.Append("X-Sobre-De: ").Append(remitente).Append(vbCrLf)
                        mensaje.Append("X-Sobre-Para: ").Append(String.Join(", ", destinatarios)).Append(vbCrLf)
                        Do
                            Dim dato As String = lector.ReadLine()
                            If dato Is Nothing OrElse dato = "." Then Exit Do
                            mensaje.Append(If(dato.StartsWith(".."), dato.Substring(1), dato)).Append(vbCrLf)
                        Loop
                        File.WriteAllText(Path.Combine(Carpeta, Date.Now.ToString("yyyyMMddHHmmssfffffff") & "-" & Guid.NewGuid().ToString("N") & ".eml"), mensaje.ToString())
                        Escribir(flujo, "250 OK guardado")
                    ElseIf orden = "QUIT" Then
                        Escribir(flujo, "221 Adiós")
                        Exit Do
                    Else
                        ' HELO, RSET, NOOP...
                        Escribir(flujo, "250 OK")
                    End If
                Loop
            Catch ex As IOException
                ' El cliente cortó la conexión.
            End Try
        End Using
    End Sub

    Private Shared Sub Escribir(flujo As Stream, texto As String)
        Dim datos As Byte() = Encoding.UTF8.GetBytes(texto & vbCrLf)
        flujo.Write(datos, 0, datos.Length)
        flujo.Flush()
    End Sub

    ''' <summary>Un certificado propio para "localhost", con su clave, hecho con Mono.Security.</summary>
    Private Shared Function CrearCertificado() As X509Certificate2
        Dim clave As New RSACryptoServiceProvider(2048)
        Dim constructor As New Mono.Security.X509.X509CertificateBuilder(3)
        constructor.SerialNumber = Guid.NewGuid().ToByteArray()
        constructor.IssuerName = "CN=localhost"
        constructor.SubjectName = "CN=localhost"
        constructor.NotBefore = Date.Now.AddDays(-1)
        constructor.NotAfter = Date.Now.AddYears(1)
        constructor.SubjectPublicKey = clave
        Dim paquete As New Mono.Security.X509.PKCS12() With {.Password = "localhost"}
        paquete.AddCertificate(New Mono.Security.X509.X509Certificate(constructor.Sign(clave)))
        paquete.AddPkcs8ShroudedKeyBag(clave)
        Return New X509Certificate2(paquete.GetBytes(), "localhost")
    End Function
End Class

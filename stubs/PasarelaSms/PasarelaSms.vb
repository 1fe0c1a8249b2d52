''' <summary>
''' Sustituto de la pasarela de SMS (un servidor de fuera) a la que llama MessageSender de 047_SMS. Escucha en esta
''' máquina (http://localhost:25556/ por omisión, el ajuste PasarelaSms de 047), no envía nada y guarda cada petición
''' recibida (operacion=...&amp;p0=...) como un fichero de texto en su carpeta. El servicio es de pago y aquí no está
''' pagado: no da altas ni activa el canal ("KO{|||}..."), no tiene créditos (estado "KO|0|0") y cada envío contesta
''' que se han agotado los mensajes ("5|..." al envío individual, "0-NO_CREDITS" al de las citas).
''' </summary>
Public Class PasarelaSms
    Private ReadOnly escucha As New HttpListener
    Public ReadOnly Property Carpeta As String

    Public Sub New(carpeta As String, Optional direccion As String = "http://localhost:25556/")
        Me.Carpeta = carpeta
        Directory.CreateDirectory(carpeta)
        escucha.Prefixes.Add(direccion)
    End Sub

    Public Sub Iniciar()
        escucha.Start()
        Dim hilo As New Threading.Thread(AddressOf Atender) With {.IsBackground = True}
        hilo.Start()
    End Sub

    Public Sub Detener()
        escucha.Close()
    End Sub

    ''' <summary>Las peticiones guardadas, en el orden en que llegaron.</summary>
    Public Function Recibidos() As String()
        Return Directory.GetFiles(Carpeta, "*.txt").OrderBy(Function(f) f).Select(Function(f) File.ReadAllText(f)).ToArray()
    End Function

    Private Sub Atender()
        Do While escucha.IsListening
            Dim contexto As HttpListenerContext
            Try
                contexto = escucha.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Dim cuerpo As String
            Using lector As New StreamReader(contexto.Request.InputStream, Text.Encoding.UTF8)
                cuerpo = lector.ReadToEnd()
            End Using
            File.WriteAllText(Path.Combine(Carpeta, Date.Now.ToString("yyyyMMddHHmmssfffffff") & ".txt"), cuerpo)
            Dim bytes = Encoding(Respuesta(cuerpo))
            contexto.Response.ContentLength64 = bytes.Length
            contexto.Response.OutputStream.Write(bytes, 0, bytes.Length)
            contexto.Response.Close()
        Loop
    End Sub

    Private Shared Function Encoding(texto As String) As Byte()
        Return Text.Encoding.UTF8.GetBytes(texto)
    End Function

    Private Shared Function Respuesta(cuerpo As String) As String
        Dim operacion = Uri.UnescapeDataString(cuerpo.Split("&"c)(0).Replace("operacion=", ""))
        Select Case operacion
            Case "ValidarEmail", "ActivarCanal" : Return "KO{|||}Servicio sin pagar"
            Case "QueryStatus" : Return "KO|0|0"
            Case "enviarPostRemoto" : Return "5|Sin créditos"
            Case "Envio_Vitex" : Return "0-NO_CREDITS"
            Case Else : Return "KO"
        End Select
    End Function
End Class

Module Programa
    Sub Main(argumentos As String())
        Dim carpeta As String = If(argumentos.Length > 1, argumentos(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sms-recibidos"))
        Dim pasarela As New PasarelaSms(carpeta, If(argumentos.Length > 0, argumentos(0), "http://localhost:25556/"))
        pasarela.Iniciar()
        Console.WriteLine("Pasarela de SMS sin pagar; guarda lo recibido en " & carpeta)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module

''' <summary>
''' Arranca los dos sustitutos hasta que se cierre el programa: el servicio de créditos de correo (sin pagar) en la
''' dirección del primer argumento (http://localhost:25555/ por omisión) y el servidor SMTP en el puerto 587, que guarda
''' lo recibido en la carpeta del segundo argumento (correo-recibido junto al programa por omisión).
''' </summary>
Module Programa
    Sub Main(argumentos As String())
        Dim direccion As String = If(argumentos.Length > 0, argumentos(0), "http://localhost:25555/")
        Dim carpeta As String = If(argumentos.Length > 1, argumentos(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "correo-recibido"))
        Dim servicio As ServiceHost = ServicioCreditos.Alojar(direccion)
        Dim correo As New ServidorSmtp(carpeta)
        correo.Iniciar()
        Console.WriteLine("Créditos de correo en " & direccion & "; SMTP en 127.0.0.1:587, guarda en " & carpeta)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module

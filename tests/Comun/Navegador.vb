''' <summary>
''' Para las pruebas: el sistema abre las páginas con xdg-open; uno de prueba, primero en el PATH mientras corre la
''' acción, apunta lo que recibe.
''' </summary>
Public Module Navegador
    ''' <summary>La página que abre la acción (espera hasta 5 s a que llegue a xdg-open).</summary>
    Public Function PaginaAbierta(abrir As Action) As String
        Dim carpeta = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(carpeta)
        Dim abierto = Path.Combine(carpeta, "abierto.txt")
        File.WriteAllText(Path.Combine(carpeta, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & abierto & ".tmp && mv " & abierto & ".tmp " & abierto & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(carpeta, "xdg-open")).WaitForExit()
        Dim rutas = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", carpeta & ":" & rutas)
        Try
            abrir()
            Dim espera = Stopwatch.StartNew()
            While Not File.Exists(abierto) AndAlso espera.ElapsedMilliseconds < 5000
                Threading.Thread.Sleep(50)
            End While
            Return File.ReadAllText(abierto).Trim()
        Finally
            Environment.SetEnvironmentVariable("PATH", rutas)
        End Try
    End Function
End Module

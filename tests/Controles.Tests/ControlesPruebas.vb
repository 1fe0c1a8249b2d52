Public Class ControlesPruebas

    <Fact>
    Public Sub LaLineaSeDibujaEnSuColor()
        Using formulario As New Form
            Dim linea As New LineaHorizontal.LineaHorizontal With {.Size = New Size(100, 1), .BackColor = Color.Transparent}
            formulario.Controls.Add(linea)
            formulario.Show()
            linea.ColorLinea = Color.Red
            Using imagen As New Bitmap(100, 1)
                linea.DrawToBitmap(imagen, New Rectangle(0, 0, 100, 1))
                Assert.Equal(Color.Red.ToArgb(), imagen.GetPixel(50, 0).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ElMarcoSeDibujaConSuFondoYSuBorde()
        Using formulario As New Form
            Dim marco As New MarcoSolvermedia.MarcoSolvermedia With {.Size = New Size(60, 40), .ColorFondo = Color.White, .ColorMarco = Color.Blue}
            formulario.Controls.Add(marco)
            formulario.Show()
            Using imagen As New Bitmap(60, 40)
                marco.DrawToBitmap(imagen, New Rectangle(0, 0, 60, 40))
                Assert.Equal(Color.Blue.ToArgb(), imagen.GetPixel(0, 20).ToArgb())
                Assert.Equal(Color.White.ToArgb(), imagen.GetPixel(30, 20).ToArgb())
            End Using
        End Using
    End Sub

    ' El sistema abre la ayuda con xdg-open: uno de prueba, primero en el PATH, apunta lo que recibe.
    <Fact>
    Public Sub ElBotonDeAyudaAbreSuPagina()
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(carpeta)
        Dim abierto = IO.Path.Combine(carpeta, "abierto.txt")
        IO.File.WriteAllText(IO.Path.Combine(carpeta, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & abierto & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(carpeta, "xdg-open")).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", carpeta & ":" & path)
        Try
            Using formulario As New Form
                Dim boton As New BotonAyuda.BotonAyuda With {.WebAyuda = "https://ayuda.example/zonas"}
                formulario.Controls.Add(boton)
                formulario.Show()
                boton.PerformClick()
                Dim limite = Now.AddSeconds(10)
                Do Until IO.File.Exists(abierto) AndAlso IO.File.ReadAllText(abierto) <> "" OrElse Now > limite
                    Threading.Thread.Sleep(50)
                Loop
                Assert.Equal("https://ayuda.example/zonas", IO.File.ReadAllText(abierto).Trim())
            End Using
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub

    <Fact>
    Public Sub ElBotonDeLocucionDiceSuTextoAUnFichero()
        Dim wav = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".wav")
        Environment.SetEnvironmentVariable("LOCUCION_WAV", wav)
        Try
            Using formulario As New Form
                Dim locucion As New LocucionVoz.LocucionVoz With {.AudiosBotonAyuda = "Empresa seleccionada"}
                formulario.Controls.Add(locucion)
                formulario.Show()
                CType(locucion.Controls(0), Button).PerformClick()
                Dim limite = Now.AddSeconds(10)
                Do Until IO.File.Exists(wav) AndAlso New IO.FileInfo(wav).Length > 8000 OrElse Now > limite
                    Threading.Thread.Sleep(50)
                Loop
                Threading.Thread.Sleep(200)
                Dim datos = IO.File.ReadAllBytes(wav)
                Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(datos, 0, 4))
                Assert.True(datos.Length > 8000)
            End Using
        Finally
            Environment.SetEnvironmentVariable("LOCUCION_WAV", Nothing)
        End Try
    End Sub
End Class

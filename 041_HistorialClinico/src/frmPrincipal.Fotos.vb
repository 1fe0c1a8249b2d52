Partial Public Class frmPrincipal
    ''' <summary>
    ''' Copia la foto elegida a la carpeta del paciente, StartupPath\ImagenesClientesVeterinaria\&lt;resumen&gt;, de donde
    ''' LoadPhotoHistory la lee por su nombre de fichero.
    ''' </summary>
    Private Sub copiarFoto(ByVal ruta As String)
        Dim carpeta As String = IO.Path.Combine(Application.StartupPath, ImagenesClientesVeterinaria, _fotoPath)
        IO.Directory.CreateDirectory(carpeta)
        IO.File.Copy(ruta, IO.Path.Combine(carpeta, IO.Path.GetFileName(ruta)), True)
    End Sub
End Class

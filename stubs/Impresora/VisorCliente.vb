' Sustituto del visor de cliente (el letrero de la caja en un puerto serie, que no está aquí): lo que se le manda a
' mostrar se añade, una línea por texto con su puerto, al fichero que nombra la variable VISOR_CLIENTE (si falta,
' visor.txt junto al programa). Sólo los miembros que llama la caja textil (059).

Namespace Visor

    Public Class utVisor
        Inherits UserControl

        Public Shared Function ArchivoVisor() As String
            Dim archivo = Environment.GetEnvironmentVariable("VISOR_CLIENTE")
            If String.IsNullOrEmpty(archivo) Then archivo = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "visor.txt")
            Return archivo
        End Function

        ''' <summary>Muestra el texto en el visor del puerto; sin puerto no hay visor y devuelve False.</summary>
        Public Function MostrarTexto(ByVal puerto As String, ByVal texto As String) As Boolean
            If String.IsNullOrEmpty(puerto) Then Return False
            IO.File.AppendAllText(ArchivoVisor(), puerto & ": " & texto & Environment.NewLine)
            Return True
        End Function

    End Class

End Namespace

' Los textos y el SQL de la búsqueda de clientes (idioma de serie, cadenas de conexión, consultas y sus columnas,
' títulos del diálogo de fichero) se leen de una tabla de cadenas que no está en el repositorio: los datos están
' ocultos y no se dan. Este accesor sólo existe para que el código compile y devuelve siempre ""; no descifra nada.
Friend NotInheritable Class StringTable
    Friend Shared Function ReadString(ByVal id As Integer) As String
        Return ""
    End Function
End Class

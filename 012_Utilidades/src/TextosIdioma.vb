''' <summary>
''' Los textos del idioma por su clave (MSGnnn) que piden los formularios de 040_Productos (frmProveedoresProducto):
''' avisos y dos consultas (MSG721, MSG723). La tabla de textos no está en el repositorio: cada clave devuelve "".
''' </summary>
Public Module TextosIdioma
    Public Function GetTextoIdioma(ByVal clave As String) As String
        Return ""
    End Function
End Module

' Los textos de esta tabla (dm.Cadena) están ocultos y no se suministran: no hay en el repositorio
' datos de los que leerlos. Este acceso existe solo para que el código compile y devuelve "" para cada
' índice; no decodifica nada. Lo que depende de ellos (el nombre del ejecutable que se elige según la
' cadena de conexión) queda vacío.
Friend Module dm
    Friend Function Cadena(ByVal indice As Integer) As String
        Return ""
    End Function
End Module

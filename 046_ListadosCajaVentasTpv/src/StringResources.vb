' Textos ocultos de Listados_Caja: Texto(n) y GetString(n) leen la misma tabla cifrada (el SQL, las tablas y las
' columnas de los listados), que no está en el repositorio. Este accesor sólo deja compilar el código: devuelve "" y
' no descifra nada.
Friend Class StringResources
    Friend Shared Function Texto(ByVal n As Integer) As String
        Return ""
    End Function
    Friend Shared Function GetString(ByVal n As Integer) As String
        Return Texto(n)
    End Function
End Class

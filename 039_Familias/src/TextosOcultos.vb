' Textos ocultos de Familias: M(n) de frmMenu e idiomas.DevuelveTexto(n) de frmGenerica leen la misma tabla de
' textos cifrada, que no está en el repositorio. Este accesor sólo deja compilar el código: devuelve "" y no descifra nada.
Friend Class TextosOcultos
    Friend Shared Function Texto(ByVal n As Integer) As String
        Return ""
    End Function
    Friend Function DevuelveTexto(ByVal n As Integer) As String
        Return Texto(n)
    End Function
End Class

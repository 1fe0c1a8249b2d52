' Los textos de esta tabla están ocultos y no se suministran (el recurso incrustado que los guardaba no
' está en el repositorio). Este acceso existe solo para que el código compile: devuelve "" para cada
' índice y no decodifica nada. Lo que depende de ellos (el SQL de Colorear y los nombres que compara)
' no funciona.
Friend NotInheritable Class A
    Friend NotInheritable Class c8bc10cb5d25b7161c1a6f181b2f5607a
        Friend Shared Function c2116125bdef47f9f4bdc5304693b00c1(indice As Integer) As String
            Return ""
        End Function
    End Class
End Class

' Los textos de esta tabla están ocultos y no se suministran: el recurso incrustado que los guardaba no
' está en el repositorio. Este acceso existe solo para que el código compile; devuelve "" para cada
' índice. No decodifica nada. Lo que depende de estos textos (SQL de licencia, ProgID y consultas WMI)
' no funciona.
Namespace Global.Encryption
    Friend NotInheritable Class StringResources
        Friend Shared Function ReadString(index As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

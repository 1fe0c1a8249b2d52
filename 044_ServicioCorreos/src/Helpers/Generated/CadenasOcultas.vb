Namespace Global.Helpers.Generated
    ''' <summary>
    ''' Las cadenas de la parte que el código lee por número (consultas, nombres de columna, idioma por omisión...) van
    ''' en una tabla cifrada que no está en el repositorio: sus datos están ocultos y no se dan. Este acceso existe para
    ''' que el código compile y devuelve siempre "".
    ''' </summary>
    Friend NotInheritable Class StringLiterals
        Public Shared Function GetString(id As Integer) As String
            Return ""
        End Function

        Public Shared Function GetValue(id As Integer) As String
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' Los números de la parte que el código lee por número (marcas y valores por omisión) van en una tabla cifrada que
    ''' no está en el repositorio: sus datos están ocultos y no se dan. Este acceso existe para que el código compile y
    ''' devuelve siempre 0.
    ''' </summary>
    Friend NotInheritable Class IntResources
        Public Shared Function GetValue(id As Integer) As Integer
            Return 0
        End Function
    End Class
End Namespace

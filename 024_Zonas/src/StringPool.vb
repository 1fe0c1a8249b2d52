' Los textos de esta parte (consultas SQL, nombres de tabla y columna, mensajes) se leen de una
' reserva de cadenas ocultas. Esos datos no están en el repositorio y no se suministran: ReadString
' devuelve siempre "" para que el código compile. Los trabajos que dependen de ellos no funcionan.
Namespace Global.Lookup
    Public NotInheritable Class StringPool
        Public Shared Function ReadString(ByVal id As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

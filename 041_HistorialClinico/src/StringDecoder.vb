Namespace Global.ResourceStrings
    ''' <summary>
    ''' Textos ocultos de la parte (claves de sección, SQL del informe, nombres de columna...). Sus datos están
    ''' ocultos y no se suministran: cada texto es "" y lo que descansa en él no funciona.
    ''' </summary>
    Public NotInheritable Class StringDecoder
        Public Shared Function GetString(ByVal id As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

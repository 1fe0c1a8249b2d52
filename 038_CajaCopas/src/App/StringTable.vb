' Accesor de los textos ocultos de la caja (StringTable.GetText(n)): sus datos no están en el repositorio y no se
' suministran. Se escribe solo para que el código compile: cada texto vuelve vacío. No descifra nada.
Namespace Global.App
    Public NotInheritable Class StringTable
        Private Sub New()
        End Sub

        Public Shared Function GetText(ByVal id As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

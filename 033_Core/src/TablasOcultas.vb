' Los textos (StringTable) y los números (ConstantTable) de GlobalState se leen por número, y sus datos no están en
' el repositorio: aquí se devuelven vacíos ("" y 0) para que el código compile; nada se descifra.

''' <summary>Textos ocultos: no se suministran.</summary>
Friend NotInheritable Class StringTable
    Friend Shared Function GetString(ByVal numero As Integer) As String
        Return ""
    End Function
End Class

''' <summary>Números ocultos: no se suministran.</summary>
Friend NotInheritable Class ConstantTable
    Friend Shared Function GetValue(ByVal numero As Integer) As Integer
        Return 0
    End Function
End Class

' Accesores de los textos y números ocultos de la parte SMS (SQL, nombres de tablas y columnas, dirección de la
' pasarela, claves, índices y tamaños). Sus datos no están en el repositorio: están ocultos y no se dan. Estas clases
' sólo existen para que el código compile: devuelven "" y 0 (y Nothing en los contenedores); no descifran nada.
Friend NotInheritable Class StringTable
    Friend Shared Function GetString(ByVal id As Integer) As String
        Return ""
    End Function
End Class

Friend NotInheritable Class IntTable
    Friend Shared Function GetInt(ByVal id As Integer) As Integer
        Return 0
    End Function
    Friend Shared Function GetInt32(ByVal id As Integer) As Integer
        Return 0
    End Function
    Friend Shared Function GetSingle(ByVal id As Integer) As Single
        Return 0
    End Function
    Friend Shared Function GetDouble(ByVal id As Integer) As Double
        Return 0
    End Function
    Friend Shared Function GetNumber(ByVal id As Integer) As Integer
        Return 0
    End Function
End Class

Friend NotInheritable Class StringArrayFactory
    ''' <summary>Una tabla de textos con índices de 0 a tamaño.</summary>
    Friend Shared Function Create(ByVal tamaño As Integer) As String()
        Return New String(tamaño) {}
    End Function
End Class

Friend NotInheritable Class WebRequestHolder
    Friend Shared ReadOnly Value As System.Net.WebRequest = Nothing
End Class

Friend NotInheritable Class DataSetHolder
    Friend Shared ReadOnly Value As DataSet = Nothing
End Class

Friend NotInheritable Class AppointmentsFormHolder
    Friend Shared ReadOnly Value As frmCitas = Nothing
End Class

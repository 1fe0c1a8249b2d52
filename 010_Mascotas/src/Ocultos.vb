' Los textos de esta ventana (nombres de las acciones, avisos, títulos y la orden de grabar) se leen de una tabla de
' cadenas que no está en el repositorio, y las dos partes de la consulta que carga una mascota de recursos (.resx) que
' tampoco están: los datos están ocultos y no se dan. Estos accesores sólo existen para que el código compile y
' devuelven siempre ""; no descifran nada.
' La clase está en el espacio de nombres de la parte (Mascotas), que se mira antes que el espacio ResourceStrings de
' HistorialClinico (041), al que la ficha abre el histórico.
Public NotInheritable Class ResourceStrings
    Public Shared Function ReadString(ByVal id As Integer) As String
        Return ""
    End Function
End Class

Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property TEX_SQL_CARGAR_ANIMAL_BY_ID As String
            Get
                Return ""
            End Get
        End Property
        Friend ReadOnly Property TEX_SQL_PARAM_BY_ID As String
            Get
                Return ""
            End Get
        End Property
    End Module
End Namespace

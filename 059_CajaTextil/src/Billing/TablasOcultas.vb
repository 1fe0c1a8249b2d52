' Textos y números ocultos de la caja textil: el código los lee por número (StringTable, NumberTable) de unos datos que
' no están en el repositorio. Estos accesos sólo dejan compilar el código: no traen los datos, devuelven "" y 0.
' Lo que depende de ellos (el SQL, las columnas, los textos, las posiciones y los valores de las opciones) no funciona.
Namespace Billing
    Public Module StringTable
        Public Function GetString(ByVal id As Integer) As String
            Return ""
        End Function

        Public Function GetText(ByVal id As Integer) As String
            Return ""
        End Function

        Public Function Text(ByVal id As Integer) As String
            Return ""
        End Function
    End Module

    Public Module NumberTable
        Public Function GetInt32(ByVal id As Integer) As Integer
            Return 0
        End Function

        Public Function GetInteger(ByVal id As Integer) As Integer
            Return 0
        End Function

        Public Function GetNumber(ByVal id As Integer) As Integer
            Return 0
        End Function

        Public Function Value(ByVal id As Integer) As Integer
            Return 0
        End Function

        Public Function GetValue(ByVal id As Integer) As Integer
            Return 0
        End Function

        Public Function GetDouble(ByVal id As Integer) As Double
            Return 0
        End Function

        Public Function GetSingle(ByVal id As Integer) As Single
            Return 0
        End Function
    End Module

    ''' <summary>Valores vacíos con que se inician campos y argumentos (ninguna venta, panel, ventana ni cliente).</summary>
    Public Module LastSaleFormHolder
        Public ReadOnly LastSaleForm As Caja_Textil.frmUltimaVenta = Nothing
    End Module

    Public Module PanelHolder
        Public ReadOnly Panel As Panel = Nothing
    End Module

    Public Module MainFormHolder
        Public ReadOnly MainForm As Caja_Textil.frm_Caja = Nothing
    End Module

    Public Module EventArgsHolder
        Public ReadOnly EventData As EventArgs = EventArgs.Empty
    End Module

    Public Module ValueHolder
        Public ReadOnly Value As Object = Nothing
    End Module
End Namespace

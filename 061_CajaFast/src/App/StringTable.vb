' Cadenas ocultas de la parte (GetString por desplazamiento: nombres de controles y fuentes del diseño, SQL, tablas,
' columnas y textos): los datos están ocultos y no se suministran. Devuelve "" para cada desplazamiento, solo para que
' el código compile.
Namespace Global.App
    Public Class StringTable
        Public Shared Function GetString(ByVal desplazamiento As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

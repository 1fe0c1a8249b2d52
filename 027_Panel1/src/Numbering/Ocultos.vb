' Los textos y los números de esta parte (nombres, rótulos, fuentes, posiciones, tamaños y colores de los
' diseñadores de frm_Principal y frmEspera; la cadena de conexión de informes; el idioma por omisión) se leen de
' tablas ocultas. Esos datos no están en el repositorio y no se suministran: GetString devuelve siempre "" y
' GetInt32/GetSingle devuelven 0, sólo para que el código compile. Nada se descifra. Con fuentes de tamaño 0
' frm_Principal y frmEspera no se pueden crear.
Namespace Numbering
Friend NotInheritable Class StringTable
    Friend Shared Function GetString(ByVal id As Integer) As String
        Return ""
    End Function
End Class

Friend NotInheritable Class IntConstants
    Friend Shared Function GetInt32(ByVal id As Integer) As Integer
        Return 0
    End Function

    Friend Shared Function GetSingle(ByVal id As Integer) As Single
        Return 0
    End Function
End Class
End Namespace

''' <summary>
''' Cadenas ocultas de frmModCaducado. Los datos que las descifran no están en el repositorio y no
''' se suministran: V no descifra nada y devuelve siempre "".
''' </summary>
Friend NotInheritable Class Cifrado
    Friend Shared Function V(cadena As String) As String
        Return ""
    End Function
End Class

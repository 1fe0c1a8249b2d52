' Accesores de los textos ocultos de 007: Cadenas.Obtener(n) y
' A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(n). Sus datos (SQL, tablas, columnas, códigos
' de tributo) no están en el repositorio y no se suministran: devuelven "". Nada se descifra.

Namespace Global
    ''' <summary>Textos ocultos por número (A/Tributos.vb y los GenerarListado de 065).</summary>
    Public Class Cadenas
        Public Shared Function Obtener(ByVal n As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

Namespace Global.A
    ''' <summary>Textos ocultos de ModificacionFacturaPV_R (su SQL) y de los listados de 007.</summary>
    Public Class c8bc10cb5d25b7161c1a6f181b2f5607a
        Public Shared Function c2116125bdef47f9f4bdc5304693b00c1(ByVal n As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

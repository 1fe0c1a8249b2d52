' Accesores de los textos ocultos de la facturación electrónica (007 y 065): Cadenas.Obtener(n), Traducir.Textos(n),
' Mensajes.Mensaje(n) (y ConstantesMensajes, sus números) y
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

''' <summary>Textos ocultos de frmDatosVF (su SQL, columnas y avisos).</summary>
Public Class Traducir
    Public Shared Function Textos(ByVal n As Integer) As String
        Return ""
    End Function
End Class

''' <summary>Mensajes ocultos de frmDatosVF.</summary>
Public Class Mensajes
    Public Shared Function Mensaje(ByVal n As Integer) As String
        Return ""
    End Function
End Class

Public Class ConstantesMensajes
    Public Const ID_MENSAJE_SELECCIONAR_FACTURA As Integer = 0
End Class

' Accesores de los textos ocultos de frmDatosVF: Traducir.Textos(n) y Mensajes.Mensaje(n) (y ConstantesMensajes, sus
' números). Sus datos (SQL, columnas, avisos) no están en el repositorio y no se suministran: devuelven "". Nada se
' descifra. Los de 007 (Cadenas, A.c8bc…) están en 007_FacturacionElectronicaPeru/src/TextosOcultos.vb.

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

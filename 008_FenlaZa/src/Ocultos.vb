' Textos ocultos de 008: el código lee sus textos, su SQL y los nombres de sus columnas a través de estos accesores
' (Idioma.T(n), transcode.*, aSii260.*, Texto_Com_Npt_*), cuyos datos no están en el repositorio ni se entregan.
' Devuelven "" para que el código compile; nada se descifra.

Friend Class Idioma
    Friend Shared Function T(n As Integer) As String
        Return ""
    End Function
End Class

Friend Class transcode
    Friend Shared ReadOnly F1 As String = "", _0 As String = "", _1 As String = "", c5 As String = "", com_1 As String = "", sql_nom As String = ""
    Friend Shared ReadOnly p2 As String = "", p3 As String = "", p4 As String = "", p5 As String = "", p6 As String = "", p7 As String = "", p8 As String = ""
    Friend Shared ReadOnly p11 As String = "", p12 As String = "", p13 As String = "", p14 As String = "", p15 As String = "", p16 As String = "", p17 As String = ""
    Friend Shared ReadOnly p18 As String = "", p19 As String = "", p20 As String = "", p21 As String = "", p22 As String = "", p23 As String = "", p24 As String = ""
    Friend Shared ReadOnly p25 As String = "", p26 As String = "", p28 As String = "", p29 As String = "", p30 As String = "", p31 As String = "", p32 As String = ""
    Friend Shared ReadOnly p33 As String = "", p35 As String = ""
End Class

Friend Class aSii260
    Friend Shared ReadOnly T2 As String = "", T5 As String = "", T79 As String = "", T80 As String = ""
End Class

Friend Module TextosOcultosVisor
    Friend ReadOnly Texto_Com_Npt_6c19082 As String = ""
End Module

''' <summary>El SQL, las columnas y los formatos del listado de ventas VeriFactu (constantes.varConsulta(n)).</summary>
Friend Class constantes
    Friend Shared ReadOnly K_Cantidad_cor As String = "", K_formatoFecha As String = "", K_posicionCarpeta As String = "", K_posicionEtiquetaImpresionWord As String = ""
    Friend Shared ReadOnly K_posicionImpresion As String = "", K_posicionimpuestoincluido As String = ""
    Friend Shared Function varConsulta(n As Integer, idioma As String) As String
        Return ""
    End Function
End Class

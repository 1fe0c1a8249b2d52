''' <summary>
''' Los textos ocultos de esta parte (su SQL, sus nombres de tablas y columnas, sus formatos). Sus datos están
''' ocultos y no se suministran: cada accesor devuelve "" para que el código compile; nada se descifra.
''' </summary>
Namespace Global.Helpers
    Friend Module Strings2
        Friend Function Lookup(id As Integer) As String
            Return ""
        End Function

        Friend Function GetString(id As Integer) As String
            Return ""
        End Function

        Friend Function Texto(id As Integer) As String
            Return ""
        End Function

        Friend Function cb12915521fa73a8e06a79dd9cbd913ee(id As Integer) As String
            Return ""
        End Function

        Friend Function Traducir(id As Integer) As String
            Return ""
        End Function
    End Module
End Namespace

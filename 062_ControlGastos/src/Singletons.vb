' Los ayudantes del espacio Singletons que llaman los ficheros de 062 y no están en el repositorio.
' MessageCatalog: cadenas ocultas. Sus textos (nombres de controles y columnas, el SQL de la rejilla, los ficheros y
' credenciales de ObtenerNombreBD) no se suministran: GetString devuelve "" y nada se descifra.
Namespace Global.Singletons
    Public Module MessageCatalog
        Public Function GetString(ByVal id As Integer) As String
            Return ""
        End Function
    End Module

    ''' <summary>La carpeta del programa, donde ObtenerNombreBD busca sus ficheros (la de GastosCasa.mdb).</summary>
    Public Module InstanceHolder21
        Public Function Invoke() As String
            Return Application.StartupPath
        End Function
    End Module

    ''' <summary>Une una carpeta y un nombre de fichero.</summary>
    Public Module PathLocator
        Public Function Invoke(ByVal carpeta As String, ByVal nombre As String) As String
            Return IO.Path.Combine(carpeta, nombre)
        End Function
    End Module

    ''' <summary>Si el fichero existe.</summary>
    Public Module InstanceHolder036
        Public Function Invoke(ByVal ruta As String) As Boolean
            Return IO.File.Exists(ruta)
        End Function
    End Module
End Namespace

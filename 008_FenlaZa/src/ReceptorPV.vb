''' <summary>
''' Holds one party's name, identification type and number, phone country code and number, email,
''' address, CP, a foreign flag and a country code, all filled by the single constructor and left
''' writable afterwards.
''' </summary>
Public Class ReceptorPV
#Region "Propiedades"

    Public Property Nombre() As String
    Public Property Identificacion_Tipo() As String
    Public Property Identificacion_Numero() As String
    Public Property Telefono_CodigoPais() As String
    Public Property Telefono_Numero() As String
    Public Property CorreoElectronico() As String
    Public Property Direccion() As String
    Public Property CP() As String
    Public Property Esextranjero() As Boolean
    Public Property CodigoPais() As String
#End Region

#Region "Métodos"

    ''' <summary>
    ''' The parameters take pCP before pDireccion, the reverse of the property order, so positional
    ''' callers must pass the CP value first. Omitting the last two arguments leaves Esextranjero
    ''' False and CodigoPais as an empty string.
    ''' </summary>
    Sub New(ByVal pNombre As String, ByVal pIdentificacion_Tipo As String, ByVal pIdentificacion_Numero As String, ByVal pTelefono_CodigoPais As String, ByVal pTelefono_Numero As String, ByVal pCorreoElectronico As String, ByVal pCP As String, ByVal pDireccion As String, Optional ByVal pesExtranjero As Boolean = False, Optional ByVal pCodigoPais As String = "")
        Nombre = pNombre
        Identificacion_Tipo = pIdentificacion_Tipo
        Identificacion_Numero = pIdentificacion_Numero
        Telefono_CodigoPais = pTelefono_CodigoPais
        Telefono_Numero = pTelefono_Numero
        CorreoElectronico = pCorreoElectronico
        Direccion = pDireccion
        CP = pCP
        Esextranjero = pesExtranjero
        CodigoPais = pCodigoPais
    End Sub
#End Region
End Class

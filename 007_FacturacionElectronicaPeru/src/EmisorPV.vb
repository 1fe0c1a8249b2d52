''' <summary>
''' Holds one issuer's name, identification, address, series, phone and email as plain settable
''' properties, with no validation or logic of its own. The constructor copies its ten arguments
''' straight into the matching properties, in declaration order apart from Ubicacion_Barrio. That
''' property takes no constructor argument, so it stays Nothing until a caller sets it.
''' </summary>
Public Class EmisorPV
    Public Property Nombre As String
    Public Property Identificacion_Tipo As String
    Public Property Identificacion_Numero As String

    Public Property Ubicacion_Direccion As String
    Public Property Ubicacion_Ciudad As String
    Public Property Ubicacion_Provincia As String
    Public Property Ubicacion_Barrio As String

    Public Property serie As String

    Public Property Telefono_CodigoPais As String
    Public Property Telefono_Numero As String

    Public Property CorreoElectronico As String

    Public Sub New(pNombre As String, pIdentificacion_Tipo As String, pIdentificacion_Numero As String, pUbicacion_Direccion As String, pUbicacion_Ciudad As String, pUbicacion_Provincia As String, _serie As String, pTelefono_CodigoPais As String, pTelefono_Numero As String, pCorreoElectronico As String)
        Nombre = pNombre
        Identificacion_Tipo = pIdentificacion_Tipo
        Identificacion_Numero = pIdentificacion_Numero

        Ubicacion_Direccion = pUbicacion_Direccion
        Ubicacion_Ciudad = pUbicacion_Ciudad
        Ubicacion_Provincia = pUbicacion_Provincia

        serie = _serie

        Telefono_CodigoPais = pTelefono_CodigoPais
        Telefono_Numero = pTelefono_Numero

        CorreoElectronico = pCorreoElectronico
    End Sub

End Class

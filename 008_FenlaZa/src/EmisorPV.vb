''' <summary>
''' Holds an issuer's name, identification, location, series, phone and email as public read-write
''' string properties that the constructor fills from its arguments.
''' </summary>
Public Class EmisorPV
    Public Property Nombre As String
    Public Property Identificacion_Tipo As String
    Public Property Identificacion_Numero As String
    Public Property Ubicacion_Direccion As String
    Public Property Ubicacion_Ciudad As String
    Public Property Ubicacion_Provincia As String
    ''' <summary>
    ''' This is not among the constructor's parameters, so it stays Nothing until a caller assigns
    ''' it directly.
    ''' </summary>
    Public Property Ubicacion_Barrio As String
    Public Property serie As String
    Public Property Telefono_CodigoPais As String
    Public Property Telefono_Numero As String
    Public Property CorreoElectronico As String

    ''' <summary>
    ''' All ten parameters are strings, so the compiler will not catch arguments passed in the wrong
    ''' position; note that the series comes between province and phone country code.
    ''' </summary>
    Public Sub New(pNombre As String, pIdentificacion_Tipo As String, pIdentificacion_Numero As String, pUbicacion_Direccion As String,
                   pUbicacion_Ciudad As String, pUbicacion_Provincia As String, _serie As String, pTelefono_CodigoPais As String, pTelefono_Numero As String,
                   pCorreoElectronico As String)

        Me.Nombre = pNombre
        Me.Identificacion_Tipo = pIdentificacion_Tipo
        Me.Identificacion_Numero = pIdentificacion_Numero
        Me.Ubicacion_Direccion = pUbicacion_Direccion
        Me.Ubicacion_Ciudad = pUbicacion_Ciudad
        Me.Ubicacion_Provincia = pUbicacion_Provincia
        Me.serie = _serie
        Me.Telefono_CodigoPais = pTelefono_CodigoPais
        Me.Telefono_Numero = pTelefono_Numero
        Me.CorreoElectronico = pCorreoElectronico

    End Sub

End Class

''' <summary>
''' Holds a receiver's name, identification type and number, phone country code and number, email,
''' address and CP as plain strings, filled by the constructor and still writable afterwards.
''' </summary>
Public Class ReceptorPV

    ''' <summary>
    ''' Copies each argument into its matching property without checks, so null or empty strings are
    ''' stored as given; pCP comes seventh, before pDireccion, unlike the property order below, so
    ''' positional callers must keep that order.
    ''' </summary>
    Public Sub New(pNombre As String, pIdentificacion_Tipo As String, pIdentificacion_Numero As String, pTelefono_CodigoPais As String, pTelefono_Numero As String, pCorreoElectronico As String,
                   pCP As String, pDireccion As String)
        Me.Nombre = pNombre
        Me.Identificacion_Tipo = pIdentificacion_Tipo
        Me.Identificacion_Numero = pIdentificacion_Numero
        Me.Telefono_CodigoPais = pTelefono_CodigoPais
        Me.Telefono_Numero = pTelefono_Numero
        Me.CorreoElectronico = pCorreoElectronico
        Me.Direccion = pDireccion
        Me.CP = pCP
    End Sub

    Public Property Nombre As String
    Public Property Identificacion_Tipo As String
    Public Property Identificacion_Numero As String
    Public Property Telefono_CodigoPais As String
    Public Property Telefono_Numero As String
    Public Property CorreoElectronico As String
    Public Property Direccion As String
    Public Property CP As String
End Class

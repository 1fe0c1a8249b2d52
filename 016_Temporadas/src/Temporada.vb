''' <summary>
''' Stores one record of six values, all set once by the constructor and afterwards exposed only
''' through read-only properties, so an instance cannot be changed after it is created.
''' </summary>
Public Class Temporada
    Dim _codigo As String
    Dim _nombre As String
    Dim _imagen As String
    Dim _codigocliente As String
    Dim _color As String
    Dim _posicion As Integer

    ''' <summary>
    ''' Copies each argument into its field without checks, so Nothing strings and any integer
    ''' position are kept exactly as given.
    ''' </summary>
    Sub New(cod As String, nombre As String, imagen As String, codigocliente As String, color As String, posicion As Integer)
        _codigo = cod
        _nombre = nombre
        _imagen = imagen
        _codigocliente = codigocliente
        _color = color
        _posicion = posicion
    End Sub

    Public ReadOnly Property codigo As String
        Get
            Return _codigo
        End Get
    End Property

    Public ReadOnly Property nombre As String
        Get
            Return _nombre
        End Get
    End Property

    Public ReadOnly Property imagen As String
        Get
            Return _imagen
        End Get
    End Property

    Public ReadOnly Property codigoCliente As String
        Get
            Return _codigocliente
        End Get
    End Property

    Public ReadOnly Property color As String
        Get
            Return _color
        End Get
    End Property

    ''' <summary>
    ''' Returns the integer passed to the constructor unchanged; no range is enforced here.
    ''' </summary>
    Public ReadOnly Property posicion As Integer
        Get
            Return _posicion
        End Get
    End Property

End Class

''' <summary>
''' Holds five strings given to the constructor and exposes each through a read-only property;
''' nothing in the class reassigns them afterwards.
''' </summary>
Public Class Proveedor
    Private _codigo As String
    Private _nombre As String
    Private _imagen As String
    Private _color As String
    Private _codigoCliente As String

    ''' <summary>
    ''' Arguments are stored as passed, with no checks, so Nothing or empty strings reach the
    ''' matching properties unchanged; callers must keep this parameter order, since all five are
    ''' strings.
    ''' </summary>
    Public Sub New(cod As String, nombre As String, imagen As String, color As String, codigocliente As String)
        _codigo = cod
        _nombre = nombre
        _imagen = imagen
        _color = color
        _codigoCliente = codigocliente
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

    Public ReadOnly Property color As String
        Get
            Return _color
        End Get
    End Property

    Public ReadOnly Property codigoCliente As String
        Get
            Return _codigoCliente
        End Get
    End Property

End Class

''' <summary>
''' Holds five strings for one Proveedor, stored once by the constructor and exposed only through
''' read-only properties, so an instance never changes after it is built.
''' </summary>
Public Class Proveedor

    ''' <summary>
    ''' Backing fields carry the _field suffix because VB names are case-insensitive and would
    ''' otherwise clash with the same-named properties.
    ''' </summary>
    Private codigo_field, nombre_field, imagen_field, color_field As String
    Private codigoCliente_field As String

    Public ReadOnly Property codigo As String
        Get
            Return codigo_field
        End Get
    End Property

    Public ReadOnly Property nombre As String
        Get
            Return nombre_field
        End Get
    End Property

    Public ReadOnly Property imagen As String
        Get
            Return imagen_field
        End Get
    End Property

    Public ReadOnly Property color As String
        Get
            Return color_field
        End Get
    End Property

    Public ReadOnly Property codigoCliente As String
        Get
            Return codigoCliente_field
        End Get
    End Property

    ''' <summary>
    ''' Parameters are stored exactly as passed, with no checks, so Nothing or empty values stay in
    ''' place.
    ''' </summary>
    Public Sub New(ByVal cod As String, ByVal nombre As String, ByVal imagen As String, ByVal color As String, ByVal codigocliente As String)
        Me.codigo_field = cod
        Me.nombre_field = nombre
        Me.imagen_field = imagen
        Me.color_field = color
        Me.codigoCliente_field = codigocliente
    End Sub

End Class

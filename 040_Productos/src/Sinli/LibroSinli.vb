Namespace Sinli
''' <summary>
''' One book's catalogue data; text fields stay strings within the noted lengths, even dates and
''' page counts.
''' </summary>
Public Class LibroSinli
    Public Property Ean As String ' 13
    Public Property Isbn As String ' 10
    Public Property Referencia As String 'hasta 64
    Public Property Titulo As String 'hasta 120
    Public Property Subtitulo As String 'hasta 74
    Public Property Autores As String 'hasta 42
    Public Property Editorial As String 'hasta 64
    Public Property Encuadernacion As String 'hasta 83
    Public Property Lengua As String 'hasta 32
    Public Property FechaPublicacion As String 'hasta 10
    Public Property NumeroPaginas As String 'hasta 4
    Public Property Materia As String 'hasta 15
    Public Property EstadoCatalogo As String 'hasta 2
    ''' <summary>
    ''' Nullable, so a missing price is distinct from zero.
    ''' </summary>
    Public Property PvpSinIva As Decimal?
    Public Property PvpConIva As Decimal?
    Public Property PorcentajeIva As Decimal?
    Public Property TipoPrecio As String ' 1 si fijo, 0 si no fijo.
    Public Property Sinopsis As String 'hasta 4000
    Public Property NumeroLinea As Integer 'línea en la que estaba
End Class
End Namespace

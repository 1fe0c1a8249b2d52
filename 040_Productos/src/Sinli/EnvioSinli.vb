Namespace Sinli
''' <summary>
''' An ENVIO delivery note as LectorEnvioV08 reads it: the data line, the book lines (LI) and the messages (GR).
''' </summary>
Public Class EnvioSinli
    Public Property Buzon As String
    Public Property Cliente As String
    Public Property Proveedor As String
    Public Property TipoDocumento As String
    Public Property NumeroAlbaran As String
    Public Property FechaDocumento As Date
    Public Property TipoEnvio As String
    Public Property Feria As String
    Public Property Gastos As Decimal
    Public Property Moneda As String
    Public Property EstadosIncluidos As Integer
    Public Property Lineas As List(Of LineaEnvioSinli)
    Public Property Mensajes As List(Of String)
End Class

''' <summary>
''' One book line (LI); NumeroLinea counts file lines from 1, headers included.
''' </summary>
Public Class LineaEnvioSinli
    Public Property NumeroLinea As Integer
    Public Property Isbn As String
    Public Property Ean As String
    Public Property Referencia As String
    Public Property Titulo As String
    Public Property Cantidad As Decimal
    Public Property PrecioSinIva As Decimal
    Public Property PrecioConIva As Decimal
    Public Property Descuento As Decimal
    Public Property PorcentajeIva As Decimal
    Public Property Novedad As String
    Public Property TipoPrecio As String
    Public Property TipoPrecioLibre As String
    Public Property CodigoPedido As String
    Public Property Autores As String
    Public Property FechaDevolucion As Date?
End Class
End Namespace

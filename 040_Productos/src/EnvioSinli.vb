' Piezas de la importación SINLI que usan sus ventanas y lectores.

Namespace Sinli
''' <summary>
''' Un envío (albarán o devolución) SINLI tal como lo deja LectorEnvioV08: los datos de su cabecera, sus líneas de
''' libro y los mensajes libres.
''' </summary>
Public Class EnvioSinli
    Public Property Proveedor As String
    Public Property Cliente As String
    Public Property NumeroAlbaran As String
    Public Property FechaDocumento As Date
    Public Property TipoDocumento As String
    Public Property TipoEnvio As String
    Public Property Feria As String
    Public Property Gastos As Decimal
    Public Property Moneda As String
    Public Property Buzon As String
    Public Property EstadosIncluidos As Integer
    Public Property Lineas As List(Of LineaEnvioSinli)
    Public Property Mensajes As List(Of String)
End Class

''' <summary>Una línea de libro de un envío SINLI.</summary>
Public Class LineaEnvioSinli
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
    Public Property FechaDevolucion As Date?
    Public Property CodigoPedido As String
    Public Property Autores As String
    Public Property TipoPrecioLibre As String
    Public Property NumeroLinea As Integer
End Class
End Namespace

''' <summary>
''' El menú táctil de cuyos recursos toma frmMenuSinli las imágenes de sus botones. No está en ninguna carpeta: sus
''' recursos (frmMenuTactil.resx) van vacíos y los botones quedan sin imagen.
''' </summary>
Public Class frmMenuTactil
    Inherits Form
End Class

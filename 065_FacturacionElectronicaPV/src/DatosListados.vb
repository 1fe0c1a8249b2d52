''' <summary>
''' Una fila de un listado impreso (ticket, factura, albarán, presupuesto...): los GenerarListado de 007/065 y las
''' impresiones de 008 la rellenan y el informe la lee por el nombre de cada campo. No estaba en ninguna carpeta.
''' </summary>
Public Class DatosListados
    ''' <summary>
    ''' Texto fields default to "" so the report reads an empty text, not Nothing, for any field a
    ''' listing leaves unset. In the credit-note listing, Texto1 to Texto7 carry the company header,
    ''' and each one except Texto4 gets a fixed caption when its source is empty.
    ''' </summary>
    Public Property Texto1 As String = ""
    Public Property Texto2 As String = ""
    Public Property Texto3 As String = ""
    Public Property Texto4 As String = ""
    Public Property Texto5 As String = ""
    Public Property Texto6 As String = ""
    Public Property Texto7 As String = ""
    ''' <summary>
    ''' Texto8 to Texto15 carry the customer fields of the credit-note header, with a null column
    ''' turned into "".
    ''' </summary>
    Public Property Texto8 As String = ""
    Public Property Texto9 As String = ""
    Public Property Texto10 As String = ""
    Public Property Texto11 As String = ""
    Public Property Texto12 As String = ""
    Public Property Texto13 As String = ""
    Public Property Texto14 As String = ""
    Public Property Texto15 As String = ""
    ''' <summary>
    ''' In the credit-note listing, Texto16 holds the title chosen by esDevolucionProductos, and
    ''' Texto17 holds the document year, or "" when mostrarAnioFactura is off.
    ''' </summary>
    Public Property Texto16 As String = ""
    Public Property Texto17 As String = ""
    ''' <summary>
    ''' Texto18 and Texto19 take the line's reference and description.
    ''' </summary>
    Public Property Texto18 As String = ""
    Public Property Texto19 As String = ""
    Public Property Texto20 As String = ""
    Public Property Texto21 As String = ""
    Public Property Texto22 As String = ""
    ''' <summary>
    ''' On VAT breakdown rows, Texto23 and Texto24 carry the document title and the print date
    ''' instead of line-item data.
    ''' </summary>
    Public Property Texto23 As String = ""
    Public Property Texto24 As String = ""
    Public Property Texto25 As String = ""
    Public Property Texto26 As String = ""
    Public Property Texto27 As String = ""
    Public Property Texto28 As String = ""
    Public Property Texto29 As String = ""
    Public Property Texto30 As String = ""
    ''' <summary>
    ''' Texto31 is "S" for a delivery credit note and "N" otherwise.
    ''' </summary>
    Public Property Texto31 As String = ""
    ''' <summary>
    ''' Texto32 receives the stored QR image and Texto33 the path of the QR file just drawn. Each
    ''' stays "" when its source is missing or drawing fails.
    ''' </summary>
    Public Property Texto32 As String = ""
    Public Property Texto33 As String = ""
    ''' <summary>
    ''' Texto34 and Texto35 hold image file paths: the logo, then the QR template image or its
    ''' default.
    ''' </summary>
    Public Property Texto34 As String = ""
    Public Property Texto35 As String = ""
    Public Property Texto36 As String = ""
    Public Property Texto37 As String = ""
    Public Property Texto38 As String = ""
    Public Property Texto39 As String = ""
    Public Property Texto40 As String = ""
    Public Property Texto41 As String = ""
    Public Property Texto42 As String = ""
    Public Property Texto43 As String = ""
    Public Property Texto44 As String = ""
    Public Property Texto45 As String = ""
    Public Property Texto46 As String = ""
    Public Property Texto47 As String = ""
    Public Property Texto48 As String = ""
    Public Property Texto49 As String = ""
    Public Property Texto50 As String = ""
    Public Property Texto51 As String = ""
    Public Property Texto52 As String = ""
    Public Property Texto53 As String = ""
    Public Property Texto54 As String = ""
    Public Property Texto55 As String = ""
    Public Property Texto56 As String = ""
    Public Property Texto57 As String = ""
    Public Property Texto58 As String = ""
    Public Property Texto59 As String = ""
    Public Property Texto60 As String = ""
    Public Property Texto61 As String = ""
    Public Property Texto62 As String = ""
    Public Property Texto63 As String = ""
    Public Property Texto64 As String = ""
    Public Property Texto65 As String = ""
    Public Property Texto66 As String = ""
    Public Property Texto67 As String = ""
    Public Property Texto68 As String = ""
    Public Property Texto69 As String = ""
    Public Property Texto70 As String = ""
    Public Property Texto71 As String = ""
    ''' <summary>
    ''' Numeric fields start at 0. The same index means different things in each list: on a line
    ''' item Numerico1 is the credit-note number and Numerico2 the quantity, while on a VAT row
    ''' Numerico1 is the rounded base and Numerico2 the rate.
    ''' </summary>
    Public Property Numerico1 As Double
    Public Property Numerico2 As Double
    Public Property Numerico3 As Double
    Public Property Numerico4 As Double
    Public Property Numerico5 As Double
    Public Property Numerico6 As Double
    ''' <summary>
    ''' Numerico7 to Numerico11 repeat the document totals on every line item. They are negated for
    ''' credit notes whose type is not "VENTA".
    ''' </summary>
    Public Property Numerico7 As Double
    Public Property Numerico8 As Double
    Public Property Numerico9 As Double
    Public Property Numerico10 As Double
    Public Property Numerico11 As Double
    Public Property Numerico12 As Double
    Public Property Numerico13 As Double
    Public Property Numerico14 As Double
    Public Property Numerico15 As Double
    Public Property Numerico16 As Double
    Public Property Numerico17 As Double
    Public Property Numerico18 As Double
    Public Property Numerico19 As Double
    Public Property Numerico20 As Double
    Public Property Numerico21 As Double
    Public Property Numerico22 As Double
    Public Property Numerico23 As Double
    Public Property Numerico24 As Double
    Public Property Numerico25 As Double
    Public Property Numerico26 As Double
    Public Property Numerico27 As Double
    ''' <summary>
    ''' Numerico28, Numerico29 and Numerico30 carry the paper format, the copy count and the decimal
    ''' places used to round amounts.
    ''' </summary>
    Public Property Numerico28 As Double
    Public Property Numerico29 As Double
    Public Property Numerico30 As Double
    ''' <summary>
    ''' Date fields default to Date.MinValue. The credit-note listing sets only Fecha1, from the
    ''' header date.
    ''' </summary>
    Public Property Fecha1 As Date
    Public Property Fecha2 As Date
    Public Property Fecha3 As Date
    Public Property Memo1 As String = ""
    Public Property Memo2 As String = ""
    Public Property Memo3 As String = ""
    Public Property Memo4 As String = ""
    Public Property Memo5 As String = ""
End Class

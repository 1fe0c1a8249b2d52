' Reads a CAMPRE v.03 price-change file (fixed-width text) and turns it into a list of
' CambioPrecioSinli records. Leer loads every line, validates a "co" header line and an "ip"
' supplier line, and returns supplier code, application date and currency through its ByRef
' parameters. Each later line is sliced at fixed offsets into one record. ParseFechaSinli and
' ParseImporteSinli convert the date and amount fields, and any malformed input raises
' InvalidDataException.
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace Sinli

    ''' <summary>
    ''' Holds one detail line. Amounts are already divided by 100, and NumeroLinea is the 1-based
    ''' line number in the file.
    ''' </summary>
    Public Class CambioPrecioSinli
        Public Property Isbn As String
        Public Property Ean As String
        Public Property Referencia As String
        Public Property PrecioSinIva As Decimal
        Public Property PrecioConIva As Decimal
        Public Property PorcentajeIva As Decimal
        Public Property Titulo As String
        Public Property TipoPrecio As String
        Public Property NumeroLinea As Integer
    End Class

    Public Class LectorCampreV03

        ' Formato CAMPRE V.03:
        ' - Longitudes fijas por tipo de línea
        ' - Fecha: AAAAMMDD

        Private Const AnchoLineaCampreV03 As Integer = 117
        Private Const AnchoCabeceraCampreV03 As Integer = 50
        Private Const AnchoDetalleCampreV03 As Integer = 127
        Private Const PesetasPorEuro As Decimal = 166.386D

        ''' <summary>
        ''' The ByRef outputs are assigned before the detail lines are checked, so they may already
        ''' hold values when a later line throws.
        ''' </summary>
        Public Shared Function Leer(ruta As String, ByRef proveedor As String, ByRef fechaAplicacion As Date, ByRef moneda As String) As List(Of CambioPrecioSinli)
            If String.IsNullOrWhiteSpace(ruta) OrElse Not System.IO.File.Exists(ruta) Then Throw New FileNotFoundException("No se encontró el archivo CAMPRE.", ruta)

            Dim lineas As New List(Of String)()
            ' Passing False turns off byte-order-mark detection, so the whole file is always
            ' decoded as code page 1252.
            Using sr As New StreamReader(ruta, Encoding.GetEncoding(1252), False)
                While Not sr.EndOfStream
                    lineas.Add(sr.ReadLine())
                End While
            End Using

            ' Three lines is the minimum: header, supplier identification and at least one detail
            ' line.
            If lineas.Count < 3 Then Throw New InvalidDataException("El archivo CAMPRE está incompleto.")

            ' Cabecera co
            Dim cabecera As String = lineas(0)
            ' Because the length test comes first and OrElse short-circuits, the Substring calls
            ' never run on a line shorter than 50.
            If cabecera.Length <> AnchoCabeceraCampreV03 OrElse cabecera.Substring(0, 2) <> "co" OrElse cabecera.Substring(2, 6) <> "CAMPRE" OrElse cabecera.Substring(8, 2) <> "03" Then Throw New InvalidDataException("La cabecera CAMPRE no es v.03 válida (debe empezar por 'co' y medir 50 caracteres).")

            ' Línea 2: Identificación del proveedor
            Dim identProv As String = lineas(1)
            If identProv.Length <> AnchoCabeceraCampreV03 OrElse identProv.Substring(0, 2) <> "ip" Then Throw New InvalidDataException("La identificación del proveedor no es válida (debe empezar por 'ip' y medir 50 caracteres).")

            ' The supplier line is laid out as a 3-character supplier code at 2, a yyyyMMdd date
            ' at 5 and a 3-letter currency at 13.
            proveedor = identProv.Substring(2, 3).Trim()
            fechaAplicacion = ParseFechaSinli(identProv.Substring(5, 8))
            moneda = identProv.Substring(13, 3).ToUpperInvariant()

            If moneda <> "EUR" AndAlso moneda <> "CLP" Then Throw New InvalidDataException("Moneda no soportada.")

            ' Detalles d
            Dim cambios As New List(Of CambioPrecioSinli)()
            ' An empty line is skipped, but a line made only of spaces fails the length check.
            For i = 2 To lineas.Count - 1
                Dim L = lineas(i)
                If L.Length = 0 Then Continue For
                ' Checking the exact length first keeps every Substring below in range. Fields end
                ' at position 116, so the last 10 characters are never read.
                If L.Length <> AnchoDetalleCampreV03 OrElse L.Substring(0, 1) <> "d" Then Throw New InvalidDataException("Línea " & (i + 1).ToString() & ": no comienza por 'd' o no mide 127 caracteres.")

                ' The detail fields are: ISBN 1–13, EAN 14–26, reference 27–51, price without VAT
                ' 52–66, price with VAT 67–81, VAT percent 82–88, title 89–113 and price type
                ' 114–116.
                Dim cambio As New CambioPrecioSinli() With {
                   .Isbn = L.Substring(1, 13).Trim(),
                   .Ean = L.Substring(14, 13).Trim(),
                   .Referencia = L.Substring(27, 25).Trim(),
                   .PrecioSinIva = ParseImporteSinli(L.Substring(52, 15), i + 1),
                   .PrecioConIva = ParseImporteSinli(L.Substring(67, 15), i + 1),
                   .PorcentajeIva = ParseImporteSinli(L.Substring(82, 7), i + 1),
                   .Titulo = L.Substring(89, 25).Trim(),
                   .TipoPrecio = L.Substring(114, 3).ToUpperInvariant(),
                   .NumeroLinea = i + 1
                   }

                If cambio.TipoPrecio <> "FCE" AndAlso cambio.TipoPrecio <> "RET" Then Throw New InvalidDataException("Línea " & (i + 1).ToString() & ": tipo de precio no soportado.")
                ' The product identifier may come from any one of ISBN, EAN or reference.
                If cambio.Isbn.Length = 0 AndAlso cambio.Ean.Length = 0 AndAlso cambio.Referencia.Length = 0 Then Throw New InvalidDataException("Línea " & (i + 1).ToString() & ": no hay identificador de producto (ISBN/EAN/REF).")

                If moneda = "CLP" Then
                    ' CLP amounts, already scaled by ParseImporteSinli, are rounded to whole
                    ' pesos with banker's rounding. Example: "000000000123456"
                    ' gives 1234.56, then 1235.
                    cambio.PrecioSinIva = Decimal.Round(cambio.PrecioSinIva, 0)
                    cambio.PrecioConIva = Decimal.Round(cambio.PrecioConIva, 0)
                End If

                cambios.Add(cambio)
            Next

            ' This is reached when every line after the supplier line is empty.
            If cambios.Count = 0 Then Throw New InvalidDataException("El archivo CAMPRE no contiene líneas de detalle.")

            Return cambios
        End Function

        Private Shared Function ParseFechaSinli(valor As String) As Date
            Dim fecha As Date
            ' The value must be exactly eight digits in year-month-day order under the invariant
            ' culture. Anything else, including an impossible day, is rejected.
            If Not Date.TryParseExact(valor, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, fecha) Then Throw New InvalidDataException("Fecha inválida en cabecera CAMPRE: " & valor & ".")
            Return fecha
        End Function

        Private Shared Function ParseImporteSinli(valor As String, numeroLinea As Integer) As Decimal
            Dim importe As Decimal
            ' NumberStyles.Integer allows surrounding whitespace and a leading sign but no decimal
            ' point, so the last two digits are implied decimals. For example, "000000000001995"
            ' parses to 1995 and returns 19.95, and a VAT field "0000400" gives 4.00.
            If Not Decimal.TryParse(valor, NumberStyles.Integer, CultureInfo.InvariantCulture, importe) Then Throw New InvalidDataException("El importe en la línea " & numeroLinea.ToString() & " no es un número válido.")
            Return importe / 100D
        End Function

    End Class

End Namespace

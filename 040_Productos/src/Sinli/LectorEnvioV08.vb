' Reads a SINLI shipment file (header format version 8) into an EnvioSinli, throwing
' InvalidDataException with a Spanish message at the first field or record that breaks the
' expected fixed-width layout. Leer loads all lines, validates the identification line and the
' document data line, fills the shipment header, then walks the record lines by their two-letter
' type. Book lines go through CrearLineaLibro, which in turn uses CrearFecha and CrearDec for
' dates and implied-decimal amounts. When the currency is PTA, expenses and line prices are
' converted to euros with the fixed peseta rate and rounded to two decimals.
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace Sinli
'  Lectura de envios formato Sinli v0.8
Public Class LectorEnvioV08

  Const cLiNumeroLinea = 117
  Const cLiTipoPrecio = 121
  Const cLiNovedad = 309
  Const cLiAutores = 29
  Const cLiTirada = 41
  Const cLiFechaDevolucion = 111
  Private Const cCambioPeseta As Decimal = 166.386D

  Shared Function Leer(ByVal ruta As String) As EnvioSinli

    ' A blank path is reported as a missing file rather than as an argument error.
    If String.IsNullOrWhiteSpace(ruta) OrElse Not File.Exists(ruta) Then Throw New FileNotFoundException("No se encuentra el fichero", ruta)

    '  tomar lineas del envio
    Dim lineas As New List(Of String)
    ' Windows-1252 is the default, but the True flag lets a byte order mark at the start of the
    ' file override it.
    Using reader As New StreamReader(ruta, Encoding.GetEncoding(1252), True)
      While Not reader.EndOfStream
        lineas.Add(reader.ReadLine())
      End While
    End Using

    ' comprobaciones generales
    If lineas.Count < 4 Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: son necesarias 4 líneas de cabecera")

    ' comprobar cabicera
    Dim cabecera As String = lineas(0)
    ' Identification line must be exactly 50 characters, with "EDICONDIST" at columns 10-19,
    ' "SINL" at 45-48 and the version digit "8" at column 49.
    If cabecera.Length <> 50 OrElse cabecera.Substring(10, 10) <> "EDICONDIST" OrElse
       cabecera.Substring(45, 4).Trim <> "SINL" OrElse
       cabecera.Substring(49, 1) <> "8" Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea de cabecera no cumple las especificaciones")

    ' tomar datos de la cabecera
    Dim datos As String = lineas(1)
    ' Data line must be exactly 120 characters, and columns 88-104 must hold seventeen zeros.
    If datos.Length <> 120 OrElse
       datos.Substring(88, 17) <> "00000000000000000" Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea de datos no cumple las especificaciones")

    ' crear envio
    Dim r As New EnvioSinli
    r.Proveedor = datos.Substring(10, 24).Trim
    r.Cliente = datos.Substring(34, 14).Trim
    r.NumeroAlbaran = datos.Substring(48, 14).Trim
    r.FechaDocumento = CrearFecha(datos.Substring(62, 8), "la fecha del documento")
    r.TipoDocumento = datos.Substring(70, 6).Trim.ToUpperInvariant
    r.TipoEnvio = datos.Substring(76, 8).Trim.ToUpperInvariant
    r.Feria = datos.Substring(84, 4).Trim.ToUpperInvariant
    ' Goes through CrearDec, so the 15 digits carry two implied decimals.
    r.Gastos = CrearDec(datos.Substring(92, 15), "los gastos")
    ' Not trimmed, so the three characters must match "EUR" or "PTA" exactly for the check further
    ' down.
    r.Moneda = datos.Substring(107, 3).ToUpperInvariant
    r.Buzon = datos.Substring(110, 10).Trim


    r.Lineas = New List(Of LineaEnvioSinli)
    r.Mensajes = New List(Of String)

    ' Comprobaciones generales
    With r
      If (.NumeroAlbaran.Length = 0) Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea de datos no cumple las especificaciones, el numero de albaran es obligatorio")
      If .TipoDocumento <> "30" AndAlso .TipoDocumento <> "20" Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea de datos no cumple las especificaciones, el tipo de documento no es soportado")
      ' The spaces are removed and a case-insensitive substring search is done, so any TipoEnvio
      ' that appears anywhere inside the joined text "CARG,PEDI,SROURA,VETEPA,VETEND" is accepted.
      If "CARG, PEDI, SROURA, VETEPA, VETEND".Replace(" ", "").IndexOf(.TipoEnvio, StringComparison.OrdinalIgnoreCase) < 0 Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea de datos no cumple las especificaciones, el tipo de envio no es soportado")
      If .Feria <> "NA" AndAlso .Feria <> "MADR" Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea de datos no cumple las especificaciones, la feria no es soportada")
      If .Moneda <> "EUR" AndAlso .Moneda <> "PTA" Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea de datos no cumple las especificaciones, la moneda no es soportada")
      ' Expenses are turned into euros, for example 1000 PTA gives 1000 / 166.386 = 6.0101...,
      ' rounded to 6.01.
      If .Moneda = "PTA" Then .Gastos = Decimal.Round(.Gastos / cCambioPeseta, 2)
    End With


    ' leer lineas de datos
    For x = 2 To lineas.Count - 4
      ' x is zero-based and the loop runs from index 2 to Count-4, so with 10 lines indexes 2 to 6
      ' are read; messages report x + 1 as the line number.
      Dim linea = lineas(x)
      If linea.Length = 0 Then Continue For
      Dim tipoRegistro As String = linea.Substring(0, 2)
      ' Every record type has its own exact length; only LI records become lines, FT records are
      ' counted and GR records add a message, while DV and RQ are only length-checked.
      If tipoRegistro = "LI" Then
        ' linea de albaran
        If linea.Length <> 325 Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & (x + 1).ToString & " : no cumple las especificaciones")
        r.Lineas.Add(CrearLineaLibro(linea, x + 1, r.Moneda))
      ElseIf tipoRegistro = "DV" Then
        ' linea de devolucion
        If linea.Length <> 258 Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & (x + 1).ToString & " : no cumple las especificaciones")
      ElseIf tipoRegistro = "RQ" Then
        ' linea de pedido
        If linea.Length <> 145 Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & (x + 1).ToString & " : no cumple las especificaciones")
      ElseIf tipoRegistro = "FT" Then
        ' factura
        If linea.Length <> 94 Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & (x + 1).ToString & " : no cumple las especificaciones")
        r.EstadosIncluidos += 1
      ElseIf tipoRegistro = "GR" Then
        ' mensaje
        If linea.Length <> 96 Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & (x + 1).ToString & " : no cumple las especificaciones")
        ' Message text is columns 36-95, the last 60 characters of a 96-character GR record.
        r.Mensajes.Add(linea.Substring(36, 60).Trim)
      Else
        ' error
        Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & (x + 1).ToString & " : no cumple las especificaciones, el campo de Tipo de Registro no tiene un valor soportado")
      End If
    Next

    ' Only LI records add to Lineas, so a shipment without any book line is rejected.
    If r.Lineas.Count = 0 Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: el envio debe de incluir al menos una linea de albaran o devolución")

    Return r
  End Function

  ''' <summary>
  ''' Parses one 325-character LI record into a LineaEnvioSinli, validating quantity, identifiers,
  ''' novelty and price-type codes, and converting prices to euros when pMoneda is "PTA".
  ''' </summary>
  Private Shared Function CrearLineaLibro(ByVal linea As String, ByVal pNumerolinea As Integer, ByVal pMoneda As String) As LineaEnvioSinli

    ' estudiar fecha devolucion
    Dim fecha As Date? = Nothing

    Dim unidades As Decimal
    ' Quantity is a plain integer in columns 88-92 with no implied decimals; a non-numeric value
    ' or anything not greater than zero takes the Else branch and throws.
    If Decimal.TryParse(linea.Substring(88, 5), NumberStyles.Integer, CultureInfo.InvariantCulture, unidades) AndAlso unidades > 0 Then
    Else
      Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & pNumerolinea.ToString & " : no cumple las especificaciones, la cantidad debe ser mayor que cero")
    End If

    fecha = Nothing
    ' Four blank characters leave FechaDevolucion as Nothing; any other text must pass
    ' CrearFecha's exact yyyyMMdd parse or the line is rejected.
    Dim d = linea.Substring(141, 4).Trim
    If d.Length > 0 Then
      fecha = CrearFecha(d, "la fecha de devolucion de la linea # " & pNumerolinea.ToString)
    End If

    ' retornar linea
    Dim r As New LineaEnvioSinli With {
        .Isbn = linea.Substring(10, 15).Trim,
        .Ean = linea.Substring(25, 13).Trim,
        .Referencia = linea.Substring(38, 15).Trim,
        .Titulo = linea.Substring(53, 35).Trim,
        .Cantidad = unidades,
        .PrecioSinIva = CrearDec(linea.Substring(93, 11), "el Precio sin Impuestos de la linea # " & pNumerolinea.ToString),
        .PrecioConIva = CrearDec(linea.Substring(104, 11), "el Precio con Impuestos de la linea # " & pNumerolinea.ToString),
        .Descuento = CrearDec(linea.Substring(115, 4), "el Descuento de la linea # " & pNumerolinea.ToString),
        .PorcentajeIva = CrearDec(linea.Substring(119, 4), "el porcentaje del IVA de la linea # " & pNumerolinea.ToString),
        .Novedad = linea.Substring(123, 1).ToUpperInvariant,
        .TipoPrecio = linea.Substring(124, 3).ToUpperInvariant,
        .FechaDevolucion = fecha,
        .CodigoPedido = linea.Substring(139, 14).Trim,
        .Autores = linea.Substring(153, 9).Trim,
        .TipoPrecioLibre = linea.Substring(250, 1).Trim.ToUpperInvariant,
        .NumeroLinea = pNumerolinea
        }

    ' comprobaciones especiales
    With r
      ' At least one of ISBN, EAN or internal reference must be present to identify the book.
      If .Isbn.Length = 0 AndAlso
         .Ean.Length = 0 AndAlso
         .Referencia.Length = 0 Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & pNumerolinea.ToString & " : no cumple las especificaciones, es obligatorio uno de los tres campos referencia: ISBN, EAN o referencia")

      If .Novedad <> "V" AndAlso .Novedad <> "D" Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & pNumerolinea.ToString & " : no cumple las especificaciones, el campo Novedad del envio no es soportado")
      If .TipoPrecio <> "NET" AndAlso .TipoPrecio <> "BRU" Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & pNumerolinea.ToString & " : no cumple las especificaciones, el campo Tipo de Precio no es soportado")
      ' For gross prices the free-price flag may only be empty or "V".
      If .TipoPrecio = "BRU" Then If (.TipoPrecioLibre <> "" AndAlso .TipoPrecioLibre <> "V") Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & pNumerolinea.ToString & " : no cumple las especificaciones, el campo Tipo de Precio Libre no es soportado")
      If .TipoPrecio = "NET" Then If .TipoPrecioLibre.Length > 1 Then If (.TipoPrecioLibre <> "" AndAlso .TipoPrecioLibre <> "V") Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: la linea # " & pNumerolinea.ToString & " : no cumple las especificaciones, el campo Tipo de Precio Libre no es soportado para precio neto")

      ' Conversion runs after all checks; Descuento and PorcentajeIva are left unchanged.
      If pMoneda = "PTA" Then
        .PrecioSinIva = Decimal.Round(.PrecioSinIva / cCambioPeseta, 2)
        .PrecioConIva = Decimal.Round(.PrecioConIva / cCambioPeseta, 2)
      End If

    End With

    Return r

  End Function

  ''' <summary>
  ''' Requires exactly eight digits in year-month-day order; blanks or any other layout throw, and
  ''' pMensaje names the offending field in the message.
  ''' </summary>
  Private Shared Function CrearFecha(ByVal pTexto As String, ByVal pMensaje As String) As Date
    Dim r As Date
    If Not Date.TryParseExact(pTexto, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, r) Then
      Throw New InvalidDataException("Error al procesar envio en formato SINLI: " & pMensaje & " no es válida: " & pTexto & ", el formato debe ser yyyymmdd")
    End If
    Return r
  End Function

  ''' <summary>
  ''' Amounts are stored without a decimal point and carry two implied decimals, so
  ''' "000000000012345" parses to 12345 and returns 123.45, and a "2100" VAT field returns 21.00.
  ''' </summary>
  Private Shared Function CrearDec(ByVal pTexto As String, ByVal pMensaje As String) As Decimal
    Dim r As Decimal
    ' NumberStyles.Number allows surrounding spaces, a sign and thousands separators under the
    ' invariant culture; text that still fails to parse throws with pMensaje naming the field.
    If Not Decimal.TryParse(pTexto, NumberStyles.Number Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, r) Then Throw New InvalidDataException("Error al procesar envio en formato SINLI: " & pMensaje & ", el valor debe ser un número")
    Return r / 100
  End Function

End Class
End Namespace

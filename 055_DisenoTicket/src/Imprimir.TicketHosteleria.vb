' Builds the text of a ticket for the sale idVentaHosteleria as one string, laid out in rows about
' anchoTotal characters wide. BuildTicketText reads the sale's item rows and its charge row
' through _connection, then writes the items, the discount, coupon and additional rows, and the
' total. Outside operativaCamarero mode it adds the importeEntregado and change rows and an
' optional detail block. It then appends five configurable text blocks passed through
' ReemplazarVariables and AjustarAncho, an optional free-text block wrapped to width, and
' ReadLineCount trailing row endings.
Imports Resources

Partial Public Class Imprimir

    Dim _decimalPlaces As Integer
    ''' <summary>
    ''' Upper-cased in BuildTicketText and compared with a fixed decoded string to choose which
    ''' label the total row uses.
    ''' </summary>
    Dim Mode As String

    ''' <summary>
    ''' Returns the whole ticket body; anchoTotal is the row width used by every padding loop, and
    ''' decimales controls both quantity rounding and FormatNumber output. idVentaHosteleria of -1
    ''' or below skips all sale queries and prints a fixed total row instead.
    ''' </summary>
    Private Function BuildTicketText(anchoTotal As Integer, idVentaHosteleria As Integer, decimales As Integer, operativaCamarero As Boolean, permitirImpremirPivate As Boolean, Optional ByVal importeEntregado As String = "", Optional ByVal importeCambio As String = "") As String
        Dim msg As String = ""
        Dim oDR As DataTableReader
        Dim totalCobrar As Double = 0
        Dim mensajeDetalleTotal As String = ""
        ' The ticket always opens with a full-width separator, whatever the sale id.
        msg = LineaSeparadora(anchoTotal) + ResourceStrings.DecodeString(23585)

        If idVentaHosteleria > -1 Then
            Dim Total As Double = 0
            Dim sLineasDetalle As String = ""
            ' Header row of the detail block; it is built here but only printed later, and only if
            ' the parameterless query at the end of the cash section returns a row.
            mensajeDetalleTotal = FormatearFila(ResourceStrings.DecodeString(50341) + PrefijoLinea(), ResourceStrings.DecodeString(18687), ResourceStrings.DecodeString(18661), anchoTotal) + ResourceStrings.DecodeString(23585)

            Dim sql As String
            sql = ""
            sql = ResourceStrings.DecodeString(50352) & idVentaHosteleria & ResourceStrings.DecodeString(34637)
            ' Waiter mode reads the item rows from a different query, built with the same id and
            ' suffix.
            If operativaCamarero Then
                sql = ResourceStrings.DecodeString(50856) & idVentaHosteleria & ResourceStrings.DecodeString(34637)
            End If
            Dim cantidad As Double
            Dim Pvp As Double
            Dim precio2 As Double
            oDR = _connection.ConsultaBD_DataTableReader(sql)
            While oDR.Read
                cantidad = CDbl(oDR(ResourceStrings.DecodeString(34777)))
                ' Quantities are rounded half away from zero, so 2.5 with decimales 0 becomes 3,
                ' not 2.
                cantidad = Math.Round(cantidad, decimales, MidpointRounding.AwayFromZero)

                Pvp = CDbl(oDR(ResourceStrings.DecodeString(6042)))
                If oDR(ResourceStrings.DecodeString(34071)) = 0 Then
                    Pvp = CDbl(oDR(ResourceStrings.DecodeString(6042)))
                Else
                    Pvp = CDbl(oDR(ResourceStrings.DecodeString(6042)) - cantidad)
                End If
                ' Pvp is cut toward zero at two places regardless of decimales, so 3.459 becomes
                ' 3.45 and -3.459 becomes -3.45.
                Pvp = CDbl(System.Math.Truncate(100D * CDec(Pvp)) / 100D)
                ' precio2, not the truncated Pvp, is what is summed into Total, so the printed
                ' total can differ from the sum of the printed Pvp values.
                precio2 = CDbl(oDR(ResourceStrings.DecodeString(6042)))
                If oDR(ResourceStrings.DecodeString(51328)) = True Then
                    precio2 = CDbl(oDR(ResourceStrings.DecodeString(6042)) - oDR(ResourceStrings.DecodeString(34777)))
                End If

                Total += precio2
                ' Short item row with an empty middle column, printed directly under the total;
                ' the fuller row with Pvp goes into mensajeDetalleTotal instead.
                sLineasDetalle += FormatearFila(PrefijoLinea() + ResourceStrings.DecodeString(28706) & oDR(ResourceStrings.DecodeString(34856)) & ResourceStrings.DecodeString(51361), "", FormatNumber(cantidad, decimales), anchoTotal) + ResourceStrings.DecodeString(23585)
                mensajeDetalleTotal += FormatearFila(oDR(ResourceStrings.DecodeString(34856)) & ResourceStrings.DecodeString(51361), FormatNumber(Pvp, decimales), FormatNumber(cantidad, decimales), anchoTotal) + ResourceStrings.DecodeString(23585)
            End While

            Dim textoTotal As String = ResourceStrings.DecodeString(51366)
            If UCase(Mode) = ResourceStrings.DecodeString(51387) Then
                textoTotal = ResourceStrings.DecodeString(51402)
            End If

            ' Total is rounded half away from zero and turned into text with CStr, not
            ' FormatNumber, so it carries no grouping and drops trailing zeros: 12.50 prints as
            ' 12.5.
            msg += FormatearFila(textoTotal, "", CStr(Math.Round(Total, decimales, MidpointRounding.AwayFromZero)), anchoTotal) + ResourceStrings.DecodeString(23585)
            msg += sLineasDetalle

            ' The charge row comes from one of two tables depending on operativaCamarero, keyed by
            ' the same sale id.
            Dim tablaVentas As String = ResourceStrings.DecodeString(51419)
            If operativaCamarero Then
                tablaVentas = ResourceStrings.DecodeString(38872)
            End If

            Dim oDRCobro As DataTableReader
            oDRCobro = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(51452) + tablaVentas + ResourceStrings.DecodeString(34006) & idVentaHosteleria)
            ' Only the first charge row is used; if none exists, totalCobrar stays 0 and no
            ' discount, coupon, additional or total rows are written.
            If oDRCobro.Read Then
                totalCobrar = CDbl(oDRCobro(ResourceStrings.DecodeString(6042)))

                ' The discount row is printed for any non-null, non-zero value, negative included.
                ' Its label is padded until the label is at least anchoTotal minus the amount
                ' length, so with anchoTotal 32 and amount 5.00 the label grows to 28 characters
                ' and the amount ends at column 32.
                If Not IsDBNull(oDRCobro(ResourceStrings.DecodeString(51481))) Then
                    If oDRCobro(ResourceStrings.DecodeString(51481)) <> 0 Then
                        Dim importeDescuento As String = FormatNumber(oDRCobro(ResourceStrings.DecodeString(51481)), decimales)
                        Dim textoDescuento As String = ResourceStrings.DecodeString(51490) & oDRCobro(ResourceStrings.DecodeString(51501)) & ResourceStrings.DecodeString(51361)
                        While textoDescuento.Length < anchoTotal - importeDescuento.Length
                            textoDescuento += ResourceStrings.DecodeString(28706)
                        End While
                        msg += textoDescuento + importeDescuento + ResourceStrings.DecodeString(23585)
                    End If
                End If

                ' Same layout and rule as the discount row, taken from the coupon columns.
                If Not IsDBNull(oDRCobro(ResourceStrings.DecodeString(51520))) Then
                    If oDRCobro(ResourceStrings.DecodeString(51520)) <> 0 Then
                        Dim importeCupon As String = FormatNumber(oDRCobro(ResourceStrings.DecodeString(51520)), decimales)
                        Dim textoDescuentoCupon As String = ResourceStrings.DecodeString(51551) & oDRCobro(ResourceStrings.DecodeString(51574)) & ResourceStrings.DecodeString(51361)
                        While textoDescuentoCupon.Length < anchoTotal - importeCupon.Length
                            textoDescuentoCupon += ResourceStrings.DecodeString(28706)
                        End While
                        msg += textoDescuentoCupon + importeCupon + ResourceStrings.DecodeString(23585)
                    End If
                End If

                If Not IsDBNull(oDRCobro(ResourceStrings.DecodeString(34104))) Then
                    ' Unlike discount and coupon, the additional amount is printed only when
                    ' strictly greater than zero.
                    If oDRCobro(ResourceStrings.DecodeString(34104)) > 0 Then
                        Dim importeAdicional As String = FormatNumber(oDRCobro(ResourceStrings.DecodeString(34104)), decimales)
                        Dim textoAdicional As String = ResourceStrings.DecodeString(51615)
                        While textoAdicional.Length < anchoTotal - importeAdicional.Length
                            textoAdicional += ResourceStrings.DecodeString(28706)
                        End While
                        msg += textoAdicional + importeAdicional + ResourceStrings.DecodeString(23585)
                    End If
                End If

                ' An 11-wide separator centred in the row sets the total apart from the
                ' adjustments above it.
                msg += CentrarTexto(LineaSeparadora(11), anchoTotal) + ResourceStrings.DecodeString(23585)

                ' The total row is built in two stages of left padding. First the amount is grown
                ' to at least anchoTotal/2 minus the label length, then the label is put in front
                ' and the whole row is padded on the left to anchoTotal.
                Dim lineaTotal As String = FormatNumber(oDRCobro(ResourceStrings.DecodeString(6042)), decimales)
                If operativaCamarero Then
                    lineaTotal = ResourceStrings.DecodeString(312) + lineaTotal
                End If
                ' anchoTotal/2 is floating division: with anchoTotal 41 and a 6-character label
                ' the limit is 14.5, so the amount must reach 15 characters. A value already
                ' longer is never cut, so the row can exceed anchoTotal.
                While lineaTotal.Length < anchoTotal / 2 - ResourceStrings.DecodeString(51640).Length
                    lineaTotal = ResourceStrings.DecodeString(28706) + lineaTotal
                End While
                lineaTotal = ResourceStrings.DecodeString(51640) + lineaTotal
                While lineaTotal.Length < anchoTotal
                    lineaTotal = ResourceStrings.DecodeString(28706) + lineaTotal
                End While
                msg += lineaTotal + ResourceStrings.DecodeString(23585)
            End If
        Else
            ' With no sale, a fixed decoded value takes the place of the amount, padded by the
            ' same two-stage rule as the total row.
            Dim lineaTotalSinVenta As String = ResourceStrings.DecodeString(19173)
            While lineaTotalSinVenta.Length < anchoTotal / 2 - ResourceStrings.DecodeString(51640).Length
                lineaTotalSinVenta = ResourceStrings.DecodeString(28706) + lineaTotalSinVenta
            End While
            lineaTotalSinVenta = ResourceStrings.DecodeString(51640) + lineaTotalSinVenta
            While lineaTotalSinVenta.Length < anchoTotal
                lineaTotalSinVenta = ResourceStrings.DecodeString(28706) + lineaTotalSinVenta
            End While
            msg += lineaTotalSinVenta + ResourceStrings.DecodeString(23585)
        End If

        ' The importeEntregado and change rows and the detail block are only written outside
        ' waiter mode.
        If Not operativaCamarero Then
            ' An empty importeEntregado skips both rows. A non-empty one must convert with CDbl
            ' under the current culture, or the conversion on the change row throws.
            If importeEntregado.Length > 0 Then
                Dim lineaEntregado As String = importeEntregado
                While lineaEntregado.Length < anchoTotal / 2 - ResourceStrings.DecodeString(51653).Length
                    lineaEntregado = ResourceStrings.DecodeString(28706) + lineaEntregado
                End While
                lineaEntregado = ResourceStrings.DecodeString(51653) + lineaEntregado
                While lineaEntregado.Length < anchoTotal
                    lineaEntregado = ResourceStrings.DecodeString(28706) + lineaEntregado
                End While
                msg += lineaEntregado + ResourceStrings.DecodeString(23585)

                Dim lineaCambio As String = ResourceStrings.DecodeString(16303)
                ' When totalCobrar exceeds importeEntregado, the printed value is the difference,
                ' e.g. 20 - 15 gives 5.00 with decimales 2; otherwise the caller's importeCambio
                ' text is printed. totalCobrar is 0 when no charge row was read, so any positive
                ' importeEntregado takes the second branch.
                If totalCobrar > CDbl(importeEntregado) Then
                    lineaCambio = FormatNumber(totalCobrar - CDbl(importeEntregado), decimales)
                    While lineaCambio.Length < anchoTotal / 2 - ResourceStrings.DecodeString(51670).Length
                        lineaCambio = ResourceStrings.DecodeString(28706) + lineaCambio
                    End While
                    ' This branch pads with one decoded label's length but prefixes a different
                    ' one, so the final left pad is what brings the row to anchoTotal.
                    lineaCambio = ResourceStrings.DecodeString(51685) + lineaCambio
                Else
                    lineaCambio = importeCambio
                    While lineaCambio.Length < anchoTotal / 2 - ResourceStrings.DecodeString(51670).Length
                        lineaCambio = ResourceStrings.DecodeString(28706) + lineaCambio
                    End While
                    lineaCambio = ResourceStrings.DecodeString(51670) + lineaCambio
                End If
                While lineaCambio.Length < anchoTotal
                    lineaCambio = ResourceStrings.DecodeString(28706) + lineaCambio
                End While
                msg += lineaCambio + ResourceStrings.DecodeString(23585)
            End If

            ' Any row from this parameterless query turns on the detail block. With no sale,
            ' mensajeDetalleTotal is still empty, so only the two separators appear.
            oDR = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(51698))
            If oDR.Read Then
                msg += ResourceStrings.DecodeString(23585)
                msg += LineaSeparadora(anchoTotal) + ResourceStrings.DecodeString(23585)
                msg += mensajeDetalleTotal
                msg += LineaSeparadora(anchoTotal) + ResourceStrings.DecodeString(23585)
            End If
        End If

        Dim texto As String
        texto = ""
        ' Five text blocks follow the same pattern, each from its own query. The first row's text
        ' field, if not null, has its variables substituted for this sale with both trailing flags
        ' False, and is then fitted to anchoTotal. Each block appends a row ending even when its
        ' text is empty.
        oDR = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(51894))
        If oDR.Read Then
            If Not IsDBNull(oDR(ResourceStrings.DecodeString(47350))) Then
                texto = ReemplazarVariables(CStr(oDR(ResourceStrings.DecodeString(47350))), idVentaHosteleria, decimales, operativaCamarero, permitirImpremirPivate, False, False)
            End If
        End If
        texto = AjustarAncho(texto, anchoTotal)
        msg += texto + ResourceStrings.DecodeString(23585)

        texto = ""
        oDR = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(51991))
        If oDR.Read Then
            If Not IsDBNull(oDR(ResourceStrings.DecodeString(47350))) Then
                texto = ReemplazarVariables(CStr(oDR(ResourceStrings.DecodeString(47350))), idVentaHosteleria, decimales, operativaCamarero, permitirImpremirPivate, False, False)
            End If
        End If
        texto = AjustarAncho(texto, anchoTotal)
        msg += texto + ResourceStrings.DecodeString(23585)

        texto = ""
        oDR = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(52088))
        If oDR.Read Then
            If Not IsDBNull(oDR(ResourceStrings.DecodeString(47350))) Then
                texto = ReemplazarVariables(CStr(oDR(ResourceStrings.DecodeString(47350))), idVentaHosteleria, decimales, operativaCamarero, permitirImpremirPivate, False, False)
            End If
        End If
        texto = AjustarAncho(texto, anchoTotal)
        msg += texto + ResourceStrings.DecodeString(23585)

        texto = ""
        oDR = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(52185))
        If oDR.Read Then
            If Not IsDBNull(oDR(ResourceStrings.DecodeString(47350))) Then
                texto = ReemplazarVariables(CStr(oDR(ResourceStrings.DecodeString(47350))), idVentaHosteleria, decimales, operativaCamarero, permitirImpremirPivate, False, False)
            End If
        End If
        texto = AjustarAncho(texto, anchoTotal)
        msg += texto + ResourceStrings.DecodeString(23585)

        texto = ""
        oDR = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(52282))
        If oDR.Read Then
            If Not IsDBNull(oDR(ResourceStrings.DecodeString(47350))) Then
                texto = ReemplazarVariables(CStr(oDR(ResourceStrings.DecodeString(47350))), idVentaHosteleria, decimales, operativaCamarero, permitirImpremirPivate, False, False)
            End If
        End If
        texto = AjustarAncho(texto, anchoTotal)
        msg += texto + ResourceStrings.DecodeString(23585)

        Dim i As Integer
        ' The free-text block is skipped in waiter mode and is not passed through
        ' ReemplazarVariables.
        If Not operativaCamarero Then
            texto = ""
            oDR = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(52379))
            If oDR.Read Then
                If Not IsDBNull(oDR(ResourceStrings.DecodeString(47350))) Then
                    texto = CStr(IIf(IsDBNull(oDR(ResourceStrings.DecodeString(47350))), "", oDR(ResourceStrings.DecodeString(47350))))
                    If texto.Length > 0 Then
                        ' Existing row endings are removed so the text can be rewrapped into fixed
                        ' chunks.
                        texto = texto.Replace(ResourceStrings.DecodeString(23585), "")
                        msg += ResourceStrings.DecodeString(23585)
                        ' Mid splits the text into anchoTotal-wide pieces; 70 characters at width
                        ' 32 start at 1, 33 and 65, giving rows of 32, 32 and 6. anchoTotal must
                        ' be positive, since a zero step never advances i.
                        If texto.Length > anchoTotal Then
                            i = 1
                            While i <= texto.Length
                                msg += Mid(texto, i, anchoTotal) + ResourceStrings.DecodeString(23585)
                                i = i + anchoTotal
                            End While
                        Else
                            msg += texto + ResourceStrings.DecodeString(23585)
                        End If
                    End If
                End If
            End If
        End If

        ' ReadLineCount decides how many row endings close the ticket; zero or a negative count
        ' adds none, because the For loop does not run.
        Dim espacios As Integer = ReadLineCount()
        For index As Integer = 1 To espacios
            msg += ResourceStrings.DecodeString(23585)
        Next
        Return msg
    End Function

End Class

' Builds two printable ticket sections as plain strings sized to a column width, filling them from
' readers returned by _connection.ConsultaBD_DataTableReader for queries built from decoded
' resource strings plus an account or ticket number. BuildTicketBody lists one line per item row
' and then, from a separate totals row, adds optional amount lines and a padded total line,
' followed by a date and time line. BuildTicketDetail writes header lines from one query, centred
' fields from the ticket's first row and one centred value per row. It then cuts a footer text
' into width-sized pieces. Both methods finish by appending ReadLineCount() extra copies of the
' string from DecodeString(23585).
Imports Resources

Partial Public Class Imprimir

    ''' <summary>
    ''' The decimalPlaces argument only affects FormatNumber output; the amounts themselves are
    ''' already cut to two decimals before formatting.
    ''' </summary>
    Private Function BuildTicketBody(ByVal width As Integer, ByVal accountNumber As Integer, ByVal decimalPlaces As Integer) As String
        Dim texto As String = ""
        Dim lector As DataTableReader

        Dim total As Double = 0

        texto = BuildSeparator(width) & ResourceStrings.DecodeString(23585)

        Dim detalle As String = ""
        Dim query As String = ""

        query = ResourceStrings.DecodeString(53375) & accountNumber & ResourceStrings.DecodeString(52736)

        ' Each row read here adds one detail line, so an empty result leaves only the opening
        ' separator before the totals part.
        lector = _connection.ConsultaBD_DataTableReader(query)
        Dim importe As Double
        Dim diferencia As Double

        While lector.Read
            importe = lector(ResourceStrings.DecodeString(34777))

            ' Truncates toward zero rather than rounding, via Decimal arithmetic: 12.349 becomes
            ' 1234.9, then 1234, then 12.34, while -1.239 becomes -1.23.
            importe = CDbl(Math.Truncate(100D * CDec(importe)) / 100D)
            diferencia = lector(ResourceStrings.DecodeString(6042)) - importe
            diferencia = Math.Truncate(100.0 * diferencia) / 100.0

            detalle = detalle & FormatDetailLine(GetDetailPrefix() & ResourceStrings.DecodeString(28706) & lector(ResourceStrings.DecodeString(34856)) & ResourceStrings.DecodeString(51361), "", FormatNumber(importe, decimalPlaces), width) & ResourceStrings.DecodeString(23585)
        End While

        texto = texto & detalle

        ' The totals query is keyed only by the account number and only its first row is read; if
        ' it returns no row, the whole block up to the trailing lines is skipped.
        lector = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(53639) & accountNumber)

        If lector.Read Then
            total = lector(ResourceStrings.DecodeString(6042))

            If Not IsDBNull(lector(ResourceStrings.DecodeString(51481))) Then

                ' Here and in the next block a nonzero value prints, so negative amounts also
                ' appear, whereas the third block below prints only values greater than zero.
                If lector(ResourceStrings.DecodeString(51481)) <> 0 Then
                    Dim iva As String = FormatNumber(lector(ResourceStrings.DecodeString(51481)), decimalPlaces)
                    Dim detalleiva As String = ResourceStrings.DecodeString(51490) & lector(ResourceStrings.DecodeString(51501)) & ResourceStrings.DecodeString(51361)

                    ' The label grows with the padding string from 28706 until its length reaches
                    ' width - iva.Length, pushing the amount to the right edge. With width 40 and
                    ' "16.00" the label stops at 35 or more. A label already longer than that gets
                    ' no padding and the line runs past width.
                    While detalleiva.Length < width - iva.Length

                        detalleiva = detalleiva & ResourceStrings.DecodeString(28706)
                    End While

                    texto = texto & detalleiva & iva & ResourceStrings.DecodeString(23585)

                End If
            End If

            If Not IsDBNull(lector(ResourceStrings.DecodeString(51520))) Then

                If lector(ResourceStrings.DecodeString(51520)) <> 0 Then
                    Dim iva As String = FormatNumber(lector(ResourceStrings.DecodeString(51520)), decimalPlaces)
                    Dim detalleiva As String = ResourceStrings.DecodeString(51551) & lector(ResourceStrings.DecodeString(51574)) & ResourceStrings.DecodeString(51361)

                    While detalleiva.Length < width - iva.Length

                        detalleiva = detalleiva & ResourceStrings.DecodeString(28706)
                    End While

                    texto = texto & detalleiva & iva & ResourceStrings.DecodeString(23585)

                End If
            End If

            If Not IsDBNull(lector(ResourceStrings.DecodeString(34104))) Then

                If lector(ResourceStrings.DecodeString(34104)) > 0 Then
                    Dim ips As String = FormatNumber(lector(ResourceStrings.DecodeString(34104)), decimalPlaces)
                    Dim detalleIEPS As String = ResourceStrings.DecodeString(51615)

                    While detalleIEPS.Length < width - ips.Length
                        detalleIEPS = detalleIEPS & ResourceStrings.DecodeString(28706)
                    End While

                    texto = texto & detalleIEPS & ips & ResourceStrings.DecodeString(23585)
                End If
            End If

            ' This separator is always built for 11 columns and then aligned to the right,
            ' whatever the ticket width.
            texto = texto & AlignRight(BuildSeparator(11), width) & ResourceStrings.DecodeString(23585)

            Dim cadtot As String = FormatNumber(lector(ResourceStrings.DecodeString(6042)), decimalPlaces)

            ' The / operator gives a Double, so for width 40 the amount is left-padded to 20 minus
            ' the label length. Once the label is prepended, the amount ends at column 20 or
            ' later. The second loop then left-pads the whole string to width, which keeps the
            ' total flush right. An odd width such as 41 pads to 21.
            While cadtot.Length < width / 2 - ResourceStrings.DecodeString(51640).Length

                cadtot = ResourceStrings.DecodeString(28706) & cadtot
            End While

            cadtot = ResourceStrings.DecodeString(51640) & cadtot

            While cadtot.Length < width
                cadtot = ResourceStrings.DecodeString(28706) & cadtot
            End While

            texto = texto & cadtot & ResourceStrings.DecodeString(23585)
        End If

        texto = texto & ResourceStrings.DecodeString(23585)
        texto = texto & ResourceStrings.DecodeString(23585)
        texto = texto & ResourceStrings.DecodeString(23585)
        texto = texto & ResourceStrings.DecodeString(35409)

        texto = texto & BuildSeparator(width) & ResourceStrings.DecodeString(23585)

        Dim fecha = Date.Now.ToShortDateString
        Dim hora As String = Format(Date.Now, ResourceStrings.DecodeString(53732))
        ' The time is left-padded until it fills width minus the date length, so the date sits at
        ' the left and the time at the right edge.
        While hora.Length < width - fecha.Length
            hora = ResourceStrings.DecodeString(28706) & hora
        End While

        texto = texto & fecha & hora & ResourceStrings.DecodeString(23585)

        ' The extra trailing lines come from ReadLineCount(); zero or a negative value adds none.
        Dim nLn As Integer = ReadLineCount()

        For i As Integer = 1 To nLn
            texto = texto & ResourceStrings.DecodeString(23585)
        Next

        Return texto
    End Function

    Private Function BuildTicketDetail(ByVal width As Integer, ByVal ticketNumber As Long) As String

        Dim texto As String = ""
        Dim lector As DataTableReader
        Dim query As String = ResourceStrings.DecodeString(53743) & ticketNumber
        lector = _connection.ConsultaBD_DataTableReader(query)
        Dim lectorLineas As DataTableReader

        ' The header is built only when the ticket query returns at least one row; otherwise the
        ' result is just the ReadLineCount() trailing lines.
        If lector.Read Then
            lectorLineas = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(48402))
            While lectorLineas.Read
                ' Each header row is passed through FitText, and rows that are blank after
                ' trimming are dropped.
                Dim sNot As String = FitText(lectorLineas(ResourceStrings.DecodeString(47350)), width)
                If Trim(sNot).Length > 0 Then
                    texto = texto & sNot & ResourceStrings.DecodeString(23585)
                End If
            End While

            texto = texto & ResourceStrings.DecodeString(23585)

            Dim s As String = ResourceStrings.DecodeString(35611) & lector(ResourceStrings.DecodeString(39375)) & ResourceStrings.DecodeString(28706) & lector(ResourceStrings.DecodeString(54677))
            texto = texto & CenterText(s, width) & ResourceStrings.DecodeString(23585)


            s = ResourceStrings.DecodeString(54690) & FormatDateTime(lector(ResourceStrings.DecodeString(31583)), DateFormat.ShortDate)
            texto = texto & CenterText(s, width) & ResourceStrings.DecodeString(23585)

            s = ResourceStrings.DecodeString(54721) & FormatDateTime(lector(ResourceStrings.DecodeString(54750)), DateFormat.ShortTime)
            texto = texto & CenterText(s, width) & ResourceStrings.DecodeString(23585)

            s = ResourceStrings.DecodeString(54773) & lector(ResourceStrings.DecodeString(54812)) & ResourceStrings.DecodeString(28706) & lector(ResourceStrings.DecodeString(54825))
            texto = texto & CenterText(s, width) & ResourceStrings.DecodeString(23585)


            texto = texto & ResourceStrings.DecodeString(23585)

            s = FitText(ResourceStrings.DecodeString(54838), width)
            texto = texto & CenterText(s, width) & ResourceStrings.DecodeString(23585)

            texto = texto & BuildSeparator(width) & ResourceStrings.DecodeString(23585)

            ' The first row was already consumed by Read above, so its value is printed here and
            ' the loop continues from the second row, printing each row's value once.
            s = lector(ResourceStrings.DecodeString(54879))
            texto = texto & CenterText(s, width) & ResourceStrings.DecodeString(23585)

            While lector.Read
                s = lector(ResourceStrings.DecodeString(54879))
                texto = texto & CenterText(s, width) & ResourceStrings.DecodeString(23585)
            End While

            texto = texto & BuildSeparator(width) & ResourceStrings.DecodeString(23585)

            query = ResourceStrings.DecodeString(54894)

            ' This reuses lector, so the ticket reader is no longer reachable after this point.
            lector = _connection.ConsultaBD_DataTableReader(query)

            If lector.Read Then
                If Not IsDBNull(lector(ResourceStrings.DecodeString(45577))) Then
                    If Not lector(ResourceStrings.DecodeString(45577)).ToString.Length = 0 Then
                        ' Text longer than width is cut with 1-based Mid in steps of width: 95
                        ' characters at width 40 give pieces starting at 1, 41 and 81, with
                        ' lengths 40, 40 and 15. Text exactly width long stays on one line, and
                        ' null or empty text prints nothing.
                        If lector(ResourceStrings.DecodeString(45577)).ToString.Length > width Then
                            For p As Integer = 1 To lector(ResourceStrings.DecodeString(45577)).ToString.Length Step width
                                texto = texto & Mid(lector(ResourceStrings.DecodeString(45577)), p, width) & ResourceStrings.DecodeString(23585)
                            Next
                        Else
                            texto = texto & lector(ResourceStrings.DecodeString(45577)) & ResourceStrings.DecodeString(23585)
                        End If
                    End If
                End If
            End If
        End If


        Dim nLn As Integer = ReadLineCount()
        For i As Integer = 1 To nLn
            texto = texto & ResourceStrings.DecodeString(23585)
        Next


        Return texto
    End Function

End Class

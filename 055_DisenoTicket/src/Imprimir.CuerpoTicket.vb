' Builds the printable body of a ticket as one fixed-width text string, reading every value
' through _connection queries and appending each finished line in turn. When idTicket is -1 or
' lower, the item and amount section is skipped. Otherwise one line per item row is added,
' followed by up to three optional amount lines, a short rule and a right-aligned total. Footer
' text from six more queries follows, each passed through ParsearLineasDePieTickets. The result
' ends with as many extra separator strings as ReadLineCount returns.
Imports UtilidadesNet
Imports System.Drawing.Printing
Imports System.Math
Imports System.Windows.Forms
Imports Resources

Partial Public Class Imprimir

    Private Function BuildTicketLine(ByVal maxCaracteres As Integer, ByVal idTicket As Integer, ByVal decFormateo As Integer, Optional ByVal msg As String = "", Optional ByVal srvImagenes As String = "") As String
        Dim vtr As DataTableReader
        Dim imp As Double = 0
        ' The result starts with a full-width line from TextoTicketLinea, so it is never empty,
        ' even when no ticket is given.
        BuildTicketLine = TextoTicketLinea(maxCaracteres) & ResourceStrings.DecodeString(23585)

        Dim strSQl As String

        ' A negative idTicket skips the whole item and amount section, but the footer blocks below
        ' are still appended.
        If idTicket > -1 Then
            'Productos
            Dim resprod As String = ""
            Dim imporPRod As Double
            Dim diferencia As Double
            ' idTicket is concatenated between two decoded fragments, and every row the query
            ' returns becomes one item line.
            strSQl = ResourceStrings.DecodeString(52476) & idTicket & ResourceStrings.DecodeString(52736)
            vtr = _connection.ConsultaBD_DataTableReader(strSQl)
            While vtr.Read()
                imporPRod = vtr.Item(ResourceStrings.DecodeString(34777))
                ' Amounts are truncated, not rounded, to two decimals: 12.349 becomes 1234.9, then
                ' 1234, then 12.34.
                imporPRod = Truncate(CDec(imporPRod) * 100) / 100
                diferencia = vtr.Item(ResourceStrings.DecodeString(6042)) - imporPRod
                diferencia = Truncate(diferencia * 100) / 100
                ' Each item row becomes one ProductoTicket line of maxCaracteres width. It holds
                ' an indent, a decoded prefix and suffix around the row's field, an empty middle
                ' argument and the truncated amount formatted to decFormateo decimals.
                resprod = resprod & ProductoTicket(TextoTicketSangria() & ResourceStrings.DecodeString(28706) & vtr.Item(ResourceStrings.DecodeString(34856)) & ResourceStrings.DecodeString(51361), "", FormatNumber(imporPRod, decFormateo, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), maxCaracteres) & ResourceStrings.DecodeString(23585)
            End While
            BuildTicketLine = BuildTicketLine & resprod

            ' A second query on the same idTicket is read only once, so only its first row feeds
            ' the amount lines and the total.
            vtr = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(52825) & idTicket)

            If vtr.Read() Then
                imp = vtr.Item(ResourceStrings.DecodeString(6042))

                ' The DBNull check comes before the comparison with 0, so the comparison only ever
                ' sees a real value.
                If Not IsDBNull(vtr.Item(ResourceStrings.DecodeString(51481))) Then
                    If vtr.Item(ResourceStrings.DecodeString(51481)) <> 0 Then
                        Dim impoString = ""

                        impoString = FormatNumber(vtr.Item(ResourceStrings.DecodeString(51481)), decFormateo, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                        Dim textoADevolver As String = ResourceStrings.DecodeString(51490) & vtr.Item(ResourceStrings.DecodeString(51501)) & ResourceStrings.DecodeString(51361)

                        ' Padding is added after the label until label plus amount reach
                        ' maxCaracteres, which right-aligns the amount. For example, with width 40
                        ' and amount "12,50", the label grows to 35 characters. A label already
                        ' longer than that gets no padding and the line runs past the width.
                        While textoADevolver.Length < maxCaracteres - impoString.Length
                            textoADevolver = textoADevolver + ResourceStrings.DecodeString(28706)
                        End While

                        BuildTicketLine = BuildTicketLine + textoADevolver + impoString + ResourceStrings.DecodeString(23585)
                    End If
                End If

                If Not IsDBNull(vtr.Item(ResourceStrings.DecodeString(51520))) Then
                    ' Same layout as the block above, built from a different pair of fields and a
                    ' different label.
                    If vtr.Item(ResourceStrings.DecodeString(51520)) <> 0 Then
                        Dim impoString = ""

                        impoString = FormatNumber(vtr.Item(ResourceStrings.DecodeString(51520)), decFormateo, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                        Dim textoADevolver As String = ResourceStrings.DecodeString(51551) & vtr.Item(ResourceStrings.DecodeString(51574)) & ResourceStrings.DecodeString(51361)

                        While textoADevolver.Length < maxCaracteres - impoString.Length
                            textoADevolver = textoADevolver + ResourceStrings.DecodeString(28706)
                        End While

                        BuildTicketLine = BuildTicketLine + textoADevolver + impoString + ResourceStrings.DecodeString(23585)
                    End If
                End If

                If Not IsDBNull(vtr.Item(ResourceStrings.DecodeString(34104))) Then
                    ' Unlike the two blocks above, this line is only added for values greater than
                    ' 0, so zero and negative values are left out.
                    If vtr.Item(ResourceStrings.DecodeString(34104)) > 0 Then
                        Dim impoString = ""

                        impoString = FormatNumber(vtr.Item(ResourceStrings.DecodeString(34104)), decFormateo, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                        Dim textoADevolver As String = ResourceStrings.DecodeString(51615)

                        While textoADevolver.Length < maxCaracteres - impoString.Length
                            textoADevolver = textoADevolver + ResourceStrings.DecodeString(28706)
                        End While

                        BuildTicketLine = BuildTicketLine + textoADevolver + impoString + ResourceStrings.DecodeString(23585)
                    End If
                End If

                ' A rule 11 wide is right-aligned to the full width and printed just above the
                ' total.
                BuildTicketLine = BuildTicketLine & TextoTicketAlineadoDer(TextoTicketLinea(11), maxCaracteres) & ResourceStrings.DecodeString(23585)

                Dim total As String = FormatNumber(vtr.Item(ResourceStrings.DecodeString(6042)), decFormateo, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                ' maxCaracteres / 2 is a Double, so an odd width still compares correctly. The
                ' amount is left-padded until it fills half the width minus the label. For
                ' example, with width 40 and a label of 6 characters, the amount is padded to 14
                ' characters. With the label that makes 20, and the next loop pads it to 40, so
                ' label and total sit in the right half.
                While total.Length < maxCaracteres / 2 - ResourceStrings.DecodeString(51640).Length
                    total = ResourceStrings.DecodeString(28706) & total
                End While

                total = ResourceStrings.DecodeString(51640) & total

                While total.Length < maxCaracteres
                    total = ResourceStrings.DecodeString(28706) & total
                End While

                BuildTicketLine = BuildTicketLine & total & ResourceStrings.DecodeString(23585)
            End If
        End If

        Dim resp = ""
        ' Each of these five queries reads only its first row. If there is no row or the field is
        ' null, resp stays empty. It is still centered and followed by the separator, so each
        ' block always takes its place in the output.
        vtr = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(51894))

        If vtr.Read() Then
            If Not IsDBNull(vtr.Item(ResourceStrings.DecodeString(47350))) Then
                resp = ParsearLineasDePieTickets(vtr.Item(ResourceStrings.DecodeString(47350)), idTicket, decFormateo, False, False, False, False)
            End If
        End If

        resp = TextoTicketCentrado(resp, maxCaracteres)
        BuildTicketLine = BuildTicketLine & resp & ResourceStrings.DecodeString(23585)

        resp = ""
        vtr = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(51991))

        If vtr.Read() Then
            If Not IsDBNull(vtr.Item(ResourceStrings.DecodeString(47350))) Then
                resp = ParsearLineasDePieTickets(vtr.Item(ResourceStrings.DecodeString(47350)), idTicket, decFormateo, False, False, False, False)
            End If
        End If

        resp = TextoTicketCentrado(resp, maxCaracteres)
        BuildTicketLine = BuildTicketLine & resp & ResourceStrings.DecodeString(23585)

        resp = ""
        vtr = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(52088))

        If vtr.Read() Then
            If Not IsDBNull(vtr.Item(ResourceStrings.DecodeString(47350))) Then
                resp = ParsearLineasDePieTickets(vtr.Item(ResourceStrings.DecodeString(47350)), idTicket, decFormateo, False, False, False, False)
            End If
        End If

        resp = TextoTicketCentrado(resp, maxCaracteres)
        BuildTicketLine = BuildTicketLine & resp & ResourceStrings.DecodeString(23585)

        resp = ""
        vtr = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(52185))

        If vtr.Read() Then
            If Not IsDBNull(vtr.Item(ResourceStrings.DecodeString(47350))) Then
                resp = ParsearLineasDePieTickets(vtr.Item(ResourceStrings.DecodeString(47350)), idTicket, decFormateo, False, False, False, False)
            End If
        End If

        resp = TextoTicketCentrado(resp, maxCaracteres)
        BuildTicketLine = BuildTicketLine & resp & ResourceStrings.DecodeString(23585)

        resp = ""
        vtr = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(52282))

        If vtr.Read() Then
            If Not IsDBNull(vtr.Item(ResourceStrings.DecodeString(47350))) Then
                resp = ParsearLineasDePieTickets(vtr.Item(ResourceStrings.DecodeString(47350)), idTicket, decFormateo, False, False, False, False)
            End If
        End If

        resp = TextoTicketCentrado(resp, maxCaracteres)
        BuildTicketLine = BuildTicketLine & resp & ResourceStrings.DecodeString(23585)

        resp = ""
        ' This block reads every returned row and concatenates the parsed text without centering
        ' it. This is the only footer block that can produce text from more than one row.
        vtr = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(52916))

        While vtr.Read()
            If Not IsDBNull(vtr.Item(ResourceStrings.DecodeString(47350))) Then
                resp = resp & ParsearLineasDePieTickets(vtr.Item(ResourceStrings.DecodeString(47350)), idTicket, decFormateo, False, False, False, False)
            End If
        End While

        BuildTicketLine = BuildTicketLine & resp & ResourceStrings.DecodeString(23585)

        Dim alto As Integer = ReadLineCount()

        ' With a count of 0, For 1 To 0 runs no times, so no trailing separators are added.
        For i = 1 To alto
            BuildTicketLine = BuildTicketLine & ResourceStrings.DecodeString(23585)
        Next

    End Function

    ''' <summary>
    ''' Returns the number of trailing separators for BuildTicketLine, and defaults to 0. A value is
    ''' taken only when the query returns a row and the field is neither DBNull nor empty text. Only
    ''' the first row is read, and the field is converted implicitly to Integer.
    ''' </summary>
    Friend Function ReadLineCount() As Integer

        ReadLineCount = 0

        Dim vtr As DataTableReader
        vtr = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(53054))
        If vtr.Read() Then
            If Not IsDBNull(vtr.Item(ResourceStrings.DecodeString(2733))) Then
                If (vtr.Item(ResourceStrings.DecodeString(2733)).ToString.Length > 0) Then
                    ReadLineCount = vtr.Item(ResourceStrings.DecodeString(2733))
                End If
            End If
        End If

    End Function

End Class

' Builds the closing text of a sale ticket as one string laid out for a given character width. A
' single query keyed by the sale id supplies the amount lines. Two label-plus-value lines follow,
' then text fields from six more queries are expanded by SustituirCampos. ReadLineCount sets how
' many line-end strings close the ticket, and layout relies on Alinear and trozos.
Imports Resources.ResourceStrings
Imports UtilidadesNet

Partial Public Class Imprimir


    ''' <summary>
    ''' The result accumulates in the implicit function variable BuildTicketText; decimales sets the
    ''' digits FormatNumber shows for each amount, and AnchoTicket is the column count every padding
    ''' loop and trozos call targets.
    ''' </summary>
    Private Function BuildTicketText(AnchoTicket As Integer, idVenta As Integer, decimales As Integer,
                                     textoReservado1 As String, textoReservado2 As String,
                                     valorLinea1 As String, valorLinea2 As String) As String

        BuildTicketText = ""


        Dim tabla As DataTableReader
        Dim importetarjetas As Double = 0

        ' Replaces the empty start with Alinear's output for this width, so every later step
        ' appends after it.
        BuildTicketText = Alinear(AnchoTicket) & DecodeString(23585)

        Dim caracteresRELLENOrayas As String = DecodeString(51419)
        ' The sale id is appended to the end of the query text, and only the first row returned is
        ' used.
        Dim lector As DataTableReader = _connection.ConsultaBD_DataTableReader(DecodeString(51452) & caracteresRELLENOrayas & DecodeString(34006) & idVenta)
        Dim texto As String
        Dim lineasFinales As Integer
        ' With no row, all amount lines are skipped and the ticket continues with the blank line
        ' and the text sections.
        If lector.Read Then

            importetarjetas = CDbl(lector(DecodeString(6042)))

            ' Each of the two optional amount lines prints only when its column is not null and
            ' greater than zero; the comparison is late-bound on the column value.
            If Not IsDBNull(lector(DecodeString(34123))) Then
                If lector(DecodeString(34123)) > 0 Then
                    Dim importetxt As String = FormatNumber(lector(DecodeString(34123)), decimales)
                    Dim caracterERelleno23 As String = DecodeString(53216)
                    ' Pads the label until its length is at least AnchoTicket minus the amount's
                    ' length, right-aligning the amount: with width 40 and "12.50", the label
                    ' grows to 35 if the padding is one character, giving a 40-column line. A
                    ' label that is already longer gets no padding, and the line exceeds the
                    ' width.
                    Do While caracterERelleno23.Length < AnchoTicket - importetxt.Length
                        caracterERelleno23 &= DecodeString(28706)
                    Loop

                    BuildTicketText &= caracterERelleno23 & importetxt & DecodeString(23585)
                End If
            End If


            ' Same right-aligned layout as the block above, for the second optional column.
            If Not IsDBNull(lector(DecodeString(34104))) Then
                If lector(DecodeString(34104)) > 0 Then
                    Dim importetxt As String = FormatNumber(lector(DecodeString(34104)), decimales)
                    Dim caracterERelleno24 As String = DecodeString(51615)
                    Do While caracterERelleno24.Length < AnchoTicket - importetxt.Length
                        caracterERelleno24 &= DecodeString(28706)
                    Loop

                    BuildTicketText &= caracterERelleno24 & importetxt & DecodeString(23585)
                End If
            End If


            Dim importetxt2 As String = FormatNumber(lector(DecodeString(6042)), decimales)
            ' AnchoTicket / 2 is floating division, so with width 41 the amount is left-padded
            ' until amount plus label reach 21 characters. The label is then prepended and the
            ' whole line is left-padded to at least AnchoTicket, placing the pair in the right
            ' half.
            While importetxt2.Length < AnchoTicket / 2 - DecodeString(51640).Length
                importetxt2 = DecodeString(28706) & importetxt2
            End While
            importetxt2 = DecodeString(51640) & importetxt2

            While importetxt2.Length < AnchoTicket
                importetxt2 = DecodeString(28706) & importetxt2
            End While

            BuildTicketText &= importetxt2 & DecodeString(23585)

            ' Two more lines in the same half-width layout are added only when this column equals
            ' 3.
            If lector(DecodeString(53237)) = 3 Then
                Dim importetxt3 As String = FormatNumber(lector(DecodeString(53246)), decimales)
                While importetxt3.Length < AnchoTicket / 2 - DecodeString(53263).Length
                    importetxt3 = DecodeString(28706) & importetxt3
                End While
                importetxt3 = DecodeString(53263) & importetxt3

                While importetxt3.Length < AnchoTicket
                    importetxt3 = DecodeString(28706) & importetxt3
                End While

                BuildTicketText &= importetxt3 & DecodeString(23585)

                Dim importetxt4 As String = FormatNumber(lector(DecodeString(26485)), decimales)
                While importetxt4.Length < AnchoTicket / 2 - DecodeString(53282).Length
                    importetxt4 = DecodeString(28706) & importetxt4
                End While
                importetxt4 = DecodeString(53282) & importetxt4

                While importetxt4.Length < AnchoTicket
                    importetxt4 = DecodeString(28706) & importetxt4
                End While

                BuildTicketText &= importetxt4 & DecodeString(23585)
            End If

        End If

        ' Separates the amounts from the text lines and is written even when no row was found.
        BuildTicketText &= DecodeString(23585)

        ' Each label is joined to its caller-supplied value and passed through trozos with the
        ' ticket width.
        texto = trozos(DecodeString(53299) & valorLinea1, AnchoTicket)
        BuildTicketText &= texto & DecodeString(23585)

        texto = trozos(DecodeString(53322) & valorLinea2, AnchoTicket)
        BuildTicketText &= texto & DecodeString(23585)

        texto = ""
        ' Each of these five queries uses the column from its first row only, expanded for this
        ' sale. A missing row or a null value still produces a trozos call on an empty string and
        ' a line-end, so the line count stays fixed.
        tabla = _connection.ConsultaBD_DataTableReader(DecodeString(51894))
        If tabla.Read Then
            If Not IsDBNull(tabla(DecodeString(47350))) Then texto = SustituirCampos(CStr(tabla(DecodeString(47350))), idVenta, decimales, False, False, False, False)
        End If
        texto = trozos(texto, AnchoTicket)
        BuildTicketText &= texto & DecodeString(23585)

        texto = ""
        tabla = _connection.ConsultaBD_DataTableReader(DecodeString(51991))
        If tabla.Read Then
            If Not IsDBNull(tabla(DecodeString(47350))) Then texto = SustituirCampos(CStr(tabla(DecodeString(47350))), idVenta, decimales, False, False, False, False)
        End If
        texto = trozos(texto, AnchoTicket)
        BuildTicketText &= texto & DecodeString(23585)

        texto = ""
        tabla = _connection.ConsultaBD_DataTableReader(DecodeString(52088))
        If tabla.Read Then
            If Not IsDBNull(tabla(DecodeString(47350))) Then texto = SustituirCampos(CStr(tabla(DecodeString(47350))), idVenta, decimales, False, False, False, False)
        End If
        texto = trozos(texto, AnchoTicket)
        BuildTicketText &= texto & DecodeString(23585)

        texto = ""
        tabla = _connection.ConsultaBD_DataTableReader(DecodeString(52185))
        If tabla.Read Then
            If Not IsDBNull(tabla(DecodeString(47350))) Then texto = SustituirCampos(CStr(tabla(DecodeString(47350))), idVenta, decimales, False, False, False, False)
        End If
        texto = trozos(texto, AnchoTicket)
        BuildTicketText &= texto & DecodeString(23585)

        texto = ""
        tabla = _connection.ConsultaBD_DataTableReader(DecodeString(52282))
        If tabla.Read Then
            If Not IsDBNull(tabla(DecodeString(47350))) Then texto = SustituirCampos(CStr(tabla(DecodeString(47350))), idVenta, decimales, False, False, False, False)
        End If
        texto = trozos(texto, AnchoTicket)
        BuildTicketText &= texto & DecodeString(23585)

        texto = ""
        ' Unlike the five sections above, this one reads every row and concatenates the expanded
        ' texts directly, without trozos and with a single line-end after all of them.
        tabla = _connection.ConsultaBD_DataTableReader(DecodeString(52916))
        While tabla.Read
            If Not IsDBNull(tabla(DecodeString(47350))) Then texto &= SustituirCampos(CStr(tabla(DecodeString(47350))), idVenta, decimales, False, False, False, False)
        End While
        BuildTicketText &= texto & DecodeString(23585)

        ' A count of zero or less adds no trailing line-ends.
        lineasFinales = ReadLineCount()
        For linea As Integer = 1 To lineasFinales
            BuildTicketText &= DecodeString(23585)
        Next

        Return BuildTicketText
    End Function

End Class

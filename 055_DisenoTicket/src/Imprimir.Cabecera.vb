' Builds the header block of a ticket as one string. It reads template lines from the database and
' expands each one through LineasConsistentes, passing the ticket, cif and the waiter and charging
' flags. Each query's first row supplies one template from the same column; null columns and lines
' that expand to blank are skipped, and each kept line is followed by the same terminator string.
' One template line can carry a copy marker and a print date and time, and a padded header line of
' width Caracteres and a separator line come after the templates. When charging, one substring of
' the whole result is swapped for another.
Imports System.Data.SqlClient
Imports Resources
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports System.Drawing.Bitmap
Imports UtilidadesNet

Partial Public Class Imprimir
    ''' <summary>
    ''' Database access used by every template query in BuildTicket.
    ''' </summary>
    Private _connection As ConexionNet
    ''' <summary>
    ''' Chooses which of two closing texts ends the padded header line built near the end of
    ''' BuildTicket.
    ''' </summary>
    Private _rightAlign As Boolean
    ''' <summary>
    ''' Text spliced into the table line for plain customer copies; an empty value turns that
    ''' substitution off. Its .Length is read whenever the table template has a value, so it has to
    ''' be set before BuildTicket runs.
    ''' </summary>
    Private _copyMarker As String

    ''' <summary>
    ''' Caracteres is the line width used for the header padding and separator. Ticket and cif are
    ''' only passed on to LineasConsistentes, while Camarero and Cobrando are also passed on and
    ''' additionally gate the copy marking and the final substitution.
    ''' </summary>
    Private Function BuildTicket(ByVal Caracteres As Integer, ByVal Ticket As Long, ByVal cif As Integer, ByVal Camarero As Boolean, Optional ByVal Cobrando As Boolean = False) As String
        Dim cDatos As String = ""
        ' Each block reads only the first row of its query; if no row comes back, that line is
        ' simply left out.
        Dim oDataTableReader As DataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(47255))
        Dim cEncabezado As String

        If oDataTableReader.Read Then
            If Not IsDBNull(oDataTableReader(ResourceStrings.DecodeString(47350))) Then
                Dim cCabecera As String = LineasConsistentes(CStr(oDataTableReader(ResourceStrings.DecodeString(47350))), Ticket, cif, Camarero, Cobrando, False, False)
                ' Lines that expand to empty or whitespace-only text are dropped together with
                ' their terminator, so an unused template adds nothing.
                If cCabecera.Trim.Length > 0 Then
                    cDatos = cDatos & cCabecera & ResourceStrings.DecodeString(23585)
                End If
            End If
        End If

        oDataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(47369))
        If oDataTableReader.Read Then
            If Not IsDBNull(oDataTableReader(ResourceStrings.DecodeString(47350))) Then
                Dim cCabecera As String = LineasConsistentes(CStr(oDataTableReader(ResourceStrings.DecodeString(47350))), Ticket, cif, Camarero, Cobrando, False, False)
                If cCabecera.Trim.Length > 0 Then
                    cDatos = cDatos & cCabecera & ResourceStrings.DecodeString(23585)
                End If
            End If
        End If

        oDataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(47464))
        If oDataTableReader.Read Then
            If Not IsDBNull(oDataTableReader(ResourceStrings.DecodeString(47350))) Then
                Dim cCabecera As String = LineasConsistentes(CStr(oDataTableReader(ResourceStrings.DecodeString(47350))), Ticket, cif, Camarero, Cobrando, False, False)
                If cCabecera.Trim.Length > 0 Then
                    cDatos = cDatos & cCabecera & ResourceStrings.DecodeString(23585)
                End If
            End If
        End If

        oDataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(47559))
        If oDataTableReader.Read Then
            If Not IsDBNull(oDataTableReader(ResourceStrings.DecodeString(47350))) Then
                Dim cCabecera As String = LineasConsistentes(CStr(oDataTableReader(ResourceStrings.DecodeString(47350))), Ticket, cif, Camarero, Cobrando, False, False)
                If cCabecera.Trim.Length > 0 Then
                    cDatos = cDatos & cCabecera & ResourceStrings.DecodeString(23585)
                End If
            End If
        End If

        oDataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(47654))
        If oDataTableReader.Read Then
            If Not IsDBNull(oDataTableReader(ResourceStrings.DecodeString(47350))) Then
                Dim cCabecera As String = LineasConsistentes(CStr(oDataTableReader(ResourceStrings.DecodeString(47350))), Ticket, cif, Camarero, Cobrando, False, False)
                If cCabecera.Trim.Length > 0 Then
                    cDatos = cDatos & cCabecera & ResourceStrings.DecodeString(23585)
                End If
            End If
        End If

        ' An extra terminator closes the first group of five templates before the table line, and
        ' it is added even when all five were skipped.
        cDatos &= ResourceStrings.DecodeString(23585)
        oDataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(47749))
        If oDataTableReader.Read Then
            If Not IsDBNull(oDataTableReader(ResourceStrings.DecodeString(47350))) Then
                Dim cMesa As String = CStr(oDataTableReader(ResourceStrings.DecodeString(47350)))
                ' Copy marking applies only when a marker is set, neither Camarero nor Cobrando is
                ' true, and the template contains the token; InStr returns the token's position,
                ' which counts as true when nonzero. And evaluates every operand, so _copyMarker
                ' is read even for waiter or charging prints.
                If _copyMarker.Length > 0 And Not Camarero And Not Cobrando And InStr(cMesa, ResourceStrings.DecodeString(38552)) Then
                    cMesa = cMesa.Replace(ResourceStrings.DecodeString(38552), _copyMarker & ResourceStrings.DecodeString(47844))
                    ' A second token asks for a date line: the token is removed before expansion,
                    ' and a line with the current short date and time is appended after the table
                    ' line, even when the table line itself expands to blank.
                    If cMesa.Contains(ResourceStrings.DecodeString(47871)) Then
                        cMesa = cMesa.Replace(ResourceStrings.DecodeString(47871), "")
                        Dim cLineaMesa As String = LineasConsistentes(cMesa, Ticket, cif, Camarero, Cobrando, False, False)
                        If cLineaMesa.Trim.Length > 0 Then
                            cDatos = cDatos & cLineaMesa & ResourceStrings.DecodeString(23585)
                        End If
                        cDatos = cDatos & ResourceStrings.DecodeString(46437) & Now.ToShortDateString & ResourceStrings.DecodeString(28706) & Now.ToShortTimeString & ResourceStrings.DecodeString(23585)
                    Else
                        Dim cLineaMesa As String = LineasConsistentes(cMesa, Ticket, cif, Camarero, Cobrando, False, False)
                        If cLineaMesa.Trim.Length > 0 Then
                            cDatos = cDatos & cLineaMesa & ResourceStrings.DecodeString(23585)
                        End If
                    End If
                Else
                    ' Without copy marking, the raw column value is expanded unchanged.
                    Dim cLineaMesa As String = LineasConsistentes(CStr(oDataTableReader(ResourceStrings.DecodeString(47350))), Ticket, cif, Camarero, Cobrando, False, False)
                    If cLineaMesa.Trim.Length > 0 Then
                        cDatos = cDatos & cLineaMesa & ResourceStrings.DecodeString(23585)
                    End If
                End If
            End If
        End If

        ' The remaining four templates follow the same read, expand and skip-if-blank pattern as
        ' the first five.
        oDataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(47886))
        If oDataTableReader.Read Then
            If Not IsDBNull(oDataTableReader(ResourceStrings.DecodeString(47350))) Then
                Dim cLineaCamarero As String = LineasConsistentes(CStr(oDataTableReader(ResourceStrings.DecodeString(47350))), Ticket, cif, Camarero, Cobrando, False, False)
                If cLineaCamarero.Trim.Length > 0 Then
                    cDatos = cDatos & cLineaCamarero & ResourceStrings.DecodeString(23585)
                End If
            End If
        End If

        oDataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(47981))
        If oDataTableReader.Read Then
            If Not IsDBNull(oDataTableReader(ResourceStrings.DecodeString(47350))) Then
                Dim cLinea As String = LineasConsistentes(CStr(oDataTableReader(ResourceStrings.DecodeString(47350))), Ticket, cif, Camarero, Cobrando, False, False)
                If cLinea.Trim.Length > 0 Then
                    cDatos = cDatos & cLinea & ResourceStrings.DecodeString(23585)
                End If
            End If
        End If

        oDataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(48076))
        If oDataTableReader.Read Then
            If Not IsDBNull(oDataTableReader(ResourceStrings.DecodeString(47350))) Then
                Dim cLinea As String = LineasConsistentes(CStr(oDataTableReader(ResourceStrings.DecodeString(47350))), Ticket, cif, Camarero, Cobrando, False, False)
                If cLinea.Trim.Length > 0 Then
                    cDatos = cDatos & cLinea & ResourceStrings.DecodeString(23585)
                End If
            End If
        End If

        oDataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(48171))
        If oDataTableReader.Read Then
            If Not IsDBNull(oDataTableReader(ResourceStrings.DecodeString(47350))) Then
                Dim cLineaSeparador As String = LineasConsistentes(CStr(oDataTableReader(ResourceStrings.DecodeString(47350))), Ticket, cif, Camarero, Cobrando, False, False)
                If cLineaSeparador.Trim.Length > 0 Then
                    cDatos = cDatos & cLineaSeparador & ResourceStrings.DecodeString(23585)
                End If
            End If
        End If

        ' This string is appended unconditionally after the last template block, before the header
        ' line.
        cDatos &= ResourceStrings.DecodeString(33166)

        ' Padding is added until the header is at least Caracteres minus the closing text's
        ' length. For example, with Caracteres 40 and a 12-character closing text, padding stops
        ' at 28 characters, and the line ends at 40 when each pad adds one character. A header
        ' already past the target gets no padding and can exceed Caracteres.
        cEncabezado = ResourceStrings.DecodeString(44712)
        If _rightAlign Then
            While cEncabezado.Length < Caracteres - ResourceStrings.DecodeString(48266).Length
                cEncabezado &= ResourceStrings.DecodeString(28706)
            End While
            cEncabezado &= ResourceStrings.DecodeString(48266)
        Else
            While cEncabezado.Length < Caracteres - ResourceStrings.DecodeString(48303).Length
                cEncabezado &= ResourceStrings.DecodeString(28706)
            End While
            cEncabezado &= ResourceStrings.DecodeString(48303)
        End If

        cDatos = cDatos & cEncabezado & ResourceStrings.DecodeString(23585)
        ' LineaSeparacion is given the same width as the header line above it.
        cDatos = cDatos & LineaSeparacion(Caracteres) & ResourceStrings.DecodeString(23585)
        If Cobrando Then
            ' While charging, the replacement runs over the whole accumulated text, header and
            ' template lines alike, so every occurrence is changed.
            cDatos = cDatos.Replace(ResourceStrings.DecodeString(9846), ResourceStrings.DecodeString(48340))
        End If

        Return cDatos
    End Function
End Class

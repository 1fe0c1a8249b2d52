' Builds the full plain-text body of a printed ticket as one string, appending one formatted line
' after another from database reads through _connection and from payment amounts passed in by the
' caller. Control runs in a fixed order: choose the document and line table names from the
' document type, then print the header and customer/service block, then the item lines. After that
' come the totals with discount, surcharge and tip adjustments, an optional amount in words and
' tax breakdown, split and per-person figures, and a footer that varies by document type. Several
' instance fields are shared with the helper formatters: _rightAlign is set here and passed to
' every FormatItemLine call, while _compactMode, _splitCount, _showPricePerPerson, _currencyName
' and _useAlternateTitle are only read. Money values travel as strings produced by FormatNumber
' and are parsed back with CDbl, so each step works on values already rounded to the decimales
' argument.
Imports Microsoft.VisualBasic.CompilerServices
Imports Resources

Partial Public Class Imprimir

    ''' <summary>
    ''' FUNCION QUE DEVUELVE EL TICKET EN MODO TEXTO CON SUS LINEAS OPORTUNAS
    ''' </summary>
    Private Function BuildTicketText(ByVal TAMAÑO_MAX_LIN As Integer, ByVal IdTicket As Integer, ByVal decimales As Integer, ByVal Tipo_Documento As String, ByVal NumeroTicket As String, ByVal Serie As String,
                                     Optional ByVal importe_efectivo_real As Double = 0, Optional ByVal importe_tarjeta_real As Double = 0, Optional ByVal importe_ticket_restaurante As Double = 0, Optional ByVal entrega_directa As Double = 0, Optional ByVal cambio_real As Double = 0) As String
        ' These three names are the fallback when Tipo_Documento matches none of the four branches
        ' below. All three are later spliced into the item, totals and tax queries, so each branch
        ' sets the document table, the line table and the link column together to keep those joins
        ' consistent.
        Dim tablaDocumento As String = ResourceStrings.DecodeString(26791)
        Dim tablaLineas As String = ResourceStrings.DecodeString(32942)
        Dim campoEnlace As String = ResourceStrings.DecodeString(32973)
        Dim esAbono As Boolean = False
        ' This match uses Tipo_Documento with the caller's casing, while the title, service and
        ' footer checks further down lowercase it first. A value that differs only in case keeps
        ' the default tables here but can still match a lowercase branch later.
        If Tipo_Documento = ResourceStrings.DecodeString(31925) Then
            tablaDocumento = ResourceStrings.DecodeString(31925)
            tablaLineas = ResourceStrings.DecodeString(32996)
            campoEnlace = ResourceStrings.DecodeString(33023)
            ' Only this branch sets esAbono. The flag lets lines with zero or negative quantity be
            ' printed, and it switches the sign handling in the tax breakdown.
            esAbono = True
        ElseIf Tipo_Documento = ResourceStrings.DecodeString(31875) Then
            tablaDocumento = ResourceStrings.DecodeString(31875)
            tablaLineas = ResourceStrings.DecodeString(33042)
            campoEnlace = ResourceStrings.DecodeString(33073)
        ElseIf Tipo_Documento = ResourceStrings.DecodeString(26852) Then
            tablaDocumento = ResourceStrings.DecodeString(26852)
            tablaLineas = ResourceStrings.DecodeString(33096)
            campoEnlace = ResourceStrings.DecodeString(33073)
        ElseIf Tipo_Documento = ResourceStrings.DecodeString(32009) Then
            tablaDocumento = ResourceStrings.DecodeString(32009)
            tablaLineas = ResourceStrings.DecodeString(33125)
            campoEnlace = ResourceStrings.DecodeString(33073)
        End If
        ' The date and time start from the current clock. They are replaced by the stored values
        ' only when the ticket's customer/service row is found below.
        Dim fecha As String = Format(Now, ResourceStrings.DecodeString(31594))
        Dim hora As String = Format(Now, ResourceStrings.DecodeString(29721))
        ' These values stay as printed defaults when no customer query runs (IdTicket is 0 or
        ' less) or when the row has no positive customer id.
        Dim textoMesa As String = ResourceStrings.DecodeString(29765)
        Dim clienteNombre As String = ResourceStrings.DecodeString(29792)
        Dim clienteDato1 As String = ResourceStrings.DecodeString(29835)
        Dim clienteDato2 As String = ResourceStrings.DecodeString(22499)
        Dim clienteDireccion As String = ResourceStrings.DecodeString(29856)
        Dim clienteDato3 As String = ResourceStrings.DecodeString(29931)
        Dim hayCliente As Boolean = False
        Dim tipoPedido As Integer
        Dim textoTipoPedido As String = ""
        Dim idUbicacion As Integer
        Dim textoUbicacion As String = ""
        Dim tipoServicio As String = ResourceStrings.DecodeString(28706)
        Dim clienteDato6 As String = ""
        Dim clienteDato4 As String = ""
        Dim clienteDato5 As String = ""
        Dim clienteDato7 As String = ""
        Dim clienteDato8 As String = ""
        Dim clienteDato9 As String = ""
        ' -1 marks an unknown employee. It is kept unless the ticket row supplies one and is
        ' passed as-is to GetEmployeeName in the delivery footer.
        Dim idEmpleado As Integer = -1
        Dim clienteDato10 As String = ""
        Dim numeroPersonas As Integer = 0
        Dim cuerpo As String = ""
        Dim negrita As Boolean = False
        Dim mostrarSubtotal As Boolean = False
        Dim tituloCuota As String = ""
        Dim tituloTotal As String = ""
        Dim tituloExtra1 As String = ""
        Dim tituloExtra2 As String = ""
        Dim imprimirEnLetras As Boolean = False
        Dim imprimirDesgloseIva As Boolean = False
        Dim tituloTipoIva As String = ""
        Dim tituloBase As String = ""
        Dim pie1 As String = ""
        Dim pie2 As String = ""
        Dim pie3 As String = ""
        Dim textoPie As String = ""
        ' lineasFinales is the number of blank lines appended at the very end. It comes from the
        ' second configuration read and stays 0 if that read finds no row.
        Dim lineasFinales As Integer = 0
        Dim imprimirPrefijo As Boolean = False
        Dim lineasEstrechas As Boolean = False
        Dim esPedido As Boolean = False
        Dim linea As String = ""
        ' esPedido drives three later blocks: the tip percentage lookup even without a stored tip,
        ' the surcharge based on importe_ticket_restaurante, and the suggested tip lines.
        If tablaDocumento = ResourceStrings.DecodeString(32009) Then esPedido = True
        ' First configuration read, used only for the header lines and the bold flag. The same
        ' query runs again further down to read the totals and footer settings.
        Dim dr As DataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(8460))
        If dr.Read Then
            negrita = CBool(dr(ResourceStrings.DecodeString(56878)))
            ' Each of the eight header columns becomes one left-aligned paragraph at the ticket
            ' width. A DBNull column is turned into an empty string before FormatParagraph sees
            ' it.
            cuerpo &= FormatParagraph(CStr(IIf(IsDBNull(dr(ResourceStrings.DecodeString(5505))), "", dr(ResourceStrings.DecodeString(5505)))), TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
            cuerpo &= FormatParagraph(CStr(IIf(IsDBNull(dr(ResourceStrings.DecodeString(4449))), "", dr(ResourceStrings.DecodeString(4449)))), TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
            cuerpo &= FormatParagraph(CStr(IIf(IsDBNull(dr(ResourceStrings.DecodeString(4468))), "", dr(ResourceStrings.DecodeString(4468)))), TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
            cuerpo &= FormatParagraph(CStr(IIf(IsDBNull(dr(ResourceStrings.DecodeString(4487))), "", dr(ResourceStrings.DecodeString(4487)))), TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
            cuerpo &= FormatParagraph(CStr(IIf(IsDBNull(dr(ResourceStrings.DecodeString(4523))), "", dr(ResourceStrings.DecodeString(4523)))), TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
            cuerpo &= FormatParagraph(CStr(IIf(IsDBNull(dr(ResourceStrings.DecodeString(4530))), "", dr(ResourceStrings.DecodeString(4530)))), TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
            cuerpo &= FormatParagraph(CStr(IIf(IsDBNull(dr(ResourceStrings.DecodeString(4506))), "", dr(ResourceStrings.DecodeString(4506)))), TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
            cuerpo &= FormatParagraph(CStr(IIf(IsDBNull(dr(ResourceStrings.DecodeString(4537))), "", dr(ResourceStrings.DecodeString(4537)))), TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
            ' A fixed resource string is appended raw here, not passed through FormatParagraph.
            cuerpo &= ResourceStrings.DecodeString(33166)
            ' The customer and service lookup needs a stored ticket; for IdTicket 0 or below every
            ' value keeps the default set above.
            If IdTicket > 0 Then
                ' The query is built by splicing Tipo_Documento between fixed fragments and
                ' appending IdTicket. Only the first returned row is read.
                Dim sqlCliente As String = ResourceStrings.DecodeString(29984) & Tipo_Documento & ResourceStrings.DecodeString(29999) & Tipo_Documento & ResourceStrings.DecodeString(30032) & Tipo_Documento & ResourceStrings.DecodeString(30131) & Tipo_Documento & ResourceStrings.DecodeString(30063) & Tipo_Documento & ResourceStrings.DecodeString(56897) & Tipo_Documento & ResourceStrings.DecodeString(30092) & Tipo_Documento & ResourceStrings.DecodeString(56938) & Tipo_Documento & ResourceStrings.DecodeString(30323) & Tipo_Documento & ResourceStrings.DecodeString(30282) & Tipo_Documento & ResourceStrings.DecodeString(56989) & Tipo_Documento & ResourceStrings.DecodeString(31322) & Tipo_Documento & ResourceStrings.DecodeString(57959) & Tipo_Documento & ResourceStrings.DecodeString(31462) & Tipo_Documento & ResourceStrings.DecodeString(31505) & IdTicket
                Dim drCliente As DataTableReader = _connection.ConsultaBD_DataTableReader(sqlCliente)
                If drCliente.Read Then
                    ' Each nullable column falls back to a fixed value: persons to 0, service type
                    ' to a resource default, employee and order type to -1. The -1 values keep the
                    ' positive-id checks below from firing.
                    numeroPersonas = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31522))), 0, drCliente(ResourceStrings.DecodeString(31522)))
                    tipoServicio = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31564))), ResourceStrings.DecodeString(26137), drCliente(ResourceStrings.DecodeString(31564)))
                    idEmpleado = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31543))), -1, drCliente(ResourceStrings.DecodeString(31543)))
                    fecha = Format(IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31583))), "", drCliente(ResourceStrings.DecodeString(31583))), ResourceStrings.DecodeString(31594))
                    hora = Format(IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31615))), "", drCliente(ResourceStrings.DecodeString(31615))), ResourceStrings.DecodeString(29721))
                    ' textoMesa is chosen by whether one numeric column is greater than zero;
                    ' otherwise a fixed resource text is used.
                    textoMesa = IIf(drCliente(ResourceStrings.DecodeString(58052)) > 0, drCliente(ResourceStrings.DecodeString(31654)), ResourceStrings.DecodeString(31677))
                    tipoPedido = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31624))), -1, drCliente(ResourceStrings.DecodeString(31624)))
                    ' Descriptions are looked up only for positive ids. textoTipoPedido may still
                    ' be overwritten below by the service-type branches.
                    If tipoPedido > 0 Then textoTipoPedido = DescribeOrderType(tipoPedido)
                    idUbicacion = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31645))), -1, drCliente(ResourceStrings.DecodeString(31645)))
                    If idUbicacion > 0 Then textoUbicacion = DescribeLocation(idUbicacion)
                    ' Customer fields are filled only when the customer id column is above zero.
                    ' hayCliente then gates the customer lines printed after the service block,
                    ' and the location lookup.
                    If drCliente(ResourceStrings.DecodeString(5729)) > 0 Then
                        hayCliente = True
                        clienteNombre = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31694))), ResourceStrings.DecodeString(31775), drCliente(ResourceStrings.DecodeString(31694)))
                        clienteDato1 = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(17410))), "", drCliente(ResourceStrings.DecodeString(17410)))
                        clienteDato2 = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(17314))), "", drCliente(ResourceStrings.DecodeString(17314)))
                        clienteDireccion = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(4449))), "", drCliente(ResourceStrings.DecodeString(4449)))
                        clienteDato3 = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(17483))), "", drCliente(ResourceStrings.DecodeString(17483)))
                        clienteDato4 = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31792))), "", drCliente(ResourceStrings.DecodeString(31792)))
                        clienteDato5 = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31813))), "", drCliente(ResourceStrings.DecodeString(31813)))
                        clienteDato6 = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31826))), "", drCliente(ResourceStrings.DecodeString(31826)))
                        clienteDato7 = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31835))), "", drCliente(ResourceStrings.DecodeString(31835)))
                        clienteDato8 = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(31848))), "", drCliente(ResourceStrings.DecodeString(31848)))
                        clienteDato9 = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(4487))), "", drCliente(ResourceStrings.DecodeString(4487)))
                        clienteDato10 = IIf(IsDBNull(drCliente(ResourceStrings.DecodeString(58083))), "", drCliente(ResourceStrings.DecodeString(58083)))
                    End If
                End If
            End If
            ' The title starts from a configuration column and is then replaced for each of the
            ' four lowercased document types. Any other type keeps the configured title.
            Dim tituloDocumento As String = IIf(IsDBNull(dr(ResourceStrings.DecodeString(5693))), "", dr(ResourceStrings.DecodeString(5693)))
            If LCase(Tipo_Documento) = ResourceStrings.DecodeString(31875) Then
                tituloDocumento = ResourceStrings.DecodeString(31908)
            ElseIf LCase(Tipo_Documento) = ResourceStrings.DecodeString(31925) Then
                tituloDocumento = ResourceStrings.DecodeString(31954)
            ElseIf LCase(Tipo_Documento) = ResourceStrings.DecodeString(26852) Then
                ' _useAlternateTitle picks between two titles for this one document type only.
                tituloDocumento = IIf(_useAlternateTitle, ResourceStrings.DecodeString(31979), ResourceStrings.DecodeString(31994))
            ElseIf LCase(Tipo_Documento) = ResourceStrings.DecodeString(32009) Then
                tituloDocumento = ResourceStrings.DecodeString(32052)
            End If
            ' When numbering is in use, a separate query by IdTicket returns a category and a
            ' number. Categories 1 to 4 each replace the title; any other value, or null, keeps
            ' the title chosen above.
            If UsesDocumentNumbering() Then
                Dim drNumero As DataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(32073) & IdTicket)
                If drNumero.Read Then
                    If Not IsDBNull(drNumero(ResourceStrings.DecodeString(32172))) Then
                        Select Case drNumero(ResourceStrings.DecodeString(32172))
                            Case 1
                                tituloDocumento = ResourceStrings.DecodeString(32181)
                            Case 2
                                tituloDocumento = ResourceStrings.DecodeString(32212)
                            Case 3
                                tituloDocumento = ResourceStrings.DecodeString(32241)
                            Case 4
                                tituloDocumento = ResourceStrings.DecodeString(32272)
                        End Select
                    End If
                    ' A null number falls back to IdTicket. In this path the title plus number and
                    ' the date each get their own line, unlike the single joined line used when
                    ' numbering is off.
                    Dim numeroDocumento As String = IIf(IsDBNull(drNumero(ResourceStrings.DecodeString(32291))), IdTicket, drNumero(ResourceStrings.DecodeString(32291)))
                    cuerpo &= FormatParagraph(tituloDocumento & numeroDocumento, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                    cuerpo &= FormatParagraph(ResourceStrings.DecodeString(32298) & fecha, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                Else
                    ' With numbering on but no row, the output matches the non-numbering path:
                    ' title plus IdTicket on the left and the date on the right, joined by
                    ' JoinColumns into one line of TAMAÑO_MAX_LIN.
                    cuerpo &= FormatParagraph(JoinColumns(TAMAÑO_MAX_LIN, tituloDocumento & IdTicket, fecha), TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                End If
                drNumero.Close()
            Else
                cuerpo &= FormatParagraph(JoinColumns(TAMAÑO_MAX_LIN, tituloDocumento & IdTicket, fecha), TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
            End If
            ' The second header line puts a configured caption plus textoMesa on the left and the
            ' time on the right.
            cuerpo &= FormatParagraph(JoinColumns(TAMAÑO_MAX_LIN, CStr(IIf(IsDBNull(dr(ResourceStrings.DecodeString(32311))), "", dr(ResourceStrings.DecodeString(32311))) & textoMesa), hora), TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
            ' For these four service types, the location text is read again from the database and
            ' replaces whatever DescribeLocation gave. If no row is returned, the earlier value
            ' stays.
            If tipoServicio = ResourceStrings.DecodeString(16303) Or tipoServicio = ResourceStrings.DecodeString(5185) Or tipoServicio = ResourceStrings.DecodeString(21134) Or tipoServicio = ResourceStrings.DecodeString(32328) Then
                Dim sqlUbicacion As String = ResourceStrings.DecodeString(32331) & Tipo_Documento & ResourceStrings.DecodeString(32408) & Tipo_Documento & ResourceStrings.DecodeString(32479) & Tipo_Documento & ResourceStrings.DecodeString(32518) & Tipo_Documento & ResourceStrings.DecodeString(32545) & IdTicket & ResourceStrings.DecodeString(28706)
                Dim drUbicacion As DataTableReader = _connection.ConsultaBD_DataTableReader(sqlUbicacion)
                If drUbicacion.Read Then textoUbicacion = drUbicacion(ResourceStrings.DecodeString(32566))
                drUbicacion.Close()
                ' Without a customer, and only for two document types, one more query may replace
                ' textoUbicacion again. The null check and the value read use two different column
                ' names.
                If Not hayCliente Then
                    If Tipo_Documento.ToLower = ResourceStrings.DecodeString(26791) Or Tipo_Documento.ToLower = ResourceStrings.DecodeString(26852) Then
                        Dim sqlMesa As String = ResourceStrings.DecodeString(32593) & Tipo_Documento & ResourceStrings.DecodeString(32646) & IdTicket
                        Dim drMesa As DataTableReader = _connection.ConsultaBD_DataTableReader(sqlMesa)
                        If drMesa.Read Then textoUbicacion = IIf(IsDBNull(drMesa(ResourceStrings.DecodeString(32675))), "", drMesa(ResourceStrings.DecodeString(32702)))
                        drMesa.Close()
                    End If
                End If
            End If
            ' Delivery remarks are fetched only for the order document type and only in the third
            ' and fourth service branches. The text is printed once, right after the service line.
            Dim observacionesEntrega As String = ""
            ' The first three service types each print a fixed label plus the location in bold,
            ' with the location left out when it is empty.
            If tipoServicio = ResourceStrings.DecodeString(16303) Then
                textoTipoPedido = ResourceStrings.DecodeString(32729)
                cuerpo &= FormatBold(CStr(textoTipoPedido & ResourceStrings.DecodeString(28706) & IIf(textoUbicacion.Length > 0, textoUbicacion, "")))
            ElseIf tipoServicio = ResourceStrings.DecodeString(5185) Then
                textoTipoPedido = ResourceStrings.DecodeString(32756)
                cuerpo &= FormatBold(CStr(textoTipoPedido & ResourceStrings.DecodeString(28706) & IIf(textoUbicacion.Length > 0, textoUbicacion, "")))
            ElseIf tipoServicio = ResourceStrings.DecodeString(21134) Then
                If Tipo_Documento.ToLower = ResourceStrings.DecodeString(32009) Then observacionesEntrega = ObtenerObservacionesEntrega(_connection, IdTicket)
                textoTipoPedido = ResourceStrings.DecodeString(32779)
                cuerpo &= FormatBold(CStr(textoTipoPedido & ResourceStrings.DecodeString(28706) & IIf(textoUbicacion.Length > 0, textoUbicacion, "")))
            ElseIf tipoServicio = ResourceStrings.DecodeString(32328) Then
                If Tipo_Documento.ToLower = ResourceStrings.DecodeString(32009) Then observacionesEntrega = ObtenerObservacionesEntrega(_connection, IdTicket)
                textoTipoPedido = ResourceStrings.DecodeString(32808)
                cuerpo &= FormatParagraph(textoTipoPedido, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If hayCliente Then cuerpo &= FormatParagraph(clienteNombre & ResourceStrings.DecodeString(28706) & clienteDato2, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
            Else
                ' Any other service type prints a line only if DescribeOrderType set
                ' textoTipoPedido earlier. The location is added with its own resource prefix when
                ' it is not empty.
                If textoTipoPedido.Length > 0 Then cuerpo &= FormatParagraph(CStr(textoTipoPedido & ResourceStrings.DecodeString(28706) & IIf(textoUbicacion.Length > 0, ResourceStrings.DecodeString(32845) & textoUbicacion, "")), TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
            End If
            If observacionesEntrega.Length > 0 Then cuerpo &= FormatParagraph(observacionesEntrega, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
            If tipoServicio <> ResourceStrings.DecodeString(32328) Then
                If hayCliente Then
                    ' Each customer line is a configured caption plus the value, cut to the ticket
                    ' width with Substring. For example, at width 32 a 40-character result keeps
                    ' its first 32 characters.
                    Dim lineaCliente1 As String = IIf(IsDBNull(dr(ResourceStrings.DecodeString(2523))), "", dr(ResourceStrings.DecodeString(2523))) & clienteNombre
                    If lineaCliente1.Length > TAMAÑO_MAX_LIN Then lineaCliente1 = lineaCliente1.Substring(0, TAMAÑO_MAX_LIN)
                    cuerpo &= FormatParagraph(lineaCliente1, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                    Dim lineaCliente2 As String = IIf(IsDBNull(dr(ResourceStrings.DecodeString(32860))), "", dr(ResourceStrings.DecodeString(32860))) & clienteDato1 & ResourceStrings.DecodeString(32881) & IIf(IsDBNull(dr(ResourceStrings.DecodeString(8509))), "", dr(ResourceStrings.DecodeString(8509))) & clienteDato2
                    If lineaCliente2.Length > TAMAÑO_MAX_LIN Then lineaCliente2 = lineaCliente2.Substring(0, TAMAÑO_MAX_LIN)
                    cuerpo &= FormatParagraph(lineaCliente2, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                    ' The address line is wrapped with WrapText instead of being cut, so a long
                    ' address keeps all its text across several lines.
                    linea = IIf(IsDBNull(dr(ResourceStrings.DecodeString(32888))), "", dr(ResourceStrings.DecodeString(32888))) & clienteDireccion
                    linea = WrapText(TAMAÑO_MAX_LIN, linea)
                    cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                    ' Compact mode leaves out the third customer line.
                    If Not _compactMode Then
                        Dim lineaCliente3 As String = IIf(IsDBNull(dr(ResourceStrings.DecodeString(32909))), "", dr(ResourceStrings.DecodeString(32909))) & clienteDato3
                        If lineaCliente3.Length > TAMAÑO_MAX_LIN Then lineaCliente3 = lineaCliente3.Substring(0, TAMAÑO_MAX_LIN)
                        cuerpo &= FormatParagraph(lineaCliente3, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                    End If
                End If
            End If
            ' dr is closed only when the header read succeeded. The variable is reused further
            ' down for the item-line query.
            dr.Close()
        End If
        ' These two separators are appended whether or not the header row existed, so the item
        ' section always starts at the same spacing.
        cuerpo &= ResourceStrings.DecodeString(33166)
        cuerpo &= ResourceStrings.DecodeString(33166)
        ' _rightAlign is reset on every call so a value from an earlier ticket does not carry
        ' over. It becomes True only when the configuration column equals -1 and the width is at
        ' least 32.
        _rightAlign = False
        ' Second configuration read, for totals, tax and footer settings. With no row, all of them
        ' keep their defaults: no subtotal, no words, no breakdown, empty footers and no trailing
        ' lines.
        Dim drConfig As DataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(8460))
        If drConfig.Read Then
            negrita = CBool(drConfig(ResourceStrings.DecodeString(33173)))
            mostrarSubtotal = CBool(drConfig(ResourceStrings.DecodeString(33192)))
            tituloCuota = CStr(drConfig(ResourceStrings.DecodeString(6134)))
            tituloTotal = CStr(drConfig(ResourceStrings.DecodeString(33223)))
            tituloExtra1 = CStr(drConfig(ResourceStrings.DecodeString(18893)))
            tituloExtra2 = CStr(drConfig(ResourceStrings.DecodeString(6089)))
            imprimirEnLetras = CBool(drConfig(ResourceStrings.DecodeString(33244)))
            If drConfig(ResourceStrings.DecodeString(5819)) = -1 And TAMAÑO_MAX_LIN >= 32 Then _rightAlign = True
            imprimirDesgloseIva = CBool(drConfig(ResourceStrings.DecodeString(33281)))
            tituloTipoIva = CStr(drConfig(ResourceStrings.DecodeString(6102)))
            tituloBase = CStr(drConfig(ResourceStrings.DecodeString(6125)))
            pie1 = CStr(drConfig(ResourceStrings.DecodeString(33316)))
            pie3 = CStr(drConfig(ResourceStrings.DecodeString(33335)))
            pie2 = CStr(drConfig(ResourceStrings.DecodeString(33350)))
            textoPie = CStr(drConfig(ResourceStrings.DecodeString(33387)))
            lineasFinales = CInt(drConfig(ResourceStrings.DecodeString(33418)))
            ' In compact mode the name prefix and narrow-line options stay False whatever the
            ' configuration says.
            If Not _compactMode Then
                imprimirPrefijo = CBool(drConfig(ResourceStrings.DecodeString(5597)))
                lineasEstrechas = CBool(drConfig(ResourceStrings.DecodeString(5642)))
            End If
            ' The column heading row is built from four configured captions through
            ' FormatItemLine, using the same narrow-line, width and alignment flags as the item
            ' rows so the headings line up with them.
            cuerpo = cuerpo & FormatItemLine(lineasEstrechas, TAMAÑO_MAX_LIN, CStr(drConfig(ResourceStrings.DecodeString(5983))), CStr(ResourceStrings.DecodeString(28706) & drConfig(ResourceStrings.DecodeString(6000))), CStr(drConfig(ResourceStrings.DecodeString(33449))), CStr(drConfig(ResourceStrings.DecodeString(6042))), _rightAlign) & ResourceStrings.DecodeString(23585)
            drConfig.Close()
        End If
        cuerpo = cuerpo & SeparatorLine(TAMAÑO_MAX_LIN) & ResourceStrings.DecodeString(23585)
        ' Totals are held as strings seeded from resource values. Later CDbl calls parse them, so
        ' these seeds and every FormatNumber result must be numeric text in the current culture.
        Dim totalUnidades As Double = 0
        Dim idTipoPedido As Long = -1
        Dim baseImponible As String = ResourceStrings.DecodeString(33468)
        Dim importePagado As String = ResourceStrings.DecodeString(33487)
        Dim descuento As String = ""
        Dim total As String = ResourceStrings.DecodeString(33468)
        Dim codigoTicket As String = ResourceStrings.DecodeString(33500)
        Dim recargo As String = ""
        Dim lineasIva As String = ""
        ' ivaIncluido starts True and becomes False only when the totals row's flag column is
        ' False. It decides whether the paid amount is added to the total and shown as its own
        ' line.
        Dim ivaIncluido As Boolean = True
        ' Any IdTicket above -1 prints real lines, including 0. Exactly -1 prints one sample
        ' heading row instead, and later a sample tax row.
        If IdTicket > -1 Then
            codigoTicket = GetTicketCode(IdTicket)
            ' The line query joins the line table to the document table through campoEnlace and
            ' filters on IdTicket, so the three names chosen at the top must belong together.
            Dim sqlLineas As String = ResourceStrings.DecodeString(33515) & tablaLineas & ResourceStrings.DecodeString(33544) & tablaLineas & ResourceStrings.DecodeString(33567) & tablaLineas & ResourceStrings.DecodeString(33789) & tablaDocumento & ResourceStrings.DecodeString(33814) & tablaLineas & ResourceStrings.DecodeString(315) & campoEnlace & ResourceStrings.DecodeString(33823) & tablaDocumento & ResourceStrings.DecodeString(33830) & campoEnlace & ResourceStrings.DecodeString(33823) & IdTicket & ResourceStrings.DecodeString(33861)
            dr = _connection.ConsultaBD_DataTableReader(sqlLineas)
            While dr.Read
                ' Lines need a positive quantity unless the document is a credit note. Skipped
                ' lines add nothing to totalUnidades, which later feeds the persons block and the
                ' delivery slip.
                If dr(ResourceStrings.DecodeString(33894)) > 0 Or esAbono Then
                    totalUnidades += dr(ResourceStrings.DecodeString(33894))
                    Dim importeLinea As Double = CDbl(dr(ResourceStrings.DecodeString(33911)))
                    Dim precioUnidad As Double = CDbl(dr(ResourceStrings.DecodeString(33924)))
                    Dim descripcion As String = CStr(dr(ResourceStrings.DecodeString(6000)))
                    ' With the prefix option, the item's name from ObtenerNombreArticulo is put in
                    ' front of the description with a resource separator. An empty name adds
                    ' nothing.
                    If imprimirPrefijo Then
                        Dim prefijo As String = ObtenerNombreArticulo(CLng(dr(ResourceStrings.DecodeString(26500))))
                        descripcion = IIf(prefijo.Length > 0, prefijo & ResourceStrings.DecodeString(33953), "") & descripcion
                    End If
                    ' A zero-amount line shows the same resource text in both price columns
                    ' instead of numbers. Priced lines format the unit price and amount to
                    ' decimales places.
                    If importeLinea = 0 Then
                        cuerpo = cuerpo & FormatItemLine(lineasEstrechas, TAMAÑO_MAX_LIN, CStr(dr(ResourceStrings.DecodeString(33894))), descripcion, ResourceStrings.DecodeString(28706), ResourceStrings.DecodeString(28706), _rightAlign) & ResourceStrings.DecodeString(23585)
                    Else
                        cuerpo = cuerpo & FormatItemLine(lineasEstrechas, TAMAÑO_MAX_LIN, CStr(dr(ResourceStrings.DecodeString(33894))), descripcion, FormatNumber(precioUnidad, decimales), FormatNumber(importeLinea, decimales), _rightAlign) & ResourceStrings.DecodeString(23585)
                    End If
                End If
            End While
            ' The totals row for the document gives the total, the order type used for surcharge
            ' lookups, the tax flag, the discount and the surcharge.
            Dim drTotales As DataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(33977) & tablaDocumento & ResourceStrings.DecodeString(34006) & IdTicket)
            If drTotales.Read Then
                total = FormatNumber(drTotales(ResourceStrings.DecodeString(6042)), decimales)
                idTipoPedido = IIf(IsDBNull(drTotales(ResourceStrings.DecodeString(31624))), -1, drTotales(ResourceStrings.DecodeString(31624)))
                ' When the flag is False, the paid amount is added to the total. For example, a
                ' total of 10 and a paid amount of 2.1 at 2 decimals gives 12.10. The subtotal is
                ' also forced on.
                If drTotales(ResourceStrings.DecodeString(34071)) = False Then
                    importePagado = CStr(drTotales(ResourceStrings.DecodeString(33960)))
                    total = FormatNumber(drTotales(ResourceStrings.DecodeString(6042)) + importePagado, decimales)
                    ivaIncluido = False
                    mostrarSubtotal = True
                End If
                ' Both branches take the net base from TicketQueries.GetNetTotal over the chosen
                ' line table.
                If Not ivaIncluido Then
                    baseImponible = FormatNumber(TicketQueries.GetNetTotal(_connection, IdTicket, tablaLineas), decimales)
                Else
                    baseImponible = FormatNumber(TicketQueries.GetNetTotal(_connection, IdTicket, tablaLineas), decimales)
                End If
                ' A nonzero discount or surcharge is stored as formatted text and forces the
                ' subtotal line. An empty string later means there was none.
                If drTotales(ResourceStrings.DecodeString(34104)) <> 0 Then
                    mostrarSubtotal = True
                    descuento = FormatNumber(drTotales(ResourceStrings.DecodeString(34104)), decimales)
                End If
                If drTotales(ResourceStrings.DecodeString(34123)) <> 0 Then
                    mostrarSubtotal = True
                    recargo = FormatNumber(drTotales(ResourceStrings.DecodeString(34123)), decimales)
                End If
            End If
        Else
            ' This sample row is used only for IdTicket -1. Its heading changes when the name
            ' prefix option is on.
            Dim encabezado As String = ResourceStrings.DecodeString(7392)
            If imprimirPrefijo Then encabezado = ResourceStrings.DecodeString(7238)
            cuerpo = cuerpo & FormatItemLine(lineasEstrechas, TAMAÑO_MAX_LIN, ResourceStrings.DecodeString(34138), encabezado, ResourceStrings.DecodeString(34143), ResourceStrings.DecodeString(33468), _rightAlign) & ResourceStrings.DecodeString(23585)
        End If
        cuerpo = cuerpo & SeparatorLine(TAMAÑO_MAX_LIN) & ResourceStrings.DecodeString(23585)
        Dim porcentajePropina As Double
        Dim conceptoPropina As String
        Dim textoPropina As String = ResourceStrings.DecodeString(34160)
        Dim importePropina As Double = 0
        ' The stored tip is read even for IdTicket -1; its value decides which of the two tip
        ' blocks run.
        Dim propinaTicket As Double = TicketQueries.GetTipAmount(_connection, IdTicket)
        ' porcentajePropina is declared without a value, so it is 0 unless ObtenerConceptoPropina
        ' sets it through its argument. When it is positive, the tip is the base times the
        ' percentage: base 50.00 at 10 gives 5.00, added to the total. Any tip turns off the tax
        ' breakdown.
        If propinaTicket > 0 Or esPedido Then
            conceptoPropina = ResourceStrings.DecodeString(25789)
            conceptoPropina = ObtenerConceptoPropina(porcentajePropina, textoPropina)
            If Len(conceptoPropina) > 0 And porcentajePropina > 0 Then
                importePropina = CDbl(baseImponible) * (porcentajePropina / 100)
                total = FormatNumber(importePropina + CDbl(total), decimales)
                mostrarSubtotal = True
                imprimirDesgloseIva = False
            End If
        End If
        ' With a stored tip and CargarSugerenciasPropina returning True, the stored amount
        ' replaces importePropina and is added to the total, after any percentage tip already
        ' added above.
        If propinaTicket > 0 Then
            conceptoPropina = ResourceStrings.DecodeString(25789)
            If CargarSugerenciasPropina() Then
                importePropina = propinaTicket
                total = FormatNumber(importePropina + CDbl(total), decimales)
                mostrarSubtotal = True
                imprimirDesgloseIva = False
            End If
        End If
        ' The order surcharge applies only to order documents when the caller passes a positive
        ' importe_ticket_restaurante. Its rate comes from ObtenerRecargoSalon for the ticket's
        ' order type.
        If esPedido And importe_ticket_restaurante > 0 Then
            Dim porcentajeRecargo As Double = 0
            Dim importeRecargo As Double = 0
            porcentajeRecargo = ObtenerRecargoSalon(idTipoPedido)
            If porcentajeRecargo > 0 Then
                ' The surcharge is taken on the base minus any discount. For example, base 40,
                ' discount 4 and rate 10 give 3.60. The same rate is also applied to the paid
                ' amount and stored in recargoPagado.
                Dim recargoPagado As Double = CDbl(importePagado) * (porcentajeRecargo / 100)
                If descuento.Length > 0 Then
                    importeRecargo = (CDbl(baseImponible) - CDbl(descuento)) * (porcentajeRecargo / 100)
                Else
                    importeRecargo = CDbl(baseImponible) * (porcentajeRecargo / 100)
                End If
                recargo = FormatNumber(importeRecargo, decimales)
                ' With tax included, only the surcharge goes into the total. Without it, the
                ' surcharge on the paid amount is added to the total as well. In both cases the
                ' paid amount grows by recargoPagado.
                If ivaIncluido Then
                    total = FormatNumber(CDbl(recargo) + CDbl(total), decimales)
                    importePagado = FormatNumber(CDbl(importePagado) + recargoPagado, decimales)
                Else
                    total = FormatNumber(CDbl(recargo) + CDbl(total) + recargoPagado, decimales)
                    importePagado = FormatNumber(CDbl(importePagado) + recargoPagado, decimales)
                End If
                mostrarSubtotal = True
            End If
        End If
        ' A positive cash amount from the caller replaces the base shown on the subtotal line,
        ' forces that line on and turns off the tax breakdown.
        If importe_efectivo_real > 0 Then
            imprimirDesgloseIva = False
            baseImponible = FormatNumber(importe_efectivo_real, decimales)
            mostrarSubtotal = True
        End If
        If mostrarSubtotal Then
            linea = JoinColumns(TAMAÑO_MAX_LIN, ResourceStrings.DecodeString(23928), baseImponible)
            cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
        End If
        ' A positive entrega_directa replaces any stored discount. The discount is printed
        ' negated, so "4.00" shows as -4.
        If entrega_directa > 0 Then descuento = FormatNumber(entrega_directa, decimales)
        If descuento.Length > 0 Then
            linea = JoinColumns(TAMAÑO_MAX_LIN, ResourceStrings.DecodeString(34169), CStr(-CDbl(descuento)))
            cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
        End If
        ' A positive importe_ticket_restaurante replaces the surcharge computed above for display.
        ' Its caption comes from ObtenerNombreRecargoSalon for the same order type.
        If importe_ticket_restaurante > 0 Then recargo = FormatNumber(importe_ticket_restaurante, decimales)
        If recargo.Length > 0 Then
            Dim nombreRecargo As String = ObtenerNombreRecargoSalon(idTipoPedido)
            linea = JoinColumns(TAMAÑO_MAX_LIN, nombreRecargo, recargo)
            cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
        End If
        If importePropina > 0 Then
            linea = JoinColumns(TAMAÑO_MAX_LIN, conceptoPropina, FormatNumber(importePropina, decimales))
            cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
        End If
        ' A positive card amount replaces the paid amount. That line is printed only when the
        ' subtotal is shown and tax is not included.
        If importe_tarjeta_real > 0 Then importePagado = FormatNumber(importe_tarjeta_real, decimales)
        If mostrarSubtotal And Not ivaIncluido Then
            linea = JoinColumns(TAMAÑO_MAX_LIN, ResourceStrings.DecodeString(34188), FormatNumber(importePagado, decimales))
            cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, negrita, HorizontalAlignment.Left)
        End If
        ' The discount is taken from the total here, after the subtotal lines are printed. The
        ' surcharge is added only for non-order documents, since orders already added it in the
        ' surcharge block. Example: total 50, discount 5 and surcharge 2 on a non-order document
        ' give 47.
        If descuento.Length > 0 Then total = FormatNumber(CDbl(total) - CDbl(descuento), decimales)
        If Not esPedido Then
            If recargo.Length > 0 Then total = CStr(CDbl(total) + CDbl(recargo))
        End If
        ' The total line uses FormatTotalLine with the configured caption and is printed in the
        ' bold setting read from the second configuration row.
        linea = FormatTotalLine(total, tituloTotal)
        cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, negrita, CType(-1, HorizontalAlignment))
        If esPedido Then
            ' For orders, PonerLineaPropina decides whether an extra total-style line with the tip
            ' caption is added below the total.
            If PonerLineaPropina() Then
                linea = FormatTotalLine(ResourceStrings.DecodeString(34205), ResourceStrings.DecodeString(25789))
                cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, negrita, CType(-1, HorizontalAlignment))
            End If
        End If
        If esPedido Then
            ' The suggested tips print three rows, for percentage slots 1 to 3 from
            ' ObtenerPorcentajePropina. Each row passes the final total to the four-argument
            ' FormatTicketLine so the suggestion is worked out on the amount shown.
            If CargarSugerenciasPropina() Then
                cuerpo &= ResourceStrings.DecodeString(23585)
                cuerpo &= ResourceStrings.DecodeString(58094)
                cuerpo = cuerpo & SeparatorLine(TAMAÑO_MAX_LIN) & ResourceStrings.DecodeString(23585)
                Dim porcentajePropina1 As Double = ObtenerPorcentajePropina(1)
                conceptoPropina = ResourceStrings.DecodeString(25789)
                linea = FormatTicketLine(conceptoPropina, porcentajePropina1, CDbl(total), TAMAÑO_MAX_LIN)
                cuerpo = cuerpo & linea & ResourceStrings.DecodeString(23585)
                Dim porcentajePropina2 As Double = ObtenerPorcentajePropina(2)
                conceptoPropina = ResourceStrings.DecodeString(25789)
                linea = FormatTicketLine(conceptoPropina, porcentajePropina2, CDbl(total), TAMAÑO_MAX_LIN)
                cuerpo = cuerpo & linea & ResourceStrings.DecodeString(23585)
                Dim porcentajePropina3 As Double = ObtenerPorcentajePropina(3)
                conceptoPropina = ResourceStrings.DecodeString(25789)
                linea = FormatTicketLine(conceptoPropina, porcentajePropina3, CDbl(total), TAMAÑO_MAX_LIN)
                cuerpo = cuerpo & linea & ResourceStrings.DecodeString(23585)
                cuerpo = cuerpo & SeparatorLine(TAMAÑO_MAX_LIN) & ResourceStrings.DecodeString(23585)
                cuerpo &= ResourceStrings.DecodeString(23585)
            End If
        End If
        ' The total is formatted again. One Replace call removes every occurrence of one resource
        ' string and the next replaces a second string with the first, so the number text is in
        ' the form EnLetras expects before it is spelled out with _currencyName and wrapped to the
        ' width.
        If imprimirEnLetras Then
            cuerpo &= ResourceStrings.DecodeString(33166)
            Dim importeTexto As String = FormatNumber(total, decimales)
            importeTexto = Replace(importeTexto, ResourceStrings.DecodeString(315), "")
            importeTexto = Replace(importeTexto, ResourceStrings.DecodeString(10646), ResourceStrings.DecodeString(315))
            linea = EnLetras(importeTexto, _currencyName)
            linea = WrapText(TAMAÑO_MAX_LIN, linea)
            cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
        End If
        ' The tax breakdown prints only if it was configured and no tip or cash amount turned it
        ' off. A heading row from the configured captions comes first.
        If imprimirDesgloseIva Then
            cuerpo = cuerpo & SeparatorLine(TAMAÑO_MAX_LIN) & ResourceStrings.DecodeString(23585)
            cuerpo = cuerpo & FormatTicketLine(TAMAÑO_MAX_LIN, tituloTipoIva, tituloBase, tituloCuota) & ResourceStrings.DecodeString(23585)
            ' For IdTicket -1 a single fixed sample row is printed instead of querying lines.
            If IdTicket = -1 Then
                lineasIva = FormatTicketLine(TAMAÑO_MAX_LIN, ResourceStrings.DecodeString(19233), ResourceStrings.DecodeString(19201), ResourceStrings.DecodeString(34260)) & ResourceStrings.DecodeString(23585)
            Else
                ' The breakdown query joins the same line and document tables with campoEnlace and
                ' IdTicket. Each returned row gives one rate's total, two adjustment columns, the
                ' tax amount and the tax flag.
                Dim sqlIva As String = ResourceStrings.DecodeString(34271) & tablaLineas & ResourceStrings.DecodeString(34322) & tablaLineas & ResourceStrings.DecodeString(34431) & tablaLineas & ResourceStrings.DecodeString(34502) & tablaLineas & ResourceStrings.DecodeString(33789) & tablaDocumento & ResourceStrings.DecodeString(33814) & tablaLineas & ResourceStrings.DecodeString(315) & campoEnlace & ResourceStrings.DecodeString(34605) & tablaDocumento & ResourceStrings.DecodeString(34608) & tablaLineas & ResourceStrings.DecodeString(315) & campoEnlace & ResourceStrings.DecodeString(33823) & IdTicket & ResourceStrings.DecodeString(34637)
                Dim drIva As DataTableReader = _connection.ConsultaBD_DataTableReader(sqlIva)
                While drIva.Read
                    ' The tax amount is multiplied by 100, passed to a Math member resolved by
                    ' name at run time, then divided by 100.
                    Dim cuotaIva As Double = NewLateBinding.LateGet(Nothing, GetType(Math), ResourceStrings.DecodeString(34760), New Object() {drIva(ResourceStrings.DecodeString(34777)) * 100}, Nothing, Nothing, Nothing) / 100
                    Dim baseIva As Double
                    ' When the tax flag is 0 the base is the total plus one column minus the
                    ' other. Otherwise the tax amount is also taken off, because the total then
                    ' contains it.
                    If drIva(ResourceStrings.DecodeString(34071)) = 0 Then
                        baseIva = drIva(ResourceStrings.DecodeString(6042)) + drIva(ResourceStrings.DecodeString(34802)) - drIva(ResourceStrings.DecodeString(34827))
                    Else
                        baseIva = drIva(ResourceStrings.DecodeString(6042)) + drIva(ResourceStrings.DecodeString(34802)) - drIva(ResourceStrings.DecodeString(34827)) - cuotaIva
                    End If
                    ' For credit notes the tax is made positive first. On a negative total, the
                    ' base is reset from the total, or from total plus tax when the flag is
                    ' nonzero, and the tax is negated so both keep the line's sign. For example,
                    ' total -12.10 and tax 2.10 give base -10.00 and tax -2.10.
                    If esAbono Then
                        cuotaIva = Math.Abs(cuotaIva)
                        If drIva(ResourceStrings.DecodeString(6042)) < 0 Then
                            If drIva(ResourceStrings.DecodeString(34071)) = 0 Then
                                baseIva = CDbl(drIva(ResourceStrings.DecodeString(6042)))
                            Else
                                baseIva = drIva(ResourceStrings.DecodeString(6042)) + cuotaIva
                            End If
                            cuotaIva = -cuotaIva
                        End If
                    End If
                    baseIva = 100 * baseIva / 100
                    ' The base is rounded through FormatNumber to decimales places, so 10.456
                    ' becomes 10.46 at 2 places.
                    baseIva = CDbl(FormatNumber(baseIva, decimales))
                    ' For orders, the surcharge rate is spread over each rate's base and tax. For
                    ' example, base 20, tax 2 and rate 10 give base 22.00 and tax 2.20, rounded
                    ' again to decimales.
                    If esPedido Then
                        Dim porcentajeRecargoIva As Double = 0
                        Dim importeRecargoIva As Double = 0
                        porcentajeRecargoIva = ObtenerRecargoSalon(idTipoPedido)
                        If porcentajeRecargoIva > 0 Then
                            Dim recargoCuota As Double = cuotaIva * (porcentajeRecargoIva / 100)
                            importeRecargoIva = baseIva * (porcentajeRecargoIva / 100)
                            recargo = FormatNumber(importeRecargoIva, decimales)
                            If ivaIncluido Then
                                baseIva = CDbl(FormatNumber(CDbl(recargo) + baseIva, decimales))
                                cuotaIva = CDbl(FormatNumber(cuotaIva + recargoCuota, decimales))
                            Else
                                baseIva = CDbl(FormatNumber(CDbl(recargo) + baseIva, decimales))
                                cuotaIva = CDbl(FormatNumber(cuotaIva + recargoCuota, decimales))
                            End If
                            mostrarSubtotal = True
                        End If
                    End If
                    ' Rows whose base ends up zero are left out. The rate label is the rate column
                    ' plus a resource suffix, and base and tax are formatted to decimales places.
                    If Not baseIva = 0 Then lineasIva = lineasIva & FormatTicketLine(TAMAÑO_MAX_LIN, CStr(drIva(ResourceStrings.DecodeString(34856)) & ResourceStrings.DecodeString(15292)), FormatNumber(baseIva, decimales), FormatNumber(cuotaIva, decimales)) & ResourceStrings.DecodeString(23585)
                End While
            End If
            cuerpo &= lineasIva
            cuerpo = cuerpo & SeparatorLine(TAMAÑO_MAX_LIN) & ResourceStrings.DecodeString(23585)
        End If
        cuerpo &= ResourceStrings.DecodeString(33166)
        ' With more than one split, each part is the total divided by _splitCount and rounded. For
        ' example, 50.00 over 3 gives 16.67, shown with a caption that contains the count.
        If _splitCount > 1 Then
            Dim importePorParte As Double = CDbl(FormatNumber(CDbl(total) / _splitCount, decimales))
            Dim tituloPartes As String = ResourceStrings.DecodeString(35279) & _splitCount & ResourceStrings.DecodeString(33823)
            linea = FormatTotalLine(CStr(importePorParte), tituloPartes)
            cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, negrita, CType(-1, HorizontalAlignment))
        End If
        ' With a known number of persons, this block prints the persons, the total units counted
        ' from printed lines and, if _showPricePerPerson is set, the total per person. For
        ' example, 60 over 4 persons gives 15.
        If numeroPersonas > 0 Then
            Dim tituloPersonas As String = ResourceStrings.DecodeString(58131)
            linea = JoinColumns(TAMAÑO_MAX_LIN, tituloPersonas, CStr(numeroPersonas))
            cuerpo = cuerpo & FormatBold(linea) & ResourceStrings.DecodeString(23585)
            linea = JoinColumns(TAMAÑO_MAX_LIN, ResourceStrings.DecodeString(35331), CStr(totalUnidades))
            cuerpo = cuerpo & FormatBold(linea) & ResourceStrings.DecodeString(23585)
            If _showPricePerPerson Then
                Dim importePorPersona As Double = CDbl(FormatNumber(CDbl(total) / numeroPersonas, decimales))
                linea = JoinColumns(TAMAÑO_MAX_LIN, ResourceStrings.DecodeString(35370), CStr(importePorPersona))
                cuerpo = cuerpo & FormatBold(linea) & ResourceStrings.DecodeString(23585)
            End If
        End If
        ' This document type ends with a signature block instead of the usual footer: three blank
        ' lines, a caption, a separator, then the current date on the left and the time padded on
        ' the left.
        If LCase(Tipo_Documento) = ResourceStrings.DecodeString(31875) Then
            cuerpo &= ResourceStrings.DecodeString(23585)
            cuerpo &= ResourceStrings.DecodeString(23585)
            cuerpo &= ResourceStrings.DecodeString(23585)
            cuerpo &= ResourceStrings.DecodeString(35409)
            cuerpo = cuerpo & SeparatorLine(TAMAÑO_MAX_LIN) & ResourceStrings.DecodeString(23585)
            Dim fechaFirma As String = Date.Now.ToShortDateString
            Dim horaFirma As String = Format(Date.Now, ResourceStrings.DecodeString(29721))
            ' The time is padded on the left with a resource filler until it fills the width left
            ' after the date. At width 32 with a 10-character date, it is padded to 22 characters.
            ' If the date already fills the width, no padding is added.
            Do While horaFirma.Length < TAMAÑO_MAX_LIN - fechaFirma.Length
                horaFirma = ResourceStrings.DecodeString(28706) & horaFirma
            Loop
            cuerpo = cuerpo & fechaFirma & horaFirma & ResourceStrings.DecodeString(23585)
        Else
            ' For credit notes, the related order number from GetOrderNumber is printed centered
            ' and bold, only when it is positive.
            If LCase(Tipo_Documento) = ResourceStrings.DecodeString(31925) Then
                Dim numeroPedido As Long = TicketQueries.GetOrderNumber(_connection, IdTicket, False)
                If numeroPedido > 0 Then cuerpo &= FormatParagraph(ResourceStrings.DecodeString(35424) & numeroPedido, TAMAÑO_MAX_LIN, True, HorizontalAlignment.Center)
            End If
            ' Standard footer: pie1 followed by the ticket code from GetTicketCode, then pie2 and
            ' pie3, all centered, then the free footer text wrapped to the width.
            cuerpo &= FormatParagraph(pie1 & codigoTicket, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Center)
            cuerpo &= FormatParagraph(pie2, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Center)
            cuerpo &= FormatParagraph(pie3, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Center)
            cuerpo &= ResourceStrings.DecodeString(33166)
            linea = WrapText(TAMAÑO_MAX_LIN, textoPie)
            cuerpo &= FormatParagraph(linea, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
            ' For two document types, the print count from GetPrintCount is shown centered when it
            ' is above zero.
            If LCase(Tipo_Documento) = ResourceStrings.DecodeString(26791) Or LCase(Tipo_Documento) = ResourceStrings.DecodeString(26852) Then
                Dim numeroCopias As Integer = GetPrintCount(IdTicket, Tipo_Documento)
                If numeroCopias > 0 Then cuerpo &= FormatParagraph(ResourceStrings.DecodeString(35461) & numeroCopias, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Center)
            End If
        End If
        ' The delivery slip is added for order documents when the service type is the fourth one
        ' or the order type equals 100. It repeats the unit count and the customer fields captured
        ' earlier.
        If LCase(Tipo_Documento) = ResourceStrings.DecodeString(32009) Then
            If tipoServicio = ResourceStrings.DecodeString(32328) Or tipoPedido = 100 Then
                ' Each FormatParagraph result is appended only when its length is positive.
                linea = FormatParagraph(ResourceStrings.DecodeString(35525), TAMAÑO_MAX_LIN, False, HorizontalAlignment.Center)
                If linea.Length > 0 Then cuerpo &= linea
                linea = FormatParagraph(ResourceStrings.DecodeString(58168) & totalUnidades, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                linea = FormatParagraph(ResourceStrings.DecodeString(35611) & clienteNombre, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                linea = FormatParagraph(ResourceStrings.DecodeString(35630) & clienteDato2, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                linea = FormatParagraph(ResourceStrings.DecodeString(35651) & clienteDato10, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                ' The address line uses WrapText rather than FormatParagraph, so long addresses
                ' break across lines instead of being cut.
                linea = WrapText(TAMAÑO_MAX_LIN, ResourceStrings.DecodeString(35666) & clienteDireccion)
                If linea.Length > 0 Then cuerpo &= linea
                linea = FormatParagraph(ResourceStrings.DecodeString(35689) & clienteDato4 & ResourceStrings.DecodeString(35706) & clienteDato6 & ResourceStrings.DecodeString(35721) & clienteDato5, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                linea = FormatParagraph(ResourceStrings.DecodeString(58201) & clienteDato3, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                linea = FormatParagraph(ResourceStrings.DecodeString(35761) & clienteDato9, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                linea = FormatParagraph(ResourceStrings.DecodeString(35784) & clienteDato8, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                linea = FormatParagraph(ResourceStrings.DecodeString(35807) & clienteDato7, TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                cuerpo = cuerpo & SeparatorLine(TAMAÑO_MAX_LIN) & ResourceStrings.DecodeString(23585)
                cuerpo &= ResourceStrings.DecodeString(58224)
                ' The delivery notes are looked up with IdTicket passed as a string and appended
                ' only when they are not empty.
                Dim notasPedido As String = TicketQueries.GetDeliveryNotes(_connection, CStr(IdTicket))
                If notasPedido.Length > 0 Then cuerpo = cuerpo & notasPedido & ResourceStrings.DecodeString(23585)
                ' Five copies of the same fixed resource line follow the notes section.
                cuerpo &= ResourceStrings.DecodeString(58259)
                cuerpo &= ResourceStrings.DecodeString(58259)
                cuerpo &= ResourceStrings.DecodeString(58259)
                cuerpo &= ResourceStrings.DecodeString(58259)
                cuerpo &= ResourceStrings.DecodeString(58259)
                ' The employee name comes from GetEmployeeName with idEmpleado, which is still -1
                ' when the ticket row had no employee.
                linea = FormatParagraph(ResourceStrings.DecodeString(35858) & TicketQueries.GetEmployeeName(_connection, idEmpleado), TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                linea = FormatParagraph(ResourceStrings.DecodeString(35883), TAMAÑO_MAX_LIN, False, HorizontalAlignment.Left)
                If linea.Length > 0 Then cuerpo &= linea
                cuerpo &= ResourceStrings.DecodeString(33166)
                cuerpo &= ResourceStrings.DecodeString(33166)
            End If
        End If
        ' The configured number of trailing blank lines is appended. A value of 0 or less adds
        ' none, since the loop from 1 then does not run.
        Dim numeroLineas As Integer = lineasFinales
        For indice As Integer = 1 To numeroLineas
            cuerpo &= ResourceStrings.DecodeString(23585)
        Next
        Return cuerpo
    End Function

End Class

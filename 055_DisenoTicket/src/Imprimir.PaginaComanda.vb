' Draws one order-ticket page from a PrintPage handler. It reads the sale's status and draws
' nothing unless that status is positive. When it is, it draws top padding, copy and order
' headers, the table and customer details, one block per ordered item (with passes, modifiers and
' notes), and then closing separator and feed lines. Vertical position lives in fAlto, which each
' drawn line advances by NumCara, so each draw depends on every earlier one. While drawing it also
' reads and rewrites class fields shared across Imprimir and writes back to the database: a print
' record, quantity updates, log rows and note updates.
Imports Resources

Partial Public Class Imprimir

    ''' <summary>
    ''' Draws at most one page: e.HasMorePages is never set, so the print job ends after this call.
    ''' When the status row is missing, NULL or not positive, the page stays blank but dtrAttr is
    ''' still closed at the end.
    ''' </summary>
    Private Sub PrintTicketPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim strTexto As String = ""
        ' The status query is built by concatenating codVenta and codAlmacenTicket into the SQL
        ' text, so both must already hold values that the database can read inside the statement.
        Dim sqeAttr As String = ResourceStrings.DecodeString(40435) & codVenta & ResourceStrings.DecodeString(40635) & CStr(codAlmacenTicket)

        Dim dtrAttr As DataTableReader = _connection.ConsultaBD_DataTableReader(sqeAttr)
        If dtrAttr.Read() Then
            ' A NULL status maps to -1, so a NULL takes the same "do nothing" path as zero or a
            ' negative status.
            Dim CodEstado As Long = CLng(IIf(IsDBNull(dtrAttr.Item(ResourceStrings.DecodeString(40678))), -1, dtrAttr.Item(ResourceStrings.DecodeString(40678))))
            If CodEstado > 0 Then
                ' fAncho stays 0 for the whole page, so every string is drawn at the left margin.
                ' fAlto is the running vertical offset that each drawn line pushes down.
                Dim fAncho As Single = 0
                Dim fAlto As Single = 0
                Dim strImp As String = ResourceStrings.DecodeString(32009)
                strImpresHosteleria = ObtenerFuenteTicket()
                fuenteimpresHost = 16
                ' The stored ticket letter size is divided by 10, so a stored 85 becomes a font
                ' size of 8.5.
                tamfuenteimpresHost = System.Convert.ToSingle(ObtenerTamanoLetraTicket())
                tamfuenteimpresHost /= 10
                ' Four fonts are built from the same family: size 16 regular and bold, plus the
                ' configured size in regular and bold. Most body text uses the configured bold
                ' font.
                Dim Fuente As Font = New Font(strImpresHosteleria, fuenteimpresHost)
                Dim FuenteNEg As Font = New Font(strImpresHosteleria, tamfuenteimpresHost)
                Dim FuenteNegB As Font = New Font(strImpresHosteleria, fuenteimpresHost, FontStyle.Bold)
                Dim FuenteNegBTamLetraTicket As Font = New Font(strImpresHosteleria, tamfuenteimpresHost, FontStyle.Bold)
                Dim numCursor As StringFormat = New StringFormat
                numCursor.Alignment = StringAlignment.Center
                Dim NumCara As Integer = 10

                ' This maps the configured font size to a line step in pixels. Sizes up to 7 give
                ' 10, sizes above 7 up to 8 give 12, sizes above 8 up to 9 give 14, and anything
                ' larger gives 15. For example, a stored 85 becomes 8.5, which falls in the third
                ' band, so each line advances fAlto by 14.
                If tamfuenteimpresHost <= 7 Then NumCara = 10 Else If tamfuenteimpresHost > 7 And tamfuenteimpresHost <= 8 Then NumCara = 12 Else If tamfuenteimpresHost > 8 And tamfuenteimpresHost <= 9 Then NumCara = 14 Else If tamfuenteimpresHost > 9 Then NumCara = 15

                ' numCaraXLinea is a class field, so this reduction applies to whatever value it
                ' holds on entry. One resource-named font family loses one character per line;
                ' every other family loses three.
                If strImpresHosteleria = ResourceStrings.DecodeString(14095) Then
                    numCaraXLinea = numCaraXLinea - 1
                Else
                    numCaraXLinea = numCaraXLinea - 3
                End If
                ' At a font size of 11 or more, the characters per line are fixed at 28,
                ' overriding the reduction above.
                If tamfuenteimpresHost >= 11 Then
                    numCaraXLinea = 28
                End If
                ' ObtenerFilasTicket gives the number of padding rows at the top. Each row moves
                ' fAlto down by one NumCara and draws a resource string with a yellow brush.
                Dim numFilas As Integer = ObtenerFilasTicket()
                If numFilas > 0 Then
                    For iz As Integer = 1 To numFilas
                        fAlto = fAlto + NumCara
                        If iz = numFilas Then
                            strTexto = ResourceStrings.DecodeString(42882)
                        Else
                            strTexto = ResourceStrings.DecodeString(42882)
                        End If
                        e.Graphics.DrawString(strTexto, FuenteNEg, Brushes.Yellow, fAncho, fAlto)
                    Next
                End If
                Dim strMesaMarchar As String = ""
                Dim numCopia As Integer = 1
                ' Outside the bCocina path, the copy number comes from obtenerIdEnvioCocina for
                ' this sale. On the bEsCocina path, an extra bold heading is drawn and the number
                ' comes from NumeroSALP.
                If Not bEsCocina Then
                    numCopia = CInt(obtenerIdEnvioCocina(CLng(codVenta)))
                Else
                    strTexto = ResourceStrings.DecodeString(42887)
                    e.Graphics.DrawString(strTexto, FuenteNegB, Brushes.Black, fAncho, fAlto)
                    numCopia = NumeroSALP

                    ' fAlto is set here rather than added to: font size 16 plus the line step. The
                    ' heading on the next draw therefore lands at a fixed offset, regardless of
                    ' how many padding rows were drawn.
                    fAlto = fuenteimpresHost + NumCara
                End If
                ' The heading combines a resource prefix, the copy number, a separator and
                ' strCopiaTicket.
                strTexto = ResourceStrings.DecodeString(40720) & CStr(numCopia) & ResourceStrings.DecodeString(35853) & strCopiaTicket

                e.Graphics.DrawString(strTexto, FuenteNegB, Brushes.Black, fAncho, fAlto)

                ' The time is taken from the current clock, not from the sale, and is formatted
                ' with a format string read from resources.
                Dim dHora As String = Date.Now.ToString(ResourceStrings.DecodeString(29732))

                Dim dFecha As String = ResourceStrings.DecodeString(40733)
                strTexto = RellaenaEspacios(dFecha & codVenta)
                ' fAlto is rebuilt from scratch here and then re-adds the padding rows. With
                ' NumCara 12 and two padding rows: 16 + 12 + 2 × 12 = 52, and the sale-number line
                ' is drawn there.
                fAlto = fuenteimpresHost + NumCara
                If numFilas > 0 Then
                    For iz As Integer = 1 To numFilas
                        fAlto = fAlto + NumCara
                    Next
                End If

                e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)

                strTexto = RellaenaEspacios(dHora)
                fAlto = fAlto + NumCara
                e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)

                ' intNumPedido is a class field set outside this method, and it is printed as is.
                strTexto = ResourceStrings.DecodeString(22769) & intNumPedido
                fAlto = fAlto + NumCara
                e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)

                ' When the connection string contains a resource-defined marker, the table and
                ' name lines use a separate layout. In that layout the client name and table text
                ' may be rewritten before drawing, and the table text is wrapped by
                ' DevoluMesaMarcharImp.
                If _connection._conexion.ConnectionString.ToLower().Contains(ResourceStrings.DecodeString(41423)) Then
                    If strNombreC.Length > 0 Then
                        ' strNombreC and strMesaTick are class fields, so the substitutions made
                        ' here carry over to the later customer block and to any later use of
                        ' these fields by the class.
                        If strNombreC.ToLower().Contains(ResourceStrings.DecodeString(42910)) Then
                            strNombreC = ResourceStrings.DecodeString(42280)
                        End If
                    End If
                    If strMesaTick.Length > 0 Then
                        If strMesaTick.ToLower().Contains(ResourceStrings.DecodeString(42910)) Then
                            strMesaTick = strMesaTick.Replace(ResourceStrings.DecodeString(42925), ResourceStrings.DecodeString(42940))
                        End If
                    End If
                    If strNombreC.Length > 0 Then
                        strTexto = ResourceStrings.DecodeString(40758) & strNombreC
                        fAlto = fAlto + NumCara
                        e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                    End If
                    ' DevoluMesaMarcharImp receives the current characters per line, so the
                    ' wrapping width includes the reductions made above.
                    strMesaMarchar = DevoluMesaMarcharImp(numCaraXLinea, strMesaTick)
                    strTexto = RellaenaEspacios(strMesaMarchar)
                    ' The text is drawn once as a single string, and fAlto then moves one step for
                    ' each Chr(13)-separated segment. For two segments, fAlto rises one step
                    ' before the draw and two after, three steps in total.
                    If strTexto.Length > 0 Then
                        fAlto = fAlto + NumCara
                        e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                        Dim Datos() As String
                        Datos = strMesaMarchar.Split(Chr(13))
                        For Each x As String In Datos
                            fAlto = fAlto + NumCara
                        Next
                    End If
                Else
                    ' Without the connection-string marker, the name and table go on a single line
                    ' joined by a resource separator, even when one of them is empty.
                    strTexto = ResourceStrings.DecodeString(40758) & strNombreC & ResourceStrings.DecodeString(40769) & strMesaTick
                    fAlto = fAlto + NumCara
                    e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                End If

                Dim strFechaReserva As String = ""
                ' ObtenerObservacionesEntrega returns text for this sale. A line is drawn only
                ' when that text is not empty.
                strFechaReserva = ObtenerObservacionesEntrega(_connection, CLng(codVenta))
                If strFechaReserva.Length > 0 Then
                    strTexto = RellaenaEspacios(strFechaReserva)
                    fAlto = fAlto + NumCara
                    e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                End If
                ' The reservation date for intVen is fetched only when the table text contains a
                ' resource marker. One resource substring is then replaced by another before
                ' drawing in the regular font.
                If strMesaTick.Contains(ResourceStrings.DecodeString(40778)) Then
                    strTexto = ObtenerFechaPedidosReserva(intVen)

                    If strTexto.Length > 0 Then
                        strTexto = strTexto.Replace(ResourceStrings.DecodeString(23585), ResourceStrings.DecodeString(28706))
                        fAlto = fAlto + NumCara
                        e.Graphics.DrawString(strTexto, FuenteNEg, Brushes.Black, fAncho, fAlto)
                    End If
                End If

                Dim strNegocioT As String = ResourceStrings.DecodeString(26791)
                Dim strSLocalT As String = ResourceStrings.DecodeString(32942)
                Dim strVLocalT As String = ResourceStrings.DecodeString(32973)
                Dim SOLIMPDES As Boolean = False
                If strImp = ResourceStrings.DecodeString(31925) Then
                    strNegocioT = ResourceStrings.DecodeString(31925)
                    strSLocalT = ResourceStrings.DecodeString(32996)
                    strVLocalT = ResourceStrings.DecodeString(33023)
                    SOLIMPDES = True
                ElseIf strImp = ResourceStrings.DecodeString(31875) Then
                    strNegocioT = ResourceStrings.DecodeString(31875)
                    strSLocalT = ResourceStrings.DecodeString(33042)
                    strVLocalT = ResourceStrings.DecodeString(33073)
                ElseIf strImp = ResourceStrings.DecodeString(26852) Then
                    strNegocioT = ResourceStrings.DecodeString(26852)
                    strSLocalT = ResourceStrings.DecodeString(33096)
                    strVLocalT = ResourceStrings.DecodeString(33073)
                ElseIf strImp = ResourceStrings.DecodeString(32009) Then
                    strNegocioT = ResourceStrings.DecodeString(32009)
                    strSLocalT = ResourceStrings.DecodeString(33125)
                    strVLocalT = ResourceStrings.DecodeString(33073)
                End If

                strTexto = ResourceStrings.DecodeString(33166)
                Dim bImpCabecera As Boolean = False
                Dim bImpPie As Boolean = False
                Dim strCabecera1 As String = ""
                Dim strCabecera2 As String = ""
                Dim strCabecera3 As String = ""
                Dim strCabecera4 As String = ""
                Dim bImpLogo As Boolean = False
                Dim bImpFecha As Boolean = False
                Dim strPie1 As String = ""
                Dim strPie2 As String = ""
                Dim strPie3 As String = ""
                Dim strPie4 As String = ""
                Dim strPie5 As String = ""
                Dim strPie6 As String = ""
                ' These defaults apply when the configuration query returns no row. In that case
                ' no separator is drawn, numLineasFinal stays 0, and dtrConfig is not closed by
                ' this method.
                Dim numLineasFinal As Integer = 0
                Dim bCabeceraAlternativa As Boolean = False
                Dim bNegrita As Boolean = False
                _rightAlign = False
                ' Only the first configuration row is read. Every column is converted with CBool,
                ' CStr or CInt, so a NULL in any of them raises a conversion error here.
                Dim dtrConfig As DataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(8460))
                If dtrConfig.Read() Then
                    bImpCabecera = CBool(dtrConfig.Item(ResourceStrings.DecodeString(33173)))
                    bImpPie = CBool(dtrConfig.Item(ResourceStrings.DecodeString(33192)))
                    strCabecera1 = CStr(dtrConfig.Item(ResourceStrings.DecodeString(6134)))
                    strCabecera2 = CStr(dtrConfig.Item(ResourceStrings.DecodeString(33223)))
                    strCabecera3 = CStr(dtrConfig.Item(ResourceStrings.DecodeString(18893)))
                    strCabecera4 = CStr(dtrConfig.Item(ResourceStrings.DecodeString(6089)))
                    bImpLogo = CBool(dtrConfig.Item(ResourceStrings.DecodeString(33244)))
                    ' Right alignment is switched on only when the configuration field equals -1
                    ' and the line holds at least 32 characters. It is reset to False above on
                    ' every page, so the value from an earlier page never carries over.
                    If dtrConfig.Item(ResourceStrings.DecodeString(5819)) = -1 And numCaraXLinea >= 32 Then _rightAlign = True
                    bImpFecha = CBool(dtrConfig.Item(ResourceStrings.DecodeString(33281)))
                    strPie1 = CStr(dtrConfig.Item(ResourceStrings.DecodeString(6102)))
                    strPie2 = CStr(dtrConfig.Item(ResourceStrings.DecodeString(6125)))
                    strPie3 = CStr(dtrConfig.Item(ResourceStrings.DecodeString(33316)))
                    strPie5 = CStr(dtrConfig.Item(ResourceStrings.DecodeString(33335)))
                    strPie4 = CStr(dtrConfig.Item(ResourceStrings.DecodeString(33350)))
                    strPie6 = CStr(dtrConfig.Item(ResourceStrings.DecodeString(33387)))
                    numLineasFinal = CInt(dtrConfig.Item(ResourceStrings.DecodeString(33418)))
                    bCabeceraAlternativa = CBool(dtrConfig.Item(ResourceStrings.DecodeString(5597)))
                    bNegrita = CBool(dtrConfig.Item(ResourceStrings.DecodeString(5642)))
                    ' The opening separator is drawn only inside the configuration branch, using
                    ' the width computed earlier.
                    strTexto = PoneLineaTicket(numCaraXLinea)
                    fAlto = fAlto + NumCara
                    e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                    dtrConfig.Close()
                End If
                ' bNegrita is forced to True after the configuration read, so the stored value
                ' never reaches ComponerLineaComanda or ComponerCabeceraComanda.
                bNegrita = True

                ' The field list for the local print record is built as resource prefix, value and
                ' resource separator, repeated for each field. It records the copy number, sale,
                ' order number, time, date, intVen, copy label, store, send index, waiter and
                ' salon.
                Dim strCamposImp As String = ""
                strCamposImp = ResourceStrings.DecodeString(40793) & CStr(numCopia) & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40810) & codVenta & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40831) & intNumPedido & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40846) & Date.Now.ToShortTimeString() & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40857) & intNumPedido & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40876) & Date.Now.ToShortDateString() & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40889) & CStr(intVen) & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40900) & strCopiaTicket & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40911) & CStr(codAlmacenTicket) & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40928) & CStr(obtenerIndiceEnvioCocina(CLng(codVenta))) & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40943) & ObtenerCodCamarero(CLng(codVenta)) & ResourceStrings.DecodeString(227)
                strCamposImp = strCamposImp & ResourceStrings.DecodeString(40976) & ObtenerCodSalon(CLng(codVenta)) & ResourceStrings.DecodeString(227)
                ' The print record is inserted before any item lines are read, so it is written
                ' whenever the status is positive, even when the sale has no printable lines.
                _connection.Insert_BD_Local(ResourceStrings.DecodeString(40999), strCamposImp, "", False, "")

                Dim strTipoVenta As String = ResourceStrings.DecodeString(33500)
                Dim strGenero As String = ResourceStrings.DecodeString(28706)
                Dim lngUltimoPase As Long = 0

                If CDbl(codVenta) > -1 Then
                    strTipoVenta = ObtenerCadenaRefFechaPieCocinaImp(CLng(codVenta))

                    ' The body query splices in the table names chosen above, the sale code and
                    ' the store. When TipoMarchaCComandas is not negative, the next line rebuilds
                    ' the same query with one extra filter on that value before the closing text.
                    Dim sqeCuerpo As String = ResourceStrings.DecodeString(33515) & strSLocalT & ResourceStrings.DecodeString(41044) & strSLocalT & ResourceStrings.DecodeString(33544) & strSLocalT & ResourceStrings.DecodeString(42945) & strSLocalT & ResourceStrings.DecodeString(33789) & strNegocioT & ResourceStrings.DecodeString(33814) & strSLocalT & ResourceStrings.DecodeString(315) & strVLocalT & ResourceStrings.DecodeString(33823) & strNegocioT & ResourceStrings.DecodeString(33830) & strVLocalT & ResourceStrings.DecodeString(33823) & codVenta & ResourceStrings.DecodeString(41339) & strSLocalT & ResourceStrings.DecodeString(41350) & CStr(codAlmacenTicket) & ResourceStrings.DecodeString(33861)
                    If TipoMarchaCComandas > -1 Then
                        sqeCuerpo = ResourceStrings.DecodeString(33515) & strSLocalT & ResourceStrings.DecodeString(41044) & strSLocalT & ResourceStrings.DecodeString(33544) & strSLocalT & ResourceStrings.DecodeString(42945) & strSLocalT & ResourceStrings.DecodeString(33789) & strNegocioT & ResourceStrings.DecodeString(33814) & strSLocalT & ResourceStrings.DecodeString(315) & strVLocalT & ResourceStrings.DecodeString(33823) & strNegocioT & ResourceStrings.DecodeString(33830) & strVLocalT & ResourceStrings.DecodeString(33823) & codVenta & ResourceStrings.DecodeString(41339) & strSLocalT & ResourceStrings.DecodeString(41350) & CStr(codAlmacenTicket) & ResourceStrings.DecodeString(41385) & CStr(TipoMarchaCComandas) & ResourceStrings.DecodeString(33861)
                    End If

                    Dim dtrCuerpo As DataTableReader = _connection.ConsultaBD_DataTableReader(sqeCuerpo)
                    While dtrCuerpo.Read()
                        Dim Cantidad As Double = CDbl(dtrCuerpo.Item(ResourceStrings.DecodeString(33894)) - dtrCuerpo.Item(ResourceStrings.DecodeString(41408)))
                        Dim nombreArticulo As String = CStr(dtrCuerpo.Item(ResourceStrings.DecodeString(6000)))
                        ' A NULL salon column defaults to salon 1. A NULL in the other column read
                        ' here defaults to a resource string.
                        Dim CodSalon As Long = CLng(IIf(IsDBNull(dtrCuerpo.Item(ResourceStrings.DecodeString(36750))), 1, dtrCuerpo.Item(ResourceStrings.DecodeString(36750))))
                        strGenero = CStr(IIf(IsDBNull(dtrCuerpo.Item(ResourceStrings.DecodeString(31564))), ResourceStrings.DecodeString(26137), dtrCuerpo.Item(ResourceStrings.DecodeString(31564))))

                        ' On connections matching either marker, a positive value in one numeric
                        ' column adds a prefix to the item name. Values 1, 2 and 3 each pick a
                        ' resource prefix; larger values get no prefix but still have the number
                        ' inserted. For a value of 2, the name becomes prefix, separator, 2, space
                        ' text and the trimmed name.
                        If _connection._conexion.ConnectionString.ToLower().Contains(ResourceStrings.DecodeString(41423)) Or _connection._conexion.ConnectionString.ToLower().Contains(ResourceStrings.DecodeString(41440)) Then
                            If Not IsDBNull(dtrCuerpo.Item(ResourceStrings.DecodeString(41451))) Then
                                If dtrCuerpo.Item(ResourceStrings.DecodeString(41451)) > 0 Then
                                    nombreArticulo = nombreArticulo.Trim()
                                    Dim strPrefijo As String = ""
                                    Select Case dtrCuerpo.Item(ResourceStrings.DecodeString(41451))
                                        Case 1
                                            strPrefijo = ResourceStrings.DecodeString(28706)
                                        Case 2
                                            strPrefijo = ResourceStrings.DecodeString(43281)
                                        Case 3
                                            strPrefijo = ResourceStrings.DecodeString(32881)
                                    End Select
                                    nombreArticulo = strPrefijo & ResourceStrings.DecodeString(41462) & dtrCuerpo.Item(ResourceStrings.DecodeString(41451)) & ResourceStrings.DecodeString(28706) & nombreArticulo
                                End If
                            End If
                        End If

                        If Cantidad <> 0 Then
                            If _connection._conexion.ConnectionString.ToLower().Contains(ResourceStrings.DecodeString(41423)) Then
                                ' lngUltimoPase remembers the last pass printed. A pass heading is
                                ' drawn only when the row's pass is positive, differs from the
                                ' remembered one, and the two row flags have the tested values. A
                                ' flagged row sets the remembered pass without drawing anything.
                                If dtrCuerpo.Item(ResourceStrings.DecodeString(43286)) = True Then lngUltimoPase = CLng(dtrCuerpo.Item(ResourceStrings.DecodeString(43295)))
                                If dtrCuerpo.Item(ResourceStrings.DecodeString(43295)) > 0 Then
                                    If lngUltimoPase <> dtrCuerpo.Item(ResourceStrings.DecodeString(43295)) Then
                                        If dtrCuerpo.Item(ResourceStrings.DecodeString(43286)) = False And dtrCuerpo.Item(ResourceStrings.DecodeString(43310)) = True Then
                                            Dim strPase As String = TicketQueries.ObtenerTextoPase(_connection, CStr(dtrCuerpo.Item(ResourceStrings.DecodeString(26500))), CStr(dtrCuerpo.Item(ResourceStrings.DecodeString(41451))), CLng(dtrCuerpo.Item(ResourceStrings.DecodeString(43295))))
                                            If strPase.Length > 0 Then
                                                strTexto = ComponerLineaComanda(bNegrita, numCaraXLinea, "", strPase)
                                                fAlto = fAlto + NumCara
                                                e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                                                lngUltimoPase = CLng(dtrCuerpo.Item(ResourceStrings.DecodeString(43295)))
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            ' GuardarPlatosServidos runs once for every row with a non-zero
                            ' quantity, before either printing path is chosen.
                            GuardarPlatosServidos(codAlmacenTicket, Cantidad)
                            ' When ImprimeUnidadesSeparadas allows it and more than one unit is
                            ' involved, each unit gets its own line showing 1 or -1. For example,
                            ' a quantity of -3 gives three lines showing -1 each, and no modifiers
                            ' or notes are printed for them.
                            If ImprimeUnidadesSeparadas(CStr(dtrCuerpo.Item(ResourceStrings.DecodeString(26500))), CStr(CodSalon)) And Math.Abs(Cantidad) > 1 Then
                                Dim lstObservaciones As New List(Of String)
                                ' All of this line's notes are loaded into a list first, so each
                                ' printed unit can take the note at its own index.
                                Dim sqeObs As String = ResourceStrings.DecodeString(41791) & codVenta & ResourceStrings.DecodeString(41892) & dtrCuerpo.Item(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(41923) & codAlmacenTicket & ResourceStrings.DecodeString(41966) & CodSalon & ResourceStrings.DecodeString(41991)
                                Dim dtrObs As DataTableReader = _connection.ConsultaBD_DataTableReader(sqeObs)
                                While dtrObs.Read()
                                    Dim strObs As String = CStr(IIf(IsDBNull(dtrObs.Item(ResourceStrings.DecodeString(42054))), "", dtrObs.Item(ResourceStrings.DecodeString(42054))))
                                    lstObservaciones.Add(strObs)
                                End While
                                dtrObs.Close()
                                _connection.GrabacionBD(ResourceStrings.DecodeString(41540) & CStr(numCopia) & ResourceStrings.DecodeString(41786) & nombreArticulo & ResourceStrings.DecodeString(8400) & strCopiaTicket & ResourceStrings.DecodeString(8407) & CStr(Cantidad) & ResourceStrings.DecodeString(10646) & codVenta & ResourceStrings.DecodeString(10646) & dtrCuerpo.Item(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(10646) & codAlmacenTicket & ResourceStrings.DecodeString(10646) & CodSalon & ResourceStrings.DecodeString(8412))
                                ' The unit count comes from CInt, which rounds half to even. A
                                ' quantity of 3 loops three times (0 to 2); a quantity of 2.5
                                ' gives CInt(1.5) = 2, which also loops three times.
                                For iUnidad As Integer = 0 To CInt(Math.Abs(Cantidad) - 1)
                                    Dim signo As Integer = 1
                                    If Cantidad < 0 Then signo = -1
                                    ' Each unit sends its own update with the value 1, rather than
                                    ' one update carrying the whole quantity.
                                    _connection.Update_BD_Local(ResourceStrings.DecodeString(33125), ResourceStrings.DecodeString(43339) & CStr(1) & ResourceStrings.DecodeString(227), "", False, ResourceStrings.DecodeString(41484) & codVenta & ResourceStrings.DecodeString(41513) & dtrCuerpo.Item(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(43376) & CodSalon, False, "", "", "", -1)
                                    strTexto = ComponerLineaComanda(bNegrita, numCaraXLinea, CStr(signo), nombreArticulo)
                                    fAlto = fAlto + NumCara
                                    e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                                    ' bSaltoPendiente is a class flag that this block consumes
                                    ' once. If numLineasSalto is above 1, it adds numLineasSalto -
                                    ' 1 extra steps (3 gives 2); otherwise it adds one step. The
                                    ' flag is then cleared.
                                    If bSaltoPendiente Then
                                        If numLineasSalto > 1 Then
                                            For iSalto As Integer = 1 To Math.Abs(numLineasSalto) - 1
                                                fAlto = fAlto + NumCara
                                            Next
                                        Else
                                            fAlto = fAlto + NumCara
                                        End If
                                        bSaltoPendiente = False
                                    End If
                                    ' Modifiers are fetched for every unit but drawn only when the
                                    ' unit is positive and the text is not empty.
                                    Dim strModificadores As String = TicketQueries.ObtenerModificadoresLinea(_connection, CLng(codVenta), CodSalon, CLng(dtrCuerpo.Item(ResourceStrings.DecodeString(26500))))
                                    If strModificadores.Length > 0 And signo > 0 Then
                                        fAlto = fAlto + NumCara
                                        e.Graphics.DrawString(strModificadores, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                                    End If
                                    Dim strObservacion As String = ""
                                    ' Units past the end of the note list get no note. With three
                                    ' units and one note, only the first unit prints one.
                                    If iUnidad < lstObservaciones.Count Then strObservacion = lstObservaciones(iUnidad)
                                    If strObservacion.Length > 0 And signo > 0 Then
                                        ' When the note contains a resource marker, it is split on
                                        ' '/' and each non-empty part is drawn and logged
                                        ' separately, so the update below runs once per part.
                                        If strObservacion.Contains(ResourceStrings.DecodeString(43403)) Then
                                            Dim Partes() As String = strObservacion.Split("/"c)
                                            For Each strParte As String In Partes
                                                If strParte.Length > 0 Then
                                                    ' DibujarTextoMultilinea is given the current fAlto,
                                                    ' the line step and the characters per line so it
                                                    ' can wrap long notes.
                                                    DibujarTextoMultilinea(e.Graphics, ResourceStrings.DecodeString(43406) & strParte.Trim(), FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto, NumCara, numCaraXLinea)
                                                    _connection.Update_BD_Local(ResourceStrings.DecodeString(42133), ResourceStrings.DecodeString(42172) & CStr(numCopia) & ResourceStrings.DecodeString(227), "", False, ResourceStrings.DecodeString(42207) & codVenta & ResourceStrings.DecodeString(42228) & dtrCuerpo.Item(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(41923) & codAlmacenTicket & ResourceStrings.DecodeString(43415) & CodSalon, False, "", "", "", -1)
                                                End If
                                            Next
                                        Else
                                            DibujarTextoMultilinea(e.Graphics, ResourceStrings.DecodeString(43406) & strObservacion.Trim(), FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto, NumCara, numCaraXLinea)
                                            _connection.Update_BD_Local(ResourceStrings.DecodeString(42133), ResourceStrings.DecodeString(42172) & CStr(numCopia) & ResourceStrings.DecodeString(227), "", False, ResourceStrings.DecodeString(42207) & codVenta & ResourceStrings.DecodeString(42228) & dtrCuerpo.Item(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(41923) & codAlmacenTicket & ResourceStrings.DecodeString(43415) & CodSalon, False, "", "", "", -1)
                                        End If
                                    End If
                                Next
                            Else
                                ' In the single-line path, one update carries the full quantity.
                                ' The log row is then written, followed by one line showing that
                                ' quantity.
                                _connection.Update_BD_Local(ResourceStrings.DecodeString(33125), ResourceStrings.DecodeString(43339) & CStr(Cantidad) & ResourceStrings.DecodeString(227), "", False, ResourceStrings.DecodeString(41484) & codVenta & ResourceStrings.DecodeString(41513) & dtrCuerpo.Item(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(43376) & CodSalon, False, "", "", "", -1)
                                _connection.GrabacionBD(ResourceStrings.DecodeString(41540) & CStr(numCopia) & ResourceStrings.DecodeString(41786) & nombreArticulo & ResourceStrings.DecodeString(8400) & strCopiaTicket & ResourceStrings.DecodeString(8407) & CStr(Cantidad) & ResourceStrings.DecodeString(10646) & codVenta & ResourceStrings.DecodeString(10646) & dtrCuerpo.Item(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(10646) & codAlmacenTicket & ResourceStrings.DecodeString(10646) & CodSalon & ResourceStrings.DecodeString(8412))
                                strTexto = ComponerLineaComanda(bNegrita, numCaraXLinea, CStr(Cantidad), nombreArticulo)
                                fAlto = fAlto + NumCara
                                e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                                If bSaltoPendiente Then
                                    If numLineasSalto > 1 Then
                                        For iSalto As Integer = 1 To Math.Abs(numLineasSalto) - 1
                                            fAlto = fAlto + NumCara
                                        Next
                                    Else
                                        fAlto = fAlto + NumCara
                                    End If
                                    bSaltoPendiente = False
                                End If
                                Dim strModificadores As String = TicketQueries.ObtenerModificadoresLinea(_connection, CLng(codVenta), CodSalon, CLng(dtrCuerpo.Item(ResourceStrings.DecodeString(26500))))
                                If strModificadores.Length > 0 And Cantidad > 0 Then
                                    fAlto = fAlto + NumCara
                                    e.Graphics.DrawString(strModificadores, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                                End If
                                ' Here every note row for the line is drawn, not one per unit, and
                                ' only when the quantity is positive.
                                If Cantidad > 0 Then
                                    Dim sqeObs As String = ResourceStrings.DecodeString(41791) & codVenta & ResourceStrings.DecodeString(41892) & dtrCuerpo.Item(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(41923) & codAlmacenTicket & ResourceStrings.DecodeString(41966) & CodSalon & ResourceStrings.DecodeString(41991)
                                    Dim dtrObs As DataTableReader = _connection.ConsultaBD_DataTableReader(sqeObs)
                                    While dtrObs.Read()
                                        Dim strObs As String = CStr(IIf(IsDBNull(dtrObs.Item(ResourceStrings.DecodeString(42054))), "", dtrObs.Item(ResourceStrings.DecodeString(42054))))
                                        If strObs.Contains(ResourceStrings.DecodeString(43403)) Then
                                            Dim Partes() As String = strObs.Split("/"c)
                                            For Each strParte As String In Partes
                                                If strParte.Length > 0 Then
                                                    DibujarTextoMultilinea(e.Graphics, ResourceStrings.DecodeString(43406) & strParte.Trim(), FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto, NumCara, numCaraXLinea)
                                                    _connection.Update_BD_Local(ResourceStrings.DecodeString(42133), ResourceStrings.DecodeString(42172) & CStr(numCopia) & ResourceStrings.DecodeString(227), "", False, ResourceStrings.DecodeString(42207) & codVenta & ResourceStrings.DecodeString(42228) & dtrCuerpo.Item(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(41923) & codAlmacenTicket & ResourceStrings.DecodeString(43415) & CodSalon, False, "", "", "", -1)
                                                End If
                                            Next
                                        Else
                                            DibujarTextoMultilinea(e.Graphics, ResourceStrings.DecodeString(43406) & strObs.Trim(), FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto, NumCara, numCaraXLinea)
                                            _connection.Update_BD_Local(ResourceStrings.DecodeString(42133), ResourceStrings.DecodeString(42172) & CStr(numCopia) & ResourceStrings.DecodeString(227), "", False, ResourceStrings.DecodeString(42207) & codVenta & ResourceStrings.DecodeString(42228) & dtrCuerpo.Item(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(41923) & codAlmacenTicket & ResourceStrings.DecodeString(43415) & CodSalon, False, "", "", "", -1)
                                        End If
                                    End While
                                    dtrObs.Close()
                                End If
                            End If
                        End If
                        ' Any negative row gets an extra resource line after its item, whichever
                        ' path printed it.
                        If Cantidad < 0 Then
                            strTexto = ResourceStrings.DecodeString(43466)
                            fAlto = fAlto + NumCara
                            e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                        End If
                    End While
                    dtrCuerpo.Close()
                Else
                    Dim strCabArticulo As String = ResourceStrings.DecodeString(7392)
                    If bCabeceraAlternativa Then strCabArticulo = ResourceStrings.DecodeString(7238)
                    strTexto = ComponerCabeceraComanda(bNegrita, numCaraXLinea, ResourceStrings.DecodeString(34138), strCabArticulo, ResourceStrings.DecodeString(34143), ResourceStrings.DecodeString(33468), _rightAlign) & ResourceStrings.DecodeString(23585)
                    fAlto = fAlto + NumCara
                    e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                End If

                Dim strNombreCliente As String = ""
                ' The customer block is drawn only when the sale has a positive client code.
                ' strGenero then picks a replacement table label for strMesaTick; any value it
                ' does not recognise keeps the current table text and adds a resource separator
                ' before the name.
                codClienteTicket = CInt(obtenerCodClientexNumventa(CLng(codVenta)))
                If codClienteTicket > 0 Then
                    strNombreCliente = ObtenerNombreClienteXCodigo(_connection, codClienteTicket)
                    If strGenero = ResourceStrings.DecodeString(16303) Then
                        strMesaTick = ResourceStrings.DecodeString(32729)
                        strTexto = RellaenaEspacios(strMesaTick & ResourceStrings.DecodeString(28706) & IIf(strNombreC.Length > 0, "" & strNombreC, ""))
                    ElseIf strGenero = ResourceStrings.DecodeString(5185) Then
                        strMesaTick = ResourceStrings.DecodeString(32756)
                        strTexto = RellaenaEspacios(strMesaTick & ResourceStrings.DecodeString(28706) & IIf(strNombreC.Length > 0, "" & strNombreC, ""))
                    ElseIf strGenero = ResourceStrings.DecodeString(21134) Then
                        strMesaTick = ResourceStrings.DecodeString(32779)
                        strTexto = RellaenaEspacios(strMesaTick & ResourceStrings.DecodeString(28706) & IIf(strNombreC.Length > 0, "" & strNombreC, ""))
                    ElseIf strGenero = ResourceStrings.DecodeString(32328) Then
                        strMesaTick = ResourceStrings.DecodeString(32808)
                        strTexto = RellaenaEspacios(strMesaTick & ResourceStrings.DecodeString(28706) & IIf(strNombreC.Length > 0, "" & strNombreC, ""))
                    Else
                        strTexto = RellaenaEspacios(strMesaTick & ResourceStrings.DecodeString(28706) & IIf(strNombreC.Length > 0, ResourceStrings.DecodeString(32845) & strNombreC, ""))
                    End If
                    fAlto = fAlto + NumCara
                    e.Graphics.DrawString(strTexto, FuenteNEg, Brushes.Black, fAncho, fAlto)
                    ' The customer name from ObtenerNombreClienteXCodigo gets its own line, but
                    ' only when it is not empty.
                    If strNombreCliente.Length > 0 Then
                        fAlto = fAlto + NumCara
                        e.Graphics.DrawString(strNombreCliente, FuenteNEg, Brushes.Black, fAncho, fAlto)
                    End If
                End If

                ' The closing separator always uses the characters per line as adjusted at the top
                ' of the method.
                strTexto = PoneLineaTicket(numCaraXLinea)
                fAlto = fAlto + NumCara
                e.Graphics.DrawString(strTexto, FuenteNegBTamLetraTicket, Brushes.Black, fAncho, fAlto)
                ' numLineasFinal comes from the configuration row and is 0 without one, so the
                ' loop then draws nothing. Its last iteration draws a different resource string
                ' from the others.
                Dim numLineasBlanco As Integer = numLineasFinal
                For iz As Integer = 1 To numLineasBlanco
                    fAlto = fAlto + NumCara
                    If iz = numLineasBlanco Then
                        strTexto = ResourceStrings.DecodeString(35478)
                    Else
                        strTexto = ResourceStrings.DecodeString(33166)
                    End If
                    e.Graphics.DrawString(strTexto, FuenteNEg, Brushes.Yellow, fAncho, fAlto)
                Next
                ' A non-empty strPieC adds five more feed lines, the fifth using the same closing
                ' string.
                If strPieC.Length > 0 Then
                    For iz As Integer = 1 To 5
                        fAlto = fAlto + NumCara
                        If iz = 5 Then
                            strTexto = ResourceStrings.DecodeString(35478)
                        Else
                            strTexto = ResourceStrings.DecodeString(33166)
                        End If
                        e.Graphics.DrawString(strTexto, FuenteNEg, Brushes.Yellow, fAncho, fAlto)
                    Next
                End If
                fAncho = 0
            End If
        End If
        ' dtrAttr is closed on every path after the status check, whether or not anything was
        ' drawn.
        dtrAttr.Close()
    End Sub

End Class

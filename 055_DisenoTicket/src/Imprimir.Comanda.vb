' Builds the text of a kitchen ticket for sale _Ventas on kitchen printer _IdImpresoraCocina, and
' writes database records about the send while it builds. BuildTicketText first reads one gating
' row, then adds header lines and reads one configuration row. It then inserts a single send
' record before walking the sale's lines. Each line whose pending quantity is nonzero is printed
' with its extras and gets its own updates and records. A client line and trailing breaks come
' last. The method shares state with the rest of Imprimir through fields: it reads _connection,
' _Ventas, _Mesa and _QueEmpresa, sets _rightAlign and NumeroClienteCabecera, and may overwrite
' _CadenaCabecera.
Imports Resources

Partial Public Class Imprimir

    ''' <summary>
    ''' Returns "" when the gating query finds no row, or when its column is null or not above zero.
    ''' Otherwise it returns the full ticket text and has already written to the database, so
    ''' calling it twice records the send twice.
    ''' </summary>
    Private Function BuildTicketText() As String
        Dim Resultado As String = ""

        Dim ComandoSqlEmpresa As String = ResourceStrings.DecodeString(40435) & _Ventas & ResourceStrings.DecodeString(40635) & _IdImpresoraCocina

        ' The query is built from _Ventas and _IdImpresoraCocina. Only its first row is read, and
        ' LectorEmpresa is closed at the end on every path.
        Dim LectorEmpresa As DataTableReader = _connection.ConsultaBD_DataTableReader(ComandoSqlEmpresa)
        If LectorEmpresa.Read Then
            ' A null value becomes -1, so a null column and a value of zero or less both skip the
            ' whole ticket. IIf evaluates both branches, but the cast only applies to the chosen
            ' one.
            Dim ImpresionTickets As Long = IIf(IsDBNull(LectorEmpresa(ResourceStrings.DecodeString(40678))), -1, LectorEmpresa(ResourceStrings.DecodeString(40678)))
            If ImpresionTickets > 0 Then

                ' Indicador is the value the Select Case further down compares against to pick the
                ' three strings spliced into the line query.
                Dim Indicador As String = ResourceStrings.DecodeString(32009)
                Dim ImpresionTickets_Seleccion As String = ""
                Dim DrLineas As DataTableReader

                'Consulta el id del envío a cocina del pedido.
                Dim NumeroEnvioCocina As Integer = 1

                ' For a normal order the send number comes from obtenerIdEnvioCocina. For a
                ' reservation order an extra text goes first and the number is taken from
                ' DiferenciaEnvioElemento instead. Both values end up in the printed header, in
                ' the send record and in each line record.
                If Not _PedidosReserva Then
                    NumeroEnvioCocina = obtenerIdEnvioCocina(_Ventas)
                Else
                    Resultado &= ResourceStrings.DecodeString(40693)
                    NumeroEnvioCocina = DiferenciaEnvioElemento
                End If
                Resultado &= ResourceStrings.DecodeString(40720) & NumeroEnvioCocina & ResourceStrings.DecodeString(35853) & _QueEmpresa & ResourceStrings.DecodeString(23585)

                Dim Hora As String = Now.ToString(ResourceStrings.DecodeString(29732))
                Dim NumeroPedido As String = ResourceStrings.DecodeString(40733)

                Resultado &= Conversion_SQLstring(NumeroPedido & _Ventas) & ResourceStrings.DecodeString(28706) & Conversion_SQLstring(Hora) & ResourceStrings.DecodeString(23585)
                Resultado &= ResourceStrings.DecodeString(22769) & _Mesa & ResourceStrings.DecodeString(23585)
                Resultado &= ResourceStrings.DecodeString(40758) & _CadenaCabecera2 & ResourceStrings.DecodeString(40769) & _CadenaCabecera & ResourceStrings.DecodeString(23585)

                Dim Texto_Reserva As String = ""
                ' Observations come back as a string and are added only when non-empty, so a sale
                ' without them adds nothing here.
                Texto_Reserva = ObtenerObservacionesEntrega(_connection, _Ventas)

                If Texto_Reserva.Length > 0 Then
                    Resultado &= Conversion_SQLstring(Texto_Reserva)
                End If

                ' The reservation date line for _PedidosReserva_IdVenta is added only when
                ' _CadenaCabecera contains the marker text. This is the header value as it stands
                ' before the client block below may replace it.
                If _CadenaCabecera.Contains(ResourceStrings.DecodeString(40778)) Then
                    Resultado &= ObtenerFechaPedidosReserva(_PedidosReserva_IdVenta) & ResourceStrings.DecodeString(23585)

                    If Resultado.Length > 0 Then
                        Resultado &= ResourceStrings.DecodeString(23585)
                    End If
                End If

                Dim CadenaCuponKiosco As String = ResourceStrings.DecodeString(26791)
                Dim CadenaPromocionImporte As String = ResourceStrings.DecodeString(32942)
                Dim CadenaPromocionImporteContado As String = ResourceStrings.DecodeString(32973)

                Dim _PromocionImporte As Boolean = False

                ' The case that matches Indicador overrides the three defaults declared above. If
                ' no case matches, the defaults stay. Only the first case sets _PromocionImporte.
                Select Case Indicador
                    Case ResourceStrings.DecodeString(31925)
                        CadenaCuponKiosco = ResourceStrings.DecodeString(31925)
                        CadenaPromocionImporte = ResourceStrings.DecodeString(32996)
                        CadenaPromocionImporteContado = ResourceStrings.DecodeString(33023)

                        _PromocionImporte = True

                    Case ResourceStrings.DecodeString(31875)
                        CadenaCuponKiosco = ResourceStrings.DecodeString(31875)
                        CadenaPromocionImporte = ResourceStrings.DecodeString(33042)
                        CadenaPromocionImporteContado = ResourceStrings.DecodeString(33073)

                    Case ResourceStrings.DecodeString(26852)
                        CadenaCuponKiosco = ResourceStrings.DecodeString(26852)
                        CadenaPromocionImporte = ResourceStrings.DecodeString(33096)
                        CadenaPromocionImporteContado = ResourceStrings.DecodeString(33073)

                    Case ResourceStrings.DecodeString(32009)
                        CadenaCuponKiosco = ResourceStrings.DecodeString(32009)
                        CadenaPromocionImporte = ResourceStrings.DecodeString(33125)
                        CadenaPromocionImporteContado = ResourceStrings.DecodeString(33073)

                End Select

                Resultado &= ResourceStrings.DecodeString(33166)

                ' These locals are the fallbacks used when the configuration query returns no row.
                ' In that case _LineasSaltoFinal stays 0, so no trailing breaks are added, and no
                ' separator line is printed.
                Dim MostrarFacturar As Boolean = False
                Dim NoMostrarCorteCuenta As Boolean = False

                Dim _DenominacionMoneda As String = ""
                Dim _InfSii1 As String = ""
                Dim _InfSii2 As String = ""
                Dim _InfSii3 As String = ""
                Dim _AnchoTicket As Boolean = False
                Dim _AnchoTicketHost As Boolean = False
                Dim _AnchoTicketHost_CadenaCadecera As String = ""
                Dim _AnchoTicketHost_Cliente As String = ""
                Dim _ImpresionTickets As String = ""
                Dim _ImpresionTicket_ContarLineas As String = ""
                Dim _ImpresionTickets_LeyendaHosterias As String = ""
                Dim _TipoHosteleriaLibre As String = ""
                Dim _LineasSaltoFinal As Integer = 0
                Dim _ImpresionTickets_VariosClientes As Boolean = False
                Dim _Impresora_80mm As Boolean = False
                _rightAlign = False
                Dim _LineasMargen As Integer = 2

                Dim DrDatos_82 As DataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(8460))

                If DrDatos_82.Read Then
                    MostrarFacturar = DrDatos_82(ResourceStrings.DecodeString(33173))
                    NoMostrarCorteCuenta = DrDatos_82(ResourceStrings.DecodeString(33192))
                    _DenominacionMoneda = DrDatos_82(ResourceStrings.DecodeString(6134))

                    _InfSii1 = DrDatos_82(ResourceStrings.DecodeString(33223))
                    _InfSii2 = DrDatos_82(ResourceStrings.DecodeString(18893))
                    _InfSii3 = DrDatos_82(ResourceStrings.DecodeString(6089))

                    _AnchoTicket = DrDatos_82(ResourceStrings.DecodeString(33244))
                    ' Right alignment is switched on only when the column equals -1 and the
                    ' printer has at least 32 columns. At 24 columns it stays off whatever the
                    ' column holds. Using And rather than AndAlso means both sides are always
                    ' evaluated.
                    If DrDatos_82(ResourceStrings.DecodeString(5819)) = -1 And NumeroColumnasImpresora >= 32 Then
                        _rightAlign = True
                    End If

                    _AnchoTicketHost = DrDatos_82(ResourceStrings.DecodeString(33281))

                    _AnchoTicketHost_CadenaCadecera = DrDatos_82(ResourceStrings.DecodeString(6102))
                    _AnchoTicketHost_Cliente = DrDatos_82(ResourceStrings.DecodeString(6125))
                    _ImpresionTickets = DrDatos_82(ResourceStrings.DecodeString(33316))
                    _ImpresionTickets_LeyendaHosterias = DrDatos_82(ResourceStrings.DecodeString(33335))
                    _ImpresionTicket_ContarLineas = DrDatos_82(ResourceStrings.DecodeString(33350))
                    _TipoHosteleriaLibre = DrDatos_82(ResourceStrings.DecodeString(33387))
                    _LineasSaltoFinal = DrDatos_82(ResourceStrings.DecodeString(33418))

                    _ImpresionTickets_VariosClientes = DrDatos_82(ResourceStrings.DecodeString(5597))
                    _Impresora_80mm = DrDatos_82(ResourceStrings.DecodeString(5642))

                    'Linea separadora.
                    Resultado &= Linea(NumeroColumnasImpresora) & ResourceStrings.DecodeString(23585)

                    ' The reader is closed only inside this branch, after every value has been
                    ' copied out.
                    DrDatos_82.Close()
                End If
                _Impresora_80mm = True

                Dim ValoresEnvio As String = ""
                ' Builds one column-and-value list for Insert_BD_Local. It holds the send number,
                ' sale, table, current time and date, reservation sale, company, printer, send
                ' index, waiter code and room code, each pair ended by the same separator text. It
                ' is inserted once per call, before any line is read.
                ValoresEnvio = ResourceStrings.DecodeString(40793) & NumeroEnvioCocina & ResourceStrings.DecodeString(227)
                ValoresEnvio &= ResourceStrings.DecodeString(40810) & _Ventas & ResourceStrings.DecodeString(227)
                ValoresEnvio &= ResourceStrings.DecodeString(40831) & _Mesa & ResourceStrings.DecodeString(227)
                ValoresEnvio &= ResourceStrings.DecodeString(40846) & Now.ToShortTimeString() & ResourceStrings.DecodeString(227)
                ValoresEnvio &= ResourceStrings.DecodeString(40857) & _Mesa & ResourceStrings.DecodeString(227)
                ValoresEnvio &= ResourceStrings.DecodeString(40876) & Now.ToShortDateString() & ResourceStrings.DecodeString(227)
                ValoresEnvio &= ResourceStrings.DecodeString(40889) & _PedidosReserva_IdVenta & ResourceStrings.DecodeString(227)
                ValoresEnvio &= ResourceStrings.DecodeString(40900) & _QueEmpresa & ResourceStrings.DecodeString(227)
                ValoresEnvio &= ResourceStrings.DecodeString(40911) & _IdImpresoraCocina & ResourceStrings.DecodeString(227)
                ValoresEnvio &= ResourceStrings.DecodeString(40928) & obtenerIndiceEnvioCocina(_Ventas) & ResourceStrings.DecodeString(227)
                ValoresEnvio = ValoresEnvio & ResourceStrings.DecodeString(40943) & ObtenerCodCamarero(_Ventas) & ResourceStrings.DecodeString(227)
                ValoresEnvio = ValoresEnvio & ResourceStrings.DecodeString(40976) & ObtenerCodSalon(_Ventas) & ResourceStrings.DecodeString(227)
                _connection.Insert_BD_Local(ResourceStrings.DecodeString(40999), ValoresEnvio, "", False, "")

                Dim CadenaInicio As String = ResourceStrings.DecodeString(33468)
                Dim CadenaMedia As String = ResourceStrings.DecodeString(33487)
                Dim CadenaVacia As String = ""
                Dim CadenaInicio2 As String = ResourceStrings.DecodeString(33468)
                Dim DatosVenta As String = ResourceStrings.DecodeString(33500)
                Dim TipoServicio As String = ResourceStrings.DecodeString(28706)
                Dim CadenaExtra As String = ""

                ' A sale number of -1 or less skips the line loop and prints a single three-column
                ' line instead. Its middle text depends on _ImpresionTickets_VariosClientes.
                If CDbl(_Ventas) > -1 Then
                    DatosVenta = ObtenerDatosVenta(_Ventas)

                    ' The line query splices in the three strings chosen by the Select Case above,
                    ' plus the sale and printer ids.
                    Dim ComandoSqlLineas As String = ResourceStrings.DecodeString(33515) & CadenaPromocionImporte & ResourceStrings.DecodeString(41044) & CadenaPromocionImporte & ResourceStrings.DecodeString(33544) & CadenaPromocionImporte & ResourceStrings.DecodeString(41065) & CadenaPromocionImporte & ResourceStrings.DecodeString(33789) & CadenaCuponKiosco & ResourceStrings.DecodeString(33814) & CadenaPromocionImporte & ResourceStrings.DecodeString(315) & CadenaPromocionImporteContado & ResourceStrings.DecodeString(33823) & CadenaCuponKiosco & ResourceStrings.DecodeString(33830) & CadenaPromocionImporteContado & ResourceStrings.DecodeString(33823) & _Ventas & ResourceStrings.DecodeString(41339) & CadenaPromocionImporte & ResourceStrings.DecodeString(41350) & _IdImpresoraCocina & ResourceStrings.DecodeString(33861)

                    If _IdLineaFiltro > -1 Then
                        ' With a line filter of 0 or more, the same query is rebuilt with one
                        ' extra condition on _IdLineaFiltro, placed before the closing text. A
                        ' filter of -1 keeps every line of the sale.
                        ComandoSqlLineas = ResourceStrings.DecodeString(33515) & CadenaPromocionImporte & ResourceStrings.DecodeString(41044) & CadenaPromocionImporte & ResourceStrings.DecodeString(33544) & CadenaPromocionImporte & ResourceStrings.DecodeString(41065) & CadenaPromocionImporte & ResourceStrings.DecodeString(33789) & CadenaCuponKiosco & ResourceStrings.DecodeString(33814) & CadenaPromocionImporte & ResourceStrings.DecodeString(315) & CadenaPromocionImporteContado & ResourceStrings.DecodeString(33823) & CadenaCuponKiosco & ResourceStrings.DecodeString(33830) & CadenaPromocionImporteContado & ResourceStrings.DecodeString(33823) & _Ventas & ResourceStrings.DecodeString(41339) & CadenaPromocionImporte & ResourceStrings.DecodeString(41350) & _IdImpresoraCocina & ResourceStrings.DecodeString(41385) & _IdLineaFiltro & ResourceStrings.DecodeString(33861)
                    End If

                    DrLineas = _connection.ConsultaBD_DataTableReader(ComandoSqlLineas)
                    While DrLineas.Read
                        ' Quantity is the difference of two columns of the row. For example, 5 and
                        ' 3 give 2, and 2 and 2 give 0, which leaves the line out entirely: it is
                        ' not printed, updated or recorded. A negative difference still goes
                        ' through.
                        Dim Cantidad As Double = CDbl(DrLineas(ResourceStrings.DecodeString(33894)) - DrLineas(ResourceStrings.DecodeString(41408)))
                        Dim Descripcion As String = CStr(DrLineas(ResourceStrings.DecodeString(6000)))
                        ' TipoServicio is overwritten on every row, so the client block after the
                        ' loop sees the value from the last row read. If no row is read, it keeps
                        ' the default set before the loop.
                        TipoServicio = CStr(IIf(IsDBNull(DrLineas(ResourceStrings.DecodeString(31564))), ResourceStrings.DecodeString(26137), DrLineas(ResourceStrings.DecodeString(31564))))

                        ' Only when the lowercased connection string contains one of two markers,
                        ' and the extra column is non-null and above zero, is the description
                        ' trimmed and prefixed with that column's value.
                        If _connection._conexion.ConnectionString.ToLower().Contains(ResourceStrings.DecodeString(41423)) Or _connection._conexion.ConnectionString.ToLower().Contains(ResourceStrings.DecodeString(41440)) Then
                            If Not IsDBNull(DrLineas(ResourceStrings.DecodeString(41451))) Then
                                If DrLineas(ResourceStrings.DecodeString(41451)) > 0 Then
                                    Descripcion = Descripcion.Trim()
                                    Descripcion = ResourceStrings.DecodeString(41462) & DrLineas(ResourceStrings.DecodeString(41451)) & ResourceStrings.DecodeString(28706) & Descripcion
                                End If
                            End If
                        End If

                        If Cantidad <> 0 Then
                            GuardarPlatosServidos(_IdImpresoraCocina, Cantidad)
                            ' A null order value defaults to 1. The order is then used as a key in
                            ' the update, in the record insert and in both extras queries.
                            Dim Orden As Long = IIf(IsDBNull(DrLineas(ResourceStrings.DecodeString(36750))), 1, DrLineas(ResourceStrings.DecodeString(36750)))

                            ' Writes the row's value of the first quantity column back to the
                            ' line, keyed by the sale and the line's id. The return value is kept
                            ' but not checked.
                            Dim ResultadoActualizacion As Integer = _connection.Update_BD_Local(ResourceStrings.DecodeString(33125), ResourceStrings.DecodeString(41467) & DrLineas(ResourceStrings.DecodeString(33894)) & ResourceStrings.DecodeString(227), "", False, ResourceStrings.DecodeString(41484) & _Ventas & ResourceStrings.DecodeString(41513) & DrLineas(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(5099), False, "", "", "", -1)
                            ' Records this send: send number, description, company, quantity,
                            ' sale, line id, printer and order, concatenated into one statement.
                            Dim ResultadoGrabacion As Integer = _connection.GrabacionBD(ResourceStrings.DecodeString(41540) & NumeroEnvioCocina & ResourceStrings.DecodeString(41786) & Descripcion & ResourceStrings.DecodeString(8400) & _QueEmpresa & ResourceStrings.DecodeString(8407) & CStr(Cantidad) & ResourceStrings.DecodeString(10646) & _Ventas & ResourceStrings.DecodeString(10646) & DrLineas(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(10646) & _IdImpresoraCocina & ResourceStrings.DecodeString(10646) & Orden & ResourceStrings.DecodeString(8412))

                            Resultado &= LineaCantidadArticulo(_Impresora_80mm, NumeroColumnasImpresora, CStr(Cantidad), ResourceStrings.DecodeString(38590) & Descripcion) & ResourceStrings.DecodeString(23585)

                            Dim Extras As String = TicketQueries.ObtenerExtrasLinea(_connection, _Ventas, Orden, DrLineas(ResourceStrings.DecodeString(26500)))
                            ' Extra text is printed only for a positive quantity, so a negative
                            ' line prints its own row without extras. And evaluates both
                            ' conditions.
                            If Extras.Length > 0 And Cantidad > 0 Then
                                Resultado &= ResourceStrings.DecodeString(38590) & Extras & ResourceStrings.DecodeString(23585)
                            End If

                            Dim ComandoSqlExtras As String = ResourceStrings.DecodeString(41791) & _Ventas & ResourceStrings.DecodeString(41892) & DrLineas(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(41923) & _IdImpresoraCocina & ResourceStrings.DecodeString(41966) & Orden & ResourceStrings.DecodeString(41991)
                            Dim DrExtras As DataTableReader = _connection.ConsultaBD_DataTableReader(ComandoSqlExtras)
                            While DrExtras.Read
                                Dim TextoExtra As String = CStr(IIf(IsDBNull(DrExtras(ResourceStrings.DecodeString(42054))), "", DrExtras(ResourceStrings.DecodeString(42054))))
                                Dim TextoExtra2 As String = CStr(IIf(IsDBNull(DrExtras(ResourceStrings.DecodeString(42077))), "", DrExtras(ResourceStrings.DecodeString(42077))))
                                ' A null value in the checked column gives a quantity of 1.
                                Dim CantidadExtra As Integer = CInt(IIf(IsDBNull(DrExtras(ResourceStrings.DecodeString(42092))), 1, DrExtras(ResourceStrings.DecodeString(42109))))

                                ImpresionTickets_Seleccion = ResourceStrings.DecodeString(42126) & TextoExtra & ResourceStrings.DecodeString(23585)
                                If ImpresionTickets_Seleccion.Length > 0 Then
                                    ' Text longer than the printer width is cut into width-sized
                                    ' pieces with 1-based Mid. For example, 70 characters at 32
                                    ' columns start pieces at 1, 33 and 65, giving 32, 32 and 6
                                    ' characters, each followed by a line break.
                                    If ImpresionTickets_Seleccion.Length > NumeroColumnasImpresora Then
                                        Dim Posicion As Integer = 1
                                        While Posicion <= ImpresionTickets_Seleccion.Length
                                            Resultado &= Mid(ImpresionTickets_Seleccion, Posicion, NumeroColumnasImpresora) & ResourceStrings.DecodeString(23585)
                                            Posicion += NumeroColumnasImpresora
                                        End While
                                    Else
                                        Resultado &= ImpresionTickets_Seleccion & ResourceStrings.DecodeString(23585)
                                    End If
                                    ' Stamps each printed extra with the current send number,
                                    ' keyed by sale, line id, printer and order.
                                    _connection.Update_BD_Local(ResourceStrings.DecodeString(42133), ResourceStrings.DecodeString(42172) & NumeroEnvioCocina & ResourceStrings.DecodeString(227), "", False, ResourceStrings.DecodeString(42207) & _Ventas & ResourceStrings.DecodeString(42228) & DrLineas(ResourceStrings.DecodeString(26500)) & ResourceStrings.DecodeString(41923) & _IdImpresoraCocina & ResourceStrings.DecodeString(42253) & ResourceStrings.DecodeString(41966) & Orden, False, "", "", "", -1)
                                End If
                            End While
                            ' The extras reader is opened and closed once for each printed line,
                            ' inside the outer line loop.
                            DrExtras.Close()
                        End If
                    End While
                    DrLineas.Close()
                Else
                    Dim TextoSinVenta As String = ResourceStrings.DecodeString(7392)
                    If _ImpresionTickets_VariosClientes Then
                        TextoSinVenta = ResourceStrings.DecodeString(7238)
                    End If
                    Resultado &= LineaColumnas(_Impresora_80mm, NumeroColumnasImpresora, ResourceStrings.DecodeString(34138), TextoSinVenta, ResourceStrings.DecodeString(34143), ResourceStrings.DecodeString(33468), _rightAlign) & ResourceStrings.DecodeString(23585)
                End If

                Dim Nombre_Apellidos As String = ""

                ' The client code is looked up from the sale number. A code of zero or less leaves
                ' out the client line entirely.
                NumeroClienteCabecera = obtenerCodClientexNumventa(_Ventas)

                If NumeroClienteCabecera > 0 Then
                    Nombre_Apellidos = ObtenerNombreClienteXCodigo(_connection, NumeroClienteCabecera)

                    ' For the four matched service types _CadenaCabecera is replaced. That field
                    ' keeps the new value after this method returns. Case Else keeps the current
                    ' header and adds a leading text before _CadenaCabecera2 when that string is
                    ' non-empty.
                    Select Case TipoServicio
                        Case ResourceStrings.DecodeString(16303)
                            _CadenaCabecera = ResourceStrings.DecodeString(42280)
                            Resultado &= Conversion_SQLstring(_CadenaCabecera & ResourceStrings.DecodeString(28706) & IIf(_CadenaCabecera2.Length > 0, _CadenaCabecera2 & "", "") & ResourceStrings.DecodeString(28706) & Nombre_Apellidos) & ResourceStrings.DecodeString(23585)

                        Case ResourceStrings.DecodeString(5185)
                            _CadenaCabecera = ResourceStrings.DecodeString(32756)
                            Resultado &= Conversion_SQLstring(_CadenaCabecera & ResourceStrings.DecodeString(28706) & IIf(_CadenaCabecera2.Length > 0, _CadenaCabecera2 & "", "") & ResourceStrings.DecodeString(28706) & Nombre_Apellidos) & ResourceStrings.DecodeString(23585)

                        Case ResourceStrings.DecodeString(21134)
                            _CadenaCabecera = ResourceStrings.DecodeString(32779)
                            Resultado &= Conversion_SQLstring(_CadenaCabecera & ResourceStrings.DecodeString(28706) & IIf(_CadenaCabecera2.Length > 0, _CadenaCabecera2 & "", "") & ResourceStrings.DecodeString(28706) & Nombre_Apellidos) & ResourceStrings.DecodeString(23585)

                        Case ResourceStrings.DecodeString(32328)
                            _CadenaCabecera = ResourceStrings.DecodeString(32808)
                            Resultado &= Conversion_SQLstring(_CadenaCabecera & ResourceStrings.DecodeString(28706) & IIf(_CadenaCabecera2.Length > 0, _CadenaCabecera2 & "", "") & ResourceStrings.DecodeString(28706) & Nombre_Apellidos) & ResourceStrings.DecodeString(23585)

                        Case Else
                            Resultado &= Conversion_SQLstring(_CadenaCabecera & ResourceStrings.DecodeString(28706) & IIf(_CadenaCabecera2.Length > 0, ResourceStrings.DecodeString(32845) & _CadenaCabecera2, "") & ResourceStrings.DecodeString(28706) & Nombre_Apellidos) & ResourceStrings.DecodeString(23585)

                    End Select
                End If

                Resultado &= Linea(NumeroColumnasImpresora) & ResourceStrings.DecodeString(23585)

                ' The number of trailing breaks comes from configuration. A value of zero or less
                ' adds none, because the For loop does not run.
                Dim NumeroLineasSalto As Integer = _LineasSaltoFinal

                For Contador As Integer = 1 To NumeroLineasSalto

                    Resultado &= ResourceStrings.DecodeString(33166)

                Next
            End If
        End If
        ' Reached on every path once the gating query has run, including when the row is missing
        ' or its value is not above zero.
        LectorEmpresa.Close()

        Return Resultado
    End Function


End Class

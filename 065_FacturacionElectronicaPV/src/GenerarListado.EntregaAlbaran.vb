' Builds the data for a delivery note or delivery-slip report from a sale identified by
' NumeroVentaImprimir, and hands it to the class fields listaResultado and listaSubInforme. A
' first query yields one report item per row, with running totals accumulated along the way. Each
' item then gets translated labels. A single header row is read next, and its totals, dates,
' observations and addresses are copied onto every item. A last query builds the separate
' sub-report list. Everything is driven by class state (conSub, NumeroVentaImprimir,
' FacturaConDtoOferta, company fields) that must be set before the call.
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class GenerarListado

    ''' <summary>
    ''' Reads NumeroVentaImprimir, TipoFacturaImprimir, conSub and the company and business fields
    ''' from the class, so these must be set first. Its results are the two list fields,
    ''' FacturaConDtoOferta and possibly TieneIRPF; nothing is returned.
    ''' </summary>
    Public Sub CrearListadoNotaEntregaAlbaran()
        Dim NombreEmpresa As String = NombreComercialEmpresa
        ' These two flags latch: once a row sets one to True, its check is skipped for every later
        ' row.
        Dim TieneDtoOferta As Boolean = False
        Dim TieneDescuento As Boolean = False
        Dim listaDatosResultado As New List(Of DatosListados)
        Dim TituloIRPF As String = ""
        Dim ValorPorIRPF As Double = 0
        Dim IRPF As Double = 0
        Dim TotalConImpuestos As Double = 0
        Dim Gastos As Double = 0
        Dim FechaHoy As Date = Date.Now
        Dim CuentaContableCLiente As String = ""
        Dim ObservacionesFacturaEnca As String = ""
        Dim TextoVenciofa36 As String = CadenasCifradas.Obtener(43648)
        ' This copy is what later fills Texto16 and Texto26 on each item.
        Dim TextoVenciofa36_ As String = TextoVenciofa36
        Dim CobroDatosEnvio As Boolean = False
        ' Read once here, this decides which of two column sets fills the address fields for the
        ' whole report.
        CobroDatosEnvio = UsarDatosEnvio()
        Dim TextoFech As String = CadenasCifradas.Obtener(21080)
        ' UCase makes the match case-insensitive. TextoFech ends up in Texto36 of every item.
        If UCase(TipoFacturaImprimir) = CadenasCifradas.Obtener(21089) Then
            TextoFech = CadenasCifradas.Obtener(21104)
        End If
        ' This value steers the whole method: how Numerico6 is built per row, whether the header
        ' amount is subtracted from the totals, which text goes into Texto31, and which line query
        ' feeds the sub-report.
        FacturaConDtoOferta = Me.DatosFacturacion(CadenasCifradas.Obtener(37925), NumeroVentaImprimir)
        Dim cadenaSql As String = CadenasCifradas.Obtener(37958) & NumeroVentaImprimir
        ' Each row read here becomes one report item and also adds to the running totals IRPF,
        ' TotalConImpuestos and Gastos.
        Dim TienDatosRe658 As DataTableReader = conSub.ConsultaBD_DataTableReader(cadenaSql)
        While TienDatosRe658.Read
            Dim nueItemLista As New DatosListados
            ' Every item carries the sale number, so the report can group or filter by it.
            nueItemLista.Numerico1 = NumeroVentaImprimir
            nueItemLista.Texto18 = TienDatosRe658.Item(CadenasCifradas.Obtener(21974))
            nueItemLista.Texto19 = TienDatosRe658.Item(CadenasCifradas.Obtener(14100))
            If TieneDtoOferta = False Then
                If TienDatosRe658.Item(CadenasCifradas.Obtener(14100)).ToString.Contains(CadenasCifradas.Obtener(24360)) = True Then
                    TieneDtoOferta = True
                End If
            End If
            If TieneDescuento = False Then
                ' The Strings function is called late-bound by name with the column value. The
                ' check then runs on the result's ToString.
                If NewLateBinding.LateGet(Nothing, GetType(Strings), CadenasCifradas.Obtener(33171), New Object() {TienDatosRe658.Item(CadenasCifradas.Obtener(14100))}, Nothing, Nothing, Nothing).ToString.Contains(CadenasCifradas.Obtener(33182)) = True Then
                    TieneDescuento = True
                End If
            End If
            ' Item returns Object, so these assignments depend on implicit numeric conversion; a
            ' DBNull in any of these columns would fail the conversion.
            nueItemLista.Numerico2 = TienDatosRe658.Item(CadenasCifradas.Obtener(3664))
            nueItemLista.Numerico3 = TienDatosRe658.Item(CadenasCifradas.Obtener(14027))
            nueItemLista.Numerico4 = TienDatosRe658.Item(CadenasCifradas.Obtener(14081))
            nueItemLista.Numerico5 = TienDatosRe658.Item(CadenasCifradas.Obtener(14056))
            nueItemLista.Numerico6 = TienDatosRe658.Item(CadenasCifradas.Obtener(14230))
            ' Without the offer discount, Numerico6 adds a second column from the same row. For
            ' example, 100 and 5 give 105, while with the offer discount Numerico6 stays 100.
            If FacturaConDtoOferta = False Then
                nueItemLista.Numerico6 = TienDatosRe658.Item(CadenasCifradas.Obtener(14230)) + TienDatosRe658.Item(CadenasCifradas.Obtener(10979))
            End If
            ' IRPF is the plain sum of this column over all rows. The header-row adjustment
            ' further down may reduce it before it is used.
            IRPF += TienDatosRe658.Item(CadenasCifradas.Obtener(14230))
            ' Each row adds its amount plus its charge. Rows of 100 + 21 and 50 + 10.5 give a
            ' TotalConImpuestos of 181.5.
            TotalConImpuestos += TienDatosRe658.Item(CadenasCifradas.Obtener(14230)) + TienDatosRe658.Item(CadenasCifradas.Obtener(14081))
            ' Gastos sums the same charge column on its own, so in the example above it is 31.5.
            Gastos += TienDatosRe658.Item(CadenasCifradas.Obtener(14081))
            listaDatosResultado.Add(nueItemLista)
        End While
        ' The reader is closed before the variable is reused for the header query.
        TienDatosRe658.Close()

        ' The labels are set before the header row is read, so the document type (Texto31) and the
        ' addresses (Texto40 to Texto42) copied there keep their data over them.
        For Each nueItemLista In listaDatosResultado
            ' Every item gets the same set of translated labels. Since traducirTexto is called
            ' once per label per item, the work grows with the number of rows.
            nueItemLista.Texto48 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34744))
            nueItemLista.Texto51 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34757))
            nueItemLista.Texto29 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(28998))
            nueItemLista.Texto31 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34780))
            nueItemLista.Texto52 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34795))
            nueItemLista.Texto53 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34806))
            nueItemLista.Texto45 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(8800))
            nueItemLista.Texto44 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34817))
            nueItemLista.Texto47 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(28937))
            nueItemLista.Texto46 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34840))
            nueItemLista.Texto37 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(28880))
            nueItemLista.Texto38 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(28897))
            nueItemLista.Texto39 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(28918))
            nueItemLista.Texto40 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34867))
            nueItemLista.Texto43 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34874))
            nueItemLista.Texto41 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34885))
            nueItemLista.Texto42 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(34906))
            nueItemLista.Texto50 = Me.traducirTexto(conSub, CadenasCifradas.Obtener(35727))
        Next

        ' Default logo path under the startup folder, used unless the company logo file is found.
        Dim logoEmpre As String = (Application.StartupPath & CadenasCifradas.Obtener(33201))
        If Not IsDBNull(LogoEmpresa) OrElse LogoEmpresa.Length > 0 Then
            ' The company logo replaces the default only when the file actually exists under the
            ' startup path. A missing file silently keeps the default.
            If System.IO.File.Exists(Application.StartupPath & CadenasCifradas.Obtener(26378) & LogoEmpresa) Then
                logoEmpre = Application.StartupPath & CadenasCifradas.Obtener(26378) & LogoEmpresa
            End If
        End If
        Dim ColorTrume As String = ""
        'Colores etc
        If UsarNotaAlbaranTabladaAzul = True Then
        End If

        '----------------------------------------------
        ' Traer información del IRPF y Filtrar el Total
        '----------------------------------------------
        cadenaSql = CadenasCifradas.Obtener(43679) & ColorTrume & CadenasCifradas.Obtener(40236) & NumeroVentaImprimir
        ' ColorTrume is still empty here, so the header query is the two fixed parts around the
        ' sale number.
        TienDatosRe658 = conSub.ConsultaBD_DataTableReader(cadenaSql)

        ' If the header row is missing, the items keep only their row data and labels. The totals
        ' are not adjusted and no header fields are written, but the lists are still published at
        ' the end.
        If TienDatosRe658.Read = True Then
            If IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(16467))) = False Then
                If TienDatosRe658.Item(CadenasCifradas.Obtener(16467)) <> 0 Then
                    TituloIRPF = CadenasCifradas.Obtener(25979)
                    ValorPorIRPF = TienDatosRe658.Item(CadenasCifradas.Obtener(16467))
                End If
            End If
            ' Both checks may match. The second one runs later, so when both columns are non-zero
            ' its title and value win.
            If IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(16436))) = False Then
                If TienDatosRe658.Item(CadenasCifradas.Obtener(16436)) <> 0 Then
                    TituloIRPF = CadenasCifradas.Obtener(25988)
                    ValorPorIRPF = TienDatosRe658.Item(CadenasCifradas.Obtener(16436))
                End If
            End If
            If FacturaConDtoOferta = True Then
                ' With the offer discount, the header amount is taken off the total. In the
                ' example above, 181.5 minus 15 gives 166.5.
                TotalConImpuestos -= TienDatosRe658.Item(CadenasCifradas.Obtener(10979))
                ' The same amount is removed from IRPF, and the result is rounded to
                ' NumeroDecimales with midpoint values going away from zero. With 2 decimals,
                ' 134.995 becomes 135.00.
                IRPF = Math.Round(IRPF - TienDatosRe658.Item(CadenasCifradas.Obtener(10979)), NumeroDecimales, MidpointRounding.AwayFromZero)
            End If
            '----------------------------------------------
            'Cargar cabecera de la factura 
            '----------------------------------------------
            For Each nueItemLista In listaDatosResultado
                ' IIf evaluates both arguments, so both strings are fetched. The discount flag
                ' then picks which one goes into Texto31.
                nueItemLista.Texto31 = IIf(FacturaConDtoOferta = True, CadenasCifradas.Obtener(468), CadenasCifradas.Obtener(13294))
                nueItemLista.Numerico30 = NumeroDecimales
                nueItemLista.Numerico7 = TotalConImpuestos
                nueItemLista.Numerico8 = Gastos
                nueItemLista.Numerico9 = IRPF
                ' These columns come from the single header row, so every item carries identical
                ' values.
                nueItemLista.Numerico10 = TienDatosRe658.Item(CadenasCifradas.Obtener(10979))
                nueItemLista.Numerico11 = TienDatosRe658.Item(CadenasCifradas.Obtener(10968))
                nueItemLista.Texto21 = TituloIRPF
                nueItemLista.Numerico20 = ValorPorIRPF
                nueItemLista.Fecha1 = TienDatosRe658.Item(CadenasCifradas.Obtener(10909))
                nueItemLista.Texto20 = TextoObservacionesAlbaran
                Dim TextoObservacio34 As String = ""
                Dim TextoObservacio35 As String = ""
                Dim TextoObservacio36 As String = ""
                Dim TextoObservacio37 As String = ""
                Dim TextoObservacio38 As String = ""
                Dim TextoObservacio39 As String = ""
                Dim TextoObservacio40 As String = ""
                Dim TextoObservacio41 As String = ""
                Dim TenerObservaciones As Boolean = False
                ' The extra observations query runs inside the item loop, once for every item,
                ' with the same sale number each time. Its reader is closed before the next item.
                If UsarNotaAlbaranTabladaAzul = True Then
                    cadenaSql = CadenasCifradas.Obtener(33626) & NumeroVentaImprimir & CadenasCifradas.Obtener(40538)
                    Dim TienDatosRe659 As DataTableReader = conSub.ConsultaBD_DataTableReader(cadenaSql)
                    If TienDatosRe659.Read = True Then
                        TextoObservacio34 = IIf(IsDBNull(TienDatosRe659.Item(CadenasCifradas.Obtener(12995))) = True, "", TienDatosRe659.Item(CadenasCifradas.Obtener(12995)))
                        TextoObservacio35 = IIf(IsDBNull(TienDatosRe659.Item(CadenasCifradas.Obtener(13478))) = True, "", TienDatosRe659.Item(CadenasCifradas.Obtener(13478)))
                        TextoObservacio36 = IIf(IsDBNull(TienDatosRe659.Item(CadenasCifradas.Obtener(34037))) = True, "", TienDatosRe659.Item(CadenasCifradas.Obtener(34037)))
                        TextoObservacio37 = IIf(IsDBNull(TienDatosRe659.Item(CadenasCifradas.Obtener(34066))) = True, "", TienDatosRe659.Item(CadenasCifradas.Obtener(34066)))
                        TextoObservacio38 = IIf(IsDBNull(TienDatosRe659.Item(CadenasCifradas.Obtener(13381))) = True, "", TienDatosRe659.Item(CadenasCifradas.Obtener(13381)))
                        TextoObservacio39 = IIf(IsDBNull(TienDatosRe659.Item(CadenasCifradas.Obtener(13139))) = True, "", TienDatosRe659.Item(CadenasCifradas.Obtener(13139)))
                        TextoObservacio40 = IIf(IsDBNull(TienDatosRe659.Item(CadenasCifradas.Obtener(13463))) = True, "", TienDatosRe659.Item(CadenasCifradas.Obtener(13463)))
                        TextoObservacio41 = IIf(IsDBNull(TienDatosRe659.Item(CadenasCifradas.Obtener(26072))) = True, "", TienDatosRe659.Item(CadenasCifradas.Obtener(26072)))
                        TenerObservaciones = True
                    End If
                    TienDatosRe659.Close()
                End If

                ' When the extra query returned a row, its eight columns fill Texto8 to Texto15 in
                ' a fixed mapping that differs from the read order. For example, the value read
                ' into TextoObservacio38 goes to Texto9.
                If TenerObservaciones = True Then
                    nueItemLista.Texto8 = TextoObservacio34
                    nueItemLista.Texto9 = TextoObservacio38
                    nueItemLista.Texto10 = TextoObservacio35
                    nueItemLista.Texto11 = TextoObservacio39
                    nueItemLista.Texto12 = TextoObservacio41
                    nueItemLista.Texto13 = TextoObservacio40
                    nueItemLista.Texto14 = TextoObservacio36
                    nueItemLista.Texto15 = TextoObservacio37
                Else
                    ' Without that row, Texto8, Texto9 and Texto11 come from the header row. Each
                    ' DBNull becomes an empty string.
                    nueItemLista.Texto8 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(12995))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(12995)))
                    nueItemLista.Texto9 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(13381))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(13381)))
                    nueItemLista.Texto11 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(13139))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(13139)))
                    ' The shipping-data flag chooses between two parallel groups of header columns
                    ' for Texto10, Texto12 to Texto15 and Texto40 to Texto42.
                    If CobroDatosEnvio = True Then
                        nueItemLista.Texto10 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(34095))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(34095)))
                        nueItemLista.Texto12 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(34122))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(34122)))
                        nueItemLista.Texto13 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(34139))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(34139)))
                        nueItemLista.Texto14 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(34152))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(34152)))
                        nueItemLista.Texto15 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(34179))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(34179)))
                        ' Texto40 is empty when either of the two columns is DBNull; otherwise it
                        ' takes the second one.
                        nueItemLista.Texto40 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(43406))) OrElse IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(43433))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(43433)))
                        nueItemLista.Texto41 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(43460))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(43460)))
                        nueItemLista.Texto42 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(43477))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(43477)))

                        Dim TextiObserClienNueva As String = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(43498))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(43498)))
                        Dim TextiObserCConinNueva As String = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(43523))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(43523)))

                        ' A non-empty value in these columns overrides the Texto8 and Texto11
                        ' values set just above. Empty text leaves those values as they are.
                        If TextiObserClienNueva.Length > 0 Then
                            nueItemLista.Texto8 = TextiObserClienNueva
                        End If
                        If TextiObserCConinNueva.Length > 0 Then
                            nueItemLista.Texto11 = TextiObserCConinNueva
                        End If
                    Else
                        nueItemLista.Texto10 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(26043))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(26043)))
                        nueItemLista.Texto12 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(26072))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(26072)))
                        nueItemLista.Texto13 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(26091))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(26091)))
                        nueItemLista.Texto14 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(26106))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(26106)))
                        nueItemLista.Texto15 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(26135))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(26135)))
                        nueItemLista.Texto40 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(43548))) OrElse IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(43577))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(43577)))
                        nueItemLista.Texto41 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(43606))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(43606)))
                        nueItemLista.Texto42 = IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(43625))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(43625)))
                    End If
                End If
                nueItemLista.Texto16 = TextoVenciofa36_
                nueItemLista.Texto26 = TextoVenciofa36_
                ' When a company field is empty, a fixed fallback text is shown instead. Only the
                ' phone number falls back to an empty string.
                nueItemLista.Texto1 = IIf(NombreEmpresa.Length = 0, CadenasCifradas.Obtener(26426), NombreEmpresa)
                nueItemLista.Texto2 = IIf(DireccionEmpresa.Length = 0, CadenasCifradas.Obtener(26467), DireccionEmpresa)
                nueItemLista.Texto7 = IIf(RazonSocialEmpresa.Length = 0, CadenasCifradas.Obtener(30564), RazonSocialEmpresa)
                nueItemLista.Texto3 = IIf(EmailEmpresa.Length = 0, CadenasCifradas.Obtener(34229), EmailEmpresa)
                nueItemLista.Texto6 = IIf(IdentificadorFiscalEmpresa.Length = 0, CadenasCifradas.Obtener(26514), IdentificadorFiscalEmpresa)
                nueItemLista.Texto4 = IIf(TelefonoEmpresa.Length = 0, "", TelefonoEmpresa)
                nueItemLista.Texto5 = IIf(WebEmpresa.Length = 0, CadenasCifradas.Obtener(26556), WebEmpresa)
                nueItemLista.Texto34 = ImagenPonerAbajito
                nueItemLista.Texto35 = logoEmpre
                nueItemLista.Texto36 = TextoFech
                ' Because IIf evaluates both arguments, the date column goes through CDate even
                ' when MostrarAnioFecha is False, so it must hold a convertible value.
                nueItemLista.Texto17 = IIf(MostrarAnioFecha = True, Year(CDate(TienDatosRe658.Item(CadenasCifradas.Obtener(10909)))), "")
                nueItemLista.Texto22 = TextoCabeceraFecha
                nueItemLista.Texto28 = TextoVencimiento
                nueItemLista.Texto25 = IIf(TipoFacturaImprimir.Length = 0, "", TipoFacturaImprimir)
                ' This assignment comes after Texto26 was set from TextoVenciofa36_, so the
                ' business name or an empty string is what remains.
                nueItemLista.Texto26 = IIf(NombreComercialNegocio.Length = 0, "", NombreComercialNegocio)
                nueItemLista.Texto27 = IIf(EmailNegocio.Length = 0, "", EmailNegocio)
                nueItemLista.Numerico29 = NumeroAlbaran
                nueItemLista.Numerico28 = NumeroNotaEntrega
                ' CuentaContableCLiente is set only when this column is exactly -1; otherwise it
                ' stays empty.
                If IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(26594))) = False Then
                    If TienDatosRe658.Item(CadenasCifradas.Obtener(26594)) = -1 Then
                        CuentaContableCLiente = CadenasCifradas.Obtener(26619)
                    End If
                End If

                ' The first assignment restarts the text on each pass. Since every pass reads the
                ' same header row, the final value is the same as after the first item.
                ObservacionesFacturaEnca = CadenasCifradas.Obtener(26634) & IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(26643))) = True, "", TienDatosRe658.Item(CadenasCifradas.Obtener(26643)))
                ObservacionesFacturaEnca &= IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(26676))) = True, "", CadenasCifradas.Obtener(26709) & TienDatosRe658.Item(CadenasCifradas.Obtener(26676)))
                ObservacionesFacturaEnca &= IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(26714))) = True, "", CadenasCifradas.Obtener(26709) & TienDatosRe658.Item(CadenasCifradas.Obtener(26714)))
                ObservacionesFacturaEnca &= CadenasCifradas.Obtener(26747)
                ' When the preferred column is DBNull, the date column used for Fecha1 is appended
                ' instead.
                ObservacionesFacturaEnca &= IIf(IsDBNull(TienDatosRe658.Item(CadenasCifradas.Obtener(26798))) = True, TienDatosRe658.Item(CadenasCifradas.Obtener(10909)), TienDatosRe658.Item(CadenasCifradas.Obtener(26798)))
            Next
        End If

        Dim listaSudInforme As New List(Of DatosListados)
        ' The discount flag picks the base query for the sub-report lines. The shared suffix is
        ' then appended after the sale number.
        If FacturaConDtoOferta = False Then
            cadenaSql = CadenasCifradas.Obtener(40563) & NumeroVentaImprimir
        Else
            cadenaSql = CadenasCifradas.Obtener(40903) & NumeroVentaImprimir
        End If
        cadenaSql += CadenasCifradas.Obtener(27410)
        TienDatosRe658 = conSub.ConsultaBD_DataTableReader(cadenaSql)
        ' Each row becomes one sub-report item. ImagenPonerAbajito and NumeroDecimales are copied
        ' onto each item so the sub-report matches the main report.
        While TienDatosRe658.Read
            Dim nueItemLista As New DatosListados
            nueItemLista.Numerico1 = TienDatosRe658.Item(CadenasCifradas.Obtener(27457))
            nueItemLista.Numerico2 = TienDatosRe658.Item(CadenasCifradas.Obtener(14896))
            nueItemLista.Numerico3 = TienDatosRe658.Item(CadenasCifradas.Obtener(27472))
            nueItemLista.Numerico4 = TienDatosRe658.Item(CadenasCifradas.Obtener(27489))
            nueItemLista.Texto34 = ImagenPonerAbajito
            nueItemLista.Numerico30 = NumeroDecimales
            listaSudInforme.Add(nueItemLista)
        End While

        ' Called after all the queries and before the lists are published to the class fields.
        Call QuitarTablaTrabaja()
        Dim PrimeraFilaDatosLista As Boolean = False

        ' Taken from the first tax line; when the first query returned no rows it is 0.
        Dim PrimerBadges As Double = If(listaDatosResultado.Count > 0, listaDatosResultado(0).Numerico11, 0.0)
        Dim HayDatos As Boolean = False

        ' The fields receive the list objects themselves, so the items built here are what the
        ' report reads.
        listaResultado = listaDatosResultado
        listaSubInforme = listaSudInforme

        ' TieneIRPF is only ever set to True here. If a previous call set it, it stays True even
        ' when this sale has no IRPF value.
        If ValorPorIRPF <> 0 Then
            TieneIRPF = True
        End If
    End Sub

End Class

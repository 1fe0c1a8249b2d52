' Builds the report data for one document numbered NumeroVentaImprimir, which is either a quote
' or, when esPresupuesto is False, a sale. Work runs in a fixed order. A line query fills
' ListaDatosTotal and sums the base and tax totals. A single header row then adjusts those totals
' and stamps the same totals, company, customer and numbering fields onto every line item. A
' grouped query fills ListaDatosTotal2. For sales, payment and VerifactuActivado data are read as
' well. Observations go into the shared listaObservaciones after InicializarObservaciones has run.
' The two lists end in listaResultado and listaSubInforme.
Imports Microsoft.VisualBasic.CompilerServices
Imports ThoughtWorks.QRCode.Codec

Partial Public Class GenerarListadoVF

    Public Sub CrearListadoBoleta()

        Dim DesignacionCanal As String = RazonSocial
        ' Latch flag: once any line's field contains the searched text it stays True, and later
        ' lines skip the test.
        Dim MostrarCopiaFactura As Boolean = False
        ' Same latch pattern as the flag above, but the line value first goes through a late-bound
        ' Strings member before the Contains test.
        Dim DesactivarMostrarCopia As Boolean = False

        ' One item per line row. Later loops change these same objects, so every line item carries
        ' identical header, total and label values.
        Dim ListaDatosTotal As New List(Of DatosListados)

        Dim datosClienteIRPF As String = ""
        Dim porcentajeIRPF As Double = 0
        Dim totalBase As Double = 0
        Dim totalConImpuestos As Double = 0
        Dim totalImpuestos As Double = 0

        Dim fechaFactura As Date = Date.Now
        Dim fechaFacturaAmostrar As Date = fechaFactura

        ' Filled only when the header row's field equals -1. A non-empty value makes the
        ' observation branch at the end add two message lines.
        Dim mensajeObservacionesAmostrar As String = ""
        Dim datosEnvio As String = ""
        ' Read only for quotes. When True, the customer fallback reads a second set of address
        ' columns from the header row.
        Dim observacionesEnvio As Boolean = False

        'Seleccion la cabecera
        Dim cabecera As String = Cadenas.Obtener(32917)
        Dim tabla As String = Cadenas.Obtener(32958)

        If esPresupuesto = False Then
            cabecera = Cadenas.Obtener(10682)
            tabla = Cadenas.Obtener(13576)
        End If

        If esPresupuesto Then
            observacionesEnvio = UsarDatosEnvio()
        End If

        ' Copied unchanged into Texto36 of every line item. The alternate value is used only when
        ' the upper-cased VersionDato matches.
        Dim CondicionVF As String = Cadenas.Obtener(21080)
        If UCase(VersionDato) = Cadenas.Obtener(21089) Then
            CondicionVF = Cadenas.Obtener(21104)
        End If

        ' Must run before both queries, because it decides how Numerico6 is built per line and
        ' whether the header row later reduces the totals.
        ImpuestosIncluidos = ComprobarImpuestosIncluidos(cabecera, NumeroVentaImprimir)

        Dim ConsultaBandeja As String
        ' The table name and the document number are concatenated straight into the SQL text. Both
        ' query sections below depend on tabla having been chosen above.
        ConsultaBandeja = Cadenas.Obtener(32997) & tabla & Cadenas.Obtener(21136) & tabla & Cadenas.Obtener(21175) & tabla _
            & Cadenas.Obtener(21218) & tabla & Cadenas.Obtener(21255) & tabla & Cadenas.Obtener(21304) & tabla _
            & Cadenas.Obtener(21343) & tabla & Cadenas.Obtener(21388) & tabla & Cadenas.Obtener(21554)
        ConsultaBandeja = ConsultaBandeja & Cadenas.Obtener(21829) & tabla & Cadenas.Obtener(21844) & tabla & Cadenas.Obtener(21859) & NumeroVentaImprimir

        Dim DTVF As System.Data.DataTableReader
        DTVF = ConexionBD.ConsultaBD_DataTableReader(ConsultaBandeja)

        ' Each line row becomes one DatosListados item and adds to the three running totals.
        While DTVF.Read

            Dim DatosTicketBandeja As New DatosListados
            DatosTicketBandeja.Numerico1 = NumeroVentaImprimir
            DatosTicketBandeja.Texto18 = DTVF(Cadenas.Obtener(21974))
            DatosTicketBandeja.Texto19 = DTVF(Cadenas.Obtener(14100))

            If Not MostrarCopiaFactura Then
                If DTVF(Cadenas.Obtener(14100)).ToString.Contains(Cadenas.Obtener(24360)) Then
                    MostrarCopiaFactura = True
                End If
            End If

            If Not DesactivarMostrarCopia Then
                If NewLateBinding.LateGet(Nothing, GetType(Strings), Cadenas.Obtener(33171), New Object() {DTVF(Cadenas.Obtener(14100))}, Nothing, Nothing, Nothing).ToString.Contains(Cadenas.Obtener(33182)) Then
                    DesactivarMostrarCopia = True
                End If
            End If

            DatosTicketBandeja.Numerico2 = DTVF(Cadenas.Obtener(3664))
            DatosTicketBandeja.Numerico3 = DTVF(Cadenas.Obtener(14027))
            DatosTicketBandeja.Numerico4 = DTVF(Cadenas.Obtener(14081))
            DatosTicketBandeja.Numerico5 = DTVF(Cadenas.Obtener(14056))
            DatosTicketBandeja.Numerico6 = DTVF(Cadenas.Obtener(14230))
            ' When taxes are not included, Numerico6 adds a second field to the base. For example,
            ' base 100 and field 5 give 105.
            If Not ImpuestosIncluidos Then
                DatosTicketBandeja.Numerico6 = DTVF(Cadenas.Obtener(14230)) + DTVF(Cadenas.Obtener(10979))
            End If

            DatosTicketBandeja.Texto30 = ""

            ' Example: two lines with base 100 and 50 and tax 21 and 10.5 give totalBase 150,
            ' totalConImpuestos 181.5 and totalImpuestos 31.5.
            totalBase += DTVF(Cadenas.Obtener(14230))
            totalConImpuestos += DTVF(Cadenas.Obtener(14230)) + DTVF(Cadenas.Obtener(14081))
            totalImpuestos += DTVF(Cadenas.Obtener(14081))

            ListaDatosTotal.Add(DatosTicketBandeja)
        End While

        ' Closed before the variable is reused for the header query.
        DTVF.Close()

        ' Default image path. It is replaced only when a logo file with the name in ArchivoLogo
        ' exists under the startup folder.
        Dim rutaImg As String = Application.StartupPath & Cadenas.Obtener(33201)
        If IsDBNull(ArchivoLogo) Or ArchivoLogo.Length > 0 Then
            If IO.File.Exists(Application.StartupPath & Cadenas.Obtener(26378) & ArchivoLogo) Then
                rutaImg = Application.StartupPath & Cadenas.Obtener(26378) & ArchivoLogo
            End If
        End If

        ' Header query. One extra column fragment is included only for quotes. IIf evaluates both
        ' branches, which is harmless here because both are plain strings.
        ConsultaBandeja = Cadenas.Obtener(21121) & cabecera & Cadenas.Obtener(24683) & cabecera & Cadenas.Obtener(22053) & cabecera _
            & Cadenas.Obtener(24716) & cabecera & Cadenas.Obtener(24755) & cabecera & Cadenas.Obtener(24784) & cabecera _
            & Cadenas.Obtener(24845) & cabecera & Cadenas.Obtener(24896) & cabecera & Cadenas.Obtener(33238) _
            & IIf(esPresupuesto, cabecera & Cadenas.Obtener(24950), "") _
            & Cadenas.Obtener(25056) & cabecera & Cadenas.Obtener(25071) & Cadenas.Obtener(25120) & Cadenas.Obtener(25169) _
            & Cadenas.Obtener(25212) & Cadenas.Obtener(25277) & Cadenas.Obtener(25330) & Cadenas.Obtener(25385) _
            & Cadenas.Obtener(25432) & Cadenas.Obtener(25483) & Cadenas.Obtener(25548) & Cadenas.Obtener(33335) _
            & Cadenas.Obtener(33398) & Cadenas.Obtener(33451) & Cadenas.Obtener(33500) & Cadenas.Obtener(33563) _
            & Cadenas.Obtener(25613) & Cadenas.Obtener(25682) & Cadenas.Obtener(25751) & Cadenas.Obtener(25820) _
            & Cadenas.Obtener(21829) & cabecera & Cadenas.Obtener(25879) & cabecera & Cadenas.Obtener(25926) _
            & Cadenas.Obtener(21844) & cabecera & Cadenas.Obtener(22456) & NumeroVentaImprimir

        DTVF = ConexionBD.ConsultaBD_DataTableReader(ConsultaBandeja)

        ' Only the first header row is used. If none comes back, the line items keep their
        ' per-line values with no totals, customer or company fields.
        If DTVF.Read Then

            ' The second field is checked after this one, so when both are nonzero its label and
            ' percentage win. For example, 15 then 7 leaves porcentajeIRPF at 7.
            If IsDBNull(DTVF(Cadenas.Obtener(16467))) = False Then
                If DTVF(Cadenas.Obtener(16467)) <> 0 Then
                    datosClienteIRPF = Cadenas.Obtener(25979)
                    porcentajeIRPF = DTVF(Cadenas.Obtener(16467))
                End If
            End If
            If IsDBNull(DTVF(Cadenas.Obtener(16436))) = False Then
                If DTVF(Cadenas.Obtener(16436)) <> 0 Then
                    datosClienteIRPF = Cadenas.Obtener(25988)
                    porcentajeIRPF = DTVF(Cadenas.Obtener(16436))
                End If
            End If

            ' With taxes included, the header field is taken off the line sums. Example: totalBase
            ' 150, field 5 and two decimals give 145.00. totalImpuestos is left unchanged.
            If ImpuestosIncluidos Then
                totalConImpuestos -= DTVF(Cadenas.Obtener(10979))
                totalBase = Math.Round(totalBase - DTVF(Cadenas.Obtener(10979)), NumeroDecimales, MidpointRounding.AwayFromZero)
            End If

            ' The header reader stays on its single row for the whole loop, so every item receives
            ' the same header values.
            For Each item As DatosListados In ListaDatosTotal
                ' Overwritten by the translation loop near the end, which assigns Texto31 again.
                item.Texto31 = IIf(ImpuestosIncluidos, Cadenas.Obtener(468), Cadenas.Obtener(13294))
                item.Numerico30 = NumeroDecimales
                item.Numerico7 = totalConImpuestos
                item.Numerico8 = totalImpuestos
                item.Numerico9 = totalBase
                item.Numerico10 = DTVF(Cadenas.Obtener(10979))
                item.Numerico11 = DTVF(Cadenas.Obtener(10968))
                item.Texto21 = datosClienteIRPF
                item.Numerico20 = porcentajeIRPF
                item.Fecha1 = DTVF(Cadenas.Obtener(10909))
                item.Texto20 = Moneda

                ' A positive value here means the document has customer data. Otherwise Texto8
                ' gets a fixed placeholder and the other address fields are blanked.
                If DTVF(Cadenas.Obtener(26022)) > 0 Then
                    Dim datoCliente1 As String = ""
                    Dim datoCliente2 As String = ""
                    Dim datoCliente3 As String = ""
                    Dim datoCliente4 As String = ""
                    Dim datoCliente5 As String = ""
                    Dim datoCliente6 As String = ""
                    Dim datoCliente7 As String = ""
                    Dim datoCliente8 As String = ""
                    Dim datoCliente9 As String = ""
                    Dim datosClienteEncontrados As Boolean = False

                    ' This query runs once per line item, because it sits inside the item loop. It
                    ' supplies customer data from its own table instead of from the header row.
                    If DatosClienteDesdeFicha Then
                        Dim sqlCliente As String = Cadenas.Obtener(33626) & NumeroVentaImprimir & Cadenas.Obtener(34012)
                        Dim DTCliente As System.Data.DataTableReader = ConexionBD.ConsultaBD_DataTableReader(sqlCliente)
                        If DTCliente.Read Then
                            datoCliente1 = IIf(IsDBNull(DTCliente(Cadenas.Obtener(12995))), "", DTCliente(Cadenas.Obtener(12995)))
                            datoCliente2 = IIf(IsDBNull(DTCliente(Cadenas.Obtener(13478))), "", DTCliente(Cadenas.Obtener(13478)))
                            datoCliente3 = IIf(IsDBNull(DTCliente(Cadenas.Obtener(34037))), "", DTCliente(Cadenas.Obtener(34037)))
                            datoCliente4 = IIf(IsDBNull(DTCliente(Cadenas.Obtener(34066))), "", DTCliente(Cadenas.Obtener(34066)))
                            datoCliente5 = IIf(IsDBNull(DTCliente(Cadenas.Obtener(13381))), "", DTCliente(Cadenas.Obtener(13381)))
                            datoCliente6 = IIf(IsDBNull(DTCliente(Cadenas.Obtener(13139))), "", DTCliente(Cadenas.Obtener(13139)))
                            datoCliente7 = IIf(IsDBNull(DTCliente(Cadenas.Obtener(13463))), "", DTCliente(Cadenas.Obtener(13463)))
                            datoCliente8 = IIf(IsDBNull(DTCliente(Cadenas.Obtener(26072))), "", DTCliente(Cadenas.Obtener(26072)))
                            datoCliente9 = IIf(IsDBNull(DTCliente(Cadenas.Obtener(26164))), "", DTCliente(Cadenas.Obtener(26164)))
                            datosClienteEncontrados = True
                        End If
                        DTCliente.Close()
                    End If

                    ' The mapping is not in order: for instance datoCliente5 goes to Texto9 and
                    ' datoCliente2 to Texto10. Keep it in step with the header-row fallback
                    ' fields.
                    If datosClienteEncontrados Then
                        item.Texto8 = datoCliente1
                        item.Texto9 = datoCliente5
                        item.Texto10 = datoCliente2
                        item.Texto11 = datoCliente6
                        item.Texto12 = datoCliente8
                        item.Texto13 = datoCliente7
                        item.Texto14 = datoCliente3
                        item.Texto15 = datoCliente4
                        item.Texto45 = datoCliente9
                    Else
                        item.Texto8 = IIf(IsDBNull(DTVF(Cadenas.Obtener(12995))), "", DTVF(Cadenas.Obtener(12995)))
                        item.Texto9 = IIf(IsDBNull(DTVF(Cadenas.Obtener(13381))), "", DTVF(Cadenas.Obtener(13381)))
                        item.Texto11 = IIf(IsDBNull(DTVF(Cadenas.Obtener(13139))), "", DTVF(Cadenas.Obtener(13139)))
                        ' Quotes that use delivery data take the address from a different column
                        ' set. Texto8, Texto9 and Texto11 are shared by both cases.
                        If esPresupuesto And observacionesEnvio Then
                            item.Texto10 = IIf(IsDBNull(DTVF(Cadenas.Obtener(34095))), "", DTVF(Cadenas.Obtener(34095)))
                            item.Texto12 = IIf(IsDBNull(DTVF(Cadenas.Obtener(34122))), "", DTVF(Cadenas.Obtener(34122)))
                            item.Texto13 = IIf(IsDBNull(DTVF(Cadenas.Obtener(34139))), "", DTVF(Cadenas.Obtener(34139)))
                            item.Texto14 = IIf(IsDBNull(DTVF(Cadenas.Obtener(34152))), "", DTVF(Cadenas.Obtener(34152)))
                            item.Texto15 = IIf(IsDBNull(DTVF(Cadenas.Obtener(34179))), "", DTVF(Cadenas.Obtener(34179)))
                        Else
                            item.Texto10 = IIf(IsDBNull(DTVF(Cadenas.Obtener(26043))), "", DTVF(Cadenas.Obtener(26043)))
                            item.Texto12 = IIf(IsDBNull(DTVF(Cadenas.Obtener(26072))), "", DTVF(Cadenas.Obtener(26072)))
                            item.Texto13 = IIf(IsDBNull(DTVF(Cadenas.Obtener(26091))), "", DTVF(Cadenas.Obtener(26091)))
                            item.Texto14 = IIf(IsDBNull(DTVF(Cadenas.Obtener(26106))), "", DTVF(Cadenas.Obtener(26106)))
                            item.Texto15 = IIf(IsDBNull(DTVF(Cadenas.Obtener(26135))), "", DTVF(Cadenas.Obtener(26135)))
                        End If
                        item.Texto45 = IIf(IsDBNull(DTVF(Cadenas.Obtener(26164))), "", DTVF(Cadenas.Obtener(26164)))
                    End If
                Else
                    item.Texto8 = Cadenas.Obtener(26175)
                    item.Texto9 = ""
                    item.Texto10 = ""
                    item.Texto11 = ""
                    item.Texto12 = ""
                    item.Texto13 = ""
                    item.Texto14 = ""
                    item.Texto15 = ""
                End If

                ' This document-type label can be replaced further down when payments are shown.
                item.Texto16 = IIf(esPresupuesto, Cadenas.Obtener(34206), Cadenas.Obtener(8246))
                ' Empty company values fall back to fixed texts, except Texto4, Texto25, Texto26
                ' and Texto27, which stay empty.
                item.Texto1 = IIf(DesignacionCanal.Length = 0, Cadenas.Obtener(26426), DesignacionCanal)
                item.Texto2 = IIf(DatoEmpresa2.Length = 0, Cadenas.Obtener(26467), DatoEmpresa2)
                item.Texto7 = IIf(DatoEmpresa7.Length = 0, Cadenas.Obtener(30564), DatoEmpresa7)
                item.Texto3 = IIf(DatoEmpresa3.Length = 0, Cadenas.Obtener(34229), DatoEmpresa3)
                item.Texto6 = IIf(DatoEmpresa6.Length = 0, Cadenas.Obtener(26514), DatoEmpresa6)
                item.Texto4 = IIf(DatoEmpresa4.Length = 0, "", DatoEmpresa4)
                item.Texto5 = IIf(DatoEmpresa5.Length = 0, Cadenas.Obtener(26556), DatoEmpresa5)
                item.Texto25 = IIf(VersionDato.Length = 0, "", VersionDato)
                item.Texto26 = IIf(DatoEmpresa26.Length = 0, "", DatoEmpresa26)
                item.Texto27 = IIf(DatoEmpresa27.Length = 0, "", DatoEmpresa27)
                item.Texto34 = DatoInforme34
                item.Texto35 = rutaImg
                item.Texto36 = CondicionVF
                ' Optional year prefix taken from the header date, followed by a separator.
                item.Texto17 = IIf(IncluirAnioEnNumero, Year(DTVF(Cadenas.Obtener(10909))) & Cadenas.Obtener(12366), "")

                ' Only sales get the series and padding, and padding is added only when year or
                ' series produced some text.
                If Not esPresupuesto Then
                    item.Texto17 = item.Texto17 & SerieFactura
                    If item.Texto17.Length > 0 Then
                        item.Texto17 = item.Texto17 & Cadenas.Obtener(12366)
                        ' Str gives a positive number a leading space. For 123 it returns " 123"
                        ' (length 4), so the loop runs 0 To 4 and appends five padding strings. A
                        ' number of eight digits or more appends none.
                        For indice As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            item.Texto17 = item.Texto17 & Cadenas.Obtener(26591)
                        Next
                    End If
                End If

                item.Texto22 = DatoInforme22
                item.Texto28 = DatoInforme28
                item.Numerico29 = ValorInforme29
                item.Numerico28 = ValorInforme28

                ' Evaluated once per item against the same header row, so it simply sets the same
                ' message again.
                If IsDBNull(DTVF(Cadenas.Obtener(26594))) = False Then
                    If DTVF(Cadenas.Obtener(26594)) = -1 Then
                        mensajeObservacionesAmostrar = Cadenas.Obtener(26619)
                    End If
                End If

                ' An empty TextoMemo leaves Memo1 at whatever DatosListados holds by default.
                If TextoMemo.Length > 0 Then
                    item.Memo1 = TextoMemo
                End If
            Next

        End If

        ' Sub-report rows. Only the four numeric columns, the report text and the decimal count
        ' are filled.
        Dim ListaDatosTotal2 As New List(Of DatosListados)

        ' The two query prefixes depend on tax inclusion. Both share the same filter and the
        ' trailing fragment added next.
        If Not ImpuestosIncluidos Then
            ConsultaBandeja = Cadenas.Obtener(26831) & tabla & Cadenas.Obtener(27099) & NumeroVentaImprimir
        Else
            ConsultaBandeja = Cadenas.Obtener(27142) & tabla & Cadenas.Obtener(27099) & NumeroVentaImprimir
        End If
        ConsultaBandeja = ConsultaBandeja & Cadenas.Obtener(27410)

        DTVF = ConexionBD.ConsultaBD_DataTableReader(ConsultaBandeja)

        While DTVF.Read

            Dim DatosTicketBandeja As New DatosListados

            DatosTicketBandeja.Numerico1 = DTVF(Cadenas.Obtener(27457))
            DatosTicketBandeja.Numerico2 = DTVF(Cadenas.Obtener(14896))
            DatosTicketBandeja.Numerico3 = DTVF(Cadenas.Obtener(27472))
            DatosTicketBandeja.Numerico4 = DTVF(Cadenas.Obtener(27489))

            DatosTicketBandeja.Texto34 = DatoInforme34
            DatosTicketBandeja.Numerico30 = NumeroDecimales

            ListaDatosTotal2.Add(DatosTicketBandeja)

        End While

        ' Runs before any entry is added to listaObservaciones below.
        InicializarObservaciones()

        ' Once True, the default observation messages at the end are skipped.
        Dim PagoDevuelto As Boolean = False

        If Not esPresupuesto Then
            ' Taken from the first line of the sale, or 0 when it has none.
            Dim totalPendiente As Double = If(ListaDatosTotal.Count > 0, ListaDatosTotal(0).Numerico11, 0.0)
            Dim pagoCompleto As Boolean = False

            ' The field equal to 0 marks the payment as complete. Any other value sets
            ' PagoDevuelto. With no row, neither flag changes.
            ConsultaBandeja = Cadenas.Obtener(27504) & NumeroVentaImprimir
            DTVF = ConexionBD.ConsultaBD_DataTableReader(ConsultaBandeja)
            If DTVF.Read Then
                If DTVF(Cadenas.Obtener(27732)) = 0 Then
                    pagoCompleto = True
                Else
                    PagoDevuelto = True
                End If
            End If

            If pagoCompleto Then
                Dim esCabeceraCliente As Boolean = True
                ' The resulting Boolean is concatenated into the SQL, so it becomes the text True
                ' or False inside the query.
                If cabecera = Cadenas.Obtener(10649) Then
                    esCabeceraCliente = False
                Else
                    esCabeceraCliente = True
                End If

                ConsultaBandeja = Cadenas.Obtener(27749) & NumeroVentaImprimir & Cadenas.Obtener(28361) & esCabeceraCliente & Cadenas.Obtener(4391)
                ConsultaBandeja = ConsultaBandeja & Cadenas.Obtener(28527)

                DTVF = ConexionBD.ConsultaBD_DataTableReader(ConsultaBandeja)
                ' Payment rows are read into a DataTable so they can be walked with For Each.
                Dim tablaPagos As System.Data.DataTable = ConexionBD.ConsultaBD_DataTable(ConsultaBandeja)

                ' Each payment lowers the pending amount, with rounding, and adds one observation
                ' line. Example: pending 181.5 and payments of 100 and 50 give 81.5, then 31.5.
                If tablaPagos.Rows.Count > 0 Then
                    PagoDevuelto = True
                    For Each fila As System.Data.DataRow In tablaPagos.Rows
                        totalPendiente = Math.Round(totalPendiente - fila(Cadenas.Obtener(28572)), NumeroDecimales, MidpointRounding.AwayFromZero)
                        Dim observacion As New DatosListados
                        observacion.Texto1 = fila(Cadenas.Obtener(10909)) & Cadenas.Obtener(28583) & fila(Cadenas.Obtener(28572)) & Cadenas.Obtener(28608) & fila(Cadenas.Obtener(28613)) & Cadenas.Obtener(28630) & totalPendiente
                        listaObservaciones.Add(observacion)
                    Next
                End If

                ' Replaces the document-type label set earlier on every item.
                If MuestraPagos Then
                    For Each item As DatosListados In ListaDatosTotal
                        item.Texto16 = Cadenas.Obtener(28659)
                    Next
                End If
            End If
        End If

        ' When the message from the header row exists, two lines are added, the second ending with
        ' datosEnvio. Otherwise a single line is added, only when the first item's pending amount
        ' is nonzero.
        If Not PagoDevuelto Then
            If mensajeObservacionesAmostrar.Length > 0 Then
                Dim observacion As New DatosListados
                observacion.Texto1 = Cadenas.Obtener(34464) & mensajeObservacionesAmostrar
                listaObservaciones.Add(observacion)
                observacion = New DatosListados
                observacion.Texto1 = Cadenas.Obtener(34501) & datosEnvio
                listaObservaciones.Add(observacion)
            Else
                If ListaDatosTotal.Count > 0 AndAlso ListaDatosTotal(0).Numerico11 <> 0 Then
                    Dim observacion As New DatosListados
                    observacion.Texto1 = IIf(esPresupuesto, Cadenas.Obtener(34206), Cadenas.Obtener(8246)) & Cadenas.Obtener(34528)
                    listaObservaciones.Add(observacion)
                End If
            End If
        End If

        ' The fingerprint and QR block applies only to sales with VerifactuActivado enabled.
        If Not esPresupuesto Then
            If VerifactuActivado Then
                Dim huellaVerifactu As String = ""
                Dim textoQR As String = ""
                If VerifactuActivado Then
                    Dim DTVerifactu As System.Data.DataTableReader = ConexionBD.ConsultaBD_DataTableReader(Cadenas.Obtener(35311) & NumeroVentaImprimir)
                    If DTVerifactu.Read Then
                        huellaVerifactu = IIf(IsDBNull(DTVerifactu(Cadenas.Obtener(15034))), "", DTVerifactu(Cadenas.Obtener(15034)))
                        textoQR = IIf(IsDBNull(DTVerifactu(Cadenas.Obtener(34684))), "", DTVerifactu(Cadenas.Obtener(34684)))
                    End If
                    DTVerifactu.Close()

                    ' Online mode puts the same fixed text into Texto32 of every item.
                    If FuncionesComunes.VeriFactuModoOnline(ConexionBD) Then
                        For Each item As DatosListados In ListaDatosTotal
                            item.Texto32 = Cadenas.Obtener(322104)
                        Next
                    End If

                    ' Starts at 30 and is replaced by the generated image height.
                    Dim altoQR As Single = 30
                    Dim datosQR As String = textoQR
                    ' With no stored QR text, no image is made and Texto33 stays unset.
                    If datosQR.Length > 0 Then
                        ' White background and black modules, converted to ARGB integers and back
                        ' for the encoder.
                        Dim colorFondo As Integer = Color.FromArgb(255, 255, 255, 255).ToArgb()
                        Dim colorTexto As Integer = Color.FromArgb(255, 0, 0, 0).ToArgb()
                        Dim codificadorQR As New QRCodeEncoder
                        codificadorQR.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                        codificadorQR.QRCodeScale = Int32.Parse(3)
                        codificadorQR.QRCodeVersion = 0
                        codificadorQR.QRCodeBackgroundColor = Color.FromArgb(colorFondo)
                        codificadorQR.QRCodeForegroundColor = Color.FromArgb(colorTexto)
                        ' Any failure while encoding or saving is reported. Texto33 then stays
                        ' unset and the report shows no QR image.
                        Try
                            Dim imagenQR As Image = codificadorQR.Encode(datosQR, System.Text.Encoding.UTF8)
                            altoQR = imagenQR.Height
                            ' Saved to one fixed file under the startup folder, so each call
                            ' overwrites the previous image. Texto33 points every item at that
                            ' path.
                            imagenQR.Save(Application.StartupPath & Cadenas.Obtener(322161), System.Drawing.Imaging.ImageFormat.Png)
                            imagenQR.Dispose()
                            For Each item As DatosListados In ListaDatosTotal
                                item.Texto33 = Application.StartupPath & Cadenas.Obtener(322161)
                            Next
                        Catch ex As Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End If

        ' Translated labels are applied last. They overwrite the earlier Texto31 and Texto45
        ' values on every item.
        For Each item As DatosListados In ListaDatosTotal
            item.Texto48 = traducirTexto(ConexionBD, Cadenas.Obtener(34744))
            item.Texto51 = traducirTexto(ConexionBD, Cadenas.Obtener(34757))
            item.Texto29 = traducirTexto(ConexionBD, Cadenas.Obtener(28998))
            item.Texto31 = traducirTexto(ConexionBD, Cadenas.Obtener(34780))
            item.Texto52 = traducirTexto(ConexionBD, Cadenas.Obtener(34795))
            item.Texto53 = traducirTexto(ConexionBD, Cadenas.Obtener(34806))
            item.Texto45 = traducirTexto(ConexionBD, Cadenas.Obtener(8800))
            item.Texto44 = traducirTexto(ConexionBD, Cadenas.Obtener(34817))
            item.Texto47 = traducirTexto(ConexionBD, Cadenas.Obtener(28937))
            item.Texto46 = traducirTexto(ConexionBD, Cadenas.Obtener(34840))
            item.Texto37 = traducirTexto(ConexionBD, Cadenas.Obtener(28880))
            item.Texto38 = traducirTexto(ConexionBD, Cadenas.Obtener(28897))
            item.Texto39 = traducirTexto(ConexionBD, Cadenas.Obtener(28918))
            item.Texto40 = traducirTexto(ConexionBD, Cadenas.Obtener(34867))
            item.Texto43 = traducirTexto(ConexionBD, Cadenas.Obtener(34874))
            item.Texto41 = traducirTexto(ConexionBD, Cadenas.Obtener(34885))
            item.Texto42 = traducirTexto(ConexionBD, Cadenas.Obtener(34906))
            item.Texto50 = traducirTexto(ConexionBD, Cadenas.Obtener(34927))
        Next

        ' The lists are handed over as they are, so the report sees the same item objects built
        ' above.
        listaResultado = ListaDatosTotal
        listaSubInforme = ListaDatosTotal2

        ' Only ever sets the flag to True. This method leaves any earlier True value in place when
        ' no percentage is found.
        If porcentajeIRPF <> 0 Then
            TieneIRPF = True
        End If

    End Sub

End Class

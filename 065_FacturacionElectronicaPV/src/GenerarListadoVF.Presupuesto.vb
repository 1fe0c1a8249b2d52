' Builds the data for a printed sale or budget report and stores it in the shared lists
' listaResultado and listaSubInforme. It reads header rows from FacturasVB into DatosListados
' records while accumulating totals. A second query on the sale or budget table, joined to
' Clientes, then fills every record with totals, currency-equivalence texts, company data and the
' customer summary. It then builds a VAT breakdown sub-report grouped by rate, adds
' payment-history entries to listaObservaciones and, when VeriFactu is active, saves a QR image.
' Shared fields set before the call, such as esPresupuesto, NumeroVentaImprimir and
' NumeroDecimales, choose the tables, columns and rounding, and the steps must run in this order
' because later ones reuse the totals and records built earlier.
Imports FacturacionElectronicaPV.ModuloComun
Imports FacturacionElectronicaPV.ModuloInformes
Imports FirmaXadesNet.Crypto
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text

Partial Public Class GenerarListadoVF

    Public Sub CrearListadoPresupuesto()

        ' Texto1 takes this value and falls back to a fixed company name when it is empty.
        Dim strNumeroFactura As String = FacturaOrigen
        Dim FacturaSimplificada = False
        Dim FacturaCompleta = False
        Dim listaDatos As New List(Of DatosListados)
        Dim CodigoMoneda As String = ""
        Dim TotalAbonoAtrasado As Double = 0
        Dim TotalEntregado As Double = 0
        Dim totalsinIva As Double = 0
        Dim TotalDescuento As Double = 0
        Dim TasaConversionTotalEntregado = Date.Now
        Dim CodigoDivisaAbonoAtrasado = ""
        Dim strCodigoCliente = ""
        Dim InstagramPublico = False
        ' Budget mode keeps App_Facturas as the second table and enables the alternative column
        ' set; any other mode reads AppVentas and adds the invoice-only columns.
        Dim Origen = "App_Facturas"
        Dim strTabla = "FacturasVB"

        If esPresupuesto = False Then
            Origen = "AppVentas"
            strTabla = "FacturasVB"
        End If

        If esPresupuesto Then
            ' Only consulted in budget mode, where a True result makes the equivalence block read
            ' the columns ending in 24 instead of the regular ones.
            InstagramPublico = UsarDatosEnvio()
        End If

        Dim Titulo As String = "Factura"
        ' UCase makes the match case-insensitive, so "web" or "Web" also gives the web title.
        If UCase(CodigoTicketBai) = "WEB" Then
            Titulo = "Factura Web"
        End If

        ' At -1, every query in this method filters by sale number (Numero, Venta) instead of by
        ' Id.
        Dim VentaId As Long = -1

        ' Stored in the shared field because it changes three later steps: the Numerico6 total,
        ' the discount subtraction after the second query, and which sums the VAT breakdown query
        ' uses.
        DescuentoIncluido = ObtenerDescuentoIncluido(Origen, NumeroVentaImprimir)

        Dim sql As String = "select " & strTabla & ".RegistroMercantil, " & strTabla & ".FacturaCorrectoraSimplificada, " &
            strTabla & ".Totalsindescuento, " & strTabla & ".TotalAbonoAtrasado, " &
            strTabla & ".TotalDescuento, " & strTabla & ".TotalEntregado, " &
            strTabla & ".ImporteDescuento, " & strTabla & ".Numero"

        ' Contact columns are selected only for invoices, so the phone and fax block below must
        ' stay behind the same esPresupuesto check or it would ask for columns that are not in the
        ' result.
        If esPresupuesto = False Then
            sql = sql & ", " & strTabla & ".Telefono, " & strTabla & ".Fax, " &
                strTabla & ".Movil, " & strTabla & ".Email"
        End If

        If VentaId > 0 Then
            sql = sql & " from " & strTabla & " where " & strTabla & ".Id=" & VentaId
        Else
            sql = sql & " from " & strTabla & " where " & strTabla & ".Numero=" & NumeroVentaImprimir
        End If

        ' Each row returned becomes one DatosListados record, and the running totals below add up
        ' over all of them.
        Dim dtCopia = BD.ConsultaBD_DataTableReader(sql)

        While dtCopia.Read
            Dim RegistroListados As New DatosListados
            RegistroListados.Numerico1 = NumeroVentaImprimir

            RegistroListados.Texto18 = dtCopia.Item("RegistroMercantil")
            RegistroListados.Texto19 = dtCopia("FacturaCorrectoraSimplificada")

            ' Both flags are set from the same test: any row whose FacturaCorrectoraSimplificada
            ' contains an X turns them on, and once on they stay on.
            If FacturaSimplificada = False Then
                If dtCopia("FacturaCorrectoraSimplificada").ToString.Contains("X") Then
                    FacturaSimplificada = True
                End If
            End If
            If FacturaCompleta = False Then
                If dtCopia.Item("FacturaCorrectoraSimplificada").ToString.Contains("X") Then
                    FacturaCompleta = True
                End If
            End If

            RegistroListados.Numerico2 = dtCopia.Item("Totalsindescuento")

            RegistroListados.Numerico3 = dtCopia.Item("TotalAbonoAtrasado")

            RegistroListados.Numerico4 = dtCopia.Item("TotalDescuento")

            RegistroListados.Numerico5 = dtCopia.Item("TotalEntregado")

            RegistroListados.Numerico6 = dtCopia.Item("TotalEntregado")

            ' Without an included discount, the discount is added back, for example TotalEntregado
            ' 100 and ImporteDescuento 10 give Numerico6 = 110; with the discount included
            ' Numerico6 stays at 100.
            If DescuentoIncluido = False Then
                RegistroListados.Numerico6 = dtCopia.Item("TotalEntregado") + dtCopia.Item("ImporteDescuento")
            End If

            RegistroListados.Texto30 = ""

            If esPresupuesto = False Then
                ' Phone takes priority: with phone 123 and fax 456 the text is "Telefono:123 -
                ' 456"; with only the fax it is "Fax: 456". The inner phone check in the fax
                ' branch can never pass, because that branch runs only when the phone is null.
                If Not IsDBNull(dtCopia.Item("Telefono")) Then

                    RegistroListados.Texto30 = "Telefono:" & dtCopia.Item("Telefono")

                    If Not IsDBNull(dtCopia.Item("Fax")) Then
                        RegistroListados.Texto30 = RegistroListados.Texto30 & " - " & dtCopia.Item("Fax")
                    End If
                ElseIf Not IsDBNull(dtCopia.Item("Fax")) Then
                    RegistroListados.Texto30 = "Fax: " & dtCopia.Item("Fax")
                    If Not IsDBNull(dtCopia.Item("Telefono")) Then
                        RegistroListados.Texto30 = RegistroListados.Texto30 & " - " & dtCopia.Item("Telefono")
                    End If
                End If

            End If

            ' Totals over all rows: a row with TotalEntregado 100 and TotalDescuento 5 adds 100 to
            ' TotalEntregado, 105 to totalsinIva and 5 to TotalDescuento.
            TotalEntregado = TotalEntregado + dtCopia.Item("TotalEntregado")
            totalsinIva = totalsinIva + (dtCopia.Item("TotalEntregado") + dtCopia.Item("TotalDescuento"))
            TotalDescuento = TotalDescuento + dtCopia.Item("TotalDescuento")

            listaDatos.Add(RegistroListados)
        End While

        dtCopia.Close()

        ' The default logo is logo.jpg in the startup folder. It is replaced by
        ' ConstanteArchivoLogo only when that file exists there.
        Dim ArchivoLogo = Application.StartupPath & "\logo.jpg"

        'añadido
        If IsDBNull(ConstanteArchivoLogo) = True Or ConstanteArchivoLogo.Length > 0 Then
            If System.IO.File.Exists(Application.StartupPath & "\" & ConstanteArchivoLogo) Then
                ArchivoLogo = Application.StartupPath & "\" & ConstanteArchivoLogo
            End If
        End If

        ' The left join keeps the sale even without a matching customer, and NombreCliente is then
        ' DBNull. DivisaPresupuesto is selected only in budget mode, and Fecha2 and
        ' FacturaEnEnvioID only outside it. Any later read of these columns must use the same
        ' condition.
        sql = "SELECT " & Origen & ".Fecha1, " & Origen & ".ImporteDescuento, " & Origen & ".totalsindescuento, " &
            Origen & ".TasaConversionTotalEntregado, " & Origen & ".NumeroFacturaSustituir, " & Origen & ".Cliente, " &
            Origen & ".Valor, " & Origen & ".ImporteIRPF, " &
            IIf(esPresupuesto, Origen & ".DivisaPresupuesto, ", "") &
            IIf(Not esPresupuesto, Origen & ".Fecha2, ", "") &
            IIf(Not esPresupuesto, Origen & ".FacturaEnEnvioID, ", "") &
            "isnull(" & Origen & ".ImporteRetencion,0) as ImporteRetencion, " &
            "Clientes.Nombre as NombreCliente, " &
            "TasaEquivalencia, " &
            "ImporteAbonadoCliente, " &
            "ImporteEquivalencia, " &
            "Descuento, " &
            "PresentacionEntre, " &
            "TotalEntregado, " &
            "ImporteAbonado, " &
            "ImporteEquivalenciaIVA, " &
            "PresentacionPorEs, " &
            "Descuento24, " &
            "MenoDescuento24, " &
            "MenometrosDescuento24, " &
            "IVA24, " &
            "TotalEntregado24, " &
            "ImporteAbonado24, " &
            "Clientes.Direccion1, " &
            "Clientes.Localidad1" &
            " from " & Origen & " left join Clientes on Clientes.Id = " & Origen & ".Cliente" &
            " where " & Origen & ".Numero=" & NumeroVentaImprimir

        dtCopia = BD.ConsultaBD_DataTableReader(sql)

        ' Only the first row is used. If there is none, the records keep only the fields from the
        ' first query.
        If dtCopia.Read Then

            If Not IsDBNull(dtCopia.Item("ImporteIRPF")) Then
                If dtCopia.Item("ImporteIRPF") <> 0 Then
                    CodigoMoneda = "IRPF"
                    TotalAbonoAtrasado = dtCopia.Item("ImporteIRPF")
                End If
            End If

            ' Checked after IRPF, so when both amounts are non-zero the retention label and amount
            ' win.
            If Not IsDBNull(dtCopia.Item("ImporteRetencion")) Then
                If dtCopia.Item("ImporteRetencion") <> 0 Then
                    CodigoMoneda = "Retención"
                    TotalAbonoAtrasado = dtCopia.Item("ImporteRetencion")
                End If
            End If

            ' For example, with an accumulated TotalEntregado of 100 and ImporteDescuento of 10,
            ' TotalEntregado becomes 90, rounded to NumeroDecimales places with midpoints away
            ' from zero, and the same 10 is subtracted from totalsinIva.
            If DescuentoIncluido Then
                totalsinIva = totalsinIva - dtCopia.Item("ImporteDescuento")
                TotalEntregado = Math.Round(TotalEntregado - dtCopia.Item("ImporteDescuento"), NumeroDecimales, MidpointRounding.AwayFromZero)
            End If

            'datos añadidos a la tabla personalizada
            For Each RegistroListados As DatosListados In listaDatos
                ' The same header values are copied onto every record from the first query, so the
                ' report can read them from any row.
                RegistroListados.Texto31 = IIf(DescuentoIncluido, "S", "N")
                RegistroListados.Numerico30 = NumeroDecimales
                RegistroListados.Numerico7 = totalsinIva
                RegistroListados.Numerico8 = TotalDescuento
                RegistroListados.Numerico9 = TotalEntregado
                RegistroListados.Numerico10 = dtCopia.Item("ImporteDescuento")
                RegistroListados.Numerico11 = dtCopia.Item("totalsindescuento")
                RegistroListados.Texto21 = CodigoMoneda
                RegistroListados.Numerico20 = TotalAbonoAtrasado
                RegistroListados.Fecha1 = dtCopia.Item("Fecha1")
                RegistroListados.Texto20 = ArchivoImagenFirma

                ' A positive conversion rate fills Texto8 to Texto15 and Texto45 with equivalence
                ' texts. Otherwise Texto8 gets a fixed label and Texto9 to Texto15 are blanked.
                If dtCopia.Item("TasaConversionTotalEntregado") > 0 Then

                    Dim Equivalencia = ""
                    Dim EquivalenciaIva As String = ""
                    Dim CambioEquivalencia As String = ""
                    Dim Divisa As String = ""
                    Dim ImporteAbonado As String = ""
                    Dim EnMonedaAbono As String = ""
                    Dim MagnitudPor As String = ""
                    Dim PresentacionEntrePor As String = ""
                    Dim PresentacionPorEs As String = ""
                    Dim Avisado As Boolean = False
                    ' When pmnRevisionVenta is set, the values come from a custom-copy row for
                    ' this sale. Avisado records whether that row was found, and if not, the texts
                    ' come from the sale row instead.
                    Dim EsCopiaPersonalizada = pmnRevisionVenta

                    If EsCopiaPersonalizada Then

                        Dim sentencia = "select * from clientescopiapersonalizada where copia=" & NumeroVentaImprimir & "  and divisa='LRS'"

                        Dim dtCopiaPersonalizada = BD.ConsultaBD_DataTableReader(sentencia)

                        If dtCopiaPersonalizada.Read Then

                            ' Each DBNull column becomes an empty string, so the report fields are
                            ' never null when a custom copy exists.
                            Equivalencia = If(IsDBNull(dtCopiaPersonalizada.Item("TasaEquivalencia")), "", dtCopiaPersonalizada.Item("TasaEquivalencia"))
                            EquivalenciaIva = If(IsDBNull(dtCopiaPersonalizada.Item("TasaEquivalenciaIva")), "", dtCopiaPersonalizada.Item("TasaEquivalenciaIva"))
                            CambioEquivalencia = If(IsDBNull(dtCopiaPersonalizada.Item("TotalEquivalencia")), "", dtCopiaPersonalizada.Item("TotalEquivalencia"))
                            Divisa = If(IsDBNull(dtCopiaPersonalizada.Item("Divisa")), "", dtCopiaPersonalizada.Item("Divisa"))
                            ImporteAbonado = If(IsDBNull(dtCopiaPersonalizada.Item("ImporteAbonadoCliente")), "", dtCopiaPersonalizada.Item("ImporteAbonadoCliente"))
                            EnMonedaAbono = If(IsDBNull(dtCopiaPersonalizada.Item("ImporteEquivalencia")), "", dtCopiaPersonalizada.Item("ImporteEquivalencia"))
                            MagnitudPor = If(IsDBNull(dtCopiaPersonalizada.Item("MagnitudPor")), "", dtCopiaPersonalizada.Item("MagnitudPor"))
                            PresentacionEntrePor = If(IsDBNull(dtCopiaPersonalizada.Item("PresentacionEntre")), "", dtCopiaPersonalizada.Item("PresentacionEntre"))
                            PresentacionPorEs = If(IsDBNull(dtCopiaPersonalizada.Item("PresentacionPorEs")), "", dtCopiaPersonalizada.Item("PresentacionPorEs"))
                            Avisado = True
                        End If
                        dtCopiaPersonalizada.Close()

                    End If

                    If Avisado Then
                        RegistroListados.Texto8 = Equivalencia
                        RegistroListados.Texto9 = ImporteAbonado
                        RegistroListados.Texto10 = EquivalenciaIva
                        RegistroListados.Texto11 = EnMonedaAbono
                        RegistroListados.Texto12 = PresentacionEntrePor
                        RegistroListados.Texto13 = MagnitudPor
                        RegistroListados.Texto14 = CambioEquivalencia
                        RegistroListados.Texto15 = Divisa
                        RegistroListados.Texto45 = PresentacionPorEs
                    Else
                        RegistroListados.Texto8 = If(IsDBNull(dtCopia.Item("TasaEquivalencia")), "", dtCopia.Item("TasaEquivalencia"))
                        RegistroListados.Texto9 = If(IsDBNull(dtCopia.Item("ImporteAbonadoCliente")), "", dtCopia.Item("ImporteAbonadoCliente"))
                        RegistroListados.Texto11 = If(IsDBNull(dtCopia.Item("ImporteEquivalencia")), "", dtCopia.Item("ImporteEquivalencia"))

                        ' The alternative column set fills Texto10 and Texto12 to Texto15 only for
                        ' budgets when UsarDatosEnvio returned True. Texto8, Texto9 and Texto11
                        ' come from the same columns in both cases.
                        If esPresupuesto And InstagramPublico Then
                            RegistroListados.Texto10 = If(IsDBNull(dtCopia.Item("Descuento24")), "", dtCopia.Item("Descuento24"))
                            RegistroListados.Texto12 = If(IsDBNull(dtCopia.Item("MenometrosDescuento24")), "", dtCopia.Item("MenometrosDescuento24"))
                            RegistroListados.Texto13 = If(IsDBNull(dtCopia.Item("IVA24")), "", dtCopia.Item("IVA24"))
                            RegistroListados.Texto14 = If(IsDBNull(dtCopia.Item("TotalEntregado24")), "", dtCopia.Item("TotalEntregado24"))
                            RegistroListados.Texto15 = If(IsDBNull(dtCopia.Item("ImporteAbonado24")), "", dtCopia.Item("ImporteAbonado24"))
                        Else
                            RegistroListados.Texto10 = If(IsDBNull(dtCopia.Item("Descuento")), "", dtCopia.Item("Descuento"))
                            RegistroListados.Texto12 = If(IsDBNull(dtCopia.Item("PresentacionEntre")), "", dtCopia.Item("PresentacionEntre"))
                            RegistroListados.Texto13 = If(IsDBNull(dtCopia.Item("TotalEntregado")), "", dtCopia.Item("TotalEntregado"))
                            RegistroListados.Texto14 = If(IsDBNull(dtCopia("ImporteAbonado")), "", dtCopia("ImporteAbonado"))
                            RegistroListados.Texto15 = If(IsDBNull(dtCopia("ImporteEquivalenciaIVA")), "", dtCopia("ImporteEquivalenciaIVA"))
                        End If

                        RegistroListados.Texto45 = If(IsDBNull(dtCopia("PresentacionPorEs")), "", dtCopia("PresentacionPorEs"))
                    End If
                Else
                    RegistroListados.Texto8 = "Curso Escolar 2023- 2024"
                    RegistroListados.Texto9 = ""
                    RegistroListados.Texto10 = ""
                    RegistroListados.Texto11 = ""
                    RegistroListados.Texto12 = ""
                    RegistroListados.Texto13 = ""
                    RegistroListados.Texto14 = ""
                    RegistroListados.Texto15 = ""
                End If

                RegistroListados.Texto16 = If(esPresupuesto, "Referencia Presupuesto: ", "Factura")

                ' Each company field falls back to a fixed default text when the shared value is
                ' empty.
                RegistroListados.Texto1 = If(strNumeroFactura.Length = 0, "Empresa Ejemplo", strNumeroFactura)
                RegistroListados.Texto2 = If(EmailEmpresa.Length = 0, "facturas@empresa-ejemplo.example", EmailEmpresa)
                RegistroListados.Texto7 = If(CifEmpresa.Length = 0, "00000000T", CifEmpresa)
                RegistroListados.Texto3 = If(DireccionEmpresa.Length = 0, "Calle Ejemplo, 1 00000 Ciudad", DireccionEmpresa)
                RegistroListados.Texto6 = If(TelefonoTienda.Length = 0, "Tienda:900000000", TelefonoTienda)
                RegistroListados.Texto4 = If(DatoAdicionalEmpresa.Length = 0, "", DatoAdicionalEmpresa)
                RegistroListados.Texto5 = If(DireccionTienda.Length = 0, "Avenida Ejemplo s/n 00000 Ciudad", DireccionTienda)
                RegistroListados.Texto25 = If(CodigoTicketBai.Length = 0, "", CodigoTicketBai)
                RegistroListados.Texto26 = If(TextoAdicional1.Length = 0, "", TextoAdicional1)
                RegistroListados.Texto27 = If(TextoAdicional2.Length = 0, "", TextoAdicional2)

                RegistroListados.Texto34 = PiePagina

                RegistroListados.Texto35 = ArchivoLogo

                RegistroListados.Texto36 = Titulo

                ' With MostrarAnioFactura, a sale dated in a year Y starts Texto17 with "Y -".
                ' Budgets keep only that prefix.
                RegistroListados.Texto17 = IIf(MostrarAnioFactura, Year(dtCopia.Item("Fecha1")) & " -", "")

                If esPresupuesto = False Then
                    RegistroListados.Texto17 = RegistroListados.Texto17 & NumeroFacturaTexto

                    If RegistroListados.Texto17.Length > 0 Then

                        RegistroListados.Texto17 = RegistroListados.Texto17 & " -"

                        ' Str adds a leading sign space, so for sale 1234 Str gives " 1234"
                        ' (length 5). The loop then runs for x = 0 To 3 and appends 4 spaces after
                        ' the " -".
                        For x = 0 To 8 - Str(NumeroVentaImprimir).Length
                            RegistroListados.Texto17 = RegistroListados.Texto17 & " "
                        Next

                    End If

                End If

                RegistroListados.Texto22 = DivisaListado
                RegistroListados.Texto28 = PresentacionDivisa
                RegistroListados.Numerico29 = MagnitudDivisa
                RegistroListados.Numerico28 = ImporteDivisa

                If Not IsDBNull(dtCopia.Item("NumeroFacturaSustituir")) Then

                    ' A value of -1 marks the invoice as rectified. This label is turned into an
                    ' observation later only when no payment change was found.
                    If dtCopia.Item("NumeroFacturaSustituir") = -1 Then
                        CodigoDivisaAbonoAtrasado = "Rectificada"
                    End If

                End If

                If esPresupuesto = False Then
                    ' Builds the observation text "Cliente <id>, <name>, <Valor> <date>", leaving
                    ' out any null part, with Fecha2 used first and Fecha1 when Fecha2 is null. It
                    ' is only read when the invoice is marked rectified.
                    strCodigoCliente = "Cliente " & IIf(IsDBNull(dtCopia.Item("Cliente")), "", dtCopia.Item("Cliente"))
                    strCodigoCliente = strCodigoCliente & IIf(IsDBNull(dtCopia.Item("NombreCliente")), "", ", " & dtCopia.Item("NombreCliente"))
                    strCodigoCliente = strCodigoCliente & IIf(IsDBNull(dtCopia.Item("Valor")), "", ", " & dtCopia.Item("Valor"))
                    strCodigoCliente = strCodigoCliente & " "
                    strCodigoCliente = strCodigoCliente & IIf(IsDBNull(dtCopia.Item("Fecha2")), dtCopia.Item("Fecha1"), dtCopia.Item("Fecha2"))
                End If

                ' AndAlso stops the DivisaPresupuesto lookup outside budget mode, where that
                ' column was not selected.
                If esPresupuesto AndAlso Not IsDBNull(dtCopia.Item("DivisaPresupuesto")) Then
                    RegistroListados.Texto22 = RegistroListados.Texto22 & " - " & dtCopia.Item("DivisaPresupuesto")
                End If

                If TextoAgrupar.Length > 0 Then
                    RegistroListados.Memo1 = TextoAgrupar
                End If

                ' FacturaEnEnvioID exists in the result only outside budget mode, so AndAlso keeps
                ' the column lookup behind the mode check.
                If Not esPresupuesto AndAlso Not IsDBNull(dtCopia.Item("FacturaEnEnvioID")) Then
                    RegistroListados.Texto56 = "Envío: " & dtCopia.Item("FacturaEnEnvioID")
                End If

            Next

        End If

        Dim listaSub As New List(Of DatosListados)

        If VentaId > 0 Then
            If Not DescuentoIncluido Then
                ' The VAT breakdown adds up the lines of each rate. With an included discount,
                ' each line's discount is taken off the base and the total. For example, two 21%
                ' lines with bases 100 and 50 and no discount give one row with base 150.
                sql = "select PorcentajeIva, Sum(BaseImponible) as BaseImponible, Sum(ImporteIva) as ImporteIva, Sum(TotalLinea) as TotalLinea from " & strTabla & "Ln where VentaId=" & VentaId
            Else
                sql = "select PorcentajeIva, Sum(BaseImponible - ImporteDescuento) as BaseImponible, Sum(ImporteIva) as ImporteIva, Sum(TotalLinea - ImporteDescuento) as TotalLinea from " & strTabla & "Ln where VentaId=" & VentaId
            End If
        Else
            If Not DescuentoIncluido Then
                sql = "select PorcentajeIva, Sum(BaseImponible) as BaseImponible, Sum(ImporteIva) as ImporteIva, Sum(TotalLinea) as TotalLinea from " & strTabla & "Ln where Venta=" & NumeroVentaImprimir
            Else
                sql = "select PorcentajeIva, Sum(BaseImponible - ImporteDescuento) as BaseImponible, Sum(ImporteIva) as ImporteIva, Sum(TotalLinea - ImporteDescuento) as TotalLinea from " & strTabla & "Ln where Venta=" & NumeroVentaImprimir
            End If
        End If

        sql = sql & " group by PorcentajeIva order by PorcentajeIva"

        dtCopia = BD.ConsultaBD_DataTableReader(sql)

        While dtCopia.Read

            ' Lines at a 0% rate are added up but left out of the sub-report.
            If dtCopia.Item("PorcentajeIva") <> 0 Then
                Dim RegistroListadoSub As New DatosListados

                RegistroListadoSub.Numerico1 = dtCopia.Item("PorcentajeIva")
                RegistroListadoSub.Numerico2 = dtCopia.Item("BaseImponible")
                RegistroListadoSub.Numerico3 = dtCopia.Item("ImporteIva")
                RegistroListadoSub.Numerico4 = dtCopia.Item("TotalLinea")
                RegistroListadoSub.Texto34 = PiePagina
                RegistroListadoSub.Numerico30 = NumeroDecimales

                listaSub.Add(RegistroListadoSub)
            End If

        End While

        ' Called before any entry is added to listaObservaciones in this method.
        IniciarListaObservaciones()

        Dim TieneCambio = False

        If esPresupuesto = False Then

            ' Taken from the first row of the first query, or 0 when it returned none.
            Dim ProductosMostar = If(listaDatos.Count > 0, listaDatos(0).Numerico11, 0.0)
            ' ProductosMostar holds the totalsindescuento copied onto the records by the second
            ' query's loop, or 0.0 when the first query returned no rows.
            Dim Existe = False

            sql = "SELECT * FROM PresupuestosLn where Venta=" & NumeroVentaImprimir
            dtCopia = BD.ConsultaBD_DataTableReader(sql)
            ' Only the first PresupuestosLn row for the sale is checked. A sustituido value of 0
            ' allows the payment listing, and any other value only marks a change, which blocks
            ' the "no payments" and rectified observations.
            If dtCopia.Read Then
                If dtCopia.Item("sustituido") = 0 Then
                    Existe = True
                Else
                    TieneCambio = True
                End If
            End If

            If Existe Then

                Dim FiltroPresupuesto = True
                ' The Boolean is joined into the SQL as the text True or False, so
                ' Pagos.Presupuesto is compared with that string.
                If Origen = "AppVentas" Then
                    FiltroPresupuesto = False
                Else
                    FiltroPresupuesto = True
                End If

                sql = "select Fecha1, Precio, Descripcion from Pagos where Venta=" & NumeroVentaImprimir & " and Presupuesto='" & FiltroPresupuesto & "'"
                sql = sql & " order by Fecha1"

                dtCopia = BD.ConsultaBD_DataTableReader(sql)

                Dim dtSentencia As DataTable
                dtSentencia = BD.ConsultaBD_DataTable(sql)

                If dtSentencia.Rows.Count > 0 Then
                    TieneCambio = True

                    ' Each payment lowers the running balance. For example, a total of 200 with
                    ' payments of 50 and then 30 gives lines showing Valor 150 and then 120,
                    ' rounded to NumeroDecimales places.
                    For Each row As DataRow In dtSentencia.Rows
                        ProductosMostar = Math.Round(ProductosMostar - row("Precio"), NumeroDecimales, MidpointRounding.AwayFromZero)

                        Dim RegistroListadoSub As New DatosListados

                        RegistroListadoSub.Texto1 = row("Fecha1") & " : " & row("Precio") & " " & row("Descripcion") & "  Valor : " & ProductosMostar

                        listaObservaciones.Add(RegistroListadoSub)
                    Next
                End If

                ' Replaces the heading that Texto16 got earlier on every record.
                If MuestraPagos Then
                    For Each row As DatosListados In listaDatos
                        row.Texto16 = "Historial de pagos."
                    Next
                End If

            End If

        End If

        ' Runs only when no payment or replacement was found. A rectified invoice gets two
        ' observations, one with the label and one with the customer summary. Otherwise, a "no
        ' payments" line is added only when the first record has a non-zero total.
        If TieneCambio = False Then
            If CodigoDivisaAbonoAtrasado.Length > 0 Then
                Dim RegistroObservacion As New DatosListados
                RegistroObservacion.Texto1 = "Factura: " & CodigoDivisaAbonoAtrasado
                listaObservaciones.Add(RegistroObservacion)

                RegistroObservacion = New DatosListados
                RegistroObservacion.Texto1 = "Datos: " & strCodigoCliente
                listaObservaciones.Add(RegistroObservacion)
            Else
                If listaDatos.Count > 0 AndAlso listaDatos(0).Numerico11 <> 0 Then
                    Dim RegistroObservacion As New DatosListados
                    RegistroObservacion.Texto1 = IIf(esPresupuesto, "Referencia Presupuesto: ", "Factura") & " sin pagos registrados"
                    listaObservaciones.Add(RegistroObservacion)
                End If
            End If
        End If

        If esPresupuesto = False Then
            If VerifactuActivado Then

                Dim CadenaAFirmar = ""
                Dim huella = ""

                If VerifactuActivado Then

                    ' The stored Huella of the invoice is the QR content. When it is null or
                    ' missing, no QR is made and Texto33 stays unset.
                    Dim sentencia = "select Huella from facturaslbc where numero=" & NumeroVentaImprimir

                    dtCopia = BD.ConsultaBD_DataTableReader(sentencia)

                    If dtCopia.Read Then
                        huella = If(IsDBNull(dtCopia.Item("Huella")), "", dtCopia.Item("Huella"))
                    End If
                    dtCopia.Close()

                    ' In online mode every record is marked so the report can show the VeriFactu
                    ' label.
                    If FuncionesComunes.VeriFactuModoOnline(BD) Then
                        For Each row As DatosListados In listaDatos
                            row.Texto32 = "VERI*FACTU"
                        Next
                    End If

                    Dim AlturaQR As Single = 30
                    Dim strTextoQR = huella

                    If strTextoQR.Length > 0 Then

                        Dim BackColor As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 255, 255)
                        Dim BackColor2 As Integer = BackColor.ToArgb

                        Dim ForeColor As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 0, 0, 0)
                        Dim ForeColor2 As Integer = ForeColor.ToArgb

                        Dim Qr As New ThoughtWorks.QRCode.Codec.QRCodeEncoder
                        Dim QrImagen As System.Drawing.Bitmap

                        ' The QR is encoded in byte mode at scale 3, black on white, from the
                        ' UTF-8 bytes of the Huella.
                        Qr.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
                        Qr.QRCodeScale = Integer.Parse(3)
                        Qr.QRCodeVersion = 0
                        Qr.QRCodeBackgroundColor = System.Drawing.Color.FromArgb(BackColor2)
                        Qr.QRCodeForegroundColor = System.Drawing.Color.FromArgb(ForeColor2)

                        Try
                            QrImagen = Qr.Encode(strTextoQR, System.Text.Encoding.UTF8)

                            AlturaQR = QrImagen.Height

                            ' The image is always written to the same qr.png in the startup folder
                            ' and overwrites the previous one, and every record points to that
                            ' path.
                            QrImagen.Save(Application.StartupPath & "\qr.png",
                            System.Drawing.Imaging.ImageFormat.Png)
                            QrImagen.Dispose()

                            For Each row As DatosListados In listaDatos
                                row.Texto33 = Application.StartupPath & "\qr.png"
                            Next

                        Catch ex As Exception
                            ' An encoding or save failure is shown to the user and the report is
                            ' still built, just without Texto33.
                            MessageBox.Show(ex.Message)
                        End Try

                    End If

                End If
            End If
        End If

        ' Runs after all other fields are set, so these translated labels replace the values that
        ' Texto31 and Texto45 got earlier.
        For Each row As DatosListados In listaDatos
            row.Texto48 = traducirTexto(BD, "Titular de la venta")
            row.Texto51 = traducirTexto(BD, "Dirección de la venta")
            row.Texto29 = traducirTexto(BD, "Mail")
            row.Texto31 = traducirTexto(BD, "Teléfono")
            row.Texto52 = traducirTexto(BD, "Tienda")
            row.Texto53 = traducirTexto(BD, "Fecha")
            row.Texto45 = traducirTexto(BD, "Factura")
            row.Texto44 = traducirTexto(BD, "CIF")
            row.Texto47 = traducirTexto(BD, "S.A.")
            row.Texto46 = traducirTexto(BD, "Calle Ejemplo, 1 00000 Ciudad (España)")
            row.Texto37 = traducirTexto(BD, "Empresa Ejemplo")
            row.Texto38 = traducirTexto(BD, "creado por alumnos de la UNED que estudian")
            row.Texto39 = traducirTexto(BD, "por los estudios promovidos")
            row.Texto40 = traducirTexto(BD, "Siguenos en:")
            row.Texto43 = traducirTexto(BD, "www.empresa-ejemplo.example")
            row.Texto41 = traducirTexto(BD, "https://www.instagram.com/empresaejemplo")
            row.Texto42 = traducirTexto(BD, "https://www.youtube.com/")
            row.Texto50 = traducirTexto(BD, "https://www.facebook.com/EmpresaEjemplo/")
        Next

        ' The report reads the main records and the VAT breakdown from these shared fields, and
        ' listaObservaciones was filled in place above.
        listaResultado = listaDatos
        listaSubInforme = listaSub

        ' TotalAbonoAtrasado is non-zero only when the second query found an IRPF or retention
        ' amount, so this flag follows that amount.
        If TotalAbonoAtrasado <> 0 Then
            TieneIRPF = True
        End If

    End Sub

End Class

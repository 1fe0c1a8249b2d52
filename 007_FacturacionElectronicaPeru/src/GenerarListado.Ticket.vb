' Builds the data lists for printing one ticket or payment voucher, identified by
' NumeroVentaImprimir, from either the budget tables or the invoice tables depending on
' esPresupuesto. The detail rows are read first, giving one report record per tax line and
' accumulating the base and taxed totals. A single header row, joined to its client, then stamps
' totals, retention, company texts, the document number prefix and extra box fields onto every
' record. The item lines become the sub-report list, and the invoice's payment terms decide
' whether observation lines are added. The results are published through listaResultado,
' listaSubInforme, listaObservaciones and TieneIRPF.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class GenerarListado

    Public Sub CrearListadoTicket()

        Dim CabeceraEmpresa As String = TextoCabeceraEmpresa
        Dim obtieneNumDoc As Boolean = False
        Dim ResultadoListadoFac As New List(Of DatosListados)
        Dim NombreRetencion As String = ""
        Dim ImporteRetenido As Double = 0
        Dim BaseImponible As Double = 0
        Dim ImporteGrava As Double = 0
        Dim ImporteExento As Double = 0
        Dim FechaHoy As Date = Date.Now
        Dim FechaSubinforme As Date = FechaHoy
        Dim ObservacionesFin As String = ""
        Dim ObservacionesSubInf As String = ""
        Dim Tablas As String = "PresupuestosClientes"
        Dim TablaDetalles As String = "PresupuestosClientesDetalles"
        Dim Nombre As String
        Dim consulta As String
        Dim DR As OleDbDataReader
        Dim Logo As String
        Dim DatosPresupuestos As String
        Dim TienePlazos As Boolean

        If esPresupuesto = False Then
            Tablas = "FacturaClientes"
            TablaDetalles = "FacturaClientesDetalles"
        End If
        Nombre = "TICKET"
        ' The comparison is case-insensitive, so any casing of "comprobantes" in the search filter
        ' switches the printed title.
        If UCase(FiltroBusDocs) = "COMPROBANTES" Then
            Nombre = "COMPROBANTE DE PAGO"
        End If

        ' The shared EsComprobante flag must be set before the detail loop because it changes how
        ' Numerico6, the header totals, the record label and the item query are built.
        EsComprobante = ComprobarEsComprobante(Tablas, NumeroVentaImprimir)

        consulta = "SELECT " & TablaDetalles & ".IVA, " & TablaDetalles & ".RE, " & TablaDetalles & ".TOTALIVA1, " & TablaDetalles & ".TOTALIVA2, " & TablaDetalles & ".TOTALRE1, " & TablaDetalles & ".TOTALRE2, " & TablaDetalles & ".BaseImponible AS SumaDeBaseImponible, " & TablaDetalles & ".ImporteExento"
        ' The client and delegation columns exist only in the invoice detail table, so they are
        ' requested only for invoices, and they are read back under the same condition further
        ' down.
        If esPresupuesto = False Then
            consulta &= ", IDCliente, CodigoCliente, CIF, NIF, Delegacion, CodigoDelegacion, NombreDelegacion"
        End If
        consulta = consulta & " FROM " & TablaDetalles & " WHERE " & TablaDetalles & ".NumeroFacturaImprimir=" & NumeroVentaImprimir

        DR = CL.ConsultaBD(consulta)
        ' Each detail row becomes one record; the running sums below are kept across all rows and
        ' are later copied onto every record.
        Do While DR.Read

            Dim ListadoDeudas As New DatosListados

            ListadoDeudas.Numerico1 = NumeroVentaImprimir
            ListadoDeudas.Texto18 = DR("IVA")
            ListadoDeudas.Texto19 = DR("RE")

            If obtieneNumDoc = False Then
                If DR("RE").ToString.Contains("0.0") = True Then
                    obtieneNumDoc = True
                End If
            End If

            ListadoDeudas.Numerico2 = DR("TOTALIVA1")
            ListadoDeudas.Numerico3 = DR("TOTALIVA2")
            ListadoDeudas.Numerico4 = DR("TOTALRE1")
            ListadoDeudas.Numerico5 = DR("TOTALRE2")
            ListadoDeudas.Numerico6 = DR("SumaDeBaseImponible")
            ' For a ticket the exempt amount is folded into the shown base: a base of 100 with 20
            ' exempt gives 120. For a voucher the field stays at 100.
            If EsComprobante = False Then
                ListadoDeudas.Numerico6 = DR("SumaDeBaseImponible") + DR("ImporteExento")
            End If
            ListadoDeudas.Texto30 = ""
            If esPresupuesto = False Then
                ' The client text is built first and then fully replaced when a delegation is
                ' present. The delegation name is appended only when CodigoDelegacion is not null.
                If IsDBNull(DR("IDCliente")) = False Then
                    ListadoDeudas.Texto30 = "Cód. " & DR("CodigoCliente")
                    If IsDBNull(DR("CIF")) = False Then
                        ListadoDeudas.Texto30 = ListadoDeudas.Texto30 & " - " & DR("CIF")
                    End If
                End If
                If IsDBNull(DR("Delegacion")) = False Then
                    ListadoDeudas.Texto30 = "Deleg. " & DR("Delegacion")
                    If IsDBNull(DR("CodigoDelegacion")) = False Then
                        ListadoDeudas.Texto30 = ListadoDeudas.Texto30 & " - " & DR("NombreDelegacion")
                    End If
                End If
            End If

            ' BaseImponible sums the raw bases, while ImporteGrava adds each row's TOTALRE1 to its
            ' base. For a voucher both are reduced by the header's exempt amount once the header
            ' is read.
            BaseImponible += DR("SumaDeBaseImponible")
            ImporteGrava += DR("SumaDeBaseImponible") + DR("TOTALRE1")
            ImporteExento += DR("TOTALRE1")

            ResultadoListadoFac.Add(ListadoDeudas)
        Loop
        ' The reader must be closed before DR is reused for the header query.
        DR.Close()

        ' Logo.jpg in the startup folder is the default. It is replaced only when a file named
        ' NombreLogo exists under the Logos subfolder.
        Logo = Application.StartupPath & "\Logo.jpg"
        If IsDBNull(NombreLogo) Or NombreLogo.Length > 0 Then
            If File.Exists(Application.StartupPath & "\Logos\" & NombreLogo) Then
                Logo = Application.StartupPath & "\Logos\" & NombreLogo
            End If
        End If

        ' FormaVencimiento is selected only for budgets and the payment columns only for invoices.
        ' Later reads of these columns are guarded by the same esPresupuesto test, which keeps
        ' them from touching a column the query did not return.
        consulta = "SELECT " & Tablas & ".NumeroFactura, " & Tablas & ".NumeroFacturaImprimir, " & Tablas & ".FechaFactura, " & Tablas & ".TotalFactura, " & Tablas & ".ImporteExento, " & Tablas & ".ImporteIRPF, " & Tablas & ".ImporteRetencion, " & Tablas & ".TPVOK, " &
            IIf(esPresupuesto, Tablas & ".FormaVencimiento, ", "") &
            IIf(Not esPresupuesto, "FPagoCliente, Fpago1, Fpago2, FechaVencimiento, ", "") &
            "ObservacionesPie, " & Tablas & ".Bases, " &
            "ImporteAcumulado, " &
            "Presupuesto, " &
            "CasillaXML, " &
            "CasillasExtra, " &
            "ClaseFactura, " &
            "CategoriaFactura, " &
            "IDEmpresa, " &
            "ParaImportar, " &
            "Clientes.NombreCliente, " &
            "Clientes.CodigoCliente, " &
            "Clientes.CIF, " &
            "Clientes.Direccion, " &
            "Clientes.Telefono" &
            " FROM " & Tablas & " LEFT JOIN Clientes ON " & Tablas & ".IDCliente = Clientes.IDCliente" &
            " WHERE " & Tablas & ".NumeroFacturaImprimir = " & NumeroVentaImprimir

        DR = CL.ConsultaBD(consulta)
        ' With no header row, the records keep only their detail values and none of the header
        ' fields below are filled.
        If DR.Read Then
            If IsDBNull(DR("ImporteIRPF")) = False Then
                If DR("ImporteIRPF") <> 0 Then
                    NombreRetencion = "IRPF"
                    ImporteRetenido = DR("ImporteIRPF")
                End If
            End If
            ' This check runs after the IRPF check, so when both amounts are non-zero the RE
            ' amount and name are the ones kept.
            If IsDBNull(DR("ImporteRetencion")) = False Then
                If DR("ImporteRetencion") <> 0 Then
                    NombreRetencion = "RE"
                    ImporteRetenido = DR("ImporteRetencion")
                End If
            End If

            ' With a summed base of 300, a header exempt amount of 50 and Decimales of 2, the base
            ' becomes 250.00, rounded half away from zero.
            If EsComprobante Then
                ImporteGrava -= DR("ImporteExento")
                BaseImponible = Math.Round(BaseImponible - DR("ImporteExento"), Decimales, MidpointRounding.AwayFromZero)
            End If

            ' Every record gets the same header-level values because all of them describe the same
            ' document.
            For Each Reg As DatosListados In ResultadoListadoFac
                Reg.Texto31 = IIf(EsComprobante, "Comprobante", "Ticket")
                Reg.Numerico30 = Decimales
                Reg.Numerico7 = ImporteGrava
                Reg.Numerico8 = ImporteExento
                Reg.Numerico9 = BaseImponible
                Reg.Numerico10 = DR("ImporteExento")
                Reg.Numerico11 = DR("TotalFactura")
                Reg.Texto21 = NombreRetencion
                Reg.Numerico20 = ImporteRetenido
                Reg.Fecha1 = DR("FechaFactura")
                Reg.Texto20 = TextoTicket

                ' The extra box fields are filled only for a positive document number; otherwise
                ' the eight text fields are blanked.
                If DR("NumeroFacturaImprimir") > 0 Then
                    Dim DatosBases As String = ""
                    Dim DatosClase As String = ""
                    Dim DatosCuenta As String = ""
                    Dim DatosCategoria As String = ""
                    Dim DatosImporteAcumulado As String = ""
                    Dim DatosPresupuesto As String = ""
                    Dim DatosCombinacion As String = ""
                    Dim DatosCasilla69 As String = ""
                    Dim Datos42 As String = ""
                    Dim VieneDeDatabases As Boolean = False
                    ' When MuestraCasillas is on and the export table has a row for this document,
                    ' its values take precedence over the same fields from the header query.
                    If MuestraCasillas Then
                        Dim consultaDatos As String = "SELECT * FROM FacturaClientesexportarDatabase WHERE Numerofacturaimprimir=" & NumeroVentaImprimir & " "
                        Dim DRD As OleDbDataReader = CL.ConsultaBD(consultaDatos)
                        If DRD.Read Then
                            DatosBases = IIf(IsDBNull(DRD.Item("Bases")), "", DRD.Item("Bases"))
                            DatosClase = IIf(IsDBNull(DRD.Item("Clase")), "", DRD.Item("Clase"))
                            DatosCuenta = IIf(IsDBNull(DRD.Item("Cuenta")), "", DRD.Item("Cuenta"))
                            DatosCategoria = IIf(IsDBNull(DRD.Item("Categoria")), "", DRD.Item("Categoria"))
                            DatosImporteAcumulado = IIf(IsDBNull(DRD.Item("ImporteAcumulado")), "", DRD.Item("ImporteAcumulado"))
                            DatosPresupuesto = IIf(IsDBNull(DRD.Item("Presupuesto")), "", DRD.Item("Presupuesto"))
                            DatosCombinacion = IIf(IsDBNull(DRD.Item("Combinacion")), "", DRD.Item("Combinacion"))
                            DatosCasilla69 = IIf(IsDBNull(DRD.Item("CasillaXML")), "", DRD.Item("CasillaXML"))
                            Datos42 = IIf(IsDBNull(DRD.Item("CasillasExtra")), "", DRD.Item("CasillasExtra"))
                            VieneDeDatabases = True
                        End If
                        DRD.Close()
                    End If

                    If VieneDeDatabases = True Then
                        Reg.Texto8 = DatosBases
                        Reg.Texto9 = DatosImporteAcumulado
                        Reg.Texto10 = DatosClase
                        Reg.Texto11 = DatosPresupuesto
                        Reg.Texto12 = DatosCasilla69
                        Reg.Texto13 = DatosCombinacion
                        Reg.Texto14 = DatosCuenta
                        Reg.Texto15 = DatosCategoria
                        Reg.Texto45 = Datos42
                    Else
                        Reg.Texto8 = IIf(IsDBNull(DR("Bases")), "", DR("Bases"))
                        Reg.Texto9 = IIf(IsDBNull(DR("ImporteAcumulado")), "", DR("ImporteAcumulado"))
                        Reg.Texto10 = IIf(IsDBNull(DR("ClaseFactura")), "", DR("ClaseFactura"))
                        Reg.Texto11 = IIf(IsDBNull(DR("Presupuesto")), "", DR("Presupuesto"))
                        Reg.Texto12 = IIf(IsDBNull(DR("CasillaXML")), "", DR("CasillaXML"))
                        Reg.Texto13 = IIf(IsDBNull(DR("CategoriaFactura")), "", DR("CategoriaFactura"))
                        Reg.Texto14 = IIf(IsDBNull(DR("IDEmpresa")), "", DR("IDEmpresa"))
                        Reg.Texto15 = IIf(IsDBNull(DR("ParaImportar")), "", DR("ParaImportar"))
                        Reg.Texto45 = IIf(IsDBNull(DR("CasillasExtra")), "", DR("CasillasExtra"))
                    End If
                Else
                    Reg.Texto8 = ""
                    Reg.Texto9 = ""
                    Reg.Texto10 = ""
                    Reg.Texto11 = ""
                    Reg.Texto12 = ""
                    Reg.Texto13 = ""
                    Reg.Texto14 = ""
                    Reg.Texto15 = ""
                End If
                Reg.Texto16 = IIf(esPresupuesto, "PRESUPUESTO", "FACTURA")
                Reg.Texto1 = IIf(CabeceraEmpresa.Length = 0, "", CabeceraEmpresa)
                Reg.Texto2 = IIf(TextoEmpresa2.Length = 0, "", TextoEmpresa2)
                Reg.Texto7 = IIf(TextoEmpresa7.Length = 0, "", TextoEmpresa7)
                Reg.Texto3 = IIf(TextoEmpresa3.Length = 0, "", TextoEmpresa3)
                Reg.Texto6 = IIf(TextoEmpresa6.Length = 0, "", TextoEmpresa6)
                Reg.Texto4 = IIf(TextoEmpresa4.Length = 0, "", TextoEmpresa4)
                Reg.Texto5 = IIf(TextoEmpresa5.Length = 0, "", TextoEmpresa5)
                Reg.Texto25 = IIf(FiltroBusDocs.Length = 0, "", FiltroBusDocs)
                Reg.Texto26 = IIf(TextoEmpresa26.Length = 0, "", TextoEmpresa26)
                Reg.Texto27 = IIf(TextoEmpresa27.Length = 0, "", TextoEmpresa27)
                Reg.Texto34 = TextoPrograma
                Reg.Texto35 = Logo
                Reg.Texto36 = Nombre

                ' When MuestraAnioFactura is on, the prefix starts with the year of FechaFactura
                ' and a slash, and invoices then add the series.
                Reg.Texto17 = IIf(MuestraAnioFactura, Year(DR("FechaFactura")) & "/", "")
                If esPresupuesto = False Then
                    Reg.Texto17 &= SerieFactura
                    ' Zeros are appended only when the prefix is not empty.
                    If Reg.Texto17.Length > 0 Then
                        Reg.Texto17 &= "/"
                        ' The number of zeros is 9 minus the length of Str(NumeroVentaImprimir),
                        ' which includes a leading sign space. For 123, Str gives " 123" of length
                        ' 4, so the loop runs from 0 to 4 and appends five zeros.
                        For Contador As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            Reg.Texto17 &= "0"
                        Next
                    End If
                End If

                Reg.Texto22 = TextoFormaPago
                Reg.Texto28 = TextoFormaPagoFecha
                Reg.Numerico29 = ImportesFormaPago
                Reg.Numerico28 = DescuentoProntoPago

                ' The card-payment remark is set only when TPVOK reads as -1, and it stays set for
                ' the rest of the method.
                If IsDBNull(DR("TPVOK")) = False Then
                    If DR("TPVOK") = -1 Then
                        ObservacionesFin = "Pagado con Tarjeta"
                    End If
                End If
                If esPresupuesto = False Then
                    ' The result reads as "Fpago: A - Fpago: B - Vto: date". Missing extra methods
                    ' are left out, and the due date falls back to FechaFactura when
                    ' FechaVencimiento is null.
                    ObservacionesSubInf = "Fpago: " & IIf(IsDBNull(DR("FPagoCliente")), "", DR("FPagoCliente"))
                    ObservacionesSubInf &= IIf(IsDBNull(DR("Fpago1")), "", " - Fpago: " & DR("Fpago1"))
                    ObservacionesSubInf &= IIf(IsDBNull(DR("Fpago2")), "", " - Fpago: " & DR("Fpago2"))
                    ObservacionesSubInf &= " - Vto: "
                    ObservacionesSubInf &= IIf(IsDBNull(DR("FechaVencimiento")), DR("FechaFactura"), DR("FechaVencimiento"))
                End If

                If esPresupuesto AndAlso IsDBNull(DR("FormaVencimiento")) = False Then
                    Reg.Texto22 = Reg.Texto22 & "Formas Vencim: " & DR("FormaVencimiento")
                End If
            Next
        End If
        ' The header reader is closed only after the loop, because every record reads its fields.
        DR.Close()

        Dim ResultadoSubInforme As New List(Of DatosListados)
        ' Both queries return the four columns read below. Ordering by IDArticulo fixes the line
        ' order of the sub-report.
        If EsComprobante = False Then
            consulta = "SELECT IDArticulo, Unidades1, PrecioVenta, Descuento FROM " & TablaDetalles & " WHERE NumeroFacturaImprimir = " & NumeroVentaImprimir
        Else
            consulta = "SELECT * FROM " & TablaDetalles & " WHERE NumeroFacturaImprimir = " & NumeroVentaImprimir
        End If
        consulta &= " ORDER BY IDArticulo"

        DR = CL.ConsultaBD(consulta)
        Do While DR.Read
            Dim LineaDetalle As New DatosListados

            ' Each item line becomes one sub-report record that carries the program text and
            ' decimal setting used for formatting.
            LineaDetalle.Numerico1 = DR("IDArticulo")
            LineaDetalle.Numerico2 = DR("Unidades1")
            LineaDetalle.Numerico3 = DR("PrecioVenta")
            LineaDetalle.Numerico4 = DR("Descuento")
            LineaDetalle.Texto34 = TextoPrograma
            LineaDetalle.Numerico30 = Decimales
            ResultadoSubInforme.Add(LineaDetalle)
        Loop
        DR.Close()

        ' These two steps run after the item reader is closed and before the new lists are
        ' assigned to listaResultado and listaSubInforme.
        CrearSubInformeDetallePasarACentimos()
        CrearSubInformeTotalesPasarACentimos()

        DatosPresupuestos = ""
        TienePlazos = False
        If esPresupuesto = False Then
            ' Taken from the first detail row. With no detail rows the starting amount is zero.
            Dim ImporteVencPronto As Double = If(ResultadoListadoFac.Count > 0, ResultadoListadoFac(0).Numerico11, 0.0)
            Dim ActivadoImporte As Boolean = False
            ' A payment-terms row with Plazos of 0 sends the code to the per-installment table. A
            ' non-zero value marks the document as having installments straight away. With no row,
            ' neither flag is set.
            consulta = "SELECT * FROM FormasPagoFactura WHERE IDFactura=" & NumeroVentaImprimir
            DR = CL.ConsultaBD(consulta)
            If DR.Read Then
                If DR("Plazos") = 0 Then
                    ActivadoImporte = True
                Else
                    TienePlazos = True
                End If
            End If
            DR.Close()
            If ActivadoImporte = True Then
                Dim EsPlazoPresupuesto As Boolean = True
                ' Inside this branch esPresupuesto is False, so Tablas is FacturaClientes and the
                ' installment query filters on EsPresupuesto=False.
                If Tablas = "FacturaClientes" Then
                    EsPlazoPresupuesto = False
                Else
                    EsPlazoPresupuesto = True
                End If
                consulta = "SELECT * FROM PlazosClientes WHERE IDFactura=" & NumeroVentaImprimir & " AND EsPresupuesto=" & EsPlazoPresupuesto & " AND Importe<>0"
                consulta &= " ORDER BY IDPlazo"
                DR = CL.ConsultaBD(consulta)
                DR.Close()
                ' The same installment query is run again as a DataTable, so its rows can be
                ' walked with For Each.
                Dim TablaPlazos As DataTable = CL.ConsultaBD_DataTable(consulta)
                If TablaPlazos.Rows.Count > 0 Then
                    TienePlazos = True
                    For Each Fila As DataRow In TablaPlazos.Rows
                        ' Each non-zero installment is subtracted from the starting amount. From
                        ' 500 with installments of 200 and 150, the amount goes 300 and then 150.
                        ' DatosPresupuestos keeps only the last row's NombreCliente.
                        ImporteVencPronto = Math.Round(ImporteVencPronto - Fila("Importe"), Decimales, MidpointRounding.AwayFromZero)
                        DatosPresupuestos = Fila("NombreCliente")
                    Next
                End If

                ' When MuestraPagos is on, the document label set earlier on every record is
                ' overwritten.
                If MuestraPagos Then
                    For Each Reg As DatosListados In ResultadoListadoFac
                        Reg.Texto16 = "SUB-INFORME"
                    Next
                End If
            End If
        End If

        ' Observation lines are added only when there are no installments. A card payment adds two
        ' lines, the general remark and the payment summary. Otherwise a single pending-payment
        ' line names the document type.
        If TienePlazos = False Then
            If ObservacionesFin.Length > 0 Then
                Dim LineaObserv As New DatosListados
                LineaObserv.Texto1 = "Obs: " & ObservacionesFin
                listaObservaciones.Add(LineaObserv)
                LineaObserv = New DatosListados
                LineaObserv.Texto1 = "Obs. pago: " & ObservacionesSubInf
                listaObservaciones.Add(LineaObserv)
            Else
                Dim LineaPendiente As New DatosListados
                LineaPendiente.Texto1 = IIf(esPresupuesto, "PRESUPUESTO", "FACTURA") & " PENDIENTE DE PAGO"
                listaObservaciones.Add(LineaPendiente)
            End If
        End If

        ' Texto50 is the last installment's client name, or empty when no installments were read.
        For Each Reg As DatosListados In ResultadoListadoFac
            Reg.Texto50 = DatosPresupuestos
        Next

        ' The shared lists are replaced, not appended to, while listaObservaciones is appended to.
        listaResultado = ResultadoListadoFac
        listaSubInforme = ResultadoSubInforme

        ' TieneIRPF is only ever raised here, never cleared, so an earlier True survives a
        ' document without retention.
        If ImporteRetenido <> 0 Then
            TieneIRPF = True
        End If
    End Sub

End Class

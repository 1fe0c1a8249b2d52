' Builds the rows that a report uses to print one sale, either as an invoice or, when
' esPresupuesto is set, as a budget. CrearListadoTicket first reads the document's detail lines
' into one DatosListados each and keeps running totals. It then reads the header row and copies
' totals, tax labels, concept texts, business data and numbering onto every line item. A second
' query fills a sub-report list, grouped unless existeAnulable is set, and for invoices the header
' and payment records decide which payment notes go into listaObservaciones. Results leave only
' through class members (listaResultado, listaSubInforme, listaObservaciones, TieneIRPF), so
' NumeroVentaImprimir, esPresupuesto and the ticket text members must be set before the call.
Partial Public Class GenerarListado

    Public Sub CrearListadoTicket()

        Dim SerieFactura As String = NumSerieTicket

        Dim existeDatosIRPF As Boolean = False
        Dim ListaElementos As New List(Of DatosListados)


        Dim valorFraseIRPF As String = ""

        ' Totals built in the detail loop and copied onto every line item later. BaseCalculoIRPF
        ' and TotalDescuento are reduced by the header's Numerico18 when existeAnulable is set.
        Dim valorIRPF As Double = 0
        Dim BaseCalculoIRPF As Double = 0
        Dim TotalDescuento As Double = 0
        Dim TotalImporteBruto As Double = 0
        Dim FechaVencimiento As Date = Date.Now
        Dim FechaPrimerPago As Date = FechaVencimiento
        Dim UnicoPago As String = ""
        Dim ConceptoPagos As String = ""


        Dim tabla As String = TablaTickets
        Dim Comillas As String = SimboloConsulta
        ' Budgets read TablaTickets with SimboloConsulta wrapped around every identifier. Invoices
        ' read Factura_Detalle with bare identifiers, so every query below builds its column and
        ' table names through Comillas.
        If Not esPresupuesto Then
            tabla = "Factura_Detalle"
            Comillas = ""
        End If

        ' The report gets the name of the description field in Texto36. One specific business name
        ' switches it from Texto100 to Texto120.
        Dim campoDescripcion As String = "Texto100"
        If UCase(NombreNegocio) = "CLINICA DEMO" Then
            campoDescripcion = "Texto120"
        End If

        ' This flag steers four later branches: how Numerico6 is built per line, whether the
        ' header Numerico18 is subtracted from the totals, the "Precio incluye IVA" label, and
        ' whether the sub-report query is grouped.
        existeAnulable = ExisteCampo(tabla, NumeroVentaImprimir)

        ' The columns must be present in the result because the loop below reads them by name.
        ' Texto19, Texto18 and the Numerico2 to Numerico6 values are the ones copied onto each
        ' line.
        Dim selectLineasFAC As String = "SELECT " & Comillas & "Numerico1" & Comillas & "," & Comillas & "Numerico2" & Comillas & "," & Comillas & "Texto19" & Comillas & "," &
                                                    Comillas & "Numerico5" & Comillas & "," & Comillas & "Texto20" & Comillas & "," & Comillas & "Numerico7" & Comillas & "," &
                                                    Comillas & "Numerico8" & Comillas & "," & Comillas & "Fecha1" & Comillas & "," & Comillas & "Texto18" & Comillas & "," &
                                                    Comillas & "Numerico10" & Comillas & "," + Comillas & "Numerico20" & Comillas & "," + Comillas & "Texto8" & Comillas & "," + Comillas & "Numerico11" & Comillas & "," +
                                                    Comillas & "Numerico13" & Comillas & "," + Comillas & "Numerico3" & Comillas & "," + Comillas & "Numerico4" & Comillas & "," + Comillas & "Numerico6" & Comillas & "," &
                                                    Comillas & "Fecha2" & Comillas & "," + Comillas & "Texto22" & Comillas & "," & Comillas & "Numerico18" & Comillas
        ' Numerico19, Numerico25 and Numerico26 are selected only for invoices.
        If Not esPresupuesto Then
            ' The loop reads these three columns only inside the same Not esPresupuesto test, so
            ' the two conditions must stay matched or the reader will ask for a column the query
            ' never returned.
            selectLineasFAC += "," & Comillas & "Numerico19" & Comillas & "," & Comillas & "Numerico25" & Comillas & "," & Comillas & "Numerico26" & Comillas
        End If

        ' Only rows whose Numerico11 equals the sale number are returned, so every line item
        ' belongs to the one document being printed.
        selectLineasFAC += " FROM " + Comillas & tabla & Comillas + " WHERE " & Comillas & "Numerico11" & Comillas & "=" + NumeroVentaImprimir.ToString


        Dim LecturaDetalle As System.Data.DataTableReader
        LecturaDetalle = ConsultaBD_DataTableReader(selectLineasFAC)
        ' Each detail row becomes one DatosListados item, in the order the database returns the
        ' rows. The CDbl calls need the numeric columns to be non-null, because CDbl throws on
        ' DBNull.
        Do While LecturaDetalle.Read

            Dim BaseImponibleLinea As DatosListados = New DatosListados
            BaseImponibleLinea.Numerico1 = NumeroVentaImprimir
            BaseImponibleLinea.Texto18 = CStr(LecturaDetalle("Texto18"))
            BaseImponibleLinea.Texto19 = CStr(LecturaDetalle("Texto19"))

            ' Once any line's Texto19 contains "IRPF", the flag stays True for the rest of the
            ' loop.
            If Not existeDatosIRPF Then
                If LecturaDetalle("Texto19").ToString.Contains("IRPF") Then
                    existeDatosIRPF = True
                End If
            End If

            BaseImponibleLinea.Numerico2 = CDbl(LecturaDetalle("Numerico2"))
            BaseImponibleLinea.Numerico3 = CDbl(LecturaDetalle("Numerico3"))
            BaseImponibleLinea.Numerico4 = CDbl(LecturaDetalle("Numerico4"))
            BaseImponibleLinea.Numerico5 = CDbl(LecturaDetalle("Numerico5"))
            BaseImponibleLinea.Numerico6 = CDbl(LecturaDetalle("Numerico6"))
            ' Without existeAnulable, the stored Numerico6 is Numerico6 plus Numerico18 from the
            ' same row. For example, 50 and 10.5 give 60.5. With existeAnulable, the raw Numerico6
            ' is kept.
            If Not existeAnulable Then
                BaseImponibleLinea.Numerico6 = CDbl(LecturaDetalle("Numerico6") + LecturaDetalle("Numerico18"))
            End If
            BaseImponibleLinea.Texto30 = ""
            If Not esPresupuesto Then

                ' Texto30 starts as "Unidades:" plus Numerico19, with " Serie: " plus Numerico20
                ' added when that value is present. If Numerico19 is null, Numerico20 is ignored.
                If Not IsDBNull(LecturaDetalle("Numerico19")) Then
                    BaseImponibleLinea.Texto30 = "Unidades:" & LecturaDetalle("Numerico19")

                    If Not IsDBNull(LecturaDetalle("Numerico20")) Then
                        BaseImponibleLinea.Texto30 = BaseImponibleLinea.Texto30 & " Serie: " & LecturaDetalle("Numerico20")
                    End If
                End If


                ' A non-null Numerico25 replaces Texto30 entirely instead of appending to it. A
                ' row with both Numerico19 and Numerico25 therefore shows only the "Autoext.:"
                ' text.
                If Not IsDBNull(LecturaDetalle("Numerico25")) Then

                    BaseImponibleLinea.Texto30 = "Autoext.: " & LecturaDetalle("Numerico25")

                    If Not IsDBNull(LecturaDetalle("Numerico26")) Then
                        BaseImponibleLinea.Texto30 = BaseImponibleLinea.Texto30 & " Serie: " & LecturaDetalle("Numerico26")
                    End If
                End If
            End If

            ' The running totals use the raw row values, not the adjusted Numerico6 stored on the
            ' item. TotalDescuento adds Numerico6 plus Numerico4 per row, and TotalImporteBruto
            ' adds Numerico4 alone.
            BaseCalculoIRPF += LecturaDetalle("Numerico6")
            TotalDescuento += LecturaDetalle("Numerico6") + LecturaDetalle("Numerico4")
            TotalImporteBruto += LecturaDetalle("Numerico4")

            ListaElementos.Add(BaseImponibleLinea)

        Loop
        ' The detail reader is closed before the next query opens a new reader.
        LecturaDetalle.Close()

        ' Texto35 falls back to the application directory alone when no logo file exists under
        ' that directory.
        Dim rutaLogotipo As String = Application.StartupPath & DirectorioAplicacion

        If Not IsDBNull(LogotipoTicket) OrElse LogotipoTicket.Length > 0 Then
            If System.IO.File.Exists(Application.StartupPath & DirectorioAplicacion & LogotipoTicket) Then
                rutaLogotipo = Application.StartupPath & DirectorioAplicacion & LogotipoTicket
            End If
        End If

        ' Header query for the document. It also returns Fecha1 cast to a date as FechaFactura,
        ' which ConceptoPagos uses later.
        Dim select_Ticket As String = "SELECT " & Comillas & "Numerico1" & Comillas & "," & Comillas & "Numerico10" & Comillas & "," & Comillas & "Numerico11" & Comillas & "," & Comillas & "Numerico12" & Comillas & "," & Comillas & "Numerico13" & Comillas + "," + Comillas & "Numerico14" & Comillas + "," + Comillas & "Numerico15" & Comillas + "," + Comillas & "Numerico16" & Comillas + "," + Comillas & "Numerico17" & Comillas + "," +
                                      Comillas & "Texto10" & Comillas + "," + Comillas & "Texto11" & Comillas & "," + Comillas & "Texto12" & Comillas & "," + Comillas & "Texto13" & Comillas & "," + Comillas & "Texto14" & Comillas & "," + Comillas & "Texto15" & Comillas + "," + Comillas & "Texto16" & Comillas + "," + Comillas & "Texto17" & Comillas + "," + Comillas & "Texto18" & Comillas + "," + Comillas & "Texto19" & Comillas + "," +
                                      Comillas & "Texto20" & Comillas + "," + Comillas & "Texto21" & Comillas + "," + Comillas & "Texto22" & Comillas + "," + Comillas & "Texto23" & Comillas + "," + Comillas & "Texto24" & Comillas + "," + Comillas & "Texto25" & Comillas + "," + Comillas & "Texto26" & Comillas + "," + Comillas & "Texto27" & Comillas + "," +
                                      Comillas & "Texto30" & Comillas + "," + Comillas & "Texto28" & Comillas + "," + Comillas & "Texto31" & Comillas + "," +
                                      Comillas & "Numerico18" & Comillas + "," + Comillas & "Texto29" & Comillas + "," + Comillas & "Fecha1" & Comillas + "," +
                                      "CAST(" & Comillas & "Fecha1" & Comillas & " AS DATE) AS " & Comillas & "FechaFactura" & Comillas + "," +
                                      Comillas & "Texto34" & Comillas + "," + Comillas & "Numerico30" & Comillas + "," + Comillas & "Texto14" & Comillas & "," + Comillas & "Texto45" & Comillas + " From " & Comillas & tabla & Comillas + " WHERE " & Comillas & "Numerico11" & Comillas & "=" + NumeroVentaImprimir.ToString

        If esPresupuesto Then

            ' For budgets, Presupuestos_Cabecera rows are appended with UNION. The column list
            ' must keep the same count and order as the first SELECT, including the repeated
            ' Texto14, because UNION matches columns by position.
            select_Ticket += " UNION SELECT P." & Comillas & "Numerico1" & Comillas & " AS Numerico1," &
                             "P." & Comillas & "Numerico10" & Comillas & " AS Numerico10," &
                             "P." & Comillas & "Numerico11" & Comillas & " AS Numerico11," &
                             "P." & Comillas & "Numerico12" & Comillas & " AS Numerico12," &
                             "P." & Comillas & "Numerico13" & Comillas & " AS Numerico13," &
                             "P." & Comillas & "Numerico14" & Comillas & " AS Numerico14," &
                             "P." & Comillas & "Numerico15" & Comillas & " AS Numerico15," &
                             "P." & Comillas & "Numerico16" & Comillas & " AS Numerico16," &
                             "P." & Comillas & "Numerico17" & Comillas & " AS Numerico17," &
                             "P." & Comillas & "Texto10" & Comillas & " AS Texto10," &
                             "P." & Comillas & "Texto11" & Comillas & " AS Texto11," &
                             "P." & Comillas & "Texto12" & Comillas & " AS Texto12," &
                             "P." & Comillas & "Texto13" & Comillas & " AS Texto13," &
                             "P." & Comillas & "Texto14" & Comillas & " AS Texto14," &
                             "P." & Comillas & "Texto15" & Comillas & " AS Texto15," &
                             "P." & Comillas & "Texto16" & Comillas & " AS Texto16," &
                             "P." & Comillas & "Texto17" & Comillas & " AS Texto17," &
                             "P." & Comillas & "Texto18" & Comillas & " AS Texto18," &
                             "P." & Comillas & "Texto19" & Comillas & " AS Texto19," &
                             "P." & Comillas & "Texto20" & Comillas & " AS Texto20," &
                             "P." & Comillas & "Texto21" & Comillas & " AS Texto21," &
                             "P." & Comillas & "Texto22" & Comillas & " AS Texto22," &
                             "P." & Comillas & "Texto23" & Comillas & " AS Texto23," &
                             "P." & Comillas & "Texto24" & Comillas & " AS Texto24," &
                             "P." & Comillas & "Texto25" & Comillas & " AS Texto25," &
                             "P." & Comillas & "Texto26" & Comillas & " AS Texto26," &
                             "P." & Comillas & "Texto27" & Comillas & " AS Texto27," &
                             "P." & Comillas & "Texto30" & Comillas & " AS Texto30," &
                             "P." & Comillas & "Texto28" & Comillas & " AS Texto28," &
                             "P." & Comillas & "Texto31" & Comillas & " AS Texto31," &
                             "P." & Comillas & "Numerico18" & Comillas & " AS Numerico18," &
                             "P." & Comillas & "Texto29" & Comillas & " AS Texto29," &
                             "P." & Comillas & "Fecha1" & Comillas & " AS Fecha1," &
                             "CAST(P." & Comillas & "Fecha1" & Comillas & " AS DATE) AS " & Comillas & "FechaFactura" & Comillas + "," +
                             "P." & Comillas & "Texto34" & Comillas & " AS Texto34," &
                             "P." & Comillas & "Numerico30" & Comillas & " AS Numerico30," &
                             "P." & Comillas & "Texto14" & Comillas & " AS Texto14," & Comillas & "Texto45" & Comillas + " From Presupuestos_Cabecera as P WHERE P." & Comillas & "Numerico11" & Comillas & "=" + NumeroVentaImprimir.ToString

        End If

        Dim LecturaTicket As System.Data.DataTableReader
        LecturaTicket = ConsultaBD_DataTableReader(select_Ticket)

        ' Only the first header row is used. With no header row, the line items keep only their
        ' detail values and none of the per-document fields set below.
        If LecturaTicket.Read Then

            If Not IsDBNull(LecturaTicket("Numerico12")) Then
                ' A non-zero Numerico12 sets the phrase and the rate. Numerico10 is checked
                ' afterwards, so when both are non-zero the "Intracomunitari" phrase and the
                ' Numerico10 value win.
                If LecturaTicket("Numerico12") <> 0 Then
                    valorFraseIRPF = "Sin ret."
                    valorIRPF = LecturaTicket("Numerico12")
                End If
            End If

            If Not IsDBNull(LecturaTicket("Numerico10")) Then
                If LecturaTicket("Numerico10") <> 0 Then
                    valorFraseIRPF = "Intracomunitari"
                    valorIRPF = LecturaTicket("Numerico10")
                End If
            End If

            ' With existeAnulable, the header Numerico18 comes off both totals, and the base is
            ' rounded away from zero to NumeroDecimales. For example, a line sum of 100 and a
            ' header value of 21 give a base of 79.
            If existeAnulable Then
                TotalDescuento = TotalDescuento - LecturaTicket("Numerico18")
                BaseCalculoIRPF = Math.Round(BaseCalculoIRPF - LecturaTicket("Numerico18"), NumeroDecimales, MidpointRounding.AwayFromZero)
            End If

            ' Every line item gets its own copy of the header totals and texts, so the report can
            ' print them from any row.
            For Each Detalle As DatosListados In ListaElementos

                Detalle.Texto31 = IIf(existeAnulable, "Precio incluye IVA", "Precio + IVA")
                Detalle.Numerico30 = NumeroDecimales
                Detalle.Numerico7 = TotalDescuento
                Detalle.Numerico8 = TotalImporteBruto


                Detalle.Numerico9 = BaseCalculoIRPF

                Detalle.Numerico10 = CDbl(LecturaTicket("Numerico18"))
                Detalle.Numerico11 = CDbl(LecturaTicket("Numerico11"))
                Detalle.Texto21 = valorFraseIRPF
                Detalle.Numerico20 = valorIRPF
                Detalle.Fecha1 = CDate(LecturaTicket("Fecha1"))
                Detalle.Texto20 = FormaPago

                ' A positive Numerico13 means a concept is taken from the multiline query or from
                ' the header. Otherwise a fixed placeholder is used and the other concept texts
                ' are blanked.
                If LecturaTicket("Numerico13") > 0 Then

                    Dim Texto8 As String = ""
                    Dim Texto10 As String = ""
                    Dim Texto14 As String = ""
                    Dim Texto15 As String = ""
                    Dim Texto9 As String = ""
                    Dim Texto11 As String = ""
                    Dim Texto13 As String = ""
                    Dim Texto12 As String = ""
                    Dim Texto45 As String = ""
                    Dim FrasePresupuestoDetalle As Boolean = False

                    If MuestraLineas Then

                        ' The key passed to the query is built from the sale number. The branch
                        ' runs only when MuestraLineas is set.
                        Dim consultaConceptosFinales As String = "MULTILINEAPRESU_DataTableReader 'LP-00200/" & NumeroVentaImprimir & "_M'"
                        Dim LecturaConceptosFinales As System.Data.DataTableReader
                        LecturaConceptosFinales = ConsultaBD_DataTableReader(consultaConceptosFinales)

                        ' Only the first returned row is used. The columns do not map to
                        ' same-named fields (Texto8 comes from Texto10, Texto10 from Texto9,
                        ' Texto9 from Texto13, and so on), so changes must follow this mapping
                        ' line by line.
                        If LecturaConceptosFinales.Read Then
                            Texto8 = IIf(IsDBNull(LecturaConceptosFinales("Texto10")), "", LecturaConceptosFinales("Texto10"))
                            Texto10 = IIf(IsDBNull(LecturaConceptosFinales("Texto9")), "", LecturaConceptosFinales("Texto9"))
                            Texto14 = IIf(IsDBNull(LecturaConceptosFinales("Texto108")), "", LecturaConceptosFinales("Texto108"))
                            Texto15 = IIf(IsDBNull(LecturaConceptosFinales("Texto111")), "", LecturaConceptosFinales("Texto111"))
                            Texto9 = IIf(IsDBNull(LecturaConceptosFinales("Texto13")), "", LecturaConceptosFinales("Texto13"))
                            Texto11 = IIf(IsDBNull(LecturaConceptosFinales("Texto11")), "", LecturaConceptosFinales("Texto11"))
                            Texto13 = IIf(IsDBNull(LecturaConceptosFinales("Texto114")), "", LecturaConceptosFinales("Texto114"))
                            Texto12 = IIf(IsDBNull(LecturaConceptosFinales("Texto26")), "", LecturaConceptosFinales("Texto26"))
                            Texto45 = IIf(IsDBNull(LecturaConceptosFinales("Texto45")), "", LecturaConceptosFinales("Texto45"))
                            FrasePresupuestoDetalle = True
                        End If
                        LecturaConceptosFinales.Close()

                    End If

                    If FrasePresupuestoDetalle Then

                        Detalle.Texto8 = Texto8
                        Detalle.Texto9 = Texto9
                        Detalle.Texto10 = Texto10
                        Detalle.Texto11 = Texto11
                        Detalle.Texto12 = Texto12
                        Detalle.Texto13 = Texto13
                        Detalle.Texto14 = Texto14
                        Detalle.Texto15 = Texto15
                        Detalle.Texto45 = Texto45

                    Else

                        ' If no multiline row was found, the concepts come from the header
                        ' instead, with a different cross-mapping: Texto10 comes from Texto18 and
                        ' Texto13 from Texto19. Null columns become empty strings.
                        Detalle.Texto8 = IIf(IsDBNull(LecturaTicket("Texto10")), "", LecturaTicket("Texto10"))
                        Detalle.Texto9 = IIf(IsDBNull(LecturaTicket("Texto13")), "", LecturaTicket("Texto13"))
                        Detalle.Texto10 = IIf(IsDBNull(LecturaTicket("Texto18")), "", LecturaTicket("Texto18"))
                        Detalle.Texto11 = IIf(IsDBNull(LecturaTicket("Texto11")), "", LecturaTicket("Texto11"))
                        Detalle.Texto12 = IIf(IsDBNull(LecturaTicket("Texto26")), "", LecturaTicket("Texto26"))
                        Detalle.Texto13 = IIf(IsDBNull(LecturaTicket("Texto19")), "", LecturaTicket("Texto19"))
                        Detalle.Texto14 = IIf(IsDBNull(LecturaTicket("Texto14")), "", LecturaTicket("Texto14"))
                        Detalle.Texto15 = IIf(IsDBNull(LecturaTicket("Texto15")), "", LecturaTicket("Texto15"))
                        Detalle.Texto45 = IIf(IsDBNull(LecturaTicket("Texto45")), "", LecturaTicket("Texto45"))

                    End If

                Else
                    ' This branch leaves Texto45 unchanged, unlike the two branches above.
                    Detalle.Texto8 = "Concepto no establecido"

                    Detalle.Texto9 = ""
                    Detalle.Texto10 = ""
                    Detalle.Texto11 = ""
                    Detalle.Texto12 = ""
                    Detalle.Texto13 = ""
                    Detalle.Texto14 = ""
                    Detalle.Texto15 = ""
                End If

                Detalle.Texto16 = IIf(esPresupuesto, "Presupuesto", "Factura")
                ' Each empty shared string is replaced by a printable default. A Nothing value
                ' would throw on .Length before IIf runs, and IIf evaluates both of its arguments
                ' in any case.
                Detalle.Texto1 = IIf(SerieFactura.Length = 0, "0", SerieFactura)
                Detalle.Texto2 = IIf(CantidadTicket.Length = 0, "1", CantidadTicket)
                Detalle.Texto7 = IIf(DescripcionTicket.Length = 0, "Sin descripción", DescripcionTicket)
                Detalle.Texto3 = IIf(PrecioTicket.Length = 0, "No existe precio para la tarifa actual", PrecioTicket)
                Detalle.Texto6 = IIf(DescuentoTicket.Length = 0, "0", DescuentoTicket)
                Detalle.Texto4 = IIf(ReferenciaTicket.Length = 0, "", ReferenciaTicket)
                Detalle.Texto5 = IIf(ImporteTicket.Length = 0, "0", ImporteTicket)
                Detalle.Texto25 = IIf(NombreNegocio.Length = 0, "", NombreNegocio)
                Detalle.Texto26 = IIf(DireccionNegocio.Length = 0, "", DireccionNegocio)
                Detalle.Texto27 = IIf(TelefonoNegocio.Length = 0, "", TelefonoNegocio)
                Detalle.Texto34 = CifNegocio
                Detalle.Texto35 = rutaLogotipo
                Detalle.Texto36 = campoDescripcion

                ' When esCobroTarjeta is set, the number starts with the year of the header Fecha1
                ' and a slash. The line reads Fecha1 directly, so it must not be null.
                Detalle.Texto17 = IIf(esCobroTarjeta, Year(CDate(LecturaTicket("Fecha1"))) & "/", "")

                If Not esPresupuesto Then
                    Detalle.Texto17 += NumeroDocumento

                    If Detalle.Texto17.Length > 0 Then
                        Detalle.Texto17 += "/"
                        ' The count of zeros appended shrinks as the sale number gets longer. Str
                        ' adds a leading space for non-negative numbers, so for 123 it gives "
                        ' 123" (length 4), the loop runs 0 To 4, and five zeros are added.
                        For incrementador = 0 To 8 - Str(NumeroVentaImprimir).Length
                            Detalle.Texto17 += "0"
                        Next
                    End If

                End If


                ' For budgets, Texto22 is assigned here first so that the invoice reference can be
                ' appended to it further down.
                Detalle.Texto22 = ObservacionTicket


                Detalle.Texto28 = PieTicket
                Detalle.Numerico29 = ImporteEntregado
                Detalle.Numerico28 = ImporteCambio

                ' UnicoPago is read from the header, so every pass gives the same result. Once a
                ' Numerico16 of -1 sets it, it is never cleared.
                If Not IsDBNull(LecturaTicket("Numerico16")) Then
                    If LecturaTicket("Numerico16") = -1 Then
                        UnicoPago = " Forfait"
                    End If
                End If

                If Not esPresupuesto Then

                    ' ConceptoPagos is rebuilt identically on every pass. Null Texto30 or Texto31
                    ' are left out together with their " / " separator, and a null FechaFactura
                    ' falls back to the raw Fecha1.
                    ConceptoPagos = "Doc: " & IIf(IsDBNull(LecturaTicket("Texto29")), "", LecturaTicket("Texto29"))
                    ConceptoPagos = ConceptoPagos & IIf(IsDBNull(LecturaTicket("Texto30")), "", " / " & LecturaTicket("Texto30"))
                    ConceptoPagos = ConceptoPagos & IIf(IsDBNull(LecturaTicket("Texto31")), "", " / " & LecturaTicket("Texto31"))
                    ConceptoPagos += " - "
                    ConceptoPagos = ConceptoPagos & IIf(IsDBNull(LecturaTicket("FechaFactura")), LecturaTicket("Fecha1"), LecturaTicket("FechaFactura"))

                End If

                If esPresupuesto Then
                    If Not IsDBNull(LecturaTicket("Texto34")) Then
                        Detalle.Texto22 += " Factura No.: " & LecturaTicket("Texto34")
                    End If
                End If

            Next

        End If

        ' Each item in the sub-report list holds the per-line or per-group amounts that go into
        ' listaSubInforme.
        Dim SubListaElementos As New List(Of DatosListados)
        Dim SelectResumenFactura As String

        ' Without existeAnulable, rows are grouped on the listed columns, so identical lines
        ' collapse into one sub-report row with count(*) as rowcount. With existeAnulable, one row
        ' is returned per detail line.
        If Not existeAnulable Then

            SelectResumenFactura = "SELECT " & "Texto14, " & "Texto15, " & Comillas & "Numerico20" & Comillas & ", " & "Texto8, " & Comillas & "Texto9" & Comillas & ", " &
                                    Comillas & "Numerico10" & Comillas & ", " & "Texto12, " & Comillas & "Numerico13" & Comillas & ", " &
                                    Comillas & "Numerico23" & Comillas & ", " & "Texto11, " & Comillas & "Numerico11" & Comillas & ", " &
                                    Comillas & "Numerico22" & Comillas & ", " & "Texto28, " & Comillas & "Numerico21" & Comillas & ", " &
                                    Comillas & "Numerico26" & Comillas & ", " & "count(*) As rowcount FROM " & Comillas & tabla & Comillas & " WHERE " & Comillas & "Numerico11" & Comillas & "=" + NumeroVentaImprimir.ToString + " GROUP BY " & Comillas & "Numerico20" & Comillas & ", " & Comillas & "Numerico22" & Comillas & ", " & Comillas & "Numerico23" & Comillas & ", " &
                                                Comillas & "Numerico13" & Comillas & ", " & "Texto8, " & Comillas & "Texto9" & Comillas & ", " &
                                                Comillas & "Numerico10" & Comillas & ", " & "Texto12, " & Comillas & "Numerico11" & Comillas & ", " &
                                                Comillas & "Texto28" & Comillas & ", " & Comillas & "Numerico21" & Comillas & ", " & Comillas & "Numerico26" & Comillas & ", " & "Texto11, " & "Texto14, " & "Texto15"
        Else

            SelectResumenFactura = "SELECT " & Comillas & "Texto14" & Comillas & ", " & "Texto15, " & Comillas & "Numerico21" & Comillas & ", " & Comillas & "Numerico22" & Comillas & " FROM " & Comillas & tabla & Comillas + " WHERE " & Comillas & "Numerico11" & Comillas & "=" + NumeroVentaImprimir.ToString

        End If

        Dim LecturaLineaDetalleFac As System.Data.DataTableReader
        LecturaLineaDetalleFac = ConsultaBD_DataTableReader(SelectResumenFactura)

        Do While LecturaLineaDetalleFac.Read

            Dim DatoLinea As New DatosListados
            ' Text columns are assigned to numeric fields by implicit conversion, so Texto14 and
            ' Texto15 must hold values that convert to numbers, or the assignment throws.
            DatoLinea.Numerico1 = LecturaLineaDetalleFac("Texto14")
            DatoLinea.Numerico2 = LecturaLineaDetalleFac("Texto15")
            DatoLinea.Numerico3 = LecturaLineaDetalleFac("Numerico21")
            DatoLinea.Numerico4 = LecturaLineaDetalleFac("Numerico22")
            DatoLinea.Texto34 = CifNegocio
            DatoLinea.Numerico30 = NumeroDecimales
            SubListaElementos.Add(DatoLinea)
        Loop

        InfoSubListado()
        InfoObservaciones()

        Dim ConceptosCobros As String = ""
        Dim tieneCobros As Boolean = False

        If Not esPresupuesto Then

            ' The starting amount is the first line item's Numerico11, which was copied from the
            ' header, or 0.0 when the document has no lines.
            Dim importePendiente As Double = If(ListaElementos.Count > 0, ListaElementos(0).Numerico11, 0.0)
            Dim facturaPendiente As Boolean = False

            Dim consultaCobros As String = "SELECT Numerico15 FROM Factura_Cabecera WHERE Numerico11=" & NumeroVentaImprimir
            Dim LecturaCobros As System.Data.DataTableReader
            LecturaCobros = ConsultaBD_DataTableReader(consultaCobros)
            If LecturaCobros.Read Then
                ' A header Numerico15 of zero marks the invoice as pending, and the payment
                ' records are then searched. Any other value counts as already collected. With no
                ' header row, neither flag is set.
                If LecturaCobros("Numerico15") = 0 Then
                    facturaPendiente = True
                Else
                    tieneCobros = True
                End If
            End If

            If facturaPendiente Then

                Dim esTicket As Boolean = True
                ' This block runs only for invoices, and for invoices tabla is always
                ' Factura_Detalle. So esTicket is False here, and the Boolean becomes the text
                ' 'False' in the Texto5 filter.
                If tabla = "Factura_Detalle" Then
                    esTicket = False
                Else
                    esTicket = True
                End If

                consultaCobros = "SELECT * FROM Facturas_Pagos WHERE Numerico1=" & NumeroVentaImprimir & " AND Texto5='" & esTicket & "'"
                consultaCobros += " ORDER BY Fecha1"
                LecturaCobros = ConsultaBD_DataTableReader(consultaCobros)
                Dim tablaCobros As System.Data.DataTable = ConsultaBD_DataTable(consultaCobros)

                If tablaCobros.Rows.Count > 0 Then
                    tieneCobros = True
                    ' Payments are applied in Fecha1 order, and each one takes its Numerico2 off
                    ' the amount with rounding. For example, 100 minus 40 and then 25.5 leaves
                    ' 34.5. ConceptosCobros is overwritten on each pass, so it ends with the
                    ' latest payment's Texto1.
                    For Each filaCobro As DataRow In tablaCobros.Rows
                        importePendiente = Math.Round(importePendiente - filaCobro("Numerico2"), NumeroDecimales, MidpointRounding.AwayFromZero)
                        ConceptosCobros = CStr(filaCobro("Texto1"))
                    Next
                End If

                ' With MuestraPagos set, "Factura pagada" overwrites the Texto16 document type
                ' assigned in the header loop.
                If MuestraPagos Then
                    For Each DetallePago As DatosListados In ListaElementos
                        DetallePago.Texto16 = "Factura pagada"
                    Next
                End If

            End If

        End If

        ' With no collections recorded, a forfait document gets two notes (payment form and
        ' concept). Anything else gets a single pending note. UnicoPago already starts with a
        ' space, so the first note reads "Forma de pago:  Forfait".
        If Not tieneCobros Then
            If UnicoPago.Length > 0 Then
                Dim Observacion As New DatosListados
                Observacion.Texto1 = "Forma de pago: " & UnicoPago
                listaObservaciones.Add(Observacion)
                Observacion = New DatosListados
                Observacion.Texto1 = "Concepto: " & ConceptoPagos
                listaObservaciones.Add(Observacion)
            Else
                Dim ObservacionDocumento As New DatosListados
                ObservacionDocumento.Texto1 = IIf(esPresupuesto, "Presupuesto", "Factura") & " pendiente de cobro"
                listaObservaciones.Add(ObservacionDocumento)
            End If
        End If

        ' Every line item carries the last payment concept found. It stays empty when no payment
        ' rows were read.
        For Each Detalle2 As DatosListados In ListaElementos
            Detalle2.Texto50 = ConceptosCobros
        Next

        ' The lists are handed over by reference to the class members that the report reads.
        listaResultado = ListaElementos
        listaSubInforme = SubListaElementos

        ' TieneIRPF is only ever set to True here, never reset. A False value therefore has to
        ' come from outside before the call.
        If Not valorIRPF = 0 Then
            TieneIRPF = True
        End If

    End Sub

End Class

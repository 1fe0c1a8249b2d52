' Builds the rows for a workshop budget or ticket printout, choosing budget or ticket tables by
' esPresupuesto. It reads each sale line into a DatosListados and adds up the base, tax and total
' amounts. It then reads one header row and stamps totals, workshop, vehicle, client and staff
' fields onto every line. Next it loads payment rows into a sub-report list, appends footer rows
' to listaObservaciones and, for tickets, can render a TicketBAI QR image. It fills translated
' labels and publishes the results through listaResultado and listaSubInforme, reading shared
' class state such as NumeroVentaImprimir, conexionBD and the workshop fields.
Imports System.IO
Imports ThoughtWorks.QRCode.Codec

Partial Public Class GenerarListado

    ''' <summary>
    ''' Produces no return value; its output is the shared listaResultado, listaSubInforme and
    ''' listaObservaciones lists, plus TieneIRPF, which is set only when a non-zero kilometre value
    ''' is found.
    ''' </summary>
    Public Sub CrearListadoPresupuestoTalleres()
        Dim strCC As String = ccTaller
        Dim blnClientePrincipal As Boolean = False
        Dim listaDatos As New List(Of DatosListados)
        Dim strDatosVehiculo As String = ""
        Dim dbCAE As Double = 0
        Dim dbcuotaIva As Double = 0
        Dim dbImporteSinIva As Double = 0
        Dim dbImporteFinal As Double = 0
        Dim dtFechaHora As Date = Date.Now
        Dim strObservacion As String = ""
        Dim strPagos As String = ""
        Dim blnSinDatosFiscales As Boolean = False
        ' Every query below is built from these two table names, so the budget/ticket switch must
        ' happen before any SQL text is assembled.
        Dim strNombreTablaMTO As String = NOMBRE_TABLA_MTO
        Dim strNombreTablaRef As String = NOMBRE_TABLA_REF
        If Not esPresupuesto Then
            strNombreTablaMTO = NOMBRE_TABLA_TICKET_MTO
            strNombreTablaRef = NOMBRE_TABLA_TICKET_REF
        End If

        ' blnSinDatosFiscales stays False for tickets, so it only changes which header columns
        ' feed Texto10 to Texto15 when printing a budget.
        If esPresupuesto Then
            blnSinDatosFiscales = UsarDatosEnvio()
        End If
        ' strNumeroEncargo is empty whatever the comparison below gives, and that empty value is
        ' what reaches Texto36.
        Dim strNumeroEncargo As String = ""
        If UCase(cf710def0ba9bcba031946de8b827e50b) = "" Then
            strNumeroEncargo = ""
        End If
        ' This flag is fixed once for the whole document. When False, each line's tax shows the
        ' equivalence surcharge. When True, the first header row's surcharge is taken off the
        ' totals, Texto31 gets DEFAULT_IVA, and the payments come from the _ti table.
        c0e775aa3227c53b1d386302ba5618491 = c585d45ac9b0da3ad5e6d3d4a1b23cd54(strNombreTablaMTO, NumeroVentaImprimir)
        Dim strDependeciaTaller As String = ObtenerRegTaller(conexionBD)
        ' Stays 0 for budgets. For tickets, a value above 0 replaces all footer observations with
        ' the single client-data row built from strDatosClientes.
        Dim intTipoFactura As Integer = 0
        Dim strDatosClientes As String = ""
        If Not esPresupuesto Then
            intTipoFactura = ObtenertipoFacturaTaller(conexionBD, strNombreTablaMTO, NumeroVentaImprimir)
        End If

        ' The LEFT JOIN keeps sale lines that have no reference row, so desArticulo can come back
        ' null. The sale number is concatenated straight into the SQL text.
        Dim consultaSQL As String = "SELECT " & strNombreTablaMTO & ".NroVenta, " & strNombreTablaMTO & ".CodArticulo, " & strNombreTablaMTO & ".CantConsum, " & strNombreTablaMTO & ".PreUniConIva, " & strNombreTablaMTO & ".MtoBaseImp, " & strNombreTablaMTO & ".PorcIva, " & strNombreTablaMTO & ".CuotaIva, " & strNombreTablaMTO & ".MtoOpcItem, " & strNombreTablaMTO & ".MtoDto1, " & strNombreTablaMTO & ".MtoDto2, " & strNombreTablaMTO & ".Porc_Dto1, " & strNombreTablaMTO & ".Porc_Dto2, " & strNombreTablaMTO & ".ItemMO, " & strNombreTablaMTO & ".MtoTotal, " & strNombreTablaRef & ".desArticulo, " & strNombreTablaMTO & ".MtoBaseImp, " & strNombreTablaMTO & ".PorcRecargoEq, " & strNombreTablaMTO & ".CuotaRecargoEq, " & strNombreTablaMTO & ".PreUniSinIva," & strNombreTablaMTO & ".PorcDtoComer" & vbCrLf & " FROM " & strNombreTablaMTO & " LEFT JOIN " & strNombreTablaRef & " ON " & strNombreTablaMTO & ".CodArticulo = " & strNombreTablaRef & ".CodArticulo " & " WHERE " & strNombreTablaMTO & ".NroVenta = " & NumeroVentaImprimir
        ' Only tickets are ordered, by section and then article. Budget lines come back in
        ' whatever order the database returns them.
        If Not esPresupuesto Then
            Dim strOrdenadorTicket As String = "order by codseccion, " & strNombreTablaMTO & ".CodArticulo"
            consultaSQL &= strOrdenadorTicket
        End If

        Dim dtrDato As Data.DataTableReader = conexionBD.ConsultaBD_DataTableReader(consultaSQL)
        ' One DatosListados per sale line. The running totals below are kept in the same pass, so
        ' listaDatos and the totals always cover the same rows.
        While dtrDato.Read()
            Dim datos As New DatosListados
            datos.Numerico1 = NumeroVentaImprimir
            datos.Texto71 = obtenerNombreSeccion(dtrDato("codseccion"), dtrDato("TipoRegistro"))
            datos.Texto18 = dtrDato("CodArticulo")
            datos.Texto19 = dtrDato("desArticulo")
            ' The check is case-sensitive and latches: once any description contains "ALQUILER",
            ' later lines are no longer tested.
            If Not blnClientePrincipal Then
                If dtrDato("desArticulo").ToString.Contains("ALQUILER") Then
                    blnClientePrincipal = True
                End If
            End If
            datos.Numerico2 = dtrDato("CantConsum")
            datos.Numerico3 = dtrDato("preuniconiva")
            datos.Numerico4 = dtrDato("MtoBaseImp")
            datos.Numerico5 = dtrDato("porciva")
            datos.Numerico6 = dtrDato("cuotaIva")

            ' For example, cuotaIva 21 and cuotarecargoeq 5.2 give a shown line tax of 26.2. The
            ' document totals below still add only cuotaIva.
            If Not c0e775aa3227c53b1d386302ba5618491 Then
                datos.Numerico6 = dtrDato("cuotaIva") + dtrDato("cuotarecargoeq")
            End If
            datos.Texto30 = ""
            ' The task label is built first. A non-null TipoOperacion then overwrites it
            ' completely (assignment, not append) with " T-" plus the operation, so operation wins
            ' over task.
            If Not esPresupuesto Then
                If Not IsDBNull(dtrDato("CodTareaTaller")) Then
                    datos.Texto30 = "T-" & dtrDato("CodTareaTaller")
                    If Not IsDBNull(dtrDato("DesTareaTaller")) Then
                        datos.Texto30 &= " " & dtrDato("DesTareaTaller")
                    End If
                End If
                If Not IsDBNull(dtrDato("TipoOperacion")) Then
                    datos.Texto30 = " T-" & dtrDato("TipoOperacion")
                    If Not IsDBNull(dtrDato("DesTipoOperacion")) Then
                        datos.Texto30 &= " " & dtrDato("DesTipoOperacion")
                    End If
                End If
            End If

            ' Two lines with base 100 and tax 21, and base 50 and tax 10.5, give dbImporteSinIva
            ' 150, dbcuotaIva 31.5 and dbImporteFinal 181.5.
            dbcuotaIva += dtrDato("cuotaIva")
            dbImporteFinal += dtrDato("cuotaIva") + dtrDato("MtoBaseImp")
            dbImporteSinIva += dtrDato("MtoBaseImp")
            listaDatos.Add(datos)
        End While
        dtrDato.Close()

        ' The default template image is used unless the workshop's logo file actually exists under
        ' the Imagenes folder.
        Dim strRutaLogo As String = Application.StartupPath & "\imagenes\plantillaFactura.png"
        If Not IsDBNull(rutaLogotipoTaller) OrElse rutaLogotipoTaller.Length > 0 Then
            Dim strRutaLogo2 As String = System.Windows.Forms.Application.StartupPath & "\Imagenes\" & rutaLogotipoTaller
            If File.Exists(strRutaLogo2) Then
                strRutaLogo = System.Windows.Forms.Application.StartupPath & "\Imagenes\" & rutaLogotipoTaller
            End If
        End If
        ' This second query covers the same sale number, but only its first row is read. That row
        ' supplies the header values copied onto every report line.
        consultaSQL = "Select " & strNombreTablaMTO & ".codarticulo, " & strNombreTablaMTO & ".PreUniConIva, " & strNombreTablaMTO & ".CantConsum, " & strNombreTablaMTO & ".MtoTotal, tArticulos.desArticulo, " & strNombreTablaMTO & ".baseImponibleRetenido, " & strNombreTablaMTO & ".PorcentajeIRPF, " & strNombreTablaMTO & ".CuotaIRPF, " & strNombreTablaMTO & ".fechaUltimaVenta, " & strNombreTablaMTO & ".CostUni" & vbCrLf
        consultaSQL &= " , " & strNombreTablaRef & ".Referencia, " & strNombreTablaMTO & ".NroVenta, " & strNombreTablaRef & ".CodFabricante, " & strNombreTablaMTO & ".preunisiniva" & vbCrLf
        If Not esPresupuesto Then
            consultaSQL &= ", " & strNombreTablaMTO & ".NumAlbaran" & vbCrLf
        End If
        If esPresupuesto Then
            consultaSQL &= ", " & strNombreTablaMTO & ".TipoRegistro" & vbCrLf
        End If
        consultaSQL &= " From " & strNombreTablaMTO & " LEFT JOIN " & strNombreTablaRef & " ON " & strNombreTablaMTO & ".CodArticulo = " & strNombreTablaRef & ".CodArticulo" & vbCrLf
        consultaSQL &= "  WHERE " & strNombreTablaMTO & ".NroVenta = " & NumeroVentaImprimir

        dtrDato = conexionBD.ConsultaBD_DataTableReader(consultaSQL)
        ' If the sale has no rows, the loop below is skipped and the lines keep only their
        ' per-line fields and default totals.
        If dtrDato.Read() Then

            ' Kms_Rev is checked after Kilometros, so a non-zero Kms_Rev wins. Whichever value is
            ' kept in dbCAE also decides TieneIRPF at the end.
            If Not IsDBNull(dtrDato("Kilometros")) Then
                If dtrDato("Kilometros") <> 0 Then
                    strDatosVehiculo = DECIMAL_KILOMETROS_TEXTO
                    dbCAE = dtrDato("Kilometros")
                End If
            End If
            If Not IsDBNull(dtrDato("Kms_Rev")) Then
                If dtrDato("Kms_Rev") <> 0 Then
                    strDatosVehiculo = DECIMAL_KILOMETROS_TEXTO
                    dbCAE = dtrDato("Kms_Rev")
                End If
            End If
            ' Only the first row's recargo is taken off the totals. dbcuotaIva is rounded to
            ' numeroDecimales decimals with midpoints away from zero: at two
            ' decimals, 0.125 becomes 0.13. dbImporteFinal is not rounded.
            If c0e775aa3227c53b1d386302ba5618491 Then
                dbImporteFinal -= dtrDato("cuotarecargoeq")
                dbcuotaIva = Math.Round(dbcuotaIva - dtrDato("cuotarecargoeq"), numeroDecimales, MidpointRounding.AwayFromZero)
            End If

            ' A null insurer id is passed as -1.
            Dim strAutorizacion As String = obtnerNombreAseguradora(IIf(IsDBNull(dtrDato("IdAseg")), -1, dtrDato("IdAseg")))

            ' The report reads header data from each detail row, so the same totals, workshop and
            ' header values are copied onto every line.
            For Each objeto As DatosListados In listaDatos
                ' Texto31 is the DEFAULT_IVA constant when the flag is set, otherwise the rounded
                ' tax total.
                objeto.Texto31 = IIf(c0e775aa3227c53b1d386302ba5618491, DEFAULT_IVA, dbcuotaIva)
                objeto.Numerico30 = numeroDecimales
                objeto.Numerico7 = dbImporteFinal
                objeto.Numerico8 = dbImporteSinIva
                objeto.Numerico9 = dbcuotaIva
                objeto.Numerico10 = dtrDato("PreUniSinIva")
                objeto.Numerico11 = dtrDato("PreUniConIva")
                objeto.Texto21 = strDatosVehiculo
                objeto.Numerico20 = dbCAE

                objeto.Fecha1 = dtrDato.Item("FechaUltimaVenta")
                objeto.Texto20 = c6e3064531f2ce6d95cc4e9a9f9ee61d3
                objeto.Texto41 = strAutorizacion
                objeto.Texto42 = IIf(IsDBNull(dtrDato("CodFabricante")), "", dtrDato("CodFabricante"))
                ' Staff fields depend on CostUni. When it is positive they come from
                ' ficha_registro if the cff963fbe0dfda06ce4d91812d03d3891 flag is set and a row
                ' exists, and from header columns otherwise. When CostUni is zero or negative,
                ' Texto8 is "Albaran" and Texto9 to Texto15 are blanked.
                If dtrDato("CostUni") > 0 Then
                    Dim strAritComprador As String = ""
                    Dim strAritResponsable = ""
                    Dim strAritJefeEquipo = ""
                    Dim strAritJefeTaller = ""
                    Dim strAritRecepcionista = ""
                    Dim strSeccionComprador = ""
                    Dim strSeccionResponsable = ""
                    Dim strSeccionJefeTaller = ""
                    Dim strSeccionRecepcionista = ""
                    Dim blnFichaRegistroEncontrado = False
                    If cff963fbe0dfda06ce4d91812d03d3891 Then

                        ' The same query runs once per line with the same sale number, so every
                        ' line receives identical staff values.
                        Dim strSQL As String = "select codarticulo, AritComprador, AritReceptor, AritResponsablePiezas, AritJefeEquipo, AritJefeTaller, SeccionComprador, SeccionReceptor, SeccionResponsablePiezas, SeccionJefeEquipo, SeccionJefeTaller from ficha_registro where NumeroLinea = " & NumeroVentaImprimir & ";"
                        Dim dtrFichaRegistro As Data.DataTableReader = conexionBD.ConsultaBD_DataTableReader(strSQL)

                        If dtrFichaRegistro.Read Then

                            strAritComprador = IIf(IsDBNull(dtrFichaRegistro("AritComprador")), "", dtrFichaRegistro("AritComprador"))
                            strAritRecepcionista = IIf(IsDBNull(dtrFichaRegistro("AritReceptor")), "", dtrFichaRegistro("AritReceptor"))
                            strAritResponsable = IIf(IsDBNull(dtrFichaRegistro("AritResponsablePiezas")), "", dtrFichaRegistro("AritResponsablePiezas"))
                            strAritJefeTaller = IIf(IsDBNull(dtrFichaRegistro("AritJefeTaller")), "", dtrFichaRegistro("AritJefeTaller"))
                            strSeccionJefeTaller = IIf(IsDBNull(dtrFichaRegistro("SeccionJefeTaller")), "", dtrFichaRegistro("SeccionJefeTaller"))
                            strSeccionResponsable = IIf(IsDBNull(dtrFichaRegistro("SeccionResponsablePiezas")), "", dtrFichaRegistro("SeccionResponsablePiezas"))
                            strSeccionRecepcionista = IIf(IsDBNull(dtrFichaRegistro("SeccionReceptor")), "", dtrFichaRegistro("SeccionReceptor"))
                            strSeccionComprador = IIf(IsDBNull(dtrFichaRegistro("SeccionComprador")), "", dtrFichaRegistro("SeccionComprador"))
                            strAritJefeEquipo = IIf(IsDBNull(dtrFichaRegistro("AritJefeEquipo")), "", dtrFichaRegistro("AritJefeEquipo"))
                            ' Only a found row switches the source. With the flag off, or no
                            ' matching row, the header columns are used instead.
                            blnFichaRegistroEncontrado = True
                        End If
                        dtrFichaRegistro.Close()

                    End If
                    If blnFichaRegistroEncontrado Then
                        objeto.Texto8 = strAritComprador
                        objeto.Texto9 = strSeccionJefeTaller
                        objeto.Texto10 = strAritRecepcionista
                        objeto.Texto11 = strSeccionResponsable
                        objeto.Texto12 = strSeccionComprador
                        objeto.Texto13 = strSeccionRecepcionista
                        objeto.Texto14 = strAritResponsable
                        objeto.Texto15 = strAritJefeTaller
                        objeto.Texto45 = strAritJefeEquipo
                    Else
                        objeto.Texto8 = IIf(IsDBNull(dtrDato("CodResp1")), "", dtrDato("CodResp1"))
                        objeto.Texto9 = IIf(IsDBNull(dtrDato("CodFamilia")), "", dtrDato("CodFamilia"))
                        objeto.Texto11 = IIf(IsDBNull(dtrDato("CodResp2")), "", dtrDato("CodResp2"))
                        ' A budget printed without fiscal data shows delivery-note columns in
                        ' Texto10 to Texto15. Other documents show vehicle-style columns in those
                        ' fields.
                        If esPresupuesto And blnSinDatosFiscales Then
                            objeto.Texto10 = IIf(IsDBNull(dtrDato("NumAlbaran")), "", dtrDato("NumAlbaran"))
                            objeto.Texto12 = IIf(IsDBNull(dtrDato("FechaAlbaran")), "", dtrDato("FechaAlbaran"))
                            objeto.Texto13 = IIf(IsDBNull(dtrDato("CodResp3")), "", dtrDato("CodResp3"))
                            objeto.Texto14 = IIf(IsDBNull(dtrDato("OpeLavado")), "", dtrDato("OpeLavado"))
                            objeto.Texto15 = IIf(IsDBNull(dtrDato("TipoAlbaran")), "", dtrDato("TipoAlbaran"))
                        Else
                            objeto.Texto10 = IIf(IsDBNull(dtrDato("CodGama")), "", dtrDato("CodGama"))
                            objeto.Texto12 = IIf(IsDBNull(dtrDato("FechaRegistro")), "", dtrDato("FechaRegistro"))
                            objeto.Texto13 = IIf(IsDBNull(dtrDato("CodResp2")), "", dtrDato("CodResp2"))
                            objeto.Texto14 = IIf(IsDBNull(dtrDato("Transmision")), "", dtrDato("Transmision"))
                            objeto.Texto15 = IIf(IsDBNull(dtrDato("Combustible")), "", dtrDato("Combustible"))
                        End If
                        objeto.Texto45 = IIf(IsDBNull(dtrDato("OpeLavado")), "", dtrDato("OpeLavado"))
                    End If

                Else
                    objeto.Texto8 = "Albaran"
                    objeto.Texto9 = ""
                    objeto.Texto10 = ""
                    objeto.Texto11 = ""
                    objeto.Texto12 = ""
                    objeto.Texto13 = ""
                    objeto.Texto14 = ""
                    objeto.Texto15 = ""
                End If

                objeto.Texto16 = IIf(esPresupuesto, DESCRIPCION_SINFICHA, DESCRICPION_TICKET)
                ' Each workshop field falls back to its DEFAULT_ constant when empty. Texto4 and
                ' Texto25 to Texto27 fall back to an empty string instead.
                objeto.Texto1 = IIf(strCC.Length = 0, DEFAULT_CC_TALLER, strCC)
                objeto.Texto2 = IIf(razonSocialTaller.Length = 0, DEFAULT_RAZON_TALLER, razonSocialTaller)
                objeto.Texto7 = IIf(cifTaller.Length = 0, DEFAULT_CIF_TALLER, cifTaller)
                objeto.Texto3 = IIf(direccionTaller.Length = 0, DEFAULT_DIRECCION_TALLER, direccionTaller)
                objeto.Texto6 = IIf(poblacionTaller.Length = 0, DEFAULT_POBLACION_TALLER, poblacionTaller)
                objeto.Texto4 = IIf(cdc2b07a1a36983be7d35e8ab02320aca.Length = 0, "", cdc2b07a1a36983be7d35e8ab02320aca)
                objeto.Texto5 = IIf(provinciaTaller.Length = 0, DEFAULT_PROVINCIA_TALLER, provinciaTaller)
                objeto.Texto70 = DEFAULT_DESC_DEP & IIf(strDependeciaTaller.Length = 0, "", strDependeciaTaller)
                objeto.Texto25 = IIf(cf710def0ba9bcba031946de8b827e50b.Length = 0, "", cf710def0ba9bcba031946de8b827e50b)
                objeto.Texto26 = IIf(cd794c4740fe7f8a3463dbbdafd1072ff.Length = 0, "", cd794c4740fe7f8a3463dbbdafd1072ff)
                objeto.Texto27 = IIf(cf06301643c4a752c31f1d44db7e17bcc.Length = 0, "", cf06301643c4a752c31f1d44db7e17bcc)
                objeto.Texto34 = c6ad05be2d20c716040996740d9aa2b9e
                objeto.Texto35 = strRutaLogo
                objeto.Texto36 = strNumeroEncargo
                ' With the cc1059f046a66942bdf91887bf2fb512c flag set, Texto17 starts as the sale
                ' year plus FORMATO_FACTURA_ANO. Tickets then append
                ' c02d83332275ed3e6f4942a8b4eb8f6c3 and, if the text is non-empty, the format
                ' again plus padding.
                objeto.Texto17 = IIf(cc1059f046a66942bdf91887bf2fb512c, Year(dtrDato("FechaUltimaVenta")) & FORMATO_FACTURA_ANO, "")
                If Not esPresupuesto Then
                    objeto.Texto17 &= c02d83332275ed3e6f4942a8b4eb8f6c3
                    If objeto.Texto17.Length > 0 Then
                        objeto.Texto17 &= FORMATO_FACTURA_ANO
                        ' Str puts a leading space before positive numbers, so sale 123 gives "
                        ' 123", length 4. The loop runs from 0 to 4 and appends 5 spaces. Past 9
                        ' characters it appends none.
                        For i As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            objeto.Texto17 &= " "
                        Next
                    End If
                End If

                ' Vehicle and client data load only for a positive kilometre value. The client
                ' fields are read right after CargarDatosVehiculo and obtnerDatosClienteXVehiculo
                ' are called, and both calls repeat for every line.
                If Not IsDBNull(dtrDato("Kilometros")) Then
                    If dtrDato("Kilometros") > 0 Then
                        CargarDatosVehiculo(dtrDato("Kilometros"))
                        ' strDatosClientes keeps the value from the last line. It is used in the
                        ' footer only when intTipoFactura is above 0.
                        strDatosClientes = obtnerDatosClienteXVehiculo(dtrDato("Kilometros"))
                        objeto.Texto48 = IIf(nombreCliente.Length = 0, DEFAULT_NOMBRE_CLIENTE, nombreCliente)
                        objeto.Texto43 = IIf(telefonoCliente.Length = 0, DEFAULT_TELEFONO, telefonoCliente)
                        objeto.Texto44 = IIf(direccionCliente.Length = 0, DEFAULT_DIRECCION_CLIENTE, direccionCliente)
                        objeto.Texto47 = IIf(c480992aaac6bfc4ce381199b7589b72a.Length = 0, "", c480992aaac6bfc4ce381199b7589b72a)
                        objeto.Texto46 = IIf(cb9fda8c1b4600d70834c493b71d9154f.Length = 0, "", cb9fda8c1b4600d70834c493b71d9154f)

                        objeto.Texto69 = IIf(IsDBNull(dtrDato("obsVehiculo")), "", dtrDato("obsVehiculo"))
                    End If
                End If

                objeto.Texto22 = cbfe248822a83bba82b8e0461c792ddc2
                objeto.Texto28 = cd789245cf5eb3f553ba2a1f240704976
                objeto.Numerico29 = ca5ee65be9a291b7328e843291c469d6a
                objeto.Numerico28 = c8e40eb986313337bcfae60940e5f733f
                ' A Factura value of -1 sets strObservacion. That value later decides which footer
                ' rows are written.
                If Not IsDBNull(dtrDato("Factura")) Then
                    If dtrDato("Factura") = -1 Then
                        strObservacion = PATERN_TALLER
                    End If
                End If
                ' Built from the same header row on each pass, so every iteration yields the same
                ' text: a leading space, then the cost centre, cell number and work order run
                ' together.
                If Not esPresupuesto Then
                    strPagos = " " & IIf(IsDBNull(dtrDato("CentroCosteImputado")), "", dtrDato("CentroCosteImputado"))
                    strPagos &= IIf(IsDBNull(dtrDato("num_Celula")), "", dtrDato("num_Celula"))
                    strPagos &= IIf(IsDBNull(dtrDato("num_OT")), "", dtrDato("num_OT"))
                End If
                If esPresupuesto Then
                    ' Budgets append the workshop order number to Texto22 after it has been reset
                    ' from cbfe248822a83bba82b8e0461c792ddc2 for this line, so it is not appended
                    ' twice.
                    If Not IsDBNull(dtrDato("NumeroPedidoTaller")) Then
                        objeto.Texto22 &= DEFAULT_PEDIDO_TALLER & dtrDato("NumeroPedidoTaller")
                    End If
                End If

            Next
        End If
        dtrDato.Close()

        Dim listaSubDatos As New List(Of DatosListados)
        ' The flag picks the payments table. Grouping by TipoFinanciacion gives one sub-report row
        ' per financing type, with the highest type first.
        If Not c0e775aa3227c53b1d386302ba5618491 Then
            consultaSQL = "select * from  tbl_lin_ventas_pagos_t where num_OT=" & strNombreTablaRef & NumeroVentaImprimir
        Else
            consultaSQL = "select * from tbl_lin_ventas_pagos_ti where num_OT=" & strNombreTablaRef & NumeroVentaImprimir
        End If
        consultaSQL &= " group by TipoFinanciacion order by TipoFinanciacion desc;"

        dtrDato = conexionBD.ConsultaBD_DataTableReader(consultaSQL)
        While dtrDato.Read()
            Dim datos As New DatosListados()
            ' Each payment row carries the same Texto34 and decimal count as the main lines, so
            ' the sub-report formats amounts the same way.
            datos.Numerico1 = dtrDato("TipoFinanciacion")
            datos.Numerico2 = dtrDato("CtdadPagos")
            datos.Numerico3 = dtrDato("ImportePagos")
            datos.Numerico4 = dtrDato("FechaPagos")
            datos.Texto34 = c6ad05be2d20c716040996740d9aa2b9e
            datos.Numerico30 = numeroDecimales
            listaSubDatos.Add(datos)
        End While
        dtrDato.Close()
        ' The footer rows added below are appended to listaObservaciones after this call returns.
        CrearObservacionesVenta()
        If intTipoFactura > 0 Then
            Dim objeto As New DatosListados
            objeto.Texto1 = strDatosClientes
            listaObservaciones.Add(objeto)
        Else
            Dim Validar As Boolean = False
            If Not esPresupuesto Then
                ' The starting balance is the first row's PreUniConIva, or 0 with no sale line.
                Dim DtosT As DatosListados = If(listaDatos.Count > 0, listaDatos(0), New DatosListados)
                ' This holds the running balance that each deduction row below reduces.
                Dim areaNeumaticos As Double = DtosT.Numerico11
                Dim Validar_Si_Se_Deja_En_Blanco_81 As Boolean = False
                consultaSQL = "select * from " & strNombreTablaMTO & " where NroVenta= " & NumeroVentaImprimir
                dtrDato = conexionBD.ConsultaBD_DataTableReader(consultaSQL)
                If dtrDato.Read() Then
                    ' FormatoTicket 0 means outstanding rows are looked up. Any other value sets
                    ' Validar, which suppresses the generic footer.
                    If dtrDato("FormatoTicket") = 0 Then
                        Validar_Si_Se_Deja_En_Blanco_81 = True
                    Else
                        Validar = True
                    End If
                End If
                If Validar_Si_Se_Deja_En_Blanco_81 Then
                    Dim Observa_81 As Boolean = True
                    If strNombreTablaMTO = NOMBRE_TABLA_TICKET_MTO Then
                        Observa_81 = False
                    Else
                        Observa_81 = True
                    End If
                    consultaSQL = "select codresp1 from tmp_mto_ventacarac_num where nroventa = " & NumeroVentaImprimir & CStr(Observa_81) & " ';"
                    dtrDato = conexionBD.ConsultaBD_DataTableReader(consultaSQL)
                    Dim numrw As DataTable = conexionBD.ConsultaBD_DataTable(consultaSQL)
                    ' Validar becomes True only when rows exist. With none, the generic footer
                    ' below is still written.
                    If numrw.Rows.Count > 0 Then
                        Validar = True
                        For Each row As DataRow In numrw.Rows
                            ' Starting at 100, codresp1 values of 30 and then 20.5 leave balances
                            ' of 70 and 49.5. Each row adds an observation of the form "date:
                            ' amount defect balance".
                            areaNeumaticos = Math.Round(areaNeumaticos - row("codresp1"), numeroDecimales, MidpointRounding.AwayFromZero)
                            Dim objeto As New DatosListados
                            objeto.Texto1 = row("FechaUltimaVenta") & ": " & row("codresp1") & " " & row("desperfecto") & " " & areaNeumaticos
                            listaObservaciones.Add(objeto)
                        Next
                    End If

                    ' This only relabels Texto16 on every line. The payment rows themselves
                    ' already come from listaSubDatos.
                    If MuestraPagos Then
                        For Each dato As DatosListados In listaDatos

                            dato.Texto16 = "INFORMACION DE PAGOS"

                        Next
                    End If
                End If
            End If
            ' With strObservacion set, two footer rows are added: the observation, then the
            ' payment references. Otherwise one row with the document description and
            ' TEXTO_OBSERVACION_PIE_NULO is added.
            If Not Validar Then
                If strObservacion.Length > 0 Then
                    Dim objeto As New DatosListados
                    objeto.Texto1 = TEXTO_OBSERVACION_PIE & strObservacion

                    listaObservaciones.Add(objeto)
                    objeto = New DatosListados
                    objeto.Texto1 = TEXTO_OBSERVACION_PIE_PAGOS & strPagos
                    listaObservaciones.Add(objeto)
                Else
                    Dim objeto As New DatosListados
                    objeto.Texto1 = IIf(esPresupuesto, DESCRIPCION_SINFICHA, DESCRICPION_TICKET) & TEXTO_OBSERVACION_PIE_NULO
                    listaObservaciones.Add(objeto)
                End If
            End If
        End If

        If Not esPresupuesto Then
            ' TicketBAI data is used only for tickets. If no Facturas_TicketBai row exists, both
            ' QR strings stay empty and nothing is stamped or drawn.
            If TicketbaiActivado Then
                Dim strNumeroQR As String = ""
                Dim strTextoQR As String = ""
                If TicketbaiActivado Then
                    Dim dtrDatosFacturaTKBAI As Data.DataTableReader = conexionBD.ConsultaBD_DataTableReader("select * from Facturas_TicketBai where Nroventa=" & NumeroVentaImprimir)
                    If dtrDatosFacturaTKBAI.Read() Then
                        strNumeroQR = IIf(IsDBNull(dtrDatosFacturaTKBAI.Item("QR")), "", dtrDatosFacturaTKBAI.Item("QR"))
                        strTextoQR = IIf(IsDBNull(dtrDatosFacturaTKBAI.Item("TextoQR")), "", dtrDatosFacturaTKBAI.Item("TextoQR"))
                    End If
                    dtrDatosFacturaTKBAI.Close()
                End If

                ' Texto32 gets the stored QR value. The encoded image built from TextoQR goes to
                ' Texto33 separately.
                If strNumeroQR.Length > 0 Then
                    For Each objeto As DatosListados In listaDatos

                        objeto.Texto32 = strNumeroQR
                    Next
                End If

                ' heightTxt starts at 30 and is replaced by the generated image height when
                ' encoding succeeds.
                Dim heightTxt As Single = 30
                Dim strTxtQR As String = strTextoQR

                If strTxtQR.Length > 0 Then
                    ' The colours are built as ARGB integers and turned back into Color values:
                    ' opaque white background and opaque black modules.
                    Dim sf As Color = Color.FromArgb(255, 255, 255, 255)
                    Dim ColorFondoTKBAI As Integer = sf.ToArgb()
                    sf = Color.FromArgb(255, 0, 0, 0)
                    Dim ColorCaracteresTKBAI As Integer = sf.ToArgb()
                    Dim qrCodeEncoder2 As New QRCodeEncoder()
                    qrCodeEncoder2.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                    qrCodeEncoder2.QRCodeScale = Integer.Parse("3")
                    qrCodeEncoder2.QRCodeVersion = 0
                    qrCodeEncoder2.QRCodeBackgroundColor = Color.FromArgb(ColorFondoTKBAI)
                    qrCodeEncoder2.QRCodeForegroundColor = Color.FromArgb(ColorCaracteresTKBAI)
                    Try
                        ' The text is encoded as UTF-8 bytes in byte mode at scale 3.
                        Dim imagenQR_TKBAI As Image = qrCodeEncoder2.Encode(strTxtQR, System.Text.Encoding.UTF8)

                        heightTxt = imagenQR_TKBAI.Height
                        ' A fixed file name is overwritten on every print. Any encoding or save
                        ' failure is shown to the user, leaving Texto33 unset so the report prints
                        ' without the QR image.
                        imagenQR_TKBAI.Save(Application.StartupPath & "\imagenes\QRTKBAI.png", Drawing.Imaging.ImageFormat.Png)
                        imagenQR_TKBAI.Dispose()

                        For Each objeto As DatosListados In listaDatos

                            objeto.Texto33 = Application.StartupPath & "\imagenes\QRTKBAI.png"
                        Next
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End If


        ' Every line gets the same translated captions, so the report can take its labels from any
        ' row. Texto67 uses a literal key instead of a constant.
        For Each objeto As DatosListados In listaDatos
            objeto.Texto58 = traducirTexto(conexionBD, c1ce9c40d959f7d65f1ab0656078ca7c7)
            objeto.Texto51 = traducirTexto(conexionBD, c197602777b25b77fd90e40fed784b7a8)
            objeto.Texto59 = traducirTexto(conexionBD, TRADUCCION_RESTO)
            objeto.Texto60 = traducirTexto(conexionBD, cb9c68666a0d5ef97c4d98a2091bc3105)
            objeto.Texto52 = traducirTexto(conexionBD, c482033e722b0e3ca4bab480c1d9c3d1e)
            objeto.Texto53 = traducirTexto(conexionBD, c62eb098c13297cd0eb751931b0a2757a)
            objeto.Texto54 = traducirTexto(conexionBD, c95fa1044278a755e2432902d03c8b239)
            objeto.Texto55 = traducirTexto(conexionBD, c7afc4e8f8e42e9d2daf61161f7c1474c)
            objeto.Texto56 = traducirTexto(conexionBD, TRADUCCION_NETO)
            objeto.Texto57 = traducirTexto(conexionBD, c45ceafdab4430e7c91264ac4be5c5353)
            objeto.Texto37 = traducirTexto(conexionBD, SUBTOTAL_TRADUCCION)
            objeto.Texto38 = traducirTexto(conexionBD, c98b756ad3976e451eecddf88b48a1eae)
            objeto.Texto39 = traducirTexto(conexionBD, ca97bcbad7aeed7c6fc91497bb59e5ce5)
            objeto.Texto40 = traducirTexto(conexionBD, cf046f4ff43479aefe791f2a63804b5be)
            objeto.Texto63 = traducirTexto(conexionBD, TRADUCCION_PAGOS)
            objeto.Texto61 = traducirTexto(conexionBD, ccd91afa8855eaf27103b21f6012d99b9)
            objeto.Texto62 = traducirTexto(conexionBD, TRADUCCION_FECHA_PAGOS)
            objeto.Texto50 = traducirTexto(conexionBD, c30e6be1355d80781665ea12040d44364)
            objeto.Texto64 = traducirTexto(conexionBD, c7d1cc90a4941bfd0c3192e010ffeeed6)
            objeto.Texto66 = traducirTexto(conexionBD, c6fcd6fdedbb9d2cacf50417e1400e0de)
            objeto.Texto67 = traducirTexto(conexionBD, "h.percent.de.descuento")

            objeto.Texto68 = traducirTexto(conexionBD, TRADUCCION_TEXTO_68)

            objeto.Texto65 = traducirTexto(conexionBD, TRADUCCION_TEXTO_65)
        Next
        ' The result lists are replaced, not merged, so a previous run's rows are discarded.
        listaResultado = listaDatos
        listaSubInforme = listaSubDatos
        ' TieneIRPF is only ever set to True here, never reset to False. A value left by an
        ' earlier call therefore carries over when dbCAE is 0.
        If dbCAE <> 0 Then
            TieneIRPF = True
        End If
    End Sub
End Class

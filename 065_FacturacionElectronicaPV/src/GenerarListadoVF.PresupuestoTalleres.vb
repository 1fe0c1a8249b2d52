' Builds the report data for printing one workshop budget or invoice, chosen by esPresupuesto and
' NumeroVentaImprimir, and publishes it through listaResultado, listaSubInforme,
' listaObservaciones and TieneIRPF. The line rows are read first. The single header row is read
' next, and its totals, client, company and vehicle data are copied onto every line, so each row
' of the report can show them. A tax-breakdown query then fills the sub-report, and observation
' lines are added from the workshop invoice type, from payments or from guarantee notes. For
' invoices with Verifactu enabled, a QR image is saved and its path is set on the lines. Finally
' translated labels are written onto each line.
Imports System.Drawing.Imaging
Imports System.Text
Imports ThoughtWorks.QRCode.Codec

Partial Public Class GenerarListadoVF

    ''' <summary>
    ''' Reads its inputs from class state (conexionBD, esPresupuesto, NumeroVentaImprimir, client
    ''' and company fields) instead of parameters, so those must be set before the call.
    ''' </summary>
    Public Sub CrearListadoPresupuestoTalleres()

        Dim i As Integer
        Dim y As Integer
        Dim x As Integer
        Dim v As Integer
        Dim z2 As Integer

        Dim clienteTexto As String = nombreCliente
        Dim mediosPago As Boolean = False
        Dim lineasFactura As New List(Of DatosListados)
        Dim materiasGravadas As String = ""
        Dim porcentajeGravadas As Double = 0
        Dim baseImponible As Double = 0
        Dim cuotaImpuesto As Double = 0
        Dim recargo As Double = 0
        Dim fechaVenta As Date = Date.Now
        Dim fechaBase As Date = fechaVenta
        Dim ObsGarantia As String = ""
        Dim obsVehiculo As String = ""
        Dim tieneDatosEnvio As Boolean = False
        ' extrangeroCliente holds the invoice table name in both branches, so header lookups
        ' always use it. extrangero switches between the budget table name and nothing, depending
        ' on esPresupuesto.
        Dim extrangeroCliente As String = "LocalFacturasVenta"
        Dim extrangeroClienteP As String = "LocalPresupuestosVenta"
        Dim extrangero As String = extrangeroClienteP

        ' For invoices the line query drops the budget table name, while extrangeroCliente keeps
        ' the invoice table.
        If esPresupuesto = False Then
            extrangeroCliente = "LocalFacturasVenta"
            extrangero = ""
        End If

        ' Only budgets ask for shipping data; the result later selects the direccionCliente2,
        ' provincia2 and cp2 columns for the address block.
        If esPresupuesto = True Then
            tieneDatosEnvio = UsarDatosEnvio()
        End If

        Dim rASClientePresupuesto As String = "Razón Social"

        ' The comparison uses UCase, so any letter case of the company name switches the label
        ' from "Razón Social" to "Cliente".
        If UCase(nombreEmpresa) = "EMPRESA_PRESUPUESTO" Then
            rASClientePresupuesto = "Cliente"
        End If

        For i = 0 To i < 3000
        Next

        ' The workshop flag is looked up against the invoice table even for budgets. It decides
        ' whether impImpuesto1 is added per line or subtracted from the totals.
        esTaller = EsVentaTaller(extrangeroCliente, NumeroVentaImprimir)
        Dim regimenTaller As String = ObtenerRegTaller(conexionBD)

        Dim tipoFacturaTaller As Integer = 0
        Dim tipoFacturaTallerDescripcion As String = ""

        ' tipoFacturaTaller stays 0 for budgets, so budgets never take the invoice-type
        ' observation branch further down.
        If esPresupuesto = False Then
            tipoFacturaTaller = ObtenertipoFacturaTaller(conexionBD, extrangeroCliente, NumeroVentaImprimir)
        End If

        ' The line query interleaves the table name in extrangero and ends with the sale number
        ' concatenated as text.
        Dim consultaSQL As String = "" & extrangero & "" & extrangero & "" & extrangero & "" & extrangero & "" & extrangero & "" &
                                    extrangero & "" & extrangero & "" & extrangero & "" & extrangero & "" & extrangero & ""

        If esPresupuesto = False Then
            consultaSQL = consultaSQL & ""
        End If

        consultaSQL = consultaSQL & "" & extrangero & "" & extrangero & "" & NumeroVentaImprimir

        Dim tablaDatos As System.Data.DataTableReader

        ' Each row read here becomes one report line; the running totals below are summed across
        ' all of them.
        tablaDatos = conexionBD.ConsultaBD_DataTableReader(consultaSQL)

        While tablaDatos.Read

            Dim lineaAlbaran As New DatosListados

            lineaAlbaran.Numerico1 = NumeroVentaImprimir

            lineaAlbaran.Texto71 = obtenerNombreSeccion(tablaDatos("numcliente"), tablaDatos("tagCliSaft"))
            lineaAlbaran.Texto18 = tablaDatos("fecha")
            lineaAlbaran.Texto19 = tablaDatos("descripcion1")

            ' The flag latches: once any line description contains "FORMADEPAGO=", later lines do
            ' not reset it.
            If mediosPago = False Then
                If tablaDatos("descripcion1").ToString.Contains("FORMADEPAGO=") Then
                    mediosPago = True
                End If
            End If

            lineaAlbaran.Numerico2 = tablaDatos("importePresupuesto")
            lineaAlbaran.Numerico3 = tablaDatos("descuento")
            lineaAlbaran.Numerico4 = tablaDatos("descuento2")
            lineaAlbaran.Numerico5 = tablaDatos("impTotalImporte")
            lineaAlbaran.Numerico6 = tablaDatos("Totalimporte")

            ' Outside workshops the line total shown includes the row's impImpuesto1; for
            ' workshops Totalimporte is shown as is.
            If esTaller = False Then
                lineaAlbaran.Numerico6 = tablaDatos("Totalimporte") + tablaDatos("impImpuesto1")
            End If

            lineaAlbaran.Texto30 = ""

            ' Only invoices get correction text. With ncorrectora 12, serecorrectora "A" and
            ' observaCorrec1 "rev" it reads "F.Corr.=12/A/rev". The second observation is appended
            ' only when the first one is present.
            If esPresupuesto = False Then
                If Not IsDBNull(tablaDatos("ncorrectora")) Then
                    lineaAlbaran.Texto30 = "F.Corr.=" & tablaDatos("ncorrectora")
                    If Not IsDBNull(tablaDatos("serecorrectora")) Then
                        lineaAlbaran.Texto30 = lineaAlbaran.Texto30 & "/" & tablaDatos("serecorrectora")
                    End If

                End If

                If Not IsDBNull(tablaDatos("observaCorrec1")) Then
                    lineaAlbaran.Texto30 = lineaAlbaran.Texto30 & "/" & tablaDatos("observaCorrec1")
                    If Not IsDBNull(tablaDatos("observaCorrec2")) Then
                        lineaAlbaran.Texto30 = lineaAlbaran.Texto30 & "/" & tablaDatos("observaCorrec2")
                    End If

                End If
            End If

            ' The totals are raw sums over the lines. With rows of Totalimporte 100 and 50 and
            ' descuento2 21 and 10.5, baseImponible is 150, cuotaImpuesto 181.5 and recargo 31.5.
            baseImponible = baseImponible + tablaDatos("Totalimporte")
            cuotaImpuesto = cuotaImpuesto + (tablaDatos("Totalimporte") + tablaDatos("descuento2"))
            recargo = recargo + tablaDatos("descuento2")

            lineasFactura.Add(lineaAlbaran)

        End While
        ' The reader must be closed before tablaDatos is reused for the header query.
        tablaDatos.Close()

        For y = 0 To y < 3000
        Next

        ' The logo defaults to Logo.jpg next to the executable. It is replaced by the file named
        ' in logoEmpresa under the impresion folder only when that file exists.
        Dim startUpPath As String = System.Windows.Forms.Application.StartupPath & "\Logo.jpg"

        If Not IsDBNull(logoEmpresa) OrElse logoEmpresa.Length > 0 Then
            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\impresion\" & logoEmpresa) Then
                startUpPath = System.Windows.Forms.Application.StartupPath & "\impresion\" & logoEmpresa
            End If
        End If

        ' The header query repeats the invoice table name, adds one extra piece only for budgets
        ' through the IIf, and ends with the sale number.
        consultaSQL = "" & extrangeroCliente & "" & extrangeroCliente & "" & extrangeroCliente & "" & extrangeroCliente & "" &
                      extrangeroCliente & "" & extrangeroCliente & "" & extrangeroCliente & "" & extrangeroCliente & "" &
                      extrangeroCliente & "" & extrangeroCliente & "" & extrangeroCliente & "" & extrangeroCliente & "" &
                      IIf(esPresupuesto, extrangeroCliente & "", "") & IIf(Not esPresupuesto, "", "") & "" & extrangeroCliente & "" &
                      extrangeroCliente & "" & extrangeroCliente & "" & extrangeroCliente & "" & NumeroVentaImprimir

        tablaDatos = conexionBD.ConsultaBD_DataTableReader(consultaSQL)
        ' Only the first header row is used. If there is none, the lines keep no totals, client or
        ' vehicle data, but are still published.
        If tablaDatos.Read Then

            ' Mileage is taken first. A non-zero warranty duration overrides it, so numKilometros
            ' 15000 and fechaDuracionGarantia 6 end as "Meses:" with 6.
            If Not IsDBNull(tablaDatos("numKilometros")) Then
                If tablaDatos("numKilometros") <> 0 Then
                    materiasGravadas = "Kilometraje:"
                    porcentajeGravadas = tablaDatos("numKilometros")
                End If

            End If

            If Not IsDBNull(tablaDatos("fechaDuracionGarantia")) Then
                If tablaDatos("fechaDuracionGarantia") <> 0 Then
                    materiasGravadas = "Meses:"
                    porcentajeGravadas = tablaDatos("fechaDuracionGarantia")
                End If

            End If

            ' For workshops the header's impImpuesto1 comes off both totals, and only the base is
            ' rounded away from zero. With 2 decimals, 150.005 minus 0 gives 150.01.
            If esTaller = True Then
                cuotaImpuesto = cuotaImpuesto - tablaDatos("impImpuesto1")
                baseImponible = Math.Round(baseImponible - tablaDatos("impImpuesto1"), numeroDecimales, MidpointRounding.AwayFromZero)
            End If

            ' A null insurer number is passed as -1 to the name lookup.
            Dim nombreAseguradora As String = obtnerNombreAseguradora(IIf(IsDBNull(tablaDatos("numAseguradora")), -1, tablaDatos("numAseguradora")))

            ' Every line receives the same header values, so totals and client data read the same
            ' on whichever row the report uses.
            For Each lineaFactura As DatosListados In lineasFactura

                lineaFactura.Texto31 = IIf(esTaller, "", "")
                lineaFactura.Numerico30 = numeroDecimales
                lineaFactura.Numerico7 = cuotaImpuesto
                lineaFactura.Numerico8 = recargo
                lineaFactura.Numerico9 = baseImponible
                lineaFactura.Numerico10 = tablaDatos("impImpuesto1")
                lineaFactura.Numerico11 = tablaDatos("")
                lineaFactura.Texto21 = materiasGravadas
                lineaFactura.Numerico20 = porcentajeGravadas
                lineaFactura.Fecha1 = tablaDatos("fecha")
                lineaFactura.Texto20 = textoAdicional
                lineaFactura.Texto41 = nombreAseguradora
                lineaFactura.Texto42 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))

                ' When the header column tested here is not positive, the address fields Texto8 to
                ' Texto15 are blanked instead of filled.
                If tablaDatos("") > 0 Then

                    Dim datoTexto8 As String = ""
                    Dim datoTexto10 As String = ""
                    Dim datoTexto14 As String = ""
                    Dim datoTexto15 As String = ""
                    Dim datoTexto9 As String = ""
                    Dim datoTexto11 As String = ""
                    Dim datoTexto13 As String = ""
                    Dim datoTexto12 As String = ""
                    Dim datoTexto45 As String = ""
                    Dim encontradoCliente As Boolean = False

                    ' This query sits inside the per-line loop, so it runs once for each invoice
                    ' line. When it finds a row, its values take precedence over the header
                    ' columns.
                    If usarDatosClienteVenta Then
                        Dim consultaCliente As String = "" & NumeroVentaImprimir & ""
                        Dim tablaCliente As System.Data.DataTableReader = conexionBD.ConsultaBD_DataTableReader(consultaCliente)
                        If tablaCliente.Read Then
                            datoTexto8 = IIf(IsDBNull(tablaCliente("")), "", tablaCliente(""))
                            datoTexto10 = IIf(IsDBNull(tablaCliente("")), "", tablaCliente(""))
                            datoTexto14 = IIf(IsDBNull(tablaCliente("")), "", tablaCliente(""))
                            datoTexto15 = IIf(IsDBNull(tablaCliente("")), "", tablaCliente(""))
                            datoTexto9 = IIf(IsDBNull(tablaCliente("")), "", tablaCliente(""))
                            datoTexto11 = IIf(IsDBNull(tablaCliente("")), "", tablaCliente(""))
                            datoTexto13 = IIf(IsDBNull(tablaCliente("")), "", tablaCliente(""))
                            datoTexto12 = IIf(IsDBNull(tablaCliente("")), "", tablaCliente(""))
                            datoTexto45 = IIf(IsDBNull(tablaCliente("")), "", tablaCliente(""))
                            encontradoCliente = True
                        End If
                        tablaCliente.Close()
                    End If

                    ' Without a sale-specific client row, the address comes from the header.
                    ' Budgets with shipping data use the second address, province and postcode
                    ' columns.
                    If encontradoCliente Then
                        lineaFactura.Texto8 = datoTexto8
                        lineaFactura.Texto9 = datoTexto9
                        lineaFactura.Texto10 = datoTexto10
                        lineaFactura.Texto11 = datoTexto11
                        lineaFactura.Texto12 = datoTexto12
                        lineaFactura.Texto13 = datoTexto13
                        lineaFactura.Texto14 = datoTexto14
                        lineaFactura.Texto15 = datoTexto15
                        lineaFactura.Texto45 = datoTexto45
                    Else
                        lineaFactura.Texto8 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                        lineaFactura.Texto9 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                        lineaFactura.Texto11 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))

                        If esPresupuesto And tieneDatosEnvio Then
                            lineaFactura.Texto10 = IIf(IsDBNull(tablaDatos("direccionCliente2")), "", tablaDatos("direccionCliente2"))
                            lineaFactura.Texto12 = IIf(IsDBNull(tablaDatos("provincia2")), "", tablaDatos("provincia2"))
                            lineaFactura.Texto13 = IIf(IsDBNull(tablaDatos("cp2")), "", tablaDatos("cp2"))
                            lineaFactura.Texto14 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                            lineaFactura.Texto15 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                        Else
                            lineaFactura.Texto10 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                            lineaFactura.Texto12 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                            lineaFactura.Texto13 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                            lineaFactura.Texto14 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                            lineaFactura.Texto15 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                        End If

                        lineaFactura.Texto45 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                    End If
                Else
                    lineaFactura.Texto8 = ""
                    lineaFactura.Texto9 = ""
                    lineaFactura.Texto10 = ""
                    lineaFactura.Texto11 = ""
                    lineaFactura.Texto12 = ""
                    lineaFactura.Texto13 = ""
                    lineaFactura.Texto14 = ""
                    lineaFactura.Texto15 = ""
                End If

                ' The party label depends only on the document kind: ASEGURADO for budgets and
                ' CLIENTE for invoices.
                lineaFactura.Texto16 = IIf(esPresupuesto, "ASEGURADO:", "CLIENTE:")
                lineaFactura.Texto1 = IIf(clienteTexto.Length = 0, "", clienteTexto)
                lineaFactura.Texto2 = IIf(direccionCliente.Length = 0, "", direccionCliente)
                lineaFactura.Texto7 = IIf(telefonoCliente.Length = 0, "", telefonoCliente)
                lineaFactura.Texto3 = IIf(poblacionCliente.Length = 0, "", poblacionCliente)
                lineaFactura.Texto6 = IIf(nifCliente.Length = 0, "", nifCliente)
                lineaFactura.Texto4 = IIf(provinciaCliente.Length = 0, "", provinciaCliente)
                lineaFactura.Texto5 = IIf(cpCliente.Length = 0, "", cpCliente)
                lineaFactura.Texto70 = "" & IIf(regimenTaller.Length = 0, "", regimenTaller)
                lineaFactura.Texto25 = IIf(nombreEmpresa.Length = 0, "", nombreEmpresa)
                lineaFactura.Texto26 = IIf(cifEmpresa.Length = 0, "", cifEmpresa)
                lineaFactura.Texto27 = IIf(direccionEmpresa.Length = 0, "", direccionEmpresa)
                lineaFactura.Texto34 = textoSubInforme
                lineaFactura.Texto35 = startUpPath
                lineaFactura.Texto36 = rASClientePresupuesto
                ' The number prefix starts with the year of the header date when
                ' mostrarAnioFactura is set. Invoices then append serieFactura.
                lineaFactura.Texto17 = IIf(mostrarAnioFactura, Year(tablaDatos("fecha")) & "", "")

                If esPresupuesto = False Then
                    lineaFactura.Texto17 = lineaFactura.Texto17 & serieFactura
                    If lineaFactura.Texto17.Length > 0 Then
                        lineaFactura.Texto17 = lineaFactura.Texto17 & ""
                        ' Str gives non-negative numbers a leading space, so sale 123 yields
                        ' length 4 and the loop makes five passes; longer numbers make fewer.
                        For relleno As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            lineaFactura.Texto17 = lineaFactura.Texto17 & ""
                        Next
                    End If
                End If

                ' The vehicle text fields are read right after CargarDatosVehiculo for the same
                ' vehicle id. tipoFacturaTallerDescripcion is set here and used later only when
                ' tipoFacturaTaller is positive.
                If Not IsDBNull(tablaDatos("tipoVehiculo")) Then
                    If tablaDatos("tipoVehiculo") > 0 Then
                        CargarDatosVehiculo(tablaDatos("tipoVehiculo"))
                        tipoFacturaTallerDescripcion = obtnerDatosClienteXVehiculo(tablaDatos("tipoVehiculo"))
                        lineaFactura.Texto48 = IIf(tipoVehiculoTexto.Length = 0, "Desconocido", tipoVehiculoTexto)
                        lineaFactura.Texto43 = IIf(marcaTexto.Length = 0, "", marcaTexto)
                        lineaFactura.Texto44 = IIf(modeloTexto.Length = 0, "", modeloTexto)
                        lineaFactura.Texto47 = IIf(NaseguradoraTexto.Length = 0, "", NaseguradoraTexto)
                        lineaFactura.Texto46 = IIf(matriculaTexto.Length = 0, "", matriculaTexto)
                        lineaFactura.Texto69 = IIf(IsDBNull(tablaDatos("")), "", tablaDatos(""))
                    End If
                End If

                lineaFactura.Texto22 = observacionesPresupuesto
                lineaFactura.Texto28 = textoGarantia
                lineaFactura.Numerico29 = kilometrosGarantia
                lineaFactura.Numerico28 = mesesGarantia

                ' A value of -1 in acuenta (a true flag) sets the "A cuenta " note, which later
                ' selects the two-line guarantee observation.
                If Not IsDBNull(tablaDatos("acuenta")) Then
                    If tablaDatos("acuenta") = -1 Then
                        ObsGarantia = "A cuenta "
                    End If

                End If

                ' For invoices the note shows the payment mode, any delivery amounts and the
                ' repair date. When fechaFacRepar is null, the sale date is used instead.
                If esPresupuesto = False Then
                    obsVehiculo = "Modo de Pago:" & IIf(IsDBNull(tablaDatos("formapago")), "", tablaDatos("formapago"))
                    obsVehiculo = obsVehiculo & IIf(IsDBNull(tablaDatos("importeEntrega")), "", "Importe entrega:" & tablaDatos("importeEntrega"))
                    obsVehiculo = obsVehiculo & IIf(IsDBNull(tablaDatos("importe")), "", "Importe entrega:" & tablaDatos("importe"))
                    obsVehiculo = obsVehiculo & " F.Repar.:"
                    obsVehiculo = obsVehiculo & IIf(IsDBNull(tablaDatos("fechaFacRepar")), tablaDatos("fecha"), tablaDatos("fechaFacRepar"))
                End If

                ' For budgets the insurer name is appended to the observations text after " de ".
                If esPresupuesto = True AndAlso Not IsDBNull(tablaDatos("aseguradora")) Then
                    lineaFactura.Texto22 = lineaFactura.Texto22 & "   de " & tablaDatos("aseguradora")
                End If
            Next
        End If
        tablaDatos.Close()

        For x = 0 To x < 3000
        Next

        Dim lineasSubInforme As New List(Of DatosListados)

        ' The sub-report query takes the line table name and the sale number; it is built the same
        ' way for workshops and other sales.
        If esTaller = False Then
            consultaSQL = "" & extrangero & "" & NumeroVentaImprimir
        Else
            consultaSQL = "" & extrangero & "" & NumeroVentaImprimir
        End If

        consultaSQL = consultaSQL & ""

        tablaDatos = conexionBD.ConsultaBD_DataTableReader(consultaSQL)

        While tablaDatos.Read

            ' Only rows with a non-zero baseImpRecargo1 become tax-breakdown lines, so empty tax
            ' rates do not appear in the sub-report.
            If tablaDatos("baseImpRecargo1") <> 0 Then
                Dim lineaListado As New DatosListados
                lineaListado.Numerico1 = tablaDatos("baseImpRecargo1")
                lineaListado.Numerico2 = tablaDatos("baseImpRecargo2")
                lineaListado.Numerico3 = tablaDatos("importeImp")
                lineaListado.Numerico4 = tablaDatos("recargo")

                lineaListado.Texto34 = textoSubInforme
                lineaListado.Numerico30 = numeroDecimales
                lineasSubInforme.Add(lineaListado)
            End If

        End While
        tablaDatos.Close()

        For v = 0 To v < 2000
        Next

        ' Runs before any observation line is added by this method.
        ComprobarArrayOBservaciones()

        ' A positive workshop invoice type replaces all other observations with the
        ' vehicle-derived description.
        If tipoFacturaTaller > 0 Then
            Dim lineaObservaciones As New DatosListados
            lineaObservaciones.Texto1 = tipoFacturaTallerDescripcion
            Me.listaObservaciones.Add(lineaObservaciones)
        Else

            Dim esDirecta As Boolean = False

            ' Only invoices check payments; budgets keep esDirecta False and always reach the
            ' guarantee notes below.
            If esPresupuesto = False Then
                ' Taken from the first invoice line, or 0 when there is none.
                Dim pendiente As Double = If(lineasFactura.Count > 0, lineasFactura(0).Numerico11, 0.0)
                Dim esDirectaEspecial As Boolean = False
                ' origenMov 0 marks a sale whose payments are listed; any other value counts as
                ' direct with no list. With no row, neither flag is set.
                consultaSQL = "" & NumeroVentaImprimir
                tablaDatos = conexionBD.ConsultaBD_DataTableReader(consultaSQL)
                If tablaDatos.Read Then
                    If tablaDatos("origenMov") = 0 Then
                        esDirectaEspecial = True
                    Else
                        esDirecta = True
                    End If
                End If
                tablaDatos.Close()

                If esDirectaEspecial = True Then
                    Dim esOtroLocal As Boolean = True
                    If extrangeroCliente = "LocalFacturasVenta" Then
                        esOtroLocal = False
                    Else
                        esOtroLocal = True
                    End If

                    consultaSQL = "" & NumeroVentaImprimir & "" & esOtroLocal & ""
                    consultaSQL = consultaSQL & ""
                    tablaDatos = conexionBD.ConsultaBD_DataTableReader(consultaSQL)
                    Dim tablaCobros As System.Data.DataTable = conexionBD.ConsultaBD_DataTable(consultaSQL)

                    ' Each payment subtracts its amount from pendiente, rounded away from zero,
                    ' and adds a line showing the running balance. A pending 100 with payments of
                    ' 30 and 20 shows 70, then 50. Any payment marks the sale as direct, which
                    ' suppresses the guarantee notes.
                    If tablaCobros.Rows.Count > 0 Then
                        esDirecta = True
                        For Each filaCobro As System.Data.DataRow In tablaCobros.Rows
                            pendiente = Math.Round(pendiente - filaCobro(""), numeroDecimales, MidpointRounding.AwayFromZero)
                            Dim lineaCobro As New DatosListados
                            lineaCobro.Texto1 = filaCobro("fecha") & "" & filaCobro("") & "" & filaCobro("") & "" & pendiente
                            Me.listaObservaciones.Add(lineaCobro)
                        Next
                    End If

                    ' When payments are shown, the party label is cleared on every line.
                    If MuestraPagos Then
                        For Each lineaPago As DatosListados In lineasFactura
                            lineaPago.Texto16 = ""
                        Next
                    End If
                End If
            End If

            ' With the "A cuenta" note, two observation lines are added (the note, then the
            ' payment and repair text). Otherwise a single party label line is added.
            If esDirecta = False Then
                If ObsGarantia.Length > 0 Then
                    Dim lineaObservaciones As New DatosListados
                    lineaObservaciones.Texto1 = "" & ObsGarantia
                    Me.listaObservaciones.Add(lineaObservaciones)
                    lineaObservaciones = New DatosListados
                    lineaObservaciones.Texto1 = "" & obsVehiculo
                    Me.listaObservaciones.Add(lineaObservaciones)
                Else
                    Dim lineaObservaciones As New DatosListados
                    lineaObservaciones.Texto1 = IIf(esPresupuesto, "ASEGURADO:", "CLIENTE:") & ""
                    Me.listaObservaciones.Add(lineaObservaciones)
                End If
            End If

        End If

        ' Verifactu data is read only for invoices, and only when VerifactuActivado is set.
        If esPresupuesto = False Then
            If VerifactuActivado Then
                Dim datoVerifactu As String = ""
                Dim textoVerifactuQR As String = ""
                If VerifactuActivado Then
                    Dim tablaVerifactu As System.Data.DataTableReader = conexionBD.ConsultaBD_DataTableReader("" & NumeroVentaImprimir)
                    If tablaVerifactu.Read Then
                        datoVerifactu = IIf(IsDBNull(tablaVerifactu("")), "", tablaVerifactu(""))
                        textoVerifactuQR = IIf(IsDBNull(tablaVerifactu("")), "", tablaVerifactu(""))
                    End If
                    tablaVerifactu.Close()

                    ' In online mode every line gets its Texto32 value set, whether or not a QR is
                    ' produced.
                    If FuncionesComunes.VeriFactuModoOnline(conexionBD) Then
                        For Each lineaVerifactu As DatosListados In lineasFactura
                            lineaVerifactu.Texto32 = ""
                        Next
                    End If

                    Dim altoQR As Single = 30
                    Dim textoQR As String = textoVerifactuQR
                    ' No image is made when the stored QR text is empty or null, so the lines then
                    ' carry no QR path.
                    If textoQR.Length > 0 Then
                        Dim colorFondo As Integer
                        Dim colorQR As Integer
                        ' White background and black modules are passed as ARGB integers and
                        ' turned back into colors for the encoder.
                        Dim colorActual As Color = Color.FromArgb(255, 255, 255, 255)
                        colorFondo = colorActual.ToArgb
                        colorActual = Color.FromArgb(255, 0, 0, 0)
                        colorQR = colorActual.ToArgb

                        Dim codificadorQR As New QRCodeEncoder
                        ' Byte mode with scale 3 and UTF-8 input; the scale multiplies the module
                        ' size in the saved PNG.
                        codificadorQR.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                        codificadorQR.QRCodeScale = Integer.Parse(3)
                        codificadorQR.QRCodeVersion = 0
                        codificadorQR.QRCodeBackgroundColor = Color.FromArgb(colorFondo)
                        codificadorQR.QRCodeForegroundColor = Color.FromArgb(colorQR)

                        ' Any failure in encoding or saving is shown. Texto33 is set only
                        ' after the image was saved, so on failure the lines keep no QR path.
                        Try
                            Dim imagenQR As Image = codificadorQR.Encode(textoQR, Encoding.UTF8)
                            altoQR = imagenQR.Height
                            imagenQR.Save(System.Windows.Forms.Application.StartupPath & "", ImageFormat.Png)
                            imagenQR.Dispose()

                            For Each lineaQR As DatosListados In lineasFactura
                                lineaQR.Texto33 = System.Windows.Forms.Application.StartupPath & ""
                            Next
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End If

        ' Translated labels are looked up again for every line, so each line carries its own copy
        ' of the same texts.
        For Each lineaTraducida As DatosListados In lineasFactura
            lineaTraducida.Texto58 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto51 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto59 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto60 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto52 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto53 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto54 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto55 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto56 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto57 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto37 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto38 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto39 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto40 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto63 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto61 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto62 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto50 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto64 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto66 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto67 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto68 = traducirTexto(conexionBD, "")
            lineaTraducida.Texto65 = traducirTexto(conexionBD, "")
        Next

        ' The outputs are published only after every step above has filled the lines.
        listaResultado = lineasFactura
        listaSubInforme = lineasSubInforme

        ' Either a mileage or a warranty-months value from the header sets TieneIRPF; the flag is
        ' only ever raised here, never cleared.
        If porcentajeGravadas <> 0 Then
            TieneIRPF = True
        End If

        For z2 = 0 To z2 < 3000
        Next

    End Sub

End Class

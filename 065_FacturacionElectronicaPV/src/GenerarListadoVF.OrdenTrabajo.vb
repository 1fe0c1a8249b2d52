' Assembles the data for a work-order printout of sale NumeroVentaImprimir, reading from a line
' table and a header table chosen by esPresupuesto. The line rows are read first and add up the
' totals. They then receive translated labels, and are then overwritten with the single header
' row's values, company and logo details and the document-number prefix. A second line query fills
' the sub-report with rows that carry both codes. For the Presupuesto tables, the
' VentasPresupuesto record and a stored procedure can add running-balance observation rows and can
' mark every row provisional, before both lists are handed to listaResultado and listaSubInforme.
Imports System.IO

Partial Public Class GenerarListadoVF

    ''' <summary>
    ''' Builds the work-order report data. It fills listaResultado with one row per sale line, each
    ''' carrying the header totals, and listaSubInforme with the coded lines. The translated labels
    ''' are applied before the header values, which win in the fields both fill.
    ''' </summary>
    Public Sub CrearListadoOrdenTrabajo()
        ' The class flag is set before anything else, so the rest of the class sees a work-order
        ' run even if a query below throws.
        esOrdenTrabajo = True
        ' Copied once so every row's Texto1 uses the same value; an empty string makes the rows
        ' fall back to the fixed default text.
        Dim cadenaVehiculo As String = cadenaVehiculoOrdenTrabajo
        Dim cadenaMasNecesaria As Boolean = False
        Dim listaDatos As New List(Of DatosListados)
        Dim obsBacantes As String = ""
        ' These accumulators are filled per line in the first loop and written into every row only
        ' after the header is read, so each row carries the totals of all lines.
        Dim totalAlbaran As Double = 0
        Dim totalFactura As Double = 0
        Dim totalbases As Double = 0
        Dim totalCuotas As Double = 0
        Dim fechaImponible As Date = Date.Now
        Dim matricula As String = ""
        Dim nifcif As String = ""

        Dim tablaVentaCabecera As String = "VentasCabeceraTemporal"
        Dim tablaVentaLinea As String = "VentasLineasTemporal"
        Dim cabeceraMoneda As String
        Dim querybases As String
        Dim lcBases As DataTableReader
        Dim listaSub As List(Of DatosListados)
        Dim esProvisional As Boolean

        ' The table pair is inverted relative to the flag's name: with esPresupuesto False the
        ' Presupuesto tables are read, and that same condition later adds the discount columns and
        ' the VentasPresupuesto checks.
        If esPresupuesto = False Then
            tablaVentaCabecera = "VentasCabeceraPresupuesto"
            tablaVentaLinea = "VentasLineasPresupuesto"
        End If

        cabeceraMoneda = "€"
        ' UCase makes the match case-insensitive, so "dolar" or "Dolar" also give "$"; any other
        ' currency name keeps the euro sign.
        If UCase(monedaSeleccionada) = "DOLAR" Then
            cabeceraMoneda = "$"
        End If

        ' Read from the header table before the loops because it decides both the per-line gross
        ' amount in Numerico6 and whether the header cuota is subtracted from the totals.
        Me.ivaIncluido = ComprobarIvaIncluido(tablaVentaCabecera, NumeroVentaImprimir)

        querybases = "SELECT " & tablaVentaLinea & ".impo1," & tablaVentaLinea & ".cuota1," & tablaVentaLinea & ".baseimpo," & _
                     tablaVentaLinea & ".importe1," & tablaVentaLinea & ".nif," & tablaVentaLinea & ".ncliente," & _
                     tablaVentaLinea & ".ivareducido," & tablaVentaLinea & ".ivasuperreducido," & tablaVentaLinea & ".Tipoiva as tipoiva1," & _
                     tablaVentaLinea & ".numero"
        If esPresupuesto = False Then
            ' These four columns exist only in the Presupuesto line table, so they are requested
            ' only when that table is in use; reading them under the other table would fail.
            querybases = querybases & ",descuentoagener,motivodescuento,descli,fpago"
        End If
        querybases = querybases & " FROM " & tablaVentaLinea & " Where " & tablaVentaLinea & ".numero = " & NumeroVentaImprimir
        ' A zero or negative count means no grc filter, so every line of the sale is returned.
        If cantidadRegistrosGRC > 0 Then
            querybases = querybases & " and " & tablaVentaLinea & ".grc = " & cantidadRegistrosGRC
        End If
        lcBases = conexion.ConsultaBD_DataTableReader(querybases)
        While lcBases.Read()
            Dim datosListadoTraduccionSubInforme As New DatosListados
            datosListadoTraduccionSubInforme.Numerico1 = NumeroVentaImprimir
            datosListadoTraduccionSubInforme.Texto18 = CStr(lcBases("ncliente"))
            datosListadoTraduccionSubInforme.Texto19 = CStr(lcBases("nif"))
            datosListadoTraduccionSubInforme.Texto40 = obtenerNombreSeccion(CLng(lcBases("ivareducido")), CStr(lcBases("ivasuperreducido")))
            ' Once a nif containing "/ " has been seen, the check is skipped for the remaining
            ' lines; the flag never goes back to False.
            If cadenaMasNecesaria = False Then
                If lcBases("nif").ToString.Contains("/ ") Then
                    cadenaMasNecesaria = True
                End If
            End If
            datosListadoTraduccionSubInforme.Numerico2 = CDbl(lcBases("impo1"))
            datosListadoTraduccionSubInforme.Numerico3 = CDbl(lcBases("cuota1"))
            datosListadoTraduccionSubInforme.Numerico4 = CDbl(lcBases("baseimpo"))
            datosListadoTraduccionSubInforme.Numerico5 = CDbl(lcBases("tipoiva1"))
            datosListadoTraduccionSubInforme.Numerico6 = CDbl(lcBases("importe1"))
            ' Without IVA included, the shown amount is the net plus the cuota, e.g. importe1 100
            ' and cuota1 21 give 121; with IVA included, importe1 is used as it stands.
            If ivaIncluido = False Then
                datosListadoTraduccionSubInforme.Numerico6 = lcBases("importe1") + lcBases("cuota1")
            End If
            datosListadoTraduccionSubInforme.Texto30 = ""
            If esPresupuesto = False Then
                If Not IsDBNull(lcBases("descuentoagener")) Then
                    datosListadoTraduccionSubInforme.Texto30 = "Dto:" & lcBases("descuentoagener")
                    If Not IsDBNull(lcBases("motivodescuento")) Then
                        datosListadoTraduccionSubInforme.Texto30 = datosListadoTraduccionSubInforme.Texto30 & "(" & lcBases("motivodescuento")
                    End If
                End If
                ' A non-null customer discount replaces any general-discount text built just
                ' above, so only one discount note survives per line.
                If Not IsDBNull(lcBases("descli")) Then
                    datosListadoTraduccionSubInforme.Texto30 = "Dto.Cliente:" & lcBases("descli")
                    If Not IsDBNull(lcBases("fpago")) Then
                        datosListadoTraduccionSubInforme.Texto30 = datosListadoTraduccionSubInforme.Texto30 & "(" & lcBases("fpago")
                    End If
                End If
            End If
            ' For two lines with importe1 100 and 50 and baseimpo 21 and 10.5, totalFactura ends
            ' at 150, totalbases at 181.5 and totalCuotas at 31.5.
            totalFactura += lcBases("importe1")
            totalbases += lcBases("importe1") + lcBases("baseimpo")
            totalCuotas += lcBases("baseimpo")
            listaDatos.Add(datosListadoTraduccionSubInforme)
        End While
        ' The reader is closed before the variable is reused for the header query.
        lcBases.Close()

        ' This runs before the header row is read, so the values set there win over these
        ' translated labels: Texto20–22 keep the extra text, the advance note and the client
        ' movement, and Texto32–34, Texto36 and Texto45 the company address, document type,
        ' currency sign and ticket series.
        For Each datosListado As DatosListados In listaDatos
            datosListado.Texto20 = traducirTexto(conexion, "la Operación iva no es deducible")

            datosListado.Texto21 = traducirTexto(conexion, "No Coincidente con la factura")
            datosListado.Texto22 = traducirTexto(conexion, "Obra y addaptación")
            datosListado.Texto23 = traducirTexto(conexion, "Entrada en el taller")
            datosListado.Texto24 = traducirTexto(conexion, "Peritación")
            datosListado.Texto28 = traducirTexto(conexion, "Entegado por el cliente")
            datosListado.Texto29 = traducirTexto(conexion, "Reparación")
            datosListado.Texto44 = traducirTexto(conexion, "Seguro")
            datosListado.Texto32 = traducirTexto(conexion, "Nº Päs")
            datosListado.Texto33 = traducirTexto(conexion, "Vehículo")
            datosListado.Texto34 = traducirTexto(conexion, "Factura")
            datosListado.Texto45 = traducirTexto(conexion, "Ticket")
            datosListado.Texto36 = traducirTexto(conexion, "Euros")
            datosListado.Texto37 = traducirTexto(conexion, "Pendiente")
            datosListado.Texto38 = traducirTexto(conexion, "Código")
            datosListado.Texto39 = traducirTexto(conexion, "Fecha")
            datosListado.Texto41 = traducirTexto(conexion, "Observaciones part.del albarán")
            datosListado.Texto42 = traducirTexto(conexion, "Servicio")
            datosListado.Texto43 = traducirTexto(conexion, "Importe")
        Next

        ' The header table is joined to itself as vcLin on Numero, and the columns vary with the
        ' table in use: matricula2 only for the temporal table, and the buyer fields and
        ' fechaentrada only for the Presupuesto table.
        querybases = "SELECT " & tablaVentaCabecera & ".ImporteEntregado," & tablaVentaCabecera & ".ANTICIPO," & tablaVentaCabecera & ".cuota1," & _
                     tablaVentaCabecera & ".baseImpo," & tablaVentaCabecera & ".fecha," & tablaVentaCabecera & ".anoventa," & _
                     tablaVentaCabecera & ".ID," & tablaVentaCabecera & ".ivasuperreducido," & tablaVentaCabecera & ".matriculavehiculo," & _
                     IIf(esPresupuesto, tablaVentaCabecera & ".matricula2,", "") & _
                     IIf(esPresupuesto = False, "vcLin.CodComprador,vcLin.Nombrecomprador,vcLin.Direccioncomprador,vcLin.fechaentrada,", "") & _
                     "vcLin.ncliente," & tablaVentaCabecera & ".nif," & _
                     "vcLin.NombreTarjeta," & "vcLin.nombrebanco," & "vcLin.numTarjeta," & "vcLin.digitosTarjeta," & _
                     "vcLin.numautorizacion," & "vcLin.digitosautorizacion," & "vcLin.serieventa," & "vcLin.numeroventa," & _
                     "vcLin.serieticket," & "vcLin.hora," & "vcLin.estado," & "vcLin.ivareducido," & "vcLin.importe" & _
                     " FROM " & tablaVentaCabecera & "," & tablaVentaCabecera & " vcLin" & _
                     " Where " & tablaVentaCabecera & ".Numero = vcLin.Numero and vcLin.Numero = " & NumeroVentaImprimir

        lcBases = conexion.ConsultaBD_DataTableReader(querybases)
        ' Only the first header row is used; if none is found, the rows keep their translated
        ' labels and default totals of zero.
        If lcBases.Read() Then
            If Not IsDBNull(lcBases("ImporteEntregado")) Then
                If lcBases("ImporteEntregado") <> 0 Then
                    obsBacantes = "Anticipo:"
                    totalAlbaran = lcBases("ImporteEntregado")
                End If
            End If
            ' When both are non-zero, ANTICIPO is checked second and overwrites the delivered
            ' amount in totalAlbaran.
            If Not IsDBNull(lcBases("ANTICIPO")) Then
                If lcBases("ANTICIPO") <> 0 Then
                    obsBacantes = "Anticipo:"
                    totalAlbaran = lcBases("ANTICIPO")
                End If
            End If
            ' With IVA included, the header cuota is taken off both totals, but only totalFactura
            ' is rounded: 150 minus a cuota of 26.03 with 2 decimals gives 123.97.
            If ivaIncluido Then
                totalbases = totalbases - lcBases("cuota1")
                totalFactura = Math.Round(totalFactura - lcBases("cuota1"), numeroDecimales, MidpointRounding.AwayFromZero)
            End If
            For Each datosListado As DatosListados In listaDatos
                datosListado.Texto31 = IIf(ivaIncluido, "I.V.A. INCLUIDO", "I.V.A. No INCLUIDO")
                datosListado.Numerico30 = numeroDecimales
                datosListado.Numerico7 = totalbases
                datosListado.Numerico8 = totalCuotas
                datosListado.Numerico9 = totalFactura
                datosListado.Numerico10 = CDbl(lcBases("cuota1"))
                datosListado.Numerico11 = CDbl(lcBases("baseImpo"))
                datosListado.Texto21 = obsBacantes
                datosListado.Numerico20 = totalAlbaran
                datosListado.Fecha1 = lcBases("fecha")
                datosListado.Texto20 = textoAdicionalFactura
                ' A positive sale year fills the card and bank fields from vcLin; otherwise a
                ' fixed no-payment text is used and Texto45 keeps its translated "Ticket" label,
                ' because only this branch sets it.
                If lcBases("anoventa") > 0 Then
                    datosListado.Texto8 = IIf(IsDBNull(lcBases("NombreTarjeta")), "", lcBases("NombreTarjeta"))
                    datosListado.Texto9 = IIf(IsDBNull(lcBases("nombrebanco")), "", lcBases("nombrebanco"))
                    datosListado.Texto10 = IIf(IsDBNull(lcBases("numTarjeta")), "", lcBases("numTarjeta"))
                    datosListado.Texto11 = IIf(IsDBNull(lcBases("digitosTarjeta")), "", lcBases("digitosTarjeta"))
                    datosListado.Texto12 = IIf(IsDBNull(lcBases("numautorizacion")), "", lcBases("numautorizacion"))
                    datosListado.Texto13 = IIf(IsDBNull(lcBases("digitosautorizacion")), "", lcBases("digitosautorizacion"))
                    datosListado.Texto14 = IIf(IsDBNull(lcBases("serieventa")), "", lcBases("serieventa"))
                    datosListado.Texto15 = IIf(IsDBNull(lcBases("numeroventa")), "", lcBases("numeroventa"))
                    datosListado.Texto45 = IIf(IsDBNull(lcBases("serieticket")), "", lcBases("serieticket"))
                Else
                    datosListado.Texto8 = "Venta: Sin Tipo de Pago"
                    datosListado.Texto9 = ""
                    datosListado.Texto10 = ""
                    datosListado.Texto11 = ""
                    datosListado.Texto12 = ""
                    datosListado.Texto13 = ""
                    datosListado.Texto14 = ""
                    datosListado.Texto15 = ""
                End If
                ' A positive ID triggers CargarDatosVehiculo for every row before the
                ' logo-identifier fields are read; an empty CIF falls back to the fixed
                ' placeholder.
                If Not IsDBNull(lcBases("ID")) AndAlso lcBases("ID") > 0 Then
                    Call CargarDatosVehiculo(lcBases("ID"))
                    Dim imagenLogoReport As String = Application.StartupPath & "\Resources\Logos\"
                    datosListado.Texto2 = IIf(nombreIdentificadorLogo.Length = 0, "", nombreIdentificadorLogo)
                    datosListado.Texto7 = IIf(selectEmpresa.Length = 0, "", selectEmpresa)
                    datosListado.Texto3 = IIf(cifIdentificadorLogo.Length = 0, "B-00000000", cifIdentificadorLogo)
                    datosListado.Texto4 = IIf(direccionIdentificadorLogo.Length = 0, "", direccionIdentificadorLogo)
                    datosListado.Texto25 = IIf(codigopostalIdentificadorLogo.Length = 0, "", codigopostalIdentificadorLogo)
                    datosListado.Texto5 = IIf(localidadIdentificadorLogo.Length = 0, "", localidadIdentificadorLogo)
                    datosListado.Texto27 = IIf(movilIdentificadorLogo.Length = 0, "", movilIdentificadorLogo)
                    ' The logo path goes into Texto35 only when the session logo name is non-empty
                    ' and the file exists under the startup folder's Resources\Logos; otherwise
                    ' Texto35 is left unset.
                    If logoReportSesion.Length > 0 Then
                        If File.Exists(Application.StartupPath & "\Resources\Logos\" & logoReportSesion) Then
                            imagenLogoReport = Application.StartupPath & "\Resources\Logos\" & logoReportSesion
                            datosListado.Texto35 = imagenLogoReport
                        End If
                    End If
                End If
                ' This marker can later be replaced with "PROVISIONAL" when a valid
                ' VentasPresupuesto record exists and MuestraPagos is set.
                datosListado.Texto16 = "5"
                datosListado.Texto1 = IIf(cadenaVehiculo.Length = 0, "Clinica Veterinaria", cadenaVehiculo)
                datosListado.Texto32 = IIf(direccionEmpresa.Length = 0, "", direccionEmpresa)
                ' The three parts are joined with single spaces even when empty, so an empty phone
                ' leaves a trailing space.
                datosListado.Texto33 = IIf(codigoPostalEmpresa.Length = 0, "", codigoPostalEmpresa) & " " & IIf(localidadEmpresa.Length = 0, "", localidadEmpresa) & " " & IIf(telefonoEmpresa.Length = 0, "", telefonoEmpresa)
                datosListado.Texto34 = textoTipoDocumento
                datosListado.Texto36 = cabeceraMoneda
                ' The prefix starts with "year-" only when mostrarAnoEnNumero is set.
                datosListado.Texto17 = IIf(mostrarAnoEnNumero, Year(lcBases("fecha")) & "-", "")
                If esPresupuesto = False Then
                    datosListado.Texto17 += serieFactura
                    ' Str adds a leading space for positive numbers, so the loop adds 8 minus the
                    ' digit count zeros: for sale 123, Str gives " 123" (length 4) and the loop
                    ' runs 0 To 4, so serie "A" yields "A-00000". Eight or more digits add none,
                    ' and the number itself is not appended here.
                    If datosListado.Texto17.Length > 0 Then
                        datosListado.Texto17 += "-"
                        For index As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            datosListado.Texto17 += "0"
                        Next
                    End If
                End If
                datosListado.Texto22 = MovimientoClienteOrdenTrabajo
                If Not IsDBNull(lcBases("matriculavehiculo")) Then
                    ' The plate text is set only for the value -1; any other value leaves
                    ' matricula empty.
                    If lcBases("matriculavehiculo") = -1 Then
                        matricula = "Matriculado"
                    End If
                End If
                If esPresupuesto = False Then
                    ' Buyer code, name and address are joined with "</br>" breaks, skipping null
                    ' parts, and end with fechaentrada or, when that is null, the header fecha.
                    nifcif = "" & IIf(IsDBNull(lcBases("CodComprador")), "", lcBases("CodComprador"))
                    nifcif = nifcif & IIf(IsDBNull(lcBases("Nombrecomprador")), "", "</br>" & lcBases("Nombrecomprador"))
                    nifcif = nifcif & IIf(IsDBNull(lcBases("Direccioncomprador")), "", "</br>" & lcBases("Direccioncomprador"))
                    nifcif = nifcif & "</br>"
                    nifcif = nifcif & IIf(IsDBNull(lcBases("fechaentrada")), lcBases("fecha"), lcBases("fechaentrada"))
                End If
            Next
        End If

        listaSub = New List(Of DatosListados)

        If ivaIncluido = False Then
            querybases = "SELECT numero AS numerico1,ID AS numerico2,codigo1 AS numerico3,codigo2 AS numerico4 FROM " & tablaVentaLinea & " Where numero =" & NumeroVentaImprimir
        Else
            querybases = "SELECT numero AS numerico1,ID AS numerico2,codigo1 AS numerico3,codigo2 AS numerico4 FROM " & tablaVentaLinea & " Where numero =" & NumeroVentaImprimir
        End If
        ' Only lines carrying both codes reach the sub-report, and unlike the first line query no
        ' grc filter is applied here.
        querybases = querybases & " and codigo1 is not NULL and codigo2 is not NULL"

        lcBases = conexion.ConsultaBD_DataTableReader(querybases)
        While lcBases.Read()
            Dim datosListado As New DatosListados

            ' The aliased columns are read back by those aliases, so renaming them in the SELECT
            ' breaks these reads.
            datosListado.Numerico1 = CDbl(lcBases("Numerico1"))
            datosListado.Numerico2 = CDbl(lcBases("Numerico2"))
            datosListado.Numerico3 = CDbl(lcBases("Numerico3"))
            datosListado.Numerico4 = CDbl(lcBases("Numerico4"))
            datosListado.Texto34 = textoTipoDocumento
            datosListado.Numerico30 = numeroDecimales

            listaSub.Add(datosListado)
        End While
        ' Called before any observation row is added to listaObservaciones below.
        InicializarObservaciones()
        esProvisional = False
        If esPresupuesto = False Then
            ' The first row from the line query, or an empty one (total 0) if none were read.
            Dim primerDatoListado As DatosListados = If(listaDatos.Count > 0, listaDatos.Item(0), New DatosListados)
            ' The starting balance is the header baseImpo copied into every row's Numerico11, or 0
            ' when no line or header was read.
            Dim totalPresupuesto As Double = primerDatoListado.Numerico11
            Dim esPresupuestoValido As Boolean = False

            querybases = "SELECT * FROM VentasPresupuesto Where numero =" & NumeroVentaImprimir
            lcBases = conexion.ConsultaBD_DataTableReader(querybases)

            If lcBases.Read() Then
                ' An anulado value of 0 makes the record valid; any other value only marks the
                ' document provisional, and a missing record leaves both flags False.
                If lcBases("anulado") = 0 Then
                    esPresupuestoValido = True
                Else
                    esProvisional = True
                End If
            End If

            If esPresupuestoValido Then
                Dim facturaGeneradaValida As Boolean = True
                Dim lcPresupuesto As DataTable

                ' Inside this branch the header table is always VentasCabeceraPresupuesto, so
                ' False is what gets passed to the procedure.
                If tablaVentaCabecera = "VentasCabeceraPresupuesto" Then
                    facturaGeneradaValida = False
                Else
                    facturaGeneradaValida = True
                End If

                ' The Boolean concatenates as the text True or False inside quotes, followed by
                ' the fixed third argument 1.
                querybases = "EXEC SumaImporteLineasPresupuesto " & NumeroVentaImprimir & ",'" & facturaGeneradaValida & "'"
                querybases = querybases & ",1"
                lcBases = conexion.ConsultaBD_DataTableReader(querybases)
                lcPresupuesto = conexion.ConsultaBD_DataTable(querybases)

                ' Any returned row marks the document provisional and produces observation rows.
                If lcPresupuesto.Rows.Count > 0 Then
                    esProvisional = True

                    For Each fila As DataRow In lcPresupuesto.Rows
                        ' Each row's suplementado is subtracted from a running balance rounded to
                        ' numeroDecimales, so a balance of 200 with rows of 50 and 30 shows 150 on
                        ' the first observation and 120 on the second.
                        totalPresupuesto = Math.Round(totalPresupuesto - fila.Item("suplementado"), numeroDecimales, MidpointRounding.AwayFromZero)
                        Dim datosListadoPresupuesto As New DatosListados
                        datosListadoPresupuesto.Texto1 = fila.Item("fecha") & " Linea(" & fila.Item("suplementado") & ") Descr: " & fila.Item("descripcion") & "| IMPORTE= " & totalPresupuesto

                        listaObservaciones.Add(datosListadoPresupuesto)
                    Next
                End If

                ' Every line row is relabelled, replacing the "5" marker, but only when the
                ' VentasPresupuesto record was valid.
                If MuestraPagos Then
                    For Each datosListado As DatosListados In listaDatos
                        datosListado.Texto16 = "PROVISIONAL"
                    Next
                End If

            End If

        End If


        ' The lists are assigned by reference, so the rows built above become the report's main
        ' data and sub-report data as they are.
        listaResultado = listaDatos
        listaSubInforme = listaSub
    End Sub

End Class

' Builds the in-memory data for a delivery-note report from one sale (NumeroVentaImprimir) and
' publishes it through the class's shared lists. The sale lines are read first and running totals
' are kept. Then one summary row stamps those totals, bank details, header texts and defaults onto
' every line record. After that, advance-payment rows are loaded into the sub-report list, and
' payment-term notes are appended to listaObservaciones. The EsVentaConAlbaran flag is set near
' the start and then decides the line net amount, the IRPF adjustment, the advances query and
' Texto31.
Imports System.IO

Partial Public Class GenerarListado
    ''' <summary>
    ''' Fills listaResultado, listaSubInforme and listaObservaciones from the sale in
    ''' NumeroVentaImprimir and may set TieneIRPF; every other input comes from class-level settings
    ''' such as NumAlbaranEmpresa, FormaPago, Serie and the decimal counts.
    ''' </summary>
    Public Sub CrearListadoAlbaran()

        ' Copied once so that the empty check at Texto1 falls back to "NO DISPONIBLE".
        Dim numAlbaran As String = NumAlbaranEmpresa
        Dim visualizarAnticipos As Boolean = False
        Dim visualizarPagos As Boolean = False
        Dim listaDatos As New List(Of DatosListados)
        Dim tituloAnticipos As String = ""
        Dim importeAnticipado As Double = 0
        Dim totalIRPF As Double = 0
        Dim totalAnticipado As Double = 0
        Dim totalAlbaran As Double = 0
        Dim fechaAlbaran As Date = Date.Now
        Dim fechaVencimiento As Date = fechaAlbaran
        Dim VisualizarDatosPago As String = ""
        Dim observacionesFacturas As String = ""
        Dim clausulaLPD As String = "CADENA_37910"
        Dim UsarDatEnv As Boolean = False
        ' UsarDatEnv decides which set of entity columns in the summary row feeds Texto10 and
        ' Texto12 to Texto15 when no default payment entity is found.
        UsarDatEnv = UsarDatosEnvio()

        Dim SeccionCabecera As String = "CADENA_21080"
        ' UCase makes the comparison case-insensitive, so "fou3" also selects the alternative
        ' header section.
        If UCase(ConFormaPago) = "FOU3" Then
            SeccionCabecera = "CADENA_21104"
        End If

        ' Must run before the line loop, because this flag changes Numerico6 per line, the IRPF
        ' subtraction, Texto31 and the advances query.
        EsVentaConAlbaran = ExisteVentaConAlbaran("CADENA_37925", NumeroVentaImprimir)

        Dim SQLMP As String
        ' One row per sale line; the logo column is a constant placeholder varbinary, and
        ' gidempresa just repeats gidfactura.
        SQLMP = "select [listado_albaran.rpt].*,([listado_albaran.rpt].gidfactura) as gidempresa,CONVERT(VARBINARY(MAX),'0') as LogoEmpresa from [listado_albaran.rpt] WHERE gidfactura=" & NumeroVentaImprimir
        Dim consulta As System.Data.DataTableReader = BD.ConsultaBD_DataTableReader(SQLMP)
        While consulta.Read
            Dim RegListAlbaranes As New DatosListados
            RegListAlbaranes.Numerico1 = NumeroVentaImprimir
            RegListAlbaranes.Texto18 = consulta.Item("lfinanciaplan_descripcion")
            RegListAlbaranes.Texto19 = consulta.Item("descripcion")
            If visualizarAnticipos = False Then
                ' This substring test is case-sensitive, unlike the next check, which upper-cases
                ' the description first; once a flag is true it is not tested again.
                If consulta.Item("descripcion").ToString.Contains("AJUSTE DE APLAZAMIENTO") Then
                    visualizarAnticipos = True
                End If
            End If
            If visualizarPagos = False Then
                If UCase(consulta.Item("descripcion")).ToString.Contains("REGISTRO MERCANTIL") Then
                    visualizarPagos = True
                End If
            End If
            RegListAlbaranes.Numerico2 = consulta.Item("lFactura_unidades")
            RegListAlbaranes.Numerico3 = consulta.Item("lfactura_precio")
            RegListAlbaranes.Numerico4 = consulta.Item("lifacturas_total")
            RegListAlbaranes.Numerico5 = consulta.Item("lFactura_dto")
            RegListAlbaranes.Numerico6 = consulta.Item("lifacturas_totalneto")
            ' Without a delivery note, the printed line net includes that line's IRPF, e.g. 100
            ' net plus 15 IRPF shows 115.
            If EsVentaConAlbaran = False Then
                RegListAlbaranes.Numerico6 = consulta.Item("lifacturas_totalneto") + consulta.Item("lifacturas_irpf")
            End If
            ' Running totals: for lines with totalneto 100 and 50 and total 121 and 60.5,
            ' totalIRPF ends at 150, totalAnticipado at 331.5 (each net plus total) and
            ' totalAlbaran at 181.5.
            totalIRPF = totalIRPF + consulta.Item("lifacturas_totalneto")
            totalAnticipado = totalAnticipado + (consulta.Item("lifacturas_totalneto") + consulta.Item("lifacturas_total"))
            totalAlbaran = totalAlbaran + consulta.Item("lifacturas_total")
            listaDatos.Add(RegListAlbaranes)
        End While
        consulta.Close()

        ' Defaults to the Informes folder, and becomes the full path of the format file only when
        ' CodigoFormatoFactura is non-empty and that file exists under Informes.
        Dim rutaTemp As String = Application.StartupPath & "\Informes\"
        If Not IsDBNull(CodigoFormatoFactura) Then
            If CodigoFormatoFactura.Length > 0 Then
                If File.Exists(Application.StartupPath & "\Informes\" & CodigoFormatoFactura) Then
                    rutaTemp = Application.StartupPath & "\Informes\" & CodigoFormatoFactura
                End If
            End If
        End If

        Dim ClausulaLPDAlm As String = ""

        ' ClausulaLPDAlm is empty, so only the view's own columns are selected.
        SQLMP = "select  [listado_albaran_subinforme.rpt].*" & ClausulaLPDAlm & " from [listado_albaran_subinforme.rpt] WHERE gidfactura=" & NumeroVentaImprimir
        consulta = BD.ConsultaBD_DataTableReader(SQLMP)
        ' Only the first summary row is used; if the view returns none, the line records keep just
        ' their line values and the IRPF subtraction below is skipped.
        If consulta.Read Then
            If Not IsDBNull(consulta.Item("CADENA_16467")) Then
                If consulta.Item("CADENA_16467") <> 0 Then
                    tituloAnticipos = "CADENA_25979"
                    importeAnticipado = consulta.Item("CADENA_16467")
                End If
            End If
            ' Checked after the first amount, so when both are non-zero this title and amount win.
            If Not IsDBNull(consulta.Item("CADENA_16436")) Then
                If consulta.Item("CADENA_16436") <> 0 Then
                    tituloAnticipos = "CADENA_25988"
                    importeAnticipado = consulta.Item("CADENA_16436")
                End If
            End If
            ' With a delivery note, the summary IRPF is taken off both totals; continuing the
            ' example with IRPF 15, totalAnticipado becomes 316.5 and totalIRPF 135, the latter
            ' rounded to DecimalesTotales with midpoint away from zero.
            If EsVentaConAlbaran Then
                totalAnticipado = totalAnticipado - consulta.Item("lifacturas_irpf")
                totalIRPF = Math.Round(totalIRPF - consulta.Item("lifacturas_irpf"), DecimalesTotales, MidpointRounding.AwayFromZero)
            End If

            ' The same summary values are written to every line record, so each row carries the
            ' totals and header data.
            For Each RegListAlbaranes As DatosListados In listaDatos
                RegListAlbaranes.Texto31 = IIf(EsVentaConAlbaran, "CADENA_468", "CADENA_13294")
                RegListAlbaranes.Numerico30 = DecimalesTotales
                RegListAlbaranes.Numerico7 = totalAnticipado
                RegListAlbaranes.Numerico8 = totalAlbaran
                RegListAlbaranes.Numerico9 = totalIRPF
                RegListAlbaranes.Numerico10 = consulta.Item("lifacturas_irpf")
                RegListAlbaranes.Numerico11 = consulta.Item("nIva")
                RegListAlbaranes.Texto21 = tituloAnticipos
                RegListAlbaranes.Numerico20 = importeAnticipado
                RegListAlbaranes.Fecha1 = consulta.Item("dFecha")
                RegListAlbaranes.Texto20 = TextoClausulaLPD

                Dim tnum As String = ""
                Dim tnombre As String = ""
                Dim tiban As String = ""
                Dim tbanco As String = ""
                Dim tdireccion As String = ""
                Dim tcp As String = ""
                Dim tpoblacion As String = ""
                Dim tprovincia As String = ""
                Dim buscarbanco As Boolean = False


                If UsarEntidadesPago Then
                    ' This query runs once per line record inside the loop, with the same filter
                    ' each time; only the first default entity (bdefecto=1) is read.
                    Dim SQLMBC As String = "select * from InformFacturas_EntidadesPago WHERE gidfactura=" & NumeroVentaImprimir & " and bdefecto=1"
                    Dim consultaMBC As System.Data.DataTableReader = BD.ConsultaBD_DataTableReader(SQLMBC)
                    If consultaMBC.Read Then
                        tnum = IIf(IsDBNull(consultaMBC.Item("Numero")), "", consultaMBC.Item("Numero"))
                        tnombre = IIf(IsDBNull(consultaMBC.Item("DescripcionEntidad")), "", consultaMBC.Item("DescripcionEntidad"))
                        tiban = IIf(IsDBNull(consultaMBC.Item("IBAN")), "", consultaMBC.Item("IBAN"))
                        tbanco = IIf(IsDBNull(consultaMBC.Item("BIC")), "", consultaMBC.Item("BIC"))
                        tdireccion = IIf(IsDBNull(consultaMBC.Item("Direccion")), "", consultaMBC.Item("Direccion"))
                        tcp = IIf(IsDBNull(consultaMBC.Item("CP")), "", consultaMBC.Item("CP"))
                        tpoblacion = IIf(IsDBNull(consultaMBC.Item("Poblacion")), "", consultaMBC.Item("Poblacion"))
                        tprovincia = IIf(IsDBNull(consultaMBC.Item("Provincia")), "", consultaMBC.Item("Provincia"))
                        buscarbanco = True
                    End If
                    consultaMBC.Close()
                End If

                ' Bank data comes from the default payment entity when one was found; otherwise it
                ' comes from the summary row, choosing the 03 or 02 entity columns by UsarDatEnv.
                If buscarbanco Then
                    RegListAlbaranes.Texto8 = tnum
                    RegListAlbaranes.Texto9 = tdireccion
                    RegListAlbaranes.Texto10 = tnombre
                    RegListAlbaranes.Texto11 = tcp
                    RegListAlbaranes.Texto12 = tprovincia
                    RegListAlbaranes.Texto13 = tpoblacion
                    RegListAlbaranes.Texto14 = tiban
                    RegListAlbaranes.Texto15 = tbanco
                Else
                    RegListAlbaranes.Texto8 = IIf(IsDBNull(consulta.Item("Numero")), "", consulta.Item("Numero"))
                    RegListAlbaranes.Texto9 = IIf(IsDBNull(consulta.Item("Direccion")), "", consulta.Item("Direccion"))
                    RegListAlbaranes.Texto11 = IIf(IsDBNull(consulta.Item("CP")), "", consulta.Item("CP"))

                    If UsarDatEnv Then
                        RegListAlbaranes.Texto10 = IIf(IsDBNull(consulta.Item("sIBAN03")), "", consulta.Item("sIBAN03"))
                        RegListAlbaranes.Texto12 = IIf(IsDBNull(consulta.Item("Entidad03DirBanco")), "", consulta.Item("Entidad03DirBanco"))
                        RegListAlbaranes.Texto13 = IIf(IsDBNull(consulta.Item("Entidad03CP")), "", consulta.Item("Entidad03CP"))
                        RegListAlbaranes.Texto14 = IIf(IsDBNull(consulta.Item("Entidad03Pob")), "", consulta.Item("Entidad03Pob"))
                        RegListAlbaranes.Texto15 = IIf(IsDBNull(consulta.Item("Entidad03Prov")), "", consulta.Item("Entidad03Prov"))
                    Else
                        RegListAlbaranes.Texto10 = IIf(IsDBNull(consulta.Item("NCUENTA02")), "", consulta.Item("NCUENTA02"))
                        RegListAlbaranes.Texto12 = IIf(IsDBNull(consulta.Item("Provincia")), "", consulta.Item("Provincia"))
                        RegListAlbaranes.Texto13 = IIf(IsDBNull(consulta.Item("Entidad02CP")), "", consulta.Item("Entidad02CP"))
                        RegListAlbaranes.Texto14 = IIf(IsDBNull(consulta.Item("Entidad02Pob")), "", consulta.Item("Entidad02Pob"))
                        RegListAlbaranes.Texto15 = IIf(IsDBNull(consulta.Item("Entidad02Prov")), "", consulta.Item("Entidad02Prov"))
                    End If
                End If

                RegListAlbaranes.Texto16 = clausulaLPD
                ' Texto26 gets the clause here, but the EntidadPago assignment below replaces it
                ' in the same pass.
                RegListAlbaranes.Texto26 = clausulaLPD

                ' Each empty setting falls back to a fixed default text, or to an empty string for
                ' representative and phone.
                RegListAlbaranes.Texto1 = IIf(numAlbaran.Length = 0, "NO DISPONIBLE", numAlbaran)
                RegListAlbaranes.Texto2 = IIf(TituloAlbaran.Length = 0, "CADENA_26467", TituloAlbaran)
                RegListAlbaranes.Texto7 = IIf(FormaPago.Length = 0, "CONTADO", FormaPago)
                RegListAlbaranes.Texto3 = IIf(Serie.Length = 0, "COMMAND", Serie)
                RegListAlbaranes.Texto6 = IIf(FacturaAmpliada.Length = 0, "NO DISPONIBLE", FacturaAmpliada)
                RegListAlbaranes.Texto4 = IIf(Representante.Length = 0, "", Representante)


                RegListAlbaranes.Texto5 = IIf(TelefonoVentas.Length = 0, "", TelefonoVentas)

                RegListAlbaranes.Texto34 = UsuarioApp
                RegListAlbaranes.Texto35 = rutaTemp
                RegListAlbaranes.Texto36 = SeccionCabecera
                ' Holds the year of the summary date only when TrabajarCC is set, and an empty
                ' string otherwise.
                RegListAlbaranes.Texto17 = IIf(TrabajarCC, Year(consulta.Item("dFecha")), "")

                RegListAlbaranes.Texto22 = ImporteAnticiposVenta
                RegListAlbaranes.Texto28 = ClausulaFacturasEmitidas
                RegListAlbaranes.Texto25 = IIf(ConFormaPago.Length = 0, "", ConFormaPago)

                RegListAlbaranes.Texto26 = IIf(EntidadPago.Length = 0, "", EntidadPago)

                RegListAlbaranes.Texto27 = IIf(InfoSobreCopia.Length = 0, "", InfoSobreCopia)

                RegListAlbaranes.Numerico29 = Decimalesunidades
                RegListAlbaranes.Numerico28 = Decimalesgenerales

                ' A model id of -1 sets the flag to "SI"; it is never cleared, so one such row is
                ' enough.
                If IsDBNull(consulta.Item("IdModeloFacturacion")) = False Then
                    If consulta.Item("IdModeloFacturacion") = -1 Then
                        VisualizarDatosPago = "SI"
                    End If
                End If

                ' Builds series-invoice-alta, adding each part with a "-" separator only when it
                ' is not null; the final part uses the CADENA_26798 column or falls back to
                ' dFecha. Every pass reads the same row, so the result is the same each time.
                observacionesFacturas = "CADENA_26634" & IIf(IsDBNull(consulta.Item("sSerieFacturacion")), "", consulta.Item("sSerieFacturacion"))
                observacionesFacturas = observacionesFacturas & IIf(IsDBNull(consulta.Item("lFactura")), "", "-" & consulta.Item("lFactura"))
                observacionesFacturas = observacionesFacturas & IIf(IsDBNull(consulta.Item("lAltaFactura")), "", "-" & consulta.Item("lAltaFactura"))
                observacionesFacturas = observacionesFacturas & "CADENA_26747"
                observacionesFacturas = observacionesFacturas & IIf(IsDBNull(consulta.Item("CADENA_26798")), consulta.Item("dFecha"), consulta.Item("CADENA_26798"))
            Next
        End If

        Dim listaAnticipos As New List(Of DatosListados)
        ' Both query branches are closed by the ")" appended next, which matches the "(" opened
        ' after WHERE in the first branch.
        If EsVentaConAlbaran = False Then
            SQLMP = "select  [listado_albaran_subinforme2.rpt].* from [listado_albaran_subinforme2.rpt] WHERE (gidfactura=" & NumeroVentaImprimir
        Else
            SQLMP = "CADENA_40903" & NumeroVentaImprimir
        End If
        SQLMP = SQLMP & ")"
        consulta = BD.ConsultaBD_DataTableReader(SQLMP)
        ' Each advance row becomes one sub-report record carrying the user and the total decimals.
        While consulta.Read
            Dim reListaAnticipos As New DatosListados
            reListaAnticipos.Numerico1 = consulta.Item("lFactura")
            reListaAnticipos.Numerico2 = consulta.Item("lAltaFactura")
            reListaAnticipos.Numerico3 = consulta.Item("nIvaFactura")
            reListaAnticipos.Numerico4 = consulta.Item("ltotalhr")
            reListaAnticipos.Texto34 = UsuarioApp
            reListaAnticipos.Numerico30 = DecimalesTotales
            listaAnticipos.Add(reListaAnticipos)
        End While

        CrearCodigoQR()

        Dim VisualErrorDatosPago As Boolean = False
        ' The pending amount starts from Numerico11 of the first line record, as the summary loop
        ' filled it, or from 0 when no sale line was read.
        Dim importePendiente As Double = If(listaDatos.Count > 0, listaDatos(0).Numerico11, 0.0)
        Dim buscarVencimientos As Boolean = False

        ' If the first row's CADENA_27732 is 0, due dates are looked up; any other value sets the
        ' error flag, which suppresses the default payment notes. With no row, both flags stay
        ' false.
        SQLMP = "CADENA_41243" & NumeroVentaImprimir
        consulta = BD.ConsultaBD_DataTableReader(SQLMP)
        If consulta.Read Then
            If consulta.Item("CADENA_27732") = 0 Then
                buscarVencimientos = True
            Else
                VisualErrorDatosPago = True
            End If
        End If

        If buscarVencimientos Then
            SQLMP = "CADENA_41475" & NumeroVentaImprimir & "CADENA_42099"
            SQLMP = SQLMP & "CADENA_28527"
            Dim tablaVencimientos As System.Data.DataTable = BD.ConsultaBD_DataTable(SQLMP)
            ' Any due-date row also sets the error flag. Each row lowers the pending amount and
            ' writes a note with the running balance; e.g. pending 100 with dues of 40 and 60
            ' gives notes ending in 60 and then 0.
            If tablaVencimientos.Rows.Count > 0 Then
                VisualErrorDatosPago = True
                For Each filaVencimiento As System.Data.DataRow In tablaVencimientos.Rows
                    importePendiente = Math.Round(importePendiente - filaVencimiento.Item("CADENA_28572"), DecimalesTotales, MidpointRounding.AwayFromZero)
                    Dim RegObservacion As New DatosListados
                    RegObservacion.Texto1 = filaVencimiento.Item("dFecha") & "CADENA_28583" & filaVencimiento.Item("CADENA_28572") & "CADENA_28608" & filaVencimiento.Item("CADENA_28613") & "CADENA_28630" & importePendiente
                    listaObservaciones.Add(RegObservacion)
                Next
            End If
        End If

        ' When MuestraPagos is set, this replaces the clause text in Texto16 on every line record.
        If MuestraPagos Then
            For Each RegListAlbaranes As DatosListados In listaDatos
                RegListAlbaranes.Texto16 = "CADENA_42182"
            Next
        End If

        ' Runs only when neither the check nor the due dates set the error flag: it adds two notes
        ' (payment flag and invoice reference) when the model was -1, and one fixed note
        ' otherwise.
        If VisualErrorDatosPago = False Then
            If VisualizarDatosPago.Length > 0 Then
                Dim RegObservacion As New DatosListados
                RegObservacion.Texto1 = "CADENA_34464" & VisualizarDatosPago
                listaObservaciones.Add(RegObservacion)
                RegObservacion = New DatosListados
                RegObservacion.Texto1 = "CADENA_34501" & observacionesFacturas
                listaObservaciones.Add(RegObservacion)
            Else
                Dim RegObservacionPago As New DatosListados
                RegObservacionPago.Texto1 = "CADENA_42231"
                listaObservaciones.Add(RegObservacionPago)
            End If
        End If

        For Each RegListAlbaranes As DatosListados In listaDatos
            RegListAlbaranes.Texto48 = traducirTexto(BD, "CADENA_34744")
            RegListAlbaranes.Texto51 = traducirTexto(BD, "CADENA_34757")
            RegListAlbaranes.Texto29 = traducirTexto(BD, "CADENA_28998")
            ' This replaces the Texto31 value chosen from EsVentaConAlbaran in the summary loop.
            RegListAlbaranes.Texto31 = traducirTexto(BD, "CADENA_34780")
            RegListAlbaranes.Texto52 = traducirTexto(BD, "CADENA_34795")
            RegListAlbaranes.Texto53 = traducirTexto(BD, "CADENA_34806")
            RegListAlbaranes.Texto45 = traducirTexto(BD, "CADENA_8800")
            RegListAlbaranes.Texto44 = traducirTexto(BD, "CADENA_34817")
            RegListAlbaranes.Texto47 = traducirTexto(BD, "CADENA_28937")
            RegListAlbaranes.Texto46 = traducirTexto(BD, "CADENA_34840")
            RegListAlbaranes.Texto37 = traducirTexto(BD, "CADENA_28880")
            RegListAlbaranes.Texto38 = traducirTexto(BD, "CADENA_28897")
            RegListAlbaranes.Texto39 = traducirTexto(BD, "CADENA_28918")
            RegListAlbaranes.Texto40 = traducirTexto(BD, "CADENA_34867")
            RegListAlbaranes.Texto43 = traducirTexto(BD, "CADENA_34874")
            RegListAlbaranes.Texto41 = traducirTexto(BD, "CADENA_34885")
            RegListAlbaranes.Texto42 = traducirTexto(BD, "CADENA_34906")
            RegListAlbaranes.Texto50 = traducirTexto(BD, "CADENA_35727")
        Next

        ' The lists are assigned by reference; listaObservaciones was already appended to in
        ' place.
        listaResultado = listaDatos
        listaSubInforme = listaAnticipos

        ' TieneIRPF is only ever set to True here, never reset, so a previous True value stays.
        If importeAnticipado <> 0 Then
            TieneIRPF = True
        End If

    End Sub

End Class

' Builds the print data for one sale, identified by NumeroVentaImprimir, as either an invoice or a
' delivery note. The choice depends on whether Facturas already holds a row for that sale. Sale
' lines from LineasVentas become one DatosListados row each, and every row then receives the same
' header values, customer address, company data and translated labels. A second list is filled
' from the ventas or facturas detail for the sub-report. Returned free quantities and service
' details are added to the shared listaObservaciones. The method finishes by publishing
' listaResultado, listaSubInforme and TieneIRPF for the printing code that runs after it.
Imports System.Data.SqlClient
Imports System.IO.Compression
Imports System.IO
Imports ComprobacionQR
Imports ThoughtWorks.QRCode.Codec
Imports Newtonsoft.Json
Imports System.Drawing.Printing

Partial Public Class GenerarListadoVF


    ''' <summary>
    ''' Reads the database in four passes: sale lines, sale header, detail lines, then returned
    ''' quantities. The header pass needs the totals already summed by the line pass.
    ''' </summary>
    Public Sub CrearListadoAlbaran()
        Dim empresa As String = ParametroEmpresa
        Dim contieneAsterisco As Boolean = False
        Dim contienePortes As Boolean = False
        'Variables v5:
        Dim listaDatos As New List(Of DatosListados)
        Dim Distribuidor As String = ""
        Dim ImporteIRPF As Double = 0
        Dim BaseImpIRPF As Double = 0
        Dim Total_AbonadoIRPF As Double = 0
        Dim Total_PortesIRPF As Double = 0

        Dim FechaDevIRPF As Date = Date.Now
        Dim FechaIRPF As Date = FechaDevIRPF
        Dim TipoServicio As String = ""
        Dim desTipoServicio As String = ""
        Dim ContractBE As String = "Contrato BE: "
        Dim UsaDatosEnvio As Boolean = False
        UsaDatosEnvio = UsarDatosEnvio()

        ' Starts as "Y" and ends up in Texto36 of every row; a cfCodigoFactura of "A", in any
        ' case, turns it to "N".
        Dim prAlbaran10 = "Y"

        Dim sentencia As String
        Dim MiConsulta As DataTableReader
        Dim rutaLogo As String
        Dim eanNumerico As String
        Dim listaSub As List(Of DatosListados)
        Dim QuedanPagos As Boolean
        Dim importeBase As Double
        Dim AlbaranEsGratuito As Boolean

        If UCase(cfCodigoFactura) = "A" Then
            prAlbaran10 = "N"
        End If

        ' GenerarFactura is shared state that decides, further down, whether line amounts include
        ' the surcharge, whether the header surcharge is subtracted and which detail table is
        ' read.
        GenerarFactura = ExisteRegistro("SELECT IdFactura FROM Facturas WHERE IdVenta=", NumeroVentaImprimir)

        sentencia = "SELECT * FROM LineasVentas WHERE IdVenta=" & NumeroVentaImprimir
        MiConsulta = ConexionBD.ConsultaBD_DataTableReader(sentencia)

        ' Each LineasVentas row of the sale becomes one report row, and the running IRPF totals
        ' are summed across all lines.
        While MiConsulta.Read
            Dim fila As New DatosListados
            fila.Numerico1 = NumeroVentaImprimir
            fila.Texto18 = MiConsulta.Item("Codigo")
            fila.Texto19 = MiConsulta.Item("descripcion")

            ' Both flags latch: once a description matches, later lines are not tested. The PORTES
            ' test upper-cases first, so "portes" also counts.
            If Not contieneAsterisco Then
                If MiConsulta.Item("descripcion").ToString.Contains("(*)") Then
                    contieneAsterisco = True
                End If
            End If

            If Not contienePortes Then
                If UCase(MiConsulta.Item("descripcion")).ToString.Contains("PORTES") Then
                    contienePortes = True
                End If
            End If

            fila.Numerico2 = MiConsulta.Item("unidades")
            fila.Numerico3 = MiConsulta.Item("precio")
            fila.Numerico4 = MiConsulta.Item("portes")
            fila.Numerico5 = MiConsulta.Item("porcentajeiva")
            fila.Numerico6 = MiConsulta.Item("importe")

            ' A delivery note shows the amount with its surcharge folded in; for example importe
            ' 10 and recargo 1.4 give 11.4. An invoice keeps the bare importe.
            If Not GenerarFactura Then
                fila.Numerico6 = MiConsulta.Item("importe") + MiConsulta.Item("recargo")
            End If

            ' The sums use the bare importe even for delivery notes. For example, lines of 10 + 2
            ' portes and 5 + 0 portes give a base of 15, a total of 17 and portes of 2.
            BaseImpIRPF = BaseImpIRPF + MiConsulta.Item("importe")
            Total_AbonadoIRPF = Total_AbonadoIRPF + (MiConsulta.Item("importe") + MiConsulta.Item("portes"))
            Total_PortesIRPF = Total_PortesIRPF + MiConsulta.Item("portes")

            listaDatos.Add(fila)
        End While

        MiConsulta.Close()

        ' The default logo is used unless a file named by logoPrincipal exists in the graficos
        ' folder.
        rutaLogo = Application.StartupPath & "\graficos\logo.jpg"
        If IsDBNull(logoPrincipal) Or logoPrincipal.Length > 0 Then
            If System.IO.File.Exists(Application.StartupPath & "\graficos\" & logoPrincipal) Then
                rutaLogo = Application.StartupPath & "\graficos\" & logoPrincipal
            End If
        End If

        eanNumerico = ""

        If codigoEAN = True Then
        End If

        sentencia = "SELECT *" & eanNumerico & " FROM VentasCabecera WHERE IdVenta=" & NumeroVentaImprimir
        MiConsulta = ConexionBD.ConsultaBD_DataTableReader(sentencia)

        ' Only the first header row is used. If the sale has no header, the line rows keep no
        ' header, address or company data.
        If MiConsulta.Read Then
            ' Irpf is checked after IrpfLi, so when both are non-zero the Irpf value wins.
            If IsDBNull(MiConsulta.Item("IrpfLi")) = False Then
                If MiConsulta.Item("IrpfLi") <> 0 Then
                    Distribuidor = "Firma Distribuidor(servicio supeditado a IRPF)"
                    ImporteIRPF = MiConsulta.Item("IrpfLi")
                End If
            End If

            If IsDBNull(MiConsulta.Item("Irpf")) = False Then
                If MiConsulta.Item("Irpf") <> 0 Then
                    Distribuidor = "Firma Distribuidor(servicio supeditado a IRPF)"
                    ImporteIRPF = MiConsulta.Item("Irpf")
                End If
            End If

            ' On an invoice the header surcharge is taken off once from the summed totals. For
            ' example, a base of 100 and recargo 5.2 with two decimals give 94.8.
            If GenerarFactura = True Then
                Total_AbonadoIRPF = Total_AbonadoIRPF - MiConsulta.Item("recargo")
                BaseImpIRPF = Math.Round(BaseImpIRPF - MiConsulta.Item("recargo"), NumeroDecimales, MidpointRounding.AwayFromZero)
            End If

            ' Every line row carries the same header values, because the report reads them from
            ' whichever row it is printing.
            For Each elemento As DatosListados In listaDatos
                elemento.Texto31 = IIf(GenerarFactura, "FACTURA", "ALBARÁN")
                elemento.Numerico30 = NumeroDecimales
                elemento.Numerico7 = Total_AbonadoIRPF
                elemento.Numerico8 = Total_PortesIRPF
                elemento.Numerico9 = BaseImpIRPF
                elemento.Numerico10 = MiConsulta.Item("recargo")
                elemento.Numerico11 = MiConsulta.Item("total")
                elemento.Texto21 = Distribuidor
                elemento.Numerico20 = ImporteIRPF
                elemento.Fecha1 = MiConsulta.Item("fecha")
                elemento.Texto20 = TextoPiePagina

                Dim nombreEnvio As String = ""
                Dim cpEnvio As String = ""
                Dim telefonoEnvio As String = ""
                Dim emailEnvio As String = ""
                Dim domicilioEnvio As String = ""
                Dim poblacionEnvio As String = ""
                Dim paisEnvio As String = ""
                Dim provinciaEnvio As String = ""
                Dim hayDatosEnvio As Boolean = False

                ' The DireccionesEnvio row, if present and not deleted, replaces the header's
                ' customer address. It is read again for each line row.
                If codigoEAN Then
                    Dim sentenciaEnvio As String = "SELECT * FROM DireccionesEnvio WHERE IdVenta=" & NumeroVentaImprimir & " AND Deleted=0"
                    Dim ConsultaEnvio As DataTableReader = ConexionBD.ConsultaBD_DataTableReader(sentenciaEnvio)
                    If ConsultaEnvio.Read Then
                        nombreEnvio = IIf(IsDBNull(ConsultaEnvio.Item("razonsocial")), "", ConsultaEnvio.Item("razonsocial"))
                        cpEnvio = IIf(IsDBNull(ConsultaEnvio.Item("cp")), "", ConsultaEnvio.Item("cp"))
                        telefonoEnvio = IIf(IsDBNull(ConsultaEnvio.Item("telefono")), "", ConsultaEnvio.Item("telefono"))
                        emailEnvio = IIf(IsDBNull(ConsultaEnvio.Item("email")), "", ConsultaEnvio.Item("email"))
                        domicilioEnvio = IIf(IsDBNull(ConsultaEnvio.Item("domicilio")), "", ConsultaEnvio.Item("domicilio"))
                        poblacionEnvio = IIf(IsDBNull(ConsultaEnvio.Item("poblacion")), "", ConsultaEnvio.Item("poblacion"))
                        paisEnvio = IIf(IsDBNull(ConsultaEnvio.Item("pais")), "", ConsultaEnvio.Item("pais"))
                        provinciaEnvio = IIf(IsDBNull(ConsultaEnvio.Item("provincia")), "", ConsultaEnvio.Item("provincia"))
                        hayDatosEnvio = True
                    End If
                    ConsultaEnvio.Close()
                End If

                If hayDatosEnvio Then
                    elemento.Texto8 = nombreEnvio
                    elemento.Texto9 = domicilioEnvio
                    elemento.Texto10 = cpEnvio
                    elemento.Texto11 = poblacionEnvio
                    elemento.Texto12 = provinciaEnvio
                    elemento.Texto13 = paisEnvio
                    elemento.Texto14 = telefonoEnvio
                    elemento.Texto15 = emailEnvio
                Else
                    elemento.Texto8 = IIf(IsDBNull(MiConsulta.Item("razonsocial")), "", MiConsulta.Item("razonsocial"))
                    elemento.Texto9 = IIf(IsDBNull(MiConsulta.Item("domicilio")), "", MiConsulta.Item("domicilio"))
                    elemento.Texto11 = IIf(IsDBNull(MiConsulta.Item("poblacion")), "", MiConsulta.Item("poblacion"))
                    If UsaDatosEnvio Then
                        elemento.Texto10 = IIf(IsDBNull(MiConsulta.Item("CodPostalEnvio")), "", MiConsulta.Item("CodPostalEnvio"))
                        elemento.Texto12 = IIf(IsDBNull(MiConsulta.Item("ProvinciaEnvio")), "", MiConsulta.Item("ProvinciaEnvio"))
                        elemento.Texto13 = IIf(IsDBNull(MiConsulta.Item("PaisEnvio")), "", MiConsulta.Item("PaisEnvio"))
                        elemento.Texto14 = IIf(IsDBNull(MiConsulta.Item("TelefonoEnvio")), "", MiConsulta.Item("TelefonoEnvio"))
                        elemento.Texto15 = IIf(IsDBNull(MiConsulta.Item("EmailEnvio")), "", MiConsulta.Item("EmailEnvio"))
                    Else
                        elemento.Texto10 = IIf(IsDBNull(MiConsulta.Item("CodPostal")), "", MiConsulta.Item("CodPostal"))
                        elemento.Texto12 = IIf(IsDBNull(MiConsulta.Item("provincia")), "", MiConsulta.Item("provincia"))
                        elemento.Texto13 = IIf(IsDBNull(MiConsulta.Item("Pais")), "", MiConsulta.Item("Pais"))
                        elemento.Texto14 = IIf(IsDBNull(MiConsulta.Item("Telefono")), "", MiConsulta.Item("Telefono"))
                        elemento.Texto15 = IIf(IsDBNull(MiConsulta.Item("Email")), "", MiConsulta.Item("Email"))
                    End If
                End If

                elemento.Texto16 = ContractBE
                elemento.Texto26 = ContractBE

                ' Empty company fields print a placeholder label instead, except the postcode,
                ' which stays empty.
                elemento.Texto1 = IIf(empresa.Length = 0, "Empresa", empresa)
                elemento.Texto2 = IIf(DireccionEmpresa.Length = 0, "Dirección", DireccionEmpresa)
                elemento.Texto7 = IIf(TelefonoEmpresa.Length = 0, "Teléfono", TelefonoEmpresa)
                elemento.Texto3 = IIf(PoblacionEmpresa.Length = 0, "Población", PoblacionEmpresa)
                elemento.Texto6 = IIf(CifEmpresa.Length = 0, "CIF", CifEmpresa)
                elemento.Texto4 = IIf(CPEmpresa.Length = 0, "", CPEmpresa)
                elemento.Texto5 = IIf(ProvinciaEmpresa.Length = 0, "Provincia", ProvinciaEmpresa)
                elemento.Texto34 = EmpresaEmail
                elemento.Texto35 = rutaLogo
                elemento.Texto36 = prAlbaran10
                ' When MostrarAnio is off the year column is blank; otherwise it holds the year of
                ' the sale date.
                elemento.Texto17 = IIf(MostrarAnio, Year(MiConsulta.Item("fecha")), "")
                elemento.Texto22 = MensajeLibre
                elemento.Texto28 = MensajeLibre1
                elemento.Texto25 = IIf(cfCodigoFactura.Length = 0, "", cfCodigoFactura)
                elemento.Texto26 = IIf(SerieDocumento.Length = 0, "", SerieDocumento)
                elemento.Texto27 = IIf(TextoLegal.Length = 0, "", TextoLegal)
                elemento.Numerico29 = NumeroCopias
                elemento.Numerico28 = NumeroImpresora

                ' EsServicio = -1 is the Visual Basic True value. Once TipoServicio is set it is
                ' never cleared here, so it keeps its value for the rest of the loop.
                If Not IsDBNull(MiConsulta.Item("EsServicio")) Then
                    If MiConsulta.Item("EsServicio") = -1 Then
                        TipoServicio = "Servicio"
                    End If
                End If

                ' Builds text such as "Servicio: desc - 2 - tech Fecha: date". The service date is
                ' used when present, otherwise the sale date.
                desTipoServicio = "Servicio: " & IIf(IsDBNull(MiConsulta.Item("DescripcionServicio")), "", MiConsulta.Item("DescripcionServicio"))
                desTipoServicio = desTipoServicio & IIf(IsDBNull(MiConsulta.Item("Horas")), "", " - " & MiConsulta.Item("Horas"))
                desTipoServicio = desTipoServicio & IIf(IsDBNull(MiConsulta.Item("Tecnico")), "", " - " & MiConsulta.Item("Tecnico"))
                desTipoServicio = desTipoServicio & " Fecha: "
                desTipoServicio = desTipoServicio & IIf(IsDBNull(MiConsulta.Item("FechaServicio")), MiConsulta.Item("fecha"), MiConsulta.Item("FechaServicio"))
            Next
        End If

        listaSub = New List(Of DatosListados)

        ' The sub-report lines come from ventas for a delivery note and from facturas for an
        ' invoice. Both queries return the same column aliases and are ordered by line number.
        If Not GenerarFactura Then
            sentencia = "SELECT vc.numerodoc as numerodoc,vc.iddetallemedicamentos as detalleordenventa,vc.cantidad AS cantidad,convert(decimal(17,2),vc.precio) as precio,vc.brutolinea as importes,vc.gratuitolinea AS cantidadGratuito,vc.descripcion as medicamentos,CL.codigocliente as codCli from ventas as vc inner join clientes as CL on vc.IdCliente=cl.idcliente where vc.Idventa=" & NumeroVentaImprimir
        Else
            sentencia = "SELECT vc.numerodoc as numerodoc,vc.iddetallemedicamentos as detalleordenventa,vc.cantidad AS cantidad,convert(decimal(17,2),vc.precio) as precio,vc.brutolinea as importes,vc.gratuitolinea AS cantidadGratuito,vc.descripcion as medicamentos,CL.codigocliente as codCli from facturas as vc inner join clientes as CL on vc.IdCliente=cl.idcliente where vc.Idventa=" & NumeroVentaImprimir
        End If

        sentencia = sentencia & " ORDER BY vc.linea"

        MiConsulta = ConexionBD.ConsultaBD_DataTableReader(sentencia)

        ' Each detail row feeds one sub-report row holding amount, quantity, free quantity and
        ' price.
        While MiConsulta.Read
            Dim FilaSubInformes As New DatosListados

            FilaSubInformes.Numerico1 = MiConsulta.Item("importes")
            FilaSubInformes.Numerico2 = MiConsulta.Item("cantidad")
            FilaSubInformes.Numerico3 = MiConsulta.Item("cantidadGratuito")
            FilaSubInformes.Numerico4 = MiConsulta.Item("precio")
            FilaSubInformes.Texto34 = EmpresaEmail

            FilaSubInformes.Numerico30 = NumeroDecimales
            listaSub.Add(FilaSubInformes)

        End While

        ' Called only after both lists are complete and before the returned-quantity checks below.
        PrepararDatosImpresion()

        QuedanPagos = False

        ' The header total of the first line row is the starting amount, or 0 for a sale with no
        ' lines.
        importeBase = If(listaDatos.Count > 0, listaDatos(0).Numerico11, 0.0)

        ' A returned free quantity of 0 marks the note as free. Any other value only sets
        ' QuedanPagos. If the query returns no row, both flags stay False.
        AlbaranEsGratuito = False

        sentencia = "SELECT cantidadgratuitodevuelta as candidadGrDevuelta from ventas where IdVenta=" & NumeroVentaImprimir

        MiConsulta = ConexionBD.ConsultaBD_DataTableReader(sentencia)

        If MiConsulta.Read Then

            If MiConsulta.Item("candidadGrDevuelta") = 0 Then
                AlbaranEsGratuito = True
            Else
                QuedanPagos = True
            End If
        End If

        If AlbaranEsGratuito = True Then
            Dim dt As DataTable

            ' Only rows whose IVA id matches PORCENTAJEIVA and for which dbo.LineasComboCreado
            ' returns 1 are listed.
            sentencia = "SELECT sd.numerodoc as dev,sd.cantidadgratuito as numAlmuerzosDevueltos,sd.fecha as fecha FROM Ventas sd, PORCENTAJEIVA Where sd.IdVenta=" & NumeroVentaImprimir & " and sd.IdIvaVenta=PORCENTAJEIVA.IdIva and dbo.LineasComboCreado(sd.IdVenta)=1 "
            sentencia = sentencia & " order by sd.IdVenta"

            dt = ConexionBD.ConsultaBD_DataTable(sentencia)
            ' Any matching row sets QuedanPagos, which suppresses the service observations further
            ' down.
            If dt.Rows.Count > 0 Then
                QuedanPagos = True
                For Each row As DataRow In dt.Rows

                    ' importeBase is a running balance: a start of 50 with returns of 2 and then 3
                    ' prints 48 and then 45 in successive observations.
                    importeBase = Math.Round(importeBase - row.Item("numAlmuerzosDevueltos"), NumeroDecimales, MidpointRounding.AwayFromZero)

                    Dim DatosFilaV2 As New DatosListados

                    DatosFilaV2.Texto1 = row.Item("fecha") & " -- " & row.Item("numAlmuerzosDevueltos") & " / " & row.Item("dev") & " Cantidad Devuelta: " & importeBase
                    listaObservaciones.Add(DatosFilaV2)

                Next
            End If
        End If

        ' This overrides Texto16, which earlier held the contract text, in every row.
        If MuestraPagos = True Then
            'Anexo2
            For Each elemento As DatosListados In listaDatos
                elemento.Texto16 = "Ver detalle de pagos"
            Next
        End If

        ' Service observations are added only when nothing set QuedanPagos. Without a service
        ' type, a fixed message is added instead.
        If Not QuedanPagos Then
            If TipoServicio.Length > 0 Then
                listaObservaciones.Add(New DatosListados With {.Texto1 = "Tipo de servicio: " & TipoServicio})
                listaObservaciones.Add(New DatosListados With {.Texto1 = "Descripción: " & desTipoServicio})
            Else
                listaObservaciones.Add(New DatosListados With {.Texto1 = "No aterăm tratament, doar transport"})
            End If
        End If

        ' Column labels go through traducirTexto per row, so every row carries the same translated
        ' captions. Texto31 loses the document type written earlier.
        For Each elemento As DatosListados In listaDatos
            elemento.Texto48 = traducirTexto(ConexionBD, "Nº Documento")
            elemento.Texto51 = traducirTexto(ConexionBD, "Fecha Vencimiento")
            elemento.Texto29 = traducirTexto(ConexionBD, "Cantidad")
            elemento.Texto31 = traducirTexto(ConexionBD, "Descripción")
            elemento.Texto52 = traducirTexto(ConexionBD, "Precio")
            elemento.Texto53 = traducirTexto(ConexionBD, "Importe")
            elemento.Texto45 = traducirTexto(ConexionBD, "IVA")
            elemento.Texto44 = traducirTexto(ConexionBD, "Base Imponible")
            elemento.Texto47 = traducirTexto(ConexionBD, "Total")
            elemento.Texto46 = traducirTexto(ConexionBD, "Recargo Equivalencia")
            elemento.Texto37 = traducirTexto(ConexionBD, "Descuento")
            elemento.Texto38 = traducirTexto(ConexionBD, "Forma de Pago")
            elemento.Texto39 = traducirTexto(ConexionBD, "Observaciones")
            elemento.Texto40 = traducirTexto(ConexionBD, "Cliente")
            elemento.Texto43 = traducirTexto(ConexionBD, "Teléfono")
            elemento.Texto41 = traducirTexto(ConexionBD, "Dirección de Envío")
            elemento.Texto42 = traducirTexto(ConexionBD, "Datos Fiscales")
            elemento.Texto50 = traducirTexto(ConexionBD, "Firma y sello")
        Next

        ' Hands the lists over through shared fields, which the printing step reads after this
        ' method returns.
        listaResultado = listaDatos
        listaSubInforme = listaSub

        ' TieneIRPF is only ever set to True here, never reset, so a value left from an earlier
        ' call persists.
        If ImporteIRPF <> 0 Then
            TieneIRPF = True
        End If
    End Sub

End Class

' Turns one stored sale (an invoice, ticket or quote identified by NumeroVentaImprimir) into the
' row lists a report prints from. Line rows are read first into DatosListados, which also builds
' the running totals. The header query then copies those totals, the customer, company and
' numbering data onto every line row, so the report can read them from any row. After that a
' per-rate tax breakdown is built for the subreport, payment or pending notes go into
' listaObservaciones, and a QR image may be written to disk. Class-level state such as
' esPresupuesto, esTicket, cConexion and the company fields is read throughout, and the results
' leave through listaResultado, listaSubInforme and TieneIRPF rather than a return value.
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text
Imports ThoughtWorks.QRCode.Codec

Partial Public Class GenerarListado

    ''' <summary>
    ''' Each query reuses cConexion, and each reader is closed before the next query runs. The steps
    ''' must stay in this order because totals exist only after the line loop, and labels are set
    ''' before header data overwrites some of them.
    ''' </summary>
    Public Sub CrearListadoBoleta()
        Dim mCif As String = Cif
        Dim mRellenarDatos As Boolean = False 'Cuando rellenamos datos Fiscales
        Dim mRellenarGeneral As Boolean = False 'Cuando Rellenasmos Datos Generales Empresa
        Dim vListado As New List(Of DatosListados)
        Dim mCodigoPersona As String = ""
        ' Holds the non-zero Retencion or RetencionCC value from the header. When it is non-zero
        ' at the end, TieneIRPF is set.
        Dim mNumPersona As Double = 0
        ' These three totals are summed per line in the first loop and copied to every row once
        ' the header is read.
        Dim TotalBaseIm As Double = 0
        Dim TotalCuota As Double = 0
        Dim TotalVenta As Double = 0
        Dim mFechaRecepcion As Date = Date.Now
        Dim mFechaFactura As Date = mFechaRecepcion
        ' Set only when the header's Rectificativa column equals -1. It decides whether the
        ' rectifying notes replace the pending-payment note.
        Dim mTextoRectificativa As String = ""
        Dim mRectificativa As String = ""

        ' Invoice tables are the default and quotes swap both names together, because the line,
        ' header and breakdown queries must all use the same pair.
        Dim vTablaComprobantes = Tablas.FacturaClienteCabecera

        Dim mTablaComprobantesLineas = Tablas.FacturaClienteLineas
        If esPresupuesto = True Then
            vTablaComprobantes = Tablas.PresupuestoClienteCabecera
            mTablaComprobantesLineas = Tablas.PresupuestoClienteLineas
        End If
        ' Only quotes ask UsarDatosEnvio. The header query selects the Envio columns only for
        ' quotes, so those columns are read only under esPresupuesto And vConDirEnvioDeDatos.
        Dim vConDirEnvioDeDatos As Boolean = False
        If esPresupuesto = True Then
            vConDirEnvioDeDatos = UsarDatosEnvio()

        End If

        Dim vTextoCabecera As String = "Ticket "
        If UCase(TipoComprobante) = ConstNoFiscal Then
            vTextoCabecera = "Ticket"
        End If
        ' The result of existeComprobante decides whether recargo is folded into each line's tax,
        ' whether the header recargo is subtracted from the totals, the document label, and how
        ' the tax breakdown is computed.
        esTicket = existeComprobante(vTablaComprobantes, NumeroVentaImprimir)

        ' Returns one row per line whose IdFactura matches NumeroVentaImprimir, which is
        ' concatenated straight into the SQL.
        Dim mSQL As String = "SELECT " & mTablaComprobantesLineas & ".Serie AS SERIE, " & mTablaComprobantesLineas & ".Descripcion AS NOMBRECLI1, " & mTablaComprobantesLineas & ".Cantidad AS CANTIDAD, " & mTablaComprobantesLineas & ".ValorUnitario AS PRECIO, " & mTablaComprobantesLineas & ".BaseImponible AS BASEIMPONIBLE, " & mTablaComprobantesLineas & ".PorcentajeIVA AS PORCENTAJEIVA, " & mTablaComprobantesLineas & ".CuotaIVA AS IVA, " & mTablaComprobantesLineas & ".CuotaRecargo AS CUOTARECARGOEQUIVALENCIA"
        mSQL = mSQL & " FROM " & mTablaComprobantesLineas & " WHERE " & mTablaComprobantesLineas & ".IdFactura = " & NumeroVentaImprimir

        Dim drAux As OleDbDataReader
        drAux = cConexion.ConsultaBD(mSQL)
        '---------------------------------------------
        While drAux.Read
            Dim vReg As New DatosListados

            ' Every line row carries the document id, so the report can group its rows by it.
            vReg.Numerico1 = NumeroVentaImprimir
            vReg.Texto18 = drAux!SERIE
            vReg.Texto19 = drAux!NOMBRECLI1

            ' Each flag turns on at the first description containing its marker text and then
            ' stays on. The general flag compares against the upper-cased description.
            If mRellenarDatos = False Then
                If drAux!NOMBRECLI1.ToString.Contains(mTextoAST) = True Then
                    mRellenarDatos = True
                End If
            End If

            If mRellenarGeneral = False Then
                If UCase(drAux!NOMBRECLI1).ToString.Contains(mTextoASTClientes) = True Then
                    mRellenarGeneral = True
                End If
            End If

            vReg.Numerico2 = drAux!CANTIDAD
            vReg.Numerico3 = drAux!PRECIO
            vReg.Numerico4 = drAux!BASEIMPONIBLE
            vReg.Numerico5 = drAux!PORCENTAJEIVA

            ' For non-tickets the shown tax includes recargo, for example IVA 18 plus recargo 1
            ' gives 19. The totals below still add IVA alone.
            vReg.Numerico6 = drAux!IVA
            If esTicket = False Then
                vReg.Numerico6 = drAux!IVA + drAux!CUOTARECARGOEQUIVALENCIA
            End If

            vReg.Texto30 = ""

            ' Example line with base 100 and IVA 18: TotalCuota grows by 18, TotalVenta by 118 and
            ' TotalBaseIm by 100.
            TotalCuota += drAux!IVA
            TotalVenta += drAux!IVA + drAux!BASEIMPONIBLE
            TotalBaseIm += drAux!BASEIMPONIBLE

            vListado.Add(vReg)
        End While
        drAux.Close()

        ' The labels are set before the header row is read, so the document type (Texto31) and the
        ' customer email (Texto45) copied there keep their data over them.
        For Each vDato As DatosListados In vListado
            vDato.Texto48 = traducirTexto(cConexion, "Cliente")
            vDato.Texto51 = traducirTexto(cConexion, "Descripción")
            vDato.Texto29 = traducirTexto(cConexion, "Cantidad")
            vDato.Texto31 = traducirTexto(cConexion, "Precio")
            vDato.Texto52 = traducirTexto(cConexion, "Importe")
            vDato.Texto53 = traducirTexto(cConexion, "Total")
            vDato.Texto45 = traducirTexto(cConexion, "Email")
            vDato.Texto44 = traducirTexto(cConexion, "Base imponible")
            vDato.Texto47 = traducirTexto(cConexion, "IGV")
            vDato.Texto46 = traducirTexto(cConexion, "Recargo")
            vDato.Texto37 = traducirTexto(cConexion, "Dirección")
            vDato.Texto38 = traducirTexto(cConexion, "Población")
            vDato.Texto39 = traducirTexto(cConexion, "Provincia")
            vDato.Texto40 = traducirTexto(cConexion, "Fecha")
            vDato.Texto43 = traducirTexto(cConexion, "Número")
            vDato.Texto41 = traducirTexto(cConexion, "Forma de pago")
            vDato.Texto42 = traducirTexto(cConexion, "Observaciones")
            vDato.Texto50 = traducirTexto(cConexion, "Página")
        Next

        '******************

        Dim MFicheroLogo1 As String
        ' Falls back to Logo.png in the startup folder. It is replaced only when the file built
        ' from StartupPath, CarpetaLogo1 and FicheroLogo1 concatenated as plain strings exists.
        MFicheroLogo1 = System.Windows.Forms.Application.StartupPath + "\Logo.png"
        If IsDBNull(FicheroLogo1) Or FicheroLogo1.Length > 0 Then
            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + CarpetaLogo1 + FicheroLogo1) = True Then
                MFicheroLogo1 = System.Windows.Forms.Application.StartupPath + CarpetaLogo1 + FicheroLogo1

            End If
        End If

        '******************
        mSQL = "SELECT " & vTablaComprobantes & ".ID, " & vTablaComprobantes & ".FechaFactura AS FECHA, " &
            vTablaComprobantes & ".Total AS TOTALFACTURA, " & vTablaComprobantes & ".CuotaRecargo AS CUOTARECARGOEQUIVALENCIA, " &
            vTablaComprobantes & ".Retencion AS NumFactura, " & vTablaComprobantes & ".RetencionCC AS cc, " &
            vTablaComprobantes & ".IDProveedor AS CODIGOCLIENTE, " & vTablaComprobantes & ".Rectificativa AS RECTIFICATIVA, " &
            IIf(esPresupuesto, vTablaComprobantes & ".DireccionEnvio AS DireccionEnvio, CodigoPostalEnvio, PoblacionEnvio, ProvinciaEnvio, PaisEnvio, ", "") &
            "ISNULL(" & vTablaComprobantes & ".NombreCliente, CLI.Nombre) AS NOMBRECLIENTE, " &
            "CLI.Dni AS NIF, " &
            "CLI.Telefono AS TELEFONO, " &
            "CLI.Domicilio AS DIRCLIENTE, " &
            "CLI.CodigoPostal AS CODIGOPOSTALCLIENTE, " &
            "CLI.Poblacion AS CIUDADCLIENTE, " &
            "CLI.Provincia AS PROVINCIACLIENTE, " &
            "CLI.Pais AS PAISCLIENTE, " &
            "CLI.Email AS EMAIL" &
            " FROM " & vTablaComprobantes & " LEFT JOIN Clientes AS CLI ON " & vTablaComprobantes & ".IDProveedor = CLI.CodigoCliente" &
            " WHERE " & vTablaComprobantes & ".ID = " & NumeroVentaImprimir

        '---------------------------------------------
        drAux = cConexion.ConsultaBD(mSQL)

        ' If no header row is found, the line rows keep only their line data and labels, with no
        ' totals, customer or company data.
        If drAux.Read = True Then

            ' When both Retencion and RetencionCC are non-zero, the cc values win because they are
            ' checked second.
            If IsDBNull(drAux!NumFactura) = False Then
                If drAux!NumFactura <> 0 Then
                    mCodigoPersona = "IRPF : "
                    mNumPersona = drAux!NumFactura
                End If
            End If

            If IsDBNull(drAux!cc) = False Then
                If drAux!cc <> 0 Then
                    mCodigoPersona = " cc : "
                    mNumPersona = drAux!cc
                End If
            End If

            ' For tickets the header recargo is taken off both totals. Example: TotalVenta 118
            ' with recargo 1 becomes 117, and TotalCuota is rounded to NumeroDecimales away from
            ' zero, so 17.005 gives 17.01 at two decimals.
            If esTicket = True Then
                TotalVenta = TotalVenta - drAux!CUOTARECARGOEQUIVALENCIA
                TotalCuota = Math.Round(TotalCuota - drAux!CUOTARECARGOEQUIVALENCIA, NumeroDecimales, MidpointRounding.AwayFromZero)
            End If

            For Each vDato As DatosListados In vListado
                ' This overwrites the Precio label set earlier in Texto31.
                vDato.Texto31 = IIf(esTicket, "Ticket", "FACTURA")
                vDato.Numerico30 = NumeroDecimales
                vDato.Numerico7 = TotalVenta
                vDato.Numerico8 = TotalBaseIm
                vDato.Numerico9 = TotalCuota
                vDato.Numerico10 = drAux!CUOTARECARGOEQUIVALENCIA
                vDato.Numerico11 = drAux!TOTALFACTURA
                vDato.Texto21 = mCodigoPersona
                vDato.Numerico20 = mNumPersona
                vDato.Fecha1 = drAux!FECHA
                vDato.Texto20 = SimboloMoneda

                ' A customer code of zero or below prints as "Clientes varios" with blank fields.
                ' In that branch Texto45 keeps the Email label set earlier.
                If drAux!CODIGOCLIENTE > 0 Then
                    Dim vNombre As String = ""
                    Dim vDireccion As String = ""
                    Dim vProvincia As String = ""
                    Dim vPais As String = ""
                    Dim vNif As String = ""
                    Dim vTelefono As String = ""
                    Dim vPoblacion As String = ""
                    Dim vCodigoPostal As String = ""
                    Dim vEmail As String = ""
                    Dim vHayDatosEnvio As Boolean = False
                    ' The active DatosEnvioVenta row is queried once for each line row, because
                    ' this sits inside the row loop. When a row is found, it replaces every
                    ' customer field, email included.
                    If ImprimirDatosEnvio = True Then
                        Dim vSQLEnvio As String = "SELECT NombreEnvio AS NOMBRECLIENTE, DireccionEnvio AS Direccion, ProvinciaEnvio AS Provincia, PaisEnvio AS Pais, NifEnvio AS NIF, TelefonoEnvio AS TELEFONO, PoblacionEnvio AS Poblacion, CodigoPostalEnvio AS CODIGOPOSTALCLIENTE, EmailEnvio AS EMAIL FROM DatosEnvioVenta WHERE IdFactura = " & NumeroVentaImprimir & " AND Activo = 1"
                        Dim drEnvio As OleDbDataReader = cConexion.ConsultaBD(vSQLEnvio)
                        If drEnvio.Read = True Then
                            vNombre = IIf(IsDBNull(drEnvio!NOMBRECLIENTE), "", drEnvio!NOMBRECLIENTE)
                            vDireccion = IIf(IsDBNull(drEnvio!Direccion), "", drEnvio!Direccion)
                            vProvincia = IIf(IsDBNull(drEnvio!Provincia), "", drEnvio!Provincia)
                            vPais = IIf(IsDBNull(drEnvio!Pais), "", drEnvio!Pais)
                            vNif = IIf(IsDBNull(drEnvio!NIF), "", drEnvio!NIF)
                            vTelefono = IIf(IsDBNull(drEnvio!TELEFONO), "", drEnvio!TELEFONO)
                            vPoblacion = IIf(IsDBNull(drEnvio!Poblacion), "", drEnvio!Poblacion)
                            vCodigoPostal = IIf(IsDBNull(drEnvio!CODIGOPOSTALCLIENTE), "", drEnvio!CODIGOPOSTALCLIENTE)
                            vEmail = IIf(IsDBNull(drEnvio!EMAIL), "", drEnvio!EMAIL)
                            vHayDatosEnvio = True
                        End If
                        drEnvio.Close()
                    End If
                    If vHayDatosEnvio = True Then
                        vDato.Texto8 = vNombre
                        vDato.Texto9 = vNif
                        vDato.Texto10 = vDireccion
                        vDato.Texto11 = vTelefono
                        vDato.Texto12 = vCodigoPostal
                        vDato.Texto13 = vPoblacion
                        vDato.Texto14 = vProvincia
                        vDato.Texto15 = vPais
                        vDato.Texto45 = vEmail
                    Else
                        vDato.Texto8 = IIf(IsDBNull(drAux!NOMBRECLIENTE), "", drAux!NOMBRECLIENTE)
                        vDato.Texto9 = IIf(IsDBNull(drAux!NIF), "", drAux!NIF)
                        vDato.Texto11 = IIf(IsDBNull(drAux!TELEFONO), "", drAux!TELEFONO)
                        ' A quote flagged to use shipping data takes its address from the header's
                        ' own Envio columns. Name, NIF and phone still come from the customer.
                        If esPresupuesto And vConDirEnvioDeDatos Then
                            vDato.Texto10 = IIf(IsDBNull(drAux!DireccionEnvio), "", drAux!DireccionEnvio)
                            vDato.Texto12 = IIf(IsDBNull(drAux!CodigoPostalEnvio), "", drAux!CodigoPostalEnvio)
                            vDato.Texto13 = IIf(IsDBNull(drAux!PoblacionEnvio), "", drAux!PoblacionEnvio)
                            vDato.Texto14 = IIf(IsDBNull(drAux!ProvinciaEnvio), "", drAux!ProvinciaEnvio)
                            vDato.Texto15 = IIf(IsDBNull(drAux!PaisEnvio), "", drAux!PaisEnvio)
                        Else
                            vDato.Texto10 = IIf(IsDBNull(drAux!DIRCLIENTE), "", drAux!DIRCLIENTE)
                            vDato.Texto12 = IIf(IsDBNull(drAux!CODIGOPOSTALCLIENTE), "", drAux!CODIGOPOSTALCLIENTE)
                            vDato.Texto13 = IIf(IsDBNull(drAux!CIUDADCLIENTE), "", drAux!CIUDADCLIENTE)
                            vDato.Texto14 = IIf(IsDBNull(drAux!PROVINCIACLIENTE), "", drAux!PROVINCIACLIENTE)
                            vDato.Texto15 = IIf(IsDBNull(drAux!PAISCLIENTE), "", drAux!PAISCLIENTE)
                        End If
                        vDato.Texto45 = IIf(IsDBNull(drAux!EMAIL), "", drAux!EMAIL)
                    End If
                Else
                    vDato.Texto8 = "Clientes varios"
                    vDato.Texto9 = ""
                    vDato.Texto10 = ""
                    vDato.Texto11 = ""
                    vDato.Texto12 = ""
                    vDato.Texto13 = ""
                    vDato.Texto14 = ""
                    vDato.Texto15 = ""
                End If

                vDato.Texto16 = IIf(esPresupuesto, "Presupuesto", "Factura")
                ' Empty company fields print as placeholder texts, except postal code, comprobante
                ' type, email and web, which stay empty.
                vDato.Texto1 = IIf(mCif.Length = 0, "Sin RUC", mCif)
                vDato.Texto2 = IIf(NombreEmpresa.Length = 0, "Sin razón social", NombreEmpresa)
                vDato.Texto7 = IIf(TelefonoEmpresa.Length = 0, "Sin teléfono", TelefonoEmpresa)
                vDato.Texto3 = IIf(DireccionEmpresa.Length = 0, "Sin dirección", DireccionEmpresa)
                vDato.Texto6 = IIf(PoblacionEmpresa.Length = 0, "Sin población", PoblacionEmpresa)
                vDato.Texto4 = IIf(CodigoPostalEmpresa.Length = 0, "", CodigoPostalEmpresa)
                vDato.Texto5 = IIf(ProvinciaEmpresa.Length = 0, "Sin provincia", ProvinciaEmpresa)
                vDato.Texto25 = IIf(TipoComprobante.Length = 0, "", TipoComprobante)
                vDato.Texto26 = IIf(EmailEmpresa.Length = 0, "", EmailEmpresa)
                vDato.Texto27 = IIf(WebEmpresa.Length = 0, "", WebEmpresa)
                vDato.Texto34 = DatosRegistroMercantil
                vDato.Texto35 = MFicheroLogo1
                vDato.Texto36 = vTextoCabecera

                ' Builds the numbering prefix: "Year-" when MostrarAnioEnNumeracion is set, then,
                ' for invoices only, the series, a dash and zero padding. With NumeroVentaImprimir
                ' as the number 123, Str gives " 123" with a leading space (length 4), so the loop
                ' runs 0 To 4 and adds five zeros, which with the three digits of 123 make eight.
                vDato.Texto17 = IIf(MostrarAnioEnNumeracion, Year(drAux!FECHA) & "-", "")
                If esPresupuesto = False Then
                    vDato.Texto17 = vDato.Texto17 & SerieFactura
                    If vDato.Texto17.Length > 0 Then
                        vDato.Texto17 = vDato.Texto17 & "-"
                        For vPos As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            vDato.Texto17 = vDato.Texto17 & "0"
                        Next
                    End If
                End If

                vDato.Texto22 = CuentaBancaria
                vDato.Texto28 = TextoLegal
                vDato.Numerico29 = AnchoLogo
                vDato.Numerico28 = AltoLogo

                ' A value of -1 (True in VB) marks a rectifying invoice. The check repeats per row
                ' but reads the same header value each time.
                If IsDBNull(drAux!RECTIFICATIVA) = False Then
                    If drAux!RECTIFICATIVA = -1 Then
                        mTextoRectificativa = "Factura rectificativa"
                    End If
                End If

                ' Memo1 is left untouched when there are no general observations.
                If ObservacionesGenerales.Length > 0 Then
                    vDato.Memo1 = ObservacionesGenerales
                End If
            Next

        End If
        ' Closed whether or not a header row was read.
        drAux.Close()

        'Desglose de impuestos para el subinforme
        Dim vListadoSubInforme As New List(Of DatosListados)
        ' The breakdown is grouped by tax rate. Non-tickets sum the stored base, IVA and recargo.
        ' Tickets treat ValorUnitario as tax-inclusive and round per line before summing: 118 at
        ' 18% gives base 100, tax 18 and recargo 0.
        If esTicket = False Then
            mSQL = "SELECT PorcentajeIVA AS TipoIva, SUM(BaseImponible) AS BaseImponible, SUM(CuotaIVA) AS CuotaIva, SUM(CuotaRecargo) AS CuotaRecargo FROM " & mTablaComprobantesLineas & " WHERE IdFactura = " & NumeroVentaImprimir
        Else
            mSQL = "SELECT PorcentajeIVA AS TipoIva, SUM(Round(ValorUnitario / (1 + PorcentajeIVA/100),2)) AS BaseImponible, SUM(Round(ValorUnitario-(ValorUnitario / (1 + PorcentajeIVA/100)),2)) AS CuotaIva, 0 AS CuotaRecargo FROM " & mTablaComprobantesLineas & " WHERE IdFactura = " & NumeroVentaImprimir
        End If
        mSQL = mSQL & " GROUP BY PorcentajeIVA"
        drAux = cConexion.ConsultaBD(mSQL)
        While drAux.Read
            Dim vIva As New DatosListados
            vIva.Numerico1 = drAux!TipoIva
            vIva.Numerico2 = drAux!BaseImponible
            vIva.Numerico3 = drAux!CuotaIva
            vIva.Numerico4 = drAux!CuotaRecargo
            vIva.Texto34 = DatosRegistroMercantil
            vIva.Numerico30 = NumeroDecimales
            vListadoSubInforme.Add(vIva)
        End While
        drAux.Close()

        LimpiarObservaciones()

        ' True when the sale was paid in cash (Contado non-zero) or when payment rows were listed.
        ' Either case suppresses the rectifying and pending notes below.
        Dim vPagosMostrados As Boolean = False
        If esPresupuesto = False Then
            ' Starts from the header total copied onto the first row, or 0 when the document has
            ' no lines.
            Dim vPendiente As Double = If(vListado.Count > 0, vListado(0).Numerico11, 0.0)
            Dim vMostrarPagos As Boolean = False
            mSQL = "SELECT Contado FROM FormasPagoVenta WHERE IdFactura = " & NumeroVentaImprimir
            drAux = cConexion.ConsultaBD(mSQL)
            ' With no FormasPagoVenta row neither flag is set, so the notes fall through to the
            ' rectifying or pending branch.
            If drAux.Read = True Then
                If drAux!Contado = 0 Then
                    vMostrarPagos = True
                Else
                    vPagosMostrados = True
                End If
            End If
            drAux.Close()
            If vMostrarPagos = True Then
                Dim vEsFactura As Boolean = True
                ' vEsFactura is False only when the header table name equals the literal
                ' "TicketCabecera". It is concatenated into the SQL as the text True or False.
                If vTablaComprobantes = "TicketCabecera" Then
                    vEsFactura = False
                Else
                    vEsFactura = True
                End If
                mSQL = "SELECT Fecha AS FECHA, Importe, FormaPago FROM PagosVenta WHERE IdFactura = " & NumeroVentaImprimir & " AND EsFactura = '" & vEsFactura & "'"
                mSQL = mSQL & " ORDER BY Fecha"
                drAux = cConexion.ConsultaBD(mSQL)
                drAux.Close()
                Dim vTablaPagos As DataTable = cConexion.ConsultaBD_DataTable(mSQL)
                If vTablaPagos.Rows.Count > 0 Then
                    vPagosMostrados = True
                    For Each vFila As DataRow In vTablaPagos.Rows
                        ' Each payment lowers the pending amount with rounding. Example: total 118
                        ' with payments of 50 and then 30 prints pending 68 and then 38.
                        vPendiente = Math.Round(vPendiente - vFila("Importe"), NumeroDecimales, MidpointRounding.AwayFromZero)
                        Dim vObs As New DatosListados
                        vObs.Texto1 = vFila("FECHA") & " - Pago: " & vFila("Importe") & " " & vFila("FormaPago") & " - Pendiente: " & vPendiente
                        listaObservaciones.Add(vObs)
                    Next
                End If
                ' Relabels every row's document type, overwriting the "Factura" or "Presupuesto"
                ' text set in the header loop.
                If MuestraPagos = True Then
                    For Each vDato As DatosListados In vListado
                        vDato.Texto16 = "Factura con pagos"
                    Next
                End If
            End If
        End If

        ' The two rectifying notes take precedence. Otherwise a pending note is added whenever the
        ' header total is non-zero, judged on the total and not on any remaining balance.
        If vPagosMostrados = False Then
            If mTextoRectificativa.Length > 0 Then
                Dim vObs As New DatosListados
                vObs.Texto1 = "Tipo: " & mTextoRectificativa
                listaObservaciones.Add(vObs)
                vObs = New DatosListados
                vObs.Texto1 = "Rectifica a: " & mRectificativa
                listaObservaciones.Add(vObs)
            Else
                If vListado.Count > 0 AndAlso vListado(0).Numerico11 <> 0 Then
                    Dim vAviso As New DatosListados
                    vAviso.Texto1 = IIf(esPresupuesto, "Presupuesto", "Factura") & " pendiente de pago"
                    listaObservaciones.Add(vAviso)
                End If
            End If
        End If

        If esPresupuesto = False Then
            ' Only non-quote documents with Ticketbai enabled get an identifier and QR. Both
            ' values come from the Ticketbai row for this sale, with nulls read as empty.
            If TicketbaiActivado = True Then
                Dim vIdentificador As String = ""
                Dim vUrlQR As String = ""
                If TicketbaiActivado = True Then
                    Dim drTicketbai As OleDbDataReader = cConexion.ConsultaBD("SELECT Identificador, UrlQR FROM Ticketbai WHERE IdFactura = " & NumeroVentaImprimir)
                    If drTicketbai.Read = True Then
                        vIdentificador = IIf(IsDBNull(drTicketbai!Identificador), "", drTicketbai!Identificador)
                        vUrlQR = IIf(IsDBNull(drTicketbai!UrlQR), "", drTicketbai!UrlQR)
                    End If
                    drTicketbai.Close()
                    ' The identifier is copied to Texto32 only when it is non-empty, and the QR is
                    ' generated only when the URL is non-empty.
                    If vIdentificador.Length > 0 Then
                        For Each vDato As DatosListados In vListado
                            vDato.Texto32 = vIdentificador
                        Next
                    End If
                    Dim vAltoQR As Single = 30
                    Dim vTextoQR As String = vUrlQR
                    If vTextoQR.Length > 0 Then
                        ' The background is opaque white and the foreground opaque black.
                        ' Converting to ARGB integers and back yields the same colours.
                        Dim vColor As Color = Color.FromArgb(255, 255, 255, 255)
                        Dim vColorFondo As Integer = vColor.ToArgb
                        vColor = Color.FromArgb(255, 0, 0, 0)
                        Dim vColorTexto As Integer = vColor.ToArgb
                        Dim vCodificador As New QRCodeEncoder
                        ' The URL is encoded in byte mode, as UTF-8 below, with each QR module
                        ' drawn 3 pixels wide.
                        vCodificador.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                        vCodificador.QRCodeScale = Integer.Parse(3)
                        vCodificador.QRCodeVersion = 0
                        vCodificador.QRCodeBackgroundColor = Color.FromArgb(vColorFondo)
                        vCodificador.QRCodeForegroundColor = Color.FromArgb(vColorTexto)
                        ' If encoding or saving fails, the error is shown, Texto33 stays unset and
                        ' the report prints without the QR image. The file at this fixed path is
                        ' overwritten on every print.
                        Try
                            Dim vImagen As Image = vCodificador.Encode(vTextoQR, Encoding.UTF8)
                            vAltoQR = vImagen.Height
                            vImagen.Save(System.Windows.Forms.Application.StartupPath & "\QRTicketbai.png", ImageFormat.Png)
                            vImagen.Dispose()
                            For Each vDato As DatosListados In vListado
                                vDato.Texto33 = System.Windows.Forms.Application.StartupPath & "\QRTicketbai.png"
                            Next
                        Catch ex As Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End If

        ' Publishes the row lists for the report. TieneIRPF is only ever set to True here and is
        ' never reset to False.
        listaResultado = vListado
        listaSubInforme = vListadoSubInforme
        If mNumPersona <> 0 Then
            TieneIRPF = True
        End If

    End Sub

End Class

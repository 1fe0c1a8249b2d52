' Builds the data for printing a credit note (abono) or product return: one record per line of the
' credit note, plus a second list of tax totals grouped by rate. Line rows are read first and
' their totals accumulated, because the header pass then copies those totals, the invoice header
' fields and the company data onto every line record. Whether a row is a "VENTA" decides whether
' amounts keep their sign or are negated. The class fields esAbonoTicket and NumeroAbonoImprimir
' are read, esAbonoEntregas is set here, and listaResultado and listaSubInforme receive the
' output. With TicketbaiActivado, a stored QR image is also attached, or a new one is generated.
Imports System.IO
Imports ThoughtWorks.QRCode.Codec

Partial Public Class GenerarListado

    Public Sub CrearListadoAbono()

        Dim TieneRecargoEquivalencia As Boolean = False
        Dim listaFact As New List(Of DatosListados)
        Dim tipoRecargo As String = ""
        Dim importeRecargo As Double = 0
        Dim baseImponible As Double = 0
        Dim totalVentaBase As Double = 0
        Dim totalVentaIva As Double = 0
        Dim fechaDevolucion As Date = Date.Now
        Dim texto1 As String = Utilidades.eTextos("DE6")
        Dim texto6 As String = ""
        Dim idiomaCobertura As Long = -1

        ' Table names come from Utilidades.eTextos and are spliced into every query below;
        ' esAbonoTicket switches the sales and invoice tables to the ticket variants.
        Dim tablaVenta As String = Utilidades.eTextos("VA6")
        Dim tablaFactura As String = Utilidades.eTextos("FC6")
        Dim tablaTablasAuxiliares As String = Utilidades.eTextos("TB1")

        If esAbonoTicket Then
            tablaVenta = Utilidades.eTextos("VA8")
            tablaFactura = Utilidades.eTextos("TK6")
        End If

        ' Any result other than "VENTA" makes every amount below be stored negated.
        Dim tipoVentaAbono As String = ExisteVentaAbono(tablaFactura, NumeroVentaImprimir)
        ' Sets the class field read by the line pass, the header pass and the tax-grouping query.
        esAbonoEntregas = ComprobarEntregasAbono(tablaFactura, NumeroAbonoImprimir)


        Dim consulta As String = "SELECT " & tablaVenta & ".B1A2 AS 'REFERENCIA', " & tablaVenta & ".B1A3 AS 'DESCRIPCIÓN', " & tablaVenta & ".VFA10 AS 'CANTIDAD', " _
                              & tablaVenta & ".VFA11 AS 'PVPUNIDAD', " & tablaVenta & ".VFA12 AS 'IMPORTEIVA', " & tablaVenta & ".VFA6 AS 'IVA', " _
                              & tablaVenta & ".VFA13 AS 'TOTAL', " & tablaVenta & ".VEA28 AS 'RECARGO' FROM " & tablaVenta _
                              & " WHERE " & tablaVenta & ".VEA1 = " & NumeroAbonoImprimir

        Dim rs As DataTableReader = AccesoDatos.ConsultaBD_DataTableReader(consulta)

        ' Totals are summed from the raw column values, whatever their sign; the sign is applied
        ' later, when they are copied in the header pass.
        While rs.Read
            Dim registro As New DatosListados
            registro.Numerico1 = NumeroAbonoImprimir
            registro.Texto18 = CStr(rs("REFERENCIA"))
            registro.Texto19 = CStr(rs("DESCRIPCIÓN"))
            If Not TieneRecargoEquivalencia Then
                ' The test is a case-sensitive substring match on the description, and it only
                ' runs until the first match.
                If rs("DESCRIPCIÓN").ToString().Contains("RECARGO") Then TieneRecargoEquivalencia = True
            End If
            If tipoVentaAbono = "VENTA" Then
                registro.Numerico2 = CDbl(rs("CANTIDAD"))
                registro.Numerico3 = CDbl(rs("PVPUNIDAD"))
                registro.Numerico4 = CDbl(rs("IMPORTEIVA"))
                registro.Numerico5 = CDbl(rs("IVA"))
                registro.Numerico6 = CDbl(rs("TOTAL"))
                ' Unless this is a delivery credit, the line's RECARGO is added to its TOTAL, e.g.
                ' 100 + 5.2 = 105.2.
                If Not esAbonoEntregas Then registro.Numerico6 = CDbl(rs("TOTAL") + rs("RECARGO"))
            Else
                registro.Numerico2 = CDbl(rs("CANTIDAD"))
                ' Quantity and rate keep their sign, while unit price, tax amount and total are
                ' negated, e.g. TOTAL 50 becomes -50.
                registro.Numerico3 = CDbl(-rs("PVPUNIDAD"))
                registro.Numerico4 = CDbl(-rs("IMPORTEIVA"))
                registro.Numerico5 = CDbl(rs("IVA"))
                registro.Numerico6 = CDbl(-rs("TOTAL"))
                If Not esAbonoEntregas Then registro.Numerico6 = CDbl(-(rs("TOTAL") + rs("RECARGO")))
            End If
            baseImponible = CDbl(baseImponible + rs("TOTAL"))
            ' The gross total sums line total plus tax, e.g. lines (100, 21) and (50, 10.5) give
            ' 181.5, while baseImponible gives 150.
            totalVentaBase = CDbl(totalVentaBase + (rs("TOTAL") + rs("IMPORTEIVA")))
            totalVentaIva = CDbl(totalVentaIva + rs("IMPORTEIVA"))
            listaFact.Add(registro)
        End While
        rs.Close()

        ' This default QR image path is replaced only if the named template exists under
        ' Plantillas.
        Dim strImagen As String = System.Windows.Forms.Application.StartupPath() &
            "\facturae_qr.png"


        If Not IsDBNull(imagen_qr) OrElse imagen_qr.Length > 0 Then
            If File.Exists(System.Windows.Forms.Application.StartupPath() &
                "\Plantillas\" & imagen_qr) Then
                strImagen = System.Windows.Forms.Application.StartupPath() &
                "\Plantillas\" & imagen_qr
            End If
        End If

        ' Apart from the aliased fields, SELECT * also supplies FRA18–FRA20 and Serie3, which are
        ' read by name below.
        consulta = "SELECT " & tablaFactura & ".*, " & tablaFactura & ".FRA8 AS 'IMPORTEIRPF', " & tablaFactura & ".FRA9 AS 'IMPORTERECARGO', " _
                & tablaFactura & ".FRA10 AS 'RECARGO', " & tablaFactura & ".FRA11 AS 'TOTALFACTURA', " & tablaFactura & ".FRA2 AS 'FECHA', " _
                & tablaFactura & ".FRA12 AS 'IDIOMA', " & tablaFactura & ".FRA13 AS 'MATRICULA', " & tablaFactura & ".FRA14 AS 'NOMBRE', " _
                & tablaFactura & ".FRA15 AS 'NIF', " & tablaFactura & ".FRA16 AS 'DIRECCION', " & tablaFactura & ".FRA17 AS 'POBLACION' FROM " _
                & tablaFactura & " WHERE FRA1 = " & NumeroAbonoImprimir

        rs = AccesoDatos.ConsultaBD_DataTableReader(consulta)
        If rs.Read Then

            If Not IsDBNull(rs("IMPORTEIRPF")) Then
                If Not rs("IMPORTEIRPF") = 0 Then
                    tipoRecargo = "IRPF"
                    importeRecargo = CDbl(rs("IMPORTEIRPF"))
                End If
            End If

            ' Checked after IRPF, so when both amounts are nonzero the equivalence surcharge
            ' replaces the IRPF type and amount.
            If Not IsDBNull(rs("IMPORTERECARGO")) Then
                If Not rs("IMPORTERECARGO") = 0 Then
                    tipoRecargo = "RECARGO DE EQUIVALENCIA"
                    importeRecargo = CDbl(rs("IMPORTERECARGO"))
                End If
            End If

            ' For delivery credits, the header RECARGO (FRA10) is removed from both accumulated
            ' totals, e.g. 181.5 − 10 = 171.5.
            If esAbonoEntregas Then
                totalVentaBase = CDbl(totalVentaBase - rs("RECARGO"))
                baseImponible = CDbl(baseImponible - rs("RECARGO"))
            End If

            ' A null language is stored as -1.
            idiomaCobertura = CLng(IIf(IsDBNull(rs("IDIOMA")), -1, rs("IDIOMA")))

            ' Every line record gets the same header, totals and company values; nothing changes
            ' if there are no lines.
            For Each registro As DatosListados In listaFact
                registro.Texto31 = CStr(IIf(esAbonoEntregas, "S", "N"))
                registro.Numerico30 = numeroDecimales
                If tipoVentaAbono = "VENTA" Then
                    registro.Numerico7 = totalVentaBase
                    registro.Numerico8 = totalVentaIva
                    registro.Numerico9 = baseImponible
                    registro.Numerico10 = CDbl(rs("RECARGO"))
                    registro.Numerico11 = CDbl(rs("TOTALFACTURA"))
                    registro.Texto21 = tipoRecargo
                    registro.Numerico20 = importeRecargo
                Else
                    ' The same totals as the branch above, negated, matching the line amounts.
                    registro.Numerico7 = -totalVentaBase
                    registro.Numerico8 = -totalVentaIva
                    registro.Numerico9 = -baseImponible
                    registro.Numerico10 = CDbl(-rs("RECARGO"))
                    registro.Numerico11 = CDbl(-rs("TOTALFACTURA"))
                    registro.Texto21 = tipoRecargo
                    registro.Numerico20 = -importeRecargo
                End If
                registro.Fecha1 = CDate(rs("FECHA"))
                registro.Texto20 = textoAdicional
                registro.Texto8 = CStr(IIf(IsDBNull(rs("MATRICULA")), "", rs("MATRICULA")))
                registro.Texto9 = CStr(IIf(IsDBNull(rs("NOMBRE")), "", rs("NOMBRE")))
                registro.Texto10 = CStr(IIf(IsDBNull(rs("NIF")), "", rs("NIF")))
                registro.Texto11 = CStr(IIf(IsDBNull(rs("DIRECCION")), "", rs("DIRECCION")))
                registro.Texto12 = CStr(IIf(IsDBNull(rs("POBLACION")), "", rs("POBLACION")))
                registro.Texto13 = CStr(IIf(IsDBNull(rs("FRA18")), "", rs("FRA18")))
                registro.Texto14 = CStr(IIf(IsDBNull(rs("FRA19")), "", rs("FRA19")))
                registro.Texto15 = CStr(IIf(IsDBNull(rs("FRA20")), "", rs("FRA20")))
                ' The document title depends only on esDevolucionProductos.
                registro.Texto16 = CStr(IIf(esDevolucionProductos, "DEVOLUCIÓN DE PRODUCTOS", "ABONO"))
                ' Empty company fields get placeholder labels, except email, which stays empty.
                registro.Texto1 = CStr(IIf(nombreEmpresa.Length = 0, "Nombre de la empresa", nombreEmpresa))
                registro.Texto2 = CStr(IIf(direccionEmpresa.Length = 0, "Dirección", direccionEmpresa))
                registro.Texto7 = CStr(IIf(poblacionEmpresa.Length = 0, "Población", poblacionEmpresa))
                registro.Texto3 = CStr(IIf(cifEmpresa.Length = 0, "CIF", cifEmpresa))
                registro.Texto6 = CStr(IIf(telefonoEmpresa.Length = 0, "Teléfono", telefonoEmpresa))
                registro.Texto4 = CStr(IIf(emailEmpresa.Length = 0, "", emailEmpresa))
                registro.Texto5 = CStr(IIf(webEmpresa.Length = 0, "Web", webEmpresa))
                registro.Texto34 = rutaLogo
                registro.Texto35 = strImagen
                ' Holds the invoice year only when mostrarAnioFactura is set; otherwise it is
                ' empty.
                registro.Texto17 = CStr(IIf(mostrarAnioFactura, Year(CDate(rs("FECHA"))), ""))
                registro.Numerico29 = numeroCopias
                registro.Numerico28 = formatoPapel
                ' It ends up as today's date, since each pass writes the same value.
                texto6 = Date.Now.ToShortDateString
                If Not IsDBNull(rs("Serie3")) Then
                    ' A Serie3 of -1 replaces the caption read from eTextos with "FACTURA
                    ' RECTIFICATIVA"; null or any other value keeps it.
                    If rs("Serie3") = -1 Then texto1 = "FACTURA RECTIFICATIVA"
                End If
            Next
        End If

        Dim listaQR As New List(Of DatosListados)

        ' The tax breakdown sums VEA28 per rate VEA30, adding VEA29 for delivery credits, and
        ' skips rows whose VEA28 is zero.
        If Not esAbonoEntregas Then
            consulta = "SELECT VEA30,sum(VEA28) as 'Importe' from " & tablaVenta & " WHERE VEA1 = " & NumeroAbonoImprimir
        Else
            consulta = "SELECT VEA30,sum(VEA28 + VEA29) as 'Importe' from " & tablaVenta & " WHERE VEA1 = " & NumeroAbonoImprimir
        End If
        consulta = consulta & " and VEA28 <> 0 group by VEA30"

        rs = AccesoDatos.ConsultaBD_DataTableReader(consulta)
        While rs.Read()
            Dim registroIva As New DatosListados
            If tipoVentaAbono = "VENTA" Then
                registroIva.Numerico4 = CDbl(rs("Importe"))
                registroIva.Numerico2 = CDbl(rs("VEA30"))
                ' The grouped amount is treated as tax-inclusive: 121 at rate 21 gives base 121 /
                ' 1.21 = 100 and tax 100 × 0.21 = 21. Both are rounded away from zero to
                ' numeroDecimales.
                Dim baseIva As Double = CDbl(rs("Importe") / (1 + registroIva.Numerico2 / 100))
                Dim cuotaIva As Double = baseIva * (registroIva.Numerico2 / 100)
                registroIva.Numerico3 = Math.Round(cuotaIva, numeroDecimales, MidpointRounding.AwayFromZero)
                registroIva.Numerico1 = Math.Round(baseIva, numeroDecimales, MidpointRounding.AwayFromZero)
            Else
                registroIva.Numerico4 = CDbl(-rs("Importe"))
                registroIva.Numerico2 = CDbl(rs("VEA30"))
                Dim baseIva As Double = CDbl(rs("Importe") / (1 + registroIva.Numerico2 / 100))
                Dim cuotaIva As Double = baseIva * (registroIva.Numerico2 / 100)
                ' Rounding is done on the positive values before negating, so the magnitudes match
                ' the "VENTA" case.
                registroIva.Numerico3 = -Math.Round(cuotaIva, numeroDecimales, MidpointRounding.AwayFromZero)
                registroIva.Numerico1 = -Math.Round(baseIva, numeroDecimales, MidpointRounding.AwayFromZero)
            End If
            registroIva.Numerico30 = numeroDecimales
            listaQR.Add(registroIva)
        End While

        CerrarConexion()

        ' The captions are copied onto the tax rows only after the header pass has settled texto1
        ' and texto6.
        For Each registro As DatosListados In listaQR
            registro.Texto23 = texto1
            registro.Texto24 = texto6
        Next

        If TicketbaiActivado Then
            Dim qr_ImagenQR As String = ""
            Dim qr_TextoQR As String = ""

            If TicketbaiActivado Then
                ' Fetches the stored QR image and QR text for the ticket's TIC2, only when the
                ' credit number is in FC7TICKET_FACTURA; nulls become empty strings.
                rs = AccesoDatos.ConsultaBD_DataTableReader("SELECT (SELECT top 1 ISNULL(FSD_QR_IMG,'') from FSD_LOG_RESPUESTAS_DETALLE where FSD_ARG2=TIC2 AND FSD_ARG1='VE51C') AS 'QR_IMG', " _
                                            & "(SELECT top 1 ISNULL(FSD_QR_TXT,'') from FSD_LOG_RESPUESTAS_DETALLE where FSD_ARG2=TIC2 AND FSD_ARG1='VE51C') AS 'QR_TXT' " _
                                            & "from TICKET where FRA1 = " & NumeroAbonoImprimir & " AND TICKET.FRA1 IN (SELECT FRA1 FROM FC7TICKET_FACTURA) order by FRA1 desc")
                If rs.Read Then
                    qr_ImagenQR = CStr(IIf(IsDBNull(rs("QR_IMG")), "", rs("QR_IMG")))
                    qr_TextoQR = CStr(IIf(IsDBNull(rs("QR_TXT")), "", rs("QR_TXT")))
                End If
                rs.Close()

                ' An empty stored image leaves Texto32 unset on every record.
                If qr_ImagenQR.Length > 0 Then
                    For Each registro As DatosListados In listaFact
                        registro.Texto32 = qr_ImagenQR
                    Next
                End If

                Dim fontSize As Single = 30
                Dim calidadQr As String = qr_TextoQR

                ' When QR text exists, it is encoded as UTF-8 bytes at scale 3, in black on white.
                If calidadQr.Length > 0 Then


                    Dim colorFondo As Integer = Drawing.Color.FromArgb(255, 255, 255, 255).ToArgb()
                    Dim colorFrente As Integer = Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb()
                    Dim codificadorQR As New QRCodeEncoder
                    codificadorQR.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
                    codificadorQR.QRCodeScale = Integer.Parse(CStr(3))
                    codificadorQR.QRCodeVersion = 0
                    codificadorQR.QRCodeBackgroundColor = System.Drawing.Color.FromArgb(colorFondo)
                    codificadorQR.QRCodeForegroundColor = System.Drawing.Color.FromArgb(colorFrente)
                    ' Any failure while encoding or saving is shown to the user. Texto33 then stays
                    ' unset and the listing is still produced.
                    Try

                        Dim imagenQR As System.Drawing.Image = codificadorQR.Encode(calidadQr, System.Text.Encoding.UTF8)
                        fontSize = imagenQR.Height
                        ' The image is written to a fixed file in the startup folder, replacing
                        ' any earlier one; Texto33 on each line record gets that path.
                        imagenQR.Save(System.Windows.Forms.Application.StartupPath() & "\qr_ticketbai.png", System.Drawing.Imaging.ImageFormat.Png)
                        imagenQR.Dispose()
                        For Each registro As DatosListados In listaFact
                            registro.Texto33 = System.Windows.Forms.Application.StartupPath() & "\qr_ticketbai.png"

                        Next

                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                End If
            End If

        End If

        ' The caller reads the line records and tax rows from these two fields.
        listaResultado = listaFact
        listaSubInforme = listaQR

        ' importeRecargo holds either the IRPF or the surcharge amount, so either one being
        ' nonzero sets TieneIRPF; a zero amount leaves it unchanged.
        If Not importeRecargo = 0 Then TieneIRPF = True
    End Sub

End Class

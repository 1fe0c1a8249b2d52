' Builds the printable data for a credit note (abono) from either the invoice or the ticket
' tables. It reads the credit note's header rows, then one row of footer and payment data, then
' its detail lines. Header rows go into listaResultado and lines into listaSubInforme. Amounts
' keep their stored sign only when the sale-date lookup returns "NOTA_CREDITO_MANUAL"; otherwise
' they are negated. CambioDevuelto changes how lImpNegativo enters the totals and which lines are
' selected. When VerifactuActivado is set, a QR image is built from the stored QR data and its
' path is attached to every header row.
Imports System.IO
Imports System.Text
Imports ThoughtWorks.QRCode.Codec

Partial Public Class GenerarListadoVF


    ''' <summary>
    ''' The header list must be filled before the footer query, because the footer step rewrites
    ''' every header entry with totals gathered across all header rows.
    ''' </summary>
    Public Sub CrearListadoAbono()
        Dim esCreditoAbono As Boolean = False
        Dim listaDatosListadoVenta As New List(Of DatosListados)
        Dim FormaPago As String = ""
        Dim baseImp21 As Double = 0
        Dim baseImp10 As Double = 0
        Dim baseImp4 As Double = 0
        Dim baseImpISP As Double = 0
        Dim FechaHoy As Date = Date.Now
        Dim DatosSociedad As String = "Sociedad."
        Dim fechaavbol As String = ""
        Dim IdFactura As Long = -1
        Dim lImpNegativoCab As Object = 0
        Dim nIVATotalCab As Object = 0
        Dim letraFactura = "F."
        Dim tabla = "Facturas"
        Dim TablaSINF = "FAC"
        ' letraFactura picks the "F." or "T." table prefix for the header and line queries, and
        ' tabla names the table family used by the sale-date lookup and the footer query.
        If esAbonoTicket Then
            letraFactura = "T."
            tabla = "Tickets"
        End If
        ' FechaVen is compared with "NOTA_CREDITO_MANUAL" throughout the method. A manual credit
        ' note keeps the stored signs, and any other credit note has its amounts negated for
        ' printing.
        Dim FechaVen As String = ObtenerFechaVenta(tabla, NumeroVentaImprimir)
        ' CambioDevuelto is read for the credit note number, not the sale number. It decides how
        ' lImpNegativo is handled and whether lines are filtered by nTotalEntregadoCambio.
        CambioDevuelto = ObtenerCambioDevuelto(tabla, NumeroAbonoImprimir)
        Dim readerDatosListado2 As DataTableReader
        ' Joins the header to its sale list on nNumeroVenta = idListaVenta. iHoraLV is built with
        ' SQL Server styles 103 and 108 as dd/mm/yyyy : hh:mm:ss. The credit number is
        ' concatenated directly into the SQL text.
        Dim strSqlDatosListado As String = "SELECT [iFechaFactura], [cCodCliente], [cNombreCliente], [nIdFactura], [cSerie], [nNumeroFactura], [nImporteTotal], [nIvaTotal], [nReFactura], [nRecFinanciero], [nBaseIRPF] ,[lClienteEmpleado], [cDescripcion], [iFechaOperacion], [NumCli], [idListaVenta], [idListasPago], [cNombre], [iFechaLV], [iFechaEntregaLV], [cTexto1Cliente], [cTexto2Cliente], [idListaVentaTexto], [txTextoADD], [cTexto1], [cTexto2], [cTexto3], [cTexto4], [Texto5], [TextoADD1], [TextoADD2], [TextoADD3], [TextoADD4], [TextoADD5], cIdUsuarioLV,lImpNegativo,  convert(varchar(10),lv.iFechaLV,103) + ' : ' + convert(varchar(10),lv.iHoraLV,108) as iHoraLV From " & letraFactura & " f inner join " & letraFactura & "ListaVentas lv on f.nNumeroVenta=lv.idListaVenta Where nNumeroFactura=" & NumeroAbonoImprimir
        readerDatosListado2 = c_bd.ConsultaBD_DataTableReader(strSqlDatosListado)
        While readerDatosListado2.Read()
            Dim ListadoVenta As DatosListados = New DatosListados()
            ListadoVenta.Numerico1 = NumeroAbonoImprimir
            ListadoVenta.Texto18 = readerDatosListado2("cIdUsuarioLV")
            ListadoVenta.Texto19 = readerDatosListado2("iHoraLV")
            ' Once any row's iHoraLV contains a colon, esCreditoAbono becomes true and stays true
            ' for the remaining rows.
            If Not esCreditoAbono Then
                If readerDatosListado2("iHoraLV").ToString.Contains(":") Then
                    esCreditoAbono = True
                End If
            End If
            ' Example: a stored nImporteTotal of 50 gives Numerico3 = 50 on a manual credit note
            ' and -50 otherwise. nBaseIRPF and nReFactura are never negated.
            If FechaVen = "NOTA_CREDITO_MANUAL" Then
                ListadoVenta.Numerico2 = readerDatosListado2("nBaseIRPF")
                ListadoVenta.Numerico3 = readerDatosListado2("nImporteTotal")
                ListadoVenta.Numerico4 = readerDatosListado2("nIVATotal")
                ListadoVenta.Numerico5 = readerDatosListado2("nReFactura")
                ListadoVenta.Numerico6 = readerDatosListado2("nRecfinanciero")
                ' When the change was not returned, lImpNegativo is added before the sign is
                ' applied. For example, nRecfinanciero 100 and lImpNegativo 5 give 105, or -105
                ' when the note is not manual.
                If CambioDevuelto = False Then
                    ListadoVenta.Numerico6 = readerDatosListado2("nRecfinanciero") + readerDatosListado2("lImpNegativo")
                End If
            Else
                ListadoVenta.Numerico2 = readerDatosListado2("nBaseIRPF")
                ListadoVenta.Numerico3 = -readerDatosListado2("nImporteTotal")
                ListadoVenta.Numerico4 = -readerDatosListado2("nIVATotal")
                ListadoVenta.Numerico5 = readerDatosListado2("nReFactura")
                ListadoVenta.Numerico6 = -readerDatosListado2("nRecfinanciero")
                If CambioDevuelto = False Then
                    ListadoVenta.Numerico6 = -(readerDatosListado2("nRecfinanciero") + readerDatosListado2("lImpNegativo"))
                End If
            End If
            ' These sums run over every header row. For rows (nRecfinanciero 100, nIVATotal 21)
            ' and (50, 10.5), baseImp21 = 150, baseImp4 = 31.5 and baseImp10 = 181.5.
            baseImp21 += readerDatosListado2("nRecfinanciero")
            baseImp10 += readerDatosListado2("nRecfinanciero") + readerDatosListado2("nIVATotal")
            baseImp4 += readerDatosListado2("nIVATotal")
            ' Only the last header row's lImpNegativo and nIVATotal survive the loop, and they are
            ' used as header-level values later.
            lImpNegativoCab = readerDatosListado2("lImpNegativo")
            nIVATotalCab = readerDatosListado2("nIVATotal")
            ' IIf evaluates both branches. The reader value is fetched even when it is null, and
            ' DBNull is mapped to an empty string.
            ListadoVenta.Texto9 = IIf(IsDBNull(readerDatosListado2("Texto5")), "", readerDatosListado2("Texto5"))
            ListadoVenta.Texto10 = IIf(IsDBNull(readerDatosListado2("TextoADD1")), "", readerDatosListado2("TextoADD1"))
            ListadoVenta.Texto11 = IIf(IsDBNull(readerDatosListado2("TextoADD2")), "", readerDatosListado2("TextoADD2"))
            ListadoVenta.Texto12 = IIf(IsDBNull(readerDatosListado2("TextoADD3")), "", readerDatosListado2("TextoADD3"))
            ListadoVenta.Texto13 = IIf(IsDBNull(readerDatosListado2("TextoADD4")), "", readerDatosListado2("TextoADD4"))
            ListadoVenta.Texto14 = IIf(IsDBNull(readerDatosListado2("TextoADD5")), "", readerDatosListado2("TextoADD5"))
            listaDatosListadoVenta.Add(ListadoVenta)
        End While
        ' The reader is closed before the same variable is reused for the footer query.
        readerDatosListado2.Close()
        ' The default logo path is replaced by Imagenes\logoEmpresa only when that file exists on
        ' disk.
        Dim logoFile As String = Application.StartupPath & "\Imagenes\LogoEmpresa.PNG"
        If IsDBNull(logoEmpresa) Or logoEmpresa.Length > 0 Then
            If File.Exists(Application.StartupPath & "\Imagenes\" & logoEmpresa) Then
                logoFile = Application.StartupPath & "\Imagenes\" & logoEmpresa
            End If
        End If
        ' Fetches footer, payment and store data for the same credit number. The joins reach the
        ' delivery-note record (cta), the related FAC row, and the store's cost centre for
        ' cTextoCIF. Only the first returned row is read.
        strSqlDatosListado = "SELECT [iFechaFactura], [iFechaVencimiento], [cFormaPago], [nIdFactura], [cSerie], [nNumeroFactura], cCodCliente, cNombreCliente, [nBaseIRPF], 
        [cNombre], [idFormaPago], [cTexto1Pie], [cTexto2Pie], cTextoExentoIVAPie, CambioDevuelto, 
        convert(float,ISNULL(cta.[nImporteEfectivoEntregado],0)) as nImporteEfectivoEntregado, 
        convert(float,ISNULL(FAC.[nImporteEfectivoEntregado],0)) as nImporteEfectivoEntregadoFactura, cif.cTextoCIF, nDecimalesGlobal, lImagenLogoSN   
        From [" & tabla & "] f
        left join " & tabla & "FormaPagoDefecto on cFormaPago=cNombre 
        left join " & tabla & "ClienteAlbaranes cta on idCliente = cta.cIdTercero and f.nNumeroVenta = cta.idListaVenta
        left join " & tabla & " FAC on f.nNumeroVenta = FAC.nNumeroVenta
        left join " & tabla & "Tiendas tda on f.idTienda = tda.idTienda
        left join " & tabla & "AuxCentrosCoste cif on tda.cIdDelegacion = cif.cCodCC
        where nNumeroFactura=" & NumeroAbonoImprimir
        readerDatosListado2 = c_bd.ConsultaBD_DataTableReader(strSqlDatosListado)
        If readerDatosListado2.Read() Then
            ' A nonzero nBaseIRPF sets the "%IRPF" label and its value. The cTextoCIF check runs
            ' afterwards, so when both are nonzero the CIF values win.
            If Not IsDBNull(readerDatosListado2("nBaseIRPF")) Then
                If readerDatosListado2("nBaseIRPF") <> 0 Then
                    FormaPago = "%IRPF"
                    baseImpISP = readerDatosListado2("nBaseIRPF")
                End If
            End If
            If Not IsDBNull(readerDatosListado2("cTextoCIF")) Then
                If readerDatosListado2("cTextoCIF") <> 0 Then
                    FormaPago = "CIF."
                    baseImpISP = readerDatosListado2("cTextoCIF")
                End If
            End If
            ' When change was returned, the last row's lImpNegativo is subtracted once from two
            ' totals. Continuing the example with lImpNegativo 5, baseImp10 becomes 176.5 and
            ' baseImp21 becomes 145.
            If CambioDevuelto Then
                baseImp10 = baseImp10 - lImpNegativoCab
                baseImp21 = baseImp21 - lImpNegativoCab
            End If
            ' IdFactura holds nDecimalesGlobal, or -1 when it is null. Its only use is the text
            ' placed in Texto16.
            IdFactura = IIf(IsDBNull(readerDatosListado2("nDecimalesGlobal")), -1, readerDatosListado2("nDecimalesGlobal"))
            ' Every header row receives the same totals and footer texts. If the footer query
            ' returns no row, this block is skipped and the header rows keep only the values from
            ' the first query.
            For Each ListadoVenta In listaDatosListadoVenta
                ListadoVenta.Texto31 = IIf(CambioDevuelto, "Cambio devuelto", "Cambio entregado")
                ListadoVenta.Numerico30 = decimalesListados
                If FechaVen = "NOTA_CREDITO_MANUAL" Then
                    ListadoVenta.Numerico7 = baseImp10
                    ListadoVenta.Numerico8 = baseImp4
                    ListadoVenta.Numerico9 = baseImp21
                    ListadoVenta.Numerico10 = lImpNegativoCab
                    ListadoVenta.Numerico11 = nIVATotalCab
                    ListadoVenta.Texto21 = FormaPago
                    ListadoVenta.Numerico20 = baseImpISP
                Else
                    ' On non-manual notes every header total is negated, including the
                    ' lImpNegativo and nIVATotal taken from the last row.
                    ListadoVenta.Numerico7 = -baseImp10
                    ListadoVenta.Numerico8 = -baseImp4
                    ListadoVenta.Numerico9 = -baseImp21
                    ListadoVenta.Numerico10 = -lImpNegativoCab
                    ListadoVenta.Numerico11 = -nIVATotalCab
                    ListadoVenta.Texto21 = FormaPago
                    ListadoVenta.Numerico20 = -baseImpISP
                End If
                ListadoVenta.Fecha1 = readerDatosListado2("iFechaFactura")
                ListadoVenta.Texto20 = serieTAC
                ListadoVenta.Texto8 = IIf(IsDBNull(readerDatosListado2("cFormaPago")), "", readerDatosListado2("cFormaPago"))
                ListadoVenta.Texto15 = IIf(IsDBNull(readerDatosListado2("cTextoExentoIVAPie")), "", readerDatosListado2("cTextoExentoIVAPie"))
                ListadoVenta.Texto50 = ""
                ' Each TextoInfAdic value falls back to a fixed Spanish default when it is empty.
                ' TextoInfAdic6 falls back to an empty string.
                ListadoVenta.Texto1 = IIf(TextoInfAdic1.Length = 0, "Ticket Impreso", TextoInfAdic1)
                ListadoVenta.Texto2 = IIf(TextoInfAdic2.Length = 0, "Original", TextoInfAdic2)
                ListadoVenta.Texto7 = IIf(TextoInfAdic3.Length = 0, "Garantia hasta", TextoInfAdic3)
                ListadoVenta.Texto3 = IIf(TextoInfAdic4.Length = 0, "Forma de Pago", TextoInfAdic4)
                ListadoVenta.Texto6 = IIf(TextoInfAdic5.Length = 0, "Efectivo", TextoInfAdic5)
                ListadoVenta.Texto4 = IIf(TextoInfAdic6.Length = 0, "", TextoInfAdic6)
                ListadoVenta.Texto5 = IIf(TextoInfAdic7.Length = 0, "N. Venta", TextoInfAdic7)
                ListadoVenta.Texto34 = IIf(TextoInfAdic8.Length = 0, "Empleado", TextoInfAdic8)
                ListadoVenta.Texto35 = logoFile
                ' Texto17 gets the invoice year only when mostrarAnioLegalListado is set.
                ' Otherwise it is empty.
                ListadoVenta.Texto17 = IIf(mostrarAnioLegalListado, Year(CDate(readerDatosListado2("iFechaFactura"))), "")
                ListadoVenta.Texto16 = "Su factura original " & IdFactura
                ListadoVenta.Numerico29 = TotalPagadoTicketFactura
                ListadoVenta.Numerico28 = TotalDevueltoTicketFactura
                fechaavbol = System.DateTime.Now.ToShortDateString
                ' An lImagenLogoSN value of -1 (True) blanks DatosSociedad. That value is later
                ' stamped onto every line as Texto23.
                If Not IsDBNull(readerDatosListado2("lImagenLogoSN")) Then
                    If readerDatosListado2("lImagenLogoSN") = -1 Then
                        DatosSociedad = ""
                    End If
                End If
            Next
        End If
        Dim listaLineas As New List(Of DatosListados)
        ' If the change was not returned, only lines with nTotalEntregadoCambio > 0 are listed.
        ' Otherwise all lines of the credit note are listed. Both queries are ordered by idLinea.
        If Not CambioDevuelto Then
            strSqlDatosListado = "SELECT nTotalEntregadoCambio, nRecfinanciero, nIVATotal, nImporteTotal, iFechaFactura, cSerie, nNumeroFactura, nIdFactura, nRecfinancieroLinea, nIVATotalLinea, nImporteTotalLinea, nBaseIRPF, nBaseIRPFLinea FROM " & letraFactura & "FACLineas Where nTotalEntregadoCambio>0 and nNumeroFactura=" & NumeroAbonoImprimir
        Else
            strSqlDatosListado = "SELECT nTotalEntregadoCambio, nRecfinanciero, nIVATotal, nImporteTotal, iFechaFactura, cSerie, nNumeroFactura, nIdFactura, nRecfinancieroLinea, nIVATotalLinea, nImporteTotalLinea, nBaseIRPF, nBaseIRPFLinea FROM " & letraFactura & "FACLineas Where nNumeroFactura=" & NumeroAbonoImprimir
        End If
        strSqlDatosListado += " Order by idLinea"

        readerDatosListado2 = c_bd.ConsultaBD_DataTableReader(strSqlDatosListado)
        While readerDatosListado2.Read()
            Dim dataListado As New DatosListados
            If FechaVen = "NOTA_CREDITO_MANUAL" Then
                dataListado.Numerico4 = readerDatosListado2("nImporteTotalLinea")
                dataListado.Numerico2 = readerDatosListado2("nBaseIRPFLinea")
                ' The base is taken out of the line total using the rate in nBaseIRPFLinea. For
                ' example, 121 at 21 gives base 100 and tax 21. A rate of 0 gives base = total and
                ' tax 0.
                Dim base As Double = readerDatosListado2("nImporteTotalLinea") / (1 + (dataListado.Numerico2 / 100))
                Dim iva = base * (dataListado.Numerico2 / 100)
                ' Tax and base are rounded separately to decimalesListados, away from zero, so
                ' 2.345 becomes 2.35. Their sum can therefore differ from Numerico4 by one unit in
                ' the last decimal.
                dataListado.Numerico3 = Math.Round(iva, decimalesListados, MidpointRounding.AwayFromZero)
                dataListado.Numerico1 = Math.Round(base, decimalesListados, MidpointRounding.AwayFromZero)
            Else
                dataListado.Numerico4 = -readerDatosListado2("nImporteTotalLinea")
                dataListado.Numerico2 = readerDatosListado2("nBaseIRPFLinea")
                ' The same split as above, but negated after rounding, so negative amounts round
                ' by magnitude exactly as positive ones do.
                Dim base As Double = readerDatosListado2("nImporteTotalLinea") / (1 + (dataListado.Numerico2 / 100))
                Dim iva = base * (dataListado.Numerico2 / 100)
                dataListado.Numerico3 = -Math.Round(iva, decimalesListados, MidpointRounding.AwayFromZero)
                dataListado.Numerico1 = -Math.Round(base, decimalesListados, MidpointRounding.AwayFromZero)
            End If
            dataListado.Numerico30 = decimalesListados
            listaLineas.Add(dataListado)
        End While


        listadoCodigo()

        ' Company text, print date and employee label are copied onto every line for the
        ' sub-report. fechaavbol stays empty if the footer query found no row.
        For Each listadoV As DatosListados In listaLineas
            listadoV.Texto23 = DatosSociedad
            listadoV.Texto24 = fechaavbol
            listadoV.Texto34 = TextoInfAdic8
        Next

        ' Column and section captions are translated through traducirTexto once for each header
        ' row.
        For Each listadoV As DatosListados In listaDatosListadoVenta
            listadoV.Texto48 = traducirTexto(c_bd, "IVA Desglose")
            listadoV.Texto51 = traducirTexto(c_bd, "Base Imponible")
            listadoV.Texto29 = traducirTexto(c_bd, "Iva%")
            listadoV.Texto31 = traducirTexto(c_bd, "Cuota IVA")
            listadoV.Texto52 = traducirTexto(c_bd, "#")
            listadoV.Texto53 = traducirTexto(c_bd, "A pagar en efectivo")
            listadoV.Texto45 = traducirTexto(c_bd, "Fecha Ven")
            listadoV.Texto44 = traducirTexto(c_bd, "Cent......")
            listadoV.Texto47 = traducirTexto(c_bd, "Dep.")
            listadoV.Texto46 = traducirTexto(c_bd, "Descripción")
            listadoV.Texto37 = traducirTexto(c_bd, "Unds")
            listadoV.Texto38 = traducirTexto(c_bd, "Precio")
            listadoV.Texto39 = traducirTexto(c_bd, "Y Prm")
            listadoV.Texto40 = traducirTexto(c_bd, "% D. Prm")
            listadoV.Texto43 = traducirTexto(c_bd, "% D. Prog.")
            listadoV.Texto41 = traducirTexto(c_bd, "Descuento")
            listadoV.Texto42 = traducirTexto(c_bd, "Importe")
            listadoV.Texto36 = traducirTexto(c_bd, "Ref.")
        Next

        ' The QR step runs only with VerifactuActivado. It reads datoCodigoQR from FAC by the
        ' original sale number, not by the credit note number, and uses only the first row.
        If VerifactuActivado Then
            Dim mensajeQR As String = ""
            Dim SaltoDeLinea As String = ""

            If VerifactuActivado Then

                Dim readerDatosSII As DataTableReader
                readerDatosSII = c_bd.ConsultaBD_DataTableReader("SELECT datoCodigoQR, [TextoAdicionalFactura] FROM FAC WHERE nNumeroVenta=" & NumeroVentaImprimir)
                If readerDatosSII.Read Then
                    mensajeQR = IIf(IsDBNull(readerDatosSII("datoCodigoQR")), "", readerDatosSII("datoCodigoQR"))
                    SaltoDeLinea = IIf(IsDBNull(readerDatosSII("TextoAdicionalFactura")), "", readerDatosSII("TextoAdicionalFactura"))
                End If
                readerDatosSII.Close()

                ' In online mode every header row gets the validation caption in Texto32, whether
                ' or not a QR image is produced.
                If FuncionesComunes.VeriFactuModoOnline(c_bd) Then
                    For Each ticketVentafactura As DatosListados In listaDatosListadoVenta
                        ticketVentafactura.Texto32 = "<center><Pulse aquí / para validar la Factura</center>"
                    Next
                End If

                'Crea el código QR para validar la factura
                Dim alturaQR As Single = 30
                ' The QR encodes datoCodigoQR. When it is empty, no image is made and
                ' Texto33 is left unset.
                Dim textoQR As String = mensajeQR

                If textoQR.Length > 0 Then
                    ' White background and black foreground, converted to ARGB integers and back
                    ' for the encoder.
                    Dim iBackColor As Integer = Color.FromArgb(255, 255, 255, 255).ToArgb
                    Dim iForeColor As Integer = Color.FromArgb(255, 0, 0, 0).ToArgb

                    Dim qrencoder As New QRCodeEncoder

                    qrencoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                    ' Byte mode at scale 3 encodes the text as UTF-8 bytes, drawn 3 pixels per
                    ' module.
                    qrencoder.QRCodeScale = Integer.Parse(3)
                    qrencoder.QRCodeVersion = 0 'autoscaling from scale
                    qrencoder.QRCodeBackgroundColor = Color.FromArgb(iBackColor)
                    qrencoder.QRCodeForegroundColor = Color.FromArgb(iForeColor)
                    ' Any encode or save failure is shown to the user. The listing is still produced, just
                    ' without the QR path.
                    Try
                        Dim imagen As Image = qrencoder.Encode(textoQR, System.Text.Encoding.UTF8)
                        alturaQR = imagen.Height

                        ' The image is always saved under the same file name, so each run
                        ' overwrites the previous QR file. The bitmap is disposed once it has been
                        ' written. Texto33 is set only after a successful save.
                        imagen.Save(Application.StartupPath & "\Imagenes ticket\QrCode.png", System.Drawing.Imaging.ImageFormat.Png)
                        imagen.Dispose()
                        For Each ticketVentafactura As DatosListados In listaDatosListadoVenta
                            ticketVentafactura.Texto33 = Application.StartupPath & "\Imagenes ticket\QrCode.png"
                        Next
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End If

        ' The results are handed to the class fields that the report reads. TieneIRPF is only ever
        ' set to True here and is never reset to False.
        listaResultado = listaDatosListadoVenta
        listaSubInforme = listaLineas
        ' baseImpISP is nonzero when either nBaseIRPF or cTextoCIF supplied a value.
        If baseImpISP <> 0 Then
            TieneIRPF = True
        End If
    End Sub


End Class

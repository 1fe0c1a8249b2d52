' Builds and shows a printed invoice from the database. CrearFactura reads the company logo, the
' invoice header and its payment form, then turns each invoice line into a DatosListados record.
' Those records also get shared titles, per-tax totals, pending-payment notes, an optional QR
' image and translated captions. The list is stored on the instance before MostrarFactura picks a
' report layout. The class-level title strings and flags are read by CrearFactura and decide which
' texts and amounts reach every record, so they must hold their values before it runs.
Imports ThoughtWorks.QRCode.Codec

Partial Public Class ImprimirFactura_VF_T

    Dim cnn As ConexionNet

    Dim strNombreLinea As String
    Dim strTituloLineas As String
    Dim strTituloDevengos As String
    Dim strTituloCuotas As String
    Dim strTextoLineas As String
    Dim strTitulo2Devengos As String
    Dim strTituloRemesa As String
    Dim strTitulo2Lineas As String
    ''' <summary>
    ''' When True, each line's Numerico2 carries only the net amount; when False, it carries net
    ''' plus tax.
    ''' </summary>
    Dim blnSoloDesglose As Boolean
    Dim strBarras As String
    ''' <summary>
    ''' Turns on the QR lookup and image generation in CrearFactura, and selects the QR report
    ''' layout.
    ''' </summary>
    Dim blnActivarTextoQR As Boolean

    Public Sub CrearFactura(numero As Long)
        Dim listaResultado As New List(Of DatosListados)
        ' Read once and copied to Texto7 of every line record.
        Dim strTipoComprobanteFiscal As String = Principal.ObtenerComprobanteFiscal(cnn)

        'Consultas
        Dim consulta As String = ""
        Dim leer As Data.DataTableReader

        Dim fecha As Date
        Dim porcentajeRe As Double
        Dim strTexto0 As String = ""

        'Datos de la empresa
        Dim logoEmpresa As String = " "

        ' Every MiEmpresa row is scanned, so the last row with a non-null Logotipo decides the
        ' logo; with none, logoEmpresa stays a single space.
        consulta = "SELECT * FROM MiEmpresa"
        leer = cnn.ConsultaBD_DataTableReader(consulta)

        'Array con los datos obtenidos
        Dim datos As DatosListados

        While leer.Read = True
            datos = New DatosListados

            If Not IsDBNull(leer("Logotipo")) Then
                logoEmpresa = leer("Logotipo")
            End If
        End While

        Dim strTituloMoneda As String = ""
        Dim strTituloOrdenante As String = ""
        Dim strTituloBanco As String = ""
        Dim strTituloLugarFecha As String = ""
        Dim strTituloReferenciaAcreedor As String = ""
        Dim strTituloTransferencia As String = ""
        Dim strTextoDevengo As String = ""
        Dim strTextoCuota As String = ""
        Dim strOrdenante3 As String = ""
        Dim strOrdenante1 As String = ""
        Dim strOrdenante2 As String = ""
        Dim strTextoDevengoAlt As String = ""

        ' If no header row matches, fecha keeps the default Date value, porcentajeRe stays 0 and
        ' all payment titles stay empty, yet lines are still read.
        consulta = "SELECT * FROM Factura WHERE idFactura=" + CStr(numero)
        leer = cnn.ConsultaBD_DataTableReader(consulta)
        If leer.Read Then
            fecha = CDate(leer("FechaFactura"))

            ' A null header surcharge becomes 0; it later fills Numerico21 on every line, separate
            ' from the line's own PorRe in Numerico5.
            If IsDBNull(leer("PorRe")) Then
                porcentajeRe = 0
            Else
                porcentajeRe = CDbl(leer("PorRe"))
            End If

            If Not IsDBNull(leer("TextoFactura")) Then
                strTexto0 = leer("TextoFactura")
                ' Converts literal backslash-n sequences stored in the text into real line breaks,
                ' and literal backslash-t into one space.
                strTexto0 = Replace(strTexto0, "\n", vbNewLine)
                strTexto0 = Replace(strTexto0, "\t", " ")
            End If

            ' idFormaPago is read into the query before leer is replaced by the FormaPago reader,
            ' so no header column is needed after this point.
            If leer("TipoPago") > 0 Then
                consulta = "SELECT * FROM FormaPago WHERE idFormaPago=" & leer("idFormaPago")
                leer = cnn.ConsultaBD_DataTableReader(consulta)
                If leer.Read Then
                    strTituloMoneda = leer("Moneda") & " " & leer("SimboloMoneda")
                    strTituloOrdenante = IIf(IsDBNull(leer("Ordenante")), "", leer("Ordenante"))
                    strTituloBanco = IIf(IsDBNull(leer("Banco")), "", leer("Banco"))
                    strTituloLugarFecha = IIf(IsDBNull(leer("LugarFecha")), "", leer("LugarFecha"))
                    strTituloReferenciaAcreedor = IIf(IsDBNull(leer("ReferenciaAcreedor")), "", leer("ReferenciaAcreedor"))
                    strTituloTransferencia = IIf(IsDBNull(leer("Transferencia")), "", leer("Transferencia"))
                    strTextoDevengo = IIf(IsDBNull(leer("TextoDevengo")), "", leer("TextoDevengo"))
                    strTextoCuota = IIf(IsDBNull(leer("TextoCuota")), "", leer("TextoCuota"))
                    strTextoDevengoAlt = IIf(IsDBNull(leer("TextoDevengoAlternativo")), "", leer("TextoDevengoAlternativo"))
                    strOrdenante1 = IIf(IsDBNull(leer("DireccionOrdenante1")), "", leer("DireccionOrdenante1"))
                    strOrdenante2 = IIf(IsDBNull(leer("DireccionOrdenante2")), "", leer("DireccionOrdenante2"))
                    strOrdenante3 = IIf(IsDBNull(leer("DireccionOrdenante3")), "", leer("DireccionOrdenante3"))

                    ' Falls back to the alternative accrual text only when the main one is empty
                    ' or null.
                    If strTextoDevengo.Length = 0 Then strTextoDevengo = strTextoDevengoAlt
                    ' Appends each non-empty address line with a comma. For example, Ordenante "X"
                    ' with address lines "A", "" and "B" gives "X, A, B".
                    If strOrdenante1.Length > 0 Then strTituloOrdenante = strTituloOrdenante + ", " + strOrdenante1
                    If strOrdenante2.Length > 0 Then strTituloOrdenante = strTituloOrdenante + ", " + strOrdenante2
                    If strOrdenante3.Length > 0 Then strTituloOrdenante = strTituloOrdenante + ", " + strOrdenante3
                End If
            End If
        End If

        ' Maps each tax id to the sum of its lines' tax amounts, used to build the per-tax summary
        ' in Memo3.
        Dim dicDevengos As New Dictionary(Of Double, Double)

        consulta = "SELECT * FROM Factura_lin WHERE idFactura=" + CStr(numero)
        leer = cnn.ConsultaBD_DataTableReader(consulta)
        While leer.Read = True

            datos = New DatosListados

            datos.Texto1 = strTituloLineas
            ' With a second title "T" and line text "L", Texto2 is "T (L" and Texto20 is "T (";
            ' without a second title, Texto2 is just "L" and Texto20 is a single space.
            datos.Texto2 = IIf(strTitulo2Lineas <> "", strTitulo2Lineas + " (" + strTextoLineas, strTextoLineas)
            datos.Texto20 = IIf(strTitulo2Lineas <> "", strTitulo2Lineas + " (", " ")
            datos.Texto3 = strTituloDevengos
            datos.Texto4 = strTitulo2Devengos
            datos.Texto5 = strTituloCuotas
            datos.Texto6 = strTituloMoneda

            datos.Texto11 = "Cuenta: " + strTituloRemesa
            datos.Texto12 = strTituloBanco
            datos.Texto13 = " "
            datos.Texto14 = strTituloOrdenante

            datos.Texto15 = strTituloTransferencia
            datos.Texto16 = strTituloLugarFecha
            datos.Texto17 = strTituloReferenciaAcreedor

            datos.Fecha1 = fecha
            datos.Numerico1 = numero
            datos.Texto9 = leer("CodigoMonedaFra")
            datos.Numerico4 = leer("BaseImponibleLin")

            datos.Numerico5 = leer("PorRe")

            '20220118
            datos.Numerico20 = leer("PorIva")
            datos.Numerico21 = porcentajeRe


            datos.Numerico2 = leer("ImporteNetoLin")
            ' Replaces the net amount with net plus tax unless only the breakdown is wanted. For
            ' example, net 100 and tax 21 give 121.
            If Not blnSoloDesglose Then datos.Numerico2 = leer("ImporteNetoLin") + leer("ImporteIvaLin")
            datos.Numerico3 = leer("ImporteIvaLin")
            If blnSoloDesglose Then
                datos.Texto29 = "Importe Impuesto"
            Else
                datos.Texto29 = "Importe Total"
            End If
            datos.Numerico6 = leer("IdImpuestoLin")

            datos.Texto35 = strNombreLinea

            datos.Texto7 = strTipoComprobanteFiscal

            ' The number-format text depends on the line's decimal count and currency code.
            datos.Texto8 = ObtenTexto_FormatoDecimal(CLng(leer("NumDecimales")), CStr(leer("CodigoMoneda")))
            datos.Texto10 = strTextoDevengo
            datos.Texto18 = strTextoCuota
            datos.Texto19 = strTexto0
            '20220725
            datos.Texto34 = logoEmpresa

            datos.Memo2 = strBarras


            ' The first line with a tax id creates the entry; later lines with the same id add
            ' their tax. For example, ids 1, 1, 2 with taxes 10, 5, 3 give {1: 15, 2: 3}.
            If Not dicDevengos.Keys.Contains(leer("IdImpuestoLin")) Then
                dicDevengos.Add(leer("IdImpuestoLin"), leer("ImporteIvaLin"))
            Else
                dicDevengos(leer("IdImpuestoLin")) += leer("ImporteIvaLin")
            End If

            listaResultado.Add(datos)

        End While

        Dim strResultadoVtoOrdenPago As String = ""
        ' The pending due dates are looked up with the "OrdenPagoLin" source; a non-empty result
        ' is copied with a prefix into Memo5 of every line.
        strResultadoVtoOrdenPago = ObtenerVencimientosFacturaPendiente(numero, "OrdenPagoLin")


        If strResultadoVtoOrdenPago.Length > 0 Then
            For Each dato As DatosListados In listaResultado
                dato.Memo5 = "Observaciones: " + strResultadoVtoOrdenPago
            Next
        End If

        If dicDevengos.Count > 0 Then
            Dim strTextoDevengos As String = ""
            For Each dic As KeyValuePair(Of Double, Double) In dicDevengos
                ' Builds one text line per tax id. With {1: 15, 2: 3} this gives "Impuesto 1: 15"
                ' and "Impuesto 2: 3", each followed by a line break. CStr formats the numbers
                ' with the current culture.
                strTextoDevengos = strTextoDevengos + "Impuesto " + CStr(dic.Key) + ": " + CStr(dic.Value) + vbNewLine
            Next

            For Each dato As DatosListados In listaResultado
                dato.Memo3 = strTextoDevengos
            Next
        End If

        Dim strCodigoQR As String = ""
        Dim strTextoQR As String = ""

        ' The QR text and code are stored on the invoice row itself and are read only when QR
        ' output is enabled.
        If blnActivarTextoQR Then

            leer = cnn.ConsultaBD_DataTableReader("SELECT TextoQR,CodigoQR FROM Factura WHERE idFactura=" + numero.ToString)
            If leer.Read = True Then
                strTextoQR = IIf(IsDBNull(leer.Item("TextoQR")), "", leer.Item("TextoQR"))
                strCodigoQR = IIf(IsDBNull(leer.Item("CodigoQR")), "", leer.Item("CodigoQR"))
            End If
            leer.Close()

            ' Texto25 is set only when a QR text exists; otherwise the records keep whatever
            ' Texto25 they had.
            If strTextoQR.Length > 0 Then

                For Each dato As DatosListados In listaResultado
                    dato.Texto25 = strTextoQR
                Next
            End If

            Dim tamQRCode As Single = 30
            Dim url As String = strCodigoQR

            ' An empty code skips image generation, so no record gets a Texto26 path.
            If url.Length > 0 Then
                Dim backColor As Integer = System.Drawing.Color.FromArgb(255, 255, 255, 255).ToArgb
                Dim foreColor As Integer = System.Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb
                Dim ancho As Integer = 3

                Dim qrCodeEncoder As New QRCodeEncoder
                ' Byte mode with UTF-8 encoding lets any characters in the code be encoded; the
                ' scale of 3 sets the pixel size of each module.
                qrCodeEncoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                qrCodeEncoder.QRCodeScale = Integer.Parse(ancho)
                qrCodeEncoder.QRCodeVersion = 0
                qrCodeEncoder.QRCodeBackgroundColor = System.Drawing.Color.FromArgb(backColor)
                qrCodeEncoder.QRCodeForegroundColor = System.Drawing.Color.FromArgb(foreColor)

                Try
                    ' The image is written to a fixed file name in the application folder,
                    ' overwriting any earlier invoice's QR image.
                    Using imagen As Image = qrCodeEncoder.Encode(url, System.Text.Encoding.UTF8)
                    tamQRCode = imagen.Height


                    imagen.Save(Application.StartupPath + "\codigoQR.png", System.Drawing.Imaging.ImageFormat.Png)
                    End Using

                    ' The path is assigned only after Encode and Save both succeed. Any exception
                    ' skips it silently and the invoice still prints without a QR image.
                    For Each dato As DatosListados In listaResultado
                        dato.Texto26 = Application.StartupPath + "\codigoQR.png"
                    Next

                Catch ex As Exception

                End Try

            End If

        End If

        ' Each caption is translated through Principal.traducirTexto for every record, so all
        ' records carry the same translated labels.
        For Each dato As DatosListados In listaResultado
            dato.Texto27 = Principal.traducirTexto(cnn, "Total Factura")
            dato.Texto28 = Principal.traducirTexto(cnn, "Pago")
            dato.Texto29 = Principal.traducirTexto(cnn, "Base Imponible")
            dato.Texto30 = Principal.traducirTexto(cnn, "Imponible")
            dato.Texto31 = Principal.traducirTexto(cnn, "Prop.")
            dato.Texto32 = Principal.traducirTexto(cnn, "Iva")
            dato.Texto33 = Principal.traducirTexto(cnn, "Quota")

            dato.Texto21 = Principal.traducirTexto(cnn, "N.A.F.: X12345678")
            dato.Texto22 = Principal.traducirTexto(cnn, "Calle Ejemplo, 1 - Piso 1")
            dato.Texto23 = Principal.traducirTexto(cnn, "00000 Ciudad Ejemplo")
            dato.Texto24 = Principal.traducirTexto(cnn, "Tfno: 900 000 000")


            dato.Texto44 = Principal.traducirTexto(cnn, "Total")

            dato.Texto36 = Principal.traducirTexto(cnn, "Servicio")
            dato.Texto37 = Principal.traducirTexto(cnn, "N.A.F")

            dato.Texto38 = Principal.traducirTexto(cnn, "Calle")
            dato.Texto39 = Principal.traducirTexto(cnn, "Municipio")
            dato.Texto40 = Principal.traducirTexto(cnn, "Forma de Pago")
            dato.Texto41 = Principal.traducirTexto(cnn, "Departamento")
            dato.Texto42 = Principal.traducirTexto(cnn, "IBAN")
            dato.Texto43 = Principal.traducirTexto(cnn, "BIC")

        Next

        'la almacenamos por si queremos imprimirla desde otro punto
        Me.listaResultado = listaResultado

        ' The same flag that enabled the QR data also picks the report layout; MostrarFactura
        ' receives the layout name as a string.
        If blnActivarTextoQR Then
            MostrarFactura("InformeFacturaQR")
        Else
            MostrarFactura("InformeFactura")
        End If

    End Sub

    '20200427
    ''' <summary>
    ''' Indicamos si hay que incluir o no el texto de protección de datos
    ''' </summary>
    Public Function MostarTextoProteccionDatos() As Boolean
        Dim blnDevolver As Boolean = False


        Dim consulta As String = ""
        Dim leer As Data.DataTableReader

        ' Returns True as soon as CamposPropiosMiEmpresa has at least one row; the row's contents
        ' are never examined, and an empty table gives False.
        consulta = "SELECT * FROM CamposPropiosMiEmpresa "
        leer = cnn.ConsultaBD_DataTableReader(consulta)
        If leer.Read = True Then
            blnDevolver = True
        End If
        leer.Close()

        Return blnDevolver

    End Function

End Class

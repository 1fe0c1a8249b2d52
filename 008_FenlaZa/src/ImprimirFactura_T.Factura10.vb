' Builds the rows of an invoice-style ticket for one ticket number and sends them to print.
' CrearFactura10 reads the seller and header from TMP_TICKETS_CAB and, if a customer is linked,
' that customer's details from CLIENTES. It then turns each TMP_FACTURAS_FOOTER row into a
' DatosListados that repeats the shop and customer data beside that row's totals. Optionally it
' fetches verification URLs from VENTAS_CAB and saves a QR image to the startup folder. Finally it
' adds translated labels, stores the list in listaResultado and calls llamarALimpresion. The
' private fields are only read here, so they must hold their values before CrearFactura10 runs.
Imports System.IO.Ports
Imports System.Text
Imports FenlaZa.Principal
Imports System.Drawing.Printing

Partial Public Class ImprimirFactura_T

    Private conexion As ConexionNet
    Private firma As String
    Private nombreEstablecimiento As String
    Private telefono As String
    Private direccionEstablecimiento As String
    Private cif As String
    Private cabecera_ticket As String
    Private pie_ticket As String
    Private establecimiento As String
    ''' <summary>
    ''' When False, each row's Numerico2 holds surcharge plus tax and Texto29 reads "% IMPUESTO";
    ''' when True, Numerico2 holds only the surcharge and Texto29 reads "IMPUESTOS".
    ''' </summary>
    Private conTotalImpuestos As Boolean
    Private nombre_tipo_factura As String
    ''' <summary>
    ''' Decides both whether the VENTAS_CAB URLs and QR image are fetched and which report name,
    ''' "codigo_qr" or "ticket_generico", is printed.
    ''' </summary>
    Private mostrarQRcompletoTicket As Boolean

    Public Sub CrearFactura10(numero As Long)
        Dim lista_resultado As New List(Of DatosListados)
        ' Fetched once and copied into Texto7 of every row.
        Dim compFiscal As String = ObtenerComprobanteFiscal(conexion)
        Dim sql As String = ""

        Dim dr As DataTableReader
        Dim fecha_ticket As Date
        Dim total_ticket As Double
        Dim comentario As String = ""
        Dim vendedor As String = " "
        sql = "SELECT [NOMBRE_VENDEDOR] FROM [TMP_TICKETS_CAB] WHERE [NUMERO] = " + numero.ToString
        dr = conexion.ConsultaBD_DataTableReader(sql)
        ' This reads the rows of TMP_TICKETS_CAB for this ticket, so the last non-null seller name
        ' wins; with no rows or only nulls, vendedor stays a single space.
        While dr.Read
            If Not IsDBNull(dr("NOMBRE_VENDEDOR")) Then
                vendedor = dr("NOMBRE_VENDEDOR")
            End If
        End While

        Dim nombre_cliente As String = ""
        Dim direccion_cliente As String = ""
        Dim email_cliente As String = ""
        Dim cif_cliente As String = ""
        Dim telefono_cliente As String = ""
        Dim poblacion_cliente As String = ""
        Dim movil_cliente As String = ""
        Dim observaciones_cliente As String = ""
        Dim pais_cliente As String = ""
        Dim codigo_postal_cliente As String = ""
        Dim provincia_cliente As String = ""
        Dim telefono2_cliente As String = ""

        sql = "SELECT * FROM [TMP_TICKETS_CAB] WHERE [NUMERO] = " + numero.ToString
        dr = conexion.ConsultaBD_DataTableReader(sql)
        ' Only the first header row is used. With no row, fecha_ticket keeps the default Date
        ' value and total_ticket stays 0, and a null TOTAL also gives 0.
        If dr.Read Then
            fecha_ticket = dr("FECHA")
            If IsDBNull(dr("TOTAL")) Then
                total_ticket = 0
            Else
                total_ticket = dr("TOTAL")
            End If

            If Not IsDBNull(dr("COMENTARIO")) Then
                comentario = dr("COMENTARIO")
                ' CRLF is replaced before a lone LF, so "a" CRLF "b" becomes "a b" with one space.
                ' Doing LF first would leave a stray CR behind.
                comentario = Replace(comentario, vbCrLf, " ")
                comentario = Replace(comentario, vbLf, " ")
            End If

            ' The test uses CLIENTE but the lookup key is CODIGO_CLIENTE. dr is then reused for
            ' the customer query, which works only because every header value has already been
            ' read.
            If dr("CLIENTE") > 0 Then
                sql = "SELECT * FROM [CLIENTES] WHERE [CODIGO] = " & dr("CODIGO_CLIENTE")
                dr = conexion.ConsultaBD_DataTableReader(sql)
                If dr.Read Then
                    nombre_cliente = dr("IDENTIFICADOR") & " " & dr("NOMBRE_FISCAL")
                    direccion_cliente = IIf(IsDBNull(dr("DIRECCION")), "", dr("DIRECCION"))
                    email_cliente = IIf(IsDBNull(dr("EMAIL")), "", dr("EMAIL"))
                    cif_cliente = IIf(IsDBNull(dr("CIF_DNI")), "", dr("CIF_DNI"))
                    telefono_cliente = IIf(IsDBNull(dr("TELEFONO1")), "", dr("TELEFONO1"))
                    poblacion_cliente = IIf(IsDBNull(dr("CIUDAD")), "", dr("CIUDAD"))
                    movil_cliente = IIf(IsDBNull(dr("MOVIL")), "", dr("MOVIL"))
                    observaciones_cliente = IIf(IsDBNull(dr("OBSERVACIONES")), "", dr("OBSERVACIONES"))
                    telefono2_cliente = IIf(IsDBNull(dr("TELEFONO2")), "", dr("TELEFONO2"))
                    codigo_postal_cliente = IIf(IsDBNull(dr("CODIGO_POSTAL")), "", dr("CODIGO_POSTAL"))
                    provincia_cliente = IIf(IsDBNull(dr("PROVINCIA")), "", dr("PROVINCIA"))
                    pais_cliente = IIf(IsDBNull(dr("PAIS")), "", dr("PAIS"))
                    ' An empty mobile number falls back to the second phone.
                    If movil_cliente.Length = 0 Then movil_cliente = telefono2_cliente
                    ' Postal code, province and country are each appended on a new line (CR then
                    ' LF) only when non-empty, in that order.
                    If codigo_postal_cliente.Length > 0 Then direccion_cliente = direccion_cliente + Chr(13) + Chr(10) + codigo_postal_cliente
                    ' Example: address "C/ Mayor 1" with postal code "28001" and no province or
                    ' country ends up as two lines, "C/ Mayor 1" then "28001".
                    If provincia_cliente.Length > 0 Then direccion_cliente = direccion_cliente + Chr(13) + Chr(10) + provincia_cliente
                    If pais_cliente.Length > 0 Then direccion_cliente = direccion_cliente + Chr(13) + Chr(10) + pais_cliente
                End If
            End If
        End If

        sql = "SELECT * FROM [TMP_FACTURAS_FOOTER] WHERE NUMERO = " + numero.ToString
        dr = conexion.ConsultaBD_DataTableReader(sql)
        ' Each footer row becomes one output row, and every row repeats the same header and
        ' customer fields. With no footer rows the list stays empty and the print call still runs.
        While dr.Read
            Dim datosResultado As New DatosListados
            With datosResultado
                .Texto1 = cabecera_ticket
                ' Texto2 puts the establishment before the shop name only when it is non-empty.
                ' Texto20 uses "Local sin nombre, " in place of an empty establishment.
                .Texto2 = IIf(Not establecimiento = "", establecimiento + ", " + nombreEstablecimiento, nombreEstablecimiento)
                .Texto20 = IIf(establecimiento <> "", establecimiento + ", ", "Local sin nombre, ")
                .Texto3 = direccionEstablecimiento
                .Texto4 = telefono
                .Texto5 = cif
                .Texto6 = nombre_cliente
                .Texto11 = "TIPO FACTURA: " + nombre_tipo_factura
                .Texto12 = email_cliente
                .Texto13 = ""
                .Texto14 = direccion_cliente
                .Texto15 = poblacion_cliente
                .Texto16 = cif_cliente
                .Texto17 = telefono_cliente
                .Fecha1 = fecha_ticket
                .Numerico1 = numero
                .Texto9 = dr("model")
                .Numerico4 = dr("TOTAL_BASE")
                .Numerico5 = dr("TOTAL")
                .Numerico20 = dr("TOTAL_PARCIAL")
                .Numerico21 = total_ticket
                .Numerico2 = dr("TOTAL_RECARGO")
                ' Example: with TOTAL_RECARGO 2 and TOTAL_IMPUESTO 21, Numerico2 becomes 23 when
                ' conTotalImpuestos is False and stays 2 when it is True.
                If conTotalImpuestos = False Then .Numerico2 = dr("TOTAL_RECARGO") + dr("TOTAL_IMPUESTO")
                .Numerico3 = dr("TOTAL_IMPUESTO")
                If conTotalImpuestos = True Then
                    .Texto29 = "IMPUESTOS"
                Else
                    .Texto29 = "% IMPUESTO"
                End If
                .Numerico6 = dr("PORCENTAJE_IMPUESTO")
                .Texto35 = firma
                .Texto7 = compFiscal
                ' CLng rounds IMPORTE to a whole number before it is turned into text, using
                ' banker's rounding, so 12.5 gives 12 and 13.5 gives 14.
                .Texto8 = SacarTextoDinero(CLng(dr("IMPORTE")), CStr(dr("moneda")))
                .Texto10 = movil_cliente
                .Texto18 = observaciones_cliente
                .Texto19 = comentario
                .Texto34 = vendedor
                .Memo2 = pie_ticket
            End With
            lista_resultado.Add(datosResultado)
        End While

        Dim url_verifactu As String = ""
        Dim url_acortado As String = ""
        If mostrarQRcompletoTicket Then
            ' Null URL columns become empty strings, and the reader is closed once the single row
            ' is read.
            dr = conexion.ConsultaBD_DataTableReader("SELECT FAC_VERIFACTU_URL,FAC_VERIFACTU_URL_ACORTADA FROM VENTAS_CAB WHERE NUMERO=" + numero.ToString)
            If dr.Read Then
                url_verifactu = IIf(IsDBNull(dr("FAC_VERIFACTU_URL")), "", dr("FAC_VERIFACTU_URL"))
                url_acortado = IIf(IsDBNull(dr("FAC_VERIFACTU_URL_ACORTADA")), "", dr("FAC_VERIFACTU_URL_ACORTADA"))
            End If
            dr.Close()
            ' Texto25 is filled only when the full verification URL is non-empty.
            If url_verifactu.Length > 0 Then
                For Each item As DatosListados In lista_resultado
                    item.Texto25 = url_verifactu
                Next
            End If
            Dim tamanio As Single = 30
            Dim codigo_qr_url_acortada As String = url_acortado
            ' The QR image encodes only the shortened URL. Without one, no image is made and
            ' Texto26 stays unset.
            If codigo_qr_url_acortada.Length > 0 Then
                Dim colorBackground As Integer = System.Drawing.Color.FromArgb(255, 255, 255, 255).ToArgb()
                Dim colorForeground As Integer = System.Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb()
                Dim qrCodeEncoder As New ThoughtWorks.QRCode.Codec.QRCodeEncoder
                ' Byte mode with UTF-8 encoding lets any characters in the URL be encoded; scale 3
                ' sets the pixel size of each module.
                qrCodeEncoder.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
                qrCodeEncoder.QRCodeScale = 3
                qrCodeEncoder.QRCodeVersion = 0
                qrCodeEncoder.QRCodeBackgroundColor = System.Drawing.Color.FromArgb(colorBackground)
                qrCodeEncoder.QRCodeForegroundColor = System.Drawing.Color.FromArgb(colorForeground)
                ' Any exception from encoding or saving is swallowed. Texto26 is set only after a
                ' successful save, so a failure leaves rows without an image path and printing
                ' goes ahead.
                Try
                    ' Genera el código QR y devuelve una imagen con el URL de verificación codificado
                    Using qrImage As System.Drawing.Image = qrCodeEncoder.Encode(codigo_qr_url_acortada, System.Text.Encoding.UTF8)
                    tamanio = qrImage.Height
                    ' The image goes to one fixed file in the startup folder, which each call
                    ' overwrites.
                    qrImage.Save(Application.StartupPath & "\codigo_qr.png", System.Drawing.Imaging.ImageFormat.Png)
                    For Each item As DatosListados In lista_resultado
                        item.Texto26 = Application.StartupPath & "\codigo_qr.png"
                    Next
                    End Using
                Catch ex As Exception
                End Try
            End If
        End If

        ' Labels are translated for every row through traducirTexto. Texto29 keeps the tax label
        ' set in the footer loop, and the translated "Precio" is used only if it is empty.
        For Each item As DatosListados In lista_resultado
            item.Texto27 = traducirTexto(conexion, "Cantidad")
            item.Texto28 = traducirTexto(conexion, "Descripcion")
            If item.Texto29 = "" Then item.Texto29 = traducirTexto(conexion, "Precio")
            item.Texto30 = traducirTexto(conexion, "Total")
            item.Texto31 = traducirTexto(conexion, "Tienda")
            item.Texto32 = traducirTexto(conexion, "Codigo")
            item.Texto33 = traducirTexto(conexion, "Factura")
            item.Texto21 = traducirTexto(conexion, "Direccion")
            item.Texto22 = traducirTexto(conexion, "Poblacion")
            item.Texto23 = traducirTexto(conexion, "Telefono")
            item.Texto24 = traducirTexto(conexion, "Email")
            item.Texto44 = traducirTexto(conexion, "No se admiten devoluciones de efectivo")
            item.Texto36 = traducirTexto(conexion, "Base")
            item.Texto37 = traducirTexto(conexion, "Impuesto")
            item.Texto38 = traducirTexto(conexion, "TOTAL")
            item.Texto39 = traducirTexto(conexion, "Fecha")
            item.Texto40 = traducirTexto(conexion, "Vendedor")
            item.Texto41 = traducirTexto(conexion, "Recibimos de")
            item.Texto42 = traducirTexto(conexion, "La cantidad de")
            item.Texto43 = traducirTexto(conexion, "Conforme")
        Next
        ' listaResultado is assigned before the print call.
        listaResultado = lista_resultado
        ' The same flag that enabled the QR step picks the report: "codigo_qr" when set, otherwise
        ' "ticket_generico".
        If mostrarQRcompletoTicket Then
            llamarALimpresion("codigo_qr")
        Else
            llamarALimpresion("ticket_generico")
        End If
    End Sub
End Class

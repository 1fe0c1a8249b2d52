' Builds and shows the printable invoice for one receipt number by reading the invoice header, the
' optional store/client data, the invoice lines and, for Verifactu invoices, the registration URL
' and key. Each invoice line becomes one DatosListados row, and the header, client, totals and
' label texts are copied onto every row. The last steps fill the per-row extras (amount in words,
' grouped tax string, QR image path, translated labels), assign the list to listaResultado and
' pick the report layout from esVerifactu. The class fields are not assigned here and must be set
' before CrearFacturaA5 runs.
Imports ThoughtWorks.QRCode.Codec


Partial Public Class ImprimirFactura_VF_T

    Dim con As ConexionNet

    ''' <summary>
    ''' The issuer fields below are only read by CrearFacturaA5, which copies them onto every report
    ''' row.
    ''' </summary>
    Dim rutacer As String
    Dim pais As String
    Dim direccion As String
    Dim nombre As String
    Dim localidad As String
    Dim cfiscal As String
    Dim referencia As String
    Dim provincia As String
    Dim facturacionImpuestoMiles As Boolean
    Dim descripcionvaloradicional As String
    Dim esVerifactu As Boolean

    Public Sub CrearFacturaA5(ByVal numero As Long)
        Dim lista As New List(Of DatosListados)
        ' The fiscal receipt text is fetched once and put in Texto7 on each row.
        Dim ce As String = Principal.ObtenerComprobanteFiscal(con)

        Dim sql As String = ""
        Dim fechafactura As Date
        Dim totalFactura As Double

        Dim refNumero As String = ""
        Dim leyenda As String = "  "

        ' If the query returns several rows, the last non-null one wins. With no rows or only
        ' nulls, the legend stays two spaces.
        sql = "select lefte from legal where id=11713"
        Dim drLeyenda As DataTableReader
        drLeyenda = con.ConsultaBD_DataTableReader(sql)
        While drLeyenda.Read()
            Dim datos As New DatosListados
            If (Not IsDBNull(drLeyenda("lefte"))) Then
                leyenda = drLeyenda("lefte")
            End If
        End While

        Dim clientenombre As String = ""
        Dim clientecf As String = ""
        Dim clientedireccion As String = ""
        Dim clientelocalidad As String = ""
        Dim clienteprov As String = ""
        Dim clientepais As String = ""
        Dim direccionenvio As String = ""
        Dim direccionFact As String = ""
        Dim localidadTienda As String = ""
        Dim paisTienda As String = ""
        Dim provinciaTienda As String = ""
        Dim direccionTienda As String = ""

        ' The receipt number is concatenated directly, so it must be a plain numeric value.
        sql = "select f.fechafac, f.totalfac, f.refnumero, f.iddelegacion, f.idempresa, c.razonsoc, c.cfiscal, c.direccion1, c.direccion2 from facturas f join clientes c on f.idcliente=c.id where idcomprobante=" + numero.ToString()
        Dim dr As DataTableReader
        dr = con.ConsultaBD_DataTableReader(sql)

        ' Only the first matching invoice is used. With none, the date keeps its default, the
        ' total stays 0 and the client fields stay empty.
        If dr.Read() Then
            fechafactura = dr("fechafac")

            If (IsDBNull(dr("totalfac"))) Then
                totalFactura = 0
            Else
                totalFactura = dr("totalfac")
            End If

            If (Not IsDBNull(dr("refnumero"))) Then
                refNumero = dr("refnumero")

                ' Space+tab pairs are removed before the remaining tabs become dashes, so "A" & "
                ' " & Tab & "B" gives "AB" rather than "A -B", while "A" & Tab & "B" gives "A-B".
                refNumero = Replace(refNumero, Chr(32) + Chr(9), "")
                refNumero = Replace(refNumero, Chr(9), "-")
            End If

            ' Client data comes from the tiendas row of the invoice's company, and only when
            ' iddelegacion is above zero. Otherwise every client field stays an empty string.
            If dr("iddelegacion") > 0 Then
                sql = "select * from tiendas t where idempresa=" & dr("idempresa")
                Dim dr1 As DataTableReader
                dr1 = con.ConsultaBD_DataTableReader(sql)
                If dr1.Read() Then
                    clientenombre = dr1("nombre") & "  " & dr1("empnombcom")
                    clientecf = IIf(IsDBNull(dr1("cfiscal")), "", dr1("cfiscal"))
                    clientedireccion = IIf(IsDBNull(dr1("direccion1")), "", dr1("direccion1"))
                    clientelocalidad = IIf(IsDBNull(dr1("direccion2")), "", dr1("direccion2"))
                    clienteprov = IIf(IsDBNull(dr1("provincia")), "", dr1("provincia"))
                    clientepais = IIf(IsDBNull(dr1("paisnombre")), "", dr1("paisnombre"))
                    direccionenvio = IIf(IsDBNull(dr1("direccionenvio")), "", dr1("direccionenvio"))
                    direccionFact = IIf(IsDBNull(dr1("direccionFact")), "", dr1("direccionFact"))
                    direccionTienda = IIf(IsDBNull(dr1("direccion")), "", dr1("direccion"))
                    paisTienda = IIf(IsDBNull(dr1("pais")), "", dr1("pais"))
                    provinciaTienda = IIf(IsDBNull(dr1("prov")), "", dr1("prov"))
                    localidadTienda = IIf(IsDBNull(dr1("localidad")), "", dr1("localidad"))

                    ' An empty shipping address falls back to the store's own address.
                    If direccionenvio.Length() = 0 Then
                        direccionenvio = direccionTienda
                    End If

                    ' Country, province and locality are appended to the fiscal code in that
                    ' order, each only when non-empty. For example, "X1", "ES" and "L" with an
                    ' empty province give "X1 - ES - L".
                    If (paisTienda.Length() > 0) Then
                        clientecf += " - " + paisTienda
                    End If
                    If (provinciaTienda.Length() > 0) Then
                        clientecf += " - " + provinciaTienda
                    End If
                    If (localidadTienda.Length() > 0) Then
                        clientecf += " - " + localidadTienda
                    End If

                End If
            End If
        End If

        'Obtenemos datos arbol
        Dim datosArbol As New Dictionary(Of Double, Double)

        ' The inner join on the article code drops invoice lines whose code has no matching
        ' article.
        sql = "select f.facnlinea, f.facnempresa, f.facncodigo, f.facndescweb, a.codigo, a.dirimagen, f.facncant, f.facnimpunit, f.facntotalsiniva, f.facntotaliva, f.facntotal, f.facnporcdes, f.facntotsindes, f.compra, f.facnumprecio, f.facnprecio2, f.facnpvpunitario, a.idcategoria, f.facnombre, a.id, a.cuentacontable from facturas_lineas f join articulos a on f.facncodigo=a.codigo where f.idcomprobante=" + numero.ToString()
        dr = con.ConsultaBD_DataTableReader(sql)
        ' One row per invoice line. The report is flat, so the header and client data are repeated
        ' on each row.
        While dr.Read()
            Dim datos As New DatosListados
            datos.Texto1 = pais
            ' With provincia "P" and localidad "L" this gives "P - L". With an empty province it
            ' gives just "L".
            datos.Texto2 = IIf(provincia <> "", provincia + " - " + localidad, localidad)
            datos.Texto20 = IIf(provincia <> "", provincia + " - ", "")
            datos.Texto3 = direccion
            datos.Texto4 = cfiscal
            datos.Texto5 = nombre
            datos.Texto6 = clientenombre
            datos.Texto11 = "Ref.: " + referencia
            datos.Texto12 = clientedireccion
            datos.Texto13 = "Dirección de envío"
            datos.Texto14 = clientecf
            datos.Texto15 = clientepais
            datos.Texto16 = clientelocalidad
            datos.Texto17 = clienteprov
            datos.Fecha1 = fechafactura
            datos.Numerico1 = numero
            datos.Texto9 = dr("facncodigo")

            datos.Numerico4 = dr("facntotal")
            datos.Numerico5 = totalFactura

            datos.Numerico20 = dr("facnporcdes")
            datos.Numerico21 = totalFactura
            datos.Numerico2 = dr("facnumprecio")
            ' Unless tax is billed per thousand, the shown unit price includes the line tax. For
            ' example, 10 plus 2.1 gives 12.1.
            If Not facturacionImpuestoMiles Then
                datos.Numerico2 = dr("facnumprecio") + dr("facntotaliva")
            End If

            datos.Numerico3 = dr("facntotaliva")

            If (facturacionImpuestoMiles) Then
                datos.Texto29 = "Impuesto(€): "
            Else
                datos.Texto29 = "Impuesto"
            End If


            datos.Numerico6 = dr("facnporcdes")

            datos.Texto35 = rutacer

            datos.Texto7 = ce
            datos.Texto8 = formatearFacNumeroVentaVisualizacion(dr("facnempresa"), dr("facncodigo"))
            datos.Texto10 = direccionenvio
            datos.Texto18 = direccionFact
            datos.Texto19 = refNumero
            datos.Texto34 = leyenda

            datos.Memo2 = descripcionvaloradicional

            ' Line tax is summed per facnporcdes value. Two lines with key 10 and tax 2 and 3
            ' leave the entry 10 → 5.
            If Not datosArbol.Keys.Contains(dr("facnporcdes")) Then
                datosArbol.Add(dr("facnporcdes"), dr("facntotaliva"))
            Else
                datosArbol(dr("facnporcdes")) += dr("facntotaliva")
            End If
            lista.Add(datos)

        End While
        dr.Close()

        Dim imporidioma As String = ""
        ' The invoice total is spelled out in words. Memo5 is set only when the text is non-empty.
        imporidioma = NumeroALetra(totalFactura, "EUROS")

        If (imporidioma.Length > 0) Then
            For Each datos In lista
                datos.Memo5 = "Son: " + imporidioma
            Next

        End If

        If (datosArbol.Count > 0) Then
            Dim cadenaArbol As String = ""
            For Each ff In datosArbol
                ' Each group is wrapped in marker tags. The entries 10 → 5 and 21 → 4.2 give
                ' "{<A>}10{<AA>}5{<AAA>}{<A>}21{<AA>}4.2{<AAA>}", with the numbers formatted in
                ' the current culture.
                cadenaArbol += "{<A>}" & ff.Key & "{<AA>}" & ff.Value & "{<AAA>}"
            Next

            For Each datos In lista
                datos.Memo3 = cadenaArbol
            Next
        End If

        Dim urlverifactu As String = ""
        Dim clveacceso As String = ""

        If Me.esVerifactu Then
            Dim drVerifactu As DataTableReader
            ' The registration is looked up by invoice number. Only the first row is read, and
            ' null columns become empty strings.
            drVerifactu = con.ConsultaBD_DataTableReader("select urlv, claveEnvioVerifactu from verivirfacatu_registro where idfactura=" + numero.ToString())

            If drVerifactu.Read() Then

                urlverifactu = IIf(IsDBNull(drVerifactu("urlv")), "", drVerifactu("urlv"))
                clveacceso = IIf(IsDBNull(drVerifactu("claveEnvioVerifactu")), "", drVerifactu("claveEnvioVerifactu"))

            End If

            drVerifactu.Close()

            ' The Verifactu URL goes into Texto25 only when one was found.
            If urlverifactu.Length > 0 Then
                For Each datos In lista
                    datos.Texto25 = urlverifactu
                Next
            End If

            Dim tamaño As Single = 30

            Dim CadenaQR = clveacceso

            ' The QR code encodes the access key, not the URL. With an empty key, no image is made
            ' and Texto26 stays unset.
            If CadenaQR.Length > 0 Then
                Dim BackgroundColor As Integer = Color.FromArgb(255, 255, 255, 255).ToArgb
                Dim ForegroundColor As Integer = Color.FromArgb(255, 0, 0, 0).ToArgb

                Dim QRenco As QRCodeEncoder = New QRCodeEncoder

                ' Byte mode with UTF-8 encoding lets the key contain any characters. A scale of 3
                ' sets the pixel size of each module.
                QRenco.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE

                QRenco.QRCodeScale = Integer.Parse(3)
                QRenco.QRCodeVersion = 0
                QRenco.QRCodeBackgroundColor = Color.FromArgb(BackgroundColor)
                QRenco.QRCodeForegroundColor = Color.FromArgb(ForegroundColor)

                Try
                    ' The image is written to a fixed file name in the startup folder, overwritten
                    ' on each call, and that path goes into Texto26. If encoding or saving throws,
                    ' the rows keep no image path and the report is still shown.
                    Dim CodigoQR As Image = QRenco.Encode(CadenaQR, System.Text.Encoding.UTF8)

                    tamaño = CodigoQR.Height
                    CodigoQR.Save(Application.StartupPath + "\arbolDesa.png", System.Drawing.Imaging.ImageFormat.Png)
                    For Each datos In lista
                        datos.Texto26 = Application.StartupPath + "\arbolDesa.png"
                    Next
                Catch ex As Exception

                End Try
            End If

        End If

        ' Column labels are translated through traducirTexto and stored on every row. This runs
        ' after the line loop, so these values replace any label set there.
        For Each datos In lista
            datos.Texto27 = Principal.traducirTexto(con, "IVA")
            datos.Texto28 = Principal.traducirTexto(con, "BASE")
            datos.Texto29 = Principal.traducirTexto(con, "IMPORTE")
            datos.Texto30 = Principal.traducirTexto(con, "Cliente")
            datos.Texto31 = Principal.traducirTexto(con, "Pagos")
            datos.Texto32 = Principal.traducirTexto(con, "Pedido")
            datos.Texto33 = Principal.traducirTexto(con, "Vendedor")

            datos.Texto21 = Principal.traducirTexto(con, "Referencia")
            datos.Texto22 = Principal.traducirTexto(con, "Precio")
            datos.Texto23 = Principal.traducirTexto(con, "Dto")
            datos.Texto24 = Principal.traducirTexto(con, "I.")

            datos.Texto44 = Principal.traducirTexto(con, "IGIC")

            datos.Texto36 = Principal.traducirTexto(con, "Neto")
            datos.Texto37 = Principal.traducirTexto(con, "Desc")
            datos.Texto38 = Principal.traducirTexto(con, "Base")
            datos.Texto39 = Principal.traducirTexto(con, "impuesto")
            datos.Texto40 = Principal.traducirTexto(con, "Recargo")
            datos.Texto41 = Principal.traducirTexto(con, "Total impuestos")
            datos.Texto42 = Principal.traducirTexto(con, "TOTAL")
            datos.Texto43 = Principal.traducirTexto(con, "Fecha")

        Next
        ' The finished rows are assigned before the report is shown. Verifactu invoices use their
        ' own layout.
        listaResultado = lista
        If (Me.esVerifactu) Then
            MostrarListado("VF_T_FACTURA_PORFORMAS.rdlc")
        Else
            MostrarListado("VF_T_FACTURA.rdlc")
        End If

    End Sub

End Class

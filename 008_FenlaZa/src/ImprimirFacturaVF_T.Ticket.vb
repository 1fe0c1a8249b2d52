' Builds the print data for one ticket. It reads the ticket header and the issuer's invoicing
' series, then turns each detail line into a DatosListados record that holds that line's amounts
' plus the same header and issuer fields. After the detail loop it adds shared values to every
' record: a payment breakdown, a per-VAT-rate summary in RTF markup, an optional QR image path
' with a notice text, and translated labels. CrearTicket only reads the class fields, so the
' connection, titles and flags must be set before it runs. The finished list ends in
' listaResultado before confImprimirCaratula is called.
Imports ThoughtWorks.QRCode.Codec


Partial Public Class ImprimirFacturaVF_T

    ''' <summary>
    ''' Holds the records built by CrearTicket. It is assigned right after the detail loop, so later
    ''' changes to those records also show through this field.
    ''' </summary>
    Public listaResultado As List(Of DatosListados)
    Private conProformas As ConexionNet
    Private PagadorPrincipal As String
    Private TipoTitulo As String
    Private EmisorFactura As String
    Private NombreEmpresa As String
    Private TipoAsistencia As String
    Private TituloProfesional As String
    Private ReferenciaAutorizacion As String
    Private EmpresaPrincipal As String
    ''' <summary>
    ''' When True, Numerico2 stays net of VAT and the reverse-charge legend goes into Texto29. When
    ''' False, VAT is added into Numerico2.
    ''' </summary>
    Private eliminarIVA As Boolean
    Private DatosEmpresa As String
    ''' <summary>
    ''' Gates the whole QR block: reading T_FACTCB_DATOSQR, setting the Texto25 notice and
    ''' generating the image.
    ''' </summary>
    Private Carga_QR_Validador As Boolean

    ''' <summary>
    ''' numero selects the header and detail rows and is copied to Numerico1 on each record. With no
    ''' header row, fechaFactura keeps the default Date and totalFactura stays 0. With no detail
    ''' rows the list is empty and every per-record step does nothing.
    ''' </summary>
    Public Sub CrearTicket(numero As Long)

        Dim listaCaratulas As New List(Of DatosListados)

        Dim iva As String = Principal.ObtenerComprobanteFiscal(conProformas)
        Dim consultaSQL As String = ""
        Dim fechaFactura As Date
        Dim totalFactura As Double
        Dim TF_FACTCB_CODBARRAS As String = ""

        'Comprobamos la configuración del Logo a mostrar
        Dim empresa As String = My.Resources.lanleTia.BorradoPlastia
        consultaSQL = My.Resources.lanleTia_sql.Consulta_Imprimir_ComprobarLogo
        Dim drConsultaLogo As DataTableReader = conProformas.ConsultaBD_DataTableReader(consultaSQL)

        ' Keeps the last non-null S_PARAMETRO returned. If there are no rows, empresa keeps the
        ' resource default that ends up in Texto34.
        While drConsultaLogo.Read()
            If Not IsDBNull(drConsultaLogo("S_PARAMETRO")) Then empresa = drConsultaLogo("S_PARAMETRO")
        End While
        Dim datosEmisor As String = ""
        Dim domicilioEmpresa As String = ""
        Dim nifEmpresa As String = ""
        Dim telefonoEmpresa As String = ""
        Dim movilEmpresa As String = ""
        Dim correoEmpresa As String = ""
        Dim responsableEmpresa As String = ""
        Dim reglaEuropea As String = ""
        Dim poblacionEmpresa As String = ""
        Dim codigoPostalEmpresa As String = ""
        Dim provinciaEmpresa As String = ""
        Dim tituloFacturacionSerie As String = ""

        'Ponemos los datos de la clinica
        consultaSQL = "Select * from T_TICKET_CABECERA where id_ticket=" + CStr(numero)
        Dim drConsulta As DataTableReader = conProformas.ConsultaBD_DataTableReader(consultaSQL)
        ' Only the first header row is used.
        If drConsulta.Read() Then
            fechaFactura = drConsulta("T_FECHA_FACTURA")
            If IsDBNull(drConsulta("N_PRECIO_COBRADO")) Then
                totalFactura = 0
            Else
                totalFactura = drConsulta("N_PRECIO_COBRADO")
            End If
            If Not IsDBNull(drConsulta("TF_FACTCB_CODBARRAS")) Then
                TF_FACTCB_CODBARRAS = drConsulta("TF_FACTCB_CODBARRAS")
                ' Line feeds become <BR> and carriage returns are dropped, so CR LF collapses to
                ' one break. For example, "A" CR LF "B" becomes "A<BR>B".
                TF_FACTCB_CODBARRAS = Replace(TF_FACTCB_CODBARRAS, Chr(10), "<BR>")
                TF_FACTCB_CODBARRAS = Replace(TF_FACTCB_CODBARRAS, Chr(13), "")
            End If
            ' A series id of zero or less leaves all issuer fields as empty strings. The header
            ' reader is replaced by the series reader here and is not read again.
            If drConsulta("ID_SERIE_FACTURA") > 0 Then
                consultaSQL = "Select * from T_MAE_SERIEFAC where id_serie_fac=" & drConsulta("id_serie_factura")

                drConsulta = conProformas.ConsultaBD_DataTableReader(consultaSQL)


                If drConsulta.Read() Then
                    datosEmisor = drConsulta("T_EMPRESA") & My.Resources.lanleTia.BorradoPlastia & drConsulta("CIFempresa")

                    ' Each optional series column maps a database null to "", so the Length checks
                    ' below never meet Nothing.
                    domicilioEmpresa = IIf(IsDBNull(drConsulta("E_MAE_SERIEFAC_CALLE")), "", drConsulta("E_MAE_SERIEFAC_CALLE"))
                    nifEmpresa = IIf(IsDBNull(drConsulta("NIFempresa")), "", drConsulta("NIFempresa"))
                    telefonoEmpresa = IIf(IsDBNull(drConsulta("E_MAE_SERIEFAC_TELF")), "", drConsulta("E_MAE_SERIEFAC_TELF"))
                    movilEmpresa = IIf(IsDBNull(drConsulta("E_MAE_SERIEFAC_MOVIL")), "", drConsulta("E_MAE_SERIEFAC_MOVIL"))
                    correoEmpresa = IIf(IsDBNull(drConsulta("E_MAE_SERIEFAC_EMAIL")), "", drConsulta("E_MAE_SERIEFAC_EMAIL"))
                    responsableEmpresa = IIf(IsDBNull(drConsulta("T_RESPON_EMPRESA")), "", drConsulta("T_RESPON_EMPRESA"))
                    reglaEuropea = IIf(IsDBNull(drConsulta("L_APLICA_REGLA_EUROPEA_ENMIENDA_785")), "", drConsulta("L_APLICA_REGLA_EUROPEA_ENMIENDA_785"))
                    tituloFacturacionSerie = IIf(IsDBNull(drConsulta("T_TITULO_FACTURACION")), "", drConsulta("T_TITULO_FACTURACION"))
                    codigoPostalEmpresa = IIf(IsDBNull(drConsulta("E_MAE_SERIEFAC_CP")), "", drConsulta("E_MAE_SERIEFAC_CP"))
                    provinciaEmpresa = IIf(IsDBNull(drConsulta("E_MAE_SERIEFAC_PROVINCIA")), "", drConsulta("E_MAE_SERIEFAC_PROVINCIA"))
                    poblacionEmpresa = IIf(IsDBNull(drConsulta("E_MAE_SERIEFAC_POBLACION")), "", drConsulta("E_MAE_SERIEFAC_POBLACION"))

                    ' With no responsible person on the series, the series invoicing title is
                    ' shown in its place.
                    If responsableEmpresa.Length = 0 Then
                        responsableEmpresa = tituloFacturacionSerie
                    End If

                    ' Parts are appended in the order postal code, province, town, and empty parts
                    ' are skipped. For example, "C/ Mayor 1", "28001", "Madrid" and "Getafe" give
                    ' "C/ Mayor 1. 28001. Madrid. Getafe". An empty street with a postal code
                    ' gives ". 28001".
                    If codigoPostalEmpresa.Length > 0 Then
                        domicilioEmpresa = domicilioEmpresa + ". " + codigoPostalEmpresa
                    End If
                    If provinciaEmpresa.Length > 0 Then
                        domicilioEmpresa = domicilioEmpresa + ". " + provinciaEmpresa
                    End If
                    If poblacionEmpresa.Length > 0 Then
                        domicilioEmpresa = domicilioEmpresa + ". " + poblacionEmpresa
                    End If

                End If

            End If

        End If

        ' Keyed by VAT percentage, it accumulates n_total_iva across all detail lines for the
        ' summary built after the loop.
        Dim sumasPorIVA As New Dictionary(Of Double, Double)
        consultaSQL = "Select * from t_ticket_detalle where id_ticket=" + CStr(numero)

        Dim drConsultaDetalle As DataTableReader = conProformas.ConsultaBD_DataTableReader(consultaSQL)
        Dim sCaratula As DatosListados
        While drConsultaDetalle.Read()
            sCaratula = New DatosListados()
            sCaratula.Texto1 = TipoTitulo
            ' With a principal company, Texto2 joins it to the assistance type with " ## ".
            ' Otherwise only the assistance type is used, and Texto20 falls back to the fixed
            ' private-care text.
            sCaratula.Texto2 = IIf(EmpresaPrincipal <> "", EmpresaPrincipal + " ## " + TipoAsistencia, TipoAsistencia)
            sCaratula.Texto20 = IIf(EmpresaPrincipal <> "", EmpresaPrincipal + " ## ", "Asistencia Sanitaria Privada")
            sCaratula.Texto3 = EmisorFactura
            sCaratula.Texto4 = TituloProfesional
            sCaratula.Texto5 = NombreEmpresa
            sCaratula.Texto6 = datosEmisor

            sCaratula.Texto11 = "Ref. Autorización:" + ReferenciaAutorizacion
            sCaratula.Texto12 = nifEmpresa
            sCaratula.Texto13 = ""
            sCaratula.Texto14 = domicilioEmpresa

            sCaratula.Texto15 = correoEmpresa
            sCaratula.Texto16 = telefonoEmpresa
            sCaratula.Texto17 = movilEmpresa

            sCaratula.Fecha1 = fechaFactura
            sCaratula.Numerico1 = numero
            sCaratula.Texto9 = drConsultaDetalle("S_TIPO_VENTA")
            sCaratula.Numerico4 = drConsultaDetalle("N_PRECIO_VENTA_FINAL")
            sCaratula.Numerico5 = drConsultaDetalle("N_PRECIO_COBRADO")


            sCaratula.Numerico20 = drConsultaDetalle("N_TOTAL_RECARGO")
            ' The header total is repeated on every line record so each record can print it.
            sCaratula.Numerico21 = totalFactura

            ' Example: n_subtotal 100 and n_total_iva 21 give Numerico2 = 121 when eliminarIVA is
            ' False and 100 when True. Numerico3 is 21 in both cases.
            sCaratula.Numerico2 = drConsultaDetalle("n_subtotal")
            If Not eliminarIVA Then
                sCaratula.Numerico2 = drConsultaDetalle("n_subtotal") + drConsultaDetalle("n_total_iva")
            End If
            sCaratula.Numerico3 = drConsultaDetalle("n_total_iva")
            If eliminarIVA Then
                sCaratula.Texto29 = "Sujeto pasivo inversión "
            Else
                sCaratula.Texto29 = "Facturación por Pagador"
            End If


            sCaratula.Numerico6 = drConsultaDetalle("N_PORCENTAJE_IVA")
            sCaratula.Texto35 = PagadorPrincipal


            sCaratula.Texto7 = iva
            ' The currency symbol is resolved per line from the service id and service date.
            sCaratula.Texto8 = calcularSimboloDivisa(drConsultaDetalle("id_servicio"), drConsultaDetalle("f_servic"))
            sCaratula.Texto10 = responsableEmpresa
            sCaratula.Texto18 = reglaEuropea
            sCaratula.Texto19 = TF_FACTCB_CODBARRAS
            sCaratula.Texto34 = empresa

            sCaratula.Memo2 = DatosEmpresa
            ' Example: lines at 21% with VAT 10 and 5 plus one line at 10% with VAT 2 give {21:
            ' 15, 10: 2}.
            If Not sumasPorIVA.Keys.Contains(drConsultaDetalle("N_PORCENTAJE_IVA")) Then
                sumasPorIVA.Add(drConsultaDetalle("N_PORCENTAJE_IVA"), drConsultaDetalle("n_total_iva"))
            Else
                sumasPorIVA(drConsultaDetalle("N_PORCENTAJE_IVA")) = sumasPorIVA(drConsultaDetalle("N_PORCENTAJE_IVA")) + drConsultaDetalle("n_total_iva")
            End If

            listaCaratulas.Add(sCaratula)
        End While
        listaResultado = listaCaratulas

        Dim textoDesglose As String = ""
        ' The breakdown is copied to every record only when getDesglosePagos returns text.
        ' Otherwise Memo5 is left untouched.
        textoDesglose = getDesglosePagos(numero, vbSeperadorCSV)
        If textoDesglose.Length > 0 Then
            For Each caratula As DatosListados In listaCaratulas
                caratula.Memo5 = textoDesglose
            Next
        End If


        If sumasPorIVA.Count > 0 Then
            Dim textoPorIVA As String = ""
            ' Each rate becomes an RTF group at font size 8 points (\fs16 counts half-points). For
            ' example, {21: 15} yields "{\fs16 IVA 21:15}". CStr formats with the current
            ' culture's decimal separator.
            For Each sumaportasa In sumasPorIVA
                textoPorIVA = textoPorIVA + "{\fs16 IVA " + CStr(sumaportasa.Key) + ":" + CStr(sumaportasa.Value) + "}"
            Next
            For Each caratula As DatosListados In listaCaratulas
                caratula.Memo3 = textoPorIVA
            Next
        End If

        Dim datosQR As String = ""
        Dim librosBD As DataTableReader
        Dim altoCodigoQR As Single
        If Carga_QR_Validador Then
            ' The QR payload is read again from the header. A missing row or a null column leaves
            ' datosQR empty, so no image is made.
            librosBD = conProformas.ConsultaBD_DataTableReader("select T_FACTCB_DATOSQR from T_TICKET_CABECERA where id_ticket =" + CStr(numero))
            If librosBD.Read() Then
                datosQR = IIf(IsDBNull(librosBD("T_FACTCB_DATOSQR")), "", librosBD("T_FACTCB_DATOSQR"))
            End If
            librosBD.Close()

            ' The notice text is set on every record only in online mode. Otherwise it is cleared.
            If FuncionesComunes.VeriFactuModoOnline(conProformas) Then
                For Each caratula As DatosListados In listaCaratulas
                    caratula.Texto25 = "Este sistema de facturación y el software VERIFACTU disponen de los certificados de  cumplimiento expedidos por la AEAT "
                Next

            Else
                For Each caratula As DatosListados In listaCaratulas
                    caratula.Texto25 = ""
                Next
            End If


            ' 30 is the starting height. It is replaced by the generated image's height when
            ' encoding succeeds.
            altoCodigoQR = 30
            Dim textoCodigoQR As String = datosQR
            If textoCodigoQR.Length > 0 Then
                ' White background and black foreground, converted to ARGB integers and back into
                ' colors for the encoder.
                Dim strMyBackColor As Integer = System.Drawing.Color.FromArgb(255, 255, 255, 255).ToArgb()
                Dim strMyForeColor As Integer = System.Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb()

                Dim qrCodeEncoder As QRCodeEncoder = New QRCodeEncoder()

                ' The payload is encoded in byte mode, and each QR module is drawn 3 pixels wide.
                qrCodeEncoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                qrCodeEncoder.QRCodeScale = Integer.Parse(3)
                qrCodeEncoder.QRCodeVersion = 0
                qrCodeEncoder.QRCodeBackgroundColor = System.Drawing.Color.FromArgb(strMyBackColor)
                qrCodeEncoder.QRCodeForegroundColor = System.Drawing.Color.FromArgb(strMyForeColor)

                Try
                    ' UTF-8 keeps accented characters in the payload intact.
                    Dim imaQR As System.Drawing.Image = qrCodeEncoder.Encode(textoCodigoQR, System.Text.Encoding.UTF8)
                    altoCodigoQR = imaQR.Height
                    ' The image is written to a fixed file in the startup folder, overwriting the
                    ' previous ticket's QR. Every record's Texto26 then points to that path.
                    imaQR.Save(Application.StartupPath + "\qrcodeFactura.png", System.Drawing.Imaging.ImageFormat.Png)
                    imaQR.Dispose()
                    For Each caratula As DatosListados In listaCaratulas
                        caratula.Texto26 = Application.StartupPath + "\qrcodeFactura.png"
                    Next
                Catch exc As Exception
                    ' On failure a warning is shown and Texto26 stays unset, but the method goes
                    ' on to labels and printing.
                    MsgBox("No se pudo generar el código QR de la factura: " + exc.Message, MsgBoxStyle.Exclamation)
                End Try
            End If
        End If


        ' Every label is translated once per record through the connection. These assignments run
        ' after the earlier Texto29 legend was set.
        For Each caratula As DatosListados In listaCaratulas
            caratula.Texto27 = Principal.traducirTexto(conProformas, "Copia nº")
            caratula.Texto28 = Principal.traducirTexto(conProformas, "Fecha")
            caratula.Texto29 = Principal.traducirTexto(conProformas, "Fra. Nº")
            caratula.Texto30 = Principal.traducirTexto(conProformas, "Factura")
            caratula.Texto31 = Principal.traducirTexto(conProformas, "Total")
            caratula.Texto32 = Principal.traducirTexto(conProformas, "Datos Emisor")
            caratula.Texto33 = Principal.traducirTexto(conProformas, "Datos Paciente")
            caratula.Texto21 = Principal.traducirTexto(conProformas, "Nº Factura:")
            caratula.Texto22 = Principal.traducirTexto(conProformas, "Fecha Factura:")
            caratula.Texto23 = Principal.traducirTexto(conProformas, "Paciente:")
            caratula.Texto24 = Principal.traducirTexto(conProformas, "Documento:")


            caratula.Texto44 = Principal.traducirTexto(conProformas, "NIF:")
            caratula.Texto36 = Principal.traducirTexto(conProformas, "Base imp.")
            caratula.Texto37 = Principal.traducirTexto(conProformas, "IVA")
            caratula.Texto38 = Principal.traducirTexto(conProformas, "CUOTA IVA")
            caratula.Texto39 = Principal.traducirTexto(conProformas, "Imp. Total")
            caratula.Texto40 = Principal.traducirTexto(conProformas, "Desglose Forma de Pago")
            caratula.Texto41 = Principal.traducirTexto(conProformas, "Forma")
            caratula.Texto42 = Principal.traducirTexto(conProformas, "Entidad")
            caratula.Texto43 = Principal.traducirTexto(conProformas, "Cantidad")

        Next


        listaResultado = listaCaratulas
        ' Printing is configured under the L_SOLO_CARATULA_EN_FACTURA setting once listaResultado
        ' holds the finished records.
        Call confImprimirCaratula("L_SOLO_CARATULA_EN_FACTURA")
    End Sub

End Class

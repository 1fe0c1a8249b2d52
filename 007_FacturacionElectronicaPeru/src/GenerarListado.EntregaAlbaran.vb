' Builds the data for a delivery note (albarán) report as two lists of DatosListados. The first
' query gives one row per summary line, with its amounts and running totals. A second query reads
' one header row and copies the same totals, contact data, address and texts onto every row. A
' third query, on NFACTULIN or NFACTULINCMR depending on the CMR flag, fills the detail lines in
' line-number order. The totals must be complete before the header block copies them out. Both
' lists end up in listaResultado and listaSubInforme.
Imports System.Data.OleDb

Partial Public Class GenerarListado

    Public Sub CrearListadoNotaEntregaAlbaran()

        ' cabecera feeds Texto1 later, where an empty value is replaced by ".".
        Dim cabecera As String = VCXLI1

        ' Each flag is checked only while still False, so it turns True on the first row whose
        ' NOMFACTURASDNOMTOTAL has the marker and stays True.
        Dim hayIva = False
        Dim hayIRPF = False

        Dim lista As New List(Of DatosListados)
        ' Both are filled only from the header row; a nonzero porcentajeIRPF sets TieneIRPF at the
        ' end.
        Dim textoIRPF As String = ""
        Dim porcentajeIRPF As Double = 0
        ' Running totals over the summary rows, e.g. subtotals 100 and 50 with discounts 10 and 0
        ' give TotalFactura 150, TotalSinDto 160 and TotalDescuento 10.
        Dim TotalFactura As Double = 0
        Dim TotalSinDto As Double = 0
        Dim TotalDescuento As Double = 0

        Dim FechaCliente = Date.Now
        Dim TextoCif As String = ""
        Dim TextoDireccion As String = ""

        ' textoTotal goes into Texto16 and Texto26, but Texto26 is overwritten with VCXLI10 later
        ' in the same loop.
        Dim resTotal As String = "TOTAL"
        Dim textoTotal As String = resTotal

        Dim IbanCCC As Boolean = False
        ' IbanCCC decides which set of header columns fills the contacts and addresses when no
        ' NFACTUVCX contact row is used.
        IbanCCC = UsarDatosEnvio()

        Dim textoCMR As String = "Cajas"

        ' UCase makes the comparison case-insensitive, so "factura" or "Factura" also selects
        ' "Bultos" for Texto36.
        If UCase(NuevoComo) = "FACTURA" Then
            textoCMR = "Bultos"
        End If

        ' CMR drives four choices: whether IVA is added per row, whether IVA is taken off the
        ' totals, the document title and which line table is read.
        CMR = ExisteDocumentoVenta("NFACTURACMR", NumeroVentaImprimir)

        Dim sSQL As String = "Nota de entrega nº: " & NumeroVentaImprimir
        Dim read_datoEnvio As OleDbDataReader = Conexion.ConsultaBD(sSQL)

        Do While read_datoEnvio.Read
            Dim renglonCliente = New DatosListados() With {
                                                            .Numerico1 = NumeroVentaImprimir,
                                                            .Texto18 = read_datoEnvio("CIFCliente"),
                                                            .Texto19 = read_datoEnvio("NOMFACTURASDNOMTOTAL")
                                                            }

            If hayIva = False Then
                If read_datoEnvio("NOMFACTURASDNOMTOTAL").ToString.Contains("#Iva") Then
                    hayIva = True
                End If
            End If

            If hayIRPF = False Then
                ' UCase makes this match "#irpf" in any case, while the "#Iva" test above is
                ' case-sensitive.
                If UCase(read_datoEnvio("NOMFACTURASDNOMTOTAL")).ToString.Contains("#IRPF") Then
                    hayIRPF = True
                End If
            End If

            renglonCliente.Numerico2 = read_datoEnvio("CANTIDADSUMA")
            renglonCliente.Numerico3 = read_datoEnvio("IMPORTEUNIDAD")
            renglonCliente.Numerico4 = read_datoEnvio("DTOSUMA")
            renglonCliente.Numerico5 = read_datoEnvio("SUBTOTALSUMA")
            renglonCliente.Numerico6 = read_datoEnvio("NOMFACTURASDSUBTOTAL")

            ' Without CMR, Numerico6 includes the row's IVA, e.g. subtotal 100 and IVASUMA 21 give
            ' 121; with CMR it stays 100.
            If Not CMR Then
                renglonCliente.Numerico6 = read_datoEnvio("NOMFACTURASDSUBTOTAL") + read_datoEnvio("IVASUMA")
            End If

            TotalFactura += read_datoEnvio("NOMFACTURASDSUBTOTAL")
            ' The discount is added back, so TotalSinDto is the amount before discounts.
            TotalSinDto += read_datoEnvio("NOMFACTURASDSUBTOTAL") + read_datoEnvio("DTOSUMA")
            TotalDescuento += read_datoEnvio("DTOSUMA")

            lista.Add(renglonCliente)
        Loop
        ' The reader is closed before the variable is reused for the header query.
        read_datoEnvio.Close()

        ' The captions are set before the header row is read, so the document type (Texto31) and the
        ' addresses (Texto40 to Texto42) copied there keep their data over them.
        For Each renglon As DatosListados In lista
            ' Every row gets the same translated captions, with one traducirTexto call per caption
            ' per row.
            renglon.Texto48 = traducirTexto(Conexion, "Codigo")
            renglon.Texto51 = traducirTexto(Conexion, "Descripcion")
            renglon.Texto29 = traducirTexto(Conexion, "Cantidad")
            renglon.Texto31 = traducirTexto(Conexion, "Precio")
            renglon.Texto52 = traducirTexto(Conexion, "Descuento")
            renglon.Texto53 = traducirTexto(Conexion, "Importe")
            renglon.Texto45 = traducirTexto(Conexion, "Total")
            renglon.Texto44 = traducirTexto(Conexion, "Base imp.")
            renglon.Texto47 = traducirTexto(Conexion, "IVA")
            renglon.Texto46 = traducirTexto(Conexion, "Totales")
            renglon.Texto37 = traducirTexto(Conexion, "N/REF")
            renglon.Texto38 = traducirTexto(Conexion, "Despacho")
            renglon.Texto39 = traducirTexto(Conexion, "Tasado")
            renglon.Texto40 = traducirTexto(Conexion, "CMR")
            renglon.Texto43 = traducirTexto(Conexion, "Portes")
            renglon.Texto41 = traducirTexto(Conexion, "Peso")
            renglon.Texto42 = traducirTexto(Conexion, "Volumen")
            renglon.Texto50 = traducirTexto(Conexion, "Tipo")
        Next

        ' The default logo.png in the startup folder is kept unless a file named by LogoImprimir
        ' exists under ImagenesForms.
        Dim rutaLogo As String = System.Windows.Forms.Application.StartupPath & "\logo.png"

        If IsDBNull(LogoImprimir) Or LogoImprimir.Length > 0 Then
            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\ImagenesForms\" & LogoImprimir) Then
                rutaLogo = System.Windows.Forms.Application.StartupPath & "\ImagenesForms\" & LogoImprimir
            End If
        End If

        Dim CorreoLogo As String = ""

        ' The query returns the text of CorreoLogo as the column FECHAENVIC, next to every column
        ' of the source named by NumeroVentaImprimir.
        sSQL = "select " & CorreoLogo & " AS FECHAENVIC ,*  FROM " & NumeroVentaImprimir

        read_datoEnvio = Conexion.ConsultaBD(sSQL)

        ' Only the first row is used. If there is none, the rows keep only their captions and
        ' per-row amounts, and no totals or contacts are copied.
        If read_datoEnvio.Read Then

            ' FECHAENVIC is tested after VCXLI17, so it wins when both are nonzero, e.g. 15 and 7
            ' leave porcentajeIRPF at 7.
            If Not IsDBNull(read_datoEnvio("VCXLI17")) Then
                If read_datoEnvio("VCXLI17") <> 0 Then
                    textoIRPF = "Datos de envio: "
                    porcentajeIRPF = read_datoEnvio("VCXLI17")
                End If
            End If

            If Not IsDBNull(read_datoEnvio("FECHAENVIC")) Then
                If read_datoEnvio("FECHAENVIC") <> 0 Then
                    textoIRPF = "Datos de envio: "
                    porcentajeIRPF = read_datoEnvio("FECHAENVIC")
                End If
            End If

            ' With CMR, IVASUMA comes off both totals, but only TotalFactura is rounded, e.g.
            ' 121.5 − 21 = 100.5 with NumeroDecimales 0 gives 101 under AwayFromZero, where
            ' banker's rounding would give 100.
            If CMR Then
                TotalSinDto = TotalSinDto - read_datoEnvio("IVASUMA")
                TotalFactura = Math.Round(TotalFactura - read_datoEnvio("IVASUMA"), NumeroDecimales, MidpointRounding.AwayFromZero)
            End If

            ' Every row receives the same header values, so the report can take them from any row.
            For Each renglon As DatosListados In lista
                renglon.Texto31 = IIf(CMR, "Nota de entrega CMR", "Nota de entrega")
                renglon.Numerico30 = NumeroDecimales
                renglon.Numerico7 = TotalSinDto
                renglon.Numerico8 = TotalDescuento
                renglon.Numerico9 = TotalFactura
                renglon.Numerico10 = read_datoEnvio("IVASUMA")
                renglon.Numerico11 = read_datoEnvio("NOMFACTURASDTOTAL")
                renglon.Texto21 = textoIRPF
                renglon.Numerico20 = porcentajeIRPF
                renglon.Fecha1 = read_datoEnvio("FECHA")
                renglon.Texto20 = sNumAlbaran

                Dim Movil = ""
                Dim TfnoUno = ""
                Dim TfnoDos = ""
                Dim Fax = ""
                Dim eMail = ""
                Dim PersonaUno = ""
                Dim PersonaDos = ""
                Dim Tfno = ""

                Dim DatosContactoCliente As Boolean = False

                ' With GeneraXML, NFACTUVCX is queried once per row in lista, taking its first
                ' record; DatosContactoCliente turns True only when that record exists.
                If GeneraXML Then

                    Dim sSQL_datosContacto As String = "select top 1 telefono1vc as TLFUNOCONTACTO,telefono2vc as TLFDOSCONTACTO, persona1vc as PERSONAUNO,persona2vc as PERSONADOS ,mailvc as EMAILCONTACTO,faxvc as FAXCONTACTO, movilvc As MOVILCONTACTO, telefonovc as TELEFONOVC  FROM NFACTUVCX where numventanuc = " & NumeroVentaImprimir & " "

                    Dim read_datosContacto As OleDbDataReader = Conexion.ConsultaBD(sSQL_datosContacto)

                    If read_datosContacto.Read Then
                        Movil = CStr(IIf(IsDBNull(read_datosContacto("MOVILCONTACTO")), "", read_datosContacto("MOVILCONTACTO")))
                        TfnoUno = CStr(IIf(IsDBNull(read_datosContacto("TLFUNOCONTACTO")), "", read_datosContacto("TLFUNOCONTACTO")))
                        TfnoDos = CStr(IIf(IsDBNull(read_datosContacto("TLFDOSCONTACTO")), "", read_datosContacto("TLFDOSCONTACTO")))
                        Fax = CStr(IIf(IsDBNull(read_datosContacto("FAXCONTACTO")), "", read_datosContacto("FAXCONTACTO")))
                        eMail = CStr(IIf(IsDBNull(read_datosContacto("EMAILCONTACTO")), "", read_datosContacto("EMAILCONTACTO")))
                        PersonaUno = CStr(IIf(IsDBNull(read_datosContacto("PERSONAUNO")), "", read_datosContacto("PERSONAUNO")))
                        PersonaDos = CStr(IIf(IsDBNull(read_datosContacto("PERSONADOS")), "", read_datosContacto("PERSONADOS")))
                        Tfno = CStr(IIf(IsDBNull(read_datosContacto("TELEFONOVC")), "", read_datosContacto("TELEFONOVC")))

                        DatosContactoCliente = True
                    End If

                    read_datosContacto.Close()

                End If

                ' Contacts come from NFACTUVCX when found; otherwise they come from the header
                ' row, through the branch chosen by IbanCCC.
                If DatosContactoCliente Then
                    renglon.Texto8 = Movil
                    renglon.Texto9 = eMail
                    renglon.Texto10 = TfnoUno
                    renglon.Texto11 = PersonaUno
                    renglon.Texto12 = Tfno
                    renglon.Texto13 = PersonaDos
                    renglon.Texto14 = TfnoDos
                    renglon.Texto15 = Fax

                Else

                    renglon.Texto8 = IIf(IsDBNull(read_datoEnvio("MOVILCONTACTO")), "", read_datoEnvio("MOVILCONTACTO"))
                    renglon.Texto9 = IIf(IsDBNull(read_datoEnvio("EMAILCONTACTO")), "", read_datoEnvio("EMAILCONTACTO"))
                    renglon.Texto11 = IIf(IsDBNull(read_datoEnvio("PERSONAUNO")), "", read_datoEnvio("PERSONAUNO"))

                    ' With IbanCCC, the shipping columns fill the contact and address fields, and
                    ' the two overrides below may replace Texto11 and Texto8.
                    If IbanCCC Then
                        renglon.Texto10 = IIf(IsDBNull(read_datoEnvio("HORAEFECTO")), "", read_datoEnvio("HORAEFECTO"))
                        renglon.Texto12 = IIf(IsDBNull(read_datoEnvio("TELEFONOENVIO")), "", read_datoEnvio("TELEFONOENVIO"))
                        renglon.Texto13 = IIf(IsDBNull(read_datoEnvio("FAXENVIO")), "", read_datoEnvio("FAXENVIO"))
                        renglon.Texto14 = IIf(IsDBNull(read_datoEnvio("EMAILENVIO")), "", read_datoEnvio("EMAILENVIO"))
                        renglon.Texto15 = IIf(IsDBNull(read_datoEnvio("PERSONAENVIO")), "", read_datoEnvio("PERSONAENVIO"))
                        renglon.Texto40 = IIf(IsDBNull(read_datoEnvio("DIRENVIO")), "", read_datoEnvio("DIRENVIO"))
                        renglon.Texto41 = IIf(IsDBNull(read_datoEnvio("TELEFONO1ENVIO")), "", read_datoEnvio("TELEFONO1ENVIO"))
                        renglon.Texto42 = IIf(IsDBNull(read_datoEnvio("TELEFONO2ENVIO")), "", read_datoEnvio("TELEFONO2ENVIO"))

                        Dim textoPersona As String = IIf(IsDBNull(read_datoEnvio("VCXLI91")), "", read_datoEnvio("VCXLI91"))
                        Dim textoMovil As String = IIf(IsDBNull(read_datoEnvio("VCXLI8")), "", read_datoEnvio("VCXLI8"))

                        ' A non-empty VCXLI91 or VCXLI8 replaces the value just put in Texto11 or
                        ' Texto8; an empty one leaves it.
                        If textoPersona.Length > 0 Then
                            renglon.Texto11 = textoPersona
                        End If

                        If textoMovil.Length > 0 Then
                            renglon.Texto8 = textoMovil
                        End If
                    Else
                        ' Without IbanCCC, the contact and address fields come from the plain VC
                        ' columns of the header row.
                        renglon.Texto10 = IIf(IsDBNull(read_datoEnvio("Movil")), "", read_datoEnvio("Movil"))
                        renglon.Texto12 = IIf(IsDBNull(read_datoEnvio("TELEFONOVC")), "", read_datoEnvio("TELEFONOVC"))
                        renglon.Texto13 = IIf(IsDBNull(read_datoEnvio("FAXVC")), "", read_datoEnvio("FAXVC"))
                        renglon.Texto14 = IIf(IsDBNull(read_datoEnvio("MAILVC")), "", read_datoEnvio("MAILVC"))
                        renglon.Texto15 = IIf(IsDBNull(read_datoEnvio("personavc")), "", read_datoEnvio("personavc"))
                        renglon.Texto40 = IIf(IsDBNull(read_datoEnvio("DIRVC")), "", read_datoEnvio("DIRVC"))
                        renglon.Texto41 = IIf(IsDBNull(read_datoEnvio("TELEFONO1VC")), "", read_datoEnvio("TELEFONO1VC"))
                        renglon.Texto42 = IIf(IsDBNull(read_datoEnvio("TELEFONO2VC")), "", read_datoEnvio("TELEFONO2VC"))
                    End If
                End If

                renglon.Texto16 = textoTotal
                renglon.Texto26 = textoTotal

                ' An empty VCXLI value falls back to a fixed placeholder or to an empty string.
                renglon.Texto1 = IIf(cabecera.Length = 0, ".", cabecera)
                renglon.Texto2 = IIf(VCXLI2.Length = 0, "NOMBRE CLIENTE", VCXLI2)
                renglon.Texto7 = IIf(VCXLI7.Length = 0, "DIRECCION", VCXLI7)
                renglon.Texto3 = IIf(VCXLI3.Length = 0, "POBLACION", VCXLI3)
                renglon.Texto6 = IIf(VCXLI11.Length = 0, "", VCXLI11)
                renglon.Texto4 = IIf(VCXLI4.Length = 0, "", VCXLI4)
                renglon.Texto5 = IIf(VCXLI12.Length = 0, "PROVINCIA", VCXLI12)
                renglon.Texto34 = ImagenCliente
                renglon.Texto35 = rutaLogo
                renglon.Texto36 = textoCMR
                ' Texto17 holds the year of FECHA only when MostrarAnyo is set, otherwise an empty
                ' string.
                renglon.Texto17 = IIf(MostrarAnyo, Year(read_datoEnvio("FECHA")), "")
                renglon.Texto22 = ContenidoXMLfirmado
                renglon.Texto28 = logoCliente
                renglon.Texto25 = IIf(NuevoComo.Length = 0, "", NuevoComo)
                ' This replaces the textoTotal stored in Texto26 a few lines above.
                renglon.Texto26 = IIf(VCXLI10.Length = 0, "", VCXLI10)
                renglon.Texto27 = IIf(VCXLI13.Length = 0, "", VCXLI13)
                renglon.Numerico29 = VCXLI18
                renglon.Numerico28 = VCXLI19

                ' TextoCif is set to "CIF" only when TRIMESTRESNOMBRE equals -1 and is never
                ' cleared afterwards.
                If Not IsDBNull(read_datoEnvio("TRIMESTRESNOMBRE")) Then
                    If read_datoEnvio("TRIMESTRESNOMBRE") = -1 Then
                        TextoCif = "CIF"
                    End If
                End If

                ' Each part missing in the data drops out together with its leading space, and " -
                ' " is always added, e.g. 12345, A, B and C give "Dirección: 12345 A B - C". The
                ' value is rebuilt identically on each row.
                TextoDireccion = "Dirección: " & IIf(IsDBNull(read_datoEnvio("CODIGOPOSTAL")), "", read_datoEnvio("CODIGOPOSTAL"))
                TextoDireccion &= IIf(IsDBNull(read_datoEnvio("CMLNombreMunicipio")), "", " " & read_datoEnvio("CMLNombreMunicipio"))
                TextoDireccion &= IIf(IsDBNull(read_datoEnvio("CMLNombreProvincia")), "", " " & read_datoEnvio("CMLNombreProvincia"))
                TextoDireccion &= " - "
                TextoDireccion &= IIf(IsDBNull(read_datoEnvio("CMLNombrePais")), "", read_datoEnvio("CMLNombrePais"))
            Next
        End If

        Dim listaLineas As New List(Of DatosListados)

        ' The line table follows the same CMR choice as the totals, and "order by lineanuc" keeps
        ' the lines in line-number order.
        If Not CMR Then
            sSQL = "select * from NFACTULIN where numventanuc = " & NumeroVentaImprimir
        Else
            sSQL = "select * from NFACTULINCMR where numventanuc = " & NumeroVentaImprimir
        End If

        sSQL &= " order by lineanuc"

        read_datoEnvio = Conexion.ConsultaBD(sSQL)

        ' Each detail row carries the line number, quantity, weight and volume, plus the client
        ' image and the decimal count for formatting.
        Do While read_datoEnvio.Read
            Dim renglonLinea As New DatosListados
            renglonLinea.Numerico1 = read_datoEnvio("LINEANUC")
            renglonLinea.Numerico2 = read_datoEnvio("CANTIDAD")
            renglonLinea.Numerico3 = read_datoEnvio("PESO")
            renglonLinea.Numerico4 = read_datoEnvio("VOLUMEN")
            renglonLinea.Texto34 = ImagenCliente
            renglonLinea.Numerico30 = NumeroDecimales
            listaLineas.Add(renglonLinea)
        Loop

        ' The connection is closed only after all three queries have been read.
        CerrarConexionBD()

        Dim ok = False
        ' lista(0) is read only when the first query returned rows; an empty sale gives 0.
        Dim totalNota As Double = If(lista.Count > 0, lista(0).Numerico11, 0)
        Dim ListadoFijo As Boolean = False

        ' The report takes the summary rows as its main data and the detail lines as its subreport
        ' data.
        listaResultado = lista
        listaSubInforme = listaLineas

        ' TieneIRPF is only ever set to True here, never to False, so a value left from an earlier
        ' run stays in place.
        If Not porcentajeIRPF = 0 Then
            TieneIRPF = True
        End If

    End Sub

End Class

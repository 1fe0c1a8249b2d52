' Builds the data for a printed sale ticket or quote, selected by esPresupuesto. The sale's lines
' are first read into a list of DatosListados rows, and running totals are kept while reading. A
' header query then copies totals, customer or delivery data, company data and the ticket number
' onto every row. A second line query fills a sub-report list, then PieInformeVF and TablaDatos
' run, and payments, Verifactu data and observations are added. The method works on shared class
' state (NumeroVentaImprimir, Conexion, the DatoEmpresa fields) and publishes its results through
' listaResultado, listaSubInforme, listaObservaciones and TieneIRPF.
Partial Public Class GenerarListadoVF

#Region "Ticket"

    Public Sub CrearListadoTicket()
        ' Albaran is read once at the start and later becomes Texto1, with the text "DI No
        ' disponible" when it is empty.
        Dim albaranActual As String = Albaran
        Dim primera As Boolean = False

        Dim listaDatos As New List(Of DatosListados)
        Dim rsLector As Data.DataTableReader
        Dim sentencia As String
        Dim TextoAlbaran As String = ""
        Dim NumAlb As Double = 0
        Dim base As Double = 0
        Dim IVA As Double = 0
        Dim cuotaIRPF As Double = 0

        Dim dFecha As Date = Date.Now
        Dim fechaVenta As Date = dFecha
        Dim IdFactura As String = ""
        Dim DirFactura As String = ""
        ' A quote keeps the PICCANT/PICIMPO formats and a sale gets fixed patterns. These values
        ' are also concatenated into the SQL text below, and PicNegativas is compared later to
        ' decide the Venta filter on Cobros.
        Dim PicNegativas = PICCANT
        Dim PicImportes = PICIMPO
        If esPresupuesto = False Then
            PicNegativas = "###,###,##0.00"
            PicImportes = "#,###,##0.00"
        End If
        ' Igual9 reaches the report as Texto36. The UCase comparison makes the REFERENCIA match
        ' case-insensitive, so "referencia" also clears it.
        Dim Igual9 As String = "'='"
        If UCase(CampoParaCodigoBarra) = "REFERENCIA" Then
            Igual9 = ""
        End If

        ' The returned flag decides between the IRPF and IGIC label, whether iva is added into
        ' each line price, and which line query feeds the sub-report.
        AplicaIRPF = VftAlbaran(PicNegativas, NumeroVentaImprimir)

        sentencia = "SELECT " & PicImportes & "Programa FROM PP WHERE " & PicImportes & " in (select " & PicImportes & " from F" & PicImportes &
            "LIN where " & PicImportes & "" & PicImportes & "" & PicImportes & "" & PicImportes & ""

        ' Only a sale gets the extra Aplicacion='R' condition, so a quote's query text lacks it.
        If esPresupuesto = False Then
            sentencia = sentencia & ") and PP.Aplicacion=" & Chr(39) & "R" & Chr(39)
        End If

        sentencia = sentencia & "" & PicImportes & "" & PicImportes & " ORDER BY LINEA" & NumeroVentaImprimir
        rsLector = Conexion.ConsultaBD_DataTableReader(sentencia)
        ' Each row read becomes one report row, and the three running totals grow with it.
        While rsLector.Read
            Dim obj As New DatosListados
            obj.Numerico1 = NumeroVentaImprimir
            obj.Texto18 = rsLector("Categoria")
            obj.Texto19 = rsLector("Programa")
            If primera = False Then
                If rsLector("Programa").ToString.Contains("COBROS") Then
                    primera = True
                End If
            End If

            obj.Numerico2 = rsLector("Cantidad")
            obj.Numerico3 = rsLector("PrecioIVA")
            obj.Numerico4 = rsLector("base")
            obj.Numerico5 = rsLector("Iva")

            obj.Numerico6 = rsLector("Precio")
            ' Without IRPF the shown price includes the tax. For example, Precio 10 and iva 0.70
            ' give Numerico6 = 10.70; with IRPF it stays 10.
            If AplicaIRPF = False Then
                obj.Numerico6 = rsLector("Precio") + rsLector("iva")
            End If

            obj.Texto30 = ""
            ' For a sale, Texto30 starts as the name plus the code. When Documento is present it
            ' replaces that text with the document plus the NIF, so the document wins over the
            ' name. Every part carries a leading space.
            If esPresupuesto = False Then

                If Not IsDBNull(rsLector("nombreCli")) Then
                    obj.Texto30 = " " & rsLector("NombreCli")
                    If Not IsDBNull(rsLector("codigocli")) Then
                        obj.Texto30 = obj.Texto30 & " " & rsLector("CodigoCli")
                    End If
                End If
                If Not IsDBNull(rsLector("Documento")) Then
                    obj.Texto30 = " " & rsLector("Documento")
                    If Not IsDBNull(rsLector("NifCli")) Then
                        obj.Texto30 = obj.Texto30 & " " & rsLector("nifCli")
                    End If
                End If
            End If

            ' For two rows with Precio 10 and base 2, the totals end as base 20, IVA 24 (each
            ' Precio plus base) and cuotaIRPF 4.
            base = base + rsLector("Precio")
            IVA = IVA + (rsLector("Precio") + rsLector("base"))
            cuotaIRPF = cuotaIRPF + rsLector("base")

            listaDatos.Add(obj)

        End While
        rsLector.Close()

        ' This stays the startup folder with a trailing backslash unless the configured logo file
        ' exists there. The value is later passed as Texto35.
        Dim PathReportes As String = Application.StartupPath + "\"

        If Not IsDBNull(CampoPathLogoTicket) Then
            If CampoPathLogoTicket.Length > 0 Then
                If System.IO.File.Exists(Application.StartupPath & "\" & CampoPathLogoTicket) Then
                    PathReportes = Application.StartupPath & "\" & CampoPathLogoTicket
                End If
            End If
        End If

        sentencia = "SELECT " & PicNegativas & "'ALBARÁN NRO.' + Serie + '/'+ oficial + ' ' as TextoAlbaran," & PicNegativas &
            "max('FACTURA NRO.' + Serie + '/'+ oficial + ' ' + ' ' + Isnull(Documento,' ') + ' ' + NifCli) as TextoFactura," & PicNegativas &
            "'ALBARÁN NRO.' + Serie + '/' + oficial + ' ' + max(t2.Literal) + ' ' + max(t3.Texto) + ' ' + max(t4.Texto), " & PicNegativas &
            "t2.Literal," & PicNegativas & "t3.Texto," & PicNegativas & "t4.Texto, " & PicNegativas &
            " max(Isnull(Documento,' ')) + ' ' + max(NifCli) as NumeroFactura" & PicNegativas & "" &
            IIf(esPresupuesto, PicNegativas & "", "") &
            IIf(Not esPresupuesto, "", "") &
            " FROM (" & PicNegativas & ") as vf" &
            " LEFT JOIN T340 as t2" &
            " ON vf.Tipo1=t2.codigo and t2.t340=1 " &
            " LEFT JOIN T340 as t3 ON vf.Tipo3=t3.codigo and t3.t340=3 " &
            " LEFT JOIN T340 as t4 ON vf.Tipo4=t4.codigo and t4.t340=4 " &
            " LEFT JOIN (select * from Fdf where codigo='df') as t5 ON 1=1 " &
            " LEFT JOIN (select * from Fdf where codigo='sd') as t6 ON 1=1 " &
            " LEFT JOIN CAMPOSLIBRES ON vf.Numero = CAMPOSLIBRES.NumeroFactura " &
            " LEFT JOIN FormasPago ON vf.FormaPago = FormasPago.Codigo" &
            "" & "" & "" & "" & "" &
            "" & PicNegativas & "" & PicNegativas & "" &
            "" & PicNegativas & " where vf.Numero=" & NumeroVentaImprimir
        ' Only the first header row is used. If none is returned, the copy loop below never runs
        ' and the line rows keep no header data.
        rsLector = Conexion.ConsultaBD_DataTableReader(sentencia)
        If rsLector.Read Then
            If Not IsDBNull(rsLector("numeroAlbaran")) Then
                If rsLector("numeroAlbaran") <> 0 Then
                    TextoAlbaran = "Albarán nro. "
                    NumAlb = rsLector("numeroAlbaran")
                End If
            End If
            ' This test runs after the albarán test, so a non-zero invoice number overrides a
            ' non-zero albarán number in both the label and NumAlb.
            If Not IsDBNull(rsLector("numeroFacturaAlbaran")) Then
                If rsLector("numeroFacturaAlbaran") <> 0 Then
                    TextoAlbaran = "Factura nro. "
                    NumAlb = rsLector("numeroFacturaAlbaran")
                End If
            End If

            ' With IRPF, the header iva is taken off both totals, and base is rounded away from
            ' zero. For example, base 20, iva 1.5 and NumDecimales 2 give 18.50.
            If AplicaIRPF Then
                IVA = IVA - rsLector("iva")
                base = Math.Round(base - rsLector("iva"), NumDecimales, MidpointRounding.AwayFromZero)
            End If

            ' Every line row receives the same header values, so the report can read totals and
            ' customer data from any row.
            For Each obj In listaDatos

                obj.Texto31 = IIf(AplicaIRPF, "IRPF %", "IGIC %")
                obj.Numerico30 = NumDecimales
                obj.Numerico7 = IVA
                obj.Numerico8 = cuotaIRPF
                obj.Numerico9 = base
                obj.Numerico10 = rsLector("iva")
                obj.Numerico11 = rsLector("TasaIva")

                obj.Texto21 = TextoAlbaran
                obj.Numerico20 = NumAlb
                obj.Fecha1 = rsLector("fecha")
                obj.Texto20 = TextoFactura
                ' A positive Cargo uses the Cargos delivery record when UsaDireccionCargo is on
                ' and a record exists; otherwise the header's own customer columns are used. A
                ' zero or negative Cargo writes a placeholder name and blanks Texto9 to Texto15,
                ' leaving Texto45 unset.
                If rsLector.Item("Cargo") > 0 Then
                    Dim NombreCargo As String = ""
                    Dim DireccionCargo As String = ""
                    Dim DireccionCp As String = ""
                    Dim PoblaCargo As String = ""
                    Dim DocumentoCargo As String = ""
                    Dim Campo3Cargo As String = ""
                    Dim Campo4Cargo As String = ""
                    Dim Campo5Cargo As String = ""
                    Dim CorreoCargo As String = ""
                    Dim hayCargo As Boolean = False

                    If UsaDireccionCargo Then
                        ' This query sits inside the row loop, so it runs once for each line row.
                        sentencia = "SELECT * from Cargos where Numero=" & NumeroVentaImprimir & " and Tipo<>3"
                        Dim rsDirec = Conexion.ConsultaBD_DataTableReader(sentencia)
                        If rsDirec.Read Then
                            NombreCargo = IIf(IsDBNull(rsDirec("Nombre")), "", rsDirec("Nombre"))
                            DireccionCargo = IIf(IsDBNull(rsDirec("NombreC3")), "", rsDirec("NombreC3"))
                            DireccionCp = IIf(IsDBNull(rsDirec("NombreC18")), "", rsDirec("NombreC18"))
                            PoblaCargo = IIf(IsDBNull(rsDirec("Poblacion")), "", rsDirec("Poblacion"))
                            DocumentoCargo = IIf(IsDBNull(rsDirec("documento")), "", rsDirec("documento"))
                            Campo3Cargo = IIf(IsDBNull(rsDirec("NombreC4")), "", rsDirec("NombreC4"))
                            Campo4Cargo = IIf(IsDBNull(rsDirec("NombreC5")), "", rsDirec("NombreC5"))
                            Campo5Cargo = IIf(IsDBNull(rsDirec("Email")), "", rsDirec("Email"))
                            CorreoCargo = IIf(IsDBNull(rsDirec("correoElectronico")), "", rsDirec("correoElectronico"))
                            hayCargo = True
                        End If
                        rsDirec.Close()
                    End If

                    If hayCargo Then
                        obj.Texto8 = NombreCargo
                        obj.Texto9 = DocumentoCargo
                        obj.Texto10 = DireccionCargo
                        obj.Texto11 = Campo3Cargo
                        obj.Texto12 = Campo5Cargo
                        obj.Texto13 = Campo4Cargo
                        obj.Texto14 = DireccionCp
                        obj.Texto15 = PoblaCargo
                        obj.Texto45 = CorreoCargo
                    Else
                        obj.Texto8 = IIf(IsDBNull(rsLector("Nombre")), "", rsLector("Nombre"))
                        obj.Texto9 = IIf(IsDBNull(rsLector("documento")), "", rsLector("documento"))
                        obj.Texto10 = IIf(IsDBNull(rsLector("dE")), "", rsLector("dE"))
                        obj.Texto11 = IIf(IsDBNull(rsLector("NombreC4")), "", rsLector("NombreC4"))
                        obj.Texto12 = IIf(IsDBNull(rsLector("Email")), "", rsLector("Email"))
                        obj.Texto13 = IIf(IsDBNull(rsLector("campo3")), "", rsLector("campo3"))
                        obj.Texto14 = IIf(IsDBNull(rsLector("cp")), "", rsLector("cp"))
                        obj.Texto15 = IIf(IsDBNull(rsLector("poblacion")), "", rsLector("poblacion"))
                        obj.Texto45 = IIf(IsDBNull(rsLector("correoElectronico")), "", rsLector("correoElectronico"))
                    End If

                Else
                    obj.Texto8 = "Datos de la Cabecera"
                    obj.Texto9 = ""
                    obj.Texto10 = ""
                    obj.Texto11 = ""
                    obj.Texto12 = ""
                    obj.Texto13 = ""
                    obj.Texto14 = ""
                    obj.Texto15 = ""
                End If

                ' This heading may be replaced later with "Condiciones de pago" when payments
                ' exist and MuestraPagos is set.
                obj.Texto16 = IIf(esPresupuesto = True, "Aceptación del presupuesto", "Condiciones generales de la venta")

                ' Empty company fields fall back to placeholder texts, except Texto4, Texto25,
                ' Texto26 and Texto27, which fall back to an empty string.
                obj.Texto1 = IIf(albaranActual.Length = 0, "DI No disponible", albaranActual)
                obj.Texto2 = IIf(DatoEmpresa2.Length = 0, "D2 No disponible", DatoEmpresa2)
                obj.Texto7 = IIf(DatoEmpresa3.Length = 0, "d3 No disponible", DatoEmpresa3)
                obj.Texto3 = IIf(DatoEmpresa8.Length = 0, "d8 No disponible", DatoEmpresa8)
                obj.Texto6 = IIf(DatoEmpresa4.Length = 0, "d4 No disponible", DatoEmpresa4)
                obj.Texto4 = IIf(DatoEmpresa6.Length = 0, "", DatoEmpresa6)
                obj.Texto5 = IIf(DatoEmpresa7.Length = 0, "d7 No disponible", DatoEmpresa7)
                obj.Texto25 = IIf(CampoParaCodigoBarra.Length = 0, "", CampoParaCodigoBarra)
                obj.Texto26 = IIf(DatoEmpresa9.Length = 0, "", DatoEmpresa9)
                obj.Texto27 = IIf(DatoEmpresa10.Length = 0, "", DatoEmpresa10)

                obj.Texto34 = TextoInforme

                obj.Texto35 = PathReportes
                obj.Texto36 = Igual9
                ' Texto17 is built as an optional year and dash, then the series, then a dash and
                ' zeros. Str puts a leading space before a non-negative number, so 123 has a
                ' length of 4 and the loop adds five zeros; with series "A" and no year the result
                ' is "A-00000". The zeros are added only when the text is non-empty.
                obj.Texto17 = IIf(MuestraAnioTicket = True, Year(rsLector("fecha")) & "-", "")
                If esPresupuesto = False Then
                    obj.Texto17 = obj.Texto17 & NumSerieTicket
                    If obj.Texto17.Length > 0 Then
                        obj.Texto17 = obj.Texto17 & "-"
                        For x = 0 To 8 - Str(NumeroVentaImprimir).Length
                            obj.Texto17 = obj.Texto17 & "0"
                        Next
                    End If
                End If
                obj.Texto22 = TextoAdicional
                obj.Texto28 = Referencia
                obj.Numerico29 = ImporteEntregado
                obj.Numerico28 = ImporteCambio

                ' A value of -1 marks an electronic invoice. IdFactura then selects the two
                ' electronic-invoice observations below instead of the sales-conditions text.
                If Not IsDBNull(rsLector("Factura_ReferenciaExterna")) Then
                    If rsLector("Factura_ReferenciaExterna") = -1 Then
                        IdFactura = "C"
                    End If
                End If

                If esPresupuesto = False Then
                    DirFactura = "" & IIf(IsDBNull(rsLector("txt_SuministroInmueble")), "", rsLector("txt_SuministroInmueble"))
                    DirFactura = DirFactura & IIf(IsDBNull(rsLector("txt_Linea1")), "", "\" & rsLector("txt_Linea1"))
                    DirFactura = DirFactura & IIf(IsDBNull(rsLector("txt_Linea2")), "", "\" & rsLector("txt_Linea2"))
                    DirFactura = DirFactura & "\"
                    DirFactura = DirFactura & IIf(IsDBNull(rsLector("FMEnvAlba")), rsLector("Fecha"), rsLector("FMEnvAlba"))
                End If
                ' The offer text is appended straight onto TextoAdicional without a separator.
                If esPresupuesto AndAlso Not IsDBNull(rsLector("Presupuesto_txtMensajeOferta")) Then
                    obj.Texto22 = obj.Texto22 & "Texto oferta: " & rsLector("Presupuesto_txtMensajeOferta")
                End If

            Next

        End If
        ' Only LulalTarifa, Linea, DtoTexto and DtoNumerico are copied to the sub-report rows. The
        ' IRPF variant groups the lines by those columns plus Numero.
        Dim listaSub As New List(Of DatosListados)
        If AplicaIRPF = False Then
            sentencia = "SELECT * FROM " & PicImportes & "LIN where Numero=" & NumeroVentaImprimir
        Else
            sentencia = "SELECT Numero, Linea, LulalTarifa, DtoTexto, DtoNumerico, max(PrecioIva) as PrecioIva, sum(base) as base, sum(iva) as iva, max(precio) as precios FROM " & PicImportes & "LIN where Numero=" & NumeroVentaImprimir & " group by Numero, Linea, LulalTarifa, DtoTexto, DtoNumerico"
        End If
        sentencia = sentencia & " order By Linea"
        rsLector = Conexion.ConsultaBD_DataTableReader(sentencia)
        While rsLector.Read
            Dim objSub As New DatosListados

            objSub.Numerico1 = rsLector("LulalTarifa")
            objSub.Numerico2 = rsLector("Linea")
            objSub.Numerico3 = rsLector("DtoTexto")
            objSub.Numerico4 = rsLector("DtoNumerico")
            'rellenamos los textos y numericos que faltan con los datos que hemos obtenido
            objSub.Texto34 = TextoInforme

            objSub.Numerico30 = NumDecimales
            listaSub.Add(objSub)
        End While

        ' These two calls run after both lists are built and before the lists are published at the
        ' end.
        PieInformeVF()


        TablaDatos()


        Dim textoPie As String = ""
        Dim hayPie As Boolean = False
        If esPresupuesto = False Then
            ' Taken from the first line of the first query, or 0 for a sale with no lines.
            Dim importePendiente As Double = If(listaDatos.Count > 0, listaDatos(0).Numerico11, 0.0)
            ' A Cobros record with Pendiente 0 leads on to reading the payments. A non-zero
            ' Pendiente only turns the footer on, and no record leaves both flags false.
            Dim hayCobro As Boolean = False
            sentencia = "SELECT Pendiente FROM Cobros WHERE Numero=" & NumeroVentaImprimir
            rsLector = Conexion.ConsultaBD_DataTableReader(sentencia)
            If rsLector.Read Then
                If rsLector("Pendiente") = 0 Then
                    hayCobro = True
                Else
                    hayPie = True
                End If
            End If
            If hayCobro Then
                Dim esVenta As Boolean = True
                ' For a sale, PicNegativas holds this fixed pattern, so esVenta is False. For a
                ' quote the result depends on PICCANT. The Boolean is concatenated into the SQL as
                ' "True" or "False".
                If PicNegativas = "###,###,##0.00" Then
                    esVenta = False
                Else
                    esVenta = True
                End If
                sentencia = "SELECT * FROM Cobros WHERE Numero=" & NumeroVentaImprimir & " AND Venta='" & esVenta & "'"
                sentencia = sentencia & " ORDER BY Fecha"
                rsLector = Conexion.ConsultaBD_DataTableReader(sentencia)
                ' Each payment's Importe is subtracted from importePendiente, which is rounded at
                ' every step, so 50 − 20 − 30 gives 0. Because the rows come ordered by Fecha,
                ' textoPie ends as the Texto of the latest payment.
                Dim tablaCobros As DataTable = Conexion.ConsultaBD_DataTable(sentencia)
                If tablaCobros.Rows.Count > 0 Then
                    hayPie = True
                    For Each fila As DataRow In tablaCobros.Rows
                        importePendiente = Math.Round(importePendiente - fila("Importe"), NumDecimales, MidpointRounding.AwayFromZero)
                        textoPie = fila("Texto")
                    Next
                End If
                ' When payments exist, MuestraPagos relabels the conditions heading on every row.
                If MuestraPagos Then
                    For Each obj In listaDatos
                        obj.Texto16 = "Condiciones de pago"
                    Next
                End If
            End If
        End If

        If esPresupuesto = False Then

            If VerifactuActivado Then
                Dim respuestaAWS As String = ""
                Dim QrModuloRespuesta As String = ""
                If VerifactuActivado Then
                    ' The stored response and the QR content are read for this sale, and null
                    ' columns become empty strings.
                    Dim rsVerifactu = Conexion.ConsultaBD_DataTableReader("SELECT Texto, QrModuloRes from FacturasVerifactu where Numero=" & NumeroVentaImprimir)
                    If rsVerifactu.Read Then
                        respuestaAWS = IIf(IsDBNull(rsVerifactu("Texto")), "", rsVerifactu("Texto"))
                        QrModuloRespuesta = IIf(IsDBNull(rsVerifactu("QrModuloRes")), "", rsVerifactu("QrModuloRes"))
                    End If
                    rsVerifactu.Close()

                    ' In online mode every row carries the processed-invoice notice in Texto32.
                    If FuncionesComunes.VeriFactuModoOnline(Conexion) Then
                        For Each obj In listaDatos
                            obj.Texto32 = "Factura electrónica tramitada"
                        Next
                    End If

                    Dim tamañoQr As Single = 30
                    ' A QR image is produced only when QR content was stored. It uses byte mode,
                    ' UTF-8, scale 3, version 0, and black on white.
                    If QrModuloRespuesta.Length > 0 Then
                        Dim foreColor As Color = Color.FromArgb(255, 255, 255, 255)
                        Dim Color1 As Integer = foreColor.ToArgb()
                        foreColor = Color.FromArgb(255, 0, 0, 0)
                        Dim dibujo As Integer = foreColor.ToArgb()
                        Dim codificador As ThoughtWorks.QRCode.Codec.QRCodeEncoder = New ThoughtWorks.QRCode.Codec.QRCodeEncoder()
                        codificador.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
                        codificador.QRCodeScale = Integer.Parse(3)
                        codificador.QRCodeVersion = 0
                        codificador.QRCodeBackgroundColor = Color.FromArgb(Color1)
                        codificador.QRCodeForegroundColor = Color.FromArgb(dibujo)
                        Try
                            Dim imagenQR As System.Drawing.Image = codificador.Encode(QrModuloRespuesta, System.Text.Encoding.UTF8)
                            tamañoQr = imagenQR.Height
                            ' The image is written to the same file, Imagen_QR.png in the startup
                            ' folder, for each print, replacing the previous one. If encoding
                            ' fails, a message box is shown and Texto33 stays unset.
                            imagenQR.Save(System.Windows.Forms.Application.StartupPath + "\Imagen_QR.png", System.Drawing.Imaging.ImageFormat.Png)
                            imagenQR.Dispose()
                            For Each obj In listaDatos
                                obj.Texto33 = Application.StartupPath + "\Imagen_QR.png"
                            Next
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try

                    End If

                End If

            End If

        End If

        ' Observations are added only when no payment footer applies. An electronic invoice gets
        ' its identifier and file path; anything else gets the ownership-reservation conditions.
        ' The <br> marks break the text inside the report.
        If hayPie = False Then
            If IdFactura.Length > 0 Then

                Dim obj As New DatosListados
                obj.Texto1 = "Los datos del envio de la factura electrónica se han registrado en las bases históricas,<br>el identificador generado es: " & vbCrLf & IdFactura
                listaObservaciones.Add(obj)

                obj = New DatosListados
                obj.Texto1 = "La copia del archivo XML generado se ha depositado en el servidor Prosegur,<br>la ruta de acceso al mismo es: " & DirFactura
                listaObservaciones.Add(obj)

            Else

                Dim obj As New DatosListados
                obj.Texto1 = IIf(esPresupuesto = True, "Aceptación del presupuesto", "Condiciones generales de la venta") & "Haciendo uso del derecho que asiste al vendedor de reserva del dominio, la propiedad de las mercancías que aquí se<br>facturan continuará siendo del vendedor hasta que no sean totalmente pagadas. Nos reservamos el derecho de iniciar<br>las oportunas acciones judiciales para su recuperación en caso de impago. Fuero-Juzgados de Madrid capital si no<br>hubiera una ley que dictamine lo contrario."
                listaObservaciones.Add(obj)
            End If


        End If

        ' Every row carries the footer text, which is empty when no payments were found.
        For Each obj In listaDatos
            obj.Texto50 = textoPie
        Next

        listaResultado = listaDatos
        listaSubInforme = listaSub
        ' TieneIRPF is set to True only when an albarán or invoice number was found, and it is
        ' never set back to False here.
        If Not NumAlb = 0 Then
            TieneIRPF = True
        End If

    End Sub

#End Region

End Class

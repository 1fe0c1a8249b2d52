' Builds the rows for printing a credit or modification document identified by numero, then hands
' them to a print configuration. Header and client queries run first and set Fecha, Efectivo,
' cliente and the fiscal code, which the detail loop then copies into every DatosListados record,
' one per detail row, with signed amounts. After the loop, values that span all rows are stamped
' on each record: the per-key totals text, then QR data when tipoFacturacionFACTURAR is set, then
' translated labels. The list is stored in listaResultado before aplicarConfiguracionImprimirTEST
' is called with one of six configurations chosen by billing mode and tipoFolio.
Imports System.Drawing.Printing
Imports System.Text
Imports ThoughtWorks.QRCode.Codec

Partial Public Class ImprimirFactura_T
    Public Sub CrearAbonoModificacion(ByVal numero As Long, Optional tipoFolio As String = "A4")
        Dim listaDatos As New List(Of DatosListados)
        Dim tipoFacturacion As String = ObtenerComprobanteFiscal(BaseDatos)
        Dim Consulta As String = ""
        Dim Tabla As Data.DataTableReader
        Dim Fecha As Date
        Dim Efectivo As Double
        Dim numeroFolio As String = ""
        ' Default value, kept when the query below returns no rows or only nulls.
        Dim nombreImpresora As String = [Global].TextoIniciativa(13193)
        '---Obtengo el nombre de la impresora
        Consulta = [Global].TextoIniciativa(93865)
        Tabla = BaseDatos.ConsultaBD_DataTableReader(Consulta)
        ' Every row is read, so the last non-null value wins and ends up in Texto34 of each
        ' record.
        While Tabla.Read
            If Not IsDBNull(Tabla([Global].TextoIniciativa(93948))) Then
                nombreImpresora = Tabla([Global].TextoIniciativa(93948))
            End If
        End While
        '--obtengo los datos de la centrar original
        Dim TextoCiudClien As String = ""
        Dim TextoNumeCliente As String = ""
        Dim TextoDocuCliente As String = ""
        Dim TextoNaciCliente As String = ""
        Dim TextoDireCliente As String = ""
        Dim TextoTeleCliente As String = ""
        Dim TextoEmaiCliente As String = ""
        Dim TextoCodiCliente As String = ""
        Dim TextoColoCliente As String = ""
        Dim TextoCiudCliente As String = ""
        Dim TextoProvCliente As String = ""
        Dim TextoPaisCliente As String = ""
        Dim TextoCodiFiscalCliente As String = [Global].TextoIniciativa(36509)
        ' Stays -1 when there is no header row or the column is null; -1 then reaches Texto13 and
        ' the QR query.
        Dim cliente As Long = -1
        Consulta = [Global].TextoIniciativa(119011) + numero.ToString
        Tabla = BaseDatos.ConsultaBD_DataTableReader(Consulta)
        If Tabla.Read Then
            TextoCodiFiscalCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(35831))), [Global].TextoIniciativa(36509), Tabla([Global].TextoIniciativa(35831)))
            ' Read without a null check, unlike the neighbouring columns.
            Fecha = Tabla([Global].TextoIniciativa(71460))
            If IsDBNull(Tabla([Global].TextoIniciativa(14343))) Then Efectivo = 0 Else Efectivo = Tabla([Global].TextoIniciativa(14343))
            If Not IsDBNull(Tabla([Global].TextoIniciativa(15489))) Then cliente = Tabla([Global].TextoIniciativa(15489))
            ' The second client lookup runs only when this column is greater than zero; Tabla is
            ' reassigned, so the header reader is not read again after this point.
            If Tabla([Global].TextoIniciativa(50392)) > 0 Then
                Consulta = [Global].TextoIniciativa(119223) & Tabla([Global].TextoIniciativa(11182))
                Tabla = BaseDatos.ConsultaBD_DataTableReader(Consulta)
                If Tabla.Read Then
                    TextoNumeCliente = Tabla([Global].TextoIniciativa(13257)) & [Global].TextoIniciativa(13193) & Tabla([Global].TextoIniciativa(16396))
                    TextoDocuCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(16439))), "", Tabla([Global].TextoIniciativa(16439)))
                    TextoNaciCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(16389))), "", Tabla([Global].TextoIniciativa(16389)))
                    TextoCiudClien = IIf(IsDBNull(Tabla([Global].TextoIniciativa(18383))), "", Tabla([Global].TextoIniciativa(18383)))
                    TextoDireCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(18402))), "", Tabla([Global].TextoIniciativa(18402)))
                    TextoTeleCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(16434))), "", Tabla([Global].TextoIniciativa(16434)))
                    TextoEmaiCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(16415))), "", Tabla([Global].TextoIniciativa(16415)))
                    TextoCodiCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(97733))), "", Tabla([Global].TextoIniciativa(97733)))
                    TextoColoCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(97714))), "", Tabla([Global].TextoIniciativa(97714)))
                    TextoCiudCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(119965))), "", Tabla([Global].TextoIniciativa(119965)))
                    TextoProvCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(96309))), "", Tabla([Global].TextoIniciativa(96309)))
                    TextoPaisCliente = IIf(IsDBNull(Tabla([Global].TextoIniciativa(96322))), "", Tabla([Global].TextoIniciativa(96322)))
                    ' An empty email falls back to TextoColoCliente.
                    If TextoEmaiCliente.Length = 0 Then TextoEmaiCliente = TextoColoCliente
                    ' City, province and country are appended in that order, each with the same
                    ' separator and only when non-empty; document "X" with city "Y" and country
                    ' "Z" gives X, separator, Y, separator, Z.
                    If TextoCiudCliente.Length > 0 Then TextoDocuCliente += [Global].TextoIniciativa(26734) + TextoCiudCliente
                    If TextoProvCliente.Length > 0 Then TextoDocuCliente += [Global].TextoIniciativa(26734) + TextoProvCliente
                    If TextoPaisCliente.Length > 0 Then TextoDocuCliente += [Global].TextoIniciativa(26734) + TextoPaisCliente
                End If
            End If
        End If
        ' Sums column 11241 per distinct value of column 15158, the same value that goes into
        ' Numerico6; keys are Doubles, so only exactly equal values merge.
        Dim dictIva As New Dictionary(Of Double, Double)
        Consulta = [Global].TextoIniciativa(96331) + numero.ToString
        Tabla = BaseDatos.ConsultaBD_DataTableReader(Consulta)
        ' One DatosListados per detail row; header and client values are repeated in each record.
        While Tabla.Read
            Dim Datos As New DatosListados
            Datos.Texto1 = TextoNumeClien
            Datos.Texto2 = IIf(TextoNombClien <> "", TextoNombClien + [Global].TextoIniciativa(94671) + TextoCompClien, TextoCompClien)
            Datos.Texto20 = IIf(TextoNombClien <> "", TextoNombClien + [Global].TextoIniciativa(94671), [Global].TextoIniciativa(94676))
            Datos.Texto3 = TextoCodiClien
            Datos.Texto4 = TextoDocuClien
            Datos.Texto5 = TextoNaciClien
            Datos.Texto6 = TextoNumeCliente
            Datos.Texto11 = [Global].TextoIniciativa(94689) + TextoTeleClien
            Datos.Texto12 = TextoNaciCliente
            Datos.Texto13 = [Global].TextoIniciativa(119984) + cliente.ToString
            Datos.Texto14 = TextoDocuCliente
            Datos.Texto15 = TextoTeleCliente
            Datos.Texto16 = TextoCiudClien
            Datos.Texto17 = TextoDireCliente
            Datos.Fecha1 = Fecha
            Datos.Numerico1 = numero
            Datos.Texto9 = Tabla([Global].TextoIniciativa(59391))
            Datos.Numerico4 = Tabla([Global].TextoIniciativa(16471))
            Datos.Numerico5 = Tabla([Global].TextoIniciativa(14343))
            Datos.Numerico20 = Tabla([Global].TextoIniciativa(16505))
            Datos.Numerico21 = Efectivo
            ' Absolute values are the starting point; the default fiscal code branches below
            ' replace them with the signed database values.
            Dim cantidad As Double = Math.Abs(Tabla([Global].TextoIniciativa(11241)))
            Dim precioSinDescuento As Double = Math.Abs(Tabla([Global].TextoIniciativa(120019)))
            Dim precio As Double = Math.Abs(Tabla([Global].TextoIniciativa(14492)))
            ' With tipoFacturacionA and the default code, Numerico3 is 10 + 2 = 12 for cantidad
            ' 10, precioSinDescuento 2, precio 50, and Numerico2 is 50; with signed values -10,
            ' -2, -50 the else branch flips Numerico3 to 12 and keeps Numerico2 at -50.
            If tipoFacturacionA Then
                If UCase(TextoCodiFiscalCliente) = [Global].TextoIniciativa(36509) Then
                    cantidad = Tabla([Global].TextoIniciativa(11241))
                    precioSinDescuento = Tabla([Global].TextoIniciativa(120019))
                    precio = Tabla([Global].TextoIniciativa(14492))
                    If precio > 0 Then
                        Datos.Numerico3 = cantidad + precioSinDescuento
                        Datos.Numerico2 = precio
                    Else
                        Datos.Numerico3 = -1 * cantidad - precioSinDescuento
                        Datos.Numerico2 = precio
                    End If
                Else
                    ' Other fiscal codes force negative output: absolute values 10, 2, 50 give
                    ' Numerico3 -12 and Numerico2 -50.
                    cantidad = cantidad * (-1)
                    precioSinDescuento = precioSinDescuento * (-1)
                    Datos.Numerico3 = cantidad + precioSinDescuento
                    Datos.Numerico2 = -1 * precio
                End If
            Else
                ' Here Numerico2 also folds in cantidad and precioSinDescuento: 10, 2, 50 gives
                ' Numerico2 62, and -10, -2, -50 gives Numerico3 12 and Numerico2 -50 + 10 + 2 =
                ' -38.
                If UCase(TextoCodiFiscalCliente) = [Global].TextoIniciativa(36509) Then
                    cantidad = Tabla([Global].TextoIniciativa(11241))
                    precioSinDescuento = Tabla([Global].TextoIniciativa(120019))
                    precio = Tabla([Global].TextoIniciativa(14492))
                    If precio > 0 Then
                        Datos.Numerico3 = cantidad + precioSinDescuento
                        Datos.Numerico2 = precio + cantidad + precioSinDescuento
                    Else
                        Datos.Numerico3 = -1 * cantidad - precioSinDescuento
                        Datos.Numerico2 = precio - cantidad - precioSinDescuento
                    End If
                Else
                    ' Absolute values 10, 2, 50 become Numerico3 -12 and Numerico2 -50 - 10 - 2 =
                    ' -62.
                    cantidad = cantidad * (-1)
                    precioSinDescuento = precioSinDescuento * (-1)
                    Datos.Numerico3 = cantidad + precioSinDescuento
                    Datos.Numerico2 = -1 * precio + cantidad + precioSinDescuento
                End If
            End If
            If tipoFacturacionA Then
                Datos.Texto29 = [Global].TextoIniciativa(94713)
            Else
                Datos.Texto29 = [Global].TextoIniciativa(94738)
            End If

            Datos.Numerico6 = Tabla([Global].TextoIniciativa(15158))
            Datos.Texto35 = numeroRemitoPorFacturaNumeroAbonoModificacion
            Datos.Texto7 = tipoFacturacion
            Datos.Texto8 = buscarNumeroFolioSegunReemplazoFolioCancelación(Tabla([Global].TextoIniciativa(16458)), Tabla([Global].TextoIniciativa(59370)))
            Datos.Texto10 = TextoEmaiCliente
            Datos.Texto18 = TextoCodiCliente
            Datos.Texto19 = numeroFolio
            Datos.Texto34 = nombreImpresora
            Datos.Memo2 = memoObservaciones
            ' Accumulates per key: two rows with key 21 and amounts 10 and 5 leave one entry, 21
            ' with 15.
            If Not dictIva.Keys.Contains(Tabla([Global].TextoIniciativa(15158))) Then
                dictIva.Add(Tabla([Global].TextoIniciativa(15158)), Tabla([Global].TextoIniciativa(11241)))
            Else
                dictIva(Tabla([Global].TextoIniciativa(15158))) += Tabla([Global].TextoIniciativa(11241))
            End If
            listaDatos.Add(Datos)
        End While
        Tabla.Close()
        ' Memo3 can only be built after the loop, since it needs every row's total; each record
        ' gets the same text, one prefix-key-middle-value-suffix segment per key.
        If dictIva.Count > 0 Then
            Dim textoIva = ""
            For Each datoIva As KeyValuePair(Of Double, Double) In dictIva
                textoIva += [Global].TextoIniciativa(96453) & CStr(datoIva.Key) & [Global].TextoIniciativa(47900) & CStr(datoIva.Value) & [Global].TextoIniciativa(50428)
            Next
            For Each Datos As DatosListados In listaDatos
                Datos.Memo3 = textoIva
            Next
        End If
        '---------------------------------------
        ' Obtenemos los datos fiscales----------
        '---------------------------------------
        Dim codigoQRParaFacturar As String = ""
        Dim direccionQR As String = ""
        ' QR and fiscal data are fetched only when tipoFacturacionFACTURAR is set; otherwise
        ' Texto25 and Texto26 stay unset.
        If tipoFacturacionFACTURAR Then
            ' Looked up by cliente, which is -1 when the header gave no client.
            Tabla = BaseDatos.ConsultaBD_DataTableReader([Global].TextoIniciativa(35149) + cliente.ToString)
            If Tabla.Read Then
                codigoQRParaFacturar = IIf(IsDBNull(Tabla([Global].TextoIniciativa(15296))), "", Tabla([Global].TextoIniciativa(15296)))
                direccionQR = IIf(IsDBNull(Tabla([Global].TextoIniciativa(34218))), "", Tabla([Global].TextoIniciativa(34218)))
            End If
            Tabla.Close()
            ' Texto25 is set only for a non-empty value.
            If codigoQRParaFacturar.Length > 0 Then
                For Each Datos As DatosListados In listaDatos
                    Datos.Texto25 = codigoQRParaFacturar
                Next
            End If
            Dim anchoFin As Single = 30
            Dim tempDIR As String = direccionQR
            If tempDIR.Length > 0 Then
                Dim MiQR As QRCodeEncoder
                Dim colorFrente As Integer
                Dim colorFondo As Integer
                ' Opaque white background and opaque black foreground, converted to ARGB integers
                ' and back to Color.
                colorFondo = Color.FromArgb(255, 255, 255, 255).ToArgb
                colorFrente = Color.FromArgb(255, 0, 0, 0).ToArgb
                MiQR = New QRCodeEncoder
                ' Byte mode at scale 3 encodes the address text as UTF-8 below.
                MiQR.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                MiQR.QRCodeScale = Int32.Parse(3)
                MiQR.QRCodeVersion = 0
                MiQR.QRCodeBackgroundColor = Color.FromArgb(colorFondo)
                MiQR.QRCodeForegroundColor = Color.FromArgb(colorFrente)
                ' An exception from encoding or saving skips the Texto26 assignment and printing
                ' continues without the image path.
                Try
                    ' Using disposes the bitmap once it is saved; only the file on disk is
                    ' referenced afterwards.
                    Using img As Image = MiQR.Encode(tempDIR, System.Text.Encoding.UTF8)
                    anchoFin = img.Height
                    ' Written to one fixed path under the startup folder, so each call overwrites
                    ' the previous image.
                    img.Save(Application.StartupPath & [Global].TextoIniciativa(34245), System.Drawing.Imaging.ImageFormat.Png)
                    End Using
                    For Each Datos As DatosListados In listaDatos
                        Datos.Texto26 = Application.StartupPath & [Global].TextoIniciativa(34245)
                    Next
                Catch ex As Exception
                End Try
            End If
        End If
        '---------------------------------------
        For Each Datos As DatosListados In listaDatos
            Datos.Texto27 = traducirTexto(BaseDatos, [Global].TextoIniciativa(34278))
            Datos.Texto28 = traducirTexto(BaseDatos, [Global].TextoIniciativa(34291))
            ' Overwrites the Texto29 value set inside the detail loop.
            Datos.Texto29 = traducirTexto(BaseDatos, [Global].TextoIniciativa(29023))
            Datos.Texto30 = traducirTexto(BaseDatos, [Global].TextoIniciativa(120040))
            Datos.Texto31 = traducirTexto(BaseDatos, [Global].TextoIniciativa(34329))
            Datos.Texto32 = traducirTexto(BaseDatos, [Global].TextoIniciativa(120047))
            Datos.Texto33 = traducirTexto(BaseDatos, [Global].TextoIniciativa(34340))
            Datos.Texto21 = traducirTexto(BaseDatos, [Global].TextoIniciativa(120066))
            Datos.Texto22 = traducirTexto(BaseDatos, [Global].TextoIniciativa(61192))
            Datos.Texto23 = traducirTexto(BaseDatos, [Global].TextoIniciativa(120097))
            Datos.Texto24 = traducirTexto(BaseDatos, [Global].TextoIniciativa(39063))
            Datos.Texto44 = traducirTexto(BaseDatos, [Global].TextoIniciativa(28962))
            Datos.Texto36 = traducirTexto(BaseDatos, [Global].TextoIniciativa(34374))
            Datos.Texto37 = traducirTexto(BaseDatos, [Global].TextoIniciativa(28905))
            Datos.Texto38 = traducirTexto(BaseDatos, [Global].TextoIniciativa(28922))
            Datos.Texto39 = traducirTexto(BaseDatos, [Global].TextoIniciativa(28943))
            Datos.Texto40 = traducirTexto(BaseDatos, [Global].TextoIniciativa(34401))
            Datos.Texto41 = traducirTexto(BaseDatos, [Global].TextoIniciativa(120126))
            Datos.Texto42 = traducirTexto(BaseDatos, [Global].TextoIniciativa(34419))
            Datos.Texto43 = traducirTexto(BaseDatos, [Global].TextoIniciativa(34440))
        Next
        ' Replaces listaResultado with this call's list, empty when the detail query returned no
        ' rows, before the configuration call.
        listaResultado = listaDatos
        ' Six configurations in all, chosen by tipoFacturacionFACTURAR and then tipoFolio.
        If tipoFacturacionFACTURAR Then
            ' Agregar Datos Fiscales
            If tipoFolio.ToUpper = [Global].TextoIniciativa(78522) Then
                aplicarConfiguracionImprimirTEST([Global].TextoIniciativa(120141))
            ElseIf tipoFolio.ToUpper = [Global].TextoIniciativa(96567) Then
                aplicarConfiguracionImprimirTEST([Global].TextoIniciativa(120204))
            Else
                aplicarConfiguracionImprimirTEST([Global].TextoIniciativa(120267))
            End If
        Else
            ' Agregar Datos Fiscales
            If tipoFolio.ToUpper = [Global].TextoIniciativa(78522) Then
                aplicarConfiguracionImprimirTEST([Global].TextoIniciativa(120326))
            ElseIf tipoFolio.ToUpper = [Global].TextoIniciativa(96567) Then
                aplicarConfiguracionImprimirTEST([Global].TextoIniciativa(120369))
            Else
                aplicarConfiguracionImprimirTEST([Global].TextoIniciativa(98338))
            End If
        End If
    End Sub

End Class

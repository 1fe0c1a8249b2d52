' Builds the printable data for a credit note ("abono") in two lists of DatosListados. One list
' has a row per returned sale line, each carrying the document totals and header data. The other
' has a row per tax rate. Three database reads run in a fixed order through ConsultaBD, all keyed
' by NumeroAbonoImprimir: the lines, then one header row whose totals and texts are copied into
' every line row, then the tax breakdown. The payment tariff read for NumeroVentaImprimir decides
' whether stored amounts are printed as they are or negated. If TicketBAI is on, a QR image is
' written to disk for the line rows. The results are left in the class fields listaResultado,
' listaSubInforme and TieneIRPF, not returned.
Imports System.Collections.Generic
Imports System.IO
Imports System.Data.OleDb
Imports System.Math
Imports ThoughtWorks.QRCode.Codec
Imports FacturacionElectronicaPeru.WS_ConsultaCDR
Imports System.Text
Imports System.Xml.Serialization
Imports FacturacionElectronicaPeru.Claves_Acceso
Imports FacturacionElectronicaPeru.WS_SRI

Partial Public Class GenerarListado


    ''' <summary>
    ''' Callers must set NumeroAbonoImprimir and NumeroVentaImprimir first, because both are
    ''' concatenated straight into the queries; the class-level texts such as cadSPoliza and
    ''' CadSTipoVenta are read as non-null strings.
    ''' </summary>
    Public Sub CrearListadoAbono()
        Dim esAbonoService As Boolean = False
        Dim listaDatos As New List(Of DatosListados)
        ' Stays empty and zero unless the header row has a non-zero value in one of the two
        ' percentage columns; porcentajeIRPF also decides TieneIRPF at the end.
        Dim textoIRPF As String = ""
        Dim porcentajeIRPF As Double = 0.0
        ' These accumulators add up the raw stored column values with no sign change; the sign is
        ' applied only when the totals are copied onto the rows.
        Dim acuTotalBaseImponible As Double = 0.0
        Dim acuTotalBaseConIVA As Double = 0.0
        Dim acuTotalIVA As Double = 0.0
        Dim ahora As Date = Date.Now
        ' Default label for every tax row (Texto23); it is swapped for Traducir(23650) when the
        ' header flag equals -1.
        Dim numeroFactImprimirStr As String = Multi_Idioma.Traductor.Traducir(32805)
        Dim fechaImpresion As String = ""
        Dim numeroFactImprimir As Long = -1
        ' Compared with Traducir(33444) in three places: on a match amounts are kept as stored,
        ' otherwise the amount columns are negated.
        Dim tarifadecobro As String = RecuperarTarifaCobroVenta(Multi_Idioma.Traductor.Traducir(9529), NumeroVentaImprimir)

        ' Class field set here. It decides whether the Traducir(8787) amount is added into each
        ' line or subtracted once from the totals, which label goes in Texto31, and which tax
        ' query runs.
        esAbonoRectificativo = RecuperarTipoVentaRectificativa(Multi_Idioma.Traductor.Traducir(9529), NumeroAbonoImprimir)


        'recupero los datos de las lineas de venta que se han devuelto. Normalmente sera todo un ticket parcial o Total
        Dim consulta As String = Multi_Idioma.Traductor.Traducir(32820) & NumeroAbonoImprimir
        ' Each row read becomes one DatosListados; if there are no rows, the later per-row
        ' updates, including the QR path, have nothing to act on.
        Dim dr_Abono As OleDbDataReader = ConsultaBD(consulta)
        While dr_Abono.Read
            Dim reg As New DatosListados
            reg.Numerico1 = NumeroAbonoImprimir
            reg.Texto18 = dr_Abono(Multi_Idioma.Traductor.Traducir(18999))
            reg.Texto19 = dr_Abono(Multi_Idioma.Traductor.Traducir(11498))

            If Not esAbonoService Then
                If dr_Abono(Multi_Idioma.Traductor.Traducir(11498)).ToString.Contains(Multi_Idioma.Traductor.Traducir(21385)) Then
                    esAbonoService = True
                End If
            End If

            ' Example, not rectificativa, with 11628 = 50 and 8787 = 5: on a tariff match
            ' Numerico6 = 55; otherwise Numerico6 = -55, Numerico3 and Numerico4 are negated, and
            ' Numerico2 and Numerico5 keep their stored sign.
            If tarifadecobro = Multi_Idioma.Traductor.Traducir(33444) Then
                reg.Numerico2 = dr_Abono(Multi_Idioma.Traductor.Traducir(2691))
                reg.Numerico3 = dr_Abono(Multi_Idioma.Traductor.Traducir(11425))
                reg.Numerico4 = dr_Abono(Multi_Idioma.Traductor.Traducir(11479))
                reg.Numerico5 = dr_Abono(Multi_Idioma.Traductor.Traducir(11454))
                reg.Numerico6 = dr_Abono(Multi_Idioma.Traductor.Traducir(11628))

                If Not esAbonoRectificativo Then
                    reg.Numerico6 = dr_Abono(Multi_Idioma.Traductor.Traducir(11628)) + dr_Abono(Multi_Idioma.Traductor.Traducir(8787))
                End If

            Else

                reg.Numerico2 = dr_Abono(Multi_Idioma.Traductor.Traducir(2691))
                reg.Numerico3 = -dr_Abono(Multi_Idioma.Traductor.Traducir(11425))
                reg.Numerico4 = -dr_Abono(Multi_Idioma.Traductor.Traducir(11479))
                reg.Numerico5 = dr_Abono(Multi_Idioma.Traductor.Traducir(11454))
                reg.Numerico6 = -dr_Abono(Multi_Idioma.Traductor.Traducir(11628))

                If Not esAbonoRectificativo Then
                    reg.Numerico6 = -(dr_Abono(Multi_Idioma.Traductor.Traducir(11628)) + dr_Abono(Multi_Idioma.Traductor.Traducir(8787)))
                End If

            End If

            ' Only the 11628 and 11479 columns are summed; 8787 is never added per line. Lines of
            ' 50/10.5 and 30/6.3 give base 80, base with tax 96.8 and tax 16.8.
            acuTotalBaseImponible = acuTotalBaseImponible + dr_Abono(Multi_Idioma.Traductor.Traducir(11628))
            acuTotalBaseConIVA = acuTotalBaseConIVA + (dr_Abono(Multi_Idioma.Traductor.Traducir(11628)) + dr_Abono(Multi_Idioma.Traductor.Traducir(11479)))
            acuTotalIVA = acuTotalIVA + dr_Abono(Multi_Idioma.Traductor.Traducir(11479))
            listaDatos.Add(reg)

        End While
        dr_Abono.Close()

        ' Default logo path, replaced only when the file named by RutaLogo exists under the
        ' Traducir(23412) folder.
        Dim rutaFicheroLogo As String = Application.StartupPath + Multi_Idioma.Traductor.Traducir(29741)

        If (IsDBNull(RutaLogo) Or RutaLogo.Length > 0) Then
            If File.Exists(Application.StartupPath + Multi_Idioma.Traductor.Traducir(23412) + RutaLogo) Then
                rutaFicheroLogo = Application.StartupPath + Multi_Idioma.Traductor.Traducir(23412) + RutaLogo
            End If
        End If


        'El importe será negativo porque es un Abono 
        'Recupero los datos de IRPF
        consulta = Multi_Idioma.Traductor.Traducir(33449) & NumeroAbonoImprimir
        ' Only the first header row is used. If none comes back, the line rows get no totals, date
        ' or footer texts, numeroFactImprimir stays -1 and fechaImpresion stays empty.
        dr_Abono = ConsultaBD(consulta)
        If dr_Abono.Read Then

            'Porcentaje de IRPF si se ha aplicado
            If Not IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(23004))) Then
                If dr_Abono(Multi_Idioma.Traductor.Traducir(23004)) <> 0 Then
                    textoIRPF = Multi_Idioma.Traductor.Traducir(23013)
                    porcentajeIRPF = dr_Abono(Multi_Idioma.Traductor.Traducir(23004))
                End If
            End If

            'Re-Equiv si existe
            If Not IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(13796))) Then
                If dr_Abono(Multi_Idioma.Traductor.Traducir(13796)) <> 0 Then
                    textoIRPF = Multi_Idioma.Traductor.Traducir(23022)
                    porcentajeIRPF = dr_Abono(Multi_Idioma.Traductor.Traducir(13796))
                End If
            End If

            ' For a rectificativa the 8787 amount is taken off the totals once instead of being
            ' added per line: base 80 with 8787 = 5 becomes 75, and 96.8 becomes 91.8.
            If esAbonoRectificativo Then
                'El importe será negativo porque es un Abono 
                acuTotalBaseConIVA = acuTotalBaseConIVA - dr_Abono(Multi_Idioma.Traductor.Traducir(8787))
                acuTotalBaseImponible = acuTotalBaseImponible - dr_Abono(Multi_Idioma.Traductor.Traducir(8787))
            End If

            numeroFactImprimir = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(12630))), -1, dr_Abono(Multi_Idioma.Traductor.Traducir(12630)))

            ' Every line row gets the same header values, so the report can read its header and
            ' footer from any row.
            For Each rg In listaDatos
                'Actualizamos el texto del Numero de Abono
                rg.Texto31 = IIf(esAbonoRectificativo, Multi_Idioma.Traductor.Traducir(483), Multi_Idioma.Traductor.Traducir(10820))
                'Rellenamos el numero de decimales
                rg.Numerico30 = NumeroDecimalesPrecio
                If tarifadecobro = Multi_Idioma.Traductor.Traducir(33444) Then
                    rg.Numerico7 = acuTotalBaseConIVA
                    rg.Numerico8 = acuTotalIVA
                    rg.Numerico9 = acuTotalBaseImponible
                    rg.Numerico10 = dr_Abono(Multi_Idioma.Traductor.Traducir(8787))
                    rg.Numerico11 = dr_Abono(Multi_Idioma.Traductor.Traducir(8776))
                    rg.Texto21 = textoIRPF
                    rg.Numerico20 = porcentajeIRPF
                Else
                    ' Negation mirrors the sign choice made for the lines so totals and lines
                    ' agree; the percentage is negated along with the amounts.
                    rg.Numerico7 = -(acuTotalBaseConIVA)
                    rg.Numerico8 = -(acuTotalIVA)
                    rg.Numerico9 = -acuTotalBaseImponible
                    rg.Numerico10 = -dr_Abono(Multi_Idioma.Traductor.Traducir(8787))
                    rg.Numerico11 = -(dr_Abono(Multi_Idioma.Traductor.Traducir(8776)))
                    rg.Texto21 = textoIRPF
                    rg.Numerico20 = -porcentajeIRPF
                End If

                rg.Fecha1 = dr_Abono(Multi_Idioma.Traductor.Traducir(8717))
                rg.Texto20 = RazonSocialEmpresaListados

                rg.Texto8 = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(34953))), "", dr_Abono(Multi_Idioma.Traductor.Traducir(34953)))
                'Para el pie de página del listado
                rg.Texto9 = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(15352))), "", dr_Abono(Multi_Idioma.Traductor.Traducir(15352)))
                rg.Texto10 = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(23077))), "", dr_Abono(Multi_Idioma.Traductor.Traducir(23077)))
                rg.Texto11 = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(10670))), "", dr_Abono(Multi_Idioma.Traductor.Traducir(10670)))
                rg.Texto12 = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(23106))), "", dr_Abono(Multi_Idioma.Traductor.Traducir(23106)))
                rg.Texto13 = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(23125))), "", dr_Abono(Multi_Idioma.Traductor.Traducir(23125)))
                rg.Texto14 = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(23140))), "", dr_Abono(Multi_Idioma.Traductor.Traducir(23140)))
                rg.Texto15 = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(23169))), "", dr_Abono(Multi_Idioma.Traductor.Traducir(23169)))
                'Para saber si el Abono es un Retorno
                rg.Texto16 = IIf(esDevolucionProductos, Multi_Idioma.Traductor.Traducir(34974), Multi_Idioma.Traductor.Traducir(34995))
                'Recuperamos los datos que contiene la figura Representante CESCE
                rg.Texto1 = IIf(cadSRepresentanteCesce.Length = 0, Multi_Idioma.Traductor.Traducir(23460), cadSRepresentanteCesce)
                rg.Texto2 = IIf(cadSContratoCesce.Length = 0, Multi_Idioma.Traductor.Traducir(23501), cadSContratoCesce)
                rg.Texto7 = IIf(cadSPoliza.Length = 0, Multi_Idioma.Traductor.Traducir(27595), cadSPoliza)
                'Recuperamos el dato de la Naturaleza del Sujeto seleccionado
                rg.Texto3 = IIf(cadSNaturalezaSujeto.Length = 0, Multi_Idioma.Traductor.Traducir(30778), cadSNaturalezaSujeto)
                'Recuperamos el dato del Efecto Comercial
                rg.Texto6 = IIf(CadSEfectoComercial.Length = 0, Multi_Idioma.Traductor.Traducir(23548), CadSEfectoComercial)
                'Recuperamos el dato del Tipo de Venta
                rg.Texto4 = IIf(CadSTipoVenta.Length = 0, Multi_Idioma.Traductor.Traducir(32138), CadSTipoVenta)
                'Recuperamos el dato de No Procede Rectificar  
                rg.Texto5 = IIf(CadSNoProcedeRectificar.Length = 0, Multi_Idioma.Traductor.Traducir(23590), CadSNoProcedeRectificar)
                'Recuperamos el código CNAE
                rg.Texto34 = CodigoCNAE
                rg.Texto35 = rutaFicheroLogo
                'Si no está implantado el rectificativa por diferencias no se informa PeriodoFacturacion
                rg.Texto17 = IIf(ImplantadoFacturaRectificativaPorDiferencia, Year(dr_Abono(Multi_Idioma.Traductor.Traducir(8717))), "")

                rg.Numerico29 = NumeroDecimalesCantidadesListados
                rg.Numerico28 = NumeroDecimalesImportes

                ' Assigned inside the loop, so it is only filled when the header row and at least
                ' one line row exist; the tax rows copy it later as Texto24.
                fechaImpresion = Date.Now.ToShortDateString

                'Localizamos si alguna de las lineas de factura de Abono es positiva
                If Not IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(23625))) Then
                    ' A single -1 flag on the header row switches the label for every tax row, not
                    ' only for some lines.
                    If dr_Abono(Multi_Idioma.Traductor.Traducir(23625)) = -1 Then
                        'Localizado un producto positivo
                        numeroFactImprimirStr = Multi_Idioma.Traductor.Traducir(23650)

                    End If
                End If

            Next


        End If
        dr_Abono.Close()

        Dim listaImpuestos As New List(Of DatosListados)
        ' The query prefix depends on the rectificativa flag, and both share the suffix appended
        ' next.
        If Not esAbonoRectificativo Then
            consulta = Multi_Idioma.Traductor.Traducir(35006) & NumeroAbonoImprimir
        Else
            consulta = Multi_Idioma.Traductor.Traducir(35338) & NumeroAbonoImprimir
        End If

        consulta = consulta + Multi_Idioma.Traductor.Traducir(24441)
        dr_Abono = ConsultaBD(consulta)
        Dim regPesta As DatosListados
        While dr_Abono.Read

            regPesta = New DatosListados

            'El importe será negativo porque es un Abono 
            If tarifadecobro = Multi_Idioma.Traductor.Traducir(33444) Then
                ' Base and tax are recovered from the gross amount: 121 at 21% gives 121 / 1.21 =
                ' 100 and 100 × 0.21 = 21. Each is rounded on its own to NumeroDecimalesPrecio
                ' with midpoints away from zero, so base plus tax may differ from the gross by one
                ' unit in the last decimal.
                regPesta.Numerico4 = dr_Abono(Multi_Idioma.Traductor.Traducir(24520))
                regPesta.Numerico2 = dr_Abono(Multi_Idioma.Traductor.Traducir(12294))
                Dim base As Double = dr_Abono(Multi_Idioma.Traductor.Traducir(24520)) / (1 + regPesta.Numerico2 / 100)
                Dim iva As Double = base * (regPesta.Numerico2 / 100)
                regPesta.Numerico3 = Round(iva, NumeroDecimalesPrecio, MidpointRounding.AwayFromZero)
                regPesta.Numerico1 = Round(base, NumeroDecimalesPrecio, MidpointRounding.AwayFromZero)
            Else
                ' Same calculation with the gross, base and tax negated; the rate in Numerico2
                ' keeps its stored sign.
                regPesta.Numerico4 = -dr_Abono(Multi_Idioma.Traductor.Traducir(24520))
                regPesta.Numerico2 = dr_Abono(Multi_Idioma.Traductor.Traducir(12294))
                Dim base2 As Double = dr_Abono(Multi_Idioma.Traductor.Traducir(24520)) / (1 + regPesta.Numerico2 / 100)
                Dim iva2 As Double = base2 * (regPesta.Numerico2 / 100)
                regPesta.Numerico3 = -Round(iva2, NumeroDecimalesPrecio, MidpointRounding.AwayFromZero)
                regPesta.Numerico1 = -Round(base2, NumeroDecimalesPrecio, MidpointRounding.AwayFromZero)
            End If

            regPesta.Numerico30 = NumeroDecimalesPrecio
            listaImpuestos.Add(regPesta)

        End While
        dr_Abono.Close()

        'Recupero al Empresa y Teléfono de la CCAA del Cliente y la descripcion del Registro
        RecuperarDatosEmpresaPieCCAACliente()

        ' The label and print date are only known after the header pass, so the tax rows are
        ' updated here rather than while they are read.
        For Each regPesta In listaImpuestos
            regPesta.Texto23 = numeroFactImprimirStr

            'Pie de página
            regPesta.Texto24 = fechaImpresion

        Next

        If TicketbaiActivado Then
            Dim textoQR As String = ""
            Dim textoBajoQR As String = ""
            If TicketbaiActivado Then
                'Recuperamos la informacion necesaria para imprimir el QR
                dr_Abono = ConsultaBD(Multi_Idioma.Traductor.Traducir(35670) & NumeroVentaImprimir & Multi_Idioma.Traductor.Traducir(35759))
                If dr_Abono.Read Then
                    textoQR = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(12437))), "", dr_Abono(Multi_Idioma.Traductor.Traducir(12437)))
                    textoBajoQR = IIf(IsDBNull(dr_Abono(Multi_Idioma.Traductor.Traducir(31194))), "", dr_Abono(Multi_Idioma.Traductor.Traducir(31194)))
                End If
                dr_Abono.Close()

                ' textoQR only goes into Texto32 as text; the image below is encoded from
                ' textoBajoQR.
                If textoQR.Length > 0 Then
                    For Each rg In listaDatos
                        rg.Texto32 = textoQR
                    Next
                End If

                'Pasar los datos a código QR
                'Pasar el código string a Imagen
                Dim tamanoPixeles As Single = 30
                Dim datos As String = textoBajoQR
                ' With an empty text no image is made and Texto33 stays unset on every row.
                If datos.Length > 0 Then

                    'Creamos una imagen Bitmap
                    Dim colorInicial As Integer = Drawing.Color.FromArgb(255, 255, 255, 255).ToArgb()
                    Dim colorFinal As Integer = Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb()
                    Dim codificador As QRCodeEncoder = New QRCodeEncoder()
                    ' Byte mode with the UTF-8 encoding passed to Encode lets any text be stored
                    ' as its UTF-8 bytes; scale 3 sets the size of each module.
                    codificador.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                    codificador.QRCodeScale = Integer.Parse(3)
                    codificador.QRCodeVersion = 0
                    codificador.QRCodeBackgroundColor = Drawing.Color.FromArgb(colorInicial)
                    codificador.QRCodeForegroundColor = Drawing.Color.FromArgb(colorFinal)
                    ' If encoding or saving fails, the error is shown, Texto33 is not set and the
                    ' report is printed without the QR image.
                    Try
                        ' Using disposes the bitmap once it is saved. The file goes to one fixed
                        ' path under the startup folder, so each run overwrites the previous image
                        ' and every row points at that same file.
                        Using img As Bitmap = codificador.Encode(datos, Encoding.UTF8)
                            tamanoPixeles = img.Height
                            'Grabamos el QR
                            img.Save(Application.StartupPath + Multi_Idioma.Traductor.Traducir(31221), Drawing.Imaging.ImageFormat.Png)
                        End Using

                        'Almacenamos el fichero de la imagen del QR para imprimirlo
                        For Each rg In listaDatos
                            'Actualizamos la ruta con la imagen del QR
                            rg.Texto33 = Application.StartupPath + Multi_Idioma.Traductor.Traducir(31221)
                        Next

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End If

        ' Results are handed back through class fields rather than a return value.
        listaResultado = listaDatos
        'Devolvemos como resultado el documento
        listaSubInforme = listaImpuestos


        ' TieneIRPF is only ever set to True here; this method never resets it to False.
        If porcentajeIRPF <> 0 Then
            TieneIRPF = True
        End If

    End Sub
End Class

' Builds the data rows for one invoice printout and opens a report preview. CrearFactura reads the
' logo from constantes, the invoice header from Facturas and the customer from Clientes, then
' makes one DatosListados row per IvaFacturas record, copying the company texts held in the class
' fields into each row. After that loop it stamps shared values on every row: surcharge text, a
' per-rate VAT summary, an optional catalog and QR image path, and translated labels. The finished
' list goes into listaResultado, and ImprimirQR picks which report vistaPrevia opens. The fields
' and conex are only read here, so they must hold values before CrearFactura runs.
Imports FenlaZa.ConexionNet
Imports Microsoft.Reporting.WinForms
Imports System.Text
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Imaging

Partial Public Class ImprimirFactura_T
    ''' <summary>
    ''' Used for every query and every label translation in CrearFactura.
    ''' </summary>
    Private conex As ConexionNet

    ''' <summary>
    ''' Company, establishment and footer texts, copied unchanged into each row.
    ''' </summary>
    Private textoPiePerfil As String
    Private dirEstEmiTras As String
    Private locEstEmiTras As String
    Private distEstEmiTras As String
    Private textoEmpresa As String
    Private direEmpresa As String
    Private textoCIF As String
    Private textoNIF As String
    ''' <summary>
    ''' When False, Numerico2 includes the VAT quota and Texto29 gets the recovery wording instead
    ''' of "IVA INCLUIDO".
    ''' </summary>
    Private ImprimirCliente As Boolean
    Private textoPieExtra As String
    ''' <summary>
    ''' Turns on the catalog and QR lookup and selects the QR report layout.
    ''' </summary>
    Private ImprimirQR As Boolean


    ''' <summary>
    ''' numero is both the Facturas key and the IvaFacturas.Factura value, and it is concatenated
    ''' straight into each SQL text.
    ''' </summary>
    Public Sub CrearFactura(numero As Long)
        Dim listaVistaPrevia As New List(Of DatosListados)

        Dim tipocomprobante As String = Principal.ObtenerComprobanteFiscal(conex)

        Dim SQL As String = ""
        Dim reader As DataTableReader
        Dim fecha As Date
        Dim ImpFac As Double
        Dim razon_social As String = ""

        ' Kept when constantes has no rows or only null logos; with several rows, the last
        ' non-null logo wins.
        Dim logo As String = "Logo_empresa.png"
        SQL = "select * from constantes"
        reader = conex.ConsultaBD_DataTableReader(SQL)
        While reader.Read
            If Not IsDBNull(reader("logo")) Then logo = CStr(reader("logo"))
        End While

        Dim nombre_Cliente As String = ""
        Dim NIF_Cliente As String = ""
        Dim dirCliente As String = ""
        Dim locCliente As String = ""
        Dim provCliente As String = ""
        Dim CPCliente As String = ""
        Dim Pais_Cliente As String = ""
        Dim campoCliente1 As String = ""
        Dim campoCliente2 As String = ""
        Dim dirEstablecimiento As String = ""
        Dim locEstablecimiento As String = ""
        Dim provEstablecimiento As String = ""

        SQL = "select * from Facturas Where numero=" & numero
        reader = conex.ConsultaBD_DataTableReader(SQL)
        ' With no invoice row, fecha keeps its default Date, ImpFac stays 0 and the client texts
        ' stay empty, yet the IvaFacturas rows are still built.
        If reader.Read Then
            fecha = CDate(reader("Fecha"))
            If IsDBNull(reader("Impfac")) Then ImpFac = 0 Else ImpFac = CDbl(reader("Impfac"))

            If Not IsDBNull(reader("Memo2")) Then
                razon_social = CStr(reader("Memo2"))
                ' Separators are normalised for printing, so "A|Bº" becomes "A-B. ".
                razon_social = Replace(razon_social, "|", "-")
                razon_social = Replace(razon_social, "º", ". ")
            End If


            ' The header reader is replaced by the client reader inside this block, so every
            ' Facturas column must be read before it. A client number of 0 or less leaves all
            ' client fields empty.
            If reader("FacturaCliente") > 0 Then
                SQL = "select * From Clientes Where numero=" & reader("FacturaCliente")
                reader = conex.ConsultaBD_DataTableReader(SQL)
                If reader.Read Then
                    nombre_Cliente = reader("Nombre_Comercial") & " (" & reader("Nombre") & ")"
                    NIF_Cliente = IIf(IsDBNull(reader("NIF")), "", reader("NIF"))
                    dirCliente = IIf(IsDBNull(reader("Dir")), "", reader("Dir"))
                    locCliente = IIf(IsDBNull(reader("Loc")), "", reader("Loc"))
                    provCliente = IIf(IsDBNull(reader("Prov")), "", reader("Prov"))
                    CPCliente = IIf(IsDBNull(reader("CodPos")), "", reader("CodPos"))
                    Pais_Cliente = IIf(IsDBNull(reader("Pais")), "", reader("Pais"))
                    campoCliente1 = IIf(IsDBNull(reader("CampoCliente1")), "", reader("CampoCliente1"))
                    campoCliente2 = IIf(IsDBNull(reader("CampoCliente2")), "", reader("CampoCliente2"))

                    dirEstablecimiento = IIf(IsDBNull(reader("DirEstablecimiento")), "", reader("DirEstablecimiento"))
                    locEstablecimiento = IIf(IsDBNull(reader("LocEstablecimiento")), "", reader("LocEstablecimiento"))
                    provEstablecimiento = IIf(IsDBNull(reader("ProvEstablecimiento")), "", reader("ProvEstablecimiento"))
                    ' CampoCliente2 stands in for the country when Pais is empty.
                    If Pais_Cliente.Length = 0 Then Pais_Cliente = campoCliente2

                    ' The establishment address is appended to the NIF text shown in Texto14, e.g.
                    ' NIF "B123", Dir "Calle 1", Loc "Town" gives "B123, Calle 1, Town".
                    If dirEstablecimiento.Length > 0 Then NIF_Cliente = NIF_Cliente & ", " & dirEstablecimiento
                    If locEstablecimiento.Length > 0 Then NIF_Cliente = NIF_Cliente & ", " & locEstablecimiento
                    If provEstablecimiento.Length > 0 Then NIF_Cliente = NIF_Cliente & ", " & provEstablecimiento
                End If
            End If

        End If


        ' Maps each VAT rate to the sum of its quotas across all IvaFacturas rows of this invoice.
        Dim dicbases As New Dictionary(Of Double, Double)

        SQL = "Select *  From IvaFacturas Where Factura = " & numero
        reader = conex.ConsultaBD_DataTableReader(SQL)
        ' Each IvaFacturas record becomes one report row; with no records the list stays empty and
        ' no summary or labels are added.
        While reader.Read

            Dim des As New DatosListados
            des.Texto1 = textoEmpresa
            ' The CIF comes first, followed by two spaces, only when it is not empty.
            des.Texto2 = IIf(textoCIF <> "", textoCIF & "  " & direEmpresa, direEmpresa)
            des.Texto20 = IIf(textoCIF <> "", textoCIF & "  ", "")
            des.Texto3 = locEstEmiTras
            des.Texto4 = dirEstEmiTras
            des.Texto5 = distEstEmiTras
            des.Texto6 = nombre_Cliente
            des.Texto11 = "NIF: " & textoNIF
            des.Texto12 = dirCliente
            des.Texto13 = " "
            des.Texto14 = NIF_Cliente
            des.Texto15 = CPCliente
            des.Texto16 = locCliente
            des.Texto17 = provCliente
            des.Fecha1 = fecha
            des.Numerico1 = numero
            des.Texto9 = CStr(reader("NumeroFactura"))
            des.Numerico4 = CDbl(reader("Base1"))
            des.Numerico5 = CDbl(reader("Impfac"))

            des.Numerico20 = CDbl(reader("Cuota1"))
            des.Numerico21 = ImpFac

            des.Numerico2 = CDbl(reader("impncf"))
            ' Quota is added to the net amount here, e.g. impncf 100 and cuota1 21 give 121.
            If Not ImprimirCliente Then des.Numerico2 = reader("impncf") + reader("cuota1")
            des.Numerico3 = CDbl(reader("cuota1"))

            If ImprimirCliente Then
                des.Texto29 = "IVA INCLUIDO"
            Else
                des.Texto29 = "Liquidación de la recuperación."
            End If

            des.Numerico6 = CDbl(reader("Ivafac1"))
            des.Texto35 = textoPieExtra

            des.Texto7 = tipocomprobante
            des.Texto8 = traducirTiempo(CLng(reader("Llegada")), CStr(reader("Codigo_Usuario")))
            des.Texto10 = Pais_Cliente
            des.Texto18 = campoCliente1
            des.Texto19 = razon_social
            des.Texto34 = logo

            des.Memo2 = textoPiePerfil

            'Datos IVA
            If Not dicbases.Keys.Contains(CDbl(reader("Ivafac1"))) Then
                ' The first row at a rate starts its total, and later rows at the same rate add to
                ' it, e.g. quotas 10 and 5 at 21 give 15.
                dicbases.Add(CDbl(reader("Ivafac1")), CDbl(reader("Cuota1")))
            Else
                dicbases(CDbl(reader("Ivafac1"))) = dicbases(CDbl(reader("Ivafac1"))) + reader("Cuota1")
            End If

            listaVistaPrevia.Add(des)
        End While

        'REcargo de Equivalencia
        Dim RECargo As String = ""
        ' An empty result means no equivalence surcharge; otherwise every row gets the same Memo5
        ' text.
        RECargo = restraerREcargoEquivalencia(numero, "")
        If RECargo.Length > 0 Then
            For Each itemListado In listaVistaPrevia
                itemListado.Memo5 = "R.E.  " & RECargo
            Next
        End If

        If dicbases.Count > 0 Then
            Dim textomemo3 As String = ""
            For Each elem As KeyValuePair(Of Double, Double) In dicbases
                ' One line per rate, such as "I.V.A. 21%:  15€", with the numbers in default
                ' string form; every row then gets the same block.
                textomemo3 = textomemo3 + "I.V.A. " & elem.Key & "%:  " & elem.Value & "€" & vbNewLine
            Next
            For Each itemListado In listaVistaPrevia
                itemListado.Memo3 = textomemo3
            Next
        End If
        Dim catalogo As String = ""
        Dim textoQR As String = ""
        If ImprimirQR Then
            Dim readerArticulo As DataTableReader
            ' Facturas is read again only to fetch CATALOGO and textoCualificado; null values
            ' become empty strings.
            readerArticulo = conex.ConsultaBD_DataTableReader("select * from FACTURAS where numero=" & numero)

            If readerArticulo.Read Then
                catalogo = CStr(IIf(IsDBNull(readerArticulo("CATALOGO")), "", readerArticulo("CATALOGO")))
                textoQR = CStr(IIf(IsDBNull(readerArticulo("textoCualificado")), "", readerArticulo("textoCualificado")))
            End If
            readerArticulo.Close()
            If catalogo.Length > 0 Then
                For Each itemListado In listaVistaPrevia
                    itemListado.Texto25 = catalogo
                Next
            End If

            Dim tamañoImagenPagare As Single = 30.0
            Dim ImagenPagare As String
            ImagenPagare = textoQR
            ' A QR image is made only when the invoice has qualified text to encode.
            If (ImagenPagare.Length > 0) Then
                Dim backColor As Integer = Color.FromArgb(255, 255, 255, 255).ToArgb
                Dim foreColor As Integer = Color.FromArgb(255, 0, 0, 0).ToArgb
                Dim qrEncoder As New QRCodeEncoder
                ' Byte mode with UTF-8 encodes any characters, and each module is drawn 3 pixels
                ' wide.
                qrEncoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                qrEncoder.QRCodeScale = Integer.Parse(3)
                ' Version 0 leaves the symbol size to the encoder according to the text length.
                qrEncoder.QRCodeVersion = 0
                qrEncoder.QRCodeBackgroundColor = Color.FromArgb(backColor)
                qrEncoder.QRCodeForegroundColor = Color.FromArgb(foreColor)

                ' Any encoding or save error is swallowed, so the rows keep no Texto26 and the
                ' report prints without the image.
                Try
                    Using imagenQR As System.Drawing.Image = qrEncoder.Encode(ImagenPagare, Encoding.UTF8)
                        tamañoImagenPagare = imagenQR.Height
                        ' The PNG goes to the program folder under a fixed name, replacing the
                        ' previous invoice's file, and Using disposes the image once it is saved.
                        imagenQR.Save(Windows.Forms.Application.StartupPath & "\PosQR.png", ImageFormat.Png)
                    End Using
                    For Each itemListado In listaVistaPrevia
                        itemListado.Texto26 = Windows.Forms.Application.StartupPath & "\PosQR.png"
                    Next

                Catch ex As Exception
                End Try
            End If

        End If

        ' The labels are translated again for each row through conex, and every row receives the
        ' same values.
        For Each itemListado In listaVistaPrevia
            itemListado.Texto27 = Principal.traducirTexto(conex, "ABONADO")
            itemListado.Texto28 = Principal.traducirTexto(conex, "SUMINISTRO")
            itemListado.Texto29 = Principal.traducirTexto(conex, "IVA")
            itemListado.Texto30 = Principal.traducirTexto(conex, "AHORRO")
            itemListado.Texto31 = Principal.traducirTexto(conex, "CICLO")
            itemListado.Texto32 = Principal.traducirTexto(conex, "AGUA")
            itemListado.Texto33 = Principal.traducirTexto(conex, "ALCANTARILLADO")
            itemListado.Texto21 = Principal.traducirTexto(conex, "IMPORTE")
            itemListado.Texto22 = Principal.traducirTexto(conex, "BASE")
            itemListado.Texto23 = Principal.traducirTexto(conex, "IMP.")
            itemListado.Texto24 = Principal.traducirTexto(conex, "TOTAL")
            itemListado.Texto44 = Principal.traducirTexto(conex, "DESCUENTO")
            itemListado.Texto36 = Principal.traducirTexto(conex, "PORCIVA")

            itemListado.Texto37 = Principal.traducirTexto(conex, "CONCEPTO")
            itemListado.Texto38 = Principal.traducirTexto(conex, "PRECIO")
            itemListado.Texto39 = Principal.traducirTexto(conex, "UNIDADES")
            itemListado.Texto40 = Principal.traducirTexto(conex, "IVA%")

            itemListado.Texto41 = Principal.traducirTexto(conex, "SERVICIOS")
            itemListado.Texto42 = Principal.traducirTexto(conex, "GASTOS")
            itemListado.Texto43 = Principal.traducirTexto(conex, "TASAS")
        Next

        ' The rows are handed over through listaResultado, which is assigned before vistaPrevia is
        ' called with the chosen report name.
        listaResultado = listaVistaPrevia
        If ImprimirQR Then
            vistaPrevia("ImprimirFactura_CR")
        Else
            vistaPrevia("ImprimirFactura_Emp_CR")
        End If
    End Sub
End Class

' Builds the rows that one numbered document prints from, then hands them to A4 with a layout
' chosen by flags. CrearAbonoModificacion reads the document header, an optional linked record and
' the detail lines from the database through buscarClase. Each detail line becomes a DatosListados
' that also carries the same header text, captions and per-tax-rate summary as every other row.
' When bfacturae is set, the method also looks up a tax id by the ticket series and writes it out
' as a QR image file. The finished list goes into listaResultado before A4 runs, so A4 must be
' called only after that assignment.
Imports ComunicacionProsegur
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.Management
Imports System.Web
Imports System.Runtime.InteropServices.Marshal
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Npgsql
Imports System.Text
Imports BotonAyuda
Imports Newtonsoft.Json

Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography.Pkcs
Imports FirmaXadesNet
Imports FirmaXadesNet.Crypto
Imports FirmaXadesNet.Signature
Imports FirmaXadesNet.Upgraders
Imports FirmaXadesNet.Signature.Parameters
Imports FirmaXadesNet.Utils
Imports FirmaXadesNet.Signature.Requests
Imports Org.BouncyCastle.Cms
Imports Org.BouncyCastle.X509
Imports FenlaZa.Configuracion
Imports System.Runtime.InteropServices

Partial Public Class ImprimirFacturaVF_T


    ''' <summary>
    ''' Reads class state (buscarClase, serieFactura, numeroFactura, datNombre, IsProFacturaE,
    ''' bfacturae and others) as well as the database. tipoFolio is compared in upper case, so its
    ''' letter case does not affect which layout is picked. Nothing is returned; the result is the
    ''' listaResultado field plus the call to A4.
    ''' </summary>
    Public Sub CrearAbonoModificacion(ByVal numero As Long, Optional ByVal tipoFolio As String = "A4")
        Dim lista As New List(Of DatosListados)
        Dim comprobantefiscal As String = Principal.ObtenerComprobanteFiscal(buscarClase)
        Dim sql As String = ""
        Dim reader As DataTableReader
        Dim fechaemision As Date
        Dim descuentoTotal As Double
        Dim ss As String = ""
        ' Default used when the query below returns no rows or only null values in that column.
        Dim empleado As String = ObtenerValorCaracteres(13193)

        sql = ObtenerValorCaracteres(93865)
        reader = buscarClase.ConsultaBD_DataTableReader(sql)
        ' Every row is read, and each non-null value overwrites the previous one, so the last
        ' non-null value wins.
        While reader.Read
            If Not IsDBNull(reader(ObtenerValorCaracteres(93948))) Then
                empleado = reader(ObtenerValorCaracteres(93948))
            End If
        End While


        Dim comportamiento, ultimos, tferreteria, comen, ffin, fop, ee, nn, adicional3, adicional1, adicional2, eeAlternativo As String
        comportamiento = ""
        ultimos = ""
        tferreteria = ""
        comen = ""
        ffin = ""
        fop = ""
        ee = ""
        nn = ""
        adicional3 = ""
        adicional1 = ""
        adicional2 = ""
        eeAlternativo = ""
        Dim tipoFacturacionCentralizada As String
        ' Starts at the same string that the header lookup below uses as its fallback for a null
        ' column. That value is what the later branches test for.
        tipoFacturacionCentralizada = ObtenerValorCaracteres(36509)
        ' Stays at -1 when the header has no row or the series column is null. The -1 then ends up
        ' in Texto13 and in the tax id lookup.
        Dim serieTicket As Long = -1

        sql = ObtenerValorCaracteres(119011) & numero
        reader = buscarClase.ConsultaBD_DataTableReader(sql)
        ' If the header query returns no row, fechaemision keeps the Date default and
        ' descuentoTotal stays 0. All the extra header strings also stay empty.
        If reader.Read Then
            tipoFacturacionCentralizada = IIf(IsDBNull(reader(ObtenerValorCaracteres(35831))), ObtenerValorCaracteres(36509), reader(ObtenerValorCaracteres(35831)))
            fechaemision = reader(ObtenerValorCaracteres(71460))
            If IsDBNull(reader(ObtenerValorCaracteres(14343))) Then
                descuentoTotal = 0
            Else
                descuentoTotal = reader(ObtenerValorCaracteres(14343))
            End If
            If Not IsDBNull(reader(ObtenerValorCaracteres(15489))) Then
                serieTicket = reader(ObtenerValorCaracteres(15489))
            End If
            ' The linked record is fetched only when this column is greater than zero. The reader
            ' variable is reused for it, and the header reader is not read again after this point.
            If reader(ObtenerValorCaracteres(50392)) > 0 Then
                sql = ObtenerValorCaracteres(119223) & reader(ObtenerValorCaracteres(11182))
                reader = buscarClase.ConsultaBD_DataTableReader(sql)
                If reader.Read Then
                    ' Joins two columns with a separator. Unlike the fields below, neither column
                    ' is checked for null here.
                    comportamiento = reader(ObtenerValorCaracteres(13257)) & ObtenerValorCaracteres(13193) & reader(ObtenerValorCaracteres(16396))
                    ultimos = IIf(IsDBNull(reader(ObtenerValorCaracteres(16439))), "", reader(ObtenerValorCaracteres(16439)))
                    tferreteria = IIf(IsDBNull(reader(ObtenerValorCaracteres(16389))), "", reader(ObtenerValorCaracteres(16389)))
                    comen = IIf(IsDBNull(reader(ObtenerValorCaracteres(18383))), "", reader(ObtenerValorCaracteres(18383)))
                    ffin = IIf(IsDBNull(reader(ObtenerValorCaracteres(18402))), "", reader(ObtenerValorCaracteres(18402)))
                    fop = IIf(IsDBNull(reader(ObtenerValorCaracteres(16434))), "", reader(ObtenerValorCaracteres(16434)))
                    ee = IIf(IsDBNull(reader(ObtenerValorCaracteres(16415))), "", reader(ObtenerValorCaracteres(16415)))
                    nn = IIf(IsDBNull(reader(ObtenerValorCaracteres(97733))), "", reader(ObtenerValorCaracteres(97733)))
                    eeAlternativo = IIf(IsDBNull(reader(ObtenerValorCaracteres(97714))), "", reader(ObtenerValorCaracteres(97714)))
                    adicional1 = IIf(IsDBNull(reader(ObtenerValorCaracteres(119965))), "", reader(ObtenerValorCaracteres(119965)))
                    adicional2 = IIf(IsDBNull(reader(ObtenerValorCaracteres(96309))), "", reader(ObtenerValorCaracteres(96309)))
                    adicional3 = IIf(IsDBNull(reader(ObtenerValorCaracteres(96322))), "", reader(ObtenerValorCaracteres(96322)))
                    ' Uses the alternative column when the primary value is empty or null.
                    If ee.Length = 0 Then ee = eeAlternativo
                    ' Each non-empty extra field is appended to ultimos, with a separator in front
                    ' of it. For example, "A" with adicional1 "B" and adicional3 "C" gives "A",
                    ' sep, "B", sep, "C".
                    If adicional1.Length > 0 Then ultimos = ultimos & ObtenerValorCaracteres(26734) & adicional1
                    If adicional2.Length > 0 Then ultimos = ultimos & ObtenerValorCaracteres(26734) & adicional2
                    If adicional3.Length > 0 Then ultimos = ultimos & ObtenerValorCaracteres(26734) & adicional3
                End If
            End If
        End If

        ' Maps each tax rate value to the sum of the signed quantities of the lines with that
        ' rate. It is used only to build the Memo3 summary.
        Dim listValoresIva As New Dictionary(Of Double, Double)

        sql = ObtenerValorCaracteres(96331) & numero
        reader = buscarClase.ConsultaBD_DataTableReader(sql)
        While reader.Read
            ' One DatosListados is created per detail line. The header fields are copied into
            ' every row, so the report can read them from any row.
            Dim d As New DatosListados
            d.Texto1 = descrip

            ' The series is put in front of the number only when serieFactura is not empty.
            ' Otherwise the number is used on its own.
            d.Texto2 = IIf(serieFactura <> "", serieFactura & ObtenerValorCaracteres(94671) & numeroFactura, numeroFactura)
            d.Texto20 = IIf(serieFactura <> "", serieFactura & ObtenerValorCaracteres(94671), ObtenerValorCaracteres(94676))
            d.Texto3 = datNombre
            d.Texto4 = datDireccion
            d.Texto5 = dat
            d.Texto6 = comportamiento
            d.Texto11 = ObtenerValorCaracteres(94689) & numerootienda
            d.Texto12 = tferreteria
            d.Texto13 = ObtenerValorCaracteres(119984) & serieTicket
            d.Texto14 = ultimos
            d.Texto15 = fop
            d.Texto16 = comen
            d.Texto17 = ffin
            d.Fecha1 = fechaemision
            d.Numerico1 = numero
            d.Texto9 = reader(ObtenerValorCaracteres(59391))
            d.Numerico4 = reader(ObtenerValorCaracteres(16471))
            d.Numerico5 = reader(ObtenerValorCaracteres(14343))
            d.Numerico20 = reader(ObtenerValorCaracteres(16505))
            d.Numerico21 = descuentoTotal
            d.Texto45 = ObtenerValorCaracteres(281512)


            ' Absolute values are the default. The branches below either restore the database
            ' signs or force the values negative.
            Dim cantidad As Double = Math.Abs(reader(ObtenerValorCaracteres(11241)))
            Dim cantidadTexto As Double = Math.Abs(reader(ObtenerValorCaracteres(120019)))
            Dim precio As Double = Math.Abs(reader(ObtenerValorCaracteres(14492)))

            If IsProFacturaE Then
                ' When the centralised type equals the fallback value, the signs come from the
                ' stored price. For example, quantity 2 and price -10 give Numerico3 -2 and
                ' Numerico2 -10. A price of 10 gives 2 and 10.
                If tipoFacturacionCentralizada = ObtenerValorCaracteres(36509) Then
                    cantidad = Math.Abs(reader(ObtenerValorCaracteres(11241)))
                    cantidadTexto = reader(ObtenerValorCaracteres(120019))
                    precio = reader(ObtenerValorCaracteres(14492))
                    If precio > 0 Then
                        d.Numerico3 = cantidad + cantidadTexto
                        d.Numerico2 = precio
                    Else
                        d.Numerico3 = -cantidad - cantidadTexto
                        d.Numerico2 = precio
                    End If
                Else
                    ' For any other type, the quantities are negated and the price is negated too.
                    ' Quantity 2 and price 10 become Numerico3 -2 and Numerico2 -10, whatever
                    ' signs are stored.
                    cantidad = cantidad * -1
                    cantidadTexto = cantidadTexto * -1
                    d.Numerico3 = cantidad + cantidadTexto
                    d.Numerico2 = -precio
                End If
            Else
                ' This branch uses the same sign rules as the branch above, but Numerico2 also has
                ' the two quantity values added in with the same sign.
                If tipoFacturacionCentralizada = ObtenerValorCaracteres(36509) Then
                    cantidad = Math.Abs(reader(ObtenerValorCaracteres(11241)))
                    cantidadTexto = reader(ObtenerValorCaracteres(120019))
                    precio = reader(ObtenerValorCaracteres(14492))
                    If precio > 0 Then
                        d.Numerico3 = cantidad + cantidadTexto
                        d.Numerico2 = precio + cantidad + cantidadTexto
                    Else
                        d.Numerico3 = -cantidad - cantidadTexto
                        d.Numerico2 = precio - cantidad - cantidadTexto
                    End If
                Else
                    cantidad = cantidad * -1
                    cantidadTexto = cantidadTexto * -1
                    d.Numerico3 = cantidad + cantidadTexto
                    d.Numerico2 = -precio + cantidad + cantidadTexto
                End If
            End If

            If IsProFacturaE Then
                d.Texto29 = ObtenerValorCaracteres(94713)
            Else
                d.Texto29 = ObtenerValorCaracteres(94738)
            End If

            d.Numerico6 = reader(ObtenerValorCaracteres(15158))
            d.Texto35 = textoLeyenda
            d.Texto7 = comprobantefiscal
            d.Texto8 = buscarPP(reader(ObtenerValorCaracteres(16458)), reader(ObtenerValorCaracteres(59370)))
            d.Texto10 = ee
            d.Texto18 = nn
            d.Texto19 = ss
            d.Texto34 = empleado
            d.Memo2 = observaciones
            'calculamos los datos para la tabla de totales de iva

            If Not listValoresIva.Keys.Contains(reader(ObtenerValorCaracteres(15158))) Then
                listValoresIva.Add(reader(ObtenerValorCaracteres(15158)), reader(ObtenerValorCaracteres(11241)))
            Else
                listValoresIva.Item(reader(ObtenerValorCaracteres(15158))) = listValoresIva.Item(reader(ObtenerValorCaracteres(15158))) + reader(ObtenerValorCaracteres(11241))
            End If
            ' Closing the reader after the loop ends this run of database reads. The QR branch
            ' opens a new reader for its own lookup.
            lista.Add(d)
        End While
        reader.Close()


        ' Dictionary entries come out in the order their keys were first added, so the summary
        ' follows the order of the lines. With no detail lines, Memo3 is never set.
        If listValoresIva.Count > 0 Then
            Dim cadenafull As String = ""
            ' Each rate adds one segment made of a prefix, the rate, a middle separator, the
            ' summed quantity and a closing separator. The whole string is then copied to every
            ' row.
            For Each pair In listValoresIva
                cadenafull = cadenafull & ObtenerValorCaracteres(96453) & pair.Key & ObtenerValorCaracteres(47900) & pair.Value & ObtenerValorCaracteres(50428)
            Next
            For Each d As DatosListados In lista
                d.Memo3 = cadenafull
            Next
        End If

        Dim nombre As String = ""
        Dim taxid As String = ""
        ' The ticket series is used as the key for the name and tax id lookup. When serieTicket
        ' stayed -1, that value is what gets looked up.
        If bfacturae Then
            reader = buscarClase.ConsultaBD_DataTableReader(ObtenerValorCaracteres(35149) & serieTicket)
            If reader.Read Then
                nombre = IIf(IsDBNull(reader(ObtenerValorCaracteres(15296))), "", reader(ObtenerValorCaracteres(15296)))
                taxid = IIf(IsDBNull(reader(ObtenerValorCaracteres(34218))), "", reader(ObtenerValorCaracteres(34218)))
            End If
            reader.Close()

            ' Every row gets the same Texto25 value: a fixed string when the online mode check
            ' passes, otherwise empty.
            If FuncionesComunes.VeriFactuModoOnline(buscarClase) Then
                For Each d As DatosListados In lista
                    d.Texto25 = ObtenerValorCaracteres(290249)
                Next
            Else
                For Each d As DatosListados In lista
                    d.Texto25 = ""
                Next
            End If

            Dim alto As Single = 30


            Dim textoQR As String = taxid

            ' With an empty tax id, no image is made and Texto26 stays unset on every row.
            If textoQR.Length > 0 Then
                ' White background and black foreground, both fully opaque.
                Dim QRcolorF As Integer = System.Drawing.Color.FromArgb(255, 255, 255, 255).ToArgb()
                Dim QRcolorC As Integer = System.Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb()

                Dim oQR As New ThoughtWorks.QRCode.Codec.QRCodeEncoder
                oQR.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
                oQR.QRCodeScale = Integer.Parse(3)
                oQR.QRCodeVersion = 0
                oQR.QRCodeBackgroundColor = System.Drawing.Color.FromArgb(QRcolorF)
                oQR.QRCodeForegroundColor = System.Drawing.Color.FromArgb(QRcolorC)

                ' If encoding or saving throws, the error is shown, Texto26 stays unset and
                ' printing continues without the image.
                Try

                    Dim imageQR As System.Drawing.Image = oQR.Encode(textoQR, System.Text.Encoding.UTF8)
                    alto = imageQR.Height
                    ' The image is written to one fixed file under the startup folder. Each call
                    ' overwrites the file left by the previous one, and every row points to that
                    ' same path.
                    imageQR.Save(Application.StartupPath & ObtenerValorCaracteres(281479), System.Drawing.Imaging.ImageFormat.Png)
                    For Each d As DatosListados In lista
                        d.Texto26 = Application.StartupPath & ObtenerValorCaracteres(281479)
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End If
        End If


        ' The same translated captions are set on every row, so the translation lookup runs twenty
        ' times per row. This overwrites the Texto29 set inside the line loop.
        For Each d As DatosListados In lista
            d.Texto27 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(34278))
            d.Texto28 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(34291))
            d.Texto29 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(29023))
            d.Texto30 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(120040))
            d.Texto31 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(34329))
            d.Texto32 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(120047))
            d.Texto33 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(34340))
            d.Texto21 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(120066))
            d.Texto22 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(61192))
            d.Texto23 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(120097))
            d.Texto24 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(39063))
            d.Texto44 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(28962))
            d.Texto36 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(34374))
            d.Texto37 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(28905))
            d.Texto38 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(28922))
            d.Texto39 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(28943))
            d.Texto40 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(34401))
            d.Texto41 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(120126))
            d.Texto42 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(34419))
            d.Texto43 = Principal.traducirTexto(buscarClase, ObtenerValorCaracteres(34440))
        Next

        ' Stored before the layout call, because A4 runs after this assignment and the rows are
        ' only published through this field.
        listaResultado = lista
        ' Six layout strings are possible, chosen by bfacturae and by whether tipoFolio matches
        ' one of two values. Any other tipoFolio falls through to the last string in each group.
        If bfacturae Then
            If tipoFolio.ToUpper = ObtenerValorCaracteres(78522) Then
                A4(ObtenerValorCaracteres(290306))
            ElseIf tipoFolio.ToUpper = ObtenerValorCaracteres(96567) Then
                A4(ObtenerValorCaracteres(290411))
            Else
                A4(ObtenerValorCaracteres(290516))
            End If
        Else
            If tipoFolio.ToUpper = ObtenerValorCaracteres(78522) Then
                A4(ObtenerValorCaracteres(122003))
            ElseIf tipoFolio.ToUpper = ObtenerValorCaracteres(96567) Then
                A4(ObtenerValorCaracteres(122193))
            Else
                A4(ObtenerValorCaracteres(121817))
            End If
        End If
    End Sub


End Class

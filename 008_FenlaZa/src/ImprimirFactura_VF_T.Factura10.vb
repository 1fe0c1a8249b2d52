' Builds the data rows for the "Reporte10" invoice printout. It reads the company header line,
' then the invoice head record and its customer, then one row per invoice detail line, copying the
' header and customer text onto every row. When ComprobacionQR is set, it also attaches the `fi`
' value and a QR image path taken from the facturas table. It then fills translated column labels
' and passes the list to ImprimirComp. Every query goes through the class field cn, and the
' class-level header fields must already hold their values before the call.
Imports System.Data.SqlClient
Imports FirmaXadesNet
Imports System.ServiceModel
Imports System.Text
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Math

Partial Public Class ImprimirFactura_VF_T

    ''' <summary>
    ''' Shared connection used by every query in CrearFactura10, so it must be assigned before the
    ''' method runs.
    ''' </summary>
    Dim cn As ConexionNet
    Dim TasaIva As String
    Dim Titulo As String
    Dim DatosCliente As String
    Dim leyendaRegimen As String
    Dim Cabezote As String
    Dim DireccionCliente As String
    Dim NumeroConjunto As String
    Dim EmpresaPrincipal As String
    ''' <summary>
    ''' Chooses between the AIU and IVA layouts: it sets the tax label and decides whether item tax
    ''' is folded into Numerico2.
    ''' </summary>
    Dim ValorAsoc As Boolean
    Dim ObservacionMemo As String
    ''' <summary>
    ''' Enables the extra lookup in the facturas table for the `fi` value and QR content.
    ''' </summary>
    Dim ComprobacionQR As Boolean

    ''' <summary>
    ''' numero is the invoice code used as `codigo` in the facturacxc, detallefacturacxc and
    ''' facturas queries.
    ''' </summary>
    Sub CrearFactura10(numero As Long)
        Dim lista As New List(Of DatosListados)
        Dim TC As String = ObtenerComprobanteFiscal(cn)

        Dim sql As String = ""

        Dim rs As DataTableReader
        Dim Fecha As DateTime
        Dim Modo_Devolucion As Double
        Dim factmodificada As String = ""
        Dim DatCabezote3 As String = " "

        ' Reads every empresa row. The last row with a non-null CabezotePOS3 wins, and if there is
        ' none the value stays a single space.
        sql = "select CabezotePOS3 from empresa "
        rs = cn.ConsultaBD_DataTableReader(sql)

        Dim datosCabezote As DatosListados
        Do While rs.Read
            datosCabezote = New DatosListados
            If Not IsDBNull(rs.Item("cabezotepos3")) Then
                DatCabezote3 = rs.Item("cabezotepos3")
            End If
        Loop

        Dim NombreClient_ As String = ""
        Dim GRANCONTRI_ As String = ""
        Dim PagoContado As String = ""
        Dim Departamento As String = ""
        Dim Pais As String = ""
        Dim MedPago_ As String = ""
        Dim DirecClient_ As String = ""
        Dim Regimen As String = ""
        Dim RegimenClient_ As String = ""
        Dim NitClient_ As String = ""
        Dim ActEconomClient_ As String = ""
        Dim Ciudad As String = ""

        ' Only the first matching head row is read. If none matches, Fecha keeps its default value
        ' and the customer strings stay empty, but detail rows are still built.
        sql = "Select * From facturacxc where codigo = " & numero
        rs = cn.ConsultaBD_DataTableReader(sql)
        If rs.Read Then
            Fecha = rs.Item("Fecha")

            ' A null valorxunidad becomes 0. The value is later copied onto every row as
            ' Numerico21.
            If IsDBNull(rs.Item("valorxunidad")) Then
                Modo_Devolucion = 0
            Else
                Modo_Devolucion = rs.Item("valorxunidad")
            End If

            If Not IsDBNull(rs.Item("factmodificada")) Then
                factmodificada = rs.Item("factmodificada")
                ' Line breaks are flattened so the text fits on one report line: CR becomes a
                ' space and LF a period, so "A" CR LF "B" becomes "A .B".
                factmodificada = Replace(factmodificada, Chr(13), " ")
                factmodificada = Replace(factmodificada, Chr(10), ".")
            End If

            ' The customer is looked up only for a positive codict. Otherwise all customer fields
            ' stay empty.
            If rs.Item("codict") > 0 Then


                ' rs is reused for the terceros query, so the facturacxc row is no longer readable
                ' after this point.
                sql = "select * from terceros where codigo = " & rs.Item("codict")
                rs = cn.ConsultaBD_DataTableReader(sql)
                If rs.Read Then
                    ' The displayed name is the first name followed by the customer code, not a
                    ' full name.
                    NombreClient_ = rs.Item("primernombre") & " " & rs.Item("Codigo")
                    GRANCONTRI_ = IIf(IsDBNull(rs.Item("GranContribuyente")), "", rs.Item("GranContribuyente"))
                    PagoContado = IIf(IsDBNull(rs.Item("pagocontado")), "", rs.Item("pagocontado"))
                    Departamento = IIf(IsDBNull(rs.Item("depto")), "", rs.Item("depto"))
                    Pais = IIf(IsDBNull(rs.Item("pais")), "", rs.Item("pais"))
                    MedPago_ = IIf(IsDBNull(rs.Item("mediopago")), "", rs.Item("mediopago"))
                    DirecClient_ = IIf(IsDBNull(rs.Item("DIRECCION")), "", rs.Item("DIRECCION"))
                    ' Regimen and RegimenClient_ come from the same column, because column lookup
                    ' ignores case. One is shown on its own (Texto18) and the other is appended to
                    ' the tax block.
                    Regimen = IIf(IsDBNull(rs.Item("DetRegimen")), "", rs.Item("DetRegimen"))
                    Ciudad = IIf(IsDBNull(rs.Item("ciudad")), "", rs.Item("ciudad"))
                    NitClient_ = IIf(IsDBNull(rs.Item("NIT")), "", rs.Item("NIT"))
                    ActEconomClient_ = IIf(IsDBNull(rs.Item("ActividadPrincipal")), "", rs.Item("ActividadPrincipal"))
                    RegimenClient_ = IIf(IsDBNull(rs.Item("detregimen")), "", rs.Item("detregimen"))

                    ' When the customer has no address, the city is used in its place.
                    If DirecClient_.Length = 0 Then
                        DirecClient_ = Ciudad
                    End If

                    ' GRANCONTRI_ becomes a multi-line block, with each present value added after
                    ' CR and " - ". For example, flag "S", NIT "900" and regimen "R" give "S" CR "
                    ' - 900" CR " - R"; empty values are skipped.
                    If NitClient_.Length > 0 Then
                        GRANCONTRI_ = GRANCONTRI_ & Chr(13) & " - " & NitClient_
                    End If

                    If ActEconomClient_.Length > 0 Then
                        GRANCONTRI_ = GRANCONTRI_ & Chr(13) & " - " & ActEconomClient_
                    End If

                    If RegimenClient_.Length > 0 Then
                        GRANCONTRI_ = GRANCONTRI_ & Chr(13) & " - " & RegimenClient_
                    End If

                End If

            End If
        End If

        ' One DatosListados is created per detail line. The header, customer and company values
        ' are repeated on each one so the report can print them from any row.
        sql = "Select * from detallefacturacxc where codigo = " & numero
        rs = cn.ConsultaBD_DataTableReader(sql)
        Dim lista1 As DatosListados
        Do While rs.Read
            lista1 = New DatosListados

            lista1.Texto1 = Titulo
            ' When EmpresaPrincipal is set it goes on its own line above Cabezote; Texto20 carries
            ' it alone.
            lista1.Texto2 = IIf(EmpresaPrincipal <> "", EmpresaPrincipal & Chr(13) & Cabezote, Cabezote)
            lista1.Texto20 = IIf(EmpresaPrincipal <> "", EmpresaPrincipal & Chr(13), "")
            lista1.Texto3 = DatosCliente
            lista1.Texto4 = DireccionCliente
            lista1.Texto5 = leyendaRegimen
            lista1.Texto6 = NombreClient_
            lista1.Texto11 = "Conjunto  :   " & NumeroConjunto
            lista1.Texto12 = PagoContado
            lista1.Texto13 = "Credito"
            lista1.Texto14 = GRANCONTRI_
            lista1.Texto15 = MedPago_
            lista1.Texto16 = Departamento
            lista1.Texto17 = Pais
            lista1.Fecha1 = Fecha
            lista1.Numerico1 = numero
            lista1.Texto9 = rs.Item("observaciones")
            lista1.Numerico4 = rs.Item("costo_unitario")
            lista1.Numerico5 = rs.Item("valorxunidad")
            lista1.Numerico20 = rs.Item("cantidad")

            lista1.Numerico21 = (Modo_Devolucion)

            ' In IVA mode the shown value includes item tax, so item 100 with toimpoitem 19 gives
            ' 119. In AIU mode the item value is shown alone, while Numerico3 always holds the
            ' tax.
            lista1.Numerico2 = rs.Item("item")
            If ValorAsoc = False Then
                lista1.Numerico2 = rs.Item("item") + rs.Item("toimpoitem")
            End If


            lista1.Numerico3 = rs.Item("toimpoitem")

            ' When ValorAsoc is False this padded "IVA" label is later replaced by the translated
            ' "IVA", so only the "AIU" label survives as set here.
            If ValorAsoc = True Then
                lista1.Texto29 = "      AIU"
            Else
                lista1.Texto29 = "     IVA "
            End If
            lista1.Numerico6 = rs.Item("ivaxitem")

            lista1.Texto35 = TasaIva
            lista1.Texto7 = TC
            lista1.Texto8 = NumerosALetras(rs.Item("tr"), rs.Item("signo"))
            lista1.Texto10 = DirecClient_
            lista1.Texto18 = Regimen
            lista1.Texto19 = factmodificada
            lista1.Texto34 = DatCabezote3

            lista1.Memo2 = ObservacionMemo

            lista.Add(lista1)
        Loop

        Dim fi As String = ""
        Dim PedidoExportacion As String = ""

        If ComprobacionQR Then
            ' The reader is closed after a single read, because rs is reused afterwards only
            ' through new queries.
            rs = cn.ConsultaBD_DataTableReader("select fi,PedidoExportacion from facturas where codigo = " & numero)
            If rs.Read Then
                fi = IIf(IsDBNull(rs.Item("fi")), "", rs.Item("fi"))
                PedidoExportacion = IIf(IsDBNull(rs.Item("PedidoExportacion")), "", rs.Item("PedidoExportacion"))
            End If
            rs.Close()
            ' `fi` is copied onto every row only when it is non-empty, so rows otherwise keep
            ' whatever Texto25 they had.
            If fi.Length > 0 Then
                For Each obj In lista
                    obj.Texto25 = fi
                Next
            End If


            'QR code para DIAN
            Dim Altura As Single = 30
            ' The QR content is the PedidoExportacion text. When it is empty, no image is made and
            ' Texto26 is left unset.
            Dim Qr As String = PedidoExportacion
            If Qr.Length > 0 Then
                Dim forecolor As Integer
                Dim backcolor As Integer

                ' The names are swapped relative to use: the white value becomes the background
                ' and the black value the foreground, giving dark modules on white.
                forecolor = Color.FromArgb(255, 255, 255, 255).ToArgb()
                backcolor = Color.FromArgb(255, 0, 0, 0).ToArgb()

                Dim oQRCodeEncoder As New ThoughtWorks.QRCode.Codec.QRCodeEncoder
                oQRCodeEncoder.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
                oQRCodeEncoder.QRCodeScale = Int32.Parse(3)
                oQRCodeEncoder.QRCodeVersion = 0
                oQRCodeEncoder.QRCodeBackgroundColor = Color.FromArgb(forecolor)
                oQRCodeEncoder.QRCodeForegroundColor = Color.FromArgb(backcolor)
                Dim oImageR As Image
                Try
                    oImageR = oQRCodeEncoder.Encode(Qr, System.Text.Encoding.UTF8)
                    Altura = oImageR.Height
                    ' The image is written to a fixed careQR.png in the startup folder, replacing
                    ' any earlier one, and that path is stored on every row.
                    oImageR.Save(Application.StartupPath & "\careQR.png", Drawing.Imaging.ImageFormat.Png)
                    For Each obj In lista
                        obj.Texto26 = Application.StartupPath & "\careQR.png"
                    Next

                Catch err As Exception

                End Try

            End If
        End If


        ' Labels are translated through traducirTexto for every row, so each label is looked up
        ' once per detail line.
        For Each Datos In lista
            Datos.Texto27 = traducirTexto(cn, "Nombre")
            Datos.Texto28 = traducirTexto(cn, "Referencia")
            ' The IVA label is replaced only in IVA mode, which keeps the "AIU" caption when
            ' ValorAsoc is True.
            If ValorAsoc = False Then Datos.Texto29 = traducirTexto(cn, "IVA")
            Datos.Texto30 = traducirTexto(cn, "Prom")
            Datos.Texto31 = traducirTexto(cn, "Cant")
            Datos.Texto32 = traducirTexto(cn, "Valor")
            Datos.Texto33 = traducirTexto(cn, "Total")
            Datos.Texto21 = traducirTexto(cn, "VR Bruto")
            Datos.Texto22 = traducirTexto(cn, "NBR")
            Datos.Texto23 = traducirTexto(cn, "Referencias")
            Datos.Texto24 = traducirTexto(cn, "Mecánico")

            Datos.Texto44 = traducirTexto(cn, "Descripcion")
            Datos.Texto36 = traducirTexto(cn, "Total Valores:")
            Datos.Texto37 = traducirTexto(cn, "Dcto.Item:")
            Datos.Texto38 = traducirTexto(cn, "Dcto.Global:")
            Datos.Texto39 = traducirTexto(cn, "Total Dctos:")
            Datos.Texto40 = traducirTexto(cn, "Base Iva:")
            Datos.Texto41 = traducirTexto(cn, "TOTAL FACTURA:")
            Datos.Texto42 = traducirTexto(cn, "Fecha Vence:")
            Datos.Texto43 = traducirTexto(cn, "Medio de Pago")


        Next


        Me.listaResultado = lista

        ' Both branches print Reporte10, so ComprobacionQR only changes the `fi` and QR fields on
        ' the rows, not the report used.
        If ComprobacionQR Then
            ImprimirComp("Reporte10")
        Else
            ImprimirComp("Reporte10")
        End If


    End Sub

End Class

' Builds the report data for a sale ticket and then shows the report. CrearTicket runs several
' queries in order: the business trade name, the sale header (date, delivered amount, delivery
' place, payment method), and then every ventas row for the serial number. Each of those rows
' becomes one DatosListados that combines its own columns with values gathered earlier and with
' class-level company and customer fields. The finished list goes into listaResultado before
' MostrarInforme is called with the ticket report path. ObtenerTipoIva supplies the VAT type name,
' with "T" passed as the fiscal voucher.
Imports System.IO
Imports ComprobacionQR_PG.TicketBai_PG
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Drawing.Printing
Partial Public Class ImprimirFactura_T

    ''' <summary>
    ''' Replaced, not appended to, at the end of each CrearTicket call, so it holds one entry per
    ''' ventas row of the last ticket built.
    ''' </summary>
    Public listaResultado As List(Of DatosListados)
    Dim oConexionNet As ConexionNet
    Dim rutaLogoDefecto As String
    Dim rutaLogo As String
    Dim tituloFactura As String
    Dim nombreEmpresa As String
    Dim calleEmpresa As String
    Dim provinciaEmpresa As String
    Dim ciudadCliente As String
    Dim caEmpresa As String
    Dim direccion As String
    Dim numeroPais As String
    ''' <summary>
    ''' True keeps Numerico2 as TotalAntesDto and labels the row "C.IVA". False adds IVA to it and
    ''' labels the row "S.IVA".
    ''' </summary>
    Dim precioConIva As Boolean
    Dim caCliente As String

    ''' <summary>
    ''' numero is the sale's NumeroSerie and is concatenated into each query's text. If no ventas
    ''' row matches, the list stays empty and the report is still shown.
    ''' </summary>
    Sub CrearTicket(numero As Long)

        Dim lista As New List(Of DatosListados)

        Dim laLetraDeSerie As String = Principal.ObtenerComprobanteFiscal(oConexionNet)

        Dim datos As String = ""

        Dim dtDatosEmpresa As DataTableReader

        ''variables del pie de la factura
        Dim txtFecha As Date
        Dim txtEntrega As Double
        Dim txtLugar As String = ""

        ' These five spaces remain when negocio has no rows or only null names. With several rows,
        ' the last non-null NombreComercial wins.
        Dim nombreDeFactura As String = "     "

        datos = "select NombreComercial from negocio "
        dtDatosEmpresa = oConexionNet.ConsultaBD_DataTableReader(datos)

        While dtDatosEmpresa.Read()
            Dim qr As New DatosListados

            If Not IsDBNull(dtDatosEmpresa.Item("NombreComercial")) Then
                nombreDeFactura = dtDatosEmpresa.Item("NombreComercial")
            End If

        End While

        Dim pais As String = ""
        Dim calleCliente As String = ""
        Dim cliente As String = ""
        Dim provinciaCliente As String = ""
        Dim txtEmail As String = ""
        Dim telCliente As String = ""
        Dim apellidos As String = ""
        Dim formaPagoSigla As String = ""
        Dim nombreTipoIva As String = ""

        ' Only the first matching row is read for the header values. They are then copied into
        ' every report row.
        datos = "select Fecha, TotalVenta, NumeroEntregado, LugarEntrega, IdFormaPago from ventas where NumeroSerie = " & numero
        dtDatosEmpresa = oConexionNet.ConsultaBD_DataTableReader(datos)


        If dtDatosEmpresa.Read() Then

            nombreTipoIva = ObtenerTipoIva(numero, "T")

            txtFecha = dtDatosEmpresa("Fecha")

            ' A null delivered amount becomes 0.0, which later fills Numerico21 in each row.
            If IsDBNull(dtDatosEmpresa.Item("NumeroEntregado")) Then
                txtEntrega = 0.0
            Else
                txtEntrega = dtDatosEmpresa.Item("NumeroEntregado")
            End If

            If Not IsDBNull(dtDatosEmpresa.Item("LugarEntrega")) Then
                txtLugar = dtDatosEmpresa.Item("LugarEntrega")
                txtLugar = Replace(txtLugar, vbLf, Chr(10))
                txtLugar = Replace(txtLugar, vbCr, Chr(13))

            End If

            ' The reader is reassigned to the payment-method query below, so all header columns
            ' must be read before this branch.
            If dtDatosEmpresa.Item("IdFormaPago") > 0 Then


                datos = "select siglas from formaspago where Numero = " & dtDatosEmpresa("IdFormaPago")
                dtDatosEmpresa = oConexionNet.ConsultaBD_DataTableReader(datos)

                If dtDatosEmpresa.Read() Then
                    pais = dtDatosEmpresa("NOMBRETIPO") & "     " & dtDatosEmpresa("siglas")
                    calleCliente = IIf(IsDBNull(dtDatosEmpresa("Domicilio")), "", dtDatosEmpresa("Domicilio"))
                    cliente = IIf(IsDBNull(dtDatosEmpresa("Nombre")), "", dtDatosEmpresa("Nombre"))
                    provinciaCliente = IIf(IsDBNull(dtDatosEmpresa("Provincia")), "", dtDatosEmpresa("Provincia"))
                    txtEmail = IIf(IsDBNull(dtDatosEmpresa("Email")), "", dtDatosEmpresa("Email"))
                    telCliente = IIf(IsDBNull(dtDatosEmpresa("Telefono")), "", dtDatosEmpresa("Telefono"))
                    apellidos = IIf(IsDBNull(dtDatosEmpresa("Apellido1")), "", dtDatosEmpresa("Apellido1"))
                    formaPagoSigla = IIf(IsDBNull(dtDatosEmpresa("IdFormaPago")), "", dtDatosEmpresa("IdFormaPago"))
                End If
            End If
        End If

        ' Every matching row yields one report row. The header and company values are therefore
        ' repeated on each row.
        datos = "select * from ventas where NumeroSerie = " & numero

        dtDatosEmpresa = oConexionNet.ConsultaBD_DataTableReader(datos)

        'para cada registro se añadiran esos datos a la consulta
        While dtDatosEmpresa.Read()


            Dim Datos_Linea_Fila As New DatosListados

            Datos_Linea_Fila.Texto1 = tituloFactura
            Datos_Linea_Fila.Texto2 = nombreEmpresa
            ' For example, numeroPais "34" gives "34" followed by four spaces, while an empty
            ' value prints "____".
            Datos_Linea_Fila.Texto20 = IIf(numeroPais <> "", numeroPais & "    ", "____")
            Datos_Linea_Fila.Texto3 = calleEmpresa
            Datos_Linea_Fila.Texto4 = caEmpresa
            Datos_Linea_Fila.Texto5 = provinciaEmpresa & "     " & caEmpresa
            Datos_Linea_Fila.Texto6 = pais

            'DATOS DEL CLIENTE
            Datos_Linea_Fila.Texto11 = "Nombre y apellidos: " & direccion & "     " & ciudadCliente
            Datos_Linea_Fila.Texto12 = cliente
            Datos_Linea_Fila.Texto13 = caCliente
            Datos_Linea_Fila.Texto14 = calleCliente
            Datos_Linea_Fila.Texto15 = telCliente
            Datos_Linea_Fila.Texto16 = provinciaCliente
            Datos_Linea_Fila.Texto17 = txtEmail

            'FECHA
            Datos_Linea_Fila.Fecha1 = txtFecha
            'NumeroSerie
            Datos_Linea_Fila.Numerico1 = numero

            'obra
            Datos_Linea_Fila.Texto9 = dtDatosEmpresa.Item("Obra")

            'SUBTOTAL
            Datos_Linea_Fila.Numerico4 = dtDatosEmpresa.Item("SuPrecio")
            ' This is the row's own NumeroEntregado, read with no null check. Numerico21 below
            ' holds the header's value, where null has been mapped to 0.
            Datos_Linea_Fila.Numerico5 = dtDatosEmpresa.Item("NumeroEntregado")
            'DESCUENTO
            Datos_Linea_Fila.Numerico20 = dtDatosEmpresa.Item("Descuento")
            Datos_Linea_Fila.Numerico21 = txtEntrega

            Datos_Linea_Fila.Numerico2 = dtDatosEmpresa.Item("TotalAntesDto")

            If Not precioConIva Then
                ' For example, TotalAntesDto 100 and IVA 21 give 121 when prices exclude VAT.
                Datos_Linea_Fila.Numerico2 = CDbl(dtDatosEmpresa.Item("TotalAntesDto") + dtDatosEmpresa.Item("IVA"))
            End If

            'IMPORTE IVA
            Datos_Linea_Fila.Numerico3 = dtDatosEmpresa.Item("IVA")

            If precioConIva Then
                Datos_Linea_Fila.Texto29 = "C.IVA"
            Else
                Datos_Linea_Fila.Texto29 = "S.IVA"
            End If

            Datos_Linea_Fila.Numerico6 = dtDatosEmpresa.Item("ComisionTarjeta")

            ' A custom logo takes precedence over the default. If neither file exists, Texto35 is
            ' left unset.
            If File.Exists(rutaLogo) Then
                Datos_Linea_Fila.Texto35 = rutaLogo
            Else

                ' The default logo is looked up in the parent of the application's startup folder.
                If File.Exists(Path.Combine(Application.StartupPath, "..\LogoTicketBai")) Then
                    rutaLogoDefecto = Path.Combine(Application.StartupPath, "..\LogoTicketBai")
                    Datos_Linea_Fila.Texto35 = rutaLogoDefecto
                End If
            End If


            Datos_Linea_Fila.Texto7 = laLetraDeSerie


            ' The row's linked document number and series letter are converted with CLng and CStr,
            ' and the function's result is stored as text.
            Datos_Linea_Fila.Texto8 = ObtenerImportePedido(CLng(dtDatosEmpresa.Item("NumeroFacAbo")), CStr(dtDatosEmpresa.Item("LetraSerieFacAbo")))

            Datos_Linea_Fila.Texto10 = apellidos

            Datos_Linea_Fila.Texto18 = formaPagoSigla


            Datos_Linea_Fila.Texto19 = txtLugar

            Datos_Linea_Fila.Texto30 = nombreTipoIva

            Datos_Linea_Fila.Texto34 = nombreDeFactura

            lista.Add(Datos_Linea_Fila)

        End While
        dtDatosEmpresa.Close()

        ' This is assigned before the report is shown, so listaResultado already holds this
        ' ticket's rows when MostrarInforme runs.
        Me.listaResultado = lista

        MostrarInforme(ConstantesPV.RutaReporteFacturaTicket)

    End Sub

    ''' <summary>
    ''' The voucher filter is applied to all three tables, and the two IVA tables are joined on
    ''' TipoProducto and NumeroLinea. Only the first row's NOMBRETIPO is used, and the result is ""
    ''' when nothing matches.
    ''' </summary>
    Private Function ObtenerTipoIva(numeroSerie As Long, comprobanteFiscal As String) As String

        ObtenerTipoIva = ""

        Dim datos As String = "select NOMBRETIPO from tiposivatoriva i, tiposiva ti, ventas v Where i.Comprobantefiscal = '" & comprobanteFiscal & "' and ti.Comprobantefiscal = '" & comprobanteFiscal & "' and v.Comprobantefiscal = '" & comprobanteFiscal & "' and ti.TipoProducto = i.TipoProducto  and ti.NumeroLinea = i.NumeroLinea and v.NumeroSerie = " & numeroSerie

        Dim datos_dtr As DataTableReader

        datos_dtr = oConexionNet.ConsultaBD_DataTableReader(datos)

        If datos_dtr.Read() Then
            ObtenerTipoIva = datos_dtr("NOMBRETIPO")

            ' Any name containing "exento" in any case is normalized. For example, "IVA EXENTO 0%"
            ' becomes "Exento".
            If LCase(ObtenerTipoIva).Contains("exento") Then
                ObtenerTipoIva = "Exento"
            End If

            datos_dtr.Close()
        End If


    End Function

End Class

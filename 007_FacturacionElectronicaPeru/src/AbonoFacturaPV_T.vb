' Builds an electronic credit note (NotaElectronicaPeru) that rectifies an invoice or a boleta.
' The constructors set the shared Principal.bd and Principal.con connection, make sure the voucher
' folders exist and call DatosFactura, which loads the header of the rectified document (or of its
' latest historical version) into fields. Enviar then runs CrearFactura or CrearTicket. Those call
' CargarEmisor, CargarReceptor and the line loaders in that order, because each loader fills class
' fields (client code, signature path, series, running tax-base totals) that later steps read, and
' the totals are only ever added to. Procesa separately writes, signs and transmits a generated
' XML and records the server reply for the credit note.
Imports System.Data.OleDb
Imports System.Text
Imports System.Xml

Public Class AbonoFacturaPV_T
    Dim numAbono As String
    ''' <summary>
    ''' Id of the invoice or boleta being rectified. It is concatenated unquoted into every
    ''' idfactura and numerofactura filter, so it must hold a numeric id.
    ''' </summary>
    Dim numero_facturaRectificada As String
    Dim numDocumento As String = ""
    Dim numFactura As String
    Dim facRectificativa As String = ""
    Dim usuarioToken As String = ""
    Dim claveToken As String = ""
    Dim rutaFirma As String
    Dim passwordFirma As String
    'TOTALES DE LAS LINEAS DE LA FACTURA
    Dim baseImponibleRE As Decimal
    ''' <summary>
    ''' Invoice-line tax-base buckets filled by CargarItems. Lines whose pct_impuesto equals REQ go
    ''' to the RE pair and the rest to the R pair. An importe above zero goes to baseImponibleRE or
    ''' baseImponibleR, while zero or below goes to baseImponibleRES or baseImponibleRs.
    ''' </summary>
    Dim baseImponibleRES As Decimal
    Dim baseImponibleR As Decimal
    Dim baseImponibleRs As Decimal
    ''' <summary>
    ''' totalPositivo, totalNegativo, totalBruto, diferenciaImporte and totalConIva are derived at
    ''' the end of CargarItems. totalImporte and totalCuotaIva are summed there line by line.
    ''' </summary>
    Dim totalPositivo As Decimal
    Dim totalNegativo As Decimal
    Dim totalBruto As Decimal
    Dim totalImporte As Decimal
    Dim diferenciaImporte As Decimal
    Dim totalCuotaIva As Decimal
    Dim totalConIva As Decimal
    'TOTALES DE LAS LINEAS DEL ABONO
    Dim baseImponibleREAbono As Decimal
    ''' <summary>
    ''' Same four-way split as the invoice buckets, but for the credit note's own lines, filled by
    ''' the second loop of CargarItemRecargoEquivalencia.
    ''' </summary>
    Dim baseImponibleRESAbono As Decimal
    Dim baseImponibleRAbono As Decimal
    Dim baseImponibleRsAbono As Decimal
    Dim totalPositivoAbono As Decimal
    Dim totalNegativoAbono As Decimal
    Dim totalBrutoAbono As Decimal
    Dim totalImporteAbono As Decimal
    Dim totalBaseAbono As Decimal
    Dim totalCuotaIvaAbono As Decimal
    Dim totalConIvaAbono As Decimal
    Dim totalRecargo As Decimal
    Dim totalRetencion As Decimal
    Dim totalAnticipos As Decimal
    Dim totalPagado As Decimal
    ''' <summary>
    ''' sumaPositivos through totalMenosDescontado are recomputed in CrearFactura and CrearTicket
    ''' from the bucket totals after all loaders have run.
    ''' </summary>
    Dim sumaPositivos As Decimal
    Dim sumaNegativos As Decimal
    Dim importeTotal As Decimal
    Dim sumaImportes As Decimal
    Dim importeTotalInicial As Decimal
    Dim sumaCuotas As Decimal
    Dim totalMenosDescontado As Decimal
    ''' <summary>
    ''' Read from the impuestoincluido header column in DatosFactura, where 0 means False and any
    ''' other value True. It decides in ObtenerTotalIva whether tax is extracted from or added to a
    ''' base, and in the item loaders whether COLUMNA_PCTIMPUESTOS adds total_iva.
    ''' </summary>
    Public ImpuestoIncluido As Boolean
    Dim fechaExpedicion As Date
    Dim tipoDocumento As String = ""
    ''' <summary>
    ''' Stays "01" when the header row has no tipo_facturae value.
    ''' </summary>
    Dim tipoFactura As String = "01"
    Dim formaPago As String = "01"
    Dim paisEmisor As String = ""
    Dim metodoPago As String = ""
    Dim ciudadEmisor As String = ""
    Dim direccionEmisor As String = ""
    Dim cpEmisor As String
    Dim codigoCliente As Integer
    Dim nifReceptor As String = ""
    Dim tipoDocReceptor As String
    ''' <summary>
    ''' Folder under the executable's directory. Procesa writes the XML and its signed copy below
    ''' it.
    ''' </summary>
    Private ruta_almacen_comprobantes As String = Application.StartupPath & ConstantesModulos.RUTA_ALMACEN_COMPROBANTES
    Dim ES_BOLETA As Boolean = False
    Dim impresora As String
    Dim numCaracteres As Integer
    Dim vendedor_ticket As String
    Dim entrega As String
    Dim cambio As String
    Dim puerto As String
    Dim secuenciaCorte As String
    Dim decimales_cantidades As Integer = 2
    Dim idTerminal As String
    Dim imprimir As Boolean = False
    Dim nroCopias As Integer = 1
    Dim boolNoIdFiscal As Boolean = False
    ''' <summary>
    ''' Starts at -1. DatosFactura sets it from abonos_tbai.idtbai, and CrearFactura or CrearTicket
    ''' overwrite it with numDocumento - 1 when numDocumento exceeds 1. GuardarRegistro filters by
    ''' it.
    ''' </summary>
    Dim cod_documento As Long = -1
    Dim urlQrAbono As String = ""
    Dim hashAbono As String = ""
    Dim codigoQrAbono As String = ""
    Dim observaciones_ticket As String
    Dim baseImpFactura As Decimal
    Dim totalIvaFactura As Decimal
    Dim urlQr As String
    Dim codigoQr As String
    Dim tablaElectronica As String = ConstantesModulos.tabla_facturaselectronicas
    Dim aviso As String = ""
    Dim serieDocumento As String
    Dim formaPagoRecibo As String = ""
    Dim documento_sin_detalles As String = ""
    ''' <summary>
    ''' Number of the latest historical modification of the rectified document. Above 0 it switches
    ''' the header and line reads to hcabfactura and hlineasfactura for that version.
    ''' </summary>
    Dim ultima_modificacion As Long = -1
    Dim erroresValidacionServidorPruebasTicketBai As Boolean = False
    Dim qr_TBAI As String = ""
    ''' <summary>
    ''' Default kept by CargarEmisor only when the Nombre column is null.
    ''' </summary>
    Dim nombreEmisor As String = "01"
    ''' <summary>
    ''' Overwritten in CargarEmisor with REQ or PAIS_CURAZAO_COD, depending on the Razon column.
    ''' </summary>
    Dim paisCodigo As String = Constantes.PAIS_ESPAÑA_COD

    ''' <summary>
    ''' Constructor that keeps only the invoice id, the credit note number and the boleta flag. It
    ''' replaces the shared Principal.bd and Principal.con, so any other code using them afterwards
    ''' works on this connection.
    ''' </summary>
    Sub New(ByVal _bd As ConexionNet, ByVal _numAbono As String, ByVal numero As String, ByVal _esboleta As Boolean)
        Principal.bd = _bd
        Principal.con = Principal.bd._conexion
        numero_facturaRectificada = numero

        ES_BOLETA = _esboleta
        numAbono = _numAbono
        ' Must come after Principal.con is assigned, because obtenerNombreBD reads it.
        Principal.tipo_programa = obtenerNombreBD()

        erroresValidacionServidorPruebasTicketBai = FuncionesComunes.ServidorPruebas(Principal.bd)

        ' IO.File.Exists returns False for a directory, so CreateDirectory runs every time.
        ' CreateDirectory does nothing when the folder already exists.
        If Not IO.File.Exists(Application.StartupPath & ConstantesModulos.RUTA_ALMACEN_COMPROBANTES_ZIP) Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & ConstantesModulos.RUTA_ALMACEN_COMPROBANTES_ZIP)
        End If

        If Not IO.File.Exists(ruta_almacen_comprobantes) Then
            My.Computer.FileSystem.CreateDirectory(ruta_almacen_comprobantes)
        End If

        ' Runs last because it needs numero_facturaRectificada, ES_BOLETA and numAbono to be set
        ' already.
        DatosFactura()

    End Sub

    ''' <summary>
    ''' Constructor that also keeps the printer, character width, delivered and change amounts, cut
    ''' sequence, port, decimals, terminal, copy count and print flag. numVenta is a Long and is
    ''' stored into a String field through implicit conversion.
    ''' </summary>
    Sub New(ByVal _bd As ConexionNet, ByVal _numAbono As String, ByVal _impresora As String, ByVal _numCaracteres As Integer, ByVal numVenta As Long, ByVal _entrega As String, ByVal _cambio As String, ByVal _secuenciaCorte As String, ByVal _puerto As String, ByVal _numDecimales As Integer, ByVal _iderminal As String,
                   Optional ByVal boleta As Boolean = False, Optional ByVal _nroCopias As Integer = 1, Optional ByVal _imprimir As Boolean = False)

        Principal.bd = _bd
        Principal.con = Principal.bd._conexion

        numero_facturaRectificada = numVenta
        ES_BOLETA = boleta
        impresora = _impresora
        numCaracteres = _numCaracteres
        entrega = _entrega
        cambio = _cambio
        secuenciaCorte = _secuenciaCorte
        puerto = _puerto
        decimales_cantidades = _numDecimales
        idTerminal = _iderminal
        nroCopias = _nroCopias
        numAbono = _numAbono
        imprimir = _imprimir

        Principal.tipo_programa = obtenerNombreBD()

        erroresValidacionServidorPruebasTicketBai = FuncionesComunes.ServidorPruebas(Principal.bd)

        If Not IO.File.Exists(Application.StartupPath & ConstantesModulos.RUTA_ALMACEN_COMPROBANTES_ZIP) Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & ConstantesModulos.RUTA_ALMACEN_COMPROBANTES_ZIP)
        End If

        If Not IO.File.Exists(ruta_almacen_comprobantes) Then
            My.Computer.FileSystem.CreateDirectory(ruta_almacen_comprobantes)
        End If

        DatosFactura()

    End Sub

    ''' <summary>
    ''' Takes the data source's file name up to its first dot and upper-cases it, so a data source
    ''' ending in ventas.mdb gives VENTAS. If the lower-cased connection string contains either
    ''' TIPO_PROGRAMA constant, the database name is used instead. Because the string is lower-cased
    ''' before Contains, a constant containing capital letters cannot match.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim cadena As String = ""

        cadena = Split(IO.Path.GetFileName(Principal.con.DataSource), ".")(0)

        If LCase(Principal.con.ConnectionString).Contains(ConstantesModulos.TIPO_PROGRAMA_A3DOtros) Or LCase(Principal.con.ConnectionString).Contains(ConstantesModulos.TIPO_PROGRAMA_A3DSun) Then
            cadena = Principal.con.Database
        End If

        Return UCase(cadena)
    End Function


    ''' <summary>
    ''' Loads the header fields of the rectified document, then the QR data of that document. When
    ''' abonos_tbai already holds an idtbai for this credit note, it also loads the QR data stored
    ''' under that id. Each reader is closed before the next query is opened.
    ''' </summary>
    Sub DatosFactura()
        Dim tabla As String = "cabfactura"

        If ES_BOLETA Then
            tabla = "febol"
        End If

        Dim consulta As String = "select * from " & tabla & " where idfactura = " & numero_facturaRectificada
        ' When a historical version exists, hcabfactura is read even for a boleta, so febol is
        ' only used for boletas without history.
        ultima_modificacion = FuncionesHistorialModificacioes.ObtenerNumUltimaModificacion(Principal.bd, numero_facturaRectificada, ES_BOLETA)

        If ultima_modificacion > 0 Then
            consulta = "select * from hcabfactura where idfactura = " & numero_facturaRectificada & " and idhistorialfactura= " & ultima_modificacion
        End If

        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(consulta)
        If cursor.Read Then
            ' A null date falls back to the current moment. The client code later used by
            ' CargarReceptor comes from the numero_plazos column.
            fechaExpedicion = IIf(IsDBNull(cursor("fecha")), Date.Now, cursor("fecha"))
            codigoCliente = IIf(IsDBNull(cursor("numero_plazos")), 0, cursor("numero_plazos"))
            ImpuestoIncluido = IIf(cursor("impuestoincluido") = 0, False, True)
            baseImpFactura = IIf(IsDBNull(cursor("base_imp")), 0, cursor("base_imp"))
            totalIvaFactura = IIf(IsDBNull(cursor("total_iva")), 0, cursor("total_iva"))
            ' baseImpFactura ends as base_imp minus total_iva, so 121 and 21 give 100.
            baseImpFactura = baseImpFactura - totalIvaFactura

            formaPagoRecibo = IIf(IsDBNull(cursor("forma_pagorec")), "", cursor("forma_pagorec"))

            ' tipo_facturae 1 maps to "01", 2 to TIPO_FACTURA_SIMPLIFICADA_XCLIENTE and any other
            ' non-null value to TIPO_FACTURA_COMPLETA. A null value keeps the field default.
            If Not IsDBNull(cursor("tipo_facturae")) Then
                Select Case cursor("tipo_facturae")
                    Case 1
                        tipoFactura = "01"
                    Case 2
                        tipoFactura = ConstantesModulos.TIPO_FACTURA_SIMPLIFICADA_XCLIENTE
                    Case Else
                        tipoFactura = ConstantesModulos.TIPO_FACTURA_COMPLETA
                End Select
            End If

        End If
        cursor.Close()


        ' QR code and URL of the rectified document itself. Both stay as they were when
        ' facturas_electronica has no row for it.
        consulta = "select * from facturas_electronica where idfactura = " & numero_facturaRectificada
        cursor = Principal.bd.ConsultaBD(consulta)

        If cursor.Read Then
            codigoQr = IIf(IsDBNull(cursor("codigo_qr")), "", cursor("codigo_qr"))
            urlQr = IIf(IsDBNull(cursor("url_qr")), "", cursor("url_qr"))
        End If
        cursor.Close()

        ' -1 means abonos_tbai has no id for this credit note yet, so the second QR lookup is
        ' skipped.
        cod_documento = obtenerUltimaFactura()
        If cod_documento > 0 Then
            consulta = "select * from facturas_electronica where idfactura = " & cod_documento

            cursor = Principal.bd.ConsultaBD(consulta)

            If cursor.Read Then
                codigoQrAbono = IIf(IsDBNull(cursor("codigo_qr")), "", cursor("codigo_qr"))
                urlQrAbono = IIf(IsDBNull(cursor("url_qr")), "", cursor("url_qr"))
                hashAbono = IIf(IsDBNull(cursor("")), "", cursor(""))
            End If
            cursor.Close()
        End If

    End Sub

    ''' <summary>
    ''' Returns abonos_tbai.idtbai for numAbono, or -1 when there is no row or the value is null.
    ''' </summary>
    Public Function obtenerUltimaFactura() As Long
        Dim _numFactura As Long = -1
        Dim c As OleDbDataReader = Principal.bd.ConsultaBD("select idtbai from abonos_tbai where num_abono = " & numAbono)
        If c.Read Then
            _numFactura = IIf(IsDBNull(c.Item("idtbai")), -1, c.Item("idtbai"))
        End If
        c.Close()
        Return _numFactura
    End Function

    ''' <summary>
    ''' Reads contador from the cabfactura row with the highest idfactura and returns it minus one.
    ''' With no rows the start value 1 yields 0, and a contador of 57 yields 56.
    ''' </summary>
    Public Function ObtenerNumFacConsecutivo() As Long
        Dim numFactura As Long = 1
        Dim tabla As String = "cabfactura"

        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD("select contador from cabfactura where idfactura = (select max(idfactura) from " & tabla & " )")

        If cursor.Read Then
            numFactura = cursor("contador")
        End If
        cursor.Close()

        numFactura = numFactura - 1

        Return numFactura
    End Function

    ''' <summary>
    ''' Builds the credit note from the invoice or from the boleta, then records the send.
    ''' CrearTicket shows and rethrows any error and CrearFactura has no handler, so a failure means
    ''' GuardarRegistro is not reached.
    ''' </summary>
    Public Sub Enviar()

        If Not ES_BOLETA Then
            CrearFactura()
        Else
            CrearTicket()
        End If

        GuardarRegistro()
    End Sub


    ''' <summary>
    ''' Writes the send status through Update_BD_Local. The where clause appends 1 for an invoice or
    ''' 2 for a boleta right after numAbono, so numAbono 15 gives N_abono=151 or N_abono=152.
    ''' tipoDocumento has to be set first by CrearFactura or CrearTicket.
    ''' </summary>
    Sub GuardarRegistro()
        Dim sql As String = ""
        sql = "update "
        sql += "abonos_tbai"
        sql = sql & " set estado=""Aceptada"" where idtbai=" & cod_documento & ";"
        Dim sqlWhere As String

        sql = sql & " set fecha_envio=#" & Date.Now.ToString("MM/dd/yyyy hh:mm:ss") & ";"

        sql = sql & " set hora=#" & Date.Now.ToString("MM/dd/yyyy hh:mm:ss") & ";"

        sql = sql & " set TipoFac=" & tipoDocumento & ";"

        sqlWhere = "N_abono=" & numAbono & IIf(Not ES_BOLETA, 1, 2)

        Dim n As Integer = Principal.bd.Update_BD_Local(ConstantesModulos.tabla_facturaselectronicas, sql, "", False, sqlWhere, False, "", "", "", -1)

    End Sub

    ''' <summary>
    ''' Sums the absolute base_imp of every lineasot row tied to the rectified document, so signs
    ''' are ignored: rows of -5 and 3 give 8. With no rows the result is 0.
    ''' </summary>
    Private Function ObtenerTotalDescontado() As Double
        Dim totalDesc As Double = 0
        Dim tabla As String = "lineasot"
        Dim consulta As String = "select * from " & tabla & " where numerofactura = " & numero_facturaRectificada
        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(consulta)
        While cursor.Read
            totalDesc += Math.Abs(cursor("base_imp"))
        End While
        cursor.Close()

        Return totalDesc
    End Function

    'Crear factura
    Public Sub CrearFactura()
        ' The call order matters here. CargarEmisor fills serieDocumento, rutaFirma and the
        ' signing data, CargarReceptor needs codigoCliente from DatosFactura, and CargarItems plus
        ' CargarItemRecargoEquivalencia fill the bucket totals read just below.
        Dim EmisoraFE As EmisorPV = CargarEmisor()
        Dim ReceptorFE As ReceptorPV = CargarReceptor()
        Dim items As DataSet = CargarItems()

        ' ObtenerTotalIva combines the normal and RE per-rate tables, so both must be built before
        ' it.
        Dim TotalIVaNormal As DataSet = ObtenerTotalIVANormal()
        Dim items_recargo_equi As DataSet = CargarItemRecargoEquivalencia()
        Dim TotalIvaRecargo As DataSet = ObtenerTotalIvaRecargo()
        Dim TotalIVa As DataSet = ObtenerTotalIva(TotalIVaNormal, TotalIvaRecargo)

        ' Worked example: RE 50, R 100, Rs -20 and RES 0 give sumaPositivos 150, sumaNegativos -20
        ' and importeTotal 130.
        sumaPositivos = baseImponibleRE + baseImponibleR
        sumaNegativos = baseImponibleRs + baseImponibleRES
        importeTotal = sumaPositivos + sumaNegativos
        sumaImportes = totalImporte + totalImporteAbono
        importeTotalInicial = importeTotal
        sumaCuotas = totalCuotaIva + totalCuotaIvaAbono

        Dim totalDescontado As Double = ObtenerTotalDescontado()
        ' The discounted totals go through Double and back to Decimal. With totalBruto 130 and a
        ' discount of 8, totalMenosDescontado is 122.
        totalMenosDescontado = CDec(Convert.ToDouble(totalBruto) - totalDescontado)
        importeTotal = CDec(Convert.ToDouble(importeTotal) - totalDescontado)

        tipoDocumento = ""
        ' Relies on CargarEmisor having found a datemp row, because that is the only place
        ' serieDocumento is assigned.
        If serieDocumento.Length > 0 Then
            tipoDocumento += serieDocumento
        End If

        ' numDocumento is a String, and the comparison and subtraction convert it to a number. "8"
        ' makes cod_documento 7, while a value of 1 or less keeps the id found by DatosFactura.
        numDocumento = FuncionesHistorialModificacioes.ObtenerNumAbonoRectificativo(Principal.bd, numero_facturaRectificada, False)
        If numDocumento > 1 Then
            cod_documento = numDocumento - 1
        End If

        ' Passes the invoice-line totals, not the Abono totals, together with the rectified
        ' document id, "01" and the signature path read by CargarEmisor. The original's expedition
        ' date is formatted as dd/MM/yyyy.
        Dim AbonoRectificativo = New NotaElectronicaPeru("", numDocumento, tipoDocumento, EmisoraFE, ReceptorFE, items, "", baseImponibleRE, baseImponibleRES, baseImponibleR,
                 baseImponibleRs, totalPositivo, totalNegativo, totalBruto, totalImporte, diferenciaImporte, totalCuotaIva, totalConIva, fechaExpedicion.ToString("dd/MM/yyyy"), Date.Now.ToString(), "", "", numero_facturaRectificada, "01", rutaFirma)
        AbonoRectificativo.GenerarDocumento()

    End Sub
    Public Sub CrearTicket()
        ' Same sequence as CrearFactura, but for a boleta. The history lookup passes True, and the
        ' constructor gets an empty string where CrearFactura passes "01". Errors are shown in a
        ' message box and rethrown, so Enviar stops before GuardarRegistro.
        Try

            Dim EmisoraFE As EmisorPV = CargarEmisor()
            Dim ReceptorFE As ReceptorPV = CargarReceptor()
            Dim items As DataSet = CargarItems()

            Dim TotalIVaNormal As DataSet = ObtenerTotalIVANormal()
            Dim items_recargo_equi As DataSet = CargarItemRecargoEquivalencia()
            Dim TotalIvaRecargo As DataSet = ObtenerTotalIvaRecargo()
            Dim TotalIVa As DataSet = ObtenerTotalIva(TotalIVaNormal, TotalIvaRecargo)

            sumaPositivos = baseImponibleRE + baseImponibleR
            sumaNegativos = baseImponibleRs + baseImponibleRES
            importeTotal = sumaPositivos + sumaNegativos
            sumaImportes = totalImporte + totalImporteAbono
            importeTotalInicial = importeTotal
            sumaCuotas = totalCuotaIva + totalCuotaIvaAbono

            Dim totalDescontado As Double = ObtenerTotalDescontado()
            totalMenosDescontado = CDec(Convert.ToDouble(totalBruto) - totalDescontado)
            importeTotal = CDec(Convert.ToDouble(importeTotal) - totalDescontado)

            tipoDocumento = ""
            If serieDocumento.Length > 0 Then
                tipoDocumento += serieDocumento
            End If

            numDocumento = FuncionesHistorialModificacioes.ObtenerNumAbonoRectificativo(Principal.bd, numero_facturaRectificada, True)
            If numDocumento > 1 Then
                cod_documento = numDocumento - 1
            End If

            Dim AbonoRectificativo = New NotaElectronicaPeru("", numDocumento, tipoDocumento, EmisoraFE, ReceptorFE, items, "", baseImponibleRE, baseImponibleRES, baseImponibleR,
                 baseImponibleRs, totalPositivo, totalNegativo, totalBruto, totalImporte, diferenciaImporte, totalCuotaIva, totalConIva, fechaExpedicion.ToString("dd/MM/yyyy"), Date.Now.ToString(), "", "", numero_facturaRectificada, "", rutaFirma)
            AbonoRectificativo.GenerarDocumento()


        Catch ex As Exception
            MsgBox(ex.Message)
            Throw
        End Try

    End Sub
    Public Sub ImprimirTBai()


    End Sub

    ''' <summary>
    ''' Stores, signs and transmits a generated credit-note XML, then writes the QR, hash and server
    ''' status into the credit note's records. rutaFirma, passwordFirma, qr_TBAI, direccionEmisor
    ''' and numDocumento must be set already, so CargarEmisor and CrearFactura or CrearTicket have
    ''' to run first.
    ''' </summary>
    Sub Procesa(ByVal xmlFactura As XmlDocument)
        Dim rutaFactura As String = ruta_almacen_comprobantes & ConstantesModulos.RUTA_FACTURAS_FIRMADAS
        Dim factura As String = numDocumento & ConstantesModulos.EXTENSION_FICHERO_XML
        Dim xml_factura As XmlDocument = xmlFactura
        xml_factura.Save(rutaFactura & factura)

        ' The second write through XmlTextWriter overwrites the file just saved, leaving it
        ' encoded as UTF-8 without a byte order mark.
        Dim writer As New XmlTextWriter(rutaFactura & factura, New UTF8Encoding(False))
        xml_factura.WriteTo(writer)

        '//cerramos la conexion con el fichero
        writer.Close()
        xml_factura = Nothing
        'firmamos el documento 
        Dim rutaCertificado As String = Application.StartupPath & ConstantesModulos.RUTA_FACTURAS_FIRMADAS & rutaFirma
        Dim firmaFac As FirmaPV = New FirmaPV()
        ' The next step loads the signed copy from the input path plus
        ' EXTENSION_FICHERO_SIGNATURE, so the signer must produce that file.
        firmaFac.FirmaXML_Xades(rutaFactura & factura, rutaCertificado, False, passwordFirma, qr_TBAI)

        'cargamos la factura creada
        Dim xml_facturaFirmada As XmlDocument = New XmlDocument()
        xml_facturaFirmada.Load(rutaFactura & factura & ConstantesModulos.EXTENSION_FICHERO_SIGNATURE)

        'obtenemos los valores de las etiquetas para cargar datos del qr
        Dim nROdOCUMENTO As String = xml_facturaFirmada.GetElementsByTagName(ConstantesModulos.NUM_DOCUMENTO_TBAI)(0).InnerText
        ' The QR text is the emitter field, the current time and the first 13 characters of the
        ' document number, each followed by the separator. Left returns the whole number when it
        ' is shorter than 13.
        Dim cadenaQR As String = direccionEmisor & ConstantesModulos.SEPARADOR_VALORES_QR_TBAI & DateTime.Now.ToString() & ConstantesModulos.SEPARADOR_VALORES_QR_TBAI & Left(nROdOCUMENTO, 13) & ConstantesModulos.SEPARADOR_VALORES_QR_TBAI

        Dim urlQR As String = FuncionesComunes.ObtenerWebQr(cadenaQR, tipoDocumento, numero_facturaRectificada, totalBruto, qr_TBAI, erroresValidacionServidorPruebasTicketBai)

        Dim guardarCsv As Boolean = True

        ' Only ESTADO_TBAI_ANULADA clears guardarCsv. Select Case does not fall through in Visual
        ' Basic, so the empty ESTADO_TBAI_PDTE_ANULAR case leaves it True, and so does an empty
        ' qr_TBAI.
        If Not qr_TBAI.Length > 0 Then
        Else
            Select Case qr_TBAI
                Case ConstantesModulos.ESTADO_TBAI_PDTE_ANULAR
                Case ConstantesModulos.ESTADO_TBAI_ANULADA
                    guardarCsv = False
            End Select
        End If


        'Agregamos un caracter final para validar las dos opciones de QR
        Dim fact_caracter As String = ComprobacionQR.CRC8.calculate(cadenaQR)
        cadenaQR += fact_caracter

        Dim n As Integer
        ' Parameterised update in which the two values bind to the ? placeholders in order: the
        ' URL first, then numAbono.
        n = Principal.bd.GrabacionBD("update abonos_tbai set url_qr = ? where idtbai = ?", urlQR, numAbono)

        Dim sql As String = ""
        sql = "update abonos_tbai set hash_TBAI=@" & cadenaQR & ";"
        sql = sql & " set TipoFac=" & tipoDocumento & ";"
        sql = sql & " set fecha_envio=#" & DateTime.Now.ToString("MM/dd/yyyy hh:mm:ss") & ";"
        sql = sql & "@, TicketBai_num= @" & Left(nROdOCUMENTO, 100) & ";"
        sql = sql & " set hora=#" & DateTime.Now.ToString("MM/dd/yyyy hh:mm:ss") & ";"
        Dim sqlWhere As String = "N_abono=" & numAbono
        n = Principal.bd.Update_BD_Local(ConstantesModulos.tabla_facturaselectronicas, sql, "", False, sqlWhere, False, "", "", "", -1)

        ' When sending is allowed, the signed XML text is handed to the reception object and the
        ' document reference is dropped before the request.
        If guardarCsv Then

            Dim recepcionPV = New RecepcionPV()
            recepcionPV.comprobanteXml = xml_facturaFirmada.OuterXml
            xml_facturaFirmada = Nothing

            Dim comunicacion = New ComunicacionPV

            ' EnvioDatosWR fills jsonEnvio, jsonRespuesta and xmlRespuesta. A Nothing xmlRespuesta
            ' leads to the Else branch, so no status is written.
            comunicacion.EnvioDatosWR(rutaCertificado, passwordFirma, recepcionPV, erroresValidacionServidorPruebasTicketBai, qr_TBAI)

            Dim rutaArchivoJsonEnvio As String = ""
            rutaArchivoJsonEnvio = comunicacion.jsonEnvio
            Dim rutaArchivoJsonRespueta As String = ""

            rutaArchivoJsonRespueta = comunicacion.jsonRespuesta

            If Not IsNothing(comunicacion.xmlRespuesta) Then

                comunicacion.xmlRespuesta.Save(rutaFactura & factura & ConstantesModulos.EXTENSION_FICHERO_SIGNATURE_XML)
                ' The first ID_TICKETBAI and ESTADO_TBAI elements of the reply are read, and the
                ' status text is stored unchanged.
                Dim id_ticket_bai = comunicacion.xmlRespuesta.GetElementsByTagName(ConstantesModulos.ID_TICKETBAI)(0).InnerText
                Dim estado As String = comunicacion.xmlRespuesta.GetElementsByTagName(ConstantesModulos.ESTADO_TBAI)(0).InnerText
                Dim estado_text As String = estado

                Dim sqlEstado As String = ""
                sqlEstado = "update "
                sqlEstado += "abonos_tbai"
                sqlEstado = sqlEstado & "@, estado=@" & estado_text & ";"
                Dim sqlWhereAbono As String = "N_abono=" & numAbono
                Dim nEstado As Integer = Principal.bd.Update_BD_Local(ConstantesModulos.tabla_facturaselectronicas, sqlEstado, "", False, sqlWhereAbono, False, "", "", "", -1)

                Principal.bd.GrabacionBD("")
                Dim i As Integer = Principal.bd.GrabacionBD("")

                'Si no esta pendiente de anular copia los ficheros a la ruta definitiva
                If Not estado.Contains(ConstantesModulos.ESTADO_TBAI_PDTE_ANULAR) Then

                    ' Reached only when the status does not contain ESTADO_TBAI_PDTE_ANULAR. The
                    ' saved reply is copied to the definitive folder, and the status is written
                    ' again with the FILE_PDF value appended after two spaces.
                    Dim filePDF As String = comunicacion.xmlRespuesta.GetElementsByTagName(ConstantesModulos.FILE_PDF)(0).InnerText

                    If Not IO.Directory.Exists(Application.StartupPath & ConstantesModulos.RUTA_ALMACEN_COMPROBANTES_DEFINITIVA) Then
                        My.Computer.FileSystem.CreateDirectory(Application.StartupPath & ConstantesModulos.RUTA_ALMACEN_COMPROBANTES_DEFINITIVA)
                    End If

                    ' CopyFile without the overwrite argument throws if the destination already
                    ' exists, so processing the same numDocumento twice stops here.
                    My.Computer.FileSystem.CopyFile(rutaFactura & factura & ConstantesModulos.EXTENSION_FICHERO_SIGNATURE_XML, Application.StartupPath & ConstantesModulos.RUTA_ALMACEN_COMPROBANTES_DEFINITIVA & factura & ConstantesModulos.EXTENSION_FICHERO_SIGNATURE_XML)

                    sqlEstado = "@, estado=@" & estado_text & "  " & filePDF & ";"
                    Dim nPdf As Integer = Principal.bd.Update_BD_Local(ConstantesModulos.tabla_facturaselectronicas, sqlEstado, "", False, sqlWhereAbono, False, "", "", "", -1)

                End If

            Else
                Dim i As Integer = Principal.bd.GrabacionBD("")
                Principal.bd.GrabacionBD("")

            End If


        End If

    End Sub

    ''' <summary>
    ''' Requests an access token with the credentials CargarEmisor read from datemp; before
    ''' CargarEmisor runs, both are empty strings. Errors are shown and rethrown.
    ''' </summary>
    Public Function getToken() As String

        Try

            Dim tokenC As New TokenHaciendaPV()
            tokenC.GetTokenHacienda(usuarioToken, claveToken)

            Return tokenC.accessToken


        Catch e As Exception
            MsgBox(e.Message)
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Reads the first datemp row into an EmisorPV and into the fields other methods use later:
    ''' signing path and password, series, qr_TBAI, token credentials and the emitter text for the
    ''' QR. Returns Nothing when datemp is empty, and in that case none of those fields change.
    ''' </summary>
    Private Function CargarEmisor() As EmisorPV

        Dim EmisorPV As EmisorPV = Nothing

        Dim consulta As String = "select *  from datemp"

        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(consulta)
        If cursor.Read Then

            EmisorPV = New EmisorPV(IIf(IsDBNull(cursor("NIF")), "", cursor("NIF")), IIf(IsDBNull(cursor("Razon")), "", cursor("Razon")), IIf(IsDBNull(cursor("nombre_comercial")), "", cursor("nombre_comercial")),
                                IIf(IsDBNull(cursor("Ciudad")), "", cursor("Ciudad")), IIf(IsDBNull(cursor("cp")), "", cursor("cp")), IIf(IsDBNull(cursor("direccion")), "", cursor("direccion")), IIf(IsDBNull(cursor("observaciones_totales")), "", cursor("observaciones_totales")), IIf(IsDBNull(cursor("Nombre")), "", cursor("Nombre")),
                                IIf(IsDBNull(cursor("Razon")), "", cursor("Razon")), IIf(IsDBNull(cursor("Pais")), "", cursor("Pais")))

            ciudadEmisor = IIf(IsDBNull(cursor("Ciudad")), "", cursor("Ciudad"))
            direccionEmisor = IIf(IsDBNull(cursor("nombre_comercial")), "", cursor("nombre_comercial"))
            cpEmisor = IIf(IsDBNull(cursor("Razon")), "", cursor("Razon"))
            usuarioToken = IIf(IsDBNull(cursor("Nombre")), "", cursor("Nombre"))
            claveToken = IIf(IsDBNull(cursor("Razon")), "", cursor("Razon"))

            rutaFirma = IIf(IsDBNull(cursor("RutaFirmaElectronica")), "", cursor("RutaFirmaElectronica"))
            passwordFirma = IIf(IsDBNull(cursor("Password_FirmaElectronica")), "", cursor("Password_FirmaElectronica"))

            serieDocumento = IIf(IsDBNull(cursor("observaciones_totales")), "", cursor("observaciones_totales"))
            qr_TBAI = IIf(IsDBNull(cursor("direccion")), "", cursor("direccion"))
            ' Falls back to "01" only when Nombre is null.
            nombreEmisor = IIf(IsDBNull(cursor("Nombre")), "01", cursor("Nombre"))

            paisCodigo = IIf(IsDBNull(cursor("Razon")), Constantes.PAIS_ESPAÑA_COD, cursor("Razon"))
            ' Only a value equal to PAIS_ESPAÑA maps to REQ. Every other value maps to
            ' PAIS_CURAZAO_COD, including the null fallback unless that equals PAIS_ESPAÑA.
            If paisCodigo = Constantes.PAIS_ESPAÑA Then
                paisCodigo = ConstantesModulos.REQ
            Else
                paisCodigo = Constantes.PAIS_CURAZAO_COD
            End If

        End If
        cursor.Close()

        Return EmisorPV
    End Function

    ''' <summary>
    ''' Builds the receiver from dclientes_facturae using codigoCliente from DatosFactura, which is
    ''' 0 when the header had none or was not found. With no matching client row, a default receiver
    ''' with NO_IDFISCAL_NO is built and boolNoIdFiscal is False.
    ''' </summary>
    Private Function CargarReceptor() As ReceptorPV
        Dim ReceptorPV As ReceptorPV = Nothing
        Dim Consulta As String = "select * from dclientes_facturae where cliente = " & codigoCliente

        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(Consulta)

        If cursor.Read Then
            nifReceptor = IIf(IsDBNull(cursor("No_idfiscal")), "", cursor("No_idfiscal"))
            tipoDocReceptor = ""

            ' boolNoIdFiscal ends True only when No_idfiscal is non-empty.
            boolNoIdFiscal = True
            If nifReceptor.Length < 1 Then
                nifReceptor = ""
                boolNoIdFiscal = False
            End If
            ' The display name is NIF, two spaces and nombre, then trimmed, so a missing NIF
            ' leaves just the name.
            Dim nombrecliente As String = IIf(IsDBNull(cursor("NIF")), "", cursor("NIF")) & "  " & IIf(IsDBNull(cursor("nombre")), "", cursor("nombre"))
            ReceptorPV = New ReceptorPV(nombrecliente.Trim(), tipoDocReceptor, nifReceptor, ConstantesModulos.LETRAS_ESPAÑOL & " " & ConstantesModulos.LETRAS_SPAIN,
                                        IIf(IsDBNull(cursor("Nombre")), ConstantesModulos.LETRAS_ESPAÑOL & " " & ConstantesModulos.LETRAS_SPAIN, cursor("Nombre")),
                                        IIf(IsDBNull(cursor("Razon")), ConstantesModulos.LETRAS_ESPAÑOL & " " & ConstantesModulos.LETRAS_SPAIN, cursor("Razon")),
                                        IIf(IsDBNull(cursor("Pais")), "", cursor("Pais")), IIf(IsDBNull(cursor("")), "", cursor("")))
        Else
            boolNoIdFiscal = False
            ReceptorPV = New ReceptorPV(ConstantesModulos.LETRAS_NOMBRE_RECEPTOR, Constantes.NO_IDFISCAL_NO, "", ConstantesModulos.LETRAS_ESPAÑOL & " " & ConstantesModulos.LETRAS_SPAIN, ConstantesModulos.LETRAS_ESPAÑOL & " " & ConstantesModulos.LETRAS_SPAIN, ConstantesModulos.LETRAS_ESPAÑOL & " " & ConstantesModulos.LETRAS_SPAIN, "", "")
        End If

        Return ReceptorPV
    End Function

    ''' <summary>
    ''' Builds the Items table for the rectified lines with their amounts sign-flipped, and adds
    ''' every line into the invoice bucket fields and totals. The lines come from lineasfactura,
    ''' from lineasbol for a boleta, or from hlineasfactura for a historical version.
    ''' </summary>
    Private Function CargarItems() As DataSet

        Dim tabla As String = "lineasfactura "
        If ES_BOLETA Then
            tabla = "lineasbol"
        End If
        Dim items As DataSet
        items = New DataSet()

        Dim tablaAcu As DataTable
        tablaAcu = items.Tables.Add("Items")

        'Añadimos columnas al datatable
        Dim col0 As DataColumn
        col0 = tablaAcu.Columns.Add(ConstantesModulos.NUM_LINEA_COLUMNA_DB)
        Dim col As DataColumn
        col = tablaAcu.Columns.Add(ConstantesModulos.CODIGO_FE_DB)

        Dim col1 As DataColumn
        col1 = tablaAcu.Columns.Add(ConstantesModulos.CANTIDAD_DB)
        Dim col2 As DataColumn
        col2 = tablaAcu.Columns.Add(ConstantesModulos.PRECIO_DB)
        Dim col3 As DataColumn
        col3 = tablaAcu.Columns.Add(ConstantesModulos.DESCRIPCION_DB)
        Dim col4 As DataColumn
        col4 = tablaAcu.Columns.Add(ConstantesModulos.DESCUENTO_DB)

        Dim col6 As DataColumn
        col6 = tablaAcu.Columns.Add(ConstantesModulos.PVP_DB)

        Dim colSubTotalPVP As DataColumn
        colSubTotalPVP = tablaAcu.Columns.Add(ConstantesModulos.SUB_TOTAL_PVP_DB)
        Dim col7 As DataColumn
        col7 = tablaAcu.Columns.Add(ConstantesModulos.BASE_IMPONIBLE_DB)

        tablaAcu.Columns.Add(ConstantesModulos.TIPO_iva_item_DB)
        Dim col10 As DataColumn
        col10 = tablaAcu.Columns.Add(ConstantesModulos.CUOTA_IVA_DB)
        Dim col11 As DataColumn
        col11 = tablaAcu.Columns.Add(ConstantesModulos.TIPO_PRODUCTO_COLUMNA_DB)

        Dim col13 As DataColumn
        col13 = tablaAcu.Columns.Add(ConstantesModulos.PORCENTAJE_RE_DB)

        tablaAcu.Columns.Add(ConstantesModulos.CUOTA_RECARGO_DB)
        Dim col15 As DataColumn
        col15 = tablaAcu.Columns.Add(ConstantesModulos.COLUMNA_PCTIMPUESTOS)
        Dim col16 As DataColumn
        col16 = tablaAcu.Columns.Add(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL)

        Dim i As Integer = 1
        Dim consulta As String = "select * from " & tabla & " where numerofactura = " & numero_facturaRectificada
        If ultima_modificacion > 0 Then
            consulta = "select * from hlineasfactura where numerofactura = " & numero_facturaRectificada & " and idhistorialfactura= " & ultima_modificacion
        End If

        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(consulta)
        While cursor.Read

            ' Both helpers treat tax as included regardless of ImpuestoIncluido. Example: precio
            ' 12.10 at 21 gives dblCuo 2.1, so PVP becomes (12.10 - 2.1) * -1 = -10.00.
            Dim dblCuo As Double = ObtenerValorImpuesto(True, cursor("precio"), cursor("pct_impuesto"))
            Dim bi As Double = ObtenerValorImpuesto(True, cursor("importe"), cursor("pct_impuesto"))
            Dim newRow9 As DataRow = tablaAcu.NewRow()
            newRow9(ConstantesModulos.NUM_LINEA_COLUMNA_DB) = i
            newRow9(ConstantesModulos.CODIGO_FE_DB) = ObtenerTipoProducto(cursor("cod_producto"))
            newRow9(ConstantesModulos.CANTIDAD_DB) = cursor("cantidad")
            newRow9(ConstantesModulos.PRECIO_DB) = cursor("precio")
            newRow9(ConstantesModulos.DESCRIPCION_DB) = ""
            newRow9(ConstantesModulos.DESCUENTO_DB) = cursor("descuento")
            ' FormatNumber returns text with two decimals, so the amount columns hold strings
            ' rather than numbers.
            newRow9(ConstantesModulos.PVP_DB) = FormatNumber((cursor("precio") - dblCuo) * -1, 2)

            ' The subtotal is the amount by which precio times cantidad exceeds importe, negated.
            ' Precio 10, cantidad 3 and importe 27 give -3.00.
            newRow9(ConstantesModulos.SUB_TOTAL_PVP_DB) = FormatNumber((cursor("precio") * cursor("cantidad") - cursor("importe")) * -1, 2)

            newRow9(ConstantesModulos.BASE_IMPONIBLE_DB) = FormatNumber(cursor("importe") - bi, 2)

            newRow9(ConstantesModulos.TIPO_iva_item_DB) = ""
            newRow9(ConstantesModulos.CUOTA_IVA_DB) = cursor("precio") * cursor("cantidad") - cursor("")

            newRow9(ConstantesModulos.TIPO_PRODUCTO_COLUMNA_DB) = 2
            newRow9(ConstantesModulos.PORCENTAJE_RE_DB) = cursor("pct_impuesto")
            newRow9(ConstantesModulos.CUOTA_RECARGO_DB) = FormatNumber(cursor("total_iva") * -1, 2)
            newRow9(ConstantesModulos.COLUMNA_PCTIMPUESTOS) = IIf(ImpuestoIncluido, cursor("precio") * cursor("cantidad"), cursor("precio") * cursor("cantidad") + cursor("total_iva"))


            ' A line whose importe is exactly 0 goes to the negative bucket of its group.
            If cursor("pct_impuesto") = ConstantesModulos.REQ Then
                If cursor("importe") > 0 Then
                    baseImponibleRE += cursor("importe")
                Else
                    baseImponibleRES += cursor("importe")
                End If
            Else
                If cursor("importe") > 0 Then
                    baseImponibleR += cursor("importe")
                Else
                    baseImponibleRs += cursor("importe")
                End If
            End If

            ' Rate 12 gives COLUMNA_CLAVEREGIMENESPECIAL 2, rate 14 gives 3 and any other rate
            ' gives 0. The comparison is on the Double value, so 12.0 also matches.
            Dim potencial As Double = cursor("pct_impuesto")
            Select Case potencial
                Case 12
                    newRow9(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL) = 2
                Case 14
                    newRow9(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL) = 3
                Case Else
                    newRow9(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL) = 0
            End Select

            totalImporte += cursor("importe")
            totalCuotaIva += cursor("total_iva")

            tablaAcu.Rows.Add(newRow9)
            i += 1

        End While

        cursor.Close()

        ' Every line's importe lands in exactly one bucket and also in totalImporte. On a fresh
        ' instance totalBruto therefore equals totalImporte, diferenciaImporte is 0 and
        ' totalConIva equals totalCuotaIva. Calling this again on the same instance adds the lines
        ' a second time.
        totalPositivo = baseImponibleRE + baseImponibleR
        totalNegativo = baseImponibleRs + baseImponibleRES
        totalBruto = totalPositivo + totalNegativo
        diferenciaImporte = totalBruto - totalImporte
        totalConIva = diferenciaImporte + totalCuotaIva

        Return items
    End Function

    ''' <summary>
    ''' Builds a per-rate table of base and tax quota for the normal-rate lines of the invoice or
    ''' boleta, reading the historical version when ultima_modificacion is above 0. Values are
    ''' stored as FormatNumber text with two decimals, and ObtenerTotalIva converts them back for
    ''' arithmetic.
    ''' </summary>
    Private Function ObtenerTotalIVANormal() As DataSet

        Dim c As String = "lineasfactura "
        Dim cab As String = "cabfactura"
        Dim campo As String = ""

        If ES_BOLETA Then
            c = "lineasbol"
            cab = "febol"
        End If

        Dim totales As DataSet
        totales = New DataSet()
        Dim tablaAcu As DataTable
        tablaAcu = totales.Tables.Add(ConstantesModulos.TABLA_ITEMS)

        'Añadimos columnas al datatable
        Dim col0 As DataColumn
        col0 = tablaAcu.Columns.Add(ConstantesModulos.COLUMNA_IVA_ITEM_DB)
        Dim col1 As DataColumn
        col1 = tablaAcu.Columns.Add(ConstantesModulos.CODIGO_ITEMS_DB)
        tablaAcu.Columns.Add(ConstantesModulos.COLUMNA_CUOTAIVA_DB)

        Dim i As Integer = 1

        Dim consulta As String = "select SUM(" & c & ".unidades * " & c & ".precio) as base, " & c & ".pct_impuesto as porcentaje, tipoiva from " & cab & c & "." & campo & cab & c & "." & campo & numero_facturaRectificada

        If ultima_modificacion > 0 Then
            c = ""
            cab = ""
            consulta = "select SUM(" & c & ".unidades * " & c & ".precio) as base, " & c & ".pct_impuesto as porcentaje, tipoiva from " & cab & c & cab & c & "." & campo & numero_facturaRectificada & c & ultima_modificacion
        End If

        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(consulta)
        While cursor.Read

            Dim r As DataRow = tablaAcu.NewRow()
            Dim cuota_iva As Double = cursor("")
            Dim base_iva As Double = cursor("base_imp")
            r(ConstantesModulos.COLUMNA_IVA_ITEM_DB) = cursor("porcentaje")
            r(ConstantesModulos.CODIGO_ITEMS_DB) = FormatNumber(base_iva, 2)
            r(ConstantesModulos.COLUMNA_CUOTAIVA_DB) = FormatNumber(cuota_iva, 2)

            tablaAcu.Rows.Add(r)
            i += 1

        End While

        cursor.Close()


        Return totales


    End Function

    ''' <summary>
    ''' Returns the first column of the CONSULTAR_TIPO_PRODUCTO query for the product, or
    ''' ARTICULO_TEXT_PREDEFINIDO when there is no row or the value is null. The result is cut to at
    ''' most two characters, so ABC becomes AB.
    ''' </summary>
    Public Function ObtenerTipoProducto(ByVal cod As Long) As String
        Dim tipo As String = ConstantesModulos.ARTICULO_TEXT_PREDEFINIDO
        Dim consulta As String = ConstantesModulos.CONSULTAR_TIPO_PRODUCTO & cod
        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(consulta)

        If cursor.Read Then
            tipo = IIf(IsDBNull(cursor(0)), ConstantesModulos.ARTICULO_TEXT_PREDEFINIDO, cursor(0))
        End If
        cursor.Close()

        If tipo.Length > 2 Then
            tipo = tipo.Substring(0, 2)
        End If
        Return tipo
    End Function

    ''' <summary>
    ''' Runs the same query as ObtenerTipoProducto but returns the second column, defaulting to "01"
    ''' and cut to two characters.
    ''' </summary>
    Public Function ObtenerCodigoImpuesto(ByVal cod As Long) As String
        Dim tipo As String = "01"
        Dim consulta As String = ConstantesModulos.CONSULTAR_TIPO_PRODUCTO & cod
        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(consulta)

        If cursor.Read Then
            tipo = IIf(IsDBNull(cursor(1)), "01", cursor(1))
        End If
        cursor.Close()

        If tipo.Length > 2 Then
            tipo = tipo.Substring(0, 2)
        End If
        Return tipo
    End Function

    ''' <summary>
    ''' Builds a second Items table: first the rectified lines with their signs kept, then the
    ''' credit note's own lines filtered by numAbono. Only the credit-note lines feed the Abono
    ''' buckets, totalImporteAbono and totalCuotaIvaAbono. CrearFactura and CrearTicket read those
    ''' through sumaImportes and sumaCuotas.
    ''' </summary>
    Private Function CargarItemRecargoEquivalencia() As DataSet
        Dim tabla As String = "lineasfactura "

        Dim items As DataSet
        items = New DataSet()

        Dim tablaAcu As DataTable
        tablaAcu = items.Tables.Add("Items")

        'Añadimos columnas al datatable
        Dim col0 As DataColumn
        col0 = tablaAcu.Columns.Add(ConstantesModulos.NUM_LINEA_COLUMNA_DB)
        Dim col1 As DataColumn
        col1 = tablaAcu.Columns.Add(ConstantesModulos.CODIGO_FE_DB)
        Dim col2 As DataColumn
        col2 = tablaAcu.Columns.Add(ConstantesModulos.CANTIDAD_DB)
        Dim col3 As DataColumn
        col3 = tablaAcu.Columns.Add(ConstantesModulos.PRECIO_DB)
        Dim col4 As DataColumn
        col4 = tablaAcu.Columns.Add(ConstantesModulos.DESCRIPCION_DB)
        Dim col5 As DataColumn
        col5 = tablaAcu.Columns.Add(ConstantesModulos.DESCUENTO_DB)
        Dim col6 As DataColumn
        col6 = tablaAcu.Columns.Add(ConstantesModulos.PVP_DB)
        tablaAcu.Columns.Add(ConstantesModulos.SUB_TOTAL_PVP_DB)
        Dim col8 As DataColumn
        col8 = tablaAcu.Columns.Add(ConstantesModulos.BASE_IMPONIBLE_DB)
        Dim col9 As DataColumn
        col9 = tablaAcu.Columns.Add(ConstantesModulos.TIPO_iva_item_DB)
        Dim col10 As DataColumn
        col10 = tablaAcu.Columns.Add(ConstantesModulos.CUOTA_IVA_DB)
        Dim col11 As DataColumn
        col11 = tablaAcu.Columns.Add(ConstantesModulos.TIPO_PRODUCTO_COLUMNA_DB)
        Dim col12 As DataColumn
        col12 = tablaAcu.Columns.Add(ConstantesModulos.PORCENTAJE_RE_DB)
        Dim col13 As DataColumn
        col13 = tablaAcu.Columns.Add(ConstantesModulos.CUOTA_RECARGO_DB)
        tablaAcu.Columns.Add(ConstantesModulos.COLUMNA_PCTIMPUESTOS)
        Dim col15 As DataColumn
        col15 = tablaAcu.Columns.Add(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL)

        tabla = "lineasfactura "
        If ES_BOLETA Then
            tabla = "lineasbol"
        End If

        'Carga de las lineas de factura
        Dim i As Integer = 1
        Dim consulta As String = "select * from " & tabla & " where numerofactura = " & numero_facturaRectificada
        If ultima_modificacion > 0 Then
            consulta = "select * from hlineasfactura where numerofactura = " & numero_facturaRectificada & " and idhistorialfactura= " & ultima_modificacion
        End If

        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(consulta)
        While cursor.Read

            Dim dblCuo As Double = ObtenerValorImpuesto(True, cursor("precio"), cursor("pct_impuesto"))
            Dim dblCuo1 As Double = ObtenerValorImpuesto(True, cursor("importe"), cursor("pct_impuesto"))

            Dim newRow9 As DataRow = tablaAcu.NewRow()
            newRow9(ConstantesModulos.NUM_LINEA_COLUMNA_DB) = i
            newRow9(ConstantesModulos.CODIGO_FE_DB) = ObtenerTipoProducto(cursor("cod_producto"))
            newRow9(ConstantesModulos.CANTIDAD_DB) = cursor("cantidad")
            newRow9(ConstantesModulos.PRECIO_DB) = cursor("precio")
            newRow9(ConstantesModulos.DESCRIPCION_DB) = ""
            newRow9(ConstantesModulos.DESCUENTO_DB) = cursor("descuento")

            ' Unlike CargarItems, PVP and subtotal keep their sign here.
            newRow9(ConstantesModulos.PVP_DB) = FormatNumber(cursor("precio") - dblCuo, 2)

            newRow9(ConstantesModulos.SUB_TOTAL_PVP_DB) = FormatNumber(cursor("precio") * cursor("cantidad") - cursor("importe"), 2)

            newRow9(ConstantesModulos.BASE_IMPONIBLE_DB) = FormatNumber(cursor("importe") - dblCuo1, 2)

            newRow9(ConstantesModulos.TIPO_iva_item_DB) = ""
            newRow9(ConstantesModulos.CUOTA_IVA_DB) = cursor("precio") * cursor("cantidad") - cursor("")

            newRow9(ConstantesModulos.TIPO_PRODUCTO_COLUMNA_DB) = 2
            newRow9(ConstantesModulos.PORCENTAJE_RE_DB) = cursor("pct_impuesto")
            newRow9(ConstantesModulos.CUOTA_RECARGO_DB) = FormatNumber(cursor("total_iva"), 2)
            newRow9(ConstantesModulos.COLUMNA_PCTIMPUESTOS) = IIf(ImpuestoIncluido, cursor("precio") * cursor("cantidad"), cursor("precio") * cursor("cantidad") + cursor("total_iva"))

            Dim potencial As Double = cursor("pct_impuesto")
            Select Case potencial
                Case 12
                    newRow9(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL) = 2
                Case 14
                    newRow9(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL) = 3
                Case Else
                    newRow9(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL) = 0
            End Select

            tablaAcu.Rows.Add(newRow9)
            i += 1
        End While

        cursor.Close()

        'Carga de las lineas del abono
        tabla = "lineasfactura "
        ' The credit-note lines are always read from lineasfactura, even for a boleta, and their
        ' numbering restarts at 1.
        i = 1
        consulta = "select * from " & tabla & " where numerofactura = " & numAbono

        cursor = Principal.bd.ConsultaBD(consulta)
        While cursor.Read

            Dim dblCuo As Double = ObtenerValorImpuesto(True, cursor("precio"), cursor("pct_impuesto"))
            Dim dblCuo1 As Double = ObtenerValorImpuesto(True, cursor("importe"), cursor("pct_impuesto"))

            Dim newRow As DataRow = tablaAcu.NewRow()
            newRow(ConstantesModulos.NUM_LINEA_COLUMNA_DB) = i
            newRow(ConstantesModulos.CODIGO_FE_DB) = ObtenerTipoProducto(cursor("cod_producto"))
            newRow(ConstantesModulos.CANTIDAD_DB) = cursor("cantidad")
            newRow(ConstantesModulos.PRECIO_DB) = cursor("precio")
            newRow(ConstantesModulos.DESCRIPCION_DB) = ""
            newRow(ConstantesModulos.DESCUENTO_DB) = cursor("descuento")

            newRow(ConstantesModulos.PVP_DB) = FormatNumber(cursor("precio") - dblCuo, 2)

            ' For credit-note lines the subtotal is just importe, not the price-times-quantity
            ' difference used for the rectified lines.
            newRow(ConstantesModulos.SUB_TOTAL_PVP_DB) = FormatNumber(cursor("importe"), 2)

            newRow(ConstantesModulos.BASE_IMPONIBLE_DB) = FormatNumber(cursor("importe") - dblCuo1, 2)

            newRow(ConstantesModulos.TIPO_iva_item_DB) = ""
            newRow(ConstantesModulos.CUOTA_IVA_DB) = cursor("precio") * cursor("cantidad") - cursor("")

            newRow(ConstantesModulos.TIPO_PRODUCTO_COLUMNA_DB) = 2
            newRow(ConstantesModulos.PORCENTAJE_RE_DB) = cursor("pct_impuesto")
            newRow(ConstantesModulos.CUOTA_RECARGO_DB) = FormatNumber(cursor("total_iva"), 2)
            newRow(ConstantesModulos.COLUMNA_PCTIMPUESTOS) = IIf(ImpuestoIncluido, cursor("precio") * cursor("cantidad"), cursor("precio") * cursor("cantidad") + cursor("total_iva"))

            If cursor("pct_impuesto") = ConstantesModulos.REQ Then
                If cursor("importe") > 0 Then
                    baseImponibleREAbono += cursor("importe")
                Else
                    baseImponibleRESAbono += cursor("importe")
                End If

            Else
                If cursor("importe") > 0 Then
                    baseImponibleRAbono += cursor("importe")
                Else
                    baseImponibleRsAbono += cursor("importe")
                End If

            End If

            Dim potencial As Double = cursor("pct_impuesto")
            Select Case potencial
                Case 12
                    newRow(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL) = 2
                Case 14
                    newRow(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL) = 3
                Case Else
                    newRow(ConstantesModulos.COLUMNA_CLAVEREGIMENESPECIAL) = 0
            End Select

            totalImporteAbono += cursor("importe")
            totalCuotaIvaAbono += cursor("total_iva")

            tablaAcu.Rows.Add(newRow)
            i += 1
        End While
        cursor.Close()

        'CALCULO DE TOTALES PARA EL PIE
        totalPositivoAbono = baseImponibleREAbono + baseImponibleRAbono
        ' totalBaseAbono equals totalBrutoAbono, and adding the accumulated quota gives
        ' totalConIvaAbono. Bases of 40 and -10 with a quota of 6.3 give 30 and 36.3.
        totalNegativoAbono = baseImponibleRsAbono + baseImponibleRESAbono
        totalBrutoAbono = totalPositivoAbono + totalNegativoAbono
        totalBaseAbono = totalBrutoAbono
        totalConIvaAbono = totalBaseAbono + totalCuotaIvaAbono

        Return items
    End Function

    ''' <summary>
    ''' Per-rate base and quota for the RE lines, stored as absolute values formatted to two
    ''' decimals so that ObtenerTotalIva can subtract them from the normal rows.
    ''' </summary>
    Private Function ObtenerTotalIvaRecargo() As DataSet
        Dim c As String = ConstantesModulos.TABLA_LINEAS_FAC
        Dim campo As String = ""

        Dim totales As DataSet
        totales = New DataSet()
        Dim tablaAcu As DataTable
        tablaAcu = totales.Tables.Add(ConstantesModulos.TABLA_ITEMS)

        'Añadimos columnas al datatable
        Dim col0 As DataColumn
        col0 = tablaAcu.Columns.Add(ConstantesModulos.COLUMNA_IVA_ITEM_DB)
        Dim col1 As DataColumn
        col1 = tablaAcu.Columns.Add(ConstantesModulos.CODIGO_ITEMS_DB)
        Dim col2 As DataColumn
        col2 = tablaAcu.Columns.Add(ConstantesModulos.COLUMNA_CUOTAIVA_DB)

        Dim i As Integer = 1
        Dim consulta As String = ""
        consulta = "select SUM(" & c & ".unidades * " & c & c & "." & campo & numero_facturaRectificada

        Dim cursor As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(consulta)
        While cursor.Read
            Dim r As DataRow = tablaAcu.NewRow()
            Dim cuota_iva As Double = Math.Abs(cursor(""))
            Dim base_iva As Double = Math.Abs(cursor("base_imp"))
            r(ConstantesModulos.COLUMNA_IVA_ITEM_DB) = cursor("porcentaje")
            r(ConstantesModulos.CODIGO_ITEMS_DB) = FormatNumber(base_iva, 2)
            r(ConstantesModulos.COLUMNA_CUOTAIVA_DB) = FormatNumber(cuota_iva, 2)

            tablaAcu.Rows.Add(r)
            i += 1
        End While

        cursor.Close()

        Return totales
    End Function

    ''' <summary>
    ''' Merges the normal and RE per-rate tables by comparing every normal row with every RE row.
    ''' With no RE rows the inner loop never runs and the result is empty. With several RE rows,
    ''' each normal row yields one output row per RE row.
    ''' </summary>
    Private Function ObtenerTotalIva(ByVal dsNormales As DataSet, ByVal dsRE As DataSet) As DataSet
        Dim ds As DataSet = New DataSet()
        Dim dt As DataTable = ds.Tables.Add(ConstantesModulos.TABLA_ITEMS)
        Dim col0 As DataColumn = dt.Columns.Add(ConstantesModulos.COLUMNA_IVA_ITEM_DB)
        Dim col1 As DataColumn = dt.Columns.Add(ConstantesModulos.CODIGO_ITEMS_DB)
        Dim col2 As DataColumn = dt.Columns.Add(ConstantesModulos.COLUMNA_CUOTAIVA_DB)

        For Each fila1 As DataRow In dsNormales.Tables(ConstantesModulos.TABLA_ITEMS).Rows

            For Each fila2 As DataRow In dsRE.Tables(ConstantesModulos.TABLA_ITEMS).Rows
                If fila1(ConstantesModulos.COLUMNA_IVA_ITEM_DB) = fila2(ConstantesModulos.COLUMNA_IVA_ITEM_DB) Then
                    Dim fly As DataRow = dt.NewRow()
                    fly(ConstantesModulos.COLUMNA_IVA_ITEM_DB) = fila1(ConstantesModulos.COLUMNA_IVA_ITEM_DB)
                    ' Matching rates: the quota is taken from the base difference, and the net
                    ' base is that difference minus the quota. With ImpuestoIncluido, bases 150
                    ' and 29 at rate 21 give a difference of 121, a quota of 21 and a base of
                    ' 100.00.
                    Dim baseDif As Double = fila1(ConstantesModulos.CODIGO_ITEMS_DB) - fila2(ConstantesModulos.CODIGO_ITEMS_DB)
                    Dim cuota As Double = ObtenerValorImpuesto(ImpuestoIncluido, fila1(ConstantesModulos.CODIGO_ITEMS_DB) - fila2(ConstantesModulos.CODIGO_ITEMS_DB), fila1(ConstantesModulos.COLUMNA_IVA_ITEM_DB))
                    fly(ConstantesModulos.COLUMNA_CUOTAIVA_DB) = FormatNumber(cuota, 2)
                    fly(ConstantesModulos.CODIGO_ITEMS_DB) = FormatNumber(baseDif - cuota, 2)

                    dt.Rows.Add(fly)
                Else
                    ' Different rates: the normal base alone is split the same way. Without
                    ' ImpuestoIncluido, 100 at rate 21 gives a quota of 21 and a base of 79.00.
                    Dim fly As DataRow = dt.NewRow()
                    fly(ConstantesModulos.COLUMNA_IVA_ITEM_DB) = fila1(ConstantesModulos.COLUMNA_IVA_ITEM_DB)
                    Dim baseLinea As Double = fila1(ConstantesModulos.CODIGO_ITEMS_DB)
                    Dim cuota As Double = ObtenerValorImpuesto(ImpuestoIncluido, fila1(ConstantesModulos.CODIGO_ITEMS_DB), fila1(ConstantesModulos.COLUMNA_IVA_ITEM_DB))
                    fly(ConstantesModulos.COLUMNA_CUOTAIVA_DB) = FormatNumber(cuota, 2)
                    fly(ConstantesModulos.CODIGO_ITEMS_DB) = FormatNumber(baseLinea - cuota, 2)

                    dt.Rows.Add(fly)
                End If
            Next

        Next

        Return ds
    End Function

    ''' <summary>
    ''' With tax included, returns the tax contained in base as base - base / (1 + rate/100);
    ''' otherwise returns base * rate/100. The result is rounded to three decimals with Math.Round's
    ''' default to-even rule. Example: 10 at 21 gives 1.736 when included and 2.1 when excluded. A
    ''' rate of 0 gives 0 either way.
    ''' </summary>
    Public Function ObtenerValorImpuesto(ByVal impuestoIncluido As Boolean, ByVal base As Double, ByVal tipoImpuesto As Double) As Double
        Dim v As Double = 0

        If impuestoIncluido Then
            v = base - (base / (1 + (tipoImpuesto / 100)))
        Else
            v = base * (tipoImpuesto / 100)
        End If

        v = Math.Round(v, 3)

        Return v
    End Function

End Class

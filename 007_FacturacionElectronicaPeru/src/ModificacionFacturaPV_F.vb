' Builds and submits an electronic rectification note for a sale or ticket that has had a return
' ("abono"). The constructors store the sale and abono numbers and create working folders, then
' DatosFactura loads header data from the sale (or its latest modified copy in ventas_F), from the
' abono and from ventas_Modificaciones_F. Enviar picks CrearFactura or CrearTicket, which gather
' emitter, receiver and per-line detail, pass the accumulated cab* totals to NotaElectronicaPeru,
' and then GuardarRegistro marks the tracking row as sent. Procesa takes a built XmlDocument,
' saves and signs it, stores QR and hash data and, unless ArchivoQr is "D", sends it and records
' the reply. Certificate, password, NIF and archivoQr are filled only by CrearEmisor, so it has to
' run before Procesa signs and sends.
Imports System.Xml
Public Class ModificacionFacturaPV_F
    Private numeroAbono As String
    Private numFactura As String
    ''' <summary>
    ''' Kept as text. CrearFactura and CrearTicket compare it with a number, and Procesa uses it as
    ''' the file-name prefix, so it must always hold a numeric string.
    ''' </summary>
    Private numAbonoRectificativo As String = "0"
    Private numAbonoTexto As String
    Private urlApi As String = "https://facturacion.example/api"
    ''' <summary>
    ''' Overwritten by the UsuarioSol and ClaveSol columns whenever CrearEmisor finds a
    ''' ConfiguracionPV row. getToken sends whatever these fields hold at the time of the call.
    ''' </summary>
    Private nifApi As String = "USUARIO_API"
    Private pwdApi As String = "CLAVE_API"
    Private certificadoFirmaPv As String
    Private passwordCertificado As String
    ''' <summary>
    ''' Filled by CrearEmisor. CrearFactura and CrearTicket call CrearEmisor first and only then
    ''' read its Length.
    ''' </summary>
    Private numFacEmitido As String
    ''' <summary>
    ''' Running totals over the original sale lines, filled by CrearImpuestos. They start at zero
    ''' and are only ever added to, so CrearImpuestos must run once per instance; a second call
    ''' would double every total.
    ''' </summary>
    Private cabBaseImp0 As Decimal
    Private cabBaseImp21 As Decimal
    Private cabBaseImp10 As Decimal
    Private cabTotalImp0 As Decimal
    Private cabTotalImp21 As Decimal
    Private cabTotalImp10 As Decimal
    Private cabIGICTotal As Decimal
    Private cabIGICTotal21 As Decimal
    Private cabIGICTotal10 As Decimal
    Private cabIGICTotalCuota As Decimal
    Private cabTotal As Decimal
    ''' <summary>
    ''' Same totals for the abono lines, accumulated by ImpuestosMensaje with the same
    ''' once-per-instance rule.
    ''' </summary>
    Private abonoBaseImp0 As Decimal
    Private abonoBaseImp21 As Decimal
    Private abonoBaseImp10 As Decimal
    Private abonoTotalImp0 As Decimal
    Private abonoTotalImp21 As Decimal
    Private abonoTotalImp10 As Decimal
    Private abonoIGICTotal As Decimal
    Private abonoIGICTotal21 As Decimal
    Private abonoIGICTotal10 As Decimal
    Private abonoIGICTotalCuota As Decimal
    Private abonoTotal As Decimal
    Private finalBaseImp0 As Decimal
    Private finalBaseImp21 As Decimal
    Private finalBaseImp10 As Decimal
    Private finalTotalImp0 As Decimal
    Private finalTotalImp21 As Decimal
    Private finalTotalImp10 As Decimal
    Private finalIGICTotal As Decimal
    Private finalIGICTotal21 As Decimal
    Private finalIGICTotal10 As Decimal
    Private finalIGICTotalCuota As Decimal
    Private finalTotal As Decimal
    ''' <summary>
    ''' Set from the sale's ImpuestoIncluido column in DatosFactura. It decides whether line prices
    ''' are treated as tax-inclusive in the line builders and in CrearImpuestoTotales.
    ''' </summary>
    Public ImpuestoIncluido As Boolean
    Private fecha As Date
    ''' <summary>
    ''' Starts as "Abono". CrearFactura or CrearTicket replace it before GuardarRegistro and Procesa
    ''' write it to the tracking row.
    ''' </summary>
    Private descFacturaVisible As String = "Abono"
    Private tipoOperacion As String = "01"
    Private tipoNota As String = "01"
    Private mensajeRespuesta As String = ""
    Private idFactura As String = "-"
    Private direccionEmisor As String = "-"
    Private nifEmisor As String = "00000000000"
    Private razonEmisor As String
    ''' <summary>
    ''' FormaDeVenta of the sale (anterior) and of the abono (posterior). numFormAnterior is also
    ''' used as the Clientes Id in CrearReceptor.
    ''' </summary>
    Private numFormAnterior As Integer
    Private numFormPosterior As Integer
    Private cifCliente As String = "00000000"
    Private tipoDocumentoCliente As String
    ''' <summary>
    ''' Root of the generated XML and response files. Procesa writes into its documentos_pv
    ''' subfolder.
    ''' </summary>
    Private carpetaDocumentos As String = Application.StartupPath + "\DocumentosPV"
    Private esBoleta As Boolean = False
    Private Impresora As String
    Private numCaracteres As Integer
    Private TipoImpresora As String
    Private cfImp As String
    Private cfDev As String
    Private Puerto As String
    Private secuenciaCorte As String
    Private numDecimales As Integer = 2
    Private IderminalFiscal As String
    ''' <summary>
    ''' Taken from the constructor's _imprimir argument. Procesa calls ImprimirTBai only when this
    ''' is True.
    ''' </summary>
    Private pulsadoBoton As Boolean = False
    Private numCopiasPV As Integer = 1
    Private clienteIdentificado As Boolean = False
    ''' <summary>
    ''' -1 means no number has been found yet. DatosFactura sets it from obtenerUltimaFactura,
    ''' CrearFactura or CrearTicket may replace it with the rectification number minus one, and
    ''' GuardarRegistro stores the final value.
    ''' </summary>
    Private numAbonoRectificativoFinal As Long = -1
    Private TipoAbonoAbonado As String = ""
    Private TicketCargado As String = ""
    Private TipoAbono As String = ""
    Private importeAbono As Decimal
    Private impuestoAbono As Decimal
    Private serieAbonoFactura As String
    Private tipoAbonoFactura As String
    ''' <summary>
    ''' Stays "NINGUNA" unless DatosFactura finds that the sale's FormaDeVenta differs from the
    ''' abono's and the sale's value is positive.
    ''' </summary>
    Private facturaCortesia As String = "NINGUNA"
    Private cfProducto As String = "-"
    Private cfcodigoTicketBaiAnterior As String = ""
    Private pruebas As Boolean = False
    Private archivoQr As String = ""
    ''' <summary>
    ''' -1 or 0 means the sale has no modified copy. A positive value switches header and line
    ''' queries to ventas_F / ventas_lineas_F filtered by Serie_F.
    ''' </summary>
    Private numFacturaSimplificada As Long = -1
    Private codigoSucursal As String = "01"
    ''' <summary>
    ''' Read from ClaveSol by CrearEmisor and then reduced to "SI" or "NO".
    ''' </summary>
    Private modoEnvio As String = "0"

    ''' <summary>
    ''' Constructor for callers that do not print. It stores the identifiers first because
    ''' DatosFactura, called last, builds its queries from numFactura, numeroAbono and esBoleta.
    ''' </summary>
    Public Sub New(_bd As ConexionNet, numero As String, _numAbono As String, _esboleta As Boolean)
        bd = _bd
        con = bd._conexion
        numFactura = numero
        numeroAbono = _numAbono
        esBoleta = _esboleta
        ' obtenerNombreBD reads con, so con must be assigned before this line.
        tipo_programa = obtenerNombreBD()
        pruebas = ServidorPruebas(bd)
        ' Both folders are created before DatosFactura runs.
        ' My.Computer.FileSystem.CreateDirectory does not fail when the folder already exists.
        If System.IO.File.Exists(Application.StartupPath + "\ArchivosXML") = False Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "\ArchivosXML")
        End If
        If System.IO.File.Exists(carpetaDocumentos) = False Then
            My.Computer.FileSystem.CreateDirectory(carpetaDocumentos)
        End If
        DatosFactura()
    End Sub
    ''' <summary>
    ''' Constructor used when the note is also printed: it keeps printer, port and numbering
    ''' settings. numVenta is a Long converted implicitly into the String numFactura, so 1523
    ''' becomes "1523" and is concatenated into the SQL as is.
    ''' </summary>
    Public Sub New(_bd As ConexionNet, _impresora As String, _numCaracteres As Integer, numVenta As Long, _numAbono As String, _entrega As String, _cambio As String, _secuenciaCorte As String, _puerto As String, _numDecimales As Integer, _iderminal As String, Optional boleta As Boolean = False, Optional _nroCopias As Integer = 1, Optional _imprimir As Boolean = False)
        bd = _bd
        con = bd._conexion
        numeroAbono = _numAbono
        numFactura = numVenta
        esBoleta = boleta
        Impresora = _impresora
        numCaracteres = _numCaracteres
        cfImp = _entrega
        cfDev = _cambio
        secuenciaCorte = _secuenciaCorte
        Puerto = _puerto
        numDecimales = _numDecimales
        IderminalFiscal = _iderminal
        numCopiasPV = _nroCopias
        ' When True, Procesa prints (ImprimirTBai) before sending.
        pulsadoBoton = _imprimir
        tipo_programa = obtenerNombreBD()
        pruebas = ServidorPruebas(bd)
        If System.IO.File.Exists(Application.StartupPath + "\ArchivosXML") = False Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "\ArchivosXML")
        End If
        If System.IO.File.Exists(carpetaDocumentos) = False Then
            My.Computer.FileSystem.CreateDirectory(carpetaDocumentos)
        End If
        DatosFactura()
    End Sub

    ''' <summary>
    ''' Takes the database file name up to its first dot and upper-cases it, so a DataSource of
    ''' "C:\Datos\Tienda.accdb" yields "TIENDA". If the connection string contains "email" or
    ''' "correo electronico" (compared in lower case), con.Database is used instead.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim nombreBase As String = ""
        nombreBase = Split(System.IO.Path.GetFileName(con.DataSource), ".")(0)
        If LCase(con.ConnectionString).Contains("email") = True Or LCase(con.ConnectionString).Contains("correo electronico") = True Then

            nombreBase = con.Database
        End If
        Return UCase(nombreBase)
    End Function
    ''' <summary>
    ''' Loads header data for the note from three sources in order: the sale, the abono and the
    ''' ventas_Modificaciones_F tracking rows. It must run before any builder, because
    ''' CrearReceptor, CrearImpuestos and the totals rely on the fields set here.
    ''' </summary>
    Public Sub DatosFactura()
        Dim cs As String = "ventas"
        If esBoleta = True Then
            cs = "ventas_boletas"
        End If
        Dim util As Double = 0

        ' numFactura is inserted unquoted, so it must be numeric text. Tickets read from
        ' ventas_boletas.
        Dim consulta As String = "SELECT * FROM " + cs + " WHERE NumFactura=" + numFactura
        ' A positive result means the sale was modified, so the header is read from ventas_F for
        ' that Serie_F instead of from the original table.
        numFacturaSimplificada = ObtenerNumUltimaModificacion_F(bd, numFactura, esBoleta)
        If (numFacturaSimplificada > 0) Then
            consulta = "SELECT * FROM ventas_F WHERE NumFactura=" + numFactura + " AND Serie_F = " + CStr(numFacturaSimplificada)
        End If

        Dim reader As OleDb.OleDbDataReader = bd.ConsultaBD(consulta)
        ' Only the first row is used. If no row matches, fecha, numFormAnterior and
        ' ImpuestoIncluido keep their defaults; fecha falls back to Now only when the column
        ' itself is NULL.
        If (reader.Read()) Then
            fecha = IIf(IsDBNull(reader("Fecha")), Date.Now, reader("Fecha"))
            numFormAnterior = IIf(IsDBNull(reader("FormaDeVenta")), 0, reader("FormaDeVenta"))
            ' Any non-zero stored value means prices include tax.
            ImpuestoIncluido = IIf(reader("ImpuestoIncluido") = 0, False, True)
            util = IIf(IsDBNull(reader("Subtotal")), 0, reader("Subtotal"))
            cfProducto = IIf(IsDBNull(reader("Pedido")), "-", reader("Pedido"))
        End If
        reader.Close()
        consulta = "SELECT * FROM ventas_abono WHERE NumAbono=" + numeroAbono
        If (esBoleta) Then
            consulta = "SELECT * FROM ventas_boletas_abono WHERE NumAbono=" + numeroAbono
        End If
        reader = bd.ConsultaBD(consulta)
        If (reader.Read()) Then
            numFormPosterior = IIf(IsDBNull(reader("FormaDeVenta")), 0, reader("FormaDeVenta"))
            importeAbono = IIf(IsDBNull(reader("Subtotal")), 0, reader("Subtotal"))
            impuestoAbono = IIf(IsDBNull(reader("TotalImpuesto")), 0, reader("TotalImpuesto"))
            ' Net abono amount without tax, for example Subtotal 118 and TotalImpuesto 18 give
            ' 100.
            importeAbono = importeAbono - impuestoAbono
        End If
        reader.Close()
        ' Example: sale form 3 and abono form 0 gives "COMENSALES CORREGIDA NUM.". A sale form of
        ' 0 leaves "NINGUNA" even when the abono form differs.
        If numFormAnterior <> numFormPosterior Then
            If numFormAnterior > 0 Then
                facturaCortesia = "COMENSALES CORREGIDA NUM."
            End If

        End If

        ' Looks up the numAbono already recorded for this abono's tracking row (esBoleta 3 for
        ' invoices, 4 for tickets). When one exists, the row stored under that number supplies
        ' TipoAbono, Codigo and ticketCargado.
        numAbonoRectificativoFinal = obtenerUltimaFactura()
        If (numAbonoRectificativoFinal > 0) Then

            consulta = "Select * from ventas_Modificaciones_F where numAbono=" + CStr(numAbonoRectificativoFinal) + " AND esBoleta=" & IIf(esBoleta = False, 3, 4)

            reader = bd.ConsultaBD(consulta)
            If reader.Read() Then
                TipoAbono = IIf(IsDBNull(reader("tipoAbono")), "", reader("tipoAbono"))
                TipoAbonoAbonado = IIf(IsDBNull(reader("Codigo")), "", reader("Codigo"))
                TicketCargado = IIf(IsDBNull(reader("ticketCargado")), "", reader("ticketCargado"))
            End If
            reader.Close()
        End If
        ' The original document's own tracking row uses esBoleta 1 for invoices and 2 for tickets.
        ' Its tipoAbono and Codigo are kept for the note.
        consulta = "Select * from ventas_Modificaciones_F where NumFactura=" + numFactura + " AND esBoleta=" & IIf(esBoleta = False, 1, 2)
        reader = bd.ConsultaBD(consulta)
        If reader.Read() Then
            tipoAbonoFactura = IIf(IsDBNull(reader("tipoAbono")), "", reader("tipoAbono"))
            serieAbonoFactura = IIf(IsDBNull(reader("Codigo")), "", reader("Codigo"))
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Returns the secuencia of the first ImpresoraFacturas row minus one, so a stored 57 gives 56.
    ''' With no row the starting 1 drops to 0.
    ''' </summary>
    Public Function ObtenerNumFacConsecutivo() As Long
        Dim numFacCons As Long = 1
        Dim tablaImpresora As String = "ImpresoraFacturas"
        Dim reader_fcntmc As OleDb.OleDbDataReader = bd.ConsultaBD("Select secuencia FROM " + tablaImpresora + " ")
        If reader_fcntmc.Read() Then
            numFacCons = reader_fcntmc("secuencia")
        End If
        reader_fcntmc.Close()
        numFacCons -= 1
        Return numFacCons
    End Function


    ''' <summary>
    ''' Returns the numAbono of the first tracking row whose serieAbono is this abono, or -1 when no
    ''' row matches or the column is NULL.
    ''' </summary>
    Public Function obtenerUltimaFactura() As Long
        Dim numAbonoCon As Long = -1

        Dim reader1 As OleDb.OleDbDataReader = bd.ConsultaBD("Select numAbono from ventas_Modificaciones_F where serieAbono=" + numeroAbono + " AND esBoleta=" & IIf(esBoleta = False, 3, 4))
        If (reader1.Read()) Then
            numAbonoCon = IIf(IsDBNull(reader1("numAbono")), -1, reader1("numAbono"))
        End If

        reader1.Close()

        Return numAbonoCon
    End Function

    ''' <summary>
    ''' Builds the note and then marks it as sent. An exception from either builder propagates and
    ''' skips GuardarRegistro, so the row is not marked Enviada.
    ''' </summary>
    Public Sub Enviar()
        If esBoleta = False Then
            CrearFactura()
        Else
            CrearTicket()
        End If

        GuardarRegistro()
    End Sub
    ''' <summary>
    ''' Updates the tracking row identified by serieAbono and esBoleta 3 or 4. It sets Enviada=1,
    ''' the final abono number as quoted text, the date as MM-dd-yyyy, the time as HH:mm and the
    ''' visible description.
    ''' </summary>
    Public Sub GuardarRegistro()
        Dim consulta As String = ""
        Dim condicion As String

        consulta = "Enviada=1"
        consulta += ", "
        consulta += "numAbono='" + CStr(numAbonoRectificativoFinal) + "'"
        consulta += ", FechaEnvio='" + Date.Now.ToString("MM-dd-yyyy") + "'"
        consulta += ", HoraEnvio='" + Date.Now.ToString("HH:mm") + "'"
        consulta += ", Descripcion='" + descFacturaVisible + "'"
        condicion = "serieAbono=" + numeroAbono + " AND esBoleta=" & IIf(esBoleta = False, 3, 4)

        Dim result As Integer = bd.Update_BD_Local("ventas_Modificaciones_F", consulta, "", False, condicion, False, "", "", "", -1)
    End Sub
    ''' <summary>
    ''' Order matters: CrearEmisor fills numFacEmitido and the certificate fields read below, and
    ''' CrearImpuestos fills the cab* totals passed to NotaElectronicaPeru. ImpuestosMensaje fills
    ''' the abono* totals, and CrearImpuestoTotales nets the sale breakdown against the abono
    ''' breakdown per tax rate.
    ''' </summary>
    Public Sub CrearFactura()
        Dim emisor As EmisorPV = CrearEmisor()
        Dim receptor As ReceptorPV = CrearReceptor()
        Dim impuestos As DataSet = CrearImpuestos()
        Dim desglose_abonado As DataSet = CrearImpuestoDesglose()
        Dim Mensaje_abonado As DataSet = ImpuestosMensaje()
        Dim Mensaje_abono As DataSet = ImpuestosMensajeAbono()
        Dim desglose_total As DataSet = CrearImpuestoTotales(desglose_abonado, Mensaje_abono)
        descFacturaVisible = "Factura Electrónica Perú de venta. "
        If numFacEmitido.Length > 0 Then
            descFacturaVisible += numFacEmitido
        End If
        ' When the returned number is above 1, the final number becomes one less; for example 4
        ' gives 3. Values of 0 or 1 keep whatever DatosFactura found.
        numAbonoRectificativo = FuncionesHistorialModificacioes.ObtenerNumAbonoRectificativo(bd, numFactura, False)
        If numAbonoRectificativo > 1 Then
            numAbonoRectificativoFinal = numAbonoRectificativo - 1
        End If
        Dim claveAccesoNota As String = ""
        Dim rutaXmlNota As String = ""
        Dim respuestaNota As String = ""

        ' Receives the sale totals accumulated by CrearImpuestos, the sale date as yyyy-MM-dd and
        ' the current time as HH:mm:ss. The codes "05" and "01" are passed as they stand.
        Dim documento As NotaElectronicaPeru = New NotaElectronicaPeru("05", numAbonoRectificativo, descFacturaVisible, emisor, receptor, impuestos, "PEN", cabBaseImp0, cabBaseImp21, cabBaseImp10, cabTotalImp0, cabTotalImp21, cabTotalImp10, cabIGICTotal, cabIGICTotal21, cabIGICTotal10, cabIGICTotalCuota, cabTotal,
                       fecha.ToString("yyyy-MM-dd"), DateTime.Now.ToString("HH:mm:ss"), "", "", numFactura, "01", certificadoFirmaPv)

        documento.GenerarDocumento()

    End Sub


    ''' <summary>
    ''' Ticket counterpart of CrearFactura. It skips the abono breakdowns and passes "8" where
    ''' CrearFactura passes "01".
    ''' </summary>
    Public Sub CrearTicket()
        Try
            Dim emisor As EmisorPV = CrearEmisor()
            Dim receptor As ReceptorPV = CrearReceptor()
            Dim impuestos As DataSet = CrearImpuestos()
            Dim desglose_abonado As DataSet = CrearImpuestoDesglose()

            descFacturaVisible = "Ticket Electrónica Perú de venta. "
            If numFacEmitido.Length > 0 Then
                descFacturaVisible += numFacEmitido
            End If
            numAbonoRectificativo = FuncionesHistorialModificacioes.ObtenerNumAbonoRectificativo(bd, numFactura, True)
            If (numAbonoRectificativo > 1) Then
                numAbonoRectificativoFinal = numAbonoRectificativo - 1
            End If
            Dim claveAccesoNota As String = ""
            Dim rutaXmlNota As String = ""
            Dim respuestaNota As String = ""
            Dim TicketElectronica As NotaElectronicaPeru = New NotaElectronicaPeru("05", numAbonoRectificativo, descFacturaVisible, emisor, receptor, impuestos, "PEN", cabBaseImp0, cabBaseImp21, cabBaseImp10, cabTotalImp0, cabTotalImp21, cabTotalImp10, cabIGICTotal, cabIGICTotal21, cabIGICTotal10, cabIGICTotalCuota, cabTotal, fecha.ToString("yyyy-MM-dd"), DateTime.Now.ToString("HH:mm:ss"), "", "", numFactura, "8", certificadoFirmaPv)

            'Un ticket normal sin los datos fiscales
            TicketElectronica.GenerarDocumento()
        Catch eC As Exception
            ' The message box shows the error, then Throw rethrows it with its original stack
            ' trace so Enviar skips GuardarRegistro.
            Dim mensajeEx As MsgBoxResult = MsgBox(eC.Message)
            Throw
        End Try
    End Sub

    Public Sub ImprimirTBai()


    End Sub
    ''' <summary>
    ''' Signs and sends one note. Files go to carpetaDocumentos\documentos_pv\ under a name such as
    ''' "7_facturarectificativaabono_TK" when numAbonoRectificativo is "7" for a ticket. Each stage
    ''' adds its own suffix: _sinfirma, _firmado and _respuesta.
    ''' </summary>
    Public Sub Procesa(xmlFactura As XmlDocument)
        Dim ruta As String = carpetaDocumentos + "\documentos_pv\"
        Dim version As String = Me.numAbonoRectificativo + "_facturarectificativaabono"
        If esBoleta = True Then
            version += "_TK"
        End If
        ' The writer reopens the same path and writes the document again, so the unsigned file
        ' ends up as UTF-8 without a byte-order mark.
        xmlFactura.Save(ruta + version + "_sinfirma.xml")
        Dim xtw As New XmlTextWriter((ruta + version + "_sinfirma.xml"), New System.Text.UTF8Encoding(False))
        xmlFactura.WriteTo(xtw)
        xtw.Close()
        xmlFactura = Nothing
        ' The certificate is read from StartupPath\documentos_pv, not from carpetaDocumentos.
        Dim rutaCertificado As String = Application.StartupPath + "\documentos_pv\" + certificadoFirmaPv
        Dim firma As FirmaPV = New FirmaPV()

        ' The signer gets the base path without a suffix. The Load below expects it to have
        ' written the same base plus "_firmado.xml".
        firma.FirmaXML_Xades(ruta + version, rutaCertificado, False, passwordCertificado, archivoQr)
        Dim xmlFacturaFirmado As XmlDocument = New XmlDocument()

        xmlFacturaFirmado.Load(ruta + version + "_firmado.xml")
        ' Takes the first DigestValue in the signed document. The QR code below uses its first 13
        ' characters, so the digest text must be at least that long.
        Dim XmlDigesrValue As String = xmlFacturaFirmado.GetElementsByTagName("DigestValue").Item(0).InnerText
        Dim gqQr As String = ""

        ' QR text layout: "A", the emitter NIF, "|", the current time as yyyyMMddHHmmss, "|", the
        ' first 13 digest characters and "|". A CRC8 of this text is appended further down.
        gqQr = "A" + nifEmisor + "|" + DateTime.Now.ToString("yyyyMMddHHmmss") + "|" + XmlDigesrValue.Substring(0, 13) + "|"
        Dim webQr As String = FuncionesComunes.ObtenerWebQr(gqQr, descFacturaVisible, numFactura, cabIGICTotal, archivoQr, pruebas)
        Dim enviar As Boolean = True
        ' ArchivoQr "D" turns off sending. "B" and any other value keep the default and send.
        If archivoQr.Length > 0 Then
            Select Case archivoQr
                Case "B"

                Case "D"
                    enviar = False
            End Select
        End If
        Dim crc8 As String = ComprobacionQR.CRC8.calculate(gqQr)
        gqQr = gqQr + crc8

        ' The web QR URL is saved before the send, so it is stored even if sending fails.
        Dim consultaGrabacion As String = "serieAbono=" + numeroAbono + " AND esBoleta=3"
        If esBoleta = True Then
            consultaGrabacion = "serieAbono=" + numeroAbono + " AND esBoleta=4"
        End If
        Dim q As Integer = bd.GrabacionBD("UPDATE ventas_Modificaciones_F SET urlQr = '" + webQr + "' WHERE " + consultaGrabacion)

        ' Stores the QR text with its CRC8, the description, the send date and time, and at most
        ' the first 100 characters of the digest as hashFirma.
        Dim consulta As String = "codigoQr='" + gqQr + "'"
        consulta = consulta + ", Descripcion='" + descFacturaVisible + "'"
        consulta += ", FechaEnvio='" + Date.Now.ToString("MM-dd-yyyy") + "'"
        consulta = consulta + ", hashFirma='" + Left(XmlDigesrValue, 100) + "'"
        consulta += ", HoraEnvio='" + Date.Now.ToString("HH:mm") + "'"
        Dim condicion As String = "serieAbono=" + numeroAbono + " AND esBoleta=3"
        If esBoleta = True Then
            condicion = "serieAbono=" + numeroAbono + " AND esBoleta=4"
        End If
        Dim reseultBD As Integer = bd.Update_BD_Local("ventas_Modificaciones_F", consulta, "", False, condicion, False, "", "", "", -1)

        ' Printing happens before the send and does not depend on its outcome.
        If pulsadoBoton = True Then
            ImprimirTBai()
        End If
        ' The signed XML travels as text inside RecepcionPV. EnvioDatosWR uses the same
        ' certificate and password that signed it.
        If enviar Then
            Dim recepcion As RecepcionPV = New RecepcionPV()
            recepcion.comprobanteXml = xmlFacturaFirmado.OuterXml
            xmlFacturaFirmado = Nothing
            Dim respuesta As String = ""
            Dim comunicacion As ComunicacionPV = New ComunicacionPV()
            comunicacion.EnvioDatosWR(rutaCertificado, passwordCertificado, recepcion, pruebas, archivoQr)
            Dim jsonEnvio As String = ""
            jsonEnvio = comunicacion.jsonEnvio
            Dim jsonRespuesta As String = ""
            jsonRespuesta = comunicacion.jsonRespuesta
            ' A reply exists: it is saved next to the other files. The first ResponseCode and
            ' Description are read from it, Estado is set to the escaped description, and the
            ' pending-send flag in Configuracion is cleared.
            If Not IsNothing(comunicacion.xmlRespuesta) Then
                comunicacion.xmlRespuesta.Save(ruta + version + "_respuesta.xml")
                Dim codigoRespuesta As String = comunicacion.xmlRespuesta.GetElementsByTagName("cbc:ResponseCode").Item(0).InnerText
                Dim descripcionRespuesta As String = comunicacion.xmlRespuesta.GetElementsByTagName("cbc:Description").Item(0).InnerText
                Dim estado As String = descripcionRespuesta
                Dim consultaEstado As String = ""
                consultaEstado = "Enviada=1"
                consultaEstado += ", "
                consultaEstado = consultaEstado + "Estado='" + TextoLiteralSql(estado) + "'"
                Dim condicionEstado As String = "serieAbono=" + numeroAbono + " AND esBoleta=3"
                If esBoleta = True Then
                    condicionEstado = "serieAbono=" + numeroAbono + " AND esBoleta=4"
                End If
                Dim resultadoEstado As Integer = bd.Update_BD_Local("ventas_Modificaciones_F", consultaEstado, "", False, condicionEstado, False, "", "", "", -1)
                Dim resultadoEnvio As Integer = bd.GrabacionBD("UPDATE Configuracion SET EnvioPendientePV = False")
                ' Any description without "aceptada" (case-sensitive) counts as a rejection. The
                ' reply is copied to ErroresPV and the first cbc:Note is appended to Estado.
                ' CopyFile without overwrite throws if ErroresPV already holds a file with that
                ' name.
                If Not descripcionRespuesta.Contains("aceptada") Then
                    Dim mensajeError As String = comunicacion.xmlRespuesta.GetElementsByTagName("cbc:Note").Item(0).InnerText
                    If Not System.IO.Directory.Exists(Application.StartupPath + "\ErroresPV") Then
                        My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "\ErroresPV")
                    End If
                    My.Computer.FileSystem.CopyFile(ruta + version + "_respuesta.xml", Application.StartupPath + "\ErroresPV\" + version + "_respuesta.xml")
                    consultaEstado = "Estado='" + TextoLiteralSql(estado + " " + mensajeError) + "'"
                    Dim resultadoError As Integer = bd.Update_BD_Local("ventas_Modificaciones_F", consultaEstado, "", False, condicionEstado, False, "", "", "", -1)
                End If
            Else
                bd.GrabacionBD("UPDATE Configuracion SET EnvioPendientePV = False")
                Dim resultadoBD As Integer = bd.GrabacionBD("UPDATE Configuracion SET ErrorEnvioPV = True")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the text can sit inside a quoted SQL literal, for example "it's"
    ''' becomes "it''s". Nothing gives an empty string.
    ''' </summary>
    Private Function TextoLiteralSql(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Requests a token with nifApi and pwdApi, so it only uses the configured credentials after
    ''' CrearEmisor has run. Errors are shown and then rethrown.
    ''' </summary>
    Public Function getToken() As String
        Try
            Dim token As TokenHaciendaPV = New TokenHaciendaPV()
            token.GetTokenHacienda(nifApi, pwdApi)
            Return token.accessToken
        Catch e As Exception
            Dim respuestaMsg As MsgBoxResult = MsgBox(e.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Reads the first ConfiguracionPV row into an EmisorPV and also copies NIF, credentials,
    ''' certificate, password, numbering text and archivoQr into fields for later steps. With no row
    ''' it returns Nothing and leaves those fields unchanged.
    ''' </summary>
    Private Function CrearEmisor() As EmisorPV
        Dim emisor As EmisorPV = Nothing
        Dim consultaNumFactura As String = "SELECT * FROM ConfiguracionPV"
        Dim readerNum As OleDb.OleDbDataReader = bd.ConsultaBD(consultaNumFactura)
        If readerNum.Read() Then
            emisor = New EmisorPV(IIf(IsDBNull(readerNum("Nombre")), "", readerNum("Nombre")), IIf(IsDBNull(readerNum("RazonSocial")), "", readerNum("RazonSocial")), IIf(IsDBNull(readerNum("Nif")), "", readerNum("Nif")), IIf(IsDBNull(readerNum("Direccion")), "", readerNum("Direccion")), IIf(IsDBNull(readerNum("Localidad")), "", readerNum("Localidad")), IIf(IsDBNull(readerNum("ArchivoQr")), "", readerNum("ArchivoQr")), IIf(IsDBNull(readerNum("NumFacEmitido")), "", readerNum("NumFacEmitido")), IIf(IsDBNull(readerNum("NombreTextoComercialVisible")), "", readerNum("NombreTextoComercialVisible")), IIf(IsDBNull(readerNum("Telefono")), "", readerNum("Telefono")), IIf(IsDBNull(readerNum("Email")), "", readerNum("Email")))
            direccionEmisor = IIf(IsDBNull(readerNum("Direccion")), "", readerNum("Direccion"))
            nifEmisor = IIf(IsDBNull(readerNum("Nif")), "", readerNum("Nif"))
            razonEmisor = IIf(IsDBNull(readerNum("RazonSocial")), "", readerNum("RazonSocial"))
            nifApi = IIf(IsDBNull(readerNum("UsuarioSol")), "", readerNum("UsuarioSol"))
            pwdApi = IIf(IsDBNull(readerNum("ClaveSol")), "", readerNum("ClaveSol"))
            certificadoFirmaPv = IIf(IsDBNull(readerNum("CertificadoFirma")), "", readerNum("CertificadoFirma"))
            passwordCertificado = IIf(IsDBNull(readerNum("PasswordCertificado")), "", readerNum("PasswordCertificado"))
            numFacEmitido = IIf(IsDBNull(readerNum("NumFacEmitido")), "", readerNum("NumFacEmitido"))
            archivoQr = IIf(IsDBNull(readerNum("ArchivoQr")), "", readerNum("ArchivoQr"))
            ' codigoSucursal reads the same UsuarioSol column as nifApi, and modoEnvio reads the
            ' same ClaveSol column as pwdApi.
            codigoSucursal = IIf(IsDBNull(readerNum("UsuarioSol")), "01", readerNum("UsuarioSol"))
            modoEnvio = IIf(IsDBNull(readerNum("ClaveSol")), "0", readerNum("ClaveSol"))
            ' Only the exact text "1" gives "SI". NULL becomes "0" above and so ends as "NO".
            If modoEnvio = "1" Then
                modoEnvio = "SI"
            Else
                modoEnvio = "NO"
            End If
        End If
        readerNum.Close()
        Return emisor
    End Function

    ''' <summary>
    ''' Looks up the customer by numFormAnterior, the sale's FormaDeVenta. With no matching row it
    ''' returns a generic "CLIENTES VARIOS" receiver with document type "0" and marks the customer
    ''' as not identified.
    ''' </summary>
    Private Function CrearReceptor() As ReceptorPV
        Dim receptor As ReceptorPV = Nothing
        Dim consulta As String = "SELECT * FROM Clientes WHERE Id=" + CStr(numFormAnterior)
        Dim reader As OleDb.OleDbDataReader = bd.ConsultaBD(consulta)
        If reader.Read() Then
            cifCliente = IIf(IsDBNull(reader("CifNif")), "", reader("CifNif"))
            tipoDocumentoCliente = "-"
            clienteIdentificado = True
            ' An empty CifNif still builds a receiver from the row but marks it unidentified.
            If cifCliente.Length < 1 Then
                cifCliente = ""
                clienteIdentificado = False
            End If
            ' NULL parts become empty and the joined name is trimmed, so "Ana" with NULL surname
            ' gives "Ana".
            Dim nombreCliente As String = IIf(IsDBNull(reader("Nombre")), "", reader("Nombre")) & " " & IIf(IsDBNull(reader("Apellidos")), "", reader("Apellidos"))
            receptor = New ReceptorPV(nombreCliente.Trim(), tipoDocumentoCliente, cifCliente, "PE", IIf(IsDBNull(reader("Domicilio")), "SIN DIRECCION", reader("Domicilio")), IIf(IsDBNull(reader("Poblacion")), "SIN LOCALIDAD", reader("Poblacion")), IIf(IsDBNull(reader("Mail")), "", reader("Mail")), IIf(IsDBNull(reader("Movil")), "", reader("Movil")))
        Else
            clienteIdentificado = False
            receptor = New ReceptorPV("CLIENTES VARIOS", "0", "", "PE", "SIN DIRECCION", "SIN LOCALIDAD", "", "")
        End If
        reader.Close()
        Return receptor
    End Function
    ''' <summary>
    ''' Builds the "Detail" table from the sale lines (or ventas_lineas_F when a modified copy
    ''' exists) and accumulates the cab* totals as a side effect. Columns have no declared type, so
    ''' FormatNumber results are stored as text.
    ''' </summary>
    Private Function CrearImpuestos() As DataSet
        Dim tablaLineas As String = "ventas_lineas"
        If esBoleta = True Then
            tablaLineas = "ventas_boletas_lineas"
        End If
        Dim finalImpuestos As DataSet = New DataSet()
        Dim timp As DataTable = finalImpuestos.Tables.Add("Detalle")
        Dim _numeroLinea As DataColumn = timp.Columns.Add("NumeroLinea")
        Dim _tipoProducto As DataColumn = timp.Columns.Add("TipoProducto")
        Dim _codigoProducto As DataColumn = timp.Columns.Add("CodigoProducto")
        timp.Columns.Add("Cantidad")
        timp.Columns.Add("UnidadMedida")
        Dim _descripcion As DataColumn = timp.Columns.Add("Descripcion")
        Dim _precioUnitario As DataColumn = timp.Columns.Add("PrecioUnitario")
        timp.Columns.Add("ValorVenta")
        timp.Columns.Add("DescuentoSinImpuesto")
        Dim _tipoPrecio As DataColumn = timp.Columns.Add("TipoPrecio")
        Dim _valorReferencial As DataColumn = timp.Columns.Add("ValorReferencial")
        timp.Columns.Add("DecimalesLinea")
        Dim _porcentaje As DataColumn = timp.Columns.Add("PorcentajeImpuesto")
        Dim _montoImpuesto As DataColumn = timp.Columns.Add("MontoImpuesto")
        Dim _precioTotal As DataColumn = timp.Columns.Add("PrecioTotal")
        timp.Columns.Add("CodigoTipoImpuesto")
        Dim numLinea As Integer = 1
        Dim consulta As String = "SELECT * FROM " & tablaLineas & " WHERE NumVenta=" & numFactura
        If numFacturaSimplificada > 0 Then
            consulta = "SELECT * FROM ventas_lineas_F WHERE Serie_F=" & CStr(numFacturaSimplificada)
        End If
        Dim reader As OleDb.OleDbDataReader = bd.ConsultaBD(consulta)
        While reader.Read()
            ' Tax contained in a tax-inclusive price: PrecioUnidad 118 at TipoImpuesto 18 gives
            ' 118 - 118/1.18 = 18. The discount's tax is found the same way.
            Dim impuestoPrecio As Double = ObtenerValorImpuesto(True, reader("PrecioUnidad"), reader("TipoImpuesto"))
            Dim impuestoDescuento As Double = ObtenerValorImpuesto(True, reader("ImporteDescuento"), reader("TipoImpuesto"))
            ' A NULL article name becomes "|". Longer names are cut to 250 characters.
            Dim descripcion As String = IIf(IsDBNull(reader("Articulo")), "|", reader("Articulo"))
            If descripcion.Length > 250 Then
                descripcion = descripcion.Substring(0, 250)
            End If
            Dim fila As DataRow = timp.NewRow()
            fila("NumeroLinea") = numLinea
            fila("TipoProducto") = ObtenerTipoProducto(reader("CodArticulo"))
            fila("CodigoProducto") = reader("CodArticulo")
            fila("Cantidad") = reader("Cantidad")
            fila("UnidadMedida") = "NIU"
            fila("Descripcion") = descripcion
            ' With tax included, the unit price has tax removed (118 becomes 100.00) and
            ' ValorVenta is price times quantity minus Descuento. Without it, the price stays and
            ' the line tax is added to ValorVenta.
            If ImpuestoIncluido Then
                fila("PrecioUnitario") = FormatNumber(reader("PrecioUnidad") - impuestoPrecio, 2)
                fila("ValorVenta") = FormatNumber(reader("PrecioUnidad") * reader("Cantidad") - reader("Descuento"), 2)
            Else
                fila("PrecioUnitario") = FormatNumber(reader("PrecioUnidad"), 2)
                fila("ValorVenta") = FormatNumber(reader("PrecioUnidad") * reader("Cantidad") - reader("Descuento") + reader("TotalImpuesto"), 2)
            End If
            fila("DescuentoSinImpuesto") = FormatNumber(reader("ImporteDescuento") - impuestoDescuento, 2)
            fila("TipoPrecio") = "PRECIO"
            fila("ValorReferencial") = reader("PrecioUnidad") * reader("Cantidad") - reader("Descuento")
            fila("DecimalesLinea") = 2
            fila("PorcentajeImpuesto") = reader("TipoImpuesto")
            fila("MontoImpuesto") = FormatNumber(reader("TotalImpuesto"), 2)
            fila("PrecioTotal") = IIf(ImpuestoIncluido, reader("PrecioUnidad") * reader("Cantidad"), reader("PrecioUnidad") * reader("Cantidad") + reader("TotalImpuesto"))
            ' Each line's base goes to one of four buckets by Gravado and Gratuito: taxed and free
            ' to cabBaseImp0, taxed and paid to cabBaseImp21, untaxed and free to cabBaseImp10,
            ' untaxed and paid to cabTotalImp0. When prices exclude tax, the line tax is added to
            ' the base.
            If ImpuestoIncluido Then
                If reader("Gravado") = "SI" Then
                    If reader("Gratuito") > 0 Then
                        cabBaseImp0 += reader("BaseImponible")
                    Else
                        cabBaseImp21 += reader("BaseImponible")
                    End If
                Else
                    If reader("Gratuito") > 0 Then
                        cabBaseImp10 += reader("BaseImponible")
                    Else
                        cabTotalImp0 += reader("BaseImponible")
                    End If
                End If
            Else
                If reader("Gravado") = "SI" Then
                    If reader("Gratuito") > 0 Then
                        cabBaseImp0 += reader("BaseImponible") + reader("TotalImpuesto")
                    Else
                        cabBaseImp21 += reader("BaseImponible") + reader("TotalImpuesto")
                    End If
                Else
                    If reader("Gratuito") > 0 Then
                        cabBaseImp10 += reader("BaseImponible") + reader("TotalImpuesto")
                    Else
                        cabTotalImp0 += reader("BaseImponible") + reader("TotalImpuesto")
                    End If
                End If
            End If
            Dim porcentajeImpuesto As Double = reader("TipoImpuesto")
            ' Rates 12 and 14 map to codes 2 and 3. Every other rate, including 0, maps to 0.
            Select Case porcentajeImpuesto
                Case 12
                    fila("CodigoTipoImpuesto") = 2
                Case 14
                    fila("CodigoTipoImpuesto") = 3
                Case Else
                    fila("CodigoTipoImpuesto") = 0
            End Select
            ' cabIGICTotal21 collects line discounts and cabIGICTotalCuota collects line taxes.
            cabIGICTotal21 += reader("ImporteDescuento")
            cabIGICTotalCuota += reader("TotalImpuesto")
            timp.Rows.Add(fila)
            numLinea += 1
        End While
        reader.Close()
        ' Derived totals: cabTotalImp21 is the free-line sum, cabTotalImp10 the paid-line sum, and
        ' cabIGICTotal both together. cabIGICTotal10 is that minus discounts and cabTotal adds
        ' tax. One taxed paid line with base 100, tax 18 and no discount gives 100, 100, 100 and
        ' cabTotal 118.
        cabTotalImp21 = cabBaseImp0 + cabBaseImp10
        cabTotalImp10 = cabTotalImp0 + cabBaseImp21
        cabIGICTotal = cabTotalImp21 + cabTotalImp10
        cabIGICTotal10 = cabIGICTotal - cabIGICTotal21
        cabTotal = cabIGICTotal10 + cabIGICTotalCuota
        Return finalImpuestos
    End Function
    ''' <summary>
    ''' Builds a per-rate breakdown of the sale: one row per TipoImpuesto with summed Total and
    ''' TotalImpuesto. MAX(ImpuestoIncluido) acts as the tax-included flag for the group.
    ''' </summary>
    Private Function CrearImpuestoDesglose() As DataSet
        Dim tablaLineas As String = "ventas_lineas"
        Dim tablaVentas As String = "ventas"
        Dim campo As String = "NumVenta"
        If esBoleta = True Then
            tablaLineas = "ventas_boletas_lineas"
            tablaVentas = "ventas_boletas"
        End If
        Dim finalImpuestos As DataSet = New DataSet()
        Dim tdesg As DataTable = finalImpuestos.Tables.Add("Desglose")
        Dim _porcentaje As DataColumn = tdesg.Columns.Add("Porcentaje")
        Dim _base As DataColumn = tdesg.Columns.Add("Base")
        tdesg.Columns.Add("Cuota")
        Dim numLinea As Integer = 1
        Dim consulta As String = "SELECT * FROM " + tablaLineas + " WHERE NumVenta=" + numFactura
        consulta = "SELECT " + tablaLineas + ".TipoImpuesto AS Tipo, SUM(" + tablaLineas + ".Total) AS Subtotal, SUM(TotalImpuesto) AS Impuesto, MAX(ImpuestoIncluido) AS Incluido FROM " + tablaLineas + " INNER JOIN " + tablaVentas + " ON " + tablaLineas + "." + campo + " = " + tablaVentas + ".Id WHERE " + tablaLineas + "." + campo + "=" + numFactura + " GROUP BY TipoImpuesto"
        ' When a modified copy exists, both the joined tables and the key column switch to the
        ' ventas_F pair and Serie_F.
        If numFacturaSimplificada > 0 Then
            tablaLineas = "ventas_lineas_F"
            tablaVentas = "ventas_F"
            campo = "Serie_F"
            consulta = "SELECT " + tablaLineas + ".TipoImpuesto AS Tipo, SUM(" + tablaLineas + ".Total) AS Subtotal, SUM(TotalImpuesto) AS Impuesto, MAX(ImpuestoIncluido) AS Incluido FROM " + tablaLineas + " INNER JOIN " + tablaVentas + " ON " + tablaLineas + "." + campo + " = " + tablaVentas + ".Id WHERE " + tablaLineas + "." + campo + "=" + CStr(numFacturaSimplificada) + " GROUP BY TipoImpuesto"
        End If
        Dim reader As OleDb.OleDbDataReader = bd.ConsultaBD(consulta)
        While reader.Read()
            Dim fila As DataRow = tdesg.NewRow()
            Dim impuesto As Double = reader("Impuesto")
            Dim baseImponible As Double
            ' With tax included, the tax is taken out of the summed total: Subtotal 236 and
            ' Impuesto 36 give Base 200.00 and Cuota 36.00.
            If reader("Incluido") = 0 Then
                baseImponible = reader("Subtotal")
            Else
                baseImponible = reader("Subtotal") - impuesto
            End If
            fila("Porcentaje") = reader("Tipo")
            fila("Base") = FormatNumber(baseImponible, 2)
            fila("Cuota") = FormatNumber(impuesto, 2)
            tdesg.Rows.Add(fila)
            numLinea += 1
        End While
        reader.Close()
        Return finalImpuestos
    End Function
    ''' <summary>
    ''' Nets the sale breakdown against the abono breakdown per rate. Bases are read back from the
    ''' formatted text columns and converted implicitly. With an empty abono breakdown the inner
    ''' loop never runs and the result has no rows.
    ''' </summary>
    Private Function CrearImpuestoTotales(ByVal desgloseFactura As DataSet, ByVal desgloseAbono As DataSet) As DataSet
        Dim tabla As DataSet = New DataSet()
        Dim timp As DataTable = tabla.Tables.Add("Desglose")
        Dim _porcentaje As DataColumn = timp.Columns.Add("Porcentaje")
        Dim _base As DataColumn = timp.Columns.Add("Base")
        Dim _cuota As DataColumn = timp.Columns.Add("Cuota")
        For Each filaFactura As DataRow In desgloseFactura.Tables("Desglose").Rows
            Dim encontrada As Boolean = False
            For Each filaAbono As DataRow In desgloseAbono.Tables("Desglose").Rows
                ' Same rate in both breakdowns: the base difference is split into tax and base.
                ' With tax included, 200 - 100 at 18 gives cuota 100 - 100/1.18, which rounds to
                ' 15.25, and Base 84.75.
                If filaFactura("Porcentaje") = filaAbono("Porcentaje") Then
                    encontrada = True
                    Dim fila As DataRow = timp.NewRow()
                    fila("Porcentaje") = filaFactura("Porcentaje")
                    Dim diferencia As Double = filaFactura("Base") - filaAbono("Base")
                    Dim cuota As Double = ObtenerValorImpuesto(ImpuestoIncluido, filaFactura("Base") - filaAbono("Base"), filaFactura("Porcentaje"))
                    fila("Cuota") = FormatNumber(cuota, 2)
                    fila("Base") = FormatNumber(diferencia - cuota, 2)
                    timp.Rows.Add(fila)
                ElseIf Not encontrada AndAlso filaAbono Is desgloseAbono.Tables("Desglose").Rows(desgloseAbono.Tables("Desglose").Rows.Count - 1) Then
                    Dim fila As DataRow = timp.NewRow()
                    fila("Porcentaje") = filaFactura("Porcentaje")
                    Dim baseFactura As Double = filaFactura("Base")
                    Dim cuota As Double = ObtenerValorImpuesto(ImpuestoIncluido, filaFactura("Base"), filaFactura("Porcentaje"))
                    fila("Cuota") = FormatNumber(cuota, 2)
                    fila("Base") = FormatNumber(baseFactura - cuota, 2)
                    timp.Rows.Add(fila)
                End If
            Next
        Next

        Return tabla
    End Function

    ''' <summary>
    ''' Returns the tax in an amount, rounded to three decimals. Tax-inclusive: 118 at 18 gives 18.
    ''' Tax-exclusive: 100 at 18 gives 18. Math.Round uses round-half-to-even here.
    ''' </summary>
    Public Function ObtenerValorImpuesto(ByVal conImpuestoIncluido As Boolean, ByVal base As Double, ByVal tipoImpuesto As Double) As Double
        Dim valor As Double = 0
        If conImpuestoIncluido Then
            valor = base - base / (1 + tipoImpuesto / 100)
        Else
            valor = base * (tipoImpuesto / 100)
        End If
        valor = Math.Round(valor, 3)
        Return valor
    End Function

    ''' <summary>
    ''' Reads CategoriaPV from the Impuestos row whose id equals the article code. The default is
    ''' "S", and the result is cut to at most two characters.
    ''' </summary>
    Public Function ObtenerTipoProducto(ByVal cod As Long) As String
        Dim res As String = "S"
        Dim liq As String = "SELECT * FROM Impuestos WHERE id=" & cod
        Dim rs As OleDb.OleDbDataReader = bd.ConsultaBD(liq)
        If rs.Read Then
            res = IIf(IsDBNull(rs("CategoriaPV")), "S", rs("CategoriaPV"))
        End If
        rs.Close()
        If res.Length > 2 Then res = res.Substring(0, 2)
        Return res
    End Function

    ''' <summary>
    ''' Same lookup as ObtenerTipoProducto but reading Codigo, with "01" as the default and the same
    ''' two-character cut.
    ''' </summary>
    Public Function ObtenerCodigoImpuesto(ByVal cod As Long) As String
        Dim res As String = "01"
        Dim liq As String = "SELECT * FROM Impuestos WHERE id=" & cod
        Dim rs As OleDb.OleDbDataReader = bd.ConsultaBD(liq)
        If rs.Read Then
            res = IIf(IsDBNull(rs("Codigo")), "01", rs("Codigo"))
        End If
        rs.Close()
        If res.Length > 2 Then res = res.Substring(0, 2)
        Return res
    End Function

    ''' <summary>
    ''' Mirrors CrearImpuestos for the abono lines selected by NumAbono, using PrecioAbono as the
    ''' unit price. It accumulates the abono* totals with the same bucket rules and derived-total
    ''' formulas.
    ''' </summary>
    Private Function ImpuestosMensaje() As DataSet
        Dim tablaLineas As String = "ventas_lineas_abono"
        If esBoleta = True Then
            tablaLineas = "ventas_boletas_lineas_abono"
        End If
        Dim finalImpuestos As DataSet = New DataSet()
        Dim timp As DataTable = finalImpuestos.Tables.Add("Detalle")
        Dim _numeroLinea As DataColumn = timp.Columns.Add("NumeroLinea")
        Dim _tipoProducto As DataColumn = timp.Columns.Add("TipoProducto")
        Dim _codigoProducto As DataColumn = timp.Columns.Add("CodigoProducto")
        timp.Columns.Add("Cantidad")
        Dim _unidadMedida As DataColumn = timp.Columns.Add("UnidadMedida")
        Dim _descripcion As DataColumn = timp.Columns.Add("Descripcion")
        timp.Columns.Add("PrecioUnitario")
        Dim _valorVenta As DataColumn = timp.Columns.Add("ValorVenta")
        Dim _descuento As DataColumn = timp.Columns.Add("DescuentoSinImpuesto")
        Dim _tipoPrecio As DataColumn = timp.Columns.Add("TipoPrecio")
        Dim _valorReferencial As DataColumn = timp.Columns.Add("ValorReferencial")
        timp.Columns.Add("DecimalesLinea")
        Dim _porcentaje As DataColumn = timp.Columns.Add("PorcentajeImpuesto")
        timp.Columns.Add("MontoImpuesto")
        timp.Columns.Add("PrecioTotal")
        Dim _codigoTipoImpuesto As DataColumn = timp.Columns.Add("CodigoTipoImpuesto")
        Dim numLinea As Integer = 1
        Dim consulta As String = "SELECT * FROM " & tablaLineas & " WHERE NumAbono=" & numeroAbono
        Dim reader As OleDb.OleDbDataReader = bd.ConsultaBD(consulta)
        While reader.Read()
            Dim impuestoPrecio As Double = ObtenerValorImpuesto(True, reader("PrecioAbono"), reader("TipoImpuesto"))
            Dim impuestoDescuento As Double = ObtenerValorImpuesto(True, reader("ImporteDescuento"), reader("TipoImpuesto"))
            Dim descripcion As String = IIf(IsDBNull(reader("Articulo")), "|", reader("Articulo"))
            If descripcion.Length > 250 Then
                descripcion = descripcion.Substring(0, 250)
            End If
            Dim fila As DataRow = timp.NewRow()
            fila("NumeroLinea") = numLinea
            fila("TipoProducto") = ObtenerTipoProducto(reader("CodArticulo"))
            fila("CodigoProducto") = reader("CodArticulo")
            fila("Cantidad") = reader("Cantidad")
            fila("UnidadMedida") = "NIU"
            fila("Descripcion") = descripcion
            If ImpuestoIncluido Then
                fila("PrecioUnitario") = FormatNumber(reader("PrecioAbono") - impuestoPrecio, 2)
                ' ValorVenta here subtracts ImporteDescuento, while ValorReferencial below
                ' subtracts Descuento.
                fila("ValorVenta") = FormatNumber(reader("PrecioAbono") * reader("Cantidad") - reader("ImporteDescuento"), 2)
            Else
                fila("PrecioUnitario") = FormatNumber(reader("PrecioAbono"), 2)
                fila("ValorVenta") = FormatNumber(reader("PrecioAbono") * reader("Cantidad") - reader("ImporteDescuento") + reader("TotalImpuesto"), 2)
            End If
            fila("DescuentoSinImpuesto") = FormatNumber(reader("ImporteDescuento") - impuestoDescuento, 2)
            fila("TipoPrecio") = "PRECIO"
            fila("ValorReferencial") = reader("PrecioAbono") * reader("Cantidad") - reader("Descuento")
            fila("DecimalesLinea") = 2
            fila("PorcentajeImpuesto") = reader("TipoImpuesto")
            fila("MontoImpuesto") = FormatNumber(reader("TotalImpuesto"), 2)
            fila("PrecioTotal") = IIf(ImpuestoIncluido, reader("PrecioAbono") * reader("Cantidad"), reader("PrecioAbono") * reader("Cantidad") + reader("TotalImpuesto"))
            If ImpuestoIncluido Then
                If reader("Gravado") = "SI" Then
                    If reader("Gratuito") > 0 Then
                        abonoBaseImp0 += reader("BaseImponible")
                    Else
                        abonoBaseImp21 += reader("BaseImponible")
                    End If
                Else
                    If reader("Gratuito") > 0 Then
                        abonoBaseImp10 += reader("BaseImponible")
                    Else
                        abonoTotalImp0 += reader("BaseImponible")
                    End If
                End If
            Else
                If reader("Gravado") = "SI" Then
                    If reader("Gratuito") > 0 Then
                        abonoBaseImp0 += reader("BaseImponible") + reader("TotalImpuesto")
                    Else
                        abonoBaseImp21 += reader("BaseImponible") + reader("TotalImpuesto")
                    End If
                Else
                    If reader("Gratuito") > 0 Then
                        abonoBaseImp10 += reader("BaseImponible") + reader("TotalImpuesto")
                    Else
                        abonoTotalImp0 += reader("BaseImponible") + reader("TotalImpuesto")
                    End If
                End If
            End If
            Dim porcentajeImpuesto As Double = reader("TipoImpuesto")
            Select Case porcentajeImpuesto
                Case 12
                    fila("CodigoTipoImpuesto") = 2
                Case 14
                    fila("CodigoTipoImpuesto") = 3
                Case Else
                    fila("CodigoTipoImpuesto") = 0
            End Select
            abonoIGICTotal21 += reader("ImporteDescuento")
            abonoIGICTotalCuota += reader("TotalImpuesto")
            timp.Rows.Add(fila)
            numLinea += 1
        End While
        reader.Close()
        ' Same derivation as for the sale: free-line sum, paid-line sum, grand total, minus
        ' discounts, plus tax.
        abonoTotalImp21 = abonoBaseImp0 + abonoBaseImp10
        abonoTotalImp10 = abonoTotalImp0 + abonoBaseImp21
        abonoIGICTotal = abonoTotalImp21 + abonoTotalImp10
        abonoIGICTotal10 = abonoIGICTotal - abonoIGICTotal21
        abonoTotal = abonoIGICTotal10 + abonoIGICTotalCuota
        Return finalImpuestos
    End Function

    ''' <summary>
    ''' Per-rate breakdown of the abono lines joined to their abono header. Base is the summed Total
    ''' with no tax taken out, whatever Incluido holds, and Cuota is the summed TotalImpuesto.
    ''' </summary>
    Private Function ImpuestosMensajeAbono() As DataSet
        Dim tablaLineas As String = "ventas_lineas_abono"
        Dim tablaVentas As String = "ventas_abono"
        Dim campo As String = "NumAbono"
        If esBoleta = True Then
            tablaLineas = "ventas_boletas_lineas_abono"
            tablaVentas = "ventas_boletas_abono"
        End If
        Dim finalImpuestos As DataSet = New DataSet()
        Dim tdesg As DataTable = finalImpuestos.Tables.Add("Desglose")
        Dim _porcentaje As DataColumn = tdesg.Columns.Add("Porcentaje")
        Dim _base As DataColumn = tdesg.Columns.Add("Base")
        tdesg.Columns.Add("Cuota")
        Dim numLinea As Integer = 1
        Dim consulta As String = ""
        consulta = "SELECT " + tablaLineas + ".TipoImpuesto AS Tipo, SUM(" + tablaLineas + ".Total) AS Subtotal, SUM(TotalImpuesto) AS Impuesto, MAX(ImpuestoIncluido) AS Incluido FROM " + tablaLineas + " INNER JOIN " + tablaVentas + " ON " + tablaLineas + "." + campo + " = " + tablaVentas + ".Id WHERE " + tablaLineas + "." + campo + "=" + numeroAbono + " GROUP BY TipoImpuesto"
        Dim reader As OleDb.OleDbDataReader = bd.ConsultaBD(consulta)
        Dim fila As DataRow
        Dim impuesto, baseImponible As Double
        While reader.Read()
            fila = tdesg.NewRow()
            impuesto = reader("Impuesto")
            baseImponible = reader("Subtotal")
            fila("Porcentaje") = reader("Tipo")
            fila("Base") = FormatNumber(baseImponible, 2)
            fila("Cuota") = FormatNumber(impuesto, 2)
            tdesg.Rows.Add(fila)
            numLinea += 1
        End While
        reader.Close()
        Return finalImpuestos
    End Function

End Class

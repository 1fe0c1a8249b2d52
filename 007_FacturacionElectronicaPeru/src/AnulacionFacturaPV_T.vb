' Loads one sale (from FACTURA, or from BOLETA when esBoleta is set) by its number, builds a
' cancellation document for it from the issuer settings, and records the result in the
' electronic-invoice tracking table. Both constructors read the sale header through DatosFactura.
' Enviar then calls CrearFactura or CrearTicket, each of which calls ObtenerDatosEmisor before
' building a BajaElectronicaPeru. GuardarRegistro runs last and updates the tracking row keyed by
' FECCodigo and FEC_TIPO. Procesa saves, signs, reloads and sends an XML through ComunicacionPV,
' reading fields that only ObtenerDatosEmisor and CrearFactura or CrearTicket fill, so it depends
' on those calls running first.
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml

Public Class AnulacionFacturaPV_T
    Private _clie_numero As String
    Private _numFac As String = ""
    Private numCaja As String
    Private NumBalanza As String = ""
    Private client_id As String = ""
    Private client_secret As String = ""
    Private motivoAnulacion As String
    Private certificadoPath As String
    ''' <summary>
    ''' Running totals that ObtenerDetalle adds to for every detail row and never resets, so a
    ''' second call on the same instance adds the rows again.
    ''' </summary>
    Private _gravadoPositivo, _gravadoNegativo, _exentoPositivo, _exentoNegativo, _totalPositivo, _totalNegativo, _totalBruto, _totalDescuento, _totalNeto, _iva, _totalPagar As Decimal

    Public ImpuestoIncluido As Boolean
    Private _fechaEmision As DateTime
    Private serieComprobante As String = ""
    Private formapago As String = "NO"
    Private tipoComprobante As String = "NO"
    Private so1adNit As String = ""
    Private monedaEmisor As String = "BOB"
    Private so1adCiudad As String = "BOB"
    Private so1adDireccion As String = ""
    Private so1adRazon As String
    Private _idReceptor As Integer
    Private so1atNit As String = ""
    Private so1atTipoDocumento As String
    Dim pathRoot As String = Application.StartupPath + ""
    Dim esBoleta As Boolean = False
    Private _impresora As String
    Private _numCaractere As Integer
    Private _cliente_telef As String
    Private _EntregaEfectivo As String
    Private _montoCambio As String
    Private _puertoImpresora As String
    Private _secuenciaCorte As String
    Private _numDecimales As Integer = 2
    Private _IdTerminal As String
    Dim esTicket As Boolean = False
    Private _nroCopias As Integer = 1
    ''' <summary>
    ''' Set by ObtenerDatosReceptor: True only when the customer row has a non-empty DirecNit.
    ''' </summary>
    Private receptorConDocumento As Boolean = False
    Private _vendedorCod As Long = -1
    Private _vendedorImpuesto As String = ""
    Private _vendedorReferencia As String = ""
    Private _vendedor As String = ""
    Private prefijoFac As String
    Private xMoneda As String = "BOB"
    Dim nombreCaja As String = ""
    Dim esPruebas As Boolean = False
    Dim certificadoPassword As String = ""

    ''' <summary>
    ''' Opens for an existing sale number; CLng normalises the text, so "00123" becomes "123", and
    ''' non-numeric text throws before any query is built from it.
    ''' </summary>
    Public Sub New(ByVal _bd As ConexionNet, numero As String, _esboleta As Boolean)
        bd = _bd
        con = bd._conexion
        _clie_numero = CLng(numero).ToString()
        esBoleta = _esboleta
        ' bd and con must be assigned before this line because obtenerNombreBD reads con and
        ' ServidorPruebas receives bd.
        tipo_programa = obtenerNombreBD()
        esPruebas = ServidorPruebas(bd)
        If Not IO.File.Exists(Application.StartupPath + "\Facturacion") Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath() + "\Facturacion")
        End If
        If Not IO.File.Exists(pathRoot) Then
            My.Computer.FileSystem.CreateDirectory(pathRoot)
        End If
        ' DatosFactura comes last because its query needs _clie_numero and esBoleta, which are set
        ' above.
        DatosFactura()
    End Sub
    ''' <summary>
    ''' Constructor for the ticket path: it stores printer and change details, marks esTicket, and
    ''' takes the sale number as a Long that is converted implicitly to the string key.
    ''' </summary>
    Public Sub New(ByVal _bd As ConexionNet, _impresora As String, _numCaracteres As Integer, numVenta As Long, _entrega As String, _cambio As String, _secuenciaCorte As String, _puerto As String, _numDecimales As Integer, _iderminal As String, Optional boleta As Boolean = False, Optional _nroCopias As Integer = 1)
        bd = _bd
        con = bd._conexion
        _clie_numero = numVenta
        esBoleta = boleta
        Me._impresora = _impresora
        _numCaractere = _numCaracteres
        _EntregaEfectivo = _entrega
        _montoCambio = _cambio
        Me._secuenciaCorte = _secuenciaCorte
        _puertoImpresora = _puerto
        Me._numDecimales = _numDecimales
        _IdTerminal = _iderminal
        Me._nroCopias = _nroCopias
        esTicket = True
        tipo_programa = obtenerNombreBD()
        esPruebas = ServidorPruebas(bd)
        If Not IO.File.Exists(Application.StartupPath + "\Facturacion") Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath() + "\Facturacion")
        End If
        If Not IO.File.Exists(pathRoot) Then
            My.Computer.FileSystem.CreateDirectory(pathRoot)
        End If
        ' Loads the header at the end, as in the other constructor, once the sale number and
        ' esBoleta are known.
        DatosFactura()
    End Sub

    ''' <summary>
    ''' Takes the DataSource file name up to its first dot, so "C:\datos\tienda.v2.mdb" gives
    ''' "TIENDA". The database name is used instead when the connection string contains "miel" or
    ''' "soldefen" in any case.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim r As String = ""
        ' Split on "." keeps only the text before the first dot of the file name.
        r = Split(Path.GetFileName(con.DataSource), ".")(0)
        If LCase(con.ConnectionString).Contains("miel") Or LCase(con.ConnectionString).Contains("soldefen") Then
            r = con.Database
        End If
        Return UCase(r)
    End Function

    Public Sub DatosFactura()
        Dim tabla As String = "FACTURA"
        If esBoleta Then tabla = "BOLETA"
        Dim _subTotal As Double = 0
        Dim sql As String = "SELECT *  from  " + tabla + " WHERE FAC_NUMERO=" + _clie_numero

        Dim dr As OleDbDataReader = bd.ConsultaBD(sql)

        ' Only the first matching row is used; when the number is not found, every header field
        ' keeps its declared default.
        If dr.Read Then
            ' IIf evaluates both branches, so the column is read even when it is null, and the
            ' Object result is then converted to Date on assignment.
            _fechaEmision = IIf(IsDBNull(dr("FAC_FECHA")), Date.Now, dr("FAC_FECHA"))
            ' FAC_NUMFAC becomes _idReceptor, the key ObtenerDatosReceptor appends to its customer
            ' query.
            _idReceptor = IIf(IsDBNull(dr("FAC_NUMFAC")), 0, dr("FAC_NUMFAC"))
            ImpuestoIncluido = IIf(dr("FAC_IMPUESTOINCLUIDO") = 0, False, True)
            _subTotal = IIf(IsDBNull(dr("FAC_SUBTOTAL")), 0, dr("FAC_SUBTOTAL"))
            xMoneda = IIf(IsDBNull(dr("FAC_MON_COD")), "BOB", dr("FAC_MON_COD"))
            If Not IsDBNull(dr("")) Then
                Select Case dr("")
                    Case 1
                        formapago = "NO"
                    Case 2
                        formapago = ""
                    Case Else
                        formapago = ""
                End Select
            End If
        End If

        dr.Close()
        ' The sale number string is converted to Long and reused as the seller code, so the
        ' Usuario lookup below runs only when that number is positive.
        _vendedorCod = _clie_numero
        If _vendedorCod > 0 Then
            sql = "SELECT VEN_NOMBRE, PROD_IMPUESTO  from  Usuario WHERE VEN_CODIGO=" & _vendedorCod
            dr = bd.ConsultaBD(sql)
            If dr.Read Then
                _vendedor = IIf(IsDBNull(dr("VEN_NOMBRE")), "", dr("VEN_NOMBRE"))
                _vendedorImpuesto = IIf(IsDBNull(dr("PROD_IMPUESTO")), "", dr("PROD_IMPUESTO"))
                _vendedorReferencia = IIf(IsDBNull(dr("")), "", dr(""))
            End If
            dr.Close()
        End If
    End Sub

    ''' <summary>
    ''' Counts the rows in FACTURA_SECUENCIA and subtracts one: 5 rows give 4 and an empty table
    ''' gives -1, while a read that returns no row leaves the starting 1 and gives 0.
    ''' </summary>
    Public Function ObtenerNumFacConsecutivo() As Long
        Dim r As Long = 1
        Dim tabla As String = "FACTURA_SECUENCIA"

        Dim dr_con As OleDbDataReader = bd.ConsultaBD("select count(*) as contador from " & tabla & "")
        If dr_con.Read Then
            r = dr_con("contador")
        End If
        dr_con.Close()
        r = r - 1
        Return r
    End Function
    ''' <summary>
    ''' Returns the highest FAC_NUMERO, or -1 when the table has no rows or that value is null.
    ''' </summary>
    Public Function obtenerUltimaFactura() As Long
        Dim cod_ult As Long = -1
        Dim dr_estado As OleDbDataReader = bd.ConsultaBD("SELECT TOP 1 FAC_NUMERO FROM FACTURA ORDER BY FAC_NUMERO DESC")
        If dr_estado.Read Then
            cod_ult = IIf(IsDBNull(dr_estado("FAC_NUMERO")), -1, dr_estado("FAC_NUMERO"))
        End If
        dr_estado.Close()
        Return cod_ult
    End Function
    ''' <summary>
    ''' GuardarRegistro runs after either branch. It does not run when CrearTicket has shown an
    ''' error, because the exception is rethrown to the caller.
    ''' </summary>
    Public Sub Enviar()
        ' CrearTicket numbers the cancellation from the sequence count, whereas CrearFactura uses
        ' the sale number itself.
        If Not esBoleta Then CrearFactura() Else CrearTicket()
        GuardarRegistro()
    End Sub

    Public Sub GuardarRegistro()
        Dim sql As String = ""
        Dim complemento As String
        ' Builds the SET part of the update, and the timestamp is written as yyyy-MM-dd HH:mm:ss
        ' text inside quotes.
        sql = "FEC_RUTAXML='\xml_enviados\'"
        sql += ""

        sql = sql + ",FEC_XMLFECHAMODIFICACION='" + DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "'"
        ' The row is matched by sale number and type, 1 for FACTURA and 2 for BOLETA, the same key
        ' that Procesa uses.
        complemento = "FECCodigo=" & _clie_numero & " and FEC_TIPO=" & IIf(Not esBoleta, 1, 2)

        Dim result As Integer = bd.Update_BD_Local(TABLA_FACTURA_ELECTRONICA, sql, "", False, complemento, False, "", "", "", -1)
    End Sub

    Public Sub CrearFactura()
        ' Must run first because it fills prefijoFac and motivoAnulacion, which are read below;
        ' prefijoFac is assigned only when the issuer query returns a row.
        Dim emisor As EmisorPV = ObtenerDatosEmisor()
        serieComprobante = ""
        If prefijoFac.Length > 0 Then serieComprobante += prefijoFac
        _numFac = _clie_numero
        ' The cancellation carries the original emission date together with today's date as a
        ' second date.
        Dim fechaBaja As String = _fechaEmision.ToString("yyyy-MM-dd")
        Dim bajaPV As BajaElectronicaPeru
        bajaPV = New BajaElectronicaPeru(fechaBaja, DateTime.Now.ToString("yyyy-MM-dd"), "NO", _numFac, "", emisor, motivoAnulacion)
        bajaPV.GenerarDocumento()
    End Sub

    ' FUNCION PARA TICKET
    Public Sub CrearTicket()
        Try
            Dim emisor As EmisorPV = ObtenerDatosEmisor()
            ' The Long count from ObtenerNumFacConsecutivo is stored as text, so a table with 8
            ' sequence rows gives the number "7".
            _numFac = ObtenerNumFacConsecutivo()

            Dim bajaPV As New BajaElectronicaPeru(_fechaEmision.ToString("yyyy-MM-dd"), DateTime.Now.ToString("yyyy-MM-dd"), "BAJA", _numFac, "", emisor, motivoAnulacion)
            bajaPV.GenerarDocumento()
        Catch ex As Exception
            ' The error is shown and rethrown, so the caller can tell that generation failed.
            Dim dato As MsgBoxResult = MsgBox(ex.Message)
            Throw
        End Try
    End Sub

    Public Sub ImprimirTBai()
    End Sub

    Public Sub Procesa(xmlFactura As XmlDocument)
        Dim pathEnvio As String = pathRoot + ""
        ' The file name depends on _numFac, so CrearFactura or CrearTicket has to run before this
        ' method.
        Dim nombreArchivo As String = _numFac + "_23_Anulacion.xml"

        xmlFactura.Save(pathEnvio + nombreArchivo + "")

        ' The document is written a second time over the same file with a UTF-8 encoder that emits
        ' no byte order mark, replacing the output of Save.
        Dim writerFileFlag As New XmlTextWriter(pathEnvio + nombreArchivo + "", New System.Text.UTF8Encoding(False))
        xmlFactura.WriteTo(writerFileFlag)
        writerFileFlag.Close()

        ' The in-memory copy is dropped because FirmaXML_Xades works on the file path, and the
        ' signed content is then reloaded from disk below.
        xmlFactura = Nothing
        Dim pathFirma As String = Application.StartupPath + "" + motivoAnulacion

        Dim fac As New FirmaPV
        fac.FirmaXML_Xades(pathEnvio + nombreArchivo, pathFirma, False, certificadoPath, certificadoPassword)
        xmlFactura = New XmlDocument
        xmlFactura.Load(pathEnvio + nombreArchivo + "")

        Dim flagEnvio As Boolean = True
        ' certificadoPassword is taken from CAS_DEPARTAMENTO in ObtenerDatosEmisor; the value
        ' "OBSERVADO" stops the send and only refreshes the tracking row's route and timestamp.
        If certificadoPassword.Length > 0 Then
            Select Case certificadoPassword
                Case ""
                Case "OBSERVADO"
                    flagEnvio = False
                    Dim sqlEstado As String = ""
                    sqlEstado = "FEC_RUTAXML='\xml_enviados\'"
                    sqlEstado += ""
                    sqlEstado = sqlEstado + ",FEC_XMLFECHAMODIFICACION='" + DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "'"
                    Dim complementoEstado As String = "FECCodigo=" & _clie_numero & " and FEC_TIPO=" & IIf(Not esBoleta, 1, 2)
                    Dim result As Integer = bd.Update_BD_Local(TABLA_FACTURA_ELECTRONICA, sqlEstado, "", False, complementoEstado, False, "", "", "", -1)
            End Select
        End If

        If flagEnvio Then

            Dim envioSiat As New RecepcionPV
            ' Passes the signed XML text on, because only the string is needed from here on.
            envioSiat.comprobanteXml = xmlFactura.OuterXml
            xmlFactura = Nothing

            Dim paquete As New ComunicacionPV

            ' AnulacionDatosWR fills jsonEnvio, jsonRespuesta and xmlRespuesta on the paquete
            ' object, and the lines below read those results.
            paquete.AnulacionDatosWR(pathFirma, certificadoPath, envioSiat, esPruebas, certificadoPassword)
            ' 1 ENVIO PAQUETE
            Dim jsonEnvio As String = ""
            jsonEnvio = paquete.jsonEnvio
            ' 2 RESPUESTA PAQUETE
            Dim jsonRespuesta As String = ""
            jsonRespuesta = paquete.jsonRespuesta

            If Not IsNothing(paquete.xmlRespuesta) Then
                ' The response XML overwrites the local file, so after a reply the file on disk
                ' holds the answer rather than the signed request.
                paquete.xmlRespuesta.Save(pathEnvio + nombreArchivo + "")
                ' Each lookup takes the first element with that tag, so the response must contain
                ' both respuestaServicioFacturacion and codigoDescripcion.
                Dim codigoDescripcion As String = paquete.xmlRespuesta.GetElementsByTagName("respuestaServicioFacturacion")(0).InnerText
                Dim respuestaSiat As String = paquete.xmlRespuesta.GetElementsByTagName("codigoDescripcion")(0).InnerText

                ' Apostrophes are doubled so the message can sit inside a quoted SQL literal; for
                ' example O'K becomes O''K.
                Dim mensaje As String = respuestaSiat.Replace("'", "''")

                Dim sql As String = ""
                sql = "FEC_RUTAXML='\xml_enviados\'"
                sql += ""
                sql = sql + "" + mensaje + "'"
                sql = sql + ",FEC_XMLFECHAMODIFICACION='" + DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "'"
                Dim complemento As String = "FECCodigo=" & _clie_numero & " and FEC_TIPO=" & IIf(Not esBoleta, 1, 2)
                bd.Update_BD_Local(TABLA_FACTURA_ELECTRONICA, sql, "", False, complemento, False, "", "", "", -1)
                Dim resultEnvio As Integer = bd.GrabacionBD("")

                ' Any reply whose description lacks "AUTORIZADO" has its file copied and its
                ' codigoRecepcion, quoted the same way, stored on the same tracking row.
                If Not respuestaSiat.Contains("AUTORIZADO") Then
                    Dim codRecepcion As String = paquete.xmlRespuesta.GetElementsByTagName("codigoRecepcion")(0).InnerText
                    If Not Directory.Exists(Application.StartupPath + "") Then
                        My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "")
                    End If
                    My.Computer.FileSystem.CopyFile(pathEnvio + nombreArchivo + "", Application.StartupPath + "" + nombreArchivo + "")
                    sql = "" + mensaje + "" + codRecepcion.Replace("'", "''") + "'"
                    bd.Update_BD_Local(TABLA_FACTURA_ELECTRONICA, sql, "", False, complemento, False, "", "", "", -1)
                End If
            Else
                ' This branch runs when no response XML came back, and it commits without updating
                ' the tracking row.
                Dim resultEnvio As Integer = bd.GrabacionBD("")
                Dim result2 As Integer = bd.GrabacionBD("")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Requests an access token with client_id and client_secret, which only ObtenerDatosEmisor
    ''' fills, so it must be called after that method; any error is shown and then rethrown.
    ''' </summary>
    Function getToken() As String
        Try

            Dim _tokenHacienda As TokenHaciendaPV
            _tokenHacienda = New TokenHaciendaPV()
            _tokenHacienda.GetTokenHacienda(client_id, client_secret)
            Return _tokenHacienda.accessToken

        Catch ex As System.Exception
            Dim dato As MsgBoxResult = MsgBox(ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Reads the first row of TABLA_CASA_MATRIZ and returns Nothing when there is none; as a side
    ''' effect it fills the issuer, credential, certificate and prefix fields that the send path
    ''' reads later.
    ''' </summary>
    Private Function ObtenerDatosEmisor() As EmisorPV

        Dim emisor As EmisorPV = Nothing
        Dim sql As String
        sql = "SELECT CAS_NIT,CAS_RAZONSOCIAL,CAS_DIRECCION,CAS_CIUDAD,CAS_NUMEROFACTURA,CAS_NUMEROAUTORIZACION,CAS_LLAVEDOSIFICACION," &
            "CAS_FECHALIMITE, CAS_LEYENDA, CAS_URL_QR, CAS_AMBIENTE, CAS_MODALIDAD, CAS_IDSISTEMA, CAS_TOKEN, CAS_ACTIVDESC,CAS_COMPLEMENTO," &
            "CAS_IMPUESTOMUNICIPAL, CAS_VERSIONSERVICIO, CAS_VERSIONXML, CAS_PAP_NUMSERIE, CAS_ESTADO_NTF, CAS_RUTA_CERT, CAS_CLAVE_CERT," &
            "CAS_NUMERO_SUC, CAS_DIRECCION_SUC, CAS_DEPARTAMENTO, CAS_TELEFONO" &
            " FROM " & TABLA_CASA_MATRIZ

        Dim dr As OleDbDataReader = bd.ConsultaBD(sql)
        If dr.Read Then
            emisor = New EmisorPV(
                IIf(IsDBNull(dr("CAS_NIT")), "", dr("CAS_NIT")),
                IIf(IsDBNull(dr("CAS_RAZONSOCIAL")), "", dr("CAS_RAZONSOCIAL")),
                IIf(IsDBNull(dr("CAS_DIRECCION")), "", dr("CAS_DIRECCION")),
                IIf(IsDBNull(dr("CAS_CIUDAD")), "", dr("CAS_CIUDAD")),
                IIf(IsDBNull(dr("CAS_COMPLEMENTO")), "", dr("CAS_COMPLEMENTO")),
                IIf(IsDBNull(dr("CAS_DEPARTAMENTO")), "", dr("CAS_DEPARTAMENTO")),
                IIf(IsDBNull(dr("CAS_PAP_NUMSERIE")), "", dr("CAS_PAP_NUMSERIE")),
                IIf(IsDBNull(dr("")), "", dr("")),
                IIf(IsDBNull(dr("")), "", dr("")),
                IIf(IsDBNull(dr("")), "", dr(""))
            )

            so1adCiudad = IIf(IsDBNull(dr("CAS_CIUDAD")), "", dr("CAS_CIUDAD"))
            so1adDireccion = IIf(IsDBNull(dr("CAS_DIRECCION")), "", dr("CAS_DIRECCION"))
            so1adRazon = IIf(IsDBNull(dr("CAS_RAZONSOCIAL")), "", dr("CAS_RAZONSOCIAL"))

            ' The token credentials come from the CAS_RUTA_CERT and CAS_CLAVE_CERT columns.
            client_id = IIf(IsDBNull(dr("CAS_RUTA_CERT")), "", dr("CAS_RUTA_CERT"))
            client_secret = IIf(IsDBNull(dr("CAS_CLAVE_CERT")), "", dr("CAS_CLAVE_CERT"))

            motivoAnulacion = IIf(IsDBNull(dr("")), "", dr(""))
            certificadoPath = IIf(IsDBNull(dr("")), "", dr(""))
            ' prefijoFac comes from the same CAS_PAP_NUMSERIE column that is passed to the
            ' EmisorPV constructor above.
            prefijoFac = IIf(IsDBNull(dr("CAS_PAP_NUMSERIE")), "", dr("CAS_PAP_NUMSERIE"))
            certificadoPassword = IIf(IsDBNull(dr("CAS_DEPARTAMENTO")), "", dr("CAS_DEPARTAMENTO"))
        End If
        dr.Close()
        Return emisor
    End Function

    ''' <summary>
    ''' Looks up the customer by _idReceptor, set in DatosFactura; when nothing is found it returns
    ''' a ReceptorPV with all fields empty instead of Nothing, so callers get an object in both
    ''' cases.
    ''' </summary>
    Private Function ObtenerDatosReceptor() As ReceptorPV
        Dim receptor As ReceptorPV = Nothing
        Dim sql As String = SELECT_POR_TODO_CLIENTE & _idReceptor
        Dim dr As OleDbDataReader = bd.ConsultaBD(sql)

        If dr.Read Then
            so1atNit = IIf(IsDBNull(dr("DirecNit")), "", dr("DirecNit"))
            so1atTipoDocumento = "NO"
            receptorConDocumento = True
            ' An empty NIT marks the customer as having no document, which leaves
            ' receptorConDocumento False.
            If so1atNit.Length < 1 Then
                so1atNit = ""
                receptorConDocumento = False
            End If

            Dim nombreReceptor As String = IIf(IsDBNull(dr("CAS_NIT")), "", dr("CAS_NIT")) & "" & IIf(IsDBNull(dr("")), "", dr(""))

            receptor = New ReceptorPV(
                nombreReceptor.Trim(),
                so1atTipoDocumento,
                so1atNit,
                "",
                IIf(IsDBNull(dr("")), "", dr("")),
                IIf(IsDBNull(dr("")), "", dr("")),
                IIf(IsDBNull(dr("")), "", dr("")),
                IIf(IsDBNull(dr("")), "", dr("")))
        Else
            receptorConDocumento = False
            receptor = New ReceptorPV("", "", "", "", "", "", "", "")
        End If

        Return receptor
    End Function

    'METODO PARA PODER SUMAR TOTALES
    Private Function ObtenerDetalle() As DataSet
        Dim tablaDeta As String = "FACTURA_DETALLE"
        If esBoleta Then tablaDeta = ""

        Dim dsResultado = New DataSet()
        Dim dtDetalle = dsResultado.Tables.Add(TABLA_FACTURA_DETALLE)

        Dim cnumeroIt = dtDetalle.Columns.Add("numeroItem")
        Dim ctipoProducto = dtDetalle.Columns.Add("")
        Dim cprcodigo = dtDetalle.Columns.Add("prod_codigo")
        Dim cdetacant = dtDetalle.Columns.Add("DETACantidad")
        dtDetalle.Columns.Add("")
        Dim cdetalle = dtDetalle.Columns.Add("")
        Dim cdetaprecio = dtDetalle.Columns.Add(CAMPO_F_DETAPRECIO)
        Dim cimporte = dtDetalle.Columns.Add("")
        dtDetalle.Columns.Add("")
        dtDetalle.Columns.Add("")
        Dim cimporteNeto = dtDetalle.Columns.Add("")
        Dim ctipoItem = dtDetalle.Columns.Add("")
        Dim cporcentaje = dtDetalle.Columns.Add("")
        dtDetalle.Columns.Add("")
        Dim ctotalItem = dtDetalle.Columns.Add("")
        Dim ctipoIva = dtDetalle.Columns.Add("")

        Dim contador As Integer = 1
        Dim sqlDeta As String = "SELECT *  from  " + tablaDeta + " WHERE FACCodigo=" + _clie_numero
        Dim drDetalle As OleDbDataReader = bd.ConsultaBD(sqlDeta)
        While drDetalle.Read
            Dim dRow As DataRow
            dRow = dtDetalle.NewRow()
            dRow("numeroItem") = contador
            dRow("") = ObtenerTipoProducto(drDetalle("PROD_CODIGO"))
            dRow("prod_codigo") = drDetalle("PROD_CODIGO")
            dRow("DETACantidad") = drDetalle("DETACantidad")
            dRow("") = ""
            dRow("") = drDetalle("")
            dRow(CAMPO_F_DETAPRECIO) = drDetalle("DETA_PRECIO")
            dRow("") = drDetalle("DETA_PRECIO") * drDetalle("DETACantidad")
            dRow("") = drDetalle("")
            dRow("") = ""
            ' The net amount is the line amount minus its discount: price 10 times quantity 3
            ' minus a discount of 5 gives 25.
            dRow("") = (drDetalle("DETA_PRECIO") * drDetalle("DETACantidad")) - drDetalle("DETA_Monto_descuento")
            dRow("") = 2
            dRow("") = drDetalle("")
            dRow("") = FormatNumber(drDetalle(""), 2)
            ' When ImpuestoIncluido is set, the line total is price times quantity; otherwise a
            ' further per-row amount is added to that product.
            dRow("") = IIf(ImpuestoIncluido, drDetalle("DETA_PRECIO") * drDetalle("DETACantidad"), drDetalle("DETA_PRECIO") * drDetalle("DETACantidad") + drDetalle(""))

            If drDetalle("") = "" Then
                If drDetalle("") > 0 Then
                    _gravadoPositivo += drDetalle("")
                Else
                    _gravadoNegativo += drDetalle("")
                End If
            Else
                If drDetalle("") > 0 Then
                    _exentoPositivo += drDetalle("")
                Else
                    _exentoNegativo += drDetalle("")
                End If
            End If

            Dim porcentajeIva As Double = drDetalle("")
            ' Rate 12 is stored as code 2, rate 14 as code 3, and any other rate as 0.
            Select Case porcentajeIva
                Case 12
                    dRow("") = 2
                Case 14
                    dRow("") = 3
                Case Else
                    dRow("") = 0
            End Select

            _totalDescuento += drDetalle("")
            _iva += drDetalle("")
            dtDetalle.Rows.Add(dRow)
            contador += 1
        End While
        drDetalle.Close()

        ' Totals are derived in this order: for example, gravado +100, exento +20 and negatives
        ' -10 give a bruto of 110; a discount of 5 gives a neto of 105, and iva 12.6 gives a total
        ' to pay of 117.6.
        _totalPositivo = _gravadoPositivo + _exentoPositivo
        _totalNegativo = _exentoNegativo + _gravadoNegativo
        _totalBruto = _totalPositivo + _totalNegativo
        _totalNeto = _totalBruto - _totalDescuento
        _totalPagar = _totalNeto + _iva
        Return dsResultado
    End Function

    ''' <summary>
    ''' Produces one summary row per record returned by the query, holding a description, a taxable
    ''' base and a tax, each formatted as text.
    ''' </summary>
    Private Function ObtenerResumenImpuestos() As DataSet
        Dim tablaDeta As String = "FACTURA_DETALLE"
        Dim tabla As String = "FACTURA"
        Dim campo As String = ""
        If esBoleta Then
            tablaDeta = ""
            tabla = "BOLETA"
        End If

        Dim dsResultado = New DataSet()
        Dim dtImpuestos = dsResultado.Tables.Add("")
        Dim cdescripcion = dtImpuestos.Columns.Add("")
        Dim cbase = dtImpuestos.Columns.Add("")
        Dim cimpuesto = dtImpuestos.Columns.Add("")

        Dim contador As Integer = 1
        Dim sql As String = "" + tablaDeta + "" + tablaDeta + "" + tablaDeta + "" + tabla + "" + tablaDeta + "." + campo + "" + tabla + "" + tablaDeta + "." + campo + "" + _clie_numero + ""
        Dim dr As OleDbDataReader = bd.ConsultaBD(sql)
        While dr.Read
            Dim dRow As DataRow = dtImpuestos.NewRow()
            Dim impuesto As Double = dr("")
            Dim baseImponible As Double
            ' When the checked column is zero, the whole FAC_SUBTOTAL is the base; otherwise the
            ' tax is subtracted, so a subtotal of 112 with tax 12 gives a base of 100.
            If dr("") = 0 Then
                baseImponible = dr("FAC_SUBTOTAL")
            Else
                baseImponible = dr("FAC_SUBTOTAL") - impuesto
            End If
            dRow("") = dr("")
            ' FormatNumber rounds to two decimals and stores the value as text in the row.
            dRow("") = FormatNumber(baseImponible, 2)
            dRow("") = FormatNumber(impuesto, 2)
            dtImpuestos.Rows.Add(dRow)
            contador += 1
        End While
        dr.Close()
        Return dsResultado
    End Function

#Region "NUEVAS FUNCIONES PV"

    'Obtiene el tipo del Producto
    Public Function ObtenerTipoProducto(cod As Long) As String
        Dim sqlProducto As String = TIPO_UNIDAD
        Dim sql As String = "select PROD_UNI_MED from producto WHERE PROD_CODIGO=" & cod
        Dim dr As OleDbDataReader = bd.ConsultaBD(sql)
        If dr.Read Then
            sqlProducto = IIf(IsDBNull(dr("PROD_UNI_MED")), TIPO_UNIDAD, dr("PROD_UNI_MED"))

        End If
        dr.Close()
        If sqlProducto.Length > 2 Then
            sqlProducto = sqlProducto.Substring(0, 2)
        End If
        Return sqlProducto
    End Function
    ''' <summary>
    ''' Works like ObtenerTipoProducto on PROD_IMPUESTO, with "NO" as the default, and also cuts the
    ''' result to two characters.
    ''' </summary>
    Public Function ObtenerCodigoImpuesto(cod As Long) As String
        Dim sqlImpuesto As String = "NO"
        Dim sql As String = "select PROD_IMPUESTO from producto WHERE PROD_CODIGO=" & cod
        Dim dr As OleDbDataReader = bd.ConsultaBD(sql)
        If dr.Read Then
            sqlImpuesto = IIf(IsDBNull(dr("PROD_IMPUESTO")), "NO", dr("PROD_IMPUESTO"))

        End If
        dr.Close()
        If sqlImpuesto.Length > 2 Then
            sqlImpuesto = sqlImpuesto.Substring(0, 2)
        End If
        Return sqlImpuesto
    End Function

#End Region

End Class

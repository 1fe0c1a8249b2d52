' Builds the cancellation ('baja') electronic document for one recorded sale, either an invoice or
' a POS ticket, and tracks it in trans_facturas_electronicas. Both constructors point the shared
' Principal.bd and Principal.con at the given connection, then DatosFactura loads the sale header.
' Enviar calls CrearFactura or CrearTicket, and only then GuardarRegistro. Those two methods call
' ObtenerDatosEmisor before they read serieFactura. ObtenerDatosEmisor also fills the credential
' and signing fields, which Procesa later uses to sign the XML, send it and store the response.
' The detail and tax-summary helpers read from the same invoice or ticket tables, chosen by
' EsTicket.
Imports ComprobacionQR

Public Class AnulacionFacturaPV_F

    ''' <summary>
    ''' Sale id kept as text. Every query in the class builds its SQL by concatenating this value.
    ''' </summary>
    Private num_venta As String
    Private cfac As String = ""
    Private horaEmision As String
    Private nom_cliente As String = "VARIOS"
    Private user_name_user_sol_sf As String = ""
    Private passw_user_sol_sf As String = ""
    Private codUsuarioSol As String
    Private passUsuarioSol As String
    Private serieFactura As String
    ''' <summary>
    ''' Running totals that only ObtenerDetalleProductos adds to. Nothing resets them, so they keep
    ''' accumulating across calls on the same instance.
    ''' </summary>
    Private c_grabadas_imp, c_exentas_imp, c_grabadas, c_exentas, c_total_grabadas, c_total_exentas, c_subtotal, c_descuento, c_neto, c_iva, c_total As Decimal
    Public ImpuestoIncluido As Boolean
    Private fechaEmision As DateTime
    Private tipoDoc As String = ""
    Private c_cliente As String = "1"
    Private codImpuesto As String = "1"
    Private rucDniCliente As String = ""
    Private razon_social As String = "-"
    Private direccion As String = "-"
    Private nombreComercial As String = ""
    Private rsocial_proveedor As String
    Private idDatosCliente As Integer
    Private num_doc_cliente As String = ""
    Private tipo_doc_cliente As String

    ''' <summary>
    ''' Comprobantes folder under the executable's folder. Procesa writes its XML files into the
    ''' XmlFacturas subfolder of this folder.
    ''' </summary>
    Dim dirCliente As String = System.Windows.Forms.Application.StartupPath & "\Comprobantes"

    Private EsTicket As Boolean = False
    Private ImpresoraTickets As String
    Private NumCaracteres As Integer
    Private cajero As String
    Private Entrega As String
    Private Cambio As String
    Private Puerto As String
    Private secuencia_corte As String
    Private num_Decimales As Integer = 2
    Private idterminal As String
    Private ImprimirTicket As Boolean = False
    Private NroCopias As Integer = 1
    Private isFacturaRUC As Boolean = False
    ''' <summary>
    ''' Stays -1 until DatosFactura copies num_venta into it. DatosFactura runs its second query
    ''' only when the value is above zero.
    ''' </summary>
    Private anulacionBoleta As Long = -1
    Private pieItem As String = ""
    Private codigoMetodoPago As String = ""
    Private cabeceraItem As String = ""
    Private CaracterMoneda As String = ""
    Private codigoUnicoQR As String = ""
    Private servidorPruebas As Boolean = False
    ''' <summary>
    ''' Filled from the cod_urbanizacion column by ObtenerDatosEmisor. After FirmaXML_Xades runs,
    ''' Procesa compares it against two fixed message texts to decide whether to send.
    ''' </summary>
    Private firmaDigesto As String = ""

    ''' <summary>
    ''' Constructor for sending without printing. It takes the sale number as a string, and
    ''' ImprimirTicket keeps its False default.
    ''' </summary>
    Sub New(ByVal _bd As ConexionNet, ByVal numero As String, ByVal _esboleta As Boolean)
        Principal.bd = _bd
        Principal.con = Principal.bd._conexion
        ' Parsing and reformatting with the invariant culture normalizes the number, so "00042" is
        ' stored as "42". Non-numeric text or a value outside the Long range throws here, before
        ' any query runs.
        num_venta = Long.Parse(numero, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
        EsTicket = _esboleta
        Principal.tipo_programa = obtenerNombreBD()
        servidorPruebas = FuncionesComunes.ServidorPruebas(Principal.bd)
        ' My.Computer.FileSystem.CreateDirectory does nothing when the folder already exists, so
        ' existing files in it are kept.
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\ImgProductos") = False Then
            My.Computer.FileSystem.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\ImgProductos")
        End If
        If System.IO.File.Exists(dirCliente) = False Then
            My.Computer.FileSystem.CreateDirectory(dirCliente)
        End If
        ' Must stay after EsTicket and num_venta are assigned, because DatosFactura picks its
        ' table and filter from them.
        DatosFactura()

    End Sub


    ''' <summary>
    ''' Constructor used for ticket printing. Besides the sale id it stores the printer, layout and
    ''' payment display values, and it sets ImprimirTicket to True.
    ''' </summary>
    Sub New(ByVal _bd As ConexionNet, ByVal _impresora As String, ByVal _numCaracteres As Integer, ByVal numVenta As Long, ByVal _entrega As String, ByVal _cambio As String, ByVal _secuenciaCorte As String, ByVal _puerto As String, ByVal _numDecimales As Integer, ByVal _iderminal As String, Optional ByVal boleta As Boolean = False, Optional ByVal _nroCopias As Integer = 1)
        Principal.bd = _bd
        Principal.con = Principal.bd._conexion
        ' The Long sale id is implicitly converted to its string form here.
        num_venta = numVenta
        EsTicket = boleta
        ImpresoraTickets = _impresora
        NumCaracteres = _numCaracteres
        Entrega = _entrega
        Cambio = _cambio
        secuencia_corte = _secuenciaCorte
        Puerto = _puerto
        num_Decimales = _numDecimales
        idterminal = _iderminal
        NroCopias = _nroCopias
        ImprimirTicket = True

        Principal.tipo_programa = obtenerNombreBD()
        servidorPruebas = FuncionesComunes.ServidorPruebas(Principal.bd)
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\ImgProductos") = False Then
            My.Computer.FileSystem.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\ImgProductos")
        End If
        If System.IO.File.Exists(dirCliente) = False Then
            My.Computer.FileSystem.CreateDirectory(dirCliente)
        End If
        DatosFactura()

    End Sub

    ''' <summary>
    ''' Takes the DataSource file name up to its first dot, so "C:\data\tienda.mdb" becomes
    ''' "tienda". When the connection string contains conexionlocal or fileconexion in any letter
    ''' case, it uses the Database property instead. The result is uppercased, e.g. "TIENDA".
    ''' </summary>
    Function obtenerNombreBD() As String
        Dim nombreBd As String = ""

        nombreBd = Split(IO.Path.GetFileName(Principal.con.DataSource), ".")(0)
        If LCase(Principal.con.ConnectionString).Contains("conexionlocal") Or LCase(Principal.con.ConnectionString).Contains("fileconexion") Then
            nombreBd = Principal.con.Database
        End If
        Return UCase(nombreBd)
    End Function

    ''' <summary>
    ''' Reads the sale header from trans_factura for invoices or trans_ventapos for tickets. Only
    ''' the first matching row is used. If no row matches, every field keeps its default.
    ''' </summary>
    Public Sub DatosFactura()
        Dim extra As String = "trans_factura"
        If EsTicket Then
            extra = "trans_ventapos"
        End If
        Dim montoRecibido As Double = 0
        Dim cad As String = "select num_factura,fecha_factura,((no_grabadas+ grabadas)-descuento) as total,codigo_cli,Impuesto,recibido,id_moneda  from " & extra & " where id_venta=" & num_venta
        Dim rs As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(cad)
        If rs.Read Then
            ' A null fecha_factura is replaced by the current time. Without this, fechaEmision
            ' would become the issue date that CrearFactura and CrearTicket format.
            fechaEmision = IIf(IsDBNull(rs("fecha_factura")), Date.Now, rs("fecha_factura"))

            ' A null customer code becomes 0, which is the id ObtenerDatosReceptor then searches
            ' for.
            idDatosCliente = IIf(IsDBNull(rs("codigo_cli")), 0, rs("codigo_cli"))


            ImpuestoIncluido = IIf(rs("Impuesto") = 0, False, True)
            montoRecibido = IIf(IsDBNull(rs("recibido")), 0, rs("recibido"))

            CaracterMoneda = IIf(IsDBNull(rs("id_moneda")), "", rs("id_moneda"))
        End If
        rs.Close()

        ' Assigning the string sale id to the Long field converts it back to a number, e.g. "42"
        ' becomes 42.
        anulacionBoleta = num_venta

        If anulacionBoleta > 0 Then
            ' codigo_mov uses the same encoding as the tipo column written elsewhere in this
            ' class: 1 for invoices and 2 for tickets.
            cad = "select id_venta,cod_producto,nom_producto,precio_pv,entradas,no_grabadas,renta,grabadas,costo,descuento,efectivo,tarjeta,cheque,vales, (grabadas+exentas+no_grabadas+renta) as total,h_detalle,factura_pie,codigo_metodo_pago from trans_ventapos where id_venta=" & anulacionBoleta & " and codigo_mov=" & IIf(Not EsTicket, 1, 2)
            rs = Principal.bd.ConsultaBD(cad)
            ' Header text, footer text and payment method come from the first matching row. Each
            ' becomes "" when the column is null.
            If rs.Read Then
                cabeceraItem = IIf(IsDBNull(rs("h_detalle")), "", rs("h_detalle"))
                pieItem = IIf(IsDBNull(rs("factura_pie")), "", rs("factura_pie"))
                codigoMetodoPago = IIf(IsDBNull(rs("codigo_metodo_pago")), "", rs("codigo_metodo_pago"))
            End If
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the next invoice number, the highest num_factura plus one. An empty table gives a
    ''' null maximum, which becomes 0 and then 1.
    ''' </summary>
    Public Function ObtenerNumFacConsecutivo() As Long
        Dim num_fac As Long = 1
        Dim campo As String = "num_factura"

        Dim rs As OleDb.OleDbDataReader = Principal.bd.ConsultaBD("SELECT max(" & campo & ") FROM trans_factura")
        If rs.Read Then
            num_fac = IIf(IsDBNull(rs.Item(0)), 0, rs.Item(0))
        Else
        End If
        rs.Close()

        ' Returns the highest invoice number plus one, e.g. 120 gives 121.
        num_fac += 1

        Return num_fac
    End Function

    ''' <summary>
    ''' Unlike ObtenerNumFacConsecutivo, an empty table or a null maximum returns -1 here rather
    ''' than 0.
    ''' </summary>
    Public Function obtenerUltimaFactura() As Long
        Dim ultimaFactura As Long = -1
        Dim rs As OleDb.OleDbDataReader = Principal.bd.ConsultaBD("select max(num_factura) from trans_factura")
        If rs.Read Then
            ultimaFactura = IIf(IsDBNull(rs.Item(0)), -1, rs.Item(0))
        End If
        rs.Close()
        Return ultimaFactura
    End Function

    ''' <summary>
    ''' CrearTicket catches its own exceptions, shows them and rethrows them. An exception in
    ''' CrearTicket or CrearFactura propagates and skips GuardarRegistro.
    ''' </summary>
    Public Sub Enviar()
        If EsTicket = False Then
            CrearFactura()
        Else
            CrearTicket()
        End If

        ' Runs only when document generation returned normally.
        GuardarRegistro()

    End Sub

    ''' <summary>
    ''' Sends one script to Update_BD_Local. The script creates trans_facturas_electronicas if it is
    ''' missing, then inserts the sale with tipo 1 for invoices or 2 for tickets, estado 1 and the
    ''' current time formatted as yyyy-MM-dd HH:mm:ss. The condition string identifies the same sale
    ''' and tipo.
    ''' </summary>
    Public Sub GuardarRegistro()
        Dim sql As String = ""
        sql = "create table if not exists trans_facturas_electronicas(num_venta integer);"
        sql &= "insert into trans_facturas_electronicas(num_venta,tipo,estado,fecha) values("
        sql = sql & num_venta & "," & IIf(Not EsTicket, 1, 2) & ",1,'" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "');"
        Dim cond As String = " num_venta=" & num_venta & " and tipo=" & IIf(Not EsTicket, 1, 2)
        Dim i As Integer = Principal.bd.Update_BD_Local("trans_facturas_electronicas", sql, "", False, cond)
    End Sub

    ''' <summary>
    ''' ObtenerDatosEmisor has to run first because it sets serieFactura and codUsuarioSol. When the
    ''' empresa table has no row, serieFactura remains Nothing and the Length check throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub CrearFactura()
        Dim emisor As EmisorPV = ObtenerDatosEmisor()
        tipoDoc = "RA-"
        ' The series is appended to the prefix, e.g. a series of "F1" gives "RA-F1". An empty
        ' series leaves just "RA-".
        If serieFactura.Length > 0 Then
            tipoDoc &= serieFactura
        End If
        cfac = num_venta
        Dim mtoOperGravadas As String = ""
        Dim mtoOperExoneradas As String = ""
        Dim mtoOperInafectas As String = ""
        Dim fechaEmisionComprobante As String = fechaEmision.ToString("yyyy-MM-dd")

        ' Arguments passed: the original issue date as yyyy-MM-dd, today's date in the same
        ' format, "1" as the third argument for invoices, the sale number and the issuer data.
        Dim BajaPV As New BajaElectronicaPeru(fechaEmisionComprobante, DateTime.Now.ToString("yyyy-MM-dd"), "1", cfac, "", emisor, codUsuarioSol)
        BajaPV.GenerarDocumento()
    End Sub


    ''' <summary>
    ''' Same steps as CrearFactura, except that it passes "" as the third argument to
    ''' BajaElectronicaPeru.
    ''' </summary>
    Public Sub CrearTicket()
        Try

            Dim emisor As EmisorPV = ObtenerDatosEmisor()

            tipoDoc = "RA-"
            If serieFactura.Length > 0 Then
                tipoDoc &= serieFactura
            End If
            cfac = num_venta
            Dim mtoOperGravadas As String = ""
            Dim mtoOperExoneradas As String = ""
            Dim mtoOperInafectas As String = ""
            Dim fechaEmisionComprobante As String = fechaEmision.ToString("yyyy-MM-dd")

            Dim comprobanteFactura As New BajaElectronicaPeru(fechaEmisionComprobante, DateTime.Now.ToString("yyyy-MM-dd"), "", cfac, "", emisor, codUsuarioSol)
            comprobanteFactura.GenerarDocumento()

        Catch ex As Exception
            Dim rpta = MsgBox(ex.Message)
            Throw
        End Try

    End Sub


    Public Sub ImprimirTBai()

    End Sub

    ''' <summary>
    ''' Derives the file base name from cfac. For example, sale 42 gives "42_baja", or
    ''' "42_baja_ticket" for a ticket. The XmlFacturas folder under dirCliente must already exist,
    ''' because nothing here creates it.
    ''' </summary>
    Sub Procesa(xmlFactura As Xml.XmlDocument)

        Dim dirComp As String = dirCliente & "\XmlFacturas\"
        Dim archivo As String = cfac & "_baja"
        If EsTicket Then
            archivo &= "_ticket"
        End If

        xmlFactura.Save(dirComp & archivo & "_sinfirma.xml")


        ' Rewrites the same unsigned file as UTF-8 without a byte-order mark, replacing what Save
        ' wrote on the previous line.
        Dim xmlfile = New Xml.XmlTextWriter(dirComp & archivo & "_sinfirma.xml", New System.Text.UTF8Encoding(False))
        xmlFactura.WriteTo(xmlfile)
        xmlfile.Close()
        xmlFactura = Nothing

        'Firma XML
        Dim archCertificado As String = Windows.Forms.Application.StartupPath & "\XmlFacturas\" & codUsuarioSol

        Dim firma = New FirmaPV
        ' The signer receives the base path with no extension. The next step loads base name plus
        ' ".xml", so the signed file has to exist at that path.
        firma.FirmaXML_Xades(dirComp & archivo, archCertificado, False, passUsuarioSol, firmaDigesto)

        ' Validar firma
        Dim xmlfirmado = New Xml.XmlDocument

        xmlfirmado.Load(dirComp & archivo & ".xml")

        Dim firmadoCorrecto As Boolean = True
        ' A timeout message leaves firmadoCorrecto True, so sending goes ahead. Only "Error al
        ' firmado" stops the send. Any other value counts as a successful signature.
        If firmaDigesto.Length > 0 Then
            Select Case firmaDigesto
                Case "Excedio el tiempo de respuesta al firmar"
                Case "Error al firmado"
                    firmadoCorrecto = False
                    Dim msg As String = ""
                    msg = "create table if not exists trans_facturas_electronicas(num_venta integer);"
                    msg &= "INSERT INTO respuestaSunat_pv(id_venta, codigo_sunat, codMotivo, codigo_tipoorden, estado, fecha) VALUES("
                    msg = msg & ",1,'" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "')"
                    Dim cond As String = " num_venta=" & num_venta & " and tipo=" & IIf(EsTicket, 2, 1)
                    Dim i As Integer = Principal.bd.Update_BD_Local("trans_facturas_electronicas", msg, "", False, cond)
            End Select
        End If


        ' Sends the signed XML text through ComunicacionPV. The servidorPruebas flag is read from
        ' the database in the constructor.
        If firmadoCorrecto Then
            Dim ws_comprobante As New RecepcionPV
            ws_comprobante.comprobanteXml = xmlfirmado.OuterXml
            xmlfirmado = Nothing

            Dim ticket As String = ""

            'Envio de archivos
            Dim comunicacionSunat As New ComunicacionPV
            comunicacionSunat.AnulacionDatosWR(archCertificado, passUsuarioSol, ws_comprobante, servidorPruebas, firmaDigesto)
            Dim jsonEnvio As String = ""
            jsonEnvio = comunicacionSunat.jsonEnvio
            Dim jsonRespuesta As String = ""
            jsonRespuesta = comunicacionSunat.jsonRespuesta

            ' When a response XML arrives, it is saved next to the other files with a "-CDR.xml"
            ' suffix. The code takes the first cbc:ResponseCode and the first cbc:Description
            ' elements, so a response missing either one throws here.
            If IsNothing(comunicacionSunat.xmlRespuesta) = False Then
                comunicacionSunat.xmlRespuesta.Save(dirComp & archivo & "-CDR.xml")
                Dim respuesta_cod As String = comunicacionSunat.xmlRespuesta.GetElementsByTagName("cbc:ResponseCode")(0).InnerText
                Dim respuesta_mensageError As String = comunicacionSunat.xmlRespuesta.GetElementsByTagName("cbc:Description")(0).InnerText
                ' Doubles single quotes so the text fits inside a SQL string literal, e.g. "it's"
                ' becomes "it''s".
                Dim mensaje As String = respuesta_mensageError.Replace("'", "''")
                Dim msg As String = ""
                msg = "create table if not exists trans_facturas_electronicas(num_venta integer);"
                msg &= "insert into trans_facturas_electronicas(num_venta,tipo,estado,fecha) values("
                msg = msg & num_venta & "," & IIf(EsTicket, 2, 1)
                msg = msg & ",1,'" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "');"
                msg = msg & "UPDATE respuestaSunat_pv SET mensaje='" & mensaje & "'"
                Dim cond As String = " num_venta=" & num_venta & " and tipo=" & IIf(EsTicket, 2, 1)
                Dim i As Integer = Principal.bd.Update_BD_Local("trans_facturas_electronicas", msg, "", False, cond)
                Dim i2 As Integer = Principal.bd.GrabacionBD("ArchivoRespuestaNoRecibido")

                ' If the description contains "local", the CDR copy and the signature update are
                ' skipped, and only the earlier record stays.
                If respuesta_mensageError.Contains("local") = False Then
                    ' Takes the text of the first ds:Signature element and escapes its quotes the
                    ' same way as the message.
                    Dim comprobante_sunat As String = comunicacionSunat.xmlRespuesta.GetElementsByTagName("ds:Signature")(0).InnerText.Replace("'", "''")

                    If IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\BaseRespuesta") = False Then
                        My.Computer.FileSystem.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\BaseRespuesta")
                    End If
                    ' CopyFile overwrites an existing CDR with the same name in BaseRespuesta.
                    My.Computer.FileSystem.CopyFile(dirComp & archivo & "-CDR.xml", System.Windows.Forms.Application.StartupPath & "\BaseRespuesta\" & archivo & "-CDR.xml", True)
                    msg = "UPDATE respuestaSunat_pv SET mensaje='" & mensaje & "',r_firmacomprobante='" & comprobante_sunat & "'"
                    Principal.bd.Update_BD_Local("trans_facturas_electronicas", msg, "", False, cond)
                End If

            Else
                ' When no response XML exists, a 'no enviada' row is added to tmp_respuestasunat
                ' instead.
                Principal.bd.GrabacionBD("ArchivoRespuestaNoRecibido")
                Dim i3 As Integer = Principal.bd.GrabacionBD("insert into tmp_respuestasunat values(0,'no enviada',0,'',now())")
            End If


        End If

    End Sub

    ''' <summary>
    ''' Uses the client id and key that ObtenerDatosEmisor loads from apisunat_idcliente and
    ''' apisunat_cliclave. Before that method runs, both are empty strings. Errors are shown in a
    ''' message box and then rethrown.
    ''' </summary>
    Public Function getToken() As String
        Try
            Dim tokenHacienda As New TokenHaciendaPV

            tokenHacienda.GetTokenHacienda(user_name_user_sol_sf, passw_user_sol_sf)
            Return tokenHacienda.accessToken
        Catch ex As Exception
            Dim rpta = MsgBox(ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Reads the first empresa row and returns Nothing when the table is empty. It also stores
    ''' credentials, the series and firmaDigesto in fields that CrearFactura, CrearTicket, Procesa
    ''' and getToken rely on. Every null column becomes "".
    ''' </summary>
    Private Function ObtenerDatosEmisor() As EmisorPV
        Dim emisor As EmisorPV = Nothing
        Dim cad As String = "select nombre_comercial, ruc_tributario, direccion, moneda, porc_iva, razon_social,  cod_ubigeo, cod_urbanizacion,user_name_user_sol_sf, password_user_sol_sf,user_secundario, password_secundario, resolucion_cdr, cod_area, serie_estacion, telefono, email, entidadOperadora, user_name_completo, certificado_nombre,passwCertificado,apisunat_idcliente,apisunat_cliclave,cod_usuario_sol,pass_usuario_sol from empresa "
        Dim rs As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(cad)
        If rs.Read Then
            emisor = New EmisorPV(IIf(IsDBNull(rs.Item("ruc_tributario")), "", rs.Item("ruc_tributario")), IIf(IsDBNull(rs.Item("razon_social")), "", rs.Item("razon_social")), IIf(IsDBNull(rs.Item("nombre_comercial")), "", rs.Item("nombre_comercial")), IIf(IsDBNull(rs.Item("direccion")), "", rs.Item("direccion")), IIf(IsDBNull(rs.Item("cod_ubigeo")), "", rs.Item("cod_ubigeo")), IIf(IsDBNull(rs.Item("cod_urbanizacion")), "", rs.Item("cod_urbanizacion")), IIf(IsDBNull(rs.Item("serie_estacion")), "", rs.Item("serie_estacion")), IIf(IsDBNull(rs.Item("telefono")), "", rs.Item("telefono")), IIf(IsDBNull(rs.Item("email")), "", rs.Item("email")), IIf(IsDBNull(rs.Item("cod_area")), "", rs.Item("cod_area")))
            direccion = IIf(IsDBNull(rs.Item("direccion")), "", rs.Item("direccion"))
            nombreComercial = IIf(IsDBNull(rs.Item("nombre_comercial")), "", rs.Item("nombre_comercial"))
            rsocial_proveedor = IIf(IsDBNull(rs.Item("razon_social")), "", rs.Item("razon_social"))
            user_name_user_sol_sf = IIf(IsDBNull(rs.Item("apisunat_idcliente")), "", rs.Item("apisunat_idcliente"))
            passw_user_sol_sf = IIf(IsDBNull(rs.Item("apisunat_cliclave")), "", rs.Item("apisunat_cliclave"))
            codUsuarioSol = IIf(IsDBNull(rs.Item("cod_usuario_sol")), "", rs.Item("cod_usuario_sol"))
            passUsuarioSol = IIf(IsDBNull(rs.Item("pass_usuario_sol")), "", rs.Item("pass_usuario_sol"))
            serieFactura = IIf(IsDBNull(rs.Item("serie_estacion")), "", rs.Item("serie_estacion"))
            firmaDigesto = IIf(IsDBNull(rs.Item("cod_urbanizacion")), "", rs.Item("cod_urbanizacion"))

        End If

        rs.Close()
        Return emisor
    End Function

    ''' <summary>
    ''' Looks up the customer by idDatosCliente. When a row exists, tipo_doc_cliente is always "6",
    ''' and isFacturaRUC is True only if ruc_dni is non-empty.
    ''' </summary>
    Private Function ObtenerDatosReceptor() As ReceptorPV
        Dim receptor As ReceptorPV = Nothing
        Dim cad As String = "select cliente.ruc_dni, cliente.nom_cliente, cliente.direccion, clientes_credito.direccion as direccion2 from datos_facturacion as cliente left join (select id_cliente,direccion from clientes_credito) as clientes_credito on cliente.id_datos=clientes_credito.id_cliente where cliente.id_datos=" & idDatosCliente

        Dim rs As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(cad)
        If rs.Read Then
            num_doc_cliente = IIf(IsDBNull(rs.Item("ruc_dni")), "", rs.Item("ruc_dni"))
            tipo_doc_cliente = "6"
            isFacturaRUC = True
            If num_doc_cliente.Length < 1 Then
                num_doc_cliente = ""
                isFacturaRUC = False
            End If
            ' Joins the credit-customer address and the billing address with a space, then trims
            ' the result. An empty first part with "Av X" gives " Av X", which trims to "Av X".
            Dim dir As String = IIf(IsDBNull(rs.Item("direccion2")), "", rs.Item("direccion2")) & " " & IIf(IsDBNull(rs.Item("direccion")), "", rs.Item("direccion"))
            receptor = New ReceptorPV(dir.Trim(), tipo_doc_cliente, num_doc_cliente, "PE", IIf(IsDBNull(rs.Item("nom_cliente")), "-", rs.Item("nom_cliente")), IIf(IsDBNull(rs.Item("codigo_ubigeo")), "000000", rs.Item("codigo_ubigeo")), IIf(IsDBNull(rs.Item("departamento")), "", rs.Item("departamento")), IIf(IsDBNull(rs.Item("provincia")), "", rs.Item("provincia")))
        Else
            isFacturaRUC = False
            ' When no customer is found, the receptor is built from "-" and "000000" placeholders
            ' and isFacturaRUC is False.
            receptor = New ReceptorPV("-", "-", "", "PE", "-", "000000", "", "")
        End If

        Return receptor
    End Function

    ''' <summary>
    ''' Builds one DataRow per detail line, numbered from 1, and adds to the class totals as it
    ''' goes. Importe is price times quantity. ValorVenta also subtracts descuento_linea. For price
    ''' 10, quantity 3 and iva 3.6, Total is 30 when tax is included and 33.6 otherwise.
    ''' </summary>
    Private Function ObtenerDetalleProductos() As DataSet
        Dim tabla As String = "trans_factura_detalle"
        If EsTicket Then
            tabla = "trans_ventapos_detalle"
        End If
        Dim ds As New DataSet
        Dim dt As DataTable = ds.Tables.Add("Productos")
        dt.Columns.Add("Item")
        Dim colTipo As DataColumn = dt.Columns.Add("TipoProducto")
        Dim colCodigo As DataColumn = dt.Columns.Add("Codigo")
        Dim colCantidad As DataColumn = dt.Columns.Add("Cantidad")
        Dim colUnidad As DataColumn = dt.Columns.Add("Unidad")
        Dim colDescripcion As DataColumn = dt.Columns.Add("Descripcion")
        Dim colPrecio As DataColumn = dt.Columns.Add("PrecioUnitario")
        Dim colImporte As DataColumn = dt.Columns.Add("Importe")
        Dim colDescuento As DataColumn = dt.Columns.Add("Descuento")
        Dim colTipoPrecio As DataColumn = dt.Columns.Add("TipoPrecio")
        Dim colValorVenta As DataColumn = dt.Columns.Add("ValorVenta")
        dt.Columns.Add("Decimales")
        Dim colPorcentaje As DataColumn = dt.Columns.Add("PorcentajeImpuesto")
        Dim colImpuesto As DataColumn = dt.Columns.Add("Impuesto")
        Dim colTotal As DataColumn = dt.Columns.Add("Total")
        dt.Columns.Add("CodigoImpuesto")
        Dim item As Integer = 1
        Dim cad As String = "select * from " & tabla & " where id_factura=" & num_venta
        Dim rs As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(cad)
        While rs.Read
            Dim fila As DataRow = dt.NewRow
            fila("Item") = item
            ' A separate products query runs for each line while this reader is still open.
            fila("TipoProducto") = ObtenerTipoProducto(CLng(rs("cod_producto")))
            fila("Codigo") = rs("cod_producto")
            fila("Cantidad") = rs("cantidad")
            fila("Unidad") = "NIU"
            fila("Descripcion") = rs("nom_producto")
            fila("PrecioUnitario") = rs("precio_pv")
            fila("Importe") = rs("precio_pv") * rs("cantidad")
            fila("Descuento") = rs("descuento")
            fila("TipoPrecio") = "01"
            fila("ValorVenta") = rs("precio_pv") * rs("cantidad") - rs("descuento_linea")
            fila("Decimales") = 2
            fila("PorcentajeImpuesto") = rs("porc_iva")
            fila("Impuesto") = FormatNumber(rs("iva"), 2)
            fila("Total") = IIf(ImpuestoIncluido, rs("precio_pv") * rs("cantidad"), rs("precio_pv") * rs("cantidad") + rs("iva"))
            ' Lines are split by tax type (IVA or not) and by whether renta is positive, and each
            ' line's subtotal goes into one of the four accumulators.
            If rs("tipo_impuesto") = "IVA" Then
                If rs("renta") > 0 Then
                    c_grabadas_imp += rs("subtotal")
                Else
                    c_exentas_imp += rs("subtotal")
                End If
            Else
                If rs("renta") > 0 Then
                    c_grabadas += rs("subtotal")
                Else
                    c_exentas += rs("subtotal")
                End If
            End If
            ' A 12 percent rate maps to code 2 and 14 percent to code 3. Every other rate gets 0.
            Select Case CDbl(rs("porc_iva"))
                Case 12
                    fila("CodigoImpuesto") = 2
                Case 14
                    fila("CodigoImpuesto") = 3
                Case Else
                    fila("CodigoImpuesto") = 0
            End Select
            c_descuento += rs("descuento")
            c_iva += rs("iva")
            dt.Rows.Add(fila)
            item += 1
        End While
        rs.Close()
        ' Subtotal adds taxed and exempt amounts. Net subtracts the summed discounts, and the
        ' total adds the tax back. For example, 100 - 5 + 11.4 = 106.4.
        c_total_grabadas = c_grabadas_imp + c_grabadas
        c_total_exentas = c_exentas + c_exentas_imp
        c_subtotal = c_total_grabadas + c_total_exentas
        c_neto = c_subtotal - c_descuento
        c_total = c_neto + c_iva
        Return ds
    End Function

    ''' <summary>
    ''' Groups the sale's detail lines by rate and by the header's impuesto_incluido flag, joining
    ''' detail id_factura to header id_venta. This produces one base and tax row per group, with
    ''' both values formatted to two decimals.
    ''' </summary>
    Private Function ObtenerResumenImpuestos() As DataSet
        Dim tabla As String = "trans_factura_detalle"
        Dim cabecera As String = "trans_factura"
        Dim campo As String = "id_factura"
        If EsTicket Then
            tabla = "trans_ventapos_detalle"
            cabecera = "trans_ventapos"
        End If
        Dim ds As New DataSet
        Dim dt As DataTable = ds.Tables.Add("Impuestos")
        Dim colPorcentaje As DataColumn = dt.Columns.Add("Porcentaje")
        Dim colBase As DataColumn = dt.Columns.Add("Base")
        dt.Columns.Add("Impuesto")
        Dim item As Integer = 1
        Dim cad As String = "select * from " & tabla & " where id_factura=" & num_venta
        cad = "select porc_iva, impuesto_incluido, sum(" & tabla & ".subtotal) as base, sum(" & tabla & ".iva) as impuesto from " & tabla & " inner join " & cabecera & " on " & tabla & "." & campo & "=" & cabecera & ".id_venta where " & tabla & "." & campo & "=" & num_venta & " group by porc_iva, impuesto_incluido"
        Dim rs As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(cad)
        While rs.Read
            Dim fila As DataRow = dt.NewRow
            Dim impuesto As Double = CDbl(rs("impuesto"))
            Dim baseImponible As Double
            ' When tax is included, the base is the summed subtotal minus the summed tax. For
            ' example, 112 and 12 give a base of 100.
            If rs("impuesto_incluido") = 0 Then
                baseImponible = CDbl(rs("base"))
            Else
                baseImponible = CDbl(rs("base") - impuesto)
            End If
            fila("Porcentaje") = rs("porc_iva")
            fila("Base") = FormatNumber(baseImponible, 2)
            fila("Impuesto") = FormatNumber(impuesto, 2)
            dt.Rows.Add(fila)
            item += 1
        End While
        rs.Close()
        Return ds
    End Function

    ''' <summary>
    ''' Returns "00" when the product is missing or its type is null. Longer values are cut to two
    ''' characters, e.g. "ABC" becomes "AB".
    ''' </summary>
    Public Function ObtenerTipoProducto(ByVal cod As Long) As String
        Dim tipo As String = "00"
        Dim cad As String = "select tipo_producto, cod_impuesto from productos where cod_producto=" & cod
        Dim rs As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(cad)
        If rs.Read Then
            tipo = IIf(IsDBNull(rs("tipo_producto")), "00", rs("tipo_producto"))
        End If
        rs.Close()
        If tipo.Length > 2 Then
            tipo = tipo.Substring(0, 2)
        End If
        Return tipo
    End Function

    ''' <summary>
    ''' Returns "1" when the product is missing or cod_impuesto is null. Otherwise the value is
    ''' truncated to its first two characters.
    ''' </summary>
    Public Function ObtenerCodigoImpuesto(ByVal cod As Long) As String
        Dim codigo As String = "1"
        Dim cad As String = "select tipo_producto, cod_impuesto from productos where cod_producto=" & cod
        Dim rs As OleDb.OleDbDataReader = Principal.bd.ConsultaBD(cad)
        If rs.Read Then
            codigo = IIf(IsDBNull(rs("cod_impuesto")), "1", rs("cod_impuesto"))
        End If
        rs.Close()
        If codigo.Length > 2 Then
            codigo = codigo.Substring(0, 2)
        End If
        Return codigo
    End Function

End Class

''' <summary>
''' Builds an electronic note for a sale and its abono record, then signs, registers and optionally
''' submits it. Either constructor points the shared Principal.bd and Principal.con at the given
''' connection, creates the working folders and runs DatosFactura, which loads the sale header, the
''' abono header, the linked invoice and the sale's series and number into fields. Enviar then runs
''' CrearFactura or CrearTicket, depending on es_boleta, followed by GuardarRegistro. CrearFactura
''' and CrearTicket call ObtenerEmisor first, because it fills serie_emisor, the certificate
''' settings and ruc_emisor, which the later steps read. ObtenerLineas accumulates the sale totals
''' into fields that are passed to NotaElectronicaPeru. Procesa takes a finished XML document, saves
''' and signs it, builds a QR code, records everything against num_abono, and, depending on
''' ambiente, sends the document through ComunicacionPV and stores the response.
''' </summary>
Public Class ModificacionFacturaPV_R

    ''' <summary>
    ''' Abono identifier, concatenated directly into the SQL of DatosFactura, obtenerUltimaFactura,
    ''' ObtenerLineasAbono and ObtenerImpuestosAbono, and used in every update condition. It also
    ''' becomes nombreDocumento, so the temporary XML files are named after it.
    ''' </summary>
    Dim num_abono As String
    ''' <summary>
    ''' Sale number, concatenated into the queries that read the sale header, its lines and its
    ''' taxes. The second constructor receives it as a Long, and assignment converts it to its
    ''' decimal text.
    ''' </summary>
    Dim num_venta As String
    ''' <summary>
    ''' Replaced with num_abono in CrearFactura and CrearTicket before the note is built. Procesa
    ''' uses it as the stem of every file it writes, so Procesa gets abono-based names only after
    ''' one of those methods has run.
    ''' </summary>
    Dim nombreDocumento As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12917)
    Dim token As String
    Dim url_envio As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12958)
    ''' <summary>
    ''' Overwritten by ObtenerEmisor from the emitter row, or with an empty string when that column
    ''' is null. getToken passes it with the secret below to TokenHaciendaPV.
    ''' </summary>
    Dim client_id_hacienda As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13059)
    Dim client_secret_hacienda As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13164)
    ''' <summary>
    ''' Set by ObtenerEmisor. It is passed to NotaElectronicaPeru, and Procesa appends it to a
    ''' folder under the startup path to get the certificate file it uses for signing and sending.
    ''' </summary>
    Dim path_certificado As String
    ''' <summary>
    ''' Set by ObtenerEmisor and used together with path_certificado in both FirmaXML_Xades and
    ''' EnvioDatosWR.
    ''' </summary>
    Dim password_certificado As String

    'Totales de la venta
    Dim baseGravada As Decimal
    ''' <summary>
    ''' Never assigned in this class, so it stays zero and the subtotals computed at the end of
    ''' ObtenerLineas equal the accumulated totals.
    ''' </summary>
    Dim baseExonerada As Decimal
    ''' <summary>
    ''' Sum of the per-line amount for sale lines whose classifying column is above zero. The sum is
    ''' added with += and never reset, so ObtenerLineas must run once per instance or the totals
    ''' double.
    ''' </summary>
    Dim totalGravado As Decimal
    ''' <summary>
    ''' Same per-line amount as totalGravado, summed for the lines whose classifying column is zero
    ''' or negative.
    ''' </summary>
    Dim totalExonerado As Decimal
    Dim subtotalGravado As Decimal
    Dim subtotalExonerado As Decimal
    ''' <summary>
    ''' Derived only at the end of ObtenerLineas as subtotalGravado plus subtotalExonerado. Procesa
    ''' also passes it to ObtenerWebQr.
    ''' </summary>
    Dim totalVenta As Decimal
    ''' <summary>
    ''' Running sum of the sale lines' discount-like column, subtracted from totalVenta to give
    ''' valorVenta.
    ''' </summary>
    Dim totalDescuento As Decimal
    Dim valorVenta As Decimal
    Dim totalIgv As Decimal
    ''' <summary>
    ''' valorVenta plus totalIgv, passed to NotaElectronicaPeru as the note's final total.
    ''' </summary>
    Dim importeTotal As Decimal

    'Totales del abono
    Dim baseGravadaAbono As Decimal
    ''' <summary>
    ''' Abono counterpart of baseExonerada. Like the sale bases, it is never assigned here and
    ''' contributes zero.
    ''' </summary>
    Dim baseExoneradaAbono As Decimal
    ''' <summary>
    ''' Filled by ObtenerLineasAbono with the same split and += accumulation as the sale totals, so
    ''' that method must also run once per instance.
    ''' </summary>
    Dim totalGravadoAbono As Decimal
    Dim totalExoneradoAbono As Decimal
    Dim subtotalGravadoAbono As Decimal
    Dim subtotalExoneradoAbono As Decimal
    Dim totalVentaAbono As Decimal
    Dim totalDescuentoAbono As Decimal
    Dim valorVentaAbono As Decimal
    Dim totalIgvAbono As Decimal
    ''' <summary>
    ''' Derived at the end of ObtenerLineasAbono as valorVentaAbono plus totalIgvAbono, mirroring
    ''' importeTotal.
    ''' </summary>
    Dim importeTotalAbono As Decimal

    Dim Cargos_Total As Decimal
    Dim Cargos_Cargos As Decimal
    Dim Cargos_ComProv As Decimal
    Dim Cargos_Total1 As Decimal
    Dim Cargos_IgvGrat As Decimal
    Dim Cargos_Total2 As Decimal
    Dim Cargos_TotalCargos As Decimal
    Dim Cargos_TipoCambio As Decimal
    Dim Retenciones_Base As Decimal
    Dim Retenciones_Retencion As Decimal
    Dim Retenciones_TotalRetenido As Decimal

    ''' <summary>
    ''' True when the sale header's flag is nonzero. It selects whether a line total already
    ''' contains the tax, and which formula ObtenerDiferenciaImpuestos uses to extract tax. It
    ''' defaults to False if the sale header row is missing.
    ''' </summary>
    Public ImpuestoIncluido As Boolean
    ''' <summary>
    ''' Sale date from the header, or the current time when the column is null. If the header row is
    ''' missing, it keeps DateTime's default value and that value is formatted into the note.
    ''' </summary>
    Dim fechaFac As DateTime
    ''' <summary>
    ''' Rebuilt in CrearFactura or CrearTicket as a fixed prefix plus serie_emisor. GuardarRegistro
    ''' and Procesa write it to the database, so they must run after one of those methods.
    ''' </summary>
    Dim serieNota As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13205)
    ''' <summary>
    ''' Chosen in DatosFactura from the sale's numeric currency column: 1, 2 and any other value
    ''' each map to a fixed code. A null column leaves this initial value.
    ''' </summary>
    Dim cod_moneda As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9669)
    Dim cod_operacion As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9669)
    Dim observaciones As String = ""
    Dim telefono As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1531)
    Dim nombre_comercial As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1531)
    ''' <summary>
    ''' Replaced by ObtenerEmisor and embedded in the QR text that Procesa builds, right after its
    ''' prefix.
    ''' </summary>
    Dim ruc_emisor As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13210)
    Dim razon_emisor As String
    ''' <summary>
    ''' Customer on the sale header. It stays 0 when the column is null or no header row exists, and
    ''' ObtenerReceptor looks up the receiver by this number.
    ''' </summary>
    Dim num_cliente As Integer
    ''' <summary>
    ''' Customer on the abono header, compared with num_cliente in DatosFactura to choose
    ''' motivoNota.
    ''' </summary>
    Dim num_cliente_abono As Integer
    ''' <summary>
    ''' Overwritten by ObtenerReceptor with the receiver's email column, or an empty string; an
    ''' empty value also clears existeEmail.
    ''' </summary>
    Dim mail As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13231)
    Dim tipo_doc As String
    ''' <summary>
    ''' Temporary folder under the startup path. Both constructors create it, and Procesa writes the
    ''' unsigned XML, signed XML and response files into it.
    ''' </summary>
    Dim ruta_temporales As String = Application.StartupPath + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13252)
    ''' <summary>
    ''' Switches the header, line and tax tables to their alternative names, selects CrearTicket
    ''' instead of CrearFactura, and makes GuardarRegistro's condition carry 2 instead of 1.
    ''' </summary>
    Dim es_boleta As Boolean = False
    Dim impresora As String
    ''' <summary>
    ''' Printing parameter set only by the second constructor; with the first constructor it stays
    ''' at its default.
    ''' </summary>
    Dim num_caracteres As Integer
    Dim operador As String
    Dim entrega As String
    Dim cambio As String
    Dim puerto As String
    Dim serie_corte As String
    Dim cant_decimales As Integer = 2
    Dim id_terminal As String
    ''' <summary>
    ''' When True, Procesa calls ImprimirTBai after saving the QR data and before any submission.
    ''' Only the second constructor can set it.
    ''' </summary>
    Dim imprimir_docu As Boolean = False
    Dim copiasDocumento As Integer = 1
    Dim existeEmail As Boolean = False
    ''' <summary>
    ''' Linked invoice number. It stays -1 when the abono has none or the column is null, and
    ''' DatosFactura reads the invoice's series, number and date only when it is above zero.
    ''' GuardarRegistro writes it as is, including -1.
    ''' </summary>
    Dim facturaConsecutivo As Long = -1
    ''' <summary>
    ''' Filled from the linked invoice only when facturaConsecutivo is above zero; otherwise this
    ''' and the next two fields stay empty strings.
    ''' </summary>
    Dim numeroReferencia As String = ""
    Dim fechaReferencia As String = ""
    Dim serieReferencia As String = ""
    ''' <summary>
    ''' Abono amount net of tax; DatosFactura subtracts igvAbono from the stored amount.
    ''' </summary>
    Dim totalAbono As Decimal
    Dim igvAbono As Decimal
    ''' <summary>
    ''' Series and number of the sale itself, read in the last step of DatosFactura. They stay
    ''' Nothing if no row matches.
    ''' </summary>
    Dim numeroVenta As String
    Dim serieVenta As String
    ''' <summary>
    ''' Starts as a fixed reason text and is replaced by another fixed text only when the sale and
    ''' abono customers differ and the sale has a customer.
    ''' </summary>
    Dim motivoNota As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13297)
    ''' <summary>
    ''' Series suffix read by ObtenerEmisor. It stays Nothing until that method finds a row, and
    ''' CrearFactura and CrearTicket read its Length, so an emitter row must exist or those calls
    ''' throw NullReferenceException.
    ''' </summary>
    Dim serie_emisor As String
    Dim terminal As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1531)
    Dim mensajeFE As String = ""
    ''' <summary>
    ''' Result of FuncionesComunes.ServidorPruebas for the current connection, forwarded to
    ''' ObtenerWebQr and EnvioDatosWR.
    ''' </summary>
    Dim demo As Boolean = False
    ''' <summary>
    ''' Environment setting from the emitter row. In Procesa, an empty value or any value except one
    ''' fixed text leaves sending enabled; that one text disables it.
    ''' </summary>
    Dim ambiente As String = ""
    ''' <summary>
    ''' ObtenerEmisor reads this from the same column as client_id_hacienda; only the null fallback
    ''' differs.
    ''' </summary>
    Dim usuario_api As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9669)
    ''' <summary>
    ''' ObtenerEmisor reads this from the same column as client_secret_hacienda and then normalises
    ''' it to one of two fixed values.
    ''' </summary>
    Dim modo_api As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10820)

    ''' <summary>
    ''' Lightweight constructor: takes the sale number as text and leaves all printing settings at
    ''' their defaults. Construction queries the database, so a failed lookup surfaces here.
    ''' </summary>
    Public Sub New(ByVal _bd As ConexionNet, ByVal numero As String,
                   ByVal _numAbono As String, ByVal _esboleta As Boolean)

        ' Principal.bd and Principal.con are shared, so this replaces the connection seen by every
        ' other user of Principal. Principal.con must be set before obtenerNombreBD reads it on
        ' the next lines.
        Principal.bd = _bd
        Principal.con = Principal.bd._conexion

        num_venta = numero

        num_abono = _numAbono

        es_boleta = _esboleta

        ' Uses Principal.con, which is why the shared connection is assigned first.
        Principal.tipo_programa = obtenerNombreBD()

        demo = FuncionesComunes.ServidorPruebas(Principal.bd)

        ' File.Exists reports False for a directory, so CreateDirectory runs each time;
        ' CreateDirectory leaves an existing folder and its contents untouched.
        If Not System.IO.File.Exists(Application.StartupPath + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13302)) Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13302))
        End If

        ' Same pattern for the temporary folder that Procesa writes into; it must exist before any
        ' XML is saved.
        If Not System.IO.File.Exists(ruta_temporales) Then
            My.Computer.FileSystem.CreateDirectory(ruta_temporales)
        End If

        ' Loads all header-level data now, so the object is ready for Enviar as soon as
        ' construction completes.
        DatosFactura()

    End Sub

    ''' <summary>
    ''' Constructor used when the note may be printed. It receives the sale number as a Long, the
    ''' printer and terminal settings, and optional boleta, copy-count and print flags.
    ''' </summary>
    Public Sub New(ByVal _bd As ConexionNet, ByVal _impresora As String, ByVal _numCaracteres As Integer,
                   ByVal numVenta As Long, ByVal _numAbono As String, ByVal _entrega As String,
                   ByVal _cambio As String, ByVal _secuenciaCorte As String, ByVal _puerto As String, ByVal _numDecimales As Integer, ByVal _iderminal As String,
                   Optional ByVal boleta As Boolean = False, Optional ByVal _nroCopias As Integer = 1, Optional ByVal _imprimir As Boolean = False)

        Principal.bd = _bd
        Principal.con = Principal.bd._conexion

        num_abono = _numAbono

        ' Implicit Long-to-String conversion; the text is concatenated into SQL exactly like the
        ' string passed to the first constructor.
        num_venta = numVenta

        es_boleta = boleta

        impresora = _impresora
        num_caracteres = _numCaracteres
        entrega = _entrega
        cambio = _cambio
        serie_corte = _secuenciaCorte
        puerto = _puerto
        cant_decimales = _numDecimales
        id_terminal = _iderminal

        ' Copy count and print flag are the only optional settings that change Procesa's behaviour
        ' or the printing fields.
        copiasDocumento = _nroCopias
        imprimir_docu = _imprimir

        ' Same sequence as the first constructor: program name, test-server flag, folders, then
        ' DatosFactura.
        Principal.tipo_programa = obtenerNombreBD()

        demo = FuncionesComunes.ServidorPruebas(Principal.bd)

        If Not System.IO.File.Exists(Application.StartupPath + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13302)) Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13302))
        End If
        If Not System.IO.File.Exists(ruta_temporales) Then
            My.Computer.FileSystem.CreateDirectory(ruta_temporales)
        End If

        DatosFactura()

    End Sub

    ''' <summary>
    ''' Returns an upper-cased name for the current database. By default it takes the DataSource
    ''' file name and keeps the text before the first occurrence of a fixed separator; Split returns
    ''' the whole name when the separator is absent. If the lower-cased connection string contains
    ''' either of two fixed markers, the connection's Database name is used instead.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim Nombre As String = ""

        Nombre = Split(IO.Path.GetFileName(Principal.con.DataSource), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1412))(0)

        If LCase(Principal.con.ConnectionString).Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(123)) Or LCase(Principal.con.ConnectionString).Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8442)) Then
            Nombre = Principal.con.Database
        End If

        Return UCase(Nombre)

    End Function

    ''' <summary>
    ''' Loads header data in a fixed order of queries: sale header, abono header, linked invoice
    ''' (only if one was found), then the sale's series and number. Each reader is closed before the
    ''' next ConsultaBD call, and any field whose row is missing keeps its prior value.
    ''' </summary>
    Public Sub DatosFactura()

        Dim NombreTabla As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8457)

        ' Boleta sales keep their headers in a different table, so the table name is swapped
        ' before it is concatenated into the query.
        If es_boleta Then
            NombreTabla = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8490)
        End If

        Dim anticipo As Double = 0

        Dim sql As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8521) + NombreTabla + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8550) + num_venta
        Dim reader As System.Data.OleDb.OleDbDataReader
        reader = Principal.bd.ConsultaBD(sql)

        ' Only the first matching row is read; if there is none, the sale fields keep their
        ' initial values.
        If reader.Read Then

            ' IIf evaluates both branches, which is harmless here because reading a null column
            ' returns DBNull rather than throwing.
            fechaFac = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8717))), Date.Now, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8717)))
            num_cliente = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8728))), 0, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8728)))
            ' No DBNull check here: the tax-included flag column is assumed to hold a number, and
            ' any nonzero value means the prices include tax.
            ImpuestoIncluido = IIf(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8743)) = 0, False, True)
            anticipo = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8776))), 0, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8776)))
            terminal = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8804))), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1531),
                           reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8804)))

            ' Maps the numeric currency column. For example, 2 selects the second fixed code and 5
            ' falls to the Case Else code.
            If Not IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(54071))) Then
                Select Case reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(54071))
                    Case 1
                        cod_moneda = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9669)
                    Case 2
                        cod_moneda = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13551)
                    Case Else
                        cod_moneda = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(54080)
                End Select
            End If

        End If

        reader.Close()

        ' Second query: the abono header for num_abono, giving its customer, amount and tax.
        sql = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(44084) + num_abono
        reader = Principal.bd.ConsultaBD(sql)

        If reader.Read Then
            num_cliente_abono = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8728))), 0, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8728)))
            totalAbono = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8776))), 0, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8776)))
            igvAbono = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787))), 0, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787)))
            ' Stores the net amount. For example, a stored amount of 118 with a tax of 18 leaves
            ' totalAbono at 100.
            totalAbono = totalAbono - igvAbono
        End If

        reader.Close()

        ' Changes the reason only when the customers differ and the sale has a real customer. For
        ' example, sale customer 5 with abono customer 0 switches the text, while sale customer 0
        ' with abono customer 7 keeps the default.
        If num_cliente <> num_cliente_abono Then
            If num_cliente > 0 Then
                motivoNota = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(44316)
            End If
        End If

        ' Returns -1 when the abono has no linked invoice, which skips the block below.
        facturaConsecutivo = obtenerUltimaFactura()

        If facturaConsecutivo > 0 Then
            ' Looks up the linked invoice's series, number and date by facturaConsecutivo; null
            ' columns become empty strings.
            sql = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8965) & facturaConsecutivo
            reader = Principal.bd.ConsultaBD(sql)
            If reader.Read Then
                serieReferencia = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8939))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8939)))
                numeroReferencia = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8952))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8952)))
                fechaReferencia = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9044))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9044)))
            End If
            reader.Close()
        End If

        ' Final query: the sale's own series and number.
        sql = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(44321) + num_venta
        reader = Principal.bd.ConsultaBD(sql)

        If reader.Read Then
            serieVenta = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8939))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8939)))
            numeroVenta = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8952))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8952)))
        End If

        reader.Close()

    End Sub

    ''' <summary>
    ''' Reads one value from a fixed table and returns it minus one. For example, a stored 57 gives
    ''' 56; with no row, the starting 1 is decremented to 0.
    ''' </summary>
    Public Function ObtenerNumFacConsecutivo() As Long

        Dim num As Long = 1

        Dim tabla As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9200)

        Dim reader As System.Data.OleDb.OleDbDataReader

        reader = Principal.bd.ConsultaBD(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9253) + tabla + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(333))
        If reader.Read = True Then
            num = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(2292))
        Else

        End If
        reader.Close()

        num -= 1

        Return num

    End Function

    ''' <summary>
    ''' Reads the invoice number linked to num_abono. It returns -1 when there is no row or the
    ''' column is null, so callers test for a value above zero.
    ''' </summary>
    Public Function obtenerUltimaFactura() As Long
        Dim num As Long = -1

        Dim reader As System.Data.OleDb.OleDbDataReader
        reader = Principal.bd.ConsultaBD(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9057) + num_abono)
        If reader.Read = True Then
            num = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9187))), -1, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9187)))
        End If
        reader.Close()
        Return num

    End Function

    ''' <summary>
    ''' Generates the note, then records it. If CrearFactura or CrearTicket throws, GuardarRegistro
    ''' is skipped, so no record is written for a failed generation.
    ''' </summary>
    Public Sub Enviar()

        If es_boleta = False Then
            CrearFactura()
        Else
            CrearTicket()
        End If

        ' Must follow generation because it writes serieNota, which only CrearFactura or
        ' CrearTicket sets.
        GuardarRegistro()

    End Sub

    ''' <summary>
    ''' Writes the linked invoice number, the current date and time in two formats, and serieNota to
    ''' the row selected by num_abono and the document type. Values are concatenated as text, and
    ''' each fragment is closed with the same fixed terminator.
    ''' </summary>
    Sub GuardarRegistro()
        Dim sql As String = ""
        sql = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9348)
        sql = sql + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9367)
        sql = sql & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9392) & facturaConsecutivo & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)
        sql = sql + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9413) + Date.Now.ToString(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6361)) + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)
        sql = sql + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9428) + Date.Now.ToString(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9443)) + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)
        sql = sql + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9476) + serieNota + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)

        ' The condition adds type 1 for an invoice and 2 for a boleta, so the same abono can have
        ' one row per type. Procesa's updates match on num_abono alone.
        Dim condicion As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9491) & num_abono & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8908) &
                                  IIf(es_boleta = False, 1, 2)

        ' The table name, SET fragment and condition go to Update_BD_Local; the remaining
        ' arguments are fixed.
        Principal.bd.Update_BD_Local(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9512), sql, "", False, condicion, False, "", "", "", -1)

    End Sub

    ''' <summary>
    ''' Invoice path. It collects emitter, receiver, line and tax data, then passes the sale totals
    ''' that ObtenerLineas accumulated into fields to NotaElectronicaPeru. ObtenerLineas must run
    ''' before the constructor call because the totals are read from fields, not returned.
    ''' </summary>
    Public Sub CrearFactura()

        'Datos del emisor
        Dim emisor As EmisorPV = ObtenerEmisor()

        ' Depends on num_cliente, which DatosFactura loaded during construction.
        Dim receptor As ReceptorPV = ObtenerReceptor()

        ' Also fills totalGravado, totalExonerado, totalDescuento, totalIgv and the derived totals
        ' passed below.
        Dim linea As DataSet = ObtenerLineas()

        Dim impuestos As DataSet = ObtenerImpuestos()

        ' Holds the abono line table from ObtenerLineasAbono, which also fills the abono total
        ' fields.
        Dim impuestos_cab As DataSet = ObtenerLineasAbono()

        ' Holds the abono tax summary table, which is the second input to the difference below.
        Dim lineas_copia As DataSet = ObtenerImpuestosAbono()

        ' Per tax id, the sale base minus the abono base, with tax extracted from the difference;
        ' sale ids missing from the abono keep their full base.
        Dim lineas_rebajas As DataSet = ObtenerDiferenciaImpuestos(impuestos, lineas_copia)

        ' Invoice series prefix, extended with the emitter's suffix when one is configured.
        serieNota = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9633)

        If serie_emisor.Length > 0 Then
            serieNota = serieNota + serie_emisor
        End If

        ' Names the note after the abono so Procesa's files and database updates line up with
        ' num_abono.
        nombreDocumento = num_abono

        Dim serieDocumento = ""

        Dim numeroDocumento = ""
        Dim claveAcceso = ""

        ' The argument order is fixed by NotaElectronicaPeru. The sale date is formatted with one
        ' pattern and the current time with another, and num_venta is the referenced document. The
        ' final fixed argument differs from CrearTicket.
        Dim factura As NotaElectronicaPeru = New NotaElectronicaPeru(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9636), nombreDocumento, serieNota, emisor, receptor,
                                                                      linea, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9641),
                                                                      baseGravada,
                                                                      baseExonerada,
                                                                      totalGravado,
                                                                      totalExonerado,
                                                                      subtotalGravado,
                                                                      subtotalExonerado,
                                                                      totalVenta,
                                                                      totalDescuento,
                                                                      valorVenta,
                                                                      totalIgv,
                                                                      importeTotal,
                                                                      fechaFac.ToString(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9648)),
                                                                      Date.Now.ToString(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6425)), "", "",
                                                                      num_venta,
                                                                      A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9669), path_certificado)

        ' Generation happens inside NotaElectronicaPeru; nothing else in this method runs
        ' afterwards.
        factura.GenerarDocumento()

    End Sub

    ''' <summary>
    ''' Boleta path. It matches CrearFactura except for the series prefix and the last constructor
    ''' argument. Any exception is shown in a message box and rethrown, so Enviar does not reach
    ''' GuardarRegistro.
    ''' </summary>
    Public Sub CrearTicket()
        Try
            'Datos del emisor
            Dim emisor As EmisorPV = ObtenerEmisor()

            Dim receptor As ReceptorPV = ObtenerReceptor()

            Dim linea As DataSet = ObtenerLineas()

            Dim impuestos As DataSet = ObtenerImpuestos()

            Dim impuestos_cab As DataSet = ObtenerLineasAbono()

            Dim lineas_copia As DataSet = ObtenerImpuestosAbono()

            Dim lineas_rebajas As DataSet = ObtenerDiferenciaImpuestos(impuestos, lineas_copia)

            ' Boleta series prefix; the emitter suffix is appended the same way as for invoices.
            serieNota = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9674)

            If serie_emisor.Length > 0 Then
                serieNota = serieNota + serie_emisor
            End If

            nombreDocumento = num_abono

            ' Same arguments as the invoice path except the last fixed code before
            ' path_certificado.
            Dim factura As NotaElectronicaPeru = New NotaElectronicaPeru(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9636), nombreDocumento,
                                                                          serieNota, emisor, receptor,
                                                                          linea, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9641),
                                                                          baseGravada,
                                                                          baseExonerada,
                                                                          totalGravado,
                                                                          totalExonerado,
                                                                          subtotalGravado,
                                                                          subtotalExonerado,
                                                                          totalVenta,
                                                                          totalDescuento,
                                                                          valorVenta,
                                                                          totalIgv,
                                                                          importeTotal,
                                                                          fechaFac.ToString(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9648)),
                                                                          Date.Now.ToString(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6425)), "", "",
                                                                          num_venta, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9677), path_certificado)

            factura.GenerarDocumento()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Rethrows the original exception after the message so the caller still sees the
            ' failure.
            Throw
        End Try

    End Sub

    Public Sub ImprimirTBai()

    End Sub

    ''' <summary>
    ''' Takes a finished XML note. It saves it without a byte-order mark, signs it with the
    ''' certificate, builds and stores a QR code from the signature digest, then, unless ambiente
    ''' disables sending, submits the signed XML and records the response against num_abono.
    ''' nombreDocumento, path_certificado and serieNota must already be set.
    ''' </summary>
    Public Sub Procesa(xmlFactura As Xml.XmlDocument)

        ' The temporary folder plus a fixed sub-path; every working file shares this prefix and
        ' the stem built next.
        Dim xmlPath As String = ruta_temporales + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3821)
        Dim Path As String = nombreDocumento + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9682)
        Dim xmlDocument As Xml.XmlDocument = xmlFactura
        ' Writes the file once, and the next lines immediately rewrite the same path through an
        ' XmlTextWriter with UTF8Encoding(False), which emits UTF-8 without a byte-order mark.
        xmlDocument.Save(xmlPath + Path + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9696))
        Dim xmlWriter As New System.Xml.XmlTextWriter(xmlPath + Path + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9696), New System.Text.UTF8Encoding(False))
        xmlDocument.WriteTo(xmlWriter)
        xmlWriter.Close()
        xmlDocument = Nothing

        ' The certificate file under the startup path, used both for signing and for the
        ' submission below.
        Dim RutaFactura As String = Application.StartupPath + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3821) + path_certificado

        Dim objFirma As New FirmaPV
        ' Receives the path stem without the extension used when saving; the signed document is
        ' then loaded from the same stem with a different suffix, so that file must exist once
        ' this call returns.
        objFirma.FirmaXML_Xades(xmlPath + Path, RutaFactura, False, password_certificado, ambiente)

        Dim xmlDocument_f As Xml.XmlDocument = New Xml.XmlDocument()

        xmlDocument_f.Load(xmlPath + Path + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9717))

        ' Takes the first element with a fixed tag name; if the signed XML lacks it, indexing
        ' returns Nothing and InnerText throws.
        Dim FirmaDigestValue As String = xmlDocument_f.GetElementsByTagName(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9748))(0).InnerText

        ' QR text is a prefix, the emitter's RUC, the current time in a fixed pattern and the
        ' first 13 characters of the digest, each followed by the same separator. The digest must
        ' have at least 13 characters or Substring throws.
        Dim CodigoQr As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9783) + ruc_emisor + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3809) +
                                 Date.Now.ToString(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9794)) + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3809) +
                                 FirmaDigestValue.Substring(0, 13) + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3809)

        ' Built from the QR text before the checksum is appended, so the web link and the stored
        ' QR text differ by that suffix.
        Dim WebQr As String = FuncionesComunes.ObtenerWebQr(CodigoQr, serieNota, num_venta, totalVenta, ambiente, demo)

        Dim bool_val As Boolean = True

        ' Sending stays enabled for an empty ambiente, for the first listed value and for any
        ' unlisted value; only the second listed value turns it off.
        If ambiente.Length > 0 Then

            Select Case ambiente
                Case A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9807)

                Case A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9818)
                    bool_val = False

            End Select
        End If

        ' Appends a CRC8 of the QR text so the stored code carries its own check value.
        Dim hash As String = ComprobacionQR.CRC8.calculate(CodigoQr)

        CodigoQr = CodigoQr + hash

        ' Stores the web QR link for this abono with a direct statement, separately from the
        ' update below.
        Principal.bd.GrabacionBD(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9899) + WebQr + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(54094) + num_abono)

        ' Assembles the update text: QR code with checksum, serieNota, the current date, the first
        ' 100 characters of the digest and the current time. The digest must hold at least 100
        ' characters or Substring throws.
        Dim sql As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9989) + CodigoQr + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)
        sql = sql + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9476) + serieNota + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)
        sql = sql + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9413) + Date.Now.ToString(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6361)) + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)
        sql = sql + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10004) + FirmaDigestValue.Substring(0, 100) + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)
        sql = sql + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9428) + Date.Now.ToString(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9443)) + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)

        ' Matches on num_abono only, unlike GuardarRegistro, which also checks the document type.
        Dim condicion As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9491) + num_abono

        Principal.bd.Update_BD_Local(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9512), sql, "", False, condicion, False, "", "", "", -1)

        ' Printing happens before submission, so a failed submission does not prevent the
        ' printout.
        If imprimir_docu Then
            ImprimirTBai()
        End If

        If bool_val = True Then

            Dim receptionPV As RecepcionPV = New RecepcionPV()
            ' Submits the signed document's XML text, not the unsigned one saved earlier.
            receptionPV.comprobanteXml = xmlDocument_f.OuterXml
            xmlDocument_f = Nothing

            Dim cresdeci = ""

            Dim WRPV As ComunicacionPV = New ComunicacionPV()
            ' Sends with the same certificate and password used for signing; the response is
            ' exposed on WRPV afterwards.
            WRPV.EnvioDatosWR(RutaFactura, password_certificado, receptionPV, demo, ambiente)

            Dim jsonEnvio = ""
            jsonEnvio = WRPV.jsonEnvio

            Dim jsonRespuesta = ""
            jsonRespuesta = WRPV.jsonRespuesta

            ' With a response, it saves the reply file, stores the reply message and runs a fixed
            ' statement. Without one, only two fixed statements run.
            If IsNothing(WRPV.xmlRespuesta) = False Then

                WRPV.xmlRespuesta.Save(xmlPath + Path + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10019))
                ' Reads the first element of two fixed tags; a reply missing either tag throws at
                ' InnerText.
                Dim estado As String = WRPV.xmlRespuesta.GetElementsByTagName(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10044))(0).InnerText

                Dim mensaje_sunat As String = WRPV.xmlRespuesta.GetElementsByTagName(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10057))(0).InnerText

                Dim mensaje_ = mensaje_sunat

                Dim rest As String = ""

                ' Rebuilds the update from the same two leading fragments GuardarRegistro uses,
                ' then adds the reply message.
                rest = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9348)
                rest = rest + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9367)
                rest = rest + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10080) + mensaje_ + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)

                Dim condicion_resp As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9491) + num_abono

                Principal.bd.Update_BD_Local(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9512), rest, "", False, condicion_resp, False, "", "", "", -1)

                Principal.bd.GrabacionBD(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10097))

                ' When the reply message lacks a fixed marker, the reply file is also copied to a
                ' folder under the startup path, and the stored message is extended with a value
                ' read from the reply.
                If mensaje_sunat.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10222)) = False Then

                    Dim fichero11 As String = WRPV.xmlRespuesta.GetElementsByTagName(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10239))(0).InnerText

                    ' Directory.Exists is used here, so the folder is created only when missing;
                    ' CopyFile then needs it to exist.
                    If System.IO.Directory.Exists(Application.StartupPath + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10252)) = False Then
                        My.Computer.FileSystem.CreateDirectory(Application.StartupPath + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10252))
                    End If
                    ' Copies the saved reply file; CopyFile without an overwrite flag throws if
                    ' the destination file already exists.
                    My.Computer.FileSystem.CopyFile(xmlPath + Path + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10019), Application.StartupPath + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10293) + Path + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10019))

                    ' Starts a fresh fragment without the two leading parts used at the first
                    ' update, joining the message and the extra reply value with a fixed
                    ' separator.
                    rest = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10080) + mensaje_ + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10336) + fichero11 + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1497)

                    Principal.bd.Update_BD_Local(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9512), rest, "", False, condicion_resp, False, "", "", "", -1)

                End If

            Else
                ' No reply document: only the two fixed statements run, and no response text is
                ' stored.
                Principal.bd.GrabacionBD(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10097))
                Principal.bd.GrabacionBD(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10339))

            End If

        End If

    End Sub

    ''' <summary>
    ''' Requests an access token with the client id and secret loaded by ObtenerEmisor. Any failure
    ''' is shown in a message box and rethrown.
    ''' </summary>
    Function getToken() As String
        Try
            Dim tokenHacienda As New TokenHaciendaPV()
            tokenHacienda.GetTokenHacienda(client_id_hacienda, client_secret_hacienda)
            Return tokenHacienda.accessToken
        Catch ex As Exception
            Dim resp_msg1 As MsgBoxResult
            resp_msg1 = MsgBox(ex.Message)
            Throw

        End Try
    End Function

    ''' <summary>
    ''' Reads the first row of a fixed emitter query and builds an EmisorPV from ten columns, with
    ''' nulls turned into empty strings. It also copies several of those columns into fields used
    ''' elsewhere, as a side effect. With no row, it returns Nothing and leaves the fields
    ''' unchanged.
    ''' </summary>
    Private Function ObtenerEmisor() As EmisorPV

        Dim emisorPV As EmisorPV = Nothing

        Dim sql = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10475)

        Dim reader As System.Data.OleDb.OleDbDataReader = Principal.bd.ConsultaBD(sql)
        If reader.Read Then

            emisorPV = New EmisorPV(IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10526))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10526))),
                                    IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10539))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10539))),
                                    IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10552))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10552))),
                                    IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10569))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10569))),
                                    IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10588))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10588))),
                                    IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10613))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10613))),
                                    IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10644))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10644))),
                                    IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10655))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10655))),
                                    IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10670))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10670))),
                                    IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10687))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10687))))

            ' Side effects below feed later steps: ruc_emisor goes into the QR, serie_emisor into
            ' serieNota, the certificate fields into signing, and ambiente into the send decision.
            nombre_comercial = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10569))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10569)))

            ruc_emisor = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10552))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10552)))

            razon_emisor = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10539))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10539)))

            client_id_hacienda = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10698))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10698)))

            client_secret_hacienda = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10729))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10729)))

            path_certificado = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10752))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10752)))

            password_certificado = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10787))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10787)))

            serie_emisor = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10644))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10644)))

            ambiente = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10613))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10613)))

            ' Null falls back to a fixed default rather than an empty string, unlike
            ' client_id_hacienda from the same column.
            usuario_api = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10698))), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9669), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10698)))

            modo_api = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10729))), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10820), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10729)))

            If modo_api = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(483) Then
                modo_api = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6481)
            Else
                modo_api = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8304)
            End If

        End If

        reader.Close()

        Return emisorPV

    End Function

    ''' <summary>
    ''' Looks up the receiver by num_cliente. A found row yields its name, contact and document
    ''' data; no row yields a fixed generic receiver with an empty email. existeEmail is updated in
    ''' both cases.
    ''' </summary>
    Private Function ObtenerReceptor() As ReceptorPV

        Dim receptorPV As ReceptorPV = Nothing

        Dim sql = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10825) & num_cliente
        Dim reader As System.Data.OleDb.OleDbDataReader = Principal.bd.ConsultaBD(sql)

        If reader.Read Then
            mail = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10902))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10902)))

            ' The document-type argument is always this fixed text, whatever the customer row
            ' holds.
            tipo_doc = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1531)

            existeEmail = True

            ' An empty email marks existeEmail False; assigning an empty string again here changes
            ' nothing.
            If mail.Length < 1 Then
                mail = ""
                existeEmail = False
            End If

            ' Joins two name columns with a fixed separator, then trims so a missing part leaves
            ' no stray outer space.
            Dim nombre As String = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10526))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10526))) &
                                   A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10336) &
                                   IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10909))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10909)))

            ' Two columns fall back to fixed defaults when null; the last two fall back to empty
            ' strings.
            receptorPV = New ReceptorPV(nombre.Trim(), tipo_doc, mail, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10928),
                                        IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10935))), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10954), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10935))),
                                        IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10971))), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10982), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10971))),
                                        IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11001))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11001))),
                                        IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11006))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11006))))

        Else

            existeEmail = False

            ' Fixed generic receiver used when num_cliente matches no customer row, including the
            ' 0 left by a missing sale customer.
            receptorPV = New ReceptorPV(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11025),
                A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11058),
                "", A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10928), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10954), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10982),
                "", "")

        End If

        reader.Close()
        Return receptorPV

    End Function

    ''' <summary>
    ''' Builds the sale line table for the note and accumulates the sale totals into fields. Each
    ''' row of the sale's line query becomes one DataRow with a 1-based line number. Columns are
    ''' added without a type, so every value is stored as a String; FormatNumber output follows the
    ''' current regional settings. Accumulation uses += without reset, so the method must run once
    ''' per instance.
    ''' </summary>
    Private Function ObtenerLineas() As DataSet

        Dim esquema_abono As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11061)

        ' Boleta sales read their lines from the alternative table name; the key is always
        ' num_venta.
        If es_boleta Then
            esquema_abono = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11092)
        End If

        Dim ds As DataSet = New DataSet()

        Dim t_linea As DataTable = ds.Tables.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5815))
        Dim id_linea As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11121))
        t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11146))
        Dim codigo As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5857))
        Dim cantidad As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(2691))
        Dim unidad As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5830))
        t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5888))
        t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5921))
        t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6017))
        t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6763))
        Dim cod_tributo As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11173))
        Dim valor_venta As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11214))
        Dim tipo_precio As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11233))
        Dim iva As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5986))
        Dim igv As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5952))
        Dim total_linea As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11264))
        Dim TipoAfectacionIGV As DataColumn = t_linea.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11287))

        Dim linea As Integer = 1

        Dim sql As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8521) & esquema_abono & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9558) & num_venta
        Dim reader As System.Data.OleDb.OleDbDataReader
        reader = Principal.bd.ConsultaBD(sql)

        While reader.Read = True

            ' Tax contained in the unit price, treating the price as tax-inclusive. For example, a
            ' price of 118 at rate 18 gives 118 - 118/1.18 = 18.
            Dim base As Double = ObtenerValorImpuesto(True, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11454)))
            ' Same extraction applied to the column that also feeds totalDescuento, so its net
            ' value can be stored below.
            Dim tipoImpuesto As Double = ObtenerValorImpuesto(True, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11479)), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11454)))

            Dim row As DataRow = t_linea.NewRow()

            ' Sequential line number starting at 1, incremented after each added row.
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11121)) = linea

            ' First two characters of the product's type code, or ObtenerTipoProducto's default
            ' when the product has none.
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11146)) = ObtenerTipoProducto(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13556)))

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5857)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13556))

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(2691)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13569))

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5830)) = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11536)

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5888)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13586))

            'PRECIO UNIDAD SIN IMPUESTOS
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5921)) = FormatNumber(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)) - base, 2)

            ' Price times quantity minus a deducted column, formatted to two decimals. The
            ' unformatted valor_venta below uses the same expression.
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6017)) = FormatNumber(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)) * reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13569)) - reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6744)), 2)

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6763)) = FormatNumber(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11479)) - tipoImpuesto, 2)

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11173)) = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11545)

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11214)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)) * reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13569)) - reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6744))

            ' Price-type code is always 2 for these lines.
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11233)) = 2

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5986)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11454))

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5952)) = FormatNumber(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787)), 2)

            'TOTAL CON IMPUESTOS
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11264)) = IIf(ImpuestoIncluido,
                         reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)) * reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13569)),
                         reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)) * reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13569)) + reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787)))

            ' Routes the line's amount into the taxed or exempt total by whether a classifying
            ' column is above zero; zero or negative counts as exempt.
            If reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11603)) > 0 Then
                totalGravado += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11628))
            Else
                totalExonerado += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11628))
            End If

            ' Maps the tax rate to an affectation code: 12 gives 2, 14 gives 3, and any other
            ' rate, such as 18 or 0, gives 0.
            Select Case CDbl(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11454)))
                Case 12
                    row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11287)) = 2

                Case 14
                    row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11287)) = 3

                Case Else
                    row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11287)) = 0

            End Select

            totalDescuento += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11479))

            totalIgv += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787))

            t_linea.Rows.Add(row)

            linea = linea + 1

        End While

        reader.Close()

        ' Derived totals. For example, taxed 200, exempt 50, discount 10 and tax 36 give subtotals
        ' 200 and 50, totalVenta 250, valorVenta 240 and importeTotal 276, since both bases are
        ' zero.
        subtotalGravado = baseGravada + totalGravado
        subtotalExonerado = totalExonerado + baseExonerada
        totalVenta = subtotalGravado + subtotalExonerado
        valorVenta = totalVenta - totalDescuento
        importeTotal = valorVenta + totalIgv

        Return ds

    End Function

    ''' <summary>
    ''' Builds the sale's tax summary: one row per record returned for num_venta, with an id, a base
    ''' and a tax amount, all stored as formatted strings. Boleta sales switch both the schema text
    ''' and the header table.
    ''' </summary>
    Private Function ObtenerImpuestos() As DataSet

        Dim esquema_ventas As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11061)
        Dim NombreTabla As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8457)
        Dim tabla_impuestos As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11641)

        If es_boleta = True Then
            esquema_ventas = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11092)
            NombreTabla = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8490)
        End If

        Dim ds As DataSet = New DataSet()

        Dim t As DataTable = ds.Tables.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7122))
        Dim id As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245))
        t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187))
        t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7299))

        Dim linea As Integer = 1

        Dim sql As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8521) + esquema_ventas + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9558) + num_venta

        ' Only this query reaches ConsultaBD. It combines the schema, header table and tax table
        ' names with num_venta, all by string concatenation.
        sql = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11664) + esquema_ventas + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11715) + esquema_ventas +
              A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11824) + esquema_ventas + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11935) + NombreTabla +
              A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11960) + esquema_ventas + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1412) + tabla_impuestos +
              A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11969) + NombreTabla + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11972) + esquema_ventas +
              A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1412) + tabla_impuestos + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12001) + num_venta +
              A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12008)
        Dim reader As System.Data.OleDb.OleDbDataReader
        reader = Principal.bd.ConsultaBD(sql)

        While reader.Read = True

            Dim row As DataRow = t.NewRow()

            Dim impuesto As Double = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12236))
            Dim base As Double

            ' When the flag column is 0, the stored amount is already the base; otherwise the tax
            ' is subtracted. For example, amount 118 with tax 18 gives base 118 or 100.
            If reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12261)) = 0 Then
                base = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8776))
            Else
                base = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8776)) - impuesto
            End If

            ' The id written here is later matched against the abono summary and also used as the
            ' tax rate in ObtenerDiferenciaImpuestos, so it must hold a numeric rate.
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12294))
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187)) = FormatNumber(base, 2)
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7299)) = FormatNumber(impuesto, 2)

            t.Rows.Add(row)

            linea = linea + 1

        End While

        reader.Close()

        Return ds
    End Function

    ''' <summary>
    ''' For each sale tax row, emits one row per abono row with the same id, holding the base
    ''' difference split into net base and tax; sale ids with no match keep their full base. Abono
    ''' ids absent from the sale produce nothing, and duplicate abono ids produce duplicate rows.
    ''' </summary>
    Private Function ObtenerDiferenciaImpuestos(impuestos As DataSet, impuestosAbono As DataSet) As DataSet

        Dim ds As DataSet = New DataSet()

        Dim t As DataTable = ds.Tables.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7122))
        Dim id As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245))
        Dim base As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187))
        Dim impuesto As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7299))

        For Each row As DataRow In impuestos.Tables(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7122)).Rows
            Dim encontrado As Boolean = False
            For Each fila As DataRow In impuestosAbono.Tables(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7122)).Rows

                ' Values are compared as stored strings through late binding, so ids must be
                ' formatted identically in both tables.
                If row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245)) = fila(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245)) Then

                    Dim row2 As DataRow = t.NewRow()

                    row2(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245)) = row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245))
                    ' The formatted base strings are converted back to Double here; grouping
                    ' separators are parsed according to the current culture.
                    Dim base4 As Double = row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187)) - fila(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187))

                    ' The id is passed as the tax rate. For example, sale base 100, abono base 40
                    ' and id 18 give a difference of 60: tax-included gives 60 - 60/1.18 = 9.153,
                    ' stored as 9.15 with base 50.85; tax-excluded gives 10.8 and base 49.20.
                    Dim impuesto4 As Double = ObtenerValorImpuesto(ImpuestoIncluido, row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187)) - fila(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187)), row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245)))

                    row2(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7299)) = FormatNumber(impuesto4, 2)
                    row2(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187)) = FormatNumber(base4 - impuesto4, 2)

                    t.Rows.Add(row2)
                    encontrado = True

                End If

            Next fila

            ' Unmatched sale rows keep the whole base, with tax extracted the same way.
            If Not encontrado Then

                Dim row3 As DataRow = t.NewRow()
                row3(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245)) = row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245))

                Dim base3 As Double = row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187))

                Dim impuesto3 As Double = ObtenerValorImpuesto(ImpuestoIncluido, row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187)), row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245)))

                row3(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7299)) = FormatNumber(impuesto3, 2)
                row3(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187)) = FormatNumber(base3 - impuesto3, 2)

                t.Rows.Add(row3)

            End If
        Next row

        Return ds

    End Function

    ''' <summary>
    ''' Returns the tax amount for a base and a percentage rate, rounded to three decimals. With tax
    ''' included, it extracts the contained tax: base 118 at 18 gives 18. Otherwise, it applies the
    ''' rate: base 100 at 18 gives 18. A rate of 0 gives 0 either way.
    ''' </summary>
    Public Function ObtenerValorImpuesto(conImpuestoIncluido As Boolean, base As Double, tipoImpuesto As Double) As Double

        Dim tax As Double = 0

        If conImpuestoIncluido Then
            tax = base - (base / (1 + (tipoImpuesto / 100)))
        Else
            tax = base * (tipoImpuesto / 100)
        End If

        ' Math.Round without a mode rounds midpoints to even; callers format to two decimals
        ' afterwards.
        tax = Math.Round(tax, 3)

        Return tax

    End Function

    ''' <summary>
    ''' Looks up a product by code and returns at most the first two characters of its type column.
    ''' For example, ABCD becomes AB. It returns a fixed default when there is no row or the column
    ''' is null.
    ''' </summary>
    Public Function ObtenerTipoProducto(cod As Long) As String

        Dim codigoProducto As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12319)

        Dim sqlProducto As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12324) & cod
        Dim readerCod As System.Data.OleDb.OleDbDataReader

        readerCod = Principal.bd.ConsultaBD(sqlProducto)
        If readerCod.Read = True Then
            codigoProducto = IIf(IsDBNull(readerCod(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12437))), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12319), readerCod(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12437)))
        End If
        readerCod.Close()

        If codigoProducto.Length > 2 Then
            codigoProducto = codigoProducto.Substring(0, 2)
        End If

        Return codigoProducto

    End Function

    ''' <summary>
    ''' Same product lookup as ObtenerTipoProducto, but reads a different column with its own
    ''' default and applies the same two-character cut.
    ''' </summary>
    Public Function ObtenerCodigoImpuesto(cod As Long) As String

        Dim codigoProducto As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9669)

        Dim sqlProducto As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12324) & cod
        Dim readerCod As System.Data.OleDb.OleDbDataReader

        readerCod = Principal.bd.ConsultaBD(sqlProducto)
        If readerCod.Read = True Then
            codigoProducto = IIf(IsDBNull(readerCod(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8952))), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9669), readerCod(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8952)))
        End If
        readerCod.Close()

        If codigoProducto.Length > 2 Then
            codigoProducto = codigoProducto.Substring(0, 2)
        End If

        Return codigoProducto

    End Function

    ''' <summary>
    ''' Abono counterpart of ObtenerLineas. It reads the abono's lines by num_abono from a single
    ''' table, without the boleta switch, builds the same 16-column string table and accumulates the
    ''' *Abono totals with +=.
    ''' </summary>
    Private Function ObtenerLineasAbono() As DataSet

        Dim esquema_abono_e As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12450)

        Dim ds As DataSet = New DataSet()

        Dim t As DataTable = ds.Tables.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5815))
        Dim id_linea As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11121))
        Dim n_linea As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11146))
        Dim codigo As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5857))
        Dim cantidad As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(2691))
        t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5830))
        Dim concepto As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5888))
        Dim precio_unitario As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5921))
        Dim importe As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6017))
        t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6763))
        Dim cod_tributo As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11173))
        Dim valor_venta As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11214))
        t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11233))
        t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5986))
        t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5952))
        Dim total_linea As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11264))
        t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11287))

        Dim linea As Integer = 1

        Dim sql As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8521) & esquema_abono_e & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12566) & num_abono
        Dim reader As System.Data.OleDb.OleDbDataReader
        reader = Principal.bd.ConsultaBD(sql)

        While reader.Read = True

            ' Same tax extraction as for sale lines: the tax contained in the price at the line's
            ' rate.
            Dim base As Double = ObtenerValorImpuesto(True, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11454)))

            Dim tipoImpuesto As Double = ObtenerValorImpuesto(True, reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11479)), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11454)))

            Dim row As DataRow = t.NewRow()

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11121)) = linea
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11146)) = ObtenerTipoProducto(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13556)))

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5857)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13556))
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(2691)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13569))
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5830)) = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11536)
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5888)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13586))

            'PRECIO UNIDAD SIN IMPUESTOS
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5921)) = FormatNumber(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)) - base, 2)

            ' Here the importe column subtracts the same column that feeds totalDescuentoAbono,
            ' while valor_venta below subtracts the other column, as in ObtenerLineas.
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6017)) = FormatNumber(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)) * reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13569)) - reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11479)), 2)

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6763)) = FormatNumber(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11479)) - tipoImpuesto, 2)

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11173)) = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11545)

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11214)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)) * reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13569)) - reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6744))

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11233)) = 2

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5986)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11454))

            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5952)) = FormatNumber(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787)), 2)

            'TOTAL CON IMPUESTOS
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11264)) = IIf(ImpuestoIncluido,
                         reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)) * reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13569)),
                         reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13603)) * reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13569)) + reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787)))

            ' Same taxed or exempt routing as for sale lines, into the abono totals.
            If reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11603)) > 0 Then
                totalGravadoAbono += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11628))
            Else
                totalExoneradoAbono += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11628))
            End If

            ' Same rate-to-code mapping: 12 gives 2, 14 gives 3, and anything else gives 0.
            Select Case CDbl(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11454)))
                Case 12
                    row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11287)) = 2
                Case 14
                    row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11287)) = 3
                Case Else
                    row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11287)) = 0
            End Select

            totalDescuentoAbono += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11479))

            totalIgvAbono += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787))

            t.Rows.Add(row)

            linea = linea + 1

        End While

        reader.Close()

        ' Same derivation as for the sale, and the abono base fields are also always zero.
        subtotalGravadoAbono = baseGravadaAbono + totalGravadoAbono
        subtotalExoneradoAbono = totalExoneradoAbono + baseExoneradaAbono
        totalVentaAbono = subtotalGravadoAbono + subtotalExoneradoAbono
        valorVentaAbono = totalVentaAbono - totalDescuentoAbono
        importeTotalAbono = valorVentaAbono + totalIgvAbono

        Return ds

    End Function

    ''' <summary>
    ''' Abono tax summary in the same shape as ObtenerImpuestos, keyed by num_abono. The stored
    ''' amount is used as the base without subtracting tax. For example, amount 118 with tax 18
    ''' keeps base 118.00, while the sale side may reduce it to 100 depending on its flag.
    ''' </summary>
    Private Function ObtenerImpuestosAbono() As DataSet

        Dim esquema_abono As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12450)
        Dim NombreTabla As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(44453)
        Dim tabla_impuestos As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12217)

        Dim ds As DataSet = New DataSet()

        Dim t As DataTable = ds.Tables.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7122))
        Dim id As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245))
        Dim base As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187))
        Dim impuesto As DataColumn = t.Columns.Add(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7299))

        Dim linea As Integer = 1

        Dim sql As String = ""
        sql = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11664) + esquema_abono + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11715) + esquema_abono +
              A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11824) + esquema_abono + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11935) + NombreTabla +
              A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11960) + esquema_abono + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1412) + tabla_impuestos +
              A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11969) + NombreTabla + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11972) + esquema_abono +
              A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1412) + tabla_impuestos + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12001) + num_abono +
              A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12008)
        Dim reader As System.Data.OleDb.OleDbDataReader
        reader = Principal.bd.ConsultaBD(sql)

        While reader.Read = True

            Dim row As DataRow = t.NewRow()

            Dim valorImpuesto As Double = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12236))
            Dim valorBase As Double = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8776))

            ' Its id column is matched against the sale summary's id in
            ' ObtenerDiferenciaImpuestos.
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7245)) = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12294))
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7187)) = FormatNumber(valorBase, 2)
            row(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(7299)) = FormatNumber(valorImpuesto, 2)

            t.Rows.Add(row)
            linea = linea + 1

        End While

        reader.Close()

        Return ds

    End Function
End Class

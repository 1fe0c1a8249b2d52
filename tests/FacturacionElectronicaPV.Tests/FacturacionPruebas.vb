' Calls the electronic-invoicing classes directly with one shared emitter and a temporary folder
' per test instance. The tax-file writers produce pipe-separated files named after the emitter's
' tax number, document type, series and number, which the tests read back. Other tests cover the
' LROE XML, a cash machine spoken to over TCP by a local listener, amounts written in words and
' the QR link. Several tests change the thread culture and restore it in Finally, because the
' decimal separator changes what gets written.
Imports System.Xml

''' <summary>
''' Los trabajos de la biblioteca de facturación electrónica (007 y 065) tal como los llaman sus llamadores: ficheros
''' del facturador de SUNAT, baja, LROE de TicketBAI, la máquina de efectivo CashKeeper y el enlace QR de TicketBAI.
''' </summary>
Public Class FacturacionPruebas
    ''' <summary>
    ''' Each test instance gets a unique folder, so the same file names written by different tests
    ''' never collide.
    ''' </summary>
    Private ReadOnly carpeta As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "fe-" & Guid.NewGuid().ToString("N"))).FullName
    ''' <summary>
    ''' The tax number 20123456789 starts every file name the writers produce.
    ''' </summary>
    Private ReadOnly emisor As New EmisorPV("Empresa Demo", "6", "20123456789", "Av. Lima 1", "0000", "LIMA", "F001", "51", "999999999", "demo@empresa.pe")

    ''' <summary>El separador del nombre y la tabla y columnas del detalle son de la tabla oculta de DatosMaestro (""):
    ''' se escribe la cabecera y la factura se detiene al buscar la tabla del detalle.</summary>
    <Fact>
    Public Sub LaFacturaDeSunatEscribeLaCabeceraYSeDetieneEnElDetalleOculto()
        Dim receptor As New ReceptorPV("Cliente", "1", "12345678", "51", "", "", "", "")
        Dim ds As New DataSet
        Dim detalle = ds.Tables.Add("Detalle")
        For Each columna In {"Unidad", "Cantidad", "Codigo", "Descripcion", "Precio", "ImpuestoTotal", "PorcentajeIGV", "Importe"}
            detalle.Columns.Add(columna)
        Next
        detalle.Rows.Add("NIU", "2", "P1", "Tornillo", "50", "18", "18", "100")
        Dim factura As New FacturaElectronicaPeru("01", "1", "F001", emisor, receptor, ds, "PEN", 0, 0, 100, 0, 100, 0, 118, 0, 100, 18, 118, "2026-12-18", "10:00:00", carpeta)
        Assert.Throws(Of NullReferenceException)(Sub() factura.GenerarDocumento())
        ' The name joins tax number, type, series and number without separators: 20123456789 + 01
        ' + F001 + 1 gives 2012345678901F0011.
        Dim nombre = Path.Combine(carpeta, "2012345678901F0011")
        ' Importes como los escribe la cultura española (para la que está hecho el código): 18,00 -> 1800.
        Assert.Equal({"0101|2026-12-18|10:00:00||0000|1|12345678|Cliente|PEN|1800|10000|10000|000|||10000|2.1|2.0|"}, File.ReadAllLines(nombre & ".CAB"))
        Assert.False(File.Exists(nombre & ".DET"))
    End Sub

    <Fact>
    Public Sub LaNotaDeCreditoDeSunatEscribeSusFicheros()
        Dim receptor As New ReceptorPV("Cliente", "1", "12345678", "51", "", "", "", "")
        Dim ds As New DataSet
        Dim lineas = ds.Tables.Add("Table")
        For Each columna In {"TipoUnidadMedida", "Cantidad", "CodigoMercaderia", "Detalle", "PrecioUnitario", "ImpuestoNeto", "MontoTotal", "IVA"}
            lineas.Columns.Add(columna)
        Next
        lineas.Rows.Add("NIU", "1", "P1", "Devolución tornillo", "50", "9", "50", "18")
        Dim nota As New NotaElectronicaPeru("07", "3", "FC01", emisor, receptor, ds, "PEN", 0, 0, 50, 0, 50, 0, 59, 0, 50, 9, 59, "2026-12-18", "10:00:00", "01", "DEVOLUCION", "F001-1", "01", carpeta)
        nota.GenerarDocumento()
        ' Credit notes join the same parts with hyphens: 20123456789-07-FC01-3.
        Dim nombre = Path.Combine(carpeta, "20123456789-07-FC01-3")
        Assert.Contains("F001-1", File.ReadAllText(nombre & ".NOT"))
        Assert.Contains("Devolución tornillo", File.ReadAllText(nombre & ".NTD"))
        Assert.True(File.Exists(nombre & ".TRI"))
        Assert.True(File.Exists(nombre & ".LEY"))
    End Sub

    <Fact>
    Public Sub LaNotaRepetidaEnPeruEscribeUnaVezSusImportesConPunto()
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        ' es-PE uses a period as decimal separator, and the expected amounts carry two decimals,
        ' such as 9.00 and 59.00.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-PE")
        Try
            Dim ds As New DataSet
            ds.Tables.Add("Table")
            Dim nota As New NotaElectronicaPeru("07", "3", "FC01", emisor, New ReceptorPV("Cliente", "1", "12345678", "51", "", "", "", ""), ds, "PEN", 0, 0, 50, 0, 50, 0, 59, 0, 50, 9, 59, "2026-12-18", "10:00:00", "01", "DEVOLUCION", "F001-1", "01", carpeta)
            nota.GenerarDocumento()
            ' Generating twice must leave a single line, so the file is rewritten rather than
            ' appended to.
            nota.GenerarDocumento()
            Dim lineas = File.ReadAllLines(Path.Combine(carpeta, "20123456789-07-FC01-3.NOT"))
            Assert.Single(lineas)
            Assert.Contains("|9.00|59.00|59.00|0.00|", lineas(0))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

    <Fact>
    Public Sub LaBajaDeSunatEscribeUnaLineaPorComprobante()
        Dim baja As New BajaElectronicaPeru("2026-12-17", "2026-12-18", "01", "F001-1", "ERROR EN EL RUC", emisor, carpeta)
        baja.GenerarDocumento()
        ' The file name takes today's date in yyyyMMdd form from Date.Now, not either of the dates
        ' given to the constructor.
        Dim fichero = Path.Combine(carpeta, "20123456789-" & Date.Now.ToString("yyyyMMdd") & "-F001-1.txt")
        ' The fields are joined by pipes, with a trailing pipe after the last one.
        Assert.Equal("2026-12-17|2026-12-18|01|F001-1|ERROR EN EL RUC|", File.ReadAllLines(fichero)(0))
    End Sub

    <Fact>
    Public Sub ElLroeListaLasFacturasConSuEmisor()
        Dim ds As New DataSet
        Dim tabla = ds.Tables.Add("tBaiHeader")
        tabla.Columns.Add("tbh_invoice")
        tabla.Columns.Add("tbh_cpr_company_taxpayer_id")
        tabla.Rows.Add("TB-1", "B12345674")
        Dim xml As XmlDocument = New EsquemaLROE(emisor, ds, "240", "1", "1.1", "A00", "1.0", "2026", False).CreaXMLFacturaElectronica()
        Dim ns As New XmlNamespaceManager(xml.NameTable)
        ' The prefix l is bound to the root element's namespace, so the XPath queries work
        ' whatever that URI is.
        ns.AddNamespace("l", xml.DocumentElement.NamespaceURI)
        Assert.Equal("240", xml.SelectSingleNode("//l:Cabecera/l:ModeloFactura", ns).InnerText)
        Assert.Equal("TB-1", xml.SelectSingleNode("//l:LRFacturasEmitidas/l:IDFactura", ns).InnerText)
        Assert.Equal("B12345674", xml.SelectSingleNode("//l:IDEmisorFactura/l:NIF", ns).InnerXml)
    End Sub

    <Fact>
    Public Sub LaVentaLlegaAlCashKeeperEnCentimos()
        ' Port 0 lets the system choose a free port, which is then read back from LocalEndpoint.
        Dim escucha As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        escucha.Start()
        Dim puerto = CType(escucha.LocalEndpoint, Net.IPEndPoint).Port
        Dim recibido As String = ""
        ' The listener accepts one connection, reads a single buffer of up to 1024 bytes and
        ' answers with an OK reply.
        Dim servidor = Threading.Tasks.Task.Run(
            Sub()
                Using cliente = escucha.AcceptTcpClient()
                    Dim buffer(1023) As Byte
                    Dim n = cliente.GetStream().Read(buffer, 0, buffer.Length)
                    recibido = Text.Encoding.ASCII.GetString(buffer, 0, n)
                    Dim respuesta = Text.Encoding.ASCII.GetBytes("GSV|0|OK")
                    cliente.GetStream().Write(respuesta, 0, respuesta.Length)
                End Using
            End Sub)
        Assert.True(New EnvioCashKeeper().EnviarVenta("A1", 12.5, "127.0.0.1", puerto.ToString))
        ' The 5 second timeout keeps a stuck listener from hanging the test. The received text is
        ' checked only after the wait.
        servidor.Wait(5000)
        escucha.Stop()
        ' 12.5 is sent in cents as 1250, after the fixed fields 104, the sale code, 4 and 3.
        Assert.Equal("GSV|104|A1|4|3|1250", recibido)
    End Sub

    ''' <summary>La máquina cierra la conexión tras cada venta: la siguiente llega igual, en céntimos enteros también con la coma
    ''' decimal de la cultura española (12,3456 -> 1235).</summary>
    <Fact>
    Public Sub TrasCerrarLaMaquinaLaConexionLaSiguienteVentaTambienLlega()
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Dim escucha As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        escucha.Start()
        Dim puerto = CType(escucha.LocalEndpoint, Net.IPEndPoint).Port
        ' A concurrent queue is used because the listener task adds to it from another thread.
        Dim recibidos As New Concurrent.ConcurrentQueue(Of String)
        Dim servidor = Threading.Tasks.Task.Run(
            Sub()
                ' Two connections are accepted in turn, one for each sale, since the machine's
                ' side closes after each one.
                For i = 1 To 2
                    Using cliente = escucha.AcceptTcpClient()
                        Dim buffer(1023) As Byte
                        Dim n = cliente.GetStream().Read(buffer, 0, buffer.Length)
                        recibidos.Enqueue(Text.Encoding.ASCII.GetString(buffer, 0, n))
                        Dim respuesta = Text.Encoding.ASCII.GetBytes("GSV|0|OK")
                        cliente.GetStream().Write(respuesta, 0, respuesta.Length)
                    End Using
                Next
            End Sub)
        Try
            Assert.True(New EnvioCashKeeper().EnviarVenta("A1", 12.3456, "127.0.0.1", puerto.ToString))
            Threading.Thread.Sleep(200)
            Assert.True(New EnvioCashKeeper().EnviarVenta("A2", 12.3456, "127.0.0.1", puerto.ToString))
            servidor.Wait(5000)
        Finally
            escucha.Stop()
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
        ' 12.3456 is 1234.56 cents, which rounds to 1235 for both sales even with the Spanish
        ' comma separator.
        Assert.Equal({"GSV|104|A1|4|3|1235", "GSV|104|A2|4|3|1235"}, recibidos.ToArray())
    End Sub

    <Fact>
    Public Sub LaLeyendaDeLaNotaDaElImporteEnLetras()
        ' Cents are written as two digits over 100: 125.05 gives 05/100, and 2000001 gives 00/100.
        Assert.Equal("CIENTO VEINTICINCO CON 05/100 SOLES", FacturacionElectronicaPeru.Conversion.Enletras(125.05D))
        Assert.Equal("DOS MILLONES UNO CON 00/100 SOLES", FacturacionElectronicaPeru.Conversion.Enletras(2000001D))
    End Sub

    <Fact>
    Public Sub ElEnlaceQrDeTicketBaiDependeDeLaProvinciaYLlevaSuControl()
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            Dim alava = FuncionesComunes.ObtenerWebQr("TBAI-1", "A", "7", 12.5D, "ALAVA", False)
            Assert.StartsWith("https://www.batuz.eus/vealabatuz.aspx?id=TBAI-1", alava)
            ' Even under es-ES the amount in the link uses a period and two decimals: 12.5 becomes
            ' 12.50.
            Assert.Contains("&s=A&nf=7&i=12.50", alava)
            ' The link ends with a percent-encoded cr parameter followed by exactly three digits.
            Assert.Matches("%26cr%3D\d{3}$", alava)
            ' The province alone decides which host the link points to.
            Assert.StartsWith("https://sarrera.gipuzkoa.eus/", FuncionesComunes.ObtenerWebQr("TBAI-1", "A", "7", 12.5D, "GIPUZKOA", False))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub
End Class

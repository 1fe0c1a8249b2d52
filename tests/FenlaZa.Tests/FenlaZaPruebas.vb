''' <summary>
''' 008 sobre el PostgreSQL de esta máquina: cada prueba en una base nueva creada desde db/esquema_postgres.sql, con la
''' conexión de PostgreSQL de 003 que la parte usa (ConexionNet).
''' </summary>
Public Class FenlaZaPruebas
    Implements IDisposable

    ''' <summary>
    ''' Pooling is off, so closing a connection really disconnects; PostgreSQL refuses to drop a
    ''' database that still has sessions, and Dispose depends on that.
    ''' </summary>
    Private Const Servidor As String = "Host=localhost;Port=5432;Username=postgres;Password=postgres;Persist Security Info=true;Pooling=false"
    ''' <summary>
    ''' The "N" format gives 32 hex digits with no dashes, so the name is a plain identifier that is
    ''' unique to each test instance.
    ''' </summary>
    Private ReadOnly nombre As String = "prueba_" & Guid.NewGuid().ToString("N")
    Private ReadOnly pg As NpgsqlConnection

    Public Sub New()
        ' The database is created from the maintenance database "postgres", because the new one
        ' does not exist yet.
        Ejecutar(Servidor & ";Database=postgres", "CREATE DATABASE " & nombre)
        pg = New NpgsqlConnection(Servidor & ";Database=" & nombre)
        pg.Open()
        ' The schema script is read from the test assembly's folder, so it must be copied next to
        ' the built tests.
        Sql(IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(FenlaZaPruebas).Assembly.Location), "esquema_postgres.sql")))
        ' Principal.tam is shared state; the printing tests pass it to ImprimirFactura_VF_T.
        Principal.tam = New CodigoBarras_PG.Redimensionar(pg, "", "")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms opened by the code under test (such as the report window) are disposed here;
        ' ToList takes a snapshot because disposing changes OpenForms while it is walked.
        For Each ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
            ventana.Dispose()
        Next
        ' pg must be closed before the drop, or the database would still be in use.
        pg.Close()
        Ejecutar(Servidor & ";Database=postgres", "DROP DATABASE " & nombre)
    End Sub

    ''' <summary>
    ''' Opens and closes its own connection for each statement, so it can run against the
    ''' maintenance database.
    ''' </summary>
    Private Shared Sub Ejecutar(cadena As String, sql As String)
        Using c As New NpgsqlConnection(cadena)
            c.Open()
            Using orden As New NpgsqlCommand(sql, c)
                orden.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The tests pass several statements separated by semicolons in one text, and Npgsql runs them
    ''' as one batch.
    ''' </summary>
    Private Sub Sql(texto As String)
        Using orden As New NpgsqlCommand(texto, pg)
            orden.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Celdas(rejilla As DataGridView, columna As String) As String()
        ' CStr turns a Nothing cell value into "", which is why cells without a value compare
        ' equal to "".
        Return rejilla.Rows.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells(columna).Value)).ToArray()
    End Function

    <Fact>
    Public Sub ConsultaVeriFactuMuestraFacturasOTicketsDelPeriodoConSuEnvioYTotales()
        ' Invoices 1 and 2 are tipofac 1 of today, 3 is tipofac 2, and 4 is 60 days old; 5 is
        ' cancelled, and only invoice 1 has a sent-document row.
        Sql("INSERT INTO facturas (numero, tipofac, serie, fecha, tipo_factura, nomcliente, impuesto, total, estado_vf, qr_web) VALUES " &
            "(1, 1, 'A', CURRENT_DATE, 'F1', 'Ana', 21, 121, 'correcto', 'TBAI-1-'), (2, 1, 'A', CURRENT_DATE, 'F1', 'Luis', 10, 60, 'incorrecto', '')," &
            "(3, 2, 'T', CURRENT_DATE, 'F2', 'Eva', 2, 12, 'correcto', ''), (4, 1, 'A', CURRENT_DATE - 60, 'F1', 'Pepe', 5, 30, 'correcto', '');" &
            "INSERT INTO facturas_anuladas (numero, tipofac, serie, fecha, tipo_factura, impuesto, total) VALUES (5, 1, 'A', CURRENT_DATE, 'F1', 1, 6);" &
            "INSERT INTO z_factura_emitida_xml VALUES ('1', 'ENV-1', 'FAC-1')")
        Dim consulta As New frmConsultaFacturasVF(New CodigoBarras_PG.ConexionBD(pg))
        Dim rejilla = Control(Of DataGridView)(consulta, "grid_Facturas")

        Pulsar(consulta, "btnFactura_Click")
        ' Invoice 4 falls outside the period, and cancelled invoice 5 is appended: the total is
        ' 121+60+6 = 187 and the taxes are 21+10+1 = 32.
        Assert.Equal({"1", "2", "5"}, Celdas(rejilla, "Numero"))
        Assert.Equal({"ENV-1", "", ""}, Celdas(rejilla, "clave"))
        Assert.Equal({"correcto", "incorrecto", "anulada"}, Celdas(rejilla, "TipoEnvio"))
        ' Row 1 is invoice 2, the 'incorrecto' one.
        Assert.Equal(Color.LightSalmon, rejilla.Rows(1).DefaultCellStyle.BackColor)
        Assert.Equal(Format(187.0, "0.00"), Control(Of Label)(consulta, "lblTotal").Text)
        Assert.Equal(Format(32.0, "0.00"), Control(Of Label)(consulta, "lblTotalImpuestos").Text)

        Pulsar(consulta, "btnTicket_Click")
        ' The ticket button lists only the tipofac 2 row.
        Assert.Equal({"3"}, Celdas(rejilla, "Numero"))

        ' Al pulsar la fila de un código TicketBAI sin su control (acaba en "-"), se le añade el CRC-8 y se muestra.
        Pulsar(consulta, "btnFactura_Click")
        ' Clicks column 0 of row 0, which is invoice 1 with qr_web 'TBAI-1-'.
        Pulsar(consulta, "grid_Facturas_CellClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal(Color.Yellow, Control(Of TextBox)(consulta, "TextBox1").BackColor)
        Assert.Equal("TBAI-1-" & FacturacionElectronicaPeru.ComprobacionQR.CRC8.calculate("TBAI-1-"), Control(Of TextBox)(consulta, "TextBox1").Text)
    End Sub

    <Fact>
    Public Sub AvisoDeLimiteGiraLosColoresDeSusMarcosYSeDetiene()
        Dim aviso = frmAvisoLimite.Instance(pg, "", "", New CodigoBarras_PG.Redimensionar(pg, "", ""), "CASTELLANO")
        Dim marcos = {"frPadre", "frhijo", "frNieto", "frbisnieto"}.Select(Function(n) Control(Of Panel)(aviso, n)).ToArray()
        ' Colours are sampled after one tick; the next tick moves each frame's colour to the
        ' previous frame, and the first frame's colour wraps to the last.
        Pulsar(aviso, "tmrResalto_Tick")
        Dim primera = marcos.Select(Function(m) m.BackColor).ToArray()
        Pulsar(aviso, "tmrResalto_Tick")
        Assert.Equal({primera(1), primera(2), primera(3), primera(0)}, marcos.Select(Function(m) m.BackColor).ToArray())
        ' Fifteen more ticks, seventeen in all; by then the timer has switched itself off.
        For i As Integer = 1 To 15
            Pulsar(aviso, "tmrResalto_Tick")
        Next
        ' A WithEvents field is exposed as a property, so the timer is read with GetProperty
        ' rather than GetField.
        Dim temporizador = CType(aviso.GetType().GetProperty("tmrResalto", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(aviso), Timer)
        Assert.False(temporizador.Enabled)
        ' 16 giros: cuatro vueltas completas, cada marco en su color de partida.
        Assert.Equal({primera(3), primera(0), primera(1), primera(2)}, marcos.Select(Function(m) m.BackColor).ToArray())
    End Sub
    <Fact>
    Public Sub ImprimirFacturaSumaImpuestoPorTipoYMuestraElInformeDeLaFactura()
        ' Per line, net plus VAT gives 121, 60.5 and 11; tax id 1 adds 21+10.5 = 31.5 and tax id 2
        ' gives 1; the backslash-n in the text must come out as a line break.
        Sql("INSERT INTO factura (idfactura, fechafactura, porre, textofactura, tipopago) VALUES (7, CURRENT_DATE, 0, 'Gracias\npor su compra', 0);" &
            "INSERT INTO factura_lin (idfactura, codigomonedafra, baseimponiblelin, porre, poriva, importenetolin, importeivalin, idimpuestolin, numdecimales, codigomoneda) VALUES " &
            "(7, 'EUR', 100, 0, 21, 100, 21, 1, 2, 'EUR'), (7, 'EUR', 50, 0, 21, 50, 10.5, 1, 2, 'EUR'), (7, 'EUR', 10, 0, 10, 10, 1, 2, 2, 'EUR');" &
            "INSERT INTO ordenpagolin VALUES (7, DATE '2027-01-31', 182.5, 0);" &
            "INSERT INTO idiomas VALUES ('Total Factura', 'Total de la factura');" &
            "INSERT INTO copyright (cop_logo) VALUES ('logo.png')")
        ' Los logotipos de la empresa sin logotipo de pie (logo_pie nulo).
        Dim impresion As New ImprimirFactura_VF_T(pg, pg, Point.Empty, New Size(300, 40), New CodigoBarras_PG.Colorear(pg, "", "", "prueba"), Principal.tam, "esp")
        ' Besides filling listaResultado, this opens a frmGrafico form, which Dispose later
        ' closes.
        impresion.CrearFactura(7)

        Dim filas = impresion.listaResultado
        Assert.Equal({121.0, 60.5, 11.0}, filas.Select(Function(f) f.Numerico2).ToArray())
        ' Dots are turned into commas so the check holds whatever decimal separator the culture
        ' uses.
        Assert.Equal("Impuesto 1: 31,5" & vbNewLine & "Impuesto 2: 1" & vbNewLine, filas(0).Memo3.Replace(".", ","))
        Assert.Equal("Gracias" & vbNewLine & "por su compra", filas(2).Texto19)
        Assert.Equal("Total de la factura", filas(0).Texto27)
        ' Only the start is compared, because the 182.5 amount is formatted in the culture.
        Assert.StartsWith("Observaciones: 31/01/2027: 182", filas(1).Memo5)
        Dim informe = Application.OpenForms.OfType(Of frmGrafico).Single()
        Assert.Equal("InformeFactura", Control(Of Microsoft.Reporting.WinForms.ReportViewer)(informe, "ReportViewer1").LocalReport.ReportEmbeddedResource)
    End Sub
    <Fact>
    Public Sub ReenvioDeFacturasLasMarcaAceptadasConSuCsvORechazadasPorSuNif()
        ' Tres simplificadas que la Agencia rechazó: dos ya corregidas (una sin NIF) y una con la letra del NIF mal.
        Sql("INSERT INTO facturas (numero, tipofac, serie, fecha, tipo_factura, nomcliente, cifcliente, baseimpo, impuesto, total, estado_vf) VALUES " &
            "(11, 1, 'A', CURRENT_DATE, 'F2', 'Ana', '12345678Z', 100, 21, 121, 'incorrecto'), (12, 1, 'A', CURRENT_DATE, 'F2', 'Luis', '12345678A', 50, 10.5, 60.5, 'incorrecto')," &
            "(13, 1, 'A', CURRENT_DATE, 'F2', '', NULL, 10, 1, 11, 'incorrecto')")
        ' A message file must exist for each invoice being resent; the Finally block deletes them
        ' even when an assertion fails.
        Dim mensajes = {11, 12, 13}.Select(Function(n) Application.StartupPath & "\Mensaje_Envio_venta_" & n & ".xml").ToArray()
        For Each mensaje In mensajes
            IO.File.WriteAllText(mensaje, "<RegistroAlta/>")
        Next
        Dim consulta As New frmConsultaFacturasVF(New CodigoBarras_PG.ConexionBD(pg))
        Dim rejilla = Control(Of DataGridView)(consulta, "grid_Facturas")
        ' En la ventana de reenvío se pulsa Reenviar una vez (fuera del tic, que sigue cerrando avisos); lo demás se cierra.
        Dim pulsadas As New HashSet(Of Form)
        ' A Windows Forms timer ticks on the UI thread, and the modal loops keep running it while
        ' a dialog is open.
        Dim temporizador As New Timer With {.Interval = 200}
        AddHandler temporizador.Tick,
            Sub()
                For Each ventana In Application.OpenForms.Cast(Of Form).Where(Function(v) v.Modal).ToList()
                    ' HashSet.Add returns False for a window already seen, so each resend window
                    ' gets exactly one click.
                    If TypeOf ventana Is frmReenvioTB AndAlso pulsadas.Add(ventana) Then
                        ' BeginInvoke runs the click after the tick returns, so the tick can go on
                        ' closing notices that the resend shows.
                        ventana.BeginInvoke(New MethodInvoker(AddressOf ventana.Controls.OfType(Of Button).First(Function(b) b.Text = "Reenviar").PerformClick))
                    Else
                        ventana.Close()
                    End If
                Next
            End Sub
        temporizador.Start()
        Try
            Pulsar(consulta, "btnFactura_Click")
            For Each n In {11, 12, 13}
                Dim fila = rejilla.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("Numero").Value) = n)
                ' Clicks the reenvioTB cell of each invoice's row, found by number rather than by
                ' position.
                Pulsar(consulta, "grid_Facturas_CellClick", New DataGridViewCellEventArgs(rejilla.Columns("reenvioTB").Index, fila.Index))
            Next
        Finally
            ' Stopped first, so no late tick closes windows after the test.
            temporizador.Stop()
            For Each mensaje In mensajes
                IO.File.Delete(mensaje)
            Next
        End Try

        ' Rows are keyed by number so the checks do not depend on grid order.
        Dim filas = rejilla.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CInt(r.Cells("Numero").Value))
        Assert.Equal({"correcto", "incorrecto", "correcto"}, {11, 12, 13}.Select(Function(n) CStr(filas(n).Cells("TipoEnvio").Value)))
        ' Invoice 11 (letter Z) and invoice 13 (no NIF) are accepted with distinct 16-digit
        ' uppercase hex keys; invoice 12 keeps an empty key and a message naming the NIF.
        Assert.Matches("^[0-9A-F]{16}$", CStr(filas(11).Cells("clave").Value))
        Assert.NotEqual(filas(11).Cells("clave").Value, filas(13).Cells("clave").Value)
        Assert.Equal("", filas(12).Cells("clave").Value)
        Assert.Contains("NIF", CStr(filas(12).Cells("Mensaje").Value))
    End Sub
    <Fact>
    Public Sub EsAbonoMiraLaFacturaOElTicketDeEseNumeroSegunSeaBoleta()
        ' La factura 8 se rectificó con abono; el ticket 8, no.
        Sql("INSERT INTO facturas (numero, tipofac, rect_tipo) VALUES (8, 1, 'A'), (8, 2, NULL)")
        Dim consulta As New frmConsultaFacturasVF(New CodigoBarras_PG.ConexionBD(pg))
        ' False reads the tipofac 1 row marked 'A'; True reads the tipofac 2 row, whose NULL gives
        ' False.
        Assert.True(consulta.esAbono(8, False))
        Assert.False(consulta.esAbono(8, True))
    End Sub
    <Fact>
    Public Sub PresupuestoDaComoTotalLaBaseImponibleMasSuIva()
        ' These tables are not in the schema script, so the test creates the minimum columns the
        ' quote reads.
        Sql("CREATE TABLE clientes (idcliente integer, comentario text);" &
            "CREATE TABLE facturav_t (numero integer, idcliente integer, fecha date, gastos_transporte numeric, porcentajeproporciondelcliente numeric);" &
            "CREATE TABLE facturasv_t (numero integer, idcliente integer, serie text, unidadesgasto numeric, importeeuros numeric, porcentajeproporciondelcliente numeric, tipooperacion text," &
            " baseimponible21 numeric, fclitem integer, fcldes text, iva_p numeric, iva21_e numeric, recargoequivalencia21_e numeric, permitirimprimirordenajeno boolean);" &
            "CREATE TABLE vehiculos_t (serie text, expediente_numero text, vehiculo_matricula text, vehiculo_modelo text, matricula_aux text, numero integer, acristalamiento numeric, fecha_factura date, fclserie text, fclnum integer);" &
            "INSERT INTO clientes VALUES (1, '');" &
            "INSERT INTO facturav_t VALUES (9, 1, CURRENT_DATE, 0, 0);" &
            "INSERT INTO facturasv_t VALUES (9, 1, 'P', 1, 100, 0, 'Reparación', 100, 1, 'Luna', 21, 21, 0, false);" &
            "INSERT INTO vehiculos_t VALUES ('P', '', '0000AAA', '', '', 3, 40, CURRENT_DATE, 'P', 9)")
        Dim impresion As New ImprimirFactura_VF_T(pg, pg, Point.Empty, New Size(300, 40), New CodigoBarras_PG.Colorear(pg, "", "", "prueba"), Principal.tam, "esp")
        impresion.CrearPresupuesto(9)

        ' Sin los datos del gestor, el total es la base (100) más su IVA (21), no el acristalamiento (40) más el IVA.
        Assert.Equal(121.0, impresion.listaResultado.Single().Numerico2)
    End Sub
    <Fact>
    Public Sub FacturaA5LeeSuCabeceraYDaElTotalEnLetras()
        ' The A5 layout needs extra columns on facturas and tables the schema lacks.
        Sql("ALTER TABLE facturas ADD idcomprobante integer, ADD fechafac date, ADD totalfac numeric, ADD refnumero text, ADD iddelegacion integer, ADD idempresa integer, ADD idcliente integer;" &
            "CREATE TABLE legal (id integer, lefte text); CREATE TABLE clientes (id integer, razonsoc text, cfiscal text, direccion1 text, direccion2 text);" &
            "CREATE TABLE articulos (id integer, codigo text, dirimagen text, idcategoria integer, cuentacontable text);" &
            "CREATE TABLE facturas_lineas (idcomprobante integer, facnlinea integer, facnempresa integer, facncodigo text, facndescweb text, facncant numeric, facnimpunit numeric, facntotalsiniva numeric," &
            " facntotaliva numeric, facntotal numeric, facnporcdes numeric, facntotsindes numeric, compra numeric, facnumprecio numeric, facnprecio2 numeric, facnpvpunitario numeric, facnombre text);" &
            "INSERT INTO clientes (id, razonsoc) VALUES (1, 'Ana'); INSERT INTO articulos (id, codigo) VALUES (1, 'A1');" &
            "INSERT INTO facturas (idcomprobante, fechafac, totalfac, iddelegacion, idempresa, idcliente) VALUES (7, CURRENT_DATE, 121, 0, 1, 1);" &
            "INSERT INTO facturas_lineas (idcomprobante, facnempresa, facncodigo, facntotaliva, facntotal, facnporcdes, facnumprecio) VALUES (7, 1, 'A1', 21, 121, 21, 100)")
        Dim impresion As New ImprimirFactura_VF_T(pg, pg, Point.Empty, New Size(300, 40), New CodigoBarras_PG.Colorear(pg, "", "", "prueba"), Principal.tam, "esp")
        impresion.CrearFacturaA5(7)

        Dim fila = impresion.listaResultado.Single()
        ' Numerico5 takes totalfac 121, and Memo5 spells that same amount in words.
        Assert.Equal(121.0, fila.Numerico5)
        Assert.Equal("Son: ciento veintiuno EUROS", fila.Memo5)
    End Sub
End Class

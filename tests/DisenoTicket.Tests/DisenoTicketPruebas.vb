''' <summary>
''' Los trabajos de 055_DisenoTicket sobre la base de prueba: el diseño del ticket como lo abre el menú de
''' configuración (058) y las ventanas de la venta cerrada, del aviso de impresora y de espera.
''' </summary>
Public Class DisenoTicketPruebas
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own fresh
    ''' database from NuevaBase.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub New()
        ' The base rows are seeded in the constructor, so they are in place before any test builds
        ' a form that reads them.
        Ejecutar(conexion, FilasIniciales())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied to a list first because closing a form removes it from that
        ' collection. The connection the forms were given is closed only after them.
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList() : ventana.Close() : ventana.Dispose() : Next
        conexion.Close()
    End Sub

    <Fact>
    Public Sub ElMenuDeConfiguracionAbreElDisenoYGuardarloGrabaTicketPropinaYQR()
        ' Only this test creates table CP with a ValorLetraCocina row, and it does so before the
        ' configuration menu is built.
        Ejecutar(conexion, "CREATE TABLE CP (IdProyParametros INTEGER PRIMARY KEY, NomParametro TEXT, ValParametro TEXT)")
        Ejecutar(conexion, "INSERT INTO CP (NomParametro, ValParametro) VALUES ('ValorLetraCocina', '95')")
        Dim menu = New Configuracion.frmPrincipal(conexion, "C", "P", "Español")
        menu.Show()
        Control(Of Button)(menu, "btnDisenoTicket").PerformClick()
        ' The menu button is expected to leave exactly one design form open. Single throws if none
        ' or several are open.
        Dim diseno = Application.OpenForms.OfType(Of frmPrincipal).Single()

        Control(Of TextBox)(diseno, "txtNomTicket").Text = "Ticket de prueba"
        Control(Of TextBox)(diseno, "txtConcepto").Text = "Servicio"
        Control(Of TextBox)(diseno, "txtPorcentajeRecargo").Text = "10"
        Control(Of VisorCocina.btnOnOff)(diseno, "BtnOnOffCodQR").Valor = True
        Control(Of Button)(diseno, "cmdGuardarDiseño").PerformClick()

        ' One save writes to four places: the ticket name in TEMAS, the concept in PROPINAS0, an
        ' option '2_42' row in CONFIGURACION, and empresa.forma read back as False.
        Assert.Equal("Ticket de prueba", Valor(conexion, "SELECT NOMTICKET FROM TEMAS"))
        Assert.Equal("Servicio", Valor(conexion, "SELECT CONCEPTO FROM PROPINAS0"))
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM CONFIGURACION WHERE OPCION='2_42'"))
        Assert.False(CBool(Valor(conexion, "SELECT forma FROM empresa")))
    End Sub

    <Fact>
    Public Sub SinConceptoDePropinaAvisaYNoTocaElGuardado()
        Dim diseno = frmPrincipal.Instance(conexion, "C", "P", "Español")
        diseno.Show()
        Ejecutar(conexion, "UPDATE PROPINAS0 SET CONCEPTO='Anterior'")
        ' The Using block keeps the modal closer alive only around the click, so the warning shown
        ' for the empty concept is dismissed and the test goes on.
        Using CerrarModales()
            Control(Of Button)(diseno, "cmdGuardarDiseño").PerformClick()
        End Using
        ' Both checks show nothing was written: the earlier concept survives and no '2_42' row
        ' appears.
        Assert.Equal("Anterior", Valor(conexion, "SELECT CONCEPTO FROM PROPINAS0"))
        Assert.Equal(0L, Valor(conexion, "SELECT COUNT(*) FROM CONFIGURACION WHERE OPCION='2_42'"))
    End Sub

    <Fact>
    Public Sub LaPropinaEnElPreticketApagadaSeGrabaApagada()
        Dim diseno = frmPrincipal.Instance(conexion, "C", "P", "Español")
        diseno.Show()
        ' The concept is filled here so the save is not refused as in the previous test. The
        ' switch off must then be stored as "0".
        Control(Of TextBox)(diseno, "txtConcepto").Text = "Servicio"
        Control(Of VisorCocina.btnOnOff)(diseno, "BtnOnOffPropinaPreticket").Valor = False
        Control(Of Button)(diseno, "cmdGuardarDiseño").PerformClick()
        Assert.Equal("0", Valor(conexion, "SELECT PARAMETROS FROM CONFIGURACION WHERE OPCION='2_43'"))
    End Sub

    <Fact>
    Public Sub ModificarProductosCierraConOKYLoPide()
        Dim tamaño As New UtilidadesNet.RedimensionarNet(conexion, "C", "P")
        Dim ventana As New frmModificar(conexion, "C", "P", tamaño, New Point(0, 0), New Size(548, 224), "V", 7)
        ventana.Show()
        Control(Of Button)(ventana, "cmdProductos").PerformClick()
        ' One click on cmdProductos must both set the flag and close the window with OK.
        Assert.True(ventana.ModificarProducto)
        Assert.Equal(DialogResult.OK, ventana.DialogResult)
    End Sub

    <Fact>
    Public Sub ElAvisoDeImpresoraSeCierraYDejaCrearOtro()
        Dim tamaño As New UtilidadesNet.RedimensionarNet(conexion, "C", "P")
        Dim aviso = frmAvisoImpresora.Instance(conexion, "C", "P", tamaño, "Español")
        aviso.Show()
        Control(Of Button)(aviso, "cmd_Salir").PerformClick()
        Assert.Equal(DialogResult.Cancel, aviso.DialogResult)
        ' After the warning closes, Instance must hand back a new form, not the closed one.
        Assert.NotSame(aviso, frmAvisoImpresora.Instance(conexion, "C", "P", tamaño, "Español"))
    End Sub

    <Fact>
    Public Sub LaEsperaSeCierraSola()
        Dim colores As New UtilidadesNet.ColorearNet(conexion, "C", "P", "DisenoTicket.frmEspera")
        Dim espera As New frmEspera(conexion, New Point(0, 0), New Size(300, 100), colores, New UtilidadesNet.RedimensionarNet(conexion, "C", "P"), "Castellano")
        espera.Show()
        ' DoEvents pumps this thread's messages for up to 10 seconds so the form can close itself.
        ' Without it the loop would spin and the form would never get to run.
        Dim limite = DateTime.Now.AddSeconds(10)
        While Not espera.IsDisposed AndAlso DateTime.Now < limite
            Application.DoEvents()
        End While
        Assert.True(espera.IsDisposed)
    End Sub
    <Fact>
    Public Sub ElEscritorDelTicketMandaLineasYGavetaALaImpresora()
        Dim archivo = IO.Path.GetTempFileName()
        ' ARCHIVO_IMPRESORA sends the printer output to a temporary file. It is cleared in Finally
        ' so later tests do not inherit it.
        Environment.SetEnvironmentVariable("ARCHIVO_IMPRESORA", archivo)
        Try
            Dim ticket As New impresionTicket
            ticket.InicioImpresion("Tickets")
            ticket.AlignCenter()
            ticket.EscribirLinea("Bar Pepe")
            ticket.EscogerDiseno(2)
            ticket.DetalleProductos("2", "Café con leche", "1,20", "2,40")
            ticket.AbrirGaveta()
            ticket.FinImpresion()

            ' Code page 28591 is single-byte, so each byte written, escape bytes included, reads
            ' back as one character.
            Dim impreso = IO.File.ReadAllText(archivo, Text.Encoding.GetEncoding(28591))
            ' Although AbrirGaveta is called after the text lines, the expected escape sequence
            ' must be at the very start of the output.
            Assert.StartsWith(Chr(27) & "p" & Chr(0), impreso)
            Assert.Contains("Bar Pepe", impreso)
            ' The pattern allows runs of spaces between the padded columns of layout 2, and it
            ' expects the accented product name written without its accent.
            Assert.Matches("2 +Cafe con leche +1,20 +2,40", impreso)
        Finally
            Environment.SetEnvironmentVariable("ARCHIVO_IMPRESORA", Nothing)
            IO.File.Delete(archivo)
        End Try
    End Sub
    ''' <summary>El informe de la factura (frmGrafico) muestra las filas de Informes con el DataSet del informe de 009.</summary>
    <Fact>
    Public Sub ElInformeDeLaFacturaMuestraLasFilasDeInformes()
        Ejecutar(conexion, "INSERT INTO Informes (Descripcion, Valor) VALUES ('Factura 12', 30)")
        ' The report form gets the test database through the shared AppState.Connection, not
        ' through its constructor, so the connection is set first.
        StockApp.Support.AppState.Connection = conexion
        Using informe As New frmGrafico With {.nomArchivo = ""}
            informe.Show()
            ' The report rows are reached through the single DataGridView inside ReportViewer1.
            Dim filas = Control(Of Control)(informe, "ReportViewer1").Controls.OfType(Of DataGridView).Single().Rows
            Assert.Equal("Factura 12", filas(0).Cells("Descripcion").Value)
        End Using
    End Sub

End Class

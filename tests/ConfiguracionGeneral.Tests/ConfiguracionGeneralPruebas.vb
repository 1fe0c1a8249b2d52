' Tests the general configuration window frm_Principal on a fresh database per test. All tests but
' one build the window through Cargada without showing it. Cargada runs the initial-settings
' script and sets the window's database field by reflection. The tests then call the load methods
' or raise control events with Disparar, and check controls by name and table values with Valor.
' Modal windows raised along the way are closed by timers so they cannot block the test. Dispose
' closes and disposes every form a test left open before closing the connection.
Imports Configuracion

''' <summary>
''' Los trabajos de la configuración general (060) sobre la base de prueba: frm_Principal como lo abre el arranque. Su
''' carga se detiene en la comprobación de licencia (SQL oculto); las demás pruebas empiezan detrás de ella, con la
''' conexión que la carga pone antes de la comprobación.
''' </summary>
Public Class ConfiguracionGeneralPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub Dispose() Implements IDisposable.Dispose
        ' This also closes the non-modal windows opened by buttons in the tests (cajetin,
        ' regional, printers, contract, password change).
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList() : ventana.Close() : ventana.Dispose() : Next
        ' Lo que dejan en la cola las ventanas cerradas (la de la licencia se cierra sola) terminaría el próximo ShowDialog.
        Application.DoEvents()
        conexion.Close()
    End Sub

    ''' <summary>La ventana tras la comprobación de licencia; con mostrada, también tras mostrarse (Shown).</summary>
    Private Function Cargada(Optional mostrada As Boolean = False) As frm_Principal
        Ejecutar(conexion, FilasIniciales())
        Dim ventana As New frm_Principal(conexion, "C", "P", New Utilidades.Redimensionar(conexion, "C", "P"), "Español")
        ' The window is never shown here, so its Load does not run. Writing the private _database
        ' field gives the methods the tests call directly a database object on the same
        ' connection.
        GetType(frm_Principal).GetField("_database", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(ventana, New Utilidades.ConexionBD(conexion))
        ' Calling OnShown directly raises Shown without Show, so the Shown handlers run while Load
        ' still does not.
        If mostrada Then Disparar(ventana, "OnShown")
        Return ventana
    End Function

    ''' <summary>Lanza el evento del control como lo haría el usuario (Click, Shown...).</summary>
    Private Shared Sub Disparar(control As Control, metodo As String)
        ' The protected On* methods are nonpublic instance methods taking one EventArgs. Invoking
        ' one raises the event and runs every handler attached to it, as a real click, focus
        ' change or resize would.
        control.GetType().GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Mientras corre, cierra cada ventana modal que aparece y apunta su tipo.</summary>
    Private Shared Function VerModales(vistas As List(Of String)) As Timer
        Dim temporizador As New Timer With {.Interval = 300}
        AddHandler temporizador.Tick,
            Sub()
                ' A window can still be listed as modal on a later tick if its close has not
                ' finished. Callers that may hit this compare distinct names.
                For Each ventana In Application.OpenForms.Cast(Of Form).Where(Function(v) v.Modal).ToList()
                    vistas.Add(ventana.GetType().Name) : ventana.Close()
                Next
            End Sub
        temporizador.Start()
        Return temporizador
    End Function

    <Fact>
    Public Sub AlAbrirLaLicenciaNoPasaYLaVentanaSeCierraSinCargarDatos()
        ' This test does not use Cargada: there are no initial rows and no injected database, and
        ' the window is shown for real so Load runs.
        Dim ventana As New frm_Principal(conexion, "C", "P", New Utilidades.Redimensionar(conexion, "C", "P"), "Español")
        ' La consulta del tipo de licencia (Utilidades1.ObtenerTipoLic) es una cadena oculta: la comprobación no
        ' responde, la carga se detiene y Mono cierra la ventana.
        ventana.Show()
        Assert.True(ventana.IsDisposed)
    End Sub

    <Fact>
    Public Sub CargaLosDatosDeLaEmpresaYLasClavesHastaElUltimoNumeroDeFacturaOculto()
        Dim ventana = Cargada()
        ' These rows are written after Cargada but before MostrarConfiguracion reads them. For
        ' example, CaNume 3 is expected as the text "3" in txtNumCopias, and CaFNor 1 is expected
        ' to select optFacturas.
        Ejecutar(conexion, "UPDATE ConfiguracionEmpresa SET DiNom = 'Bar Sol', DiCif = 'B123', CaNume = 3, CaFNor = 1")
        Ejecutar(conexion, "INSERT INTO ConfiguracionClaves (Clave, ValBool, ValEnt) VALUES ('C', 1, 2)")
        Ejecutar(conexion, "CREATE TABLE Configuration_General (Valor TEXT); INSERT INTO Configuration_General VALUES ('SI')")
        ' La consulta del último número de factura es una cadena oculta: la carga se detiene ahí.
        Assert.Throws(Of NullReferenceException)(Sub() ventana.MostrarConfiguracion())
        ' The fields are checked after the exception, so they show what the load filled in before
        ' it stopped.
        Assert.Equal("Bar Sol", Control(Of TextBox)(ventana, "txtnombre").Text)
        Assert.Equal("B123", Control(Of TextBox)(ventana, "txtCIF").Text)
        Assert.Equal("3", Control(Of TextBox)(ventana, "txtNumCopias").Text)
        Assert.True(Control(Of RadioButton)(ventana, "optFacturas").Checked)
        Assert.True(Control(Of CheckBox)(ventana, "chkAnimaciones").Checked)
        Assert.True(Control(Of CheckBox)(ventana, "chkActivarFiltroTerminal").Checked)
    End Sub

    <Fact>
    Public Sub LaDobleNumeracionSoloSeMarcaCuandoEstaActivada()
        Ejecutar(conexion, "INSERT INTO Configuracion (nombre, valor) VALUES ('PWDIR', 'clave')")
        Dim ventana = Cargada()
        Dim doble = Control(Of CheckBox)(ventana, "chkDobleNumeracion")
        ' The box is not bound to the table, so the load method is called again after each change.
        ' With dobleNumeracionBoleta unset on the inserted row the box is unchecked; after setting
        ' it to '1' it is checked.
        ventana.CargarCheckDobleNumeracion()
        Assert.False(doble.Checked)
        Ejecutar(conexion, "UPDATE Configuracion SET dobleNumeracionBoleta = '1'")
        ventana.CargarCheckDobleNumeracion()
        Assert.True(doble.Checked)
    End Sub

    <Fact>
    Public Sub AceptarGrabaLosDatosDeLaEmpresa()
        Dim ventana = Cargada()
        Control(Of TextBox)(ventana, "txtnombre").Text = "Tienda Luz"
        Control(Of TextBox)(ventana, "txtNumCopias").Text = "2"
        Control(Of RadioButton)(ventana, "optAlbaran").Checked = True
        ' Tras grabar vuelve a cargar, que se detiene en el último número de factura (oculto).
        Assert.ThrowsAny(Of Exception)(Sub() Disparar(Control(Of Button)(ventana, "cmdAceptar"), "OnClick"))
        Assert.Equal("Tienda Luz", Valor(conexion, "SELECT DiNom FROM ConfiguracionEmpresa"))
        Assert.Equal(2L, Valor(conexion, "SELECT CaNume FROM ConfiguracionEmpresa"))
        Assert.Equal(1L, Valor(conexion, "SELECT CaFAlb FROM ConfiguracionEmpresa"))
    End Sub

    <Fact>
    Public Sub ActivarTicketBaiQuitaVeriFactuYPideLaActivacion_QuitarloAvisa()
        ' Shown handlers are run first. The checkbox changes then happen while VerModales is
        ' running, so each dialog they raise is closed and recorded instead of blocking.
        Dim ventana = Cargada(mostrada:=True)
        Dim vistas As New List(Of String)
        Using VerModales(vistas)
            Control(Of CheckBox)(ventana, "chkVeriFactu").Checked = True
            Control(Of CheckBox)(ventana, "chkTicketBai").Checked = False
            Control(Of CheckBox)(ventana, "chkTicketBai").Checked = True
        End Using
        Assert.False(Control(Of CheckBox)(ventana, "chkVeriFactu").Checked)
        ' Turning TicketBai off raised the removal notice, and turning it back on raised the
        ' activation window and cleared VeriFactu.
        Assert.Equal({"frmAvisoQuitarTB", "frmActivarTB"}, vistas.Distinct())
    End Sub

    <Fact>
    Public Sub ElCierreCiegoSeCargaDeLaTienda()
        Ejecutar(conexion, "INSERT INTO tiendas (idtienda, ConteoCajas) VALUES (1, 'S')")
        Dim ventana = Cargada()
        ' The store row with ConteoCajas 'S' is expected to check the blind-close box.
        ventana.CargarCheckConteoCierreCiego()
        Assert.True(Control(Of CheckBox)(ventana, "chkCierreCiego").Checked)
    End Sub

    <Fact>
    Public Sub ElNuevoEan13QuitaElEan13YSeGraba()
        Dim ventana = Cargada()
        Control(Of CheckBox)(ventana, "check_ean13").Checked = True
        Control(Of CheckBox)(ventana, "chk_ean13_nuevo").Checked = True
        ' Checking the new EAN13 option unchecks the old one and writes 'S' to MODO_EAN13_NUEVO
        ' right away, without pressing Aceptar.
        Assert.False(Control(Of CheckBox)(ventana, "check_ean13").Checked)
        Assert.Equal("S", Valor(conexion, "SELECT MODO_EAN13_NUEVO FROM Configuracion"))
    End Sub

    <Fact>
    Public Sub LosBotonesAbrenCajetinRegionalYCopiaDeSeguridad()
        Dim ventana = Cargada()
        Dim vistas As New List(Of String)
        Disparar(Control(Of Button)(ventana, "cmdConfCajetin"), "OnClick")
        Disparar(Control(Of Button)(ventana, "cmdConfRegional"), "OnClick")
        ' Only the backup click is wrapped in VerModales. Cajetin, regional and printers open as
        ' non-modal windows, one of each, and the backup window is the only modal one recorded.
        Using VerModales(vistas)
            Disparar(Control(Of Button)(ventana, "cmdCopiaSeguridad"), "OnClick")
        End Using
        Disparar(Control(Of Button)(ventana, "cmdImpresoras"), "OnClick")
        Assert.Single(Application.OpenForms.OfType(Of ConfiguracionCajetin.frmPrincipal))
        Assert.Single(Application.OpenForms.OfType(Of ConfiguracionRegional.frmPrincipal))
        Assert.Single(Application.OpenForms.OfType(Of Impresoras.frmPrincipal))
        Assert.Equal({"frm_copiaSeguridad"}, vistas)
    End Sub

    <Fact>
    Public Sub ElContratoSeCargaYSeGraba()
        Ejecutar(conexion, "INSERT INTO ImprimirContrato (imprimirContra, Contrato_Confidencialidad) VALUES ('0', 'Texto viejo')")
        Dim ventana = Cargada()
        Disparar(Control(Of Button)(ventana, "cmdContratro"), "OnClick")
        ' Single also checks that exactly one contract window is open.
        Dim contrato = Application.OpenForms.OfType(Of frm_ContratoConfi).Single()
        Dim texto = Control(Of TextBox)(contrato, "txtContrato")
        Assert.Equal("Texto viejo", texto.Text)
        ' El foco pinta el fondo del cuadro: la letra no se vuelve del color del fondo (blanco sobre blanco).
        Disparar(texto, "OnGotFocus") : Disparar(texto, "OnLostFocus")
        Assert.NotEqual(texto.BackColor.ToArgb(), texto.ForeColor.ToArgb())
        texto.Text = "Texto nuevo"
        Disparar(Control(Of Button)(contrato, "cmdAceptar"), "OnClick")
        Assert.Equal("Texto nuevo", Valor(conexion, "SELECT Contrato_Confidencialidad FROM ImprimirContrato"))
    End Sub

    <Fact>
    Public Sub SinClausulaGuardadaElContratoSeRedactaConLaEmpresaYSuDireccion()
        Ejecutar(conexion, "INSERT INTO ImprimirContrato (imprimirContra, Contrato_Confidencialidad, empresa, direccion) VALUES ('0', '', 'Bar Sol', 'Calle Mayor 1')")
        Dim ventana = Cargada()
        Disparar(Control(Of Button)(ventana, "cmdContratro"), "OnClick")
        Dim texto = Control(Of TextBox)(Application.OpenForms.OfType(Of frm_ContratoConfi).Single(), "txtContrato").Text
        ' With an empty saved clause, the text is built from the first data-protection paragraph
        ' followed directly by the company name, with the address on a line of its own.
        Assert.Contains(frm_ContratoConfi.sPROTECCION_DATOS_PARRAFO_1 & "Bar Sol", texto)
        Assert.Contains(vbCrLf & "Calle Mayor 1" & vbCrLf, texto)
    End Sub

    <Fact>
    Public Sub CambiaLaContraseña()
        Ejecutar(conexion, "INSERT INTO semillas (passwd) VALUES ('vieja')")
        Ejecutar(conexion, "INSERT INTO changePW (fechaNacimiento, apellidoMadre) VALUES ('01/01/1970', 'Gil')")
        Dim ventana = Cargada()
        Disparar(Control(Of Button)(ventana, "cmdPWDireccion"), "OnClick")
        Dim cambio = Application.OpenForms.OfType(Of frm_CambioPWDireccion).Single()
        Control(Of TextBox)(cambio, "txtPWAnt").Text = "vieja"
        Control(Of TextBox)(cambio, "txtPwNueva").Text = "nueva"
        Control(Of TextBox)(cambio, "txtPwConf").Text = "nueva"
        ' The first Aceptar checks the old password and the matching new pair. The date and
        ' surname fields are filled only after it, and cmdAceptarFin saves, with its message boxes
        ' closed by CerrarModales.
        Disparar(Control(Of Button)(cambio, "cmdAceptar"), "OnClick")
        Control(Of NumericUpDown)(cambio, "numAnyo").Value = 1980
        Control(Of NumericUpDown)(cambio, "numMes").Value = 5
        Control(Of NumericUpDown)(cambio, "numDia").Value = 4
        Control(Of TextBox)(cambio, "txtApellidoMadre").Text = "Ruiz"
        Using CerrarModales()
            Disparar(Control(Of Button)(cambio, "cmdAceptarFin"), "OnClick")
        End Using
        Assert.Equal("nueva", Valor(conexion, "SELECT passwd FROM semillas"))
        ' La pregunta de seguridad guardada también se actualiza.
        Assert.Equal("Ruiz", Valor(conexion, "SELECT apellidoMadre FROM changePW"))
    End Sub

    <Fact>
    Public Sub AlTerminarDeArrastrarElTamañoLosControlesSeReescalan()
        Dim ventana = Cargada()
        ' Sin el diseño del .resx los controles no traen tamaño: se le da uno al botón.
        Dim boton = Control(Of Button)(ventana, "cmdAceptar")
        ' The test expects controls to scale by the new width over the width at OnResizeBegin: 200
        ' / 400 = 0.5, so the button goes from 100 to 50.
        boton.Width = 100
        ventana.Width = 400
        Disparar(ventana, "OnResizeBegin")
        ventana.Width = 200
        Disparar(ventana, "OnResizeEnd")
        Assert.Equal(50, boton.Width)
    End Sub

    <Fact>
    Public Sub LeeLasCredencialesDeTicketBaiDeLaBaseDeDatos()
        ' The credentials are read from DB_Datos.mdb in the current data folder, so the empresa
        ' table is created there first.
        Using datos As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IO.Path.Combine(Carpeta(), "DB_Datos.mdb"))
            datos.Open()
            Ejecutar(datos, "CREATE TABLE empresa (factura_tbai TEXT, factura_tbaific TEXT); INSERT INTO empresa VALUES ('usuario', 'clave')")
        End Using
        Dim argumentos As Object() = {"", ""}
        ' LoadCredentials is reached by reflection on its type name. Invoke copies ByRef parameter
        ' values back into the argument array, so argumentos holds the user and key read from the
        ' table.
        GetType(frm_Principal).Assembly.GetType("Resources.DatabaseCredentials").GetMethod("LoadCredentials").Invoke(Nothing, argumentos)
        Assert.Equal({"usuario", "clave"}, argumentos)
    End Sub
End Class

''' <summary>Los trabajos de 043_ConfiguracionRegional.frmPrincipal sobre la base de prueba, como la abren 011 y 058.</summary>
Public Class ConfiguracionRegionalPruebas
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own new database, so rows inserted by one test never reach
    ''' another.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' Set by Abrir. It stays Nothing when a test never opens the window, a case Dispose checks.
    ''' </summary>
    Private formulario As ConfiguracionRegional.frmPrincipal

    Public Sub New()
        ' Columns in order are country, currency, symbol, decimals, tax id label and tax rate. The
        ' first test picks the Dominican row and reads each of these fields back.
        Ejecutar(conexion, "INSERT INTO Paises VALUES ('España', 'Euro', '€', 2, 'NIF', 21), ('República Dominicana', 'Peso dominicano', 'RD$', 2, 'RNC', 18)")
        Ejecutar(conexion, FilasIniciales())
    End Sub

    Private Sub Abrir()
        ' Called a second time in the last test, after accept disposed the window; it must then
        ' give a window loaded with the saved values.
        formulario = ConfiguracionRegional.frmPrincipal.Instance(conexion, "C", "1", "CAS")
        formulario.Show()
    End Sub

    Private Sub Pulsar(nombre As String)
        Control(Of Button)(formulario, nombre).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes through the exit button. This is skipped when accept has already disposed the
        ' form.
        If formulario IsNot Nothing AndAlso Not formulario.IsDisposed Then Pulsar("bt_salir")
        conexion.Close()
    End Sub

    <Fact>
    Public Sub ElegirPaisRellenaMonedaSimboloDecimalesEImpuesto()
        Abrir()
        Dim mosaico = Todos(Control(Of PanelTactil2017.PanelTactil)(formulario, "Panel_Tactil_pais")).OfType(Of PanelTactil2017.ObjetoPanel).First(Function(o) o.TextoBoton = "República Dominicana")
        ' Clicking the tile's first inner button is what selects the country.
        Todos(mosaico).OfType(Of Button).First().PerformClick()
        Assert.Equal("República Dominicana", Control(Of Label)(formulario, "lb_nombrepais").Text)
        Assert.Equal("Peso dominicano", Control(Of ComboBox)(formulario, "cb_moneda").Text)
        Assert.Equal("RD$", Control(Of TextBox)(formulario, "txt_simbolo").Text)
        Assert.Equal("2", Control(Of TextBox)(formulario, "txt_decimales").Text)
        Assert.Equal("RNC", Control(Of TextBox)(formulario, "Txt_identificacionfiscal").Text)
        Assert.Equal("18", Control(Of TextBox)(formulario, "txt_impuesto").Text)
    End Sub

    Private Function Todos(control As Control) As IEnumerable(Of Control)
        ' Depth-first flattening: each child is listed before its own descendants, for example
        ' panel, then tile, then the tile's button.
        Return control.Controls.Cast(Of Control).SelectMany(Function(h) {h}.Concat(Todos(h)))
    End Function

    <Fact>
    Public Sub CotizacionEscritaConElTecladoSeGuarda()
        Abrir()
        Control(Of TextBox)(formulario, "txtCotDolar").Focus()
        ' Keys 5 and 8 give "58". Clear-entry removes the last digit, leaving "5", and 9 makes
        ' "59", which accept must store as 59.
        For Each tecla In {"bt_5", "bt_8", "bt_ce", "bt_9"}   ' 5 8 ← 9
            Pulsar(tecla)
        Next
        Pulsar("bt_aceptar")
        Assert.Equal(59.0, CDbl(Valor(conexion, "SELECT CotDolar FROM ConfiguracionRegional")))
    End Sub

    <Fact>
    Public Sub LaPropinaSeGuardaAparteYAceptarLaConserva()
        Abrir()
        Control(Of TextBox)(formulario, "txtConcepto").Text = "Servicio"
        Control(Of TextBox)(formulario, "txtPorcentajeRecargo").Text = "10"
        Control(Of CheckBox)(formulario, "chkActivarLineaPropina").Checked = True
        ' This save button writes the tip settings at once and leaves the window open. The later
        ' accept must keep them.
        Pulsar("cmdGuardarConcepto")
        Assert.Equal("Servicio", Valor(conexion, "SELECT ConceptoPropina FROM ConfiguracionRegional"))
        Assert.False(formulario.IsDisposed)
        Pulsar("bt_aceptar")
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM ConfiguracionRegional WHERE ConceptoPropina = 'Servicio' AND PorcentajePropina = 10 AND LineaPropina <> 0")))
    End Sub

    <Fact>
    Public Sub ParametrosRepDomMuestranElFormatoDeFacturaQueSeGuarda()
        Abrir()
        Dim panel = Control(Of Panel)(formulario, "Panel_activacionfactura")
        Assert.False(panel.Visible)
        Pulsar("cmdParametrosRepDom")
        Assert.True(panel.Visible)
        Control(Of TextBox)(formulario, "txtFormatoNumFactura").Text = "B01########"
        Control(Of CheckBox)(formulario, "chkActivarFormatFactura").Checked = True
        ' Button1 hides the panel again. What was typed there is only checked in the database
        ' after accept.
        Pulsar("Button1")
        Assert.False(panel.Visible)
        Pulsar("bt_aceptar")
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM ConfiguracionRegional WHERE FormatoNumFactura = 'B01########' AND ActivarFormatoFactura <> 0")))
    End Sub

    <Fact>
    Public Sub AceptarGuardaCierraYLaVentanaVuelveConLoGuardado()
        Abrir()
        Control(Of TextBox)(formulario, "txt_decimales").Text = "0"
        Control(Of RadioButton)(formulario, "rd_12").Checked = True
        ' The apostrophe checks that a value containing a quote is saved and read back unchanged.
        Control(Of TextBox)(formulario, "txt_simbolo").Text = "L'€"
        Pulsar("bt_aceptar")
        Assert.True(formulario.IsDisposed)
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM datosconfiguracion WHERE numerodedecimales = 0")))
        Abrir()
        Assert.Equal("L'€", Control(Of TextBox)(formulario, "txt_simbolo").Text)
        Assert.True(Control(Of RadioButton)(formulario, "rd_12").Checked)
        ' Exit discards this change, so the stored symbol must still be the one saved by accept.
        Control(Of TextBox)(formulario, "txt_simbolo").Text = "X"
        Pulsar("bt_salir")
        Assert.Equal("L'€", Valor(conexion, "SELECT Simbolo FROM ConfiguracionRegional"))
    End Sub
End Class

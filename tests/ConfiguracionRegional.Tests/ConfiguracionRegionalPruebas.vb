''' <summary>Los trabajos de 043_ConfiguracionRegional.frmPrincipal sobre la base de prueba, como la abren 011 y 058.</summary>
Public Class ConfiguracionRegionalPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private formulario As ConfiguracionRegional.frmPrincipal

    ' Colorear (012) lee [arch_empresa].TEstadoMCarpetas, otra base que el esquema no da.
    Public Sub New()
        Ejecutar("ATTACH DATABASE '" & IO.Path.Combine(Carpeta(), "arch_empresa.db") & "' AS arch_empresa")
        Ejecutar("CREATE TABLE IF NOT EXISTS arch_empresa.TEstadoMCarpetas (idform TEXT)")
        Ejecutar("INSERT INTO Paises VALUES ('España', 'Euro', '€', 2, 'NIF', 21), ('República Dominicana', 'Peso dominicano', 'RD$', 2, 'RNC', 18)")
        Ejecutar("INSERT INTO datosconfiguracion VALUES (0, 3)")
    End Sub

    Private Sub Abrir()
        formulario = ConfiguracionRegional.frmPrincipal.Instance(conexion, "C", "1", "CAS")
        formulario.Show()
    End Sub

    Private Sub Ejecutar(sql As String)
        Using orden As New OleDbCommand(sql, conexion)
            orden.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Valor(sql As String) As Object
        Using orden As New OleDbCommand(sql, conexion)
            Return orden.ExecuteScalar()
        End Using
    End Function

    Private Function C(Of T As Control)(nombre As String) As T
        Return CType(formulario.Controls.Find(nombre, True)(0), T)
    End Function

    Private Sub Pulsar(nombre As String)
        C(Of Button)(nombre).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If formulario IsNot Nothing AndAlso Not formulario.IsDisposed Then Pulsar("bt_salir")
        conexion.Close()
    End Sub

    <Fact>
    Public Sub J1_ElegirPaisRellenaMonedaSimboloDecimalesEImpuesto()
        Abrir()
        Dim mosaico = Todos(C(Of PanelTactil2017.PanelTactil)("Panel_Tactil_pais")).OfType(Of PanelTactil2017.ObjetoPanel).First(Function(o) o.TextoBoton = "República Dominicana")
        Todos(mosaico).OfType(Of Button).First().PerformClick()
        Assert.Equal("República Dominicana", C(Of Label)("lb_nombrepais").Text)
        Assert.Equal("Peso dominicano", C(Of ComboBox)("cb_moneda").Text)
        Assert.Equal("RD$", C(Of TextBox)("txt_simbolo").Text)
        Assert.Equal("2", C(Of TextBox)("txt_decimales").Text)
        Assert.Equal("RNC", C(Of TextBox)("Txt_identificacionfiscal").Text)
        Assert.Equal("18", C(Of TextBox)("txt_impuesto").Text)
    End Sub

    Private Function Todos(control As Control) As IEnumerable(Of Control)
        Return control.Controls.Cast(Of Control).SelectMany(Function(h) {h}.Concat(Todos(h)))
    End Function

    <Fact>
    Public Sub J2_CotizacionEscritaConElTecladoSeGuarda()
        Abrir()
        C(Of TextBox)("txtCotDolar").Focus()
        For Each tecla In {"bt_5", "bt_8", "bt_ce", "bt_9"}   ' 5 8 ← 9
            Pulsar(tecla)
        Next
        Pulsar("bt_aceptar")
        Assert.Equal(59.0, CDbl(Valor("SELECT CotDolar FROM ConfiguracionRegional")))
    End Sub

    <Fact>
    Public Sub J3_LaPropinaSeGuardaAparteYAceptarLaConserva()
        Abrir()
        C(Of TextBox)("txtConcepto").Text = "Servicio"
        C(Of TextBox)("txtPorcentajeRecargo").Text = "10"
        C(Of CheckBox)("chkActivarLineaPropina").Checked = True
        Pulsar("cmdGuardarConcepto")
        Assert.Equal("Servicio", Valor("SELECT ConceptoPropina FROM ConfiguracionRegional"))
        Assert.False(formulario.IsDisposed)
        Pulsar("bt_aceptar")
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM ConfiguracionRegional WHERE ConceptoPropina = 'Servicio' AND PorcentajePropina = 10 AND LineaPropina <> 0")))
    End Sub

    <Fact>
    Public Sub J4_J5_ParametrosRepDomMuestranElFormatoDeFacturaQueSeGuarda()
        Abrir()
        Dim panel = C(Of Panel)("Panel_activacionfactura")
        Assert.False(panel.Visible)
        Pulsar("cmdParametrosRepDom")
        Assert.True(panel.Visible)
        C(Of TextBox)("txtFormatoNumFactura").Text = "B01########"
        C(Of CheckBox)("chkActivarFormatFactura").Checked = True
        Pulsar("Button1")
        Assert.False(panel.Visible)
        Pulsar("bt_aceptar")
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM ConfiguracionRegional WHERE FormatoNumFactura = 'B01########' AND ActivarFormatoFactura <> 0")))
    End Sub

    <Fact>
    Public Sub J6_AceptarGuardaCierraYLaVentanaVuelveConLoGuardado()
        Abrir()
        C(Of TextBox)("txt_decimales").Text = "0"
        C(Of RadioButton)("rd_12").Checked = True
        C(Of TextBox)("txt_simbolo").Text = "L'€"
        Pulsar("bt_aceptar")
        Assert.True(formulario.IsDisposed)
        Assert.Equal(0L, CLng(Valor("SELECT numerodedecimales FROM datosconfiguracion")))
        Abrir()
        Assert.Equal("L'€", C(Of TextBox)("txt_simbolo").Text)
        Assert.True(C(Of RadioButton)("rd_12").Checked)
        C(Of TextBox)("txt_simbolo").Text = "X"
        Pulsar("bt_salir")
        Assert.Equal("L'€", Valor("SELECT Simbolo FROM ConfiguracionRegional"))
    End Sub
End Class

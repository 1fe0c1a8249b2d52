''' <summary>
''' 061_CajaFast: el cobro de la caja rápida (frmCobrar) y sus ventanas, sobre la base de prueba, con el estado de caja que
''' les pone el arranque (Inicio CajaFast): venta sin abrir (PeriodId -1), impuesto incluido, la Venta de 038.
''' Terminar la venta (FinalizarVenta) empieza por la numeración de la Venta de 038, cuyo SQL está oculto: no se prueba.
''' </summary>
Public Class CajaFastPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly empleado As New App.LookupQueries.RecordDetails("3", "Ana", "", "", "", "")
    Private ReadOnly cobro As frmCobrar

    Public Sub New()
        App.LookupQueries.Connection = New UtilidadesNet.ConexionNet(conexion)
        App.LookupQueries.Connection2 = conexion
        App.LookupQueries.Session = "" : App.LookupQueries.ColorScheme = ""
        App.LookupQueries.FormResizer = New UtilidadesNet.RedimensionarNet(conexion, "", "")
        App.LookupQueries.PeriodId = -1
        App.LookupQueries.TaxIncluded = True
        App.LookupQueries.TotalCalculator = New Caja_Copas.Venta(App.LookupQueries.Connection)
        cobro = New frmCobrar(New Point(0, 0), New Size(1008, 768), 100, empleado)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cobro.Dispose()
        conexion.Close()
    End Sub

    Private Function Caja(nombre As String) As TextBox
        Return Control(Of TextBox)(cobro, nombre)
    End Function

    <Fact>
    Public Sub J1_ConFormaDePagoYEntregaSuficienteSePuedeCobrar()
        Ejecutar(conexion, "INSERT INTO FORMAS_PAGO (VALOR, NOMBRE, DESCRIPCION, ESTADO, ESTARJETA, clave, NUMERO_ORDEN) VALUES (3, 'Efectivo', 'Efectivo', 1, False, 'FPAGO', 1)")
        Ejecutar(conexion, "INSERT INTO FORMAS_PAGO (VALOR, NOMBRE, DESCRIPCION, ESTADO, ESTARJETA, clave, NUMERO_ORDEN) VALUES (9, 'Baja', 'Baja', 0, False, 'FPAGO', 2)")
        cobro.Show()
        Dim formas = CType(GetType(frmCobrar).GetField("_paymentItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(cobro), List(Of Object))
        Assert.Equal(1, formas.Count)
        Dim cobrar = Control(Of Button)(cobro, "cmdTerminarVenta")
        Invocar(cobro, "SeleccionarFormaPago", formas(0))
        Assert.Equal("Efectivo", Control(Of Label)(cobro, "lblNomFPago").Text)
        Caja("txtEntrega").Text = "50"
        Assert.False(cobrar.Visible)
        Caja("txtEntrega").Text = "120"
        Assert.Equal(20.0, CDbl(Caja("txtCambio").Text))
        Assert.True(cobrar.Visible)
    End Sub

    <Fact>
    Public Sub J2_ElDescuentoEnImporteSeRestaDelTotal()
        Pulsar(cobro, "EnableDiscountEditing")
        Caja("txtDescuentoValor").Text = "10"
        Pulsar(cobro, "ApplyDiscount")
        Assert.Equal(90.0, CDbl(Caja("txtTotalVenta").Text))
        Assert.Equal(90.0, CDbl(Caja("txtEntrega").Text))
    End Sub

    <Fact>
    Public Sub J2_ElDescuentoEnPorcentajeSaleDelTotal()
        Pulsar(cobro, "btnDescuento_Click")
        Caja("txtDescuento").Text = "15"
        Pulsar(cobro, "btnGuardarDescuento_Click")
        Assert.Equal(15.0, CDbl(Caja("txtDescuentoValor").Text))
        Assert.Equal(85.0, CDbl(Caja("txtTotalVenta").Text))
    End Sub

    <Fact>
    Public Sub J3_ElRecargoSeSumaAlTotalYQuitarloLoResta()
        Pulsar(cobro, "EnableSurchargeEditing")
        Caja("txtRecargoValor").Text = "5"
        Pulsar(cobro, "ApplySurcharge")
        Assert.Equal(105.0, CDbl(Caja("txtTotalVenta").Text))
        Pulsar(cobro, "LoadDefaults")
        Assert.Equal(100.0, CDbl(Caja("txtTotalVenta").Text))
    End Sub

    <Fact>
    Public Sub J4_LaPropinaDaSuPorcentajeYSeCobra()
        Pulsar(cobro, "EnableTipEditing")
        Caja("txtPropina").Text = "10"
        Pulsar(cobro, "ApplyTip")
        Assert.Equal(10.0, CDbl(Caja("txtPorcentajePropina").Text))
        Assert.Equal(110.0, CDbl(Caja("txtTotalVenta").Text))
    End Sub

    <Fact>
    Public Sub J4_UnaPropinaNegativaNoSeAplica()
        Pulsar(cobro, "EnableTipEditing")
        Caja("txtPropina").Text = "-3"
        Pulsar(cobro, "ApplyTip")
        Assert.Equal(100.0, CDbl(Caja("txtTotalVenta").Text))
        Assert.Equal(0.0, CDbl(Caja("txtPorcentajePropina").Text))
    End Sub

    <Fact>
    Public Sub J5_ElHistorialMuestraLasVentasDelClienteElegido()
        Ejecutar(conexion, "INSERT INTO Clientes (CODIGO, nombre) VALUES (12, 'Luis')")
        Ejecutar(conexion, "INSERT INTO Ventas (codigoVenta, codigoCliente) VALUES (5, 12)")
        Ejecutar(conexion, "INSERT INTO Ventas (codigoVenta, codigoCliente) VALUES (6, 40)")
        GetType(frmCobrar).GetField("_saleId", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(cobro, 12L)
        Dim titulo As String = Nothing, filas As Integer = -1
        Dim temporizador As New Timer With {.Interval = 300}
        AddHandler temporizador.Tick,
            Sub()
                For Each historial In Application.OpenForms.OfType(Of Clientes.frmHistorial)().ToList()
                    titulo = historial.Text
                    filas = historial.Controls.OfType(Of DataGridView)().First().Rows.Count
                    historial.Close()
                Next
            End Sub
        temporizador.Start()
        Pulsar(cobro, "ShowClientHistory")
        temporizador.Stop()
        Assert.Equal("Luis", titulo)
        Assert.Equal(1, filas)
    End Sub

    <Fact>
    Public Sub J7_ElCambioSeMuestraYSeCierraConElRaton()
        Dim cambio = frmCobroTemp.Instance(New Point(0, 0), New Size(252, 287), empleado, 7, 100, 120, 20)
        cambio.Show()
        Assert.Equal(20.0, CDbl(Control(Of TextBox)(cambio, "txtCambio").Text))
        Assert.Equal(120.0, CDbl(Control(Of TextBox)(cambio, "txtEntrega").Text))
        Invocar(cambio, "frmCobroTemp_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(cambio.IsDisposed)
        Assert.NotSame(cambio, frmCobroTemp.Instance(New Point(0, 0), New Size(252, 287), empleado, 8, 10, 10, 0))
    End Sub

    <Fact>
    Public Sub J9_LaLupaMuestraLaLineaElegida()
        Dim rejilla As New DataGridView
        rejilla.Columns.Add("nombre_item", "") : rejilla.Columns.Add("unidades_item", "")
        rejilla.Columns.Add("descuento_item", "") : rejilla.Columns.Add("precio", "")
        rejilla.Rows.Add("Café", "2", "0", "2.40")
        Using lupa As New frmLupa(New Point(0, 0), New Size(800, 600), rejilla.Rows(0), New TextBox)
            Assert.Equal("Café", Control(Of TextBox)(lupa, "txtNomProducto").Text)
            Assert.Equal("2", Control(Of TextBox)(lupa, "txtCantidad").Text)
            Assert.Equal("2.40", Control(Of TextBox)(lupa, "txtTotal").Text)
        End Using
    End Sub

    Private Shared Sub Invocar(formulario As Object, metodo As String, argumento As Object)
        formulario.GetType().GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(formulario, New Object() {formulario, argumento})
    End Sub
End Class

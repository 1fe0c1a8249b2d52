''' <summary>
''' 061_CajaFast: el cobro de la caja rápida (frmCobrar) y sus ventanas, sobre la base de prueba, con el estado de caja que
''' les pone el arranque (Inicio CajaFast): venta sin abrir (PeriodId -1), impuesto incluido, la Venta de 038.
''' Terminar la venta (FinalizarVenta) empieza por la numeración de la Venta de 038, cuyo SQL está oculto: no se prueba.
''' </summary>
Public Class CajaFastPruebas
    Implements IDisposable

    ''' <summary>
    ''' A new connection is made per test, because xUnit creates one instance of the class for each
    ''' test.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' The same employee record is passed both to frmCobrar and to frmCobroTemp.
    ''' </summary>
    Private ReadOnly empleado As New App.LookupQueries.RecordDetails("3", "Ana", "", "", "", "")
    Private ReadOnly cobro As frmCobrar

    ''' <summary>
    ''' The Shared state on App.LookupQueries is set before the form is built, so anything the form
    ''' reads on construction sees it. Because it is Shared, it also stays in place for other tests.
    ''' </summary>
    Public Sub New()
        App.LookupQueries.Connection = New UtilidadesNet.ConexionNet(conexion)
        App.LookupQueries.Connection2 = conexion
        App.LookupQueries.Session = "" : App.LookupQueries.ColorScheme = ""
        App.LookupQueries.FormResizer = New UtilidadesNet.RedimensionarNet(conexion, "", "")
        App.LookupQueries.PeriodId = -1
        App.LookupQueries.TaxIncluded = True
        App.LookupQueries.TotalCalculator = New Caja_Copas.Venta(App.LookupQueries.Connection)
        ' The 100 is the total every test starts from. For example, a discount of 10 leaves 90,
        ' and an empty discount keeps 100.
        cobro = New frmCobrar(New Point(0, 0), New Size(1008, 768), 100, empleado)
    End Sub

    ''' <summary>
    ''' The form is disposed before the connection it may still use is closed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        cobro.Dispose()
        conexion.Close()
    End Sub

    Private Function Caja(nombre As String) As TextBox
        Return Control(Of TextBox)(cobro, nombre)
    End Function

    <Fact>
    Public Sub ConFormaDePagoYEntregaSuficienteSePuedeCobrar()
        ' Only the row with ESTADO 1 is expected among the loaded payment items. The one with
        ' ESTADO 0 is left out.
        Ejecutar(conexion, "INSERT INTO FORMAS_PAGO (VALOR, NOMBRE, DESCRIPCION, ESTADO, ESTARJETA, clave, NUMERO_ORDEN) VALUES (3, 'Efectivo', 'Efectivo', 1, False, 'FPAGO', 1)")
        Ejecutar(conexion, "INSERT INTO FORMAS_PAGO (VALOR, NOMBRE, DESCRIPCION, ESTADO, ESTARJETA, clave, NUMERO_ORDEN) VALUES (9, 'Baja', 'Baja', 0, False, 'FPAGO', 2)")
        cobro.Show()
        ' _paymentItems is private and is read by reflection as a List(Of Object).
        Dim formas = CType(GetType(frmCobrar).GetField("_paymentItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(cobro), List(Of Object))
        Assert.Equal(1, formas.Count)
        Dim cobrar = Control(Of Button)(cobro, "cmdTerminarVenta")
        ' Invocar passes the form as sender and the payment item as the second argument.
        Invocar(cobro, "SeleccionarFormaPago", formas(0))
        Assert.Equal("Efectivo", Control(Of Label)(cobro, "lblNomFPago").Text)
        ' An entrega of 50 is below the total of 100, so the finish button stays hidden. With 120,
        ' the change is 120 - 100 = 20 and the button shows.
        Caja("txtEntrega").Text = "50"
        Assert.False(cobrar.Visible)
        Caja("txtEntrega").Text = "120"
        Assert.Equal(20.0, CDbl(Caja("txtCambio").Text))
        Assert.True(cobrar.Visible)
    End Sub

    <Fact>
    Public Sub ElDescuentoEnImporteSeRestaDelTotal()
        ' Editing has to be enabled before ApplyDiscount. A discount of 10 on 100 gives 90, and
        ' the entrega follows the new total.
        Pulsar(cobro, "EnableDiscountEditing")
        Caja("txtDescuentoValor").Text = "10"
        Pulsar(cobro, "ApplyDiscount")
        Assert.Equal(90.0, CDbl(Caja("txtTotalVenta").Text))
        Assert.Equal(90.0, CDbl(Caja("txtEntrega").Text))
    End Sub

    <Fact>
    Public Sub ElDescuentoVacioSeGuardaSinCambiarElTotalYSeCierraSuEdicion()
        Pulsar(cobro, "EnableDiscountEditing")
        ' An empty discount leaves the total at 100 and puts the box back to read-only.
        Caja("txtDescuentoValor").Text = ""
        Pulsar(cobro, "ApplyDiscount")
        Assert.Equal(100.0, CDbl(Caja("txtTotalVenta").Text))
        Assert.True(Caja("txtDescuentoValor").ReadOnly)
    End Sub

    <Fact>
    Public Sub ElDescuentoEnPorcentajeSaleDelTotal()
        ' A 15 percent discount on 100 fills the amount box with 15 and leaves a total of 85.
        Pulsar(cobro, "btnDescuento_Click")
        Caja("txtDescuento").Text = "15"
        Pulsar(cobro, "btnGuardarDescuento_Click")
        Assert.Equal(15.0, CDbl(Caja("txtDescuentoValor").Text))
        Assert.Equal(85.0, CDbl(Caja("txtTotalVenta").Text))
    End Sub

    <Fact>
    Public Sub ElRecargoSeSumaAlTotalYQuitarloLoResta()
        ' A surcharge of 5 raises 100 to 105. LoadDefaults brings the total back to 100.
        Pulsar(cobro, "EnableSurchargeEditing")
        Caja("txtRecargoValor").Text = "5"
        Pulsar(cobro, "ApplySurcharge")
        Assert.Equal(105.0, CDbl(Caja("txtTotalVenta").Text))
        Pulsar(cobro, "LoadDefaults")
        Assert.Equal(100.0, CDbl(Caja("txtTotalVenta").Text))
    End Sub

    <Fact>
    Public Sub ElRecargoVacioSeGuardaSinCambiarElTotal()
        Pulsar(cobro, "EnableSurchargeEditing")
        Caja("txtRecargoValor").Text = ""
        Pulsar(cobro, "ApplySurcharge")
        Assert.Equal(100.0, CDbl(Caja("txtTotalVenta").Text))
        Assert.True(Caja("txtRecargoValor").ReadOnly)
    End Sub

    <Fact>
    Public Sub LaPropinaDaSuPorcentajeYSeCobra()
        ' A tip of 10 on a total of 100 is 10 percent, and the total becomes 110.
        Pulsar(cobro, "EnableTipEditing")
        Caja("txtPropina").Text = "10"
        Pulsar(cobro, "ApplyTip")
        Assert.Equal(10.0, CDbl(Caja("txtPorcentajePropina").Text))
        Assert.Equal(110.0, CDbl(Caja("txtTotalVenta").Text))
    End Sub

    <Fact>
    Public Sub UnaPropinaNegativaNoSeAplica()
        Pulsar(cobro, "EnableTipEditing")
        ' A tip of -3 is rejected: the total stays at 100 and the percentage at 0.
        Caja("txtPropina").Text = "-3"
        Pulsar(cobro, "ApplyTip")
        Assert.Equal(100.0, CDbl(Caja("txtTotalVenta").Text))
        Assert.Equal(0.0, CDbl(Caja("txtPorcentajePropina").Text))
    End Sub

    <Fact>
    Public Sub ElHistorialMuestraLasVentasDelClienteElegido()
        ' Client 12 has sale 5 and client 40 has sale 6. With _saleId set to 12, the history must
        ' be titled Luis and hold exactly 1 row.
        Ejecutar(conexion, "INSERT INTO Clientes (CODIGO, nombre) VALUES (12, 'Luis')")
        Ejecutar(conexion, "INSERT INTO Ventas (codigoVenta, codigoCliente) VALUES (5, 12)")
        Ejecutar(conexion, "INSERT INTO Ventas (codigoVenta, codigoCliente) VALUES (6, 40)")
        GetType(frmCobrar).GetField("_saleId", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(cobro, 12L)
        Dim titulo As String = Nothing, filas As Integer = -1
        ' The history opens modally inside Pulsar, so this timer reads its title and grid row
        ' count and closes it. Stop halts it once Pulsar returns.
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
    Public Sub ElCambioSeMuestraYSeCierraConElRaton()
        ' The window is built through Instance with the employee, 7, 100, 120 and 20, and it shows
        ' 20 as change and 120 as entrega.
        Dim cambio = frmCobroTemp.Instance(New Point(0, 0), New Size(252, 287), empleado, 7, 100, 120, 20)
        cambio.Show()
        Assert.Equal(20.0, CDbl(Control(Of TextBox)(cambio, "txtCambio").Text))
        Assert.Equal(120.0, CDbl(Control(Of TextBox)(cambio, "txtEntrega").Text))
        ' A left mouse-down closes and disposes the window. The next Instance call then returns a
        ' different object.
        Invocar(cambio, "frmCobroTemp_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(cambio.IsDisposed)
        Assert.NotSame(cambio, frmCobroTemp.Instance(New Point(0, 0), New Size(252, 287), empleado, 8, 10, 10, 0))
    End Sub

    <Fact>
    Public Sub UnaTeclaEnLaVentanaDelCambioNoFallaYDejaSusImportesDeSoloLectura()
        Dim cambio = frmCobroTemp.Instance(New Point(0, 0), New Size(252, 287), empleado, 7, 100, 120, 20)
        cambio.Show()
        ' A key tagged "5" must not throw and must leave the entrega at 120.
        cambio.EscribirTeclado(New Button With {.Tag = "5"})
        Assert.Equal(120.0, CDbl(Control(Of TextBox)(cambio, "txtEntrega").Text))
        cambio.Close()
    End Sub

    <Fact>
    Public Sub LaLupaMuestraLaLineaElegida()
        ' frmLupa reads a row carrying these four column names, so the grid only needs those
        ' columns.
        Dim rejilla As New DataGridView
        rejilla.Columns.Add("nombre_item", "") : rejilla.Columns.Add("unidades_item", "")
        rejilla.Columns.Add("descuento_item", "") : rejilla.Columns.Add("precio", "")
        rejilla.Rows.Add("Café", "2", "0", "2.40")
        ' The form is never shown, so the asserted values come from construction alone.
        Using lupa As New frmLupa(New Point(0, 0), New Size(800, 600), rejilla.Rows(0), New TextBox)
            Assert.Equal("Café", Control(Of TextBox)(lupa, "txtNomProducto").Text)
            Assert.Equal("2", Control(Of TextBox)(lupa, "txtCantidad").Text)
            Assert.Equal("2.40", Control(Of TextBox)(lupa, "txtTotal").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElTecladoEscribeLaEntrega()
        cobro.Show()
        ' SelectAll makes the first key replace the current text, so the keys give "120" instead
        ' of appending to it, and the change against 100 is 20.
        Caja("txtEntrega").SelectAll()
        For Each tecla In {"bt_1", "bt_2", "bt_0"}
            Control(Of Button)(cobro, tecla).PerformClick()
        Next
        Assert.Equal("120", Caja("txtEntrega").Text)
        Assert.Equal(20.0, CDbl(Caja("txtCambio").Text))
    End Sub

    <Fact>
    Public Sub LaVistaDelTicketSeMuestraConSuPanelDentroDeLaVentana()
        cobro.Show()
        Dim panel = Control(Of Panel)(cobro, "Panel3")
        Dim visto As Boolean, total As String = Nothing
        ' While btnVerTicket's modal ticket view is open, the callback records whether Panel3 is
        ' visible and reads item 4 of the view's first ListBox. The Using disposes the timer after
        ' the click returns.
        Using Cerrar(Of Caja_Copas.frmVerTicket)(Sub(v)
                                         visto = panel.Visible
                                         total = CStr(v.Controls.OfType(Of ListBox)().First().Items(4))
                                     End Sub)
            Clic(Control(Of Button)(cobro, "btnVerTicket"))
        End Using
        ' Panel3 sits at the left edge, fits within the client width (allowing 1 pixel), and is
        ' hidden again once the view closes.
        Assert.Equal(0, panel.Left)
        Assert.True(visto)
        Assert.InRange(panel.Right, 0, cobro.ClientSize.Width + 1)
        Assert.Contains("100", total)
        Assert.False(panel.Visible)
    End Sub

    <Fact>
    Public Sub LaLupaCambiaLaCantidadDeLaLinea()
        Dim rejilla As New DataGridView
        rejilla.Columns.Add("nombre_item", "") : rejilla.Columns.Add("unidades_item", "")
        rejilla.Columns.Add("descuento_item", "") : rejilla.Columns.Add("precio", "")
        rejilla.Rows.Add("Café", "2", "0", "2.40")
        Using lupa As New frmLupa(New Point(0, 0), New Size(800, 600), rejilla.Rows(0), New TextBox)
            lupa.Show()
            ' CajaConFoco is invoked on the quantity box so that bt_5 writes there. Accepting sets
            ' DialogResult to OK and writes "5" back into the grid's own row, which stays readable
            ' after the form is disposed.
            Control(Of Button)(lupa, "btnCambiarCantidad").PerformClick()
            Dim cantidad = Control(Of TextBox)(lupa, "txtCantidad")
            GetType(frmLupa).GetMethod("CajaConFoco", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lupa, {cantidad, EventArgs.Empty})
            Control(Of Button)(lupa, "bt_5").PerformClick()
            Control(Of Button)(lupa, "btnAceptarCambios").PerformClick()
            Assert.Equal(DialogResult.OK, lupa.DialogResult)
        End Using
        Assert.Equal("5", rejilla.Rows(0).Cells("unidades_item").Value)
    End Sub

    <Fact>
    Public Sub LaObservacionTecleadaVaALaLineaElegida()
        Using observaciones As New FrmObservacionesCocina(New Point(0, 0), New Size(1008, 768), "3", "Sala", "7", "Ana", New TextBox)
            ' Application.ThreadException catches the error raised while loading during Show. The
            ' handler is removed right after, so it does not catch errors in later tests.
            Dim errorCarga As Exception = Nothing
            Dim manejador As Threading.ThreadExceptionEventHandler = Sub(s, e) errorCarga = e.Exception
            AddHandler Application.ThreadException, manejador
            observaciones.Show()
            RemoveHandler Application.ThreadException, manejador
            ' Las líneas de la venta se leen con SQL oculto (la Venta de 038): la carga se detiene ahí.
            Assert.NotNull(errorCarga)
            Dim lineas = Control(Of DataGridView)(observaciones, "grid_Detalles")
            ' A line named Café is added and made the current cell, so the typed "12" observation
            ' is attached to that product.
            lineas.Rows.Add()
            lineas.Rows(0).Cells("nombre_item").Value = "Café"
            lineas.CurrentCell = lineas.Rows(0).Cells("nombre_item")
            For Each tecla In {"bt_1", "bt_2"}
                Control(Of Button)(observaciones, tecla).PerformClick()
            Next
            Control(Of Button)(observaciones, "btnAceptarObs").PerformClick()
            Dim obs = Control(Of DataGridView)(observaciones, "gridObs")
            Assert.Equal("Café", obs.Rows(0).Cells("Producto_Obs").Value)
            Assert.Equal("12", obs.Rows(0).Cells("Observacion").Value)
        End Using
    End Sub

    <Fact>
    Public Sub ElCobroParcialCobraLasLineasPasadas()
        ' Controls are reached through Campo, which reads properties by name.
        Using parcial As New frmCobroParcial(New Point(0, 0), New Size(1008, 768), "Sala", "7", "Ana", empleado)
            ' Los nombres de sus controles son textos ocultos: se toman por sus campos.
            Dim pasadas = CType(Campo(parcial, "grid_Detalles_2"), DataGridView)
            pasadas.Rows.Add()
            ' A passed line worth 4.5 is enough for the modal frmCobrar opened by bt_cobrar to
            ' show FormatNumber(4.5, 2) as its total.
            pasadas.Rows(0).Cells(CType(Campo(parcial, "TotalConDescuento_2"), DataGridViewColumn).Index).Value = "4.5"
            Dim total As String = Nothing
            Using Cerrar(Of frmCobrar)(Sub(c) total = Control(Of TextBox)(c, "txtTotalVenta").Text)
                Clic(CType(Campo(parcial, "bt_cobrar"), Button))
            End Using
            Assert.Equal(FormatNumber(4.5, 2), total)
        End Using
    End Sub

    ''' <summary>
    ''' GetProperty looks for public and non-public instance properties. If the name is absent it
    ''' returns Nothing, and GetValue then throws.
    ''' </summary>
    Private Shared Function Campo(formulario As Object, nombre As String) As Object
        Return formulario.GetType().GetProperty(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(formulario)
    End Function

    ''' <summary>El clic de un botón, como el del ratón (también en una ventana que no se ha mostrado).</summary>
    Private Shared Sub Clic(boton As Button)
        ' Button.PerformClick only raises Click when the button can be selected, so OnClick is
        ' called directly to click on a form that was never shown.
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(boton, {EventArgs.Empty})
    End Sub

    ''' <summary>Mientras corre, cada ventana modal del tipo que aparece pasa por la acción y se cierra.</summary>
    Private Shared Function Cerrar(Of T As Form)(accion As Action(Of T)) As Timer
        ' Each 300 ms tick passes every open modal form of type T to the action and then closes
        ' it, which ends its ShowDialog. The caller must dispose the returned timer to stop it.
        Dim temporizador As New Timer With {.Interval = 300}
        AddHandler temporizador.Tick, Sub()
                                          For Each v In Application.OpenForms.OfType(Of T).Where(Function(f) f.Modal).ToList()
                                              accion(v)
                                              v.Close()
                                          Next
                                      End Sub
        temporizador.Start()
        Return temporizador
    End Function

    Private Shared Sub Invocar(formulario As Object, metodo As String, argumento As Object)
        ' Only non-public instance methods with a (sender, argument) signature fit, because the
        ' form itself is passed as the sender.
        formulario.GetType().GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(formulario, New Object() {formulario, argumento})
    End Sub
End Class

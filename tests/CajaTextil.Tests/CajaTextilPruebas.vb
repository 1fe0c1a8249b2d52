' Drives the till form frm_Caja, and the windows it opens, against a fresh database for each test,
' calling its private handlers by reflection instead of sending real keys or clicks. The
' constructor seeds one product (code 10, barcode 8410001, price 12.5) that most tests sell, and
' Dispose closes every open form before closing the connection. AbrirCaja has to run before
' anything reads GlobalState: it shows the till, checks the load failure it expects, and fixes
' DecimalPlaces. Modal windows are answered by AlAparecer timers, which must already be running,
' inside a Using, before the click that opens the modal.
Imports Caja_Textil
Imports Billing

''' <summary>
''' Los trabajos de 059_CajaTextil sobre la base de prueba: la caja (frm_Caja) como la abre el arranque y sus ventanas
''' como las abre la caja. Al cargarse, la caja lee sus ajustes con SQL oculto (StringTable) y se detiene ahí: las
''' pruebas la muestran y siguen, como el arranque, que muestra el error y deja la ventana abierta.
''' </summary>
Public Class CajaTextilPruebas
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts with its own connection and
    ''' database and shares no rows with other tests.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub New()
        ' In the sale tests, one unit of this row gives TOTAL_CON_IVA 12.5, the same as pvp, so
        ' the assertions treat the stored price as already including VAT.
        Ejecutar(conexion, "INSERT INTO prod (codigo, nombre, codbarras, pvp, stock, iva, Talla, Color, Borrado) VALUES (10, 'Camisa', '8410001', 12.5, 4, 21, '', '', 0)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy of the open forms first, because closing a form removes it from
        ' Application.OpenForms while the loop is still running.
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList() : ventana.Close() : Next
        conexion.Close()
    End Sub

    Private Function AbrirCaja() As frm_Caja
        ' The same connection object goes to the form and to both helpers, and
        ' AbrirLaCajaTomaLaConexionYElNombreDeLaBase checks that it becomes
        ' GlobalState.Connection.
        Dim caja As New frm_Caja(conexion, "C", "P", New Utilidades.Colorear(conexion, "C", "P", "CajaTextil"), New Utilidades.Redimensionar(conexion, "C", "P"), "Español")
        ' La carga lee los ajustes con SQL oculto (GlobalState.LoadSettings) y se detiene: como en el arranque, el error
        ' va al manejador de errores y la ventana sigue abierta.
        Dim errorCarga As Exception = Nothing
        ' The lambda only stores the exception in the captured local, so the failure raised inside
        ' Show is recorded here and does not end the test.
        Dim manejador As Threading.ThreadExceptionEventHandler = Sub(s, e) errorCarga = e.Exception
        AddHandler Application.ThreadException, manejador
        caja.Show()
        ' The handler is attached only while Show runs, so errors raised in later steps are not
        ' recorded in errorCarga.
        RemoveHandler Application.ThreadException, manejador
        ' Asserting the exact type makes every test fail if loading starts to succeed or fails in
        ' some other way.
        Assert.IsType(Of NullReferenceException)(errorCarga)
        ' Los decimales de la moneda se leen después (LoadCurrency, sin fila de Monedas: dos).
        GlobalState.DecimalPlaces = 2
        Return caja
    End Function

    Private Sub Teclear(control As Control, manejador As String, formulario As Object, Optional tecla As Char = ChrW(Keys.Enter))
        ' Only non-public instance methods are found, so a misspelt or public handler gives
        ' Nothing and Invoke then throws; the handler gets the control as sender and Enter as the
        ' default key.
        Dim metodo = formulario.GetType().GetMethod(manejador, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        metodo.Invoke(formulario, {control, New KeyPressEventArgs(tecla)})
    End Sub

    ''' <summary>Mientras corre, cada ventana modal del tipo que aparece pasa por la acción.</summary>
    Private Function AlAparecer(Of T As Form)(accion As Action(Of T)) As Timer
        ' A Windows Forms timer ticks on the UI thread, and that thread keeps pumping messages
        ' while ShowDialog is open, so the tick can reach a modal that blocks the click which
        ' opened it.
        Dim temporizador As New Timer With {.Interval = 300}
        AddHandler temporizador.Tick, Sub()
                                          ' Every tick acts on every open modal of type T, and
                                          ' ToList copies them because the action may close them;
                                          ' the action has to close the window, or it runs again
                                          ' every 300 ms.
                                          For Each v In Application.OpenForms.OfType(Of T).Where(Function(f) f.Modal).ToList()
                                              accion(v)
                                          Next
                                      End Sub
        temporizador.Start()
        ' The caller puts the timer in a Using block, and disposing a Windows Forms timer stops
        ' it, so the watching ends with the block.
        Return temporizador
    End Function

    <Fact>
    Public Sub AbrirLaCajaTomaLaConexionYElNombreDeLaBase()
        Dim caja = AbrirCaja()
        ' Assert.Same checks reference identity: the global connection must be the exact object
        ' this class created.
        Assert.Same(conexion, GlobalState.Connection)
        Assert.Equal("SUITE", GlobalState.ClientCode)
        Assert.Equal("CP", GlobalState.CurrencyCode)
        Assert.NotNull(GlobalState.CurrentSale)
    End Sub

    <Fact>
    Public Sub ElCodigoDeBarrasLeidoVendeElProducto()
        Dim caja = AbrirCaja()
        Dim lector = Control(Of TextBox)(caja, "txtCodBarras")
        lector.Text = "8410001"
        ' A known barcode clears the box and writes one line for product 10 with a total of 12.5
        ' (1 × 12.5); the amount due shows 12.5 with two decimals.
        Teclear(lector, "OnBarcodeKeyPress", caja)
        Assert.Equal("", lector.Text)
        Assert.Equal(12.5, Valor(conexion, "SELECT TOTAL_CON_IVA FROM Factura_Temp WHERE CODIGO = '10'"))
        Assert.Equal(FormatNumber(12.5, GlobalState.DecimalPlaces), Control(Of TextBox)(caja, "CajaText_Pago").Text)
        ' An unknown barcode leaves its text in the box and only changes the product label.
        lector.Text = "999"
        Teclear(lector, "OnBarcodeKeyPress", caja)
        Assert.Equal("999", lector.Text)
        Assert.Equal("Producto no encontrado", Control(Of Label)(caja, "lblNomProd").Text)
    End Sub

    <Fact>
    Public Sub LaCantidadTecleadaVendeEsasUnidades()
        Dim caja = AbrirCaja()
        Dim cantidad = Control(Of TextBox)(caja, "txtCantidad")
        Control(Of Label)(caja, "lblNomProd").Tag = New GlobalState.Product("10", "Camisa", "8410001", "", "", 12.5, 4, 0, 21, False, "", "", "", 12.5, 4)
        cantidad.Text = "3"
        Teclear(cantidad, "OnQuantityKeyPress", caja)
        Assert.Equal(3.0, Valor(conexion, "SELECT CANTIDAD_VENDIDA FROM Factura_Temp WHERE LINEA = 1"))
        Assert.Equal(37.5, Valor(conexion, "SELECT TOTAL_CON_IVA FROM Factura_Temp WHERE LINEA = 1"))
    End Sub

    <Fact>
    Public Sub ConLaCantidadVaciaElIntroNoVendeNiFalla()
        Dim caja = AbrirCaja()
        Dim cantidad = Control(Of TextBox)(caja, "txtCantidad")
        Control(Of Label)(caja, "lblNomProd").Tag = New GlobalState.Product("10", "Camisa", "8410001", "", "", 12.5, 4, 0, 21, False, "", "", "", 12.5, 4)
        cantidad.Text = ""
        ' If the handler throws, Invoke raises TargetInvocationException and the test fails, so
        ' passing here means an empty quantity neither throws nor writes a line.
        Teclear(cantidad, "OnQuantityKeyPress", caja)
        Assert.Equal(0L, Valor(conexion, "SELECT COUNT(*) FROM Factura_Temp"))
    End Sub

    <Fact>
    Public Sub ElUsuarioTecleadoPoneSuClienteEnLaVenta()
        ' The typed user 'ana' has ID 7 in Empleados, and customer 7 then fills the box as name
        ' plus surname, while the Tag holds code 7 as a Long.
        Ejecutar(conexion, "INSERT INTO Empleados (Usuario, Nombre, Apellidos, ID) VALUES ('ana', 'Ana', 'Gil', 7)")
        Ejecutar(conexion, "INSERT INTO Clientes (CODIGO, nombre, Apellidos, cif) VALUES (7, 'Lucía', 'Mar', '123X')")
        Dim caja = AbrirCaja()
        Dim nombre = Control(Of TextBox)(caja, "txtnomCliente")
        nombre.Text = "ana"
        Teclear(nombre, "OnCustomerNameKeyPress", caja)
        Assert.Equal("Lucía Mar", nombre.Text)
        Assert.Equal(7L, nombre.Tag)
    End Sub

    <Fact>
    Public Sub ElCobroConLaFormaDePagoF1DevuelveElCambioYCierraLaVenta()
        ' The test expects F1 to choose 'Efectivo', whose code 2 is what gets stored in
        ' Ventas_Cerradas.
        Ejecutar(conexion, "INSERT INTO FormasDePago (codigo_forma_pago, nombre_forma_pago, descripcion, activo) VALUES (2, 'Efectivo', '', 1), (3, 'Tarjeta', '', 1)")
        AbrirCaja()
        ' The sale is expected to close under this number (NumVenta = 5); the change is 20 − 15.5
        ' = 4.5.
        GlobalState.MaxRecords = 5
        Dim cobro As New frmCobrar(Point.Empty, New Size(800, 520), 15.5, ValueHolder.Value, False, Date.Today, False, Nothing)
        cobro.Show()
        Pulsar(cobro, "HandleShortcutKeyDown", New KeyEventArgs(Keys.F1))
        Control(Of TextBox)(cobro, "txtEntrega").Text = "20"
        Control(Of Button)(cobro, "cmdTerminarVenta").PerformClick()
        Assert.Equal(DialogResult.OK, cobro.DialogResult)
        Assert.Equal("Efectivo", cobro.FormaPago)
        Assert.Equal(4.5, cobro.Devolucion)
        Assert.Equal("2", Valor(conexion, "SELECT FormaPago FROM Ventas_Cerradas WHERE NumVenta = 5"))
    End Sub

    <Fact>
    Public Sub SinEntregaSuficienteNoSeCobra()
        Ejecutar(conexion, "INSERT INTO FormasDePago (codigo_forma_pago, nombre_forma_pago, descripcion, activo) VALUES (2, 'Efectivo', '', 1)")
        AbrirCaja()
        Dim cobro As New frmCobrar(Point.Empty, New Size(800, 520), 15.5, ValueHolder.Value, False, Date.Today, False, Nothing)
        cobro.Show()
        Pulsar(cobro, "HandleShortcutKeyDown", New KeyEventArgs(Keys.F1))
        Control(Of TextBox)(cobro, "txtEntrega").Text = "10"
        ' CerrarModales dismisses any window the click opens; 10 is less than 15.5, so the form
        ' stays visible and no closed sale is written.
        Using CerrarModales()
            Control(Of Button)(cobro, "cmdTerminarVenta").PerformClick()
        End Using
        Assert.True(cobro.Visible)
        Assert.Equal(0L, Valor(conexion, "SELECT COUNT(*) FROM Ventas_Cerradas"))
    End Sub

    <Fact>
    Public Sub ElCobroConArreglosSeAbreConLaCajaSinCerrarYMarcaLaRecogidaConGuion()
        AbrirCaja()
        ' An open register row (NULL closing date) for the current register; with it the pickup
        ' box stays unchecked, and after the update to '-' a new frmCobrar opened with True checks
        ' it.
        Ejecutar(conexion, "INSERT INTO Cajas (codigo_caja, fecha_cierre_caja) VALUES (?, NULL)", GlobalState.CashRegisterId)
        ' La recogida no está entre los controles que se muestran: se lee su casilla.
        Dim recogida = Function(cobro As frmCobrar) CType(GetType(frmCobrar).GetProperty("chk_Recogida", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(cobro), CheckBox).Checked
        Assert.False(recogida(New frmCobrar(Point.Empty, New Size(800, 520), 15.5, ValueHolder.Value, False, Date.Today, True, Nothing)))
        Ejecutar(conexion, "UPDATE Cajas SET fecha_cierre_caja = '-'")
        Assert.True(recogida(New frmCobrar(Point.Empty, New Size(800, 520), 15.5, ValueHolder.Value, False, Date.Today, True, Nothing)))
    End Sub

    <Fact>
    Public Sub LaTablaDeTallasYColoresMuestraPreciosYEligeLaCelda()
        ' The selected entry checked below (size 40, C40R) comes from column 1 of row 0, so column
        ' 0 of that row belongs to size 38, whose Stock is 2.
        Ejecutar(conexion, "INSERT INTO T_Tallas_color (Cod_Producto, Codigo, Talla, Color, FABRICANDO, entregado_Almacen, Stock, PVU) VALUES (10, 'C38R', 38, 1, 3, 2, 2, 14), (10, 'C40R', 40, 1, 6, 5, 5, 15)")
        Ejecutar(conexion, "INSERT INTO T_colores (COD_Color, Color, Color_ole, activo, cod_producto) VALUES (1, 'Rojo', '255', 1, 10)")
        AbrirCaja()
        Dim prod As New GlobalState.Product("10", "Camisa", "8410001", "", "", 12.5, 4, 0, 21, False, "", "", "", 12.5, 4)
        Dim tallas As New frmTallaColor(Point.Empty, New Size(800, 600), prod)
        tallas.Show()
        Dim rejilla = Control(Of DataGridView)(tallas, "gridTCInfo")
        Assert.Equal(2.0, CDbl(rejilla.Item(0, 0).Value))
        Pulsar(tallas, "btMuestraPrecios_Click")
        Assert.Equal(6.0, CDbl(rejilla.Item(1, 0).Value))
        ' CurrentCell and the event arguments both point at cell (1, 0), so whichever one the
        ' handler reads gives size 40.
        rejilla.CurrentCell = rejilla.Item(1, 0)
        Pulsar(tallas, "gridTCInfo_CellClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Equal("40", tallas._selectedEntry.Talla)
        Assert.Equal("C40R", tallas._selectedEntry.Source)
    End Sub

    <Fact>
    Public Sub LaCeldaDeUnProductoConUnPedidoSinFechaDeLlegadaLoElige()
        Ejecutar(conexion, "INSERT INTO T_Tallas_color (Cod_Producto, Codigo, Talla, Color, FABRICANDO, entregado_Almacen, Stock, PVU) VALUES (10, 'C38R', 38, 1, 3, 2, 2, 14)")
        Ejecutar(conexion, "INSERT INTO T_colores (COD_Color, Color, Color_ole, activo, cod_producto) VALUES (1, 'Rojo', '255', 1, 10)")
        ' An order for product 10 with no expected arrival and 8 packages; choosing the cell still
        ' selects C38R, and the ordered-units box shows 0.
        Ejecutar(conexion, "INSERT INTO arc_gestion_compras (par_cod_empresa, par_f_prev_llegada, PAR_NUm_bultos) VALUES (10, NULL, 8)")
        AbrirCaja()
        Dim tallas As New frmTallaColor(Point.Empty, New Size(800, 600), New GlobalState.Product("10", "Camisa", "8410001", "", "", 12.5, 4, 0, 21, False, "", "", "", 12.5, 4))
        tallas.Show()
        Dim rejilla = Control(Of DataGridView)(tallas, "gridTCInfo")
        rejilla.CurrentCell = rejilla.Item(0, 0)
        Pulsar(tallas, "gridTCInfo_CellClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("C38R", tallas._selectedEntry.Source)
        Assert.Equal("0", Control(Of TextBox)(tallas, "txt_unidadesPed").Text)
    End Sub

    <Fact>
    Public Sub SinColoresPulsarLaCabeceraDeUnaTallaNoEligeNada()
        Ejecutar(conexion, "INSERT INTO T_Tallas_color (Cod_Producto, Codigo, Talla, Color, FABRICANDO, entregado_Almacen, Stock, PVU) VALUES (10, 'C38R', 38, 1, 3, 2, 2, 14)")
        AbrirCaja()
        Dim tallas As New frmTallaColor(Point.Empty, New Size(800, 600), New GlobalState.Product("10", "Camisa", "8410001", "", "", 12.5, 4, 0, 21, False, "", "", "", 12.5, 4))
        tallas.Show()
        ' Row index −1 is the column header in DataGridViewCellEventArgs; with no T_colores rows,
        ' clicking it leaves _selectedEntry as Nothing.
        Pulsar(tallas, "gridTCInfo_CellClick", New DataGridViewCellEventArgs(0, -1))
        Assert.Null(tallas._selectedEntry)
    End Sub

    <Fact>
    Public Sub ElTicketRegaloDeLaUltimaVentaSeImprimeSinPrecios()
        Dim archivo = IO.Path.Combine(Carpeta(), "impresora.txt")
        ' The printed ticket is read back from the file named by this variable.
        Environment.SetEnvironmentVariable("ARCHIVO_IMPRESORA", archivo)
        Dim caja = AbrirCaja()
        Control(Of TextBox)(caja, "txtCodBarras").Text = "8410001"
        Teclear(Control(Of TextBox)(caja, "txtCodBarras"), "OnBarcodeKeyPress", caja)
        Dim ultima As New frmUltimaVenta(Point.Empty, 12.5, 20, 7.5, "Efectivo", GlobalState.MaxRecords, Point.Empty, New Size(500, 400))
        ultima.Show()
        ' The print button of the modal gift ticket is clicked from the timer, because
        ' cmdImpTicketRegalo blocks until that window closes.
        Using AlAparecer(Of frmTicketRegalo)(Sub(t) t.cmdImprimir.PerformClick())
            Control(Of Button)(ultima, "cmdImpTicketRegalo").PerformClick()
        End Using
        Dim impreso = IO.File.ReadAllText(archivo)
        Assert.Contains("1 x 10", impreso)
        ' '1 x 10' is the quantity and the code of the one product sold; with no '12' in the text,
        ' its price 12.5 is not printed.
        Assert.DoesNotContain("12", impreso)
    End Sub

    <Fact>
    Public Sub ElClienteConDeudaLaAvisa()
        Ejecutar(conexion, "INSERT INTO Empleados (Usuario, Nombre, Apellidos, ID) VALUES ('ana', 'Ana', 'Gil', 7)")
        Ejecutar(conexion, "INSERT INTO Clientes (CODIGO, nombre, Apellidos, cif) VALUES (7, 'Lucía', 'Mar', '123X')")
        ' Outstanding debt for customer 7 is (50 − 20) + (10 − 0) = 40, and the dialog has to show
        ' it formatted like ImporteFormateado(40).
        Ejecutar(conexion, "INSERT INTO Deudas (CodCliente, Importe, Pagado) VALUES (7, 50, 20), (7, 10, 0)")
        Dim caja = AbrirCaja()
        Dim nombre = Control(Of TextBox)(caja, "txtnomCliente")
        nombre.Text = "ana"
        Dim deuda As String = Nothing
        ' The action reads the amount and closes the dialog, so the next tick does not read it
        ' again and the key handler can return.
        Using AlAparecer(Of frmInfoDeuda)(Sub(d)
                                              deuda = Control(Of TextBox)(d, "lblDeudaCliente").Text
                                              d.Close()
                                          End Sub)
            Teclear(nombre, "OnCustomerNameKeyPress", caja)
        End Using
        Assert.Equal(Module1.ImporteFormateado(40), deuda)
    End Sub

    <Fact>
    Public Sub DevolucionEnElMenuDeOpcionesAbreElAbono()
        Dim caja = AbrirCaja()
        Dim abono As frmAbonoVenta = Nothing
        ' The outer timer answers the options menu and the inner one answers the credit-note
        ' window that the menu opens; both must be running before the click, because each modal
        ' blocks until it is closed.
        Using AlAparecer(Of frmOpcionesCaja)(Sub(o) o.cmdDevolucion.PerformClick())
            Using AlAparecer(Of frmAbonoVenta)(Sub(a)
                                                   abono = a
                                                   a.Close()
                                               End Sub)
                Control(Of Button)(caja, "cmdOpcionesCaja").PerformClick()
            End Using
        End Using
        Assert.NotNull(abono)
        ' The credit note must work on the same sale object as the till, not on a copy.
        Assert.Same(GlobalState.CurrentSale, abono.obj_Venta)
    End Sub

    <Fact>
    Public Sub ElAbonoSeVeEnteroYDevuelveLasUnidadesTecleadas()
        Dim caja = AbrirCaja()
        Dim dentro As Boolean, panelUnidades As Boolean, abonadas As Object = Nothing, quedan As Object = Nothing
        Using AlAparecer(Of frmOpcionesCaja)(Sub(o) o.cmdDevolucion.PerformClick())
            Using AlAparecer(Of frmAbonoVenta)(
                Sub(a)
                    ' Each named control's screen rectangle is mapped back into the form's
                    ' coordinates and must lie inside the form's client area.
                    dentro = {"grid_Detalles", "grid_Detalles_abono", "cmdAceptar", "cmdCancelar"}.All(
                        Function(n) a.ClientRectangle.Contains(a.RectangleToClient(Control(Of Control)(a, n).RectangleToScreen(Control(Of Control)(a, n).ClientRectangle))))
                    Dim venta = Control(Of DataGridView)(a, "grid_Detalles")
                    ' A row with 3 units is added; returning 2 must put 2 in the credit grid and
                    ' leave 1 (3 − 2) in the sale grid.
                    venta.Rows.Add()
                    venta.Rows(0).Cells("UNIDADES").Value = 3
                    Pulsar(a, "DetallesCellClick", New DataGridViewCellEventArgs(0, 0))
                    panelUnidades = Control(Of Panel)(a, "frUnidadesDevolucion").Visible
                    Dim unidades = Control(Of TextBox)(a, "txtUnidades")
                    unidades.Text = "2"
                    Teclear(unidades, "txtUnidades_KeyPress", a)
                    abonadas = Control(Of DataGridView)(a, "grid_Detalles_abono").Rows(0).Cells("Unidades").Value
                    quedan = venta.Rows(0).Cells("UNIDADES").Value
                    a.Close()
                End Sub)
                Control(Of Button)(caja, "cmdOpcionesCaja").PerformClick()
            End Using
        End Using
        Assert.True(dentro)
        Assert.True(panelUnidades)
        Assert.Equal(2.0, CDbl(abonadas))
        Assert.Equal(1.0, CDbl(quedan))
    End Sub

    <Fact>
    Public Sub BorrarEnLasOpcionesAnulaLaVentaEnCurso()
        Dim caja = AbrirCaja()
        Control(Of TextBox)(caja, "txtCodBarras").Text = "8410001"
        Teclear(Control(Of TextBox)(caja, "txtCodBarras"), "OnBarcodeKeyPress", caja)
        ' After one unit has been sold, Borrar in the options menu must empty both Factura_Temp
        ' and the till's grid.
        Using AlAparecer(Of frmOpcionesCaja)(Sub(o) o.cmdBorrar.PerformClick())
            Control(Of Button)(caja, "cmdOpcionesCaja").PerformClick()
        End Using
        Assert.Equal(0L, Valor(conexion, "SELECT COUNT(*) FROM Factura_Temp"))
        Assert.Equal(0, Control(Of DataGridView)(caja, "grid_Detalles").Rows.Count)
    End Sub

    <Fact>
    Public Sub ElCodigoTecleadoConEnterVendeElProducto()
        Dim caja = AbrirCaja()
        Dim codigo = Control(Of TextBox)(caja, "txtCod")
        codigo.Text = "10"
        ' Typing code 10 with Enter sells the product like the barcode does, for a total of 12.5.
        Teclear(codigo, "txtCod_KeyPress", caja)
        Assert.Equal(12.5, Valor(conexion, "SELECT TOTAL_CON_IVA FROM Factura_Temp WHERE CODIGO = '10'"))
    End Sub

    <Fact>
    Public Sub CuentaLasVentasActivasDelUsuario()
        ' Of the three rows, only the first has both Cerrado NULL and Pagado 0, and the expected
        ' count is 1.
        Ejecutar(conexion, "INSERT INTO venta (Cerrado, Devuelto, Abono, primerEstado, Pagado, usuarioID, Desarrollo) VALUES (NULL, 'False', 'False', 'FINALIZAR', 0, '', ''), (NULL, 'False', 'False', 'FINALIZAR', 1, '', ''), ('S', 'False', 'False', 'FINALIZAR', 0, '', '')")
        AbrirCaja()
        Assert.Equal(1, GlobalState.CurrentSale.ObtenerCantidadVentasActivas(GlobalState.Connection2))
    End Sub

    <Fact>
    Public Sub LaBanderaAbreLaConfiguracionRegional()
        Dim caja = AbrirCaja()
        ' OnClick raises the PictureBox's Click event as a real click would, and exactly one
        ' regional-settings form must then be open.
        Control(Of PictureBox)(caja, "Bandera").GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Control(Of PictureBox)(caja, "Bandera"), {EventArgs.Empty})
        Assert.Single(Application.OpenForms.OfType(Of ConfRegional.frm_Principal))
    End Sub
End Class

''' <summary>
''' La venta en la caja de estética (Inicio.exe Caja): los artículos pasan a la venta desde sus botones, el cobro de
''' estética la cobra y la caja la graba; las opciones de la caja (ventana de 059) se abren con el estado que leen.
''' </summary>
Public Class CajaVentaPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly caja As frm_Caja

    Public Sub New()
        ' Two decimals match the FormatNumber(..., 2) used by every amount assertion.
        Ejecutar(conexion, "INSERT INTO ConfiguracionRegional (Decimales) VALUES (2)")
        ' Two active services at 12.5 and 30, both at tax 21; every test sells from these.
        Ejecutar(conexion, "INSERT INTO servicios (idServicio, descripcion, precio, impuesto, coste, activo) VALUES (1, 'Corte', 12.5, 21, 0, 1)")
        Ejecutar(conexion, "INSERT INTO servicios (idServicio, descripcion, precio, impuesto, coste, activo) VALUES (2, 'Tinte', 30, 21, 0, 1)")
        ' Como el arranque: la fila de Pantallas del equipo, sin medidas, da a la caja el tamaño de la pantalla.
        Ejecutar(conexion, "INSERT INTO Pantallas (disco) VALUES ('C1')")
        ' Each test gets a new caja on a new database; Dispose releases it and closes the
        ' connection.
        caja = New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
        caja.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        caja.Dispose()
        conexion.Close()
    End Sub

    ''' <summary>Pulsa en el panel táctil de la caja el botón del artículo con ese texto.</summary>
    Private Sub PulsarArticulo(texto As String)
        ' Find searches every nesting level for the panel's cmdBoton buttons; First takes the
        ' first whose text starts with the given name and throws if there is none.
        Dim boton = Control(Of PanelTactil2017.PanelTactil)(caja, "PanelItems").Controls.Find("cmdBoton", True).Cast(Of Button).First(Function(b) b.Text.StartsWith(texto))
        boton.PerformClick()
    End Sub

    <Fact>
    Public Sub LosServiciosPulsadosSonLineasDeLaVenta()
        ' The services button is pressed first so the panel offers the Corte and Tinte buttons.
        Pulsar(caja, "cmdServicios_Click")
        PulsarArticulo("Corte")
        PulsarArticulo("Tinte")
        Dim lineas = Control(Of DataGridView)(caja, "grid_Detalles").Rows
        Assert.Equal(2, lineas.Count)
        ' 12.5 + 30 = 42.5 is the amount to pay.
        Assert.Equal(FormatNumber(42.5, 2), Control(Of TextBox)(caja, "CajaText_Pago").Text)
    End Sub

    <Fact>
    Public Sub ElCobroDeEsteticaCobraLaVentaYLaCajaLaGraba()
        ' A payment method with code 1, whose name the saved invoice is expected to carry.
        Ejecutar(conexion, "INSERT INTO FormasDePago (codigo_forma_pago, nombre_forma_pago, activo) VALUES (1, 'Efectivo', 1)")
        Pulsar(caja, "cmdServicios_Click")
        PulsarArticulo("Corte")
        PulsarArticulo("Tinte")
        ' En el cobro se entregan 50 con su teclado y se termina la venta.
        Dim cambio As String = ""
        ' The cobro window opens while cmdTerminarVenta_Click is still running, so a timer acts on
        ' it from inside the modal loop.
        Dim cobrar As New Timer With {.Interval = 300}
        AddHandler cobrar.Tick,
            Sub()
                For Each cobro In Application.OpenForms.OfType(Of frmCobrar_Estetica)().ToList()
                    ' Stopped on the first window found, so the entry and finish happen only once.
                    cobrar.Stop()
                    For Each tecla In {"Button5", "Button10"}
                        Control(Of Button)(cobro, tecla).PerformClick()
                    Next
                    ' The change is read before finishing, while the cobro window still exists.
                    cambio = Control(Of TextBox)(cobro, "txtCambio").Text
                    Control(Of Button)(cobro, "cmdTerminarVenta").PerformClick()
                Next
            End Sub
        cobrar.Start()
        Pulsar(caja, "cmdTerminarVenta_Click")
        cobrar.Dispose()
        ' 50 handed over minus 42.5 leaves 7.5 change.
        Assert.Equal(FormatNumber(7.5, 2), cambio)
        Assert.Equal("1|Efectivo", String.Join("|", Valor(conexion, "SELECT Cab_NumFactura FROM facturas_cabecera"), Valor(conexion, "SELECT Cab_FormaPago FROM facturas_cabecera")))
        ' The lines of invoice 1 add up to 12.5 + 30.
        Assert.Equal(42.5, Valor(conexion, "SELECT SUM(CANTIDAD * PRECIO) FROM DETFACTURAS WHERE NUMFACTURA = 1"))
        ' La caja empieza otra venta.
        Assert.Equal(0, Control(Of DataGridView)(caja, "grid_Detalles").Rows.Count)
        ' La última venta (ventana de 059) muestra los importes con los decimales de la caja.
        Dim ultima = Application.OpenForms.OfType(Of Caja_Textil.frmUltimaVenta)().Single()
        ' Total, amount handed and change, 42.5, 50 and 7.5, formatted with the caja's two
        ' decimals.
        Assert.Equal(String.Join("|", FormatNumber(42.5, 2), FormatNumber(50, 2), FormatNumber(7.5, 2)), String.Join("|", Control(Of TextBox)(ultima, "txtTotal").Text, Control(Of TextBox)(ultima, "txtEntrega").Text, Control(Of TextBox)(ultima, "txtCambio").Text))
        ' Closed here so later checks of the open forms do not find this window.
        ultima.Close()
    End Sub

    <Fact>
    Public Sub IntroEnLaEntregaCobraElTotalEnEfectivo()
        Pulsar(caja, "cmdServicios_Click")
        PulsarArticulo("Corte")
        Dim intro = AlAbrirse(
            Sub(cobro)
                Dim entrega = Control(Of TextBox)(cobro, "txtEntrega")
                ' OnKeyPress is protected, so it is invoked by reflection to raise the text box's
                ' KeyPress with Enter.
                GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(entrega, {New KeyPressEventArgs(ChrW(Keys.Enter))})
                ' Si Intro no cobró, el cobro se cierra sin cobrar.
                If Not cobro.IsDisposed Then cobro.Close()
            End Sub, NameOf(frmCobrar_Estetica))
        Pulsar(caja, "cmdTerminarVenta_Click")
        intro.Dispose()
        ' Last-sale windows left open are closed before the database is checked.
        For Each ultima In Application.OpenForms.OfType(Of Caja_Textil.frmUltimaVenta)().ToList()
            ultima.Close()
        Next
        ' UCase makes the comparison independent of how the payment name is capitalised.
        Assert.Equal("EFECTIVO", UCase(CStr(Valor(conexion, "SELECT Cab_FormaPago FROM facturas_cabecera"))))
    End Sub

    <Fact>
    Public Sub LaLupaMuestraLaLineaPulsadaYCerrarLaCierra()
        Pulsar(caja, "cmdServicios_Click")
        PulsarArticulo("Corte")
        ' vista holds the four labels joined by "|"; seguiaAbierta records whether the magnifier
        ' survived its exit button.
        Dim vista As String = "", seguiaAbierta As Boolean
        Dim mirar As New Timer With {.Interval = 300}
        AddHandler mirar.Tick,
            Sub()
                For Each lupa In Application.OpenForms.OfType(Of frmLupa)().ToList()
                    ' Si CERRAR no la cerró, la prueba la cierra y falla.
                    If vista <> "" Then seguiaAbierta = True : lupa.Dispose() : Continue For
                    vista = String.Join("|", {"lblCantidad", "lblNomProducto", "lblPrecioUnit", "lblTotal"}.Select(Function(n) Control(Of Label)(lupa, n).Text))
                    Control(Of Button)(lupa, "bt_salir_lupa").PerformClick()
                Next
            End Sub
        mirar.Start()
        Dim lineas = Control(Of DataGridView)(caja, "grid_Detalles")
        ' Clicking the nombre_item cell of row 0, the Corte line, opens the magnifier.
        Pulsar(caja, "grid_Detalles_CellClick", New DataGridViewCellEventArgs(lineas.Columns("nombre_item").Index, 0))
        mirar.Dispose()
        ' One Corte at 12.5 gives quantity 1, unit price 12.5 and total 12.5; CStr writes 12.5
        ' with the current culture's decimal separator, as the labels must.
        Assert.Equal("1|Corte|" & CStr(12.5) & "|" & CStr(12.5), vista)
        Assert.False(seguiaAbierta)
    End Sub

    <Fact>
    Public Sub UnValeMenorQueElTotalSeDescuentaElDiaQueCaduca()
        ' The vales table is created by this test alone.
        Ejecutar(conexion, "CREATE TABLE vales (num_id INTEGER, importe DOUBLE, fecha_caducidad DATETIME, num_factura INTEGER)")
        ' Voucher 7, worth 20, expires today and carries invoice 0.
        Ejecutar(conexion, "INSERT INTO vales VALUES (7, 20, ?, 0)", Date.Today)
        Pulsar(caja, "cmdServicios_Click")
        PulsarArticulo("Tinte")
        Dim queda As String = ""
        Dim vale = AlAbrirse(
            Sub(cobro)
                ' Un aviso (vale rechazado) se cierra; el cobro se cierra sin cobrar.
                Dim avisos = AlAbrirse(Sub(aviso) aviso.Close(), "MessageBoxForm")
                Pulsar(cobro, "cmdapliVale_Click")
                ' Twenty digits with leading zeros for voucher number 7.
                Control(Of TextBox)(cobro, "txtnumVale").Text = "00000000000000000007"
                Pulsar(cobro, "aplicarVale")
                avisos.Dispose()
                ' The remaining total is read before the cobro is closed without charging.
                queda = Control(Of TextBox)(cobro, "txtTotal").Text
                cobro.Close()
            End Sub, NameOf(frmCobrar_Estetica))
        Pulsar(caja, "cmdTerminarVenta_Click")
        vale.Dispose()
        ' Tinte at 30 minus the 20 voucher leaves 10.
        Assert.Equal(FormatNumber(10, 2), queda)
    End Sub

    <Fact>
    Public Sub LaVentaADeberSeGrabaConLaFormaDePagoDeuda()
        Ejecutar(conexion, "INSERT INTO Clientes (CODIGO, nombre) VALUES (7, 'Ana López')")
        Control(Of TextBox)(caja, "txtnomCliente").Text = "Ana"
        ' Enter in the name box looks up the typed partial name, which matches client 7.
        Pulsar(caja, "txtnomCliente_KeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
        Pulsar(caja, "cmdServicios_Click")
        PulsarArticulo("Corte")
        ' cmdDeuda finishes the sale as owed instead of paid.
        Dim deber = AlAbrirse(Sub(cobro) Control(Of Button)(cobro, "cmdDeuda").PerformClick(), NameOf(frmCobrar_Estetica))
        Pulsar(caja, "cmdTerminarVenta_Click")
        deber.Dispose()
        Dim ultima = Application.OpenForms.OfType(Of Caja_Textil.frmUltimaVenta)().Single()
        Dim mostrada As String = Control(Of Label)(ultima, "lblFormaPago").Text
        ultima.Close()
        Assert.Equal("Deuda", Valor(conexion, "SELECT Cab_FormaPago FROM facturas_cabecera"))
        ' EndsWith allows a caption before the payment name on the last-sale label.
        Assert.EndsWith("Deuda", mostrada)
    End Sub

    <Fact>
    Public Sub CadaVentaGrabadaLlevaElNumeroSiguiente()
        ' Two separate sales, each charged with the same keypad entry through Cobrar.
        For Each servicio In {"Corte", "Tinte"}
            Pulsar(caja, "cmdServicios_Click")
            PulsarArticulo(servicio)
            Cobrar("Button5", "Button10")
        Next
        ' The headers are expected to be numbered 1 and 2 in order of saving.
        Assert.Equal("1,2", String.Join(",", New OleDbCommand("SELECT Cab_NumVenta FROM facturas_cabecera ORDER BY Cab_NumVenta", conexion).ExecuteReader().Cast(Of Data.Common.DbDataRecord).Select(Function(r) r(0).ToString)))
    End Sub

    <Fact>
    Public Sub LasOpcionesDeLaCajaSeAbrenConSuConexion()
        Dim abierta As String = ""
        ' A timer watches for the options window while the click handler runs.
        Dim mirar As New Timer With {.Interval = 300}
        AddHandler mirar.Tick,
            Sub()
                For Each opciones In Application.OpenForms.OfType(Of Caja_Textil.frmOpcionesCaja)().ToList()
                    abierta = opciones.Text
                    opciones.Close()
                Next
            End Sub
        mirar.Start()
        Pulsar(caja, "cmdOpcionesCaja_Click")
        mirar.Dispose()
        ' Its title is read before closing it and must be "Opciones de caja".
        Assert.Equal("Opciones de caja", abierta)
    End Sub
    ''' <summary>Cobra la venta en el cobro de estética como lo haría quien lo usa: entrega con su teclado y termina.</summary>
    Private Sub Cobrar(ByVal ParamArray teclas() As String)
        ' Stopped on the first tick that finds a cobro, presses the keys in order, then finishes
        ' the sale.
        Dim cobrar As New Timer With {.Interval = 300}
        AddHandler cobrar.Tick,
            Sub()
                For Each cobro In Application.OpenForms.OfType(Of frmCobrar_Estetica)().ToList()
                    cobrar.Stop()
                    For Each tecla In teclas
                        Control(Of Button)(cobro, tecla).PerformClick()
                    Next
                    Control(Of Button)(cobro, "cmdTerminarVenta").PerformClick()
                Next
            End Sub
        cobrar.Start()
        Pulsar(caja, "cmdTerminarVenta_Click")
        cobrar.Dispose()
        ' Each sale leaves a last-sale window open; closing them keeps later Single() checks down
        ' to one window.
        For Each ultima In Application.OpenForms.OfType(Of Caja_Textil.frmUltimaVenta)().ToList()
            ultima.Close()
        Next
    End Sub

    <Fact>
    Public Sub BorrarQuitaLasLineasMarcadas()
        Pulsar(caja, "cmdServicios_Click")
        PulsarArticulo("Corte")
        PulsarArticulo("Tinte")
        Dim lineas = Control(Of DataGridView)(caja, "grid_Detalles")
        ' Pulsar la casilla Borrar de la primera línea la marca.
        Pulsar(caja, "grid_Detalles_CellClick", New DataGridViewCellEventArgs(lineas.Columns("borrar_item").Index, 0))
        Pulsar(caja, "cmd_Borrar_Click")
        Assert.Equal("Tinte", lineas.Rows.Cast(Of DataGridViewRow).Single().Cells("nombre_item").Value)
        ' With Corte gone, only Tinte's 30 remains to pay.
        Assert.Equal(FormatNumber(30, 2), Control(Of TextBox)(caja, "CajaText_Pago").Text)
    End Sub

    <Fact>
    Public Sub ElTopDeServiciosCuentaLoVendido()
        Pulsar(caja, "cmdServicios_Click")
        PulsarArticulo("Tinte")
        PulsarArticulo("Corte")
        PulsarArticulo("Tinte")
        ' The sale totals 30 + 12.5 + 30 = 72.5 and is charged through the cobro keypad.
        Cobrar("Button1", "Button10", "Button10")
        Pulsar(caja, "cmd_TopServicios_Click")
        Dim top = Control(Of DataGridView)(caja, "gridTops")
        Assert.True(Control(Of Panel)(caja, "frTop").Visible)
        ' Tinte was sold twice and Corte once, expected in that order as units and name.
        Assert.Equal("2 Tinte|1 Corte", String.Join("|", top.Rows.Cast(Of DataGridViewRow).Select(Function(f) f.Cells("unidadesTop").Value & " " & f.Cells("nombretop").Value)))
    End Sub

    <Fact>
    Public Sub ElClienteConDeudaSeAvisaAlPonerloEnElTicket()
        Ejecutar(conexion, "INSERT INTO Clientes (CODIGO, nombre) VALUES (7, 'Ana López')")
        ' 50 owed with 20 already paid.
        Ejecutar(conexion, "INSERT INTO Deudas (CodCliente, Importe, Pagado) VALUES (7, 50, 20)")
        Dim nombre = Control(Of TextBox)(caja, "txtnomCliente")
        nombre.Text = "Ana"
        Pulsar(caja, "txtnomCliente_KeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
        ' Enter replaces the partial name with the full name found for client 7.
        Assert.Equal("Ana López", nombre.Text)
        Assert.True(Control(Of Panel)(caja, "frDeuda").Visible)
        ' 50 - 20 = 30 still pending appears in txtImporteDeuda.
        Assert.Equal(FormatNumber(30, 2), Control(Of TextBox)(caja, "txtImporteDeuda").Text)
    End Sub

    <Fact>
    Public Sub ElDepositoACuentaSeCobraYQuedaPagado()
        Ejecutar(conexion, "INSERT INTO Clientes (CODIGO, nombre) VALUES (7, 'Ana López')")
        Dim nombre = Control(Of TextBox)(caja, "txtnomCliente")
        nombre.Text = "Ana"
        Pulsar(caja, "txtnomCliente_KeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
        Pulsar(caja, "cmdAddNuevoDeposito_Click")
        ' A deposit of 20 is typed, then Button4_Click charges it through the cobro with 20 handed
        ' over.
        Control(Of TextBox)(caja, "txtValDinDep").Text = "20"
        Dim cobrar As New Timer With {.Interval = 300}
        AddHandler cobrar.Tick,
            Sub()
                For Each cobro In Application.OpenForms.OfType(Of frmCobrar_Estetica)().ToList()
                    cobrar.Stop()
                    Control(Of TextBox)(cobro, "txtEntrega").Text = "20"
                    Control(Of Button)(cobro, "cmdTerminarVenta").PerformClick()
                Next
            End Sub
        cobrar.Start()
        Pulsar(caja, "Button4_Click")
        cobrar.Dispose()
        For Each ultima In Application.OpenForms.OfType(Of Caja_Textil.frmUltimaVenta)().ToList()
            ultima.Close()
        Next
        ' The client had no Deudas rows, so a sum of -20 means the deposit was recorded as 20 in
        ' the client's favour.
        Assert.Equal(-20.0, Valor(conexion, "SELECT SUM(Importe - Pagado) FROM Deudas WHERE CodCliente = 7"))
        ' No invoice header is written for a deposit.
        Assert.Null(Valor(conexion, "SELECT Cab_NumFactura FROM facturas_cabecera"))
    End Sub

    <Fact>
    Public Sub LaVentaSeVeSinDesplazarDentroDeLaVentanaYSigueEnSuSitioTrasCobrar()
        ' Families, then services, are opened so both panels and a sale line are on screen.
        Pulsar(caja, "cmdFamilias_Click")
        Pulsar(caja, "cmdServicios_Click")
        PulsarArticulo("Corte")
        Dim venta = {"grid_Detalles", "cmdFamilias", "cmdServicios", "cmdTerminarVenta", "panelSecciones", "PanelItems"}.Select(Function(n) Control(Of Control)(caja, n)).ToList()
        ' Every control must lie wholly inside the caja's client area; the message names any that
        ' does not.
        Assert.All(venta, Sub(c) Assert.True(caja.ClientRectangle.Contains(c.Bounds), c.Name & " " & c.Bounds.ToString))
        ' Visible siblings of the grid must end within the client width, so nothing needs
        ' horizontal scrolling.
        Assert.All(venta(0).Parent.Controls.Cast(Of Control).Where(Function(c) c.Visible), Sub(c) Assert.True(c.Right <= caja.ClientSize.Width, c.Name & " " & c.Bounds.ToString))
        ' Bounds are recorded as text for comparison after the sale.
        Dim sitio = String.Join(" ", venta.Select(Function(c) c.Bounds))
        ' Desplazada la caja, se cobra: la disposición sigue igual.
        DirectCast(venta(0).Parent.Parent, Panel).AutoScrollPosition = New Point(0, 600)
        Cobrar("Button5", "Button10")
        ' Scrolled back to the top so the bounds compare at the same offset as when recorded.
        DirectCast(venta(0).Parent.Parent, Panel).AutoScrollPosition = Point.Empty
        Assert.Equal(sitio, String.Join(" ", venta.Select(Function(c) c.Bounds)))
    End Sub

    <Fact>
    Public Sub CambioDeEmpleadoPoneElEmpleadoEnLaVenta()
        Ejecutar(conexion, "INSERT INTO empleados (ID, Nombre, Apellidos, Usuario) VALUES (3, 'Eva', 'Ruiz', 'eva')")
        Dim escribir As New Timer With {.Interval = 300}
        AddHandler escribir.Tick,
            Sub()
                ' The modal opened by the employee change gets 'eva' in its first text box and is
                ' accepted with OK.
                For Each modal In Application.OpenForms.Cast(Of Form).Where(Function(v) v.Modal).ToList()
                    modal.Controls.OfType(Of TextBox).First().Text = "eva"
                    modal.DialogResult = DialogResult.OK
                Next
            End Sub
        escribir.Start()
        Pulsar(caja, "cmd_CambioEmpleado_Click")
        escribir.Dispose()
        Pulsar(caja, "cmdServicios_Click")
        PulsarArticulo("Corte")
        ' The next line carries employee 3's name and surnames, joined with a space.
        Assert.Equal("Eva Ruiz", Control(Of DataGridView)(caja, "grid_Detalles").Rows(0).Cells("nomempleado_item").Value)
    End Sub
End Class

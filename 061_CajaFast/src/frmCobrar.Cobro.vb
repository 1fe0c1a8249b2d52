' Los métodos del cobro que sus ficheros llaman y no traen, y los manejadores de sus botones (el de terminar la
' venta une FinalizarVenta y la ventana del cambio, frmCobroTemp).
Imports App
Imports UtilidadesNet

Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    Private Sub frmCobrar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblNomFPago.Text = ""
        lblNomFPago.Tag = -1
        ' El panel que acompaña a la vista del ticket empieza a la izquierda, como en el cobro de la caja de copas, y no pasa
        ' del ancho de la ventana.
        Panel3.Left = 0
        Panel3.Width = Math.Min(Panel3.Width, ClientSize.Width)
        CargarFormasPago()
    End Sub

    ''' <summary>Un botón por forma de pago activa (FORMAS_PAGO, clave FPAGO; FPAGO2 al cobrar un abono).</summary>
    Private Sub CargarFormasPago()
        _paymentItems = New List(Of Object)
        Dim clave As String = If(LookupQueries._De_Abono_NumFactura > 0, "FPAGO2", "FPAGO")
        Dim formas As DataTableReader = LookupQueries.Connection.ConsultaBD_DataTableReader("SELECT VALOR, DESCRIPCION, NOMBRE, COLOR, ESTARJETA FROM FORMAS_PAGO WHERE ESTADO = 1 AND clave = ? ORDER BY NUMERO_ORDEN", clave)
        While formas.Read
            Dim esTarjeta As Boolean = Not IsDBNull(formas("ESTARJETA")) AndAlso CBool(formas("ESTARJETA"))
            objFPago = New PanelTactil2017.ObjetoPanel With {.VisibleLabel = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right}
            objFPago.Valor = New LookupQueries.PaymentMethod(formas("VALOR").ToString, formas("DESCRIPCION").ToString, formas("NOMBRE").ToString, formas("NOMBRE").ToString, formas("DESCRIPCION").ToString, esTarjeta)
            objFPago.TextoBoton = formas("NOMBRE").ToString
            objFPago.ColorBoton = If(formas("COLOR").ToString.Length > 0, Color.FromArgb(255, Color.FromArgb(CInt(formas("COLOR")))), _colorizer.ObtenercolorFondoBoton)
            objFPago.ColorMarcoBoton = _colorizer.ObtenerColor_MarcoBoton
            AddHandler objFPago.ClickBoton, AddressOf SeleccionarFormaPago
            _paymentItems.Add(objFPago)
        End While
        formas.Close()
        PanelFormasPago.MostrarLista(_paymentItems)
    End Sub

    ''' <summary>La forma de pago elegida: 1 es el pago mixto (efectivo y tarjeta), 2 el ticket regalo; una tarjeta cobra el total justo.</summary>
    Private Sub SeleccionarFormaPago(ByVal sender As Object, ByVal boton As PanelTactil2017.ObjetoPanel)
        Dim forma As LookupQueries.PaymentMethod = boton.Valor
        frPagoMixto.Visible = False
        lblNomFPago.Tag = forma.Id
        lblNomFPago.Text = forma.Code
        lblNomFPago.Visible = True
        _isCardPayment = forma.IsActive
        _lastPaymentText = forma.Code
        If forma.Id = "1" Then
            frPagoMixto.Top = Label2.Top - 20
            frPagoMixto.Left = Label2.Left
            frPagoMixto.Visible = True
            txtEntrega.Text = FormatNumber(0, LookupQueries.NumberFormat)
            txtMixtoTarjeta.Focus()
        ElseIf forma.Id = "2" Then
            txtEntrega.Text = txtTotalVenta.Text
            cmdTerminarVenta.Visible = True
        Else
            If forma.IsActive Then txtEntrega.Text = txtTotalVenta.Text
            ActualizarCambio()
            If Not cmdTerminarVenta.Visible Then txtEntrega.Focus()
        End If
    End Sub

    Private Sub txtEntrega_TextChanged(sender As Object, e As EventArgs) Handles txtEntrega.TextChanged, txtMixtoEfectivo.TextChanged, txtMixtoTarjeta.TextChanged
        ActualizarCambio()
    End Sub

    ''' <summary>El cambio de lo entregado (en el pago mixto, efectivo más tarjeta); con forma de pago y entrega suficiente se puede cobrar.</summary>
    Private Sub ActualizarCambio()
        If txtTotalVenta.Text.Length = 0 Then Exit Sub
        Dim entrega As Double = If(frPagoMixto.Visible, Val(txtMixtoEfectivo.Text) + Val(txtMixtoTarjeta.Text), Val(txtEntrega.Text))
        Dim total As Double = CDbl(txtTotalVenta.Text)
        If entrega >= total Then
            txtCambio.Text = FormatNumber(entrega - total, LookupQueries.NumberFormat)
            If frPagoMixto.Visible Then txtMixtoCambio.Text = txtCambio.Text
            If CStr(lblNomFPago.Tag) <> "-1" Then cmdTerminarVenta.Visible = True
        Else
            txtCambio.Text = FormatNumber(0, LookupQueries.NumberFormat)
            cmdTerminarVenta.Visible = False
        End If
    End Sub

    Private Sub cmdTerminarVenta_VisibleChanged(sender As Object, e As EventArgs) Handles cmdTerminarVenta.VisibleChanged
        ' El botón de cobrar parpadea mientras se ve.
        tmrResalto.Enabled = cmdTerminarVenta.Visible
    End Sub

    Private Sub tmrResalto_Tick(sender As Object, e As EventArgs) Handles tmrResalto.Tick
        cmdTerminarVenta.BackColor = If(cmdTerminarVenta.BackColor = _colorizer.ObtenerColor_Foco, _colorizer.ObtenercolorFondoBoton, _colorizer.ObtenerColor_Foco)
    End Sub

    Private Sub cmdTerminarVenta_Click(sender As Object, e As EventArgs) Handles cmdTerminarVenta.Click
        ' El botón se oculta al pulsarlo: la venta se termina una sola vez.
        If Not cmdTerminarVenta.Visible Then Exit Sub
        cmdTerminarVenta.Visible = False
        PicEspera.Visible = True
        FinalizarVenta()
        Me.DialogResult = DialogResult.OK
        Me.Close()
        ' El cambio (entregado, devolución) que FinalizarVenta deja en los campos de la venta.
        frmCobroTemp.Instance(New Point(Me.Left + Me.Width \ 2 - 126, Me.Top + Me.Height \ 2 - 143), New Size(252, 287), _employee,
                              _lastSaleNumber, _discountAmount, _tipAmount, _surchargeAmount).Show()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnDescuento_Click(sender As Object, e As EventArgs) Handles btnDescuento.Click
        fr_SeparacionPanelDescuento.Visible = True
        txtDescuento.Focus()
    End Sub

    Private Sub btnCancelarDescuento_Click(sender As Object, e As EventArgs) Handles btnCancelarDescuento.Click
        fr_SeparacionPanelDescuento.Visible = False
    End Sub

    ''' <summary>El descuento en porcentaje del panel de descuento: su importe sale del total antes de descuentos.</summary>
    Private Sub btnGuardarDescuento_Click(sender As Object, e As EventArgs) Handles btnGuardarDescuento.Click
        If txtDescuento.Text.Length = 0 Then Exit Sub
        If LookupQueries.CompruebaTextoEn_txtDescuento(_employee, Me.Size, False) = False Then Exit Sub
        Dim porcentaje As Double = CDbl(txtDescuento.Text)
        txtDescuentoValor.Text = FormatNumber(CDbl(txtTotalVenta.Tag) * porcentaje / 100, LookupQueries.NumberFormat)
        txtDescuentoTotal.Text = FormatNumber(porcentaje, 4)
        recalcularDescuento(porcentaje)
        fr_SeparacionPanelDescuento.Visible = False
    End Sub

    Private Sub FiltrarImporte(sender As Object, e As KeyPressEventArgs) Handles txtEntrega.KeyPress, txtMixtoEfectivo.KeyPress, txtMixtoTarjeta.KeyPress, txtDescuento.KeyPress
        e.KeyChar = New ComprobacionesNet().textoNumerico(e.KeyChar, sender, LookupQueries.NumberFormat)
    End Sub

    ''' <summary>Vuelve a calcular lo que se cobra: la base (con impuesto), menos el descuento, más el recargo y la propina.</summary>
    Private Sub RecalcularTotal()
        Dim base As Double
        If LookupQueries.TaxIncluded Then
            base = Val(txtTotalIvaIncluido.Text)
        Else
            base = Val(txtSubTotal.Text) + Val(txtImpuesto.Text)
        End If
        Dim total As Double = base - Math.Abs(Val(txtDescuentoValor.Text)) + Val(txtRecargoValor.Text) + Val(txtPropina.Text)
        txtTotalVenta.Text = FormatNumber(total, LookupQueries.NumberFormat)
        txtEntrega.Text = txtTotalVenta.Text
        txtCambio.Text = FormatNumber(0, LookupQueries.NumberFormat)
    End Sub

    Private Sub recalcularDescuento(ByVal porcentaje As Double)
        lblDescuentoTotal.Visible = True
        txtDescuentoTotal.Visible = True
        RecalcularTotal()
    End Sub

    Private Sub RecalcularRecargoxSalonIvaIncluido()
        ' FinalizarVenta lee el porcentaje del Tag.
        txtRecargo.Tag = txtRecargo.Text
        lblRecargo.Visible = True
        txtRecargo.Visible = True
        RecalcularTotal()
    End Sub

    Private Sub RecalcularRecargoxSalonIvaNoIncluido()
        ' Sin el impuesto en los precios, el recargo lleva el impuesto de la venta.
        If Val(txtSubTotal.Text) <> 0 Then
            txtImpuesto.Text = FormatNumber(Val(txtImpuesto.Text) * (1 + Val(txtRecargoValor.Text) / Val(txtSubTotal.Text)), LookupQueries.NumberFormat)
        End If
        RecalcularRecargoxSalonIvaIncluido()
    End Sub

    Private Sub recalcularPropina()
        lblPropina.Visible = True
        txtPropina.Visible = True
        txtPorcentajePropina.Visible = True
        RecalcularTotal()
    End Sub

    Private Sub ObtenerNumModificacion(ByVal numVenta As Long, ByRef numModificacion As Long)
        Dim precio As Double = 0
        numModificacion = LookupQueries.TotalCalculator.ObtenerNumUltimaModificacion(LookupQueries.Connection, numVenta, precio)
    End Sub

    Private Function MailCorrecto(ByVal correo As String) As Boolean
        Dim arroba As Integer = correo.IndexOf("@")
        Return arroba > 0 AndAlso correo.IndexOf(".", arroba) > arroba + 1 AndAlso Not correo.EndsWith(".")
    End Function

    ''' <summary>Manda por correo el ticket de la venta en PDF (el mismo que imprime la factura de DisenoTicket).</summary>
    Private Sub EnviarEmail(ByVal numeroVenta As Long, ByVal correo As String)
        Dim rutaPDF As String = IO.Path.Combine(Application.StartupPath, "Ticket_" & numeroVenta & ".pdf")
        If IO.File.Exists(rutaPDF) Then IO.File.Delete(rutaPDF)
        LookupQueries.var_f.Open()
        Dim facturacion As New DisenoTicket.ImprimirFactura(LookupQueries.Connection2, LookupQueries.var_f, New Point(Me.Width \ 2 - 400, Me.Height \ 2 - 100),
                                                            New Size(800, 200), _colorizer, LookupQueries.FormResizer, LookupQueries.Language, rutaPDF)
        facturacion.CrearTicket(numeroVenta, _isCardPayment)
        LookupQueries.var_f.Close()
        If IO.File.Exists(rutaPDF) Then
            Dim correoTicket As New ServicioCorreos.EnviarCorreo(LookupQueries.Connection, _customerId, "CAJA", "", correo, New List(Of String) From {rutaPDF})
            correoTicket.EnviarTicket()
        End If
    End Sub

    ''' <summary>La copia no fiscal de la venta: el ticket de la venta, impreso sin pasar por la facturación electrónica.</summary>
    Private Sub Imprimir_ventas_sin_fiscal(ByVal numFactura As Long)
        Dim IMP As New DisenoTicket.Imprimir(LookupQueries.Connection, LookupQueries.Session & LookupQueries.ColorScheme, LookupQueries.NumberFormat, LookupQueries.PeriodId, 1, False)
        IMP.ImprimirTicket(LookupQueries.PathCertificadoFile, LookupQueries.PathCertificadoFichero, numFactura, txtEntrega.Text, txtCambio.Text, LookupQueries.egfp, LookupQueries.eMix, False, False, False)
    End Sub

    ''' <summary>Manda a cocina lo que queda por enviar de la venta abierta.</summary>
    Private Sub ImprimirComandasCocinaRestaurante()
        Dim IMP As New DisenoTicket.Imprimir(LookupQueries.Connection, LookupQueries.Session & LookupQueries.ColorScheme, LookupQueries.NumberFormat, LookupQueries.PeriodId, 1, False)
        ' _discountType y _roomName guardan la mesa y el salón con que se abrió el cobro.
        IMP.imprimirEnvioCocina("", LookupQueries.PeriodId, LookupQueries.NumberFormat, "", "", "", codMesaCobrar, _discountType, _roomName, _employee.Title, False, -1, -1)
    End Sub

    ''' <summary>
    ''' El pedido temporal de la venta antes de guardar la propina de su factura. Su tabla está entre las cadenas ocultas
    ''' de la parte (no se suministran): no guarda nada.
    ''' </summary>
    Private Sub GrabarPedido_Temporal()
    End Sub

    ''' <summary>El nombre del cliente elegido, en la cabecera de la venta cerrada (tabla de la cabecera que se pasa).</summary>
    Private Sub GrabarNomCliente(ByVal tablaCabecera As String, ByVal numFactura As Long)
        If _customerName.Length = 0 Then Exit Sub
        LookupQueries.Connection.GrabacionBD("UPDATE " & tablaCabecera & " SET nombrecliente = ? WHERE " & StringTable.GetString(42708) & "?", _customerName, numFactura)
    End Sub
End Class

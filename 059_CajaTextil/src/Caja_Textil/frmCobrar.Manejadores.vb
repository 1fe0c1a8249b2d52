' Los manejadores del cobro de la caja textil que la lista de eventos sin manejar del propietario da sin unir, como los
' del cobro de la caja de estética (020, frmCobrar_Estetica) que hace lo mismo: el teclado, la entrega, los paneles de
' vales, depósito, albarán, comentario, aviso y trabajos, la deuda, el bono Denda, la tarjeta regalo y el correo. El
' diseño del cobro sólo coloca las formas de pago, los importes y sus botones (frmCobrar.Cobro.vb); los demás
' controles se crean sin colocar.
Imports Billing

Namespace Caja_Textil
Partial Public Class frmCobrar

    Private _cajaImporte As TextBox
    Private _comentarioTicket As String = ""
    Private _numTrabajos As Integer

    Private Sub frmCobrar_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If frInfoDinDep.Visible Then txtEntrega.Focus()
    End Sub

    Private Sub CajaImporteConFoco(sender As Object, e As EventArgs) Handles txtEntrega.GotFocus, txtMixtoEfectivo.GotFocus, txtMixtoTarjeta.GotFocus, txtDinDep.GotFocus, txtnumVale.GotFocus, txtCantTrabajos.GotFocus
        _cajaImporte = CType(sender, TextBox)
    End Sub

    ''' <summary>Cada tecla escribe su texto en la última caja que tuvo el foco (la entrega si ninguna), con el filtro de importes.</summary>
    Private Sub Teclado_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click
        Dim caja As TextBox = If(_cajaImporte, txtEntrega)
        Dim tecla As String = CStr(If(CType(sender, Button).Tag, CType(sender, Button).Text))
        If tecla.Length <> 1 Then Exit Sub
        If caja.SelectionLength > 0 AndAlso caja.SelectionLength = caja.Text.Length Then caja.Text = ""
        caja.SelectionStart = caja.Text.Length
        Dim letra As Char = New Utilidades.Comprobaciones().textoNumerico(CChar(tecla), caja, GlobalState.DecimalPlaces)
        If letra <> Nothing Then caja.Text &= letra
    End Sub

    Private Sub SeleccionarImporte(sender As Object, e As EventArgs) Handles txtEntrega.Click, txtMixtoEfectivo.Click, txtMixtoTarjeta.Click
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>Enter termina la venta; las demás teclas pasan por el filtro de importes (lo elegido se sustituye).</summary>
    Private Sub ImporteKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEntrega.KeyPress, txtMixtoEfectivo.KeyPress, txtMixtoTarjeta.KeyPress
        Dim caja As TextBox = CType(sender, TextBox)
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            cmdTerminarVenta_Click(cmdTerminarVenta, EventArgs.Empty)
        Else
            If caja.SelectionLength > 0 AndAlso caja.SelectionLength = caja.Text.Length Then caja.Text = ""
            e.KeyChar = New Utilidades.Comprobaciones().textoNumerico(e.KeyChar, caja, GlobalState.DecimalPlaces)
        End If
    End Sub

    ''' <summary>El aviso de TicketBAI se cierra.</summary>
    Private Sub CerrarAviso(sender As Object, e As EventArgs) Handles Button14.Click, PictureBox2.Click
        frTicketAviso.Visible = False
    End Sub

    ''' <summary>El correo del ticket: la ventana del servicio de correos (044).</summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Using correos As New ServicioCorreos.frmPrincipal(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, GlobalState.ReceiptType)
            correos.ShowDialog()
        End Using
    End Sub

    ''' <summary>El comentario del ticket del vale: se escribe en su panel y se guarda o se deja como estaba.</summary>
    Private Sub bt_textovale_Click(sender As Object, e As EventArgs) Handles bt_textovale.Click
        txtComentario.Text = _comentarioTicket
        Panel_comentarioticket.Visible = True
        txtComentario.Focus()
    End Sub

    Private Sub bt_aceptarcomentario_Click(sender As Object, e As EventArgs) Handles bt_aceptarcomentario.Click
        _comentarioTicket = txtComentario.Text
        Panel_comentarioticket.Visible = False
    End Sub

    Private Sub bt_cancelarcomentario_Click(sender As Object, e As EventArgs) Handles bt_cancelarcomentario.Click
        Panel_comentarioticket.Visible = False
    End Sub

    ''' <summary>Elegidas las copias del albarán se termina la venta (este cobro no imprime: no hay copias que contar).</summary>
    Private Sub CopiasAlbaran(sender As Object, e As EventArgs) Handles cmd1Copia.Click, cmd2Copia.Click, cmd3Copia.Click
        cmdTerminarVenta_Click(cmdTerminarVenta, EventArgs.Empty)
    End Sub

    ''' <summary>El ingreso a cuenta tecleado es lo que se cobra.</summary>
    Private Sub cmdAceptarDinDep_Click(sender As Object, e As EventArgs) Handles cmdAceptarDinDep.Click
        If Not IsNumeric(txtDinDep.Text) OrElse CDbl(txtDinDep.Text) <= 0 Then Exit Sub
        txtTotal.Text = FormatNumber(CDbl(txtDinDep.Text), GlobalState.DecimalPlaces)
        frInfoDinDep.Visible = False
        txtEntrega.Focus()
    End Sub

    Private Sub cmdCancelarDinDep_Click(sender As Object, e As EventArgs) Handles cmdCancelarDinDep.Click
        frInfoDinDep.Visible = False
    End Sub

    ''' <summary>Entregar un vale: se pide su número.</summary>
    Private Sub cmdEntregarVale_Click(sender As Object, e As EventArgs) Handles cmdEntregarVale.Click, lb_descripcionnum.Click
        frPideVale.Visible = True
        txtnumVale.Focus()
    End Sub

    ''' <summary>
    ''' El vale tecleado: como en la caja de estética, un número de menos de 20 cifras falta por completar; los vales no
    ''' están en ninguna tabla de esta caja, así que ninguno existe.
    ''' </summary>
    Private Sub AplicarVale(sender As Object, e As EventArgs) Handles cmdapliVale.Click, cmdAplicaVale.Click
        lblFaltaNumero.Visible = txtnumVale.Text.Length < 20
        frNoExisteVale.Visible = Not lblFaltaNumero.Visible
        txtnumVale.Focus()
    End Sub

    Private Sub txtnumVale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtnumVale.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            AplicarVale(cmdAplicaVale, EventArgs.Empty)
        Else
            e.KeyChar = New Utilidades.Comprobaciones().textoSoloNumeros(e.KeyChar)
        End If
    End Sub

    Private Sub cmdCancelaVale_Click(sender As Object, e As EventArgs) Handles cmdCancelaVale.Click
        txtnumVale.Text = ""
        frPideVale.Visible = False
        frNoExisteVale.Visible = False
    End Sub

    ''' <summary>La lista de vales disponibles; el importe del elegido es lo que se entrega.</summary>
    Private Sub MostrarVales(sender As Object, e As EventArgs) Handles cmdActualizarVales.Click, lblDisponibles.Click
        frListaVales.Visible = True
        frListaVales.BringToFront()
    End Sub

    Private Sub gridVales_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridVales.CellClick
        If e.RowIndex < 0 Then Exit Sub
        txtEntrega.Text = CStr(gridVales.Rows(e.RowIndex).Cells(Importe.Index).Value)
        frListaVales.Visible = False
    End Sub

    ''' <summary>El bono Denda (065) se descuenta del total.</summary>
    Private Sub cmdBonoDenda_Click(sender As Object, e As EventArgs) Handles cmdBonoDenda.Click
        Using bono As New FacturacionElectronicaPV.frmBonoDenda(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, GlobalState.ReceiptType, Location, Size)
            If bono.ShowDialog() = DialogResult.OK Then txtTotal.Text = FormatNumber(CDbl(txtTotal.Text) - bono.importeBonoDenda, GlobalState.DecimalPlaces)
        End Using
    End Sub

    ''' <summary>El pago con tarjeta regalo elige la tarjeta en su ventana, que no está en el repositorio.</summary>
    Private Sub cmdPagoTarjetaRegalo_Click(sender As Object, e As EventArgs) Handles cmdPagoTarjetaRegalo.Click
        Using tarjeta As New ModuloAusente("Tarjeta regalo")
            tarjeta.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' La venta queda a deber: la deuda del cliente (Deudas: el total y lo entregado) y la venta cerrada, como al
    ''' terminarla, sin forma de pago.
    ''' </summary>
    Private Sub cmdDeuda_Click(sender As Object, e As EventArgs) Handles cmdDeuda.Click
        If CustomerRecord Is Nothing Then Exit Sub
        Dim total As Double = CDbl(txtTotal.Text)
        Dim entrega As Double = Math.Min(If(IsNumeric(txtEntrega.Text), CDbl(txtEntrega.Text), 0), total)
        GlobalState.Connection2.GrabacionBD("INSERT INTO Deudas (CodCliente, Importe, Pagado) VALUES (?, ?, ?)", CustomerRecord.id_Txt, total, entrega)
        GlobalState.Connection2.GrabacionBD("INSERT INTO Ventas_Cerradas (NumVenta, NumFactura, EsBoleta, Fecha, FormaPago) VALUES (?, ?, ?, ?, ?)",
                                            GlobalState.MaxRecords, GlobalState.MaxRecords, _isSaved, SaleDate.ToString("yyyy-MM-dd"), "")
        ConfirmOnClose = True
        _changeDue = total
        _subtotal = entrega
        _grandTotal = 0
        _voucherCount = GlobalState.MaxRecords
        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>El número de trabajos de arreglo tecleado queda para la venta.</summary>
    Private Sub cmdGuarNumTrabajos_Click(sender As Object, e As EventArgs) Handles cmdGuarNumTrabajos.Click
        _numTrabajos = CInt(Val(txtCantTrabajos.Text))
        cmdGuarNumTrabajos.Visible = False
    End Sub

    Private Sub txtCantTrabajos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantTrabajos.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            cmdGuarNumTrabajos_Click(cmdGuarNumTrabajos, EventArgs.Empty)
        Else
            e.KeyChar = New Utilidades.Comprobaciones().textoSoloNumeros(e.KeyChar)
        End If
    End Sub

End Class
End Namespace

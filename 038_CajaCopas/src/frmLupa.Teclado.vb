' Los manejadores de la lupa de una línea:
' el teclado táctil escribe en la caja activa, cada botón Cambiar muestra su panel, las cajas marcan el foco, filtran
' las teclas numéricas y rehacen el total de la línea; Salir cierra. Como los teclados de frmBuscarCliente y frmPropina.
Partial Public Class frmLupa
    Private Sub EscribirTeclado(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button19.Click, Button20.Click, Button21.Click, Button22.Click, Button23.Click, Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button28.Click, Button29.Click, Button30.Click, Button31.Click, Button32.Click, Button33.Click, bt_0.Click, bt_1.Click, bt_2.Click, bt_3.Click, bt_4.Click, bt_5.Click, bt_6.Click, bt_7.Click, bt_8.Click, bt_9.Click, bt_ce.Click
        If _activeTextBox Is Nothing OrElse _activeTextBox.ReadOnly Then Exit Sub
        ' Con todo el texto elegido (tras tomar el foco), la tecla lo sustituye.
        If _activeTextBox.SelectionLength > 0 AndAlso _activeTextBox.SelectionLength = _activeTextBox.Text.Length Then _activeTextBox.Text = ""
        Dim tecla As String = CStr(CType(sender, Button).Tag)
        If CType(sender, Button) Is bt_ce Then
            If _activeTextBox.Text.Length > 0 Then _activeTextBox.Text = _activeTextBox.Text.Substring(0, _activeTextBox.Text.Length - 1)
        ElseIf _activeTextBox Is txtNomProducto Then
            _activeTextBox.Text &= tecla
        Else
            Dim caracter As Char = _checks.textoNumerico(CChar(tecla), _activeTextBox, App.CashDeskHelpers.RoundingDigits)
            If caracter <> Nothing Then _activeTextBox.Text &= caracter
        End If
    End Sub

    Private Sub bt_salir_lupa_Click(sender As Object, e As EventArgs) Handles bt_salir_lupa.Click
        Close()
    End Sub

    ''' <summary>Cada botón Cambiar muestra su panel (cantidad, precio, descuento o texto) y pone el foco en su caja.</summary>
    Private Sub MostrarPanelCambio(sender As Object, e As EventArgs) Handles btnCambiarCantidad.Click, btnCambiarDescuento.Click, btnCambiarPrecio.Click, btnCambiarTexto.Click, imgCambiarPrecio.Click
        PanelCantidad.Visible = sender Is btnCambiarCantidad
        PanelPrecio.Visible = sender Is btnCambiarPrecio OrElse sender Is imgCambiarPrecio
        PanelDescuento.Visible = sender Is btnCambiarDescuento
        PanelTexto.Visible = sender Is btnCambiarTexto
        If PanelCantidad.Visible Then txtCantidad.Focus()
        If PanelPrecio.Visible Then txtTotal.Focus()
        If PanelDescuento.Visible Then txtDescuento.Focus()
        If PanelTexto.Visible Then txtNomProducto.Focus()
    End Sub

    Private Sub CajaConFoco(sender As Object, e As EventArgs) Handles txtCantidad.GotFocus, txtDescuento.GotFocus, txtNomProducto.GotFocus, txtTotal.GotFocus
        _activeTextBox = sender
        _activeTextBox.BackColor = _colorizer.ObtenerColor_Foco
        _activeTextBox.SelectAll()
    End Sub

    Private Sub CajaSinFoco(sender As Object, e As EventArgs) Handles txtCantidad.LostFocus, txtDescuento.LostFocus, txtNomProducto.LostFocus, txtTotal.LostFocus
        CType(sender, TextBox).BackColor = _colorizer.ObtenercolorTextBox
    End Sub

    Private Sub TeclaNumerica(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress, txtDescuento.KeyPress, txtTotal.KeyPress
        If Not Char.IsControl(e.KeyChar) Then
            e.KeyChar = _checks.textoNumerico(e.KeyChar, sender, App.CashDeskHelpers.RoundingDigits)
            If e.KeyChar = Nothing Then e.Handled = True
        End If
    End Sub

    ''' <summary>El total de la línea es la cantidad por el precio menos el descuento en porcentaje.</summary>
    Private Sub RehacerTotal(sender As Object, e As EventArgs) Handles txtCantidad.TextChanged, txtDescuento.TextChanged, txtTotal.TextChanged, txtNomProducto.TextChanged
        If lblTotal Is Nothing Then Exit Sub
        If sender Is txtNomProducto Then
            lblNomProducto.Text = txtNomProducto.Text
            Exit Sub
        End If
        Dim total As Double = Val(txtCantidad.Text.Replace(",", ".")) * Val(txtTotal.Text.Replace(",", ".")) * (1 - Val(txtDescuento.Text.Replace(",", ".")) / 100)
        lblTotal.Text = FormatNumber(total, App.CashDeskHelpers.RoundingDigits)
    End Sub
End Class

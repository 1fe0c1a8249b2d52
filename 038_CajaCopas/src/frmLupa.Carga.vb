' Sets up the frmLupa form and its two unit-count fields. On load it paints four labels in the
' colorizer's highlight colour, then runs a query built from string-table text, the branch code
' and the license serial, and stores one column of the first row in OperatorId. The fields
' txtCantPrecio and txtCantDesc each get a key filter and a focus colour swap that records the
' field in _activeTextBox. Each field also has minus and plus buttons: minus stops at 1 and plus
' stops at the quantity in txtCantidad.
Imports UtilidadesNet
Partial Public Class frmLupa
    Inherits Form

    Private Sub LoadProductDetails(sender As Object, e As EventArgs) Handles MyBase.Load
        lblCantidad.BackColor = _colorizer.ObtenerColor_Resalto
        lblNomProducto.BackColor = _colorizer.ObtenerColor_Resalto
        lblPrecioUnit.BackColor = _colorizer.ObtenerColor_Resalto
        lblTotal.BackColor = _colorizer.ObtenerColor_Resalto

        Dim tbTiposValoracion As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(App.StringTable.GetText(74423) & App.CashDeskHelpers.BranchCode & App.CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245))
        ' Only the first row is used; if the query returns no row, OperatorId keeps its previous
        ' value.
        If tbTiposValoracion.Read Then
            ' A null column becomes -1. IIf evaluates both arms, so the column is read in either
            ' case.
            OperatorId = IIf(IsDBNull(tbTiposValoracion(App.StringTable.GetText(74534))), -1, tbTiposValoracion(App.StringTable.GetText(74534)))
        End If
        tbTiposValoracion.Close()
    End Sub

    Private Sub OnLoadEmpty(sender As Object, e As EventArgs)

    End Sub

    Private Sub FilterQuantityKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantPrecio.KeyPress
        ' The character returned by the helper replaces the typed one, so the helper can change or
        ' drop keys. The discount field uses the same call.
        e.KeyChar = _checks.textoNumerico(e.KeyChar, sender, 3)
    End Sub

    Private Sub FilterDiscountKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantDesc.KeyPress
        e.KeyChar = _checks.textoNumerico(e.KeyChar, sender, 3)
    End Sub

    Private Sub ApplyDiscountTextBoxColor(sender As Object, e As EventArgs) Handles txtCantDesc.LostFocus
        txtCantDesc.BackColor = _colorizer.ObtenercolorTextBox
    End Sub

    Private Sub SelectDiscountField(sender As Object, e As EventArgs) Handles txtCantDesc.GotFocus
        ' Focus loss restores the plain colour but leaves _activeTextBox pointing at this field.
        _activeTextBox = sender
        txtCantDesc.BackColor = App.CashDeskHelpers.InputFocusBackColor
    End Sub

    Private Sub SelectPriceField(sender As Object, e As EventArgs) Handles txtCantPrecio.GotFocus
        _activeTextBox = sender
        txtCantPrecio.BackColor = App.CashDeskHelpers.InputFocusBackColor
    End Sub

    Private Sub ApplyPriceTextBoxColor(sender As Object, e As EventArgs) Handles txtCantPrecio.LostFocus
        txtCantPrecio.BackColor = _colorizer.ObtenercolorTextBox
    End Sub

    Private Sub DecrementPriceQuantity(sender As Object, e As EventArgs) Handles btnMenosudsPrecio.Click
        If txtCantPrecio.Text.Length > 0 Then
            ' The text is converted to a number implicitly. For example, "1" becomes 0, and the
            ' check below sets it back to 1.
            txtCantPrecio.Text = txtCantPrecio.Text - 1
            If txtCantPrecio.Text <= 0 Then
                txtCantPrecio.Text = 1
            End If
        End If
    End Sub

    Private Sub IncrementPriceQuantity(sender As Object, e As EventArgs) Handles btnMasUdsPrecio.Click
        If txtCantPrecio.Text.Length > 0 Then
            txtCantPrecio.Text = txtCantPrecio.Text + 1
            ' The value is capped at txtCantidad. For example, with 5 there and 5 here, a press
            ' gives 6, which is pulled back to 5.
            If CDbl(txtCantPrecio.Text) >= CDbl(txtCantidad.Text) Then
                txtCantPrecio.Text = CDbl(txtCantidad.Text)
            End If
        End If
    End Sub

    Private Sub DecrementDiscountQuantity(sender As Object, e As EventArgs) Handles btnMenosUdsDesc.Click
        If txtCantDesc.Text.Length > 0 Then
            ' This uses the same floor of 1 as the price field.
            txtCantDesc.Text = txtCantDesc.Text - 1
            If txtCantDesc.Text <= 0 Then
                txtCantDesc.Text = 1
            End If
        End If
    End Sub

    Private Sub IncrementDiscountQuantity(sender As Object, e As EventArgs) Handles btnMasUdsDesc.Click
        If txtCantDesc.Text.Length > 0 Then
            txtCantDesc.Text = txtCantDesc.Text + 1
            ' This uses the same cap against txtCantidad as the price field.
            If CDbl(txtCantDesc.Text) >= CDbl(txtCantidad.Text) Then
                txtCantDesc.Text = CDbl(txtCantidad.Text)
            End If
        End If
    End Sub

End Class

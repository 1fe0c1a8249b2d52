' Handles the checkout form's discount, surcharge and tip adjustments, and two side dialogs. Each
' adjustment works in two clicks. A "put" label unlocks its amount box and shows a "save" label.
' Clicking that save label turns the typed amount into a percentage of a base total, writes it to
' a percentage box, runs the form's recalculation routine and locks the box again. Key presses in
' the three amount boxes go through a numeric filter that uses the shared number format, and two
' buttons open modal dialogs for customer history and for a voucher that is deducted from the
' total.
Imports App
Imports UtilidadesNet

Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Removes a surcharge that was applied earlier. The surcharge amount is taken off the sale
    ''' total, the amount delivered is set to that new total and the change is set to zero. The
    ''' subtraction works directly on the two Text values through implicit string-to-number
    ''' conversion. Example: a total of 110.00 with a surcharge of 10 gives a total of 100.00,
    ''' delivered 100.00 and change 0. Both surcharge boxes are reset even when the amount box was
    ''' empty.
    ''' </summary>
    Private Sub LoadDefaults(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblQuitarRecargo.Click
        If txtRecargoValor.Text.Length > 0 Then
            'Restamos el recargo anterior si lo hubiese
            txtTotalVenta.Text = FormatNumber(txtTotalVenta.Text - txtRecargoValor.Text, LookupQueries.NumberFormat)
            txtEntrega.Text = FormatNumber(CDbl(txtTotalVenta.Text), LookupQueries.NumberFormat)
            txtCambio.Text = FormatNumber(0, LookupQueries.NumberFormat)
        End If

        txtRecargo.Text = StringTable.GetString(6099)
        txtRecargoValor.Text = StringTable.GetString(6099)
    End Sub


    ''' <summary>
    ''' Opens the discount amount for editing. ApplyDiscount hides the save label and makes the box
    ''' read-only again once a valid amount is saved.
    ''' </summary>
    Private Sub EnableDiscountEditing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPonerDescuento.Click
        lblGuardarDescuento.Visible = True
        txtDescuentoValor.ReadOnly = False
        txtDescuentoValor.BackColor = _colorizer.ObtenerColor_Foco
        txtDescuentoValor.Focus()
    End Sub


    ''' <summary>
    ''' Same unlock step for the surcharge amount, which ApplySurcharge locks again.
    ''' </summary>
    Private Sub EnableSurchargeEditing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPonerRecargo.Click
        lblGuardarRecargo.Visible = True
        txtRecargoValor.ReadOnly = False
        txtRecargoValor.BackColor = _colorizer.ObtenerColor_Foco
        txtRecargoValor.Focus()
    End Sub


    ''' <summary>
    ''' Same unlock step for the tip amount, which ApplyTip locks again.
    ''' </summary>
    Private Sub EnableTipEditing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPonerPropina.Click
        lblGuardarPropina.Visible = True
        txtPropina.ReadOnly = False
        txtPropina.BackColor = _colorizer.ObtenerColor_Foco
        txtPropina.Focus()
    End Sub


    ''' <summary>
    ''' An empty box counts as 0 and is still applied. The amount becomes a percentage of the total
    ''' before discounts, read from the database for the current period. Example: 5 against 50 gives
    ''' 10, which is shown with four decimals in both discount percentage boxes and passed to
    ''' recalcularDescuento.
    ''' </summary>
    Private Sub ApplyDiscount(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGuardarDescuento.Click
        Dim descuento As Double = 0

        If txtDescuentoValor.Text.Length > 0 Then
            descuento = CDbl(txtDescuentoValor.Text)
        End If

        If descuento >= 0 Then
            Dim cError As Boolean = LookupQueries.CompruebaTextoEn_txtDescuento(_employee, Me.Size, False)
            ' When the check returns False the handler stops here, so the box stays editable and
            ' the save label stays visible.
            If cError = False Then Exit Sub
            'formate el porcentaje
            Dim totalBruto As Double = LookupQueries.TotalCalculator.ObtenerTotalSinDescuentos(LookupQueries.Connection, LookupQueries.PeriodId)
            Dim importePorcentaje As Double = descuento / totalBruto * 100
            txtDescuentoTotal.Text = FormatNumber(importePorcentaje, 4)
            txtDescuento.Text = txtDescuentoTotal.Text
            'Recalculamos el descuento:
            recalcularDescuento(importePorcentaje)
            'Ocultamos etiqueta guardar descuento
            lblGuardarDescuento.Visible = False
            txtDescuentoValor.ReadOnly = True
        Else
            ' A negative amount is replaced by the string-table value, and focus goes back to the
            ' box so the user can try again.
            txtDescuentoValor.Text = StringTable.GetString(6099)
            txtDescuentoValor.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Uses the same conversion as the discount, but an empty box is first reset to the
    ''' string-table value and then applied as 0.
    ''' </summary>
    Private Sub ApplySurcharge(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGuardarRecargo.Click
        Dim recargo As Double = 0

        If txtRecargoValor.Text.Length > 0 Then
            recargo = CDbl(txtRecargoValor.Text)
        Else
            txtRecargoValor.Text = StringTable.GetString(6099)
        End If

        If recargo >= 0 Then
            'formate el porcentaje
            Dim totalBruto As Double = LookupQueries.TotalCalculator.ObtenerTotalSinDescuentos(LookupQueries.Connection, LookupQueries.PeriodId)
            Dim importePorcentaje As Double = recargo / totalBruto * 100
            txtRecargo.Text = FormatNumber(importePorcentaje, 4)

            ' Only the percentage box is written here. Updating the totals is left to the routine
            ' chosen by whether prices include tax.
            If LookupQueries.TaxIncluded Then
                RecalcularRecargoxSalonIvaIncluido()
            Else
                RecalcularRecargoxSalonIvaNoIncluido()
            End If

            'Ocultamos etiqueta guardar Recargo
            lblGuardarRecargo.Visible = False
            txtRecargoValor.ReadOnly = True
        Else
            txtRecargoValor.Text = StringTable.GetString(6099)
            txtRecargoValor.Focus()
        End If
    End Sub


    Private Sub ApplyTip(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGuardarPropina.Click
        Dim propina As Double = 0
        If txtPropina.Text.Length > 0 Then
            propina = CDbl(txtPropina.Text)
        Else
            txtPropina.Text = StringTable.GetString(6099)
        End If

        If propina >= 0 Then
            'formate el porcentaje
            Dim baseImponible As Double
            Dim codigoSalonaplicarPropina As String = StringTable.GetString(62355)
            Dim porcentajeaplicar As Double = 0
            Dim tipoIvaAplicar As String = LookupQueries.ObtenerTipoIva(porcentajeaplicar, codigoSalonaplicarPropina)

            ' The tip's base depends on the code. When it equals that string-table entry, the base
            ' is the tax-included total box or the subtotal box, depending on whether prices
            ' include tax. Otherwise it is the total before discounts. Example: a tip of 3 on a
            ' base of 60 gives 5.0000.
            If codigoSalonaplicarPropina = StringTable.GetString(62355) Then
                If LookupQueries.TaxIncluded Then
                    baseImponible = CDbl(txtTotalIvaIncluido.Text)
                Else
                    baseImponible = CDbl(txtSubTotal.Text)
                End If
            Else
                baseImponible = LookupQueries.TotalCalculator.ObtenerTotalSinDescuentos(LookupQueries.Connection, LookupQueries.PeriodId)
            End If

            Dim importePorcentaje As Double = propina / baseImponible * 100
            txtPorcentajePropina.Text = FormatNumber(importePorcentaje, 4)

            ' The recalculation routine takes no argument, so it reads the percentage just
            ' written.
            recalcularPropina()

            'Ocultamos etiqueta guardar Propina
            lblGuardarPropina.Visible = False
            txtPropina.ReadOnly = True
        Else
            txtPropina.Text = StringTable.GetString(6099)
            txtPropina.Focus()
        End If
    End Sub


    ''' <summary>
    ''' All three key-press handlers follow one rule: the character returned by textoNumerico,
    ''' checked against the shared number format, replaces the typed one.
    ''' </summary>
    Private Sub FilterNumericKeyPressOne(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescuentoValor.KeyPress
        Dim cC As New ComprobacionesNet
        e.KeyChar = cC.textoNumerico(e.KeyChar, sender, LookupQueries.NumberFormat)
    End Sub


    Private Sub FilterNumericKeyPressTwo(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRecargoValor.KeyPress
        Dim cC As New ComprobacionesNet
        e.KeyChar = cC.textoNumerico(e.KeyChar, sender, LookupQueries.NumberFormat)
    End Sub


    Private Sub FilterNumericKeyPressThree(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPropina.KeyPress
        Dim cC As New ComprobacionesNet
        e.KeyChar = cC.textoNumerico(e.KeyChar, sender, LookupQueries.NumberFormat)
    End Sub


    Private Sub ShowClientHistory(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistorico.Click
        ' The customer is found from the current sale, so the history dialog opens for that
        ' customer.
        Dim Cliente As String = LookupQueries.obtenerClienteXTicket(LookupQueries.Connection, _saleId)

        ' The dialog is placed just to the right of Panel4, at the same top and with the same
        ' size.
        Dim posicion As New Point(Panel4.Left + Panel4.Width, Panel4.Top)
        Dim tmHistoria As New Size(Panel4.Width, Panel4.Height)

        Dim historial As New Clientes.frmHistorial(LookupQueries.Connection2, LookupQueries.Session, LookupQueries.ColorScheme, LookupQueries.FormResizer, posicion, tmHistoria, Panel4.Left, _saleId, Cliente)
        historial.ShowDialog()
        ' Dispose is needed because a form shown with ShowDialog is not disposed when it closes.
        historial.Dispose()
    End Sub


    ''' <summary>
    ''' Keeps the history button visible only while the customer label is visible.
    ''' </summary>
    Private Sub SyncHistoryButtonVisibility(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCliente.VisibleChanged
        btnHistorico.Visible = lblCliente.Visible
    End Sub


    Private Sub ApplyBonoDenda(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBonoDenda.Click
        Dim posicion As New Point(Panel4.Left + Panel4.Width, Panel4.Top)
        Dim tmHistoria As New Size(Panel4.Width, Panel4.Height)

        Dim bonoDenda As New FacturacionElectronicaPV.frmBonoDenda(LookupQueries.Connection2, LookupQueries.Session, LookupQueries.ColorScheme,
                                                                    LookupQueries.Language, posicion, tmHistoria)
        Dim resultado As DialogResult = bonoDenda.ShowDialog()
        If resultado = Windows.Forms.DialogResult.OK Then
            _bonoDendaAmount = bonoDenda.importeBonoDenda
            ' An empty total counts as 0. Example: a total of 40 and a voucher of 15 leaves 25.
            ' Each accepted dialog subtracts from the total as currently shown, while the field
            ' keeps only the latest amount.
            Dim nTotalVenta As Double = CDbl(If(txtTotalVenta.Text.Length > 0, CDbl(txtTotalVenta.Text), 0))
            nTotalVenta -= _bonoDendaAmount
            txtTotalVenta.Text = FormatNumber(nTotalVenta, LookupQueries.NumberFormat)
        End If
        ' The dialog is disposed whether or not it was accepted.
        bonoDenda.Dispose()

    End Sub

End Class

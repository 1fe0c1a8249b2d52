' Event handlers for the checkout form's option controls: invoice print choices, delivery person,
' ticket preview, currency conversion of the total, tip removal, email, purchase history and bono
' discount. Several handlers rewrite txtTotalVenta and txtEntrega, so the amounts shown depend on
' which buttons were pressed and in what order. Checking an invoice format (directly or through
' chkImprimirFactura) can open customer selection while _customerId is still 0. Most settings and
' connections come from App.CashDeskHelpers, and the dialogs opened here are modal.
Imports UtilidadesNet

Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    '________________________________________________________________________________________________________
    Private Sub EnableCustomerSearch(sender As Object, e As EventArgs) Handles optFactura.CheckedChanged, optFacturaA5.CheckedChanged, optFactura10.CheckedChanged
        ' Only when no customer is set yet (id 0) does choosing an invoice format prompt for one.
        If _customerId = 0 Then
            ' The property to read is named by a string-table entry and read late-bound from
            ' whichever option raised the event. When it is True, customer search opens as if
            ' btnBuscarCliente had been clicked.
            If CallByName(sender, App.StringTable.GetText(61880), CallType.Get) = True Then Call OnSelectCustomerClick(btnBuscarCliente, Nothing)
        End If

    End Sub

    '________________________________________________________________________________________________________
    Private Sub OnNoOpClick(sender As Object, e As EventArgs) Handles chkTicketEmail.CheckedChanged

    End Sub


    Private Sub SaveSelectedRepresentative(sender As Object, e As EventArgs) Handles cmbRepDom.SelectedIndexChanged
        ' The stored id is the list position plus one, so the third entry (index 2) gives 3, and
        ' no selection (index -1) gives 0.
        App.CashDeskHelpers.CurrentRecordId = cmbRepDom.SelectedIndex + 1
        App.CashDeskHelpers.sRepartidor_Domicilio = cmbRepDom.Text

    End Sub

    Private Sub ShowTicketPreview(sender As Object, e As EventArgs) Handles btnVerTicket.Click
        Dim importeBase As Double = 0
        Dim importeIVA As Double = 0

        ' When totals exclude tax, the preview gets the subtotal and the tax separately. Otherwise
        ' the tax-inclusive total is the base and the tax is zero. The text-to-Double assignments
        ' throw if a box is not numeric.
        If App.CashDeskHelpers.bTotalVenta_Con_Iva = False Then
            importeBase = txtSubTotal.Text
            importeIVA = txtImpuesto.Text
        Else
            importeBase = txtTotalIvaIncluido.Text
            importeIVA = 0
        End If

        ' Panel3 is shown only while the modal preview is open and hidden once it closes.
        Me.Panel3.Visible = True
        Dim posSup As Point = New Point(Panel4.Left + Panel4.Width - 2, fr_teclado.Top)
        Dim tamano As Size = New Size(fr_teclado.Width + 2, fr_teclado.Height + (cmdEuro.Height * 2))
        ' The discount is passed as an absolute value, so -5 and 5 both reach the preview as 5.
        Dim VerTicket As frmVerTicket = New frmVerTicket(posSup, tamano, Panel4.Left + fr_teclado.Left - 4, fr_teclado.Top, importeBase, importeIVA, CDbl(txtRecargoValor.Text), Math.Abs(CDbl(txtDescuentoValor.Text)))
        VerTicket.ShowDialog()
        Me.Panel3.Visible = False


    End Sub

    Private Sub OnAmountKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescuento.KeyPress
        Dim Tipo As New ComprobacionesNet
        ' The typed character is replaced by whatever textoNumerico returns for this box and the
        ' configured rounding digits.
        e.KeyChar = Tipo.textoNumerico(e.KeyChar, sender, App.CashDeskHelpers.RoundingDigits)

    End Sub

    Private Sub OnPrintInvoiceToggled(sender As Object, e As EventArgs) Handles chkImprimirFactura.CheckedChanged
        ' Checking preselects one of the three formats from CurrentRecording, which in turn fires
        ' EnableCustomerSearch. Unchecking hides the frame and clears all three formats.
        If chkImprimirFactura.Checked Then
            frImprimirFactura.Visible = True
            If App.CashDeskHelpers.CurrentRecording = App.StringTable.GetText(60320) Then
                Me.optFacturaA5.Checked = True
            ElseIf App.CashDeskHelpers.CurrentRecording = App.StringTable.GetText(61895) Then
                Me.optFactura10.Checked = True
            Else
                Me.optFactura.Checked = True
            End If
        Else
            frImprimirFactura.Visible = False
            Me.optFactura.Checked = False
            Me.optFactura10.Checked = False
            Me.optFacturaA5.Checked = False
        End If

    End Sub

    Private Sub ShowPrintCheckbox(sender As Object, e As EventArgs) Handles rbFactura.CheckedChanged
        ' Shows the print checkbox only when no customer is set. Nothing here hides it again.
        If _customerId = 0 Then
            chkImprimirFactura.Visible = True
        End If

    End Sub

    Private Sub SplitTotalEvenly(sender As Object, e As EventArgs) Handles cmdDolar.Click
        If App.CashDeskHelpers.cambioDolar > 0 Then
            App.CashDeskHelpers.tipo_cambio_nombre = App.StringTable.GetText(44980)
            ' The converted total always starts from the amount kept in the Tag, so repeated
            ' clicks do not compound. With a Tag of 100 and a rate of 1.25, the box shows 80. The
            ' rate check above prevents division by zero. The amount due is then set to match.
            txtTotalVenta.Text = FormatNumber(CDbl(txtTotalVenta.Tag) / App.CashDeskHelpers.cambioDolar, App.CashDeskHelpers.RoundingDigits)
            txtEntrega.Text = txtTotalVenta.Text
            App.CashDeskHelpers.cambioActual = App.CashDeskHelpers.cambioDolar
            ' Three statements from the string table run in order through Connection2.
            App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(45112))
            App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(44991))
            Dim todoOK = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(45229))
        End If

    End Sub

    Private Sub SplitTotalByItems(sender As Object, e As EventArgs) Handles cmdEuro.Click
        If App.CashDeskHelpers.cambioEuro > 0 Then
            App.CashDeskHelpers.tipo_cambio_nombre = App.StringTable.GetText(45359)
            ' Same conversion as the dollar button, using the euro rate. For example, a Tag of 90
            ' at a rate of 0.9 gives 100.
            txtTotalVenta.Text = FormatNumber(CDbl(txtTotalVenta.Tag) / App.CashDeskHelpers.cambioEuro, App.CashDeskHelpers.RoundingDigits)
            txtEntrega.Text = txtTotalVenta.Text
            App.CashDeskHelpers.cambioActual = App.CashDeskHelpers.cambioEuro
            Dim grabado = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(45112))
            App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(44991))
            Dim todoOK = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(45368))
        End If

    End Sub

    Private Sub SplitTotalByCustomAmount(sender As Object, e As EventArgs) Handles cmdOtro.Click
        If App.CashDeskHelpers.cambioOtro > 0 Then
            ' The currency name is taken from the button caption, and no database statements run
            ' for this currency.
            App.CashDeskHelpers.tipo_cambio_nombre = cmdOtro.Text
            txtTotalVenta.Text = FormatNumber(CDbl(txtTotalVenta.Tag) / App.CashDeskHelpers.cambioOtro, App.CashDeskHelpers.RoundingDigits)
            txtEntrega.Text = txtTotalVenta.Text
            App.CashDeskHelpers.cambioActual = App.CashDeskHelpers.cambioOtro
        End If

    End Sub

    Private Sub ConfirmAndSendEmail(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Mail opens only after a Yes answer. The profile text decides which of the two mail forms
        ' is shown.
        Dim respuesta As MsgBoxResult = MsgBox(App.StringTable.GetText(61904), vbYesNo, App.StringTable.GetText(62114))
        If respuesta = vbYes Then
            If App.CashDeskHelpers.CurrentProfile.Contains(App.StringTable.GetText(54162)) Or App.CashDeskHelpers.CurrentProfile.Contains(App.StringTable.GetText(54100)) Then
                Dim frmCorreos = New ServicioCorreos.frmPrincipal(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, App.CashDeskHelpers.sServidorCorreo)
                Dim Resp2 = frmCorreos.ShowDialog()
            Else
                Dim frmCorreos2 = New ServicioCorreos.frmPrincipalSolver(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, App.CashDeskHelpers.sServidorCorreo)
                Dim Resp2 = frmCorreos2.ShowDialog()
            End If
        End If

    End Sub

    Private Sub QuitarPropina(sender As Object, e As EventArgs) Handles cmdQuitarPropina.Click
        Dim mensaje As String = App.StringTable.GetText(59453)
        Dim PCambio As Double
        Dim sTecla As String = App.StringTable.GetText(59470)

        ' The returned message replaces the initial text. The tip is removed only if sTecla still
        ' equals the same string-table text after this call.
        mensaje = App.CashDeskHelpers.LoadCurrentSettings(PCambio, sTecla)
        If sTecla = App.StringTable.GetText(59470) Then
            If txtPropina.Text.Length > 0 Then
                ' Both boxes are converted as numbers, so a total of 25.50 with a tip of 2.50
                ' becomes 23.00. The amount due is set to match and the change is reset to zero.
                txtTotalVenta.Text = FormatNumber(txtTotalVenta.Text - txtPropina.Text, App.CashDeskHelpers.RoundingDigits)
                txtEntrega.Text = FormatNumber(CDbl(txtTotalVenta.Text), App.CashDeskHelpers.RoundingDigits)
                txtCambio.Text = FormatNumber(0, App.CashDeskHelpers.RoundingDigits)
            End If
        End If
        ' The tip box is cleared whether or not the total was changed.
        txtPropina.Text = ""

    End Sub

    Private Sub ShowPurchaseHistory(sender As Object, e As EventArgs) Handles btnHistorico.Click
        ' The customer name for the history window is looked up by _customerId. The window opens
        ' just to the right of Panel4, at the same size.
        Dim nombreCliente As String = App.CashDeskHelpers.GetPanelLabel(App.CashDeskHelpers.Connection2, _customerId)
        Dim posSup As Point = New Point(Panel4.Left + Panel4.Width, Panel4.Top)
        Dim tamano As Size = New Size(Panel4.Width, Panel4.Height)
        Dim verHistorial As Clientes.frmHistorial = New Clientes.frmHistorial(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, App.CashDeskHelpers.sConfiguracionHistorial, posSup, tamano, Panel4.Left, _customerId, nombreCliente)
        Dim Resp2 = verHistorial.ShowDialog()

    End Sub

    Private Sub SyncHistoryButton(sender As Object, e As EventArgs) Handles lblCliente.VisibleChanged
        ' Keeps the history button visible exactly when the customer label is visible.
        btnHistorico.Visible = lblCliente.Visible

    End Sub

    Private Sub ApplyBonoDenda(sender As Object, e As EventArgs) Handles cmdBonoDenda.Click
        Dim posSup As Point = New Point(Panel4.Left + Panel4.Width, Panel4.Top)
        Dim tamano As Size = New Size(Panel4.Width, Panel4.Height)
        Dim verBono As FacturacionElectronicaPV.frmBonoDenda = New FacturacionElectronicaPV.frmBonoDenda(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, App.CashDeskHelpers.sServidorCorreo, posSup, tamano)
        If verBono.ShowDialog() = DialogResult.OK Then
            ' Only the most recent bono amount is kept in _bonoDendaAmount.
            _bonoDendaAmount = verBono.importeBonoDenda
            ' The bono is subtracted from the total currently shown, not from the Tag, and an
            ' empty box counts as 0. A total of 50 with a bono of 20 shows 30, and each further
            ' accepted dialog subtracts again.
            Dim valor As Double = If(txtTotalVenta.Text.Length > 0, CDbl(txtTotalVenta.Text), 0)
            valor -= _bonoDendaAmount
            txtTotalVenta.Text = FormatNumber(valor, App.CashDeskHelpers.RoundingDigits)
        End If
    End Sub

End Class

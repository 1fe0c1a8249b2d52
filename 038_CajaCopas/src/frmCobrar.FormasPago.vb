' Drives the payment step of the checkout form. It loads the active payment methods from the
' FORMAS_PAGO table as touch buttons, preselects one, and keeps the tendered amount, change and
' finish button in step with what the user types. Clicking a method sets lblNomFPago, whose Tag
' holds the method code that UpdateChange later checks, and code 1 switches to the mixed
' card-plus-cash frame. Amounts come from an on-screen keypad that writes into whichever amount
' box last got focus, tracked in _amountTextBox. The two mixed fields rebalance each other against
' the sale total, using _isCardPayment and _isCustomerSelected as guards so each handler's own
' write does not set off the other.
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    'para controlar los campos de pago mixto
    'para las formas de pago

    Private Sub LoadPaymentMethods()
        ' Numbers each button's control name, e.g. FPG_1_<name>, FPG_2_<name>, so names stay
        ' distinct even when two methods share a name.
        Dim contador As Integer = 1

        _paymentItems = New List(Of Object)
        Dim ColorAzulClaro As Color
        ' Defaults for the method preselected after loading: code 3 with a string-table name,
        ' replaced below by any active row flagged ESTARJETA.
        Dim DatosObjeto_Codigo As Integer = 3
        Dim DatosObjeto_Nombre As String = App.StringTable.GetText(58269)
        Dim datosObjeto_EsTarjeta As Boolean = False
        Dim lpos As Integer = 0
        ' Only active rows (ESTADO = 1) are loaded, in NUMERO_ORDEN order; when a pending sale id
        ' is set, the FPAGO2 key selects a different set of methods.
        Dim nombreclave As String = "SELECT ID, NUMERO_ORDEN, VALOR, DESCRIPCION,FVENCIMIENTO, ESTADO, NOMBRE, ESTONACIONAL, COLOR, ESTARJETA FROM FORMAS_PAGO WHERE (ESTADO = 1) and clave='FPAGO' order by NUMERO_ORDEN"
        If App.CashDeskHelpers.PendingSaleId > 0 Then
            nombreclave = "SELECT ID, NUMERO_ORDEN, VALOR, DESCRIPCION,FVENCIMIENTO, ESTADO, NOMBRE, ESTONACIONAL, COLOR, ESTARJETA FROM FORMAS_PAGO WHERE (ESTADO = 1) and clave='FPAGO2' order by NUMERO_ORDEN"
        End If

        Dim dtrFormasPago As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(nombreclave)
        Dim pp As Integer = 0
        While dtrFormasPago.Read
            ' A stored COLOR is made opaque by forcing alpha to 255; rows without one cycle
            ' through four helper colours by position, e.g. the fifth button (lpos 4) gets index 0
            ' again.
            If dtrFormasPago.Item("COLOR").ToString.Length > 0 Then
                ColorAzulClaro = Color.FromArgb(255, Color.FromArgb(dtrFormasPago.Item("COLOR")))
            Else
                pp = lpos Mod 4
                ColorAzulClaro = App.CashDeskHelpers.GetColorForIndex(pp)
            End If

            ' Each card row overwrites the default, so with several card rows the one latest in
            ' NUMERO_ORDEN becomes the preselected method.
            If Not IsDBNull(dtrFormasPago.Item("ESTARJETA")) Then
                If dtrFormasPago.Item("ESTARJETA") = True Then
                    DatosObjeto_Codigo = dtrFormasPago.Item("VALOR")
                    DatosObjeto_Nombre = dtrFormasPago.Item("NOMBRE")
                End If
            End If
            ' A null ESTARJETA counts as not a card.
            datosObjeto_EsTarjeta = IIf(IsDBNull(dtrFormasPago.Item("ESTARJETA")) = True, False, dtrFormasPago.Item("ESTARJETA"))
            Dim PagoPagar As App.CashDeskHelpers.NoteRecord
            PagoPagar = New App.CashDeskHelpers.NoteRecord(dtrFormasPago.Item("VALOR").ToString, dtrFormasPago.Item("DESCRIPCION").ToString, dtrFormasPago.Item("NOMBRE").ToString, dtrFormasPago.Item("NOMBRE").ToString, dtrFormasPago.Item("DESCRIPCION").ToString, datosObjeto_EsTarjeta)

            ' Each button carries its NoteRecord, which OnPaymentMethodClick reads back from the
            ' clicked panel object.
            objFPago = App.CashDeskHelpers.CreateLabeledPanel(PagoPagar, "FPG_" & contador & "_" & PagoPagar.Name, "", _
                                                 _colorizer.ObtenerColor_MarcoBoton, App.CashDeskHelpers.LetterColor, ColorAzulClaro, Color.Transparent, "FPG_" & contador & "_" & PagoPagar.Name, False, 12, System.Drawing.FontStyle.Bold, False, False, ContentAlignment.MiddleCenter)
            contador = contador + 1
            AddHandler objFPago.ClickBoton, AddressOf OnPaymentMethodClick

            _paymentItems.Add(objFPago)
            lpos = lpos + 1
        End While
        PanelFormasPago.MostrarLista(_paymentItems)


        ' With at least one method loaded, the default method is applied as if chosen; its card
        ' flag is reread from the table by VALOR rather than taken from the loop.
        If _paymentItems.Count > 0 Then
            lblNomFPago.Visible = True
            lblNomFPago.Text = DatosObjeto_Nombre
            lblNomFPago.Tag = DatosObjeto_Codigo
            datosObjeto_EsTarjeta = tipoformaPago(DatosObjeto_Codigo)
            ' Code 1 opens the mixed frame beside Label2 with tendered reset to zero, and focus
            ' goes to the card field so typing there splits the total.
            If DatosObjeto_Codigo = 1 Then
                txtEntrega.Text = ""
                frPagoMixto.Top = Label2.Top - 20
                frPagoMixto.Left = Label2.Left
                frPagoMixto.Visible = True
                txtEntrega.Text = FormatNumber(0, App.CashDeskHelpers.RoundingDigits)
                txtMixtoTarjeta.Focus()
            Else
                ' For a card method the whole total is treated as tendered, so the check below
                ' shows the finish button at once.
                If datosObjeto_EsTarjeta Then
                    txtEntrega.Text = txtTotalVenta.Text
                End If
            End If
            ' The finish button appears only when tendered covers the total; otherwise focus
            ' returns to the tendered box for keypad entry.
            If txtEntrega.Text.Length > 0 Then
                If CDbl(txtEntrega.Text) >= CDbl(txtTotalVenta.Text) Then
                    cmdTerminarVenta.Visible = True
                Else
                    txtEntrega.Focus()
                End If
            Else
                txtEntrega.Focus()
            End If
            _lastPaymentName = lblNomFPago.Text
        End If

    End Sub
    ''' <summary>
    ''' Returns the ESTARJETA flag of the first row whose VALOR equals codigo, or False when there
    ''' is no such row or the flag is null.
    ''' </summary>
    Function tipoformaPago(codigo As Integer) As Boolean
        tipoformaPago = False
        Dim sentecia As String = "SELECT ID, NUMERO_ORDEN, VALOR, DESCRIPCION, FVENCIMIENTO, ESTADO, NOMBRE, ESTONACIONAL, COLOR, ESTARJETA FROM FORMAS_PAGO where VALOR=" & codigo
        Dim dr As DataTableReader
        dr = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sentecia)
        If dr.Read = True Then
            tipoformaPago = IIf(IsDBNull(dr("ESTARJETA")) = True, False, dr("ESTARJETA"))
        End If
        dr.Close()
    End Function

    ''' <summary>
    ''' Resets the mixed frame, records the chosen method in lblNomFPago (Text = name, Tag = code)
    ''' and prefills the tendered amount according to the method code.
    ''' </summary>
    Private Sub OnPaymentMethodClick(ByVal sender As Object, ByVal idBoton As PanelTactil2017.ObjetoPanel)
        frPagoMixto.Visible = False
        txtMixtoTarjeta.Text = ""
        txtMixtoEfectivo.Text = ""
        Dim _objeto As New PanelTactil2017.ObjetoPanel
        _objeto = idBoton
        Dim valor As String
        Dim datosObjeto_EsTarjeta As Boolean = False
        ' A panel without a record gets code -1, which UpdateChange reads as no method chosen, so
        ' it then leaves the finish button as it is.
        If _objeto.Valor Is Nothing Then
            valor = "-1"
            lblNomFPago.Text = ""
        Else
            Dim FormaPagoCobrar As App.CashDeskHelpers.NoteRecord = _objeto.Valor
            valor = FormaPagoCobrar.Code
            lblNomFPago.Text = FormaPagoCobrar.Name
            ' The record's IsEnabled flag decides here whether the total is prefilled as for a
            ' card.
            datosObjeto_EsTarjeta = FormaPagoCobrar.IsEnabled
        End If


        lblNomFPago.Tag = valor
        ' valor is a string compared with numbers, so VB converts it; code 1 opens the mixed
        ' payment, and code 2 fills the exact total and enables finishing right away.
        If valor = 1 Then
            txtEntrega.Text = ""
            frPagoMixto.Top = Label2.Top - 20
            frPagoMixto.Left = Label2.Left
            frPagoMixto.Visible = True
            txtEntrega.Text = FormatNumber(0, App.CashDeskHelpers.RoundingDigits)
            txtMixtoTarjeta.Focus()
        ElseIf valor = 2 Then
            txtEntrega.Text = txtTotalVenta.Text
            cmdTerminarVenta.Visible = True
        Else
            If datosObjeto_EsTarjeta Then
                txtEntrega.Text = txtTotalVenta.Text
            End If
            If txtEntrega.Text.Length > 0 Then
                If CDbl(txtEntrega.Text) >= CDbl(txtTotalVenta.Text) Then
                    cmdTerminarVenta.Visible = True
                Else
                    txtEntrega.Focus()
                End If
            Else
                txtEntrega.Focus()
            End If
            txtEntrega.Focus()
        End If
        _lastPaymentName = lblNomFPago.Text
    End Sub

    ''' <summary>
    ''' Every digit key, CE and Button3 share one routine; the key's Tag carries its character or
    ''' command.
    ''' </summary>
    Private Sub OnKeypadClick(sender As Object, e As EventArgs) Handles bt_9.Click,
            bt_8.Click,
            bt_7.Click,
            bt_6.Click,
            bt_5.Click,
            bt_4.Click,
            bt_3.Click,
            bt_2.Click,
            bt_1.Click,
            bt_ce.Click,
            bt_0.Click,
            Button3.Click
        EscribirTeclado(sender)
    End Sub

    ''' <summary>
    ''' Applies one keypad press to the amount box that last had focus; nothing happens until a box
    ''' has been focused.
    ''' </summary>
    Sub EscribirTeclado(ByVal tecla As Object)
        Dim CheckCampos As New UtilidadesNet.ComprobacionesNet
        If _amountTextBox Is Nothing Then
            Exit Sub
        End If
        ' Because focusing a box selects all its text, the first key press replaces the old amount
        ' instead of appending to it.
        If _amountTextBox.SelectionLength = _amountTextBox.Text.Length Then
            _amountTextBox.Text = ""
        End If
        _amountTextBox.SelectionStart = _amountTextBox.Text.Length
        Dim letra As Char
        Dim letra2 As Integer
        Dim _objeto As New Button
        _objeto = tecla
        ' A property of the Tag, looked up by a name from the string table, above 1 marks the
        ' command keys: Ok maps to Enter and CE to Delete. Other tags go through textoNumerico,
        ' which yields the character to append given the rounding digits.
        If CallByName(_objeto.Tag, App.StringTable.GetText(8678), CallType.Get) > 1 Then
            If _objeto.Tag = "Ok" Then
                letra2 = Keys.Enter
            ElseIf _objeto.Tag = "CE" Then
                letra2 = Keys.Delete
            End If
        Else
            letra = CheckCampos.textoNumerico(_objeto.Tag, _amountTextBox, App.CashDeskHelpers.RoundingDigits)
            letra2 = Asc(letra)
        End If


        ' Errors during the edit are ignored, so a failing key press leaves the box unchanged from
        ' that point on.
        On Error Resume Next


        ' Read-only boxes are never edited; Delete drops the last character, Enter adds nothing,
        ' and anything else is appended.
        If _amountTextBox.ReadOnly = False Then
            If letra2 = Keys.Delete And Len(_amountTextBox.Text) > 0 Then
                _amountTextBox.Text = _amountTextBox.Text.Substring(0, Len(_amountTextBox.Text) - 1)
            Else
                If letra2 <> Keys.Delete And letra2 <> Keys.Enter Then
                    _amountTextBox.Text = _amountTextBox.Text & Chr(letra2)
                End If
            End If
        End If

        On Error GoTo 0

    End Sub

    Private Sub OnCancelClick(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OnTextBoxEnter(sender As Object, e As EventArgs) Handles txtMixtoEfectivo.GotFocus,
            txtDescuento.GotFocus,
            txtMixtoTarjeta.GotFocus,
            txtEntrega.GotFocus
        ' The focused box becomes the keypad target and stays so after losing focus, until another
        ' of these boxes is entered.
        _amountTextBox = CType(sender, TextBox)
        _amountTextBox.BackColor = _colorizer.ObtenerColor_Foco
        _amountTextBox.SelectAll()
    End Sub

    Private Sub ApplyTextBoxColor(sender As Object, e As EventArgs) Handles txtMixtoTarjeta.LostFocus,
        txtEntrega.LostFocus,
            txtDescuento.LostFocus,
        txtMixtoEfectivo.LostFocus
        ' Only the colour is reset; the keypad target is unchanged.
        sender.BackColor = _colorizer.ObtenercolorTextBox
    End Sub

    Private Sub OnTenderedChanged(sender As Object, e As EventArgs) Handles txtEntrega.TextChanged
        ' With either the tendered or the total box empty, change shows zero and finishing is
        ' blocked.
        If txtEntrega.Text.Length > 0 And txtTotalVenta.Text.Length > 0 Then
            UpdateChange()
        Else
            txtCambio.Text = FormatNumber(0, App.CashDeskHelpers.RoundingDigits)
            cmdTerminarVenta.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Computes change from the tendered amount: in mixed mode the sum of cash and card (zero
    ''' unless both are filled), otherwise txtEntrega. E.g. total 12.50 with tendered 20 gives
    ''' change 7.50 and shows the finish button; tendered 10 gives change 0 and hides it.
    ''' </summary>
    Private Sub UpdateChange()
        Dim Entrega As Double = 0
        If frPagoMixto.Visible = True Then
            'sumamos los dos campos
            If txtMixtoTarjeta.Text.Length > 0 And txtMixtoEfectivo.Text.Length > 0 Then
                Entrega = CDbl(txtMixtoEfectivo.Text) + CDbl(txtMixtoTarjeta.Text)
            End If
        Else
            If txtEntrega.Text.Length > 0 Then
                Entrega = CDbl(txtEntrega.Text)
            End If
        End If
        Dim total As Double = CDbl(txtTotalVenta.Text)
        If Entrega >= total Then
            txtCambio.Text = FormatNumber(Entrega - total, App.CashDeskHelpers.RoundingDigits)

            ' With no method chosen (Tag -1) the change is still shown, but the finish button's
            ' visibility is left as it was.
            If lblNomFPago.Tag = -1 Then
                Exit Sub
            End If

            cmdTerminarVenta.Visible = True
        Else
            cmdTerminarVenta.Visible = False
            txtCambio.Text = FormatNumber(0, App.CashDeskHelpers.RoundingDigits)
        End If

    End Sub
    ''' <summary>
    ''' Rebalances the mixed split when the card amount changes: cash becomes total minus card. With
    ''' total 30, card 10 gives cash 20, and card 45 gives cash 0 and mixed change 15; an empty card
    ''' field puts the whole total in cash.
    ''' </summary>
    Private Sub OnCardChanged(sender As Object, e As EventArgs) Handles txtMixtoTarjeta.TextChanged
        ' _isCustomerSelected is true only while OnCashChanged rewrites this field, and
        ' _isCardPayment is raised here so the cash write below does not rebalance back.
        If _isCustomerSelected = False Then
            _isCardPayment = True
            If txtMixtoTarjeta.Text.Length > 0 Then
                Dim tarjeta As Double = txtMixtoTarjeta.Text
                Dim efectivo As Double = 0

                If txtMixtoEfectivo.Text.Length > 0 Then
                    efectivo = txtMixtoEfectivo.Text
                End If
                Dim tot As Double = txtTotalVenta.Text
                efectivo = tot - tarjeta
                If efectivo < 0 Then
                    txtMixtoEfectivo.Text = FormatNumber(0, App.CashDeskHelpers.RoundingDigits)
                    txtMixtoCambio.Text = FormatNumber(efectivo * -1, App.CashDeskHelpers.RoundingDigits)
                Else
                    txtMixtoEfectivo.Text = FormatNumber(efectivo, App.CashDeskHelpers.RoundingDigits)
                    txtMixtoCambio.Text = FormatNumber(0, App.CashDeskHelpers.RoundingDigits)
                End If
            Else
                txtMixtoEfectivo.Text = txtTotalVenta.Text
            End If
            _isCardPayment = False
        End If
        UpdateChange()
    End Sub

    ''' <summary>
    ''' Mirror of OnCardChanged: a new cash amount sets card to total minus cash, floored at zero
    ''' with the overpayment shown as mixed change; an empty cash field puts the whole total on
    ''' card.
    ''' </summary>
    Private Sub OnCashChanged(sender As Object, e As EventArgs) Handles txtMixtoEfectivo.TextChanged
        If _isCardPayment = False Then
            _isCustomerSelected = True
            If txtMixtoEfectivo.Text.Length > 0 Then
                Dim efectivo As Double = txtMixtoEfectivo.Text
                Dim tarjeta As Double = 0

                If txtMixtoTarjeta.Text.Length > 0 Then
                    tarjeta = txtMixtoTarjeta.Text
                End If
                Dim tot As Double = txtTotalVenta.Text
                tarjeta = tot - efectivo
                If tarjeta < 0 Then
                    txtMixtoTarjeta.Text = FormatNumber(0, App.CashDeskHelpers.RoundingDigits)
                    txtMixtoCambio.Text = FormatNumber(tarjeta * -1, App.CashDeskHelpers.RoundingDigits)
                Else
                    txtMixtoTarjeta.Text = FormatNumber(tarjeta, App.CashDeskHelpers.RoundingDigits)
                    txtMixtoCambio.Text = FormatNumber(0, App.CashDeskHelpers.RoundingDigits)
                End If
            Else
                txtMixtoTarjeta.Text = txtTotalVenta.Text
            End If
            _isCustomerSelected = False
        End If
        UpdateChange()
    End Sub

    ''' <summary>
    ''' Shows lblDisponibles with a column from the first row of a query held in the string table,
    ''' falling back to a fixed string-table text when that column is null; with no row the label
    ''' stays hidden.
    ''' </summary>
    Public Sub CargarDatosCorreo()
        lblDisponibles.Text = ""
        lblDisponibles.Visible = False
        Dim dr As DataTableReader
        Dim sentencia As String = App.StringTable.GetText(58962)
        dr = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sentencia)
        If dr.Read Then
            lblDisponibles.Text = IIf(IsDBNull(dr(App.StringTable.GetText(59087))), App.StringTable.GetText(6601), dr(App.StringTable.GetText(59087)))
            lblDisponibles.Visible = True
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Fills cmbRepDom with four fixed entries, selects the second and publishes it to
    ''' CashDeskHelpers as a 1-based id (2) plus its display text.
    ''' </summary>
    Public Sub CargarCombo()
        cmbRepDom.Items.Clear()
        cmbRepDom.Items.Add(App.StringTable.GetText(59124))
        cmbRepDom.Items.Add(App.StringTable.GetText(59147))
        cmbRepDom.Items.Add(App.StringTable.GetText(59168))
        cmbRepDom.Items.Add(App.StringTable.GetText(59183))
        cmbRepDom.SelectedIndex = 1
        App.CashDeskHelpers.CurrentRecordId = cmbRepDom.SelectedIndex + 1
        App.CashDeskHelpers.CurrentRecordName = cmbRepDom.Text
    End Sub

End Class

' Handles customer selection, the discount panel, the receipt or invoice choice and three
' print-option checkboxes on the payment form. Choosing a customer opens a modal search dialog.
' When the desk accepts card or cash, the customer's invoicing data is looked up, and a warning
' dialog is shown first if that data is incomplete. An attached customer's id is kept in
' _customerId, written to the current sale through Connection2.Update_BD_Local, and shown with its
' points in lblCliente. Applying a discount recomputes discount, tax, total and change from the
' sale's undiscounted total, then reruns the room surcharge and tip calculations.
Imports FacturacionElectronicaPeru.FuncionesComunes


Partial Public Class frmCobrar
    Inherits Form

    ''' <summary>
    ''' Places the search dialog over this form, and only acts when that dialog returns OK.
    ''' AcceptsCard is tested before AcceptsCash, so when both flags are set the stricter card rules
    ''' apply. A desk with neither flag attaches the customer with no data check. Any other dialog
    ''' result leaves _customerId unchanged and unchecks the invoice options.
    ''' </summary>
    Private Sub OnSelectCustomerClick(sender As Object, e As EventArgs) Handles btnBuscarCliente.Click

        ' Use a Point object to specify the location.
        Dim clientLocation As New Point(Me.Left, Me.Top)
        ' Passes this form's position and size so the search dialog can line up with it.
        Dim clientSize As New Size(Me.Width, Me.Height)

        ' Create an instance of frmBuscarCliente.
        Dim clientFrame As New frmBuscarCliente(clientLocation, clientSize)


        ' Show the Clients Form.
        Dim Valor As DialogResult = clientFrame.ShowDialog()

        If Valor = DialogResult.OK Then

            If App.CashDeskHelpers.AcceptsCard Then
                'Comprobamos si tiene los datos completos del cliente para poder hacer la factura.

                Dim Valor_Vuelta As String = ""
                Dim Codigo_Identificacion As String = ""
                Dim Nombre_Cliente_Factura As String = ""

                Dim Domicilio_Cliente_Factura As String = ""

                Dim Localidad_Cliente_Factura As String = ""



                Dim objConexion As New FacturacionElectronicaPV.ConexionNet(App.CashDeskHelpers.Connection)

                ' Each variable starts empty, so anything the lookup does not fill fails the
                ' length test below.
                Valor_Vuelta = ObtenerDatosTicketBaiClienteXCodigo(objConexion, clientFrame.Valor, Codigo_Identificacion, Nombre_Cliente_Factura, Domicilio_Cliente_Factura, Localidad_Cliente_Factura)

                Dim faltan_datos As Boolean = False

                ' Card sales need a non-empty lookup result, name, address and locality. For
                ' example, a customer with a name but no locality goes to the warning dialog
                ' instead.
                If Valor_Vuelta.Length > 0 And Nombre_Cliente_Factura.Length > 0 And Domicilio_Cliente_Factura.Length > 0 And Localidad_Cliente_Factura.Length > 0 Then
                    'OK. Cliente con todos los datos necesarios para poder hacer la factura en los dos casos, empresa y particular

                    _customerId = clientFrame.Valor

                    ' _customerId must be set before this call because it is concatenated into the
                    ' statement. The statement is tied to the current sale through
                    ' CurrentSaleNumber, and its row count is ignored here.
                    App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(4769), App.StringTable.GetText(60710) & _customerId & App.StringTable.GetText(4143), "", False, App.StringTable.GetText(4812) & App.CashDeskHelpers.CurrentSaleNumber, False, "", "", "", -1L)
                    ' Name and points are read back through Connection2 after the sale has been
                    ' updated.
                    Dim Nombre_Cliente As String = App.CashDeskHelpers.GetPanelLabel(App.CashDeskHelpers.Connection2, _customerId)

                    Dim Puntos As Double = App.CashDeskHelpers.GetAmountById(App.CashDeskHelpers.Connection2, _customerId)

                    ' Points appear only when positive. For example, 12.5 gives "Cliente: NAME
                    ' 12.5 Punto/s.", while 0 shows the name alone.
                    If Puntos > 0 Then
                        Me.lblCliente.Text = "Cliente: " & Nombre_Cliente & "    " & Puntos & " Punto/s."
                    Else
                        Me.lblCliente.Text = "Cliente: " & Nombre_Cliente
                    End If

                    Me.lblCliente.Visible = True
                    ' Highlights the label with the colorizer's focus colour. The branch with no
                    ' data check does not set this colour.
                    Me.lblCliente.BackColor = _colorizer.ObtenerColor_Foco

                Else
                    'No esta completos los datos para hacer ticket factura

                    Dim MiFormulario As New FacturacionElectronicaPV.frmAvisoClienteIncompleto(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, App.CashDeskHelpers.RutaBaseDatosCentral, Panel4.Location, Panel4.Size, clientFrame.Valor)

                    Dim Valor_Vuelta_Opcion As DialogResult = MiFormulario.ShowDialog()

                    ' The customer is attached only if the warning dialog returns OK. Otherwise
                    ' _customerId keeps its previous value and the invoice options are left as
                    ' they are.
                    If Valor_Vuelta_Opcion = DialogResult.OK Then

                        _customerId = clientFrame.Valor

                        Dim Regs As Integer = App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(4769), App.StringTable.GetText(60710) & _customerId & App.StringTable.GetText(4143), "", False, App.StringTable.GetText(4812) & App.CashDeskHelpers.CurrentSaleNumber, False, "", "", "", -1L)

                        Dim Nombre_Cliente As String = App.CashDeskHelpers.GetPanelLabel(App.CashDeskHelpers.Connection2, _customerId)

                        Dim Puntos As Double = App.CashDeskHelpers.GetAmountById(App.CashDeskHelpers.Connection2, _customerId)

                        If Puntos > 0 Then
                            Me.lblCliente.Text = "Cliente: " & Nombre_Cliente & "    " & Puntos & " Punto/s."
                        Else
                            Me.lblCliente.Text = "Cliente: " & Nombre_Cliente
                        End If

                        Me.lblCliente.Visible = True
                        Me.lblCliente.BackColor = _colorizer.ObtenerColor_Foco

                    End If

                End If

            ElseIf App.CashDeskHelpers.AcceptsCash Then
                'Comprobamos si tiene los datos completos del cliente para poder hacer la factura sólo como negocio.


                Dim Valor_Vuelta As String = ""
                Dim Codigo_Identificacion As String = ""
                Dim Nombre_Cliente_Factura As String = ""

                Dim Domicilio_Cliente_Factura As String = ""

                Dim Localidad_Cliente_Factura As String = ""

                Dim objConexion As New FacturacionElectronicaPV.ConexionNet(App.CashDeskHelpers.Connection)

                Valor_Vuelta = ObtenerDatosTicketBaiClienteXCodigo(objConexion, clientFrame.Valor, Codigo_Identificacion, Nombre_Cliente_Factura, Domicilio_Cliente_Factura, Localidad_Cliente_Factura)

                Dim faltan_datos As Boolean = False

                ' Cash sales use a looser test. Only the lookup result and the name must be
                ' non-empty, and address and locality may be blank.
                If Valor_Vuelta.Length > 0 And Nombre_Cliente_Factura.Length > 0 Then
                    'OK. Cliente con todos los datos necesarios para poder hacer la factura en los dos casos, empresa y particular


                    _customerId = clientFrame.Valor

                    App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(4769), App.StringTable.GetText(60710) & _customerId & App.StringTable.GetText(4143), "", False, App.StringTable.GetText(4812) & App.CashDeskHelpers.CurrentSaleNumber, False, "", "", "", -1L)

                    Dim Nombre_Cliente As String = App.CashDeskHelpers.GetPanelLabel(App.CashDeskHelpers.Connection2, _customerId)

                    Dim Puntos As Double = App.CashDeskHelpers.GetAmountById(App.CashDeskHelpers.Connection2, _customerId)

                    If Puntos > 0 Then
                        Me.lblCliente.Text = "Cliente: " & Nombre_Cliente & "    " & Puntos & " Punto/s."
                    Else
                        Me.lblCliente.Text = "Cliente: " & Nombre_Cliente
                    End If

                    Me.lblCliente.Visible = True
                    Me.lblCliente.BackColor = _colorizer.ObtenerColor_Foco

                Else
                    'No esta completos los datos para hacer ticket factura

                    Dim MiFormulario As New FacturacionElectronicaPV.frmAvisoClienteIncompleto(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, App.CashDeskHelpers.RutaBaseDatosCentral, Panel4.Location, Panel4.Size, clientFrame.Valor)

                    Dim Valor_Vuelta_Opcion As DialogResult = MiFormulario.ShowDialog()

                    If Valor_Vuelta_Opcion = DialogResult.OK Then

                        _customerId = clientFrame.Valor

                        Dim Regs As Integer = App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(4769), App.StringTable.GetText(60710) & _customerId & App.StringTable.GetText(4143), "", False, App.StringTable.GetText(4812) & App.CashDeskHelpers.CurrentSaleNumber, False, "", "", "", -1L)

                        Dim Nombre_Cliente As String = App.CashDeskHelpers.GetPanelLabel(App.CashDeskHelpers.Connection2, _customerId)

                        Dim Puntos As Double = App.CashDeskHelpers.GetAmountById(App.CashDeskHelpers.Connection2, _customerId)

                        If Puntos > 0 Then
                            Me.lblCliente.Text = "Cliente: " & Nombre_Cliente & "    " & Puntos & " Punto/s."
                        Else
                            Me.lblCliente.Text = "Cliente: " & Nombre_Cliente
                        End If

                        Me.lblCliente.Visible = True
                        Me.lblCliente.BackColor = _colorizer.ObtenerColor_Foco

                    End If

                End If
            Else
                _customerId = clientFrame.Valor
                ' No completeness check is done here. The middle of the statement comes from a
                ' different string-table entry than in the card and cash branches.
                Dim Regs As Integer = App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(4769), App.StringTable.GetText(60778) & _customerId & App.StringTable.GetText(4143), "", False, App.StringTable.GetText(4812) & App.CashDeskHelpers.CurrentSaleNumber, False, "", "", "", -1L)

                Dim Nombre_Cliente As String = App.CashDeskHelpers.GetPanelLabel(App.CashDeskHelpers.Connection2, _customerId)

                Dim Puntos As Double = App.CashDeskHelpers.GetAmountById(App.CashDeskHelpers.Connection2, _customerId)

                If Puntos > 0 Then
                    Me.lblCliente.Text = "Cliente: " & Nombre_Cliente & "    " & Puntos & " Punto/s."
                Else
                    Me.lblCliente.Text = "Cliente: " & Nombre_Cliente
                End If
                Me.lblCliente.Visible = True

            End If

        Else
            'No ha puesto ningún cliente

            optFactura.Checked = False
            ' Unchecks all three invoice option buttons so no invoice format stays selected
            ' without a chosen customer.
            optFactura10.Checked = False
            optFacturaA5.Checked = False

        End If

    End Sub


    ''' <summary>
    ''' Stores the new state in Tiquet so the next view can restore it. It then runs two statements
    ''' in order through GrabacionBD, reusing Valor_Vuelta for both row counts.
    ''' </summary>
    Private Sub OnPrintTicketCheckedChanged(sender As Object, e As EventArgs) Handles chkImprimirTicket.CheckedChanged
        'Se tilda o se destilda si hay que imprimir el ticket opcional de cartón

        Dim Destildado As String = IIf(chkImprimirTicket.Checked = True, "Destildado", "Tildado")

        'para que me recuerde que estado esta en la siguente vista
        App.CashDeskHelpers.Tiquet = chkImprimirTicket.Checked

        ' The first statement is built from string-table text with the branch code and license
        ' serial appended directly.
        Dim insertar = App.StringTable.GetText(60809) & App.CashDeskHelpers.BranchCode & App.CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245)
        Dim Valor_Vuelta As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(insertar)

        ' The second statement carries the word picked by IIf, which is "Destildado" when the box
        ' is checked and "Tildado" when it is not.
        Dim insertar2 = App.StringTable.GetText(60959) & App.CashDeskHelpers.BranchCode & App.CashDeskHelpers.LicenseSerial & App.StringTable.GetText(23261) & Destildado & App.StringTable.GetText(13071)
        Valor_Vuelta = App.CashDeskHelpers.Connection2.GrabacionBD(insertar2)
    End Sub

    ''' <summary>
    ''' Follows the same two-statement pattern as the ticket checkbox, but saves the state in Ticket
    ''' and uses other string-table entries.
    ''' </summary>
    Private Sub OnCashDrawerCheckedChanged(sender As Object, e As EventArgs) Handles chk_cajetin.CheckedChanged
        'Se tilda o se destilda si hay que imprimir el ticket opcional de cartón
        Dim Destildado As String = IIf(chk_cajetin.Checked = True, "Destildado", "Tildado")

        'para que me recuerde que estado esta en la siguente vista
        App.CashDeskHelpers.Ticket = chk_cajetin.Checked
        Dim insertar = App.StringTable.GetText(61113) & App.CashDeskHelpers.BranchCode & App.CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245)
        Dim Valor_Vuelta As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(insertar)

        Dim insertar2 = App.StringTable.GetText(61259) & App.CashDeskHelpers.BranchCode & App.CashDeskHelpers.LicenseSerial & App.StringTable.GetText(23261) & Destildado & App.StringTable.GetText(13071)
        Valor_Vuelta = App.CashDeskHelpers.Connection2.GrabacionBD(insertar2)
    End Sub

    ''' <summary>
    ''' Shows the discount panel and puts the cursor in the percentage box so the amount can be
    ''' typed at once.
    ''' </summary>
    Private Sub OnShowDiscountPanelClick(sender As Object, e As EventArgs) Handles btnDescuento.Click
        fr_PanelDescuento.Visible = True
        txtDescuento.Focus()
    End Sub

    ''' <summary>
    ''' An empty percentage does nothing except move focus to the tendered amount. Otherwise a
    ''' director must approve, and then every total on the form is recomputed. btnDescuento is
    ''' disabled at the end, so the panel cannot be reopened from that button afterwards.
    ''' </summary>
    Private Sub OnApplyDiscountClick(sender As Object, e As EventArgs) Handles btnGuardarDescuento.Click
        'OK. Tenemos que recalcular y mostrar todo

        If txtDescuento.Text <> "" Then
            ' If approval is refused, the method exits before any field has changed.
            If App.CashDeskHelpers.ShowDirectorDialog(_employee, Me.Size, False) = False Then Exit Sub

            Dim Des As Double
            Dim DesImp As Double
            Dim Total_Sin_ImpuestosdesBd As Double

            'Buscamos el Totalsin incluir los descuentos excepto el que va aplicar con este nuevo descuento y con ello recalculamos todo 
            'Solo los que toquen, el recargo del salon y los impuestos
            Total_Sin_ImpuestosdesBd = App.CashDeskHelpers.gFactura.ObtenerTotalSinDescuentos(App.CashDeskHelpers.Connection2, App.CashDeskHelpers.CurrentSaleNumber)


            ' The discount is taken from the total without earlier discounts. For example, a total
            ' of 200 at 10 gives Des = 20, shown as -20.00 when RoundingDigits is 2. A percentage
            ' that is not numeric makes CDbl throw.
            Des = (Total_Sin_ImpuestosdesBd * (CDbl(txtDescuento.Text) / 100))
            txtDescuentoValor.Text = FormatNumber(-Des, App.CashDeskHelpers.RoundingDigits)

            ' Tax is cut by the same percentage of the value currently shown. For example, 42 at
            ' 10 gives 4.2 off, which leaves 37.80.
            DesImp = CDbl(txtImpuesto.Text) * (CDbl(txtDescuento.Text) / 100)
            txtImpuesto.Text = FormatNumber(CDbl(txtImpuesto.Text) - DesImp, App.CashDeskHelpers.RoundingDigits)

            ' Net total is the undiscounted total minus the discount, which is 180 in the example.
            txtTotalVenta.Text = FormatNumber(Total_Sin_ImpuestosdesBd - Des, App.CashDeskHelpers.RoundingDigits)

            'Si no esta incluido el IVA en los Precios hay que sumarselo al total a cobrar
            If App.CashDeskHelpers.Precios_Con_Iva = False Then
                ' When prices exclude VAT, the reduced tax is added to the total, giving 217.80 in
                ' the example. This line rounds to a fixed 2 digits rather than RoundingDigits.
                txtTotalVenta.Text = FormatNumber(CDbl(txtTotalVenta.Text) + CDbl(txtImpuesto.Text), 2)
            End If

            Dim cambio As Double

            ' An empty tendered box is left alone. A non-positive amount sets both change and
            ' tendered to the new total.
            If txtEntrega.Text <> "" Then
                If CDbl(txtEntrega.Text) > 0 Then

                    ' For example, 250 tendered against 217.80 gives change of 32.20. The tendered
                    ' box is then overwritten with the total.
                    cambio = (CDbl(txtEntrega.Text) - CDbl(txtTotalVenta.Text))

                    txtCambio.Text = FormatNumber(cambio, App.CashDeskHelpers.RoundingDigits)

                    txtEntrega.Text = FormatNumber(txtTotalVenta.Text, App.CashDeskHelpers.RoundingDigits)

                Else
                    txtCambio.Text = FormatNumber(txtTotalVenta.Text, App.CashDeskHelpers.RoundingDigits)
                    txtEntrega.Text = FormatNumber(txtTotalVenta.Text, App.CashDeskHelpers.RoundingDigits)
                End If
            End If


            ' Percentages accumulate in this box as numbers. For example, an existing 5 plus a new
            ' 10 shows 15.
            txtDescuentoTotal.Text = CStr(CDbl(txtDescuentoTotal.Text) + CDbl(txtDescuento.Text))
            txtDescuentoTotal.Visible = True
            lblDescuentoTotal.Visible = True
            Label6.Visible = True


            fr_PanelDescuento.Visible = False
            btnDescuento.Enabled = False
            'Buscamos el id del descuento aplicado

            Dim idDescuento As Long = -1

            ' idDescuento starts at -1 and is passed as text to the surcharge routine. The
            ' returned name string is not used here.
            Dim Descuentos As String = App.CashDeskHelpers.FindNameAndId(App.CashDeskHelpers.CurrentSaleNumber, idDescuento)

            'Recalculamos los recargos, si hubiera

            If App.CashDeskHelpers.Precios_Con_Iva = False Then
                ' The surcharge routine is chosen by the same VAT flag that decided above whether
                ' tax was added to the total.
                AplicarRecargoxSalonIvaNoIncluido(CStr(idDescuento))
            Else
                AplicarRecargoxSalonIvaIncluido(CStr(idDescuento))
            End If

            ' The tip is recomputed last, after the surcharge step has run.
            CalculateTip()

        End If
        ' Focus returns to the tendered amount on both the applied and the empty paths.
        txtEntrega.Focus()
    End Sub

    Private Sub OnHideDiscountPanelClick(sender As Object, e As EventArgs) Handles btnCancelarDescuento.Click
        ' Hides the panel without changing any amount or the discount button.
        fr_PanelDescuento.Visible = False
    End Sub


    ''' <summary>
    ''' Runs on both check and uncheck. A checked box gives sale type "B" and an unchecked one gives
    ''' "F". Checking hides the invoice-print controls, but unchecking re-shows only
    ''' chkImprimirFactura, not frImprimirFactura.
    ''' </summary>
    Private Sub OnReceiptTypeCheckedChanged(sender As Object, e As EventArgs) Handles optBoleta.CheckedChanged

        If optBoleta.Checked = True Then
            Tipo_Venta_Parametro = "B"
            chkImprimirTicket.Text = "Imprimir Ticket"

            If App.CashDeskHelpers.Portugal Then
                ' Portugal overrides the ticket label that was just set.
                chkImprimirTicket.Text = "Imprimir Factura"
            End If

            chkImprimirFactura.Visible = False
            frImprimirFactura.Visible = False


            optFactura.Checked = False
            optFactura10.Checked = False
            optFacturaA5.Checked = False
            ' Detaches the customer by resetting the id to 0. lblCliente is not changed here.
            _customerId = 0

        Else
            Tipo_Venta_Parametro = "F"
            chkImprimirTicket.Text = "Imprimir Albarán"
            chkImprimirFactura.Visible = True

        End If
    End Sub


    ''' <summary>
    ''' Uses the same pattern as the other print checkboxes. The state is remembered in
    ''' chkImprimirCocina_Ticket, and two GrabacionBD statements are run in order.
    ''' </summary>
    Private Sub OnPrintKitchenCheckedChanged(sender As Object, e As EventArgs) Handles chkImprimiCocina.CheckedChanged
        'Se tilda o se destilda si hay que imprimir el ticket de cocina
        Dim Destildado As String = IIf(chkImprimiCocina.Checked = True, "Destildado", "Tildado")

        'para que chkImprimirCocina_Ticket recuerde que estado esta en la siguiente vista
        App.CashDeskHelpers.chkImprimirCocina_Ticket = chkImprimiCocina.Checked


        Dim insertar = App.StringTable.GetText(61576) & App.CashDeskHelpers.BranchCode & App.CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245)
        Dim Valor_Vuelta As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(insertar)

        Dim insertar2 = App.StringTable.GetText(61726) & App.CashDeskHelpers.BranchCode & App.CashDeskHelpers.LicenseSerial & App.StringTable.GetText(23261) & Destildado & App.StringTable.GetText(13071)
        Valor_Vuelta = App.CashDeskHelpers.Connection2.GrabacionBD(insertar2)
    End Sub


End Class

' Prepares the payment form when it opens and maps the F1–F12 keys to payment actions. On load it
' reads settings and sale totals from CashDeskHelpers and sets the discount, surcharge,
' invoice-type and print options. It then applies the salon surcharge for the salon's tax mode,
' adds the tip, and loads the optional second-currency button. For a registered administrator it
' compares stored invoice figures with the current sale's temporary figures and shows only the
' difference. Later visibility checks read txtTotalVenta after those steps have run, so the steps
' must keep their order.
Imports FacturacionElectronicaPV
Imports App
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

#Region "Variables Generales frmCobrar.vb"

#Region "Cargar"

#Region "Load"

    ''' <summary>
    ''' Runs once as the form opens. CalculateTip and the closing checks parse the total text boxes
    ''' with CDbl, so those boxes must hold numbers by the time each step reads them.
    ''' </summary>
    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' KeyPreview sends key presses to the form before the focused control, so the function
        ' keys reach HandleKeyDown whichever control has focus.
        Me.KeyPreview = True
        AddHandler Me.KeyDown, AddressOf HandleKeyDown

        Label9.BackColor = _colorizer.ObtenerColor_Foco
        btnVerTicket.BackColor = _colorizer.ObtenerColor_Foco
        Panel3.Left = 0

        Me.CargarDatosCorreo()
        ToolTip1.SetToolTip(PictureBox1, App.StringTable.GetText(59200))
        lblNomFPago.Text = ""
        lblCliente.Text = ""

        Me.chkImprimirTicket.Checked = CashDeskHelpers.ComprobarTicketSalonFormaPago

        Me.chk_cajetin.Checked = CashDeskHelpers.PV_CajetinImprimir
        Me.chkImprimiCocina.Checked = CashDeskHelpers.PV_CajetinCocinaImprimir
        ' The discount starts at zero. The Tag keeps an unformatted zero beside the formatted
        ' text.
        Me.txtDescuentoTotal.Text = FormatNumber(0, CashDeskHelpers.RoundingDigits)
        Me.txtDescuentoTotal.Tag = 0
        ' The discounted value starts at the full sale amount: the sum of the total column for the
        ' current sale number, rounded to RoundingDigits.
        Me.txtDescuentoValor.Text = FormatNumber(CashDeskHelpers.SumColumnTotal(CashDeskHelpers.CurrentSaleNumber), CashDeskHelpers.RoundingDigits)
        Me.txtRecargo.Text = FormatNumber(0, CashDeskHelpers.RoundingDigits)
        Me.txtRecargoValor.Text = FormatNumber(0, CashDeskHelpers.RoundingDigits)

        ' The mixed-payment frame is placed over the Label2/txtEntrega area, so it takes the place
        ' of the tendered-amount field.
        frPagoMixto.Top = Label2.Top
        frPagoMixto.Left = txtEntrega.Left


        'Si habilitado Facturacion electronica en punto de venta, se habilita ventana de eleccion
        frBoletaFactura.Visible = CashDeskHelpers.PV_FacturasElectronicas
        ' With electronic invoicing on, the receipt option is preselected in the receipt/invoice
        ' chooser.
        If CashDeskHelpers.PV_FacturasElectronicas Then
            Tipo_Venta_Parametro = "boleta"
            If Tipo_Venta_Parametro = "boleta" Then
                optBoleta.Checked = True

            Else
                rbFactura.Checked = True

            End If


        End If

        ' In generic-receipt mode the receipt option is relabelled.
        If CashDeskHelpers.PV_BoletaGenerica Then optBoleta.Text = "no_fiscal"


        frImprimirFactura.BackColor = Color.Transparent
        optFactura.Checked = False
        optFactura10.Checked = False
        optFacturaA5.Checked = False
        LoadPaymentMethods()
        ' The salon id starts at -1 and is passed to FindNameAndId with the current sale number.
        ' Whatever value it holds afterwards is passed to the surcharge method.
        Dim lngIdSalon As Long = -1
        CashDeskHelpers.FindNameAndId(CashDeskHelpers.CurrentSaleNumber, lngIdSalon)
        'OBTENER CALCULO RECARGO COMO EN PANEL TACTIL
        If Not CashDeskHelpers.SalonIvaIncluido Then
            AplicarRecargoxSalonIvaNoIncluido(lngIdSalon)

        Else
            AplicarRecargoxSalonIvaIncluido(lngIdSalon)
            ' In tax-included mode the subtotal and tax rows are hidden. The tax-included total
            ' and its label move into the subtotal's position.
            Me.lblSubtotal.Visible = False
            Me.txtSubTotal.Visible = False
            Me.txtImpuesto.Visible = False
            Me.lblImpuesto.Visible = False

            txtTotalIvaIncluido.Location = txtSubTotal.Location
            lblTotalIvaincluido.Location = lblSubtotal.Location
            lblTotalIvaincluido.Visible = True
            txtTotalIvaIncluido.Visible = True


        End If
        ' The tip runs after the surcharge step because it reads the total, subtotal or
        ' tax-included total boxes.
        CalculateTip()

        If CashDeskHelpers.AsociarBonoCliente Then
            CargarCombo()
            cmbRepDom.Visible = True


        End If

        CargarMonedas()
        ' Both flags must be true. The stored invoice figures go into _total_venta and
        ' _sumaIvaSalon, and the current sale's temporary figures into _total_venta_temp,
        ' _propina_temp and _recargo_temp.
        If CashDeskHelpers.IsRegistered And CashDeskHelpers.IsAdmin Then
            Dim _conexion As New FacturacionElectronicaPV.ConexionNet(CashDeskHelpers.Connection2._conexion)
            Dim _sumaIvaSalon As Double = 0
            Dim _total_venta As Double = FacturacionElectronicaPeru.FuncionesModificacionFacturas.ObtenerDatosFactura(_conexion, CashDeskHelpers.OwnerEmail, _sumaIvaSalon, _total_venta, False)
            Dim _propina_temp As Double = 0
            Dim _recargo_temp As Double = 0
            Dim _total_venta_temp As Double = FacturacionElectronicaPeru.FuncionesModificacionFacturas.ObtenerDatosFacturaTemp(_conexion, CashDeskHelpers.CurrentSaleNumber, _propina_temp, _total_venta_temp, _recargo_temp)
            ' If the totals or the tip amounts differ, only the difference is charged. Example:
            ' stored 100 and 5, temporary 120 and 8. Without tax included that gives 20 + 3 = 23;
            ' with tax included it gives 20.
            If _total_venta <> _total_venta_temp Or _sumaIvaSalon <> _propina_temp Then
                Dim diferencia_final As Double = _total_venta_temp - _total_venta
                If Not CashDeskHelpers.SalonIvaIncluido Then
                    Dim _diferencia_temp As Double = _propina_temp - _sumaIvaSalon
                    diferencia_final = diferencia_final + _diferencia_temp
                End If
                txtTotalVenta.Text = FormatNumber(diferencia_final, CashDeskHelpers.RoundingDigits)
                txtEntrega.Text = FormatNumber(diferencia_final, CashDeskHelpers.RoundingDigits)
                txtCambio.Text = "0,00"
                ' A negative difference means money goes back. Example: temporary 80 against
                ' stored 100 gives -20, so the tendered, change and related labels are hidden.
                If diferencia_final < 0 Then
                    Label2.Visible = False
                    txtEntrega.Visible = False
                    Label7.Visible = False
                    txtCambio.Visible = False
                    Label3.Visible = False
                    txtTotalVenta.Focus()

                End If

                cmdTerminarVenta.Visible = True

            End If

        End If

        ' A pending sale, or a negative total, switches the form to deposit mode. Most options are
        ' hidden, the tendered amount is read-only, and the deposit info frame takes its place.
        If CashDeskHelpers.PendingSaleId > 0 Or CDbl(txtTotalVenta.Text) < 0 Then

            btnSalir.Visible = False
            btnBuscarCliente.Visible = False
            btnDescuento.Visible = False
            btnVerTicket.Visible = False
            frImprimirFactura.Visible = False
            chkImprimiCocina.Visible = False
            chkTicketEmail.Visible = False
            chkImprimirFactura.Visible = False
            PictureBox1.Visible = False
            txtEntrega.ReadOnly = True
            frAbonoInfo.Left = Label2.Left
            frAbonoInfo.Top = txtEntrega.Top
            frAbonoInfo.Visible = True

        Else

            ' The voucher button appears only outside deposit mode and only when cards are
            ' accepted.
            If CashDeskHelpers.AcceptsCard Then
                cmdBonoDenda.Visible = True

            End If
        End If

        If CashDeskHelpers.AcceptsCash Then Label21.Text = "Facturar"
        ' A PendingSaleId of -1 means no pending sale. If that sale totals exactly zero, the
        ' print, client, discount and cash-drawer options are hidden, and the cash-drawer box is
        ' unchecked so it stays off.
        If CashDeskHelpers.PendingSaleId = -1 Then
            If CashDeskHelpers.AcceptsCash Or CashDeskHelpers.AcceptsCard Then
                If txtTotalVenta.Text.Length > 0 Then
                    If CDbl(txtTotalVenta.Text) = 0 Then
                        chkImprimirFactura.Visible = False
                        chkImprimiCocina.Visible = False
                        chkTicketEmail.Visible = False
                        btnBuscarCliente.Visible = False
                        chk_cajetin.Visible = False
                        chk_cajetin.Checked = False
                        PictureBox1.Visible = False
                        lblDisponibles.Visible = False
                        btnDescuento.Visible = False

                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Reads one row of currency data. If both columns have values, the button shows the currency
    ''' and valorEuro takes the stored rate. If either is null, the rate is reset to 1 and the
    ''' button is hidden. If no row comes back, the button stays hidden and valorEuro is left
    ''' unchanged.
    ''' </summary>
    Sub CargarMonedas()

        cmdOtro.Visible = False
        Dim dtrDRAux As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(App.StringTable.GetText(27875))
        If dtrDRAux.Read Then
            If Not IsDBNull(dtrDRAux("moneda")) And Not IsDBNull(dtrDRAux("valor_moneda")) Then
                cmdOtro.Text = dtrDRAux("moneda")
                ' The split applies only when the text has exactly one " - " separator. Example:
                ' "Dólar - USD" gives the text "Dólar" and the Tag "USD". With two separators the
                ' full text is kept.
                If UBound(Split(dtrDRAux("moneda"), " - ")) = 1 Then

                    cmdOtro.Text = Split(dtrDRAux("moneda"), " - ")(0)
                    cmdOtro.Tag = Split(dtrDRAux("moneda"), " - ")(1)

                End If
                CashDeskHelpers.valorEuro = dtrDRAux("valor_moneda")
                cmdOtro.Visible = True

            Else
                CashDeskHelpers.valorEuro = 1
                cmdOtro.Visible = False

            End If

        End If
        dtrDRAux.Close()
    End Sub

#End Region

#Region "EventosControles"

    ''' <summary>
    ''' Key presses are suppressed by default and passed through again only under Case Else. F1 to
    ''' F11 (key values 112–122) select the payment item at index 0 to 10; for example, F3 is 114
    ''' and needs at least three items. The item's record is read by a late-bound CallByName
    ''' property get, whose name comes from the string table. F12 finishes the sale.
    ''' </summary>
    Private Sub HandleKeyDown(sender As Object, e As KeyEventArgs)
        e.SuppressKeyPress = True
        Select Case e.KeyValue
            Case 112 'F1
                If _paymentItems.Count > 0 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(0), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 113 'F2
                If _paymentItems.Count > 1 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(1), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 114 'F3
                If _paymentItems.Count > 2 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(2), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 115 'F4
                If _paymentItems.Count > 3 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(3), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 116 'F5
                If _paymentItems.Count > 4 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(4), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 117 'F6
                If _paymentItems.Count > 5 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(5), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 118 'F7
                If _paymentItems.Count > 6 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(6), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 119 'F8
                If _paymentItems.Count > 7 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(7), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 120 'F9
                If _paymentItems.Count > 8 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(8), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 121 'F10
                If _paymentItems.Count > 9 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(9), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 122 'F11
                If _paymentItems.Count > 10 Then
                    Dim fPago As CashDeskHelpers.NoteRecord = CallByName(_paymentItems(10), App.StringTable.GetText(59442), CallType.Get)
                    SeleccionFPago(fPago.Code, fPago.Name, fPago.IsEnabled)
                End If

            Case 123 'F12
                OnTerminarVentaClick(cmdTerminarVenta, Nothing)
            Case Else
                e.SuppressKeyPress = False
        End Select

    End Sub

#End Region

#Region "Metodos"

    ''' <summary>
    ''' The tip starts hidden and at zero. It is shown only when the tip switch is on and the
    ''' settings give both a non-empty label and a positive value.
    ''' </summary>
    Private Sub CalculateTip()
        txtPropina.Visible = False
        lblPropina.Visible = False
        txtPropina.Text = "0"
        If CashDeskHelpers.PV_PropinaSwich = True Then
            Dim _Texto_Propina As String = "Propina"
            Dim _Valor_Propina As Double
            Dim _Tipo As String = "Porcentaje"
            ' The label comes back as the return value, and the code then reads _Valor_Propina and
            ' _Tipo after the call.
            _Texto_Propina = CashDeskHelpers.LoadCurrentSettings(_Valor_Propina, _Tipo)
            If Len(_Texto_Propina) > 0 And _Valor_Propina > 0 Then
                cmdQuitarPropina.Visible = True
                txtPropina.Visible = True
                lblPropina.Visible = True
                lblPropina.Text = _Texto_Propina
                ' For a percentage tip the amount is shown but the total is left as it is.
                ' Example: total 50 and value 10 give a tip of 5.
                If _Tipo = "Porcentaje" Then
                    txtPropina.Text = FormatNumber(CDbl(txtTotalVenta.Text) * (_Valor_Propina / 100), CashDeskHelpers.RoundingDigits)

                Else
                    Dim PorcRecargo As Double = 0
                    Dim PorcDescuento As Double = 0
                    If Len(txtRecargo.Tag) > 0 Then PorcRecargo = CDbl(txtRecargo.Tag)
                    If Len(txtDescuento.Text) > 0 Then PorcDescuento = CDbl(txtDescuento.Text)
                    '- Calcula la propina en base a la suma del subtotal y el iva, si tiene
                    If CashDeskHelpers.SalonIvaIncluido Then
                        txtPropina.Text = FormatNumber(CDbl(txtTotalIvaIncluido.Text) * (_Valor_Propina / 100), CashDeskHelpers.RoundingDigits)
                    Else
                        txtPropina.Text = FormatNumber(CDbl(txtSubTotal.Text) * (_Valor_Propina / 100), CashDeskHelpers.RoundingDigits)

                    End If

                    ' - Actualiza los textos de los valores con el valor de la propina
                    txtTotalVenta.Text = FormatNumber(CDbl(txtTotalVenta.Text) + CDbl(txtPropina.Text), -1)
                    txtEntrega.Text = txtTotalVenta.Text
                    txtCambio.Text = FormatNumber(0, CashDeskHelpers.RoundingDigits)

                End If

            End If

        End If

    End Sub

#End Region

#End Region

#End Region

End Class

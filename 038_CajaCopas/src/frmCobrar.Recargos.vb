' Computes and shows the payable total of the current sale in the payment form, including an
' optional room surcharge, and finishes the sale when the button is clicked. ComputeSalesTotal
' rebuilds a net total from the sale's lines in the database. The two surcharge routines read the
' surcharge percentage for a room and rewrite the form's total, amount-tendered and change boxes.
' The click handler sends a sale whose total is zero to TerminarPrecioCero, which closes and
' cleans it up directly; any other sale goes to FinalizarVenta. All of these work on the sale held
' in CashDeskHelpers.CurrentSaleNumber through CashDeskHelpers.Connection2.
Imports DisenoTicket
Imports App

Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    Private Function ComputeSalesTotal(ByVal ConsecVenta As Long,
                                       ByVal ConIva As Boolean, ByVal RecargoTotal As Double, ByVal DescuentoTotal As Double) As Double
        'obtiene el total de la venta y le descuenta los descuentos por linea + si se ingreso por linea un recargo se lo somete a impuesto
        Dim SqlConsulta As String
        Dim Total As Double = 0
        ' The tax condition text placed in the query depends on ConIva. Without tax, any surcharge
        ' passed in is zeroed.
        Dim CondicionIva As String = App.StringTable.GetText(5514)
        If ConIva Then
            CondicionIva = App.StringTable.GetText(4666)
        Else
            RecargoTotal = 0
        End If

        ' The query is built from string-table fragments, the tax condition (inserted twice) and
        ' the sale number.
        SqlConsulta = App.StringTable.GetText(59490) & CondicionIva & App.StringTable.GetText(59778) & CondicionIva &
                      App.StringTable.GetText(59793) & ConsecVenta & App.StringTable.GetText(59824)
        Dim DR_Venta As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(SqlConsulta)

        Dim contador As Integer = 0
        While DR_Venta.Read()
            Dim ImpuestoLinea As Double = DR_Venta(App.StringTable.GetText(59913))
            Dim Valor_Linea As Double

            ' With tax, the gross line value has its line discount removed and the global
            ' surcharge and discount percentages applied, all taken from the same gross column.
            ' The tax is then extracted on the assumption that the value already includes it. For
            ' example, a gross of 121 with no discounts or surcharge at a rate of 21 gives tax 121
            ' - 121/1.21 = 21 and a net of 100.
            If ConIva Then
                Valor_Linea = DR_Venta(App.StringTable.GetText(25233)) - DR_Venta(App.StringTable.GetText(59938))
                Valor_Linea = Valor_Linea + DR_Venta(App.StringTable.GetText(25233)) * (RecargoTotal / 100)
                Valor_Linea = Valor_Linea - DR_Venta(App.StringTable.GetText(25233)) * (DescuentoTotal / 100)
                ImpuestoLinea = Valor_Linea - (Valor_Linea / (1 + DR_Venta(App.StringTable.GetText(59967)) / 100))

                Valor_Linea = Valor_Linea - ImpuestoLinea
            Else
                ' Without tax, the line adds one stored column, subtracts the line discount and
                ' subtracts the stored tax read above.
                Valor_Linea = DR_Venta(App.StringTable.GetText(25233)) + DR_Venta(App.StringTable.GetText(59992)) - DR_Venta(App.StringTable.GetText(59938)) - ImpuestoLinea
            End If

            Total = Total + Valor_Linea
            contador = contador + 1
        End While
        ' An empty result leaves Total at 0.
        DR_Venta.Close()
        Return Total
    End Function

    'esta funcion calcula el subtotal del recargo por salon con base en la funcion calcular subtotal de la
    'clase cuentas del principal debido al problema que tiene con los cortes sucesivos
    Public Sub AplicarRecargoxSalonIvaNoIncluido(ByVal codSalon As String)
        'variables para calcular el recargo
        Dim desc1, tot_Desc1 As Double
        ' Clearing the surcharge box first means a room with no positive percentage leaves it
        ' empty, while the total, tax and amount boxes stay unchanged.
        tot_Desc1 = 0
        txtRecargo.Text = ""
        txtRecargo.Tag = ""
        Dim impuesto As Double

        Dim total As Double = CDbl(txtTotalVenta.Text)
        'calcula si existe un recargo para el salon actual o no
        desc1 = CashDeskHelpers.GetAmountById(CLng(codSalon))

        ' The percentage is applied to the undiscounted sale total minus the absolute discount.
        ' For example, with a 10% surcharge, 200 - 20 = 180 gives a surcharge of 18.
        If desc1 > 0 Then
            'calcula el subtotal
            tot_Desc1 = (CashDeskHelpers.gFactura.ObtenerTotalSinDescuentos(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber) -
                    Math.Abs(CDbl(txtDescuentoValor.Text))) * (desc1 / 100)

            ' Tax is raised by the same percentage only when no total discount is shown. The new
            ' tax then feeds the recomputed total.
            If CDbl(txtDescuentoTotal.Text) = 0 Then
                'Ganar la suma de impuesto aplicado al valor del recargo
                impuesto = CDbl(txtImpuesto.Text) * (desc1 / 100)
                txtImpuesto.Text = FormatNumber(CDbl(txtImpuesto.Text) + impuesto, CashDeskHelpers.RoundingDigits, , , )
            End If

            'nuevo calculo del valor total de la venta incluyendo recargo y los impuesto aplicados a dicho recargo
            total = CDbl(txtSubTotal.Text) - Math.Abs(CDbl(txtDescuentoValor.Text)) + tot_Desc1 + CDbl(txtImpuesto.Text)

            ' The Text property keeps the percentage, and Tag keeps the unrounded surcharge
            ' amount.
            txtRecargo.Text = desc1
            txtRecargo.Tag = tot_Desc1
            txtRecargoValor.Text = FormatNumber(tot_Desc1, CashDeskHelpers.RoundingDigits, , , )

            lblRecargo.Visible = True
            txtRecargo.Visible = True
            lblTextoRecargo.Visible = True

            'Mostrar Total con recargo en Pantalla
            txtTotalVenta.Text = FormatNumber(total, CashDeskHelpers.RoundingDigits, , , )
            ' The amount tendered is reset to the new total, so the change starts at zero.
            txtEntrega.Text = FormatNumber(total, CashDeskHelpers.RoundingDigits, , , )
            txtCambio.Text = FormatNumber(0, CashDeskHelpers.RoundingDigits, , , )
        End If
    End Sub

    ''' <summary>
    ''' Prices here already include tax, so the surcharge is added to the displayed total and the
    ''' tax box is left alone.
    ''' </summary>
    Public Sub AplicarRecargoxSalonIvaIncluido(ByVal codSalon As String)

        Dim desc1, tot_Desc1 As Double
        tot_Desc1 = 0
        txtRecargo.Text = ""
        txtRecargo.Tag = ""
        Dim total As Double = CDbl(txtTotalVenta.Text)
        desc1 = CashDeskHelpers.GetAmountById(CLng(codSalon))

        If desc1 > 0 Then
            tot_Desc1 = (CashDeskHelpers.gFactura.ObtenerTotalSinDescuentos(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber) -
                         Math.Abs(CDbl(txtDescuentoValor.Text))) * (desc1 / 100)

            txtRecargo.Text = desc1
            txtRecargo.Tag = tot_Desc1
            txtRecargoValor.Text = FormatNumber(tot_Desc1, CashDeskHelpers.RoundingDigits, , , )

            lblRecargo.Visible = True
            txtRecargo.Visible = True
            lblTextoRecargo.Visible = True
            ' The addition builds on the current displayed total, so each call adds the surcharge
            ' again on top of whatever total is already shown.
            total = total + tot_Desc1

            'Mostrar Total con recargo en Pantalla
            txtTotalVenta.Text = FormatNumber(total, CashDeskHelpers.RoundingDigits, , , )
            txtEntrega.Text = FormatNumber(total, CashDeskHelpers.RoundingDigits, , , )
            txtCambio.Text = FormatNumber(0, CashDeskHelpers.RoundingDigits, , , )
        End If
    End Sub

    Public Sub TerminarPrecioCero()
        ' The sale is closed without a price before it is printed and before its temporary records
        ' are removed.
        CashDeskHelpers.gFactura.TerminarVentaSinPrecio(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber)
        If chkImprimirTicket.Checked Then
            Dim Ticket1 As New Imprimir(CashDeskHelpers.Connection2, CashDeskHelpers.codImpresoraPredeterminada, CashDeskHelpers.RoundingDigits, -1, 1, False)
            ' The ticket is printed cantidadImpresionRecibo times. A value below 1 prints nothing.
            For i As Integer = 1 To CashDeskHelpers.cantidadImpresionRecibo
                Ticket1.ImprimirTicket(CashDeskHelpers.Cod_Zona, CashDeskHelpers.Cod_Mesa, CashDeskHelpers.CurrentSaleNumber,
                                       App.StringTable.GetText(6601), App.StringTable.GetText(40110),
                                       CashDeskHelpers.Phone, CashDeskHelpers.ContactInfo, True, False, False)
            Next
        End If
        ' Temporary invoice details are deleted before the header. Kitchen sends are then cleared
        ' unless SkipKitchenCleanup is set, and the table is freed last.
        CashDeskHelpers.gFactura.BorrarDetalle_Factura_Temp(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber, -1L, -1L, -1, True)
        CashDeskHelpers.gFactura.BorrarCabecera_Factura_Temp(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber)
        If Not CashDeskHelpers.SkipKitchenCleanup Then
            CashDeskHelpers.gFactura.BorrarEnviosAcocina(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber)
        End If
        CashDeskHelpers.gFactura.LiberarMesa(CashDeskHelpers.Connection2, codMesaCobrar)
    End Sub

    Private Sub OnTerminarVentaClick(sender As System.Object, e As System.EventArgs) Handles cmdTerminarVenta.Click
        ' Hiding the button right away makes a repeated click do nothing while the sale is being
        ' processed.
        If cmdTerminarVenta.Visible Then
            PicEspera.Visible = True
            cmdTerminarVenta.Visible = False
            'Terminar Venta
            If CashDeskHelpers.PendingSaleId = -1 Then
                If CashDeskHelpers.AcceptsCash Or CashDeskHelpers.AcceptsCard Then
                    If txtTotalVenta.Text.Length > 0 Then
                        If CDbl(txtTotalVenta.Text) = 0 Then
                            TerminarPrecioCero()
                            Me.DialogResult = System.Windows.Forms.DialogResult.OK
                            Me.Close()
                            Exit Sub
                        End If
                    End If
                End If
            End If
            FinalizarVenta()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class

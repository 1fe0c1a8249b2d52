' Saves the edits made in this form to one sale line held in SelectedRow. It checks that the cash
' desk is open and that the name, quantity and total are filled in. For rows in a sequence group,
' it checks the new quantity against the group's sequence values. It then either rewrites the
' whole line or records a lower unit price as a discount, and persists the row through
' CashDeskHelpers.gFactura.ModificarFilaVenta. When a line's quantity drops, the removed units may
' be voided in the temporary pre-ticket and kitchen tickets printed. _discountTotal is compared
' against the entered quantity as the quantity the row had before editing.
Imports App

Partial Public Class frmLupa
    Inherits System.Windows.Forms.Form

    Private Sub AcceptButtonClick(sender As System.Object, e As System.EventArgs) Handles btnAceptarCambios.Click
        'doble validacion de la caja_copas
        If Not Caja_Abierta() Then Exit Sub

        ' Any of the three sequence checks below can clear creoFila. The whole save block is
        ' guarded by it, so a failed check saves nothing and leaves the form open.
        Dim creoFila As Boolean = True

        ' Inputs are validated in order: name, then quantity, then total. Each failure shows a
        ' message and focuses the matching box in the Else branches at the end.
        If txtNomProducto.Text.Trim.Length > 0 Then
            If txtCantidad.Text.Length > 0 Then

                ' Rows whose 35577 cell is True are grouped by their 73150 cell, and the 1577 cell
                ' gives their position (1, 2 or 3). Each branch reads sequence values 1 to 3 for
                ' that group in the current sale.
                If SelectedRow.Cells.Item(App.StringTable.GetText(35577)).Value = True And SelectedRow.Cells.Item(App.StringTable.GetText(1577)).Value = 1 Then
                    'Comprobar que al sumar o restar copas la cantidad sigue estando en el mismo intervalo
                    Dim precio As Integer = SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value
                    Dim cantB As Integer = SelectedRow.Cells.Item(App.StringTable.GetText(26477)).Value
                    Dim precio1 As Integer = GetSequenceValue(1, SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber)
                    Dim precio2 As Integer = GetSequenceValue(2, SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber)
                    Dim precio3 As Integer = GetSequenceValue(3, SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber)


                    ' Position 1 is checked only when the quantity falls. Value 1 is shifted by
                    ' the change and must stay at or above values 2 and 3. Example: value1=5,
                    ' old=3, new=1 gives 5-3+1=3; with value2=4 this is lower, so message 73175 is
                    ' shown and nothing is saved.
                    If CDbl(txtCantidad.Text) < _discountTotal Then 'si la cantidad es menor que la que tenia
                        precio1 = precio1 - _discountTotal
                        precio1 = precio1 + CDbl(txtCantidad.Text)
                        If precio1 < precio2 Or precio1 < precio3 Then
                            MsgBox(App.StringTable.GetText(73175), MsgBoxStyle.OkOnly)
                            creoFila = False
                        End If
                    End If

                ElseIf SelectedRow.Cells.Item(App.StringTable.GetText(35577)).Value = True And SelectedRow.Cells.Item(App.StringTable.GetText(1577)).Value = 2 Then

                    Dim precio As Integer = SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value
                    Dim cantB As Integer = SelectedRow.Cells.Item(App.StringTable.GetText(26477)).Value
                    Dim precio1 As Integer = GetSequenceValue(1, SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber)
                    Dim precio2 As Integer = GetSequenceValue(2, SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber)
                    Dim precio3 As Integer = GetSequenceValue(3, SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber)


                    ' Position 2 is checked only when the quantity rises, and the shifted value 2
                    ' must not exceed value 1. Example: value1=4, value2=3, old=1, new=3 gives
                    ' 3-1+3=5, which is above 4, so the edit is rejected.
                    If CDbl(txtCantidad.Text) > _discountTotal Then
                        precio2 = precio2 - _discountTotal
                        precio2 = precio2 + CDbl(txtCantidad.Text)
                        If precio1 < precio2 Then
                            MsgBox(App.StringTable.GetText(37109), MsgBoxStyle.OkOnly)
                            creoFila = False
                        End If
                    End If
                ElseIf SelectedRow.Cells.Item(App.StringTable.GetText(35577)).Value = True And SelectedRow.Cells.Item(App.StringTable.GetText(1577)).Value = 3 Then
                    Dim precio As Integer = SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value
                    Dim cantB As Integer = SelectedRow.Cells.Item(App.StringTable.GetText(26477)).Value
                    Dim precio1 As Integer = GetSequenceValue(1, SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber)
                    Dim precio2 As Integer = GetSequenceValue(2, SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber)
                    Dim precio3 As Integer = GetSequenceValue(3, SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber)


                    ' Position 3 works like position 2, comparing the shifted value 3 against
                    ' value 1.
                    If CDbl(txtCantidad.Text) > _discountTotal Then
                        precio3 = precio3 - _discountTotal
                        precio3 = precio3 + CDbl(txtCantidad.Text)
                        If precio1 < precio3 Then
                            MsgBox(App.StringTable.GetText(37109), MsgBoxStyle.OkOnly)
                            creoFila = False
                        End If
                    End If
                End If

                If txtTotal.Text.Length > 0 Then
                    If creoFila Then
                        Dim nValor As Double = CDbl(txtTotal.Text) * CDbl(txtCantidad.Text)
                        ' A full line edit happens when the quantity changed or when total times
                        ' quantity reaches _limitAmount. Otherwise the Else branch keeps the
                        ' quantity and stores the price drop as a discount. Example: quantity 2
                        ' unchanged, total 3, limit 10 gives 6 < 10, so the discount path runs.
                        If _discountTotal <> CDbl(txtCantidad.Text) Or nValor >= _limitAmount Then
                            Dim iBebidaAntigua As Long = obtenerIndiceEnvioCocina(CashDeskHelpers.CurrentSaleNumber)

                            ' In Visual Basic And binds tighter than Or, so this reads as (not
                            ' registered And hosteleria) Or iBebidaAntigua > 1.
                            If Not CashDeskHelpers.IsRegistered And CashDeskHelpers.boHosteleria Or iBebidaAntigua > 1 Then
                                If CDbl(txtCantidad.Text) < _discountTotal Then
                                    ' Only the removed units are voided. Example: old 5, new 3
                                    ' voids 2 units at the 680 cell's unit price, with tax
                                    ' computed on that amount minus the line's current 741 value.
                                    Dim iNCantidad As Double = _discountTotal - CDbl(txtCantidad.Text)
                                    Dim iNPrecioTotal As Double = SelectedRow.Cells(App.StringTable.GetText(680)).Value * iNCantidad
                                    Dim dImpuestoAnular As Double = CashDeskHelpers.gFactura.ObtenerValorImpuesto(CashDeskHelpers.tipoLinea, iNPrecioTotal - SelectedRow.Cells(App.StringTable.GetText(741)).Value, SelectedRow.Cells(App.StringTable.GetText(1357)).Value)
                                    CashDeskHelpers.gFactura.AnularDetalle_Preticket_Temp(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber, SelectedRow.Cells(App.StringTable.GetText(576)).Value, SelectedRow.Cells.Item(App.StringTable.GetText(1440)).Value, SelectedRow.Cells.Item(App.StringTable.GetText(1554)).Value, iNPrecioTotal, dImpuestoAnular, iNCantidad)
                                    If iBebidaAntigua > 1 Then
                                        Dim sCadena As String = ""
                                        sCadena &= App.StringTable.GetText(67031) & CDbl(txtCantidad.Text) & App.StringTable.GetText(4143)
                                        ' The first update writes the new quantity into the local
                                        ' row matched by sale number and the 576 and 1554 cells,
                                        ' so PrintKitchenTickets sees the reduced figure. The
                                        ' second update writes back the 536 cell, which still
                                        ' holds the old quantity because the grid is only updated
                                        ' further down, so this order must be kept.
                                        CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(4666), sCadena, "", False, App.StringTable.GetText(73430) & CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(43991) & SelectedRow.Cells.Item(App.StringTable.GetText(576)).Value & App.StringTable.GetText(73455) & SelectedRow.Cells.Item(App.StringTable.GetText(1554)).Value, False, "", "", "", -1L)
                                        PrintKitchenTickets()

                                        Dim sCadena2 As String = ""
                                        sCadena2 &= App.StringTable.GetText(67031) & SelectedRow.Cells.Item(App.StringTable.GetText(536)).Value & App.StringTable.GetText(4143)
                                        CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(4666), sCadena2, "", False, App.StringTable.GetText(73430) & CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(43991) & SelectedRow.Cells.Item(App.StringTable.GetText(576)).Value & App.StringTable.GetText(73455) & SelectedRow.Cells.Item(App.StringTable.GetText(1554)).Value, False, "", "", "", -1L)
                                    End If
                                End If
                            End If
                            ' Calcular_Totales_Que_Falten runs before the grid cells are
                            ' overwritten below.
                            Calcular_Totales_Que_Falten()

                            SelectedRow.Cells.Item(App.StringTable.GetText(616)).Value = txtNomProducto.Text
                            SelectedRow.Cells.Item(App.StringTable.GetText(680)).Value = CDbl(txtTotal.Text)
                            SelectedRow.Cells.Item(App.StringTable.GetText(536)).Value = CDbl(txtCantidad.Text)
                            ' The discount comes from txtDescuento.Tag, not its Text.
                            SelectedRow.Cells.Item(App.StringTable.GetText(741)).Value = txtDescuento.Tag

                            ' The 849 cell becomes unit price times new quantity. Tax is then
                            ' taken on that amount less the 741 discount before ModificarFilaVenta
                            ' persists the row along with _items and SearchTextBox.
                            SelectedRow.Cells.Item(App.StringTable.GetText(849)).Value = SelectedRow.Cells.Item(App.StringTable.GetText(680)).Value * CDbl(txtCantidad.Text)
                            Dim dImpuestoModificado As Double = CashDeskHelpers.gFactura.ObtenerValorImpuesto(CashDeskHelpers.tipoLinea, SelectedRow.Cells(App.StringTable.GetText(849)).Value - SelectedRow.Cells(App.StringTable.GetText(741)).Value, SelectedRow.Cells(App.StringTable.GetText(1357)).Value)
                            SelectedRow.Cells(App.StringTable.GetText(1242)).Value = dImpuestoModificado

                            CashDeskHelpers.gFactura.ModificarFilaVenta(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber, SelectedRow, _items, SearchTextBox)
                        Else
                            Dim frase As String = App.StringTable.GetText(74182) & SelectedRow.Cells.Item(App.StringTable.GetText(616)).Value
                            ' By default the discount is the one-unit price difference, taken as
                            ' label price minus new total, through implicit string-to-number
                            ' conversion.
                            Dim precioTotal As Double = lblPrecioUnit.Text - txtTotal.Text
                            Dim cantidadP As Double = 1

                            ' txtCantPrecio sets how many units get the lower price. A count at or
                            ' above the line quantity ticks chkTodasPrecio, and zero or less falls
                            ' back to 1 unit with the one-unit difference. Example: unit 5, new 4,
                            ' count 3 gives 15-12=3.
                            If txtCantPrecio.Text.Length > 0 Then
                                cantidadP = CDbl(txtCantPrecio.Text)
                                If cantidadP >= txtCantidad.Text Then
                                    chkTodasPrecio.Checked = True
                                End If
                                If cantidadP <= 0 Then
                                    cantidadP = 1
                                Else
                                    precioTotal = (lblPrecioUnit.Text * cantidadP) - (txtTotal.Text * cantidadP)
                                End If
                            End If
                            ' With chkTodasPrecio ticked, the price drop covers the whole line
                            ' quantity and overrides any count given above.
                            If chkTodasPrecio.Checked Then
                                cantidadP = CDbl(txtCantidad.Text)
                                precioTotal = (lblPrecioUnit.Text * cantidadP) - (txtTotal.Text * cantidadP)
                            End If
                            ' In this branch the 849 amount is left unchanged, and tax is
                            ' recomputed on it minus the new discount.
                            Dim nImpuesto As Double = CashDeskHelpers.gFactura.ObtenerValorImpuesto(CashDeskHelpers.tipoLinea, SelectedRow.Cells(App.StringTable.GetText(849)).Value - precioTotal, SelectedRow.Cells(App.StringTable.GetText(1357)).Value)

                            SelectedRow.Cells(App.StringTable.GetText(1242)).Value = nImpuesto
                            SelectedRow.Cells(App.StringTable.GetText(741)).Value = precioTotal
                            SelectedRow.Cells(App.StringTable.GetText(616)).Value = txtNomProducto.Text
                            CashDeskHelpers.gFactura.ModificarFilaVenta(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber, SelectedRow, _items, SearchTextBox)
                        End If

                        ' After either save, rows in position 1 have the group's line taxes
                        ' recalculated, using sequence value 1 read again after the row was
                        ' persisted.
                        If SelectedRow.Cells.Item(App.StringTable.GetText(35577)).Value = True And SelectedRow.Cells.Item(App.StringTable.GetText(1577)).Value = 1 Then
                            Dim cantBase As Integer = GetSequenceValue(1, SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber)
                            RecalculateLineTaxes(SelectedRow.Cells.Item(App.StringTable.GetText(73150)).Value, CashDeskHelpers.CurrentSaleNumber, SelectedRow.Cells.Item(App.StringTable.GetText(26477)).Value, cantBase)
                        End If
                        ' The dialog returns OK and closes only when every sequence check passed.
                        DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                Else
                    ' Reached when the total is empty. Focus moves back to the total box so it can
                    ' be filled in.
                    Dim valor As MsgBoxResult = MsgBox(App.StringTable.GetText(74193), MsgBoxStyle.Information, App.StringTable.GetText(74270))
                    txtTotal.Focus()
                End If
            Else
                ' Reached when the quantity is empty. Focus moves to the quantity box.
                Dim valor As MsgBoxResult = MsgBox(App.StringTable.GetText(74279), MsgBoxStyle.Information, App.StringTable.GetText(74270))
                txtCantidad.Focus()
            End If
        Else
            ' Reached when the name is empty or only spaces, since it is trimmed before the length
            ' test.
            Dim valor As MsgBoxResult = MsgBox(App.StringTable.GetText(74342), MsgBoxStyle.Information, App.StringTable.GetText(74270))
            Me.txtNomProducto.Focus()
        End If

    End Sub

End Class

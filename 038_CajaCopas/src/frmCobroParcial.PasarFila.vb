' Moves one line between two DataGridViews, one unit at a time for whole, fully settled quantities
' and the whole line otherwise. Source cells are read by the plain column names. Destination cells
' take the same names, plus the "_grid" suffix when the destination grid is named "grid". A moved
' line merges into a matching destination row when one is found. Otherwise it becomes a new row.
' The form-level _hasHighlightedCells flag decides which pending-amount columns the destination
' shows.
Imports System.Drawing.Printing
Imports UtilidadesNet
Imports Clientes
Imports App

Partial Public Class frmCobroParcial
    Inherits Form

    ''' <summary>
    ''' Moves the row at index filaOrigen out of gridOrigen into gridDestino. It updates or removes
    ''' the source row afterwards, so filaOrigen may no longer point to the same row once the method
    ''' returns.
    ''' </summary>
    Public Sub pasarFila(ByVal gridOrigen As DataGridView, ByVal gridDestino As DataGridView, ByVal filaOrigen As Integer)
        Dim cantidad As Double = 1
        ' Only one unit moves by default. A fractional quantity (1.5 Mod 1 = 0.5) or a pending
        ' amount above zero moves the whole quantity instead, so such lines are never split.
        If gridOrigen.Rows(filaOrigen).Cells(clmLinCantidad.Name).Value Mod 1 <> 0 Or gridOrigen.Rows(filaOrigen).Cells(clmLinPendiente.Name).Value > 0 Then
            cantidad = gridOrigen.Rows(filaOrigen).Cells(clmLinCantidad.Name).Value
        End If
        Dim totalOrigen As Double
        totalOrigen = gridOrigen.Rows(filaOrigen).Cells(clmLinTotal.Name).Value
        Dim precio As Double = gridOrigen.Rows(filaOrigen).Cells(clmLinPrecio.Name).Value
        Dim sufijoGrid As String = ""
        ' When the destination is the grid named "grid", its column names carry this suffix. The
        ' source grid's names never do, so this call cannot correctly fill a destination grid with
        ' any other naming.
        If gridDestino.Name = "grid" Then
            sufijoGrid = "_grid"
        End If
        Dim filaDestinoExistente As Integer = -1
        ' The match uses the line's NombreBd and Pendiente values, and -1 means no match. Lines
        ' with the same name but a different pending amount therefore stay in separate rows.
        filaDestinoExistente = FindRowInSecondGrid(gridOrigen.Rows(filaOrigen).Cells(clmLinNombreBd.Name).Value, gridOrigen.Rows(filaOrigen).Cells(clmLinPendiente.Name).Value)

        If filaDestinoExistente = -1 Then
            Dim fila = gridDestino.Rows.Add()
            filaDestinoExistente = gridDestino.Rows.Count - 1
        Else
            ' On a merge, the moved amount is added to the quantity already there. Price, totals
            ' and tax below are then computed on the combined quantity. Example: 1 already present
            ' plus 1 moved gives 2.
            cantidad += gridDestino.Rows(filaDestinoExistente).Cells(clmLinCantidad.Name + sufijoGrid).Value
        End If
        ' The tax is computed on the line amount for the final destination quantity, rounded to 3
        ' decimals. It is stored in the PorcentajeImpuesto column.
        Dim impuesto As Double = Math.Round(CashDeskHelpers.gFactura.ObtenerValorImpuesto(CashDeskHelpers.idImpuesto, precio * cantidad, gridOrigen.Rows(filaOrigen).Cells(clmLinOtrosImpuestos.Name).Value), 3)
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinNombreBd.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinNombreBd.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinIdRef.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinIdRef.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinPrecio.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinPrecio.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinNota.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinNota.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinCantidad.Name + sufijoGrid).Value = cantidad
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinTotal.Name + sufijoGrid).Value = Math.Round(precio * cantidad, CashDeskHelpers.RoundingDigits)
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinIva.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinIva.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinPendiente.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinPendiente.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinCantidadProducto.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinCantidadProducto.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinEsPack.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinEsPack.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinCantidadAsignada.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinCantidadAsignada.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinCantidadPorAsignar.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinCantidadPorAsignar.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinPorcentajeImpuesto.Name + sufijoGrid).Value = impuesto
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinCantidadServido.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinCantidadServido.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinOtrosImpuestos.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinOtrosImpuestos.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinIdLinea.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinIdLinea.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinIdProducto.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinIdProducto.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinIdFamilia.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinIdFamilia.Name).Value
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinIdUnicoTactil.Name + sufijoGrid).Value = gridOrigen.Rows(filaOrigen).Cells(clmLinIdUnicoTactil.Name).Value
        ' A pending amount above zero paints the cell red and sets the form-wide flag. Nothing in
        ' this method clears the flag, so once set it keeps the pending columns visible for later
        ' moves.
        If gridDestino.Rows(filaDestinoExistente).Cells(clmLinPendiente.Name + sufijoGrid).Value > 0 Then
            _hasHighlightedCells = True
            gridDestino.Rows(filaDestinoExistente).Cells(clmLinPendiente.Name + sufijoGrid).Style.BackColor = Color.IndianRed
        Else
            gridDestino.Rows(filaDestinoExistente).Cells(clmLinPendiente.Name + sufijoGrid).Style.ForeColor = Color.White
            ' A zero pending value is written in white, and its selected text takes the selection
            ' background colour, which keeps the value out of sight when the row is selected.
            gridDestino.Rows(filaDestinoExistente).Cells(clmLinPendiente.Name + sufijoGrid).Style.SelectionForeColor = gridDestino.DefaultCellStyle.SelectionBackColor
        End If
        ' The remaining amount is the line total minus what is pending. Example: price 2.5,
        ' quantity 2, pending 1 gives 4.
        gridDestino.Rows(filaDestinoExistente).Cells(clmLinPendienteFin.Name + sufijoGrid).Value = Math.Round((precio * cantidad) - gridOrigen.Rows(filaOrigen).Cells(clmLinPendiente.Name).Value, CashDeskHelpers.RoundingDigits)
        If _hasHighlightedCells Then
            gridDestino.Columns(clmLinPendiente.Name + sufijoGrid).Visible = True
            gridDestino.Columns(clmLinPendienteFin.Name + sufijoGrid).Visible = True
            gridDestino.Columns(clmLinPendienteSinCalculo.Name + sufijoGrid).Visible = False
        Else
            gridDestino.Columns(clmLinPendiente.Name + sufijoGrid).Visible = False
            gridDestino.Columns(clmLinPendienteFin.Name + sufijoGrid).Visible = False
            gridDestino.Columns(clmLinPendienteSinCalculo.Name + sufijoGrid).Visible = True
        End If

        'cantidades
        cantidad = gridOrigen.Rows(filaOrigen).Cells(clmLinCantidad.Name).Value - 1
        ' The source row goes once its last unit is moved, or when the whole line moved
        ' (fractional or pending). Example: a quantity of 1 gives 0, so the row is removed.
        If cantidad <= 0 Or gridOrigen.Rows(filaOrigen).Cells(clmLinCantidad.Name).Value Mod 1 <> 0 Or gridOrigen.Rows(filaOrigen).Cells(clmLinPendiente.Name).Value > 0 Then
            ' Pack rows stay in the source grid even when fully moved, with their cells unchanged.
            If gridOrigen.Rows(filaOrigen).Cells(clmLinEsPack.Name).Value = False Then
                gridOrigen.Rows.RemoveAt(filaOrigen)
            End If
        Else
            ' Otherwise the source keeps the remaining units, and its totals are recomputed.
            ' Example: a quantity of 3 at price 2.5 becomes 2, with a total of 5.
            gridOrigen.Rows(filaOrigen).Cells(clmLinCantidad.Name).Value = cantidad
            gridOrigen.Rows(filaOrigen).Cells(clmLinTotal.Name).Value = Math.Round(precio * cantidad, CashDeskHelpers.RoundingDigits)
            gridOrigen.Rows(filaOrigen).Cells(clmLinPendienteFin.Name).Value = Math.Round((precio * cantidad) - gridOrigen.Rows(filaOrigen).Cells(clmLinPendiente.Name).Value, CashDeskHelpers.RoundingDigits)
        End If
    End Sub

End Class

' Returns lines from grid_Detalles_2 to grid_Detalles in the partial-payment form. Clicking a row
' in the second grid calls devolverFila, which merges the line into a matching row of the first
' grid or appends a new row, copies its columns, recomputes amounts, and then reduces or removes
' the source row. When a clicked row has column 2317 set, devolverMenu also moves every row with
' column 62978 set whose column 275 matches the clicked row's column 197, calling devolverFila
' repeatedly. The form field _hasHighlightedCells controls which amount columns the destination
' grid shows, and the click handler recalculates both totals at the end.
Imports UtilidadesNet.Extensions
Imports App

Partial Public Class frmCobroParcial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves one unit, or the whole quantity, from row filaOrigen of gridOrigen into gridDestino.
    ''' It then rewrites the source row, so callers must re-read indices afterwards because the row
    ''' may be gone.
    ''' </summary>
    Public Sub devolverFila(ByVal gridOrigen As DataGridView, ByVal gridDestino As DataGridView, ByVal filaOrigen As Integer)
        ' Funcion que devolvera cantidad de unidades de una determianda fila al pedido primigenio

        Dim cantidadTraspasar As Double = 1
        ' Quantity 3 with column 2102 at 0 moves 1 unit. Quantity 1.5, or any row with column 2102
        ' above 0, moves the full quantity in one step.
        If gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1980)).Value Mod 1 <> 0 Or gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(2102)).Value > 0 Then
            cantidadTraspasar = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1980)).Value
        End If
        Dim importeOrigen As Double = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(4235)).Value
        Dim precio As Double = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(2065)).Value
        Dim sufijo As String = ""
        ' When the source grid's name matches GetText(62432), its columns carry the GetText(62973)
        ' suffix. Destination columns are always read and written without a suffix.
        If gridOrigen.Name = StringTable.GetText(62432) Then
            sufijo = StringTable.GetText(62973)
        End If
        Dim producto_Existe As Integer = -1
        ' The lookup always scans grid_Detalles, comparing column 576 with the code and column 741
        ' with the value from column 2102. It returns -1 when no row matches.
        producto_Existe = FindRowInFirstGrid(gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(2011)).Value, gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(2102)).Value)

        If producto_Existe = -1 Then
            gridDestino.Rows.Add()
            producto_Existe = gridDestino.Rows.Count() - 1
        Else
            ' Merging adds the destination's existing quantity. For example, 2 units already
            ' returned plus 1 moved gives 3, and the amounts below are then computed on all 3
            ' units rather than on the moved unit alone.
            cantidadTraspasar = cantidadTraspasar + gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(536)).Value
        End If

        ' Tax is computed on the full merged amount with the rate taken from the source's column
        ' 1357. The result is rounded to 3 decimals, unlike the other amounts, which use
        ' RoundingDigits.
        Dim importe As Double = Math.Round(CashDeskHelpers.gFactura.ObtenerValorImpuesto(CashDeskHelpers.Impuesto, precio * cantidadTraspasar, gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1357) & sufijo).Value), 3)

        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(576)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(576) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(616)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(616) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(680)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(680) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(816)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(816) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(536)).Value = cantidadTraspasar
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(667)).Value = Math.Round(precio * cantidadTraspasar, CashDeskHelpers.RoundingDigits)
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(908)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(908) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(741)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(741) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(984)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(984) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(1071)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1071) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(1118)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1118) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(1183)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1183) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(1242)).Value = importe
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(1269)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1269) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(1357)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1357) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(1440)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1440) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(1554)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1554) & sufijo).Value
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(1609)).Value = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1609) & sufijo).Value

        ' A positive column 741 value is painted IndianRed and sets the form-wide flag. Otherwise
        ' the text turns white and the selection text takes the selection background colour, so
        ' the value does not show.
        If gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(741)).Value > 0 Then
            _hasHighlightedCells = True

            gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(741)).Style.BackColor = Color.IndianRed
        Else
            gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(741)).Style.ForeColor = Color.White
            gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(741)).Style.SelectionForeColor = gridDestino.DefaultCellStyle.SelectionBackColor
        End If

        ' Column 873 is the merged amount minus the source's column 741 value. For example, price
        ' 4 × 3 units − 2 gives 10.
        gridDestino.Rows(producto_Existe).Cells(StringTable.GetText(873)).Value = Math.Round(precio * cantidadTraspasar - gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(741) & sufijo).Value, CashDeskHelpers.RoundingDigits)

        ' Nothing in this code clears _hasHighlightedCells, so after one highlighted row the
        ' destination keeps showing columns 741 and 873 and hiding column 849.
        If _hasHighlightedCells Then
            gridDestino.Columns(StringTable.GetText(741)).Visible = True
            gridDestino.Columns(StringTable.GetText(873)).Visible = True
            gridDestino.Columns(StringTable.GetText(849)).Visible = False
        Else
            gridDestino.Columns(StringTable.GetText(741)).Visible = False
            gridDestino.Columns(StringTable.GetText(873)).Visible = False
            gridDestino.Columns(StringTable.GetText(849)).Visible = True
        End If

        ' The remainder assumes one unit left the source. A weighed line moved whole, so its row is
        ' removed below instead of being kept.
        cantidadTraspasar = gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1980)).Value - 1

        ' With quantity 1, the remainder is 0 and the row goes. With quantity 3 at price 2.5, the
        ' row stays with 2 units and columns 4235 and 2189 set to 5.
        If cantidadTraspasar <= 0 Or gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1980)).Value Mod 1 <> 0 Or gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(2102)).Value > 0 Then
            ' A source row with column 1071 set is left in place even when it is empty.
            ' devolverMenu removes such rows itself.
            If gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1071) & sufijo).Value = False Then

                gridOrigen.Rows.RemoveAt(filaOrigen)
            End If
        Else
            gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(1980)).Value = cantidadTraspasar
            gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(4235)).Value = Math.Round(precio * cantidadTraspasar, CashDeskHelpers.RoundingDigits)

            gridOrigen.Rows(filaOrigen).Cells(StringTable.GetText(2189)).Value = Math.Round(precio * cantidadTraspasar, CashDeskHelpers.RoundingDigits)

        End If
    End Sub

    ''' <summary>
    ''' Ignores header clicks (RowIndex &lt; 0). Both grids are disabled while rows move so that
    ''' further clicks cannot act on shifting indices.
    ''' </summary>
    Private Sub DevolverLineaPulsada(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Detalles_2.CellClick
        If e.RowIndex < 0 Then Return

        grid_Detalles.Enabled = False
        grid_Detalles_2.Enabled = False
        ' Rows with column 62978 set cannot be returned on their own. Clicking one only shows a
        ' message.
        If grid_Detalles_2.Rows(e.RowIndex).Cells(StringTable.GetText(62978)).Value = False Then
            If grid_Detalles_2.Rows(e.RowIndex).Cells(StringTable.GetText(2317)).Value = True Then
                ' The menu index is read before devolverFila runs, because that call may remove
                ' the clicked row.
                Dim indiceMenu As Integer = grid_Detalles_2.Rows(e.RowIndex).Cells(StringTable.GetText(197)).Value
                devolverFila(grid_Detalles_2, grid_Detalles, e.RowIndex)
                devolverMenu(grid_Detalles_2, grid_Detalles, indiceMenu)
            Else
                devolverFila(grid_Detalles_2, grid_Detalles, e.RowIndex)
            End If
            ' Totals are recomputed for both grids after every move, including multi-row menu
            ' returns.
            CalculoTotal(grid_Detalles, Me.txt_totalventa_origen)
            CalculoTotal(grid_Detalles_2, Me.txt_totalventa)
        Else
            Dim res As MsgBoxResult = MsgBox(StringTable.GetText(62772), MsgBoxStyle.Information, StringTable.GetText(62946))
        End If
        grid_Detalles.Enabled = True
        grid_Detalles_2.Enabled = True
    End Sub

    ''' <summary>
    ''' First collects the matching rows and moves one unit from each. A second pass then drains
    ''' whatever remains of those rows. A menu index with no matching rows does nothing.
    ''' </summary>
    Public Sub devolverMenu(ByVal gridOrigen As DataGridView, ByVal gridDestino As DataGridView, ByVal indiceMenu As Integer)
        Dim listadoIndices As New List(Of Integer)
        Dim i As Integer = 0
        Dim final As Integer = gridOrigen.Rows.Count - 1
        For i = 0 To gridOrigen.Rows.Count - 1
            If gridOrigen.Rows(i).Cells(StringTable.GetText(62978)).Value = True And gridOrigen.Rows(i).Cells(StringTable.GetText(275)).Value = indiceMenu Then listadoIndices.Add(i)
        Next

        If listadoIndices.Count > 0 Then
            ' The collected indices are ascending, so reversing them means each removal only
            ' shifts rows that have already been processed.
            listadoIndices.Reverse()
            For Each porDevolver As Integer In listadoIndices
                devolverFila(gridOrigen, gridDestino, porDevolver)
            Next

            ' Going backwards keeps the remaining indices valid while the remaining units move and
            ' rows are removed. A row with column 1071 set, which devolverFila keeps, is removed.
            Dim sufijo As String = IIf(gridOrigen.Name = StringTable.GetText(62432), StringTable.GetText(62973), "")
            For i = gridOrigen.Rows.Count - 1 To 0 Step -1
                ' The loop re-checks i against the row count on every pass, because each
                ' devolverFila call can remove row i and shorten the grid. A row with 3 units is
                ' therefore moved in three calls.
                Do While i < gridOrigen.Rows.Count AndAlso gridOrigen.Rows(i).Cells(StringTable.GetText(1071) & sufijo).Value = False AndAlso (gridOrigen.Rows(i).Cells(StringTable.GetText(62978)).Value = True And gridOrigen.Rows(i).Cells(StringTable.GetText(275)).Value = indiceMenu)
                    devolverFila(gridOrigen, gridDestino, i)
                Loop
                ' This removes a matching row that devolverFila kept because column 1071 was set.
                If i < gridOrigen.Rows.Count AndAlso (gridOrigen.Rows(i).Cells(StringTable.GetText(62978)).Value = True And gridOrigen.Rows(i).Cells(StringTable.GetText(275)).Value = indiceMenu) Then
                    gridOrigen.Rows.RemoveAt(i)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Linear search of grid_Detalles_2 for the first row whose column 2011 equals codigo and whose
    ''' column 2102 equals precio. Returns that row's index, or -1 when no row matches or the grid
    ''' is empty.
    ''' </summary>
    Private Function FindRowInSecondGrid(ByVal codigo As String, ByVal precio As Double) As Integer
        FindRowInSecondGrid = -1

        Dim i As Integer = 0
        Dim encontrado As Boolean = False

        While encontrado = False And i < grid_Detalles_2.Rows.Count
            If grid_Detalles_2.Rows(i).Cells(StringTable.GetText(2011)).Value = codigo And grid_Detalles_2.Rows(i).Cells(StringTable.GetText(2102)).Value = precio Then
                encontrado = True
            Else
                i = i + 1
            End If
        End While

        If encontrado Then FindRowInSecondGrid = i

    End Function

    ''' <summary>
    ''' Same search over grid_Detalles, but matching column 576 against codigo and column 741
    ''' against precio. Returns the first matching index, or -1.
    ''' </summary>
    Private Function FindRowInFirstGrid(ByVal codigo As String, ByVal precio As Double) As Integer
        FindRowInFirstGrid = -1

        Dim i As Integer = 0
        Dim encontrado As Boolean = False

        While encontrado = False And i < grid_Detalles.Rows.Count
            If grid_Detalles.Rows(i).Cells(StringTable.GetText(576)).Value = codigo And grid_Detalles.Rows(i).Cells(StringTable.GetText(741)).Value = precio Then
                encontrado = True
            Else
                i = i + 1
            End If
        End While

        If encontrado Then FindRowInFirstGrid = i

    End Function

End Class

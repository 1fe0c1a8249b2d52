' Loads the lines of the current sale into grid_Detalles and lets the user move them, one click at
' a time, into grid_Detalles_2 to charge part of the sale. On load, the sale's DatosAdiciona value
' is read into _currentText, the source grid is emptied and refilled from the detalles table, and
' both total boxes are set. Clicking a line moves it with pasarFila. A line that is part of a menu
' also takes every other line with the same IndiceMenu through pasarMenu, and CalculoTotal then
' refreshes both totals.
Imports UtilidadesNet
Imports App

Partial Public Class frmCobroParcial
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ReadSaleReference()

        ' Row 0 is removed until none are left, so the refill below starts from an empty grid.
        Do While grid_Detalles.Rows.Count > 0
            grid_Detalles.Rows.RemoveAt(0)
        Loop

        ObtenerDatosDetalle(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber, grid_Detalles)

        CalculoTotal(grid_Detalles, txt_totalventa_origen)

        ' Nothing has been moved to the destination grid yet, so its total starts at 0 shown with
        ' two decimals.
        txt_totalventa.Text = FormatNumber(0, 2)
    End Sub

    Private Sub ReadSaleReference()
        ' Of the selected columns only DatosAdiciona is used. The sale number is concatenated
        ' straight into the SQL text.
        Dim hay_datos As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader("select arrastrar_propina,impuesto_unico,modocopas,cambio,propina_cobrado,TipoTicket,DatosAdiciona,CodCliente,DatosFactura,tiempo from Venta where numventa=" & CashDeskHelpers.CurrentSaleNumber)

        ' Only the first matching row is read. If no Venta row matches, _currentText keeps
        ' whatever value it already had.
        If hay_datos.Read Then
            _currentText = IIf(IsDBNull(hay_datos("DatosAdiciona")), "", hay_datos("DatosAdiciona"))
        End If
        hay_datos.Close()
    End Sub

    Public Sub ObtenerDatosDetalle(bd As ConexionNet, ByVal NumVenta As Long, ByVal grid As DataGridView)
        'Detalles
        Dim CadenaBD_D As String = "Select * from detalles where numventa=" & NumVenta & " order by  ZonaImpresion, tiempo, NumDetalle "
        Dim hay_detalle As DataTableReader = bd.ConsultaBD_DataTableReader(CadenaBD_D)

        Do While hay_detalle.Read
            grid.Rows.Add()
            ' Rows.Add appends, so the new row is always the last one.
            Dim n As Integer = grid.Rows.Count - 1

            grid.Rows(n).Cells("nombre_item").Value = hay_detalle("nombre_item")
            grid.Rows(n).Cells("precio_unit_item").Value = hay_detalle("precio_unit_item")
            grid.Rows(n).Cells("descuento_item").Value = hay_detalle("descuento_item")
            grid.Rows(n).Cells("nomempleado_item").Value = hay_detalle("nomempleado_item")
            grid.Rows(n).Cells("precio").Value = hay_detalle("precio")
            grid.Rows(n).Cells("DatoAdiciona").Value = hay_detalle("DatoAdiciona")
            ' num_factura is filled from the sale number passed in rather than from a detalles
            ' column.
            grid.Rows(n).Cells("num_factura").Value = NumVenta
            grid.Rows(n).Cells("recargo_item").Value = hay_detalle("recargo_item")
            grid.Rows(n).Cells("impuesto_item").Value = hay_detalle("impuesto_item")
            grid.Rows(n).Cells("servido").Value = hay_detalle("servido")
            grid.Rows(n).Cells("tipoimpuesto_item").Value = hay_detalle("tipoimpuesto_item")
            grid.Rows(n).Cells("codempleado_item").Value = hay_detalle("codempleado_item")
            grid.Rows(n).Cells("codfamilia").Value = hay_detalle("codfamilia")
            grid.Rows(n).Cells("indice_item").Value = hay_detalle("indice_item")
            grid.Rows(n).Cells("orden").Value = hay_detalle("orden")
            grid.Rows(n).Cells("ZonaImpresion").Value = hay_detalle("ZonaImpresion")
            grid.Rows(n).Cells("zonaimpresion_Hidden").Value = hay_detalle("zonaimpresion_Hidden")

            grid_Detalles.Rows(n).Cells("tiene_descuento_item").Value = hay_detalle("tiene_descuento_item")
            grid_Detalles.Rows(n).Cells("tiposdescuentositem").Value = hay_detalle("tiposdescuentositem")
            grid_Detalles.Rows(n).Cells("tipodescuento_item").Value = hay_detalle("tipodescuento_item")

            grid.Rows(n).Cells("tiempo").Value = hay_detalle("tiempo")
            grid.Rows(n).Cells("coddeshabilitarproductotactil").Value = hay_detalle("coddeshabilitarproductotactil")
            grid.Rows(n).Cells("CambioProductoDesde").Value = hay_detalle("CambioProductoDesde")


            ' A positive tiempo sets the flag and colours the cell red. Otherwise the text is
            ' white, and when selected it takes the selection background colour.
            If grid.Rows(n).Cells("tiempo").Value > 0 Then
                _hasHighlightedCells = True

                grid.Rows(n).Cells("tiempo").Style.BackColor = Color.IndianRed
            Else
                grid.Rows(n).Cells("tiempo").Style.ForeColor = Color.White
                grid.Rows(n).Cells("tiempo").Style.SelectionForeColor = grid.DefaultCellStyle.SelectionBackColor
            End If

            ' The menu surcharge is the line price minus the unit price. For example, precio 12.50
            ' and precio_unit_item 10.00 give 2.50, rounded to RoundingDigits.
            grid.Rows(n).Cells("ImporteMenu").Value = Math.Round(hay_detalle("precio") - hay_detalle("precio_unit_item"), CashDeskHelpers.RoundingDigits)
        Loop


        hay_detalle.Close()

        ' This method sets the flag only to True and never clears it. If any loaded row had a
        ' positive tiempo, tiempo and ImporteMenu are shown instead of DatoAdiciona.
        If _hasHighlightedCells Then
            grid.Columns("tiempo").Visible = True
            grid.Columns("ImporteMenu").Visible = True
            grid.Columns("DatoAdiciona").Visible = False
        Else
            grid.Columns("tiempo").Visible = False
            grid.Columns("ImporteMenu").Visible = False
            grid.Columns("DatoAdiciona").Visible = True
        End If
    End Sub

    Private Sub HandleCancelClick(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PasarLineaPulsada(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Detalles.CellClick
        ' Clicks on the column header arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' Both grids stay disabled while lines are moved, so further clicks cannot start a second
        ' move until they are enabled again at the end.
        grid_Detalles.Enabled = False
        grid_Detalles_2.Enabled = False

        ' DataGridView looks up column names without regard to case, so "Servido" finds the
        ' "servido" column filled at load.
        If grid_Detalles.Rows(e.RowIndex).Cells("Servido").Value = False Then

            If grid_Detalles.Rows(e.RowIndex).Cells("productodemenu").Value = True Then
                ' The menu index is read before pasarFila runs, so finding the menu's other lines
                ' does not depend on the clicked row after it has been moved.
                Dim INdiceMenu As Integer = grid_Detalles.Rows(e.RowIndex).Cells("IndiceMenu").Value

                pasarFila(grid_Detalles, grid_Detalles_2, e.RowIndex)

                pasarMenu(grid_Detalles, grid_Detalles_2, INdiceMenu)
            Else
                pasarFila(grid_Detalles, grid_Detalles_2, e.RowIndex)
            End If

            ' Both totals are recalculated because the move changes both grids.
            CalculoTotal(grid_Detalles, txt_totalventa_origen)


            CalculoTotal(grid_Detalles_2, txt_totalventa)
        Else
            MsgBox("No puede traspasar un cubierto en tiempo de Retraso", vbInformation, "Servicio de Pedidos")
        End If

        grid_Detalles.Enabled = True
        grid_Detalles_2.Enabled = True
    End Sub


    Public Sub pasarMenu(gridOrigen As DataGridView, gridDestino As DataGridView, indiceMenu As Integer)
        Dim lista_menu As New List(Of Integer)

        Dim i As Integer = 0

        Dim pasadas As Integer = gridOrigen.Rows.Count - 1

        ' Matching indices are collected first, in grid order, and are then walked from last to
        ' first.
        For i = 0 To gridOrigen.Rows.Count - 1
            ' The two tests are joined with And rather than AndAlso, so both cells are read on
            ' every row.
            If gridOrigen.Rows(i).Cells("productodemenu").Value = True And gridOrigen.Rows(i).Cells("IndiceMenu").Value = indiceMenu Then
                lista_menu.Add(i)
            End If
        Next

        If lista_menu.Count > 0 Then

            ' For example, matches at rows 2, 5 and 7 are moved in the order 7, 5, 2. If a row is
            ' removed, the lower indices still waiting in the list stay valid.
            lista_menu.Reverse()
            For Each fila_menu In lista_menu
                pasarFila(gridOrigen, gridDestino, fila_menu)
            Next

            ' Remaining units are moved from last row to first, so removed rows do not shift rows
            ' that are still to be checked. A pack row, which pasarFila keeps, is then removed.
            For i = gridOrigen.Rows.Count - 1 To 0 Step -1

                ' pasarFila may remove row i, so i is checked against the row count again before
                ' each pass. A matching non-pack row is moved repeatedly until it no longer
                ' matches or is gone.
                Do While i < gridOrigen.Rows.Count AndAlso gridOrigen.Rows(i).Cells(clmLinEsPack.Name).Value = False AndAlso (gridOrigen.Rows(i).Cells("productodemenu").Value = True And gridOrigen.Rows(i).Cells("IndiceMenu").Value = indiceMenu)
                    pasarFila(gridOrigen, gridDestino, i)
                Loop
                If i < gridOrigen.Rows.Count AndAlso (gridOrigen.Rows(i).Cells("productodemenu").Value = True And gridOrigen.Rows(i).Cells("IndiceMenu").Value = indiceMenu) Then
                    gridOrigen.Rows.RemoveAt(i)
                End If
            Next

        End If
    End Sub
End Class

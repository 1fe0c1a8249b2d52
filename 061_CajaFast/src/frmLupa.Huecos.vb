' El método de frmLupa que su constructor llama y que el primer commit no trae, y su botón de salir.
Partial Public Class frmLupa
    Inherits Form

    ''' <summary>Pasa a las cajas de la ventana la línea de venta elegida en la rejilla de la caja (nombre, unidades, descuento, importe).</summary>
    Private Sub pasarValoresDatagriviewAtextbox(ByVal filaGrid As DataGridViewRow)
        txtNomProducto.Text = ValorCelda(filaGrid, "nombre_item")
        txtCantidad.Text = ValorCelda(filaGrid, "unidades_item")
        txtDescuento.Text = ValorCelda(filaGrid, "descuento_item")
        txtTotal.Text = ValorCelda(filaGrid, "precio")
        _quantityCount = CInt(Val(txtCantidad.Text))
    End Sub

    Private Sub bt_salir_lupa_Click(sender As Object, e As EventArgs) Handles bt_salir_lupa.Click
        Me.Close()
    End Sub

    Private Shared Function ValorCelda(ByVal fila As DataGridViewRow, ByVal columna As String) As String
        If fila Is Nothing OrElse fila.DataGridView Is Nothing OrElse Not fila.DataGridView.Columns.Contains(columna) Then Return ""
        Return CStr(If(fila.Cells(columna).Value, ""))
    End Function
End Class

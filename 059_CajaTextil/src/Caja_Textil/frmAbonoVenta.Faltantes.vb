' Lo que la ventana de abono de la caja textil usa y no estaba en sus ficheros: los códigos de fila y de salida, las
' etiquetas del recargo de equivalencia y el paso de una línea de la venta a la rejilla del abono.
Namespace Caja_Textil
Partial Public Class frmAbonoVenta

    Private Const COD_NINGUNO As Integer = -1
    Private Const COD_SI As Integer = 1
    ''' <summary>Se sale sin abonar: la caja no tiene venta que abonar.</summary>
    Private Const COD_SALIR As Long = -1
    Private Const STR_CODIGO_ETIQUETA_SIN_RE As String = "SIN R.E."
    Private Const STR_CODIGO_ETIQUETA_RE As String = "R.E."
    Private Const STR_CODIGO_ETIQUETA_CON_RE As String = "CON R.E."

    ''' <summary>
    ''' Pasa la línea de la venta a la rejilla del abono: con COD_SI la línea entera (todas sus unidades, que dejan de
    ''' estar en la venta); si no, sólo una unidad.
    ''' </summary>
    Private Sub Seleccionar_LineaDevolver_Factura(ByVal origen As DataGridView, ByVal destino As DataGridView, ByVal fila As Integer, ByVal todas As Integer)
        Dim linea As DataGridViewRow = origen.Rows(fila)
        Dim nueva As Integer = destino.Rows.Add()
        For c As Integer = 0 To Math.Min(origen.Columns.Count, destino.Columns.Count) - 1
            destino.Rows(nueva).Cells(c).Value = linea.Cells(c).Value
        Next
        If todas = COD_SI Then
            origen.Rows.RemoveAt(fila)
        Else
            Dim col As Integer = origen.Columns("UNIDADES").Index
            destino.Rows(nueva).Cells(col).Value = 1
            linea.Cells(col).Value = linea.Cells(col).Value - 1
        End If
    End Sub

End Class
End Namespace

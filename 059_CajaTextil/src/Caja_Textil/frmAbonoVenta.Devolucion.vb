' Lo que la ventana de abono de la caja textil usa: los códigos de fila y de salida, las
' etiquetas del recargo de equivalencia, el paso de una línea de la venta a la rejilla del abono y los manejadores de
' la lista del propietario (carga, unidades a devolver, devolver una línea, aceptar).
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
    ''' estar en la venta); si no, las unidades dadas (una si no se dan).
    ''' </summary>
    Private Sub Seleccionar_LineaDevolver_Factura(ByVal origen As DataGridView, ByVal destino As DataGridView, ByVal fila As Integer, ByVal todas As Integer, Optional ByVal unidades As Double = 1)
        Dim linea As DataGridViewRow = origen.Rows(fila)
        Dim nueva As Integer = destino.Rows.Add()
        For c As Integer = 0 To Math.Min(origen.Columns.Count, destino.Columns.Count) - 1
            destino.Rows(nueva).Cells(c).Value = linea.Cells(c).Value
        Next
        If todas = COD_SI Then
            origen.Rows.RemoveAt(fila)
        Else
            Dim col As Integer = origen.Columns("UNIDADES").Index
            destino.Rows(nueva).Cells(col).Value = unidades
            linea.Cells(col).Value = linea.Cells(col).Value - unidades
        End If
    End Sub

    ''' <summary>Al cargarse, la ventana se dispone a su tamaño y trae las líneas de la venta (su código es un texto oculto).</summary>
    Private Sub frmAbonoVenta_Load(sender As Object, e As EventArgs) Handles Me.Load
        Disponer()
        ObtenerDatosDetalle(grid_Detalles)
    End Sub

    ''' <summary>Las unidades tecleadas de la línea elegida pasan al abono; todas o más, la línea entera.</summary>
    Private Sub cmdAceptarUds_Click(sender As Object, e As EventArgs) Handles cmdAceptarUds.Click
        Dim unidades As Double = Val(Replace(txtUnidades.Text, ",", "."))
        If unidades <= 0 OrElse _filaSeleccionada < 0 OrElse _filaSeleccionada >= grid_Detalles.Rows.Count Then Exit Sub
        Dim enLinea As Double = grid_Detalles.Rows(_filaSeleccionada).Cells("UNIDADES").Value
        Seleccionar_LineaDevolver_Factura(grid_Detalles, grid_Detalles_abono, _filaSeleccionada, If(unidades >= enLinea, COD_SI, 0), unidades)
        frUnidadesDevolucion.Visible = False
    End Sub

    Private Sub cmCancelarUds_Click(sender As Object, e As EventArgs) Handles cmCancelarUds.Click
        frUnidadesDevolucion.Visible = False
    End Sub

    ''' <summary>Enter acepta las unidades; sólo se teclean números.</summary>
    Private Sub txtUnidades_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUnidades.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            cmdAceptarUds_Click(cmdAceptarUds, EventArgs.Empty)
        Else
            e.KeyChar = New Utilidades.Comprobaciones().textoNumerico(e.KeyChar, txtUnidades, Billing.GlobalState.DecimalPlaces)
        End If
    End Sub

    ''' <summary>Una línea del abono vuelve entera a la venta.</summary>
    Private Sub grid_Detalles_abono_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Detalles_abono.CellClick
        If e.RowIndex > COD_NINGUNO Then Seleccionar_LineaDevolver_Factura(grid_Detalles_abono, grid_Detalles, e.RowIndex, COD_SI)
    End Sub

    ''' <summary>Con líneas en el abono, la ventana se cierra aceptada.</summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If grid_Detalles_abono.Rows.Count = 0 Then Exit Sub
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
End Namespace

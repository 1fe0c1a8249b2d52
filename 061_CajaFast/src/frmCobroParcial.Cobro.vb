' El botón de salir del cobro parcial (la ventana no tiene borde) y los manejadores que la lista de eventos sin manejar
' del propietario da sin unir, como los del cobro parcial de la caja de copas (038): la carga de las líneas de la venta
' y cobrar las líneas pasadas a la segunda rejilla.
Imports App

Partial Public Class frmCobroParcial
    Inherits Form

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Las líneas de la venta, con la Venta de la caja (la de copas; su consulta es un texto oculto y se detiene ahí), su
    ''' total en el origen y cero en lo que se cobra.
    ''' </summary>
    Private Sub frmCobroParcial_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_totalventa.Text = FormatNumber(0, LookupQueries.NumberFormat)
        grid_Detalles.Rows.Clear()
        LookupQueries.TotalCalculator.ObtenerDatosDetalle(LookupQueries.Connection, CLng(Val(LblNumFacturaInfo.Text)), grid_Detalles)
        txt_totalventa_origen.Text = FormatNumber(SumaColumna(grid_Detalles, TotalConDescuento.Index), LookupQueries.NumberFormat)
    End Sub

    ''' <summary>
    ''' Cobra lo pasado a la segunda rejilla con la ventana de cobro (sin salir: es un cobro parcial); cobrado, se cierra.
    ''' Sin líneas que cobrar avisa, como la caja de copas, y se cierra.
    ''' </summary>
    Private Sub bt_cobrar_Click(sender As Object, e As EventArgs) Handles bt_cobrar.Click
        If grid_Detalles_2.Rows.Count = 0 Then
            MsgBox("Lo siento, no ha realizado ningún pedido en esta mesa", MsgBoxStyle.Information, "Aviso")
            DialogResult = DialogResult.Cancel
            Close()
            Exit Sub
        End If
        Dim importe As Double = SumaColumna(grid_Detalles_2, TotalConDescuento_2.Index)
        txt_totalventa.Text = FormatNumber(importe, LookupQueries.NumberFormat)
        Using cobro As New frmCobrar(New Point(0, 0), Size, importe, lbl_Empleado.Tag, True, TextValue1, TextValue2)
            If cobro.ShowDialog() <> DialogResult.OK Then Exit Sub
        End Using
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Shared Function SumaColumna(ByVal rejilla As DataGridView, ByVal columna As Integer) As Double
        Dim suma As Double = 0
        For Each fila As DataGridViewRow In rejilla.Rows
            suma += Val(CStr(If(fila.Cells(columna).Value, "0")).Replace(",", "."))
        Next
        Return suma
    End Function
End Class

' Runs the partial charge of a table and keeps the two detail grids' display in step. On the
' charge button, it clears the sale's temporary tax summary and updates MESAS. It then passes each
' row of both grids to the temporary-detail writers and adds its base and tax to the invoice
' header totals, registers the sale, and opens frmCobrar with the displayed total. CalculoTotal
' fills a total textbox from either grid. Row-added and row-removed handlers fix row height and
' toggle the charge button.
Imports System.Math, System.Windows.Forms, UtilidadesNet, FacturacionElectronicaPV, Newtonsoft.Json
Imports System.ComponentModel, System.IO, System.Drawing.Drawing2D, System.Drawing.Printing, System.Drawing.Text
Imports App

Partial Public Class frmCobroParcial
    Inherits System.Windows.Forms.Form

    Private Sub OnCobrarClick(sender As Object, e As EventArgs) Handles bt_cobrar.Click

        Dim pos As New System.Drawing.Point(0, 0)
        Dim Tama As New System.Drawing.Size(Me.Width, Me.Height)

        ' Collection runs only when either grid has rows. Otherwise the form closes with Cancel
        ' and nothing is written.
        If grid_Detalles.Rows.Count > 0 OrElse grid_Detalles_2.Rows.Count > 0 Then

            ' The filter compares TERMINAL with the current sale number, so only this sale's
            ' temporary tax rows are removed before totals are rebuilt.
            Dim z As Integer = CashDeskHelpers.Connection2.GrabacionBD("DELETE FROM IMPUESTOS_RESUMEN_VENTAS_TEMP WHERE TERMINAL = '" & CStr(CashDeskHelpers.CurrentSaleNumber) & "'")

            Dim result As Integer = CashDeskHelpers.Connection2.Update_BD_Local("MESAS", "COBRADA", "", False, "codigo=" & CStr(CashDeskHelpers.CurrentSaleNumber), False, "", "", "", -1L)

            For Each row As DataGridViewRow In grid_Detalles.Rows
                GrabarDetalleFacturaTemp(row, True)
                ' Tax comes from base = PRECIO2 × UNDS plus IMPORTE, rounded to 3 decimals. For
                ' example, PRECIO2 2.5 and UNDS 4 give a base of 10, which is passed here and,
                ' rounded to RoundingDigits, to the header totals.
                Dim importe As Double = Math.Round(CashDeskHelpers.gFactura.ObtenerValorImpuesto(CashDeskHelpers.cTChiva, row.Cells("PRECIO2").Value * row.Cells("UNDS").Value, row.Cells("IMPORTE").Value), 3)
                CashDeskHelpers.gFactura.AumentarTotalesCabeceraFactura(CashDeskHelpers.Connection2, Math.Round(row.Cells("PRECIO2").Value * row.Cells("UNDS").Value, CashDeskHelpers.RoundingDigits), importe, 0, row.Cells("COMPLEMENTO").Value)
            Next

            ' Called between the two grid loops, so the first grid's totals are accumulated before
            ' the sale is registered and the second grid's after it.
            CashDeskHelpers.gFactura.NuevaVenta(CashDeskHelpers.Connection2, CLng(CashDeskHelpers.PerfilUsuario), lbl_Empleado.Text, CStr(_cobroOrderIndex), _cobroIndex, CLng(lbl_salon.Tag))

            If _currentText.Length > 0 Then

                ' _currentText is inserted as a comma-separated id list; skipping it when empty
                ' avoids an "IN ()" clause.
                result = CashDeskHelpers.Connection2.Update_BD_Local("MESAS", "Mesas_Id IN (" & _currentText & ")", "", False, "codigo=" & CStr(CashDeskHelpers.CurrentSaleNumber), False, "", "", "", -1L)

            End If

            For Each row As DataGridViewRow In grid_Detalles_2.Rows
                GrabarDetalleFacturaTemp2(row, True)
                Dim importe As Double = Math.Round(CashDeskHelpers.gFactura.ObtenerValorImpuesto(CashDeskHelpers.cTChiva, row.Cells("PRECIO2_2").Value * row.Cells("UNDS_2").Value, row.Cells("IMPORTE_2").Value), 3)
                CashDeskHelpers.gFactura.AumentarTotalesCabeceraFactura(CashDeskHelpers.Connection2, Math.Round(row.Cells("PRECIO2_2").Value * row.Cells("UNDS_2").Value, CashDeskHelpers.RoundingDigits), importe, 0, row.Cells("COMPLEMENTO_2").Value)
            Next

            ' The amount is parsed from the textbox that CalculoTotal formats, so it carries at
            ' most two decimals.
            Dim form As New frmCobrar(pos, Tama, CDbl(txt_totalventa.Text), lbl_Empleado.Tag, True)
            Dim resul = form.ShowDialog()

            ' Any result other than OK leaves this form open, although the database writes above
            ' have already run.
            If resul = DialogResult.OK Then

                DialogResult = DialogResult.OK
                Me.Close()

            End If

        Else
            MsgBox("Lo siento, no ha realizado ningún pedido en esta mesa", MsgBoxStyle.Information, "Aviso")
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        End If

    End Sub

    Public Sub CalculoTotal(griddestino As DataGridView, txt As TextBox)

        Dim total As Double = 0
        Dim extra As String = ""
        'Completamos el nombre de la columna
        If griddestino.Name = "grid_Detalles_2" Then extra = "_2"
        If griddestino.Rows.Count > 0 Then

            For i = 0 To griddestino.Rows.Count - 1

                total = total + griddestino.Rows(i).Cells("IMPORTE" & extra).Value

            Next

        End If

        ' An empty grid yields 0. Rows of 3.5 and 2 give 5.5, shown as "5.50" in the current
        ' culture's number format.
        txt.Text = FormatNumber(total, 2)

    End Sub

    Private Sub ShowCobrarOnDetail2RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles grid_Detalles_2.RowsAdded

        bt_cobrar.Visible = True
        For Each row As DataGridViewRow In grid_Detalles_2.Rows

            row.Height = 35

        Next

    End Sub

    Private Sub HideCobrarOnDetail2RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles grid_Detalles_2.RowsRemoved

        ' The button's visibility depends only on the second grid's row count.
        If grid_Detalles_2.Rows.Count <= 0 Then

            bt_cobrar.Visible = False

        End If

    End Sub

    Private Sub SetDetailRowHeightsOnAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles grid_Detalles.RowsAdded

        ' Every row is reset on each add, not just the new ones, so all rows stay 35 pixels high.
        For Each row As DataGridViewRow In grid_Detalles.Rows

            row.Height = 35

        Next

    End Sub
End Class

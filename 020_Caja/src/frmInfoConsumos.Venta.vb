' Turns consumption rows into a sale through the glb helpers, and offers an employee dialog for
' choosing a professional.
Partial Public Class frmInfoConsumos
    Inherits System.Windows.Forms.Form

    Private mCod As Long
    Private Servicios As System.Windows.Forms.DataGridView
    Private Cant As System.Windows.Forms.TextBox

	Private Sub Venta(ByVal ren As DataGridViewRow, ByVal consumos As List(Of Object), ByVal MCli As Long, ByVal MMas As Long, ByVal MCodVenta As Integer)
		' Nothing is sold unless the list holds more items than
		' frmConsumosVet.CantMaxConsumosAImp.
		If consumos.Count > frmConsumosVet.CantMaxConsumosAImp Then
			Dim MTer = glb.IgnorarFlujoDeCajaParaNuevaVenta
			Dim MTi = glb.NumeroTicket
			If glb.EsTutor = 1 Then
				Dim MCon = CType(consumos(0), objConsumoVeterinario)
				' The new sale is labelled with the first consumption's date and ticket, separated
				' by a line break.
				glb.NuevaVenta(Me, mCod, $"{MCon.Fecha}{vbNewLine}{MCon.Ticket}", MCon.Profesional)
			End If
			glb.VentaItem(Me, ren, consumos, MTi, Servicios, Cant, MTer, MCli, MMas, MCodVenta, glb.NoDarVuelta)
		End If
	End Sub

	Private Function BuscarProfesional(Optional SoloRel As Boolean = False) As List(Of Object)
		Dim Profesional As New List(Of Object)
		Profesional.Clear()
		Dim frmBuscar As New frmEmpleados(Me.Location, Me.Size, glb.BuscarProfesional)
		Dim resultado As DialogResult = frmBuscar.ShowDialog()
		' If the dialog is not confirmed, the empty list is returned.
		If resultado = System.Windows.Forms.DialogResult.OK Then
			Profesional = frmBuscar.Valor
		End If
		' Valor is read before the dialog is disposed.
		frmBuscar.Dispose()
		Return Profesional
	End Function

End Class

' Lets the user edit the chosen client and drives the live search. With a positive selected id, it
' passes two string-table texts joined around that id to GrabacionBD, then opens the client
' maintenance form modally and refreshes the results afterwards. Typing in either box re-runs
' BuscarClientes, and activation focuses the phone box.
Partial Public Class frmBuscarCliente
    Inherits System.Windows.Forms.Form

    Private Sub EditSelectedClient(sender As Object, e As EventArgs) Handles btnModificar.Click

        If _selectedClientId > 0 Then

            Dim intIDTBL As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(11328) & _selectedClientId & App.StringTable.GetText(11494))
            Dim frmMantCliente As New Clientes.frmPrincipal(
                App.CashDeskHelpers.Connection,
                App.CashDeskHelpers.BranchCode,
                App.CashDeskHelpers.LicenseSerial,
                App.CashDeskHelpers.AssignedTerminalId)

            Dim dlgRes As DialogResult = frmMantCliente.ShowDialog()
            ' A form shown with ShowDialog is not disposed on close, so it is disposed here.
            frmMantCliente.Dispose()

            ' The refresh runs whatever result the dialog returned.
            ObtenerDatosBusquedaClientesModificacion()

        End If

    End Sub

    Private Sub OnPhoneTextChanged(sender As Object, e As EventArgs) Handles txtTelefono.TextChanged
        ' Searching needs three or more characters: "12" does nothing, "123" searches.
        If txtTelefono.Text.Length > 2 Then
            BuscarClientes()
        End If
    End Sub

    Private Sub OnNameTextChanged(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        If txtNombre.Text.Length > 2 Then
            BuscarClientes()
        End If
    End Sub

    Private Sub FocusPhoneTextBox(sender As Object, e As EventArgs) Handles Me.Activated
        txtTelefono.Focus()
    End Sub

End Class

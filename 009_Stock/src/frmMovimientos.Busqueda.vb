' Runs a movement search whose base query is chosen by the client name in AppState, adds at most
' one name, date or amount filter, and reads back a single count. A positive count resets the
' view: the generated buttons are disposed, the grid is emptied and hidden, and InfoLabel shows a
' description of the count. A fixed series of button clicks then runs. Typing in SearchTextBox2
' copies the filter dates and runs a name search, and its focus handlers only change the box
' colour.
Imports Utilidades
Imports StockApp.Support

Partial Public Class frmMovimientos
    Inherits System.Windows.Forms.Form

    Friend WithEvents FilterFromPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents FilterToPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents SearchTextBox2 As System.Windows.Forms.TextBox

    Private Sub LoadMovements(campo As String, valor As Object)
        Dim consulta As String

        Dim cantidad As Integer

        consulta = "select [cod_sale_mobile] from sales_mobile where order_status_ref=('Finalizado')"

        ' The two client checks run in this order, so a name that matches both sets ends up with
        ' the Pendiente query.
        If AppState.NombreCliente.Contains("App") = True Then
            consulta = "SELECT tblVentas_M.cod_venta_ref FROM tblVentas_mobile_detalle_M inner join tblVentas_M on tblVentas_M.cod_venta_mobile=tblVentas_mobile_detalle_M.cod_venta_mobile_ref where tblVentas_M.cod_venta_ref=''"
        End If
        If AppState.NombreCliente.Contains("Singer") = True Or AppState.NombreCliente.Contains("HARDWARE") = True Or AppState.NombreCliente.Contains("Gartanix") = True Or AppState.NombreCliente.Contains("FENTARIX") = True Then
            consulta = "select [cod_sale_mobile] from sales_mobile where order_status_ref=('Pendiente')"
        End If

        Select Case campo
            Case "Nombre"
                ' An asterisk works as a wildcard and single quotes are doubled, so ana*o'n
                ' becomes like ('%ana%o''n%').
                consulta &= " and first_name like ('%" & Replace(Replace(valor, "*", "%"), "'", "''") & "%')"
            Case "Fecha"
                consulta &= " and cast(fecha as date)='" & Replace(valor, "'", "''") & "'"
            Case "Monto M"
                ' Monto M adds a lower bound and Monto m an upper one, told apart only by letter
                ' case. An amount of zero or less adds no bound, and text that is not numeric
                ' makes CLng throw before any query runs.
                If CLng(valor) > 0 Then consulta &= " and precio_total>" & valor
            Case "Monto m"
                If CLng(valor) > 0 Then consulta &= " and precio_total<" & valor
        End Select

        cantidad = 0
        Dim dt As DataTableReader = _database.ConsultaBD_DataTableReader(consulta)
        ' Only the first column of the first row is read. With no rows the count stays zero and
        ' the form is left unchanged.
        If dt.Read Then
            cantidad = dt.Item(0)
        End If
        dt.Close()

        If cantidad > 0 Then

            For Each button As Button In _buttonList
                button.Visible = True
                button.Dispose()
            Next
            _buttonList.Clear()

            MovementsGrid.Rows.Clear()

            InfoLabel.Text = ""
            InfoLabel.Tag = 0

            InfoLabel.Visible = False

            DetailButton.Visible = False

            desactivar_Filtros()

            MovementsGrid.Visible = False

            ' The Tag keeps the raw count next to the text description built from it.
            InfoLabel.Tag = cantidad
            InfoLabel.Text = ObtenerDescripcionMovimiento(_database, CStr(cantidad))
            InfoLabel.Visible = True
            DetailButton.Visible = True

            ' These clicks run their handlers in this order, and the three clicks below run only
            ' for the listed client names.
            AllButton.PerformClick()
            ImportButton.PerformClick()
            OutButton.PerformClick()
            ExportButton.PerformClick()
            EditButton.PerformClick()
            DeleteButton.PerformClick()

            If AppState.NombreCliente = "Mosaic" Or _
                AppState.NombreCliente.Contains("ROVER") Or _
                AppState.NombreCliente = "SOLNETEC" Or _
                AppState.NombreCliente.Contains("App") Or _
                AppState.NombreCliente.Contains("Singer") Or _
                AppState.NombreCliente.Contains("HARDWARE") Or _
                AppState.NombreCliente.Contains("FENTARIX") Or _
                AppState.NombreCliente.Contains("Gartanix") Then


                CloseButton.PerformClick()
                AddButton.PerformClick()
                ClearButton.PerformClick()


            End If

        End If

    End Sub

    Private Sub SearchTextChanged(sender As Object, e As EventArgs)
        If SearchTextBox2.Text.Length > 0 Then
            ' An empty box starts no search, so the main pickers change only when a search
            ' follows.
            EndDatePicker.Value = FilterToPicker.Value
            FromDatePicker.Value = FilterFromPicker.Value

            Call LoadMovements("Nombre", SearchTextBox2.Text)
        End If
    End Sub

    Private Sub SearchBoxGotFocus(sender As Object, e As EventArgs)
        SearchTextBox2.BackColor = _
            AppState.Theme.ObtenerColor_Foco

        ' Selecting all the text lets the next keystroke replace the previous search.
        SearchTextBox2.SelectAll()
    End Sub
    Private Sub SearchBoxLostFocus(sender As Object, e As EventArgs)
        SearchTextBox2.BackColor = _
            AppState.Theme.ObtenercolorTextBox
    End Sub

End Class

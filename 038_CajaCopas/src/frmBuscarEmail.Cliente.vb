' Lets the user search for a customer by email and reads branch customer data and next codes from
' the database. Each change to txtCorreo reruns a lookup once it holds three or more characters
' and binds the result to grid_Clientes. A full-screen keyboard feeds the same box through one
' shared click handler. Clicking a grid row writes a cell back into txtCorreo, which starts the
' search again. All queries go through the shared _connection, with query text taken from
' App.StringTable.
Imports UtilidadesNet
Imports System.Data.SqlClient
Imports Impresoras.Imprimir
Imports System.Net.Mime

Partial Public Class frmBuscarEmail
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rellena los campos del cliente para que tenga la opcion de modificarlos
    ''' </summary>
    Private Sub RellenarCamposCliente()


        ' Only the first row returned for the current BranchCode is used. If no row comes back,
        ' every field keeps its earlier value. DBNull columns become empty strings, so the fields
        ' are never Nothing after a match.
        Dim readerCliente As DataTableReader = _connection.ConsultaBD_DataTableReader(App.StringTable.GetText(13387) & App.CashDeskHelpers.BranchCode & App.StringTable.GetText(13245))
        If readerCliente.Read() Then

            _companyName = IIf(IsDBNull(readerCliente(App.StringTable.GetText(13605))), "", readerCliente(App.StringTable.GetText(13605)))
            _contactAddress2 = IIf(IsDBNull(readerCliente(App.StringTable.GetText(8956))), "", readerCliente(App.StringTable.GetText(8956)))
            _contactAddress = IIf(IsDBNull(readerCliente(App.StringTable.GetText(9010))), "", readerCliente(App.StringTable.GetText(9010)))
            _errorText = IIf(IsDBNull(readerCliente(App.StringTable.GetText(9029))), "", readerCliente(App.StringTable.GetText(9029)))
            _contactPhone = IIf(IsDBNull(readerCliente(App.StringTable.GetText(13618))), "", readerCliente(App.StringTable.GetText(13618)))
            _addressFilter = IIf(IsDBNull(readerCliente(App.StringTable.GetText(8281))), "", readerCliente(App.StringTable.GetText(8281)))
            _providerAddress = IIf(IsDBNull(readerCliente(App.StringTable.GetText(9048))), "", readerCliente(App.StringTable.GetText(9048)))
            _contactNote = IIf(IsDBNull(readerCliente(App.StringTable.GetText(13623))), "", readerCliente(App.StringTable.GetText(13623)))
            _headerText = IIf(IsDBNull(readerCliente(App.StringTable.GetText(13630))), "", readerCliente(App.StringTable.GetText(13630)))


        End If
        readerCliente.Close()

    End Sub

    ''' <summary>
    ''' Returns the next code as the stored value plus one. For example, 41 gives 42. A null value
    ''' counts as 1 and gives 2. When no row is returned, the starting value of 1 is kept.
    ''' </summary>
    Public Function ObtenerCodigoCliente() As Long
        Dim codigo As Long = 1
        Dim reader_ As DataTableReader = _connection.ConsultaBD_DataTableReader(App.StringTable.GetText(13641))
        If reader_.Read() Then
            codigo = (IIf(IsDBNull(reader_(App.StringTable.GetText(13726))), 1, reader_(App.StringTable.GetText(13726)))) + 1
        End If
        reader_.Close()


        Return codigo
    End Function

    ''' <summary>
    ''' Works the same way as ObtenerCodigoCliente and reads the same column name, but runs a
    ''' different query.
    ''' </summary>
    Public Function ObtenerCodigo() As Long
        Dim codigo As Long = 1
        Dim reader_ As DataTableReader = _connection.ConsultaBD_DataTableReader(App.StringTable.GetText(13739))
        If reader_.Read() Then
            codigo = (IIf(IsDBNull(reader_(App.StringTable.GetText(13726))), 1, reader_(App.StringTable.GetText(13726)))) + 1
        End If
        reader_.Close()


        Return codigo
    End Function


    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        ' Setting Cancel before closing lets any caller that checks DialogResult see that no
        ' address was accepted.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every on-screen key button shares this handler, and the clicked button is passed on as
    ''' sender.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button3.Click, Button4.Click, Button37.Click, Button38.Click, Button39.Click, Button40.Click, Button41.Click, Button42.Click, Button43.Click, Button44.Click, Button45.Click, Button46.Click, Button47.Click, Button48.Click, Button49.Click, Button50.Click, Button51.Click, Button52.Click, Button53.Click, Button54.Click, Button55.Click, Button56.Click, Button57.Click, Button58.Click, Button59.Click, Button60.Click, Button61.Click, Button62.Click, Button63.Click, Button64.Click, Button65.Click, Button66.Click, Button67.Click, Button68.Click, Button69.Click, Button70.Click, Button71.Click, Button72.Click, Button73.Click, Button74.Click, Button75.Click, Button76.Click, Button77.Click
        EscribirTeclado(sender)
    End Sub

    Private Sub txtCorreo_GotFocus(sender As Object, e As EventArgs) Handles txtCorreo.GotFocus
        ' Records which text box currently has focus.
        _activeTextBox = sender

        txtCorreo.BackColor = _colorer.ObtenerColor_Foco


    End Sub

    Private Sub txtCorreo_LostFocus(sender As Object, e As EventArgs) Handles txtCorreo.LostFocus
        txtCorreo.BackColor = _colorer.ObtenercolorTextBox
    End Sub

    Private Sub txtCorreo_Click(sender As Object, e As EventArgs) Handles picCorreo.Click
        ' With three characters or fewer, clicking the picture does nothing.
        If txtCorreo.Text.Length > 3 Then

            txtCorreo.Focus()

        End If
    End Sub

    Private Sub cmb_Tipo_GotFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_Salir_GotFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtCorreo_TextChanged(sender As Object, e As EventArgs) Handles txtCorreo.TextChanged
        ' The search starts at three characters. For example, "ab" clears the grid and "abc"
        ' queries.
        If txtCorreo.Text.Length > 2 Then
            ' Each apostrophe is doubled so that one typed by the user cannot close the quoted
            ' literal early.
            Dim query As String = App.StringTable.GetText(13824) & Replace(txtCorreo.Text, "'", "''") & App.StringTable.GetText(10460)
            Dim data_Table As DataTable = _connection.ConsultaBD_DataTable(query)

            ' If the query returns Nothing, the grid keeps its previous rows instead of being
            ' cleared.
            If Not IsNothing(data_Table) Then
                grid_Clientes.DataSource = data_Table
            End If
        Else
            ' Rows are removed one at a time from the top until none remain.
            While grid_Clientes.Rows.Count > 0
                grid_Clientes.Rows.RemoveAt(0)
            End While
        End If
    End Sub

    Private Sub frmBuscarEmail_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Activated fires every time the form regains activation, so focus returns to the email
        ' box each time.
        txtCorreo.Focus()
    End Sub

    Private Sub grid_Clientes_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Clientes.CellClick
        ' A RowIndex of -1 means the header was clicked, and it is ignored.
        If e.RowIndex > -1 Then
            Dim index As Integer = e.RowIndex
            ' Setting Text raises TextChanged, so the grid is searched again using the chosen
            ' value.
            txtCorreo.Text = CStr(grid_Clientes.Rows(e.RowIndex).Cells(App.StringTable.GetText(12817)).Value)
        End If
    End Sub

    Private Sub cmbFormaPago_GotFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbFormaPago_LostFocus(sender As Object, e As EventArgs)

    End Sub

End Class

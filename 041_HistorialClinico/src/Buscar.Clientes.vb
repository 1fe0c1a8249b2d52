' Buscar stores the connection, fills the grid, shows the form modally and returns whatever
' _retorno holds once the dialog closes. While the dialog is open, each edit of the search box
' reruns the query. Each button sets _retorno (or leaves it) before closing. Resetting _retorno on
' every call means closing by any other route reports a cancel.
Namespace Global.Buscar
    ''' <summary>
    ''' Búsqueda de pacientes (tabla Cliente) que abren frmPrincipal y las partes 045 y 059: filtra por nombre o
    ''' apellido al escribir y devuelve "codigo·apellidos nombre" del elegido, "-1" si se pide uno nuevo y "0" si se cancela.
    ''' </summary>
    Public Class Clientes
        Inherits Form
        Friend WithEvents txtBuscar As New TextBox With {.Dock = DockStyle.Top}
        Friend WithEvents grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Friend WithEvents cmdAceptar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom}
        Friend WithEvents cmdNuevo As New Button With {.Text = "Nuevo", .Dock = DockStyle.Bottom}
        Friend WithEvents cmdCancelar As New Button With {.Text = "Cancelar", .Dock = DockStyle.Bottom}
        Private _conexion As OleDbConnection
        Private _retorno As String = "0"

        Public Sub New()
            Text = "Buscar"
            Size = New Size(420, 420)
            StartPosition = FormStartPosition.CenterScreen
            ' The grid is added first so it is docked last and fills the space the search box and
            ' buttons leave.
            Controls.AddRange(New Control() {grid, txtBuscar, cmdAceptar, cmdNuevo, cmdCancelar})
            AcceptButton = cmdAceptar
            CancelButton = cmdCancelar
        End Sub

        Public Function Buscar(ByVal conexion As OleDbConnection) As String
            _conexion = conexion
            _retorno = "0"
            CargarGrid()
            ShowDialog()
            Return _retorno
        End Function

        Private Sub CargarGrid() Handles txtBuscar.TextChanged
            ' Until Buscar supplies a connection, edits of the search box query nothing.
            If _conexion Is Nothing Then Exit Sub
            Dim orden As New OleDbCommand("SELECT codigo, ApellidoPaterno AS apellidos, Nombre FROM Cliente WHERE Nombre LIKE ? OR ApellidoPaterno LIKE ? ORDER BY ApellidoPaterno, Nombre", _conexion)
            ' OleDb parameters are positional, so the same pattern is added once per "?"; typing
            ' "ana" matches "%ana%" in either column.
            orden.Parameters.AddWithValue("?", "%" & txtBuscar.Text & "%")
            orden.Parameters.AddWithValue("?", "%" & txtBuscar.Text & "%")
            Dim tabla As New DataTable
            Call New OleDbDataAdapter(orden).Fill(tabla)
            grid.DataSource = tabla
        End Sub

        Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click, grid.CellDoubleClick
            ' With no matching rows there is no current row, and the dialog stays open.
            If grid.CurrentRow Is Nothing Then Exit Sub
            _retorno = grid.CurrentRow.Cells("codigo").Value.ToString & "·" & grid.CurrentRow.Cells("apellidos").Value.ToString & " " & grid.CurrentRow.Cells("Nombre").Value.ToString
            Close()
        End Sub

        Private Sub Nuevo(sender As Object, e As EventArgs) Handles cmdNuevo.Click
            _retorno = "-1"
            Close()
        End Sub

        Private Sub Cancelar(sender As Object, e As EventArgs) Handles cmdCancelar.Click
            ' Closing without setting _retorno leaves the "0" that Buscar stored.
            Close()
        End Sub
    End Class
End Namespace

' Buscar stores the connection, resets the return value to "Esc", fills the grid and then blocks
' in ShowDialog until a button handler sets sRetorno and closes the form. CargarGrid runs
' sConsulta with the search text as its single parameter. Both the initial load and every later
' keystroke go through it. Subclasses change the behaviour through the protected members: they
' swap sConsulta in their constructor and override Elegido. Elegido runs on the chosen code before
' the dialog closes.
Imports System.Data.OleDb

Namespace Global.Buscar
    ''' <summary>
    ''' Búsqueda de géneros que abre frmPrincipal (cmdBuscar): lista los géneros no borrados,
    ''' filtra por nombre al escribir y devuelve "codigo|nombre" del elegido, o "Esc" si se cancela.
    ''' </summary>
    Public Class Generos
        Inherits Form
        Friend WithEvents txtBuscar As New TextBox
        Friend WithEvents grid As New DataGridView
        Friend WithEvents cmdAceptar As New Button
        Friend WithEvents cmdCancelar As New Button
        Protected g_conexion As OleDbConnection
        ''' <summary>
        ''' OleDb binds parameters by position, not by name, so this query needs exactly one "?",
        ''' and any replacement query must keep that single placeholder.
        ''' </summary>
        Protected sConsulta As String = "SELECT codigo, nombre FROM generos WHERE (datadeleted = 0 OR datadeleted IS NULL) AND nombre LIKE ? ORDER BY nombre"
        ''' <summary>
        ''' Starting at "Esc" means that closing with the window's X, without either button, also
        ''' returns "Esc".
        ''' </summary>
        Private sRetorno As String = "Esc"

        Public Sub New()
            Text = "Buscar"
            Size = New Size(420, 420)
            StartPosition = FormStartPosition.CenterScreen
            txtBuscar.SetBounds(10, 10, 380, 20)
            grid.SetBounds(10, 40, 380, 290)
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            grid.RowHeadersVisible = False
            grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            cmdAceptar.SetBounds(210, 340, 85, 30)
            cmdAceptar.Text = "Aceptar"
            cmdCancelar.SetBounds(305, 340, 85, 30)
            cmdCancelar.Text = "Cancelar"
            Controls.AddRange(New Control() {txtBuscar, grid, cmdAceptar, cmdCancelar})
            AcceptButton = cmdAceptar
            CancelButton = cmdCancelar
        End Sub

        Public Function Buscar(ByVal conexion As OleDbConnection) As String
            g_conexion = conexion
            ' This is reset on each call, so a reused instance doesn't return the previous pick
            ' when the user exits without choosing.
            sRetorno = "Esc"
            CargarGrid()
            ShowDialog()
            Return sRetorno
        End Function

        Private Sub CargarGrid()
            Dim comando As New OleDbCommand(sConsulta, g_conexion)
            ' Typing "ro" binds "%ro%". An empty box binds "%%", which lists every row whose name
            ' is not null.
            comando.Parameters.AddWithValue("nombre", "%" & txtBuscar.Text & "%")
            Dim tabla As New DataTable
            Dim adaptador As New OleDbDataAdapter(comando)
            adaptador.Fill(tabla)
            grid.DataSource = tabla
        End Sub

        ''' <summary>Lo que se hace con la fila elegida antes de devolverla.</summary>
        Protected Overridable Sub Elegido(ByVal codigo As String)
        End Sub

        Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
            ' Text changes made before Buscar has stored a connection don't query.
            If g_conexion IsNot Nothing Then CargarGrid()
        End Sub

        Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click, grid.CellDoubleClick
            ' With an empty result there is no current row, so accepting does nothing and the
            ' dialog stays open.
            If grid.CurrentRow Is Nothing Then Exit Sub
            Dim codigo As String = grid.CurrentRow.Cells("codigo").Value.ToString
            Elegido(codigo)
            ' For code 7 and name "Rock", this returns "7|Rock".
            sRetorno = codigo & "|" & grid.CurrentRow.Cells("nombre").Value.ToString
            Close()
        End Sub

        Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
            sRetorno = "Esc"
            Close()
        End Sub
    End Class
End Namespace

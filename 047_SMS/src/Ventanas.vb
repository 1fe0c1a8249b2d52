' Ventanas que la parte SMS abre: la búsqueda de clientes (Buscar.Clientes) y el
' gráfico de envíos (frmGrafico). La búsqueda de 041 (en Controles) es otra clase del mismo nombre, con otra tabla y
' otra respuesta: los llamadores de 047 ven ésta, la de su ensamblado. La espera es la de 055 (frmEspera, importada en
' el .vbproj); el nombre antiguo de la configuración regional (ConfRegional.frm_Principal) está en 043 (OtrosNombres.vb).

Namespace Global.Buscar
    ''' <summary>
    ''' Búsqueda de clientes (tabla Clientes) del envío individual y de los envíos por cliente: filtra por nombre o
    ''' apellido al escribir y devuelve "codigo|apellido nombre" del elegido, o "-1" si se cancela.
    ''' </summary>
    Public Class Clientes
        Inherits Form
        Friend WithEvents txtBuscar As New TextBox With {.Dock = DockStyle.Top}
        Friend WithEvents grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Friend WithEvents cmdAceptar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom}
        Friend WithEvents cmdCancelar As New Button With {.Text = "Cancelar", .Dock = DockStyle.Bottom}
        Private _conexion As OleDbConnection
        Private _retorno As String = "-1"

        Public Sub New()
            Text = "Buscar cliente"
            Size = New Size(420, 420)
            StartPosition = FormStartPosition.CenterScreen
            Controls.AddRange(New Control() {grid, txtBuscar, cmdAceptar, cmdCancelar})
            AcceptButton = cmdAceptar
            CancelButton = cmdCancelar
        End Sub

        Public Function Buscar(ByVal conexion As OleDbConnection) As String
            _conexion = conexion
            _retorno = "-1"
            CargarGrid()
            ShowDialog()
            Return _retorno
        End Function

        Private Sub CargarGrid() Handles txtBuscar.TextChanged
            If _conexion Is Nothing Then Exit Sub
            Dim orden As New OleDbCommand("SELECT Codbarras, Apellido1A, NombreCli, TelefonoMovil FROM Clientes WHERE NombreCli LIKE ? OR Apellido1A LIKE ? ORDER BY Apellido1A, NombreCli", _conexion)
            orden.Parameters.AddWithValue("?", "%" & txtBuscar.Text & "%")
            orden.Parameters.AddWithValue("?", "%" & txtBuscar.Text & "%")
            Dim tabla As New DataTable
            Call New OleDbDataAdapter(orden).Fill(tabla)
            grid.DataSource = tabla
        End Sub

        Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click, grid.CellDoubleClick
            If grid.CurrentRow Is Nothing Then Exit Sub
            _retorno = grid.CurrentRow.Cells("Codbarras").Value.ToString & "|" & grid.CurrentRow.Cells("Apellido1A").Value.ToString & " " & grid.CurrentRow.Cells("NombreCli").Value.ToString
            Close()
        End Sub

        Private Sub Cancelar(sender As Object, e As EventArgs) Handles cmdCancelar.Click
            Close()
        End Sub
    End Class
End Namespace

''' <summary>El gráfico de envíos por mes: el visor de informes con una fila por mes de [Consultas estadísticas] (la suma
''' de sus filas de ese mes, en el orden en que se grabaron).</summary>
Public Class frmGrafico
    Inherits Form
    Friend WithEvents ReportViewer1 As New Microsoft.Reporting.WinForms.ReportViewer With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Gráfico de envíos"
        Size = New Size(800, 500)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(ReportViewer1)
    End Sub

    Private Sub frmGrafico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tabla As New DataTable
        Call New OleDbDataAdapter("SELECT Mes, Sum([Número de sms]) AS [Número de sms], titulo FROM [Consultas estadísticas] GROUP BY Mes, titulo ORDER BY Min(Id)", AppGlobals.AppGlobals2.SecondaryConnection).Fill(tabla)
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource With {.Name = "DataSet1", .Value = tabla})
        ReportViewer1.RefreshReport()
    End Sub
End Class

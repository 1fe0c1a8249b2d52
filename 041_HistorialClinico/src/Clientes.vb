' Las dos ventanas de clientes que abre frmPrincipal (cmdNuevo y cmdObservaciones). Son de 030_Clientes, que aún no
' compila ni las tiene; cuando 030 las dé, este fichero sale y frmPrincipal abre las suyas.
Namespace Global.Clientes

    ''' <summary>Alta de un paciente nuevo en la tabla Cliente, de donde frmPrincipal lee su nombre y su edad.</summary>
    Public Class frm_Principal
        Inherits Form
        Private ReadOnly _conexion As OleDbConnection
        Friend WithEvents txtNombre As New TextBox With {.Dock = DockStyle.Top}
        Friend WithEvents txtApellidos As New TextBox With {.Dock = DockStyle.Top}
        Friend WithEvents dtpNacimiento As New DateTimePicker With {.Dock = DockStyle.Top, .Format = DateTimePickerFormat.Short}
        Friend WithEvents cmdAceptar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom}

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
            _conexion = conexion
            Text = "Nuevo cliente"
            StartPosition = FormStartPosition.CenterScreen
            Size = New Size(360, 180)
            Controls.AddRange(New Control() {dtpNacimiento, txtApellidos, txtNombre, cmdAceptar})
            AcceptButton = cmdAceptar
        End Sub

        Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click
            If Trim(txtNombre.Text) = "" Then Exit Sub
            Using orden As New OleDbCommand("INSERT INTO Cliente (codigo, Nombre, ApellidoPaterno, NacimientoCliente) SELECT IFNULL(MAX(codigo), 0) + 1, ?, ?, ? FROM Cliente", _conexion)
                orden.Parameters.AddWithValue("?", txtNombre.Text)
                orden.Parameters.AddWithValue("?", txtApellidos.Text)
                orden.Parameters.AddWithValue("?", dtpNacimiento.Value.Date)
                orden.ExecuteNonQuery()
            End Using
            DialogResult = DialogResult.OK
        End Sub
    End Class

    ''' <summary>Todo el historial de texto del paciente, de todas las secciones, por fecha.</summary>
    Public Class frmHistorial
        Inherits Form
        Friend WithEvents grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String,
                       codigoGranja As Object, esGranja As Object, profesional As Long, paciente As Long)
            Text = "Historial"
            StartPosition = FormStartPosition.CenterScreen
            Size = New Size(640, 480)
            Controls.Add(grid)
            Dim orden As New OleDbCommand("SELECT Vet_Atributo.Nombre AS Seccion, Fecha_Texto AS Fecha, Texto FROM Vet_AtributoTexto, Vet_Atributo " &
                                          "WHERE idVet_Clientes=? AND Vet_AtributoTexto.idVet_Atributo=Vet_Atributo.idVet_Atributo ORDER BY Fecha_Texto", conexion)
            orden.Parameters.AddWithValue("?", paciente)
            Dim tabla As New DataTable
            Call New OleDbDataAdapter(orden).Fill(tabla)
            grid.DataSource = tabla
        End Sub
    End Class

End Namespace

''' <summary>
''' Las entradas de una sección del historial (motivos, alergias...) en una lista, con fecha y autor, y una caja para
''' añadir otra: se graba en Vet_AtributoTexto, de donde frmPrincipal.LoadTextHistory lee la sección, a nombre del
''' profesional elegido. Vuelve OK si se añadió alguna, y frmPrincipal recarga la sección.
''' </summary>
Public Class frmListaEntradas
    Inherits Form

    Private ReadOnly _conexion As OleDbConnection
    Private ReadOnly _paciente, _profesional As Long
    Private ReadOnly _clave As String
    Friend WithEvents lstEntradas As New ListBox With {.Dock = DockStyle.Fill, .HorizontalScrollbar = True}
    Friend WithEvents txtNueva As New TextBox With {.Dock = DockStyle.Bottom, .Multiline = True, .Height = 60}
    Friend WithEvents cmdAñadir As New Button With {.Text = "Añadir", .Dock = DockStyle.Bottom}
    Friend WithEvents cmdCerrar As New Button With {.Text = "Cerrar", .Dock = DockStyle.Bottom}

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, conexionInformes As OleDbConnection,
                   lista As List(Of HistorialTexto), paciente As Long, nombrePaciente As String, profesional As Long,
                   clave As String, titulo As String, ubicacion As Point, tamaño As Size, redimensionar As Utilidades.Redimensionar, idiomaTrad As String)
        _conexion = conexion : _paciente = paciente : _profesional = profesional : _clave = clave
        Text = titulo & " - " & nombrePaciente
        StartPosition = FormStartPosition.Manual
        Location = ubicacion
        Size = tamaño
        Controls.AddRange(New Control() {lstEntradas, txtNueva, cmdAñadir, cmdCerrar})
        CancelButton = cmdCerrar
        For Each entrada In lista
            lstEntradas.Items.Add(entrada.fecha.ToString("dd/MM/yy HH:mm") & "  " & entrada.nomEmpleado & "  " & entrada.texto)
        Next
    End Sub

    Private Sub Añadir(sender As Object, e As EventArgs) Handles cmdAñadir.Click
        If Trim(txtNueva.Text) = "" Then Exit Sub
        Using orden As New OleDbCommand("INSERT INTO Vet_AtributoTexto (Texto, Fecha_Texto, idVet_Clientes, idEmpleado, idVet_Atributo) " &
                                        "SELECT ?, ?, ?, ?, idVet_Atributo FROM Vet_Atributo WHERE Nombre=? OR Codigo=?", _conexion)
            For Each valor In New Object() {txtNueva.Text, Date.Now, _paciente, _profesional, _clave, _clave}
                orden.Parameters.AddWithValue("?", valor)
            Next
            If orden.ExecuteNonQuery() = 0 Then Exit Sub
        End Using
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Cerrar(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Close()
    End Sub
End Class

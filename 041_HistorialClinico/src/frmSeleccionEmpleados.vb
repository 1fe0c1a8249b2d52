''' <summary>
''' Elige el profesional que atiende (tabla Empleado): frmPrincipal la abre al mostrarse y con cmdProfesional, y
''' lee de emp su código, nombre y apellidos cuando vuelve con OK.
''' </summary>
Public Class frmSeleccionEmpleados
    Inherits Form

    ''' <summary>Un empleado de la lista.</summary>
    Public Class Empleado
        ''' <summary>
        ''' The three fields are read-only and are set once, in the constructor.
        ''' </summary>
        Public ReadOnly codigo As Long, nombre As String, apellidos As String
        Public Sub New(codigo As Long, nombre As String, apellidos As String)
            Me.codigo = codigo : Me.nombre = nombre : Me.apellidos = apellidos
        End Sub
        ''' <summary>
        ''' The ListBox shows each item through ToString, so the list displays the name and surnames
        ''' joined by one space.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return nombre & " " & apellidos
        End Function
    End Class

    Public emp As Empleado
    Friend WithEvents lstEmpleados As New ListBox With {.Dock = DockStyle.Fill}
    Friend WithEvents cmdAceptar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom}

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        Text = "Profesional"
        StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {lstEmpleados, cmdAceptar})
        AcceptButton = cmdAceptar
        Dim lector = New Utilidades.ConexionBD(conexion).ConsultaBD_DataTableReader("SELECT codigo, Nombre, apellidos FROM Empleado ORDER BY Nombre")
        While lector.Read
            ' Appending "" turns a DBNull name or surname into an empty string; codigo has no such
            ' guard and is converted implicitly to Long.
            lstEmpleados.Items.Add(New Empleado(lector("codigo"), lector("Nombre") & "", lector("apellidos") & ""))
        End While
        ' Selecting the first row lets Aceptar work without a click; an empty table leaves nothing
        ' selected, so Aceptar exits and emp stays Nothing.
        If lstEmpleados.Items.Count > 0 Then lstEmpleados.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The button click and a double click on the list share this handler.
    ''' </summary>
    Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click, lstEmpleados.DoubleClick
        If lstEmpleados.SelectedItem Is Nothing Then Exit Sub
        emp = CType(lstEmpleados.SelectedItem, Empleado)
        ' Setting DialogResult closes the form when it was opened with ShowDialog.
        DialogResult = DialogResult.OK
    End Sub
End Class

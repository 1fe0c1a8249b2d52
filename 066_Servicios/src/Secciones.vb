' Keeps one table of names keyed by CODIGO: it lists the rows in a grid, adds a row with the next
' code and deletes the selected row, reloading the grid after each change. The Secciones and
' SubSecciones forms pass in their table and column names. When a parent column is given, a
' section combo filters the list and supplies the parent code for new rows. Condiciones builds the
' shared WHERE fragment and its parameters for the list query. Each Instance property keeps one
' form per class and builds a new one once the old one has been disposed.
Imports System.Data.OleDb

''' <summary>
''' Mantenimiento sencillo de una tabla de nombres con CODIGO, el nombre y, si cuelga de otra, el
''' código de su sección: lista, alta con el código siguiente y baja. Los registros llevan idcliente y
''' tienda de la conexión, y solo se ven los de ellos cuando son mayores que 0, como en frmPrincipal.
''' Lo usan Secciones.frmPrincipal y SubSecciones.frmPrincipal, que abren los servicios y Mantenimiento.
''' </summary>
Public Class frmMantenimientoNombres
    Inherits Form

    Private ReadOnly bd As ConexionBD.ConexionBD
    Private ReadOnly tabla As String
    Private ReadOnly campo As String
    ''' <summary>
    ''' An empty campoSeccion means the table has no parent column, so the combo is never added and
    ''' no section condition or value is used.
    ''' </summary>
    Private ReadOnly campoSeccion As String
    Friend WithEvents cbSeccion As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
    Friend WithEvents gridNombres As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False}
    Friend WithEvents txtNombre As New TextBox With {.Dock = DockStyle.Bottom}
    Friend WithEvents cmdAnadir As New Button With {.Text = "Añadir", .Dock = DockStyle.Bottom}
    Friend WithEvents cmdEliminar As New Button With {.Text = "Eliminar", .Dock = DockStyle.Bottom}

    Public Sub New(ByVal bd As ConexionBD.ConexionBD, ByVal titulo As String, ByVal tabla As String, ByVal campo As String, Optional ByVal campoSeccion As String = "")
        Me.bd = bd
        Me.tabla = tabla
        Me.campo = campo
        Me.campoSeccion = campoSeccion
        Text = titulo
        StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {gridNombres, txtNombre, cmdAnadir, cmdEliminar})
        If campoSeccion <> "" Then
            Controls.Add(cbSeccion)
            ' Display and value members are set before the data source, so once the combo is bound
            ' its SelectedValue is the CODIGO of the chosen row.
            cbSeccion.DisplayMember = "SECCION"
            cbSeccion.ValueMember = "CODIGO"
            cbSeccion.DataSource = bd.ConsultaBD_DataTable("SELECT CODIGO, SECCION FROM seccion_servicios ORDER BY SECCION")
        End If
        ' Loading runs last, after the controls and the optional combo exist, so the grid is
        ' filled when the form opens.
        CargarNombres()
    End Sub

    ''' <summary>
    ''' Añade al comando las condiciones de sección, cliente y tienda con sus valores.
    ''' </summary>
    Private Function Condiciones(ByVal comando As OleDbCommand) As String
        Dim donde As String = ""
        ' OleDb placeholders are positional, so each parameter is added in the same order as its
        ' "?" appears in the fragment. If no section is selected, 0 is bound instead.
        If campoSeccion <> "" Then
            donde &= " AND " & campoSeccion & " = ?"
            comando.Parameters.AddWithValue("@seccion", If(cbSeccion.SelectedValue, 0))
        End If
        If bd.idCliente > 0 Then
            donde &= " AND idcliente = ?"
            comando.Parameters.AddWithValue("@idcliente", bd.idCliente)
            ' The tienda condition is added only inside the idCliente branch, so a positive tienda
            ' with idCliente 0 filters nothing.
            If bd.tienda > 0 Then
                donde &= " AND tienda = ?"
                comando.Parameters.AddWithValue("@tienda", bd.tienda)
            End If
        End If
        Return donde
    End Function

    Friend Sub CargarNombres()
        Dim comando As New OleDbCommand("", bd.conexion)
        ' "WHERE 1 = 1" lets every condition start with AND. For SubSecciones with idCliente 3 and
        ' tienda 0, the query is "SELECT CODIGO, SUBSECCION FROM subseccion_servicios WHERE 1 = 1
        ' AND SECCION = ? AND idcliente = ? ORDER BY SUBSECCION".
        comando.CommandText = "SELECT CODIGO, " & campo & " FROM " & tabla & " WHERE 1 = 1" & Condiciones(comando) & " ORDER BY " & campo
        Dim datos As New DataTable
        Using adaptador As New OleDbDataAdapter(comando)
            adaptador.Fill(datos)
        End Using
        gridNombres.DataSource = datos
    End Sub

    Private Sub cbSeccion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSeccion.SelectedIndexChanged
        ' The reload runs only when SelectedValue is numeric, which skips selection changes whose
        ' value is not a code.
        If IsNumeric(cbSeccion.SelectedValue) Then CargarNombres()
    End Sub

    Private Sub cmdAnadir_Click(sender As Object, e As EventArgs) Handles cmdAnadir.Click
        If Trim(txtNombre.Text) = "" Then Return
        ' The next code is taken from the whole table, whatever the client or shop. An empty table
        ' gives DBNull, so the first code is 1; a maximum of 7 gives 8.
        Dim siguiente As Object = New OleDbCommand("SELECT MAX(CODIGO) FROM " & tabla, bd.conexion).ExecuteScalar()
        Dim comando As New OleDbCommand("", bd.conexion)
        comando.Parameters.AddWithValue("@codigo", If(IsDBNull(siguiente) OrElse siguiente Is Nothing, 0, CLng(siguiente)) + 1)
        comando.Parameters.AddWithValue("@nombre", Trim(txtNombre.Text))
        comando.Parameters.AddWithValue("@idcliente", bd.idCliente)
        comando.Parameters.AddWithValue("@tienda", bd.tienda)
        ' The parameters were added in the order of the column list, and the section value is
        ' appended last to match the last column.
        If campoSeccion = "" Then
            comando.CommandText = "INSERT INTO " & tabla & " (CODIGO, " & campo & ", idcliente, tienda) VALUES (?, ?, ?, ?)"
        Else
            comando.CommandText = "INSERT INTO " & tabla & " (CODIGO, " & campo & ", idcliente, tienda, " & campoSeccion & ") VALUES (?, ?, ?, ?, ?)"
            comando.Parameters.AddWithValue("@seccion", If(cbSeccion.SelectedValue, 0))
        End If
        comando.ExecuteNonQuery()
        txtNombre.Text = ""
        CargarNombres()
    End Sub

    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        ' With no current row, the click does nothing.
        If gridNombres.CurrentRow Is Nothing Then Return
        Dim comando As New OleDbCommand("DELETE FROM " & tabla & " WHERE CODIGO = ?", bd.conexion)
        ' The row is removed by its CODIGO alone.
        comando.Parameters.AddWithValue("@codigo", gridNombres.CurrentRow.Cells("CODIGO").Value)
        comando.ExecuteNonQuery()
        CargarNombres()
    End Sub
End Class

Namespace Global.Secciones
    Public Class frmPrincipal
        Inherits Servicios.frmMantenimientoNombres
        Private Shared _instance As frmPrincipal

        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmPrincipal
            Get
                ' One form is shared per class; closing disposes it, and the next call builds a
                ' fresh one.
                If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmPrincipal(_bd)
                Return _instance
            End Get
        End Property

        Public Sub New(ByVal _bd As ConexionBD.ConexionBD)
            ' No parent column is passed, so this form shows no section combo.
            MyBase.New(_bd, "Secciones", "seccion_servicios", "SECCION")
        End Sub
    End Class

    ''' <summary>El nombre y los argumentos con que 035_PrincipalMantenimiento abre esta ventana.</summary>
    Public Class frm_Principal
        Inherits frmPrincipal
        Private Shared _abierta As frm_Principal

        ''' <summary>
        ''' Shadows gives this class its own Instance and its own cached form, kept apart from the
        ''' base class's _instance. A new connection wrapper is built from the given
        ''' OleDbConnection.
        ''' </summary>
        Public Shared Shadows ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Global.Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
            Get
                If _abierta Is Nothing OrElse _abierta.IsDisposed Then _abierta = New frm_Principal(New Global.Utilidades.ConexionBD.ConexionBD(conexion))
                Return _abierta
            End Get
        End Property

        Public Sub New(ByVal _bd As ConexionBD.ConexionBD)
            MyBase.New(_bd)
        End Sub
    End Class
End Namespace

Namespace Global.SubSecciones
    Public Class frmPrincipal
        Inherits Servicios.frmMantenimientoNombres
        Private Shared _instance As frmPrincipal

        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmPrincipal
            Get
                If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmPrincipal(_bd)
                Return _instance
            End Get
        End Property

        Public Sub New(ByVal _bd As ConexionBD.ConexionBD)
            ' SECCION is the parent column, so subsections are listed and added under the section
            ' chosen in the combo.
            MyBase.New(_bd, "SubSecciones", "subseccion_servicios", "SUBSECCION", "SECCION")
        End Sub
    End Class
End Namespace

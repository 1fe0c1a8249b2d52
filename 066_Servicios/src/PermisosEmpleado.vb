Imports System.Data.OleDb

Namespace Global.PermisosEmpleado

    ''' <summary>
    ''' Restricciones de un empleado, leídas de la tabla permisos_empleados: cada fila
    ''' (modulo, formulario, permiso) es una acción que el empleado no puede hacer.
    ''' </summary>
    Public Class PermisosEmpleado
        Public ReadOnly Property codigoEmpleado As String
        Public ReadOnly Property modulo As String
        Public Property ListaRestricciones As List(Of Permisos)

        Public Sub New(ByVal codigoEmpleado As String, ByVal modulo As String)
            Me.codigoEmpleado = codigoEmpleado
            Me.modulo = modulo
        End Sub

        ''' <summary>
        ''' True si el empleado puede modificar en el formulario (o en el control, si se da uno): no
        ''' hay fila con el permiso "Modificar" (o con el nombre del control) para ese formulario.
        ''' </summary>
        Public Function ObtenerRestriccionModificar(ByVal bd As ConexionBD.ConexionBD, ByVal formulario As String, ByVal control As String) As Boolean
            Dim comando As New OleDbCommand("SELECT COUNT(*) FROM permisos_empleados WHERE codigo_empleado = ? AND formulario = ? AND permiso = ?", bd.conexion)
            comando.Parameters.AddWithValue("@empleado", codigoEmpleado)
            comando.Parameters.AddWithValue("@formulario", formulario)
            comando.Parameters.AddWithValue("@permiso", If(control = "", "Modificar", control))
            Return CInt(comando.ExecuteScalar()) = 0
        End Function

        Public Sub ObtenerListaRestricciones(ByVal bd As ConexionBD.ConexionBD)
            ListaRestricciones = New List(Of Permisos)
            Dim comando As New OleDbCommand("SELECT modulo, formulario, permiso FROM permisos_empleados WHERE codigo_empleado = ?", bd.conexion)
            comando.Parameters.AddWithValue("@empleado", codigoEmpleado)
            Using lector As OleDbDataReader = comando.ExecuteReader()
                While lector.Read()
                    ListaRestricciones.Add(New Permisos(lector(0).ToString(), lector(1).ToString(), lector(2).ToString()))
                End While
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' Una acción de un formulario. Dos son iguales cuando coinciden módulo, formulario y permiso,
    ''' así ListaRestricciones.Contains encuentra la restricción.
    ''' </summary>
    Public Class Permisos
        Public ReadOnly Property modulo As String
        Public ReadOnly Property formulario As String
        Public ReadOnly Property permiso As String

        Public Sub New(ByVal modulo As String, ByVal formulario As String, ByVal permiso As String)
            Me.modulo = modulo
            Me.formulario = formulario
            Me.permiso = permiso
        End Sub

        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Dim otro As Permisos = TryCast(obj, Permisos)
            Return otro IsNot Nothing AndAlso String.Equals(modulo, otro.modulo, StringComparison.OrdinalIgnoreCase) AndAlso
                String.Equals(formulario, otro.formulario, StringComparison.OrdinalIgnoreCase) AndAlso
                String.Equals(permiso, otro.permiso, StringComparison.OrdinalIgnoreCase)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return (LCase(modulo) & "|" & LCase(formulario) & "|" & LCase(permiso)).GetHashCode()
        End Function
    End Class
End Namespace

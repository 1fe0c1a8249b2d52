Imports System.Data.OleDb

Namespace Global.Recuperar
    ''' <summary>
    ''' Recuperación de géneros que abre frmPrincipal (cmdRecuperar): lista los borrados
    ''' (datadeleted distinto de 0), quita la marca al elegido y devuelve "codigo|nombre", o "Esc".
    ''' </summary>
    Public Class Generos
        Inherits Global.Buscar.Generos

        Public Sub New()
            Text = "Recuperar"
            sConsulta = "SELECT codigo, nombre FROM generos WHERE datadeleted <> 0 AND nombre LIKE ? ORDER BY nombre"
        End Sub

        Public Function Recuperar(ByVal conexion As OleDbConnection) As String
            Return Buscar(conexion)
        End Function

        Protected Overrides Sub Elegido(ByVal codigo As String)
            Dim comando As New OleDbCommand("UPDATE generos SET datadeleted = 0 WHERE codigo = ?", g_conexion)
            comando.Parameters.AddWithValue("codigo", CLng(codigo))
            comando.ExecuteNonQuery()
        End Sub
    End Class
End Namespace

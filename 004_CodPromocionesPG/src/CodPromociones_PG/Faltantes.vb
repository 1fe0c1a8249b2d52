Imports Npgsql

''' <summary>
''' Lo que 004 pide a la ConexionBD de PostgreSQL de 003 y no estaba: el constructor de tres argumentos y
''' Update_BD_Local de tres, que devuelve los registros cambiados. Campos_Valores es ya la lista SET.
''' </summary>
Partial Public Class ConexionBD
    Public Sub New(ByVal Conexion As NpgsqlConnection, ByVal idCliente As Long, ByVal tienda As Integer)
        Me.New(Conexion)
    End Sub

    Public Function Update_BD_Local(ByVal Tabla As String, ByVal Campos_Valores As String, ByVal tienda As String) As Integer
        If tienda.Length > 0 Then Campos_Valores = Campos_Valores & ", tienda='" & Replace(tienda, "'", "''") & "'"
        Return GrabacionBD("update " & Tabla & " set " & Campos_Valores)
    End Function
End Class

Namespace CodPromociones_PG
    ''' <summary>La traducción de los textos de un formulario (tabla Idiomas: Español -> Valor) sobre PostgreSQL.</summary>
    Public Class Idiomas
        Private cbd As ConexionBD

        Sub TraducirFormulario(Conexion As NpgsqlConnection, ByRef form As Form)
            cbd = New ConexionBD(Conexion)
            TraducirHijos(form)
        End Sub

        Private Sub TraducirHijos(c As Control)
            For Each hijo As Control In c.Controls
                If hijo.HasChildren Then TraducirHijos(hijo)
                If hijo.Text.Length > 0 Then
                    Dim dr As DataTableReader = cbd.ConsultaBD_DataTableReader("select valor from idiomas where español='" & Replace(hijo.Text, "'", "''") & "'")
                    If dr IsNot Nothing AndAlso dr.Read Then hijo.Text = dr("valor")
                End If
            Next
        End Sub
    End Class
End Namespace

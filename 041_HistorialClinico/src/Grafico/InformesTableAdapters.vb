Namespace InformesDataSetTableAdapters
    ''' <summary>
    ''' Llena una tabla del informe desde la tabla del mismo nombre de ConfRegional.mdb, la base de informes en la
    ''' carpeta del programa que abre frmPrincipal.AbroConexionInformes.
    ''' </summary>
    Public MustInherit Class TablaInformeAdapter
        Inherits System.ComponentModel.Component
        Public Property ClearBeforeFill As Boolean = True
        Protected MustOverride ReadOnly Property Tabla As String

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Using conexion As New OleDbConnection("PROVIDER = Microsoft.ACE.OLEDB.12.0;Data Source =" & Application.StartupPath & "\ConfRegional.mdb;")
                If ClearBeforeFill Then dataTable.Clear()
                Return New OleDbDataAdapter("SELECT * FROM " & Tabla, conexion).Fill(dataTable)
            End Using
        End Function
    End Class

    Public Class InformesTableAdapter
        Inherits TablaInformeAdapter
        Protected Overrides ReadOnly Property Tabla As String = "Informes"
    End Class

    Public Class SubInformesTableAdapter
        Inherits TablaInformeAdapter
        Protected Overrides ReadOnly Property Tabla As String = "SubInformes"
    End Class
End Namespace

''' <summary>
''' El conjunto de datos de los informes (su .xsd no está): las tablas Informes y SubInformes de la base de informes,
''' con las columnas que les da el adaptador al llenarlas, y el adaptador de SubInformes que usa frmGrafico.
''' </summary>
Public Class InformesDataSet
    Inherits DataSet

    Public ReadOnly Property Informes As New InformesDataTable
    Public ReadOnly Property SubInformes As New SubInformesDataTable

    Public Sub New()
        Tables.Add(Informes)
        Tables.Add(SubInformes)
    End Sub

    Public Class InformesDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("Informes")
        End Sub
    End Class

    Public Class SubInformesDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("SubInformes")
        End Sub
    End Class
End Class

Namespace InformesDataSetTableAdapters
    Public Class SubInformesTableAdapter
        Inherits System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(dataTable As InformesDataSet.SubInformesDataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Using adaptador As New OleDb.OleDbDataAdapter("SELECT * FROM SubInformes", My.MySettings.Default.InformesConnectionString1)
                Return adaptador.Fill(dataTable)
            End Using
        End Function
    End Class
End Namespace

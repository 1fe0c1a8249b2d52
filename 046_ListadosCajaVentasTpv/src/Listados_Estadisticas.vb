''' <summary>
''' Los listados de caja de los TPV que 023 (ListadosEstadisticasStockAgendaB) pide antes de sus estadísticas:
''' clientes perdidos, ocupación por horas, beneficios y ventas por secciones. Sus consultas y tablas están entre los
''' textos ocultos de esta parte (StringResources, no suministrados): continuar queda en False (no se ha comprobado que
''' haya un TPV del que sacar las ventas) y los listados no añaden filas.
''' </summary>
Namespace Global.Listados_Caja_Ventas_Tpv
Public Class Listados_Estadisticas
    Public continuar As Boolean = False

    Public Sub New(conexion As System.Data.OleDb.OleDbConnection, conexionInformes As System.Data.OleDb.OleDbConnection, idiomaTrad As String, tipo_programa As String,
                   migracion As Boolean, desde As Date, hasta As Date, todo As Boolean, filtro As String, id As Integer)
    End Sub

    Public Sub CrearListadoClientesPerdidos()
    End Sub

    Public Sub CrearListadoOcupacionXHoras()
    End Sub

    Public Sub CrearListadoBeneficios()
    End Sub

    Public Sub CrearListadoVentasXSecciones()
    End Sub
End Class
End Namespace

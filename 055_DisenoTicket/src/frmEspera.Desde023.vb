''' <summary>
''' Lo que 023 (ListadosEstadisticasStockAgendaB) llama además en esta ventana de espera: la forma con un séptimo
''' argumento y el cierre por su nombre oculto. 023 usa esta ventana.
''' </summary>
Partial Public Class frmEspera
    Public Sub New(ByVal con As OleDb.OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size,
                   ByVal _col As Utilidades.Colorear, ByVal _tam As Utilidades.Redimensionar, ByVal _idioma As String, ByVal migracion As Boolean)
        Me.New(con, posicion, tamaño, _col, _tam, _idioma)
    End Sub

    ''' <summary>Cierra la espera (el nombre es el del código que la llama).</summary>
    Public Sub c207405bce0d6d2a6825a4483c10627a8()
        Me.Close()
    End Sub
End Class

' Lo que usa el código de frmPlantillasTPV y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan lanzan NotImplementedException (su lógica no está en el repositorio).
Partial Class frmPlantillasTPV
    Friend Sub Button1_Click(sender As Object, e As EventArgs)
        Throw New NotImplementedException()
    End Sub
End Class

Partial Public Class frmPlantillasTPV
    ''' <summary>Config lee el contexto (A) que ya ha rellenado el menú: no queda ninguna variable que fijar aquí.</summary>
    Private Sub iniciarVariablesGlobales()
    End Sub
End Class

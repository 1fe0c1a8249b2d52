' El botón de salir de las observaciones de cocina (la ventana no tiene borde).
Partial Public Class FrmObservacionesCocina
    Inherits Form

    Private Sub bt_salir_obs_Click(sender As Object, e As EventArgs) Handles bt_salir_obs.Click
        Me.Close()
    End Sub
End Class

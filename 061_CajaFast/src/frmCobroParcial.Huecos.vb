' El botón de salir del cobro parcial (la ventana no tiene borde).
Partial Public Class frmCobroParcial
    Inherits Form

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub
End Class

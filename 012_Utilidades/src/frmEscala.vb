''' <summary>
''' Closes this form when the cmd_Salir button is clicked, and does nothing else.
''' </summary>
Public Class frmEscala

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Closes itself as soon as it loses focus or when CloseTimer ticks, whichever happens first.
''' </summary>
Public Class frmNoHayDatos

    Private Sub frmNoHayDatos_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
        Me.Close()

    End Sub

    Private Sub CloseTimer_Tick(sender As Object, e As EventArgs) Handles CloseTimer.Tick
        Me.Close()
    End Sub
End Class

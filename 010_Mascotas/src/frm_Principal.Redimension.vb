' Keeps a baseline size in _scaleX and _scaleY and rescales through _resizer.CambiarTamaño
' whenever a user drag ends or the form is maximized or restored. Each time, the new size is read,
' the form is snapped back to the baseline, both sizes are passed to the call, and the size it
' leaves becomes the next baseline.
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Private Sub RememberFormSize(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _scaleX = Me.Width
        _scaleY = Me.Height
    End Sub

    Private Sub ScaleFormOnResize(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim currentWidth As Double = Me.Width
        Dim currentHeight As Double = Me.Height
        ' The form returns to its old size before the call, so the call sees the old dimensions
        ' alongside the new ones.
        Me.Width = CInt(_scaleX)
        Me.Height = CInt(_scaleY)
        _resizer.CambiarTamaño(Me, _scaleX, _scaleY, currentWidth, currentHeight, True)
        _scaleX = Me.Width
        _scaleY = Me.Height
    End Sub

    Private _wasMaximized As Boolean

    Private Sub ScaleFormWhenMaximized(sender As Object, e As EventArgs) Handles Me.Resize
        ' Besides maximizing, only a restore from maximized rescales; otherwise the stored size stays.
        If WindowState = FormWindowState.Maximized Or (WindowState = FormWindowState.Normal And _wasMaximized) Then
            ' This is cleared after a restore, so the Resize events fired while dragging are
            ' ignored here and left to ResizeEnd.
            _wasMaximized = (WindowState = FormWindowState.Maximized)
            Dim currentWidth As Double = Me.Width
            Dim currentHeight As Double = Me.Height
            Me.Width = CInt(_scaleX)
            Me.Height = CInt(_scaleY)
            _resizer.CambiarTamaño(Me, _scaleX, _scaleY, currentWidth, currentHeight, True)
            _scaleX = Me.Width
            _scaleY = Me.Height
        End If
    End Sub

End Class

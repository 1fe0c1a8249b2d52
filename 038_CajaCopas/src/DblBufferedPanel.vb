''' <summary>
''' Panel that paints through an off-screen buffer and fully repaints on resize.
''' </summary>
Public Class DblBufferedPanel
    Inherits Panel
    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub
End Class

' Panel y TableLayoutPanel con doble búfer: el deslizamiento de las páginas del panel táctil no parpadea.
Public Class DblBufferedPanel
    Inherits Panel
    Public Sub New()
        DoubleBuffered = True
    End Sub
End Class

Public Class DblBufferedTableLayoutPanel
    Inherits TableLayoutPanel
    Public Sub New()
        DoubleBuffered = True
    End Sub
End Class

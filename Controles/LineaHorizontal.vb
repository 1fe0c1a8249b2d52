' Draws a one-pixel horizontal rule across the full width at mid-height in ColorLinea, and
' repaints whenever that colour or the control's size changes.
Namespace LineaHorizontal
    ''' <summary>Línea horizontal de separación, dibujada en ColorLinea a lo ancho del control.</summary>
    Public Class LineaHorizontal
        Inherits UserControl

        Private _colorLinea As Color = Color.WhiteSmoke

        Public Sub New()
            DoubleBuffered = True
            ' ResizeRedraw repaints on every resize so the line stays centred; with Height 10 it
            ' is drawn at y 5.
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property ColorLinea As Color
            Get
                Return _colorLinea
            End Get
            Set(value As Color)
                _colorLinea = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using lapiz As New Pen(_colorLinea)
                e.Graphics.DrawLine(lapiz, 0, Height \ 2, Width, Height \ 2)
            End Using
        End Sub
    End Class
End Namespace

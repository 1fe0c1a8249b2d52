' Paints a panel filled with ColorFondo and outlined by a one-pixel ColorMarco rectangle, and
' redraws when either colour or the size changes.
Namespace MarcoSolvermedia
    ''' <summary>Marco decorativo: fondo ColorFondo con un borde de ColorMarco.</summary>
    Public Class MarcoSolvermedia
        Inherits UserControl

        Private _colorFondo As Color = Color.White
        Private _colorMarco As Color = Color.Silver

        Public Sub New()
            DoubleBuffered = True
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property ColorFondo As Color
            Get
                Return _colorFondo
            End Get
            Set(value As Color)
                _colorFondo = value
                Invalidate()
            End Set
        End Property

        Public Property ColorMarco As Color
            Get
                Return _colorMarco
            End Get
            Set(value As Color)
                _colorMarco = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' Fills before calling the base OnPaint, so Paint handlers draw on top of the frame.
            e.Graphics.Clear(_colorFondo)
            Using lapiz As New Pen(_colorMarco)
                ' Subtracting 1 keeps the right and bottom edges visible: a 100×40 control gets a
                ' rectangle from 0,0 to 99,39.
                e.Graphics.DrawRectangle(lapiz, 0, 0, Width - 1, Height - 1)
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class
End Namespace

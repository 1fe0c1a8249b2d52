''' <summary>
''' Touch-panel tile with a button and a picture box in the same area, one visible at a time, and a
''' caption label underneath.
''' </summary>
Public Class ObjetoPanel

#Region "Delegados"
#Region "Click"

    ''' <summary>
    ''' The sender is the inner button or picture box that was clicked, and contenedor is this tile,
    ''' so one handler can serve many tiles. The button and the picture box both raise this same
    ''' event.
    ''' </summary>
    Public Delegate Sub ClickBotonEventHandler(sender As Object, contenedor As ObjetoPanel)
    Public Event ClickBoton As ClickBotonEventHandler

    Private Sub cmdBoton_Click(sender As Object, e As EventArgs) Handles cmdBoton.Click
        RaiseEvent ClickBoton(sender, Me)

    End Sub
    Private Sub picImagen_Click(sender As Object, e As EventArgs) Handles picImagen.Click
        RaiseEvent ClickBoton(sender, Me)
    End Sub

#End Region

#Region "Move"
    ''' <summary>
    ''' Raised only from the button. Moving over the picture box or the label raises nothing.
    ''' </summary>
    Public Delegate Sub MouseMouveBotonEventHandler(sender As Object, contenedor As ObjetoPanel)
    Public Event MouseMouveBoton As MouseMouveBotonEventHandler
    Private Sub cmdBoton_MouseMove(sender As Object, e As MouseEventArgs) Handles cmdBoton.MouseMove
        RaiseEvent MouseMouveBoton(sender, Me)

    End Sub

#End Region

#Region "labels"

    ''' <summary>
    ''' Clicks on the caption arrive here, not through ClickBoton.
    ''' </summary>
    Public Event ClickLabel As ClickLabelEventHandler
    Public Delegate Sub ClickLabelEventHandler(sender As Object, contenedor As ObjetoPanel)
    Private Sub lblTexto_Click(sender As Object, e As EventArgs) Handles lblTexto.Click
        RaiseEvent ClickLabel(sender, Me)
    End Sub

#End Region
#End Region

    ''' <summary>
    ''' Holds any value the host attaches. This class never reads it.
    ''' </summary>
    Private mValor As Object = Nothing

    ''' <summary>
    '''  Esta propiedad devuelve lo que se haya guardado en la propiedad valor.
    ''' </summary>
    ''' <returns></returns>
    Public Property Valor As Object
        Get
            Return mValor
        End Get
        Set(value As Object)
            mValor = value
        End Set
    End Property

    ''' <summary>
    ''' Propiedad que nos dice si el botón es el que está visible
    ''' </summary>
    ''' <returns></returns>
    Public Property MostrarBoton As Boolean
        Get
            Return cmdBoton.Visible
        End Get
        Set(value As Boolean)
            ' With no image, the button is always shown and the picture box hidden, whatever value
            ' is passed. The check runs only when this property is set, so assign ImagenPictureBox
            ' first.
            If picImagen.Image Is Nothing Then
                cmdBoton.Visible = True
                picImagen.Visible = False
            Else
                cmdBoton.Visible = value
                picImagen.Visible = Not value
            End If


        End Set
    End Property

    ''' <summary>
    ''' propiedad que nos dice si la imagen es la que está visible
    ''' </summary>
    ''' <returns></returns>
    Public Property MostrarImagen As Boolean
        Get
            Return picImagen.Visible
        End Get
        Set(value As Boolean)

            ' Same rule as MostrarBoton: with no image the value is ignored and the button stays
            ' visible.
            If picImagen.Image Is Nothing Then
                cmdBoton.Visible = True
                picImagen.Visible = False
            Else
                cmdBoton.Visible = Not value
                picImagen.Visible = value
            End If

        End Set
    End Property
#Region "Propiedades de los pictureBox"

    ''' <summary>
    ''' Propiedad para manejar la imagen del picture box
    ''' </summary>
    ''' <returns></returns>
    Public Property ImagenPictureBox As Image
        Get
            Return picImagen.Image

        End Get
        Set(value As Image)
            ' Changing the image does not update which control is visible, so set MostrarImagen or
            ' MostrarBoton again afterwards.
            picImagen.Image = value

        End Set
    End Property

    ''' <summary>
    ''' Devuelve o establece el color de fondo de la imagen del objeto panel
    ''' </summary>
    ''' <returns></returns>
    Public Property ColorPictureBox As Color
        Get
            Return picImagen.BackColor

        End Get
        Set(value As Color)
            picImagen.BackColor = value
        End Set
    End Property

#End Region

#Region "propiedades del boton"

    ''' <summary>
    ''' propiedad que devuelve o etsabece la imagen que debe aparecer en el boton
    ''' </summary>
    ''' <returns></returns>
    Public Property ImagenBoton As Image
        Get
            Return cmdBoton.Image

        End Get
        Set(value As Image)
            cmdBoton.Image = value

        End Set
    End Property

    ''' <summary>
    ''' devuelve o establece el colon de fondo de un botón
    ''' </summary>
    ''' <returns></returns>
    Public Property ColorBoton As Color
        Get
            Return cmdBoton.BackColor

        End Get
        Set(value As Color)
            cmdBoton.BackColor = value

        End Set
    End Property

    ''' <summary>
    ''' devuelve o muestra el color del borde del botón
    ''' </summary>
    ''' <returns></returns>
    Public Property ColorMarcoBoton As Color
        Get
            Return cmdBoton.FlatAppearance.BorderColor

        End Get
        Set(value As Color)
            cmdBoton.FlatAppearance.BorderColor = value

        End Set
    End Property
    ''' <summary>
    ''' devuelve o establece el texto del boton
    ''' </summary>
    ''' <returns></returns>
    Public Property TextoBoton As String

        Get
            Return cmdBoton.Text

        End Get
        Set(value As String)
            cmdBoton.Text = value
        End Set

    End Property


    ''' <summary>
    ''' devuelve o establece La fuent del texto del boton
    ''' </summary>
    ''' <returns></returns>
    Public Property FuenteTextoBoton As Font
        Get
            Return cmdBoton.Font

        End Get
        Set(value As Font)
            cmdBoton.Font = value
        End Set
    End Property


    ''' <summary>
    ''' devuelve o establece El color de letra del texto del boton
    ''' </summary>
    ''' <returns></returns>
    Public Property ColorLetraBoton As Color

        Get
            Return cmdBoton.ForeColor

        End Get
        Set(value As Color)
            cmdBoton.ForeColor = value
        End Set

    End Property
#End Region

#Region "Propiedades  botones y label"

    ''' <summary>
    ''' propiedad que permite retornar la forma en la que se muestra la imagen del picture box
    ''' </summary>
    ''' <returns></returns>
    Public Property ModoTamañoImagenPictureBox As PictureBoxSizeMode
        Get
            Return picImagen.SizeMode

        End Get
        Set(value As PictureBoxSizeMode)
            picImagen.SizeMode = value
        End Set
    End Property
#End Region

#Region "label"

    ''' <summary>
    ''' devuelve o establece la fuente del label
    ''' </summary>
    ''' <returns></returns>
    Public Property FuenteLabel As Font
        Get
            Return lblTexto.Font

        End Get
        Set(value As Font)
            lblTexto.Font = value

        End Set
    End Property

    ''' <summary>
    ''' devuelve o establece el texto del label
    ''' </summary>
    ''' <returns></returns>
    Public Property TextoLabel As String
        Get
            Return lblTexto.Text

        End Get
        Set(value As String)
            lblTexto.Text = value

        End Set
    End Property

    ''' <summary>
    ''' devuelve o establece el color de letra del label
    ''' </summary>
    ''' <returns></returns>
    Public Property ColorLetraLabel As Color
        Get
            Return lblTexto.ForeColor

        End Get
        Set(value As Color)
            lblTexto.ForeColor = value

        End Set
    End Property

    ''' <summary>
    ''' devuelve o establece el color de fondo del label
    ''' </summary>
    ''' <returns></returns>
    Public Property ColorFondoLabel As Color
        Get
            Return lblTexto.BackColor

        End Get
        Set(value As Color)
            lblTexto.BackColor = value

        End Set
    End Property

    ''' <summary>
    ''' propiedad que devuelve o establece la alineación del texto en el label
    ''' </summary>
    ''' <returns></returns>
    Public Property AlineacionTextoLabel As ContentAlignment
        Get
            Return lblTexto.TextAlign

        End Get
        Set(value As ContentAlignment)
            lblTexto.TextAlign = value
        End Set
    End Property
    ''' <summary>
    ''' Propiedad que permite obtener o establecer la alineación del texto en cmdBoton
    ''' </summary>
    ''' <returns></returns>
    Public Property AlineacionTextoBoton As ContentAlignment
        Get
            Return cmdBoton.TextAlign

        End Get
        Set(value As ContentAlignment)
            cmdBoton.TextAlign = value
        End Set
    End Property

    ''' <summary>
    ''' propiedad que devuelve o establece si el label está o no visible
    ''' </summary>
    ''' <returns></returns>
    Public Property VisibleLabel As Boolean

        Get
            Return lblTexto.Visible

        End Get
        Set(value As Boolean)
            lblTexto.Visible = value
            ' With the label hidden, the button and the picture box take the full tile height.
            If Not value Then
                picImagen.Height = Me.Height
                cmdBoton.Height = Me.Height
            Else
                ' Heights come from the tile height at the time of the call, minus the label
                ' height and a 3-pixel gap. A 150-high tile with a 26-high label gives 150 - 26 -
                ' 3 = 121. Resizing the tile later does not recompute them, and only heights
                ' change, not tops.
                picImagen.Height = Me.Height - lblTexto.Height - 3
                cmdBoton.Height = Me.Height - lblTexto.Height - 3
            End If

        End Set
    End Property

#End Region


    ''' <summary>
    ''' permite obtener o establecer el relleno del botón con respecto al panel
    ''' </summary>
    ''' <returns></returns>
    Public Property RellenoBoton As Windows.Forms.Padding
        Get
            Return cmdBoton.Margin

        End Get
        Set(value As Windows.Forms.Padding)
            cmdBoton.Margin = value
        End Set
    End Property

    ''' <summary>
    ''' Propiedad que permite devolver o establecer el alto del botón en el panel
    ''' </summary>
    ''' <returns></returns>
    Public Property AltoBoton As Integer

        Get
            Return cmdBoton.Height

        End Get
        Set(value As Integer)
            ' AltoBoton and AltoImagen are overwritten the next time VisibleLabel is set.
            cmdBoton.Height = value

        End Set
    End Property

    ''' <summary>
    ''' Propiedad que permite devolver o establecer el alto de la imagen del panel
    ''' </summary>
    ''' <returns></returns>
    Public Property AltoImagen As Integer

        Get
            Return picImagen.Height

        End Get
        Set(value As Integer)
            picImagen.Height = value

        End Set
    End Property
    ''' <summary>
    ''' Propiedad que permite devolver o establecer el alto del label del panel
    ''' </summary>
    ''' <returns></returns>
    Public Property AltoLabel As Integer

        Get
            Return lblTexto.Height

        End Get
        Set(value As Integer)
            lblTexto.Height = value

        End Set
    End Property


    Public Sub New()

        InitializeComponent()
        ' The designer places the button at 27,10 with size 100x98. Moving it to 0,0 and copying
        ' the picture box size (150x118 from the designer) makes both controls cover the same
        ' area, so MostrarBoton and MostrarImagen only swap which one is visible.
        cmdBoton.Top = 0
        cmdBoton.Left = 0
        cmdBoton.Height = picImagen.Height
        cmdBoton.Width = picImagen.Width

        ' These tags repeat the "0" the designer already sets, so the constructor fixes the final
        ' value after InitializeComponent.
        cmdBoton.Tag = "0"
        lblTexto.Tag = "0"
        picImagen.Tag = "0"

    End Sub
End Class

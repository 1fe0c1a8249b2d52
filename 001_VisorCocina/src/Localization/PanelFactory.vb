' Builds configured ObjetoPanel touch buttons, and defines two immutable data holders for menu
' items and dish entries. CreatePanel copies its arguments onto a new panel. It substitutes
' defaults for empty colours, loads an image only when the file exists in the application folder,
' and enlarges the panel on request. MenuItemInfo and DishEntry store values that are set only in
' their constructors and read back through read-only properties, so their state cannot change
' after construction.
Imports System.IO
Imports PanelTactil2017

Namespace Localization
Friend Module PanelFactory

    ''' <summary>
    ''' Returns a new panel built from the arguments. The label and the button share one font size,
    ''' one style and one text colour. When the optional arguments are omitted, the panel gets a
    ''' 9-point regular Tahoma font, a hidden empty label and the standard size. value is stored in
    ''' Valor as it is.
    ''' </summary>
    Public Function CreatePanel(value As Object,
         buttonText As String,
         imageFile As String,
         borderColor As Color,
         textColor As Color,
         buttonColor As Color,
         labelBackColor As Color,
         Optional labelText As String = "",
         Optional showLabel As Boolean = False,
         Optional fontSize As Single = 9,
         Optional style As FontStyle = FontStyle.Regular,
         Optional highlighted As Boolean = False,
         Optional large As Boolean = False
        ) As ObjetoPanel
        Dim panel As New ObjetoPanel
        panel.VisibleLabel = showLabel
        ' imageFile must not be Nothing, because its Length is read. An empty name skips image
        ' loading, and a name whose file is missing leaves the panel without an image instead of
        ' throwing.
        If imageFile.Length > 0 Then
            ' Chr(92) is the backslash, so the name is resolved against the startup folder; for
            ' example "pizza.png" becomes StartupPath\pizza.png.
            If File.Exists(Application.StartupPath + Chr(92) + imageFile) Then
                Dim Path As String = Application.StartupPath + Chr(92) + imageFile
                ' Image.FromFile keeps the file open for as long as the image lives.
                panel.ImagenPictureBox = Image.FromFile(Path)
            End If
        End If

        ' Color.Empty, the value of an unset Color, means "not given". The button then turns
        ' transparent, whereas an empty text colour or border colour falls back to black.
        If buttonColor.IsEmpty Then
            panel.ColorBoton = Color.Transparent
        Else
            panel.ColorBoton = buttonColor
        End If
        panel.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        If textColor.IsEmpty Then
            panel.ColorLetraLabel = Color.Black
        Else
            panel.ColorLetraLabel = textColor
        End If
        ' Copied after the label colour's default is applied, so both the label and the button use
        ' black when textColor is empty.
        panel.ColorLetraBoton = panel.ColorLetraLabel
        panel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        If borderColor.IsEmpty Then
            panel.ColorMarcoBoton = Color.Black
        Else
            panel.ColorMarcoBoton = borderColor
        End If
        panel.FuenteLabel = New Font("Tahoma", fontSize, style)
        panel.TextoLabel = labelText
        ' No default is substituted here, so an empty labelBackColor is assigned as it is.
        panel.ColorFondoLabel = labelBackColor
        panel.FuenteTextoBoton = New Font("Tahoma", fontSize, style)
        panel.TextoBoton = buttonText
        ' Anchoring to all four sides makes the panel stretch along with its container.
        panel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        ' large only enlarges the panel; otherwise the margin and heights keep ObjetoPanel's own
        ' defaults. With large=True the button and the image are both 115 pixels high, with a
        ' 25-pixel right margin and a 10-pixel bottom margin.
        If large Then
            panel.Margin = New Padding(0, 0, 25, 10)
            panel.AltoBoton = 115
            panel.AltoImagen = 115
        End If
        panel.Valor = value
        Return panel
    End Function

    ''' <summary>
    ''' Immutable record of a menu item; every field is ReadOnly and assigned once in the
    ''' constructor.
    ''' </summary>
    Public Class MenuItemInfo

        Private ReadOnly _name As String
        Private ReadOnly _code As String
        Private ReadOnly _imageFile As String
        Private ReadOnly _position As Integer
        Private ReadOnly _category As String
        Private ReadOnly _description As String
        Private ReadOnly _isAvailable As Boolean

        Public Sub New(ByVal itemName As String,
                       ByVal itemCode As String,
                       ByVal itemImageFile As String,
                       ByVal itemPosition As Integer,
                       ByVal itemCategory As String,
                       ByVal itemDescription As String,
                       ByVal itemAvailable As Boolean)
            _name = itemName
            _code = itemCode
            _imageFile = itemImageFile
            _category = itemCategory
            _description = itemDescription
            _position = itemPosition
            _isAvailable = itemAvailable
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property
        Public ReadOnly Property Description As String
            Get
                Return _description
            End Get
        End Property
        Public ReadOnly Property ImageFile As String
            Get
                Return _imageFile
            End Get
        End Property
        Public ReadOnly Property Category As String
            Get
                Return _category
            End Get
        End Property
        Public ReadOnly Property Position As Integer
            Get
                Return _position
            End Get
        End Property
        Public ReadOnly Property IsAvailable As Boolean
            Get
                Return _isAvailable
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Immutable record pairing an id and a count with a label and a station name. Nothing is
    ''' validated, so a negative count or a Nothing string passes through unchanged.
    ''' </summary>
    Public Class DishEntry
        Private ReadOnly _id As Integer
        Private ReadOnly _count As Integer
        Private ReadOnly _label As String
        Private ReadOnly _station As String
        Public Sub New(ByVal entryId As Integer,
                       ByVal entryCount As Integer,
                       ByVal entryLabel As String,
                       ByVal entryStation As String)
            _id = entryId
            _count = entryCount
            _label = entryLabel
            _station = entryStation
        End Sub

        Public ReadOnly Property Id As Integer
            Get
                Return _id
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _count
            End Get
        End Property
        Public ReadOnly Property Label As String
            Get
                Return _label
            End Get
        End Property
        Public ReadOnly Property Station As String
            Get
                Return _station
            End Get
        End Property
    End Class
End Module
End Namespace

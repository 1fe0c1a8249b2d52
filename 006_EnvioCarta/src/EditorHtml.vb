Namespace Global.LiveSwitch.TextControl
    ''' <summary>
    ''' Sustituto del editor HTML comercial LiveSwitch.TextControl.Editor (no está en NuGet) para frmPlantillas de 006 y
    ''' 044: un cuadro de texto de varias líneas donde se escribe el HTML del cuerpo. BodyHtml es ese texto; DocumentText
    ''' y Html son el documento entero (&lt;html&gt;&lt;body&gt;…&lt;/body&gt;&lt;/html&gt;); BodyText es el texto sin etiquetas.
    ''' </summary>
    Public Class Editor
        Inherits UserControl

        Private ReadOnly cuadro As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .AcceptsReturn = True, .AcceptsTab = True}

        Public Sub New()
            Controls.Add(cuadro)
        End Sub

        Public Property BodyHtml As String
            Get
                Return cuadro.Text
            End Get
            Set(value As String)
                cuadro.Text = If(value, "")
            End Set
        End Property

        Public Property DocumentText As String
            Get
                Return "<html><body>" & BodyHtml & "</body></html>"
            End Get
            Set(value As String)
                Dim cuerpo = System.Text.RegularExpressions.Regex.Match(If(value, ""), "<body[^>]*>(.*)</body>", System.Text.RegularExpressions.RegexOptions.Singleline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                BodyHtml = If(cuerpo.Success, cuerpo.Groups(1).Value, value)
            End Set
        End Property

        Public Property Html As String
            Get
                Return DocumentText
            End Get
            Set(value As String)
                DocumentText = value
            End Set
        End Property

        Public Property BodyText As String
            Get
                Return System.Text.RegularExpressions.Regex.Replace(BodyHtml, "<.*?>", "")
            End Get
            Set(value As String)
                BodyHtml = System.Net.WebUtility.HtmlEncode(If(value, ""))
            End Set
        End Property

        Public Property EditorBackColor As Color
            Get
                Return cuadro.BackColor
            End Get
            Set(value As Color)
                cuadro.BackColor = value
            End Set
        End Property

        Public Property EditorForeColor As Color
            Get
                Return cuadro.ForeColor
            End Get
            Set(value As Color)
                cuadro.ForeColor = value
            End Set
        End Property

        Public Property BodyBackgroundColor As Color = Color.White

        Public Property FontSize As FontSize = FontSize.Small
    End Class

    ''' <summary>Los tamaños de letra de HTML (1 a 7).</summary>
    Public Enum FontSize
        NA = 0
        XSmall = 1
        Small = 2
        Medium = 3
        Large = 4
        XLarge = 5
        XXLarge = 6
        XXXLarge = 7
    End Enum
End Namespace

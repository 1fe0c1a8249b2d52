' Shows a year-picker dialog listing years from the current one down to 2011, with the current
' year selected. The constructor builds the form, applies the shared colouring and scaling, and
' moves it to the given position. It translates the form when MailSender is not "No". Accept
' returns OK with the year in anyo, and Cancel returns Cancel.
Imports AppGlobals

Public Class frmSelAño
    Public anyo As Integer
    Dim bm_PosX As Double
    Dim bm_PosY As Double
    Dim cn As New Utilidades.ConexionBD(AppGlobals2.Connection)


    Sub New(ByVal posicion As Point, ByVal tamaño As Size)
        lanzarPrincipal(posicion, tamaño)
    End Sub

    Sub lanzarPrincipal(ByVal posicion As Point, ByVal tamaño As Size)
        InitializeComponent()
        ' Replaced every time this dialog is built, keyed by the assembly name plus a fixed
        ' suffix.
        AppGlobals2.Colorizer = New Utilidades.Colorear(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & ".Str_SelAño")
        AppGlobals2.Colorizer.ColorearFormulario(Me)
        ' Scales from the designer size to the requested size, so it must follow
        ' InitializeComponent.
        AppGlobals2.Resizer.CambiarTamaño(Me, Width, Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X

        If AppGlobals2.MailSender <> "No" Then
            AppGlobals2.Language = New Utilidades.Idiomas
            AppGlobals2.Language.TraducirFormulario(AppGlobals2.Connection, Me)
        End If
        ' Overwrites the shared colours each time the dialog is built.
        AppGlobals2.SecondaryColor = AppGlobals2.Colorizer.Obtenercolorletra
        AppGlobals2.PrimaryColor = cmdCancelar.FlatAppearance.BorderColor
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' The list is editable, so Text may hold typed input; text that is not a whole number
        ' leaves the dialog open.
        Dim valor As Integer
        If Not Integer.TryParse(ComboBox1.Text, valor) Then
            ComboBox1.Focus()
            Exit Sub
        End If
        ' After Cancel, anyo keeps its prior value, 0 by default.
        anyo = valor
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmSelAño_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim año As Integer = DateTime.Now.Year
        ' In 2024 this adds 14 items, 2024 down to 2011.
        While (año >= 2011)
            Dim indice As Integer = ComboBox1.Items.Add(año)
            año -= 1
        End While
        ComboBox1.SelectedIndex = 0
    End Sub


End Class

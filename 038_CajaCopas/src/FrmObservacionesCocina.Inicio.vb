' Sets up a form from caller-supplied size, position and display values: the constructor builds a
' colorizer, then lanzarPrincipal creates the controls, colors, scales and places the form, and
' TranslateForm translates it. The colorizer must exist before lanzarPrincipal, which uses it.
Imports UtilidadesNet
Imports App
Partial Public Class FrmObservacionesCocina
    Inherits System.Windows.Forms.Form

    Dim _changesMade As Boolean = False

    Dim _detailRows As New List(Of Object)

    Dim _validator As New ComprobacionesNet

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal mesa As String, ByVal salon As String, ByVal pedido As String,
                   ByVal empleado As String, ByVal cajatotales As TextBox)

        MyBase.New()

        ' The colorizer key joins the assembly name, StringTable text 5545 and this form's type
        ' name.
        _colorizer = New ColorearNet(CashDeskHelpers.Connection,
                                     CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, Reflection.Assembly.GetExecutingAssembly().GetName().Name & StringTable.GetText(5545) & Me.GetType().ToString)

        lanzarPrincipal(tamaño, posicion)

        TranslateForm()

        ' Filled only after controls exist and translation ran.
        Me.lbl_mesa.Text = mesa
        Me.lbl_Empleado.Text = empleado
        Me.LblNumFacturaInfo.Text = pedido
        Me._cashTotalsBox = cajatotales

    End Sub


    Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)

        InitializeComponent()

        _colorizer.ColorearFormulario(Me)

        ' Scales from the designer size to the requested size before positioning.
        CashDeskHelpers.Resizer.CambiarTamaño((Me), Me.Width(), Me.Height, tamaño.Width(), tamaño.Height(), False)
        Me.Top = posicion.Y
        Me.Left = posicion.X

        ' Shared FocusColor is overwritten by each form built this way.
        CashDeskHelpers.FocusColor = _colorizer.ObtenerColor_Foco

    End Sub

    Private Sub TranslateForm()

        ' Each translation creates a new shared IdiomasNet.
        If CashDeskHelpers.CurrentLanguage <> StringTable.GetText(150) Then  'Seteo el idioma
            CashDeskHelpers.Translator = New IdiomasNet()
            CashDeskHelpers.Translator.TraducirFormulario(CashDeskHelpers.Connection, Me)
        End If

    End Sub


    <DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)

        Try
            If (disposing AndAlso _components IsNot Nothing) Then
                _components.Dispose()
            End If
        Finally
            ' Runs even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try

    End Sub

End Class

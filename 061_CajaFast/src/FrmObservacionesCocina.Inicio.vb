' Opens a kitchen-notes form at a caller-given position and size, showing the table, employee and
' order passed in, and keeps the caller's totals text box. The constructor builds a colorizer,
' then lanzarPrincipal creates, colors, resizes and places the controls, after which the form may
' be translated and its labels filled.
Imports App

Partial Public Class FrmObservacionesCocina
    Inherits System.Windows.Forms.Form

    Dim _initialized As Boolean = False
    Dim _items As New List(Of Object)
    Dim _validator As New UtilidadesNet.ComprobacionesNet
    Public Sub New(
        ByVal posicion As Point,
        ByVal tamaño As Size,
        ByVal mesa As String,
        ByVal salon As String,
        ByVal pedido As String,
        ByVal empleado As String,
        ByVal cajatotales As TextBox)
        ' Must run before lanzarPrincipal, which uses this colorizer to paint the form and read
        ' its focus color.
        _colorizer = New UtilidadesNet.ColorearNet(
        LookupQueries.Connection2,
        LookupQueries.Session,
        LookupQueries.ColorScheme,
        System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & StringTable.GetString(5506) & Me.GetType().ToString)
        ' Controls exist only after this call, so translation and the label assignments must
        ' follow it.
        lanzarPrincipal(tamaño, posicion)
        ApplyTranslation()
        Me.lbl_mesa.Text = mesa
        Me.lbl_Empleado.Text = empleado
        Me.LblNumFacturaInfo.Text = pedido
        Me._mainTextBox = cajatotales
    End Sub
    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        ' Scales the form from its designed width and height to the requested size.
        LookupQueries.FormResizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
        LookupQueries.FocusColor = _colorizer.ObtenerColor_Foco
    End Sub
    Private Sub ApplyTranslation()
        ' Translation happens only when the current language differs from string-table entry 111.
        If LookupQueries.Language <> StringTable.GetString(111) Then
            LookupQueries.Translator = New UtilidadesNet.IdiomasNet
            LookupQueries.Translator.TraducirFormulario(LookupQueries.Connection2, Me)
        End If
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The base Dispose in Finally still runs if disposing the components throws.
            If disposing AndAlso _components IsNot Nothing Then _components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class

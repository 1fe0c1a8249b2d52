' The constructor builds the form through lanzarPrincipal, translates it if needed, passes the
' grid row to pasarValoresDatagriviewAtextbox and then keeps the totals text box. The colour
' helper must be created before lanzarPrincipal, which relies on it.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports App
Partial Public Class frmLupa
    Inherits Form

    Dim _items As New List(Of Object)
    Dim _checks As ComprobacionesNet = New ComprobacionesNet()


    Dim _amountA As Double = 0
    Dim _amountB As Double = 0
    Dim _amountC As Double = 0
    Dim _quantityCount As Integer = -1

    Public Sub New(posicion As Point, tamaño As Size, filaGrid As DataGridViewRow, ByVal cajatotales As TextBox)

        ' The helper is created first because lanzarPrincipal calls ColorearFormulario and
        ' ObtenerColor_Foco on it.
        _colorHelper = New ColorearNet(Connection2, Session, ColorScheme, Reflection.Assembly.GetExecutingAssembly().GetName().Name & "-" & Me.GetType.ToString)
        lanzarPrincipal(tamaño, posicion)
        TranslateForm()
        pasarValoresDatagriviewAtextbox(filaGrid)
        _searchTextBox = cajatotales
    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)

        InitializeComponent()

        _colorHelper.ColorearFormulario(Me)
        FormResizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X

        FocusColor = _colorHelper.ObtenerColor_Foco()

    End Sub
    Private Sub TranslateForm()
        ' This runs after InitializeComponent in the constructor, so the controls being translated
        ' already exist.
        If Language <> StringTable.GetString(111) Then
            Translator = New IdiomasNet
            Translator.TraducirFormulario(Connection2, Me)


        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call; the Finally still runs
            ' base disposal if that throws.
            If disposing AndAlso (_components IsNot Nothing) Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

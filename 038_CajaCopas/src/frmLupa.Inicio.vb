' Builds the form from a grid row: the constructor creates the colorizer, then sizes, places and
' colors the form, translates it, loads the row's data and keeps the totals textbox in
' SearchTextBox. The colorizer must exist before lanzarPrincipal runs, because that method paints
' the form with it.
Partial Public Class frmLupa
    Inherits System.Windows.Forms.Form

    Dim _items As New List(Of Object)
    Dim _checks As New UtilidadesNet.ComprobacionesNet
    Dim _limitAmount As Double = 0.0
    Dim _discountTotal As Double = 0.0
    Dim _offsetY As Double = 0.0
    Dim OperatorId As Integer = -1

    Public Sub New(posicion As Drawing.Point, tamaño As Drawing.Size, filaGrid As DataGridViewRow, cajatotales As TextBox)
        MyBase.New
        ' The colorizer key joins the assembly name, a string-table text and this form's type
        ' name.
        _colorizer = New UtilidadesNet.ColorearNet(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + App.StringTable.GetText(5545) + Me.GetType.ToString)
        lanzarPrincipal(tamaño, posicion)
        ' Runs after InitializeComponent inside lanzarPrincipal, so the controls exist to be
        ' translated.
        TranslateForm()
        obtenerDatos(filaGrid)
        SearchTextBox = cajatotales

    End Sub

    Public Sub lanzarPrincipal(tamaño As Size, posicion As Drawing.Point)

        InitializeComponent()

        'Colores
        _colorizer.ColorearFormulario(Me)
        'formulario grande
        App.CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)


        Me.Top = posicion.Y
        Me.Left = posicion.X

        ' Replaces the shared focus color each time this form opens.
        App.CashDeskHelpers.ColorFocus = _colorizer.ObtenerColor_Foco
    End Sub


    Private Sub TranslateForm()
        ' Translates only when the current language differs from string-table entry 150, and
        ' creates a fresh shared IdiomasNet each time.
        If (App.CashDeskHelpers.Idioma <> App.StringTable.GetText(150)) Then
            App.CashDeskHelpers.Idiomas = New UtilidadesNet.IdiomasNet
            App.CashDeskHelpers.Idiomas.TraducirFormulario(App.CashDeskHelpers.Connection, Me)
        End If
    End Sub


    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the components throws.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class

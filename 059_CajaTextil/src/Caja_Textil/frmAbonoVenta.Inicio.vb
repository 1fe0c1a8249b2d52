' Builds the advance-payment form: the constructor creates the colorer, then lanzarPrincipal lays
' out, colors, resizes and places the controls, then the form is translated if needed, and finally
' the caller's employee object and boleta flag are stored.
Imports Microsoft.VisualBasic.CompilerServices

Namespace Caja_Textil
Partial Public Class frmAbonoVenta
    Inherits System.Windows.Forms.Form

    Private _isInitialized As Boolean = Billing.NumberTable.GetInt32(2408) <> 0
    Private _headerText As String = Billing.StringTable.GetString(7858)
    Private _codigoVenta As String = Billing.StringTable.GetString(7891)
    Private _filaSeleccionada As Integer = Billing.NumberTable.GetInt32(2412)
    Private _editingRow As Integer = Billing.NumberTable.GetInt32(2416)

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal _empleado As Object, ByVal _esBoleta As Boolean)
        ' Must be created before lanzarPrincipal, which colors the form with it.
        _colorer = New Utilidades.Colorear(Billing.GlobalState.Connection, Billing.GlobalState.DocumentSeries, Billing.GlobalState.DocumentNumber, Reflection.Assembly.GetExecutingAssembly.GetName.Name & Billing.StringTable.GetString(7922) & Me.GetType.ToString)
        lanzarPrincipal(tamaño, posicion)
        ApplyTranslation()
        ' DirectCast throws if the object is not a PanelItem.
        _advanceSaleService = DirectCast(_empleado, Billing.GlobalState.PanelItem)
        ' Replaces the table-derived starting value.
        _isInitialized = _esBoleta
    End Sub
    Private Sub ApplyTranslation()
        ' The masking turns a negative comparison result into a large unsigned number, so "less
        ' than" also counts as exceeding the threshold.
        If (CLng(Operators.CompareString(Billing.GlobalState.ReceiptType, Billing.StringTable.GetString(161), Billing.NumberTable.GetInt32(0) <> 0)) And &HFFFFFFFFL) > (CLng(Billing.NumberTable.GetInt32(4)) And &HFFFFFFFFL) Then
            Billing.GlobalState.Language = New Utilidades.Idiomas
            Billing.GlobalState.Language.TraducirFormulario(Billing.GlobalState.Connection, Me)
        End If
    End Sub
    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()
        _colorer.ColorearFormulario(Me)
        ' Scales from the designer size to the requested size, so InitializeComponent must run
        ' first.
        Billing.GlobalState.Resizer.CambiarTamaño(Me, Width, Height, tamaño.Width, tamaño.Height, Billing.NumberTable.GetInt32(8) <> 0)
        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub
End Class
End Namespace

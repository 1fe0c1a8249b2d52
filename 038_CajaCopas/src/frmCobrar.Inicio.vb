' Sets up the payment dialog for a sale. The constructor builds the colour helper, then
' lanzarPrincipal creates, colours, resizes and positions the form. After that the labels are
' translated and the amount boxes are filled. The total passed in is combined with the tax figure
' from GetBalanceById according to PricesIncludeTax. The fields hold the state of the payment in
' progress, and Dispose releases the designer components before handing off to the base form.
Imports App.CashDeskHelpers
Imports App.StringTable
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    Dim _customerId As Long = 0
    Dim _currentInput As String = ""
    Dim _isSaleClosed As Boolean = False
    Dim _pendingTableCode As String = GetText(55206)
    Dim _isDiscountApplied2 As Boolean = False

    'Requerido por el Diseñador de Windows Forms

    Dim _receiptCounter As Long = -1
    Dim _cashTendered As Double = 0
    Dim _isCashPayment As Boolean = False
    Dim _isCardPayment As Boolean = False
    Dim _isCustomerSelected As Boolean = False
    Dim _isDiscountApplied As Boolean = False
    Dim _isCreditSale As Boolean = False
    Dim _grossTotal As Double = 0
    Dim _isPriceChanged As Boolean = False
    Dim _subtotalAmount As Double = 0
    Dim _changeAmount As Double = 0
    Dim _isFormLoaded As Boolean = False
    Public Tipo_Venta_Parametro As String = GetText(39939)

    Dim _currencyCode As String = ""
    Dim _paymentReference As String = ""
    Dim _customerTaxId As String = ""

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, total As Double, _empleado As Object, Optional esCobroParcial As Boolean = False)
        ' The colour helper must exist before lanzarPrincipal runs, because that method colours
        ' the form with it; its name argument joins the assembly name, a text from the string
        ' table and the form's type name.
        _colorizer = New UtilidadesNet.ColorearNet(Connection, BranchCode, LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & GetText(5545) & Me.GetType.ToString) 'Colorear
        _employee = _empleado
        ' Controls exist only after this call, so every text box assignment below depends on it
        ' running first.
        lanzarPrincipal(tamaño, posicion)
        Call ApplyTranslation()
        txtTotalVenta.Text = FormatNumber(total, RoundingDigits)
        txtTotalVenta.Tag = FormatNumber(total, RoundingDigits)
        Dim Impuesto As Double = GetBalanceById(CurrentSaleNumber)

        txtImpuesto.Text = FormatNumber(Impuesto, RoundingDigits)


        ' Example with total 100 and tax 21: when prices include tax the subtotal is 79 and the
        ' total stays 100; otherwise the subtotal is 100 and the total and its Tag become 121.
        If PricesIncludeTax Then 'SI ESTAS INCLUIDOS
            txtSubTotal.Text = FormatNumber(total - Impuesto, RoundingDigits)
            txtTotalIvaIncluido.Text = txtTotalVenta.Text
        Else
            txtSubTotal.Text = FormatNumber(total, RoundingDigits)
            total = total + Impuesto
            txtTotalVenta.Text = FormatNumber(total, RoundingDigits)
            txtTotalVenta.Tag = FormatNumber(total, RoundingDigits)
        End If


        txtEntrega.Text = FormatNumber(0, RoundingDigits)
        txtCambio.Text = FormatNumber(0, RoundingDigits)
        _openedAt = System.DateTime.Now
        ' For a partial charge the exit button is hidden.
        If esCobroParcial Then btnSalir.Visible = False
        ' The connection string is lowercased before matching either text, so the match ignores
        ' case.
        If LCase(Connection2._conexion.ConnectionString).Contains(GetText(14627)) Or LCase(Connection2._conexion.ConnectionString).Contains(GetText(14636)) Then
            _isDiscountApplied2 = True
            _pendingTableCode = GetText(14649)
        End If

    End Sub


#Region "Permisos"

    Private Sub ApplyTranslation()
        If LanguageCode <> GetText(150) Then
            Translator = New UtilidadesNet.IdiomasNet
            Translator.TraducirFormulario(Connection, Me)
        End If
    End Sub


#End Region

    Public Sub lanzarPrincipal(tamaño As Size, posicion As Point)
        Call InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form dispose even if releasing the designer components
        ' throws.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

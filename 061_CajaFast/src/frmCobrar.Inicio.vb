' Sets up the payment dialog for a sale. The constructor builds, colors, resizes and positions the
' form, translates it, and then fills in the total, tax, subtotal, amount tendered and change
' boxes. The fields hold the payment state, starting at zero, False or empty, except
' _saleTotalCents, which starts at -1. Depending on the database connection string, the
' constructor may also set _isDiscountApplied2 and replace the default _paymentType.
Imports UtilidadesNet
Imports App
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    Private _saleId As Long = 0
    Private _statusMessage As String = ""
    Private _isClosing As Boolean = False
    Private _paymentType As String = StringTable.GetString(44310)
    Private _isDiscountApplied2 As Boolean = False
    Private _saleTotalCents As Long = -1
    Private _amountPaid As Double = 0
    Private _isCardPayment As Boolean = False
    Private _isCreditSale As Boolean = False
    Private _isPrinted As Boolean = False
    Private _isDiscountApplied As Boolean = False
    Private _isCancelled As Boolean = False
    Private _changeDue2 As Double = 0
    Private _isSending As Boolean = False
    Private _amountReceived As Double = 0
    Private _changeDue As Double = 0
    Private _isLoaded As Boolean = False

    Public Tipo_Venta_Parametro As String = StringTable.GetString(51562)

    Private _cardNumber As String = ""
    Private _customerName As String = ""
    Private _customerId As String = ""

    ''' <summary>
    ''' Field initializers run before the constructor body, so this object already exists when
    ''' lanzarPrincipal calls ColorearFormulario. Its key ends with the form's type name.
    ''' </summary>
    Private _colorizer As New ColorearNet(LookupQueries.Connection2, LookupQueries.Session, LookupQueries.ColorScheme, Reflection.Assembly.GetExecutingAssembly.GetName.Name & StringTable.GetString(5506) & Me.GetType.ToString)

    Public Sub New(ByVal posicion As System.Drawing.Point, ByVal tamaño As System.Drawing.Size,
                   ByVal total As Double, _empleado As Object, _
                   Optional ByVal esCobroParcial As Boolean = False, Optional _nomMesaEnvio As String = "", 
                   Optional _nomSalonEnvio As String = "")

        ' CType throws if _empleado holds an object of some other type.
        _employee = CType(_empleado, LookupQueries.RecordDetails)
        Me._discountType = _nomMesaEnvio
        Me._roomName = _nomSalonEnvio
        ' This must run before any control is touched, because it calls InitializeComponent.
        lanzarPrincipal(tamaño, posicion)
        ApplyTranslation()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        txtTotalVenta.Text = FormatNumber(total, LookupQueries.NumberFormat)
        txtTotalVenta.Tag = FormatNumber(total, LookupQueries.NumberFormat)

        Dim imp As Double = 0
        ' The tax comes from ImpuestoTotalV at the current rate, not from the total passed in.
        imp = LookupQueries.ImpuestoTotalV(LookupQueries.TaxRate)

        txtImpuesto.Text = FormatNumber(imp, LookupQueries.NumberFormat)

        ' With tax included, the subtotal is the total minus the tax. For example, a total of 121
        ' with tax of 21 gives a subtotal of 100, and the total stays the same.
        If LookupQueries.TaxIncluded = True Then
            txtSubTotal.Text = FormatNumber(total - imp, LookupQueries.NumberFormat)
            txtTotalIvaIncluido.Text = txtTotalVenta.Text
        Else
            ' Without tax included, the tax is added on top. For example, 100 plus 21 shows 121 in
            ' both Text and Tag, and txtTotalIvaIncluido is left unset.
            txtSubTotal.Text = FormatNumber(total, LookupQueries.NumberFormat)
            total += imp
            txtTotalVenta.Text = FormatNumber(total, LookupQueries.NumberFormat)
            txtTotalVenta.Tag = FormatNumber(total, LookupQueries.NumberFormat)
        End If

        txtEntrega.Text = FormatNumber(0, LookupQueries.NumberFormat)
        txtCambio.Text = FormatNumber(0, LookupQueries.NumberFormat)

        _openedAt = Date.Now

        If esCobroParcial Then
            ' During a partial collection, the exit button is hidden.
            btnSalir.Visible = False
        End If

        ' Lowercasing makes the match case-insensitive. Because Or is used, both Contains checks
        ' always run.
        If LCase(LookupQueries.Database._conexion.ConnectionString).Contains(StringTable.GetString(14150)) = True Or LCase(LookupQueries.Database._conexion.ConnectionString).Contains(StringTable.GetString(14159)) = True Then
            _isDiscountApplied2 = True
            _paymentType = StringTable.GetString(14172)
        End If
    End Sub

    Private Sub ApplyTranslation()
        ' A new shared translator replaces the old one each time a form opens in a non-default
        ' language.
        If LookupQueries.Language <> StringTable.GetString(111) Then
            LookupQueries.Translator = New UtilidadesNet.IdiomasNet
            LookupQueries.Translator.TraducirFormulario(LookupQueries.Connection2, Me)
        End If
    End Sub

    Sub lanzarPrincipal(ByVal tamaño As System.Drawing.Size, ByVal posicion As System.Drawing.Point)
        InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        ' Scales the form from its designer size to the requested size, then places it.
        LookupQueries.FormResizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)

        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base Dispose runs even if disposing the components throws.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

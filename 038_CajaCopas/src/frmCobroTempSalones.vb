''' <summary>
''' Shows the total, the amount handed over and the change for a payment, and can open a tip dialog.
''' Callers get the form through Instance, which closes any earlier copy and builds a new one. The
''' constructor first builds and places the controls, then translates them, then fills the three
''' amount boxes. Any key press closes the form, and the tip button opens frmPropina with the
''' employee and invoice kept here, then closes.
''' </summary>
Public Class frmCobroTempSalones


    Private Shared _InstancePropia As frmCobroTempSalones

    ''' <summary>
    ''' Built when the form is created, before the constructor body runs, so lanzarPrincipal and the
    ''' Load handler can use it.
    ''' </summary>
    Private ColorForm As New UtilidadesNet.ColorearNet(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & App.StringTable.GetText(5545) & Me.GetType.ToString)

    Dim _idEmpleado As Integer
    Dim _nombreEmpleado As String
    Dim _numFactura As Long

    ''' <summary>
    ''' Each read builds a new form. When one already exists it is closed first, and only then is
    ''' the new one activated.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal posicion As Point, ByVal tamaño As Size, _empleado As Object, numFac As Long, total As Double, entrega As Double, devolucion As Double) As frmCobroTempSalones
        Get
            If _InstancePropia Is Nothing Then
                _InstancePropia = New frmCobroTempSalones(posicion, tamaño, _empleado, numFac, total, entrega, devolucion)
            Else
                _InstancePropia.Close()
                _InstancePropia = New frmCobroTempSalones(posicion, tamaño, _empleado, numFac, total, entrega, devolucion)
                _InstancePropia.Activate()
            End If
            Return _InstancePropia
        End Get
    End Property

    Sub New(posicion As Point, tamaño As Size, _empleado As Object, numFac As Long, total As Double, entrega As Double, devolucion As Double)
        ' Must run first, since it creates the controls that the translation and the amount boxes
        ' below rely on.
        LanzarPrincipal(tamaño, posicion)
        'actualizar el idioma del formulario
        ActualizarLang()
        Dim _empCob As App.CashDeskHelpers.ItemDetails
        ' The conversion only works when _empleado is an ItemDetails, and its Code must convert to
        ' an integer.
        _empCob = _empleado
        _idEmpleado = CInt(_empCob.Code)
        _nombreEmpleado = _empCob.Name
        txtTotal.Text = FormatNumber(total, App.CashDeskHelpers.RoundingDigits)
        txtEntrega.Text = FormatNumber(entrega, App.CashDeskHelpers.RoundingDigits)
        txtCambio.Text = FormatNumber(devolucion, App.CashDeskHelpers.RoundingDigits)
        _numFactura = numFac
    End Sub

    Sub lanzarPrincipal(tamaño As Size, posicion As Point)

        'Ajustar los controles para su resolucion
        InitializeComponent()
        ColorForm.ColorearFormulario(Me)

        ' Scales the form and its controls from the designer size to the size passed in.
        App.CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
        App.CashDeskHelpers.ColorFoco = ColorForm.ObtenerColor_Foco
    End Sub

    Private Sub ActualizarLang()

        ' Translates only when the language is not "ES", creating a new translator each time.
        If Not App.CashDeskHelpers.Lang = "ES" Then
            App.CashDeskHelpers.Idiomas = New UtilidadesNet.IdiomasNet
            App.CashDeskHelpers.Idiomas.TraducirFormulario(App.CashDeskHelpers.Connection, Me)
        End If

    End Sub

    Private Sub frmCobroTempSalones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        AddHandler KeyDown, AddressOf teclasPulsadas
        btnPropina.Visible = App.CashDeskHelpers.MostrarBotonPropinas
        ' QuitarTag overrides the setting above and hides the button.
        If App.CashDeskHelpers.QuitarTag = True Then
            btnPropina.Visible = False
        End If
        Panel1.BackColor = ColorForm.ObtenerColor_Foco
        Label4.Focus()
    End Sub

    Private Sub teclasPulsadas(sender As Object, e As KeyEventArgs)

        e.SuppressKeyPress = True

        ' Runs before the Select, so every key closes the form. F1 to F12 stay suppressed, and
        ' other keys are let through.
        Me.Close()

        Select Case e.KeyValue
            Case Keys.F1
            Case Keys.F2
            Case Keys.F3
            Case Keys.F4
            Case Keys.F5
            Case Keys.F6
            Case Keys.F7
            Case Keys.F8
            Case Keys.F9
            Case Keys.F10
            Case Keys.F11
            Case Keys.F12
            Case Else
                e.SuppressKeyPress = False
        End Select

    End Sub

    Private Sub btnPropina_Click(sender As Object, e As EventArgs) Handles btnPropina.Click

        Dim p As Point
        Dim t As Size
        t.Width = 350
        t.Height = 350
        ' With Left 0 and Width 1024 the dialog's X is 674. Y puts it just below the strip.
        p.X = Me.Left + Me.Width - 350
        ' The top edge of the dialog sits on this form's bottom edge.
        p.Y = Me.Top + Me.Height
        Dim f = New frmPropina(p, t, _idEmpleado, _nombreEmpleado, _numFactura)
        ' Blocks until the tip dialog closes, then this form is closed too.
        f.ShowDialog()
        f.Dispose()
        Me.Close()
    End Sub
End Class

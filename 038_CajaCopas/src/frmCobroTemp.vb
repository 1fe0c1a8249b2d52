' Shows a payment summary popup with the total, the amount handed over and the change, and closes
' as soon as the user presses a key or left-clicks its panel. A shared Instance property keeps at
' most one open copy, and FormClosing clears it so the next call builds a fresh form. The
' constructor colors, scales, positions and translates the form before it fills the boxes. The tip
' button opens frmPropina with the stored employee and invoice, then closes this form.
Imports UtilidadesNet
Imports App
Imports App.StringTable

Public Class frmCobroTemp


#Region "Objetos"
    Private ColorSettings As UtilidadesNet.ColorearNet 'OBJETO FINAL PARA COLOREAR
#End Region

#Region "Variables"
    ''' <summary>
    ''' Employee code, employee name and invoice number are kept only to hand to frmPropina from the
    ''' tip button.
    ''' </summary>
    Private codigoEmpleado As Integer
    Private nameEmpleado As String
    Private numFactura As Long

#End Region


#Region "Declaraciones"
    Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal _empleado As Object, numFac As Long,
            ByVal total As Double, ByVal entrega As Double, ByVal devolucion As Double)

        ' ColorSettings must exist before lanzarPrincipal runs, because that method colors the
        ' form with it.
        ColorSettings = New UtilidadesNet.ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode,
                                                     CashDeskHelpers.LicenseSerial,
                                                     System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & GetText(5545) & Me.GetType().ToString)

        ' Creates the controls through InitializeComponent, so it must run before the text boxes
        ' are filled below.
        lanzarPrincipal(tamaño, posicion)

        Call TraducirControles()

        Dim DatosEmpleado As CashDeskHelpers.ItemDetails

        ' _empleado must hold a CashDeskHelpers.ItemDetails, or this conversion fails.
        DatosEmpleado = _empleado

        codigoEmpleado = DatosEmpleado.Code
        nameEmpleado = DatosEmpleado.Name

        ' All three amounts are shown rounded to the shared RoundingDigits setting.
        txtTotal.Text = FormatNumber(total, CashDeskHelpers.RoundingDigits)
        txtEntrega.Text = FormatNumber(entrega, CashDeskHelpers.RoundingDigits)
        txtCambio.Text = FormatNumber(devolucion, CashDeskHelpers.RoundingDigits)

        numFactura = numFac
    End Sub
    '***************************************************'
#End Region


#Region "Instancias"
    Private Shared _Instance As frmCobroTemp
#End Region

#Region "New"
    Public Shared ReadOnly Property Instance(ByVal posicion As Point, ByVal tamaño As Size, ByVal _empleado As Object, numFac As Long,
            ByVal total As Double, ByVal entrega As Double, ByVal devolucion As Double) As frmCobroTemp
        Get
            If _Instance Is Nothing Then
                _Instance = New frmCobroTemp(posicion, tamaño, _empleado, numFac, total, entrega, devolucion)
            Else
                ' Closing the old form raises FormClosing, which sets _Instance to Nothing; the
                ' next line then assigns the new form.
                _Instance.Close()
                _Instance = New frmCobroTemp(posicion, tamaño, _empleado, numFac, total, entrega, devolucion)
                _Instance.Activate()
            End If
            Return _Instance
        End Get
    End Property
#End Region

#Region "Metodos"

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()

        ColorSettings.ColorearFormulario(Me)
        ' Rescales the form and its controls from the designer size to the requested size.
        CashDeskHelpers.Resizer.CambiarTamaño(Me,
                Me.Width,
                Me.Height,
                tamaño.Width, tamaño.Height, False)

        Me.Top = posicion.Y       ' Para posicionarlo en la parte alta
        Me.Left = posicion.X      ' Para posicionarlo a la derecha

        ' Publishes this form's focus color to the shared helpers for other screens to use.
        CashDeskHelpers.ColorFoco = ColorSettings.ObtenerColor_Foco
    End Sub

    Private Sub TraducirControles()
        ' Translation runs only when the current Windows language differs from the text returned
        ' by GetText(150).
        If CashDeskHelpers.IdiomaWinCurrent <> GetText(150) Then
            CashDeskHelpers.Idiomas = New UtilidadesNet.IdiomasNet
            CashDeskHelpers.Idiomas.TraducirFormulario(CashDeskHelpers.Connection, Me)
        End If

    End Sub

#End Region


#Region "Cajas de texto"

    Dim caja As TextBox
    Dim NumericTextHelper As New ComprobacionesNet


    Sub EscribirTeclado(ByVal tecla As Object)
        Dim Op As Integer
        Dim Tecla1 As Button
        Tecla1 = CType(tecla, Button)
        If Tecla1.Tag > 1 Then
            If Tecla1.Tag = False Then
                Op = 8
            End If
        Else
            ' In this branch the button's Tag is taken as the single character to type.
            Dim Tecla2 As Char
            Tecla2 = Tecla1.Tag

            Select Case caja.Name
                ' For the box whose name matches GetText(63588), the helper filters the key so the
                ' value keeps two decimals.
                Case GetText(63588)
                    Tecla2 = NumericTextHelper.textoNumericoDosDecimales(Tecla1.Tag, caja)
            End Select

            ' Op holds the character code: 8 acts as backspace, and 13 (Enter) is ignored below.
            Op = Asc(Tecla2)
        End If

        ' Any error while editing the box is swallowed until On Error GoTo 0.
        On Error Resume Next
        If caja.ReadOnly = False Then
            ' Backspace removes the last character, so "12.5" becomes "12."; typing into an empty
            ' box with backspace does nothing.
            If Op = 8 And Len(caja.Text) > 0 Then
                caja.Text = caja.Text.Substring(0, Len(caja.Text) - 1)
            Else
                If Op <> 8 And Op <> 13 Then
                    caja.Text = caja.Text & Chr(Op)
                End If
            End If
        End If
        On Error GoTo 0

    End Sub

    Private Sub btnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call EscribirTeclado(sender)

    End Sub

    Private Sub txtEntrega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtCambio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

#End Region


    Private Sub frmCobroTemp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form see every key before the focused control, so keyPresionada runs
        ' for any key.
        KeyPreview = True
        AddHandler KeyDown, AddressOf keyPresionada
        btnPropina.Visible = CashDeskHelpers.VisualizarPropinas

        ' When AbrirEXE is set, the tip button stays hidden even if VisualizarPropinas allows it.
        If CashDeskHelpers.AbrirEXE Then
            btnPropina.Visible = False
        End If

        ' Focus goes to a label rather than to one of the amount boxes.
        Label4.Focus()

    End Sub

    Private Sub keyPresionada(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' The form closes on any key. F1 to F12 stay suppressed, and every other key has
        ' suppression turned back off.
        e.SuppressKeyPress = True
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

    Private Sub fondo_TitleClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub frmCobroTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub btnPropina_Click(sender As Object, e As EventArgs) Handles btnPropina.Click
        Dim ModificarPrecio As frmPropina
        Dim oPosition As Point
        Dim oSize As Size
        Dim result As DialogResult

        ' With Left 800, Top 400 and Height 200 this gives (450, 250), so the 350×350 dialog sits
        ' just left of this form with its bottom edge level with this form's bottom edge.
        oPosition = New Point(Me.Left - 350, Me.Top - (350 - Me.Height))
        oSize = New Size(350, 350)

        ModificarPrecio = New frmPropina(oPosition, oSize, codigoEmpleado, nameEmpleado, numFactura)


        result = ModificarPrecio.ShowDialog()
        ' The dialog's result is not used. The form is disposed after it closes, and this popup
        ' closes too.
        ModificarPrecio.Dispose()

        Me.Close()

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Panel2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.Close()
        End If
    End Sub

    Private Sub frmCobroTemp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the shared reference makes the next Instance call build a new form.
        _Instance = Nothing
    End Sub

End Class

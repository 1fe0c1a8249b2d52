' Shows a small payment summary form with the total, the amount handed over and the change,
' reached through the shared Instance property, which closes any previous copy before building a
' new one. The constructor colours, resizes, places and, outside Spanish, translates the form
' before filling in its amounts. A key press, a left click on Panel2 or the tip button closes it.
' The tip button first opens frmPropina modally with the employee and invoice number kept from the
' constructor. FormClosing clears the shared field so the next request starts fresh.
Imports App

Public Class frmCobroTemp
    Dim Color As UtilidadesNet.ColorearNet
    ''' <summary>
    ''' Shared by every caller. Instance sets it and FormClosing resets it to Nothing.
    ''' </summary>
    Private Shared _Instance As frmCobroTemp
    Dim empleado As Integer
    Dim nombreEmpleado As String
    Dim NumFacTemp As Long

    Dim td As New UtilidadesNet.ComprobacionesNet

    Public Shared ReadOnly Property Instance(posicion As Point, tamaño As Size, _empleado As Object, numFac As Long, total As Double, entrega As Double, devolucion As Double) As frmCobroTemp
        Get
            If _Instance Is Nothing Then
                _Instance = New frmCobroTemp(posicion, tamaño, _empleado, numFac, total, entrega, devolucion)
            Else
                ' Closing the old form runs FormClosing, which sets _Instance to Nothing. The next
                ' line then assigns the replacement.
                _Instance.Close()
                _Instance = New frmCobroTemp(posicion, tamaño, _empleado, numFac, total, entrega, devolucion)
                _Instance.Activate()
            End If
            Return _Instance
        End Get
    End Property

    Public Sub New(posicion As Point, tamaño As Size, _empleado As Object, numFac As Long, total As Double, entrega As Double, devolucion As Double)

        ' Built before lanzarPrincipal because that method colours the form with it. The key joins
        ' the assembly name and the type name with an underscore.
        Color = New UtilidadesNet.ColorearNet(Connection2, Session, ColorScheme, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "_" & Me.GetType.ToString)

        lanzarPrincipal(tamaño, posicion)
        CargarInicio()
        ' The employee argument must hold a RecordDetails. Its Id and Title are kept for the tip
        ' form.
        Dim empl As RecordDetails = _empleado
        empleado = empl.Id
        nombreEmpleado = empl.Title
        txtTotal.Text = FormatNumber(total, NumberFormat)
        txtEntrega.Text = FormatNumber(entrega, NumberFormat)
        txtCambio.Text = FormatNumber(devolucion, NumberFormat)
        ' The keypad writes into the amount handed over, as in frmCobrar.
        txtCuadro = txtEntrega
        NumFacTemp = numFac
    End Sub

    Sub lanzarPrincipal(tamaño As Size, posicion As Point)

        InitializeComponent()
        ' Runs after InitializeComponent so the controls exist to be coloured and scaled.
        Color.ColorearFormulario(Me)
        FormResizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
        FocusColor = Color.ObtenerColor_Foco

    End Sub

    Private Sub CargarInicio()
        ' Spanish text is used as it stands, so translation runs only for other languages.
        If Language <> "es" Then
            Translator = New UtilidadesNet.IdiomasNet
            Translator.TraducirFormulario(Connection2, Me)
        End If
    End Sub

#Region "Eventos"
    Public Sub EscribirTeclado(tecla As Object)
        Dim numero As Integer
        Dim bt As Windows.Forms.Button = tecla
        ' Tags longer than one character are commands. Only "del" maps to 8 (backspace); any other
        ' leaves numero at 0.
        If bt.Tag.Length > 1 Then
            If bt.Tag = "del" Then
                numero = 8
            End If
        Else
            Dim texto As Char = bt.Tag
            Select Case txtCuadro.Name
                Case "txtEfectivo"
                    ' The two-decimal filter applies only when the target box is named
                    ' txtEfectivo.
                    texto = td.textoNumericoDosDecimales(bt.Tag, txtCuadro)
            End Select
            numero = Asc(texto)
        End If
        On Error Resume Next
        If txtCuadro.ReadOnly = False Then
            ' Example: with "12,5", a del key gives "12,". On empty text, del falls to the Else
            ' branch, which excludes 8, so nothing is added. Code 13 (Enter) is never appended.
            If numero = 8 And Len(txtCuadro.Text) > 0 Then
                txtCuadro.Text = txtCuadro.Text.Substring(0, Len(txtCuadro.Text) - 1)
            Else
                If numero <> 8 And numero <> 13 Then
                    txtCuadro.Text = txtCuadro.Text & Chr(numero)
                End If
            End If
        End If
        On Error GoTo 0
    End Sub

    Private Sub btnMenos_Click(sender As Object, e As EventArgs)
        EscribirTeclado(sender)
    End Sub

    Private Sub Key_EnabledChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Key_Dispose(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmCobros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown see keys before the focused control does.
        Me.KeyPreview = True
        AddHandler Me.KeyDown, AddressOf frmCobroTemp_KeyDown
        btnPropina.Visible = CajaUsaPropinas
        If CajaAbiertaEnVisor = True Then
            btnPropina.Visible = False
        End If
        Panel2.BackColor = Color.ObtenerColor_Foco
        Dim tdsad = Label4.Focus()
    End Sub

    Private Sub frmCobroTemp_KeyDown(sender As Object, e As KeyEventArgs)
        ' Any key closes the form. F1 to F12 stay suppressed so they never reach a control, while
        ' other keys pass through.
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

    Private Sub frmCobroTemp_Activated(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmCobroTemp_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Sub btnPropina_Click(sender As Object, e As EventArgs) Handles btnPropina.Click
        ' The tip form opens 350 pixels to the left of this one, at the same top, sized 350 by
        ' 350. This form closes whatever the dialog returns.
        Dim posicion As New Point(Me.Left - 350, Me.Top)
        Dim tamaño As New Size(350, 350)

        Dim frm As New frmPropina(posicion, tamaño, empleado, nombreEmpleado, NumFacTemp)
        Dim resultado As DialogResult = frm.ShowDialog()
        frm.Dispose()
        Me.Close()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub porAqui(sender As Object, e As EventArgs)

        Me.Close()

    End Sub
    Private Sub frmCobroTemp_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Close()
        End If
    End Sub

#End Region

    Private Sub frmCobroTemp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Resetting the field lets Instance build a new form once this one has closed.
        _Instance = Nothing

    End Sub
End Class

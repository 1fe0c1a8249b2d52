''' <summary>
''' A modal password prompt with an on-screen keypad. The constructor sizes, positions, colours and
''' translates the form, then picks the expected password: a default from the string table, or
''' another table text when the second connection's lower-cased connection string contains either of
''' two table texts. Keypad buttons edit whichever text box last got focus, and only txtPW records
''' itself there. Accept compares the typed text with the expected password and closes with OK on a
''' match. Cancel closes with Cancel.
''' </summary>
Public Class frmDirector

    Private mstrContraseña As String = App.StringTable.GetText(55206)
    Private mfPermisoCambio_PWD As Boolean = False
    Private NumericTextHelper As UtilidadesNet.ComprobacionesNet = New UtilidadesNet.ComprobacionesNet()
    ''' <summary>
    ''' Field initializers run before the constructor body, so this object is ready when
    ''' lanzarPrincipal colours the form. Its key joins the assembly name, a table text and the full
    ''' type name.
    ''' </summary>
    Private ColorSettings As UtilidadesNet.ColorearNet = New UtilidadesNet.ColorearNet(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & App.StringTable.GetText(5545) & Me.GetType.ToString)
    Dim mstrEmpleado As String
    Dim mintLeftGrid As Integer
    Dim mintTopGrid As Integer
    ''' <summary>
    ''' lanzarPrincipal must come first because it calls InitializeComponent, and the translation
    ''' and the Label9.Tag assignment below need the controls to exist.
    ''' </summary>
    Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal empleado As Object, Optional _leftGrid As Integer = 587, Optional _topGrid As Integer = 59)

        lanzarPrincipal(tamaño, posicion)

        TraducirForm()

        ' The employee is converted at run time from Object to ItemDetails. An argument of another
        ' type makes this conversion fail, and the constructor fails with it.
        Dim _empleado As App.CashDeskHelpers.ItemDetails = empleado
        mstrEmpleado = _empleado.Code
        ' The comparison lower-cases only the connection string, so each table text matches only
        ' in the case it is stored in.
        If LCase(App.CashDeskHelpers.Connection2._conexion.ConnectionString).Contains(App.StringTable.GetText(14627)) Or LCase(App.CashDeskHelpers.Connection2._conexion.ConnectionString).Contains(App.StringTable.GetText(14636)) Then
            mfPermisoCambio_PWD = True
            mstrContraseña = App.StringTable.GetText(14649)
        End If
        Label9.Tag = _empleado 'Para pasar el empleado al siguiente grid
        mintLeftGrid = _leftGrid
        mintTopGrid = _topGrid
    End Sub
    Private Sub TraducirForm()
        ' Translation is skipped when the language path equals this table text. Otherwise a new
        ' IdiomasNet replaces the shared gTraducciones.
        If App.CashDeskHelpers.gRutaIdioma <> App.StringTable.GetText(150) Then
            App.CashDeskHelpers.gTraducciones = New UtilidadesNet.IdiomasNet()
            App.CashDeskHelpers.gTraducciones.TraducirFormulario(App.CashDeskHelpers.Connection, Me)
        End If
    End Sub
    Sub lanzarPrincipal(ByVal tamaño As System.Drawing.Size, ByVal posicion As System.Drawing.Point)

        InitializeComponent()
        ColorSettings.ColorearFormulario(Me)

        ' The form is rescaled from its designer size to the requested size before it is moved to
        ' the requested point.
        App.CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub
#Region "Componentes y tamaños, etc"


    ''' <summary>
    ''' Each tick slides the form 5 pixels left until it reaches mintLeftGrid. It then stops and
    ''' settles 5 pixels right of that edge. For example, with Left 600 and grid 587, Left goes 595,
    ''' 590, 585, and the next tick stops the timer and sets 592.
    ''' </summary>
    Private Sub tmrPanelDirector_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPanelDirector.Tick
        If Me.Left <= mintLeftGrid Then
            tmrPanelDirector.Enabled = False
            Me.Left = mintLeftGrid + 5
        Else
            Me.Left = Me.Left - 5
        End If
    End Sub


#End Region

#Region "Panel Director"

    Private Sub frmDirector_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Focusing txtPW fires its GotFocus handler, which makes it the keypad's target before any
        ' key is pressed.
        txtPW.Focus()
    End Sub

    Private Sub bt_aceptarcontr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_aceptarcontr.Click

        If ComprobarContraseña(txtPW.Text) = True Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' The failure label stays shown. The form stays open for another try.
            lblFallo.Visible = True
        End If

    End Sub


#End Region


#Region "Panel Comprobación de la Contraseña"

    Private Function ComprobarContraseña(ByVal PWD As String) As Boolean
        Dim Cambia As Boolean = False

        ' An empty or whitespace expected password, or a Nothing input, always fails.
        If String.IsNullOrWhiteSpace(mstrContraseña) OrElse PWD Is Nothing Then Return False

        ' Both sides are upper-cased, so the match ignores letter case.
        If PWD.ToUpper = mstrContraseña.ToUpper Then
            Cambia = True
        End If

        Return Cambia
    End Function

#End Region

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
    ''' <summary>
    ''' pulsamos un numero en el panel teclado
    ''' </summary>
    ''' <param name="Tecla"></param>
    Public Sub EscribirTeclado(tecla As Object)
        Dim Caracter As Integer
        Dim Key As Char
        ' Keypresses are dropped until a text box has taken focus.
        If pobjTextBoxCambiante IsNot Nothing Then
            ' When the whole text is selected, the next key replaces it instead of appending.
            If pobjTextBoxCambiante.SelectionLength = pobjTextBoxCambiante.Text.Length Then
                pobjTextBoxCambiante.Text = ""
            End If
            pobjTextBoxCambiante.SelectionStart = pobjTextBoxCambiante.Text.Length()
            Dim _bton As Button = tecla
            ' A value read by name from the button's Tag decides the case. Above 1, the Tag must
            ' equal one of two table texts, which give code 8 (backspace) or 32 (space). Otherwise
            ' the Tag's character code is used directly.
            If CallByName(_bton.Tag, App.StringTable.GetText(8678), CallType.Get) > 1 Then
                If _bton.Tag = App.StringTable.GetText(6765) Then
                    Caracter = 8
                Else
                    If _bton.Tag = App.StringTable.GetText(6695) Then
                        Caracter = 32
                    End If
                End If

            Else
                Key = CType(_bton.Tag, Char)
                Caracter = Asc(Key)
            End If


            ' Any error while editing the text is ignored rather than raised.
            On Error Resume Next
            If Not (pobjTextBoxCambiante.ReadOnly) Then
                ' Code 8 removes the last character, and code 13 is never appended.
                If Caracter = 8 And Len(pobjTextBoxCambiante.Text) > 0 Then pobjTextBoxCambiante.Text = pobjTextBoxCambiante.Text.Substring(0, Len(pobjTextBoxCambiante.Text) - 1)
                If Caracter <> 8 And Caracter <> 13 Then pobjTextBoxCambiante.Text = pobjTextBoxCambiante.Text + Chr(Caracter)
            End If
            On Error GoTo 0
        End If
    End Sub

    ''' <summary>
    ''' Every keypad button, including ClearButton, passes itself as sender so EscribirTeclado can
    ''' read its Tag.
    ''' </summary>
    Private Sub PanelTeclado_Click(sender As Object, e As EventArgs) Handles DigitButton8.Click, _
                      DigitButton0.Click, _
                      DigitButton1.Click, _
                      DigitButton2.Click, _
                      DigitButton3.Click, _
                      DigitButton4.Click, _
                      DigitButton5.Click, _
                      DigitButton6.Click, _
                      DigitButton7.Click, _
                      DigitButton9.Click, _
                    Button2.Click, _
                      Button5.Click, _
                      Button6.Click, _
                      Button7.Click, _
                      Button8.Click, _
                      Button9.Click, _
                      Button10.Click, _
                      Button11.Click, _
                      Button12.Click, _
                      Button13.Click, _
                      Button14.Click, _
                      Button15.Click, _
                      Button16.Click, _
                      Button17.Click, _
                      Button18.Click, _
                      Button19.Click, _
                      Button20.Click, _
                      Button21.Click, _
                      Button22.Click, _
                      Button23.Click, _
                      Button24.Click, _
                      Button25.Click, _
                      Button26.Click, _
                      Button27.Click, _
                      Button28.Click, _
                      Button29.Click, _
                      Button30.Click, _
                      Button31.Click, _
                      Button32.Click, _
                      Button33.Click, _
                      Button34.Click, _
                      Button35.Click, _
                      Button36.Click, _
                      ClearButton.Click

        EscribirTeclado(sender)

    End Sub


    ''' <summary>
    ''' The field is set on focus but never cleared on LostFocus. Clicking a keypad button takes
    ''' focus from the box, yet the key still edits it.
    ''' </summary>
    Private pobjTextBoxCambiante As TextBox
    'Método que nos indica si el Control que pierde el foco es una textbox para cambiar el color
    Private Sub txtPW_GotFocus(sender As Object, e As EventArgs) Handles txtPW.GotFocus
        pobjTextBoxCambiante = CType(sender, TextBox)
        Me.txtPW.BackColor = ColorSettings.ObtenerColor_Foco
    End Sub
    Private Sub txtPW_LostFocus(sender As Object, e As EventArgs) Handles txtPW.LostFocus
        Me.txtPW.BackColor = ColorSettings.ObtenercolorTextBox
    End Sub

End Class

' Records a tip amount for one invoice and one waiter, entered either by typing or with on-screen
' number buttons, and stores it as a row in tb_Propina. The shared Instance property keeps a
' single current form: it closes any earlier one and builds a new one with the given position,
' size, employee and invoice. When txtPropina gets focus it becomes the target of the touch
' keyboard, and EscribirTeclado adds or removes characters there. Accepting a non-empty value
' inserts the row and closes the form, while an empty value shows a warning and returns focus to
' the box.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports App
Public Class frmPropina

#Region "Atributos"
    Dim ColorSettings As ColorearNet
    Private codEmpleado As Integer
    Private nombreEmpleado As String
    Private factura As Long

    Dim tbTecladoTactil As System.Windows.Forms.TextBox

    Shared _frmPropina As frmPropina
    Dim NumericTextHelper As New ComprobacionesNet
#End Region

#Region "Constructor"
    ''' <summary>
    ''' lanzarPrincipal has to run first because its InitializeComponent call creates the controls
    ''' that traducirFormulario and the colouring then act on.
    ''' </summary>
    Sub New(posicion As Point, tamaño As Size, _codEmp As Long, _nomEmp As String, numFac As Long)

        '********************************Colores********************************
        'Motivo.-Nueva opcion color----Fecha.-09/09/2013
        ColorSettings = New ColorearNet(Connection, BranchCode, LicenseSerial, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        '***********************************************************************
        lanzarPrincipal(tamaño, posicion)

        '*****************************Traduccion********************************
        'Motivo.-Traduccion automatica-----Fecha.-18/02/2014
        traducirFormulario()
        '***********************************************************************
        codEmpleado = _codEmp
        nombreEmpleado = _nomEmp
        factura = numFac

    End Sub

    ''' <summary>
    ''' Every read builds a new form, so the caller always gets one that holds the latest employee
    ''' and invoice, even when an earlier form was still open.
    ''' </summary>
    Public Shared ReadOnly Property Instance(posicion As Point, tamaño As Size, _codEmp As Long, _nomEmp As String, numFac As Long) As frmPropina
        Get
            If (_frmPropina Is Nothing) Then
                _frmPropina = New frmPropina(posicion, tamaño, _codEmp, _nomEmp, numFac)
            Else
                _frmPropina.Close()
                _frmPropina = New frmPropina(posicion, tamaño, _codEmp, _nomEmp, numFac)
                _frmPropina.Activate()
            End If

            Return _frmPropina
        End Get
    End Property

    Sub lanzarPrincipal(tamaño As Size, posicion As Point)
        'Llamada a la funcion InitializeComponent
        InitializeComponent()

        '********************************Colores********************************
        ColorSettings.ColorearFormulario(Me)
        '***********************************************************************

        '*********************************Tamaño********************************
        Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
        '***********************************************************************

        '********************************Colores********************************
        FocusColor = ColorSettings.ObtenerColor_Foco
        '***********************************************************************

    End Sub

    Private Sub traducirFormulario()
        ' Translation runs only when the current language code is not "ESP". Otherwise the
        ' designer texts are left as they are.
        If _codIdioma <> "ESP" Then
            _objIdiomasNet = New IdiomasNet
            _objIdiomasNet.TraducirFormulario(Connection, Me)
        End If
    End Sub

#End Region

#Region "Funciones"
    Public Sub EscribirTeclado(ByVal tecla As Object)

        Dim bt As System.Windows.Forms.Button
        Dim Tecl As Int32
        Dim caracter As Char

        bt = tecla
        ' A button whose Tag is longer than one character is not typed as text. A Tag of "C" maps
        ' to code 8, which is the backspace.
        If Len(CStr(bt.Tag)) > 1 OrElse CStr(bt.Tag) = "C" Then
            If bt.Tag = "C" Then
                Tecl = 8
            End If
        Else
            caracter = bt.Tag
            ' Only a box named txtImporteOEuros passes the key through the two-decimal filter
            ' before it is turned into a character code.
            Select Case tbTecladoTactil.Name
                Case "txtImporteOEuros"
                    caracter = NumericTextHelper.textoNumericoDosDecimales(caracter, tbTecladoTactil)
            End Select
            Tecl = Asc(caracter)
        End If
        On Error Resume Next
        If tbTecladoTactil.ReadOnly = False Then 'Saber si el textbox esta visible, así evitar fallos con el foco oculto.

            ' Code 8 removes the last character, but only when the text is not empty. Code 13 is
            ' ignored, and any other code is appended. For example, "12" followed by bt_5 gives
            ' "125", and pressing "C" then turns it back into "12".
            If Tecl = 8 And Len(tbTecladoTactil.Text) > 0 Then
                'Retroceso
                tbTecladoTactil.Text = tbTecladoTactil.Text.Substring(0, Len(tbTecladoTactil.Text) - 1)
            ElseIf Tecl <> 8 And Tecl <> 13 Then
                tbTecladoTactil.Text = tbTecladoTactil.Text & Chr(Tecl)
            End If

        End If
        On Error GoTo 0

    End Sub
#End Region

#Region "Eventos"
    Private Sub Evento_TeclasClick(sender As Object, e As EventArgs) Handles Button1.Click, bt_1.Click, bt_2.Click, bt_3.Click, bt_4.Click, bt_5.Click, bt_6.Click, bt_7.Click, bt_8.Click, bt_9.Click, bt_ce.Click, bt_0.Click
        EscribirTeclado(sender)
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim sql As String
        ' Only emptiness is checked here. Any format rules come from the key filters.
        If Len(txtPropina.Text) > 0 Then


            Call LoadClientAddress()

            ' The row holds the invoice number, the tip text with its single quotes doubled,
            ' today's short date, the employee code, and the employee name with its quotes
            ' doubled.
            sql = "INSERT INTO tb_Propina (CodFactura,ValorPropina,FechaCreacion,CodCamarero,Emp_nombre) VALUES (" & factura & ","
            sql = sql & "'" & Replace(txtPropina.Text, "'", "''") & "',"
            sql = sql & "'" & Date.Now.ToShortDateString & "',"
            sql = sql & "" & codEmpleado & ","
            sql = sql & "'" & Replace(nombreEmpleado, "'", "''") & "')"

            Connection2.Insert_BD_Local("Prop", sql, "", False, "")
            Me.Close()
        Else
            Dim result As MsgBoxResult = MsgBox("PULSE UN VALOR DE PROPINA!!.", MsgBoxStyle.Information, "Aviso")
            txtPropina.Focus()
        End If

    End Sub

    Private Sub txtPropina_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPropina.KeyPress

        ' The typed character is filtered first. If Enter gets through the filter, it fires the
        ' accept handler as if btnAceptar had been clicked, and that handler ignores its Nothing
        ' event argument.
        e.KeyChar = NumericTextHelper.textoNumericoDosDecimales(e.KeyChar, sender)

        Select Case e.KeyChar
            Case Convert.ToChar(Keys.Enter)
                btnAceptar_Click(btnAceptar, Nothing)
        End Select
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Storing the sender here is what lets the number buttons know which box they write into.
    ''' </summary>
    Private Sub tbTecladoTactil_Focus(sender As Object, e As EventArgs) Handles txtPropina.GotFocus
        '**********************************Teclado*****************************************
        tbTecladoTactil = sender                        'Funcion para teclados tactiles
        '*********************************************************************************
        txtPropina.BackColor = ColorSettings.ObtenerColor_Foco

    End Sub

    Private Sub tbTecladoTactil_LostFocus(sender As Object, e As EventArgs) Handles txtPropina.LostFocus
        txtPropina.BackColor = ColorSettings.ObtenercolorTextBox
    End Sub


    Private Sub frmPropina_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The tip box starts out empty each time the form loads.
        txtPropina.Text = ""
        frPropinas.BackColor = Color.White

    End Sub
    Private Sub frmPropina_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Focusing the box on every activation also raises GotFocus, which sets the keyboard
        ' target and the highlight colour.
        Dim Valor As Boolean = txtPropina.Focus
    End Sub

#End Region


End Class

' Lets the user enter a destination email address, with an on-screen keypad that writes into
' whichever text box is active, and hands the result back to the caller through read-only
' properties. On load the form opens its own connection and reads one field of the first row of a
' query into _searchText, which RemitenteCorreo exposes. Each keypad button's Click goes through
' HandleKeypadClick into EscribirTeclado, which adds or removes characters on _activeTextBox. On
' accept, the address must be non-empty and pass IsValidEmail, and an address that EmailExists
' does not find is written to the database before the form closes with OK.
Imports UtilidadesNet
Imports App

Partial Public Class frmBuscarEmail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents ButtonZero As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents ButtonClearEntry As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents grid_Clientes As DataGridView
    Friend WithEvents Correo As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Created in HandleFormLoad; ReadSenderName, EmailExists and AcceptEmail all query through it,
    ''' so they rely on Load having run first.
    ''' </summary>
    Dim _connection As ConexionNet
    ''' <summary>
    ''' While this is Nothing, keypad presses change nothing.
    ''' </summary>
    Dim _activeTextBox As TextBox

    Public ReadOnly Property NombreEmp As String
        Get
            Return _companyName
        End Get
    End Property

    Public ReadOnly Property RemitenteCorreo As String
        Get
            Return _searchText
        End Get
    End Property

    ''' <summary>
    ''' Returns the trimmed text, while AcceptEmail validates and stores the text as typed.
    ''' </summary>
    Public ReadOnly Property Destinatario As String
        Get
            Return txtCorreo.Text.Trim
        End Get
    End Property

    Public ReadOnly Property CodCliente As Long
        Get
            Return _customerCode
        End Get
    End Property

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load


        _connection = New ConexionNet(CashDeskHelpers.Connection)

        Call pantallaPrincipal()

        ' The Boolean from Focus is not used; the call only puts the caret in the address box so
        ' keypad and keyboard input start there.
        Dim txt As Boolean = txtCorreo.Focus



    End Sub

    Public Sub pantallaPrincipal()

        _searchText = ReadSenderName()

    End Sub

    Private Function ReadSenderName() As String

        Dim strvalor As String = ""

        Dim sql As String = StringTable.GetText(12859)

        Dim dr As DataTableReader

        dr = _connection.ConsultaBD_DataTableReader(sql)
        ' Only the first row counts; with no rows, or a DBNull in the field, the result is an
        ' empty string.
        If dr.Read Then


            strvalor = IIf(IsDBNull(dr.Item(StringTable.GetText(12936))), "", dr.Item(StringTable.GetText(12936)))

        End If

        dr.Close()

        Return strvalor

    End Function

    Public Sub EscribirTeclado(ByVal tecla As Object)
        'COMPROBAMOS QUE SE HA PULSADO EN UN BOTON, EN EL CAMPO 'ETIQUETA' PONDREMOS LO QUE QUEREMOS ESCRIBIR
        Dim boton As Button = CType(tecla, Button)

        ' The button whose caption matches this text writes nothing from this method.
        If boton.Text = StringTable.GetText(7042) Then
            'Esta tecla la gestionamos por separado
        Else
            'Obtenemos el codigo ASCII del caracter pulsado
            'En el campo TAG de los botones hay que poner el caracter a escribir. 
            'Si es un caracter ASCII valido nos muestra ese caracter
            'Si no es un caracter ASCII valido nos muestra el último caracter del campo TAG del botón
            'que se supone que es por donde va las letras acentuadas
            Dim tecl As Integer

            If Not _activeTextBox Is Nothing Then
                ' When the whole text is selected, the next key replaces it: with "abc" fully
                ' selected, pressing "x" leaves "x".
                If _activeTextBox.SelectionLength = _activeTextBox.Text.Length Then
                    _activeTextBox.Text = ""
                End If
                _activeTextBox.SelectionStart = _activeTextBox.Text.Length   'Poner el cursor al final
                ' Tags longer than one character name special keys, mapped to Backspace or Space;
                ' one-character tags are written as that character.
                If CallByName(boton.Tag, StringTable.GetText(8678), CallType.Get) > 1 Then
                    'Secuencias extendidas de teclado
                    If boton.Tag = StringTable.GetText(6765) Then
                        tecl = Keys.Back
                    ElseIf boton.Tag = StringTable.GetText(6695) Then
                        tecl = Keys.Space
                    End If

                Else
                    'Secuencias 1 caracter
                    Dim car As Char
                    car = boton.Tag

                    Select Case _activeTextBox.Name
                        Case StringTable.GetText(12949)
                            ' solo char numero
                            car = _checker.textoSoloNumeros(CChar(boton.Tag))

                    End Select


                    ' tecl holds a character code, so comparing it with Keys.Back (8) and
                    ' Keys.Enter (13) works because those Keys values equal the matching character
                    ' codes.
                    tecl = Asc(car)
                End If
                'Escribir la tecla
                On Error Resume Next
                ' Read-only boxes ignore the keypad.
                If Not _activeTextBox.ReadOnly Then
                    ' Backspace on an empty box does nothing; otherwise the last character goes,
                    ' so "ab" becomes "a".
                    If tecl = Keys.Back And Len(_activeTextBox.Text) > 0 Then
                        _activeTextBox.Text = _activeTextBox.Text.Substring(0, Len(_activeTextBox.Text) - 1)
                    ElseIf tecl <> Keys.Back And tecl <> Keys.Enter Then
                        ' Any other code except Enter is appended as its character, so a Tag of
                        ' "7" gives Asc 55 and appends "7".
                        _activeTextBox.Text = _activeTextBox.Text & Chr(tecl)
                    End If
                End If
                ' Restores normal error handling, so only errors from the write step above are
                ' ignored.
                On Error GoTo 0

            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves every keypad button; the clicked button arrives as sender and its Tag
    ''' decides what is written.
    ''' </summary>
    Private Sub HandleKeypadClick(sender As Object, e As EventArgs) Handles Button32.Click, ButtonZero.Click, Button33.Click, ButtonClearEntry.Click, Button12.Click, _
        Button11.Click, Button13.Click, Button10.Click, Button14.Click, Button9.Click, Button15.Click, Button8.Click, Button16.Click, Button7.Click, _
        Button17.Click, Button6.Click, Button18.Click, Button5.Click, _
        Button21.Click, Button22.Click, Button34.Click, Button35.Click, Button36.Click, Button2.Click, Button20.Click, Button23.Click, KeypadKey8.Click, _
        Button24.Click, KeypadKey9.Click, Button25.Click, KeypadKey6.Click, Button26.Click, KeypadKey5.Click, Button27.Click, KeypadKey4.Click, Button28.Click, KeypadKey1.Click, _
        Button29.Click, KeypadKey2.Click, Button30.Click, KeypadKey3.Click, Button31.Click, Button19.Click, KeypadKey7.Click

        EscribirTeclado(sender)

    End Sub

    Private Sub EmptyHandlerOne(sender As Object, e As EventArgs)

    End Sub

    Private Sub EmptyHandlerTwo(sender As Object, e As EventArgs)

    End Sub

    Private Sub EmptyHandlerThree(sender As Object, e As EventArgs)

    End Sub

    Private Sub EmptyHandlerFour(sender As Object, e As EventArgs)

    End Sub

    Private Sub AcceptEmail(sender As Object, e As EventArgs) Handles btnAceptar.Click

        ' Empty text shows a message and leaves the form open.
        If txtCorreo.Text.Length > 0 Then
            If IsValidEmail(txtCorreo.Text) Then
                ' Stores the address only when it is not already present, so accepting the same
                ' address twice adds one row; single quotes are doubled, so o'neil is sent as
                ' o''neil inside the quoted value.
                If Not EmailExists(txtCorreo.Text) Then

                    Dim ai As Integer = _connection.GrabacionBD(StringTable.GetText(12982) & Replace(txtCorreo.Text, "'", "''") & StringTable.GetText(13071))

                End If

                ' The form closes with OK whether or not a row was inserted; an invalid address
                ' leaves it open, with the message already shown by IsValidEmail.
                Me.DialogResult = DialogResult.OK
                Me.Close()

            End If
        Else
            Dim ok As MsgBoxResult = MsgBox(StringTable.GetText(13076), vbInformation, StringTable.GetText(13125))
        End If

    End Sub

    ''' <summary>
    ''' True when the lookup query returns at least one row for the given address.
    ''' </summary>
    Private Function EmailExists(ByVal mEmail As String) As Boolean

        Dim busc As Boolean = False

        Dim dr As DataTableReader

        dr = _connection.ConsultaBD_DataTableReader(StringTable.GetText(13160) & Replace(mEmail, "'", "''") & StringTable.GetText(13245))
        If dr.Read Then
            busc = True
        End If

        dr.Close()

        Return busc

    End Function

    ''' <summary>
    ''' Accepts text that has something before and after the first occurrence of one separator, and
    ''' whose part after it has something before and after the first occurrence of a second
    ''' separator; only the first two pieces of each split are examined.
    ''' </summary>
    Private Function IsValidEmail(ByVal mEmail As String) As Boolean

        Dim debeser As Boolean = False

        If mEmail.Length > 0 Then

            If mEmail.Contains(StringTable.GetText(6927)) Then

                Dim campo1 As String = Split(mEmail, StringTable.GetText(6927))(0)
                Dim campo2 As String = Split(mEmail, StringTable.GetText(6927))(1)

                If campo1.Length > 0 And campo2.Length > 0 Then

                    If campo2.Contains(StringTable.GetText(13248)) Then

                        If Split(campo2, StringTable.GetText(13248))(0).Length > 0 And Split(campo2, StringTable.GetText(13248))(1).Length > 0 Then
                            debeser = True

                        End If

                    End If

                End If

            End If

        End If
        ' The message is shown here on failure, so AcceptEmail does not show one of its own for an
        ' invalid address.
        If Not debeser Then
            Dim ok As MsgBoxResult = MsgBox(StringTable.GetText(13251), vbInformation, StringTable.GetText(13356))
        End If

        Return debeser

    End Function

End Class

' Runs a password change with a security question (a date plus a text answer) for the form, moving
' the user between panels by showing and hiding them. Load opens the connection, and
' PantallaInicial reads the operator code and chooses the first panel. cmdAceptar checks the old
' password and the new one, then shows Panel2. cmdAceptarFin either checks the stored answer and
' shows the password (when _isLoaded is set) or saves the password and the answer. The on-screen
' keyboard writes into whichever text box last took focus, which is held in _activeTextBox.
Imports System.Data.OleDb
Imports UtilidadesNet

Partial Public Class frm_CambioPWDireccion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the ESTADO_DATOS_MIGRACION row: a value of "False" or "True" both set _isBusy and copy
    ''' notas into _migrationValue, while null or empty clear them.
    ''' </summary>
    Public Sub CargarDatosMigracion()

        Dim ResultadoTabla As DataTableReader
        Dim Consultadia As String


        ' Defaults are reset before the query, so a missing row or any other VALOR leaves the form
        ' not busy with an empty value.
        _migrationValue = ""
        _isBusy = False


        Consultadia = "SELECT * FROM CONFIGURACION WHERE nombre='ESTADO_DATOS_MIGRACION'"

        ResultadoTabla = _connection.ConsultaBD_DataTableReader(Consultadia)

        If ResultadoTabla.Read = True Then
            If IsDBNull(ResultadoTabla.Item("VALOR")) Then
                _isBusy = False
                _migrationValue = ""
            Else
                If ResultadoTabla.Item("VALOR") = "" Then
                    _isBusy = False
                    _migrationValue = ""
                End If
                If ResultadoTabla.Item("VALOR") = "False" Then
                    _isBusy = True
                    _migrationValue = ResultadoTabla.Item("notas")
                End If
                If ResultadoTabla.Item("VALOR") = "True" Then
                    _isBusy = True
                    _migrationValue = ResultadoTabla.Item("notas")
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Both cancel buttons clear _instance before closing; FormClosing clears it too, so every
    ''' closing path drops the reference.
    ''' </summary>
    Private Sub HandleExitClick(sender As Object, e As EventArgs) Handles cmdCancelar.Click, cmdCancelar2.Click

        _instance = Nothing
        Me.Close()

    End Sub

    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        _instance = Nothing
    End Sub

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The connection must exist before PantallaInicial, because CargarDatosIniciales queries
        ' through it.
        _connection = New ConexionNet(_dbConnection)

        PantallaInicial()

        PanelTeclado.BackColor = PanelFondo.BackColor
        LineaHorizontal1.ColorLinea = _colorer.ObtenerColor_Barras

    End Sub

    Sub PantallaInicial()
        CargarDatosIniciales()

        'Limitamos el Año
        numAnyo.Maximum = Date.Now.Year()

        ' With _isLoaded set, the form opens straight on Panel2, placed where Panel1 sits, and
        ' hides the recall button.
        If _isLoaded Then
            lblTitulo2.Location = lblTitulo.Location
            lblTitulo.Visible = False
            lblTitulo2.Visible = True

            cmdRecuerdaPW.Visible = False
            Panel2.Location = Panel1.Location
            Panel1.Visible = False
            Panel2.Visible = True
        End If

        ' Keeps the bottom separator 20 pixels above the bottom of the working area; a working
        ' height of 1040 and a separator height of 10 give Top 1010.
        SeparacionInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionInferior.Size.Height - 20
        lblTitulo.Left = PictureBox4.Left + PictureBox4.Width
    End Sub

    Sub CargarDatosIniciales()

        Dim resultado As DataTableReader
        ' Each single quote in _machineKey is doubled so the name stays inside the SQL literal,
        ' turning O'Neil into O''Neil.
        Dim sql As String = "SELECT CsOperario FROM usuario WHERE nombre = '" & Replace(_machineKey, "'", "''") & "'"

        resultado = _connection.ConsultaBD_DataTableReader(sql)

        ' When no user row matches, _recordId keeps whatever value it had before.
        If resultado.Read Then
            _recordId = resultado("CsOperario")
        End If

    End Sub

    Private Sub HandleUnusedClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub ClearOldPassword()

        txtPWAnt.Text = ""
    End Sub

    ''' <summary>
    ''' The focused box is remembered so that EscribirTeclado knows where keyboard presses go.
    ''' </summary>
    Private Sub HandleTextBoxEnter(sender As Object, e As EventArgs) Handles txtPwConf.GotFocus, txtPwNueva.GotFocus, txtPWAnt.GotFocus, txtApellidoMadre.GotFocus
        _activeTextBox = CType(sender, TextBox)
        sender.BackColor = _colorer.ObtenerColor_Foco
    End Sub

    Private Sub HandleTextBoxLeave(sender As Object, e As EventArgs) Handles txtPwConf.LostFocus, txtPwNueva.LostFocus, txtPWAnt.LostFocus, txtApellidoMadre.LostFocus
        sender.BackColor = _colorer.ObtenercolorTextBox
    End Sub

    ''' <summary>
    ''' The old password must equal DesencryptarCN_PW() and the two new entries must match before
    ''' Panel2 appears; nothing is saved here, because SavePassword runs later from
    ''' HandleVerifyClick.
    ''' </summary>
    Private Sub HandleChangePasswordClick(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        If txtPWAnt.Text = DesencryptarCN_PW() Then
            If txtPwNueva.Text = txtPwConf.Text Then
                Panel2.Location = Panel1.Location

                Panel1.Visible = False
                Panel2.Visible = True
            Else
                MsgBox("CONTRASEÑA_OLD_NEW_LISTO", MsgBoxStyle.Information, "Aviso Segurida")
                txtPwNueva.Text = ""
                txtPwConf.Text = ""
                txtPwNueva.Focus()
            End If
        Else
            MsgBox("CONTRASEÑA_ERRONEA_CAJA_MADRE", MsgBoxStyle.Information, "Aviso Segurida")

            txtPWAnt.Text = ""
            txtPwNueva.Text = ""
            txtPwConf.Text = ""
            txtPWAnt.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Builds the date from three numeric controls; an impossible day such as 30 February makes the
    ''' Date constructor throw, which is caught and shown as a message.
    ''' </summary>
    Private Sub HandleVerifyClick(sender As Object, e As EventArgs) Handles cmdAceptarFin.Click
        Dim Error1 = False
        Dim Fecha1 As Date = Date.Now
        Try
            Fecha1 = New Date(Convert.ToInt32(numAnyo.Value), Convert.ToInt32(numMes.Value), Convert.ToInt32(numDia.Value))
        Catch ex As Exception
            Error1 = True
            MsgBox("FECHA_NO_VALIDA_INTRODUCCIDA")
        End Try

        If Error1 = False Then
            If txtApellidoMadre.Text.Length > 0 Then
                If _isLoaded Then
                    ' The date is formatted as yyyy-MM-dd, for example 1980-03-07, which is the
                    ' same shape SaveSecurityAnswer stores.
                    If CheckSecurityAnswer(Format(Fecha1, "yyyy-MM-dd"), txtApellidoMadre.Text) Then
                        Panel4.Location = Panel1.Location
                        Panel1.Visible = False
                        Panel2.Visible = False
                        Panel3.Visible = False
                        Panel4.Visible = True
                        cmdRecuerdaPW.Visible = False

                        txtPWRecordatorio.Text = DesencryptarCN_PW()
                    Else
                        panelError.Top = Label9.Top
                        panelError.Left = 5
                        panelError.Visible = True
                    End If

                Else
                    ' Saves the password from the earlier step first, then the date and answer
                    ' pair, and after that shows Panel3.
                    SavePassword()
                    SaveSecurityAnswer(Format(Fecha1, "yyyy-MM-dd"), txtApellidoMadre.Text)
                    Panel3.Location = Panel1.Location
                    Panel1.Visible = False
                    Panel2.Visible = False
                    Panel3.Visible = True
                End If

            Else
                Dim pito As MsgBoxResult = MsgBox("DESCONOCE_DATOS_RESET", MsgBoxStyle.OkOnly)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Updates the PWDIR row if one exists and inserts it otherwise, then writes the same value to
    ''' CONFIGURACION_CORTA with an empty condition argument.
    ''' </summary>
    Private Sub SavePassword()
        Dim Sql As String = "SELECT * FROM CONFIGURACION WHERE nombre='PWDIR'"
        Dim ResultadoTablas As DataTableReader

        ResultadoTablas = _connection.ConsultaBD_DataTableReader(Sql)
        If ResultadoTablas.Read Then
            _connection.Update_BD_Local("CONFIGURACION", "SET VALOR='" & Replace(Me.txtPwNueva.Text, "'", "''") & "'", "", False, "nombre='PWDIR'", False, "", "", "", -1L)
        Else
            Dim Insert = _connection.GrabacionBD("INSERT INTO CONFIGURACION (nombre,valor) VALUES ('PWDIR','" & Replace(Me.txtPwNueva.Text, "'", "''") & "')")
        End If

        Dim caa = _connection.Update_BD_Local("CONFIGURACION_CORTA", "SET VALOR='" & Replace(txtPwNueva.Text, "'", "''") & "'", "", False, "", False, "", "", "", -1L)

    End Sub
    ''' <summary>
    ''' Stores the date and the answer joined by "|", as in "1980-03-07|garcia", in the PWDIRFECHA
    ''' row, updating it or inserting it as needed.
    ''' </summary>
    Private Sub SaveSecurityAnswer(ByVal VFe As String, ByVal Madre As String)
        Dim Sql As String = "SELECT * FROM CONFIGURACION WHERE nombre='PWDIRFECHA'"
        Dim ResultadoTablas As DataTableReader

        ResultadoTablas = _connection.ConsultaBD_DataTableReader(Sql)
        If ResultadoTablas.Read Then
            _connection.Update_BD_Local("CONFIGURACION", "SET VALOR='" & Replace(VFe, "'", "''") & "|" & Replace(Madre, "'", "''") & "'", "", False, "nombre='PWDIRFECHA'", False, "", "", "", -1L)
        Else
            Dim Insert = _connection.GrabacionBD("INSERT INTO CONFIGURACION (nombre,valor) VALUES ('PWDIRFECHA','" & Replace(VFe, "'", "''") & "|" & Replace(Madre, "'", "''") & "')")
        End If

    End Sub

    Private Sub HandleEmptyEvent(sender As Object, e As EventArgs) Handles txtPWAnt.TextChanged

    End Sub

    ''' <summary>
    ''' Setting _isLoaded switches HandleVerifyClick from saving the answer to checking it.
    ''' </summary>
    Private Sub HandleSkipClick(sender As Object, e As EventArgs) Handles cmdRecuerdaPW.Click
        _isLoaded = True
        Panel2.Location = Panel1.Location
        Panel1.Visible = False
        Panel2.Visible = True
    End Sub

    ''' <summary>
    ''' Lower-cases both sides, so "1980-03-07|GARCIA" matches a stored "1980-03-07|garcia"; when no
    ''' PWDIRFECHA row exists the result is False.
    ''' </summary>
    Private Function CheckSecurityAnswer(ByVal VFe As String, ByVal Madre As String) As Boolean
        Dim TodoBien As Boolean = False
        Dim Sql As String = "SELECT * FROM CONFIGURACION WHERE nombre='PWDIRFECHA'"
        Dim TR_Querys_Sum_EST As DataTableReader
        TR_Querys_Sum_EST = _connection.ConsultaBD_DataTableReader(Sql)
        If TR_Querys_Sum_EST.Read Then

            If LCase(TR_Querys_Sum_EST("valor").ToString) = LCase(VFe & "|" & Madre) Then
                TodoBien = True
            End If
        End If
        Return TodoBien
    End Function

    Private Sub HandleErrorHide(sender As Object, e As EventArgs) Handles Button1.Click
        panelError.Visible = False
    End Sub


    Private Sub HandleCancelClick(sender As Object, e As EventArgs) Handles bt_salir.Click
        _instance = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every on-screen key routes through EscribirTeclado, using the button's Tag as the key.
    ''' </summary>
    Private Sub HandleKeyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_8.Click, Button24.Click, bt_9.Click, Button25.Click, bt_6.Click, Button26.Click, bt_5.Click, Button27.Click, ActionButtonFour.Click, Button28.Click, ActionButtonOne.Click, ActionButtonTwo.Click, ActionButtonThree.Click, ActionButtonSevenAlt.Click, Button32.Click, ActionButtonZero.Click, Button33.Click, ActionButtonCe.Click, Button11.Click, Button13.Click, Button10.Click, Button14.Click, Button9.Click, Button15.Click, Button16.Click, Button17.Click, Button5.Click, Button2.Click, Button21.Click, Button22.Click, Button34.Click, Button35.Click, Button36.Click, Button23.Click, Button29.Click, Button30.Click, Button31.Click, Button12.Click, Button8.Click, Button7.Click, Button6.Click, Button18.Click, Button19.Click, Button20.Click
        EscribirTeclado(sender)

    End Sub

    ''' <summary>
    ''' A one-character Tag adds that character's Asc code, "BackSpace" maps to 8 and "Space" to 32.
    ''' Backspace removes the last character, for example "abc" becomes "ab", and any other code
    ''' except 13 is appended as Chr(v). Read-only boxes are left unchanged.
    ''' </summary>
    Public Sub EscribirTeclado(ByVal tecla As Object)
        Dim v As Integer
        If _activeTextBox IsNot Nothing Then
            ' When the whole text is selected, as often happens on entering a box, the first key
            ' press replaces it instead of appending to it.
            If _activeTextBox.SelectionLength = _activeTextBox.Text.Length Then _activeTextBox.Text = ""
            _activeTextBox.SelectionStart = _activeTextBox.Text.Length
            Dim Clave As Button = CType(tecla, Button)


            If Clave.Tag.Length > 1 Then
                If Clave.Tag = "BackSpace" Then
                    v = 8
                Else
                    If Clave.Tag = "Space" Then
                        v = 32
                    End If
                End If
            Else
                Dim c As Char = CChar(Clave.Tag)
                v = Asc(c)
            End If


            ' Errors while editing the box are skipped until On Error GoTo 0 switches the handling
            ' off again.
            On Error Resume Next
            If _activeTextBox.ReadOnly = False Then
                If v = 8 And Len(_activeTextBox.Text) > 0 Then
                    _activeTextBox.Text = _activeTextBox.Text.Substring(0, Len(_activeTextBox.Text) - 1)
                Else
                    If v <> 8 And v <> 13 Then _activeTextBox.Text = _activeTextBox.Text & Chr(v)
                End If
            End If
            On Error GoTo 0
        End If

    End Sub

End Class

' Manages zones in a touch-screen form. Zones are read from the local database into a panel of
' colored buttons, and picking one loads its name and its kitchen-or-bar setting into the edit
' fields. The new and modify buttons switch the form into an edit mode that accept or cancel ends,
' and delete asks for confirmation. _zoneId, _zoneLabel, _displayColumns and _pendingAction carry
' the selection and the pending operation between these handlers. _connectionHelper is created on
' load and must exist before any query runs, and PantallaInicial returns the form to browse mode
' after each operation.
Imports Lookup
Imports PanelTactil2017
Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits Form

    Private Sub FormLoaded(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The helper must be built first, because PantallaInicial and every later handler query
        ' through _connectionHelper.
        _connectionHelper = New ConexionNet(_databaseConnection)

        ' When the uppercased database name contains the pooled text, an update runs with 6
        ' appended to the same pooled filter prefix that the delete and modify paths append the
        ' zone id to.
        If _databaseName.ToUpper.Contains(StringPool.ReadString(32)) Then
            _connectionHelper.Update_BD_Local(StringPool.ReadString(49), StringPool.ReadString(60), "", False, StringPool.ReadString(79) & 6, False, "", "", "", -1)
        End If

        ' The keypad panel copies the background color after the screen is rebuilt, so it blends
        ' with the form.
        PantallaInicial()
        PanelTeclado.BackColor = PanelFondo.BackColor
        LineaHorizontal1.ColorLinea = color_barra

    End Sub

    ''' <summary>
    ''' Resets to browse mode: clears the fields, reloads the zone buttons, reloads the selected
    ''' zone (zone 1 when none is set), shows only new, modify and delete, and locks the fields.
    ''' </summary>
    Public Sub PantallaInicial()
        limpiarcajas()

        cargarzonas()
        cargardatoszonaseleccionado()

        bt_aceptar.Visible = False
        bt_cancelar.Visible = False
        cmdeliminar.Visible = True
        cmdmodificar.Visible = True
        cmdnuevo.Visible = True
        deshabilitardatos()
        ' Anchors the separator 20 pixels above the bottom of the working area. For example, a
        ' working height of 1040 and a separator height of 20 give Top = 1000.
        SeparacionInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionInferior.Size.Height - 20
        colorcajatexto()
    End Sub


    Public Sub colorcajatexto()
    End Sub

    Public Sub limpiarcajas()
        ' Bar is the default choice, matching the rule elsewhere that any _displayColumns value
        ' other than 1 means bar.
        txt_nombre.Text = "" : CheckBox_cocina.Checked = False : CheckBox_barra.Checked = True
    End Sub
    Public Sub deshabilitardatos()
        txt_nombre.Enabled = False : CheckBox_barra.Enabled = False : CheckBox_cocina.Enabled = False
    End Sub

    Public Sub habilitardatos()
        txt_nombre.Enabled = True : CheckBox_barra.Enabled = True : CheckBox_cocina.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds one panel object per zone row and hands the whole list to PanelTactil_zona at once.
    ''' Each button's click is wired to objPanel_zona_Click.
    ''' </summary>
    Public Sub cargarzonas()
        Dim lst As New List(Of Object)
        Dim sql = StringPool.ReadString(98)
        Dim i As Integer = 1

        Dim datos As Data.DataTableReader = _connectionHelper.ConsultaBD_DataTableReader(sql)
        While datos.Read
            Dim objPanel_zona As New ObjetoPanel()
            ' Valor keeps the zone key, which the click handler later turns into _zoneId.
            objPanel_zona.Valor = datos(StringPool.ReadString(434))
            objPanel_zona.FuenteLabel = New Font(StringPool.ReadString(447), 16, FontStyle.Bold)
            objPanel_zona.AlineacionTextoLabel = ContentAlignment.TopCenter
            objPanel_zona.TextoBoton = CStr(datos(StringPool.ReadString(462)))
            objPanel_zona.FuenteTextoBoton = New Font(StringPool.ReadString(447), 12, FontStyle.Bold)
            Dim ColorPanel = obtenerColor(i)
            ' Alpha is forced to 255, so the buttons are fully opaque whatever alpha the integer
            ' carries.
            objPanel_zona.ColorBoton = Color.FromArgb(255, Color.FromArgb(ColorPanel))
            objPanel_zona.ColorMarcoBoton = color_marcoboton
            AddHandler objPanel_zona.ClickBoton, AddressOf Me.objPanel_zona_Click
            lst.Add(objPanel_zona)

            ' The color index cycles through 1 to 4. For six zones, the buttons get colors 1, 2,
            ' 3, 4, 1, 2.
            i += 1
            If i >= 5 Then
                i = 1
            End If
        End While
        datos.Close()

        PanelTactil_zona.MostrarLista(lst)
        PanelTactil_zona.ColorActivado = False
    End Sub


    ''' <summary>
    ''' Maps the cycle index to an ARGB integer for Color.FromArgb. An index outside 1 to 4 keeps
    ''' the initial value, which is the same as case 1.
    ''' </summary>
    Public Function obtenerColor(ByVal i As Integer) As Integer
        Dim resultado As Integer = -32768

        Select Case i
            Case 1
                resultado = -32768
            Case 2
                resultado = -16744448
            Case 3
                resultado = -65408
            Case 4
                resultado = -16744193
        End Select

        Return resultado
    End Function

    ''' <summary>
    ''' Stores the picked zone's key and label, then fills the check boxes and the name from its
    ''' row. A null flag falls back to a pooled default, and a flag of 1 selects kitchen.
    ''' </summary>
    Public Sub objPanel_zona_Click(sender As Object, contenedor As ObjetoPanel) Handles objPanel_zona.ClickBoton
        _zoneId = CStr(contenedor.Valor)
        _zoneLabel = contenedor.TextoLabel

        Dim sql = StringPool.ReadString(475) & _zoneId
        Dim datos As Data.DataTableReader = _connectionHelper.ConsultaBD_DataTableReader(sql)
        While datos.Read
            _displayColumns = IIf(IsDBNull(datos(StringPool.ReadString(544))), StringPool.ReadString(553), datos(StringPool.ReadString(544)))
            If _displayColumns = 1 Then
                CheckBox_cocina.Checked = True : CheckBox_barra.Checked = False
            Else
                CheckBox_cocina.Checked = False : CheckBox_barra.Checked = True
            End If

            txt_nombre.Text = IIf(IsDBNull(datos(StringPool.ReadString(462))), StringPool.ReadString(556), (datos(StringPool.ReadString(462))))
        End While
        datos.Close()

        ' Runs the zone query again, which re-fills the same fields and also moves focus and
        ' highlight to the name box.
        cargardatoszonaseleccionado()

    End Sub

    Public Sub cargardatoszonaseleccionado()


        ' An empty selection falls back to zone 1, so the first screen always shows a zone.
        If _zoneId = "" Then : _zoneId = 1 : End If

        Dim sql As String = StringPool.ReadString(559) & _zoneId & ""

        Dim datos As Data.DataTableReader = _connectionHelper.ConsultaBD_DataTableReader(sql)
        While datos.Read

            _displayColumns = datos(StringPool.ReadString(544))

            ' A flag of 1 means kitchen. Any other value means bar, which is the reverse of how
            ' bt_aceptar stores 1 and 2.
            If _displayColumns = 1 Then
                CheckBox_cocina.Checked = True : CheckBox_barra.Checked = False
            Else
                CheckBox_cocina.Checked = False : CheckBox_barra.Checked = True
            End If

            txt_nombre.Text = IIf(IsDBNull(datos(StringPool.ReadString(462))), StringPool.ReadString(556), (datos(StringPool.ReadString(462))))
        End While
        datos.Close()

        txt_nombre.Focus()
        txt_nombre.BackColor = color_resalto
    End Sub

    ''' <summary>
    ''' Clearing _defaultInstance before closing means the next use of the default instance gets a
    ''' fresh form.
    ''' </summary>
    Private Sub ExitForm(sender As Object, e As EventArgs) Handles bt_salir.Click
        _defaultInstance = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enters insert mode. Accept takes the exit button's place and cancel takes the delete
    ''' button's place, and _pendingAction records the insert tag that bt_aceptar checks.
    ''' </summary>
    Private Sub BeginNewZone(sender As Object, e As EventArgs) Handles cmdnuevo.Click
        limpiarcajas()
        habilitardatos()
        bt_aceptar.Visible = True : bt_cancelar.Visible = True
        cmdnuevo.Visible = False : cmdeliminar.Visible = False : cmdmodificar.Visible = False
        bt_aceptar.Top = bt_salir.Top
        bt_cancelar.Top = cmdeliminar.Top
        bt_cancelar.Left = cmdeliminar.Left
        bt_aceptar.Left = bt_salir.Left
        ' This pooled tag must match the one bt_aceptar compares against, or accept does nothing.
        _pendingAction = StringPool.ReadString(628)
        colorcajatexto()
        txt_nombre.Focus()
        txt_nombre.BackColor = color_foco
    End Sub

    Private Sub BeginEditZone(sender As Object, e As EventArgs) Handles cmdmodificar.Click
        ' Zone ids up to 5 only get the pooled message and never enter edit mode.
        If _zoneId > 5 Then    'sin k modifique los criterios
            habilitardatos()
            bt_aceptar.Visible = True : bt_cancelar.Visible = True
            cmdnuevo.Visible = False : cmdeliminar.Visible = False : cmdmodificar.Visible = False
            bt_aceptar.Top = bt_salir.Top
            bt_cancelar.Top = cmdeliminar.Top
            bt_cancelar.Left = cmdeliminar.Left
            bt_aceptar.Left = bt_salir.Left
            _pendingAction = StringPool.ReadString(639)
            colorcajatexto()
            txt_nombre.Focus()
            txt_nombre.BackColor = color_resalto
        Else
            Dim result = MsgBox(StringPool.ReadString(658), vbOKOnly)
        End If
    End Sub


    ''' <summary>
    ''' Deletion needs a zone id other than 1 and above 5, plus an OK on the confirmation box. Every
    ''' path ends by selecting zone 1 and rebuilding the screen.
    ''' </summary>
    Private Sub ConfirmDeleteZone(sender As Object, e As EventArgs) Handles cmdeliminar.Click
        Dim respuesta As String
        Dim Sql As String = ""
        Dim Mensaje As String = ""
        If (_zoneId <> 1) Then
            If (_zoneId > 5) Then  'sin k elimine los criterios
                _selectedItem = True
                ' The removal runs as an update through Update_BD_Local with this fragment
                ' carrying the literal 1, filtered by the zone id.
                Sql = Sql & StringPool.ReadString(721) & 1 & StringPool.ReadString(736)

                respuesta = MsgBox(StringPool.ReadString(739) & _zoneLabel & StringPool.ReadString(806), MsgBoxStyle.OkCancel)

                ' MsgBoxResult.Ok is 1, so Cancel skips the database call.
                If respuesta = 1 Then
                    Dim result2 As Integer = _connectionHelper.Update_BD_Local(StringPool.ReadString(49), Sql, "", False, StringPool.ReadString(79) & _zoneId, False, "", "", "", -1)
                End If

                PantallaInicial()
            Else
                MsgBox(StringPool.ReadString(835), vbOKOnly)
                PantallaInicial()
                deshabilitardatos()
            End If
        Else
            Dim result = MsgBox(StringPool.ReadString(835), vbOKOnly)
            PantallaInicial()
            deshabilitardatos()
        End If

        _zoneId = 1
        PantallaInicial()
    End Sub

    Private Sub CancelEdit(sender As Object, e As EventArgs) Handles bt_cancelar.Click
        PantallaInicial()
        deshabilitardatos()
    End Sub

    ''' <summary>
    ''' Dispatches on _pendingAction. The insert branch runs only when ValidateName reports no
    ''' problem, and the modify branch repeats the delete path's rule of an id other than 1 and
    ''' above 5.
    ''' </summary>
    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
        Dim Sql As String = ""
        Dim Insertar As Boolean = False
        Dim Iniciales As String = ""
        Dim Correo As String = ""
        Dim Telefono As String = ""
        Dim Movil As String = ""
        Dim predeterminado As Boolean = CBool(StringPool.ReadString(896))
        Dim Update As Boolean = CBool(StringPool.ReadString(896))
        Dim Mensaje As String = ""


        If _pendingAction = StringPool.ReadString(628) Then

            If ValidateName() = False Then

                If (CheckBox_barra.Checked = True) Then
                    ' The stored flag is 2 for bar and 1 for kitchen.
                    _displayColumns = 2
                Else
                    _displayColumns = 1
                End If

                txt_nombre.Text = IIf(IsDBNull(txt_nombre.Text), StringPool.ReadString(556), (txt_nombre.Text))


                ' The new key is taken before the insert and later becomes the selected zone, so
                ' the reload shows the new row.
                Dim maxValue As Long = ObtenerCodigoZonas()


                Sql = StringPool.ReadString(905) & CStr(maxValue) & StringPool.ReadString(736)
                ' Doubling single quotes keeps the name inside its SQL literal. For example,
                ' O'Neil becomes O''Neil.
                Sql = Sql & StringPool.ReadString(920) & txt_nombre.Text.Replace("'", "''") & StringPool.ReadString(736)
                Sql = Sql & StringPool.ReadString(935) & CStr(_displayColumns) & StringPool.ReadString(736)
                Sql &= StringPool.ReadString(946)

                _connectionHelper.Insert_BD_Local(StringPool.ReadString(965), Sql, "", False, "")

                Dim result As MsgBoxResult = MsgBox(StringPool.ReadString(976), vbOKOnly)
                ' Selecting the new key first makes PantallaInicial load the zone that was just
                ' inserted.
                _zoneId = maxValue

                PantallaInicial() : bt_aceptar.Visible = False : bt_cancelar.Visible = False
                cmdnuevo.Visible = True : cmdeliminar.Visible = True : cmdmodificar.Visible = True
            End If

        End If

        If _pendingAction = StringPool.ReadString(639) Then
            If (_zoneId <> 1) Then
                If (_zoneId > 5) Then    'sin k modifique los criterios
                    If (CheckBox_barra.Checked = True) Then
                        _displayColumns = 2
                    Else
                        _displayColumns = 1
                    End If

                    txt_nombre.Text = IIf(IsDBNull(txt_nombre.Text), StringPool.ReadString(556), (txt_nombre.Text))

                    Sql = StringPool.ReadString(920) & txt_nombre.Text.Replace("'", "''") & StringPool.ReadString(736)
                    Sql = Sql & StringPool.ReadString(935) & CStr(_displayColumns) & StringPool.ReadString(736)

                    ' The filter ends with a pooled suffix after the zone id, unlike the delete
                    ' path.
                    Dim result As Integer = _connectionHelper.Update_BD_Local(StringPool.ReadString(49), Sql, "", False, StringPool.ReadString(79) & _zoneId & StringPool.ReadString(556), False, "", "", "", -1)

                    Dim result3 As MsgBoxResult = MsgBox(StringPool.ReadString(1047), vbOKOnly)
                    bt_aceptar.Visible = False : bt_cancelar.Visible = False
                    cmdnuevo.Visible = True : cmdmodificar.Visible = True : cmdeliminar.Visible = True
                    colorcajatexto()
                    txt_nombre.Focus()
                    txt_nombre.BackColor = color_resalto

                    ' The selected zone is reloaded before the button list, so the fields show the
                    ' saved values and the buttons show the new name.
                    cargardatoszonaseleccionado() : cargarzonas()

                    deshabilitardatos()

                Else
                    Dim result As MsgBoxResult = MsgBox(StringPool.ReadString(1122), vbOKOnly)
                    PantallaInicial()
                    deshabilitardatos()
                End If
            Else
                Dim result As MsgBoxResult = MsgBox(StringPool.ReadString(1122), vbOKOnly)
                PantallaInicial()
                deshabilitardatos()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads one aggregate row. If the first pooled column is null or 0 the key is 1, otherwise it
    ''' is the second column plus 1. For example, 3 and 7 give 8, and a null second column gives 1.
    ''' </summary>
    Public Function ObtenerCodigoZonas() As Long
        Dim maxValue As Long = 1
        Dim datos As Data.DataTableReader = _connectionHelper.ConsultaBD_DataTableReader(StringPool.ReadString(1185))
        If datos.Read Then
            Dim maxIDArticulo As Long = CLng(IIf(IsDBNull(datos(StringPool.ReadString(1304))), 0, datos(StringPool.ReadString(1304))))
            If maxIDArticulo > 0 Then
                maxValue = CLng(IIf(IsDBNull(datos(StringPool.ReadString(1317))), 1, datos(StringPool.ReadString(1317)) + 1))
            End If
        End If
        datos.Close()
        Return maxValue
    End Function

    ''' <summary>
    ''' Returns True when the name is empty, meaning invalid. An empty name shows the pooled
    ''' message, returns True, and the caller skips the insert.
    ''' </summary>
    Private Function ValidateName() As Boolean
        Dim resultado As Boolean = False
        If txt_nombre.Text.Length > 0 Then
        Else
            MsgBox(StringPool.ReadString(1330), MsgBoxStyle.Information, StringPool.ReadString(1409))
            resultado = True
            txt_nombre.Focus()
            txt_nombre.BackColor = color_foco
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' The two boxes act like radio buttons: a click always leaves exactly one checked.
    ''' </summary>
    Private Sub SelectKitchen(sender As Object, e As EventArgs) Handles CheckBox_cocina.Click
        CheckBox_barra.Checked = False : CheckBox_cocina.Checked = True
    End Sub

    Private Sub SelectBar(sender As Object, e As EventArgs) Handles CheckBox_barra.Click
        CheckBox_barra.Checked = True : CheckBox_cocina.Checked = False
    End Sub


    Private Sub ClearPanelReference(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        _defaultInstance = Nothing

    End Sub

    ''' <summary>
    ''' Every on-screen key sends its own button to EscribirTeclado, which reads the character from
    ''' the button's Tag.
    ''' </summary>
    Private Sub KeypadButtonClick(sender As Object, e As EventArgs) Handles Key0Button.Click, Key1Button.Click, Key2Button.Click, Key3Button.Click _
        , Key4Button.Click, Key5Button.Click, Key6Button.Click, Key7Button.Click, Key8Button.Click, Key9Button.Click, ClearEntryButton.Click, Button10.Click, Button11.Click _
        , Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click _
        , Button18.Click, Button19.Click, Button2.Click, Button20.Click, Button21.Click, Button22.Click _
        , Button23.Click, Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button28.Click _
        , Button29.Click, Button30.Click, Button31.Click, Button32.Click, Button33.Click, Button34.Click _
        , Button35.Click, Button36.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        EscribirTeclado(sender)
    End Sub

    Sub EscribirTeclado(tecla As Object)
        'Deshabilita la interrupción de error (en caso de que pulse sobre un 
        'control que no recive texto) porque la propiedad .readonly no existe
        Dim codigoAscii As Integer

        ' Without a focused text box the key press is ignored.
        If _focusedTextBox IsNot Nothing Then


            'Si el texto seleccionado coincide con lo k hay en el text entonces borro lo k
            'hay en el text y lo dejo en blanco
            If (_focusedTextBox.SelectionLength = _focusedTextBox.Text.Length) Then _
                _focusedTextBox.Text = ""

            'Cuando hago un select start envío el cursor al final del texto ya k se
            'pone por defecto al principio
            _focusedTextBox.SelectionStart = _focusedTextBox.Text.Length

            'El 'tag tiene el valor del ascii que se debe escribir en el text
            Dim boton As Button = CType(tecla, Button)
            ' Tags whose pooled property exceeds 1 are named keys, and the two matched names map
            ' to backspace (8) and space (32). Any other tag is read as a Char.
            If CallByName(boton.Tag, StringPool.ReadString(1464), CallType.Get) > 1 Then 'Esto es porque si no tiene valor ascii el código da null
                If boton.Tag = StringPool.ReadString(1477) Then 'Borrar
                    codigoAscii = 8
                ElseIf boton.Tag = StringPool.ReadString(1490) Then 'Espacio
                    codigoAscii = 32
                End If
            Else
                codigoAscii = Asc(CType(boton.Tag, Char))
            End If
            On Error Resume Next ' si quiero dar a un control k no es tecsto se sale.

            'Controla si es textBox
            If (_focusedTextBox.ReadOnly = False) Then
                'Si hay k borrar y el lenght del text es > 0 entonces quito el 
                'último caracter de la izquierda
                If (codigoAscii = 8 And Len(_focusedTextBox.Text) > 0) Then
                    ' Backspace removes the last character. For example, "abc" becomes "ab", and
                    ' an empty box is left alone.
                    _focusedTextBox.Text = _focusedTextBox.Text.Substring(0, (Len(_focusedTextBox.Text) - 1))
                    'No se permite el return (salto de línea) ni el retroceso de borrar todo
                ElseIf (codigoAscii <> 8 And codigoAscii <> 13) Then
                    ' Any code other than backspace or carriage return is appended at the end,
                    ' where the cursor was placed above.
                    _focusedTextBox.Text = (_focusedTextBox.Text + Chr(codigoAscii))
                End If
            End If
            ' Turns error trapping back on, so only the writes to the text box are run under
            ' Resume Next.
            On Error GoTo 0
        End If

    End Sub



End Class

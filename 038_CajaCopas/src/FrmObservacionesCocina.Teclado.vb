' Runs an on-screen keyboard and fills the form with data when it loads. Every keypad button's
' click passes the button to EscribirTeclado. That method turns the button's Tag into a character
' code and edits whichever text box _focusedTextBox holds, always at the end of its text. On Load,
' the form empties and refills the sale-detail and observation grids for
' CashDeskHelpers.CurrentSaleNumber. It then builds one touch button per row of the
' ObservacionesVenta table.
Imports UtilidadesNet
Imports PanelTactil2017
Imports App

Partial Public Class FrmObservacionesCocina
    Inherits System.Windows.Forms.Form


    Public Sub EscribirTeclado(ByVal tecla As Object)
        Dim teclaAsc As Integer
        ' Keys do nothing until some text box has been stored in _focusedTextBox.
        If Not _focusedTextBox Is Nothing Then
            ' A fully selected text is replaced by the next key. Empty text also passes this test,
            ' because both lengths are 0.
            If _focusedTextBox.SelectionLength = _focusedTextBox.Text.Length Then
                _focusedTextBox.Text = ""
            End If
            ' The caret is moved to the end, so every key appends or deletes at the end whatever
            ' the user had selected.
            _focusedTextBox.SelectionStart = _focusedTextBox.Text.Length

            Dim BotonTeclado As Button = tecla
            ' CallByName reads, at run time, a property of the Tag whose name comes from the
            ' string table. A value above 1 marks a named key rather than a single character.
            If CallByName(BotonTeclado.Tag, StringTable.GetText(8678), CallType.Get) > 1 Then
                If BotonTeclado.Tag = StringTable.GetText(6765) Then
                    teclaAsc = 8
                Else
                    If BotonTeclado.Tag = StringTable.GetText(6695) Then
                        teclaAsc = 32
                    End If
                End If
            Else
                ' A single-character Tag is used as the character itself. For the two named boxes,
                ' the validator returns the character to use instead.
                Dim [Char] As Char = BotonTeclado.Tag
                Select Case _focusedTextBox.Name
                    Case "txtNumero"
                        [Char] = _validator.textoNumerico(BotonTeclado.Tag, _focusedTextBox, CashDeskHelpers.RoundingDigits)
                    Case "txtEntero"
                        [Char] = _validator.textoSoloNumeros(BotonTeclado.Tag)
                End Select
                teclaAsc = Asc([Char])
            End If

            ' Any error raised while editing the text is ignored until the handler is reset below.
            On Error Resume Next
            If Not _focusedTextBox.ReadOnly Then
                ' Code 8 is backspace, so "12" becomes "1". On empty text it does nothing.
                If teclaAsc = 8 And Len(_focusedTextBox.Text) > 0 Then
                    _focusedTextBox.Text = _focusedTextBox.Text.Substring(0, Len(_focusedTextBox.Text) - 1)
                Else
                    ' Enter (13) never adds a character, and neither does a backspace on empty
                    ' text.
                    If teclaAsc <> 8 And teclaAsc <> 13 Then
                        _focusedTextBox.Text = _focusedTextBox.Text & Chr(teclaAsc)
                    End If
                End If
            End If
            On Error GoTo 0
        End If
    End Sub


    Private Sub OnKeyButtonClick(sender As Object, e As EventArgs) Handles Button23.Click, bt_8.Click, Button24.Click, bt_9.Click, Button25.Click, bt_6.Click, Button26.Click, bt_5.Click, Button27.Click, bt_4.Click, Button28.Click, bt_1.Click, Button29.Click,
        bt_2.Click, Button30.Click, bt_3.Click, Button31.Click, bt_7.Click, Button32.Click, bt_0.Click, Button33.Click, bt_ce.Click, Button12.Click, Button11.Click, Button13.Click, Button10.Click, Button14.Click, Button9.Click, Button15.Click, Button8.Click, Button16.Click,
        Button7.Click, Button17.Click, Button6.Click, Button18.Click, Button5.Click, Button19.Click, Button2.Click, Button20.Click, Button21.Click, Button22.Click, Button34.Click, Button35.Click, Button36.Click
        EscribirTeclado(sender)
    End Sub


    ''' <summary>
    ''' Removing every row before each fill leaves each grid holding only what the fill adds for the
    ''' current sale.
    ''' </summary>
    Private Sub RefreshObservationData(sender As Object, e As EventArgs) Handles MyBase.Load
        lblNomProducto.Text = ""
        While grid_Detalles.Rows.Count > 0
            grid_Detalles.Rows.RemoveAt(0)
        End While
        CashDeskHelpers.gFactura.ObtenerDatosDetalle(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber, grid_Detalles)
        While gridObs.Rows.Count > 0
            gridObs.Rows.RemoveAt(0)
        End While
        CargarObservacionesNumVenta(CashDeskHelpers.CurrentSaleNumber)
        cargarObsPredefinidas()
    End Sub

    Sub cargarObsPredefinidas()

        Dim ListaObjetosObs As New List(Of Object)

        Dim sentencia = "SELECT descobja_observacionVta,indice_descuento_importe,indice_observacionVta  From ObservacionesVenta Order By descobja_observacionVta"
        Dim dataReader As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sentencia)
        While dataReader.Read
            Dim colorBoton = Color.PaleGoldenrod
            ' A null discount counts as 0, so that observation gets the normal colour.
            Dim indice_descuento_importe As Double = IIf(IsDBNull(dataReader.Item(StringTable.GetText(849))), 0, dataReader.Item(StringTable.GetText(849)))
            Dim descobja_observacionVta As String = dataReader.Item(StringTable.GetText(43638))

            If indice_descuento_importe > 0 Then 'si hay descuento por observación..
                'pinto el foco descuento..
                colorBoton = _colorizer.ObtenerColor_Foco
                ' The discount value is appended to the button text.
                descobja_observacionVta = dataReader.Item(StringTable.GetText(43638)) & " (" & dataReader.Item(StringTable.GetText(849))
            End If

            Dim objbtn = New CashDeskHelpers.CountedItem(dataReader.Item(StringTable.GetText(78994)), descobja_observacionVta, dataReader.Item(StringTable.GetText(79001)), indice_descuento_importe)
            ' objPanel_obs is overwritten on each row. The list keeps every panel.
            objPanel_obs = CashDeskHelpers.CreateLabeledPanel(objbtn, descobja_observacionVta, "", CashDeskHelpers.BorderColor, CashDeskHelpers.LetterColor, colorBoton, Color.Transparent, "", False, 9, FontStyle.Regular, False, False, ContentAlignment.MiddleCenter)
            AddHandler objPanel_obs.ClickBoton, AddressOf objPanel_obs_Click '2. Las diferentes acciones asociadas a cada uno de los botones.
            ListaObjetosObs.Add(objPanel_obs)
        End While


        ' Colour changes and movement are turned off before the list is shown.
        PanelTactil_observaciones.ColorActivado = False
        PanelTactil_observaciones.MovimientoActivado = False
        PanelTactil_observaciones.MostrarLista(ListaObjetosObs)
    End Sub

End Class

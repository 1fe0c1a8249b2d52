' Partial part of frmCaja holding the cash desk's button, panel and form event handlers, most of
' which read and write shared state in CashDeskHelpers. The phone-order flow picks a customer in a
' dialog, stores the customer's id, phone and name in shared fields, gets an order number, selects
' the phone salon and table, and hands a LinkRecord to UsoMesa. The currency buttons always
' convert from the base total kept in txt_totalventa.Tag and keep the chosen rate in
' simbolomoneda. Panel colour changes are written to the local database and then cached in
' CashDeskHelpers, and closing is refused while frModificandoCerrada is visible.
Imports App

Partial Public Class frmCaja
    Inherits System.Windows.Forms.Form

#Region "Eventos"

    ''' <summary>
    ''' Starts a phone order. The search dialog gets this form's position and size, and only an OK
    ''' result changes any state, so cancelling leaves the current screen as it is.
    ''' </summary>
    Private Sub PhoneCustomerSearchClick(sender As Object, e As EventArgs) Handles btnPedidoTelefonico.Click
        Dim pos As New Point(Me.Left, Me.Top)
        Dim tamano As New Size(Me.Width, Me.Height)
        Dim frm As New frmBuscarCliente(pos, tamano)
        Dim resul = frm.ShowDialog()
        If resul = Windows.Forms.DialogResult.OK Then
            ' The screen is cleared before the new customer's values are stored and shown.
            LimpiarPantalla()
            Dim valor = frm.Valor
            ' These three shared fields feed the rest of this method. The phone and the name are
            ' both looked up by the same id on Connection2.
            CashDeskHelpers.ID_Cliente_Telefonico = valor
            CashDeskHelpers.tlf_cliente_telefonico = CashDeskHelpers.GetPanelLabel(CashDeskHelpers.Connection2, valor)
            CashDeskHelpers.nombre_cliente_telefonico = CashDeskHelpers.GetTextById(CashDeskHelpers.Connection2, valor)

            ' The order description is the phone, a separator, today's date in the format from
            ' string key 44942, the separator again and the short time. The same key 28704 text is
            ' later converted with CInt for the LinkRecord and set as the salon's Tag.
            Dim num_comanda As Long = CashDeskHelpers.getnumerocomanda(App.StringTable.GetText(28704), CashDeskHelpers.nombre_cliente_telefonico,
                CashDeskHelpers.tlf_cliente_telefonico & App.StringTable.GetText(29542) & Format(Date.Now, App.StringTable.GetText(44942)) &
                App.StringTable.GetText(29542) & Date.Now.ToShortTimeString())
            lblCliTelefonico.Text = App.StringTable.GetText(30016) & CashDeskHelpers.tlf_cliente_telefonico
            lblCliTelefonico.Visible = True
            lblCliTelefonico.BackColor = Color.Aqua

            ' The order matters here. The salon row is activated and salons are reloaded, then the
            ' salon and table labels are set, then the client address is loaded, because the
            ' LinkRecord below reads ClientAddress.
            ActivarSalonP_Telefonico()
            SimularClickSalon_Telefonico()
            CashDeskHelpers.LoadClientAddress()

            ' The key 28704 text must parse as an integer, or CInt throws and UsoMesa is never
            ' reached.
            Dim mesita As New CashDeskHelpers.LinkRecord(num_comanda, CashDeskHelpers.nombre_cliente_telefonico, "", CInt(App.StringTable.GetText(28704)), CashDeskHelpers.ClientAddress)
            lbl_mesa.Tag = mesita
            UsoMesa(mesita)

        End If
        ' Runs on both the OK and the cancel path. frm.Valor has already been read above.
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Writes the phone-salon row to the local database before cargarsalones reloads the salons, so
    ''' the reload sees the change.
    ''' </summary>
    Public Sub ActivarSalonP_Telefonico()
        CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(41192), App.StringTable.GetText(44959), "", False, App.StringTable.GetText(41226), False, "", "", "", -1)
        cargarsalones(False)
    End Sub

    ''' <summary>
    ''' Stands in for a user click. The salon Tag takes the same key 28704 text used for the order
    ''' number, and the table text becomes "1" through implicit conversion.
    ''' </summary>
    Public Sub SimularClickSalon_Telefonico()
        lbl_salon.Tag = App.StringTable.GetText(28704)
        lbl_salon.Text = App.StringTable.GetText(18963)
        lbl_mesa.Text = 1
    End Sub

    ''' <summary>
    ''' Converts from the Tag and not from the shown text, so switching currencies back and forth
    ''' never compounds. Example: Tag 100, rate 1.25 and RoundingDigits 2 show 80.00, with grouping
    ''' set by the culture. A rate of zero or below does nothing, which also avoids dividing by
    ''' zero.
    ''' </summary>
    Private Sub ShowTotalInPrimaryCurrency(sender As Object, e As EventArgs) Handles cmdEuro.Click

        If CashDeskHelpers.tasa_euro > 0 Then

            txt_totalventa.Visible = True
            txtTotalBitcoin.Visible = False

            CashDeskHelpers.texto_totales_no_oro = App.StringTable.GetText(44980)

            txt_totalventa.Text = FormatNumber((CDbl(txt_totalventa.Tag) / CashDeskHelpers.tasa_euro), CashDeskHelpers.RoundingDigits,
                   TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            ' Holds the active conversion rate in simbolomoneda, not a symbol. The symbol goes to
            ' lblSimbolo.
            CashDeskHelpers.simbolomoneda = CashDeskHelpers.tasa_euro
            lblSimbolo.Text = App.StringTable.GetText(27872)

            ' Runs three statements through GrabacionBD. The secondary-currency handler runs the
            ' first two keys in the opposite order and uses a different third key.
            Dim resp As Integer = CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(44991))
            Dim resp2 As Integer = CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(45112))
            Dim resp4 As Integer = CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(45229))

            frSimbolo.Visible = True

            txt_codigobarras.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the primary-currency handler, using tasa_libra and its own label and statement
    ''' keys.
    ''' </summary>
    Private Sub ShowTotalInSecondaryCurrency(sender As Object, e As EventArgs) Handles cmdDolar.Click

        If CashDeskHelpers.tasa_libra > 0 Then

            txt_totalventa.Visible = True
            txtTotalBitcoin.Visible = False
            CashDeskHelpers.texto_totales_no_oro = App.StringTable.GetText(45359)
            txt_totalventa.Text = FormatNumber((CDbl(txt_totalventa.Tag) / CashDeskHelpers.tasa_libra), CashDeskHelpers.RoundingDigits,
                   TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            CashDeskHelpers.simbolomoneda = CashDeskHelpers.tasa_libra
            lblSimbolo.Text = App.StringTable.GetText(27612)

            Dim resp As Integer = CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(45112))
            Dim resp2 As Integer = CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(44991))
            Dim resp4 As Integer = CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(45368))

            frSimbolo.Visible = True

            txt_codigobarras.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Shows the result in a separate textbox placed over txt_totalventa at the same size and
    ''' location, with 8 decimals instead of RoundingDigits. Example: 100 / 25000 shows 0.00400000.
    ''' Unlike the other currency buttons, it makes no GrabacionBD calls.
    ''' </summary>
    Private Sub ShowTotalInBitcoin(sender As Object, e As EventArgs) Handles cmdBitcoin.Click
        If CashDeskHelpers.tasa_bitcoin > 0 Then


            txt_totalventa.Visible = False
            CashDeskHelpers.texto_totales_no_oro = App.StringTable.GetText(45493)
            txtTotalBitcoin.Size = txt_totalventa.Size
            txtTotalBitcoin.Location = txt_totalventa.Location
            txtTotalBitcoin.Visible = True

            txtTotalBitcoin.Text = FormatNumber((CDbl(txt_totalventa.Tag) / CashDeskHelpers.tasa_bitcoin), 8,
                   TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)


            CashDeskHelpers.simbolomoneda = CashDeskHelpers.tasa_bitcoin
            lblSimbolo.Text = App.StringTable.GetText(45508)

            frSimbolo.Visible = True

            txt_codigobarras.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The totals text and the symbol come from cmdOtro's own Text and Tag, so the button's
    ''' configuration decides what is shown. Nothing is written to the database.
    ''' </summary>
    Private Sub ShowTotalInCustomCurrency(sender As Object, e As EventArgs) Handles cmdOtro.Click

        If CashDeskHelpers.tasa_opc > 0 Then
            txt_totalventa.Visible = True
            txtTotalBitcoin.Visible = False
            CashDeskHelpers.texto_totales_no_oro = cmdOtro.Text
            txt_totalventa.Text = FormatNumber((CDbl(txt_totalventa.Tag) / CashDeskHelpers.tasa_opc), CashDeskHelpers.RoundingDigits,
                   TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            CashDeskHelpers.simbolomoneda = CashDeskHelpers.tasa_opc
            lblSimbolo.Text = cmdOtro.Tag



            frSimbolo.Visible = True

            txt_codigobarras.Focus()
        End If

    End Sub

    ''' <summary>
    ''' While frModificandoCerrada is visible, a message is shown and the close is cancelled before
    ''' any cleanup runs. Otherwise the listener is removed, the account is finalised and _instance
    ''' is cleared, so no reference to the closed form is kept.
    ''' </summary>
    Private Sub ConfirmClosingWithOpenOrder(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If frModificandoCerrada.Visible Then
            Dim resp = MsgBox(App.StringTable.GetText(45515), MsgBoxStyle.Information, App.StringTable.GetText(45713))
            e.Cancel = True
            Exit Sub
        End If
        QuitarEscuchadorFireBase()
        CashDeskHelpers.finalizarcuenta()
        _instance = Nothing
    End Sub

    ''' <summary>
    ''' The colour handlers share one pattern. The condition text is a panel-specific key, then
    ''' BranchCode, LicenseSerial and key 13245. The set text is key 45877, the new colour and key
    ''' 4143, and key 45890 goes to the same table argument. Only the first key and the cache field
    ''' differ. The database is written before the cached colour changes.
    ''' </summary>
    Private Sub SaveProductsColor(sender As Object, e As EventArgs) Handles Paneltactil_productos.ColorActivadoChanged
        Dim texto As String = App.StringTable.GetText(45778) & CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245)
        Dim texto2 As String = App.StringTable.GetText(45877) & Paneltactil_productos.ColorActivado & App.StringTable.GetText(4143)
        CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(45890), texto2, "", False, texto, False, "", "", "", -1)
        CashDeskHelpers.ColorProductos = Paneltactil_productos.ColorActivado
    End Sub

    Private Sub SaveSalonsColor(sender As Object, e As EventArgs) Handles Panel_tactil_salones.ColorActivadoChanged
        Dim texto As String = App.StringTable.GetText(45923) & CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245)
        Dim texto2 As String = App.StringTable.GetText(45877) & Panel_tactil_salones.ColorActivado & App.StringTable.GetText(4143)
        CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(45890), texto2, "", False, texto, False, "", "", "", -1)
        CashDeskHelpers.ColorSalones = Panel_tactil_salones.ColorActivado

    End Sub

    Private Sub SaveTablesColor(sender As Object, e As EventArgs) Handles PanelTactilMesas.ColorActivadoChanged
        Dim texto As String = App.StringTable.GetText(46018) & CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245)
        Dim texto2 As String = App.StringTable.GetText(45877) & PanelTactilMesas.ColorActivado & App.StringTable.GetText(4143)
        CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(45890), texto2, "", False, texto, False, "", "", "", -1)
        CashDeskHelpers.ColorMesas = PanelTactilMesas.ColorActivado

    End Sub

    Private Sub SaveFamiliesColor(sender As Object, e As EventArgs) Handles paneltactil_familias.ColorActivadoChanged
        Dim texto As String = App.StringTable.GetText(46109) & CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245)
        Dim texto2 As String = App.StringTable.GetText(45877) & paneltactil_familias.ColorActivado & App.StringTable.GetText(4143)
        CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(45890), texto2, "", False, texto, False, "", "", "", -1)
        CashDeskHelpers.ColorFamilias = paneltactil_familias.ColorActivado

    End Sub

    Private Sub SaveFirstCourseColor(sender As Object, e As EventArgs) Handles PanelTactilprimerplato.ColorActivadoChanged
        Dim texto As String = App.StringTable.GetText(46206) & CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245)
        Dim texto2 As String = App.StringTable.GetText(45877) & PanelTactilprimerplato.ColorActivado & App.StringTable.GetText(4143)
        CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(45890), texto2, "", False, texto, False, "", "", "", -1)
        CashDeskHelpers.ColorPrimerPlato = PanelTactilprimerplato.ColorActivado

    End Sub

    Private Sub SaveSecondCourseColor(sender As Object, e As EventArgs) Handles PanelTactilsegundoplato.ColorActivadoChanged
        Dim texto As String = App.StringTable.GetText(46303) & CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245)
        Dim texto2 As String = App.StringTable.GetText(45877) & PanelTactilsegundoplato.ColorActivado & App.StringTable.GetText(4143)
        CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(45890), texto2, "", False, texto, False, "", "", "", -1)
        CashDeskHelpers.ColorSegundoPlato = PanelTactilsegundoplato.ColorActivado
    End Sub

    Private Sub SaveThirdCourseColor(sender As Object, e As EventArgs) Handles PanelTactiltercerplato.ColorActivadoChanged
        Dim texto As String = App.StringTable.GetText(46400) & CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial & App.StringTable.GetText(13245)
        Dim texto2 As String = App.StringTable.GetText(45877) & PanelTactiltercerplato.ColorActivado & App.StringTable.GetText(4143)
        CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(45890), texto2, "", False, texto, False, "", "", "", -1)
        CashDeskHelpers.ColorTercerPlato = PanelTactiltercerplato.ColorActivado


    End Sub

    ''' <summary>
    ''' Opens the reservations form modelessly through its Instance accessor, passing the shared
    ''' connection, branch, serial and cashier name.
    ''' </summary>
    Private Sub OpenMainReservations(sender As Object, e As EventArgs) Handles btnReservada.Click
        With Reservas.frmPrincipal.Instance(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, _cashierName)
            .Show()
        End With
    End Sub


    ''' <summary>
    ''' A double click on the salon name opens the salon creator, passing False as its last
    ''' argument.
    ''' </summary>
    Private Sub OpenSalonCreator(sender As Object, e As EventArgs) Handles lb_nombresalon.DoubleClick
        With CrearSalones.frmNuevoSalon.Instance(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, _cashierName, False)
            .Show()
        End With

    End Sub

    Private Sub OpenViewer(sender As Object, e As EventArgs) Handles bt_VisorPedidos.Click
        With VisorCocina.frmPrincipal.Instance(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, _cashierName)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' When autorizaciones is set, a frmDirector dialog placed at 0,0 with this form's size, and
    ''' given the employee from lbl_Empleado.Tag, must return OK before the drawer opens. Otherwise
    ''' the drawer opens directly.
    ''' </summary>
    Private Sub OpenCashDrawer(sender As Object, e As EventArgs) Handles bt_cajetin.Click
        If CashDeskHelpers.autorizaciones Then


            Dim npos As Point = New Point(0, 0)
            Dim tamano As Size = New Size(Me.Width, Me.Height)

            Dim frdir As New frmDirector(npos, tamano, lbl_Empleado.Tag, 587, 59)
            Dim resp = frdir.ShowDialog()
            frdir.Dispose()

            If resp = Windows.Forms.DialogResult.OK Then
                ' Any error from AbrirCajetin is swallowed, so a drawer failure does not interrupt
                ' the sale. GoTo 0 then restores normal error handling.
                On Error Resume Next
                CashDeskHelpers.gFactura.AbrirCajetin(CashDeskHelpers.Connection2, CashDeskHelpers.Connection)
                On Error GoTo 0
            End If
        Else
            On Error Resume Next
            CashDeskHelpers.gFactura.AbrirCajetin(CashDeskHelpers.Connection2, CashDeskHelpers.Connection)
            On Error GoTo 0
        End If
    End Sub

    ''' <summary>
    ''' Each tick creates a new ComprobarComandas and keeps no reference to it, so any effect comes
    ''' from its constructor alone.
    ''' </summary>
    Private Sub OpenAndroidOrderCheck(sender As Object, e As EventArgs) Handles tmrAndroid.Tick
        Dim comprobarcomanda As New ConexionAndroid.ComprobarComandas(CashDeskHelpers.Connection2, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
    End Sub

#End Region

End Class

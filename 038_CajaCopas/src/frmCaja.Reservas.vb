' Handles the cash-desk form's reservation, tablet-save, product lookup, partial-charge and
' sale-grid events. The reservation flows open frmNuevaReserva modally over this form. They then
' either load an existing sale or create a table record for the chosen client, switch to the salon
' panel and bind that record to lbl_mesa.Tag. Barcode entry resolves a code through
' iBuscarCodInternoItem, retrying once after QuitarCerosDelante strips leading characters, before
' passing it to MostrarResultado. Grid row events keep the charge button and action buttons in
' step with whether the sale has lines. Shared state lives in App.CashDeskHelpers (selected
' client, current sale number, connections) and in the Tag values of lbl_mesa and lbl_salon.
Imports System.IO
Imports System.Data.OleDb

Partial Public Class frmCaja
    Inherits Form

    ''' <summary>
    ''' Runs the statement only while _isBusy is set; otherwise it just shows a notice. Any
    ''' exception shows a message and turns the button red, so the button colour reflects the last
    ''' attempt.
    ''' </summary>
    Private Sub SaveTabletOrder(sender As Object, e As EventArgs) Handles btnTablet.Click
        Try
            If _isBusy = True Then
                Dim res As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(46491))
                ' Green and the new caption are reached only when GrabacionBD returns without
                ' throwing.
                btnTablet.BackColor = Color.Green
                btnTablet.Text = App.StringTable.GetText(21331)
            Else
                Dim msg = MsgBox(App.StringTable.GetText(46596), MsgBoxStyle.Information, App.StringTable.GetText(46816))
            End If
        Catch ex As Exception
            Dim msg = MsgBox(App.StringTable.GetText(46847), MsgBoxStyle.Information, App.StringTable.GetText(46816))
            btnTablet.BackColor = Color.Red
            btnTablet.Text = App.StringTable.GetText(27368)
        End Try
    End Sub
    Private Sub OpenNewReservation(sender As Object, e As EventArgs) Handles btnNuevaReserva.Click
        Dim pto As New Point(Me.Left, Me.Top)
        Dim tamano As New Size(Me.Width, Me.Height)
        Dim infoMesa As App.CashDeskHelpers.LinkRecord = lbl_mesa.Tag

        ' The dialog receives this form's position and size so it can lay itself out over the
        ' till.
        Dim newReserva As New frmNuevaReserva(pto, tamano)
        Dim res As DialogResult = newReserva.ShowDialog

        If res = DialogResult.OK Then
            ' The screen is cleared and the till panel shown at the origin with salons hidden
            ' before either branch runs.
            LimpiarPantalla()
            panel_caja.Visible = True
            panel_caja.Top = 0
            panel_caja.Left = 0
            panel_salones.Visible = False
            ' When cargarVenta is set, the dialog chose an existing sale, which is loaded by
            ' number; otherwise a new reservation table is built for the selected client.
            If newReserva.cargarVenta = True Then
                MostrarVenta(newReserva.numVentaReserva)
            Else
                Dim codCliTelefono As Long = newReserva.codCli
                ' The client code, phone and name are stored globally before CrearMesaReserva uses
                ' them. Its third argument joins phone, formatted date and time with the same
                ' separator text.
                App.CashDeskHelpers.clienteSeleccionado = codCliTelefono
                App.CashDeskHelpers.telefonoSeleccionado = App.CashDeskHelpers.GetPanelLabel(App.CashDeskHelpers.Connection2, codCliTelefono)
                App.CashDeskHelpers.nomClienteSeleccionado = App.CashDeskHelpers.GetTextById(App.CashDeskHelpers.Connection2, codCliTelefono)
                Dim codForpago As Long = App.CashDeskHelpers.CrearMesaReserva(App.StringTable.GetText(28711), App.CashDeskHelpers.nomClienteSeleccionado, App.CashDeskHelpers.telefonoSeleccionado & App.StringTable.GetText(29542) & Format(newReserva.fecha, App.StringTable.GetText(44942)) & App.StringTable.GetText(29542) & newReserva.hora)
                lblCliTelefonico.Text = App.StringTable.GetText(30041) & App.CashDeskHelpers.telefonoSeleccionado
                lblCliTelefonico.Visible = True
                lblCliTelefonico.BackColor = Color.Orange
                ' Order matters: the salon list is reloaded, then the salon tag and table are set,
                ' and the client address is loaded before the LinkRecord captures ClientAddress.
                ActivarSalonP_Reserva() 'Activo el panel de Salon P
                SimularClickSalon_Reserva() 'Simulo Click
                App.CashDeskHelpers.LoadClientAddress()
                ' The code from CrearMesaReserva becomes the record's first field as text. The
                ' salon key is the same string-table text SimularClickSalon_Reserva puts in
                ' lbl_salon.Tag, converted with CInt, so that text must be numeric or CInt throws.
                Dim newMesa As New App.CashDeskHelpers.LinkRecord(CStr(codForpago), App.CashDeskHelpers.nomClienteSeleccionado, "", CInt(App.StringTable.GetText(28711)), App.CashDeskHelpers.ClientAddress)
                ' Other handlers, such as OnPartialPaymentClick, read the current table back from
                ' lbl_mesa.Tag.
                lbl_mesa.Tag = newMesa
                UsoMesa(newMesa)
                Dim observs As String = ""
                ' The notes hold three labelled entries: date, observations and time, each closed
                ' by the same terminator text. They are written against a condition ending in
                ' CurrentSaleNumber as it stands after UsoMesa.
                observs = App.StringTable.GetText(43744) & newReserva.fecha.ToShortDateString & App.StringTable.GetText(4143)
                observs = observs & App.StringTable.GetText(46989) & newReserva.observaciones & App.StringTable.GetText(4143)
                observs = observs & App.StringTable.GetText(43714) & newReserva.hora & App.StringTable.GetText(4143)
                App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(4769), observs, "", False, App.StringTable.GetText(47018) & App.CashDeskHelpers.CurrentSaleNumber, False, "", "", "", -1)

            End If
        End If
        ' Disposed on both the OK and cancel paths, because ShowDialog forms are hidden rather
        ' than disposed when closed.
        newReserva.Dispose()

    End Sub

    Public Sub GuardarReserva()


    End Sub
    ''' <summary>
    ''' Sets the salon tag, salon caption and table number a salon click would set; the table number
    ''' becomes the text "1" through implicit conversion.
    ''' </summary>
    Public Sub SimularClickSalon_Reserva()
        lbl_salon.Tag = App.StringTable.GetText(28711)
        lbl_salon.Text = App.StringTable.GetText(47035)
        lbl_mesa.Text = 1
    End Sub

    Public Sub ActivarSalonP_Reserva()



        ' A local update runs first, then the salon list is rebuilt with cargarsalones(False), so
        ' the rebuilt list reflects that update.
        Dim resBorrado As Integer = App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(41192), App.StringTable.GetText(44959), "", False, App.StringTable.GetText(41368), False, "", "", "", -1)
        cargarsalones(False)

    End Sub

    Private Sub OpenReservationForInvoice(sender As Object, e As EventArgs) Handles btnConfirmarReserva.Click
        ' ComprobarLimiteItems returning True blocks the action and shows the limit notice
        ' instead. The reservation dialog opens only if an invoice number is shown and the grid
        ' has lines.
        If _utilitiesObject.ComprobarLimiteItems(App.StringTable.GetText(42339), Date.Now) = False Then
            If Not LblNumFacturaInfo.Text = "" And grid_Detalles.Rows.Count > 0 Then
                Dim pto As New Point(Me.Left, Me.Top)
                Dim tamano As New Size(Me.Width, Me.Height)
                Dim infoMesa As App.CashDeskHelpers.LinkRecord = lbl_mesa.Tag

                Dim newReserva As New frmNuevaReserva(pto, tamano)
                Dim res As DialogResult = newReserva.ShowDialog

                If res = DialogResult.OK Then
                    ' After OK the confirm button is hidden so the same sale is not confirmed
                    ' twice from this screen.
                    btnConfirmarReserva.Visible = False
                    LimpiarPantalla()
                    ' For offline orders, panels are repositioned before reservation activation.
                    ' Otherwise activation is followed by returning to the till through
                    ' btnVolverCaja_Click with this handler's event args.
                    If App.CashDeskHelpers.pedidoOffline = True Then
                        ColocarPaneles()
                        ActivacionP_Reservas()

                    Else
                        ActivacionP_Reservas()
                        btnVolverCaja_Click(Nothing, e)
                    End If

                End If
                newReserva.Dispose()


            End If

        Else
            Dim frm3 As New Avisos.frmAvisoLimite(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, App.CashDeskHelpers.Resizer, _cashierName, App.StringTable.GetText(42339))
            Dim resDialogo As DialogResult = frm3.ShowDialog
        End If
    End Sub
    Private Sub HideSubProducts(sender As Object, e As EventArgs) Handles frSubProductos.Click
        frSubProductos.Visible = False
    End Sub

    Private Sub OnCajaPlaceholderClick(sender As Object, e As EventArgs)
    End Sub

    Private Sub OnCajaPlaceholderLoad(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' Each added row shows the charge button and resets the height of every row, not just the new
    ''' one, to 30. Action buttons are enabled here only when IsRegistered is False.
    ''' </summary>
    Private Sub OnDetallesRowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles grid_Detalles.RowsAdded
        bt_cobrar.Visible = True
        For Each row As DataGridViewRow In grid_Detalles.Rows
            row.Height = 30
        Next
        If App.CashDeskHelpers.IsRegistered = False Then habilitarBotones()

    End Sub
    Private Sub OnDetallesRowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles grid_Detalles.RowsRemoved

        ' Once the last row is gone, the charge button is hidden. deshabilitarBotones may show it
        ' again when IsRegistered is set and cash or card is accepted.
        If grid_Detalles.Rows.Count <= 0 Then
            bt_cobrar.Visible = False
            deshabilitarBotones()
        End If
    End Sub

    ''' <summary>
    ''' The six sale-action buttons are always disabled. Only when IsRegistered is set are the
    ''' navigation and exit buttons also locked, and the charge button kept visible if a payment
    ''' method is accepted.
    ''' </summary>
    Public Sub deshabilitarBotones()
        bt_borrarventa.Enabled = False
        bt_enviarcocina.Enabled = False
        bt_obspedido.Enabled = False
        bt_preticket.Enabled = False
        btnJuntarCuentas.Enabled = False
        btnCobroParcial.Enabled = False

        If App.CashDeskHelpers.IsRegistered Then
            If App.CashDeskHelpers.AcceptsCash = True Or App.CashDeskHelpers.AcceptsCard = True Then bt_cobrar.Visible = True
            btnVerEmpleados.Enabled = False
            btnVerSalones.Enabled = False
            btnPedidoTelefonico.Enabled = False
            btnNuevaReserva.Enabled = False
            bt_salir_caja.Enabled = False
            bt_opciones.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enables the same six buttons that deshabilitarBotones disables. AplicarRestricciones runs
    ''' last, so any restriction it applies to them is not undone here.
    ''' </summary>
    Public Sub habilitarBotones()
        bt_borrarventa.Enabled = True
        bt_enviarcocina.Enabled = True
        bt_obspedido.Enabled = True
        bt_preticket.Enabled = True
        btnJuntarCuentas.Enabled = True
        btnCobroParcial.Enabled = True

        'Comprobar restricciones de acceso a botones
        _colorizer.AplicarRestricciones(Me)
    End Sub

    Private Sub SearchProductAndShow(sender As Object, e As EventArgs) Handles PicBuscarProd.Click

        Dim pto As New Point(Me.Left, Me.Top)
        Dim tamano As New Size(Me.Width, Me.Height)
        Dim newBuscarProd As New frmBuscarProductos(pto, tamano)
        Dim res As DialogResult = newBuscarProd.ShowDialog

        If res = DialogResult.OK Then
            ' The chosen value is converted to text and looked up with the same extra arguments
            ' (-1, 0) used by barcode entry.
            MostrarResultado(App.CashDeskHelpers.gFactura.ObtenerItemXCodigo(App.CashDeskHelpers.Connection2, CStr(newBuscarProd.Valor), -1, 0))
        End If

    End Sub
    Private Sub OnCodeKeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_codigobarras.KeyPress

        ' Only Enter (character 13) triggers a lookup; every other key is replaced by whatever
        ' textoSoloNumeros returns for it.
        If e.KeyChar = Convert.ToChar(13) Then
            ' The Long result becomes its decimal text here and is compared with two string-table
            ' values that the branches below treat as no direct match.
            Dim cod As String = iBuscarCodInternoItem(App.CashDeskHelpers.Connection, txt_codigobarras.Text)

            If Not cod = App.StringTable.GetText(28746) And Not cod = App.StringTable.GetText(47079) Then
                MostrarResultado(App.CashDeskHelpers.gFactura.ObtenerItemXCodigo(App.CashDeskHelpers.Connection2, cod, -1, 0))
                txt_codigobarras.Text = ""
            Else
                If cod = App.StringTable.GetText(28746) Then
                    ' Only the first no-match value triggers a retry with leading characters
                    ' removed; if that also fails, a message is shown and a system sound plays,
                    ' with errors from the sound ignored.
                    Dim datoLimpio As String = QuitarCerosDelante(txt_codigobarras.Text)
                    cod = iBuscarCodInternoItem(App.CashDeskHelpers.Connection, datoLimpio)
                    If Not cod = App.StringTable.GetText(28746) Then
                        MostrarResultado(App.CashDeskHelpers.gFactura.ObtenerItemXCodigo(App.CashDeskHelpers.Connection2, cod, -1, 0))
                        txt_codigobarras.Text = ""
                    Else
                        lblNomProd.Text = App.StringTable.GetText(47088)
                        On Error Resume Next
                        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
                        On Error GoTo 0
                    End If
                End If
            End If


        Else
            Dim cc As New UtilidadesNet.ComprobacionesNet
            e.KeyChar = cc.textoSoloNumeros(e.KeyChar)
        End If



    End Sub
    ''' <summary>
    ''' Skips matching characters from position 1 while cont &lt; Len(cod), so the last character is
    ''' never removed. With five characters whose first two match, cont ends at 3 and characters 3–5
    ''' are returned. An empty input skips the loop and returns an empty string.
    ''' </summary>
    Function QuitarCerosDelante(cod As String) As String
        QuitarCerosDelante = ""
        Dim rest As String = ""
        Dim encontrado As Boolean = False
        Dim cont As Integer = 1
        While (cont < Len(cod)) And encontrado = False
            If Mid(cod, cont, 1) = App.StringTable.GetText(6601) Then
                cont = cont + 1
            Else
                encontrado = True
            End If
        End While
        rest = Mid(cod, cont)
        Return rest
    End Function
    ''' <summary>
    ''' The query is built by concatenation with single quotes doubled, and the suffix changes when
    ''' the connection string contains either of two texts. No rows leave -1, one row returns its
    ''' code column as Long, and several rows list a column from each in an error message and return
    ''' -100.
    ''' </summary>
    Function iBuscarCodInternoItem(ByVal con As OleDbConnection, ByVal cod As String) As Long
        Dim strResult As String = App.StringTable.GetText(28746)
        iBuscarCodInternoItem = -1
        Dim t As String = App.StringTable.GetText(47133) & Replace(cod, "'", "''") & App.StringTable.GetText(47355)
        If LCase(App.CashDeskHelpers.Connection2._conexion.ConnectionString).Contains(App.StringTable.GetText(14627)) Or LCase(App.CashDeskHelpers.Connection2._conexion.ConnectionString).Contains(App.StringTable.GetText(14636)) Then
            t = App.StringTable.GetText(47133) & Replace(cod, "'", "''") & App.StringTable.GetText(47436)
        End If
        Dim dtsTemp As New DataSet, daTemp As New OleDbDataAdapter(t, con)
        Dim kcTemp As Integer = daTemp.Fill(dtsTemp)

        If dtsTemp.Tables(0).Rows.Count > 0 Then
            If dtsTemp.Tables(0).Rows.Count > 1 Then
                Dim str As String = App.StringTable.GetText(28746)
                For i = 0 To dtsTemp.Tables(0).Rows.Count - 1
                    str = str & App.StringTable.GetText(29542) & dtsTemp.Tables(0).Rows(i)(App.StringTable.GetText(13605))
                Next

                Dim msg = MsgBox(App.StringTable.GetText(47515) & str & App.StringTable.GetText(47759), MsgBoxStyle.Critical, App.StringTable.GetText(47878))
                iBuscarCodInternoItem = -100

            Else
                iBuscarCodInternoItem = CLng(dtsTemp.Tables(0).Rows(0)(App.StringTable.GetText(47915)))
            End If
        End If

    End Function

    Private Sub RouteNewClientByTag(sender As Object, e As EventArgs) Handles btnNuevoCliente.Click

        ' lbl_salon.Tag selects the flow: 100 reopens the phone-order search, 200 opens a new
        ' reservation, and any other value is passed to nuevoClienteBarra.
        If lbl_salon.Tag = 100 Then
            'Abro telefonico
            PhoneCustomerSearchClick(btnPedidoTelefonico, Nothing)
            Exit Sub
        End If
        If lbl_salon.Tag = 200 Then
            'Abro reservas
            OpenNewReservation(btnNuevaReserva, Nothing)
            Exit Sub
        End If
        nuevoClienteBarra(lbl_salon.Tag)

    End Sub

    Private Sub OnCajaPlaceholderShown(sender As Object, e As EventArgs) Handles Me.Shown


    End Sub

    Private Sub OnShowTablesClick(sender As Object, e As EventArgs) Handles btnActualizarMesas.Click
        ' _isActive is set before the tables panel is shown.
        _isActive = True
        MostrarPanelMesas()

    End Sub

    Private Sub OnPartialPaymentClick(sender As Object, e As EventArgs) Handles btnCobroParcial.Click

        If _utilitiesObject.ComprobarLimiteItems(App.StringTable.GetText(42339), Date.Now) = False Then
            ' Three statements run before the dialog opens; the third includes CurrentSaleNumber.
            Dim resIns As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(40253))
            Dim idUltRec As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(40387))
            Dim codID_Detalles As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(48137) & App.CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(13071))
            Dim Empleado As App.CashDeskHelpers.ItemDetails = CType(lbl_Empleado.Tag, App.CashDeskHelpers.ItemDetails)
            ' lbl_Empleado.Tag must hold an ItemDetails, because CType casts it and its Name is
            ' read immediately.
            Dim newCobroParc As New frmCobroParcial(New Point(Me.Left, Me.Top), New Size(Me.Width, Me.Height), lblNomSalon.Text, App.CashDeskHelpers.CurrentSaleNumber, Empleado.Name, Empleado, lbl_salon.Tag)
            Dim resdialogo As DialogResult = newCobroParc.ShowDialog()
            If resdialogo = DialogResult.OK Then
                Dim infoMesa As App.CashDeskHelpers.LinkRecord = lbl_mesa.Tag
                Dim idFacturaActual As Long = -1
                ' With no table record in lbl_mesa.Tag, _lastUpdateTicks receives -1 instead of an
                ' invoice code.
                If Not infoMesa Is Nothing Then idFacturaActual = infoMesa.Code
                _lastUpdateTicks = idFacturaActual
                ComprobarPagoParcial()
                Dim codID_Detalles2 As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(40253))
                Dim idUltRec2 As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(40387))
                ' Export runs when the connection string lacks one text or a file under the
                ' startup path is absent. GuardarFicheroGD is used while a stream is active,
                ' otherwise ExportarPedidos, and the tablet button is then set to red.
                If App.CashDeskHelpers.Connection.ConnectionString.Contains(App.StringTable.GetText(23500)) = False Or File.Exists(Application.StartupPath & App.StringTable.GetText(23505)) = False Then

                    If _isStreamActive Then
                        GuardarFicheroGD()

                    Else
                        ExportarPedidos()
                    End If

                    btnTablet.BackColor = Color.Red
                End If


            End If
        Else

            Dim frm3 As New Avisos.frmAvisoLimite(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, App.CashDeskHelpers.Resizer, _cashierName, App.StringTable.GetText(42339))
            frm3.ShowDialog()
        End If

    End Sub

End Class

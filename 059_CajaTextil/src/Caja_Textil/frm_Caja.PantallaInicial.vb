' Sets up the till screen and handles the client search. PantallaInicial reads settings and
' currency through GlobalState.Connection2, fills labels, employees, the client and colours, and
' shows or hides controls from GlobalState flags and NumberTable values. It ends by adjusting the
' sale date picker. OpenClientSearch turns the search result into a client number and DNI. When
' AutoBackup or PrintOnSave is set, the client's stored data is checked, and an incomplete client
' goes through a warning dialog before txtnomCliente, _currentKey and CargaCliente are updated.
Imports System.IO
Imports FacturacionElectronicaPV
Imports Billing

Namespace Caja_Textil
Partial Public Class frm_Caja
    Inherits Form

    ''' <summary>
    ''' Personalizar colores, tipos de letra..... Segun la tienda
    ''' </summary>
    Public Sub PantallaInicial()
        ' Both loads use Connection2, the same connection the later GlobalState helpers in this
        ' method receive.
        GlobalState.LoadSettings(GlobalState.Connection2)
        GlobalState.LoadCurrency(GlobalState.Connection2, GlobalState.CurrencyCode)
        lblUltimaFactura.Text = GlobalState.CurrentSale.ObtenerUltimoNumFacReal(GlobalState.Connection2)
        CargarEmpleados()
        CargarCliente()
        StoreColorSettings()
        ' The payment box gets a value from NumberTable formatted to GlobalState.DecimalPlaces
        ' digits, so it matches the currency loaded above.
        CajaText_Pago.Text = FormatNumber(NumberTable.GetNumber(44060), GlobalState.DecimalPlaces, NumberTable.GetNumber(44064), NumberTable.GetNumber(44068), NumberTable.GetNumber(44072))
        ' PendingItems is replaced, not merged, with the panels built from Connection2.
        GlobalState.PendingItems = GlobalState.BuildPanels(GlobalState.Connection2)
        Horas()
        Fecha()
        txtnomCliente.Tag = ValueHolder.Value


        ' Visible takes a number here; VB converts zero to False and any other value to True, and
        ' the same holds for every Visible/Enabled assignment below.
        Me.cmdConversion.Visible = NumberTable.GetNumber(44076)

        GlobalState.PonerMonedaVario(Frame4)

        ' Takes a copy of the discount label text as it stands after the employee and client loads
        ' above.
        _savedDiscountText = lblDescuento.Text

        ' The tariff label changes only when SessionId is above the threshold: a fixed marker
        ' substring in its text is replaced by the active price list's NombreT.
        If GlobalState.SessionId > NumberTable.GetNumber(44080) Then
            lblInfoTarifa.Text = lblInfoTarifa.Text.Replace(StringTable.GetText(24099), GlobalState.ActivePriceList.NombreT)
            lblInfoTarifa.Visible = NumberTable.GetNumber(44084)
        End If

        If GlobalState.CustomerDisplayEnabled Then
            GlobalState.CustomerDisplay.MostrarTexto(GlobalState.CustomerDisplayPort, StringTable.GetText(68550))
        End If

        ' Only ClientCode is upper-cased, so the match ignores its case but not the case of the
        ' searched text.
        If UCase(GlobalState.ClientCode).Contains(StringTable.GetText(42551)) Then grid_Detalles.Columns(StringTable.GetText(8766)).Visible = NumberTable.GetNumber(44088)

        ' chk_Moneda mirrors UseCashierLock; frMoneda first gets one visibility value, which is
        ' overridden when that flag is set.
        chk_Moneda.Checked = GlobalState.UseCashierLock
        frMoneda.Visible = NumberTable.GetNumber(44092)
        If GlobalState.UseCashierLock Then frMoneda.Visible = NumberTable.GetNumber(44096)

        PersonalizarEntornoCaja()

        ' With AutoBackup, the picker is set to now and shrunk to make room for picInfoTB on the
        ' same row. For example, width 200 with picInfoTB 30 gives 170 minus the margin, and
        ' picInfoTB's Left is the picker's new right edge plus a gap.
        If GlobalState.AutoBackup Then
            dtpFechaVenta.Value = Date.Now
            dtpFechaVenta.Enabled = NumberTable.GetNumber(44100)
            dtpFechaVenta.Width = dtpFechaVenta.Width - picInfoTB.Width - NumberTable.GetNumber(44104)
            picInfoTB.Top = dtpFechaVenta.Top
            picInfoTB.Left = dtpFechaVenta.Left + dtpFechaVenta.Width + NumberTable.GetNumber(44108)
            picInfoTB.Visible = NumberTable.GetNumber(44112)
        Else
            ' UseRoundOff is mapped to 1 or 0 and compared with a number, so the picker is enabled
            ' only when they are equal.
            dtpFechaVenta.Enabled = (If(GlobalState.UseRoundOff, 1, 0) = NumberTable.GetNumber(44116))
        End If
    End Sub
    ''' <summary>
    ''' Copies the colorizer's colours, plus two colours taken from existing controls, into
    ''' GlobalState where other code can read them.
    ''' </summary>
    Private Sub StoreColorSettings()
        GlobalState.HeaderColor = _colorizer.ObtenercolorZoom1
        GlobalState.ButtonColor = _colorizer.ObtenercolorZoom2
        GlobalState.TextColor = _colorizer.ObtenercolorZoom3
        GlobalState.BackColor = _colorizer.ObtenercolorZoom4
        GlobalState.AlertColor = Me.lblHora.ForeColor
        GlobalState.BorderColor = Me.cmd_Salir.FlatAppearance.BorderColor
        GlobalState.WarningColor = _colorizer.ObtenerColor_Foco
        GlobalState.HighlightColor = _colorizer.ObtenercolorHijo
        GlobalState.SuccessColor = _colorizer.ObtenerColor_Color_Letra_Boton_Panel
    End Sub
    Private Sub OpenHelpFile(sender As Object, e As EventArgs)
        ' The help file is started only if it exists under the application's startup folder.
        If File.Exists(Application.StartupPath & StringTable.GetText(68852)) Then
            Dim util As System.Diagnostics.Process = System.Diagnostics.Process.Start _
                           (Application.StartupPath & StringTable.GetText(68852))
        End If
    End Sub
    Private Sub ShowMainForm(sender As Object, e As EventArgs)
        ' The form is obtained through Instance with the connection and document data, then shown.
        Dim frm As ConfRegional.frm_Principal = ConfRegional.frm_Principal.Instance(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, GlobalState.Resizer, GlobalState.ReceiptType)
        frm.Show()
    End Sub
    Private Sub OpenClientSearch(sender As Object, e As EventArgs) Handles cmdBuscarCliente.Click
        ' And evaluates both operands, so ReportHeader.ToLower runs even when the frame is hidden.
        If frModificandoCerrada.Visible And GlobalState.ReportHeader.ToLower = StringTable.GetText(27770) Then
            '-- No puede revisar un cliente porque la factura esta cerrada
            Dim res As MsgBoxResult = MsgBox(StringTable.GetText(68895), NumberTable.GetNumber(44128), StringTable.GetText(68485))
            Exit Sub
        End If

        Dim ca As Buscar.Clientes
        ca = New Buscar.Clientes()
        Dim wbus As String
        ' The result string is either one fixed value that opens the new-client form, a second
        ' fixed value that changes nothing, or a delimited record holding the client number and
        ' DNI.
        wbus = ca.Buscar(GlobalState.Connection)
        Dim extra As String
        ' AutoBackup is tested first, so the TicketBai check wins when both flags are set.
        If GlobalState.AutoBackup Then
            Dim conex As New ConexionNet(GlobalState.Connection2._conexion)
            If wbus = StringTable.GetText(33218) Then
                cmdNuevoCliente.PerformClick()
            ElseIf wbus <> StringTable.GetText(10113) Then
                ' Split is limited to a maximum count and one element is picked; it is converted
                ' implicitly to Long, so a non-numeric part throws InvalidCastException.
                Dim NumCliente As Long = Split(wbus, StringTable.GetText(6918), NumberTable.GetNumber(44148), NumberTable.GetNumber(44152))(NumberTable.GetNumber(44156))
                Dim DNI As String = Split(wbus, StringTable.GetText(6918), NumberTable.GetNumber(44160), NumberTable.GetNumber(44164))(NumberTable.GetNumber(44168))
                Dim TBDireccion As String = ""
                Dim TBNombre As String = ""
                Dim TBApellido1 As String = ""
                Dim TBApellido2 As String = ""
                Dim TBCodigoPais As String = ""

                ' The four name and country variables start empty and are tested right after this
                ' lookup together with the returned address.
                TBDireccion = FuncionesComunes.ObtenerDatosTicketBaiClienteXCodigo(conex, NumCliente, TBNombre, TBApellido1, TBApellido2, TBCodigoPais)
                Dim ClienteOK As Boolean = NumberTable.GetNumber(44172)
                ' All four lengths must pass. TBNombre is not checked in this branch, while the
                ' PrintOnSave branch checks it but skips the second surname and country.
                If TBDireccion.Length > NumberTable.GetNumber(44176) And TBApellido1.Length > NumberTable.GetNumber(44180) And TBApellido2.Length > NumberTable.GetNumber(44184) And TBCodigoPais.Length > NumberTable.GetNumber(44188) Then
                    ClienteOK = NumberTable.GetNumber(44192)
                Else
                    ' Places the warning over fr_Hijo, to the right of the vertical separator and
                    ' below the first horizontal one. For example, Left 10 plus separator Left 200
                    ' and Width 4 gives x = 214 plus the offset.
                    Dim Posicion As New Point(fr_Hijo.Left + fr_SeparacionV.Left + fr_SeparacionV.Width + NumberTable.GetNumber(44196), fr_Hijo.Top + fr_SeparacionH1.Top + fr_SeparacionH1.Height + NumberTable.GetNumber(44200))
                    Dim Tama As New Size(fr_Hijo.Width - (fr_SeparacionV.Left + fr_SeparacionV.Width + NumberTable.GetNumber(44204)), fr_Hijo.Height - (fr_SeparacionH1.Top + fr_SeparacionH1.Height + NumberTable.GetNumber(44208)))
                    Dim _codEmpleado As GlobalState.PanelItem
                    _codEmpleado = lbl_Empleado.Tag
                    Dim frmAviso As New frmAvisoClienteIncompleto(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, GlobalState.ReceiptType, Posicion, Tama, NumCliente)
                    Dim resf As DialogResult
                    ' The dialog is modal and disposed once its result is read; only one specific
                    ' result marks the client as accepted.
                    resf = frmAviso.ShowDialog()
                    frmAviso.Dispose()
                    If resf = NumberTable.GetNumber(44212) Then ClienteOK = NumberTable.GetNumber(44216)
                End If

                ' A rejected client leaves the name box, _currentKey and the loaded client as they
                ' were.
                If ClienteOK Then
                    extra = ""
                    txtnomCliente.Text = GlobalState.NombreCliente(GlobalState.Connection2, NumCliente, extra)
                    _currentKey = DNI
                    CargaCliente(NumCliente)
                End If
            End If
        ElseIf GlobalState.PrintOnSave Then
            Dim conex As New ConexionNet(GlobalState.Connection2._conexion)
            If wbus = StringTable.GetText(33218) Then
                cmdNuevoCliente.PerformClick()
            ElseIf wbus <> StringTable.GetText(10113) Then
                Dim NumCliente As Long = Split(wbus, StringTable.GetText(6918), NumberTable.GetNumber(44236), NumberTable.GetNumber(44240))(NumberTable.GetNumber(44244))
                Dim DNI As String = Split(wbus, StringTable.GetText(6918), NumberTable.GetNumber(44248), NumberTable.GetNumber(44252))(NumberTable.GetNumber(44256))
                Dim TBDireccion As String = ""
                Dim TBNombre As String = ""
                Dim TBApellido1 As String = ""
                Dim TBApellido2 As String = ""
                Dim TBCodigoPais As String = ""

                ' Same flow as the AutoBackup branch, but it uses the VeriFactu lookup and a
                ' different completeness rule.
                TBDireccion = FuncionesComunes.ObtenerDatosVeriFactuClienteXCodigo(conex, NumCliente, TBNombre, TBApellido1, TBApellido2, TBCodigoPais)
                Dim ClienteOK As Boolean = NumberTable.GetNumber(44260)
                If TBDireccion.Length > NumberTable.GetNumber(44264) And TBApellido1.Length > NumberTable.GetNumber(44268) And TBNombre.Length > NumberTable.GetNumber(44272) Then
                    ClienteOK = NumberTable.GetNumber(44276)
                Else
                    Dim Posicion As New Point(fr_Hijo.Left + fr_SeparacionV.Left + fr_SeparacionV.Width + NumberTable.GetNumber(44280), fr_Hijo.Top + fr_SeparacionH1.Top + fr_SeparacionH1.Height + NumberTable.GetNumber(44284))
                    Dim Tama As New Size(fr_Hijo.Width - (fr_SeparacionV.Left + fr_SeparacionV.Width + NumberTable.GetNumber(44288)), fr_Hijo.Height - (fr_SeparacionH1.Top + fr_SeparacionH1.Height + NumberTable.GetNumber(44292)))
                    Dim _codEmpleado As GlobalState.PanelItem
                    _codEmpleado = lbl_Empleado.Tag
                    Dim frmAviso As New frmAvisoClienteIncompleto(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, GlobalState.ReceiptType, Posicion, Tama, NumCliente)
                    Dim resf As DialogResult
                    resf = frmAviso.ShowDialog()
                    frmAviso.Dispose()
                    If resf = NumberTable.GetNumber(44296) Then ClienteOK = NumberTable.GetNumber(44300)
                End If

                If ClienteOK Then
                    extra = ""
                    txtnomCliente.Text = GlobalState.NombreCliente(GlobalState.Connection2, NumCliente, extra)
                    _currentKey = DNI
                    CargaCliente(NumCliente)
                End If
            End If
        Else
            ' With neither flag set, any selected client is accepted without a completeness check.
            If wbus = StringTable.GetText(33218) Then
                cmdNuevoCliente.PerformClick()
            ElseIf wbus <> StringTable.GetText(10113) Then
                Dim NumCliente As Long = Split(wbus, StringTable.GetText(6918), NumberTable.GetNumber(44320), NumberTable.GetNumber(44324))(NumberTable.GetNumber(44328))
                Dim DNI As String = Split(wbus, StringTable.GetText(6918), NumberTable.GetNumber(44332), NumberTable.GetNumber(44336))(NumberTable.GetNumber(44340))
                extra = ""
                txtnomCliente.Text = GlobalState.NombreCliente(GlobalState.Connection2, NumCliente, extra)
                _currentKey = DNI
                CargaCliente(NumCliente)
            End If
        End If
    End Sub

End Class
End Namespace

' Runs the checkout form for a sale. On load it chooses which panels and buttons are visible based
' on RecibeObjeto_AB_Ini, clienteConDeuda and _cobrarDeuda, picks the receipt type and sets
' TipoVentaPac. For a closed sale with CfuncExterno it recomputes the amount to charge from two
' invoice totals. SeleccionFPago records the chosen payment form and adjusts txtEntrega and
' cmdTerminarVenta, and the Enter handler for txtEntrega relies on that state to decide whether to
' finish the sale. The shared focus handlers keep txtSeleccionado pointing at the last focused
' input and recolour it.
Imports CapaNegocio

Partial Public Class frmCobrar_Estetica

    Private Sub frmCobrar_Estetica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' _YaEntroFule stays False for the whole load and is set True only on the last step, so
        ' anything that checks it can tell the form is still initialising.
        _YaEntroFule = False
        cargarInfoDeuda()
        Label9.BackColor = Panel1.BackColor
        lblNomFPago.Text = ""
        Dim con, con1 As Double

        ' A positive cCuotasPendientesPac skips the payment-form preselection in the Else branch,
        ' so SeleccionFPago is not called here in that case.
        If RecibeObjeto_AB_Ini.cCuotasPendientesPac > 0 Then
            cmdSalirCobrar.Visible = True
            frAbonoInfo.Location = Label2.Location
            frAbonoInfo.Visible = True
            ' With s_soloBoletaPac the receipt choice is forced from the current TipoVentaPac and
            ' the frame is disabled; Documento keeps Boleta and anything else becomes Factura.
            If RecibeObjeto_AB_Ini.s_soloBoletaPac Then
                If RecibeObjeto_AB_Ini.TipoVentaPac = mInfoAdic.VS.Documento Then
                    optBoleta.Checked = True
                    frBoletaFactura.Enabled = False
                    RecibeObjeto_AB_Ini.TipoVentaPac = mInfoAdic.VS.Documento
                Else
                    optFactura.Checked = True
                    frBoletaFactura.Enabled = False
                    RecibeObjeto_AB_Ini.TipoVentaPac = mInfoAdic.VS.Factura
                End If
            End If
        Else
            If _cobrarDeuda Then
                If clienteConDeuda IsNot Nothing Then
                    ' The debt panel only appears when the amount was captured and is positive;
                    ' txtEntrega is then made read-only.
                    If clienteConDeuda.cMontoCapturado And clienteConDeuda.cMontoDeuda > 0 Then
                        ' Places the panel just below fr_SeparacionH1 and just right of
                        ' fr_SeparacionV.
                        frInfoDinDep.Top = fr_SeparacionH1.Top + fr_SeparacionH1.Height
                        frInfoDinDep.Left = fr_SeparacionV.Left + fr_SeparacionV.Width
                        ' FormatNumber here uses numDecVentas decimals, a leading zero, no
                        ' parentheses for negatives and digit grouping; the same pattern is used
                        ' for every amount on the form.
                        txtDinDep.Text = FormatNumber(clienteConDeuda.cMontoDeuda, RecibeObjeto_AB_Ini.numDecVentas, TriState.True, TriState.False, TriState.True)
                        lblNomclienteDindep.Text = clienteConDeuda.cRazonSocial & " " & clienteConDeuda.cCedula
                        frInfoDinDep.Visible = True
                        txtEntrega.ReadOnly = True
                    End If
                End If
            Else
                cmdDeuda.Visible = True
            End If

            ' Code 1 falls into the general branch of SeleccionFPago, so this either hides
            ' cmdTerminarVenta when the entered amount is below the total or moves focus to
            ' txtEntrega.
            SeleccionFPago(1, RecibeObjeto_AB_Ini.getNombreFAP(RecibeObjeto_AB_Ini.OperadorActual, 1))
            If RecibeObjeto_AB_Ini.cConfFormaAutoPagoTotal Then
                cmdBonoDenda.Top = frBoletaFactura.Top
                cmdBonoDenda.Left = cmdPagoTarjetaRegalo.Left
                cmdBonoDenda.Visible = True
            End If
        End If

        chkImprimirTicket.Checked = RecibeObjeto_AB_Ini.cImprimirTicket
        chk_Cajetin.Checked = RecibeObjeto_AB_Ini.cImprimirCajetin
        tmrFormasPago.Enabled = True

        frBoletaFactura.Visible = RecibeObjeto_AB_Ini.VerBoleta
        If RecibeObjeto_AB_Ini.s_soloBoletaPac Then
            optBoleta.Text = mInfoAdic.VS.Boleta
        End If

        Dim numventa As Long = 0
        ' These checks run after the s_soloBoletaPac block and override it. A sale already closed
        ' as a boleta forces Documento, and any other closed sale forces Factura. The Else only
        ' preselects a type when cCuotasPendientesPac is exactly 1.
        If RecibeObjeto_AB_Ini._conexion.VentaYaCerradaEsBoleta(RecibeObjeto_AB_Ini.OperadorActual, RecibeObjeto_AB_Ini.TerminalActual) Then
            optBoleta.Checked = True
            frBoletaFactura.Enabled = False
            RecibeObjeto_AB_Ini.TipoVentaPac = mInfoAdic.VS.Documento
        ElseIf RecibeObjeto_AB_Ini._conexion.VentaYaCerrada(RecibeObjeto_AB_Ini.OperadorActual, RecibeObjeto_AB_Ini.TerminalActual, numventa, False) Then 'Si ya se cerró la venta se pone que seleccione la imprimir la factura
            optFactura.Checked = True
            frBoletaFactura.Enabled = False
            RecibeObjeto_AB_Ini.TipoVentaPac = mInfoAdic.VS.Factura
        Else
            If (RecibeObjeto_AB_Ini.cCuotasPendientesPac = 1) Then
                If RecibeObjeto_AB_Ini.VerBoleta Then
                    If RecibeObjeto_AB_Ini.tipoImp_son_TFHKA Then
                        RecibeObjeto_AB_Ini.TipoVentaPac = mInfoAdic.VS.Documento
                        chkImprimirTicket.Text = mInfoAdic.VS.Ticket
                        If RecibeObjeto_AB_Ini.s_soloBoletaPac Then
                            chkImprimirTicket.Text = mInfoAdic.VS.Documento
                        End If
                        optBoleta.Checked = True
                    Else
                        optFactura.Checked = True
                    End If
                End If
            End If
        End If
        If RecibeObjeto_AB_Ini.cCuotasPendientesPac > 0 Then
            frObservacionesVenta.Visible = True
        End If

        CargarDatosCorreo()
        lblDisponibles.BackColor = Color.Transparent

        If RecibeObjeto_AB_Ini.cModuloRepartoDomicilioTickets Then
            CargarCombo()
            cmbRepDom.Visible = True
        End If

        Dim cerrada As Boolean
        ' comprobarTemp is read after every branch above has set TipoVentaPac, so it reflects the
        ' final receipt type.
        Dim comprobarTemp As Boolean = (RecibeObjeto_AB_Ini.TipoVentaPac = mInfoAdic.VS.Documento)
        ' cerrada is only assigned here; for any other cCuotasPendientesPac it keeps its default
        ' False and the external-total block below is skipped.
        If RecibeObjeto_AB_Ini.cCuotasPendientesPac = 1 Then
            cerrada = RecibeObjeto_AB_Ini._conexion.VentaYaCerrada(RecibeObjeto_AB_Ini.OperadorActual, RecibeObjeto_AB_Ini.TerminalActual, numventa, comprobarTemp)
            _ventaCxC = cerrada
        End If
        Dim totalExterno As Double
        If cerrada And RecibeObjeto_AB_Ini.CfuncExterno Then
            Dim conn As FacturacionElectronicaPV.ConexionNet
            conn = New FacturacionElectronicaPV.ConexionNet(RecibeObjeto_AB_Ini.OperadorActual._conexion)
            Dim totalPagarControl As Double
            ' con and con1 are reset to 0 right before being passed to the invoice lookups.
            con = 0
            totalPagarControl = FuncionesModificacionFacturas.ObtenerDatosFactura(conn, numventa, con, totalPagarControl, comprobarTemp)
            Dim folio_ven As Double
            Dim totalPagarTemp As Double

            folio_ven = 0
            con1 = 0
            totalPagarTemp = FuncionesModificacionFacturas.ObtenerDatosFacturaTemp(conn, RecibeObjeto_AB_Ini.TerminalActual, folio_ven, totalPagarTemp, con1)
            ' The charge becomes the temp total minus the control total. For example, 150 and 100
            ' give 50; 100.5 and 100 give 0.5, and since that is below 1 the entry and change
            ' fields are hidden.
            If totalPagarControl = totalPagarTemp Or con = folio_ven Then
                totalExterno = totalPagarTemp - totalPagarControl
                txtTotal.Text = FormatNumber(totalExterno, RecibeObjeto_AB_Ini.numDecVentas, TriState.True, TriState.False, TriState.True)
                If totalExterno < 1 Then
                    Label2.Visible = False
                    txtEntrega.Visible = False
                    Label7.Visible = False
                    txtCambio.Visible = False
                    Label3.Visible = False
                    txtTotal.Focus()
                End If
                cmdTerminarVenta.Visible = True
            End If
        End If

        If RecibeObjeto_AB_Ini.cMostrarOpcionesMVC Then Label21.Text = "MÚLTIPLES"

        ' Como NO se desea crear un APOBJ de la ventana Cobrar
        ' se cargan acá las variables displayVale y tieneEntregaCero
        ' en el apobj de la ventana que se está usando (Frm_Cobrar())
        displayVale = revisarEstadoBtnVale()
        tieneEntregaCero = revisarEstadoBtnTarjeta()

        ' Se quita el botón de cobrar vale cuando la configuración es la predeterminada.
        If displayVale Or tieneEntregaCero Then
            cmdapliVale.Visible = False
            cmdPagoTarjetaRegalo.Visible = False
        End If

        If RecibeObjeto_AB_Ini.cMostrarOpcionesMVC Or RecibeObjeto_AB_Ini.cConfFormaAutoPagoTotal Then
            ' A negative total reuses the frAbonoInfo panel at Label2's position; this only
            ' applies with MVC options or automatic full payment configured.
            If CDbl(txtTotal.Text) < 0 Then
                frAbonoInfo.Location = Label2.Location
                frAbonoInfo.Visible = True
            End If
        End If

        _YaEntroFule = True

    End Sub

    ''' <summary>
    ''' codigo arrives as a String and is compared numerically with CDbl, so a non-numeric code
    ''' would fail the conversion.
    ''' </summary>
    Public Sub SeleccionFPago(ByVal codigo As String, ByVal nombre As String)
        lblNomFPago.Tag = codigo
        ' When the marker text is found at position p, the name is cut to start at character p +
        ' 10. For a marker at position 1, the name shown starts at character 11.
        If InStr(nombre, mInfoAdic.VS.TarjetaSaldoTelefonia) > 0 Then
            nombre = Mid(nombre, InStr(nombre, mInfoAdic.VS.TarjetaSaldoTelefonia) + 10)
        End If
        lblNomFPago.Text = nombre
        ' Code 3 opens the mixed-payment panel with the delivered amount reset to zero. Code 4
        ' copies the total into txtEntrega and enables finishing. Any other code leaves the amount
        ' as typed.
        If CDbl(codigo) = 3 Then
            frPagoMixto.Top = Label2.Top
            frPagoMixto.Visible = True
            txtEntrega.Text = FormatNumber(0, RecibeObjeto_AB_Ini.numDecVentas, TriState.True, TriState.False, TriState.True)
            txtMixtoTarjeta.Focus()

        ElseIf (CDbl(codigo) = 4) Then
            txtEntrega.Text = txtTotal.Text
            cmdTerminarVenta.Visible = True

        Else
            If txtEntrega.Text.Length > 0 Then
                If CDbl(txtEntrega.Text) < CDbl(txtTotal.Text) Then
                    cmdTerminarVenta.Visible = False
                Else
                    txtEntrega.Focus()
                End If
            Else
                txtEntrega.Focus()
            End If
        End If
        ' NombreFPago takes the label text after any trimming above.
        NombreFPago = lblNomFPago.Text
    End Sub

    Private Sub Frm_Cobrar_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus calls made during Load, before the form is visible, do not take effect, so the
        ' focus is requested again once the form is shown.
        If frInfoDinDep.Visible Then
            txtEntrega.Focus()
        End If
    End Sub
    Private Sub txtEntrega_Click(sender As Object, e As EventArgs) Handles txtEntrega.Click
        txtEntrega.SelectAll()
    End Sub

    Private Sub txtMixtoEfectivo_Click(sender As Object, e As EventArgs) Handles txtMixtoEfectivo.Click
        txtMixtoEfectivo.SelectAll()
    End Sub


    Private Sub txtMixtoTarjeta_Click(sender As Object, e As EventArgs) Handles txtMixtoTarjeta.Click
        txtMixtoTarjeta.SelectAll()
    End Sub


    ''' <summary>
    ''' One handler serves four text boxes. txtSeleccionado always refers to the last one focused,
    ''' and the LostFocus handler below restores its normal colour.
    ''' </summary>
    Private Sub txtEntrega_GotFocus(sender As Object, e As EventArgs) Handles txtEntrega.GotFocus, txtMixtoEfectivo.GotFocus, txtMixtoTarjeta.GotFocus, txtObsVenta.GotFocus
        txtSeleccionado = sender
        txtSeleccionado.BackColor = ObtenerColor_Foco
        txtSeleccionado.SelectAll()
    End Sub

    Private Sub txtEntrega_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEntrega.KeyPress, txtMixtoEfectivo.KeyPress, txtMixtoTarjeta.KeyPress
        ' On Enter in txtEntrega: a visible cmdTerminarVenta is clicked directly. Otherwise an
        ' empty or zero amount pays the full total in cash. An amount above the total selects cash
        ' and finishes. With a total of 100, entering 120 finishes, while entering 100 or 80 does
        ' nothing.
        If sender.Name = "txtEntrega" And e.KeyChar = Convert.ToChar(Keys.Enter) Then
            If cmdTerminarVenta.Visible Then
                Ejecutar_ClickBoton(cmdTerminarVenta, Nothing)

            Else

                If txtEntrega.Text <> "" Then
                    If CDbl(txtEntrega.Text) = 0 Then
                        pagoEfectivoTotal()

                    ElseIf CDbl(txtEntrega.Text) > CDbl(txtTotal.Text) Then
                        SeleccionFPago(1, mInfoAdic.VS.Efectivo)
                        Ejecutar_ClickBoton(cmdTerminarVenta, Nothing)
                    End If
                Else
                    pagoEfectivoTotal()
                End If

            End If
        Else
            ' When the whole text is selected it is cleared first, so the typed key replaces the
            ' amount instead of being appended.
            If txtEntrega.SelectionLength = Len(txtEntrega.Text) Then
                txtEntrega.Text = ""
            End If
            Dim val As New Utilidades.Comprobaciones
            ' The key is replaced by whatever textoNumerico returns, using numDecVentas as the
            ' decimal count.
            e.KeyChar = val.textoNumerico(e.KeyChar, sender, RecibeObjeto_AB_Ini.numDecVentas)
        End If

    End Sub

    ''' <summary>
    ''' The total is copied into txtEntrega before SeleccionFPago runs, so the general branch there
    ''' sees no shortfall and cmdTerminarVenta stays visible when it is clicked.
    ''' </summary>
    Private Sub pagoEfectivoTotal()
        txtEntrega.Text = txtTotal.Text
        SeleccionFPago(1, mInfoAdic.VS.Efectivo)
        Ejecutar_ClickBoton(cmdTerminarVenta, Nothing)
    End Sub

    Private Sub txtEntrega_LostFocus(sender As Object, e As EventArgs) Handles txtEntrega.LostFocus, txtMixtoEfectivo.LostFocus, txtMixtoTarjeta.LostFocus, txtObsVenta.LostFocus
        Dim txt = sender
        txt.BackColor = ObtenercolorTextBox

    End Sub

End Class

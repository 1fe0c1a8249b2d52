' Applies discount vouchers to the sale being charged on this form. The click handler checks the
' typed voucher number and rejects one already applied in this sale. It then calls AplicaVale,
' which reads the voucher row, subtracts its amount from the on-screen total and records it in
' _arrValesACobrar. When a voucher cannot be applied, the handler uses the invoice details
' returned by reference and the expiry from ObtenerCaducidadVale to report it as used, expired or
' missing. RegresaAStock scales a voucher amount against an invoice total and reduces that
' invoice's mixed-payment balances by the same share.
Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of the last voucher accepted by aplicarVale.
    ''' </summary>
    Dim _numvale As Long
    ''' <summary>
    ''' Amount of the last voucher actually applied, capped at the total that was due; a 50 voucher
    ''' on a 30 total leaves 30 here.
    ''' </summary>
    Dim _imporvale As Double
    ''' <summary>
    ''' Voucher balance left unused, rounded to 2 decimals; 20 in the 50-on-30 case, 0 when the
    ''' voucher does not cover the total.
    ''' </summary>
    Dim _totalsinvale As Double
    ''' <summary>
    ''' Full amount stored on the last voucher's row, before capping.
    ''' </summary>
    Dim _impesinvale As Double

    ''' <summary>
    ''' One entry per voucher applied in this sale; AplicaVale appends to it and
    ''' ExisteNumValeEnLista scans it, so it must be created before either runs.
    ''' </summary>
    Dim _arrValesACobrar As List(Of arrValeaCobrar)


    Private Sub aplicarVale(sender As Object, e As EventArgs) Handles cmdAplicaVale.Click
        ' Only input of more than 19 characters is looked up; shorter input just shows the
        ' missing-number label.
        If txtnumVale.Text.Length > 19 Then

            Dim numFacturaAplicada As Long = 0
            Dim fechaFacturaAplicada As String = ""
            Dim empFactAplicada As String = ""
            Dim fcaducidad As Date = New Date(1900, 1, 1)

            Dim numValeLista As Long = 0
            ' If the text is not a valid Long, numValeLista stays 0.
            Long.TryParse(txtnumVale.Text, numValeLista)
            If ExisteNumValeEnLista(numValeLista) = False Then
                If AplicaVale(txtnumVale.Text, numFacturaAplicada, fechaFacturaAplicada, empFactAplicada, fcaducidad) = True Then
                    ' Once a voucher is applied, the exit button is hidden and the cancel-voucher
                    ' button is enabled.
                    cmdSalirCobrar.Visible = False
                    _numvale = txtnumVale.Text
                    Call enableControl(cmdCancelaVale, True)


                    'si el total aun es cero habilitar el cobro con tarjeta de regalo
                    If txtTotal.Text = 0 Then
                        ' When the voucher covered everything, AplicaVale wrote "0.00" into the
                        ' total, which compares equal to 0, so the sale is set to the gift-card
                        ' payment type and can be finished.
                        Call SeleccionFPago(TipoFPago.TARJ_REGALO, "")

                        Call enableControl(cmdTerminarVenta, True)
                    End If

                Else

                    ' A positive invoice id means the voucher row exists with a zero or negative
                    ' amount, so it is shown as spent on that invoice.
                    If numFacturaAplicada > 0 Then
                        Panel3.Visible = True
                        lblFactura.Text = numFacturaAplicada
                        lblEmpleado.Text = empFactAplicada
                        lblFecha.Text = fechaFacturaAplicada
                        lblCaducidad.Text = fcaducidad.ToShortDateString

                        ' The sentinel early date means no expiry was stored for the spent
                        ' voucher.
                        If fcaducidad = New Date(1900, 1, 1) Then lblCaducidad.Text = "No Existe"
                    Else
                        Panel3.Visible = False

                    End If

                    ' Empty means no row or a null date. A spent voucher is reported as used, an
                    ' unspent one with a past date as expired, and any other as missing.
                    Dim cadfecha As String = ObtenerCaducidadVale(txtnumVale.Text)

                    ' ObtenerCaducidadVale returns zero-padded year-month-day text, so an ordinal
                    ' comparison with today in the same format follows calendar order.
                    If cadfecha.Length > 0 AndAlso numFacturaAplicada = 0 AndAlso cadfecha <> "1900-01-01" AndAlso String.CompareOrdinal(cadfecha, Date.Today.ToString("yyyy-MM-dd")) < 0 Then
                        Dim mensaje(4) As String
                        mensaje(0) = "El vale ha CADUCADO."
                        mensaje(1) = txtnumVale.Text
                        mensaje(2) = "Su fecha de caducidad fue: "
                        mensaje(3) = cadfecha
                        mensaje(4) = "No es posible utilizarlo."

                        MsgBox(String.Concat(mensaje), MsgBoxStyle.OkOnly, Application.ProductName)
                    ElseIf numFacturaAplicada > 0 Then
                        MsgBox("El vale ya fue utilizado y no es posible utilizarlo.", MsgBoxStyle.OkOnly, Application.ProductName)
                    Else
                        MsgBox("El vale que desea utilizar no existe.", MsgBoxStyle.OkOnly, Application.ProductName)

                    End If

                    ' Shown for every rejection reason, not only a missing voucher.
                    frNoExisteVale.Visible = True
                    txtnumVale.Focus()
                End If

            Else
                ' This check covers only vouchers already applied in the current sale.
                MsgBox("Este vale ya se introdujo anteriormente y no es posible utilizarlo varias veces en la misma venta.", MsgBoxStyle.OkOnly, "Num Vale Repetido")
            End If


        Else

            lblFaltaNumero.Visible = True

            txtnumVale.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns the expiry as yyyy-MM-dd, or an empty string when no row matches or the date is
    ''' null; unparseable input queries id 0.
    ''' </summary>
    Public Function ObtenerCaducidadVale(numvale As String) As String
        Dim fcaducidad As String = ""
        Dim idVale As Long = 0
        Long.TryParse(numvale, idVale)
        Dim sql As String = "Select fecha_caducidad From vales where num_id = " & CStr(idVale)
        Dim rs As DataTableReader = usarMySQLLocal.ConsultaBD_DataTableReader(sql)

        If rs.Read Then

            If IsDBNull(rs("fecha_caducidad")) = False Then
                Dim tmpCadu As Date = CDate(rs("fecha_caducidad"))
                fcaducidad = tmpCadu.ToString("yyyy-MM-dd")
            End If
        End If
        rs.Close()
        ObtenerCaducidadVale = fcaducidad
    End Function
    ''' <summary>
    ''' Linear scan that stops at the first entry with the same number.
    ''' </summary>
    Public Function ExisteNumValeEnLista(numero As Long) As Boolean
        Dim encontrado As Boolean = False

        For Each vale As arrValeaCobrar In _arrValesACobrar
            If vale.numVale = numero Then
                encontrado = True
                Exit For
            End If
        Next
        ExisteNumValeEnLista = encontrado
    End Function

    ''' <summary>
    ''' Returns True only for a row with a positive amount and either no expiry or one of today or
    ''' later. An expired positive voucher returns False with numFacturaAplicada left at 0. A zero
    ''' or negative amount returns False and fills the invoice outputs.
    ''' </summary>
    Public Function AplicaVale(numvale As String, ByRef numFacturaAplicada As Long, ByRef fechaFacturaAplicada As String, ByRef empFactAplicada As String, ByRef fcaducidad As Date) As Boolean
        Dim VsiEliminado As Boolean = False


        ' tpagar is a String holding the CDbl result, so under a comma-decimal culture it reads
        ' like "12,5". It is read back with CDbl below.
        Dim tpagar As String = CDbl(IIf(txtTotal.Text.Length > 0, txtTotal.Text, "0"))
        Dim idVale As Long = 0
        Long.TryParse(numvale, idVale)
        ' Any voucher with this number returns a row.
        ' Otherwise there is no row and the function returns False.
        Dim sql As String = "Select * From vales where num_id = " & CStr(idVale)
        Dim rs As DataTableReader = usarMySQLLocal.ConsultaBD_DataTableReader(sql)

        Dim _impeVale As Double = 0


        If rs.Read Then
            If IsDBNull(rs("importe")) = False Then
                ' A null expiry becomes the sentinel early date, which the next check treats as
                ' never expiring.
                If IsDBNull(rs("fecha_caducidad")) Then fcaducidad = New Date(1900, 1, 1) Else fcaducidad = CDate(rs("fecha_caducidad"))
                If rs("importe") > 0 Then
                    'si la fecha de caducidad es menor a hoy, el vale ya no tiene validez
                    If fcaducidad = New Date(1900, 1, 1) Or fcaducidad >= Date.Today Then
                        VsiEliminado = True
                        _impeVale = 0
                        'aplicar el vale
                        _imporvale = CDbl(rs("importe"))
                        _impesinvale = _imporvale

                        ' For a total of 30 and a voucher of 50, the leftover is 20, 30 is applied
                        ' and the total becomes 0. For a total of 80, the leftover is 0 and the
                        ' total becomes 30.
                        If _imporvale >= CDbl(tpagar) Then

                            _totalsinvale = Math.Round(_imporvale - CDbl(tpagar), 2)
                            _imporvale = CDbl(tpagar)
                            tpagar = 0


                            ' txtTotal still holds the pre-voucher total here, so the recorded
                            ' applied amount equals that total.
                            _impeVale = IIf(txtTotal.Text.Length > 0, txtTotal.Text, "0")
                        Else

                            _totalsinvale = 0
                            tpagar = tpagar - _imporvale
                            _impeVale = rs("importe")

                        End If
                        ' Writes the reduced total with 2 decimals and digit grouping, so later
                        ' reads of txtTotal see it.
                        txtTotal.Text = FormatNumber(tpagar, 2, TriState.True, TriState.True, TriState.True)

                        cmdPagoTarjetaRegalo.Visible = True

                        ' The placeholder exists only until the first replacement, so the label
                        ' keeps the first voucher's amount.
                        lblInfoVale.Text = lblInfoVale.Text.Replace("#importe#", FormatNumber(rs("importe"), 2, TriState.True, TriState.True, TriState.True))

                        'Reginsamos en la matriz para poder volver a él más adelante
                        _arrValesACobrar.Add(New arrValeaCobrar(numvale, _impeVale, _totalsinvale, _impesinvale, _imporvale))

                    End If
                Else

                    ' For a zero or negative amount, the voucher's invoice id is returned and
                    ' looked up for its number, date and employee.
                    numFacturaAplicada = CLng(rs("num_factura"))
                    sql = "Select numfactura, f_alta, empleado from facturas where id = " & CStr(numFacturaAplicada)
                    rs = usarMySQLLocal.ConsultaBD_DataTableReader(sql)
                    If rs.Read Then
                        ' Joins the invoice number and its f_alta value with a space; the handler
                        ' shows this as the date label.
                        fechaFacturaAplicada = CStr(rs("numfactura") & " " & rs("f_alta"))
                        empFactAplicada = CStr(rs("empleado"))
                    End If

                End If
            End If
        End If

        rs.Close()

        AplicaVale = VsiEliminado
    End Function


    ''' <summary>
    ''' Reads precio from the first factura_vale row for the voucher. No row, a null price or any
    ''' exception gives 0.
    ''' </summary>
    Private Function obtenerImporteVale(ByVal idVale As Long) As Double
        Dim importe As Double = 0


        Try
            Dim matech As String = "Select * FROM factura_vale WHERE id_vale =" & CStr(idVale)
            Dim rs As DataTableReader = usarMySQLLocal.ConsultaBD_DataTableReader(matech)

            If rs.Read Then
                If IsDBNull(rs("precio")) = False Then importe = rs("precio")
            End If
            rs.Close()

        Catch ex As Exception
            importe = 0
        End Try


        obtenerImporteVale = importe
    End Function

    ''' <summary>
    ''' Expresses importeVale as a share of the invoice total and lowers each mixed-payment balance
    ''' row of that invoice by that share. It then calls repartirSaldoNC for the invoice.
    ''' </summary>
    Private Sub RegresaAStock(idFactura As Long, importeVale As Double)

        'Regresa al stock el crédito usado de la factura idFactura en una cantidad igual al porcentaje pagado con el vale
        Dim tFacturasPagoMixto As String = "facturas_pago_mixto"

        Dim saldoFacturaPagoMixto As Double = 0.0
        Dim impSaldo As Double = 0.0


        'Primero obten el total de la factura
        Dim totFact As Double = obtenerTotalFact(idFactura)

        'Obten el porcertaje que será utilizado para el pago en efectivo
        Dim porcVale As Double = 0

        If totFact > 0.0 Then
            ' A voucher of 50 on a 200 invoice gives 25. With a non-positive total it stays 0, so
            ' no balance changes.
            porcVale = (importeVale / totFact) * 100
        End If

        'Revisa si fue una venta con pago mixto y obten el saldo
        Dim sqlPagoMixto As String = "Select * FROM " & tFacturasPagoMixto & " Where id_factura = " & CStr(idFactura)
        Dim rs As DataTableReader = usarMySQLLocal.ConsultaBD_DataTableReader(sqlPagoMixto)
        While rs.Read

            saldoFacturaPagoMixto = rs("saldo")
            ' Continuing that case, a balance of 80 is reduced by 20.
            impSaldo = saldoFacturaPagoMixto * (porcVale / 100)

            'Ahora resta el saldo del repartirSaldoNC
            Dim saldoSql As String = "Update " & tFacturasPagoMixto & " Set saldo=saldo - " & CStr(Math.Round(0 + impSaldo, 2)) & " Where id_factura=" & CStr(rs("id_factura"))


            ' One update runs per balance row read for this invoice.
            usarMySQLLocal.Update_BD_Local(tFacturasPagoMixto, saldoSql, "", True, "Se restó " & CStr(idFactura) & "del campo saldoNC en " & tFacturasPagoMixto & " el valor del vale: " & CStr(impSaldo), False, "", "", "", 0)

        End While
        rs.Close()

        ' Runs after the reader is closed, whether or not any balance row was found.
        repartirSaldoNC(idFactura)
    End Sub
End Class

' Closes a sale from the payment form. It reads the amounts typed into the form, gets an invoice
' number, and writes the invoice or credit note from the temporary rows kept under PeriodId. It
' then deletes those temporary rows and handles electronic registration and sending, ticket and
' full-page printing, the cash drawer, an optional email and freeing the table. There are three
' paths: a new sale, a finished modification of an existing invoice (which adds a credit note when
' the totals changed), and a credit note against _De_Abono_NumFactura. Local flags carry each
' decision forward: tickOn marks a finished modification, NumAbono is above -1 only for the credit
' path, and facturaNum holds the credit-note number for the later electronic steps. The order
' matters: the number is fetched before anything is written, the temporary rows are read before
' they are deleted, and electronic records are saved before Enviar runs.
Imports BotonAyuda
Imports App
Imports FacturacionElectronicaPV

Partial Public Class frmCobrar
    Inherits Form

    ''' <summary>
    ''' Any non-empty amount box must hold a number that CDbl can parse in the current culture, or
    ''' the conversion throws before anything is written. The method ends by resetting
    ''' _De_Abono_NumFactura to -1, so the next call takes the normal sale path unless a caller sets
    ''' it again.
    ''' </summary>
    Public Sub FinalizarVenta()

        ' Stays False except when a modification is finished. Later blocks use it to choose the
        ' modification variant for electronic records, sending and printing.
        Dim tickOn As Boolean = False
        Dim NumFactura As Long = -1
        ' Card part of a mixed payment. It is typed Double by inference from 0.0, and an empty box
        ' leaves it at 0.
        Dim entregadoMixto = 0.0
        If txtMixtoTarjeta.Text.Length > 0 Then
            entregadoMixto = CDbl(txtMixtoTarjeta.Text)
        End If
        Dim ValorRecargo As Double = 0
        Dim importeRecargo As Double = 0
        ' The surcharge value comes from the box's Tag and the amount from its Text. Both are read
        ' only when Text is non-empty, and the Tag must then convert to Double.
        If txtRecargo.Text.Length > 0 Then
            ValorRecargo = CDbl(txtRecargo.Tag)
            importeRecargo = CDbl(txtRecargo.Text)
        End If
        ' Assigning Nothing to a Double gives 0. A non-empty box is converted implicitly from
        ' text, and text that is not a number throws.
        Dim DtoEuros As Double = Nothing
        If txtDescuento.Text = "" Then
            DtoEuros = 0
        Else
            DtoEuros = txtDescuento.Text
        End If
        Dim Propina As Double = Nothing
        If Len(txtPropina.Text) > 0 Then
            Propina = CDbl(txtPropina.Text)
        End If

        Dim EsFacturaNormal As Boolean = False
        ' EsFacturaNormal is True only when the sale type equals this string-table entry. It is
        ' passed to every numbering, save and print call below, and it selects the header table
        ' used further down.
        If Tipo_Venta_Parametro = StringTable.GetString(51549) Then
            EsFacturaNormal = True
        End If

        ' A modification reuses the number already reserved for PeriodId. Every other case,
        ' including a credit note, takes the next real number for the selected series.
        If ModificarFactura Then
            NumFactura = CLng(TotalCalculator.obtenerNumFacturaModificacion(Connection, CStr(PeriodId)))
        Else
            NumFactura = TotalCalculator.ObtenerNumFacReal(Connection, EsFacturaNormal)
        End If

        ' In the credit-note path this still holds the number obtained above, not NumAbono.
        _lastSaleNumber = NumFactura

        'Ver si imprime cocina si se ha marcado
        If Me.chkImprimiCocina.Checked = True Then
            ' Runs before the temporary rows and kitchen sends for PeriodId are deleted further
            ' down.
            ImprimirComandasCocinaRestaurante()
        End If

        ' Becomes True only in the modification-with-credit path, when the stored and temporary
        ' figures differ. Together with tickOn and _De_Abono, it later selects credit-note
        ' printing instead of the normal invoice.
        Dim HayDatosModificadosEnGrabarFactura As Boolean = False
        Dim NumAbono As Long = -1
        ' -1 means no credit note against a given invoice was requested. Any other value sends
        ' control to the credit branch below.
        If _De_Abono_NumFactura = -1 Then
            ' Detail is written before the header, both from the temporary rows of PeriodId. The
            ' pair is skipped only when ModificarFactura and _De_Abono are both True, which is the
            ' case the next block handles. tickOn is still False at this point.
            If Not ModificarFactura Or Not _De_Abono Then
                TotalCalculator.GrabarDetalle_Factura(Connection, NumFactura, PeriodId, _isCardPayment, _saleId, EsFacturaNormal, DtoEuros, ValorRecargo, importeRecargo)
                TotalCalculator.GrabarCabecera_Factura(Connection, paisFactura, NumFactura, PeriodId, lblNomFPago.Tag, entregadoMixto, tickOn, _isCardPayment, _openedAt, DtoEuros, ValorRecargo, importeRecargo, EsFacturaNormal, _bonoDendaAmount)
            End If
            If ModificarFactura And _De_Abono Then
                ' Wraps the same underlying connection that Connection uses.
                Dim Conex As ConexionNet = New ConexionNet(Connection._conexion)
                Dim TotalBase As Double = 0
                Dim TotalSuma As Double
                ' Compares the stored invoice with the temporary rows. A different sum or base, or
                ' a temporary line count different from _saleId, marks the invoice as changed. For
                ' example, a stored sum of 45.00 against a temporary sum of 47.50 sets the flag.
                ' Equal sums and bases with 3 lines and _saleId 3 leave it False, and then no
                ' credit note is made. The comparison is exact Double equality.
                TotalSuma = FuncionesModificacionFacturas.ObtenerDatosFactura(Conex, NumFactura, TotalBase, TotalSuma, EsFacturaNormal)
                Dim TotalBaseTemp As Double = 0
                Dim TotalSumaTemp As Double
                Dim NumLineasTemp As Double = 0
                TotalSumaTemp = FuncionesModificacionFacturas.ObtenerDatosFacturaTemp(Conex, PeriodId, TotalBaseTemp, TotalSumaTemp, NumLineasTemp)
                If TotalSuma <> TotalSumaTemp Or TotalBase <> TotalBaseTemp Then HayDatosModificadosEnGrabarFactura = True
                If _saleId <> NumLineasTemp Then HayDatosModificadosEnGrabarFactura = True
                If HayDatosModificadosEnGrabarFactura Then
                    Dim nummodificacion As Long = -1
                    ObtenerNumModificacion(PeriodId, nummodificacion)
                    ' The new credit-note number goes into both _De_Abono_NumAbono and facturaNum.
                    ' facturaNum is the value the rectificative and electronic steps read later.
                    _De_Abono_NumAbono = TotalCalculator.ObtenerNumAbono(Connection)
                    facturaNum = _De_Abono_NumAbono
                    ' The credit-note header is saved first, then its detail is checked and saved,
                    ' and then a local row is updated with the payment method from
                    ' lblNomFPago.Tag. ModificarTotalesCabeceraAbono runs after those header and
                    ' detail writes. The modification header and detail are recorded last.
                    FuncionesHistorialModificacioes.Guardar_modificacion_cabecera_abono_restaurante(Conex, _De_Abono_NumAbono, NumFactura, 0, _employee.Title, _employee.Id, TaxIncluded, _conexion, Me.codMesaCobrar, nummodificacion)
                    FuncionesHistorialModificacioes.Comprobacion_Guardar_Detalle_Modificacion_restaurante(Conex, PeriodId, _De_Abono_NumAbono, NumFactura, TaxIncluded, EsFacturaNormal, False)
                    Connection.Update_BD_Local(StringTable.GetString(62908), StringTable.GetString(62937) & lblNomFPago.Tag & StringTable.GetString(4104), "", False, StringTable.GetString(42708) & _De_Abono_NumAbono, False, "", "", "", -1)
                    FuncionesHistorialModificacioes.ModificarTotalesCabeceraAbono(Conex, _De_Abono_NumAbono, TaxIncluded)
                    FuncionesHistorialModificacioes.GrabarCabecera_Modificacion(Conex, CStr(_De_Abono_NumAbono), _De_Abono_NumAbono, PeriodId, -1, 0, NumFactura, EsFacturaNormal, True)
                    FuncionesHistorialModificacioes.GrabarDetalle_Modificacion(Conex, _De_Abono_NumAbono, PeriodId, NumFactura, EsFacturaNormal, _De_Abono_NumAbono, True)
                End If
            End If
            'Despues de grabar. Borramos los temporales que ya no sirven.
            TotalCalculator.BorrarDetalle_Factura_Temp(Connection, PeriodId, -1, -1, -1, True)
            TotalCalculator.BorrarCabecera_Factura_Temp(Connection, PeriodId)

            ' Kitchen-send records for PeriodId are kept when SobremesaSinHosteleria is set.
            If Not SobremesaSinHosteleria Then
                TotalCalculator.BorrarEnviosAcocina(Connection, PeriodId)
            End If

            If ImpresionNoFiscal Then Imprimir_ventas_sin_fiscal(NumFactura)
            ' Resetting ModificarFactura here means the header update further down also runs for a
            ' finished modification. Setting tickOn sends the electronic and printing steps into
            ' their modification variants.
            If ModificarFactura Then
                'Permitimos que a partir de ahora pueda borrar factura.
                TotalCalculator.EliminarReferencia_Modificacion(Connection, CStr(PeriodId))
                ModificarFactura = False
                tickOn = True
            End If
        Else
            ' Credit note against an existing invoice: a new number is taken, and the detail and
            ' header are written with _De_Abono_NumFactura as the referenced invoice.
            NumAbono = TotalCalculator.ObtenerNumAbono(Connection)
            TotalCalculator.GrabarDetalle_Abono(Connection, NumAbono, PeriodId, _De_Abono_NumFactura, EsFacturaNormal)
            TotalCalculator.GrabarCabecera_Abono(Connection, paisFactura, NumAbono, PeriodId, lblNomFPago.Tag, entregadoMixto, _De_Abono_NumFactura, EsFacturaNormal)
            If _FacturacionElectronica Or _FacturacionElectronicaTBAI Then
                Dim Conex As ConexionNet = New ConexionNet(Connection._conexion)
                ' facturaNum is set to the credit-note number so the rectificative records and the
                ' later electronic registration refer to it.
                facturaNum = NumAbono
                FuncionesModificacionFacturas.GrabarCabecera_Rectificativa(Conex, CStr(NumAbono), facturaNum, PeriodId, -1, 0, _De_Abono_NumFactura, EsFacturaNormal, True)
                FuncionesModificacionFacturas.GrabarDetalle_Rectificativa(Conex, facturaNum, PeriodId, _De_Abono_NumFactura, EsFacturaNormal, NumAbono, True)

                Dim comentLog = StringTable.GetString(62948)
                ' In this expression + binds tighter than &, so the logged number is facturaNum
                ' plus one. For example, credit note 57 is logged as 58.
                Connection.Update_BD_Local(StringTable.GetString(40351), StringTable.GetString(39050) & facturaNum + 1 & StringTable.GetString(4104), "", False, StringTable.GetString(63001) & comentLog & StringTable.GetString(12768), False, "", "", "", -1)

            End If
            ' Deletes the temporary rows for PeriodId with False as the last argument, unlike the
            ' sale path.
            TotalCalculator.BorrarDetalle_Factura_Temp(Connection, PeriodId, -1, -1, -1, False)
            TotalCalculator.BorrarCabecera_Factura_Temp(Connection, PeriodId)
        End If

        ' A tip is recorded only when the box holds a value above 0. Any earlier row for
        ' NumFactura is deleted before the insert, so repeating the call leaves one row per
        ' invoice number.
        If Len(txtPropina.Text) > 0 Then
            If CDbl(txtPropina.Text) > 0 Then
                GrabarPedido_Temporal()
                ' The tip goes in as typed in the box, and the date uses the current culture's
                ' short date format.
                Dim pequerypedidos As String = StringTable.GetString(63022) & NumFactura & StringTable.GetString(4104)
                pequerypedidos = pequerypedidos & StringTable.GetString(63041) & txtPropina.Text & StringTable.GetString(4104)
                pequerypedidos = pequerypedidos & StringTable.GetString(36877) & Date.Now.ToShortDateString & StringTable.GetString(4104)
                pequerypedidos = pequerypedidos & StringTable.GetString(63058) & _employee.Id & StringTable.GetString(4104)
                pequerypedidos = pequerypedidos & StringTable.GetString(63083) & _employee.Title & StringTable.GetString(4104)
                Connection.Delete_BD_Local(StringTable.GetString(63108), "", False, StringTable.GetString(63022) & NumFactura)
                Connection.Insert_BD_Local(StringTable.GetString(63108), pequerypedidos, "", False, "")
            End If
        End If

        ' In the credit branch ModificarFactura may still be True, so this update is skipped
        ' there. New sales and finished modifications, which were reset above, always reach it.
        If ModificarFactura = False Then
            Dim TablaCab As String = StringTable.GetString(51685)
            If EsFacturaNormal Then
                TablaCab = StringTable.GetString(63125)
            End If
            ' Stores PeriodId on the header row selected by NumFactura, in the table chosen just
            ' above.
            Connection.Update_BD_Local(TablaCab, StringTable.GetString(63156) & PeriodId & StringTable.GetString(4104), "", False, StringTable.GetString(42708) & NumFactura, False, "", "", "", -1)
            ' The customer name is saved only when _saleId is 0 or negative.
            If _saleId <= 0 Then
                GrabarNomCliente(TablaCab, NumFactura)
            End If
        End If


        'Intentamos enviar la factura a TicketBai.
        Dim EnviadoCorrectoTickBai As Boolean = False
        ' Fetched fresh right before each electronic save, so every save gets the current next
        ' consecutive number.
        Dim numfacConsecutivo As Long = 0
        If _FacturacionElectronica Or _FacturacionElectronicaTBAI Then

            ' For a finished modification whose original invoice already has an electronic record,
            ' the stored totals are compared with the rectificative rows for facturaNum. If
            ' nothing changed, the rectificative is deleted. If anything changed, its number is
            ' updated and the flag is set True, which allows the modification to be registered and
            ' sent below. This Conex is built on Connection2, not on Connection.
            If tickOn Then
                Dim Conex As ConexionNet = New ConexionNet(Connection2)
                If FuncionesComunes.ExisteNumfacturaElectronica(Conex, NumFactura, EsFacturaNormal) Then
                    Dim TotalBase As Double = 0
                    Dim TotalSuma As Double
                    TotalSuma = FuncionesModificacionFacturas.ObtenerDatosFactura(Conex, NumFactura, TotalBase, TotalSuma, EsFacturaNormal)
                    Dim TotalBaseTemp As Double = 0
                    Dim TotalSumaTemp As Double
                    Dim NumLineasTemp As Double = 0
                    TotalSumaTemp = FuncionesModificacionFacturas.ObtenerDatosFacturaRectificativaTemp(Conex, facturaNum, TotalBaseTemp, TotalSumaTemp, NumLineasTemp)
                    If TotalSuma <> TotalSumaTemp Or TotalBase <> TotalBaseTemp Then EnviadoCorrectoTickBai = True
                    If _saleId <> NumLineasTemp Then EnviadoCorrectoTickBai = True
                    If EnviadoCorrectoTickBai = False Then
                        FuncionesModificacionFacturas.BorrarCabeceraDetalleRectificativa(Conex, facturaNum, False)
                    Else
                        FuncionesModificacionFacturas.ActualizarNumFacturaRectificativa(Conex, facturaNum, False)
                    End If
                End If

            End If

        End If


        ' A new sale, neither a finished modification nor a credit note. It gets the next
        ' consecutive electronic number, its record is saved, and the flag is set so the sending
        ' step can run.
        If Not tickOn And NumAbono = -1 Then

            If _FacturacionElectronica Or _FacturacionElectronicaTBAI Then
                Dim Conex As ConexionNet = New ConexionNet(Connection2)
                EnviadoCorrectoTickBai = True
                numfacConsecutivo = FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(Conex)
                FuncionesComunes.GuardarFacturaElectronica(Conex, EsFacturaNormal, numfacConsecutivo, NumFactura)
            End If

        End If

        If _FacturacionElectronica Or _FacturacionElectronicaTBAI Then
            ' A modification is registered only when the comparison above found a change.
            If tickOn And EnviadoCorrectoTickBai Then
                Dim Conex As ConexionNet = New ConexionNet(Connection2)
                numfacConsecutivo = FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(Conex)
                FuncionesModificacionFacturas.GuardarModificacionFactura(Conex, facturaNum, numfacConsecutivo, NumFactura, False)
            End If
            ' A credit note is registered only if the invoice it refers to already has an
            ' electronic record. Otherwise the flag stays as it was.
            If NumAbono > 0 Then
                Dim Conex As ConexionNet = New ConexionNet(Connection2)
                If FuncionesComunes.ExisteNumfacturaElectronica(Conex, _De_Abono_NumFactura, EsFacturaNormal) Then
                    EnviadoCorrectoTickBai = True
                    numfacConsecutivo = FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(Conex)
                    FuncionesModificacionFacturas.GuardarModificacionFactura(Conex, facturaNum, numfacConsecutivo, _De_Abono_NumFactura, False)
                End If
            End If
        End If

        If _FacturacionElectronica Then
            ' Deferred sending or no connection marks the record pending and clears the flag, so
            ' the sending branch below is skipped. The same thing happens for the second
            ' electronic mode in the next block.
            If EnvioDiferidoTicketBai Or Not HayConexionInternet() Then
                Dim Conex As ConexionNet = New ConexionNet(Connection._conexion)
                FuncionesComunes.PonerEstadoPendiente(Conex)
                EnviadoCorrectoTickBai = False
            End If
        End If

        If _FacturacionElectronicaTBAI Then
            If EnvioDiferidoVeriFactu Or Not HayConexionInternet() Then
                Dim Conex As ConexionNet = New ConexionNet(Connection._conexion)
                FuncionesComunes.PonerEstadoPendienteVeriFactu(Conex)
                EnviadoCorrectoTickBai = False
            End If
        End If


        ' When the first electronic mode is set and sending is still allowed, that branch runs.
        ' Otherwise the second mode's branch runs if its own flag allows sending. If neither
        ' applies, local ticket printing runs. That includes an electronic sale left pending, when
        ' ImprimirTicketActivo is set. If both electronic flags are on, only the first branch
        ' sends.
        If ImprimirTicketActivo Or _FacturacionElectronica Or _FacturacionElectronicaTBAI Then
            If _FacturacionElectronica And EnviadoCorrectoTickBai Then
                Dim Conex As ConexionNet = New ConexionNet(Connection2)

                ' licenciaActiva is only ever set to False here, never back to True. The result
                ' feeds the expiry warning shown after each send.
                If FuncionesComunes.TieneLicenciaActiva(Conex, Session & ColorScheme, False) = False Then
                    FuncionesComunes.licenciaActiva = False
                End If
                Dim fechaCaducidadTBAI As Date = FuncionesComunes.ObtenerFTbai(Conex, Session, ColorScheme)
                Dim ImporteCambio As String = txtCambio.Text
                ' Until On Error GoTo 0, a runtime error skips to the next statement. A failing
                ' Enviar therefore does not stop the drawer, printing and table-release steps that
                ' follow.
                On Error Resume Next

                ' Sending needs all of these: sending not deferred, a connection, and a non-empty
                ' certificate key and certificate name. If any is missing, the record is marked
                ' pending instead.
                If Not EnvioDiferidoTicketBai And HayConexionInternet() And FuncionesComunes.claveCertificadoTicketbai.Length > 0 And FuncionesComunes.NombrecertificadoTicketbai.Length > 0 Then
                    frEnviandoTicketBai.Visible = True
                    Me.Label21.Refresh()
                    ' NumAbono -1 means an invoice or a modification, and any other value means a
                    ' credit note. tickOn then separates a modification from a new invoice.
                    If NumAbono = -1 Then
                        If tickOn Then
                            ProgressBar1.PerformStep()
                            If Not EnvioDiferidoTicketBai And HayConexionInternet() And FuncionesComunes.claveCertificadoTicketbai.Length > 0 And FuncionesComunes.NombrecertificadoTicketbai.Length > 0 Then
                                ProgressBar1.PerformStep()
                                ' The modification is sent with NumFacturaReal and facturaNum, and
                                ' the amount handed over and the change are taken as text from the
                                ' form.
                                Dim envioModificacion As New FacturacionElectronicaPeru.ModificacionFacturaPV_R(Conex, PathCertificadoFile, PathCertificadoFichero, NumFacturaReal, facturaNum, Me.txtEntrega.Text, ImporteCambio, egfp, eMix, NumberFormat, paisFactura, EsFacturaNormal, NumCopiasTicket, ImprimirTicketActivo)
                                ProgressBar1.PerformStep()
                                envioModificacion.Enviar()
                                ProgressBar1.PerformStep()
                                ' The warning appears when the licence is inactive or the expiry
                                ' date is within 10 days. An expiry exactly 10 days away triggers
                                ' it. An expiry 11 days away does not.
                                If FuncionesComunes.licenciaActiva = False Or Date.Now.AddDays(10).Date >= fechaCaducidadTBAI Then
                                    FuncionesComunes.MostrarAvisoCaducidad(Conex, Session, ColorScheme)
                                End If
                            Else
                                FuncionesComunes.PonerEstadoPendiente(Conex)
                            End If
                        Else
                            ProgressBar1.PerformStep()
                            If frPagoMixto.Visible Then
                                ProgressBar1.PerformStep()
                                ' Mixed payment reports cash plus card as the amount handed over.
                                ' For example, 12.5 + 7.5 gives "20.00", with the decimal
                                ' separator of the current culture. An empty box counts as 0.
                                Dim envioFactura As New FacturacionElectronicaPV.EnviarFacturaPV_R(Conex, PathCertificadoFile, PathCertificadoFichero, NumFactura, FormatNumber(If(txtMixtoEfectivo.Text.Length > 0, CDbl(txtMixtoEfectivo.Text), 0.0) + If(txtMixtoTarjeta.Text.Length > 0, CDbl(txtMixtoTarjeta.Text), 0.0), 2), txtMixtoCambio.Text, egfp, eMix, NumberFormat, paisFactura, EsFacturaNormal, NumCopiasTicket, ImprimirTicketActivo)
                                ProgressBar1.PerformStep()
                                envioFactura.Enviar()
                                ProgressBar1.PerformStep()
                                If FuncionesComunes.licenciaActiva = False Or Date.Now.AddDays(10).Date >= fechaCaducidadTBAI Then
                                    FuncionesComunes.MostrarAvisoCaducidad(Conex, Session, ColorScheme)
                                End If
                            Else
                                ' Without a mixed payment, the handed-over amount and the change
                                ' go to the sender as typed.
                                Dim envioFactura As New FacturacionElectronicaPV.EnviarFacturaPV_R(Conex, PathCertificadoFile, PathCertificadoFichero, NumFactura, Me.txtEntrega.Text, ImporteCambio, egfp, eMix, NumberFormat, paisFactura, EsFacturaNormal, NumCopiasTicket, ImprimirTicketActivo)
                                envioFactura.Enviar()
                                If FuncionesComunes.licenciaActiva = False Or Date.Now.AddDays(10).Date >= fechaCaducidadTBAI Then
                                    FuncionesComunes.MostrarAvisoCaducidad(Conex, Session, ColorScheme)
                                End If
                            End If
                        End If
                    Else
                        ' These conditions repeat the outer check, and the connection is tested
                        ' again at this point.
                        If Not EnvioDiferidoTicketBai And HayConexionInternet() And FuncionesComunes.claveCertificadoTicketbai.Length > 0 And FuncionesComunes.NombrecertificadoTicketbai.Length > 0 Then
                            frEnviandoTicketBai.Visible = True
                            Me.Label21.Refresh()
                            ProgressBar1.PerformStep()
                            ' The credit note is sent with facturaNum as its own number and
                            ' _De_Abono_NumFactura as the invoice it corrects.
                            Dim envioAbono As New FacturacionElectronicaPV.AbonoFacturaPV_R(Conex, facturaNum, PathCertificadoFile, PathCertificadoFichero, _De_Abono_NumFactura, Me.txtEntrega.Text, ImporteCambio, egfp, eMix, NumberFormat, paisFactura, EsFacturaNormal, NumCopiasTicket, ImprimirTicketActivo)
                            ProgressBar1.PerformStep()
                            envioAbono.Enviar()
                            ProgressBar1.PerformStep()
                            ProgressBar1.PerformStep()

                            If FuncionesComunes.licenciaActiva = False Or Date.Now.AddDays(10).Date >= fechaCaducidadTBAI Then
                                FuncionesComunes.MostrarAvisoCaducidad(Conex, Session, ColorScheme)
                            End If

                        Else
                            FuncionesComunes.PonerEstadoPendiente(Conex)
                        End If
                    End If
                Else
                    FuncionesComunes.PonerEstadoPendiente(Conex)
                End If
                On Error GoTo 0
            Else
                ' Same flow as the branch above, but using the second mode's classes, certificate
                ' fields, licence check, deferred flag and pending state. It runs only when the
                ' first mode is off.
                If _FacturacionElectronicaTBAI And EnviadoCorrectoTickBai Then
                    Dim Conex As ConexionNet = New ConexionNet(Connection2)

                    If FuncionesComunes.TieneLicenciaActivaVeriFactu(Conex, Session & ColorScheme, False) = False Then
                        FuncionesComunes.licenciaActiva = False
                    End If
                    Dim fechaCaducidadVeriFactu As Date = FuncionesComunes.ObtenerFVeriFactu(Conex, Session, ColorScheme)
                    Dim ImporteCambio As String = txtCambio.Text
                    On Error Resume Next
                    ' If any of the second mode's sending conditions fail, the record is marked
                    ' pending in that mode's own state, not sent.
                    If Not EnvioDiferidoVeriFactu And HayConexionInternet() And FuncionesComunes.claveCertificadoVeriFactu.Length > 0 And FuncionesComunes.NombrecertificadoVeriFactu.Length > 0 Then
                        frEnviandoTicketBai.Visible = True
                        Me.Label21.Refresh()
                        If NumAbono = -1 Then
                            If tickOn Then
                                ProgressBar1.PerformStep()
                                If Not EnvioDiferidoVeriFactu And HayConexionInternet() And FuncionesComunes.claveCertificadoVeriFactu.Length > 0 And FuncionesComunes.NombrecertificadoVeriFactu.Length > 0 Then
                                    ProgressBar1.PerformStep()
                                    ' For the second mode, the modification is sent with
                                    ' NumFacturaReal and facturaNum, the same way as in the first
                                    ' mode.
                                    Dim envioModificacion As New FacturacionElectronicaPV.ModificacionFacturaVF_R(Conex, PathCertificadoFile, PathCertificadoFichero, NumFacturaReal, facturaNum, Me.txtEntrega.Text, ImporteCambio, egfp, eMix, NumberFormat, paisFactura, EsFacturaNormal, NumCopiasTicket, ImprimirTicketActivo)
                                    ProgressBar1.PerformStep()
                                    envioModificacion.Enviar()
                                    ProgressBar1.PerformStep()
                                    If FuncionesComunes.licenciaActiva = False Or Date.Now.AddDays(10).Date >= fechaCaducidadVeriFactu Then
                                        FuncionesComunes.MostrarAvisoCaducidadVeriFactu(Conex, Session, ColorScheme)
                                    End If
                                Else
                                    FuncionesComunes.PonerEstadoPendienteVeriFactu(Conex)
                                End If
                            Else
                                ProgressBar1.PerformStep()
                                If frPagoMixto.Visible Then
                                    ProgressBar1.PerformStep()
                                    ' The mixed payment is reported as cash plus card, formatted
                                    ' to two decimals, with the mixed change box passed as typed.
                                    Dim envioFactura As New FacturacionElectronicaPV.EnviarFacturaVF_R(Conex, PathCertificadoFile, PathCertificadoFichero, NumFactura, FormatNumber(If(txtMixtoEfectivo.Text.Length > 0, CDbl(txtMixtoEfectivo.Text), 0.0) + If(txtMixtoTarjeta.Text.Length > 0, CDbl(txtMixtoTarjeta.Text), 0.0), 2), txtMixtoCambio.Text, egfp, eMix, NumberFormat, paisFactura, EsFacturaNormal, NumCopiasTicket, ImprimirTicketActivo)
                                    ProgressBar1.PerformStep()
                                    envioFactura.Enviar()
                                    ProgressBar1.PerformStep()
                                    If FuncionesComunes.licenciaActiva = False Or Date.Now.AddDays(10).Date >= fechaCaducidadVeriFactu Then
                                        FuncionesComunes.MostrarAvisoCaducidadVeriFactu(Conex, Session, ColorScheme)
                                    End If
                                Else
                                    Dim envioFactura As New FacturacionElectronicaPV.EnviarFacturaVF_R(Conex, PathCertificadoFile, PathCertificadoFichero, NumFactura, Me.txtEntrega.Text, ImporteCambio, egfp, eMix, NumberFormat, paisFactura, EsFacturaNormal, NumCopiasTicket, ImprimirTicketActivo)
                                    envioFactura.Enviar()
                                    If FuncionesComunes.licenciaActiva = False Or Date.Now.AddDays(10).Date >= fechaCaducidadVeriFactu Then
                                        FuncionesComunes.MostrarAvisoCaducidadVeriFactu(Conex, Session, ColorScheme)
                                    End If
                                End If
                            End If
                        Else
                            If Not EnvioDiferidoVeriFactu And HayConexionInternet() And FuncionesComunes.claveCertificadoVeriFactu.Length > 0 And FuncionesComunes.NombrecertificadoVeriFactu.Length > 0 Then
                                frEnviandoTicketBai.Visible = True
                                Me.Label21.Refresh()
                                ProgressBar1.PerformStep()
                                ' The credit note is sent under facturaNum, referring to
                                ' _De_Abono_NumFactura.
                                Dim envioAbono As New FacturacionElectronicaPV.AbonoFacturaVF_R(Conex, facturaNum, PathCertificadoFile, PathCertificadoFichero, _De_Abono_NumFactura, Me.txtEntrega.Text, ImporteCambio, egfp, eMix, NumberFormat, paisFactura, EsFacturaNormal, NumCopiasTicket, ImprimirTicketActivo)
                                ProgressBar1.PerformStep()
                                envioAbono.Enviar()
                                ProgressBar1.PerformStep()
                                ProgressBar1.PerformStep()
                                If FuncionesComunes.licenciaActiva = False Or Date.Now.AddDays(10).Date >= fechaCaducidadVeriFactu Then
                                    FuncionesComunes.MostrarAvisoCaducidadVeriFactu(Conex, Session, ColorScheme)
                                End If
                            Else
                                FuncionesComunes.PonerEstadoPendienteVeriFactu(Conex)
                            End If
                        End If
                    Else
                        FuncionesComunes.PonerEstadoPendienteVeriFactu(Conex)
                    End If
                    On Error GoTo 0
                Else
                    ' Local printing runs only with ImprimirTicketActivo. A modification that
                    ' produced a credit note prints that credit note instead of the invoice.
                    If ImprimirTicketActivo Then
                        If HayDatosModificadosEnGrabarFactura And tickOn And _De_Abono Then
                            Dim IMP As New DisenoTicket.Imprimir(Connection, Session & ColorScheme, NumberFormat, PeriodId, 1, False)
                            IMP.ImprimirTicket(PathCertificadoFile, PathCertificadoFichero, _De_Abono_NumAbono, StringTable.GetString(6099), StringTable.GetString(34233), egfp, eMix, False, True, False)
                        Else
                            If NumAbono = -1 Then
                                Dim IMP As New DisenoTicket.Imprimir(Connection, Session & ColorScheme, NumberFormat, PeriodId, 1, False)
                                ' Prints NumCopiasTicket copies. A value of 0 or less prints none,
                                ' because For 1 To 0 does not run. The series selects between a
                                ' boleta and a ticket.
                                Dim VecesImprimir As Integer = NumCopiasTicket
                                For I = 1 To VecesImprimir
                                    If EsFacturaNormal = False Then
                                        IMP.ImprimirTicket(PathCertificadoFile, PathCertificadoFichero, NumFactura, txtEntrega.Text, txtCambio.Text, egfp, eMix, False, False, False)
                                    Else
                                        IMP.ImprimirBoleta(PathCertificadoFile, PathCertificadoFichero, NumFactura, txtEntrega.Text, txtCambio.Text, egfp, eMix)
                                    End If
                                Next
                            Else
                                ' A credit note prints once, with -1 passed in place of PeriodId
                                ' and fixed string-table texts in place of the handed-over amount
                                ' and change.
                                Dim IMP As New DisenoTicket.Imprimir(Connection, Session & ColorScheme, NumberFormat, -1, 1, False)
                                IMP.ImprimirTicket(PathCertificadoFile, PathCertificadoFichero, NumAbono, StringTable.GetString(6099), StringTable.GetString(34233), egfp, eMix, False, True, False)
                            End If
                        End If
                    End If
                End If
            End If
        End If


        If Me.chk_cajetin.Checked Then
            ' Opens the cash drawer only when the box is checked, after any sending and ticket
            ' printing.
            TotalCalculator.AbrirCajetin(Connection, Connection2)
        End If

        ' The full-page invoice uses the first mode's renderer, the second mode's renderer, or the
        ' local one, chosen in that order. Each renderer sits in a box centred on the form: for a
        ' 1024 x 768 form, the 800 x 200 box is placed at (112, 284). var_f is opened before
        ' rendering and closed after it.
        If optFactura.Checked Then
            If _FacturacionElectronica Then
                Dim ubi As New System.Drawing.Point(CInt(Me.Width / 2 - 400), CInt(Me.Height / 2 - 100))
                Dim tam As New System.Drawing.Size(800, 200)
                var_f.Open()
                Dim ds As New FacturacionElectronicaPV.ColorearNet(Connection2, Session, ColorScheme, _
                    Reflection.Assembly.GetExecutingAssembly().GetName.Name & StringTable.GetString(5506) & Me.GetType.ToString)
                Dim [redim] As New FacturacionElectronicaPV.RedimensionarNet(Connection2, Session, ColorScheme)
                Dim imp As New FacturacionElectronicaPV.ImprimirFactura_R(Connection2, var_f, ubi, tam, ds, [redim], Language, "")
                ' The credit-note layout is used only when a modification produced a credit note.
                ' Every other case renders NumFactura.
                If HayDatosModificadosEnGrabarFactura And tickOn And _De_Abono Then
                    imp.CrearAbonoModificacion(_De_Abono_NumAbono, StringTable.GetString(63185))
                Else
                    imp.CrearFactura(NumFactura, EsFacturaNormal)
                End If
                var_f.Close()
            Else
                If _FacturacionElectronicaTBAI Then
                    Dim ubi As New System.Drawing.Point(CInt(Me.Width / 2 - 400), CInt(Me.Height / 2 - 100))
                    Dim tam As New System.Drawing.Size(800, 200)
                    var_f.Open()
                    Dim ds As New FacturacionElectronicaPV.ColorearNet(Connection2, Session, ColorScheme, _
                    Reflection.Assembly.GetExecutingAssembly().GetName.Name & StringTable.GetString(5506) & Me.GetType.ToString)
                    Dim [redim] As New FacturacionElectronicaPV.RedimensionarNet(Connection2, Session, ColorScheme)
                    Dim imp As New FacturacionElectronicaPV.ImprimirFacturaVF_R(Connection2, var_f, ubi, tam, ds, [redim], Language, "")
                    If HayDatosModificadosEnGrabarFactura And tickOn And _De_Abono Then
                        imp.CrearAbonoModificacion(_De_Abono_NumAbono, StringTable.GetString(63185))
                    Else
                        imp.CrearFactura(NumFactura, EsFacturaNormal)
                    End If
                    var_f.Close()
                Else

                    Dim ubi As New System.Drawing.Point(CInt(Me.Width / 2 - 400), CInt(Me.Height / 2 - 100))
                    Dim tam As New System.Drawing.Size(800, 200)
                    var_f.Open()
                    Dim imp As New DisenoTicket.ImprimirFactura(Connection2, var_f, ubi, tam, _colorizer, FormResizer, Language, "")
                    If HayDatosModificadosEnGrabarFactura And tickOn And _De_Abono Then
                        imp.CrearAbonoModificacion(_De_Abono_NumAbono, StringTable.GetString(63185))
                    Else
                        imp.CrearFactura(NumFactura, EsFacturaNormal)
                    End If
                    var_f.Close()
                End If

            End If
        End If

        ' Same choice of renderer and box as above, but drawn with the A5 builder and its own
        ' string-table text for the credit note.
        If optFacturaA5.Checked Then

            If _FacturacionElectronica Then
                Dim ubi As New System.Drawing.Point(CInt(Me.Width / 2 - 400), CInt(Me.Height / 2 - 100))
                Dim tam As New System.Drawing.Size(800, 200)
                var_f.Open()
                Dim ds As New FacturacionElectronicaPV.ColorearNet(Connection2, Session, ColorScheme, _
                    Reflection.Assembly.GetExecutingAssembly().GetName.Name & StringTable.GetString(5506) & Me.GetType.ToString)
                Dim [redim] As New FacturacionElectronicaPV.RedimensionarNet(Connection2, Session, ColorScheme)
                Dim imp As New FacturacionElectronicaPV.ImprimirFactura_R(Connection2, var_f, ubi, tam, ds, [redim], Language, "")
                If HayDatosModificadosEnGrabarFactura And tickOn And _De_Abono Then
                    imp.CrearAbonoModificacion(_De_Abono_NumAbono, StringTable.GetString(63190))
                Else
                    imp.CrearFacturaA5(NumFactura, EsFacturaNormal)
                End If
                var_f.Close()
            Else
                If _FacturacionElectronicaTBAI Then
                    Dim ubi As New System.Drawing.Point(CInt(Me.Width / 2 - 400), CInt(Me.Height / 2 - 100))
                    Dim tam As New System.Drawing.Size(800, 200)
                    var_f.Open()
                    Dim ds As New FacturacionElectronicaPV.ColorearNet(Connection2, Session, ColorScheme, _
                        Reflection.Assembly.GetExecutingAssembly().GetName.Name & StringTable.GetString(5506) & Me.GetType.ToString)
                    Dim [redim] As New FacturacionElectronicaPV.RedimensionarNet(Connection2, Session, ColorScheme)
                    Dim imp As New FacturacionElectronicaPV.ImprimirFacturaVF_R(Connection2, var_f, ubi, tam, ds, [redim], Language, "")

                    If HayDatosModificadosEnGrabarFactura And tickOn And _De_Abono Then
                        imp.CrearAbonoModificacion(_De_Abono_NumAbono, StringTable.GetString(63190))
                    Else
                        imp.CrearFacturaA5(NumFactura, EsFacturaNormal)
                    End If
                    var_f.Close()
                Else
                    Dim ubi As New System.Drawing.Point(CInt(Me.Width / 2 - 400), CInt(Me.Height / 2 - 100))
                    Dim tam As New System.Drawing.Size(800, 200)
                    var_f.Open()
                    Dim imp As New DisenoTicket.ImprimirFactura(Connection2, var_f, ubi, tam, _colorizer, FormResizer, Language, "")
                    If HayDatosModificadosEnGrabarFactura And tickOn And _De_Abono Then
                        imp.CrearAbonoModificacion(_De_Abono_NumAbono, StringTable.GetString(63190))
                    Else
                        imp.CrearFacturaA5(NumFactura, EsFacturaNormal)
                    End If
                    var_f.Close()
                End If
            End If
        End If

        ' Same choice of renderer and box, drawn with CrearFactura10 and its own string-table
        ' text.
        If optFactura10.Checked Then
            If _FacturacionElectronica Then
                Dim ubi As New System.Drawing.Point(CInt(Me.Width / 2 - 400), CInt(Me.Height / 2 - 100))
                Dim tam As New System.Drawing.Size(800, 200)
                var_f.Open()
                Dim ds As New FacturacionElectronicaPV.ColorearNet(Connection2, Session, ColorScheme, _
                    Reflection.Assembly.GetExecutingAssembly().GetName.Name & StringTable.GetString(5506) & Me.GetType.ToString)
                Dim [redim] As New FacturacionElectronicaPV.RedimensionarNet(Connection2, Session, ColorScheme)
                Dim imp As New FacturacionElectronicaPV.ImprimirFactura_R(Connection2, var_f, ubi, tam, ds, [redim], Language, "")
                If HayDatosModificadosEnGrabarFactura And tickOn And _De_Abono Then
                    imp.CrearAbonoModificacion(_De_Abono_NumAbono, StringTable.GetString(63195))
                Else
                    imp.CrearFactura10(NumFactura, EsFacturaNormal)
                End If
                var_f.Close()
            Else
                If _FacturacionElectronicaTBAI Then
                    Dim ubi As New System.Drawing.Point(CInt(Me.Width / 2 - 400), CInt(Me.Height / 2 - 100))
                    Dim tam As New System.Drawing.Size(800, 200)
                    var_f.Open()
                    Dim ds As New FacturacionElectronicaPV.ColorearNet(Connection2, Session, ColorScheme, _
                        Reflection.Assembly.GetExecutingAssembly().GetName.Name & StringTable.GetString(5506) & Me.GetType.ToString)
                    Dim [redim] As New FacturacionElectronicaPV.RedimensionarNet(Connection2, Session, ColorScheme)
                    Dim imp As New FacturacionElectronicaPV.ImprimirFacturaVF_R(Connection2, var_f, ubi, tam, ds, [redim], Language, "")
                    If HayDatosModificadosEnGrabarFactura And tickOn And _De_Abono Then
                        imp.CrearAbonoModificacion(_De_Abono_NumAbono, StringTable.GetString(63195))
                    Else
                        imp.CrearFactura10(NumFactura, EsFacturaNormal)
                    End If
                    var_f.Close()
                Else
                    Dim ubi As New System.Drawing.Point(CInt(Me.Width / 2 - 400), CInt(Me.Height / 2 - 100))
                    Dim tam As New System.Drawing.Size(800, 200)
                    var_f.Open()
                    Dim imp As New DisenoTicket.ImprimirFactura(Connection2, var_f, ubi, tam, _colorizer, FormResizer, Language, "")
                    If HayDatosModificadosEnGrabarFactura And tickOn And _De_Abono Then
                        imp.CrearAbonoModificacion(_De_Abono_NumAbono, StringTable.GetString(63195))
                    Else
                        imp.CrearFactura10(NumFactura, EsFacturaNormal)
                    End If
                    var_f.Close()
                End If
            End If

        End If

        ' With a mixed payment, _tipAmount receives cash plus card and _surchargeAmount receives
        ' the mixed change. For example, 30 cash and 15 card give 45. Without a mixed payment, the
        ' handed-over and change boxes are used, and an empty box counts as 0.
        If frPagoMixto.Visible Then
            Dim mixtoEfectivoAux As Double = 0
            Dim mixtoTarjetaAux As Double = 0
            Dim mixtoCambioAux As Double = 0
            If txtMixtoEfectivo.Text.Length > 0 Then
                mixtoEfectivoAux = CDbl(txtMixtoEfectivo.Text)
            End If
            If txtMixtoTarjeta.Text.Length > 0 Then
                mixtoTarjetaAux = CDbl(txtMixtoTarjeta.Text)
            End If
            If txtMixtoCambio.Text.Length > 0 Then
                mixtoCambioAux = CDbl(txtMixtoCambio.Text)
            End If
            _tipAmount = mixtoEfectivoAux + mixtoTarjetaAux
            _surchargeAmount = mixtoCambioAux
        Else
            If txtEntrega.Text.Length = 0 Then
                _tipAmount = 0
            Else
                _tipAmount = CDbl(txtEntrega.Text)
            End If
            If txtCambio.Text.Length = 0 Then
                _surchargeAmount = 0
            Else
                _surchargeAmount = CDbl(txtCambio.Text)
            End If
        End If

        ' The email is sent only when the dialog returns OK and MailCorrecto accepts the address
        ' held in _cardNumber. The dialog values overwrite _saleId and the customer fields only
        ' after every earlier step has already used them.
        If chkTicketEmail.Checked Then
            Dim ubi As System.Drawing.Point = New Point(Me.Left, Me.Top)
            Dim tam As System.Drawing.Size = New Size(Me.Width, Me.Height)
            Dim buscar = New frmBuscarEmail(ubi, tam)
            Dim rBuscar As DialogResult = buscar.ShowDialog()
            If rBuscar = Windows.Forms.DialogResult.OK Then
                _saleId = buscar.CodCliente
                _cardNumber = buscar.Destinatario
                _customerName = buscar.RemitenteCorreo
                _customerId = buscar.NombreEmp
                If MailCorrecto(_cardNumber) Then
                    EnviarEmail(NumFactura, _cardNumber)
                End If
            End If
        End If
        'Liberamos la mesa.
        TotalCalculator.LiberarMesa(Connection, codMesaCobrar)
        ' _discountAmount takes the sale total from the form. The reset of _De_Abono_NumFactura
        ' returns the next sale to the normal path.
        _discountAmount = CDbl(txtTotalVenta.Text)
        _De_Abono_NumFactura = -1

    End Sub

End Class

' Completes a charge at the till: it reads the amounts typed on the form, turns the open table
' sale into a stored invoice (or, when a pending sale id is set, into a credit note against that
' sale), clears the temporary sale rows and frees the table. It then registers the invoice or
' credit note with the electronic invoicing library and sends it. Otherwise it prints tickets,
' invoices in the chosen layout, opens the cash drawer and optionally emails the ticket. Most
' state is shared through CashDeskHelpers, and steps must run in order because later steps read
' numbers and flags set earlier, such as NumFactura, NumAbono, NumAbonoModificacion, Resp_Imprimir
' and IsRegistered.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Newtonsoft.Json
Imports FireSharp
Imports FireSharp.Response
Imports FireSharp.Config
Imports FacturacionElectronicaPV
Imports System.Drawing.Printing
Imports ServicioCorreos
Imports App

Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: write the sale records, then the electronic invoice records, then
    ''' send or print, then the drawer, invoice prints and email, then reset state. Resp_Imprimir
    ''' begins False and becomes True only when an already registered sale is charged again, so
    ''' later it marks the "modification" flows. NumAbono stays -1 except in the credit-note branch,
    ''' so "NumAbono = -1" marks a normal sale throughout.
    ''' </summary>
    Public Sub FinalizarVenta()
        Dim Resp_Imprimir As Boolean = False
        Dim NumFactura As Long = -1
        Dim TotalMixtoTarjeta As Double = 0
        ' CDbl parses with the current culture and throws InvalidCastException on non-numeric
        ' text, so the length checks only guard the empty case.
        If txtMixtoTarjeta.Text.Length > 0 Then
            TotalMixtoTarjeta = CDbl(txtMixtoTarjeta.Text)
        End If
        Dim PorRecargo As Double = 0
        Dim Recargo As Double = 0
        If txtRecargo.Text.Length > 0 Then
            ' The rate comes from the Tag and the amount from the visible Text, both converted
            ' implicitly. With an empty Text both stay 0 even if the Tag holds a value.
            PorRecargo = txtRecargo.Tag
            Recargo = txtRecargo.Text
        End If
        Dim Descuento As Double
        ' An empty discount box counts as 0; any other text must parse or CDbl throws before
        ' anything is saved.
        If txtDescuento.Text = "" Then
            Descuento = 0
        Else
            Descuento = CDbl(txtDescuento.Text)
        End If
        Dim Propina As Double = 0
        If Len(txtPropina.Text) > 0 Then
            Propina = CDbl(txtPropina.Text)
        End If
        Dim TipoVentaModificar As Boolean = False
        ' The comparison is exact, so only the string "Normal" sets this flag. It is passed to
        ' almost every save, send and print call below and picks between table pairs and between
        ' ImprimirTicket and ImprimirBoleta.
        If Tipo_Venta_Parametro = "Normal" Then
            TipoVentaModificar = True
        End If
        ' Kitchen orders print before any invoice number is taken, so they come out even if a
        ' later step fails.
        If chkImprimiCocina.Checked Then
            PrintKitchenOrders()
        End If
        Dim HayDiferencia As Boolean = False
        Dim NumAbono As Long = -1
        ' -1 means an ordinary charge. Any other value is the id of an earlier sale being
        ' credited, which takes the Else branch and produces a credit note instead of an invoice.
        If CashDeskHelpers.PendingSaleId = -1 Then
            ' A sale that is already registered keeps the invoice number linked to
            ' CurrentSaleNumber; a new sale draws a fresh real number, whose series depends on
            ' TipoVentaModificar.
            If CashDeskHelpers.IsRegistered Then
                NumFactura = CLng(CashDeskHelpers.gFactura.obtenerNumFacturaModificacion(CashDeskHelpers.Connection2, CStr(CashDeskHelpers.CurrentSaleNumber)))
            Else
                NumFactura = CashDeskHelpers.gFactura.ObtenerNumFacReal(CashDeskHelpers.Connection2, TipoVentaModificar)
            End If
            _transactionId = NumFactura
            ' This condition and the one at 61 are logical complements, so exactly one of the two
            ' blocks runs: a plain save for everyone except registered admins, or the comparison
            ' and credit flow for registered admins.
            If CashDeskHelpers.IsRegistered = False Or CashDeskHelpers.IsAdmin = False Then
                'GUARDAMOS POR EL LOCAL
                CashDeskHelpers.gFactura.GrabarDetalle_Factura(CashDeskHelpers.Connection2, NumFactura, CashDeskHelpers.CurrentSaleNumber, _isCashPayment, _customerId, TipoVentaModificar, Descuento, PorRecargo, Recargo)
                ' Written after the detail rows. Resp_Imprimir is still False at this point
                ' because it is set only further down.
                CashDeskHelpers.gFactura.GrabarCabecera_Factura(CashDeskHelpers.Connection2, CashDeskHelpers.CodTienda, NumFactura, CashDeskHelpers.CurrentSaleNumber, lblNomFPago.Tag, TotalMixtoTarjeta, Resp_Imprimir, _isCashPayment, _openedAt, Descuento, PorRecargo, Recargo, TipoVentaModificar, _bonoDendaAmount)
            End If
            If CashDeskHelpers.IsRegistered = True And CashDeskHelpers.IsAdmin = True Then
                ' A second ConexionNet wrapper is built over the same underlying connection object
                ' that Connection2 uses, for the modification helpers.
                Dim bdfacturas As New ConexionNet(CashDeskHelpers.Connection2._conexion)
                Dim total_fact_mod As Double = 0
                ' The stored invoice's figures are fetched here and paired with the temporary
                ' sale's figures fetched next. The two pairs are compared to decide whether the
                ' charge changed anything.
                Dim total_fact_mod_net As Double = FuncionesModificacionFacturas.ObtenerDatosFactura(bdfacturas, NumFactura, total_fact_mod, total_fact_mod_net, TipoVentaModificar)
                Dim totalfacTemp As Double = 0
                Dim totalfacTempNeto As Double = 0
                ' Reads the still-present temporary sale rows, which is why the temp deletion at
                ' 87 must stay after this block.
                Dim d_total As Double = FuncionesModificacionFacturas.ObtenerDatosFacturaTemp(bdfacturas, CashDeskHelpers.CurrentSaleNumber, totalfacTemp, d_total, totalfacTempNeto)
                ' Either total differing flags a change. For example, a stored invoice of 40.00
                ' against a temp total of 42.50 sets HayDiferencia.
                If total_fact_mod_net <> d_total Or total_fact_mod <> totalfacTemp Then
                    HayDiferencia = True
                End If
                ' A change is also flagged when _customerId differs from totalfacTempNeto, the
                ' variable passed into ObtenerDatosFacturaTemp above.
                If _customerId <> totalfacTempNeto Then
                    HayDiferencia = True
                End If
                ' When something changed, a credit note is built against the old invoice. The
                ' steps are: take a new credit number, write its header, copy the detail, update
                ' the numbering temp table, recompute the header totals, then write the
                ' modification header and detail. The totals step runs after the detail rows are
                ' written.
                If HayDiferencia = True Then
                    Dim Identificador As Long = -1
                    CashDeskHelpers.FindNameAndId(CashDeskHelpers.CurrentSaleNumber, Identificador)
                    ' The number is stored both as UltimoNumAbono and NumAbonoModificacion because
                    ' later printing reads the first and the electronic invoice steps read the
                    ' second.
                    CashDeskHelpers.UltimoNumAbono = CashDeskHelpers.gFactura.ObtenerNumAbono(CashDeskHelpers.Connection2)
                    CashDeskHelpers.NumAbonoModificacion = CashDeskHelpers.UltimoNumAbono
                    FuncionesHistorialModificacioes.Guardar_modificacion_cabecera_abono_restaurante(bdfacturas, CashDeskHelpers.UltimoNumAbono, NumFactura, 0, _employee.Name, _employee.Code, CashDeskHelpers.TipoVentaAbono, CashDeskHelpers.ClientAddress, codMesaCobrar, Identificador)
                    FuncionesHistorialModificacioes.Comprobacion_Guardar_Detalle_Modificacion_restaurante(bdfacturas, CashDeskHelpers.CurrentSaleNumber, CashDeskHelpers.UltimoNumAbono, NumFactura, CashDeskHelpers.TipoVentaAbono, TipoVentaModificar, False)
                    ' Field lists for the local Update/Insert helpers are built as "name = value,"
                    ' fragments, trailing comma included, as in the other calls in this method.
                    ' Here NumFacAboR receives lblNomFPago.Tag on the row whose NumFac is the new
                    ' credit number.
                    CashDeskHelpers.Connection2.Update_BD_Local(Tabla_NumFacAbonoTemp, "NumFacAboR = " & lblNomFPago.Tag & ",", "", False, "NumFac = " & CashDeskHelpers.UltimoNumAbono, False, "", "", "", -1)
                    FuncionesHistorialModificacioes.ModificarTotalesCabeceraAbono(bdfacturas, CashDeskHelpers.UltimoNumAbono, CashDeskHelpers.TipoVentaAbono)
                    FuncionesHistorialModificacioes.GrabarCabecera_Modificacion(bdfacturas, CashDeskHelpers.UltimoNumAbono, CashDeskHelpers.UltimoNumAbono, CashDeskHelpers.CurrentSaleNumber, -1, 0, NumFactura, TipoVentaModificar, True)
                    FuncionesHistorialModificacioes.GrabarDetalle_Modificacion(bdfacturas, CashDeskHelpers.UltimoNumAbono, CashDeskHelpers.CurrentSaleNumber, NumFactura, TipoVentaModificar, CashDeskHelpers.UltimoNumAbono, True)
                End If
            End If
            ' The temporary detail and header are removed only after they have been copied into
            ' the real tables above. Moving these lines earlier would leave the saves with nothing
            ' to read.
            CashDeskHelpers.gFactura.BorrarDetalle_Factura_Temp(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber, -1, -1, -1, True)
            CashDeskHelpers.gFactura.BorrarCabecera_Factura_Temp(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber)
            ' Kitchen send records are kept when SkipKitchenCleanup is set.
            If CashDeskHelpers.SkipKitchenCleanup = False Then
                CashDeskHelpers.gFactura.BorrarEnviosAcocina(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber)
            End If
            ' Frees the table that was charged so it can take a new order.
            CashDeskHelpers.gFactura.LiberarMesa(CashDeskHelpers.Connection2, codMesaCobrar)
            If CashDeskHelpers.Imprimir_Cocina Then
                CashDeskHelpers.AppendNextRecord(NumFactura)
            End If
            ' Clearing IsRegistered here means the block at 129 also runs for a re-charged sale.
            ' Resp_Imprimir = True switches the later electronic invoice and printing steps to
            ' their modification paths.
            If CashDeskHelpers.IsRegistered Then
                CashDeskHelpers.gFactura.EliminarReferencia_Modificacion(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber)
                CashDeskHelpers.IsRegistered = False
                Resp_Imprimir = True
            End If
        Else
            ' Credit-note branch: a new credit number is drawn, and the temporary sale lines are
            ' written as detail and header against PendingSaleId, the sale being credited.
            NumAbono = CashDeskHelpers.gFactura.ObtenerNumAbono(CashDeskHelpers.Connection2)
            CashDeskHelpers.gFactura.GrabarDetalle_Abono(CashDeskHelpers.Connection2, NumAbono, CashDeskHelpers.CurrentSaleNumber, CashDeskHelpers.PendingSaleId, TipoVentaModificar)
            CashDeskHelpers.gFactura.GrabarCabecera_Abono(CashDeskHelpers.Connection2, CashDeskHelpers.CodTienda, NumAbono, CashDeskHelpers.CurrentSaleNumber, lblNomFPago.Tag, TotalMixtoTarjeta, CashDeskHelpers.PendingSaleId, TipoVentaModificar)
            ' Only when an electronic invoicing mode is on is a rectifying record made, numbered
            ' with the same credit number.
            If CashDeskHelpers.AcceptsCard Or CashDeskHelpers.AcceptsCash Then
                Dim Con_Eltevel4 As New ConexionNet(CashDeskHelpers.Connection2._conexion)
                CashDeskHelpers.NumAbonoModificacion = NumAbono
                FuncionesModificacionFacturas.GrabarCabecera_Rectificativa(Con_Eltevel4, NumAbono, CashDeskHelpers.NumAbonoModificacion, CashDeskHelpers.CurrentSaleNumber, -1, 0, CashDeskHelpers.PendingSaleId, TipoVentaModificar, True)
                FuncionesModificacionFacturas.GrabarDetalle_Rectificativa(Con_Eltevel4, CashDeskHelpers.NumAbonoModificacion, CashDeskHelpers.CurrentSaleNumber, CashDeskHelpers.PendingSaleId, TipoVentaModificar, NumAbono, True)
                Dim codigo_Fpago As String = "Efectivo"
                ' "+" binds tighter than "&", so the number is incremented before concatenation.
                ' If NumAbonoModificacion is 57, the fragment becomes "NumFacAboR = 58,", applied
                ' where CodFPago is Efectivo.
                CashDeskHelpers.Connection2.Update_BD_Local(Tabla_NumFacAbonoTemp, "NumFacAboR = " & CashDeskHelpers.NumAbonoModificacion + 1 & ",", "", False, "CodFPago = " & codigo_Fpago & "", False, "", "", "", -1)
            End If
            ' The final argument is False here, unlike the True in the invoice branch, so the
            ' detail deletion is called in a different mode for credits.
            CashDeskHelpers.gFactura.BorrarDetalle_Factura_Temp(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber, -1, -1, -1, False)
            CashDeskHelpers.gFactura.BorrarCabecera_Factura_Temp(CashDeskHelpers.Connection2, CashDeskHelpers.CurrentSaleNumber)
        End If
        ' A positive tip is stored as one pending row per invoice: the old row for the number is
        ' deleted before the insert, so running again replaces the row instead of duplicating it.
        ' In the credit branch NumFactura is still -1, so the row is keyed on -1.
        If Len(txtPropina.Text) > 0 Then
            If CDbl(txtPropina.Text) > 0 Then
                CashDeskHelpers.LoadClientAddress()
                Dim ConsultaInsertar As String
                ConsultaInsertar = "NumFac = " & NumFactura & ","
                ConsultaInsertar = ConsultaInsertar & "CantPropina = " & txtPropina.Text & ","
                ' The date is written with ToShortDateString, so its format follows the machine's
                ' culture.
                ConsultaInsertar = ConsultaInsertar & "Fecha = " & Date.Now.ToShortDateString & ","
                ' The employee code is stored in the HoraBD column and the name in MinBD.
                ConsultaInsertar = ConsultaInsertar & "HoraBD = " & _employee.Code & ","
                ConsultaInsertar = ConsultaInsertar & "MinBD = " & _employee.Name & ","
                CashDeskHelpers.Connection2.Delete_BD_Local(Tabla_Propinas_Pendientes_Fac, "", False, "NumFac = " & NumFactura)
                CashDeskHelpers.Connection2.Insert_BD_Local(Tabla_Propinas_Pendientes_Fac, ConsultaInsertar, "", False, "")
            End If
        End If
        ' Marks the saved invoice as imported from CurrentSaleNumber, using the "N" statement when
        ' TipoVentaModificar is True and the "V" one otherwise.
        If CashDeskHelpers.IsRegistered = False Then
            Dim ConsultaModificarLocal As String = UPDATE_LOCAL_FAC_V
            If TipoVentaModificar Then
                ConsultaModificarLocal = UPDATE_LOCAL_FAC_N
            End If
            CashDeskHelpers.Connection2.Update_BD_Local(ConsultaModificarLocal, "Importado = " & CashDeskHelpers.CurrentSaleNumber & ",", "", False, "NumFac = " & NumFactura, False, "", "", "", -1)
        End If
        ' NumRectificativaComprob ends up True only when an electronic document must be sent now.
        ' Both sending blocks at 199 and 272 require it, and the steps at 184 and 191 reset it
        ' when sending is deferred.
        Dim NumRectificativaComprob As Boolean = False
        Dim numNuevoVeriFactu As Long = 0
        If CashDeskHelpers.AcceptsCard Or CashDeskHelpers.AcceptsCash Then
            ' For a re-charged registered sale that already has an electronic record, the stored
            ' totals are compared with the rectifying temp totals. If nothing differs, the
            ' rectifying draft is deleted; otherwise its number is updated and sending is flagged.
            If Resp_Imprimir Then
                ' These electronic invoice wrappers are built on CashDeskHelpers.Connection, not
                ' on Connection2 as used for the sale records above.
                Dim Con_Eltevel3 As New ConexionNet(CashDeskHelpers.Connection)
                If FuncionesComunes.ExisteNumfacturaElectronica(Con_Eltevel3, NumFactura, TipoVentaModificar) Then
                    Dim Total As Double = 0
                    Dim TotalNeto As Double = FuncionesModificacionFacturas.ObtenerDatosFactura(Con_Eltevel3, NumFactura, Total, TotalNeto, TipoVentaModificar)
                    Dim TotalVF As Double = 0
                    Dim TotalNetoVF As Double = 0
                    Dim TotalN As Double = FuncionesModificacionFacturas.ObtenerDatosFacturaRectificativaTemp(Con_Eltevel3, CashDeskHelpers.NumAbonoModificacion, TotalVF, TotalN, TotalNetoVF)
                    If TotalNeto <> TotalN Or Total <> TotalVF Then
                        NumRectificativaComprob = True
                    End If
                    If _customerId <> TotalNetoVF Then
                        NumRectificativaComprob = True
                    End If
                    If NumRectificativaComprob = False Then
                        FuncionesModificacionFacturas.BorrarCabeceraDetalleRectificativa(Con_Eltevel3, CashDeskHelpers.NumAbonoModificacion, False)
                    Else
                        FuncionesModificacionFacturas.ActualizarNumFacturaRectificativa(Con_Eltevel3, CashDeskHelpers.NumAbonoModificacion, False)
                    End If
                End If
            End If
        End If
        ' A brand new sale (not re-charged, not a credit) gets the next consecutive electronic
        ' number, and the record linking it to NumFactura is saved. Sending is then flagged.
        If Resp_Imprimir = False And NumAbono = -1 Then
            If CashDeskHelpers.AcceptsCard Or CashDeskHelpers.AcceptsCash Then
                Dim Con_Eltevel As New ConexionNet(CashDeskHelpers.Connection)
                NumRectificativaComprob = True
                numNuevoVeriFactu = FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(Con_Eltevel)
                FuncionesComunes.GuardarFacturaElectronica(Con_Eltevel, TipoVentaModificar, numNuevoVeriFactu, NumFactura)
            End If
        End If
        If CashDeskHelpers.AcceptsCard Or CashDeskHelpers.AcceptsCash Then
            ' A re-charge that changed the sale takes another consecutive number and stores the
            ' modification against NumAbonoModificacion and the original invoice.
            If Resp_Imprimir And NumRectificativaComprob = True Then
                Dim Con_Eltevel As New ConexionNet(CashDeskHelpers.Connection)
                numNuevoVeriFactu = FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(Con_Eltevel)
                FuncionesModificacionFacturas.GuardarModificacionFactura(Con_Eltevel, CashDeskHelpers.NumAbonoModificacion, numNuevoVeriFactu, NumFactura, False)
            End If
            ' NumAbono is above 0 only in the credit branch. The credit is registered
            ' electronically only if the sale being credited already has an electronic record.
            If NumAbono > 0 Then
                Dim Con_Eltevel2 As New ConexionNet(CashDeskHelpers.Connection)
                If FuncionesComunes.ExisteNumfacturaElectronica(Con_Eltevel2, CashDeskHelpers.PendingSaleId, TipoVentaModificar) Then
                    NumRectificativaComprob = True
                    numNuevoVeriFactu = FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(Con_Eltevel2)
                    FuncionesModificacionFacturas.GuardarModificacionFactura(Con_Eltevel2, CashDeskHelpers.NumAbonoModificacion, numNuevoVeriFactu, CashDeskHelpers.PendingSaleId, False)
                End If
            End If
        End If
        ' When the automatic-save flag is set or the app is not in restaurant mode, the document
        ' is only marked pending and the immediate send below is suppressed by clearing
        ' NumRectificativaComprob.
        If CashDeskHelpers.AcceptsCard Then
            If CashDeskHelpers.dllGuardarFacturaCajasAutomaticamente Or Not CashDeskHelpers.IsRestaurante() Then
                Dim Con_Eltevel2 As New ConexionNet(CashDeskHelpers.Connection2._conexion)
                FuncionesComunes.PonerEstadoPendiente(Con_Eltevel2)
                NumRectificativaComprob = False
            End If
        End If
        ' Same deferral for the cash-mode electronic system, keyed on dllGuardarFacturaVeriFactu.
        If CashDeskHelpers.AcceptsCash Then
            If CashDeskHelpers.dllGuardarFacturaVeriFactu Or Not CashDeskHelpers.IsRestaurante() Then
                Dim Con_Eltevel2 As New ConexionNet(CashDeskHelpers.Connection2._conexion)
                FuncionesComunes.PonerEstadoPendienteVeriFactu(Con_Eltevel2)
                NumRectificativaComprob = False
            End If
        End If
        If CashDeskHelpers.GuardarListado Or CashDeskHelpers.AcceptsCard Or CashDeskHelpers.AcceptsCash Then
            ' Card mode is checked first, so if both modes are enabled and sending is flagged,
            ' only the TicketBai-named path runs. With sending not flagged, control falls through
            ' to plain ticket printing.
            If CashDeskHelpers.AcceptsCard And NumRectificativaComprob = True Then
                Dim Con_Eltevel As New ConexionNet(CashDeskHelpers.Connection)
                ' A failed licence check clears the shared licenciaActiva flag, which later
                ' triggers the expiry warning after sending.
                Dim Restaurado As Boolean = FuncionesComunes.TieneLicenciaActiva(Con_Eltevel, CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial, False)
                If Restaurado = False Then
                    FuncionesComunes.licenciaActiva = False
                End If
                Dim fechaCaducidad As Date = FuncionesComunes.ObtenerFTbai(Con_Eltevel, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                Dim CadenaEntrega6 As String = txtCambio.Text
                ' From here to the "On Error GoTo 0" line, any runtime error is skipped and
                ' execution continues with the next statement, so a failed send does not abort the
                ' rest of the charge.
                On Error Resume Next
                ' Sends immediately only in restaurant mode without automatic saving and with both
                ' certificate name and key present; otherwise the document is left pending.
                If CashDeskHelpers.dllGuardarFacturaCajasAutomaticamente = False And CashDeskHelpers.IsRestaurante() And FuncionesComunes.claveCertificadoTicketbai.Length > 0 And FuncionesComunes.NombrecertificadoTicketbai.Length > 0 Then
                    frEnviandoTicketBai.Visible = True
                    Label21.Refresh()
                    If NumAbono = -1 Then
                        If Resp_Imprimir Then
                            ProgressBar1.PerformStep()
                            If CashDeskHelpers.dllGuardarFacturaCajasAutomaticamente = False And CashDeskHelpers.IsRestaurante() And FuncionesComunes.claveCertificadoTicketbai.Length > 0 And FuncionesComunes.NombrecertificadoTicketbai.Length > 0 Then
                                ProgressBar1.PerformStep()
                                ' The modification sender receives the form-level NumFacturaReal
                                ' together with NumAbonoModificacion, the paid and change texts,
                                ' and the print settings.
                                Dim ModInfo As New ModificacionFacturaPV_R(Con_Eltevel, CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, NumFacturaReal, CashDeskHelpers.NumAbonoModificacion, _
                                txtEntrega.Text, CadenaEntrega6, CashDeskHelpers.Phone, CashDeskHelpers.ContactInfo, CashDeskHelpers.RoundingDigits, _
                                CashDeskHelpers.CodTienda, TipoVentaModificar, CashDeskHelpers.NumEjemplares, CashDeskHelpers.GuardarListado)
                                ProgressBar1.PerformStep()
                                ModInfo.Enviar()
                                ProgressBar1.PerformStep()
                                ' Warns when the licence is inactive or expires within ten days.
                                ' With expiry on day 8 and today being day 0, day 0 + 10 = day 10
                                ' ≥ day 8, so the warning shows.
                                If FuncionesComunes.licenciaActiva = False Or Date.Now.Date.AddDays(10) >= fechaCaducidad Then
                                    FuncionesComunes.MostrarAvisoCaducidad(Con_Eltevel, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                                End If
                            Else
                                FuncionesComunes.PonerEstadoPendiente(Con_Eltevel)
                            End If
                        Else
                            ProgressBar1.PerformStep()
                            ' For a mixed payment the tendered amount is cash plus card, formatted
                            ' to two decimals. For example, 12.5 + 7.25 gives "19.75", and the
                            ' mixed change box supplies the change.
                            If frPagoMixto.Visible = True Then
                                ProgressBar1.PerformStep()
                                Dim dV As New EnviarFacturaPV_R(Con_Eltevel, CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, NumFactura, FormatNumber(If(txtMixtoEfectivo.Text.Length > 0, CDbl(txtMixtoEfectivo.Text), 0.0) + If(txtMixtoTarjeta.Text.Length > 0, CDbl(txtMixtoTarjeta.Text), 0.0), 2), txtMixtoCambio.Text, CashDeskHelpers.Phone, _
                                CashDeskHelpers.ContactInfo, CashDeskHelpers.RoundingDigits, CashDeskHelpers.CodTienda, TipoVentaModificar, CashDeskHelpers.NumEjemplares, CashDeskHelpers.GuardarListado)
                                ProgressBar1.PerformStep()
                                dV.Enviar()
                                ProgressBar1.PerformStep()
                                If FuncionesComunes.licenciaActiva = False Or Date.Now.Date.AddDays(10) >= fechaCaducidad Then
                                    FuncionesComunes.MostrarAvisoCaducidad(Con_Eltevel, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                                End If
                            Else
                                Dim dV As New EnviarFacturaPV_R(Con_Eltevel, CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, NumFactura, txtEntrega.Text, CadenaEntrega6, CashDeskHelpers.Phone, _
                                CashDeskHelpers.ContactInfo, CashDeskHelpers.RoundingDigits, CashDeskHelpers.CodTienda, TipoVentaModificar, CashDeskHelpers.NumEjemplares, CashDeskHelpers.GuardarListado)
                                dV.Enviar()
                                If FuncionesComunes.licenciaActiva = False Or Date.Now.Date.AddDays(10) >= fechaCaducidad Then
                                    FuncionesComunes.MostrarAvisoCaducidad(Con_Eltevel, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                                End If
                            End If
                        End If
                    Else
                        If CashDeskHelpers.dllGuardarFacturaCajasAutomaticamente = False And CashDeskHelpers.IsRestaurante() And FuncionesComunes.claveCertificadoTicketbai.Length > 0 And FuncionesComunes.NombrecertificadoTicketbai.Length > 0 Then
                            frEnviandoTicketBai.Visible = True
                            Label21.Refresh()
                            ProgressBar1.PerformStep()
                            ' Credit notes are sent with the credit number first and the credited
                            ' sale's id, and the progress bar is stepped twice after sending.
                            Dim ModInfo As New AbonoFacturaPV_R(Con_Eltevel, CashDeskHelpers.NumAbonoModificacion, CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, CashDeskHelpers.PendingSaleId, txtEntrega.Text, CadenaEntrega6, CashDeskHelpers.Phone, _
                            CashDeskHelpers.ContactInfo, CashDeskHelpers.RoundingDigits, CashDeskHelpers.CodTienda, TipoVentaModificar, CashDeskHelpers.NumEjemplares, CashDeskHelpers.GuardarListado)
                            ProgressBar1.PerformStep()
                            ModInfo.Enviar()
                            ProgressBar1.PerformStep()
                            ProgressBar1.PerformStep()
                            If FuncionesComunes.licenciaActiva = False Or Date.Now.Date.AddDays(10) >= fechaCaducidad Then
                                FuncionesComunes.MostrarAvisoCaducidad(Con_Eltevel, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                            End If
                        Else
                            FuncionesComunes.PonerEstadoPendiente(Con_Eltevel)
                        End If
                    End If
                Else
                    FuncionesComunes.PonerEstadoPendiente(Con_Eltevel)
                End If
                On Error GoTo 0
            Else
                ' Cash mode mirrors the card path step for step, using the VeriFactu-named
                ' licence, expiry date, certificates, senders and pending marker.
                If CashDeskHelpers.AcceptsCash And NumRectificativaComprob = True Then
                    Dim Con_Eltevel As New ConexionNet(CashDeskHelpers.Connection)
                    Dim Restaurado As Boolean = FuncionesComunes.TieneLicenciaActivaVeriFactu(Con_Eltevel, CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial, False)
                    If Restaurado = False Then
                        FuncionesComunes.licenciaActiva = False
                    End If
                    Dim fechaCaducidad As Date = FuncionesComunes.ObtenerFVeriFactu(Con_Eltevel, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                    Dim CadenaEntrega6 As String = txtCambio.Text
                    ' Errors are again skipped until "On Error GoTo 0" below, so a failed send
                    ' still lets the drawer, printing and email steps run.
                    On Error Resume Next
                    If CashDeskHelpers.dllGuardarFacturaVeriFactu = False And CashDeskHelpers.IsRestaurante() And FuncionesComunes.claveCertificadoVeriFactu.Length > 0 And FuncionesComunes.NombrecertificadoVeriFactu.Length > 0 Then
                        frEnviandoTicketBai.Visible = True
                        Label21.Refresh()
                        If NumAbono = -1 Then
                            If Resp_Imprimir Then
                                ProgressBar1.PerformStep()
                                If CashDeskHelpers.dllGuardarFacturaVeriFactu = False And CashDeskHelpers.IsRestaurante() And FuncionesComunes.claveCertificadoVeriFactu.Length > 0 And FuncionesComunes.NombrecertificadoVeriFactu.Length > 0 Then
                                    ProgressBar1.PerformStep()
                                    Dim ModInfo As New ModificacionFacturaVF_R(Con_Eltevel, CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, NumFacturaReal, CashDeskHelpers.NumAbonoModificacion, txtEntrega.Text, CadenaEntrega6, _
                                    CashDeskHelpers.Phone, CashDeskHelpers.ContactInfo, CashDeskHelpers.RoundingDigits, CashDeskHelpers.CodTienda, TipoVentaModificar, _
                                    CashDeskHelpers.NumEjemplares, CashDeskHelpers.GuardarListado)
                                    ProgressBar1.PerformStep()
                                    ModInfo.Enviar()
                                    ProgressBar1.PerformStep()
                                    If FuncionesComunes.licenciaActiva = False Or Date.Now.Date.AddDays(10) >= fechaCaducidad Then
                                        FuncionesComunes.MostrarAvisoCaducidadVeriFactu(Con_Eltevel, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                                    End If
                                Else
                                    FuncionesComunes.PonerEstadoPendienteVeriFactu(Con_Eltevel)
                                End If
                            Else
                                ProgressBar1.PerformStep()
                                If frPagoMixto.Visible = True Then
                                    ProgressBar1.PerformStep()
                                    Dim dV As New EnviarFacturaVF_R(Con_Eltevel, CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, NumFactura, FormatNumber(If(txtMixtoEfectivo.Text.Length > 0, CDbl(txtMixtoEfectivo.Text), 0.0) + If(txtMixtoTarjeta.Text.Length > 0, CDbl(txtMixtoTarjeta.Text), 0.0), 2), txtMixtoCambio.Text, CashDeskHelpers.Phone, _
                                    CashDeskHelpers.ContactInfo, CashDeskHelpers.RoundingDigits, CashDeskHelpers.CodTienda, TipoVentaModificar, CashDeskHelpers.NumEjemplares, CashDeskHelpers.GuardarListado)
                                    ProgressBar1.PerformStep()
                                    dV.Enviar()
                                    ProgressBar1.PerformStep()
                                    If FuncionesComunes.licenciaActiva = False Or Date.Now.Date.AddDays(10) >= fechaCaducidad Then
                                        FuncionesComunes.MostrarAvisoCaducidadVeriFactu(Con_Eltevel, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                                    End If
                                Else
                                    Dim dV As New EnviarFacturaVF_R(Con_Eltevel, CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, NumFactura, txtEntrega.Text, CadenaEntrega6, CashDeskHelpers.Phone, _
                                    CashDeskHelpers.ContactInfo, CashDeskHelpers.RoundingDigits, CashDeskHelpers.CodTienda, TipoVentaModificar, CashDeskHelpers.NumEjemplares, CashDeskHelpers.GuardarListado)
                                    dV.Enviar()
                                    If FuncionesComunes.licenciaActiva = False Or Date.Now.Date.AddDays(10) >= fechaCaducidad Then
                                        FuncionesComunes.MostrarAvisoCaducidadVeriFactu(Con_Eltevel, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                                    End If
                                End If
                            End If
                        Else
                            If CashDeskHelpers.dllGuardarFacturaVeriFactu = False And CashDeskHelpers.IsRestaurante() And FuncionesComunes.claveCertificadoVeriFactu.Length > 0 And FuncionesComunes.NombrecertificadoVeriFactu.Length > 0 Then
                                frEnviandoTicketBai.Visible = True
                                Label21.Refresh()
                                ProgressBar1.PerformStep()
                                Dim ModInfo As New AbonoFacturaVF_R(Con_Eltevel, CashDeskHelpers.NumAbonoModificacion, CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, CashDeskHelpers.PendingSaleId, txtEntrega.Text, _
                                CadenaEntrega6, CashDeskHelpers.Phone, CashDeskHelpers.ContactInfo, CashDeskHelpers.RoundingDigits, CashDeskHelpers.CodTienda, TipoVentaModificar, _
                                CashDeskHelpers.NumEjemplares, CashDeskHelpers.GuardarListado)
                                ProgressBar1.PerformStep()
                                ModInfo.Enviar()
                                ProgressBar1.PerformStep()
                                ProgressBar1.PerformStep()
                                If FuncionesComunes.licenciaActiva = False Or Date.Now.Date.AddDays(10) >= fechaCaducidad Then
                                    FuncionesComunes.MostrarAvisoCaducidadVeriFactu(Con_Eltevel, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                                End If
                            Else
                                FuncionesComunes.PonerEstadoPendienteVeriFactu(Con_Eltevel)
                            End If
                        End If
                    Else
                        FuncionesComunes.PonerEstadoPendienteVeriFactu(Con_Eltevel)
                    End If
                    On Error GoTo 0
                Else
                    ' Reached when nothing is sent electronically now; tickets are printed only if
                    ' GuardarListado is set.
                    If CashDeskHelpers.GuardarListado Then
                        ' A changed re-charge by an admin prints the credit note UltimoNumAbono as
                        ' a single copy.
                        If Resp_Imprimir And CashDeskHelpers.IsAdmin And HayDiferencia Then
                            Dim ImpFac As New DisenoTicket.Imprimir(CashDeskHelpers.Connection2, CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial, CashDeskHelpers.RoundingDigits, CashDeskHelpers.CurrentSaleNumber, 1, False)
                            ImpFac.ImprimirTicket(CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, CashDeskHelpers.UltimoNumAbono, "", "", CashDeskHelpers.Phone, CashDeskHelpers.ContactInfo, False, True, False)
                        Else
                            If NumAbono = -1 Then
                                Dim ImpFac As New DisenoTicket.Imprimir(CashDeskHelpers.Connection2, CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial, CashDeskHelpers.RoundingDigits, CashDeskHelpers.CurrentSaleNumber, 1, False)
                                ' Prints NumEjemplares copies. A value of 0 or less prints none.
                                ' Each copy is a ticket or a boleta depending on
                                ' TipoVentaModificar.
                                For i As Integer = 1 To CashDeskHelpers.NumEjemplares
                                    If TipoVentaModificar = False Then
                                        ImpFac.ImprimirTicket(CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, NumFactura, txtEntrega.Text, txtCambio.Text, CashDeskHelpers.Phone, CashDeskHelpers.ContactInfo, False, False, False)
                                    Else
                                        ImpFac.ImprimirBoleta(CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, NumFactura, txtEntrega.Text, txtCambio.Text, CashDeskHelpers.Phone, CashDeskHelpers.ContactInfo)
                                    End If
                                Next
                            Else
                                ' For credits the printer is created with sale number -1 and
                                ' prints the credit number.
                                Dim ImpFac As New DisenoTicket.Imprimir(CashDeskHelpers.Connection2, CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial, CashDeskHelpers.RoundingDigits, -1, 1, False)
                                ImpFac.ImprimirTicket(CashDeskHelpers.VersionFacturacionElectronica, CashDeskHelpers.AnchoPapelFacElec, NumAbono, "", "", CashDeskHelpers.Phone, CashDeskHelpers.ContactInfo, False, True, False)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' The cash drawer opens only when its checkbox is ticked, after all saving and sending.
        If chk_cajetin.Checked Then
            CashDeskHelpers.gFactura.AbrirCajetin(CashDeskHelpers.Connection2, CashDeskHelpers.Connection)
        End If
        If optFactura.Checked Then
            If CashDeskHelpers.AcceptsCard Then
                ' Centres an 800×200 area on the form. Dividing with "/" gives a Double that
                ' converts to Integer with banker's rounding: a width of 1025 gives 512.5 − 400 =
                ' 112.5, which becomes 112.
                Dim Xf As New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim Size As New Size(800, 200)
                ' The reports connection is opened only for the duration of the invoice print and
                ' closed after it.
                CashDeskHelpers.ReportsConnection.Open()
                ' The colouring helper is keyed by the assembly name, ".CobrarP.vb" and the form's
                ' type name.
                Dim Colorear As New ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".CobrarP.vb" & Me.GetType.ToString)
                Dim Redimensionar As New RedimensionarNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                Dim PrintFact As New ImprimirFactura_R(CashDeskHelpers.Connection, CashDeskHelpers.ReportsConnection, Xf, Size, Colorear, Redimensionar, CashDeskHelpers.ImpLocalPorDefecto, "")
                ' A changed re-charge by an admin prints the credit note with layout "PVM";
                ' otherwise the invoice itself is printed in full-page format.
                If Resp_Imprimir And HayDiferencia And CashDeskHelpers.IsAdmin Then
                    PrintFact.CrearAbonoModificacion(CashDeskHelpers.UltimoNumAbono, "PVM")
                Else
                    PrintFact.CrearFactura(NumFactura, TipoVentaModificar)
                End If
                CashDeskHelpers.ReportsConnection.Close()
            Else
                If CashDeskHelpers.AcceptsCash Then
                    Dim Xf As New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                    Dim Size As New Size(800, 200)
                    CashDeskHelpers.ReportsConnection.Open()
                    Dim Colorear As New ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".CobrarP.vb" & Me.GetType.ToString)
                    Dim Redimensionar As New RedimensionarNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                    ' Cash mode uses the VeriFactu-named invoice printer; the branch at 401 uses
                    ' the plain DisenoTicket printer with the form's colorizer and the shared
                    ' resizer.
                    Dim PrintFact As New ImprimirFacturaVF_R(CashDeskHelpers.Connection, CashDeskHelpers.ReportsConnection, Xf, Size, Colorear, Redimensionar, CashDeskHelpers.ImpLocalPorDefecto, "")
                    If Resp_Imprimir And HayDiferencia And CashDeskHelpers.IsAdmin Then
                        PrintFact.CrearAbonoModificacion(CashDeskHelpers.UltimoNumAbono, "PVM")
                    Else
                        PrintFact.CrearFactura(NumFactura, TipoVentaModificar)
                    End If
                    CashDeskHelpers.ReportsConnection.Close()
                Else
                    Dim Xf As New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                    Dim Size As New Size(800, 200)
                    CashDeskHelpers.ReportsConnection.Open()
                    Dim PrintFact As New DisenoTicket.ImprimirFactura(CashDeskHelpers.Connection, CashDeskHelpers.ReportsConnection, Xf, Size, _colorizer, CashDeskHelpers.Resizer, CashDeskHelpers.ImpLocalPorDefecto, "")
                    If Resp_Imprimir And HayDiferencia And CashDeskHelpers.IsAdmin Then
                        PrintFact.CrearAbonoModificacion(CashDeskHelpers.UltimoNumAbono, "PVM")
                    Else
                        PrintFact.CrearFactura(NumFactura, TipoVentaModificar)
                    End If
                    CashDeskHelpers.ReportsConnection.Close()
                End If
            End If
        End If
        ' A5 format repeats the same three-way choice of printer, printing the credit note with
        ' layout "PVMA5" or the invoice with CrearFacturaA5.
        If optFacturaA5.Checked Then
            If CashDeskHelpers.AcceptsCard Then
                Dim Xf As New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim Size As New Size(800, 200)
                CashDeskHelpers.ReportsConnection.Open()
                Dim Colorear As New FacturacionElectronicaPV.ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".CobrarP.vb" & Me.GetType.ToString)
                Dim Redimensionar As New FacturacionElectronicaPV.RedimensionarNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                Dim PrintFact As New ImprimirFactura_R(CashDeskHelpers.Connection, CashDeskHelpers.ReportsConnection, Xf, Size, Colorear, Redimensionar, CashDeskHelpers.ImpLocalPorDefecto, "")
                If Resp_Imprimir And HayDiferencia And CashDeskHelpers.IsAdmin Then
                    PrintFact.CrearAbonoModificacion(CashDeskHelpers.UltimoNumAbono, "PVMA5")
                Else
                    PrintFact.CrearFacturaA5(NumFactura, TipoVentaModificar)
                End If
                CashDeskHelpers.ReportsConnection.Close()
            Else
                If CashDeskHelpers.AcceptsCash Then
                    Dim Xf As New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                    Dim Size As New Size(800, 200)
                    CashDeskHelpers.ReportsConnection.Open()
                    Dim Colorear As New FacturacionElectronicaPV.ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".CobrarP.vb" & Me.GetType.ToString)
                    Dim Redimensionar As New FacturacionElectronicaPV.RedimensionarNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                    Dim PrintFact As New ImprimirFacturaVF_R(CashDeskHelpers.Connection, CashDeskHelpers.ReportsConnection, Xf, Size, Colorear, Redimensionar, CashDeskHelpers.ImpLocalPorDefecto, "")
                    If Resp_Imprimir And HayDiferencia And CashDeskHelpers.IsAdmin Then
                        PrintFact.CrearAbonoModificacion(CashDeskHelpers.UltimoNumAbono, "PVMA5")
                    Else
                        PrintFact.CrearFacturaA5(NumFactura, TipoVentaModificar)
                    End If
                    CashDeskHelpers.ReportsConnection.Close()
                Else
                    Dim Xf As New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                    Dim Size As New Size(800, 200)
                    CashDeskHelpers.ReportsConnection.Open()
                    Dim PrintFact As New DisenoTicket.ImprimirFactura(CashDeskHelpers.Connection, CashDeskHelpers.ReportsConnection, Xf, Size, _colorizer, CashDeskHelpers.Resizer, CashDeskHelpers.ImpLocalPorDefecto, "")
                    If Resp_Imprimir And HayDiferencia And CashDeskHelpers.IsAdmin Then
                        PrintFact.CrearAbonoModificacion(CashDeskHelpers.UltimoNumAbono, "PVMA5")
                    Else
                        PrintFact.CrearFacturaA5(NumFactura, TipoVentaModificar)
                    End If
                    CashDeskHelpers.ReportsConnection.Close()
                End If
            End If
        End If
        ' The third format uses CrearFactura10 for invoices. Credit notes use layout "PVMA5.5" in
        ' the card and cash paths and "PVMA5" in the plain path.
        If optFactura10.Checked Then
            If CashDeskHelpers.AcceptsCard Then
                Dim Xf As New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim Size As New Size(800, 200)
                CashDeskHelpers.ReportsConnection.Open()
                Dim Colorear As New FacturacionElectronicaPV.ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".CobrarP.vb" & Me.GetType.ToString)
                Dim Redimensionar As New FacturacionElectronicaPV.RedimensionarNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                Dim PrintFact As New ImprimirFactura_R(CashDeskHelpers.Connection, CashDeskHelpers.ReportsConnection, Xf, Size, Colorear, Redimensionar, CashDeskHelpers.ImpLocalPorDefecto, "")
                If Resp_Imprimir And HayDiferencia And CashDeskHelpers.IsAdmin Then
                    PrintFact.CrearAbonoModificacion(CashDeskHelpers.UltimoNumAbono, "PVMA5.5")
                Else
                    PrintFact.CrearFactura10(NumFactura, TipoVentaModificar)
                End If
                CashDeskHelpers.ReportsConnection.Close()
            Else
                If CashDeskHelpers.AcceptsCash Then
                    Dim Xf As New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                    Dim Size As New Size(800, 200)
                    CashDeskHelpers.ReportsConnection.Open()
                    Dim Colorear As New FacturacionElectronicaPV.ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".CobrarP.vb" & Me.GetType.ToString)
                    Dim Redimensionar As New FacturacionElectronicaPV.RedimensionarNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
                    Dim PrintFact As New ImprimirFacturaVF_R(CashDeskHelpers.Connection, CashDeskHelpers.ReportsConnection, Xf, Size, Colorear, Redimensionar, CashDeskHelpers.ImpLocalPorDefecto, "")
                    If Resp_Imprimir And HayDiferencia And CashDeskHelpers.IsAdmin Then
                        PrintFact.CrearAbonoModificacion(CashDeskHelpers.UltimoNumAbono, "PVMA5.5")
                    Else
                        PrintFact.CrearFactura10(NumFactura, TipoVentaModificar)
                    End If
                    CashDeskHelpers.ReportsConnection.Close()
                Else
                    Dim Xf As New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                    Dim Size As New Size(800, 200)
                    CashDeskHelpers.ReportsConnection.Open()
                    Dim PrintFact As New DisenoTicket.ImprimirFactura(CashDeskHelpers.Connection, CashDeskHelpers.ReportsConnection, Xf, Size, _colorizer, CashDeskHelpers.Resizer, CashDeskHelpers.ImpLocalPorDefecto, "")
                    If Resp_Imprimir And HayDiferencia And CashDeskHelpers.IsAdmin Then
                        PrintFact.CrearAbonoModificacion(CashDeskHelpers.UltimoNumAbono, "PVMA5")
                    Else
                        PrintFact.CrearFactura10(NumFactura, TipoVentaModificar)
                    End If
                    CashDeskHelpers.ReportsConnection.Close()
                End If
            End If
        End If
        ' Stores the paid and change amounts for the caller. For a mixed payment of 10 cash + 15
        ' card with 2.5 change, _discountAmount becomes 25 and _ivaIncludedAmount becomes 2.5.
        ' Empty boxes count as 0.
        If frPagoMixto.Visible = True Then
            Dim CantEfectivoDevuelto As Double = 0
            Dim CantTarjetaDevuelto As Double = 0
            Dim CambioDevuelto As Double = 0
            If txtMixtoEfectivo.Text.Length > 0 Then
                CantEfectivoDevuelto = CDbl(txtMixtoEfectivo.Text)
            End If
            If txtMixtoTarjeta.Text.Length > 0 Then
                CantTarjetaDevuelto = CDbl(txtMixtoTarjeta.Text)
            End If
            If txtMixtoCambio.Text.Length > 0 Then
                CambioDevuelto = CDbl(txtMixtoCambio.Text)
            End If
            _discountAmount = CantEfectivoDevuelto + CantTarjetaDevuelto
            _ivaIncludedAmount = CambioDevuelto
        Else
            If txtEntrega.Text.Length = 0 Then
                _discountAmount = 0
            Else
                _discountAmount = CDbl(txtEntrega.Text)
            End If
            If txtCambio.Text.Length = 0 Then
                _ivaIncludedAmount = 0
            Else
                _ivaIncludedAmount = CDbl(txtCambio.Text)
            End If
        End If
        ' Emailing happens last, after the invoice exists. The dialog's results overwrite
        ' _customerId, _currencyCode, _paymentReference and _customerTaxId, and the mail goes out
        ' only if _currencyCode, which holds the recipient, passes IsValidFormat.
        If chkTicketEmail.Checked Then
            Dim P As New Point(Me.Left, Me.Top)
            Dim MidesP As New Size(Me.Width, Me.Height)
            Dim frBuscar As New frmBuscarEmail(P, MidesP)
            Dim resp As DialogResult = frBuscar.ShowDialog()
            If resp = DialogResult.OK Then
                _customerId = frBuscar.CodCliente
                _currencyCode = frBuscar.Destinatario
                _paymentReference = frBuscar.RemitenteCorreo
                _customerTaxId = frBuscar.NombreEmp

                If IsValidFormat(_currencyCode) Then
                    EnviarEmail(NumFactura, _currencyCode)
                End If
            End If
        End If
        ' Reads the sale total; non-numeric text here throws after everything else has already
        ' been saved.
        _tipAmount = CDbl(txtTotalVenta.Text)
        ' Resets the credit marker so the next charge on this form takes the ordinary invoice
        ' branch.
        CashDeskHelpers.PendingSaleId = -1
    End Sub


End Class

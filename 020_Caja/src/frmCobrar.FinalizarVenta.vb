' Completes a sale from the charge form. It reads the card, surcharge, discount and tip amounts
' from the form's boxes. When NumFac is -1 it turns the table's temporary invoice into a real or
' modified invoice, otherwise it writes a credit note against NumFac. It then clears the table's
' temporary data and records observations, tip and save id. When the TicketBAI or VeriFactu flags
' are on, it registers the electronic record and sends it, or else prints a plain ticket, before
' the layout prints, the stored amounts, an optional email and the final COMITT. The locals
' Modificacion and num_Abono, set early, pick every later branch, and NumFac is reset to -1 at the
' end so the next call starts a new sale.
Imports System.Drawing.Printing
Imports UtilidadesNet
Imports FacturacionElectronicaPV
Imports CapaNegocio
Imports Impresoras
Imports ConexionAndroid
Imports CrearSalones.CapaNegocio
Imports Reservas
Imports Listados.BaseDeDatos

Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads and writes form-level state shared with the rest of frmCobrar: NumFac,
    ''' Modificacion_en_curso, Abono_salida, NumeroAbono, NumeroFacRefModificacion, codCliente,
    ''' ImporteEntrega and ImporteCambio.
    ''' </summary>
    Sub FinalizarVenta()
        ' Becomes True only when a modification in progress is finalized below. It then gates the
        ' rectifying electronic record, the modification send and the credit-note prints.
        Dim Modificacion As Boolean = False

        ' Gets a number only on the NumFac = -1 path. On the credit-note path it stays -1, so the
        ' later steps keyed by num (observations, tip, email) receive -1 there.
        Dim num As Long = -1


        ' An empty box counts as 0. Non-empty text goes through CDbl, which parses with the
        ' current culture and raises an error if the text is not numeric.
        Dim TotalPagoTarjeta As Double = 0
        If Me.txtMixtoTarjeta.Text.Length > 0 Then
            TotalPagoTarjeta = CDbl(Me.txtMixtoTarjeta.Text)
        End If


        Dim PorRecargo As Double = 0
        Dim ImporteRecargo As Double = 0
        ' The surcharge rate is read from the box's Tag and the amount from its Text, and only
        ' when the Text is non-empty. Both stay 0 otherwise, even if the Tag is set.
        If Me.txtRecargo.Text.Length > 0 Then
            PorRecargo = CDbl(Me.txtRecargo.Tag)
            ImporteRecargo = CDbl(Me.txtRecargo.Text)
        End If

        ' Same rule as the other amounts: an empty box gives 0 and anything else goes through
        ' CDbl.
        Dim descuento As Double
        If Me.txtDescuento.Text = "" Then
            descuento = 0
        Else
            descuento = CDbl(Me.txtDescuento.Text)
        End If

        Dim propina As Double = 0
        If Len(Me.txtPropina.Text) > 0 Then
            propina = CDbl(Me.txtPropina.Text)
        End If

        ' Pres is passed to nearly every numbering, save, send and print call below. It also
        ' chooses factura_cabecera_temp as the table for the save id, and a boleta instead of a
        ' ticket when printing.
        Dim Pres As Boolean = False


        If Tipo_Venta_Parametro = constantes.PRESUPUESTO Then Pres = True

        ' Kitchen tickets are split here, before the table's temporary invoice rows and kitchen
        ' sends are deleted further down.
        If Me.chkImprimiCocina.Checked = True Then
            DesglosarTicketsCocina()

        End If

        ' Set only on the modification-with-Abono_salida path, when the stored invoice and the
        ' temporary data disagree. It later picks the credit-note prints instead of the invoice
        ' prints.
        Dim Error_Abono As Boolean = False
        ' Stays -1 unless the credit-note branch runs. The later checks "num_Abono = -1" and
        ' "num_Abono > 0" use it to tell a sale from a credit note.
        Dim num_Abono As Long = -1

        ' NumFac = -1 means no existing invoice was picked, so this is a new sale or a
        ' modification. Any other value makes this call a credit note against NumFac.
        If NumFac = -1 Then

            ' A modification reuses the number linked to the table. A new sale takes the next real
            ' number, with Pres passed along.
            If Modificacion_en_curso Then
                num = conBD_Local.obtenerNumFacturaModificacion(conGlobal, NumMesa)
            Else
                num = conBD_Local.ObtenerNumFacReal(conGlobal, Pres)
            End If


            ' Exposes the saved number to the rest of the form.
            NumFacturaGrabada = num


            ' "Not A Or Not B" equals "Not (A And B)". For example, a new sale (A False) writes,
            ' and a modification without Abono_salida (B False) writes. Only a modification with
            ' Abono_salida skips this and goes to the comparison below.
            If Not Modificacion_en_curso Or Not Abono_salida Then

                ' Detail rows are written before the header, from the table's temporary data, with
                ' discount and surcharge passed to both.
                conBD_Local.GrabarDetalle_Factura(conGlobal, num, NumMesa, Codmesa, codCliente, Pres, descuento, PorRecargo, ImporteRecargo)
                conBD_Local.GrabarCabecera_Factura(conGlobal, CodEmpleado, num, NumMesa, lblNomFPago.Tag, TotalPagoTarjeta, False, Codmesa, CodTarifa, descuento, PorRecargo, ImporteRecargo, Pres, DiaSemana)

            End If

            If Modificacion_en_curso And Abono_salida Then
                ' A new wrapper over the same underlying connection, as needed by the
                ' FacturacionElectronicaPV helpers.
                Dim con As New FacturacionElectronicaPV.ConexionNet(conGlobal._conexion)
                Dim resultado As Double
                Dim txtModificacionesAEnviar As Double = 0

                ' Reads the stored invoice figures. The return value and the value left in
                ' txtModificacionesAEnviar are compared below with the matching figures from the
                ' table's temporary data.
                resultado = FuncionesModificacionFacturas.ObtenerDatosFactura(con, num, txtModificacionesAEnviar, resultado, Pres)

                Dim alcabezaModificada As Double = 0
                Dim DetalleModificado As Double
                Dim Tot As Double = 0

                ' Reads the same kind of figures from the temporary data. DetalleModificado,
                ' alcabezaModificada and Tot are compared with the stored invoice and the client
                ' code.
                DetalleModificado = FuncionesModificacionFacturas.ObtenerDatosFacturaTemp(con, NumMesa, alcabezaModificada, DetalleModificado, Tot)


                ' Any difference in either pair of figures marks the modification as needing a
                ' credit note.
                If resultado <> DetalleModificado Or txtModificacionesAEnviar <> alcabezaModificada Then

                    Error_Abono = True

                End If

                ' A mismatch between codCliente and the Tot value from the temporary read also
                ' forces the credit note.
                If codCliente <> Tot Then

                    Error_Abono = True


                End If

                ' With no difference found, nothing is written for this invoice. The stored
                ' invoice stays as it was, and the temporary data is still cleared below.
                If Error_Abono Then
                    Dim num_Abono_Cre As Long = -1
                    ' Fills num_Abono_Cre, which is later passed to the credit-note history
                    ' header.
                    Obtener_num_Abono(NumMesa, num_Abono_Cre)

                    ' NumeroAbono is copied into NumeroFacRefModificacion, so the electronic steps
                    ' and prints further down refer to this credit note.
                    NumeroAbono = conBD_Local.ObtenerNumAbono(conGlobal)
                    NumeroFacRefModificacion = NumeroAbono

                    ' Lots are checked and copied from the temporary tables here, because
                    ' LimpiarLotesTemporales deletes the temporary lots further down.
                    FuncionesProductosLotes.Comprobacion_Guardar_Lotes_Modificacion(con, NumMesa, num, Pres)

                    FuncionesProductosLotes.GuardarLotesFacturaDesdeTemp(con, num, NumMesa)

                    ' History header first, then detail, then the payment update and the totals,
                    ' then the modification header and detail. The later steps act on rows keyed
                    ' by NumeroAbono.
                    FuncionesHistorialModificacioes.Guardar_modificacion_cabecera_abono_restaurante(con, NumeroAbono, num, 0, usu.Codigo, usu.Empleado, CodFPagoCobrar, NomFPagoCobrar, CInt(codMesaCobrar), num_Abono_Cre)

                    FuncionesHistorialModificacioes.Comprobacion_Guardar_Detalle_Modificacion_restaurante(con, NumMesa, NumeroAbono, num, CodFPagoCobrar, Pres, False)

                    ' Sets CodFPago from lblNomFPago.Tag on the historial_pagos_empleados rows of
                    ' this credit note.
                    conGlobal.Update_BD_Local("historial_pagos_empleados", "CodFPago= " & lblNomFPago.Tag & ",", "", False, "NumAbono=" & CStr(NumeroAbono), False, "", "", "", -1)
                    FuncionesHistorialModificacioes.ModificarTotalesCabeceraAbono(con, NumeroAbono, CodFPagoCobrar)
                    FuncionesHistorialModificacioes.GrabarCabecera_Modificacion(con, CStr(NumeroAbono), NumeroAbono, NumMesa, -1, 0, num, Pres, True)
                    FuncionesHistorialModificacioes.GrabarDetalle_Modificacion(con, NumeroAbono, NumMesa, num, Pres, NumeroAbono, True)


                End If

            End If

            ' Cleanup runs only after every read of the temporary data above. Moving it earlier
            ' would leave the comparisons and the lot copies with nothing to read.
            Dim conNuevo As New FacturacionElectronicaPV.ConexionNet(conGlobal._conexion)


            FacturacionElectronicaPV.FuncionesProductosLotes.LimpiarLotesTemporales(conNuevo, NumMesa)




            ' The final argument is True here and False on the credit-note path.
            conBD_Local.BorrarDetalle_Factura_Temp(conGlobal, NumMesa, -1, -1, -1, True)
            conBD_Local.BorrarCabecera_Factura_Temp(conGlobal, NumMesa)

            ' Kitchen sends are deleted only when the table is not in the default salon.
            If Not SalonPorDefecto Then
                'borramos envios a cocina
                conBD_Local.BorrarEnviosAcocina(conGlobal, NumMesa)
            End If
            'borrar las reservas si las hay 
            conBD_Local.BorrarReserva(conGlobal, codMesaCobrar)

            ' The table is freed only on this path. The credit-note path leaves table state alone.
            conBD_Local.LiberarMesa(conGlobal, codMesaCobrar)

            ' Closes the number only when a pending closure was flagged.
            If FacturaPendienteCierre Then
                CerrarNumFactura(num)

            End If

            ' Clears the modification reference and the form-level flag so the next call on this
            ' table is not treated as a modification. The local Modificacion carries the fact to
            ' the rest of this method.
            If Modificacion_en_curso Then


                conBD_Local.EliminarReferencia_Modificacion(conGlobal, NumMesa)
                Modificacion_en_curso = False
                Modificacion = True


            End If


        Else

            ' Credit-note path. It takes a fresh credit-note number and writes detail, then
            ' header, with NumFac as the invoice being credited.
            num_Abono = conBD_Local.ObtenerNumAbono(conGlobal)
            conBD_Local.GrabarDetalle_Abono(conGlobal, num_Abono, NumMesa, NumFac, Pres)
            conBD_Local.GrabarCabecera_Abono(conGlobal, CodEmpleado, num_Abono, NumMesa, lblNomFPago.Tag, TotalPagoTarjeta, NumFac, Pres)


            ' With electronic invoicing on, the rectifying record is keyed by num_Abono.
            ' NumeroFacRefModificacion is set so the send and print steps below use the same
            ' number.
            If enviar_tickeBai Or enviar_verifactu Then
                Dim conNuevo As New FacturacionElectronicaPV.ConexionNet(conGlobal._conexion)
                NumeroFacRefModificacion = num_Abono
                FuncionesModificacionFacturas.GrabarCabecera_Rectificativa(conNuevo, CStr(num_Abono), NumeroFacRefModificacion, NumMesa, -1, 0, NumFac, Pres, True)
                FuncionesModificacionFacturas.GrabarDetalle_Rectificativa(conNuevo, NumeroFacRefModificacion, NumMesa, NumFac, Pres, num_Abono, True)
                Dim CausaRechazo = "Abono factura recibida "
                ' Rows whose CausaRechazo holds the text in CausaRechazo get
                ' NumeroFacRefModificacion + 1 written there; for credit note 57 that is 58.
                conGlobal.Update_BD_Local("facturas_electronicas_pv", "CausaRechazo= " & CStr(NumeroFacRefModificacion + 1) & " ", "", False, "CausaRechazo='" & CausaRechazo & "'", False, "", "", "", -1)

            End If

            Dim conNew As New FacturacionElectronicaPV.ConexionNet(conGlobal._conexion)

            ' Clears the temporary lots, detail and header for the table, as on the sale path, but
            ' does not free the table or touch its reservation.
            FacturacionElectronicaPV.FuncionesProductosLotes.LimpiarLotesTemporales(conNew, NumMesa)

            conBD_Local.BorrarDetalle_Factura_Temp(conGlobal, NumMesa, -1, -1, -1, False)
            conBD_Local.BorrarCabecera_Factura_Temp(conGlobal, NumMesa)

        End If

        ' Observations are stored only when invoice printing is checked, the box is not empty and
        ' the sale is not a presupuesto. Backslashes and single quotes are doubled first, so
        ' O'Neil becomes O''Neil inside the quoted value.
        If chkImprimirFactura.Checked = True Then
            If Me.txtObs.Text.Length > 0 Then
                If Pres = False Then conGlobal.Update_BD_Local("factura_cabecera", "Observaciones='" & txtObs.Text.Replace("\", "\\").Replace("'", "''") & "',Modificado=1", "", False, "NumFactura=" & CStr(num), False, "", "", "", -1)
            End If
        End If

        ' A tip is recorded only when the box holds a number above 0. An empty box or a 0 skips
        ' it.
        If Len(Me.txtPropina.Text) > 0 Then
            If CDbl(Me.txtPropina.Text) > 0 Then

                ' Runs before the tip row is built and inserted.
                Insertar_Numero_Secuencia()

                ' vSQL is a comma-separated field list ending in a comma. Importe is the box text
                ' as typed, and Fecha is today in the current culture's short date format.
                Dim vSQL As String
                vSQL = "NumFacPropina=" & CStr(num) & ","
                vSQL = vSQL & "Importe=" & Me.txtPropina.Text & ","
                vSQL = vSQL & "Fecha=" & Date.Now.ToShortDateString & ","
                vSQL = vSQL & "CodMesa=" & usu.Empleado & ","
                vSQL = vSQL & "CodEmpleado=" & usu.Codigo & ","

                'limpiamos cualquier propina que hubiera y grabamos la nueva.
                conGlobal.Delete_BD_Local("propinas", "", False, "NumFacPropina=" & CStr(num))
                conGlobal.Insert_BD_Local("propinas", vSQL, "", False, "")

            End If
        End If

        Dim Tipo_Actualizar_Save As String

        ' Only a plain new sale gets a save id: no modification and no credit note. The id stored
        ' is the table number, NumMesa.
        If Not Modificacion And num_Abono = -1 Then


            Tipo_Actualizar_Save = "factura_cabecera"
            ' A presupuesto's header is written to the temp header table instead.
            If Pres Then Tipo_Actualizar_Save = "factura_cabecera_temp"

            conGlobal.Update_BD_Local(Tipo_Actualizar_Save, "IdSaveFactura=" & CStr(NumMesa) & "", "", False, "NumFactura=" & CStr(num), False, "", "", "", -1)

        End If

        ' True means an electronic record is ready to send below. Several branches set it, and the
        ' pending-state checks clear it.
        Dim EnviandoTickeBai_VF As Boolean = False
        Dim num_Fac_Consecutivo As Long = 0
        If enviar_tickeBai Or enviar_verifactu Then
            ' For a finalized modification, acts only if the invoice already has an electronic
            ' record.
            If Modificacion Then
                Dim con As New FacturacionElectronicaPV.ConexionNet(conexion_BD)
                If FuncionesComunes.ExisteNumfacturaElectronica(con, CStr(num), Pres) Then
                    Dim res As Double = 0
                    Dim resultado As Double

                    resultado = FuncionesModificacionFacturas.ObtenerDatosFactura(con, num, res, resultado, Pres)

                    Dim alcabezaModificada As Double = 0
                    Dim DetalleModificado As Double
                    Dim Tot As Double = 0

                    ' Reads the rectifying record's temporary figures keyed by
                    ' NumeroFacRefModificacion, for the same three comparisons as in the
                    ' credit-note check above.
                    DetalleModificado = FuncionesModificacionFacturas.ObtenerDatosFacturaRectificativaTemp(con, NumeroFacRefModificacion, alcabezaModificada, DetalleModificado, Tot)
                    If resultado <> DetalleModificado Or res <> alcabezaModificada Then

                        EnviandoTickeBai_VF = True

                    End If

                    If codCliente <> Tot Then


                        EnviandoTickeBai_VF = True


                    End If

                    ' With no difference, the rectifying record is deleted and nothing is sent.
                    ' With a difference, its number is updated and the send goes ahead.
                    If Not EnviandoTickeBai_VF Then

                        FuncionesModificacionFacturas.BorrarCabeceraDetalleRectificativa(con, NumeroFacRefModificacion, False)
                    Else
                        FuncionesModificacionFacturas.ActualizarNumFacturaRectificativa(con, NumeroFacRefModificacion, False)

                    End If

                End If

            End If
        End If


        ' New sale only: registers the electronic record under the next consecutive number, linked
        ' to num.
        If Not Modificacion And num_Abono = -1 Then


            If enviar_tickeBai Or enviar_verifactu Then

                Dim ConNuevoNumFac As New FacturacionElectronicaPV.ConexionNet(conexion_BD)

                EnviandoTickeBai_VF = True
                num_Fac_Consecutivo = FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(ConNuevoNumFac)
                FuncionesComunes.GuardarFacturaElectronica(ConNuevoNumFac, Pres, num_Fac_Consecutivo, num)

            End If



            ' Dominican mode with a Bin printer also flags sending and takes a consecutive number
            ' from the local database for the header update.
            If tipo_multipais.ToLower = TIPO_DOMINICANA Then

                If HayImpresoraBin() Then
                    EnviandoTickeBai_VF = True

                    num_Fac_Consecutivo = conBD_Local.ObtenerNumFacConsecutivo(conGlobal)

                    conGlobal.GrabacionBD("update Factura_cabecera set NumFacturaModificada=" & num_Fac_Consecutivo & ",NumFactura=" & num & ",CodigoTDGC=" & IIf(Pres = False, 1, 2) & ",Modificado=1,EstadoFacturaElectronica=1 where NumFactura= ")

                End If
            End If

        End If

        If enviar_tickeBai Or enviar_verifactu Then

            ' A modification that kept its rectifying record is saved with a new consecutive
            ' number, linking NumeroFacRefModificacion to num.
            If Modificacion And EnviandoTickeBai_VF Then


                Dim conNew As New FacturacionElectronicaPV.ConexionNet(conexion_BD)

                num_Fac_Consecutivo = FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(conNew)


                FuncionesModificacionFacturas.GuardarModificacionFactura(conNew, NumeroFacRefModificacion, num_Fac_Consecutivo, num, False)


            End If

            ' A credit note is registered only when the credited invoice NumFac has an electronic
            ' record; otherwise the flag stays as it was.
            If num_Abono > 0 Then
                Dim conNuevoNumFac As New FacturacionElectronicaPV.ConexionNet(conexion_BD)

                If FuncionesComunes.ExisteNumfacturaElectronica(conNuevoNumFac, CStr(NumFac), Pres) Then
                    EnviandoTickeBai_VF = True
                    num_Fac_Consecutivo = FuncionesModificacionFacturas.ObtenerNumFacConsecutivo(conNuevoNumFac)

                    FuncionesModificacionFacturas.GuardarModificacionFactura(conNuevoNumFac, NumeroFacRefModificacion, num_Fac_Consecutivo, NumFac, False)

                End If

            End If

        End If

        If enviar_tickeBai Or enviar_verifactu Then

            ' A backlog of unsent records or a missing general licence puts the records in pending
            ' state and clears the flag, so nothing is sent immediately below. TicketBAI and
            ' VeriFactu are checked separately, and either one clears the flag.
            If emitidasPendientesEnviarTickeBai Or Not HayLicGeneral() Then
                Dim conPendiente As New FacturacionElectronicaPV.ConexionNet(conGlobal._conexion)
                FuncionesComunes.PonerEstadoPendiente(conPendiente)
                EnviandoTickeBai_VF = False

            End If

            If emitidasPendientesEnviarVeriFactu Or Not HayLicGeneral() Then
                Dim conPendienteVF As New FacturacionElectronicaPV.ConexionNet(conGlobal._conexion)
                FuncionesComunes.PonerEstadoPendienteVeriFactu(conPendienteVF)
                EnviandoTickeBai_VF = False
            End If

        End If


        ' TicketBAI is tried first, then VeriFactu, then plain ticket printing. If sending is not
        ' flagged, control falls through to the later branches, so with enviar_ticket_conBin a
        ' plain ticket is printed instead.
        If enviar_ticket_conBin Or enviar_tickeBai Or enviar_verifactu Then
            If enviar_tickeBai And EnviandoTickeBai_VF Then

                Dim con2 As New FacturacionElectronicaPV.ConexionNet(conexion_BD)


                ' This only ever sets licenciaActiva to False, never back to True.
                If FuncionesComunes.TieneLicenciaActiva(con2, CAB_lic_serialnum & CAB_licencia_instalada, False) = False Then
                    FuncionesComunes.licenciaActiva = False
                End If

                Dim fechaLicenciaCaducidadTicketBai As DateTime


                ' The warning below shows when the licence is inactive or expires within 10 days.
                ' With expiry on the 20th, today the 10th gives 10+10 = 20 ≥ 20, so it warns; the
                ' 9th gives 19 and no warning while the licence is active.
                fechaLicenciaCaducidadTicketBai = FuncionesComunes.ObtenerFTbai(con2, CAB_lic_serialnum, CAB_licencia_instalada)

                ' The change text is captured once and passed to the send classes in place of
                ' txtCambio.
                Dim txtC2 As String = txtCambio.Text
                ' Until On Error GoTo 0, any runtime error in the send jumps to the next
                ' statement, so the sale goes on to the prints and the commit.
                On Error Resume Next

                ' Sending needs no backlog, a general licence, and a non-empty certificate key and
                ' name. Otherwise the record is left pending.
                If Not emitidasPendientesEnviarTickeBai And HayLicGeneral() And FuncionesComunes.claveCertificadoTicketbai.Length > 0 And FuncionesComunes.NombrecertificadoTicketbai.Length > 0 Then


                    ' The panel is shown and the label refreshed so it paints before the send
                    ' blocks the UI thread.
                    frEnviandoTicketBai.Visible = True
                    Label21.Refresh()
                    ' num_Abono = -1 means an invoice or a modification. The Else branch sends the
                    ' credit note.
                    If num_Abono = -1 Then


                        If Modificacion Then
                            ProgressBar1.PerformStep()

                            If Not emitidasPendientesEnviarTickeBai And HayLicGeneral() And FuncionesComunes.claveCertificadoTicketbai.Length > 0 And FuncionesComunes.NombrecertificadoTicketbai.Length > 0 Then
                                ProgressBar1.PerformStep()
                                ' A modification is sent with NumFacturaReal and the rectifying
                                ' number NumeroFacRefModificacion.
                                Dim nuevafact As New ModificacionFacturaPV_R(con2, NomEmpleado, Semana, NumFacturaReal, CStr(NumeroFacRefModificacion), txtEntrega.Text, txtC2, Moneda, Cmp_Nit, conDispensador_M, CodEmpleado, Pres, NumImpTickets, enviar_ticket_conBin)
                                ProgressBar1.PerformStep()

                                nuevafact.Enviar()


                                ProgressBar1.PerformStep()
                                If Not FuncionesComunes.licenciaActiva Or DateTime.Now.AddDays(10).Date >= fechaLicenciaCaducidadTicketBai Then
                                    FuncionesComunes.MostrarAvisoCaducidad(con2, CAB_lic_serialnum, CAB_licencia_instalada)
                                End If


                            Else

                                FuncionesComunes.PonerEstadoPendiente(con2)


                            End If
                        Else

                            ProgressBar1.PerformStep()

                            ' In mixed payment, the change comes from txtMixtoCambio instead of
                            ' txtC2.
                            If Me.frPagoMixto.Visible = True Then
                                ProgressBar1.PerformStep()

                                ' In mixed payment, the amount handed over is cash plus card with
                                ' 2 decimals in the current culture. For example, 20 and 15.5 give
                                ' 35.50, with the culture's decimal separator. An empty box counts as 0.
                                Dim modiFact_R As New FacturacionElectronicaPV.EnviarFacturaPV_R(con2, NomEmpleado, Semana, num, FormatNumber(If(Me.txtMixtoEfectivo.Text.Length > 0, CDbl(Me.txtMixtoEfectivo.Text), 0.0) + If(Me.txtMixtoTarjeta.Text.Length > 0, CDbl(Me.txtMixtoTarjeta.Text), 0.0), 2), Me.txtMixtoCambio.Text, Moneda, Cmp_Nit, conDispensador_M, CodEmpleado, Pres, NumImpTickets, enviar_ticket_conBin)
                                ProgressBar1.PerformStep()
                                modiFact_R.Enviar()

                                ProgressBar1.PerformStep()
                                If Not FuncionesComunes.licenciaActiva Or DateTime.Now.AddDays(10).Date >= fechaLicenciaCaducidadTicketBai Then
                                    FuncionesComunes.MostrarAvisoCaducidad(con2, CAB_lic_serialnum, CAB_licencia_instalada)
                                End If
                            Else
                                'sin pago mixto

                                Dim modiFact_R As New FacturacionElectronicaPV.EnviarFacturaPV_R(con2, NomEmpleado, Semana, num, Me.txtEntrega.Text, txtC2, Moneda, Cmp_Nit, conDispensador_M, CodEmpleado, Pres, NumImpTickets, enviar_ticket_conBin)
                                modiFact_R.Enviar()
                                If Not FuncionesComunes.licenciaActiva Or DateTime.Now.AddDays(10).Date >= fechaLicenciaCaducidadTicketBai Then
                                    FuncionesComunes.MostrarAvisoCaducidad(con2, CAB_lic_serialnum, CAB_licencia_instalada)
                                End If
                            End If

                        End If
                    Else

                        If Not emitidasPendientesEnviarTickeBai And HayLicGeneral() And FuncionesComunes.claveCertificadoTicketbai.Length > 0 And FuncionesComunes.NombrecertificadoTicketbai.Length > 0 Then

                            frEnviandoTicketBai.Visible = True
                            Label21.Refresh()
                            ProgressBar1.PerformStep()
                            ' The credit note is sent with its rectifying number and the credited
                            ' invoice NumFac.
                            Dim AbonoFact As New FacturacionElectronicaPV.AbonoFacturaPV_R(con2, CStr(NumeroFacRefModificacion), NomEmpleado, Semana, NumFac, txtEntrega.Text, txtC2, Moneda, Cmp_Nit, conDispensador_M, CodEmpleado, Pres, NumImpTickets, enviar_ticket_conBin)
                            ProgressBar1.PerformStep()

                            AbonoFact.Enviar()

                            ProgressBar1.PerformStep()
                            ProgressBar1.PerformStep()
                            If Not FuncionesComunes.licenciaActiva Or DateTime.Now.AddDays(10).Date >= fechaLicenciaCaducidadTicketBai Then
                                FuncionesComunes.MostrarAvisoCaducidad(con2, CAB_lic_serialnum, CAB_licencia_instalada)
                            End If
                        Else

                            FuncionesComunes.PonerEstadoPendiente(con2)

                        End If
                    End If


                Else
                    FuncionesComunes.PonerEstadoPendiente(con2)

                End If
                ' Restores normal error handling after the TicketBAI send.
                On Error GoTo 0

            Else
                ' Same structure as the TicketBAI branch, with the VeriFactu licence, certificate,
                ' send classes and pending state.
                If enviar_verifactu And EnviandoTickeBai_VF Then
                    Dim con2 As New FacturacionElectronicaPV.ConexionNet(conexion_BD)


                    If FuncionesComunes.TieneLicenciaActivaVeriFactu(con2, CAB_lic_serialnum & CAB_licencia_instalada, False) = False Then
                        FuncionesComunes.licenciaActiva = False
                    End If

                    Dim fechaLicenciaCaducidadVeriFactu As DateTime


                    fechaLicenciaCaducidadVeriFactu = FuncionesComunes.ObtenerFVeriFactu(con2, CAB_lic_serialnum, CAB_licencia_instalada)

                    Dim txtC2 As String = txtCambio.Text
                    On Error Resume Next

                    ' Same gate as the TicketBAI send, using the VeriFactu backlog flag and
                    ' certificate fields.
                    If Not emitidasPendientesEnviarVeriFactu And HayLicGeneral() And FuncionesComunes.claveCertificadoVeriFactu.Length > 0 And FuncionesComunes.NombrecertificadoVeriFactu.Length > 0 Then


                        frEnviandoTicketBai.Visible = True
                        Label21.Refresh()
                        If num_Abono = -1 Then
                            If Modificacion Then
                                ProgressBar1.PerformStep()

                                If Not emitidasPendientesEnviarVeriFactu And HayLicGeneral() And FuncionesComunes.claveCertificadoVeriFactu.Length > 0 And FuncionesComunes.NombrecertificadoVeriFactu.Length > 0 Then
                                    ProgressBar1.PerformStep()
                                    Dim nuevafact As New FacturacionElectronicaPV.ModificacionFacturaVF_R(con2, NomEmpleado, Semana, NumFacturaReal, CStr(NumeroFacRefModificacion), txtEntrega.Text, txtC2, Moneda, Cmp_Nit, conDispensador_M, CodEmpleado, Pres, NumImpTickets, enviar_ticket_conBin)
                                    ProgressBar1.PerformStep()

                                    nuevafact.Enviar()


                                    ProgressBar1.PerformStep()
                                    If Not FuncionesComunes.licenciaActiva Or DateTime.Now.AddDays(10).Date >= fechaLicenciaCaducidadVeriFactu Then
                                        FuncionesComunes.MostrarAvisoCaducidadVeriFactu(con2, CAB_lic_serialnum, CAB_licencia_instalada)
                                    End If


                                Else

                                    FuncionesComunes.PonerEstadoPendienteVeriFactu(con2)


                                End If
                            Else

                                ProgressBar1.PerformStep()

                                If Me.frPagoMixto.Visible = True Then
                                    ProgressBar1.PerformStep()

                                    Dim modiFact_R As New FacturacionElectronicaPV.EnviarFacturaVF_R(con2, NomEmpleado, Semana, num, FormatNumber(If(Me.txtMixtoEfectivo.Text.Length > 0, CDbl(Me.txtMixtoEfectivo.Text), 0.0) + If(Me.txtMixtoTarjeta.Text.Length > 0, CDbl(Me.txtMixtoTarjeta.Text), 0.0), 2), txtMixtoCambio.Text, Moneda, Cmp_Nit, conDispensador_M, CodEmpleado, Pres, NumImpTickets, enviar_ticket_conBin)

                                    ProgressBar1.PerformStep()
                                    modiFact_R.Enviar()

                                    ProgressBar1.PerformStep()
                                    If Not FuncionesComunes.licenciaActiva Or DateTime.Now.AddDays(10).Date >= fechaLicenciaCaducidadVeriFactu Then
                                        FuncionesComunes.MostrarAvisoCaducidadVeriFactu(con2, CAB_lic_serialnum, CAB_licencia_instalada)
                                    End If
                                Else
                                    'sin pago mixto

                                    Dim modiFact_R As New FacturacionElectronicaPV.EnviarFacturaVF_R(con2, NomEmpleado, Semana, num, Me.txtEntrega.Text, txtC2, Moneda, Cmp_Nit, conDispensador_M, CodEmpleado, Pres, NumImpTickets, enviar_ticket_conBin)
                                    modiFact_R.Enviar()
                                    If Not FuncionesComunes.licenciaActiva Or DateTime.Now.AddDays(10).Date >= fechaLicenciaCaducidadVeriFactu Then
                                        FuncionesComunes.MostrarAvisoCaducidadVeriFactu(con2, CAB_lic_serialnum, CAB_licencia_instalada)
                                    End If
                                End If

                            End If
                        Else

                            If Not emitidasPendientesEnviarVeriFactu And HayLicGeneral() And FuncionesComunes.claveCertificadoVeriFactu.Length > 0 And FuncionesComunes.NombrecertificadoVeriFactu.Length > 0 Then

                                frEnviandoTicketBai.Visible = True
                                Label21.Refresh()
                                ProgressBar1.PerformStep()
                                Dim AbonoFact As New FacturacionElectronicaPV.AbonoFacturaVF_R(con2, CStr(NumeroFacRefModificacion), NomEmpleado, Semana, NumFac, txtEntrega.Text, txtC2, Moneda, Cmp_Nit, conDispensador_M, CodEmpleado, Pres, NumImpTickets, enviar_ticket_conBin)
                                ProgressBar1.PerformStep()

                                AbonoFact.Enviar()

                                ProgressBar1.PerformStep()
                                ProgressBar1.PerformStep()
                                If Not FuncionesComunes.licenciaActiva Or DateTime.Now.AddDays(10).Date >= fechaLicenciaCaducidadVeriFactu Then
                                    FuncionesComunes.MostrarAvisoCaducidad(con2, CAB_lic_serialnum, CAB_licencia_instalada)
                                End If
                            Else

                                FuncionesComunes.PonerEstadoPendienteVeriFactu(con2)

                            End If
                        End If


                    Else
                        FuncionesComunes.PonerEstadoPendienteVeriFactu(con2)

                    End If
                    On Error GoTo 0

                Else

                    ' Plain tickets are printed only when no electronic send took place.
                    If enviar_ticket_conBin Then

                        ' A modification that produced a credit note prints one ticket for
                        ' NumeroAbono.
                        If Modificacion And Abono_salida And Error_Abono Then
                            Dim PringTick As New DisenoTicket.Imprimir(conGlobal, CAB_lic_serialnum & CAB_licencia_instalada, conDispensador_M, CInt(NumMesa), 1, False)
                            PringTick.ImprimirTicket(NomEmpleado, Semana, NumeroAbono, "", "", Moneda, Cmp_Nit, False, True, False)

                        Else
                            If num_Abono = -1 Then
                                Dim PringTick As New DisenoTicket.Imprimir(conGlobal, CAB_lic_serialnum & CAB_licencia_instalada, conDispensador_M, CInt(NumMesa), 1, False)

                                ' A new sale prints NumImpTickets copies, as boletas for a
                                ' presupuesto. With NumImpTickets 0 the loop prints nothing.
                                For i As Integer = 1 To NumImpTickets
                                    If Not Pres Then
                                        PringTick.ImprimirTicket(NomEmpleado, Semana, num, txtEntrega.Text, txtCambio.Text, Moneda, Cmp_Nit, False, False, False)
                                    Else
                                        PringTick.ImprimirBoleta(NomEmpleado, Semana, num, txtEntrega.Text, txtCambio.Text, Moneda, Cmp_Nit)
                                    End If

                                Next
                            Else
                                ' A credit note prints one ticket for num_Abono, with -1 in place
                                ' of the table number.
                                Dim PringTick As New DisenoTicket.Imprimir(conGlobal, CAB_lic_serialnum & CAB_licencia_instalada, conDispensador_M, -1, 1, False)
                                PringTick.ImprimirTicket(NomEmpleado, Semana, num_Abono, "", "", Moneda, Cmp_Nit, False, True, False)
                            End If
                        End If


                    End If
                End If
            End If

        End If


        ' Opens the cash drawer only when its box is checked.
        If Me.chk_cajetin.Checked = True Then
            conBD_Local.AbrirCajetin(conGlobal, conexion_BD)
        End If


        ' Each of the three layout options is a separate If. The printer class depends on the
        ' electronic mode, and a credit note from a modification prints instead of the invoice.
        If Me.optFactura.Checked = True Then
            If enviar_tickeBai Then
                Dim pto As Point
                ' Centres an 800 by 200 progress box on the form. A 1024 by 768 form gives (112,
                ' 284), with the Double results converted to Integer.
                pto = New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim sz As New Size(800, 200)
                BarraProgresoImpresion.Open()

                ' The colouring class also receives the running assembly's name joined to this
                ' form's type name.
                Dim ColorearClass As New FacturacionElectronicaPV.ColorearNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
                Dim RedimensionarClass As New FacturacionElectronicaPV.RedimensionarNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada)

                Dim ImprimirFactura_R As New FacturacionElectronicaPV.ImprimirFactura_R(conexion_BD, BarraProgresoImpresion, pto, sz, ColorearClass, RedimensionarClass, CPrecioFactura, "")

                If Modificacion And Error_Abono And Abono_salida Then
                    ImprimirFactura_R.CrearAbonoModificacion(NumeroAbono, "ABONO MODIFICACION")
                Else
                    Call ImprimirFactura_R.CrearFactura(num, Pres)
                End If

                BarraProgresoImpresion.Close()
            ElseIf enviar_verifactu Then
                Dim pto As Point
                pto = New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim sz As New Size(800, 200)
                BarraProgresoImpresion.Open()

                Dim ColorearClass As New FacturacionElectronicaPV.ColorearNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
                Dim RedimensionarClass As New FacturacionElectronicaPV.RedimensionarNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada)

                Dim ImprimirFactura_R As New FacturacionElectronicaPV.ImprimirFacturaVF_R(conexion_BD, BarraProgresoImpresion, pto, sz, ColorearClass, RedimensionarClass, CPrecioFactura, "")

                If Modificacion And Error_Abono And Abono_salida Then
                    ImprimirFactura_R.CrearAbonoModificacion(NumeroAbono, "ABONO MODIFICACION")
                Else
                    Call ImprimirFactura_R.CrearFactura(num, Pres)
                End If

                BarraProgresoImpresion.Close()
            Else


                Dim pto As Point
                pto = New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim sz As New Size(800, 200)
                BarraProgresoImpresion.Open()
                Dim ImprimirFactura1 As New DisenoTicket.ImprimirFactura(conexion_BD, BarraProgresoImpresion, pto, sz, Colorear_Net, Redimensionar_Net, CPrecioFactura, "")

                If Modificacion And Error_Abono And Abono_salida Then
                    ImprimirFactura1.CrearAbonoModificacion(NumeroAbono, "ABONO MODIFICACION")
                Else
                    Call ImprimirFactura1.CrearFactura(num, Pres)
                End If

                BarraProgresoImpresion.Close()



            End If
        End If

        ' A5 layout, with the same choice of printer class and credit-note case as the layout
        ' above.
        If Me.optFacturaA5.Checked = True Then

            If enviar_tickeBai Then
                Dim pto As Point
                pto = New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim sz As New Size(800, 200)
                BarraProgresoImpresion.Open()

                Dim ColorearClass As New FacturacionElectronicaPV.ColorearNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
                Dim RedimensionarClass As New FacturacionElectronicaPV.RedimensionarNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada)

                Dim ImprimirFactura_R As New FacturacionElectronicaPV.ImprimirFactura_R(conexion_BD, BarraProgresoImpresion, pto, sz, ColorearClass, RedimensionarClass, CPrecioFactura, "")

                If Modificacion And Error_Abono And Abono_salida Then
                    ImprimirFactura_R.CrearAbonoModificacion(NumeroAbono, "ABONO MODIFICACION")
                Else
                    Call ImprimirFactura_R.CrearFacturaA5(num, Pres)
                End If

                BarraProgresoImpresion.Close()
            ElseIf enviar_verifactu Then
                Dim pto As Point
                pto = New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim sz As New Size(800, 200)
                BarraProgresoImpresion.Open()

                Dim ColorearClass As New FacturacionElectronicaPV.ColorearNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
                Dim RedimensionarClass As New FacturacionElectronicaPV.RedimensionarNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada)

                Dim ImprimirFactura_R As New FacturacionElectronicaPV.ImprimirFacturaVF_R(conexion_BD, BarraProgresoImpresion, pto, sz, ColorearClass, RedimensionarClass, CPrecioFactura, "")

                If Modificacion And Error_Abono And Abono_salida Then
                    ImprimirFactura_R.CrearAbonoModificacion(NumeroAbono, "ABONO MODIFICACION")
                Else
                    Call ImprimirFactura_R.CrearFacturaA5(num, Pres)
                End If

                BarraProgresoImpresion.Close()
            Else
                Dim pto As Point
                pto = New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim sz As New Size(800, 200)
                BarraProgresoImpresion.Open()
                Dim ImprimirFactura1 As New DisenoTicket.ImprimirFactura(conexion_BD, BarraProgresoImpresion, pto, sz, Colorear_Net, Redimensionar_Net, CPrecioFactura, "")

                If Modificacion And Error_Abono And Abono_salida Then
                    ImprimirFactura1.CrearAbonoModificacion(NumeroAbono, "ABONO MODIFICACION")
                Else
                    Call ImprimirFactura1.CrearFacturaA5(num, Pres)
                End If

                BarraProgresoImpresion.Close()

            End If

        End If

        ' Layout printed through CrearFactura10, with the same printer choice and credit-note
        ' case.
        If Me.optFactura10.Checked = True Then

            If enviar_tickeBai Then
                Dim pto As Point
                pto = New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim sz As New Size(800, 200)
                BarraProgresoImpresion.Open()

                Dim ColorearClass As New FacturacionElectronicaPV.ColorearNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
                Dim RedimensionarClass As New FacturacionElectronicaPV.RedimensionarNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada)

                Dim ImprimirFactura_R As New FacturacionElectronicaPV.ImprimirFactura_R(conexion_BD, BarraProgresoImpresion, pto, sz, ColorearClass, RedimensionarClass, CPrecioFactura, "")

                If Modificacion And Error_Abono And Abono_salida Then
                    ImprimirFactura_R.CrearAbonoModificacion(NumeroAbono, "ABONO MODIFICACION")
                Else
                    Call ImprimirFactura_R.CrearFactura10(num, Pres)
                End If

                BarraProgresoImpresion.Close()
            ElseIf enviar_verifactu Then
                Dim pto As Point
                pto = New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim sz As New Size(800, 200)
                BarraProgresoImpresion.Open()

                Dim ColorearClass As New FacturacionElectronicaPV.ColorearNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
                Dim RedimensionarClass As New FacturacionElectronicaPV.RedimensionarNet(conexion_BD, CAB_lic_serialnum, CAB_licencia_instalada)

                Dim ImprimirFactura_R As New FacturacionElectronicaPV.ImprimirFacturaVF_R(conexion_BD, BarraProgresoImpresion, pto, sz, ColorearClass, RedimensionarClass, CPrecioFactura, "")

                If Modificacion And Error_Abono And Abono_salida Then
                    ImprimirFactura_R.CrearAbonoModificacion(NumeroAbono, "ABONO MODIFICACION")
                Else
                    Call ImprimirFactura_R.CrearFactura10(num, Pres)
                End If

                BarraProgresoImpresion.Close()
            Else
                Dim pto As Point
                pto = New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim sz As New Size(800, 200)
                BarraProgresoImpresion.Open()
                Dim ImprimirFactura1 As New DisenoTicket.ImprimirFactura(conexion_BD, BarraProgresoImpresion, pto, sz, Colorear_Net, Redimensionar_Net, CPrecioFactura, "")

                If Modificacion And Error_Abono And Abono_salida Then
                    ImprimirFactura1.CrearAbonoModificacion(NumeroAbono, "ABONO MODIFICACION")
                Else
                    Call ImprimirFactura1.CrearFactura10(num, Pres)
                End If

                BarraProgresoImpresion.Close()

            End If
        End If


        ' Stores the handed-over and change amounts on the form. In mixed payment, cash 20 and
        ' card 15.5 give ImporteEntrega 35.5, and the change is read from the mixed change box.
        If Me.frPagoMixto.Visible = True Then
            Dim paMixtoEfectivo As Double = 0
            Dim paMixtoTarjeta As Double = 0
            Dim paMixtoCambio As Double = 0

            If Me.txtMixtoEfectivo.Text.Length > 0 Then
                paMixtoEfectivo = CDbl(Me.txtMixtoEfectivo.Text)
            End If
            If Me.txtMixtoTarjeta.Text.Length > 0 Then
                paMixtoTarjeta = CDbl(Me.txtMixtoTarjeta.Text)
            End If
            If Me.txtMixtoCambio.Text.Length > 0 Then
                paMixtoCambio = CDbl(Me.txtMixtoCambio.Text)
            End If

            ImporteEntrega = paMixtoEfectivo + paMixtoTarjeta
            ImporteCambio = paMixtoCambio

        Else
            ' Without mixed payment, the delivery and change boxes are read directly, and an empty
            ' box counts as 0.
            If Me.txtEntrega.Text.Length = 0 Then

                ImporteEntrega = 0
            Else

                ImporteEntrega = CDbl(Me.txtEntrega.Text)
            End If
            If Me.txtCambio.Text.Length = 0 Then

                ImporteCambio = 0
            Else

                ImporteCambio = CDbl(Me.txtCambio.Text)
            End If

        End If

        ' The email goes out only if the dialog returns OK and the address passes VerificandoDir.
        ' Cancelling leaves codCliente and the mail fields unchanged.
        If Me.chkTicketEmail.Checked Then
            Dim pto As Point
            pto = New Point(Me.Left, Me.Top)
            Dim sz As New Size(Me.Width, Me.Height)
            Dim frm As New frmBuscarEmail(pto, sz)
            Dim dialog_result As DialogResult
            dialog_result = frm.ShowDialog()
            If dialog_result = DialogResult.OK Then
                codCliente = frm.CodCliente
                destinatario = frm.Destinatario
                remitente_correo = frm.RemitenteCorreo
                Nombre_Empresa = frm.NombreEmp
                If VerificandoDir(destinatario) Then
                    EnviarEmail(num, destinatario)

                End If
            End If


        End If

        ' Runs the COMITT constant after every write, send and print above.
        conGlobal.GrabacionBD(constantes.COMITT)

        ' Resets the payment type to cash, reloads the total from the sale box and sets NumFac to
        ' -1, so the next call starts a new sale.
        CfPago = constantes.EFECTIVO
        ImporteTotal = CDbl(txtTotalVenta.Text)
        NumFac = -1

    End Sub


End Class

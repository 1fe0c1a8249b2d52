' Runs the cash-register form's side dialogs: an optional voucher-consumption window before a sale
' continues, employee selection for a ticket, and a cash-options menu whose chosen action reloads
' a sale, reopens a closed sale for refund, selects a client or loads a quote. Dialogs are placed
' over fr_Hijo's right-hand area, computed from the separator controls.
Imports Utilidades.Semantica
Imports ClassModulo

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True unless the voucher dialog was shown and closed with something other than Yes; a
    ''' non-numeric client tag, a criterio other than "A" or "E", or no active voucher lets the sale
    ''' continue.
    ''' </summary>
    Private Function AbrirVentanaBonosPaciente(Venta As VentaHead) As Boolean
        Dim Continuar As Boolean = True
        If txtnomCliente.Tag <> Nothing Then
            If IsNumeric(txtnomCliente.Tag) = True And (VariablesGlobales.criterio = "A" Or VariablesGlobales.criterio = "E") Then
                Dim Cliente As Long = txtnomCliente.Tag
                Dim Codigo As Long
                Dim Cantidad As Integer
                Dim NumLinea As Integer
                ' BonoActivo fills Codigo, Cantidad and NumLinea by reference; only Cantidad and
                ' NumLinea reach the dialog.
                If Comunicacion.ConsultaTools.BonoActivo(Comunicacion.configuracion, Venta.nif_cliente, Cliente, VariablesGlobales.criterio, Codigo, Cantidad, NumLinea) = True Then
                    Dim Pos As New Point(fr_Hijo.Left + fr_SeparacionV.Left + fr_SeparacionV.Width + Totales.Margen, fr_Hijo.Top + fr_SeparacionH1.Top + fr_SeparacionH1.Height + Totales.Margen)
                    Dim Tamanyo As New Size(fr_Hijo.Width - (fr_SeparacionV.Left + fr_SeparacionV.Width), fr_Hijo.Height - (fr_SeparacionH1.Top + fr_SeparacionH1.Height))
                    Dim Visor As New FrmConsumoBono(Pos, Tamanyo, txtnomCliente.Text, Venta.ConsumirBonoJunto, Cantidad, NumLinea)
                    Dim Resultado As DialogResult = Visor.ShowDialog
                    Continuar = (Resultado = Windows.Forms.DialogResult.Yes)
                End If
            End If
        End If
        Return Continuar
    End Function

    Private Function ObtenerEmpleadoVentaToTicket() As Object
        Dim Lista As New List(Of Object)
        Lista.Clear()
        ' With playSound set, the employee already on lbl_Empleado is used; otherwise
        ' ObtenerEmpleadoVenta builds the list.
        If playSound Then
            Lista.Add(lbl_Empleado.Tag)
        Else
            Dim Cedula As Boolean = ConfVenta.Cedula
            ' Mode "P" sales under criterio "V" always request Cedula.
            If VentaModificar.modo_venta = "P" And VariablesGlobales.criterio = "V" Then Cedula = True
            fr_Hijo.Visible = False
            Lista = ObtenerEmpleadoVenta(Cedula)
            fr_Hijo.Visible = True
        End If
        Return Lista
    End Function

    Private Sub cmdOpcionesCaja_Click(sender As Object, e As EventArgs) Handles cmdOpcionesCaja.Click
        LocucionVoz1.Visible = False
        If frModificandoCerrada.Visible = True Then
            MsgBox("Hay que abrir una ventana para ver las opciones de caja", vbInformation, "AVISO")
            Exit Sub
        End If
        ' Half the outer-minus-client width, e.g. 816 and 800 give 8, offsets the dialog for the
        ' window border.
        Dim AjusteHueco As Integer = (Me.Width - Me.ClientSize.Width) / 2
        Dim Pos As New Point(AjusteHueco + fr_Hijo.Left + fr_SeparacionV.Left + fr_SeparacionV.Width, AjusteHueco + fr_Hijo.Top + fr_SeparacionH1.Top + fr_SeparacionH1.Height + Totales.Margen)
        Dim Tamanyo As New Size(fr_Hijo.Width - (fr_SeparacionV.Left + fr_SeparacionV.Width), fr_Hijo.Height - (fr_SeparacionH1.Top + fr_SeparacionH1.Height))
        Dim Visor As New frmOpcionesCaja(Pos, Tamanyo, lbl_Empleado.Tag)
        Dim Resultado As DialogResult = Visor.ShowDialog
        If Resultado = Windows.Forms.DialogResult.OK Then
            If Visor.Accion = "traermodif" Then 'Traer Venta modificar
                LimpiarPantalla()
                MostrarVenta(Visor.VentaModificar)
            ElseIf Visor.Accion = "traer" Then 'Traer Ventes Cerradas
                ' The closed sale is kept in VentaModificar before frmAbonoVenta opens over all of
                ' fr_Hijo; only OK there modifies it and resets the payment process.
                HayTarjetaRegalo(lbl_Empleado.Tag, tarjeta_precio)
                VentaModificar = Visor.VentaModificar
                Pos = New Point(fr_Hijo.Left + Totales.Margen, fr_Hijo.Top + Totales.Margen)
                Tamanyo = New Size(fr_Hijo.Width, fr_Hijo.Height)
                Dim Abre As New frmAbonoVenta(Pos, Tamanyo, lbl_Empleado.Tag, Visor.esBoleta)
                Dim Resultado1 As DialogResult = Abre.ShowDialog
                If Resultado1 = Windows.Forms.DialogResult.OK Then
                    ModificarVentaCerrada()
                    LimpiarProcesoCobro(cmdTerminarVenta, Totales.Margen)
                End If
            ElseIf Visor.Accion = "cliente" Then
                ProcesoSeleccionarCliente(Visor.ClienteMostrar)
            ElseIf Visor.Accion = "presupuesto" Then
                LimpiarPantalla()
                MostrarVenta(Visor.PresupuestoAbrir)
            End If
        End If
        ' Focus and the voice control return after any menu outcome.
        txtnomCliente.Focus()
        LocucionVoz1.Visible = True
    End Sub

End Class

' Holds the validation and button logic for the form that configures electronic invoicing: the
' issuer's data, the certificate, the series and the online or offline mode. Saving runs through
' cmd_Aceptar_Click, which calls ComprobarDatosMinimos, then a tax check, then HacerComprobacion,
' records consent when needed and finally saves and resets the form. The change handlers and
' HabilitarBotonGrabar share the PrimerVez flag to decide when the OK/Cancel frame replaces the
' exit button. ComprobarDatosMinimos reads the ComprobacionOK field to decide whether online mode
' needs confirmation, and it sends an event tagged with the terminal number from ObtenerTerminal.
Imports System.IO

Imports ComprobacionQR

Partial Public Class frmDatosVF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Change handlers only show the save buttons while this is True.
    ''' </summary>
    Private PrimerVez As Boolean
    Private Numero_TPV As Integer

    ''' <summary>
    ''' Read by ComprobarDatosMinimos: while False, choosing online mode asks the user to confirm
    ''' and then sends an event.
    ''' </summary>
    Private ComprobacionOK As Boolean

    ''' <summary>
    ''' Checks the fields in a fixed order: name, ID, certificate name, certificate password,
    ''' series, a valid ID, then the tax user. It stops at the first failure and shows that field's
    ''' message. Exit Function returns the function's own default False, not RetVal, so every early
    ''' exit yields False.
    ''' </summary>
    Private Function ComprobarDatosMinimos() As Boolean
        Dim RetVal As Boolean = False

        If Me.txtNombre.Text.Length > 0 Then
            RetVal = True
        Else
            Dim res As MsgBoxResult = MsgBox(Mensajes.Mensaje(1050), MsgBoxStyle.Information, Mensajes.Mensaje(53))
            RetVal = False
            Exit Function
        End If


        If Me.txtNumeroId.Text.Length > 0 Then
            RetVal = True
        Else
            Dim res As MsgBoxResult = MsgBox(Mensajes.Mensaje(1002), MsgBoxStyle.Information, Mensajes.Mensaje(53))
            RetVal = False
            Exit Function
        End If


        If Me.txtNomCertificado.Text.Length > 0 Then
            RetVal = True
        Else
            Dim res As MsgBoxResult = MsgBox(Mensajes.Mensaje(1008), MsgBoxStyle.Information, Mensajes.Mensaje(53))
            RetVal = False
            Exit Function
        End If


        If Me.txtClaveCert.Text.Length > 0 Then
            RetVal = True
        Else
            MsgBox(Mensajes.Mensaje(1065), MsgBoxStyle.Information, Mensajes.Mensaje(53))
            RetVal = False
            Exit Function
        End If


        If Me.cmbSerie.Text.Length > 0 Then
            RetVal = True
        Else
            Dim res As MsgBoxResult = MsgBox(Mensajes.Mensaje(1067), MsgBoxStyle.Information, Mensajes.Mensaje(53))
            RetVal = False
            Exit Function
        End If




        ' The length test repeats the earlier one; here validarDni must also accept the text.
        If txtNumeroId.Text.Length = 0 OrElse validarDni(txtNumeroId.Text) = False Then
            RetVal = False
            Dim resultado As MsgBoxResult = MsgBox(Mensajes.Mensaje(1002), MsgBoxStyle.Information, Mensajes.Mensaje(53))
            Exit Function
        End If

        If Me.txtUsuarioHacienda.Text.Length = 0 Then
            RetVal = False
            Dim res As MsgBoxResult = MsgBox(Mensajes.Mensaje(1350), MsgBoxStyle.Information, Mensajes.Mensaje(53))
            Dim bFoc = txtUsuarioHacienda.Focus
            Exit Function
        End If

        ' Applies only off the test server: offline mode is refused once an invoice has been sent
        ' this year, and the radio is switched back to online.
        If FuncionesComunes.ServidorPruebas(bd) = False Then
            If rbOffLine.Checked AndAlso FuncionesComunes.ExisteAlgunaFacturaEnviadaEsteAnio(bd) = True Then
                RetVal = False
                rbOnline.Checked = True
                Dim res As MsgBoxResult = MsgBox(Mensajes.Mensaje(1500), MsgBoxStyle.Information, Mensajes.Mensaje(53))
                Exit Function
            End If
        End If

        ' Yes keeps online mode and sends the Evento_FinNoVerifactu event tagged with this
        ' terminal; No makes the function return False.
        If rbOnline.Checked And ComprobacionOK = False Then
            Dim resp As MsgBoxResult = MsgBox(Mensajes.Mensaje(1512), MsgBoxStyle.YesNo Or MsgBoxStyle.Information, Mensajes.Mensaje(1463))
            If resp = MsgBoxResult.No Then
                RetVal = False
                Exit Function
            End If
            If resp = MsgBoxResult.Yes Then
                RetVal = True

                Dim term = ObtenerTerminal()
                Dim sEv As New ServicioEventosVF(bd, tipo_programa, term)
                Dim resultadoEvento = sEv.Evento_FinNoVerifactu(Nothing)
            End If
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Looks up the licence row whose DiscoDuro equals disco_num joined to procesador. It returns
    ''' "0" when no row matches or Terminal is null.
    ''' </summary>
    Public Function ObtenerTerminal() As String
        Dim sTerm As String = "0"


        ' Single quotes in the key are doubled so they cannot end the SQL string literal.
        Dim sqlBuscar = "select * from Z_Licencia_Terminales where DiscoDuro='" & Replace(disco_num & procesador, "'", "''") & "'"

        Dim lector1 = bd.ConsultaBD_DataTableReader(sqlBuscar)
        If lector1.Read = True Then
            sTerm = IIf(IsDBNull(lector1("Terminal")), "0", lector1("Terminal"))
        End If
        lector1.Close()

        Return sTerm
    End Function
    ''' <summary>
    ''' Rejects text that contains the given message text, "/" or "\", then tries the CIF, NIF and
    ''' NIE checks in that order; the first one that passes returns True.
    ''' </summary>
    Public Function validarDni(ByVal dni As String) As Boolean
        Dim bRet As Boolean = True

        If dni.Contains(Mensajes.Mensaje(ConstantesMensajes.ID_MENSAJE_SELECCIONAR_FACTURA)) Or _
           dni.Contains("/") Or _
           dni.Contains("\") Then
            bRet = False
            Return bRet
        End If

        Dim resultado As Boolean = ComprobacionQR.CalculosCIFDNI.ValidarCIF(dni)

        If resultado = True Then Return bRet


        bRet = False
        Dim bNif = FuncionesComunes.Verificar_NIF(dni)
        If bNif = True Then
            bRet = True
            Return bRet
        End If

        bRet = False
        Dim bNie = FuncionesComunes.Verificar_NIE(dni)

        If bNie = True Then
            bRet = True
            Return bRet
        End If

        bRet = False
        Return bRet
    End Function

    ''' <summary>
    ''' The OK/Cancel frame and the exit button are always shown in opposite states.
    ''' </summary>
    Private Sub HabilitarBotonGrabar(ByVal hab As Boolean)
        Me.frOkCancel.Visible = hab
        Me.cmd_Salir.Visible = Not hab
    End Sub


    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs)
        If Me.PrimerVez Then
            HabilitarBotonGrabar(True)
        End If
    End Sub
    ''' <summary>
    ''' Only a True from ComprobarDatosMinimos and from ComprobarImpuestos lets the save go ahead; a
    ''' failed tax check shows a message and leaves the fields as they are.
    ''' </summary>
    Private Sub cmd_Aceptar_Click(sender As Object, e As EventArgs)
        Dim bDebemosMandarEvento = True
        Dim servidorPru = FuncionesComunes.ServidorPruebas(bd)
        If servidorPru = True Then
            bDebemosMandarEvento = False
        End If

        If ComprobarDatosMinimos() = True Then
            Dim bImp = Me.ComprobarImpuestos()

            If bImp = False Then
                Dim resultado As MsgBoxResult
                resultado = MsgBox(Mensajes.Mensaje(1451), MsgBoxStyle.Information, Mensajes.Mensaje(1469))
                Exit Sub
            End If

            'Incluimos consentimiento de veriFactu.
            Dim bHacerComprobacion As Boolean = HacerComprobacion(False)
            ' On a passing check, consent is recorded only when the checkbox is ticked and no
            ' consent is stored yet. Otherwise the cancel handler runs. Both branches then go on
            ' to the save steps below.
            If bHacerComprobacion = True Then
                If CheckBox1.Checked = True AndAlso FuncionesComunes.ExisteConsentimientoVeriFactu(bd) = False Then
                    ' Each Insert_BD_Local call is preceded by a GrabacionBD query whose 1=2
                    ' filter matches no rows.
                    Dim resBD As Integer = bd.GrabacionBD("select * from FacturasGeneradas where 1=2")
                    bd.Insert_BD_Local("FacturasGeneradas", "RUC", "", False, "")
                    Dim resBD2 As Integer = bd.GrabacionBD("select * from FacturasGeneradas where 1=2")
                    bd.Insert_BD_Local("FacturasGeneradas", "Firma", "", False, "")
                    Dim resBD3 As Integer = bd.GrabacionBD("select * from FacturasGeneradas where 1=2")
                    bd.Insert_BD_Local("FacturasGeneradas", "Verifactu_Consentimiento", "", False, "")


                    Dim sql = ""
                    ' Stamps consent as "yyyy-MM-dd HH:mm:ss" on the row for this terminal only.
                    sql = "Update FacturasGeneradas set Verifactu_Consentimiento = '" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "'"
                    sql += " where Terminal= " & Numero_TPV
                    bd.Update_BD_Local("FacturasGeneradas", sql, "", False, "", False, "", "", "", -1)


                    'Ponemos la incidencia del consentimiento
                    'registrando fecha y hora
                    bd.GenerarIncidencia("FacturasGeneradas", "", "", "", 122, Numero_TPV, "Cambiado el consentimiento para firmar digitalmente " & Date.Now.ToString("yyyy-MM-dd HH:mm:ss"))

                    Dim cod As String = FuncionesComunes.ObtenerCodigoPorNombre(tipo_programa)

                    'El proceso de comprobación para ver en qué situación estamos
                    Dim CompruebaVariablesIniciales = New VariablesInicialesNet
                    Dim terminal As String = ""
                    Dim disco As String = CompruebaVariablesIniciales.localizarProcesador(terminal)

                    Dim bdNet = New ConexionNet(bd._conexion)
                    Dim Az = New CompruebaAz(bdNet, disco_num, procesador, terminal, cod)

                    ' Shows the button that leads to cmdComprobarDatos_Click_1 so the user can run
                    ' the check.
                    cmdComprobarDatos.Visible = True

                End If
            Else

                Me.cmd_Cancelar_Click(sender, Nothing)
            End If



            ' Saves, confirms with a message, then locks and clears the form and hides the save
            ' buttons, the same reset that cancel performs.
            GuardarCambiosEnBBDD()
            MsgBox(Mensajes.Mensaje(1350), MsgBoxStyle.Information, Mensajes.Mensaje(1351))
            DesactivarControles()
            LimpiarEstado()
            HabilitarBotonGrabar(False)

        End If
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Focus highlight: sender is late bound, so this works for any control that has BackColor.
    ''' </summary>
    Private Sub Me_Enter(sender As Object, e As EventArgs)
        sender.BackColor = col.ObtenerColor_Foco

    End Sub
    Private Sub Me_Leave(sender As Object, e As EventArgs)
        sender.BackColor = col.ObtenercolorTextBox

    End Sub

    ''' <summary>
    ''' Discards edits by locking the controls, clearing state and bringing back the exit button.
    ''' </summary>
    Private Sub cmd_Cancelar_Click(sender As Object, e As EventArgs)
        DesactivarControles()
        LimpiarEstado()
        HabilitarBotonGrabar(False)
    End Sub


    Private Sub frmDatosVF_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.txtNombre.Focus()
    End Sub

    Private Sub lblAyuda_LinkClicked(sender As Object, e As EventArgs)
        Dim helpCompr = System.Diagnostics.Process.Start("http://www.support-vendor.example/faq-sw_aplicativo/guia-verifactu/")

    End Sub

    Private Sub LinkLabel1_LinkClicked_1(sender As Object, e As EventArgs)
        Dim CualAyuda As frmAyudaVF = New frmAyudaVF(bd)

        Dim res As DialogResult = CualAyuda.ShowDialog

    End Sub

    ''' <summary>
    ''' Copies the chosen file into DATOS_VeriFactu under the program folder, overwriting any file
    ''' of the same name, and puts only the file name in the text box.
    ''' </summary>
    Private Sub cmdBuscarCertificado_Click(sender As Object, e As EventArgs)
        Dim selec As OpenFileDialog = New OpenFileDialog

        selec.Title = "Loacalizar Certificado"
        selec.InitialDirectory = Application.StartupPath & "\DATOS_VeriFactu"
        selec.Filter = "All files (*.*)|*.*"
        selec.FilterIndex = 1
        selec.RestoreDirectory = True

        If selec.ShowDialog = DialogResult.OK Then
            If selec.FileName.Length > 0 Then
                txtNomCertificado.Text = System.IO.Path.GetFileName(selec.FileName)
                Dim destino As String = Application.StartupPath & "\DATOS_VeriFactu\" & System.IO.Path.GetFileName(selec.FileName)
                ' Full paths are compared without regard to case, so picking a file already in
                ' that folder skips the copy onto itself.
                If Not String.Equals(System.IO.Path.GetFullPath(selec.FileName), System.IO.Path.GetFullPath(destino), StringComparison.OrdinalIgnoreCase) Then
                    FileIO.FileSystem.CopyFile(selec.FileName, destino, True)
                End If
            End If
        End If

    End Sub


    Private Sub LinkLabel2_LinkClicked(sender As Object, e As EventArgs)
        Dim CualAyuda As frmAyudaVF = New frmAyudaVF(bd)

        Dim res As DialogResult = CualAyuda.ShowDialog

    End Sub

    Private Sub rbOnline_CheckedChanged(sender As Object, e As EventArgs)
        If Me.PrimerVez Then
            HabilitarBotonGrabar(True)
        End If

    End Sub

    ''' <summary>
    ''' The prompt text must match exactly: then parameter row 102 is deleted and Insert_BD_Local is
    ''' called on Configuracion_Parametros. Any other input only shows a message.
    ''' </summary>
    Private Sub txtUrlServicio_DoubleClick(sender As Object, e As EventArgs)
        Dim quitar = InputBox(Mensajes.Mensaje(1500), "")
        If quitar = "CLAVE_SOPORTE" Then
            bd.Delete_BD_Local("Configuracion_Parametros", "", False, "where ID_Parametro=102")
            bd.Insert_BD_Local("Configuracion_Parametros", "todos", "", False, "")

            MsgBox(Mensajes.Mensaje(1051), MsgBoxStyle.OkOnly)
        Else

            MsgBox(Mensajes.Mensaje(1152), MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub txtNumeroId_TextChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Handles both the self-employed and the company radio buttons.
    ''' </summary>
    Private Sub rbAutonomo_CheckedChanged(sender As Object, e As EventArgs) Handles rbAutonomo.CheckedChanged, rbEmpresa.CheckedChanged

        If Me.PrimerVez = True Then
            HabilitarBotonGrabar(True)
        End If
    End Sub

    Private Sub cmdComprobarDatos_Click(sender As Object, e As EventArgs)
        Dim mensaje As String = Mensajes.Mensaje(1500)


        'Mostramos info consentimiento comprobaciones
        Dim resp5 As MsgBoxResult = MsgBox(mensaje, MsgBoxStyle.Information, Mensajes.Mensaje(1509))


    End Sub

    Private Sub lblAyudaVeriFactu_Click(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Each call swaps the button colour and the checkbox colour between highlight and normal, and
    ''' red and black. The label turns red or black only while its upper-cased text equals the given
    ''' region name.
    ''' </summary>
    Private Sub cmdAyudaConfigurar_Resaltar(sender As Object, e As EventArgs)
        If cmdAyudaConfigurar.BackColor = col.ObtenerColor_Foco Then
            cmdAyudaConfigurar.BackColor = col.ObtenercolorFondoBoton
        Else
            cmdAyudaConfigurar.BackColor = col.ObtenerColor_Foco
        End If

        If lblComprobacion.Text.ToUpper = "ESPAÑA PENINSULA E ISLAS BALEARES" Then

            If lblComprobacion.ForeColor = Drawing.Color.Red Then
                lblComprobacion.ForeColor = Drawing.Color.Black
            Else
                lblComprobacion.ForeColor = Drawing.Color.Red
            End If
        End If
        If CheckBox1.ForeColor = Drawing.Color.Red Then
            CheckBox1.ForeColor = Drawing.Color.Black
        Else
            CheckBox1.ForeColor = Drawing.Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Opens the VAT info dialog modally, passing whether the Canary Islands option is selected,
    ''' and disposes of it once it closes.
    ''' </summary>
    Private Sub cmdInfoIva_Click(sender As Object, e As EventArgs)
        Dim frm = New frmInfoIva(bd, rbCanarias.Checked)
        Dim res = frm.ShowDialog
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the same information message as cmdComprobarDatos_Click.
    ''' </summary>
    Private Sub lblComprobacion_Click_1(sender As Object, e As EventArgs)
        Dim mensaje As String = Mensajes.Mensaje(1500)


        'Mostramos info consentimiento comprobaciones
        Dim resp5 As MsgBoxResult = MsgBox(mensaje, MsgBoxStyle.Information, Mensajes.Mensaje(1509))
    End Sub

    ''' <summary>
    ''' Opens the tax agency's consent update page in the system's default handler; the link
    ''' handlers below open their pages the same way.
    ''' </summary>
    Private Sub lblEnlaceAEAT_Click(sender As Object, e As EventArgs)
        Dim sHref = "https://www.agenciatributaria.gob.es/AEAT.sede.verifactu/actualizarconsentimiento.html"
        Dim helpCompr = System.Diagnostics.Process.Start(sHref)
    End Sub

    Private Sub lblEnlaceLabelVI_Click(sender As Object, e As EventArgs)
        Dim sHref = "https://www.vendor.example"
        Dim helpCompr = System.Diagnostics.Process.Start(sHref)
    End Sub

    Private Sub lblEnlaceDocs_Click(sender As Object, e As EventArgs)
        Dim sHref = "https://www.support-vendor.example/faq-sw_aplicativo/guia-verifactu/index.php"
        Dim helpCompr = System.Diagnostics.Process.Start(sHref)
    End Sub

    Private Sub lblEnlaceSoporte_Click(sender As Object, e As EventArgs)
        Dim sHref = "https://www.vendor.example/soporte"
        Dim helpCompr = System.Diagnostics.Process.Start(sHref)
    End Sub

    Private Sub lblEnlaceContacto_Click(sender As Object, e As EventArgs)
        Dim sHref = "https://www.vendor.example/contacto"
        Dim helpCompr = System.Diagnostics.Process.Start(sHref)
    End Sub

    ''' <summary>
    ''' Runs HacerComprobacion with True only after the basic data passes; otherwise it points the
    ''' user to the help steps.
    ''' </summary>
    Private Sub cmdComprobarDatos_Click_1(sender As Object, e As EventArgs)
        If ComprobarDatosMinimos() = True Then
            Dim bComprobacion As Boolean = HacerComprobacion(True)
        Else
            MsgBox("El primer paso es indicar los datos básicos del sistema:" & vbCrLf &
                   "Puede ver los pasos en la ayuda de referencia.", MsgBoxStyle.Information, Mensajes.Mensaje(53))

        End If
    End Sub
End Class

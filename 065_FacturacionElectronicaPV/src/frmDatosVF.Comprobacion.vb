' Part of the electronic-invoicing setup form that reacts to edits, opens the certificate dialog,
' runs a full check of the setup, checks which taxes still need activating, and shows help. Edits
' to the watched controls call Habilitado(True) only while _permitircambio is set.
' HacerComprobacion first requires the certificate file to exist under the startup folder, then
' sends a test invoice, and only after a successful send opens the confirmation dialog whose
' result it returns. The tax check picks one of three FuncionesComunes routines from
' Principal.tipo_programa and writes the outcome to lblComprobacion.
Imports System.IO

Partial Public Class frmDatosVF
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Shared gate for every change handler below: while it is False, changes to the watched
    ''' controls leave the Habilitado state alone.
    ''' </summary>
    Dim _permitircambio As Boolean
#End Region
#Region "Habilitar Cambios"
    ''' <summary>
    ''' Cambio_Datos1 to Cambio_Datos4 behave the same way, and so do the CheckedChanged handlers
    ''' below them.
    ''' </summary>
    Private Sub Cambio_Datos1(sender As Object, e As EventArgs)
        If _permitircambio Then
            Habilitado(True)
        End If
    End Sub

    Private Sub Cambio_Datos2(sender As Object, e As EventArgs)
        If _permitircambio Then
            Habilitado(True)
        End If
    End Sub

    Private Sub Cambio_Datos3(sender As Object, e As EventArgs)
        If _permitircambio Then
            Habilitado(True)
        End If
    End Sub

    Private Sub Cambio_Datos4(sender As Object, e As EventArgs)
        If _permitircambio Then
            Habilitado(True)
        End If
    End Sub

    Private Sub Control_Evento(sender As Object, e As EventArgs)
    End Sub

    Private Sub Chk_cambiar_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If _permitircambio Then
            Habilitado(True)
        End If
    End Sub

    Private Sub rbMelilla_CheckedChanged(sender As Object, e As EventArgs) Handles rbMelilla.CheckedChanged
        If _permitircambio Then
            Habilitado(True)
        End If
    End Sub
#End Region

#Region "Datos Certificado"
    ''' <summary>
    ''' Opens the certificate dialog with the current certificate name and key in a fixed 584x400
    ''' size, and ignores what it returns.
    ''' </summary>
    Private Sub Cmd_DatosCertificado_Click(sender As Object, e As EventArgs) Handles cmdDatosCertificado.Click
        Dim NombreCertificado As String = txtNomCertificado.Text
        Dim puntoo As New Point(0, 0)
        Dim tamaño As New Size(584, 400)
        Dim tb As New frmDatosCertificado(Principal.con, Principal.disco_num, Principal.procesador, "", puntoo, tamaño, NombreCertificado, txtClaveCert.Text, False)
        Dim resultado As DialogResult = tb.ShowDialog()
        ' Dispose is called explicitly because a form shown with ShowDialog is not disposed when
        ' it closes.
        tb.Dispose()
    End Sub

    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click
        ' Shows the key text in a message box only when something has been typed.
        If txtClaveCert.Text.Length > 0 Then
            Dim result As MsgBoxResult = MsgBox(txtClaveCert.Text, MsgBoxStyle.Information, "")
        End If
    End Sub
#End Region

#Region "Comprobar"

    ''' <summary>
    ''' Returns False if the certificate file is missing or the test send fails; otherwise returns
    ''' True only when the confirmation dialog closes with OK.
    ''' </summary>
    Public Function HacerComprobacion(Optional modoPrueba As Boolean = False) As Boolean
        Dim correcto As Boolean = True
        Dim NombreCertificado As String = txtNomCertificado.Text
        ' The certificate name is appended to the startup path. If no file exists there, the
        ' method stops before any test invoice is sent.
        If Not File.Exists(Application.StartupPath & "" & NombreCertificado) Then
            Dim respuesta As MsgBoxResult = MsgBox("", MsgBoxStyle.Information, "")
            Return False
        Else
            Dim rutaDestino As String = Path.Combine(Application.StartupPath, "")
            ' When the Hacienda user field is blank or only whitespace, a fixed default identifier
            ' is sent instead. The taxpayer type is "Autonomo" when rbAutonomo is checked and
            ' "Empresa" otherwise.
            correcto = VerifactuPruebas.EnviarFacturaPrueba(NombreCertificado, txtClaveCert.Text, txtNombre.Text, txtNumeroId.Text, cmbSerie.Text, If(Not String.IsNullOrWhiteSpace(txtUsuarioHacienda.Text), txtUsuarioHacienda.Text, "00000000A"), False,
                                                             CStr(IIf(rbAutonomo.Checked, "Autonomo", "Empresa")), rutaDestino, True)

            ' A successful test send is not enough: the result is replaced by the outcome of the
            ' confirmation dialog, so closing it any other way than OK makes the method return
            ' False.
            If correcto Then
                Dim clave1 As String = txtClaveCert.Text

                clave1 = If(clave1.Length <= 4, clave1.Substring(0), New String("*"c, clave1.Length - 4) & clave1.Substring(clave1.Length - 4))
                Dim puntoo As New Point(0, 0)
                Dim tamaño As New Size(1020, 523)
                ' The dialog receives the full key from txtClaveCert and a mode string that
                ' depends on rbOffLine.Checked.
                Dim tb As New frmComprobarVF(Principal.con, Principal.disco_num, Principal.procesador, "", puntoo, tamaño, txtNombre.Text, txtNumeroId.Text, CStr(IIf(rbAutonomo.Checked, "Autonomo", "Empresa")),
                                             txtNomCertificado.Text, txtClaveCert.Text, CStr(IIf(rbOffLine.Checked, "Verifactu", "Verifatu")), modoPrueba)
                Dim result = tb.ShowDialog()
                tb.Dispose()
                If result = DialogResult.OK Then
                    correcto = True
                Else
                    correcto = False
                End If
            End If
            Return correcto
        End If
    End Function

#End Region

#Region "Ayuda"

    Private Sub Button4_Click(sender As Object, e As EventArgs)
        Dim mensaje As String = ""
        MsgBox(mensaje, MsgBoxStyle.Information, "Ayuda")

    End Sub
    Private Sub Button5_click(sender As Object, e As EventArgs)
        Dim mensaje As String = ""
        MsgBox(mensaje, MsgBoxStyle.Information, "Ayuda")
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs)
        Dim mensaje As String = ""
        MsgBox(mensaje, MsgBoxStyle.Information, "Ayuda")
    End Sub

    Private Sub cmdInformacion_Click(sender As Object, e As EventArgs)
        Dim mensaje As String = ""
        Dim result As MsgBoxResult = MsgBox(mensaje, MsgBoxStyle.Information, "Ayuda")
    End Sub

    Private Sub AbrirAyudaWeb_Click(sender As Object, e As EventArgs)
        Dim proceso As Process = Process.Start("")
    End Sub

    Private Sub AbrirAyudaWeb2_Click(sender As Object, e As EventArgs)
        Dim proceso As Process = Process.Start("")
    End Sub

    ''' <summary>
    ''' This is the handler actually wired to Button4 through Handles; Button4_Click above has no
    ''' Handles clause.
    ''' </summary>
    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles Button4.Click
        MsgBox("", MsgBoxStyle.Information, "Ayuda")
    End Sub

#End Region

    Private Sub CmdUbicacion_Click(sender As Object, e As EventArgs) Handles cmdUbicacion.Click
        Dim mensaje As String = ""
        Dim result As MsgBoxResult = MsgBox(mensaje, MsgBoxStyle.Information, "Ayuda")
    End Sub

    Private Sub cmdModoUso_Click(sender As Object, e As EventArgs) Handles cmdModoUso.Click
        Dim mensaje As String = ""
        Dim result As MsgBoxResult = MsgBox(mensaje, MsgBoxStyle.Information, "Ayuda")
    End Sub

#Region "Comprobaciones impuestos"

    Private Sub cmdComprobar_Click(sender As Object, e As EventArgs) Handles cmdComprobar.Click
        Dim puntoo As New Point(0, 0)
        Dim tamaño As New Size(750, 550)
        ' The activation dialog receives the Canarias and Melilla choices. Its result is ignored,
        ' because the tax check that follows reads the state again.
        Dim vp As New frmActivarVF(Principal.bd._conexion, Principal.disco_num, Principal.procesador, "", puntoo, tamaño, rbCanarias.Checked, True, rbMelilla.Checked)
        Dim _result As DialogResult = vp.ShowDialog
        vp.Dispose()

        ' Runs after the dialog closes, so the label reflects any activation made inside it.
        resultadoComprobacionImpuestos()

    End Sub

    Function ComprobarImpuestos() As Boolean
        Dim Impuestos_Correctos As Boolean = True
        ' The branch order matters. A program type containing both "restauracion" and "fact" goes
        ' to the hostelry check, because that branch is tested first.
        If Principal.tipo_programa.ToLower.Contains("hosteleria") Or Principal.tipo_programa.ToLower.Contains("restauracion") Or Principal.tipo_programa.ToLower.Contains("autoservicio") Then
            Impuestos_Correctos = FuncionesComunes.comprobarImpuestosHosteleria(Principal.bd, rbCanarias.Checked, rbMelilla.Checked)
        ElseIf Principal.tipo_programa.ToLower.Contains("facturacion") Or Principal.tipo_programa.ToLower.Contains("fact") Or Principal.tipo_programa.ToLower.Contains("administracion") Then
            Impuestos_Correctos = FuncionesComunes.comprobarImpuestosFacturacion(Principal.bd, rbCanarias.Checked, rbMelilla.Checked)
        Else
            ' Every other program type falls through to the TPV check, which also receives the
            ' program type itself.
            Impuestos_Correctos = FuncionesComunes.comprobarImpuestosTPV(Principal.bd, Principal.tipo_programa, rbCanarias.Checked, rbMelilla.Checked)

        End If
        Return Impuestos_Correctos

    End Function

    ''' <summary>
    ''' Sets lblComprobacion from the result of ComprobarImpuestos: one message when the taxes are
    ''' correct, another when some still need activating.
    ''' </summary>
    Sub resultadoComprobacionImpuestos()

        If ComprobarImpuestos() Then
            'preparamos las etiquetas
            lblComprobacion.Text = "IVA Correcto. No es necesario activar"
        Else
            lblComprobacion.Text = "Hay impuestos que se deben activar."
        End If

    End Sub


    Private Sub cmdEmpresa_Click(sender As Object, e As EventArgs) Handles cmdEmpresa.Click
        ' Explains when to pick the business option: sales to people without the right to deduct.
        Dim result As MsgBoxResult = MsgBox("Si le has estado vendiendo a personas fisicas no Autónomos, Administraciones, Locales, etc, sin derecho a deduccion", MsgBoxStyle.Information, "Ayuda")
    End Sub

    Private Sub cmdAutonomo_Click(sender As Object, e As EventArgs) Handles cmdAutonomo.Click
        ' Explains when to pick the self-employed option: sales to clients with the right to
        ' deduct who are identified by NIF or NIE.
        Dim result As MsgBoxResult = MsgBox("Si le has estado vendiendo a clientes con derecho deduccion, a Autónomos, con NIF o NIE", MsgBoxStyle.Information, "Ayuda")
    End Sub

    Private Sub cmdComprobarImpuestos_Click(sender As Object, e As EventArgs) Handles cmdComprobarImpuestos.Click
        Dim result As MsgBoxResult = MsgBox("", MsgBoxStyle.Information, "Ayuda")
    End Sub
#End Region

    Private Sub CmdAyudaConfigurar_Click(sender As Object, e As EventArgs) Handles cmdAyudaConfigurar.Click
        ' Chooses which help address to start by testing the upper-cased program type against the
        ' three branches in order.
        If Principal.tipo_programa.ToUpper.Contains("") Or Principal.tipo_programa.ToUpper.Contains("") Or Principal.tipo_programa.ToUpper.Contains("") Then
            Dim url As String = ""
            Process.Start(url)
        ElseIf Principal.tipo_programa.ToUpper.Contains("") Then
            Dim url As String = ""
            Dim proceso As Process = Process.Start(url)
        Else
            Dim url As String = ""
            Dim proceso As Process = Process.Start(url)
        End If

    End Sub


End Class

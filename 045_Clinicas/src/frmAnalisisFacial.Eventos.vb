' Event handlers for the facial analysis form. Changing any of the option controls puts the form
' into modification mode, and the client-change button clears the current client's data and does
' the same. Repetir and Diagnostico hide this form while another form runs as a modal dialog.
' Repetir only shows this form again if the dialog returns OK, while Diagnostico always shows it
' again. The handlers share the loaded rows in tablaAnalisis, the position in posicionActual and
' the analisisModificado and limpiando flags.
Imports Utilidades.Comunes
Imports Utilidades.Controles
Imports Utilidades.BasesDeDatos
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmAnalisisFacial
    Inherits System.Windows.Forms.Form

#Region "Cabeceras"
    ''' <summary>
    ''' Only CambiarCliente_Click sets this flag, and only around its LimpiarCampos call, so code
    ''' reached during that clearing can see that a clear is in progress.
    ''' </summary>
    Private limpiando As Boolean

    ' DataTable en el que se almacenan los resultados de la consulta
    Private tablaAnalisis As DataTable

    ''' <summary>
    ''' Zero-based index into tablaAnalisis rows. It is displayed one-based, so index 0 of 3 rows
    ''' reads "1 de 3".
    ''' </summary>
    Private posicionActual As Integer

    ' ¿Se han modificado los resultados del análisis?
    Private analisisModificado As Boolean

#End Region

    Friend WithEvents c70700909b43d66c76eba13f97f76cefb As System.Windows.Forms.Label
    Friend WithEvents lblPosicion As System.Windows.Forms.Label
    Friend WithEvents btnAvanzar As System.Windows.Forms.Button
    Friend WithEvents c2a7037be3d0ec661f8bb2a3619198d97 As System.Windows.Forms.Label
    Friend WithEvents ced307f1738025eaf3b1be6b098238766 As System.Windows.Forms.Button
    Friend WithEvents btnCambiarCliente As System.Windows.Forms.Button

#Region "Eventos de los controles"

    ''' <summary>
    ''' One handler serves all 29 option controls. CheckedChanged also fires when a value is set
    ''' from code, so programmatic changes reach ModoModificacion as well.
    ''' </summary>
    Private Sub OpcionCambiada(sender As System.Object, e As System.EventArgs) Handles _
        ca23399a4c636c58dd42d71b5f7584de5.CheckedChanged, _
        c7a1e3fa38f61a6b44a1dec746e502cce.CheckedChanged, _
        cecaa25153f3f997f2008fe49f88a75cd.CheckedChanged, _
        c8566a1817d0c867fc039501950e22b3b.CheckedChanged, _
        cca220976b96b2f0d071c515ed88695ca.CheckedChanged, _
        ce1300083840f0b11855ffbe843ad77c5.CheckedChanged, _
        cf277ef33f6bb7b4c44b4bed33fa39064.CheckedChanged, _
        c692796096ae25bb93357da34b8f89925.CheckedChanged, _
        c971d01833c7f75e74f159ff7fd0025e3.CheckedChanged, _
        cdd7c6409e545d8f90fff2dbd761d1bcc.CheckedChanged, _
        c2236ef817c2b11e4ece9eca5a83fc784.CheckedChanged, _
        ccf33b68c3164fc37967b60800e6f99f8.CheckedChanged, _
        c12df27f1e0b91bc69981c28affa27103.CheckedChanged, _
        c7a218da4fb2903332749af22fa6aaa9a.CheckedChanged, _
        cab623b37df101715a2130c86a460bb2e.CheckedChanged, _
        cf3f5f69e8e6dad8937fcf6d95db74413.CheckedChanged, _
        c9b0b6b9622a53f7a16dbe1565223c245.CheckedChanged, _
        c0487966b6e65ae555ad08afcd2a2ba78.CheckedChanged, _
        cef8b10bbbfb7336803804ee7b2721d08.CheckedChanged, _
        ce608080317c3c25e3af7834cbbb1dcd9.CheckedChanged, _
        cf38277b8c373eee52f40d13cd365fc28.CheckedChanged, _
        c818f0d646f78473e2932b3d65717180f.CheckedChanged, _
        c7a1e1812cd7f0b7cac35985652f8a936.CheckedChanged, _
        c34290543605538e94f4c4083d395d17a.CheckedChanged, _
        c0d488eb254816b320de28075d699f24e.CheckedChanged, _
        cd1aacdd6749ddd581931dc98a930ed5a.CheckedChanged, _
        c5e7b396099142ac32eabcbf9afb4ec94.CheckedChanged, _
        cc8048154e890010bece002f18418c6d8.CheckedChanged, _
        cd663a8fb1299d27e852a735700d03f2f.CheckedChanged

        ModoModificacion()

    End Sub

    ' Botón 'Repetir'
    Private Sub Repetir_Click(sender As System.Object, e As System.EventArgs) Handles _
        btnRepetir.Click

        ' Oculta la ventana actual y muestra la del análisis facial
        Me.Hide()

        ' A new dialog is created on each click, and ShowDialog blocks here until it closes.
        Dim fNext As New frmAnalisisFacial2
        ' Only an OK result brings this form back. Any other result, including closing the dialog
        ' with the window button, closes this form too.
        If fNext.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Show()
        Else
            Me.Close()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' explicitly.
        fNext.Dispose()

    End Sub

    ' Botón 'Guardar'
    Private Sub Guardar_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardar.Click

    End Sub

    Private Sub Abrir_Click(ByVal sender As System.Object, e As System.EventArgs) Handles btnAbrir.Click

        Dim proceso As Process = Process.Start("")

    End Sub

    ' Botón 'Diagnostico'
    Private Sub Diagnostico_Click(sender As System.Object, e As System.EventArgs) Handles _
        btnDiagnostico.Click

        ' The dialog result dr is never checked, so this form is shown again however the diagnosis
        ' dialog ends.
        Me.Hide()
        Dim fDiagnosisNext As New frmDiagnosticoPiel
        Dim dr As DialogResult = fDiagnosisNext.ShowDialog()
        Me.Show()
        fDiagnosisNext.Dispose()

    End Sub

    ''' <summary>
    ''' tablaAnalisis must already be loaded, because its Rows.Count is read before anything else.
    ''' </summary>
    Private Sub CambiarCliente_Click(sender As System.Object, e As EventArgs) Handles btnCambiarCliente.Click

        'Limpio los datos del cliente antiguo
        lblPosicion.Text = posicionActual + 1 & " de " &
                             tablaAnalisis.Rows.Count
        lblPosicion.Visible = False
        c70700909b43d66c76eba13f97f76cefb.Visible = False
        c2a7037be3d0ec661f8bb2a3619198d97.Text = ""

        ' This flag is True only while LimpiarCampos runs and is cleared right
        ' after it. If that call throws, the flag stays True.
        limpiando = True
        LimpiarCampos()
        limpiando = False

        ' These two buttons are hidden so the form does not step through the previous client's
        ' rows.
        ced307f1738025eaf3b1be6b098238766.Visible = False
        btnAvanzar.Visible = False

        ' The analysis counts as modified even though no option has changed yet.
        analisisModificado = True

        btnCambiarCliente.Visible = False

        'Pongo el modo modificar para que deje seleccionar otro cliente
        ModoModificacion()

    End Sub

#End Region
End Class

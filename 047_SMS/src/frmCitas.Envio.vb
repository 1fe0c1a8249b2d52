' Sends appointment reminder SMS messages from the frmCitas grid and animates the send progress. A
' row is sent only when its seleccionar cell is "1" and its Telefono cell is not painted
' LightPink, and the same color drives the grid's show filters. The flow starts in OnSendClick,
' which checks credits, then ShowConfirmDialog asks for confirmation. SendSelected builds one
' message per row through BuildMessage and passes it to SendSms, and afterwards the send status is
' updated and the grid is reloaded. SendSms shows the result in lblMensajeEnvio, logs it and marks
' queued appointments as sent in the local database.
Imports System.Xml.Serialization
Imports Utilidades.Utiles
Imports Utilidades.Encriptado
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports Utilidades
Imports AppGlobals
Partial Public Class frmCitas
    Inherits System.Windows.Forms.Form

#Region "Atributos"

#End Region

#Region "Enviar mensajes"

    ''' <summary>
    ''' Sends one message and reacts to the reply. When Envio_Vitex returns False nothing else
    ''' happens here: no label text, no log entry and no database mark.
    ''' </summary>
    Private Sub SendSms(telefono As String, creditosEnviar As Long, mensaje As String, idgridCita As Long)

        Dim status As String = ""
        Dim statusText As String = ""
        Dim idSMS As String = ""
        Dim envioRealizado As Boolean
        ' Only the lowercase "ñ" is replaced before sending. idSMS is passed in last and is read
        ' afterwards as the reply, in the form status-text.
        envioRealizado = MessageSender.Envio_Vitex(AppGlobals2.LastHistoryText,
                               AppGlobals2.LastSendText,
                               mensaje.Replace("ñ", "n"),
                               telefono,
                               _lastInfo, "", "", "", "", idSMS)

        If envioRealizado Then

            ' The text before the first "-" is the status code and the text after it is the status
            ' text. Any further "-" pieces are ignored.
            Dim CadenaDividida() As String = Split(idSMS, "-")

            status = CadenaDividida(0)
            statusText = CadenaDividida(1)

            Select Case statusText

                Case "Message queued"
                    lblMensajeEnvio.Text = "Su mensaje ha sido enviado correctamente."

                Case "NO_CREDITS"
                    lblMensajeEnvio.Text = "El envío de su mensaje ha fallado debido a que no tiene créditosfaltan creditos."

                Case "INVALID_NUMBER"
                    lblMensajeEnvio.Text = "El envío de su mensaje ha fallado debido a un número de teléfono inválido."

                Case "INVALID_USERPASS"
                    lblMensajeEnvio.Text = "El envío de su mensaje ha fallado debido a error en la autentificación."

                Case Else
                    ' Any status text not listed above shows the credits error frame instead of a
                    ' label message.
                    frErrorCreditos.Visible = True

            End Select

            ' The log entry below is written for every returned status, failures such as
            ' INVALID_NUMBER included; the sent mark only when the message was queued.
            AppGlobals2.InsertLogEntry(_database, creditosEnviar, "", telefono, statusText, status, "", mensaje, "", False)

            If statusText = "Message queued" Then
                ' Marks the appointment as sent, so that LoadCitas shows it as sent after the
                ' batch.
                _database.Update_BD_Local("citas", "", "", True, "IdCita=" & CStr(idgridCita), True, "", "", "", 1)
            End If
        End If

    End Sub

#End Region

#Region "Animacion del Progreso"

    ''' <summary>
    ''' Timer handler that moves the bar in steps of 5. With Maximum 100 the bar stops at 95,
    ''' because 95 is not below 100 - 5, so the timer disables itself without reaching the maximum.
    ''' </summary>
    Private Sub OnProgressTick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim inc As Integer = 5 'cantidad de incremento
        If Me.ProgressBar1.Value < Me.ProgressBar1.Maximum - inc Then

            'hay espacio suficiente para que se incremente
            If Me.ProgressBar1.Value > 20 Then
                ' The wait message appears once the bar passes 20, which is from the fifth step
                ' on.
                lblMensajeEnvio.Text = "Espere mientras se envian los mensajes"
            End If
            Me.ProgressBar1.Value += inc
        Else
            tmrProgreso.Enabled = False
        End If
    End Sub

    Private Sub OnReloadClick(sender As Object, e As EventArgs)
        LoadCitas()
    End Sub

#End Region

#Region "Mostrar Telefonos sin Movil"
    ''' <summary>
    ''' Makes LightPink rows visible again. Selection and the current cell are cleared first, so no
    ''' highlighted cell remains while row visibility changes.
    ''' </summary>
    Private Sub OnShowValidClick(sender As Object, e As EventArgs)
        gridCitas.ClearSelection()
        gridCitas.CurrentCell = Nothing
        For Each row As DataGridViewRow In gridCitas.Rows
            If row.Cells("Telefono").Style.BackColor = Color.LightPink Then
                row.Visible = True
            End If

        Next

        ' Both show handlers leave the buttons in the same state.
        cmdSoloValidos.Visible = True
        cmdMostrarTodos.Visible = False
    End Sub
    Private Sub OnShowAllClick(sender As Object, e As EventArgs)
        gridCitas.ClearSelection()
        gridCitas.CurrentCell = Nothing
        For Each row As DataGridViewRow In gridCitas.Rows
            row.Visible = True
        Next
        cmdSoloValidos.Visible = True
        cmdMostrarTodos.Visible = False
    End Sub
#End Region

#Region "Enviar Mensaje"
    Private Sub OnSendClick(sender As Object, e As EventArgs)

        cmdEnviar.Visible = False
        Dim creditosNecesarios As Long
        ' The text is converted implicitly to Long, so txtEnviar must hold a whole number.
        creditosNecesarios = txtEnviar.Text
        ' Sending continues only when the available credits cover the credits required. In the
        ' other branch cmdEnviar stays hidden.
        If CType(txtCreditos.Text, Double) >= creditosNecesarios Then
            ShowConfirmDialog()
        Else
            frErrorCreditos.BackColor = AppGlobals2.Colorizer.ObtenerColor_Foco
            frErrorCreditos.Visible = True
        End If
    End Sub

#End Region

#Region "confirmacion del envio"

    Private Sub ShowConfirmDialog()
        ' The dialog is placed over the frLista area of this form and receives the credit count to
        ' show. Using disposes it whichever button closes it.
        Using dialogFrmConfirmarEnvio As New frmConfirmarEnvio(New Point(Me.Left + 2, Me.Top + frLista.Top + 20), New Size(Me.Width - 3, Me.Height - frLista.Top - 3), txtEnviar.Text)
            If dialogFrmConfirmarEnvio.ShowDialog() = DialogResult.OK Then
                ' The grid is reloaded only after every row has been sent and the send status
                ' updated, so the sent marks appear in one refresh.
                SendSelected()
                AppGlobals2.UpdateSendStatus(_database)
                LoadCitas()
            Else
                ' On cancel the send button that OnSendClick hid is shown again.
                cmdEnviar.Visible = True
            End If
        End Using
    End Sub

#End Region

#Region "Seleccion de mensaje"
    ''' <summary>
    ''' Fills the three lists in parallel, one entry per eligible row, so index i refers to the same
    ''' row in each list. The lists are cleared first, so earlier contents are lost.
    ''' </summary>
    Private Function CollectSelected(ByRef CitasNoEnviadas As List(Of Long),
                                      ByRef Telefonos As List(Of String),
                                      ByRef ids As List(Of Long)) As String


        CitasNoEnviadas.Clear()
        Telefonos.Clear()
        ids.Clear()
        Dim mensajefinal As String = ""
        For Each row As DataGridViewRow In gridCitas.Rows
            If row.Cells("seleccionar").Value = "1" And row.Cells("Telefono").Style.BackColor <> Color.LightPink Then
                mensajefinal = mensajefinal & _extraInfo & row.Cells("Telefono").Value & " "
                CitasNoEnviadas.Add(row.Cells("IdCita").Value)
                Telefonos.Add(CType(row.Cells("Telefono").Value, String))
                ids.Add(row.Cells("Id").Value)
            End If
        Next

        ' Drops the first character of the built text. With a one-character prefix ";" and phones
        ' 600 and 700, the text ";600 ;700 " becomes "600 ;700 ".
        mensajefinal = mensajefinal.Substring(1, mensajefinal.Length - 1)

        Return mensajefinal
    End Function


    Private Sub SendSelected()
        For Each row As DataGridViewRow In gridCitas.Rows
            ' Uses the same eligibility test as CollectSelected. Rows are sent one at a time, in
            ' grid order, on the UI thread.
            If row.Cells("seleccionar").Value = "1" And row.Cells("Telefono").Style.BackColor <> Color.LightPink Then
                Dim fechaCita As Date = row.Cells("FechaCita").Value
                Dim horaCita As Date = row.Cells("HoraCita").Value
                Dim tipocita As String = row.Cells("TipoCita").Value
                Dim mensajefinalcita As String = BuildMessage(fechaCita, horaCita, tipocita)

                SendSms(row.Cells("Telefono").Value, row.Cells("Creditos").Value, mensajefinalcita, row.Cells("Id").Value)

            End If
        Next
    End Sub


    ''' <summary>
    ''' Builds a message of at most 160 characters, the length of a single SMS, by shortening only
    ''' tipoCita. The date and time text follow the current culture, so the length check uses the
    ''' formatted text.
    ''' </summary>
    Private Function BuildMessage(fechacita As Date, horacita As Date, tipoCita As String) As String
        ' The array has slots 0 to 8, and the unused slots stay Nothing, which String.Concat
        ' treats as empty.
        Dim vector(8) As String
        vector(0) = _lastInfo
        vector(1) = " DE"
        vector(2) = fechacita.ToShortDateString
        vector(3) = " A"
        vector(4) = horacita.ToShortTimeString
        vector(5) = " SON"
        Dim mAux As String = String.Concat(vector)
        If (mAux.Length + 3 + tipoCita.Length) > 160 Then
            ' For example, if mAux is 150 characters and tipoCita is 20, diferencia is 16 (the
            ' " EL" part counted) and tipoCita becomes its first 4 characters plus "...". If
            ' diferencia exceeds tipoCita.Length, only "..." remains.
            Dim diferencia As Integer = (mAux.Length + 3 + tipoCita.Length + 3) - 160
            tipoCita = tipoCita.Remove(Math.Max(0, tipoCita.Length - diferencia)) + "..."
        End If


        Dim vector2(8) As String
        vector2(0) = _lastInfo
        vector2(1) = " EL"
        vector2(2) = tipoCita
        vector2(3) = " DE"
        vector2(4) = fechacita.ToShortDateString
        vector2(5) = " A"
        vector2(6) = horacita.ToShortTimeString
        vector2(7) = " SON"
        ' After truncation the total is mAux length + 3 + the shortened tipoCita + 3, which equals
        ' 160 exactly.
        Return String.Concat(vector2)
    End Function

#End Region

    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' _closeResult is reset on every close, whatever the close reason.
        _closeResult = Nothing
    End Sub

End Class

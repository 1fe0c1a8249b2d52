' Fills an appointment grid from a date-filtered query, marks each row's state in its cells, keeps
' the counter text boxes current and drives sending a message for one row. LoadCitas is the
' central refresh: it binds the grid, fills empty recipient cells, then runs UpdateCounters and
' CountSent, which read the values and colours set earlier in the same pass. A cell click either
' toggles a row's send mark or validates the row and asks for confirmation. After a confirmed send
' the send status is updated and LoadCitas runs again, rebuilding the grid and every counter. A
' LightPink back colour set by UpdateCounters is the shared flag that ToggleSelection and
' ValidateRow check before acting on a row.
Option Explicit On

Imports System.Data.OleDb
Imports AppGlobals

Partial Public Class frmCitas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the first row returned; if there is none, _codeLength, txtCreditos, _extraInfo
    ''' and _lastInfo keep their earlier values. Each null column falls back to a table constant or
    ''' an empty string, and _codeLength is later compared with cell text lengths in UpdateCounters.
    ''' </summary>
    Private Sub LoadCredits()
        Dim dr As DataTableReader = _database.ConsultaBD_DataTableReader(StringTable.GetString(3951))
        If dr.Read Then
            _codeLength = IIf(IsDBNull(dr(StringTable.GetString(6071))), IntTable.GetInt(4076), dr(StringTable.GetString(6071)))
            txtCreditos.Text = IIf(IsDBNull(dr(StringTable.GetString(6086))), IntTable.GetInt(4080), dr(StringTable.GetString(6086)))
            _extraInfo = IIf(IsDBNull(dr(StringTable.GetString(6101))), "", dr(StringTable.GetString(6101)))
            _lastInfo = IIf(IsDBNull(dr(StringTable.GetString(4002))), "", dr(StringTable.GetString(4002)))
        End If
    End Sub

    Private Sub LoadCitas()
        ' The query text is the date from dtFecha, formatted with _dateFormat, placed between two
        ' table strings.
        Dim cConsulta As String = StringTable.GetString(6124) & Format(dtFecha.Value, _dateFormat) & StringTable.GetString(7248)
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(cConsulta, AppGlobals2.Connection)
        Dim cDattSet As DataSet = New DataSet
        cDattSet.Reset()
        da.Fill(cDattSet, StringTable.GetString(7301))
        ' Binding the new table replaces all earlier rows, so the loop below works only on freshly
        ' loaded data.
        gridCitas.DataSource = cDattSet.Tables(StringTable.GetString(7301))
        For Each vFila As DataGridViewRow In gridCitas.Rows()
            ' When this cell's text has the length given by the table constant, it is overwritten
            ' with the joined result of JoinRecipients, keyed by the value in the row's key
            ' column.
            If vFila.Cells(StringTable.GetString(5275)).Value.ToString.Length = IntTable.GetInt(4084) Then
                vFila.Cells(StringTable.GetString(5275)).Value = JoinRecipients(vFila.Cells(StringTable.GetString(5405)).Value)
            End If
            ' Rows whose flag cell matches the constant get a light green cell and fixed texts in
            ' two columns.
            If vFila.Cells(StringTable.GetString(5422)).Value = CBool(IntTable.GetInt(4088)) Then
                vFila.Cells(StringTable.GetString(5339)).Style.BackColor = System.Drawing.Color.LightGreen
                vFila.Cells(StringTable.GetString(5339)).Value = StringTable.GetString(7312)
                vFila.Cells(StringTable.GetString(5387)).Value = StringTable.GetString(7327)
            End If
        Next
        ' Order matters: UpdateCounters can overwrite the selection cell and set the pink flag,
        ' and CountSent then counts the selection values that result.
        UpdateCounters()
        CountSent()
    End Sub

    ''' <summary>
    ''' Rows failing the checks are coloured LightPink and get fixed texts; every other row adds the
    ''' table step to intMensajes, which ends up in txtValidos beside the total row count.
    ''' </summary>
    Private Sub UpdateCounters()
        Dim intMensajes As Integer = IntTable.GetInt(4096)
        Dim bCorrecto As Boolean
        For Each vFila As DataGridViewRow In gridCitas.Rows()
            bCorrecto = CBool(IntTable.GetInt(4100))
            If IsDBNull(vFila.Cells(StringTable.GetString(5258)).Value) Or vFila.Cells(StringTable.GetString(5258)).Value.ToString.Length = IntTable.GetInt(4104) Then
                bCorrecto = CBool(IntTable.GetInt(4108))
            ElseIf vFila.Cells(StringTable.GetString(5258)).Value.ToString.Length = _codeLength = CBool(IntTable.GetInt(4112)) Then
                bCorrecto = CBool(IntTable.GetInt(4116))
            End If
            If bCorrecto Then
                vFila.Cells(StringTable.GetString(5387)).Value = StringTable.GetString(7327)
                vFila.Cells(StringTable.GetString(5258)).Style.BackColor = System.Drawing.Color.LightPink
                vFila.Cells(StringTable.GetString(5339)).Value = StringTable.GetString(7332)
            Else
                intMensajes += IntTable.GetInt(4120)
            End If
        Next
        ' The Integer is converted implicitly to text.
        txtValidos.Text = intMensajes
        txtTotal.Text = gridCitas.Rows.Count
    End Sub

    ''' <summary>
    ''' Concatenates one column of each returned row, each followed by a separator string, then
    ''' trims the result with Mid when it is longer than the table constant. If no rows come back,
    ''' the result is an empty string. With no declared return type, the function returns Object.
    ''' </summary>
    Private Function JoinRecipients(cCodigo As Long)
        Dim dr As DataTableReader = _database.ConsultaBD_DataTableReader(StringTable.GetString(7361) & cCodigo)
        Dim cTelefono As String = ""
        While dr.Read
            cTelefono = cTelefono & dr(StringTable.GetString(7595)) & StringTable.GetString(7616)
        End While
        If cTelefono.Length > IntTable.GetInt(4124) Then
            cTelefono = Mid(cTelefono, IntTable.GetInt(4128), cTelefono.Length - IntTable.GetInt(4132))
        End If
        Return cTelefono
    End Function

    ''' <summary>
    ''' _closeResult is set before closing so that code which opened the form can read the outcome
    ''' afterwards.
    ''' </summary>
    Private Sub CloseButtonClick(sender As Object, e As EventArgs)
        _closeResult = AppointmentsFormHolder.Value
        Me.Close()
    End Sub

    Private Sub OpenReportFile(sender As Object, e As EventArgs)
        ' The file path is built from the startup folder, a table string, the lowercased title
        ' with one substring removed by Replace, and a suffix. The file is opened by the shell
        ' only when that path exists.
        If System.IO.File.Exists(Application.StartupPath & StringTable.GetString(7621) & LCase(Replace(lblTitulo.Text, StringTable.GetString(7638), "", IntTable.GetInt(4136), IntTable.GetInt(4140), IntTable.GetInt(4144))) & StringTable.GetString(7641)) Then
            Dim sdf As Process = System.Diagnostics.Process.Start(Application.StartupPath & StringTable.GetString(7621) & LCase(Replace(lblTitulo.Text, StringTable.GetString(7638), "", IntTable.GetInt(4148), IntTable.GetInt(4152), IntTable.GetInt(4156))) & StringTable.GetString(7641))
        End If
    End Sub

    Private Sub GridCellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' _longSetting is reset on every click and set to the row's key only when the validation
        ' column is clicked.
        _longSetting = IntTable.GetInt(4160)
        If (e.RowIndex > IntTable.GetInt(4164)) Then
            Select Case e.ColumnIndex
                Case gridCitas.Columns(StringTable.GetString(5387)).Index
                    ToggleSelection(gridCitas.Rows(e.RowIndex))
                Case gridCitas.Columns(StringTable.GetString(5339)).Index
                    ValidateRow(gridCitas.Rows(e.RowIndex))
                    _longSetting = gridCitas.Rows(e.RowIndex).Cells(StringTable.GetString(5405)).Value
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Counts the rows whose selection cell holds the selected string and writes the count to
    ''' txtEnviar; ToggleSelection then changes that box step by step instead of recounting.
    ''' </summary>
    Private Sub CountSent()
        Dim intAEnviar As Long = IntTable.GetInt(4168)
        For Each vFila As DataGridViewRow In gridCitas.Rows()
            If vFila.Cells(StringTable.GetString(5387)).Value = StringTable.GetString(7652) Then
                intAEnviar += IntTable.GetInt(4176)
            End If
        Next
        txtEnviar.Text = intAEnviar
    End Sub

    Private Sub ToggleSelection(vFila As DataGridViewRow)
        ' Only rows that are not LightPink and whose flag cell matches the constant can be
        ' toggled, so rows rejected by UpdateCounters stay as they are.
        If vFila.Cells(StringTable.GetString(5258)).Style.BackColor <> System.Drawing.Color.LightPink And vFila.Cells(StringTable.GetString(5422)).Value = CBool(IntTable.GetInt(4180)) Then
            If vFila.Cells(StringTable.GetString(5387)).Value = StringTable.GetString(7652) Then
                vFila.Cells(StringTable.GetString(5387)).Value = StringTable.GetString(7327)
                ' Arithmetic on txtEnviar.Text relies on implicit conversion, so the box must hold
                ' numeric text.
                txtEnviar.Text -= IntTable.GetDouble(4192)
            Else
                vFila.Cells(StringTable.GetString(5387)).Value = StringTable.GetString(7652)
                txtEnviar.Text += IntTable.GetDouble(4200)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A row passes through three gates: it must not be LightPink, internet must be available, and
    ''' the credit test must pass. Failing the credit test shows frErrorCreditos, and having no
    ''' internet shows a message box.
    ''' </summary>
    Private Sub ValidateRow(vFila As DataGridViewRow)
        If vFila.Cells(StringTable.GetString(5258)).Style.BackColor <> System.Drawing.Color.LightPink Then
            If AppGlobals2.IsInternetAvailable() Then
                ' txtCreditos.Text is compared with the table number through implicit conversion,
                ' so the credit text must be numeric.
                If (Not (txtCreditos.Text >= IntTable.GetDouble(4208))) = CBool(IntTable.GetInt(4216)) Then
                    ConfirmSend(vFila)
                Else
                    frErrorCreditos.Visible = CBool(IntTable.GetInt(4220))
                End If
            Else
                Dim oWin32 As MsgBoxResult
                oWin32 = MsgBox(StringTable.GetString(7657), IntTable.GetInt(4224), StringTable.GetString(7738))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The message is built from two cells plus the recipient text from this row. The confirmation
    ''' dialog's position and size are taken from this form's bounds and frLista's top edge.
    ''' </summary>
    Private Sub ConfirmSend(vFila As DataGridViewRow)
        Dim ActualizarBD As String = vFila.Cells(StringTable.GetString(5275)).Value
        Dim cMensaje As String = BuildMessage(vFila.Cells(StringTable.GetString(5137)).Value, vFila.Cells(StringTable.GetString(5197)).Value, ActualizarBD)
        Dim oCoordenadas As Point = New Point(Me.Left + IntTable.GetInt(4228), Me.Top + frLista.Top + IntTable.GetInt(4232))
        Dim oTam As Size = New Size(Me.Width - IntTable.GetInt(4236), Me.Height - frLista.Top - IntTable.GetInt(4240))
        Dim oConfirmar As frmConfirmarEnvio = New frmConfirmarEnvio(oCoordenadas, oTam, vFila.Cells(StringTable.GetString(5206)).Value, vFila.Cells(StringTable.GetString(5258)).Value, cMensaje)
        ' Only when the dialog returns the matching result is the message sent, the send status
        ' updated and the grid reloaded. The reload resets the colours and counters from the
        ' database.
        If oConfirmar.ShowDialog = IntTable.GetInt(4244) Then
            SendSms(vFila.Cells(StringTable.GetString(5258)).Value, vFila.Cells(StringTable.GetString(7763)).Value, cMensaje, vFila.Cells(StringTable.GetString(5405)).Value)
            AppGlobals2.UpdateSendStatus(_database)
            LoadCitas()
        End If
    End Sub

End Class

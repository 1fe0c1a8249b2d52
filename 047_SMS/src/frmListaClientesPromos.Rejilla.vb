' Drives the client grid for an SMS promotion: it reads the SMS parameters, flags clients whose
' phone is missing or the wrong length, keeps the counters for total, valid and to-send rows, and
' handles choosing a template, filtering and sending. A LightPink back colour on a row's Telefono1
' cell is the shared marker for an invalid row. That colour is set in CountValidRows and read by
' the template, toggle and filter handlers. The expected phone length comes from LoadCreditData,
' so that method has to run before CountValidRows. txtEnviar holds the running count of rows to
' send, and the send path checks it against txtCreditos.
Imports System.Data.OleDb

Imports Utilidades.General.Util
Imports Utilidades.RutinasBBDD
Imports Utilidades.TiposBBDD
Imports Utilidades.DAOBBDD
Imports AppGlobals

Partial Public Class frmListaClientesPromos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets a fixed left-to-right column order by incrementing Pos: codigo at 0, Clave_Interna at
    ''' 1, and so on up to Resp_Envio at 7.
    ''' </summary>
    Public Sub OrdenarGrid()
        Dim Pos As Integer
        Pos = 0
        Me.gridClientes.Columns(Campos.codigo).DisplayIndex = Pos
        Pos = Pos + 1
        Me.gridClientes.Columns(Campos.Clave_Interna).DisplayIndex = Pos
        Pos = Pos + 1
        Me.gridClientes.Columns(Campos.Telefono1).DisplayIndex = Pos
        Pos = Pos + 1
        Me.gridClientes.Columns(Campos.apellido1_contacto).DisplayIndex = Pos
        Pos = Pos + 1
        Me.gridClientes.Columns(Campos.apellido2_contacto).DisplayIndex = Pos
        Pos = Pos + 1
        Me.gridClientes.Columns(Campos.Mensaje).DisplayIndex = Pos
        Pos = Pos + 1
        Me.gridClientes.Columns(Campos.Grupo_Promocion).DisplayIndex = Pos
        Pos = Pos + 1
        Me.gridClientes.Columns(Campos.Resp_Envio).DisplayIndex = Pos
        Pos = Pos + 1
    End Sub

    Private Sub LoadCreditData()
        Dim row As DataTableReader
        row = Me._dataSource.ConsultaBD_DataTableReader(Campos.Parametros_SMS)

        ' Only the first parameter row is read; if there is none, the fields keep their earlier
        ' values.
        If row.Read Then
            ' _pendingIndex becomes the required phone length that CountValidRows tests against; a
            ' null parameter gives a default of 12.
            Me._pendingIndex = IIf(IsDBNull(row(Campos.Long_TFNO_Prefijo_Pais)), 12, row(Campos.Long_TFNO_Prefijo_Pais))
            Me.txtCreditos.Text = IIf(IsDBNull(row(Campos.CREDITOS)), "", row(Campos.CREDITOS))
            Me._cachedColumnText = IIf(IsDBNull(row(Campos.Contacto)), "", row(Campos.Contacto))
            Me._cachedStatusText = IIf(IsDBNull(row(Campos.Codigo_idioma)), "", row(Campos.Codigo_idioma))
        End If
    End Sub

    Private Sub CountValidRows()
        Dim Validos As Integer = 0
        Dim Incluir As Boolean
        For Each row As DataGridViewRow In Me.gridClientes.Rows
            Incluir = False
            ' A null or empty phone makes the row invalid; otherwise any length other than
            ' _pendingIndex does too, e.g. 9 characters against an expected 12.
            If IsDBNull(row.Cells(Campos.Telefono1).Value) Or row.Cells(Campos.Telefono1).Value.ToString.Length = 0 Then
                Incluir = True
            Else
                If row.Cells(Campos.Telefono1).Value.ToString.Length <> Me._pendingIndex Then
                    Incluir = True
                End If
            End If

            If Incluir Then
                ' Invalid rows are forced to Valor_No and painted LightPink, which the other
                ' handlers use to recognise them.
                row.Cells(Campos.Resp_Envio).Value = Campos.Valor_No
                row.Cells(Campos.Telefono1).Style.BackColor = Color.LightPink
            Else
                Validos += 1
            End If
        Next

        Me.txtValidos.Text = Validos
        ' The total includes the invalid rows, so txtTotal minus txtValidos gives the rejected
        ' count.
        Me.txtTotal.Text = Me.gridClientes.Rows.Count
    End Sub

    Private Sub SumPendingAmounts()
        Dim Validos As Long = 0

        For Each row As DataGridViewRow In Me.gridClientes.Rows
            ' Counts every row marked Valor_Si; invalid rows were already forced to Valor_No, so
            ' they are not counted.
            If row.Cells(Campos.Resp_Envio).Value = Campos.Valor_Si Then Validos += 1
        Next

        Me.txtEnviar.Text = Validos
    End Sub

    Private Sub OnSelectTemplateClick(sender As Object, e As EventArgs) Handles cmdSeleccionPlantilla.Click
        Me.frMensaje.Visible = False
        Me.cmdEnviar.Visible = False

        ' Places the template dialog over the frFechas area, below the separator, and stretches it
        ' to the bottom of the form less a margin.
        Dim posInicio As Point = New Point(Me.Left + Me.frFechas.Left + 6, Me.Top + Me.frFechas.Top + Me.fr_SeparacionH1.Height + 6)
        Dim tamaño As Size = Me.frFechas.Size
        tamaño.Height = Me.Height - Me.frFechas.Top - Me.fr_SeparacionH1.Height - 14

        Dim FormMantPlantillas As frmSeleccionPlantilla = New frmSeleccionPlantilla(posInicio, tamaño)

        If FormMantPlantillas.ShowDialog() = DialogResult.OK Then
            Dim Contenido As String = FormMantPlantillas._selectedText

            Me.txtMensaje.Text = Contenido
            Me.frMensaje.Visible = True
            ' Send stays hidden while the grid is filled and only reappears once every row has a
            ' message.
            Me.cmdEnviar.Visible = False

            For Each row As DataGridViewRow In Me.gridClientes.Rows
                If row.Cells(Campos.Telefono1).Style.BackColor = Color.LightPink Then
                    ' Invalid rows get the Mensaje_No_Valido marker instead of the template text.
                    row.Cells(Campos.Mensaje).Value = Campos.Mensaje_No_Valido
                Else
                    row.Cells(Campos.Mensaje).Value = Contenido
                End If
            Next
            Me.cmdEnviar.Visible = True
        End If
    End Sub

    Private Sub OnGridCellClickToggleRow(sender As Object, e As DataGridViewCellEventArgs) Handles gridClientes.CellClick
        ' Reacts only to data rows (the header has index -1) in the Resp_Envio column.
        If e.RowIndex > -1 And e.ColumnIndex = Me.gridClientes.Columns(Campos.Resp_Envio).Index Then
            Dim Fila As DataGridViewRow
            Fila = Me.gridClientes.Rows(e.RowIndex)

            ' Pink rows cannot be toggled, so they can never be sent. The counter changes by one
            ' instead of being recounted: with 5 to send, unticking a row gives 4.
            If Fila.Cells(Campos.Telefono1).Style.BackColor <> Color.LightPink Then
                If Fila.Cells(Campos.Resp_Envio).Value = Campos.Valor_Si Then
                    Fila.Cells(Campos.Resp_Envio).Value = Campos.Valor_No
                    Me.txtEnviar.Text = CDbl(Me.txtEnviar.Text) - 1
                Else
                    Fila.Cells(Campos.Resp_Envio).Value = Campos.Valor_Si
                    Me.txtEnviar.Text = CDbl(Me.txtEnviar.Text) + 1
                End If
            End If
        End If
    End Sub

    Private Sub OnShowValidOnlyClick(sender As Object, e As EventArgs) Handles cmdSoloValidos.Click
        Me.gridClientes.ClearSelection()
        ' The current cell is cleared first because a DataGridView will not hide the row that
        ' holds the current cell.
        Me.gridClientes.CurrentCell = Nothing

        For Each Fila As DataGridViewRow In Me.gridClientes.Rows
            If Fila.Cells(Campos.Telefono1).Style.BackColor = Color.LightPink Then
                Fila.Visible = False
            End If
        Next
        ' The two buttons swap in place, with Show All taking the Only Valid button's position.
        Me.cmdMostrarTodos.Location = Me.cmdSoloValidos.Location

        Me.cmdSoloValidos.Visible = False
        Me.cmdMostrarTodos.Visible = True
    End Sub

    Private Sub OnShowAllClick(sender As Object, e As EventArgs) Handles cmdMostrarTodos.Click
        Dim Fila As DataGridViewRow

        Me.gridClientes.ClearSelection()
        Me.gridClientes.CurrentCell = Nothing
        For Each Fila In Me.gridClientes.Rows
            Fila.Visible = True
        Next

        Me.cmdSoloValidos.Visible = True
        Me.cmdMostrarTodos.Visible = False
    End Sub

    Private Sub OnSendClick(sender As Object, e As EventArgs) Handles cmdEnviar.Click
        Me.cmdEnviar.Visible = False
        ' Compares the number to send with the available credits; e.g. 45 to send against 40
        ' credits shows the error panel, and so does non-numeric credit text.
        Dim creditos As Long = CLng(Me.txtEnviar.Text)
        If IsNumeric(Me.txtCreditos.Text) AndAlso CDbl(Me.txtCreditos.Text) >= creditos Then
            Me.ShowConfirmSendDialog()
        Else
            Me.frErrorCreditos.BackColor = AppGlobals2.Colorizer.ObtenerColor_Foco
            ' The credit error panel takes the message panel's place. Send stays hidden, so
            ' sending is not offered again from here.
            Me.frErrorCreditos.Location = Me.frMensaje.Location
            Me.frErrorCreditos.Visible = True
            Me.frMensaje.Visible = False
        End If
    End Sub

    Private Sub ShowConfirmSendDialog()
        Dim posInicio As Point = New Point(Me.Left + 8, Me.Top + Me.frFechas.Top + 6)
        Dim tamaño As Size = New Size(Me.Width - 12, Me.Height - Me.frFechas.Top - 6)
        ' The confirmation dialog is given the count of messages to send.
        Dim FormConfirmarEnvio As frmConfirmarEnvio = New frmConfirmarEnvio(posInicio, tamaño, CLng(Me.txtEnviar.Text))

        ' Once the send is confirmed the list form closes; on cancel the Send button comes back.
        If FormConfirmarEnvio.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' -->>>> Se realizó el envío
            Me.Close()
        Else
            Me.cmdEnviar.Visible = True
        End If
    End Sub

    Private Sub OnReportsClick(sender As Object, e As EventArgs) Handles cmdInforme.Click
        Dim posInicio As Point = New Point(Me.Left + Me.frFechas.Left + 6, Me.Top + Me.frFechas.Top + Me.fr_SeparacionH1.Height + 6)
        Dim tamaño As Size = Me.frFechas.Size
        tamaño.Height = Me.Height - Me.frFechas.Top - Me.fr_SeparacionH1.Height - 14
        Dim FormInformes As frmInformes = New frmInformes(posInicio, tamaño)
        ' Opened modeless with Show, so the list stays usable while reports are open.
        FormInformes.Show()
    End Sub

    Private Sub OnHelpClick(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click
        ' Opens the message log with its associated program if it exists; otherwise it tells the
        ' user there is no error file because the run succeeded.
        If System.IO.File.Exists("C:\Pedidos\ExpSSD_2.0\logMensaje.log") Then
            Process.Start("C:\Pedidos\ExpSSD_2.0\logMensaje.log")
        Else
            Dim result As MsgBoxResult = MsgBox("no existe el fichero de erroes porque" + vbCrLf + "la ejecución ha sido correcta", MsgBoxStyle.MsgBoxSetForeground, "Mensaje Informativo")
        End If
    End Sub

End Class

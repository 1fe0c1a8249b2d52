''' <summary>
''' El resto del listado de clientes: la rejilla con los clientes de la consulta que pasa el menú, la marca de los que
''' recibirán el correo (columna Enviar, "S"), las vistas (todos, marcados, con correo válido), la lista de correos
''' marcados y el envío, uno a uno con tmrEnvios, de la plantilla leída al abrir (_currentFilter) por EnviarCorreo.
''' </summary>
Partial Public Class frmListadoClientes

    Private _enviados As Integer

    Private Shared Function EsCorreoValido(correo As Object) As Boolean
        Return Not IsDBNull(correo) AndAlso correo IsNot Nothing AndAlso System.Text.RegularExpressions.Regex.IsMatch(correo.ToString, "^[^@\s,;]+@[^@\s,;]+\.[^@\s,;]+$")
    End Function

    Private Sub cargarGridClientes()
        _clientsDataSet.Tables.Clear()
        Using adaptador As New System.Data.OleDb.OleDbDataAdapter(_baseSql, MainConnection)
            adaptador.Fill(_clientsDataSet)
        End Using
        grid_Clientes.AutoGenerateColumns = False
        grid_Clientes.DataSource = _clientsDataSet.Tables(0)
        For Each fila As DataGridViewRow In grid_Clientes.Rows
            fila.Cells("Enviar").Value = If(EsCorreoValido(fila.Cells("Email").Value), "S", "")
        Next
        txtCantidad.Text = CorreosMarcados().Count
    End Sub

    ''' <summary>Los créditos y los enviados de la cuenta del servicio (fila de Configuracion).</summary>
    Private Sub CargarDatos()
        Dim lector As DataTableReader = _databaseHelper.ConsultaBD_DataTableReader("select * from Configuracion")
        If lector.Read Then
            lblDisponibles.Text = IIf(IsDBNull(lector("CorreosDisponibles")), "0", lector("CorreosDisponibles"))
            lblEnviados.Text = IIf(IsDBNull(lector("CorreosEnviados")), "0", lector("CorreosEnviados"))
        End If
        lector.Close()
    End Sub

    ''' <summary>Con clientes a los que escribir se ven el envío y las vistas de la rejilla.</summary>
    Private Sub ArreglarFormulario()
        cmdEnviarEmail.Visible = grid_Clientes.Rows.Count > 0
        cmdMostrarTodos.Visible = True
        cmdMostrarSeleccionados.Visible = True
    End Sub

    Private Function ObtenerUltimaBusqueda() As String
        Return _baseSql
    End Function

    Private Function CorreosMarcados() As List(Of String)
        Return grid_Clientes.Rows.Cast(Of DataGridViewRow).Where(Function(f) f.Cells("Enviar").Value = "S").Select(Function(f) f.Cells("Email").Value.ToString).ToList
    End Function

    Private Sub chkMarcarTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkMarcarTodos.CheckedChanged
        For Each fila As DataGridViewRow In grid_Clientes.Rows
            fila.Cells("Enviar").Value = If(chkMarcarTodos.Checked AndAlso EsCorreoValido(fila.Cells("Email").Value), "S", "")
        Next
    End Sub

    Private Sub Mostrar(condicion As Func(Of DataGridViewRow, Boolean))
        grid_Clientes.CurrentCell = Nothing
        For Each fila As DataGridViewRow In grid_Clientes.Rows
            fila.Visible = condicion(fila)
        Next
    End Sub

    Private Sub cmdMostrarTodos_Click(sender As Object, e As EventArgs) Handles cmdMostrarTodos.Click
        Mostrar(Function(f) True)
    End Sub

    Private Sub cmdMostrarSeleccionados_Click(sender As Object, e As EventArgs) Handles cmdMostrarSeleccionados.Click
        Mostrar(Function(f) f.Cells("Enviar").Value = "S")
    End Sub

    Private Sub cmdSoloValidos_Click(sender As Object, e As EventArgs) Handles cmdSoloValidos.Click
        Mostrar(Function(f) EsCorreoValido(f.Cells("Email").Value))
    End Sub

    ''' <summary>Muestra u oculta la lista de los correos marcados, para copiarla.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim correos As List(Of String) = CorreosMarcados()
        txtSeleccionados.Text = String.Join(", ", correos)
        txtEmailsSeleccionados.Text = correos.Count
        frListaCorreos.Visible = Not frListaCorreos.Visible
        cmdCopiarEmails.Visible = frListaCorreos.Visible
    End Sub

    Private Sub cmdCopiarEmails_Click(sender As Object, e As EventArgs) Handles cmdCopiarEmails.Click
        If txtSeleccionados.Text <> "" Then Clipboard.SetText(txtSeleccionados.Text)
    End Sub

    Private Sub cmdEnviarEmail_Click(sender As Object, e As EventArgs) Handles cmdEnviarEmail.Click
        _selectedEmails = CorreosMarcados()
        If _selectedEmails.Count = 0 Then Exit Sub
        _enviados = 0
        progreso.Maximum = _selectedEmails.Count
        progreso.Value = 0
        botones.Visible = False
        frEspera.Visible = True
        tmrEspera.Start()
        tmrEnvios.Start()
    End Sub

    ''' <summary>Manda el correo al siguiente cliente marcado; con el último, para y vuelven los botones.</summary>
    Private Sub tmrEnvios_Tick(sender As Object, e As EventArgs) Handles tmrEnvios.Tick
        If _enviados < _selectedEmails.Count Then
            Dim correo As New EnviarCorreo(New UtilidadesNet.ConexionNet(MainConnection), "", lblTitulo.Text, _currentFilter, _selectedEmails(_enviados), Nothing, "", _templateName)
            correo.EnviarSendGridPromo()
            _enviados += 1
        End If
        If _enviados >= _selectedEmails.Count Then
            tmrEnvios.Stop()
            tmrEspera.Stop()
            frEspera.Visible = False
            botones.Visible = True
        End If
    End Sub

    Private Sub tmrEspera_Tick(sender As Object, e As EventArgs) Handles tmrEspera.Tick
        progreso.Value = _enviados
        lblCuentaEnvios.Text = _enviados & " / " & _selectedEmails.Count
    End Sub

    ''' <summary>La ayuda de la ventana, como en las demás partes: Ayuda\titulo.htm (el título en minúsculas y sin espacios).</summary>
    Private Sub cmd_Ayuda_Click(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Resizer.AbrirAyuda("", Application.StartupPath & "\Ayuda\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".htm")
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub
End Class

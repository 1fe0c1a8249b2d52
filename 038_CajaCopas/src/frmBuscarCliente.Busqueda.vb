' Client search dialog that returns a chosen client code to its caller through Valor. On load it
' shows the 20 most recent active clients. On-screen keypad buttons type into whichever registered
' text box last got focus; the button captioned "BORRAR" runs the filtered search instead.
' Clicking a grid row either shows that client's address details or returns its code and closes
' with OK. The "new client" button opens a transaction on Connection2, opens the client editor,
' then reads LAST_INSERT_ID, commits, and returns that client.
Imports App

Partial Public Class frmBuscarCliente
    Inherits Form

    ''' <summary>
    ''' Backed by _secondCounter. It is set just before the form closes with DialogResult.OK, so a
    ''' caller reads it after ShowDialog returns OK.
    ''' </summary>
    Public Property Valor As Long
        Get
            Return _secondCounter
        End Get
        Set(value As Long)
            _secondCounter = value
        End Set
    End Property

    ''' <summary>
    ''' Turns a keypad button into one keystroke on _auxiliaryTextBox. A single-character Tag is
    ''' typed as that character. Tag "TAB" becomes code 8, which deletes the last character, and
    ''' "ENTER" becomes 32, which appends a space. Nothing happens until some registered text box
    ''' has taken focus.
    ''' </summary>
    Public Sub EscribirTeclado(ByVal tecla As Object)
        Dim numero As Integer
        Dim b As Button
        b = CType(tecla, Button)
        If CType(tecla, Button).Text = "BORRAR" Then
            BuscarClientes()
            Exit Sub
        End If
        If Not _auxiliaryTextBox Is Nothing Then
            ' When all the text is selected, the next key replaces it rather than appending. On an
            ' empty box both lengths are 0, so this only reassigns "".
            If _auxiliaryTextBox.SelectionLength = _auxiliaryTextBox.Text.Length Then
                _auxiliaryTextBox.Text = ""
            End If

            ' Moves the caret to the end, since characters are only appended or removed at the
            ' end.
            _auxiliaryTextBox.SelectionStart = _auxiliaryTextBox.Text.Length

            If b.Tag.Length > 1 Then
                If CType(tecla, Button).Tag = "TAB" Then
                    numero = 8
                ElseIf CType(tecla, Button).Tag = "ENTER" Then
                    numero = 32
                End If
            Else
                Dim caracter As Char = CChar(b.Tag)
                Select Case _auxiliaryTextBox.Name
                    Case "txtValorEntradaTarjeta"
                        ' In the card-amount box, each character is first passed through
                        ' NumericTextHelper.textoNumerico with RoundingDigits, and its result is
                        ' typed instead.
                        caracter = NumericTextHelper.textoNumerico(CChar(b.Tag), _auxiliaryTextBox, RoundingDigits)
                End Select
                numero = Asc(caracter)
            End If
            ' Errors while editing are suppressed until On Error GoTo 0. A ReadOnly box is left
            ' unchanged.
            On Error Resume Next
            If _auxiliaryTextBox.ReadOnly = False Then
                ' Backspace on an empty box falls to the Else branch. That branch also skips code
                ' 8, so nothing happens, and code 13 is never appended.
                If numero = 8 And Len(_auxiliaryTextBox.Text) > 0 Then
                    _auxiliaryTextBox.Text = _auxiliaryTextBox.Text.Substring(0, Len(_auxiliaryTextBox.Text) - 1)
                Else
                    If numero <> 8 And numero <> 13 Then
                        _auxiliaryTextBox.Text = _auxiliaryTextBox.Text & Chr(numero)
                    End If
                End If
            End If
            On Error GoTo 0
        End If
    End Sub

    ''' <summary>
    ''' One shared handler for every keypad button; the clicked button arrives as sender.
    ''' </summary>
    Private Sub OnTecladoButtonClick(sender As Object, e As EventArgs) Handles Button23.Click, KeypadKey8.Click, Button24.Click, KeypadKey9.Click, Button25.Click, KeypadKey6.Click, Button26.Click, KeypadKey5.Click, Button27.Click, KeypadKey4.Click, Button28.Click, KeypadKey1.Click, Button29.Click, KeypadKey2.Click, Button30.Click, KeypadKey3.Click, Button31.Click, KeypadKey7.Click, Button32.Click, KeypadKey0.Click, Button33.Click, KeypadClearEntry.Click, Button12.Click, Button11.Click, Button13.Click, Button10.Click, Button14.Click, Button9.Click, Button15.Click, Button8.Click, Button16.Click, Button7.Click, Button17.Click, Button6.Click, Button18.Click, Button5.Click, Button19.Click, Button2.Click, Button20.Click, Button21.Click, Button22.Click, Button34.Click, Button35.Click, Button36.Click
        EscribirTeclado(sender)
    End Sub

    ''' <summary>
    ''' RowIndex -1 is the header row, which is ignored. _selectedClientId is updated on any
    ''' data-row click. A click in the cliente_codigo column only loads details and keeps the dialog
    ''' open; any other column returns the row's Codigo and closes.
    ''' </summary>
    Private Sub OnGridClientesCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Clientes.CellClick
        If e.RowIndex > -1 Then
            _selectedClientId = CLng(Me.grid_Clientes.Rows(e.RowIndex).Cells("Codigo").Value)
            If e.ColumnIndex = Me.grid_Clientes.Columns("cliente_codigo").Index Then
                LoadClienteDetalles(CInt(Me.grid_Clientes.Rows(e.RowIndex).Cells("Codigo").Value))
            Else
                Valor = CLng(Me.grid_Clientes.Rows(e.RowIndex).Cells("Codigo").Value)

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the detail fields first, so a client with no row in clientes_direcciones ends up with
    ''' empty fields. Only the first matching row is read, and DBNull values are shown as "".
    ''' </summary>
    Private Sub LoadClienteDetalles(ByVal cliente_codigo As Integer)

        ClearDetalleFields()

        Dim consulta As String
        consulta = "select * from clientes_direcciones where cliente_codigo=" & cliente_codigo

        Dim reader As DataTableReader
        reader = Connection2.ConsultaBD_DataTableReader(consulta)


        If reader.Read Then
            txtDireccion.Text = IIf(IsDBNull(reader.Item("direccion")) = True, "", reader.Item("direccion"))
            txtNumero.Text = IIf(IsDBNull(reader.Item("numero")) = True, "", reader.Item("numero"))
            txtPiso.Text = IIf(IsDBNull(reader.Item("piso")) = True, "", reader.Item("piso"))
            txtPuerta.Text = IIf(IsDBNull(reader.Item("puerta")) = True, "", reader.Item("puerta"))
            txtPoblacion.Text = IIf(IsDBNull(reader.Item("poblacion")) = True, "", reader.Item("poblacion"))
            txtProvincia.Text = IIf(IsDBNull(reader.Item("provincia")) = True, "", reader.Item("provincia"))
            lblInfoTelefono.Text = IIf(IsDBNull(reader.Item("telefono")) = True, "", reader.Item("telefono"))

        End If
        reader.Close()

    End Sub

    ''' <summary>
    ''' Opens a transaction on Connection2, while the editor form receives Connection. Whatever the
    ''' editor returns, ObtenerDatosBusquedaClientes then runs and issues the COMMIT that closes
    ''' this transaction.
    ''' </summary>
    Private Sub OnNuevoClienteClick(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Connection2.GrabacionBD("START TRANSACTION")
        Dim b As New Clientes.frmPrincipal(Connection, BranchCode, LicenseSerial, UsuarioPassword)
        Dim r As DialogResult
        r = b.ShowDialog()

        ObtenerDatosBusquedaClientes()

    End Sub

    ''' <summary>
    ''' idCliente is reset to -1 so a stale value cannot be returned. COMMIT is sent whether or not
    ''' a row was found. Only a code above 0 closes the dialog: for example, a new code 57 sets
    ''' Valor = 57 and closes with OK; with no row the dialog stays open.
    ''' </summary>
    Public Sub ObtenerDatosBusquedaClientes()
        idCliente = -1
        Dim consulta As String
        consulta = "select cliente_codigo, clientes.nombre, clientes.Apellidos from clientes where cliente_codigo = (SELECT  LAST_INSERT_ID())"

        Dim reader As DataTableReader
        reader = Connection2.ConsultaBD_DataTableReader(consulta)
        If reader.Read Then
            idCliente = reader.Item("cliente_codigo")
            nombreCliente = reader.Item("nombre")
            apellidos = reader.Item("Apellidos")
        End If
        reader.Close()

        Dim grabaBD As Integer
        grabaBD = Connection2.GrabacionBD("COMMIT")


        If CDbl(idCliente) > 0 Then
            Valor = CLng(idCliente)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as ObtenerDatosBusquedaClientes, but NULL columns map to -1 or "". A NULL code
    ''' therefore keeps the dialog open.
    ''' </summary>
    Public Sub ObtenerDatosBusquedaClientesModificacion()
        idCliente = -1
        Dim consulta As String
        consulta = "select clientes.cliente_codigo, clientes.nombre, clientes.Apellidos from clientes where cliente_codigo = (SELECT  LAST_INSERT_ID())"

        Dim reader As DataTableReader
        reader = Connection2.ConsultaBD_DataTableReader(consulta)
        If reader.Read Then
            idCliente = IIf(IsDBNull(reader.Item("cliente_codigo")) = True, -1, reader.Item("cliente_codigo"))
            nombreCliente = IIf(IsDBNull(reader.Item("nombre")) = True, "", reader.Item("nombre"))
            apellidos = IIf(IsDBNull(reader.Item("Apellidos")) = True, "", reader.Item("Apellidos"))
        End If
        reader.Close()

        Dim grabaBD As Integer
        grabaBD = Connection2.GrabacionBD("COMMIT")


        If CDbl(idCliente) > 0 Then
            Valor = CLng(idCliente)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The base query lists active clients (estado=1) left-joined to their address, so clients with
    ''' no address row still appear with NULL Poblacion and Provincia. If all seven filters are
    ''' empty, the name box gets focus and the unfiltered, unordered query still fills the grid.
    ''' txtPoblacion and txtProvincia are the same boxes LoadClienteDetalles fills, so details shown
    ''' earlier act as filters.
    ''' </summary>
    Private Sub BuscarClientes()
        Dim consulta As String

        consulta = "select cliente_codigo Codigo,clientes.nombre Nombre, clientes.apellidos Apellidos, 
                    clientes.telefono Telefono, clientes.email Email, clientes.dni Documento_Identificacion, 
                    clientes_direcciones.poblacion Poblacion, clientes_direcciones.provincia Provincia
                    , clientes.poblacion as PoblacionCliente FROM clientes
                    left Join clientes_direcciones
                    on clientes.cliente_direccion_codigo = clientes_direcciones.cliente_direccion_codigo 
                    Where estado=1"
        If txtNombre.Text.Length = 0 And txtApellidos.Text.Length = 0 And txtTelefono.Text.Length = 0 And
               txtEmail.Text.Length = 0 And txtDni.Text.Length = 0 And txtPoblacion.Text.Length = 0 And
                txtProvincia.Text.Length = 0 Then
            txtNombre.Focus()
        Else
            ' The "Nuevo Cliente" caption is treated as an empty name filter.
            If txtNombre.Text = "Nuevo Cliente" Then txtNombre.Text = ""
            ' Each non-empty box adds an AND ... LIKE '%text%' condition. For example, name "Ana"
            ' plus phone "600" gives "... AND clientes.nombre like '%Ana%' AND clientes.telefono
            ' like '%600%' ORDER BY nombre asc".
            If txtNombre.Text <> "" Then consulta = consulta & " AND clientes.nombre like '%" & EscaparSql(txtNombre.Text) & "%'"
            If txtApellidos.Text <> "" Then consulta = consulta & " AND clientes.apellidos like '%" & EscaparSql(txtApellidos.Text) & "%'"
            If txtTelefono.Text <> "" Then consulta = consulta & " AND clientes.telefono like '%" & EscaparSql(txtTelefono.Text) & "%'"
            If txtEmail.Text <> "" Then consulta = consulta & " AND clientes.email like '%" & EscaparSql(txtEmail.Text) & "%'"
            If txtDni.Text <> "" Then consulta = consulta & " AND clientes.dni like '%" & EscaparSql(txtDni.Text) & "%'"
            If txtPoblacion.Text <> "" Then consulta = consulta & " AND clientes_direcciones.poblacion like '%" & EscaparSql(txtPoblacion.Text) & "%'"
            If txtProvincia.Text <> "" Then consulta = consulta & " AND clientes_direcciones.provincia like '%" & EscaparSql(txtProvincia.Text) & "%'"
            consulta = consulta + " ORDER BY nombre asc"
        End If

        Me.grid_Clientes.DataSource = Connection2.ConsultaBD_DataTable(consulta)

    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the text stays inside its quoted literal; O'Neil\
    ''' becomes O''Neil\\. The characters % and _ pass through unchanged and act as LIKE wildcards.
    ''' </summary>
    Private Function EscaparSql(ByVal texto As String) As String
        Return texto.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub OnBuscarClick(sender As Object, e As EventArgs) Handles btnBuscar.Click
        BuscarClientes()
    End Sub

    Private Sub OnCancelarClick(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OnLimpiarClick(sender As Object, e As EventArgs) Handles btnLimpiar.Click

        ClearBusquedaFields()
        ClearDetalleFields()
    End Sub
    ''' <summary>
    ''' Clears txtDir and txtCPostal, which the search ignores. txtPoblacion and txtProvincia are
    ''' cleared by ClearDetalleFields instead. Focusing txtTelefono also makes it the keypad target
    ''' through OnTextBoxGotFocus.
    ''' </summary>
    Private Sub ClearBusquedaFields()
        txtTelefono.Text = ""
        txtDni.Text = ""
        txtDir.Text = ""
        txtNombre.Text = ""
        txtApellidos.Text = ""
        txtCPostal.Text = ""
        txtEmail.Text = ""
        txtTelefono.Focus()
    End Sub

    Private Sub ClearDetalleFields()
        txtDireccion.Text = ""
        txtNumero.Text = ""
        txtPiso.Text = ""
        txtPuerta.Text = ""
        txtPoblacion.Text = ""
        txtProvincia.Text = ""
        lblInfoTelefono.Text = ""

    End Sub

    ''' <summary>
    ''' Tints the cliente_codigo column, the one whose click shows details instead of selecting.
    ''' </summary>
    Private Sub ResaltarColumnaCellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grid_Clientes.CellFormatting

        If e.ColumnIndex = Me.grid_Clientes.Columns("cliente_codigo").Index Then
            e.CellStyle.BackColor = Color.LightYellow
        End If
    End Sub

    ''' <summary>
    ''' Only these seven boxes become the keypad target. Focusing any other control leaves the
    ''' previous target in place.
    ''' </summary>
    Private Sub OnTextBoxGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefono.GotFocus, txtDni.GotFocus, txtNombre.GotFocus, txtApellidos.GotFocus, txtDir.GotFocus, txtCPostal.GotFocus, txtEmail.GotFocus
        _auxiliaryTextBox = CType(sender, TextBox)
        sender.BackColor = ColorSettings.ObtenerColor_Foco
    End Sub
    Private Sub OnTextBoxLostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefono.LostFocus, txtDni.LostFocus, txtNombre.LostFocus, txtApellidos.LostFocus, txtDir.LostFocus, txtCPostal.LostFocus, txtEmail.LostFocus
        sender.BackColor = ColorSettings.ObtenercolorTextBox
    End Sub

    ''' <summary>
    ''' Clears both field groups, then fills the grid with the latest clients.
    ''' </summary>
    Private Sub ReiniciarAlCargar(sender As Object, e As EventArgs) Handles MyBase.Load
        ClearBusquedaFields()
        ClearDetalleFields()
        Cargar20Clientes()

    End Sub

    ''' <summary>
    ''' Shows the 20 active clients with the highest codes, newest first. Its columns differ from
    ''' BuscarClientes: no Apellidos, Email, DNI or address columns.
    ''' </summary>
    Public Sub Cargar20Clientes()
        Dim consulta As String

        consulta = "select cliente_codigo Codigo,clientes.nombre Nombre, clientes.telefono Telefono,
                    clientes.poblacion as PoblacionCliente FROM clientes
                    where clientes.estado = 1 "

        consulta = consulta & "ORDER BY clientes.cliente_codigo desc limit 20"

        Me.grid_Clientes.DataSource = Connection2.ConsultaBD_DataTable(consulta)

    End Sub

End Class

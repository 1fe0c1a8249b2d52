' A dialog that lists closed sales in a grid and lets the user pick or type a sale number with the
' keyboard or an on-screen keypad, then checks that the sale exists and returns its number through
' Valor with DialogResult OK. Load sets EsEmpresa from a one-row query and fills the grid. The
' list buttons refill the grid and set esBoleta or EsAbono, and these flags decide which existence
' query cmdAceptar_Click runs. When the current database has no match,
' comprobarExisteVentaModificable can open a second database file chosen by profile and sets
' EsBDAnterior on a hit. Callers read Valor and EsBDAnterior after OK.
Imports App
Imports DisenoTicket
Public Class frmSeleccionVentasCerradas


    ''' <summary>
    ''' Selects the existence query in comprobarExisteVentaModificable and is passed on to
    ''' mostrarFormularioTicket. btVerBoletas sets it True, and btnVerFacturas and Button2 set it
    ''' False. Button3 leaves it as it was.
    ''' </summary>
    Public Property esBoleta As Boolean = False
    ''' <summary>
    ''' Set True only when the sale is found in the second database file. Nothing in the form sets
    ''' it back to False.
    ''' </summary>
    Public Property EsBDAnterior As Boolean = False
    ''' <summary>
    ''' True only after consultarVentasNoModificablesAbono has run. It makes the abono query win in
    ''' comprobarExisteVentaModificable, skips the second-database lookup, and sends
    ''' cmdAceptar_Click down its title-checking branch.
    ''' </summary>
    Public Property EsAbono As Boolean = False
    Private NumericTextHelper As New UtilidadesNet.ComprobacionesNet
    Private ColorSettings As UtilidadesNet.ColorearNet
    ''' <summary>
    ''' The constructor casts its emp argument to this type, so passing any other object type throws
    ''' InvalidCastException during construction.
    ''' </summary>
    Private empleadoActivo As CashDeskHelpers.ItemDetails


    ''' <summary>
    ''' ColorSettings must exist before lanzarPrincipal runs, because lanzarPrincipal colours the
    ''' form. InitializeComponent runs inside lanzarPrincipal, so Traducir and the title assignment
    ''' come after the controls exist.
    ''' </summary>
    Sub New(posicion As Point, tamaño As Size, emp As Object, Optional titulo As String = "")
        ColorSettings = New UtilidadesNet.ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, Reflection.Assembly.GetExecutingAssembly().GetName().Name & App.StringTable.GetText(5545) & Me.GetType().ToString)
        lanzarPrincipal(tamaño, posicion)
        Traducir()
        empleadoActivo = CType(emp, CashDeskHelpers.ItemDetails)

        lblTitulo.Text = titulo

    End Sub


    Private Sub Traducir()
        ' Translation is skipped when _tpv equals one table entry. Otherwise each new form
        ' replaces the shared IdiomasNet instance before translating itself.
        If CashDeskHelpers._tpv <> App.StringTable.GetText(150) Then
            CashDeskHelpers._IdiomasNet = New UtilidadesNet.IdiomasNet
            CashDeskHelpers._IdiomasNet.TraducirFormulario(CashDeskHelpers.Connection, Me)
        End If
    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()

        ColorSettings.ColorearFormulario(Me)

        ' Scales the form and its controls from the designer size to the requested size, then
        ' places it at the requested point.
        CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

    ''' <summary>
    ''' Binds the query result to the grid, then patches each row in place. It replaces one text
    ''' value, and it adds the tax column to the amount column for rows whose flag is False, so 100
    ''' plus 18 shows 118. For admins it also overwrites the amount with the last modification price
    ''' and paints the row yellow. Sets EsAbono False first.
    ''' </summary>
    Private Sub consultarVentasNoModificables()
        EsAbono = False
        Dim consulta As String = App.StringTable.GetText(85253)

        Dim dt As DataTable
        dt = CashDeskHelpers.Connection2.ConsultaBD_DataTable(consulta)

        grid_ventas.DataSource = dt
        For i As Integer = 0 To grid_ventas.Rows.Count - 1
            With grid_ventas
                If .Rows(i).Cells(App.StringTable.GetText(86413)).Value.ToString = App.StringTable.GetText(4115) Then
                    .Rows(i).Cells(App.StringTable.GetText(86413)).Value = App.StringTable.GetText(75370)
                End If

                'ha resultado a false porque es un servicio y no se  ha impuesto a posteriori. hay que añadir el valor del impuesto
                If .Rows(i).Cells(App.StringTable.GetText(84676)).Value = False Then
                    .Rows(i).Cells(App.StringTable.GetText(25233)).Value += .Rows(i).Cells(App.StringTable.GetText(1225)).Value
                End If

                'Comprobamos si hay alguna venta modificada para resaltar la venta.

                If CashDeskHelpers.IsAdmin Then
                    ' When the user is an admin, a new connection wrapper is built for every row.
                    Dim conexionHistorial As New FacturacionElectronicaPV.ConexionNet(CashDeskHelpers.Connection2._conexion)
                    Dim precio As Double = 0
                    ' The price written to the row is whatever precio holds after this call. It
                    ' starts at 0 and is used only when the returned number is positive.
                    Dim numUltimaModificacion As Long = FacturacionElectronicaPeru.FuncionesHistorialModificacioes.ObtenerNumUltimaModificacionYPrecio(conexionHistorial, .Rows(i).Cells(Numero.Index).Value, precio)

                    If numUltimaModificacion > 0 Then
                        .Rows(i).Cells(App.StringTable.GetText(25233)).Value = precio
                        .Rows(i).DefaultCellStyle.BackColor = Color.Yellow
                    End If
                End If
            End With

        Next

    End Sub


    ''' <summary>
    ''' Applies the same text and tax fixes as consultarVentasNoModificables but skips the
    ''' modification highlighting. Sets EsAbono True so the next accept takes the abono path.
    ''' </summary>
    Private Sub consultarVentasNoModificablesAbono()
        EsAbono = True
        Dim consulta As String = App.StringTable.GetText(86434)

        Dim dt As DataTable
        dt = CashDeskHelpers.Connection2.ConsultaBD_DataTable(consulta)

        grid_ventas.DataSource = dt
        For i As Integer = 0 To grid_ventas.Rows.Count - 1
            With grid_ventas
                If .Rows(i).Cells(App.StringTable.GetText(86413)).Value.ToString = App.StringTable.GetText(4115) Then
                    .Rows(i).Cells(App.StringTable.GetText(86413)).Value = App.StringTable.GetText(75370)
                End If

                'ha resultado a false porque es un servicio y no se  ha impuesto a posteriori. hay que añadir el valor del impuesto
                If .Rows(i).Cells(App.StringTable.GetText(84676)).Value = False Then
                    .Rows(i).Cells(App.StringTable.GetText(25233)).Value += .Rows(i).Cells(App.StringTable.GetText(1225)).Value
                End If

            End With

        Next

    End Sub

    ''' <summary>
    ''' Called from btVerBoletas after esBoleta is set True. It runs the same row fixes on a third
    ''' query and sets EsAbono False.
    ''' </summary>
    Private Sub consultarVentasNoModificablesFacturas()
        EsAbono = False
        Dim consulta As String = App.StringTable.GetText(87542)

        Dim dt As DataTable
        dt = CashDeskHelpers.Connection2.ConsultaBD_DataTable(consulta)

        grid_ventas.DataSource = dt
        For i As Integer = 0 To grid_ventas.Rows.Count - 1
            With grid_ventas
                If .Rows(i).Cells(App.StringTable.GetText(86413)).Value.ToString = App.StringTable.GetText(4115) Then
                    .Rows(i).Cells(App.StringTable.GetText(86413)).Value = App.StringTable.GetText(75370)
                End If
                'ha resultado a false porque es un servicio y no se  ha impuesto a posteriori. hay que añadir el valor del impuesto
                If .Rows(i).Cells(App.StringTable.GetText(84676)).Value = False Then
                    .Rows(i).Cells(App.StringTable.GetText(25233)).Value += .Rows(i).Cells(App.StringTable.GetText(1225)).Value
                End If

            End With

        Next

    End Sub

    ''' <summary>
    ''' Stays -1 until a sale is accepted. cmdAceptar_Click assigns the typed text here only after
    ''' comprobarExisteVentaModificable has passed it through Long.TryParse, so the implicit
    ''' conversion succeeds.
    ''' </summary>
    Private valorSeleccionado As Long = -1
    Public Property Valor As Long
        Get
            Return valorSeleccionado
        End Get
        Set(value As Long)
            valorSeleccionado = value
        End Set
    End Property


    Private Sub frmSeleccionVentasCerradas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The role is lowercased before the comparison, so its case does not matter. For the
        ' matching role, Button1 and Label3 appear with a yellow highlight.
        If LCase(CashDeskHelpers.CurrentUserRole) = App.StringTable.GetText(88678) Then
            Button1.Visible = True
            Label3.Visible = True
            Button1.BackColor = Color.Yellow
        End If

        frBoletaFactura.Visible = CashDeskHelpers._muestraFacturaBoleta

        ' Reads only the first row. A null or zero-length value in the column leaves EsEmpresa
        ' False, and EsEmpresa controls whether the second-database fallback can run.
        Dim datareader As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(App.StringTable.GetText(88691))
        If datareader.Read() Then
            If Not IsDBNull(datareader(App.StringTable.GetText(9402))) Then
                If datareader(App.StringTable.GetText(9402)).ToString.Length > 0 Then
                    EsEmpresa = True
                End If
            End If
        End If

        datareader.Close()

        ' The grid opens on the default list with EsAbono False, and Button2 is coloured as the
        ' active toggle to match.
        consultarVentasNoModificables()

        Button2.BackColor = ColorSettings.ObtenerColor_Foco
        Button3.BackColor = ColorSettings.ObtenercolorFondoBoton

    End Sub

    Private Sub cmd_salir_Click(sender As Object, e As EventArgs) Handles cmd_salir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub grid_ventas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_ventas.CellClick
        If e.RowIndex > -1 Then
            ' Header clicks (RowIndex -1) are ignored. The copied number is only a candidate, and
            ' Enter or OK validates it.
            txtNumFactura.Text = grid_ventas.Rows(e.RowIndex).Cells(App.StringTable.GetText(8975)).Value
        End If
    End Sub

    ''' <summary>
    ''' All digit buttons and CE share this handler, and each one is told apart by its Tag.
    ''' </summary>
    Private Sub bt_7_Click(sender As Object, e As EventArgs) Handles bt_9.Click, bt_8.Click, bt_7.Click, bt_6.Click, bt_5.Click, bt_4.Click, bt_3.Click, bt_2.Click, bt_1.Click, bt_0.Click, bt_ce.Click
        EscribirTeclado(sender)


    End Sub

    Private textoselecionado As TextBox
    ''' <summary>
    ''' Types into the TextBox that last received focus, and only txtNumFactura sets it. Nothing
    ''' happens before that first focus. When the whole text is selected, it is cleared first so the
    ''' key replaces it. Code 8 removes the last character, so "12" becomes "1", and code 13 adds
    ''' nothing.
    ''' </summary>
    Public Sub EscribirTeclado(tecla As Object)
        If textoselecionado IsNot Nothing Then

            If textoselecionado.SelectionLength = textoselecionado.Text.Length Then
                textoselecionado.Text = ""
            End If
            textoselecionado.SelectionStart = textoselecionado.Text.Length
            Dim boton As Button = tecla
            Dim ACII As Integer
            ' Reads a property, named by a table entry, from the button's Tag through late
            ' binding. A value above 1 takes the special-key branch, where only one tag maps to
            ' backspace (8).
            If CallByName(boton.Tag, App.StringTable.GetText(8678), CallType.Get) > 1 Then

                If boton.Tag = App.StringTable.GetText(6765) Then
                    ACII = 8

                End If
            Else
                Dim letra As Char
                ' Single-character tags go through textoNumerico, which returns the character to
                ' append for the current text and rounding digits.
                letra = NumericTextHelper.textoNumerico(boton.Tag, textoselecionado, CashDeskHelpers.RoundingDigits)
                ACII = Asc(letra)

            End If

            ' Errors while editing the text are ignored until error handling is restored below.
            On Error Resume Next
            If Not textoselecionado.ReadOnly Then
                If ACII = 8 And Len(textoselecionado.Text) > 0 Then
                    textoselecionado.Text = textoselecionado.Text.Substring(0, Len(textoselecionado.Text) - 1)
                ElseIf ACII <> 8 And ACII <> 13 Then
                    textoselecionado.Text += Chr(ACII)
                End If
            End If
            On Error GoTo 0

        End If
    End Sub

    ''' <summary>
    ''' Records the target for EscribirTeclado and marks the box with the focus colour.
    ''' </summary>
    Private Sub textoselecionado_GotFocus(sender As Object, e As EventArgs) Handles txtNumFactura.GotFocus
        textoselecionado = sender
        txtNumFactura.BackColor = ColorSettings.ObtenerColor_Foco
    End Sub

    ''' <summary>
    ''' Enter accepts and Escape cancels. Any other key is replaced by whatever textoSoloNumeros
    ''' returns for it.
    ''' </summary>
    Private Sub txtNumFactura_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumFactura.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            CmdAceptar_Click(sender, Nothing)
        ElseIf e.KeyChar = Convert.ToChar(Keys.Escape) Then
            cmd_salir_Click(sender, Nothing)
        Else
            e.KeyChar = NumericTextHelper.textoSoloNumeros(e.KeyChar)
        End If
    End Sub

    ''' <summary>
    ''' Empty text does nothing. A number that fails the check shows a message and refocuses the
    ''' box. For abonos, two title texts show a refusal message and any other title accepts. For
    ''' other sales, admins whose title contains one entry must also confirm in frmModificar.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        If txtNumFactura.Text.Length > 0 Then
            If comprobarExisteVentaModificable(txtNumFactura.Text, esBoleta) Then
                If EsAbono Then
                    If lblTitulo.Text.Contains(App.StringTable.GetText(88814)) Then
                        Dim result As MsgBoxResult = MsgBox(App.StringTable.GetText(88839), MsgBoxStyle.Information, App.StringTable.GetText(88934))
                    ElseIf lblTitulo.Text.ToLower.Contains(App.StringTable.GetText(88987)) Then
                        Dim result As MsgBoxResult = MsgBox(App.StringTable.GetText(89004), MsgBoxStyle.Information, App.StringTable.GetText(88934))
                    Else
                        Valor = txtNumFactura.Text
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                Else
                    ' Starts True so that non-admins, and titles without that entry, accept
                    ' directly.
                    Dim modifica As Boolean = True
                    If modifica Then
                        If CashDeskHelpers.IsAdmin And (lblTitulo.Text.Contains(App.StringTable.GetText(88814))) Then

                            modifica = mostrarFormularioTicket(txtNumFactura.Text, esBoleta)
                        End If

                        If modifica Then
                            Valor = txtNumFactura.Text
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                            Me.Close()
                        End If
                    End If
                End If
            Else
                Dim result As MsgBoxResult = MsgBox(App.StringTable.GetText(89097), MsgBoxStyle.Information, App.StringTable.GetText(88934))
                Dim vsd As Boolean = txtNumFactura.Focus
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens frmModificar as a modal band across the middle of this form. Returns True only when it
    ''' closes with OK and its ModificarProducto is True. It is disposed after ModificarProducto has
    ''' been read. The modificar flag selects the explanatory text.
    ''' </summary>
    Private Function mostrarFormularioTicket(numTicketAModificar As Long, modificar As Boolean) As Boolean
        Dim salir As Boolean = False
        Dim stringExplicativo As String = App.StringTable.GetText(39939)

        If modificar Then
            stringExplicativo = App.StringTable.GetText(39926)
        End If

        ' Centres the 224-pixel band on the form's height. A 566-high form at Top 0 puts its top at 283 -
        ' 112 = 171.
        Dim location As New Point(Me.Left, Me.Top + (Me.Height / 2) - 112)
        Dim tamano As New Size(Me.Width, 224)
        Dim modificacion As New frmModificar(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, CashDeskHelpers.Resizer, location, tamano, stringExplicativo, numTicketAModificar)

        If modificacion.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If modificacion.ModificarProducto Then
                salir = True
            End If
        End If
        modificacion.Dispose()

        Return salir

    End Function

    Dim EsEmpresa As Boolean = False
    Dim usarBDAnterior As Boolean = False
    ''' <summary>
    ''' A number that Long.TryParse rejects returns False before any query is built. The query
    ''' starts as the base one, modificar replaces it, and EsAbono replaces it again, so an abono
    ''' query wins. A count column greater than 0 means the sale exists.
    ''' </summary>
    Private Function comprobarExisteVentaModificable(codigoAModificar As String, Optional modificar As Boolean = False) As Boolean
        Dim existe As Boolean = False
        Dim historico As Boolean = False

        Dim numeroComprobado As Long
        If Not Long.TryParse(codigoAModificar, numeroComprobado) Then
            Return False
        End If

        Dim queryString As String = App.StringTable.GetText(89194) & codigoAModificar

        If modificar Then
            queryString = App.StringTable.GetText(89336) & codigoAModificar
        End If

        If EsAbono Then
            queryString = App.StringTable.GetText(89476) & codigoAModificar
        End If


        Dim datareader As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(queryString)
        If datareader.Read Then
            If datareader(App.StringTable.GetText(31618)) > 0 Then
                existe = True
            End If
        End If
        ' The fallback runs only when the sale is not found, the sale is not an abono, and
        ' EsEmpresa is True. usarBDAnterior stays False in this form, so the fallback happens only
        ' when modificar is False.
        If Not existe And Not EsAbono Then
            If EsEmpresa Then
                Dim comprobar As Boolean = False
                If usarBDAnterior And modificar Then
                    comprobar = True
                End If
                If Not modificar Then
                    comprobar = True
                End If
                If comprobar Then
                    Dim dbName As String = comprobarBDACargar()
                    ' The file path is the startup folder, a table entry and the profile-derived
                    ' name. When no such file exists, the result stays False.
                    If IO.File.Exists(Application.StartupPath & App.StringTable.GetText(40002) & dbName) Then
                        Dim stringConexion As String = App.StringTable.GetText(14666) & Application.StartupPath & App.StringTable.GetText(40002) & dbName & App.StringTable.GetText(40017)
                        Dim conexion As New OleDb.OleDbConnection(stringConexion)
                        If conexion.State = ConnectionState.Closed Then
                            conexion.Open()
                        End If
                        Dim clasedbAnterior As New UtilidadesNet.ConexionNet(conexion)
                        ' The query is rebuilt here without the abono override, because abonos
                        ' never reach this branch.
                        queryString = App.StringTable.GetText(89194) & codigoAModificar
                        If usarBDAnterior Then
                            If modificar Then
                                queryString = App.StringTable.GetText(89336) & codigoAModificar
                            End If
                        End If
                        ' A hit in this database also sets EsBDAnterior, so the caller knows the
                        ' sale came from the second file.
                        datareader = clasedbAnterior.ConsultaBD_DataTableReader(queryString)

                        If datareader.Read Then
                            If datareader(App.StringTable.GetText(31618)) > 0 Then
                                existe = True
                                EsBDAnterior = True
                            End If
                        End If
                        datareader.Close()
                        conexion.Dispose()
                    End If
                End If
            End If
        End If

        Return existe

    End Function

    ''' <summary>
    ''' Maps CurrentProfile to a file name through table entries, and several profiles share the
    ''' same entry. A profile that matches no Case returns year's initial value.
    ''' </summary>
    Private Function comprobarBDACargar() As String
        Dim dbName As String = ""

        Dim year As String = ""
        Select Case CashDeskHelpers.CurrentProfile
            Case App.StringTable.GetText(24410)
                year = App.StringTable.GetText(39678)

            Case App.StringTable.GetText(24437)
                year = App.StringTable.GetText(39707)
            Case App.StringTable.GetText(24460)
                year = App.StringTable.GetText(39738)
            Case App.StringTable.GetText(24477)
                year = App.StringTable.GetText(39678)
            Case App.StringTable.GetText(24500)
                year = App.StringTable.GetText(39678)
            Case App.StringTable.GetText(24519)
                year = App.StringTable.GetText(39678)
        End Select

        dbName = year
        Return dbName
    End Function

    Private Sub frmSeleccionVentasCerradas_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Focusing the box on Shown fires GotFocus, which sets textoselecionado so the keypad
        ' works at once.
        txtNumFactura.Focus()
    End Sub

    Private Sub btnVerFacturas_Click(sender As Object, e As EventArgs) Handles btnVerFacturas.Click
        esBoleta = False
        consultarVentasNoModificables()
    End Sub

    Private Sub btVerBoletas_Click(sender As Object, e As EventArgs) Handles btVerBoletas.Click
        esBoleta = True
        consultarVentasNoModificablesFacturas()

    End Sub

    ''' <summary>
    ''' Button2 and Button3 form a toggle pair. The pressed one takes the focus colour and the other
    ''' the normal button colour.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Button2.BackColor = ColorSettings.ObtenerColor_Foco
        Button3.BackColor = ColorSettings.ObtenercolorFondoBoton
        esBoleta = False
        consultarVentasNoModificables()
    End Sub

    ''' <summary>
    ''' Leaves esBoleta unchanged, and the abono query ignores it because EsAbono takes priority.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Button3.BackColor = ColorSettings.ObtenerColor_Foco
        Button2.BackColor = ColorSettings.ObtenercolorFondoBoton
        consultarVentasNoModificablesAbono()

    End Sub
End Class

' Builds and edits a grid of one product's size and color combinations. Sizes become columns,
' colors become rows, and each cell shows the price or stock of the matching entry in
' matrizTallasColores. CargarListaTallasColores_Producto fills that list from the database for
' id_producto, and MuestraGridListaTallasColores lays it out, using obtenerPosicionGrid to find
' each entry's cell. Clicking a cell opens the frProductoTC editing panel. Accepting it checks the
' barcode, may ask through PreguntaTC_temporal whether each filled field should apply to every
' combination, and then writes the values back into the list and the clicked cell. The shared flag
' mostrarPrecios decides throughout whether cells show price or stock.
Imports PanelTactil

Partial Public Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

    Dim objColores As Utilidades.Colorear

    Dim carga As Boolean
    Dim cambios As Boolean
    Dim conexion_db As Utilidades.ConexionBD
    Dim id_producto As Long

    ''' <summary>
    ''' Read as ObjetoPanel items: for colors, Valor becomes the row header Tag and TextoBoton the
    ''' header text; listTallas does the same for column Name and header.
    ''' </summary>
    Dim listColores As List(Of Object)
    Dim listTallas As List(Of Object)

    ''' <summary>
    ''' True when grid cells show price, False for stock; GuardarCambiosTallasColores also reads it
    ''' to pick which edited value goes back into the clicked cell.
    ''' </summary>
    Dim mostrarPrecios As Boolean

    ''' <summary>
    ''' In-memory size/color entries; edits in this file change entries here and in the grid cell.
    ''' </summary>
    Dim matrizTallasColores As List(Of ObjetoTallaColor)

    ''' <summary>
    ''' Hides the other frames, switches to price mode, rebuilds the grid, then shows frPrecios in
    ''' Panel1's place and selects tab 4.
    ''' </summary>
    Private Sub clicBoton_Precios(sender As Object, e As EventArgs)
        frTallas.Visible = False
        frColores.Visible = False
        frPrecios.Visible = False
        mostrarPrecios = True
        MuestraGridListaTallasColores(True)
        frPrecios.Location = Panel1.Location
        frPrecios.Visible = True
        Panel1.Visible = False
        SeleccionarPestaña(4)
    End Sub

    ''' <summary>
    ''' Clears the list first so a reload does not duplicate entries. Null columns become "" or 0,
    ''' while color and size ids are read without a null check.
    ''' </summary>
    Private Sub CargarListaTallasColores_Producto()
        matrizTallasColores.Clear()
        Dim tabla As DataTableReader
        ' The query is two stored fragments with id_producto concatenated between them.
        Dim consulta As String = ConsultabaseProducto(18348) & id_producto & ConsultabaseProducto(18488)
        tabla = conexion_db.ConsultaBD_DataTableReader(consulta)
        While tabla.Read
            Dim obj As New ObjetoTallaColor
            obj.codBarrasTC = IIf(IsDBNull(tabla(ConsultabaseProducto(18613))), "", tabla(ConsultabaseProducto(18613)))
            obj.nombreArticuloTC = IIf(IsDBNull(tabla(ConsultabaseProducto(18634))), "", tabla(ConsultabaseProducto(18634)))
            obj.id_productoTC = id_producto
            obj.id_colorTC = tabla(ConsultabaseProducto(1510))
            obj.costeTC = IIf(IsDBNull(tabla(ConsultabaseProducto(1276))), 0, tabla(ConsultabaseProducto(1276)))
            obj.impuestoTC = IIf(IsDBNull(tabla(ConsultabaseProducto(18655))), 0, tabla(ConsultabaseProducto(18655)))
            ' The brand comes from cbMarca's current selection, not from the database row.
            obj.marcaTC = cbMarca.SelectedValue
            obj.margenTC = IIf(IsDBNull(tabla(ConsultabaseProducto(18672))), 0, tabla(ConsultabaseProducto(18672)))
            obj.precioTC = IIf(IsDBNull(tabla(ConsultabaseProducto(8528))), 0, tabla(ConsultabaseProducto(8528)))
            obj.stockTC = IIf(IsDBNull(tabla(ConsultabaseProducto(8541))), 0, tabla(ConsultabaseProducto(8541)))
            obj.id_tallaTC = tabla(ConsultabaseProducto(18685))
            Me.matrizTallasColores.Add(obj)
        End While
    End Sub

    ''' <summary>
    ''' Rebuilds columns and rows from scratch on every call; Precio True fills cells with price,
    ''' False with stock.
    ''' </summary>
    Public Sub MuestraGridListaTallasColores(Optional Precio As Boolean = True)
        gridPrecios.Rows.Clear()
        gridPrecios.Columns.Clear()

        If listTallas.Count > 0 Then

            ' The column Name holds the size Valor, which obtenerPosicionGrid later matches
            ' against id_tallaTC.
            For Each columna As ObjetoPanel In listTallas
                gridPrecios.Columns.Add(columna.Valor, columna.TextoBoton)
                gridPrecios.Columns(gridPrecios.Columns.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                gridPrecios.Columns(gridPrecios.Columns.Count - 1).FillWeight = 100
                gridPrecios.Columns(gridPrecios.Columns.Count - 1).DataPropertyName = ConsultabaseProducto(18685)
            Next


            ' One row per color, with the color id kept in the header Tag for lookups and cell
            ' clicks.
            For Each color As ObjetoPanel In listColores
                Dim row As Int32 = gridPrecios.Rows.Add
                gridPrecios.Rows(gridPrecios.Rows.Count - 1).HeaderCell.Value = color.TextoBoton
                gridPrecios.Rows(gridPrecios.Rows.Count - 1).HeaderCell.Style.BackColor = color.ColorBoton
                gridPrecios.Rows(gridPrecios.Rows.Count - 1).HeaderCell.Tag = color.Valor
            Next

            For Each tc As ObjetoTallaColor In matrizTallasColores
                Dim fila, columna As Int32
                obtenerPosicionGrid(fila, columna, tc.id_tallaTC, tc.id_colorTC)
                ' Entries whose size or color has no column or row come back as -1 and are left
                ' out of the grid, though they stay in the list.
                If (columna > -1 And fila > -1) Then
                    If Precio Then
                        gridPrecios.Item(columna, fila).Value = tc.precioTC
                    Else
                        gridPrecios.Item(columna, fila).Value = tc.stockTC
                    End If
                End If
            Next
        Else
            ' With no sizes there are no columns, so it shows a message, closes the price panel
            ' and shows the sizes frame on tab 3 instead.
            Dim result As MsgBoxResult = MsgBox(ConsultabaseProducto(23407))
            frTallas.Visible = False
            frColores.Visible = False
            btCerrarPrecios_Click(btCerrarPrecios, Nothing)
            frTallas.Location = Panel1.Location
            frTallas.Visible = True
            Panel1.Visible = False
            SeleccionarPestaña(3)
        End If

    End Sub

    ''' <summary>
    ''' Linear search: finds the first row whose header Tag equals color, then the column whose Name
    ''' equals talla. If a color row has no matching column, the search moves on to later rows.
    ''' Example: rows tagged 5 and 7, columns named "10" and "12"; talla 12 and color 7 give fila 1,
    ''' columna 1. No match returns -1 for both.
    ''' </summary>
    Public Sub obtenerPosicionGrid(ByRef fila As Int32, ByRef columna As Int32, ByVal talla As Long, ByVal color As Long)
        Dim iFila, iColumna As Int32
        iFila = 0
        iColumna = 0
        Dim salir As Boolean = False
        While iFila < gridPrecios.Rows.Count And Not salir
            If gridPrecios.Rows(iFila).HeaderCell.Tag = color Then
                iColumna = 0
                While iColumna < gridPrecios.Columns.Count And Not salir
                    If gridPrecios.Columns(iColumna).Name = talla Then
                        salir = True
                    Else
                        iColumna = iColumna + 1
                    End If
                End While
            End If
            ' The row index only advances while nothing is found, so on exit it still points at
            ' the matching row.
            If Not salir Then iFila = iFila + 1
        End While

        If salir Then
            columna = iColumna
            fila = iFila
        Else
            columna = -1
            fila = -1
        End If
    End Sub

    ''' <summary>
    ''' Highlights the stock button, clears the price button and redraws the grid with stock values.
    ''' </summary>
    Private Sub btMuestraStock_Click(sender As Object, e As EventArgs)
        btMuestraStock.BackColor = objColores.ObtenerColor_Foco
        btMuestraPrecios.BackColor = Color.White
        mostrarPrecios = False
        MuestraGridListaTallasColores(mostrarPrecios)
    End Sub

    ''' <summary>
    ''' Mirror of the stock handler: switches to price mode and redraws with the default Precio =
    ''' True.
    ''' </summary>
    Private Sub btMuestraPrecios_Click(sender As Object, e As EventArgs)
        btMuestraStock.BackColor = Color.White
        btMuestraPrecios.BackColor = objColores.ObtenerColor_Foco
        mostrarPrecios = True
        MuestraGridListaTallasColores()
    End Sub

    Private Sub gridPrecios_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Header cells report index -1, so those clicks are ignored.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        gridPrecios_CellClick(e.RowIndex, e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Overload called with the row index in sender and the column index in columnname. The color
    ''' comes from that row's header Tag, but the size comes from the current cell's column. If no
    ''' entry matches, the editor stays closed.
    ''' </summary>
    Private Sub gridPrecios_CellClick(ByVal sender As Object, ByVal columnname As String)
        Dim color As String = gridPrecios.Rows(sender).HeaderCell.Tag
        Dim talla As String = gridPrecios.Columns(gridPrecios.CurrentCell.ColumnIndex).Name
        For Each tc As ObjetoTallaColor In matrizTallasColores
            If tc.id_colorTC = color And tc.id_tallaTC = talla Then
                ' Stores "row, separator, column" so GuardarCambiosTallasColores can find the cell
                ' to refresh.
                Me.frProductoTC.Tag = sender & ConsultabaseProducto(2462) & columnname
                frProductoTC.Visible = True
                fr_botones.Visible = False
                lblTallaInfo.Text = getNombreTalla(talla)
                lblTallaInfo.Tag = talla
                lblColorInfo.Text = getNombreColor(color)
                lblColorInfo.Tag = color
                lblNomProd.Text = txtnombre.Text
                txtCodBarrasTC.Text = tc.codBarrasTC
                txtPrecioTC.Text = tc.precioTC
                txtStockTC.Text = tc.stockTC
                txtCosteTC.Text = tc.costeTC
                txtImpTC.Text = tc.impuestoTC
                txtmargen.Text = tc.margenTC
                txtPrecioTC.Focus()

                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns "" when cod is empty, not numeric, or finds no row; the value is parsed to Long
    ''' before being appended to the query.
    ''' </summary>
    Private Function getNombreTalla(cod As String) As String
        Dim idTalla As Long
        If cod.Length > 0 AndAlso Long.TryParse(cod, idTalla) Then
            Dim tabla As DataTableReader = conexion_db.ConsultaBD_DataTableReader(ConsultabaseProducto(23553) & idTalla)
            Dim datos As String
            If tabla.Read Then
                datos = tabla(ConsultabaseProducto(22654))
                Return datos
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Same lookup as getNombreTalla, against colors.
    ''' </summary>
    Private Function getNombreColor(cod As String) As String
        Dim idColor As Long
        If cod.Length > 0 AndAlso Long.TryParse(cod, idColor) Then
            Dim tabla As DataTableReader = conexion_db.ConsultaBD_DataTableReader(ConsultabaseProducto(23656) & idColor)
            Dim datos As String
            If tabla.Read Then
                datos = tabla(ConsultabaseProducto(931))
                Return datos
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Closes the editor without saving any of its fields.
    ''' </summary>
    Private Sub btCerrarProductoTC_Click(sender As Object, e As EventArgs)
        frProductoTC.Visible = False
        fr_botones.Visible = True
    End Sub

    Private Sub btAceptarConfirmarProductoTC_Click(sender As Object, e As EventArgs)
        ' An empty cost is filled with a fixed stored value before validation.
        If txtCosteTC.Text.Length = 0 Then txtCosteTC.Text = ConsultabaseProducto(1206)
        Dim msgError As String = ""
        Dim nomb_talla As String = lblTallaInfo.Tag
        Dim nomb_color As String = lblColorInfo.Tag
        ' A True result from comprobarCodBarrasTC blocks saving. The message then adds size and
        ' color names only when both tags are non-empty.
        If Not comprobarCodBarrasTC(txtCodBarrasTC.Text, msgError, nomb_talla, nomb_color) Then
            GuardarCambiosTallasColores()
        Else
            MsgBox(ConsultabaseProducto(23753) & msgError & IIf(nomb_talla.Length > 0 And nomb_color.Length > 0, ConsultabaseProducto(23862) & getNombreTalla(nomb_talla) & ConsultabaseProducto(23883) & getNombreColor(nomb_color) & ConsultabaseProducto(22293), ""))
            txtCodBarrasTC.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Asks per field, in the order price, stock, tax, cost, margin, but only for fields that are
    ''' filled and differ from the stored default text. Then it updates the matching entry, closes
    ''' the editor and refreshes the clicked cell. ModoCambios runs only when both cambios and carga
    ''' are set.
    ''' </summary>
    Public Sub GuardarCambiosTallasColores()
        If txtPrecioTC.Text.Length > 0 And txtPrecioTC.Text <> ConsultabaseProducto(1206) Then

            PreguntaTC_temporal(ConsultabaseProducto(8528))
        End If

        If txtStockTC.Text <> "" And txtStockTC.Text <> ConsultabaseProducto(1206) Then

            PreguntaTC_temporal(ConsultabaseProducto(8541))
        End If

        If txtImpTC.Text <> "" And txtImpTC.Text <> ConsultabaseProducto(1206) Then

            PreguntaTC_temporal(ConsultabaseProducto(20482))
        End If
        If txtCosteTC.Text <> "" And txtCosteTC.Text <> ConsultabaseProducto(1206) Then

            PreguntaTC_temporal(ConsultabaseProducto(13148))
        End If
        If txtmargen.Text <> "" And txtmargen.Text <> ConsultabaseProducto(1206) Then

            PreguntaTC_temporal(ConsultabaseProducto(23904))
        End If

        ' Splits the Tag set on cell click, so a Tag of "3", separator, "2" gives row 3 and column
        ' 2.
        Dim sender As Integer = CType(Split(Me.frProductoTC.Tag, ConsultabaseProducto(2462))(0), Int32)
        Dim columnname As Integer = CType(Split(Me.frProductoTC.Tag, ConsultabaseProducto(2462))(1), Int32)

        For Each c As ObjetoTallaColor In matrizTallasColores
            ' Only the first entry matching both label tags is updated.
            If (c.id_colorTC = lblColorInfo.Tag And c.id_tallaTC = lblTallaInfo.Tag) Then
                c.codBarrasTC = txtCodBarrasTC.Text
                c.precioTC = txtPrecioTC.Text
                c.stockTC = txtStockTC.Text
                c.costeTC = txtCosteTC.Text
                c.impuestoTC = txtImpTC.Text
                c.margenTC = txtmargen.Text
                Exit For
            End If
        Next

        frProductoTC.Visible = False
        fr_botones.Visible = True

        ' The cell gets whichever value the grid is currently showing, so switching modes later
        ' redraws from the updated list.
        If mostrarPrecios Then
            gridPrecios.Item(columnname, sender).Value = txtPrecioTC.Text
        Else
            gridPrecios.Item(columnname, sender).Value = txtStockTC.Text
        End If

        If cambios Then
            If carga Then
                ModoCambios()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the field key to a prompt message, a field label for the bulk update and the current
    ''' text box value.
    ''' </summary>
    Public Sub PreguntaTC_temporal(Cambio As String)
        Dim campo, mensaje As String
        mensaje = ""
        Dim mensajecampo As String = ""
        Dim valorCampo As String = ""
        Dim frmPregunta As frmPreguntasTallaColor
        Select Case Cambio
            Case ConsultabaseProducto(8528)
                campo = ConsultabaseProducto(23917)
                mensaje = ConsultabaseProducto(23930) & lblNomProd.Text & ConsultabaseProducto(24122)
                mensajecampo = ConsultabaseProducto(1193)
                valorCampo = txtPrecioTC.Text
            Case ConsultabaseProducto(8541)
                campo = ConsultabaseProducto(8541)
                mensaje = ConsultabaseProducto(24125) & lblNomProd.Text & ConsultabaseProducto(24122)
                mensajecampo = ConsultabaseProducto(1369)
                valorCampo = txtStockTC.Text
            Case ConsultabaseProducto(20482)
                campo = ConsultabaseProducto(20482)
                mensaje = ConsultabaseProducto(24315) & lblNomProd.Text & ConsultabaseProducto(24122)
                mensajecampo = ConsultabaseProducto(20482)
                valorCampo = txtImpTC.Text
            Case ConsultabaseProducto(13148)
                campo = ConsultabaseProducto(13148)
                mensaje = ConsultabaseProducto(24511) & lblNomProd.Text & ConsultabaseProducto(24122)
                mensajecampo = ConsultabaseProducto(13148)
                valorCampo = txtCosteTC.Text
            Case ConsultabaseProducto(23904)
                campo = ConsultabaseProducto(23904)
                mensaje = ConsultabaseProducto(24701) & lblNomProd.Text & ConsultabaseProducto(24122)
                mensajecampo = ConsultabaseProducto(23904)
                valorCampo = txtmargen.Text
        End Select

        frmPregunta = New frmPreguntasTallaColor(mensaje)
        ' Only a Yes answer passes the value to ModificarCampoTodosTallasYColoresTemporal; any
        ' other answer leaves the other combinations unchanged.
        If frmPregunta.ShowDialog = Windows.Forms.DialogResult.Yes Then
            ModificarCampoTodosTallasYColoresTemporal(mensajecampo, valorCampo)
        End If

    End Sub

End Class

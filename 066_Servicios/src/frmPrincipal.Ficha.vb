' Fills the detail panel from the selected grid row, and checks and numbers services before
' GrabarServicio writes them. A cell click makes that row current and calls cargarItem. While it
' sets the controls, cargarItem lowers bpulsado and _seHanCargadoLosDatos so their change events
' do not count as edits, then raises both. cmdNuevo empties the panel through resetearItem, and
' cmdGuardar then runs comprobarCamposObligatorios and comprobarCodigoSeccion before saving, with
' obtenerCodigoNuevo giving the id of an insert. The search boxes filter the same grid that the
' panel reads from.
Imports Utilidades
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while cargarItem is filling the controls.
    ''' </summary>
    Private cargado As Boolean

    ''' <summary>
    ''' CargarFormulario sets this to the same connection object as conexion_comun, so the queries
    ''' here and the save in GrabarServicio use the same client and store.
    ''' </summary>
    Private miConexion As ConexionBD.ConexionBD
    ''' <summary>
    ''' Number of decimal places used by formatoNumero and by the numeric key filter.
    ''' </summary>
    Private numDecimales As Integer

    ''' <summary>
    ''' cmdNuevo clears this, and cmdGuardar_Click sets it after a save.
    ''' </summary>
    Private modificar As Boolean
    Private misUtilidades As Utilidades1

    Private Sub cargarItem()

        cargado = SI
        ' Lowering both flags keeps handlers such as chkActivo_CheckedChanged from calling Guardar
        ' while values are loaded. Both are raised again at the end.
        bpulsado = NO : _seHanCargadoLosDatos = NO

        If gridServicios.Rows.Count > RESET Then

            Dim s As Long
            ' When the grid has no current row, the first row is loaded.
            If gridServicios.CurrentRow Is Nothing Then
                s = 0
            Else
                s = gridServicios.CurrentRow.Index
            End If


            Dim fila As DataGridViewRow = gridServicios.Rows(s)

            ' Keeps the loaded id so that GrabarServicio updates this service. A value of 0 would
            ' make it insert a new one.
            codigo = fila.Cells("idServicio").Value


            txtCodigo.Text = IIf(IsDBNull(fila.Cells("codigoPersonalizado").Value), "", fila.Cells("codigoPersonalizado").Value)
            txtDescripcion.Text = IIf(IsDBNull(fila.Cells("descripcion").Value), "", fila.Cells("descripcion").Value)
            ' A null price or cost shows 0 in the configured decimals. A null tax shows empty, and
            ' comprobarCamposObligatorios then rejects it on save.
            txtPrecio.Text = IIf(IsDBNull(fila.Cells("precio").Value), formatoNumero(RESET), fila.Cells("precio").Value)
            txtCoste.Text = IIf(IsDBNull(fila.Cells("coste").Value), formatoNumero(RESET), fila.Cells("coste").Value)
            txtImpuesto.Text = IIf(IsDBNull(fila.Cells("impuesto").Value), "", fila.Cells("impuesto").Value)

            txtObservaciones.Text = IIf(IsDBNull(fila.Cells("observaciones").Value), "", fila.Cells("observaciones").Value)

            cbSeccion.SelectedValue = IIf(IsDBNull(fila.Cells("idSeccion").Value), VALOR_MINIMO_CERO, fila.Cells("idSeccion").Value)
            chkActivo.Checked = IIf(IsDBNull(fila.Cells("activo").Value), SI, fila.Cells("activo").Value)

            ' The subsection list depends on the section, so it is reloaded before the stored
            ' subsection is selected. A null subsection selects value 1.
            cargarComboSubSeccion(cbSeccion.SelectedValue)

            cbSubSeccion.SelectedValue = IIf(IsDBNull(fila.Cells("idSubSeccion").Value), MINIMO_UNO, fila.Cells("idSubSeccion").Value)
            picColorTPV.Tag = ""
            ' Black is shown when no colour is stored. A stored colour is an ARGB integer kept in
            ' Tag, and an empty Tag is saved as null.
            picColorTPV.BackColor = Drawing.Color.FromArgb(0, 0, 0)

            If Not IsDBNull(fila.Cells("backColor").Value) Then
                If fila.Cells("backColor").Value.ToString.Length > VACIO Then
                    picColorTPV.Tag = fila.Cells("backColor").Value
                    picColorTPV.BackColor = Drawing.Color.FromArgb(fila.Cells("backColor").Value)
                End If
            End If

            Dim rutaImagen As String = ""

            picImagenTPV.Image = Nothing

            If Not IsDBNull(fila.Cells("imagen").Value) Then
                If fila.Cells("imagen").Value.ToString.Length > 0 Then

                    ' Only the file name is stored. It is looked up in the Imagenes TPV folder
                    ' under the application path, where GrabarServicio copies chosen images, and a
                    ' missing file counts as no image.
                    rutaImagen = Application.StartupPath & "\Imagenes TPV\" & fila.Cells("imagen").Value
                    If Not IO.File.Exists(rutaImagen) Then rutaImagen = ""

                End If
            End If

            If rutaImagen.Length > 0 Then
                picImagenTPV.Load(rutaImagen)
            End If
            ' Tag keeps the full path that GrabarServicio reads back. When Tag is empty, saving
            ' writes null to imagen.
            picImagenTPV.Tag = rutaImagen


            fila = Nothing

            ' The subsection controls stay visible only when the stored subsection matched an
            ' entry in the list.
            If cbSubSeccion.Text <> "" Then
                cbSubSeccion.Visible = True
                Label33.Visible = True
                PictureBox5.Visible = True
            Else
                cbSubSeccion.Visible = False
                Label33.Visible = False
                PictureBox5.Visible = False
            End If

            ' Clearing the search boxes raises their TextChanged handler, which filters the grid
            ' again with empty text.
            txtBuscaCodigo.Text = ""
            txtBuscaNombre.Text = ""
            cbSeccionBusca.SelectedIndex = -1

        Else
            resetearItem()
        End If

        cargado = NO
        bpulsado = SI : _seHanCargadoLosDatos = SI

    End Sub

    ''' <summary>
    ''' Each key typed into price, tax or cost is replaced by the character that textoNumerico
    ''' returns for that box and numDecimales.
    ''' </summary>
    Private Sub txtImpuesto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio.KeyPress, txtImpuesto.KeyPress,
                                                                                                                        txtCoste.KeyPress

        Dim misComprobaciones As New Comprobaciones.Comprobaciones
        e.KeyChar = misComprobaciones.textoNumerico(e.KeyChar, sender, numDecimales)

    End Sub

    Private Sub gridServicios_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridServicios.CellClick

        Dim fila As Long

        fila = e.RowIndex
        ' A header click gives row index -1. That index, and any index past the last row, falls
        ' back to row 0.
        If fila < RESET Or fila >= gridServicios.Rows.Count Then
            fila = VALOR_MINIMO_CERO
        End If

        If fila >= RESET Then
            gridServicios.ClearSelection()
            ' Making the row current is what lets cargarItem, which reads CurrentRow, load it.
            gridServicios.CurrentCell = gridServicios.Rows(fila).Cells("descripcion")
            gridServicios.Refresh()

            cargarItem()

        End If

    End Sub

    ''' <summary>
    ''' Example: if MAX(idServicio) is 41 for this client and store, the result is 42. A null
    ''' maximum gives 1.
    ''' </summary>
    Private Function obtenerCodigoNuevo() As Long

        Dim codigo As Long = VALOR_MINIMO_CERO
        Dim consultaSQL As String = "SELECT MAX(idServicio )  FROM servicios "

        ' The client filter applies only when idCliente is above 0, and the store filter only when
        ' both ids are above 0.
        If miConexion.idCliente > RESET Then
            consultaSQL &= " WHERE ojo = " & miConexion.idCliente

            If miConexion.tienda > RESET Then
                consultaSQL &= " AND tienda = " & miConexion.tienda
            End If
        End If

        Dim lector As DataTableReader = miConexion.ConsultaBD_DataTableReader(consultaSQL)

        If lector.Read Then

            codigo = IIf(IsDBNull(lector(0)), VALOR_MINIMO_CERO, lector(0))
            codigo += MINIMO_UNO

        End If

        Return codigo

    End Function

    ''' <summary>
    ''' Returns False when another service in the same client and store already uses the custom
    ''' code. The service being edited is left out by its id, and a new one (id 0) is compared with
    ''' all.
    ''' </summary>
    Private Function comprobarCodigoSeccion() As Boolean

        Dim noExiste As Boolean = SI

        Dim codigoTexto As String = txtCodigo.Text

        ' Doubling the quotes keeps the code a valid SQL literal: A'B becomes A''B.
        codigoTexto = codigoTexto.Replace(CARACTER_COMILLA_SIMPLE, CARACTER_COMILLAS)

        Dim consultaSQL As String = "SELECT idServicio, codigoPersonalizado, descripcion "
        consultaSQL &= " FROM servicios "
        consultaSQL &= " WHERE codigoPersonalizado = '" & codigoTexto & "' "
        consultaSQL &= " AND idServicio <> " & codigo

        If miConexion.idCliente > RESET Then
            consultaSQL &= " AND ojo = " & miConexion.idCliente

            If miConexion.tienda > RESET Then
                consultaSQL &= " AND tienda = " & miConexion.tienda
            End If
        End If

        Dim lector As DataTableReader = miConexion.ConsultaBD_DataTableReader(consultaSQL)

        If lector.Read Then

            noExiste = NO

            Dim resp As MsgBoxResult = MsgBox("El código personalizado introducido ya lo esta usando el servicio '" & lector.Item("descripcion") & "'. " & vbNewLine & "Debe cambiar o dejar en blanco el código para continuar." & vbNewLine & vbNewLine & "¿Desea buscar todos los servicios con el mismo código?", MsgBoxStyle.YesNo, "Repetido")

        End If

        Return noExiste

    End Function

    ''' <summary>
    ''' Checks name, price and tax in that order and stops at the first empty one, showing a message
    ''' and focusing that box. Cost and observations are optional.
    ''' </summary>
    Private Function comprobarCamposObligatorios() As Boolean

        Dim correcto As Boolean = NO

        If txtDescripcion.Text.Length > VACIO Then
            If txtPrecio.Text.Length > VACIO Then
                If txtImpuesto.Text.Length > VACIO Then

                    correcto = SI

                Else
                    MsgBox("Si pero... Cuánto...?", MsgBoxStyle.Information, "Impuesto")
                    txtImpuesto.Focus()
                End If

            Else
                MsgBox("Si pero... Cuánto...?", MsgBoxStyle.Information, "Precio")
                txtPrecio.Focus()
            End If
        Else
            MsgBox("El servicio debe tener un nombre", MsgBoxStyle.Information, "Nombre")
            txtDescripcion.Focus()
        End If

        Return correcto

    End Function

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        ' When ComprobarLimiteItems returns True for the table, the limit notice is shown instead
        ' of a new record.
        If Not misUtilidades.ComprobarLimiteItems(NombreTabla) Then

            ' The button's name is the action whose permission is checked.
            If hayPermisos(cmdNuevo.Name) Then

                modificar = NO

                resetearItem()

                ' Delete and New stay hidden until cmdGuardar_Click shows them again after a save.
                cmdEliminar.Visible = NO
                cmdNuevo.Visible = NO

                txtCodigo.Focus()

            End If

        Else
            Dim nuevo As New Avisos.frmAvisoLimite(NombreTabla)
            nuevo.ShowDialog()

        End If

    End Sub

    Private Sub txtBuscaNombre_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuscaNombre.TextChanged, txtBuscaCodigo.TextChanged

        Dim autobuscador As TextBox = sender

        ' One handler serves both search boxes, and the sender's name chooses which column is
        ' filtered.
        If autobuscador.Name = "txtBuscaCodigo" Then
            Filtrar_DataGridView(sender.Text, "codigoPersonalizado", gridServicios)
        Else
            Filtrar_DataGridView(sender.Text, "descripcion", gridServicios)
        End If

    End Sub

    Private Sub txtDescripcion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus, txtDescripcion.GotFocus, txtImpuesto.GotFocus,
                                                                                            txtPrecio.GotFocus, txtObservaciones.GotFocus, txtCoste.GotFocus,
                                                                                            txtBuscaNombre.GotFocus, txtBuscaCodigo.GotFocus, cbSeccion.GotFocus


        ' sender is late-bound, so each listed box and the section combo turn yellow while focused
        ' and white again in the handler below.
        sender.BackColor = Drawing.Color.Yellow

    End Sub

    Private Sub txtDescripcion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus, txtDescripcion.LostFocus, txtImpuesto.LostFocus,
                                                                                            txtPrecio.LostFocus, txtObservaciones.LostFocus, txtCoste.LostFocus,
                                                                                            txtBuscaNombre.LostFocus, txtBuscaCodigo.LostFocus, cbSeccion.LostFocus


        sender.BackColor = Drawing.Color.White

    End Sub

End Class

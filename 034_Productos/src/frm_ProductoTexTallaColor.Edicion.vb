' Edits textile products that have size and color variants, switching the form between a browse
' view and an edit view according to the m_estado string. Typing or validating in the data fields
' calls ModoCambios, but only when restriccionModi and editado are both True. ModoCambios hides
' the browse buttons and shows the save frame. btGuardar_Click then saves or deletes according to
' m_estado, and MostrarTodosProducto returns the form to browsing. Barcodes are added through a
' floating panel, and a licence type of "SLV" blocks product selection and deletion.
Imports Utilidades

Partial Public Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

#Region "declaraciones"
    Private cl_princ As Principal
    Private c_conx As OleDb.OleDbConnection
    ''' <summary>
    ''' Upper-cased and searched for "TEMPORADA" in dejarDatosBasicosVacio to decide whether the
    ''' season combo is cleared.
    ''' </summary>
    Private cr_img As String
    Private rsz As Utilidades.Redimensionar
    Private m_color As Utilidades.Colorear
    Private rutas, m_modulo As String
    Private m_serie As String
    Private utl As Utilidades.Utilidades1
    ''' <summary>
    ''' editado and restriccionModi must both be True before field edits switch the form into edit
    ''' mode.
    ''' </summary>
    Private editado As Boolean
    ''' <summary>
    ''' Reloaded from ObtenerRestriccionModificar for this form's name after undo or a saved new
    ''' product; btNuevoProducto_Click forces it to True.
    ''' </summary>
    Private restriccionModi As Boolean
    Private m_insertarBBDD As Boolean
    Private faltaEspacio As String
    Private conex As Utilidades.ConexionBD
    ''' <summary>
    ''' Passed to every ExisteCodigo check, to AñadirCodigoBarras and to darcodigo.
    ''' </summary>
    Private idUltimo As Long
    ''' <summary>
    ''' "" means browsing, and ModoCambios turns it into "Modificar". "Nuevo" and "Eliminar" are set
    ''' by their buttons, and btGuardar_Click dispatches on the value.
    ''' </summary>
    Private m_estado As String
    Private binding As BindingSource
    ''' <summary>
    ''' lsColores and lsTallas are emptied and then redrawn through the assigned-color and
    ''' assigned-size panels.
    ''' </summary>
    Private lsColores As List(Of Object)
    Private lsTallas As List(Of Object)
    Private lsProdTallas As List(Of ProdTallaColor)
#End Region

#Region "Efectos visuales"
    Private Sub txtnombre_GotFocus(sender As Object, e As EventArgs)
        sender.BackColor = m_color.ObtenerColor_Foco
    End Sub

    Private Sub txtnombre_LostFocus(sender As Object, e As EventArgs)
        sender.BackColor = m_color.ObtenercolorTextBox
    End Sub

    Private Sub txtnombre_TextChanged(sender As Object, e As EventArgs)
        If restriccionModi = True Then
            If editado = True Then
                ModoCambios()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the name into the color and size info labels before the flag check, so those labels
    ''' update even when editing is restricted.
    ''' </summary>
    Private Sub txtnombre_validating(sender As Object, e As EventArgs)
        lblNomProdColorInfo.Text = txtnombre.Text
        lblNomProdTallaInfo.Text = txtnombre.Text
        If restriccionModi = True Then
            If editado = True Then
                ModoCambios()
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Docks fm_boton at the top, level with cmdPrimero, and hides Panel1 and the browse buttons.
    ''' </summary>
    Public Sub ModoCambios()
        btMuestraPrecios.Visible = False
        btMuestraStock.Visible = False
        fm_boton.Top = 0
        fm_boton.Left = cmdPrimero.Left
        fm_boton.Visible = True
        Panel1.Visible = False
        lblMensajeEliminar.Visible = False

        ' Only a blank state becomes "Modificar". An existing "Nuevo" or "Eliminar" is kept, so a
        ' later field edit after pressing delete still shows lblInfoEliminacion.
        If m_estado = "" Then
            m_estado = "Modificar"
            lblInfoEliminacion.Visible = False
            lblInfoModificacion.Visible = True
            lblInfoNuevo.Visible = False
        End If
        If m_estado = "Nuevo" Then
            lblInfoEliminacion.Visible = False
            lblInfoModificacion.Visible = False
            lblInfoNuevo.Visible = True
        End If
        If m_estado = "Eliminar" Then
            lblInfoEliminacion.Visible = True
            lblInfoModificacion.Visible = False
            lblInfoNuevo.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Reloads the current product and restores restriccionModi; m_estado is left unchanged here.
    ''' </summary>
    Private Sub DEshacerCambios(sender As Object, e As EventArgs)
        Call MostrarTodosProducto()
        restriccionModi = m_color.ObtenerRestriccionModificar(Me.Name)
    End Sub

    Private Sub MostrarTodosProducto()
        'muestra en el panel de producto los datos del primer producto

        btMuestraPrecios.Visible = True
        btMuestraStock.Visible = True
        fm_boton.Visible = False
        Panel1.Visible = True
        ' Restores the barcode box and its label, which btNuevoProducto_Click hides.
        txtCodigoBarras.Visible = True
        Label5.Visible = True

        MostrarProducto()

        ' Stops tmrPasos when returning to browsing.
        tmrPasos.Enabled = False
    End Sub

    Private Sub MostrarNuevoCodigo()
        ' Panel1 lies inside frHijo, so the two offsets are added to place the barcode panel over
        ' Panel1 in form coordinates.
        fr_NuevoCodigo.Top = frHijo.Top + Panel1.Top
        fr_NuevoCodigo.Left = frHijo.Left + Panel1.Left
        fr_NuevoCodigo.Visible = True

        ' Disabling frHijo and fr_botones makes the barcode panel act modally until
        ' btCerrarNuevoCodigo_Click enables them again and redisplays the product.
        frHijo.Enabled = False
        fr_botones.Enabled = False

        'todo limpio
        txtNuevoCodigo.Text = ""

        lblProducto.Text = txtnombre.Text
        txtNuevoCodigo.Focus()
    End Sub

    Private Sub btNuevoCodigo_Click(sender As Object, e As EventArgs)
        MostrarNuevoCodigo()
    End Sub

    Private Sub txtCodigoBarras_GotFocus(sender As Object, e As EventArgs)
        sender.BackColor = m_color.ObtenerColor_Foco
    End Sub

    Private Sub txtCodigoBarras_LostFocus(sender As Object, e As EventArgs)
        sender.BackColor = m_color.ObtenercolorTextBox
    End Sub

    Private Sub cbSeccion_Validating(sender As Object, e As EventArgs)
        If restriccionModi = True Then
            If editado = True Then
                Call ModoCambios()
            End If
        End If
    End Sub

    Private Sub btCerrarNuevoCodigo_Click(sender As Object, e As EventArgs)
        fr_NuevoCodigo.Visible = False
        frHijo.Enabled = True
        fr_botones.Enabled = True
        MostrarProducto()
    End Sub

    Private Sub txtNuevoCodigo_GotFocus(sender As Object, e As EventArgs)
        sender.BackColor = m_color.ObtenerColor_Foco
    End Sub

    Private Sub txtNuevoCodigo_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim ident As Long
        ' Only Enter (character code 13) submits the code.
        If Asc(e.KeyChar) = 13 Then
            ident = cl_princ.ExisteCodigo(conex, txtNuevoCodigo.Text, idUltimo) 'devuelve -1 si no existe el el arti_codigo
            ' -1 means no product uses the code. The code is then added to grid_Codigos and the
            ' box is cleared for the next entry; otherwise the owning product's name is shown.
            If ident = -1 Then
                cl_princ.AñadirCodigoBarras(conex, c_conx, txtNuevoCodigo.Text, idUltimo, grid_Codigos, faltaEspacio, m_insertarBBDD)
                txtNuevoCodigo.Text = ""
            Else
                MsgBox("No se ha añadido el código, ya está siendo utilizado por: " & cl_princ.obtenernomProdXCodigo(conex, Str(ident)), MsgBoxStyle.Information, "Información")
            End If
        End If
    End Sub

    Private Sub txtNuevoCodigo_LostFocus(sender As Object, e As EventArgs)
        sender.BackColor = m_color.ObtenercolorTextBox
    End Sub

    Private Sub AbrirNuevoCodigo_Click(sender As Object, e As EventArgs)
        MostrarNuevoCodigo()
    End Sub

    Private Sub grid_Productos_SelectionChanged(sender As Object, e As DataGridViewCellEventArgs)
        Dim ind As Long

        ind = e.RowIndex
        ' Out-of-range indexes fall back to the first row; for example, a RowIndex of -1 selects
        ' row 0.
        If ind < 0 Or ind >= grid_Productos.Rows.Count Then ind = 0

        grid_Productos.ClearSelection()
        grid_Productos.CurrentCell = grid_Productos.Rows.Item(CInt(ind)).Cells("Nombre") 'pongo el cursor en la fila en la que estaba antes de acabarse la busqueda
        grid_Productos.Refresh()
        Call MostrarProducto()
    End Sub

    Private Sub material_Click(sender As Object, e As EventArgs)
        Dim ident, nombre As String
        Dim lic As String
        lic = utl.ObtenerTipoLic
        ' With licence type "SLV", an expired-version notice is shown and nothing can be changed.
        If lic = "SLV" Then
            'si la version es caducada que no pueda modificar nada
            Dim frm As New Avisos.frmModCaducado(c_conx, m_serie, rutas, rsz, m_modulo)
            frm.ShowDialog()
            Exit Sub
        End If

        Dim buscador As New Recuperar.Productos
        Dim valores As String

        valores = buscador.Recuperar(c_conx)

        ' The picker returns SIN_ELEGIR on cancel, or otherwise "id SEPARADOR name". The grid is
        ' reloaded before the chosen row is looked up by id and name.
        If valores <> SIN_ELEGIR Then ' no se ha pulsado cancelar
            Call cl_princ.cargarGridProductos(c_conx, grid_Productos, binding, True, False, False, False, False)

            ident = Split(valores, SEPARADOR)(0)
            nombre = Split(valores, SEPARADOR)(1)

            Call cl_princ.BuscarEnGrid(ident, nombre, NOM_ID, NOM_TXT, grid_Productos)
            Call MostrarProducto()
        End If
    End Sub

    Private Sub btNuevoProducto_Click(sender As Object, e As EventArgs)
        ' A True result from ComprobarLimiteItems shows the item-limit notice instead of starting
        ' a new product.
        If Not utl.ComprobarLimiteItems("Productos") Then
            m_estado = "Nuevo"
            restriccionModi = True
            lblMensajeEliminar.Visible = False
            Call dejarDatosBasicosVacio()
            ' Replaces the "0" left by dejarDatosBasicosVacio with a code from darcodigo.
            cl_princ.darcodigo(conex, idUltimo, txtcodigo)
            txtCodigoBarras.Visible = False
            Label5.Visible = False
            txtnombre.Focus()
        Else
            Dim frm As New Avisos.frmAvisoLimite(c_conx, m_serie, rutas, rsz, m_modulo, "Productos")
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to new-product defaults: generic supplier list, "Textil" section, both
    ''' tagged SIN_ELEGIR, and the show-in-till box ticked. It also empties the assigned colors,
    ''' sizes and size-color list, hides the detail frames and starts at step 1.
    ''' </summary>
    Private Sub dejarDatosBasicosVacio()
        txtnombre.Text = ""
        cbMarca.SelectedIndex = -1
        ' The season combo is cleared only when cr_img contains "TEMPORADA", ignoring case.
        If cr_img.ToUpper().Contains("TEMPORADA") Or cr_img.ToUpper().Contains("TEMPORADA") Or
        cr_img.ToUpper().Contains("TEMPORADA") Or cr_img.ToUpper().Contains("TEMPORADA") Then
            cbTemporada.SelectedIndex = -1
        End If
        txtCodProveedor.Text = ""
        txtCodigoBarras.Text = ""
        txtcodigo.Text = "0"
        picColor.BackColor = Color.Transparent
        picColor.Tag = ""
        picImagen.Image = Nothing
        picImagen.Tag = ""
        chMostrarEnCaja.Checked = True
        lblNomProveedor.Text = "Lista Genérica"
        lblNomProveedor.Tag = SIN_ELEGIR
        lblNomSeccion.Text = "Textil"
        lblNomSeccion.Tag = SIN_ELEGIR

        VaciarColoresAsignados()
        VaciarTallasAsignadas()
        lsProdTallas.Clear()

        frTallas.Visible = False
        frColores.Visible = False
        frPrecios.Visible = False
        Panel1.Visible = False
        MostrarPaso(1)
    End Sub

    Private Sub VaciarTallasAsignadas()
        lsTallas.Clear()
        Call panelTallasAsignadas.MostrarLista(lsTallas)
    End Sub

    Private Sub VaciarColoresAsignados()
        lsColores.Clear()
        Call panelColoresAsignados.MostrarLista(lsColores)
    End Sub

    Private Sub btBuscarProducto_Click(sender As Object, e As EventArgs)
        Dim rBuscador As Buscar.ProductosTextil_TallaColor
        Dim valores As String
        rBuscador = New Buscar.ProductosTextil_TallaColor()

        valores = rBuscador.Buscar(c_conx)
        If valores <> SIN_ELEGIR Then
            ' Clears the grid filter by passing SIN_ELEGIR for both values, so the found row can
            ' be located.
            cl_princ.Filtrar_DataGridView(SIN_ELEGIR, SIN_ELEGIR, binding, grid_Productos)
            Dim ident, nombre As String
            ident = Split(valores, SEPARADOR)(0)
            nombre = Split(valores, SEPARADOR)(1)
            Call cl_princ.BuscarEnGrid(ident, nombre, NOM_ID, NOM_TXT, grid_Productos)
            Call MostrarProducto()
        End If
    End Sub

    Private Sub btEliminarProducto_Click(sender As Object, e As EventArgs)
        Dim lic As String
        lic = utl.ObtenerTipoLic
        If lic = "SLV" Then
            'si la version es caducada que no pueda modificar nada
            Dim frm As New Avisos.frmModCaducado(c_conx, m_serie, rutas, rsz, m_modulo)
            frm.ShowDialog()
        Else
            ' Deletion only takes effect when Guardar is pressed; until then the warning label is
            ' shown.
            m_estado = "Eliminar"
            Call ModoCambios()
            lblMensajeEliminar.Visible = True
        End If
    End Sub

    Private Sub btGuardar_Click(sender As Object, e As EventArgs)

        Dim ind As Long

        ' The code in txtcodigo is checked before the dispatch. For "Nuevo" and "Modificar",
        ' saving goes ahead only when the check returns -1.
        ind = cl_princ.ExisteCodigo(conex, txtcodigo.Text, idUltimo)  'devuelve -1 si no existe el el arti_codigo

        Select Case m_estado
            Case = "Nuevo"
                If ind = -1 Then
                    If guardar_datos() = True Then
                        Call MostrarTodosProducto()
                        ' Only a saved new product reloads restriccionModi.
                        restriccionModi = m_color.ObtenerRestriccionModificar(Me.Name)
                    End If
                Else  ' existe codigo
                    MsgBox("No se ha añadido el código, ya está siendo utilizado por: " & cl_princ.obtenernomProdXCodigo(conex, Str(ind)), MsgBoxStyle.Information, "Información")
                End If
            Case = "Modificar"
                If ind = -1 Then
                    If guardar_datos() = True Then
                        Call MostrarTodosProducto()
                    End If
                Else  ' existe codigo
                    MsgBox("No se ha añadido el código, ya está siendo utilizado por: " & cl_princ.obtenernomProdXCodigo(conex, Str(ind)), MsgBoxStyle.Information, "Información")
                End If
            Case = "Eliminar"
                ' "Eliminar" deletes without the code check; a blank state matches no case and
                ' does nothing.
                Call eliminar_registro()
                Call MostrarTodosProducto()

        End Select

    End Sub

End Class

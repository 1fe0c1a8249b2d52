' Edits the ingredient list and barcodes of the product open in this form. Picking a row in
' gridIngDisponibles opens the quantity panel. Accepting a quantity above zero appends a row to
' gridIngredientes, and GuardarIngredientes later writes that grid to ArtIngredientes for
' codigoProducto. The barcode panel disables the main frame and button bar while open; pressing
' Enter there checks the code with ExisteCodigo before adding it. Most editing handlers act only
' while both ModoEditar and NuevoGrupoMostrado are True, and then call ModoCambios.
Imports System.Data.OleDb
Imports Utilidades
Imports System.Globalization
Partial Public Class frm_ProdElaborado
  Inherits System.Windows.Forms.Form
  Dim _Principal As Productos.Principal
  Dim c_dbConn As OleDbConnection
  Dim _Redimensionar As Utilidades.Redimensionar
  Dim temaColores As Colorear
  Dim _tpvAviso As String
  Dim _superficiesAviso As String
  Dim _vista As String
  ''' <summary>
  ''' Shared reference to the form instance; FormClosing sets it back to Nothing.
  ''' </summary>
  Shared mInstance As frm_ProdElaborado
  Dim cBD As ConexionBD
  Dim UtilidadesVarias As Utilidades1
  Dim ModoEditar As Boolean
  Dim NuevoGrupoMostrado As Boolean
  Dim grandesSuperficies As Boolean
  Dim tpv As String
  ''' <summary>
  ''' Passed as the third argument of textoNumerico for every text box except txtCantidad, which
  ''' passes 3 instead.
  ''' </summary>
  Dim _lev As Integer
  Dim codigoProducto As Long
  Dim ds As BindingSource
  ''' <summary>
  ''' A "CANCELADA" licence only shows the expired-licence dialog modally. Otherwise the product
  ''' picker returns either "CANCELADO" or a "name|code" string.
  ''' </summary>
  Private Sub bt_NuevoGrupo_Click(sender As Object, e As EventArgs)
    Dim tipoLic As String = CStr(UtilidadesVarias.ObtenerTipoLic())
    If tipoLic = "CANCELADA" Then
      Dim mc As New Avisos.frmModCaducado(c_dbConn, _tpvAviso, _superficiesAviso, _Redimensionar, _vista)
      Call mc.ShowDialog()
    Else
      Dim recuperador As New Recuperar.Productos
      Dim strcliente As String
      strcliente = recuperador.Recuperar(c_dbConn)
      If Not strcliente = "CANCELADO" Then
        ' The grid is reloaded before BuscarEnGrid so the search runs over current data.
        _Principal.cargarGridProductosElaboradosPanaderia(c_dbConn, grid_Productos, ds)
        ' For example, "Pan|12" gives nombre "Pan" and codigo "12".
        Dim nombre As String = Split(strcliente, "|")(0)
        Dim codigo As String = Split(strcliente, "|")(1)
        Call _Principal.BuscarEnGrid(nombre, codigo, "Nombre", "Codigo", grid_Productos)
        MostrarProducto()
      End If
    End If
  End Sub
  Private Sub bt_BtAnadirCBarras_Click(sender As Object, e As EventArgs)
    MostrarPanelCB()
  End Sub
  ''' <summary>
  ''' Places the barcode panel just below the separator over frHijo. frHijo and fr_botones stay
  ''' disabled until bt_BtAceCod_2_Click enables them again.
  ''' </summary>
  Private Sub MostrarPanelCB()
    Me.fr_NuevoCodigo_2.Top = Me.frHijo.Top + fr_SeparacionH1.Height
    Me.fr_NuevoCodigo_2.Left = Me.frHijo.Left
    Me.fr_NuevoCodigo_2.Visible = True
    Me.frHijo.Enabled = False
    Me.fr_botones.Enabled = False
    Me.txtNuevoCodigo.Text = ""
    Me.lblProducto.Text = txtnombre.Text
    Me.txtNuevoCodigo.Focus()
  End Sub
  Private Sub bt_BtAnaCod_2_Click(sender As Object, e As EventArgs)
    MostrarPanelCB()
  End Sub
  ''' <summary>
  ''' Closes the barcode panel, re-enables the form and reloads the product through MostrarProducto.
  ''' </summary>
  Private Sub bt_BtAceCod_2_Click(sender As Object, e As EventArgs)
    Me.fr_NuevoCodigo_2.Visible = False
    Me.frHijo.Enabled = True
    Me.fr_botones.Enabled = True
    MostrarProducto()
  End Sub
  Private Sub txtNuevoCodigo_TBEnter(sender As Object, e As EventArgs)
    sender.BackColor = temaColores.ObtenerColor_Foco
  End Sub
  Private Sub txtNuevoCodigo_TBKeyPress(sender As Object, e As KeyPressEventArgs)
    Dim pos As Long
    ' Key code 13 is Enter. ExisteCodigo returns -1 when no other product has the code; any other
    ' value is used to look up that product's name for the warning.
    If Asc(e.KeyChar) = 13 Then
      pos = _Principal.ExisteCodigo(cBD, Me.txtNuevoCodigo.Text, codigoProducto)
      If pos > -1 Then
        MsgBox("Ya existe el producto: " & _Principal.obtenernomProdXCodigo(cBD, Str(pos)), MsgBoxStyle.Information, "AVISO")
      Else
        _Principal.AñadirCodigoBarras(cBD, c_dbConn, Me.txtNuevoCodigo.Text, codigoProducto, Me.grid_Codigos, tpv, grandesSuperficies)
        ' Cleared after a successful add so the next code can be typed or scanned at once.
        Me.txtNuevoCodigo.Text = ""
      End If
    End If
  End Sub
  Private Sub txtNuevoCodigo_TBLeave(sender As Object, e As EventArgs)
    sender.BackColor = temaColores.ObtenercolorTextBox
  End Sub
  Private Sub txtCoste_TBTextChanged(sender As Object, e As EventArgs)
    ' Margin is price minus cost, shown with two decimals. For example, price 3.50 and cost 1.25
    ' give 2.25. CDbl parses both boxes with the current culture.
    If txtCoste.Text <> "" And txtPrecio.Text <> "" Then
      txtmargen.Text = FormatNumber(CDbl(txtPrecio.Text) - CDbl(txtCoste.Text), 2)
    End If
    If Me.ModoEditar Then
      If Me.NuevoGrupoMostrado Then
        ModoCambios()
      End If
    End If
  End Sub
  Private Sub txtBuscaCod_TBTextChanged(sender As Object, e As EventArgs)
    If Me.ModoEditar Then
      If Me.NuevoGrupoMostrado Then
        ModoCambios()
        ' The price frame appears only once a name, a code and a section are all set.
        If Me.txtnombre.Text.Length > 0 And Me.txtcodigo.Text.Length > 0 And Me.cbSeccion.SelectedIndex > -1 Then
          Me.frPrecio.Visible = True
        End If
      End If
    End If
  End Sub
  Private Sub grid_gridIngDisponibles_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridIngDisponibles.CellClick
    ' RowIndex -1 is the header row, so header clicks are ignored.
    If e.RowIndex > -1 Then
      Dim pasamos As Boolean = False
      If Me.ModoEditar Then
        pasamos = True
        If Me.NuevoGrupoMostrado Then
          MostrarCantidad()
        End If
      End If
    End If
  End Sub
  Private Sub MostrarCantidad()
    Me.lblMensajeEliminar.Visible = False
    Me.frHijo.Enabled = False
    Me.fr_botones.Visible = False
    ' Offsets are summed through the nested containers (frHijo, frGrids, grid) so the panel's
    ' bottom edge lines up with the bottom of grid_Productos. Horizontally it lines up with
    ' gridIngredientes.
    Me.frCantidad.Top = Me.frHijo.Top + Me.frGrids.Top + Me.grid_Productos.Top + Me.grid_Productos.Height - Me.frCantidad.Height
    Me.frCantidad.Left = Me.frHijo.Left + Me.frGrids.Left + Me.gridIngredientes.Left
    Me.frCantidad.Visible = True
    ' A DBNull units cell falls back to the label "Unidades".
    Me.lblUnidades.Text = IIf(IsDBNull(Me.gridIngDisponibles.Rows(gridIngDisponibles.CurrentRow.Index).Cells("Unidades").Value), "Unidades", Me.gridIngDisponibles.Rows(gridIngDisponibles.CurrentRow.Index).Cells("Unidades").Value)
    Me.txtCantidad.Text = "1"
    ' Clearing the search boxes fires their TextChanged handlers, which run Filtrar_DataGridView
    ' again with empty text.
    Me.txtBuscaNombre.Text = ""
    Me.txtBuscaCod.Text = ""
    Me.txtCantidad.Focus()
  End Sub
  ''' <summary>
  ''' Always closes the quantity panel. A row is added only when the text is non-empty and parses
  ''' above zero, so an empty or "0" quantity just cancels.
  ''' </summary>
  Private Sub cmdAceptarCantidad_Click(sender As Object, e As EventArgs)
    Me.lblMensajeEliminar.Visible = False
    Me.frHijo.Enabled = True
    Me.fr_botones.Visible = True
    Me.frCantidad.Visible = False
    If Me.txtCantidad.Text.Length > 0 Then
      If CDbl(Me.txtCantidad.Text) > 0 Then
        Dim fila As Integer
        fila = Me.gridIngredientes.Rows.Add
        ' Values are copied from gridIngDisponibles' current row into the last row of
        ' gridIngredientes, so the picked row must still be current here.
        Me.gridIngredientes.Rows(Me.gridIngredientes.Rows.Count - 1).Cells("ARCIDINGREDIENTE").Value = Me.gridIngDisponibles.Rows(gridIngDisponibles.CurrentRow.Index).Cells("ARCIDIngrediente").Value
        Me.gridIngredientes.Rows(Me.gridIngredientes.Rows.Count - 1).Cells("NombreIngrediente").Value = Me.gridIngDisponibles.Rows(gridIngDisponibles.CurrentRow.Index).Cells("Nombre").Value
        Me.gridIngredientes.Rows(Me.gridIngredientes.Rows.Count - 1).Cells("Coste").Value = Me.gridIngDisponibles.Rows(gridIngDisponibles.CurrentRow.Index).Cells("Coste").Value
        Me.gridIngredientes.Rows(Me.gridIngredientes.Rows.Count - 1).Cells("Cantidad").Value = Me.txtCantidad.Text
      End If
    End If
  End Sub
  Private Sub txtCantidad_TBKeyPress(sender As Object, e As KeyPressEventArgs)
    ' Enter in txtCantidad accepts the quantity as if the button were clicked. Other keys are
    ' replaced by whatever textoNumerico returns for them.
    If sender.Name = "txtCantidad" And Asc(e.KeyChar) = 13 Then
      cmdAceptarCantidad_Click(Me.cmdAceptarCantidad, Nothing)
    Else
      Dim _cnum As New Comprobaciones
      If sender.Name = "txtCantidad" Then
        e.KeyChar = _cnum.textoNumerico(e.KeyChar, sender, 3)
      Else
        e.KeyChar = _cnum.textoNumerico(e.KeyChar, sender, _lev)
      End If
    End If
  End Sub
  ''' <summary>
  ''' Replaces the whole ingredient list of product codigoProducto. The old rows are deleted first, then one row
  ''' is inserted per grid row, so saving an empty grid leaves the product with no ingredients.
  ''' </summary>
  Public Sub GuardarIngredientes()
    Dim sSQL As String
    Dim nueva As Integer
    Dim i As Integer
    sSQL = "DELETE * from ArtIngredientes WHERE ARCID=" & codigoProducto
    nueva = cBD.GrabacionBD(sSQL)
    ' The connection is opened only if it was closed, and the Finally block closes it only in that
    ' case, so a connection the caller had open stays open.
    Dim abrirConexion As Boolean = (c_dbConn.State = System.Data.ConnectionState.Closed)
    If abrirConexion Then
      c_dbConn.Open()
    End If
    Try
      For i = 0 To Me.gridIngredientes.Rows.Count - 1
        sSQL = "insert into ArtIngredientes " &
          "(ARCID, ARCIDINGREDIENTE, CANTIDAD)" & " values (" & codigoProducto & ",?," &
          CDbl(Me.gridIngredientes.Rows(i).Cells("Cantidad").Value).ToString(CultureInfo.InvariantCulture) & ")"
        Using cmd As New OleDbCommand(sSQL, c_dbConn)
          ' OleDb binds parameters by position, so this value fills the single "?" placeholder
          ' whatever its name.
          cmd.Parameters.AddWithValue("@ARCIDINGREDIENTE", Convert.ToString(Me.gridIngredientes.Rows(i).Cells("ARCIDINGREDIENTE").Value))
          nueva = cmd.ExecuteNonQuery()
        End Using
      Next i
    Finally
      If abrirConexion Then
        c_dbConn.Close()
      End If
    End Try
  End Sub
  Private Sub cb_delIngredientes_Click(sender As Object, e As DataGridViewCellEventArgs)
    'eliminamos producto de la lista que estaba en edicion
    Dim pasamos As Boolean = False
    If Me.ModoEditar Then
      pasamos = True
      If Me.NuevoGrupoMostrado Then
        ' Removes the row from the grid only; the table changes on the next GuardarIngredientes.
        Me.gridIngredientes.Rows.Remove(Me.gridIngredientes.CurrentRow)
        ModoCambios()
      End If
    End If
  End Sub
  Private Sub txtBuscaCod_TBTextChanged_1(sender As Object, e As EventArgs)
    If Me.ModoEditar Then
      If Me.NuevoGrupoMostrado Then
        ModoCambios()
      End If
    End If
  End Sub
  Private Sub bt_botonSig_Click(sender As Object, e As EventArgs)
    ' lblPos is a plain counter kept in the label text and read back with Val.
    Me.lblPos.Text = Val(Me.lblPos.Text) + 1
    Me.bt_botonAnt.Visible = True
  End Sub
  Private Sub bt_botonAnt_Click(sender As Object, e As EventArgs)
    Me.lblPos.Text = Val(Me.lblPos.Text) - 1
    ' The previous button hides once the counter drops below 1.
    If Val(Me.lblPos.Text) < 1 Then
      Me.bt_botonAnt.Visible = False
    End If
  End Sub
  Private Sub cbSeccion_KeyPress(sender As Object, e As EventArgs)
    If Me.ModoEditar Then
      If Me.NuevoGrupoMostrado Then
        ModoCambios()
      End If
    End If
  End Sub
  Private Sub grid_Codigos_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
    Dim pos As Point
    If grid_Codigos.RowCount > 0 Then
      Dim size As System.Drawing.Size
      pos.Y = Me.fr_NuevoCodigo_2.Top
      pos.X = Me.fr_NuevoCodigo_2.Left
      size = Me.fr_NuevoCodigo_2.Size()
      ' The confirmation dialog opens at the barcode panel's position and size. The barcode is
      ' removed only when the dialog returns OK.
      Dim v As New frmEliminarCBarras(c_dbConn, pos, size, _Redimensionar, temaColores, CStr(Me.grid_Codigos.CurrentRow.Cells("codigobarras").Value))
      If v.ShowDialog() = Windows.Forms.DialogResult.OK Then
        _Principal.EliminarCodigoBarras(cBD, c_dbConn, CStr(Me.grid_Codigos.CurrentRow.Cells("codigobarras").Value), codigoProducto, Me.grid_Codigos, tpv, grandesSuperficies)
      End If
    End If
  End Sub
  Private Sub txtPrecio_TBTextChanged(sender As Object, e As EventArgs)
  End Sub
  Private Sub txtCoste_TBTextChanged_1(sender As Object, e As EventArgs)
  End Sub
  Private Sub frm_ProdElaborado_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    frm_ProdElaborado.mInstance = Nothing
  End Sub
  Private Sub txtBuscaNombre_TextChanged(sender As Object, e As EventArgs) Handles txtBuscaNombre.TextChanged
    ' Re-filters the available ingredients on every keystroke, by the Nombre column here and by
    ' Codigo in the next handler.
    Filtrar_DataGridView(Me.txtBuscaNombre.Text, "Nombre", Me.gridIngDisponibles)
  End Sub
  Private Sub txtBuscaCod_TextChanged(sender As Object, e As EventArgs) Handles txtBuscaCod.TextChanged
    Filtrar_DataGridView(Me.txtBuscaCod.Text, "Codigo", Me.gridIngDisponibles)
  End Sub
End Class

' Loads products into an edit form for prepared products. The form also lists each product's
' ingredients, offers a filterable list of all products to choose ingredients from, and handles
' grid navigation, menu actions and starting a new product. Every navigation handler moves the
' product grid's current cell and then calls MostrarProducto, which reads whichever row is
' current. MostrarProducto sets the shared idRegistroProducto before CargarIngredientes uses it to
' query that product's ingredients. While the controls are being filled, the cambioscodigo flag is
' false so that txtcodigo_TextChanged does not treat the programmatic edits as user changes.
' Filtrar_DataGridView only works after CargarIngredientesDisponibles has bound
' dataListadoIngredientes.
Partial Public Class frm_ProdElaborado
    Inherits Form

#Region "Buscar y mostrar"
    Sub MostrarProducto()
        ' Turned off first so that writing txtcodigo.Text below does not run ModoCambios through
        ' txtcodigo_TextChanged. It is turned back on at the end.
        cambioscodigo = False
        Limpiar()
        Dim fila As Long
        ' With no current row, the first row is shown. The Rows.Count check below prevents
        ' indexing an empty grid.
        If grid_Productos.CurrentRow Is Nothing Then
            fila = 0
        Else
            fila = grid_Productos.CurrentRow.Index
        End If
        If grid_Productos.Rows.Count > 0 Then
            With grid_Productos.Rows(fila)
                ' This id must be set before the barcode and ingredient loads further down,
                ' because both of them query by it.
                idRegistroProducto = .Cells("IdRegistro").Value
                txtcodigo.Text = .Cells("Codigo").Value
                txtnombre.Text = IIf(IsDBNull(.Cells("Nombre_Producto").Value), "", .Cells("Nombre_Producto").Value)
                txtCodigoBarras.Text = princ.ObtenerCodigoExtra(idRegistroProducto, ConecEstable)
                ' A null cell becomes "0", which FormatNumber then shows with the configured
                ' number of decimals (for example "0.00" when decimales is 2).
                txtPrecio.Text = FormatNumber(IIf(IsDBNull(.Cells("Precio").Value), "0", .Cells("Precio").Value), decimales, , , )
                cbSeccion.SelectedValue = IIf(IsDBNull(.Cells("Seccion").Value), "0", .Cells("Seccion").Value)
                txtImpuesto.Text = FormatNumber(IIf(IsDBNull(.Cells("Impuesto").Value), "0", .Cells("Impuesto").Value), decimales, , , )
                txtSegundoImpuesto.Text = IIf(IsDBNull(.Cells("Segundo_Impuesto").Value), "0", .Cells("Segundo_Impuesto").Value)
                txtCoste.Text = FormatNumber(IIf(IsDBNull(.Cells("Coste").Value), "0", .Cells("Coste").Value), decimales, , , )
                txtmargen.Text = FormatNumber(IIf(IsDBNull(.Cells("Margen").Value), "0", .Cells("Margen").Value), decimales, , , )
                txtEntrada.Text = IIf(IsDBNull(.Cells("Entrada").Value), "0", .Cells("Entrada").Value)
                txtSalida.Text = IIf(IsDBNull(.Cells("Salida").Value), "0", .Cells("Salida").Value)
                txtStockMinimo.Text = IIf(IsDBNull(.Cells("Stock_Minimo").Value), "0", .Cells("Stock_Minimo").Value)
                txtStock.Text = IIf(IsDBNull(.Cells("Stock").Value), "0", .Cells("Stock").Value)
                txtCI.Text = IIf(IsDBNull(.Cells("Caducidad_Inicial").Value), "0", .Cells("Caducidad_Inicial").Value)
                chMostrarEnCaja.Checked = .Cells("Mostrar_en_Caja").Value
                ' The "0" fallback is a string that is converted implicitly to the Integer 0.
                ' Values other than 0 or 1 leave both option buttons as Limpiar left them.
                Dim UNI As Integer = IIf(IsDBNull(.Cells("Unidades").Value), "0", .Cells("Unidades").Value)
                If UNI = 0 Then
                    optUnidades.Checked = True
                ElseIf UNI = 1 Then
                    optPeso.Checked = True
                End If
                lblEjemploColor.Visible = True
                lblEjemploColor.BackColor = picImagen.BackColor
                picImagen.BackColor = Color.Transparent
                lblEjemploColor.BackColor = Color.Transparent
                picImagen.Tag = ""
                Dim cole As Color
                cole = Color.White
                ' The color is applied only when the cell is neither null nor empty. Otherwise the
                ' picture stays white, the Tag stays empty and the sample label stays visible.
                If Not IsDBNull(.Cells("Color").Value) Then
                    If (.Cells("Color").Value.ToString.Length > 0) Then
                        ' The stored value is read as an ARGB integer, and its alpha is then
                        ' forced to 255 so the color is always opaque. For example, 16711680 has
                        ' alpha 0 but is shown as solid red.
                        cole = Color.FromArgb(255, Color.FromArgb(.Cells("Color").Value))
                        lblEjemploColor.Visible = False
                        ' The raw stored value is kept in Tag, so the original integer is still
                        ' available apart from the displayed color.
                        picImagen.Tag = .Cells("Color").Value
                    End If
                End If
                picImagen.BackColor = cole
                lblPos.Text = IIf(IsDBNull(.Cells("Pos").Value), "0", .Cells("Pos").Value)
                bt_botonAnt.Visible = True
                bt_botonSig.Visible = True
                ' Position "0" is treated as the first place, so the previous-position button is
                ' hidden.
                If lblPos.Text = "0" Then
                    bt_botonAnt.Visible = False
                End If
                cmbUnidad.SelectedItem = IIf(IsDBNull(.Cells("Unidad_Venta").Value), "Sin unidad de medida", .Cells("Unidad_Venta").Value)
                princ.CargarCodigosBarras(cone, grid_Codigos, idRegistroProducto)
                CargarIngredientes()

                frPrecio.Visible = True
                frCaracteristicas.Visible = True
                frGrids.Visible = True
            End With
        End If
        ' Change tracking resumes only after every control has been filled.
        cambioscodigo = True
        codigo_conocido = ""
    End Sub

    Sub CargarIngredientes()
        Dim cadena As String
        ' The id is concatenated into the SQL, so this method depends on MostrarProducto having
        ' set idRegistroProducto first.
        cadena = "SELECT * FROM Ingredientes_Platos WHERE Id_Producto_Referencia=" & idRegistroProducto
        ' The grid is cleared before reading, so that switching products replaces the old rows
        ' instead of appending to them.
        gridIngredientes.Rows.Clear()
        Dim resu As DataTableReader
        resu = ConecEstable.ConsultaBD_DataTableReader(cadena)
        While resu.Read
            Dim IINs As Integer = gridIngredientes.Rows.Add
            ' Each value is written into the row that Rows.Add just appended, which is located as
            ' the last row of the grid.
            gridIngredientes.Rows(gridIngredientes.Rows.Count - 1).Cells("CodIng").Value = resu("CodigoIng")
            gridIngredientes.Rows(gridIngredientes.Rows.Count - 1).Cells("DesIng").Value = resu("Descripcion")
            gridIngredientes.Rows(gridIngredientes.Rows.Count - 1).Cells("Cantidad").Value = resu("Cantidad")
            gridIngredientes.Rows(gridIngredientes.Rows.Count - 1).Cells("IdReg").Value = resu("Id_Producto_Ingrediente")
        End While
    End Sub

    Sub CargarIngredientesDisponibles()
        Dim sq As String = "SELECT * FROM Productos"
        Dim adapter As OleDb.OleDbDataAdapter
        Dim dts As New DataSet

        ' The adapter opens and closes the connection cone itself while filling.
        adapter = New OleDb.OleDbDataAdapter(sq, cone)

        dts.Reset()
        Dim rowsAffected As Integer = adapter.Fill(dts, "ListaMasterProductos")
        ' Both the visible grid and dataListadoIngredientes point at the same table, and
        ' Filtrar_DataGridView filters through dataListadoIngredientes.
        gridIngDisponibles.DataSource = dts.Tables("ListaMasterProductos")
        dataListadoIngredientes.DataSource = gridIngDisponibles.DataSource
    End Sub

    ''' <summary>
    ''' This function returns 0 when nothing is bound yet, because Exit Function returns the Integer
    ''' default.
    ''' </summary>
    Function Filtrar_DataGridView(ByVal texto As String, ByVal campo As String, ByVal DataGridView As DataGridView) As Integer
        Dim filasFiltradas As Integer
        'Comprobamos que existe un origen de datos en el DataGridView, en caso de que utilicemos el propio DataGridView como origen de datos
        If dataListadoIngredientes.DataSource Is Nothing Then
            'Si no existe, salimos directamente de la función entregando el valor 0 que indica que no se ha filtrado ninguna fila.
            Exit Function
        End If
        ' Single quotes in the search text are doubled so they stay literal. For example, texto
        ' "O'Brien" with campo "Nombre" gives [Nombre] LIKE '%O''Brien%'. Empty text gives an
        ' empty filter, which shows all rows.
        Try
            'Creamos la variable CriterioFiltro, este valor será pasado a la propiedad Filter del origen de datos del DataGridView
            Dim CriterioFiltro As String = String.Empty
            'Si hay un texto a buscar obtenemos el criterio de filtro evaluando el contenido en el campo a buscar.
            If texto.Length > 0 Then CriterioFiltro = String.Format("[{0}] LIKE '%{1}%'", campo, Replace(texto, "'", "''"))
            'Pasamos el valor de CriterioFiltro a la propiedad filter del origen de datos del DataGridView
            dataListadoIngredientes.Filter = CriterioFiltro
            'Establecemos el origen de datos del DataGridView.
            DataGridView.DataSource = dataListadoIngredientes.DataSource

            'Una vez establecido el origen de datos el nuevo contenido del DataGridView será el resultado filtrado.
            'Para informar del numero de filas filtradas solo tendremos que obtener el número de filas de la vista del origen de datos, 
            'ya que esta vista será filtrada al aplicar la propiedad filter y por lo tanto contendrá solo las filas filtradas
            filasFiltradas = dataListadoIngredientes.Count
        Catch ex As Exception
            'Cualquier error informamos de él.
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try
        'Retornamos el número de filas filtradas por la función
        'si no se han filtrado filas la función retornará 0 o bien si hay un error en la ejecución de la función
        Return filasFiltradas
    End Function
#End Region

#Region "Acciones de grid"
    ''' <summary>
    ''' The file name is the form title with "Modificar Producto " removed, lowercased and given
    ''' ".ext". For example, "Modificar Producto Platos" becomes platos.ext in the startup folder,
    ''' which is opened with its associated program only if it exists.
    ''' </summary>
    Private Sub ConfiguraciónDeImpresoraToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If System.IO.File.Exists(Application.StartupPath + "\" + LCase(Replace(lblTitulo.Text, "Modificar Producto ", "")) + ".ext") = True Then
            Process.Start(Application.StartupPath + "\" + LCase(Replace(lblTitulo.Text, "Modificar Producto ", "")) + ".ext")
        End If
    End Sub

    Private Sub ConfiguraciónGeneralToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' The window is opened modeless and receives the same connection and context values as
        ' this form.
        Dim nueva As New ConfRegional.frm_Principal(cone, varemp, vardb, servid, predeter)
        nueva.Show()
    End Sub

    ''' <summary>
    ''' This handler moves one row forward and stops at the last row. For example, with 5 rows and
    ''' row 4 current, seg becomes 5 and is clamped to 4. With no current row it aims at row 1,
    ''' which a one-row grid clamps to 0.
    ''' </summary>
    Private Sub ProductoAnterior_Click(sender As Object, e As EventArgs)
        If grid_Productos.RowCount > 0 Then
            Dim seg As Long
            If grid_Productos.CurrentRow Is Nothing Then
                seg = 1
            Else
                seg = grid_Productos.CurrentRow.Index + 1
            End If
            If seg >= grid_Productos.Rows.Count Then seg = grid_Productos.Rows.Count - 1
            grid_Productos.ClearSelection()
            ' Setting CurrentCell is what changes CurrentRow, which MostrarProducto then reads.
            grid_Productos.CurrentCell = grid_Productos.Rows(seg).Cells("Codigo")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    ''' <summary>
    ''' This handler jumps straight to the last row.
    ''' </summary>
    Private Sub ProductoSiguiente_Click(sender As Object, e As EventArgs)
        If grid_Productos.RowCount > 0 Then
            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(grid_Productos.RowCount - 1).Cells("Codigo")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    ''' <summary>
    ''' This handler moves one row back and stops at row 0.
    ''' </summary>
    Private Sub ProductoAnterior2_Click(sender As Object, e As EventArgs)
        If grid_Productos.RowCount > 0 Then
            Dim ant As Long
            If grid_Productos.CurrentRow Is Nothing Then
                ant = 0
            Else
                ant = grid_Productos.CurrentRow.Index - 1
                If ant < 0 Then ant = 0
            End If
            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(ant).Cells("Codigo")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    ''' <summary>
    ''' This handler jumps straight to the first row.
    ''' </summary>
    Private Sub ProductoSiguiente2_Click(sender As Object, e As EventArgs)
        If grid_Productos.RowCount > 0 Then
            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(0).Cells("Codigo")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub grid_Productos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        Dim a As Long = e.RowIndex
        ' A header click reports RowIndex -1, so it falls back to the first row.
        If a < 0 Or a >= grid_Productos.Rows.Count Then
            a = 0
        End If
        grid_Productos.ClearSelection()
        grid_Productos.CurrentCell = grid_Productos.Rows(a).Cells("Codigo")
        grid_Productos.Refresh()
        MostrarProducto()
    End Sub

    Private Sub NuevoProducto_Click(sender As Object, e As EventArgs)
        ' A new product is started only while the item limit has not been reached. Otherwise a
        ' modal limit notice is shown.
        If Not controlLimite.ComprobarLimiteItems("ITEM_LIMITE") Then
            ' esNuevo enables the change tracking in txtcodigo_TextChanged.
            esNuevo = True
            lblMensajeEliminar.Visible = False
            Limpiar()
            ' The code box is passed to princ.darcodigo together with the connection and the
            ' record id.
            princ.darcodigo(ConecEstable, idRegistroProducto, txtcodigo)
            txtCodigoBarras.Visible = False
            Label5.Visible = False
            txtnombre.Focus()
            ' This marker is cleared again by MostrarProducto when an existing product is shown.
            codigo_conocido = "CODIGO_NUEVO"
        Else
            Dim aviso As New Avisos.frmAvisoLimite(cone, varemp, vardb, servid, predeter, "ITEM_LIMITE")
            aviso.ShowDialog()
        End If
    End Sub

    Private Sub Texto_GotFocus(sender As Object, e As EventArgs) Handles txtcodigo.GotFocus, txtBuscaNombre.GotFocus, txtBuscaCod.GotFocus
        ' sender is late-bound here, so each text box listed in Handles gets its BackColor set
        ' directly.
        sender.BackColor = confColores.ObtenerColor_Foco
    End Sub

    Private Sub Texto_LostFocus(sender As Object, e As EventArgs) Handles txtcodigo.LostFocus, txtBuscaNombre.LostFocus, txtBuscaCod.LostFocus
        sender.BackColor = confColores.ObtenercolorTextBox
    End Sub

    Private Sub txtcodigo_TextChanged(sender As Object, e As EventArgs) Handles txtcodigo.TextChanged
        If esNuevo Then
            ' Both flags are required: this is a new product, and the change does not come from
            ' MostrarProducto filling the form.
            If cambioscodigo Then
                ModoCambios()
                ' The price panel appears once the name and the code are non-empty and a section
                ' is selected.
                If txtnombre.Text.Length > 0 And txtcodigo.Text.Length > 0 And cbSeccion.SelectedIndex > -1 Then frPrecio.Visible = True
            End If
        End If
    End Sub

#End Region

End Class

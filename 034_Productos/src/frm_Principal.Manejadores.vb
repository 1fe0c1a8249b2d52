' Los manejadores de los controles de la ficha que el diseño declara y ningún código unía.
Partial Public Class frm_Principal

    Private Sub frm_Principal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frPrinc = Nothing
    End Sub

    ''' <summary>Terminada la primera carga, los cambios de los controles cuentan como edición (PrimeraCargaForm).</summary>
    Private Sub frm_Principal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PrimeraCargaForm = True
    End Sub

    ''' <summary>La unidad de medida muestra el precio por medida salvo para "Unidad", como en MostrarProducto.</summary>
    Private Sub cmbUnidad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUnidad.SelectedIndexChanged
        frPrecioXMedida.Visible = cmbUnidad.Text.ToLower <> "unidad"
        If PrimeraCargaForm Then
            If modEditNuevo Then
                ModoCambios()
            End If
        End If
    End Sub

    ''' <summary>La imagen del botón del TPV: guardar_datos copia el fichero de picImagenTPV.Tag a la carpeta de fotos.</summary>
    Private Sub picImagenTPV_Click(sender As Object, e As EventArgs) Handles picImagenTPV.Click
        Using dialogo As New OpenFileDialog With {.Filter = "Imágenes|*.jpg;*.jpeg;*.png;*.bmp;*.gif"}
            If dialogo.ShowDialog = DialogResult.OK Then
                picImagenTPV.Load(dialogo.FileName)
                picImagenTPV.Tag = dialogo.FileName
                If ModoEdicion Then ModoCambios()
            End If
        End Using
    End Sub

    Private Sub cmdQuitarImagen_Click(sender As Object, e As EventArgs) Handles cmdQuitarImagen.Click
        picImagenTPV.Image = Nothing
        picImagenTPV.Tag = ""
        If ModoEdicion Then ModoCambios()
    End Sub

    Private Sub lblEjemploColor_Click(sender As Object, e As EventArgs) Handles lblEjemploColor.Click
        picColorTPV_Click(picImagen, e)
    End Sub

    Private Sub txtNuevoCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtNuevoCodigo.LostFocus
        sender.BackColor = objColores.ObtenercolorTextBox
    End Sub

    ''' <summary>Pulsar un código de barras adicional pide confirmación y lo borra.</summary>
    Private Sub grid_Codigos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Codigos.CellClick
        If e.RowIndex < 0 OrElse e.RowIndex >= grid_Codigos.Rows.Count Then Exit Sub
        Dim codigo As String = CStr(grid_Codigos.Rows(e.RowIndex).Cells("codArticulo").Value)
        Dim v As New frmEliminarCBarras(conexion, New Point(Left + fr_NuevoCodigo.Left, Top + fr_NuevoCodigo.Top), fr_NuevoCodigo.Size, objRedimen, objColores, codigo)
        If v.ShowDialog() = DialogResult.OK Then
            objPrincp.EliminarCodigoBarras(objConexionBD, conexion, codigo, IdProducto, grid_Codigos, codigoAgregadoSeleccionado, modificandocodigoagregado)
        End If
    End Sub

    Private Sub cmdImprimirEtiqueta_Click(sender As Object, e As EventArgs) Handles cmdImprimirEtiqueta.Click
        Dim f As New CodigoBarras.frmImprimirProductos(conexion, DiscoPC, ProcPC, objRedimen, PantallaPC,
                                                       New Point(cmdImprimirEtiqueta.Left + cmdImprimirEtiqueta.Width + 10, Height - 24 - 330), New Size(350, 330), CInt(IdProducto))
        f.ShowDialog()
    End Sub
    Private Sub ImagenTitulo_Click(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        lblDll.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        lblDll.Visible = True
    End Sub

    ''' <summary>La etiqueta del precio por medida no hace nada al pulsarla.</summary>
    Private Sub Label35_Click(sender As Object, e As EventArgs) Handles Label35.Click
    End Sub

    ''' <summary>
    ''' Las columnas de prod que MostrarProducto lee y la consulta de la rejilla (Principal.cargarGridProductos) no trae
    ''' se añaden, ocultas, a la tabla de la rejilla cada vez que se carga.
    ''' </summary>
    Private Sub grid_Productos_DataSourceChanged(sender As Object, e As EventArgs) Handles grid_Productos.DataSourceChanged
        Dim tabla = TryCast(grid_Productos.DataSource, DataTable)
        If tabla Is Nothing OrElse Not tabla.Columns.Contains(COL_PROD_ID) OrElse tabla.Columns.Contains(COL_PROD_CODIGO) Then Exit Sub
        Dim ficha As New DataTable
        Using adaptador As New OleDbDataAdapter("SELECT codigo, codarticulo, SegundoImpuesto, Ci, MostrarComoRapido, TipoUnidad, SinDesc, Color, Pos, UnidadMedida, PrecioUnidadMedida, Entrada, Salida, GestionCNat FROM prod", conexion)
            adaptador.Fill(ficha)
        End Using
        For Each columna As DataColumn In ficha.Columns
            If Not tabla.Columns.Contains(columna.ColumnName) Then tabla.Columns.Add(columna.ColumnName, columna.DataType)
        Next
        For Each fila As DataRow In tabla.Rows
            For Each datos As DataRow In ficha.Select("codigo = " & CLng(fila(COL_PROD_ID)))
                For Each columna As DataColumn In ficha.Columns
                    fila(columna.ColumnName) = datos(columna)
                Next
            Next
        Next
        tabla.AcceptChanges()
        ' Enlazada de nuevo, la rejilla crea también sus columnas; cargarGridProductos oculta después las que no muestra.
        grid_Productos.DataSource = Nothing
        grid_Productos.DataSource = tabla
    End Sub
End Class

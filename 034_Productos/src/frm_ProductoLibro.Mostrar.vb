' Fills the book-product edit form from a row of grid_Productos and builds the touch panels used
' to pick a supplier. MostrarProducto copies each column of the chosen row into the form's
' controls, using a fixed default for every null column, then sets the colour swatch and picture
' and loads the product's barcodes through MostrarCodigosBarras. It clears
' mostrarProductoEnEdicion before filling the controls and sets it again afterwards.
' CargarProveedores reads the active suppliers and builds one panel per row with ConfigurarPanel,
' reusing the form field objpanel_Prov for each one. It then hands the whole list to
' panelProveedores.
Imports System.Data.OleDb
Imports Utilidades

Partial Public Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

    Public Sub MostrarProducto()
        mostrarProductoEnEdicion = False

        ' With an empty grid no control is touched and the previous values stay on screen, but the
        ' two flags at the end are still reset.
        If grid_Productos.RowCount > 0 Then

            Dim fila As DataGridViewRow = grid_Productos.Rows(IIf(grid_Productos.CurrentRow Is Nothing, 0, grid_Productos.CurrentRow.Index))

            idProductoActual = fila.Cells("Id").Value
            txtcodigo.Text = fila.Cells("Código").Value
            txtnombre.Text = IIf(IsDBNull(fila.Cells("Nombre").Value), "", fila.Cells("Nombre").Value)
            txtCodigoBarras.Text = IIf(IsDBNull(fila.Cells("IsbnLibro").Value), "", fila.Cells("IsbnLibro").Value)
            ' A null price shows the literal text "0,00" rather than an empty box.
            txtPrecio.Text = IIf(IsDBNull(fila.Cells("Precio").Value), "0,00", fila.Cells("Precio").Value)

            ' Every null lookup column in this block selects the item whose value is 1 in its
            ' combo box.
            cbSeccion.SelectedValue = IIf(IsDBNull(fila.Cells("Sección").Value), 1, fila.Cells("Sección").Value)

            cbTemporada.SelectedValue = IIf(IsDBNull(fila.Cells("Temporada").Value), 1, fila.Cells("Temporada").Value)

            cbAutor.SelectedValue = IIf(IsDBNull(fila.Cells("Autor").Value), 1, fila.Cells("Autor").Value)

            cbEditorial.SelectedValue = IIf(IsDBNull(fila.Cells("Editorial").Value), 1, fila.Cells("Editorial").Value)

            cbLengua.SelectedValue = IIf(IsDBNull(fila.Cells("Lengua").Value), 1, fila.Cells("Lengua").Value)

            cbGenero.SelectedValue = IIf(IsDBNull(fila.Cells("Género").Value), 1, fila.Cells("Género").Value)

            txtIsbn.Text = IIf(IsDBNull(fila.Cells("Is.Isbn").Value), "", fila.Cells("Is.Isbn").Value)
            txtUbicacion.Text = IIf(IsDBNull(fila.Cells("Is.Ubicacion").Value), "", fila.Cells("Is.Ubicacion").Value)
            txtNroPag.Text = IIf(IsDBNull(fila.Cells("Nro.Pág.").Value), "", fila.Cells("Nro.Pág.").Value)
            txtEncuadernacion.Text = IIf(IsDBNull(fila.Cells("Encuadernación").Value), "", fila.Cells("Encuadernación").Value)

            txtSinopsis.Text = IIf(IsDBNull(fila.Cells("Nota").Value), "", fila.Cells("Nota").Value)
            cbProveedor.SelectedValue = IIf(IsDBNull(fila.Cells("Proveedor").Value), 1, fila.Cells("Proveedor").Value)

            txtImpuesto.Text = IIf(IsDBNull(fila.Cells("Imp").Value), "", fila.Cells("Imp").Value)
            txtSegundoImpuesto.Text = IIf(IsDBNull(fila.Cells("Imp2").Value), "", fila.Cells("Imp2").Value)

            ' The If operator short-circuits, so FormatNumber is never called on DBNull. A cost of
            ' 12.5 is shown with two decimals, and the regional settings choose the separator.
            txtCoste.Text = If(IsDBNull(fila.Cells("Precio Costo").Value), "", FormatNumber(fila.Cells("Precio Costo").Value, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            txtmargen.Text = If(IsDBNull(fila.Cells("Margen").Value), "", FormatNumber(fila.Cells("Margen").Value, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

            txtEntrada.Text = IIf(IsDBNull(fila.Cells("Entrada").Value), "", fila.Cells("Entrada").Value)
            txtSalida.Text = IIf(IsDBNull(fila.Cells("Salida").Value), "", fila.Cells("Salida").Value)
            txtStockMinimo.Text = IIf(IsDBNull(fila.Cells("Stock Mínimo").Value), "", fila.Cells("Stock Mínimo").Value)
            txtStock.Text = IIf(IsDBNull(fila.Cells("Stock").Value), "", fila.Cells("Stock").Value)

            txtStock.ReadOnly = True
            ' quita la posibilidad de modificar manualmente el Stock

            txtCI.Text = IIf(IsDBNull(fila.Cells("CI").Value), "", fila.Cells("CI").Value)
            chMostrarEnCaja.Checked = fila.Cells("Mostrar En Caja").Value
            txtCodProveedor.Text = IIf(IsDBNull(fila.Cells("Código del proveedor").Value), "", fila.Cells("Código del proveedor").Value)

            Dim Tipo As Integer = IIf(IsDBNull(fila.Cells("Tipo").Value), 0, fila.Cells("Tipo").Value)

            ' Starts with no colour: the swatch is transparent and the sample label is shown with
            ' the same background.
            picColor.BackColor = Color.Transparent
            lblEjemploColor.Visible = True
            lblEjemploColor.BackColor = picColor.BackColor

            ' Clears the swatch's Tag so nothing is carried over from the previous product.
            picColor.Tag = ""

            ' The stored colour is an ARGB integer, and FromArgb(255, …) forces it opaque. For
            ' example, 16711680 (alpha 0) becomes solid red. The sample label is hidden only when
            ' a non-empty colour exists.
            If Not IsDBNull(fila.Cells("Color").Value) Then
                If fila.Cells("Color").Value.ToString.Length > 0 Then
                    picColor.BackColor = Color.FromArgb(255, Color.FromArgb(fila.Cells("Color").Value))
                    lblEjemploColor.Visible = False
                End If
            End If

            ' The picture and its Tag are reset first, so a product without an image does not keep
            ' the last one shown.
            picImagen.Image = Nothing
            picImagen.Tag = ""

            If Not IsDBNull(fila.Cells("Nombre de imagen").Value) Then
                If fila.Cells("Nombre de imagen").Value.ToString.Length > 0 Then
                    ' If loading fails, for example because the file is missing, execution carries
                    ' on. The Tag is then still set to the full path even though no image was
                    ' shown.
                    On Error Resume Next
                    picImagen.Load(Application.StartupPath & "\Imagenes\Productos\" & fila.Cells("Nombre de imagen").Value.ToString)
                    picImagen.Tag = Application.StartupPath & "\Imagenes\Productos\" & fila.Cells("Nombre de imagen").Value.ToString
                    ' Restores normal error handling for the rest of the method.
                    On Error GoTo 0
                End If
            End If

            ' Keeps the bare file name, without the folder, or "" when the column is null.
            nombreImagen = IIf(IsDBNull(fila.Cells("Nombre de imagen").Value), "", fila.Cells("Nombre de imagen").Value)
            ' Fills grid_Codigos with the barcodes of the product whose Id was read from the row.
            Call MostrarCodigosBarras(Conexion, grid_Codigos, idProductoActual)
        End If

        mostrarProductoEnEdicion = True
        ultimoCodigoBuscado = "" ' para que siempre tome en cuenta el nuevo valor en txtCodigo

    End Sub

    ''' <summary>
    ''' Completa los valores de un panel (preferentemente tactil) pasado por referencia
    ''' </summary>
    ''' <param name="objPanel">Panel que se quiere modificar. Se debe declarar antes de invocar a este metodo.</param>
    ''' <param name="colorFondo">Color de fondo que debe tener el panel</param>
    ''' <param name="textoPanel">Texto que se mostrara en el panel</param>
    ''' <param name="strTextoLibre">Texto libre para el panel (No lo muestra despues del refresh, solo para consultas)</param>
    ''' <param name="valorPanel">Valor asociado al panel</param>
    Private Sub ConfigurarPanel(ByRef objPanel As PanelTactil.ObjetoPanel,
                             ByVal colorFondo As Color,
                             ByVal textoPanel As String,
                             ByVal strTextoLibre As String,
                             ByVal valorPanel As Object)

        ' The ByRef argument is replaced by a new instance, so the caller's variable points to a
        ' fresh panel after each call. This is what lets CargarProveedores reuse one field for
        ' every panel.
        objPanel = New PanelTactil.ObjetoPanel

        With objPanel
            .VisibleLabel = False
            .ColorBoton = colorFondo
            .AlineacionTextoLabel = ContentAlignment.MiddleCenter
            ' The text colour follows the form's title label rather than a fixed colour.
            .ColorLetraLabel = lblTitulo.ForeColor
            .ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            .FuenteTextoBoton = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
            .TextoBoton = textoPanel
            .ColorMarcoBoton = configuracionColores.ObtenerColor_MarcoBoton
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .Valor = valorPanel
        End With

    End Sub

    Public Sub CargarProveedores()
        ' Index 0 is taken by the "Sin Proveedor" panel, so supplier fallback colours start at 1
        ' and cycle through 1, 2, 3, 0. The counter rises for every supplier, so the fifth
        ' supplier without a stored colour gets 5 Mod 4 = 1.
        Dim indice As Integer = 1
        Dim paneles As New List(Of Object)
        Dim LecutraTabla As DataTableReader
        ' Only active suppliers are read, sorted by name, which sets the panel order.
        LecutraTabla = accesoDatos.ConsultaBD_DataTableReader("Select * From Proveedor Where Activo = True Order By Nombre")

        Dim colorPanel As Color
        ' The first panel always stands for "no supplier" and carries Nothing as its value.
        ConfigurarPanel(objpanel_Prov, ObtenerColorPanel(0), "Sin Proveedor", "", Nothing)
        AddHandler objpanel_Prov.ClickBoton, AddressOf Proveedor_ClickBoton
        paneles.Add(objpanel_Prov)

        While LecutraTabla.Read
            Dim Proveedor As Principal.Proveedor
            If LecutraTabla("Color").ToString.Length > 0 Then
                colorPanel = Color.FromArgb(255, Color.FromArgb(LecutraTabla("Color")))
            Else
                colorPanel = ObtenerColorPanel(indice Mod 4)
            End If
            ' This Proveedor object becomes the panel's Valor, so Proveedor_ClickBoton can reach
            ' the supplier's data from the clicked panel.
            Proveedor = New Principal.Proveedor(LecutraTabla("Id").ToString, LecutraTabla("Nombre").ToString, LecutraTabla("Nombre de imagen").ToString, LecutraTabla("Color 2").ToString, LecutraTabla("Código").ToString)

            ConfigurarPanel(objpanel_Prov, colorPanel, LecutraTabla("Nombre"), "", Proveedor)
            AddHandler objpanel_Prov.ClickBoton, AddressOf Proveedor_ClickBoton
            paneles.Add(objpanel_Prov)
            indice += 1
        End While

        ' The list reaches the control in the order built above: "Sin Proveedor" first, then the
        ' suppliers by name.
        panelProveedores.MostrarLista(paneles)

    End Sub

End Class

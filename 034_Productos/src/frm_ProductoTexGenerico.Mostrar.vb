' Fills the product form's edit controls from the selected row of the product grid, and builds
' touch-panel buttons for filtering by supplier and by section. MostrarProducto copies one grid
' row into text boxes, combos, a color swatch and an image, using defaults for database nulls, and
' lowers mostrandoProducto while it does so. CargarProveedores and CargarSecciones read their
' tables and build one button per record through CrearObjetoPanel, colored from the record or from
' the Color_Numero rotation. Each button's Valor carries the record object, and ClickFiltro reads
' it back to filter the product grid by supplier code.
Imports Utilidades.Varios
Imports Utilidades.Formularios
Imports Utilidades.Formularios.EventosObjeto
Imports Utilidades.EventosRaton

Partial Public Class frm_ProductoTexGenerico
    Inherits System.Windows.Forms.Form

    Public Sub MostrarProducto()
        ' The flag stays False while the controls are filled and is set back to True at the end,
        ' even when the grid has no rows.
        mostrandoProducto = False
        If grid_Productos.RowCount > 0 Then
            ' With no current row, index 0 is used, so the first row is shown.
            Dim fila = grid_Productos.Rows(CInt(If(grid_Productos.CurrentRow Is Nothing, 0L, grid_Productos.CurrentRow.Index)))

            idProducto = CType(fila.Cells("_Id").Value, Long)
            txtcodigo.Text = fila.Cells("Codigo").Value

            ' IIf evaluates both branches; a DBNull cell becomes an empty string for text fields
            ' and "0" for numeric ones.
            txtnombre.Text = IIf(IsDBNull(fila.Cells("Nombre").Value), "", fila.Cells("Nombre").Value)
            txtCodigoBarras.Text = IIf(IsDBNull(fila.Cells("Código de barras").Value), "", fila.Cells("Código de barras").Value)
            txtPrecio.Text = IIf(IsDBNull(fila.Cells("Precio").Value), "0", fila.Cells("Precio").Value)

            cbSeccion.SelectedValue = IIf(IsDBNull(fila.Cells("Seccion").Value), "0", fila.Cells("Seccion").Value)
            ' ToUpper makes the table-name check case-insensitive; for other tables the season
            ' combo keeps whatever value it had.
            If nombreTabla.ToUpper.Contains("PRENDAS") Or nombreTabla.ToUpper.Contains("TEXTIL") Or nombreTabla.ToUpper.Contains("JOYAS") Then cbTemporada.SelectedValue = IIf(IsDBNull(fila.Cells("Temporada").Value), "0", fila.Cells("Temporada").Value)
            cbProveedor.SelectedValue = IIf(IsDBNull(fila.Cells("Proveedor").Value), "0", fila.Cells("Proveedor").Value)
            cbMarca.SelectedValue = IIf(IsDBNull(fila.Cells("Marca").Value), "0", fila.Cells("Marca").Value)

            txtImpuesto.Text = IIf(IsDBNull(fila.Cells("IVA").Value), "0", fila.Cells("IVA").Value)
            txtSegundoImpuesto.Text = IIf(IsDBNull(fila.Cells("2º Impuesto").Value), "0", fila.Cells("2º Impuesto").Value)

            ' Cost and margin are rounded to numeroDecimales places; with 2, a stored 3.5 shows as
            ' 3.50 in the current locale's format.
            txtCoste.Text = FormatNumber(IIf(IsDBNull(fila.Cells("Coste").Value), "0", fila.Cells("Coste").Value), numeroDecimales)
            txtmargen.Text = FormatNumber(IIf(IsDBNull(fila.Cells("Margen").Value), "0", fila.Cells("Margen").Value), numeroDecimales)
            txtEntrada.Text = IIf(IsDBNull(fila.Cells("Entrada").Value), "0", fila.Cells("Entrada").Value)
            txtSalida.Text = IIf(IsDBNull(fila.Cells("Salida").Value), "0", fila.Cells("Salida").Value)

            txtStockMinimo.Text = IIf(IsDBNull(fila.Cells("Stock Mínimo").Value), "0", fila.Cells("Stock Mínimo").Value)
            txtStock.Text = IIf(IsDBNull(fila.Cells("Stock").Value), "0", fila.Cells("Stock").Value) : txtStock.ReadOnly = True
            txtCI.Text = IIf(IsDBNull(fila.Cells("CI").Value), "0", fila.Cells("CI").Value)

            ' This cell is assigned without a DBNull check, unlike the fields around it.
            chMostrarEnCaja.Checked = fila.Cells("Mostrar en caja").Value
            txtCodProveedor.Text = IIf(IsDBNull(fila.Cells("CodProveedor").Value), "", fila.Cells("CodProveedor").Value)
            Dim colorProducto As Integer = CInt(IIf(IsDBNull(fila.Cells("Color").Value), "0", fila.Cells("Color").Value))

            ' The swatch is reset to transparent with the sample label visible. A stored color is
            ' applied only when "Codigo Color" is non-empty, and the label is then hidden.
            ' FromArgb(255, …) forces the stored integer color to full opacity.
            picColor.BackColor = Color.Transparent
            lblEjemploColor.Visible = True
            lblEjemploColor.BackColor = picColor.BackColor
            picColor.Tag = ""
            If Not IsDBNull(fila.Cells("Codigo Color").Value) Then
                If fila.Cells("Codigo Color").Value.ToString.Length > 0 Then
                    picColor.BackColor = Color.FromArgb(255, Color.FromArgb(fila.Cells("Color").Value))
                    lblEjemploColor.Visible = False
                End If
            End If

            ' The image is cleared first, so a product without one shows nothing. On Error Resume
            ' Next lets a failed load pass silently, and the Tag still receives the full path. On
            ' Error GoTo 0 restores normal error handling afterwards.
            picImagen.Image = Nothing
            picImagen.Tag = ""
            If Not IsDBNull(fila.Cells("Imagen").Value) Then
                If fila.Cells("Imagen").Value.ToString.Length > 0 Then
                    On Error Resume Next
                    picImagen.Load(Application.StartupPath & "\Imágenes\Productos\" & fila.Cells("Imagen").Value.ToString)
                    picImagen.Tag = Application.StartupPath & "\Imágenes\Productos\" & fila.Cells("Imagen").Value.ToString
                    On Error GoTo 0
                End If
            End If

            Titulo = CStr(IIf(IsDBNull(fila.Cells("Titulo").Value), "", fila.Cells("Titulo").Value))
            ' Refreshes the barcode grid with the codes linked to the product id read above.
            cPrincipal.CargarCodigosBarras(cnMy, grid_Codigos, idProducto)
            fila = Nothing
        End If
        mostrandoProducto = True : cCodigoAModificar = ""

    End Sub

    ''' <summary>
    ''' ByRef replaces the caller's variable with a new button. The label is hidden, the image is
    ''' stretched, the frame color comes from _Colorear, and the button is anchored on all sides.
    ''' Valor holds the record object that the click handlers read.
    ''' </summary>
    Private  Sub CrearObjetoPanel(ByRef obj As PanelTactil.ObjetoPanel, ColorBoton As Color, TextoBoton As String, Nombre As String, Valor As Object)
        obj = New PanelTactil.ObjetoPanel
        obj.VisibleLabel = False
        obj.ColorBoton = ColorBoton
        obj.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        obj.ColorLetraLabel = lblTitulo.ForeColor
        obj.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        obj.FuenteTextoBoton = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
        obj.TextoBoton = TextoBoton
        obj.ColorMarcoBoton = _Colorear.ObtenerColor_MarcoBoton
        obj.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        obj.Valor = Valor
    End Sub

    Public  Sub CargarProveedores()
        Dim cont As Integer = 1
        Dim lista As New List(Of Object)
        Dim dr As DataTableReader = cFunciones.ConsultaBD_DataTableReader("select * from Proveedores")
        Dim col As Color
        ' The first button's Valor is Nothing, and ClickFiltro treats that as "no filter".
        CrearObjetoPanel(objpanel_Prov, Color_Numero(0), "Todos los proveedores", "", Nothing)
        AddHandler objpanel_Prov.ClickBoton, AddressOf ClickFiltro
        lista.Add(objpanel_Prov)
        Do While dr.Read = True
            ' Without a stored color, the rotation is used from cont Mod 4. Because cont starts at
            ' 1, the first three suppliers get Khaki, Coral and Beige, and the fourth gets
            ' Aquamarine.
            If dr("Color").ToString.Length > 0 Then
                col = Color.FromArgb(255, Color.FromArgb(dr("Color")))
            Else
                col = Color_Numero(cont Mod 4)
            End If
            Dim objProveedor As New Principal.Proveedor(dr("_Id").ToString, dr("Nombre").ToString, dr("Imagen").ToString, dr("Codigo Color").ToString, dr("Codigo").ToString)

            ' Each call overwrites objpanel_Prov, so the list keeps every button while the field
            ' ends up holding the last one.
            CrearObjetoPanel(objpanel_Prov, col, dr("Nombre"), "", objProveedor)
            AddHandler objpanel_Prov.ClickBoton, AddressOf ClickFiltro
            lista.Add(objpanel_Prov)
            cont += 1
        Loop
        panelProveedores.MostrarLista(lista)
    End Sub

    Public  Sub CargarSecciones()
        Dim cont As Integer = 1
        Dim lista As New List(Of Object)
        Dim dr As DataTableReader = cFunciones.ConsultaBD_DataTableReader("select * from Secciones")
        Dim col As Color
        ' The "all sections" button is wired to ClickFiltro, while each section button is wired to
        ' ClickFiltroSeccion.
        CrearObjetoPanel(objpanel_Secc, Color_Numero(0), "Todas las secciones", "", Nothing)
        AddHandler objpanel_Secc.ClickBoton, AddressOf ClickFiltro
        lista.Add(objpanel_Secc)
        Do While dr.Read = True
            If dr("Color").ToString.Length > 0 Then
                col = Color.FromArgb(255, Color.FromArgb(dr("Color")))
            Else
                col = Color_Numero(cont Mod 4)
            End If
            Dim objSeccion As New Principal.Seccion(dr("_Id").ToString, dr("Nombre").ToString, dr("Imagen").ToString, dr("Codigo Color").ToString, dr("Codigo").ToString)
            CrearObjetoPanel(objpanel_Secc, col, dr("Nombre"), "", objSeccion)
            AddHandler objpanel_Secc.ClickBoton, AddressOf ClickFiltroSeccion
            lista.Add(objpanel_Secc)
            cont += 1
        Loop
        panelSecciones.MostrarLista(lista)

    End Sub

    ''' <summary>
    ''' Maps 0–3 to the rotation colors. Any other value returns the default Color structure.
    ''' Assigning to the function name in Case 0 returns the same way Return would.
    ''' </summary>
    Private Function Color_Numero(cont As Object) As Color
        Select Case cont
            Case 0
                Color_Numero = Color.Aquamarine
            Case 1
                Return Color.Khaki
            Case 2
                Return Color.Coral
            Case 3
                Return Color.Beige
        End Select
    End Function

    ''' <summary>
    ''' e is the clicked ObjetoPanel. A Nothing Valor clears the filter label and uses code "0".
    ''' Otherwise the supplier's code is used, and its name is shown in lblFiltro.
    ''' </summary>
    Private Sub ClickFiltro(sender As Object, e As Object)
        Dim obj As New PanelTactil.ObjetoPanel
        obj = CType(e, PanelTactil.ObjetoPanel)
        Dim codigo As String
        If obj.Valor Is Nothing Then
            codigo = "0" : lblFiltro.Text = ""
        Else
            Dim contact As Principal.Proveedor = CType(obj.Valor, Principal.Proveedor)
            codigo = contact.codigo
            lblFiltro.Text = contact.nombre
        End If
        ' Passes "0" together with the chosen code, the row counter and the product grid to the
        ' shared filter routine in cPrincipal.
        Dim filasFiltradas As Integer = cPrincipal.Filtrar_DataGridView("0", codigo, contadorFilasFiltradas, grid_Productos)
    End Sub
End Class

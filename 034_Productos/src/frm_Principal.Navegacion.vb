' Shows the product selected in grid_Productos in the form's edit controls and moves that
' selection with first, previous, next and last buttons; it also opens help and the regional
' configuration form. Each navigation handler works out a row index, limits it to the grid's
' bounds, makes that row current through its name cell, refreshes the grid and then calls
' MostrarProducto. MostrarProducto reads that current row cell by cell and puts a default in place
' of each DBNull value. It sets bIrAProducto to False before filling the controls and back to True
' at the end, then empties sIDProdOriginal.
Imports Productos.Codigos
Imports Utilidades
Imports Utilidades.Conversiones
Imports Utilidades.Formularios
Imports Utilidades.Mensajes

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the edit controls from the grid's current row, then loads that product's barcodes and,
    ''' when bUtilizaCostaRica is set, extra fields read from the database.
    ''' </summary>
    Public Sub MostrarProducto()
        Dim Lin As Long

        bIrAProducto = False
        BorrarProducto()
        ' With no current row, row 0 is used; the Rows.Count test below keeps an empty grid from
        ' being indexed.
        If grid_Productos.CurrentRow Is Nothing Then
            Lin = 0
        Else
            Lin = grid_Productos.CurrentRow.Index
        End If
        If grid_Productos.Rows.Count > 0 Then
            With grid_Productos.Rows(Lin)
                IdProducto = .Cells(COL_PROD_ID).Value
                txtcodigo.Text = .Cells(COL_PROD_CODIGO).Value
                txtnombre.Text = IIf(IsDBNull(.Cells(COL_PROD_NOMBRE).Value), "", .Cells(COL_PROD_NOMBRE).Value)
                txtCodigoBarras.Text = IIf(IsDBNull(.Cells(COL_PROD_COD_BARRAS).Value), "", .Cells(COL_PROD_COD_BARRAS).Value)
                ' Money-like fields are formatted to iNumDecimales places, and a null becomes "0";
                ' with two decimals that shows as 0.00 or 0,00 depending on the culture.
                txtPrecio.Text = FormatNumber(IIf(IsDBNull(.Cells(COL_PROD_PRECIO).Value), "0", .Cells(COL_PROD_PRECIO).Value), iNumDecimales)
                cbSeccion.SelectedValue = IIf(IsDBNull(.Cells(COL_PROD_SECCION).Value), "0", .Cells(COL_PROD_SECCION).Value)
                cbProveedor.SelectedValue = IIf(IsDBNull(.Cells(COL_PROD_PROVEEDOR).Value), "0", .Cells(COL_PROD_PROVEEDOR).Value)
                txtImpuesto.Text = FormatNumber(IIf(IsDBNull(.Cells(COL_PROD_IMPUESTOS).Value), "0", .Cells(COL_PROD_IMPUESTOS).Value), iNumDecimales)
                ' The second tax, entries, exits, stock figures and CI are shown as stored,
                ' without decimal formatting.
                txtSegundoImpuesto.Text = IIf(IsDBNull(.Cells(COL_PROD_SEGUNDO_IMPUESTO).Value), "0", .Cells(COL_PROD_SEGUNDO_IMPUESTO).Value)
                txtCoste.Text = FormatNumber(IIf(IsDBNull(.Cells(COL_PROD_COSTE).Value), "0", .Cells(COL_PROD_COSTE).Value), iNumDecimales)
                txtmargen.Text = FormatNumber(IIf(IsDBNull(.Cells(COL_PROD_MARGEN).Value), "0", .Cells(COL_PROD_MARGEN).Value), iNumDecimales)
                txtEntrada.Text = IIf(IsDBNull(.Cells(COL_PROD_ENTRADA).Value), "0", .Cells(COL_PROD_ENTRADA).Value)
                txtSalida.Text = IIf(IsDBNull(.Cells(COL_PROD_SALIDA).Value), "0", .Cells(COL_PROD_SALIDA).Value)
                txtStockMinimo.Text = IIf(IsDBNull(.Cells(COL_PROD_STOCK_MINIMO).Value), "0", .Cells(COL_PROD_STOCK_MINIMO).Value)
                txtStock.Text = IIf(IsDBNull(.Cells(COL_PROD_STOCK).Value), "0", .Cells(COL_PROD_STOCK).Value)
                txtCI.Text = IIf(IsDBNull(.Cells(COL_PROD_CI).Value), "0", .Cells(COL_PROD_CI).Value)
                chMostrarEnCaja.Checked = .Cells(COL_PROD_MOSTRAR_EN_CAJA).Value
                picImagenTPV.Image = Nothing
                picImagenTPV.Tag = ""
                If Not IsDBNull(.Cells(COL_PROD_IMAGEN_TPV).Value) Then
                    If .Cells(COL_PROD_IMAGEN_TPV).Value.ToString.Length > 0 Then
                        ' Errors while loading the image file are ignored, so the rest of the
                        ' product still displays; the Tag line still runs, and On Error GoTo 0
                        ' restores normal error handling.
                        On Error Resume Next
                        picImagenTPV.Load(Application.StartupPath & CARPETA_IMAGENES_TPV & .Cells(COL_PROD_IMAGEN_TPV).Value.ToString)
                        picImagenTPV.Tag = Application.StartupPath & CARPETA_IMAGENES_TPV & .Cells(COL_PROD_IMAGEN_TPV).Value.ToString
                        On Error GoTo 0
                    End If
                End If

                Dim piMedida As Integer
                ' A null measure counts as 0 and selects units; any value other than 0 or 1 leaves
                ' both option buttons as they were.
                piMedida = IIf(IsDBNull(.Cells(COL_PROD_MEDIDA).Value), "0", .Cells(COL_PROD_MEDIDA).Value)
                Select Case piMedida
                    Case 0
                        optUnidades.Checked = True
                    Case 1
                        optPeso.Checked = True
                End Select

                ' Values outside 0 to 2 change none of the three option buttons.
                Select Case .Cells(COL_PROD_MOSTRAR_EN).Value
                    Case 0
                        optV.Checked = True
                    Case 1
                        optI.Checked = True
                    Case 2
                        optA.Checked = True
                End Select

                Dim ColorImg As System.Drawing.Color

                ' The colour preview is reset before each product, and white is the default colour
                ' when no image value is stored.
                lblEjemploColor.Visible = True
                lblEjemploColor.BackColor = picImagen.BackColor
                picImagen.Image = Nothing
                picImagen.BackColor = Color.Transparent
                lblEjemploColor.BackColor = Color.Transparent
                picImagen.Tag = ""
                ColorImg = Color.White

                If Not IsDBNull(.Cells(COL_PROD_IMAGEN_BD).Value) Then
                    If .Cells(COL_PROD_IMAGEN_BD).Value.ToString.Length > 0 Then
                        ' The stored colour is forced to full opacity, so a stored value whose
                        ' alpha is 0 still paints a solid colour.
                        ColorImg = Color.FromArgb(255, Color.FromArgb(.Cells(COL_PROD_COLOR).Value))
                        lblEjemploColor.Visible = False
                    End If
                End If
                ' While frTPV is visible, the colour and the image value go to the TPV preview;
                ' otherwise only picImagen gets the colour.
                If frTPV.Visible Then
                    picColorTPV.BackColor = ColorImg
                    picColorTPV.Tag = .Cells(COL_PROD_IMAGEN_BD).Value
                Else
                    picImagen.BackColor = ColorImg
                End If

                lblPos.Text = IIf(IsDBNull(.Cells(COL_PROD_POS).Value), "0", .Cells(COL_PROD_POS).Value)

                sGestioneCNat = IIf(IsDBNull(.Cells(COL_PROD_GESTION_C_NAT).Value), "", .Cells(COL_PROD_GESTION_C_NAT).Value)

                If bUtilizaGestionPorProductoUnidad Then
                    cmbUnidad.SelectedItem = IIf(IsDBNull(.Cells(COL_PROD_UNIDAD_MEDIDA).Value), "Unidad", .Cells(COL_PROD_UNIDAD_MEDIDA).Value)
                    txtPrecioXMedida.Text = FormatNumber(IIf(IsDBNull(.Cells(COL_PROD_PRECIO_MEDIDA).Value), "0", .Cells(COL_PROD_PRECIO_MEDIDA).Value), iNumDecimales)
                    ' The label drops the last character of the unit name, so "Kilos" gives
                    ' "Precio por 1 Kilo".
                    lblPrecioXMedida.Text = "Precio por 1 " & cmbUnidad.Text.Substring(0, cmbUnidad.Text.Length - 1)
                    ' The comparison ignores case; only the plain unit hides the price-per-measure
                    ' frame.
                    If cmbUnidad.Text.ToLower = "unidad" Then
                        frPrecioXMedida.Visible = False
                    Else
                        frPrecioXMedida.Visible = True
                    End If
                End If

                oPrincipal.CargarCodigosBarras(cn, grid_Codigos, IdProducto)
            End With

            If bUtilizaCostaRica Then
                ' The Costa Rica fields are read from the product row with this id, each with a
                ' default when null; the reader is closed once they are set.
                Dim sSql As String = "SELECT * FROM " & Tablas0100.PRODUCTOS & " WHERE id = " & IdProducto
                Dim dtrConsulta As DataTableReader = ConsultaBD_DataTableReader(sSql)

                If dtrConsulta.Read Then
                    cmbTipoProdCR.Text = IIf(IsDBNull(dtrConsulta(PRODUCTOS_CR._TIPO_PROD)), "Bienes", dtrConsulta(PRODUCTOS_CR._TIPO_PROD))
                    cmbCodImpCR.Text = IIf(IsDBNull(dtrConsulta(PRODUCTOS_CR._COD_IMP)), "Traslado de mercancías gravadas", dtrConsulta(PRODUCTOS_CR._COD_IMP))
                    txtCodCabys.Text = IIf(IsDBNull(dtrConsulta(PRODUCTOS_CR._COD_CABYS)), "", dtrConsulta(PRODUCTOS_CR._COD_CABYS))
                    cmbCodTarifaImpuesto.Text = IIf(IsDBNull(dtrConsulta(PRODUCTOS_CR._COD_TARIFA_IMP)), "Exento", dtrConsulta(PRODUCTOS_CR._COD_TARIFA_IMP))
                End If
                dtrConsulta.Close()
            End If
        End If
        ' This is restored only after every control has been filled, so code that checks the flag
        ' sees False while loading is in progress.
        bIrAProducto = True
        sIDProdOriginal = ""
    End Sub

    Private Sub cmd_Ayuda_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Ayuda.Click
        Dim sCaptuloAyuda As String
        sCaptuloAyuda = ""
        ' Only the CAST language gets a help chapter; other languages pass an empty chapter name.
        If Idioma = "CAST" Then
            sCaptuloAyuda = "04_PREINSTALACION_ALMACEN_PRODUCTOS.htm"
        End If
        ' The help file name is the form title with CODIGO_MENSAJE_TITULO2 removed, lowercased,
        ' and EXTENSION_AYUDA appended.
        oConfig.AbrirAyuda(sCaptuloAyuda, Application.StartupPath & CARPETAAYUDA & LCase(Replace(lblTitulo.Text, CODIGO_MENSAJE_TITULO2, "")) & EXTENSION_AYUDA)
    End Sub

    Private Sub Bandera_Click(sender As System.Object, e As System.EventArgs) Handles Bandera.Click
        ' The regional configuration form is shown without blocking and receives the open
        ' connection and the PC values.
        Dim frmConfigurarBilletes As New ConfiguracionRegional.frmPrincipal(cn, DiscoPC, ProcPC, PantallaPC)
        frmConfigurarBilletes.Show()
    End Sub

    Private Sub cmdSiguiente_Click(sender As System.Object, e As System.EventArgs) Handles cmdSiguiente.Click
        If grid_Productos.RowCount > 0 Then
            Dim Lin As Long
            If grid_Productos.CurrentRow Is Nothing Then
                ' With no current row, the next row is taken to be row 1.
                Lin = 1
            Else
                Lin = grid_Productos.CurrentRow.Index + 1
            End If
            ' Moving past the end stays on the last row: with 5 rows and row 4 current, Lin
            ' becomes 5 and is limited to 4.
            If Lin >= grid_Productos.Rows.Count Then Lin = grid_Productos.Rows.Count - 1
            grid_Productos.ClearSelection()
            ' Setting CurrentCell changes the current row, and MostrarProducto reads that row to
            ' fill the form.
            grid_Productos.CurrentCell = grid_Productos.Rows(Lin).Cells(COL_PROD_NOMBRE)
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub cmdUltimo_Click(sender As System.Object, e As System.EventArgs) Handles cmdUltimo.Click
        If grid_Productos.RowCount > 0 Then
            grid_Productos.ClearSelection()
            ' The last row is RowCount - 1, since the rows are numbered from 0.
            grid_Productos.CurrentCell = grid_Productos.Rows(grid_Productos.RowCount - 1).Cells(COL_PROD_NOMBRE)
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub cmdAnterior_Click(sender As System.Object, e As System.EventArgs) Handles cmdAnterior.Click
        If grid_Productos.RowCount > 0 Then
            Dim Lin As Long
            If grid_Productos.CurrentRow Is Nothing Then
                Lin = 0
            Else
                Lin = grid_Productos.CurrentRow.Index - 1
                ' Moving back from row 0 stays on row 0 and shows that product again.
                If Lin < 0 Then Lin = 0
            End If
            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(Lin).Cells(COL_PROD_NOMBRE)
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub cmdPrimero_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrimero.Click
        If grid_Productos.RowCount > 0 Then
            grid_Productos.ClearSelection()
            ' The first product is row 0, selected through its name cell like the other buttons.
            grid_Productos.CurrentCell = grid_Productos.Rows(0).Cells(COL_PROD_NOMBRE)
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

End Class

' Edits products made from ingredients on the main form, with behaviour switched by the mode
' string in accion ("ALTA", "MODIFICACION" or "BAJA"). Clicking a row in grid_productosventa or
' grid_ingredientes_incluidos stores that row's code and name in class fields and opens a quantity
' panel. Accepting the quantity derives a yield of 1/quantity, prices it from D_PRODUCTOS, appends
' a row to grid_ingredientes_incluidos and recomputes the total. In "BAJA" mode that row is also
' inserted into D_PRODUCTOS_ELABORADOS. Key filters, focus highlighting, an image picker limited
' to 50 KB and a colour picker complete the editing controls.
Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection used by both ObtenerCosteProducto and the insert in aceptarcantidadproducto, so
    ''' it must be set before either runs.
    ''' </summary>
    Dim c As ConexionNet
    Dim color_elegido As String
    ''' <summary>
    ''' Mode string compared literally against "ALTA", "MODIFICACION" and "BAJA"; any other value
    ''' skips every mode-specific branch below.
    ''' </summary>
    Dim accion As String
    ''' <summary>
    ''' Code of the row last clicked in a product grid, kept until the quantity is accepted; the
    ''' cell text is converted implicitly to Integer.
    ''' </summary>
    Dim codigo_producto As Integer
    Dim nombre_ingrediente As String
    Dim cantidad_ingredientes As String
    Dim coste_ingrediente As String
    Dim query_insert_producto_elaborado As String
    Dim fila_elegida As Integer
    Dim numero_filas As Integer
    Dim coste_producto As String
    ''' <summary>
    ''' Decimal places used when formatting each row cost and the total.
    ''' </summary>
    Dim num_decimales As Integer

    ''' <summary>
    ''' No Handles clause, so this filter runs only if it is wired up elsewhere. Enter (13) or Tab
    ''' (9) keeps focus on txt_precioventa and re-applies its highlight.
    ''' </summary>
    Private Sub txt_precioventa_KeyPressAccion(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_precioventa.Focus()
            colorescajatexto()
            txt_precioventa.BackColor = color_foco
        End If
        ' In "ALTA" every printable key, digits included, is swallowed, so only control keys such
        ' as Backspace get through.
        If accion = "ALTA" Then
            If Char.IsDigit(e.KeyChar) Then
                'No mostramos ese caracter
                e.Handled = True
            ElseIf Char.IsControl(e.KeyChar) Then
                'caracteres de control niego lo que no quiero que se escriba y dejo el resto.
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
        ' Digits and control keys are accepted; "-" and "," depend on the tests against txt_coste
        ' below.
        If accion = "MODIFICACION" Or accion = "BAJA" Then
            ' Replaces the comma with the same comma, leaving the key unchanged.
            If e.KeyChar = "," Then e.KeyChar = ","c
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            ElseIf ((e.KeyChar = "-") And Not txt_coste.Text.IndexOf("-")) Then
                e.Handled = True
            ElseIf ((e.KeyChar = ",") And Not txt_coste.Text.IndexOf("-")) Then
                e.Handled = True
            ElseIf ((e.KeyChar = "-") Or (e.KeyChar = ",")) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab moves focus on to txt_posicionpantalla. Outside "ALTA" only digits and control
    ''' keys are accepted.
    ''' </summary>
    Private Sub stoderecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles stoderecha.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_posicionpantalla.Focus()
            colorescajatexto()
            txt_posicionpantalla.BackColor = color_foco
        End If
        If accion = "ALTA" Then
            If Char.IsDigit(e.KeyChar) Then
                'No mostramos ese caracter
                e.Handled = True
            ElseIf Char.IsControl(e.KeyChar) Then
                'caracteres de control niego lo que no quiero que se escriba y dejo el resto.
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
        If accion = "MODIFICACION" Or accion = "BAJA" Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txt_posicionpantalla_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_posicionpantalla.KeyPress
        ' Every key press, even a rejected one, shows panel_productos aligned to stoderecha and
        ' reloads the product list before the key is filtered.
        panel_productos.Visible = True
        panel_productos.Top = stoderecha.Top
        panel_productos.Left = stoderecha.Left
        Panel_productoselaborados.Visible = False
        grid_productosventa.Visible = True
        cargarproductos("")
        If accion = "ALTA" Then
            If Char.IsDigit(e.KeyChar) Then
                'No mostramos ese caracter
                e.Handled = True
            ElseIf Char.IsControl(e.KeyChar) Then
                'caracteres de control niego lo que no quiero que se escriba y dejo el resto.
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
        If accion = "MODIFICACION" Or accion = "BAJA" Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txt_posicionpantalla_KeyDown(sender As Object, e As EventArgs) Handles txt_posicionpantalla.KeyDown
    End Sub

    Private Sub txt_posicionpantalla_Click(sender As Object, e As EventArgs) Handles txt_posicionpantalla.Click
        txt_posicionpantalla.Focus()
        ' colorescajatexto runs before the box's own colour is set, so color_foco is the last
        ' colour written to the clicked box.
        colorescajatexto()
        txt_posicionpantalla.BackColor = color_foco
    End Sub

    Private Sub txt_descripcion_Click(sender As Object, e As EventArgs) Handles txt_descripcion.Click
        txt_descripcion.Focus()
        colorescajatexto()
        txt_descripcion.BackColor = color_foco
    End Sub

    Private Sub txt_impuesto_Click(sender As Object, e As EventArgs) Handles txt_impuesto.Click
        txt_impuesto.Focus()
        colorescajatexto()
        txt_impuesto.BackColor = color_foco
    End Sub

    Private Sub txt_precioventa_Click(sender As Object, e As EventArgs) Handles txt_precioventa.Click
        txt_precioventa.Focus()
        colorescajatexto()
        txt_precioventa.BackColor = color_foco
    End Sub

    Private Sub txt_coste_Click(sender As Object, e As EventArgs) Handles txt_coste.Click
        txt_coste.Focus()
        colorescajatexto()
        txt_coste.BackColor = color_foco
    End Sub

    Private Sub txt_codigo_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub txt_nombre_Click(sender As Object, e As EventArgs) Handles txt_nombre.Click
        txt_nombre.Focus()
        colorescajatexto()
        txt_nombre.BackColor = color_foco
    End Sub

    Private Sub grid_ingredientes_CellContentClick(sender As Object, e As EventArgs) Handles grid_ingredientes.CellContentClick
    End Sub

    ''' <summary>
    ''' No Handles clause; when wired, each change of current cell reloads ingredient data with an
    ''' empty filter.
    ''' </summary>
    Private Sub grid_ingredientes_CurrentCellChanged(sender As Object, e As EventArgs)
        cargar_datos_ingredientes("")
    End Sub

    ''' <summary>
    ''' Row indexes of -1 (header clicks) are ignored. The selected code and name are held in
    ''' codigo_producto and nombre_ingrediente until aceptarcantidadproducto reads them.
    ''' </summary>
    Private Sub grid_ingredientes_incluidos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_ingredientes_incluidos.CellClick
        If e.RowIndex > -1 Then
            'Datos InputBox
            panel_cantidad_ingrediente.Visible = True
            panel_cantidad_ingrediente.Top = lb_alturacandidadingredientes.Top
            panel_cantidad_ingrediente.Left = lb_alturacandidadingredientes.Left
            Panel_ingredientesincluidos.Visible = False
            Dim fila As Long
            fila = e.RowIndex 'guardo la fila sobre la que estoy posicionado
            ' Row data comes from the clicked row of grid_ingredientes_incluidos. An index beyond its
            ' rows falls back to row 0.
            If fila < 0 Or fila >= grid_ingredientes_incluidos.Rows.Count Then
                fila = 0
            End If
            Dim ingre As String
            ' Column 1 holds the name and column 0 the code, the same layout that
            ' aceptarcantidadproducto writes with Rows.Add.
            ingre = grid_ingredientes_incluidos.Rows(fila).Cells.Item(1).Value.ToString() 'obtengo valor de la columna nombre de la fila sobre la que estoy colocado.
            nombre_ingrediente = ingre
            codigo_producto = grid_ingredientes_incluidos.Rows(fila).Cells.Item(0).Value.ToString()
            lb_pregunta.Text = "Cantidad del elaborado " + txt_nombre.Text + " necesaria de: " + ingre + " teniendo en cuenta la cantidad para la que esta planteada la receta y el peso asignado al ingrediente.?"
            txt_cantidad_ingrediente.Text = ""
            txt_cantidad_ingrediente.TextAlign = HorizontalAlignment.Center
            ' The accept and cancel buttons stay hidden while the quantity panel is open and
            ' reappear at the end of aceptarcantidadproducto.
            bt_aceptar.Visible = False
            bt_cancelar.Visible = False
            txt_cantidad_ingrediente.Focus()
            txt_cantidad_ingrediente.BackColor = color_foco
        End If
    End Sub

    Private Sub txt_nombre_TextChanged(sender As Object, e As EventArgs) Handles txt_nombre.TextChanged
        cargarproductos("")
    End Sub

    ''' <summary>
    ''' In "MODIFICACION" a click closes the quantity panel, while in "BAJA" it opens it; both modes
    ''' show the accept and cancel buttons.
    ''' </summary>
    Private Sub grid_ingredientes_CellClick(sender As Object, e As EventArgs) Handles grid_ingredientes.CellClick
        If accion = "MODIFICACION" Then
            panel_cantidad_ingrediente.Visible = False
            bt_cancelar.Visible = True
            bt_aceptar.Visible = True
        End If
        If accion = "BAJA" Then
            panel_cantidad_ingrediente.Visible = True
            bt_cancelar.Visible = True
            bt_aceptar.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Same steps as the click on grid_ingredientes_incluidos, but the code and name come from a
    ''' row of the product list.
    ''' </summary>
    Private Sub grid_productosventa_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_productosventa.CellContentClick
        If e.RowIndex > -1 Then
            'Datos InputBox
            panel_cantidad_ingrediente.Visible = True
            panel_cantidad_ingrediente.Top = lb_alturacandidadingredientes.Top
            panel_cantidad_ingrediente.Left = lb_alturacandidadingredientes.Left
            Panel_ingredientesincluidos.Visible = False
            Dim fila As Long
            fila = e.RowIndex 'guardo la fila sobre la que estoy posicionado
            ' Row data comes from the clicked row of grid_productosventa. An index beyond its
            ' rows falls back to row 0.
            If fila < 0 Or fila >= grid_productosventa.Rows.Count Then
                fila = 0
            End If
            Dim ingre As String
            ingre = grid_productosventa.Rows(fila).Cells.Item(1).Value.ToString() 'obtengo valor de la columna nombre de la fila sobre la que estoy colocado.
            nombre_ingrediente = ingre
            codigo_producto = grid_productosventa.Rows(fila).Cells.Item(0).Value.ToString()
            lb_pregunta.Text = "Cantidad del elaborado " + txt_nombre.Text + " necesaria de: " + ingre + " teniendo en cuenta la cantidad para la que esta planteada la receta y el peso asignado al ingrediente.?"
            txt_cantidad_ingrediente.Text = ""
            txt_cantidad_ingrediente.TextAlign = HorizontalAlignment.Center
            bt_aceptar.Visible = False
            bt_cancelar.Visible = False
            txt_cantidad_ingrediente.Focus()
            txt_cantidad_ingrediente.BackColor = color_foco
        End If
    End Sub

    Private Sub pic_imagen_Click(sender As Object, e As EventArgs) Handles pic_imagen.Click
        Dim dlg As New OpenFileDialog()
        dlg.Title = "Seleciona la imagen"
        dlg.InitialDirectory = Application.StartupPath
        dlg.Filter = "jpg (*.jpg)|*.jpg|Todos los archivos|*.*"
        ' FilterIndex is 1-based, so the jpg entry is preselected.
        dlg.FilterIndex = 1 ' establece el indice del filtro por defecto 
        dlg.RestoreDirectory = True
        If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim file As String
            file = dlg.FileName
            If file.Length > 0 Then
                If (validarTamaño(file)) Then
                    ' Tag keeps the chosen path alongside the loaded picture.
                    pic_imagen.Tag = file
                    pic_imagen.Load(file)
                Else
                    Dim result = MsgBox("El tamaño no puede ser mayor a 50 kb.", MsgBoxStyle.Information, "Información")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts sizes up to and including 50 KB, as measured by getTamFile.
    ''' </summary>
    Private Function validarTamaño(ByVal image As String) As Boolean
        Dim vali As Boolean = False
        If getTamFile(image) <= 50.0 Then
            vali = True
        End If
        Return vali
    End Function

    ''' <summary>
    ''' Returns the size in KB rounded to 2 decimals, or 0 when the file is missing, which
    ''' validarTamaño accepts. Example: 51,300 bytes / 1024 = 50.0977, rounded to 50.1, which is
    ''' rejected; 51,205 bytes gives 50.0049, rounded to 50.0, which is accepted.
    ''' </summary>
    Function getTamFile(ByVal path As String) As Double
        Dim fi As New IO.FileInfo(path)
        If fi.Exists Then
            Return (Math.Round((fi.Length / 1024), 2))
        Else
            Return (0)
        End If
    End Function

    Private Sub Bt_color_Click(sender As Object, e As EventArgs) Handles Bt_color.Click
        Dim dlg As New ColorDialog()
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim colorint As String
            ' ToArgb gives a signed Integer stored as text, so pure red becomes "-65536" and the
            ' length test always passes.
            colorint = dlg.Color.ToArgb()
            If colorint.Length > 0 Then
                sender.Tag = colorint
                sender.BackColor = dlg.Color
            End If
            ' The handler is wired only to Bt_color, so sender is Bt_color and color_elegido
            ' receives the ARGB text just stored in its Tag.
            color_elegido = Bt_color.Tag
        End If
    End Sub

    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs) Handles bt_aceptarcantidad.Click
        aceptarcantidadproducto()
    End Sub

    ''' <summary>
    ''' Consumes codigo_producto and nombre_ingrediente from the last grid click. The quantity is
    ''' kept as text and converted implicitly for each numeric comparison.
    ''' </summary>
    Sub aceptarcantidadproducto()
        cantidad_ingredientes = txt_cantidad_ingrediente.Text
        ' An empty quantity becomes "1", so the row is added with a yield of 1.
        If cantidad_ingredientes = "" Then
            cantidad_ingredientes = 1
        End If
        ' A zero quantity in "MODIFICACION" only closes the panel. In the other modes a zero or
        ' negative quantity still switches panels but adds no row.
        If cantidad_ingredientes = 0 And accion = "MODIFICACION" Then
            panel_cantidad_ingrediente.Visible = False
            bt_cancelar.Visible = True
            bt_aceptar.Visible = True
        Else
            panel_cantidad_ingrediente.Visible = False
            Panel_ingredientesincluidos.Visible = True
            Panel_ingredientesincluidos.Top = lb_alturacandidadingredientes.Top
            Panel_ingredientesincluidos.Left = lb_alturacandidadingredientes.Left
            If (cantidad_ingredientes > 0) Then
                ' Yield is the reciprocal of the quantity, rounded to 4 places through
                ' FormatNumber and converted back to Double. Example: quantity 3 gives 0.33333,
                ' stored as 0.3333.
                Dim rendimientoCalculado As Double = 1.0 / cantidad_ingredientes
                rendimientoCalculado = FormatNumber(rendimientoCalculado, 4)
                Dim cost As Double = ObtenerCosteProducto(codigo_producto)
                cost = cost * rendimientoCalculado
                ' Example: a precio_cos of 12 with yield 0.3333 gives 3.9996, which becomes 4.00
                ' when num_decimales is 2.
                cost = FormatNumber(cost, num_decimales)
                ' Column order is code, name, quantity, cost, yield; CargarCosteTotalIngredientes
                ' sums column 3 and the "BAJA" insert reads columns 0 and 2.
                grid_ingredientes_incluidos.Rows.Add(codigo_producto, nombre_ingrediente, cantidad_ingredientes, cost, rendimientoCalculado)
                CargarCosteTotalIngredientes()
                ' Only "BAJA" writes to the database; in the other modes the row exists only in
                ' the grid.
                If accion = "BAJA" Then
                    numero_filas = grid_ingredientes_incluidos.RowCount
                    fila_elegida = numero_filas - 1
                    ' Reads the last row by index RowCount - 1. Despite the field names,
                    ' coste_ingrediente takes the code from column 0 and coste_producto takes the
                    ' quantity from column 2.
                    coste_ingrediente = grid_ingredientes_incluidos.Rows(fila_elegida).Cells(0).Value
                    coste_producto = grid_ingredientes_incluidos.Rows(fila_elegida).Cells(2).Value
                    Dim coste As Double = coste_producto
                    ' Builds three " Values(...)" segments: the product code from
                    ' lb_codigoproducto, the ingredient code and the quantity. Insert_BD_Local
                    ' receives them as its second argument after the column list.
                    query_insert_producto_elaborado = " Values(" + lb_codigoproducto.Text + ")"
                    query_insert_producto_elaborado += " Values(" + coste_ingrediente + ")"
                    query_insert_producto_elaborado += " Values(" + CStr(coste) + ")"
                    fila_elegida += 1
                    c.Insert_BD_Local("INSERT INTO D_PRODUCTOS_ELABORADOS(cod_producto,cod_ingrediente,cantidad_usandose)", query_insert_producto_elaborado, "", False, "")
                    query_insert_producto_elaborado = ""
                End If
            End If
        End If
        ' The buttons hidden when the panel opened are restored on every path.
        bt_aceptar.Visible = True
        bt_cancelar.Visible = True
    End Sub

    ''' <summary>
    ''' Skips the grid's new-entry row. Tag keeps the unformatted total, while Text shows it rounded
    ''' to num_decimales.
    ''' </summary>
    Sub CargarCosteTotalIngredientes()
        Dim total As Double = 0
        For Each row As DataGridViewRow In grid_ingredientes_incluidos.Rows
            If Not row.IsNewRow Then
                'Las columnas que suman siempre seran float
                Dim valor As Double = Convert.ToDouble(row.Cells(3).Value)
                total += valor
            End If
        Next
        lblTotalCosteIngredientes.Tag = total
        lblTotalCosteIngredientes.Text = "Total: " + FormatNumber(total, num_decimales)
    End Sub

    ''' <summary>
    ''' The code is concatenated straight into the SQL text. With no matching row or a NULL
    ''' precio_cos the cost is 0, which makes the added row's cost 0.
    ''' </summary>
    Function ObtenerCosteProducto(codProducto As Long) As Double
        Dim coste As Double = 0
        Dim consulta As String = "SELECT precio_cos from D_PRODUCTOS where Cod=" + CStr(codProducto)
        Dim tabla As DataTableReader = c.ConsultaBD_DataTableReader(consulta)
        If tabla.Read Then
            coste = IIf(IsDBNull(tabla("precio_cos")), 0, tabla("precio_cos"))
        End If
        Return coste
    End Function
End Class

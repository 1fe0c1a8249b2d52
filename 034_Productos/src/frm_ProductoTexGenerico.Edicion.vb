' Drives the editing side of the product form: grid navigation, section filtering, search and
' recovery, adding extra barcodes, and switching the form into add, change or delete mode. Moving
' through the grid always sets the current cell in the "cod_producto" column first and only then
' calls MostrarProducto, so the details follow the new row. Field edits and combo changes go
' through ModoCambios, which shows the confirm/cancel panel fm_boton. QueEstaHaciendo, the flag
' ca7b8cba6c91d3edb9999d9623a5fcba3 and eventosActivos are shared state that decide whether an
' edit starts a change. Add, recover and delete first check the result of
' cc8c8fe2b5c35619ebf858c34c22de56b and may show a notice dialog instead.
Imports System.IO
Imports System.Data.OleDb
Imports Utilidades
Imports PanelTactil


Partial Public Class frm_ProductoTexGenerico
    Inherits System.Windows.Forms.Form

    Private cc8c8fe2b5c35619ebf858c34c22de56b As Utilidades1

    '************************************ Todo referente al nuevo codigo ***************************
    '*****************************************************************************************************

    Dim baseDatos As Utilidades.ConexionBD
    ''' <summary>
    ''' Code of the product being edited; passed to darcodigo on add and used as the owner when
    ''' checking or adding barcodes.
    ''' </summary>
    Dim codigoProducto As Long

    ''' <summary>
    ''' Holds "" when no operation is pending, otherwise exactly "Alta", "Modificando" or
    ''' "Eliminando", the strings MostrarInfoModo compares against.
    ''' </summary>
    Dim QueEstaHaciendo As String         'Contendra si la ende alta, baja o modificar


    ''' <summary>
    ''' The objeto argument is expected to be an ObjetoPanel whose Valor is either Nothing or a
    ''' Principal.Seccion; the New instance built on the next line is replaced at once.
    ''' </summary>
    Private Sub FiltrarPorSeccion(ByVal sender As Object, ByVal objeto As Object)
        Dim PanelT As New ObjetoPanel
        PanelT = objeto
        Dim Seccion As Principal.Seccion
        Dim codSeccion As String

        ' A Nothing value means "all sections": "%" is passed as a wildcard and the filter label
        ' is cleared.
        If PanelT.Valor Is Nothing Then
            codSeccion = "%"
            lblFiltro.Text = ""
        Else
            Seccion = PanelT.Valor
            codSeccion = Seccion.codigo
            lblFiltro.Text = Seccion.nombre
        End If
        Dim posicion As Integer
        ' The second argument is always "%", so only the section narrows the grid.
        posicion = miPrincipal.Filtrar_DataGridView(codSeccion, "%", bsGridProductos, grid_Productos)

    End Sub

    ''' <summary>
    ''' Moves one row down and clamps at the last row; e.g. with 5 rows and the current index 4, the
    ''' target 5 is clamped back to 4.
    ''' </summary>
    Private Sub IrSiguiente(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim celda As Long
        If 0 < grid_Productos.RowCount Then
            If grid_Productos.CurrentRow Is Nothing Then
                ' With no current row the jump goes to index 1; with a single row that is then
                ' clamped to 0 below.
                celda = 1
            Else
                celda = grid_Productos.CurrentRow.Index + 1
            End If
            If celda >= grid_Productos.Rows.Count Then
                celda = grid_Productos.Rows.Count - 1
            End If
            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(celda).Cells("cod_producto")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub IrUltimo(ByVal sender As Object, ByVal e As System.EventArgs)
        If 0 < grid_Productos.RowCount Then

            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(grid_Productos.RowCount - 1).Cells("cod_producto")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    ''' <summary>
    ''' Moves one row up and stops at row 0; with no current row it goes to the first row.
    ''' </summary>
    Private Sub IrAnterior(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim celda As Long
        If 0 < grid_Productos.RowCount Then
            If grid_Productos.CurrentRow Is Nothing Then
                celda = 0
            Else
                celda = grid_Productos.CurrentRow.Index - 1
                If celda < 0 Then
                    celda = 0
                End If
            End If

            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(celda).Cells("cod_producto")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub IrPrimero(ByVal sender As Object, ByVal e As System.EventArgs)
        If 0 < grid_Productos.RowCount Then

            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(0).Cells("cod_producto")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub MostrarVideoAyuda(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The file name is the title in lower case with spaces removed, e.g. "Ficha Producto"
        ' becomes Resources\fichaproducto.mp4 under the startup folder; nothing happens if the
        ' file is missing.
        If System.IO.File.Exists(Application.StartupPath & "\Resources\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".mp4") Then
            ' Process.Start on a file path opens it with the application the shell associates with
            ' .mp4.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Resources\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".mp4")
        End If
    End Sub

    Private Sub Campo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodProveedor.GotFocus, cbTemporada.GotFocus
        ' BackColor is set through late binding on sender, so this handler works for any control
        ' that has that property.
        sender.BackColor = temaColores.ObtenerColor_Foco

    End Sub

    Private Sub Campo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodProveedor.LostFocus, cbTemporada.LostFocus
        sender.BackColor = temaColores.ObtenercolorTextBox


    End Sub

    Private Sub txtCodProveedor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodProveedor.TextChanged

        ' Edits switch the form into change mode only when both eventosActivos
        ' and ca7b8cba6c91d3edb9999d9623a5fcba3 are True.
        If ca7b8cba6c91d3edb9999d9623a5fcba3 Then
            If eventosActivos Then
                ModoCambios()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Places the confirm/cancel panel over the navigation buttons and marks the form as modified,
    ''' unless another mode is already set.
    ''' </summary>
    Sub ModoCambios()

        fm_boton.Top = 0
        fm_boton.Left = cmdPrimero.Left
        fm_boton.Visible = True
        lblMensajeEliminar.Visible = False
        ' The check keeps "Alta" or "Eliminando" from being overwritten when a later edit also
        ' raises this method.
        If QueEstaHaciendo = "" Then
            QueEstaHaciendo = "Modificando"
            MostrarInfoModo("Modificando")
        End If

    End Sub

    Private Sub Cancelar(ByVal sender As Object, ByVal e As System.EventArgs)
        SalirModoCambios()
        ' Re-reads the flag from the theme's modify restriction for this form, undoing the True
        ' that AltaProducto forces.
        ca7b8cba6c91d3edb9999d9623a5fcba3 = temaColores.ObtenerRestriccionModificar(Name)

    End Sub

    Private Sub SalirModoCambios()
        fm_boton.Visible = False
        txtCodigoBarras.Visible = True
        Label5.Visible = True
        MostrarProducto()
    End Sub

    Private Sub MostrarPanelNuevoCodigo()
        ' The overlay's offset is the sum of frHijo's and Panel1's positions, so it lands over
        ' Panel1 in the coordinates of frHijo's container.
        fr_NuevoCodigo.Top = frHijo.Top + Panel1.Top
        fr_NuevoCodigo.Left = frHijo.Left + Panel1.Left
        fr_NuevoCodigo.Visible = True
        ' Disabling the detail area and the button bar keeps the user in the overlay until
        ' CerrarPanelNuevoCodigo turns them back on.
        frHijo.Enabled = False
        fr_botones.Enabled = False
        txtNuevoCodigo.Text = ""
        lblProducto.Text = txtnombre.Text
        txtNuevoCodigo.Focus()
    End Sub

    Private Sub NuevoCodigo(ByVal sender As Object, ByVal e As System.EventArgs)
        MostrarPanelNuevoCodigo()
    End Sub

    Private Sub cbMarca_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMarca.GotFocus
        sender.BackColor = temaColores.ObtenerColor_Foco
    End Sub

    Private Sub cbMarca_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMarca.LostFocus
        sender.BackColor = temaColores.ObtenercolorTextBox
    End Sub

    Private Sub Combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMarca.SelectedIndexChanged, cbTemporada.SelectedIndexChanged
        If ca7b8cba6c91d3edb9999d9623a5fcba3 Then
            If eventosActivos Then
                ModoCambios()
            End If
        End If

    End Sub

    Private Sub CerrarPanelNuevoCodigo(ByVal sender As Object, ByVal e As System.EventArgs)
        fr_NuevoCodigo.Visible = False
        frHijo.Enabled = True
        fr_botones.Enabled = True
        MostrarProducto()
    End Sub

    Private Sub txtNuevoCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = temaColores.ObtenerColor_Foco
    End Sub

    ''' <summary>
    ''' Acts only on Enter (character code 13).
    ''' </summary>
    Private Sub txtNuevoCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Then
            Dim posicion As Long
            posicion = miPrincipal.ExisteCodigo(baseDatos, txtNuevoCodigo.Text, codigoProducto)
            ' ExisteCodigo gives -1 when the code is free; any other value identifies the product
            ' that already owns it, and that value is used to look up the name shown in the
            ' message.
            If posicion = -1 Then
                miPrincipal.AñadirCodigoBarras(baseDatos, c16ddb025bab8dd7bed06e7bc6ff5b905, txtNuevoCodigo.Text, codigoProducto, grid_Codigos, nomTienda, migracion)
                ' The box is cleared only after a successful add, so a duplicate stays in place
                ' for the user to correct.
                txtNuevoCodigo.Text = ""
            Else
                Dim resp As MsgBoxResult

                resp = MsgBox("Ese codigo ya esta asignado a: " & vbCrLf & miPrincipal.obtenernomProdXCodigo(baseDatos, Str(posicion)), MsgBoxStyle.Information, "Informacion")
            End If
        End If
    End Sub

    Private Sub txtNuevoCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = temaColores.ObtenercolorTextBox
    End Sub

    Private Sub EliminarCodigo(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub grid_Productos_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim celda As Long
        If grid_Productos.Rows.Count = 0 Then
            Exit Sub
        End If
        celda = e.RowIndex
        ' Double-clicking a header gives a RowIndex of -1, which falls back to the first row.
        If celda < 0 Or celda >= grid_Productos.Rows.Count Then
            celda = 0
        End If
        grid_Productos.ClearSelection()
        grid_Productos.CurrentCell = grid_Productos.Rows(celda).Cells("cod_producto")
        grid_Productos.Refresh()
        MostrarProducto()

    End Sub

    Private Sub RecuperarProducto(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TipoLic As String
        TipoLic = cc8c8fe2b5c35619ebf858c34c22de56b.ObtenerTipoLic
        ' With the "Caducado" licence type, a notice is shown and nothing is recovered.
        If TipoLic = "Caducado" Then
            Dim frmCad As New Avisos.frmModCaducado(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf, c010df4054a3440f976116b4e82a67aac, c1f0f05b2cad43004687908cb6a642499)
            frmCad.ShowDialog()
        Else
            Dim recuperador As Recuperar.Productos
            Dim listaProductos As String
            recuperador = New Recuperar.Productos
            listaProductos = recuperador.Recuperar(c16ddb025bab8dd7bed06e7bc6ff5b905)
            ' "%" means nothing was chosen; otherwise the result is "codigo|posicion", and both
            ' parts are read, so a "|" must be present.
            If listaProductos <> "%" Then
                ' The grid is reloaded before searching so that the recovered product is present
                ' in it when BuscarEnGrid looks for it.
                miPrincipal.cargarGridProductos(c16ddb025bab8dd7bed06e7bc6ff5b905, grid_Productos, bsGridProductos, True, True, False, False, False)
                Dim codigo As String
                Dim posicion As String

                codigo = Split(listaProductos, "|")(0)
                posicion = Split(listaProductos, "|")(1)
                Dim resultado As Boolean
                resultado = miPrincipal.BuscarEnGrid(codigo, posicion, "cod_producto", "True", grid_Productos)
                MostrarProducto()
            End If
        End If
    End Sub

    Private Sub AltaProducto(ByVal sender As Object, ByVal e As System.EventArgs)
        'Comprobamos el limite de items permitido en la licencia
        If Not cc8c8fe2b5c35619ebf858c34c22de56b.ComprobarLimiteItems("productos") Then
            ' Forcing the flag True lets edits during the add reach ModoCambios whatever the theme
            ' restriction says.
            ca7b8cba6c91d3edb9999d9623a5fcba3 = True

            lblMensajeEliminar.Visible = False
            LimpiarCampos()
            ' Called after LimpiarCampos, so the "0" written to txtcodigo during clearing comes
            ' first.
            miPrincipal.darcodigo(baseDatos, codigoProducto, txtcodigo)


            ' Stock can be typed in only while adding.
            txtStock.ReadOnly = False

            txtnombre.Focus()
            ' Set before any field edit can call ModoCambios, so the mode stays "Alta" rather than
            ' "Modificando".
            QueEstaHaciendo = "Alta"
            MostrarInfoModo(QueEstaHaciendo)
        Else
            Dim frmLi As New Avisos.frmAvisoLimite(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf, c010df4054a3440f976116b4e82a67aac, c1f0f05b2cad43004687908cb6a642499, "productos")

            Dim resultad As DialogResult
            resultad = frmLi.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Hides all three mode labels, stacks them at lblInfoAlta's position and shows the one
    ''' matching modo; any other string, such as "", leaves all hidden.
    ''' </summary>
    Private Sub MostrarInfoModo(ByVal modo As String)
        lblInfoAlta.Visible = False
        lblInfoModificando.Visible = False
        lblInfoEliminando.Visible = False
        lblInfoModificando.Location = lblInfoAlta.Location
        lblInfoEliminando.Location = lblInfoAlta.Location
        Select Case modo
            Case "Alta"
                lblInfoAlta.Visible = True

            Case "Modificando"
                lblInfoModificando.Visible = True

            Case "Eliminando"
                lblInfoEliminando.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Numeric boxes are reset to "0" rather than blank, picture and colour tags are emptied, and
    ''' "show at till" defaults to checked.
    ''' </summary>
    Private Sub LimpiarCampos()
        txtnombre.Text = ""

        cbSeccion.SelectedIndex = -1
        ' The season combo is cleared only when nombreBD contains TEXTIL,
        ' DECOR, HOGAR or BAZAR in any letter case.
        If nombreBD.ToUpper.Contains("TEXTIL") Or nombreBD.ToUpper.Contains("DECOR") Or nombreBD.ToUpper.Contains("HOGAR") Or nombreBD.ToUpper.Contains("BAZAR") Then
            cbTemporada.SelectedIndex = -1
        End If

        cbProveedor.SelectedIndex = -1
        cbMarca.SelectedIndex = -1
        txtCodProveedor.Text = ""
        txtCodigoBarras.Text = ""
        txtcodigo.Text = "0"
        txtmargen.Text = "0"
        txtPrecio.Text = "0"
        txtCoste.Text = "0"
        txtEntrada.Text = "0"
        txtSalida.Text = "0"
        txtStockMinimo.Text = "0"
        txtStock.Text = "0"
        txtImpuesto.Text = "0"
        txtSegundoImpuesto.Text = "0"
        picColor.BackColor = Color.Transparent
        picColor.Tag = ""
        picImagen.Image = Nothing
        picImagen.Tag = ""
        chMostrarEnCaja.Checked = True


    End Sub


    Private Sub BuscarProducto(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim resultado As String

        Dim buscador As Buscar.ProductosTextilGenerico

        buscador = New Buscar.ProductosTextilGenerico
        resultado = buscador.Buscar(c16ddb025bab8dd7bed06e7bc6ff5b905)

        If resultado <> "%" Then
            Dim posicionsec As Integer
            ' The filter is reset to all sections first so that the found product can be located
            ' whatever section was selected.
            posicionsec = miPrincipal.Filtrar_DataGridView("%", "%", bsGridProductos, grid_Productos)

            Dim codigo As String
            Dim posicion As String

            ' The search returns "%" when nothing is chosen, otherwise "codigo|posicion", split
            ' the same way as in RecuperarProducto.
            codigo = Split(resultado, "|")(0)
            posicion = Split(resultado, "|")(1)

            Dim resultado1 As Boolean
            resultado1 = miPrincipal.BuscarEnGrid(codigo, posicion, "cod_producto", "True", grid_Productos)
            MostrarProducto()
        End If
    End Sub


    Private Sub EliminarProducto(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TipoLic As String
        TipoLic = cc8c8fe2b5c35619ebf858c34c22de56b.ObtenerTipoLic

        If TipoLic = "Caducado" Then
            Dim frmCad As New Avisos.frmModCaducado(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf, c010df4054a3440f976116b4e82a67aac, c1f0f05b2cad43004687908cb6a642499)
            frmCad.ShowDialog()
        Else

            ' ModoCambios runs first and hides lblMensajeEliminar; the mode and the message are
            ' set after it so they are the ones left showing.
            ModoCambios()
            QueEstaHaciendo = "Eliminando"
            MostrarInfoModo("Eliminando")
            lblMensajeEliminar.Visible = True
        End If
    End Sub


End Class

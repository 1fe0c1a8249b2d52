' Lets the user browse, filter and edit book products on a touch-style form. Two loaders fill
' panelSecciones with one coloured button per section or supplier, each led by a "COMUN" button,
' and button clicks call _Principal.FiltrarLibro_DataGridView to refill grid_Productos through
' bsProductos. Navigation buttons and double-clicks move the grid's current cell and then call
' MostrarProducto. Edits go through a small state machine: field changes call ModoCambios, which
' records the action in accion and shows the save/cancel frame. A separate overlay lets the user
' add extra barcodes to the book held in codLibro.
Imports Utilidades
Imports System.Data
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

    Dim _Principal As Principal
    Dim cn As OleDbConnection
    Dim Red As Redimensionar
    Dim clase_color As Colorear
    Dim _usuario As String
    Dim _pass As String
    Dim Directorio As String
    Dim _Utilidades As Utilidades1
    Dim limpiarCampos As Boolean
    Dim ModificarHabilitado As Boolean
    Dim BorrarHabilitado As Boolean
    Dim ConsultaModificar As String
    Dim conf As ConexionBD
    ''' <summary>
    ''' Code of the book being shown; the barcode overlay checks and adds codes against it.
    ''' </summary>
    Dim codLibro As Long
    ''' <summary>
    ''' Current edit state: empty when idle, or "Nuevo" or "Modificando" as set in this file, which
    ''' ModoCambios uses to avoid overwriting an action already under way.
    ''' </summary>
    Dim accion As String
    ''' <summary>
    ''' Binding source that every grid reload and filter call receives together with grid_Productos.
    ''' </summary>
    Dim bsProductos As BindingSource

    Public Sub CargarSecciones()
        Dim numero As Integer = 1
        Dim listaobj As New List(Of Object)
        Dim rs As DataTableReader
        ' Only characteristics with refp=1 are read, in name order, so the buttons appear
        ' alphabetically.
        rs = conf.ConsultaBD_DataTableReader("Select codigo, nombre, valor1, valor2,valor3, refp, color FROM tbCaracteristicas WHERE refp=1 ORDER BY nombre")
        Dim bcolor As Color
        'GRABO UNA EY PARA LA GEN
        CrearObjetoPanel(objpanel_Secc, ColorCbGenero(0), "COMUN", "", Nothing)
        AddHandler objpanel_Secc.ClickBoton, AddressOf ClickSeccion
        listaobj.Add(objpanel_Secc)

        Do While rs.Read
            If rs("color").ToString.Length > 0 Then
                ' The stored integer is read as an ARGB colour and its alpha is forced to 255, so
                ' a saved colour always paints fully opaque.
                bcolor = Color.FromArgb(255, Color.FromArgb(CInt(rs("color"))))

            Else
                ' Without a stored colour the button colour cycles through four colours: row 1
                ' gets 1 Mod 4 = 1 (Khaki), row 4 gets 0 (Aquamarine, the same colour as "COMUN").
                bcolor = ColorCbGenero(numero Mod 4)
            End If
            Dim seccion As New Principal.Seccion(rs("codigo").ToString, rs("nombre").ToString, rs("valor1").ToString, rs("valor2").ToString, rs("valor3").ToString)
            CrearObjetoPanel(objpanel_Secc, bcolor, CStr(rs("nombre")), "", seccion)
            AddHandler objpanel_Secc.ClickBoton, AddressOf ClickEditorial
            listaobj.Add(objpanel_Secc)

            numero += 1

        Loop

        ' The list is handed over only after the reader is exhausted, so the panel is rebuilt once
        ' with every button.
        panelSecciones.MostrarLista(listaobj)

    End Sub

    Public Sub CargarEditoriales()
        Dim numero As Integer = 1
        Dim listaobj As New List(Of Object)
        Dim rs As DataTableReader = conf.ConsultaBD_DataTableReader("select * from tbProveedores ORDER BY nombre")
        Dim bcolor As Color
        'GRABO UNA EY PARA LA GEN
        CrearObjetoPanel(objpanel_Secc, ColorCbGenero(0), "COMUN", "", Nothing)
        AddHandler objpanel_Secc.ClickBoton, AddressOf ClickSeccion
        listaobj.Add(objpanel_Secc)

        Do While rs.Read
            ' Suppliers have no stored colour, so they always take the four-colour cycle.
            bcolor = ColorCbGenero(numero Mod 4)
            Dim editorial As New Principal.Editorial(rs("codigo").ToString, rs("nombre").ToString)
            CrearObjetoPanel(objpanel_Secc, bcolor, CStr(rs("nombre")), "", editorial)
            AddHandler objpanel_Secc.ClickBoton, AddressOf ClickEditorial
            listaobj.Add(objpanel_Secc)

            numero += 1

        Loop

        panelSecciones.MostrarLista(listaobj)

    End Sub

    ''' <summary>
    ''' Maps 0 to 3 to a fixed colour; callers pass numero Mod 4, which stays in that range. Any
    ''' other value leaves the result at the default empty Color.
    ''' </summary>
    Private Function ColorCbGenero(ByVal k As Object) As Color
        If k = 0 Then
            ColorCbGenero = Color.Aquamarine
        ElseIf k = 1 Then
            ColorCbGenero = Color.Khaki
        ElseIf k = 2 Then
            ColorCbGenero = Color.Coral
        ElseIf k = 3 Then
            ColorCbGenero = Color.Beige
        End If
    End Function

    Private Sub ClickSeccion(ByVal sender As Object, ByVal e As Object)
        Dim objpanel As New PanelTactil.ObjetoPanel
        objpanel = CType(e, PanelTactil.ObjetoPanel)
        Dim cod As String
        ' A button without a value clears the label and uses "%" so the filter matches every code.
        If objpanel.Valor Is Nothing Then
            cod = "%"
            lblFiltro.Text = ""

        Else

            Dim proveedor As Principal.Proveedor
            proveedor = CType(objpanel.Valor, Principal.Proveedor)
            cod = proveedor.codigo
            lblFiltro.Text = proveedor.nombre

        End If
        Dim Reg As Integer
        ' Here the selected code goes in the second filter argument and the first stays "%";
        ' ClickEditorial does the opposite.
        Reg = _Principal.FiltrarLibro_DataGridView("%", cod, bsProductos, grid_Productos)

    End Sub

    Private Sub ClickEditorial(ByVal sender As Object, ByVal e As Object)
        Dim objpanel As New PanelTactil.ObjetoPanel
        objpanel = CType(e, PanelTactil.ObjetoPanel)
        Dim cod As String
        If objpanel.Valor Is Nothing Then
            cod = "%"
            lblFiltro.Text = ""

        Else
            Dim editorial As Principal.Editorial
            editorial = CType(objpanel.Valor, Principal.Editorial)
            cod = editorial.codigo
            lblFiltro.Text = editorial.nombre

        End If
        Dim Reg As Integer

        ' The code goes in the first filter argument, with "%" in the second.
        Reg = _Principal.FiltrarLibro_DataGridView(cod, "%", bsProductos, grid_Productos)

    End Sub

    Private Sub cmdAvanzar_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If grid_Productos.RowCount > 0 Then

            Dim pos As Long
            If grid_Productos.CurrentRow Is Nothing Then
                ' With no current row the move goes to index 1, the second row.
                pos = 1
            Else
                pos = grid_Productos.CurrentRow.Index + 1
            End If


            ' Clamps to the last row. With 5 rows and the current index 4, pos becomes 5 and is
            ' pulled back to 4.
            If pos >= grid_Productos.Rows.Count Then
                pos = grid_Productos.Rows.Count - 1
            End If

            grid_Productos.ClearSelection()

            ' Setting CurrentCell on column 2 is what moves the current row; MostrarProducto is
            ' then called for it.
            grid_Productos.CurrentCell = grid_Productos.Rows(pos).Cells(2)

            grid_Productos.Refresh()
            MostrarProducto()
        End If

    End Sub

    Private Sub cmdultimo_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If grid_Productos.RowCount > 0 Then

            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(grid_Productos.RowCount - 1).Cells(2)

            grid_Productos.Refresh()
            MostrarProducto()

        End If
    End Sub

    Private Sub cmdUanterior_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If grid_Productos.RowCount > 0 Then
            Dim pos As Long
            If grid_Productos.CurrentRow Is Nothing Then
                pos = 0
            Else
                pos = grid_Productos.CurrentRow.Index - 1
                ' Stops at the first row instead of going to index -1.
                If pos < 0 Then
                    pos = 0
                End If
            End If


            grid_Productos.ClearSelection()

            grid_Productos.CurrentCell = grid_Productos.Rows(pos).Cells(2)

            grid_Productos.Refresh()
            MostrarProducto()

        End If
    End Sub

    Private Sub cmdprimero_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If grid_Productos.RowCount > 0 Then
            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(0).Cells(2)

            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub lblCodigoBarras_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The file name is the title in lower case with colons removed, so a title "Libro: X"
        ' looks for "libro x.etq"; the file is opened with its associated program only if it
        ' exists.
        If File.Exists(Application.StartupPath & "\EtiquetasTexto\" & LCase(Replace(lblTitulo.Text, ":", "")) & ".etq") Then

            Process.Start(Application.StartupPath & "\EtiquetasTexto\" & LCase(Replace(lblTitulo.Text, ":", "")) & ".etq")
        End If


    End Sub

    Private Sub Campo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbEditorial.GotFocus, cbGenero.GotFocus, cbAutor.GotFocus, txtEncuadernacion.GotFocus, txtNroPag.GotFocus, txtUbicacion.GotFocus, txtIsbn.GotFocus, cbLengua.GotFocus, txtSinopsis.GotFocus
        ' sender is an Object, so BackColor is set late-bound on whichever combo or text box
        ' raised the event.
        sender.BackColor = clase_color.ObtenerColor_Foco
    End Sub

    Private Sub Campo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbEditorial.LostFocus, cbGenero.LostFocus, cbAutor.LostFocus, txtEncuadernacion.LostFocus, txtNroPag.LostFocus, txtUbicacion.LostFocus, txtIsbn.LostFocus, cbLengua.LostFocus, txtSinopsis.LostFocus
        sender.BackColor = clase_color.ObtenercolorTextBox
    End Sub

    Private Sub Campo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEncuadernacion.TextChanged, txtNroPag.TextChanged, txtUbicacion.TextChanged, txtIsbn.TextChanged, txtSinopsis.TextChanged

        ' Both flags must be true before typing switches the form into change mode.
        If ModificarHabilitado = True Then

            If limpiarCampos = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Public Sub ModoCambios()
        ' The save/cancel frame is placed at the top, aligned with the first-record button.
        fm_boton.Top = 0
        fm_boton.Left = cmdPrimero.Left
        fm_boton.Visible = True
        lblMensajeEliminar.Visible = False
        ' accion is set only when empty, so edits made while creating a new record keep "Nuevo"
        ' and repeated keystrokes do not reset the label.
        If accion = "" Then
            accion = "Modificando"
            MostrarMensajeAccion("Modificando")
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        AcCancelar()
        ' Reloads the edit permission for this form by its name, replacing the True that the
        ' new-record button forces.
        ModificarHabilitado = clase_color.ObtenerRestriccionModificar(Me.Name)
    End Sub

    Private Sub AcCancelar()
        fm_boton.Visible = False
        txtCodigoBarras.Visible = True
        Label5.Visible = True
        MostrarProducto()
    End Sub

    Private Sub AcNuevoCodigo()
        ' The overlay is positioned by adding Panel1's offset to frHijo's, and the rest of the
        ' form is disabled until txtNuevoCodigo loses focus.
        fr_NuevoCodigo.Top = frHijo.Top + Panel1.Top
        fr_NuevoCodigo.Left = frHijo.Left + Panel1.Left
        fr_NuevoCodigo.Visible = True
        frHijo.Enabled = False
        fr_botones.Enabled = False
        txtNuevoCodigo.Text = ""
        lblProducto.Text = txtnombre.Text
        txtNuevoCodigo.Focus()
    End Sub

    Private Sub cmdNuevoCodigo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNuevoCodigo.Click
        AcNuevoCodigo()
    End Sub

    Private Sub txtNuevoCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = clase_color.ObtenerColor_Foco
    End Sub

    Private Sub txtNuevoCodigo_LostFocus_2(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = clase_color.ObtenercolorTextBox
    End Sub

    Private Sub cbSeccion_SelectedIndexChanged_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbEditorial.SelectedIndexChanged, cbGenero.SelectedIndexChanged, cbAutor.SelectedIndexChanged, cbLengua.SelectedIndexChanged
        If ModificarHabilitado = True Then
            If limpiarCampos = True Then
                ModoCambios()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing the overlay re-enables the form and calls MostrarProducto again.
    ''' </summary>
    Private Sub txtNuevoCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        fr_NuevoCodigo.Visible = False
        frHijo.Enabled = True
        fr_botones.Enabled = True
        MostrarProducto()
    End Sub

    Private Sub txtNuevoCodigo_GotFocus_1(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = clase_color.ObtenerColor_Foco
    End Sub

    Private Sub txtNuevoCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Acts only on Enter (character 13).
        If Asc(e.KeyChar) = 13 Then
            Dim i As Long
            i = _Principal.ExisteCodigo(conf, txtNuevoCodigo.Text, codLibro)
            ' ExisteCodigo returns -1 when the code is free; any other value is used as the code
            ' of the product that already owns it.
            If i = -1 Then

                _Principal.AñadirCodigoBarras(conf, cn, txtNuevoCodigo.Text, codLibro, grid_Codigos, ConsultaModificar, BorrarHabilitado)
                ' Clearing the box lets several barcodes be entered one after another without
                ' leaving the overlay.
                txtNuevoCodigo.Text = ""
            Else
                ' Str adds a leading space for positive numbers, so 42 is passed as " 42".
                MsgBox("Este código ya pertenece a " & _Principal.obtenernomProdXCodigo(conf, Str(i)), MsgBoxStyle.Information, "Atención")
            End If

        End If
    End Sub

    Private Sub txtNuevoCodigo_LostFocus_1(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = clase_color.ObtenercolorTextBox
    End Sub

    Private Sub cbGenero_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub grid_Productos_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim fila As Long
        If grid_Productos.Rows.Count = 0 Then
            Exit Sub
        End If
        fila = e.RowIndex
        ' A double-click on the header row gives RowIndex -1, which falls back to the first row.
        If fila < 0 Or fila >= grid_Productos.Rows.Count Then
            fila = 0
        End If

        grid_Productos.ClearSelection()
        grid_Productos.CurrentCell = grid_Productos.Rows(fila).Cells(2)
        grid_Productos.Refresh()
        MostrarProducto()
    End Sub


    Private Sub cmdEtiquetasConImagen_Click(sender As Object, e As EventArgs)
        Dim txt As String = _Utilidades.ObtenerTipoLic

        ' A "DEMO" licence type only shows the expired-module dialog.
        If txt = "DEMO" Then
            Dim f As New Avisos.frmModCaducado(cn, _usuario, _pass, Red, Directorio)
            f.ShowDialog()
        Else


            Dim rf As New Recuperar.Productos
            Dim RET As String


            RET = rf.Recuperar(cn)
            ' "%" is treated as nothing chosen; any other result is read as a barcode and a name
            ' separated by a carriage return.
            If RET <> "%" Then
                ' The grid is reloaded before the search so the recovered product can be found
                ' among its rows.
                _Principal.cargarGridProductos(cn, grid_Productos, bsProductos, False, False, False, True, True)
                Dim codigobarras As String = Split(RET, Chr(13))(0)
                Dim nombre As String = Split(RET, Chr(13))(1)

                _Principal.BuscarEnGrid(codigobarras, nombre, "codigo", "nombre", grid_Productos)
                MostrarProducto()
            End If
        End If
    End Sub

    Private Sub cmdAgregarSeccion_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        ' False from the limit check means more products may be added; otherwise the limit notice
        ' is shown instead.
        If _Utilidades.ComprobarLimiteItems("PRODUCTOS") = False Then
            ' Forces editing on so the new record's fields can be filled, whatever the stored
            ' permission; cmdCancelar_Click restores it.
            Me.ModificarHabilitado = True
            Me.lblMensajeEliminar.Visible = False
            LimpiarFormulario()

            _Principal.darcodigo(conf, codLibro, txtcodigo)
            ' Stock is made editable for a new record.
            txtStock.ReadOnly = False

            txtnombre.Focus()
            accion = "Nuevo"
            MostrarMensajeAccion("Nuevo")

        Else
            Dim vn As New Avisos.frmAvisoLimite(cn, _usuario, _pass, Red, Directorio, "PRODUCTOS")
            vn.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The parameter shadows the accion field. All three labels are hidden first and moved onto
    ''' lblInfoAlta's position, so at most one shows, always in the same place; an unknown value
    ''' leaves all of them hidden.
    ''' </summary>
    Private Sub MostrarMensajeAccion(ByVal accion As String)
        Me.lblInfoAlta.Visible = False
        Me.lblInfoModificando.Visible = False
        Me.lblInfoEliminando.Visible = False

        Me.lblInfoModificando.Location = Me.lblInfoAlta.Location
        Me.lblInfoEliminando.Location = Me.lblInfoAlta.Location
        Select Case accion
            Case "Nuevo"
                Me.lblInfoAlta.Visible = True
            Case "Modificando"
                Me.lblInfoModificando.Visible = True
            Case "Eliminando"
                Me.lblInfoEliminando.Visible = True
        End Select
    End Sub


End Class

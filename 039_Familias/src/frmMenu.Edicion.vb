' Edits a menu family on this form and links products to it as level 1, 2 or 3 rows in
' [Familias-Relacion]. The form switches between a browse mode and an edit mode:
' ModoCambios/habilitardatos unlock the fields, and a save through bt_aceptar_Click or a cancel
' returns to ModoNavegacion/deshabilitardatos. The form shares state across its handlers:
' accionmenu records whether the edit is a new family or a change, nivelproducto holds the level
' picked with the three level buttons, and codFamiliaActual and lblCodFamilia.Tag identify the
' family. A level button must be pressed before a double-click on the product grid inserts
' anything, which is why btnAñadir_Click presses the first one itself.
Imports PanelTactil2017
Imports UtilidadesNet
Partial Public Class frmMenu
    Inherits Form

    ''' <summary>
    ''' Takes the clicked item's code from contenedor.Valor and, after confirmation, links it under
    ''' codFamiliaActual at level 3, the same level the dessert button sets in nivelproducto.
    ''' </summary>
    Sub objPanel_productostercer_Click(sender As Object, contenedor As ObjetoPanel) Handles objPanel_productostercer.ClickBoton
        Dim resp As String
        Dim nivel As Integer
        Dim codFamilia As Long
        codFamilia = contenedor.Valor
        Dim nombreFamilia As String
        nombreFamilia = contenedor.TextoLabel
        resp = MsgBox(msgAñadir_lbproductospostre, MsgBoxStyle.OkCancel)
        ' MsgBox returns a MsgBoxResult, which is held here as text; OK is 1, so Cancel (2) skips
        ' the insert.
        If resp = 1 Then
            nivel = 3
            Dim filas As Integer = conex_bd.GrabacionBD("INSERT INTO [Familias-Relacion] (CodigoProducto, Nivel, CodigoMenu) VALUES (" & codFamilia & ", " & nivel & ", " & codFamiliaActual & ");")
            cargarproductospostre(codFamilia) ' a buscar los productos de la familia y cargarlos en el grid
        End If
    End Sub

    ''' <summary>
    ''' Locks every editing control after a save, a cancel or closing the product list;
    ''' habilitardatos undoes exactly this set. btnAñadir is included, and btnAñadir_Click relies on
    ''' that to tell whether a save happened.
    ''' </summary>
    Sub deshabilitardatos()

        bt_anadir_postre.Enabled = False
        bt_anadir_segundo.Enabled = False
        bt_anadir_primero.Enabled = False
        txt_impuesto.Enabled = False
        txt_nombre_menu.Enabled = False
        txt_pvp.Enabled = False
        txt_posicionpantalla_menu.Enabled = False
        txt_descripcionnumerica_menu.Enabled = False
        txt_nombre_menu.Enabled = False
        bt_colorfamilia_menu.Enabled = False
        picimagenfamiliamenu.Enabled = False
        Check_mostrarencaja_si_menu.Enabled = False
        btnAñadir.Enabled = False
        cmdQuitarImagen.Enabled = False
    End Sub

    Sub habilitardatos()

        bt_anadir_postre.Enabled = True
        bt_anadir_segundo.Enabled = True
        bt_anadir_primero.Enabled = True
        txt_impuesto.Enabled = True
        txt_nombre_menu.Enabled = True
        txt_pvp.Enabled = True
        txt_posicionpantalla_menu.Enabled = True
        txt_descripcionnumerica_menu.Enabled = True
        txt_nombre_menu.Enabled = True
        bt_colorfamilia_menu.Enabled = True
        picimagenfamiliamenu.Enabled = True
        Check_mostrarencaja_si_menu.Enabled = True
        btnAñadir.Enabled = True
        cmdQuitarImagen.Enabled = True
    End Sub

    Private Sub btnNuevaFamilia_Click(sender As Object, e As EventArgs)

        ' A new family starts only when the limit check returns False; otherwise the limit warning
        ' is shown and its result is not used. accionmenu is set first because bt_aceptar_Click
        ' runs the duplicate-description check only for addnewFamilia.
        If ComprobarLimiteItems("Familias") = False Then
            accionmenu = addnewFamilia
            limpiarcajas()
            habilitardatos()
            ModoCambios()
        Else
            Dim frm As New Avisos.frmAvisoLimite(conexion, disco, proc, redi, idiomaActual, "Familias")
            Dim resp As DialogResult = frm.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Resets the fields to the defaults for a new family: shown on the till, no image, an empty
    ''' image Tag and the default button colour.
    ''' </summary>
    Public Sub limpiarcajas()
        txt_descripcionnumerica_menu.Text = ""
        txt_impuesto.Text = ""
        txt_nombre_menu.Text = ""
        txt_posicionpantalla_menu.Text = ""
        txt_pvp.Text = ""
        txt_impuesto.Text = ""
        Check_mostrarencaja_si_menu.Checked = True
        picimagenfamiliamenu.Image = Nothing
        picimagenfamiliamenu.Tag = ""
        bt_colorfamilia_menu.BackColor = ObtenercolorFondoBoton
    End Sub

    ''' <summary>
    ''' Puts the accept button where the exit button was and the cancel button where the delete
    ''' button was, so the pair takes their place. The lists and the touch panel are hidden so no
    ''' other family can be picked in the middle of an edit.
    ''' </summary>
    Public Sub ModoCambios()
        bt_aceptar.Location = bt_salir.Location
        bt_aceptar.Visible = True
        bt_cancelar.Location = cmdeliminar.Location
        bt_cancelar.Visible = True
        cmdeliminar.Visible = False
        cmdmodificar.Visible = False
        cmdnuevo.Visible = False
        bt_salir.Visible = False
        Panelproductosmenu.Visible = False
        Panel_lista_producto.Visible = False
        frFamiliaNueva.Visible = True
        PanelTactil_familias.Visible = False

    End Sub
    ''' <summary>
    ''' Reverses ModoCambios and shows Panel_datos_menu again, which AñadirProductos hides. The
    ''' product list stays hidden.
    ''' </summary>
    Public Sub ModoNavegacion()
        cmdeliminar.Visible = True
        cmdmodificar.Visible = True
        cmdnuevo.Visible = True
        bt_salir.Visible = True
        bt_aceptar.Visible = False
        bt_cancelar.Visible = False
        Panel_lista_producto.Visible = False
        Panel_datos_menu.Visible = True
        Panelproductosmenu.Visible = True
        frFamiliaNueva.Visible = False
        PanelTactil_familias.Visible = True

    End Sub


    Private Sub bt_salir_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btnAñadir_Click(sender As Object, e As EventArgs)
        ' FaltanDatos returns True when a field is missing or invalid, so the save and the product
        ' list are reached only with complete data.
        If FaltanDatos() = False Then
            ' The event argument is passed as Nothing because the accept handler never reads it.
            bt_aceptar_Click(bt_aceptar, Nothing)
            ' A successful save locks the fields, this button too; still enabled, nothing was saved.
            If btnAñadir.Enabled Then Exit Sub
            AñadirProductos()
            ' Selects level 1 and highlights its button. Without this, nivelproducto would keep
            ' whatever value it had earlier when the grid is double-clicked.
            bt_anadir_primero_Click(bt_anadir_primero, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Shows the product list beside the menu's products. It re-enables the fields that the save
    ''' just locked so the level buttons respond, then fills the grid and redisplays the family
    ''' stored in lblCodFamilia.Tag.
    ''' </summary>
    Public Sub AñadirProductos()
        bt_salir.Visible = False
        cmdeliminar.Visible = False
        cmdmodificar.Visible = False
        cmdnuevo.Visible = False
        bt_cancelar.Visible = False
        Panel_datos_menu.Visible = False
        Panel_lista_producto.Visible = True
        Panelproductosmenu.Visible = True

        habilitardatos()
        cargarlistaproductos()
        MostrarDatosFamilia(lblCodFamilia.Tag)


    End Sub

    Public Sub cargarlistaproductos()

        grid_productos.Visible = True
        Dim consul As String
        ' Lists only products with desglose set that are not marked as cancelled (Baja null or
        ' false), ordered by name.
        consul = "select CodigoProducto, Nombre, PVP1, Orden from productos where (desglose = True and (isnull(Baja) or Baja = false)) order by Nombre"
        Dim dt As DataTable = conex_bd.ConsultaBD_DataTable(consul)
        grid_productos.DataSource = dt
        ' Column 0 is CodigoProducto. It is hidden but still read through Cells(0) by the
        ' double-click handler.
        grid_productos.Columns(0).Visible = False

        ' The three widths are 25/50/25 percent of the grid width; on a 400-pixel grid that gives
        ' price 100, name 200 and order 100.
        grid_productos.Columns(2).Width = CInt(((grid_productos.Width * 25) / 100))
        grid_productos.Columns(1).Width = CInt(((grid_productos.Width * 50) / 100))
        grid_productos.Columns(3).Width = CInt(((grid_productos.Width * 25) / 100))
        grid_productos.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_productos.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Runs one TieneFamilia query per row and paints yellow each row whose product it finds.
        For Each fila As DataGridViewRow In grid_productos.Rows
            If TieneFamilia(fila.Cells("CodigoProducto").Value) Then
                fila.DefaultCellStyle.BackColor = Color.Yellow
            End If
        Next

        ' The same DataTable feeds dataproductos, so Filtrar_DataGridView filters exactly the rows
        ' shown here.
        dataproductos.DataSource = dt

    End Sub

    Public Function Filtrar_DataGridView(ByVal texto As String, ByVal campo As String, ByVal DataGridView As DataGridView) As Integer
        ' Doubles quotes so the text can sit inside the quoted Like literal; for example, O'Neil
        ' becomes O''Neil.
        texto = texto.Replace("'", "''")
        If dataproductos.DataSource Is Nothing Then
            ' In a function declared As Integer, Nothing comes back as 0.
            Return Nothing
        Else
            Try
                Dim f As String = String.Empty
                ' Empty text leaves the filter empty, which shows every row.
                If (texto.Length > 0) Then
                    If campo.Contains("Todos") Then
                        f = String.Format("Convert([Nombre], System.String) Like '%{0}%' ", texto)
                    Else
                        f = String.Format("Convert([{0}], System.String) Like '%{1}%' ", campo, texto)

                    End If
                End If
                dataproductos.Filter = f

                DataGridView.DataSource = dataproductos.DataSource
                ' Returns the number of rows that pass the filter; after an error it falls through
                ' to 0.
                Return dataproductos.Count
            Catch ex As Exception
                MsgBox(ex.Message.ToString(), MsgBoxStyle.Critical)
            End Try
        End If
        Return 0
    End Function

    'FUNCION PARA SABER SI EL PRODUCTO TIENE FAMILIA Y CAMBIAR EL COLOR A AMARILLO.

    Public Function TieneFamilia(ByVal cod As Long) As Boolean
        ' True when Productos has a row with that code and desglose set.
        Dim tiene As Boolean = False
        Dim consul As String = "select CodigoProducto  From Productos where desglose = true and Codigoproducto = " & cod
        Dim dr As DataTableReader = conex_bd.ConsultaBD_DataTableReader(consul)
        If dr.Read() Then
            tiene = True
        End If
        dr.Close()
        Return tiene
    End Function

    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs)
        ' For a new family with a numeric description, a duplicate in [Familias-Menu] only
        ' produces a message; the save below still runs.
        If accionmenu = addnewFamilia Then
            If txt_descripcionnumerica_menu.Text.Length > 0 Then
                If dupDescripcion() Then
                    MsgBox(msgCodNumNoMostrado, MsgBoxStyle.Information, titulo_msg)
                End If
            End If
        End If

        ' Only a successful save reloads the families, shows the saved one and locks the form
        ' again.
        If guardarCambios() = True Then
            CargarFamilias(True)
            MostrarDatosFamilia(lblCodFamilia.Tag)
            ModoNavegacion()
            deshabilitardatos()
        End If
    End Sub

    Public Function ObtenerCodigo() As Long
        Dim codigo As Long = 1
        Dim consul As String
        consul = "select max (CodigoMenu)As CodigoMenu from [Familias-Menu]"
        Dim dr As DataTableReader = conex_bd.ConsultaBD_DataTableReader(consul)
        ' MAX over an empty table returns DBNull, which is treated as 0, so the first code is 1; a
        ' maximum of 14 gives 15.
        If dr.Read Then
            codigo = IIf(IsDBNull(dr.Item("CodigoMenu")), 0, dr.Item("CodigoMenu")) + 1
        End If
        dr.Close()
        Return codigo
    End Function


    Private Function FaltanDatos() As Boolean
        Dim Salir = False
        ' The tax value is checked first, and only when the connection is open and taxes are
        ' active. Non-numeric text is checked as 0, and when no match is found the function
        ' returns True at once.
        If txt_impuesto.Text.Length > 0 Then
            If ConexionAbierta(conex_bd) AndAlso ImpuestosActivos(conex_bd) Then
                Dim conex As New FacturacionElectronicaPV.ConexionNet(conex_bd._conexion)
                Dim MsgRes As Boolean = FacturacionElectronicaPeru.FuncionesComunes.ComprobarImpuesto(conex, If(IsNumeric(txt_impuesto.Text), CDbl(txt_impuesto.Text), 0), False)
                If MsgRes = False Then
                    Dim resp As MsgBoxResult = MsgBox("No se ha encontrado el valor de impuesto " & txt_impuesto.Text & "." & vbCrLf & "Cree un producto nuevo con el valor de impuesto para poder asignarlo a la familia.", MsgBoxStyle.Information, "Aviso")
                    txt_impuesto.Focus()
                    Return True
                End If
            End If
        End If
        ' The checks run in order (name, position, numeric description, PVP, tax). The first
        ' missing field shows its message, takes the focus and makes the result True.
        If txt_nombre_menu.Text.Length > 0 Then
            If numFamilia > 0 Then
                If txt_posicionpantalla_menu.Text.Length > 0 Then
                    If txt_descripcionnumerica_menu.Text.Length > 0 Then
                        If txt_pvp.Text.Length > 0 Then
                            If txt_impuesto.Text.Length > 0 Then

                            Else
                                MsgBox(msgNoImp, vbInformation, titulo_msg)
                                Dim ok1 As Boolean = txt_impuesto.Focus()
                                Salir = True
                            End If

                        Else
                            MsgBox(msgSinPvp, vbInformation, titulo_msg)
                            Dim ok1 As Boolean = txt_pvp.Focus()
                            Salir = True
                        End If

                    Else
                        Dim resp As MsgBoxResult = MsgBox(msgNoDescripcion, MsgBoxStyle.Information, titulo_msg)
                        Dim ok1 As Boolean = txt_descripcionnumerica_menu.Focus()
                        Salir = True
                    End If

                Else
                    Dim resp As MsgBoxResult = MsgBox(msgNoPosicion, MsgBoxStyle.Information, titulo_msg)
                    Salir = True
                    txt_posicionpantalla_menu.Focus()
                End If
            Else
                ' When numFamilia is not above 0, it is set to 1 and the remaining field checks
                ' are skipped, so the result is False.
                numFamilia = 1
            End If
        Else
            Dim resp As MsgBoxResult = MsgBox(msgNoName, MsgBoxStyle.Information, titulo_msg)
            Salir = True
            Dim ok1 As Boolean = txt_nombre_menu.Focus()
        End If
        Return Salir
    End Function

    Private Function dupDescripcion()
        'si devuelve true es que ya hay un menu con esa misma descripcion
        Dim res As Boolean = False
        Dim consul As String
        ' Val reads the leading number of the text, so "12abc" searches 12 and "abc" searches 0.
        consul = "SELECT descripcionnumerica FROM [Familias-Menu] where descripcionnumerica=" & Val(txt_descripcionnumerica_menu.Text)
        Dim dr As DataTableReader = conex_bd.ConsultaBD_DataTableReader(consul)

        If dr.Read Then
            res = True
        End If
        dr.Close()

        Return res
    End Function
    ''' <summary>
    ''' True when this menu already has the product at this level, and the user is told so. The
    ''' double-click handler inserts only on False.
    ''' </summary>
    Public Function existeProducto(ByVal codFamilia As Long, ByVal codProducto As Long, ByVal nivel As Long) As Boolean
        Dim existe As Boolean = False
        Dim consul As String = "select * from [Familias-Relacion] where CodigoMenu = " & codFamilia & "AND CodigoProducto =" & codProducto & "AND Nivel = " & nivel
        Dim dr As DataTableReader = conex_bd.ConsultaBD_DataTableReader(consul)

        If dr.Read Then
            existe = True
            MsgBox(msgProductoAñadido, MsgBoxStyle.OkOnly)
        End If
        dr.Read()
        Return existe
    End Function

    Private Sub grid_productos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        ' A header click gives RowIndex -1 and is ignored.
        If e.RowIndex > (-1) Then
            Dim fila = e.RowIndex
            Dim Codigoproducto As String = grid_productos.Rows(fila).Cells(0).Value.ToString
            Dim nombreproducto As String = grid_productos.Rows(fila).Cells(1).Value.ToString
            Dim nivel As Integer
            Dim consultas As String = ""

            ' The product code is held as text and converted to Long for this call.
            If existeProducto(lblCodFamilia.Tag, Codigoproducto, nivelproducto) = False Then

                If nivelproducto = 1 Then
                    nivel = 1
                    ' Insert_BD_Local receives "field=value;" pairs; for example, menu 7, product
                    ' 42 and level 2 give CodigoMenu=7;CodigoProducto=42;Nivel=2;. After the
                    ' insert, only that level's list is reloaded.
                    consultas = "CodigoMenu=" & codFamiliaActual & ";"
                    consultas = consultas & "CodigoProducto=" & Codigoproducto & ";"
                    consultas = consultas & "Nivel=" & nivel & ";"
                    conex_bd.Insert_BD_Local("[Familias-Relacion]", consultas, "", False, "")
                    cargarproductosprimer(codFamiliaActual)

                ElseIf nivelproducto = 2 Then
                    nivel = 2
                    consultas = "CodigoMenu=" & codFamiliaActual & ";"
                    consultas = consultas & "CodigoProducto=" & Codigoproducto & ";"
                    consultas = consultas & "Nivel=" & nivel & ";"
                    conex_bd.Insert_BD_Local("[Familias-Relacion]", consultas, "", False, "")
                    cargarproductossegundo(codFamiliaActual)

                ElseIf nivelproducto = 3 Then
                    nivel = 3
                    consultas = "CodigoMenu=" & codFamiliaActual & ";"
                    consultas = consultas & "CodigoProducto=" & Codigoproducto & ";"
                    consultas = consultas & "Nivel=" & nivel & ";"
                    conex_bd.Insert_BD_Local("[Familias-Relacion]", consultas, "", False, "")
                    cargarproductospostre(codFamiliaActual)
                End If
            End If
        End If
    End Sub


    Private Sub cmdmodificar_Click(sender As Object, e As EventArgs)
        ' mod_menu means bt_aceptar_Click skips the duplicate-description check.
        accionmenu = mod_menu
        habilitardatos()
        ModoCambios()
    End Sub



    Private Sub bt_cancelar_Click(sender As Object, e As EventArgs)
        ' Marks the action as cancelled, locks the fields and returns to browsing before showing
        ' the initial screen.
        accionmenu = cancelarAccion
        deshabilitardatos()
        ModoNavegacion()
        PantallaInicial()

    End Sub

    Private Sub btnCerrarLista_Click(sender As Object, e As EventArgs)
        ' Leaves the product list and clears the level highlight, so no level button looks
        ' selected afterwards.
        ModoNavegacion()
        ColorearBotones()
        deshabilitardatos()

    End Sub

    Private Sub bt_anadir_primero_Click(sender As Object, e As EventArgs)
        ColorearBotones()
        ' nivelproducto decides which level a grid double-click inserts. The pressed button keeps
        ' the focus colour after ColorearBotones has reset all three.
        nivelproducto = 1
        sender.BackColor = ObtenerColor_Foco

    End Sub

    Private Sub bt_anadir_segundo_Click(sender As Object, e As EventArgs)
        ColorearBotones()
        nivelproducto = 2
        sender.BackColor = ObtenerColor_Foco

    End Sub

    Private Sub bt_anadir_postre_Click(sender As Object, e As EventArgs)
        ColorearBotones()
        nivelproducto = 3
        sender.BackColor = ObtenerColor_Foco

    End Sub

    Public Sub ColorearBotones()
        bt_anadir_primero.BackColor = ObtenercolorFondoBoton
        bt_anadir_segundo.BackColor = ObtenercolorFondoBoton
        bt_anadir_postre.BackColor = ObtenercolorFondoBoton
    End Sub

    Private Sub bt_colorfamilia_menu_Click(sender As Object, e As EventArgs)
        Dim Cambiar = New ColorDialog
        Dim MiColor As String

        If Cambiar.ShowDialog() = DialogResult.OK Then
            ' The ARGB integer is kept as text; for example, Color.Red becomes "-65536". It is
            ' also stored in cod_colorfondoboton_actual, and the colour is copied onto
            ' btnNuevaFamilia.
            MiColor = Cambiar.Color.ToArgb
            If MiColor.Length > 0 Then
                ' sender is typed As Object, so SkinColor and BackColor are resolved at run time
                ' on the clicked button.
                sender.SkinColor = MiColor
                sender.BackColor = Cambiar.Color
                btnNuevaFamilia.BackColor = Cambiar.Color
                cod_colorfondoboton_actual = MiColor
            End If
        End If

    End Sub

End Class

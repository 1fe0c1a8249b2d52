' Sets up and drives a form for editing menu families and the first, second and third course
' products attached to each. Load creates the database connection and the helper object, then
' PantallaInicial lays out the panels, fills the zone list and the family panel, and starts in
' "Navegar" mode with the data fields locked. A new family goes through "Nuevo" mode
' (ModoCambios), is saved by btnAñadir_Click and then leads into product selection
' (AñadirProductos). The shared state is the modo string, lblCodFamilia.Tag, which holds the shown
' family code (-1 while unsaved), and bs_productos, which the product filter works on.
Imports UtilidadesNet

Partial Public Class frmMenuFast
    Inherits System.Windows.Forms.Form

    Private Sub frmMenuFast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection must exist first, because the helper below receives it and
        ' PantallaInicial queries through it when it fills the zone list.
        conexion = New ConexionNet(conServ)
        Utilidades = New Utilidades1Net(conexion, ip_servidor, nombreBD, usuarioBD, Application.StartupPath)

        PantallaInicial()

        LineaHorizontal1.ColorLinea = color_linea
        Label16.ForeColor = Color.FromArgb(CType(192, Byte), CType(64, Byte), CType(0, Byte))

    End Sub
    Public Sub PantallaInicial()
        ''Nos preparamos la pantalla (Lo que hacíamos con los botones salir y otros es ahora lo hacemos 
        'con los paneles llenos de labels y cambiando el tamaño de este para mostrar o ocultar secciones
        'Los paneles estan agrupados en flowlayoutpanel
        lb_tipofamilia_1.Text = tipo_familias

        ' Right-aligns each cost label to the menu panel's edge; for example, a panel 400 wide and
        ' a label 80 wide give Left = 320.
        lblCoste1.Left = Paneles_menu.Width - lblCoste1.Width
        lblCoste2.Left = Paneles_menu.Width - lblCoste2.Width
        lblCoste3.Left = Paneles_menu.Width - lblCoste3.Width

        Button2.Left = Me.chbasexmenu.Width + 50

        frFamiliaNueva.BackColor = ObtenercolorHijo

        ' The data panel sits in the top-left corner and the product list takes the same spot;
        ' AñadirProductos and ModoNavegacion show one and hide the other, so they never overlap
        ' visibly. The products panel goes just to the right with a 1-pixel gap.
        Panel_datos_menu.Left = 1
        Panel_datos_menu.Top = 1
        Panel_lista_producto.Location = Panel_datos_menu.Location
        Panelproductosmenu.Left = Panel_datos_menu.Left + Panel_datos_menu.Width + 1
        Panelproductosmenu.Top = 1

        ' frInfo shares the data panel's position as well.
        frInfo.Location = Panel_datos_menu.Location

        ''Cargamos el combo
        cargarzonas()

        ''Llamada a las familias
        CargarFamilias(False)

        ' btnAñadir_Click checks modo; only "Nuevo" triggers the position warning, so the form
        ' starts in "Navegar".
        modo = "Navegar"

        deshabilitardatos()

        Label2.Left = pic_icono.Left + pic_icono.Width

        frPrecio.BackColor = Panel_datos_menu.BackColor

        PanelTactil_familias.ColorLabelAccionPanel = ObtenercolorFondoBoton
        PanelTactilprimerplato_1.ColorLabelAccionPanel = ObtenercolorFondoBoton
        PanelTactilsegundoplato_1.ColorLabelAccionPanel = ObtenercolorFondoBoton
        PanelTactiltercerplato_1.ColorLabelAccionPanel = ObtenercolorFondoBoton
        Me.chbasexmenu.Checked = basesEnMenu

    End Sub
    Public Sub cargarzonas()
        Dim sSQL As String = "select cod, nombre from zonas order by nombre;"
        ' The DataTable is bound first and then the display and value columns are named, so the
        ' list shows zone names while SelectedValue yields the code.
        List_zonas.DataSource = conexion.ConsultaBD_DataTable(sSQL)
        List_zonas.DisplayMember = "nombre"
        List_zonas.ValueMember = "Cod"
    End Sub
    ''' <summary>
    ''' The clicked family's code goes into lblCodFamilia.Tag, which MostrarDatosFamilia,
    ''' AñadirProductos and btnAñadir_Click later read back.
    ''' </summary>
    Public Sub objPanel_Familias_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_Familias.ClickBoton
        lblCodFamilia.Tag = contenedor.Valor()
        NomFamiliaSeleccionada = contenedor.TextoLabel()
        colorfamiliaseleccionada = contenedor.BackColor
        Label6.Text = "Familia: " & NomFamiliaSeleccionada
        MostrarDatosFamilia(lblCodFamilia.Tag)


    End Sub
    Public Sub objPanel_productosprimer_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_productosprimer.ClickBoton


        Dim res As String
        Dim CodProd As Long
        Dim NomProd As String

        CodProd = contenedor.Valor()
        NomProd = contenedor.TextoLabel()

        ' Nothing is written unless the user presses OK. REPLACE INTO inserts the row, or replaces
        ' an existing row that clashes on a unique key, so clicking the same product twice does
        ' not fail.
        res = MsgBox("¿Desea Guardar el cambio?", MsgBoxStyle.OkCancel)
        If res = vbOK Then
            ' Type 1 marks first-course products; the sibling handlers use 2 and 3, and each
            ' reloads its own panel with the clicked product code.
            Dim tipo_producto1 As Integer = 1
            Dim resultado As Integer

            resultado = conexion.GrabacionBD("Replace into familias_menu_detalle(cod_producto, tipo, cod_menu) values (" & CodProd & _
                                             ", " & tipo_producto1 & ", " & CodFamiliaSeleccionada & ")")
            cargarproductosprimer(CodProd)


        End If
    End Sub
    Public Sub objPanel_productossegundo_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_productossegundo.ClickBoton


        Dim res As String
        Dim CodProd As Long
        Dim NomProd As String

        CodProd = contenedor.Valor()
        NomProd = contenedor.TextoLabel()

        res = MsgBox("¿Desea Guardar el cambio?", MsgBoxStyle.OkCancel)
        If res = vbOK Then
            Dim tipo_producto2 As Integer = 2
            Dim resultado As Integer
            resultado = conexion.GrabacionBD("Replace into familias_menu_detalle(cod_producto, tipo, cod_menu) values (" & CodProd & _
                                             ", " & tipo_producto2 & ", " & CodFamiliaSeleccionada & ")")
            cargarproductossegundo(CodProd)

        End If
    End Sub
    Public Sub objPanel_productostercer_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_productostercer.ClickBoton


        Dim res As String
        Dim CodProd As Long
        Dim NomProd As String

        CodProd = contenedor.Valor()
        NomProd = contenedor.TextoLabel()

        res = MsgBox("¿Desea Guardar el cambio?", MsgBoxStyle.OkCancel)
        If res = vbOK Then
            Dim tipo_producto3 As Integer = 3
            Dim resultado As Integer
            resultado = conexion.GrabacionBD("Replace into familias_menu_detalle(cod_producto, tipo, cod_menu) values (" & CodProd & _
                                             ", " & tipo_producto3 & ", " & CodFamiliaSeleccionada & ")")
            ' Type 3 products are refreshed through the dessert loader.
            cargarproductospostre(CodProd)

        End If
    End Sub
    ''' <summary>
    ''' This method and habilitardatos switch the same set of controls, so a control added to one
    ''' needs adding to the other to keep the read-only and edit states matched.
    ''' </summary>
    Public Sub deshabilitardatos()
        ' deshabilitamos los datos que estan en el panel de datos para que no podamos cambiar nada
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
        txtNivel1.Enabled = False
        txtNivel2.Enabled = False
        txtNivel3.Enabled = False
        txtNumProd1.Enabled = False
        txtNumProd2.Enabled = False
        txtNumProd3.Enabled = False
        chbasexmenu.Enabled = False
        txtCoste.Enabled = False
        cmdQuitarImagen.Enabled = False
        List_zonas.Enabled = False
    End Sub
    Public Sub habilitardatos()
        ' habilitar todos los datos que estan en el panel de datos para que podamos cambiar cosas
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
        txtNivel1.Enabled = True
        txtNivel2.Enabled = True
        txtNivel3.Enabled = True
        txtNumProd1.Enabled = True
        txtNumProd2.Enabled = True
        txtNumProd3.Enabled = True
        chbasexmenu.Enabled = True
        txtCoste.Enabled = True
        cmdQuitarImagen.Enabled = True
        List_zonas.Enabled = True
    End Sub
    Private Sub cmdnuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ''Mostramos mensaje si hemos llegado al limite


        If Utilidades.ComprobarLimiteItems("Familias") Then
            ' When the helper reports the family limit reached, only the notice dialog is shown
            ' and the form stays in navigation mode.
            Dim avl As New Avisos.frmAvisoLimite(conn, disco, proc, RedimisionarNet, _idiomaTrad, "Familias")
            Dim sss = avl.ShowDialog()
        Else
            ' The order matters: modo is set before anything else, the fields are cleared, then
            ' enabled, and only then is the layout switched.
            modo = "Nuevo"
            limpiarcajas()
            habilitardatos()
            ModoCambios()

        End If

    End Sub

    ''' <summary>
    ''' Resets the form for a new family: levels 1, 2 and 3, one product per level, shown in the
    ''' till, no zone selected and no image.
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
        txtNivel1.Text = "1"
        txtNivel2.Text = "2"
        txtNivel3.Text = "3"
        txtNumProd1.Text = "1"
        txtNumProd2.Text = "1"
        txtNumProd3.Text = "1"
        List_zonas.SelectedIndex = -1

        ' A Tag of -1 means no stored family is on screen yet.
        lblCodFamilia.Tag = -1

    End Sub
    ''' <summary>
    ''' Accept takes the exit button's place and cancel takes delete's place, so they stand on the
    ''' same row. The navigation buttons and the product and family panels are hidden, leaving only
    ''' the new-family frame.
    ''' </summary>
    Public Sub ModoCambios()
        'En Modo exclusivo placemos los botones de aceptar o cancelar cambios en la lina del panel de datos
        bt_aceptar.Location = bt_salir.Location
        bt_aceptar.Visible = True
        bt_cancelar.Location = cmdeliminar.Location
        bt_cancelar.Visible = True

        'Ocultamos la botonera superior 
        cmdeliminar.Visible = False
        cmdmodificar.Visible = False
        cmdnuevo.Visible = False
        bt_salir.Visible = False
        ' ocultas las secciones, productos y paneles que no se usen
        Panelproductosmenu.Visible = False
        Panel_lista_producto.Visible = False
        frFamiliaNueva.Visible = True
        PanelTactil_familias.Visible = False

    End Sub

    ''' <summary>
    ''' Undoes ModoCambios. Here the product list stays hidden while the data and products panels
    ''' show again.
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

    Private Sub bt_salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Visibility of bt_aceptar is the success signal: a successful save ends in ModoNavegacion,
    ''' which hides it. If it is still visible the save failed and the form stays in change mode.
    ''' Otherwise it moves on to product selection and opens the first-course addition.
    ''' </summary>
    Private Sub bt_aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ComprobarGuardo() = False Then  '////Sino hemos guardado 
            btnAñadir_Click(bt_aceptar, Nothing) '////guardamos
            If bt_aceptar.Visible Then Exit Sub '////no se ha guardado, seguimos en modo cambios
            AñadirProductos()   '//////nos pasamos a la seleccion de productos
            bt_anadir_primero_Click(bt_anadir_primero, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Swaps the data panel for the product list, unlocks the fields, loads every product and
    ''' redraws the current family's data.
    ''' </summary>
    Public Sub AñadirProductos()

        'This subroutine is used to add products to the datas.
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

    ''' <summary>
    ''' Column indexes follow the SELECT order: 0 cod (hidden), 1 nombre, 2 PVP, 3 tipo.
    ''' </summary>
    Public Sub cargarlistaproductos()
        grid_productos.Visible = True

        Dim sSQL As String = "select cod,nombre,PVP,tipo from Productos order by nombre;"
        Dim dtLista As DataTable = conexion.ConsultaBD_DataTable(sSQL)


        grid_productos.DataSource = dtLista
        grid_productos.Columns(0).Visible = False

        ' The / operator gives a Double that is rounded into the Integer width; for example, a
        ' grid 400 wide gives nombre 200 and PVP and tipo 100 each.
        grid_productos.Columns(2).Width = (grid_productos.Width * 25) / 100
        grid_productos.Columns(1).Width = (grid_productos.Width * 50) / 100
        grid_productos.Columns(3).Width = (grid_productos.Width * 25) / 100

        grid_productos.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_productos.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' TieneFamilia runs one query per row; a row turns yellow when at least one product has
        ' cod_familia equal to that row's code.
        For Each row As DataGridViewRow In grid_productos.Rows
            If TieneFamilia(row.Cells("Cod").Value) Then
                row.DefaultCellStyle.BackColor = Color.Yellow
            End If

        Next row

        ' bs_productos gets the same table so Filtrar_DataGridView has a source to filter.
        bs_productos.DataSource = dtLista

    End Sub


    ''' <summary>
    ''' Users type * as the wildcard and it becomes % for the LIKE filter. A campo containing
    ''' "Fecha" gets an IN list taken from texto as written. Any other column is converted to text
    ''' and matched anywhere; for example, texto "ar*z" on nombre gives CONVERT([nombre],
    ''' 'System.String') LIKE '%ar%z%'. Empty texto clears the filter. It returns the filtered row
    ''' count, or 0 when nothing is bound or the filter throws after showing the error.
    ''' </summary>
    Public Function Filtrar_DataGridView(texto As String, campo As String, DataGridView As DataGridView) As Integer


        texto = texto.Replace("*", "%")


        If bs_productos.DataSource Is Nothing Then
            Return 0
        Else
            Try
                Dim sFilter As String = String.Empty
                If texto.Length > 0 Then

                    Select Case True

                        Case campo.Contains("Fecha")

                            sFilter = String.Format("[Fecha] IN({0})", texto)

                        Case Else
                            sFilter = String.Format("CONVERT([{0}], 'System.String') LIKE '%{1}%'", campo, texto)

                    End Select

                End If

                bs_productos.Filter = sFilter
                DataGridView.DataSource = bs_productos.DataSource
                Return bs_productos.Count

            Catch ex As Exception
                MsgBox(ex.Message.ToString(), vbCritical)
            End Try
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Returns True as soon as the reader yields one row; the reader is closed before returning in
    ''' both cases.
    ''' </summary>
    Public Function TieneFamilia(cod As Long) As Boolean
        Dim resultado As Boolean = False
        Dim sSQL As String = "select nombre from Productos where cod_familia = " & cod
        Dim dtLista As DataTableReader = conexion.ConsultaBD_DataTableReader(sSQL)

        If dtLista.Read Then
            resultado = True
        End If
        dtLista.Close()
        Return resultado
    End Function

    Private Sub btnAñadir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' For a new family with a position given, comprobarcorto decides whether to warn that
        ' saving changes the position. The message is only a warning and the save still goes
        ' ahead.
        If modo = "Nuevo" Then
            If txt_descripcionnumerica_menu.Text.Length > 0 Then
                If comprobarcorto() = True Then
                    MsgBox("Si guardas estos cambios modificaras la posicion", MsgBoxStyle.Information, "AVISO")
                End If
            End If
        End If

        ''Grabamos productos familia

        If GuardarCambios() Then '' si los cambios se efectuan correctamente
            ' On success the families are reloaded, the current one redrawn and the form locked
            ' back into navigation. On failure nothing here runs, so the change-mode buttons stay
            ' visible, which bt_aceptar_Click relies on.
            CargarFamilias(True)
            MostrarDatosFamilia(lblCodFamilia.Tag)
            ModoNavegacion()
            deshabilitardatos()
        End If

    End Sub
End Class

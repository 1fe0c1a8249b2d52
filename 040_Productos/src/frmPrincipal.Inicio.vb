' Sets up the product maintenance form, from opening the database connection to showing the first
' screen. Either constructor sets up the connection, the colour and resize helpers and the report
' database name, then calls lanzarPrincipal. The Load handler then builds the utility object,
' reads the configuration (decimal places, associated employee, and a flag that shows panelCR) and
' calls PantallaInicial. PantallaInicial resets the input boxes, fills the zone list and the
' product grid, and builds the touch panels of families (from table_zonas) and suppliers. A panel
' click stores the chosen Id in the Tag of lblCodFamilia or lblProveedor, where it is kept as the
' current selection, with -1 meaning none. The product and ingredient grids share position, size
' and lblNroElementos, and are never both visible.
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Image
Imports UtilidadesNet
Imports PanelTactil2017
Imports BotonAyuda

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Public tablaproductos As DataTable

    Dim buscarproducto1 As String = ""
    Dim idfamilia1 As Integer = 0
    Dim codfamilia1 As String = ""

    Dim nombrefamilia1 As String = ""
    Dim nombreorderfamilia1 As String
    Dim nombreorderfamilia2 As String
    Dim tipoorden As String
    Dim codfamilianueva1 As String

    Dim idproducto1 As Integer
    Dim codproducto1 As String
    Dim imagenproducto1 As String
    Public indexfila As Integer = 1
    Public nombreproducto1 As String
    Public codproductos1 As String
    Public codbarras1 As String
    Public nombrefamilias1 As String
    Public coste1 As String
    Public iva1 As String
    Public pvp1 As String
    Public stockmin1 As String
    Public stockactual1 As String
    Public seccion1 As String
    Public descripcion1 As String
    Public productos_encontrados As Integer
    Public ModoActual As Integer = 1
    Private numdecimales1 As Integer = 2
    Dim miProveedor As BindingSource = New BindingSource()
    Public cornada As New ComprobacionesNet

    Dim isCR As Boolean = False
    ''' <summary>
    ''' Stays -1 until Load replaces it with ObtenerEmpleado's result, which is itself -1 when the
    ''' per-company configuration has no row with registro=1.
    ''' </summary>
    Public _idEmpleado As Long = -1

    ''' <summary>
    ''' Name and colour of the last chosen family; written by CargarFamilias when bandera is False
    ''' and by every family button click.
    ''' </summary>
    Public nombrefamilia_anterior As String
    Public color_familia_anterior As System.Drawing.Color


    ''' <summary>
    ''' Constructor for callers that already hold an open connection and know disk, processor and
    ''' language; the caller's OleDbConnection is reused rather than opened here.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)

        _conexion = conexion
        _cnn = New ConexionNet(_conexion)

        _disco = disco
        _procesador = proc

        'saco la configuracion de color
        _cfg = New ColorearNet(_conexion, _disco, _procesador, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & "." & Me.GetType.ToString)

        _red = New RedimensionarNet(_conexion, _disco, _procesador)

        _idTraduccion = idiomaTrad

        ' Disk and processor are simply concatenated, so disco "01" and proc "02" give "0102",
        ' later used as the suffix of table_configuraciones_ in ObtenerEmpleado.
        _coremp = _disco & _procesador

        AbroConexionInformes()

        ' _CR_BD must be set before Load, which passes it into Utilidades1Net.
        _CR_BD = obtenerNombreBD()


        ' Runs only after every shared field above is assigned, so it can use the connection,
        ' colours and company suffix.
        lanzarPrincipal()
    End Sub

    'constructor llamado directamente desde ejecutable
    Public Sub New()

        ObtenerDisco_Procesador(_disco, _procesador)

        _cnn = ConexionNet.AbrirConexion()

        _conexion = _cnn._conexion

        _red = New RedimensionarNet(_conexion, _disco, _procesador)

        '  saco la configuracion de color
        _cfg = New ColorearNet(_conexion, _disco, _procesador, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & "." & Me.GetType.ToString)

        _coremp = _disco & _procesador
        _idTraduccion = "ES"

        AbroConexionInformes()

        _CR_BD = obtenerNombreBD()

        lanzarPrincipal()


    End Sub

    ''' <summary>
    ''' Load rebuilds _cnn over _conexion, so both constructors end with the same wrapper; decimals
    ''' and employee are read before PantallaInicial so the first screen can use them.
    ''' </summary>
    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles Me.Load
        _cnn = New ConexionNet(_conexion)
        _util = New Utilidades1Net(_cnn, _disco, _procesador, _CR_BD, Application.StartupPath)
        objUtilidades = _util
        ' panelCR is only ever made visible here, never hidden, so it keeps its designer
        ' visibility when estaEnCR is False.
        isCR = estaEnCR()

        If isCR = True Then

            panelCR.Visible = True
        End If
        _numdecimales = Obtenerdecimales()
        _idEmpleado = ObtenerEmpleado()
        PantallaInicial()

        LineaHorizontal1.ColorLinea = color_barra

    End Sub

    ''' <summary>
    ''' Reads the first row of table_configuraciones; with no row or a null TPV_Decimales the result
    ''' is 2.
    ''' </summary>
    Function Obtenerdecimales() As Integer
        Dim numdecimales As Integer = 2
        Dim selectConfig As String = "select top 1 * from table_configuraciones "
        Dim TablaConfig As DataTableReader
        TablaConfig = _cnn.ConsultaBD_DataTableReader(selectConfig)
        If TablaConfig.Read Then
            numdecimales = IIf(IsDBNull(TablaConfig("TPV_Decimales")), 2, TablaConfig("TPV_Decimales"))
        End If
        TablaConfig.Close()

        Return numdecimales

    End Function


    ''' <summary>
    ''' Looks up the employee linked to this disk/processor pair; returns -1 when no row with
    ''' registro=1 exists.
    ''' </summary>
    Function ObtenerEmpleado() As Integer
        Dim idEmpleado As Integer = -1
        Dim selectConfig As String = "select top 1 * from table_configuraciones "
        Dim TablaConfig As DataTableReader
        TablaConfig = _cnn.ConsultaBD_DataTableReader(selectConfig)

        TablaConfig = _cnn.ConsultaBD_DataTableReader("select IdFichaUsuario_asociado from table_configuraciones_" & _coremp & " where registro=1")

        If TablaConfig.Read Then
            idEmpleado = TablaConfig("IdFichaUsuario_asociado")
        End If

        Return idEmpleado
    End Function

    ''' <summary>
    ''' Order matters: limpiarcajas resets both selection Tags to -1 before the panels are built,
    ''' and the ingredient grid is laid exactly over the product grid so switching only toggles
    ''' visibility.
    ''' </summary>
    Sub PantallaInicial()
        limpiarcajas()
        cargarzonas()

        cargarproductos()
        grid_ingredientes.Visible = False
        grid_productosventas.Visible = True
        grid_ingredientes.Size = grid_productosventas.Size

        grid_ingredientes.Location = grid_productosventas.Location
        fr_VerProductos.Location = GroupBox4.Location

        bt_ver_venta.ForeColor = Color.Black
        bt_ver_ingredientes.ForeColor = Color.Black

        ' Browsing state: accept/cancel hidden, new, modify and delete shown.
        bt_aceptar.Visible = False
        bt_cancelar.Visible = False
        cmdeliminar.Visible = True
        cmdmodificar.Visible = True
        cmdnuevo.Visible = True

        grid_productosventas.GridColor = _cfg.ObtenercolorZoom4
        grid_ingredientes.GridColor = _cfg.ObtenercolorZoom4

        colorcajatexto()

        ' With bandera False the supplier label ends up on the "..." placeholder with Tag -1.
        CargarPanelProveedores(False)

        cargardatosfamilias()
        cargardatosproducto()
        CargarFamilias(False)
        deshabilitardatos()

        cb_unidadesdemedia.BackColor = color_cajatexto

        txt_nombre.Focus()
        txt_nombre.BackColor = color_resalto
        Label2.Left = 70


    End Sub

    ''' <summary>
    ''' Builds the family touch panel: a white "..." placeholder with Valor -1 always comes first,
    ''' followed by one button per table_zonas row whose Valor is the row Id.
    ''' </summary>
    Sub CargarFamilias(Optional ByVal bandera As Boolean = False)


        Dim ListaPanelFamilias As New List(Of Object)

        Dim objPanel_Familias As New PanelTactil2017.ObjetoPanel
        objPanel_Familias.Valor = -1

        objPanel_Familias.TextoLabel = "..."
        objPanel_Familias.AlineacionTextoLabel = System.Drawing.ContentAlignment.TopCenter
        objPanel_Familias.FuenteLabel = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
        objPanel_Familias.FuenteTextoBoton = New System.Drawing.Font("Courier New", 15, FontStyle.Bold)
        objPanel_Familias.ColorBoton = Color.White
        objPanel_Familias.TextoBoton = ""
        objPanel_Familias.ColorMarcoBoton = objPanel_Familias.ColorBoton
        objPanel_Familias.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        ' The placeholder shares the click handler, so choosing it sets lblCodFamilia.Tag back to
        ' -1.
        AddHandler objPanel_Familias.ClickBoton, AddressOf objPanel_Familias_Click
        ListaPanelFamilias.Add(objPanel_Familias)

        Dim select_subca As String = "select * from [table_zonas] "
        Dim tablasubca As DataTableReader
        tablasubca = _cnn.ConsultaBD_DataTableReader(select_subca)
        While tablasubca.Read
            'Crear el objeto y asignar sus Propiedades

            Dim objPanel_familias_items As New PanelTactil2017.ObjetoPanel
            objPanel_familias_items.Valor = tablasubca("Id")

            objPanel_familias_items.TextoLabel = tablasubca("Descripcion")
            objPanel_familias_items.AlineacionTextoLabel = System.Drawing.ContentAlignment.TopCenter
            objPanel_familias_items.FuenteLabel = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
            objPanel_familias_items.FuenteTextoBoton = New System.Drawing.Font("Courier New", 15, FontStyle.Bold)

            'imagen
            If Not IsDBNull(tablasubca.Item("FotoComplementaria")) Then
                If tablasubca("FotoComplementaria").ToString.Length > 0 Then
                    If System.IO.File.Exists(Application.StartupPath & "\imagenes\IGE" & tablasubca("FotoComplementaria")) Then

                        On Error Resume Next

                        objPanel_familias_items.ImagenPictureBox = Image.FromFile(Application.StartupPath & "\imagenes\IGE" & tablasubca("FotoComplementaria"))
                        objPanel_familias_items.MostrarImagen = True

                        On Error GoTo 0
                    End If
                End If
            End If
            'si tiene foto, ponemos transparencias - color boton transparente 100 %
            If tablasubca("ColorFamilia").ToString.Length > 0 Then
                objPanel_familias_items.ColorBoton = Color.FromArgb(255, Color.FromArgb(CInt((tablasubca("ColorFamilia")))))
            Else
                objPanel_familias_items.ColorBoton = color_boton
                objPanel_familias_items.TextoBoton = "...."
            End If
            ' The frame takes the same colour as the button so it does not show as a separate
            ' border.
            objPanel_familias_items.ColorMarcoBoton = objPanel_familias_items.ColorBoton
            objPanel_familias_items.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            ' Every zone button displays its Id as button text.
            objPanel_familias_items.TextoBoton = tablasubca("Id")

            'Añadir manejador
            AddHandler objPanel_familias_items.ClickBoton, AddressOf objPanel_Familias_Click

            ListaPanelFamilias.Add(objPanel_familias_items)
        End While

        tablasubca.Close()
        PanelTactil_familias.MostrarLista(ListaPanelFamilias)

        PanelTactil_familias.ColorLabelAccionPanel = _cfg.ObtenercolorFondoBoton

        ' Because the placeholder is always item 0, the list is never empty and the stored
        ' previous family becomes "..." with the placeholder's colour.
        If bandera = False Then
            If ListaPanelFamilias.Count > 0 Then

                nombrefamilia_anterior = CType(ListaPanelFamilias.Item(0), PanelTactil2017.ObjetoPanel).TextoLabel
                color_familia_anterior = CType(ListaPanelFamilias.Item(0), PanelTactil2017.ObjetoPanel).BackColor

            End If

        End If
    End Sub

    ''' <summary>
    ''' Stores the clicked Valor (-1 for the placeholder) in lblCodFamilia.Tag, remembers name and
    ''' colour as the previous family, shows the name, and moves the cursor to the cost box for the
    ''' next entry.
    ''' </summary>
    Sub objPanel_Familias_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_Familias.ClickBoton

        lblCodFamilia.Tag = contenedor.Valor
        nombrefamilia_anterior = contenedor.TextoLabel
        color_familia_anterior = contenedor.BackColor

        lb_nombrefamilias.Text = nombrefamilia_anterior

        txt_coste.Focus()

    End Sub

    ''' <summary>
    ''' Same layout as the family panel but filled from pro_TrabajadorxProveedores, with the
    ''' supplier Id as Valor and its physical name as label; real supplier buttons use
    ''' objPanel_Proveedor_Click.
    ''' </summary>
    Sub CargarPanelProveedores(Optional ByVal bandera As Boolean = False)
        Dim ListaPanelFamilias As New List(Of Object)

        Dim objPanel_Familias As New PanelTactil2017.ObjetoPanel
        objPanel_Familias.Valor = -1

        objPanel_Familias.TextoLabel = "..."
        objPanel_Familias.AlineacionTextoLabel = System.Drawing.ContentAlignment.TopCenter
        objPanel_Familias.FuenteLabel = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
        objPanel_Familias.FuenteTextoBoton = New System.Drawing.Font("Courier New", 15, FontStyle.Bold)
        objPanel_Familias.ColorBoton = Color.White
        objPanel_Familias.TextoBoton = ""
        objPanel_Familias.ColorMarcoBoton = objPanel_Familias.ColorBoton
        objPanel_Familias.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        AddHandler objPanel_Familias.ClickBoton, AddressOf objPanel_Familias_Click
        ListaPanelFamilias.Add(objPanel_Familias)

        Dim select_subca As String = "select [Id],[Nombre físico] from pro_TrabajadorxProveedores "
        Dim tablasubca As DataTableReader
        tablasubca = _cnn.ConsultaBD_DataTableReader(select_subca)
        While tablasubca.Read
            'Crear el objeto y asignar sus Propiedades

            Dim objPanel_familias_items As New PanelTactil2017.ObjetoPanel
            objPanel_familias_items.Valor = tablasubca("Id")

            objPanel_familias_items.TextoLabel = tablasubca("Nombre físico")
            objPanel_familias_items.AlineacionTextoLabel = System.Drawing.ContentAlignment.TopCenter
            objPanel_familias_items.FuenteLabel = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
            objPanel_familias_items.FuenteTextoBoton = New System.Drawing.Font("Courier New", 15, FontStyle.Bold)
            objPanel_familias_items.ColorBoton = color_boton

            objPanel_familias_items.ColorMarcoBoton = objPanel_familias_items.ColorBoton
            objPanel_familias_items.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage

            'Añadir manejador
            AddHandler objPanel_familias_items.ClickBoton, AddressOf objPanel_Proveedor_Click

            ListaPanelFamilias.Add(objPanel_familias_items)
        End While

        tablasubca.Close()
        PanelTactil_Proveedores.MostrarLista(ListaPanelFamilias)

        PanelTactil_Proveedores.ColorLabelAccionPanel = _cfg.ObtenercolorFondoBoton

        ' With bandera False the supplier selection is reset to item 0, the placeholder, giving
        ' Tag -1 and text "...".
        If bandera = False Then
            If ListaPanelFamilias.Count > 0 Then

                lblProveedor.Tag = CType(ListaPanelFamilias.Item(0), PanelTactil2017.ObjetoPanel).Valor
                lblProveedor.Text = CType(ListaPanelFamilias.Item(0), PanelTactil2017.ObjetoPanel).TextoLabel

            End If
        End If
    End Sub

    ''' <summary>
    ''' The supplier selection lives in lblProveedor: Tag holds the Id and Text the name.
    ''' </summary>
    Sub objPanel_Proveedor_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_Familias.ClickBoton

        lblProveedor.Text = contenedor.TextoLabel
        lblProveedor.Tag = contenedor.Valor

    End Sub

    ''' <summary>
    ''' Returns True only when the first configuration row's descripcion is exactly the string
    ''' "True"; a missing row, a null value or any other text leaves the result Nothing, which reads
    ''' as False.
    ''' </summary>
    Function estaEnCR() As Boolean
        estaEnCR = Nothing
        Dim select_cr As String = "select top 1 * from [table_configuraciones]"
        Dim TablaCR As DataTableReader
        TablaCR = _cnn.ConsultaBD_DataTableReader(select_cr)
        If TablaCR.Read() Then
            If Not IsDBNull(TablaCR.Item("descripcion")) Then
                If CStr(TablaCR.Item("descripcion")) = "True" Then
                    estaEnCR = True

                End If
            End If
        End If


    End Function


    ''' <summary>
    ''' Empties every input; Tag -1 on the family and supplier labels means nothing is chosen, and
    ''' an empty pic_imagen.Tag means no image file.
    ''' </summary>
    Sub limpiarcajas()

        txt_nombre.Text = ""
        txt_codigobarras.Text = ""
        txt_coste.Text = ""
        txt_impuesto.Text = ""
        txt_precioventa.Text = ""
        txt_stockminimo.Text = ""
        txt_stockactual.Text = ""
        ' The colour button goes back to the default button colour rather than being left with the
        ' last product's colour.
        Bt_color.BackColor = color_boton
        txt_descripcion.Text = ""

        txt_posicionpantalla.Text = ""
        lblProveedor.Text = ""
        lblProveedor.Tag = -1
        pic_imagen.Image = Nothing
        pic_imagen.Tag = ""

        Check_mostrarcaja.Checked = True

        lblCodFamilia.Tag = -1
        lblCodFamAnterior.Tag = -1
        lb_nombrefamilias.Text = ""

    End Sub

    ''' <summary>
    ''' Applies the configured text-box colour to all editable fields, including the name search
    ''' box.
    ''' </summary>
    Sub colorcajatexto()
        txt_nombre.BackColor = color_cajatexto
        txt_codigobarras.BackColor = color_cajatexto
        txt_coste.BackColor = color_cajatexto
        txt_impuesto.BackColor = color_cajatexto
        txt_precioventa.BackColor = color_cajatexto
        txt_stockminimo.BackColor = color_cajatexto
        txt_stockactual.BackColor = color_cajatexto
        txt_descripcion.BackColor = color_cajatexto
        txt_posicionpantalla.BackColor = color_cajatexto
        cb_unidadesdemedia.BackColor = color_cajatexto
        txt_buscanombre.BackColor = color_cajatexto

    End Sub

    ''' <summary>
    ''' Shows every product joined with its family name, ordered by family Id and then name; an
    ''' inner join hides products whose family no longer exists.
    ''' </summary>
    Sub cargarproductos()

        grid_productosventas.Visible = True
        grid_ingredientes.Visible = False

        Dim select1 As String = "select Pre_productos.* , Pre_familias.Nombre as nombrefamilia from ( Pre_productos inner join Pre_familias on Pre_productos.Idfamilia=Pre_familias.id) order by Pre_productos.Idfamilia,nombre asc "
        grid_productosventas.DataSource = _cnn.ConsultaBD_DataTable(select1)

        ' Column 0 is the first column of Pre_productos.* and is hidden.
        grid_productosventas.Columns(0).Visible = False

        ' Widths are percentages of the grid width: for a 1000-pixel grid, columns 1 to 4 get 458,
        ' 200, 200 and 100 pixels, 95.8% in total.
        grid_productosventas.Columns(1).Width = grid_productosventas.Width * 45.8 / 100
        grid_productosventas.Columns(2).Width = (grid_productosventas.Width * (10 * 2)) / 100
        grid_productosventas.Columns(3).Width = (grid_productosventas.Width * (10 * 2)) / 100
        grid_productosventas.Columns(4).Width = (grid_productosventas.Width * 10) / 100
        grid_productosventas.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_productosventas.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_productosventas.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        grid_productosventas.BackgroundColor = Color.White
        ' Each row gets the configured tint while the empty area stays white.
        For Each fila As DataGridViewRow In grid_productosventas.Rows
            fila.DefaultCellStyle.BackColor = _cfg.ObtenercolorZoom2
        Next


        ' The counter label is shared with the ingredient grid and always reflects whichever grid
        ' was loaded last.
        lblNroElementos.Text = grid_productosventas.Rows.Count

    End Sub

    ''' <summary>
    ''' List_zonas displays the zone description while SelectedValue yields the zone Id.
    ''' </summary>
    Sub cargarzonas()
        Dim select_subca As String = "select Id,descripcion from Table_zonas"
        List_zonas.DataSource = _cnn.ConsultaBD_DataTable(select_subca)
        List_zonas.DisplayMember = "descripcion"
        List_zonas.ValueMember = "Id"
    End Sub

    ''' <summary>
    ''' Loads ingredients with their per-centre data into the second grid, shaping the query to five
    ''' columns (id, name, pvp, iva, stock) so the same widths and alignment as the product grid
    ''' apply.
    ''' </summary>
    Sub cargaringredientes()
        grid_productosventas.Visible = False
        grid_ingredientes.Visible = True
        ' pvp comes from tv_modifica and iva is the constant text 'IVAE' for every row; an
        ' ingredient appears once per centre row it has.
        Dim select1 As String = "select pre_ingredientes.id,pre_ingredientes.Nombre,pre_ingredientesxcentros.tv_modifica as pvp,'IVAE' as iva,pre_ingredientesxcentros.stock_actual from (pre_ingredientes inner join pre_ingredientesxcentros on pre_ingredientes.Id=pre_ingredientesxcentros.idingrediente) order by pre_ingredientes.nombre"

        grid_ingredientes.DataSource = _cnn.ConsultaBD_DataTable(select1)

        grid_ingredientes.Columns(0).Visible = False

        grid_ingredientes.Columns(1).Width = grid_ingredientes.Width * 45.8 / 100
        grid_ingredientes.Columns(2).Width = (grid_ingredientes.Width * (10 * 2)) / 100
        grid_ingredientes.Columns(3).Width = (grid_ingredientes.Width * (10 * 2)) / 100
        grid_ingredientes.Columns(4).Width = (grid_ingredientes.Width * 10) / 100
        grid_ingredientes.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_ingredientes.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_ingredientes.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        For Each fila As DataGridViewRow In grid_ingredientes.Rows
            fila.DefaultCellStyle.BackColor = _cfg.ObtenercolorZoom2
        Next

        lblNroElementos.Text = grid_ingredientes.Rows.Count

    End Sub

End Class

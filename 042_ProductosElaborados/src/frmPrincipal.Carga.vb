' Loads and lays out the form for maintaining elaborated products and their ingredients. Both
' constructors wire up the database connection and the helper objects, then call
' AbroConexionInformes, obtenerNombreBD and lanzarPrincipal. The Load handler reads the decimal
' setting and runs PantallaInicial, which fills the product grid, the zones list, the product
' data, the ingredient grid and the family touch panel. The calls depend on shared state and must
' run in order: cargarProductosElaborados stores the first product's id in id_productoselaborado,
' PantallaInicial copies it into pos_productoselaborados, and cargaringredientes uses that value
' to filter its query.
Imports System.Data.OleDb

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wrapper for queries; each constructor sets it, and the Load handler rebuilds it again from
    ''' conaplicacion.
    ''' </summary>
    Dim objConexion As UtilidadesNet.ConexionNet
    ''' <summary>
    ''' Id of the first row of the product grid, set by cargarProductosElaborados.
    ''' </summary>
    Dim id_productoselaborado As Long
    ''' <summary>
    ''' Product whose ingredients cargaringredientes loads; it is copied from id_productoselaborado.
    ''' </summary>
    Dim pos_productoselaborados As Integer
    Dim detalle As String = ""
    Dim pos_ingredientes As Integer = 1
    Dim pos_cantidad As Integer = 1
    Dim codhijodoble As String = ""
    Dim Padrehijodoble As Integer = 0

    Dim texto_contenedor_padre_familia As String
    Dim objgeneral2 As UtilidadesNet.ComprobacionesNet = New UtilidadesNet.ComprobacionesNet
    Dim conaplicacion As OleDbConnection
    Dim objredimencionar As UtilidadesNet.RedimensionarNet
    Dim objColor As UtilidadesNet.ColorearNet

    Dim txtIdioma As String

    Dim color_familia As Color

    'Cadenas resultado de la funcion ObtenerDisco_Procesador()
    Dim _Disco As String
    Dim _Proc As String
    Dim _RutaComponentes As String

    'Cadena con el nombre de la base de datos que hay abierta
    Dim nombreBaseDatosAbierta As String

    ''' <summary>
    ''' Shared reference to the form; the exit button sets it back to Nothing.
    ''' </summary>
    Private Shared Instancia As frmPrincipal

#Region "Controles y variables globales y objetos"
#End Region

    ''' <summary>
    ''' Constructor for a caller that already holds an open connection and the disk and processor
    ''' strings; the two strings are joined into _RutaComponentes.
    ''' </summary>
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
        conaplicacion = conexion
        objConexion = New UtilidadesNet.ConexionNet(conaplicacion)
        _Disco = disco
        _Proc = proc
        ' The colour helper gets a key made of the assembly name followed by the full type name of
        ' this form.
        objColor = New UtilidadesNet.ColorearNet(conaplicacion, _Disco, _Proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType().ToString())
        objredimencionar = New UtilidadesNet.RedimensionarNet(conaplicacion, _Disco, _Proc)
        txtIdioma = idiomaTrad
        _RutaComponentes = _Disco & _Proc
        AbroConexionInformes()
        nombreBaseDatosAbierta = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Parameterless constructor: it gets the disk and processor strings through
    ''' ObtenerDisco_Procesador and opens its own connection, then takes the raw OleDbConnection
    ''' from that wrapper.
    ''' </summary>
    Public Sub New()
        ObtenerDisco_Procesador(_Disco, _Proc)
        objConexion = UtilidadesNet.ConexionNet.AbrirConexion()
        conaplicacion = objConexion._conexion
        objredimencionar = New UtilidadesNet.RedimensionarNet(conaplicacion, _Disco, _Proc)
        objColor = New UtilidadesNet.ColorearNet(conaplicacion, _Disco, _Proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType().ToString())
        _RutaComponentes = _Disco & _Proc
        AbroConexionInformes()
        nombreBaseDatosAbierta = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles Me.Load
        objConexion = New UtilidadesNet.ConexionNet(conaplicacion)
        ' Both decimales and num_decimales get the same value; cargaringredientes rounds costs
        ' with decimales.
        decimales = Obtenerdecimales()
        num_decimales = decimales
        PantallaInicial()
        LineaHorizontal1.ColorLinea = color_linea
    End Sub

    ''' <summary>
    ''' Returns the Decimales value of the first configuration row, or 2 when the table has no rows
    ''' or the value is null.
    ''' </summary>
    Function Obtenerdecimales() As Integer
        Dim decimales As Integer = 2
        Dim sql As String = "SELECT TOP 1 Decimales FROM Guia_configuraciones_generales"
        Dim reader As DataTableReader = objConexion.ConsultaBD_DataTableReader(sql)
        If reader.Read Then
            decimales = IIf(IsDBNull(reader("Decimales")), 2, reader("Decimales"))
        End If
        reader.Close()
        Return decimales
    End Function

    ''' <summary>
    ''' Puts the screen back in its read-only starting state; it runs on Load and again when an edit
    ''' is cancelled.
    ''' </summary>
    Public Sub PantallaInicial()

        ' Centres the label vertically on the quantity box: with a box at Top 100 and Height 30
        ' and a label of Height 20, Top = 100 + 15 - 10 = 105.
        lblUds.Top = txt_cantidad_ingrediente.Top + txt_cantidad_ingrediente.Height / 2 - lblUds.Height / 2
        cmdAyudaUnidades.Top = txt_cantidad_ingrediente.Top + txt_cantidad_ingrediente.Height / 2 - cmdAyudaUnidades.Height / 2


        panel_productos.Visible = False

        Panel_productoselaborados.Top = stoderecha.Top
        Panel_productoselaborados.Left = stoderecha.Left
        Panel_productoselaborados.Visible = True

        Panel_ingredientesincluidos.Top = lb_alturacandidadingredientes.Top
        Panel_ingredientesincluidos.Left = lb_alturacandidadingredientes.Left
        Panel_ingredientesincluidos.Visible = True

        cargarProductosElaborados()
        ' This copy must come after cargarProductosElaborados, because only then does
        ' id_productoselaborado hold the first grid row's id; the copy at the start of that method
        ' still holds the previous value.
        pos_productoselaborados = id_productoselaborado
        cargarzonas()
        cargardatosdelproducto()

        bt_datos_completos.Visible = False
        bt_incluidos.Visible = False

        colorescajatexto()

        txt_nombre.Focus()
        txt_nombre.BackColor = color_foco

        ' deshabilitardatos leaves the ingredient grid enabled, so the grid is disabled on its own
        ' after it has been filled.
        deshabilitardatos()

        grid_ingredientes_incluidos.Rows.Clear()
        cargaringredientes()
        grid_ingredientes_incluidos.Enabled = False

        ' colorescajatexto runs again here, so the focus colour of txt_nombre has to be applied
        ' once more after it.
        colorescajatexto()
        txt_nombre.BackColor = color_foco

        Label2.Left = 70

        Me.panel_datosproveedor.BackColor = objColor.ObtenerColorPadre

        CargarFamilias()
    End Sub

    ''' <summary>
    ''' Fills the family touch panel with a first "Todas" entry (Valor -1), then one entry per row
    ''' of Guia_familias. Unless bandera is True, the first entry becomes the selected family.
    ''' </summary>
    Public Sub CargarFamilias(Optional bandera As Boolean = False)

        Dim objs As New List(Of Object)
        Dim objPanel As PanelTactil2017.ObjetoPanel

        objPanel = New PanelTactil2017.ObjetoPanel
        objPanel.Valor = -1
        objPanel.TextoLabel = "Todas"
        objPanel.AlineacionTextoLabel = ContentAlignment.TopCenter
        objPanel.FuenteLabel = New Font("Trebuchet MS", 8, FontStyle.Bold)
        objPanel.FuenteTextoBoton = New Font("Trebuchet MS", 15, FontStyle.Bold)
        objPanel.ColorBoton = Color.White
        objPanel.TextoBoton = ""
        objPanel.ColorMarcoBoton = objPanel.ColorBoton

        objPanel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage

        AddHandler objPanel.ClickBoton, AddressOf objPanel_Familias_Click
        objs.Add(objPanel)

        Dim familias As String = "SELECT * FROM Guia_familias"
        Dim reader As DataTableReader = objConexion.ConsultaBD_DataTableReader(familias)

        While (reader.Read)
            objPanel = New PanelTactil2017.ObjetoPanel
            objPanel.Valor = reader("codigo_fam")
            objPanel.TextoLabel = reader("familia")
            objPanel.AlineacionTextoLabel = ContentAlignment.TopCenter
            objPanel.FuenteLabel = New Font("Trebuchet MS", 8, FontStyle.Bold)
            objPanel.FuenteTextoBoton = New Font("Trebuchet MS", 15, FontStyle.Bold)

            If Not IsDBNull(reader("imagen")) Then
                If reader("imagen").ToString.Length > 0 Then
                    If IO.File.Exists(Application.StartupPath & "\imagenes\" & reader("imagen")) Then
                        ' While the image file is loading, errors don't stop the loop over the
                        ' families.
                        On Error Resume Next
                        objPanel.ImagenPictureBox = Image.FromFile(Application.StartupPath & "\imagenes\" & reader("imagen"))
                        objPanel.MostrarImagen = True
                        On Error GoTo 0
                    End If
                End If
            End If

            If reader("color").ToString.Length > 0 Then
                ' The colour is stored as an integer ARGB value; the alpha is forced to 255, so
                ' the button is always opaque, even for a stored alpha of 0.
                objPanel.ColorBoton = Color.FromArgb(255, Color.FromArgb(reader("color")))
            Else
                objPanel.ColorBoton = color_boton
                objPanel.TextoBoton = "sin color"
            End If

            objPanel.ColorMarcoBoton = objPanel.ColorBoton

            objPanel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage

            objPanel.TextoBoton = reader("Abreviatura")
            AddHandler objPanel.ClickBoton, AddressOf objPanel_Familias_Click
            objs.Add(objPanel)

        End While
        reader.Close()

        PanelTactil_familias.MostrarLista(objs)
        PanelTactil_familias.ColorLabelAccionPanel = objColor.ObtenercolorFondoBoton

        If bandera = False Then
            ' The list always holds at least the "Todas" entry, so the default selection is that
            ' entry, with Tag -1.
            If objs.Count > 0 Then
                lblCodFamilia.Tag = CType(objs(0), PanelTactil2017.ObjetoPanel).Valor
                texto_contenedor_padre_familia = (CType(objs(0), PanelTactil2017.ObjetoPanel).TextoLabel)
                ' The colour is read from the panel's BackColor as a Control, not from its
                ' ColorBoton.
                color_familia = CType(CType(objs(0), PanelTactil2017.ObjetoPanel), Control).BackColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the chosen family: its code goes to lblCodFamilia.Tag, and its name goes to the
    ''' label and to texto_contenedor_padre_familia.
    ''' </summary>
    Public Sub objPanel_Familias_Click(ByVal sender As Object, ByVal contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_Familias.ClickBoton

        lblCodFamilia.Tag = contenedor.Valor
        texto_contenedor_padre_familia = (contenedor.TextoLabel)
        color_familia = CType(contenedor, Control).BackColor
        lb_nombrefamilias.Text = texto_contenedor_padre_familia

    End Sub

    Public Sub cargardatosfamilias()
        Dim sql As String = "SELECT * FROM Guia_familias"
        Dim reader As DataTableReader = objConexion.ConsultaBD_DataTableReader(sql)
        While reader.Read
            If Not IsDBNull(reader("familia")) Then

            End If
        End While
        reader.Close()
    End Sub

    ''' <summary>
    ''' Binds the zones list to Guia_zonas; it shows zona and returns codigo_zona as the value.
    ''' </summary>
    Sub cargarzonas()
        Dim sql As String = "SELECT * FROM Guia_zonas"
        List_zonas.DataSource = objConexion.ConsultaBD_DataTable(sql)
        List_zonas.DisplayMember = "zona"
        List_zonas.ValueMember = "codigo_zona"

    End Sub

    Private Sub cmdsalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_salir.Click
        Instancia = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the initial screen, then brings back the browse buttons and hides accept and cancel.
    ''' </summary>
    Private Sub cmdcancelar_Click(sender As Object, e As EventArgs) Handles bt_cancelar.Click
        PantallaInicial()

        cmdnuevo.Visible = True
        cmdeliminar.Visible = True
        cmdmodificar.Visible = True
        bt_cancelar.Visible = False
        bt_aceptar.Visible = False
        bt_ingredientes.Visible = True
        bt_salir.Visible = True
        cmdBuscar.Visible = True


    End Sub

    Sub deshabilitardatos()

        txt_nombre.Enabled = False
        txt_coste.Enabled = False
        txt_precioventa.Enabled = False
        txt_impuesto.Enabled = False
        txt_descripcion.Enabled = False
        txt_posicionpantalla.Enabled = False
        Bt_color.Enabled = False
        pic_imagen.Enabled = False
        Check_mostrarcaja.Enabled = False
        ' The touch panel is cast to Control to reach its Enabled property.
        CType(PanelTactil_familias, Control).Enabled = False
    End Sub

    ''' <summary>
    ''' Unlike deshabilitardatos, this method also enables the ingredient grid.
    ''' </summary>
    Sub habilitardatos()

        txt_nombre.Enabled = True
        txt_coste.Enabled = True
        txt_precioventa.Enabled = True
        txt_impuesto.Enabled = True
        txt_descripcion.Enabled = True
        txt_posicionpantalla.Enabled = True
        Bt_color.Enabled = True
        pic_imagen.Enabled = True
        Check_mostrarcaja.Enabled = True
        grid_ingredientes_incluidos.Enabled = True
        CType(PanelTactil_familias, Control).Enabled = True

    End Sub

    ''' <summary>
    ''' Fills the product grid with every product whose orden_carta is not '---'.
    ''' porcentaje_impuesto is the tax of the first classification matching the subfamily, and
    ''' precio_coger is 1.18 times the cost: a cost of 10 gives 11.8.
    ''' </summary>
    Sub cargarProductosElaborados()
        Dim sentencia As String
        pos_productoselaborados = id_productoselaborado

        sentencia = "select p.*, p.cod_producto codigo, p.nombre producto, p.precio_coste coste, (select top 1 c.impuesto from guia_clasificacion c where c.cod_clasificacion = p.subfamilia) as porcentaje_impuesto, (1.18 * p.precio_coste) as precio_coger from guia_productos p where orden_carta <> '---'"
        Dim adaptador As New OleDbDataAdapter(sentencia, conaplicacion)
        Dim dataset1 As New System.Data.DataSet
        Dim numero_de_registros_encontrados As Integer = adaptador.Fill(dataset1, "datos")

        grid_productoselaborados.DataSource = dataset1.Tables("datos")
        ' The indexes point at the leading columns of p.*, so their meaning follows the table's
        ' column order. The visible widths add up to 95.9% of the grid: a 1000-pixel grid gives
        ' 459, 200, 200 and 100.
        grid_productoselaborados.Columns(0).Visible = False
        grid_productoselaborados.Columns(1).Width = (grid_productoselaborados.Width * 45.9) / 100
        grid_productoselaborados.Columns(2).Width = (grid_productoselaborados.Width * 20) / 100
        grid_productoselaborados.Columns(3).Width = (grid_productoselaborados.Width * 20) / 100
        grid_productoselaborados.Columns(4).Width = (grid_productoselaborados.Width * 10) / 100
        grid_productoselaborados.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_productoselaborados.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_productoselaborados.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        If grid_productoselaborados.Rows.Count > 0 Then
            ' When the query returns no rows, id_productoselaborado keeps its previous value.
            id_productoselaborado = CType(grid_productoselaborados.Rows(0).Cells(0).Value.ToString(), Long)
        End If

    End Sub

    ''' <summary>
    ''' Fills the ingredient grid for pos_productoselaborados and adds up the cost of each line,
    ''' then refreshes the total cost.
    ''' </summary>
    Sub cargaringredientes()

        Dim nombre As String
        Dim id_ingrediente As String
        Dim cantidad As String
        Dim cantidadunidad As Double
        Dim unidadesxcantidad As Double
        Dim total As Double = vbEmpty
        grid_ingredientes_incluidos.ClearSelection()

        lb_nombreproducto.Text = txt_nombre.Text

        ' The product id is joined into the SQL text as a number; gi.* supplies unidades and
        ' precio_coste, and the join adds only the ingredient's name.
        Dim sql As String = "SELECT gi.*,gp.nombre as nombre_ingrediente FROM guia_ingredientes gi INNER JOIN guia_productos gp ON gi.cod_ingrediente= gp.cod_producto WHERE gi.cod_producto = " & pos_productoselaborados & ";"
        Dim reader As DataTableReader = objConexion.ConsultaBD_DataTableReader(sql)
        While reader.Read
            id_ingrediente = reader("cod_ingrediente")
            nombre = reader("nombre_ingrediente")
            cantidad = reader("unidades")


            ' unidades is the count per unit, so its inverse, rounded to 4 decimals, is the share
            ' of one ingredient per product: 4 gives 0.25.
            unidadesxcantidad = 1 / cantidad
            unidadesxcantidad = FormatNumber(unidadesxcantidad, 4)
            cantidadunidad = IIf(IsDBNull(reader("precio_coste")), 0, reader("precio_coste"))
            ' Line cost = precio_coste times that share, rounded to decimales: a cost of 2.00 with
            ' 4 unidades gives 0.50. A null cost counts as 0.
            cantidadunidad = cantidadunidad * unidadesxcantidad
            cantidadunidad = FormatNumber(cantidadunidad, decimales)

            total = total + cantidadunidad

            ' Cell order is id, name, raw unidades (Equivalencia, hidden), cost and share; the
            ' grid's sixth column gets a width below but no value here.
            grid_ingredientes_incluidos.Rows.Add(New Object() {id_ingrediente, nombre, cantidad, cantidadunidad, unidadesxcantidad})

        End While


        grid_ingredientes_incluidos.Columns(0).Visible = False
        grid_ingredientes_incluidos.Columns(2).Visible = False

        grid_ingredientes_incluidos.Columns(1).Width = (grid_ingredientes_incluidos.Width * 45) / 100
        grid_ingredientes_incluidos.Columns(3).Width = (grid_ingredientes_incluidos.Width * 20) / 100
        grid_ingredientes_incluidos.Columns(4).Width = (grid_ingredientes_incluidos.Width * 20) / 100
        grid_ingredientes_incluidos.Columns(5).Width = (grid_ingredientes_incluidos.Width * 15) / 100

        grid_ingredientes_incluidos.Columns(0).HeaderText = "Id"
        grid_ingredientes_incluidos.Columns(1).HeaderText = "Nombre"
        grid_ingredientes_incluidos.Columns(2).HeaderText = "Equivalencia"
        grid_ingredientes_incluidos.Columns(3).HeaderText = "C. Unidad"
        grid_ingredientes_incluidos.Columns(4).HeaderText = "Unidades"

        grid_ingredientes_incluidos.Columns(0).Visible = False
        grid_ingredientes_incluidos.Columns(2).Visible = False

        grid_ingredientes_incluidos.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Runs after the grid is filled, because it works from the rows just added.
        CargarCosteTotalIngredientes()

    End Sub

End Class

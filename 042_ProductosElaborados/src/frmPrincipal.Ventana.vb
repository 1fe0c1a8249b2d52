' El diseño de la ventana de frmPrincipal,
' el arranque (lanzarPrincipal, Instance) y el estado que comparten la carga, el alta y la grabación.
Partial Public Class frmPrincipal

    ''' <summary>
    ''' Starts as "0" so that a load run before any grid click still builds a complete query; each
    ''' grid click replaces it with the clicked row's code.
    ''' </summary>
    Private iddatosgrid As String = "0"
    Private codigoproducto_global As String
    ''' <summary>
    ''' Only "Insertando" and "Modificar" are mapped by ModoEdicion; any other value, including the
    ''' empty start value, maps to "".
    ''' </summary>
    Private modouso As String = ""
    Private mostarcaja As Boolean
    Private tipoproducto_elaborado As Integer
    Private color_producto As String
    Private nombreimagen As String
    ''' <summary>
    ''' ModoCambios sets this to 1 when editing starts in either mode.
    ''' </summary>
    Private cambiosrealizadosingredientes As Integer
    Private Beneficio As Double
    Private CampoTeclas As String = ""
    Private ColorFondoBoton As String
    Private normal As Integer
    Private contador2 As Integer
    Private cantidadparsear As Integer
    Private Codingrediente As String
    Private sql2 As String
    Private codigoarticuloguardado As String
    ''' <summary>Permisos del usuario sobre los botones; no hay módulo de permisos unido, se permite todo.</summary>
    Private ModAcceso As New PermisosModulo

    ''' <summary>
    ''' All three flags default to True, so ModoCambios hides every button it checks.
    ''' </summary>
    Public Class PermisosModulo
        Public insertar As Boolean = True
        Public modificar As Boolean = True
        Public eliminar As Boolean = True
    End Class

    ''' <summary>La grabación lee el modo con otro nombre que el que ponen Nuevo y Modificar (modouso).</summary>
    Private ReadOnly Property ModoEdicion As String
        Get
            ' "Nuevo", which the KeyPress handlers test, is not mapped here and gives "".
            If modouso = "Insertando" Then Return "INSERCION"
            If modouso = "Modificar" Then Return "EDICION"
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' The grid loaders fill their adapters through this same application connection.
    ''' </summary>
    Private ReadOnly Property conn_ConsultasBD1 As OleDbConnection
        Get
            Return conaplicacion
        End Get
    End Property

    Private ReadOnly Property DatosConn As UtilidadesNet.ConexionNet
        Get
            Return objConexion
        End Get
    End Property

    Private Function ConsultaBD_DataTableReader(ByVal sql As String) As DataTableReader
        Return objConexion.ConsultaBD_DataTableReader(sql)
    End Function

    Public Shared Function Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
        ' A new form is built only when none exists or the last was disposed; otherwise the
        ' arguments are ignored and the existing form is returned.
        If Instancia Is Nothing OrElse Instancia.IsDisposed Then Instancia = New frmPrincipal(conexion, disco, proc, idiomaTrad)
        Return Instancia
    End Function

    ''' <summary>
    ''' Controls are created before colouring so the colouring step has controls to act on. The
    ''' colours read next feed Bt_color's fallback and the focus highlighting in the text boxes.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        objColor.ColorearFormulario(Me)
        color_padre = objColor.ObtenerColorPadre
        color_boton = objColor.ObtenercolorFondoBoton
        color_cajatexto = objColor.ObtenercolorTextBox
        color_foco = objColor.ObtenerColor_Foco
        color_linea = objColor.ObtenerColor_Barras
        c = objConexion
    End Sub

    Public Sub AbroConexionInformes()
        miconexionAccess = conaplicacion
    End Sub

    Function obtenerNombreBD() As String
        ' Keeps the text before the first dot of the data source's file name, uppercased;
        ' "datos.mdb" gives "DATOS", and "a.b.mdb" gives "A".
        Return UCase(Split(IO.Path.GetFileName(conaplicacion.DataSource), ".")(0))
    End Function

    ''' <summary>Sin constructor con datos del equipo (solo el que no recibe nada): disco y procesador quedan vacíos.</summary>
    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
    End Sub

    ''' <summary>
    ''' Only texts, the image and tags are reset; the colour button's BackColor, the checkbox, the
    ''' zone list and the family label keep their values.
    ''' </summary>
    Sub limpiardatos()
        lb_codigoproducto.Text = ""
        txt_nombre.Text = ""
        txt_coste.Text = ""
        txt_impuesto.Text = ""
        txt_precioventa.Text = ""
        txt_descripcion.Text = ""
        txt_posicionpantalla.Text = ""
        pic_imagen.Image = Nothing
        pic_imagen.Tag = ""
        Bt_color.Tag = ""
        contador2 = 0
    End Sub

    ''' <summary>Ya hay en ARTICULOS un elaborado con el mismo nombre (aceptar pulsado dos veces).</summary>
    Function ExisteCodigo() As Boolean
        ' The name is sent for the ? placeholder instead of being joined into the SQL text.
        Dim reader As DataTableReader = objConexion.ConsultaBD_DataTableReader("SELECT [pero_elab_auto] FROM ARTICULOS WHERE [6] = ?", txt_nombre.Text)
        ' One matching row is enough for True; further rows are not read.
        ExisteCodigo = reader.Read
        reader.Close()
    End Function

    ''' <summary>Diseño de la ventana: el archivo del diseñador no está en el repositorio; disposición sencilla.</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.bt_incluidos = New System.Windows.Forms.Button()
        Me.bt_incluidos.Name = "bt_incluidos"
        Me.SeparacionSuperior = New System.Windows.Forms.Panel()
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionInferior = New System.Windows.Forms.Panel()
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.cmdnuevo = New System.Windows.Forms.Button()
        Me.cmdnuevo.Name = "cmdnuevo"
        Me.cmdmodificar = New System.Windows.Forms.Button()
        Me.cmdmodificar.Name = "cmdmodificar"
        Me.cmdeliminar = New System.Windows.Forms.Button()
        Me.cmdeliminar.Name = "cmdeliminar"
        Me.bt_cancelar = New System.Windows.Forms.Button()
        Me.bt_cancelar.Name = "bt_cancelar"
        Me.bt_aceptar = New System.Windows.Forms.Button()
        Me.bt_aceptar.Name = "bt_aceptar"
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.bt_salir.Name = "bt_salir"
        Me.List_zonas = New System.Windows.Forms.ComboBox()
        Me.List_zonas.Name = "List_zonas"
        Me.lb_descripcionnum = New System.Windows.Forms.Label()
        Me.lb_descripcionnum.Name = "lb_descripcionnum"
        Me.Panel_productoselaborados = New System.Windows.Forms.Panel()
        Me.Panel_productoselaborados.Name = "Panel_productoselaborados"
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Name = "Label5"
        Me.sito_grid = New System.Windows.Forms.Button()
        Me.sito_grid.Name = "sito_grid"
        Me.lb_productoselaborados = New System.Windows.Forms.Label()
        Me.lb_productoselaborados.Name = "lb_productoselaborados"
        Me.grid_productoselaborados = New System.Windows.Forms.DataGridView()
        Me.grid_productoselaborados.Name = "grid_productoselaborados"
        Me.lb_alturacandidadingredientes = New System.Windows.Forms.Label()
        Me.lb_alturacandidadingredientes.Name = "lb_alturacandidadingredientes"
        Me.lb_posicionpant = New System.Windows.Forms.Label()
        Me.lb_posicionpant.Name = "lb_posicionpant"
        Me.Panel_ingredientesincluidos = New System.Windows.Forms.Panel()
        Me.Panel_ingredientesincluidos.Name = "Panel_ingredientesincluidos"
        Me.lb_nombreproducto = New System.Windows.Forms.Label()
        Me.lb_nombreproducto.Name = "lb_nombreproducto"
        Me.grid_ingredientes_incluidos = New System.Windows.Forms.DataGridView()
        Me.grid_ingredientes_incluidos.Name = "grid_ingredientes_incluidos"
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Name = "Label1"
        Me.bt_datos_completos = New System.Windows.Forms.Button()
        Me.bt_datos_completos.Name = "bt_datos_completos"
        Me.panel_cantidad_ingrediente = New System.Windows.Forms.Panel()
        Me.panel_cantidad_ingrediente.Name = "panel_cantidad_ingrediente"
        Me.bt_cancelarcantidad = New System.Windows.Forms.Button()
        Me.bt_cancelarcantidad.Name = "bt_cancelarcantidad"
        Me.txt_cantidad_ingrediente = New System.Windows.Forms.TextBox()
        Me.txt_cantidad_ingrediente.Name = "txt_cantidad_ingrediente"
        Me.bt_aceptarcantidad = New System.Windows.Forms.Button()
        Me.bt_aceptarcantidad.Name = "bt_aceptarcantidad"
        Me.lb_pregunta = New System.Windows.Forms.Label()
        Me.lb_pregunta.Name = "lb_pregunta"
        Me.sto_ingredientes = New System.Windows.Forms.Label()
        Me.sto_ingredientes.Name = "sto_ingredientes"
        Me.txt_nombre = New System.Windows.Forms.TextBox()
        Me.txt_nombre.Name = "txt_nombre"
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4.Name = "PictureBox4"
        Me.lb_nombre = New System.Windows.Forms.Label()
        Me.lb_nombre.Name = "lb_nombre"
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3.Name = "PictureBox3"
        Me.lb_coste = New System.Windows.Forms.Label()
        Me.lb_coste.Name = "lb_coste"
        Me.txt_coste = New System.Windows.Forms.TextBox()
        Me.txt_coste.Name = "txt_coste"
        Me.lb_productopreparado = New System.Windows.Forms.Label()
        Me.lb_productopreparado.Name = "lb_productopreparado"
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label4.Name = "Label4"
        Me.lb_insertarimagen = New System.Windows.Forms.Label()
        Me.lb_insertarimagen.Name = "lb_insertarimagen"
        Me.lb_color = New System.Windows.Forms.Label()
        Me.lb_color.Name = "lb_color"
        Me.lb_descripcionnumerica = New System.Windows.Forms.Label()
        Me.lb_descripcionnumerica.Name = "lb_descripcionnumerica"
        Me.Lb_impuesto = New System.Windows.Forms.Label()
        Me.Lb_impuesto.Name = "Lb_impuesto"
        Me.lb_codigoproducto = New System.Windows.Forms.Label()
        Me.lb_codigoproducto.Name = "lb_codigoproducto"
        Me.txt_impuesto = New System.Windows.Forms.TextBox()
        Me.txt_impuesto.Name = "txt_impuesto"
        Me.lb_pvp = New System.Windows.Forms.Label()
        Me.lb_pvp.Name = "lb_pvp"
        Me.txt_precioventa = New System.Windows.Forms.TextBox()
        Me.txt_precioventa.Name = "txt_precioventa"
        Me.Bt_color = New System.Windows.Forms.Button()
        Me.Bt_color.Name = "Bt_color"
        Me.Check_mostrarcaja = New System.Windows.Forms.CheckBox()
        Me.Check_mostrarcaja.Name = "Check_mostrarcaja"
        Me.pic_imagen = New System.Windows.Forms.PictureBox()
        Me.pic_imagen.Name = "pic_imagen"
        Me.txt_descripcion = New System.Windows.Forms.TextBox()
        Me.txt_descripcion.Name = "txt_descripcion"
        Me.txt_posicionpantalla = New System.Windows.Forms.TextBox()
        Me.txt_posicionpantalla.Name = "txt_posicionpantalla"
        Me.lb_posicionpantalla = New System.Windows.Forms.Label()
        Me.lb_posicionpantalla.Name = "lb_posicionpantalla"
        Me.stoizquierda = New System.Windows.Forms.Button()
        Me.stoizquierda.Name = "stoizquierda"
        Me.stoderecha = New System.Windows.Forms.Button()
        Me.stoderecha.Name = "stoderecha"
        Me.panel_productos = New System.Windows.Forms.Panel()
        Me.panel_productos.Name = "panel_productos"
        Me.alturagrid = New System.Windows.Forms.Button()
        Me.alturagrid.Name = "alturagrid"
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Name = "Label6"
        Me.grid_ingredientes = New System.Windows.Forms.DataGridView()
        Me.grid_ingredientes.Name = "grid_ingredientes"
        Me.bt_ingredientes = New System.Windows.Forms.Button()
        Me.bt_ingredientes.Name = "bt_ingredientes"
        Me.bt_productos = New System.Windows.Forms.Button()
        Me.bt_productos.Name = "bt_productos"
        Me.grid_productosventa = New System.Windows.Forms.DataGridView()
        Me.grid_productosventa.Name = "grid_productosventa"
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.PanelFondo.Name = "PanelFondo"
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Name = "Label2"
        Me.PanelTactil_familias = New PanelTactil2017.PanelTactil()
        Me.PanelTactil_familias.Name = "PanelTactil_familias"
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.Name = "GroupBox1"
        Me.panel_datosproveedor = New System.Windows.Forms.Panel()
        Me.panel_datosproveedor.Name = "panel_datosproveedor"
        Me.lb_nombrefamilias = New System.Windows.Forms.Label()
        Me.lb_nombrefamilias.Name = "lb_nombrefamilias"
        Me.lblCodFamilia = New System.Windows.Forms.Label()
        Me.lblCodFamilia.Name = "lblCodFamilia"
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label7.Name = "Label7"
        Me.PanelTeclado = New System.Windows.Forms.Panel()
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.bt_8 = New System.Windows.Forms.Button()
        Me.bt_8.Name = "bt_8"
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button24.Name = "Button24"
        Me.bt_9 = New System.Windows.Forms.Button()
        Me.bt_9.Name = "bt_9"
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button25.Name = "Button25"
        Me.bt_6 = New System.Windows.Forms.Button()
        Me.bt_6.Name = "bt_6"
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button26.Name = "Button26"
        Me.bt_5 = New System.Windows.Forms.Button()
        Me.bt_5.Name = "bt_5"
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button27.Name = "Button27"
        Me.bt_4 = New System.Windows.Forms.Button()
        Me.bt_4.Name = "bt_4"
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button28.Name = "Button28"
        Me.bt_1 = New System.Windows.Forms.Button()
        Me.bt_1.Name = "bt_1"
        Me.bt_2 = New System.Windows.Forms.Button()
        Me.bt_2.Name = "bt_2"
        Me.bt_3 = New System.Windows.Forms.Button()
        Me.bt_3.Name = "bt_3"
        Me.bt_7 = New System.Windows.Forms.Button()
        Me.bt_7.Name = "bt_7"
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button32.Name = "Button32"
        Me.bt_0 = New System.Windows.Forms.Button()
        Me.bt_0.Name = "bt_0"
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button33.Name = "Button33"
        Me.bt_ce = New System.Windows.Forms.Button()
        Me.bt_ce.Name = "bt_ce"
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button11.Name = "Button11"
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button13.Name = "Button13"
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button10.Name = "Button10"
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button14.Name = "Button14"
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button9.Name = "Button9"
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button15.Name = "Button15"
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button16.Name = "Button16"
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button17.Name = "Button17"
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button5.Name = "Button5"
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Name = "Button2"
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button21.Name = "Button21"
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button22.Name = "Button22"
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button34.Name = "Button34"
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button35.Name = "Button35"
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button36.Name = "Button36"
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button23.Name = "Button23"
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button29.Name = "Button29"
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button30.Name = "Button30"
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button31.Name = "Button31"
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button12.Name = "Button12"
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button8.Name = "Button8"
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button7.Name = "Button7"
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button6.Name = "Button6"
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button18.Name = "Button18"
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button19.Name = "Button19"
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button20.Name = "Button20"
        Me.cmdBuscar = New System.Windows.Forms.Button()
        Me.cmdBuscar.Name = "cmdBuscar"
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7.Name = "PictureBox7"
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3.Name = "GroupBox3"
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2.Name = "PictureBox2"
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label3.Name = "Label3"
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label8.Name = "Label8"
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.lb_textobuscar = New System.Windows.Forms.Label()
        Me.lb_textobuscar.Name = "lb_textobuscar"
        Me.txt_buscanombre = New System.Windows.Forms.TextBox()
        Me.txt_buscanombre.Name = "txt_buscanombre"
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label14.Name = "Label14"
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label13.Name = "Label13"
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label12.Name = "Label12"
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label11.Name = "Label11"
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label10.Name = "Label10"
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label9.Name = "Label9"
        Me.lblUds = New System.Windows.Forms.Label()
        Me.lblUds.Name = "lblUds"
        Me.cmdAyudaUnidades = New System.Windows.Forms.Button()
        Me.cmdAyudaUnidades.Name = "cmdAyudaUnidades"
        Me.lblTotalCosteIngredientes = New System.Windows.Forms.Label()
        Me.lblTotalCosteIngredientes.Name = "lblTotalCosteIngredientes"
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.Name = "Codigo"}
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.Name = "Nombre"}
        Me.CosteIngrediente = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.Name = "CosteIngrediente"}
        Me.CantidaddeIngredientes = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.Name = "CantidaddeIngredientes"}
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.Name = "Cantidad"}
        Me.Eliminar = New System.Windows.Forms.DataGridViewImageColumn() With {.Name = "Eliminar"}
        Me.grid_ingredientes_incluidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codigo, Me.Nombre, Me.CosteIngrediente, Me.CantidaddeIngredientes, Me.Cantidad, Me.Eliminar})
        Me.grid_productoselaborados.AllowUserToAddRows = False : Me.grid_productoselaborados.ReadOnly = True : Me.grid_productoselaborados.RowHeadersVisible = False
        Me.grid_productosventa.AllowUserToAddRows = False : Me.grid_productosventa.ReadOnly = True : Me.grid_productosventa.RowHeadersVisible = False
        Me.grid_ingredientes.AllowUserToAddRows = False : Me.grid_ingredientes.ReadOnly = True : Me.grid_ingredientes.RowHeadersVisible = False
        Me.grid_ingredientes_incluidos.AllowUserToAddRows = False : Me.grid_ingredientes_incluidos.ReadOnly = True : Me.grid_ingredientes_incluidos.RowHeadersVisible = False
        Me.bt_incluidos.Visible = False
        Me.Controls.Add(Me.bt_incluidos)
        Me.SeparacionSuperior.Visible = False
        Me.Controls.Add(Me.SeparacionSuperior)
        Me.SeparacionInferior.Visible = False
        Me.Controls.Add(Me.SeparacionInferior)
        Me.cmdnuevo.SetBounds(10, 10, 90, 40)
        Me.cmdnuevo.Text = "Nuevo"
        Me.Controls.Add(Me.cmdnuevo)
        Me.cmdmodificar.SetBounds(105, 10, 90, 40)
        Me.cmdmodificar.Text = "Modificar"
        Me.Controls.Add(Me.cmdmodificar)
        Me.cmdeliminar.SetBounds(200, 10, 90, 40)
        Me.cmdeliminar.Text = "Eliminar"
        Me.Controls.Add(Me.cmdeliminar)
        Me.bt_cancelar.SetBounds(795, 10, 90, 40)
        Me.bt_cancelar.Text = "Cancelar"
        Me.bt_cancelar.Visible = False
        Me.Controls.Add(Me.bt_cancelar)
        Me.bt_aceptar.SetBounds(700, 10, 90, 40)
        Me.bt_aceptar.Text = "Aceptar"
        Me.bt_aceptar.Visible = False
        Me.Controls.Add(Me.bt_aceptar)
        Me.bt_salir.SetBounds(890, 10, 90, 40)
        Me.bt_salir.Text = "Salir"
        Me.Controls.Add(Me.bt_salir)
        Me.List_zonas.SetBounds(130, 220, 200, 22)
        Me.panel_datosproveedor.Controls.Add(Me.List_zonas)
        Me.lb_descripcionnum.Visible = False
        Me.Controls.Add(Me.lb_descripcionnum)
        Me.Panel_productoselaborados.SetBounds(510, 60, 480, 310)
        Me.Controls.Add(Me.Panel_productoselaborados)
        Me.Label5.Visible = False
        Me.Controls.Add(Me.Label5)
        Me.sito_grid.Visible = False
        Me.Controls.Add(Me.sito_grid)
        Me.lb_productoselaborados.Visible = False
        Me.Controls.Add(Me.lb_productoselaborados)
        Me.grid_productoselaborados.SetBounds(0, 0, 480, 310)
        Me.Panel_productoselaborados.Controls.Add(Me.grid_productoselaborados)
        Me.lb_alturacandidadingredientes.SetBounds(510, 380, 10, 10)
        Me.lb_alturacandidadingredientes.Visible = False
        Me.Controls.Add(Me.lb_alturacandidadingredientes)
        Me.lb_posicionpant.Visible = False
        Me.Controls.Add(Me.lb_posicionpant)
        Me.Panel_ingredientesincluidos.SetBounds(510, 380, 480, 330)
        Me.Controls.Add(Me.Panel_ingredientesincluidos)
        Me.lb_nombreproducto.SetBounds(0, 0, 480, 22)
        Me.Panel_ingredientesincluidos.Controls.Add(Me.lb_nombreproducto)
        Me.grid_ingredientes_incluidos.SetBounds(0, 25, 480, 270)
        Me.Panel_ingredientesincluidos.Controls.Add(Me.grid_ingredientes_incluidos)
        Me.Label1.Visible = False
        Me.Controls.Add(Me.Label1)
        Me.bt_datos_completos.SetBounds(390, 10, 100, 40)
        Me.bt_datos_completos.Text = "Datos"
        Me.bt_datos_completos.Visible = False
        Me.Controls.Add(Me.bt_datos_completos)
        Me.panel_cantidad_ingrediente.SetBounds(510, 380, 480, 330)
        Me.panel_cantidad_ingrediente.Visible = False
        Me.Controls.Add(Me.panel_cantidad_ingrediente)
        Me.bt_cancelarcantidad.SetBounds(120, 140, 100, 40)
        Me.bt_cancelarcantidad.Text = "Cancelar"
        Me.panel_cantidad_ingrediente.Controls.Add(Me.bt_cancelarcantidad)
        Me.txt_cantidad_ingrediente.SetBounds(10, 100, 200, 22)
        Me.panel_cantidad_ingrediente.Controls.Add(Me.txt_cantidad_ingrediente)
        Me.bt_aceptarcantidad.SetBounds(10, 140, 100, 40)
        Me.bt_aceptarcantidad.Text = "Aceptar"
        Me.panel_cantidad_ingrediente.Controls.Add(Me.bt_aceptarcantidad)
        Me.lb_pregunta.SetBounds(10, 10, 460, 80)
        Me.panel_cantidad_ingrediente.Controls.Add(Me.lb_pregunta)
        Me.sto_ingredientes.SetBounds(510, 380, 10, 10)
        Me.sto_ingredientes.Visible = False
        Me.Controls.Add(Me.sto_ingredientes)
        Me.txt_nombre.SetBounds(130, 40, 340, 22)
        Me.panel_datosproveedor.Controls.Add(Me.txt_nombre)
        Me.PictureBox4.Visible = False
        Me.Controls.Add(Me.PictureBox4)
        Me.lb_nombre.SetBounds(10, 40, 115, 22)
        Me.lb_nombre.Text = "Nombre"
        Me.panel_datosproveedor.Controls.Add(Me.lb_nombre)
        Me.PictureBox3.Visible = False
        Me.Controls.Add(Me.PictureBox3)
        Me.lb_coste.SetBounds(10, 70, 115, 22)
        Me.lb_coste.Text = "Coste"
        Me.panel_datosproveedor.Controls.Add(Me.lb_coste)
        Me.txt_coste.SetBounds(130, 70, 120, 22)
        Me.panel_datosproveedor.Controls.Add(Me.txt_coste)
        Me.lb_productopreparado.Visible = False
        Me.Controls.Add(Me.lb_productopreparado)
        Me.Label4.Visible = False
        Me.Controls.Add(Me.Label4)
        Me.lb_insertarimagen.SetBounds(260, 280, 100, 22)
        Me.lb_insertarimagen.Text = "Imagen"
        Me.panel_datosproveedor.Controls.Add(Me.lb_insertarimagen)
        Me.lb_color.SetBounds(10, 280, 115, 22)
        Me.lb_color.Text = "Color"
        Me.panel_datosproveedor.Controls.Add(Me.lb_color)
        Me.lb_descripcionnumerica.SetBounds(10, 160, 115, 22)
        Me.lb_descripcionnumerica.Text = "Descripción"
        Me.panel_datosproveedor.Controls.Add(Me.lb_descripcionnumerica)
        Me.Lb_impuesto.SetBounds(10, 100, 115, 22)
        Me.Lb_impuesto.Text = "Impuesto"
        Me.panel_datosproveedor.Controls.Add(Me.Lb_impuesto)
        Me.lb_codigoproducto.SetBounds(130, 10, 120, 22)
        Me.panel_datosproveedor.Controls.Add(Me.lb_codigoproducto)
        Me.txt_impuesto.SetBounds(130, 100, 120, 22)
        Me.panel_datosproveedor.Controls.Add(Me.txt_impuesto)
        Me.lb_pvp.SetBounds(10, 130, 115, 22)
        Me.lb_pvp.Text = "PVP"
        Me.panel_datosproveedor.Controls.Add(Me.lb_pvp)
        Me.txt_precioventa.SetBounds(130, 130, 120, 22)
        Me.panel_datosproveedor.Controls.Add(Me.txt_precioventa)
        Me.Bt_color.SetBounds(130, 280, 80, 30)
        Me.panel_datosproveedor.Controls.Add(Me.Bt_color)
        Me.Check_mostrarcaja.SetBounds(130, 250, 200, 22)
        Me.Check_mostrarcaja.Text = "Mostrar en caja"
        Me.panel_datosproveedor.Controls.Add(Me.Check_mostrarcaja)
        Me.pic_imagen.SetBounds(370, 280, 100, 100)
        Me.panel_datosproveedor.Controls.Add(Me.pic_imagen)
        Me.txt_descripcion.SetBounds(130, 160, 340, 22)
        Me.panel_datosproveedor.Controls.Add(Me.txt_descripcion)
        Me.txt_posicionpantalla.SetBounds(130, 190, 120, 22)
        Me.panel_datosproveedor.Controls.Add(Me.txt_posicionpantalla)
        Me.lb_posicionpantalla.SetBounds(10, 190, 115, 22)
        Me.lb_posicionpantalla.Text = "Posición"
        Me.panel_datosproveedor.Controls.Add(Me.lb_posicionpantalla)
        Me.stoizquierda.Visible = False
        Me.Controls.Add(Me.stoizquierda)
        Me.stoderecha.SetBounds(510, 60, 10, 10)
        Me.stoderecha.Visible = False
        Me.Controls.Add(Me.stoderecha)
        Me.panel_productos.SetBounds(510, 60, 480, 310)
        Me.panel_productos.Visible = False
        Me.Controls.Add(Me.panel_productos)
        Me.alturagrid.SetBounds(0, 0, 10, 10)
        Me.alturagrid.Visible = False
        Me.panel_productos.Controls.Add(Me.alturagrid)
        Me.Label6.Visible = False
        Me.Controls.Add(Me.Label6)
        Me.grid_ingredientes.SetBounds(0, 0, 480, 310)
        Me.grid_ingredientes.Visible = False
        Me.panel_productos.Controls.Add(Me.grid_ingredientes)
        Me.bt_ingredientes.SetBounds(390, 10, 100, 40)
        Me.bt_ingredientes.Text = "Ingredientes"
        Me.Controls.Add(Me.bt_ingredientes)
        Me.bt_productos.Visible = False
        Me.Controls.Add(Me.bt_productos)
        Me.grid_productosventa.SetBounds(0, 0, 480, 310)
        Me.panel_productos.Controls.Add(Me.grid_productosventa)
        Me.PanelFondo.Visible = False
        Me.Controls.Add(Me.PanelFondo)
        Me.Label2.Visible = False
        Me.Controls.Add(Me.Label2)
        Me.PanelTactil_familias.SetBounds(10, 490, 490, 220)
        Me.Controls.Add(Me.PanelTactil_familias)
        Me.GroupBox2.Visible = False
        Me.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Visible = False
        Me.Controls.Add(Me.GroupBox1)
        Me.panel_datosproveedor.SetBounds(10, 60, 490, 420)
        Me.Controls.Add(Me.panel_datosproveedor)
        Me.lb_nombrefamilias.SetBounds(10, 320, 240, 22)
        Me.panel_datosproveedor.Controls.Add(Me.lb_nombrefamilias)
        Me.lblCodFamilia.SetBounds(10, 350, 10, 10)
        Me.lblCodFamilia.Visible = False
        Me.panel_datosproveedor.Controls.Add(Me.lblCodFamilia)
        Me.Label7.Visible = False
        Me.Controls.Add(Me.Label7)
        Me.PanelTeclado.Visible = False
        Me.Controls.Add(Me.PanelTeclado)
        Me.bt_8.Visible = False
        Me.Controls.Add(Me.bt_8)
        Me.Button24.Visible = False
        Me.Controls.Add(Me.Button24)
        Me.bt_9.Visible = False
        Me.Controls.Add(Me.bt_9)
        Me.Button25.Visible = False
        Me.Controls.Add(Me.Button25)
        Me.bt_6.Visible = False
        Me.Controls.Add(Me.bt_6)
        Me.Button26.Visible = False
        Me.Controls.Add(Me.Button26)
        Me.bt_5.Visible = False
        Me.Controls.Add(Me.bt_5)
        Me.Button27.Visible = False
        Me.Controls.Add(Me.Button27)
        Me.bt_4.Visible = False
        Me.Controls.Add(Me.bt_4)
        Me.Button28.Visible = False
        Me.Controls.Add(Me.Button28)
        Me.bt_1.Visible = False
        Me.Controls.Add(Me.bt_1)
        Me.bt_2.Visible = False
        Me.Controls.Add(Me.bt_2)
        Me.bt_3.Visible = False
        Me.Controls.Add(Me.bt_3)
        Me.bt_7.Visible = False
        Me.Controls.Add(Me.bt_7)
        Me.Button32.Visible = False
        Me.Controls.Add(Me.Button32)
        Me.bt_0.Visible = False
        Me.Controls.Add(Me.bt_0)
        Me.Button33.Visible = False
        Me.Controls.Add(Me.Button33)
        Me.bt_ce.Visible = False
        Me.Controls.Add(Me.bt_ce)
        Me.Button11.Visible = False
        Me.Controls.Add(Me.Button11)
        Me.Button13.Visible = False
        Me.Controls.Add(Me.Button13)
        Me.Button10.Visible = False
        Me.Controls.Add(Me.Button10)
        Me.Button14.Visible = False
        Me.Controls.Add(Me.Button14)
        Me.Button9.Visible = False
        Me.Controls.Add(Me.Button9)
        Me.Button15.Visible = False
        Me.Controls.Add(Me.Button15)
        Me.Button16.Visible = False
        Me.Controls.Add(Me.Button16)
        Me.Button17.Visible = False
        Me.Controls.Add(Me.Button17)
        Me.Button5.Visible = False
        Me.Controls.Add(Me.Button5)
        Me.Button2.Visible = False
        Me.Controls.Add(Me.Button2)
        Me.Button21.Visible = False
        Me.Controls.Add(Me.Button21)
        Me.Button22.Visible = False
        Me.Controls.Add(Me.Button22)
        Me.Button34.Visible = False
        Me.Controls.Add(Me.Button34)
        Me.Button35.Visible = False
        Me.Controls.Add(Me.Button35)
        Me.Button36.Visible = False
        Me.Controls.Add(Me.Button36)
        Me.Button23.Visible = False
        Me.Controls.Add(Me.Button23)
        Me.Button29.Visible = False
        Me.Controls.Add(Me.Button29)
        Me.Button30.Visible = False
        Me.Controls.Add(Me.Button30)
        Me.Button31.Visible = False
        Me.Controls.Add(Me.Button31)
        Me.Button12.Visible = False
        Me.Controls.Add(Me.Button12)
        Me.Button8.Visible = False
        Me.Controls.Add(Me.Button8)
        Me.Button7.Visible = False
        Me.Controls.Add(Me.Button7)
        Me.Button6.Visible = False
        Me.Controls.Add(Me.Button6)
        Me.Button18.Visible = False
        Me.Controls.Add(Me.Button18)
        Me.Button19.Visible = False
        Me.Controls.Add(Me.Button19)
        Me.Button20.Visible = False
        Me.Controls.Add(Me.Button20)
        Me.cmdBuscar.SetBounds(295, 10, 90, 40)
        Me.cmdBuscar.Text = "Buscar"
        Me.Controls.Add(Me.cmdBuscar)
        Me.LineaHorizontal1.SetBounds(10, 52, 980, 6)
        Me.Controls.Add(Me.LineaHorizontal1)
        Me.PictureBox7.Visible = False
        Me.Controls.Add(Me.PictureBox7)
        Me.GroupBox3.Visible = False
        Me.Controls.Add(Me.GroupBox3)
        Me.PictureBox5.Visible = False
        Me.Controls.Add(Me.PictureBox5)
        Me.PictureBox13.Visible = False
        Me.Controls.Add(Me.PictureBox13)
        Me.PictureBox12.Visible = False
        Me.Controls.Add(Me.PictureBox12)
        Me.PictureBox1.Visible = False
        Me.Controls.Add(Me.PictureBox1)
        Me.PictureBox2.Visible = False
        Me.Controls.Add(Me.PictureBox2)
        Me.Label3.Visible = False
        Me.Controls.Add(Me.Label3)
        Me.Label8.Visible = False
        Me.Controls.Add(Me.Label8)
        Me.BotonAyuda1.Visible = False
        Me.Controls.Add(Me.BotonAyuda1)
        Me.lb_textobuscar.Visible = False
        Me.Controls.Add(Me.lb_textobuscar)
        Me.txt_buscanombre.Visible = False
        Me.Controls.Add(Me.txt_buscanombre)
        Me.Label14.Visible = False
        Me.Controls.Add(Me.Label14)
        Me.Label13.Visible = False
        Me.Controls.Add(Me.Label13)
        Me.Label12.Visible = False
        Me.Controls.Add(Me.Label12)
        Me.Label11.Visible = False
        Me.Controls.Add(Me.Label11)
        Me.Label10.Visible = False
        Me.Controls.Add(Me.Label10)
        Me.Label9.Visible = False
        Me.Controls.Add(Me.Label9)
        Me.lblUds.SetBounds(215, 100, 40, 22)
        Me.lblUds.Text = "Uds"
        Me.panel_cantidad_ingrediente.Controls.Add(Me.lblUds)
        Me.cmdAyudaUnidades.SetBounds(260, 100, 30, 22)
        Me.cmdAyudaUnidades.Text = "?"
        Me.panel_cantidad_ingrediente.Controls.Add(Me.cmdAyudaUnidades)
        Me.lblTotalCosteIngredientes.SetBounds(0, 300, 480, 22)
        Me.Panel_ingredientesincluidos.Controls.Add(Me.lblTotalCosteIngredientes)
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Name = "frmPrincipal"
        Me.Text = "Productos elaborados"
    End Sub
End Class

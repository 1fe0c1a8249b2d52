' Declares the state of a Windows Forms form: two OLE DB connections, helper objects from the
' imported UtilidadesNet library, several DataGridView grids, touch panels, an on-screen keypad of
' buttons, and a palette of colors. Because the class is Partial, these declarations merge with
' every other Partial declaration of frmPrincipal into one type, so all of its parts see these
' fields. WithEvents on the control fields lets methods bind to their events through Handles
' clauses, and reassigning such a field moves those bindings to the new object. Selection data and
' Boolean flags live in instance fields, so they persist between events until they are
' overwritten.
Imports UtilidadesNet
Imports System.Data.OleDb
Imports PanelTactil2017

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Atributos"
    Private MiConexion As ConexionNet

    ''' <summary>
    ''' Despite its name, the constant holds only a run of space characters and no line-break
    ''' character; being Const, its value is substituted into every place it is used.
    ''' </summary>
    Private Const saltolinea As String = "                                                                                                                        "
    ''' <summary>
    ''' Public fields can be read and written by any code that holds a reference to the form, with
    ''' no property logic in between, so their values can change outside this class.
    ''' </summary>
    Public i_F As Integer
    Public iUser As Integer
    Public rutaimagen As String
    Public ModificarActivado As Boolean
    Public Caja_Usar As TextBox
    ''' <summary>
    ''' Long is 64-bit, so it holds totals well beyond the Integer limit of 2,147,483,647.
    ''' </summary>
    Private totales_inicio As Long
    ''' <summary>
    ''' Until assigned, Integer fields start at 0, Boolean flags at False and String fields at
    ''' Nothing, so calling a member such as Length on an unassigned string throws
    ''' NullReferenceException.
    ''' </summary>
    Private producto_seleccionado As Integer
    Private nombre_producto_sel As String
    Private codigo_producto_sel As String
    Private boton_modificar_activado As Boolean
    Private boton_aceptar_fin_pulsado As Boolean
    Private boton_borrar As Boolean
    Public ProductoBusqueda As String
    Private modificar_ingrediente_activado As Boolean
    ''' <summary>
    ''' The picked ingredient cell is kept as a separate row and column. The name, cost and quantity
    ''' fields below keep that row's values as text, so cost and quantity must be parsed before any
    ''' arithmetic, and that parse follows the current culture's decimal separator.
    ''' </summary>
    Private fila_sel_ingr_grid As Integer
    Private columna_sel_ingr_grid As Integer
    Private nombre_ingrd_grid As String
    Private coste_ingrd_grid As String
    Private Cantidad_ingrd_grid As String
    Private boton_aceptar_ing_pulsado As Boolean
    Private fila_ingredientes_incluidos As Integer
    Private iControles As String
    Private fila_selec_uds As String
    Private num_ingr_ele As Integer
    Private SitoProducto As Integer
    Private codigo_ingrd_grid As String
    Private dias_lunes As Integer
    Private nombre_familia_sel As String
    Private codigo_familia_sel As String
    ''' <summary>
    ''' Two separate click counters are kept as Integers, both starting at 0 until assigned.
    ''' </summary>
    Private grid_ing_incluidos_nclick As Integer
    Private grid_ingrdo_nclic As Integer
    Private iconta_pos2 As Integer
    Private txt_uds_producto As String
    Private prod_seleccio As String
    Private fila_sel_cant_ingr_grid As Integer
    Private columna_sel_cant_ingr_grid As Integer
    Private precio_ingre_unit As String
    ''' <summary>
    ''' Double is binary floating point, so amounts such as 0.1 are stored approximately: adding 0.1
    ''' three times gives 0.30000000000000004, not 0.3.
    ''' </summary>
    Private importe_ingred As Double
    Private num_ingred As Integer

    ''' <summary>
    ''' Declared WithEvents so that methods can receive this panel's events through Handles clauses;
    ''' assigning a new ObjetoPanel here unhooks the old one and hooks the new one.
    ''' </summary>
    Friend WithEvents objPanel_Familias As ObjetoPanel
    Friend WithEvents objPanel_productos As ObjetoPanel
    Private color_caja As Color
    Private rutaimagen1 As String
    Private cajatexto_usar As TextBox
    Private Comp As ComprobacionesNet
    Private User_us As Integer
    ''' <summary>
    ''' Both connections are OleDbConnection, so each reaches its database through the OLE DB
    ''' provider named in its connection string and keeps a session open until Close or Dispose is
    ''' called.
    ''' </summary>
    Private miconexionAccess As OleDbConnection
    Private miconexionSql As OleDbConnection
    Private RedimencionImagen As RedimensionarNet
    Private Colores As ColorearNet

    Private plataforma As String
    Private versioncab As String
    ''' <summary>
    ''' These are stored as Double even where a whole count would fit. Converting one to Integer
    ''' with CInt rounds halves to the even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Private decimales As Double
    Private comportamientodivisa As Double
    Private codDivisa As String
    Private separadormiles As String
    Private simbolodivisa As String

    Private Idiomas As IdiomasNet
    ''' <summary>
    ''' Color is a value type, so assigning one of these fields copies the value. Changing a field
    ''' later does not recolor controls that were already given the old value.
    ''' </summary>
    Private color_original As Color
    Private color_seleccion As Color
    Public color_padre As Color
    Public color_resalto As Color
    Public color_boton As Color
    Public color_marcoboton As Color
    Public color_hijo As Color
    Public color_letra As Color
    Public color_cajatexto As Color
    Public color_foco As Color
    Public color_linea As Color

    ''' <summary>
    ''' Shared gives one slot for the whole class instead of one per form, so every instance reads
    ''' the same reference and the last assignment wins; while it is set, the referenced form cannot
    ''' be reclaimed by the garbage collector.
    ''' </summary>
    Private Shared m_Form As frmPrincipal

#End Region

    ''' <summary>
    ''' A container that can own non-visual components; disposing it disposes each component it
    ''' holds.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop, so its handler
    ''' can update controls directly, but it fires late while that thread is busy.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents bt_incluidos As System.Windows.Forms.Button
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    Friend WithEvents SeparacionInferior As System.Windows.Forms.Panel
    Friend WithEvents cmdnuevo As System.Windows.Forms.Button
    Friend WithEvents cmdmodificar As System.Windows.Forms.Button
    Friend WithEvents cmdeliminar As System.Windows.Forms.Button
    Friend WithEvents bt_cancelar As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents List_zonas As System.Windows.Forms.ComboBox
    Friend WithEvents lb_descripcionnum As System.Windows.Forms.Label
    Friend WithEvents Panel_productoselaborados As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents sito_grid As System.Windows.Forms.Button
    Friend WithEvents lb_productoselaborados As System.Windows.Forms.Label
    ''' <summary>
    ''' Each DataGridView is an independent grid with its own rows, selection and cell events; an
    ''' index taken from one grid means nothing in another.
    ''' </summary>
    Friend WithEvents grid_productoselaborados As System.Windows.Forms.DataGridView
    Friend WithEvents lb_alturacandidadingredientes As System.Windows.Forms.Label
    Friend WithEvents lb_posicionpant As System.Windows.Forms.Label
    Friend WithEvents Panel_ingredientesincluidos As System.Windows.Forms.Panel
    Friend WithEvents lb_nombreproducto As System.Windows.Forms.Label
    Friend WithEvents grid_ingredientes_incluidos As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt_datos_completos As System.Windows.Forms.Button
    Friend WithEvents panel_cantidad_ingrediente As System.Windows.Forms.Panel
    Friend WithEvents bt_cancelarcantidad As System.Windows.Forms.Button
    Friend WithEvents txt_cantidad_ingrediente As System.Windows.Forms.TextBox
    Friend WithEvents bt_aceptarcantidad As System.Windows.Forms.Button
    Friend WithEvents lb_pregunta As System.Windows.Forms.Label
    Friend WithEvents sto_ingredientes As System.Windows.Forms.Label
    Friend WithEvents txt_nombre As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lb_nombre As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lb_coste As System.Windows.Forms.Label
    Friend WithEvents txt_coste As System.Windows.Forms.TextBox
    Friend WithEvents lb_productopreparado As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lb_insertarimagen As System.Windows.Forms.Label
    Friend WithEvents lb_color As System.Windows.Forms.Label
    Friend WithEvents lb_descripcionnumerica As System.Windows.Forms.Label
    Friend WithEvents Lb_impuesto As System.Windows.Forms.Label
    Friend WithEvents lb_codigoproducto As System.Windows.Forms.Label
    Friend WithEvents txt_impuesto As System.Windows.Forms.TextBox
    Friend WithEvents lb_pvp As System.Windows.Forms.Label
    Friend WithEvents txt_precioventa As System.Windows.Forms.TextBox
    Friend WithEvents Bt_color As System.Windows.Forms.Button
    Friend WithEvents Check_mostrarcaja As System.Windows.Forms.CheckBox
    Friend WithEvents pic_imagen As System.Windows.Forms.PictureBox
    Friend WithEvents txt_descripcion As System.Windows.Forms.TextBox
    Friend WithEvents txt_posicionpantalla As System.Windows.Forms.TextBox
    Friend WithEvents lb_posicionpantalla As System.Windows.Forms.Label
    Friend WithEvents stoizquierda As System.Windows.Forms.Button
    Friend WithEvents stoderecha As System.Windows.Forms.Button
    Friend WithEvents panel_productos As System.Windows.Forms.Panel
    Friend WithEvents alturagrid As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grid_ingredientes As System.Windows.Forms.DataGridView
    Friend WithEvents bt_ingredientes As System.Windows.Forms.Button
    Friend WithEvents bt_productos As System.Windows.Forms.Button
    Friend WithEvents grid_productosventa As System.Windows.Forms.DataGridView
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The touch panel type comes from the imported PanelTactil2017 library; it is declared
    ''' WithEvents like the standard controls.
    ''' </summary>
    Friend WithEvents PanelTactil_familias As PanelTactil2017.PanelTactil
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents panel_datosproveedor As System.Windows.Forms.Panel
    Friend WithEvents lb_nombrefamilias As System.Windows.Forms.Label
    Friend WithEvents lblCodFamilia As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents lb_textobuscar As System.Windows.Forms.Label
    Friend WithEvents txt_buscanombre As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblUds As System.Windows.Forms.Label
    Friend WithEvents cmdAyudaUnidades As System.Windows.Forms.Button
    Friend WithEvents lblTotalCosteIngredientes As System.Windows.Forms.Label
    ''' <summary>
    ''' Holding the column objects as fields lets code address cells by column, for example
    ''' row.Cells(Cantidad.Index), instead of by a fixed position, so reordering the columns does
    ''' not shift those references.
    ''' </summary>
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CosteIngrediente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidaddeIngredientes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' An image column shows a picture in each cell. Clicks on those cells arrive through the
    ''' grid's ordinary cell events, and the column's Index tells them apart from clicks on the text
    ''' columns.
    ''' </summary>
    Friend WithEvents Eliminar As System.Windows.Forms.DataGridViewImageColumn

End Class

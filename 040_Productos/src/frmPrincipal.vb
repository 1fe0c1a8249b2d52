' Declares the state of a Windows Forms form as one part of a partial class: helper objects, saved
' product values, color settings, database connections and every control the form uses. No code
' runs here, so each reference field stays Nothing, and each number, Boolean or Color field keeps
' its default, until other code assigns it. The controls are declared Friend WithEvents. Event
' handlers in other parts of the class can therefore bind to them with Handles clauses, and other
' code in the same assembly can reach them.
Imports UtilidadesNet.ComprobacionesNet
Imports UtilidadesNet

Imports System.Data.OleDb
Imports Avisos
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level Dim fields are Private. These helper objects are only declared here, so code
    ''' that calls them before they are created raises a NullReferenceException.
    ''' </summary>
    Dim conexion As UtilidadesNet.ConexionNet
    Dim utilidades As Utilidades1Net
    ''' <summary>
    ''' The search text and its length are stored apart, so nothing keeps them in step. Any code
    ''' that changes one must update the other itself.
    ''' </summary>
    Dim textobuscar As String
    Dim longitud_texto_buscar As Integer
    Dim cod_familia As Integer

    ''' <summary>
    ''' These fields are class-level, so they keep their values between event handlers. A Boolean
    ''' starts as False and an Integer starts as 0 until code sets them.
    ''' </summary>
    Dim existe_producto As Boolean
    Dim codProducto_modificado As Integer
    ''' <summary>
    ''' The product values below are kept as String, not as numbers. Any numeric check or conversion
    ''' has to happen where they are read.
    ''' </summary>
    Dim codproducto_antiguo As String
    Dim nombre_actual As String
    Dim codigo_actual As String
    Dim coste_actual As String
    Dim impuesto_actual As String
    Dim nombreproveedor_antiguo As String
    Dim unidades As String

    Dim codfamilia_anterior As Integer
    Dim cod_proveedor As Integer
    Dim antiguo_codFamilia As Integer
    Dim Numresaltos As Integer

    ''' <summary>
    ''' A BindingSource sits between a data source and the controls bound to it. This one is Nothing
    ''' until code creates it and sets its DataSource.
    ''' </summary>
    Dim DatosPedido As BindingSource
    Dim p_mesa As String

    'Fila que se resalta de un producto que hay que borrar en la tabla Pedidos
    Dim resaltar_fila_Pedidos As Integer

    Dim comprobaciones As UtilidadesNet.ComprobacionesNet
    ''' <summary>
    ''' Starts as False.
    ''' </summary>
    Dim PanelTactil_productos As Boolean

    ''' <summary>
    ''' These are declared WithEvents but not created here. Their events reach Handles clauses only
    ''' after code assigns an instance to the field.
    ''' </summary>
    Friend WithEvents objPanel_Familias As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productos As PanelTactil2017.ObjetoPanel

    Dim colorfila As Color
    ''' <summary>
    ''' Holds a reference to one of the form's TextBoxes, or Nothing. Assigning a new TextBox moves
    ''' the reference and leaves the earlier box unchanged.
    ''' </summary>
    Dim txtFocused As System.Windows.Forms.TextBox

    Dim boton_mostrado As Integer
    ''' <summary>
    ''' A Long that starts at 0. The double underscore is part of its name as it stands.
    ''' </summary>
    Private __cursorPosition As Long

    'Conexiones con la base de datos
    Dim con As OleDbConnection
    ''' <summary>
    ''' In ADO.NET an OleDbConnection can have only one open data reader at a time. Work that needs
    ''' two readers open together needs both connection fields, each opened and closed on its own.
    ''' </summary>
    Dim con2 As OleDbConnection
    'Variable redimensionar 
    Dim redimensiona As RedimensionarNet
    Dim colorear As ColorearNet

    Dim precioventa_anterior As String

    Dim nombre_impuesto As String

    ''' <summary>
    ''' Despite the str_ prefix, these two fields hold Double values, so they start at 0 and need no
    ''' parsing when read.
    ''' </summary>
    Dim str_impuesto As Double
    Dim str_pvp_imp As Double

    'Variables de la facturación
    Dim totalfactura As String
    Dim textacantidad As String
    Dim nombre_proveedor As String

    Dim idioma As IdiomasNet

    ''' <summary>
    ''' Color is a structure, so these fields start as Color.Empty rather than Nothing until code
    ''' assigns them.
    ''' </summary>
    Dim color_padreClaro As Color
    Dim color_anterior As Color

    'Colores de controles
    Public color_padre As Color
    Public color_resalto As Color
    Public color_boton As Color
    Public color_marcoboton As Color
    Public color_hijo As Color
    Public color_letra As Color
    Public color_cajatexto As Color
    Public color_seleccion As Color
    Public color_foco As Color
    Public color_barra As Color

    ''' <summary>
    ''' A Shared field holds one value for the whole class, shared by every frmPrincipal instance.
    ''' It is Nothing until code assigns it.
    ''' </summary>
    Private Shared instancia As frmPrincipal

    ''' <summary>
    ''' Non-visual components such as the two Timers can be added to this IContainer so they can be
    ''' disposed together. It is Nothing until created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread every Interval milliseconds while Enabled
    ''' is True. Its handlers can therefore touch controls directly.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_buscanombre As System.Windows.Forms.TextBox
    Friend WithEvents lb_textobuscar As System.Windows.Forms.Label
    Friend WithEvents lb_codigoproducto As System.Windows.Forms.Label
    ''' <summary>
    ''' rd_barra and rd_cocina are CheckBoxes, despite the rd prefix, so both can be checked at
    ''' once. rd_ambos is a RadioButton, which unchecks the other RadioButtons that share its
    ''' container.
    ''' </summary>
    Friend WithEvents rd_barra As System.Windows.Forms.CheckBox
    Friend WithEvents rd_cocina As System.Windows.Forms.CheckBox
    Friend WithEvents rd_ambos As System.Windows.Forms.RadioButton
    Friend WithEvents Bt_color As System.Windows.Forms.Button
    Friend WithEvents pic_imagen As System.Windows.Forms.PictureBox
    Friend WithEvents txt_posicionpantalla As System.Windows.Forms.TextBox
    Friend WithEvents lb_posicionpantalla As System.Windows.Forms.Label
    Friend WithEvents txt_descripcion As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These two RadioButtons exclude each other automatically only if they sit in the same parent
    ''' container.
    ''' </summary>
    Friend WithEvents rd_ingredientes As System.Windows.Forms.RadioButton
    Friend WithEvents rd_venta As System.Windows.Forms.RadioButton
    Friend WithEvents Check_mostrarcaja As System.Windows.Forms.CheckBox
    Friend WithEvents txt_precioventa As System.Windows.Forms.TextBox
    Friend WithEvents lb_pvp As System.Windows.Forms.Label
    Friend WithEvents txt_impuesto As System.Windows.Forms.TextBox
    Friend WithEvents Lb_impuesto As System.Windows.Forms.Label
    Friend WithEvents cb_unidadesdemedia As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Two separate DataGridViews. Each keeps its own DataSource, selection and current row.
    ''' </summary>
    Friend WithEvents grid_ingredientes As System.Windows.Forms.DataGridView
    Friend WithEvents grid_productosventas As System.Windows.Forms.DataGridView
    Friend WithEvents lb_descripcionnumerica As System.Windows.Forms.Label
    Friend WithEvents lb_color As System.Windows.Forms.Label
    Friend WithEvents lb_insertarimagen As System.Windows.Forms.Label
    Friend WithEvents txt_coste As System.Windows.Forms.TextBox
    Friend WithEvents lb_coste As System.Windows.Forms.Label
    Friend WithEvents txt_stockactual As System.Windows.Forms.TextBox
    Friend WithEvents lb_stock As System.Windows.Forms.Label
    Friend WithEvents txt_stockminimo As System.Windows.Forms.TextBox
    Friend WithEvents lb_stockminimo As System.Windows.Forms.Label
    Friend WithEvents lb_proveedor As System.Windows.Forms.Label
    Friend WithEvents txt_codigobarras As System.Windows.Forms.TextBox
    Friend WithEvents lb_codigobarra As System.Windows.Forms.Label
    Friend WithEvents lb_unidades As System.Windows.Forms.Label
    Friend WithEvents txt_nombre As System.Windows.Forms.TextBox
    Friend WithEvents lb_nombre As System.Windows.Forms.Label
    Friend WithEvents Lbzona As System.Windows.Forms.Label
    Friend WithEvents List_zonas As System.Windows.Forms.ComboBox
    Friend WithEvents cmdnuevo As System.Windows.Forms.Button
    Friend WithEvents cmdmodificar As System.Windows.Forms.Button
    Friend WithEvents cmdeliminar As System.Windows.Forms.Button
    Friend WithEvents bt_cancelar As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents bt_ver_ingredientes As System.Windows.Forms.Button
    Friend WithEvents bt_ver_venta As System.Windows.Forms.Button
    Friend WithEvents panelCR As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCodImpCR As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoProdCR As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblNroElementos As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCodFamilia As System.Windows.Forms.Label
    Friend WithEvents lb_nombrefamilias As System.Windows.Forms.Label
    ''' <summary>
    ''' PanelTactil controls come from the PanelTactil2017 library, and their behaviour is defined
    ''' there. Only their WithEvents declarations appear here.
    ''' </summary>
    Friend WithEvents PanelTactil_familias As PanelTactil2017.PanelTactil
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblProveedor As System.Windows.Forms.Label
    Friend WithEvents PanelTactil_Proveedores As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    ''' <summary>
    ''' bt_0 to bt_9 and bt_ce follow the digit-and-clear naming of a numeric keypad. The ButtonNN
    ''' fields that are interleaved with them carry no such naming.
    ''' </summary>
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
    ''' <summary>
    ''' fr_VerProductos is a Panel. Any controls shown inside it move and hide together with it.
    ''' </summary>
    Friend WithEvents fr_VerProductos As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A second Timer. Like tmrIdiomas, it does nothing until Enabled is set, and each Tick runs on
    ''' the UI thread.
    ''' </summary>
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents lblCodFamAnterior As System.Windows.Forms.Label
    Friend WithEvents cmdQuitarImagen As System.Windows.Forms.Button
    ''' <summary>
    ''' BotonAyuda1 is a control from the BotonAyuda library and is declared WithEvents like the
    ''' standard controls.
    ''' </summary>
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents cmbCodTarifaImpuesto As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' The last control field. Like the other controls, it is Nothing until code creates it and
    ''' adds it to a container.
    ''' </summary>
    Friend WithEvents txtCodCabys As System.Windows.Forms.TextBox

End Class

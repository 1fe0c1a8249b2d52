' Declares the fields of the partial frmPrincipal form class: UtilidadesNet helper objects, two
' OleDbConnection slots, search and grid values, a set of public colors, two public flags, and the
' designer's controls. Nothing here runs or assigns a value, so each field starts at its type's
' default: Nothing for objects and Strings, zero for numbers, False for Booleans and Color.Empty
' for colors. Controls are Friend WithEvents, so handlers in the class can attach through Handles
' clauses, and code in the same assembly can reach them directly.
Imports System.Data.OleDb
Imports Avisos

Namespace Clientes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Like the other UtilidadesNet fields below, this one starts as Nothing and must be created
    ''' before any member is called on it, or the call throws NullReferenceException.
    ''' </summary>
    Dim ConexionNet As UtilidadesNet.ConexionNet 'Un objeto de ConexionNet con el nombre ConexionNet
    Dim Utilidades1Net As UtilidadesNet.Utilidades1Net
    Dim UltimaColumnaBusqueda As Integer
    ''' <summary>
    ''' The field shares its name with the BindingSource type. In the As clause the name still means
    ''' the type, while a bare member access such as BindingSource.DataSource inside this class
    ''' reaches this field.
    ''' </summary>
    Dim BindingSource As BindingSource
    ''' <summary>
    ''' Both are plain Strings that start as Nothing until assigned, unlike TextBuscarFocus below,
    ''' which holds a control.
    ''' </summary>
    Dim txt_cifFocus As String
    Dim txt_nombreFocus As String
    ''' <summary>
    ''' Public, unlike the neighbouring search fields, so other code holding this form can read or
    ''' set it; it starts at 0.
    ''' </summary>
    Public datobusqueda As Integer
    ''' <summary>
    ''' Holds a reference to a TextBox rather than a copy of its text, so reading through it later
    ''' sees that control's current state.
    ''' </summary>
    Dim TextBuscarFocus As TextBox
    Dim PosicionGrid As Integer
    ''' <summary>
    ''' Declared Long while PosicionGrid and UltimaColumnaBusqueda are Integer, so arithmetic mixing
    ''' them widens to Long.
    ''' </summary>
    Dim AnchodelGrid As Long
    ''' <summary>
    ''' Two independent OLE DB connection slots that stay Nothing until assigned. Because they are
    ''' fields, they outlive any single method and are not closed by a method ending.
    ''' </summary>
    Dim CONNdiagnosis As OleDbConnection
    Dim cnVTDesktop As OleDbConnection
    Dim REDIMENSIONAR As UtilidadesNet.RedimensionarNet
    Dim Colorear As UtilidadesNet.ColorearNet
    Dim Parametro_CadenaSQL As String
    Dim CadenaSQL As String
    ''' <summary>
    ''' Both are Double, so whole numbers stored here stay exact only up to 2^53, that is
    ''' 9,007,199,254,740,992, and comparisons follow floating-point rules.
    ''' </summary>
    Dim Dato_temporal As Double
    Dim Contador_registros As Double

    Dim Centro As String
    Dim Titular_Centro As String
    Dim Domicilio_Centro As String

    Dim ARRAY_IDIOMA As UtilidadesNet.IdiomasNet
    ''' <summary>
    ''' A single As clause covers every name before it, so both colorfondo and colorletra are Color.
    ''' </summary>
    Dim colorfondo, colorletra As System.Drawing.Color

    ''' <summary>
    ''' Public so other code can set the palette on this form. Color is a structure, so each
    ''' assignment copies the value, and later changes to the source never reach these fields.
    ''' </summary>
    Public color_padre As System.Drawing.Color 'color del fondo del boton padre del PaneldeGrupos
    Public color_resalto As System.Drawing.Color
    Public color_boton As System.Drawing.Color 'color de fondo de los botones del panel despliegue
    Public color_marcoboton As System.Drawing.Color
    Public color_hijo As System.Drawing.Color 'color de fondo del panel despliegue
    Public color_letra As System.Drawing.Color
    Public color_cajatexto As System.Drawing.Color
    Public color_foco As System.Drawing.Color
    Public color_barra As System.Drawing.Color
    ''' <summary>
    ''' Shared, so there is one slot for the whole frmPrincipal class rather than one per form, and
    ''' it holds Nothing until some code stores a form in it.
    ''' </summary>
    Private Shared instance As frmPrincipal

    ''' <summary>
    ''' Both public flags start False and are independent of each other, so both can be True at once
    ''' unless the code that sets them prevents it.
    ''' </summary>
    Public bPedTelefonico As Boolean
    Public bPedTelefonicoModificacion As Boolean

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a different control to any of these WithEvents fields moves its Handles-clause
    ''' handlers to the new control automatically.
    ''' </summary>
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, and only while Enabled is True.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lb_cp As System.Windows.Forms.Label
    Friend WithEvents panel_historico As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Lb_datoscliente As System.Windows.Forms.Label
    Friend WithEvents Panel_datosbusqueda As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls whose names end in 1 (txt_cif1, txt_nombre1 and so on) form a second set beside the
    ''' unsuffixed ones declared further down. The same name stem appears twice, and only the suffix
    ''' decides which control is touched.
    ''' </summary>
    Friend WithEvents txt_cif1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_movil1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_telefono1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_mail1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_provincia1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_apellidos1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_nombre1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' One of two grids; grid_Clientes further down is the other, with its nombre and Apellidos
    ''' columns declared right after it.
    ''' </summary>
    Friend WithEvents grid_resultado As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_poblacion1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed from the LineaHorizontal namespace rather than System.Windows.Forms.
    ''' </summary>
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents Lb_datoscliente1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents bt_situacionpaneles As System.Windows.Forms.Button
    Friend WithEvents txt_cif As System.Windows.Forms.TextBox
    Friend WithEvents lb_cif As System.Windows.Forms.Label
    Friend WithEvents lb_movil As System.Windows.Forms.Label
    Friend WithEvents txt_movil As System.Windows.Forms.TextBox
    Friend WithEvents lb_telefono As System.Windows.Forms.Label
    Friend WithEvents txt_telefono As System.Windows.Forms.TextBox
    Friend WithEvents lb_codigo As System.Windows.Forms.Label
    Friend WithEvents lb_mail As System.Windows.Forms.Label
    Friend WithEvents txt_mail As System.Windows.Forms.TextBox
    Friend WithEvents lb_descuento As System.Windows.Forms.Label
    Friend WithEvents txt_descuento As System.Windows.Forms.TextBox
    Friend WithEvents lb_Provincia As System.Windows.Forms.Label
    Friend WithEvents txt_provincia As System.Windows.Forms.TextBox
    Friend WithEvents lb_poblacion As System.Windows.Forms.Label
    Friend WithEvents txt_puerta As System.Windows.Forms.TextBox
    Friend WithEvents lb_puerta As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_numero As System.Windows.Forms.TextBox
    Friend WithEvents lb_piso As System.Windows.Forms.Label
    Friend WithEvents txt_piso As System.Windows.Forms.TextBox
    Friend WithEvents lb_observaciones As System.Windows.Forms.Label
    Friend WithEvents txt_observaciones As System.Windows.Forms.TextBox
    Friend WithEvents lb_direccion As System.Windows.Forms.Label
    Friend WithEvents txt_direccion As System.Windows.Forms.TextBox
    Friend WithEvents lb_apellidos As System.Windows.Forms.Label
    Friend WithEvents txt_apellidos As System.Windows.Forms.TextBox
    Friend WithEvents Lb_nombre As System.Windows.Forms.Label
    Friend WithEvents txt_nombre As System.Windows.Forms.TextBox
    Friend WithEvents txt_poblacion As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp As System.Windows.Forms.TextBox
    Friend WithEvents sto_buscar As System.Windows.Forms.Label
    Friend WithEvents panel_datoscliente As System.Windows.Forms.Panel
    Friend WithEvents bt_salirbusqueda As System.Windows.Forms.Button
    Friend WithEvents bt_buscar As System.Windows.Forms.Button
    Friend WithEvents cmdnuevo As System.Windows.Forms.Button
    Friend WithEvents cmdmodificar As System.Windows.Forms.Button
    Friend WithEvents cmdeliminar As System.Windows.Forms.Button
    Friend WithEvents bt_cancelar As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents bt_busquedacliente As System.Windows.Forms.Button
    Friend WithEvents bt_cancelarbusqueda As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grid_Clientes As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These column fields named nombre and Apellidos are distinct from the txt_nombre and
    ''' txt_apellidos text boxes, despite the shared stems.
    ''' </summary>
    Friend WithEvents nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apellidos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblCod As System.Windows.Forms.Label
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    ''' <summary>
    ''' Buttons bt_0 to bt_9 are interleaved with designer-numbered ButtonNN controls, so the
    ''' declaration order does not follow the digits.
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
    ''' <summary>
    ''' The numbers in these ButtonNN names run out of order (Button11, Button13, Button10,
    ''' Button14), so nothing can be read from their sequence.
    ''' </summary>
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
End Class
End Namespace

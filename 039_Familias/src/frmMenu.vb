' Declares the state of a Windows Forms form: two OLE DB connections, a set of color values,
' string and numeric working fields, and the controls it shows, which include touch panels, a
' product grid, text boxes and a bank of buttons. Most controls are declared WithEvents, so event
' handlers tied to them with Handles clauses follow whichever object each field currently holds.
' Every field starts at its type's default value until code assigns it.
Imports System.Data.OleDb

Imports PanelTactil2017
Imports UtilidadesNet
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so one value is held by the class itself and seen by every frmMenu object, not
    ''' stored per form.
    ''' </summary>
    Private Shared _Instancia As frmMenu
    ''' <summary>
    ''' The local and central connections are two separate OleDbConnection fields, and each starts
    ''' as Nothing until it is assigned; the declaration alone opens no database link.
    ''' </summary>
    Private DB_Comandas_local As OleDb.OleDbConnection
    Private DB_Comandas_central As OleDb.OleDbConnection
    Private Redimen As RedimensionarNet
    Private CPers As ColorearNet
    Private Nombre_usu As String
    Private Contraseña_usu As String
    ''' <summary>
    ''' Declared as Double, not an integer type, so each of these two fields starts at 0.0 and can
    ''' hold fractional values.
    ''' </summary>
    Private serie As Double
    Private clave_NF As Double
    Private MyConex As ConexionNet
    Private repetido As String
    Private Ruta_Datos As String
    Private Ruta_ini As String
    Private Idiomas As IdiomasNet
    ''' <summary>
    ''' Both fields get the same type from this one declaration and start as Color.Empty, the
    ''' default value of the Color structure.
    ''' </summary>
    Private Color_Seleccionado, Color_noSeleccionado As Color
    ''' <summary>
    ''' These color fields are Public, unlike the private fields around them, so code outside the
    ''' form can read or change them directly.
    ''' </summary>
    Public color_padre As Color
    Public color_resalto As Color
    Public color_boton As Color
    Public color_marcoboton As Color
    Public color_hijo As Color
    Public color_letra As Color
    Public color_cajatexto As Color
    Public color_foco As Color
    Public color_nieto As Color
    Public color_barra As Color
    ''' <summary>
    ''' A Boolean that starts as False.
    ''' </summary>
    Private bloqueo As Boolean
#Region "variables"

    ''' <summary>
    ''' Starts as Nothing, like every other reference-type field here, until it is given an object.
    ''' </summary>
    Private Utilidades1 As Utilidades1Net

    ''' <summary>
    ''' With WithEvents, assigning a new ObjetoPanel to any of these five fields moves its
    ''' Handles-bound handlers from the old object to the new one, and setting a field to Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents objPanel_Familias As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productos As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productosprimer As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productossegundo As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productostercer As PanelTactil2017.ObjetoPanel

    Private PPal_Descripcion As String
    Private Ppal_Familia As String
    Private Pr_cantidad As String
    ''' <summary>
    ''' A Long that starts at 0.
    ''' </summary>
    Private Ultimo_Producto As Long
    Private anterior_pagina As String
    Private sub_anterior_pagina As String
    Private Apagina As String
    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Private tecnica As Integer
    Private Forma_Pago_Inicial As String
    ''' <summary>
    ''' Holds an Image reference and starts as Nothing.
    ''' </summary>
    Private imagen As System.Drawing.Image
    Private haymas As Boolean
    Private resolucion_pantalla As Integer
    Private producto As String
    Private serie_seleccionada As String
    ''' <summary>
    ''' Starts at 0, like the other Integer fields.
    ''' </summary>
    Private contador_combos As Integer

    Private vfamilia As String
    Private vcolor As Color
    Private cfamiliadescrip As String
    Private cfamiliacodigopadre As String
    Private comprobar As ComprobacionesNet
    ''' <summary>
    ''' Starts as Nothing until a BindingSource is assigned.
    ''' </summary>
    Private bs As BindingSource
    ''' <summary>
    ''' A plain field, not WithEvents, so no Handles clause can target it; any events on this
    ''' TextBox must be wired with AddHandler. It is a different field from the WithEvents
    ''' ct_buscar_n declared further down.
    ''' </summary>
    Private ct_buscar As TextBox

#End Region

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shares the PanelTactil type with the three other touch panels declared further down.
    ''' </summary>
    Friend WithEvents PanelTactil_familias As PanelTactil2017.PanelTactil
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lb_proveedores As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SeparacionSuperior As Panel
    Friend WithEvents pic_icono As System.Windows.Forms.PictureBox
    Friend WithEvents cmdnuevo As System.Windows.Forms.Button
    Friend WithEvents cmdmodificar As System.Windows.Forms.Button
    Friend WithEvents cmdeliminar As System.Windows.Forms.Button
    Friend WithEvents bt_cancelar As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    ''' <summary>
    ''' Declared WithEvents, so its Tick event can be handled through a Handles clause.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents SeparacionInferior As Panel
    Friend WithEvents frDatos As System.Windows.Forms.Panel
    Friend WithEvents Panel_datos_menu As Panel
    Friend WithEvents txt_impuesto As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txt_pvp As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lb_tipofamilia_1 As Label
    Friend WithEvents picimagenfamiliamenu As PictureBox
    Friend WithEvents bt_colorfamilia_menu As Button
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Check_mostrarencaja_si_menu As CheckBox
    Friend WithEvents txt_posicionpantalla_menu As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents txt_descripcionnumerica_menu As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txt_nombre_menu As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Panelproductosmenu As Panel
    Friend WithEvents Paneles_menu As Panel
    Friend WithEvents Label32 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents PanelTactiltercerplato_1 As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilsegundoplato_1 As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilprimerplato_1 As PanelTactil2017.PanelTactil
    Friend WithEvents bt_anadir_postre As Button
    Friend WithEvents bt_anadir_segundo As Button
    Friend WithEvents bt_anadir_primero As Button
    Friend WithEvents lb_sinproductosmenu As Label
    Friend WithEvents Lb_familiaseleccionada_menu As Label
    Friend WithEvents Panel_lista_producto As Panel
    Friend WithEvents bt_salir1 As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' The DataGridView that grid_productos refers to.
    ''' </summary>
    Friend WithEvents grid_productos As DataGridView
    Friend WithEvents btnAñadir As Button
    Friend WithEvents lblCodFamilia As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    ''' <summary>
    ''' Each panel field refers to its own Panel object, which can group other controls.
    ''' </summary>
    Friend WithEvents frFamiliaNueva As Panel
    Friend WithEvents lblNuevaFamilia As Label
    Friend WithEvents btnNuevaFamilia As Button
    Friend WithEvents ct_buscar_n As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents PanelTeclado As Panel
    ''' <summary>
    ''' The buttons bt_0 through bt_9 and bt_ce are separate WithEvents fields, so one handler can
    ''' list several of them in a single Handles clause.
    ''' </summary>
    Friend WithEvents bt_8 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents bt_9 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents bt_6 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents bt_5 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents bt_4 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents bt_1 As Button
    Friend WithEvents bt_2 As Button
    Friend WithEvents bt_3 As Button
    Friend WithEvents bt_7 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents bt_0 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents bt_ce As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
    ''' <summary>
    ''' Its type comes from the LineaHorizontal namespace, not from System.Windows.Forms.
    ''' </summary>
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cmdQuitarImagen As Button
    ''' <summary>
    ''' Its type comes from the BotonAyuda namespace and is declared WithEvents, like the other
    ''' controls.
    ''' </summary>
    Friend WithEvents BotonAyuda2 As BotonAyuda.BotonAyuda

End Class

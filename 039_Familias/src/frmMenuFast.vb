' Holds the state of a designer-generated Windows Forms form: database connections and their
' connection strings, helper objects from UtilidadesNet, public colour fields, and the controls
' placed on it. These controls include touch panels for families and for three numbered course
' levels, a product grid, data-entry text boxes, a digit keypad and action buttons. Every control
' field is declared WithEvents, so any method that names one in a Handles clause is wired to it
' whenever the field is assigned. Scalar fields such as the amounts, texts, flags and saved
' colours start at their type defaults until code sets them.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMenuFast
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Kept apart from conexionNet further down; the two fields differ in name, not just in letter
    ''' case, so Visual Basic treats them as distinct variables.
    ''' </summary>
    Private conexion As UtilidadesNet.ConexionNet
    ''' <summary>
    ''' An OleDbConnection holds an open database handle from Open until Close or Dispose is called,
    ''' so each path that opens it has to close it.
    ''' </summary>
    Private conexionAux As System.Data.OleDb.OleDbConnection
    Private redimensionar As UtilidadesNet.RedimensionarNet
    Private colorear As UtilidadesNet.ColorearNet
    ''' <summary>
    ''' These strings are copied into a connection only when assigned to its ConnectionString, so
    ''' changing them later does not affect a connection that already exists.
    ''' </summary>
    Private cadenaConexion As String
    Private cadenaConexionAux As String
    ''' <summary>
    ''' These amounts are Double, which is binary floating point; for example 0.1 + 0.2 does not
    ''' equal 0.3 exactly, so amounts need rounding before they are compared or shown.
    ''' </summary>
    Private importe1 As Double
    Private importe2 As Double
    Private texto1 As String
    Private texto2 As String
    Private texto3 As String
    Private idiomas As UtilidadesNet.IdiomasNet
    ''' <summary>
    ''' Color is a value type, so a saved colour is a copy and later changes to a control's colour
    ''' do not alter it; it can be used to restore the earlier look.
    ''' </summary>
    Private colorGuardado1 As System.Drawing.Color
    Private colorGuardado2 As System.Drawing.Color
    ''' <summary>
    ''' These colours are public fields, not properties, so other code can set them before the form
    ''' is shown, but assigning one does not repaint any control by itself.
    ''' </summary>
    Public color_padre As System.Drawing.Color
    Public color_resalto As System.Drawing.Color
    Public color_boton As System.Drawing.Color
    Public color_marcoboton As System.Drawing.Color
    Public color_hijo As System.Drawing.Color
    Public color_letra As System.Drawing.Color
    Public color_cajatexto As System.Drawing.Color
    Public color_foco As System.Drawing.Color
    Public color_nieto As System.Drawing.Color
    Public color_linea As System.Drawing.Color
    ''' <summary>
    ''' Defaults to False until code sets it, so it reads False for every new instance.
    ''' </summary>
    Private inicializado As Boolean
    ''' <summary>
    ''' A Shared field has one slot for the whole class, not one per form, and it starts as Nothing.
    ''' A reference kept here after the form closes still points to a disposed form, so a Nothing
    ''' check alone does not prove the instance can be used.
    ''' </summary>
    Private Shared instancia As frmMenuFast
    ''' <summary>
    ''' Under the usual designer pattern, components added to this container are disposed together
    ''' with it when the form is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly, not just from this
    ''' form.
    ''' </summary>
    Friend WithEvents Panelproductosmenu As System.Windows.Forms.Panel
    Friend WithEvents Paneles_menu As System.Windows.Forms.Panel
    Friend WithEvents lblCoste1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Three touch panels with the suffixes tercer, segundo and primer, declared next to the
    ''' matching bt_anadir_postre, bt_anadir_segundo and bt_anadir_primero buttons.
    ''' </summary>
    Friend WithEvents PanelTactiltercerplato_1 As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilsegundoplato_1 As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilprimerplato_1 As PanelTactil2017.PanelTactil
    Friend WithEvents bt_anadir_postre As System.Windows.Forms.Button
    Friend WithEvents bt_anadir_segundo As System.Windows.Forms.Button
    Friend WithEvents bt_anadir_primero As System.Windows.Forms.Button
    Friend WithEvents lb_sinproductosmenu As System.Windows.Forms.Label
    Friend WithEvents Lb_familiaseleccionada_menu As System.Windows.Forms.Label
    Friend WithEvents Panel_datos_menu As System.Windows.Forms.Panel
    Friend WithEvents btnAñadir As System.Windows.Forms.Button
    Friend WithEvents txt_impuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_pvp As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lb_tipofamilia_1 As System.Windows.Forms.Label
    Friend WithEvents picimagenfamiliamenu As System.Windows.Forms.PictureBox
    Friend WithEvents bt_colorfamilia_menu As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Check_mostrarencaja_si_menu As System.Windows.Forms.CheckBox
    Friend WithEvents txt_posicionpantalla_menu As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_descripcionnumerica_menu As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_nombre_menu As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents SeparacionInferior As System.Windows.Forms.Panel
    Friend WithEvents cmdnuevo As System.Windows.Forms.Button
    Friend WithEvents cmdmodificar As System.Windows.Forms.Button
    Friend WithEvents bt_cancelar As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents cmdeliminar As System.Windows.Forms.Button
    Friend WithEvents lblCodFamilia As System.Windows.Forms.Label
    Friend WithEvents pic_icono As System.Windows.Forms.PictureBox
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lb_proveedores As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNuevaFamilia As System.Windows.Forms.Label
    Friend WithEvents btnNuevaFamilia As System.Windows.Forms.Button
    Friend WithEvents frFamiliaNueva As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelTactil_familias As PanelTactil2017.PanelTactil
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' directly, and it ticks only while Enabled is True.
    ''' </summary>
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents PanelFondo As Panel
    Friend WithEvents frDatos As Panel
    Friend WithEvents Panel_lista_producto As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents bt_salir1 As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' A DataGridView can show rows from a BindingSource such as origenDatos. When it is bound that
    ''' way, edits in the grid go to the bound list through that source.
    ''' </summary>
    Friend WithEvents grid_productos As DataGridView
    Friend WithEvents txtNivel1 As TextBox
    Friend WithEvents txtNivel3 As TextBox
    Friend WithEvents txtNivel2 As TextBox
    Friend WithEvents txtNumProd1 As TextBox
    Friend WithEvents txtNumProd3 As TextBox
    Friend WithEvents txtNumProd2 As TextBox
    Friend WithEvents lblCoste3 As System.Windows.Forms.Label
    Friend WithEvents lblCoste2 As System.Windows.Forms.Label
    Friend WithEvents frPrecio As System.Windows.Forms.Panel
    Friend WithEvents chbasexmenu As System.Windows.Forms.CheckBox
    Friend WithEvents txtCoste As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents frInfo As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ct_buscar_n As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelTeclado As Panel
    ''' <summary>
    ''' Buttons named bt_0 to bt_9 plus bt_ce form a digit keypad; their names carry the digit,
    ''' while their declaration order does not follow it.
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
    Friend WithEvents Button4 As Button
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
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents Label6 As Label
    Friend WithEvents cmdQuitarImagen As Button
    Friend WithEvents Label16 As Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 and SelectedItem as Nothing when no zone is chosen,
    ''' so code that reads it must handle that case.
    ''' </summary>
    Friend WithEvents List_zonas As ComboBox
    Friend WithEvents Lbzona As Label
    Friend WithEvents BotonAyuda2 As BotonAyuda.BotonAyuda
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Private conexionNet As UtilidadesNet.ConexionNet
    Private utilidades As UtilidadesNet.Utilidades1Net
    ''' <summary>
    ''' These ObjetoPanel fields are WithEvents, so any handler written with Handles against them
    ''' follows whichever object is assigned to the field at the time.
    ''' </summary>
    Friend WithEvents objPanel_Familias As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productos As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productosprimer As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productossegundo As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productostercer As PanelTactil2017.ObjetoPanel
    Private texto4 As String
    Private texto5 As String
    Private texto6 As String
    ''' <summary>
    ''' Long is 64-bit, so codes larger than the Integer range still fit; it starts at 0 until a
    ''' code is assigned.
    ''' </summary>
    Private codigo As Long
    Private texto7 As String
    Private texto8 As String
    Private texto9 As String
    Private entero1 As Integer
    Private texto10 As String
    ''' <summary>
    ''' An Image holds unmanaged GDI+ resources until it is disposed, and assigning a new image here
    ''' does not release the one it replaces.
    ''' </summary>
    Private imagen As System.Drawing.Image
    ''' <summary>
    ''' Starts False for every new form and stays False until code sets it.
    ''' </summary>
    Private modificado As Boolean
    Private entero2 As Integer
    Private texto11 As String
    Private texto12 As String
    Private entero3 As Integer
    Private texto13 As String
    Private colorGuardado3 As System.Drawing.Color
    Private texto14 As String
    Private texto15 As String
    Private comprobaciones As UtilidadesNet.ComprobacionesNet
    ''' <summary>
    ''' A BindingSource sits between a data list and the controls bound to it, so replacing its
    ''' DataSource rebinds all of those controls at once.
    ''' </summary>
    Private origenDatos As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Unlike the control fields above, this TextBox is not WithEvents, so Handles clauses cannot
    ''' target it and its events must be attached with AddHandler.
    ''' </summary>
    Private txtEdicion As System.Windows.Forms.TextBox
End Class

' Declares the fields and Windows Forms controls of the partial form class frmGenerica. Two OleDb
' connections, string identifiers and codes, colour settings and editing flags are kept in
' class-level fields, most of them private. The colour fields are Public, so any code holding a
' frmGenerica reference can read or change them. A Shared field keeps one frmGenerica reference
' for the whole class. WithEvents on the control and panel fields lets methods bind their events
' through Handles clauses.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports PanelTactil2017

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGenerica
    Inherits System.Windows.Forms.Form

#Region "Propiedades"

    ''' <summary>
    ''' Dim at class level makes cn2 and cn Private, like the other Dim fields. Both are Nothing
    ''' until assigned, so using either one before then throws a NullReferenceException.
    ''' </summary>
    Dim cn2 As OleDbConnection
    Dim cn As OleDbConnection
    Dim redimension As RedimensionarNet
    Dim Colorear As ColorearNet
    Dim id_tarifacli As String
    Dim id_tarifapvd As String
    ''' <summary>
    ''' These Double fields start at 0, so reading them before assignment gives zero rather than an
    ''' error.
    ''' </summary>
    Private import_padre_cliente As Double
    Private import_padre_proveedor As Double
    ''' <summary>
    ''' These String fields start as Nothing, not as an empty string, so string calls on them fail
    ''' until a value is stored.
    ''' </summary>
    Private codajutaproveedor As String
    Private codajutacliente As String
    Private moduloidjuta As String
    Dim objIdioma As IdiomasNet
    Dim color_seleccion As System.Drawing.Color
    Dim color_Noseleccion As System.Drawing.Color

    'Variables para guardar los colores de los objetos-----------
    Public color_padre As System.Drawing.Color
    ''' <summary>
    ''' Color is a Structure, so each of these Public fields starts as Color.Empty until something
    ''' assigns it.
    ''' </summary>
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
    ''' Shared makes this one slot for the class as a whole, so every frmGenerica instance reads and
    ''' overwrites the same reference.
    ''' </summary>
    Shared instancia As frmGenerica

    Private Conexion As ConexionNet
    Private Utilidades As Utilidades1Net
    ''' <summary>
    ''' WithEvents lets methods handle this ObjetoPanel's events through Handles clauses. Assigning
    ''' a different object to the field moves those handlers to the new object, and assigning
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents objPanel_Familias As ObjetoPanel
    Friend WithEvents objPanel_productos As ObjetoPanel
    ''' <summary>
    ''' In a VB declaration list the trailing As String applies to all three names, so each is a
    ''' String that starts as Nothing.
    ''' </summary>
    Private strNuevoCodigoFam, strCodFamActual, strbuscar As String
    Private strCodAyuda As String
    ''' <summary>
    ''' Both Long fields start at 0 until assigned.
    ''' </summary>
    Private lngresol_actual As Long
    Private lngCodFamilia As Long
    Private strFechaAlta As String
    Private ang_horizontal As Integer
    Private strnombre_imagen As String
    Private imagen As Image
    ''' <summary>
    ''' Like any Boolean field, this starts False.
    ''' </summary>
    Private modo_añadir As Boolean
    Private posicionpantalla As Integer
    Private miFuente As String
    Private estilo As Integer
    Private id_estilo As String
    Private color_elegido As System.Drawing.Color
    Private id_color As String
    Private strNomColor As String
    Private id_tipo As Integer
    ''' <summary>
    ''' The single As Integer covers both posX and posY, and each starts at 0.
    ''' </summary>
    Private posX, posY As Integer
    ''' <summary>
    ''' This stays Nothing until a BindingSource is created and stored here.
    ''' </summary>
    Private bindingsource1 As BindingSource
    Private txt_cambiar As TextBox
#End Region

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Panel
    ''' <summary>
    ''' The type name is fully qualified even though PanelTactil2017 is imported above, so it
    ''' resolves the same way either way.
    ''' </summary>
    Friend WithEvents PanelTactil_familias As PanelTactil2017.PanelTactil
    Friend WithEvents sto_alta As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lb_proveedores As Label
    Friend WithEvents grid_productos As DataGridView
    Friend WithEvents Panel_lista_producto As Panel
    Friend WithEvents bt_salir1 As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lb_tipofamilia As Label
    Friend WithEvents bt_colorfamiliagenerica As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents SeparacionSuperior As Panel
    Friend WithEvents pic_icono As PictureBox
    Friend WithEvents btnAñadir As Button
    Friend WithEvents picimagenfamiliagen As PictureBox
    Friend WithEvents cmdnuevo As Button
    Friend WithEvents cmdmodificar As Button
    Friend WithEvents cmdeliminar As Button
    Friend WithEvents bt_cancelar As Button
    Friend WithEvents bt_aceptar As Button
    Friend WithEvents bt_salir As Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, and only while it is enabled.
    ''' </summary>
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents lb_sinproductos As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel_datos_generica As Panel
    Friend WithEvents Check_mostrarcaja_si As CheckBox
    Friend WithEvents txt_posicionpantalla As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_descripcionnumerica As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_nombrefamilia As TextBox
    Friend WithEvents lb_nif As Label
    Friend WithEvents PanelTactil_productos_1 As PanelTactil2017.PanelTactil
    Friend WithEvents Label33 As Label
    Friend WithEvents Panel_productosincluidos As Panel
    Friend WithEvents PanelFondo As Panel
    Friend WithEvents SeparacionInferior As Panel
    Friend WithEvents Panel_datosfamiliagenerica As Panel
    Friend WithEvents btnNuevaFamilia As Button
    Friend WithEvents frFamiliaNueva As Panel
    Friend WithEvents lblNuevaFamilia As Label
    Friend WithEvents lblCodFamilia As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents ct_buscar_n As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents PanelTeclado As Panel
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
    ''' LineaHorizontal is qualified with its own namespace, which here has the same name as the
    ''' type.
    ''' </summary>
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents cmdQuitarImagen As Button
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda

End Class

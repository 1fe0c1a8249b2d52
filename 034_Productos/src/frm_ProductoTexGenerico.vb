' Declares the state of a Windows Forms form: OLE DB connection objects and a connection string,
' helper objects from the Utilidades namespace, the on-screen controls, and the flags and values
' for the record being worked on. The controls and panel objects are declared WithEvents, so any
' method of the class that names one of them in a Handles clause receives that object's events.
' Assigning a new object to such a field moves those handlers from the old object to the new one.
' The Imports line lets OleDbConnection be written without its namespace.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ProductoTexGenerico
    Inherits System.Windows.Forms.Form

    Private objPrincipal As Principal
    ''' <summary>
    ''' Two distinct connection objects, each with its own open or closed state, so closing or
    ''' disposing one leaves the other as it was; both are Nothing until assigned.
    ''' </summary>
    Private Conexion As OleDbConnection
    Private Conexion2 As OleDbConnection
    Private CadenaConexion As String
    Private objIdiomas As Utilidades.Idiomas
    Private objRedimensionar As Utilidades.Redimensionar
    Private ObjColorear As Utilidades.Colorear
    Private ObjVariablesIniciales As Utilidades.VariablesIniciales

    ''' <summary>
    ''' Reference-type fields such as these strings start as Nothing, so code that reads one before
    ''' it is assigned must allow for Nothing.
    ''' </summary>
    Private miTT As String
    Private RutaImagenImpresion As String
    ''' <summary>
    ''' Both Double fields start at 0, so any size computed from them before they are set comes out
    ''' as zero.
    ''' </summary>
    Private Ianchoimagen As Double
    Private FAnchoImagen As Double
    Private Tftablacabecera As String
    Private TftablaPie As String


    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets other code in the same assembly reach these controls directly. WithEvents
    ''' ties them to Handles clauses, so renaming or retyping a field breaks every handler that
    ''' names it.
    ''' </summary>
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents fr_NuevoCodigo As System.Windows.Forms.Panel
    Friend WithEvents fr_NuevoCodigo_2 As System.Windows.Forms.Panel
    Friend WithEvents lblProducto As System.Windows.Forms.Label
    Friend WithEvents cmdCancelarCod As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid's two text columns are declared just below as their own fields, so code can refer
    ''' to a column by field instead of by index or name.
    ''' </summary>
    Friend WithEvents grid_Codigos As System.Windows.Forms.DataGridView
    Friend WithEvents codbarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechacodbarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtNuevoCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents fm_boton As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents lblMensajeEliminar As System.Windows.Forms.Label
    Friend WithEvents cmdNuevoCodigo As System.Windows.Forms.Button
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmdRecuperar As System.Windows.Forms.Button
    Friend WithEvents cmdUltimo As System.Windows.Forms.Button
    Friend WithEvents cmdSiguiente As System.Windows.Forms.Button
    Friend WithEvents cmdAnterior As System.Windows.Forms.Button
    Friend WithEvents cmdPrimero As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents chMostrarEnCaja As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblEjemploColor As System.Windows.Forms.Label
    Friend WithEvents picColor As System.Windows.Forms.PictureBox
    Friend WithEvents txtCI As System.Windows.Forms.TextBox
    Friend WithEvents lblStockCI As System.Windows.Forms.Label
    Friend WithEvents txtStockMinimo As System.Windows.Forms.TextBox
    Friend WithEvents txtSalida As System.Windows.Forms.TextBox
    Friend WithEvents lblPorcentajeImpuesto2 As System.Windows.Forms.Label
    Friend WithEvents txtSegundoImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents lblImpuesto2 As System.Windows.Forms.Label
    Friend WithEvents lblPorcentajeImpuesto As System.Windows.Forms.Label
    Friend WithEvents cbProveedor As System.Windows.Forms.ComboBox
    Friend WithEvents cbSeccion As System.Windows.Forms.ComboBox
    Friend WithEvents txtCodigoBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtStock As System.Windows.Forms.TextBox
    Friend WithEvents lblStock As System.Windows.Forms.Label
    Friend WithEvents lblStockMinimo As System.Windows.Forms.Label
    Friend WithEvents lblSalida As System.Windows.Forms.Label
    Friend WithEvents txtEntrada As System.Windows.Forms.TextBox
    Friend WithEvents lblEntrada As System.Windows.Forms.Label
    Friend WithEvents txtmargen As System.Windows.Forms.TextBox
    Friend WithEvents lblMargen As System.Windows.Forms.Label
    Friend WithEvents txtCoste As System.Windows.Forms.TextBox
    Friend WithEvents lblCoste As System.Windows.Forms.Label
    Friend WithEvents txtImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents lblImpuesto As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents lblPrecio As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFiltro As System.Windows.Forms.Label
    ''' <summary>
    ''' These two fields use the PanelTactil.PanelTactil type rather than a standard Windows Forms
    ''' panel. Being WithEvents, they can raise that type's events to handlers in this class.
    ''' </summary>
    Friend WithEvents panelSecciones As PanelTactil.PanelTactil
    Friend WithEvents panelProveedores As PanelTactil.PanelTactil
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Its three text columns are declared as fields just below, in the same way as those of
    ''' grid_Codigos.
    ''' </summary>
    Friend WithEvents grid_Productos As System.Windows.Forms.DataGridView
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtnombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcodigo As System.Windows.Forms.TextBox
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents cbMarca As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCodProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents picImagen As System.Windows.Forms.PictureBox
    Friend WithEvents lblTituloTextil As System.Windows.Forms.Label
    Friend WithEvents lblInfoEliminando As System.Windows.Forms.Label
    Friend WithEvents lblInfoModificando As System.Windows.Forms.Label
    Friend WithEvents lblInfoAlta As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbTemporada As System.Windows.Forms.ComboBox
    Friend WithEvents lblTemporada As System.Windows.Forms.Label
    Friend WithEvents cmdQuitarImagen As System.Windows.Forms.Button
    Friend WithEvents cmdImprimirEtiqueta As System.Windows.Forms.Button

    Private objUtilidades As Utilidades.Utilidades1
    ''' <summary>
    ''' Three separate Booleans rather than one value, so nothing in their type stops more than one
    ''' from being True at once. Each starts False.
    ''' </summary>
    Private bAlta As Boolean
    Private bModificando As Boolean
    Private bEliminando As Boolean
    Private sConsulta As String
    Private objConexionBD As Utilidades.ConexionBD
    ''' <summary>
    ''' An Integer field starts at 0 until it is set.
    ''' </summary>
    Private IdiomaActual As Integer
    ''' <summary>
    ''' Starts False, like every Boolean field here.
    ''' </summary>
    Private bCargando As Boolean
    Private sCodigoActual As String
    Private sNombreActual As String
    Private sRutaImagen As String
    ''' <summary>
    ''' Both Long identifiers, this one and lIdProveedor, start at 0 until they are assigned.
    ''' </summary>
    Private lIdProducto As Long
    ''' <summary>
    ''' System.Drawing.Color is a structure, so this field is never Nothing. Its starting value is
    ''' Color.Empty, for which IsEmpty returns True.
    ''' </summary>
    Private ColorElegido As System.Drawing.Color
    Private sTalla As String
    Private sColor As String
    Private sSeccion As String
    Private lIdProveedor As Long

    ''' <summary>
    ''' Six PanelTactil.ObjetoPanel fields, all WithEvents, so replacing any of them rewires
    ''' whichever handlers name it.
    ''' </summary>
    Friend WithEvents objpanel_Prov As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_ColorAsignado As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Color As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_TallaAsignada As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Talla As PanelTactil.ObjetoPanel

    ''' <summary>
    ''' Starts as Nothing, so it must be created with New before a DataSource can be set on it.
    ''' </summary>
    Private bsProductos As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Both lists hold Object elements, so code reading an item must convert it to the item's real
    ''' type. Like every list here, each starts as Nothing and must be created with New before Add
    ''' is called.
    ''' </summary>
    Private ListaTallas As List(Of Object)
    Private ListaColores As List(Of Object)
    ''' <summary>
    ''' A Boolean kept apart from the three mode flags above, so it can change without any of them
    ''' changing.
    ''' </summary>
    Private bCambios As Boolean
    ''' <summary>
    ''' The element type is qualified by the form's own name, so LineaTallaColor is a type nested
    ''' inside frm_ProductoTexGenerico.
    ''' </summary>
    Private ListaLineas As List(Of frm_ProductoTexGenerico.LineaTallaColor)
End Class

' Declares the state of a Windows Forms form: the controls it hosts and the private fields for its
' database connections, current selection, prices, barcode values and editing flags. The controls
' are Friend WithEvents fields, so handlers can attach to them with Handles clauses and code in
' the same assembly can reach them by name. No field here has an initializer, so until something
' assigns them every reference field starts as Nothing, every numeric field at zero and every
' Boolean at False. The imports bring in OleDb, drawing, printing and serial-port namespaces plus
' the Utilidades and PanelTactil libraries that several field types come from.
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Drawing
Imports Utilidades
Imports PanelTactil
Imports System.Drawing.Printing
Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A class-level Dim declares a Private field, so these Dim fields have the same access as the
    ''' Private fields around them.
    ''' </summary>
    Dim _mainForm As Principal
    ''' <summary>
    ''' Each OleDbConnection is its own connection object, and commands run on it only after it has
    ''' been opened.
    ''' </summary>
    Private _dbConnection As OleDbConnection
    Private _secondaryConnection As OleDbConnection
    Private _selectedLanguage As String
    Dim _languages As Utilidades.Idiomas
    Dim _resizer As Utilidades.Redimensionar
    Dim _colorizer As Utilidades.Colorear
    Dim _initialVariables As Utilidades.VariablesIniciales
    ''' <summary>
    ''' String fields start as Nothing rather than "": VB's = "" comparison treats Nothing as equal
    ''' to "", but calling an instance method such as Trim on Nothing throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim _selectedSize As String
    Dim _selectedColor As String
    ''' <summary>
    ''' Both Double fields start at 0.0 until assigned.
    ''' </summary>
    Dim _basePrice As Double
    Dim _costPrice As Double
    Dim _barcodeCache As String
    Dim _lastBarcode As String

    ''' <summary>
    ''' Shared means one slot for the whole class, not one per form object, so assigning it from any
    ''' instance replaces the value that every instance sees.
    ''' </summary>
    Private Shared _instance As frm_ProductoTexTallaColor
    ''' <summary>
    ''' Holds components registered with the container so they can be disposed together; it stays
    ''' Nothing until a container is created and assigned.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is WithEvents, so assigning a different control to it detaches
    ''' Handles-bound handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents fr_NuevoCodigo As System.Windows.Forms.Panel
    Friend WithEvents fr_NuevoCodigo_2 As System.Windows.Forms.Panel
    Friend WithEvents lblProducto As System.Windows.Forms.Label
    Friend WithEvents cmdCancelarCod As System.Windows.Forms.Button
    Friend WithEvents grid_Codigos As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' The grid columns are declared as their own fields so code can refer to a column directly
    ''' instead of looking it up by index or name.
    ''' </summary>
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
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents frPrecios As System.Windows.Forms.Panel
    Friend WithEvents btCerrarPrecios As System.Windows.Forms.Button
    Friend WithEvents frProductoTC As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdCancelarPrecio As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarPrecio As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtStockTC As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCodBarrasTC As System.Windows.Forms.TextBox
    Friend WithEvents lblColorInfo As System.Windows.Forms.Label
    Friend WithEvents lblTallaInfo As System.Windows.Forms.Label
    Friend WithEvents lblNomProd As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrecioTC As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCosteTC As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtImpTC As System.Windows.Forms.TextBox
    Friend WithEvents btMuestraPrecios As System.Windows.Forms.Button
    Friend WithEvents btMuestraStock As System.Windows.Forms.Button
    Friend WithEvents gridPrecios As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These two columns belong to the same grid setup as gridPrecios and are reachable by field in
    ''' the same way.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents frTallas As System.Windows.Forms.Panel
    Friend WithEvents lblNomProdTallaInfo As System.Windows.Forms.Label
    Friend WithEvents btCerrarTallas As System.Windows.Forms.Button
    ''' <summary>
    ''' PanelTactil comes from the imported PanelTactil library; these fields are WithEvents like
    ''' the standard controls.
    ''' </summary>
    Friend WithEvents panelTallas As PanelTactil.PanelTactil
    Friend WithEvents panelTallasAsignadas As PanelTactil.PanelTactil
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents frColores As System.Windows.Forms.Panel
    Friend WithEvents lblNomProdColorInfo As System.Windows.Forms.Label
    Friend WithEvents btCerrarColor As System.Windows.Forms.Button
    Friend WithEvents panelColores As PanelTactil.PanelTactil
    Friend WithEvents panelColoresAsignados As PanelTactil.PanelTactil
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btPrecios As System.Windows.Forms.Button
    Friend WithEvents btTallas As System.Windows.Forms.Button
    Friend WithEvents btcolores As System.Windows.Forms.Button
    Friend WithEvents cbMarca As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCodProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chMostrarEnCaja As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picImagen As System.Windows.Forms.PictureBox
    Friend WithEvents lblEjemploColor As System.Windows.Forms.Label
    Friend WithEvents picColor As System.Windows.Forms.PictureBox
    Friend WithEvents txtCodigoBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFiltro As System.Windows.Forms.Label
    Friend WithEvents panelSeccionesF As PanelTactil.PanelTactil
    Friend WithEvents panelProveedoresF As PanelTactil.PanelTactil
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grid_Productos As System.Windows.Forms.DataGridView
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
    Friend WithEvents lblNomSeccion As System.Windows.Forms.Label
    Friend WithEvents lblNomProveedor As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btDatosProducto As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread and only while Enabled is True, so its
    ''' handler can touch controls directly.
    ''' </summary>
    Friend WithEvents tmrPasos As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents panelSecciones As PanelTactil.PanelTactil
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents panelProveedores As PanelTactil.PanelTactil
    Friend WithEvents lblInfoEliminacion As System.Windows.Forms.Label
    Friend WithEvents lblInfoModificacion As System.Windows.Forms.Label
    Friend WithEvents lblInfoNuevo As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblMargen As System.Windows.Forms.Label
    Friend WithEvents txtmargen As System.Windows.Forms.TextBox
    Friend WithEvents cbTemporada As System.Windows.Forms.ComboBox
    Friend WithEvents lblTemporada As System.Windows.Forms.Label
    ''' <summary>
    ''' Three more column fields, declared separately from any grid so they can be referenced
    ''' directly.
    ''' </summary>
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdQuitarImagen As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtBuscaNomSeccion As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtBuscaNombreProv As System.Windows.Forms.TextBox
    Friend WithEvents cmdImprimirEtiqueta As System.Windows.Forms.Button

    ''' <summary>
    ''' Starts at 0, which is also the index of a first row, so zero alone does not show that
    ''' nothing has been chosen.
    ''' </summary>
    Private _currentIndex As Integer
    Private _utilities As Utilidades.Utilidades1
    ''' <summary>
    ''' These Boolean flags all start False until assigned.
    ''' </summary>
    Private _isLoading As Boolean
    Private _isDirty As Boolean
    Private _isEditing As Boolean
    Private _tempValue As String
    Private _connectionManager As Utilidades.ConexionBD
    Private _selectedRow As Integer
    Private _isNew As Boolean
    Private _filterText As String
    Private _currentCode As String
    Private _currentName As String
    ''' <summary>
    ''' A Long is 64-bit and holds values up to 9,223,372,036,854,775,807, so any number of up to 18
    ''' digits fits. For example, 8412345678905, which has 13 digits, fits easily.
    ''' </summary>
    Private _barcodeNumber As Long
    Private _barcodeText As String
    Private _colorText As String
    Private _priceText As String
    ''' <summary>
    ''' Also a 64-bit Long that starts at 0.
    ''' </summary>
    Private _recordId As Long

    ''' <summary>
    ''' Each ObjetoPanel field is WithEvents, so assigning a new ObjetoPanel moves any Handles-bound
    ''' handlers from the previous object to the new one. Leaving the field Nothing means no such
    ''' handler fires.
    ''' </summary>
    Private WithEvents objpanel_ProvF As ObjetoPanel
    Private WithEvents objpanel_Prov As ObjetoPanel


    ''' <summary>
    ''' Same WithEvents rule as the two fields above: handlers follow whichever object is currently
    ''' assigned.
    ''' </summary>
    Private WithEvents objpanel_SeccF As ObjetoPanel
    Private WithEvents objpanel_Secc As ObjetoPanel

    ''' <summary>
    ''' Same WithEvents behaviour; the two fields are declared independently and can hold different
    ''' objects.
    ''' </summary>
    Private WithEvents objpanel_ColorAsignado As ObjetoPanel
    Private WithEvents objpanel_Color As ObjetoPanel

    ''' <summary>
    ''' Same WithEvents behaviour as the other ObjetoPanel pairs.
    ''' </summary>
    Private WithEvents objpanel_TallaAsignada As ObjetoPanel
    Private WithEvents objpanel_Talla As ObjetoPanel

    ''' <summary>
    ''' Starts as Nothing; a BindingSource has to be created and given a DataSource before it can
    ''' supply items.
    ''' </summary>
    Private _bindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Both lists start as Nothing, so each must be created with New before Add or Count is called
    ''' on it, or a NullReferenceException follows.
    ''' </summary>
    Dim _pendingRows As List(Of Object)
    Dim _pendingRecords As List(Of Object)
    ''' <summary>
    ''' Color is a structure, so this starts as Color.Empty, whose IsEmpty is True, rather than as
    ''' black or transparent.
    ''' </summary>
    Private _highlightColor As Color
    Private _isPriceMode As Boolean
    ''' <summary>
    ''' Starts as Nothing like the other lists and must be created with New before entries are
    ''' added.
    ''' </summary>
    Private _entries As List(Of RowEntry)

End Class

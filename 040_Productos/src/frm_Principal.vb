' Declares the state of a Windows Forms form: an instance of Principal, two OleDb connections,
' helper objects, and working values for search, pricing, language, images and the current record.
' It also declares the controls the form hosts, most of them Friend WithEvents so that methods can
' handle their events with Handles clauses. No field has an initializer, so each reference starts
' as Nothing, each number at 0 and each flag at False until code assigns it. One field is Shared
' and is used by every instance of the class.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports Utilidades

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Holds a Principal instance; it stays Nothing until assigned.
    ''' </summary>
    Private _principalModel As Principal

    ''' <summary>
    ''' conexion con BD
    ''' </summary>
    Private _connectionPrimary As OleDbConnection

    ''' <summary>
    ''' A second OleDbConnection kept apart from _connectionPrimary, so the two can point at
    ''' different data sources and be opened or closed independently.
    ''' </summary>
    Private _connectionSecondary As OleDbConnection
    Private _resizer As Redimensionar
    Private _colorizer As Colorear

    Private _initialVariables As VariablesIniciales

    ''' <summary>
    ''' Both search strings start as Nothing; VB's = operator treats Nothing as equal to an empty
    ''' string, so comparing them before any search is made does not throw.
    ''' </summary>
    Private _pendingSearchText As String
    Private _lastSearchText As String
    ''' <summary>
    ''' Doubles store binary floating-point values, so amounts such as 0.1 are not held exactly and
    ''' sums of them can differ slightly from the decimal result.
    ''' </summary>
    Private _unitPrice As Double
    Private _taxRate As Double
    Private _languageCode As String
    Private _currentLanguage As String
    Private _imagePath As String

    Private _languages As Idiomas

    ''' <summary>
    ''' Shared, so one slot serves every frm_Principal object rather than one per form; it is
    ''' Nothing until an instance is stored in it.
    ''' </summary>
    Private Shared _instance As frm_Principal

#End Region

    'Requerido por el Diseñador de Windows Forms
    Private _components As IContainer

    ''' <summary>
    ''' Assigning a new object to a WithEvents field detaches the Handles-bound methods from the old
    ''' object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents LblInfo_Zoom3 As Label
    Friend WithEvents LblInfo_Zoom4 As Label
    Friend WithEvents LblInfo_Zoom1 As Label
    Friend WithEvents lblInfo_bandera As Label
    Friend WithEvents LblInfo_Zoom2 As Label
    Friend WithEvents frHijo As Panel
    Friend WithEvents chMostrarEnCaja As CheckBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents optPeso As RadioButton
    Friend WithEvents optUnidades As RadioButton
    Friend WithEvents Label22 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lblPos As Label
    Friend WithEvents bt_botonSig As Button
    Friend WithEvents bt_botonAnt As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblEjemploColor As Label
    Friend WithEvents picImagen As PictureBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents optA As RadioButton
    Friend WithEvents optI As RadioButton
    Friend WithEvents optV As RadioButton
    Friend WithEvents Label9 As Label
    Friend WithEvents txtCI As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtStockMinimo As TextBox
    Friend WithEvents txtSalida As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtSegundoImpuesto As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cbProveedor As ComboBox
    Friend WithEvents cboProveedoresSecundarios As ComboBox
    Friend WithEvents cbSeccion As ComboBox
    Friend WithEvents txtCodigoBarras As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtStock As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtEntrada As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtmargen As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtCoste As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtImpuesto As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtPrecio As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblFiltro As Label
    ''' <summary>
    ''' These touch panels come from the PanelTactil library, not from Windows Forms.
    ''' </summary>
    Friend WithEvents panelSecciones As PanelTactil.PanelTactil
    Friend WithEvents panelProveedores As PanelTactil.PanelTactil
    Friend WithEvents Label1 As Label
    Friend WithEvents grid_Productos As DataGridView
    Friend WithEvents Label24 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtcodigo As TextBox
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents lblCodigo As Label
    Friend WithEvents lblTitulo As Label
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents fr_botones As Panel
    Friend WithEvents fm_boton As Panel
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents lblMensajeEliminar As Label
    Friend WithEvents cmdNuevoCodigo As Button
    Friend WithEvents cmdEliminar As Button
    Friend WithEvents cmdBuscar As Button
    Friend WithEvents cmdNuevo As Button
    Friend WithEvents cmdRecuperar As Button
    Friend WithEvents cmdUltimo As Button
    Friend WithEvents cmdSiguiente As Button
    Friend WithEvents cmdAnterior As Button
    Friend WithEvents cmdPrimero As Button
    Friend WithEvents cmd_Ayuda As Button
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents Frame4 As Panel
    Friend WithEvents lbIdiomas As ListBox
    Friend WithEvents fr_Zoom4 As Button
    Friend WithEvents fr_Zoom3 As Button
    Friend WithEvents fr_Zoom2 As Button
    Friend WithEvents fr_Zoom1 As Button
    Friend WithEvents fr_NuevoCodigo_2 As Panel
    Friend WithEvents lblProducto As Label
    Friend WithEvents cmdCancelarCod As Button
    Friend WithEvents grid_Codigos As DataGridView
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents txtNuevoCodigo As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents fr_NuevoCodigo As Panel
    Friend WithEvents fr_cabecera As Panel
    ''' <summary>
    ''' Column fields let code reach a grid column directly instead of looking it up by index or
    ''' name.
    ''' </summary>
    Friend WithEvents codbarras As DataGridViewTextBoxColumn
    Friend WithEvents fechacodbarras As DataGridViewTextBoxColumn
    Friend WithEvents frTPV As Panel
    Friend WithEvents picColorTPV As Button
    Friend WithEvents picImagenTPV As PictureBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents frUnidadMedida As Panel
    Friend WithEvents cmbUnidad As ComboBox
    Friend WithEvents Label29 As Label
    Friend WithEvents lblInfoEliminando As Label
    Friend WithEvents lblInfoModificando As Label
    Friend WithEvents lblInfoAlta As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents CodigoCliente As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
    Friend WithEvents Precio As DataGridViewTextBoxColumn
    Friend WithEvents Stock As DataGridViewTextBoxColumn
    Friend WithEvents panelCR As GroupBox
    Friend WithEvents cmbCodImpCR As ComboBox
    Friend WithEvents Label31 As Label
    Friend WithEvents cmbTipoProdCR As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents cmdQuitarImagen As Button
    ''' <summary>
    ''' A BotonAyuda.BotonAyuda control, also WithEvents, so its events can be handled like those of
    ''' the standard controls.
    ''' </summary>
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents Label33 As Label
    Friend WithEvents txtCodCabys As TextBox
    Friend WithEvents cmbCodTarifaImpuesto As ComboBox
    Friend WithEvents Label34 As Label
    Friend WithEvents lblDll As Label
    Friend WithEvents cmdImprimirEtiqueta As Button
    Friend WithEvents frPrecioXMedida As Panel
    Friend WithEvents txtPrecioXMedida As TextBox
    Friend WithEvents lblPrecioXMedida As Label
    Friend WithEvents Label35 As Label

    ''' <summary>
    ''' ReadOnly with no initializer: it can be assigned only in a constructor of this class and
    ''' otherwise stays Nothing.
    ''' </summary>
    Private ReadOnly _toolTip As ToolTip
    Private _utilities As Utilidades1
    ''' <summary>
    ''' Mode flags, all False at start; nothing in these declarations keeps them exclusive, so more
    ''' than one can be True at a time.
    ''' </summary>
    Private _isLoading As Boolean
    Private _isEditing As Boolean
    Private _isDeleting As Boolean
    Private _isAdding As Boolean
    Private _currentCode As String
    ''' <summary>
    ''' Starts at 0, so a value of 0 by itself does not show whether a position was ever set.
    ''' </summary>
    Private _currentIndex As Integer
    Private _database As ConexionBD
    ''' <summary>
    ''' Stays Nothing until a DataSet is created and assigned, so it must be assigned before its
    ''' tables are read.
    ''' </summary>
    Private _dataSet As DataSet
    Private _isFiltering As Boolean
    Private _filterText As String
    Private _currentBarcode As String
    Private _isImageChanged As Boolean
    Private _isCancelling As Boolean
    ''' <summary>
    ''' Both Long ids start at 0, like _currentIndex.
    ''' </summary>
    Private _lastRecordId As Long
    Private _productName As String
    Private _supplierName As String
    Private _sectionName As String
    Private _unitName As String
    Private _barcodeId As Long
    ''' <summary>
    ''' Color is a structure, so this field starts as Color.Empty rather than Nothing.
    ''' </summary>
    Private _highlightColor As Color
    ''' <summary>
    ''' PanelTactil.ObjetoPanel objects declared WithEvents, so their events can be handled in the
    ''' same way as the form's controls.
    ''' </summary>
    Friend WithEvents objpanel_Prov As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel
    Private _isPanelVisible As Boolean
    ''' <summary>
    ''' A BindingSource that stays Nothing until one is created and assigned.
    ''' </summary>
    Private _bindingSource As BindingSource
    Private _hasChanges As Boolean

End Class

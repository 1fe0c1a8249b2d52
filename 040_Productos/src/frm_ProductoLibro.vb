' Declares the state and controls of a book-product form: database connections, hardware
' identifiers, cached cost and margin values, option flags read from NumberTable, touch-panel
' objects, and the binding source and row lists used for navigation. The constructor sets things
' up in a fixed order. It first passes the disk and processor identifiers through the Principal
' instance and joins them into one key. It then opens the reports connection and the main
' connection, reads the database name from the main connection, and builds the resizer. Only after
' all that does it call lanzarPrincipal and then CargarIdiomaSeleccionado, so both run with the
' connections and identifiers already in place.
Imports System.Data.OleDb
Imports Utilidades
Imports PanelTactil
Imports App.Core

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#Region "Variables Publicas de Control"
    ''' <summary>
    ''' Created by the field initializer, which runs before the body of New, so the constructor can
    ''' use it at once for the hardware lookup and for both connections.
    ''' </summary>
    Private _principal As Principal = New Principal
#End Region

    'Conexiones manuales con las BD
    Private _connectionMain As OleDbConnection
    ''' <summary>
    ''' Opened in New before _connectionMain, through AbroConexionInformes rather than the
    ''' manual-connection call.
    ''' </summary>
    Private _connectionReports As OleDbConnection

    'Nombre de la BD a la que nos hemos conectado
    Private _databaseName As String

#Region "Variables Privadas locales"
    'Gestor de idiomas
    Dim _languages As Idiomas

    'Para redimensionar el formulario
    Private _resizer As Redimensionar

    'Para el color del formulario
    Private coloreado As Colorear

    ''' <summary>
    ''' Built as a field initializer, so each form instance gets its own object before the
    ''' constructor body runs.
    ''' </summary>
    Dim _initialValues As New Utilidades.VariablesIniciales

    ''' <summary>
    ''' The disk and processor identifiers are passed to ObtenerDisco_Procesador as the first step
    ''' of New. Afterwards they are joined into _hardwareKey and also handed on their own to the
    ''' resizer.
    ''' </summary>
    Private _diskId As String
    Private _processorId As String
    Private _storedCost As Double
    Private _storedMargin As Double
    ''' <summary>
    ''' Set once in New by joining the disk identifier first and the processor identifier second.
    ''' Swapping the arguments would give a different key.
    ''' </summary>
    Private _hardwareKey As String
    Private _languageCode As String

    ''' <summary>
    ''' Shared, so a single reference is common to every instance of this form, not one per window.
    ''' </summary>
    Private Shared _instance As frm_ProductoLibro

    Private _components As System.ComponentModel.IContainer

    Friend WithEvents cmdUltimo As Button
    Friend WithEvents cmdAnterior As Button
    Friend WithEvents cmdPrimero As Button
    Friend WithEvents cmd_Ayuda As Button
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents cmdImportarSinli As Button
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents lblTitulo As Label
    Friend WithEvents frHijo As Panel
    Friend WithEvents cbTemporada As ComboBox
    Friend WithEvents lblTemporada As Label
    Friend WithEvents txtPrecio As TextBox
    Friend WithEvents lblPrecio As Label
    Friend WithEvents lblImpuesto As Label
    Friend WithEvents txtImpuesto As TextBox
    Friend WithEvents lblCoste As Label
    Friend WithEvents txtCoste As TextBox
    Friend WithEvents lblMargen As Label
    Friend WithEvents txtmargen As TextBox
    Friend WithEvents lblEntrada As Label
    Friend WithEvents txtEntrada As TextBox
    Friend WithEvents lblSalida As Label
    Friend WithEvents txtCodProveedor As TextBox
    Friend WithEvents lblStockMinimo As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblStock As Label
    Friend WithEvents chMostrarEnCaja As CheckBox
    Friend WithEvents txtCI As TextBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents picImagen As PictureBox
    Friend WithEvents lblEjemploColor As Label
    Friend WithEvents picColor As PictureBox
    Friend WithEvents txtStock As TextBox
    Friend WithEvents cbProveedor As ComboBox
    Friend WithEvents lblStockCI As Label
    Friend WithEvents cbSeccion As ComboBox
    Friend WithEvents lblPorcentajeImpuesto As Label
    Friend WithEvents txtCodigoBarras As TextBox
    Friend WithEvents txtStockMinimo As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lblImpuesto2 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtSalida As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtSegundoImpuesto As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblFiltro As Label
    Friend WithEvents panelSecciones As PanelTactil.PanelTactil
    Friend WithEvents panelProveedores As PanelTactil.PanelTactil
    Friend WithEvents Label1 As Label
    Friend WithEvents grid_Productos As DataGridView
    Friend WithEvents CodigoCliente As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
    Friend WithEvents Precio As DataGridViewTextBoxColumn
    Friend WithEvents Label24 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblPorcentajeImpuesto2 As Label
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtcodigo As TextBox
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents lblCodigo As Label
    Friend WithEvents LblInfo_Zoom4 As Label
    Friend WithEvents LblInfo_Zoom2 As Label
    Friend WithEvents lblInfo_bandera As Label
    Friend WithEvents LblInfo_Zoom1 As Label
    Friend WithEvents LblInfo_Zoom3 As Label
    Friend WithEvents cmdSiguiente As Button
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents txtNuevoCodigo As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblProducto As Label
    Friend WithEvents cmdCancelarCod As Button
    Friend WithEvents grid_Codigos As DataGridView
    Friend WithEvents codbarras As DataGridViewTextBoxColumn
    Friend WithEvents fechacodbarras As DataGridViewTextBoxColumn
    Friend WithEvents Label16 As Label
    Friend WithEvents Frame4 As Panel
    Friend WithEvents lbIdiomas As ListBox
    Friend WithEvents fr_Zoom4 As Button
    Friend WithEvents fr_Zoom3 As Button
    Friend WithEvents fr_Zoom2 As Button
    Friend WithEvents fr_Zoom1 As Button
    Friend WithEvents cmdRecuperar As Button
    Friend WithEvents fr_NuevoCodigo_2 As Panel
    Friend WithEvents lblTituloTextil As Label
    Friend WithEvents fr_NuevoCodigo As Panel
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents fr_botones As Panel
    Friend WithEvents fm_boton As Panel
    Friend WithEvents lblInfoEliminando As Label
    Friend WithEvents lblInfoModificando As Label
    Friend WithEvents lblInfoAlta As Label
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents lblMensajeEliminar As Label
    Friend WithEvents cmdNuevoCodigo As Button
    Friend WithEvents cmdEliminar As Button
    Friend WithEvents cmdBuscar As Button
    Friend WithEvents cmdNuevo As Button
    Friend WithEvents cbEditorial As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents cbGenero As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents cbAutor As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtEncuadernacion As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtNroPag As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtUbicacion As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtIsbn As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cbLengua As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents txtSinopsis As TextBox
    Friend WithEvents cmdQuitarImagen As Button
    Friend WithEvents txtFechaPublicacion As TextBox
    Friend WithEvents Label19 As Label

    Private _menuForm As frmMenuSinli
    Private _utilities As Utilidades.Utilidades1

    ''' <summary>
    ''' Each option flag is True when its looked-up number is nonzero and False when it is zero. The
    ''' lookup runs once per form instance, as the field is initialized.
    ''' </summary>
    Dim _optionFlagOne As Boolean = (NumberTable.GetNumber(18988) <> 0)
    Dim _optionFlagTwo As Boolean = (NumberTable.GetNumber(18992) <> 0)
    Dim _optionFlagThree As Boolean = (NumberTable.GetNumber(18996) <> 0)

    Dim _pendingText As String = ""

    Private _dbConnection As Utilidades.ConexionBD
    ''' <summary>
    ''' Read from NumberTable when the field is initialized, not in the constructor, so its value is
    ''' fixed before New starts.
    ''' </summary>
    Private _configNumber As Integer = NumberTable.GetNumber(19000)
    Private _isLoaded As Boolean
    Private _firstSetting As String
    ''' <summary>
    ''' CStr stores these settings as the decimal text of the looked-up number. Any later comparison
    ''' against them is a string comparison, not a numeric one.
    ''' </summary>
    Private _secondSetting As String = CStr(NumberTable.GetNumber(19004))
    Private _thirdSetting As String = CStr(NumberTable.GetNumber(19008))
    Private _countLimit As Long
    Private _filterText As String = ""
    Private _searchText As String
    Private _lastSearch As String = ""
    ''' <summary>
    ''' Starts from a looked-up number rather than the default zero of a Long.
    ''' </summary>
    Private _lastRowId As Long = NumberTable.GetNumber(19012)
#End Region

#Region "Objetos de paneles"
    Friend WithEvents objpanel_Prov As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel

    Friend WithEvents objpanel_ColorAsignado As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Color As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_TallaAsignada As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Talla As PanelTactil.ObjetoPanel
#End Region

    '/////////////////////////////////ENLACES Y NAVEGACION/////////////////////////////////////
    Private _bindingSource As BindingSource = New BindingSource

    ''' <summary>
    ''' Both lists are created empty at initialization and are never Nothing, so items can be added
    ''' without a null check.
    ''' </summary>
    Private _rowsCache As List(Of Object) = New List(Of Object)
    Private _pendingRows As List(Of Object) = New List(Of Object)
    ''' <summary>
    ''' Same rule as the other option flags: it is True only when the looked-up number is nonzero.
    ''' </summary>
    Dim _isEditable As Boolean = (NumberTable.GetNumber(19016) <> 0)

    ''' <summary>
    ''' Starts as an empty list of ProductEntry items, ready to be filled without further setup.
    ''' </summary>
    Private _entryItems As List(Of ProductEntry) = New List(Of ProductEntry)
#End Region

    ''' <summary>
    ''' The order of steps matters here, because each later step uses a field set by an earlier one.
    ''' </summary>
    Public Sub New()
        'Obtenemos el disco y el procesador
        _principal.ObtenerDisco_Procesador(_diskId, _processorId)
        ' Built from the values passed to ObtenerDisco_Procesador on the line above, so it must
        ' stay after that call.
        _hardwareKey = StringConcat2Helper.ConcatTwoStrings(_diskId, _processorId)

        ' Both connections are kept in fields, so the rest of the form uses these same objects
        ' instead of opening new ones.
        _connectionReports = _principal.AbroConexionInformes()
        _connectionMain = _principal.ObtenerConexionManual()
        ' Reads the name from _connectionMain, so it has to come after that connection is
        ' assigned.
        _databaseName = _principal.obtenerNombreBD(_connectionMain)
        ' The resizer gets the main connection and the two separate identifiers, not the combined
        ' _hardwareKey.
        _resizer = New Utilidades.Redimensionar(_connectionMain, _diskId, _processorId)

        ' lanzarPrincipal runs before the language is loaded. Both calls come last, so every field
        ' set above is ready when they run.
        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub

End Class

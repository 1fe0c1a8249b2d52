' Declares the fields and constructor of a Windows Forms window: its controls, two OleDb
' connections, helper objects, binding sources and configuration values. Construction follows a
' fixed order. The field initializers run first, reading values from NumberTable and creating the
' helper and binding-source instances. Sub New then asks the Principal instance for two machine
' identifiers and joins them into _activationCode. It obtains the report and manual connections
' and reads the database name through the manual connection. Next it builds the resizer from that
' connection and both identifiers, and only then calls lanzarPrincipal and
' CargarIdiomaSeleccionado.
Imports System.Data.OleDb
Imports App.Core

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ProdElaborado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created by its field initializer, so it exists before the body of Sub New starts; every step
    ''' of the constructor depends on it.
    ''' </summary>
    Dim _principalModule As Principal = New Principal
    ''' <summary>
    ''' Both connections stay Nothing until Sub New assigns them from _principalModule. Code that
    ''' runs before those assignments must not use them.
    ''' </summary>
    Dim _manualConnection, _reportConnection As OleDbConnection
    ''' <summary>
    ''' Assigned in Sub New only after the manual connection and both identifiers are set, because
    ''' its constructor receives all three.
    ''' </summary>
    Dim _resizer As Utilidades.Redimensionar
    Dim _colorizer As Utilidades.Colorear
    Dim _initialVariables As Utilidades.VariablesIniciales = New Utilidades.VariablesIniciales
    ''' <summary>
    ''' Together with _processorId, this is passed to ObtenerDisco_Procesador. Its value after that
    ''' call is what _activationCode and the resizer receive, so it must not be read before that
    ''' call.
    ''' </summary>
    Dim _diskSerial As String
    Dim _processorId As String
    ''' <summary>
    ''' These values have no initializer: the Doubles start at 0 and the Strings at Nothing until
    ''' other code assigns them.
    ''' </summary>
    Dim _numericValueA As Double
    Dim _numericValueB As Double
    Dim _textValueA As String
    Dim _activationCode As String
    Dim _databaseName As String
    Dim _languages As Utilidades.Idiomas
    ''' <summary>
    ''' Shared, so there is a single slot for all instances of the form rather than one per window.
    ''' </summary>
    Shared _defaultInstance As frm_ProdElaborado
    ''' <summary>
    ''' Container field for components, separate from the controls declared below.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so Handles clauses on any part of the partial class attach to whatever
    ''' control is stored in each field. Storing a different control moves those handlers to it.
    ''' </summary>
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents fr_NuevoCodigo_2 As System.Windows.Forms.Panel
    Friend WithEvents lblProducto As System.Windows.Forms.Label
    Friend WithEvents cmdCancelarCod As System.Windows.Forms.Button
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
    Friend WithEvents cmbUnidad As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents frCaracteristicas As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtStockMinimo As System.Windows.Forms.TextBox
    Friend WithEvents txtCI As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents frPrecio As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSegundoImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCoste As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtmargen As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chMostrarEnCaja As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents optPeso As System.Windows.Forms.RadioButton
    Friend WithEvents optUnidades As System.Windows.Forms.RadioButton
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents bt_botonSig As System.Windows.Forms.Button
    Friend WithEvents bt_botonAnt As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblEjemploColor As System.Windows.Forms.Label
    Friend WithEvents picImagen As System.Windows.Forms.PictureBox
    Friend WithEvents cbSeccion As System.Windows.Forms.ComboBox
    Friend WithEvents txtCodigoBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents frGrids As System.Windows.Forms.Panel
    Friend WithEvents frCantidad As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptarCantidad As System.Windows.Forms.Button
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblUnidades As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Three of the grids declared here hold ingredients and products. Each grid's column fields
    ''' follow it and are reachable by name from the rest of the class.
    ''' </summary>
    Friend WithEvents gridIngredientes As System.Windows.Forms.DataGridView
    Friend WithEvents grid_Productos As System.Windows.Forms.DataGridView
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label24 As System.Windows.Forms.Label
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
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents gridIngDisponibles As System.Windows.Forms.DataGridView
    Friend WithEvents lblTitIngDisponibles As System.Windows.Forms.Label
    Friend WithEvents codclienteIngrediente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreIngrediente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codingrediente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidadmedida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents frIngredientes As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents codclienteIng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreIng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidadIng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoIngrediente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtStock As System.Windows.Forms.Label
    Friend WithEvents txtSalida As System.Windows.Forms.Label
    Friend WithEvents txtEntrada As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtBuscaNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtBuscaCod As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label

    ''' <summary>
    ''' Objeto que usaremos para poder conectar con la BD y realizar las consultas
    ''' </summary>
    ''' <remarks></remarks>
    Dim _dbConnection As Utilidades.ConexionBD

    ''' <summary>
    ''' Clase auxiliar que contiene diferentes funciones
    ''' </summary>
    ''' <remarks></remarks>
    Dim _utilities As Utilidades.Utilidades1

    ''' <summary>
    ''' Each flag is True when NumberTable returns a nonzero value and False when it returns zero.
    ''' The values are read again every time a form instance is constructed, before Sub New's body
    ''' runs.
    ''' </summary>
    Dim _optionAEnabled As Boolean = CBool(NumberTable.GetNumber(12040))
    Dim _optionBEnabled As Boolean = CBool(NumberTable.GetNumber(12044))
    Dim _optionCEnabled As Boolean = CBool(NumberTable.GetNumber(12048))
    ''' <summary>
    ''' Starts as an empty string, unlike _textValueA and _textCacheA, which start as Nothing.
    ''' String operations on it need no Nothing check before it is first assigned.
    ''' </summary>
    Dim _pendingText As String = ""
    ''' <summary>
    ''' Defaults to False because it has no initializer.
    ''' </summary>
    Dim _isReady As Boolean

    ''' <summary>
    ''' Variable que guarda el idioma actual
    ''' </summary>
    ''' <remarks></remarks>
    Dim _selectedLanguageCode As String

    ''' <summary>
    ''' The value from NumberTable is converted to Integer here, and on the next line to Long. A
    ''' value that cannot be converted throws during construction, before Sub New's body runs.
    ''' </summary>
    Dim _configIntValue As Integer = NumberTable.GetNumber(12052)
    Dim _configLongValue As Long = NumberTable.GetNumber(12056)
    ''' <summary>
    ''' No initializer, so it starts at 0, unlike _configLongValue above it.
    ''' </summary>
    Dim _secondConfigLongValue As Long
    Dim _textCacheA As String
    Dim _textCacheB As String = ""

    ''' <summary>
    ''' Each form instance gets its own pair of BindingSource objects. They stay empty until a data
    ''' source is assigned.
    ''' </summary>
    Dim _primaryBindingSource As BindingSource = New BindingSource

    Dim _secondaryBindingSource As BindingSource = New BindingSource

    Sub New()
        ' Must run first: _activationCode and the resizer use the identifier values as they stand
        ' after this call returns.
        _principalModule.ObtenerDisco_Procesador(_diskSerial, _processorId)
        ' The two identifiers are concatenated with no separator. For example, "AB" and "12" give
        ' "AB12", the same result as "A" and "B12".
        _activationCode = _diskSerial & _processorId
        _reportConnection = _principalModule.AbroConexionInformes
        ' The manual connection is obtained before the next two lines, since both receive it as an
        ' argument.
        _manualConnection = _principalModule.ObtenerConexionManual
        _databaseName = _principalModule.obtenerNombreBD(_manualConnection)
        _resizer = New Utilidades.Redimensionar(_manualConnection, _diskSerial, _processorId)
        ' Called only after both connections, the database name and the resizer are assigned. The
        ' language is loaded last, after lanzarPrincipal returns.
        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub

End Class

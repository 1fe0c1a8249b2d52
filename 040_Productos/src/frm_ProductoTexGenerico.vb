' Holds the state of a designer-generated Windows form: control references declared WithEvents,
' two OleDb connections, tax rates, machine identifiers, and flags and values read from
' NumberTable. Setup runs through a Principal instance created as a field initializer. The
' constructor reads disk and processor identifiers, joins them into _licenseKey, obtains the
' report and manual connections, resolves the database name from the manual connection and builds
' the resizer from that connection and the identifiers. Only after these steps does it call
' lanzarPrincipal and then CargarIdiomaSeleccionado, so both run with the connections and resizer
' already assigned.
Imports System.Data.OleDb
Imports Utilidades
Imports App.Core

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ProductoTexGenerico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created as a field initializer, so it already exists when the constructor body starts; New
    ''' depends on it for the identifiers, both connections and the database name.
    ''' </summary>
    Private _mainForm As New Principal
    ''' <summary>
    ''' _reportConnection comes from AbroConexionInformes and _manualConnection from
    ''' ObtenerConexionManual. Only the manual one is passed on, to obtenerNombreBD and to
    ''' Redimensionar.
    ''' </summary>
    Dim _manualConnection, _reportConnection As OleDbConnection
    ''' <summary>
    ''' Assigned by obtenerNombreBD from _manualConnection, so it is meaningful only after that
    ''' connection has been set in New.
    ''' </summary>
    Dim _databaseName As String

    Dim _languages As Idiomas
    ''' <summary>
    ''' Built in New from _manualConnection and both hardware identifiers, so it must come after
    ''' those are obtained.
    ''' </summary>
    Dim _resizer As Redimensionar

    Dim _colorizer As Colorear

    Private _initialVariables As New VariablesIniciales
    ''' <summary>
    ''' _diskId and _processorId are passed to ObtenerDisco_Procesador at the start of New. Whatever
    ''' they hold after that call is what _licenseKey and Redimensionar receive.
    ''' </summary>
    Private _diskId As String
    Private _processorId As String
    Private _taxRate As Double
    Private _secondTaxRate As Double
    ''' <summary>
    ''' Plain concatenation of disk identifier then processor identifier with no separator; for
    ''' example "AB" and "12" give "AB12".
    ''' </summary>
    Private _licenseKey As String
    Private _machineKey As String
    ''' <summary>
    ''' Shared, so a single reference is common to every instance of this form rather than one per
    ''' form.
    ''' </summary>
    Private Shared _instance As frm_ProductoTexGenerico
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind handlers to these controls, and assigning a different
    ''' control to one of these fields moves the bound handlers to that new control.
    ''' </summary>
    Friend WithEvents _headerPanel As System.Windows.Forms.Panel
    Friend WithEvents _newCodePanel As System.Windows.Forms.Panel
    Friend WithEvents _newCodePanelTwo As System.Windows.Forms.Panel
    Friend WithEvents _productLabel As System.Windows.Forms.Label
    Friend WithEvents _cancelCodeButton As System.Windows.Forms.Button
    Friend WithEvents _codesGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _barcodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _barcodeDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _barcodeCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents _barcodeDateLabel As System.Windows.Forms.Label
    Friend WithEvents _newCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _stockInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _frameFourPanel As System.Windows.Forms.Panel
    Friend WithEvents _languageListBox As System.Windows.Forms.ListBox
    Friend WithEvents _zoomFourButton As System.Windows.Forms.Button
    Friend WithEvents _zoomThreeButton As System.Windows.Forms.Button
    Friend WithEvents _zoomTwoButton As System.Windows.Forms.Button
    Friend WithEvents _zoomOneButton As System.Windows.Forms.Button
    Friend WithEvents _titleImageButton As System.Windows.Forms.Button
    Friend WithEvents _buttonsPanel As System.Windows.Forms.Panel
    Friend WithEvents _buttonMenuPanel As System.Windows.Forms.Panel
    Friend WithEvents _cancelButton As System.Windows.Forms.Button
    Friend WithEvents _acceptButton As System.Windows.Forms.Button
    Friend WithEvents _deleteMessageLabel As System.Windows.Forms.Label
    Friend WithEvents _newCodeButton As System.Windows.Forms.Button
    Friend WithEvents _deleteButton As System.Windows.Forms.Button
    Friend WithEvents _searchButton As System.Windows.Forms.Button
    Friend WithEvents _newButton As System.Windows.Forms.Button
    Friend WithEvents _recoverButton As System.Windows.Forms.Button
    Friend WithEvents _lastButton As System.Windows.Forms.Button
    Friend WithEvents _nextButton As System.Windows.Forms.Button
    Friend WithEvents _previousButton As System.Windows.Forms.Button
    Friend WithEvents _firstButton As System.Windows.Forms.Button
    Friend WithEvents _helpButton As System.Windows.Forms.Button
    Friend WithEvents _exitButton As System.Windows.Forms.Button
    Friend WithEvents _flagPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _titleLabel As System.Windows.Forms.Label
    Friend WithEvents _childPanel As System.Windows.Forms.Panel
    Friend WithEvents _showInBoxCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _panelThree As System.Windows.Forms.Panel
    Friend WithEvents _colorExampleLabel As System.Windows.Forms.Label
    Friend WithEvents _colorPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _idTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _stockIdLabel As System.Windows.Forms.Label
    Friend WithEvents _minimumStockTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _outputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _secondTaxPercentLabel As System.Windows.Forms.Label
    Friend WithEvents _secondTaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _secondTaxLabel As System.Windows.Forms.Label
    Friend WithEvents _taxPercentLabel As System.Windows.Forms.Label
    Friend WithEvents _supplierComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _sectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _barcodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _descriptionLabel As System.Windows.Forms.Label
    Friend WithEvents _stockTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _stockLabel As System.Windows.Forms.Label
    Friend WithEvents _minimumStockLabel As System.Windows.Forms.Label
    Friend WithEvents _outputLabel As System.Windows.Forms.Label
    Friend WithEvents _inputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _inputLabel As System.Windows.Forms.Label
    Friend WithEvents _marginTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _marginLabel As System.Windows.Forms.Label
    Friend WithEvents _costTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _costLabel As System.Windows.Forms.Label
    Friend WithEvents _taxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _taxLabel As System.Windows.Forms.Label
    Friend WithEvents _priceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _priceLabel As System.Windows.Forms.Label
    Friend WithEvents _labelTen As System.Windows.Forms.Label
    Friend WithEvents _labelSix As System.Windows.Forms.Label
    Friend WithEvents _panelOne As System.Windows.Forms.Panel
    Friend WithEvents _filterLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' These two panels and the ObjetoPanel fields below come from the PanelTactil library, not
    ''' from System.Windows.Forms.
    ''' </summary>
    Friend WithEvents _sectionsPanel As PanelTactil.PanelTactil
    Friend WithEvents _suppliersPanel As PanelTactil.PanelTactil
    Friend WithEvents _labelOne As System.Windows.Forms.Label
    Friend WithEvents _productsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _customerCodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _nameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _priceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _labelTwentyFour As System.Windows.Forms.Label
    Friend WithEvents _labelThree As System.Windows.Forms.Label
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _labelTwo As System.Windows.Forms.Label
    Friend WithEvents _codeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _separatorPanel As System.Windows.Forms.Panel
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _zoomTwoInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _flagInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _zoomOneInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _zoomFourInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _zoomThreeInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _brandComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _labelEighteen As System.Windows.Forms.Label
    Friend WithEvents _supplierCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _labelNine As System.Windows.Forms.Label
    Friend WithEvents _imagePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _textileTitleLabel As System.Windows.Forms.Label
    Friend WithEvents _deletingInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _modifyingInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _addingInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _labelFour As System.Windows.Forms.Label
    Friend WithEvents _seasonComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _seasonLabel As System.Windows.Forms.Label
    Friend WithEvents _removeImageButton As System.Windows.Forms.Button
    Friend WithEvents _printLabelButton As System.Windows.Forms.Button

    ''' <summary>
    ''' Declared but not assigned anywhere in this class's shown body, so it is Nothing until set
    ''' elsewhere.
    ''' </summary>
    Private _utilities As Utilidades1
    ''' <summary>
    ''' Each flag is True when NumberTable.GetNumber returns any nonzero value for its key, and is
    ''' evaluated once per instance as the form is constructed.
    ''' </summary>
    Private _optionOne As Boolean = (NumberTable.GetNumber(25104) <> 0)
    Private _optionTwo As Boolean = (NumberTable.GetNumber(25108) <> 0)
    Private _optionThree As Boolean = (NumberTable.GetNumber(25112) <> 0)
    Private _pendingText As String = ""
    Private _databaseConnection As ConexionBD
    ''' <summary>
    ''' Keeps the raw number from NumberTable instead of reducing it to a Boolean like the option
    ''' flags.
    ''' </summary>
    Private _savedCount As Integer = NumberTable.GetNumber(25116)
    Private _optionFour As Boolean
    Private _labelText As String
    ''' <summary>
    ''' CStr converts the numeric result to text, so these strings hold the number's string form.
    ''' </summary>
    Private _serverName As String = CStr(NumberTable.GetNumber(25120))
    Private _serverPath As String = CStr(NumberTable.GetNumber(25124))
    ''' <summary>
    ''' No initializer, so it starts at 0 for each new form.
    ''' </summary>
    Private _recordId As Long
    Private _selectedColor As Color
    Private _panelText As String = ""
    Private _sectionText As String
    Private _supplierText As String = ""
    ''' <summary>
    ''' A Long taken from NumberTable at construction, like _savedCount, and not changed by New.
    ''' </summary>
    Private _sessionId As Long = NumberTable.GetNumber(25128)
    Friend WithEvents _supplierObjectPanel As PanelTactil.ObjetoPanel
    Friend WithEvents _sectionObjectPanel As PanelTactil.ObjetoPanel
    Friend WithEvents _assignedColorObjectPanel As PanelTactil.ObjetoPanel
    Friend WithEvents _colorObjectPanel As PanelTactil.ObjetoPanel
    Friend WithEvents _assignedSizeObjectPanel As PanelTactil.ObjetoPanel
    Friend WithEvents _sizeObjectPanel As PanelTactil.ObjetoPanel
    ''' <summary>
    ''' The BindingSource and both Object lists start empty for each instance and exist before the
    ''' constructor body runs.
    ''' </summary>
    Private _bindingSource As New BindingSource()
    Private _firstItems As New List(Of Object)
    Private _secondItems As New List(Of Object)
    ''' <summary>
    ''' Read with the same nonzero test as the option flags but kept as its own field.
    ''' </summary>
    Private _isReady As Boolean = (NumberTable.GetNumber(25132) <> 0)
    ''' <summary>
    ''' Typed to the nested ProductRow class and empty at construction.
    ''' </summary>
    Private _productRows As New List(Of frm_ProductoTexGenerico.ProductRow)

    ''' <summary>
    ''' Visual Basic runs the field initializers above before this body, so _mainForm and the
    ''' NumberTable-based fields are set first. Each following step uses what an earlier one
    ''' produced, so the order of the statements must be kept.
    ''' </summary>
    Public Sub New()
        ' Must come first because the next line and Redimensionar read both identifier fields.
        _mainForm.ObtenerDisco_Procesador(_diskId, _processorId)
        _licenseKey = _diskId & _processorId
        ' Obtained before the manual connection; nothing later in New reads it.
        _reportConnection = _mainForm.AbroConexionInformes()
        _manualConnection = _mainForm.ObtenerConexionManual()
        ' Depends on _manualConnection from the line above; swapping the two would pass Nothing.
        _databaseName = _mainForm.obtenerNombreBD(_manualConnection)
        _resizer = New Redimensionar(_manualConnection, _diskId, _processorId)
        ' Runs only once connections, database name and resizer exist, and the selected language
        ' is loaded after it as the final step.
        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub

End Class

' Builds a stock movements window that only one instance of can exist at a time, reached through
' the shared Instance property. The constructor runs the common setup in lanzarPrincipal: it
' builds the controls, applies the theme, rescales the form and translates it. When the internal
' consumption mode is requested, it then hides several buttons and moves the rest into their
' places. Flags and texts come from Numbers.GetValue and ResourceStrings.GetString. Theme,
' resizer, translator and colours live in the shared AppState, so this form reads and replaces
' values there.
Imports Utilidades
Imports System.Reflection
Imports StockApp.Support

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMovimientos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reference size handed to AppState.Resizer. After the rescale in lanzarPrincipal it holds the
    ''' form's resulting width and height.
    ''' </summary>
    Private _previousWidth As Double
    Private _previousHeight As Double
    ''' <summary>
    ''' Starting value from Numbers. The constructor always overwrites it with its own argument
    ''' before the flag is read.
    ''' </summary>
    Dim _isInternalConsumption As Boolean = Numbers.GetValue(6732) <> 0
    ''' <summary>
    ''' Set only by the Instance property, which creates the form on first use.
    ''' </summary>
    Private Shared _instance As frmMovimientos 'Singleton
    ''' <summary>
    ''' Default message text. The constructor replaces it when the connection string matches either
    ''' resource string.
    ''' </summary>
    Dim _messageText As String = ResourceStrings.GetString(30297)
    ''' <summary>
    ''' Replaced in the constructor under the same connection string match as _messageText.
    ''' </summary>
    Dim _isRestricted As Boolean = Numbers.GetValue(6736) <> 0
    Dim _buttonList As New List(Of Button)
    Public numDecimales As Integer = Numbers.GetValue(6740)

    ''' <summary>
    ''' Field initializers run before the constructor body, so this wrapper exists when the
    ''' constructor inspects its connection string.
    ''' </summary>
    Dim _database As New ConexionBD(AppState.Connection)

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents _headerPanel As Panel
    Friend WithEvents _childPanel As Panel
    Friend WithEvents _button4 As Button
    Friend WithEvents _stockButton As Button
    Friend WithEvents _consumptionWriteOffButton As Button
    Friend WithEvents _consumptionReturnButton As Button
    Friend WithEvents _transfersButton As Button
    Friend WithEvents _supplierReturnButton As Button
    Friend WithEvents _exportReturnsButton As Button
    Friend WithEvents _inventoriesButton As Button
    Friend WithEvents _adjustmentsButton As Button
    Friend WithEvents _salesReturnButton As Button
    Friend WithEvents _salesButton As Button
    Friend WithEvents _entriesButton As Button
    Friend WithEvents _exitButton As Button
    Friend WithEvents _helpButton As Button
    Friend WithEvents _stockGrid As DataGridView
    Friend WithEvents _separatorPanel As Panel
    Friend WithEvents _label2 As Label
    Friend WithEvents _label1 As Label
    Friend WithEvents _untilDatePicker As DateTimePicker
    Friend WithEvents _titleImageButton As Button
    Friend WithEvents _productNameLabel As Label
    Friend WithEvents _currentStockGrid As DataGridView
    Friend WithEvents _currentStockPanel As Panel
    Friend WithEvents _totalTextBox As TextBox
    Friend WithEvents _label3 As Label
    Friend WithEvents _inventoryValueButton As Button
    Friend WithEvents _label4 As Label
    Friend WithEvents _inventoryValuePanel As Panel
    Friend WithEvents _currentTotalTextBox As TextBox
    Friend WithEvents _label6 As Label
    Friend WithEvents _inventoryGrid As DataGridView
    Friend WithEvents _label8 As Label
    Friend WithEvents _label7 As Label
    Friend WithEvents _previousTotalTextBox As TextBox
    Friend WithEvents _label9 As Label
    Friend WithEvents _label5 As Label
    Friend WithEvents _undoFilterButton As Button
    Friend WithEvents _printStockValueButton As Button
    Friend WithEvents _column2 As DataGridViewTextBoxColumn
    Friend WithEvents _inventoryDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents _previousStockColumn As DataGridViewTextBoxColumn
    Friend WithEvents _previousInternalCodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _column5 As DataGridViewTextBoxColumn
    Friend WithEvents _column6 As DataGridViewTextBoxColumn
    Friend WithEvents _blankColumn As DataGridViewTextBoxColumn
    Friend WithEvents _currentStockColumn As DataGridViewTextBoxColumn
    Friend WithEvents _currentInternalCodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _currentCostColumn As DataGridViewTextBoxColumn
    Friend WithEvents _currentValueColumn As DataGridViewTextBoxColumn
    Friend WithEvents _codeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _currentProductColumn As DataGridViewTextBoxColumn
    Friend WithEvents _stockColumn As DataGridViewTextBoxColumn
    Friend WithEvents _sizeNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents _colorNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents _internalConsumptionColumn As DataGridViewTextBoxColumn
    Friend WithEvents _currentUnitCostColumn As DataGridViewTextBoxColumn
    Friend WithEvents _valueColumn As DataGridViewTextBoxColumn
    Friend WithEvents _productTypeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _internalCodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _typeNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents _ticketColumn As DataGridViewTextBoxColumn
    Friend WithEvents _textileStockColumn As DataGridViewTextBoxColumn
    Friend WithEvents _textileValueColumn As DataGridViewTextBoxColumn
    Friend WithEvents _textileCostColumn As DataGridViewTextBoxColumn
    Friend WithEvents _helpButtonControl As BotonAyuda.BotonAyuda
    Friend WithEvents _voiceControl As LocucionVoz.LocucionVoz
    Friend WithEvents _groupBox1 As GroupBox
    Friend WithEvents _button1 As Button
    Friend WithEvents _label10 As Label
    Friend WithEvents _label11 As Label
    Friend WithEvents _searchUntilDatePicker As DateTimePicker
    Friend WithEvents _searchFromDatePicker As DateTimePicker
    Friend WithEvents _codeTextBox As TextBox
    Friend WithEvents _movementNumberColumn As DataGridViewTextBoxColumn
    Friend WithEvents _productColumn As DataGridViewTextBoxColumn
    Friend WithEvents _costColumn As DataGridViewTextBoxColumn
    Friend WithEvents _typeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _generatedColumn As DataGridViewTextBoxColumn
    Friend WithEvents _remarkColumn As DataGridViewTextBoxColumn
    Friend WithEvents _orderColumn As DataGridViewTextBoxColumn
    Friend WithEvents _employeeNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents _employeeCodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _movementTypeColumn As DataGridViewTextBoxColumn
    Friend WithEvents _tempTypeColumn As DataGridViewTextBoxColumn

    Friend WithEvents SaveButton As Button
    Friend WithEvents ClearButton As Button
    Friend WithEvents CloseButton As Button
    Friend WithEvents AddButton As Button
    Friend WithEvents DeleteButton As Button
    Friend WithEvents EditButton As Button
    Friend WithEvents OutButton As Button
    Friend WithEvents ExportButton As Button
    Friend WithEvents ImportButton As Button
    Friend WithEvents AllButton As Button
    Friend WithEvents NextButton As Button
    Friend WithEvents MovementsGrid As DataGridView
    Friend WithEvents ProductLabel As Label
    Friend WithEvents ConfirmButton As Button

#Region "Singleton"

    ''' <summary>
    ''' The first call builds the form with the given arguments. Every later call activates and
    ''' returns that same form, so its arguments have no effect.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal _ConsumoInterno As Boolean, ByVal titulo As String) As frmMovimientos
        Get
            If _instance Is Nothing Then
                _instance = New frmMovimientos(_ConsumoInterno, titulo)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property
#End Region

    ''' <summary>
    ''' AppState.FilePath is assigned before lanzarPrincipal, so it is already combined from Folder
    ''' and FileName while the form is set up.
    ''' </summary>
    Sub New(ByVal _ConsumoInterno As Boolean, ByVal titulo As String)
        AppState.FilePath = AppState.Folder & AppState.FileName
        ' Must run before the steps below, because it creates the controls those steps read and
        ' move.
        lanzarPrincipal()
        ' The argument takes precedence over the value the field initializer read from Numbers.
        _isInternalConsumption = _ConsumoInterno
        Dim offset As Single
        If _isInternalConsumption Then
            ProductLabel.Text = titulo
            Me.Text = titulo
            AllButton.Visible = Numbers.GetValue(6744) <> 0
            ImportButton.Visible = Numbers.GetValue(6748) <> 0
            ExportButton.Visible = Numbers.GetValue(6752) <> 0
            EditButton.Visible = Numbers.GetValue(6756) <> 0
            DeleteButton.Visible = Numbers.GetValue(6760) <> 0
            OutButton.Visible = Numbers.GetValue(6764) <> 0
            ' The vertical gap is taken before AddButton moves; computed afterwards it would be
            ' zero. Example: AddButton.Top 200 and AllButton.Top 120 give an offset of 80, so a
            ' grid at Top 300 moves up to 220.
            offset = AddButton.Top - AllButton.Top
            ' The remaining buttons take over the positions of buttons the lines above may hide.
            AddButton.Location = AllButton.Location
            CloseButton.Location = ImportButton.Location
            ClearButton.Location = ExportButton.Location
            SaveButton.Location = OutButton.Location
            ' The offset is a Single and Top is an Integer, hence CInt.
            MovementsGrid.Top = CInt(MovementsGrid.Top - offset)
            ConfirmButton.Visible = Numbers.GetValue(6768) <> 0
        End If
        ' The connection string is lowercased before matching. Or is not short-circuiting, so both
        ' Contains calls always run.
        If LCase(_database._conexion.ConnectionString).Contains(ResourceStrings.GetString(30318)) Or LCase(_database._conexion.ConnectionString).Contains(ResourceStrings.GetString(30327)) Then
            _isRestricted = Numbers.GetValue(6772) <> 0
            _messageText = ResourceStrings.GetString(16233)
        End If
    End Sub

    ''' <summary>
    ''' Order matters: controls first, then theme, then resizing on the themed form, then
    ''' translation. The colours are read last, once the earlier steps have run.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        ' The theme is keyed by the assembly name, a resource separator and this form's type name.
        ' It is stored in AppState, replacing whatever theme was there before.
        AppState.Theme = New Colorear(AppState.Connection, AppState.Folder, AppState.FileName, Assembly.GetExecutingAssembly().GetName().Name & ResourceStrings.GetString(938) & Me.GetType().ToString())
        AppState.Theme.ColorearFormulario(Me)
        ' The resizer supplies the reference dimensions through the two fields. The form is then
        ' scaled from them to its current size, with a flag from Numbers passed as the last
        ' argument.
        AppState.Resizer.ObtenerDimensiones(_previousWidth, _previousHeight)
        AppState.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, _previousWidth, _previousHeight, Numbers.GetValue(2204) <> 0)
        ' The fields are updated only after scaling, so they record the size the form ended with.
        _previousWidth = Me.Width
        _previousHeight = Me.Height
        TranslateForm()
        AppState.TextColor = AppState.Theme.Obtenercolorletra
        ' Read after the theme has been applied to the form, so it reflects whatever that step set
        ' on NextButton.
        AppState.BorderColor = NextButton.FlatAppearance.BorderColor
    End Sub

    Private Sub TranslateForm()
        ' StrComp yields -1, 0 or 1. Text or Binary comparison is chosen by a Numbers flag, and
        ' translation runs only when the result differs from another Numbers value.
        If StrComp(AppState.Language, ResourceStrings.GetString(941), If(Numbers.GetValue(2208) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> Numbers.GetValue(2212) Then
            ' A new Idiomas is created on every call and stored in AppState, replacing any earlier
            ' translator.
            AppState.Translator = New Idiomas()
            AppState.Translator.TraducirFormulario(AppState.Connection, Me)
        End If
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Dispose sits in Finally, so it still runs if disposing the component container
        ' throws.
        Try
            ' Managed components are released only on an explicit dispose, not when called with
            ' disposing set to False.
            If disposing Then
                If _components IsNot Nothing Then
                    _components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

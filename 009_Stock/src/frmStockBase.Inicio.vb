' Builds a stock form whose layout depends on a numeric type and whose caption comes from a title
' string. The constructor first seeds its fields and creates a database connection object from the
' global connection string. It then calls lanzarPrincipal, which applies theme colouring, resizing
' and optional translation. After that it hides or moves controls for the selected type and writes
' the title into the form. Dispose releases the component container before the base form.
Imports System.Data.OleDb
Imports ConfRegional

Imports Utilidades
Imports StockApp.Support

Partial Public Class frmStockBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so event handlers can bind to these controls through Handles clauses;
    ''' the constructor hides or repositions several of them depending on the form type.
    ''' </summary>
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel2 As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel2 As System.Windows.Forms.Label
    Friend WithEvents SupplierLabel As System.Windows.Forms.Label
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents BarcodeLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' In types 8, 7 and 6, this box is moved to the actions box's location, and the actions box's
    ''' visibility comes from a configuration value.
    ''' </summary>
    Friend WithEvents _filterGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _actionsGroupBox As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' The order is fixed: fields and connection first, then theming and translation, then the
    ''' per-type layout, and the title last.
    ''' </summary>
    Public Sub New(ByVal Tipo As Integer, ByVal titulo As String)

        ' Every initial value is read from Numbers or ResourceStrings rather than written inline;
        ' only the three string fields start empty.
        _firstConfigValue = Numbers.GetValue(14848)
        _secondConfigValue = Numbers.GetValue(14852)
        _configText = ResourceStrings.GetText(3600)
        _selectedSectionId = Numbers.GetValue(14856)
        ' Any nonzero value makes this flag True.
        _configEnabled = Numbers.GetValue(14860) <> 0
        _lastScannedCode = ""
        _configCode = Numbers.GetValue(14864)
        _selectedSupplierName = ""
        _errorText = ""

        ' The connection is built before lanzarPrincipal runs, so it exists during theming.
        _connection = New ConexionBD(AppState.CONEXION_BD_GLOBAL)
        ' This writes shared application state on every construction, not just state for this
        ' form.
        AppState.CADENA_LISTADOS_PRINCIPAL = AppState.PATH_DESTINO_IMAGEN & AppState.NOMBRE_IMAGEN_FONDO

        lanzarPrincipal()

        ' The raw Tipo is stored, not the offset value the Select uses.
        _currentIndex = Tipo
        ' The case is chosen from Tipo minus a configured value. Results with no matching Case,
        ' and the empty cases 5 and 1, leave the designer layout unchanged.
        Select Case Tipo - Numbers.GetValue(14868)
            Case 8
                Me.SupplierLabel2.Visible = Numbers.GetValue(14872) <> 0
                Me.NameTextBox2.Visible = Numbers.GetValue(14876) <> 0
                Me.LocationLabel.Visible = Numbers.GetValue(14880) <> 0
                Me.CodeTextBox.Visible = Numbers.GetValue(14884) <> 0
                Me.PriceTextBox2.Visible = Numbers.GetValue(14888) <> 0
                Me.HeaderLabel.Visible = Numbers.GetValue(14892) <> 0
                ' One control takes another's slot: the warning label is placed where the
                ' description label sits, and their visibilities are set separately.
                Me.WarningLabel.Location = Me.DescriptionLabel.Location
                Me.DescriptionLabel.Visible = Numbers.GetValue(14896) <> 0
                Me.WarningLabel.Visible = Numbers.GetValue(14900) <> 0
                Me._filterGroupBox.Location = Me._actionsGroupBox.Location
                Me._actionsGroupBox.Visible = Numbers.GetValue(14904) <> 0
            Case 7
                Me.SupplierLabel2.Visible = Numbers.GetValue(14908) <> 0
                Me.NameTextBox2.Visible = Numbers.GetValue(14912) <> 0
                Me.LocationLabel.Visible = Numbers.GetValue(14916) <> 0
                Me.CodeTextBox.Visible = Numbers.GetValue(14920) <> 0
                Me.PriceTextBox2.Visible = Numbers.GetValue(14924) <> 0
                Me.HeaderLabel.Visible = Numbers.GetValue(14928) <> 0
                Me.SupplierLabel.Location = Me.DescriptionLabel.Location
                Me.DescriptionLabel.Visible = Numbers.GetValue(14932) <> 0
                Me.SupplierLabel.Visible = Numbers.GetValue(14936) <> 0
                Me._filterGroupBox.Location = Me._actionsGroupBox.Location
                Me._actionsGroupBox.Visible = Numbers.GetValue(14940) <> 0
            Case 4
                Me.CountLabel.Visible = Numbers.GetValue(14944) <> 0
                Me.NotesTextBox.Visible = Numbers.GetValue(14948) <> 0
                Me.DescriptionLabel.Visible = Numbers.GetValue(14952) <> 0
                Me.SearchTextBox.Visible = Numbers.GetValue(14956) <> 0
                Me.SupplierLabel2.Visible = Numbers.GetValue(14960) <> 0
                ' BarcodeLabel takes SupplierLabel2's position.
                Me.BarcodeLabel.Location = Me.SupplierLabel2.Location
                Me.BarcodeLabel.Visible = Numbers.GetValue(14964) <> 0
                Me.LocationLabel.Visible = Numbers.GetValue(14968) <> 0
                Me.CodeTextBox.Visible = Numbers.GetValue(14972) <> 0
                Me._filterGroupBox.Visible = Numbers.GetValue(14976) <> 0
            Case 5

            Case 0
                Me.SupplierLabel2.Visible = Numbers.GetValue(14980) <> 0
                Me.UnitLabel.Location = Me.SupplierLabel2.Location
                Me.UnitLabel.Visible = Numbers.GetValue(14984) <> 0
                Me.LocationLabel.Visible = Numbers.GetValue(14988) <> 0
                Me.CodeTextBox.Visible = Numbers.GetValue(14992) <> 0
                ' The description label reuses the unit label's current text.
                Me.DescriptionLabel.Text = Me.UnitLabel.Text
            Case 3
                Me.LocationLabel.Visible = Numbers.GetValue(14996) <> 0
                Me.CodeTextBox.Visible = Numbers.GetValue(15000) <> 0
                Me.RefreshButton.Visible = Numbers.GetValue(15004) <> 0
            Case 2
                Me.CountLabel.Visible = Numbers.GetValue(15008) <> 0
                Me.NotesTextBox.Visible = Numbers.GetValue(15012) <> 0
                Me.DescriptionLabel.Visible = Numbers.GetValue(15016) <> 0
                Me.SearchTextBox.Visible = Numbers.GetValue(15020) <> 0
                ' StatusLabel takes SupplierLabel2's position.
                Me.StatusLabel.Location = Me.SupplierLabel2.Location
                Me.SupplierLabel2.Visible = Numbers.GetValue(15024) <> 0
                Me.StatusLabel.Visible = Numbers.GetValue(15028) <> 0
                Me.LocationLabel.Visible = Numbers.GetValue(15032) <> 0
                Me.CodeTextBox.Visible = Numbers.GetValue(15036) <> 0
                Me._filterGroupBox.Visible = Numbers.GetValue(15040) <> 0
            Case 1

            Case 6
                Me.SupplierLabel2.Visible = Numbers.GetValue(15044) <> 0
                Me.NameTextBox2.Visible = Numbers.GetValue(15048) <> 0
                Me.LocationLabel.Visible = Numbers.GetValue(15052) <> 0
                Me.CodeTextBox.Visible = Numbers.GetValue(15056) <> 0
                Me.PriceTextBox2.Visible = Numbers.GetValue(15060) <> 0
                Me.HeaderLabel.Visible = Numbers.GetValue(15064) <> 0
                Me.DescriptionLabel2.Location = Me.DescriptionLabel.Location
                Me.DescriptionLabel.Visible = Numbers.GetValue(15068) <> 0
                Me.DescriptionLabel2.Visible = Numbers.GetValue(15072) <> 0
                ' Places HeaderTextBox to the right of CodeLabel2 plus a configured gap. For
                ' example, with Left 10 and Width 80 it starts at 90 plus that gap.
                Me.HeaderTextBox.Left = Me.CodeLabel2.Left + Me.CodeLabel2.Width + Numbers.GetValue(15076)
                Me._filterGroupBox.Location = Me._actionsGroupBox.Location
                Me._actionsGroupBox.Visible = Numbers.GetValue(15080) <> 0
        End Select

        ' Replaces a resource placeholder inside the label text with titulo. Because this runs
        ' after lanzarPrincipal, it acts on whatever text the label holds at that point.
        Me.LocationLabel.Text = Me.LocationLabel.Text.Replace(ResourceStrings.GetText(42971), titulo)
        Me.TitleLabel.Text = titulo
        Me.Text = titulo

    End Sub

    Public Sub lanzarPrincipal()
        ' Runs before theming, so anything it sets is in place when Colorear is built.
        llamadaOpciones()

        ' The theme identifier joins the assembly name, a resource separator and this form's full
        ' type name, so each form type gets its own key. The new Colorear replaces any shared
        ' AppState.Theme.
        AppState.Theme = New Colorear(AppState.CONEXION_BD_GLOBAL, AppState.PATH_DESTINO_IMAGEN, AppState.NOMBRE_IMAGEN_FONDO, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & ResourceStrings.GetText(938) & Me.GetType().ToString())
        AppState.Theme.ColorearFormulario(Me)
        AppState.Configuracion.ObtenerDimensiones(_previousWidth, _previousHeight)
        ' CambiarTamaño gets the current size, the previously stored dimensions and a configured
        ' flag.
        AppState.Configuracion.CambiarTamaño(Me, Me.Width, Me.Height, _previousWidth, _previousHeight, Numbers.GetValue(9472) <> 0)

        ' Both fields are overwritten with the size after resizing, so later code sees the resized
        ' dimensions.
        _previousWidth = Me.Width
        _previousHeight = Me.Height
        ApplyLanguageIfChanged()

        AppState.Colorteclas = AppState.Theme.Obtenercolorletra
        ' Read after ColorearFormulario has run, and stored in shared state for other code to use.
        AppState.ColorBordeteclas = Me.ExportButton.FlatAppearance.BorderColor
    End Sub

    Private Sub ApplyLanguageIfChanged()
        ' StrComp returns -1, 0 or 1. The compare mode is Text when the configured value is
        ' nonzero and Binary otherwise. Translation runs only when the result differs from the
        ' configured value.
        If StrComp(AppState.traducir, ResourceStrings.GetText(941), If(Numbers.GetValue(9476) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> Numbers.GetValue(9480) Then

            ' A new Idiomas instance replaces any shared one before the form is translated.
            AppState.Idioma = New Idiomas
            AppState.Idioma.TraducirFormulario(AppState.CONEXION_BD_GLOBAL, Me)

        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the component container is skipped.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The Finally block makes the base Dispose run even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

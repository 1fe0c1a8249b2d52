' Declares the state of a Windows Forms form: helper objects from the imported UtilidadesNet
' namespace, two OleDb connection slots, numeric and text settings, public color fields and
' references to its controls. The class is marked Partial and DesignerGenerated, so these
' declarations merge with any other Partial frmPrincipal declaration in the assembly into one
' type. Nothing here runs code; every field starts at its type's default, so references are
' Nothing, numbers zero and flags False until other code of the class assigns them. Controls sit
' in WithEvents fields, which bind Handles-declared handlers to whichever instance each field
' currently holds.
Imports UtilidadesNet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed from UtilidadesNet through the Imports above; declaring the field creates no instance.
    ''' </summary>
    Private _conexionNet As ConexionNet
    Private _comprobacionesNet As ComprobacionesNet
    ''' <summary>
    ''' Being WithEvents, assigning a new object here detaches Handles-bound handlers from the old
    ''' object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents objPanel_pais As PanelTactil2017.ObjetoPanel
    Private _selectedLanguage As String
    Private _selectedCountry As String
    Private _selectedCurrency As String
    ''' <summary>
    ''' Starts at 0, and _isConfigured at False, so any read before assignment sees exactly those
    ''' values.
    ''' </summary>
    Private _decimalPlaces As Integer
    Private _isConfigured As Boolean
    Private _currentTaxId As String
    ''' <summary>
    ''' _taxRate, _exchangeRate and _otherExchangeRate are Double and start at 0.0, so a rate read
    ''' before assignment is zero rather than missing.
    ''' </summary>
    Private _taxRate As Double
    Private _currencySymbol As String
    Private _inputTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declaring these creates no connection; each stays Nothing until assigned, so calling a
    ''' member on either earlier throws NullReferenceException.
    ''' </summary>
    Private _databaseConnection As System.Data.OleDb.OleDbConnection
    Private _secondaryConnection As System.Data.OleDb.OleDbConnection
    Private _resizer As RedimensionarNet
    Private _colorizer As ColorearNet
    Private _regionCode As String
    Private _displayText As String
    Private _exchangeRate As Double
    Private _otherExchangeRate As Double
    Private _decimalSeparator As String
    Private _thousandsSeparator As String
    Private _dateFormat As String
    Private _languageManager As IdiomasNet

    ''' <summary>
    ''' Public fields, so any code holding the form can read or overwrite these colors directly.
    ''' colorMarcoBoton and color_marcoboton differ by the underscore, so they are two distinct
    ''' fields even though VB ignores case in names.
    ''' </summary>
    Public colorMarcoBoton As Color
    Public colorletralabel As Color

    ''' <summary>
    ''' Color is a structure, so each field holds its own value and starts as Color.Empty until set.
    ''' </summary>
    Public color_padre As Color
    Public color_resalto As Color
    Public color_boton As Color
    Public color_marcoboton As Color
    Public color_hijo As Color
    Public color_letra As Color
    Public color_cajatexto As Color
    Public color_foco As Color

    ''' <summary>
    ''' Shared, so a single slot is common to every frmPrincipal instance instead of one per form.
    ''' </summary>
    Private Shared _defaultInstance As frmPrincipal
    ''' <summary>
    ''' Starts as Nothing; holds a container only once assigned.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these control references visible anywhere in the assembly, and WithEvents
    ''' rewires Handles-bound handlers whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents SeparacionInferior As System.Windows.Forms.Panel
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents pic_icono As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel_Tactil_pais As PanelTactil2017.PanelTactil
    Friend WithEvents lb_nombrepais As System.Windows.Forms.Label
    Friend WithEvents cb_moneda As System.Windows.Forms.ComboBox
    Friend WithEvents lb_ident As System.Windows.Forms.Label
    Friend WithEvents lb_impu As System.Windows.Forms.Label
    Friend WithEvents lb_decimales As System.Windows.Forms.Label
    Friend WithEvents lb_formatohora As System.Windows.Forms.Label
    Friend WithEvents Lb_simbolo As System.Windows.Forms.Label
    Friend WithEvents Lb_moneda As System.Windows.Forms.Label
    Friend WithEvents rd_24 As System.Windows.Forms.RadioButton
    Friend WithEvents rd_12 As System.Windows.Forms.RadioButton
    Friend WithEvents Txt_identificacionfiscal As System.Windows.Forms.TextBox
    Friend WithEvents txt_impuesto As System.Windows.Forms.TextBox
    Friend WithEvents txt_decimales As System.Windows.Forms.TextBox
    Friend WithEvents txt_simbolo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel_activacionfactura As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCotDolar As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCotEuro As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtCotOtro As System.Windows.Forms.TextBox
    Friend WithEvents txtNomMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSimboloOtro As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCotBitcoin As System.Windows.Forms.TextBox
    Friend WithEvents cmdParametrosRepDom As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmdGuardarConcepto As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentajeRecargo As System.Windows.Forms.TextBox
    Friend WithEvents txtConcepto As System.Windows.Forms.TextBox
    Friend WithEvents chkConceptoPropina As System.Windows.Forms.CheckBox
    Friend WithEvents chkActivarLineaPropina As System.Windows.Forms.CheckBox
    Friend WithEvents frConcepto As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    ''' <summary>
    ''' bt_0 through bt_9 and bt_ce are interleaved with numbered ButtonNN fields; declaration order
    ''' affects neither on-screen position nor tab order.
    ''' </summary>
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    ''' <summary>
    ''' Like every Button field here, stays Nothing until assigned, so touching it before then
    ''' throws NullReferenceException.
    ''' </summary>
    Friend WithEvents Button34 As System.Windows.Forms.Button
End Class

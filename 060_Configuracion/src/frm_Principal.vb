' Declares the state of a Windows Forms form: helper objects from the Utilidades namespace, flags
' and values kept between events, two OLE DB connections, and the form's controls. No methods
' appear here, so every field starts at its type's default (Nothing, False, 0 or 0.0) until some
' member assigns it. The controls are Friend WithEvents fields, so code in the same assembly can
' reach them, and Handles clauses bind event handlers to whichever object each field holds at the
' time. Four fields use Shadows to hide members inherited from Form, which changes what those
' names mean inside this class.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level declares a Private field; these helper objects start as Nothing and must
    ''' be created before any member calls through them, or a NullReferenceException follows.
    ''' </summary>
    Dim _database As Utilidades.ConexionBD
    Dim Helpers As Utilidades.Utilidades1
    ''' <summary>
    ''' Starts at 0, which is also a valid first index, so a zero value alone does not show whether
    ''' a position was ever chosen.
    ''' </summary>
    Private CurrentIndex As Integer

    ''' <summary>
    ''' Public fields rather than properties: any code holding a reference to the form can read or
    ''' overwrite these flags with no notification, and each is False until assigned.
    ''' </summary>
    Public venderConBalanza As Boolean
    Public codigoean13 As Boolean
    Public codigoean13_nuevo As Boolean
    Public codigocode128 As Boolean

    ''' <summary>
    ''' ReportPath starts as Nothing and the two page sizes start at 0, so code that uses them must
    ''' run after they are assigned; IsDirty likewise starts False.
    ''' </summary>
    Private ReportPath As String
    Private PageWidth As Integer
    Private PageHeight As Integer
    Private IsDirty As Boolean

    ''' <summary>
    ''' Both connections start as Nothing; an OleDbConnection needs a connection string and an Open
    ''' call before commands run on it, and it keeps provider resources until Close or Dispose is
    ''' called.
    ''' </summary>
    Dim _oleConnection As OleDbConnection
    Dim SecondaryConnection As OleDbConnection

    Private _resizer As Utilidades.Redimensionar
    Private _colorizer As Utilidades.Colorear
    Dim InitialVariables As Utilidades.VariablesIniciales
    Private DatabasePath As String
    Private _userName As String
    ''' <summary>
    ''' Both amounts start at 0.0 and are Double, so they carry binary floating-point values rather
    ''' than fixed decimals.
    ''' </summary>
    Private TotalAmount As Double
    Private DiscountAmount As Double
    ''' <summary>
    ''' Shadows hides the inherited Control.CompanyName property inside this class, so CompanyName
    ''' here is this String field, initially Nothing; MyBase.CompanyName still reaches the inherited
    ''' value. Because the field is Private, code outside the class that names CompanyName resolves
    ''' to the inherited property instead.
    ''' </summary>
    Private Shadows CompanyName As String
    Private CompanyTaxId As String
    Private SelectedLanguageName As String
    Private Languages As Utilidades.Idiomas

    ''' <summary>
    ''' Starts as Nothing, so code that adds components to this container or disposes it must first
    ''' check that it has been created.
    ''' </summary>
    Private Components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new object to a WithEvents field moves every Handles-bound handler from the old
    ''' object to the new one, and assigning Nothing detaches them; this holds for every WithEvents
    ''' field below.
    ''' </summary>
    Friend WithEvents LanguageTimer As Timer
    Friend WithEvents ZoomInfoLabel3 As Label
    Friend WithEvents ZoomInfoLabel4 As Label
    Friend WithEvents ZoomInfoLabel1 As Label
    Friend WithEvents FlagInfoLabel As Label
    Friend WithEvents ZoomInfoLabel2 As Label
    Friend WithEvents TitleLabel As Label
    Friend WithEvents ButtonsPanel As Panel
    Friend WithEvents SingleButtonPanel As Panel
    ''' <summary>
    ''' These Shadows fields hide Form.CancelButton and Form.AcceptButton inside this class, so
    ''' Me.AcceptButton is a Button field, not the form's Enter-key default; that form setting is
    ''' reached through MyBase.AcceptButton or MyBase.CancelButton. Code outside the assembly cannot
    ''' see Friend fields and so still gets Form's properties.
    ''' </summary>
    Friend Shadows WithEvents CancelButton As Button
    Friend Shadows WithEvents AcceptButton As Button
    ''' <summary>
    ''' Hides the Boolean Form.HelpButton property, which shows the caption-bar help button, behind
    ''' a Button field of the same name; MyBase.HelpButton still reaches the Boolean.
    ''' </summary>
    Friend Shadows WithEvents HelpButton As Button
    Friend WithEvents ExitButton As Button
    Friend WithEvents TitleImageButton As Button
    Friend WithEvents HeaderPanel As Panel
    Friend WithEvents GeneralPanel As Panel
    Friend WithEvents Panel92 As Panel
    Friend WithEvents RegionalConfigButton As Button
    Friend WithEvents AnimationsCheckBox As CheckBox
    Friend WithEvents Label132 As Label
    ''' <summary>
    ''' Radio buttons are exclusive only among siblings in the same container, so this pair and the
    ''' three receipt-type radios below act as separate groups only if they sit in different
    ''' containers.
    ''' </summary>
    Friend WithEvents NotIncludedRadio As RadioButton
    Friend WithEvents IncludedRadio As RadioButton
    Friend WithEvents CopiesLabel As Label
    ''' <summary>
    ''' TextBox.Text is a String, so a copy count or number read from these boxes has to be parsed,
    ''' and empty or non-numeric text must be handled by the code that reads it.
    ''' </summary>
    Friend WithEvents CopiesTextBox As TextBox
    Friend WithEvents ReceiptTypeLabel As Label
    Friend WithEvents DeliveryNoteRadio As RadioButton
    Friend WithEvents InvoicesRadio As RadioButton
    Friend WithEvents TicketsRadio As RadioButton
    Friend WithEvents TicketsInfoLabel As Label
    Friend WithEvents LastNumberPanel As Panel
    Friend WithEvents LastNumberTextBox As TextBox
    Friend WithEvents FirstInvoiceLabel As Label
    Friend WithEvents FirstInvoiceTextBox As TextBox
    Friend WithEvents NumberingLabel As Label
    Friend WithEvents NumberingPanel As Panel
    Friend WithEvents LogoPictureBox As PictureBox
    Friend WithEvents DefaultImageButton As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents EmailTextBox As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents PhoneTextBox As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TaxIdTextBox As TextBox
    Friend WithEvents TaxIdLabel As Label
    Friend WithEvents PostalCodeTextBox As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ProvinceTextBox As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TownTextBox As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents AddressTextBox As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents NameTextBox As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents OtherButton As Button
    Friend WithEvents GeneralButton As Button
    Friend WithEvents WithdrawalsButton As Button
    Friend WithEvents InvoicesButton As Button
    Friend WithEvents PricesButton As Button
    Friend WithEvents BackupButton As Button
    Friend WithEvents OtherPanel As Panel
    Friend WithEvents HelpTextBox As TextBox
    Friend WithEvents ScheduleButton As Button
    Friend WithEvents DeleteTestDataButton As Button
    Friend WithEvents MultiPriceCheckBox As CheckBox
    Friend WithEvents DailyCashCheckBox As CheckBox
    Friend WithEvents PrivacyCheckBox As CheckBox
    Friend WithEvents DynamicDepositCheckBox As CheckBox
    Friend WithEvents PasswordsCheckBox As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents ViewerConfigButton As Button
    Friend WithEvents IncidentsButton As Button
    Friend WithEvents DirectionPasswordButton As Button
    Friend WithEvents PermissionsButton As Button
    Friend WithEvents ContractButton As Button
    Friend WithEvents LanguagesButton As Button
    Friend WithEvents TicketButton As Button
    Friend WithEvents CashDrawerConfigButton As Button
    Friend WithEvents PrintersButton As Button
    Friend WithEvents CloseCountCheckBox As CheckBox
    Friend WithEvents FlagPictureBox As PictureBox
    Friend WithEvents Frame4 As Panel
    Friend WithEvents LanguagesListBox As ListBox
    ''' <summary>
    ''' The numbered zoom buttons and their info labels are separate fields, not an array, so code
    ''' that treats them as a set must name each one.
    ''' </summary>
    Friend WithEvents ZoomButton4 As Button
    Friend WithEvents ZoomButton3 As Button
    Friend WithEvents ZoomButton2 As Button
    Friend WithEvents ZoomButton1 As Button
    Friend WithEvents SchedulePanel As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents CancelScheduleButton As Button
    Friend WithEvents AcceptScheduleButton As Button
    Friend WithEvents ToComboBox As ComboBox
    Friend WithEvents FromComboBox As ComboBox
    Friend WithEvents DeleteTestDataPanel As Panel
    Friend WithEvents CancelDeleteTestDataButton As Button
    Friend WithEvents AcceptDeleteTestDataButton As Button
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Label22 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents SeparatorPanel2 As Panel
    Friend WithEvents SeparatorPanel3 As Panel
    Friend WithEvents SeparatorPanel4 As Panel
    Friend WithEvents SeparatorPanel5 As Panel
    Friend WithEvents TpvPictureBox As PictureBox
    Friend WithEvents NoImageButton As Button
    Friend WithEvents InvoiceCoverLabel As Label
    Friend WithEvents TerminalFilterCheckBox As CheckBox
    Friend WithEvents NoStockBlockCheckBox As CheckBox
    Friend WithEvents Button12 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents AcceptSqlServerButton As Button
    Friend WithEvents SqlServerLabel As Label
    Friend WithEvents SqlServerCheckBox As CheckBox
    Friend WithEvents SqlServerTextBox As TextBox
    Friend WithEvents DoubleNumberingCheckBox As CheckBox
    Friend WithEvents LabelButton As Button
    Friend WithEvents InitialTicketTextBox As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents LastTicketTextBox As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents ScalePictureBox As PictureBox
    Friend WithEvents ScalePanel As Panel
    Friend WithEvents Label27 As Label
    Friend WithEvents ExitScaleButton As Button
    Friend WithEvents ScaleCheckBox As CheckBox
    Friend WithEvents Panel13 As Panel
    Friend WithEvents Panel14 As Panel
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Code128CheckBox As CheckBox
    Friend WithEvents Ean13CheckBox As CheckBox
    Friend WithEvents Label30 As Label
    Friend WithEvents ScaleConfigButton As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents CloseButton As Button
    Friend WithEvents AskEmployeeCheckBox As CheckBox
    Friend WithEvents Label15 As Label
    ''' <summary>
    ''' Sixteen ColorN text box and label pairs are declared, in no numeric order; as individual
    ''' fields, a loop over them needs its own list of the fields or a lookup by control name.
    ''' </summary>
    Friend WithEvents Color1TextBox As TextBox
    Friend WithEvents Color1Label As Label
    Friend WithEvents Color2TextBox As TextBox
    Friend WithEvents Color8TextBox As TextBox
    Friend WithEvents Color6TextBox As TextBox
    Friend WithEvents Color4TextBox As TextBox
    Friend WithEvents Color7TextBox As TextBox
    Friend WithEvents Color5TextBox As TextBox
    Friend WithEvents Color3TextBox As TextBox
    Friend WithEvents Color7Label As Label
    Friend WithEvents Color2Label As Label
    Friend WithEvents Color3Label As Label
    Friend WithEvents Color4Label As Label
    Friend WithEvents Color6Label As Label
    Friend WithEvents Color8Label As Label
    Friend WithEvents Color5Label As Label
    Friend WithEvents CurrentColorLabel As Label
    Friend WithEvents Label312 As Label
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents GroupBox42 As GroupBox
    Friend WithEvents GroupBox32 As GroupBox
    Friend WithEvents GroupBox22 As GroupBox
    Friend WithEvents GroupBox62 As GroupBox
    Friend WithEvents GroupBox52 As GroupBox
    Friend WithEvents GroupBox72 As GroupBox
    Friend WithEvents ProtectionButton As Button
    Friend WithEvents ToMinutesComboBox As ComboBox
    Friend WithEvents FromMinutesComboBox As ComboBox
    Friend WithEvents Label332 As Label
    Friend WithEvents Label322 As Label
    Friend WithEvents QrCodeButton As Button
    Friend WithEvents Color15Label As Label
    Friend WithEvents Color15TextBox As TextBox
    Friend WithEvents Color14Label As Label
    Friend WithEvents Color13Label As Label
    Friend WithEvents Color11TextBox As TextBox
    Friend WithEvents Color13TextBox As TextBox
    Friend WithEvents Color10Label As Label
    Friend WithEvents Color10TextBox As TextBox
    Friend WithEvents Color12Label As Label
    Friend WithEvents Color12TextBox As TextBox
    Friend WithEvents Color14TextBox As TextBox
    Friend WithEvents Color11Label As Label
    Friend WithEvents Color9Label As Label
    Friend WithEvents Color9TextBox As TextBox
    Friend WithEvents Color16Label As Label
    Friend WithEvents Color16TextBox As TextBox
    Friend WithEvents TicketBaiCheckBox As CheckBox
    ''' <summary>
    ''' HelpButton1 and HelpButton2 are fields distinct from HelpButton, so the shadowing above does
    ''' not apply to them.
    ''' </summary>
    Friend WithEvents HelpButton1 As BotonAyuda.BotonAyuda
    Friend WithEvents HelpButton2 As BotonAyuda.BotonAyuda
    Friend WithEvents Button32 As Button
    Friend WithEvents Label342 As Label
    Friend WithEvents InvoicesRectCheckBox As CheckBox
    Friend WithEvents SmartDrawerButton As Button
    Friend WithEvents BlindCloseCheckBox As CheckBox
    ''' <summary>
    ''' Three LocucionVoz.LocucionVoz fields and twelve LocucionVoz.LocucionVozMini fields are
    ''' declared, the latter in no numeric order; as with the other numbered controls, each is
    ''' addressed by its own name.
    ''' </summary>
    Friend WithEvents VoiceLocution As LocucionVoz.LocucionVoz
    Friend WithEvents VoiceLocutionMini2 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini1 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini3 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini6 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini5 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini4 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini12 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini11 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini10 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini9 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini8 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocutionMini7 As LocucionVoz.LocucionVozMini
    Friend WithEvents VoiceLocution2 As LocucionVoz.LocucionVoz
    Friend WithEvents VoiceLocution3 As LocucionVoz.LocucionVoz
    Friend WithEvents InvoiceNotesButton As Button
    Friend WithEvents YearCloseButton As Button
    Friend WithEvents AiAssistantButton As Button
    Friend WithEvents VeriFactuCheckBox As CheckBox
    Friend WithEvents DllLabel As Label
    Friend WithEvents KeepSaleDateCheckBox As CheckBox
    ''' <summary>
    ''' Like the ticket and invoice number boxes above, these hold plain text; any first and last
    ''' receipt values read from them need parsing, and comparing the pair is left to the code that
    ''' reads both.
    ''' </summary>
    Friend WithEvents LastReceiptTextBox As TextBox
    Friend WithEvents Label352 As Label
    Friend WithEvents InitialReceiptTextBox As TextBox
    Friend WithEvents Label362 As Label
    Friend WithEvents Ean13NewCheckBox As CheckBox
    Friend WithEvents Label372 As Label

End Class

' Declares the state of a Windows Forms form as fields of a partial class, with no methods. Plain
' Dim fields are private at class level and hold connections, dates, counters, text and helper
' objects. The Friend WithEvents fields hold controls, grid columns and timers, so handlers
' elsewhere in the class can bind to them with Handles clauses. Every field keeps its type's
' default value until other code assigns it.
Imports UtilidadesNet
Imports ServicioCorreos
Imports EnvioMensajes
Imports LineaHorizontal
Imports Clientes
Imports PanelTactil2017


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level Dim fields are private; this field and SecondaryConnection stay Nothing until
    ''' assigned.
    ''' </summary>
    Dim MainConnection As ConexionNet
    Dim SecondaryConnection As ConexionNet
    ''' <summary>
    ''' WithEvents lets handlers in this class attach with Handles RoomPanel; assigning a new object
    ''' to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents RoomPanel As ObjetoPanel
    Dim SelectedTableCount As Integer
    ''' <summary>
    ''' Date fields default to Date.MinValue, which is midnight on 1 January 0001, so comparing
    ''' against an unset date sees the earliest possible value.
    ''' </summary>
    Dim StartDate As Date
    Dim EndDate As Date
    Dim SelectedDate As Date
    Dim LastUpdate As Date
    Dim IsEditing As Boolean
    Dim PendingMessage As String
    Dim IsSmsEnabled As Boolean
    Dim IsEmailEnabled As Boolean
    Dim ContactPhone As String
    Dim ContactEmail As String
    Public nomContacto As String
    Public nomProveedor As String
    Dim TimeSlotLabel As String
    Dim RoomName As String
    Dim TableNumber As String
    Dim CustomerPhone As String
    Dim CustomerEmail As String
    Dim CustomerNameText As String
    Dim ReservationCode As String
    Dim Observations As String
    ''' <summary>
    ''' Long fields such as this one and the guest counts below start at 0.
    ''' </summary>
    Dim ReservationId As Long
    Dim SelectedLanguage As String
    Dim ReservationTime As String
    Dim ServiceName As String
    Dim GuestCount As Long
    Dim ChildCount As Long
    Dim AdultCount As Long
    Dim MaxCapacity As Long
    ''' <summary>
    ''' Unlike PendingDeleteId, this id is held as a String and starts as Nothing rather than 0.
    ''' </summary>
    Dim LastDeletedId As String
    Dim PendingDeleteId As Long
    Dim IsDeleting As Boolean
    Dim ContentPanel As System.Windows.Forms.Panel
    Dim DragStartPoint As Point
    ''' <summary>
    ''' Shadows hides the inherited Control.MousePosition property, so inside this class the bare
    ''' name MousePosition reads this field and not the cursor position; write Control.MousePosition
    ''' to get the cursor.
    ''' </summary>
    Private Shadows MousePosition As Point
    ''' <summary>
    ''' Double fields start at 0, so dividing by ZoomFactor or PanelRatio before assignment gives
    ''' Infinity or NaN instead of raising an exception.
    ''' </summary>
    Dim ZoomFactor As Double
    Dim PanelRatio As Double
    Dim ColumnSpacing As Integer
    Dim MinimumPanelSize As Size
    Dim DatabaseConnection As OleDb.OleDbConnection
    Dim BackupConnection As OleDb.OleDbConnection
    Dim ResizeHelper As RedimensionarNet
    Dim ColoringHelper As ColorearNet
    Dim ListFilter As String
    Dim DisplayDate As String
    Dim SlotWidth As Double
    Dim SlotHeight As Double
    Dim CurrentLanguageFlag As String
    Dim HotelName As String
    Dim ConfirmationMessage As String
    Dim LanguageManager As IdiomasNet
    Dim HighlightColor As Color
    Dim SelectedColor As Color

    ''' <summary>
    ''' Public, so other classes can read and set it directly; Color is a structure, so an unset
    ''' value is Color.Empty rather than Nothing.
    ''' </summary>
    Public color_hijo As Color
    Public color_padre As Color

    ''' <summary>
    ''' Shared, so one reference exists for the type across all instances of the form; it is Nothing
    ''' until assigned.
    ''' </summary>
    Private Shared _instance As frmPrincipal

    ''' <summary>
    ''' An IContainer holds components so they can be disposed together; it stays Nothing until
    ''' assigned.
    ''' </summary>
    Private Components As System.ComponentModel.IContainer
    Friend WithEvents BackgroundPanel As System.Windows.Forms.Panel
    Friend WithEvents TopPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so Tick handlers for this timer and the
    ''' others below can update controls directly; each timer stays idle until it is enabled or
    ''' started.
    ''' </summary>
    Friend WithEvents LanguageTimer As System.Windows.Forms.Timer
    Friend WithEvents FlagPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents DetailsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents RoomsTactilePanel As PanelTactil2017.PanelTactil
    Friend WithEvents RoomLabel As System.Windows.Forms.Label
    Friend WithEvents DateSelector As System.Windows.Forms.MonthCalendar
    Friend WithEvents AllTimesButton As System.Windows.Forms.Button
    Friend WithEvents DinnerButton As System.Windows.Forms.Button
    Friend WithEvents LunchButton As System.Windows.Forms.Button
    Friend WithEvents BreakfastButton As System.Windows.Forms.Button
    Friend WithEvents DetailLabel2 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel1 As System.Windows.Forms.Label
    Friend WithEvents MagnifierPanel As System.Windows.Forms.Panel
    Friend WithEvents PhoneLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents TimeLabel As System.Windows.Forms.Label
    Friend WithEvents GuestsLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLabel7 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel6 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel5 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel3 As System.Windows.Forms.Label
    Friend WithEvents DeleteReservationButton As System.Windows.Forms.Button
    Friend WithEvents ExitMagnifierButton As System.Windows.Forms.Button
    Friend WithEvents SidePanel As System.Windows.Forms.Panel
    Friend WithEvents TrashTimer As System.Windows.Forms.Timer
    Friend WithEvents DeletingPanel As System.Windows.Forms.Panel
    Friend WithEvents DeletePhoneLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLabel8 As System.Windows.Forms.Label
    Friend WithEvents AmPmButton As System.Windows.Forms.Button
    Friend WithEvents DetailLabel9 As System.Windows.Forms.Label
    Friend WithEvents ReservationGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TimeTimer As System.Windows.Forms.Timer
    Friend WithEvents ConfirmationLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' btnOnOff is not a System.Windows.Forms type; the name resolves through the namespaces
    ''' imported at the top of the file.
    ''' </summary>
    Friend WithEvents ConfirmationToggle As btnOnOff
    Friend WithEvents WhatsappToggle As btnOnOff
    Friend WithEvents DetailLabel4 As System.Windows.Forms.Label
    Friend WithEvents ResendButton As System.Windows.Forms.Button
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLabel11 As System.Windows.Forms.Label
    Friend WithEvents SecondGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ThirdGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents ReservationListButton As System.Windows.Forms.Button
    Friend WithEvents ReservationListPanel As System.Windows.Forms.Panel
    Friend WithEvents AppointmentsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DetailLabel10 As System.Windows.Forms.Label
    Friend WithEvents ActionButton6 As System.Windows.Forms.Button
    Friend WithEvents ViewListButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Typed column fields let code reach a grid column through the field, instead of looking it up
    ''' by index or name.
    ''' </summary>
    Friend WithEvents CodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableNumberColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReservationDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReservationTimeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RoomNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GuestsColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhoneColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmailColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WhatsappColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents SmsColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents EmailSendColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents EditReservationButton As System.Windows.Forms.Button
    Friend WithEvents FirstImageColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents SecondImageColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ThirdImageColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TemplateButton As System.Windows.Forms.Button
    Friend WithEvents PreviousDayButton As System.Windows.Forms.Button
    Friend WithEvents NextDayButton As System.Windows.Forms.Button
    Friend WithEvents ListDateLabel As System.Windows.Forms.Label
    Friend WithEvents DeletePicture As System.Windows.Forms.PictureBox
    Friend WithEvents DeleteWaitTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Friend limits access to this assembly, so other classes in the project can reach these
    ''' controls and timers while outside assemblies cannot.
    ''' </summary>
    Friend WithEvents MovementTimer As System.Windows.Forms.Timer
End Class

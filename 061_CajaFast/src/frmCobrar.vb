' Holds the state of a Windows Forms form: a session key, an opening time, employee details, a
' discount type and a room name, plus labels, buttons, a text box and a panel exposed through
' WithEvents, and running Double amounts for tip, discount, surcharge and bono denda.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    Private _sessionState As App.LookupQueries.RecordKey
    Private _openedAt As Date
    Private _employee As App.LookupQueries.RecordDetails
    Private _discountType As String
    Private _roomName As String
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class bind to these controls with Handles clauses, and
    ''' assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents lblPonerPropina As System.Windows.Forms.Label
    Friend WithEvents lblPonerRecargo As System.Windows.Forms.Label
    Friend WithEvents lblPonerDescuento As System.Windows.Forms.Label
    Friend WithEvents lblQuitarPropina As System.Windows.Forms.Label
    Friend WithEvents lblQuitarRecargo As System.Windows.Forms.Label
    Friend WithEvents lblQuitarDescuento As System.Windows.Forms.Label
    Friend WithEvents lblPorcentajePropina As System.Windows.Forms.Label
    Friend WithEvents txtPorcentajePropina As System.Windows.Forms.TextBox
    Friend WithEvents btnHistorico As System.Windows.Forms.Button
    Friend WithEvents cmdBonoDenda As System.Windows.Forms.Button

    Friend WithEvents objFPago As PanelTactil2017.ObjetoPanel
    Private _hiddenTextBox As System.Windows.Forms.TextBox
    Private _paymentItems As List(Of Object)
    Private _lastPaymentText As String
    Private _lastSaleNumber As Long
    ''' <summary>
    ''' Public and writable, so other code can set it before the form is shown.
    ''' </summary>
    Public codMesaCobrar As String
    ''' <summary>
    ''' Public Const strings are compiled into callers as literals.
    ''' </summary>
    Public Const tipo_Factura As String = "FACTURA"
    Public Const tipo_Boleta As String = "BOLETA"
    ''' <summary>
    ''' Double keeps amounts in binary floating point, so sums of these values may carry small
    ''' rounding errors.
    ''' </summary>
    Private _tipAmount As Double
    Private _discountAmount As Double
    Private _surchargeAmount As Double
    Private _bonoDendaAmount As Double
End Class

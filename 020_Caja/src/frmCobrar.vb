' Declares the private per-sale state and the designer-managed controls of a Windows Forms partial
' class. The imports bring JSON, SQL Server client, threading and FireSharp types into scope for
' the rest of the class. Controls declared Friend WithEvents can be bound to handlers through
' Handles clauses in any part of the partial class. The public fields and constants are the only
' members here that other classes can reach.
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports Newtonsoft
Imports FireSharp.Config
Imports FireSharp.Response
Imports FireSharp.Interfaces

Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields declared with Dim at class level are private, and each starts at its type default (0,
    ''' Nothing or False) until code in the class assigns it.
    ''' </summary>
    Dim mCodCliente As Long
    Dim mNombreCliente As String
    ''' <summary>
    ''' Booleans here start as False, so any flag reads as not set before the first assignment.
    ''' </summary>
    Dim mProcesando As Boolean
    Dim MiTecladoNum As Teclado
    Dim mFechaVenta As DateTime
    Dim MiColorear As UtilidadesNet.ColorearNet
    Dim MiConfiguracion As Configuracion
    Dim mFormaPago As String
    Dim firstLoad As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control visible across the assembly, and WithEvents lets methods attach to
    ''' its events with Handles instead of AddHandler.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents frPagoMixto As System.Windows.Forms.Panel
    Friend WithEvents txtMixtoCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMixtoEfectivo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMixtoTarjeta As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkImprimirTicket As System.Windows.Forms.CheckBox
    Friend WithEvents chk_cajetin As System.Windows.Forms.CheckBox
    Friend WithEvents optFactura As System.Windows.Forms.RadioButton
    Friend WithEvents optFacturaA5 As System.Windows.Forms.RadioButton
    Friend WithEvents chkImprimiCocina As System.Windows.Forms.CheckBox
    Friend WithEvents lblNomFPago As System.Windows.Forms.Label
    Friend WithEvents PanelFormasPago As PanelTactil2017.PanelTactil
    Friend WithEvents txtRecargo As System.Windows.Forms.TextBox
    Friend WithEvents lblRecargo As System.Windows.Forms.Label
    Friend WithEvents txtDescuentoTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblDescuentoTotal As System.Windows.Forms.Label
    Friend WithEvents txtPropina As System.Windows.Forms.TextBox
    Friend WithEvents lblPropina As System.Windows.Forms.Label
    Friend WithEvents btnBuscarCliente As System.Windows.Forms.Button
    Friend WithEvents btnDescuento As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents cmdTerminarVenta As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, and only while Enabled is True, so its
    ''' handler can touch controls directly.
    ''' </summary>
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents PanelDescuento As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblContador As System.Windows.Forms.Label
    Friend WithEvents frEnviandoTicketBai As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblPorcentajePropina As System.Windows.Forms.Label
    Friend WithEvents txtPorcentajePropina As System.Windows.Forms.TextBox
    Friend WithEvents lblPonerPropina As System.Windows.Forms.Label
    Friend WithEvents lblPonerRecargo As System.Windows.Forms.Label
    Friend WithEvents lblPonerDescuento As System.Windows.Forms.Label
    Friend WithEvents lblQuitarPropina As System.Windows.Forms.Label
    Friend WithEvents lblQuitarRecargo As System.Windows.Forms.Label
    Friend WithEvents lblQuitarDescuento As System.Windows.Forms.Label
    Friend WithEvents lblGuardarRecargo As System.Windows.Forms.Label
    Friend WithEvents lblGuardarPropina As System.Windows.Forms.Label
    Friend WithEvents lblGuardarDescuento As System.Windows.Forms.Label
    Friend WithEvents frAbonoInfo As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbPropina As System.Windows.Forms.ComboBox
    Friend WithEvents btnHistorico As System.Windows.Forms.Button
    Friend WithEvents cmdBonoDenda As System.Windows.Forms.Button

    Dim mCodVenta_g As Long
    ''' <summary>
    ''' A Double here starts at 0.0.
    ''' </summary>
    Dim n_BofetadasDup As Double
    Dim mSalir As Boolean

    ''' <summary>
    ''' Declared WithEvents outside the control block, so a handler with Handles objFPago stays
    ''' attached when a different object is assigned to the field.
    ''' </summary>
    Friend WithEvents objFPago As PanelTactil2017.ObjetoPanel
    ''' <summary>
    ''' Holds a reference to one of the form's text boxes rather than a copy, so writing through it
    ''' changes that visible control.
    ''' </summary>
    Dim mTextoActivo As System.Windows.Forms.TextBox

    Dim mAceptoDescuento As Boolean
    Dim mTickado As Boolean
    Dim mBoletaFactura As Boolean
    Dim mCambioManual As Boolean
    ''' <summary>
    ''' Amounts are Double, so decimal prices carry binary rounding, for example 0.1 + 0.2 gives
    ''' 0.30000000000000004 before any rounding step.
    ''' </summary>
    Dim mTotalVenta As Double
    ''' <summary>
    ''' The list is Nothing until an instance is created, and calling Add before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim mObservacionesJson As List(Of Object)

    Dim cIdComprobante As String

    Dim mSerie As Long
    Dim mVentaConMesa As Boolean

    Dim mValorPropina As Double
    Dim mTotalVentaSinF As Double

    ''' <summary>
    ''' A public field, so code outside the class can read or set it on the form instance.
    ''' </summary>
    Public codMesaCobrar As String

    Dim mDesdeMesa As Boolean

    Public Tipo_Venta_Parametro As String

    ''' <summary>
    ''' Const members are implicitly Shared, so other code can read frmCobrar.tipo_Factura and
    ''' frmCobrar.tipo_Boleta without an instance.
    ''' </summary>
    Public Const tipo_Factura As String = "FACTURA"
    Public Const tipo_Boleta As String = "BOLETA"

    Dim mTipo_Venta As String

    Dim mFacSerie As String
    Dim mFacNumero As String

    Dim CerroVentaCorrecto As Boolean
    Dim mBolSubFacBol As Boolean

    ''' <summary>
    ''' These four totals all start at 0.0, so a sum read before any assignment comes out as zero
    ''' rather than failing.
    ''' </summary>
    Dim mTotalCalculado As Double
    Dim mTotalImpuesto As Double
    Dim mValorRecargo As Double
    Dim mValorDescuento As Double
End Class

' Holds the state of a Windows Forms dialog. The designer-generated fields lay it out as buttons,
' text boxes, panels, check boxes, radio buttons, a combo box, picture boxes, a progress bar and
' data grids. Private fields sit alongside them for a customer record, an employee, a sale date,
' payment items, a voucher count and money amounts. No methods are declared, so these fields only
' carry state between the event handlers the form runs. Numeric fields start at zero, Boolean
' fields at False and String fields at Nothing until assigned. Importing System.Math lets calls
' such as Round and Abs appear without the Math prefix.
Imports System.Math
Imports Utilidades.Avisos
Imports Utilidades.ModData
Imports Utilidades.ConversionData
Imports Utilidades.BD
Imports System.Threading
Imports PanelTactil
Imports Utilidades.ModCadenas
Imports Utilidades
Imports ServicioCorreos
Imports Utilidades.Moneda
Imports Utilidades.GestorFacturaVenta
Imports Utilidades.Strings
Imports Utilidades.ModUtilidades
Imports Utilidades.Ficheros
Imports FacturacionElectronicaPV.ModFacturacionElectronica
Imports BotonAyuda
Imports System.ComponentModel
Imports FacturacionElectronicaPV

Namespace Caja_Textil
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    Private CustomerRecord As Billing.GlobalState.Customer
    ''' <summary>
    ''' Until it is assigned, SaleDate holds Date.MinValue rather than the current date.
    ''' </summary>
    Private SaleDate As Date
    ''' <summary>
    ''' Defaults to False until something assigns it, so any test made before then takes the False
    ''' branch.
    ''' </summary>
    Private HasRepairs As Boolean
    Private Employee As Billing.GlobalState.PanelItem

#Region "Código generado por el Diseñador de Windows Forms "
    ''' <summary>
    ''' The Windows Forms designer maintains the fields in this region, and hand edits here can be
    ''' overwritten when the form is next saved in the designer. Renaming a control here also breaks
    ''' every Handles clause that names it.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Button12, Button6, Button8, Button4 and Button2 keep designer default names, so the only
    ''' link between each one and its behaviour is the Handles clause or AddHandler call that names
    ''' it.
    ''' </summary>
    Private WithEvents Button12 As System.Windows.Forms.Button
    Private WithEvents Button6 As System.Windows.Forms.Button
    Private WithEvents Button8 As System.Windows.Forms.Button
    Private WithEvents Button4 As System.Windows.Forms.Button
    Private WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Private WithEvents fr_SeparacionV As System.Windows.Forms.Panel
    Private WithEvents cmdTerminarVenta As System.Windows.Forms.Button
    Private WithEvents cmdSalirCobrar As System.Windows.Forms.Button
    Private WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' This label is Public, so code outside the form can read or set it directly, as it can
    ''' txtEntrega and Label3. Changing the name or access level of any of these breaks such callers
    ''' at compile time.
    ''' </summary>
    Public WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents chkImprimirTicket As System.Windows.Forms.CheckBox
    Private WithEvents txtCambio As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtEntrega As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is always a String, so amounts in txtTotal, txtEntrega, txtCambio and the
    ''' txtMixto boxes must be converted before any arithmetic with fields such as _grandTotal. CDbl
    ''' and Double.Parse follow the current culture's decimal separator: under a culture that uses a
    ''' comma, "12,50" reads as 12.5, while under one that uses a point the same text does not read
    ''' as 12.5.
    ''' </summary>
    Private WithEvents txtTotal As System.Windows.Forms.TextBox
    Private WithEvents frPagoMixto As System.Windows.Forms.Panel
    Private WithEvents txtMixtoCambio As System.Windows.Forms.TextBox
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents txtMixtoEfectivo As System.Windows.Forms.TextBox
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents txtMixtoTarjeta As System.Windows.Forms.TextBox
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents frAbonoInfo As System.Windows.Forms.Panel
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents frInfoDinDep As System.Windows.Forms.Panel
    Private WithEvents lblNomclienteDindep As System.Windows.Forms.Label
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents txtDinDep As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents cmdCancelarDinDep As System.Windows.Forms.Button
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents frFactura As System.Windows.Forms.Panel
    ''' <summary>
    ''' Radio buttons exclude each other only within the same parent container. Whether optAlbaran,
    ''' optFactura and optFacturaA5 can be checked together therefore depends on which panel or
    ''' group box each one is placed in, not on their declaration order.
    ''' </summary>
    Private WithEvents optAlbaran As System.Windows.Forms.RadioButton
    Private WithEvents optFactura As System.Windows.Forms.RadioButton
    Private WithEvents frAlbaran As System.Windows.Forms.Panel
    Private WithEvents cmdVolverAlbaran As System.Windows.Forms.Button
    Private WithEvents cmd3Copia As System.Windows.Forms.Button
    Private WithEvents cmd1Copia As System.Windows.Forms.Button
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents chk_Recogida As System.Windows.Forms.CheckBox
    Private WithEvents txtCantTrabajos As System.Windows.Forms.TextBox
    Private WithEvents lblTrabajos As System.Windows.Forms.Label
    Private WithEvents cmdEntregarVale As System.Windows.Forms.Button
    Private WithEvents frPideVale As System.Windows.Forms.Panel
    Private WithEvents lblFaltaNumero As System.Windows.Forms.Label
    Private WithEvents cmdAplicaVale As System.Windows.Forms.Button
    Private WithEvents cmdCancelaVale As System.Windows.Forms.Button
    Private WithEvents frNoExisteVale As System.Windows.Forms.Panel
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents txtnumVale As System.Windows.Forms.TextBox
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents cmdapliVale As System.Windows.Forms.Button
    Private WithEvents lblInfoVale As System.Windows.Forms.Label
    Private WithEvents lblNomCliente As System.Windows.Forms.Label
    Private WithEvents frObservacionesVenta As System.Windows.Forms.Panel
    Private WithEvents txtObsVenta As System.Windows.Forms.TextBox
    Private WithEvents lblCaracteresObsVenta As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents cmdPagoTarjetaRegalo As System.Windows.Forms.Button
    Private WithEvents lblInfoTarjetaRegalo As System.Windows.Forms.Label
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Private WithEvents lblFecha As System.Windows.Forms.Label
    Private WithEvents lblCaducidad As System.Windows.Forms.Label
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents lblEmpleado As System.Windows.Forms.Label
    Private WithEvents lblFactura As System.Windows.Forms.Label
    Private WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents frListaVales As System.Windows.Forms.Panel
    Private WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declaring the FechaVale and Importe columns as fields lets code reach them through the field
    ''' instead of by index or by name. The column's Name property, which is used for lookups such
    ''' as Cells("..."), is set separately from the field name.
    ''' </summary>
    Private WithEvents gridVales As System.Windows.Forms.DataGridView
    Private WithEvents FechaVale As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents optFacturaA5 As System.Windows.Forms.RadioButton
    Private WithEvents bt_cancelarcomentario As System.Windows.Forms.Button
    Private WithEvents bt_aceptarcomentario As System.Windows.Forms.Button
    Private WithEvents bt_textovale As System.Windows.Forms.Button
    Private WithEvents Panel_comentarioticket As System.Windows.Forms.Panel
    Private WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents txtComentario As System.Windows.Forms.TextBox
    Private WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents frBoletaFactura As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' rbFactura does not use the opt prefix that the other radio buttons share, so a search for
    ''' opt-prefixed controls will miss it.
    ''' </summary>
    Private WithEvents rbFactura As System.Windows.Forms.RadioButton
    Private WithEvents optBoleta As System.Windows.Forms.RadioButton
    Private WithEvents lblDisponibles As System.Windows.Forms.Label
    Private WithEvents Label25 As System.Windows.Forms.Label
    Private WithEvents lb_descripcionnum As System.Windows.Forms.Label
    Private WithEvents chkTicketEmail As System.Windows.Forms.CheckBox
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents cmbRepDom As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Friend rather than Private, so any code in the same assembly can show, hide or fill
    ''' frEnviandoTicketBai. frTicketAviso and Label35 are declared the same way. Renaming or
    ''' narrowing them can break that code at compile time.
    ''' </summary>
    Friend WithEvents frEnviandoTicketBai As System.Windows.Forms.Panel
    Private WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents frTicketAviso As System.Windows.Forms.Panel
    Private WithEvents Button14 As System.Windows.Forms.Button
    Private WithEvents Label27 As System.Windows.Forms.Label
    Private WithEvents Label28 As System.Windows.Forms.Label
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents frMovimientos As System.Windows.Forms.Panel
    Private WithEvents lblCadVale As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Private WithEvents Label32 As System.Windows.Forms.Label
    Private WithEvents lblSaldoActual As System.Windows.Forms.Label
    Private WithEvents Label31 As System.Windows.Forms.Label
    Private WithEvents Label30 As System.Windows.Forms.Label
    Private WithEvents lblSaldiInicial As System.Windows.Forms.Label
    Private WithEvents gridMovimientos As System.Windows.Forms.DataGridView
    Private WithEvents Button13 As System.Windows.Forms.Button
    Private WithEvents cmdActualizarVales As System.Windows.Forms.Button
    ''' <summary>
    ''' Two of these eight column fields, DataGridViewTextBoxColumn2 and DataGridViewTextBoxColumn4,
    ''' keep designer default names. Their field names say nothing about their contents, so check
    ''' the HeaderText and DataPropertyName values before relying on either one.
    ''' </summary>
    Private WithEvents fechaventa As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents TotalFactura As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Hora As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents num_consumido As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents pagovaledescuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents cliente_mov As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents cmdBonoDenda As System.Windows.Forms.Button
    Private WithEvents cmdGuarNumTrabajos As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' Because this field is declared WithEvents, assigning it detaches any Handles objFPago
    ''' handlers from the old object and attaches them to the new one. Setting it to Nothing stops
    ''' those events.
    ''' </summary>
    Private WithEvents objFPago As ObjetoPanel
    ''' <summary>
    ''' Not declared WithEvents, so no Handles clause can target this text box. Any event it raises
    ''' reaches code only through an AddHandler call, and that call must run again whenever a new
    ''' TextBox is assigned here.
    ''' </summary>
    Private _hiddenTextBox As TextBox
    ''' <summary>
    ''' Reference-type fields such as this list start as Nothing. They must be assigned a new List
    ''' before Add or Count is used, or a NullReferenceException is thrown. SaleItems follows the
    ''' same rule.
    ''' </summary>
    Private _paymentItems As List(Of Object)
    ''' <summary>
    ''' Long gives a 64-bit count that starts at 0. Mixing it with Integer values widens those
    ''' values to Long, while assigning it back to an Integer throws an OverflowException once it
    ''' passes Integer.MaxValue.
    ''' </summary>
    Private _voucherCount As Long

    ''' <summary>
    ''' Starts as False when the form is constructed, so any code that checks it before the flag is
    ''' set treats the current state as not saved.
    ''' </summary>
    Private _isSaved As Boolean
    ''' <summary>
    ''' Both this field and _notes start as Nothing, not as an empty string. In VB the = ""
    ''' comparison and String.IsNullOrEmpty treat Nothing like an empty string, but calling .Length
    ''' or .Trim on it throws a NullReferenceException.
    ''' </summary>
    Private _paymentReference As String
    Private _notes As String
    ''' <summary>
    ''' These three amounts are binary Double values, so sums can carry tiny residues. For example,
    ''' 0.1 + 0.2 yields 0.30000000000000004, while Round(0.1 + 0.2, 2) yields 0.3. Comparing
    ''' amounts such as a payment against _grandTotal is therefore done reliably only after rounding
    ''' both sides to the same number of decimals.
    ''' </summary>
    Private _subtotal As Double
    Private _changeDue As Double
    Private _grandTotal As Double

End Class
End Namespace

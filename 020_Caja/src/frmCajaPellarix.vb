' Declares the state of a Windows Forms form as a partial class: designer-managed controls such as
' touch panels, buttons, labels, timers and a detail grid with its columns, plus colour settings
' and plain values for the form's current work. No methods appear here. Code elsewhere in the
' class reads and writes these fields, and its Handles clauses attach to the WithEvents fields.
' Because the class is split across files, each field declared here is visible to all its parts,
' while these Imports apply only to this file. No field has an initializer, so a value read before
' some code assigns it is just the type's default.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports PanelTactil2017
Imports System.Runtime.InteropServices
Imports Avisos
Imports Newtonsoft.Json
Imports FireSharp.Config
Imports FireSharp.Response
Imports FireSharp.EventStreaming
Imports UtilidadesNet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCajaPellarix
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    ''' <summary>
    ''' At class level Dim declares Private fields. Numbers start at 0, Booleans at False and object
    ''' references at Nothing.
    ''' </summary>
    Dim oColorear As UtilidadesNet.ColorearNet
    ''' <summary>
    ''' Doubles store binary fractions, so sums kept here can drift: adding 0.1 and 0.2 gives
    ''' 0.30000000000000004, which an exact = comparison with 0.3 reports as unequal.
    ''' </summary>
    Dim Imp_correctas As Double
    Dim Imp_erroneas As Double
    ''' <summary>
    ''' A String, not a Boolean. It starts as Nothing, so its values are whatever text it is later
    ''' given.
    ''' </summary>
    Dim Permitir_cobrar_cero As String
    ''' <summary>
    ''' Holds text rather than a number, so any test on it is a string comparison; under Option
    ''' Compare Binary, values that differ only in letter case count as unequal.
    ''' </summary>
    Dim TipoVentaActual As String
    Dim c_EstadoMesaActual As String
    ''' <summary>
    ''' Private, unlike the colour fields declared next, so only code inside this class can change
    ''' it.
    ''' </summary>
    Private color_ligero As System.Drawing.Color
    ''' <summary>
    ''' Until assigned, each of these holds Color.Empty, which is not equal to any named colour such
    ''' as Color.Black. They are Public, so other code may set them.
    ''' </summary>
    Public color_padre As System.Drawing.Color, color_resalto As System.Drawing.Color, color_boton As System.Drawing.Color, color_marcoboton As System.Drawing.Color, color_hijo As System.Drawing.Color, color_letra As System.Drawing.Color, color_cajatexto As System.Drawing.Color, color_foco As System.Drawing.Color
    ''' <summary>
    ''' Private here has the same effect as the Dim used on the neighbouring fields.
    ''' </summary>
    Private Cargo_Empleado As String
    ''' <summary>
    ''' Shared, so one slot serves every instance of this form rather than each having its own.
    ''' Whatever it holds stays reachable until the field is reassigned, even after that form is
    ''' closed.
    ''' </summary>
    Private Shared instance_identifier As frmCajaPellarix

#End Region

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls stay Nothing until assigned, and a Handles clause can only target fields declared
    ''' WithEvents.
    ''' </summary>
    Friend WithEvents sto_panelproductos As System.Windows.Forms.Label
    Friend WithEvents txtTotalBitcoin As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Written with the full PanelTactil2017 prefix although that name is imported; both forms
    ''' refer to the same type.
    ''' </summary>
    Friend WithEvents PanelTactiltercerplato As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilsegundoplato As PanelTactil2017.PanelTactil
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txt_codigobarras As System.Windows.Forms.TextBox
    Friend WithEvents PicBuscarProd As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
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
    Friend WithEvents PanelTactilprimerplato As PanelTactil2017.PanelTactil
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents cmdDolar As System.Windows.Forms.Button
    Friend WithEvents cmdEuro As System.Windows.Forms.Button
    Friend WithEvents lb_total As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt_opciones As System.Windows.Forms.Button
    Friend WithEvents bt_cobrar As System.Windows.Forms.Button
    Friend WithEvents bt_cajetin As System.Windows.Forms.Button
    Friend WithEvents bt_preticket As System.Windows.Forms.Button
    Friend WithEvents bt_salir_caja As System.Windows.Forms.Button
    Friend WithEvents bt_enviarcocina As System.Windows.Forms.Button
    Friend WithEvents bt_borrarventa As System.Windows.Forms.Button
    Friend WithEvents bt_obspedido As System.Windows.Forms.Button
    Friend WithEvents paneltactil_familias As PanelTactil2017.PanelTactil
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txt_totalventa As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' These timers are Public, so code outside this form can start, stop or replace them.
    ''' Replacing one moves its Handles methods to the new timer.
    ''' </summary>
    Public WithEvents tmrInactividad As System.Windows.Forms.Timer
    Public WithEvents tmrAndroid As System.Windows.Forms.Timer
    Public WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents panel_salones As System.Windows.Forms.Panel
    Friend WithEvents panelfondoSalones As System.Windows.Forms.Panel
    Friend WithEvents PanelSuelo As DblBufferedPanel
    ''' <summary>
    ''' Public and Friend designer fields are mixed throughout: a Public one can be reached from
    ''' other assemblies, a Friend one only from within this assembly.
    ''' </summary>
    Public WithEvents frLeyendaPruebaSalon As System.Windows.Forms.Panel
    Public WithEvents lblTituloDiseñoPrueba As System.Windows.Forms.Label
    Public WithEvents btnMostrarTodos As System.Windows.Forms.Button
    Public WithEvents lblFecha As System.Windows.Forms.TextBox
    Public WithEvents cmdDiaMas As System.Windows.Forms.Button
    Public WithEvents cmdDiaMenos As System.Windows.Forms.Button
    Friend WithEvents btnNuevoCliente As System.Windows.Forms.Button
    Friend WithEvents lblDiseñoPanel As System.Windows.Forms.Label
    Friend WithEvents PanelTactilMesas As PanelTactil2017.PanelTactil
    Friend WithEvents lblNomSalon As System.Windows.Forms.Label
    Friend WithEvents btnAyudaModoCaja As System.Windows.Forms.Button
    Friend WithEvents btnMostarDiseñoSalon As System.Windows.Forms.Button
    Friend WithEvents btnMostrarDiseñoPanel As System.Windows.Forms.Button
    Friend WithEvents btnMostrarModoCaja As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bt_opciones_2 As System.Windows.Forms.Button
    Public WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lb_nombresalon As System.Windows.Forms.Label
    Friend WithEvents bt_utilizarsalones As btnOnOff
    Friend WithEvents bt_salir_salones As System.Windows.Forms.Button
    Friend WithEvents Panel_tactil_salones As PanelTactil2017.PanelTactil
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents btnOcupada As System.Windows.Forms.Button
    Public WithEvents btnReservada As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents btnLibre As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents btnOtroTerm As System.Windows.Forms.Button
    Friend WithEvents Lb_sito3 As System.Windows.Forms.Label
    Public WithEvents frModificandoCerrada As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel_datos_venta As System.Windows.Forms.Panel
    Public WithEvents lblHoraIncio As System.Windows.Forms.Label
    Public WithEvents LblNumFacturaInfo As System.Windows.Forms.Label
    Public WithEvents lbl_mesa As System.Windows.Forms.Label
    Public WithEvents lbl_salon As System.Windows.Forms.Label
    Public WithEvents lbl_Empleado As System.Windows.Forms.Label
    Public WithEvents lb_codigoempleado As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents btnActualizar As System.Windows.Forms.Button
    Friend WithEvents btnSinImpresora As System.Windows.Forms.Button
    Friend WithEvents btnCobroParcial As System.Windows.Forms.Button
    Friend WithEvents frSubProductos As System.Windows.Forms.Panel
    Friend WithEvents btnOcultarSubProd As System.Windows.Forms.Button
    Public WithEvents PanelTactilSubProductos As PanelTactil2017.PanelTactil
    Friend WithEvents btnConfirmarReserva As System.Windows.Forms.Button
    Friend WithEvents btnNuevaReserva As System.Windows.Forms.Button
    Public WithEvents lblCliTelefonico As System.Windows.Forms.Label
    Public WithEvents btnTablet As System.Windows.Forms.Button
    Public WithEvents bt_VisorPedidos As System.Windows.Forms.Button
    Friend WithEvents frSimbolo As System.Windows.Forms.Panel
    Public WithEvents lblSimbolo As System.Windows.Forms.Label
    Friend WithEvents cmdOtro As System.Windows.Forms.Button
    Friend WithEvents cmdBitcoin As System.Windows.Forms.Button
    Public WithEvents btnPedidoTelefonico As System.Windows.Forms.Button
    Public WithEvents lbl_familia As System.Windows.Forms.Label
    Public WithEvents lb_titulofamilias As System.Windows.Forms.Label
    Public WithEvents Paneltactil_productos As PanelTactil2017.PanelTactil
    Public WithEvents btnJuntarCuentas As System.Windows.Forms.Button
    Public WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents panel_grid As System.Windows.Forms.Panel
    ''' <summary>
    ''' Declared Public while its columns below are Friend, so other assemblies can reach the grid
    ''' but can reach its columns only through the grid's Columns collection.
    ''' </summary>
    Public WithEvents grid_Detalles As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' The order of these column fields does not set the grid's column order; that comes from the
    ''' Columns collection and each column's DisplayIndex.
    ''' </summary>
    Friend WithEvents unidades_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Primero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Segundo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Check-box columns: each row's cell here shows a tick box instead of text.
    ''' </summary>
    Friend WithEvents ProductoDeMenu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents indice_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents panel_caja As System.Windows.Forms.Panel
    Friend WithEvents btnNroEnvios As System.Windows.Forms.Button
    Friend WithEvents btnVerSalones As System.Windows.Forms.Button
    Friend WithEvents btnVerEmpleados As System.Windows.Forms.Button
    Public WithEvents lblNomProd As System.Windows.Forms.Label
    Friend WithEvents Paneles_menu As System.Windows.Forms.Panel
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents lb_sto2 As System.Windows.Forms.Label
    Public WithEvents lb_sto1 As System.Windows.Forms.Label
    ''' <summary>
    ''' System.Windows.Forms timers raise Tick on the form's UI thread through its message loop, and
    ''' only while Enabled. A handler may therefore touch controls directly, but a slow one freezes
    ''' the form until it returns.
    ''' </summary>
    Public WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Public WithEvents tmrResaltoPanelMesas As System.Windows.Forms.Timer
    Public WithEvents PanelTactilSalones_2 As PanelTactil2017.PanelTactil
    Public WithEvents lblModoVenta As System.Windows.Forms.Label
    Public WithEvents Button2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Calling a member on this field before it is assigned throws a NullReferenceException.
    ''' </summary>
    Dim oUtilidades As UtilidadesNet.Utilidades1Net
    ''' <summary>
    ''' Typed Long, so it holds whole numbers only, whatever its prefix suggests.
    ''' </summary>
    Private dblEditarEmpleado As Long
    Private EstadoCajaActiva As Boolean
    ''' <summary>
    ''' Integer is 32-bit; with VB's default overflow checking, assigning a value above
    ''' 2,147,483,647 from a Long or Double throws an OverflowException rather than wrapping.
    ''' </summary>
    Dim CodEmpleado As Integer
    ''' <summary>
    ''' Public, so code outside this class can set this and the next field directly, without going
    ''' through any method here.
    ''' </summary>
    Public EstadoEnPromocion As Boolean
    Public CodPromocion As Integer
    Private loc As Integer
    ''' <summary>
    ''' A Double like Imp_correctas, with the same binary rounding on fractional amounts.
    ''' </summary>
    Private ValorEntra As Double
    Private Xsalon As Integer
    Private TicketVistaImprimir As Boolean
    ''' <summary>
    ''' Holds a reference to a TextBox object, not a copy, so property changes made through it show
    ''' on that control.
    ''' </summary>
    Private txtActivo As System.Windows.Forms.TextBox
    Public ImprimirFactura As Boolean
    ''' <summary>
    ''' Strings, distinct from the Color fields color_foco and color_cajatexto. VB ignores case but
    ''' not underscores, so colorFoco and color_foco are separate fields, and setting one leaves the
    ''' other unchanged.
    ''' </summary>
    Public colorFoco As String
    Public colorCajaTexto As String
    Public ModoVenta As Integer
    ''' <summary>
    ''' Long is 64-bit, so it counts far past the Integer limit, up to 9,223,372,036,854,775,807.
    ''' </summary>
    Private lngNumOperacion As Long

#Region "Pedidos Telefónicos"
    ''' <summary>
    ''' Public, so other forms can set or read this flag directly.
    ''' </summary>
    Public bPedidoTelefonico As Boolean
#End Region

#Region "Cerrar Caja independiente por Empleado"
    ''' <summary>
    ''' Private, so only this class reads or sets it, unlike NomMesaVenta below, which is Public.
    ''' </summary>
    Private NumSalonEmpezar As Integer
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until ReDim or assignment. Indexing it
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Private arrDatosMesa() As String
    ''' <summary>
    ''' A Public String that other code may leave as Nothing; calling an instance method such as
    ''' Trim on it then throws a NullReferenceException.
    ''' </summary>
    Public NomMesaVenta As String
    ''' <summary>
    ''' Plain Integers with no bounds kept here; any range they obey is set by the code that assigns
    ''' them.
    ''' </summary>
    Private numAndroidXML As Integer
    Private numSalonAndroidXML As Integer
#End Region

    ''' <summary>
    ''' WithEvents fields rewire on assignment: setting one of these panels detaches its Handles
    ''' methods from the old object and attaches them to the new one, and setting it to Nothing
    ''' leaves no handler attached.
    ''' </summary>
    Public WithEvents objPanel_salones_2 As ObjetoPanel
    Public WithEvents objPanel_salones As ObjetoPanel
    Public WithEvents objPanel_mesas As ObjetoPanel
    Public WithEvents objPanel_familias As ObjetoPanel
    Public WithEvents objPanel_productos As ObjetoPanel
    Public WithEvents objPanel_subproductos As ObjetoPanel
    Public WithEvents objPanel_productosprimer As ObjetoPanel
    Public WithEvents objPanel_productossegundo As ObjetoPanel
    Public WithEvents objPanel_productostercer As ObjetoPanel
    Public WithEvents objPanel_empleados As ObjetoPanel

    ''' <summary>
    ''' Stays False until some code sets it, so any step that waits for True will not run before
    ''' then.
    ''' </summary>
    Dim ComenzarInicio As Boolean
    ''' <summary>
    ''' Private String, so it is Nothing until this class assigns it.
    ''' </summary>
    Private sVendiendoProducto As String
    Dim Resalto_Celdas As Integer
    ''' <summary>
    ''' A Long starting at 0, so until a value is stored, reading it cannot be told apart from a
    ''' stored 0.
    ''' </summary>
    Private lngUltimoCodigo As Long

End Class

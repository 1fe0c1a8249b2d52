' Declares the state of a Windows Forms form as fields only. It holds private values for amounts,
' names, indexes and tick counts, public colour and mode settings that any other code may read or
' overwrite, the controls and grid columns placed on the form, and a FireSharp client with its
' event stream. Fields declared WithEvents can have their events bound through Handles clauses,
' and those bindings follow whichever object the field holds at the time. The Shared field gives a
' single slot for the whole class, not one per form, and each field holds its type's default until
' something assigns it.
Imports UtilidadesNet
Imports PanelTactil2017
Imports FireSharp.Interfaces
Imports FireSharp.Response

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCaja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The field is Nothing until assigned, so calling a member through it earlier raises
    ''' NullReferenceException.
    ''' </summary>
    Private _colorizer As ColorearNet
    ''' <summary>
    ''' Double is binary floating point, so decimal amounts are not exact: 0.1 + 0.2 evaluates to
    ''' 0.30000000000000004. Equality tests on sums of tendered money can therefore fail unless both
    ''' sides are rounded first.
    ''' </summary>
    Private _amountTendered As Double
    ''' <summary>
    ''' Form sizes are Integer, so putting this value back into Height needs a conversion. VB's CInt
    ''' rounds halves to even, for example 612.5 becomes 612 and 613.5 becomes 614.
    ''' </summary>
    Private _originalHeight As Double
    ''' <summary>
    ''' String fields start as Nothing rather than an empty string, so calling .Length or .Trim on
    ''' them before assignment throws. String.IsNullOrEmpty treats both cases alike.
    ''' </summary>
    Private _cashierName As String
    Private _diskAndProcessor As String
    Private _databaseName As String
    ''' <summary>
    ''' Color is a structure, so this field keeps its own copy. Later changes to the colour it was
    ''' copied from do not reach it, and restoring from it brings back exactly the value saved.
    ''' </summary>
    Private _savedFocusColor As Color

    ''' <summary>
    ''' These eight public Color fields have no property logic, so any holder of the form can
    ''' overwrite them at any time. Nothing here re-applies a new value to the controls by itself.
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
    ''' A single Shared slot serves every frmCaja object, and it stays Nothing until assigned. A
    ''' form reached through it after Close may already be disposed, and touching its controls then
    ''' raises ObjectDisposedException.
    ''' </summary>
    Private Shared _instance As frmCaja
    ''' <summary>
    ''' An IContainer disposes every component added to it when the container itself is disposed.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop. Handlers
    ''' may therefore touch controls directly, but a slow handler freezes the form, and ticks from
    ''' different timers never run at the same time.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control to one of them detaches
    ''' its Handles bindings from the old object and attaches them to the new one. Setting a field
    ''' to Nothing drops them.
    ''' </summary>
    Friend WithEvents panel_caja As System.Windows.Forms.Panel
    Friend WithEvents Paneles_menu As System.Windows.Forms.Panel
    Friend WithEvents lblNivel3 As System.Windows.Forms.Label
    Friend WithEvents lblNivel1 As System.Windows.Forms.Label
    Friend WithEvents Lb_sito3 As System.Windows.Forms.Label
    Friend WithEvents lblNivel2 As System.Windows.Forms.Label
    Friend WithEvents lb_sto2 As System.Windows.Forms.Label
    Friend WithEvents lb_sto1 As System.Windows.Forms.Label
    Friend WithEvents sto_panelproductos As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txt_codigobarras As System.Windows.Forms.TextBox
    Friend WithEvents PicBuscarProd As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel_datos_venta As System.Windows.Forms.Panel
    Friend WithEvents lb_codigoempleado As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' VB.NET has no control arrays, so each keypad key is a separate field. One handler can still
    ''' serve all of them by listing every button in a single Handles clause and reading sender.
    ''' </summary>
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
    Friend WithEvents cmdDolar As System.Windows.Forms.Button
    Friend WithEvents cmdEuro As System.Windows.Forms.Button
    Friend WithEvents txt_totalventa As System.Windows.Forms.TextBox
    Friend WithEvents lb_total As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb_titulofamilias As System.Windows.Forms.Label
    Friend WithEvents bt_opciones As System.Windows.Forms.Button
    Friend WithEvents bt_cobrar As System.Windows.Forms.Button
    Friend WithEvents bt_cajetin As System.Windows.Forms.Button
    Friend WithEvents bt_preticket As System.Windows.Forms.Button
    Friend WithEvents bt_salir_caja As System.Windows.Forms.Button
    Friend WithEvents bt_enviarcocina As System.Windows.Forms.Button
    Friend WithEvents bt_borrarventa As System.Windows.Forms.Button
    Friend WithEvents bt_obspedido As System.Windows.Forms.Button
    Friend WithEvents paneltactil_familias As PanelTactil2017.PanelTactil
    Friend WithEvents lbl_Empleado As System.Windows.Forms.Label
    Friend WithEvents panel_salones As System.Windows.Forms.Panel
    Friend WithEvents Panel_tactil_salones As PanelTactil2017.PanelTactil
    Friend WithEvents lb_nombresalon As System.Windows.Forms.Label
    Friend WithEvents PanelTactilMesas As PanelTactil2017.PanelTactil
    Friend WithEvents lbl_salon As System.Windows.Forms.Label
    Friend WithEvents lbl_mesa As System.Windows.Forms.Label
    Friend WithEvents PanelTactiltercerplato As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilsegundoplato As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilprimerplato As PanelTactil2017.PanelTactil
    Friend WithEvents lbl_familia As System.Windows.Forms.Label
    Friend WithEvents lblNomProd As System.Windows.Forms.Label
    Friend WithEvents LblNumFacturaInfo As System.Windows.Forms.Label
    Friend WithEvents lblNomSalon As System.Windows.Forms.Label
    Friend WithEvents btnVerSalones As System.Windows.Forms.Button
    Friend WithEvents btnVerEmpleados As System.Windows.Forms.Button
    Friend WithEvents panel_grid As System.Windows.Forms.Panel
    Friend WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents lblDiseñoPanel As System.Windows.Forms.Label
    Friend WithEvents btnMostrarDiseñoPanel As System.Windows.Forms.Button
    Friend WithEvents lblHoraIncio As System.Windows.Forms.Label
    Friend WithEvents btnJuntarCuentas As System.Windows.Forms.Button
    Friend WithEvents btnNroEnvios As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnOtroTerm As System.Windows.Forms.Button
    Friend WithEvents btnReservada As System.Windows.Forms.Button
    Friend WithEvents btnOcupada As System.Windows.Forms.Button
    Friend WithEvents btnLibre As System.Windows.Forms.Button
    Friend WithEvents Paneltactil_productos As PanelTactil2017.PanelTactil
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' This timer and the other timers in the class share the UI thread with user input, so a click
    ''' handler and a Tick handler cannot overlap.
    ''' </summary>
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents btnPedidoTelefonico As System.Windows.Forms.Button
    Friend WithEvents lblSimbolo As System.Windows.Forms.Label
    Friend WithEvents cmdBitcoin As System.Windows.Forms.Button
    Friend WithEvents cmdOtro As System.Windows.Forms.Button
    Friend WithEvents frSimbolo As System.Windows.Forms.Panel
    Friend WithEvents txtTotalBitcoin As System.Windows.Forms.TextBox
    Friend WithEvents panelfondoSalones As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents bt_VisorPedidos As System.Windows.Forms.Button
    Friend WithEvents tmrAndroid As System.Windows.Forms.Timer
    Friend WithEvents lblCliTelefonico As System.Windows.Forms.Label
    Friend WithEvents btnNuevaReserva As System.Windows.Forms.Button
    Friend WithEvents btnConfirmarReserva As System.Windows.Forms.Button
    Friend WithEvents frSubProductos As System.Windows.Forms.Panel
    Friend WithEvents PanelTactilSubProductos As PanelTactil2017.PanelTactil
    Friend WithEvents frModificandoCerrada As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnNuevoCliente As System.Windows.Forms.Button
    Friend WithEvents btnCobroParcial As System.Windows.Forms.Button
    Friend WithEvents tmrResaltoPanelMesas As System.Windows.Forms.Timer
    Friend WithEvents PanelSuelo As DblBufferedPanel
    Friend WithEvents btnSinImpresora As System.Windows.Forms.Button
    Friend WithEvents frDescuentos As System.Windows.Forms.Panel
    Friend WithEvents btnEntrada As System.Windows.Forms.Button
    Friend WithEvents btnDescuento As System.Windows.Forms.Button
    Friend WithEvents btn2x1 As System.Windows.Forms.Button
    Friend WithEvents btnInvitacion As System.Windows.Forms.Button
    Friend WithEvents frInfoPromo As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents frConfgDescuento As System.Windows.Forms.Panel
    Friend WithEvents lblPorcentajeDescuento As System.Windows.Forms.Label
    Friend WithEvents txtConfDescuento As System.Windows.Forms.TextBox
    Friend WithEvents CmdAceptarConfDesc As System.Windows.Forms.Button
    Friend WithEvents btnMostrarConfDesc As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnOcultarFrinfoPromo As System.Windows.Forms.Button
    Friend WithEvents lblTituloIfoPromo As System.Windows.Forms.Label
    Friend WithEvents fr_teclado As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents fr_separacionH1 As System.Windows.Forms.Panel
    Friend WithEvents tmrMovimientoModificacion As System.Windows.Forms.Timer
    Friend WithEvents btnTablet As System.Windows.Forms.Button
    Friend WithEvents btnActualizar As System.Windows.Forms.Button
    Friend WithEvents frPreTicket As System.Windows.Forms.Panel
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents cmdDividirMas As System.Windows.Forms.Button
    Friend WithEvents cmdDividirMenos As System.Windows.Forms.Button
    Friend WithEvents txtDivision As System.Windows.Forms.TextBox
    Friend WithEvents fr_separacionH5 As System.Windows.Forms.Panel
    Friend WithEvents txtDescuento As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblNigunSalon As System.Windows.Forms.Label
    Friend WithEvents tmrResaltoPreticket As System.Windows.Forms.Timer
    ''' <summary>
    ''' Holding each grid column as a field lets code reach a column without looking it up by name
    ''' or index. Text box cells store Object values, so numeric cells need converting when they are
    ''' read.
    ''' </summary>
    Friend WithEvents unidades_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalConDescuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Primero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Segundo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Check box cells hold an Object that may be Nothing on a new row. Converting the value before
    ''' testing it avoids an InvalidCastException on those rows.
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
    Friend WithEvents IndiceMenu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblProductosMenu As System.Windows.Forms.Label
    Friend WithEvents btnComandero As System.Windows.Forms.Button
    Friend WithEvents frPromoAzure As System.Windows.Forms.Panel
    Friend WithEvents cmdComprarPromo As System.Windows.Forms.Button
    Friend WithEvents lblHoras As System.Windows.Forms.Label
    Friend WithEvents lblDescPromoAzure As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblCodPromo As System.Windows.Forms.Label
    Friend WithEvents tmr_Promo_1 As System.Windows.Forms.Timer
    Friend WithEvents btnActualizarMesas As System.Windows.Forms.Button
    Friend WithEvents tmrResaltoAndroid As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelTactil_ListaProductos As PanelTactil2017.PanelTactil
    Friend WithEvents cmdModoLista As System.Windows.Forms.Button
    Friend WithEvents cmdModoTactil As System.Windows.Forms.Button
    ''' <summary>
    ''' From here on, Integer and Long fields start at 0, Boolean fields at False and reference
    ''' fields at Nothing.
    ''' </summary>
    Private _utilitiesObject As UtilidadesNet.Utilidades1Net
    Private _elapsedTicks As Long
    Private _isBusy As Boolean
    Private _pendingCount As Integer
    ''' <summary>
    ''' The promotion flag and code are two separate public fields, and nothing in the declarations
    ''' keeps them consistent with each other.
    ''' </summary>
    Public EstadoEnPromocion As Boolean
    Public CodPromocion As Integer
    ''' <summary>
    ''' The default 0 is also the first valid index, so this field cannot tell "nothing selected"
    ''' apart from "first item" unless it is set to something like -1.
    ''' </summary>
    Private _selectedIndex As Integer
    ''' <summary>
    ''' Dividing a Double by zero does not throw. 5.0 / 0 gives Infinity and 0.0 / 0 gives NaN, and
    ''' the result is stored without any error.
    ''' </summary>
    Private _balance As Double
    Private _roomIndex As Integer
    Private _isUpdating As Boolean

    ''' <summary>
    ''' This holds a reference to the control, not a copy, so changing Text through it changes the
    ''' box shown on screen.
    ''' </summary>
    Private _focusedTextBox As TextBox

    Public ImprimirFactura As Boolean

    ''' <summary>
    ''' These colours are kept as strings, separately from the Color fields above. Nothing in the
    ''' declarations converts between the two forms or keeps them in sync.
    ''' </summary>
    Public colorFoco As String
    Public colorCajaTexto As String
    Public ModoVenta As Integer
    ''' <summary>
    ''' If these Long fields hold DateTime.Ticks, one second equals 10,000,000 ticks. A 5-second gap
    ''' then shows up as a difference of 50,000,000.
    ''' </summary>
    Private _startTimestamp As Long
    Public bPedidoTelefonico As Boolean
    Private _tableNumber As Integer
    ''' <summary>
    ''' An array declared without bounds is Nothing, not empty, so .Length throws until it is
    ''' assigned. Growing it with ReDim Preserve copies the existing elements into a new array.
    ''' </summary>
    Private _menuLines() As String
    Public NomMesaVenta As String
    Private _partySize As Integer
    ''' <summary>
    ''' VB checks Integer overflow by default, so adding 1 to 2,147,483,647 raises OverflowException
    ''' instead of wrapping around.
    ''' </summary>
    Private _lastSaleNumber As Integer
    Private _currentUser As String
    Private _lastUpdateTicks As Long

    Private _searchTextBox As TextBox

    ''' <summary>
    ''' Each panel object has its own WithEvents field, so handlers are bound per field. Replacing
    ''' the object in one field leaves the other eight untouched.
    ''' </summary>
    Friend WithEvents objPanel_salones As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_mesas As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_familias As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productos As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_subproductos As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productosprimer As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productossegundo As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productostercer As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_empleados As PanelTactil2017.ObjetoPanel

    Private _refreshCounter As Integer
    ''' <summary>
    ''' If an average is stored here from a division by a zero count, it becomes Infinity or NaN
    ''' rather than raising an error (see the Double rule above).
    ''' </summary>
    Private _averageTicket As Double
    ''' <summary>
    ''' This references one of the form's existing panels rather than creating a new one. It is
    ''' Nothing until set.
    ''' </summary>
    Private _activePanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' The default DateTime is DateTime.MinValue, so Now minus an unassigned value gives a TimeSpan
    ''' of over 700,000 days. Any elapsed-time check passes on its first run.
    ''' </summary>
    Private _lastCheckTime As DateTime

    ''' <summary>
    ''' IFirebaseClient is the FireSharp interface for calls to the Firebase Realtime Database REST
    ''' API.
    ''' </summary>
    Private _firebaseClient As IFirebaseClient
    ''' <summary>
    ''' FireSharp returns an EventStreamResponse for a streaming listener. If its callbacks run on a
    ''' worker thread, touching controls from them needs Invoke or BeginInvoke.
    ''' </summary>
    Private _eventStream As EventStreamResponse
    ''' <summary>
    ''' This flag is independent of the stream field, so its value does not tell whether
    ''' _eventStream is Nothing.
    ''' </summary>
    Private _isStreamActive As Boolean

End Class

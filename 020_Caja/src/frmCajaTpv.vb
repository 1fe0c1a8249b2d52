' Holds the state of a point-of-sale till form: the Windows Forms controls, touch panels and
' timers it shows, and the fields that describe the sale in progress, its table, room, product
' family and employee, the company details and a Firebase connection. Controls and ObjetoPanel
' holders are declared WithEvents, so any Handles clause bound to them follows whichever object is
' currently assigned. Nothing in these declarations gives the scalar fields a value, so each
' starts at its type default: 0, False, Nothing or Color.Empty. Code that reads a field must
' therefore run after whatever sets it. Importing System.Math lets Round, Abs and similar
' functions be called without the Math prefix.
Imports FireSharp.Config
Imports FireSharp.Response
Imports FireSharp.Interfaces
Imports System.Math
Imports ConexionAndroid.clases
Imports UtilidadesNet.ColorearNet
Imports UtilidadesNet
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCajaTpv
    Inherits System.Windows.Forms.Form
    '*************************************
    '*Permite colorear las clases con VB.
    '*************************************
    Private defaultColor As UtilidadesNet.ColorearNet
    ''' <summary>
    ''' A class-level Dim is private to the form, the same as the Private fields. As a Double it
    ''' starts at 0.
    ''' </summary>
    Dim importe As Double
    Dim totalFactura As Double 'Hay que restar los tickets torales+restos para ver cuánto hay que cobrar
    Dim sat As String
    Dim cai As String
    '*************************************************
    '*Sirve para saber si estamos cobrando la totalidad,
    '*o un parcial de la factura, dependiendo del valor
    '*el botón bt_cobrar, tendrá unos u otros eventos.
    '*************************************************
    Dim ModoCobro As String
    ''' <summary>
    ''' Color is a structure, so until something is assigned this holds Color.Empty rather than
    ''' Nothing.
    ''' </summary>
    Private colorOriginal As Color
#Region "COLORES INSTALACIÓN PERSONALIZADA"
    ''' <summary>
    ''' These colour fields are Public so another form can set the installation's palette before
    ''' this one uses it. An entry left unassigned stays Color.Empty, and a control given an Empty
    ''' BackColor or ForeColor falls back to its inherited or default colour instead of painting a
    ''' fixed one.
    ''' </summary>
    Public color_padre As Color 'COLOR EN DEGRADADO. FONDO PDV
    Public color_resalto As Color 'COLOR FONTS. RESALTAR
    Public color_boton As Color  'COLOR DE FONDO DE BOTONES
    Public color_marcoboton As Color 'COLOR DE MARCOS DE BOTONES
    Public color_hijo As Color 'COLOR FONDO VENTANAS EMERGENTES
    Public color_letra As Color 'COLOR FONDO LETRAS PDV
    Public color_cajatexto As Color 'COLOR CAJAS DE TEXTO
    Public color_foco As Color 'COLOR FOCO CAJAS DE TEXTO
#End Region
    ''' <summary>
    ''' A String field starts as Nothing. VB's &amp; operator treats Nothing as an empty string, but
    ''' calling a method on the field before it is assigned throws NullReferenceException.
    ''' </summary>
    Private rutaLeyenda As String
    '********************
    '*Objetos formulario*
    '********************
    Private components As System.ComponentModel.IContainer
    Friend WithEvents sto_panelproductos As System.Windows.Forms.Label
    Friend WithEvents txtTotalBitcoin As System.Windows.Forms.TextBox
    Friend WithEvents PanelTactiltercerplato As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilsegundoplato As PanelTactil2017.PanelTactil
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtCodBarras As System.Windows.Forms.TextBox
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
    Friend WithEvents frProductos As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txt_totalventa As System.Windows.Forms.TextBox
    Friend WithEvents lblNivel3 As System.Windows.Forms.Label
    Friend WithEvents lblNivel1 As System.Windows.Forms.Label
    ''' <summary>
    ''' System.Windows.Forms timers raise Tick on the UI thread and only while Enabled is True. Tick
    ''' handlers can therefore touch controls directly, but a long handler stalls the whole screen,
    ''' and Tick events pile into the message loop rather than running in parallel.
    ''' </summary>
    Friend WithEvents tmrInactividad As System.Windows.Forms.Timer
    Friend WithEvents tmrAndroid As System.Windows.Forms.Timer
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents frSalones As System.Windows.Forms.Panel
    Friend WithEvents panelfondoSalones As System.Windows.Forms.Panel
    ''' <summary>
    ''' DblBufferedPanel and PanelTactil2017.PanelTactil are custom control types, so their
    ''' behaviour comes from those types and not from the Panel fields around them.
    ''' </summary>
    Friend WithEvents PanelSuelo As DblBufferedPanel
    Friend WithEvents frLeyendaPruebaSalon As System.Windows.Forms.Panel
    Friend WithEvents lblTituloDiseñoPrueba As System.Windows.Forms.Label
    Friend WithEvents lblLeyendaSalonPrueba As System.Windows.Forms.Label
    Friend WithEvents btnMostrarTodos As System.Windows.Forms.Button
    Friend WithEvents lblFecha As System.Windows.Forms.TextBox
    Friend WithEvents cmdDiaMas As System.Windows.Forms.Button
    Friend WithEvents cmdDiaMenos As System.Windows.Forms.Button
    Friend WithEvents btnNuevoCliente As System.Windows.Forms.Button
    Friend WithEvents lblDiseñoPanel As System.Windows.Forms.Label
    Friend WithEvents PanelTactilMesas As PanelTactil2017.PanelTactil
    Friend WithEvents lblNomSalon As System.Windows.Forms.Label
    Friend WithEvents btnAyudaModoCaja As System.Windows.Forms.Button
    Friend WithEvents btnMostarDiseñoSalon As System.Windows.Forms.Button
    Friend WithEvents btnMostrarDiseñoPanel As System.Windows.Forms.Button
    Friend WithEvents btnMostrarModoCaja As System.Windows.Forms.Button
    Friend WithEvents lb_nombresalon As System.Windows.Forms.Label
    Friend WithEvents Panel_tactil_salones As PanelTactil2017.PanelTactil
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnOcupada As System.Windows.Forms.Button
    Friend WithEvents btnReservada As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnLibre As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnOtroTerm As System.Windows.Forms.Button
    Friend WithEvents Lb_sito3 As System.Windows.Forms.Label
    Friend WithEvents frModificandoCerrada As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel_datos_venta As System.Windows.Forms.Panel
    Friend WithEvents lblHoraIncio As System.Windows.Forms.Label
    Friend WithEvents LblNumFacturaInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_mesa As System.Windows.Forms.Label
    Friend WithEvents lbl_salon As System.Windows.Forms.Label
    Friend WithEvents lbl_Empleado As System.Windows.Forms.Label
    Friend WithEvents lb_codigoempleado As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnActualizar As System.Windows.Forms.Button
    Friend WithEvents btnSinImpresora As System.Windows.Forms.Button
    Friend WithEvents btnCobroParcial As System.Windows.Forms.Button
    Friend WithEvents frSubProductos As System.Windows.Forms.Panel
    Friend WithEvents btnOcultarSubProd As System.Windows.Forms.Button
    Friend WithEvents PanelTactilSubProductos As PanelTactil2017.PanelTactil
    Friend WithEvents btnConfirmarReserva As System.Windows.Forms.Button
    Friend WithEvents btnNuevaReserva As System.Windows.Forms.Button
    Friend WithEvents lblCliTelefonico As System.Windows.Forms.Label
    Friend WithEvents btnTablet As System.Windows.Forms.Button
    Friend WithEvents bt_VisorPedidos As System.Windows.Forms.Button
    Friend WithEvents frSimbolo As System.Windows.Forms.Panel
    Friend WithEvents lblSimbolo As System.Windows.Forms.Label
    Friend WithEvents cmdOtro As System.Windows.Forms.Button
    Friend WithEvents cmdBitcoin As System.Windows.Forms.Button
    Friend WithEvents btnPedidoTelefonico As System.Windows.Forms.Button
    Friend WithEvents lb_titulofamilias As System.Windows.Forms.Label
    Friend WithEvents Paneltactil_productos As PanelTactil2017.PanelTactil
    Friend WithEvents btnNroEnvios As System.Windows.Forms.Button
    Friend WithEvents btnJuntarCuentas As System.Windows.Forms.Button
    Friend WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents panel_grid As System.Windows.Forms.Panel
    Friend WithEvents grid_Detalles As System.Windows.Forms.DataGridView
    Friend WithEvents panel_caja As System.Windows.Forms.Panel
    Friend WithEvents lbl_familia As System.Windows.Forms.Label
    Friend WithEvents btnVerSalones As System.Windows.Forms.Button
    Friend WithEvents btnVerEmpleados As System.Windows.Forms.Button
    Friend WithEvents lblNomProd As System.Windows.Forms.Label
    Friend WithEvents Paneles_menu As System.Windows.Forms.Panel
    Friend WithEvents lblNivel2 As System.Windows.Forms.Label
    Friend WithEvents lb_sto2 As System.Windows.Forms.Label
    Friend WithEvents lb_sto1 As System.Windows.Forms.Label
    ''' <summary>
    ''' These timers follow the same UI-thread rules as the ones above. Each is independent, so
    ''' several Tick handlers can interleave between user clicks, though never at the same instant.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents tmrResaltoPanelMesas As System.Windows.Forms.Timer
    Friend WithEvents btnVerProductos As System.Windows.Forms.Button
    Friend WithEvents frEmpleados As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PanelTactilEmpleados As PanelTactil2017.PanelTactil
    Friend WithEvents tmrPanelEmpleados As System.Windows.Forms.Timer
    Friend WithEvents frLeyenda As System.Windows.Forms.Panel
    Friend WithEvents frCBarras As System.Windows.Forms.Panel
    Friend WithEvents PanelProductos As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnCajaRapida As System.Windows.Forms.Button
    Friend WithEvents frCajaRapida As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnCancelarCRapida As System.Windows.Forms.Button
    Friend WithEvents btnAceptarCRapida As System.Windows.Forms.Button
    Friend WithEvents lblInfoCajaRapida As System.Windows.Forms.Label
    Friend WithEvents fr_separacionH1 As System.Windows.Forms.Panel
    Friend WithEvents fr_separacionV1 As System.Windows.Forms.Panel
    Friend WithEvents fr_separacionH2 As System.Windows.Forms.Panel
    Friend WithEvents btnNomSalon As System.Windows.Forms.Button
    Friend WithEvents fr_separacionH3 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtDescuento As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents frPreTicket As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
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
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents fr_separacionH5 As System.Windows.Forms.Panel
    Friend WithEvents cmdDividirMas As System.Windows.Forms.Button
    Friend WithEvents cmdDividirMenos As System.Windows.Forms.Button
    Friend WithEvents txtDivision As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents tmrMovimientoModificacion As System.Windows.Forms.Timer
    Friend WithEvents lblNigunSalon As System.Windows.Forms.Label
    Friend WithEvents frListaCitas As System.Windows.Forms.Panel
    Friend WithEvents gridCitas As System.Windows.Forms.DataGridView
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents cmdReservas As System.Windows.Forms.Button
    Friend WithEvents tmrListacitas As System.Windows.Forms.Timer
    Friend WithEvents lblFechaReservas As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    ''' <summary>
    ''' Keeping each column as a field lets code address a cell through the column object or its
    ''' Index, rather than a hard-coded position. Reordering columns in the designer then does not
    ''' shift those lookups.
    ''' </summary>
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaReserva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HoraReserva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComensalesReserva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codMesaReserva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumMesaReserva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomSalonReserva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodSalon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clientenombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telefono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Correo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Activa As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the text columns before them, these three are image columns, so a cell's Value is an
    ''' Image rather than text.
    ''' </summary>
    Friend WithEvents WhatsApp As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents EnviarCorreo As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Eliminar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents bt_pedirempleado As btnOnOff
    Friend WithEvents bt_utilizarsalones As btnOnOff
    Friend WithEvents btnComandero As System.Windows.Forms.Button
    Friend WithEvents cmdAyuda As System.Windows.Forms.Button
    ''' <summary>
    ''' Because these item columns are fields, a row's values can be read by column, for example
    ''' row.Cells(precio_unit_item.Index).Value, with no reliance on their order in the grid.
    ''' </summary>
    Friend WithEvents unidades_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndiceMenu As System.Windows.Forms.DataGridViewTextBoxColumn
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
    ''' These are check-box columns: a cell holds True or False, or Nothing or DBNull in a row whose
    ''' cell was never set. A direct conversion to Boolean fails on those empty cases.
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
    Friend WithEvents lblProductosMenu As System.Windows.Forms.Label
    Friend WithEvents cmdCambiarRepartidor As System.Windows.Forms.Button
    Friend WithEvents cmdReservaMesas As System.Windows.Forms.Button
    Friend WithEvents tmrSalvaPantallas As System.Windows.Forms.Timer
    Friend WithEvents frPromoAzure As System.Windows.Forms.Panel
    Friend WithEvents cmdComprarPromo As System.Windows.Forms.Button
    Friend WithEvents lblHoras As System.Windows.Forms.Label
    Friend WithEvents lblDescPromoAzure As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblCodPromo As System.Windows.Forms.Label
    Friend WithEvents tmr_Promo_1 As System.Windows.Forms.Timer
    Friend WithEvents btnActualizarMesas As System.Windows.Forms.Button
    Friend WithEvents tmrResaltoAndroid As System.Windows.Forms.Timer
    Friend WithEvents cmdModoTactil As System.Windows.Forms.Button
    Friend WithEvents cmdModoLista As System.Windows.Forms.Button
    Friend WithEvents PanelTactil_ListaProductos As PanelTactil2017.PanelTactil
    ''' <summary>
    ''' This helper object is Nothing until an instance is assigned, so its members cannot be used
    ''' before then.
    ''' </summary>
    Private utilidadesVB As UtilidadesNet.Utilidades1Net
    ''' <summary>
    ''' Starts at 0 until a sale is set. Declared as Long, it can hold codes beyond the Integer
    ''' range of the table, room and family codes below.
    ''' </summary>
    Private codVentaActual As Long
    Private codMenuElegido As Integer
    ''' <summary>
    ''' Mesaactual, codSalonActual and codFamiliaActual are Integer and start at 0, so a 0 read
    ''' before assignment cannot be told apart from a real code 0.
    ''' </summary>
    Private Mesaactual As Integer 'Se utilizará para la variable mesa y ver si desmarcan una mesa, o la marcan etc...
    Private codSalonActual As Integer
    Private codFamiliaActual As Integer
    'Se utilliza para saber si venimos del botón correspondiente, y seguir la misma serie de pasos
    Dim desdeCoger As Boolean
    ''' <summary>
    ''' Only the counter is private. EstadoEnPromocion and CodPromocion are Public, so other forms
    ''' can read or change the promotion state directly.
    ''' </summary>
    Private contadorPromocion As Integer
    Public EstadoEnPromocion As Boolean
    Public CodPromocion As Integer
    ''' <summary>
    ''' numComensales and numDivision are Integer, while importeDescuento is Double. A division of
    ''' the Double by one of these Integers yields a Double, but dividing by a count still at 0
    ''' gives Infinity or NaN rather than an exception.
    ''' </summary>
    Private numComensales As Integer
    Private importeDescuento As Double
    Private numDivision As Integer
    Private mostrardatosventa As Boolean
    ''' <summary>
    ''' This field, txtActivo and panelActivo hold references to existing controls, not copies.
    ''' Changing a property through them changes the control shown on screen.
    ''' </summary>
    Private txtFocoActual As System.Windows.Forms.TextBox
#Region "Declarción"
    ''' <summary>
    ''' These Public fields can be set by the code that creates the form before it is shown.
    ''' ModoVenta is a plain Integer, so the code that reads it alone decides what each number
    ''' means.
    ''' </summary>
    Public ImprimirFactura As Boolean
    ''' <summary>
    ''' colorFoco and colorCajaTexto are Strings, separate from the Color fields color_foco and
    ''' color_cajatexto declared earlier. Nothing here links the two forms, so setting one leaves
    ''' the other unchanged.
    ''' </summary>
    Public colorFoco As String
    Public colorCajaTexto As String
    Public ModoVenta As Integer
#End Region
    ''' <summary>
    ''' Starts at 0 and, like codVentaActual, is a Long, not an Integer.
    ''' </summary>
    Private numFacturaActual As Long
    ''' <summary>
    ''' The telephone-order flag is Public, while the matching client code and data stay private to
    ''' the form.
    ''' </summary>
    Public bPedidoTelefonico As Boolean
    Private codClienteTelefonico As Integer
    ''' <summary>
    ''' A String array field starts as Nothing, not as an empty array. Reading Length or an element
    ''' before an array is assigned throws NullReferenceException.
    ''' </summary>
    Private datosCliente As String()
    ''' <summary>
    ''' NomMesaVenta is Public, while the matching table and room codes of the sale are private
    ''' Integers that start at 0.
    ''' </summary>
    Public NomMesaVenta As String
    Private codMesaVenta As Integer
    Private codSalonVenta As Integer
    ''' <summary>
    ''' Assigning a new ObjetoPanel to a WithEvents field detaches the handlers bound by Handles
    ''' clauses from the old object and attaches them to the new one. Assigning Nothing unhooks
    ''' them, so the old object stops raising events into this form.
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
    ''' <summary>
    ''' The Boolean fields in this block start as False.
    ''' </summary>
    Private vacaciones As Boolean
    ''' <summary>
    ''' The employee code and name are kept apart, so a change to one must be matched by a change to
    ''' the other.
    ''' </summary>
    Private codEmpleadoActual As Integer
    Private nomEmpleadoActual As String
    Private indiceFilaSel As Integer
    ''' <summary>
    ''' A Long that starts at 0.
    ''' </summary>
    Private codRepartidor As Long
    Friend WithEvents objPanel_empleados_movil As PanelTactil2017.ObjetoPanel
    ''' <summary>
    ''' empSel is typed as Object, so reading its members needs a cast, or late binding when Option
    ''' Strict is Off. nomEmp is a separate Public String that is not tied to it.
    ''' </summary>
    Public empSel As Object
    Public nomEmp As String
    Private txtActivo As System.Windows.Forms.TextBox
    Private panelActivo As System.Windows.Forms.Panel
    ''' <summary>
    ''' Declared with Dim, so private to the form, and it starts as False.
    ''' </summary>
    Dim fecha_cierre As Boolean
    ''' <summary>
    ''' The company detail Strings are all Nothing until assigned. Joining them with &amp; yields
    ''' empty text for an unassigned field, while + or a method call on one can fail.
    ''' </summary>
    Private nomEmpresa As String
    Private cifEmpresa As String
    Private direccionEmpresa As String
    Private poblacionEmpresa As String
    Private codPostalEmpresa As String
    Private provinciaEmpresa As String
    Private telefonoEmpresa As String
    Private correoEmpresa As String
    ''' <summary>
    ''' codTicketAndroid and ultimoPedidoAndroid are Longs that start at 0.
    ''' </summary>
    Private codTicketAndroid As Long
    ''' <summary>
    ''' nomTerminal, rutaImagenes and idiomaActual are Nothing until assigned, so a path built from
    ''' rutaImagenes with &amp; before then starts with empty text.
    ''' </summary>
    Private nomTerminal As String
    Private rutaImagenes As String
    Private idiomaActual As String
    ''' <summary>
    ''' Declared with Dim, so private, and it starts as False.
    ''' </summary>
    Dim EstadoAnterior As Boolean
    ''' <summary>
    ''' A Date field starts at Date.MinValue, midnight on 1 January of year 1, not at today's date.
    ''' </summary>
    Private realFecha As Date
    Private ultimoPedidoAndroid As Long
    ''' <summary>
    ''' The FireSharp client interface is Nothing until a client is built from a FireSharp
    ''' configuration object. Requests through it need a live instance.
    ''' </summary>
    Private clienteFirebase As FireSharp.Interfaces.IFirebaseClient
    ''' <summary>
    ''' Holds the response object returned when a FireSharp event stream is opened. Keeping the
    ''' reference is what lets that stream be cancelled or disposed later, and replacing it without
    ''' doing so leaves the earlier listener running.
    ''' </summary>
    Private respuestaStream As FireSharp.Response.EventStreamResponse
    ''' <summary>
    ''' rutaFirebase is the database path the client works against, and it is Nothing until
    ''' assigned.
    ''' </summary>
    Private rutaFirebase As String
    ''' <summary>
    ''' Starts as False. With the stream response above, it records whether a Firebase listener is
    ''' active.
    ''' </summary>
    Private escuchandoFirebase As Boolean
    ''' <summary>
    ''' contadorResalto is an Integer counter that starts at 0 and is not reset by any declaration.
    ''' </summary>
    Private contadorResalto As Integer
    ''' <summary>
    ''' modoModificacion starts as False.
    ''' </summary>
    Private modoModificacion As Boolean
End Class

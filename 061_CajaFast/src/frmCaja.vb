' Declares the state of a Windows Forms window: the controls it hosts, colour settings, working
' variables and a shared slot that holds an object of the form's own type. The control fields are
' declared WithEvents, so event handlers can attach to them through Handles clauses, and assigning
' a new object to such a field moves those handlers from the old object to the new one. The plain
' fields are set to nothing here, so until other code assigns them they keep their type defaults:
' Nothing for references, strings and arrays, 0 for numbers, False for Booleans and Color.Empty
' for colours. The colour, mode, promotion and printing fields are Public, so any code that holds
' a reference to the form can read or change them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCaja
    Inherits System.Windows.Forms.Form

    '   colores
    Private objColores As UtilidadesNet.ColorearNet ' Es la clase que tiene las propiedades de los colores.
    'medidas de los paneles
    Private medidaPanel1 As Double
    Private medidaPanel2 As Double
    ''' <summary>
    ''' Starts as Nothing rather than an empty string; VB's = operator treats Nothing and "" as
    ''' equal, but calling a member such as Length on Nothing throws.
    ''' </summary>
    Private textoBusqueda As String 'SE USA EN EL MODULO DE LAS BUSQUEDAS DE PRODUCTOS
    ''' <summary>
    ''' Private scratch strings, also Nothing until assigned; because they are fields rather than
    ''' locals, their values persist between calls on the same form.
    ''' </summary>
    Private cadenaAux1 As String
    Private cadenaAux2 As String
    ''' <summary>
    ''' Color is a structure, so assigning this field copies the value, and changing it afterwards
    ''' does not affect any control that was given the earlier value.
    ''' </summary>
    Private colorAux As Color

    ''' <summary>
    ''' These colours default to Color.Empty, whose IsEmpty is True; writing to any of them only
    ''' stores a value, with no repaint or other side effect.
    ''' </summary>
    Public color_padre As Color    ' color del panel superior 
    Public color_resalto As Color   ' color del title	
    Public color_boton As Color    ' color de los botones
    Public color_marcoboton As Color ' color del marco del boton	
    Public color_hijo As Color    ' color del panel inferior	
    Public color_letra As Color    ' color1 de las letras	
    Public color_cajatexto As Color 'color del txt
    Public color_foco As Color    ' color del foco	

    Private cadenaAux3 As String
    ''' <summary>
    ''' Shared, so there is one slot for the whole application domain rather than one per form, and
    ''' it stays Nothing until something inside the class assigns it; Private limits access to
    ''' members of this class.
    ''' </summary>
    Private Shared instancia As frmCaja

    ''' <summary>
    ''' Nothing until a container is created and assigned; components placed in an IContainer are
    ''' disposed together when the container is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, and only while Enabled is True, once
    ''' every Interval milliseconds; handlers can therefore touch the controls below directly.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    ''' <summary>
    ''' Friend makes these control fields reachable from any code in the same assembly, not only
    ''' from inside this form.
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
    ''' <summary>
    ''' Several fields use the PanelTactil2017.PanelTactil type; being WithEvents, their events can
    ''' be bound with Handles clauses like those of the standard controls.
    ''' </summary>
    Friend WithEvents paneltactil_familias As PanelTactil2017.PanelTactil
    Friend WithEvents lbl_Empleado As System.Windows.Forms.Label
    Friend WithEvents panel_salones As System.Windows.Forms.Panel
    Friend WithEvents bt_salir_salones As System.Windows.Forms.Button
    Friend WithEvents Panel_tactil_salones As PanelTactil2017.PanelTactil
    Friend WithEvents lb_nombresalon As System.Windows.Forms.Label
    Friend WithEvents PanelTactilMesas As PanelTactil2017.PanelTactil
    Friend WithEvents lbl_salon As System.Windows.Forms.Label
    Friend WithEvents lbl_mesa As System.Windows.Forms.Label
    Friend WithEvents PanelTactiltercerplato As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilsegundoplato As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilprimerplato As PanelTactil2017.PanelTactil
    Friend WithEvents lbl_familia As System.Windows.Forms.Label
    ''' <summary>
    ''' This grid's columns are also held in the fields declared further down, so code can reach a
    ''' column through its field regardless of the column's current DisplayIndex.
    ''' </summary>
    Friend WithEvents grid_Detalles As System.Windows.Forms.DataGridView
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
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A second timer, subject to the same rules as the first: Tick fires only while Enabled is
    ''' True, and Interval must be greater than zero.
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
    ''' <summary>
    ''' Another UI-thread timer; when several timers are enabled, their Tick handlers never overlap,
    ''' because all of them run on the one message loop.
    ''' </summary>
    Friend WithEvents tmrAndroid As System.Windows.Forms.Timer
    Friend WithEvents btnTablet As System.Windows.Forms.Button
    Friend WithEvents lblCliTelefonico As System.Windows.Forms.Label
    Friend WithEvents btnNuevaReserva As System.Windows.Forms.Button
    Friend WithEvents btnConfirmarReserva As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' The type comes from the application's own Caja_Fast namespace, not from
    ''' System.Windows.Forms.
    ''' </summary>
    Friend WithEvents bt_utilizarsalones As Caja_Fast.btnOnOff
    Friend WithEvents frSubProductos As System.Windows.Forms.Panel
    Friend WithEvents btnOcultarSubProd As System.Windows.Forms.Button
    Friend WithEvents PanelTactilSubProductos As PanelTactil2017.PanelTactil
    Friend WithEvents frModificandoCerrada As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnNuevoCliente As System.Windows.Forms.Button
    Friend WithEvents lblFecha As System.Windows.Forms.TextBox
    Friend WithEvents cmdDiaMas As System.Windows.Forms.Button
    Friend WithEvents cmdDiaMenos As System.Windows.Forms.Button
    Friend WithEvents btnMostrarTodos As System.Windows.Forms.Button
    ''' <summary>
    ''' Each column field refers to the same object that sits in the grid's Columns collection, so a
    ''' property set through the field, such as Visible, changes the displayed column.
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
    ''' A check box cell's Value can still be Nothing in a new row before it is set, so reading it
    ''' as a Boolean needs a guard against Nothing.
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
    Friend WithEvents btnCobroParcial As System.Windows.Forms.Button
    Friend WithEvents bt_opciones_2 As System.Windows.Forms.Button
    Friend WithEvents tmrResaltoPanelMesas As System.Windows.Forms.Timer
    Friend WithEvents frLeyendaPruebaSalon As System.Windows.Forms.Panel
    Friend WithEvents lblTituloDiseñoPrueba As System.Windows.Forms.Label
    Friend WithEvents lblLeyendaSalonPrueba As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' This panel also uses a type from the application's own namespace.
    ''' </summary>
    Friend WithEvents PanelSuelo As Caja_Fast.DblBufferedPanel
    Friend WithEvents btnSinImpresora As System.Windows.Forms.Button
    Friend WithEvents frBarra As System.Windows.Forms.Panel
    Friend WithEvents frLeyendaPedidos As System.Windows.Forms.Panel
    Friend WithEvents btnSalirPedidos As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents frLeyenda As System.Windows.Forms.Panel
    Friend WithEvents panelMesasPedidos As PanelTactil2017.PanelTactil
    Friend WithEvents fr_AltaVenta As System.Windows.Forms.Panel
    Friend WithEvents btnPedidosAbiertos2 As System.Windows.Forms.Button
    Friend WithEvents btnSalirVentas As System.Windows.Forms.Button
    Friend WithEvents lblCajaRapida As System.Windows.Forms.Button
    Friend WithEvents btnCajaRapida As System.Windows.Forms.Button
    ''' <summary>
    ''' Two list boxes kept as separate fields; items added to one are not copied into the other by
    ''' anything declared here.
    ''' </summary>
    Friend WithEvents lstNombres As System.Windows.Forms.ListBox
    Friend WithEvents lstNombresAux As System.Windows.Forms.ListBox
    Friend WithEvents cmdCambiaCamarero As System.Windows.Forms.Button
    Friend WithEvents frDatosCli As System.Windows.Forms.Panel
    Friend WithEvents cmd_continuar As System.Windows.Forms.Button
    Friend WithEvents txtHora As System.Windows.Forms.TextBox
    Friend WithEvents lblHoraCli As System.Windows.Forms.Label
    Friend WithEvents txtNomCli As System.Windows.Forms.TextBox
    Friend WithEvents lblDatoCli As System.Windows.Forms.Label
    Friend WithEvents lblVentaSalon As System.Windows.Forms.Button
    Friend WithEvents btnVentaSalon As System.Windows.Forms.Button
    Friend WithEvents lblDomicilio As System.Windows.Forms.Button
    Friend WithEvents btnDomicilio As System.Windows.Forms.Button
    Friend WithEvents lblTelefonico As System.Windows.Forms.Button
    Friend WithEvents btnTelefonico As System.Windows.Forms.Button
    Friend WithEvents lblLocal As System.Windows.Forms.Button
    Friend WithEvents btnLocal As System.Windows.Forms.Button
    Friend WithEvents lblLlevar As System.Windows.Forms.Button
    Friend WithEvents btnLlevar As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' A large group of generically named buttons follows; a name reveals nothing about a button,
    ''' so its role is fixed by whichever handler is attached to its Click event.
    ''' </summary>
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents btnPedidosAbiertos As System.Windows.Forms.Button
    Friend WithEvents btnNuevaVenta As System.Windows.Forms.Button
    Friend WithEvents frDescuentos As System.Windows.Forms.Panel
    Friend WithEvents btnRegalo As System.Windows.Forms.Button
    Friend WithEvents btnDescuento As System.Windows.Forms.Button
    Friend WithEvents btn2x1 As System.Windows.Forms.Button
    Friend WithEvents btn3x2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Like objColores, this helper object and objComprobaciones are Nothing until assigned, so any
    ''' call on them before that throws.
    ''' </summary>
    Private objUtilidades As UtilidadesNet.Utilidades1Net
    ''' <summary>
    ''' A 64-bit integer starting at 0, wide enough for values beyond Integer's limit of
    ''' 2,147,483,647.
    ''' </summary>
    Private valorAuxLargo As Long
    Private bAux As Boolean
    ''' <summary>
    ''' Holds a reference to one of the form's text boxes, or Nothing, which is the starting value;
    ''' assigning it does not move the input focus.
    ''' </summary>
    Private txtActivo As TextBox
    Private objComprobaciones As UtilidadesNet.ComprobacionesNet
    Private nAux1 As Integer
    ''' <summary>
    ''' The promotion flag and promotion code are independent Public fields, defaulting to False and
    ''' 0; nothing here keeps them consistent, so code that sets one must update the other.
    ''' </summary>
    Public EstadoEnPromocion As Boolean 'vble q recta si el producto se esta vendiendo en promocion o no
    Public CodPromocion As Integer 'vble que guarda el codigo de la promocion q esta activa
    Private nAux2 As Integer
    ''' <summary>
    ''' Being a Double, 0.1 + 0.2 stored here is 0.30000000000000004, so amounts must be rounded
    ''' before they are compared for equality.
    ''' </summary>
    Private importeAux As Double
    Private CodFamiliaBuscada As Integer 'vble para guardar el codigo de la familia a la que corresponde el producto buscado en modo buscador
    ''' <summary>
    ''' Defaults to False, so the form starts in the state where no account is being closed.
    ''' </summary>
    Private bCerrandoCuenta As Boolean 'vble q indica si la cuenta se esta cerrando
    Private txtFoco As TextBox
    Public ImprimirFactura As Boolean 'vble para controlar la impresión de facturas con datos del cliente
    ''' <summary>
    ''' These are strings, separate from the Color fields color_foco and color_cajatexto above;
    ''' setting one pair leaves the other unchanged.
    ''' </summary>
    Public colorFoco As String 'vble para capturar el color foco
    Public colorCajaTexto As String 'vble para capturar el color de los Txt
    ''' <summary>
    ''' Starts at 0, which matches none of the three listed modes, so before the first assignment
    ''' every check against 1, 2 or 3 is False.
    ''' </summary>
    Public ModoVenta As Integer 'vble que nos indica el modo de venta 1=Modo Mesas 2=Modo Barra 3=Modo Buscador 
    ''' <summary>
    ''' A Long defaulting to 0, so a value of 0 cannot be told apart from "never assigned" unless
    ''' that code is kept out of use.
    ''' </summary>
    Private CodMesaPedidoTelefonico As Long 'Es el codigo de la mesa de la que se ha obtenido el pedido telefonico
    ''' <summary>
    ''' Public and False by default; it stays False until set explicitly.
    ''' </summary>
    Public bPedidoTelefonico As Boolean 'Informa si se trata de un pedido telefonico hecho desde la Web de pedidos
    ''' <summary>
    ''' An Integer count starting at 0.
    ''' </summary>
    Private PuntosPromocion As Integer 'para guardar el total de puntos que ofrece la promocion al aplicarla
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing; UBound or indexing throws until it is
    ''' assigned, and a ReDim without Preserve discards any earlier contents.
    ''' </summary>
    Private DatosPedidoWeb() As String 'Variables que guardan datos provienentes de los pedidos efectuados desde la WebApp
    ''' <summary>
    ''' Public string, Nothing until a value is assigned.
    ''' </summary>
    Public NomMesaVenta As String
    ''' <summary>
    ''' Two more scratch integers starting at 0 that keep their values between calls.
    ''' </summary>
    Private nAux3 As Integer
    Private nAux4 As Integer

    ''' <summary>
    ''' These ObjetoPanel fields are WithEvents as well, so replacing one of them moves any
    ''' Handles-bound handlers to the new object.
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
    ''' Another private flag, False until set.
    ''' </summary>
    Private bAux2 As Boolean

End Class

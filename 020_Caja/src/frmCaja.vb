' Declares the instance state of a Windows Forms form class: the controls it hosts, its timers,
' its PanelTactil2017 touch panels and ObjetoPanel objects, the typed columns of the grid_Detalles
' grid, and the private working values that the class's other partial declarations read and write.
' No member here runs code, and each value lives as long as the form instance does, except
' Instancia, which is Shared. Every control field from tmrIdiomas to btnActualizar, and each
' ObjetoPanel field, is declared WithEvents, so handlers elsewhere in the class can bind to them
' with Handles clauses. The Imports let the class use the project libraries, System.Math members,
' Newtonsoft.Json and the FireSharp Firebase client by short name.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports DisenoTicket
Imports System.Drawing.Printing
Imports UtilidadesNet
Imports Impresoras
Imports PanelTactil2017
Imports System.Math
Imports ConexionAndroid
Imports System.Threading
Imports Clientes
Imports FacturacionElectronicaPV
Imports Listados_Principal
Imports ConteoCierreCaja.FacturasPequeñas
Imports GastosRetiradas
Imports Reservas
Imports EnvioMensajes
Imports BotonAyuda
Imports FireSharp.Config
Imports FireSharp.Response
Imports FireSharp.Interfaces
Imports Newtonsoft.Json
Imports Lista_Precios
Imports Permisos
Imports FireSharp


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCaja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as Nothing, so any member call on it before another part of the class assigns a
    ''' ColorearNet instance throws NullReferenceException.
    ''' </summary>
    Dim colorear As UtilidadesNet.ColorearNet
    ''' <summary>
    ''' BaseImponible2 and BImponible3 are separate Doubles that both start at 0.0; nothing here
    ''' links their values.
    ''' </summary>
    Dim BaseImponible2 As Double
    Dim BImponible3 As Double
    Dim ultimaseleccion As String
    ''' <summary>
    ''' Kept as a String, so it starts as Nothing and must be converted before any arithmetic; with
    ''' Option Strict Off, a text such as "12,50" converts by the current culture, so the result
    ''' depends on the machine's decimal separator.
    ''' </summary>
    Dim TotalRecuperado As String
    Dim tIVa_Reducido As String
    ''' <summary>
    ''' Starts as Color.Empty, whose alpha is 0, so painting with it before assignment draws nothing
    ''' visible.
    ''' </summary>
    Dim _ColorAnterior As Color


    ''' <summary>
    ''' One Public statement declares eight Color fields; each starts as Color.Empty until assigned,
    ''' and being Public they can also be set from outside the form.
    ''' </summary>
    Public color_padre, color_resalto, color_boton, color_marcoboton, color_hijo, color_letra, color_cajatexto, color_foco As Color
    Dim _BotonPulsado As String

    ''' <summary>
    ''' Shared, so a single slot serves every instance of the class; it holds Nothing until some
    ''' code assigns an instance to it.
    ''' </summary>
    Private Shared Instancia As Caja.frmCaja

    ''' <summary>
    ''' Container for components that must be disposed together with the form; Nothing until it is
    ''' created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers may touch controls
    ''' directly, but a slow handler blocks the form while it runs.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents panel_caja As System.Windows.Forms.Panel
    Friend WithEvents Paneles_menu As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Lb_sito3 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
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
    ''' Cells of this grid can be read by column name or by index; name-based access survives column
    ''' reordering, index-based access does not.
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
    ''' Like the other Windows Forms timers here, its Tick runs on the UI thread and does not
    ''' overlap with the form's other event handlers.
    ''' </summary>
    Friend WithEvents tmrAndroid As System.Windows.Forms.Timer
    Friend WithEvents btnTablet As System.Windows.Forms.Button
    Friend WithEvents lblCliTelefonico As System.Windows.Forms.Label
    Friend WithEvents btnNuevaReserva As System.Windows.Forms.Button
    Friend WithEvents btnConfirmarReserva As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents bt_utilizarsalones As btnOnOff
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
    ''' Typed column fields; using them, for example row.Cells(codigo_item.Name), ties code to the
    ''' column object rather than to its position.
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
    ''' ProductoDeMenu and Menu_item are checkbox columns whose cell Value can be Nothing for a row
    ''' that was never set, so reads need a conversion that handles Nothing, not a direct cast to
    ''' Boolean.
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
    Friend WithEvents PanelSuelo As DblBufferedPanel
    Friend WithEvents btnSinImpresora As System.Windows.Forms.Button
    Friend WithEvents tmrInactividad As System.Windows.Forms.Timer
    Friend WithEvents btnMostarDiseñoSalon As System.Windows.Forms.Button
    Friend WithEvents btnMostrarModoCaja As System.Windows.Forms.Button
    Friend WithEvents btnAyudaModoCaja As System.Windows.Forms.Button
    Friend WithEvents btnActualizar As System.Windows.Forms.Button

    Dim gu1 As UtilidadesNet.Utilidades1Net
    ''' <summary>
    ''' A Long holds whole numbers only; under Option Strict Off, assigning a Double rounds half to
    ''' even, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim _PrecioUnitPedir As Long
    ''' <summary>
    ''' _PedirCantidad and _CantidadPedida start as False and 0, which stay indistinguishable from a
    ''' real zero quantity unless the flag is checked first.
    ''' </summary>
    Dim _PedirCantidad As Boolean
    Dim _CantidadPedida As Integer
    ''' <summary>
    ''' Public, so other classes can switch promotion state; CodPromocion stays 0 until assigned.
    ''' </summary>
    Public EstadoEnPromocion As Boolean
    Public CodPromocion As Integer
    Dim _CodMenuTemp As Integer
    ''' <summary>
    ''' A running Double total is subject to binary rounding, for example 0.1 + 0.2 gives
    ''' 0.30000000000000004, so comparisons on it need rounding first.
    ''' </summary>
    Dim _TempImporteLineasMenu As Double
    Dim _TieneMas As Integer
    Dim _UsarTecladoExterno As Boolean
    ''' <summary>
    ''' Not declared WithEvents, so no Handles clause can bind to it; events on it need AddHandler,
    ''' and a handler added that way stays attached until RemoveHandler.
    ''' </summary>
    Private tbxTempExterna As System.Windows.Forms.TextBox
    Public ImprimirFactura As Boolean
    ''' <summary>
    ''' String fields independent of the Color fields color_foco and color_cajatexto; the two kinds
    ''' share no storage.
    ''' </summary>
    Public colorFoco As String
    Public colorCajaTexto As String
    ''' <summary>
    ''' Starts at 0 until assigned; being Public, it can be changed from outside the form.
    ''' </summary>
    Public ModoVenta As Integer
    Dim _PrecVersionAMostrar As Long
    Public bPedidoTelefonico As Boolean
    Dim _NumExtras As Integer
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until ReDim; ReDim _DpExtras(3) yields four
    ''' elements, 0 to 3, and _NumExtras is a separate count that nothing here ties to the array's
    ''' Length.
    ''' </summary>
    Dim _DpExtras() As String
    Public NomMesaVenta As String
    ''' <summary>
    ''' _CodSalonActual and _CodMesaActual both start at 0 until assigned.
    ''' </summary>
    Dim _CodSalonActual As Integer
    Dim _CodMesaActual As Integer

    '----------------------NOVEDAD 2017---------------------------------
    Friend WithEvents objPanel_salones As PanelTactil2017.ObjetoPanel
    ''' <summary>
    ''' Together with objPanel_salones, nine ObjetoPanel fields are declared WithEvents; each is
    ''' Nothing until assigned, and assigning a new object moves any Handles-bound handlers to that
    ''' object.
    ''' </summary>
    Friend WithEvents objPanel_mesas As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_familias As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productos As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_subproductos As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productosprimer As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productossegundo As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_productostercer As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_empleados As PanelTactil2017.ObjetoPanel
    ''' <summary>
    ''' TipoNuevoPrecio, TempCantidadNuevoPrecio and _FilaNuevoPrecio start as False, Nothing and 0,
    ''' each until assigned.
    ''' </summary>
    Dim TipoNuevoPrecio As Boolean
    Dim TempCantidadNuevoPrecio As String
    ''' <summary>
    ''' Defaults to 0, which is also the index of a grid's first row, so the value alone cannot
    ''' signal that no row was chosen.
    ''' </summary>
    Dim _FilaNuevoPrecio As Integer

End Class

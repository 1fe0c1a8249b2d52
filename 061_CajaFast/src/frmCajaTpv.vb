' Declares the fields of a designer-maintained Windows Forms form class. These include buttons,
' labels, text boxes, list boxes, plain panels, one data grid with its typed columns, several form
' timers, ten PanelTactil2017 touch panels and nine ObjetoPanel items, followed by private working
' state such as codes, counters, flags, colors, font names and sizes. No methods are declared
' here, so every field starts at its type's default (Nothing, 0, False, Color.Empty,
' DateTime.MinValue) until some other member of the class assigns it. Controls and panel items are
' declared WithEvents so that Handles clauses bind to whatever object the field currently holds.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Threading
Imports ConexionAndroid.Conexion
Imports System.Net.Mail
Imports DisenoTicket.GraphicMap
Imports PanelTactil2017
Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCajaTpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing until assigned, so any member call on it before then throws
    ''' NullReferenceException; it is Private, so only members of this class can set or read it.
    ''' </summary>
    Private _colores As UtilidadesNet.ColorearNet
    ''' <summary>
    ''' Both sizes start at 0. Dividing by either while it is still 0 does not throw, because with
    ''' Double operands 800 / 0 gives PositiveInfinity and 0 / 0 gives NaN, and either result then
    ''' spreads silently through any later arithmetic.
    ''' </summary>
    Dim _ancho_inicial_sin_defecto As Double
    Dim _alto_inicial_sin_defecto As Double
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access that the Private keyword gives
    ''' _colores above; both font family strings are Nothing until assigned, so calling a member
    ''' such as Trim on them first throws.
    ''' </summary>
    Dim _fuente_familia As String
    Dim _fuente_familia_seleccionada As String
    Dim _ruta_fondo_panel As String
    ''' <summary>
    ''' Color is a Structure whose default value is Color.Empty, so IsEmpty is True here until a
    ''' real color is stored.
    ''' </summary>
    Dim _color_fondo As Color
    ''' <summary>
    ''' These color fields are Public, so any code holding a reference to the form can replace them
    ''' at any time. Because Color is a value type, a caller that reads one gets a copy and must
    ''' assign the field again for a change to take effect.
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
    ''' Nothing until assigned, like the other String fields of this class.
    ''' </summary>
    Dim _theme As String
    ''' <summary>
    ''' Shared, so there is a single slot for the whole application rather than one per form object.
    ''' It starts as Nothing, and while it holds a form that form stays reachable for the garbage
    ''' collector even after the form is closed. A closed form reports IsDisposed True and cannot be
    ''' shown again, so any reuse has to check that flag.
    ''' </summary>
    Private Shared Instance As frmCajaTpv
    ''' <summary>
    ''' Typed as IContainer, the holder that the Windows Forms designer conventionally uses for
    ''' non-visual components created with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these fields. Assigning a new object to a
    ''' WithEvents field detaches the handlers from the old object and attaches them to the new one,
    ''' and assigning Nothing detaches them all.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    ''' <summary>
    ''' Paired by name with lblCajaRapida below, which is also a Button rather than a Label.
    ''' </summary>
    Friend WithEvents btnCajaRapida As System.Windows.Forms.Button
    ''' <summary>
    ''' Both list boxes are the standard ListBox type, whose SelectedIndex is -1 when nothing is
    ''' selected, not 0.
    ''' </summary>
    Friend WithEvents lstNombres As System.Windows.Forms.ListBox
    Friend WithEvents lstNombresAux As System.Windows.Forms.ListBox
    Friend WithEvents Button28 As System.Windows.Forms.Button
    ''' <summary>
    ''' A separate control from btnPedidosAbiertos further down, so a Handles clause on one does not
    ''' fire for clicks on the other.
    ''' </summary>
    Friend WithEvents btnPedidosAbiertos2 As System.Windows.Forms.Button
    Friend WithEvents btnSalirVentas As System.Windows.Forms.Button
    ''' <summary>
    ''' Declared as Button despite the lbl prefix, so it raises Click and draws as a button.
    ''' </summary>
    Friend WithEvents lblCajaRapida As System.Windows.Forms.Button
    Friend WithEvents cmdCambiaCamarero As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    ''' <summary>
    ''' A plain Panel. Hiding or disabling it also hides or disables every control placed inside it.
    ''' </summary>
    Friend WithEvents frDatosCli As System.Windows.Forms.Panel
    Friend WithEvents cmd_continuar As System.Windows.Forms.Button
    ''' <summary>
    ''' Text is always a String, so a time typed here has to be parsed, and DateTime.Parse throws
    ''' FormatException on text it cannot read.
    ''' </summary>
    Friend WithEvents txtHora As System.Windows.Forms.TextBox
    Friend WithEvents lblHoraCli As System.Windows.Forms.Label
    Friend WithEvents txtNomCli As System.Windows.Forms.TextBox
    Friend WithEvents lblDatoCli As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    ''' <summary>
    ''' lblVentaSalon, lblDomicilio and lblTelefonico are Buttons as well, each next to a btn field
    ''' with a matching name.
    ''' </summary>
    Friend WithEvents lblVentaSalon As System.Windows.Forms.Button
    Friend WithEvents btnVentaSalon As System.Windows.Forms.Button
    Friend WithEvents lblDomicilio As System.Windows.Forms.Button
    Friend WithEvents btnDomicilio As System.Windows.Forms.Button
    Friend WithEvents lblTelefonico As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    ''' <summary>
    ''' Totals held in text boxes are strings. Arithmetic on them needs a conversion, and CDbl on
    ''' text such as "abc" throws InvalidCastException.
    ''' </summary>
    Friend WithEvents txtTotalBitcoin As System.Windows.Forms.TextBox
    Friend WithEvents btnTelefonico As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txt_totalventa As System.Windows.Forms.TextBox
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
    ''' <summary>
    ''' This is one of the ten PanelTactil2017.PanelTactil fields. Its events are bound to whichever
    ''' PanelTactil instance the field holds when a handler is wired.
    ''' </summary>
    Friend WithEvents panelMesasPedidos As PanelTactil2017.PanelTactil
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread through the message loop, so its
    ''' handler can touch controls directly. A slow handler delays later ticks instead of
    ''' overlapping with them, and the timer does nothing until Enabled is True or Start is called.
    ''' </summary>
    Friend WithEvents tmrAndroid As System.Windows.Forms.Timer
    Friend WithEvents fr_AltaVenta As System.Windows.Forms.Panel
    ''' <summary>
    ''' lblLocal and lblLlevar are Buttons too, paired by name with btnLocal and btnLlevar.
    ''' </summary>
    Friend WithEvents lblLocal As System.Windows.Forms.Button
    Friend WithEvents btnLocal As System.Windows.Forms.Button
    Friend WithEvents lblLlevar As System.Windows.Forms.Button
    Friend WithEvents btnLlevar As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' A plain Panel. Button14 through Button45 below are declared right after it, but the
    ''' declarations alone do not say which container each button sits in.
    ''' </summary>
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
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
    ''' <summary>
    ''' tmrResalto and tmrResaltoPanelMesas are two independent UI timers, each with its own
    ''' Interval and Enabled state. Stopping one leaves the other running.
    ''' </summary>
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents tmrResaltoPanelMesas As System.Windows.Forms.Timer
    Friend WithEvents panel_salones As System.Windows.Forms.Panel
    ''' <summary>
    ''' Its columns are declared further down as separate fields. Cells are reached through rows, by
    ''' column index or Name, and each cell holds an Object value, so values read back need
    ''' converting before arithmetic.
    ''' </summary>
    Friend WithEvents grid_Detalles As System.Windows.Forms.DataGridView
    Friend WithEvents btnConfirmarReserva As System.Windows.Forms.Button
    Friend WithEvents btnNuevaReserva As System.Windows.Forms.Button
    Friend WithEvents lblCliTelefonico As System.Windows.Forms.Label
    Friend WithEvents bt_VisorPedidos As System.Windows.Forms.Button
    Friend WithEvents btnCobroParcial As System.Windows.Forms.Button
    Friend WithEvents frSubProductos As System.Windows.Forms.Panel
    Friend WithEvents btnOcultarSubProd As System.Windows.Forms.Button
    Friend WithEvents PanelTactilSubProductos As PanelTactil2017.PanelTactil
    Friend WithEvents lbl_mesa As System.Windows.Forms.Label
    Friend WithEvents lbl_Empleado As System.Windows.Forms.Label
    Friend WithEvents lb_codigoempleado As System.Windows.Forms.Label
    ''' <summary>
    ''' The digit buttons bt_0 to bt_9 and bt_ce are declared out of numeric order. Handlers
    ''' therefore have to refer to them by field or by Text, not by declaration position.
    ''' </summary>
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    ''' <summary>
    ''' Only a Button is declared here. No printer state lives in this field itself.
    ''' </summary>
    Friend WithEvents btnSinImpresora As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents btnPedidosAbiertos As System.Windows.Forms.Button
    Friend WithEvents btnNuevaVenta As System.Windows.Forms.Button
    Friend WithEvents frSimbolo As System.Windows.Forms.Panel
    Friend WithEvents lblSimbolo As System.Windows.Forms.Label
    Friend WithEvents cmdOtro As System.Windows.Forms.Button
    Friend WithEvents cmdBitcoin As System.Windows.Forms.Button
    Friend WithEvents btnPedidoTelefonico As System.Windows.Forms.Button
    Friend WithEvents lbl_familia As System.Windows.Forms.Label
    Friend WithEvents lb_titulofamilias As System.Windows.Forms.Label
    ''' <summary>
    ''' Paneltactil_productos, paneltactil_familias, Panel_tactil_salones, PanelTactilMesas and the
    ''' three plate panels use differing capitalisation. Visual Basic identifiers are
    ''' case-insensitive, but each spelling is still a distinct name.
    ''' </summary>
    Friend WithEvents Paneltactil_productos As PanelTactil2017.PanelTactil
    Friend WithEvents lbl_salon As System.Windows.Forms.Label
    Friend WithEvents btnNroEnvios As System.Windows.Forms.Button
    Friend WithEvents btnJuntarCuentas As System.Windows.Forms.Button
    ''' <summary>
    ''' Another UI-thread timer, independent of the others; its Tick handler runs only while it is
    ''' enabled.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents panel_caja As System.Windows.Forms.Panel
    Friend WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents panel_grid As System.Windows.Forms.Panel
    ''' <summary>
    ''' frDescuentos is a Panel, and btnRegalo, btnDescuento, btn2x1 and btn3x2 are plain Buttons
    ''' declared after it. Which of them it contains is set by layout code, not by these
    ''' declarations.
    ''' </summary>
    Friend WithEvents frDescuentos As System.Windows.Forms.Panel
    Friend WithEvents btnRegalo As System.Windows.Forms.Button
    Friend WithEvents btnDescuento As System.Windows.Forms.Button
    Friend WithEvents btn2x1 As System.Windows.Forms.Button
    Friend WithEvents btn3x2 As System.Windows.Forms.Button
    Friend WithEvents frModificandoCerrada As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel_datos_venta As System.Windows.Forms.Panel
    Friend WithEvents lblHoraIncio As System.Windows.Forms.Label
    Friend WithEvents LblNumFacturaInfo As System.Windows.Forms.Label
    Friend WithEvents btnVerSalones As System.Windows.Forms.Button
    Friend WithEvents btnVerEmpleados As System.Windows.Forms.Button
    Friend WithEvents lblNomProd As System.Windows.Forms.Label
    Friend WithEvents Paneles_menu As System.Windows.Forms.Panel
    Friend WithEvents PanelTactiltercerplato As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilsegundoplato As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilprimerplato As PanelTactil2017.PanelTactil
    Friend WithEvents lblNivel3 As System.Windows.Forms.Label
    Friend WithEvents lblNivel1 As System.Windows.Forms.Label
    Friend WithEvents Lb_sito3 As System.Windows.Forms.Label
    Friend WithEvents lblNivel2 As System.Windows.Forms.Label
    Friend WithEvents lb_sto2 As System.Windows.Forms.Label
    Friend WithEvents lb_sto1 As System.Windows.Forms.Label
    Friend WithEvents sto_panelproductos As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Text arrives as a String, so a leading-zero code such as 0012 keeps its zeros only if it is
    ''' never converted to a number.
    ''' </summary>
    Friend WithEvents txt_codigobarras As System.Windows.Forms.TextBox
    Friend WithEvents PicBuscarProd As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    ''' <summary>
    ''' cmdDolar and cmdEuro are two separate Buttons, so each one needs its own handler or a shared
    ''' Handles list naming both.
    ''' </summary>
    Friend WithEvents cmdDolar As System.Windows.Forms.Button
    Friend WithEvents cmdEuro As System.Windows.Forms.Button
    Friend WithEvents lb_total As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Distinct from bt_Opciones2 declared later; each has its own Click event.
    ''' </summary>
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
    Friend WithEvents panelfondoSalones As System.Windows.Forms.Panel
    ''' <summary>
    ''' Typed as DblBufferedPanel rather than the standard Panel, so members that type adds are
    ''' reachable only through this field's declared type.
    ''' </summary>
    Friend WithEvents PanelSuelo As DblBufferedPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lb_nombresalon As System.Windows.Forms.Label
    Friend WithEvents Panel_tactil_salones As PanelTactil2017.PanelTactil
    Friend WithEvents btnNuevoCliente As System.Windows.Forms.Button
    Friend WithEvents lblDiseñoPanel As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelTactilMesas As PanelTactil2017.PanelTactil
    Friend WithEvents btnOtroTerm As System.Windows.Forms.Button
    Friend WithEvents btnLibre As System.Windows.Forms.Button
    Friend WithEvents btnReservada As System.Windows.Forms.Button
    Friend WithEvents btnOcupada As System.Windows.Forms.Button
    Friend WithEvents btnMostrarDiseñoPanel As System.Windows.Forms.Button
    Friend WithEvents lblNomSalon As System.Windows.Forms.Label
    Friend WithEvents frPanelPromo As System.Windows.Forms.Panel
    Friend WithEvents cmdConfPromos As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Distinct from tmr_Promo_1 declared later, so each promotion timer has to be started and
    ''' stopped separately.
    ''' </summary>
    Friend WithEvents tmrPromo As System.Windows.Forms.Timer
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents fr_separacion_H1 As System.Windows.Forms.Panel
    Friend WithEvents Lblutilizarsalones As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' A UI timer like the others, serviced on the message loop, so its Tick never runs while
    ''' another handler on the UI thread is still busy.
    ''' </summary>
    Friend WithEvents tmrMovimientoModificacion As System.Windows.Forms.Timer
    Friend WithEvents btnTablet As System.Windows.Forms.Button
    Friend WithEvents btnActualizar As System.Windows.Forms.Button
    Friend WithEvents frPreTicket As System.Windows.Forms.Panel
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents cmdDividirMas As System.Windows.Forms.Button
    Friend WithEvents cmdDividirMenos As System.Windows.Forms.Button
    ''' <summary>
    ''' txtDivision and txtDescuento hold text. A numeric use needs conversion, and dividing by a
    ''' converted 0 behaves like the Double case above when the operands are Double.
    ''' </summary>
    Friend WithEvents txtDivision As System.Windows.Forms.TextBox
    Friend WithEvents fr_separacionH5 As System.Windows.Forms.Panel
    Friend WithEvents txtDescuento As System.Windows.Forms.TextBox
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button55 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Button60 As System.Windows.Forms.Button
    Friend WithEvents Button61 As System.Windows.Forms.Button
    Friend WithEvents Button62 As System.Windows.Forms.Button
    Friend WithEvents Button63 As System.Windows.Forms.Button
    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents Button65 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button66 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblNigunSalon As System.Windows.Forms.Label
    ''' <summary>
    ''' A third highlight timer, separate from tmrResalto and tmrResaltoPanelMesas.
    ''' </summary>
    Friend WithEvents tmrResaltoPreticket As System.Windows.Forms.Timer
    Friend WithEvents frRepartidorPreticket As System.Windows.Forms.Panel
    Friend WithEvents lblNomEmpledo As System.Windows.Forms.Label
    Friend WithEvents panelEmpleados As PanelTactil2017.PanelTactil
    Friend WithEvents Lb_empleados As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnSalirRepartidor As System.Windows.Forms.Button
    Friend WithEvents btnMasRepartidor As System.Windows.Forms.Button
    Friend WithEvents btnMenosRepartidor As System.Windows.Forms.Button
    ''' <summary>
    ''' txtDivisionRepartidor and txtDescuentoRepartidor mirror txtDivision and txtDescuento but are
    ''' different TextBox objects, so a value typed in one never appears in the other unless code
    ''' copies it.
    ''' </summary>
    Friend WithEvents txtDivisionRepartidor As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtDescuentoRepartidor As System.Windows.Forms.TextBox
    Friend WithEvents Button70 As System.Windows.Forms.Button
    Friend WithEvents Button71 As System.Windows.Forms.Button
    Friend WithEvents Button72 As System.Windows.Forms.Button
    Friend WithEvents Button73 As System.Windows.Forms.Button
    Friend WithEvents Button74 As System.Windows.Forms.Button
    Friend WithEvents Button75 As System.Windows.Forms.Button
    Friend WithEvents Button76 As System.Windows.Forms.Button
    Friend WithEvents Button77 As System.Windows.Forms.Button
    Friend WithEvents Button78 As System.Windows.Forms.Button
    Friend WithEvents Button79 As System.Windows.Forms.Button
    Friend WithEvents Button80 As System.Windows.Forms.Button
    Friend WithEvents btnAceptarRepartidor As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Button82 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' A multi-line observation, if allowed by its properties, comes back in Text with line breaks
    ''' embedded as ordinary characters.
    ''' </summary>
    Friend WithEvents txtObservacionPedido As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button67 As System.Windows.Forms.Button
    Friend WithEvents Button68 As System.Windows.Forms.Button
    Friend WithEvents Button69 As System.Windows.Forms.Button
    Friend WithEvents Button81 As System.Windows.Forms.Button
    Friend WithEvents Button83 As System.Windows.Forms.Button
    Friend WithEvents Button84 As System.Windows.Forms.Button
    Friend WithEvents Button85 As System.Windows.Forms.Button
    Friend WithEvents Button86 As System.Windows.Forms.Button
    Friend WithEvents Button87 As System.Windows.Forms.Button
    Friend WithEvents Button88 As System.Windows.Forms.Button
    Friend WithEvents Button89 As System.Windows.Forms.Button
    Friend WithEvents Button90 As System.Windows.Forms.Button
    Friend WithEvents Button91 As System.Windows.Forms.Button
    Friend WithEvents Button92 As System.Windows.Forms.Button
    Friend WithEvents Button93 As System.Windows.Forms.Button
    Friend WithEvents Button94 As System.Windows.Forms.Button
    Friend WithEvents Button95 As System.Windows.Forms.Button
    Friend WithEvents Button96 As System.Windows.Forms.Button
    Friend WithEvents Button97 As System.Windows.Forms.Button
    Friend WithEvents Button98 As System.Windows.Forms.Button
    Friend WithEvents Button99 As System.Windows.Forms.Button
    Friend WithEvents Button100 As System.Windows.Forms.Button
    Friend WithEvents Button101 As System.Windows.Forms.Button
    Friend WithEvents Button102 As System.Windows.Forms.Button
    Friend WithEvents Button103 As System.Windows.Forms.Button
    Friend WithEvents Button104 As System.Windows.Forms.Button
    Friend WithEvents Button105 As System.Windows.Forms.Button
    Friend WithEvents Button106 As System.Windows.Forms.Button
    Friend WithEvents Button107 As System.Windows.Forms.Button
    Friend WithEvents Button108 As System.Windows.Forms.Button
    Friend WithEvents Button109 As System.Windows.Forms.Button
    Friend WithEvents Button110 As System.Windows.Forms.Button
    Friend WithEvents Button111 As System.Windows.Forms.Button
    Friend WithEvents Button112 As System.Windows.Forms.Button
    Friend WithEvents Button113 As System.Windows.Forms.Button
    Friend WithEvents Button114 As System.Windows.Forms.Button
    Friend WithEvents Button115 As System.Windows.Forms.Button
    Friend WithEvents Button116 As System.Windows.Forms.Button
    Friend WithEvents Button117 As System.Windows.Forms.Button
    Friend WithEvents Button118 As System.Windows.Forms.Button
    Friend WithEvents Button119 As System.Windows.Forms.Button
    Friend WithEvents Button120 As System.Windows.Forms.Button
    Friend WithEvents Button121 As System.Windows.Forms.Button
    Friend WithEvents Button122 As System.Windows.Forms.Button
    ''' <summary>
    ''' Typed as btnOnOff, so its events and state are those of that type, not of Button.
    ''' </summary>
    Friend WithEvents BtnOnOffCajaRapida As btnOnOff
    ''' <summary>
    ''' These fields reference DataGridViewTextBoxColumn objects. Their Name and order in the grid
    ''' decide how cells are addressed, and reordering columns changes numeric indexes but not
    ''' lookups by Name.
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
    ''' ProductoDeMenu and Menu_item are check-box columns. Their cells can hold Nothing or DBNull
    ''' on new rows as well as True or False, so reading them as Boolean needs a guard.
    ''' </summary>
    Friend WithEvents ProductoDeMenu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents indice_item As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike its neighbours this column has no WithEvents, so no Handles clause can name it.
    ''' Assigning a new column to the field wires no events.
    ''' </summary>
    Friend CodProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrimeroSegundo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bt_Opciones2 As System.Windows.Forms.Button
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
    ''' <summary>
    ''' A second promotion timer, distinct from tmrPromo.
    ''' </summary>
    Friend WithEvents tmr_Promo_1 As System.Windows.Forms.Timer
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents btnHistorico As System.Windows.Forms.Button

    ''' <summary>
    ''' Nothing until assigned, like _colores and _comprobaciones, so calls through it before
    ''' assignment throw NullReferenceException.
    ''' </summary>
    Dim _utilidades As UtilidadesNet.Utilidades1Net
    ''' <summary>
    ''' A Long, so it holds values past Integer.MaxValue (2,147,483,647). Copying it into an Integer
    ''' field such as _codFamilia throws OverflowException once it exceeds that.
    ''' </summary>
    Dim _codigoActual As Long
    ''' <summary>
    ''' False by default. A Boolean guard like this is only effective if each path that sets it True
    ''' also resets it to False, including exit paths after exceptions.
    ''' </summary>
    Dim _cargando As Boolean
    ''' <summary>
    ''' This field and _cajaTextoFoco below only hold references to existing text boxes. Assigning
    ''' them neither moves keyboard focus nor copies any text.
    ''' </summary>
    Dim _cajaTextoActiva As System.Windows.Forms.TextBox
    Dim _comprobaciones As UtilidadesNet.ComprobacionesNet
    ''' <summary>
    ''' Defaults to 0, which is also the first valid index in a list or grid, so the default cannot
    ''' signal "nothing selected" the way -1 does for ListBox.SelectedIndex.
    ''' </summary>
    Dim _indiceSeleccionado As Integer
    ''' <summary>
    ''' EstadoEnPromocion and CodPromocion are Public, so any code with a reference to the form can
    ''' change them between the form's own reads.
    ''' </summary>
    Public EstadoEnPromocion As Boolean
    Public CodPromocion As Integer
    ''' <summary>
    ''' 0 until assigned, with no separate flag to tell "no employee" from a real code 0.
    ''' </summary>
    Dim _codEmpleadoActual As Integer
    ''' <summary>
    ''' A Double, so binary rounding applies. For example, 0.1 + 0.2 = 0.3 is False, so comparisons
    ''' of quantities built from fractions need a tolerance or rounding.
    ''' </summary>
    Dim _cantidad As Double
    ''' <summary>
    ''' Defaults to 0. On an empty grid Rows(0) throws ArgumentOutOfRangeException, so indexing with
    ''' this value requires RowCount to be greater than it.
    ''' </summary>
    Dim _filaActual As Integer
    ''' <summary>
    ''' False by default, like _cargando, and only meaningful while other members keep it in step
    ''' with the operation it tracks.
    ''' </summary>
    Dim _modificando As Boolean
    Dim _cajaTextoFoco As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Public and False until some caller sets it.
    ''' </summary>
    Public ImprimirFactura As Boolean
    ''' <summary>
    ''' These Public String color fields sit beside the Color fields color_foco and color_cajatexto.
    ''' They are separate storage, so updating one kind does not change the other.
    ''' </summary>
    Public colorFoco As String
    Public colorCajaTexto As String
    ''' <summary>
    ''' A Long, like _codigoActual and _codMesa, so it tolerates values beyond the Integer range.
    ''' </summary>
    Dim _numFactura As Long
    ''' <summary>
    ''' Public, with a b prefix for a Boolean field, and False until assigned.
    ''' </summary>
    Public bPedidoTelefonico As Boolean
    Dim _numComensales As Integer
    ''' <summary>
    ''' The array is Nothing until assigned, so indexing it or reading Length first throws
    ''' NullReferenceException. After assignment, indexes run from 0 to Length - 1.
    ''' </summary>
    Dim _datosMesa As String()
    ''' <summary>
    ''' Public and Nothing until assigned, so string members called on it before then throw.
    ''' </summary>
    Public NomMesaVenta As String
    Dim _nomSalon As String
    ''' <summary>
    ''' _codSalon and _codFamilia are Integer, while _codMesa is Long. Moving a value from the Long
    ''' field into an Integer one overflows above 2,147,483,647.
    ''' </summary>
    Dim _codSalon As Integer
    Dim _codMesa As Long
    Dim _codFamilia As Integer
    Dim _codProducto As Integer
    ''' <summary>
    ''' Nine ObjetoPanel fields are declared WithEvents, so handlers follow the object each field
    ''' holds. Replacing one re-points its handlers to the new item.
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
    ''' False until set, like the other Boolean flags of this class.
    ''' </summary>
    Dim _panelMovido As Boolean
    ''' <summary>
    ''' Holds a reference to one of the existing panels, or Nothing. Assigning it neither shows nor
    ''' hides anything by itself.
    ''' </summary>
    Dim _panelActivo As System.Windows.Forms.Panel
    Dim _resaltado As Boolean
    ''' <summary>
    ''' Public List(Of Object), Nothing until created. Items come back typed as Object and need
    ''' casting, and any caller with a form reference can add to it or clear it.
    ''' </summary>
    Public Valor As System.Collections.Generic.List(Of Object)
    Dim _promoMostrada As Boolean
    ''' <summary>
    ''' Defaults to DateTime.MinValue. Subtracting that default from DateTime.Now gives an enormous
    ''' TimeSpan rather than an error, so elapsed-time math needs this field assigned first.
    ''' </summary>
    Dim _horaInicio As DateTime
    ''' <summary>
    ''' A Long starting at 0. A time difference computed against 0 covers everything since whatever
    ''' zero point the stored values count from.
    ''' </summary>
    Dim _ultimaActualizacion As Long

End Class

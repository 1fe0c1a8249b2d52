' Declares the fields and child controls of a Windows Forms window that inherits Form; this part
' holds only state and no logic. Because the class is Partial, its Private fields (the connection,
' utility helper, zoom flags, drag-and-click tracking and cost values) are shared with every other
' part of frm_Caja, and the Friend WithEvents controls can be reached from the whole assembly.
' WithEvents lets methods declared with Handles bind to these controls, and reassigning any such
' field moves those handlers to the new object. The Shared frm_Instance slot exists once per
' class, not once per window. Until assigned, every reference field here is Nothing, every Boolean
' is False and every number is zero.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level Dim is Private, and the flag starts False for each new window; as a plain
    ''' Boolean it only means something if each place that adds the handler both checks and sets it.
    ''' </summary>
    Dim m_EventHandlerAdded As Boolean
    ''' <summary>
    ''' Starts as Nothing; any member access on conn before it is assigned raises a
    ''' NullReferenceException, so code that reads it must run after the assignment.
    ''' </summary>
    Private conn As Conexion
    Private Utilidades1 As Utilidades.Utilidades1


    ''' <summary>
    ''' Starts as Nothing rather than an empty string; VB's = operator treats Nothing and "" alike,
    ''' but calling .Length or other instance members on Nothing throws.
    ''' </summary>
    Dim Observaciones As String
    ''' <summary>
    ''' Holds a form object that is separate from the fr_UltimaVenta panel declared below; VB
    ''' identifiers ignore case, so a rename must not clash with that panel or with the
    ''' frmUltimaVenta type.
    ''' </summary>
    Dim Frm_UltimaVenta As frmUltimaVenta
    ''' <summary>
    ''' Holds only a reference to a Panel, so assigning it neither moves that panel to another
    ''' parent nor disposes it.
    ''' </summary>
    Private panelPropietario As Panel
    '/********ZOOM INICIO**********/*
    Private ZoomDirigido_ As Boolean
    ''' <summary>
    ''' Both zoom flags start False and panelZoom_ starts Nothing; setting the flags does not set
    ''' the panel, so a True ZoomActivo_ does not prove that panelZoom_ is assigned.
    ''' </summary>
    Private ZoomActivo_ As Boolean
    Private panelZoom_ As Panel
    '/********ZOOM FIN**********/*

    Friend WithEvents objPanel_Empleado As PanelTactil.ObjetoPanel
    ''' <summary>
    ''' When objPanel_Empleado, objpanel_Secc or objpanel_Item is reassigned, handlers declared with
    ''' Handles on that field detach from the old object and attach to the new one; assigning
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Item As PanelTactil.ObjetoPanel

    ''' <summary>
    ''' A BindingSource sits between a data source and the bound controls, so a grid bound through
    ''' it reflects changes to its DataSource, Filter or Sort without rebinding.
    ''' </summary>
    Private bindingSource1 As BindingSource
    ''' <summary>
    ''' Defaults to 0, which is also the first valid row index, so 0 alone cannot mean that no row
    ''' was pressed; a DataGridView hit test reports -1 for points outside any row.
    ''' </summary>
    Private rowIndexFromMouseDown As Integer
    Dim c_pepito As Boolean
    ''' <summary>
    ''' arrastrando and soltado are independent flags that both start False, so any combination of
    ''' the two can occur and neither one excludes the other.
    ''' </summary>
    Private arrastrando As Boolean
    Private soltado As Boolean
    ''' <summary>
    ''' fechaUltimoClick defaults to DateTime.MinValue, so the first elapsed time measured against
    ''' it is huge rather than zero; ticksUltimoClick starts at 0 and counts 100-nanosecond ticks,
    ''' so a gap of 5,000,000 ticks is 500 milliseconds.
    ''' </summary>
    Private fechaUltimoClick As DateTime
    Private ticksUltimoClick As Long
    ''' <summary>
    ''' Both start at 0.0 for each window; any Double division by coste_producto while it is still
    ''' zero yields Infinity or NaN instead of raising an error.
    ''' </summary>
    Dim coste_producto As Double
    Dim MargenComercial_producto As Double


    Private b_Color As Utilidades.Colorear
    ''' <summary>
    ''' Shared means one slot for the whole class, not one per window, so a form it references stays
    ''' reachable and is not collected until the field is replaced or set to Nothing.
    ''' </summary>
    Private Shared frm_Instance As frm_Caja

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, and only while Enabled, so handlers can
    ''' update lblHora and other controls directly; a slow Tick handler freezes the window and
    ''' delays every other timer declared here.
    ''' </summary>
    Friend WithEvents tmrHora As System.Windows.Forms.Timer
    Friend WithEvents fr_Hijo As System.Windows.Forms.Panel
    Friend WithEvents txtnomCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A ListBox reports SelectedIndex -1 when nothing is selected, so code indexing into its items
    ''' has to check for that first.
    ''' </summary>
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Despite the fr_ prefix used for panels such as fr_Hijo and fr_cabecera, fr_Zoom1 to fr_Zoom4
    ''' are Buttons, so they raise Click and hold no child controls.
    ''' </summary>
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    ''' <summary>
    ''' While AllowUserToAddRows is True, a DataGridView keeps an extra blank row at the end, so
    ''' Rows.Count is one higher than the number of data rows.
    ''' </summary>
    Friend WithEvents grid_Detalles As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmd_CambioEmpleado As System.Windows.Forms.Button
    Friend WithEvents cmd_VentasActivas As System.Windows.Forms.Button
    Friend WithEvents cmdNuevaVenta As System.Windows.Forms.Button
    ''' <summary>
    ''' DateTimePicker.Value carries a time of day as well as a date, so matching on the day alone
    ''' needs .Date on both sides; the same applies to dtpdesdeTop.
    ''' </summary>
    Friend WithEvents dtpFechaVenta As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblHora As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionV As System.Windows.Forms.Panel
    Friend WithEvents lblUltimaFactura As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents fr_ItemsTactil As System.Windows.Forms.Panel
    Friend WithEvents cmdFamilias As System.Windows.Forms.Button
    Friend WithEvents cmdPack As System.Windows.Forms.Button
    Friend WithEvents cmdServicios As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents cmdProductos As System.Windows.Forms.Button
    ''' <summary>
    ''' Named with a label prefix but declared as a Button, so it raises Click and takes focus like
    ''' the cmd buttons.
    ''' </summary>
    Friend WithEvents lbl_Vista As System.Windows.Forms.Button
    ''' <summary>
    ''' Text is a String; an amount typed here must be parsed, and an empty or non-numeric entry
    ''' makes Double.Parse or CDbl throw.
    ''' </summary>
    Friend WithEvents CajaText_Pago As System.Windows.Forms.TextBox
    Friend WithEvents cmdNuevoCliente As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents imgEmp As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents gridInfoTactil As System.Windows.Forms.DataGridView
    Friend WithEvents frBusquedas As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ct_buscar_n As System.Windows.Forms.TextBox
    Friend WithEvents ct_buscar_c As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Empleado As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tmrEmpleado As System.Windows.Forms.Timer
    Friend WithEvents fr_ImagenEmp As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblInfoSeccion As System.Windows.Forms.Label
    Friend WithEvents PanelItems As PanelTactil.PanelTactil
    Friend WithEvents lblDescItem As System.Windows.Forms.Label
    Friend WithEvents fr_ItemsClasica As System.Windows.Forms.Panel
    Friend WithEvents gridItems As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents frGridTactil As System.Windows.Forms.Panel
    Friend WithEvents cmdGenPresupuesto As System.Windows.Forms.Button
    Friend WithEvents cmdDescuentoXPorcentaje As System.Windows.Forms.Button
    Friend WithEvents cmdDescuentoXImporte As System.Windows.Forms.Button
    Friend WithEvents frCliente As System.Windows.Forms.Panel
    Friend WithEvents frObservaciones As System.Windows.Forms.Panel
    Friend WithEvents cmdNuevaObservacion As System.Windows.Forms.Button
    Friend WithEvents cmdModificarObservacion As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the lb prefix this is a DataGridView, not a ListBox: rows are reached through Rows
    ''' and CurrentRow, and it has no Items or SelectedIndex.
    ''' </summary>
    Friend WithEvents lb_Observaciones As System.Windows.Forms.DataGridView
    Friend WithEvents cmdTerminarVentaCliente As System.Windows.Forms.Button
    Friend WithEvents cmdHistorialClinico As System.Windows.Forms.Button
    Friend WithEvents cmd_Consumo As System.Windows.Forms.Button
    Friend WithEvents cmd_Observaciones As System.Windows.Forms.Button
    Friend WithEvents frModObsCaja As System.Windows.Forms.Panel
    Friend WithEvents frModObs As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelarMod As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarMod As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtobs As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents gridConsumo As System.Windows.Forms.DataGridView
    Friend WithEvents cmdTerminarVenta As System.Windows.Forms.Button
    Friend WithEvents frTop As System.Windows.Forms.Panel
    Friend WithEvents lblTopInfoServ As System.Windows.Forms.Label
    Friend WithEvents dtpdesdeTop As System.Windows.Forms.DateTimePicker
    Friend WithEvents gridTops As System.Windows.Forms.DataGridView
    Friend WithEvents cmdActualizarTop As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents frInfoConsumos As System.Windows.Forms.Panel
    Friend WithEvents cmdConsumoPackServ As System.Windows.Forms.Button
    Friend WithEvents cmdConsumoPackSpa As System.Windows.Forms.Button
    Friend WithEvents cmdConsumoBonos As System.Windows.Forms.Button
    Friend WithEvents tmrMovInfoConsumo As System.Windows.Forms.Timer
    Friend WithEvents tmrParpadeoInfoConsumos As System.Windows.Forms.Timer
    Friend WithEvents CodigoInfo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreInfo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StockInfo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioInfo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoInfo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidadesTop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombretop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigotop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdVerFichaCliente As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents panelSecciones As PanelTactil.PanelTactil
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents tmrParpadeoTerminarVenta As System.Windows.Forms.Timer
    Friend WithEvents fr_UltimaVenta As System.Windows.Forms.Panel
    Friend WithEvents lblFormaPago As System.Windows.Forms.Label
    ''' <summary>
    ''' txtCambio, txtEntrega and txtTotal store their amounts as text, so any arithmetic between
    ''' them has to parse each Text first.
    ''' </summary>
    Friend WithEvents txtCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtEntrega As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents SeparacionH5 As System.Windows.Forms.Panel
    Friend WithEvents frDescuento As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblDescuento As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmdAyudaHtml As System.Windows.Forms.Button
    Friend WithEvents cmdTarjetaRegalo As System.Windows.Forms.Button
    Friend WithEvents lblinfoTarjetaRegalo As System.Windows.Forms.Label
    Friend WithEvents btnObsPieTRegalo As System.Windows.Forms.Button
    Friend WithEvents tmrMovimientoItem As System.Windows.Forms.Timer
    Friend WithEvents lblMovimiento As System.Windows.Forms.Label
    Friend WithEvents cmdImpTicketRegalo As System.Windows.Forms.Button
    Friend WithEvents cmdOcultaDinDep As System.Windows.Forms.Button
    Friend WithEvents frNuevoProducto As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtTotalArticulos As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad_item As System.Windows.Forms.TextBox
    Friend WithEvents txtnombre_item As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmdReimprimir As System.Windows.Forms.Button
    Friend WithEvents frSinConexion As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents tmrSinConexion As System.Windows.Forms.Timer
    Friend WithEvents cmdAyuda As BotonAyuda.BotonAyuda
    ''' <summary>
    ''' The columns from codigo_item to MargenComercial_Item can be addressed by name or by index;
    ''' reordering them changes their Index values, so code that uses numeric indexes has to change
    ''' with them.
    ''' </summary>
    Friend WithEvents codigo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box cell's Value is an Object that may be Nothing before it is first set, or
    ''' DBNull.Value when bound; CBool turns Nothing into False but throws on DBNull. The same holds
    ''' for the other check box columns.
    ''' </summary>
    Friend WithEvents borrar_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ProductoDeMenu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tipoimpuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo_venta_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tienda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_2_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_2_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents presupuesto_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents indice_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumFacturaPack_Consumo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Coste_item and MargenComercial_Item are grid columns, separate from the coste_producto and
    ''' MargenComercial_producto fields; values pass between them only by explicit assignment.
    ''' </summary>
    Friend WithEvents Coste_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MargenComercial_Item As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Several identifiers differ from nearby ones only by a suffix (codigo and codigo_item, Coste
    ''' and Coste_item, impuesto_2 and impuesto_2_item); since VB ignores case, a rename that drops
    ''' a suffix fails to compile on the duplicate.
    ''' </summary>
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreserv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precioserv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codclienteItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents imagen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents color As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Coste As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MargenComercial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents frPromoAzure As System.Windows.Forms.Panel
    Friend WithEvents cmdComprarPromo As System.Windows.Forms.Button
    Friend WithEvents lblHoras As System.Windows.Forms.Label
    Friend WithEvents lblDescPromoAzure As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblCodPromo As System.Windows.Forms.Label
    Friend WithEvents tmr_Promo_1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' These text columns hold cell values typed as Object, so columns holding numbers need
    ''' conversion, and a DBNull.Value from a bound source makes CDbl throw.
    ''' </summary>
    Friend WithEvents numFac As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumAbono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechaConsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents itemconsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents empleadoconsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precioconsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents caracteristicaventa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo_venta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LocucionVoz1 As LocucionVoz.LocucionVoz
    Friend WithEvents cmdAsistenteIA As System.Windows.Forms.Button
    ''' <summary>
    ''' A PictureBox shows whatever Image is assigned to it, and assigning a new Image does not
    ''' dispose the previous one.
    ''' </summary>
    Friend WithEvents picInfoTB As System.Windows.Forms.PictureBox

End Class

' Declares the fields of a designer-generated Windows Forms form, a partial class whose layout
' code lives elsewhere in the class. The controls come in two parallel sets: labels for invoice
' number, table, room and employee beside GridDetalles, and matching fields ending in Two beside
' GridDetallesTwo, with 26 column fields for each grid that pair by name. Two total text boxes,
' three buttons and three panels complete the controls, and a ColorearNet instance plus five
' Integer and String fields hold form state.
Imports UtilidadesNet
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCobroParcial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A ColorearNet field; it stays Nothing until the class assigns it, so code that uses it must
    ''' run after that assignment.
    ''' </summary>
    Private Colorear As ColorearNet

    ''' <summary>
    ''' Two Integer fields start at 0 and three String fields start at Nothing until the class sets
    ''' them.
    ''' </summary>
    Private IntValue1 As Integer
    Private IntValue2 As Integer
    Private TextValue1 As String
    Private TextValue2 As String
    Private TextValue3 As String

    ''' <summary>
    ''' Container field for designer components; it is Nothing until the class creates it.
    ''' </summary>
    Private Components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these fields receive control events, and
    ''' assigning a new control to a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents PanelDatosVenta As Panel
    Friend WithEvents LblNumFacturaInfo2 As Label
    Friend WithEvents LblMesa As Label
    Friend WithEvents LblSalon As Label
    Friend WithEvents LblEmpleado As Label
    ''' <summary>
    ''' Only the first label set has an employee-code label; the Two set has no counterpart for
    ''' LbCodigoEmpleado.
    ''' </summary>
    Friend WithEvents LbCodigoEmpleado As Label
    Friend WithEvents LabelThree As Label
    Friend WithEvents LabelEight As Label
    Friend WithEvents LabelOne As Label
    Friend WithEvents LabelTwo As Label
    ''' <summary>
    ''' Start of the second label set, whose fields end in Two and mirror the first set's invoice,
    ''' table, room and employee labels.
    ''' </summary>
    Friend WithEvents PanelOne As Panel
    Friend WithEvents LblNumFacturaInfoTwo As Label
    Friend WithEvents LblMesaTwo As Label
    Friend WithEvents LblSalonTwo As Label
    Friend WithEvents LblEmpleadoTwo As Label
    Friend WithEvents LabelNine As Label
    Friend WithEvents LabelTen As Label
    Friend WithEvents LabelEleven As Label
    Friend WithEvents LabelTwelve As Label
    Friend WithEvents LabelThirteen As Label
    Friend WithEvents GridDetallesTwo As DataGridView
    ''' <summary>
    ''' TxtTotalVentaOrigen and TxtTotalVenta are separate total boxes, so a change to one total
    ''' does not update the other.
    ''' </summary>
    Friend WithEvents TxtTotalVentaOrigen As TextBox
    Friend WithEvents LabelFourteen As Label
    Friend WithEvents LabelFifteen As Label
    Friend WithEvents LabelSeventeen As Label
    Friend WithEvents TxtTotalVenta As TextBox
    Friend WithEvents LabelEighteen As Label
    ''' <summary>
    ''' Three buttons are declared: BtCobrar, ButtonOne and BtSalir.
    ''' </summary>
    Friend WithEvents BtCobrar As Button
    Friend WithEvents ButtonOne As Button
    Friend WithEvents BtSalir As Button
    Friend WithEvents GridDetalles As DataGridView
    Friend WithEvents PanelFondo2 As Panel
    ''' <summary>
    ''' Column fields for the Two grid; each has a partner among the 26 original columns declared
    ''' below.
    ''' </summary>
    Friend WithEvents UnidadesItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents IndiceMenuTwo As DataGridViewTextBoxColumn
    Friend WithEvents PrimeroTwo As DataGridViewTextBoxColumn
    Friend WithEvents SegundoTwo As DataGridViewTextBoxColumn
    Friend WithEvents PostreTwo As DataGridViewTextBoxColumn
    Friend WithEvents CodigoItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents NombreItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents PrecioUnitItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents DescuentoItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents NomEmpleadoItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents PrecioTwo As DataGridViewTextBoxColumn
    Friend WithEvents TotalConDescuentoTwo As DataGridViewTextBoxColumn
    Friend WithEvents NumFacturaTwo As DataGridViewTextBoxColumn
    Friend WithEvents RecargoItemTwo As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The ProductoDeMenuTwo, MenuItemTwo and ServidoTwo columns are checkbox columns, so their
    ''' cell values are Boolean rather than text.
    ''' </summary>
    Friend WithEvents ProductoDeMenuTwo As DataGridViewCheckBoxColumn
    Friend WithEvents MenuItemTwo As DataGridViewCheckBoxColumn
    Friend WithEvents CodMenuItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents ServidoTwo As DataGridViewCheckBoxColumn
    Friend WithEvents TipoImpuestoItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents CodEmpleadoItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents CodFamiliaTwo As DataGridViewTextBoxColumn
    Friend WithEvents IndiceItemTwo As DataGridViewTextBoxColumn
    Friend WithEvents OrdenTwo As DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresionTwo As DataGridViewTextBoxColumn
    Friend WithEvents PrimeroSegundoTwo As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The original grid's columns do not all pair with the Two columns by dropping a single
    ''' suffix. IndiceMenu2 and ZonaImpresion2 pair with IndiceMenuTwo and ZonaImpresionTwo, and
    ''' codfamilia_item pairs with CodFamiliaTwo. Code that maps one grid's columns to the other's by
    ''' name has to handle these cases explicitly.
    ''' </summary>
    Friend WithEvents UnidadesItem As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Field order differs between the two column sets, for example ZonaImpresion2 comes third here
    ''' while ZonaImpresionTwo comes near the end above, so pairing columns by their order here
    ''' would mismatch them.
    ''' </summary>
    Friend WithEvents IndiceMenu2 As DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion2 As DataGridViewTextBoxColumn
    Friend WithEvents Primero As DataGridViewTextBoxColumn
    Friend WithEvents Segundo As DataGridViewTextBoxColumn
    Friend WithEvents Postre As DataGridViewTextBoxColumn
    Friend WithEvents codigo_item As DataGridViewTextBoxColumn
    Friend WithEvents nombre_item As DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item As DataGridViewTextBoxColumn
    Friend WithEvents descuento_item As DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As DataGridViewTextBoxColumn
    Friend WithEvents Precio As DataGridViewTextBoxColumn
    Friend WithEvents TotalConDescuento As DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As DataGridViewTextBoxColumn
    ''' <summary>
    ''' These three checkbox columns pair with the three checkbox columns of the Two set.
    ''' </summary>
    Friend WithEvents ProductoDeMenu As DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As DataGridViewTextBoxColumn
    Friend WithEvents Servido As DataGridViewCheckBoxColumn
    Friend WithEvents tipoimpuesto_item As DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As DataGridViewTextBoxColumn
    Friend WithEvents indice_item As DataGridViewTextBoxColumn
    Friend WithEvents Orden As DataGridViewTextBoxColumn
    Friend WithEvents PrimeroSegundo As DataGridViewTextBoxColumn

End Class

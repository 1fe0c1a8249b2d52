' Declares the controls and private state of a Windows Forms dialog that shows two detail grids
' side by side, each with its own panel of labels and its own total text box, plus action buttons
' and a timer. The second grid repeats the first grid's columns under the same names with a _2
' suffix, and the second panel's labels follow the same pattern. Each of the two grids declares
' two check box columns; every other column is a text box column.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports UtilidadesNet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCobroParcial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its type comes from the imported UtilidadesNet namespace; it holds Nothing until assigned.
    ''' </summary>
    Dim Tema As ColorearNet
    ''' <summary>
    ''' These Dim fields are private to the class; the two Integers start at zero and the String at
    ''' Nothing until code assigns them.
    ''' </summary>
    Dim MiLinea As Integer
    Dim fila_ As Integer
    Dim Mesa_ As String

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Labels for the first grid's group, from LblNumFacturaInfo through lb_codigoempleado; Panel1
    ''' below holds their _2 counterparts, which have no matching code-employee label.
    ''' </summary>
    Friend WithEvents Panel_datos_venta As Panel
    Friend WithEvents LblNumFacturaInfo As Label
    Friend WithEvents lbl_mesa As Label
    Friend WithEvents lbl_salon As Label
    Friend WithEvents lbl_Empleado As Label
    Friend WithEvents lb_codigoempleado As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    ''' <summary>
    ''' Second group's container; its labels mirror those of Panel_datos_venta with the _2 suffix.
    ''' </summary>
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LblNumFacturaInfo_2 As Label
    Friend WithEvents lbl_mesa_2 As Label
    Friend WithEvents lbl_salon_2 As Label
    Friend WithEvents lbl_Empleado_2 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' Its columns, declared from unidades_item_2 onward, share names with those of grid_Detalles,
    ''' so code copying rows between the grids can match them by name after removing the suffix.
    ''' </summary>
    Friend WithEvents grid_Detalles_2 As DataGridView
    ''' <summary>
    ''' Total box for the first group; txt_totalventa holds the second group's total.
    ''' </summary>
    Friend WithEvents txt_totalventa_origen As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txt_totalventa As TextBox
    Friend WithEvents Label18 As Label
    ''' <summary>
    ''' WithEvents lets methods bind to these buttons' Click events through Handles clauses.
    ''' </summary>
    Friend WithEvents bt_cobrar As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents bt_salir As Button
    Friend WithEvents grid_Detalles As DataGridView
    Friend WithEvents PanelFondo As Panel
    Friend WithEvents lblMsjMenu As Label
    ''' <summary>
    ''' Declared WithEvents so a Tick handler can be attached with a Handles clause.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    ''' <summary>
    ''' The second grid's columns mirror the first grid's set with the _2 suffix; codfamilia_2
    ''' matches codfamilia_item, so a name match across grids has one irregular pair.
    ''' </summary>
    Friend WithEvents unidades_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents primero_2 As DataGridViewTextBoxColumn
    Friend WithEvents segundo_2 As DataGridViewTextBoxColumn
    Friend WithEvents postre_2 As DataGridViewTextBoxColumn
    Friend WithEvents codigo_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents nombre_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents descuento_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents precio_2 As DataGridViewTextBoxColumn
    Friend WithEvents TotalConDescuento_2 As DataGridViewTextBoxColumn
    Friend WithEvents num_factura_2 As DataGridViewTextBoxColumn
    Friend WithEvents recargo_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents productodemenu_2 As DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item_2 As DataGridViewCheckBoxColumn
    Friend WithEvents IndiceMenu_2 As DataGridViewTextBoxColumn
    Friend WithEvents codmenu_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents servido_2 As DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_2 As DataGridViewTextBoxColumn
    Friend WithEvents indice_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents orden_2 As DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion_2 As DataGridViewTextBoxColumn
    Friend WithEvents EsFast_2 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The first grid's columns, the same set as the _2 group without the suffix, although
    ''' IndiceMenu and ZonaImpresion are declared in a different position here.
    ''' </summary>
    Friend WithEvents unidades_item As DataGridViewTextBoxColumn
    Friend WithEvents IndiceMenu As DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion As DataGridViewTextBoxColumn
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
    Friend WithEvents ProductoDeMenu As DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As DataGridViewTextBoxColumn
    Friend WithEvents servido As DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_item As DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As DataGridViewTextBoxColumn
    Friend WithEvents indice_item As DataGridViewTextBoxColumn
    Friend WithEvents orden As DataGridViewTextBoxColumn
    Friend WithEvents EsFast As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Starts as False, as Boolean fields do in .NET.
    ''' </summary>
    Private reloj As Boolean
    ''' <summary>
    ''' Starts as Nothing until assigned.
    ''' </summary>
    Dim Opcion_ As String

End Class

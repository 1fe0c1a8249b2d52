' Declares the controls and working fields of a Windows Forms dialog. The controls are an
' on-screen keypad with digits 0 to 9 and a CE key, panels with text boxes for a product's name,
' quantity, price, discount and total, and a lot grid with expiry, price, stock and cost columns.
' The DesignerGenerated attribute marks the class as designer-managed. The plain Dim fields are
' the state that the class's methods share while the form is open.
Imports System.ComponentModel
Imports UtilidadesNet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmLupa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A class-level Dim is Private, so this field and the other Dim fields below can only be
    ''' reached from inside frmLupa, across all of its partial declarations.
    ''' </summary>
    Dim txtActivo As TextBox
    Dim uc As ColorearNet
    ''' <summary>
    ''' An Integer field starts at 0, and 0 is also a valid grid row index, so this default cannot
    ''' tell "no row chosen yet" apart from the first row.
    ''' </summary>
    Dim indiceFilaCompleta As Integer
    ''' <summary>
    ''' This field is Nothing until it is assigned, so any disposal that goes through it must check
    ''' for Nothing first.
    ''' </summary>
    Private components As IContainer

    ''' <summary>
    ''' Because the controls are declared WithEvents, handler methods can attach to them with
    ''' Handles clauses, and assigning a new instance to a field moves those handlers to that new
    ''' instance.
    ''' </summary>
    Friend WithEvents bt_ce As Button
    Friend WithEvents bt_0 As Button
    Friend WithEvents bt_7 As Button
    Friend WithEvents bt_3 As Button
    Friend WithEvents bt_2 As Button
    Friend WithEvents bt_1 As Button
    Friend WithEvents bt_4 As Button
    Friend WithEvents bt_5 As Button
    Friend WithEvents bt_6 As Button
    Friend WithEvents bt_9 As Button
    Friend WithEvents bt_8 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents PanelTeclado As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txtCantidad As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents imgCambiarPrecio As Button
    Friend WithEvents btnCambiarPrecio As Button
    Friend WithEvents imgCambiarDescuento As Button
    Friend WithEvents btnCambiarDescuento As Button
    Friend WithEvents imgCambiarTexto As Button
    Friend WithEvents btnCambiarTexto As Button
    Friend WithEvents imgCambiarCantidad As Button
    Friend WithEvents btnCambiarCantidad As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txtTotal As TextBox
    Friend WithEvents txtNomProducto As TextBox
    Friend WithEvents txtDescuento As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents btnBorrar As Button
    Friend WithEvents bt_salir_lupa As Button
    Friend WithEvents PanelTexto As Panel
    Friend WithEvents PanelCantidad As Panel
    Friend WithEvents PanelPrecio As Panel
    Friend WithEvents btnAceptarCambios As Button
    Friend WithEvents PanelDescuento As Panel
    Friend WithEvents lblNomProducto As Label
    Friend WithEvents lblDescuento As Label
    Friend WithEvents lblPrecioUnit As Label
    Friend WithEvents lblCantidad As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblTotal As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents imgborrar As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents txtCantPrecio As TextBox
    Friend WithEvents txtCantDesc As TextBox
    Friend WithEvents btnMasUdsPrecio As Button
    Friend WithEvents btnMenosudsPrecio As Button
    Friend WithEvents chkTodasPrecio As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents chkTodasDesc As CheckBox
    Friend WithEvents btnMasUdsDesc As Button
    Friend WithEvents btnMenosUdsDesc As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents lblFCad As Label
    Friend WithEvents lblLote As Label
    ''' <summary>
    ''' The six column fields below belong to this grid, so a row's cells can be reached through
    ''' these column objects as well as by index or name.
    ''' </summary>
    Friend WithEvents dgvLotes As DataGridView
    Friend WithEvents frDatosLote As Panel
    Friend WithEvents cmdCambiarLote As Button
    Friend WithEvents frGridLotes As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents idLote As DataGridViewTextBoxColumn
    Friend WithEvents fechaCaducidad As DataGridViewTextBoxColumn
    Friend WithEvents Pvp As DataGridViewTextBoxColumn
    Friend WithEvents lote As DataGridViewTextBoxColumn
    Friend WithEvents StockActual As DataGridViewTextBoxColumn
    Friend WithEvents costeLote As DataGridViewTextBoxColumn

    Dim txtSeleccionado As TextBox
    Dim txtAnterior As TextBox
    Dim panelActivo As Panel
    ''' <summary>
    ''' This row reference stays Nothing until it is set, so code that reads its cells must check it
    ''' first.
    ''' </summary>
    Dim icRow As DataGridViewRow
    ''' <summary>
    ''' The list holds Object, so each element must be cast before members specific to its type can
    ''' be used.
    ''' </summary>
    Dim lista As List(Of Object) 'Para guardar los nombres de los objetos que contienen los valores a modificar
    Dim c As ComprobacionesNet
    ''' <summary>
    ''' The edited values are Doubles, but the original quantity is an Integer. With Option Strict
    ''' off, assigning a fractional Double to it rounds half to even, so 2.5 becomes 2 and 3.5
    ''' becomes 4.
    ''' </summary>
    Dim cantidadEditada As Double
    Dim precioEditado As Double
    Dim descuentoEditado As Double
    Dim cantidadOriginal As Integer
    ''' <summary>
    ''' Because this field is typed Object, member calls on it are late-bound and are resolved only
    ''' at run time.
    ''' </summary>
    Dim objetoEditado As Object

End Class

' Declares the form's state and its controls as fields: a grid of batches with price, cost and
' stock columns, search boxes, quantity, price, cost, notes, batch and expiry inputs, touch
' panels, keypad-style buttons and two timers. Nothing is created or laid out in these
' declarations. Every WithEvents field can be the target of a Handles clause, so handlers bind to
' whatever instance the field holds at the time. The private fields for size, connection and
' window type stay at their default values until code assigns them.
Imports PanelTactil2017
Imports UtilidadesNet
Namespace Almacenes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAlmacenBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Double because of the # suffix, so fractional sizes keep their decimals
    ''' instead of being rounded to whole numbers (_lastHeight is in the other part).
    ''' </summary>
    Private _lastWidth#
    ''' <summary>
    ''' A reference field that is Nothing until something assigns it, so any use before then raises
    ''' NullReferenceException.
    ''' </summary>
    Private _colorizer As ColorearNet
    ''' <summary>
    ''' The % suffix makes this an Integer, so it starts at 0 until it is set.
    ''' </summary>
    Private _tipoVentana%

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the field WithEvents moves the Tick handler when a different Timer is assigned to
    ''' it. Setting the field to Nothing detaches the handler without stopping the old timer.
    ''' </summary>
    Friend WithEvents TmrIdiomas As System.Windows.Forms.Timer
    ''' <summary>
    ''' The columns this grid shows are the fields declared near the end of the class.
    ''' </summary>
    Friend WithEvents grid_Almacen As System.Windows.Forms.DataGridView
    Friend WithEvents btnBuscarCodigo As System.Windows.Forms.Button
    Friend WithEvents btnBuscarNombre As System.Windows.Forms.Button
    Friend WithEvents txtBuscarXCodigo As System.Windows.Forms.TextBox
    Friend WithEvents lblCodBarras As System.Windows.Forms.Label
    Friend WithEvents txtBuscarXNombre As System.Windows.Forms.TextBox
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents lblGrid As System.Windows.Forms.Label
    Friend WithEvents lblUnidades As System.Windows.Forms.Label
    Friend WithEvents txtUnidades As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Because it is declared WithEvents, any Handles clause that names this label, such as one for
    ''' TmrConfirmacion, stops compiling if the field is renamed or its WithEvents keyword is
    ''' removed.
    ''' </summary>
    Friend WithEvents lblConfirmacion As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCoste As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblProductoSel As System.Windows.Forms.Label
    Friend WithEvents TmrConfirmacion As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    ''' <summary>
    ''' Both touch panels come from the imported PanelTactil2017 library. Their events reach this
    ''' form only through Handles clauses, because the fields are WithEvents.
    ''' </summary>
    Friend WithEvents PanelFamilias As PanelTactil2017.PanelTactil
    Friend WithEvents PanelProveedor As PanelTactil2017.PanelTactil
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    ''' <summary>
    ''' The digit buttons (bt_5 to bt_9, ActionButton0 to ActionButton7, ActionButtonCe) and the
    ''' numbered Button fields are declared out of numeric order. Declaration order has no effect on
    ''' their position, tab order or stacking, which depend only on how they are added to a
    ''' container.
    ''' </summary>
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents ActionButton4 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents ActionButton1 As System.Windows.Forms.Button
    Friend WithEvents ActionButton2 As System.Windows.Forms.Button
    Friend WithEvents ActionButton3 As System.Windows.Forms.Button
    Friend WithEvents ActionButton7 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents ActionButton0 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents ActionButtonCe As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents cmdComenzarInventario As System.Windows.Forms.Button
    Friend WithEvents txtLote As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker always holds a date and cannot be empty, so code that reads it cannot tell
    ''' "no expiry" apart from the date it shows.
    ''' </summary>
    Friend WithEvents dtpCaducidad As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbLote As System.Windows.Forms.ComboBox
    Friend WithEvents PanelIStock As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Declaring these column fields in this order does not decide the grid's column order. That
    ''' comes from the order of the columns in the grid's Columns collection and from their
    ''' DisplayIndex.
    ''' </summary>
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fechacad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coste As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoExtra As System.Windows.Forms.DataGridViewTextBoxColumn


#Region "CONSTRUCCION E INICIALIZACION"

    ''' <summary>
    ''' Nothing until assigned, like the other non-WithEvents reference fields.
    ''' </summary>
    Private _connection As ConexionNet

    ''' <summary>
    ''' Declared WithEvents like the controls, so Handles clauses can take ObjetoPanel events from
    ''' whichever instance these fields hold.
    ''' </summary>
    Friend WithEvents objpanel_Prov As PanelTactil2017.ObjetoPanel
    Friend WithEvents objpanel_Secc As PanelTactil2017.ObjetoPanel

    ''' <summary>
    ''' This field is not WithEvents, so no Handles clause can target it. Any of its events must be
    ''' wired with AddHandler.
    ''' </summary>
    Private _hiddenTextBox As TextBox

    ''' <summary>
    ''' Typed as Object, so it accepts a value of any type, and reading its members needs a cast or
    ''' late binding.
    ''' </summary>
    Private _sharedState As Object


#End Region

End Class
End Namespace

' Declares the fields of a Windows Forms form class, with no methods. The fields are the designer
' controls (panels, buttons, labels, text boxes, two combo boxes, two radio buttons, a check box,
' a list box, two picture boxes and four DataGridViews), two OleDb connections, helper objects
' from the Utilidades library, and scratch values, flags and two BindingSource objects. Every
' field starts at its type default (Nothing, False or 0) until something assigns it. Event
' handlers attach to the WithEvents controls through Handles clauses, and each BindingSource keeps
' its own current-row position.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Utilidades
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ProdElaborado
    Inherits System.Windows.Forms.Form

    Private formPrincipal As Principal 'hace referencia al formulario principal
    ''' <summary>
    ''' OleDbConnection implements IDisposable, so whatever opens this connection or
    ''' conexionListados must also close or dispose it. Each field is a separate connection object,
    ''' so opening or closing one has no effect on the other.
    ''' </summary>
    Private conexion As OleDb.OleDbConnection 'Variable que contendrá la conexión a la BD
    Private conexionListados As OleDb.OleDbConnection 'Para listados
    Private objRedimensionar As Utilidades.Redimensionar
    Private objColorear As Utilidades.Colorear 'iniciar tema
    Private objVariablesIniciales As Utilidades.VariablesIniciales
    ''' <summary>
    ''' These text and Double scratch fields carry no fixed meaning of their own. Their meaning is
    ''' whatever the last assignment gave them, so check every read before reusing one for a new
    ''' purpose. The Double fields start at 0 and the strings at Nothing, not an empty string.
    ''' </summary>
    Private textoAux1 As String
    Private textoAux2 As String
    Private valorAux1 As Double
    Private valorAux2 As Double
    Private textoAux3 As String
    Private textoAux4 As String
    Private textoAux5 As String
    Private objIdiomas As Utilidades.Idiomas
    ''' <summary>
    ''' Because it is Shared, this field holds one value for the whole class, not one per form. Any
    ''' form it references stays reachable and is not collected until the field is set back to
    ''' Nothing.
    ''' </summary>
    Private Shared instancia As frm_ProdElaborado

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring a control WithEvents lets methods bind to its events with Handles. Assigning a new
    ''' object to the field detaches those handlers from the old control and attaches them to the
    ''' new one.
    ''' </summary>
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents fr_NuevoCodigo_2 As System.Windows.Forms.Panel
    Friend WithEvents lblProducto As System.Windows.Forms.Label
    Friend WithEvents cmdCancelarCod As System.Windows.Forms.Button
    ''' <summary>
    ''' This grid's two text columns, codbarras and fechacodbarras, are declared just after it.
    ''' Renaming either column field means changing every place that looks the column up by that
    ''' name.
    ''' </summary>
    Friend WithEvents grid_Codigos As System.Windows.Forms.DataGridView
    Friend WithEvents codbarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechacodbarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtNuevoCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents fm_boton As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents lblMensajeEliminar As System.Windows.Forms.Label
    Friend WithEvents cmdNuevoCodigo As System.Windows.Forms.Button
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmdRecuperar As System.Windows.Forms.Button
    Friend WithEvents cmdUltimo As System.Windows.Forms.Button
    Friend WithEvents cmdSiguiente As System.Windows.Forms.Button
    Friend WithEvents cmdAnterior As System.Windows.Forms.Button
    Friend WithEvents cmdPrimero As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents cmbUnidad As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents frCaracteristicas As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtStockMinimo As System.Windows.Forms.TextBox
    Friend WithEvents txtCI As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents frPrecio As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSegundoImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCoste As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtmargen As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chMostrarEnCaja As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents optPeso As System.Windows.Forms.RadioButton
    Friend WithEvents optUnidades As System.Windows.Forms.RadioButton
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents bt_botonSig As System.Windows.Forms.Button
    Friend WithEvents bt_botonAnt As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblEjemploColor As System.Windows.Forms.Label
    Friend WithEvents picImagen As System.Windows.Forms.PictureBox
    Friend WithEvents cbSeccion As System.Windows.Forms.ComboBox
    Friend WithEvents txtCodigoBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents frGrids As System.Windows.Forms.Panel
    Friend WithEvents frCantidad As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptarCantidad As System.Windows.Forms.Button
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblUnidades As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The three text columns declared next (CodigoCliente, Nombre, Precio) belong to this grid's
    ''' column set as the designer declares them.
    ''' </summary>
    Friend WithEvents gridIngredientes As System.Windows.Forms.DataGridView
    Friend WithEvents grid_Productos As System.Windows.Forms.DataGridView
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtnombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcodigo As System.Windows.Forms.TextBox
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' The four columns that follow, including the unidadmedida text column, are declared beside
    ''' this grid. A second set of four (codclienteIng to codigoIngrediente) comes after
    ''' frIngredientes.
    ''' </summary>
    Friend WithEvents gridIngDisponibles As System.Windows.Forms.DataGridView
    Friend WithEvents lblTitIngDisponibles As System.Windows.Forms.Label
    Friend WithEvents codclienteIngrediente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreIngrediente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codingrediente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidadmedida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents frIngredientes As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents codclienteIng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreIng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidadIng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoIngrediente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' These three are Labels even though they carry a txt prefix. The user cannot edit them, and
    ''' their Text changes only when code assigns it.
    ''' </summary>
    Friend WithEvents txtStock As System.Windows.Forms.Label
    Friend WithEvents txtSalida As System.Windows.Forms.Label
    Friend WithEvents txtEntrada As System.Windows.Forms.Label
    ''' <summary>
    ''' These fields use the short type names Label and TextBox instead of the fully qualified
    ''' System.Windows.Forms names used above. They must resolve to the same control types for the
    ''' designer layout to load.
    ''' </summary>
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents txtBuscaNombre As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents txtBuscaCod As TextBox
    Friend WithEvents Label37 As Label

    Private objConexionBD As Utilidades.ConexionBD
    Private objUtilidades As Utilidades.Utilidades1
    ''' <summary>
    ''' Starts as False and only changes when code sets it. The existing comment ties it to combo
    ''' box and radio button edits, which raise no text-change signal of their own.
    ''' </summary>
    Private controlesModificados As Boolean 'para comprobar si algunos de los controles (comboBox o radiobutton) han sido modificados en modo modificar 
    ''' <summary>
    ''' Both flags start as False. Whatever sets one must also clear it, or later logic will still
    ''' see the old state.
    ''' </summary>
    Private insertandoIngrediente As Boolean 'indica si se está insertando una nueva linea de ingredientes
    Private hayIngredientes As Boolean 'Ingredientes
    ''' <summary>
    ''' Starts as Nothing, not an empty string. Any code that compares or measures it before the
    ''' first assignment has to allow for Nothing.
    ''' </summary>
    Private textoBusqueda As String 'para coger lo que tenga la textbox de búsqueda
    Private buscando As Boolean 'poner a true cuando estamos buscando con la textbox por código o nombre
    ''' <summary>
    ''' A plain String with no fixed set of allowed values in the type itself. Every writer and
    ''' reader must agree on the exact spelling being compared.
    ''' </summary>
    Private tipoProducto As String 'me identifica el producto si es elaborado o por lotes
    ''' <summary>
    ''' Integer position that starts at 0. It keeps its value between uses, so code that walks the
    ''' lots window must reset it before starting a new pass.
    ''' </summary>
    Private posicionLotes As Integer 'la utilizo para saber dónde paro en la ventana de opción LotesNumero
    ''' <summary>
    ''' Long scratch values that start at 0. Like the other aux fields, their meaning depends on the
    ''' code that assigns them.
    ''' </summary>
    Private valorLargo1 As Long
    Private valorLargo2 As Long
    Private textoAux6 As String
    ''' <summary>
    ''' Holds a text marker of the last operation. It stays Nothing until the first operation
    ''' records one, so an undo requested before then has nothing to go back to.
    ''' </summary>
    Private ultimoProceso As String 'guarda el último proceso realizado para hacer un UNDO
    ''' <summary>
    ''' Each BindingSource keeps its own list and current position. Controls bound to bindingSource1
    ''' move together, independently of those bound to bindingSource2.
    ''' </summary>
    Private bindingSource1 As System.Windows.Forms.BindingSource
    Private bindingSource2 As System.Windows.Forms.BindingSource
End Class

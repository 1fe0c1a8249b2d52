' Declares the fields of a Windows Forms form with no logic of its own. The controls are a header
' with four zoom buttons, a language list and a title button, and search boxes for a name and a
' code. There is a DataGridView, nineteen text-column fields, a detail panel of text boxes and
' labels, and two PanelTactil panels with an ObjetoPanel each. Private fields hold a database
' connection, a DataTable and scalar values, and each starts at its type's default until code
' assigns it.
Imports System.Resources
Imports Utilidades
Imports PanelTactil
Imports Pedidos
Imports Listados_Principal
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmStockBase

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both Double fields start at 0, so any ratio taken against them is only meaningful after a
    ''' first size has been stored.
    ''' </summary>
    Private _previousWidth As Double
    Private _previousHeight As Double
    ''' <summary>
    ''' Integer index that starts at 0, which is also a valid first position, so 0 alone does not
    ''' show that nothing has been chosen.
    ''' </summary>
    Private _currentIndex As Integer

    ''' <summary>
    ''' IContainer field that stays Nothing until a container is assigned, so any disposal through
    ''' it must tolerate Nothing.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets a method bind to that control's events with a Handles clause, and
    ''' assigning a different control to the field moves those bindings from the old instance to the
    ''' new one.
    ''' </summary>
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grid_Stock As System.Windows.Forms.DataGridView
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtnombre As System.Windows.Forms.TextBox
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdBuscarNombre As System.Windows.Forms.Button
    Friend WithEvents cmdLimpiarNombre As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frDatos As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_udCI As System.Windows.Forms.TextBox
    Friend WithEvents txtStockCInt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtObs As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblUd As System.Windows.Forms.Label
    Friend WithEvents text_Unidades As System.Windows.Forms.TextBox
    Friend WithEvents txtCoste As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtStocActual As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNomProd As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents frpaneles As System.Windows.Forms.Panel
    ''' <summary>
    ''' These two fields use the imported PanelTactil control type rather than a standard Windows
    ''' Forms control, so their members and events come from that library.
    ''' </summary>
    Friend WithEvents panelSeccion As PanelTactil.PanelTactil
    Friend WithEvents panelProveedor As PanelTactil.PanelTactil
    Friend WithEvents cmdSecciones As System.Windows.Forms.Button
    Friend WithEvents cmdProveedor As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdBuscarCodigo As System.Windows.Forms.Button
    Friend WithEvents cmdLimpiarCodigo As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents frBotones As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblTraspaso As System.Windows.Forms.Label
    Friend WithEvents lbldevCi As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdComenzarInventario As System.Windows.Forms.Button
    Friend WithEvents lblEntrada As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' The nineteen fields from here are DataGridViewTextBoxColumn, so cells in these columns show
    ''' and edit their values as text whatever the underlying data type is.
    ''' </summary>
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents costeTC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codProdCliTC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents talla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents color As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codprod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codprov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomprov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codsec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomsec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coste As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precioTC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents stockConsumoInterno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoExtra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codHijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents stockTC As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Both types are written with their full namespace instead of through the Imports list, so
    ''' they resolve even though neither namespace is imported above.
    ''' </summary>
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents LocucionVoz1 As LocucionVoz.LocucionVoz
    Friend WithEvents txtCodBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox, unlike the Panel fields above, draws a border with a caption around the controls
    ''' it contains.
    ''' </summary>
    Friend WithEvents frConsumoInterno As System.Windows.Forms.GroupBox
    Friend WithEvents frAlmacenGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label

    ''' <summary>
    ''' Connection field that is Nothing until assigned, so anything that queries through it needs
    ''' an assignment first.
    ''' </summary>
    Private _connection As Utilidades.ConexionBD

    ''' <summary>
    ''' DataTable field that is Nothing until a table is created or assigned, so rows cannot be read
    ''' from it before that.
    ''' </summary>
    Private _stockTable As System.Data.DataTable
    Private _firstConfigValue As Long

    ''' <summary>
    ''' The declaration creates no object: the field is Nothing until an ObjetoPanel is assigned,
    ''' and only that assignment hooks its event handlers.
    ''' </summary>
    Friend WithEvents objpanel_Prov As PanelTactil.ObjetoPanel 'creamos los objetos de la clase

    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel 'creamos los objetos de la clase

    ''' <summary>
    ''' Long fields such as this one and the one above start at 0, so 0 cannot tell an unset value
    ''' apart from a stored zero.
    ''' </summary>
    Private _secondConfigValue As Long
    Private _configText As String
    Private _selectedSectionId As Long
    ''' <summary>
    ''' Boolean field that defaults to False until set.
    ''' </summary>
    Private _configEnabled As Boolean
    ''' <summary>
    ''' String fields such as this one start as Nothing rather than an empty string, so string
    ''' members called on them before assignment fail.
    ''' </summary>
    Private _lastScannedCode As String
    Private _configCode As Integer
    ''' <summary>
    ''' Color field whose default is Color.Empty, which is not a drawable colour, until a colour is
    ''' assigned.
    ''' </summary>
    Private _highlightColor As System.Drawing.Color
    Private _selectedSupplierName As String
    Private _errorText As String
    ''' <summary>
    ''' Integer count that starts at 0.
    ''' </summary>
    Private _rowCount As Integer
End Class

' Holds the field state of a Windows Forms screen, as one partial piece of the class: database
' connection objects and a connection string, touch-panel objects, the current order, table and
' zone context, resize and colour helpers, language settings, and the designer's controls, timers
' and grid columns. Nothing here runs. Every field starts at its type's default value until some
' other code assigns it. Fields marked WithEvents can be bound to handlers through Handles
' clauses, so the object a field holds decides which instance raises those handlers.
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing
Imports PanelTactil2017
Imports UtilidadesNet

Namespace VisorCocina
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Comunes"
    ''' <summary>
    ''' Not declared WithEvents, so no Handles clause can be attached to events of this connection
    ''' wrapper.
    ''' </summary>
    Private _conexion As ConexionNet

    'Atributos
    Friend WithEvents objPanel_salones As PanelTactil2017.ObjetoPanel
    ''' <summary>
    ''' For each WithEvents panel, handlers with a Handles clause follow the field. Assigning a new
    ''' object detaches them from the old one and attaches them to the new one, and assigning
    ''' Nothing leaves them detached.
    ''' </summary>
    Friend WithEvents objPanel_zona As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_Venta As PanelTactil2017.ObjetoPanel
    ''' <summary>
    ''' Kept apart from objPanel_Venta so both panel objects can exist at once, each raising its own
    ''' handlers.
    ''' </summary>
    Friend WithEvents objPanel_Venta_Servidos As PanelTactil2017.ObjetoPanel

    ''' <summary>
    ''' These context strings stay Nothing until assigned, so calling a member such as Length on one
    ''' before then throws NullReferenceException.
    ''' </summary>
    Private _currentFilePath As String
    Private _currentOrderNumber As String
    Private _currentTableName As String
    Private _currentZoneName As String

    ''' <summary>
    ''' The only public instance field, so any code holding the form can read or overwrite it
    ''' directly, with no property to check the value.
    ''' </summary>
    Public FuenteImpCocina As String
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private _salonCode As Long
    Private _currentConnectionString As String

    ''' <summary>
    ''' Both OleDbConnection fields start as Nothing and are disposable. Whichever code opens one
    ''' must also close or dispose it, because the form declares no handling of its own for them
    ''' here.
    ''' </summary>
    Private _accessConnection As OleDbConnection
    Private _backupConnection As OleDbConnection
    Private _resizer As RedimensionarNet
    Private _colorizer As ColorearNet

    Private _diskName As String
    Private _configPath As String
    ''' <summary>
    ''' Being Double, dividing by these while they are still 0 yields Infinity or NaN rather than
    ''' throwing an exception.
    ''' </summary>
    Private _baseWidth As Double
    Private _baseHeight As Double
    Private _translationLanguage As String
    Private _diskProcessorKey As String
    Private _databaseName As String
    Private _languages As IdiomasNet
    ''' <summary>
    ''' Color is a structure, so these hold Color.Empty (alpha 0) until assigned and are never
    ''' Nothing.
    ''' </summary>
    Private _buttonBorderColor As Color
    Private _colorBarInactive As Color
    ''' <summary>
    ''' Shared, so there is one slot for the whole class, not one per form. Whichever instance
    ''' assigns it last overwrites the reference for all of them.
    ''' </summary>
    Private Shared _instance As frmPrincipal
#End Region

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, and only while Enabled and the message
    ''' loop is running. Handlers can therefore touch controls without Invoke, but a slow handler
    ''' freezes the screen.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    ''' <summary>
    ''' Not the same field as Panel_tactil_salones further down. This one is a plain Panel, and that
    ''' one is a PanelTactil.
    ''' </summary>
    Friend WithEvents panel_salones As System.Windows.Forms.Panel
    Friend WithEvents panelVentasActivas As PanelTactil2017.PanelTactil
    Friend WithEvents bt_salir_salones As System.Windows.Forms.Button
    Friend WithEvents btnVerTodo As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnConfiguracion As System.Windows.Forms.Button
    Friend WithEvents btnVerServidos As System.Windows.Forms.Button
    Friend WithEvents btnVerNoServidos As System.Windows.Forms.Button
    Friend WithEvents lblNumPedido As System.Windows.Forms.Label
    Friend WithEvents PanelGrid As System.Windows.Forms.Panel
    Friend WithEvents lblSegActualizacion As System.Windows.Forms.Label
    ''' <summary>
    ''' Also a UI-thread timer. Its Tick handlers cannot overlap one another, because each waits for
    ''' the previous message to finish.
    ''' </summary>
    Friend WithEvents tmrActualizar As System.Windows.Forms.Timer
    Friend WithEvents lblHora As System.Windows.Forms.Label
    Friend WithEvents tmrHora As System.Windows.Forms.Timer
    Friend WithEvents PanelConfig As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TrackBar Value is an integer kept between Minimum and Maximum. Setting it outside that
    ''' range throws ArgumentOutOfRangeException, so any stored value must be clamped before it is
    ''' assigned.
    ''' </summary>
    Friend WithEvents SelectorSeg As System.Windows.Forms.TrackBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnOnOffPwd As btnOnOff
    Friend WithEvents btnSalirConfig As System.Windows.Forms.Button
    Friend WithEvents lblSegundos As System.Windows.Forms.Label
    Friend WithEvents btnColor6 As System.Windows.Forms.Button
    Friend WithEvents btnColor5 As System.Windows.Forms.Button
    Friend WithEvents btnColor4 As System.Windows.Forms.Button
    Friend WithEvents btnColor3 As System.Windows.Forms.Button
    Friend WithEvents btnColor2 As System.Windows.Forms.Button
    Friend WithEvents btnColor1 As System.Windows.Forms.Button
    Friend WithEvents BtnOnOffTotal As btnOnOff
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTotalServidos As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents PanelSinVentas As PanelTactil2017.PanelTactil
    Friend WithEvents btnMostrarSinServir As System.Windows.Forms.Button
    Friend WithEvents btnPedidosServidos As System.Windows.Forms.Button
    Friend WithEvents btnUtilizarVisor As btnOnOff
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' This first set of grid columns has its own objects because a DataGridViewColumn can belong
    ''' to only one grid's Columns collection at a time. Adding the same column object to a second
    ''' grid throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents nombre_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora_servido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idEnvio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Primero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Segundo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Check box column cells hold Boolean values, or CheckState when ThreeState is on, unlike the
    ''' text columns around them. Code reading them must convert accordingly, and cells in new rows
    ''' may be empty.
    ''' </summary>
    Friend WithEvents ProductoDeMenu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents indice_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblNomZona As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lblNoTienePendientes As System.Windows.Forms.Label
    Friend WithEvents PanelPlatosHechos As System.Windows.Forms.Panel
    Friend WithEvents lblMinutos As System.Windows.Forms.Label
    Friend WithEvents lblNomMesa As System.Windows.Forms.Label
    Friend WithEvents bt_enviarcocina As System.Windows.Forms.Button
    ''' <summary>
    ''' The second set repeats the first with a _2 suffix, plus Imprimir, which has no counterpart
    ''' in the first set. Code that maps columns between the two grids by name must allow for that
    ''' extra column.
    ''' </summary>
    Friend WithEvents nombre_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora_servido_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idEnvio_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The only column in either set without a twin in the other set.
    ''' </summary>
    Friend WithEvents Imprimir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Primero_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Segundo_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postre_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductoDeMenu_2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item_2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents indice_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProducto_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orden_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblSalon As System.Windows.Forms.Label
    ''' <summary>
    ''' A separate control from panel_salones above, despite the similar name. Handlers bound to one
    ''' are not raised by the other.
    ''' </summary>
    Friend WithEvents Panel_tactil_salones As PanelTactil2017.PanelTactil
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents fr_Separacion_V2 As System.Windows.Forms.Panel
    Friend WithEvents fr_Separacion_V1 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdCrearConexion As System.Windows.Forms.Button
    Friend WithEvents lblCarpeta As System.Windows.Forms.Label
    ''' <summary>
    ''' A Boolean field, so it starts False until some code sets it.
    ''' </summary>
    Private _isConfigChanged As Boolean

End Class
End Namespace

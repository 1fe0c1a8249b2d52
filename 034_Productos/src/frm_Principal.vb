' Declares the state of a Windows Forms window for maintaining product records: flags and cached
' values for the editing session, data objects (a helper connection, two OleDb connections, a
' DataSet and a BindingSource), and references to the input, navigation and action controls.
' Because the class is Partial, it merges with any other Partial declaration of frm_Principal in
' the assembly, and code there reaches these Private fields directly. Controls are held in Friend
' WithEvents fields, so handlers declared with Handles attach to whatever object each field holds
' at the moment. Nothing here runs code; every field keeps its type's default value until
' something assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic, so these fields are visible only inside
    ''' frm_Principal, including any Partial declaration of it.
    ''' </summary>
    Dim objUtilidades As Utilidades.Utilidades1
    ''' <summary>
    ''' Boolean fields start as False, so code that reads a flag before any assignment sees False.
    ''' </summary>
    Dim InsertadoCorrectamente As Boolean
    Dim Ultimo As Boolean
    Dim PrimeraVez As Boolean
    Dim MostrandoFormulario As Boolean
    ''' <summary>
    ''' String fields start as Nothing, not an empty string. Calling a member on one before
    ''' assignment throws NullReferenceException, although Visual Basic's = comparison treats
    ''' Nothing as equal to an empty string.
    ''' </summary>
    Dim cad As String
    Dim con As Integer
    Private MiConexionBBDD As Utilidades.ConexionBD
    Private Data1 As System.Data.DataSet
    Dim HuboError As Boolean
    Dim NoticiaActiva As String
    Dim TextoNoticiaActiva As String
    Dim ProvinciaEstaActiva As Boolean
    Dim BloquearProvincia As Boolean
    ''' <summary>
    ''' Long fields start at 0, so an unassigned row position or record total cannot be told apart
    ''' from a real zero.
    ''' </summary>
    Dim FilaActual As Long
    Dim TipoCambio As String
    Dim CodigoClienteAnterior As String
    Dim codigobarraseditable As String
    Dim CodigoSeleccionado As String
    Dim TotalRegistros As Long
    ''' <summary>
    ''' Color is a structure, so this field holds Color.Empty rather than Nothing until assigned.
    ''' </summary>
    Dim ColorTPV As System.Drawing.Color
    ''' <summary>
    ''' WithEvents makes Handles clauses follow the field. Assigning a new ObjetoPanel detaches
    ''' those handlers from the old object and attaches them to the new one, and setting the field
    ''' to Nothing leaves them attached to no object.
    ''' </summary>
    Friend WithEvents objpanel_Prov As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel
    Dim Escribiendo As Boolean
    Private bsProductos As System.Windows.Forms.BindingSource
    Private confirmEliminacion As Boolean
    Dim Clase_Frm As Principal
    ''' <summary>
    ''' Each OleDbConnection has its own connection string and open or closed state. Opening or
    ''' closing one does not affect the other, so each command must use the connection for the
    ''' intended source.
    ''' </summary>
    Private MiConexion As System.Data.OleDb.OleDbConnection
    Private MiConexionCabys As System.Data.OleDb.OleDbConnection
    Private objRedimensionar As Utilidades.Redimensionar
    Private objColorear As Utilidades.Colorear
    Private objVariablesIniciales As Utilidades.VariablesIniciales

    Dim Serie As String
    Dim NumeroCertificado As String
    Dim NumeroCertificadoNecesario As Double
    Dim doubleNumeroCertificadoNecesario As Double
    Dim LOGIN_usuario As String
    Dim CLAVE_usuario As String
    Dim NOMBRE_usuario As String
    Dim IDIOMA_usuario As Utilidades.Idiomas

    ''' <summary>
    ''' Because this field is Shared, it is one slot common to all frm_Principal instances rather
    ''' than one per form, and it starts as Nothing.
    ''' </summary>
    Private Shared SoloInstanciaFrm_Principal As frm_Principal
#End Region

    ''' <summary>
    ''' Windows Forms uses an IContainer to group components so they can be disposed together. This
    ''' one stays Nothing until something creates it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a Tick handler can read and change
    ''' these controls without Invoke.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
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
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optA As System.Windows.Forms.RadioButton
    Friend WithEvents optI As System.Windows.Forms.RadioButton
    Friend WithEvents optV As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCI As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtStockMinimo As System.Windows.Forms.TextBox
    Friend WithEvents txtSalida As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSegundoImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbProveedor As System.Windows.Forms.ComboBox
    Friend WithEvents cbSeccion As System.Windows.Forms.ComboBox
    Friend WithEvents txtCodigoBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtStock As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtEntrada As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtmargen As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCoste As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFiltro As System.Windows.Forms.Label
    ''' <summary>
    ''' panelSecciones and panelProveedores are PanelTactil.PanelTactil controls. They are a
    ''' different type from the PanelTactil.ObjetoPanel fields objpanel_Secc and objpanel_Prov
    ''' declared above.
    ''' </summary>
    Friend WithEvents panelSecciones As PanelTactil.PanelTactil
    Friend WithEvents panelProveedores As PanelTactil.PanelTactil
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grid_Productos As System.Windows.Forms.DataGridView
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtnombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcodigo As System.Windows.Forms.TextBox
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents fm_boton As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents lblMensajeEliminar As System.Windows.Forms.Label
    Friend WithEvents cmdNuevoCodigo As System.Windows.Forms.Button
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmdRecuperar As System.Windows.Forms.Button
    Friend WithEvents cmdUltimo As System.Windows.Forms.Button
    Friend WithEvents cmdSiguiente As System.Windows.Forms.Button
    Friend WithEvents cmdAnterior As System.Windows.Forms.Button
    ''' <summary>
    ''' This combo box, like cbProveedor and cbSeccion, is a WithEvents field, so handlers bound
    ''' with Handles follow whichever ComboBox instance the field holds.
    ''' </summary>
    Friend WithEvents cmbCodTarifaImpuesto As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblDll As System.Windows.Forms.Label
    Friend WithEvents cmdImprimirEtiqueta As System.Windows.Forms.Button
    Friend WithEvents frPrecioXMedida As System.Windows.Forms.Panel
    Friend WithEvents txtPrecioXMedida As System.Windows.Forms.TextBox
    Friend WithEvents lblPrecioXMedida As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
End Class

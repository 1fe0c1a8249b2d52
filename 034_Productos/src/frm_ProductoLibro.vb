' Declares the fields of a Windows Forms product form, split across partial class files, with no
' procedures here. The fields are database connections and their connection string, helper objects
' from the Utilidades library, tax percentages, edit-mode flags, codes for the current selection,
' and the designer's control references. Every control and PanelTactil object is declared
' WithEvents, so handlers in any part of the class can bind to it with Handles clauses. Each field
' starts at its language default: Nothing for objects and strings, False for Booleans and zero for
' numbers.
Imports PanelTactil
Imports Utilidades
Imports System.Drawing.Printing

Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
    ''' <summary>
    ''' Declared as the Principal type, so only members of Principal are reachable through it, and
    ''' it stays Nothing until another part of the class assigns it.
    ''' </summary>
    Private frmPrincipal As Principal
    ''' <summary>
    ''' Two separate OleDbConnection fields let the form keep two connections open on their own, for
    ''' example one under a reader while the other runs a second command.
    ''' </summary>
    Private conexion As System.Data.OleDb.OleDbConnection
    Private conexionAux As System.Data.OleDb.OleDbConnection
    Private cadenaConexion As String
    Private objIdiomas As Utilidades.Idiomas
    Private objRedimensionar As Utilidades.Redimensionar
    Private objColorear As Utilidades.Colorear
    Private objVariables As Utilidades.VariablesIniciales
    Private codigoIdioma As String
    Private rutaImagen As String
    ''' <summary>
    ''' A Double is binary floating point, so a percentage such as 0.1 is not stored exactly.
    ''' Results derived from it may need rounding before display or storage.
    ''' </summary>
    Private porcentajeImpuesto As Double
    ''' <summary>
    ''' A second percentage field independent of porcentajeImpuesto. Both start at zero until
    ''' assigned.
    ''' </summary>
    Private porcentajeImpuesto2 As Double
    Private codigoActual As String
    Private nombreActual As String
    ''' <summary>
    ''' Shared, so one reference is kept per type rather than per form object. Every
    ''' frm_ProductoLibro instance sees and overwrites the same value.
    ''' </summary>
    Private Shared instancia As frm_ProductoLibro

#End Region

    ''' <summary>
    ''' Container field of the kind the Windows Forms designer creates for non-visual components.
    ''' Components placed in it can be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields re-bind their Handles clauses automatically whenever a new control is
    ''' assigned. Assigning Nothing detaches those handlers.
    ''' </summary>
    Friend WithEvents cmdUltimo As System.Windows.Forms.Button
    Friend WithEvents cmdAnterior As System.Windows.Forms.Button
    Friend WithEvents cmdPrimero As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents cbTemporada As System.Windows.Forms.ComboBox
    Friend WithEvents lblTemporada As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents lblPrecio As System.Windows.Forms.Label
    Friend WithEvents lblImpuesto As System.Windows.Forms.Label
    Friend WithEvents txtImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents lblCoste As System.Windows.Forms.Label
    Friend WithEvents txtCoste As System.Windows.Forms.TextBox
    Friend WithEvents lblMargen As System.Windows.Forms.Label
    Friend WithEvents txtmargen As System.Windows.Forms.TextBox
    Friend WithEvents lblEntrada As System.Windows.Forms.Label
    Friend WithEvents txtEntrada As System.Windows.Forms.TextBox
    Friend WithEvents lblSalida As System.Windows.Forms.Label
    Friend WithEvents txtCodProveedor As System.Windows.Forms.TextBox
    Friend WithEvents lblStockMinimo As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblStock As System.Windows.Forms.Label
    Friend WithEvents chMostrarEnCaja As System.Windows.Forms.CheckBox
    Friend WithEvents txtCI As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picImagen As System.Windows.Forms.PictureBox
    Friend WithEvents lblEjemploColor As System.Windows.Forms.Label
    Friend WithEvents picColor As System.Windows.Forms.PictureBox
    Friend WithEvents txtStock As System.Windows.Forms.TextBox
    Friend WithEvents cbProveedor As System.Windows.Forms.ComboBox
    Friend WithEvents lblStockCI As System.Windows.Forms.Label
    Friend WithEvents cbSeccion As System.Windows.Forms.ComboBox
    Friend WithEvents lblPorcentajeImpuesto As System.Windows.Forms.Label
    Friend WithEvents txtCodigoBarras As System.Windows.Forms.TextBox
    Friend WithEvents txtStockMinimo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblImpuesto2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSalida As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSegundoImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFiltro As System.Windows.Forms.Label
    Friend WithEvents panelSecciones As PanelTactil.PanelTactil
    Friend WithEvents panelProveedores As PanelTactil.PanelTactil
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Grid field held WithEvents. The three DataGridViewTextBoxColumn fields below it are separate
    ''' references to column objects, which only belong to this grid once they are added to its
    ''' Columns collection.
    ''' </summary>
    Friend WithEvents grid_Productos As System.Windows.Forms.DataGridView
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPorcentajeImpuesto2 As System.Windows.Forms.Label
    Friend WithEvents txtnombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcodigo As System.Windows.Forms.TextBox
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents cmdSiguiente As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtNuevoCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblProducto As System.Windows.Forms.Label
    Friend WithEvents cmdCancelarCod As System.Windows.Forms.Button
    ''' <summary>
    ''' Second grid, with its own two text columns declared directly after it, independent of
    ''' grid_Productos.
    ''' </summary>
    Friend WithEvents grid_Codigos As System.Windows.Forms.DataGridView
    Friend WithEvents codbarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechacodbarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' ListBox held WithEvents, so its selection events can be handled in any part of the partial
    ''' class.
    ''' </summary>
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents cmdRecuperar As System.Windows.Forms.Button
    Friend WithEvents fr_NuevoCodigo_2 As System.Windows.Forms.Panel
    Friend WithEvents lblTituloTextil As System.Windows.Forms.Label
    Friend WithEvents fr_NuevoCodigo As System.Windows.Forms.Panel
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents fm_boton As System.Windows.Forms.Panel
    Friend WithEvents lblInfoEliminando As System.Windows.Forms.Label
    Friend WithEvents lblInfoModificando As System.Windows.Forms.Label
    Friend WithEvents lblInfoAlta As System.Windows.Forms.Label
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents lblMensajeEliminar As System.Windows.Forms.Label
    Friend WithEvents cmdNuevoCodigo As System.Windows.Forms.Button
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cbEditorial As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cbGenero As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbAutor As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtEncuadernacion As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtNroPag As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtUbicacion As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtIsbn As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbLengua As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtSinopsis As System.Windows.Forms.TextBox
    Friend WithEvents cmdQuitarImagen As System.Windows.Forms.Button

    ''' <summary>
    ''' Plain Private fields without WithEvents start here, so none of them can be the target of a
    ''' Handles clause.
    ''' </summary>
    Private util As Utilidades.Utilidades1
    ''' <summary>
    ''' The three Boolean flags all start False. Nothing in the type system stops more than one of
    ''' them being True at once, so any exclusivity depends on the code that sets them.
    ''' </summary>
    Private nuevo As Boolean
    Private modificando As Boolean
    Private eliminando As Boolean
    ''' <summary>
    ''' A single String shared by the whole form, so each use overwrites the text left by the
    ''' previous one.
    ''' </summary>
    Private sentenciaSQL As String
    Private objConexionBD As Utilidades.ConexionBD
    ''' <summary>
    ''' Integer that starts at zero before any assignment.
    ''' </summary>
    Private posicion As Integer
    ''' <summary>
    ''' Boolean that starts False.
    ''' </summary>
    Private cargando As Boolean
    Private codigoSeccion As String
    Private codigoProveedor As String
    Private codigoTemporada As String
    ''' <summary>
    ''' Long gives a 64-bit range. Zero is its initial value before assignment, so zero cannot be
    ''' told apart from an unset value by type alone.
    ''' </summary>
    Private idProducto As Long
    Private codigoAutor As String
    Private codigoEditorial As String
    Private codigoGenero As String
    ''' <summary>
    ''' Also a Long starting at zero, unlike the String code fields around it, which start as
    ''' Nothing.
    ''' </summary>
    Private idLengua As Long
    ''' <summary>
    ''' PanelTactil.ObjetoPanel references held WithEvents. Each of the six can raise events to
    ''' handlers in this class once an object is assigned to it.
    ''' </summary>
    Friend WithEvents objpanel_Prov As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_ColorAsignado As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Color As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_TallaAsignada As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Talla As PanelTactil.ObjetoPanel
    ''' <summary>
    ''' BindingSource field that is Nothing until constructed. Any access before construction raises
    ''' a NullReferenceException.
    ''' </summary>
    Private bindingProductos As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Both lists hold items typed as Object, so code reading them must cast each element back to
    ''' its real type.
    ''' </summary>
    Private listaSecciones As System.Collections.Generic.List(Of Object)
    Private listaProveedores As System.Collections.Generic.List(Of Object)
    ''' <summary>
    ''' Boolean that starts False until some part of the class sets it.
    ''' </summary>
    Private imagenCambiada As Boolean
    ''' <summary>
    ''' Typed by ElementoLista, a type nested in this class. The list is Nothing until created, so
    ''' it must be instantiated before Add or enumeration.
    ''' </summary>
    Private listaElementos As System.Collections.Generic.List(Of frm_ProductoLibro.ElementoLista)

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

    Private objPrincipal As Principal
    Private cnBaseDatos As System.Data.OleDb.OleDbConnection
    Private cnBaseDatosAux As System.Data.OleDb.OleDbConnection
    Private strCadenaConexion As String
    Private objIdiomas As Utilidades.Idiomas
    Private objRedimensionar As Utilidades.Redimensionar
    Private objColorear As Utilidades.Colorear
    Private objVariablesIniciales As Utilidades.VariablesIniciales
    Private strDato1 As String
    Private strDato2 As String
    Private dblValor1 As Double
    Private dblValor2 As Double
    Private strDato3 As String
    Private strDato4 As String
    Private Shared instancia As frm_ProductoTexTallaColor
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents fr_NuevoCodigo As System.Windows.Forms.Panel
    Friend WithEvents fr_NuevoCodigo_2 As System.Windows.Forms.Panel
    Friend WithEvents lblProducto As System.Windows.Forms.Label
    Friend WithEvents cmdCancelarCod As System.Windows.Forms.Button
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
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmdRecuperar As System.Windows.Forms.Button
    Friend WithEvents cmdUltimo As System.Windows.Forms.Button
    Friend WithEvents cmdSiguiente As System.Windows.Forms.Button
    Friend WithEvents cmdAnterior As System.Windows.Forms.Button
    Friend WithEvents cmdPrimero As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents frPrecios As System.Windows.Forms.Panel
    Friend WithEvents btCerrarPrecios As System.Windows.Forms.Button
    Friend WithEvents frProductoTC As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdCancelarPrecio As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarPrecio As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtStockTC As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCodBarrasTC As System.Windows.Forms.TextBox
    Friend WithEvents lblColorInfo As System.Windows.Forms.Label
    Friend WithEvents lblTallaInfo As System.Windows.Forms.Label
    Friend WithEvents lblNomProd As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrecioTC As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCosteTC As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtImpTC As System.Windows.Forms.TextBox
    Friend WithEvents btMuestraPrecios As System.Windows.Forms.Button
    Friend WithEvents btMuestraStock As System.Windows.Forms.Button
    Friend WithEvents gridPrecios As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents frTallas As System.Windows.Forms.Panel
    Friend WithEvents lblNomProdTallaInfo As System.Windows.Forms.Label
    Friend WithEvents btCerrarTallas As System.Windows.Forms.Button
    Friend WithEvents panelTallas As PanelTactil.PanelTactil
    Friend WithEvents panelTallasAsignadas As PanelTactil.PanelTactil
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents frColores As System.Windows.Forms.Panel
    Friend WithEvents lblNomProdColorInfo As System.Windows.Forms.Label
    Friend WithEvents btCerrarColor As System.Windows.Forms.Button
    Friend WithEvents panelColores As PanelTactil.PanelTactil
    Friend WithEvents panelColoresAsignados As PanelTactil.PanelTactil
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btPrecios As System.Windows.Forms.Button
    Friend WithEvents btTallas As System.Windows.Forms.Button
    Friend WithEvents btcolores As System.Windows.Forms.Button
    Friend WithEvents cbMarca As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCodProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chMostrarEnCaja As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picImagen As System.Windows.Forms.PictureBox
    Friend WithEvents lblEjemploColor As System.Windows.Forms.Label
    Friend WithEvents picColor As System.Windows.Forms.PictureBox
    Friend WithEvents txtCodigoBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFiltro As System.Windows.Forms.Label
    Friend WithEvents panelSeccionesF As PanelTactil.PanelTactil
    Friend WithEvents panelProveedoresF As PanelTactil.PanelTactil
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grid_Productos As System.Windows.Forms.DataGridView
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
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
    Friend WithEvents lblNomSeccion As System.Windows.Forms.Label
    Friend WithEvents lblNomProveedor As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btDatosProducto As System.Windows.Forms.Button
    Friend WithEvents tmrPasos As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents panelSecciones As PanelTactil.PanelTactil
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents panelProveedores As PanelTactil.PanelTactil
    Friend WithEvents lblInfoEliminacion As System.Windows.Forms.Label
    Friend WithEvents lblInfoModificacion As System.Windows.Forms.Label
    Friend WithEvents lblInfoNuevo As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblMargen As System.Windows.Forms.Label
    Friend WithEvents txtmargen As System.Windows.Forms.TextBox
    Friend WithEvents cbTemporada As System.Windows.Forms.ComboBox
    Friend WithEvents lblTemporada As System.Windows.Forms.Label
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdQuitarImagen As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtBuscaNomSeccion As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtBuscaNombreProv As System.Windows.Forms.TextBox
    Friend WithEvents cmdImprimirEtiqueta As Button

    Private intValor1 As Integer
    Private objUtilidades As Utilidades.Utilidades1
    Private blnIndicador1 As Boolean
    Private blnIndicador2 As Boolean
    Private blnIndicador3 As Boolean
    Private strDato5 As String
    Private objConexionBD As Utilidades.ConexionBD
    Private intValor2 As Integer
    Private blnIndicador4 As Boolean
    Private strDato6 As String
    Private strDato7 As String
    Private strDato8 As String
    Private lngValor1 As Long
    Private strDato9 As String
    Private strDato10 As String
    Private strDato11 As String
    Private lngValor2 As Long
    Friend WithEvents objpanel_ProvF As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Prov As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_SeccF As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_ColorAsignado As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Color As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_TallaAsignada As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Talla As PanelTactil.ObjetoPanel
    Private bsDatos As System.Windows.Forms.BindingSource
    Private lstDatos1 As System.Collections.Generic.List(Of Object)
    Private lstDatos2 As System.Collections.Generic.List(Of Object)
    Private colSeleccionado As System.Drawing.Color
    Private blnIndicador5 As Boolean
    Private lstTallaColor As System.Collections.Generic.List(Of frm_ProductoTexTallaColor.ElementoTallaColor)
End Class

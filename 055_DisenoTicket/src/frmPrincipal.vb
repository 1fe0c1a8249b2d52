' Declares the private state and the child-control references for one part of a partial Windows
' Forms form class. No field here has an initializer, so each starts at its language default until
' other code assigns it: Nothing for strings, objects and connections, 0 for numbers, False for
' flags, and Color.Empty for colors. The controls are declared Friend WithEvents, which lets event
' handlers attach to them by name through Handles clauses. The one Shared field is common to every
' instance of the form rather than held per window.
Imports UtilidadesNet
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Declarar las variables de los objetos de mi desarrollo
    Private _conexionNet As ConexionNet
    ''' <summary>
    ''' Like every Boolean field here, this starts as False, so code that reads it before anything
    ''' sets it sees False.
    ''' </summary>
    Private _isInitialized As Boolean
    ''' <summary>
    ''' Starts at 0, and 0 can also be a real list index, so a read of 0 does not show whether a
    ''' selection was ever stored.
    ''' </summary>
    Private _selectedIndex As Integer
    Private _isDirty As Boolean
    ''' <summary>
    ''' Like the other String fields, this starts as Nothing rather than as a string value. Calling
    ''' members such as Length or Trim on it before assignment throws NullReferenceException, while
    ''' the VB operators &amp; and Len treat Nothing as having no characters.
    ''' </summary>
    Private _ticketNumber As String
    Private _ticketTitle As String
    Private _customerName As String
    Private _customerAddress As String
    Private _customerPhone As String
    Private _customerCity As String
    Private _paymentMethod As String
    Private _currencyCode As String
    Private _printFlag As Boolean
    Private _showQrCode As Boolean
    Private _logoPath As String
    Private _imagePath As String
    Private _fontName As String
    Private _headerText As String
    Private _footerText As String
    ''' <summary>
    ''' Defaults to 0, so a loop written For i = 1 To _copyCount would run zero times until a count
    ''' is assigned.
    ''' </summary>
    Private _copyCount As Integer
    Private _printer As Imprimir
    Private _lastMessage As String
    Private _lineCount As Integer
    Private _separatorText As String
    ''' <summary>
    ''' Single is the size type taken by the Font(String, Single) constructor, so these sizes can be
    ''' passed to it without conversion.
    ''' </summary>
    Private _bodyFontSize As Single
    Private _titleFontSize As Single
    Private _tipConceptActive As Boolean
    Private _sourceDirectory As String
    Private _outputDirectory As String
    ''' <summary>
    ''' Declaring the connection neither creates nor opens it. Once created, it holds a database
    ''' resource that stays open until Close or Dispose is called.
    ''' </summary>
    Private _databaseConnection As OleDbConnection
    ''' <summary>
    ''' A separate OleDbConnection object with its own state, so opening or closing one of these two
    ''' connections has no effect on the other.
    ''' </summary>
    Private _backupConnection As OleDbConnection
    'Para poder redimensionar
    Private _resizer As RedimensionarNet
    'Objeto para poder cambiar los colores de los componentes.
    Private _colorizer As ColorearNet
    Private _selectedLanguage As String
    Private _languageCode As String
    ''' <summary>
    ''' Double is binary floating point, so decimal amounts are not always exact. For example, 0.1 +
    ''' 0.2 gives 0.30000000000000004, and a comparison with = against 0.3 returns False.
    ''' </summary>
    Private _subtotalAmount As Double
    Private _totalAmount As Double
    Private _tariffText As String
    Private _discountText As String
    Private _cashierName As String
    Private _languages As IdiomasNet

#Region "Colores"
    ''' <summary>
    ''' Color is a structure, so these unset fields equal Color.Empty, whose alpha is 0; painting
    ''' with it draws nothing visible.
    ''' </summary>
    Private _primaryColor As Color
    Private _secondaryColor As Color
    Private _accentColor As Color
#End Region

#Region "Shared vars"
    ''' <summary>
    ''' Shared means one slot for the whole class, not one per form. It is Nothing until assigned,
    ''' and any form stored in it stays reachable for as long as the reference remains.
    ''' </summary>
    Private Shared _instance As frmPrincipal
#End Region

    ''' <summary>
    ''' An IContainer reference that is Nothing until assigned. No component is added to it by this
    ''' declaration.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls visible to the whole assembly. A WithEvents variable is compiled
    ''' as a property, so assigning a different control to it moves Handles-bound handlers from the
    ''' old object to the new one. Renaming one of these variables breaks every Handles clause that
    ''' names it.
    ''' </summary>
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents tmrIdiomas As Timer
    ''' <summary>
    ''' VB identifiers accept letters such as ñ, so this name is valid as written and must be
    ''' matched exactly wherever it is referenced.
    ''' </summary>
    Friend WithEvents cmdGuardarDiseño As Button
    Friend WithEvents bt_salir As Button
    Friend WithEvents cmdPie As Button
    Friend WithEvents cmdDetalles As Button
    Friend WithEvents cmdDatosCliente As Button
    Friend WithEvents cmdCabecera As Button
    Friend WithEvents cmdPruebaConImagen As Button
    Friend WithEvents ListaCabecera As System.Windows.Forms.ListBox
    Friend WithEvents cmdImprimirPrueba As Button
    Friend WithEvents Panel6 As Panel
    Friend WithEvents frImagen As Panel
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents picLogo As PictureBox
    Friend WithEvents txtLinea_8 As TextBox
    Friend WithEvents txtLinea_7 As TextBox
    Friend WithEvents txtLinea_6 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents txtLinea_5 As TextBox
    Friend WithEvents txtCodBarras As TextBox
    Friend WithEvents txtLinea_4 As TextBox
    Friend WithEvents txtLinea_3 As TextBox
    Friend WithEvents txtLinea_2 As TextBox
    Friend WithEvents txtLinea_1 As TextBox
    Friend WithEvents lbl_txtComentarioFinal As TextBox
    Friend WithEvents lbl_txtGracias As TextBox
    Friend WithEvents lbl_txtImpuestosIncluidos As TextBox
    Friend WithEvents lbl_txtFormaPago As TextBox
    Friend WithEvents Panel9 As Panel
    Friend WithEvents lblSubtotal As TextBox
    Friend WithEvents lblValSubTotal As Label
    Friend WithEvents lblTottalneFens As Label
    Friend WithEvents Panel10 As Panel
    Friend WithEvents lbl_txtCuota As TextBox
    Friend WithEvents lbl_txtBase As TextBox
    Friend WithEvents lbl_txtNomImpuesto As TextBox
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents lbl_txtCambio As TextBox
    Friend WithEvents lbl_txtEntrega As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents lbl_txtTotalFinal As TextBox
    Friend WithEvents lbl_txtTotal As TextBox
    Friend WithEvents lbl_txtPUnit As TextBox
    Friend WithEvents lbl_txtDescripcion As TextBox
    Friend WithEvents lbl_txtUds As TextBox
    Friend WithEvents Label58 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents lbl_txtPoblacion As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents lbl_txtDireccion As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents lbl_txtTelefono As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents lbl_txtDNI As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents lbl_txtCliente As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents lbl_txtEmpleado As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents lbl_txtNomTicket As TextBox
    ''' <summary>
    ''' The Global prefix makes the name resolve from the root namespace. This is needed because the
    ''' type shares its name with its namespace, which would otherwise be looked up relative to the
    ''' current scope.
    ''' </summary>
    Friend WithEvents LineaHorizontal1 As Global.LineaHorizontal.LineaHorizontal
    Friend WithEvents SeparacionSuperior As Panel
    Friend WithEvents lblNumDecimales As Label
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents Label43 As Label
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Label41 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents lblNumCaracteres As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Label39 As Label
    Friend WithEvents pic_icono As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents frPie As Panel
    Friend WithEvents Label61 As Label
    Friend WithEvents lblCaracteres As Label
    Friend WithEvents lblNumLineas As Label
    Friend WithEvents picLineasMas As PictureBox
    Friend WithEvents PicLineasMenos As PictureBox
    Friend WithEvents Label36 As Label
    Friend WithEvents txtComentarioFinal As TextBox
    Friend WithEvents txtGracias As TextBox
    Friend WithEvents txtImpuestosIncluidos As TextBox
    Friend WithEvents txtFormaPago As TextBox
    Friend WithEvents frDetalles As Panel
    Friend WithEvents Panel12 As Panel
    Friend WithEvents BtnOnOffVariasLineasDesc As btnOnOff
    Friend WithEvents btnOnOffCodBarrasDesc As btnOnOff
    Friend WithEvents btnSubTotal As btnOnOff
    Friend WithEvents btnOnOffTottalneFens As btnOnOff
    Friend WithEvents btnOnOffDesglose As btnOnOff
    Friend WithEvents btnOnOffPUnitario As btnOnOff
    Friend WithEvents Label62 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents txtCuota As TextBox
    Friend WithEvents txtBase As TextBox
    Friend WithEvents txtNomImpuesto As TextBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents txtCambio As TextBox
    Friend WithEvents txtEntrega As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtTotalFinal As TextBox
    Friend WithEvents txtTotal As TextBox
    Friend WithEvents txtPUnit As TextBox
    Friend WithEvents txtDescripcion As TextBox
    Friend WithEvents txtUds As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents frCabecera As Panel
    Friend WithEvents btnOnOffNombre As btnOnOff
    Friend WithEvents btnOnOffEmail As btnOnOff
    Friend WithEvents btnOnOffTelefono As btnOnOff
    Friend WithEvents btnOnOffWeb As btnOnOff
    Friend WithEvents btnOnOffCIF As btnOnOff
    Friend WithEvents btnOnOffProvincia As btnOnOff
    Friend WithEvents btnOnOffPoblacion As btnOnOff
    Friend WithEvents btnOnOffDireccion As btnOnOff
    Friend WithEvents btnOnOffImagen As btnOnOff
    Friend WithEvents Label14 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtEditar As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents lblTituloCabecera As Label
    Friend WithEvents btnOnOffCodBarras As btnOnOff
    Friend WithEvents frDatosCliente As Panel
    Friend WithEvents Label16 As Label
    Friend WithEvents txtPoblacion As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents txtDireccion As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtTelefono As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtDNI As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtCliente As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents txtEmpleado As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents txtNomTicket As TextBox
    Friend WithEvents lb_stopie As Label
    Friend WithEvents lb_stodetallesticket As Label
    Friend WithEvents lb_stodatoscliente As Label
    Friend WithEvents lb_stocabecera As Label
    Friend WithEvents cmdconfiguracion As Button
    Friend WithEvents frconfiguracion As Panel
    Friend WithEvents lblTipoLetra As Label
    Friend WithEvents lblTamLetraCuerpo As Label
    Friend WithEvents lblTamLetraTitulo As Label
    ''' <summary>
    ''' A TrackBar Value is an Integer kept between Minimum and Maximum, and setting it outside that
    ''' range throws ArgumentOutOfRangeException. Assigning the Value to a Single field is a
    ''' widening conversion, so it needs no cast.
    ''' </summary>
    Friend WithEvents SelectorTamCuerpo As TrackBar
    Friend WithEvents SelectorTamTitulo As TrackBar
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is selected, so code that indexes Items with it must
    ''' handle that case first.
    ''' </summary>
    Friend WithEvents ListTipoFuente As ListBox
    Friend WithEvents Label66 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents lblTituloConfiguracion As Label
    Friend WithEvents lblPosImagen As Label
    Friend WithEvents PictureBox9 As PictureBox
    ''' <summary>
    ''' Through the scroll bar itself, the user can only reach a Value of Maximum - LargeChange + 1.
    ''' For example, with Maximum 100 and LargeChange 10, the largest value the user can reach is
    ''' 91, while code can still set 100.
    ''' </summary>
    Friend WithEvents VScrollBar1 As VScrollBar
    Friend WithEvents HScrollBar1 As HScrollBar
    Friend WithEvents lblTamLetraCocina As Label
    Friend WithEvents SelectorTamCocina As TrackBar
    Friend WithEvents Label69 As Label
    Friend WithEvents btnDiseñoEcuador As btnOnOff
    Friend WithEvents Label68 As Label
    Friend WithEvents BtnOnOffCodQR As btnOnOff
    Friend WithEvents Label70 As Label
    ''' <summary>
    ''' Like the separator line control, this type shares its name with its namespace, so the Global
    ''' prefix is needed to resolve it from the root.
    ''' </summary>
    Friend WithEvents BotonAyuda1 As Global.BotonAyuda.BotonAyuda
    ''' <summary>
    ''' Checked starts False, and CheckedChanged fires both when the user clicks and when code sets
    ''' Checked to a different value.
    ''' </summary>
    Friend WithEvents chkGraciasCentrado As CheckBox
    Friend WithEvents chkImpuestosCentrado As CheckBox
    Friend WithEvents chkFPagoCentrado As CheckBox
    Friend WithEvents frPropina As Panel
    Friend WithEvents btnActivarPropina As btnOnOff
    Friend WithEvents BtnOnOffPropinaPreticket As btnOnOff
    Friend WithEvents Label74 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents BtnOnOffConceptoPropina As btnOnOff
    Friend WithEvents Label73 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents txtConcepto As TextBox
    ''' <summary>
    ''' Text is always a String, so the percentage must be parsed before use. Double.TryParse
    ''' returns False on non-numeric text instead of throwing an exception.
    ''' </summary>
    Friend WithEvents txtPorcentajeRecargo As TextBox
    Friend WithEvents btnVerPropina As Button
    Friend WithEvents lblRecargoProbina As Label
    Friend WithEvents lbl_txtConceptoPropina As TextBox
    Friend WithEvents lblTituloPropina As Label
    Friend WithEvents lblTituloDatosclientes As Label
    Friend WithEvents lblTituloPie As Label
    Friend WithEvents lblTituloDetalles As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents txtOpc1 As TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents BtnSugerencia As btnOnOff
    Friend WithEvents Label67 As Label
    Friend WithEvents txtOpc3 As TextBox
    Friend WithEvents Label80 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents txtOpc2 As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents Label79 As Label
    ''' <summary>
    ''' A Panel hides or disables all of its child controls when its own Visible or Enabled property
    ''' is set to False.
    ''' </summary>
    Friend WithEvents frSugerenecia As Panel
    Friend WithEvents cmdTam3 As Button
    Friend WithEvents cmdTam2 As Button
    Friend WithEvents cmdTam1 As Button

End Class

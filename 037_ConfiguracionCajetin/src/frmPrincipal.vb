' Declares the state behind a Windows Forms screen that, judging by its controls, sets up printer
' connections. This part of the form holds fields only: it holds database connection objects,
' working strings and counters, helper objects from UtilidadesNet, and the controls. The controls
' are grouped in panels with text boxes and labels. Port choices are radio buttons: COM1 to COM4,
' LPT1 and LPT2, and USB. There are also grids of brand, model and sequence rows, a numeric keypad
' and a printer combo box. Every field starts as Nothing or its type's default until other code of
' the form assigns it.
Imports UtilidadesNet
Imports System.Drawing.Printing
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "CONEXION A BASES DE DATOS"
    ''' <summary>
    ''' Declared with Dim at class scope, so this and the other Dim fields are private to
    ''' frmPrincipal. They are still visible to every partial part of the class.
    ''' </summary>
    Dim cn As ConexionNet
    ''' <summary>
    ''' Connection details are kept as plain strings, separate from the connection objects below. A
    ''' string can be built or changed before any connection is opened with it.
    ''' </summary>
    Dim strConn As String
    Dim strServidorTPV As String
    Dim strBaseDatosTPV As String
    ''' <summary>
    ''' A TextBox held in a field without WithEvents, so no method can attach to its events through
    ''' a Handles clause. Any event wiring would need AddHandler.
    ''' </summary>
    Dim RaizJALNEREN As TextBox
    Dim Sql As String
    Dim strCadena As String
    ''' <summary>
    ''' The counters i and ii live at class level, so their values persist between calls. Any two
    ''' methods that loop with them share the same variables, and a method that calls another
    ''' mid-loop can find its counter changed.
    ''' </summary>
    Dim i As Integer
    Dim ii As Integer
    ''' <summary>
    ''' There are two separate OleDb connections, one per database. Each can be opened, closed or
    ''' left failed on its own, and a command must be given the connection for the database it
    ''' targets.
    ''' </summary>
    Dim BDTpv As OleDbConnection
    Dim BDCajetin As OleDbConnection
#End Region

    'para controladores de entrada y salida ---------------------------------------------------------
    Dim redi As RedimensionarNet
    Dim col As ColorearNet
    Dim strCodigo As String
    Dim strDescripcion As String
    ''' <summary>
    ''' Stored as Double, so whole numbers are exact only up to 2^53. Comparing a computed Double
    ''' for equality can fail after arithmetic that produces fractions.
    ''' </summary>
    Dim lOperacion As Double
    Dim lRegistro As Double
    Dim strSqlStr As String
    Dim RsTemp As String
    Dim DbsTemp As String
    Dim oIdiomas As IdiomasNet

    ''' <summary>
    ''' Color is a structure, so these two hold Color.Empty until assigned. A control painted with
    ''' Color.Empty falls back to its default or inherited colour.
    ''' </summary>
    Dim COLOR_SELECCIONADO As System.Drawing.Color
    Dim COLOR_ERROR As System.Drawing.Color
    ''' <summary>
    ''' Shared, so there is one value for the whole application rather than one per form instance.
    ''' It is Nothing until something stores a frmPrincipal in it.
    ''' </summary>
    Private Shared m_FormDefInstance As frmPrincipal

    ''' <summary>
    ''' A designer-style container for non-visual components, such as the timer declared below.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents controls can be reached from anywhere in the assembly, while Private
    ''' WithEvents ones only from this class. Both kinds can have handlers bound with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Private WithEvents SeparacionInferior As System.Windows.Forms.Panel
    Private WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread. Its handler can read and change these
    ''' controls directly without marshalling.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents frCortePapel As System.Windows.Forms.Panel
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shown with three text columns; each cell value is an object, so reading one needs a Nothing
    ''' check before converting.
    ''' </summary>
    Friend WithEvents gridCortePapel As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Private WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Private WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Private WithEvents cmdOtras_3 As System.Windows.Forms.Button
    Private WithEvents Button13 As System.Windows.Forms.Button
    Private WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Private WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Private WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Private WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Private WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons switch each other off only among siblings in the same parent container. Which
    ''' panel holds opt_USB, the COM options and the LPT options decides which choices exclude each
    ''' other.
    ''' </summary>
    Friend WithEvents opt_USB As System.Windows.Forms.RadioButton
    Private WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Private WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Private WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Private WithEvents TextBox43 As System.Windows.Forms.TextBox
    Private WithEvents Label48 As System.Windows.Forms.Label
    Private WithEvents TextBox44 As System.Windows.Forms.TextBox
    Private WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Private WithEvents Label50 As System.Windows.Forms.Label
    Private WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Private WithEvents cmdOtras As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Private WithEvents TextBox11 As System.Windows.Forms.TextBox
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents TextBox12 As System.Windows.Forms.TextBox
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents TextBox13 As System.Windows.Forms.TextBox
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents TextBox14 As System.Windows.Forms.TextBox
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents TextBox15 As System.Windows.Forms.TextBox
    Private WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents TextBox6 As System.Windows.Forms.TextBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents TextBox7 As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents TextBox8 As System.Windows.Forms.TextBox
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents TextBox9 As System.Windows.Forms.TextBox
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents TextBox10 As System.Windows.Forms.TextBox
    Private WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Only one of the COM options can be checked at a time when they share a parent. A check of
    ''' Checked on each in turn finds at most one True.
    ''' </summary>
    Friend WithEvents opt_Com4 As System.Windows.Forms.RadioButton
    Private WithEvents opt_Com3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_Com2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_Com1 As System.Windows.Forms.RadioButton
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents TextBox5 As System.Windows.Forms.TextBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents TextBox4 As System.Windows.Forms.TextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents TextBox3 As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents TextBox2 As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents TextBox1 As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents cmd_Salir As System.Windows.Forms.Button
    Private WithEvents cmdAyudaHtml As System.Windows.Forms.Button
    Private WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents fr_OtrasSecuencias As System.Windows.Forms.Panel
    Private WithEvents Label39 As System.Windows.Forms.Label
    ''' <summary>
    ''' Rows here carry three text columns named Marca, Modelo and Secuencia.
    ''' </summary>
    Friend WithEvents grid_Otras As System.Windows.Forms.DataGridView
    Private WithEvents Marca As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Modelo As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Secuencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents PanelImpresoraParalelo As System.Windows.Forms.Panel
    Private WithEvents Label52 As System.Windows.Forms.Label
    ''' <summary>
    ''' The LPT choices sit in the PanelImpresoraParalelo declaration group. Hiding that panel also
    ''' hides both radio buttons.
    ''' </summary>
    Friend WithEvents opt_LPT2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LPT1 As System.Windows.Forms.RadioButton
    Private WithEvents Label29 As System.Windows.Forms.Label
    Private WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Private WithEvents Label33 As System.Windows.Forms.Label
    Private WithEvents Label34 As System.Windows.Forms.Label
    Private WithEvents Panel6 As System.Windows.Forms.Panel
    Private WithEvents cmdOtras_2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Private WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents TextBox17 As System.Windows.Forms.TextBox
    Private WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents TextBox18 As System.Windows.Forms.TextBox
    Private WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents TextBox19 As System.Windows.Forms.TextBox
    Private WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Private WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Private WithEvents TextBox21 As System.Windows.Forms.TextBox
    Private WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents TextBox22 As System.Windows.Forms.TextBox
    Private WithEvents Label25 As System.Windows.Forms.Label
    Private WithEvents TextBox23 As System.Windows.Forms.TextBox
    Private WithEvents Label26 As System.Windows.Forms.Label
    Private WithEvents TextBox24 As System.Windows.Forms.TextBox
    Private WithEvents Label27 As System.Windows.Forms.Label
    Private WithEvents TextBox25 As System.Windows.Forms.TextBox
    Private WithEvents Label28 As System.Windows.Forms.Label
    Private WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Keypad digit buttons plus bt_ce, declared out of numeric order. Because each is WithEvents,
    ''' one method can list several of them in a single Handles clause.
    ''' </summary>
    Private WithEvents bt_8 As System.Windows.Forms.Button
    Private WithEvents bt_9 As System.Windows.Forms.Button
    Private WithEvents bt_6 As System.Windows.Forms.Button
    Private WithEvents bt_5 As System.Windows.Forms.Button
    Private WithEvents bt_4 As System.Windows.Forms.Button
    Private WithEvents bt_1 As System.Windows.Forms.Button
    Private WithEvents bt_2 As System.Windows.Forms.Button
    Private WithEvents bt_3 As System.Windows.Forms.Button
    Private WithEvents bt_7 As System.Windows.Forms.Button
    Private WithEvents bt_0 As System.Windows.Forms.Button
    Private WithEvents bt_ce As System.Windows.Forms.Button
    Private WithEvents frTeclado As System.Windows.Forms.Panel
    ''' <summary>
    ''' These group boxes are Public, so code outside the assembly that holds a form instance can
    ''' reach them too.
    ''' </summary>
    Public WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Controls of types from the LineaHorizontal and BotonAyuda namespaces, placed on the form
    ''' like any other control.
    ''' </summary>
    Private WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Private WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    ''' <summary>
    ''' A ComboBox, so the chosen printer is read from its Text or SelectedItem. With nothing
    ''' selected, SelectedItem is Nothing.
    ''' </summary>
    Private WithEvents txtImpresora As System.Windows.Forms.ComboBox
    Private WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' A panel with its own labels and buttons. Its Visible state can be switched as a unit
    ''' independently of the rest of the form.
    ''' </summary>
    Private WithEvents frSinImpresoras As System.Windows.Forms.Panel
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Private WithEvents Label62 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared as a Button despite its prefix, so it raises Click like btnImpresoras.
    ''' </summary>
    Private WithEvents lblImpresoras As System.Windows.Forms.Button
    Private WithEvents btnImpresoras As System.Windows.Forms.Button
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents Label64 As System.Windows.Forms.Label
    Private WithEvents Label63 As System.Windows.Forms.Label
    Private WithEvents Label66 As System.Windows.Forms.Label
    Private WithEvents Label65 As System.Windows.Forms.Label
End Class

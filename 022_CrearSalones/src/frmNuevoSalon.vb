' Declares the fields of the form class frmNuevoSalon: its database connections, helper objects,
' settings read at run time, its colours and all of its controls. Any method of the class can
' share these values because they live on the form instance and not in local variables. Controls
' and objPanel_empleado are declared WithEvents, so any method of the class can bind to their
' events with a Handles clause. Every other field is a plain reference or value, and the form's
' own code must assign it before use.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports UtilidadesNet
Imports PanelTactil2017
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNuevoSalon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Held as fields so each connection outlives a single event handler and can be opened, reused
    ''' and closed across several handlers of the form.
    ''' </summary>
    Private baseCentral As OleDbConnection
    Private baseNueva As OleDbConnection
    Private redimensionador As RedimensionarNet
    Private colorear As ColorearNet

    ''' <summary>
    ''' Credentials kept as plain String fields for as long as the form instance lives.
    ''' </summary>
    Private usuario As String
    Private password As String

    ''' <summary>
    ''' Double fields, so decimal values copied into them from the NumericUpDown controls (whose
    ''' Value is Decimal) pass through binary floating point, and exact comparisons may need
    ''' rounding.
    ''' </summary>
    Private gimpuesto As Double
    Private grecargo As Double
    Private servidor As String
    Private baseEmpleados As String
    Private idmoneda As String

    Private listaIdiomas As IdiomasNet
    ''' <summary>
    ''' Color is a structure, so these private colours are Color.Empty until code assigns them.
    ''' </summary>
    Private colorGrey As Color
    Private colorBlue As Color

    ''' <summary>
    ''' Public fields rather than properties, so any code holding the form can set a colour directly
    ''' with no validation or change notification; any colour not set stays Color.Empty.
    ''' </summary>
    Public color_padre As Color
    Public color_resalto As Color
    Public color_boton As Color
    Public color_marcoboton As Color
    Public color_hijo As Color
    Public color_letra As Color
    Public color_cajatexto As Color
    Public color_foco As Color

    ''' <summary>
    ''' Container for non-control components such as a Timer, so they can be disposed together with
    ''' the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    Friend WithEvents pic_icono As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can change labels and
    ''' buttons directly without Invoke.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents pic_foto_mesa As System.Windows.Forms.PictureBox
    Friend WithEvents btnColor As System.Windows.Forms.Button
    ''' <summary>
    ''' RadioButtons with the same parent container uncheck each other automatically. Only one of
    ''' the pair can be selected unless they are placed in different containers.
    ''' </summary>
    Friend WithEvents RadioBarra As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSalon As System.Windows.Forms.RadioButton
    Friend WithEvents lb_proveedores As System.Windows.Forms.Label
    Friend WithEvents PanelTactilSalones As PanelTactil2017.PanelTactil
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lb_nombre As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkActivo As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' NumericUpDown clamps Value to its Minimum and Maximum, so values set from code outside that
    ''' range raise an exception instead of being stored.
    ''' </summary>
    Friend WithEvents selRecargo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pic_foto As System.Windows.Forms.PictureBox
    Friend WithEvents lb_diapago As System.Windows.Forms.Label
    Friend WithEvents selNroMesas As System.Windows.Forms.NumericUpDown
    Friend WithEvents txt_nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SelcPosicion As System.Windows.Forms.NumericUpDown
    Friend WithEvents MarcoSolvermedia1 As MarcoSolvermedia.MarcoSolvermedia
    Friend WithEvents SeparacionInferior As System.Windows.Forms.Panel
    Friend WithEvents bt_nuevo As System.Windows.Forms.Button
    Friend WithEvents bt_modificar As System.Windows.Forms.Button
    Friend WithEvents bt_eliminar As System.Windows.Forms.Button
    Friend WithEvents bt_cancelar As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents selImpuestoRecargo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents bt_ce As System.Windows.Forms.Button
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
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents txtNombreRecargo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda

    Private conexionABase As ConexionNet

    ''' <summary>
    ''' With WithEvents, Handles clauses follow the variable: assigning another ObjetoPanel here
    ''' moves the handlers to the new object, and setting Nothing detaches them.
    ''' </summary>
    Friend WithEvents objPanel_empleado As PanelTactil2017.ObjetoPanel

    ''' <summary>
    ''' Names of schemas and databases held as strings; they stay Nothing until assigned, so string
    ''' building with them must run after they are set.
    ''' </summary>
    Private sEsquema As String
    Private basesLocales As String
    Private baseCentralTorrePisos As String
    Private baseCentralPedidos As String
    ''' <summary>
    ''' Boolean field, False until code sets it.
    ''' </summary>
    Private esTienda As Boolean
    Private baseCentralModificadores As String
    Private baseCentralImpuestos As String
    ''' <summary>
    ''' Integer fields, zero until code sets them.
    ''' </summary>
    Private franqProductos As Integer
    Private franqProveedores As Integer

    ''' <summary>
    ''' Plain TextBox reference without WithEvents, so assigning a box here attaches no handlers. It
    ''' only records which box code later reads or writes.
    ''' </summary>
    Private textobuscado As TextBox
    Private comprobador As ComprobacionesNet
End Class

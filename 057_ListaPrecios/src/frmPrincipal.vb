' Declares the state of the main price-list form: two OleDb connections, helper objects from
' UtilidadesNet, configuration values, a palette of colors, a shared instance reference and the
' buttons of a touch keypad. The class holds no logic of its own. These fields keep state for the
' form's whole lifetime, so every part of the partial class reads and writes the same values.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports PanelTactil2017

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    '-------------------CARGAR BBDD-----------------
    Dim conexion As ConexionNet

    Dim numerotrabajadores As Integer
    Dim fila As Integer

    Dim pin As String
    Dim piel As Integer

    Dim comprobacionFocoFormulario As Boolean
    Dim cyo As ComprobacionesNet
    Dim cajaent As TextBox
    Dim numfilas As Integer

    ''' <summary>
    ''' Declared WithEvents, so methods of this class can subscribe to the panel's events with
    ''' Handles clauses. Those handlers attach only while the field holds an object.
    ''' </summary>
    Friend WithEvents objPanel_Terminal As PanelTactil2017.ObjetoPanel

    '------------------------Variables---------------
    Friend VNumeroVersion_BBDDTPV As Integer

    '-------------Variables GLobales conexiones BBDD-------
    'Conexiones Siempre abiertas
    'conexion principal
    Dim cn As OleDbConnection
    ''' <summary>
    ''' A second connection, separate from cn. Each OleDbConnection keeps its own open state, so
    ''' work on one does not tie up the other.
    ''' </summary>
    Dim cn_consulta As OleDbConnection

    Dim w As RedimensionarNet
    Dim colorNet As ColorearNet
    'Variables fichero de configuración
    Dim NomEmpresaConfigIni As String
    Dim DirImagenes As String
    Dim dato_decimal1 As Double
    Dim dato_decimal2 As Double
    Dim DirConfigIni As String
    Dim caja As String
    Dim IdiomaConfigIni As String

    Dim translator As IdiomasNet

    'colores
    Dim cfon As System.Drawing.Color
    Dim chov As System.Drawing.Color

    ''' <summary>
    ''' These colors are Public rather than Dim. Code outside this form that holds a reference to it
    ''' can read and change them.
    ''' </summary>
    Public color_padre As Color
    Public color_resalto As Color
    Public color_boton As Color
    Public color_marcoboton As Color
    Public color_hijo As Color
    Public color_letra As Color
    Public color_cajatexto As Color
    Public color_foco As Color
    Public color_nieto As Color
    Public color_linea As Color

    ''' <summary>
    ''' Shared, so there is one field for the whole class rather than one per form object. Whatever
    ''' is stored here can be reached without a reference to a particular frmPrincipal.
    ''' </summary>
    Private Shared instancia As frmPrincipal

    'Requerido por el Diseñador de Windows Forms
    Private componentes As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that its CheckedChanged and other events can be bound with Handles.
    ''' </summary>
    Friend WithEvents chkActivarLista As System.Windows.Forms.CheckBox
    'teclado tactil
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    ''' <summary>
    ''' The digit keys bt_0 to bt_9 and bt_ce, together with the numbered ButtonNN fields, are all
    ''' WithEvents. Handles clauses can therefore wire them to click handlers. The ButtonNN names do
    ''' not reveal what each key does.
    ''' </summary>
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
End Class

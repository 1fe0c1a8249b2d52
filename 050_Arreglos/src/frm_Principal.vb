Imports Utilidades
Imports System.Data.OleDb
Imports PanelTactil
Imports Recuperar
Imports Buscar
Imports ConfRegional

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    Private clUtilidades As Utilidades.Utilidades1

    Private _conn As ConexionBD

    Private _con_Tabla As New DataSet
    Dim ventana_semaforo As Boolean
    Dim semaforo_pintado As Boolean
    Dim _debug As Boolean


    Dim conectando As Boolean

    Dim operacion As Integer
    Dim otra_ventana As String
    Dim filtro_extra As String = ""


    Dim _integrar_calendario As Boolean
    Dim _amador As Long
    Dim _salida As String = ""

    Dim _cargar_tabla_responsable As Boolean
    Dim _cargar_modulo_separacion As Boolean
    Dim _testigo As Long

    Dim _obtener_valores_salida As String
    ''' <summary>
    ''' Overwritten in the constructor by launch argument 42, so this default only lasts until then.
    ''' </summary>
    Dim _obtener_valores_salida_seleccionados As String = ""
    Dim _cadena_extra As String

    'barra hija
    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Secc_Mto As PanelTactil.ObjetoPanel

   
    Private enlace_con_datos As New BindingSource

    Private cn As OleDb.OleDbConnection

    Private cTamaño As Redimensionar
    Private clColorear As Utilidades.Colorear

    Private cVarIniciales As New VariablesIniciales

    Private _nombredisco As String
    Private _nombreproc As String
    Private sinonimo_central As Double
    Private sinonimo_delegacion As Double
    Private _nombrebd As String
    Private _nombrebdG As String

    Private _idiomaTrad As String
    Private idiomas As Utilidades.Idiomas
    ''' <summary>
    ''' Shared across all instances and set only by the first constructor call.
    ''' </summary>
    Private Shared ninstance As frm_Principal

    Private components As System.ComponentModel.IContainer

    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents chMostrarEnCaja As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblEjemploColor As System.Windows.Forms.Label
    Friend WithEvents picImagen As System.Windows.Forms.PictureBox
    Friend WithEvents txtDuracion As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSegundoImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grid_Arreglos As System.Windows.Forms.DataGridView
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label24 As System.Windows.Forms.Label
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
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label

    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtPrecio2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label


    Friend WithEvents lblDll As System.Windows.Forms.Label


    ''' <summary>
    ''' Requires an open-ready OleDbConnection and the launch argument layout described below; the
    ''' constructor fails on either being wrong.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar,
                   ByVal idiomaTrad As String)



        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        idiomas = New Utilidades.IdiomasTra_Globales

        ' The first form constructed becomes the shared instance; nothing here replaces it
        ' afterwards.
        If ninstance Is Nothing Then
            ninstance = Me
        Else
            ' Every later form reuses the first form's language object, so all screens share one
            ' translation state; the object created just above is then dropped.
            idiomas = ninstance.idiomas  'añadido aquí para lanzar desde el principal
        End If


        ' Launch arguments are read by fixed position when the program is launched with all 44 of
        ' them; otherwise the defaults stay. A value CBool or CLng cannot convert throws
        ' InvalidCastException before the form finishes building.
        If My.Application.CommandLineArgs.Count > 43 Then
        _debug = CBool(My.Application.CommandLineArgs(3))

        _integrar_calendario = CBool(My.Application.CommandLineArgs(31))

        _obtener_valores_salida = CStr(My.Application.CommandLineArgs(37))

        _cargar_tabla_responsable = CBool(My.Application.CommandLineArgs(38))

        _cargar_modulo_separacion = CBool(My.Application.CommandLineArgs(39))
        _obtener_valores_salida_seleccionados = CStr(My.Application.CommandLineArgs(42))
        ' CLng rounds a decimal argument to the nearest whole number, with halves going to the
        ' even neighbour, so "2.5" gives 2.
        _testigo = CLng(My.Application.CommandLineArgs(43))
        End If


        '######modo trabajo
        cn = conexion
        ' These must be set before the colouring helper is created below, because it receives
        ' them.
        _nombredisco = disco
        _nombreproc = proc
        '--------------------



        clColorear = New Utilidades.Colorear(cn, _nombredisco, _nombreproc, _
                                            System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString)

        cTamaño = tamaño

        '-----------------------------

        _idiomaTrad = idiomaTrad
        ' Plain concatenation with no separator, so a disco of "D1" and a proc of "P1" give
        ' "D1P1". Any separator has to be part of one of the inputs.
        _nombrebd = _nombredisco + _nombreproc

        ' Runs only after the connection, names and language are stored above.
        _nombrebdG = obtenerNombreBD()

        lanzarPrincipal()

        ' Configuration is loaded last, after the main screen has been set up.
        cargarFicherosConfiguracion()


    End Sub

End Class

' Sets up a book product form by collecting a manual connection, a reports connection, the
' database name and a resizing helper, then running lanzarPrincipal followed by
' CargarIdiomaSeleccionado. lanzarPrincipal loads the constant lists, colours the form, resizes it
' and stores the resulting size. Translation runs only when the language differs from
' "CASTELLANO". The shared Instance property keeps a single form: it creates one on the first call
' and activates the existing one on later calls.
Imports System.Data.OleDb
Imports Utilidades.FuncionesGlobales
Imports Utilidades.CadenasConexion
Imports System.Reflection
Partial Public Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    Dim MiPrincipal As New Principal
    Dim ConexionRstInformes As OleDbConnection
    Dim ConexionManual As OleDbConnection
    Dim LNombreBasedeDatos As String
    Dim Idiomas As Utilidades.Idiomas
    Dim redimensionar As Utilidades.Redimensionar
    Dim Colores As Utilidades.Colorear
    Dim variables As New Utilidades.VariablesIniciales
    Dim ancho As Double
    Dim alto As Double
    Dim idioma As String
    Dim debugging As Boolean = True
    Dim rwsLibro As Boolean = True
    Dim CargandoRegistro As Boolean = False
    Dim ValorAnterior As String = ""
    Dim IdAcceso As Integer = 2
    Dim NumeroLibro As String = -1
    Dim CodigoISLA As String = -1
    Dim ImagenGeneral As String = ""
    Dim PaginaActual As String = ""
    Dim identificador As Long = -1
    Dim CargandoRegistro1 As New BindingSource
    Dim CargaEstados As New List(Of Object)
    Dim MontandoWesterns As New List(Of Object)
    Dim Desde_JazzHipnosis As Boolean = True
    Dim DiscoProc As String
    Dim PescarGenerico As String
    Dim PescarEspecifico As String
    Dim ListadoAutores As New List(Of frm_ProductoLibro.c_Autores_Ficha_Producto)
#End Region
#Region "Localizacion de Datos y Parametros de inicio"
    ''' <summary>
    ''' Asks MiPrincipal for the disk and processor strings and the manual connection, so it needs
    ''' no arguments. idioma is never assigned here, so it stays Nothing, which Visual Basic
    ''' compares as an empty string. CargarIdiomaSeleccionado therefore always translates a form
    ''' built this way.
    ''' </summary>
    Public Sub New()
        MiPrincipal.ObtenerDisco_Procesador(PescarGenerico, PescarEspecifico)
        DiscoProc = PescarGenerico + PescarEspecifico
        Me.ConexionRstInformes = MiPrincipal.AbroConexionInformes
        Me.ConexionManual = MiPrincipal.ObtenerConexionManual
        Me.LNombreBasedeDatos = MiPrincipal.obtenerNombreBD(Me.ConexionManual)
        Me.redimensionar = New Utilidades.Redimensionar(ConexionManual, PescarGenerico, PescarEspecifico)
        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub

    ''' <summary>
    ''' The caller supplies the connection, the disk and processor strings, the resizer and the
    ''' language. Only the reports connection still comes from MiPrincipal, and the database name is
    ''' read through the caller's connection.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String,
                   ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        Me.ConexionManual = conexion
        Me.PescarGenerico = disco
        Me.PescarEspecifico = proc
        Me.redimensionar = tamaño
        Me.idioma = idiomaTrad
        DiscoProc = PescarGenerico + PescarEspecifico
        Me.ConexionRstInformes = MiPrincipal.AbroConexionInformes
        Me.LNombreBasedeDatos = MiPrincipal.obtenerNombreBD(Me.ConexionManual)

        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub
#End Region
#Region "Declaracion de Variables"
    Private Shared instance_Renamed As frm_ProductoLibro

    ''' <summary>
    ''' The arguments are used only when no instance exists yet. On any later call they are ignored,
    ''' and the existing form is activated and returned.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String,
                                    ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar,
                                    ByVal idiomaTrad As String) As frm_ProductoLibro
        Get
            If instance_Renamed Is Nothing Then
                instance_Renamed = New frm_ProductoLibro(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                instance_Renamed.Activate()
            End If
            Return instance_Renamed
        End Get
    End Property
#End Region
    Public Sub CargarIdiomaSeleccionado()
        ' For "CASTELLANO" the form keeps its designer texts. Any other value, including Nothing,
        ' loads the translation from the database.
        If Me.idioma <> "CASTELLANO" Then
            ' While translating, any code that checks debugging sees False. The flag is set back
            ' to True afterwards.
            Me.debugging = False
            Idiomas = New Utilidades.Idiomas
            Idiomas.TraducirFormulario(ConexionManual, Me)
            Me.debugging = True
        End If
    End Sub

    Public Sub lanzarPrincipal()
        Me.debugging = False
        CargarListasContastes()
        Me.debugging = True

        ' The colouring key joins the running assembly's name, a component string and the form's
        ' full type name, so each form class gets its own colour settings.
        Colores = New Utilidades.Colorear(Me.ConexionManual, Me.PescarGenerico, Me.PescarEspecifico,
                                          [Assembly].GetExecutingAssembly.GetName.Name +
                                          variables.stringComponente_Interno + Me.GetType.ToString)
        Colores.ColorearFormulario(Me)
        ' The saved dimensions become the target for CambiarTamaño. After that, ancho and alto are
        ' replaced by the form's real size, so they hold the size the form actually ended up with.
        redimensionar.ObtenerDimensiones(Me.ancho, Me.alto)
        redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        Me.ancho = Me.Width
        Me.alto = Me.Height
    End Sub

#Region "Destruir"
    'Requerido por el Diseñador de Windows Forms

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region
End Class

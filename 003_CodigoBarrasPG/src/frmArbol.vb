' A Windows Forms window that holds a PostgreSQL connection, drive and folder settings, color and
' resize helpers, and the state used while reading entries. There are two constructors. One
' receives an open connection, settings and a Redimensionar instance. The other builds these from
' fixed strings and ConexionBD.AbrirConexion. Both store the connection in f_con, read the
' database name and then call lanzarPrincipal, which sizes, colors and rescales the form. The
' shared Instance property creates the form on its first call and reuses and activates that same
' form on later calls.
Imports System.Windows.Forms
Imports Npgsql
Imports LocucionVoz

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmArbol
    Inherits System.Windows.Forms.Form

    Private conn As NpgsqlConnection
    ''' <summary>
    ''' In the parameterless constructor this object supplies conn. In the other constructor it
    ''' wraps the connection that was passed in.
    ''' </summary>
    Private ConexionNuevaBD As ConexionBD

    Private discoMontado As String
    Private carpetaBaseDatos As String
    Private menuRuta As String
    Private tamaño As Redimensionar

    Private nombreBD As String = ""
    Private ruta_128 As String = ""
    Private ruta_Jpg As String = ""


    Private colores As Colorear
    Private Ancho As Double
    Private Alto As Double
    Private idioma As String
    Private traduce As Idiomas

    ''' <summary>
    ''' Backing field for Instance. Once it is set, later Instance calls return this form and do not
    ''' build a new one.
    ''' </summary>
    Private Shared _instancia As frmArbol

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents btnMostrarTeclado As System.Windows.Forms.Button

    Private ds As DataSet
    Private dt_texto As DataTable

    Public lstCategoria As List(Of Categoria)

    Private permisoSalida As Boolean = True
    Private imagenExterna As Integer = 1

    Private descripcionTexto As String = Cadenas.Obtener(13756)
    Private descripcionImagen As String = Cadenas.Obtener(13828)
    Private descripcionSonido As String = Cadenas.Obtener(13793)

    Private intPosicionTrackbar As Integer = -1


    'Variables para leer
    Private strSiguienteLectura As String = ""
    Private intSiguienteId As Integer = 0
    Private intPosicionActual As Integer = 0
    Private strSiguienteNombre As String = ""
    Private ultimoId As Integer = 0

    Private txtBuscar_Antigua As TextBox
    Private colorearArboles As List(Of TreeNode) = New List(Of TreeNode)

    '----------------- Constructor de la clase ---------------------
    '----------------------------------------------------------------------------------
    'NOMBRE: frmArbol() 
    'DESCRIPCION: constructor de la clase 
    'ENTRADAS: disco es la letra de la unidad
    '----------------------------------------------------------------------------------
    Public Sub New(conexion As NpgsqlConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String)
        conn = conexion
        discoMontado = disco
        carpetaBaseDatos = proc
        Me.tamaño = tamaño
        idioma = idiomaTrad
        ' The two values are joined with no separator added, so disco "X" and proc "Y" give "XY".
        menuRuta = discoMontado & carpetaBaseDatos


        ' Wraps the caller's connection instead of opening a new one.
        ConexionNuevaBD = New ConexionBD(conn)
        f_con = conn
        ' Runs after conn and f_con are assigned, so the name comes from the connection this form
        ' uses.
        nombreBD = obtenerNombreBD()
        ' The last argument identifies this form to Colorear: the assembly name, a fixed string,
        ' then the full type name of the form.
        colores = New Colorear(conn, discoMontado, carpetaBaseDatos, Reflection.Assembly.GetExecutingAssembly().GetName().Name & Cadenas.Obtener(1366) & Me.GetType().ToString())

        ' Must follow the assignments of tamaño and colores, because lanzarPrincipal calls both of
        ' them.
        lanzarPrincipal()
        ' Only this constructor calls this method, so a form built without arguments skips it.
        cargarTextoMenuHojas_Arboles_espera()


    End Sub

    '----------------- Constructor de la clase ---------------------
    '----------------------------------------------------------------------------------
    'NOMBRE: frmArbol() 
    'DESCRIPCION: constructor de la clase 
    'ENTRADAS: 
    '----------------------------------------------------------------------------------
    Public Sub New()
        ' Drive and folder come from fixed strings, not from arguments. idioma stays unset on this
        ' path.
        discoMontado = Cadenas.Obtener(17975)
        carpetaBaseDatos = Cadenas.Obtener(17996)

        ' The connection is taken from the object that AbrirConexion returns, and conn is read
        ' from its _conexion field.
        ConexionNuevaBD = ConexionBD.AbrirConexion
        conn = ConexionNuevaBD._conexion

        ' No Redimensionar is passed in, so one is created from the same connection and folder
        ' settings.
        tamaño = New Redimensionar(conn, discoMontado, carpetaBaseDatos)
        colores = New Colorear(conn, discoMontado, carpetaBaseDatos, Reflection.Assembly.GetExecutingAssembly().GetName().Name & Cadenas.Obtener(1366) & Me.GetType().ToString())

        f_con = conn
        nombreBD = obtenerNombreBD()

        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' The arguments are used only on the first call. Later calls ignore them and activate the
    ''' existing form.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As NpgsqlConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String) As frmArbol
        Get
            If _instancia Is Nothing Then
                _instancia = New frmArbol(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _instancia.Activate()
            End If
            Return _instancia
        End Get
    End Property

    '----------------------------------------------------------------------------------
    'NOMBRE: lanzarPrincipal()
    'DESCRIPCION: Inicializa la clase con los datos de entrada
    'ENTRADAS: 
    '----------------------------------------------------------------------------------
    Public Sub lanzarPrincipal()

        'Inicializamos tamaños
        tamañosVentana()

        'Colores

        colores.ColorearFormulario(Me)
        ' Rescales the form from its current Width and Height to the working area of the primary
        ' screen. This runs after tamañosVentana has set the initial size.
        tamaño.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height, True)


    End Sub


End Class

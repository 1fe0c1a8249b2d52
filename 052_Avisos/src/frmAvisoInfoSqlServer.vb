Imports System.Data.OleDb
Imports System.Drawing
Imports Utilidades

''' <summary>
''' Warning form for an unknown database error. The constructor colours, rescales, reads the
''' database name and translates it, and colorear must be created before cargarColores reads from
''' it.
''' </summary>
Public Class frmAvisoInfoSqlServer

#Region "DECLARACIONES"
    Private conexionCfg As OleDbConnection
    Private redimension As Utilidades.Redimensionar
    Private colorear As Utilidades.Colorear
    Private estilos As String
    Private idioma As Utilidades.Idiomas

    Private altoOriginal As Double
    Private anchoOriginal As Double

    Private nombreBD As String

    ''' <summary>
    ''' 700 / 200 gives 3.5, which rounds to even when stored in an Integer, so contador is 4 and
    ''' c2008 has five entries, indices 0 to 4.
    ''' </summary>
    Private contador As Integer = 700 / 200
    Private c2008(contador) As Color
#End Region

    ''' <summary>
    ''' Método constructor
    ''' </summary>
    ''' <param name="conexion">Conexión que nos tenemos que llevar</param>
    ''' <param name="disco">Disco del Ini</param>
    ''' <param name="proc">Proceso</param>
    ''' <param name="_tam">Tamaño del formulario</param>
    ''' <param name="_idioma">Idioma a cargar</param>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, _tam As Utilidades.Redimensionar, _idioma As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Guardamos la conexión a la BD
        conexionCfg = conexion

        ' Vamos a guardar los estilos
        colorear = New Colorear(conexionCfg, disco, proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + Chr(46) + Me.GetType.ToString())

        ' Coloreamos el formulario
        colorear.ColorearFormulario(Me)

        ' Cargamos los colores del tema
        cargarColores()

        ' Redimensionamos
        _tam.ObtenerDimensiones(altoOriginal, anchoOriginal)
        _tam.CambiarTamaño(Me, Me.Width, Me.Height, altoOriginal, anchoOriginal, True)

        ' cogemos el nombre de la BD
        nombreBD = obtenerNombreBD()

        ' Cargamos el idioma
        cargarIdioma(_idioma)
    End Sub

#Region "Cargar valores"


    ''' <summary>
    ''' Método que cargará los colores a elegir para el formulario
    ''' </summary>
    Private Sub cargarColores()
        ' cargamos los colores
        c2008(0) = colorear.ObtenerColorPadre
        c2008(1) = colorear.ObtenercolorHijo
        c2008(2) = colorear.ObtenercolorNieto
        c2008(3) = colorear.ObtenercolorBisNieto
    End Sub

    ''' <summary>
    ''' Función que nos devolverá el nombre de la base de datos con el que estamos trabajando
    ''' </summary>
    Public Function obtenerNombreBD() As String

        Dim nombreBD As String = ""

        ' Keeps the data source file name up to its first dot, so "Gestion.mdb" gives "Gestion".
        nombreBD = Split(System.IO.Path.GetFileName(conexionCfg.DataSource), ".")(0)

        ' When the connection string names a catalog or database, that name replaces the
        ' file-based one.
        If (LCase(conexionCfg.ConnectionString).Contains("initial catalog") Or LCase(conexionCfg.ConnectionString).Contains("database")) Then
            nombreBD = conexionCfg.Database
        End If

        Return UCase(nombreBD)

    End Function

    ''' <summary>
    ''' Método que cargará los idiomas en caso de que no esté en Español
    ''' </summary>
    ''' <param name="idiomaElegido">Idioma elegido</param>
    Private Sub cargarIdioma(ByVal idiomaElegido As String)
        ' cargamos el idioma
        Dim conexion As New Utilidades.ConexionBD(conexionCfg)

        ' Any other value, including an empty string, translates the form.
        If idiomaElegido <> "Español" Then
            ' comprobamos a ver si es textos lo tenemos que cargar.
            idioma = New Utilidades.Idiomas
            idioma.TraducirFormulario(conexionCfg, Me)
        End If
    End Sub
#End Region

#Region "Formulario"
    ''' <summary>
    ''' Botón que nos cerrará el banner
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

#End Region
End Class

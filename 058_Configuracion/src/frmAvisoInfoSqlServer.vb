Imports System.Data.OleDb
Imports System.Reflection
Imports UtilidadesNet

Partial Public Class frmAvisoInfoSqlServer
    Inherits System.Windows.Forms.Form
    '----------------------------------------------------------------------------
    'ULTIMA MODIFICACION: 08/OCTUBRE/2020
    '----------------------------------------------------------------------------
    Dim conexion As OleDbConnection
    Dim tam As UtilidadesNet.RedimensionarNet
    Dim ColorProvider As UtilidadesNet.ColorearNet
    Dim idior As String
    Dim traducir As UtilidadesNet.IdiomasNet
    Dim anchoForm, altoForm As Double
    Dim nombrebd As String
    Dim contador As Integer = 0
    Dim colores(4) As Color


    Public Sub New(ByVal conexion As OleDbConnection, disco As String, proc As String, _tam As UtilidadesNet.RedimensionarNet, _idioma As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.conexion = conexion
        ' The colour key is the assembly name plus the full type name, e.g.
        ' "Asm.Configuracion.frmAvisoInfoSqlServer".
        ColorProvider = New ColorearNet(Me.conexion, disco, proc, Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType().ToString())
        ColorProvider.ColorearFormulario(Me)
        ' Needs ColorProvider already built above.
        InicializaColores()
        _tam.ObtenerDimensiones(anchoForm, altoForm)
        _tam.CambiarTamaño(Me, Me.Width, Me.Height, anchoForm, altoForm, True)
        Me.nombrebd = obtenerNombreBD()
        comprobarIdioma(_idioma)
    End Sub

    '-------------------------------------------------------------------
    'Pasamos un ejemplo para capturar los colores
    Private Sub InicializaColores()
        'Recogemos un array con los colores de controles padre/hijo/nieto
        colores(0) = ColorProvider.ObtenerColorPadre
        colores(1) = ColorProvider.ObtenercolorHijo
        colores(2) = ColorProvider.ObtenercolorNieto
        colores(3) = ColorProvider.ObtenercolorBisNieto

    End Sub

    '-------------------------------------------------------------------
    Function obtenerNombreBD() As String
        Dim temp As String = ""
        ' Keeps the file name up to its first dot, so a data source ending in "Gestion.2020.mdb"
        ' gives "Gestion".
        temp = Split(System.IO.Path.GetFileName(conexion.DataSource), ".")(0)
        ' When the connection string mentions either name, in any letter case, the catalog name
        ' replaces the file-based one; the result is upper-cased either way.
        If (LCase(conexion.ConnectionString).Contains("xpoint") Or LCase(conexion.ConnectionString).Contains("restop")) Then temp = conexion.Database
        Return UCase(temp)
    End Function
    '-------------------------------------------------------------------
    Private Sub comprobarIdioma(ByVal _idioma As String)
        Dim h As ConexionNet = New ConexionNet(conexion)
        'Antes de todo cambiamos el idioma de los controles, si es que es diferente de castellano, así cargamos los mensajes 
        'de la tabla de idiomas directamente en el nuevo idioma.
        If _idioma <> "CAS" Then
            ' Only "CAS" keeps the designer's Spanish texts; any other code, Nothing included,
            ' translates the form.
            traducir = New UtilidadesNet.IdiomasNet()
            Call traducir.TraducirFormulario(conexion, Me)
        End If
    End Sub
    '-------------------------------------------------------------------
    'ACCIONES EN TIEMPO DE DISEÑO
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '-------------------------------------------------------------------
    Private Sub Programador_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Replaces the designer's WhiteSmoke line colour at load time.
        LineaHorizontal1.ColorLinea = ColorProvider.ObtenerColor_Barras
    End Sub

    '-------------------------------------------------------------------
End Class

' Shows a notice form tied to an open OleDb database. The constructor colours the form with a
' Colorear helper on the same connection, takes four palette colours from it, resizes the form
' using Redimensionar, derives the database name from the connection's file and may translate the
' labels. The buy button opens frmAvisoInfoSqlServer modally with the same connection and
' settings; the other button closes the form.
Imports System.IO
Imports System.Data.OleDb

Public Class frmAvisoBaseDatos

    Dim conexion As OleDbConnection
    Dim _tam As Utilidades.Redimensionar
    Dim cColor As Utilidades.Colorear
    Dim strIdioma As String
    Dim strIdiomaComodin As Utilidades.Idiomas
    Dim Ancho As Double
    Dim Alto As Double
    Dim NombreBD As String
    Dim Disco As String
    Dim Procesador As String
    Dim indicetmr As Integer = 1132
    ''' <summary>
    ''' damecolor replaces only the first four entries, so the fifth stays LightGreen.
    ''' </summary>
    Dim ArrayColores() As Color = {Color.LightBlue, Color.LightSteelBlue, Color.Aqua, Color.DodgerBlue, Color.LightGreen}


    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal _tam As Utilidades.Redimensionar, ByVal _idioma As String)
        InitializeComponent()
        Me.conexion = conexion
        Me.Disco = disco
        Me.Procesador = proc
        Me._tam = _tam
        Me.strIdioma = _idioma
        Me.cColor = New Utilidades.Colorear(Me.conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & vbBack & Me.GetType().ToString)
        Me.cColor.ColorearFormulario(Me)
        damecolor()
        _tam.ObtenerDimensiones(Ancho, Alto)
        _tam.CambiarTamaño(Me, Me.Width, Me.Height, Ancho, Alto)
        Me.NombreBD = obtenerNombreBD()
        traduce(_idioma)

    End Sub

    Private Sub damecolor()

        ArrayColores(0) = Me.cColor.ObtenerColorPadre
        ArrayColores(1) = Me.cColor.ObtenercolorHijo
        ArrayColores(2) = Me.cColor.ObtenercolorNieto
        ArrayColores(3) = Me.cColor.ObtenercolorBisNieto

    End Sub

    Public Function obtenerNombreBD() As String
        Dim s As String = ""
        ' Keeps the part of the data source's file name before the first separator. If there is no
        ' separator, the whole file name is kept, extension included.
        s = Split(Path.GetFileName(Me.conexion.DataSource), Utilidades.Constantes.caracterGuion)(0)
        obtenerNombreBD = UCase(s)
    End Function

    'Maneja la forma de traducir los literales de los formularios
    Private Sub traduce(ByVal idioma As String)

        Dim idiomaBueno As New Utilidades.ConexionBD(Me.conexion)
        ' Translation runs only when the language is not the default and matches the database's.
        ' Because And evaluates both sides, the database language is read even for the default.
        If idioma <> Utilidades.Constantes.valorIdiomaDefecto And
            (idioma = idiomaBueno.ObtenerIdiomaBD) Then
            Me.strIdiomaComodin = New Utilidades.Idiomas
            Me.strIdiomaComodin.TraducirFormulario(Me.conexion, Me)
        End If

    End Sub

    Private Sub cmdComprar_Click(sender As Object, e As EventArgs) Handles cmdComprar.Click

        Dim formParaMostrar As New frmAvisoInfoSqlServer(Me.conexion, Me.Disco, Me.Procesador, Me._tam, Me.strIdioma)
        ' ShowDialog blocks until the second form closes, leaving this form open behind it.
        Dim rs As DialogResult = formParaMostrar.ShowDialog()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()

    End Sub

End Class

' Shows a notice form that gets its colours from the database, resizes itself to the caller's size
' and can translate its text. The constructor stores the connection and path parts, creates the
' colouring helper, then builds the form in lanzarPrincipal before translating it, so the controls
' exist when they are translated. The Load event then sets the background colour, and the exit
' button closes the form.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Public Class frmAvisoTicketBai


    Private objColorear As Utilidades.Colorear

    Dim conexion As OleDbConnection
    Dim conexionGlobal As OleDbConnection

    Dim tamançoOriginal As Utilidades.Redimensionar
    Dim varIniciales As New Utilidades.VariablesIniciales

    Dim disco As String
    Dim proc As String

    Dim fechaProceso As Double
    Dim LibroFacturasEnIva As Double

    Dim Cliente As String

    Dim IdiomaTraduccion As String

    Dim miConexion As String

    Dim objIdioma As Utilidades.Idiomas

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar,
                   ByVal idiomaTrad As String,
                   ByVal posicion As Point,
                   ByVal tamañofORM As Size)

        Me.conexion = conexion

        Me.disco = disco
        Me.proc = proc

        miConexion = disco & proc

        IdiomaTraduccion = idiomaTrad

        tamançoOriginal = tamaño

        ' This must be created before lanzarPrincipal, which uses it. The key passed is the
        ' assembly name, a dot, then this form's full type name.
        objColorear = New Utilidades.Colorear(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)

        lanzarPrincipal(tamañofORM, posicion)

        'COmprobamos el idioma en el que hay que presentar el formulario
        comprobarIdioma()

    End Sub


    Private Sub comprobarIdioma()

        ' Any value except exactly "No" turns translation on.
        If IdiomaTraduccion <> "No" Then
            objIdioma = New Utilidades.Idiomas
            objIdioma.TraducirFormulario(conexion, Me)
        End If

    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)


        InitializeComponent()
        objColorear.ColorearFormulario(Me)
        ' Scales from the designer's width and height to the requested size. The
        ' activarRedimensionar flag is passed through.
        tamançoOriginal.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, varIniciales.activarRedimensionar)

    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub


    Private Sub frmAvisoTicketBai_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load runs after ColorearFormulario, so this bar colour replaces the background colour it
        ' set.
        Me.BackColor = objColorear.ObtenerColor_Barras
    End Sub
End Class

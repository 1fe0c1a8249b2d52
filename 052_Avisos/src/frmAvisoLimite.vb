' Shows a warning that a record type has gone past its unit limit, and offers to buy more or
' renew. The constructors that take a connection colour the form, resize it, work out the database
' name and translate it. The constructor that takes only a table name skips all of that. The
' database name decides which purchase address is opened and whether the alternate panel replaces
' Panel3 on load. A timer rotates four colours across four frames.
Imports System.IO
Imports Utilidades
Public Class frmAvisoLimite

    Dim conexion As OleDb.OleDbConnection
    Dim _tam As Utilidades.Redimensionar
    Dim _color As Colorear
    Dim _idioma As String

    Private _diseño As Idiomas
    Dim _ancho, _Alto As Double
    Dim BaseDatos As String

    'añadido globulo gratis 21/10/2016
    Dim disco As String = ""
    Dim proceso As String = ""
    ''' <summary>
    ''' The tick handler compares this counter with 4228 and adds 1000 after each rotation.
    ''' </summary>
    Private velocidadResaltado As Integer = 4296
    ''' <summary>
    ''' Holds four colours, one each for frPadre, frhijo, frNieto and frbisnieto. They are filled
    ''' from _color, so they are only set when a connection was supplied.
    ''' </summary>
    Private resaltoColores(3) As Color


    Public Sub New(ByVal conexion As OleDb.OleDbConnection, disco As String, proc As String, _tam As Utilidades.Redimensionar, _idioma As String, _tabla As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        Me.disco = disco
        Me.proceso = proc
        Me._idioma = _idioma
        Me._tam = _tam
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.conexion = conexion
        ' Colorear has to exist before rellenaMatrizColores reads from it. Likewise, conexion has
        ' to be set before obtenerNombreBD reads its DataSource.
        _color = New Colorear(Me.conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly().GetName().Name & Chr(46) & Me.GetType().ToString)
        _color.ColorearFormulario(Me)
        rellenaMatrizColores()
        _tam.ObtenerDimensiones(_ancho, _Alto)
        _tam.CambiarTamaño(Me, Me.Width, Me.Height, _ancho, _Alto, True)
        BaseDatos = obtenerNombreBD()
        TraducirFormulario(_idioma)
        MostrarTabla(_tabla)
    End Sub

    Private Sub MostrarTabla(_tabla As String)
        ' The table name is upper-cased before it is compared. If no case matches, Label1 keeps
        ' the text it already had.
        Select Case UCase(_tabla)
            Case misConstantes.Pedidos
                Label1.Text = "El pedido ha sobrepasado el número de unidades"

            Case misConstantes.ProductosA
                Label1.Text = "La Tarifa ha sobrepasado el número de unidades"

            Case misConstantes.ProductosB
                Label1.Text = "La Tarifa ha sobrepasado el número de unidades"

            Case misConstantes.Roturas
                Label1.Text = "La Rotura ha sobrepasado el número de unidades"

            Case misConstantes.Gratis
                Label1.Text = "El Gratis ha sobrepasado el número de unidades"

            Case misConstantes.GratisPremio
                Label1.Text = "El Premio ha sobrepasado el número de unidades"

            Case misConstantes.Utilizaciones
                Label1.Text = "La utilización ha sobrepasado el número de unidades"

        End Select

    End Sub

    Sub New(ByVal conexion As OleDb.OleDbConnection, disco As String, proc As String, _tam As Utilidades.Redimensionar, _idioma As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        Me.disco = disco
        Me.proceso = proc
        Me._idioma = _idioma
        Me._tam = _tam
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.conexion = conexion
        _color = New Colorear(Me.conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly().GetName().Name & Chr(46) & Me.GetType().ToString)
        _color.ColorearFormulario(Me)
        rellenaMatrizColores()
        _tam.ObtenerDimensiones(_ancho, _Alto)
        _tam.CambiarTamaño(Me, Me.Width, Me.Height, _ancho, _Alto, True)
        BaseDatos = obtenerNombreBD()
        TraducirFormulario(_idioma)


    End Sub

    ''' <summary>
    ''' Sin conexión (066 sólo pasa la tabla): ni colores, ni tamaño, ni traducción.
    ''' </summary>
    Sub New(ByVal _tabla As String)
        InitializeComponent()
        ' With no connection, _color and conexion stay Nothing and BaseDatos is empty. As a
        ' result, Load keeps Panel3, cmdComprar opens the non-GHAP address, and Button5 uses the
        ' parameterless frmRenovacion.
        BaseDatos = ""
        MostrarTabla(_tabla)
    End Sub

    Private Sub rellenaMatrizColores()
        'rellenar colores
        resaltoColores(0) = _color.ObtenerColorPadre
        resaltoColores(1) = _color.ObtenercolorHijo
        resaltoColores(2) = _color.ObtenercolorNieto
        resaltoColores(3) = _color.ObtenercolorBisNieto

    End Sub


    Public Function obtenerNombreBD() As String
        Dim nombreBD As String = ""
        ' The name is the file name up to its first dot. For example, a DataSource of
        ' "C:\datos\Empresa.mdb" gives "Empresa", and the function returns "EMPRESA".
        nombreBD = Split(Path.GetFileName(conexion.DataSource), ".")(0)
        ' If the connection string contains "hoteles" or "ghap" in any letter case, the server's
        ' Database name is used instead of the file name.
        If LCase(conexion.ConnectionString).Contains("hoteles") Or LCase(conexion.ConnectionString).Contains("ghap") Then
            nombreBD = conexion.Database
        End If
        Return UCase(nombreBD)
    End Function
    Private Sub TraducirFormulario(_idioma As String)
        Dim conexionBD As New ConexionBD(conexion)
        ' Spanish is the designer language, so only other languages are translated through
        ' Idiomas.
        If _idioma <> "es" Then
            _diseño = New Idiomas
            _diseño.TraducirFormulario(conexion, Me)
        End If
    End Sub
    Private Sub cmdComprar_Click(sender As Object, e As EventArgs) Handles cmdComprar.Click
        Dim url As String
        If BaseDatos.Contains("GHAP") Then
            url = misConstantes.WebGratisGhap
        Else
            url = misConstantes.WebGratisHoteles
        End If
        ' Process.Start hands the address to the shell, which opens it in the default browser. The
        ' warning then closes.
        Dim web As Process = Process.Start(url)

        Me.Close()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()

    End Sub

    Private Sub tmrResalto_Tick(sender As Object, e As EventArgs) Handles tmrResalto.Tick
        ' While the counter is below 4228, each tick shifts every colour one frame down, and the
        ' first colour wraps to the last frame. Otherwise the timer stops itself.
        If (velocidadResaltado < 4228) Then
            Dim laux As Color = resaltoColores(0)
            resaltoColores(0) = resaltoColores(1)
            resaltoColores(1) = resaltoColores(2)
            resaltoColores(2) = resaltoColores(3)
            resaltoColores(3) = laux
            frPadre.BackColor = resaltoColores(0)
            frhijo.BackColor = resaltoColores(1)
            frNieto.BackColor = resaltoColores(2)
            frbisnieto.BackColor = resaltoColores(3)
            velocidadResaltado = velocidadResaltado + 1000
        Else
            tmrResalto.Enabled = False
        End If

    End Sub

    Private Sub frmAvisoLimite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If BaseDatos.Contains("GHAP") Then
            ' The alternate panel takes Panel3's position, so it appears in the same place.
            PanelPellarix.Location = Panel3.Location
            Panel3.Visible = False
            PanelPellarix.Visible = True

        End If

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The renovation form gets this form's connection, drive, process, resizer and language
        ' only when a connection exists. It is shown modally, and this warning stays open
        ' afterwards.
        Dim frmRenovar As frmRenovacion = If(conexion Is Nothing, New frmRenovacion(), New frmRenovacion(conexion, Me.disco, Me.proceso, Me._tam, Me._idioma))
        Dim sms As DialogResult = frmRenovar.ShowDialog()

    End Sub
End Class

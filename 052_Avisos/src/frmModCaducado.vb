' Shows a notice form that styles itself, then offers actions that start an external process or
' open frmRenovacion. The full constructor takes the connection, business unit, user, resizer and
' provider value, then colors, resizes and optionally translates the form, and keeps the
' upper-cased data-source file name in _CajaTexto. That file name drives which panel and label
' texts Load shows and which target btn2 starts. A timer rotates the background colors of four
' panels until _Marca reaches 70.
Imports System.Data.OleDb
Imports Utilidades

Partial Public Class frmModCaducado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kept only so Button1 can pass the same arguments on to frmRenovacion.
    ''' </summary>
    Private _ConexionDB As OleDbConnection
    Private _R As Utilidades.Redimensionar
    Private _ProveedorDB As String
    Private _CajaTexto As String
    Private _UnidadNegocio As String
    Private _Usuario As String
    ''' <summary>
    ''' Counts timer ticks already applied; rotation stops once it reaches 70.
    ''' </summary>
    Private _Marca As Integer
    ''' <summary>
    ''' Holds the four panel colors in rotation order, index 0 for frPadre through 3 for frbisnieto.
    ''' </summary>
    Private _Colores() As Color

    Friend WithEvents frPadre As Panel
    Friend WithEvents frhijo As Panel
    Friend WithEvents frNieto As Panel
    Friend WithEvents frbisnieto As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents tmrResalto As Timer
    Friend WithEvents frTPV As Panel

    Public Sub New()
        InitializeComponent()
        _CajaTexto = ""
        ' Must follow InitializeComponent because the panels do not exist before it runs; the
        ' designer colors become the rotation set.
        _Colores = {frPadre.BackColor, frhijo.BackColor, frNieto.BackColor, frbisnieto.BackColor}
    End Sub

    Public Sub New(conexion As OleDbConnection, unidadNegocio As String, usuario As String, r As Utilidades.Redimensionar, proveedorDB As String)
        InitializeComponent()
        _ConexionDB = conexion
        _UnidadNegocio = unidadNegocio
        _Usuario = usuario
        _R = r
        _ProveedorDB = proveedorDB
        ' Colorear receives a key made of the assembly name, a dot and this form's full type name.
        Dim colores As New Colorear(conexion, unidadNegocio, usuario, Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        colores.ColorearFormulario(Me)
        ' Replaces the rotation set with the colors Colorear returns, so the animation cycles the
        ' configured palette.
        _Colores = {colores.ObtenerColorPadre, colores.ObtenercolorHijo, colores.ObtenercolorNieto, colores.ObtenercolorBisNieto}
        Dim ancho, alto As Double
        r.ObtenerDimensiones(ancho, alto)
        ' Rescales the form from its current Width and Height using the values left in ancho and
        ' alto.
        r.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        ' Upper-casing lets the Contains checks in btn2 and Load match the file name regardless of
        ' its case.
        _CajaTexto = UCase(System.IO.Path.GetFileName(conexion.DataSource))
        ' Translation runs for every provider value except exactly "es".
        If proveedorDB <> "es" Then
            Dim idioma As New Idiomas
            idioma.TraducirFormulario(conexion, Me)
        End If
    End Sub

    Private Sub btn2_Click(sender As Object, e As EventArgs) Handles btn2.Click
        Dim usuario As String
        ' The first matching test wins, so a name matching both texts takes this branch.
        If _CajaTexto.Contains(Cifrado.V("UioE%SFrF#")) Then
            usuario = Cifrado.V("23149,24061,25306,30646;23065,24055,25335,30661;22976,24065,25358,30632")
        ElseIf _CajaTexto.Contains(Cifrado.V("WhoWhFR")) Then
            usuario = Cifrado.V("22106,24514,25254,29944,23431;22006,24554,25222,29985,23316;22098,24506,25189,29972,23337")
        Else
            usuario = Cifrado.V("23150,24087,25333,29989,23383,25383;23071,24095,25292,29986,23402,25312;22972,24086,25266,29989,23407,25309")
        End If
        Dim arranque As Process = Process.Start(usuario)
        Me.Close()
    End Sub

    Private Sub btn3_Click(sender As Object, e As EventArgs) Handles btn3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every timer tick. It shifts colors left by one, so {A,B,C,D} becomes {B,C,D,A}.
    ''' After 70 ticks (70 mod 4 = 2) the panels rest at {C,D,A,B}.
    ''' </summary>
    Private Sub btn1_Click(sender As Object, e As EventArgs) Handles tmrResalto.Tick
        If _Marca < 70 Then
            Dim azul As Color
            azul = _Colores(0)
            _Colores(0) = _Colores(1)
            _Colores(1) = _Colores(2)
            _Colores(2) = _Colores(3)
            _Colores(3) = azul
            Me.frPadre.BackColor = Me._Colores(0)
            Me.frhijo.BackColor = Me._Colores(1)
            Me.frNieto.BackColor = Me._Colores(2)
            Me.frbisnieto.BackColor = Me._Colores(3)
            _Marca += 1
        Else
            Me.tmrResalto.Enabled = False
        End If
    End Sub

    Private Sub frmLicencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If _CajaTexto.Contains(Cifrado.V("UioE%SFrF#")) Then
            ' frTPV takes frbisnieto's position. The hidden panel still receives rotated colors.
            frTPV.Location = frbisnieto.Location
            frbisnieto.Visible = False
            frTPV.Visible = True
        End If
        ' This test is independent of the previous one, so both can apply.
        If _CajaTexto.Contains(Cifrado.V("WhoWhFR")) Then
            Me.Label6.Text = Cifrado.V("24189,24693,24048,23417,25196,24182,25015,25212,25336,23640,23356,25013;24104,24686,24026,23423,25271,24225,25024,25224,25388,23581,23347,25075")
            Me.Label9.Text = Cifrado.V("22900,24514,24105;22869,24554,24090")
            Me.Label7.Text = Cifrado.V("23470,24683,25380,24293,23653")
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Dim usuario As String = Cifrado.V("23149,24061,25306,30646;23065,24055,25335,30661;22976,24065,25358,30632")
        Dim arranque As Process = Process.Start(usuario)
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim usuario As String = Cifrado.V("22106,24514,25254,29944,23431;22006,24554,25222,29985,23316;22098,24506,25189,29972,23337")
        Process.Start(usuario)
        Me.Close()
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Uses the matching constructor: without a connection the renewal form gets no context,
        ' and ShowDialog keeps this form open until it closes.
        Dim _FormEncargos As frmRenovacion = If(_ConexionDB Is Nothing, New frmRenovacion(), New frmRenovacion(_ConexionDB, _UnidadNegocio, _Usuario, _R, _ProveedorDB))
        _FormEncargos.ShowDialog()
    End Sub
End Class

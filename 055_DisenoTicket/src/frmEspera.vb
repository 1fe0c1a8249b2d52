''' <summary>
''' The timer is enabled in the designer at 10 ms, so the form closes itself after 100 ticks, about
''' one second or longer.
''' </summary>
Public Class frmEspera
    ' Los que llaman colorean y miden con clases de otros nombres (frmEspera.OtrosNombres.vb): se llaman por su nombre.
    Private _colorear As Object
    Private _redim As Object
    Private _idioma As String

    ''' <summary>
    ''' Inicialización del formulario. 
    ''' </summary>
    Public Sub New(ByVal con As OleDb.OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size,
                   ByVal _col As UtilidadesNet.ColorearNet, ByVal _tam As UtilidadesNet.RedimensionarNet, ByVal _idioma As String)
        _colorear = _col
        _redim = _tam
        Me._idioma = _idioma

        lanzarPrincipal(tamaño, posicion)

        ' Translation works on the created controls, so it must follow lanzarPrincipal.
        traducir(con)

    End Sub

    ''' <summary>
    ''' Traduce los datos del formulario al idioma seleccionado
    ''' </summary>
    Private Sub traducir(ByVal con)
        ' Castellano skips translation and keeps the designer texts.
        If _idioma <> "Castellano" Then
            Dim traductor As New UtilidadesNet.IdiomasNet
            traductor.TraducirFormulario(con, Me)
        End If
    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        _colorear.ColorearFormulario(Me)

        _redim.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

    ''' <summary>
    ''' Al ir avanzando en la barra de progreso, el timer va tomando valores, cuando llega a 100 termina el timer.
    ''' </summary>
    Private Sub tmrEspera_Tick(sender As Object, e As EventArgs) Handles tmrEspera.Tick
        ' Relies on the default Maximum of 100; setting Value past Maximum throws.
        If progreso.Value = 100 Then
            tmrEspera.Enabled = False
            Me.Close()
        Else
            progreso.Value += 1
        End If
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub frmEspera_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load runs after ColorearFormulario, so this colour wins over any it set for the panel.
        Panel1.BackColor = _colorear.ObtenerColor_Barras
    End Sub

End Class

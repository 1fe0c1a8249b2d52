' Sets up the warehouse form when it is constructed. It records the requested size and creates a
' connection object. It then colours, rescales and translates the form through lanzarPrincipal,
' and finally shows the title and stores the window type. The size fields hold the last applied
' dimensions, so each rescale starts from the previous size. The exit button closes the form, and
' Dispose releases the designer components.
Imports UtilidadesNet
Imports PanelTactil2017
Imports My.Resources

Namespace Almacenes
Partial Public Class FrmAlmacenBase
    Inherits System.Windows.Forms.Form

    Private _lastHeight As Double

    'Requerido por el Diseñador de Windows Forms

    Sub New(ByVal Tipo As Integer, ByVal ancho As Double, ByVal alto As Double, ByVal titulo As String)
        InitializeComponent()
        ' The passed size becomes the reference that lanzarPrincipal rescales from, so it must be
        ' stored before that call.
        _lastWidth = ancho
        _lastHeight = alto

        _connection = New ConexionNet(cn)
        colorInterior = colorCabecera + colorPestañas
        lanzarPrincipal()
        lblTitulo.Text = titulo
        _tipoVentana = Tipo
        Select Case Tipo
            Case TiposVentana.Pedidos
            Case TiposVentana.Salidas
            Case TiposVentana.Entradas
            Case TiposVentana.Inventario
            Case TiposVentana.Recepciones
            Case TiposVentana.Devolución
            Case TiposVentana.RegAlbaranes
            Case TiposVentana.AlbarnaCli
            Case TiposVentana.Productos
        End Select
    End Sub
    Private _checker As New ComprobacionesNet
    Private _elapsedTicks As Long = -1
    Private _currentFilter As String = ""
    Public Sub lanzarPrincipal()
        ColorearCombo()
        'Colorear
        _colorizer = New ColorearNet(cn, colorCabecera, colorPestañas, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + "/" + Me.GetType.ToString)
        _colorizer.ColorearFormulario(Me)

        ' Rescales from the last stored size to the current one. The fields are then updated so
        ' that a later call starts from this size.
        gs.CambiarTamaño(Me, Me.Width, Me.Height, _lastWidth, _lastHeight, False)
        _lastWidth = Me.Width
        _lastHeight = Me.Height

        'estudiar idiomas
        TranslateForm()

    End Sub
    Private Sub TranslateForm()
        ' Translation is skipped when no language is set in Idioma01.
        If Idioma01 <> vbNullString Then
            miIdioma = New IdiomasNet
            miIdioma.TraducirFormulario(cn, Me)
        End If
    End Sub

    Private Sub HandleResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

    End Sub
    Private Sub HandleResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

    End Sub
    Private Sub HandleResize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    Private Sub HandleLanguageTimerTick(sender As Object, e As EventArgs) Handles TmrIdiomas.Tick
        ' Disabling the timer inside its own handler makes it fire only once each time it is
        ' enabled.
        TmrIdiomas.Enabled = False
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace

' Shows the first table of a DataSet handed in by the caller in a grid, and keeps one shared
' instance of the window. Construction creates a ConexionBD on the shared connection, then builds,
' colours, rescales and translates the controls. Only after that does it set the title, store the
' list and show or hide the frCumple panel. Load binds the table and runs the sorting and
' totalling helpers. Every size change goes through the shared resizer, starting from the size
' kept in _savedWidth and _savedHeight, and each handler stores the size that results.
Imports System.Reflection
Imports System.Web
Imports System.Threading
Imports AppGlobals

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmListaClientesPromos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form size after the last rescale; the resizer scales from this size to the new one.
    ''' </summary>
    Dim _savedWidth As Double
    Dim _savedHeight As Double
    ''' <summary>
    ''' Last state other than Minimized, so restoring from a minimized maximized window still counts
    ''' as maximized.
    ''' </summary>
    Dim _lastWindowState As FormWindowState = FormWindowState.Normal
    ''' <summary>
    ''' Stored by the constructor and bound to the grid only at Load.
    ''' </summary>
    Dim _clientsData As DataSet
    Private _helpName As String

    ''' <summary>
    ''' The single window handed out by Instance.
    ''' </summary>
    Private Shared _instance As frmListaClientesPromos

    Private _components As System.ComponentModel.IContainer

    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents frFechas As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents gridClientes As System.Windows.Forms.DataGridView
    Friend WithEvents cmdSoloValidos As Button
    Friend WithEvents cmdSeleccionPlantilla As Button
    Friend WithEvents cmdMostrarTodos As Button
    Friend WithEvents frLeyendaColor As Panel
    Friend WithEvents txtValidos As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtTotal As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtCreditos As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdEnviar As Button
    Friend WithEvents frMensaje As Panel
    Friend WithEvents txtMensaje As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtEnviar As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents frErrorCreditos As Panel
    Friend WithEvents cmdInforme As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents frEnvio As Panel
    Friend WithEvents lblMensajeEnvio As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents tmrProgreso As System.Windows.Forms.Timer
    Friend WithEvents nombre As DataGridViewTextBoxColumn
    Friend WithEvents apellidos As DataGridViewTextBoxColumn
    Friend WithEvents telefono As DataGridViewTextBoxColumn
    Friend WithEvents codigocliente As DataGridViewTextBoxColumn
    Friend WithEvents ultimavisita As DataGridViewTextBoxColumn
    Friend WithEvents mensaje As DataGridViewTextBoxColumn
    Friend WithEvents estado As DataGridViewTextBoxColumn
    Friend WithEvents enviar As DataGridViewLinkColumn
    Friend WithEvents codigo As DataGridViewTextBoxColumn
    Friend WithEvents frCumple As Panel
    Friend WithEvents dpCumpleaños As DateTimePicker
    Friend WithEvents Label19 As Label

    Dim _pendingIndex As Integer
    Dim _cachedColumnText As String = ""
    Dim _cachedStatusText As String = ""
    Dim _dataSource As Object

    ''' <summary>
    ''' Returns the existing window if there is one and brings it to the front, so the title, list
    ''' and help name from later calls are ignored. Otherwise it builds a new window from them.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal titulo As String, ByVal _listado As DataSet, ByVal nomAyuda As String, Optional ByVal _esCumple As Boolean = False) As frmListaClientesPromos
        Get
            If _instance Is Nothing Then
                _instance = New frmListaClientesPromos(titulo, _listado, nomAyuda, _esCumple)
            Else
                _instance.Activate()
            End If

            Return _instance
        End Get
    End Property


    Public Sub New(ByVal titulo As String, ByVal _listado As DataSet, ByVal nomAyuda As String, Optional ByVal _esCumple As Boolean = False)

        'INICIALIZA COMPONENTES QUE INICIALIZAN EL FORMULARIO


        Me._dataSource = New Utilidades.ConexionBD(AppGlobals2.Connection)

        ' Must run before the next lines, because it calls InitializeComponent and lblTitulo and
        ' frCumple do not exist until then.
        lanzarPrincipal()
        lblTitulo.Text = titulo
        _clientsData = _listado
        Me._helpName = nomAyuda
        frCumple.Visible = _esCumple
    End Sub

    Sub lanzarPrincipal()
        InitializeComponent()
        'PARA COLOREAR EL FORMULARIO
        Dim nombrefichero = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + ".nombrefichconfig." + Me.GetType().ToString
        ' The colour configuration key joins the assembly name, ".nombrefichconfig." and this
        ' form's full type name, so each form class gets its own entry.
        AppGlobals2.Colorizer = New Utilidades.Colorear(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser, nombrefichero)
        AppGlobals2.Colorizer.ColorearFormulario(Me)

        ' Set after colouring so the legend panel keeps LightPink whatever scheme
        ' ColorearFormulario applied.
        frLeyendaColor.BackColor = Color.LightPink

        'REDIMENSIONA LOS CONTROLES DEL FORMULARIO
        Call AppGlobals2.Resizer.ObtenerDimensiones(_savedWidth, _savedHeight)
        ' Passes the saved fields to ObtenerDimensions, then scales the form from its designed
        ' size to them. The two lines after it record the size that resulted.
        AppGlobals2.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, _savedWidth, _savedHeight)
        _savedWidth = Me.Width
        _savedHeight = Me.Height

        'TRADUCE EL FORMULARIO
        TranslateForm()

        'Para obtener al inicio del empleo de la aplicación el color de la letra
        AppGlobals2.SecondaryColor = AppGlobals2.Colorizer.Obtenercolorletra
        ' Read only after colouring, so it holds the exit button border colour that the colour
        ' scheme set.
        AppGlobals2.PrimaryColor = cmd_Salir.FlatAppearance.BorderColor
    End Sub


    Private Sub TranslateForm()
        ' The form is translated unless MailSender is "Espanol", in which case it keeps its
        ' designed text.
        If AppGlobals2.MailSender <> "Espanol" Then
            AppGlobals2.Language = New Utilidades.Idiomas()

            AppGlobals2.Language.TraducirFormulario(AppGlobals2.Connection, Me)
        End If

    End Sub

    'para que el ancho del formulario se auste automaticamente
    Private Sub OnResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        'para controlar el campo redimensionable
        _savedWidth = Me.Width
        ' Stores the size at the start of a drag so OnResizeEnd can scale from it.
        _savedHeight = Me.Height

    End Sub



    Private Sub OnResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim wNew As Double
        Dim hNew As Double
        wNew = Me.Width
        hNew = Me.Height
        ' Puts the form back to the size it had before the drag, so the resizer scales from that
        ' size. For example, a drag from 800x600 to 1000x600 goes back to 800x600, and then every
        ' control is scaled to the 1000x600 target.
        Me.Width = _savedWidth
        Me.Height = _savedHeight
        Call AppGlobals2.Resizer.CambiarTamaño(Me, _savedWidth, _savedHeight, wNew, hNew, True)
        'para controlar el campo redimensionable
        _savedWidth = Me.Width
        _savedHeight = Me.Height
    End Sub

    ''' <summary>
    ''' Plain drags do not rescale here: the state stays Normal and wasMaximized is False, so the
    ''' condition is false.
    ''' </summary>
    Private Sub OnFormResize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Maximizing, and restoring from maximized, are rescaled here. Ordinary drags are handled in OnResizeEnd.
        Dim wasMaximized As Boolean = (_lastWindowState = FormWindowState.Maximized)
        ' wasMaximized is taken above before this update, so the restore that follows a maximize
        ' still sees the old state.
        If Me.WindowState <> FormWindowState.Minimized Then _lastWindowState = Me.WindowState
        If Me.WindowState = FormWindowState.Maximized OrElse (Me.WindowState = FormWindowState.Normal AndAlso wasMaximized) Then
            Dim wNew As Double
            Dim hNew As Double
            wNew = Me.Width
            hNew = Me.Height
            Me.Width = _savedWidth
            Me.Height = _savedHeight
            Call AppGlobals2.Resizer.CambiarTamaño(Me, _savedWidth, _savedHeight, wNew, hNew, True)
            'para controlar el campo redimensionable
            _savedWidth = Me.Width
            _savedHeight = Me.Height
        End If
    End Sub


    ''' <summary>
    ''' Asks the shared resizer to shrink the form to its reduced resolution.
    ''' </summary>
    Private Sub ApplyReducedResolution(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        AppGlobals2.Resizer.ReducirResolucion(Me)
    End Sub

    Private Sub OnColorIndexChanged(sender As Object, e As EventArgs) Handles ImagenTitulo.Click

        ' Moves the colourizer to its next scheme and repaints, then sets LightPink again on the
        ' legend, as in lanzarPrincipal.
        AppGlobals2.Colorizer.AumentarIndicecol()
        AppGlobals2.Colorizer.ColorearFormulario(Me)
        frLeyendaColor.BackColor = Color.LightPink


    End Sub

    Private Sub frmListaClientesPromos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Tables(0) requires the DataSet to hold at least one table. The helpers below run in this
        ' order and only after the grid is bound.
        gridClientes.DataSource = _clientsData.Tables(0)
        OrdenarGrid()
        LoadCreditData()
        CountValidRows()
        SumPendingAmounts()
    End Sub

    ''' <summary>
    ''' Takes the standard event signature and does nothing. It has no Handles clause, so it runs
    ''' only if attached elsewhere.
    ''' </summary>
    Private Sub OnNoOpEvent(sender As Object, e As EventArgs)
    End Sub


End Class

' Sets up this form's shared access point, its colour scheme, its translation and its proportional
' scaling, and keeps that scaling in step as the user resizes it. Construction runs
' lanzarPrincipal. It builds the controls, colours them, scales the form from its designed size,
' translates it and publishes two colours to AppGlobals2. The stored width and height are the
' shared state between the handlers. Each resize handler restores the previous size and asks the
' Resizer to scale from it to the new one, then records the result for the next pass.
Imports AppGlobals

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCitas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Size the form had after the last scaling; the resize handlers scale from this baseline, and
    ''' OnResize treats 0 as "not yet initialised".
    ''' </summary>
    Private _lastWidth As Double
    Private _lastHeight As Double
    ''' <summary>
    ''' Object handed out by Instance; kept Shared so every caller gets the same form while it is
    ''' kept.
    ''' </summary>
    Private Shared _closeResult As frmCitas
    Private _dateFormat As String = "Citas"
    ''' <summary>
    ''' Read once per form instance at construction, so later changes to the table entry do not
    ''' affect an existing form.
    ''' </summary>
    Private _hasFeatureFlag As Boolean = (IntTable.GetInt(4472) <> 0)
    Private _components As System.ComponentModel.IContainer
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents cmdMostrarTodos As System.Windows.Forms.Button
    Friend WithEvents cmdSoloValidos As System.Windows.Forms.Button
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents frEnvio As System.Windows.Forms.Panel
    Friend WithEvents lblMensajeEnvio As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents frErrorCreditos As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdInforme As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdEnviar As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents frLista As System.Windows.Forms.Panel
    Friend WithEvents txtEnviar As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtValidos As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCreditos As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frLeyendaColor As System.Windows.Forms.Panel
    Friend WithEvents gridCitas As System.Windows.Forms.DataGridView
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents tmrProgreso As System.Windows.Forms.Timer
    Friend WithEvents HiloSecundario As System.ComponentModel.BackgroundWorker
    Friend WithEvents fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents hora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telefono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents motivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents empleado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents enviarahora As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents enviar As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents num_cita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents enviado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Private _longSetting As Long = IntTable.GetInt(4476)
    Private _codeLength As Integer
    Private _extraInfo As String = ""
    Private _lastInfo As String = ""
    ''' <summary>
    ''' Each form instance gets its own connection wrapper built from the global connection.
    ''' </summary>
    Dim _database As New Utilidades.ConexionBD(AppGlobals2.Connection)

    Public Shared ReadOnly Property Instance() As frmCitas
        Get
            ' When the stored reference is the same object as AppointmentsFormHolder.Value, a new
            ' form replaces it. Otherwise the existing form is brought to the front and returned
            ' again rather than opening a second copy.
            If _closeResult Is AppointmentsFormHolder.Value Then
                _closeResult = New frmCitas
            Else
                _closeResult.Activate()
            End If

            Return _closeResult
        End Get
    End Property

    Sub New()

        lanzarPrincipal()


    End Sub
    Public Sub lanzarPrincipal()

        ' Controls must exist before colouring, scaling and translation touch them, so this comes
        ' first.
        Call InitializeComponent()


        ' The identifying name combines the assembly name and the full type name, joined by a
        ' table string; it is passed to the colourer along with the connection and mail settings.
        Dim nombre As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & StringTable.GetString(232) & Me.GetType.ToString
        AppGlobals2.Colorizer = New Utilidades.Colorear(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser, nombre)
        AppGlobals2.Colorizer.ColorearFormulario(Me)
        ' Assigned after ColorearFormulario, so this fixed colour is what the legend panel ends
        ' with whatever the scheme did.
        frLeyendaColor.BackColor = Color.LightPink

        AppGlobals2.Resizer.ObtenerDimensiones(_lastWidth, _lastHeight)
        ' Scales from the designed size to the dimensions obtained just above, then stores the
        ' resulting size as the baseline OnResize and OnResizeEnd work from.
        AppGlobals2.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, _lastWidth, _lastHeight, IntTable.GetInt(2132) <> 0)
        _lastWidth = Me.Width
        _lastHeight = Me.Height

        ApplyTranslation()

        ' Taken after colouring, so both globals reflect the scheme just applied; the primary
        ' colour is copied from the exit button's border.
        AppGlobals2.SecondaryColor = AppGlobals2.Colorizer.Obtenercolorletra
        AppGlobals2.PrimaryColor = Me.cmd_Salir.FlatAppearance.BorderColor


    End Sub

    Private Sub ApplyTranslation()

        ' Translation runs only when the global mail sender differs from the table string; in that
        ' case a new Idiomas object replaces the global one before translating.
        If AppGlobals2.MailSender <> StringTable.GetString(235) Then
            AppGlobals2.Language = New Utilidades.Idiomas
            AppGlobals2.Language.TraducirFormulario(AppGlobals2.Connection, Me)
        End If

    End Sub

    Private Overloads Sub OnResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' Remember the size at the start of a drag; OnResizeEnd scales from it.
        _lastWidth = Me.Width
        _lastHeight = Me.Height
    End Sub

    Private Overloads Sub OnResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim ancho As Double = Me.Width
        Dim Alto As Double = Me.Height
        ' The window is put back to its size before the drag so the Resizer can scale everything
        ' by the old-to-new ratio. For example, dragging 800x600 to 1000x600 restores 800x600,
        ' then scales to 1000 wide.
        Me.Width = _lastWidth
        Me.Height = _lastHeight
        AppGlobals2.Resizer.CambiarTamaño(Me, _lastWidth, _lastHeight, ancho, Alto, IntTable.GetInt(2144) <> 0)
        ' Whatever size scaling produced becomes the baseline for the next drag or state change.
        _lastWidth = Me.Width
        _lastHeight = Me.Height
    End Sub
    Private Overloads Sub OnResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Changing the window state (for example maximising) does not raise ResizeBegin or
        ' ResizeEnd. So the state selected by the setting is handled here, using the same
        ' restore-then-scale steps as OnResizeEnd.
        ' Before lanzarPrincipal stores the size (_lastWidth 0) there is none to go back to, and the resizes
        ' that this handler and the Resizer make while scaling are not scaled again.
        Static enCurso As Boolean
        If Me.WindowState = IntTable.GetInt(2148) AndAlso _lastWidth > 0 AndAlso Not enCurso Then
            enCurso = True
            Dim ancho As Double = Me.Width
            Dim Alto As Double = Me.Height
            Me.Width = _lastWidth
            Me.Height = _lastHeight
            AppGlobals2.Resizer.CambiarTamaño(Me, _lastWidth, _lastHeight, ancho, Alto, IntTable.GetInt(2152) <> 0)
            _lastWidth = Me.Width
            _lastHeight = Me.Height
            ' enCurso is Static, so it keeps its value across calls; clearing it here lets the
            ' next state change be handled. If CambiarTamaño raised an exception, this line would
            ' not run and the flag would stay True.
            enCurso = False
        End If
    End Sub
    Private Sub ReduceResolution(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Delegates to the Resizer, passing this form.
        AppGlobals2.Resizer.ReducirResolucion(Me)
    End Sub

    Private Sub RefreshColors(ByVal sender As Object, ByVal e As System.EventArgs)

        'Volver a aumentar el índice de colorear
        'para que cuando vuelva al formulario, coja otra configuración de color
        AppGlobals2.Colorizer.AumentarIndicecol()

        'ColorearFormulario
        AppGlobals2.Colorizer.ColorearFormulario(Me)
        ' Reapplied after recolouring for the same reason as during construction, so the legend
        ' keeps its fixed colour.
        frLeyendaColor.BackColor = Color.LightPink

    End Sub

    Private Sub OnEmptyEvent(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

' Works as a single reusable window, reached through the shared Instance property, that stores the
' connection, drive, path, resizer and language code it is given and passes them on to the forms
' its buttons open. The constructor builds the controls, then colours, scales and, unless the code
' is "ENG", translates them. The window size is tracked in _scaleX and _scaleY: ResizeBegin
' records it, and ResizeEnd snaps the window back to it before the resizer rescales the controls
' to the dragged size. Hover labels over the zoom and flag controls show or hide according to
' integer flags read from the embedded data.
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' _disco and _proc are kept apart, as well as joined into _basePath, because the conditions
    ''' and licence forms take them as separate arguments.
    ''' </summary>
    Private _disco As String
    Private _proc As String

    ''' <summary>
    ''' Colouring, scaling and translating all need the controls that InitializeComponent creates,
    ''' so they must come after it.
    ''' </summary>
    Public Sub New(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        _dataConnection = conexion
        _conexionBD = New Utilidades.ConexionBD(conexion)
        _disco = disco
        _proc = proc
        _basePath = disco & proc
        _resizer = tamaño
        ' The colourer's key is the assembly name, a dot, then the full type name of this form.
        _colorizer = New Utilidades.Colorear(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString)
        _languageCode = idiomaTrad
        InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        ' ancho and alto start as the designer size and go through ObtenerDimensiones before they
        ' are used as the target size, so CambiarTamaño receives the current size first and the
        ' target size second.
        Dim ancho As Integer = Me.Width, alto As Integer = Me.Height
        _resizer.ObtenerDimensiones(ancho, alto)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        ' The snapshot is taken after the first rescale, so later resize handlers start from the
        ' scaled size rather than the designer size.
        _scaleX = Me.Width
        _scaleY = Me.Height
        ' Only the exact code "ENG" skips translation; any other code loads Idiomas and translates
        ' the form from the database.
        If _languageCode <> "ENG" Then
            _languageSettings = New Utilidades.Idiomas
            _languageSettings.TraducirFormulario(conexion, Me)
        End If
    End Sub

    ''' <summary>La ventana ya abierta, o una nueva.</summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
        Get
            ' A disposed window counts as absent, so after the user closes it, the next call
            ' builds a new one with the new arguments. While a window is open, the arguments are
            ' ignored and that window is only activated.
            If _defaultInstance Is Nothing OrElse _defaultInstance.IsDisposed Then
                _defaultInstance = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _defaultInstance.Activate()
            End If
            Return _defaultInstance
        End Get
    End Property

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub ImagenTitulo_Click(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        ' The label shows only the simple name of the running assembly.
        lblDll.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        lblDll.Visible = True
    End Sub

    Private Sub cmdCondiciones_Click(sender As Object, e As EventArgs) Handles cmdCondiciones.Click
        ' The window is shown non-modally and nothing is kept, so every click opens another one.
        Call New CondicionesUso.frmPrincipalTPV(_dataConnection, _disco, _proc, _resizer, _languageCode).Show()
    End Sub

    Private Sub cmd_Ayuda_Click(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        ' El manual lleva el nombre del título sin espacios y en minúsculas (manual\acercade.pdf).
        If IO.File.Exists(Application.StartupPath & "\manual\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf") Then
            ' Both help buttons come here, and the path is rebuilt exactly as it was tested. When
            ' the file is absent, the click does nothing and shows no message.
            Process.Start(Application.StartupPath & "\manual\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf")
        End If
    End Sub

    ''' <summary>Registro abre el registro de la licencia (027), como su botón Registrar; HaRegistrado dice si se registró.</summary>
    Private Sub cmdRegistro_Click(sender As Object, e As EventArgs) Handles cmdRegistro.Click
        ' ShowDialog blocks until the licence form closes, and HaRegistrado becomes True only on
        ' OK. Any other result, including closing the window, sets it to False.
        HaRegistrado = New Panel1.frm_Registro(_dataConnection, _disco, _proc, "", _resizer, _languageCode).ShowDialog() = DialogResult.OK
    End Sub

    ''' <summary>Escribir por WhatsApp al número que muestra la etiqueta (sólo sus cifras), como el menú de ayuda de 003.</summary>
    Private Sub lblWhatsApp_Click(sender As Object, e As EventArgs) Handles lblWhatsApp.Click
        ' \D strips every non-digit character, so a label reading "+12 345 678" sends "12345678".
        Process.Start("https://api.whatsapp.com/send?phone=" & System.Text.RegularExpressions.Regex.Replace(lblWhatsApp.Text, "\D", String.Empty))
    End Sub

    ' Las etiquetas e imágenes de las marcas (sus textos e imágenes estaban en el .resx que falta) no dicen qué hacen al
    ' pulsarlas: no hacen nada, como fr_Zoom3 (OnZoom3Click).
    Private Sub OnBrandClick(sender As Object, e As EventArgs) Handles Label10.Click, Label21.Click, Label23.Click, PictureBox1.Click, PictureBox2.Click, PictureBox4.Click, PictureBox5.Click, PictureBox6.Click
    End Sub

    Private Sub Bandera_Click(sender As Object, e As EventArgs) Handles Bandera.Click
        ' The same click both opens and closes the language list.
        lbIdiomas.Visible = Not lbIdiomas.Visible
    End Sub

    Private Sub SaveFormSize(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        ' This snapshot is the size that ScaleToSavedSize restores before rescaling.
        _scaleX = Me.Width
        _scaleY = Me.Height
    End Sub

    Private Sub ScaleToSavedSize(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' Example: with a snapshot of 800x600 and a drag to 1000x750, the form is set back to
        ' 800x600, then the resizer scales from 800x600 to 1000x750, and the resulting size
        ' becomes the new snapshot.
        Dim oldWidth As Double = Me.Width
        Dim oldHeight As Double = Me.Height
        Me.Width = CInt(_scaleX)
        Me.Height = CInt(_scaleY)
        _resizer.CambiarTamaño(Me, _scaleX, _scaleY, oldWidth, oldHeight, EmbeddedResources.EmbeddedData.ReadInt32At(1712) <> 0)
        _scaleX = Me.Width
        _scaleY = Me.Height
    End Sub

    ' Sin unir a Resize: el estado que espera (ReadInt32At(1716)) está oculto; con 0 (Normal) correría en cada cambio de
    ' tamaño, también el suyo propio, y se llamaría sin fin.
    Private Sub ScaleOnWindowStateChange(sender As Object, e As EventArgs)
        ' WindowState is compared as an integer with a stored value, and only on a match does the
        ' same snap-back-then-rescale sequence as ResizeEnd run.
        If CInt(WindowState) = EmbeddedResources.EmbeddedData.ReadInt32At(1716) Then
            Dim oldWidth As Double = Me.Width
            Dim oldHeight As Double = Me.Height
            Me.Width = CInt(_scaleX)
            Me.Height = CInt(_scaleY)
            _resizer.CambiarTamaño(Me, _scaleX, _scaleY, oldWidth, oldHeight, EmbeddedResources.EmbeddedData.ReadInt32At(1720) <> 0)
            _scaleX = Me.Width
            _scaleY = Me.Height
        End If
    End Sub

    Private Sub OnZoom1Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        _resizer.ReducirResolucion(Me)
    End Sub

    Private Sub ShowZoom1Label(sender As Object, e As MouseEventArgs) Handles fr_Zoom1.MouseMove
        ' Each show and hide handler reads its own flag, so whether hovering actually shows or
        ' hides a label depends on the data, not on the handler's name.
        LblInfo_Zoom1.Visible = EmbeddedResources.EmbeddedData.ReadInt32At(1724) <> 0
    End Sub

    Private Sub HideZoom1Label(sender As Object, e As EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = EmbeddedResources.EmbeddedData.ReadInt32At(1728) <> 0
    End Sub

    Private Sub ShowZoom2Label(sender As Object, e As MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = EmbeddedResources.EmbeddedData.ReadInt32At(1732) <> 0
    End Sub

    Private Sub HideZoom2Label(sender As Object, e As EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = EmbeddedResources.EmbeddedData.ReadInt32At(1736) <> 0
    End Sub

    Private Sub ShowZoom3Label(sender As Object, e As MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = EmbeddedResources.EmbeddedData.ReadInt32At(1740) <> 0
    End Sub

    Private Sub HideZoom3Label(sender As Object, e As EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = EmbeddedResources.EmbeddedData.ReadInt32At(1744) <> 0
    End Sub

    Private Sub ShowZoom4Label(sender As Object, e As MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = EmbeddedResources.EmbeddedData.ReadInt32At(1748) <> 0
    End Sub

    Private Sub HideZoom4Label(sender As Object, e As EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = EmbeddedResources.EmbeddedData.ReadInt32At(1752) <> 0
    End Sub

    Private Sub ShowFlagLabel(sender As Object, e As MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = EmbeddedResources.EmbeddedData.ReadInt32At(1756) <> 0
    End Sub

    Private Sub HideFlagLabel(sender As Object, e As EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = EmbeddedResources.EmbeddedData.ReadInt32At(1760) <> 0
    End Sub

    Private Sub IncrementIndexAndColorForm(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        ' The index must advance before recolouring; in the reverse order, the form would be
        ' painted with the old colour set.
        _colorizer.AumentarIndicecol()
        _colorizer.ColorearFormulario(Me)
    End Sub

    Private Sub OnZoom3Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click
    End Sub

End Class

' Manages the form's resizing and the small zoom and flag panels. ResizeBegin records the starting
' size in TotalAmount and DiscountAmount. When a drag ends, or the window is maximized or restored
' from maximized, the form is put back to that size, and _resizer.CambiarTamaño receives both the
' old and new dimensions. The resulting size is then stored as the base for the next resize. Other
' handlers show and hide hover labels, send zoom clicks to _resizer and _colorizer, translate the
' form from a database lookup, and let a one-shot timer set Frame4's height.
Imports Resources

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The stored size is the base that ResizeEnd and Resize hand to CambiarTamaño, so it must be
    ''' captured before the user changes anything.
    ''' </summary>
    Private Sub RememberSize(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        TotalAmount = Me.Width
        DiscountAmount = Me.Height
    End Sub

    Private Sub ApplyZoomOnResize(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim newWidth As Double = Me.Width
        Dim newHeight As Double = Me.Height
        ' The form goes back to its recorded size before the call, so CambiarTamaño starts from
        ' the old layout. For example, a drag from 800x600 to 1000x750 passes 800, 600, 1000 and
        ' 750.
        Me.Width = CInt(TotalAmount)
        Me.Height = CInt(DiscountAmount)
        _resizer.CambiarTamaño(Me, TotalAmount, DiscountAmount, newWidth, newHeight, True)
        ' Width and Height are read again after the call, so whatever size CambiarTamaño left
        ' becomes the base for the next resize.
        TotalAmount = Me.Width
        DiscountAmount = Me.Height
    End Sub

    ''' <summary>
    ''' This flag records whether the last handled Resize was a maximize. A later Normal state is
    ''' then treated as a restore once, and plain drags in Normal state are left to ResizeEnd.
    ''' </summary>
    Private _wasMaximized As Boolean

    ''' <summary>
    ''' Resize also fires during drags and restores; only maximizing and restoring from maximized
    ''' are handled here, since drags are handled at ResizeEnd.
    ''' </summary>
    Private Sub ApplyZoomOnMaximize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Maximized Or (Me.WindowState = FormWindowState.Normal And _wasMaximized) Then
            ' The flag is set before Width and Height change. During a restore, the nested Resize
            ' events raised by those assignments then find it False and skip this branch.
            _wasMaximized = (Me.WindowState = FormWindowState.Maximized)
            Dim newWidth As Double = Me.Width
            Dim newHeight As Double = Me.Height
            Me.Width = CInt(TotalAmount)
            Me.Height = CInt(DiscountAmount)
            _resizer.CambiarTamaño(Me, TotalAmount, DiscountAmount, newWidth, newHeight, True)
            TotalAmount = Me.Width
            DiscountAmount = Me.Height
        End If
    End Sub

    ''' <summary>
    ''' Clicking fr_Zoom1 passes the whole form to _resizer.ReducirResolucion.
    ''' </summary>
    Private Sub HandleReduceResolution(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        _resizer.ReducirResolucion(Me)
    End Sub

    ''' <summary>
    ''' MouseMove shows the label on every move over the panel, and the matching MouseLeave handler
    ''' hides it again.
    ''' </summary>
    Private Sub ShowZoom1InfoOnEnter(sender As Object, e As MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub HideZoom1InfoOnLeave(sender As Object, e As EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub

    Private Sub ShowZoom2InfoOnEnter(sender As Object, e As MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub HideZoom2InfoOnLeave(sender As Object, e As EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub ShowZoom3InfoOnEnter(sender As Object, e As MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub HideZoom3InfoOnLeave(sender As Object, e As EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub ShowZoom4InfoOnEnter(sender As Object, e As MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub HideZoom4InfoOnLeave(sender As Object, e As EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub HandleNoOpClick(sender As Object, e As EventArgs) Handles fr_Zoom3.Click, fr_Zoom4.Click
    End Sub

    Private Sub ShowFlagInfoOnEnter(sender As Object, e As MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub HideFlagInfoOnLeave(sender As Object, e As EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    ''' <summary>
    ''' This runs on a fr_Zoom2 click. It advances the colour index before recolouring the form,
    ''' then sets Panel4 back to white so that panel stays white whatever colour was applied.
    ''' </summary>
    Private Sub ColorizeFormOnLoad(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        _colorizer.AumentarIndicecol()
        _colorizer.ColorearFormulario(Me)
        Panel4.BackColor = Color.White
    End Sub

    Private Sub HandleNoOpLoad(sender As Object, e As EventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' CompanyName falls back to StringTable entry 150 when the query returns no row or a DBNull
    ''' value. The form is translated only when the stored value differs from that fallback.
    ''' </summary>
    Private Sub TranslateFormFromDatabase()
        Dim database As New Utilidades.ConexionBD(_oleConnection)
        CompanyName = StringTable.DecodeString(150)
        Dim reader As DataTableReader = database.ConsultaBD_DataTableReader(StringTable.DecodeString(63797))
        If reader.Read() Then CompanyName = CStr(IIf(IsDBNull(reader(StringTable.DecodeString(63852))), StringTable.DecodeString(150), reader(StringTable.DecodeString(63852))))
        reader.Close()
        If CompanyName <> StringTable.DecodeString(150) Then
            Languages = New Utilidades.Idiomas()
            Languages.TraducirFormulario(_oleConnection, Me)
        End If
    End Sub

    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    ''' <summary>
    ''' The timer disables itself first, so each enabling gives exactly one tick. That tick places
    ''' Frame4's bottom 120 units above lbIdiomas.
    ''' </summary>
    Private Sub OnLanguageTimerTick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 120
    End Sub
    Friend WithEvents LblInfo_Zoom3 As Label
    Friend WithEvents LblInfo_Zoom4 As Label
    Friend WithEvents LblInfo_Zoom1 As Label
    Friend WithEvents lblInfo_bandera As Label
    Friend WithEvents LblInfo_Zoom2 As Label
    Friend WithEvents fr_botones As Panel
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmd_Ayuda As Button
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents cmdConfRegional As Button
    Friend WithEvents chkAnimaciones As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents optNoIncluido As RadioButton
    Friend WithEvents optIncluido As RadioButton
    Friend WithEvents Label14 As Label
    Friend WithEvents txtNumCopias As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents optAlbaran As RadioButton
    Friend WithEvents optFacturas As RadioButton
    Friend WithEvents optTickets As RadioButton
    Friend WithEvents Label20 As Label
    Friend WithEvents Panel5 As Panel
End Class

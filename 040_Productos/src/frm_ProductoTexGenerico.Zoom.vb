' Keeps a form's controls scaled in step with its window size, and lets some controls toggle hint
' labels or trigger display changes. ResizeBegin records the current width and height in _taxRate
' and _secondTaxRate. ResizeEnd, and Resize when the window becomes maximized or returns from
' maximized, pass that recorded size and the new size to _resizer.CambiarTamaño, then record the
' resulting size as the baseline for the next change. All three handlers share these baseline
' fields, so scaling stays correct only while the baseline matches the size the controls were last
' laid out for.
Partial Public Class frm_ProductoTexGenerico
    Inherits System.Windows.Forms.Form

    Friend WithEvents TouchPanel2 As PanelTactil.PanelTactil
    Friend WithEvents TitleLabel2 As System.Windows.Forms.Label
    Friend WithEvents ProductGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents CodeColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel3 As System.Windows.Forms.Label
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents DetailPanel2 As System.Windows.Forms.Panel
    Friend WithEvents HeaderLabel2 As System.Windows.Forms.Label
    Friend WithEvents SecondHintLabel As System.Windows.Forms.Label
    Friend WithEvents FifthHintLabel As System.Windows.Forms.Label
    Friend WithEvents FirstHintLabel As System.Windows.Forms.Label
    Friend WithEvents FourthHintLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdHintLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' Stores the size at the start of a user drag so ResizeEnd knows where the drag began.
    ''' </summary>
    Private Sub RememberSize(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _taxRate = Me.Width
        _secondTaxRate = Me.Height
    End Sub

    Private Sub ApplyResizeScaling(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' Example: dragging from 800x600 to 1000x750 captures 1000 and 750 here, sets the form
        ' back to 800x600, and calls CambiarTamaño(Me, 800, 600, 1000, 750, False), and the size
        ' the form has afterwards becomes the new baseline.
        Dim anchoDespues As Double = Me.Width
        Dim altoDespues As Double = Me.Height
        ' The form is put back to the baseline before the call, so CambiarTamaño starts from the
        ' size the controls were last scaled for rather than from the already dragged size.
        Me.Width = _taxRate
        Me.Height = _secondTaxRate
        _resizer.CambiarTamaño(Me, _taxRate, _secondTaxRate, anchoDespues, altoDespues, False)
        ' Reading the size again after the call, instead of reusing anchoDespues, keeps the
        ' baseline equal to whatever size CambiarTamaño actually left.
        _taxRate = Me.Width
        _secondTaxRate = Me.Height
    End Sub

    ''' <summary>
    ''' Last window state that was not minimized, read by the Resize handler to detect a return from
    ''' maximized.
    ''' </summary>
    Private _lastWindowState As FormWindowState = FormWindowState.Normal

    ''' <summary>
    ''' Resize fires for every size change, so only a maximized state, or a return from maximized to
    ''' normal, is acted on here; normal drags are handled at ResizeEnd.
    ''' </summary>
    Private Sub ApplyMaximizedScaling(sender As Object, e As EventArgs) Handles Me.Resize
        Dim estadoAnterior As FormWindowState = _lastWindowState
        ' Minimized is never recorded, so going from maximized to minimized to normal still sees
        ' Maximized as the previous state and scales the controls back down.
        If Me.WindowState <> FormWindowState.Minimized Then
            _lastWindowState = Me.WindowState
        End If
        If Me.WindowState = FormWindowState.Maximized OrElse
            (Me.WindowState = FormWindowState.Normal AndAlso estadoAnterior = FormWindowState.Maximized) Then
            Dim anchoDespues As Double = Me.Width
            Dim altoDespues As Double = Me.Height
            Me.Width = _taxRate
            Me.Height = _secondTaxRate
            ' The last argument is True only when entering the maximized state, and False when
            ' returning to normal.
            _resizer.CambiarTamaño(Me, _taxRate, _secondTaxRate, anchoDespues, altoDespues, Me.WindowState = FormWindowState.Maximized)
            _taxRate = Me.Width
            _secondTaxRate = Me.Height
        End If
    End Sub

    ''' <summary>
    ''' Runs on a click of this control, not on form load, and passes the whole form to
    ''' ReducirResolucion.
    ''' </summary>
    Private Sub ReduceResolutionOnLoad(sender As Object, e As EventArgs) Handles cda764a4a2cb50071539b1def65631b1a.Click
        _resizer.ReducirResolucion(Me)
    End Sub

    ''' <summary>
    ''' Each hint label is shown while the pointer moves over its paired control and hidden when the
    ''' pointer leaves it, and the five pairs below follow the same pattern.
    ''' </summary>
    Private Sub ToggleFirstHintOnMouse(sender As Object, e As MouseEventArgs) Handles cda764a4a2cb50071539b1def65631b1a.MouseMove
        FirstHintLabel.Visible = True
    End Sub

    Private Sub ToggleFirstHintOnLeave(sender As Object, e As EventArgs) Handles cda764a4a2cb50071539b1def65631b1a.MouseLeave
        FirstHintLabel.Visible = False
    End Sub

    Private Sub ToggleSecondHintOnMouse(sender As Object, e As MouseEventArgs) Handles ca970937ad8d4ece0e04d3853304c7902.MouseMove
        SecondHintLabel.Visible = True
    End Sub

    Private Sub ToggleSecondHintOnLeave(sender As Object, e As EventArgs) Handles ca970937ad8d4ece0e04d3853304c7902.MouseLeave
        SecondHintLabel.Visible = False
    End Sub

    Private Sub ToggleThirdHintOnMouse(sender As Object, e As MouseEventArgs) Handles c638948d0f869a0b6073c71ca5d5379d3.MouseMove
        ThirdHintLabel.Visible = True
    End Sub

    Private Sub ToggleThirdHintOnLeave(sender As Object, e As EventArgs) Handles c638948d0f869a0b6073c71ca5d5379d3.MouseLeave
        ThirdHintLabel.Visible = False
    End Sub

    Private Sub ToggleFourthHintOnMouse(sender As Object, e As MouseEventArgs) Handles c5950a452801aec93de7ec1e7c56e73b3.MouseMove
        FourthHintLabel.Visible = True
    End Sub

    Private Sub ToggleFourthHintOnLeave(sender As Object, e As EventArgs) Handles c5950a452801aec93de7ec1e7c56e73b3.MouseLeave
        FourthHintLabel.Visible = False
    End Sub

    Private Sub OnUnusedFormEvent(sender As Object, e As EventArgs) Handles c5950a452801aec93de7ec1e7c56e73b3.Click

    End Sub

    Private Sub ToggleFifthHintOnMouse(sender As Object, e As MouseEventArgs) Handles cf2990fe38254d5865cbec622966ad63c.MouseMove
        FifthHintLabel.Visible = True
    End Sub

    Private Sub ToggleFifthHintOnLeave(sender As Object, e As EventArgs) Handles cf2990fe38254d5865cbec622966ad63c.MouseLeave
        FifthHintLabel.Visible = False
    End Sub

    ''' <summary>
    ''' The colour index is advanced before the form is recoloured, so each click applies the next
    ''' index rather than the current one.
    ''' </summary>
    Private Sub ApplyFormColors(sender As Object, e As EventArgs) Handles ca970937ad8d4ece0e04d3853304c7902.Click
        _colorizer.AumentarIndicecol()
        _colorizer.ColorearFormulario(Me)
    End Sub

    Private Sub OnUnusedLoadEvent(sender As Object, e As EventArgs) Handles c638948d0f869a0b6073c71ca5d5379d3.Click

    End Sub

    ''' <summary>
    ''' Declared WithEvents, like the controls above, so Handles clauses in the class can attach to
    ''' their events.
    ''' </summary>
    Friend WithEvents CategoryComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel2 As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents NameLabel2 As System.Windows.Forms.Label
    Friend WithEvents PriceLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents StockLabel2 As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents SupplierComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SupplierLabel As System.Windows.Forms.Label
    Friend WithEvents AcceptButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ProductPanel As PanelTactil.ObjetoPanel
End Class

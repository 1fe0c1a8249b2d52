' Keeps the form's size in two fields and rescales it through _resizer. It also shows or hides
' caption labels as the pointer moves over or leaves their buttons, and recolors the form through
' _colorizer. RememberFormSize must run before either scaling handler, because those read
' _unitPrice and _taxRate as the target width and height. Every on/off flag here comes from
' NumberTable, where any nonzero entry counts as True. The timer handler sets its own Enabled flag
' and sizes SecondPanel from ItemListBox's position.
Imports App.Core

Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite their names, _unitPrice and _taxRate hold the form's width and height in pixels; the
    ''' scaling handlers below read them and then rewrite them.
    ''' </summary>
    Private Sub RememberFormSize(sender As Object, e As EventArgs)
        _unitPrice = Me.Width
        _taxRate = Me.Height
    End Sub

    ''' <summary>
    ''' Restores the remembered size, then hands CambiarTamaño both the remembered size and the size
    ''' the form had just before, so it receives old and new dimensions together.
    ''' </summary>
    Private Sub ScaleFormToRememberedSize(sender As Object, e As EventArgs)
        Dim previousHeight As Double
        ' The current size is captured before the Width and Height assignments below overwrite it;
        ' otherwise the previous size passed on would equal the new one.
        Dim previousWidth As Double = Me.Width
        previousHeight = Me.Height
        ' CInt rounds the stored Double to the nearest integer, with halves going to the even
        ' neighbour, so a stored 800.5 becomes 800.
        Me.Width = CInt(_unitPrice)
        Me.Height = CInt(_taxRate)
        _resizer.CambiarTamaño(Me, _unitPrice, _taxRate, previousWidth, previousHeight, NumberTable.GetNumber(1168) <> 0)
        ' Reading the size back keeps the fields equal to the size the form actually has after
        ' CambiarTamaño returns, not merely the values that were requested.
        _unitPrice = Me.Width
        _taxRate = Me.Height
    End Sub

    Private Sub ScaleFormWhenMaximized(sender As Object, e As EventArgs)
        ' Follows the same steps as ScaleFormToRememberedSize, but only when WindowState equals
        ' the table entry; in any other state nothing is resized and the fields keep their values.
        If WindowState = NumberTable.GetNumber(1172) Then
            Dim previousHeight As Double
            Dim previousWidth As Double = Me.Width
            previousHeight = Me.Height
            Me.Width = CInt(_unitPrice)
            Me.Height = CInt(_taxRate)
            _resizer.CambiarTamaño(Me, _unitPrice, _taxRate, previousWidth, previousHeight, NumberTable.GetNumber(1176) <> 0)
            _unitPrice = Me.Width
            _taxRate = Me.Height
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on ResolutionButton clicks rather than on load; it passes this
    ''' form so ReducirResolucion acts on this instance.
    ''' </summary>
    Private Sub ReduceResolutionOnLoad(sender As Object, e As EventArgs) Handles ResolutionButton.Click
        _resizer.ReducirResolucion(Me)
    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly while the pointer is over the button, so the label's visibility
    ''' is reapplied on each move, and the paired MouseLeave handler sets it from a separate entry.
    ''' </summary>
    Private Sub ShowLabelOnMouseEnter(sender As Object, e As MouseEventArgs) Handles ResolutionButton.MouseMove
        HoverLabel.Visible = NumberTable.GetNumber(1180) <> 0
    End Sub

    Private Sub ShowLabelOnEnter(sender As Object, e As EventArgs) Handles ResolutionButton.MouseLeave
        HoverLabel.Visible = NumberTable.GetNumber(1184) <> 0
    End Sub

    Private Sub ShowStatusOnMouseEnter(sender As Object, e As MouseEventArgs) Handles ColorButton.MouseMove
        StatusLabel.Visible = NumberTable.GetNumber(1188) <> 0
    End Sub

    Private Sub ShowStatusOnEnter(sender As Object, e As EventArgs) Handles ColorButton.MouseLeave
        StatusLabel.Visible = NumberTable.GetNumber(1192) <> 0
    End Sub

    Private Sub ShowTitleOnMouseEnter(sender As Object, e As MouseEventArgs) Handles TitleButton.MouseMove
        TitleLabel.Visible = NumberTable.GetNumber(1196) <> 0
    End Sub

    Private Sub ShowTitleOnEnter(sender As Object, e As EventArgs) Handles TitleButton.MouseLeave
        TitleLabel.Visible = NumberTable.GetNumber(1200) <> 0
    End Sub

    Private Sub ShowSubtitleOnMouseEnter(sender As Object, e As MouseEventArgs) Handles SubtitleButton.MouseMove
        SubtitleLabel.Visible = NumberTable.GetNumber(1204) <> 0
    End Sub

    Private Sub ShowSubtitleOnEnter(sender As Object, e As EventArgs) Handles SubtitleButton.MouseLeave
        SubtitleLabel.Visible = NumberTable.GetNumber(1208) <> 0
    End Sub

    Private Sub HandleFormShown(sender As Object, e As EventArgs) Handles SubtitleButton.Click
    End Sub

    Private Sub ShowFooterOnMouseEnter(sender As Object, e As MouseEventArgs) Handles FooterButton.MouseMove
        FooterLabel.Visible = NumberTable.GetNumber(1212) <> 0
    End Sub

    Private Sub ShowFooterOnEnter(sender As Object, e As EventArgs) Handles FooterButton.MouseLeave
        FooterLabel.Visible = NumberTable.GetNumber(1216) <> 0
    End Sub

    Private Sub IncreaseColorIndexAndColorize(sender As Object, e As EventArgs) Handles ColorButton.Click
        ' The index is advanced before painting, so each click applies the next color index rather
        ' than repeating the current one.
        _colorizer.AumentarIndicecol()
        _colorizer.ColorearFormulario(Me)
    End Sub

    Private Sub HandleFormClosed(sender As Object, e As EventArgs) Handles TitleButton.Click
    End Sub

    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer

    Private Sub OnRefreshTimerTick(sender As Object, e As EventArgs) Handles RefreshTimer.Tick
        ' When the table entry is zero the timer disables itself after this tick, making the
        ' adjustment one-off; a nonzero entry keeps it firing.
        RefreshTimer.Enabled = NumberTable.GetNumber(1220) <> 0
        ' The height follows ItemListBox's top edge minus a table offset; for instance, a Top of
        ' 300 with an entry of 10 makes the panel 290 pixels tall.
        SecondPanel.Height = ItemListBox.Top - NumberTable.GetNumber(1224)
    End Sub

    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents HoverLabel As System.Windows.Forms.Label
    Friend WithEvents FooterLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents MainPanel2 As System.Windows.Forms.Panel
    Friend WithEvents DetailsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents FirstRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SecondRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents PrimaryButton As System.Windows.Forms.Button
    Friend WithEvents SecondaryButton As System.Windows.Forms.Button
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents DetailsPanel As System.Windows.Forms.Panel
    Friend WithEvents ActionLabel As System.Windows.Forms.Label
    Friend WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents BannerPanel As System.Windows.Forms.Panel
    Friend WithEvents ThirdRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FourthRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FifthRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
    Friend WithEvents InputTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents PromptLabel As System.Windows.Forms.Label
    Friend WithEvents AmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
End Class

' Handles this form's hint, theme and resolution buttons, and keeps its size consistent across
' resizes. Hint buttons set label visibility on mouse move and on leave, each from whether a keyed
' value from Numbers is nonzero. Two buttons pass work to AppState: one reduces resolution, the
' other advances the theme color index and recolors the form. ResizeBegin records the starting
' size in _previousWidth and _previousHeight. ResizeEnd, or a Resize in one window state, rolls
' the form back to that size, hands the old and new sizes to AppState.Functions.CambiarTamaño,
' then records the result as the next baseline.
Imports StockApp.Support

Partial Public Class frmStockBase
    Inherits System.Windows.Forms.Form

    Friend WithEvents CodeTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents QuantityLabel2 As System.Windows.Forms.Label
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents TouchPanelLeft As PanelTactil.PanelTactil
    Friend WithEvents TouchPanelRight As PanelTactil.PanelTactil
    Friend WithEvents SaveButton2 As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents TotalLabel2 As System.Windows.Forms.Label
    Friend WithEvents FooterPanel2 As System.Windows.Forms.Panel
    Friend WithEvents PrintButton2 As System.Windows.Forms.Button
    Friend WithEvents SearchButton2 As System.Windows.Forms.Button
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents PriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PriceLabel As System.Windows.Forms.Label

    Private Sub OnReduceResolutionClick(sender As Object, e As EventArgs) Handles ReduceResolutionButton.Click
        AppState.Functions.ReducirResolucion(Me)
    End Sub

    Private Sub OnLeftHintMouseEnter(sender As Object, e As MouseEventArgs) Handles ReduceResolutionButton.MouseMove
        ' MouseMove fires repeatedly while the pointer is over the button, so visibility is set
        ' again on every move, not once on entry.
        PriceLabel2.Visible = Numbers.GetValue(13232) <> 0
    End Sub

    Private Sub OnLeftHintMouseLeave(sender As Object, e As EventArgs) Handles ReduceResolutionButton.MouseLeave
        ' Leaving reads a different key from entering, so whether the label ends up visible
        ' depends on both values rather than on a fixed toggle.
        PriceLabel2.Visible = Numbers.GetValue(13236) <> 0
    End Sub


    Private Sub OnRightHintMouseEnter(sender As Object, e As MouseEventArgs) Handles ColorizeButton.MouseMove
        NameLabel2.Visible = Numbers.GetValue(13240) <> 0
    End Sub

    Private Sub OnRightHintMouseLeave(sender As Object, e As EventArgs) Handles ColorizeButton.MouseLeave
        NameLabel2.Visible = Numbers.GetValue(13244) <> 0
    End Sub


    Private Sub OnTotalHintMouseEnter(sender As Object, e As MouseEventArgs) Handles TotalHintButton.MouseMove
        TotalLabel.Visible = Numbers.GetValue(13248) <> 0
    End Sub

    Private Sub OnTotalHintMouseLeave(sender As Object, e As EventArgs) Handles TotalHintButton.MouseLeave
        TotalLabel.Visible = Numbers.GetValue(13252) <> 0
    End Sub

    Private Sub OnDateHintMouseEnter(sender As Object, e As MouseEventArgs) Handles DateHintButton.MouseMove
        QuantityLabel.Visible = Numbers.GetValue(13256) <> 0
    End Sub

    Private Sub OnDateHintMouseLeave(sender As Object, e As EventArgs) Handles DateHintButton.MouseLeave
        QuantityLabel.Visible = Numbers.GetValue(13260) <> 0
    End Sub

    Private Sub OnFormShown(sender As Object, e As EventArgs) Handles DateHintButton.Click, Me.Shown

    End Sub

    Private Sub OnUnitHintMouseEnter(sender As Object, e As MouseEventArgs) Handles UnitHintButton.MouseMove
        CodeLabel.Visible = Numbers.GetValue(13264) <> 0
    End Sub

    Private Sub OnUnitHintMouseLeave(sender As Object, e As EventArgs) Handles UnitHintButton.MouseLeave
        CodeLabel.Visible = Numbers.GetValue(13268) <> 0
    End Sub


    Private Sub OnColorizeFormClick(sender As Object, e As EventArgs) Handles ColorizeButton.Click
        ' The index advances before recoloring, so each click applies the next color rather than
        ' the current one.
        AppState.Theme.AumentarIndicecol()
        AppState.Theme.ColorearFormulario(Me)
    End Sub

    Private Sub OnFormIdle(sender As Object, e As EventArgs) Handles TotalHintButton.Click, Me.Load

    End Sub

    ''' <summary>
    ''' Records the size at the start of a drag; the ResizeEnd handler uses these values as the size
    ''' to roll back to.
    ''' </summary>
    Private Sub OnFormResizeStoreSize(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _previousWidth = Me.Width
        _previousHeight = Me.Height
    End Sub

    Private Sub OnFormResizeScaled(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' Despite the names, these hold the size the drag reached: dragging from 800x600 to
        ' 1000x700 leaves 1000 and 700 here.
        Dim anchoanterior As Double = Me.Width
        Dim altoanterior As Double = Me.Height
        ' Rolls the form back to the recorded size, so in the example it returns to 800x600 before
        ' CambiarTamaño receives 800, 600, 1000, 700 and the flag.
        Me.Width = CInt(_previousWidth)
        Me.Height = CInt(_previousHeight)

        AppState.Functions.CambiarTamaño(Me, _previousWidth, _previousHeight, anchoanterior, altoanterior, Numbers.GetValue(13272) <> 0)
        ' Whatever size the form has after CambiarTamaño becomes the baseline for the next resize.
        _previousWidth = Me.Width
        _previousHeight = Me.Height
    End Sub

    Private Sub OnFormResizedWhenNormal(sender As Object, e As EventArgs) Handles Me.Resize
        ' Resize also fires on window state changes; only when the state's integer value equals
        ' the keyed value does the same roll-back and rescale run, and otherwise the baseline is
        ' left as it was.
        If CInt(Me.WindowState) = Numbers.GetValue(13276) Then
            Dim anchoanterior As Double = Me.Width
            Dim altoanterior As Double = Me.Height
            Me.Width = CInt(_previousWidth)
            Me.Height = CInt(_previousHeight)

            AppState.Functions.CambiarTamaño(Me, _previousWidth, _previousHeight, anchoanterior, altoanterior, Numbers.GetValue(13280) <> 0)
            _previousWidth = Me.Width
            _previousHeight = Me.Height
        End If
    End Sub

    Friend WithEvents ToolbarPanel As System.Windows.Forms.Panel
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As System.Windows.Forms.Button
    Friend WithEvents LocationLabel2 As System.Windows.Forms.Label
    Friend WithEvents BarcodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTotal As System.Windows.Forms.DataGridViewTextBoxColumn

End Class

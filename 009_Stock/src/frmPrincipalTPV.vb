' Main form whose fields hold its panels, labels and buttons, and whose one handler makes
' ButtonToggleSections work in two stages: while the bottom panel or the sidebar is shown, a click
' hides both, and once both are hidden the next click closes the form.
Partial Public Class frmPrincipalTPV
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelTop As Panel
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on ToggleSectionsOnClick stays attached to its
    ''' Click event even if another Button is assigned to this field.
    ''' </summary>
    Friend WithEvents ButtonToggleSections As Button
    Friend WithEvents PanelLeft As System.Windows.Forms.Panel
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents PictureLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents PanelFooter As System.Windows.Forms.Panel
    Friend WithEvents LabelTotal As System.Windows.Forms.Label
    Friend WithEvents LabelSubtotal As System.Windows.Forms.Label
    Friend WithEvents LabelTax As System.Windows.Forms.Label
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Friend WithEvents LabelChange As System.Windows.Forms.Label
    Friend WithEvents ButtonPay As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents ButtonAddItem As System.Windows.Forms.Button
    Friend WithEvents ButtonRemoveItem As System.Windows.Forms.Button
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    ''' <summary>
    ''' One of the two panels whose Visible state ToggleSectionsOnClick reads to choose between
    ''' hiding sections and closing.
    ''' </summary>
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents ButtonNumpad As System.Windows.Forms.Button
    Friend WithEvents ButtonLogout As System.Windows.Forms.Button
    Friend WithEvents LabelClock As System.Windows.Forms.Label
    ''' <summary>
    ''' Counts alongside BottomPanel, so either one being visible is enough to stop the click from
    ''' closing the form.
    ''' </summary>
    Friend WithEvents PanelSidebar As System.Windows.Forms.Panel
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents ButtonPrevious As System.Windows.Forms.Button
    Friend WithEvents ButtonDiscard As System.Windows.Forms.Button
    Friend WithEvents ButtonHold As System.Windows.Forms.Button
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents AdminButton As System.Windows.Forms.Button
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents LabelCashier As System.Windows.Forms.Label
    Friend WithEvents ButtonReturn As System.Windows.Forms.Button
    Friend WithEvents PanelKeypad As System.Windows.Forms.Panel
    Friend WithEvents LabelHeader As System.Windows.Forms.Label
    Friend WithEvents LabelSubheader As System.Windows.Forms.Label
    Friend WithEvents LabelInfo As System.Windows.Forms.Label
    Friend WithEvents LabelAmount As System.Windows.Forms.Label
    Friend WithEvents LabelCurrency As System.Windows.Forms.Label
    Friend WithEvents ButtonConfirm As System.Windows.Forms.Button
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents HelpButton As BotonAyuda.BotonAyuda
    Friend WithEvents VoiceSpeaker As LocucionVoz.LocucionVoz
    Friend WithEvents ButtonMenu As System.Windows.Forms.Button
    Friend WithEvents LabelVersion As Label

    ''' <summary>
    ''' Only reads the current visibility of the two panels, so what a click does depends on
    ''' whatever showed them beforehand; this handler only ever hides them.
    ''' </summary>
    Private Sub ToggleSectionsOnClick(sender As Object, e As EventArgs) Handles ButtonToggleSections.Click
        ' Si esta visible es que lancé dos aplicaciones, así que cierro todo
        If (BottomPanel.Visible Or PanelSidebar.Visible) Then
            ' Both panels are hidden, not just the visible one, so the next click finds the
            ' condition False and reaches Me.Close.
            BottomPanel.Visible = False
            PanelSidebar.Visible = False
        Else
            ' Si no están estos paneles visibles es que no he lanzado aplicación y tengo que salir
            Me.Close()
        End If
    End Sub
End Class

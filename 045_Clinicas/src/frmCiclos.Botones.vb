' Declares the controls for one part of the form and closes the form when btnCerrar is clicked.
' Each control is declared WithEvents so that event handlers can attach to it through Handles
' clauses.
Partial Public Class frmCiclos
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblOpciones As System.Windows.Forms.Label
    ''' <summary>
    ''' In WinForms, radio buttons are mutually exclusive only within their own container, so
    ''' rbOpcionA1/A2 and rbOpcionB1/B2 each form an independent pair.
    ''' </summary>
    Friend WithEvents pnlOpcionA As System.Windows.Forms.Panel
    Friend WithEvents rbOpcionA1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcionA2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlOpcionB As System.Windows.Forms.Panel
    Friend WithEvents rbOpcionB1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcionB2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlBotones As System.Windows.Forms.Panel
    Friend WithEvents lblBotones As System.Windows.Forms.Label
    Friend WithEvents btnAccion1 As System.Windows.Forms.Button
    Friend WithEvents btnAccion2 As System.Windows.Forms.Button
    Friend WithEvents lblAccion As System.Windows.Forms.Label
    Friend WithEvents btnAccion3 As System.Windows.Forms.Button
    Friend WithEvents btnAccion4 As System.Windows.Forms.Button
    Friend WithEvents btnAccion5 As System.Windows.Forms.Button
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Friend WithEvents pnlNavegacion As System.Windows.Forms.Panel
    Friend WithEvents btnAccion6 As System.Windows.Forms.Button
    Friend WithEvents btnAccion7 As System.Windows.Forms.Button
    Friend WithEvents lblInfo3 As System.Windows.Forms.Label
    Friend WithEvents btnAccion8 As System.Windows.Forms.Button
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Close raises FormClosing, and a handler there can cancel it. A modeless form is disposed
    ''' after closing, while a ShowDialog form is only hidden.
    ''' </summary>
    Private Sub btnCerrar_Click(sender As Object, e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

End Class

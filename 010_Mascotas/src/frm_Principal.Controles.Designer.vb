Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NoDataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cbEspecie As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents DllLabel As Label
End Class

Partial Class frmBuscarEmail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button72 As Button
    Friend WithEvents Button73 As Button
    Friend WithEvents Button74 As Button
    Friend WithEvents Button75 As Button
    Friend WithEvents Button76 As Button
    Friend WithEvents Button77 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents txtCorreo As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btnAceptar As Button
    Friend WithEvents bt_salir As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents Button23 As Button
    Friend WithEvents KeypadKey8 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents KeypadKey9 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents KeypadKey6 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents KeypadKey5 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents KeypadKey4 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents KeypadKey1 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents KeypadKey2 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents KeypadKey3 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents PanelTeclado As Panel
    Friend WithEvents KeypadKey7 As Button
End Class

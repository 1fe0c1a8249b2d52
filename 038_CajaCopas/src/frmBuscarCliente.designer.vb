Partial Class frmBuscarCliente
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelTeclado As Panel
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
    Friend WithEvents KeypadKey7 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents KeypadKey0 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents KeypadClearEntry As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button2 As Button
End Class

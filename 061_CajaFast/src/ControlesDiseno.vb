' Los controles con que el diseño de las cajas nombra al interruptor y al panel con doble búfer: los de 001
' (VisorCocina.btnOnOff) y 056 (PanelTactil2017.DblBufferedPanel), con el nombre de esta parte.
Public Class btnOnOff
    Inherits VisorCocina.btnOnOff
End Class

Public Class DblBufferedPanel
    Inherits PanelTactil2017.DblBufferedPanel
End Class

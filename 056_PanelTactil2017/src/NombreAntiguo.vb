' El nombre antiguo del control: las partes que escriben PanelTactil.PanelTactil y PanelTactil.ObjetoPanel
' usan esta misma compilación. Cada clase es la de PanelTactil2017; los eventos del mosaico pasan el propio
' objeto que el llamador creó, así que su manejador recibe el tipo que declara.
Namespace Global.PanelTactil
    Public Class PanelTactil
        Inherits Global.PanelTactil2017.PanelTactil
    End Class

    Public Class ObjetoPanel
        Inherits Global.PanelTactil2017.ObjetoPanel
    End Class
End Namespace

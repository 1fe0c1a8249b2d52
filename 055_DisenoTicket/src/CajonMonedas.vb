''' <summary>El cajón de monedas con que las cajas abren el cajón (DisenoTicket.CajonMonedas) es el de 053.</summary>
Public Class CajonMonedas
    Inherits Impresoras.CajonMonedas
End Class

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkCierreCiego As System.Windows.Forms.CheckBox
    Friend WithEvents LocucionVoz1 As LocucionVoz.LocucionVoz
    Friend WithEvents LocucionVozMini2 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini1 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini3 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini6 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini5 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini4 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini12 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini11 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini10 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini9 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini8 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini7 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVoz2 As LocucionVoz.LocucionVoz
    Friend WithEvents LocucionVoz3 As LocucionVoz.LocucionVoz
    Friend WithEvents cmdObsFactura As System.Windows.Forms.Button
    Friend WithEvents cmdCierreAño As System.Windows.Forms.Button
    Friend WithEvents cmdAsistenteIA As System.Windows.Forms.Button
    Friend WithEvents chkVeriFactu As System.Windows.Forms.CheckBox
    Friend WithEvents lblDll As System.Windows.Forms.Label
    Friend WithEvents chkNoCambiarFechaVenta As CheckBox
    Friend WithEvents txtUltimoRect As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents txtNumRectInicial As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents chk_ean13_nuevo As CheckBox
    Friend WithEvents Label37 As Label
End Class

Partial Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As Panel
    Friend WithEvents frFormasPago As Panel
    Friend WithEvents lblNomFPago As Label
    Friend WithEvents panelFormasPago As PanelTactil.PanelTactil
    Friend WithEvents Label8 As Label
    Friend WithEvents Button12 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents fr_SeparacionH2 As Panel
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents fr_SeparacionV As Panel
    Friend WithEvents cmdTerminarVenta As Button
    Friend WithEvents cmdSalirCobrar As Button
    Friend WithEvents SeparacionV2 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents chk_Cajetin As CheckBox
    Friend WithEvents chkImprimirTicket As CheckBox
    Friend WithEvents chkFactura As CheckBox
    Friend WithEvents txtCambio As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtEntrega As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtTotal As TextBox
    Friend WithEvents tmrFormasPago As System.Windows.Forms.Timer
    Friend WithEvents cmdDeuda As Button
    Friend WithEvents frPagoMixto As Panel
    Friend WithEvents txtMixtoCambio As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtMixtoEfectivo As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtMixtoTarjeta As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents frAbonoInfo As Panel
End Class

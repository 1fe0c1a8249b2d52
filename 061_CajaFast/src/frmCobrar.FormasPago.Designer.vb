Partial Class frmCobrar
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents KeyClearEntry As System.Windows.Forms.Button
    Friend WithEvents Key0 As System.Windows.Forms.Button
    Friend WithEvents Key7 As System.Windows.Forms.Button
    Friend WithEvents Key3 As System.Windows.Forms.Button
    Friend WithEvents Key2 As System.Windows.Forms.Button
    Friend WithEvents Key1 As System.Windows.Forms.Button
    Friend WithEvents Key4 As System.Windows.Forms.Button
    Friend WithEvents Key5 As System.Windows.Forms.Button
    Friend WithEvents Key6 As System.Windows.Forms.Button
    Friend WithEvents Key9 As System.Windows.Forms.Button
    Friend WithEvents Key8 As System.Windows.Forms.Button
    Friend WithEvents frPagoMixto As System.Windows.Forms.Panel
    Friend WithEvents txtMixtoCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMixtoEfectivo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMixtoTarjeta As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkImprimirTicket As System.Windows.Forms.CheckBox
    Friend WithEvents chk_cajetin As System.Windows.Forms.CheckBox
    Friend WithEvents optFactura As System.Windows.Forms.RadioButton
    Friend WithEvents optFacturaA5 As System.Windows.Forms.RadioButton
    Friend WithEvents chkImprimiCocina As System.Windows.Forms.CheckBox
    Friend WithEvents lblNomFPago As System.Windows.Forms.Label
    Friend WithEvents PanelFormasPago As PanelTactil2017.PanelTactil
    Friend WithEvents txtRecargo As System.Windows.Forms.TextBox
    Friend WithEvents lblRecargo As System.Windows.Forms.Label
    Friend WithEvents txtDescuentoTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblDescuentoTotal As System.Windows.Forms.Label
    Friend WithEvents txtPropina As System.Windows.Forms.TextBox
    Friend WithEvents lblPropina As System.Windows.Forms.Label
    Friend WithEvents btnBuscarCliente As System.Windows.Forms.Button
    Friend WithEvents btnDescuento As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents cmdTerminarVenta As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionPanelDescuento As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class

Namespace Caja_Textil
Partial Class frmCobrar
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents frFormasPago As System.Windows.Forms.Panel
    Friend WithEvents lblNomFPago As System.Windows.Forms.Label
    Friend WithEvents panelFormasPago As PanelTactil.PanelTactil
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents SeparacionV2 As System.Windows.Forms.Panel
    Friend WithEvents chk_Cajetin As System.Windows.Forms.CheckBox
    Friend WithEvents tmrFormasPago As System.Windows.Forms.Timer
    Friend WithEvents cmdDeuda As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
End Namespace

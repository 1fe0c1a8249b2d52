Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblConf As System.Windows.Forms.Button
    Friend WithEvents lblActualizar As System.Windows.Forms.Button
    Friend WithEvents btnActualizar As System.Windows.Forms.Button
    Friend WithEvents lblSaldoActualiza As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionPaneles As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents cmdAsistenteIA As System.Windows.Forms.Button
    Friend WithEvents lblCumples As System.Windows.Forms.Button
    Friend WithEvents cmdCumples As System.Windows.Forms.Button
    Friend WithEvents lblDll As System.Windows.Forms.Label
End Class

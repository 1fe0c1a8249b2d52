Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEdad As System.Windows.Forms.TextBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents lblFechaFoto As System.Windows.Forms.Label
    Friend WithEvents cmdFotoAnt As System.Windows.Forms.Button
    Friend WithEvents lblNumFoto As System.Windows.Forms.Label
    Friend WithEvents cmdFotoSig As System.Windows.Forms.Button
    Friend WithEvents picFoto As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdAyudaHtml As System.Windows.Forms.Button
    Friend WithEvents lblDll As System.Windows.Forms.Label
End Class

Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents LineaHorizontal2 As LineaHorizontal.LineaHorizontal
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents btnImagenesServidor As System.Windows.Forms.Button
    Friend WithEvents lblEnvioInformes As System.Windows.Forms.Button
    Friend WithEvents lblConexionRed As System.Windows.Forms.Button
    Friend WithEvents lblPwdDirector As System.Windows.Forms.Button
    Friend WithEvents lblPermisosUsuario As System.Windows.Forms.Button
    Friend WithEvents btnHorario As System.Windows.Forms.Button
    Friend WithEvents btnPermisosUsuario As System.Windows.Forms.Button
    Friend WithEvents btnImportarDatos As System.Windows.Forms.Button
    Friend WithEvents btnPwdDirector As System.Windows.Forms.Button
    Friend WithEvents btnDisenoTicket As System.Windows.Forms.Button
    Friend WithEvents btnCajetin As System.Windows.Forms.Button
    Friend WithEvents btnImpresoras As System.Windows.Forms.Button
    Friend WithEvents btnCierreAño As System.Windows.Forms.Button
    Friend WithEvents btnSalones As System.Windows.Forms.Button
    Friend WithEvents bt_envioinforme As System.Windows.Forms.Button
    Friend WithEvents btnConexionRed As System.Windows.Forms.Button
    Friend WithEvents btnAumentoPrecio As System.Windows.Forms.Button
    Friend WithEvents btnCopiaSeguridad As System.Windows.Forms.Button
    Friend WithEvents btnConfRegional As System.Windows.Forms.Button
    Friend WithEvents btnDatosEmpresa As System.Windows.Forms.Button
    Friend WithEvents SeparacionInferior As System.Windows.Forms.Panel
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents btnSqlServer As System.Windows.Forms.Button
    Friend WithEvents PanelTPV As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnIdioma As System.Windows.Forms.Button
    Friend WithEvents PanelMelsaRex As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblNomComercialGS As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblDatosEmpresa As System.Windows.Forms.Button
    Friend WithEvents lblCopiaSeguridad As System.Windows.Forms.Button
    Friend WithEvents lblImagenesServidor As System.Windows.Forms.Button

End Class

Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelFondo As Panel
    Friend WithEvents SeparacionInferior As Panel
    Friend WithEvents SeparacionSuperior As Panel
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents cmdnuevo As Button
    Friend WithEvents cmdmodificar As Button
    Friend WithEvents cmdeliminar As Button
    Friend WithEvents bt_cancelar As Button
    Friend WithEvents bt_aceptar As Button
    Friend WithEvents bt_salir As Button
    Friend WithEvents pic_icono As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents CheckBox_barra As CheckBox
    Friend WithEvents CheckBox_cocina As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lb_nombre As Label
    Friend WithEvents txt_nombre As TextBox
    Friend WithEvents PanelTactil_zona As PanelTactil2017.PanelTactil
    Friend WithEvents lb_titulozonas As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PanelTeclado As Panel
    Friend WithEvents Key8Button As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents Key9Button As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents Key6Button As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents Key5Button As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents Key4Button As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents Key1Button As Button
    Friend WithEvents Key2Button As Button
    Friend WithEvents Key3Button As Button
    Friend WithEvents Key7Button As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents Key0Button As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents ClearEntryButton As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button14 As Button
End Class

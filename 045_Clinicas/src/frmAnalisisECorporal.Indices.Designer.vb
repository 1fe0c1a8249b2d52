Partial Class frmAnalisisECorporal
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label170 As Label
    Friend WithEvents Check_IRS As CheckBox
    Friend WithEvents Check_IRM As CheckBox
    Friend WithEvents Check_IRIEM As CheckBox
    Friend WithEvents Check_IRE As CheckBox
    Friend WithEvents Label169 As Label
    Friend WithEvents txtIRS As TextBox
    Friend WithEvents Label168 As Label
    Friend WithEvents Label163 As Label
    Friend WithEvents txtIRM As TextBox
    Friend WithEvents txtIRIEM As TextBox
    Friend WithEvents txtIRE As TextBox
    Friend WithEvents Label313 As Label
    Friend WithEvents txtSubesc As TextBox
    Friend WithEvents txtImc As TextBox
    Friend WithEvents txtKgM As TextBox
    Friend WithEvents Label255 As Label
    Friend WithEvents txtJoven As TextBox
    Friend WithEvents txtGCaida As TextBox
    Friend WithEvents txtCampo1 As TextBox
    Friend WithEvents Label254 As Label
    Friend WithEvents txtCampo2 As TextBox
    Friend WithEvents txtCampo3 As TextBox
    Friend WithEvents txtCampo4 As TextBox
    Friend WithEvents Label253 As Label
End Class

Partial Class frmCiclos
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtDato1 As Global.System.Windows.Forms.TextBox
    Friend WithEvents lblDato1 As Global.System.Windows.Forms.Label
    Friend WithEvents txtDato2 As Global.System.Windows.Forms.TextBox
    Friend WithEvents lblDato2 As Global.System.Windows.Forms.Label
    Friend WithEvents txtDato3 As Global.System.Windows.Forms.TextBox
    Friend WithEvents lblDato3 As Global.System.Windows.Forms.Label
    Friend WithEvents txtDato4 As Global.System.Windows.Forms.TextBox
    Friend WithEvents lblDato4 As Global.System.Windows.Forms.Label
    Friend WithEvents lblGrupo1 As Global.System.Windows.Forms.Label
    Friend WithEvents pnlSeparador1 As Global.System.Windows.Forms.Panel
    Friend WithEvents pnlSeparador2 As Global.System.Windows.Forms.Panel
    Friend WithEvents pnlSeparador3 As Global.System.Windows.Forms.Panel
    Friend WithEvents chkOpcion1 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion2 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion3 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion4 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion5 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion6 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion7 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents lblOpciones1 As Global.System.Windows.Forms.Label
    Friend WithEvents pnlSeparador4 As Global.System.Windows.Forms.Panel
    Friend WithEvents pnlSeparador5 As Global.System.Windows.Forms.Panel
    Friend WithEvents pnlSeparador6 As Global.System.Windows.Forms.Panel
    Friend WithEvents txtDato5 As Global.System.Windows.Forms.TextBox
    Friend WithEvents lblDato5 As Global.System.Windows.Forms.Label
    Friend WithEvents txtDato6 As Global.System.Windows.Forms.TextBox
    Friend WithEvents lblDato6 As Global.System.Windows.Forms.Label
    Friend WithEvents txtDato7 As Global.System.Windows.Forms.TextBox
    Friend WithEvents lblDato7 As Global.System.Windows.Forms.Label
    Friend WithEvents lblGrupo2 As Global.System.Windows.Forms.Label
    Friend WithEvents pnlSeparador7 As Global.System.Windows.Forms.Panel
    Friend WithEvents pnlSeparador8 As Global.System.Windows.Forms.Panel
    Friend WithEvents pnlSeparador9 As Global.System.Windows.Forms.Panel
    Friend WithEvents chkOpcion8 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion9 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion10 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion11 As Global.System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion12 As Global.System.Windows.Forms.CheckBox
End Class

Partial Class frmAnalisisFacial2
    Inherits System.Windows.Forms.Form

    Friend WithEvents rbOpcion1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlGrupo1 As System.Windows.Forms.Panel
    Friend WithEvents rbOpcion3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion5 As System.Windows.Forms.RadioButton
    Friend WithEvents lblGrupo1 As System.Windows.Forms.Label
    Friend WithEvents pnlGrupo2 As System.Windows.Forms.Panel
    Friend WithEvents rbOpcion6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion7 As System.Windows.Forms.RadioButton
    Friend WithEvents lblGrupo2 As System.Windows.Forms.Label
    Friend WithEvents pnlGrupo3 As System.Windows.Forms.Panel
    Friend WithEvents pnlGrupo4 As System.Windows.Forms.Panel
    Friend WithEvents chkOpcion1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion8 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlGrupo5 As System.Windows.Forms.Panel
    Friend WithEvents rbOpcion8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion9 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion10 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion11 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion12 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion13 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion14 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpcion15 As System.Windows.Forms.RadioButton
    Friend WithEvents lblGrupo3 As System.Windows.Forms.Label
    Friend WithEvents pnlGrupo6 As System.Windows.Forms.Panel
    Friend WithEvents chkOpcion9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion11 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGrupo4 As System.Windows.Forms.Label
    Friend WithEvents pnlGrupo7 As System.Windows.Forms.Panel
    Friend WithEvents chkOpcion12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcion13 As System.Windows.Forms.CheckBox
End Class

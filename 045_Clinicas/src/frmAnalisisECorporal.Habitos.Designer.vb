Partial Class frmAnalisisECorporal
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPeso_postMigracion4 As System.Windows.Forms.TextBox
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents chk_kcalproducidascadiadespuesdedejardefumar As System.Windows.Forms.CheckBox
    Friend WithEvents chk_aumentarconsumoagua As System.Windows.Forms.CheckBox
    Friend WithEvents chk_reducirfumadiario As System.Windows.Forms.CheckBox
    Friend WithEvents chk_evitar_grasa_saturada As System.Windows.Forms.CheckBox
    Friend WithEvents txtPeso_postMigracion1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents chk_tomarfruta As System.Windows.Forms.CheckBox
    Friend WithEvents chk_no_saltarse_comidas As System.Windows.Forms.CheckBox
    Friend WithEvents txtPeso_post2 As System.Windows.Forms.TextBox
    Friend WithEvents pnlHabitos_post As System.Windows.Forms.Panel
    Friend WithEvents chkNoSaltarComidas_post As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegimenEquilibrado_post As System.Windows.Forms.CheckBox
    Friend WithEvents chkLimitarAzucares_post As System.Windows.Forms.CheckBox
    Friend WithEvents chkReducirFumadiario_post As System.Windows.Forms.CheckBox
    Friend WithEvents txtPeso_postMigracion3 As System.Windows.Forms.TextBox
    Friend WithEvents chkNOlacteos_post As System.Windows.Forms.CheckBox
    Friend WithEvents chkLimitarAlcohol_post As System.Windows.Forms.CheckBox
    Friend WithEvents chkLimitarAzucares_reeduprevia As System.Windows.Forms.CheckBox
    Friend WithEvents txtAlimentoInnecesarios1 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtAlimentoInnecesarios2 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtAlimentoInnecesarios3 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtComentario_post1 As System.Windows.Forms.TextBox
    Friend WithEvents lblComentario_post1 As System.Windows.Forms.Label
    Friend WithEvents txtComentario_post2 As System.Windows.Forms.TextBox
    Friend WithEvents lblComentario_post2 As System.Windows.Forms.Label
End Class

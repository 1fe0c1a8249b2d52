Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

End Class

Partial Class frmConsultaFacturasVF
    Inherits System.Windows.Forms.Form

End Class

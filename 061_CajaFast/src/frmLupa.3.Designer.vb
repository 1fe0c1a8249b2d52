Partial Class frmLupa
    Inherits System.Windows.Forms.Form

End Class

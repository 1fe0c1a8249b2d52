Namespace Caja_Textil
Partial Class frm_Caja
    Inherits System.Windows.Forms.Form

End Class
End Namespace

Namespace Caja_Textil
Partial Class frmCobrar
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdAceptarDinDep As System.Windows.Forms.Button
    Friend WithEvents cmd2Copia As System.Windows.Forms.Button
End Class
End Namespace

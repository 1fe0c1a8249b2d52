Imports PanelTactil.PanelTactil
Imports System.Data.SqlClient
Imports Utilidades.Sistema
Imports Utilidades.Impresora

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

End Class

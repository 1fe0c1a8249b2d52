Namespace VisorCocina
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Public WithEvents gridPlatos As DataGridView
    Friend WithEvents Servidos_cocina As DataGridViewTextBoxColumn
    Friend WithEvents Servidos_Barra As DataGridViewTextBoxColumn
    Friend WithEvents Servidos_Cocina_30 As DataGridViewTextBoxColumn
    Friend WithEvents Servidos_barra_30 As DataGridViewTextBoxColumn
    Friend WithEvents Button8 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents fr_Separacion_H1 As Panel
End Class
End Namespace

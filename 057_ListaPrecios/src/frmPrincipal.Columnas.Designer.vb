Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents panelTerminales As PanelTactil2017.PanelTactil
    Friend WithEvents lblTerminal As System.Windows.Forms.Label

    Friend WithEvents Id_lista As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreLista As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TerminalLista As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha_alta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HorarioDesde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HorarioHasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ver_Lista As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Modificar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Eliminar As System.Windows.Forms.DataGridViewImageColumn
End Class

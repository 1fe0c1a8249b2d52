Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSqlServer As System.Windows.Forms.Button
    Friend WithEvents lblImportarDatos As System.Windows.Forms.Button
    Friend WithEvents lblCierreAño As System.Windows.Forms.Button
    Friend WithEvents lblHorario As System.Windows.Forms.Button
    Friend WithEvents lblAumentoPrecio As System.Windows.Forms.Button
    Friend WithEvents lblIdioma As System.Windows.Forms.Button
    Friend WithEvents lblDisenoTicket As System.Windows.Forms.Button
    Friend WithEvents lblCajetin As System.Windows.Forms.Button
    Friend WithEvents lblImpresoras As System.Windows.Forms.Button
    Friend WithEvents lblSalones As System.Windows.Forms.Button
    Friend WithEvents lblConfRegional As System.Windows.Forms.Button
    Friend WithEvents lblPermisosPrograma As System.Windows.Forms.Button
    Friend WithEvents btnPermisosPrograma As System.Windows.Forms.Button
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents lblEmpleadosTerminal As System.Windows.Forms.Button
    Friend WithEvents btnEmpleadosTerminal As System.Windows.Forms.Button
    Friend WithEvents lblLetraCocina As System.Windows.Forms.Button
    Friend WithEvents btnLetraCocina As System.Windows.Forms.Button
    Friend WithEvents frLetraCocina As System.Windows.Forms.Panel
    Friend WithEvents lblTamLetraCocina As System.Windows.Forms.Label
    Friend WithEvents SelectorTamCocina As System.Windows.Forms.TrackBar
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents btnAceptarLetra As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCodigoQR As System.Windows.Forms.Button
    Friend WithEvents btnCodigoQR As System.Windows.Forms.Button
    Friend WithEvents lblOtros As Button
    Friend WithEvents btnOtros As Button
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents lbleliminardatosprueba As Button
    Friend WithEvents btneliminardatosprueba As Button
    Friend WithEvents lblCash As Button
    Friend WithEvents btnCash As Button
    Friend WithEvents LocucionVoz1 As LocucionVoz.LocucionVoz
    Friend WithEvents btnCocina3 As System.Windows.Forms.Button
    Friend WithEvents btnCocina2 As System.Windows.Forms.Button
    Friend WithEvents btnCocina1 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdAsistenteIA As Button
End Class

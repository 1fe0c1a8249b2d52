Partial Class frmAnalisisFacial
    Inherits System.Windows.Forms.Form

    Friend WithEvents bCerrar As Button
    Friend WithEvents bGuardar As Button
    Friend WithEvents pFormulario As Panel
    Friend WithEvents bFechas As Button
    Friend WithEvents pBotonesFechas As Panel
    Friend WithEvents lbFechas As ListBox
    Friend WithEvents bIncorporar As Button
    Friend WithEvents bQuitar As Button
    Friend WithEvents bModificarFecha As Button
    Friend WithEvents bImprimir As Button
    Friend WithEvents bBorrar As Button
    Friend WithEvents pFechas As Panel
    Friend WithEvents pFecha As Panel
    Friend WithEvents lbFecha As Label
    Friend WithEvents bDibujo As Button
    Friend WithEvents bFoto As Button
    Friend WithEvents lbFoto As Label
    Friend WithEvents bPanelTactil As Button
    Friend WithEvents bFondo As Button
    Friend WithEvents bTextoFijo As Button
    Friend WithEvents bCargarFoto As Button
    Friend WithEvents bQuitarFoto As Button
    Friend WithEvents bAmpliarFoto As Button
    Friend WithEvents bGirarFoto As Button
    Friend WithEvents pbFoto As PictureBox
    Friend WithEvents lbTitulo As Label
    Friend WithEvents pCampoRTF As Panel
    Friend WithEvents lbDefinicion As Label
    Friend WithEvents tDefinicion As TextBox
    Friend WithEvents lbValores As Label
    Friend WithEvents tValores As TextBox
    Friend WithEvents lbCausas As Label
    Friend WithEvents tCausas As TextBox
    Friend WithEvents lbObservaciones As Label
    Friend WithEvents pTratamiento As Panel
    Friend WithEvents lbTratamiento As Label
    Friend WithEvents tTratamiento As TextBox
    Friend WithEvents lbRecomendaciones As Label
    Friend WithEvents tRecomendaciones As TextBox
    Friend WithEvents cbInactivoDefinicion As CheckBox
    Friend WithEvents cbInactivoValores As CheckBox
End Class

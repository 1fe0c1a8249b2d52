Partial Class frmAnalisisFacial
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlGeoRecortado As Panel
    Friend WithEvents pnlGeoSeleccionarTodo As Panel
    Friend WithEvents lblGeoSeleccionarTodo As Label
    Friend WithEvents btnGeoSelTodo As Button
    Friend WithEvents btnGeoDesTodo As Button
    Friend WithEvents lblGeoSeleccionadas As Label
    Friend WithEvents lblSugerenciaRecortarSegmento As Label
    Friend WithEvents pbImagenGeo As PictureBox
    Friend WithEvents pnlImagenGeometrico As Panel
    Friend WithEvents lblImagenGeoSeleccion As Label
    Friend WithEvents pnlGeoSegmentos As Panel
    Friend WithEvents pnlGeoSegmentosRostro As Panel
    Friend WithEvents chkGeoSegmentoIzquierdo As CheckBox
    Friend WithEvents chkGeoSegmentoDerecho As CheckBox
    Friend WithEvents chkGeoSegmentoInferior As CheckBox
    Friend WithEvents chkGeoSegmenOjoIzq As CheckBox
    Friend WithEvents chkGeoSegmenCejaIzq As CheckBox
    Friend WithEvents chkGeoSegmenOjoDer As CheckBox
    Friend WithEvents chkGeoSegmenCejaDer As CheckBox
    Friend WithEvents chkGeoSegmenMejillaIzq As CheckBox
    Friend WithEvents chkGeoSegmenNariz As CheckBox
    Friend WithEvents chkGeoSegmenMejillaDer As CheckBox
    Friend WithEvents chkGeoSegmenLabioSuperior As CheckBox
    Friend WithEvents chkGeoSegmenLabioInferior As CheckBox
    Friend WithEvents chkGeoSegmenMentonSuperior As CheckBox
    Friend WithEvents lblGeoSeleccioneSegmento As Label
    Friend WithEvents pnlGeoSegmentosDetalle As Panel
    Friend WithEvents lblGeoSegmentosDetalle As Label
    Friend WithEvents chkGeoSegmenMentonInferior As CheckBox
    Friend WithEvents chkGeoSegmenFrente As CheckBox
    Friend WithEvents chkGeoSegmenSienIzq As CheckBox
    Friend WithEvents chkGeoSegmenSienDer As CheckBox
    Friend WithEvents chkGeoSegmenPomuloIzq As CheckBox
    Friend WithEvents chkGeoSegmenPomuloDer As CheckBox
    Friend WithEvents chkGeoSegmenSurcoIzq As CheckBox
    Friend WithEvents chkGeoSegmenSurcoDer As CheckBox
    Friend WithEvents chkGeoSegmenCuello As CheckBox
    Friend WithEvents txtcomentarioGeo As TextBox

    Friend WithEvents lblImagenGeoTitulo As Label
    Friend WithEvents btnAnalizarImagen As Button
End Class

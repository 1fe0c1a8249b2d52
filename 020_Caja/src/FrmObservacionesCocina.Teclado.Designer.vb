Partial Class FrmObservacionesCocina
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel_datos_venta As System.Windows.Forms.Panel
    Friend WithEvents LblNumFacturaInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_mesa As System.Windows.Forms.Label
    Friend WithEvents lbl_salon As System.Windows.Forms.Label
    Friend WithEvents lbl_Empleado As System.Windows.Forms.Label
    Friend WithEvents lb_codigoempleado As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt_salir_obs As Button
    Friend WithEvents btnNuevaObs As Button
    Friend WithEvents btnEliminarObs As Button
    Friend WithEvents btnGuardarObs As Button
    Friend WithEvents lblNomProducto As Label
    Friend WithEvents PanelTeclado As Panel
    Friend WithEvents Button23 As Button
    Friend WithEvents bt_8 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents bt_9 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents bt_6 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents bt_5 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents bt_4 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents bt_1 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents bt_2 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents bt_3 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents bt_7 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents bt_0 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents bt_ce As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button14 As Button
End Class

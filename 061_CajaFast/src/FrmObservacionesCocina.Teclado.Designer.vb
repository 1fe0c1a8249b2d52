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
    Friend WithEvents bt_salir_obs As System.Windows.Forms.Button
    Friend WithEvents btnNuevaObs As System.Windows.Forms.Button
    Friend WithEvents btnEliminarObs As System.Windows.Forms.Button
    Friend WithEvents btnGuardarObs As System.Windows.Forms.Button
    Friend WithEvents lblNomProducto As System.Windows.Forms.Label
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
End Class

' Lo que usa el código de frmPlantillasTPV y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan, escritos desde sus llamadas.
Partial Class frmPlantillasTPV
    ''' <summary>Aceptar: la plantilla (las opciones marcadas de la ficha) queda grabada en PlantillasTPV y la ventana se cierra.</summary>
    Friend Sub Button1_Click(sender As Object, e As EventArgs)
        con.GrabacionBD("DELETE FROM PlantillasTPV")
        con.GrabacionBD("INSERT INTO PlantillasTPV (Historial, Diagnosticos, TCorporal, TFacial, AnalisisCorporal, AnalisisFacial, Ciclos) VALUES (?, ?, ?, ?, ?, ?, ?)",
                        chkHistorial.Checked, chkDiagnosticos.Checked, chkTCorporal.Checked, chkTFacial.Checked, chkAnalisisCorporal.Checked, chkAnalisisFacial.Checked, chkCiclos.Checked)
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class

Partial Public Class frmPlantillasTPV
    ''' <summary>Config lee el contexto (A) que ya ha rellenado el menú: no queda ninguna variable que fijar aquí.</summary>
    Private Sub iniciarVariablesGlobales()
    End Sub
End Class

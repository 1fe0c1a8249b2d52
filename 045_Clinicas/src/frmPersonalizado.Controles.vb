' Lo que usa el código de frmPersonalizado y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan lanzan NotImplementedException (su lógica no está en el repositorio).
Partial Class frmPersonalizado
    Friend ColorBackGro As Object
    Friend ColorForeGro As Object
    Friend Sub ConstruyelosControlesPanelTactil(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub RegistrarForm(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Rs_dimen As Object
    Friend cn_conexion As OleDbConnection = A.Conexion
    Friend ml_lenguaje As Object
    Friend mod_General As Object
    Friend na As Object
    Friend nf As Object
    Friend nv As Object
End Class

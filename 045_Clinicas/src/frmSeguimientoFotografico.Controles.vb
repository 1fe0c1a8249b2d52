' Lo que usa el código de frmSeguimientoFotografico y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan lanzan NotImplementedException (su lógica no está en el repositorio).
Partial Class frmSeguimientoFotografico
    Friend WithEvents AddFoto As Button
    Friend WithEvents Button9 As Button
    Friend Sub CalculaTamañoBoton(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend ClienteActual As Object
    Friend Id_Paciente_En_Proceso As Object
    Friend Sub LeerParametro(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub LeerUsuario(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub LlenarCombos(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub MuestraPanelW(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend NOMBRE_BD As Object
    Friend NOM_BD_SQL As Object
    Friend Nom_Bd_Access As Object
    Friend SepCriterios As Object
    Friend WithEvents btn_Close As Button
    Friend WithEvents btn_Save As Button
    Friend WithEvents btn_View As Button
    Friend WithEvents btn_edit As Button
    Friend WithEvents btn_img As Button
    Friend WithEvents btn_new As Button
    Friend WithEvents btn_save2 As Button
    Friend Sub cambiodeIdioma(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend WithEvents cmdAddFoto As Button
    Friend WithEvents cmdClientes As Button
    Friend WithEvents cmdConfRegional As Button
    Friend WithEvents cmdDelFoto As Button
    Friend WithEvents cmdVerDocumento As Button
    Friend conn_access As OleDbConnection = A.Conexion
    Friend gColorBordeBotonesF As Object
    Friend gColorBotonesF As Object
    Friend gConexion As Object
    Friend gEstilosBotonCerrar As Object
    Friend gRX As Object
    Friend gRY As Object
    Friend glanguage As Object
    Friend gseparadorMVC As Object
    Friend Sub mposicionarme(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend objConn As Object
    Friend objRedimensionar As Object
    Friend servidor_DB As Object
    Friend txt_passw As Object
End Class

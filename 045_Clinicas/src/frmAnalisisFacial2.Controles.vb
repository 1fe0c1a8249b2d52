' Lo que usa el código de frmAnalisisFacial2 y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan lanzan NotImplementedException (su lógica no está en el repositorio).
Partial Class frmAnalisisFacial2
    Friend Sub AbrirConexion(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub All_Controls(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend WithEvents BuscarUsuarioss As Button
    Friend Sub CargarProtocoloEnPantalla(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend WithEvents ClientesToolStripButton As Button
    Friend WithEvents ConfiguracionToolStripButton As Button
    Friend Sub FiltrarUsuario(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub IconoCabecera(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend U As Object
    Friend UsuarioActual As Object
    Friend WithEvents cmd_Protocolo As Button
    Friend gAltoP As Object
    Friend gAnchoP As Object
    Friend gAnchoR As Object
    Friend gColorBoton As Object
    Friend gConOdontoLog As OleDbConnection = A.Conexion
    Friend gImagenPrograma As Object
    Friend gRutaAplicacion As Object
    Friend gRutaCarpeta As Object
    Friend Sub lcProcesarListado(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
End Class

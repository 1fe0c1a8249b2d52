''' <summary>
''' Variables comunes que frmPrincipal lee y que ningún otro fichero declara: el usuario
''' del programa y las opciones de la tabla MigracionBD que activan la migración.
''' </summary>
Public Module Globales
    Public gCodUsuario As String = ""
    Public Const con_nuevo As String = "nuevo"
    Public Const con_actualizar As String = "actualizar"
End Module

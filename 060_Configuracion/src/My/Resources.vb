' Los recursos de la parte (Resources.resx, Tablas, FrasesComunes, recursosGenerales): sus ficheros no están en el
' repositorio; aquí, con los valores que leen sus llamadores.
Namespace My.Resources
    ''' <summary>
    ''' HideModuleName keeps the module name out of IntelliSense, so members read as
    ''' My.Resources.strErrTitulo; Visual Basic module members need no module qualifier anyway.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        ''' <summary>
        ''' Each member is a read-only auto-property, and its initializer is the only place its
        ''' value is set.
        ''' </summary>
        Friend ReadOnly Property strErrTitulo As String = "Error"
        Friend ReadOnly Property strErrAccesoBBDD As String = "Error al acceder a la base de datos"
        Friend ReadOnly Property sExtensionPDF As String = ".pdf"
        ''' <summary>
        ''' This matches the pattern of Date_Sistema_Actual_sin_Hora; "/" in a custom format becomes
        ''' the current culture's date separator.
        ''' </summary>
        Friend ReadOnly Property FormatoFechaCorto As String = "dd/MM/yyyy"
    End Module

    Friend Class Resource
        Friend Shared ReadOnly Property Idcliente_Tick As String = "NIF"
    End Class

    ''' <summary>Consultas y columnas de las tablas regionales y de migración.</summary>
    Friend Class Tablas
        ''' <summary>
        ''' The query selects nomId and regimen, the column names returned by the next two
        ''' properties, so all three must change together.
        ''' </summary>
        Friend Shared ReadOnly Property Tablas_IdentFiscCliesTickets As String = "SELECT nomId, regimen FROM IdentificacionFiscal"
        Friend Shared ReadOnly Property Tablas_IdentFiscCliesTickets_nomld As String = "nomId"
        Friend Shared ReadOnly Property Tablas_regimen As String = "regimen"
        ''' <summary>
        ''' The opcion and destino columns here are the names that the _campo and _dato properties
        ''' give back.
        ''' </summary>
        Friend Shared ReadOnly Property Tablas_MigrarDatosCobMig As String = "SELECT opcion, destino FROM MigracionBD"
        Friend Shared ReadOnly Property Tablas_MigrarDatosCobMig_campo As String = "opcion"
        Friend Shared ReadOnly Property Tablas_MigrarDatosCobMig_campoSi As String = "SI"
        Friend Shared ReadOnly Property Tablas_MigrarDatosCobMig_campoNo As String = "NO"
        Friend Shared ReadOnly Property Tablas_MigrarDatosCobMig_dato As String = "destino"
    End Class

    Friend Class FrasesComunes
        Friend Shared ReadOnly Property Hostal As String = "Hostal"
        Friend Shared ReadOnly Property PiscinasTenis As String = "Piscinas Tenis"
    End Class

    Friend Class recursosGenerales
        Friend Shared ReadOnly Property OpenFrom_Acces As String = "Abrir base de datos Access"
        ''' <summary>
        ''' This uses the "description|pattern" pair format that a file dialog Filter expects.
        ''' </summary>
        Friend Shared ReadOnly Property filtroSelecFich As String = "Bases de datos Access (*.mdb)|*.mdb"
        ''' <summary>
        ''' The leading and trailing backslashes let this sit between a folder path and a file name
        ''' with no extra separator.
        ''' </summary>
        Friend Shared ReadOnly Property R_Manual As String = "\Manual\"
        ''' <summary>
        ''' The trailing space separates this word from whatever text is appended after it.
        ''' </summary>
        Friend Shared ReadOnly Property manual As String = "Manual "
        Friend Shared ReadOnly Property cambioPasswd As String = "La contraseña nueva y su confirmación no coinciden."
        Friend Shared ReadOnly Property passwdIncorrecto As String = "La contraseña no es correcta."
        Friend Shared ReadOnly Property mBCEstadoLocal As String = "Configuración"
        Friend Shared ReadOnly Property errorAbrirDocumento As String = "No se pudo abrir el documento."
        Friend Shared ReadOnly Property fechaIncorrecta As String = "La fecha no es correcta."
        Friend Shared ReadOnly Property nombreDemasiadoCorto As String = "El nombre es demasiado corto."
    End Class
End Namespace

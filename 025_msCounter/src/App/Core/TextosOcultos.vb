' Los textos de AppHelpers (su SQL, la columna de la fecha, el separador, el servidor y el equipo del ping) se leen por
' clave con textos_SQL y textos_General, cuyos datos no están en el repositorio: aquí se devuelven vacíos ("") para que
' el código compile; nada se descifra. Los códigos de fichero VPS_* tampoco están: cada uno vale su propio nombre.
Namespace App.Core
Module TextosOcultos

    Friend Const VPS_EWA_I As String = "EWA_I"
    Friend Const VPS_EWA_S As String = "EWA_S"
    Friend Const VPS_EWA_K As String = "EWA_K"
    Friend Const VPS_EWA_N As String = "EWA_N"
    Friend Const VPS_EWA_O As String = "EWA_O"
    Friend Const VPS_RROO_I As String = "RROO_I"
    Friend Const VPS_SGS_G As String = "SGS_G"
    Friend Const VPS_OSTR_G As String = "OSTR_G"
    Friend Const VPS_FRC_S As String = "FRC_S"
    Friend Const VPS_AMP_K As String = "AMP_K"
    Friend Const VPS_EVAL_E As String = "EVAL_E"
    Friend Const VPS_EAT_S As String = "EAT_S"
    Friend Const VPS_MYCL_G As String = "MYCL_G"
    Friend Const VPS_DOMA_G As String = "DOMA_G"
    Friend Const VPS_STLE_G As String = "STLE_G"
    Friend Const VPS_SMSO_G As String = "SMSO_G"
    Friend Const VPS_SPD_G As String = "SPD_G"
    Friend Const VPS_EGTY_G As String = "EGTY_G"
    Friend Const VPS_EASA_G As String = "EASA_G"
    Friend Const VPS_EASA_Z As String = "EASA_Z"
    Friend Const VPS_CPCX_G As String = "CPCX_G"
    Friend Const VPS_CPCX_S As String = "CPCX_S"

    ''' <summary>Texto SQL oculto: no se suministra.</summary>
    Friend Function textos_SQL(ByVal clave As String) As String
        Return ""
    End Function

    ''' <summary>Texto general oculto: no se suministra.</summary>
    Friend Function textos_General(ByVal clave As String) As String
        Return ""
    End Function

End Module
End Namespace

' SUSTITUTO del cliente del servidor de licencias (el contrato msCounter.BraveVik.IService1). El servidor del
' fabricante no está aquí: este cliente no llama a nadie y siempre rechaza. Sólo tiene los miembros que se llaman
' (desde msCounter.frm_RegistroAZ y Panel1.frmRecuperar). Se compila dentro de 025_msCounter (msCounter.dll).
Namespace msCounter.BraveVik
Public Class Service1Client

    ''' <summary>Registrar una licencia en este equipo: siempre rechazada; DatoTPV queda vacío.</summary>
    Public Function RegistrarLicencia(ByVal registro As String, ByVal disco As String, ByVal procesador As String, ByVal programa As String, ByRef DatoTPV As String) As Boolean
        DatoTPV = ""
        Return False
    End Function

    ''' <summary>El disco y el procesador con que se registró una licencia: ninguna se encuentra.</summary>
    Public Sub ObtenerDiscoYProcesadorXNroLicencia_Programa(ByVal registro As String, ByVal codPrograma As Integer, ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
    End Sub

End Class
End Namespace

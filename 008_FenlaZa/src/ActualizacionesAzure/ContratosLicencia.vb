' Mensajes del contrato del servicio de licencias (ActualizacionesAzure.IService1, el de 008) que ninguna carpeta trae.
' El cliente generado de 007 (Service1Client) queda fuera de la compilación (README): nadie lo crea; CompruebaAz habla
' con el contrato por un ChannelFactory.
Namespace ActualizacionesAzure
    <System.ServiceModel.MessageContract(WrapperName:="ActualizarDemo")>
    Public Class ActualizarDemoRequest
    End Class
    <System.ServiceModel.MessageContract(WrapperName:="ActualizarDemoResponse")>
    Public Class ActualizarDemoResponse
    End Class
    <System.ServiceModel.MessageContract(WrapperName:="RegistrarLicencia")>
    Public Class RegistrarLicenciaRequest
    End Class
    <System.ServiceModel.MessageContract(WrapperName:="RegistrarLicenciaResponse")>
    Public Class RegistrarLicenciaResponse
    End Class
    <System.ServiceModel.MessageContract(WrapperName:="ComprobarLicencia")>
    Public Class ComprobarLicenciaRequest
    End Class
    <System.ServiceModel.MessageContract(WrapperName:="ComprobarLicenciaResponse")>
    Public Class ComprobarLicenciaResponse
    End Class
    <System.ServiceModel.MessageContract(WrapperName:="GrabarLicencia")>
    Public Class GrabarLicenciaRequest
    End Class
    <System.ServiceModel.MessageContract(WrapperName:="GrabarLicenciaResponse")>
    Public Class GrabarLicenciaResponse
    End Class
    <System.ServiceModel.MessageContract(WrapperName:="ObtenerDiscoYProcesadorXNroLicencia_Programa")>
    Public Class ObtenerDiscoYProcesadorXNroLicencia_ProgramaRequest
    End Class
    <System.ServiceModel.MessageContract(WrapperName:="ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse")>
    Public Class ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse
    End Class
End Namespace

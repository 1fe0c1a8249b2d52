Namespace ActualizacionesAzure

    ' Los mensajes de las operaciones de IService1 que van envueltas (ActualizarDemo, RegistrarLicencia,
    ' ComprobarLicencia, GrabarLicencia, ObtenerDiscoYProcesadorXNroLicencia_Programa). 008 no llama a ninguna de
    ' ellas: sólo el contrato las nombra, así que no llevan campos.

    <ServiceModel.MessageContract(WrapperName:="ActualizarDemo", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>
    Public Class ActualizarDemoRequest
    End Class

    <ServiceModel.MessageContract(WrapperName:="ActualizarDemoResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>
    Public Class ActualizarDemoResponse
    End Class

    <ServiceModel.MessageContract(WrapperName:="RegistrarLicencia", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>
    Public Class RegistrarLicenciaRequest
    End Class

    <ServiceModel.MessageContract(WrapperName:="RegistrarLicenciaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>
    Public Class RegistrarLicenciaResponse
    End Class

    <ServiceModel.MessageContract(WrapperName:="ComprobarLicencia", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>
    Public Class ComprobarLicenciaRequest
    End Class

    <ServiceModel.MessageContract(WrapperName:="ComprobarLicenciaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>
    Public Class ComprobarLicenciaResponse
    End Class

    <ServiceModel.MessageContract(WrapperName:="GrabarLicencia", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>
    Public Class GrabarLicenciaRequest
    End Class

    <ServiceModel.MessageContract(WrapperName:="GrabarLicenciaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>
    Public Class GrabarLicenciaResponse
    End Class

    <ServiceModel.MessageContract(WrapperName:="ObtenerDiscoYProcesadorXNroLicencia_Programa", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>
    Public Class ObtenerDiscoYProcesadorXNroLicencia_ProgramaRequest
    End Class

    <ServiceModel.MessageContract(WrapperName:="ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>
    Public Class ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse
    End Class

End Namespace

' Client-side WCF contract, produced by a code generator, for a remote service that returns a
' string for a numeric id and reports whether it is active; ConfigurationName lets endpoint
' configuration refer to this contract.
Namespace ConfiguracionCorreosWCF
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 Global.System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ConfiguracionCorreosWCF.IService1")>  _
Public Interface IService1
    
    ''' <summary>
    ''' Action and ReplyAction must match the service's SOAP actions exactly, or the call fails to
    ''' dispatch.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerLicencia", ReplyAction:="http://tempuri.org/IService1/ObtenerLicenciaResponse")>  _
    Function ObtenerLicencia(ByVal id As Long) As String
    
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EstaActivo", ReplyAction:="http://tempuri.org/IService1/EstaActivoResponse")>  _
    Function EstaActivo() As Boolean
    
End Interface
End Namespace

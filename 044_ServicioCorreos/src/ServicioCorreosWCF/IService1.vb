' Client-side WCF contract, produced by a code generator, for the mail service: it adjusts a
' licence's credits by an amount, registers a client with machine and contact details, returns how
' many emails a licence has available, and reports whether the service is active.
Namespace ServicioCorreosWCF
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 Global.System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ServicioCorreosWCF.IService1")>  _
Public Interface IService1
    
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarCreditos", ReplyAction:="http://tempuri.org/IService1/ActualizarCreditosResponse")>  _
    Function ActualizarCreditos(ByVal Licencia As String, ByVal cantidad As Integer) As Integer
    
    ''' <summary>
    ''' Each parameter name becomes an element name in the request message, so renaming one here
    ''' without the service doing the same leaves that value unbound.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/AltaCliente", ReplyAction:="http://tempuri.org/IService1/AltaClienteResponse")>  _
    Function AltaCliente(ByVal Licencia As String, ByVal Disco As String, ByVal Procesador As String, ByVal Programa As Integer, ByVal Email As String, ByVal Nombre As String, ByVal Telefono As String, ByVal Pais As String, ByVal Ciudad As String, ByVal Direccion As String) As Boolean
    
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/CorreosDisponibles", ReplyAction:="http://tempuri.org/IService1/CorreosDisponiblesResponse")>  _
    Function CorreosDisponibles(ByVal Licencia As String) As Integer
    
    ''' <summary>
    ''' The same action name appears in the ConfiguracionCorreosWCF contract because the default
    ''' action is built only from the contract and operation names.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EstaActivo", ReplyAction:="http://tempuri.org/IService1/EstaActivoResponse")>  _
    Function EstaActivo() As Boolean
    
End Interface
End Namespace

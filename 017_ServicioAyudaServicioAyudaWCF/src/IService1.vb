' Declares the WCF service contract a client uses to manage stored texts identified by Long ids,
' each tagged with a program name and code. UltimoId is the only operation that returns an id; the
' read, modify and delete operations take one, and a campo argument selects the field to read or
' modify.
Option Strict On
Option Explicit On


''' <summary>
''' ConfigurationName ties this contract to the endpoint configuration entry named
''' ServicioAyudaWCF.IService1, so renaming it requires matching client configuration.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ServicioAyudaWCF.IService1")>  _
Public Interface IService1
    
    ''' <summary>
    ''' Action and ReplyAction must match the service's message actions exactly, or calls fail to
    ''' dispatch.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EstaActivo", ReplyAction:="http://tempuri.org/IService1/EstaActivoResponse")>  _
    Function EstaActivo() As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/InsertarTexto", ReplyAction:="http://tempuri.org/IService1/InsertarTextoResponse")>  _
    Function InsertarTexto(ByVal texto As String, ByVal NomPrograma As String, ByVal CodPrograma As String) As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/UltimoId", ReplyAction:="http://tempuri.org/IService1/UltimoIdResponse")>  _
    Function UltimoId() As Long
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ModificarTexto", ReplyAction:="http://tempuri.org/IService1/ModificarTextoResponse")>  _
    Function ModificarTexto(ByVal id As Long, ByVal texto As String, ByVal NomPrograma As String, ByVal CodPrograma As String, ByVal campo As String) As Boolean
  
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerTexto", ReplyAction:="http://tempuri.org/IService1/ObtenerTextoResponse")>  _
    Function ObtenerTexto(ByVal id As Long, ByVal campo As String) As String
    
    ''' <summary>
    ''' Unlike the other changing operations, this one returns its outcome as a String rather than a
    ''' Boolean.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EliminarTexto", ReplyAction:="http://tempuri.org/IService1/EliminarTextoResponse")>  _
    Function EliminarTexto(ByVal id As Long) As String

End Interface

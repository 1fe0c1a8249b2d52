' Declares the WCF contract through which this program calls a remote licence service. Each method
' maps to one SOAP operation, and its Action and ReplyAction attributes must match the server's
' names exactly or the call fails. ConfigurationName links the contract to the endpoint entry of
' that name in the client configuration. Most operations identify a licence by registration text,
' program code, disk and processor values. ByRef parameters are sent back in the reply, so callers
' must pass variables, not expressions, to receive updated values.
Option Strict Off
Option Explicit On

Namespace msCounter.BraveVik
'''<summary>
'''BraveVik
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 Global.System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BraveVik.IService1")>  _
Public Interface IService1
    
    ''' <summary>
    ''' On return, Licencia, fechaCaducidad_anterior, tipoLicencia_anterior and descuento hold
    ''' whatever the server wrote into them. The caller's earlier values are overwritten, so copy
    ''' them first if they are still needed.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemo", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoResponse")>  _
    Function ActualizarDemo(ByRef Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal nroAccesos As Long, ByVal direccion As String, ByVal ciudad As String, ByVal pais As String, ByVal programa As Integer, ByVal email As String, ByVal fechaInstalacion As Date, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal mensaje As String, ByVal SitioDescarga As String, ByRef fechaCaducidad_anterior As Date, ByRef tipoLicencia_anterior As Integer, ByRef descuento As Double) As Boolean
    
    ''' <summary>
    ''' Has no parameters, so the request carries only the action and the reply carries only a
    ''' Boolean.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EstaActivo", ReplyAction:="http://tempuri.org/IService1/EstaActivoResponse")>  _
    Function EstaActivo() As Boolean
    
    ''' <summary>
    ''' Both a day count and an expiry date are sent exactly as given, and the new licence text
    ''' comes back as the return value.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GenerarLicencia", ReplyAction:="http://tempuri.org/IService1/GenerarLicenciaResponse")>  _
    Function GenerarLicencia(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As String
    
    ''' <summary>
    ''' Here programa is a String, unlike the Integer used by most other operations. Because Option
    ''' Strict is Off, passing the Integer 5 converts silently to "5".
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/RegistrarLicencia", ReplyAction:="http://tempuri.org/IService1/RegistrarLicenciaResponse")>  _
    Function RegistrarLicencia(ByVal registro As String, ByVal disco As String, ByVal procesador As String, ByVal programa As String, ByRef DatoTPV As String) As Boolean
    
    ''' <summary>
    ''' Sends the full set of installation details along with the registration key. DatoTPV is the
    ''' only value returned besides the Boolean result.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ComprobarLicencia", ReplyAction:="http://tempuri.org/IService1/ComprobarLicenciaResponse")>  _
    Function ComprobarLicencia(ByVal registro As String, ByVal disco As String, ByVal procesador As String, ByVal programa As String, ByVal nroAccesos As Long, ByVal direccion As String, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal fechaInstalacion As Date, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByRef DatoTPV As String) As Boolean
    
    ''' <summary>
    ''' The parameter order differs from ComprobarLicencia, with Disco and proc placed after
    ''' DatoTPV, so arguments must be passed in this order.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GrabarLicencia", ReplyAction:="http://tempuri.org/IService1/GrabarLicenciaResponse")>  _
    Function GrabarLicencia(ByVal licencia As String, ByVal fechaInstalacion As Date, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal nombre As String, ByVal telefono As String, ByRef DatoTPV As String, ByVal Disco As String, ByVal proc As String, ByVal version As String, ByVal nroAccesos As Long, ByVal nroVentas As Long) As Boolean
    
    ''' <summary>
    ''' Nothing is returned by reference, so the Boolean result is the caller's only output.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/LicenciaActiva", ReplyAction:="http://tempuri.org/IService1/LicenciaActivaResponse")>  _
    Function LicenciaActiva(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal nroAccesos As Long, ByVal ciudad As String, ByVal pais As String, ByVal programa As Integer, ByVal email As String, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal mensaje As String) As Boolean
    
    ''' <summary>
    ''' Sends a discount and a date for one registration and program pair, with tabla supplied as
    ''' text by the caller.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarInfoFacebook", ReplyAction:="http://tempuri.org/IService1/ActualizarInfoFacebookResponse")>  _
    Function ActualizarInfoFacebook(ByVal registro As String, ByVal programa As Integer, ByVal tabla As String, ByVal nick As String, ByVal descuento As Double, ByVal fechaAltaFacebook As Date, ByVal email As String, ByVal nomPrograma As String) As Boolean
    
    ''' <summary>
    ''' Identifies the licence by its text together with an integer program code.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EliminarLicencia", ReplyAction:="http://tempuri.org/IService1/EliminarLicenciaResponse")>  _
    Function EliminarLicencia(ByVal licencia As String, ByVal programa As Integer) As Boolean
    
    ''' <summary>
    ''' Has no parameters and returns an Integer count to the caller.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/CambiarEstadoLicenciasCaducadas", ReplyAction:="http://tempuri.org/IService1/CambiarEstadoLicenciasCaducadasResponse")>  _
    Function CambiarEstadoLicenciasCaducadas() As Integer
    
    ''' <summary>
    ''' Returns a whole DataTable, so the caller receives its rows and schema in one reply message.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/MostrarLicencias_Amarillo", ReplyAction:="http://tempuri.org/IService1/MostrarLicencias_AmarilloResponse")>  _
    Function MostrarLicencias_Amarillo() As Global.System.Data.DataTable
    
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/Pruebas", ReplyAction:="http://tempuri.org/IService1/PruebasResponse")>  _
    Function Pruebas() As Boolean
    
    ''' <summary>
    ''' The reply action is split across two lines with &amp;, but it forms one continuous name
    ''' ending in Response. As a Sub, it returns results only through disco and procesador.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerDiscoYProcesadorXNroLicencia_Programa", ReplyAction:="http://tempuri.org/IService1/ObtenerDiscoYProcesadorXNroLicencia_ProgramaRespo"& _ 
        "nse")>  _
    Sub ObtenerDiscoYProcesadorXNroLicencia_Programa(ByVal registro As String, ByVal codPrograma As Integer, ByRef disco As String, ByRef procesador As String)
    
    ''' <summary>
    ''' Takes an integer program code and returns the reply as a String.
    ''' </summary>
    <Global.System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerVersionNueva", ReplyAction:="http://tempuri.org/IService1/ObtenerVersionNuevaResponse")>  _
    Function ObtenerVersionNueva(ByVal codPrograma As Integer) As String
End Interface
End Namespace

' Declares the WCF service contract that the program uses to talk to a remote SOAP service about
' questions, prices, demos, licenses, promotions and version checks. Each operation appears twice:
' a blocking method and a method ending in Async that returns a Task, and both carry the same
' Action and ReplyAction. WCF therefore treats each pair as one operation, and a caller can use
' either form. There is no shared state and no required call order in the declarations themselves.
' Any sequence between operations, such as generating a license before registering or checking it,
' is up to the calling code and the service.
Option Strict On
Option Explicit On


Namespace ActualizacionesAzure
    
    ''' <summary>
    ''' ConfigurationName is the contract name a client endpoint in the application configuration
    ''' must give, so that a channel or proxy built for this interface finds its address and
    ''' binding. If this string or the namespace changes, the endpoint entry must change with it, or
    ''' channel creation fails at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ActualizacionesAzure.IService1")>  _
    Public Interface IService1
        
        ''' <summary>
        ''' The explicit Action is what the service matches on, so the method name can change
        ''' without breaking the call. The parameter names are a different matter: with the default
        ''' wrapped message style, each name becomes an XML element in the request body. Renaming
        ''' serie, pregunta, programa, email or nombre, or changing their letter case, makes the
        ''' service no longer recognise those values.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GuardarPreguntas", ReplyAction:="http://tempuri.org/IService1/GuardarPreguntasResponse")>  _
        Function GuardarPreguntas(ByVal serie As String, ByVal pregunta As String, ByVal programa As String, ByVal email As String, ByVal nombre As String) As Boolean
        
        ''' <summary>
        ''' This method shares the Action of GuardarPreguntas, which makes WCF pair it with the
        ''' blocking form instead of treating it as a second operation. Awaiting the Task yields the
        ''' same Boolean the blocking call returns. Giving the two methods different actions or
        ''' different parameters would break that pairing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GuardarPreguntas", ReplyAction:="http://tempuri.org/IService1/GuardarPreguntasResponse")>  _
        Function GuardarPreguntasAsync(ByVal serie As String, ByVal pregunta As String, ByVal programa As String, ByVal email As String, ByVal nombre As String) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Takes a program code and returns the price as a Double. The two price operations that
        ''' follow have exactly the same shape and differ only in their action. Because all three
        ''' accept the same Integer, a call routed to the wrong method still compiles and returns a
        ''' different price.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerPrecioBasico", ReplyAction:="http://tempuri.org/IService1/ObtenerPrecioBasicoResponse")>  _
        Function ObtenerPrecioBasico(ByVal codPrograma As Integer) As Double
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerPrecioBasico", ReplyAction:="http://tempuri.org/IService1/ObtenerPrecioBasicoResponse")>  _
        Function ObtenerPrecioBasicoAsync(ByVal codPrograma As Integer) As System.Threading.Tasks.Task(Of Double)
        
        ''' <summary>
        ''' Same single Integer input and Double result as ObtenerPrecioBasico, reaching a separate
        ''' server operation through its own action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerPrecioCompleto", ReplyAction:="http://tempuri.org/IService1/ObtenerPrecioCompletoResponse")>  _
        Function ObtenerPrecioCompleto(ByVal codPrograma As Integer) As Double
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerPrecioCompleto", ReplyAction:="http://tempuri.org/IService1/ObtenerPrecioCompletoResponse")>  _
        Function ObtenerPrecioCompletoAsync(ByVal codPrograma As Integer) As System.Threading.Tasks.Task(Of Double)
        
        ''' <summary>
        ''' Third price lookup with the same signature. Which price comes back depends only on which
        ''' of these three methods is called.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerPrecioVerifactu", ReplyAction:="http://tempuri.org/IService1/ObtenerPrecioVerifactuResponse")>  _
        Function ObtenerPrecioVerifactu(ByVal codPrograma As Integer) As Double
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerPrecioVerifactu", ReplyAction:="http://tempuri.org/IService1/ObtenerPrecioVerifactuResponse")>  _
        Function ObtenerPrecioVerifactuAsync(ByVal codPrograma As Integer) As System.Threading.Tasks.Task(Of Double)
        
        ''' <summary>
        ''' First of eight operations with the same eight parameters and a String result: the Demo
        ''' and Licencia variants for VF, TB, Visor and ControlHorario. On the wire they differ only
        ''' in their action. Calling the wrong one sends identical arguments to a different server
        ''' operation, and no type check catches that. Argument order matters too, because Licencia,
        ''' disco, procesador and DatoTPV are all Strings, so swapping any two of them still
        ''' compiles.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemoVF", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoVFResponse")>  _
        Function ActualizarDemoVF(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemoVF", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoVFResponse")>  _
        Function ActualizarDemoVFAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Licencia counterpart of ActualizarDemoVF, with an identical parameter list. Only its
        ''' action tells the service which of the two was meant.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarLicenciaVF", ReplyAction:="http://tempuri.org/IService1/ActualizarLicenciaVFResponse")>  _
        Function ActualizarLicenciaVF(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarLicenciaVF", ReplyAction:="http://tempuri.org/IService1/ActualizarLicenciaVFResponse")>  _
        Function ActualizarLicenciaVFAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' TB demo update. Its parameters and String result match the VF pair exactly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemoTB", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoTBResponse")>  _
        Function ActualizarDemoTB(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemoTB", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoTBResponse")>  _
        Function ActualizarDemoTBAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' TB license update, with the same eight arguments and the same String reply as the other
        ''' update operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarLicenciaTB", ReplyAction:="http://tempuri.org/IService1/ActualizarLicenciaTBResponse")>  _
        Function ActualizarLicenciaTB(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarLicenciaTB", ReplyAction:="http://tempuri.org/IService1/ActualizarLicenciaTBResponse")>  _
        Function ActualizarLicenciaTBAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Visor demo update, again with the shared eight-parameter signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemoVisor", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoVisorResponse")>  _
        Function ActualizarDemoVisor(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemoVisor", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoVisorResponse")>  _
        Function ActualizarDemoVisorAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Visor license update. The parameter names must stay exactly as declared, including the
        ''' capital L in Licencia and in DatoTPV, for the message elements to match.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarLicenciaVisor", ReplyAction:="http://tempuri.org/IService1/ActualizarLicenciaVisorResponse")>  _
        Function ActualizarLicenciaVisor(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarLicenciaVisor", ReplyAction:="http://tempuri.org/IService1/ActualizarLicenciaVisorResponse")>  _
        Function ActualizarLicenciaVisorAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Unlike the update operations above, this one takes a single request object and returns a
        ''' response object instead of separate arguments. Callers fill the request's members and
        ''' read the result from the response. Adding or renaming members on those types changes the
        ''' message this operation sends and expects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemo", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoResponse")>  _
        Function ActualizarDemo(ByVal request As ActualizarDemoRequest) As ActualizarDemoResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemo", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoResponse")>  _
        Function ActualizarDemoAsync(ByVal request As ActualizarDemoRequest) As System.Threading.Tasks.Task(Of ActualizarDemoResponse)
        
        ''' <summary>
        ''' Takes no arguments and returns a Boolean, which makes it the cheapest call in the
        ''' contract for checking whether the endpoint answers. A communication failure surfaces as
        ''' an exception, not as False.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EstaActivo", ReplyAction:="http://tempuri.org/IService1/EstaActivoResponse")>  _
        Function EstaActivo() As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EstaActivo", ReplyAction:="http://tempuri.org/IService1/EstaActivoResponse")>  _
        Function EstaActivoAsync() As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Takes a number of days, an expiry date, a program code and a license type, and returns
        ''' the license as a String. The date is carried as an xs:dateTime, so what the service sees
        ''' depends on the Kind of the Date value that is sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GenerarLicencia", ReplyAction:="http://tempuri.org/IService1/GenerarLicenciaResponse")>  _
        Function GenerarLicencia(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GenerarLicencia", ReplyAction:="http://tempuri.org/IService1/GenerarLicenciaResponse")>  _
        Function GenerarLicenciaAsync(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Same four inputs and String result as GenerarLicencia, reaching its own server
        ''' operation. Switching between the two changes only the action sent, not the call site's
        ''' argument list.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GenerarLicencia_SoloNumeros", ReplyAction:="http://tempuri.org/IService1/GenerarLicencia_SoloNumerosResponse")>  _
        Function GenerarLicencia_SoloNumeros(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GenerarLicencia_SoloNumeros", ReplyAction:="http://tempuri.org/IService1/GenerarLicencia_SoloNumerosResponse")>  _
        Function GenerarLicencia_SoloNumerosAsync(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Uses the request and response object style, like ActualizarDemo. The blocking form and
        ''' the Task form below share these two types, so changes to either type affect both.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/RegistrarLicencia", ReplyAction:="http://tempuri.org/IService1/RegistrarLicenciaResponse")>  _
        Function RegistrarLicencia(ByVal request As RegistrarLicenciaRequest) As RegistrarLicenciaResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/RegistrarLicencia", ReplyAction:="http://tempuri.org/IService1/RegistrarLicenciaResponse")>  _
        Function RegistrarLicenciaAsync(ByVal request As RegistrarLicenciaRequest) As System.Threading.Tasks.Task(Of RegistrarLicenciaResponse)
        
        ''' <summary>
        ''' License check in request and response object form. The result has to be read from the
        ''' returned response object, not from a plain return value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ComprobarLicencia", ReplyAction:="http://tempuri.org/IService1/ComprobarLicenciaResponse")>  _
        Function ComprobarLicencia(ByVal request As ComprobarLicenciaRequest) As ComprobarLicenciaResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ComprobarLicencia", ReplyAction:="http://tempuri.org/IService1/ComprobarLicenciaResponse")>  _
        Function ComprobarLicenciaAsync(ByVal request As ComprobarLicenciaRequest) As System.Threading.Tasks.Task(Of ComprobarLicenciaResponse)
        
        ''' <summary>
        ''' License save, also in request and response object form, paired with its Task-returning
        ''' form through the shared action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GrabarLicencia", ReplyAction:="http://tempuri.org/IService1/GrabarLicenciaResponse")>  _
        Function GrabarLicencia(ByVal request As GrabarLicenciaRequest) As GrabarLicenciaResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GrabarLicencia", ReplyAction:="http://tempuri.org/IService1/GrabarLicenciaResponse")>  _
        Function GrabarLicenciaAsync(ByVal request As GrabarLicenciaRequest) As System.Threading.Tasks.Task(Of GrabarLicenciaResponse)
        
        ''' <summary>
        ''' Takes fifteen positional parameters and returns only a Boolean. Several neighbouring
        ''' parameters share a type: ciudad and pais are both Strings, as are Nombre, telefono and
        ''' mensaje, and nroAccesos and nroFacturas are both Long. A caller that swaps two of them
        ''' still compiles, so argument order has to be checked against this declaration.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/LicenciaActiva", ReplyAction:="http://tempuri.org/IService1/LicenciaActivaResponse")>  _
        Function LicenciaActiva(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal nroAccesos As Long, ByVal ciudad As String, ByVal pais As String, ByVal programa As Integer, ByVal email As String, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal mensaje As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/LicenciaActiva", ReplyAction:="http://tempuri.org/IService1/LicenciaActivaResponse")>  _
        Function LicenciaActivaAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal nroAccesos As Long, ByVal ciudad As String, ByVal pais As String, ByVal programa As Integer, ByVal email As String, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal mensaje As String) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Sends a record identifier, a program code, a table name, a nick, a Double discount, a
        ''' date and two Strings, and gets back a Boolean. The discount goes over as an xs:double,
        ''' with no currency or percentage information attached to it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarInfoFacebook", ReplyAction:="http://tempuri.org/IService1/ActualizarInfoFacebookResponse")>  _
        Function ActualizarInfoFacebook(ByVal registro As String, ByVal programa As Integer, ByVal tabla As String, ByVal nick As String, ByVal descuento As Double, ByVal fechaAltaFacebook As Date, ByVal email As String, ByVal nomPrograma As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarInfoFacebook", ReplyAction:="http://tempuri.org/IService1/ActualizarInfoFacebookResponse")>  _
        Function ActualizarInfoFacebookAsync(ByVal registro As String, ByVal programa As Integer, ByVal tabla As String, ByVal nick As String, ByVal descuento As Double, ByVal fechaAltaFacebook As Date, ByVal email As String, ByVal nomPrograma As String) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Here the license parameter is spelled licencia in lower case, while most other
        ''' operations use Licencia. Each spelling has to stay as declared, because the parameter
        ''' name becomes the element the service reads.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EliminarLicencia", ReplyAction:="http://tempuri.org/IService1/EliminarLicenciaResponse")>  _
        Function EliminarLicencia(ByVal licencia As String, ByVal programa As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/EliminarLicencia", ReplyAction:="http://tempuri.org/IService1/EliminarLicenciaResponse")>  _
        Function EliminarLicenciaAsync(ByVal licencia As String, ByVal programa As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Takes no arguments and returns an Integer. What that number means is decided by the
        ''' service, so callers should not read anything into it beyond what the service defines.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/CambiarEstadoLicenciasCaducadas", ReplyAction:="http://tempuri.org/IService1/CambiarEstadoLicenciasCaducadasResponse")>  _
        Function CambiarEstadoLicenciasCaducadas() As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/CambiarEstadoLicenciasCaducadas", ReplyAction:="http://tempuri.org/IService1/CambiarEstadoLicenciasCaducadasResponse")>  _
        Function CambiarEstadoLicenciasCaducadasAsync() As System.Threading.Tasks.Task(Of Integer)
        
        ''' <summary>
        ''' Returns a System.Data.DataTable, which WCF transfers together with its schema. The
        ''' client therefore gets back columns and rows under the names the service gave them, and
        ''' code reading this table depends on those column names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/MostrarLicencias_Amarillo", ReplyAction:="http://tempuri.org/IService1/MostrarLicencias_AmarilloResponse")>  _
        Function MostrarLicencias_Amarillo() As System.Data.DataTable
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/MostrarLicencias_Amarillo", ReplyAction:="http://tempuri.org/IService1/MostrarLicencias_AmarilloResponse")>  _
        Function MostrarLicencias_AmarilloAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Parameterless Boolean operation, with the same shape as EstaActivo but its own action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/Pruebas", ReplyAction:="http://tempuri.org/IService1/PruebasResponse")>  _
        Function Pruebas() As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/Pruebas", ReplyAction:="http://tempuri.org/IService1/PruebasResponse")>  _
        Function PruebasAsync() As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Request and response object operation keyed by a license number and a program. As with
        ''' the other operations in this style, its inputs and outputs live in the member fields of
        ''' those two types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerDiscoYProcesadorXNroLicencia_Programa", ReplyAction:="http://tempuri.org/IService1/ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse")>  _
        Function ObtenerDiscoYProcesadorXNroLicencia_Programa(ByVal request As ObtenerDiscoYProcesadorXNroLicencia_ProgramaRequest) As ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerDiscoYProcesadorXNroLicencia_Programa", ReplyAction:="http://tempuri.org/IService1/ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse")>  _
        Function ObtenerDiscoYProcesadorXNroLicencia_ProgramaAsync(ByVal request As ObtenerDiscoYProcesadorXNroLicencia_ProgramaRequest) As System.Threading.Tasks.Task(Of ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse)
        
        ''' <summary>
        ''' Takes a program code and returns a String. Callers comparing that String with a local
        ''' version should not assume any particular format.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerVersionNueva", ReplyAction:="http://tempuri.org/IService1/ObtenerVersionNuevaResponse")>  _
        Function ObtenerVersionNueva(ByVal codPrograma As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerVersionNueva", ReplyAction:="http://tempuri.org/IService1/ObtenerVersionNuevaResponse")>  _
        Function ObtenerVersionNuevaAsync(ByVal codPrograma As Integer) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Takes a temporary license String and a program code and returns a String. Both inputs
        ''' travel by parameter name, so licTemporal and codPrograma must keep their names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerLicencia_X_LicenciaTemporal", ReplyAction:="http://tempuri.org/IService1/ObtenerLicencia_X_LicenciaTemporalResponse")>  _
        Function ObtenerLicencia_X_LicenciaTemporal(ByVal licTemporal As String, ByVal codPrograma As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ObtenerLicencia_X_LicenciaTemporal", ReplyAction:="http://tempuri.org/IService1/ObtenerLicencia_X_LicenciaTemporalResponse")>  _
        Function ObtenerLicencia_X_LicenciaTemporalAsync(ByVal licTemporal As String, ByVal codPrograma As Integer) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Takes eleven parameters and returns a Boolean. The two license values come first and
        ''' near the end: licencia and numLicenciaTemp. Between them are seven contact and type
        ''' fields, several of them adjacent Strings, so argument order needs care here just as in
        ''' LicenciaActiva.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GenerarNuevaLicencia", ReplyAction:="http://tempuri.org/IService1/GenerarNuevaLicenciaResponse")>  _
        Function GenerarNuevaLicencia(ByVal licencia As String, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal nombre As String, ByVal telefono As String, ByVal numLicenciaTemp As String, ByVal codMensaje As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GenerarNuevaLicencia", ReplyAction:="http://tempuri.org/IService1/GenerarNuevaLicenciaResponse")>  _
        Function GenerarNuevaLicenciaAsync(ByVal licencia As String, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal nombre As String, ByVal telefono As String, ByVal numLicenciaTemp As String, ByVal codMensaje As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' The state is passed as a String and the promotion code as a Long. Passing a number where
        ''' estado is expected compiles only through an explicit conversion in files with Option
        ''' Strict On.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GuardarEstadoPromocion", ReplyAction:="http://tempuri.org/IService1/GuardarEstadoPromocionResponse")>  _
        Function GuardarEstadoPromocion(ByVal estado As String, ByVal serie As String, ByVal codPromocion As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/GuardarEstadoPromocion", ReplyAction:="http://tempuri.org/IService1/GuardarEstadoPromocionResponse")>  _
        Function GuardarEstadoPromocionAsync(ByVal estado As String, ByVal serie As String, ByVal codPromocion As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' ControlHorario demo update, with the same eight-parameter signature and String result as
        ''' the VF, TB and Visor update operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemoControlHorario", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoControlHorarioResponse")>  _
        Function ActualizarDemoControlHorario(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarDemoControlHorario", ReplyAction:="http://tempuri.org/IService1/ActualizarDemoControlHorarioResponse")>  _
        Function ActualizarDemoControlHorarioAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' ControlHorario license update, the last of the eight operations with that shared
        ''' signature. Like the others, it is told apart from its demo counterpart only by its
        ''' action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarLicenciaControlHorario", ReplyAction:="http://tempuri.org/IService1/ActualizarLicenciaControlHorarioResponse")>  _
        Function ActualizarLicenciaControlHorario(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService1/ActualizarLicenciaControlHorario", ReplyAction:="http://tempuri.org/IService1/ActualizarLicenciaControlHorarioResponse")>  _
        Function ActualizarLicenciaControlHorarioAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As System.Threading.Tasks.Task(Of String)
        
    End Interface
    
End Namespace

' Exposes the licensing service's operations (prices, licence registration and checks, demo
' updates, licence generation and promotions) as methods of a ClientBase(Of IService1) proxy. Most
' methods pass their arguments straight to MyBase.Channel, and each has a synchronous form and a
' Task-returning Async form. Operations with several outputs use request and response message
' classes instead: a flattened overload copies its arguments into a new request, calls the request
' overload through the IService1 interface, then copies response fields into its ByRef parameters
' and returns the response's result field. Every call on one instance goes through the single
' channel that ClientBase holds.
Namespace ActualizacionesAzure

    ''' <summary>
    ''' This is the WCF client for the licensing service, produced from the service contract, so
    ''' hand edits are lost when the service reference is updated. DebuggerStepThrough makes the
    ''' debugger step over these wrappers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class Service1Client
        Inherits System.ServiceModel.ClientBase(Of IService1)
        Implements IService1

        ''' <summary>
        ''' Reads the endpoint for IService1 from the application configuration. If several
        ''' endpoints exist for the contract, this throws and a name must be given.
        ''' </summary>
        Public Sub New()
            ' No connection is made here. ClientBase creates the channel on first use of Channel,
            ' so the first operation called on a new instance also pays the cost of opening it.
            MyBase.New()
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String)
            ' The name must match the name attribute of an endpoint element for this contract in
            ' the configuration. An unknown name makes construction throw, before any call is
            ' attempted.
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' The address given here replaces the one in the named endpoint. The binding still comes
        ''' from the configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' The String is turned into an EndpointAddress, so a malformed address fails here at
            ' construction rather than at the first operation.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Passing an EndpointAddress instead of a String lets an identity or address headers
            ' go with the address, which the String overload cannot express.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Builds the client entirely in code, so no endpoint section is needed in the application
        ''' configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' The binding's scheme must agree with the address, for example an HTTP binding with
            ' an http address. A mismatch fails when the channel is created, not when the client
            ' is constructed.
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Each synchronous call blocks the calling thread until the service answers or the
        ''' binding's timeout expires. On a Windows Forms UI thread, the window stops responding
        ''' meanwhile. If the channel faults, this instance cannot be reused and a new client is
        ''' needed.
        ''' </summary>
        Public Function ObtenerPrecioBasico(ByVal codPrograma As Integer) As Double Implements IService1.ObtenerPrecioBasico
            Return MyBase.Channel.ObtenerPrecioBasico(codPrograma)
        End Function

        ''' <summary>
        ''' The Task completes, or faults with the service error, when the reply arrives. Errors
        ''' surface only when the task is awaited or its result is read.
        ''' </summary>
        Public Function ObtenerPrecioBasicoAsync(ByVal codPrograma As Integer) As System.Threading.Tasks.Task(Of Double) Implements IService1.ObtenerPrecioBasicoAsync
            Return MyBase.Channel.ObtenerPrecioBasicoAsync(codPrograma)
        End Function

        ''' <summary>
        ''' This takes the same codPrograma as ObtenerPrecioBasico but is a separate operation, so
        ''' reading both prices takes two round trips on the channel.
        ''' </summary>
        Public Function ObtenerPrecioCompleto(ByVal codPrograma As Integer) As Double Implements IService1.ObtenerPrecioCompleto
            Return MyBase.Channel.ObtenerPrecioCompleto(codPrograma)
        End Function

        ''' <summary>
        ''' This follows the same rules as ObtenerPrecioBasicoAsync: a service error shows up only
        ''' when the Task is awaited or read.
        ''' </summary>
        Public Function ObtenerPrecioCompletoAsync(ByVal codPrograma As Integer) As System.Threading.Tasks.Task(Of Double) Implements IService1.ObtenerPrecioCompletoAsync
            Return MyBase.Channel.ObtenerPrecioCompletoAsync(codPrograma)
        End Function

        ''' <summary>
        ''' All parameters are ByVal, including id and codMensaje, so only the returned String
        ''' carries an answer. This differs from ActualizarDemo, which writes values back.
        ''' </summary>
        Public Function ActualizarDemoTB(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As String Implements IService1.ActualizarDemoTB
            Return MyBase.Channel.ActualizarDemoTB(Licencia, disco, procesador, programa, DatoTPV, id, codMensaje, fechaCaducidad)
        End Function

        ''' <summary>
        ''' The Async form keeps the flattened parameter list, unlike ActualizarDemoAsync, which
        ''' only accepts a request object.
        ''' </summary>
        Public Function ActualizarDemoTBAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As System.Threading.Tasks.Task(Of String) Implements IService1.ActualizarDemoTBAsync
            Return MyBase.Channel.ActualizarDemoTBAsync(Licencia, disco, procesador, programa, DatoTPV, id, codMensaje, fechaCaducidad)
        End Function

        ''' <summary>
        ''' This has exactly the same parameter list and return type as ActualizarDemoTB. Calling
        ''' the wrong one of the two still compiles, and only the method name decides which
        ''' operation runs on the service.
        ''' </summary>
        Public Function ActualizarLicenciaTB(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As String Implements IService1.ActualizarLicenciaTB
            Return MyBase.Channel.ActualizarLicenciaTB(Licencia, disco, procesador, programa, DatoTPV, id, codMensaje, fechaCaducidad)
        End Function

        ''' <summary>
        ''' This is the Task form of ActualizarLicenciaTB. As with the synchronous form, nothing is
        ''' written back into id or codMensaje.
        ''' </summary>
        Public Function ActualizarLicenciaTBAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal programa As Integer, ByVal DatoTPV As String, ByVal id As Long, ByVal codMensaje As Integer, ByVal fechaCaducidad As Date) As System.Threading.Tasks.Task(Of String) Implements IService1.ActualizarLicenciaTBAsync
            Return MyBase.Channel.ActualizarLicenciaTBAsync(Licencia, disco, procesador, programa, DatoTPV, id, codMensaje, fechaCaducidad)
        End Function

        ''' <summary>
        ''' This is the message-contract form, hidden from IntelliSense by EditorBrowsable Advanced.
        ''' The overload below builds the request and unpacks the response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function ActualizarDemo(ByVal request As ActualizarDemoRequest) As ActualizarDemoResponse Implements IService1.ActualizarDemo
            ' This is the method that IService1.ActualizarDemo maps to. The flattened overload
            ' reaches the channel only through here, so anything added to this method also runs
            ' for callers of the flattened form.
            Return MyBase.Channel.ActualizarDemo(request)
        End Function

        ''' <summary>
        ''' Every parameter is sent, including the ByRef ones, so uninitialised variables go out
        ''' with their defaults: Nothing, zero, or the minimum Date. After the reply, Licencia and
        ''' each ByRef value from fechaCaducidad_anterior onward are overwritten. The Boolean
        ''' returned is the operation's own result.
        ''' </summary>
        Public Function ActualizarDemo(ByRef Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal nroAccesos As Long, ByVal direccion As String, ByVal ciudad As String, ByVal pais As String, ByVal programa As Integer, ByVal email As String, ByVal fechaInstalacion As Date, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal mensaje As String, ByVal SitioDescarga As String, ByRef fechaCaducidad_anterior As Date, ByRef tipoLicencia_anterior As Integer, ByRef descuento As Double, ByRef id As Long, ByRef codMensaje As Integer, ByRef codigoPromocion As String, ByRef FechaPromocion As Date, ByRef FechaFinPromocion As Date, ByRef TipoPromocion As String, ByRef DescuentoPromocion As Double, ByRef HorasPromocion As Long, ByRef EstadoPromocion As String, ByRef NumCompradosPromocion As Long) As Boolean
            ' The request is a local, so each call builds its own and two calls on this client
            ' never share request state.
            Dim inValue As ActualizarDemoRequest = New ActualizarDemoRequest()
            ' Licencia is ByRef but still goes out as an input. It is sent with the caller's
            ' current value, then replaced by the response's Licencia.
            inValue.Licencia = Licencia
            inValue.disco = disco
            inValue.procesador = procesador
            inValue.nroAccesos = nroAccesos
            inValue.direccion = direccion
            inValue.ciudad = ciudad
            inValue.pais = pais
            inValue.programa = programa
            inValue.email = email
            inValue.fechaInstalacion = fechaInstalacion
            inValue.fechaCaducidad = fechaCaducidad
            inValue.tipoLicencia = tipoLicencia
            inValue.version = version
            inValue.nroFacturas = nroFacturas
            inValue.Nombre = Nombre
            inValue.telefono = telefono
            inValue.mensaje = mensaje
            inValue.SitioDescarga = SitioDescarga
            ' The fields from fechaCaducidad_anterior onward match, in the same order, the values
            ' copied back after the call. A new ByRef parameter needs a line in both places, or it
            ' is either never sent or never returned.
            inValue.fechaCaducidad_anterior = fechaCaducidad_anterior
            inValue.tipoLicencia_anterior = tipoLicencia_anterior
            inValue.descuento = descuento
            inValue.id = id
            inValue.codMensaje = codMensaje
            inValue.codigoPromocion = codigoPromocion
            inValue.FechaPromocion = FechaPromocion
            inValue.FechaFinPromocion = FechaFinPromocion
            inValue.TipoPromocion = TipoPromocion
            inValue.DescuentoPromocion = DescuentoPromocion
            inValue.HorasPromocion = HorasPromocion
            inValue.EstadoPromocion = EstadoPromocion
            inValue.NumCompradosPromocion = NumCompradosPromocion
            ' This goes through the interface, so the request overload above handles the call and
            ' not this one. If it throws, the assignments below never run and the caller's ByRef
            ' variables keep their original values.
            Dim retVal As ActualizarDemoResponse = CType(Me, IService1).ActualizarDemo(inValue)
            ' Response fields are copied back one by one. A field the service leaves unset comes
            ' back as its default and still overwrites the caller's variable.
            Licencia = retVal.Licencia
            fechaCaducidad_anterior = retVal.fechaCaducidad_anterior
            tipoLicencia_anterior = retVal.tipoLicencia_anterior
            descuento = retVal.descuento
            id = retVal.id
            codMensaje = retVal.codMensaje
            codigoPromocion = retVal.codigoPromocion
            FechaPromocion = retVal.FechaPromocion
            FechaFinPromocion = retVal.FechaFinPromocion
            TipoPromocion = retVal.TipoPromocion
            DescuentoPromocion = retVal.DescuentoPromocion
            HorasPromocion = retVal.HorasPromocion
            EstadoPromocion = retVal.EstadoPromocion
            NumCompradosPromocion = retVal.NumCompradosPromocion
            ' The Boolean comes from its own response field and is read after all the ByRef
            ' copies. A False result has therefore already overwritten Licencia, id, codMensaje
            ' and the promotion values with whatever the response held.
            Return retVal.ActualizarDemoResult
        End Function

        ''' <summary>
        ''' Only the request form exists asynchronously. Async callers must fill
        ''' ActualizarDemoRequest themselves and read every output from the ActualizarDemoResponse,
        ''' because nothing is copied into caller variables.
        ''' </summary>
        Public Function ActualizarDemoAsync(ByVal request As ActualizarDemoRequest) As System.Threading.Tasks.Task(Of ActualizarDemoResponse) Implements IService1.ActualizarDemoAsync
            Return MyBase.Channel.ActualizarDemoAsync(request)
        End Function

        ''' <summary>
        ''' No arguments are sent. On a fresh client, this call's time also includes opening the
        ''' channel.
        ''' </summary>
        Public Function EstaActivo() As Boolean Implements IService1.EstaActivo
            Return MyBase.Channel.EstaActivo()
        End Function

        ''' <summary>
        ''' This is the Task form of EstaActivo and needs no arguments. A service error surfaces
        ''' when the Task is awaited.
        ''' </summary>
        Public Function EstaActivoAsync() As System.Threading.Tasks.Task(Of Boolean) Implements IService1.EstaActivoAsync
            Return MyBase.Channel.EstaActivoAsync()
        End Function

        ''' <summary>
        ''' Both nroDias and fechaCaducidad are sent as given. This client does not check that they
        ''' agree or compute one from the other.
        ''' </summary>
        Public Function GenerarLicencia(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As String Implements IService1.GenerarLicencia
            Return MyBase.Channel.GenerarLicencia(nroDias, fechaCaducidad, programa, Tipolicencia)
        End Function

        Public Function GenerarLicenciaAsync(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As System.Threading.Tasks.Task(Of String) Implements IService1.GenerarLicenciaAsync
            Return MyBase.Channel.GenerarLicenciaAsync(nroDias, fechaCaducidad, programa, Tipolicencia)
        End Function

        ''' <summary>
        ''' This has the same four parameters in the same order as GenerarLicencia and also returns
        ''' a String. Only the operation name differs.
        ''' </summary>
        Public Function GenerarLicencia_SoloNumeros(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As String Implements IService1.GenerarLicencia_SoloNumeros
            Return MyBase.Channel.GenerarLicencia_SoloNumeros(nroDias, fechaCaducidad, programa, Tipolicencia)
        End Function

        ''' <summary>
        ''' This is the Task form of GenerarLicencia_SoloNumeros, with the same parameter order.
        ''' </summary>
        Public Function GenerarLicencia_SoloNumerosAsync(ByVal nroDias As Integer, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer) As System.Threading.Tasks.Task(Of String) Implements IService1.GenerarLicencia_SoloNumerosAsync
            Return MyBase.Channel.GenerarLicencia_SoloNumerosAsync(nroDias, fechaCaducidad, programa, Tipolicencia)
        End Function

        ''' <summary>
        ''' This is the message-contract form. Callers normally use the flattened overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function RegistrarLicencia(ByVal request As RegistrarLicenciaRequest) As RegistrarLicenciaResponse Implements IService1.RegistrarLicencia
            Return MyBase.Channel.RegistrarLicencia(request)
        End Function

        ''' <summary>
        ''' programa is a String in this operation, while most others take an Integer. DatoTPV,
        ''' codMensaje and id are sent as given and then replaced by the response values. The rest
        ''' are input only.
        ''' </summary>
        Public Function RegistrarLicencia(ByVal registro As String, ByVal disco As String, ByVal procesador As String, ByVal programa As String, ByRef DatoTPV As String, ByRef codMensaje As Integer, ByRef id As Long) As Boolean
            ' This overload has no Implements clause, so code that holds the client only as
            ' IService1 cannot call it. It needs a Service1Client reference, or it must use the
            ' request form directly.
            Dim inValue As RegistrarLicenciaRequest = New RegistrarLicenciaRequest()
            inValue.registro = registro
            inValue.disco = disco
            inValue.procesador = procesador
            inValue.programa = programa
            inValue.DatoTPV = DatoTPV
            inValue.codMensaje = codMensaje
            inValue.id = id
            ' The call dispatches to the request overload above. If it throws, DatoTPV, codMensaje
            ' and id keep the values the caller passed.
            Dim retVal As RegistrarLicenciaResponse = CType(Me, IService1).RegistrarLicencia(inValue)
            DatoTPV = retVal.DatoTPV
            codMensaje = retVal.codMensaje
            id = retVal.id
            ' The result is read only after the three ByRef copies. For example, a False result
            ' with no id in the response still sets the caller's id to 0.
            Return retVal.RegistrarLicenciaResult
        End Function

        ''' <summary>
        ''' The Task form works on request and response objects only. Callers read DatoTPV,
        ''' codMensaje and id from the RegistrarLicenciaResponse.
        ''' </summary>
        Public Function RegistrarLicenciaAsync(ByVal request As RegistrarLicenciaRequest) As System.Threading.Tasks.Task(Of RegistrarLicenciaResponse) Implements IService1.RegistrarLicenciaAsync
            Return MyBase.Channel.RegistrarLicenciaAsync(request)
        End Function

        ''' <summary>
        ''' This request form is hidden from IntelliSense like the others but is still public. The
        ''' flattened ComprobarLicencia below goes through it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function ComprobarLicencia(ByVal request As ComprobarLicenciaRequest) As ComprobarLicenciaResponse Implements IService1.ComprobarLicencia
            Return MyBase.Channel.ComprobarLicencia(request)
        End Function

        ''' <summary>
        ''' programa is a String here. DatoTPV, ID, codMensaje and the promotion values are sent and
        ''' then overwritten on return, so pass only variables the caller can have changed.
        ''' </summary>
        Public Function ComprobarLicencia(ByVal registro As String, ByVal disco As String, ByVal procesador As String, ByVal programa As String, ByVal nroAccesos As Long, ByVal direccion As String, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal fechaInstalacion As Date, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByRef DatoTPV As String, ByRef ID As Long, ByRef codMensaje As Integer, ByRef codigoPromocion As String, ByRef FechaPromocion As Date, ByRef FechaFinPromocion As Date, ByRef TipoPromocion As String, ByRef DescuentoPromocion As Double, ByRef HorasPromocion As Long, ByRef EstadoPromocion As String, ByRef NumCompradosPromocion As Long) As Boolean
            ' Unlike ActualizarDemo, the licence is identified by registro and not by a ByRef
            ' Licencia, and no mensaje or SitioDescarga is sent.
            Dim inValue As ComprobarLicenciaRequest = New ComprobarLicenciaRequest()
            inValue.registro = registro
            inValue.disco = disco
            inValue.procesador = procesador
            inValue.programa = programa
            inValue.nroAccesos = nroAccesos
            inValue.direccion = direccion
            inValue.ciudad = ciudad
            inValue.pais = pais
            inValue.email = email
            inValue.version = version
            inValue.nroFacturas = nroFacturas
            inValue.Nombre = Nombre
            inValue.telefono = telefono
            inValue.fechaInstalacion = fechaInstalacion
            inValue.fechaCaducidad = fechaCaducidad
            inValue.tipoLicencia = tipoLicencia
            ' From DatoTPV onward each request field is a ByRef parameter. These eleven are
            ' exactly the ones copied back after the call, so every ByRef value the caller passes
            ' is overwritten on success.
            inValue.DatoTPV = DatoTPV
            inValue.ID = ID
            inValue.codMensaje = codMensaje
            inValue.codigoPromocion = codigoPromocion
            inValue.FechaPromocion = FechaPromocion
            inValue.FechaFinPromocion = FechaFinPromocion
            inValue.TipoPromocion = TipoPromocion
            inValue.DescuentoPromocion = DescuentoPromocion
            inValue.HorasPromocion = HorasPromocion
            inValue.EstadoPromocion = EstadoPromocion
            inValue.NumCompradosPromocion = NumCompradosPromocion
            ' As in ActualizarDemo, a failed call leaves every ByRef variable untouched.
            Dim retVal As ComprobarLicenciaResponse = CType(Me, IService1).ComprobarLicencia(inValue)
            ' Copies happen in parameter order. If any later line threw, the earlier variables
            ' would already hold response values.
            DatoTPV = retVal.DatoTPV
            ID = retVal.ID
            codMensaje = retVal.codMensaje
            codigoPromocion = retVal.codigoPromocion
            FechaPromocion = retVal.FechaPromocion
            FechaFinPromocion = retVal.FechaFinPromocion
            TipoPromocion = retVal.TipoPromocion
            DescuentoPromocion = retVal.DescuentoPromocion
            HorasPromocion = retVal.HorasPromocion
            EstadoPromocion = retVal.EstadoPromocion
            NumCompradosPromocion = retVal.NumCompradosPromocion
            ' The Boolean is separate from the outputs above. A caller checking only codMensaje or
            ' only the result can miss information carried in the other.
            Return retVal.ComprobarLicenciaResult
        End Function

        ''' <summary>
        ''' This is the asynchronous request form. The ByRef outputs of the flattened overload exist
        ''' here only as fields of ComprobarLicenciaResponse.
        ''' </summary>
        Public Function ComprobarLicenciaAsync(ByVal request As ComprobarLicenciaRequest) As System.Threading.Tasks.Task(Of ComprobarLicenciaResponse) Implements IService1.ComprobarLicenciaAsync
            Return MyBase.Channel.ComprobarLicenciaAsync(request)
        End Function

        ''' <summary>
        ''' This is hidden from IntelliSense but reachable through IService1. The flattened
        ''' GrabarLicencia below forwards to it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function GrabarLicencia(ByVal request As GrabarLicenciaRequest) As GrabarLicenciaResponse Implements IService1.GrabarLicencia
            Return MyBase.Channel.GrabarLicencia(request)
        End Function

        ''' <summary>
        ''' Only DatoTPV and codMensaje come back. They sit between inputs, with Disco and proc
        ''' after them, so positional callers must follow this order exactly.
        ''' </summary>
        Public Function GrabarLicencia(ByVal licencia As String, ByVal fechaInstalacion As Date, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal nombre As String, ByVal telefono As String, ByRef DatoTPV As String, ByRef codMensaje As Integer, ByVal Disco As String, ByVal proc As String, ByVal version As String, ByVal nroAccesos As Long, ByVal nroVentas As Long, ByVal numLicenciaTemp As String) As Boolean
            ' This operation takes licencia and an Integer programa, while RegistrarLicencia and
            ' ComprobarLicencia take registro and a String programa.
            Dim inValue As GrabarLicenciaRequest = New GrabarLicenciaRequest()
            inValue.licencia = licencia
            inValue.fechaInstalacion = fechaInstalacion
            inValue.fechaCaducidad = fechaCaducidad
            inValue.programa = programa
            inValue.Tipolicencia = Tipolicencia
            inValue.ciudad = ciudad
            inValue.pais = pais
            inValue.email = email
            inValue.nombre = nombre
            inValue.telefono = telefono
            ' DatoTPV and codMensaje are sent with the caller's current values, in the same
            ' position they hold in the parameter list.
            inValue.DatoTPV = DatoTPV
            inValue.codMensaje = codMensaje
            inValue.Disco = Disco
            inValue.proc = proc
            inValue.version = version
            inValue.nroAccesos = nroAccesos
            inValue.nroVentas = nroVentas
            inValue.numLicenciaTemp = numLicenciaTemp
            ' If the service call throws, DatoTPV and codMensaje are left as the caller passed
            ' them.
            Dim retVal As GrabarLicenciaResponse = CType(Me, IService1).GrabarLicencia(inValue)
            ' Only these two fields are copied back. Disco, proc, version and the other parameters
            ' are ByVal, so the caller's variables stay as they were.
            DatoTPV = retVal.DatoTPV
            codMensaje = retVal.codMensaje
            Return retVal.GrabarLicenciaResult
        End Function

        ''' <summary>
        ''' This is the Task form of the request overload. DatoTPV and codMensaje must be read from
        ''' the GrabarLicenciaResponse.
        ''' </summary>
        Public Function GrabarLicenciaAsync(ByVal request As GrabarLicenciaRequest) As System.Threading.Tasks.Task(Of GrabarLicenciaResponse) Implements IService1.GrabarLicenciaAsync
            Return MyBase.Channel.GrabarLicenciaAsync(request)
        End Function

        ''' <summary>
        ''' This takes fifteen positional arguments, with runs of String and Long. Swapping two of
        ''' the same type still compiles, and named arguments keep them matched.
        ''' </summary>
        Public Function LicenciaActiva(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal nroAccesos As Long, ByVal ciudad As String, ByVal pais As String, ByVal programa As Integer, ByVal email As String, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal mensaje As String) As Boolean Implements IService1.LicenciaActiva
            ' Every parameter is ByVal, so the Boolean is the whole answer. Compared with
            ' ActualizarDemo, this sends neither direccion nor fechaInstalacion.
            Return MyBase.Channel.LicenciaActiva(Licencia, disco, procesador, nroAccesos, ciudad, pais, programa, email, fechaCaducidad, tipoLicencia, version, nroFacturas, Nombre, telefono, mensaje)
        End Function

        ''' <summary>
        ''' This has the same fifteen parameters in the same order as LicenciaActiva, so the risk of
        ''' swapping same-typed arguments applies here too.
        ''' </summary>
        Public Function LicenciaActivaAsync(ByVal Licencia As String, ByVal disco As String, ByVal procesador As String, ByVal nroAccesos As Long, ByVal ciudad As String, ByVal pais As String, ByVal programa As Integer, ByVal email As String, ByVal fechaCaducidad As Date, ByVal tipoLicencia As Integer, ByVal version As String, ByVal nroFacturas As Long, ByVal Nombre As String, ByVal telefono As String, ByVal mensaje As String) As System.Threading.Tasks.Task(Of Boolean) Implements IService1.LicenciaActivaAsync
            Return MyBase.Channel.LicenciaActivaAsync(Licencia, disco, procesador, nroAccesos, ciudad, pais, programa, email, fechaCaducidad, tipoLicencia, version, nroFacturas, Nombre, telefono, mensaje)
        End Function

        ''' <summary>
        ''' All eight values are inputs, and descuento is sent as a Double exactly as given. The
        ''' Boolean is the only result.
        ''' </summary>
        Public Function ActualizarInfoFacebook(ByVal registro As String, ByVal programa As Integer, ByVal tabla As String, ByVal nick As String, ByVal descuento As Double, ByVal fechaAltaFacebook As Date, ByVal email As String, ByVal nomPrograma As String) As Boolean Implements IService1.ActualizarInfoFacebook
            Return MyBase.Channel.ActualizarInfoFacebook(registro, programa, tabla, nick, descuento, fechaAltaFacebook, email, nomPrograma)
        End Function

        ''' <summary>
        ''' This is the Task form of ActualizarInfoFacebook, with the same argument order.
        ''' </summary>
        Public Function ActualizarInfoFacebookAsync(ByVal registro As String, ByVal programa As Integer, ByVal tabla As String, ByVal nick As String, ByVal descuento As Double, ByVal fechaAltaFacebook As Date, ByVal email As String, ByVal nomPrograma As String) As System.Threading.Tasks.Task(Of Boolean) Implements IService1.ActualizarInfoFacebookAsync
            Return MyBase.Channel.ActualizarInfoFacebookAsync(registro, programa, tabla, nick, descuento, fechaAltaFacebook, email, nomPrograma)
        End Function

        ''' <summary>
        ''' Both the licence string and the program code are sent. The client does nothing beyond
        ''' passing them on and returning the Boolean.
        ''' </summary>
        Public Function EliminarLicencia(ByVal licencia As String, ByVal programa As Integer) As Boolean Implements IService1.EliminarLicencia
            Return MyBase.Channel.EliminarLicencia(licencia, programa)
        End Function

        ''' <summary>
        ''' This is the Task form of EliminarLicencia.
        ''' </summary>
        Public Function EliminarLicenciaAsync(ByVal licencia As String, ByVal programa As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements IService1.EliminarLicenciaAsync
            Return MyBase.Channel.EliminarLicenciaAsync(licencia, programa)
        End Function

        ''' <summary>
        ''' No arguments are sent, so which licences are affected is decided entirely by the
        ''' service. The Integer it returns is passed through unchanged.
        ''' </summary>
        Public Function CambiarEstadoLicenciasCaducadas() As Integer Implements IService1.CambiarEstadoLicenciasCaducadas
            Return MyBase.Channel.CambiarEstadoLicenciasCaducadas()
        End Function

        ''' <summary>
        ''' This is the Task form of CambiarEstadoLicenciasCaducadas.
        ''' </summary>
        Public Function CambiarEstadoLicenciasCaducadasAsync() As System.Threading.Tasks.Task(Of Integer) Implements IService1.CambiarEstadoLicenciasCaducadasAsync
            Return MyBase.Channel.CambiarEstadoLicenciasCaducadasAsync()
        End Function

        ''' <summary>
        ''' The DataTable is deserialised into a new local object, so edits to it never reach the
        ''' service. The whole table arrives in one message, which is limited by the binding's
        ''' maximum received message size.
        ''' </summary>
        Public Function MostrarLicencias_Amarillo() As System.Data.DataTable Implements IService1.MostrarLicencias_Amarillo
            Return MyBase.Channel.MostrarLicencias_Amarillo()
        End Function

        ''' <summary>
        ''' This is the Task form. The same message size limit applies to the DataTable it delivers.
        ''' </summary>
        Public Function MostrarLicencias_AmarilloAsync() As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements IService1.MostrarLicencias_AmarilloAsync
            Return MyBase.Channel.MostrarLicencias_AmarilloAsync()
        End Function

        ''' <summary>
        ''' This takes no arguments and returns only the Boolean from the channel.
        ''' </summary>
        Public Function Pruebas() As Boolean Implements IService1.Pruebas
            Return MyBase.Channel.Pruebas()
        End Function

        Public Function PruebasAsync() As System.Threading.Tasks.Task(Of Boolean) Implements IService1.PruebasAsync
            Return MyBase.Channel.PruebasAsync()
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function ObtenerDiscoYProcesadorXNroLicencia_Programa(ByVal request As ObtenerDiscoYProcesadorXNroLicencia_ProgramaRequest) As ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse Implements IService1.ObtenerDiscoYProcesadorXNroLicencia_Programa
            ' This is the request form that IService1 maps to. The Sub overload below calls it
            ' through the interface.
            Return MyBase.Channel.ObtenerDiscoYProcesadorXNroLicencia_Programa(request)
        End Function

        ''' <summary>
        ''' This is a Sub, so the answer arrives only through disco and procesador. Their current
        ''' values are sent too.
        ''' </summary>
        Public Sub ObtenerDiscoYProcesadorXNroLicencia_Programa(ByVal registro As String, ByVal codPrograma As Integer, ByRef disco As String, ByRef procesador As String)
            ' This overload has no Implements clause, like the other flattened forms, so it is
            ' available only on a Service1Client reference.
            Dim inValue As ObtenerDiscoYProcesadorXNroLicencia_ProgramaRequest = New ObtenerDiscoYProcesadorXNroLicencia_ProgramaRequest()
            inValue.registro = registro
            inValue.codPrograma = codPrograma
            inValue.disco = disco
            inValue.procesador = procesador
            ' If this throws, disco and procesador keep the values the caller passed.
            Dim retVal As ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse = CType(Me, IService1).ObtenerDiscoYProcesadorXNroLicencia_Programa(inValue)
            ' Both outputs are overwritten together from the response. With no Boolean result, the
            ' caller has only these two values to judge what the service found.
            disco = retVal.disco
            procesador = retVal.procesador
        End Sub

        ''' <summary>
        ''' This is the asynchronous request form. disco and procesador must be read from the
        ''' response object.
        ''' </summary>
        Public Function ObtenerDiscoYProcesadorXNroLicencia_ProgramaAsync(ByVal request As ObtenerDiscoYProcesadorXNroLicencia_ProgramaRequest) As System.Threading.Tasks.Task(Of ObtenerDiscoYProcesadorXNroLicencia_ProgramaResponse) Implements IService1.ObtenerDiscoYProcesadorXNroLicencia_ProgramaAsync
            Return MyBase.Channel.ObtenerDiscoYProcesadorXNroLicencia_ProgramaAsync(request)
        End Function

        ''' <summary>
        ''' The version comes back as a String and is returned unchanged. No comparison with any
        ''' local version happens here.
        ''' </summary>
        Public Function ObtenerVersionNueva(ByVal codPrograma As Integer) As String Implements IService1.ObtenerVersionNueva
            Return MyBase.Channel.ObtenerVersionNueva(codPrograma)
        End Function

        ''' <summary>
        ''' This is the Task form of ObtenerVersionNueva.
        ''' </summary>
        Public Function ObtenerVersionNuevaAsync(ByVal codPrograma As Integer) As System.Threading.Tasks.Task(Of String) Implements IService1.ObtenerVersionNuevaAsync
            Return MyBase.Channel.ObtenerVersionNuevaAsync(codPrograma)
        End Function

        ''' <summary>
        ''' This sends the temporary licence string and program code and returns the service's
        ''' String unchanged.
        ''' </summary>
        Public Function ObtenerLicencia_X_LicenciaTemporal(ByVal licTemporal As String, ByVal codPrograma As Integer) As String Implements IService1.ObtenerLicencia_X_LicenciaTemporal
            Return MyBase.Channel.ObtenerLicencia_X_LicenciaTemporal(licTemporal, codPrograma)
        End Function

        ''' <summary>
        ''' This is the Task form of ObtenerLicencia_X_LicenciaTemporal.
        ''' </summary>
        Public Function ObtenerLicencia_X_LicenciaTemporalAsync(ByVal licTemporal As String, ByVal codPrograma As Integer) As System.Threading.Tasks.Task(Of String) Implements IService1.ObtenerLicencia_X_LicenciaTemporalAsync
            Return MyBase.Channel.ObtenerLicencia_X_LicenciaTemporalAsync(licTemporal, codPrograma)
        End Function

        ''' <summary>
        ''' codMensaje is ByVal here, so unlike in GrabarLicencia no message code reaches the
        ''' caller. The Boolean is the only result.
        ''' </summary>
        Public Function GenerarNuevaLicencia(ByVal licencia As String, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal nombre As String, ByVal telefono As String, ByVal numLicenciaTemp As String, ByVal codMensaje As Integer) As Boolean Implements IService1.GenerarNuevaLicencia
            ' Compared with GrabarLicencia, this sends no fechaInstalacion, DatoTPV, Disco, proc,
            ' version, nroAccesos or nroVentas, and numLicenciaTemp comes before codMensaje.
            Return MyBase.Channel.GenerarNuevaLicencia(licencia, fechaCaducidad, programa, Tipolicencia, ciudad, pais, email, nombre, telefono, numLicenciaTemp, codMensaje)
        End Function

        ''' <summary>
        ''' This is the Task form of GenerarNuevaLicencia. codMensaje is still input only.
        ''' </summary>
        Public Function GenerarNuevaLicenciaAsync(ByVal licencia As String, ByVal fechaCaducidad As Date, ByVal programa As Integer, ByVal Tipolicencia As Integer, ByVal ciudad As String, ByVal pais As String, ByVal email As String, ByVal nombre As String, ByVal telefono As String, ByVal numLicenciaTemp As String, ByVal codMensaje As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements IService1.GenerarNuevaLicenciaAsync
            Return MyBase.Channel.GenerarNuevaLicenciaAsync(licencia, fechaCaducidad, programa, Tipolicencia, ciudad, pais, email, nombre, telefono, numLicenciaTemp, codMensaje)
        End Function

        ''' <summary>
        ''' The three values go out in the order estado, serie, codPromocion. Because estado and
        ''' serie are both Strings, swapping them still compiles.
        ''' </summary>
        Public Function GuardarEstadoPromocion(ByVal estado As String, ByVal serie As String, ByVal codPromocion As Long) As Boolean Implements IService1.GuardarEstadoPromocion
            Return MyBase.Channel.GuardarEstadoPromocion(estado, serie, codPromocion)
        End Function

        ''' <summary>
        ''' This is the Task form of GuardarEstadoPromocion. Its Boolean result or its error is
        ''' available only once the Task completes.
        ''' </summary>
        Public Function GuardarEstadoPromocionAsync(ByVal estado As String, ByVal serie As String, ByVal codPromocion As Long) As System.Threading.Tasks.Task(Of Boolean) Implements IService1.GuardarEstadoPromocionAsync
            Return MyBase.Channel.GuardarEstadoPromocionAsync(estado, serie, codPromocion)
        End Function
    End Class
End Namespace

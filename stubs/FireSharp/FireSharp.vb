' Sustituto del cliente de Firebase (FireSharp, que no sirve ningún registro de paquetes): la base en tiempo real de
' Firebase es un servicio externo que aquí no existe. Solo los miembros que llaman las cajas (038, 020) y las funciones
' de Firebase de 005. Sin equipo al que preguntar, la lectura responde sin datos ("null", como Firebase para una ruta
' vacía), grabar y borrar no guardan nada y la escucha no recibe nada.
Imports System.Threading.Tasks

Namespace FireSharp.Response
    Public Class FirebaseResponse
        Public Sub New(ByVal cuerpo As String)
            Body = cuerpo
        End Sub
        Public ReadOnly Property Body As String
    End Class

    Public Class EventStreamResponse
        Implements IDisposable
        Public Sub Cancel()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace FireSharp.EventStreaming
    Public Class ValueAddedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal ruta As String, ByVal datos As String)
            Path = ruta
            Data = datos
        End Sub
        Public ReadOnly Property Path As String
        Public ReadOnly Property Data As String
    End Class

    Public Delegate Sub ValueAddedEventHandler(ByVal sender As Object, ByVal args As ValueAddedEventArgs, ByVal context As Object)
    Public Delegate Sub ValueChangedEventHandler(ByVal sender As Object, ByVal args As ValueAddedEventArgs, ByVal context As Object)
    Public Delegate Sub ValueRemovedEventHandler(ByVal sender As Object, ByVal args As ValueAddedEventArgs, ByVal context As Object)
End Namespace

Namespace FireSharp.Config
    Public Class FirebaseConfig
        Public Property AuthSecret As String
        Public Property BasePath As String
    End Class
End Namespace

Namespace FireSharp.Interfaces
    Public Interface IFirebaseClient
        Function GetAsync(ByVal ruta As String) As Task(Of FireSharp.Response.FirebaseResponse)
        Function SetAsync(ByVal ruta As String, ByVal datos As Object) As Task(Of FireSharp.Response.FirebaseResponse)
        Function DeleteAsync(ByVal ruta As String) As Task(Of FireSharp.Response.FirebaseResponse)
        Function OnAsync(ByVal ruta As String, ByVal added As FireSharp.EventStreaming.ValueAddedEventHandler,
                         ByVal changed As FireSharp.EventStreaming.ValueChangedEventHandler,
                         ByVal removed As FireSharp.EventStreaming.ValueRemovedEventHandler,
                         ByVal context As Object) As Task(Of FireSharp.Response.EventStreamResponse)
    End Interface
End Namespace

Namespace FireSharp
    ''' <summary>Cliente sin servidor: no hay Firebase aquí.</summary>
    Public Class FirebaseClient
        Implements FireSharp.Interfaces.IFirebaseClient
        Public Sub New(ByVal config As FireSharp.Config.FirebaseConfig)
        End Sub
        Public Function GetAsync(ByVal ruta As String) As Task(Of FireSharp.Response.FirebaseResponse) Implements FireSharp.Interfaces.IFirebaseClient.GetAsync
            Return Task.FromResult(New FireSharp.Response.FirebaseResponse("null"))
        End Function
        Public Function SetAsync(ByVal ruta As String, ByVal datos As Object) As Task(Of FireSharp.Response.FirebaseResponse) Implements FireSharp.Interfaces.IFirebaseClient.SetAsync
            Return Task.FromResult(New FireSharp.Response.FirebaseResponse("null"))
        End Function
        Public Function DeleteAsync(ByVal ruta As String) As Task(Of FireSharp.Response.FirebaseResponse) Implements FireSharp.Interfaces.IFirebaseClient.DeleteAsync
            Return Task.FromResult(New FireSharp.Response.FirebaseResponse("null"))
        End Function
        Public Function OnAsync(ByVal ruta As String, ByVal added As FireSharp.EventStreaming.ValueAddedEventHandler,
                                ByVal changed As FireSharp.EventStreaming.ValueChangedEventHandler,
                                ByVal removed As FireSharp.EventStreaming.ValueRemovedEventHandler,
                                ByVal context As Object) As Task(Of FireSharp.Response.EventStreamResponse) Implements FireSharp.Interfaces.IFirebaseClient.OnAsync
            Return Task.FromResult(New FireSharp.Response.EventStreamResponse())
        End Function
    End Class
End Namespace

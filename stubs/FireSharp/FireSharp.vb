' Sustituto del cliente de Firebase (FireSharp, que no sirve ningún registro de paquetes): en lugar de la base en
' tiempo real de Firebase, que aquí no existe, un árbol JSON en memoria que comparten todos los clientes del proceso y
' que dura lo que él. Grabar pone el valor (en JSON, con Newtonsoft) en su ruta, leer devuelve lo que hay ("null" si
' nada; una ruta padre, el objeto de sus hijos por nombre), borrar quita la rama y la escucha de una ruta avisa de lo
' que después se graba o borra en ella. Solo los miembros que llaman las cajas (038, 020) y las funciones de 005.
Imports System.Threading.Tasks
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace FireSharp.Response
    Public Class FirebaseResponse
        Public Sub New(ByVal cuerpo As String)
            Body = cuerpo
        End Sub
        Public ReadOnly Property Body As String
    End Class

    ''' <summary>Una escucha abierta: al desecharla deja de recibir avisos.</summary>
    Public Class EventStreamResponse
        Implements IDisposable
        Private ReadOnly alTerminar As Action
        Friend Sub New(ByVal terminar As Action)
            alTerminar = terminar
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            alTerminar()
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
    ''' <summary>Cliente de la base en memoria del proceso: todos los clientes leen y graban el mismo árbol.</summary>
    Public Class FirebaseClient
        Implements FireSharp.Interfaces.IFirebaseClient

        Private Class Escucha
            Public Partes As String()
            Public Alta As FireSharp.EventStreaming.ValueAddedEventHandler
            Public Cambio As FireSharp.EventStreaming.ValueChangedEventHandler
            Public Baja As FireSharp.EventStreaming.ValueRemovedEventHandler
            Public Contexto As Object
            Public Cliente As FirebaseClient
        End Class

        Private Shared ReadOnly raiz As New JObject()
        Private Shared ReadOnly escuchas As New List(Of Escucha)

        Public Sub New(ByVal config As FireSharp.Config.FirebaseConfig)
        End Sub

        Private Shared Function Partes(ByVal ruta As String) As String()
            Return ruta.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
        End Function

        Private Shared Function Nodo(ByVal partes As String()) As JToken
            Dim actual As JToken = raiz
            For Each parte In partes
                Dim objeto = TryCast(actual, JObject)
                If objeto Is Nothing Then Return Nothing
                actual = objeto(parte)
            Next
            Return actual
        End Function

        ''' <summary>Pone el valor (Nothing lo quita) en la ruta; una rama que queda sin hijos desaparece, como en Firebase.</summary>
        Private Shared Sub Poner(ByVal padre As JObject, ByVal partes As String(), ByVal valor As JToken)
            Dim nombre = partes(0)
            If partes.Length = 1 Then
                If valor Is Nothing Then padre.Remove(nombre) Else padre(nombre) = valor
                Return
            End If
            Dim hijo = TryCast(padre(nombre), JObject)
            If hijo Is Nothing Then
                If valor Is Nothing Then Return
                hijo = New JObject()
                padre(nombre) = hijo
            End If
            Poner(hijo, partes.Skip(1).ToArray(), valor)
            If Not hijo.HasValues Then padre.Remove(nombre)
        End Sub

        Private Shared Function Texto(ByVal valor As JToken) As String
            Return If(valor Is Nothing, "null", valor.ToString(Formatting.None))
        End Function

        ''' <summary>Graba o quita el valor y avisa a las escuchas de las rutas que contienen la ruta o están dentro de ella.</summary>
        Private Function Cambiar(ByVal ruta As String, ByVal valor As JToken) As Task(Of FireSharp.Response.FirebaseResponse)
            Dim trozos = Partes(ruta)
            Dim habia As Boolean
            Dim avisar As List(Of Escucha)
            SyncLock raiz
                habia = Nodo(trozos) IsNot Nothing
                Poner(raiz, trozos, valor)
                avisar = escuchas.Where(Function(e) e.Partes.Zip(trozos, Function(a, b) a = b).All(Function(igual) igual)).ToList()
            End SyncLock
            For Each e In avisar
                Dim args As New FireSharp.EventStreaming.ValueAddedEventArgs("/" & String.Join("/", trozos.Skip(e.Partes.Length)), Texto(valor))
                If valor Is Nothing Then
                    If habia AndAlso e.Baja IsNot Nothing Then e.Baja(e.Cliente, args, e.Contexto)
                ElseIf habia Then
                    If e.Cambio IsNot Nothing Then e.Cambio(e.Cliente, args, e.Contexto)
                ElseIf e.Alta IsNot Nothing Then
                    e.Alta(e.Cliente, args, e.Contexto)
                End If
            Next
            Return Task.FromResult(New FireSharp.Response.FirebaseResponse(Texto(valor)))
        End Function

        Public Function GetAsync(ByVal ruta As String) As Task(Of FireSharp.Response.FirebaseResponse) Implements FireSharp.Interfaces.IFirebaseClient.GetAsync
            SyncLock raiz
                Return Task.FromResult(New FireSharp.Response.FirebaseResponse(Texto(Nodo(Partes(ruta)))))
            End SyncLock
        End Function
        Public Function SetAsync(ByVal ruta As String, ByVal datos As Object) As Task(Of FireSharp.Response.FirebaseResponse) Implements FireSharp.Interfaces.IFirebaseClient.SetAsync
            Return Cambiar(ruta, If(datos Is Nothing, Nothing, JToken.FromObject(datos)))
        End Function
        Public Function DeleteAsync(ByVal ruta As String) As Task(Of FireSharp.Response.FirebaseResponse) Implements FireSharp.Interfaces.IFirebaseClient.DeleteAsync
            Return Cambiar(ruta, Nothing)
        End Function
        Public Function OnAsync(ByVal ruta As String, ByVal added As FireSharp.EventStreaming.ValueAddedEventHandler,
                                ByVal changed As FireSharp.EventStreaming.ValueChangedEventHandler,
                                ByVal removed As FireSharp.EventStreaming.ValueRemovedEventHandler,
                                ByVal context As Object) As Task(Of FireSharp.Response.EventStreamResponse) Implements FireSharp.Interfaces.IFirebaseClient.OnAsync
            Dim e As New Escucha With {.Partes = Partes(ruta), .Alta = added, .Cambio = changed, .Baja = removed, .Contexto = context, .Cliente = Me}
            SyncLock raiz
                escuchas.Add(e)
            End SyncLock
            Return Task.FromResult(New FireSharp.Response.EventStreamResponse(Sub()
                                                                                  SyncLock raiz
                                                                                      escuchas.Remove(e)
                                                                                  End SyncLock
                                                                              End Sub))
        End Function
    End Class
End Namespace

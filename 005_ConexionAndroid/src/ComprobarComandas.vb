' Lo que la caja de copas (038) llama de ConexionAndroid: crear ProcesarComanda con el
' trabajo de impresión que llega de la nube, comprobar las comandas de las tabletas y guardar o borrar datos en
' Firebase. Firebase y el servidor de comandas (Principal.cs) son equipos externos que aquí no están.
Imports System.Threading.Tasks
Imports UtilidadesNet

Namespace ConexionAndroid
Partial Public Class ProcesarComanda
    ''' <summary>El trabajo de impresión recibido de la nube, tal como llega.</summary>
    Public ReadOnly Property Datos As String

    ''' <summary>Una comanda de la nube para el terminal de este disco y procesador.</summary>
    Public Sub New(ByVal conexion As ConexionNet, ByVal disco As String, ByVal proc As String, ByVal trabajo As String)
        Me.New(conexion, disco, proc)
        Datos = trabajo
        ObtenerTerminal()
    End Sub
End Class

''' <summary>
''' Comprueba las comandas de las tabletas para el terminal: las pendientes están en el servidor de comandas
''' (Principal.cs), que no está aquí, así que solo se identifica el terminal y no hay ninguna que imprimir.
''' </summary>
Public Class ComprobarComandas
    Public ReadOnly Comanda As ProcesarComanda

    Public Sub New(ByVal conexion As ConexionNet, ByVal disco As String, ByVal proc As String)
        Comanda = New ProcesarComanda(conexion, disco, proc)
        Comanda.ObtenerTerminal()
    End Sub
End Class

''' <summary>Guardar y borrar datos de la caja en la base en tiempo real de Firebase.</summary>
Public Module FuncionesFirebase
    Private ReadOnly cliente As FireSharp.Interfaces.IFirebaseClient = New FireSharp.FirebaseClient(New FireSharp.Config.FirebaseConfig())

    Public Async Function GuardarDatos(ByVal ruta As String, ByVal valor As Object) As Task
        Await cliente.SetAsync(ruta.Replace(ChrW(92), "/"), valor)
    End Function

    Public Async Function BorrarDatos(ByVal ruta As String) As Task
        Await cliente.DeleteAsync(ruta.Replace(ChrW(92), "/"))
    End Function
End Module
End Namespace

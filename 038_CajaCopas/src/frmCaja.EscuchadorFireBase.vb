' Handles Firebase value-added events: while synchronization is active it writes the current time,
' register identifier and shift-close state under the listener's path, checks pending orders,
' exports them when that check returns true, then refreshes the order grid.
Imports UtilidadesNet.Funciones
Imports System.Data.SqlClient
Imports Clientes.Clientes
Imports Caja_Copas.Clases
Imports UtilidadesNet.Utilidades
Imports Servicios.Correos
Imports LPrecios.clsListasPrecios
Imports Listados
Imports ConexionAndroid.Funciones
Imports ConexionAndroid.FuncionesFirebase
Imports Impresoras.Funciones
Partial Public Class frmCaja

    Friend NotInheritable Class ListenerContext
        Public FirebasePath As String
        Public UserKey As String
        Public Form As frmCaja

        Friend Async Sub OnValueAdded(sender As Object, args As FireSharp.EventStreaming.ValueAddedEventArgs, context As Object)
            ' Exchange sets _counter to 1 and returns the old value; a 1 means another event is
            ' still being handled, so this one is dropped, not queued.
            If Threading.Interlocked.Exchange(Form._counter, 1) = 1 Then Exit Sub
            Try

                If Form.SincronizacionActiva() Then
                    Await GuardarDatos(FirebasePath & Chr(92) & "Estado_Caja", DateTime.Now.ToString("HH:mm:ss"))

                    Await GuardarDatos(FirebasePath & Chr(92) & "Identificador_Caja", Form.codigo_unico_caja)

                    Await GuardarDatos(FirebasePath & Chr(92) & "Estado_Cierre_Turno", Form.estado_cierre_turno)

                    Dim Json As Boolean = False
                    Json = Await Form.MonitorComandasPendientes(FirebasePath, UserKey)
                    If Json Then Form.ExportarPedidos()
                    Await Task.Delay(100)

                    ' The event may arrive off the UI thread, so the grid refresh goes through
                    ' Invoke when required.
                    If Form.grid_Detalles IsNot Nothing AndAlso Form.grid_Detalles.InvokeRequired Then
                        Form.grid_Detalles.Invoke(New MethodInvoker(AddressOf Form.ActualizarGridPedido))
                    Else
                        Form.ActualizarGridPedido()
                    End If
                End If

            Catch ex As Exception
                System.Diagnostics.Debug.WriteLine(ex.ToString())
            Finally
                ' Reopened in Finally so a thrown exception cannot leave later events blocked.
                Threading.Interlocked.Exchange(Form._counter, 0)
            End Try

        End Sub
    End Class

End Class

Imports ServicioCorreos.ServicioCorreosWCF

''' <summary>
''' Sustituto del servicio web de créditos de correo (contrato IService1 de 044_ServicioCorreos, que usa 006_EnvioCarta).
''' El servicio es de pago y aquí no está pagado: contesta que está activo, pero sin créditos (CorreosDisponibles = 0),
''' no descuenta ninguno (ActualizarCreditos = 0) y no da altas (AltaCliente = False).
''' Se aloja en esta máquina con BasicHttpBinding, en la dirección a la que apunta el ajuste de 006 (ServicioCreditosCorreo).
''' </summary>
Public Class ServicioCreditos
    Implements IService1

    Public Function EstaActivo() As Boolean Implements IService1.EstaActivo
        Return True
    End Function

    Public Function CorreosDisponibles(Licencia As String) As Integer Implements IService1.CorreosDisponibles
        Return 0
    End Function

    Public Function ActualizarCreditos(Licencia As String, cantidad As Integer) As Integer Implements IService1.ActualizarCreditos
        Return 0
    End Function

    Public Function AltaCliente(Licencia As String, Disco As String, Procesador As String, Programa As Integer, Email As String, Nombre As String, Telefono As String, Pais As String, Ciudad As String, Direccion As String) As Boolean Implements IService1.AltaCliente
        Return False
    End Function

    ''' <summary>Abre el servicio en la dirección dada, p. ej. http://localhost:25555/.</summary>
    Public Shared Function Alojar(direccion As String) As ServiceHost
        Dim anfitrion As New ServiceHost(GetType(ServicioCreditos), New Uri(direccion))
        anfitrion.AddServiceEndpoint(GetType(IService1), New BasicHttpBinding(), "")
        ' Sin la página de ayuda: en Mono es un segundo receptor en la misma dirección, que a veces se queda la petición
        ' del programa y la deja sin respuesta hasta que vence su plazo (un minuto).
        anfitrion.Description.Behaviors.Find(Of Description.ServiceDebugBehavior)().HttpHelpPageEnabled = False
        ' Mono deja un TransactionScope en el hilo que abre el ServiceHost (y las conexiones que se abran después en él
        ' fallan): se abre en un hilo propio.
        Dim fallo As Exception = Nothing
        Dim apertura As New Threading.Thread(Sub()
                                                 Try
                                                     anfitrion.Open()
                                                 Catch ex As Exception
                                                     fallo = ex
                                                 End Try
                                             End Sub)
        apertura.Start()
        apertura.Join()
        If fallo IsNot Nothing Then Throw fallo
        Return anfitrion
    End Function
End Class
